''' <summary>
''' Hosts one puzzle board by building a pentIAinterface from this board's resource strings and
''' images, then passing keyboard and mouse input to it as command words. The interface gets
''' Graphics objects for both the Canvas and inLibrary controls, so it draws into the board and the
''' piece library. Every handler goes through the hexIAif field, which the Load handler assigns.
''' Setup runs in a fixed order: construct the interface, refresh the form, give setValues a fresh
''' Canvas Graphics and the canvas size, and only then send "NEW".
''' </summary>
Public Class pentIA14
    Public hexIAif As pentIAinterface
    Private Sub pentIA14_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim hexCanvas As Graphics = Canvas.CreateGraphics  ' create first then redraw it
        Dim hexLibrary As Graphics = inLibrary.CreateGraphics

        ' The window title is the shared title resource followed by this board's own title.
        Me.Text = My.Resources.pentIA_title_for_all & My.Resources.pentIA14_title
        ' stage interface
        hexIAif = New pentIAinterface(Canvas.Width, Canvas.Height,
                                    hexCanvas, hexLibrary, My.Resources.pentIA14_title, My.Resources.pentIA14_col, My.Resources.pentIA14_row, My.Resources.pentIA14_map,
                                       My.Resources.pentiamond_symbol1, My.Resources.pentIA14_backimage, My.Resources.pentIA14_notused, My.Resources.pentIA14_topleft)

        Me.Refresh()


        ' setValues gets a newly created Canvas Graphics after the refresh, together with the
        ' canvas width and height.
        hexIAif.setValues(Canvas.CreateGraphics, Canvas.Width, Canvas.Height, False)
        hexIAif.acceptCommandEvents("NEW")

    End Sub

    ''' <summary>
    ''' Only the four arrow keys, Enter and Delete are passed on; any other key is ignored.
    ''' </summary>
    Private Sub pentIA14_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Up) Then
            hexIAif.acceptCommandEvents("UP")
        ElseIf (e.KeyCode = Keys.Down) Then
            hexIAif.acceptCommandEvents("DOWN")
        ElseIf (e.KeyCode = Keys.Left) Then
            hexIAif.acceptCommandEvents("LEFT")
        ElseIf (e.KeyCode = Keys.Right) Then
            hexIAif.acceptCommandEvents("RIGHT")
        ElseIf (e.KeyCode = Keys.Enter) Then
            hexIAif.acceptCommandEvents("ENTER")
        ElseIf (e.KeyCode = Keys.Delete) Then
            hexIAif.acceptCommandEvents("DELETE")
        End If
    End Sub
    ''' <summary>
    ''' Coordinates are Canvas pixels, and each Canvas handler adds its own event word, so a
    ''' double-click also reaches the separate down, click and up handlers.
    ''' </summary>
    Private Sub Canvas_MouseClick(sender As Object, e As MouseEventArgs) Handles Canvas.MouseClick
        hexIAif.acceptMouseEvents("CLICK", e.X, e.Y)
    End Sub
    Private Sub Canvas_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Canvas.MouseDoubleClick
        hexIAif.acceptMouseEvents("DCLICK", e.X, e.Y)
    End Sub
    Private Sub Canvas_MouseDown(sender As Object, e As MouseEventArgs) Handles Canvas.MouseDown
        hexIAif.acceptMouseEvents("DOWN", e.X, e.Y)
    End Sub
    Private Sub Canvas_MouseMove(sender As Object, e As MouseEventArgs) Handles Canvas.MouseMove
        hexIAif.acceptMouseEvents("MOVE", e.X, e.Y)
    End Sub
    Private Sub Canvas_MouseUp(sender As Object, e As MouseEventArgs) Handles Canvas.MouseUp
        hexIAif.acceptMouseEvents("UP", e.X, e.Y)
    End Sub

    ''' <summary>
    ''' The library control handles only mouse-down, passing coordinates relative to inLibrary with
    ''' no event word.
    ''' </summary>
    Private Sub inLibrary_MouseDown(sender As Object, e As MouseEventArgs) Handles inLibrary.MouseDown
        hexIAif.acceptMouseEventInLIb(e.X, e.Y)
    End Sub

End Class
