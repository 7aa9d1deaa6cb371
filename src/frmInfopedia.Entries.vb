Partial Public Class frmInfopedia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the whole page on every tick from two inputs: which category radio button is checked
    ''' and the entry number in lblNumber.Text. Nothing else holds the current entry, so whatever
    ''' writes lblNumber.Text moves the display, and the change shows on the next tick.
    ''' lblNumber.Text must always hold an integer string, because CInt is called on it many times
    ''' below and a non-numeric value throws on the first call.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' The details button is enabled again on every tick, so it follows the selected category
        ' with no separate handler. It is enabled only for skills and monsters.
        If radSkills.Checked = True Or radMonsters.Checked = True Then
            ' btnDetails_Click only has text for skills and monsters, so for every other category
            ' the button is disabled instead of doing nothing when clicked.
            btnDetails.Enabled = True
        Else : btnDetails.Enabled = False
        End If
        ' Each category is a separate If rather than ElseIf. If several radio buttons were checked
        ' at once, every matching block would run and the last one would decide the labels and
        ' picture. Each block checks the range of the entry number before any array read, then
        ' fills lblName and lblOne to lblEight.
        If radWeapons.Checked = True Then
            ' Every category except monsters shows one shared picture, taken from ImageList by
            ' category position: 0 weapons, 1 armour, 2 helmets, 3 shields, 4 items, 5 special, 6
            ' magic, 7 skills.
            picImage.Image = ImageList.Images.Item(0)
            ' The range check wraps instead of clamping. For weapons, 0 becomes 31 and 32 becomes
            ' 1. The reset is a single step, not a modulo, so -5 also becomes 31 and 100 becomes
            ' 1. It runs before the array reads so every index used below lies in 1 to 31.
            If CInt(lblNumber.Text) < 1 Then
                ' The reset writes the last entry as a literal string. The greater-than test below
                ' then converts it back and leaves it in place, because 31 is not above 31.
                lblNumber.Text = "31"
            End If
            ' This bound of 31 must match the number of filled weapon entries. Raising it without
            ' adding data would show default array values, or throw once it passes the array size.
            If CInt(lblNumber.Text) > 31 Then
                ' This test sees the value after the first reset. Together the two tests leave any
                ' integer in the range 1 to 31.
                lblNumber.Text = "1"
            End If
            ' Entries are numbered from 1 and used directly as array indexes, so element 0 of the
            ' data arrays is never shown on this page.
            lblName.Text = gstrDataWeaponName(CInt(lblNumber.Text))
            ' The weapon arrays are parallel: weapon n's name and stats all sit at index n.
            ' Showing entry 3 reads element 3 of each of the eight weapon arrays used here.
            lblOne.Text = "Min Damage: " & gintDataWeaponMinDmg(CInt(lblNumber.Text))
            ' Minimum and maximum damage go on separate lines here. The monster page joins them
            ' into one min-max line.
            lblTwo.Text = "Max Damage: " & gintDataWeaponMaxDmg(CInt(lblNumber.Text))
            ' The required strength and dexterity are only displayed. Nothing on this page
            ' compares them with a character's stats.
            lblThree.Text = "Required Str: " & gintDataWeaponStr(CInt(lblNumber.Text))
            lblFour.Text = "Required Dex: " & gintDataWeaponDex(CInt(lblNumber.Text))
            ' Hands shows the stored number as is, for example "Hands: 2", with no conversion to
            ' words.
            lblFive.Text = "Hands: " & gintDataWeaponHands(CInt(lblNumber.Text))
            lblSix.Text = "Range: " & gintDataWeaponRange(CInt(lblNumber.Text))
            ' Level is the last weapon field.
            lblSeven.Text = "Level: " & gintDataWeaponLevel(CInt(lblNumber.Text))
            ' Weapons use all eight lines. The blank single space stops lblEight keeping text from
            ' the category shown on an earlier tick.
            lblEight.Text = " "
        End If
        ' Armour has 13 entries and wraps at the same way as weapons: 0 becomes 13 and 14 becomes
        ' 1. Switching category keeps the old number, so entry 20 from another category shows
        ' armour entry 1 rather than 13.
        If radArmor.Checked = True Then
            ' Armour uses image 1. The image is assigned again on every tick, even when nothing
            ' has changed, because this handler keeps no record of what it showed before.
            picImage.Image = ImageList.Images.Item(1)
            ' This uses the same wrap as weapons with 13 as the last entry, so "-2" becomes "13"
            ' and "40" becomes "1".
            If CInt(lblNumber.Text) < 1 Then
                lblNumber.Text = "13"
            End If
            If CInt(lblNumber.Text) > 13 Then
                lblNumber.Text = "1"
            End If
            ' Armour fills only the name and three lines, so lines four to eight are blanked
            ' below.
            lblName.Text = gstrDataArmorName(CInt(lblNumber.Text))
            ' Defence is shown as the stored integer.
            lblOne.Text = "Defense: " & gintDataArmorDef(CInt(lblNumber.Text))
            lblTwo.Text = "Required Str: " & gintDataArmorStr(CInt(lblNumber.Text))
            lblThree.Text = "Level: " & gintDataArmorLevel(CInt(lblNumber.Text))
            ' The unused lines are blanked on every tick because the labels are shared by all
            ' categories and otherwise keep the previous category's text.
            lblFour.Text = " "
            ' Each unused line gets the same single space that every category uses for a blank
            ' line.
            lblFive.Text = " "
            lblSix.Text = " "
            lblSeven.Text = " "
            lblEight.Text = " "
        End If
        ' Helmets have 7 entries and wrap between 1 and 7.
        If radHelmets.Checked = True Then
            ' Helmets use image 2 and the same three fields as armour, read from the helmet arrays
            ' instead.
            picImage.Image = ImageList.Images.Item(2)
            ' With only 7 entries, a number kept from a larger category is often out of range. For
            ' example, magic entry 40 becomes helmet entry 1 on the first tick after the switch.
            If CInt(lblNumber.Text) < 1 Then
                lblNumber.Text = "7"
            End If
            If CInt(lblNumber.Text) > 7 Then
                lblNumber.Text = "1"
            End If
            ' The name and the three helmet values all come from index n of the parallel helmet
            ' arrays.
            lblName.Text = gstrDataHelmetName(CInt(lblNumber.Text))
            lblOne.Text = "Defense: " & gintDataHelmetDef(CInt(lblNumber.Text))
            lblTwo.Text = "Required Str: " & gintDataHelmetStr(CInt(lblNumber.Text))
            lblThree.Text = "Level: " & gintDataHelmetLevel(CInt(lblNumber.Text))
            ' Lines four to eight are blanked for helmets, as they are for armour.
            lblFour.Text = " "
            lblFive.Text = " "
            lblSix.Text = " "
            lblSeven.Text = " "
            lblEight.Text = " "
        End If
        ' Shields have 5 entries and wrap between 1 and 5. The block value is shown as a
        ' percentage, while defence and strength are shown as plain numbers.
        If radShields.Checked = True Then
            ' Shields use image 3 and fill four lines, one more than armour and helmets because of
            ' the block value.
            picImage.Image = ImageList.Images.Item(3)
            ' A value of 0 wraps to 5, and 6 wraps to 1.
            If CInt(lblNumber.Text) < 1 Then
                lblNumber.Text = "5"
            End If
            If CInt(lblNumber.Text) > 5 Then
                lblNumber.Text = "1"
            End If
            lblName.Text = gstrDataShieldName(CInt(lblNumber.Text))
            lblOne.Text = "Defense: " & gintDataShieldDef(CInt(lblNumber.Text))
            lblTwo.Text = "Required Str: " & gintDataShieldStr(CInt(lblNumber.Text))
            ' A stored 25 reads "Block %: 25".
            lblThree.Text = "Block %: " & gintDataShieldBlock(CInt(lblNumber.Text))
            lblFour.Text = "Level: " & gintDataShieldLevel(CInt(lblNumber.Text))
            ' Lines five to eight are blanked because shields use only four.
            lblFive.Text = " "
            lblSix.Text = " "
            lblSeven.Text = " "
            lblEight.Text = " "
        End If
        ' Items have 18 entries and wrap between 1 and 18.
        If radItems.Checked = True Then
            ' Items use image 4.
            picImage.Image = ImageList.Images.Item(4)
            ' A value of 0 wraps to 18, and 19 wraps to 1.
            If CInt(lblNumber.Text) < 1 Then
                lblNumber.Text = "18"
            End If
            If CInt(lblNumber.Text) > 18 Then
                lblNumber.Text = "1"
            End If
            lblName.Text = gstrDataItemName(CInt(lblNumber.Text))
            ' Restores Life and Restores Mana always show a line. An item that restores no mana
            ' shows "Restores Mana: 0" rather than hiding the line.
            lblOne.Text = "Restores Life: " & gintDataItemHeal(CInt(lblNumber.Text))
            lblTwo.Text = "Restores Mana: " & gintDataItemMana(CInt(lblNumber.Text))
            ' Removes Illness shows the raw integer from gintDataItemCure, with no translation to
            ' words.
            lblThree.Text = "Removes Illness: " & gintDataItemCure(CInt(lblNumber.Text))
            lblFour.Text = "Level: " & gintDataItemLevel(CInt(lblNumber.Text))
            lblFive.Text = " "
            lblSix.Text = " "
            lblSeven.Text = " "
            lblEight.Text = " "
        End If
        ' Special items have 25 entries and wrap between 1 and 25. Each entry has a name, a type
        ' line and up to five modifiers. A modifier is a tag in gstrDataSpecialModT(n, k) paired
        ' with a value in gintDataSpecialMod(n, k), for k from 1 to 5.
        If radSpecial.Checked = True Then
            ' Special items use image 5, so only the text tells one special entry from another.
            picImage.Image = ImageList.Images.Item(5)
            ' A value of 0 wraps to 25, and 26 wraps to 1.
            If CInt(lblNumber.Text) < 1 Then
                lblNumber.Text = "25"
            End If
            If CInt(lblNumber.Text) > 25 Then
                lblNumber.Text = "1"
            End If
            ' lblOne shows the type string as stored, with no label in front of it.
            lblName.Text = gstrDataSpecialName(CInt(lblNumber.Text))
            lblOne.Text = gstrDataSpecialType(CInt(lblNumber.Text))
            ' Lines two to eight are blanked before the modifier tests. A slot whose tag matches
            ' none of the tests below therefore shows as an empty line instead of the previous
            ' entry's text. lblSeven and lblEight always stay blank here.
            lblTwo.Text = " "
            lblThree.Text = " "
            lblFour.Text = " "
            lblFive.Text = " "
            lblSix.Text = " "
            lblSeven.Text = " "
            lblEight.Text = " "
            ' Modifier slot 1 is written to lblTwo. A tag and its numbered variants, such as Life,
            ' Life2 and Life3, produce the same wording and differ only in the value shown. The
            ' tests compare whole strings exactly, so a tag outside these lists leaves the line
            ' blank. At most one test matches a given tag, so the order of these lines does not
            ' change the result.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Life" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Life2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Life3" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Life"
            ' Each test converts lblNumber.Text again and indexes a two-dimensional array. For
            ' every entry from 1 to 25, gstrDataSpecialModT and gintDataSpecialMod need a second
            ' dimension that reaches index 5.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Mana" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Mana2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Mana3" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Mana"
            ' For example, tag "Skill2" with value 1 shows "Adds 1 to All Skills" on lblTwo.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Skill" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Skill2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Skill3" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " to All Skills"
            ' Damage, defence and the four resistance tags accept variants up to 4. The other tags
            ' stop at 3, so a tag such as Life4 shows nothing.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Dmg" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Dmg2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Dmg3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Dmg4" Then lblTwo.Text = "Increases Damage by " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & "%"
            ' For example, tag "Def4" with value 20 shows "Increases Defense by 20%".
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Def" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Def2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Def3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Def4" Then lblTwo.Text = "Increases Defense by " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & "%"
            ' The five attribute tags, Str to Cha, share the "Adds n Name" form. For example,
            ' "Vit3" with 5 would show "Adds 5 Vitality".
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Str" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Str2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Str3" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Strength"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Dex" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Dex2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Dex3" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Dexterity"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Vit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Vit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Vit3" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Vitality"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Wis" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Wis2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Wis3" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Wisdom"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Cha" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Cha2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Cha3" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Charisma"
            ' Movement is the only modifier printed with neither a unit nor a percent sign. For
            ' example, value 2 shows "Increases Movement by 2".
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Move" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Move2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Move3" Then lblTwo.Text = "Increases Movement by " & gintDataSpecialMod(CInt(lblNumber.Text), 1)
            ' The four resistance lines show a plain number with no percent sign. For example,
            ' "Fire2" with 10 shows "Adds 10 Fire Resistance".
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Fire" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Fire2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Fire3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Fire4" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Fire Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Ice" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Ice2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Ice3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Ice4" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Ice Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Lit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Lit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Lit3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Lit4" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Lightning Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Pois" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Pois2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Pois3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Pois4" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Poison Resistance"
            ' Blocking and experience are shown as percentages. For example, "Block" with 5 shows
            ' "Increases Blocking by 5%".
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Block" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Block2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Block3" Then lblTwo.Text = "Increases Blocking by " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Exp" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Exp2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Exp3" Then lblTwo.Text = "Increases Experience Gained by " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & "%"
            ' Absorb is the only modifier worded "Absorbs n Damage", with neither Adds nor
            ' Increases.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Abs" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Abs2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Abs3" Then lblTwo.Text = "Absorbs " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & " Damage"
            ' Here the percent sign comes straight after the number, so "Magic" with 8 reads "Adds
            ' 8% Chance to Find Magic Items".
            If gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Magic" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Magic2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 1) = "Magic3" Then lblTwo.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 1) & "% Chance to Find Magic Items"
            ' Slot 2 goes to lblThree, using the same tag tests and wording as slot 1.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Life" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Life2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Life3" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Life"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Mana" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Mana2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Mana3" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Mana"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Skill" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Skill2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Skill3" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " to All Skills"
            ' An unset tag holds Nothing. A VB string comparison treats Nothing as an empty
            ' string, so every test for that slot is False and lblThree keeps its blank.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Dmg" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Dmg2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Dmg3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Dmg4" Then lblThree.Text = "Increases Damage by " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Def" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Def2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Def3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Def4" Then lblThree.Text = "Increases Defense by " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Str" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Str2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Str3" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Strength"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Dex" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Dex2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Dex3" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Dexterity"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Vit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Vit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Vit3" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Vitality"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Wis" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Wis2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Wis3" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Wisdom"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Cha" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Cha2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Cha3" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Charisma"
            ' For example, "Move" with 1 shows "Increases Movement by 1" on lblThree.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Move" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Move2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Move3" Then lblThree.Text = "Increases Movement by " & gintDataSpecialMod(CInt(lblNumber.Text), 2)
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Fire" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Fire2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Fire3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Fire4" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Fire Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Ice" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Ice2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Ice3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Ice4" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Ice Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Lit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Lit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Lit3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Lit4" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Lightning Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Pois" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Pois2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Pois3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Pois4" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Poison Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Block" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Block2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Block3" Then lblThree.Text = "Increases Blocking by " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Exp" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Exp2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Exp3" Then lblThree.Text = "Increases Experience Gained by " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Abs" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Abs2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Abs3" Then lblThree.Text = "Absorbs " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & " Damage"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Magic" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Magic2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 2) = "Magic3" Then lblThree.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 2) & "% Chance to Find Magic Items"
            ' Slot 3 goes to lblFour, using the same tag tests as slot 1.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Life" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Life2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Life3" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Life"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Mana" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Mana2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Mana3" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Mana"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Skill" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Skill2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Skill3" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " to All Skills"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Dmg" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Dmg2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Dmg3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Dmg4" Then lblFour.Text = "Increases Damage by " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Def" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Def2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Def3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Def4" Then lblFour.Text = "Increases Defense by " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Str" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Str2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Str3" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Strength"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Dex" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Dex2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Dex3" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Dexterity"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Vit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Vit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Vit3" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Vitality"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Wis" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Wis2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Wis3" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Wisdom"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Cha" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Cha2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Cha3" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Charisma"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Move" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Move2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Move3" Then lblFour.Text = "Increases Movement by " & gintDataSpecialMod(CInt(lblNumber.Text), 3)
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Fire" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Fire2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Fire3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Fire4" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Fire Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Ice" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Ice2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Ice3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Ice4" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Ice Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Lit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Lit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Lit3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Lit4" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Lightning Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Pois" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Pois2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Pois3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Pois4" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Poison Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Block" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Block2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Block3" Then lblFour.Text = "Increases Blocking by " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Exp" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Exp2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Exp3" Then lblFour.Text = "Increases Experience Gained by " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Abs" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Abs2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Abs3" Then lblFour.Text = "Absorbs " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & " Damage"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Magic" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Magic2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 3) = "Magic3" Then lblFour.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 3) & "% Chance to Find Magic Items"
            ' Slot 4 goes to lblFive, using the same tag tests as slot 1.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Life" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Life2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Life3" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Life"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Mana" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Mana2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Mana3" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Mana"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Skill" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Skill2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Skill3" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " to All Skills"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Dmg" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Dmg2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Dmg3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Dmg4" Then lblFive.Text = "Increases Damage by " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Def" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Def2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Def3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Def4" Then lblFive.Text = "Increases Defense by " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Str" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Str2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Str3" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Strength"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Dex" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Dex2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Dex3" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Dexterity"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Vit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Vit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Vit3" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Vitality"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Wis" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Wis2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Wis3" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Wisdom"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Cha" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Cha2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Cha3" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Charisma"
            ' A movement tag in slot 4 puts its number on lblFive with no unit.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Move" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Move2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Move3" Then lblFive.Text = "Increases Movement by " & gintDataSpecialMod(CInt(lblNumber.Text), 4)
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Fire" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Fire2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Fire3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Fire4" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Fire Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Ice" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Ice2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Ice3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Ice4" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Ice Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Lit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Lit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Lit3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Lit4" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Lightning Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Pois" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Pois2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Pois3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Pois4" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Poison Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Block" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Block2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Block3" Then lblFive.Text = "Increases Blocking by " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Exp" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Exp2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Exp3" Then lblFive.Text = "Increases Experience Gained by " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Abs" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Abs2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Abs3" Then lblFive.Text = "Absorbs " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & " Damage"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Magic" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Magic2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 4) = "Magic3" Then lblFive.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 4) & "% Chance to Find Magic Items"
            ' Slot 5 goes to lblSix. This page shows no modifier beyond index 5.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Life" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Life2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Life3" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Life"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Mana" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Mana2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Mana3" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Mana"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Skill" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Skill2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Skill3" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " to All Skills"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Dmg" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Dmg2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Dmg3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Dmg4" Then lblSix.Text = "Increases Damage by " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Def" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Def2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Def3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Def4" Then lblSix.Text = "Increases Defense by " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Str" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Str2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Str3" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Strength"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Dex" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Dex2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Dex3" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Dexterity"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Vit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Vit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Vit3" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Vitality"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Wis" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Wis2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Wis3" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Wisdom"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Cha" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Cha2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Cha3" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Charisma"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Move" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Move2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Move3" Then lblSix.Text = "Increases Movement by " & gintDataSpecialMod(CInt(lblNumber.Text), 5)
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Fire" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Fire2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Fire3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Fire4" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Fire Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Ice" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Ice2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Ice3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Ice4" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Ice Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Lit" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Lit2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Lit3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Lit4" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Lightning Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Pois" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Pois2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Pois3" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Pois4" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Poison Resistance"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Block" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Block2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Block3" Then lblSix.Text = "Increases Blocking by " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Exp" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Exp2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Exp3" Then lblSix.Text = "Increases Experience Gained by " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & "%"
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Abs" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Abs2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Abs3" Then lblSix.Text = "Absorbs " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & " Damage"
            ' After all five slots, each of lblTwo to lblSix holds either its slot's wording or
            ' the single space set earlier in this block.
            If gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Magic" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Magic2" Or gstrDataSpecialModT(CInt(lblNumber.Text), 5) = "Magic3" Then lblSix.Text = "Adds " & gintDataSpecialMod(CInt(lblNumber.Text), 5) & "% Chance to Find Magic Items"
        End If
        ' Magic properties have 63 entries and wrap between 1 and 63.
        If radMagic.Checked = True Then
            ' Magic properties use image 6.
            picImage.Image = ImageList.Images.Item(6)
            ' A value of 0 wraps to 63, and 64 wraps to 1.
            If CInt(lblNumber.Text) < 1 Then
                lblNumber.Text = "63"
            End If
            If CInt(lblNumber.Text) > 63 Then
                lblNumber.Text = "1"
            End If
            lblName.Text = gstrDataMagicName(CInt(lblNumber.Text))
            ' gstrDataMagicStat is a string and is shown as stored after "Property: ".
            lblOne.Text = "Property: " & gstrDataMagicStat(CInt(lblNumber.Text))
            ' Minimum and maximum are shown on separate lines. Stored values 2 and 6 read "Minimum
            ' Value: 2" and "Maximum Value: 6".
            lblTwo.Text = "Minimum Value: " & gintDataMagicMin(CInt(lblNumber.Text))
            lblThree.Text = "Maximum Value: " & gintDataMagicMax(CInt(lblNumber.Text))
            lblFour.Text = "Level: " & gintDataMagicLevel(CInt(lblNumber.Text))
            ' Magic uses four lines, so lines five to eight are blanked.
            lblFive.Text = " "
            lblSix.Text = " "
            lblSeven.Text = " "
            lblEight.Text = " "
        End If
        ' Skills have 32 entries and wrap between 1 and 32. Skills use all eight lines, so no
        ' blanking is needed.
        If radSkills.Checked = True Then
            ' Skills use image 7. The wrap bound of 32 matches the highest skill number in
            ' btnDetails_Click, so every number this block leaves in lblNumber has a details
            ' entry.
            picImage.Image = ImageList.Images.Item(7)
            ' A value of 0 wraps to 32, and 33 wraps to 1.
            If CInt(lblNumber.Text) < 1 Then
                lblNumber.Text = "32"
            End If
            If CInt(lblNumber.Text) > 32 Then
                lblNumber.Text = "1"
            End If
            lblName.Text = gstrDataSkillName(CInt(lblNumber.Text))
            ' The damage type is a string and is shown exactly as stored.
            lblOne.Text = "Damage Type: " & gstrDataSkillDmgType(CInt(lblNumber.Text))
            ' Base damage and damage per level get separate lines, unlike the mana cost below,
            ' which puts both values on one line.
            lblTwo.Text = "Damage: " & gintDataSkillDmg(CInt(lblNumber.Text))
            lblThree.Text = "Damage Per Skill Level: " & gintDataSkillDmgLvl(CInt(lblNumber.Text))
            ' The base cost and the cost per level share one line. For example, a base of 5 and 2
            ' per level shows "Mana Cost: 5, +2 per Skill Level".
            lblFour.Text = "Mana Cost: " & gintDataSkillMana(CInt(lblNumber.Text)) & ", +" & gintDataSkillManaLvl(CInt(lblNumber.Text)) & " per Skill Level"
            lblFive.Text = "Required Wisdom: " & gintDataSkillReqWis(CInt(lblNumber.Text))
            ' The prerequisite is a string shown as stored. This page does not turn it into a
            ' skill number.
            lblSix.Text = "Skill Prerequisite: " & gstrDataSkillReqSkill(CInt(lblNumber.Text))
            lblSeven.Text = "Range: " & gintDataSkillRange(CInt(lblNumber.Text))
            ' Range and radius are separate integers, each on its own line.
            lblEight.Text = "Radius: " & gintDataSkillRadius(CInt(lblNumber.Text))
        End If
        ' Monsters are the only category with a picture per entry, taken from the Monsters image
        ' list. Monster numbers do not follow image order, so this table maps each entry number
        ' from 1 to 69 to its own image index. Every number in that range appears exactly once.
        If radMonsters.Checked = True Then
            ' The picture is chosen before the range check below. On the tick that wraps the
            ' number, for example 0 to 69 or 70 to 1, the old picture stays, and the new one
            ' appears on the following tick.
            If CInt(lblNumber.Text) = 58 Then picImage.Image = Monsters.Images.Item(0)
            ' Because these are separate Ifs, the order of the lines does not matter. They are
            ' sorted by image index, not by entry number.
            If CInt(lblNumber.Text) = 16 Then picImage.Image = Monsters.Images.Item(1)
            If CInt(lblNumber.Text) = 50 Then picImage.Image = Monsters.Images.Item(2)
            If CInt(lblNumber.Text) = 39 Then picImage.Image = Monsters.Images.Item(3)
            If CInt(lblNumber.Text) = 57 Then picImage.Image = Monsters.Images.Item(4)
            If CInt(lblNumber.Text) = 51 Then picImage.Image = Monsters.Images.Item(5)
            If CInt(lblNumber.Text) = 14 Then picImage.Image = Monsters.Images.Item(6)
            ' Entry 69 maps to image 7. To find a monster's picture, search this table by entry
            ' number rather than by position.
            If CInt(lblNumber.Text) = 69 Then picImage.Image = Monsters.Images.Item(7)
            If CInt(lblNumber.Text) = 42 Then picImage.Image = Monsters.Images.Item(8)
            If CInt(lblNumber.Text) = 67 Then picImage.Image = Monsters.Images.Item(9)
            If CInt(lblNumber.Text) = 25 Then picImage.Image = Monsters.Images.Item(10)
            If CInt(lblNumber.Text) = 56 Then picImage.Image = Monsters.Images.Item(11)
            If CInt(lblNumber.Text) = 15 Then picImage.Image = Monsters.Images.Item(12)
            If CInt(lblNumber.Text) = 54 Then picImage.Image = Monsters.Images.Item(13)
            If CInt(lblNumber.Text) = 28 Then picImage.Image = Monsters.Images.Item(14)
            If CInt(lblNumber.Text) = 45 Then picImage.Image = Monsters.Images.Item(15)
            If CInt(lblNumber.Text) = 36 Then picImage.Image = Monsters.Images.Item(16)
            If CInt(lblNumber.Text) = 64 Then picImage.Image = Monsters.Images.Item(17)
            If CInt(lblNumber.Text) = 48 Then picImage.Image = Monsters.Images.Item(18)
            If CInt(lblNumber.Text) = 46 Then picImage.Image = Monsters.Images.Item(19)
            If CInt(lblNumber.Text) = 38 Then picImage.Image = Monsters.Images.Item(20)
            If CInt(lblNumber.Text) = 27 Then picImage.Image = Monsters.Images.Item(21)
            ' Entry 13 uses image 22 and entry 9 uses image 23. Neighbouring lines in this table
            ' belong to unrelated entries.
            If CInt(lblNumber.Text) = 13 Then picImage.Image = Monsters.Images.Item(22)
            If CInt(lblNumber.Text) = 9 Then picImage.Image = Monsters.Images.Item(23)
            If CInt(lblNumber.Text) = 3 Then picImage.Image = Monsters.Images.Item(24)
            If CInt(lblNumber.Text) = 8 Then picImage.Image = Monsters.Images.Item(25)
            If CInt(lblNumber.Text) = 11 Then picImage.Image = Monsters.Images.Item(26)
            If CInt(lblNumber.Text) = 12 Then picImage.Image = Monsters.Images.Item(27)
            If CInt(lblNumber.Text) = 20 Then picImage.Image = Monsters.Images.Item(28)
            If CInt(lblNumber.Text) = 33 Then picImage.Image = Monsters.Images.Item(29)
            If CInt(lblNumber.Text) = 4 Then picImage.Image = Monsters.Images.Item(30)
            If CInt(lblNumber.Text) = 41 Then picImage.Image = Monsters.Images.Item(31)
            If CInt(lblNumber.Text) = 29 Then picImage.Image = Monsters.Images.Item(32)
            If CInt(lblNumber.Text) = 10 Then picImage.Image = Monsters.Images.Item(33)
            If CInt(lblNumber.Text) = 47 Then picImage.Image = Monsters.Images.Item(34)
            If CInt(lblNumber.Text) = 49 Then picImage.Image = Monsters.Images.Item(35)
            If CInt(lblNumber.Text) = 6 Then picImage.Image = Monsters.Images.Item(36)
            If CInt(lblNumber.Text) = 59 Then picImage.Image = Monsters.Images.Item(37)
            If CInt(lblNumber.Text) = 68 Then picImage.Image = Monsters.Images.Item(38)
            If CInt(lblNumber.Text) = 21 Then picImage.Image = Monsters.Images.Item(39)
            If CInt(lblNumber.Text) = 55 Then picImage.Image = Monsters.Images.Item(40)
            If CInt(lblNumber.Text) = 37 Then picImage.Image = Monsters.Images.Item(41)
            If CInt(lblNumber.Text) = 22 Then picImage.Image = Monsters.Images.Item(42)
            If CInt(lblNumber.Text) = 30 Then picImage.Image = Monsters.Images.Item(43)
            If CInt(lblNumber.Text) = 40 Then picImage.Image = Monsters.Images.Item(44)
            If CInt(lblNumber.Text) = 35 Then picImage.Image = Monsters.Images.Item(45)
            If CInt(lblNumber.Text) = 61 Then picImage.Image = Monsters.Images.Item(46)
            If CInt(lblNumber.Text) = 24 Then picImage.Image = Monsters.Images.Item(47)
            If CInt(lblNumber.Text) = 34 Then picImage.Image = Monsters.Images.Item(48)
            If CInt(lblNumber.Text) = 31 Then picImage.Image = Monsters.Images.Item(49)
            ' Entry 2, captioned Skeleton in btnDetails_Click, uses image 50.
            If CInt(lblNumber.Text) = 2 Then picImage.Image = Monsters.Images.Item(50)
            If CInt(lblNumber.Text) = 26 Then picImage.Image = Monsters.Images.Item(51)
            If CInt(lblNumber.Text) = 60 Then picImage.Image = Monsters.Images.Item(52)
            If CInt(lblNumber.Text) = 43 Then picImage.Image = Monsters.Images.Item(53)
            If CInt(lblNumber.Text) = 53 Then picImage.Image = Monsters.Images.Item(54)
            If CInt(lblNumber.Text) = 65 Then picImage.Image = Monsters.Images.Item(55)
            If CInt(lblNumber.Text) = 63 Then picImage.Image = Monsters.Images.Item(56)
            If CInt(lblNumber.Text) = 62 Then picImage.Image = Monsters.Images.Item(57)
            If CInt(lblNumber.Text) = 5 Then picImage.Image = Monsters.Images.Item(58)
            If CInt(lblNumber.Text) = 7 Then picImage.Image = Monsters.Images.Item(59)
            If CInt(lblNumber.Text) = 52 Then picImage.Image = Monsters.Images.Item(60)
            If CInt(lblNumber.Text) = 44 Then picImage.Image = Monsters.Images.Item(61)
            If CInt(lblNumber.Text) = 17 Then picImage.Image = Monsters.Images.Item(62)
            If CInt(lblNumber.Text) = 32 Then picImage.Image = Monsters.Images.Item(63)
            If CInt(lblNumber.Text) = 66 Then picImage.Image = Monsters.Images.Item(64)
            If CInt(lblNumber.Text) = 18 Then picImage.Image = Monsters.Images.Item(65)
            ' The lines above use images 0 to 66 one after another. The two entries below skip
            ' ahead.
            If CInt(lblNumber.Text) = 19 Then picImage.Image = Monsters.Images.Item(66)
            ' Entries 23 and 1 use image indexes 73 and 78, so the Monsters image list must hold
            ' at least 79 images, or these lines throw when the entry is shown.
            If CInt(lblNumber.Text) = 23 Then picImage.Image = Monsters.Images.Item(73)
            ' Adding a monster 70 would need a new line here and a change to both 69 bounds below,
            ' together with a new test in btnDetails_Click.
            If CInt(lblNumber.Text) = 1 Then picImage.Image = Monsters.Images.Item(78)
            ' Monsters have 69 entries: 0 becomes 69 and 70 becomes 1. This wrap runs after the
            ' picture lookup, unlike the other categories.
            If CInt(lblNumber.Text) < 1 Then
                ' The wrap value must equal the last number handled both by the picture table
                ' above and by btnDetails_Click, which both stop at 69.
                lblNumber.Text = "69"
            End If
            ' Any integer ends up between 1 and 69 after these two tests, by the same reasoning as
            ' the weapon wrap.
            If CInt(lblNumber.Text) > 69 Then
                lblNumber.Text = "1"
            End If
            ' From here on the monster entry number is guaranteed to be between 1 and 69.
            lblName.Text = gstrDataMonsterName(CInt(lblNumber.Text))
            ' Two values share one line, separated by fixed spaces. For example, life 40 and dex
            ' 12 show "Life: 40      Dex: 12".
            lblOne.Text = "Life: " & gintDataMonsterLife(CInt(lblNumber.Text)) & "      Dex: " & gintDataMonsterDex(CInt(lblNumber.Text))
            ' Experience given is a single stored value per monster.
            lblTwo.Text = "Experience Given: " & gintDataMonsterExp(CInt(lblNumber.Text))
            ' Damage is shown as a minimum to maximum range. For example, 3 and 7 show "Damage:
            ' 3-7".
            lblThree.Text = "Damage: " & gintDataMonsterMinDmg(CInt(lblNumber.Text)) & "-" & gintDataMonsterMaxDmg(CInt(lblNumber.Text))
            ' Defence and block share a line, spaced the same way as life and dex. Values 15 and
            ' 10 read "Defense: 15      Block %: 10".
            lblFour.Text = "Defense: " & gintDataMonsterDef(CInt(lblNumber.Text)) & "      Block %: " & gintDataMonsterBlock(CInt(lblNumber.Text))
            ' Moves and range follow the same two-value form. For example, 3 and 1 read "Moves: 3
            ' Range: 1".
            lblFive.Text = "Moves: " & gintDataMonsterMoves(CInt(lblNumber.Text)) & "      Range: " & gintDataMonsterRange(CInt(lblNumber.Text))
            ' The five resistances are joined with slashes in a fixed order: damage absorb, fire,
            ' ice, lightning, poison. This order matches the label text, so reordering the values
            ' requires changing the label to match.
            lblSix.Text = "Dmg/Fire/Ice/Lit/Pois Resists: " & gintDataMonsterAbs(CInt(lblNumber.Text)) & "/" & gintDataMonsterFire(CInt(lblNumber.Text)) & "/" & gintDataMonsterIce(CInt(lblNumber.Text)) & "/" & gintDataMonsterLit(CInt(lblNumber.Text)) & "/" & gintDataMonsterPois(CInt(lblNumber.Text))
            ' The monster's skill is a string shown as stored. It is not turned into a skill entry
            ' number.
            lblSeven.Text = "Skill: " & gstrDataMonsterSkill(CInt(lblNumber.Text))
            ' Level is the last field. With all eight lines set, monsters need no blanking.
            lblEight.Text = "Level: " & gintDataMonsterLevel(CInt(lblNumber.Text))
        End If

    End Sub

End Class
