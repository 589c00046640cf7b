' Draws the pieces of a viewed game onto a private 3000 x 3000 bitmap: initImage fills it with
' dark gray, drawhexIA and drawhexIABlack draw a piece's six triangles from two resource images,
' and getImage hands out a copy for scaling onto the form's canvas.
Imports System.Windows.Forms


Public Class pentIAview

    Private canvasImage As New Bitmap(3000, 3000)
    Private imagehexIA As Bitmap = My.Resources.elmLine0                 ' for Canvas in ViewMode
    Private imagehexIAB As Bitmap = My.Resources.elmLine2                              ' for saving

    '2016/06/15
    Public Sub initImage()
        Dim canvasG As Graphics = Graphics.FromImage(canvasImage)          ' for Canvas in ViewMode

        'Initial
        canvasG.Clear(Color.DarkGray)
        canvasG.Dispose()
    End Sub

    '2016/06/10
    Public Sub drawhexIA(_drawSet As pentIAset)
        Dim canvasG As Graphics = Graphics.FromImage(canvasImage)          ' for Canvas in ViewMode

        ' White becomes transparent so only the triangle's lines overlay earlier pieces.
        imagehexIA.MakeTransparent(Color.White)                         ' Initial
        For iix = 0 To 5
            canvasG.DrawImage(imagehexIA, _drawSet.elm.hexIAImgDest(iix), _drawSet.elm.hexIAImgSrc(iix), GraphicsUnit.Pixel)
        Next
        canvasG.Dispose()

    End Sub
    '2016/06/10  CheckPattern has black image
    Public Sub drawhexIABlack(_drawSet As pentIAset)
        Dim canvasG As Graphics = Graphics.FromImage(canvasImage)          ' for Canvas in ViewMode

        imagehexIAB.MakeTransparent(Color.White)                         ' Initial
        For iix = 0 To 5
            canvasG.DrawImage(imagehexIAB, _drawSet.elm.hexIAImgDest(iix), _drawSet.elm.hexIAImgSrc(iix), GraphicsUnit.Pixel)
        Next
        canvasG.Dispose()

    End Sub
    Public Function getImage() As Bitmap
        ' A clone, so the caller may dispose it while this canvas keeps its contents.
        Return DirectCast(canvasImage.Clone, Bitmap)
    End Function

End Class
