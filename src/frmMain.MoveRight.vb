' Handles one press of the move-right button, working on shared g-prefixed globals for the player,
' the map tiles and 50 monster slots held in parallel arrays indexed by slot number. One click
' runs in a fixed order: an auto-attack check that can arm the attack button, then a one-tile step
' right, then a melee attack, then a skill use, then the minimap refresh and an optional end of
' turn. Button state chooses which stage acts: btnAttack.Text being "Attack" or "Attack - Ready",
' btnSkill.Text being "Skill", and btnAttack.Enabled being False, which the skill stage treats as
' skill mode. Each action that finds its target spends one of gintMoves, and kills, conversions
' and teleports are followed by the LoadMap, UpdateUnitsMap and LoadUnitsOnMap calls.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' The stages below are not exclusive. Because the auto-attack check changes btnAttack.Text to
    ''' "Attack - Ready", the move is skipped and the melee stage runs against the same neighbour
    ''' within this one click.
    ''' </summary>
    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
		Dim x1 As Integer
		Dim ctr As Integer
        ' Local, so it starts at 0 on every click. It is only set by the template lookup in the
        ' heal branch.
        Dim intDataMonster As Integer

        ' A new win form is built on each click. It is shown only when the "Dread Lord" dies by
        ' melee or skill.
        Dim frmWin As New frmWin
		
		'check for attacking a monster
        Try
            ' VB's And evaluates every operand, so gintMapUsed(gintX + 1, gintY) is read even when
            ' auto-attack is off. The surrounding Try swallows any exception here, such as an
            ' index past the map edge, and the click continues.
            If gintMapUsed(gintX + 1, gintY) <> 0 And mnuAutoAttack.Checked = True And gintMoves > 0 And btnSkill.Text = "Skill" Then
                For x1 = 1 To 50
                    ' Only hostility 3 arms an automatic attack. Friendly (1) and hostility 2
                    ' neighbours block the step through gintMapUsed but are not attacked. More
                    ' than one match just repeats the same button update.
                    If gintMonsterX(x1) = gintX + 1 And gintMonsterY(x1) = gintY And gintMonsterHostile(x1) = 3 Then
                        btnAttack.Text = "Attack - Ready"
                        ActionButton(5)
                    End If
                Next x1
            End If 'mapused
        Catch
        End Try
		
		
		'move character
        If gintMoves > 0 And btnAttack.Text = "Attack" And btnSkill.Text = "Skill" And gintStatus(2) = 0 And gintMapUsed(gintX + 1, gintY) = 0 Then 'attack "attack"
            ' These are the tile codes a character may step onto. The loot codes 2, 6, 10 and 14
            ' written on a kill are all in this list, so a dropped-loot tile stays walkable. Any
            ' other code, or an occupied cell, leaves the click with no step and no move spent.
            If gintLevel(gintX + 1, gintY) = 1 Or gintLevel(gintX + 1, gintY) = 5 Or gintLevel(gintX + 1, gintY) = 9 Or gintLevel(gintX + 1, gintY) = 13 _
            Or gintLevel(gintX + 1, gintY) = 2 Or gintLevel(gintX + 1, gintY) = 3 Or gintLevel(gintX + 1, gintY) = 6 Or gintLevel(gintX + 1, gintY) = 7 _
            Or gintLevel(gintX + 1, gintY) = 10 Or gintLevel(gintX + 1, gintY) = 14 Or gintLevel(gintX + 1, gintY) = 16 Then 'move character
                ' The position changes before the refresh calls so that LoadMap, NewFloor, the
                ' unit updates and FindItem all run with the new gintX.
                gintX = gintX + 1
                LoadMap()
                lblX.Text = gintX & "X"
                lblY.Text = gintY & "Y"
                ' The move is spent only after a step has succeeded. The moves label turns red
                ' when the count reaches exactly zero.
                gintMoves = gintMoves - 1
                If gintMoves = 0 Then lblMoves.ForeColor = System.Drawing.Color.Red
                'reveal floor and regen
                NewFloor()
                UpdateStats()
                UpdateUnitsMap() 'find all units and hold in map array
                LoadUnitsOnMap() 'place characters on map array
                FindItem()
            Else
            End If 'move character
        End If 'attack "attack"
		
		
		
		
		' It is an Integer used as a flag. It is reset before each of the attack and skill stages
		' so that only the first match in the nested loops acts.
		Dim boolFlag As Integer
		Dim intMonsterDex As Integer
		Dim intPlayerDex As Integer
		Dim intAttackDmg As Integer
		Dim intDmg As Integer
		Dim x2 As Integer
		Dim chance As Integer
		Dim y As Integer
		Dim y2 As Integer
		Dim x4 As Integer
		Dim x3 As Integer
		'if character in range of a friendly attack prompt with hostile to enemy
		boolFlag = 0
		' The outer loop is over monster slots and the inner loop over distance, so the lowest
		' slot number within range is hit, not the nearest one. Example with gintRange 2: slot 3
		' two tiles away is hit before slot 7 that is adjacent. Cleared slots have X 0, which
		' cannot equal gintX + x2 while gintX is not negative. If nothing is in range, no move is
		' spent and the button stays armed.
		If gintMoves > 0 And btnAttack.Text = "Attack - Ready" Then 'attack
			For x1 = 1 To 50
				For x2 = 1 To gintRange
					If boolFlag = 0 Then
						If gintMonsterX(x1) = gintX + x2 And gintMonsterY(x1) = gintY Then
							boolFlag = 1
                            ' The move is spent as soon as a target is found, whether the attack
                            ' then hits, is blocked or misses.
                            gintMoves = gintMoves - 1
                            If gintMoves = 0 Then lblMoves.ForeColor = System.Drawing.Color.Red
                            ' Striking a friendly (hostility 1) turns every friendly slot to
                            ' hostility 3 and clears its want string. The want is cleared first
                            ' because both lines test the hostility value before it changes.
                            If gintMonsterHostile(x1) = 1 Then
                                MessageBox.Show(gstrMonsterName(x1) & ": Traitor!", "You've attacked a Friendly!")

                                For ctr = 1 To 50
                                    If gintMonsterHostile(ctr) = 1 Then gstrMonsterWant(ctr) = ""
                                    If gintMonsterHostile(ctr) = 1 Then gintMonsterHostile(ctr) = 3
                                Next ctr

                            End If
                            ' A hostility-2 monster becomes hostile 3 after any strike. Its want
                            ' string is cleared on the line before, while the test still sees 2.
                            If gintMonsterHostile(x1) = 2 Then gstrMonsterWant(x1) = ""
                            If gintMonsterHostile(x1) = 2 Then gintMonsterHostile(x1) = 3

                            'find damage
                            intAttackDmg = Int(Rnd() * (gintMaxDmg - gintMinDmg + 1) + gintMinDmg)
                            ' The previous line draws a uniform integer from min to max. With min
                            ' 2 and max 5, Rnd*4+2 lies in [2,6), so Int gives 2 to 5. While
                            ' status 6 is active, gintStatusNum(6) is a percentage cut. With a
                            ' roll of 8 and a cut of 25, 8*0.75 gives 6. Assigning the Double to
                            ' an Integer rounds to nearest with ties to even, so 6*0.75 = 4.5
                            ' becomes 4.
                            If gintStatus(6) > 0 Then intAttackDmg = intAttackDmg * ((100 - gintStatusNum(6)) / 100)
                            ' The monster's absorption is subtracted after the percentage cut, and
                            ' the result is floored at 0 so a hit never heals.
                            intAttackDmg = intAttackDmg - gintMonsterAbs(x1)
                            If intAttackDmg < 0 Then intAttackDmg = 0

                            'find blocked attack chance
                            chance = Int(Rnd() * 100)
                            ' The block roll is 0 to 99, so gintMonsterBlock is a percent chance.
                            ' A value of 15 blocks when the roll is 0 to 14, which is 15 in 100. A
                            ' blocked attack still spends the move, but the damage computed above
                            ' is discarded.
                            If chance < gintMonsterBlock(x1) Then
                                Messages()
                                lblM1.BackColor = System.Drawing.Color.Silver
                                lblM1.Text = gstrMonsterName(x1) & " blocked your attack."
                            Else

                                'find miss chance
                                intPlayerDex = Int(Rnd() * (gintDex + gintCLevel))
                                intMonsterDex = Int(Rnd() * (gintMonsterDex(x1) + gintMonsterDef(x1)))
                                If intMonsterDex > intPlayerDex Then
                                    Messages()
                                    lblM1.BackColor = System.Drawing.Color.Silver
                                    lblM1.Text = gstrMonsterName(x1) & " avoided your attack."
                                Else

                                    'attack monster life
                                    gintMonsterLife(x1) = gintMonsterLife(x1) - intAttackDmg
                                    ' Messages is called before lblM1 is written on every result
                                    ' path, so each combat line is preceded by the same call.
                                    Messages()
                                    lblM1.BackColor = System.Drawing.Color.PaleGoldenrod
                                    lblM1.Text = "You inflicted " & intAttackDmg & " damage on " & gstrMonsterName(x1) & "."
                                    'cursed blade effect
                                    If gstrRace = "Vampire" Then
                                        ' For a Vampire player, a hit heals a quarter of the dealt
                                        ' damage, rounded down and capped at gintMaxLife, unless
                                        ' the target's name is in this list. Example: 10 damage
                                        ' gives Int(2.5) = 2 life.
                                        If gstrMonsterName(x1) <> "Bone Warrior" And gstrMonsterName(x1) <> "Death Reaper" And gstrMonsterName(x1) <> "Ghast" And gstrMonsterName(x1) <> "Ghoul" And gstrMonsterName(x1) <> "Iron Golem" And gstrMonsterName(x1) <> "Mutant Corpse" And gstrMonsterName(x1) <> "Rock Golem" And gstrMonsterName(x1) <> "Shade" And gstrMonsterName(x1) <> "Shadow Dancer" And gstrMonsterName(x1) <> "Skeleton" And gstrMonsterName(x1) <> "Skeletal Archer" And gstrMonsterName(x1) <> "Soul Sucker" And gstrMonsterName(x1) <> "Tormented Soul" And gstrMonsterName(x1) <> "Vampire" And gstrMonsterName(x1) <> "Vampire Mage" And gstrMonsterName(x1) <> "Vampiress" And gstrMonsterName(x1) <> "Wraith" And gstrMonsterName(x1) <> "Zombie" Then
                                            gintLife = gintLife + Int(intAttackDmg / 4)
                                            If gintLife > gintMaxLife Then gintLife = gintMaxLife
                                        End If
                                    End If 'cursed blade effect

                                    'monster has been killed
                                    If gintMonsterLife(x1) < 1 Then
                                        
                                        'game won?
                                        If gstrMonsterName(x1) = "Dread Lord" Then
                                            ' ShowDialog blocks until the win form is closed, and
                                            ' the following End statement then stops the whole
                                            ' program. Nothing after it in this handler runs for
                                            ' that kill.
                                            frmWin.ShowDialog()
                                            End
                                        End If
                                        
                                        'how to obtain life in succubus
                                        If gstrRace = "Succubus" Then
                                            ' A Succubus killing one of these named types is
                                            ' restored to full life and mana. This happens before
                                            ' experience is added and before the slot is converted
                                            ' or cleared.
                                            If gstrMonsterName(x1) = "Adventurer" Or gstrMonsterName(x1) = "Assassin" Or gstrMonsterName(x1) = "Black Mage" _
                                            Or gstrMonsterName(x1) = "Black Wizard" Or gstrMonsterName(x1) = "Cloaked Figure" Or gstrMonsterName(x1) = "Corrupt Cleric" _
                                            Or gstrMonsterName(x1) = "Death Mage" Or gstrMonsterName(x1) = "Jailer" Or gstrMonsterName(x1) = "Knight" _
                                            Or gstrMonsterName(x1) = "Lost Adventurer" Or gstrMonsterName(x1) = "Magician" Or gstrMonsterName(x1) = "Red Mage" _
                                            Or gstrMonsterName(x1) = "Thief" Or gstrMonsterName(x1) = "Thug" Then
                                                gintLife = gintMaxLife
                                                gintMana = gintMaxMana
                                                MessageBox.Show("You have slain a human male. You feel a flood of energy rush your body restoring you to perfect health.", "Succubus")
                                            End If
                                        End If

                                        ' Experience is added on the kill. Level-up is checked
                                        ' only after the conversion step further down.
                                        gintExp = gintExp + gintMonsterExp(x1)
                                        Messages()
                                        lblM1.BackColor = System.Drawing.Color.LightPink
                                        lblM1.Text = gstrMonsterName(x1) & " has been slain."
                                        ' The kill disarms melee and re-enables skill controls, so
                                        ' the next click starts from the plain "Attack" state.
                                        btnAttack.Text = "Attack"
                                        btnSkill.Enabled = True
                                        mnuGameSkill.Enabled = True
                                        ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")
                                        ActionButton(0)
                                        ' There is a 10% loot drop (a roll of 0 to 9 out of 0 to
                                        ' 99). The tile under the dead monster gets a code by
                                        ' floor band: floors 5 and below give 2, 6 to 10 give 6,
                                        ' 11 to 15 give 10, and 16 and up give 14. Floor 5 hits
                                        ' only the first line, and floor 16 only the last.
                                        chance = Int(Rnd() * 100)
                                        If chance < 10 Then
                                            If gintFloor < 6 Then gintLevel(gintMonsterX(x1), gintMonsterY(x1)) = 2
                                            If gintFloor > 5 And gintFloor < 11 Then gintLevel(gintMonsterX(x1), gintMonsterY(x1)) = 6
                                            If gintFloor > 10 And gintFloor < 16 Then gintLevel(gintMonsterX(x1), gintMonsterY(x1)) = 10
                                            If gintFloor > 15 Then gintLevel(gintMonsterX(x1), gintMonsterY(x1)) = 14
                                        End If

                                        ' Vampire and Werewolf players convert the listed
                                        ' human-type victims into servants in the same slot and
                                        ' position. Every other victim, and every victim of any
                                        ' other race, has its slot cleared below.
                                        If gstrRace = "Vampire" Then 'turn into vampire
                                            If gstrMonsterName(x1) = "Jailer" Or gstrMonsterName(x1) = "Magician" Or gstrMonsterName(x1) = "Dark Cleric" Or _
                                            gstrMonsterName(x1) = "Death Mage" Or gstrMonsterName(x1) = "Black Mage" Or gstrMonsterName(x1) = "Red Mage" Or _
                                            gstrMonsterName(x1) = "Corrupt Cleric" Or gstrMonsterName(x1) = "Black Wizard" Or gstrMonsterName(x1) = "Thief" Or _
                                            gstrMonsterName(x1) = "Thug" Or gstrMonsterName(x1) = "Hermit" Or gstrMonsterName(x1) = "Assassin" Or gstrMonsterName(x1) = "Corrupted One" Or _
                                            gstrMonsterName(x1) = "Cloaked Figure" Or gstrMonsterName(x1) = "Adventurer" Or gstrMonsterName(x1) = "Knight" Or gstrMonsterName(x1) = "Lost Adventurer" Then
                                                ' The servant takes the player's current life, not a
                                                ' template value, becomes friendly (hostility 1),
                                                ' and has its skill and want reset. Example: a
                                                ' player at 37 life makes a 37-life Vampire dealing
                                                ' 4 to 12.
                                                gstrMonsterName(x1) = "Vampire"
                                                gintMonsterLife(x1) = gintLife
                                                gintMonsterHostile(x1) = 1
                                                gintMonsterMinDmg(x1) = 4
                                                gintMonsterMaxDmg(x1) = 12
                                                gstrMonsterSkill(x1) = "-"
                                                gstrMonsterWant(x1) = ""
                                                MessageBox.Show("You have turned this being into a vampire. He has agreed to serve you.", "Turning...")
                                            ElseIf gstrMonsterName(x1) = "Sorceress" Or gstrMonsterName(x1) = "Rogue" Then
                                                gstrMonsterName(x1) = "Vampiress"
                                                gintMonsterLife(x1) = gintLife
                                                gintMonsterHostile(x1) = 1
                                                gintMonsterMinDmg(x1) = 4
                                                gintMonsterMaxDmg(x1) = 12
                                                gstrMonsterSkill(x1) = "-"
                                                gstrMonsterWant(x1) = ""
                                                MessageBox.Show("You have turned this being into a vampire. She has agreed to serve you.", "Turning...")
                                            Else
                                                ' A slot is freed by blanking the name and moving it
                                                ' to (0,0). Other per-slot values are left as they
                                                ' were, so code that reuses a slot must overwrite
                                                ' them.
                                                gstrMonsterName(x1) = ""
                                                gintMonsterX(x1) = 0
                                                gintMonsterY(x1) = 0
                                            End If 'turn into vampire
                                        ElseIf gstrRace = "Werewolf" Then                                             'turn into werewolf
                                            If gstrMonsterName(x1) = "Jailer" Or gstrMonsterName(x1) = "Magician" Or gstrMonsterName(x1) = "Dark Cleric" Or _
                                            gstrMonsterName(x1) = "Death Mage" Or gstrMonsterName(x1) = "Black Mage" Or gstrMonsterName(x1) = "Red Mage" Or _
                                            gstrMonsterName(x1) = "Corrupt Cleric" Or gstrMonsterName(x1) = "Black Wizard" Or gstrMonsterName(x1) = "Thief" Or _
                                            gstrMonsterName(x1) = "Thug" Or gstrMonsterName(x1) = "Hermit" Or gstrMonsterName(x1) = "Assassin" Or gstrMonsterName(x1) = "Corrupted One" Or _
                                            gstrMonsterName(x1) = "Cloaked Figure" Or gstrMonsterName(x1) = "Adventurer" Or gstrMonsterName(x1) = "Knight" Or gstrMonsterName(x1) = "Lost Adventurer" Then
                                                gstrMonsterName(x1) = "Werewolf"
                                                gintMonsterLife(x1) = gintLife
                                                gintMonsterHostile(x1) = 1
                                                gintMonsterMinDmg(x1) = 6
                                                gintMonsterMaxDmg(x1) = 12
                                                gstrMonsterSkill(x1) = "-"
                                                gstrMonsterWant(x1) = ""
                                                MessageBox.Show("You have turned this being into a werewolf. He awaits your direction.", "Turning...")
                                            ElseIf gstrMonsterName(x1) = "Sorceress" Or gstrMonsterName(x1) = "Rogue" Then
                                                gstrMonsterName(x1) = "Werewolf"
                                                gintMonsterLife(x1) = gintLife
                                                gintMonsterHostile(x1) = 1
                                                gintMonsterMinDmg(x1) = 6
                                                gintMonsterMaxDmg(x1) = 12
                                                gstrMonsterSkill(x1) = "-"
                                                gstrMonsterWant(x1) = ""
                                                MessageBox.Show("You have turned this being into a werewolf. She awaits your direction.", "Turning...")
                                            Else
                                                gstrMonsterName(x1) = ""
                                                gintMonsterX(x1) = 0
                                                gintMonsterY(x1) = 0
                                            End If
                                        Else
                                            gstrMonsterName(x1) = ""
                                            gintMonsterX(x1) = 0
                                            gintMonsterY(x1) = 0
                                        End If

                                        ' And binds tighter than Or, so this reads (exp over
                                        ' threshold And Human) Or (exp over threshold And
                                        ' Vampire). Other races never call GainLevel from here. An
                                        ' exp equal to gintNextLevel is not enough.
                                        If gintExp > gintNextLevel And gstrRace = "Human" Or gintExp > gintNextLevel And gstrRace = "Vampire" Then GainLevel()
                                        UpdateEquipStats()
                                        UpdateStats()
                                        LoadMap()
                                        UpdateUnitsMap()
                                        LoadUnitsOnMap()
                                    End If 'monster has been killed
                                End If 'monster dex
                            End If 'block chance
                            ' Running out of moves disarms melee even when the target survived, so
                            ' a new turn does not start with the weapon still readied.
                            If gintMoves < 1 Then
                                btnAttack.Text = "Attack"
                                btnSkill.Enabled = True
                                mnuGameSkill.Enabled = True
                                ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")
                                ActionButton(0)
                            End If
                            UpdateStats()
						End If 'mon in range
					End If 'boolflag ends
				Next x2
			Next x1
		End If 'attack
		
		'############ use skill code ###############################################
		boolFlag = 0
		' Skill mode is recognised by the attack button being disabled. The cost is base mana plus
		' per-level mana times skill level. Example: base 5, per level 2, level 3 costs 11.
		' Without enough mana, with a range of 0, or with status 5 active, the whole stage is
		' skipped and nothing is spent.
		If btnAttack.Enabled = False And gintMana >= gintDataSkillMana(intCycleSkill) + gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill) And gintDataSkillRange(intCycleSkill) > 0 And gintStatus(5) = 0 Then 'skill
			For x1 = 1 To 50
				For x3 = 1 To gintDataSkillRange(intCycleSkill) 'range
					If boolFlag = 0 Then
						' And binds tighter than Or. A Teleport skill therefore matches on the
						' very first pass (x1 = 1, x3 = 1) whatever is on the map. The rest of
						' this block then uses slot 1 except where a branch tests for "Teleport".
						If gintMonsterX(x1) = gintX + x3 And gintMonsterY(x1) = gintY Or gstrDataSkillName(intCycleSkill) = "Teleport" And boolFlag = 0 Then
							boolFlag = 1
                            ' Unlike movement, a skill use does not check gintMoves here, so the
                            ' counter is decremented even when it is already 0.
                            gintMoves = gintMoves - 1
                            If gintMoves = 0 Then lblMoves.ForeColor = System.Drawing.Color.Red

                            ' Mana is charged once, after a target has been found, using the same
                            ' formula as the affordability test.
                            gintMana = gintMana - (gintDataSkillMana(intCycleSkill) + gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill))
                            'if monster friendly turn to attacker
                            If gintMonsterHostile(x1) = 1 And gstrDataSkillMagic(intCycleSkill) <> "Heal" And gstrDataSkillName(intCycleSkill) <> "Teleport" Then
                                ' Same betrayal rule as melee, but Heal and Teleport are exempt,
                                ' so healing a friendly keeps everyone loyal.
                                MessageBox.Show(gstrMonsterName(x1) & ": Traitor!", "You've attacked a Friendly!")
                                For ctr = 1 To 50
                                    If gintMonsterHostile(ctr) = 1 Then gstrMonsterWant(ctr) = ""
                                    If gintMonsterHostile(ctr) = 1 Then gintMonsterHostile(ctr) = 3
                                Next ctr
                            End If
                            ' A hostility-2 target loses its want string for any skill, including
                            ' Heal. It only turns hostile (3) for skills other than Heal and
                            ' Teleport.
                            If gintMonsterHostile(x1) = 2 Then gstrMonsterWant(x1) = ""
                            If gintMonsterHostile(x1) = 2 And gstrDataSkillMagic(intCycleSkill) <> "Heal" And gstrDataSkillName(intCycleSkill) <> "Teleport" Then gintMonsterHostile(x1) = 3

                            'attack monster skill damage
                            intDmg = 0
                            ' If the damage expression throws, the exception is swallowed and
                            ' intDmg stays 0, so the damage and splash block below is skipped.
                            Try
                                intDmg = gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)
                            Catch
                            End Try
                            'skill resistance factor
                            If intDmg > 0 Then
                                ' Elemental resistances are percentages taken off the skill
                                ' damage. Example: 20 Fire damage against resistance 30 gives
                                ' Int(20*0.70) = 14. A resistance over 100 would make the result
                                ' negative, and that is floored to 0 below.
                                If gstrDataSkillDmgType(intCycleSkill) = "Fire" Then intDmg = Int(intDmg * ((100 - gintMonsterFire(x1)) / 100))
                                If gstrDataSkillDmgType(intCycleSkill) = "Ice" Then intDmg = Int(intDmg * ((100 - gintMonsterIce(x1)) / 100))
                                If gstrDataSkillDmgType(intCycleSkill) = "Lit" Then intDmg = Int(intDmg * ((100 - gintMonsterLit(x1)) / 100))
                                If gstrDataSkillDmgType(intCycleSkill) = "Pois" Then intDmg = Int(intDmg * ((100 - gintMonsterPois(x1)) / 100))
                                ' "All" uses the mean of the Fire, Ice and Lit resistances; Pois
                                ' is not included. Example: 30, 0 and 60 average 30, so 20 damage
                                ' becomes 14.
                                If gstrDataSkillDmgType(intCycleSkill) = "All" Then intDmg = Int(intDmg * ((100 - ((gintMonsterFire(x1) + gintMonsterIce(x1) + gintMonsterLit(x1)) / 3)) / 100))
                                ' "Dmg" skills are reduced by flat absorption instead of a
                                ' percentage, the same way melee hits are.
                                If gstrDataSkillDmgType(intCycleSkill) = "Dmg" Then intDmg = intDmg - gintMonsterAbs(x1)
                                If intDmg < 0 Then intDmg = 0
                                gintMonsterLife(x1) = gintMonsterLife(x1) - intDmg
                                Messages()
                                lblM1.BackColor = System.Drawing.Color.PaleGoldenrod
                                lblM1.Text = "Your " & gstrDataSkillName(intCycleSkill) & " inflicted " & intDmg & " damage on " & gstrMonsterName(x1) & "."

                                'splash damage
                                If gintDataSkillRadius(intCycleSkill) = 1 Then
                                    ' With radius 1, every other monster slot in the 3x3 block
                                    ' around the target takes damage recomputed from the base
                                    ' skill value and its own resistances. Splash only lowers
                                    ' life. Hostility changes and death handling below apply to
                                    ' the main target x1 only.
                                    For x4 = (gintMonsterX(x1) - 1) To (gintMonsterX(x1) + 1)
                                        For y = (gintMonsterY(x1) - 1) To (gintMonsterY(x1) + 1)
                                            For y2 = 1 To 50
                                                ' The inequality excludes the target's own cell, so
                                                ' the main target is not hit twice.
                                                If gintMonsterX(y2) = x4 And gintMonsterY(y2) = y And (x4 <> gintMonsterX(x1) Or y <> gintMonsterY(x1)) Then
                                                    intDmg = gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)
                                                    If gstrDataSkillDmgType(intCycleSkill) = "Fire" Then intDmg = Int(intDmg * ((100 - gintMonsterFire(y2)) / 100))
                                                    If gstrDataSkillDmgType(intCycleSkill) = "Ice" Then intDmg = Int(intDmg * ((100 - gintMonsterIce(y2)) / 100))
                                                    If gstrDataSkillDmgType(intCycleSkill) = "Lit" Then intDmg = Int(intDmg * ((100 - gintMonsterLit(y2)) / 100))
                                                    If gstrDataSkillDmgType(intCycleSkill) = "Pois" Then intDmg = Int(intDmg * ((100 - gintMonsterPois(y2)) / 100))
                                                    If gstrDataSkillDmgType(intCycleSkill) = "Dmg" Then intDmg = intDmg - gintMonsterAbs(y2)
                                                    If intDmg < 0 Then intDmg = 0
                                                    gintMonsterLife(y2) = gintMonsterLife(y2) - intDmg
                                                    Messages()
                                                    lblM1.BackColor = System.Drawing.Color.PaleGoldenrod
                                                    lblM1.Text = "Your " & gstrDataSkillName(intCycleSkill) & " inflicted " & intDmg & " splash damage on " & gstrMonsterName(y2) & "."
                                                End If
                                            Next y2
                                        Next y
                                    Next x4
                                End If
                            End If 'monster damage if damage is greater than zero


                            'stun,mute,charm monster
                            If gstrDataSkillMagic(intCycleSkill) = "Stun" Or gstrDataSkillMagic(intCycleSkill) = "Mute" Or gstrDataSkillMagic(intCycleSkill) = "Charm" Then
                                ' The effect duration is 1 + Int(base + per-level × skill level).
                                ' Example: base 2, per level 1, level 3 gives 6. Stun, Mute and
                                ' Charm use monster status columns 1, 5 and 7, and their companion
                                ' number columns are reset to 0.
                                If gstrDataSkillMagic(intCycleSkill) = "Stun" Then gintMonsterStatus(x1, 1) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                If gstrDataSkillMagic(intCycleSkill) = "Mute" Then gintMonsterStatus(x1, 5) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                If gstrDataSkillMagic(intCycleSkill) = "Charm" Then gintMonsterStatus(x1, 7) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                If gstrDataSkillMagic(intCycleSkill) = "Stun" Then gintMonsterStatusNum(x1, 1) = 0
                                If gstrDataSkillMagic(intCycleSkill) = "Mute" Then gintMonsterStatusNum(x1, 5) = 0
                                If gstrDataSkillMagic(intCycleSkill) = "Charm" Then gintMonsterStatusNum(x1, 7) = 0
                                Messages()
                                lblM1.BackColor = System.Drawing.Color.PaleGoldenrod
                                If gstrDataSkillMagic(intCycleSkill) = "Stun" Then lblM1.Text = gstrMonsterName(x1) & " has been stunned."
                                If gstrDataSkillMagic(intCycleSkill) = "Mute" Then lblM1.Text = gstrMonsterName(x1) & " has become mute."
                                If gstrDataSkillMagic(intCycleSkill) = "Charm" Then lblM1.Text = gstrMonsterName(x1) & " has been charmed."
                            End If

                            'slow,haste monster
                            If gstrDataSkillMagic(intCycleSkill) = "Slow" Or gstrDataSkillMagic(intCycleSkill) = "Haste" Then
                                ' Slow and Haste use status columns 4 and 8 with the same duration
                                ' formula, but set their companion number columns to 1.
                                If gstrDataSkillMagic(intCycleSkill) = "Slow" Then gintMonsterStatus(x1, 4) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                If gstrDataSkillMagic(intCycleSkill) = "Haste" Then gintMonsterStatus(x1, 8) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                If gstrDataSkillMagic(intCycleSkill) = "Slow" Then gintMonsterStatusNum(x1, 4) = 1
                                If gstrDataSkillMagic(intCycleSkill) = "Haste" Then gintMonsterStatusNum(x1, 8) = 1
                                Messages()
                                lblM1.BackColor = System.Drawing.Color.PaleGoldenrod
                                If gstrDataSkillMagic(intCycleSkill) = "Slow" Then lblM1.Text = gstrMonsterName(x1) & " has been slowed."
                                If gstrDataSkillMagic(intCycleSkill) = "Haste" Then lblM1.Text = gstrMonsterName(x1) & " has become hastened."
                            End If 'slow,haste monster

                            'cripple monster
                            If gstrDataSkillMagic(intCycleSkill) = "Cripple" Then
                                ' Cripple uses status column 6 with the shared duration formula
                                ' and sets its companion number to 3.
                                gintMonsterStatus(x1, 6) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                gintMonsterStatusNum(x1, 6) = 3
                                Messages()
                                lblM1.BackColor = System.Drawing.Color.PaleGoldenrod
                                lblM1.Text = gstrMonsterName(x1) & " has been crippled."
                            End If

                            'drain monster and give to self
                            If gstrDataSkillMagic(intCycleSkill) = "Drain" Then
                                ' The monster's mana is floored at 0, but the player gains the
                                ' full amount, capped at gintMaxMana. Example: a monster with 3
                                ' mana drained for 10 drops to 0 while the player gains 10, and
                                ' the message reports 10.
                                gintMonsterMana(x1) = gintMonsterMana(x1) - (gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                If gintMonsterMana(x1) < 0 Then gintMonsterMana(x1) = 0
                                gintMana = gintMana + (gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                If gintMana > gintMaxMana Then gintMana = gintMaxMana
                                Messages()
                                lblM1.BackColor = System.Drawing.Color.PaleGoldenrod
                                lblM1.Text = "You have drained " & (gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " mana from " & gstrMonsterName(x1) & "."
                            End If

                            'heal monster
                            If gstrDataSkillMagic(intCycleSkill) = "Heal" Then
                                ' Heal adds the full skill amount first and clamps afterwards, so
                                ' the reported amount can exceed the life actually restored.
                                gintMonsterLife(x1) = gintMonsterLife(x1) + (gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                ' This looks up the monster's template by name among entries 1 to
                                ' 69, and the last match wins. If none matches, intDataMonster stays 0
                                ' and entry 0 sets the cap.
                                For x2 = 1 To 69
                                    If gstrMonsterName(x1) = gstrDataMonsterName(x2) Then intDataMonster = x2
                                Next x2
                                ' The cap is the template life scaled by gintDifficulty. Example:
                                ' template 40 at difficulty 2 caps life at 80.
                                If gintMonsterLife(x1) > gintDataMonsterLife(intDataMonster) * gintDifficulty Then gintMonsterLife(x1) = gintDataMonsterLife(intDataMonster) * gintDifficulty
                                Messages()
                                lblM1.BackColor = System.Drawing.Color.LightGreen
                                lblM1.Text = "You have restored " & (gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " life to " & gstrMonsterName(x1) & "."
                            End If

                            ' Teleport is handled here rather than through the monster target.
                            ' Slot 1 was only a placeholder match, and its damage and kill
                            ' handling are guarded against Teleport.
                            If gstrDataSkillName(intCycleSkill) = "Teleport" Then
                                y2 = 0
                                ' Distances are tried from 5 tiles down to 2, so the farthest
                                ' valid landing wins. Example: from X 10 with a code-4 tile at 15
                                ' and open floor at 14, the player lands on 14. The per-step Try
                                ' lets an off-map index at 5 fall through to shorter distances.
                                For x2 = 5 To 2 Step -1
                                    Try
                                        ' Codes 0, 4, 8, 11, 12, 15 and 17 block a landing, and so
                                        ' does any occupied cell. y2 is set after the first
                                        ' landing so the remaining distances are ignored.
                                        If y2 = 0 And gintLevel(gintX + x2, gintY) <> 0 And gintLevel(gintX + x2, gintY) <> 4 And gintLevel(gintX + x2, gintY) <> 8 And gintLevel(gintX + x2, gintY) <> 11 And gintLevel(gintX + x2, gintY) <> 12 And gintLevel(gintX + x2, gintY) <> 15 And gintLevel(gintX + x2, gintY) <> 17 And gintMapUsed(gintX + x2, gintY) = 0 Then
                                            y2 = 1
                                            gintX = gintX + x2
                                            LoadMap()
                                            UpdateEquipStats()
                                            UpdateStats()
                                            UpdateUnitsMap()
                                            LoadUnitsOnMap()
                                        End If
                                    Catch
                                    End Try
                                Next x2
                                ' A failed teleport still costs its mana and the move spent above.
                                If y2 = 0 Then MessageBox.Show("Teleport Failed!", "Uh oh...")
                            End If

                            'monster has been killed
                            If gintMonsterLife(x1) < 1 And gstrDataSkillName(intCycleSkill) <> "Teleport" Then

                                'game won?
                                If gstrMonsterName(x1) = "Dread Lord" Then
                                    ' As in melee, killing the "Dread Lord" shows the win form and
                                    ' ends the program.
                                    frmWin.ShowDialog()
                                    End
                                End If

                                ' Skill kills grant experience but do not run the Succubus restore
                                ' or the Vampire and Werewolf conversions that melee kills do.
                                gintExp = gintExp + gintMonsterExp(x1)
                                Messages()
                                lblM1.BackColor = System.Drawing.Color.LightPink
                                lblM1.Text = gstrMonsterName(x1) & " has been slain."
                                ' The kill leaves skill mode: the skill button text is restored
                                ' and the attack controls are enabled again.
                                btnSkill.Text = "Skill"
                                btnAttack.Enabled = True
                                mnuGameAttack.Enabled = True
                                ActionButton(0)
                                'loot within level
                                chance = Int(Rnd() * 100)
                                ' This is the same 10% loot roll and floor-band tile codes as a
                                ' melee kill.
                                If chance < 10 Then
                                    If gintFloor < 6 Then gintLevel(gintMonsterX(x1), gintMonsterY(x1)) = 2
                                    If gintFloor > 5 And gintFloor < 11 Then gintLevel(gintMonsterX(x1), gintMonsterY(x1)) = 6
                                    If gintFloor > 10 And gintFloor < 16 Then gintLevel(gintMonsterX(x1), gintMonsterY(x1)) = 10
                                    If gintFloor > 15 Then gintLevel(gintMonsterX(x1), gintMonsterY(x1)) = 14
                                End If
                                ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")

                                ' Raising skills reuse the dead slot as a friendly whose stats
                                ' scale with skill level. Example: Doom at level 2 gives a Bone
                                ' Warrior with 60 life dealing 6 to 16. These checks must run
                                ' before intCycleSkill is reset, because they read the selected
                                ' skill's name and level.
                                If gstrDataSkillName(intCycleSkill) = "Doom" Then
                                    gstrMonsterName(x1) = "Bone Warrior"
                                    gintMonsterLife(x1) = 30 * gintSkill(intCycleSkill)
                                    gintMonsterHostile(x1) = 1
                                    gintMonsterMinDmg(x1) = 3 * gintSkill(intCycleSkill)
                                    gintMonsterMaxDmg(x1) = 8 * gintSkill(intCycleSkill)
                                    gstrMonsterSkill(x1) = "-"
                                    gstrMonsterWant(x1) = ""
                                    MessageBox.Show("You have killed this being and raised a Bone Warrior from it.", "Raising...")
                                ElseIf gstrDataSkillName(intCycleSkill) = "DeathCapture" Then
                                    gstrMonsterName(x1) = "Mutant Corpse"
                                    gintMonsterLife(x1) = 60 * gintSkill(intCycleSkill)
                                    gintMonsterHostile(x1) = 1
                                    gintMonsterMinDmg(x1) = 5 * gintSkill(intCycleSkill)
                                    gintMonsterMaxDmg(x1) = 12 * gintSkill(intCycleSkill)
                                    gstrMonsterSkill(x1) = "-"
                                    gstrMonsterWant(x1) = ""
                                    MessageBox.Show("You have killed this being and mutated it to serve you.", "Raising...")
                                ElseIf gstrDataSkillName(intCycleSkill) = "Skeleton" Then
                                    gstrMonsterName(x1) = "Skeleton"
                                    gintMonsterLife(x1) = 8 * gintSkill(intCycleSkill)
                                    gintMonsterHostile(x1) = 1
                                    gintMonsterMinDmg(x1) = 2 * gintSkill(intCycleSkill)
                                    gintMonsterMaxDmg(x1) = 6 * gintSkill(intCycleSkill)
                                    gstrMonsterSkill(x1) = "-"
                                    gstrMonsterWant(x1) = ""
                                    MessageBox.Show("You have killed this being and raised a Skeleton from it.", "Raising...")
                                Else
                                    ' Any other killing skill frees the slot the same way melee
                                    ' does, by blanking its name and moving it to (0,0).
                                    gstrMonsterName(x1) = ""
                                    gintMonsterX(x1) = 0
                                    gintMonsterY(x1) = 0
                                End If
                                ' Clearing the selection after a kill means the next click has to
                                ' choose a skill again.
                                intCycleSkill = 0

                                ' The level-up check is the same as in melee: only Human and
                                ' Vampire players level, and only when exp strictly exceeds the
                                ' threshold.
                                If gintExp > gintNextLevel And gstrRace = "Human" Or gintExp > gintNextLevel And gstrRace = "Vampire" Then GainLevel()
                                UpdateEquipStats()
                                UpdateStats()
                                LoadMap()
                                UpdateUnitsMap()
                                LoadUnitsOnMap()
                            End If 'killed

                            ' Running out of moves leaves skill mode and clears the selected
                            ' skill, even when the target survived.
                            If gintMoves < 1 Then
                                intCycleSkill = 0
                                btnSkill.Text = "Skill"
                                btnAttack.Enabled = True
                                mnuGameAttack.Enabled = True
                                ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")
                                ActionButton(0)
                            End If
                            ' Stats are refreshed after every skill use, hit or miss, so the mana
                            ' just spent is shown.
                            UpdateStats()
                        End If 'mon in range
                    End If 'boolflag ends
                Next x3
            Next x1
		End If 'skill
		' The minimap is refreshed on every click, even when nothing moved. Afterwards, if auto
		' end turn is checked and gintMoves is exactly 0, the end-turn handler runs with this
		' click's sender and arguments. That includes clicks made when no moves were left to begin
		' with.
		UpdateMiniMap()
		
		'end turn after ensimble attack
        If gintMoves = 0 And mnuAutoTurn.Checked = True Then btnEndTurn_Click(sender, e)
		
        
        End Sub
    End Class
