''' <summary>The rules the jobs rest on: hit and damage, the level threshold, equipment needs, item use.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Refills moves and arms Attack only when it is not already Ready, since another click would
    ''' change the caption. It then strikes north, so the target must stand one tile north.
    ''' </summary>
    Private Shared Sub Strike(ByVal main As frmMain)
        SetPart(main, "gintMoves", 4)
        If Text(main, "btnAttack") <> "Attack - Ready" Then Click(main, "mnuGameAttack")
        Click(main, "btnUp")
    End Sub

    <Fact>
    Public Sub MeleeDamageIsTheWeaponRollLessAbsorbAndBlockStopsIt()
        Run(Sub()
                Dim main As frmMain = NewGame("Hit", "M", 1)
                ' The starting Short Sword shows Damage 2-8.
                Assert.Equal("Damage 2-8", Text(main, "lblDmg"))
                OnlyMonster(main, "Golem", 0, -1, 3, 100000)
                Unarmoured(main)
                ' Absorb 1 applies to a Golem with 100000 life, which survives all sixty blows.
                SetItem(main, "gintMonsterAbs", 1, 1)
                Dim hits As New HashSet(Of Integer)
                For blow As Integer = 1 To 60
                    Dim before As Integer = CInt(Item(main, "gintMonsterLife", 1))
                    Strike(main)
                    hits.Add(before - CInt(Item(main, "gintMonsterLife", 1)))
                Next
                ' Each blow takes 1 to 7, that is the 2-8 roll less 1 absorbed. At least four
                ' distinct amounts show that the roll varies.
                Assert.True(hits.All(Function(d) d >= 1 And d <= 7), String.Join(",", hits))
                Assert.True(hits.Count >= 4)

                ' With block at 100, the strike leaves life unchanged and shows the block message.
                SetItem(main, "gintMonsterBlock", 100, 1)
                Dim life As Integer = CInt(Item(main, "gintMonsterLife", 1))
                Strike(main)
                Assert.Equal(life, Item(main, "gintMonsterLife", 1))
                Assert.Equal("Golem blocked your attack.", Text(main, "lblM1"))

                ' Striking a friend turns it, with a warning.
                SetItem(main, "gintMonsterHostile", 1, 1)
                ' With hostility set to 1, the strike turns the Golem to 3 and shows the friendly
                ' warning.
                Strike(main)
                Assert.Equal(3, Item(main, "gintMonsterHostile", 1))
                Assert.Contains("MessageBoxForm|You've attacked a Friendly!|Golem: Traitor!", Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub ALevelNeedsMoreExperienceThanTheThreshold()
        Run(Sub()
                Dim main As frmMain = NewGame("Exp", "F", 1)
                ' 70 + 30 = 100 keeps level 1, and the second rat brings 130 and level 2, so the
                ' threshold must be exceeded, not just met.
                SetPart(main, "gintExp", 70)
                For Each expected As Integer In {1, 2}
                    OnlyMonster(main, "Giant Rat", 0, -1, 3, 1)
                    Unarmoured(main)
                    If expected = 2 Then
                        ' frmLevelUp is answered only for the second kill, the one that crosses
                        ' the threshold.
                        Answer("frmLevelUp", Sub(f)
                                                 For point As Integer = 1 To 7
                                                     ' All seven points go to Vit, and the first offered
                                                     ' skill is taken.
                                                     Click(f, "btnUpVit")
                                                 Next
                                                 DirectCast(Part(f, "cboSkill"), ComboBox).SelectedIndex = 0
                                                 WaitFor(Function() DirectCast(Part(f, "btnAccept"), Button).Enabled)
                                                 Click(f, "btnAccept")
                                             End Sub)
                    End If
                    Strike(main)
                    Assert.Equal(expected, Part(main, "gintCLevel"))
                Next
                ' Vit ends at 27, which is 20 plus the seven points.
                Assert.Equal({130, 400, 27}, {Part(main, "gintExp"), Part(main, "gintNextLevel"), Part(main, "gintVit")})
            End Sub)
    End Sub

    <Fact>
    Public Sub AWeaponNeedsItsStrength()
        Run(Sub()
                Dim main As frmMain = NewGame("Weak", "M", 1)
                For Each sword As String In {"Long Sword", "Short Sword"}
                    SetItem(main, "gstrInventory", sword, 1)
                    SetItem(main, "gstrItemType", sword, 1)
                    SetItem(main, "gintItemCategory", "1", 1)
                Next
                ' Slot 1 ends up holding the Long Sword with category 1.
                SetItem(main, "gstrInventory", "Long Sword", 1)
                SetItem(main, "gstrItemType", "Long Sword", 1)
                ' Equipping the Long Sword without enough strength greys the weapon label and
                ' drops damage to 1-2. The second click swaps the Short Sword back, restoring 2-8.
                Click(main, "btnWeapon")
                Assert.False(DirectCast(Part(main, "lblWeapon"), Label).Enabled)
                Assert.Equal("Damage 1-2", Text(main, "lblDmg"))
                Click(main, "btnWeapon")
                Assert.True(DirectCast(Part(main, "lblWeapon"), Label).Enabled)
                Assert.Equal("Damage 2-8", Text(main, "lblDmg"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ItemsActAsTheirTableSays()
        Run(Sub()
                Dim main As frmMain = NewGame("Quaff", "M", 1)
                Dim items() As String = {"Cure Potion", "Book of Ages", "Healing Potion", "Blood Pouch", "Gold Coins"}
                For slot As Integer = 1 To items.Length
                    SetItem(main, "gstrInventory", items(slot - 1), slot)
                Next
                ' gintStatus(4) is set to 3, and the Cure Potion clears it to 0.
                SetItem(main, "gintStatus", 3, 4)
                Click(main, "btnCycleItem")
                Click(main, "btnUseItem")
                Assert.Equal(0, Item(main, "gintStatus", 4))
                Click(main, "btnCycleItem")
                Click(main, "btnUseItem")
                ' The Book of Ages raises Wis to 15.
                Assert.Equal(15, Part(main, "gintWis"))

                ' A vampire is not healed by potions, but by blood.
                SetPart(main, "gstrRace", "Vampire")
                ' As a Vampire on 5 life, the Healing Potion leaves life at 5, and the Blood Pouch
                ' then fills it to the maximum.
                SetPart(main, "gintLife", 5)
                Click(main, "btnCycleItem")
                Click(main, "btnUseItem")
                Assert.Equal(5, Part(main, "gintLife"))
                Click(main, "btnCycleItem")
                Click(main, "btnUseItem")
                Assert.Equal(Part(main, "gintMaxLife"), Part(main, "gintLife"))

                Click(main, "btnCycleItem")
                Click(main, "btnUseItem")
                ' Gold Coins cannot be used, so they stay in slot 5 and a message beginning "After
                ' staring at Gold Coins" appears.
                Assert.Equal("Gold Coins", Item(main, "gstrInventory", 5))
                Assert.StartsWith("After staring at Gold Coins", Text(main, "lblM1"))
            End Sub)
    End Sub

End Class
