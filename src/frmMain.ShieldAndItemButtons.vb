Option Strict Off
Option Explicit On

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	Private Sub btnShield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShield.Click
		Dim intX As Integer
		Dim intShieldLevel As Integer
		Dim intS As Integer
		Dim strHold As String
		Dim intHold As Integer
		Dim intCycleLevel As Integer
		Dim intWeaponHands As Integer

		Do
			intX = intX + 1 'Increases count
			intCycleShield = intCycleShield + 1 'Cycles to next shield
			If intCycleShield > 20 Then intCycleShield = 1 'If on last shield start again with 1st shield
			If gstrInventory(intCycleShield) <> "" And gintItemCategory(intCycleShield) = 4 Then intCycleLevel = 1 'If shield found stop cycle
		Loop Until intCycleLevel = 1 Or intX > 20
		' When no shield is found, the cycle resets to 0, so the next click starts the search
		' again at slot 1.
		If intCycleLevel = 0 Then intCycleShield = 0
		If intCycleLevel = 1 Then
			'***Stats***
			For intS = 1 To 5
				' If the item type matches none of the five shield names, intShieldLevel stays 0
				' and the stats below are read from index 0.
				If gstrItemType(intCycleShield) = gstrDataShieldName(intS) Then intShieldLevel = intS 'Finds shield type and level
			Next intS

			'***Trade Shield***
			strHold = gstrShield
			gstrShield = gstrInventory(intCycleShield)
			gstrInventory(intCycleShield) = strHold
			' Defense and block start from the base values of the new shield's level. Magic mods
			' are added only after the mod swap below, so these two lines must run before the mod
			' bonuses.
			gintSDef = gintDataShieldDef(intShieldLevel)
			strHold = gstrSType
			gstrSType = gstrItemType(intCycleShield)
			gstrItemType(intCycleShield) = strHold
			' The slot now holds the shield that was equipped, so it stays in category 4 and can
			' be cycled back to.
			gintItemCategory(intCycleShield) = 4
			'Swap magic mods
			intHold = gintSMagic
			gintSMagic = gintItemMagic(intCycleShield)
			gintItemMagic(intCycleShield) = intHold
			gintSBlock = gintDataShieldBlock(intShieldLevel)
			For intS = 1 To 5
				strHold = gstrSModType(intS) 'Mod #(intS)
				intHold = gintSMod(intS)
				gstrSModType(intS) = gstrItemModType(intCycleShield, intS) 'Swaps and assigns mods to the shield
				gintSMod(intS) = gintItemMod(intCycleShield, intS)
				gstrItemModType(intCycleShield, intS) = strHold
				gintItemMod(intCycleShield, intS) = intHold
			Next intS

			'Modifies defense if shield is magic
			If gstrSModType(1) = "Def" Or gstrSModType(1) = "Def2" Or gstrSModType(1) = "Def3" Or gstrSModType(1) = "Def4" Then gintSDef = gintSDef + (gintSDef * (gintSMod(1) / 100))
			If gstrSModType(2) = "Def" Or gstrSModType(2) = "Def2" Or gstrSModType(2) = "Def3" Or gstrSModType(2) = "Def4" Then gintSDef = gintSDef + (gintSDef * (gintSMod(2) / 100))
			If gstrSModType(3) = "Def" Or gstrSModType(3) = "Def2" Or gstrSModType(3) = "Def3" Or gstrSModType(3) = "Def4" Then gintSDef = gintSDef + (gintSDef * (gintSMod(3) / 100))
			If gstrSModType(4) = "Def" Or gstrSModType(4) = "Def2" Or gstrSModType(4) = "Def3" Or gstrSModType(4) = "Def4" Then gintSDef = gintSDef + (gintSDef * (gintSMod(4) / 100))
			If gstrSModType(5) = "Def" Or gstrSModType(5) = "Def2" Or gstrSModType(5) = "Def3" Or gstrSModType(5) = "Def4" Then gintSDef = gintSDef + (gintSDef * (gintSMod(5) / 100))
			'Modifies block if shield is magic
			If gstrSModType(1) = "Block" Or gstrSModType(1) = "Block2" Or gstrSModType(1) = "Block3" Then gintSBlock = gintSBlock + gintSMod(1)
			If gstrSModType(2) = "Block" Or gstrSModType(2) = "Block2" Or gstrSModType(2) = "Block3" Then gintSBlock = gintSBlock + gintSMod(2)
			If gstrSModType(3) = "Block" Or gstrSModType(3) = "Block2" Or gstrSModType(3) = "Block3" Then gintSBlock = gintSBlock + gintSMod(3)
			If gstrSModType(4) = "Block" Or gstrSModType(4) = "Block2" Or gstrSModType(4) = "Block3" Then gintSBlock = gintSBlock + gintSMod(4)
			If gstrSModType(5) = "Block" Or gstrSModType(5) = "Block2" Or gstrSModType(5) = "Block3" Then gintSBlock = gintSBlock + gintSMod(5)
			'***Shield Effects***
			lblShield.Enabled = True
			' The shield stays equipped but gives no defense or block, and its label is greyed,
			' when the strength requirement is not met or the equipped weapon needs both hands.
			For intS = 1 To 31
				If gstrDataWeaponName(intS) = gstrWType Then intWeaponHands = gintDataWeaponHands(intS)
			Next intS
			If gintDataShieldStr(intShieldLevel) > gintStr Or intWeaponHands > 1 Then
				lblShield.Enabled = False
				gintSDef = 0
				gintSBlock = 0
			End If
		End If

		'***Finds items in inventory and shows in combo box***
		cboItem.Items.Clear()

		' Empty slots are skipped, so a combo box index is not the same as an inventory slot
		' number.
		For intS = 1 To 20
			If gstrInventory(intS) <> "" Then
				cboItem.Items.Add((gstrInventory(intS)))
			End If
		Next intS

		' Stats are refreshed and the map is redrawn after every click, even when no shield was
		' found.
		UpdateEquipStats()
		UpdateStats()
		LoadMap()
		LoadUnitsOnMap()
	End Sub


	Private Sub NewFloor()

		' Tile value 16 is the up stairs. Any other tile leaves the floor unchanged.
		If gintLevel(gintX, gintY) = 16 Then 'Stairs up found, next floor
			gintFloor = gintFloor + 1 'Goes to next floor
			BuildMap()
			LoadMap()
			MessageBox.Show("The stairs leading up have mysteriously vanished...", "Evil lurks...", MessageBoxButtons.OK)
			lblSX.Text = ""
			lblSY.Text = ""
		End If

	End Sub

	''' <summary>
	''' Builds a fresh map of the current floor the way NewFloor builds the next one, without
	''' climbing, for a player whose floor has no way on.
	''' </summary>
	Private Sub mnuHelpReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpReset.Click
		BuildMap()
		LoadMap()
		lblSX.Text = ""
		lblSY.Text = ""
		UpdateStats()
		UpdateUnitsMap()
		LoadUnitsOnMap()
	End Sub

	Private Sub btnAttack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttack.Click

		' The button caption is the attack state itself. Readying needs moves left, but cancelling
		' does not.
		If btnAttack.Text = "Attack" And gintMoves > 0 Then 'If they press Attack
			btnAttack.Text = "Attack - Ready" 'Make 'em ready their weapon
			btnSkill.Enabled = False
			mnuGameSkill.Enabled = False
			ToolTip.SetToolTip(btnAttack, "Click an arrow for the direction you wish to attack.")
			ActionButton(5) 'Leave this one alone
		ElseIf btnAttack.Text = "Attack - Ready" Then 'Cancel if they changed their mind
			btnAttack.Text = "Attack"
			btnSkill.Enabled = True
			mnuGameSkill.Enabled = True
			ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")
			ActionButton(5) 'Leave this one alone
		End If

	End Sub

	Private Sub mnuGameAttack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameAttack.Click

		' This is the same toggle as btnAttack_Click, so any change must be made in both handlers.
		If btnAttack.Text = "Attack" And gintMoves > 0 Then 'If they press Attack
			btnAttack.Text = "Attack - Ready" 'Make 'em ready their weapon
			btnSkill.Enabled = False
			mnuGameSkill.Enabled = False
			ToolTip.SetToolTip(btnAttack, "Click an arrow for the direction you wish to attack.")
			ActionButton(5) 'Leave this one alone
		ElseIf btnAttack.Text = "Attack - Ready" Then 'Cancel if they changed their mind
			btnAttack.Text = "Attack"
			btnSkill.Enabled = True
			mnuGameSkill.Enabled = True
			ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")
			ActionButton(5) 'Leave this one alone
		End If

	End Sub

	Private Sub btnSkill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkill.Click


		' Both the button and the menu run the same skill logic.
		mnuGameSkill_Click(sender, e)

	End Sub

	Private Sub btnUseItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseItem.Click
		'Uses item put into combo box (uses item highlighted)

		Dim intS As Integer
		Dim intItem As Integer

		'unique items
		If gstrInventory(intCycleItem) = "Book of Ages" Then
			gstrInventory(intCycleItem) = ""
			gintWis = gintWis + 5
			MessageBox.Show("After reading the book you feel smarter!" & vbNewLine & "You gain 5 Wisdom points!", "Cool!", MessageBoxButtons.OK)
		ElseIf gstrInventory(intCycleItem) = "Eye of Doom" Then
			gstrInventory(intCycleItem) = ""
			gintStr = gintStr + 5
			MessageBox.Show("The eye suddenly flashes bright. You feel much stronger now!" & vbNewLine & "You gain 5 Strength points!", "Cool!", MessageBoxButtons.OK)
		ElseIf gstrInventory(intCycleItem) = "Light of Eternity" Then
			gstrInventory(intCycleItem) = ""
			gintVit = gintVit + 5
			MessageBox.Show("A holy light washes over you giving you 5 Vitality points!", "Cool!", MessageBoxButtons.OK)
		ElseIf gstrInventory(intCycleItem) = "Draconian Stash" Then
			gstrInventory(intCycleItem) = ""
			gintCha = gintCha + 5
			MessageBox.Show("A golden aura radiates from the gem as it vanishes before your eyes." & vbNewLine & "You gain 5 Charisma points!", "Cool!", MessageBoxButtons.OK)
		End If

		'Finds item type
		For intItem = 1 To 18
			If gstrInventory(intCycleItem) = gstrDataItemName(intItem) Then

				'***Healing/Restores life***
				If gintDataItemHeal(intItem) > 0 And gintDataItemMana(intItem) = 0 And gintDataItemCure(intItem) = 0 Then
					If gstrRace = "Human" Then
						Messages()
						lblM1.BackColor = Color.LightGreen
						lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and restored " & gintDataItemHeal(intItem) & " life." 'Self action message displayed for player
						gintLife = gintLife + gintDataItemHeal(intItem)
					ElseIf gstrRace = "Vampire" Then
						Messages()
						lblM1.BackColor = Color.Silver
						lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " but it has no effect on vampires." 'Self action message displayed for player
					End If
					gstrInventory(intCycleItem) = ""

				ElseIf gstrDataItemName(intItem) = "Blood Pouch" And gstrRace = "Vampire" Then
					Messages()
					lblM1.BackColor = Color.LightGreen
					lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and feel your health being restored." 'Self action message displayed for player
					gintLife = gintMaxLife
					gstrInventory(intCycleItem) = ""

					'***Restores Mana***
				ElseIf gintDataItemMana(intItem) > 0 And gintDataItemHeal(intItem) = 0 And gintDataItemCure(intItem) = 0 Then
					Messages()
					lblM1.BackColor = Color.LightGreen
					lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and restored " & gintDataItemMana(intItem) & " mana." 'Self action message displayed for player
					gintMana = gintMana + gintDataItemMana(intItem)
					gstrInventory(intCycleItem) = ""

					'***Cures ailments***
				ElseIf gintDataItemCure(intItem) > 0 And gintDataItemHeal(intItem) = 0 And gintDataItemMana(intItem) = 0 Then
					Messages()
					lblM1.BackColor = Color.LightGreen
					lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and now feel refreshed." 'Self action message displayed for player
					' Every status slot from 1 to 10 is cleared, including helpful ones such as
					' cloak, haste, magic shield and guardian.
					For intS = 1 To 10 'Removes all ailments if any present
						gintStatus(intS) = 0
					Next intS
					gstrInventory(intCycleItem) = ""
				ElseIf gintDataItemCure(intItem) > 0 And gintDataItemHeal(intItem) > 0 And gintDataItemMana(intItem) > 0 Then
					Messages()
					lblM1.BackColor = Color.LightGreen
					lblM1.Text = "You drank " & gstrInventory(intCycleItem) & " and now feel much better!" 'Self action message displayed for player
					For intS = 1 To 10 'Removes all ailments if any present
						gintStatus(intS) = 0
					Next intS
					gintLife = gintLife + gintDataItemHeal(intItem)
					gintMana = gintMana + gintDataItemMana(intItem)
					gstrInventory(intCycleItem) = ""

					'***Nothing***
				Else
					Messages()
					lblM1.BackColor = Color.Silver
					lblM1.Text = "After staring at " & gstrInventory(intCycleItem) & ", you realize it doesn't do anything." 'Self action message displayed for player
				End If

			End If
		Next intItem

		'***Finds items in inventory and shows in combo box***
		cboItem.Items.Clear()

		For intS = 1 To 20
			If gstrInventory(intS) <> "" Then
				cboItem.Items.Add((gstrInventory(intS)))
			End If
		Next intS

		' Life and mana are clamped here, after any potion has added to them, so a potion can
		' never take them past the maximum.
		If gintLife > gintMaxLife Then gintLife = gintMaxLife
		If gintMana > gintMaxMana Then gintMana = gintMaxMana

		UpdateEquipStats()
		UpdateStats()
		LoadMap()
		LoadUnitsOnMap()
	End Sub

	Private Sub pic6x6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic6x6.Click
		Dim intEnemyFound As Integer

		intEnemyFound = 0

		'If attack button not enabled and mana is enough then go ahead with skill usage
		If btnAttack.Enabled = False And gintMana >= (gintDataSkillMana(intCycleSkill) + (gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill))) Then
			intEnemyFound = 1
			' The move is spent before the effect is applied. The turn-ending checks below depend
			' on this.
			gintMoves = gintMoves - 1
			gintMana = gintMana - (gintDataSkillMana(intCycleSkill) + (gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill)))

			'***Actual spell casting effects***
			If gstrDataSkillMagic(intCycleSkill) = "Heal" Then
				Messages()
				lblM1.BackColor = Color.LightGreen
				' The amount is the base plus a Single multiplier times the level, so the message
				' can show a fraction. The life total is rounded when it is stored.
				lblM1.Text = "Your healing spell restored " & gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)) & " of your life." 'Self action message displayed for player
				gintLife = gintLife + (gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
				If gintLife > gintMaxLife Then gintLife = gintMaxLife
			End If
			If gstrDataSkillMagic(intCycleSkill) = "Cloak" Then
				' Cloak and haste store 1 plus the truncated amount in gintStatus, with the point
				' count fixed at 1.
				gintStatus(3) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
				gintStatusNum(3) = 1
				Messages()
				lblM1.BackColor = Color.PaleGoldenrod
				lblM1.Text = "You are now cloaked." 'Self action message displayed for player
			End If
			If gstrDataSkillMagic(intCycleSkill) = "Haste" Then
				gintStatus(8) = 1 + Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
				gintStatusNum(8) = 1
				Messages()
				lblM1.BackColor = Color.PaleGoldenrod
				lblM1.Text = "You are now hastened." 'Self action message displayed for player
			End If
			If gstrDataSkillMagic(intCycleSkill) = "MagicShield" Then
				' Magic shield and guardian store a fixed 3 in gintStatus and put the truncated
				' amount in gintStatusNum. This reverses the layout used by cloak and haste.
				gintStatus(9) = 3
				gintStatusNum(9) = Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
				Messages()
				lblM1.BackColor = Color.PaleGoldenrod
				lblM1.Text = "You are now protected from magic." 'Self action message displayed for player
			End If
			If gstrDataSkillMagic(intCycleSkill) = "Guardian" Then
				gintStatus(10) = 3
				gintStatusNum(10) = Int(gintDataSkillMagicNum(intCycleSkill) + (gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill)))
				Messages()
				lblM1.BackColor = Color.PaleGoldenrod
				lblM1.Text = "You are now protected from physical attacks." 'Self action message displayed for player
			End If

			'***End turn if no moves left***
			If gintMoves < 1 Then
				btnSkill.Text = "Skill"
				btnAttack.Enabled = True
				btnUseItem.Enabled = True
				ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")
			End If

			'***Display changes***
			UpdateEquipStats()
			UpdateStats()
		End If

		'***Auto End Turn***
		If gintMoves = 0 And mnuAutoTurn.Checked = True Then
			btnEndTurn_Click(sender, e)
		End If
	End Sub
End Class
