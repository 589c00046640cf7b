' Loads saved games from the data file into two parallel tables, lists them in a ListBox and draws
' a chosen game onto the shared canvas. readFileToStr and setStrToTab fill gameDataTable with raw
' record lines in file order and gameTitleTable with parsed titles, whose game_no links each list
' row back to its record. drawAnime and drawAnimeOnetetro do nothing until getOne has set
' tetroSelected, rebuilt wset and the board size, and fixed the replay range. The sort methods
' leave gameDataTable untouched and rebuild the list from gameTitleTable.
Imports System
Imports System.IO
Imports System.Windows.Forms

Partial Public Class pentIAViewGameView

    ''' <summary>
    ''' Order of the list rows; the sort methods work on this array only, and each entry's game_no
    ''' is the index of its record in gameDataTable.
    ''' </summary>
    Public gameTitleTable() As gameTitle
    ''' <summary>
    ''' Raw record lines in file order, indexed by game_no; getOne and printAllHexIA parse their
    ''' fields from these.
    ''' </summary>
    Public gameDataTable() As String

    Private inStr As String
    Private cWidth, cHeight As Integer
    Private cColno, cRowno As Integer
    Private elmTab As New pentIAelmtable()
    ''' <summary>
    ''' The eleven pieces of the selected game; after getOne the placed pieces sit at indices
    ''' animeTop to animeEnd in placing order.
    ''' </summary>
    Private wset(10) As pentIAset
    Private wwidth, wheight As Integer          'IA Width height
    Private animeTop As Integer
    Private animeEnd As Integer
    Private animeNow As Integer
    ''' <summary>
    ''' Index into gameTitleTable of the next thumbnail to print, kept across printAllHexIA calls so
    ''' each page continues where the last one stopped.
    ''' </summary>
    Private printNow As Integer
    ''' <summary>
    ''' True only after getOne has drawn a game; addToList clears it because the list rows may then
    ''' point at other games.
    ''' </summary>
    Private tetroSelected As Boolean = False

    Private gCanvas As Graphics        ' let by Interface
    Private gList As ListBox           ' let by Interface

    Private hexIAview As pentIAview

    '2016/06/13
    Public Sub New(_gCanvas As Graphics, _gList As ListBox)
        hexIAview = New pentIAview()
        gCanvas = _gCanvas
        gList = _gList
        tetroSelected = False
    End Sub

    '20166/11/15
    Public Function checkFileAndData() As Boolean
        Return readFileToStr()
    End Function
    '2016/06/13
    Private Function readFileToStr() As Boolean
        ' The file name comes from a resource string and the file is read as UTF-8, as pentIAinterface
        ' writes it, so the titles keep their letters. Without the file, the list shows a placeholder
        ' and False is returned.
        If System.IO.File.Exists(My.Resources.pentIA_file) Then
            inStr = My.Computer.FileSystem.ReadAllText(My.Resources.pentIA_file, System.Text.Encoding.UTF8)
            Return setStrToTab()
        End If
        gList.Items.Clear()
        gList.Items.Add("")
        gList.Items.Add(" -----   NO DATA FILE   -----")
        Return False

    End Function

    '2016/06/13
    Private Function setStrToTab() As Boolean

        Dim aaln As String()
        Dim aComma() As String
        Dim alnNo As Integer
        Dim iix As Integer
        Dim validNo As Integer = 0


        ' Records are split on CR+LF; lines shorter than ten characters, such as the empty string
        ' after a trailing line break, are not counted as games.
        aaln = Split(inStr, vbCrLf)
        alnNo = aaln.Length
        validNo = 0
        For iix = 0 To alnNo - 1
            If aaln(iix).Length >= 10 Then validNo = validNo + 1
        Next iix
        If validNo = 0 Then
            gList.Items.Clear()
            gList.Items.Add("")
            gList.Items.Add(" -----   NO DATA   -----")
            Return False
        End If
        ' The first pass only counted records so both tables can be sized exactly; the second pass
        ' fills them using the same length test.
        ReDim gameTitleTable(validNo - 1)
        ReDim gameDataTable(validNo - 1)
        validNo = 0
        For iix = 0 To alnNo - 1
            If aaln(iix).Length >= 10 Then
                gameDataTable(validNo) = aaln(iix)
                aComma = Split(aaln(iix), ",")
                ' Fields 0, 1, 2, 4 and 5 are used and field 3 is skipped, so each record needs at
                ' least six comma-separated fields. game_no receives the record's index.
                gameTitleTable(validNo) = New gameTitle(validNo, aComma(0), aComma(1), aComma(2), aComma(4), aComma(5))
                validNo = validNo + 1

                aComma.Initialize()
            End If
        Next
        Call addToList()
        Return True

    End Function

    '2016/06/13
    Private Sub addToList()
        Dim iix As Integer


        gList.Items.Clear()

        For iix = 0 To gameTitleTable.Length - 1
            ' Rows are numbered from 1 in the current table order, so after a sort the number no
            ' longer equals game_no + 1.
            gList.Items.Add(CStr(iix + 1) & " " & gameTitleTable(iix).game_title & " " & CStr(gameTitleTable(iix).game_startdate))
        Next
        gCanvas.Clear(pentIAmondView.Canvas.BackColor)
        tetroSelected = False

    End Sub

    '2016/06/15
    Public Sub drawAnime()
        Dim viewRect As Rectangle
        Dim sRect As Rectangle
        Dim iix As Integer
        Dim bmap As Bitmap
        Dim animeView As New pentIAview()

        If Not tetroSelected Then Exit Sub

        ' The destination keeps the source ratio of 173*wheight to 100*wwidth: it takes the canvas
        ' width unless that would overflow the canvas height, in which case it takes the height,
        ' the same rule as fitRect.
        viewRect = New Rectangle(0, 0, pentIAmondView.Canvas.Width, CInt(pentIAmondView.Canvas.Width / wwidth * wheight * 1.73))
        If pentIAmondView.Canvas.Width / wwidth * wheight * 1.73 > pentIAmondView.Canvas.Height Then
            viewRect = New Rectangle(0, 0, CInt(pentIAmondView.Canvas.Height / (wheight * 1.73) * wwidth), pentIAmondView.Canvas.Height)
        End If

        sRect = New Rectangle(0, 0, 100 * wwidth, 173 * wheight)

        ' Placed pieces are drawn with the black image first, giving the outline of the finished
        ' board that the replay then fills piece by piece.
        For iix = 0 To wset.Length - 1
            If wset(iix).type = setTYPE.atSTAGE Then          ' canvas
                Call animeView.drawhexIABlack(wset(iix))
            End If
        Next
        bmap = animeView.getImage

        gCanvas.Clear(pentIAmondView.Canvas.BackColor)
        gCanvas.DrawImage(bmap, viewRect, sRect, GraphicsUnit.Pixel)

        animeNow = animeTop

    End Sub
    '2016/06/15
    '   return  true (more to go)    false(end)
    Public Function drawAnimeOnetetro() As Boolean
        Dim iflg As Boolean = True
        Dim viewRect As Rectangle
        Dim sRect As Rectangle
        ' A fresh pentIAview is not cleared with initImage, so its bitmap stays transparent except
        ' for this one piece and the pieces already on the canvas remain visible.
        Dim animeView As New pentIAview()
        Dim bmap As Bitmap

        If Not tetroSelected Then
            pentIAmondView.hexIATimer.Enabled = False
            Return False
        End If
        viewRect = New Rectangle(0, 0, pentIAmondView.Canvas.Width, CInt(pentIAmondView.Canvas.Width / wwidth * wheight * 1.73))
        If pentIAmondView.Canvas.Width / wwidth * wheight * 1.73 > pentIAmondView.Canvas.Height Then
            viewRect = New Rectangle(0, 0, CInt(pentIAmondView.Canvas.Height / (wheight * 1.73) * wwidth), pentIAmondView.Canvas.Height)
        End If

        sRect = New Rectangle(0, 0, 100 * wwidth, 173 * wheight)
        Call animeView.drawhexIA(wset(animeNow))
        bmap = animeView.getImage
        gCanvas.DrawImage(bmap, viewRect, sRect, GraphicsUnit.Pixel)

        animeNow = animeNow + 1

        ' With animeTop 0 and animeEnd 2, three calls draw pieces 0, 1 and 2 and return True,
        ' True, then False with the timer stopped.
        If animeNow > animeEnd Then
            pentIAmondView.hexIATimer.Enabled = False
            iflg = False
        End If

        Return iflg
    End Function

    ''' <summary>
    ''' Shows the game of gameDataTable(ix) on the canvas, readies its replay and saves its
    ''' thumbnail for printAllHexIA. -1, a cleared selection, leaves nothing selected.
    ''' </summary>
    Public Sub getOne(ix As Integer)
        Dim aComma() As String
        Dim order(10) As Integer
        Dim iix, fno As Integer
        Dim sRect As Rectangle
        Dim thumbRect As Rectangle
        Dim bmap, thumb As Bitmap
        Dim gameView As New pentIAview()

        tetroSelected = False
        If ix = -1 Then Exit Sub

        ' title, start, end, playing time, col, row, then eleven pieces of ten fields each
        aComma = Split(gameDataTable(ix), ",")
        wwidth = CInt(aComma(4))
        wheight = CInt(aComma(5))
        ' pentIAelm.updateDest keeps a piece inside these
        pentIAstage.COLNO = wwidth
        pentIAstage.ROWNO = wheight

        ' animeEnd counts placed pieces up from -1, so once they are sorted to the front it is the
        ' index of the last one; a game with none leaves it at -1 and no piece is drawn.
        animeEnd = -1
        For iix = 0 To wset.Length - 1
            ' Each piece takes ten fields after the six header fields: piece 3 uses fields 36 to
            ' 45, with fields 2 and 3 its cell, 4 its element table index, 8 its date and 9 its
            ' placing number.
            fno = 6 + iix * 10
            wset(iix) = New pentIAset(CInt(aComma(fno)), aComma(fno + 1), CInt(aComma(fno + 7)), CInt(aComma(fno + 5)), CInt(aComma(fno + 6)), 0)
            wset(iix).CRN = New Point(CInt(aComma(fno + 2)), CInt(aComma(fno + 3)))
            wset(iix).elm.copyElm(elmTab.ElmTable(CInt(aComma(fno + 4))))
            wset(iix).regdate = CDate(aComma(fno + 8))
            wset(iix).sno = CInt(aComma(fno + 9))
            wset(iix).elm.updateDest(wset(iix).CRN)
            ' Pieces not on the stage get the largest key, so Array.Sort, which moves wset along
            ' with order, puts them after every placed piece.
            order(iix) = Integer.MaxValue
            If wset(iix).type = setTYPE.atSTAGE Then
                order(iix) = wset(iix).sno
                animeEnd = animeEnd + 1
            End If
        Next
        ' the placed pieces come first, in the order they were placed
        Array.Sort(order, wset)
        animeTop = 0

        sRect = New Rectangle(0, 0, 100 * wwidth, 173 * wheight)
        gameView.initImage()
        For iix = animeTop To animeEnd
            Call gameView.drawhexIA(wset(iix))
        Next
        bmap = gameView.getImage
        gCanvas.Clear(pentIAmondView.Canvas.BackColor)
        gCanvas.DrawImage(bmap, fitRect(pentIAmondView.Canvas.Width, pentIAmondView.Canvas.Height), sRect, GraphicsUnit.Pixel)
        ' Set only after wwidth, wheight and wset are ready, since the animation methods divide by
        ' wwidth and index wset.
        tetroSelected = True

        ' printAllHexIA gives each thumbnail 140 x 180 px, its title 20 px of them
        thumbRect = fitRect(120, 160)
        thumb = New Bitmap(thumbRect.Width, thumbRect.Height)
        Using thumbG As Graphics = Graphics.FromImage(thumb)
            thumbG.DrawImage(bmap, thumbRect, sRect, GraphicsUnit.Pixel)
        End Using
        ' The file name comes from the start date's ticks; printAllHexIA rebuilds the same name
        ' from field 1 to load this thumbnail again.
        thumb.Save("pentIAmond" & CStr(CDate(aComma(1)).Ticks) & "S.jpg", Imaging.ImageFormat.Jpeg)
        thumb.Dispose()
        bmap.Dispose()
    End Sub

    ' the board's shape kept inside width x height, as drawAnime fits it
    Private Function fitRect(width As Integer, height As Integer) As Rectangle
        ' For a 120 x 160 area and a 4 x 5 board, 120/4*5*1.73 = 259.5 exceeds 160, so the height
        ' is kept and the width becomes 160/(5*1.73)*4, about 74; a 10 x 5 board gives 103.8, so
        ' 120 x 104.
        If width / wwidth * wheight * 1.73 > height Then
            Return New Rectangle(0, 0, CInt(height / (wheight * 1.73) * wwidth), height)
        End If
        Return New Rectangle(0, 0, width, CInt(width / wwidth * wheight * 1.73))
    End Function

    '2017/09/04
    Public Sub printHexIA()
        pentIAmondView.hexIAPrintPreviewDialog.ShowDialog()

        ' Resets the position after the preview closes, so the next preview starts again from the
        ' first title.
        printNow = 0
    End Sub
    Public Function printAllHexIA(_gPrint As Graphics) As Boolean
        '   load png file and draw it. ( canvasimage makes blue in the picLoad)
        Dim aComma() As String
        Dim stFile As String
        Dim attr As FileAttributes
        Dim iixr, iixc As Integer

        ' Each page holds 5 x 6 = 30 thumbnails; columns start at x 60 and step 140 px, rows start
        ' at y 30 and step 180 px.
        Dim pageCols As Integer = 5
        Dim pageRows As Integer = 6
        Dim printX, printY As Integer
        Dim titleFont As New Font("メイリオ", 8, FontStyle.Regular)   ' need here
        Dim bmap As Bitmap
        printY = 30
        For iixr = 0 To pageRows - 1
            printX = 60
            For iixc = 0 To pageCols - 1
                If printNow < gameTitleTable.Length Then
                    ' printNow follows the list in its current sorted order and game_no picks the
                    ' record, so pages match what the list shows.
                    aComma = Split(gameDataTable(gameTitleTable(printNow).game_no), ",")

                    stFile = "pentIAmond" & CStr(CDate(aComma(1)).Ticks) & "S.jpg"
                    pentIAmondView.Canvas.Visible = False               ' when begin,Now blue image
                    Call getOne(gameTitleTable(printNow).game_no)   ' canvas clear
                    pentIAmondView.Canvas.Visible = True               ' when begin,Now blue image

                    attr = File.GetAttributes(stFile)
                    File.SetAttributes(stFile, attr Or FileAttributes.Hidden)
                    bmap = DirectCast(Image.FromFile(stFile), Bitmap)
                    _gPrint.DrawString(CStr(CDate(aComma(1))), titleFont, Brushes.Black, printX, printY)
                    _gPrint.DrawImage(bmap, printX, printY + 20, bmap.Width, bmap.Height)
                    printX = printX + 140
                    printNow = printNow + 1
                    ' Disposing releases the lock that Image.FromFile keeps on the thumbnail file.
                    bmap.Dispose()
                Else
                    ' The titles ran out partway through this page: the position is reset for the
                    ' next print and False means no further page.
                    printNow = 0
                    titleFont.Dispose()
                    Return False
                End If

            Next
            printY = printY + 180

        Next
        titleFont.Dispose()
        ' A full page ends here and True asks for another while titles remain; with exactly 30
        ' titles printNow reaches 30, so it is reset and False is returned.
        If printNow < gameTitleTable.Length Then
            Return True
        End If
        printNow = 0
        Return False

    End Function

    '2017/09/04  Add Sub
    Public Sub sortDateAsc()
        Dim ipp, iqq As Integer
        ' Each outer pass compares position ipp with every earlier position iqq and calls Exchange
        ' when ipp holds the earlier start date, n(n-1)/2 comparisons in all; the other three
        ' sorts follow the same pattern with their own comparison.
        For ipp = gameTitleTable.Length - 1 To 1 Step -1
            For iqq = ipp - 1 To 0 Step -1
                If gameTitleTable(ipp).game_startdate < gameTitleTable(iqq).game_startdate Then
                    gameTitleTable(iqq).Exchange(gameTitleTable(ipp))
                End If
            Next
        Next
        Call addToList()
    End Sub
    Public Sub sortDateDesc()
        Dim ipp, iqq As Integer
        For ipp = gameTitleTable.Length - 1 To 1 Step -1
            For iqq = ipp - 1 To 0 Step -1
                If gameTitleTable(ipp).game_startdate > gameTitleTable(iqq).game_startdate Then
                    gameTitleTable(iqq).Exchange(gameTitleTable(ipp))
                End If
            Next
        Next
        Call addToList()
    End Sub
    Public Sub sortGrAsc()
        Dim ipp, iqq As Integer
        For ipp = gameTitleTable.Length - 1 To 1 Step -1
            For iqq = ipp - 1 To 0 Step -1
                If gameTitleTable(ipp).game_title < gameTitleTable(iqq).game_title Then
                    gameTitleTable(iqq).Exchange(gameTitleTable(ipp))
                End If
            Next
        Next
        Call addToList()
    End Sub
    Public Sub sortGrDesc()
        Dim ipp, iqq As Integer
        For ipp = gameTitleTable.Length - 1 To 1 Step -1
            For iqq = ipp - 1 To 0 Step -1
                If gameTitleTable(ipp).game_title > gameTitleTable(iqq).game_title Then
                    gameTitleTable(iqq).Exchange(gameTitleTable(ipp))
                End If
            Next
        Next
        Call addToList()
    End Sub

End Class
