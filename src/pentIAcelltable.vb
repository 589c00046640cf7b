''' <summary>
''' Cell table storing cell of elements
''' </summary>
Public Class pentIAcelltable
    ''' <summary>
    ''' Indexed (column, row); each cell holds up, down or notused.
    ''' </summary>
    Dim iatypeTable(,) As iaTYPE    ' IA only and notused cells
    ''' <summary>
    ''' After construction this holds -1 for notused cells and 0 for all others.
    ''' </summary>
    Dim cellTable(,) As Integer         ' store all cell info

    Dim ncol As Integer     ' number of columns in hexiamond table
    Dim nrow As Integer     ' number of rows in hexiamond table

    'initiatetable consume any cell that are notused
    Public Sub New(ByVal _col As String, _row As String, _map As String, _topleft As String)
        ReDim iatypeTable(1, 1)
        ReDim cellTable(1, 1)

        Dim i As Integer
        Dim j As Integer
        Dim ia() As String
        Dim k As Integer
        Dim ix As Integer
        Dim iy As Integer

        ' The strings are converted to Integer implicitly, so text that is not numeric throws
        ' here.
        ncol = _col   ' hard coded in table
        nrow = _row
        ' read cell and notUsed from resources
        Dim topleftNo As Integer = _topleft
        ReDim iatypeTable(0 To ncol - 1, 0 To nrow - 1)
        ReDim cellTable(0 To ncol - 1, 0 To nrow - 1)

        ' start with iatype 1
        If (topleftNo = 1) Then
            iatypeTable(0, 0) = iaTYPE.up
        Else
            iatypeTable(0, 0) = iaTYPE.down
        End If
        ' Column 0 alternates down the rows, and each row then alternates across. As a result, a
        ' cell matches (0,0) when column plus row is even. With topleft 1, (1,0) is down and (1,1)
        ' is up.
        For j = 1 To nrow - 1
            If (iatypeTable(0, j - 1) = iaTYPE.down) Then
                iatypeTable(0, j) = iaTYPE.up
            End If
            If (iatypeTable(0, j - 1) = iaTYPE.up) Then
                iatypeTable(0, j) = iaTYPE.down
            End If
        Next
        For j = 0 To nrow - 1
            For i = 1 To ncol - 1
                If (iatypeTable(i - 1, j) = iaTYPE.down) Then
                    iatypeTable(i, j) = iaTYPE.up
                End If
                If (iatypeTable(i - 1, j) = iaTYPE.up) Then
                    iatypeTable(i, j) = iaTYPE.down
                End If
            Next
        Next
        ''''''''''''''''   checked notused
        ' get cell info on NotUsed
        If (_map <> "") Then
            ia = Split(_map, ",")
            For i = 0 To ia.Length - 1
                k = ia(i)
                ix = ((k - 1) Mod ncol)
                iy = Math.Floor((k - 1) / ncol)
                iatypeTable(ix, iy) = iaTYPE.notused
            Next
        End If
        ' assign notused and table size to cell table
        For i = 0 To ncol - 1
            For j = 0 To nrow - 1
                If (iatypeTable(i, j) = iaTYPE.notused) Then
                    cellTable(i, j) = -1
                Else
                    cellTable(i, j) = 0
                End If
            Next
        Next
    End Sub

    ' _x, _y is relative to Canvas
    Public Function getCellCRno(_x As Integer, _y As Integer) As Point
        ' The result stays (-1,-1) for any point outside the grid or one that resolves to no
        ' column.
        Dim iax As Integer = -1
        Dim iay As Integer = -1
        Dim ix As Integer = 0
        Dim iy As Integer = 0
        Dim cr As New Point(iax, iay)
        Dim celltype As iaTYPE

        If (_x < 0) Then
            Return cr
        End If
        If (_y < 0) Then
            Return cr
        End If
        ' Each column is 100 px wide and each row 173 px tall. Triangles are 200 px wide, so each
        ' overlaps half of its neighbours.
        iax = Math.Floor(_x / 100)
        iay = Math.Floor(_y / 173)
        If (iax >= ncol) Then
            Return cr
        End If
        If (iay >= nrow) Then
            Return cr
        End If
        ' Scales the horizontal offset inside the column to 0..173 so it can be compared with iy
        ' along the triangle edges. For example, _x=250 and _y=100 give column 2, row 0, ix=86
        ' (86.5 rounded to even) and iy=100.
        ix = ((_x Mod 100) / 100) * 173
        iy = (_y Mod 173)
        cr.X = iax
        cr.Y = iay

        celltype = iatypeTable(cr.X, cr.Y)
        ' A notused cell has no shape of its own, so the left neighbour's shape decides. If that
        ' neighbour is down, this cell would have been up, so the up rule applies; the other case
        ' uses the down rule.
        If (celltype = iaTYPE.notused) Then
            If ((cr.X - 1 >= 0) AndAlso (iatypeTable(cr.X - 1, cr.Y) = iaTYPE.down) AndAlso ((iy + ix) < 173)) Then
                cr.X -= 1
            ElseIf ((cr.X - 1 >= 0) AndAlso (iatypeTable(cr.X - 1, cr.Y) = iaTYPE.up)) AndAlso (iy > ix) Then
                cr.X -= 1
            End If
        ElseIf (celltype = iaTYPE.down) Then
            If (iy > ix) Then
                cr.X -= 1
            End If
        ElseIf (celltype = iaTYPE.up) Then
            If ((iy + ix) < 173) Then
                cr.X -= 1
            End If
        End If

        ' Shifting left from column 0 gives -1, which is reported as no cell.
        If (cr.X < 0) Then
            cr.X = -1
            cr.Y = -1
        End If
        If (cr.X >= ncol) Then
            cr.X = -1
            cr.Y = -1
        End If

        Return cr
    End Function
    ' return cell column, row and no
    Public Function getCellInf(_col As Integer, _row As Integer) As iaTYPE
        ' Returns the stored Integer as iaTYPE, and -1 for notused cells. There is no bounds
        ' check, so indices outside the grid throw.
        Return cellTable(_col, _row)
    End Function
    Public Function getCellInf(_pointXY As Point) As iaTYPE
        Return cellTable(_pointXY.X, _pointXY.Y)
    End Function

    ' return IA format
    Public Function getIAtype(_col As Integer, _row As Integer) As iaTYPE
        ' Indices outside the grid count as notused, so callers can probe neighbours without
        ' checking bounds first.
        If ((_col < 0) Or (_col >= ncol)) Then Return iaTYPE.notused
        If ((_row < 0) Or (_row >= nrow)) Then Return iaTYPE.notused
        Return iatypeTable(_col, _row)
    End Function
    Public Function getIAtype(_pointXY As Point) As iaTYPE
        If ((_pointXY.X < 0) Or (_pointXY.X >= ncol)) Then Return iaTYPE.notused
        If ((_pointXY.Y < 0) Or (_pointXY.Y >= nrow)) Then Return iaTYPE.notused
        Return iatypeTable(_pointXY.X, _pointXY.Y)
    End Function
End Class
