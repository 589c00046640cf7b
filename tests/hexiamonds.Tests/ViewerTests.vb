Imports System.IO
Imports hexiamonds
Imports R = hexiamonds.My.Resources.Resources

Public Class ViewerTests
    Public Sub New()
        useNewFolder()
    End Sub

    <Fact>
    Public Sub TheViewerListsSortsShowsReplaysAndPrintsTheGames()
        ' two games of board 11 as the game writes them, after a blank line; the first is a copy
        ' of the played one, its title and start changed and I5 and L5 placed in the other order
        playGame(R.pentIA11_title)
        Dim first As String = File.ReadAllText(R.pentIA_file)
        Dim f() As String = first.Split(","c)
        f(0) = R.pentIA12_title
        f(1) = CStr(CDate(f(1)).AddDays(-1))
        f(6 + 2 * 10 + 9) = "2"
        f(6 + 3 * 10 + 9) = "3"
        File.WriteAllText(R.pentIA_file, vbCrLf & String.Join(",", f) & first)

        ' drawn at the stage's own scale
        Dim view As pentIAmondView = Global.hexiamonds.My.MyProject.Forms.pentIAmondView
        view.Canvas.Size = New Size(900, 900)
        Dim canvas As New Bitmap(900, 900)
        Dim list As New ListBox()
        Dim viewer As New pentIAViewIinterface(Graphics.FromImage(canvas), list)
        Assert.True(viewer.checkFileAndData())
        Assert.Equal(2, list.Items.Count)
        Assert.StartsWith("1 " & R.pentIA12_title, list.Items(0))

        viewer.orderByDTAsc()
        Assert.StartsWith("1 " & R.pentIA12_title, list.Items(0))
        viewer.orderByGrAsc()
        Assert.StartsWith("1 " & R.pentIA11_title, list.Items(0))

        ' the first row, the file's second record: its pieces on the board, outside its shape the
        ' view's own grey
        viewer.viewPento(0)
        Dim placed As Color = R.elmLine0.GetPixel(0, 0)
        Dim black As Color = R.elmLine2.GetPixel(0, 0)
        Dim i5 As Point = cellPoint(2, 0)          ' placed second
        Dim l5 As Point = cellPoint(5, 1)          ' placed third
        Assert.Equal(placed, canvas.GetPixel(i5.X, i5.Y))
        Assert.Equal(Color.DarkGray.ToArgb(), canvas.GetPixel(850, 4 * 173 + 86).ToArgb())
        Dim thumbnail As String = "pentIAmond" & CDate(first.Split(","c)(1)).Ticks & "S.jpg"
        Using image As Image = Image.FromFile(thumbnail)
            Assert.InRange(image.Width, 100, 120)
        End Using

        ' the replay: all black, then one piece a tick in placing order, ten ticks in all
        viewer.acceptCommandAnimate()
        Assert.Equal(black, canvas.GetPixel(i5.X, i5.Y))
        viewer.animatePentoOne()
        viewer.animatePentoOne()
        Assert.Equal(placed, canvas.GetPixel(i5.X, i5.Y))
        Assert.Equal(black, canvas.GetPixel(l5.X, l5.Y))
        For tick As Integer = 3 To 9
            viewer.animatePentoOne()
        Next
        Assert.True(view.hexIATimer.Enabled)
        viewer.animatePentoOne()
        Assert.False(view.hexIATimer.Enabled)

        Assert.False(viewer.printAllpentIAmonds(Graphics.FromImage(New Bitmap(850, 1100))))
        Assert.True(File.Exists("pentIAmond" & CDate(f(1)).Ticks & "S.jpg"))
    End Sub

    <Fact>
    Public Sub AnEmptyRecordFileHasNoData()
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(R.pentIA_file)))
        File.WriteAllText(R.pentIA_file, "")
        Dim list As New ListBox()
        Dim viewer As New pentIAViewIinterface(Graphics.FromImage(New Bitmap(10, 10)), list)
        Assert.False(viewer.checkFileAndData())
        Assert.Equal(" -----   NO DATA   -----", list.Items(1))
    End Sub
End Class
