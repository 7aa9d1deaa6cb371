' Recomputes the player's derived combat figures and redraws the character panel of the main form
' from shared game state. UpdateStats first applies strength and dexterity percentage bonuses for
' Human and Vampire characters. It then clamps life and mana into range and colours each equipment
' control by its magic code. For the selected inventory entry and for the weapon, armour, helmet
' and shield it builds multi-line tooltips, finding requirement rows in the data tables by type
' name and turning each mod slot into a sentence. It writes the stat, position and resistance
' labels last, so they show the values computed and clamped earlier in the same call.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: it reads shared fields and writes derived fields and
    ''' control state, so callers must set the character and equipment fields before calling it.
    ''' Nothing it writes feeds back into the inputs it reads, apart from life and mana being
    ''' clamped in place. Calling it again with unchanged fields therefore gives the same result.
    ''' </summary>
    Private Sub UpdateStats()
        '******************************************************************
        '* UPDATE STATS
        '* Description: Updates user status
        '******************************************************************
        Dim L As Integer
        ' M holds the data-table row matched for the piece being described. VB starts a local
        ' Integer at 0, so if no weapon name matches, the weapon tooltip reads row 0 of the weapon
        ' tables. Each later search clears M itself because by then M holds the previous piece's
        ' row.
        Dim M As Integer

        'Set ToolTips
        Dim PToolTip(5) As String

        'Set Racial Bonuses
        If gstrRace = "Human" Or gstrRace = "Vampire" Then
            ' Strength adds its value as a percentage of the weapon's base damage. '/' is
            ' floating-point division, so with base minimum 8 and Str 20 the expression is 8 + 8 *
            ' 0.2 = 9.6 before it is stored. Races other than Human and Vampire skip this whole
            ' block, so their damage, defence and block fields are left as they were.
            gintMinDmg = gintWMinDmg + gintWMinDmg * (gintStr / 100)
            ' Maximum damage follows the same rule: base 12 with Str 20 gives 12 + 2.4 = 14.4
            ' before storing.
            gintMaxDmg = gintWMaxDmg + gintWMaxDmg * (gintStr / 100)
            ' This test and the one below check Enabled = True and Enabled = False, so exactly one
            ' of the two defence formulas runs on every pass through this block.
            If lblShield.Enabled Then
                ' Dexterity scales the summed armour, helmet and shield defence by the same
                ' percentage rule. Example: 10 + 5 + 5 = 20 with Dex 10 gives 20 + 2 = 22. The
                ' Enabled state of lblShield (an unusable shield is disabled) decides whether
                ' shield defence counts.
                gintDefense = gintADef + gintHDef + gintSDef + (gintADef + gintHDef + gintSDef) * (gintDex / 100)
            End If
            If lblShield.Enabled = False Then
                ' Without a usable shield only armour and helmet are summed and scaled. For
                ' example, 10 + 5 with Dex 10 gives 15 + 1.5 = 16.5 before storing.
                gintDefense = gintADef + gintHDef + (gintADef + gintHDef) * (gintDex / 100)
            End If
            ' Block is copied from the shield unscaled. It is set whether or not lblShield is
            ' enabled.
            gintBlock = gintSBlock
        End If

        'Check boundaries
        If gintLife < 0 Then
            ' Life is pulled into the range 0 to gintMaxLife before any label is written, so
            ' lblLife at the end shows the clamped value. The lower check runs first, so if the
            ' two bounds ever conflict the upper one decides.
            gintLife = 0
        End If
        If gintLife > gintMaxLife Then
            ' For example, life 130 against a maximum of 120 becomes 120, while life -5 would
            ' already have been raised to 0 by the check above.
            gintLife = gintMaxLife
        End If
        If gintMana < 0 Then
            ' Mana gets the same two-sided clamp against gintMaxMana. The result is what lblMana
            ' shows at the end of the method.
            gintMana = 0
        End If
        If gintMana > gintMaxMana Then
            gintMana = gintMaxMana
        End If

        'Set Colour
        lblWeapon.ForeColor = Color.Black
        ' All five controls are reset to black first. An item whose magic code is not 1, 2 or 3
        ' therefore shows black rather than keeping the colour from the previous call.
        lblArmor.ForeColor = Color.Black
        lblHelmet.ForeColor = Color.Black
        lblShield.ForeColor = Color.Black
        cboItem.ForeColor = Color.Black
        ' The magic codes map 1 to Blue, 2 to DarkRed and 3 to DarkGreen, and the same mapping is
        ' repeated for armour, helmet, shield and the selected inventory entry. The Ifs are
        ' separate, but the codes exclude each other, so each control is recoloured at most once.
        If gintWMagic = 1 Then
            lblWeapon.ForeColor = Color.Blue
        End If
        If gintWMagic = 2 Then
            lblWeapon.ForeColor = Color.DarkRed
        End If
        If gintWMagic = 3 Then
            lblWeapon.ForeColor = Color.DarkGreen
        End If
        If gintAMagic = 1 Then
            lblArmor.ForeColor = Color.Blue
        End If
        If gintAMagic = 2 Then
            lblArmor.ForeColor = Color.DarkRed
        End If
        If gintAMagic = 3 Then
            lblArmor.ForeColor = Color.DarkGreen
        End If
        If gintHMagic = 1 Then
            lblHelmet.ForeColor = Color.Blue
        End If
        If gintHMagic = 2 Then
            lblHelmet.ForeColor = Color.DarkRed
        End If
        If gintHMagic = 3 Then
            lblHelmet.ForeColor = Color.DarkGreen
        End If
        If gintSMagic = 1 Then
            lblShield.ForeColor = Color.Blue
        End If
        If gintSMagic = 2 Then
            lblShield.ForeColor = Color.DarkRed
        End If
        If gintSMagic = 3 Then
            lblShield.ForeColor = Color.DarkGreen
        End If
        ' intCycleItem is the selected inventory index, and 0 means nothing is selected. The magic
        ' lookup is skipped in that case, so gintItemMagic(0) is never read for colour.
        If intCycleItem > 0 Then
            If gintItemMagic(intCycleItem) = 1 Then
                cboItem.ForeColor = Color.Blue
            End If
            If gintItemMagic(intCycleItem) = 2 Then
                cboItem.ForeColor = Color.DarkRed
            End If
            If gintItemMagic(intCycleItem) = 3 Then
                cboItem.ForeColor = Color.DarkGreen
            End If
        End If

        'cboItems
        If intCycleItem = 0 Then
            ' With no selection the combo box text is blanked, but its tooltip is not touched and
            ' keeps whatever was set on an earlier call.
            cboItem.Text = ""
        Else
            ' The combo text comes from the inventory name array at the same index used for the
            ' colour above.
            cboItem.Text = gstrInventory(intCycleItem)
            ' The chain tests mod slots from 5 downward, so the highest slot with a type decides
            ' how many mod lines appear, and every lower slot is printed whether or not it has a
            ' type. For example, types in slots 1 and 2 only reach the slot-2 branch and give four
            ' lines: name, item type, then two 'type value' lines.
            If gstrItemModType(intCycleItem, 5) <> "" Then
                ToolTip.SetToolTip(cboItem, gstrInventory(intCycleItem) & vbNewLine & gstrItemType(intCycleItem) & vbNewLine & gstrItemModType(intCycleItem, 1) & " " & gintItemMod(intCycleItem, 1) & vbNewLine & gstrItemModType(intCycleItem, 2) & " " & gintItemMod(intCycleItem, 2) & vbNewLine & gstrItemModType(intCycleItem, 3) & " " & gintItemMod(intCycleItem, 3) & vbNewLine & gstrItemModType(intCycleItem, 4) & " " & gintItemMod(intCycleItem, 4) & vbNewLine & gstrItemModType(intCycleItem, 5) & " " & gintItemMod(intCycleItem, 5))
            ElseIf gstrItemModType(intCycleItem, 4) <> "" Then
                ToolTip.SetToolTip(cboItem, gstrInventory(intCycleItem) & vbNewLine & gstrItemType(intCycleItem) & vbNewLine & gstrItemModType(intCycleItem, 1) & " " & gintItemMod(intCycleItem, 1) & vbNewLine & gstrItemModType(intCycleItem, 2) & " " & gintItemMod(intCycleItem, 2) & vbNewLine & gstrItemModType(intCycleItem, 3) & " " & gintItemMod(intCycleItem, 3) & vbNewLine & gstrItemModType(intCycleItem, 4) & " " & gintItemMod(intCycleItem, 4))
            ElseIf gstrItemModType(intCycleItem, 3) <> "" Then
                ToolTip.SetToolTip(cboItem, gstrInventory(intCycleItem) & vbNewLine & gstrItemType(intCycleItem) & vbNewLine & gstrItemModType(intCycleItem, 1) & " " & gintItemMod(intCycleItem, 1) & vbNewLine & gstrItemModType(intCycleItem, 2) & " " & gintItemMod(intCycleItem, 2) & vbNewLine & gstrItemModType(intCycleItem, 3) & " " & gintItemMod(intCycleItem, 3))
            ElseIf gstrItemModType(intCycleItem, 2) <> "" Then
                ToolTip.SetToolTip(cboItem, gstrInventory(intCycleItem) & vbNewLine & gstrItemType(intCycleItem) & vbNewLine & gstrItemModType(intCycleItem, 1) & " " & gintItemMod(intCycleItem, 1) & vbNewLine & gstrItemModType(intCycleItem, 2) & " " & gintItemMod(intCycleItem, 2))
            ElseIf gstrItemModType(intCycleItem, 1) <> "" Then
                ToolTip.SetToolTip(cboItem, gstrInventory(intCycleItem) & vbNewLine & gstrItemType(intCycleItem) & vbNewLine & gstrItemModType(intCycleItem, 1) & " " & gintItemMod(intCycleItem, 1))
            Else
                ' An entry with no mod types shows only its name and item type.
                ToolTip.SetToolTip(cboItem, gstrInventory(intCycleItem) & vbNewLine & gstrItemType(intCycleItem))
            End If
        End If

        'Find weapon's location on the Database
        For L = 1 To 31
            ' All 31 weapon rows are compared and the loop does not stop on a match, so a name
            ' that appears twice resolves to the later row.
            If gstrWType = gstrDataWeaponName(L) Then
                M = L
            End If
        Next L

        'Add mods
        For L = 1 To 5
            ' PToolTip(1) to PToolTip(5) hold one sentence per mod slot; element 0 is never used.
            ' The weapon, armour, helmet and shield passes all share the array, and an element is
            ' overwritten only when its slot's type matches one of these lists. Numbered variants
            ' such as Life2 or Life3 produce the same wording as the base name; only gintWMod(L)
            ' supplies a different number.
            If gstrWModType(L) = "Life" Or gstrWModType(L) = "Life2" Or gstrWModType(L) = "Life3" Then
                PToolTip(L) = "Adds " & gintWMod(L) & " Life"
            End If
            If gstrWModType(L) = "Mana" Or gstrWModType(L) = "Mana2" Or gstrWModType(L) = "Mana3" Then
                PToolTip(L) = "Adds " & gintWMod(L) & " Mana"
            End If
            If gstrWModType(L) = "Skill" Or gstrWModType(L) = "Skill2" Or gstrWModType(L) = "Skill3" Then
                ' Skill levels are the one count with no unit in the sentence. For example, value
                ' 2 reads 'Increases Skill Levels by 2'.
                PToolTip(L) = "Increases Skill Levels by " & gintWMod(L)
            End If
            If gstrWModType(L) = "Dmg" Or gstrWModType(L) = "Dmg2" Or gstrWModType(L) = "Dmg3" Or gstrWModType(L) = "Dmg4" Then
                ' Percentage mods append '%' to the number. For example, a Dmg3 slot with value 15
                ' reads 'Increases Weapon Damage by 15%'.
                PToolTip(L) = "Increases Weapon Damage by " & gintWMod(L) & "%"
            End If
            If gstrWModType(L) = "Def" Or gstrWModType(L) = "Def2" Or gstrWModType(L) = "Def3" Or gstrWModType(L) = "Def4" Then
                PToolTip(L) = "Increases Armor Defense by " & gintWMod(L) & "%"
            End If
            If gstrWModType(L) = "Str" Or gstrWModType(L) = "Str2" Or gstrWModType(L) = "Str3" Then
                PToolTip(L) = "Adds " & gintWMod(L) & " Strength"
            End If
            If gstrWModType(L) = "Dex" Or gstrWModType(L) = "Dex2" Or gstrWModType(L) = "Dex3" Then
                PToolTip(L) = "Adds " & gintWMod(L) & " Dexterity"
            End If
            If gstrWModType(L) = "Vit" Or gstrWModType(L) = "Vit2" Or gstrWModType(L) = "Vit3" Then
                PToolTip(L) = "Adds " & gintWMod(L) & " Vitality"
            End If
            If gstrWModType(L) = "Wis" Or gstrWModType(L) = "Wis2" Or gstrWModType(L) = "Wis3" Then
                PToolTip(L) = "Adds " & gintWMod(L) & " Wisdom"
            End If
            If gstrWModType(L) = "Cha" Or gstrWModType(L) = "Cha2" Or gstrWModType(L) = "Cha3" Then
                PToolTip(L) = "Adds " & gintWMod(L) & " Charisma"
            End If
            If gstrWModType(L) = "Move" Or gstrWModType(L) = "Move2" Or gstrWModType(L) = "Move3" Then
                PToolTip(L) = "Adds " & gintWMod(L) & " Extra Moves"
            End If
            If gstrWModType(L) = "Fire" Or gstrWModType(L) = "Fire2" Or gstrWModType(L) = "Fire3" Or gstrWModType(L) = "Fire4" Then
                PToolTip(L) = "Increases Fire Resistance by " & gintWMod(L) & "%"
            End If
            If gstrWModType(L) = "Ice" Or gstrWModType(L) = "Ice2" Or gstrWModType(L) = "Ice3" Or gstrWModType(L) = "Ice4" Then
                PToolTip(L) = "Increases Ice Resistance by " & gintWMod(L) & "%"
            End If
            If gstrWModType(L) = "Lit" Or gstrWModType(L) = "Lit2" Or gstrWModType(L) = "Lit3" Or gstrWModType(L) = "Lit4" Then
                PToolTip(L) = "Increases Lightning Resistance by " & gintWMod(L) & "%"
            End If
            If gstrWModType(L) = "Pois" Or gstrWModType(L) = "Pois2" Or gstrWModType(L) = "Pois3" Or gstrWModType(L) = "Pois4" Then
                PToolTip(L) = "Increases Poison Resistance by " & gintWMod(L) & "%"
            End If
            If gstrWModType(L) = "Block" Or gstrWModType(L) = "Block2" Or gstrWModType(L) = "Block3" Then
                ' Block puts the number first. For example, value 5 reads '5% Additional Chance to
                ' Block'.
                PToolTip(L) = gintWMod(L) & "% Additional Chance to Block"
            End If
            If gstrWModType(L) = "Exp" Or gstrWModType(L) = "Exp2" Or gstrWModType(L) = "Exp3" Then
                PToolTip(L) = "Increases Experience Gain by " & gintWMod(L) & "%"
            End If
            If gstrWModType(L) = "Abs" Or gstrWModType(L) = "Abs2" Or gstrWModType(L) = "Abs3" Then
                ' Absorb is a flat amount with no '%'. For example, value 3 reads 'Absorbs 3
                ' Physical Damage'.
                PToolTip(L) = "Absorbs " & gintWMod(L) & " Physical Damage"
            End If
            If gstrWModType(L) = "Magic" Or gstrWModType(L) = "Magic2" Or gstrWModType(L) = "Magic3" Then
                PToolTip(L) = "Increases Magical Finds by " & gintWMod(L) & "%"
            End If
        Next L

        'Weapon
        If gstrWModType(5) <> "" Then
            ' The weapon tooltip uses the same highest-filled-slot chain as the inventory entry.
            ' It shows the weapon's base damage range, not the strength-adjusted figures in
            ' lblDmg. The strength and dexterity requirements come from table row M found above.
            ToolTip.SetToolTip(lblWeapon, gstrWeapon & vbNewLine & gstrWType & vbNewLine & "Dmg: " & gintWMinDmg & "-" & gintWMaxDmg & vbNewLine & "Req. Str/Dex: " & gintDataWeaponStr(M) & "/" & gintDataWeaponDex(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3) & vbNewLine & PToolTip(4) & vbNewLine & PToolTip(5))
        ElseIf gstrWModType(4) <> "" Then
            ToolTip.SetToolTip(lblWeapon, gstrWeapon & vbNewLine & gstrWType & vbNewLine & "Dmg: " & gintWMinDmg & "-" & gintWMaxDmg & vbNewLine & "Req. Str/Dex: " & gintDataWeaponStr(M) & "/" & gintDataWeaponDex(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3) & vbNewLine & PToolTip(4))
        ElseIf gstrWModType(3) <> "" Then
            ToolTip.SetToolTip(lblWeapon, gstrWeapon & vbNewLine & gstrWType & vbNewLine & "Dmg: " & gintWMinDmg & "-" & gintWMaxDmg & vbNewLine & "Req. Str/Dex: " & gintDataWeaponStr(M) & "/" & gintDataWeaponDex(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3))
        ElseIf gstrWModType(2) <> "" Then
            ToolTip.SetToolTip(lblWeapon, gstrWeapon & vbNewLine & gstrWType & vbNewLine & "Dmg: " & gintWMinDmg & "-" & gintWMaxDmg & vbNewLine & "Req. Str/Dex: " & gintDataWeaponStr(M) & "/" & gintDataWeaponDex(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2))
        ElseIf gstrWModType(1) <> "" Then
            ToolTip.SetToolTip(lblWeapon, gstrWeapon & vbNewLine & gstrWType & vbNewLine & "Dmg: " & gintWMinDmg & "-" & gintWMaxDmg & vbNewLine & "Req. Str/Dex: " & gintDataWeaponStr(M) & "/" & gintDataWeaponDex(M) & vbNewLine & PToolTip(1))
        Else
            ' A weapon without mods ends its tooltip at the requirement line.
            ToolTip.SetToolTip(lblWeapon, gstrWeapon & vbNewLine & gstrWType & vbNewLine & "Dmg: " & gintWMinDmg & "-" & gintWMaxDmg & vbNewLine & "Req. Str/Dex: " & gintDataWeaponStr(M) & "/" & gintDataWeaponDex(M))
        End If
        'Find armor's location on the Database
        M = 0
        ' M is cleared before the armour search so that a failed match cannot reuse the weapon's
        ' row for the armour requirement.
        For L = 1 To 13
            ' The bound 13 must cover the armour table. If no name matches, M stays 0.
            If gstrAType = gstrDataArmorName(L) Then
                M = L
            End If
        Next L

        'Add mods
        For L = 1 To 5
            ' The armour pass rebuilds PToolTip from gstrAModType and gintAMod with the same
            ' wording as the weapon pass. As before, an element changes only when its slot's type
            ' is recognised.
            If gstrAModType(L) = "Life" Or gstrAModType(L) = "Life2" Or gstrAModType(L) = "Life3" Then
                PToolTip(L) = "Adds " & gintAMod(L) & " Life"
            End If
            If gstrAModType(L) = "Mana" Or gstrAModType(L) = "Mana2" Or gstrAModType(L) = "Mana3" Then
                PToolTip(L) = "Adds " & gintAMod(L) & " Mana"
            End If
            If gstrAModType(L) = "Skill" Or gstrAModType(L) = "Skill2" Or gstrAModType(L) = "Skill3" Then
                PToolTip(L) = "Increases Skill Levels by " & gintAMod(L)
            End If
            If gstrAModType(L) = "Dmg" Or gstrAModType(L) = "Dmg2" Or gstrAModType(L) = "Dmg3" Or gstrAModType(L) = "Dmg4" Then
                PToolTip(L) = "Increases Weapon Damage by " & gintAMod(L) & "%"
            End If
            If gstrAModType(L) = "Def" Or gstrAModType(L) = "Def2" Or gstrAModType(L) = "Def3" Or gstrAModType(L) = "Def4" Then
                PToolTip(L) = "Increases Armor Defense by " & gintAMod(L) & "%"
            End If
            If gstrAModType(L) = "Str" Or gstrAModType(L) = "Str2" Or gstrAModType(L) = "Str3" Then
                PToolTip(L) = "Adds " & gintAMod(L) & " Strength"
            End If
            If gstrAModType(L) = "Dex" Or gstrAModType(L) = "Dex2" Or gstrAModType(L) = "Dex3" Then
                PToolTip(L) = "Adds " & gintAMod(L) & " Dexterity"
            End If
            If gstrAModType(L) = "Vit" Or gstrAModType(L) = "Vit2" Or gstrAModType(L) = "Vit3" Then
                PToolTip(L) = "Adds " & gintAMod(L) & " Vitality"
            End If
            If gstrAModType(L) = "Wis" Or gstrAModType(L) = "Wis2" Or gstrAModType(L) = "Wis3" Then
                PToolTip(L) = "Adds " & gintAMod(L) & " Wisdom"
            End If
            If gstrAModType(L) = "Cha" Or gstrAModType(L) = "Cha2" Or gstrAModType(L) = "Cha3" Then
                PToolTip(L) = "Adds " & gintAMod(L) & " Charisma"
            End If
            If gstrAModType(L) = "Move" Or gstrAModType(L) = "Move2" Or gstrAModType(L) = "Move3" Then
                PToolTip(L) = "Adds " & gintAMod(L) & " Extra Moves"
            End If
            If gstrAModType(L) = "Fire" Or gstrAModType(L) = "Fire2" Or gstrAModType(L) = "Fire3" Or gstrAModType(L) = "Fire4" Then
                PToolTip(L) = "Increases Fire Resistance by " & gintAMod(L) & "%"
            End If
            If gstrAModType(L) = "Ice" Or gstrAModType(L) = "Ice2" Or gstrAModType(L) = "Ice3" Or gstrAModType(L) = "Ice4" Then
                PToolTip(L) = "Increases Ice Resistance by " & gintAMod(L) & "%"
            End If
            If gstrAModType(L) = "Lit" Or gstrAModType(L) = "Lit2" Or gstrAModType(L) = "Lit3" Or gstrAModType(L) = "Lit4" Then
                PToolTip(L) = "Increases Lightning Resistance by " & gintAMod(L) & "%"
            End If
            If gstrAModType(L) = "Pois" Or gstrAModType(L) = "Pois2" Or gstrAModType(L) = "Pois3" Or gstrAModType(L) = "Pois4" Then
                PToolTip(L) = "Increases Poison Resistance by " & gintAMod(L) & "%"
            End If
            If gstrAModType(L) = "Block" Or gstrAModType(L) = "Block2" Or gstrAModType(L) = "Block3" Then
                PToolTip(L) = gintAMod(L) & "% Additional Chance to Block"
            End If
            If gstrAModType(L) = "Exp" Or gstrAModType(L) = "Exp2" Or gstrAModType(L) = "Exp3" Then
                PToolTip(L) = "Increases Experience Gain by " & gintAMod(L) & "%"
            End If
            If gstrAModType(L) = "Abs" Or gstrAModType(L) = "Abs2" Or gstrAModType(L) = "Abs3" Then
                PToolTip(L) = "Absorbs " & gintAMod(L) & " Physical Damage"
            End If
            If gstrAModType(L) = "Magic" Or gstrAModType(L) = "Magic2" Or gstrAModType(L) = "Magic3" Then
                PToolTip(L) = "Increases Magical Finds by " & gintAMod(L) & "%"
            End If
        Next L
        'Armor
        If gstrAModType(5) <> "" Then
            ' The armour tooltip shows the armour's own gintADef, not the combined,
            ' dexterity-scaled gintDefense. It lists only a strength requirement, taken from
            ' armour row M.
            ToolTip.SetToolTip(lblArmor, gstrArmor & vbNewLine & gstrAType & vbNewLine & "Defense: " & gintADef & vbNewLine & "Req. Str: " & gintDataArmorStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3) & vbNewLine & PToolTip(4) & vbNewLine & PToolTip(5))
        ElseIf gstrAModType(4) <> "" Then
            ToolTip.SetToolTip(lblArmor, gstrArmor & vbNewLine & gstrAType & vbNewLine & "Defense: " & gintADef & vbNewLine & "Req. Str: " & gintDataArmorStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3) & vbNewLine & PToolTip(4))
        ElseIf gstrAModType(3) <> "" Then
            ToolTip.SetToolTip(lblArmor, gstrArmor & vbNewLine & gstrAType & vbNewLine & "Defense: " & gintADef & vbNewLine & "Req. Str: " & gintDataArmorStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3))
        ElseIf gstrAModType(2) <> "" Then
            ToolTip.SetToolTip(lblArmor, gstrArmor & vbNewLine & gstrAType & vbNewLine & "Defense: " & gintADef & vbNewLine & "Req. Str: " & gintDataArmorStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2))
        ElseIf gstrAModType(1) <> "" Then
            ToolTip.SetToolTip(lblArmor, gstrArmor & vbNewLine & gstrAType & vbNewLine & "Defense: " & gintADef & vbNewLine & "Req. Str: " & gintDataArmorStr(M) & vbNewLine & PToolTip(1))
        Else
            ' Armour without mods ends its tooltip at the strength requirement.
            ToolTip.SetToolTip(lblArmor, gstrArmor & vbNewLine & gstrAType & vbNewLine & "Defense: " & gintADef & vbNewLine & "Req. Str: " & gintDataArmorStr(M))
        End If

        'Find helmet's location on the Database
        M = 0
        ' M is cleared here so that the armour row cannot carry over into the helmet requirement
        ' when no helmet name matches.
        For L = 1 To 7
            ' This is the same lookup over 7 helmet rows. On no match, M stays 0.
            If gstrHType = gstrDataHelmetName(L) Then
                M = L
            End If
        Next L

        'Add mods
        For L = 1 To 5
            ' The helmet pass fills PToolTip from gstrHModType and gintHMod, using the same type
            ' lists and wording as the other pieces.
            If gstrHModType(L) = "Life" Or gstrHModType(L) = "Life2" Or gstrHModType(L) = "Life3" Then
                PToolTip(L) = "Adds " & gintHMod(L) & " Life"
            End If
            If gstrHModType(L) = "Mana" Or gstrHModType(L) = "Mana2" Or gstrHModType(L) = "Mana3" Then
                PToolTip(L) = "Adds " & gintHMod(L) & " Mana"
            End If
            If gstrHModType(L) = "Skill" Or gstrHModType(L) = "Skill2" Or gstrHModType(L) = "Skill3" Then
                PToolTip(L) = "Increases Skill Levels by " & gintHMod(L)
            End If
            If gstrHModType(L) = "Dmg" Or gstrHModType(L) = "Dmg2" Or gstrHModType(L) = "Dmg3" Or gstrHModType(L) = "Dmg4" Then
                PToolTip(L) = "Increases Weapon Damage by " & gintHMod(L) & "%"
            End If
            If gstrHModType(L) = "Def" Or gstrHModType(L) = "Def2" Or gstrHModType(L) = "Def3" Or gstrHModType(L) = "Def4" Then
                PToolTip(L) = "Increases Armor Defense by " & gintHMod(L) & "%"
            End If
            If gstrHModType(L) = "Str" Or gstrHModType(L) = "Str2" Or gstrHModType(L) = "Str3" Then
                PToolTip(L) = "Adds " & gintHMod(L) & " Strength"
            End If
            If gstrHModType(L) = "Dex" Or gstrHModType(L) = "Dex2" Or gstrHModType(L) = "Dex3" Then
                PToolTip(L) = "Adds " & gintHMod(L) & " Dexterity"
            End If
            If gstrHModType(L) = "Vit" Or gstrHModType(L) = "Vit2" Or gstrHModType(L) = "Vit3" Then
                PToolTip(L) = "Adds " & gintHMod(L) & " Vitality"
            End If
            If gstrHModType(L) = "Wis" Or gstrHModType(L) = "Wis2" Or gstrHModType(L) = "Wis3" Then
                PToolTip(L) = "Adds " & gintHMod(L) & " Wisdom"
            End If
            If gstrHModType(L) = "Cha" Or gstrHModType(L) = "Cha2" Or gstrHModType(L) = "Cha3" Then
                PToolTip(L) = "Adds " & gintHMod(L) & " Charisma"
            End If
            If gstrHModType(L) = "Move" Or gstrHModType(L) = "Move2" Or gstrHModType(L) = "Move3" Then
                PToolTip(L) = "Adds " & gintHMod(L) & " Extra Moves"
            End If
            If gstrHModType(L) = "Fire" Or gstrHModType(L) = "Fire2" Or gstrHModType(L) = "Fire3" Or gstrHModType(L) = "Fire4" Then
                PToolTip(L) = "Increases Fire Resistance by " & gintHMod(L) & "%"
            End If
            If gstrHModType(L) = "Ice" Or gstrHModType(L) = "Ice2" Or gstrHModType(L) = "Ice3" Or gstrHModType(L) = "Ice4" Then
                PToolTip(L) = "Increases Ice Resistance by " & gintHMod(L) & "%"
            End If
            If gstrHModType(L) = "Lit" Or gstrHModType(L) = "Lit2" Or gstrHModType(L) = "Lit3" Or gstrHModType(L) = "Lit4" Then
                PToolTip(L) = "Increases Lightning Resistance by " & gintHMod(L) & "%"
            End If
            If gstrHModType(L) = "Pois" Or gstrHModType(L) = "Pois2" Or gstrHModType(L) = "Pois3" Or gstrHModType(L) = "Pois4" Then
                PToolTip(L) = "Increases Poison Resistance by " & gintHMod(L) & "%"
            End If
            If gstrHModType(L) = "Block" Or gstrHModType(L) = "Block2" Or gstrHModType(L) = "Block3" Then
                PToolTip(L) = gintHMod(L) & "% Additional Chance to Block"
            End If
            If gstrHModType(L) = "Exp" Or gstrHModType(L) = "Exp2" Or gstrHModType(L) = "Exp3" Then
                PToolTip(L) = "Increases Experience Gain by " & gintHMod(L) & "%"
            End If
            If gstrHModType(L) = "Abs" Or gstrHModType(L) = "Abs2" Or gstrHModType(L) = "Abs3" Then
                PToolTip(L) = "Absorbs " & gintHMod(L) & " Physical Damage"
            End If
            If gstrHModType(L) = "Magic" Or gstrHModType(L) = "Magic2" Or gstrHModType(L) = "Magic3" Then
                PToolTip(L) = "Increases Magical Finds by " & gintHMod(L) & "%"
            End If
        Next L
        'Helmet
        If gstrHModType(5) <> "" Then
            ' The helmet tooltip mirrors the armour one, using gintHDef and the strength
            ' requirement from helmet row M.
            ToolTip.SetToolTip(lblHelmet, gstrHelmet & vbNewLine & gstrHType & vbNewLine & "Defense: " & gintHDef & vbNewLine & "Req. Str: " & gintDataHelmetStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3) & vbNewLine & PToolTip(4) & vbNewLine & PToolTip(5))
        ElseIf gstrHModType(4) <> "" Then
            ToolTip.SetToolTip(lblHelmet, gstrHelmet & vbNewLine & gstrHType & vbNewLine & "Defense: " & gintHDef & vbNewLine & "Req. Str: " & gintDataHelmetStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3) & vbNewLine & PToolTip(4))
        ElseIf gstrHModType(3) <> "" Then
            ToolTip.SetToolTip(lblHelmet, gstrHelmet & vbNewLine & gstrHType & vbNewLine & "Defense: " & gintHDef & vbNewLine & "Req. Str: " & gintDataHelmetStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3))
        ElseIf gstrHModType(2) <> "" Then
            ToolTip.SetToolTip(lblHelmet, gstrHelmet & vbNewLine & gstrHType & vbNewLine & "Defense: " & gintHDef & vbNewLine & "Req. Str: " & gintDataHelmetStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2))
        ElseIf gstrHModType(1) <> "" Then
            ToolTip.SetToolTip(lblHelmet, gstrHelmet & vbNewLine & gstrHType & vbNewLine & "Defense: " & gintHDef & vbNewLine & "Req. Str: " & gintDataHelmetStr(M) & vbNewLine & PToolTip(1))
        Else
            ToolTip.SetToolTip(lblHelmet, gstrHelmet & vbNewLine & gstrHType & vbNewLine & "Defense: " & gintHDef & vbNewLine & "Req. Str: " & gintDataHelmetStr(M))
        End If

        'Find shield's location on the Database
        M = 0
        ' M is cleared here so that the helmet row cannot carry over into the shield requirement.
        For L = 1 To 5
            ' This is the same lookup over 5 shield rows. On no match, M stays 0.
            If gstrSType = gstrDataShieldName(L) Then
                M = L
            End If
        Next L

        'Add mods
        For L = 1 To 5
            ' The shield pass fills PToolTip from gstrSModType and gintSMod in the same way as the
            ' other pieces.
            If gstrSModType(L) = "Life" Or gstrSModType(L) = "Life2" Or gstrSModType(L) = "Life3" Then
                PToolTip(L) = "Adds " & gintSMod(L) & " Life"
            End If
            If gstrSModType(L) = "Mana" Or gstrSModType(L) = "Mana2" Or gstrSModType(L) = "Mana3" Then
                PToolTip(L) = "Adds " & gintSMod(L) & " Mana"
            End If
            If gstrSModType(L) = "Skill" Or gstrSModType(L) = "Skill2" Or gstrSModType(L) = "Skill3" Then
                PToolTip(L) = "Increases Skill Levels by " & gintSMod(L)
            End If
            If gstrSModType(L) = "Dmg" Or gstrSModType(L) = "Dmg2" Or gstrSModType(L) = "Dmg3" Or gstrSModType(L) = "Dmg4" Then
                PToolTip(L) = "Increases Weapon Damage by " & gintSMod(L) & "%"
            End If
            If gstrSModType(L) = "Def" Or gstrSModType(L) = "Def2" Or gstrSModType(L) = "Def3" Or gstrSModType(L) = "Def4" Then
                PToolTip(L) = "Increases Armor Defense by " & gintSMod(L) & "%"
            End If
            If gstrSModType(L) = "Str" Or gstrSModType(L) = "Str2" Or gstrSModType(L) = "Str3" Then
                PToolTip(L) = "Adds " & gintSMod(L) & " Strength"
            End If
            If gstrSModType(L) = "Dex" Or gstrSModType(L) = "Dex2" Or gstrSModType(L) = "Dex3" Then
                PToolTip(L) = "Adds " & gintSMod(L) & " Dexterity"
            End If
            If gstrSModType(L) = "Vit" Or gstrSModType(L) = "Vit2" Or gstrSModType(L) = "Vit3" Then
                PToolTip(L) = "Adds " & gintSMod(L) & " Vitality"
            End If
            If gstrSModType(L) = "Wis" Or gstrSModType(L) = "Wis2" Or gstrSModType(L) = "Wis3" Then
                PToolTip(L) = "Adds " & gintSMod(L) & " Wisdom"
            End If
            If gstrSModType(L) = "Cha" Or gstrSModType(L) = "Cha2" Or gstrSModType(L) = "Cha3" Then
                PToolTip(L) = "Adds " & gintSMod(L) & " Charisma"
            End If
            If gstrSModType(L) = "Move" Or gstrSModType(L) = "Move2" Or gstrSModType(L) = "Move3" Then
                PToolTip(L) = "Adds " & gintSMod(L) & " Extra Moves"
            End If
            If gstrSModType(L) = "Fire" Or gstrSModType(L) = "Fire2" Or gstrSModType(L) = "Fire3" Or gstrSModType(L) = "Fire4" Then
                PToolTip(L) = "Increases Fire Resistance by " & gintSMod(L) & "%"
            End If
            If gstrSModType(L) = "Ice" Or gstrSModType(L) = "Ice2" Or gstrSModType(L) = "Ice3" Or gstrSModType(L) = "Ice4" Then
                PToolTip(L) = "Increases Ice Resistance by " & gintSMod(L) & "%"
            End If
            If gstrSModType(L) = "Lit" Or gstrSModType(L) = "Lit2" Or gstrSModType(L) = "Lit3" Or gstrSModType(L) = "Lit4" Then
                PToolTip(L) = "Increases Lightning Resistance by " & gintSMod(L) & "%"
            End If
            If gstrSModType(L) = "Pois" Or gstrSModType(L) = "Pois2" Or gstrSModType(L) = "Pois3" Or gstrSModType(L) = "Pois4" Then
                PToolTip(L) = "Increases Poison Resistance by " & gintSMod(L) & "%"
            End If
            If gstrSModType(L) = "Block" Or gstrSModType(L) = "Block2" Or gstrSModType(L) = "Block3" Then
                PToolTip(L) = gintSMod(L) & "% Additional Chance to Block"
            End If
            If gstrSModType(L) = "Exp" Or gstrSModType(L) = "Exp2" Or gstrSModType(L) = "Exp3" Then
                PToolTip(L) = "Increases Experience Gain by " & gintSMod(L) & "%"
            End If
            If gstrSModType(L) = "Abs" Or gstrSModType(L) = "Abs2" Or gstrSModType(L) = "Abs3" Then
                PToolTip(L) = "Absorbs " & gintSMod(L) & " Physical Damage"
            End If
            If gstrSModType(L) = "Magic" Or gstrSModType(L) = "Magic2" Or gstrSModType(L) = "Magic3" Then
                PToolTip(L) = "Increases Magical Finds by " & gintSMod(L) & "%"
            End If
        Next L
        'Shield
        If gstrSModType(5) <> "" Then
            ' The shield tooltip is the only one with a block line. It shows the raw gintSBlock
            ' percentage, which is the value copied into gintBlock for Human and Vampire
            ' characters. The tooltip is built whether or not lblShield is enabled.
            ToolTip.SetToolTip(lblShield, gstrShield & vbNewLine & gstrSType & vbNewLine & "Defense: " & gintSDef & vbNewLine & "Block: " & gintSBlock & "%" & vbNewLine & "Req. Str: " & gintDataShieldStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3) & vbNewLine & PToolTip(4) & vbNewLine & PToolTip(5))
        ElseIf gstrSModType(4) <> "" Then
            ToolTip.SetToolTip(lblShield, gstrShield & vbNewLine & gstrSType & vbNewLine & "Defense: " & gintSDef & vbNewLine & "Block: " & gintSBlock & "%" & vbNewLine & "Req. Str: " & gintDataShieldStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3) & vbNewLine & PToolTip(4))
        ElseIf gstrSModType(3) <> "" Then
            ToolTip.SetToolTip(lblShield, gstrShield & vbNewLine & gstrSType & vbNewLine & "Defense: " & gintSDef & vbNewLine & "Block: " & gintSBlock & "%" & vbNewLine & "Req. Str: " & gintDataShieldStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2) & vbNewLine & PToolTip(3))
        ElseIf gstrSModType(2) <> "" Then
            ToolTip.SetToolTip(lblShield, gstrShield & vbNewLine & gstrSType & vbNewLine & "Defense: " & gintSDef & vbNewLine & "Block: " & gintSBlock & "%" & vbNewLine & "Req. Str: " & gintDataShieldStr(M) & vbNewLine & PToolTip(1) & vbNewLine & PToolTip(2))
        ElseIf gstrSModType(1) <> "" Then
            ToolTip.SetToolTip(lblShield, gstrShield & vbNewLine & gstrSType & vbNewLine & "Defense: " & gintSDef & vbNewLine & "Block: " & gintSBlock & "%" & vbNewLine & "Req. Str: " & gintDataShieldStr(M) & vbNewLine & PToolTip(1))
        Else
            ToolTip.SetToolTip(lblShield, gstrShield & vbNewLine & gstrSType & vbNewLine & "Defense: " & gintSDef & vbNewLine & "Block: " & gintSBlock & "%" & vbNewLine & "Req. Str: " & gintDataShieldStr(M))
        End If

        'Labels
        lblDmg.Text = "Damage " & gintMinDmg & "-" & gintMaxDmg
        ' The damage label shows the race-adjusted minimum and maximum computed at the top of the
        ' method. Its tooltip shows gintRange, which this method reads but does not compute.
        ToolTip.SetToolTip(lblDmg, "Range " & gintRange)
        lblDefense.Text = "Defense " & gintDefense
        ' Block is shown only as the defence label's tooltip; for example, gintBlock 20 reads
        ' 'Block 20%'.
        ToolTip.SetToolTip(lblDefense, "Block " & gintBlock & "%")
        lblName.Text = gstrName
        lblRace.Text = gstrRace
        lblLevel.Text = "Lvl " & gintCLevel
        ' Experience is shown as the current value over the next-level threshold, for example
        ' 'Exp: 340/500'.
        lblExp.Text = "Exp: " & gintExp & "/" & gintNextLevel
        ' Life and mana here are the values clamped near the top of the method.
        lblLife.Text = "Life: " & gintLife & "/" & gintMaxLife
        lblMana.Text = "Mana: " & gintMana & "/" & gintMaxMana
        ' The four equipment labels get their text here, after their colours and tooltips were set
        ' above.
        lblWeapon.Text = gstrWeapon
        lblArmor.Text = gstrArmor
        lblHelmet.Text = gstrHelmet
        lblShield.Text = gstrShield
        lblFloor.Text = "Floor: " & gintFloor
        lblMoves.Text = "Moves: " & gintMoves
        ' Resistances are written as stored with a '%' suffix; this method neither computes nor
        ' clamps them.
        lblFireRes.Text = gintFireRes & "%"
        lblIceRes.Text = gintIceRes & "%"
        lblLitRes.Text = gintLitRes & "%"
        lblPoisRes.Text = gintPoisRes & "%"
        ' Coordinates are written with the axis letter after the number, for example '12X' and
        ' '7Y'.
        lblX.Text = gintX & "X"
        lblY.Text = gintY & "Y"
        ' For Human, Vampire, Tormenter and Succubus the race tooltip depends on race and sex
        ' together. Tormenter is matched only with 'M' and Succubus only with 'F'. A race and sex
        ' pair that matches none of these Ifs leaves lblRace's tooltip as it was.
        If gstrRace = "Human" And gstrSex = "M" Then
            ToolTip.SetToolTip(lblRace, "Human Male")
        End If
        If gstrRace = "Human" And gstrSex = "F" Then
            ToolTip.SetToolTip(lblRace, "Human Female")
        End If
        If gstrRace = "Vampire" And gstrSex = "M" Then
            ToolTip.SetToolTip(lblRace, "Vampire")
        End If
        If gstrRace = "Vampire" And gstrSex = "F" Then
            ToolTip.SetToolTip(lblRace, "Vampiress")
        End If
        If gstrRace = "Tormenter" And gstrSex = "M" Then
            ToolTip.SetToolTip(lblRace, "Tormenter Demon")
        End If
        If gstrRace = "Succubus" And gstrSex = "F" Then
            ToolTip.SetToolTip(lblRace, "Succubus Demon")
        End If
        ' This race and the ones below get their tooltip whatever gstrSex holds.
        If gstrRace = "Bone Warrior" Then
            ToolTip.SetToolTip(lblRace, "Skeleton")
        End If
        If gstrRace = "Tormented Soul" Then
            ToolTip.SetToolTip(lblRace, "Zombie")
        End If
        ' Two different races share the 'Zombie' tooltip text.
        If gstrRace = "Mutant Corpse" Then
            ToolTip.SetToolTip(lblRace, "Zombie")
        End If
        If gstrRace = "Werewolf" Then
            ToolTip.SetToolTip(lblRace, "Greater Werewolf")
        End If

    End Sub

End Class
