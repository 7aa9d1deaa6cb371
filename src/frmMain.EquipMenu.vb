Option Strict On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Menu Items"

    ''' <summary>
    ''' Equips the next weapon (category 1) in the 20-slot inventory and puts the current one in its
    ''' place. Damage, range, magic and modifiers move with it, and stat requirements are applied.
    ''' </summary>
    Private Sub mnuWeapon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWeapon.Click
        'This sub cycles through your weapons

        ' DECLARATIONS
        Dim i As Integer
        ' Flag is 1 once a matching slot is found, otherwise 0. When it stays 0, intCycleWeapon is
        ' reset so the next search starts at slot 1.
        Dim intFound As Integer
        Dim strTemp As String
        Dim intTemp As Integer
        ' Stays 0 when no database name matches, and then row 0 of each weapon data array is read.
        ' With duplicate names the last match wins.
        Dim intDataIndex As Integer

        ' Initialize variables
        i = 0
        ' Search starts at the slot after the last one picked and wraps from 20 to 1. The Do loop
        ' runs at most 21 times, so slot intCycleWeapon itself is checked again last. "And"
        ' evaluates both sides, so CDbl runs on empty slots too. Every gintItemCategory entry must
        ' therefore hold a numeric string even when its slot is empty.
        intFound = 0

        ' loop 20 times (inventory slots) to see if the next inventory
        Do
            ' increment the loop count by one
            i = i + 1

            ' increase the cycle count by one
            intCycleWeapon = intCycleWeapon + 1

            ' if the cycle count is over 20 then start over at one
            If intCycleWeapon > 20 Then intCycleWeapon = 1

            ' if the slot is not empty and the item category is weapons
            ' then set the found flag = 1
            If Not gstrInventory(intCycleWeapon) = "" And CDbl(gintItemCategory(intCycleWeapon)) = 1 Then intFound = 1

            ' do this until the item was found (flag = 1) or the loop count is
            ' greater than 20
        Loop Until intFound = 1 Or i > 20

        ' if the found flag = 0 then set the intCycleWeapon = 0
        If intFound = 0 Then intCycleWeapon = 0

        ' if the item was found (flag = 1)
        If intFound = 1 Then

            ' LOOP 31 times (max number of weapons)
            For i = 1 To 31

                ' is the weapon in the inventory slot
                ' the same as the name of the database weapon
                If gstrItemType(intCycleWeapon) = gstrDataWeaponName(i) Then

                    ' if so then set the database row to equipped data
                    intDataIndex = i
                End If
            Next i

            ' Swap game value fields with values of actual equipped items

            strTemp = gstrWeapon
            ' Equipped and inventory values trade places. The old weapon returns to the same slot,
            ' so the slot stays occupied. If gstrWeapon was empty, the slot becomes empty and
            ' later searches skip it.
            gstrWeapon = gstrInventory(intCycleWeapon)
            gstrInventory(intCycleWeapon) = strTemp

            ' Damage is reloaded from the database row on every swap, so the modifier math below
            ' always starts from base values. Modifiers from an earlier weapon are never carried
            ' over.
            gintWMinDmg = gintDataWeaponMinDmg(intDataIndex)
            gintWMaxDmg = gintDataWeaponMaxDmg(intDataIndex)

            ' gstrItemType(intCycleWeapon) was read to find intDataIndex before it is swapped
            ' here. After the swap that slot holds the old weapon's type, so the lookup must stay
            ' above this point.
            strTemp = gstrWType
            gintRange = gintDataWeaponRange(intDataIndex)
            gstrWType = gstrItemType(intCycleWeapon)
            gstrItemType(intCycleWeapon) = strTemp

            ' set item category
            gintItemCategory(intCycleWeapon) = "1"

            ' Magic value travels with the item, like the name, type and modifiers.
            intTemp = gintWMagic
            gintWMagic = gintItemMagic(intCycleWeapon)
            gintItemMagic(intCycleWeapon) = intTemp

            ' LOOP 5 TIMES IF THERE ARE 5 modifiers on the weapon
            For i = 1 To 5

                ' SWAP THE MODIFIERS WITH THE INVENTORY ITEM
                strTemp = gstrWModType(i)
                ' All five modifier slots are swapped, empty ones included. The weapon put back
                ' keeps its own modifiers in the inventory slot.
                intTemp = gintWMod(i)         ' mod value
                gstrWModType(i) = gstrItemModType(intCycleWeapon, i)
                gintWMod(i) = gintItemMod(intCycleWeapon, i)
                gstrItemModType(intCycleWeapon, i) = strTemp
                gintItemMod(intCycleWeapon, i) = intTemp
            Next i


            ' Check to see each modifier type is a damage type and adjust
            ' the damage value + the percentage that the magic modifier
            ' causes to the values

            ' check to see if the modifier is damage
            If gstrWModType(1) = "Dmg" Or gstrWModType(1) = "Dmg2" Or gstrWModType(1) = "Dmg3" Or gstrWModType(1) = "Dmg4" Then
                ' adjust damage values
                gintWMinDmg = CInt(gintWMinDmg + (gintWMinDmg * (gintWMod(1) / 100)))
                gintWMaxDmg = CInt(gintWMaxDmg + (gintWMaxDmg * (gintWMod(1) / 100)))
            End If
            ' Each damage modifier scales the already modified value, so modifiers compound. Base
            ' 10 with Dmg 20 then Dmg 10 gives 10 -> 12 -> 13.2, and CInt makes that 13. CInt
            ' rounds halves to even, so 12.5 becomes 12. A negative mod value lowers damage.
            If gstrWModType(2) = "Dmg" Or gstrWModType(2) = "Dmg2" Or gstrWModType(2) = "Dmg3" Or gstrWModType(2) = "Dmg4" Then
                gintWMinDmg = CInt(gintWMinDmg + (gintWMinDmg * (gintWMod(2) / 100)))
                gintWMaxDmg = CInt(gintWMaxDmg + (gintWMaxDmg * (gintWMod(2) / 100)))
            End If
            If gstrWModType(3) = "Dmg" Or gstrWModType(3) = "Dmg2" Or gstrWModType(3) = "Dmg3" Or gstrWModType(3) = "Dmg4" Then
                gintWMinDmg = CInt(gintWMinDmg + (gintWMinDmg * (gintWMod(3) / 100)))
                gintWMaxDmg = CInt(gintWMaxDmg + (gintWMaxDmg * (gintWMod(3) / 100)))
            End If
            If gstrWModType(4) = "Dmg" Or gstrWModType(4) = "Dmg2" Or gstrWModType(4) = "Dmg3" Or gstrWModType(4) = "Dmg4" Then
                gintWMinDmg = CInt(gintWMinDmg + (gintWMinDmg * (gintWMod(4) / 100)))
                gintWMaxDmg = CInt(gintWMaxDmg + (gintWMaxDmg * (gintWMod(4) / 100)))
            End If
            If gstrWModType(5) = "Dmg" Or gstrWModType(5) = "Dmg2" Or gstrWModType(5) = "Dmg3" Or gstrWModType(5) = "Dmg4" Then
                gintWMinDmg = CInt(gintWMinDmg + (gintWMinDmg * (gintWMod(5) / 100)))
                gintWMaxDmg = CInt(gintWMaxDmg + (gintWMaxDmg * (gintWMod(5) / 100)))
            End If

            'if you can't use the item here's some code that enables you
            ' instead it sets your dmg to one
            btnAttack.Enabled = True
            ' These are re-enabled first so a disabled state left by a previous weapon is cleared.
            ' The checks below may disable them again.
            lblShield.Enabled = True
            lblWeapon.Enabled = True

            ' if the equipped item has requirements than your stats then...
            If gintDataWeaponStr(intDataIndex) > gintStr Or gintDataWeaponDex(intDataIndex) > gintDex Then
                ' This check comes after the modifiers on purpose. A weapon the player is too weak
                ' for ends at exactly 1-2 damage whatever its magic. Attack is also disabled.
                btnAttack.Enabled = False
                lblWeapon.Enabled = False
                gintWMinDmg = 1
                gintWMaxDmg = 2
            End If
            ' A two-handed weapon disables the shield and zeroes block. This happens even if the
            ' strength check above failed.
            If gintDataWeaponHands(intDataIndex) = 2 Then
                lblShield.Enabled = False
                gintSBlock = 0
            End If
        End If

        ' Update the equipment stats
        UpdateEquipStats()
        ' Runs even when no weapon was found, with the equipped values unchanged.
        UpdateStats()

    End Sub

    ''' <summary>
    ''' Equips the next armor (category 2) and returns the current one to the same inventory slot.
    ''' </summary>
    Private Sub mnuArmor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArmor.Click
        'all this subroutine does is cycles through your armor 


        ' DECLARATIONS
        Dim i As Integer
        Dim intFound As Integer
        Dim strTemp As String
        Dim intTemp As Integer
        ' Stays 0 when no armor name matches. With duplicate names the last match wins.
        Dim intDataIndex As Integer

        ' Initialize variables
        i = 0
        ' Same wrapping search as in mnuWeapon_Click, for category 2. Every slot's category must
        ' be numeric because CDbl runs even on empty slots.
        intFound = 0

        ' loop 20 times (inventory slots) to see if the next inventory
        Do
            ' increment the loop count by one
            i = i + 1

            ' increase the cycle count by one
            intCycleArmor = intCycleArmor + 1

            ' if the cycle count is over 20 then start over at one
            If intCycleArmor > 20 Then intCycleArmor = 1

            ' if the slot is not empty and the item category is armor
            ' then set the found flag = 1
            If Not gstrInventory(intCycleArmor) = "" And CDbl(gintItemCategory(intCycleArmor)) = 2 Then intFound = 1

            ' do this until the item was found (flag = 1) or the loop count is
            ' greater than 20
        Loop Until intFound = 1 Or i > 20

        ' if the found flag = 0 then set the intCycleArmor = 0
        If intFound = 0 Then intCycleArmor = 0

        ' if the item was found (flag = 1)
        If intFound = 1 Then

            ' LOOP 13 times (max number of armor)
            For i = 1 To 13

                ' is the armor in the inventory slot
                ' the same as the name of the database armor
                If gstrItemType(intCycleArmor) = gstrDataArmorName(i) Then

                    ' if so then set the database row to equipped data
                    intDataIndex = i
                End If
            Next i

            ' Swap game value fields with values of actual equipped items

            strTemp = gstrArmor
            gstrArmor = gstrInventory(intCycleArmor)
            gstrInventory(intCycleArmor) = strTemp

            ' Defense is reset to the database base before modifiers, so they never stack across
            ' swaps.
            gintADef = gintDataArmorDef(intDataIndex)


            ' swap the actual armor with the inventory item
            strTemp = gstrAType
            gstrAType = gstrItemType(intCycleArmor)
            gstrItemType(intCycleArmor) = strTemp

            ' set item category
            gintItemCategory(intCycleArmor) = "2"

            intTemp = gintAMagic
            gintAMagic = gintItemMagic(intCycleArmor)
            gintItemMagic(intCycleArmor) = intTemp

            ' LOOP 5 TIMES IF THERE ARE 5 modifiers on the armor
            For i = 1 To 5

                ' SWAP THE MODIFIERS WITH THE INVENTORY ITEM
                strTemp = gstrAModType(i)
                intTemp = gintAMod(i)         ' mod value
                gstrAModType(i) = gstrItemModType(intCycleArmor, i)
                gintAMod(i) = gintItemMod(intCycleArmor, i)
                gstrItemModType(intCycleArmor, i) = strTemp
                gintItemMod(intCycleArmor, i) = intTemp
            Next i


            ' Check to see each modifier type is a defense type and adjust
            ' the defense value + the percentage that the magic modifier
            ' causes to the values

            ' check to see if the modifier is defense
            If gstrAModType(1) = "Def" Or gstrAModType(1) = "Def2" Or gstrAModType(1) = "Def3" Or gstrAModType(1) = "Def4" Then
                ' adjust defense values
                gintADef = CInt(gintADef + (gintADef * (gintAMod(1) / 100)))
            End If
            ' Defense modifiers compound. Base 10 with Def 50 gives 15, and a second Def 20 then
            ' gives 18.
            If gstrAModType(2) = "Def" Or gstrAModType(2) = "Def2" Or gstrAModType(2) = "Def3" Or gstrAModType(2) = "Def4" Then gintADef = CInt(gintADef + (gintADef * (gintAMod(2) / 100)))
            If gstrAModType(3) = "Def" Or gstrAModType(3) = "Def2" Or gstrAModType(3) = "Def3" Or gstrAModType(3) = "Def4" Then gintADef = CInt(gintADef + (gintADef * (gintAMod(3) / 100)))
            If gstrAModType(4) = "Def" Or gstrAModType(4) = "Def2" Or gstrAModType(4) = "Def3" Or gstrAModType(4) = "Def4" Then gintADef = CInt(gintADef + (gintADef * (gintAMod(4) / 100)))
            If gstrAModType(5) = "Def" Or gstrAModType(5) = "Def2" Or gstrAModType(5) = "Def3" Or gstrAModType(5) = "Def4" Then gintADef = CInt(gintADef + (gintADef * (gintAMod(5) / 100)))

            'if you can't use the item here's some code that enables you
            ' instead it sets your def to 0
            lblArmor.Enabled = True

            ' if the equipped item has requirements than your stats then...
            If gintDataArmorStr(intDataIndex) > gintStr Then
                ' Placed after the modifiers, so failing the strength requirement leaves 0 defense
                ' whatever the magic.
                lblArmor.Enabled = False
                gintADef = 0
            End If
        End If

        ' Update the equipment stats
        UpdateEquipStats()
        ' These calls run whether or not an armor was found.
        UpdateStats()
        LoadMap()
        LoadUnitsOnMap()
    End Sub

    ''' <summary>
    ''' Equips the next helmet (category 3) and returns the current one to the same slot.
    ''' </summary>
    Private Sub mnuHelmet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelmet.Click
        'This cycles through your helmets
        ' DECLARATIONS
        Dim i As Integer
        Dim intFound As Integer
        Dim strTemp As String
        Dim intTemp As Integer
        ' Stays 0 when no helmet name matches. With duplicate names the last match wins.
        Dim intDataIndex As Integer

        ' Initialize variables
        i = 0
        ' Same wrapping search, for category 3. The category string is converted even for empty
        ' slots.
        intFound = 0

        ' loop 20 times (inventory slots) to see if the next inventory
        Do
            ' increment the loop count by one
            i = i + 1

            ' increase the cycle count by one
            intCycleHelmet = intCycleHelmet + 1

            ' if the cycle count is over 20 then start over at one
            If intCycleHelmet > 20 Then intCycleHelmet = 1

            ' if the slot is not empty and the item category is helmet
            ' then set the found flag = 1
            If Not gstrInventory(intCycleHelmet) = "" And CDbl(gintItemCategory(intCycleHelmet)) = 3 Then intFound = 1

            ' do this until the item was found (flag = 1) or the loop count is
            ' greater than 20
        Loop Until intFound = 1 Or i > 20

        ' if the found flag = 0 then set the intCycleHelmet = 0
        If intFound = 0 Then intCycleHelmet = 0

        ' if the item was found (flag = 1)
        If intFound = 1 Then

            ' LOOP 7 times (max number of helmets)
            For i = 1 To 7

                ' is the helmet in the inventory slot
                ' the same as the name of the database helmet
                If gstrItemType(intCycleHelmet) = gstrDataHelmetName(i) Then

                    ' if so then set the database row to equipped data
                    intDataIndex = i
                End If
            Next i

            ' Swap game value fields with values of actual equipped items

            strTemp = gstrHelmet
            gstrHelmet = gstrInventory(intCycleHelmet)
            gstrInventory(intCycleHelmet) = strTemp

            ' Base defense from the database row, before modifiers.
            gintHDef = gintDataHelmetDef(intDataIndex)

            strTemp = gstrHType
            gstrHType = gstrItemType(intCycleHelmet)
            gstrItemType(intCycleHelmet) = strTemp

            ' set item category
            gintItemCategory(intCycleHelmet) = "3"

            intTemp = gintHMagic
            gintHMagic = gintItemMagic(intCycleHelmet)
            gintItemMagic(intCycleHelmet) = intTemp

            ' LOOP 5 TIMES IF THERE ARE 5 modifiers on the helmet
            For i = 1 To 5

                ' SWAP THE MODIFIERS WITH THE INVENTORY ITEM
                strTemp = gstrHModType(i)
                intTemp = gintHMod(i)         ' mod value
                gstrHModType(i) = gstrItemModType(intCycleHelmet, i)
                gintHMod(i) = gintItemMod(intCycleHelmet, i)
                gstrItemModType(intCycleHelmet, i) = strTemp
                gintItemMod(intCycleHelmet, i) = intTemp
            Next i


            ' Check to see each modifier type is a defense type and adjust
            ' the defense value + the percentage that the magic modifier
            ' causes to the values

            ' check to see if the modifier is defense
            If gstrHModType(1) = "Def" Or gstrHModType(1) = "Def2" Or gstrHModType(1) = "Def3" Or gstrHModType(1) = "Def4" Then
                ' adjust defense values
                gintHDef = CInt(gintHDef + (gintHDef * (gintHMod(1) / 100)))
            End If
            ' Modifiers compound on the running value. Base 8 with Def 25 then Def 50 gives 10,
            ' then 15.
            If gstrHModType(2) = "Def" Or gstrHModType(2) = "Def2" Or gstrHModType(2) = "Def3" Or gstrHModType(2) = "Def4" Then
                ' adjust defense values
                gintHDef = CInt(gintHDef + (gintHDef * (gintHMod(2) / 100)))
            End If
            If gstrHModType(3) = "Def" Or gstrHModType(3) = "Def2" Or gstrHModType(3) = "Def3" Or gstrHModType(3) = "Def4" Then
                ' adjust defense values
                gintHDef = CInt(gintHDef + (gintHDef * (gintHMod(3) / 100)))
            End If
            If gstrHModType(4) = "Def" Or gstrHModType(4) = "Def2" Or gstrHModType(4) = "Def3" Or gstrHModType(4) = "Def4" Then
                ' adjust defense values
                gintHDef = CInt(gintHDef + (gintHDef * (gintHMod(4) / 100)))
            End If
            If gstrHModType(5) = "Def" Or gstrHModType(5) = "Def2" Or gstrHModType(5) = "Def3" Or gstrHModType(5) = "Def4" Then
                ' adjust defense values
                gintHDef = CInt(gintHDef + (gintHDef * (gintHMod(5) / 100)))
            End If

            'if you can't use the item here's some code that enables you
            ' instead it sets your def to 0
            lblHelmet.Enabled = True

            ' if the equipped item has requirements than your stats then...
            If gintDataHelmetStr(intDataIndex) > gintStr Then
                ' Failing the strength requirement gives 0 defense, overriding any modifiers.
                lblHelmet.Enabled = False
                gintHDef = 0
            End If
        End If

        ' Update the equipment stats
        UpdateEquipStats()
        ' These calls run whether or not a helmet was found.
        UpdateStats()
        LoadMap()
        LoadUnitsOnMap()
    End Sub

    ''' <summary>
    ''' Equips the next shield (category 4), sets block from the data row and applies block and
    ''' defense modifiers.
    ''' </summary>
    Private Sub mnuShield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShield.Click
        'This cycles through your shields
        ' DECLARATIONS
        Dim i As Integer
        Dim intFound As Integer
        Dim strTemp As String
        Dim intTemp As Integer
        ' Stays 0 when no shield name matches. With duplicate names the last match wins.
        Dim intDataIndex As Integer

        ' Initialize variables
        i = 0
        ' Same wrapping search, for category 4. Category strings must be numeric in every slot.
        intFound = 0

        ' loop 20 times (inventory slots) to see if the next inventory
        Do
            ' increment the loop count by one
            i = i + 1

            ' increase the cycle count by one
            intCycleShield = intCycleShield + 1

            ' if the cycle count is over 20 then start over at one
            If intCycleShield > 20 Then intCycleShield = 1

            ' if the slot is not empty and the item category is shield
            ' then set the found flag = 1
            If Not gstrInventory(intCycleShield) = "" And CDbl(gintItemCategory(intCycleShield)) = 4 Then intFound = 1

            ' do this until the item was found (flag = 1) or the loop count is
            ' greater than 20
        Loop Until intFound = 1 Or i > 20

        ' if the found flag = 0 then set the intCycleShield = 0
        If intFound = 0 Then intCycleShield = 0

        ' if the item was found (flag = 1)
        If intFound = 1 Then

            ' LOOP 5 times (max number of shields)
            For i = 1 To 5

                ' is the shield in the inventory slot
                ' the same as the name of the database shield
                If gstrItemType(intCycleShield) = gstrDataShieldName(i) Then

                    ' if so then set the database row to equipped data
                    intDataIndex = i
                End If
            Next i

            ' Swap game value fields with values of actual equipped items

            strTemp = gstrShield
            gstrShield = gstrInventory(intCycleShield)
            gstrInventory(intCycleShield) = strTemp

            ' Defense is reset to base here, and block is reset from the same row below, before
            ' any modifiers.
            gintSDef = gintDataShieldDef(intDataIndex)

            strTemp = gstrSType
            gstrSType = gstrItemType(intCycleShield)
            gstrItemType(intCycleShield) = strTemp

            ' set item category
            gintItemCategory(intCycleShield) = "4"

            intTemp = gintSMagic
            gintSMagic = gintItemMagic(intCycleShield)
            gintItemMagic(intCycleShield) = intTemp

            'assign block value
            gintSBlock = gintDataShieldBlock(intDataIndex)

            ' LOOP 5 TIMES IF THERE ARE 5 modifiers on the shield
            For i = 1 To 5

                ' SWAP THE MODIFIERS WITH THE INVENTORY ITEM
                strTemp = gstrSModType(i)
                intTemp = gintSMod(i)         ' mod value
                gstrSModType(i) = gstrItemModType(intCycleShield, i)
                gintSMod(i) = gintItemMod(intCycleShield, i)
                gstrItemModType(intCycleShield, i) = strTemp
                gintItemMod(intCycleShield, i) = intTemp
            Next i


            ' Check to see each modifier type is a defense type and adjust
            ' the defense value + the percentage that the magic modifier
            ' causes to the values

            ' check to see if the modifier is defense
            If gstrSModType(1) = "Def" Or gstrSModType(1) = "Def2" Or gstrSModType(1) = "Def3" Or gstrSModType(1) = "Def4" Then
                ' adjust defense values
                gintSDef = CInt(gintSDef + (gintSDef * (gintSMod(1) / 100)))
            End If
            ' Defense modifiers compound. Base 10 with Def 20 then Def 20 gives 12, then 14.4, and
            ' CInt makes that 14.
            If gstrSModType(2) = "Def" Or gstrSModType(2) = "Def2" Or gstrSModType(2) = "Def3" Or gstrSModType(2) = "Def4" Then
                ' adjust defense values
                gintSDef = CInt(gintSDef + (gintSDef * (gintSMod(2) / 100)))
            End If
            If gstrSModType(3) = "Def" Or gstrSModType(3) = "Def2" Or gstrSModType(3) = "Def3" Or gstrSModType(3) = "Def4" Then
                ' adjust defense values
                gintSDef = CInt(gintSDef + (gintSDef * (gintSMod(3) / 100)))
            End If
            If gstrSModType(4) = "Def" Or gstrSModType(4) = "Def2" Or gstrSModType(4) = "Def3" Or gstrSModType(4) = "Def4" Then
                ' adjust defense values
                gintSDef = CInt(gintSDef + (gintSDef * (gintSMod(4) / 100)))
            End If
            If gstrSModType(5) = "Def" Or gstrSModType(5) = "Def2" Or gstrSModType(5) = "Def3" Or gstrSModType(5) = "Def4" Then
                ' adjust defense values
                gintSDef = CInt(gintSDef + (gintSDef * (gintSMod(5) / 100)))
            End If
            'Check for block
            If gstrSModType(1) = "Block" Or gstrSModType(1) = "Block2" Or gstrSModType(1) = "Block3" Then
                ' adjust block values
                gintSBlock = gintSBlock + (gintSMod(1))
            End If
            ' Block modifiers add their value as a flat amount, unlike the percentage defense
            ' modifiers. Block 20 with Block 5 and Block2 3 gives 28.
            If gstrSModType(2) = "Block" Or gstrSModType(2) = "Block2" Or gstrSModType(2) = "Block3" Then
                'adjust block values
                gintSBlock = gintSBlock + (gintSMod(2))
            End If
            If gstrSModType(3) = "Block" Or gstrSModType(3) = "Block2" Or gstrSModType(3) = "Block3" Then
                'adjust block values
                gintSBlock = gintSBlock + (gintSMod(3))
            End If
            If gstrSModType(4) = "Block" Or gstrSModType(4) = "Block2" Or gstrSModType(4) = "Block3" Then
                'adjust block values
                gintSBlock = gintSBlock + (gintSMod(4))
            End If
            If gstrSModType(5) = "Block" Or gstrSModType(5) = "Block2" Or gstrSModType(5) = "Block3" Then
                'adjust block values
                gintSBlock = gintSBlock + (gintSMod(5))
            End If

            'if you can't use the item here's some code that enables you
            ' instead it sets your def to 0
            lblShield.Enabled = True

            ' if the equipped item has requirements than your stats then...
            If gintDataShieldStr(intDataIndex) > gintStr Then
                ' Failing the strength requirement zeroes both defense and block, after all
                ' modifiers.
                lblShield.Enabled = False
                gintSDef = 0
                gintSBlock = 0
            End If
        End If

        ' Update the equipment stats
        UpdateEquipStats()
        ' These calls run whether or not a shield was found.
        UpdateStats()
        LoadMap()
        LoadUnitsOnMap()
    End Sub

    ''' <summary>
    ''' Moves the item selection to the next occupied inventory slot, wrapping from 20 to 1, or to 0
    ''' if all are empty.
    ''' </summary>
    Private Sub mnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem.Click
        'this cycles throug all you regular items
        ' DECLARATIONS
        Dim i As Integer
        Dim intFound As Integer

        ' Initialize variables
        i = 0
        ' Any non-empty slot matches, whatever its category. Nothing is swapped; only the cycle
        ' position moves.
        intFound = 0

        ' loop 20 times (inventory slots) to see if the next inventory
        Do
            ' increment the loop count by one
            i = i + 1

            ' increase the cycle count by one
            intCycleItem = intCycleItem + 1

            ' if the cycle count is over 20 then start over at one
            If intCycleItem > 20 Then intCycleItem = 1

            ' if the slot is not empty
            ' then set the found flag = 1
            If Not gstrInventory(intCycleItem) = "" Then intFound = 1

            ' do this until the item was found (flag = 1) or the loop count is
            ' greater than 20
        Loop Until intFound = 1 Or i > 20

        ' if the found flag = 0 then set the intCycleItem = 0
        If intFound = 0 Then intCycleItem = 0

        ' Runs whether or not a slot was found.
        Call UpdateStats()

    End Sub

    ''' <summary>
    ''' Clears the selected skill so the next skill cycle starts from the beginning.
    ''' </summary>
    Private Sub mnuGameUnSkill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameUnSkill.Click
        ' Initialize the skill cycle counter to zero
        intCycleSkill = 0

        ' Change the text of the skill button to read simply skill instead of the current skill's name
        btnSkill.Text = "Skill"

        ' Reenable the attack button, enabling both the button and menu item in the game menu
        btnAttack.Enabled = True
        ' Attack is re-enabled here without rechecking weapon requirements.
        mnuGameAttack.Enabled = True

        ' Change the skill button's tool tip to read better for a blank skill
        ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")

        ' Call the action button routine with argument zero to initially set the action buttons appearance.
        Call ActionButton(0)

    End Sub

#Region "Tips form"
    Private Sub mnuTips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTips.Click
        ' The dialog is modal, so the main form waits until it closes.
        Dim frmTipDialog As New frmTips()

        ' Show the tips screen
        frmTipDialog.ShowDialog()

    End Sub
#End Region

#Region "Cheat sheet"
    ''' <summary>
    ''' The cheat dialog is shown modally first. The code file is read only after it closes.
    ''' </summary>
    Private Sub mnuCheatEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheatEnable.Click
        ' Allow player to view current inventory and equipment and alter stats for the current character.
        Dim frmCheatDialog As New frmCheat()

        ' Show the cheat screen
        frmCheatDialog.ShowDialog()

        Dim strInput As String
        Dim strFileName As String

        ' Open file containing the cheat code
        strFileName = "Game.dat"
        ' The path is relative to the current working directory. FileOpen throws if Game.dat is
        ' missing or file number 1 is already open.
        FileOpen(1, strFileName, OpenMode.Input, OpenAccess.Read)

        ' Place data from data file into variables
        Input(1, strInput)

        ' Close file
        FileClose(1)

        ' Only the first field of the file is compared, and it must match exactly. Any other value
        ' shows the refusal message.
        If strInput = "SCBNET" Then
            ' Cheat code enables the Go menu on the main menu
            mnuTransform.Enabled = True
            'Enable the floor menu
            mnuGameFloor.Enabled = True
            ' Make the go menu visible
            mnuTransform.Visible = True
            MenuItem9.Visible = True
            ' Make the go up menu item visible
            mnuCheatStairs.Visible = True
            ' Enable the go up menu item
            mnuCheatStairs.Enabled = True
            MessageBox.Show("Cheats enabled!", "Correct!")
        ElseIf strInput = "RESET" Then
            ' The reset menu items are enabled and shown only for this code.
            MenuItem3.Visible = True
            mnuHelpReset.Enabled = True
            mnuHelpReset.Visible = True
            MessageBox.Show("Reset enabled.", "Correct!")
        Else

            ' If password is wrong, no cheating for you!
            MessageBox.Show("No cheating for you!", "Wrong!")
        End If


    End Sub
#End Region


    ''' <summary>
    ''' Every button's KeyUp passes its own sender, so KeyboardPressing can tell which button was
    ''' released.
    ''' </summary>
    Private Sub btnAction_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAction.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnMap_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnMap.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnEndTurn_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnEndTurn.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnArmor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnArmor.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnAttack_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAttack.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnCycleItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnCycleItem.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnDown_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnDown.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnDrop_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnDrop.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnHelmet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnHelmet.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnInventory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnInventory.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnLeft_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnLeft.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnRight_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnRight.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnShield_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnShield.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnSkill_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnSkill.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnUp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnUp.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnUseItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnUseItem.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

    Private Sub btnWeapon_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnWeapon.KeyUp
        'When a button is released this procedure will raise it's related button so their keys works the same as the mouse
        Call KeyboardPressing(sender, e)
    End Sub

#End Region
End Class
