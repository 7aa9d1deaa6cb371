' Drives the main form's inventory and cheat controls: cycling through the 20 inventory slots,
' dropping an item, equipping a weapon, armor or helmet, revealing the map, and round-tripping the
' character through Game.dat around a modal dialog. Every handler works on shared globals
' (gstrInventory, gintItemCategory, gstrItemType, the item magic and mod arrays, the equipped-item
' fields) and on cycle indexes that persist between clicks. The equip handlers swap all fields of
' the chosen slot with the equipped item, rebuild base values from a data table, apply percentage
' mods, rebuild the item list, then call UpdateEquipStats before UpdateStats.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes the character to Game.dat, shows frmAllCheat modally, then reads the file back into
	''' the globals, so the read order must match the write order field for field.
	''' </summary>
	Private Sub mnuTransform_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTransform.Click

        Dim frmAllCheat As New frmAllCheat
		Dim x As Integer

		' Declared without As, these locals are Object and take whatever type Input produces.
		Dim intCLevel
		Dim intExp
		Dim intStr
		Dim intDex
		Dim intVit
		Dim intWis
		Dim intCha
		' Bounds are 0 to 32; only 1 to 32 are used.
		Dim intSkill(32)
		Dim intSkillStr(32)
		Dim strName
		Dim strSex
		Dim strRace
		Dim intFloor As Integer
		Dim strFile As String

		strFile = "Game.dat"

		' Output mode creates or truncates the file, and Write emits comma-delimited fields in
		' this fixed order: name, sex, race, level, experience, the five attributes, floor, then
		' the skills.
		FileOpen(1, strFile, OpenMode.Output)
		Write(1, gstrName)
		Write(1, gstrSex)
		Write(1, gstrRace)
		Write(1, gintCLevel)
		Write(1, gintExp)
		Write(1, gintStr)
		Write(1, gintDex)
		Write(1, gintVit)
		Write(1, gintWis)
		Write(1, gintCha)
		Write(1, gintFloor)
		' Each of the 32 skills is written as a name followed by its value.
		For x = 1 To 32
			Write(1, gstrDataSkillName(x))
			Write(1, gintSkill(x))
		Next
		FileClose(1)
		' ShowDialog blocks, so the read-back runs only after the dialog closes and picks up
		' whatever Game.dat then holds.
		frmAllCheat.ShowDialog()
        FileOpen(1, strFile, OpenMode.Input)
		Input(1, strName)
		Input(1, strSex)
		Input(1, strRace)
		Input(1, intCLevel)
		Input(1, intExp)
		Input(1, intStr)
		Input(1, intDex)
		Input(1, intVit)
		Input(1, intWis)
		Input(1, intCha)
		Input(1, intFloor)
		For x = 1 To 32
			' Skill names are read only to step past them; only the values are copied back into
			' gintSkill.
			Input(1, intSkillStr(x))
			Input(1, intSkill(x))
		Next
		FileClose(1)

        gstrName = strName
        gstrSex = strSex
        gstrRace = strRace
        gintCLevel = intCLevel
        gintExp = intExp
        gintStr = intStr
        gintDex = intDex
        gintVit = intVit
        gintWis = intWis
        gintCha = intCha
        For x = 1 To 32
            gintSkill(x) = intSkill(x)
        Next

        ' The map is rebuilt only when the floor changed, e.g. floor 3 read back as 3 skips
        ' BuildMap and just reloads.
        If intFloor <> gintFloor Then
            gintFloor = intFloor
            BuildMap()
        End If
		' These refreshes run in every case so edited stats and the map display take effect.
		LoadMap()
		UpdateEquipStats()
		UpdateStats()
		UpdateUnitsMap()
        LoadUnitsOnMap()
	End Sub

	Private Sub mnuCheatStairs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCheatStairs.Click

		Dim x As Integer
		Dim y As Integer

		' Copies all 100 by 100 cells of gintLevel into gintMapSeen; the test reads gintLevel(y,
		' x), so lblSX gets the first index of a cell holding 16 and lblSY the second, and the
		' last such cell found wins.
		For y = 1 To 100
			For x = 1 To 100
				gintMapSeen(x, y) = gintLevel(x, y)
				If gintLevel(y, x) = 16 Then
					lblSX.Text = y
					lblSY.Text = x
				End If
			Next
		Next
		' Reuses the map button's handler to redraw with the revealed cells.
		btnMap_Click(sender, e)
	End Sub

	Private Sub btnInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInventory.Click

		' Delegates entirely to the game-view menu handler.
		mnuGameView_Click(sender, e)

	End Sub

	''' <summary>
	''' Advances intCycleItem to the next non-empty inventory slot, wrapping from 20 back to 1, or
	''' sets it to 0 when every slot is empty.
	''' </summary>
	Private Sub btnCycleItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCycleItem.Click
		Dim x As Integer
		Dim intFlag As Integer

		x = 0
		intFlag = 0
		Do
			x = x + 1
			intCycleItem = intCycleItem + 1
			' Example: from slot 19 with slot 20 empty and slot 1 filled, the index goes 20, then
			' wraps to 1 and stops.
			If intCycleItem > 20 Then
				intCycleItem = 1
			End If
			If gstrInventory(intCycleItem) <> "" Then
				intFlag = 1
			End If
		Loop Until intFlag = 1 Or x > 20
		If intFlag = 0 Then
			intCycleItem = 0
		End If
        UpdateStats()
		btnEndTurn.Focus()

	End Sub

	''' <summary>
	''' Selects the slot whose name matches the combo text; with duplicate names the highest slot
	''' wins, and with no match intCycleItem keeps its old value.
	''' </summary>
	Private Sub cboItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.TextChanged
		Dim x As Integer

		For x = 1 To 20
			If gstrInventory(x) = cboItem.Text Then
				intCycleItem = x
			End If
		Next
        UpdateStats()
	End Sub

	Private Sub btnDrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrop.Click
        ' Clears the slot at the current cycle index.
        gstrInventory(intCycleItem) = ""
        intCycleItem = 0
        ' If the text changes, TextChanged fires and its loop matches empty slots, so intCycleItem
        ' can end up at the highest empty slot instead of 0.
        cboItem.Text = ""

        ' Rebuilds the list from the non-empty slots only.
        cboItem.Items.Clear()
        For x = 1 To 20
            If gstrInventory(x) <> "" Then
                cboItem.Items.Add(gstrInventory(x))
            End If
        Next
    End Sub
	''' <summary>
	''' Finds the next weapon slot (category 1) after intCycleWeapon, wrapping past 20, and swaps it
	''' with the equipped weapon; with no weapon in inventory the index becomes 0 and nothing is
	''' swapped.
	''' </summary>
	Private Sub btnWeapon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeapon.Click
		Dim x As Integer
		Dim intFlag As Integer
		Dim intRightX As Integer '. These are the placeholders to swap data to and from.
		Dim intRightType As String

		x = 0
		intFlag = 0
		Do
			x = x + 1
			intCycleWeapon = intCycleWeapon + 1
			If intCycleWeapon > 20 Then
				intCycleWeapon = 1
			End If
			If gstrInventory(intCycleWeapon) <> "" And gintItemCategory(intCycleWeapon) = 1 Then
				intFlag = 1
			End If
		Loop Until intFlag = 1 Or x > 20
		If intFlag = 0 Then
			intCycleWeapon = 0
		End If
		If intFlag = 1 Then
			' Looks up the slot's type among 31 weapon data entries; the last match wins, and with
			' no match intRightX stays 0 and entry 0 is used.
			For x = 1 To 31
				If gstrItemType(intCycleWeapon) = gstrDataWeaponName(x) Then
					intRightX = x
				End If
			Next
            ' The slot receives the previously equipped weapon's name, so an empty gstrWeapon
            ' leaves the slot empty and it drops out of the cycles and the list.
            Dim stroldweapon As String
            stroldweapon = gstrWeapon
            gstrWeapon = gstrInventory(intCycleWeapon)
            gstrInventory(intCycleWeapon) = stroldweapon
            ' Base damage and range come from the data table for the new weapon type, before any
            ' mods.
            gintWMinDmg = gintDataWeaponMinDmg(intRightX)
            gintWMaxDmg = gintDataWeaponMaxDmg(intRightX)
            intRightType = gstrWType
            gintRange = gintDataWeaponRange(intRightX)
            gstrWType = gstrItemType(intCycleWeapon)
            gstrItemType(intCycleWeapon) = intRightType
            ' The slot keeps category 1 because it now holds the old weapon.
            gintItemCategory(intCycleWeapon) = 1 'Weapon
            Dim intoldmagic As Integer
            intoldmagic = gintWMagic
            gintWMagic = gintItemMagic(intCycleWeapon)
            gintItemMagic(intCycleWeapon) = intoldmagic
            ' Swaps all five mod type and value pairs between the equipped weapon and the slot.
            For x = 1 To 5
                Dim stroldmod As String
                Dim intoldmod As Integer
                stroldmod = gstrWModType(x)
                intoldmod = gintWMod(x)
                gstrWModType(x) = gstrItemModType(intCycleWeapon, x)
                gintWMod(x) = gintItemMod(intCycleWeapon, x)
                gstrItemModType(intCycleWeapon, x) = stroldmod
                gintItemMod(intCycleWeapon, x) = intoldmod
            Next 'Very simplifed here cause now I use [category].
            ' Each damage mod compounds on the running value: min 10 with a 20 mod gives 10 + 10 *
            ' 0.2 = 12, and a second 50 mod gives 12 + 12 * 0.5 = 18.
            If gstrWModType(1) = "Dmg" Or gstrWModType(1) = "Dmg2" Or gstrWModType(1) = "Dmg3" Or gstrWModType(1) = "Dmg4" Then
                gintWMinDmg = gintWMinDmg + gintWMinDmg * (gintWMod(1) / 100)
                gintWMaxDmg = gintWMaxDmg + gintWMaxDmg * (gintWMod(1) / 100)
            End If
            If gstrWModType(2) = "Dmg" Or gstrWModType(2) = "Dmg2" Or gstrWModType(2) = "Dmg3" Or gstrWModType(2) = "Dmg4" Then
                gintWMinDmg = gintWMinDmg + gintWMinDmg * (gintWMod(2) / 100)
                gintWMaxDmg = gintWMaxDmg + gintWMaxDmg * (gintWMod(2) / 100)
            End If
            If gstrWModType(3) = "Dmg" Or gstrWModType(3) = "Dmg2" Or gstrWModType(3) = "Dmg3" Or gstrWModType(3) = "Dmg4" Then
                gintWMinDmg = gintWMinDmg + gintWMinDmg * (gintWMod(3) / 100)
                gintWMaxDmg = gintWMaxDmg + gintWMaxDmg * (gintWMod(3) / 100)
            End If
            If gstrWModType(4) = "Dmg" Or gstrWModType(4) = "Dmg2" Or gstrWModType(4) = "Dmg3" Or gstrWModType(4) = "Dmg4" Then
                gintWMinDmg = gintWMinDmg + gintWMinDmg * (gintWMod(4) / 100)
                gintWMaxDmg = gintWMaxDmg + gintWMaxDmg * (gintWMod(4) / 100)
            End If
            If gstrWModType(5) = "Dmg" Or gstrWModType(5) = "Dmg2" Or gstrWModType(5) = "Dmg3" Or gstrWModType(5) = "Dmg4" Then
                gintWMinDmg = gintWMinDmg + gintWMinDmg * (gintWMod(5) / 100)
                gintWMaxDmg = gintWMaxDmg + gintWMaxDmg * (gintWMod(5) / 100)
            End If
            ' Controls are re-enabled first so a previous weapon's restrictions don't persist.
            btnAttack.Enabled = True 'Reset back to basic
            lblShield.Enabled = True
            lblWeapon.Enabled = True
            ' When strength or dexterity is below the weapon's requirement, attacking is disabled
            ' and damage drops to 1 to 2, overriding the mods above.
            If gintDataWeaponStr(intRightX) > gintStr Or gintDataWeaponDex(intRightX) > gintDex Then
                btnAttack.Enabled = False 'I should have strength in character table
                lblWeapon.Enabled = False
                gintWMinDmg = 1
                gintWMaxDmg = 2
            End If
            ' A two-handed weapon disables the shield label and zeroes shield block.
            If gintDataWeaponHands(intRightX) = 2 Then
                lblShield.Enabled = False
                gintSBlock = 0 'only one on Shield
            End If
        End If

        ' Rebuilds the item list so it shows the swapped-in old weapon.
        cboItem.Items.Clear()
        For x = 1 To 20
            If gstrInventory(x) <> "" Then
                cboItem.Items.Add(gstrInventory(x))
            End If
        Next

        UpdateEquipStats()
        UpdateStats()
	End Sub

	''' <summary>
	''' Same swap as the weapon handler for armor: category 2, 13 data entries, defence from
	''' gintDataArmorDef, and the map and units are reloaded afterwards.
	''' </summary>
	Private Sub btnArmor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArmor.Click
		Dim x As Integer
		Dim intFlag As Integer
		Dim intRightX As Integer '. These are the placeholders to swap data to and from.
		Dim intRightType As String

		x = 0
		intFlag = 0
		Do
			x = x + 1
			intCycleArmor = intCycleArmor + 1
			If intCycleArmor > 20 Then
				intCycleArmor = 1
			End If
			If gstrInventory(intCycleArmor) <> "" And gintItemCategory(intCycleArmor) = 2 Then
				intFlag = 1
			End If
		Loop Until intFlag = 1 Or x > 20
		If intFlag = 0 Then
			intCycleArmor = 0
		End If
		If intFlag = 1 Then
			' Last matching name wins; with no match intRightX stays 0.
			For x = 1 To 13
				If gstrItemType(intCycleArmor) = gstrDataArmorName(x) Then
					intRightX = x
				End If
			Next
            Dim stroldweapon As String
            stroldweapon = gstrArmor
            gstrArmor = gstrInventory(intCycleArmor)
            ' The slot receives the old armor name.
            gstrInventory(intCycleArmor) = stroldweapon
            gintADef = gintDataArmorDef(intRightX)
            intRightType = gstrAType
            gstrAType = gstrItemType(intCycleArmor)
            gstrItemType(intCycleArmor) = intRightType
            gintItemCategory(intCycleArmor) = 2
            Dim intoldmagic As Integer
            intoldmagic = gintAMagic
            gintAMagic = gintItemMagic(intCycleArmor)
            gintItemMagic(intCycleArmor) = intoldmagic
            For x = 1 To 5
                Dim stroldmod As String
                Dim intoldmod As Integer
                stroldmod = gstrAModType(x)
                intoldmod = gintAMod(x)
                gstrAModType(x) = gstrItemModType(intCycleArmor, x)
                gintAMod(x) = gintItemMod(intCycleArmor, x)
                gstrItemModType(intCycleArmor, x) = stroldmod
                gintItemMod(intCycleArmor, x) = intoldmod
            Next 'Very simplifed here
            ' Defence mods compound like the weapon's: defence 20 with a 10 mod becomes 20 + 20 *
            ' 0.1 = 22.
            If gstrAModType(1) = "Def" Or gstrAModType(1) = "Def2" Or gstrAModType(1) = "Def3" Or gstrAModType(1) = "Def4" Then
                gintADef = gintADef + gintADef * (gintAMod(1) / 100)
            End If
            If gstrAModType(2) = "Def" Or gstrAModType(2) = "Def2" Or gstrAModType(2) = "Def3" Or gstrAModType(2) = "Def4" Then
                gintADef = gintADef + gintADef * (gintAMod(2) / 100)
            End If
            If gstrAModType(3) = "Def" Or gstrAModType(3) = "Def2" Or gstrAModType(3) = "Def3" Or gstrAModType(3) = "Def4" Then
                gintADef = gintADef + gintADef * (gintAMod(3) / 100)
            End If
            If gstrAModType(4) = "Def" Or gstrAModType(4) = "Def2" Or gstrAModType(4) = "Def3" Or gstrAModType(4) = "Def4" Then
                gintADef = gintADef + gintADef * (gintAMod(4) / 100)
            End If
            If gstrAModType(5) = "Def" Or gstrAModType(5) = "Def2" Or gstrAModType(5) = "Def3" Or gstrAModType(5) = "Def4" Then
                gintADef = gintADef + gintADef * (gintAMod(5) / 100)
            End If

            lblArmor.Enabled = True 'Reset back to basic
            ' Below the strength requirement the armor gives no defence, overriding the mods.
            If gintDataArmorStr(intRightX) > gintStr Then
                lblArmor.Enabled = False
                gintADef = 0 'I should have strength in character table
            End If
        End If
        cboItem.Items.Clear()
        For x = 1 To 20
            If gstrInventory(x) <> "" Then
                cboItem.Items.Add(gstrInventory(x))
            End If
        Next

        UpdateEquipStats()
        UpdateStats()
		LoadMap()
		LoadUnitsOnMap()
	End Sub

	''' <summary>
	''' Same swap for helmets: category 3, 7 data entries, defence from gintDataHelmetDef.
	''' </summary>
	Private Sub btnHelmet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelmet.Click
		Dim x As Integer
		Dim intFlag As Integer
		Dim intRightX As Integer '. These are the placeholders to swap data to and from.
		Dim intRightType As String

		x = 0
		intFlag = 0
		Do
			x = x + 1
			intCycleHelmet = intCycleHelmet + 1
			If intCycleHelmet > 20 Then
				intCycleHelmet = 1
			End If
			If gstrInventory(intCycleHelmet) <> "" And gintItemCategory(intCycleHelmet) = 3 Then
				intFlag = 1
			End If
		Loop Until intFlag = 1 Or x > 20
		If intFlag = 0 Then
			intCycleHelmet = 0
		End If
		If intFlag = 1 Then
			For x = 1 To 7
				If gstrItemType(intCycleHelmet) = gstrDataHelmetName(x) Then
					intRightX = x
				End If
			Next
            Dim stroldweapon As String
            stroldweapon = gstrHelmet
            gstrHelmet = gstrInventory(intCycleHelmet)
            ' The slot receives the old helmet name.
            gstrInventory(intCycleHelmet) = stroldweapon
            gintHDef = gintDataHelmetDef(intRightX)
            intRightType = gstrHType
            gstrHType = gstrItemType(intCycleHelmet)
            gstrItemType(intCycleHelmet) = intRightType
            gintItemCategory(intCycleHelmet) = 3
            Dim intoldmagic As Integer
            intoldmagic = gintHMagic
            gintHMagic = gintItemMagic(intCycleHelmet)
            gintItemMagic(intCycleHelmet) = intoldmagic
            For x = 1 To 5
                Dim stroldmod As String
                Dim intoldmod As Integer
                stroldmod = gstrHModType(x)
                intoldmod = gintHMod(x)
                gstrHModType(x) = gstrItemModType(intCycleHelmet, x)
                gintHMod(x) = gintItemMod(intCycleHelmet, x)
                gstrItemModType(intCycleHelmet, x) = stroldmod
                gintItemMod(intCycleHelmet, x) = intoldmod
            Next 'Very simplifed here
            ' Each helmet defence mod compounds on the running gintHDef, as for armor.
            If gstrHModType(1) = "Def" Or gstrHModType(1) = "Def2" Or gstrHModType(1) = "Def3" Or gstrHModType(1) = "Def4" Then
                gintHDef = gintHDef + gintHDef * (gintHMod(1) / 100)
            End If
            If gstrHModType(2) = "Def" Or gstrHModType(2) = "Def2" Or gstrHModType(2) = "Def3" Or gstrHModType(2) = "Def4" Then
                gintHDef = gintHDef + gintHDef * (gintHMod(2) / 100)
            End If
            If gstrHModType(3) = "Def" Or gstrHModType(3) = "Def2" Or gstrHModType(3) = "Def3" Or gstrHModType(3) = "Def4" Then
                gintHDef = gintHDef + gintHDef * (gintHMod(3) / 100)
            End If
            If gstrHModType(4) = "Def" Or gstrHModType(4) = "Def2" Or gstrHModType(4) = "Def3" Or gstrHModType(4) = "Def4" Then
                gintHDef = gintHDef + gintHDef * (gintHMod(4) / 100)
            End If
            If gstrHModType(5) = "Def" Or gstrHModType(5) = "Def2" Or gstrHModType(5) = "Def3" Or gstrHModType(5) = "Def4" Then
                gintHDef = gintHDef + gintHDef * (gintHMod(5) / 100)
            End If
            lblHelmet.Enabled = True 'Reset back to basic
            ' Below the strength requirement the helmet gives no defence.
            If gintDataHelmetStr(intRightX) > gintStr Then
                lblHelmet.Enabled = False
                gintHDef = 0 'I should have strength in character table
            End If
        End If
        cboItem.Items.Clear()
        For x = 1 To 20
            If gstrInventory(x) <> "" Then
                cboItem.Items.Add(gstrInventory(x))
            End If
        Next
        UpdateEquipStats()
        UpdateStats()
		LoadMap()
		LoadUnitsOnMap()
	End Sub


End Class
