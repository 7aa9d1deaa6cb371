''' <summary>The three slips: Tormenter's stats, the shield with a two-handed weapon, the picked skill's name.</summary>
Public Class SlipTests

    <Fact>
    Public Sub DemonicChargeMakesATormenterWithTormenterStats()
        Run(Sub()
                Dim main As frmMain = NewGame("Vargo", "M", 1)
                ' Slot 1 holds the only monster: a Dread Lord one square above the hero (dx 0, dy
                ' -1), hostile, with 5000 life.
                OnlyMonster(main, "Dread Lord", 0, -1, 3, 5000)
                SetItem(main, "gstrMonsterSkill", "DemonicCharge", 1)
                SetItem(main, "gintMonsterSkillLvl", 1, 1)
                ' With zero damage the monster's blows deal nothing while the test waits for its
                ' skill.
                SetItem(main, "gintMonsterMinDmg", 0, 1)
                SetItem(main, "gintMonsterMaxDmg", 0, 1)
                ' Runs at most 60 turns and leaves early once the race is no longer Human. Before
                ' every turn, the hero's life is set back to 1 and the monster's mana to 500. If
                ' the charge never lands, the Tormenter assert below fails.
                For turn As Integer = 1 To 60
                    If CStr(Part(main, "gstrRace")) <> "Human" Then Exit For
                    SetPart(main, "gintLife", 1)
                    SetItem(main, "gintMonsterMana", 500, 1)
                    Click(main, "btnEndTurn")
                Next
                Assert.Equal("Tormenter", Part(main, "gstrRace"))
                ' The new race's stats must reach both the field and the labels: 190 max life and
                ' 15-30 damage.
                Assert.Equal(190, Part(main, "gintMaxLife"))
                Assert.EndsWith("/190", Text(main, "lblLife"))
                Assert.Equal("Damage 15-30", Text(main, "lblDmg"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TwoHandedWeaponLeavesTheShieldOutOfDefence()
        Run(Sub()
                Dim main As frmMain = NewGame("Gunn", "M", 1)
                Assert.Equal("Defense 3", Text(main, "lblDefense"))
                SetPart(main, "gintStr", 40)
                SetItem(main, "gstrInventory", "Rusty Claymore", 1)
                SetItem(main, "gstrItemType", "Claymore", 1)
                SetItem(main, "gintItemCategory", "1", 1)
                Click(main, "btnWeapon")
                Assert.Equal("Rusty Claymore", Text(main, "lblWeapon"))
                Dim shield As Label = DirectCast(Part(main, "lblShield"), Label)
                Assert.False(shield.Enabled)
                ' Defence drops from 3 to 2 once the two-handed weapon disables lblShield.
                Assert.Equal("Defense 2", Text(main, "lblDefense"))

                ' A shield cycled in stays out while both hands are busy. Back to one hand, either
                ' shield button gives it its full defence and block.
                SetItem(main, "gstrInventory", "Tower Shield", 2)
                SetItem(main, "gstrItemType", "Tower Shield", 2)
                SetItem(main, "gintItemCategory", "4", 2)
                Click(main, "mnuShield")
                ' The Tower Shield is shown but stays disabled, so defence stays 2 and block is 0.
                Assert.Equal({"Tower Shield", "False", "Defense 2", "0"}, {Text(main, "lblShield"), CStr(shield.Enabled), Text(main, "lblDefense"), CStr(Part(main, "gintBlock"))})
                ' Cycling the weapon on leaves the claymore, and the shield label must be enabled
                ' again.
                Click(main, "btnWeapon")
                Assert.True(shield.Enabled)
                Dim full() As String = {Text(main, "lblDefense"), CStr(Part(main, "gintBlock"))}
                ' Two presses come round to the Tower Shield again. Its defence and block must
                ' equal the values recorded when it came back into use.
                Click(main, "btnShield")
                Click(main, "btnShield")
                Assert.Equal({"Tower Shield", "True", full(0), full(1)}, {Text(main, "lblShield"), CStr(shield.Enabled), Text(main, "lblDefense"), CStr(Part(main, "gintBlock"))})
                Assert.Equal("30", full(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub SkillPickedInTheActionDialogNamesTheSkillButton()
        Run(Sub()
                Dim main As frmMain = NewGame()
                SetItem(main, "gintSkill", 1, 4)
                SetItem(main, "gintSkill", 1, 8)
                ' Each answer is queued before the click, because frmAction is modal and the timer
                ' answers it from inside its loop.
                For Each pick As String In {"Fireball", "Heal"}
                    Answer("frmAction", Sub(f) Click(f, "btn" & pick))
                    Click(main, "btnAction")
                    Assert.Equal(pick, Text(main, "btnSkill"))
                Next
            End Sub)
    End Sub

End Class
