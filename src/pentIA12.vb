''' <summary>
''' Shows a single puzzle board whose drawing and game handling all live in a pentIAinterface held
''' in hexIAif, which every handler dereferences. Load draws Graphics from Canvas and inLibrary and
''' builds that interface from the canvas dimensions, both surfaces, the pentIA12 resources (title,
''' col, row, map, backimage, notused, topleft) and pentiamond_symbol1. It sets the caption to the
''' shared prefix plus pentIA12_title, refreshes, calls setValues with another Canvas Graphics, the
''' size and False, and only then issues "NEW". Key presses map to UP, DOWN, LEFT, RIGHT, ENTER or
''' DELETE, and all other keys are dropped. Canvas mouse events pass a kind word and pointer
''' position, and inLibrary presses pass only the position.
''' </summary>
Public Class pentIA12
    Public hexIAif As pentIAinterface
    Private Sub pentIA12_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim gr1 As Graphics
        Dim gr2 As Graphics
        gr1 = Canvas.CreateGraphics
        gr2 = inLibrary.CreateGraphics
        Me.Text = My.Resources.pentIA_title_for_all & My.Resources.pentIA12_title
        hexIAif = New pentIAinterface(Canvas.Width, Canvas.Height, gr1, gr2, My.Resources.pentIA12_title, My.Resources.pentIA12_col, My.Resources.pentIA12_row, My.Resources.pentIA12_map, My.Resources.pentiamond_symbol1, My.Resources.pentIA12_backimage, My.Resources.pentIA12_notused, My.Resources.pentIA12_topleft)

        Me.Refresh()
        hexIAif.setValues(Canvas.CreateGraphics, Canvas.Width, Canvas.Height, False)
        hexIAif.acceptCommandEvents("NEW")
    End Sub

    Private Sub pentIA12_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then
            hexIAif.acceptCommandEvents("UP")
        ElseIf e.KeyCode = Keys.Down Then
            hexIAif.acceptCommandEvents("DOWN")
        ElseIf e.KeyCode = Keys.Left Then
            hexIAif.acceptCommandEvents("LEFT")
        ElseIf e.KeyCode = Keys.Right Then
            hexIAif.acceptCommandEvents("RIGHT")
        ElseIf e.KeyCode = Keys.Enter Then
            hexIAif.acceptCommandEvents("ENTER")
        ElseIf e.KeyCode = Keys.Delete Then
            hexIAif.acceptCommandEvents("DELETE")
        End If
    End Sub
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

    Private Sub inLibrary_MouseDown(sender As Object, e As MouseEventArgs) Handles inLibrary.MouseDown
        hexIAif.acceptMouseEventInLIb(e.X, e.Y)
    End Sub
End Class
