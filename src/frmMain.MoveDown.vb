' Handles one click of the down button, which is the player's action toward the square at gintY +
' 1. The handler runs its stages in a fixed order. First, an optional auto-attack readies the
' weapon when a hostile unit stands directly below. Next comes a plain step when nothing is
' readied, then a weapon strike when the attack is readied, then the selected skill when the
' attack button is disabled. Every stage reads and writes form-wide globals: the player's position
' and move count, the map grids, and parallel per-unit arrays scanned over slots 1 to 50. After
' any change to position or to units, each stage calls LoadMap, UpdateStats, UpdateUnitsMap and
' LoadUnitsOnMap. The click ends by refreshing the mini map and, if auto-turn is on and no moves
' remain, ending the turn.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' ** MOVEMENT & COMBAT CONTROLS **

    ' This file contains the 'move down' and 'attack down' sub.

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim i As Integer
        Dim j As Integer
        Dim x As Integer
        Dim y As Integer
        Dim c As Integer
        Dim n As Integer
        Dim r As Integer
        Dim intMatch As Integer
        Dim teleported As Integer
        ' A fresh frmWin is built on every click, but it is shown only when a Dread Lord is slain,
        ' just before the program ends.
        Dim winobj As New frmWin()

        ' Auto-attack sub
        Try
            ' The Try exists because gintY + 1 can fall outside the map arrays on the bottom row;
            ' the exception is swallowed, so auto-attack is simply skipped there.
            If gintMapUsed(gintX, gintY + 1) <> 0 Then
            ' Auto-attack applies only when the menu option is ticked, moves remain, and no skill
            ' is readied (btnSkill still reads "Skill").
            If mnuAutoAttack.Checked = True Then
            If gintMoves > 0 Then
            If btnSkill.Text = "Skill" Then
            ' Any slot directly below with hostility value 3 readies the weapon. Because
            ' btnAttack.Text then reads "Attack - Ready", the plain step below is skipped and the
            ' attack stage further down strikes in this same click.
            For n = 1 To 50
                If gintMonsterX(n) = gintX Then
                If gintMonsterY(n) = gintY + 1 Then
                If gintMonsterHostile(n) = 3 Then
                    btnAttack.Text = "Attack - Ready"
                    ActionButton(5)
                End If
                End If
                End If
            Next n
            End If
            End If
            End If
            End If
        Catch
            ' Nothing
        End Try

        ' This moves the character if the spot below is free of obstacles and monsters/NPCs.
        If gintMoves > 0 And btnAttack.Text = "Attack" And btnSkill.Text = "Skill" And gintStatus(2) = 0 And gintMapUsed(gintX, gintY + 1) = 0 Then
        ' The stepping condition requires moves left, no readied attack or skill, gintStatus(2) at
        ' zero, and an unoccupied square below. Only tile values 1, 2, 3, 5, 6, 7, 9, 10, 13, 14
        ' and 16 can be entered; any other value leaves the player in place and costs no move.
        ' Values 2, 6, 10 and 14 are the tiles written where slain units drop items, so those
        ' squares stay walkable.
        If gintLevel(gintX, gintY + 1) = 1 Or gintLevel(gintX, gintY + 1) = 5 Or gintLevel(gintX, gintY + 1) = 9 Or gintLevel(gintX, gintY + 1) = 13 Or gintLevel(gintX, gintY + 1) = 2 Or gintLevel(gintX, gintY + 1) = 3 Or gintLevel(gintX, gintY + 1) = 6 Or gintLevel(gintX, gintY + 1) = 7 Or gintLevel(gintX, gintY + 1) = 10 Or gintLevel(gintX, gintY + 1) = 14 Or gintLevel(gintX, gintY + 1) = 16 Then
            ' Larger Y is further down the map. The coordinate changes before LoadMap so the
            ' redraw is centred on the new square.
            gintY = gintY + 1
            LoadMap()
            lblX.Text = gintX & "X"
            lblY.Text = gintY & "Y"
            ' A move is spent only when the step succeeds; reaching zero turns the moves label red
            ' as a warning.
            gintMoves = gintMoves - 1
            If gintMoves = 0 Then
                lblMoves.ForeColor = Color.Red
            End If
            ' These calls all run after gintX and gintY hold the new square, so the floor, stats,
            ' unit layers and the item pickup in FindItem see the destination rather than the old
            ' position.
            NewFloor()
            UpdateStats()
            UpdateUnitsMap()
            LoadUnitsOnMap()
            FindItem()
        Else
            ' Nothing
        End If
        End If

        ' This attacks what is below.
            Dim target As Integer = 0
        ' The stepping stage needs the text "Attack" and this stage needs "Attack - Ready", and
        ' stepping does not change the text, so a click never both steps and strikes.
        If gintMoves > 0 Then
        If btnAttack.Text = "Attack - Ready" Then
        ' Slots are the outer loop and distance the inner one, and target stops everything after
        ' the first match. The lowest-numbered slot within reach is struck, not the nearest: with
        ' slot 3 two squares down and slot 7 one square down, slot 3 is hit.
        For n = 1 To 50
            For r = 1 To gintRange
                If target = 0 Then
                If gintMonsterX(n) = gintX Then
                If gintMonsterY(n) = gintY + r Then
                    target = 1

                    ' Activate physical attack.
                        gintMoves = gintMoves - 1
                        If gintMoves = 0 Then
                            lblMoves.ForeColor = Color.Red
                        End If

                    ' Checks for friendly attack.
                        If gintMonsterHostile(n) = 1 Then
                    MessageBox.Show(gstrMonsterName(n) & ": " & "Traitor!", "You've attacked a Friendly!", MessageBoxButtons.OK)
                            ' Both tests look for value 1, so the want must be cleared before the
                            ' value changes; in the opposite order the second test would no longer
                            ' match.
                            For c = 1 To 50
                                If gintMonsterHostile(c) = 1 Then
                                    gstrMonsterWant(c) = ""
                                End If
                                If gintMonsterHostile(c) = 1 Then
                                    gintMonsterHostile(c) = 3
                                End If
                            Next c
                        End If

                    ' Checks for turning neutral.
                        If gintMonsterHostile(n) = 2 Then
                            gstrMonsterWant(n) = ""
                        End If
                        If gintMonsterHostile(n) = 2 Then
                    gintMonsterHostile(n) = 3
                    End If

                    ' Generate damage dealt.
                    j = Int(Rnd() * (gintMaxDmg - gintMinDmg + 1) + gintMinDmg)

                    ' Apply weakness.
                    If gintStatus(6) > 0 Then
                        ' The base damage just rolled is a uniform whole number from gintMinDmg to
                        ' gintMaxDmg inclusive. For example, min 3 and max 8 gives Int(Rnd * 6 +
                        ' 3), so 3 to 8. Weakness then cuts that base by gintStatusNum(6) percent.
                        ' The Double result is rounded back into the Integer rather than
                        ' truncated: 9 at 30 percent weakness gives 6.3, stored as 6.
                        j = j * ((100 - gintStatusNum(6)) / 100)
                    End If

                    ' Remove defense.
                    j = j - gintMonsterAbs(n)

                    ' Remove negative values.
                    If j < 0 Then
                       ' The clamp stops a high absorb from adding life. A zero-damage hit still
                       ' goes through the block and evade rolls and is reported as 0 damage.
                       j = 0
                    End If

                    ' Determine any blocked attacks.
                    i = Int(Rnd() * 100)
                    ' i runs from 0 to 99, so gintMonsterBlock works as a percentage. A value of
                    ' 25 blocks about one swing in four, 100 or more blocks every swing, and 0 or
                    ' less never blocks.
                    If i < gintMonsterBlock(n) Then
                    Messages()
                    lblM1.BackColor = Color.Silver
                    lblM1.Text = gstrMonsterName(n) & " " & "blocked your attack."
                    Else

                    ' Determine evades
                    x = Int(Rnd() * (gintDex + gintCLevel))
                    ' The player rolls 0 to (dex + character level − 1) and the unit rolls 0 to
                    ' (its dex + def − 1). The unit evades only on a strictly higher roll, so ties
                    ' land, and a unit whose dex + def is zero always rolls 0 and can never evade.
                    y = Int(Rnd() * (gintMonsterDex(n) + gintMonsterDef(n)))
                    If y > x Then
                    Messages()
                    lblM1.BackColor = Color.Silver
                    lblM1.Text = gstrMonsterName(n) & " " & "avoided your attack."
                    Else

                    ' Inflicts physical damage
                    gintMonsterLife(n) = gintMonsterLife(n) - j

                    ' Vampiric Touch adjustment.
                    Messages()
                    ' The damage message is shown before the kill check, so a killing blow shows
                    ' both the damage line and, after it, the slain line.
                    lblM1.BackColor = Color.PaleGoldenrod
                    lblM1.Text = "You inflicted " & j & " damage on " & gstrMonsterName(n) & "."
                    ' A Vampire player heals a quarter of the damage dealt, unless the target's
                    ' name is one of those listed. The heal happens before the kill check, so
                    ' killing blows heal too.
                    If gstrRace = "Vampire" Then
                    If gstrMonsterName(n) <> "Bone Warrior" Then
                    If gstrMonsterName(n) <> "Death Reaper" Then
                    If gstrMonsterName(n) <> "Ghast" Then
                    If gstrMonsterName(n) <> "Ghoul" Then
                    If gstrMonsterName(n) <> "Iron Golem" Then
                    If gstrMonsterName(n) <> "Mutant Corpse" Then
                    If gstrMonsterName(n) <> "Rock Golem" Then
                    If gstrMonsterName(n) <> "Shade" Then
                    If gstrMonsterName(n) <> "Shadow Dancer" Then
                    If gstrMonsterName(n) <> "Skeleton" Then
                    If gstrMonsterName(n) <> "Skeletal Archer" Then
                    If gstrMonsterName(n) <> "Soul Sucker" Then
                    If gstrMonsterName(n) <> "Tormented Soul" Then
                    If gstrMonsterName(n) <> "Vampire" Then
                    If gstrMonsterName(n) <> "Vampire Mage" Then
                    If gstrMonsterName(n) <> "Vampiress" Then
                    If gstrMonsterName(n) <> "Wraith" Then
                    If gstrMonsterName(n) <> "Zombie" Then
                    ' Int floors the quarter: 10 damage heals 2 and 3 damage heals 0. Life is then
                    ' capped at gintMaxLife.
                    gintLife = gintLife + Int(j / 4)
                    If gintLife > gintMaxLife Then
                        gintLife = gintMaxLife
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If
                    End If

                    ' Determine fatality.
                    If gintMonsterLife(n) < 1 Then

                                ' Slaying the Dread Lord shows the win dialog modally. End then
                                ' stops the whole program, so nothing after this line runs.
                                If gstrMonsterName(n) = "Dread Lord" Then
                                    winobj.ShowDialog()
                                    End
                                End If

                    ' Succubus kill life.
                        If gstrRace = "Succubus" Then
                            ' A Succubus player who kills one of the listed names has both life
                            ' and mana set to full; other races and names gain nothing here.
                            If gstrMonsterName(n) = "Adventurer" Or gstrMonsterName(n) = "Assassin" Or gstrMonsterName(n) = "Black Mage" Or gstrMonsterName(n) = "Black Wizard" Or gstrMonsterName(n) = "Cloaked Figure" Or gstrMonsterName(n) = "Corrupt Cleric" Or gstrMonsterName(n) = "Death Mage" Or gstrMonsterName(n) = "Jailer" Or gstrMonsterName(n) = "Knight" Or gstrMonsterName(n) = "Lost Adventurer" Or gstrMonsterName(n) = "Magician" Or gstrMonsterName(n) = "Red Mage" Or gstrMonsterName(n) = "Thief" Or gstrMonsterName(n) = "Thug" Then
                                gintLife = gintMaxLife
                                gintMana = gintMaxMana
                                MessageBox.Show("You have slain a human male. You feel a flood of energy rush your body restoring you to perfect health.", "Succubus", MessageBoxButtons.OK)
                            End If
                        End If

                    ' Obtain experience.
                        gintExp = gintExp + gintMonsterExp(n)

                    ' Lot's of violent output text.
                    Messages()
                    lblM1.BackColor = Color.LightPink
                    lblM1.Text = gstrMonsterName(n) & " has been slain."
                    ' A kill clears the readied weapon and re-enables skills, so the next click
                    ' moves or readies again instead of striking at an empty square.
                    btnAttack.Text = "Attack"
                    btnSkill.Enabled = True
                    mnuGameSkill.Enabled = True
                    ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")
                    ActionButton(0)

                    ' Determine scatter items.
                            Dim intLevel As Integer = Int(Rnd() * 100)
                            ' intLevel runs from 0 to 99, so below 10 is a 10 percent drop chance.
                            ' The tile written depends on the floor: 5 or less gives 2, 6 to 10
                            ' gives 6, 11 to 15 gives 10, and 16 or more gives 14. The tile is
                            ' written at the unit's coordinates, so this must happen before the
                            ' slot's coordinates are zeroed below.
                            If intLevel < 10 Then
                            If gintFloor < 6 Then
                                gintLevel(gintMonsterX(n), gintMonsterY(n)) = 2
                            End If
                            If gintFloor > 5 Then
                            If gintFloor < 11 Then
                                gintLevel(gintMonsterX(n), gintMonsterY(n)) = 6
                            End If
                            End If
                            If gintFloor > 10 Then
                            If gintFloor < 16 Then
                                gintLevel(gintMonsterX(n), gintMonsterY(n)) = 10
                            End If
                            End If
                            If gintFloor > 15 Then
                                gintLevel(gintMonsterX(n), gintMonsterY(n)) = 14
                            End If
                        End If

                    ' Vampirism!
                    If gstrRace = "Vampire" Then
                            ' A Vampire player who kills one of these names turns the slot into a
                            ' Vampire with hostility 1, the player's current life, damage 4 to 12,
                            ' no skill and no want. The slot keeps its coordinates and so stays on
                            ' the map.
                            If gstrMonsterName(n) = "Jailer" Or gstrMonsterName(n) = "Magician" Or gstrMonsterName(n) = "Dark Cleric" Or gstrMonsterName(n) = "Death Mage" Or gstrMonsterName(n) = "Black Mage" Or gstrMonsterName(n) = "Red Mage" Or gstrMonsterName(n) = "Corrupt Cleric" Or gstrMonsterName(n) = "Black Wizard" Or gstrMonsterName(n) = "Thief" Or gstrMonsterName(n) = "Thug" Or gstrMonsterName(n) = "Hermit" Or gstrMonsterName(n) = "Assassin" Or gstrMonsterName(n) = "Corrupted One" Or gstrMonsterName(n) = "Cloaked Figure" Or gstrMonsterName(n) = "Adventurer" Or gstrMonsterName(n) = "Knight" Or gstrMonsterName(n) = "Lost Adventurer" Then
                            gstrMonsterName(n) = "Vampire"
                            gintMonsterLife(n) = gintLife
                            gintMonsterHostile(n) = 1
                            gintMonsterMinDmg(n) = 4
                            gintMonsterMaxDmg(n) = 12
                            gstrMonsterSkill(n) = "-"
                            gstrMonsterWant(n) = ""
                            MessageBox.Show("You have turned this being into a vampire. He has agreed to serve you.", "Turning...", MessageBoxButtons.OK)

                            Else
                            ' Sorceress and Rogue become a Vampiress with the same stats. Every
                            ' other slain unit is cleared by blanking the name and setting the
                            ' coordinates to 0, 0.
                            If gstrMonsterName(n) = "Sorceress" Or gstrMonsterName(n) = "Rogue" Then
                            gstrMonsterName(n) = "Vampiress"
                            gintMonsterLife(n) = gintLife
                            gintMonsterHostile(n) = 1
                            gintMonsterMinDmg(n) = 4
                            gintMonsterMaxDmg(n) = 12
                            gstrMonsterSkill(n) = "-"
                            gstrMonsterWant(n) = ""
                            MessageBox.Show("You have turned this being into a vampire. She has agreed to serve you.", "Turning...", MessageBoxButtons.OK)

                            Else
                            gstrMonsterName(n) = ""
                            gintMonsterX(n) = 0
                            gintMonsterY(n) = 0
                            End If
                            End If
                        Else
                            ' A Werewolf player turns the same names, and Sorceress or Rogue too,
                            ' into a Werewolf with damage 6 to 12. Players of any other race clear
                            ' the slot outright.
                            If gstrRace = "Werewolf" Then
                            If gstrMonsterName(n) = "Jailer" Or gstrMonsterName(n) = "Magician" Or gstrMonsterName(n) = "Dark Cleric" Or gstrMonsterName(n) = "Death Mage" Or gstrMonsterName(n) = "Black Mage" Or gstrMonsterName(n) = "Red Mage" Or gstrMonsterName(n) = "Corrupt Cleric" Or gstrMonsterName(n) = "Black Wizard" Or gstrMonsterName(n) = "Thief" Or gstrMonsterName(n) = "Thug" Or gstrMonsterName(n) = "Hermit" Or gstrMonsterName(n) = "Assassin" Or gstrMonsterName(n) = "Corrupted One" Or gstrMonsterName(n) = "Cloaked Figure" Or gstrMonsterName(n) = "Adventurer" Or gstrMonsterName(n) = "Knight" Or gstrMonsterName(n) = "Lost Adventurer" Then
                            gstrMonsterName(n) = "Werewolf"
                            gintMonsterLife(n) = gintLife
                            gintMonsterHostile(n) = 1
                            gintMonsterMinDmg(n) = 6
                            gintMonsterMaxDmg(n) = 12
                            gstrMonsterSkill(n) = "-"
                            gstrMonsterWant(n) = ""
                            MessageBox.Show("You have turned this being into a werewolf. He awaits your direction.", "Turning...", MessageBoxButtons.OK)

                            Else
                            If gstrMonsterName(n) = "Sorceress" Or gstrMonsterName(n) = "Rogue" Then
                            gstrMonsterName(n) = "Werewolf"
                            gintMonsterLife(n) = gintLife
                            gintMonsterHostile(n) = 1
                            gintMonsterMinDmg(n) = 6
                            gintMonsterMaxDmg(n) = 12
                            gstrMonsterSkill(n) = "-"
                            gstrMonsterWant(n) = ""
                            MessageBox.Show("You have turned this being into a werewolf. She awaits your direction.", "Turning...", MessageBoxButtons.OK)

                            Else
                            gstrMonsterName(n) = ""
                            gintMonsterX(n) = 0
                            gintMonsterY(n) = 0
                            End If
                            End If
                            Else
                            gstrMonsterName(n) = ""
                            gintMonsterX(n) = 0
                            gintMonsterY(n) = 0
                            End If
                        End If

                    ' Level up if ready.
                    If gintExp > gintNextLevel Then
                        If gstrRace = "Human" Or gstrRace = "Vampire" Then
                            GainLevel()
                        End If
                        End If

                    ' Update equipment, stats and map.
                    UpdateEquipStats()
                    UpdateStats()
                    LoadMap()
                        UpdateUnitsMap()
                        LoadUnitsOnMap()

                    End If
                    End If
                    End If

                    ' This runs after every hit, not only kills. Once moves run out, the readied
                    ' weapon is dropped and skills are re-enabled, so a readied attack does not
                    ' linger with no moves to spend.
                    If gintMoves < 1 Then
                        btnAttack.Text = "Attack"
                    btnSkill.Enabled = True
                    mnuGameSkill.Enabled = True
                    ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")
                    ActionButton(0)
                    End If
                    UpdateStats()

                End If
                End If
                End If
            Next r
        Next n
        End If
        End If

        ' Use the readied skill on what is below.
            target = 0
        ' A disabled attack button marks skill mode here. The mana needed is base plus per-level
        ' times skill level: base 5, per-level 2 and level 3 need 11. The skill must also have a
        ' range above zero, and gintStatus(5) must be zero.
        If btnAttack.Enabled = False And gintMana >= gintDataSkillMana(intCycleSkill) + (gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill)) And gintDataSkillRange(intCycleSkill) > 0 And gintStatus(5) = 0 Then
        For n = 1 To 50
            For r = 1 To gintDataSkillRange(intCycleSkill)
            ' And binds tighter than Or, so this reads (unit found at this distance) Or (Teleport
            ' and no target yet). Teleport therefore fires on the very first pass, with n = 1,
            ' whether or not anything is below.
            If target = 0 And gintMonsterX(n) = gintX And gintMonsterY(n) = gintY + r Or gstrDataSkillName(intCycleSkill) = "Teleport" And target = 0 Then
                target = 1

                ' Activate skill.
                gintMoves = gintMoves - 1
                If gintMoves = 0 Then
                    lblMoves.ForeColor = Color.Red
                End If

                ' Deduct the mana.
                        gintMana = gintMana - (gintDataSkillMana(intCycleSkill) + (gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill)))

                ' Determines friendly damage with magic
                If gintMonsterHostile(n) = 1 Then
                ' Heal and Teleport do not count as betrayal; any other skill cast on a unit with
                ' hostility 1 turns every friendly hostile, as a weapon strike does.
                If gstrDataSkillMagic(intCycleSkill) <> "Heal" Then
                    If gstrDataSkillName(intCycleSkill) <> "Teleport" Then
                    MessageBox.Show(gstrMonsterName(n) & ": " & "Traitor!", "You've attacked a Friendly!", MessageBoxButtons.OK)
                    For c = 1 To 50
                        If gintMonsterHostile(c) = 1 Then
                            gstrMonsterWant(c) = ""
                        End If
                        If gintMonsterHostile(c) = 1 Then
                            gintMonsterHostile(c) = 3
                        End If
                    Next c
                    End If
                    End If
                End If

                ' Checks for turning neutral.
                        If gintMonsterHostile(n) = 2 Then
                            ' A neutral target loses its want whatever the skill, but it turns
                            ' hostile only when the skill is neither Heal nor Teleport.
                            gstrMonsterWant(n) = ""
                        End If
                        If gintMonsterHostile(n) = 2 Then
                            If gstrDataSkillMagic(intCycleSkill) <> "Heal" Then
                            If gstrDataSkillName(intCycleSkill) <> "Teleport" Then
                            gintMonsterHostile(n) = 3
                            End If
                            End If
                        End If

                ' Generate damage inflicted.
                    j = 0
                ' j is zeroed first so that a failed damage calculation, such as an Integer
                ' overflow, leaves no damage rather than the previous value. With j at zero, the
                ' whole damage and splash step below is skipped.
                Try
                    j = gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill))
                Catch
                    ' Nothing
                End Try

                ' Inflicts damage
                    If j > 0 Then

                    ' Apply vulneribility/weakness.
                        If gstrDataSkillDmgType(intCycleSkill) = "Fire" Then
                    ' A resistance is a percentage cut, truncated by Int: 20 Fire damage against
                    ' 25 resist gives 15. Resistance above 100 gives a negative result that is
                    ' clamped to 0, and negative resistance raises the damage.
                    j = Int(j * ((100 - gintMonsterFire(n)) / 100))
                    End If
                    If gstrDataSkillDmgType(intCycleSkill) = "Ice" Then
                    j = Int(j * ((100 - gintMonsterIce(n)) / 100))
                    End If
                    If gstrDataSkillDmgType(intCycleSkill) = "Lit" Then
                    j = Int(j * ((100 - gintMonsterLit(n)) / 100))
                    End If
                    If gstrDataSkillDmgType(intCycleSkill) = "Pois" Then
                    j = Int(j * ((100 - gintMonsterPois(n)) / 100))
                    End If
                        If gstrDataSkillDmgType(intCycleSkill) = "All" Then
                    ' "All" uses the average of the fire, ice and lightning resistances; poison is
                    ' not included. For example, 30, 0 and 15 average 15, so 85 percent of the
                    ' damage gets through.
                    j = Int(j * ((100 - ((gintMonsterFire(n) + gintMonsterIce(n) + gintMonsterLit(n)) / 3)) / 100))
                    End If

                    ' Apply absorb.
                        If gstrDataSkillDmgType(intCycleSkill) = "Dmg" Then
                        ' Only "Dmg" skills are reduced by absorb; elemental damage ignores it.
                        j = j - gintMonsterAbs(n)
                    End If

                    ' Remove any negative numbers.
                    If j < 0 Then
                           j = 0
                    End If

                    ' Subtract the damage.
                            gintMonsterLife(n) = gintMonsterLife(n) - j

                    ' Message.
                            Messages()
                    lblM1.BackColor = Color.PaleGoldenrod
                    lblM1.Text = "Your " & gstrDataSkillName(intCycleSkill) & " inflicted " & j & " damage on " & gstrMonsterName(n) & "."


                    ' Area affect splash damage.
                        If gintDataSkillRadius(intCycleSkill) = 1 Then
                        ' Splash happens only when the radius is exactly 1. It covers the 3×3
                        ' block around the target, minus the target's own square. j starts again
                        ' from the skill's damage for each splashed creature. "All" has no branch
                        ' in this step.
                        For x = gintMonsterX(n) - 1 To gintMonsterX(n) + 1
                            ' x and y cover the three-by-three block around the target's square,
                            ' and every slot is checked for a unit there. Splashed units of any
                            ' hostility only lose life here: betrayal, experience and slain
                            ' handling below apply to slot n alone.
                            For y = gintMonsterY(n) - 1 To gintMonsterY(n) + 1
                                For i = 1 To 50
                                    If gintMonsterX(i) = x Then
                                        If gintMonsterY(i) = y Then
                                            If x <> gintMonsterX(n) Or y <> gintMonsterY(n) Then
                                        j = gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill))

                                        ' Apply vulneribility/weakness.
                                        If gstrDataSkillDmgType(intCycleSkill) = "Fire" Then
                                            j = Int(j * ((100 - gintMonsterFire(i)) / 100))
                                        End If
                                        If gstrDataSkillDmgType(intCycleSkill) = "Ice" Then
                                            j = Int(j * ((100 - gintMonsterIce(i)) / 100))
                                        End If
                                        If gstrDataSkillDmgType(intCycleSkill) = "Lit" Then
                                            j = Int(j * ((100 - gintMonsterLit(i)) / 100))
                                        End If
                                        If gstrDataSkillDmgType(intCycleSkill) = "Pois" Then
                                            j = Int(j * ((100 - gintMonsterPois(i)) / 100))
                                        End If

                                        ' Apply absorb.
                                        If gstrDataSkillDmgType(intCycleSkill) = "Dmg" Then
                                            j = j - gintMonsterAbs(i)
                                        End If

                                        ' Remove any negative numbers.
                                        If j < 0 Then
                                           j = 0
                                        End If

                                    ' Subtract the damage.
                                        gintMonsterLife(i) = gintMonsterLife(i) - j

                                    ' Message.
                                            Messages()
                                                        lblM1.BackColor = Color.PaleGoldenrod
                                                        ' Each splash hit writes over lblM1, so after
                                                        ' several splashes the label shows only the last
                                                        ' one.
                                                        lblM1.Text = "Your " & gstrDataSkillName(intCycleSkill) & " inflicted " & j & " splash damage on " & gstrMonsterName(i) & "."
                                            End If
                                        End If
                                    End If
                                Next i
                            Next y
                        Next x
                        End If
                    End If

                    ' Check weather or not stun magic was used.
                    If gstrDataSkillMagic(intCycleSkill) = "Stun" Or gstrDataSkillMagic(intCycleSkill) = "Mute" Or gstrDataSkillMagic(intCycleSkill) = "Charm" Then
                            ' Each effect's duration is 1 + Int(base + per-level × skill level):
                            ' base 2, per-level 1 and level 3 give 6. Stun is stored in status
                            ' column 1, Mute in column 5 and Charm in column 7. These effects
                            ' apply even when the skill did no damage.
                            If gstrDataSkillMagic(intCycleSkill) = "Stun" Then
                            gintMonsterStatus(n, 1) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            End If
                            If gstrDataSkillMagic(intCycleSkill) = "Mute" Then
                            gintMonsterStatus(n, 5) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            End If
                            If gstrDataSkillMagic(intCycleSkill) = "Charm" Then
                            gintMonsterStatus(n, 7) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            End If

                            ' The numeric column paired with each of these effects is reset to 0
                            ' each time the effect is cast.
                            If gstrDataSkillMagic(intCycleSkill) = "Stun" Then
                            gintMonsterStatusNum(n, 1) = 0
                            End If
                            If gstrDataSkillMagic(intCycleSkill) = "Mute" Then
                            gintMonsterStatusNum(n, 5) = 0
                            End If
                            If gstrDataSkillMagic(intCycleSkill) = "Charm" Then
                                gintMonsterStatusNum(n, 7) = 0
                            End If
                            Messages()
                            lblM1.BackColor = Color.PaleGoldenrod
                        If gstrDataSkillMagic(intCycleSkill) = "Stun" Then
                        lblM1.Text = gstrMonsterName(n) & " has been stunned."
                        End If
                        If gstrDataSkillMagic(intCycleSkill) = "Mute" Then
                            lblM1.Text = gstrMonsterName(n) & " has become mute."
                        End If
                        If gstrDataSkillMagic(intCycleSkill) = "Charm" Then
                            lblM1.Text = gstrMonsterName(n) & " has been charmed."
                        End If
                    End If

                    ' Check to see if slow/haste magic used.
                    If gstrDataSkillMagic(intCycleSkill) = "Slow" Or gstrDataSkillMagic(intCycleSkill) = "Haste" Then
                            ' Slow uses status column 4 and Haste uses column 8. Their duration
                            ' formula is the same as Stun's, and their numeric columns are set to
                            ' 1.
                            If gstrDataSkillMagic(intCycleSkill) = "Slow" Then
                                gintMonsterStatus(n, 4) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            End If
                        If gstrDataSkillMagic(intCycleSkill) = "Haste" Then
                            gintMonsterStatus(n, 8) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                        End If
                            If gstrDataSkillMagic(intCycleSkill) = "Slow" Then
                        gintMonsterStatusNum(n, 4) = 1
                    End If
                    If gstrDataSkillMagic(intCycleSkill) = "Haste" Then
                        gintMonsterStatusNum(n, 8) = 1
                    End If
                            Messages()
                            lblM1.BackColor = Color.PaleGoldenrod
                    If gstrDataSkillMagic(intCycleSkill) = "Slow" Then
                        lblM1.Text = gstrMonsterName(n) & " has been slowed."
                    End If
                    If gstrDataSkillMagic(intCycleSkill) = "Haste" Then
                        lblM1.Text = gstrMonsterName(n) & " has become hastened."
                    End If
                    End If

                    ' Check to see if cripple magic used.
                    If gstrDataSkillMagic(intCycleSkill) = "Cripple" Then
                        ' Cripple lasts for the same formula's number of turns in status column 6,
                        ' with its numeric column set to 3.
                        gintMonsterStatus(n, 6) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                    gintMonsterStatusNum(n, 6) = 3
                            Messages()
                            lblM1.BackColor = Color.PaleGoldenrod
                    lblM1.Text = gstrMonsterName(n) & " has been crippled."
                    End If

                    ' Drains mana
                        If gstrDataSkillMagic(intCycleSkill) = "Drain" Then

                            ' The unit's mana is floored at 0, yet the player gains the full drain
                            ' amount regardless. For example, draining 10 from a unit holding 3
                            ' still gives the player 10, capped at gintMaxMana.
                            gintMonsterMana(n) = gintMonsterMana(n) - (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                        If gintMonsterMana(n) < 0 Then
                            gintMonsterMana(n) = 0
                        End If
                        gintMana = gintMana + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                        If gintMana > gintMaxMana Then
                            gintMana = gintMaxMana
                        End If
                            Messages()
                            lblM1.BackColor = Color.PaleGoldenrod
                            lblM1.Text = "You have drained " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " mana from " & gstrMonsterName(n) & "."
                        End If

                    ' Heals!
                    If gstrDataSkillMagic(intCycleSkill) = "Heal" Then
                        ' The heal adds the full amount, then caps life at the matching data
                        ' entry's life times gintDifficulty. With data life 40 and difficulty 2,
                        ' the cap is 80.
                        gintMonsterLife(n) = gintMonsterLife(n) + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                        ' The 69 data names are scanned and the last match wins. If no name
                        ' matches, intMatch keeps its starting 0 for this click, so the cap uses
                        ' entry 0.
                        For c = 1 To 69
                            If gstrMonsterName(n) = gstrDataMonsterName(c) Then
                                intMatch = c
                            End If
                        Next c
                        If gintMonsterLife(n) > gintDataMonsterLife(intMatch) * (gintDifficulty) Then
                            gintMonsterLife(n) = gintDataMonsterLife(intMatch) * gintDifficulty
                        End If
                            Messages()
                            lblM1.BackColor = Color.LightGreen
                            lblM1.Text = "You have restored " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " life to " & gstrMonsterName(n) & "."

                    End If

                    ' If teleport skill
                    If gstrDataSkillName(intCycleSkill) = "Teleport" Then
                        teleported = 0
                        ' Distances 5, 4, 3 and 2 are tried in that order, farthest first;
                        ' distance 1 is never tried. The first tile that is unoccupied and not 0,
                        ' 4, 8, 11, 12, 15 or 17 is taken. The test rejects listed values rather
                        ' than accepting a list, so some tiles the plain step refuses can still be
                        ' landed on.
                        For c = 5 To 2 Step -1
                            ' The per-distance Try skips distances that run off the map. For
                            ' example, with 5 off the map, 4 blocked and 3 open, the player lands
                            ' 3 squares down.
                            Try
                                If teleported = 0 Then
                                If gintLevel(gintX, gintY + c) <> 0 Then
                                    If gintLevel(gintX, gintY + c) <> 4 Then
                                        If gintLevel(gintX, gintY + c) <> 8 Then
                                            If gintLevel(gintX, gintY + c) <> 11 Then
                                                If gintLevel(gintX, gintY + c) <> 12 Then
                                                    If gintLevel(gintX, gintY + c) <> 15 Then
                                                        If gintLevel(gintX, gintY + c) <> 17 Then
                                                            If gintMapUsed(gintX, gintY + c) = 0 Then
                                                                teleported = 1
                                                                gintY = gintY + c
                                                                LoadMap()
                                                                UpdateEquipStats()
                                                                UpdateStats()
                                                                UpdateUnitsMap()
                                                                LoadUnitsOnMap()
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                                End If
                            Catch
                                ' Nothing
                            End Try
                        Next c
                        ' By this point the move and the mana are already spent, so a failed
                        ' teleport only adds the warning.
                        If teleported = 0 Then
                            MessageBox.Show("Teleport Failed!", "Uh oh...", MessageBoxButtons.OK)
                        End If
                    End If

                    ' Determine fatality.
                    If gintMonsterLife(n) < 1 And gstrDataSkillName(intCycleSkill) <> "Teleport" Then

                    ' Win game.
                    If gstrMonsterName(n) = "Dread Lord" Then
                            ' Teleport is excluded from the kill check because n is only the
                            ' placeholder slot 1 for it. As in the weapon branch, killing the
                            ' Dread Lord shows the win dialog and ends the program.
                            winobj.ShowDialog()
                            End
                        End If

                        ' Obtain experience.
                        gintExp = gintExp + gintMonsterExp(n)

                        ' Lot's of violent output text.
                        Messages()
                             ' Experience is added before the slot is renamed or cleared below, so
                             ' the slain unit's own value is counted.
                             lblM1.BackColor = Color.LightPink
                             lblM1.Text = gstrMonsterName(n) & " has been slain."
                    ' A kill resets the skill button and re-enables attacking, which takes the
                    ' form out of skill mode for later clicks.
                    btnSkill.Text = "Skill"
                    btnAttack.Enabled = True
                    mnuGameAttack.Enabled = True
                    ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")
                    ActionButton(0)

                    ' Determine scatter items.
                    Dim intLevel As Integer = Int(Rnd() * 100)
                    ' This is the same 10 percent drop by floor as in the weapon branch, written
                    ' before the slot's coordinates can be zeroed.
                    If intLevel < 10 Then
                        If gintFloor < 6 Then
                            gintLevel(gintMonsterX(n), gintMonsterY(n)) = 2
                        End If
                        If gintFloor > 5 Then
                            If gintFloor < 11 Then
                                gintLevel(gintMonsterX(n), gintMonsterY(n)) = 6
                            End If
                        End If
                        If gintFloor > 10 Then
                            If gintFloor < 16 Then
                                gintLevel(gintMonsterX(n), gintMonsterY(n)) = 10
                            End If
                        End If
                        If gintFloor > 15 Then
                            gintLevel(gintMonsterX(n), gintMonsterY(n)) = 14
                        End If
                    End If

                    ' Lette skill (Doom),
                    If gstrDataSkillName(intCycleSkill) = "Doom" Then
                        ' Doom raises a friendly Bone Warrior scaled by skill level: level 2 gives
                        ' life 60 and damage 6 to 16. A skill named DeathCapture gives a Mutant
                        ' Corpse with life 60 times the level and damage 5 to 12 times the level.
                        ' A skill named Skeleton gives a Skeleton with life 8 times the level and
                        ' damage 2 to 6 times the level. Any other killing skill clears the slot.
                        gstrMonsterName(n) = "Bone Warrior"
                        gintMonsterLife(n) = 30 * gintSkill(intCycleSkill)
                        gintMonsterHostile(n) = 1
                        gintMonsterMinDmg(n) = 3 * gintSkill(intCycleSkill)
                        gintMonsterMaxDmg(n) = 8 * gintSkill(intCycleSkill)
                        gstrMonsterSkill(n) = "-"
                        gstrMonsterWant(n) = ""
                        MessageBox.Show("You have killed this being and raised a Bone Warrior from it.", "Raising...", MessageBoxButtons.OK)
                        Else
                        If gstrDataSkillName(intCycleSkill) = "DeathCapture" Then
                            gstrMonsterName(n) = "Mutant Corpse"
                            gintMonsterLife(n) = gintSkill(intCycleSkill) * 60
                            gintMonsterHostile(n) = 1
                            gintMonsterMinDmg(n) = 5 * gintSkill(intCycleSkill)
                            gintMonsterMaxDmg(n) = 12 * gintSkill(intCycleSkill)
                            gstrMonsterSkill(n) = "-"
                            gstrMonsterWant(n) = ""
                            MessageBox.Show("You have killed this being and mutated it to serve you.", "Raising...", MessageBoxButtons.OK)
                        Else
                            If gstrDataSkillName(intCycleSkill) = "Skeleton" Then
                                gstrMonsterName(n) = "Skeleton"
                                gintMonsterLife(n) = gintSkill(intCycleSkill) * 8
                                gintMonsterHostile(n) = 1
                            gintMonsterMinDmg(n) = 2 * gintSkill(intCycleSkill)
                            gintMonsterMaxDmg(n) = 6 * gintSkill(intCycleSkill)
                                gstrMonsterSkill(n) = "-"
                                gstrMonsterWant(n) = ""
                                MessageBox.Show("You have killed this being and raised a Skeleton from it.", "Raising...", MessageBoxButtons.OK)
                            Else
                                gstrMonsterName(n) = ""
                                gintMonsterX(n) = 0
                                gintMonsterY(n) = 0
                            End If
                        End If
                    End If
                    ' Clearing the selected skill index happens only after its name has been
                    ' checked for raising, since intCycleSkill is read up to this point.
                    intCycleSkill = 0

                        ' Level up if ready.
                    If gintExp > gintNextLevel Then
                        If gstrRace = "Human" Or gstrRace = "Vampire" Then
                            GainLevel()
                        End If
                    End If

                    ' Update equipment, stats and map.
                    UpdateEquipStats()
                    UpdateStats()
                    LoadMap()
                        UpdateUnitsMap()
                        LoadUnitsOnMap()

                    End If

                    ' Even without a kill, running out of moves clears the skill selection and
                    ' restores the attack controls.
                    If gintMoves < 1 Then
                        intCycleSkill = 0
                        btnSkill.Text = "Skill"
                    btnAttack.Enabled = True
                    mnuGameAttack.Enabled = True
                    ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")
                    ActionButton(0)
                    End If
                    UpdateStats()

            End If
            Next r
        Next n
        End If

        ' The mini map is refreshed on every click, even when nothing moved or was hit.
        UpdateMiniMap()

        ' The turn ends automatically only when moves are exactly zero and the auto-turn option is
        ' ticked; the same sender and event arguments are passed on to the end-turn handler.
        If gintMoves = 0 Then
            If mnuAutoTurn.Checked Then
                btnEndTurn_Click(sender, e)
            End If
        End If

    End Sub
End Class
