' Handles the main game form's menu actions during play, working on shared global arrays and
' counters rather than on parameters. Choosing a skill steps intCycleSkill through the learned
' skills, updates the skill and attack controls and passes the chosen index to ActionButton.
' Viewing the character writes the whole character record to Game.dat in a fixed field order, then
' opens the view dialog. Using or dropping an item acts on the inventory slot selected by
' intCycleItem. Using an item applies its effect, caps life and mana, then refreshes the stats and
' reloads the map and units.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Event Editing"

    ''' <summary>
    ''' Each click moves the selection to the next usable skill after the current one, so repeated
    ''' clicks cycle through the skills and then back to plain attack. Nothing changes while muted
    ''' or when no moves remain this turn.
    ''' </summary>
    Private Sub mnuGameSkill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGameSkill.Click
        Dim intSkillCount As Integer

        ' The warning is only a message. The mute test is repeated in the next condition so that
        ' the selection is left untouched.
        If gintStatus(5) > 0 Then
            MessageBox.Show("You cannot use a skill while muted!", "Uh oh!", MessageBoxButtons.OK)
        End If

        ' Both conditions must hold. gintStatus(5) is the same slot the mute warning above tests.
        If gintMoves > 0 And gintStatus(5) = 0 Then 'if player has movement this turn
            intSkillCount = 0
            ' The search starts one past the current index, so the skill already selected is
            ' reached again only after the wrap. A skill qualifies only if its level is above zero
            ' and it is not Regenerate or Will, so those two are never selected here.
            Do
                intSkillCount = intSkillCount + 1
                intCycleSkill = intCycleSkill + 1
                ' Passing index 32 ends the search. The count is forced to 33 so the loop exits
                ' and the block below turns it into the "no skill" state. Clicking through every
                ' learned skill therefore always comes back round to plain attack mode.
                If intCycleSkill > 32 Then
                    intCycleSkill = 0
                    intSkillCount = 33
                End If
            Loop Until (gintSkill(intCycleSkill) > 0 And gstrDataSkillName(intCycleSkill) <> "Regenerate" And gstrDataSkillName(intCycleSkill) <> "Will") Or intSkillCount > 32
            ' A count above 32 means no usable skill was found before the wrap, so selection
            ' resets to index 0. For example, starting at index 5 with the next learned skill at
            ' 9, the loop stops with a count of 4 and selects 9.
            If intSkillCount > 32 Then
                intCycleSkill = 0
                intSkillCount = 0
            End If

            ' A positive count means the loop stopped on a qualifying skill. Only then is attack
            ' switched off, since the skill now takes the action.
            If intSkillCount > 0 Then
                ' Holds the effect line for the tooltip. A skill name matched by none of the
                ' checks below leaves it Nothing, which & joins as empty text, so the tooltip
                ' shows a blank effect line.
                Dim strAddDamType As String

                btnSkill.Text = gstrDataSkillName(intCycleSkill) 'set controls
                btnAttack.Enabled = False
                mnuGameAttack.Enabled = False

                'add damage types depending on skill
                If gstrDataSkillName(intCycleSkill) = "PoisonStrike" Or gstrDataSkillName(intCycleSkill) = "PoisonDart" Then
                    ' Every amount below is a base value plus a per-level value times the learned
                    ' level. For example, a base of 10, a per-level value of 3 and level 4 give 10
                    ' + 3 × 4 = 22. Damage skills use the Dmg pair of arrays, and other effects
                    ' use the MagicNum pair.
                    strAddDamType = "Inflicts " & gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Poison Damage."
                End If
                If gstrDataSkillName(intCycleSkill) = "Fireball" Or gstrDataSkillName(intCycleSkill) = "FireBomb" Then
                    strAddDamType = "Inflicts " & gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Fire Damage."
                End If
                If gstrDataSkillName(intCycleSkill) = "Iceblast" Or gstrDataSkillName(intCycleSkill) = "Blizzard" Then
                    strAddDamType = "Inflicts " & gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Ice Damage."
                End If
                If gstrDataSkillName(intCycleSkill) = "LightningBall" Or gstrDataSkillName(intCycleSkill) = "EnergyNova" Then
                    strAddDamType = "Inflicts " & gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Lightning Damage."
                End If
                If gstrDataSkillName(intCycleSkill) = "Elements" Then strAddDamType = "Inflicts " & gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Elemental Damage."
                If gstrDataSkillName(intCycleSkill) = "Drain" Then strAddDamType = "Steal " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Mana."
                If gstrDataSkillName(intCycleSkill) = "MagicShield" Then strAddDamType = "Gain " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Elemental Resistance."
                If gstrDataSkillName(intCycleSkill) = "Guardian" Then strAddDamType = "Gain " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Physical Asborption."
                If gstrDataSkillName(intCycleSkill) = "Heal" Then strAddDamType = "Restore " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Life."
                If gstrDataSkillName(intCycleSkill) = "Regenerate" Then strAddDamType = "Regain " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Life Per Turn."
                If gstrDataSkillName(intCycleSkill) = "Will" Then strAddDamType = "Regain " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Mana Per Turn."
                If gstrDataSkillName(intCycleSkill) = "Haste" Then strAddDamType = "Receive 1 Extra Movement Point for " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Turns."
                ' Teleport is the one effect with no computed amount.
                If gstrDataSkillName(intCycleSkill) = "Teleport" Then strAddDamType = "Instantly Move Across the Screen."
                If gstrDataSkillName(intCycleSkill) = "Mute" Then strAddDamType = "Target Cannot Use Skills for " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Turns."
                If gstrDataSkillName(intCycleSkill) = "Charm" Then strAddDamType = "Target Becomes Confused for " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Turns."
                If gstrDataSkillName(intCycleSkill) = "Slow" Then strAddDamType = "Target Loses 1 Movement Point for " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Turns."
                If gstrDataSkillName(intCycleSkill) = "Stun" Then strAddDamType = "Target Becomes Stunned for " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Turns."
                ' Here the computed amount is a percentage. The three-turn length is fixed text
                ' and does not depend on the level.
                If gstrDataSkillName(intCycleSkill) = "Cripple" Then strAddDamType = "Target Loses 1 Movement Point and Deals " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & "% Less Damage for 3 Turns."
                If gstrDataSkillName(intCycleSkill) = "Skeleton" Then strAddDamType = "Inflicts " & gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Damage." & vbCrLf & "If target dies, a Skeleton is raised to serve you."
                If gstrDataSkillName(intCycleSkill) = "Doom" Then strAddDamType = "Inflicts " & gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Damage." & vbCrLf & "If target dies, a Bone Warrior is raised to serve you."
                If gstrDataSkillName(intCycleSkill) = "DeathCapture" Then strAddDamType = "Inflicts " & gintDataSkillDmg(intCycleSkill) + (gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Damage." & vbCrLf & "If target dies, a Zombie is raised to serve you."
                If gstrDataSkillName(intCycleSkill) = "Cloak" Then strAddDamType = "Become Invisible for " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " Turns."


                'show tooltip
                If gintDataSkillDmg(intCycleSkill) > 0 Or gintDataSkillDmgLvl(intCycleSkill) > 0 Then
                    ' Mana cost scales with level in the same way as the effect amount, while
                    ' range and radius are shown as fixed values.
                    ToolTip.SetToolTip(btnSkill, "Level: " & gintSkill(intCycleSkill) & vbCrLf & strAddDamType & vbCrLf & "Mana Cost: " & gintDataSkillMana(intCycleSkill) + (gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill)) & vbCrLf & "Range: " & gintDataSkillRange(intCycleSkill) & vbCrLf & "Radius: " & gintDataSkillRadius(intCycleSkill))
                Else
                    ToolTip.SetToolTip(btnSkill, "Level: " & gintSkill(intCycleSkill) & vbCrLf & strAddDamType & vbCrLf & "Mana Cost: " & gintDataSkillMana(intCycleSkill) + (gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill)) & vbCrLf & "Range: " & gintDataSkillRange(intCycleSkill) & vbCrLf & "Radius: " & gintDataSkillRadius(intCycleSkill))
                End If

                'get what the action button does
                ActionButton(intCycleSkill)
            Else
                ' The no-skill state puts the skill button back to its default text and tooltip,
                ' enables attack again and passes index 0 to ActionButton.
                btnSkill.Text = "Skill" 'set controls
                btnAttack.Enabled = True
                mnuGameAttack.Enabled = True
                ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")
                ActionButton(0)
            End If
        End If
    End Sub

    Private Sub mnuGameView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGameView.Click
        Dim intCount As Integer

        Dim frmview As New frmview

        ' Only slots 1 to 20 are counted, matching the slots saved below.
        Dim intItemNumber As Integer
        ' A slot counts as filled when its name is not empty. The total is written to the file
        ' after the status values.
        For intCount = 1 To 20
            If gstrInventory(intCount) <> "" Then
                intItemNumber = intItemNumber + 1
            End If
        Next

        Dim intCountX As Integer
        Dim strGame As String = "Game.dat"
        ' File number 1 is fixed. Output mode replaces any existing Game.dat, so each view writes
        ' a fresh snapshot. Write stores the values as comma-separated fields with strings in
        ' quotes. Whatever reads the file must take the fields in exactly this order, so adding or
        ' moving a field here changes the format.
        FileOpen(1, strGame, OpenMode.Output, OpenAccess.Write)
        Write(1, gintDmgRes, gintMinDmg, gintMaxDmg, gintDefense, gintBlock)
        Write(1, gstrName, gstrSex, gstrRace, gintCLevel, gintExp, gintNextLevel, gintLife, gintMaxLife, gintMaxLifeMagic, gintMana, gintMaxMana, gintMaxManaMagic, gintStr, gintDex, gintVit, gintWis, gintCha)
        Write(1, gstrWeapon, gstrArmor, gstrHelmet, gstrShield, gintFireRes, gintIceRes, gintLitRes, gintPoisRes, gintRange)
        ' Each slot writes its name and then its magic value, giving 20 pairs.
        For intCount = 1 To 20
            Write(1, gstrInventory(intCount), gintItemMagic(intCount))
        Next
        For intCount = 1 To 10
            Write(1, gintStatus(intCount))
        Next
        Write(1, intItemNumber)
        Write(1, gintWMinDmg)
        Write(1, gintWMaxDmg)
        Write(1, gstrWType)
        Write(1, gintWMagic)
        ' The five modifier entries of weapon, armor, helmet and shield are interleaved by index
        ' rather than grouped by item.
        For intCount = 1 To 5
            Write(1, gstrWModType(intCount))
            Write(1, gintWMod(intCount))
            Write(1, gstrAModType(intCount))
            Write(1, gintAMod(intCount))
            Write(1, gstrHModType(intCount))
            Write(1, gintHMod(intCount))
            Write(1, gstrSModType(intCount))
            Write(1, gintSMod(intCount))
        Next
        Write(1, gintADef)
        Write(1, gstrAType)
        Write(1, gintAMagic)
        Write(1, gintHDef)
        Write(1, gstrHType)
        Write(1, gintHMagic)
        Write(1, gintSDef)
        Write(1, gintSBlock)
        Write(1, gstrSType)
        Write(1, gintSMagic)
        ' Each slot writes its category, its type, then five modifier type and value pairs, giving
        ' 12 fields per slot.
        For intCount = 1 To 20
            Write(1, gintItemCategory(intCount))
            Write(1, gstrItemType(intCount))
            For intCountX = 1 To 5
                Write(1, gstrItemModType(intCount, intCountX))
                Write(1, gintItemMod(intCount, intCountX))
            Next
        Next
        Write(1, gintTurns)
        Write(1, gintDifficulty)
        ' The file is closed before the dialog opens, so every field has been written by the time
        ' the dialog is shown.
        FileClose(1)
        frmview.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works on the slot at intCycleItem in two passes. The first handles the four stat items, and
    ''' the second looks the name up in the item data table for drinkable effects. Life and mana are
    ''' capped afterwards, and the display is refreshed.
    ''' </summary>
    Private Sub mnuUseItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUseItem.Click
        Dim intCount As Integer
        Dim intCountX As Integer

        ' Each of these items is used up and raises one attribute by 5. Because the slot is
        ' emptied first, the table lookup below compares the emptied name rather than the item's
        ' name.
        If gstrInventory(intCycleItem) = "Book of Ages" Then
            gstrInventory(intCycleItem) = ""
            gintWis = gintWis + 5
            MessageBox.Show("After reading the book you feel smarter!" & vbCrLf & "You gain 5 Wisdom points!", "Cool!", MessageBoxButtons.OK)
        ElseIf gstrInventory(intCycleItem) = "Eye of Doom" Then
            gstrInventory(intCycleItem) = ""
            gintStr = gintStr + 5
            MessageBox.Show("The eye suddenly flashes bright. You feel much stronger now!" & vbCrLf & "You gain 5 Strength points!", "Cool!", MessageBoxButtons.OK)
        ElseIf gstrInventory(intCycleItem) = "Light of Eternity" Then
            gstrInventory(intCycleItem) = ""
            gintVit = gintVit + 5
            MessageBox.Show("A holy light washes over you giving you 5 Vitality points!", "Cool!", MessageBoxButtons.OK)
        ElseIf gstrInventory(intCycleItem) = "Draconian Stash" Then
            gstrInventory(intCycleItem) = ""
            gintCha = gintCha + 5
            MessageBox.Show("A golden aura radiates from the gem as it vanishes before your eyes." & vbCrLf & "You gain 5 Charisma points!", "Cool!", MessageBoxButtons.OK)
        End If

        ' Only data entries 1 to 18 are searched. The effect is chosen by which of the heal, mana
        ' and cure values are nonzero, tested in the order below.
        For intCount = 1 To 18
            If gstrInventory(intCycleItem) = gstrDataItemName(intCount) Then
                ' Heal-only items restore life only for Humans and do nothing for Vampires. The
                ' slot is emptied for every race, including races matched by neither branch.
                If gintDataItemHeal(intCount) > 0 And gintDataItemMana(intCount) = 0 And gintDataItemCure(intCount) = 0 Then
                    If gstrRace = "Human" Then
                        Messages()
                        lblM1.BackColor = Color.LightGreen
                        lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and restored " & gintDataItemHeal(intCount) & " life."
                        gintLife = gintLife + gintDataItemHeal(intCount)
                    ElseIf gstrRace = "Vampire" Then
                        Messages()
                        lblM1.BackColor = Color.Silver
                        lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " but it has no effect on vampires."
                    End If
                    gstrInventory(intCycleItem) = ""
                ElseIf gstrDataItemName(intCount) = "Blood Pouch" And gstrRace = "Vampire" Then
                    Messages()
                    lblM1.BackColor = Color.LightGreen
                    lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and feel your health being restored."
                    gintLife = gintMaxLife
                    gstrInventory(intCycleItem) = ""
                ElseIf gintDataItemMana(intCount) > 0 And gintDataItemHeal(intCount) = 0 And gintDataItemCure(intCount) = 0 Then
                    Messages()
                    lblM1.BackColor = Color.LightGreen
                    lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and restored " & gintDataItemMana(intCount) & " mana."
                    gintMana = gintMana + gintDataItemMana(intCount)
                    gstrInventory(intCycleItem) = ""
                ElseIf gintDataItemCure(intCount) > 0 And gintDataItemHeal(intCount) = 0 And gintDataItemMana(intCount) = 0 Then
                    Messages()
                    lblM1.BackColor = Color.LightGreen
                    lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and now feel refreshed."
                    ' A cure sets all ten status counters to zero. This includes slot 5, so it
                    ' also lifts the mute that mnuGameSkill_Click checks.
                    For intCountX = 1 To 10
                        gintStatus(intCountX) = 0
                    Next
                    gstrInventory(intCycleItem) = ""
                ElseIf gintDataItemCure(intCount) > 0 And gintDataItemHeal(intCount) > 0 And gintDataItemMana(intCount) > 0 Then
                    Messages()
                    lblM1.BackColor = Color.LightGreen
                    lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and now feel much better!"
                    For intCountX = 1 To 10
                        gintStatus(intCountX) = 0
                    Next
                    gintLife = gintLife + gintDataItemHeal(intCount)
                    gintMana = gintMana + gintDataItemMana(intCount)
                    gstrInventory(intCycleItem) = ""
                Else
                    ' In this case the item stays in its slot.
                    Messages()
                    lblM1.BackColor = Color.Silver
                    lblM1.Text = "After staring at " & gstrInventory(intCycleItem) & ", you realize it doesn't do anything."
                End If
            End If
        Next

        ' Gains above are added without any limit, so they are capped here. For example, 40 life
        ' plus a 25-point potion gives 65, which is cut back to a maximum of 50.
        If gintLife > gintMaxLife Then gintLife = gintMaxLife
        If gintMana > gintMaxMana Then gintMana = gintMaxMana

        ' Stats are recomputed and the map and units reloaded after every use, even when nothing
        ' matched.
        UpdateEquipStats()
        UpdateStats()
        LoadMap()
        LoadUnitsOnMap()
    End Sub

    Private Sub mnuDropItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDropItem.Click
        ' Only the name is cleared, since a slot counts as empty by its name, as the count in
        ' mnuGameView_Click tests. The selection returns to index 0 and the combo box text is
        ' blanked.
        gstrInventory(intCycleItem) = ""
        intCycleItem = 0
        cboItem.Text = ""
    End Sub

#End Region

End Class
