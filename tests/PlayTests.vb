''' <summary>
''' The jobs of a turn: moving and exploring, attacking, ending the turn, chat and trade, skills,
''' level-up, items and equipment, the mini-map, saving and the options.
''' </summary>
Public Class PlayTests

    ''' <summary>
    ''' Sets a tile code at an offset from the hero. The position is read afresh from gintX and
    ''' gintY, so calls made after a move are relative to the new spot.
    ''' </summary>
    Private Shared Sub Tile(ByVal main As frmMain, ByVal dx As Integer, ByVal dy As Integer, ByVal code As Integer)
        SetItem(main, "gintLevel", code, CInt(Part(main, "gintX")) + dx, CInt(Part(main, "gintY")) + dy)
    End Sub

    <Fact>
    Public Sub MoveByButtonAndKeyOpenAChestAndClimbTheStairs()
        Run(Sub()
                Dim main As frmMain = NewGame()
                ' The only monster is placed at offset (6, 6), away from the path walked below.
                OnlyMonster(main, "Zombie", 6, 6, 3, 10)
                Dim x As Integer = CInt(Part(main, "gintX")), y As Integer = CInt(Part(main, "gintY"))
                ' Lays out the walk: floor north, floor north-east, code 2 two tiles up and code
                ' 16 three tiles up. The moves Up, Right, Up, Up then cross them in order.
                Tile(main, 0, -1, 1) : Tile(main, 1, -1, 1) : Tile(main, 1, -2, 2) : Tile(main, 1, -3, 16)
                Click(main, "btnUp")
                ' One step costs one of the four moves, leaving 3.
                Assert.Equal({x, y - 1, 3}, {Part(main, "gintX"), Part(main, "gintY"), Part(main, "gintMoves")})
                ' Right sent to btnUp still moves the hero, so arrow keys steer whichever control
                ' has focus.
                Key(main, "btnUp", Keys.Right)
                Assert.Equal(x + 1, Part(main, "gintX"))
                Key(main, "btnEndTurn", Keys.Up)
                ' Stepping onto code 2 puts an item in inventory slot 1 and changes that tile from
                ' 2.
                Assert.NotEqual("", Item(main, "gstrInventory", 1))
                Assert.Contains(Shown, Function(s) s.Contains("|You found"))
                Assert.Equal(1, DirectCast(Part(main, "cboItem"), ComboBox).Items.Count)
                Assert.NotEqual(2, Item(main, "gintLevel", x + 1, y - 2))
                Key(main, "btnEndTurn", Keys.Up)
                ' Stepping onto code 16 moves the hero to floor 2 and shows the "Evil lurks..."
                ' message.
                Assert.Equal("Floor: 2", Text(main, "lblFloor"))
                Assert.Contains(Shown, Function(s) s.StartsWith("MessageBoxForm|Evil lurks...|"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AttackKillsForExperienceAndEndTurnRunsTheMonsters()
        Run(Sub()
                Dim main As frmMain = NewGame()
                OnlyMonster(main, "Giant Rat", 0, -1, 3, 1)
                Unarmoured(main)
                ' Attack is armed from the menu, so the next direction click strikes the rat
                ' instead of moving.
                Click(main, "mnuGameAttack")
                Assert.Equal("Attack - Ready", Text(main, "btnAttack"))
                Click(main, "btnUp")
                ' The kill gives 30 experience, costs one move and clears the name in slot 1.
                Assert.Equal(30, Part(main, "gintExp"))
                Assert.Equal(3, Part(main, "gintMoves"))
                Assert.Equal("", Item(main, "gstrMonsterName", 1))

                ' Enter presses the form's accept button, End Turn: moves come back.
                DirectCast(main.AcceptButton, Button).PerformClick()
                ' End Turn counts one turn and refills moves to 4.
                Assert.Equal(1, Part(main, "gintTurns"))
                Assert.Equal(4, Part(main, "gintMoves"))

                ' A stunned monster sits the turn out: it neither comes closer nor strikes.
                OnlyMonster(main, "Giant Rat", 0, -2, 3, 50)
                ' The hero stands at (50, 50) and the rat at (50, 48). Opening tile (50, 49) gives
                ' the rat room to come closer.
                SetItem(main, "gintLevel", 1, 50, 49)
                ' gintMonsterStatus(1, 1) = 3 is the stun. With it, the rat stays at (50, 48) and
                ' the hero keeps full life.
                SetItem(main, "gintMonsterStatus", 3, 1, 1)
                Click(main, "btnEndTurn")
                Assert.Equal({50, 48}, {Item(main, "gintMonsterX", 1), Item(main, "gintMonsterY", 1)})
                Assert.Equal(Part(main, "gintMaxLife"), Part(main, "gintLife"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AFriendNearbyOffersATradeForTheItemItWants()
        Run(Sub()
                Dim main As frmMain = NewGame()
                OnlyMonster(main, "Hermit", 0, -1, 1, 500)
                SetItem(main, "gintMonsterMeet", 1, 1)
                SetItem(main, "gstrMonsterWant", "Amulet", 1)
                SetItem(main, "gstrInventory", "Amulet", 1)
                ' The offer need not come on the first turn, so up to 80 turns are tried. Each
                ' turn restores life and puts the Hermit back beside the hero. The loop ends once
                ' the Amulet leaves slot 1.
                For turn As Integer = 1 To 80
                    If CStr(Item(main, "gstrInventory", 1)) <> "Amulet" Then Exit For
                    SetPart(main, "gintLife", 50)
                    SetItem(main, "gintMonsterX", 50, 1)
                    SetItem(main, "gintMonsterY", 49, 1)
                    Click(main, "btnEndTurn")
                Next
                Assert.Contains(Shown, Function(s) s.StartsWith("MessageBoxForm|Contact|Hermit: ") And s.Contains("Amulet"))
                ' After the trade the Hermit wants nothing.
                Assert.Equal("", Item(main, "gstrMonsterWant", 1))
            End Sub)
    End Sub

    <Fact>
    Public Sub SkillsCastInADirectionAndOnTheHero()
        Run(Sub()
                Dim main As frmMain = NewGame()
                ' The rat stands three tiles north with 100 life and no fire resistance, so
                ' Fireball lands in full.
                OnlyMonster(main, "Giant Rat", 0, -3, 3, 100)
                SetItem(main, "gintMonsterFire", 0, 1)
                ' With skills 4 and 8 at level 1, the skill menu arms Fireball first, and S then
                ' steps on to Heal.
                SetItem(main, "gintSkill", 1, 4)
                SetItem(main, "gintSkill", 1, 8)
                Click(main, "mnuGameSkill")
                Assert.Equal("Fireball", Text(main, "btnSkill"))
                Click(main, "btnUp")
                ' Fireball takes 14 life and costs 7 of the 20 mana.
                Assert.Equal(100 - 14, Item(main, "gintMonsterLife", 1))
                Assert.Equal(20 - 7, Part(main, "gintMana"))

                Key(main, "btnEndTurn", Keys.S)
                Assert.Equal("Heal", Text(main, "btnSkill"))
                SetPart(main, "gintLife", 10)
                ' Clicking pic6x6 casts Heal on the hero, raising life from 10 to 30.
                Click(main, "pic6x6")
                Assert.Equal(10 + 20, Part(main, "gintLife"))
                Assert.Contains("restored 20", Text(main, "lblM1"))

                ' In every direction, FireBomb (19 fire) splashes both neighbours of its target,
                ' the one beside it and the one on its corner, and 50% resistance halves it for each.
                SetItem(main, "gintSkill", 0, 4)
                ' Only FireBomb (skill 13) stays learned. UnSkill followed by Skill re-arms the
                ' button with it.
                SetItem(main, "gintSkill", 0, 8)
                SetItem(main, "gintSkill", 1, 13)
                Click(main, "mnuGameUnSkill")
                Click(main, "mnuGameSkill")
                Assert.Equal("FireBomb", Text(main, "btnSkill"))
                Dim directions As New Dictionary(Of String, Point) From {{"btnUp", New Point(0, -1)}, {"btnDown", New Point(0, 1)}, {"btnLeft", New Point(-1, 0)}, {"btnRight", New Point(1, 0)}}
                For Each direction As KeyValuePair(Of String, Point) In directions
                    Dim d As Point = direction.Value
                    OnlyMonster(main, "Giant Rat", 2 * d.X, 2 * d.Y, 3, 100)
                    ' beside sits next to the target, across the line of fire. For Up, d = (0,
                    ' -1), so beside = (51, 48), and adding d gives the corner tile (51, 47).
                    Dim beside As New Point(50 + 2 * d.X + Math.Abs(d.Y), 50 + 2 * d.Y + Math.Abs(d.X))
                    For Each neighbour As Point In {beside, beside + New Size(d)}
                        ' Slot 2 takes the beside tile and slot 3 takes the corner.
                        Dim slot As Integer = If(neighbour = beside, 2, 3)
                        SetItem(main, "gstrMonsterName", "Giant Rat", slot)
                        SetItem(main, "gintMonsterHostile", 3, slot)
                        SetItem(main, "gintMonsterLife", 100, slot)
                        SetItem(main, "gintMonsterX", neighbour.X, slot)
                        SetItem(main, "gintMonsterY", neighbour.Y, slot)
                    Next
                    For slot As Integer = 1 To 3
                        SetItem(main, "gintMonsterFire", 50, slot)
                    Next
                    ' Moves and mana are refilled on every pass so each direction can cast.
                    SetPart(main, "gintMoves", 4)
                    SetPart(main, "gintMana", 20)
                    Click(main, direction.Key)
                    ' All three rats lose 9 life, which is FireBomb's 19 fire halved by the 50%
                    ' resistance.
                    Assert.Equal({91, 91, 91}, {1, 2, 3}.Select(Function(s) CInt(Item(main, "gintMonsterLife", s))))
                Next

                ' Teleport hops five tiles, and a slot emptied by an earlier kill is not slain again.
                SetItem(main, "gintSkill", 0, 13)
                ' Teleport (skill 30) replaces FireBomb as the only learned skill.
                SetItem(main, "gintSkill", 1, 30)
                Click(main, "mnuGameUnSkill")
                Click(main, "mnuGameSkill")
                Assert.Equal("Teleport", Text(main, "btnSkill"))
                For Each direction As KeyValuePair(Of String, Point) In directions
                    Dim d As Point = direction.Value
                    OnlyMonster(main, "Giant Rat", 3, 3, 3, 0)
                    ' Slot 1 is emptied as after a kill: its name is blank and its coordinates are
                    ' 0.
                    SetItem(main, "gstrMonsterName", "", 1)
                    SetItem(main, "gintMonsterX", 0, 1)
                    SetItem(main, "gintMonsterY", 0, 1)
                    ' The landing tile five steps out in the casting direction is made floor.
                    SetItem(main, "gintLevel", 1, 50 + 5 * d.X, 50 + 5 * d.Y)
                    SetPart(main, "gintMoves", 4)
                    SetPart(main, "gintMana", 20)
                    Click(main, direction.Key)
                    ' The hero lands five tiles away with no experience gained, and no "slain"
                    ' message appears, so the empty slot is not killed again.
                    Assert.Equal({50 + 5 * d.X, 50 + 5 * d.Y, 0}, {Part(main, "gintX"), Part(main, "gintY"), Part(main, "gintExp")})
                    Assert.DoesNotContain("slain", Text(main, "lblM1"))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub LevelUpAddsStatPointsAndASkill()
        ' offered is filled inside the dialog's answer and checked after Run returns.
        Dim offered As New List(Of String)
        Run(Sub()
                Dim main As frmMain = NewGame("Lev", "M", 1)
                ' The rat adds 30 to the 100 set here, giving 130, which is above the threshold of
                ' 100 that RuleTests shows must be exceeded. This opens frmLevelUp.
                SetPart(main, "gintExp", 100)
                OnlyMonster(main, "Giant Rat", 0, -1, 3, 1)
                Unarmoured(main)
                Answer("frmLevelUp", Sub(f)
                                         Dim skills As ComboBox = DirectCast(Part(f, "cboSkill"), ComboBox)
                                         offered.AddRange(skills.Items.Cast(Of String)())
                                         ' The seven points go four to Str and three to Wis.
                                         For point As Integer = 1 To 7
                                             Click(f, If(point < 5, "btnUpStr", "btnUpWis"))
                                         Next
                                         skills.SelectedItem = "PoisonDart"
                                         ' Accept is polled until it is enabled before it is
                                         ' clicked.
                                         Assert.True(WaitFor(Function() DirectCast(Part(f, "btnAccept"), Button).Enabled))
                                         Click(f, "btnAccept")
                                     End Sub)
                Click(main, "mnuGameAttack")
                Click(main, "btnUp")
                Assert.False(Waiting())
                ' Level 2 brings a next threshold of 400. Str 16 and Wis 13 come from 12 and 10
                ' plus the points, and PoisonDart is learned as skill 1.
                Assert.Equal({2, 400, 16, 13, 1}, {Part(main, "gintCLevel"), Part(main, "gintNextLevel"), Part(main, "gintStr"), Part(main, "gintWis"), Item(main, "gintSkill", 1)})
                Assert.Equal("Lvl 2", Text(main, "lblLevel"))
            End Sub)
        ' At level 1, exactly these three skills are offered, in this order.
        Assert.Equal({"PoisonDart", "Regenerate", "Will"}, offered)
    End Sub

    <Fact>
    Public Sub ItemsCycleUseAndDropAndEquipmentSwaps()
        Run(Sub()
                Dim main As frmMain = NewGame()
                ' Str 30 meets the requirements of every piece of gear loaded below.
                SetPart(main, "gintStr", 30)
                Dim items() As String = {"Healing Potion", "Mana Potion", "Gold Coins", "Long Sword", "Leather Armor", "Leather Helm", "Small Shield"}
                For slot As Integer = 1 To items.Length
                    SetItem(main, "gstrInventory", items(slot - 1), slot)
                    SetItem(main, "gstrItemType", items(slot - 1), slot)
                    ' Category is 0 for the three usable items. Slots 4 to 7 get 1 to 4 for
                    ' weapon, armor, helmet and shield, since Max(0, slot - 3) yields those
                    ' values.
                    SetItem(main, "gintItemCategory", CStr(Math.Max(0, slot - 3)), slot)
                Next
                SetPart(main, "gintLife", 10)
                ' Cycle selects the Healing Potion, and Use raises life to 50 and clears slot 1.
                Click(main, "btnCycleItem")
                Assert.Equal("Healing Potion", Text(main, "cboItem"))
                Click(main, "btnUseItem")
                Assert.Equal({50, ""}, {Part(main, "gintLife"), Item(main, "gstrInventory", 1)})
                SetPart(main, "gintMana", 0)
                ' The menu forms of Cycle and Use act like the buttons.
                Click(main, "mnuItem")
                Assert.Equal("Mana Potion", Text(main, "cboItem"))
                Click(main, "mnuUseItem")
                Assert.Equal(20, Part(main, "gintMana"))
                Click(main, "mnuItem")
                Assert.Equal("Gold Coins", Text(main, "cboItem"))
                ' Dropping the selected Gold Coins clears slot 3.
                Click(main, "btnDrop")
                Assert.Equal("", Item(main, "gstrInventory", 3))

                ' Each equip swaps: the new piece is worn and the old one returns to the slot it
                ' came from, 4 to 7.
                Click(main, "btnWeapon")
                Click(main, "mnuArmor")
                Click(main, "btnHelmet")
                Click(main, "mnuShield")
                Assert.Equal({"Long Sword", "Leather Armor", "Leather Helm", "Small Shield"}, {"lblWeapon", "lblArmor", "lblHelmet", "lblShield"}.Select(Function(n) Text(main, n)))
                Assert.Equal({"Short Sword", "Cloth", "Cap", "Buckler"}, Enumerable.Range(4, 4).Select(Function(s) CStr(Item(main, "gstrInventory", s))))
                ' The Long Sword with Str 30 gives Damage 5-13.
                Assert.Equal("Damage 5-13", Text(main, "lblDmg"))
            End Sub)
    End Sub

    <Fact>
    Public Sub MiniMapSaveAsAndOptions()
        Run(Sub()
                Dim main As frmMain = NewGame()
                OnlyMonster(main, "Zombie", 6, 6, 3, 10)
                Tile(main, 0, -1, 1)
                Click(main, "btnUp")
                Dim places As New List(Of String)
                For Each menu As String In {"btnMap", "mnuMiniMap"}
                    Answer("frmMiniMap", Sub(f)
                                             ' Each opening records the map form's own hero
                                             ' position and the tile code there.
                                             places.Add(Part(f, "gintX") & "," & Part(f, "gintY") & ":" & Item(f, "gintLevel", CInt(Part(f, "gintX")), CInt(Part(f, "gintY"))))
                                             f.Close()
                                         End Sub)
                    Click(main, menu)
                Next
                Assert.False(Waiting())
                ' The map holds the hero's place, and the floor seen there.
                Dim here As String = Part(main, "gintX") & "," & Part(main, "gintY") & ":1"
                ' Both routes show the hero's spot, which has floor code 1 after the step north.
                Assert.Equal({here, here}, places)

                ' Save As is answered with a full path that has no extension, and the file is
                ' written as mine.sav.
                AnswerFile(main, "SaveFileDialog", Path.GetFullPath("mine"))
                Click(main, "mnuFileSaveAs")
                Assert.True(File.Exists("mine.sav"))
                Dim written As Date = File.GetLastWriteTime("mine.sav")
                ' The pause exceeds one second so the second write time can differ from the first,
                ' even with coarse timestamps.
                Thread.Sleep(1100)
                ' Plain Save reuses the name from Save As and rewrites the same file.
                Click(main, "mnuFileSave")
                Assert.True(File.GetLastWriteTime("mine.sav") > written)
                ' A cancelled Save As writes nothing and reports nothing.
                Dim before As Integer = Shown.Count
                ' Nothing cancels the dialog, so the only new Shown entry is the dialog itself.
                AnswerFile(main, "SaveFileDialog", Nothing)
                Click(main, "mnuFileSaveAs")
                Assert.Equal({"DialogForm|Save As|"}, Shown.Skip(before))

                ' Each option is checked after one click. A second click on Ignore Chat clears it
                ' again.
                For Each menu As String In {"mnuAutoTurn", "mnuAutoAttack", "mnuIgnorePlainItems", "mnuIgnoreTrade", "mnuIgnorePotions", "mnuIgnoreChat"}
                    Click(main, menu)
                    Assert.True(DirectCast(Part(main, menu), MenuItem).Checked, menu)
                Next
                Click(main, "mnuIgnoreChat")
                Assert.False(DirectCast(Part(main, "mnuIgnoreChat"), MenuItem).Checked)
                ' Auto turn: spending the last move ends the turn.
                Tile(main, 0, -1, 1)
                ' With Auto Turn on and one move left, the step spends that move and a turn
                ' passes.
                SetPart(main, "gintMoves", 1)
                Click(main, "btnUp")
                Assert.Equal(1, Part(main, "gintTurns"))
            End Sub)
    End Sub

End Class
