<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pentIA12
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pentIA12))
        Me.Canvas = New System.Windows.Forms.PictureBox()
        Me.inLibrary = New System.Windows.Forms.PictureBox()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inLibrary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Canvas
        '
        Me.Canvas.Image = My.Resources.Resources.pentIA12_backimage
        Me.Canvas.Location = New System.Drawing.Point(87, 6)
        Me.Canvas.Name = "Canvas"
        Me.Canvas.Size = New System.Drawing.Size(1011, 500)
        Me.Canvas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Canvas.TabIndex = 46
        Me.Canvas.TabStop = False
        '
        'inLibrary
        '
        Me.inLibrary.Image = My.Resources.Resources.vlibrary1
        Me.inLibrary.Location = New System.Drawing.Point(5, 6)
        Me.inLibrary.Name = "inLibrary"
        Me.inLibrary.Size = New System.Drawing.Size(75, 500)
        Me.inLibrary.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.inLibrary.TabIndex = 45
        Me.inLibrary.TabStop = False
        '
        'pentIA12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1107, 513)
        Me.Controls.Add(Me.Canvas)
        Me.Controls.Add(Me.inLibrary)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "pentIA12"
        Me.Text = "pentIA12"
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inLibrary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Canvas As PictureBox
    Friend WithEvents inLibrary As PictureBox
End Class
