<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pentIA11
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pentIA11))
        Me.inLibrary = New System.Windows.Forms.PictureBox()
        Me.Canvas = New System.Windows.Forms.PictureBox()
        CType(Me.inLibrary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'inLibrary
        '
        Me.inLibrary.Image = My.Resources.Resources.vlibrary1
        Me.inLibrary.Location = New System.Drawing.Point(3, 6)
        Me.inLibrary.Name = "inLibrary"
        Me.inLibrary.Size = New System.Drawing.Size(75, 500)
        Me.inLibrary.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.inLibrary.TabIndex = 43
        Me.inLibrary.TabStop = False
        '
        'Canvas
        '
        Me.Canvas.Image = My.Resources.Resources.pentIA11_backimage
        Me.Canvas.Location = New System.Drawing.Point(85, 6)
        Me.Canvas.Name = "Canvas"
        Me.Canvas.Size = New System.Drawing.Size(1011, 500)
        Me.Canvas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Canvas.TabIndex = 44
        Me.Canvas.TabStop = False
        '
        'pentIA11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1104, 512)
        Me.Controls.Add(Me.Canvas)
        Me.Controls.Add(Me.inLibrary)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "pentIA11"
        Me.Text = "Form1"
        CType(Me.inLibrary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents inLibrary As PictureBox
    Friend WithEvents Canvas As PictureBox
End Class
