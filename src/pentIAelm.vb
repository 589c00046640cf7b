''' <summary>
''' Data storage for element geomatrical and map data, used in pentiastage
''' </summary>
Public Class pentIAelm
    ''' <summary>
    ''' Numeric index of this element; getDataSTR writes it before hexIAID.
    ''' </summary>
    Public hexIAIX As Integer      ' alphabet of this element
    Public hexIAID As String       ' abcdefghijkl

    ''' <summary>
    ''' Index i describes the same cell in all five arrays. Each element has exactly six cells.
    ''' </summary>
    Public hexIACellSrc() As Point     ' 6 cells, cell column and row in source image
    ''' <summary>
    ''' Grid position of each cell on the stage; updateDest sets it.
    ''' </summary>
    Public hexIACellDest() As Point    ' cell ungarded position in the workspace
    ''' <summary>
    ''' Source tiles of 200 by 173 px, taken from a single strip at Y 0.
    ''' </summary>
    Public hexIAImgSrc() As Rectangle
    Public hexIAImgDest() As Rectangle
    ''' <summary>
    ''' Orientation of each cell, converted from the Integer arguments d0..d5.
    ''' </summary>
    Public hexIAIdirect() As iaTYPE
    ' construct - copy and set x position in source image
    Public Sub New(ix As Integer, prefix As String,
                    b0 As Integer, b1 As Integer, b2 As Integer, b3 As Integer, b4 As Integer, b5 As Integer,
                        v0 As Integer, v1 As Integer, v2 As Integer, v3 As Integer, v4 As Integer, v5 As Integer,
                        d0 As Integer, d1 As Integer, d2 As Integer, d3 As Integer, d4 As Integer, d5 As Integer)
        ReDim hexIACellSrc(5)
        ReDim hexIACellDest(5)
        ReDim hexIAImgSrc(5)
        ReDim hexIAImgDest(5)
        ReDim hexIAIdirect(5)
        hexIAIX = ix  '--- alphabet value of this element: a=0
        hexIAID = prefix   '--- alphabet value of this element: a
        ' The b values are 1-based cell numbers, counted row by row over 6 columns. For example,
        ' b=9 gives column 2, row 1.
        hexIACellSrc(0).X = (b0 - 1) Mod 6
        hexIACellSrc(1).X = (b1 - 1) Mod 6
        hexIACellSrc(2).X = (b2 - 1) Mod 6
        hexIACellSrc(3).X = (b3 - 1) Mod 6
        hexIACellSrc(4).X = (b4 - 1) Mod 6
        hexIACellSrc(5).X = (b5 - 1) Mod 6
        hexIACellSrc(0).Y = Math.Floor((b0 - 1) / 6)
        hexIACellSrc(1).Y = Math.Floor((b1 - 1) / 6)
        hexIACellSrc(2).Y = Math.Floor((b2 - 1) / 6)
        hexIACellSrc(3).Y = Math.Floor((b3 - 1) / 6)
        hexIACellSrc(4).Y = Math.Floor((b4 - 1) / 6)
        hexIACellSrc(5).Y = Math.Floor((b5 - 1) / 6)
        ' v selects which 200 px tile of the source strip each cell uses.
        hexIAImgSrc(0).X = v0 * 200
        hexIAImgSrc(1).X = v1 * 200
        hexIAImgSrc(2).X = v2 * 200
        hexIAImgSrc(3).X = v3 * 200
        hexIAImgSrc(4).X = v4 * 200
        hexIAImgSrc(5).X = v5 * 200

        hexIAIdirect(0) = d0
        hexIAIdirect(1) = d1
        hexIAIdirect(2) = d2
        hexIAIdirect(3) = d3
        hexIAIdirect(4) = d4
        hexIAIdirect(5) = d5

        ' Destinations start equal to the source cells, with image positions at 200 px per column
        ' and 173 px per row.
        For i As Integer = 0 To 5
            hexIACellDest(i).X = hexIACellSrc(i).X
            hexIACellDest(i).Y = hexIACellSrc(i).Y
            hexIAImgDest(i).X = hexIACellSrc(i).X * 200
            hexIAImgDest(i).Y = hexIACellSrc(i).Y * 173
            hexIAImgDest(i).Width = 200
            hexIAImgDest(i).Height = 173
            hexIAImgSrc(i).Y = 0
            hexIAImgSrc(i).Width = 200
            hexIAImgSrc(i).Height = 173
        Next
    End Sub
    ' nothing constuct
    Public Sub New()
        ' Creates a blank element with 100 by 100 rectangles and every direction notused. Because
        ' its arrays already hold six entries, copyElm can fill it.
        ReDim hexIACellSrc(5)
        ReDim hexIACellDest(5)
        ReDim hexIAImgSrc(5)
        ReDim hexIAImgDest(5)
        ReDim hexIAIdirect(5)
        hexIAIX = 0
        hexIAID = ""
        For i As Integer = 0 To 5
            hexIACellSrc(i).X = 0
            hexIACellSrc(i).Y = 0
            hexIACellDest(i).X = 0
            hexIACellDest(i).Y = 0
            hexIAImgDest(i).X = 0
            hexIAImgDest(i).Y = 0
            hexIAImgDest(i).Width = 100
            hexIAImgDest(i).Height = 100
            hexIAImgSrc(i).X = 0
            hexIAImgSrc(i).Y = 0
            hexIAImgSrc(i).Width = 100
            hexIAImgSrc(i).Height = 100
            hexIAIdirect(i) = iaTYPE.notused
        Next
    End Sub
    ' update the destination cell and image position base ontopxy
    Public Sub updateDest(ByRef topxy As Point)
        ' scroll back if plotting beyond stage
        For i As Integer = 0 To 5
            ' Moves topxy so that every cell lands inside pentIAstage.COLNO by ROWNO. ByRef lets
            ' the caller see the adjusted corner. For a cell at column offset 3, an overflow sets
            ' topxy.X to COLNO-4. Only the upper limits are checked.
            If ((topxy.X + hexIACellSrc(i).X) >= pentIAstage.COLNO) Then
                topxy.X = pentIAstage.COLNO - hexIACellSrc(i).X - 1
            End If
            If ((topxy.Y + hexIACellSrc(i).Y) >= pentIAstage.ROWNO) Then
                topxy.Y = pentIAstage.ROWNO - hexIACellSrc(i).Y - 1
            End If
        Next
        ' move elements to new postion
        For i As Integer = 0 To 5
            hexIACellDest(i).X = topxy.X + hexIACellSrc(i).X
            hexIACellDest(i).Y = topxy.Y + hexIACellSrc(i).Y
            ' Column c is drawn at c*100 px with a 200 px width, so neighbouring triangles
            ' interlock. This matches the 100 px columns used for hit testing; for example, column
            ' 3 is drawn at X 300.
            hexIAImgDest(i).X = (hexIACellDest(i).X * 200) / 2
            hexIAImgDest(i).Y = hexIACellDest(i).Y * 173
        Next

    End Sub
    ' copy element
    Public Sub copyElm(srcElm As pentIAelm)
        ' Point and Rectangle are structures, so copying element by element leaves this instance's
        ' arrays separate from srcElm's. srcElm needs at least six entries in each array.
        hexIAIX = srcElm.hexIAIX
        hexIAID = srcElm.hexIAID
        For i As Integer = 0 To 5
            hexIACellSrc(i) = srcElm.hexIACellSrc(i)
            hexIACellDest(i) = srcElm.hexIACellDest(i)
            hexIAImgSrc(i) = srcElm.hexIAImgSrc(i)
            hexIAImgDest(i) = srcElm.hexIAImgDest(i)
            hexIAIdirect(i) = srcElm.hexIAIdirect(i)
        Next
    End Sub

    Public Function getDataSTR() As String
        ' Produces "IX,ID," with a trailing comma, so records can be appended one after another.
        Return hexIAIX & "," & hexIAID & ","
    End Function

End Class
