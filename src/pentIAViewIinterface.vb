' Forwards the form's commands to one pentIAViewGameView that owns the canvas and the list, adding
' the exit prompt and switching the shared timer on and off around the replay.
Imports System
Imports System.Windows.Forms

Public Class pentIAViewIinterface
    Private hexIAgameView As pentIAViewGameView

    '2016/06/13
    Public Sub New(_gCanvas As Graphics, _gList As ListBox)
        '2016/10/10
        hexIAgameView = New pentIAViewGameView(_gCanvas, _gList)

    End Sub

    '20166/11/15
    Public Function checkFileAndData() As Boolean
        Return hexIAgameView.checkFileAndData()
    End Function

    '2016/06/13
    Public Sub acceptCommandExit()
        Dim btn As Integer

        ' Only OK, compared as vbOK, ends the application; Cancel leaves it running.
        btn = MessageBox.Show(("Ends (OK) ? or Not (Cancel) ? "), "pentIAmonds ", MessageBoxButtons.OKCancel, _
                            MessageBoxIcon.Question)
        'ダイアログを表示する
        'OKボタンが押されたとき
        If btn = vbOK Then
            Application.Exit()
        End If
    End Sub
    '2016/06/13
    Public Sub acceptCommandPrint()
        hexIAgameView.printHexIA()
    End Sub
    '2016/06/15
    Public Sub acceptCommandAnimate()
        ' The timer is enabled first, then drawAnime draws the outline and rewinds;
        ' animatePentoOne then draws one piece per call until drawAnimeOnetetro returns False.
        pentIAmondView.hexIATimer.Enabled = True
        hexIAgameView.drawAnime()
    End Sub
    '2016/06/15
    Public Sub animatePentoOne()
        ' Stopping the timer here covers both the end of the replay and the case where no game is
        ' selected.
        If Not hexIAgameView.drawAnimeOnetetro() Then
            pentIAmondView.hexIATimer.Enabled = False         'end timer
        End If
    End Sub


    '2016/10/12
    Public Function printAllpentIAmonds(gPrint As Graphics) As Boolean
        ' True means thumbnails remain for another page.
        Return hexIAgameView.printAllHexIA(gPrint)
    End Function
    '2016/06/13
    Public Sub viewPento(ix As Integer)
        ' ix is the list's row; getOne takes the game's record in the file
        If ix <> -1 Then ix = hexIAgameView.gameTitleTable(ix).game_no
        hexIAgameView.getOne(ix)
    End Sub

    '2017/09/04  Add
    Public Sub orderByGrAsc()
        hexIAgameView.sortGrAsc()
    End Sub
    Public Sub orderByGrDesc()
        hexIAgameView.sortGrDesc()
    End Sub
    Public Sub orderByDTAsc()
        hexIAgameView.sortDateAsc()
    End Sub
    Public Sub orderByDTDesc()
        hexIAgameView.sortDateDesc()
    End Sub
End Class
