Imports hexiamonds
Imports R = hexiamonds.My.Resources.Resources

Public Class PiecesTests
    <Fact>
    Public Sub TableHoldsEachOrientationOfEachPieceOnce()
        ' Index 0 of the table belongs to none of the ten pieces, whose elements run from 1 to 61
        ' (T1 starts at 60 with 2 orientations), which gives the length of 62.
        Dim table() As pentIAelm = New pentIAelmtable().ElmTable
        ' name, first element, orientations, triangles
        Dim pieces = {("P5", 1, 12, 5), ("L5", 13, 12, 5), ("I5", 25, 6, 5), ("C5", 31, 6, 5), ("T4", 37, 2, 4),
                      ("I4", 39, 6, 4), ("C4", 45, 6, 4), ("I3", 51, 6, 3), ("D2", 57, 3, 2), ("T1", 60, 2, 1)}
        Assert.Equal(62, table.Length)
        For Each piece In pieces
            Dim shapes As New HashSet(Of String)
            ' Walks one piece's orientations, e.g. C4 takes elements 45 to 50.
            For ix As Integer = piece.Item2 To piece.Item2 + piece.Item3 - 1
                Dim e As pentIAelm = table(ix)
                Assert.Equal(ix, e.hexIAIX)
                Assert.Equal(piece.Item1, e.hexIAID)
                Dim cells As New Dictionary(Of Point, iaTYPE)
                ' Each element has six cell slots; the dictionary keeps one entry per distinct
                ' cell, so a piece of fewer triangles has to repeat cells for the count check
                ' below to pass.
                For i As Integer = 0 To 5
                    cells(e.hexIACellSrc(i)) = e.hexIAIdirect(i)
                    ' tile 0 draws an up triangle, tile 1 a down one
                    Assert.Equal(If(e.hexIAIdirect(i) = iaTYPE.up, 0, 200), e.hexIAImgSrc(i).X)
                Next
                Assert.Equal(piece.Item4, cells.Count)
                ' Each orientation is shifted so that its smallest column and row are both 0.
                Assert.Equal(0, cells.Keys.Min(Function(p) p.X))
                Assert.Equal(0, cells.Keys.Min(Function(p) p.Y))
                ' up and down alternate as on the board
                Assert.Single(cells.Select(Function(c) (c.Key.X + c.Key.Y + CInt(c.Value)) Mod 2).Distinct())
                ' connected by shared edges
                Dim reached As New HashSet(Of Point) From {cells.Keys.First()}
                Dim todo As New Queue(Of Point)(reached)
                While todo.Count > 0
                    Dim p As Point = todo.Dequeue()
                    ' An up triangle shares its third edge with the cell in the row below and a
                    ' down triangle with the row above; the other two neighbours are left and
                    ' right in the same row.
                    Dim vertical As Integer = If(cells(p) = iaTYPE.up, 1, -1)
                    For Each n In {New Point(p.X - 1, p.Y), New Point(p.X + 1, p.Y), New Point(p.X, p.Y + vertical)}
                        If cells.ContainsKey(n) AndAlso reached.Add(n) Then todo.Enqueue(n)
                    Next
                End While
                Assert.Equal(cells.Count, reached.Count)
                ' The cells are ordered by row and then column (Y*6+X), so two orientations with
                ' the same shape give the same string and the second Add fails.
                Assert.True(shapes.Add(String.Join(";", cells.OrderBy(Function(c) c.Key.Y * 6 + c.Key.X))))
            Next
        Next
    End Sub

    <Fact>
    Public Sub CheckCellRefusesAPieceOffTheBoardAndOnTrianglesOfTheOtherDirection()
        Dim stage As New pentIAstage(R.pentIA11_title, R.pentIA11_col, R.pentIA11_row, R.pentIA11_map,
                                     R.pentiamond_symbol1, R.pentIA11_backimage, R.pentIA11_topleft)
        ' P5's first orientation: its top-left triangle points down
        Dim p5 As pentIAelm = New pentIAelmtable().ElmTable(1)
        Dim at = Function(col As Integer, row As Integer) p5.hexIACellSrc.Select(Function(p) New Point(p.X + col, p.Y + row)).ToArray()

        Assert.True(stage.checkCell(at(1, 0), p5.hexIAIdirect))
        Assert.False(stage.checkCell(at(-1, 0), p5.hexIAIdirect))
        Assert.False(stage.checkCell(at(2, 3), p5.hexIAIdirect))
        ' A shift of one column flips the direction of every board cell, so P5 fits at (1, 0) but
        ' meets triangles of the other direction at (0, 0).
        Assert.False(stage.checkCell(at(0, 0), p5.hexIAIdirect))
    End Sub
End Class
