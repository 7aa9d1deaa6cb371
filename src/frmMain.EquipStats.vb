' Recomputes a character's derived stats whenever race, equipment or active effects change, by
' first removing the bonuses the previous run added and then rebuilding them from scratch. The
' fields ending in Magic, together with gintPlusSkills, act as a ledger of what was last added, so
' the strip at the start is exact only if nothing else writes to them between runs. Race sets base
' values, and the Enabled state of the equip labels decides which items count. The item mod slots
' and two status effects then fill the ledgers, which are added back to the stats at the end.
' Resistances, damage reduction and magic find are rebuilt from zero rather than subtracted.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the Magic ledgers to hold exactly what the last run added. Run twice with the same
    ''' race, items and status, it gives the same result, because the second run removes and re-adds
    ''' the same amounts.
    ''' </summary>
    Private Sub UpdateEquipStats()
        Dim i As Integer

        ' Strip the attribute bonuses from the previous run so the base attributes are exposed.
        ' The equipment requirement checks below compare against these bare values, so an item's
        ' own Str or Dex bonus never helps it meet its own requirement.
        gintStr = gintStr - gintStrMagic
        gintDex = gintDex - gintDexMagic
        gintVit = gintVit - gintVitMagic
        gintWis = gintWis - gintWisMagic
        gintCha = gintCha - gintChaMagic

        ' Each point of bonus Vit or Wis was turned into 2 points of max life or mana at the end
        ' of the last run, so those are taken back too. With a VitMagic of 5, 10 life comes off.
        gintMaxLife = gintMaxLife - (gintVitMagic * 2)
        gintMaxMana = gintMaxMana - (gintWisMagic * 2)

        ' Direct life and mana mods are removed after the attribute-derived part; the order does
        ' not matter for the result, only that both are removed.
        gintMaxLife = gintMaxLife - gintMaxLifeMagic
        gintMaxMana = gintMaxMana - gintMaxManaMagic

        ' The plus-skill bonus went only onto skills above zero, so this removes it from the
        ' skills the same test picks out. A skill at 5 with a bonus of 2 returns to 3.
        For i = 1 To 32
            If gintSkill(i) > 0 Then gintSkill(i) = gintSkill(i) - gintPlusSkills
        Next i

        ' These totals are set to zero instead of having a ledger subtracted, so they come only
        ' from race, items and effects in this run.
        gintFireRes = 0
        gintIceRes = 0
        gintLitRes = 0
        gintPoisRes = 0

        gintDmgRes = 0
        ' Moves has its bonus tracked through a ledger, like the attributes. Race move adjustments
        ' below also go into gintMovesMagic, so they are removed the same way next time.
        gintMoves = gintMoves - gintMovesMagic

        gintMagicFind = 0

        ' Zeroing the ledgers here lets the race and item steps below add into them from nothing.
        gintStrMagic = 0
        gintDexMagic = 0
        gintVitMagic = 0
        gintWisMagic = 0
        gintChaMagic = 0
        gintMaxLifeMagic = 0
        gintMaxManaMagic = 0
        gintMovesMagic = 0
        gintPlusSkills = 0

        'Apply race bonus
        If gstrRace = "Bone Warrior" Then
            ' Race blocks assign base values outright, so for these races the life and mana
            ' stripped above are replaced rather than carried over. A race string that matches no
            ' block leaves every base value as it was after the strip.
            gintMaxLife = 40
            gintMaxMana = 0
            gintMinDmg = 4
            gintMaxDmg = 11
            gintDefense = 9
            gintBlock = 20
            ' The move penalty goes into the ledger rather than into gintMoves. It is therefore
            ' added at the end and undone at the start of the next run, like an item bonus.
            gintMovesMagic = gintMovesMagic - 1
            gintRange = 1
            gintDmgRes = 3
            gintFireRes = 25
            gintIceRes = 25
            gintLitRes = 25
            gintPoisRes = 75
        End If
        If gstrRace = "Werewolf" Then
            gintMaxLife = 115
            gintMaxMana = 40
            gintMinDmg = 6
            gintMaxDmg = 16
            gintDefense = 10
            gintBlock = 0
            gintRange = 1
            gintDmgRes = 0
            gintFireRes = 0
            gintIceRes = 50
            gintLitRes = 0
            gintPoisRes = 0
        End If
        If gstrRace = "Tormenter" Then
            gintMaxLife = 190
            gintMaxMana = 0
            gintMinDmg = 15
            gintMaxDmg = 30
            gintDefense = 15
            gintBlock = 0
            gintRange = 1
            gintDmgRes = 2
            gintFireRes = 33
            gintIceRes = 33
            gintLitRes = 0
            gintPoisRes = 33
        End If
        If gstrRace = "Tormented Soul" Then
            gintMaxLife = 115
            gintMaxMana = 0
            gintMinDmg = 1
            gintMaxDmg = 25
            gintDefense = 12
            gintBlock = 0
            gintMovesMagic = gintMovesMagic - 1
            gintRange = 1
            gintDmgRes = 0
            gintFireRes = 0
            gintIceRes = 0
            gintLitRes = 50
            gintPoisRes = 0
        End If
        If gstrRace = "Mutant Corpse" Then
            gintMaxLife = 120
            gintMaxMana = 0
            gintMinDmg = 10
            gintMaxDmg = 25
            gintDefense = 15
            gintBlock = 0
            gintMovesMagic = gintMovesMagic - 1
            gintRange = 1
            gintDmgRes = 0
            gintFireRes = 0
            gintIceRes = 0
            gintLitRes = 0
            gintPoisRes = 100
        End If
        If gstrRace = "Vampire" Then
            ' Vampire keeps its current life, mana, damage, defense, block and range, and gets its
            ' extra life through the ledger. The 30 is stripped and added back each run instead of
            ' piling up.
            gintMaxLifeMagic = gintMaxLifeMagic + 30
            gintDmgRes = 1
            gintFireRes = 0
            gintIceRes = 50
            gintLitRes = 0
            gintPoisRes = 50
        End If
        If gstrRace = "Succubus" Then
            gintMaxLife = 145
            gintMaxMana = 100
            gintMinDmg = 15
            gintMaxDmg = 25
            gintDefense = 16
            gintBlock = 0
            gintMovesMagic = gintMovesMagic + 1
            gintRange = 1
            gintDmgRes = 1
            gintFireRes = 0
            gintIceRes = 50
            gintLitRes = 0
            gintPoisRes = 50
        End If
        If gstrRace = "Human" Then
            ' Human life and mana follow the bare Vit and Wis, before item bonuses; Vit 20 gives
            ' 40. Bonus Vit adds 2 per point later, at the end.
            gintMaxLife = gintVit * 2
            gintMaxMana = gintWis * 2
        End If

        'Update equipped dropdowns. provided the race qualifies
        '(Support weapons/armors)
        Dim intCanUseWep2 As Integer
        ' Defaults to 1 when no weapon name matches gstrWType. Otherwise it takes the matched
        ' weapon's hand count, and a shield only counts when this is 1. If several entries share a
        ' name, the last one wins.
        intCanUseWep2 = 1
        For i = 1 To 31
            If gstrWType = gstrDataWeaponName(i) Then intCanUseWep2 = gintDataWeaponHands(i)
        Next i

        ' Only Human and Vampire can wear equipment. Every other race has all slots and the item
        ' list disabled, so no item mods apply to them. For Human and Vampire each slot starts
        ' disabled, with no shield block, and is enabled below only if its item is usable now.
        If gstrRace = "Human" Or gstrRace = "Vampire" Then
            lblWeapon.Enabled = False
            lblArmor.Enabled = False
            lblHelmet.Enabled = False
            lblShield.Enabled = False
            gintSBlock = 0

            For i = 1 To 31
                If gstrDataWeaponName(i) = gstrWType Then
                    ' Any weapon table entry with the matching name whose Str and Dex needs are
                    ' met enables the slot. The stats here exclude all item bonuses, so an item
                    ' needing 30 Str stays unusable at base 28 even if gear would add 5.
                    If gintStr >= gintDataWeaponStr(i) And gintDex >= gintDataWeaponDex(i) Then
                        lblWeapon.Enabled = True
                    End If
                End If
            Next i
            For i = 1 To 13
                If gstrDataArmorName(i) = gstrAType Then
                    If gintStr >= gintDataArmorStr(i) Then lblArmor.Enabled = True
                End If
            Next
            For i = 1 To 7
                If gstrDataHelmetName(i) = gstrHType Then
                    If gintStr >= gintDataHelmetStr(i) Then lblHelmet.Enabled = True
                End If
            Next
            For i = 1 To 5
                If gstrDataShieldName(i) = gstrSType Then

                    ' A shield counts only when its Str need is met and the weapon lookup above
                    ' gave 1 hand, or found no match. Its block starts at the table value and only
                    ' then picks up the shield's block mods.
                    If gintStr >= gintDataShieldStr(i) And intCanUseWep2 = 1 Then
                        lblShield.Enabled = True
                        gintSBlock = gintDataShieldBlock(i)
                        ' Block mods, in any of their three tiers, add straight to shield block,
                        ' and no other step uses these mod types. With table block 10, a Block mod
                        ' of 5 and a Block3 mod of 3, gintSBlock becomes 18.
                        If gstrSModType(1) = "Block" Or gstrSModType(1) = "Block2" Or gstrSModType(1) = "Block3" Then
                            gintSBlock = gintSBlock + gintSMod(1)
                        End If
                        If gstrSModType(2) = "Block" Or gstrSModType(2) = "Block2" Or gstrSModType(2) = "Block3" Then
                            gintSBlock = gintSBlock + gintSMod(2)
                        End If
                        If gstrSModType(3) = "Block" Or gstrSModType(3) = "Block2" Or gstrSModType(3) = "Block3" Then
                            gintSBlock = gintSBlock + gintSMod(3)
                        End If
                        If gstrSModType(4) = "Block" Or gstrSModType(4) = "Block2" Or gstrSModType(4) = "Block3" Then
                            gintSBlock = gintSBlock + gintSMod(4)
                        End If
                        If gstrSModType(5) = "Block" Or gstrSModType(5) = "Block2" Or gstrSModType(5) = "Block3" Then
                            gintSBlock = gintSBlock + gintSMod(5)
                        End If
                    End If
                End If
            Next
            ' The item list is usable only for the two races that can wear equipment.
            cboItem.Enabled = True
        Else
            lblWeapon.Enabled = False
            lblArmor.Enabled = False
            lblHelmet.Enabled = False
            lblShield.Enabled = False
            cboItem.Enabled = False
        End If

        'If you are using equipment then check to see if the equipment boosts stats
        For i = 1 To 5
            ' One pass over the five mod slots handles all four items together. A slot counts only
            ' if its item's label was enabled above, so for races other than Human and Vampire
            ' nothing here applies. Each mod type and its 2 and 3 tiers add their value to the
            ' same total.
            If lblWeapon.Enabled = True Then
                If gstrWModType(i) = "Life" Or gstrWModType(i) = "Life2" Or gstrWModType(i) = "Life3" Then gintMaxLifeMagic = gintMaxLifeMagic + gintWMod(i)
                If gstrWModType(i) = "Mana" Or gstrWModType(i) = "Mana2" Or gstrWModType(i) = "Mana3" Then gintMaxManaMagic = gintMaxManaMagic + gintWMod(i)
                If gstrWModType(i) = "Skill" Or gstrWModType(i) = "Skill2" Or gstrWModType(i) = "Skill3" Then gintPlusSkills = gintPlusSkills + gintWMod(i)
                If gstrWModType(i) = "Str" Or gstrWModType(i) = "Str2" Or gstrWModType(i) = "Str3" Then gintStrMagic = gintStrMagic + gintWMod(i)
                If gstrWModType(i) = "Dex" Or gstrWModType(i) = "Dex2" Or gstrWModType(i) = "Dex3" Then gintDexMagic = gintDexMagic + gintWMod(i)
                If gstrWModType(i) = "Vit" Or gstrWModType(i) = "Vit2" Or gstrWModType(i) = "Vit3" Then gintVitMagic = gintVitMagic + gintWMod(i)
                If gstrWModType(i) = "Wis" Or gstrWModType(i) = "Wis2" Or gstrWModType(i) = "Wis3" Then gintWisMagic = gintWisMagic + gintWMod(i)
                If gstrWModType(i) = "Cha" Or gstrWModType(i) = "Cha2" Or gstrWModType(i) = "Cha3" Then gintChaMagic = gintChaMagic + gintWMod(i)
                If gstrWModType(i) = "Move" Or gstrWModType(i) = "Move2" Or gstrWModType(i) = "Move3" Then gintMovesMagic = gintMovesMagic + gintWMod(i)
                If gstrWModType(i) = "Fire" Or gstrWModType(i) = "Fire2" Or gstrWModType(i) = "Fire3" Then gintFireRes = gintFireRes + gintWMod(i)
                If gstrWModType(i) = "Ice" Or gstrWModType(i) = "Ice2" Or gstrWModType(i) = "Ice3" Then gintIceRes = gintIceRes + gintWMod(i)
                If gstrWModType(i) = "Lit" Or gstrWModType(i) = "Lit2" Or gstrWModType(i) = "Lit3" Then gintLitRes = gintLitRes + gintWMod(i)
                If gstrWModType(i) = "Pois" Or gstrWModType(i) = "Pois2" Or gstrWModType(i) = "Pois3" Then gintPoisRes = gintPoisRes + gintWMod(i)
                If gstrWModType(i) = "Abs" Or gstrWModType(i) = "Abs2" Or gstrWModType(i) = "Abs3" Then gintDmgRes = gintDmgRes + gintWMod(i)
                If gstrWModType(i) = "Magic" Or gstrWModType(i) = "Magic2" Or gstrWModType(i) = "Magic3" Then gintMagicFind = gintMagicFind + gintWMod(i)
            End If
            ' Armor, helmet and shield use the same type-to-total mapping as the weapon, so a new
            ' mod type has to be added to all four blocks to apply to every slot.
            If lblArmor.Enabled = True Then
                If gstrAModType(i) = "Life" Or gstrAModType(i) = "Life2" Or gstrAModType(i) = "Life3" Then gintMaxLifeMagic = gintMaxLifeMagic + gintAMod(i)
                If gstrAModType(i) = "Mana" Or gstrAModType(i) = "Mana2" Or gstrAModType(i) = "Mana3" Then gintMaxManaMagic = gintMaxManaMagic + gintAMod(i)
                If gstrAModType(i) = "Skill" Or gstrAModType(i) = "Skill2" Or gstrAModType(i) = "Skill3" Then gintPlusSkills = gintPlusSkills + gintAMod(i)
                If gstrAModType(i) = "Str" Or gstrAModType(i) = "Str2" Or gstrAModType(i) = "Str3" Then gintStrMagic = gintStrMagic + gintAMod(i)
                If gstrAModType(i) = "Dex" Or gstrAModType(i) = "Dex2" Or gstrAModType(i) = "Dex3" Then gintDexMagic = gintDexMagic + gintAMod(i)
                If gstrAModType(i) = "Vit" Or gstrAModType(i) = "Vit2" Or gstrAModType(i) = "Vit3" Then gintVitMagic = gintVitMagic + gintAMod(i)
                If gstrAModType(i) = "Wis" Or gstrAModType(i) = "Wis2" Or gstrAModType(i) = "Wis3" Then gintWisMagic = gintWisMagic + gintAMod(i)
                If gstrAModType(i) = "Cha" Or gstrAModType(i) = "Cha2" Or gstrAModType(i) = "Cha3" Then gintChaMagic = gintChaMagic + gintAMod(i)
                If gstrAModType(i) = "Move" Or gstrAModType(i) = "Move2" Or gstrAModType(i) = "Move3" Then gintMovesMagic = gintMovesMagic + gintAMod(i)
                If gstrAModType(i) = "Fire" Or gstrAModType(i) = "Fire2" Or gstrAModType(i) = "Fire3" Then gintFireRes = gintFireRes + gintAMod(i)
                If gstrAModType(i) = "Ice" Or gstrAModType(i) = "Ice2" Or gstrAModType(i) = "Ice3" Then gintIceRes = gintIceRes + gintAMod(i)
                If gstrAModType(i) = "Lit" Or gstrAModType(i) = "Lit2" Or gstrAModType(i) = "Lit3" Then gintLitRes = gintLitRes + gintAMod(i)
                If gstrAModType(i) = "Pois" Or gstrAModType(i) = "Pois2" Or gstrAModType(i) = "Pois3" Then gintPoisRes = gintPoisRes + gintAMod(i)
                If gstrAModType(i) = "Abs" Or gstrAModType(i) = "Abs2" Or gstrAModType(i) = "Abs3" Then gintDmgRes = gintDmgRes + gintAMod(i)
                If gstrAModType(i) = "Magic" Or gstrAModType(i) = "Magic2" Or gstrAModType(i) = "Magic3" Then gintMagicFind = gintMagicFind + gintAMod(i)
            End If
            If lblHelmet.Enabled = True Then
                If gstrHModType(i) = "Life" Or gstrHModType(i) = "Life2" Or gstrHModType(i) = "Life3" Then gintMaxLifeMagic = gintMaxLifeMagic + gintHMod(i)
                If gstrHModType(i) = "Mana" Or gstrHModType(i) = "Mana2" Or gstrHModType(i) = "Mana3" Then gintMaxManaMagic = gintMaxManaMagic + gintHMod(i)
                If gstrHModType(i) = "Skill" Or gstrHModType(i) = "Skill2" Or gstrHModType(i) = "Skill3" Then gintPlusSkills = gintPlusSkills + gintHMod(i)
                If gstrHModType(i) = "Str" Or gstrHModType(i) = "Str2" Or gstrHModType(i) = "Str3" Then gintStrMagic = gintStrMagic + gintHMod(i)
                If gstrHModType(i) = "Dex" Or gstrHModType(i) = "Dex2" Or gstrHModType(i) = "Dex3" Then gintDexMagic = gintDexMagic + gintHMod(i)
                If gstrHModType(i) = "Vit" Or gstrHModType(i) = "Vit2" Or gstrHModType(i) = "Vit3" Then gintVitMagic = gintVitMagic + gintHMod(i)
                If gstrHModType(i) = "Wis" Or gstrHModType(i) = "Wis2" Or gstrHModType(i) = "Wis3" Then gintWisMagic = gintWisMagic + gintHMod(i)
                If gstrHModType(i) = "Cha" Or gstrHModType(i) = "Cha2" Or gstrHModType(i) = "Cha3" Then gintChaMagic = gintChaMagic + gintHMod(i)
                If gstrHModType(i) = "Move" Or gstrHModType(i) = "Move2" Or gstrHModType(i) = "Move3" Then gintMovesMagic = gintMovesMagic + gintHMod(i)
                If gstrHModType(i) = "Fire" Or gstrHModType(i) = "Fire2" Or gstrHModType(i) = "Fire3" Then gintFireRes = gintFireRes + gintHMod(i)
                If gstrHModType(i) = "Ice" Or gstrHModType(i) = "Ice2" Or gstrHModType(i) = "Ice3" Then gintIceRes = gintIceRes + gintHMod(i)
                If gstrHModType(i) = "Lit" Or gstrHModType(i) = "Lit2" Or gstrHModType(i) = "Lit3" Then gintLitRes = gintLitRes + gintHMod(i)
                If gstrHModType(i) = "Pois" Or gstrHModType(i) = "Pois2" Or gstrHModType(i) = "Pois3" Then gintPoisRes = gintPoisRes + gintHMod(i)
                If gstrHModType(i) = "Abs" Or gstrHModType(i) = "Abs2" Or gstrHModType(i) = "Abs3" Then gintDmgRes = gintDmgRes + gintHMod(i)
                If gstrHModType(i) = "Magic" Or gstrHModType(i) = "Magic2" Or gstrHModType(i) = "Magic3" Then gintMagicFind = gintMagicFind + gintHMod(i)
            End If
            If lblShield.Enabled = True Then
                If gstrSModType(i) = "Life" Or gstrSModType(i) = "Life2" Or gstrSModType(i) = "Life3" Then gintMaxLifeMagic = gintMaxLifeMagic + gintSMod(i)
                If gstrSModType(i) = "Mana" Or gstrSModType(i) = "Mana2" Or gstrSModType(i) = "Mana3" Then gintMaxManaMagic = gintMaxManaMagic + gintSMod(i)
                If gstrSModType(i) = "Skill" Or gstrSModType(i) = "Skill2" Or gstrSModType(i) = "Skill3" Then gintPlusSkills = gintPlusSkills + gintSMod(i)
                If gstrSModType(i) = "Str" Or gstrSModType(i) = "Str2" Or gstrSModType(i) = "Str3" Then gintStrMagic = gintStrMagic + gintSMod(i)
                If gstrSModType(i) = "Dex" Or gstrSModType(i) = "Dex2" Or gstrSModType(i) = "Dex3" Then gintDexMagic = gintDexMagic + gintSMod(i)
                If gstrSModType(i) = "Vit" Or gstrSModType(i) = "Vit2" Or gstrSModType(i) = "Vit3" Then gintVitMagic = gintVitMagic + gintSMod(i)
                If gstrSModType(i) = "Wis" Or gstrSModType(i) = "Wis2" Or gstrSModType(i) = "Wis3" Then gintWisMagic = gintWisMagic + gintSMod(i)
                If gstrSModType(i) = "Cha" Or gstrSModType(i) = "Cha2" Or gstrSModType(i) = "Cha3" Then gintChaMagic = gintChaMagic + gintSMod(i)
                If gstrSModType(i) = "Move" Or gstrSModType(i) = "Move2" Or gstrSModType(i) = "Move3" Then gintMovesMagic = gintMovesMagic + gintSMod(i)
                If gstrSModType(i) = "Fire" Or gstrSModType(i) = "Fire2" Or gstrSModType(i) = "Fire3" Then gintFireRes = gintFireRes + gintSMod(i)
                If gstrSModType(i) = "Ice" Or gstrSModType(i) = "Ice2" Or gstrSModType(i) = "Ice3" Then gintIceRes = gintIceRes + gintSMod(i)
                If gstrSModType(i) = "Lit" Or gstrSModType(i) = "Lit2" Or gstrSModType(i) = "Lit3" Then gintLitRes = gintLitRes + gintSMod(i)
                If gstrSModType(i) = "Pois" Or gstrSModType(i) = "Pois2" Or gstrSModType(i) = "Pois3" Then gintPoisRes = gintPoisRes + gintSMod(i)
                If gstrSModType(i) = "Abs" Or gstrSModType(i) = "Abs2" Or gstrSModType(i) = "Abs3" Then gintDmgRes = gintDmgRes + gintSMod(i)
                If gstrSModType(i) = "Magic" Or gstrSModType(i) = "Magic2" Or gstrSModType(i) = "Magic3" Then gintMagicFind = gintMagicFind + gintSMod(i)
            End If
        Next i

        'If you have an active skill that boosts a stat then make sure that 
        'you have it applied  ie: Stoneskin
        If gintStatus(9) > 0 Then
            ' While status 9 is active, each resistance gains ten times the level of skill 31.
            ' Skill levels carry no plus-skill bonus at this point, so level 3 gives 30 whatever
            ' the gear.
            gintFireRes = gintFireRes + (gintSkill(31) * 10)
            gintIceRes = gintIceRes + (gintSkill(31) * 10)
            gintLitRes = gintLitRes + (gintSkill(31) * 10)
            gintPoisRes = gintPoisRes + (gintSkill(31) * 10)
        End If
        If gintStatus(10) > 0 Then
            ' Status 10 adds three times the bare level of skill 32 to damage reduction, so level
            ' 4 gives 12.
            gintDmgRes = gintDmgRes + (gintSkill(32) * 3)
        End If

        'Now that the items are counted, you update your stats.
        gintStr = gintStr + gintStrMagic
        ' The ledgers are now complete and are added back. They keep their values until the next
        ' run subtracts them.
        gintDex = gintDex + gintDexMagic
        gintVit = gintVit + gintVitMagic
        gintWis = gintWis + gintWisMagic
        gintCha = gintCha + gintChaMagic

        ' Bonus Vit and Wis each give 2 life or mana per point on top of the race base, and then
        ' direct life and mana mods are added. A Human with bare Vit 20, VitMagic 5 and a Life mod
        ' of 10 gets 40 + 10 + 10 = 60 max life.
        gintMaxLife = gintMaxLife + (gintVitMagic * 2)
        gintMaxMana = gintMaxMana + (gintWisMagic * 2)

        gintMaxLife = gintMaxLife + gintMaxLifeMagic
        gintMaxMana = gintMaxMana + gintMaxManaMagic

        ' Only skills already above zero gain the bonus, so a skill at zero stays at zero however
        ' many Skill mods are worn.
        For i = 1 To 32
            If gintSkill(i) > 0 Then gintSkill(i) = gintSkill(i) + gintPlusSkills
        Next i

        ' The race move adjustment and item Move mods arrive here together through the ledger, and
        ' the next run subtracts them together.
        gintMoves = gintMoves + gintMovesMagic
    End Sub

End Class
