Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pentIAmondView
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pentIAmondView))
        Me.orderByDTDesc = New System.Windows.Forms.RadioButton()
        Me.orderByDTAsc = New System.Windows.Forms.RadioButton()
        Me.orderByGrDesc = New System.Windows.Forms.RadioButton()
        Me.orderByGrAsc = New System.Windows.Forms.RadioButton()
        Me.tetroMINI_symbol = New System.Windows.Forms.PictureBox()
        Me.command_Animate = New System.Windows.Forms.Button()
        Me.command_exit = New System.Windows.Forms.Button()
        Me.command_print = New System.Windows.Forms.Button()
        Me.hexIAIList = New System.Windows.Forms.ListBox()
        Me.Canvas = New System.Windows.Forms.PictureBox()
        Me.hexIATimer = New System.Windows.Forms.Timer(Me.components)
        Me.hexIAPrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.hexIAPrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        CType(Me.tetroMINI_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'orderByDTDesc
        '
        Me.orderByDTDesc.AutoSize = True
        Me.orderByDTDesc.Location = New System.Drawing.Point(110, 115)
        Me.orderByDTDesc.Name = "orderByDTDesc"
        Me.orderByDTDesc.Size = New System.Drawing.Size(77, 16)
        Me.orderByDTDesc.TabIndex = 38
        Me.orderByDTDesc.Text = "Date Desc"
        Me.orderByDTDesc.UseVisualStyleBackColor = True
        '
        'orderByDTAsc
        '
        Me.orderByDTAsc.AutoSize = True
        Me.orderByDTAsc.Location = New System.Drawing.Point(110, 93)
        Me.orderByDTAsc.Name = "orderByDTAsc"
        Me.orderByDTAsc.Size = New System.Drawing.Size(71, 16)
        Me.orderByDTAsc.TabIndex = 37
        Me.orderByDTAsc.Text = "Date Asc"
        Me.orderByDTAsc.UseVisualStyleBackColor = True
        '
        'orderByGrDesc
        '
        Me.orderByGrDesc.AutoSize = True
        Me.orderByGrDesc.Location = New System.Drawing.Point(12, 115)
        Me.orderByGrDesc.Name = "orderByGrDesc"
        Me.orderByGrDesc.Size = New System.Drawing.Size(67, 16)
        Me.orderByGrDesc.TabIndex = 36
        Me.orderByGrDesc.Text = "Gr. Desc"
        Me.orderByGrDesc.UseVisualStyleBackColor = True
        '
        'orderByGrAsc
        '
        Me.orderByGrAsc.AutoSize = True
        Me.orderByGrAsc.Location = New System.Drawing.Point(12, 93)
        Me.orderByGrAsc.Name = "orderByGrAsc"
        Me.orderByGrAsc.Size = New System.Drawing.Size(61, 16)
        Me.orderByGrAsc.TabIndex = 35
        Me.orderByGrAsc.Text = "Gr. Asc"
        Me.orderByGrAsc.UseVisualStyleBackColor = True
        '
        'tetroMINI_symbol
        '
        Me.tetroMINI_symbol.Location = New System.Drawing.Point(12, 12)
        Me.tetroMINI_symbol.Name = "tetroMINI_symbol"
        Me.tetroMINI_symbol.Size = New System.Drawing.Size(75, 75)
        Me.tetroMINI_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.tetroMINI_symbol.TabIndex = 34
        Me.tetroMINI_symbol.TabStop = False
        '
        'command_Animate
        '
        Me.command_Animate.Location = New System.Drawing.Point(93, 12)
        Me.command_Animate.Name = "command_Animate"
        Me.command_Animate.Size = New System.Drawing.Size(75, 38)
        Me.command_Animate.TabIndex = 33
        Me.command_Animate.Text = "Animate"
        Me.command_Animate.UseVisualStyleBackColor = True
        '
        'command_exit
        '
        Me.command_exit.Location = New System.Drawing.Point(170, 56)
        Me.command_exit.Name = "command_exit"
        Me.command_exit.Size = New System.Drawing.Size(75, 38)
        Me.command_exit.TabIndex = 32
        Me.command_exit.Text = "Exit"
        Me.command_exit.UseVisualStyleBackColor = True
        '
        'command_print
        '
        Me.command_print.Location = New System.Drawing.Point(170, 12)
        Me.command_print.Name = "command_print"
        Me.command_print.Size = New System.Drawing.Size(75, 38)
        Me.command_print.TabIndex = 31
        Me.command_print.Text = "Print"
        Me.command_print.UseVisualStyleBackColor = True
        '
        'hexIAIList
        '
        Me.hexIAIList.FormattingEnabled = True
        Me.hexIAIList.ItemHeight = 12
        Me.hexIAIList.Location = New System.Drawing.Point(4, 137)
        Me.hexIAIList.Name = "hexIAIList"
        Me.hexIAIList.ScrollAlwaysVisible = True
        Me.hexIAIList.Size = New System.Drawing.Size(258, 376)
        Me.hexIAIList.TabIndex = 40
        '
        'Canvas
        '
        Me.Canvas.Location = New System.Drawing.Point(268, 8)
        Me.Canvas.Name = "Canvas"
        Me.Canvas.Size = New System.Drawing.Size(500, 500)
        Me.Canvas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Canvas.TabIndex = 39
        Me.Canvas.TabStop = False
        '
        'hexIATimer
        '
        Me.hexIATimer.Interval = 500
        '
        'hexIAPrintDocument
        '
        '
        'hexIAPrintPreviewDialog
        '
        Me.hexIAPrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.hexIAPrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.hexIAPrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.hexIAPrintPreviewDialog.Document = Me.hexIAPrintDocument
        Me.hexIAPrintPreviewDialog.Enabled = True
        Me.hexIAPrintPreviewDialog.Icon = CType(resources.GetObject("hexIAPrintPreviewDialog.Icon"), System.Drawing.Icon)
        Me.hexIAPrintPreviewDialog.Name = "hexIAPrintPreviewDialog"
        Me.hexIAPrintPreviewDialog.Visible = False
        '
        'pentIAmondView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 518)
        Me.Controls.Add(Me.hexIAIList)
        Me.Controls.Add(Me.Canvas)
        Me.Controls.Add(Me.orderByDTDesc)
        Me.Controls.Add(Me.orderByDTAsc)
        Me.Controls.Add(Me.orderByGrDesc)
        Me.Controls.Add(Me.orderByGrAsc)
        Me.Controls.Add(Me.tetroMINI_symbol)
        Me.Controls.Add(Me.command_Animate)
        Me.Controls.Add(Me.command_exit)
        Me.Controls.Add(Me.command_print)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "hexIAmondView"
        Me.Text = "heiamondView"
        CType(Me.tetroMINI_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents orderByDTDesc As System.Windows.Forms.RadioButton
    Friend WithEvents orderByDTAsc As System.Windows.Forms.RadioButton
    Friend WithEvents orderByGrDesc As System.Windows.Forms.RadioButton
    Friend WithEvents orderByGrAsc As System.Windows.Forms.RadioButton
    Friend WithEvents tetroMINI_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents command_Animate As System.Windows.Forms.Button
    Friend WithEvents command_exit As System.Windows.Forms.Button
    Friend WithEvents command_print As System.Windows.Forms.Button
    Friend WithEvents hexIAIList As System.Windows.Forms.ListBox
    Friend WithEvents Canvas As System.Windows.Forms.PictureBox
    Friend WithEvents hexIATimer As System.Windows.Forms.Timer
    Friend WithEvents hexIAPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents hexIAPrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
End Class
