<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The start: the title screen over the main window, New Game and Quit.</summary>
Public Class StartTests

    <Fact>
    Public Sub TitleOffersNewLoadQuitAndNewGameStarts()
        ' Filled inside the Title answer on the UI thread, and checked only after Run returns.
        Dim buttons As String = ""
        Run(Sub()
                Answer("Title", Sub(f)
                                    buttons = Text(f, "btnNewGame") & "/" & Text(f, "btnLoadGame") & "/" & Text(f, "btnQuit")
                                    Click(f, "btnNewGame")
                                End Sub)
                ' Queued before Show, so the timer finds frmNewGame as soon as the title's New
                ' Game opens it.
                AnswerNewGame("Ayla", "F", 1)
                Dim main As New frmMain
                main.Show()
                Assert.True(main.Visible)
                Assert.Equal("Ayla", Text(main, "lblName"))
                Assert.Equal("Floor: 1", Text(main, "lblFloor"))
            End Sub)
        Assert.Equal("New Game/Load Game/Quit", buttons)
    End Sub

    <Fact>
    Public Sub QuitEndsTheProgram()
        ' The quit scenario runs in a process of its own; if "not ended" is missing, End stopped
        ' the process before the fallback line.
        Assert.DoesNotContain("not ended", Child("quit"))
    End Sub

End Class
