' Handles the left-direction button, which does one of three things to the west of the player,
' each in its own block and run in order: step one square, strike with a readied melee attack, or
' cast the selected skill (intCycleSkill). The button captions and the enabled state of btnAttack
' act as mode flags that pick which block runs. All blocks share the global 50-slot monster
' arrays, the gintLevel and gintMapUsed grids and the move counter gintMoves. Each action spends
' one move, then redraws through LoadMap, UpdateUnitsMap and LoadUnitsOnMap. When moves reach zero
' with auto-turn checked, the turn ends.
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click

		Dim a As Integer
		Dim b As Integer
		Dim c As Integer
		Dim d As Integer
		Dim AttackHit As Integer
		Dim PlayerAttack As Integer
		Dim BlockRoll As Integer
		Dim MonsterRoll As Integer
		Dim PlayerRoll As Integer
		Dim n As Integer
		Dim SplashX As Integer
		Dim SplashY As Integer
		Dim f As Integer
		Dim intDataMonster As Integer

		' Created on every click but shown only when the Dread Lord is slain by either attack
		' path.
		Dim frmWin As New frmWin

		'FIGHTING
		Try
			' With auto-attack on, a hostile (3) monster in the next square west switches the
			' caption to "Attack - Ready", so the attack block below fires in this same click
			' instead of a move. The empty Catch absorbs the index error when gintX - 1 falls
			' outside the map arrays.
			If gintMapUsed(gintX - 1, gintY) <> 0 And mnuAutoAttack.Checked = True And gintMoves > 0 And btnSkill.Text = "Skill" Then
				For a = 1 To 50
					If gintMonsterX(a) = gintX - 1 And gintMonsterY(a) = gintY And gintMonsterHostile(a) = 3 Then
						btnAttack.Text = "Attack - Ready"
						ActionButton(5)
					End If
				Next a
			End If
		Catch
		End Try

		' A step needs moves left, no attack or skill readied, gintStatus(2) at zero and an
		' unoccupied target square.
		If gintMoves > 0 And btnAttack.Text = "Attack" And btnSkill.Text = "Skill" And gintStatus(2) = 0 And gintMapUsed(gintX - 1, gintY) = 0 Then
			' Only these eleven tile codes allow a step; any other value in gintLevel blocks
			' movement.
			If gintLevel(gintX - 1, gintY) = 1 Or gintLevel(gintX - 1, gintY) = 5 Or gintLevel(gintX - 1, gintY) = 9 Or gintLevel(gintX - 1, gintY) = 13 Or gintLevel(gintX - 1, gintY) = 2 Or gintLevel(gintX - 1, gintY) = 3 Or gintLevel(gintX - 1, gintY) = 6 Or gintLevel(gintX - 1, gintY) = 7 Or gintLevel(gintX - 1, gintY) = 10 Or gintLevel(gintX - 1, gintY) = 14 Or gintLevel(gintX - 1, gintY) = 16 Then

				gintX = gintX - 1
				' The map is reloaded right after gintX changes, so the view and the coordinate
				' labels show the new square before floor, stats and units are updated.
				LoadMap()
				lblX.Text = gintX & "X"
				lblY.Text = gintY & "Y"
				gintMoves = gintMoves - 1
				' Red marks the point where no moves are left.
				If gintMoves = 0 Then
					lblMoves.ForeColor = Color.Red
				End If

				NewFloor()
				UpdateStats()
				UpdateUnitsMap()
				LoadUnitsOnMap()
				' Runs last, after the units are placed on the new square.
				FindItem()
			End If
		End If

		' AttackHit stops the scan after the first match, so one click strikes at most one
		' monster.
		AttackHit = 0
		If gintMoves > 0 And btnAttack.Text = "Attack - Ready" Then

			' Slots are the outer loop and distance the inner one, so the lowest matching slot is
			' hit, not the nearest. For example, with range 2, slot 3 two squares away is hit
			' before slot 7 one square away.
			For a = 1 To 50
				For b = 1 To gintRange
					If AttackHit = 0 Then
						If gintMonsterX(a) = gintX - b And gintMonsterY(a) = gintY Then

							AttackHit = 1

							' Each attack costs one move, whether it lands or not.
							gintMoves = gintMoves - 1
							If gintMoves = 0 Then
								lblMoves.ForeColor = Color.Red
							End If

							' Striking a friendly (1) turns every friendly hostile (3) and clears
							' their wants. A monster at 2 changes only itself.
							If gintMonsterHostile(a) = 1 Then
								MessageBox.Show(gstrMonsterName(a) & ": " & "Traitor!", "You've attacked a Friendly!", MessageBoxButtons.OK)
								For c = 1 To 50
									If gintMonsterHostile(c) = 1 Then gstrMonsterWant(c) = ""
									If gintMonsterHostile(c) = 1 Then gintMonsterHostile(c) = 3
								Next c
							End If
							If gintMonsterHostile(a) = 2 Then gstrMonsterWant(a) = ""
							If gintMonsterHostile(a) = 2 Then gintMonsterHostile(a) = 3

							' Rnd() is in [0, 1), so the roll runs from min to max. For
							' example, min 4 and max 10 gives 4 to 10.
							PlayerRoll = Int(Rnd() * (gintMaxDmg - gintMinDmg + 1) + gintMinDmg)
							' Status 6 cuts damage by gintStatusNum(6) percent, with the result
							' rounded back into the Integer. For example, a roll of 10 with 30
							' becomes 7.
							If gintStatus(6) > 0 Then PlayerRoll = PlayerRoll * ((100 - gintStatusNum(6)) / 100)
							' Absorption is taken after the percentage cut, and the result is held
							' at zero or above.
							PlayerRoll = PlayerRoll - gintMonsterAbs(a)
							If PlayerRoll < 0 Then PlayerRoll = 0
							' Blocking is checked before dodging, so a blocked attack never
							' reaches the hit roll.
							BlockRoll = Int(Rnd() * 100)

							' BlockRoll is 0 to 99, so a block value of 25 blocks 25% of
							' attacks.
							If BlockRoll < gintMonsterBlock(a) Then
								Messages()
								lblM1.BackColor = Color.Silver
								lblM1.Text = gstrMonsterName(a) & " blocked your attack."
							Else
								' The player rolls 0 to Dex + level - 1, and the monster rolls 0
								' to its Dex + Def - 1. Ties go to the player. For example, Dex 10
								' and level 5 give 0 to 14.
								PlayerAttack = Int(Rnd() * (gintDex + gintCLevel))
								MonsterRoll = Int(Rnd() * (gintMonsterDex(a) + gintMonsterDef(a)))
								If MonsterRoll > PlayerAttack Then
									Messages()
									lblM1.BackColor = Color.Silver
									lblM1.Text = gstrMonsterName(a) & " avoided your attack."
								Else

									gintMonsterLife(a) = gintMonsterLife(a) - PlayerRoll
									Messages()
									lblM1.BackColor = Color.PaleGoldenrod
									lblM1.Text = "You inflicted " & PlayerRoll & " damage on " & gstrMonsterName(a) & "."
									If gstrRace = "Vampire" Then
										' A vampire heals a quarter of the damage dealt, rounded
										' down, against any name not in this list. For example, 10
										' damage heals 2, capped at gintMaxLife.
										If gstrMonsterName(a) <> "Bone Warrior" And gstrMonsterName(a) <> "Death Reaper" And gstrMonsterName(a) <> "Ghast" And gstrMonsterName(a) <> "Ghoul" And gstrMonsterName(a) <> "Iron Golem" And gstrMonsterName(a) <> "Mutant Corpse" And gstrMonsterName(a) <> "Rock Golem" And gstrMonsterName(a) <> "Shade" And gstrMonsterName(a) <> "Shadow Dancer" And gstrMonsterName(a) <> "Skeleton" And gstrMonsterName(a) <> "Skeletal Archer" And gstrMonsterName(a) <> "Soul Sucker" And gstrMonsterName(a) <> "Tormented Soul" And gstrMonsterName(a) <> "Vampire" And gstrMonsterName(a) <> "Vampire Mage" And gstrMonsterName(a) <> "Vampiress" And gstrMonsterName(a) <> "Wraith" And gstrMonsterName(a) <> "Zombie" Then

											gintLife = gintLife + Int(PlayerRoll / 4)
											If gintLife > gintMaxLife Then gintLife = gintMaxLife

										End If
									End If

									If gintMonsterLife(a) < 1 Then

										If gstrMonsterName(a) = "Dread Lord" Then
											' End stops the whole application once the win dialog
											' is closed.
											frmWin.ShowDialog()
											End
										End If

										If gstrRace = "Succubus" Then
											' A Succubus is fully restored in life and mana for a
											' kill of any listed name.
											If gstrMonsterName(a) = "Adventurer" Or gstrMonsterName(a) = "Assassin" Or gstrMonsterName(a) = "Black Mage" Or gstrMonsterName(a) = "Black Wizard" Or gstrMonsterName(a) = "Cloaked Figure" Or gstrMonsterName(a) = "Corrupt Cleric" Or gstrMonsterName(a) = "Death Mage" Or gstrMonsterName(a) = "Jailer" Or gstrMonsterName(a) = "Knight" Or gstrMonsterName(a) = "Lost Adventurer" Or gstrMonsterName(a) = "Magician" Or gstrMonsterName(a) = "Red Mage" Or gstrMonsterName(a) = "Thief" Or gstrMonsterName(a) = "Thug" Then
												gintLife = gintMaxLife
												gintMana = gintMaxMana
												MessageBox.Show("You have slain a human male. You feel a flood of energy rush your body restoring you to perfect health.", "Succubus", MessageBoxButtons.OK)
											End If
										End If

										gintExp = gintExp + gintMonsterExp(a)
										Messages()
										lblM1.BackColor = Color.LightPink
										lblM1.Text = gstrMonsterName(a) & " has been slain."
										btnAttack.Text = "Attack"
										btnSkill.Enabled = True
										mnuGameSkill.Enabled = True
										ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")
										ActionButton(0)

										' There is a 10% chance (f from 0 to 9) that the dead
										' monster's tile is rewritten to a code chosen by floor:
										' floors 1 to 5 give 2, 6 to 10 give 6, 11 to 15 give 10,
										' and 16 and up give 14. This runs before the slot's
										' coordinates are zeroed below, because it reads them.
										f = Int(Rnd() * 100)

										If f < 10 Then
											If gintFloor < 6 Then gintLevel(gintMonsterX(a), gintMonsterY(a)) = 2
											If gintFloor > 5 And gintFloor < 11 Then gintLevel(gintMonsterX(a), gintMonsterY(a)) = 6
											If gintFloor > 10 And gintFloor < 16 Then gintLevel(gintMonsterX(a), gintMonsterY(a)) = 10
											If gintFloor > 15 Then gintLevel(gintMonsterX(a), gintMonsterY(a)) = 14
										End If

										'VAMPIRES
										If gstrRace = "Vampire" Then
											If gstrMonsterName(a) = "Jailer" Or gstrMonsterName(a) = "Magician" Or gstrMonsterName(a) = "Dark Cleric" Or gstrMonsterName(a) = "Death Mage" Or gstrMonsterName(a) = "Black Mage" Or gstrMonsterName(a) = "Red Mage" Or gstrMonsterName(a) = "Corrupt Cleric" Or gstrMonsterName(a) = "Black Wizard" Or gstrMonsterName(a) = "Thief" Or gstrMonsterName(a) = "Thug" Or gstrMonsterName(a) = "Hermit" Or gstrMonsterName(a) = "Assassin" Or gstrMonsterName(a) = "Corrupted One" Or gstrMonsterName(a) = "Cloaked Figure" Or gstrMonsterName(a) = "Adventurer" Or gstrMonsterName(a) = "Knight" Or gstrMonsterName(a) = "Lost Adventurer" Then
												gstrMonsterName(a) = "Vampire"
												gintMonsterLife(a) = gintLife
												gintMonsterHostile(a) = 1
												gintMonsterMinDmg(a) = 4
												gintMonsterMaxDmg(a) = 12
												gstrMonsterSkill(a) = "-"
												gstrMonsterWant(a) = ""
												MessageBox.Show("You have turned this being into a vampire. He has agreed to serve you.", "Turning...", MessageBoxButtons.OK)
											ElseIf gstrMonsterName(a) = "Sorceress" Or gstrMonsterName(a) = "Rogue" Then
												gstrMonsterName(a) = "Vampiress"
												gintMonsterLife(a) = gintLife
												gintMonsterHostile(a) = 1
												gintMonsterMinDmg(a) = 4
												gintMonsterMaxDmg(a) = 12
												gstrMonsterSkill(a) = "-"
												gstrMonsterWant(a) = ""
												MessageBox.Show("You have turned this being into a vampire. She has agreed to serve you.", "Turning...", MessageBoxButtons.OK)
											Else
												gstrMonsterName(a) = ""
												gintMonsterX(a) = 0
												gintMonsterY(a) = 0
											End If
										ElseIf gstrRace = "Werewolf" Then
											If gstrMonsterName(a) = "Jailer" Or gstrMonsterName(a) = "Magician" Or gstrMonsterName(a) = "Dark Cleric" Or gstrMonsterName(a) = "Death Mage" Or gstrMonsterName(a) = "Black Mage" Or gstrMonsterName(a) = "Red Mage" Or gstrMonsterName(a) = "Corrupt Cleric" Or gstrMonsterName(a) = "Black Wizard" Or gstrMonsterName(a) = "Thief" Or gstrMonsterName(a) = "Thug" Or gstrMonsterName(a) = "Hermit" Or gstrMonsterName(a) = "Assassin" Or gstrMonsterName(a) = "Corrupted One" Or gstrMonsterName(a) = "Cloaked Figure" Or gstrMonsterName(a) = "Adventurer" Or gstrMonsterName(a) = "Knight" Or gstrMonsterName(a) = "Lost Adventurer" Then
												gstrMonsterName(a) = "Werewolf"
												gintMonsterLife(a) = gintLife
												gintMonsterHostile(a) = 1
												gintMonsterMinDmg(a) = 6
												gintMonsterMaxDmg(a) = 12
												gstrMonsterSkill(a) = "-"
												gstrMonsterWant(a) = ""
												MessageBox.Show("You have turned this being into a werewolf. He awaits your direction.", "Turning...", MessageBoxButtons.OK)
											ElseIf gstrMonsterName(a) = "Sorceress" Or gstrMonsterName(a) = "Rogue" Then
												gstrMonsterName(a) = "Werewolf"
												gintMonsterLife(a) = gintLife
												gintMonsterHostile(a) = 1
												gintMonsterMinDmg(a) = 6
												gintMonsterMaxDmg(a) = 12
												gstrMonsterSkill(a) = "-"
												gstrMonsterWant(a) = ""
												MessageBox.Show("You have turned this being into a werewolf. She awaits your direction.", "Turning...", MessageBoxButtons.OK)
											Else
												gstrMonsterName(a) = ""
												gintMonsterX(a) = 0
												gintMonsterY(a) = 0
											End If
										Else
											gstrMonsterName(a) = ""
											gintMonsterX(a) = 0
											gintMonsterY(a) = 0
										End If
										' And binds tighter than Or, so only Humans and Vampires
										' level up here, and only once gintExp exceeds
										' gintNextLevel.
										If gintExp > gintNextLevel And gstrRace = "Human" Or gintExp > gintNextLevel And gstrRace = "Vampire" Then GainLevel()
										' Equipment stats are refreshed before UpdateStats, and
										' the map before the units, matching the order used after
										' a teleport.
										UpdateEquipStats()
										UpdateStats()
										LoadMap()
										UpdateUnitsMap()
										LoadUnitsOnMap()
									End If
								End If
							End If
							' Running out of moves cancels the readied attack and re-enables the
							' skill controls, whether or not a monster was found.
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
				Next b
			Next a

		End If

		AttackHit = 0
		' Skill mode is signalled by a disabled attack button, and the kill and out-of-moves paths
		' below enable it again.
		If btnAttack.Enabled = False Then

			' Mana cost is base + per-level × skill level. For example, 5 + 2 × 3 = 11. A skill
			' with no range is never cast from here.
			If gintMana >= gintDataSkillMana(intCycleSkill) + (gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill)) And gintDataSkillRange(intCycleSkill) > 0 Then

				' Casting is blocked while gintStatus(5) is nonzero.
				If gintStatus(5) = 0 Then

					For a = 1 To 50
						For b = 1 To gintDataSkillRange(intCycleSkill)
							If AttackHit = 0 Then
								' And binds tighter than Or, so Teleport matches on the first pass
								' (a = 1, b = 1) wherever the monsters stand. The code below
								' therefore treats slot 1 as the target and excludes Teleport from
								' the hostility and kill handling.
								If gintMonsterX(a) = gintX - b And gintMonsterY(a) = gintY Or gstrDataSkillName(intCycleSkill) = "Teleport" And AttackHit = 0 Then

									AttackHit = 1
									gintMoves = gintMoves - 1
									If gintMoves = 0 Then
										lblMoves.ForeColor = Color.Red
									End If

									' The same cost formula as the check above is deducted here,
									' so the check and the charge always agree.
									gintMana = gintMana - (gintDataSkillMana(intCycleSkill) + (gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill)))

									'MINOR MESSAGES
									If gintMonsterHostile(a) = 1 And gstrDataSkillMagic(intCycleSkill) <> "Heal" And gstrDataSkillName(intCycleSkill) <> "Teleport" Then
										MessageBox.Show(gstrMonsterName(a) & ": " & "Traitor!", "You've attacked a Friendly!", MessageBoxButtons.OK)
										For c = 1 To 50
											If gintMonsterHostile(c) = 1 Then gstrMonsterWant(c) = ""
											If gintMonsterHostile(c) = 1 Then gintMonsterHostile(c) = 3
										Next c
									End If
									If gintMonsterHostile(a) = 2 Then gstrMonsterWant(a) = ""
									If gintMonsterHostile(a) = 2 And gstrDataSkillMagic(intCycleSkill) <> "Heal" And gstrDataSkillName(intCycleSkill) <> "Teleport" Then gintMonsterHostile(a) = 3

									'DAMAGE
									d = 0
									' If the sum throws, d stays 0, and the skill deals no damage
									' but still applies its effect.
									Try
										d = gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill))
									Catch
									End Try
									If d > 0 Then

										' Elemental types scale by (100 - resistance)%. "All" uses
										' the mean of the fire, ice and lightning resistances: 40
										' damage against 30, 60 and 0 averages 30 and gives 28.
										' "Dmg" subtracts absorption instead.
										If gstrDataSkillDmgType(intCycleSkill) = "Fire" Then d = Int(d * ((100 - gintMonsterFire(a)) / 100))
										If gstrDataSkillDmgType(intCycleSkill) = "Ice" Then d = Int(d * ((100 - gintMonsterIce(a)) / 100))
										If gstrDataSkillDmgType(intCycleSkill) = "Lit" Then d = Int(d * ((100 - gintMonsterLit(a)) / 100))
										If gstrDataSkillDmgType(intCycleSkill) = "Pois" Then d = Int(d * ((100 - gintMonsterPois(a)) / 100))
										If gstrDataSkillDmgType(intCycleSkill) = "All" Then d = Int(d * ((100 - (gintMonsterFire(a) + gintMonsterIce(a) + gintMonsterLit(a)) / 3) / 100))
										If gstrDataSkillDmgType(intCycleSkill) = "Dmg" Then d = d - gintMonsterAbs(a)
										If d < 0 Then d = 0

										gintMonsterLife(a) = gintMonsterLife(a) - d
										Messages()
										lblM1.BackColor = Color.PaleGoldenrod
										lblM1.Text = "Your " & gstrDataSkillName(intCycleSkill) & " inflicted " & d & " damage on " & gstrMonsterName(a) & "."

										' A radius of 1 splashes the 3×3 block centred on the
										' target, not on the player.
										If gintDataSkillRadius(intCycleSkill) = 1 Then

											' Each of the nine squares is checked against all 50
											' slots, so every monster there is hit once.
											For SplashX = gintMonsterX(a) - 1 To gintMonsterX(a) + 1
												For SplashY = gintMonsterY(a) - 1 To gintMonsterY(a) + 1

													n = 1
													Do

														' All eight neighbours take splash; the target's own
														' square is left out.
														If gintMonsterX(n) = SplashX And gintMonsterY(n) = SplashY Then
															If SplashX <> gintMonsterX(a) Or SplashY <> gintMonsterY(a) Then

																	' d starts again from the skill's damage for each
																	' victim. For example, 40 Fire damage becomes 20 on
																	' a neighbour with 50 Fire resistance.
																	d = gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill))
																	If gstrDataSkillDmgType(intCycleSkill) = "Fire" Then d = Int(d * ((100 - gintMonsterFire(n)) / 100))
																	If gstrDataSkillDmgType(intCycleSkill) = "Ice" Then d = Int(d * ((100 - gintMonsterIce(n)) / 100))
																	If gstrDataSkillDmgType(intCycleSkill) = "Lit" Then d = Int(d * ((100 - gintMonsterLit(n)) / 100))
																	If gstrDataSkillDmgType(intCycleSkill) = "Pois" Then d = Int(d * ((100 - gintMonsterPois(n)) / 100))
																	If gstrDataSkillDmgType(intCycleSkill) = "Dmg" Then d = d - gintMonsterAbs(n)
																	If d < 0 Then d = 0

																	gintMonsterLife(n) = gintMonsterLife(n) - d
																	Messages()
																	lblM1.BackColor = Color.PaleGoldenrod
																	lblM1.Text = "Your " & gstrDataSkillName(intCycleSkill) & " inflicted " & d & " splash damage on " & gstrMonsterName(n) & "."

															End If
														End If

														n = n + 1
													Loop Until n > 50

												Next SplashY
											Next SplashX

										End If

									End If

									' Effect duration is 1 + base + per-level × skill level. For
									' example, 1 + 2 + 1 × 3 = 6. The second index selects the
									' effect: 1 is stun, 5 mute and 7 charm. Each has its counter
									' zeroed.
									If gstrDataSkillMagic(intCycleSkill) = "Stun" Or gstrDataSkillMagic(intCycleSkill) = "Mute" Or gstrDataSkillMagic(intCycleSkill) = "Charm" Then
										If gstrDataSkillMagic(intCycleSkill) = "Stun" Then gintMonsterStatus(a, 1) = Int(1 + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))))
										If gstrDataSkillMagic(intCycleSkill) = "Mute" Then gintMonsterStatus(a, 5) = Int(1 + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))))
										If gstrDataSkillMagic(intCycleSkill) = "Charm" Then gintMonsterStatus(a, 7) = Int(1 + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))))
										If gstrDataSkillMagic(intCycleSkill) = "Stun" Then gintMonsterStatusNum(a, 1) = 0
										If gstrDataSkillMagic(intCycleSkill) = "Mute" Then gintMonsterStatusNum(a, 5) = 0
										If gstrDataSkillMagic(intCycleSkill) = "Charm" Then gintMonsterStatusNum(a, 7) = 0
										Messages()
										lblM1.BackColor = Color.PaleGoldenrod
										If gstrDataSkillMagic(intCycleSkill) = "Stun" Then lblM1.Text = gstrMonsterName(a) & " has been stunned."
										If gstrDataSkillMagic(intCycleSkill) = "Mute" Then lblM1.Text = gstrMonsterName(a) & " has become mute."
										If gstrDataSkillMagic(intCycleSkill) = "Charm" Then lblM1.Text = gstrMonsterName(a) & " has been charmed."
									End If

									' Slow uses index 4 and haste uses index 8, and both set the
									' counter to 1.
									If gstrDataSkillMagic(intCycleSkill) = "Slow" Or gstrDataSkillMagic(intCycleSkill) = "Haste" Then
										If gstrDataSkillMagic(intCycleSkill) = "Slow" Then gintMonsterStatus(a, 4) = Int(1 + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))))
										If gstrDataSkillMagic(intCycleSkill) = "Haste" Then gintMonsterStatus(a, 8) = Int(1 + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))))
										If gstrDataSkillMagic(intCycleSkill) = "Slow" Then gintMonsterStatusNum(a, 4) = 1
										If gstrDataSkillMagic(intCycleSkill) = "Haste" Then gintMonsterStatusNum(a, 8) = 1
										Messages()
										lblM1.BackColor = Color.PaleGoldenrod
										If gstrDataSkillMagic(intCycleSkill) = "Slow" Then lblM1.Text = gstrMonsterName(a) & " has been slowed."
										If gstrDataSkillMagic(intCycleSkill) = "Haste" Then lblM1.Text = gstrMonsterName(a) & " has become hastened."
									End If

									' Cripple uses index 6 with its counter set to 3.
									If gstrDataSkillMagic(intCycleSkill) = "Cripple" Then
										gintMonsterStatus(a, 6) = Int(1 + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill))))
										gintMonsterStatusNum(a, 6) = 3
										Messages()
										lblM1.BackColor = Color.PaleGoldenrod
										lblM1.Text = gstrMonsterName(a) & " has been crippled."
									End If

									' The monster loses the full amount, held at zero, and the
									' player gains the full amount, held at gintMaxMana, even if
									' the monster had less.
									If gstrDataSkillMagic(intCycleSkill) = "Drain" Then
										gintMonsterMana(a) = gintMonsterMana(a) - (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
										If gintMonsterMana(a) < 0 Then gintMonsterMana(a) = 0
										gintMana = gintMana + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
										If gintMana > gintMaxMana Then gintMana = gintMaxMana
										Messages()
										lblM1.BackColor = Color.PaleGoldenrod
										lblM1.Text = "You have drained " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " mana from " & gstrMonsterName(a) & "."
									End If

									' Healing is capped at the data-table life for this name times
									' gintDifficulty.
									If gstrDataSkillMagic(intCycleSkill) = "Heal" Then
										gintMonsterLife(a) = gintMonsterLife(a) + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
										n = 1
										Do
											' The name is looked up in data rows 1 to 69, and the
											' last match wins. If there is no match,
											' intDataMonster keeps its previous value.
											If gstrMonsterName(a) = gstrDataMonsterName(n) Then intDataMonster = n
											n = n + 1
										Loop Until n > 69
										If gintMonsterLife(a) > gintDataMonsterLife(intDataMonster) * gintDifficulty Then gintMonsterLife(a) = gintDataMonsterLife(intDataMonster) * gintDifficulty
										Messages()
										lblM1.BackColor = Color.LightGreen
										lblM1.Text = "You have restored " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " life to " & gstrMonsterName(a) & "."
									End If

									' Tries 5, 4, 3, then 2 squares west and lands on the farthest
									' tile that is neither 0 nor one of the listed codes, and is
									' also unoccupied. n records success and stops later tries.
									' The Catch skips distances that fall off the map.
									If gstrDataSkillName(intCycleSkill) = "Teleport" Then

										n = 0
										For c = 5 To 2 Step -1
											Try
												If n = 0 And gintLevel(gintX - c, gintY) <> 0 And gintLevel(gintX - c, gintY) <> 4 And gintLevel(gintX - c, gintY) <> 8 And gintLevel(gintX - c, gintY) <> 11 And gintLevel(gintX - c, gintY) <> 12 And gintLevel(gintX - c, gintY) <> 15 And gintLevel(gintX - c, gintY) <> 17 Then
													If gintMapUsed(gintX - c, gintY) = 0 Then
														n = 1
														gintX = gintX - c
														LoadMap()
														UpdateEquipStats()
														UpdateStats()
														UpdateUnitsMap()
														LoadUnitsOnMap()
													End If
												End If
											Catch
											End Try
										Next c
										' A failed teleport has already spent its mana and move.
										If n = 0 Then
											MessageBox.Show("Teleport Failed!", "Uh oh...", MessageBoxButtons.OK)
										End If

									End If

									' Teleport is excluded because a there is slot 1, not a struck
									' target.
									If gintMonsterLife(a) < 1 And gstrDataSkillName(intCycleSkill) <> "Teleport" Then

										If gstrMonsterName(a) = "Dread Lord" Then
											frmWin.ShowDialog()
											End
										End If

										gintExp = gintExp + gintMonsterExp(a)
										Messages()
										lblM1.BackColor = Color.LightPink
										lblM1.Text = gstrMonsterName(a) & " has been slain."

										' A kill ends skill mode and restores the attack controls.
										btnSkill.Text = "Skill"
										btnAttack.Enabled = True
										mnuGameAttack.Enabled = True
										ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")
										ActionButton(0)

										f = Int(Rnd() * 100)
										If f < 10 Then
											If gintFloor < 6 Then gintLevel(gintMonsterX(a), gintMonsterY(a)) = 2
											If gintFloor > 5 And gintFloor < 11 Then gintLevel(gintMonsterX(a), gintMonsterY(a)) = 6
											If gintFloor > 10 And gintFloor < 16 Then gintLevel(gintMonsterX(a), gintMonsterY(a)) = 10
											If gintFloor > 15 Then gintLevel(gintMonsterX(a), gintMonsterY(a)) = 14
										End If

										'BASE SUMMONS
										If gstrDataSkillName(intCycleSkill) = "Doom" Then
											gstrMonsterName(a) = "Bone Warrior"
											gintMonsterLife(a) = 30 * gintSkill(intCycleSkill)
											gintMonsterHostile(a) = 1
											gintMonsterMinDmg(a) = 3 * gintSkill(intCycleSkill)
											gintMonsterMaxDmg(a) = 8 * gintSkill(intCycleSkill)
											gstrMonsterSkill(a) = "-"
											gstrMonsterWant(a) = ""
											MessageBox.Show("You have killed this being and raised a Bone Warrior from it.", "Raising...", MessageBoxButtons.OK)
										ElseIf gstrDataSkillName(intCycleSkill) = "DeathCapture" Then
											gstrMonsterName(a) = "Mutant Corpse"
											gintMonsterLife(a) = 60 * gintSkill(intCycleSkill)
											gintMonsterHostile(a) = 1
											gintMonsterMinDmg(a) = 5 * gintSkill(intCycleSkill)
											gintMonsterMaxDmg(a) = 12 * gintSkill(intCycleSkill)
											gstrMonsterSkill(a) = "-"
											gstrMonsterWant(a) = ""
											MessageBox.Show("You have killed this being and mutated it to serve you.", "Raising...", MessageBoxButtons.OK)
										ElseIf gstrDataSkillName(intCycleSkill) = "Skeleton" Then
											gstrMonsterName(a) = "Skeleton"
											gintMonsterLife(a) = 8 * gintSkill(intCycleSkill)
											gintMonsterHostile(a) = 1
											gintMonsterMinDmg(a) = 2 * gintSkill(intCycleSkill)
											gintMonsterMaxDmg(a) = 6 * gintSkill(intCycleSkill)
											gstrMonsterSkill(a) = "-"
											gstrMonsterWant(a) = ""
											MessageBox.Show("You have killed this being and raised a Skeleton from it.", "Raising...", MessageBoxButtons.OK)
										Else
											gstrMonsterName(a) = ""
											gintMonsterX(a) = 0
											gintMonsterY(a) = 0
										End If

										' The selected skill is cleared after a kill, so it must
										' be chosen again.
										intCycleSkill = 0

										If gintExp > gintNextLevel And gstrRace = "Human" Or gintExp > gintNextLevel And gstrRace = "Vampire" Then GainLevel()
										UpdateEquipStats()
										UpdateStats()
										LoadMap()
										UpdateUnitsMap()
										LoadUnitsOnMap()
									End If
									' Running out of moves also clears the selected skill and
									' leaves skill mode.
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
							End If
						Next b
					Next a

				End If
			End If
		End If

		' The minimap is refreshed after every click, even when nothing happened.
		UpdateMiniMap()

		' Passes the same sender and event arguments on to the end-turn handler.
		If gintMoves = 0 And mnuAutoTurn.Checked = True Then btnEndTurn_Click(sender, e)

	End Sub

End Class
