Imports hexiamonds

Public Class StartTests
    <Fact>
    Public Sub EachButtonOfTheMenuOpensItsWindow()
        ' With no record file in the new folder, the viewer shows its no-file line.
        useNewFolder()
        Dim menu As New pentiamondsGameStart()
        Dim opened As New List(Of String)
        ' closes each dialog once it is shown, noting what its Load made
        Dim closer As New Timer() With {.Interval = 100}
        AddHandler closer.Tick,
            Sub()
                For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If window IsNot menu AndAlso window.Visible Then
                        If TypeOf window Is pentIAmondView Then
                            opened.Add(window.Name & " " & DirectCast(window, pentIAmondView).hexIAIList.Items(1).ToString().Trim())
                        Else
                            ' The late-bound Object reads hexIAif from any board form without
                            ' naming its class.
                            Dim board As Object = window
                            ' The Shared COLNO and ROWNO are read while the dialog is open, so
                            ' they show the sizes of the board that was just loaded.
                            opened.Add(window.Name & " " & (board.hexIAif IsNot Nothing) & " " & pentIAstage.COLNO & "x" & pentIAstage.ROWNO)
                        End If
                        window.Close()
                    End If
                Next
            End Sub
        menu.Show()
        closer.Start()
        For Each button As Button In {menu.command_pentIA11, menu.command_pentIA12, menu.command_pentIA13, menu.command_pentIA14, menu.command_view}
            button.PerformClick()
        Next
        closer.Stop()
        menu.Close()

        Assert.Equal({"pentIA11 True 9x5", "pentIA12 True 9x5", "pentIA13 True 9x5", "pentIA14 True 9x8",
                      "hexIAmondView -----   NO DATA FILE   -----"}, opened)
    End Sub
End Class
