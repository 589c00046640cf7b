''' <summary>
''' Keeps the state of a triangle-grid board: which cells are empty, blocked or covered by which
''' piece, plus the stage and piece-library images that follow it. The constructor sets the shared
''' board size, builds the cell table and calls initStage, which clears stageMap, marks blocked
''' cells and redraws the background. sethexIA and resethexIA keep stageMap, stageImage and
''' stageLibrary in step when a piece is placed or removed, while checkCell decides whether a
''' placement fits. drawCanvasImage composites the stage with the piece in hand and scales it into
''' canvasRect, which setValues must size first.
''' </summary>
Public Enum setTYPE
    notUsed
    inLIB
    atSTAGE
    asTEMP
End Enum
''' <summary>
''' upL has the same value as up and downL the same as down, so an equality test such as checkCell's
''' cannot tell them apart; upR and downR have values of their own.
''' </summary>
Public Enum iaTYPE
    notused
    up = 1
    upL = 1
    down = 2
    downL = 2
    upR = 4
    downR = 8
End Enum

Public Class pentIAstage

    ''' <summary>
    ''' Shared by every instance and by other code: each constructor call overwrites them, and
    ''' pentIAViewGameView.getOne sets COLNO and ROWNO for a viewed game.
    ''' </summary>
    Public Shared WIDTH As Integer
    Public Shared HEIGHT As Integer
    Public Shared COLNO As Integer
    Public Shared ROWNO As Integer
    Public Shared ICON As Icon
    Public originalImage As Bitmap      'square board

    Public stageImage As Bitmap             'stage image
    ''' <summary>
    ''' Indexed as (column, row): 0 is empty, NOTEMP (-1) is a blocked cell and any other value is
    ''' the IX of the piece covering it.
    ''' </summary>
    Public stageMap(,) As Integer           'stage status (ROWNO,COLNO)
    Private cellTable As pentIAcelltable        '2016/08/08  add
    Public stageTitle As String
    Public originalLibrary As Bitmap
    Public stageLibrary As Bitmap
    Public originalOutLibrary As Bitmap
    Public negCellStr As String()
    Public negNo As Integer

    Public imagehexIA As Bitmap
    Public imageTemp As Bitmap
    Public imageBlack As Bitmap

    Public stageRect As Rectangle
    Public canvasRect As Rectangle

    Private stIG, libG As Graphics
    Private wImage As Bitmap
    Private Const NOTEMP As Integer = -1

    ' _map: 1-based blocked cell numbers counted row by row; _topleft 1: the top-left cell points up
    Public Sub New(_title As String, _col As String, _row As String, _map As String, _icon As Icon, _backimage As Bitmap, _topleft As String)
        stageTitle = _title
        ICON = _icon
        COLNO = _col
        ROWNO = _row
        ' triangles overlap by half their width: each column steps 100 px, the last one ends 100 px on
        WIDTH = 100 * (COLNO + 1)
        ' Each row is 173 px high, 1.73 times the 100 px column step, the ratio pentIAViewGameView
        ' uses when fitting the board.
        HEIGHT = 173 * ROWNO
        stageRect = New Rectangle(0, 0, WIDTH, HEIGHT)

        cellTable = New pentIAcelltable(_col, _row, _map, _topleft)
        negCellStr = Split(_map, ",")
        negNo = negCellStr.Length
        ReDim stageMap(COLNO - 1, ROWNO - 1)

        originalImage = New Bitmap(_backimage, WIDTH, HEIGHT)
        stageImage = New Bitmap(WIDTH, HEIGHT)
        wImage = New Bitmap(WIDTH, HEIGHT)
        originalLibrary = My.Resources.vlibrary11          'every piece in the library
        originalOutLibrary = My.Resources.vlibrary12       'taken out
        stageLibrary = My.Resources.vlibrary11
        imagehexIA = My.Resources.elmLine0                 'placed pieces
        imageTemp = My.Resources.elmLine1                  'the piece in hand
        imageBlack = My.Resources.elmLine2

        initStage()
    End Sub


    Public Sub initStage()
        Dim stIG As Graphics = Graphics.FromImage(stageImage)
        Dim icol, irow As Integer

        'Initialization
        For icol = 0 To COLNO - 1
            For irow = 0 To ROWNO - 1
                stageMap(icol, irow) = 0                 ' empty
            Next
        Next
        If Not negNo = 0 Then
            For iicb = 0 To negNo - 1
                If negCellStr(iicb) <> "" Then
                    ' Blocked cell n maps to column (n-1) Mod COLNO and row (n-1) \ COLNO: with 10
                    ' columns, cell 23 is column 2, row 2. Empty entries, such as the single one
                    ' Split gives for an empty _map, are skipped.
                    icol = CInt(negCellStr(iicb) - 1) Mod COLNO
                    irow = CInt(Math.Floor(CInt(negCellStr(iicb) - 1) / COLNO))
                    stageMap(icol, irow) = NOTEMP
                End If
            Next
        End If
        stIG.DrawImage(originalImage, stageRect, stageRect, GraphicsUnit.Pixel)
        stIG.Dispose()
        stageLibrary = My.Resources.vlibrary11          'library for hexIA

    End Sub

    Public Sub resetLibrary(currsethexIA As pentIAset)
        Dim libG As Graphics = Graphics.FromImage(stageLibrary)
        ' Copies the piece's area from the taken-out library image, so the library shows it as
        ' used without touching the stage.
        libG.DrawImage(originalOutLibrary, currsethexIA.hexIARect, currsethexIA.hexIARect, GraphicsUnit.Pixel)
        libG.Dispose()
    End Sub

    Public Sub setValues(cWidth As Integer, cHeight As Integer)
        canvasRect.Width = cWidth
        canvasRect.Height = cHeight
    End Sub
    Public Function checkGameEnd() As Boolean
        For icol = 0 To COLNO - 1
            For irow = 0 To ROWNO - 1
                ' Blocked cells count as filled, so the game ends when no cell holds 0.
                If stageMap(icol, irow) = 0 Then
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    Public Function checkCell(hexIACellDest() As Point, hexIAIdirect() As iaTYPE) As Boolean
        ' A piece covers exactly six cells; each must lie on the board, be empty and have the
        ' triangle direction the piece needs there, and the first cell failing any test returns
        ' False.
        If Not hexIACellDest.Length = 6 Then
            Return False
        End If
        For iix = 0 To 5
            If (hexIACellDest(iix).X < 0) Or (hexIACellDest(iix).X >= COLNO) Or (hexIACellDest(iix).Y < 0) Or (hexIACellDest(iix).Y >= ROWNO) Then
                Return False
            End If
            If stageMap(hexIACellDest(iix).X, hexIACellDest(iix).Y) <> 0 Then
                Return False
            End If
            If cellTable.getIAtype(hexIACellDest(iix).X, hexIACellDest(iix).Y) <> hexIAIdirect(iix) Then
                Return False
            End If
        Next
        Return True
    End Function
    Public Function getCell(xyPoint As Point) As Integer
        Return stageMap(xyPoint.X, xyPoint.Y)
    End Function

    Public Sub sethexIA(currsethexIA As pentIAset)
        Dim cmnDest As New pentIAelm()
        Dim stIG As Graphics = Graphics.FromImage(stageImage)
        Dim libG As Graphics = Graphics.FromImage(stageLibrary)

        cmnDest.copyElm(currsethexIA.elm)

        ' White pixels become transparent so only the triangle's lines cover the stage; the six
        ' cells then take the piece's IX.
        imagehexIA.MakeTransparent(Color.White)                                      'Initial
        For iix = 0 To 5
            stIG.DrawImage(imagehexIA, cmnDest.hexIAImgDest(iix), cmnDest.hexIAImgSrc(iix), GraphicsUnit.Pixel)
            stageMap(cmnDest.hexIACellDest(iix).X, cmnDest.hexIACellDest(iix).Y) = currsethexIA.IX
        Next

        libG.DrawImage(originalOutLibrary, currsethexIA.hexIARect, currsethexIA.hexIARect, GraphicsUnit.Pixel)           ' del from lib
        stIG.Dispose()
        libG.Dispose()
    End Sub
    Public Sub resethexIA(sethexIA As pentIAset)
        Dim cmnDest As New pentIAelm()
        Dim stIG As Graphics = Graphics.FromImage(stageImage)
        Dim libG As Graphics = Graphics.FromImage(stageLibrary)

        cmnDest.copyElm(sethexIA.elm)                                                'Get PosiData

        ' The black image marks the six cells empty again, the cells return to 0 and the library
        ' area is restored from the full library image.
        imageBlack.MakeTransparent(Color.White)
        For iix = 0 To 5
            stIG.DrawImage(imageBlack, cmnDest.hexIAImgDest(iix), cmnDest.hexIAImgSrc(iix), GraphicsUnit.Pixel)
            stageMap(cmnDest.hexIACellDest(iix).X, cmnDest.hexIACellDest(iix).Y) = 0
        Next


        libG.DrawImage(originalLibrary, sethexIA.hexIARect, sethexIA.hexIARect, GraphicsUnit.Pixel)              ' add to lib 
        stIG.Dispose()
        libG.Dispose()

    End Sub


    '2016/07/20
    Public Sub drawImage(gCanvas As Graphics, gLibrary As Graphics, currSethexIA As pentIAset)     ' in StageMode
        '============== MEMO 
        '------- 2 process
        '               1. set temp IA onto current CellArea
        '               2. draw temp IA
        '------- 3 regions
        '              (old)current success place
        '              (current)temp upper place
        '              (current)cell area
        drawCanvasImage(gCanvas, currSethexIA)
        gLibrary.DrawImage(stageLibrary, 0, 0)
    End Sub
    Public Sub drawImage(gCanvas As Graphics, currSethexIA As pentIAset)         ' Not in StageMode; use StageImage
        '============== MEMO 
        '------- 2 process
        '               1. set temp IA onto current CellArea
        '               2. draw temp IA
        '------- 3 regions
        '              (old)current success place
        '              (current)temp upper place
        '              (current)cell area
        drawCanvasImage(gCanvas, currSethexIA)

    End Sub

    '2016/07/10-1
    Public Sub drawCanvasImage(gCanvas As Graphics, currSethexIA As pentIAset)
        Dim wG As Graphics = Graphics.FromImage(wImage)
        Dim tmpDest As pentIAelm = New pentIAelm()

        wG.DrawImage(stageImage, 0, 0)                                                               'Stage
        ' IX equal to NOTEMP means no piece is in hand, so only the stage is shown.
        If Not currSethexIA.IX = NOTEMP Then                                                      'null area
            tmpDest.copyElm(currSethexIA.elm)
            For iix = 0 To 5
                ' Triangles outside the board are skipped, so a piece moved partly off the board
                ' shows only its cells on the board.
                If tmpDest.hexIACellDest(iix).X >= 0 And tmpDest.hexIACellDest(iix).X < COLNO And tmpDest.hexIACellDest(iix).Y >= 0 And tmpDest.hexIACellDest(iix).Y < ROWNO Then
                    imageTemp.MakeTransparent(Color.White)
                    wG.DrawImage(imageTemp, tmpDest.hexIAImgDest(iix), tmpDest.hexIAImgSrc(iix), GraphicsUnit.Pixel)           ' preload
                End If
            Next
        End If

        gCanvas.DrawImage(wImage, canvasRect, stageRect, GraphicsUnit.Pixel)
        wG.Dispose()
    End Sub

    Public Function getDrawImage() As Bitmap
        ' Returns the stage bitmap itself, not a copy, so drawing on it changes the stage.
        Return stageImage
    End Function

End Class
