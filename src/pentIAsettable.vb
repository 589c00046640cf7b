' Keeps a fixed table of eleven piece records, each holding its ID, corner point, current shape
' element, state (notUsed, inLIB or atSTAGE), placement number and date, and its own range of
' entries in pentIAelmtable. A click goes to gethexIA, which asks pentIAstage which cell was hit
' and then either picks the next library piece or sends a placed piece back to the library.
' selecthexIA and changehexIA cycle through library pieces and through a piece's shape variants,
' and sethexIA commits a piece to the stage once the stage accepts its cells. Drawing, sizing and
' the end-of-game test are passed straight through to the stage.
Partial Public Class pentIAset
    Public IX As Integer
    Public ID As String
    Public CRN As Point
    Public elm As pentIAelm
    Public type As setTYPE
    Public regdate As Date
    Public sno As Integer
    Public hexIAElmTop As Integer
    Public hexIAElmNo As Integer
    Public hexIARect As Rectangle

    ''' <summary>
    ''' elm is filled in place through copyElm instead of being replaced by srcSet.elm, so Me.elm
    ''' must already exist and the two sets do not share one element.
    ''' </summary>
    Public Sub copySet(ByVal srcSet As pentIAset)
        Me.IX = srcSet.IX
        Me.ID = srcSet.ID
        Me.CRN.X = srcSet.CRN.X
        Me.CRN.Y = srcSet.CRN.Y
        Me.elm.copyElm(srcSet.elm)
        Me.type = srcSet.type
        Me.regdate = srcSet.regdate
        Me.sno = srcSet.sno
        Me.hexIAElmTop = srcSet.hexIAElmTop
        Me.hexIAElmNo = srcSet.hexIAElmNo
        Me.hexIARect = srcSet.hexIARect
    End Sub
    Public Function getDataSTR() As String
        ' Ten fields, each followed by a comma, the last one included: IX, ID, CRN.X, CRN.Y,
        ' element index, element top, element count, type as an integer, regdate and sno.
        Dim dataStr As String = ""
        dataStr = dataStr & Me.IX & ","
        dataStr = dataStr & Me.ID & ","
        dataStr = dataStr & Me.CRN.X & "," & Me.CRN.Y & ","
        dataStr = dataStr & Me.elm.hexIAIX & ","
        dataStr = dataStr & Me.hexIAElmTop & "," & Me.hexIAElmNo & ","
        dataStr = dataStr & CInt(Me.type) & ","
        dataStr = dataStr & Me.regdate & ","
        dataStr = dataStr & Me.sno & ","

        Return dataStr
    End Function
End Class


Public Class pentIAsettable
    ''' <summary>
    ''' Eleven entries, indices 0 to 10; index 0 is a notUsed placeholder, and 1 to 10 are the
    ''' library pieces.
    ''' </summary>
    Dim SetTable(10) As pentIAset
    Dim hexIAElmTable As pentIAelmtable
    Dim hexIAStage As pentIAstage
    ''' <summary>
    ''' Index of the piece selecthexIA chose last; the next search for a piece starts here.
    ''' </summary>
    Dim setTableIX As Integer = 0
    ''' <summary>
    ''' Incremented on each successful sethexIA, so placed pieces carry rising numbers.
    ''' </summary>
    Dim setSNO As Integer = 0
    Dim sv_notused As String = ""
    Public Function gethexIA(ByVal xyPoint As Point) As pentIAset

        Dim ix As Integer
        Dim newSet As pentIAset = New pentIAset
        ' getCell returns -1, 0 or a table index. With -1 a throwaway set with IX -1 is returned.
        ' With 0 the search starts from setTableIX with step +1, so if setTableIX is 3 and entry 4
        ' is inLIB, SetTable(4) is returned. Any other value sends that piece back to the library.
        ix = hexIAStage.getCell(xyPoint)
        If (ix = -1) Then
            newSet.IX = -1
            Return newSet
        End If
        If (ix = 0) Then
            newSet.IX = setTableIX
            newSet.CRN.X = xyPoint.X
            newSet.CRN.Y = xyPoint.Y

            Return selecthexIA(newSet, +1)
        End If

        Return resethexIA(ix)
    End Function

    Public Function selecthexIAFromLib(ByVal oldSet As pentIAset, ByVal libix As Integer) As pentIAset
        Dim newSet As New pentIAset()
        ' The result starts as a copy of oldSet, so a libix whose entry is not inLIB gives back
        ' oldSet's values unchanged; setTableIX is not updated here.
        newSet.copySet(oldSet)

        If (SetTable(libix).type = setTYPE.inLIB) Then
            SetTable(libix).CRN.X = oldSet.CRN.X
            SetTable(libix).CRN.Y = oldSet.CRN.Y
            SetTable(libix).elm.updateDest(SetTable(libix).CRN)
            newSet.copySet(SetTable(libix))
        End If
        Return newSet
    End Function
    ''' <summary>
    ''' Returns the table entry itself, not a copy, so the caller's later changes go straight into
    ''' SetTable. At least one entry must be inLIB for the loop to stop.
    ''' </summary>
    Public Function selecthexIA(ByVal oldSet As pentIAset, ByVal stepV As Integer) As pentIAset
        Dim IX As Integer
        Dim inLIBOK As Boolean = False

        IX = oldSet.IX

        Do
            IX = IX + stepV
            ' Wraps in both directions: from IX 10 with step +1 the index becomes 0, which is
            ' notUsed, so the loop moves on to 1; from 0 with step -1 it becomes 10.
            If (IX < 0) Then
                IX = SetTable.Length - 1
            End If
            If (IX >= SetTable.Length) Then
                IX = 0
            End If
            If (SetTable(IX).type = setTYPE.inLIB) Then
                inLIBOK = True
            End If
        Loop While (inLIBOK = False)

        SetTable(IX).CRN.X = oldSet.CRN.X
        SetTable(IX).CRN.Y = oldSet.CRN.Y
        SetTable(IX).elm.updateDest(SetTable(IX).CRN)
        setTableIX = IX
        Return SetTable(IX)
    End Function
    Public Function changehexIA(ByVal oldSet As pentIAset, ByVal stepV As Integer) As pentIAset
        Dim IX, ElmIX As Integer

        IX = oldSet.IX
        ElmIX = SetTable(IX).elm.hexIAIX

        ' Keeps the element index inside the piece's range top..top+no-1. For top 13 and no 12,
        ' index 24 plus 1 wraps to 13, and 13 minus 1 wraps to 24.
        ElmIX = ElmIX + stepV
        If (ElmIX < oldSet.hexIAElmTop) Then
            ElmIX = oldSet.hexIAElmTop + oldSet.hexIAElmNo - 1
        End If
        If (ElmIX >= oldSet.hexIAElmTop + oldSet.hexIAElmNo) Then
            ElmIX = oldSet.hexIAElmTop
        End If

        SetTable(IX).elm.copyElm(hexIAElmTable.ElmTable(ElmIX))
        ' Point is a structure, so this copies the corner instead of linking it to oldSet.
        SetTable(IX).CRN = oldSet.CRN

        SetTable(IX).elm.updateDest(SetTable(IX).CRN)
        Return SetTable(IX)
    End Function
    Public Function sethexIA(ByVal oldSet As pentIAset) As Boolean
        Dim ok As Boolean


        ok = hexIAStage.checkCell(oldSet.elm.hexIACellDest, oldSet.elm.hexIAIdirect)
        If (ok = True) Then
            setSNO = setSNO + 1
            ' copySet would overwrite type, sno and regdate, so those three are set only after the
            ' copy.
            SetTable(oldSet.IX).copySet(oldSet)
            SetTable(oldSet.IX).type = setTYPE.atSTAGE
            SetTable(oldSet.IX).sno = setSNO
            SetTable(oldSet.IX).regdate = Now
            hexIAStage.sethexIA(oldSet)
        End If
        Return ok
    End Function
    Public Function resethexIA(ByVal ix As Integer) As pentIAset

        ' Only the state is changed here; the corner and element stay as they were for the stage
        ' to clear.
        SetTable(ix).type = setTYPE.inLIB
        hexIAStage.resethexIA(SetTable(ix))

        Return SetTable(ix)
    End Function
    Public Sub drawImage(ByRef stG As Graphics, ByVal libG As Graphics, ByVal currhexIASet As pentIAset)
        hexIAStage.drawImage(stG, libG, currhexIASet)
    End Sub

    Public Sub drawImage(ByRef stG As Graphics, ByVal currhexIASet As pentIAset)
        hexIAStage.drawImage(stG, currhexIASet)
    End Sub
    Public Function getDrawImage() As Bitmap
        Return hexIAStage.getDrawImage()
    End Function


    Public Function checkGameEnd() As Boolean
        Return hexIAStage.checkGameEnd
    End Function
    Public Function getDataSTR() As String
        Dim str As String = ""
        Dim ix As Integer
        ' Sets are joined with no separator other than each set's trailing comma, giving 110
        ' comma-terminated fields in table order.
        For ix = 0 To SetTable.Length - 1
            str = str & SetTable(ix).getDataSTR()
        Next
        Return str
    End Function

    Public Sub setValues(ByVal cWidth As Integer, ByVal cHeight As Integer)
        hexIAStage.setValues(cWidth, cHeight)
    End Sub
    Public Sub New(_title As String, _col As String, _row As String, _map As String,
                   _icon As Icon, _backimage As Bitmap, _notused As String, _topleft As String)
        hexIAElmTable = New pentIAelmtable
        hexIAStage = New pentIAstage(_title, _col, _row, _map, _icon, _backimage, _topleft)
        Dim ix As Integer = 0

        Dim x As Integer = 0
        Dim offset As Integer = 50

        ix = 0
        ' The placeholder at index 0 gets a real element as well, so copySet and getDataSTR also
        ' work on it.
        SetTable(ix) = New pentIAset(0, "0", setTYPE.notUsed, 0, 1, 0)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))

        ix = ix + 1
        ' x grows by one for each library piece, so the last argument runs 0, 50, 100 up to 450,
        ' and the second IX argument runs 1 to 10.
        SetTable(ix) = New pentIAset(x + 1, "P5", setTYPE.inLIB, 1, 12, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1
        SetTable(ix) = New pentIAset(x + 1, "L5", setTYPE.inLIB, 13, 12, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1
        SetTable(ix) = New pentIAset(x + 1, "I5", setTYPE.inLIB, 25, 6, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1
        SetTable(ix) = New pentIAset(x + 1, "C5", setTYPE.inLIB, 31, 6, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1
        SetTable(ix) = New pentIAset(x + 1, "T4", setTYPE.inLIB, 37, 2, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1
        SetTable(ix) = New pentIAset(x + 1, "I4", setTYPE.inLIB, 39, 6, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1
        SetTable(ix) = New pentIAset(x + 1, "C4", setTYPE.inLIB, 45, 6, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1
        SetTable(ix) = New pentIAset(x + 1, "I3", setTYPE.inLIB, 51, 6, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1
        SetTable(ix) = New pentIAset(x + 1, "D2", setTYPE.inLIB, 57, 3, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1
        SetTable(ix) = New pentIAset(x + 1, "T1", setTYPE.inLIB, 60, 2, x * offset)
        SetTable(ix).elm.copyElm(hexIAElmTable.ElmTable(SetTable(ix).hexIAElmTop))
        ix = ix + 1
        x = x + 1

        sv_notused = _notused

    End Sub
End Class
