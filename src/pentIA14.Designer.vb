<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pentIA14
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pentIA14))
        Me.Canvas = New System.Windows.Forms.PictureBox()
        Me.inLibrary = New System.Windows.Forms.PictureBox()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inLibrary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Canvas
        '
        Me.Canvas.Image = My.Resources.pentIA14_backimage
        Me.Canvas.Location = New System.Drawing.Point(87, 4)
        Me.Canvas.Name = "Canvas"
        Me.Canvas.Size = New System.Drawing.Size(385, 500)
        Me.Canvas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Canvas.TabIndex = 46
        Me.Canvas.TabStop = False
        '
        'inLibrary
        '
        Me.inLibrary.Image = My.Resources.vlibrary1
        Me.inLibrary.Location = New System.Drawing.Point(5, 4)
        Me.inLibrary.Name = "inLibrary"
        Me.inLibrary.Size = New System.Drawing.Size(75, 500)
        Me.inLibrary.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.inLibrary.TabIndex = 45
        Me.inLibrary.TabStop = False
        '
        'pentIA14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 507)
        Me.Controls.Add(Me.Canvas)
        Me.Controls.Add(Me.inLibrary)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "pentIA14"
        Me.Text = "pentIA14"
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inLibrary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Canvas As System.Windows.Forms.PictureBox
    Friend WithEvents inLibrary As System.Windows.Forms.PictureBox
End Class
