Imports System.IO
Imports hexiamonds
Imports R = hexiamonds.My.Resources.Resources

Public Class PlayTests
    ''' <summary>
    ''' A test class is built anew for each test, so each test writes its record file into a fresh
    ''' empty folder.
    ''' </summary>
    Public Sub New()
        useNewFolder()
    End Sub

    <Fact>
    Public Sub AFilledBoardEndsTheGameWithItsRecordLine()
        playGame(R.pentIA11_title)

        Dim lines() As String = Split(File.ReadAllText(R.pentIA_file), vbCrLf)
        ' Splitting on vbCrLf leaves one empty string after a single line that ends in CrLf, so
        ' the file holds exactly one record.
        Assert.Equal({""}, lines.Skip(1))
        Dim f() As String = lines(0).Split(","c)
        ' Six game fields come first, then 11 blocks of ten piece fields; slot 0's block fills
        ' fields 6 to 15, so slot k starts at 6 + k*10.
        Assert.Equal(6 + 110 + 1, f.Length)
        Assert.Equal({R.pentIA11_title, "9", "5"}, {f(0), f(4), f(5)})
        Assert.InRange(CDate(f(2)), CDate(f(1)), Now)
        Dim tops() As Integer = {0, 1, 13, 25, 31, 37, 39, 45, 51, 57, 60}
        For k As Integer = 0 To 9
            Dim slot As Integer = Filling(k, 0)
            ' IX, ID, CRN, element, top, count, type, date, sno
            Dim piece() As String = f.Skip(6 + slot * 10).Take(10).ToArray()
            ' The element is the piece's first element plus its UP presses; for example, the first
            ' row {1, 3, 0, 0} expects element 1 + 3 = 4 at (0, 0), with a placing number of 1.
            Assert.Equal({slot, Filling(k, 2), Filling(k, 3), tops(slot) + Filling(k, 1), CInt(setTYPE.atSTAGE), k + 1},
                         {CInt(piece(0)), CInt(piece(2)), CInt(piece(3)), CInt(piece(4)), CInt(piece(7)), CInt(piece(9))})
        Next
    End Sub

    <Fact>
    Public Sub TheHandFollowsThePlacingRules()
        Dim canvas As New Bitmap(1000, 865)
        Dim library As New Bitmap(75, 500)
        Dim play As pentIAinterface = newGame(R.pentIA11_title, canvas, library)
        Dim inHand As Color = R.elmLine1.GetPixel(0, 0)
        Dim placed As Color = R.elmLine0.GetPixel(0, 0)
        Dim inLibrary As Color = R.vlibrary11.GetPixel(0, 0)
        ' Library rows are 50 px high, so y 475 lies in slot 10 (T1) and y 425 lies in slot 9
        ' (D2).
        Dim t1Row As New Point(10, 475)
        Dim d2Row As New Point(10, 425)
        Dim cell As Point = cellPoint(1, 0)

        placePiece(play, 10, 0, 1, 0)
        Assert.Equal(placed, canvas.GetPixel(cell.X, cell.Y))
        Assert.NotEqual(inLibrary, library.GetPixel(t1Row.X, t1Row.Y))

        ' D2 onto T1's cell is refused and stays in hand
        placePiece(play, 9, 0, 1, 0)
        Assert.Equal(inHand, canvas.GetPixel(cell.X, cell.Y))
        Assert.Equal(inLibrary, library.GetPixel(d2Row.X, d2Row.Y))

        play.acceptCommandEvents("DELETE")
        ' DELETE empties the hand, so the cell is drawn with the placed T1 again.
        Assert.Equal(placed, canvas.GetPixel(cell.X, cell.Y))

        ' CLICK lifts the placed T1 back into the hand and the library
        play.acceptMouseEvents("CLICK", cell.X, cell.Y)
        Assert.Equal(inHand, canvas.GetPixel(cell.X, cell.Y))
        Assert.Equal(inLibrary, library.GetPixel(t1Row.X, t1Row.Y))

        ' a point off the board moves nothing, nor does a press in the library below its tenth row
        play.acceptMouseEvents("MOVE", 950, 100)
        Assert.Equal(inHand, canvas.GetPixel(cell.X, cell.Y))
        ' y 510 is past the ten 50 px rows, so acceptMouseEventInLIb returns without changing the
        ' hand.
        play.acceptMouseEventInLIb(10, 510)
        Assert.Equal(inHand, canvas.GetPixel(cell.X, cell.Y))
    End Sub
End Class
