<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pentiamondsGameStart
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
        Me.command_pentIA11 = New System.Windows.Forms.Button()
        Me.command_pentIA12 = New System.Windows.Forms.Button()
        Me.command_pentIA13 = New System.Windows.Forms.Button()
        Me.command_pentIA14 = New System.Windows.Forms.Button()
        Me.command_view = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'command_pentIA11
        '
        Me.command_pentIA11.Image = My.Resources.pentIA11_symbol
        Me.command_pentIA11.Location = New System.Drawing.Point(12, 12)
        Me.command_pentIA11.Name = "command_pentIA11"
        Me.command_pentIA11.Size = New System.Drawing.Size(100, 90)
        Me.command_pentIA11.TabIndex = 0
        Me.command_pentIA11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.command_pentIA11.UseVisualStyleBackColor = True
        '
        'command_pentIA12
        '
        Me.command_pentIA12.Image = My.Resources.pentIA12_symbol
        Me.command_pentIA12.Location = New System.Drawing.Point(124, 12)
        Me.command_pentIA12.Name = "command_pentIA12"
        Me.command_pentIA12.Size = New System.Drawing.Size(100, 90)
        Me.command_pentIA12.TabIndex = 1
        Me.command_pentIA12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.command_pentIA12.UseVisualStyleBackColor = True
        '
        'command_pentIA13
        '
        Me.command_pentIA13.Image = My.Resources.pentIA13_symbol
        Me.command_pentIA13.Location = New System.Drawing.Point(236, 12)
        Me.command_pentIA13.Name = "command_pentIA13"
        Me.command_pentIA13.Size = New System.Drawing.Size(100, 90)
        Me.command_pentIA13.TabIndex = 2
        Me.command_pentIA13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.command_pentIA13.UseVisualStyleBackColor = True
        '
        'command_pentIA14
        '
        Me.command_pentIA14.Image = My.Resources.pentIA14_symbol
        Me.command_pentIA14.Location = New System.Drawing.Point(348, 12)
        Me.command_pentIA14.Name = "command_pentIA14"
        Me.command_pentIA14.Size = New System.Drawing.Size(100, 90)
        Me.command_pentIA14.TabIndex = 3
        Me.command_pentIA14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.command_pentIA14.UseVisualStyleBackColor = True
        '
        'command_view
        '
        Me.command_view.Image = My.Resources.pentiamond_symbol
        Me.command_view.Location = New System.Drawing.Point(460, 12)
        Me.command_view.Name = "command_view"
        Me.command_view.Size = New System.Drawing.Size(100, 90)
        Me.command_view.TabIndex = 4
        Me.command_view.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.command_view.UseVisualStyleBackColor = True
        Me.command_view.Text = "View"
        '
        'pentiamondsGameStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 114)
        Me.Controls.Add(Me.command_pentIA11)
        Me.Controls.Add(Me.command_pentIA12)
        Me.Controls.Add(Me.command_pentIA13)
        Me.Controls.Add(Me.command_pentIA14)
        Me.Controls.Add(Me.command_view)
        Me.MaximizeBox = False
        Me.Name = "pentiamondsGameStart"
        Me.Text = "pentiamondsGameStart"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents command_pentIA11 As System.Windows.Forms.Button
    Friend WithEvents command_pentIA12 As System.Windows.Forms.Button
    Friend WithEvents command_pentIA13 As System.Windows.Forms.Button
    Friend WithEvents command_pentIA14 As System.Windows.Forms.Button
    Friend WithEvents command_view As System.Windows.Forms.Button
End Class
