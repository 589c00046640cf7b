''' <summary>
''' Holds one game's title, date range, column and row counts and number, and lets two instances
''' swap all six field values through Exchange, which combines the copy constructor with the private
''' send and copy helpers.
''' </summary>
Public Class gameTitle
    Public game_title As String
    Public game_startdate As Date
    Public game_enddate As Date
    Public game_colno As Integer
    Public game_rowno As Integer
    Public game_no As Integer

    Public Sub New(_no As Integer, _title As String, _sdate As String, _edate As String, _cno As String, _rno As String)
        game_title = _title
        ' CDate and CInt throw if these strings can't be converted, so bad input fails the whole
        ' construction.
        game_startdate = CDate(_sdate)
        game_enddate = CDate(_edate)
        game_colno = CInt(_cno)
        game_rowno = CInt(_rno)
        game_no = _no
    End Sub

    Public Sub New(indata As gameTitle)
        game_title = indata.game_title
        game_startdate = indata.game_startdate
        game_enddate = indata.game_enddate
        game_colno = indata.game_colno
        game_rowno = indata.game_rowno
        game_no = indata.game_no

    End Sub

    Private Sub copy(indata As gameTitle)

        game_title = indata.game_title
        game_startdate = indata.game_startdate
        game_enddate = indata.game_enddate
        game_colno = indata.game_colno
        game_rowno = indata.game_rowno
        game_no = indata.game_no

    End Sub

    Private Sub send(ByRef indata As gameTitle)
        indata.game_title = game_title
        indata.game_startdate = game_startdate
        indata.game_enddate = game_enddate
        indata.game_colno = game_colno
        indata.game_rowno = game_rowno
        indata.game_no = game_no
    End Sub
    Public Sub Exchange(ByRef inGameTitle As gameTitle)

        ' The snapshot is needed because send overwrites inGameTitle's fields before copy reads
        ' them back; without it both objects would end up identical.
        Dim savedGameTitle As New gameTitle(inGameTitle)
        send(inGameTitle)
        copy(savedGameTitle)

    End Sub

End Class
