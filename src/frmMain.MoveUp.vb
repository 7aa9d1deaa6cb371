' Handles one press of the up button in a grid dungeon. Each click runs four steps in a fixed
' order: an auto-attack check on the tile above, a one-tile move up, a readied melee strike, and a
' selected skill cast at the column above the player. Button captions act as mode flags. "Attack -
' Ready" means a weapon is readied, any skill caption other than "Skill" means a skill is chosen,
' and a disabled attack button gates the skill step. All game state lives in shared g-prefixed
' arrays: monster slots 1 to 50, map grids indexed by X and Y, and player counters. Kills grant
' experience and may change a map tile, turn or raise the victim as an ally, and end with a
' refresh chain of stats, map and units.
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up means a smaller gintY, so every target and destination here sits at gintX with a lower Y.
    ''' Locals are declared once per click and reused across the steps. The Teleport branch also
    ''' uses y as its success flag.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click

        Dim i As Integer
        Dim dmg As Integer
        ' The win form is shown only when a Dread Lord dies. The End statement that follows stops
        ' the whole program once the dialog closes.
        Dim winfrm As New frmWin

        ' Despite its Double type, dblHit only ever holds a whole number from 0 to 99.
        Dim dblHit As Double
        Dim intAttackerDex As Integer
        Dim intDefenderDex As Integer

        Dim MLvl As Integer
        Dim intDataMonster As Integer
        Dim y As Integer

        Dim focusY As Integer
        Dim focusX As Integer

        'Autoattack
        Try
            ' Auto-attack needs four things: the tile above marked used, the menu option checked,
            ' moves left, and no skill chosen. The empty Catch swallows any error, such as an
            ' array index outside the map when gintY sits on the top edge.
            If gintMapUsed(gintX, gintY - 1) <> 0 And mnuAutoAttack.Checked = True And gintMoves > 0 And btnSkill.Text = "Skill" Then
                i = 1
                Do Until i > 50
                    ' Only hostility code 3 triggers this. The "Attack - Ready" caption set here
                    ' is what the melee step below checks, so the strike happens in this same
                    ' click instead of a move. The loop does not stop at the first match.
                    If gintMonsterX(i) = gintX And gintMonsterY(i) = (gintY - 1) And gintMonsterHostile(i) = 3 Then
                        btnAttack.Text = "Attack - Ready"
                        ActionButton(5)
                    End If
                    i = i + 1
                Loop
            End If
        Catch
        End Try

        'Move Up
        If gintMoves > 0 And btnAttack.Text = "Attack" And btnSkill.Text = "Skill" And gintStatus(2) = 0 And gintMapUsed(gintX, gintY - 1) = 0 Then
            ' Moving needs moves left, both captions in their idle state, gintStatus(2) at 0 and
            ' an unused tile above. It also needs that tile's code to be 1, 2, 3, 5, 6, 7, 9, 10,
            ' 13, 14 or 16. Any other code leaves the player in place, with no message and no move
            ' spent.
            If gintLevel(gintX, gintY - 1) = 1 Or gintLevel(gintX, gintY - 1) = 5 Or gintLevel(gintX, gintY - 1) = 9 Or gintLevel(gintX, gintY - 1) = 13 Or gintLevel(gintX, gintY - 1) = 2 Or gintLevel(gintX, gintY - 1) = 3 Or gintLevel(gintX, gintY - 1) = 6 Or gintLevel(gintX, gintY - 1) = 7 Or gintLevel(gintX, gintY - 1) = 10 Or gintLevel(gintX, gintY - 1) = 14 Or gintLevel(gintX, gintY - 1) = 16 Then
                ' The position changes before LoadMap so that the map and the coordinate labels
                ' are redrawn around the new tile.
                gintY = gintY - 1
                LoadMap()
                lblX.Text = gintX.ToString + "X"
                lblY.Text = gintY.ToString + "Y"
                ' A step costs one move. The counter turns red only when it reaches exactly zero.
                gintMoves = gintMoves - 1
                If gintMoves = 0 Then lblMoves.ForeColor = Color.Red
                ' NewFloor runs right after the move. The stat and unit refreshes follow, and
                ' FindItem runs last, once the units for the new position have been placed.
                NewFloor()
                UpdateStats()
                UpdateUnitsMap()
                LoadUnitsOnMap()
                FindItem()
            Else
                'Too high/wall
            End If
        End If

        'Attack
        Dim intFlag As Integer = 0
        ' Melee runs only while the attack caption reads ready, which rules out a move in the same
        ' click. The scan goes by monster slot first and distance second. So the lowest-numbered
        ' slot within gintRange in the column above is struck, not the nearest one. For example,
        ' slot 3 at distance 2 is chosen over slot 7 at distance 1.
        If gintMoves > 0 And btnAttack.Text = "Attack - Ready" Then
            i = 1
            Do Until i > 50
                For y = 1 To gintRange
                    ' intFlag allows one strike per click. Both loops still run to the end, but
                    ' later matches are skipped.
                    If intFlag = 0 And gintMonsterX(i) = gintX And gintMonsterY(i) = (gintY - CInt(y)) Then
                        intFlag = 1

                        ' The move is spent before the outcome is known, so a blocked or avoided
                        ' swing still costs one.
                        gintMoves = gintMoves - 1
                        If gintMoves = 0 Then lblMoves.ForeColor = Color.Red

                        ' Striking a friendly (code 1) turns every friendly slot to code 3 and
                        ' clears its want, not only the target's.
                        If gintMonsterHostile(i) = 1 Then
                            MessageBox.Show(gstrMonsterName(i) + ": Traitor!", "You've attacked a Friendly!")
                            For MLvl = 1 To 50
                                If gintMonsterHostile(MLvl) = 1 Then gstrMonsterWant(MLvl) = ""
                                If gintMonsterHostile(MLvl) = 1 Then gintMonsterHostile(MLvl) = 3
                            Next MLvl
                        End If
                        ' A code 2 monster that is struck becomes hostile (3) and loses its want.
                        ' After a betrayal the target is already 3, so these lines change nothing.
                        If gintMonsterHostile(i) = 2 Then gstrMonsterWant(i) = ""
                        If gintMonsterHostile(i) = 2 Then gintMonsterHostile(i) = 3

                        'Monster Damage
                        dmg = CInt(Int(Rnd() * (gintMaxDmg - gintMinDmg + 1) + gintMinDmg))
                        ' The damage roll above is uniform from gintMinDmg to gintMaxDmg
                        ' inclusive. With 3 and 7, Rnd()*5+3 spans 3 to just under 8, and Int
                        ' gives 3 to 7. Cripple then cuts the roll by gintStatusNum(6) percent, so
                        ' 10 at 30 becomes 7. CInt rounds halves to even.
                        If gintStatus(6) > 0 Then 'Crippled
                            dmg = CInt(dmg * ((100 - gintStatusNum(6)) / 100))
                        End If
                        ' Absorb is subtracted as a flat amount after the percentage cut. The
                        ' clamp at 0 stops a weak hit from healing the monster.
                        dmg = dmg - gintMonsterAbs(i)
                        If dmg < 0 Then dmg = 0

                        'Block/Avoid
                        dblHit = CInt(Int(Rnd() * 100))
                        ' gintMonsterBlock works as a percent chance against a roll of 0 to 99. A
                        ' value of 25 blocks 25 of the 100 outcomes, 0 never blocks, and 100 or
                        ' more always blocks.
                        If dblHit < gintMonsterBlock(i) Then
                            Messages()
                            lblM1.BackColor = Color.Silver
                            lblM1.Text = gstrMonsterName(i) + " blocked your attack."
                        Else
                            ' Each side rolls from 0 up to one less than its sum. The defender
                            ' avoids only when its roll is strictly higher, so ties go to the
                            ' attacker. With both sums at 10, 45 of the 100 possible roll pairs
                            ' end in an avoid.
                            intAttackerDex = CInt(Int(Rnd() * (gintDex + gintCLevel)))
                            intDefenderDex = CInt(Int(Rnd() * (gintMonsterDex(i) + gintMonsterDef(i))))
                            If intDefenderDex > intAttackerDex Then
                                Messages()
                                lblM1.BackColor = Color.Silver
                                lblM1.Text = gstrMonsterName(i) + " avoided your attack."
                            Else

                                ' Life may drop below zero. The death test further down treats
                                ' anything under 1 as dead.
                                gintMonsterLife(i) = gintMonsterLife(i) - dmg
                                Messages()
                                lblM1.BackColor = Color.PaleGoldenrod
                                lblM1.Text = "You inflicted " + dmg.ToString + " damage on " + gstrMonsterName(i) + "."


                                'Leech
                                If gstrRace = "Vampire" Then
                                    ' A Vampire leeches a quarter of the damage dealt, rounded
                                    ' down, from any target whose name is not in this list. The
                                    ' gain is capped at gintMaxLife, and 0 damage adds nothing.
                                    If gstrMonsterName(i) = "Bone Warrior" Or gstrMonsterName(i) = "Death Reaper" Or gstrMonsterName(i) = "Ghast" Or gstrMonsterName(i) = "Ghoul" Or gstrMonsterName(i) = "Iron Golem" Or gstrMonsterName(i) = "Mutant Corpse" Or gstrMonsterName(i) = "Rock Golem" Or gstrMonsterName(i) = "Shade" Or gstrMonsterName(i) = "Shadow Dancer" Or gstrMonsterName(i) = "Skeleton" Or gstrMonsterName(i) = "Skeletal Archer" Or gstrMonsterName(i) = "Soul Sucker" Or gstrMonsterName(i) = "Tormented Soul" Or gstrMonsterName(i) = "Vampire" Or gstrMonsterName(i) = "Vampire Mage" Or gstrMonsterName(i) = "Vampiress" Or gstrMonsterName(i) = "Wraith" Or gstrMonsterName(i) = "Zombie" Then
                                        'Nothing!
                                    Else
                                        ' For example, 11 damage restores Int(2.75) = 2 life.
                                        gintLife = gintLife + CInt(Int((dmg) / 4))
                                        If gintLife > gintMaxLife Then gintLife = gintMaxLife
                                    End If
                                End If

                                'If monster is dead
                                If gintMonsterLife(i) < 1 Then
                                    ' A Dread Lord kill shows the win dialog modally and then ends
                                    ' the program, so no later step runs.
                                    If gstrMonsterName(i) = "Dread Lord" Then
                                        winfrm.ShowDialog()
                                        End
                                    End If
                                    If gstrRace = "Succubus" Then
                                        ' A Succubus who slays one of these named monsters is
                                        ' restored to full life and full mana before the usual
                                        ' kill handling.
                                        If gstrMonsterName(i) = "Adventurer" Or gstrMonsterName(i) = "Assassin" Or gstrMonsterName(i) = "Black Mage" Or gstrMonsterName(i) = "Black Wizard" Or gstrMonsterName(i) = "Cloaked Figure" Or gstrMonsterName(i) = "Corrupt Cleric" Or gstrMonsterName(i) = "Death Mage" Or gstrMonsterName(i) = "Jailer" Or gstrMonsterName(i) = "Knight" Or gstrMonsterName(i) = "Lost Adventurer" Or gstrMonsterName(i) = "Magician" Or gstrMonsterName(i) = "Red Mage" Or gstrMonsterName(i) = "Thief" Or gstrMonsterName(i) = "Thug" Then
                                            gintLife = gintMaxLife
                                            gintMana = gintMaxMana
                                            MessageBox.Show("You have slain a human male. You feel a flood of energy rush your body restoring you to perfect health.", "Succubus")
                                        End If
                                    End If
                                    ' Experience is added before the slot is turned or cleared
                                    ' below, while gintMonsterExp(i) still belongs to the slain
                                    ' monster.
                                    gintExp = gintExp + gintMonsterExp(i)
                                    Messages()
                                    lblM1.BackColor = Color.LightPink
                                    lblM1.Text = gstrMonsterName(i) + " has been slain."
                                    ' A kill ends ready mode. The caption, the skill button, the
                                    ' skill menu item and the tooltip all return to their idle
                                    ' state.
                                    btnAttack.Text = "Attack"
                                    btnSkill.Enabled = True
                                    mnuGameSkill.Enabled = True
                                    ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")
                                    ActionButton(0)
                                    ' With a 10 in 100 chance, the victim's tile gets a code set
                                    ' by floor: floors up to 5 get 2, 6 to 10 get 6, 11 to 15 get
                                    ' 10, and 16 up get 14. All four are walkable codes in the
                                    ' move step. This must run before the slot's coordinates are
                                    ' zeroed below.
                                    Dim r As Integer = CInt(Int(Rnd() * 100))
                                    If r < 10 Then
                                        If gintFloor < 6 Then gintLevel(gintMonsterX(i), gintMonsterY(i)) = 2
                                        If gintFloor > 5 And gintFloor < 11 Then gintLevel(gintMonsterX(i), gintMonsterY(i)) = 6
                                        If gintFloor > 10 And gintFloor < 16 Then gintLevel(gintMonsterX(i), gintMonsterY(i)) = 10
                                        If gintFloor > 15 Then gintLevel(gintMonsterX(i), gintMonsterY(i)) = 14
                                    End If

                                    'Turn
                                    If gstrRace = "Vampire" Then
                                        ' A Vampire turns these named humans into an allied
                                        ' "Vampire" in the same slot, so it stays on its tile. Its
                                        ' life is copied from the player's current life, hostility
                                        ' becomes 1, damage 4 to 12, skill "-" and want empty.
                                        If gstrMonsterName(i) = "Jailer" Or gstrMonsterName(i) = "Magician" Or gstrMonsterName(i) = "Dark Cleric" Or gstrMonsterName(i) = "Death Mage" Or gstrMonsterName(i) = "Black Mage" Or gstrMonsterName(i) = "Red Mage" Or gstrMonsterName(i) = "Corrupt Cleric" Or gstrMonsterName(i) = "Black Wizard" Or gstrMonsterName(i) = "Thief" Or gstrMonsterName(i) = "Thug" Or gstrMonsterName(i) = "Hermit" Or gstrMonsterName(i) = "Assassin" Or gstrMonsterName(i) = "Corrupted One" Or gstrMonsterName(i) = "Cloaked Figure" Or gstrMonsterName(i) = "Adventurer" Or gstrMonsterName(i) = "Knight" Or gstrMonsterName(i) = "Lost Adventurer" Then
                                            gstrMonsterName(i) = "Vampire"
                                            gintMonsterLife(i) = gintLife
                                            gintMonsterHostile(i) = 1
                                            gintMonsterMinDmg(i) = 4
                                            gintMonsterMaxDmg(i) = 12
                                            gstrMonsterSkill(i) = "-"
                                            gstrMonsterWant(i) = ""
                                            MessageBox.Show("You have turned this being into a vampire. He has agreed to serve you.", "Turning...")
                                        ElseIf gstrMonsterName(i) = "Sorceress" Or gstrMonsterName(i) = "Rogue" Then
                                            gstrMonsterName(i) = "Vampiress"
                                            gintMonsterLife(i) = gintLife
                                            gintMonsterHostile(i) = 1
                                            gintMonsterMinDmg(i) = 4
                                            gintMonsterMaxDmg(i) = 12
                                            gstrMonsterSkill(i) = "-"
                                            gstrMonsterWant(i) = ""
                                            MessageBox.Show("You have turned this being into a vampire. She has agreed to serve you.", "Turning...")
                                        Else
                                            ' Any other victim is removed by emptying its name and
                                            ' moving it to 0,0. That is the same removal every
                                            ' non-turning race gets below.
                                            gstrMonsterName(i) = ""
                                            gintMonsterX(i) = 0
                                            gintMonsterY(i) = 0
                                        End If
                                    ElseIf gstrRace = "Werewolf" Then
                                        ' A Werewolf turns the same named humans, but they get
                                        ' damage 6 to 12 and keep the name "Werewolf" whatever
                                        ' their gender.
                                        If gstrMonsterName(i) = "Jailer" Or gstrMonsterName(i) = "Magician" Or gstrMonsterName(i) = "Dark Cleric" Or gstrMonsterName(i) = "Death Mage" Or gstrMonsterName(i) = "Black Mage" Or gstrMonsterName(i) = "Red Mage" Or gstrMonsterName(i) = "Corrupt Cleric" Or gstrMonsterName(i) = "Black Wizard" Or gstrMonsterName(i) = "Thief" Or gstrMonsterName(i) = "Thug" Or gstrMonsterName(i) = "Hermit" Or gstrMonsterName(i) = "Assassin" Or gstrMonsterName(i) = "Corrupted One" Or gstrMonsterName(i) = "Cloaked Figure" Or gstrMonsterName(i) = "Adventurer" Or gstrMonsterName(i) = "Knight" Or gstrMonsterName(i) = "Lost Adventurer" Then
                                            gstrMonsterName(i) = "Werewolf"
                                            gintMonsterLife(i) = gintLife
                                            gintMonsterHostile(i) = 1
                                            gintMonsterMinDmg(i) = 6
                                            gintMonsterMaxDmg(i) = 12
                                            gstrMonsterSkill(i) = "-"
                                            gstrMonsterWant(i) = ""
                                            MessageBox.Show("You have turned this being into a werewolf. He awaits your direction.", "Turning...")
                                        ElseIf gstrMonsterName(i) = "Sorceress" Or gstrMonsterName(i) = "Rogue" Then
                                            gstrMonsterName(i) = "Werewolf"
                                            gintMonsterLife(i) = gintLife
                                            gintMonsterHostile(i) = 1
                                            gintMonsterMinDmg(i) = 6
                                            gintMonsterMaxDmg(i) = 12
                                            gstrMonsterSkill(i) = "-"
                                            gstrMonsterWant(i) = ""
                                            MessageBox.Show("You have turned this being into a werewolf. She awaits your direction.", "Turning...")
                                        Else
                                            gstrMonsterName(i) = ""
                                            gintMonsterX(i) = 0
                                            gintMonsterY(i) = 0
                                        End If
                                    Else
                                        ' Every race other than Vampire or Werewolf always removes
                                        ' the slain monster.
                                        gstrMonsterName(i) = ""
                                        gintMonsterX(i) = 0
                                        gintMonsterY(i) = 0
                                    End If

                                    'Level
                                    If gintExp > gintNextLevel And gstrRace = "Human" Or gintExp > gintNextLevel And gstrRace = "Vampire" Then
                                        GainLevel()
                                    End If

                                    'Reset Monster values
                                    Call UpdateEquipStats()
                                    Call UpdateStats()
                                    Call LoadMap()
                                    Call UpdateUnitsMap()
                                    Call LoadUnitsOnMap()
                                End If
                            End If
                        End If

                        'If 0 moves left
                        If gintMoves < 1 Then
                            btnAttack.Text = "Attack"
                            btnSkill.Enabled = True
                            mnuGameSkill.Enabled = True
                            ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")
                            ActionButton(0)
                        End If

                        Call UpdateStats()

                    End If
                Next y
                ' There is no early exit. Every one of the 50 slots is scanned even after the
                ' strike has landed.
                i = i + 1
            Loop
        End If

        'Skill
        intFlag = 0
        ' The skill step needs four things: the attack button disabled, enough mana, a skill range
        ' above 0 and gintStatus(5) at 0. Moves are not checked here. The cost is base plus
        ' per-level times skill level, so 5 + 2×3 = 11.
        If btnAttack.Enabled = False And gintMana >= (gintDataSkillMana(intCycleSkill) + gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill)) And gintDataSkillRange(intCycleSkill) > 0 And gintStatus(5) = 0 Then
            i = 1
            Do Until i > 50
                For y = 1 To gintDataSkillRange(intCycleSkill)
                    ' And binds tighter than Or, so Teleport matches on the very first pass (i =
                    ' 1, y = 1) wherever monsters stand. The per-target steps below therefore see
                    ' slot 1 for Teleport.
                    If intFlag = 0 And gintMonsterX(i) = gintX And gintMonsterY(i) = (gintY - CInt(y)) Or gstrDataSkillName(intCycleSkill) = "Teleport" And intFlag = 0 Then
                        intFlag = 1

                        ' A cast costs one move and its full mana cost once, before any effect is
                        ' worked out.
                        gintMoves = gintMoves - 1
                        If gintMoves = 0 Then lblMoves.ForeColor = Color.Red
                        gintMana = gintMana - (gintDataSkillMana(intCycleSkill) + gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill))

                        ' Heal and Teleport are exempt from the betrayal rule. Any other skill
                        ' aimed at a friendly turns all friendlies hostile.
                        If gintMonsterHostile(i) = 1 And gstrDataSkillMagic(intCycleSkill) <> "Heal" And gstrDataSkillName(intCycleSkill) <> "Teleport" Then
                            MessageBox.Show(gstrMonsterName(i) + ": Traitor!", "You've attacked a Friendly!")
                            For MLvl = 1 To 50
                                If gintMonsterHostile(MLvl) = 1 Then gstrMonsterWant(MLvl) = ""
                                If gintMonsterHostile(MLvl) = 1 Then gintMonsterHostile(MLvl) = 3
                            Next MLvl
                        End If
                        ' A code 2 target loses its want even when healed. Only a harmful skill
                        ' also makes it hostile.
                        If gintMonsterHostile(i) = 2 Then gstrMonsterWant(i) = ""
                        If gintMonsterHostile(i) = 2 And gstrDataSkillMagic(intCycleSkill) <> "Heal" And gstrDataSkillName(intCycleSkill) <> "Teleport" Then gintMonsterHostile(i) = 3

                        'Calculate Skill Damage
                        dmg = 0
                        'Dmg
                        Try
                            ' Damage is base plus per-level times skill level. If the conversion
                            ' throws, dmg stays 0, and a zero skips both the direct damage and the
                            ' splash.
                            dmg = CInt(gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill))
                        Catch
                        End Try
                        'SkillRes
                        If dmg > 0 Then
                            ' Resistances are percentages taken off and then rounded down. For
                            ' example, 40 fire against 25 fire resist gives Int(30) = 30.
                            If gstrDataSkillDmgType(intCycleSkill) = "Fire" Then
                                dmg = CInt(Int(dmg * ((100 - gintMonsterFire(i)) / 100)))
                            End If
                            If gstrDataSkillDmgType(intCycleSkill) = "Ice" Then
                                dmg = CInt(Int(dmg * ((100 - gintMonsterIce(i)) / 100)))
                            End If
                            If gstrDataSkillDmgType(intCycleSkill) = "Lit" Then
                                dmg = CInt(Int(dmg * ((100 - gintMonsterLit(i)) / 100)))
                            End If
                            If gstrDataSkillDmgType(intCycleSkill) = "Pois" Then
                                dmg = CInt(Int(dmg * ((100 - gintMonsterPois(i)) / 100)))
                            End If
                            If gstrDataSkillDmgType(intCycleSkill) = "All" Then
                                ' "All" uses the average of Fire, Ice and Lit, leaving out poison.
                                ' Resists of 30, 0 and 60 average 30, so 100 damage becomes 70.
                                dmg = CInt(Int(dmg * ((100 - (((gintMonsterFire(i) + gintMonsterIce(i) + gintMonsterLit(i)) / 3))) / 100)))
                            End If
                            If gstrDataSkillDmgType(intCycleSkill) = "Dmg" Then 'Monster Damage
                                ' Only the "Dmg" type meets flat absorb, as melee does. Elemental
                                ' types ignore it.
                                dmg = dmg - gintMonsterAbs(i)
                            End If
                            If dmg < 0 Then dmg = 0
                            'Monster Dmg
                            gintMonsterLife(i) = gintMonsterLife(i) - dmg
                            Messages()
                            lblM1.BackColor = Color.PaleGoldenrod
                            lblM1.Text = "Your " + gstrDataSkillName(intCycleSkill) + " inflicted " + dmg.ToString + " damage on " + gstrMonsterName(i) + "."

                            'Splash Dmg
                            If gintDataSkillRadius(intCycleSkill) = 1 Then
                                ' Only a radius of exactly 1 splashes: the 3x3 block around the
                                ' target, leaving out the target's own tile. dmg starts again from
                                ' the skill's damage for each victim, so each takes only its own
                                ' reduction. For example, 40 fire on a 50% neighbour gives 20. The
                                ' "All" type gets no reduction here.
                                For focusX = gintMonsterX(i) - 1 To gintMonsterX(i) + 1
                                    For focusY = gintMonsterY(i) - 1 To gintMonsterY(i) + 1
                                        ' All 50 slots are checked against each of the nine
                                        ' positions, so any monster on a neighbouring tile is hit
                                        ' once.
                                        For MLvl = 1 To 50
                                            If gintMonsterX(MLvl) = focusX And gintMonsterY(MLvl) = focusY And (focusX <> gintMonsterX(i) Or focusY <> gintMonsterY(i)) Then
                                                dmg = CInt(gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill))
                                                If gstrDataSkillDmgType(intCycleSkill) = "Fire" Then
                                                    dmg = CInt(Int(dmg * ((100 - gintMonsterFire(MLvl)) / 100)))
                                                End If
                                                If gstrDataSkillDmgType(intCycleSkill) = "Ice" Then
                                                    dmg = CInt(Int(dmg * ((100 - gintMonsterIce(MLvl)) / 100)))
                                                End If
                                                If gstrDataSkillDmgType(intCycleSkill) = "Lit" Then
                                                    dmg = CInt(Int(dmg * ((100 - gintMonsterLit(MLvl)) / 100)))
                                                End If
                                                If gstrDataSkillDmgType(intCycleSkill) = "Pois" Then
                                                    dmg = CInt(Int(dmg * ((100 - gintMonsterPois(MLvl)) / 100)))
                                                End If
                                                If gstrDataSkillDmgType(intCycleSkill) = "Dmg" Then 'Monster Damage
                                                    dmg = dmg - gintMonsterAbs(MLvl)
                                                End If
                                                If dmg < 0 Then dmg = 0
                                                'Monster Dmg
                                                gintMonsterLife(MLvl) = gintMonsterLife(MLvl) - dmg
                                                Messages()
                                                lblM1.BackColor = Color.PaleGoldenrod
                                                lblM1.Text = "Your " + gstrDataSkillName(intCycleSkill) + " inflicted " + dmg.ToString + " splash damage on " + gstrMonsterName(MLvl) + "."
                                            End If
                                        Next MLvl
                                    Next focusY
                                Next focusX
                            End If
                        End If

                        'Stun, Mute, Charm
                        If gstrDataSkillMagic(intCycleSkill) = "Stun" Or gstrDataSkillMagic(intCycleSkill) = "Mute" Or gstrDataSkillMagic(intCycleSkill) = "Charm" Then
                            ' The value stored is 1 + Int(num + per-level times level), so num 2,
                            ' per-level 1 and level 3 store 6. Stun, Mute and Charm use status
                            ' columns 1, 5 and 7, with their number column set to 0. They apply
                            ' whatever damage was dealt.
                            If gstrDataSkillMagic(intCycleSkill) = "Stun" Then gintMonsterStatus(i, 1) = CInt(1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            If gstrDataSkillMagic(intCycleSkill) = "Mute" Then gintMonsterStatus(i, 5) = CInt(1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            If gstrDataSkillMagic(intCycleSkill) = "Charm" Then gintMonsterStatus(i, 7) = CInt(1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            If gstrDataSkillMagic(intCycleSkill) = "Stun" Then gintMonsterStatusNum(i, 1) = 0
                            If gstrDataSkillMagic(intCycleSkill) = "Mute" Then gintMonsterStatusNum(i, 5) = 0
                            If gstrDataSkillMagic(intCycleSkill) = "Charm" Then gintMonsterStatusNum(i, 7) = 0
                            Messages()
                            lblM1.BackColor = Color.PaleGoldenrod
                            If gstrDataSkillMagic(intCycleSkill) = "Stun" Then lblM1.Text = gstrMonsterName(i) + " has been stunned."
                            If gstrDataSkillMagic(intCycleSkill) = "Mute" Then lblM1.Text = gstrMonsterName(i) + " has become mute."
                            If gstrDataSkillMagic(intCycleSkill) = "Charm" Then lblM1.Text = gstrMonsterName(i) + " has been charmed."
                        End If

                        'Slow, Haste
                        If gstrDataSkillMagic(intCycleSkill) = "Slow" Or gstrDataSkillMagic(intCycleSkill) = "Haste" Then
                            ' Slow and Haste store the same formula in columns 4 and 8, but set
                            ' their number column to 1.
                            If gstrDataSkillMagic(intCycleSkill) = "Slow" Then gintMonsterStatus(i, 4) = CInt(1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            If gstrDataSkillMagic(intCycleSkill) = "Haste" Then gintMonsterStatus(i, 8) = CInt(1 + Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            If gstrDataSkillMagic(intCycleSkill) = "Slow" Then gintMonsterStatusNum(i, 4) = 1
                            If gstrDataSkillMagic(intCycleSkill) = "Haste" Then gintMonsterStatusNum(i, 8) = 1
                            Messages()
                            lblM1.BackColor = Color.PaleGoldenrod
                            If gstrDataSkillMagic(intCycleSkill) = "Slow" Then lblM1.Text = gstrMonsterName(i) + " has been slowed."
                            If gstrDataSkillMagic(intCycleSkill) = "Haste" Then lblM1.Text = gstrMonsterName(i) + " has become hastened."
                        End If

                        'Cripple
                        If gstrDataSkillMagic(intCycleSkill) = "Cripple" Then
                            ' Cripple always stores 3 in column 6 and puts the skill's strength in
                            ' the number column. The melee code above reads the player's own
                            ' column-6 number as a percent cut to damage.
                            gintMonsterStatus(i, 6) = 3
                            gintMonsterStatusNum(i, 6) = CInt(Int(gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
                            Messages()
                            lblM1.BackColor = Color.PaleGoldenrod
                            lblM1.Text = gstrMonsterName(i) + " has been crippled."
                        End If

                        'Drain
                        If gstrDataSkillMagic(intCycleSkill) = "Drain" Then
                            ' The drained amount comes off the monster and goes to the player.
                            ' Player mana is capped at its maximum and monster mana is floored at
                            ' 0. The message reports the full amount even when the monster had
                            ' less.
                            gintMonsterMana(i) -= gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)
                            gintMana += gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)
                            If gintMana > gintMaxMana Then gintMana = gintMaxMana
                            If gintMonsterMana(i) < 0 Then gintMonsterMana(i) = 0
                            Messages()
                            lblM1.BackColor = Color.PaleGoldenrod
                            lblM1.Text = "You have drained " + (gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)).ToString + " mana from " + gstrMonsterName(i) + "."
                        End If

                        'Heal
                        If gstrDataSkillMagic(intCycleSkill) = "Heal" Then
                            ' The heal adds life and then caps it at the data table's base life
                            ' times gintDifficulty, found by name among entries 1 to 69, with the
                            ' last match winning. Base 40 at difficulty 2 caps at 80. If no name
                            ' matches, intDataMonster keeps its starting 0, and entry 0 sets the
                            ' cap.
                            gintMonsterLife(i) += gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)
                            For MLvl = 1 To 69
                                If gstrMonsterName(i) = gstrDataMonsterName(MLvl) Then intDataMonster = MLvl
                            Next MLvl
                            If gintMonsterLife(i) > gintDataMonsterLife(intDataMonster) * gintDifficulty Then gintMonsterLife(i) = gintDataMonsterLife(intDataMonster) * gintDifficulty
                            Messages()
                            lblM1.BackColor = Color.LightGreen
                            lblM1.Text = "You have restored " + (gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)).ToString + " life to " + gstrMonsterName(i) + "."
                        End If

                        'Teleport
                        If gstrDataSkillName(intCycleSkill) = "Teleport" Then
                            y = 0
                            ' Teleport tries 5, 4, 3 and then 2 tiles up and takes the farthest
                            ' tile that qualifies. That tile must be unused, nonzero, and not 4,
                            ' 8, 11, 12, 15 or 17. The Catch skips rows that fall off the array's
                            ' edge. y becomes the success flag here, overwriting the outer range
                            ' counter.
                            For MLvl = 5 To 2 Step -1
                                Try
                                    If y = 0 And gintLevel(gintX, gintY - MLvl) <> 0 And gintLevel(gintX, gintY - MLvl) <> 4 And gintLevel(gintX, gintY - MLvl) <> 8 And gintLevel(gintX, gintY - MLvl) <> 11 And gintLevel(gintX, gintY - MLvl) <> 12 And gintLevel(gintX, gintY - MLvl) <> 15 And gintLevel(gintX, gintY - MLvl) <> 17 And gintMapUsed(gintX, gintY - MLvl) = 0 Then
                                        y = 1
                                        ' On success the distance is subtracted and the full
                                        ' refresh runs, while y = 1 blocks the shorter tries. On
                                        ' failure the player stays put, but the move and mana are
                                        ' still spent.
                                        gintY -= MLvl
                                        Call LoadMap()
                                        Call UpdateEquipStats()
                                        Call UpdateStats()
                                        Call UpdateUnitsMap()
                                        Call LoadUnitsOnMap()
                                    End If
                                Catch : End Try
                            Next MLvl
                            If y = 0 Then MessageBox.Show("Teleport Failed!", "Uh oh...")
                        End If

                        'If monster is dead
                        If gintMonsterLife(i) < 1 And gstrDataSkillName(intCycleSkill) <> "Teleport" Then
                            If gstrMonsterName(i) = "Dread Lord" Then
                                winfrm.ShowDialog()
                                End
                            End If
                            gintExp = gintExp + gintMonsterExp(i)
                            Messages()
                            lblM1.BackColor = Color.LightPink
                            lblM1.Text = gstrMonsterName(i) + " has been slain."
                            ' A skill kill returns to idle: skill caption reset, attack button and
                            ' menu item re-enabled, tooltip restored.
                            btnSkill.Text = "Skill"
                            btnAttack.Enabled = True
                            mnuGameAttack.Enabled = True
                            ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")
                            ActionButton(0)
                            ' This is the same floor-based tile change as melee, done before the
                            ' slot's coordinates can be cleared.
                            Dim r As Integer = CInt(Int(Rnd() * 100))
                            If r < 10 Then
                                If gintFloor < 6 Then gintLevel(gintMonsterX(i), gintMonsterY(i)) = 2
                                If gintFloor > 5 And gintFloor < 11 Then gintLevel(gintMonsterX(i), gintMonsterY(i)) = 6
                                If gintFloor > 10 And gintFloor < 16 Then gintLevel(gintMonsterX(i), gintMonsterY(i)) = 10
                                If gintFloor > 15 Then gintLevel(gintMonsterX(i), gintMonsterY(i)) = 14
                            End If

                            'Raise
                            If gstrDataSkillName(intCycleSkill) = "Doom" Then
                                gstrMonsterName(i) = "Bone Warrior"
                                gintMonsterLife(i) = 30 * gintSkill(intCycleSkill)
                                gintMonsterHostile(i) = 1
                                gintMonsterMinDmg(i) = 3 * gintSkill(intCycleSkill)
                                gintMonsterMaxDmg(i) = 8 * gintSkill(intCycleSkill)
                                gstrMonsterSkill(i) = "-"
                                gstrMonsterWant(i) = ""
                                MessageBox.Show("You have killed this being and raised a Bone Warrior from it.", "Raising...")
                            ElseIf gstrDataSkillName(intCycleSkill) = "DeathCapture" Then
                                gstrMonsterName(i) = "Mutant Corpse"
                                gintMonsterLife(i) = 60 * gintSkill(intCycleSkill)
                                gintMonsterHostile(i) = 1
                                gintMonsterMinDmg(i) = 5 * gintSkill(intCycleSkill)
                                gintMonsterMaxDmg(i) = 12 * gintSkill(intCycleSkill)
                                gstrMonsterSkill(i) = "-"
                                gstrMonsterWant(i) = ""
                                MessageBox.Show("You have killed this being and mutated it to serve you.", "Raising...")
                            ElseIf gstrDataSkillName(intCycleSkill) = "Skeleton" Then
                                gstrMonsterName(i) = "Skeleton"
                                gintMonsterLife(i) = 8 * gintSkill(intCycleSkill)
                                gintMonsterHostile(i) = 1
                                gintMonsterMinDmg(i) = 2 * gintSkill(intCycleSkill)
                                gintMonsterMaxDmg(i) = 6 * gintSkill(intCycleSkill)
                                gstrMonsterSkill(i) = "-"
                                gstrMonsterWant(i) = ""
                                MessageBox.Show("You have killed this being and raised a Skeleton from it.", "Raising...")
                            Else
                                gstrMonsterName(i) = ""
                                gintMonsterX(i) = 0
                                gintMonsterY(i) = 0
                            End If

                            ' A kill deselects the skill by setting intCycleSkill to 0, the same
                            ' value the out-of-moves branch uses.
                            intCycleSkill = 0

                            'Level
                            If gintExp > gintNextLevel And gstrRace = "Human" Or gintExp > gintNextLevel And gstrRace = "Vampire" Then
                                GainLevel()
                            End If

                            'Reset Monster values
                            Call UpdateEquipStats()
                            Call UpdateStats()
                            Call LoadMap()
                            Call UpdateUnitsMap()
                            Call LoadUnitsOnMap()
                        End If

                        'If 0 moves left
                        If gintMoves < 1 Then
                            ' Running out of moves also drops the selected skill and returns both
                            ' buttons to idle.
                            intCycleSkill = 0
                            btnSkill.Text = "Skill"
                            btnAttack.Enabled = True
                            mnuGameAttack.Enabled = True
                            ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")
                            ActionButton(0)
                        End If

                        Call UpdateStats()

                    End If
                Next y
                i = i + 1
            Loop
        End If

        ' The minimap is redrawn once per click, whichever steps ran.
        UpdateMiniMap()
        ' When the moves are exactly 0 and auto turn is checked, the end-turn handler is called
        ' directly with this click's sender and event arguments.
        If gintMoves = 0 And mnuAutoTurn.Checked = True Then btnEndTurn_Click(sender, e)

    End Sub

End Class
