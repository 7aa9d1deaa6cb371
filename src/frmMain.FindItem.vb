' Rolls a random loot drop when the player stands on a tile whose gintLevel code carries an item,
' and offers that item for the 20-slot inventory. One roll picks the category (potion/trade,
' weapon, armor, helmet or shield) and a second roll, shifted by gintMagicFind, picks the magic
' tier. The matching category branch then draws a base row allowed on gintFloor. It either copies
' a special item whose type matches, builds a magic or rare item from the gintDataMagic tables, or
' falls back to a plain item. The local intBlank acts as one gate across all branches, so at most
' one slot is written per call. Afterwards the tile code is lowered so the spot yields nothing
' again, and cboItem is rebuilt from the inventory names.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Works only through shared state: gintX and gintY pick the tile in gintLevel, gintFloor
    ''' limits which table rows may be drawn, and gintMagicFind shifts the tier roll. The parallel
    ''' inventory arrays gstrInventory, gintItemCategory, gstrItemType, gintItemMagic,
    ''' gstrItemModType and gintItemMod are all indexed by slot 1 to 20, and a slot counts as free
    ''' only when its gstrInventory name is empty. Every table draw below is a Do loop that repeats
    ''' until it hits a row allowed on gintFloor, so each table sampled must hold at least one such
    ''' row, or the draw never ends.
    ''' </summary>
    Private Sub FindItem()
        ' Counts occupied slots, not empty ones; it reaches 20 only when every slot has a name.
        Dim intEmpty As Integer
        Dim intRarity, intX, intOdds As Integer
        Dim intItemMagic, intItemChosen As Integer
        Dim intY, intModChosen, intBlank As Integer
        ' Holds the Yes or No answer of each "Keep?" dialog.
        Dim strDumbBuffer As System.Windows.Forms.DialogResult
        Dim intLoop As Integer

        intEmpty = 0
        ' A slot is occupied when its name is not empty; slot 0 is never read or written anywhere
        ' in this routine.
        For intX = 1 To 20
            If gstrInventory(intX) <> "" Then intEmpty = intEmpty + 1
        Next intX
        ' Stays 0 until one slot has been written or the find is to be dropped. Every slot loop
        ' below tests it, so once it is 1, no later loop pass or later branch places another item.
        intBlank = 0
        ' Only these six tile codes carry an item. On any other code the whole routine does
        ' nothing, including the tile update and the combo refresh at the end.
        If gintLevel(gintX, gintY) = 2 Or gintLevel(gintX, gintY) = 3 Or gintLevel(gintX, gintY) = 6 Or gintLevel(gintX, gintY) = 7 Or gintLevel(gintX, gintY) = 10 Or gintLevel(gintX, gintY) = 14 Then
            ' The warning does not end the routine. The rolls still run, every slot loop finds no
            ' empty name and writes nothing, and the tile is still lowered below, so the find is
            ' lost.
            If intEmpty = 20 Then MessageBox.Show("Your inventory is full. You cannot hold anymore items.", "Uh oh...", MessageBoxButtons.OK)
            
            '##### choose the item type #####
            intRarity = Int(Rnd() * 7)
            ' Int(Rnd() * 7) gives 0 to 6, and 5 and 6 are folded into 0. Category 0
            ' (potion/trade) therefore comes up 3 times in 7, and each of categories 1 to 4 comes
            ' up once in 7.
            If intRarity > 4 Then intRarity = 0

            '##### check for magic type #####
            intItemMagic = 0
            ' intX is reused, first as a 0 to 99 tier roll and then as the base item index. The
            ' tests run from widest to narrowest, so the rarest tier that fits wins. With
            ' gintMagicFind = 0, a roll of 0 gives tier 3, 1 to 2 give tier 2, 3 to 9 give tier 1,
            ' and 10 to 99 stay plain. With gintMagicFind = 5, "/" yields doubles, so tier 3 is
            ' intX < 2.25 (0 to 2), tier 2 is intX < 5.5 (3 to 5), and tier 1 is intX < 15 (6 to
            ' 14).
            intX = CInt(Int(Rnd() * 100))
            If intX < 10 + gintMagicFind Then intItemMagic = 1
            If intX < 3 + (gintMagicFind / 2) Then intItemMagic = 2
            If intX < 1 + (gintMagicFind / 4) Then intItemMagic = 3

            ' Tier 1 (magic) gets 1 or 2 mods and tier 2 (rare) gets 3, 4 or 5. Tiers 0 and 3
            ' leave intItemChosen at 0 here; a tier 3 roll gets 5 only if it later falls back to
            ' rare.
            If intItemMagic = 1 Then intItemChosen = CInt(Int(Rnd() * 2) + 1)
            If intItemMagic = 2 Then intItemChosen = CInt(Int(Rnd() * 3) + 3)

            
            '##### first, find item category/subcategory #####
            'potion/trade
            If intRarity = 0 Then
                ' Draws indices 1 to 18 until the row's required level is no higher than
                ' gintFloor, so lower-level rows are picked evenly among those allowed.
                Do
                    intX = CInt(Int(Rnd() * 18) + 1)
                Loop Until gintDataItemLevel(intX) <= gintFloor
                ' Indices 1 to 8 fall under the potion option and 9 to 18 under the trade option.
                ' Setting intBlank here blocks both the special and the plain placement below, so
                ' an ignored find is simply dropped.
                If intX < 9 And mnuIgnorePotions.Checked = True Then intBlank = 1
                If intX > 8 And mnuIgnoreTrade.Checked = True Then intBlank = 1
                ' This category knows only plain and special results. Tiers 1 and 2 still give a
                ' plain item, and an "Amulet" draw never becomes special, even at tier 3.
                If intItemMagic = 3 And gstrDataItemName(intX) <> "Amulet" Then
                    'find the appropriate Special name for this item
                    For intY = 1 To 25
                        ' Specials are matched by their type text equalling the base item name. If
                        ' several of the 25 rows share that type, only the first one is placed,
                        ' because intBlank is already 1 for the rest.
                        If gstrDataItemName(intX) = gstrDataSpecialType(intY) Then
                            'put new item into inventory
                            For intOdds = 1 To 20
                                ' Takes the lowest-numbered slot with an empty name. intBlank
                                ' makes sure only that one slot is written, even though the loop
                                ' runs through all 20.
                                If gstrInventory(intOdds) = "" And intBlank = 0 Then
                                    intBlank = 1
                                    gstrInventory(intOdds) = gstrDataSpecialName(intY)
                                    ' Category codes "0" to "4" follow the same numbering as
                                    ' intRarity.
                                    gintItemCategory(intOdds) = "0"
                                    gstrItemType(intOdds) = gstrDataSpecialType(intY)
                                    ' Tier 3 marks a special item. Its name comes from
                                    ' gstrDataSpecialName, while its type keeps the base item name
                                    ' it was matched on.
                                    gintItemMagic(intOdds) = 3
                                    ' A special always takes its five fixed mod types and values
                                    ' straight from the special tables, with no random roll.
                                    For intLoop = 1 To 5
                                        gstrItemModType(intOdds, intLoop) = gstrDataSpecialModT(intY, intLoop)
                                        gintItemMod(intOdds, intLoop) = gintDataSpecialMod(intY, intLoop)
                                    Next intLoop
                                    'pop up a message, saying that the player has found an item (boxed banner)
                                    strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Special Item!", MessageBoxButtons.YesNo)
                                    ' No blanks only the name. The other slot arrays keep their
                                    ' values, but the slot counts as free again because every
                                    ' check here reads the name. intBlank stays 1, so no plain
                                    ' item is offered in its place.
                                    If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                                End If
                            Next intOdds
                        End If
                    Next intY
                End If
                'if it gets here - add item to inventory
                'else - just discard the item
                If intBlank = 0 Then
                    ' Reached when no special was placed and the find was not ignored. This
                    ' includes tier 3 rolls with no matching special, and it is not affected by
                    ' mnuIgnorePlainItems.
                    For intOdds = 1 To 20
                        If gstrInventory(intOdds) = "" And intBlank = 0 Then
                            intBlank = 1
                            gstrInventory(intOdds) = gstrDataItemName(intX)
                            gintItemCategory(intOdds) = "0"
                            'making type equal to item name for potion/trade
                            'so I don't have to look up a value every time type is needed
                            gstrItemType(intOdds) = gstrDataItemName(intX)
                            ' Plain potion and trade items get tier 0 and five empty mods, so
                            ' values left in this slot by an earlier item do not carry over.
                            gintItemMagic(intOdds) = 0
                            For intLoop = 1 To 5
                                gstrItemModType(intOdds, intLoop) = ""
                                gintItemMod(intOdds, intLoop) = 0
                            Next intLoop
                            'pop up a message, saying that the player has found an item (boxed banner)
                            strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found an Item!", MessageBoxButtons.YesNo)
                            ' As with specials, declining frees the slot by name only and ends the
                            ' find.
                            If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                        End If
                    Next intOdds
                End If
            End If

            'weapon
            If intRarity = 1 Then
                ' Draws a weapon index 1 to 31 under the same floor rule as above.
                Do
                    intX = CInt(Int(Rnd() * 31) + 1)
                Loop Until gintDataWeaponLevel(intX) <= gintFloor
                ' Same special lookup as for potion/trade, keyed on the weapon name, with no
                ' ignore options and no excluded names.
                If intItemMagic = 3 Then
                    'find the appropriate Special name for this item
                    For intY = 1 To 25
                        If gstrDataWeaponName(intX) = gstrDataSpecialType(intY) Then
                            'put new item into inventory
                            For intOdds = 1 To 20
                                If gstrInventory(intOdds) = "" And intBlank = 0 Then
                                    intBlank = 1
                                    gstrInventory(intOdds) = gstrDataSpecialName(intY)
                                    ' Weapons are stored as category "1".
                                    gintItemCategory(intOdds) = "1"
                                    gstrItemType(intOdds) = gstrDataSpecialType(intY)
                                    gintItemMagic(intOdds) = 3
                                    For intLoop = 1 To 5
                                        gstrItemModType(intOdds, intLoop) = gstrDataSpecialModT(intY, intLoop)
                                        gintItemMod(intOdds, intLoop) = gintDataSpecialMod(intY, intLoop)
                                    Next intLoop
                                    'pop up a message, saying that the player has found an item (boxed banner)
                                    strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Special Weapon!", MessageBoxButtons.YesNo)
                                    ' Declining a special weapon leaves intBlank at 1, so neither
                                    ' the rare fallback nor a plain weapon follows.
                                    If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                                End If
                            Next intOdds
                        End If
                    Next intY
                End If
                'if it doesn't find a special item, change intItemMagic and intItemChosen (if it rolled 1-2, then these stay the same)
                If intItemMagic = 3 And intBlank = 0 Then
                    ' A tier 3 roll that placed no special, either because no special has this
                    ' type or because no slot was free, becomes rare with five mods instead of
                    ' being dropped. With no free slot, the rare loop below also places nothing.
                    intItemMagic = 2
                    intItemChosen = 5
                End If
                'if it gets here - add item to inventory
                'else - just discard the item
                If intItemMagic = 1 Or intItemMagic = 2 Then
                    ' Builds the magic or rare weapon in the first free slot. Tier 0 skips
                    ' straight to the plain fallback.
                    For intOdds = 1 To 20
                        If gstrInventory(intOdds) = "" And intBlank = 0 Then
                            intBlank = 1
                            'set all item mods to blank & 0
                            For intLoop = 1 To 5
                                ' All five mods are cleared first because the roll may fill only
                                ' one or two. The unused ones stay "" and 0 for later readers of
                                ' this slot.
                                gstrItemModType(intOdds, intLoop) = ""
                                gintItemMod(intOdds, intLoop) = 0
                            Next intLoop
                            ' Magic and rare weapons keep the base weapon name as both name and
                            ' type. Only gintItemMagic and the mods tell them apart from a plain
                            ' weapon of the same name.
                            gstrInventory(intOdds) = gstrDataWeaponName(intX)
                            gintItemCategory(intOdds) = "1"
                            gstrItemType(intOdds) = gstrDataWeaponName(intX)
                            ' Stores the tier actually given, so a tier 3 roll that fell back is
                            ' recorded as 2.
                            gintItemMagic(intOdds) = intItemMagic
                            ' Each pass rolls one mod. Passes after the first also reject any stat
                            ' whose first three letters match a mod already rolled in this pass.
                            ' Only slots filled in this pass are compared, never the cleared ""
                            ' ones, which are too short for Substring(0, 3). Each Do loop runs
                            ' until a row fits, so the magic table must offer at least
                            ' intItemChosen distinct three-letter prefixes usable on this floor
                            ' for this category. Every reachable stat name also needs three or
                            ' more characters.
                            For intLoop = 1 To intItemChosen
                                If intLoop = 1 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Rolls 1 to 63, then redirects 14 to 17 onto 10 to 13 and
                                        ' 52 to 54 onto 10 to 12. A weapon therefore never lands
                                        ' on 14 to 17 or 52 to 54; 10, 11 and 12 each get 3 of the
                                        ' 63 rolls, and 13 gets 2. The Loop Until then rejects
                                        ' rows above gintFloor and rows whose stat is "Def" or
                                        ' "Block".
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen > 13 And intModChosen < 18 Then intModChosen = intModChosen - 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 42
                                    Loop Until gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Def" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 2 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Same draw as the first mod, with the extra prefix check
                                        ' against mod 1.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen > 13 And intModChosen < 18 Then intModChosen = intModChosen - 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 42
                                    Loop Until gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Def" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 3 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Same draw, checked against the prefixes of mods 1 and 2.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen > 13 And intModChosen < 18 Then intModChosen = intModChosen - 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 42
                                    Loop Until gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Def" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 4 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Same draw, checked against the prefixes of mods 1 to 3.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen > 13 And intModChosen < 18 Then intModChosen = intModChosen - 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 42
                                    Loop Until gstrItemModType(intOdds, 3).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Def" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 5 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Same draw, checked against the prefixes of mods 1 to 4;
                                        ' this pass runs only for five-mod items.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen > 13 And intModChosen < 18 Then intModChosen = intModChosen - 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 42
                                    Loop Until gstrItemModType(intOdds, 4).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 3).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Def" And gstrDataMagicStat(intModChosen) <> "Block"
                                End If
                                ' The value is Int(Rnd() * (max - min)) + min + 1, which gives min
                                ' + 1 to max. For example, with min 2 and max 5, Int(Rnd() * 3) is
                                ' 0 to 2, so the value is 3 to 5. When max equals min, the value
                                ' is always min + 1.
                                gstrItemModType(intOdds, intLoop) = gstrDataMagicStat(intModChosen)
                                'set value for the blessed item
                                gintItemMod(intOdds, intLoop) = CInt(Int(Rnd() * (gintDataMagicMax(intModChosen) - gintDataMagicMin(intModChosen))) + (gintDataMagicMin(intModChosen) + 1))
                            Next intLoop
                            
                            ' The tier decides only the dialog caption, because the slot was
                            ' already written above. No blanks the name, and intBlank stays 1, so
                            ' no plain weapon follows.
                            If intItemMagic = 1 Then
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Magic Weapon!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                            If intItemMagic = 2 Then
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Rare Weapon!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                        End If
                    Next intOdds
                End If
                ' Reached for tier 0, and for higher tiers only when no free slot was found. In
                ' that second case this loop finds none either.
                If intBlank = 0 Then
                    ' mnuIgnorePlainItems drops only plain finds, never magic, rare or special
                    ' ones.
                    If mnuIgnorePlainItems.Checked = False Then
                        For intOdds = 1 To 20
                            If gstrInventory(intOdds) = "" And intBlank = 0 Then
                                intBlank = 1
                                ' A plain weapon uses the weapon name as both name and type, with
                                ' tier 0 and empty mods.
                                gstrInventory(intOdds) = gstrDataWeaponName(intX)
                                gintItemCategory(intOdds) = "1"
                                gstrItemType(intOdds) = gstrDataWeaponName(intX)
                                gintItemMagic(intOdds) = 0
                                For intLoop = 1 To 5
                                    gstrItemModType(intOdds, intLoop) = ""
                                    gintItemMod(intOdds, intLoop) = 0
                                Next intLoop
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Weapon!", MessageBoxButtons.YesNo)
                                ' Declining leaves the slot free by name, as in every other
                                ' branch.
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                        Next intOdds
                    End If
                End If
            End If

            'armor
            If intRarity = 2 Then
                Do
                    ' Draws an armor index 1 to 13 under the same floor rule.
                    intX = CInt(Int(Rnd() * 13) + 1)
                Loop Until gintDataArmorLevel(intX) <= gintFloor
                ' Same special lookup as for weapons, keyed on the armor name and stored as
                ' category "2".
                If intItemMagic = 3 Then
                    'find the appropriate Special name for this item
                    For intY = 1 To 25
                        If gstrDataArmorName(intX) = gstrDataSpecialType(intY) Then
                            'put new item into inventory
                            For intOdds = 1 To 20
                                If gstrInventory(intOdds) = "" And intBlank = 0 Then
                                    intBlank = 1
                                    gstrInventory(intOdds) = gstrDataSpecialName(intY)
                                    gintItemCategory(intOdds) = "2"
                                    gstrItemType(intOdds) = gstrDataSpecialType(intY)
                                    gintItemMagic(intOdds) = 3
                                    For intLoop = 1 To 5
                                        gstrItemModType(intOdds, intLoop) = gstrDataSpecialModT(intY, intLoop)
                                        gintItemMod(intOdds, intLoop) = gintDataSpecialMod(intY, intLoop)
                                    Next intLoop
                                    'pop up a message, saying that the player has found an item (boxed banner)
                                    strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found Special Armor!", MessageBoxButtons.YesNo)
                                    If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                                End If
                            Next intOdds
                        End If
                    Next intY
                End If
                'if it doesn't find a special item, change intItemMagic and intItemChosen (if it rolled 1-2, then these stay the same)
                If intItemMagic = 3 And intBlank = 0 Then
                    ' Same fallback as for weapons: a tier 3 roll with no special placed becomes
                    ' rare with five mods.
                    intItemMagic = 2
                    intItemChosen = 5
                End If
                'if it gets here - add item to inventory
                'else - just discard the item
                If intItemMagic = 1 Or intItemMagic = 2 Then
                    ' Same build as for weapons; only the mod pool and the captions differ.
                    For intOdds = 1 To 20
                        If gstrInventory(intOdds) = "" And intBlank = 0 Then
                            intBlank = 1
                            'set all item mods to blank & 0
                            For intLoop = 1 To 5
                                ' Clears all five mods, since fewer may be rolled.
                                gstrItemModType(intOdds, intLoop) = ""
                                gintItemMod(intOdds, intLoop) = 0
                            Next intLoop
                            gstrInventory(intOdds) = gstrDataArmorName(intX)
                            gintItemCategory(intOdds) = "2"
                            gstrItemType(intOdds) = gstrDataArmorName(intX)
                            gintItemMagic(intOdds) = intItemMagic
                            ' Same per-pass rules as weapon mods: a floor check, a distinct
                            ' three-letter prefix check against earlier passes, and a value from
                            ' min + 1 to max.
                            For intLoop = 1 To intItemChosen
                                If intLoop = 1 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Armor turns the weapon redirect around. 10 to 13 go to
                                        ' 14 to 17, and 52 to 54 go to 14 to 16, so 14, 15 and 16
                                        ' each get 3 of the 63 rolls and 17 gets 2. Rows with stat
                                        ' "Dmg" or "Block" are rejected instead of "Def".
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 2 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Second armor mod, with the prefix check against mod 1.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 3 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Third armor mod, checked against mods 1 and 2.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 4 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Fourth armor mod, checked against mods 1 to 3.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gstrItemModType(intOdds, 3).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 5 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Fifth armor mod, checked against mods 1 to 4.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gstrItemModType(intOdds, 4).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 3).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                End If
                                ' Same value formula as weapon mods: min + 1 to max.
                                gstrItemModType(intOdds, intLoop) = gstrDataMagicStat(intModChosen)
                                'set value for the blessed item
                                gintItemMod(intOdds, intLoop) = CInt(Int(Rnd() * (gintDataMagicMax(intModChosen) - gintDataMagicMin(intModChosen))) + (gintDataMagicMin(intModChosen) + 1))
                            Next intLoop
                            
                            ' Captions differ by tier only; either answer ends the find.
                            If intItemMagic = 1 Then
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found Magic Armor!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                            If intItemMagic = 2 Then
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found Rare Armor!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                        End If
                    Next intOdds
                End If
                ' Plain armor fallback, under the same rules and menu option as plain weapons.
                If intBlank = 0 Then
                    If mnuIgnorePlainItems.Checked = False Then
                        For intOdds = 1 To 20
                            If gstrInventory(intOdds) = "" And intBlank = 0 Then
                                intBlank = 1
                                ' Plain armor uses its name as both name and type, with tier 0 and
                                ' empty mods.
                                gstrInventory(intOdds) = gstrDataArmorName(intX)
                                gintItemCategory(intOdds) = "2"
                                gstrItemType(intOdds) = gstrDataArmorName(intX)
                                gintItemMagic(intOdds) = 0
                                For intLoop = 1 To 5
                                    gstrItemModType(intOdds, intLoop) = ""
                                    gintItemMod(intOdds, intLoop) = 0
                                Next intLoop
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found Armor!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                        Next intOdds
                    End If
                End If
            End If

            'helmet
            If intRarity = 3 Then
                Do
                    ' Draws a helmet index 1 to 7 under the same floor rule. The rest of this
                    ' branch repeats the armor logic with category "3".
                    intX = CInt(Int(Rnd() * 7) + 1)
                Loop Until gintDataHelmetLevel(intX) <= gintFloor
                If intItemMagic = 3 Then
                    'find the appropriate Special name for this item
                    For intY = 1 To 25
                        ' Specials for helmets match on the helmet name.
                        If gstrDataHelmetName(intX) = gstrDataSpecialType(intY) Then
                            'put new item into inventory
                            For intOdds = 1 To 20
                                If gstrInventory(intOdds) = "" And intBlank = 0 Then
                                    intBlank = 1
                                    gstrInventory(intOdds) = gstrDataSpecialName(intY)
                                    gintItemCategory(intOdds) = "3"
                                    gstrItemType(intOdds) = gstrDataSpecialType(intY)
                                    gintItemMagic(intOdds) = 3
                                    For intLoop = 1 To 5
                                        gstrItemModType(intOdds, intLoop) = gstrDataSpecialModT(intY, intLoop)
                                        gintItemMod(intOdds, intLoop) = gintDataSpecialMod(intY, intLoop)
                                    Next intLoop
                                    'pop up a message, saying that the player has found an item (boxed banner)
                                    strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Special Helmet!", MessageBoxButtons.YesNo)
                                    If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                                End If
                            Next intOdds
                        End If
                    Next intY
                End If
                'if it doesn't find a special item, change intItemMagic and intItemChosen (if it rolled 1-2, then these stay the same)
                If intItemMagic = 3 And intBlank = 0 Then
                    ' Tier 3 with no special placed becomes rare with five mods.
                    intItemMagic = 2
                    intItemChosen = 5
                End If
                'if it gets here - add item to inventory
                'else - just discard the item
                If intItemMagic = 1 Or intItemMagic = 2 Then
                    ' Builds the magic or rare helmet in the first free slot.
                    For intOdds = 1 To 20
                        If gstrInventory(intOdds) = "" And intBlank = 0 Then
                            intBlank = 1
                            'set all item mods to blank & 0
                            For intLoop = 1 To 5
                                gstrItemModType(intOdds, intLoop) = ""
                                gintItemMod(intOdds, intLoop) = 0
                            Next intLoop
                            gstrInventory(intOdds) = gstrDataHelmetName(intX)
                            gintItemCategory(intOdds) = "3"
                            gstrItemType(intOdds) = gstrDataHelmetName(intX)
                            ' Records the tier actually given, 1 or 2.
                            gintItemMagic(intOdds) = intItemMagic
                            For intLoop = 1 To intItemChosen
                                If intLoop = 1 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Helmets use the armor redirect: 10 to 13 go to 14 to 17,
                                        ' and 52 to 54 go to 14 to 16. Rows with stat "Dmg" or
                                        ' "Block" are rejected.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 2 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Later helmet passes add the same three-letter prefix
                                        ' check against every earlier mod of this item.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 3 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 4 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gstrItemModType(intOdds, 3).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                ElseIf intLoop = 5 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap defensive/offensive mods
                                        If intModChosen > 9 And intModChosen < 14 Then intModChosen = intModChosen + 4
                                        If intModChosen > 51 And intModChosen < 55 Then intModChosen = intModChosen - 38
                                    Loop Until gstrItemModType(intOdds, 4).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 3).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg" And gstrDataMagicStat(intModChosen) <> "Block"
                                End If
                                ' Same value formula as the other categories.
                                gstrItemModType(intOdds, intLoop) = gstrDataMagicStat(intModChosen)
                                'set value for the blessed item
                                gintItemMod(intOdds, intLoop) = CInt(Int(Rnd() * (gintDataMagicMax(intModChosen) - gintDataMagicMin(intModChosen))) + (gintDataMagicMin(intModChosen) + 1))
                            Next intLoop
                            
                            ' Captions differ by tier only; declining blanks the name.
                            If intItemMagic = 1 Then
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Magic Helmet!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                            If intItemMagic = 2 Then
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Rare Helmet!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                        End If
                    Next intOdds
                End If
                ' Plain helmet fallback, skipped when mnuIgnorePlainItems is checked.
                If intBlank = 0 Then
                    If mnuIgnorePlainItems.Checked = False Then
                        For intOdds = 1 To 20
                            If gstrInventory(intOdds) = "" And intBlank = 0 Then
                                intBlank = 1
                                ' Plain helmet: name and type are both the helmet name, with tier
                                ' 0 and no mods.
                                gstrInventory(intOdds) = gstrDataHelmetName(intX)
                                gintItemCategory(intOdds) = "3"
                                gstrItemType(intOdds) = gstrDataHelmetName(intX)
                                gintItemMagic(intOdds) = 0
                                For intLoop = 1 To 5
                                    gstrItemModType(intOdds, intLoop) = ""
                                    gintItemMod(intOdds, intLoop) = 0
                                Next intLoop
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Helmet!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                        Next intOdds
                    End If
                End If
            End If

            'shield
            If intRarity = 4 Then
                Do
                    ' Draws a shield index 1 to 5 under the same floor rule. Shields are stored as
                    ' category "4".
                    intX = CInt(Int(Rnd() * 5) + 1)
                Loop Until gintDataShieldLevel(intX) <= gintFloor
                If intItemMagic = 3 Then
                    'find the appropriate Special name for this item
                    For intY = 1 To 25
                        ' Specials for shields match on the shield name.
                        If gstrDataShieldName(intX) = gstrDataSpecialType(intY) Then
                            'put new item into inventory
                            For intOdds = 1 To 20
                                If gstrInventory(intOdds) = "" And intBlank = 0 Then
                                    intBlank = 1
                                    gstrInventory(intOdds) = gstrDataSpecialName(intY)
                                    gintItemCategory(intOdds) = "4"
                                    gstrItemType(intOdds) = gstrDataSpecialType(intY)
                                    gintItemMagic(intOdds) = 3
                                    For intLoop = 1 To 5
                                        gstrItemModType(intOdds, intLoop) = gstrDataSpecialModT(intY, intLoop)
                                        gintItemMod(intOdds, intLoop) = gintDataSpecialMod(intY, intLoop)
                                    Next intLoop
                                    'pop up a message, saying that the player has found an item (boxed banner)
                                    strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Special Shield!", MessageBoxButtons.YesNo)
                                    If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                                End If
                            Next intOdds
                        End If
                    Next intY
                End If
                'if it doesn't find a special item, change intItemMagic and intItemChosen (if it rolled 1-2, then these stay the same)
                If intItemMagic = 3 And intBlank = 0 Then
                    ' Tier 3 with no special placed becomes rare with five mods.
                    intItemMagic = 2
                    intItemChosen = 5
                End If
                'if it gets here - add item to inventory
                'else - just discard the item
                If intItemMagic = 1 Or intItemMagic = 2 Then
                    ' Builds the magic or rare shield in the first free slot.
                    For intOdds = 1 To 20
                        If gstrInventory(intOdds) = "" And intBlank = 0 Then
                            intBlank = 1
                            'set all item mods to blank & 0
                            For intLoop = 1 To 5
                                gstrItemModType(intOdds, intLoop) = ""
                                gintItemMod(intOdds, intLoop) = 0
                            Next intLoop
                            gstrInventory(intOdds) = gstrDataShieldName(intX)
                            gintItemCategory(intOdds) = "4"
                            gstrItemType(intOdds) = gstrDataShieldName(intX)
                            gintItemMagic(intOdds) = intItemMagic
                            ' Same per-pass rules as the other categories; only the redirect and
                            ' the rejected stat differ.
                            For intLoop = 1 To intItemChosen
                                If intLoop = 1 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Shields use their own redirect. 10, 11 and 12 become 52,
                                        ' 53 and 54, and 13 becomes 17, so 52 to 54 and 17 each
                                        ' get 2 of the 63 rolls and 10 to 13 are never used. Only
                                        ' "Dmg" rows are rejected, so "Def" and "Block" rows stay
                                        ' eligible, unlike for weapons and armor.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen = 10 Then intModChosen = 52
                                        If intModChosen = 11 Then intModChosen = 53
                                        If intModChosen = 12 Then intModChosen = 54
                                        If intModChosen = 13 Then intModChosen = 17
                                    Loop Until gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg"
                                ElseIf intLoop = 2 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Second shield mod, with the prefix check against mod 1.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen = 10 Then intModChosen = 52
                                        If intModChosen = 11 Then intModChosen = 53
                                        If intModChosen = 12 Then intModChosen = 54
                                        If intModChosen = 13 Then intModChosen = 17
                                    Loop Until gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg"
                                ElseIf intLoop = 3 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Third shield mod, checked against mods 1 and 2.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen = 10 Then intModChosen = 52
                                        If intModChosen = 11 Then intModChosen = 53
                                        If intModChosen = 12 Then intModChosen = 54
                                        If intModChosen = 13 Then intModChosen = 17
                                    Loop Until gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg"
                                ElseIf intLoop = 4 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Fourth shield mod, checked against mods 1 to 3.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen = 10 Then intModChosen = 52
                                        If intModChosen = 11 Then intModChosen = 53
                                        If intModChosen = 12 Then intModChosen = 54
                                        If intModChosen = 13 Then intModChosen = 17
                                    Loop Until gstrItemModType(intOdds, 3).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg"
                                ElseIf intLoop = 5 Then
                                    'find a magic mod from the list that fits the level required
                                    Do
                                        ' Fifth shield mod, checked against mods 1 to 4.
                                        intModChosen = CInt(Int(Rnd() * 63) + 1)
                                        'swap damage/to block mods
                                        If intModChosen = 10 Then intModChosen = 52
                                        If intModChosen = 11 Then intModChosen = 53
                                        If intModChosen = 12 Then intModChosen = 54
                                        If intModChosen = 13 Then intModChosen = 17
                                    Loop Until gstrItemModType(intOdds, 4).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 3).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 2).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gstrItemModType(intOdds, 1).Substring(0, 3) <> gstrDataMagicStat(intModChosen).Substring(0, 3) And gintDataMagicLevel(intModChosen) <= gintFloor And gstrDataMagicStat(intModChosen) <> "Dmg"
                                End If
                                ' Same value formula as the other categories.
                                gstrItemModType(intOdds, intLoop) = gstrDataMagicStat(intModChosen)
                                'set value for the blessed item
                                gintItemMod(intOdds, intLoop) = CInt(Int(Rnd() * (gintDataMagicMax(intModChosen) - gintDataMagicMin(intModChosen))) + (gintDataMagicMin(intModChosen) + 1))
                            Next intLoop

                            ' Captions differ by tier only; either answer ends the find.
                            If intItemMagic = 1 Then
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Magic Shield!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                            If intItemMagic = 2 Then
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Rare Shield!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                        End If
                    Next intOdds
                End If
                ' Plain shield fallback, skipped when mnuIgnorePlainItems is checked.
                If intBlank = 0 Then
                    If mnuIgnorePlainItems.Checked = False Then
                        For intOdds = 1 To 20
                            If gstrInventory(intOdds) = "" And intBlank = 0 Then
                                intBlank = 1
                                ' Plain shield: name and type are both the shield name, with tier
                                ' 0 and no mods.
                                gstrInventory(intOdds) = gstrDataShieldName(intX)
                                gintItemCategory(intOdds) = "4"
                                gstrItemType(intOdds) = gstrDataShieldName(intX)
                                gintItemMagic(intOdds) = 0
                                For intLoop = 1 To 5
                                    gstrItemModType(intOdds, intLoop) = ""
                                    gintItemMod(intOdds, intLoop) = 0
                                Next intLoop
                                'pop up a message, saying that the player has found an item (boxed banner)
                                strDumbBuffer = MessageBox.Show("You found: " & gstrInventory(intOdds) & ". Keep?", "You found a Shield!", MessageBoxButtons.YesNo)
                                If strDumbBuffer = System.Windows.Forms.DialogResult.No Then gstrInventory(intOdds) = ""
                            End If
                        Next intOdds
                    End If
                End If
            End If

            'fix the floor to know that an item was taken from this spot
            If gintLevel(gintX, gintY) = 2 Then gintLevel(gintX, gintY) = 1
            ' Each item code is lowered to its matching empty code: 2 and 3 to 1, 6 and 7 to 5, 10
            ' to 9, and 14 to 13. None of the new codes passes the check at the top, so the same
            ' tile yields nothing on a later call. This runs whether the item was kept, declined,
            ' ignored or lost to a full inventory.
            If gintLevel(gintX, gintY) = 3 Then gintLevel(gintX, gintY) = 1
            If gintLevel(gintX, gintY) = 6 Then gintLevel(gintX, gintY) = 5
            If gintLevel(gintX, gintY) = 7 Then gintLevel(gintX, gintY) = 5
            If gintLevel(gintX, gintY) = 10 Then gintLevel(gintX, gintY) = 9
            If gintLevel(gintX, gintY) = 14 Then gintLevel(gintX, gintY) = 13

            'change the item list in the character's inventory menu
            cboItem.Items.Clear()
            ' Rebuilds the combo from names alone and skips empty slots. A combo index therefore
            ' matches its slot number only while no earlier slot is empty.
            For intLoop = 1 To 20
                If gstrInventory(intLoop) <> "" Then
                    cboItem.Items.Add(gstrInventory(intLoop))
                End If
            Next intLoop

        End If
    End Sub

End Class
