''' <summary>Cheat > Enable Cheat with frmCheat, Character Stats, Show Map and Help > Reset.</summary>
Public Class CheatTests

    ''' <summary>
    ''' The reply for frmCheat is registered before the Enable Cheat click that opens the dialog.
    ''' When the dialog appears, it gets the code typed in and OK pressed.
    ''' </summary>
    Private Shared Sub EnterCode(ByVal main As frmMain, ByVal code As String)
        Answer("frmCheat", Sub(f)
                               DirectCast(Part(f, "txtCode"), TextBox).Text = code
                               Click(f, "btnOK")
                           End Sub)
        Click(main, "mnuCheatEnable")
    End Sub

    ''' <summary>
    ''' Looks up a menu item on the main form by its field name. The cast fails the test if that
    ''' name is not a MenuItem.
    ''' </summary>
    Private Shared Function Menu(ByVal main As frmMain, ByVal name As String) As MenuItem
        Return DirectCast(Part(main, name), MenuItem)
    End Function

    <Fact>
    Public Sub CodeSCBNETEnablesCharacterStatsAndShowMap()
        Run(Sub()
                Dim main As frmMain = NewGame("Plain", "M", 1)
                ' Transform is hidden before any code is entered, so the later Visible check shows
                ' that SCBNET unlocked it.
                Assert.False(Menu(main, "mnuTransform").Visible)
                EnterCode(main, "SCBNET")
                Assert.Contains("MessageBoxForm|Correct!|Cheats enabled!", Shown)
                ' And, unlike AndAlso, evaluates all three menu lookups, and each must be True.
                Assert.True(Menu(main, "mnuTransform").Visible And Menu(main, "mnuTransform").Enabled And Menu(main, "mnuCheatStairs").Enabled)

                ' One btnRaceNext click is expected to land on Vampire, which lblRace shows
                ' afterwards. The two btnSkillAdd clicks on Fireball should leave gintSkill(4) at
                ' 2.
                Answer("frmAllCheat", Sub(f)
                                          DirectCast(Part(f, "txtName"), TextBox).Text = "Morg"
                                          Click(f, "btnRaceNext")
                                          DirectCast(Part(f, "txtLevel"), TextBox).Text = "5"
                                          DirectCast(Part(f, "txtStr"), TextBox).Text = "40"
                                          DirectCast(Part(f, "cboSkills"), ComboBox).SelectedItem = "Fireball"
                                          Click(f, "btnSkillAdd")
                                          Click(f, "btnSkillAdd")
                                          Click(f, "btnOkay")
                                      End Sub)
                Click(main, "mnuTransform")
                Assert.Equal({"Morg", "Vampire", "Lvl 5"}, {Text(main, "lblName"), Text(main, "lblRace"), Text(main, "lblLevel")})
                Assert.Equal(40, Part(main, "gintStr"))
                Assert.Equal(2, Item(main, "gintSkill", 4))

                ' The mini-map opened by Show Map is closed at once, so Waiting reports nothing
                ' left open.
                Answer("frmMiniMap", Sub(f) f.Close())
                Click(main, "mnuCheatStairs")
                Assert.False(Waiting())
                ' The tile at the coordinates in lblSX and lblSY must hold 16. That is the same
                ' code PlayTests places before the hero climbs to floor 2.
                Assert.Equal(16, Item(main, "gintLevel", CInt(Text(main, "lblSX")), CInt(Text(main, "lblSY"))))
                ' Show Map copies the level into the seen map, checked here at (50, 50).
                Assert.Equal(Item(main, "gintLevel", 50, 50), Item(main, "gintMapSeen", 50, 50))
            End Sub)
    End Sub

    <Fact>
    Public Sub WrongCodeIsRefusedAndRESETGivesANewMapOfTheFloor()
        Run(Sub()
                Dim main As frmMain = NewGame()
                ' The wrong code is refused once. The second opening is closed without OK and is
                ' also refused, which is why two Wrong! messages are counted.
                EnterCode(main, "LETMEIN")
                Answer("frmCheat", Sub(f) f.Close())
                Click(main, "mnuCheatEnable")
                Assert.Equal(2, Shown.Where(Function(s) s = "MessageBoxForm|Wrong!|No cheating for you!").Count())
                ' Or means neither cheat menu may be visible after the refusals.
                Assert.False(Menu(main, "mnuTransform").Visible Or Menu(main, "mnuHelpReset").Visible)

                EnterCode(main, "RESET")
                Assert.True(Menu(main, "mnuHelpReset").Visible And Menu(main, "mnuHelpReset").Enabled)
                ' Floor 3 is set before Reset so that the label check shows Reset keeps the
                ' current floor.
                SetPart(main, "gintFloor", 3)
                ' The map is cloned because holding the same array reference would compare equal
                ' even if Reset changed it in place.
                Dim before As Integer(,) = DirectCast(DirectCast(Part(main, "gintLevel"), Integer(,)).Clone(), Integer(,))
                Click(main, "mnuHelpReset")
                Assert.Equal("Floor: 3", Text(main, "lblFloor"))
                Assert.NotEqual(before.Cast(Of Integer)(), DirectCast(Part(main, "gintLevel"), Integer(,)).Cast(Of Integer)())
                ' Reset also fills all ten monster slots with names.
                Assert.True(Enumerable.Range(1, 10).All(Function(slot) CStr(Item(main, "gstrMonsterName", slot)) <> ""))
            End Sub)
    End Sub

End Class
