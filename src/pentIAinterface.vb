Imports System.IO

''' <summary>
''' Takes a board window's keys and mouse and joins them to its pieces and board (pentIAsettable),
''' whose methods hold the rules. The piece in hand is currSet; IX -1 is nothing in hand.
''' </summary>
Public Class pentIAinterface
    Private gCanvas, gLibrary As Graphics
    Private cWidth, cHeight As Integer
    Private title, col, row, map, notused, topleft As String
    Private icon As Icon
    Private backimage As Bitmap

    Private hexIASetTable As pentIAsettable
    Private cellTable As pentIAcelltable         ' finds the cell under the pointer
    Private currSet As pentIAset
    Private startDate As Date
    Private gameEnd As Boolean = False

    Public Sub New(_cWidth As Integer, _cHeight As Integer, _gCanvas As Graphics, _gLibrary As Graphics,
                   _title As String, _col As String, _row As String, _map As String,
                   _icon As Icon, _backimage As Bitmap, _notused As String, _topleft As String)
        cWidth = _cWidth
        cHeight = _cHeight
        gCanvas = _gCanvas
        gLibrary = _gLibrary
        title = _title
        col = _col
        row = _row
        map = _map
        icon = _icon
        backimage = _backimage
        notused = _notused
        topleft = _topleft
        hexIASetTable = New pentIAsettable(title, col, row, map, icon, backimage, notused, topleft)
        cellTable = New pentIAcelltable(col, row, map, topleft)
        currSet = noSet()
    End Sub

    Public Sub setValues(_gCanvas As Graphics, _cWidth As Integer, _cHeight As Integer, redraw As Boolean)
        gCanvas = _gCanvas
        cWidth = _cWidth
        cHeight = _cHeight
        hexIASetTable.setValues(cWidth, cHeight)
        If redraw Then
            drawImage()
        End If
    End Sub

    ' NEW, UP, DOWN, LEFT, RIGHT, ENTER, DELETE
    Public Sub acceptCommandEvents(command As String)
        If command = "NEW" Then
            hexIASetTable = New pentIAsettable(title, col, row, map, icon, backimage, notused, topleft)
            hexIASetTable.setValues(cWidth, cHeight)
            currSet = noSet()
            startDate = Now
            gameEnd = False
        ElseIf gameEnd Or currSet.IX = -1 Then
            Exit Sub
        ElseIf command = "UP" Then
            currSet = hexIASetTable.changehexIA(currSet, +1)
        ElseIf command = "DOWN" Then
            currSet = hexIASetTable.changehexIA(currSet, -1)
        ElseIf command = "LEFT" Then
            currSet = hexIASetTable.selecthexIA(currSet, -1)
        ElseIf command = "RIGHT" Then
            currSet = hexIASetTable.selecthexIA(currSet, +1)
        ElseIf command = "ENTER" Then
            placeSet()
        ElseIf command = "DELETE" Then
            ' a piece in hand is still in the library
            currSet = noSet()
        Else
            Exit Sub
        End If
        drawImage()
    End Sub

    ' MOVE, CLICK, DCLICK, DOWN, UP; x, y in canvas pixels
    Public Sub acceptMouseEvents(kind As String, x As Integer, y As Integer)
        Dim cr As Point

        If gameEnd Then Exit Sub
        ' the stage is drawn stretched over the whole canvas
        cr = cellTable.getCellCRno(x * pentIAstage.WIDTH / cWidth, y * pentIAstage.HEIGHT / cHeight)
        If cr.X = -1 Then Exit Sub

        If kind = "CLICK" And currSet.IX = -1 Then
            currSet = hexIASetTable.gethexIA(cr)
        ElseIf currSet.IX = -1 Then
            Exit Sub
        ElseIf kind = "MOVE" Or kind = "CLICK" Then
            currSet.CRN = cr
            currSet.elm.updateDest(currSet.CRN)
            If kind = "CLICK" Then placeSet()
        ElseIf kind = "DCLICK" Then
            currSet = hexIASetTable.changehexIA(currSet, +1)
        Else
            Exit Sub
        End If
        drawImage()
    End Sub

    ' x, y in the library box's pixels: each of the ten pieces owns a 50 px row, and a press below
    ' them changes nothing
    Public Sub acceptMouseEventInLIb(x As Integer, y As Integer)
        If gameEnd Or y >= 10 * 50 Then Exit Sub
        currSet = hexIASetTable.selecthexIAFromLib(currSet, y \ 50 + 1)
        drawImage()
    End Sub

    Private Function noSet() As pentIAset
        Dim newSet As New pentIAset()
        newSet.IX = -1
        Return newSet
    End Function

    ' the piece in hand goes onto the board if its cells are free and match; it stays in hand if not
    Private Sub placeSet()
        If Not hexIASetTable.sethexIA(currSet) Then Exit Sub
        currSet = noSet()
        If hexIASetTable.checkGameEnd() Then
            gameEnd = True
            writeRecord()
        End If
    End Sub

    ' one line a game: title, start, end, playing time, col, row and every piece
    Private Sub writeRecord()
        Dim endDate As Date = Now
        Dim line As String = title & "," & CStr(startDate) & "," & CStr(endDate) & "," &
            DateDiff(DateInterval.Second, startDate, endDate) & "," & col & "," & row & "," &
            hexIASetTable.getDataSTR() & vbCrLf
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(My.Resources.pentIA_file)))
        File.AppendAllText(My.Resources.pentIA_file, line)
    End Sub

    Private Sub drawImage()
        hexIASetTable.drawImage(gCanvas, gLibrary, currSet)
    End Sub
End Class
