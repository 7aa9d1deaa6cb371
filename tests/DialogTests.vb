''' <summary>The end screens, the Help menu's dialogs and File > Exit.</summary>
Public Class DialogTests

    <Fact>
    Public Sub KillingTheDreadLordShowsfrmWinAndEnds()
        ' The win scenario is judged from the text Child returns. It must contain frmWin's message
        ' and must not contain "not ended".
        Dim output As String = Child("win")
        Assert.Contains("shown frmWin: The Dread Lord has fallen!", output)
        Assert.DoesNotContain("not ended", output)
    End Sub

    <Fact>
    Public Sub DyingShowsfrmGameOverThenANewGame()
        Run(Sub()
                Dim main As frmMain = NewGame("First", "M", 1)
                ' A single Zombie stands one tile north with 500 life. Its damage and dexterity
                ' are then raised to 100 so its blows land hard.
                OnlyMonster(main, "Zombie", 0, -1, 3, 500)
                SetItem(main, "gintMonsterMinDmg", 100, 1)
                SetItem(main, "gintMonsterMaxDmg", 100, 1)
                SetItem(main, "gintMonsterDex", 100, 1)
                ' Both answers are queued before the loop. OK on frmGameOver leads into the
                ' new-game dialog, which the second answer fills in.
                Answer("frmGameOver", Sub(f) Click(f, "btnOK"))
                AnswerNewGame("Second", "F", 1)
                ' Life is set back to 1 before each End Turn so the next hit kills. The loop stops
                ' as soon as nothing is waiting, after at most 30 turns.
                For turn As Integer = 1 To 30
                    If Not Waiting() Then Exit For
                    SetPart(main, "gintLife", 1)
                    Click(main, "btnEndTurn")
                Next
                Assert.False(Waiting())
                Assert.Contains(Shown, Function(s) s.StartsWith("frmGameOver|Game Over|"))
                ' The second hero's name and floor 1 show that a fresh game replaced the dead one.
                Assert.Equal("Second", Text(main, "lblName"))
                Assert.Equal("Floor: 1", Text(main, "lblFloor"))
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpMenuDialogsOpenAndClose()
        Dim texts As New List(Of String)
        Run(Sub()
                Dim main As frmMain = NewGame()
                For Each menu As String In {"mnuHelpAbout", "mnuHelpNotes"}
                    ' The form name comes from the menu name: mnuHelpAbout gives frmAbout and
                    ' mnuHelpNotes gives frmNotes.
                    Answer(menu.Replace("mnuHelp", "frm"), Sub(f)
                                                               texts.Add(Text(f, "lblText"))
                                                               Click(f, "btnOK")
                                                           End Sub)
                    Click(main, menu)
                Next
                For Each menu As String In {"mnuHelpHelp", "mnuTips"}
                    ' Help and Tips each record their caption and tab count, then are closed
                    ' directly, since neither is answered through an OK button.
                    Answer(If(menu = "mnuTips", "frmTips", "frmHelp"), Sub(f)
                                                                           texts.Add(f.Text & ":" & f.Controls.OfType(Of TabControl)().Single().TabCount)
                                                                           f.Close()
                                                                       End Sub)
                    Click(main, menu)
                Next
                Assert.False(Waiting())
            End Sub)
        ' texts holds About, Notes, Help and Tips in click order, so Skip(2) leaves Help:9 and
        ' Tips:3.
        Assert.StartsWith("Dungeon Crusade", texts(0))
        Assert.Contains("saved games", texts(1))
        Assert.Equal({"Help:9", "Tips:3"}, texts.Skip(2))
    End Sub

    <Fact>
    Public Sub FileExitEndsTheProgram()
        ' File > Exit passes when the exit scenario's output never says "not ended".
        Assert.DoesNotContain("not ended", Child("exit"))
    End Sub

End Class
