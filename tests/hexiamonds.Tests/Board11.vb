Imports System.IO
Imports hexiamonds
Imports R = hexiamonds.My.Resources.Resources

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Board 11 as its window hands it on, and a filling of it.
''' </summary>
Module Board11
    ' iamonds.py solve 9 5 4,6,37,38,41,44,45: library slot, UP presses from the piece's first
    ' orientation, top-left cell (col, row); in placing order
    Public ReadOnly Filling(,) As Integer = {
        {1, 3, 0, 0}, {3, 0, 1, 0}, {2, 4, 4, 0}, {4, 4, 6, 0}, {7, 5, 0, 2},
        {6, 4, 3, 2}, {5, 1, 5, 2}, {8, 0, 7, 2}, {10, 1, 2, 4}, {9, 0, 5, 4}}

    ' a point inside cell (col, row) of a stage drawn at its own size
    Public Function cellPoint(col As Integer, row As Integer) As Point
        Return New Point(col * 100 + 50, row * 173 + If((col + row) Mod 2 = 0, 130, 40))
    End Function

    ' the record file and the thumbnails are written relative to the working folder
    Public Sub useNewFolder()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
    End Sub

    Public Function newSettable() As pentIAsettable
        Return New pentIAsettable(R.pentIA11_title, R.pentIA11_col, R.pentIA11_row, R.pentIA11_map,
                                  R.pentiamond_symbol1, R.pentIA11_backimage, R.pentIA11_notused, R.pentIA11_topleft)
    End Function

    ' as pentIA11's Load makes it, drawing into bitmaps of the stage's and the library's size
    Public Function newGame(title As String, canvas As Bitmap, library As Bitmap) As pentIAinterface
        Dim gCanvas As Graphics = Graphics.FromImage(canvas)
        Dim play As New pentIAinterface(canvas.Width, canvas.Height, gCanvas, Graphics.FromImage(library),
                                        title, R.pentIA11_col, R.pentIA11_row, R.pentIA11_map, R.pentiamond_symbol1,
                                        R.pentIA11_backimage, R.pentIA11_notused, R.pentIA11_topleft)
        play.setValues(gCanvas, canvas.Width, canvas.Height, False)
        play.acceptCommandEvents("NEW")
        Return play
    End Function

    ' a press on the piece's library row, UP presses, a MOVE to the cell, ENTER
    Public Sub placePiece(play As pentIAinterface, slot As Integer, ups As Integer, col As Integer, row As Integer)
        play.acceptMouseEventInLIb(10, (slot - 1) * 50 + 25)
        For i As Integer = 1 To ups
            play.acceptCommandEvents("UP")
        Next
        Dim p As Point = cellPoint(col, row)
        play.acceptMouseEvents("MOVE", p.X, p.Y)
        play.acceptCommandEvents("ENTER")
    End Sub

    ' plays board 11 to its end; the record line is appended to the record file
    Public Sub playGame(title As String)
        Dim play As pentIAinterface = newGame(title, New Bitmap(1000, 865), New Bitmap(75, 500))
        For k As Integer = 0 To Filling.GetLength(0) - 1
            placePiece(play, Filling(k, 0), Filling(k, 1), Filling(k, 2), Filling(k, 3))
        Next
    End Sub
End Module
