Imports hexiamonds
Imports R = hexiamonds.My.Resources.Resources

Public Class BoardTests
    ' the piece of a library slot, taken with its top-left cell at (col, row)
    Private Function pieceAt(sets As pentIAsettable, slot As Integer, col As Integer, row As Integer) As pentIAset
        Dim hand As New pentIAset()
        hand.CRN = New Point(col, row)
        Return sets.selecthexIAFromLib(hand, slot)
    End Function

    <Fact>
    Public Sub BlockedAndTakenCellsRefuseAPiece()
        Dim sets As pentIAsettable = newSettable()
        Assert.False(sets.checkGameEnd())
        ' T1 points down, as (3, 0) does, but board 11 blocks (3, 0)
        Assert.False(sets.sethexIA(pieceAt(sets, 10, 3, 0)))
        Assert.True(sets.sethexIA(pieceAt(sets, 10, 1, 0)))
        ' D2 over T1's cell (1, 0), then once T1 is taken back
        Dim d2 As pentIAset = pieceAt(sets, 9, 1, 0)
        Assert.False(sets.sethexIA(d2))
        sets.resethexIA(10)
        Assert.True(sets.sethexIA(d2))
    End Sub

    <Fact>
    Public Sub APointFindsTheTriangleUnderIt()
        Dim cells As New pentIAcelltable(R.pentIA12_col, R.pentIA12_row, R.pentIA12_map, R.pentIA12_topleft)
        ' inside up (2, 0), near its left edge
        Assert.Equal(New Point(2, 0), cells.getCellCRno(250, 100))
        ' the right half of down (0, 3), beside blocked (1, 3)
        Assert.Equal(New Point(0, 3), cells.getCellCRno(110, 3 * 173 + 30))
        Assert.Equal(New Point(-1, -1), cells.getCellCRno(950, 100))
    End Sub
End Class
