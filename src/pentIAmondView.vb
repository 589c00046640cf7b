' Builds one shared pentIAViewIinterface on Load, from a Graphics created on Canvas and the
' hexIAIList control, then forwards every button click, list selection, ordering option, timer
' tick and print page to it. The form keeps no game state of its own, and each handler uses the
' shared hexIAinterface field, so Load has to run before any of them. Load enables or disables
' controls according to the interface's data check.
Imports System.Drawing.Printing

Public Class pentIAmondView
    Public Shared hexIAinterface As pentIAViewIinterface
    Private Sub pentIAmondView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This Graphics is handed to the interface and not disposed here, so later drawing goes
        ' through this one object.
        Dim G As Graphics = Canvas.CreateGraphics
        Dim dataOK As Boolean = False

        Me.Text = My.Resources.pentIA_title_for_all
        tetroMINI_symbol.Image = My.Resources.pentiamond_symbol

        ' Created outside the Try, so the handlers still have an instance when checkFileAndData
        ' throws.
        hexIAinterface = New pentIAViewIinterface(G, hexIAIList)
        Try
            dataOK = hexIAinterface.checkFileAndData()
        Catch ex As Exception
            ' On an exception dataOK keeps its initial False, so the disabling below still
            ' happens.
            MsgBox("hexIAinterface:" + ex.Message)
        End Try
        ' With no usable data, or when the check throws, every control but Exit is turned off.
        If (dataOK = False) Then
            Me.command_Animate.Enabled = False
            Me.command_print.Enabled = False
            Me.orderByDTAsc.Enabled = False
            Me.orderByDTDesc.Enabled = False
            Me.orderByGrAsc.Enabled = False
            Me.orderByGrDesc.Enabled = False
            Me.hexIAIList.Enabled = False
        End If

    End Sub

    Private Sub command_exit_Click(sender As Object, e As EventArgs) Handles command_exit.Click
        hexIAinterface.acceptCommandExit()
    End Sub

    Private Sub command_print_Click(sender As Object, e As EventArgs) Handles command_print.Click
        hexIAinterface.acceptCommandPrint()
    End Sub

    Private Sub command_Animate_Click(sender As Object, e As EventArgs) Handles command_Animate.Click
        hexIAinterface.acceptCommandAnimate()

    End Sub

    ''' <summary>
    ''' SelectedIndex is -1 when nothing is selected, and that value is passed on unchanged.
    ''' </summary>
    Private Sub TetroMINIList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles hexIAIList.SelectedIndexChanged
        hexIAinterface.viewPento(hexIAIList.SelectedIndex)
    End Sub

    Private Sub orderByGrAsc_CheckedChanged(sender As Object, e As EventArgs) Handles orderByGrAsc.CheckedChanged

        ' CheckedChanged also fires when the option is cleared; this test lets only the newly
        ' checked option trigger a reordering.
        If (Me.orderByGrAsc.Checked = True) Then
            hexIAinterface.orderByGrAsc()
        End If
    End Sub

    Private Sub orderByGrDesc_CheckedChanged(sender As Object, e As EventArgs) Handles orderByGrDesc.CheckedChanged

        If (Me.orderByGrDesc.Checked = True) Then
            hexIAinterface.orderByGrDesc()
        End If
    End Sub

    Private Sub orderByDTAsc_CheckedChanged(sender As Object, e As EventArgs) Handles orderByDTAsc.CheckedChanged

        If (Me.orderByDTAsc.Checked = True) Then
            hexIAinterface.orderByDTAsc()
        End If
    End Sub

    Private Sub orderByDTDesc_CheckedChanged(sender As Object, e As EventArgs) Handles orderByDTDesc.CheckedChanged

        If (Me.orderByDTDesc.Checked = True) Then
            hexIAinterface.orderByDTDesc()
        End If
    End Sub

    Private Sub TetroMINI_Timer_Tick(sender As Object, e As EventArgs)

        hexIAinterface.animatePentoOne()
    End Sub

    Private Sub hexIATimer_Tick(sender As Object, e As EventArgs) Handles hexIATimer.Tick
        ' Each tick calls animatePentoOne once; this form never starts or stops hexIATimer itself.
        hexIAinterface.animatePentoOne()
    End Sub

    Private Sub hexIAPrintDocument_PrintPage(sender As Object, e As PrintPageEventArgs) Handles hexIAPrintDocument.PrintPage
        ' PrintDocument raises PrintPage again while HasMorePages is True, so the interface's
        ' return value decides whether another page follows.
        e.HasMorePages = hexIAinterface.printAllpentIAmonds(e.Graphics)
    End Sub
End Class
