Partial Public Class pentIAset
    ' nothing construct: copySet copies into elm, so it must exist
    Public Sub New()
        elm = New pentIAelm()
    End Sub
    ' construct a piece of the library; it owns the 50 px row from y of the library picture
    Public Sub New(_IX As Integer, _ID As String, _type As setTYPE, _hexIAElmTop As Integer, _hexIAElmNo As Integer, y As Integer)
        Me.New()
        IX = _IX
        ID = _ID
        type = _type
        hexIAElmTop = _hexIAElmTop
        hexIAElmNo = _hexIAElmNo
        hexIARect = New Rectangle(0, y, 75, 50)
    End Sub
End Class
