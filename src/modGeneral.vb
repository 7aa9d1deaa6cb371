''' <summary>
''' The game's data tables, read by frmMain and frmInfopedia alike. ImportData fills them once at
''' start from one data file a table in the current directory, written with Write.
''' </summary>
Module modGeneral

    ''' <summary>
    ''' Weapon data arrays share bound 31, and each index describes one weapon across all of them.
    ''' </summary>
    Public gstrDataWeaponName(31) As String
    ''' <summary>
    ''' Entry 0 of every table here is never filled, because each ImportData loop starts at 1. Index
    ''' 0 keeps its default value: Nothing for strings and 0 for numbers.
    ''' </summary>
    Public gintDataWeaponMinDmg(31) As Integer
    Public gintDataWeaponMaxDmg(31) As Integer
    Public gintDataWeaponStr(31) As Integer
    Public gintDataWeaponDex(31) As Integer
    Public gintDataWeaponHands(31) As Integer
    Public gintDataWeaponRange(31) As Integer
    Public gintDataWeaponLevel(31) As Integer
    ''' <summary>
    ''' The armor, helmet and shield tables are all declared with bound 13, but ImportData fills
    ''' different counts for each: 13 armors, 7 helmets and 5 shields.
    ''' </summary>
    Public gstrDataArmorName(13) As String
    Public gintDataArmorDef(13) As Integer
    Public gintDataArmorStr(13) As Integer
    Public gintDataArmorLevel(13) As Integer
    Public gstrDataHelmetName(13) As String
    Public gintDataHelmetDef(13) As Integer
    Public gintDataHelmetStr(13) As Integer
    Public gintDataHelmetLevel(13) As Integer
    Public gstrDataShieldName(13) As String
    Public gintDataShieldDef(13) As Integer
    Public gintDataShieldStr(13) As Integer
    Public gintDataShieldBlock(13) As Integer
    Public gintDataShieldLevel(13) As Integer
    Public gstrDataItemName(18) As String
    Public gintDataItemHeal(18) As Integer
    Public gintDataItemMana(18) As Integer
    Public gintDataItemCure(18) As Integer
    Public gintDataItemLevel(18) As Integer
    Public gstrDataMagicName(63) As String
    Public gstrDataMagicStat(63) As String
    Public gintDataMagicMin(63) As Integer
    Public gintDataMagicMax(63) As Integer
    Public gintDataMagicLevel(63) As Integer
    Public gstrDataSpecialName(25) As String
    Public gintDataSpecialCat(25) As Integer
    Public gstrDataSpecialType(25) As String
    Public gintDataSpecialMagic(25) As Integer
    ''' <summary>
    ''' The second index, 1 to 5, picks a modifier slot. gstrDataSpecialModT(x, y) and
    ''' gintDataSpecialMod(x, y) with the same y belong together, even though the file stores all
    ''' five strings before all five numbers.
    ''' </summary>
    Public gstrDataSpecialModT(25, 5) As String
    Public gintDataSpecialMod(25, 5) As Integer
    ''' <summary>
    ''' Each skill record is read as 14 values, in the same order as these declarations, including
    ''' the Single field below.
    ''' </summary>
    Public gstrDataSkillName(32) As String
    Public gstrDataSkillDmgType(32) As String
    Public gintDataSkillDmg(32) As Integer
    Public gintDataSkillDmgLvl(32) As Integer
    Public gintDataSkillMana(32) As Integer
    Public gintDataSkillManaLvl(32) As Integer
    Public gstrDataSkillMagic(32) As String
    Public gintDataSkillMagicNum(32) As Integer
    ''' <summary>
    ''' Declared As Single, so this per-level value can be fractional, unlike its Integer
    ''' neighbours.
    ''' </summary>
    Public gintDataSkillMagicNumLvl(32) As Single
    Public gstrDataSkillReqSkill(32) As String
    Public gintDataSkillReqWis(32) As Integer
    Public gintDataSkillRange(32) As Integer
    Public gintDataSkillRadius(32) As Integer
    Public gstrDataSkillRace(32) As String
    ''' <summary>
    ''' Static monster templates share bound 69, while the live monsters in frmMain share bound
    ''' 50; the two sets have matching fields but separate indices.
    ''' </summary>
    Public gstrDataMonsterName(69) As String
    ''' <summary>
    ''' Each record in Monsters.dat carries these 23 fields in this order.
    ''' </summary>
    Public gstrDataMonsterRace(69) As String
    Public gintDataMonsterLife(69) As Integer
    Public gintDataMonsterMana(69) As Integer
    Public gintDataMonsterExp(69) As Integer
    Public gintDataMonsterDex(69) As Integer
    Public gintDataMonsterMinDmg(69) As Integer
    Public gintDataMonsterMaxDmg(69) As Integer
    Public gintDataMonsterDef(69) As Integer
    Public gintDataMonsterBlock(69) As Integer
    Public gintDataMonsterRange(69) As Integer
    Public gintDataMonsterAbs(69) As Integer
    Public gintDataMonsterFire(69) As Integer
    Public gintDataMonsterIce(69) As Integer
    Public gintDataMonsterLit(69) As Integer
    Public gintDataMonsterPois(69) As Integer
    Public gintDataMonsterMoves(69) As Integer
    Public gstrDataMonsterSkill(69) As String
    Public gintDataMonsterSkillLvl(69) As Integer
    Public gintDataMonsterDropPercent(69) As Integer
    Public gstrDataMonsterDrop(69) As String
    Public gintDataMonsterHostile(69) As Integer
    Public gintDataMonsterLevel(69) As Integer

    ''' <summary>
    ''' Reads every table from its file, records from index 1, fields in the order the arrays are
    ''' declared above (Skills.dat is the same file frmLevelUp reads).
    ''' </summary>
    Public Sub ImportData()
        ' x selects the record. y selects the modifier slot, and is used only for Special.dat.
        Dim x As Integer
        Dim y As Integer

        ' Every table uses file number 1, so each FileClose must run before the next FileOpen,
        ' because opening number 1 while it is still open raises an error. If any Input fails, the
        ' exception leaves ImportData with file 1 still open.
        FileOpen(1, "Weapons.dat", OpenMode.Input)
        For x = 1 To 31
            ' Input reads the next comma-separated field and converts it to the target's type. A
            ' weapon record is therefore 8 fields, and the loop consumes 248 fields in all. One
            ' missing or extra field shifts every later value into the wrong array. Text that is
            ' not a number in an Integer field raises an error, and so does a file that ends
            ' before the 31st record.
            Input(1, gstrDataWeaponName(x)) : Input(1, gintDataWeaponMinDmg(x)) : Input(1, gintDataWeaponMaxDmg(x)) : Input(1, gintDataWeaponStr(x))
            Input(1, gintDataWeaponDex(x)) : Input(1, gintDataWeaponHands(x)) : Input(1, gintDataWeaponRange(x)) : Input(1, gintDataWeaponLevel(x))
        Next x
        FileClose(1)

        FileOpen(1, "Armor.dat", OpenMode.Input)
        For x = 1 To 13
            Input(1, gstrDataArmorName(x)) : Input(1, gintDataArmorDef(x)) : Input(1, gintDataArmorStr(x)) : Input(1, gintDataArmorLevel(x))
        Next x
        FileClose(1)

        FileOpen(1, "Helmets.dat", OpenMode.Input)
        ' Only helmets 1 to 7 are read, so entries 8 to 13 keep their defaults.
        For x = 1 To 7
            Input(1, gstrDataHelmetName(x)) : Input(1, gintDataHelmetDef(x)) : Input(1, gintDataHelmetStr(x)) : Input(1, gintDataHelmetLevel(x))
        Next x
        FileClose(1)

        FileOpen(1, "Shields.dat", OpenMode.Input)
        ' Only shields 1 to 5 are read. Each has five fields, with Block between Str and Level.
        For x = 1 To 5
            Input(1, gstrDataShieldName(x)) : Input(1, gintDataShieldDef(x)) : Input(1, gintDataShieldStr(x)) : Input(1, gintDataShieldBlock(x)) : Input(1, gintDataShieldLevel(x))
        Next x
        FileClose(1)

        FileOpen(1, "Items.dat", OpenMode.Input)
        For x = 1 To 18
            Input(1, gstrDataItemName(x)) : Input(1, gintDataItemHeal(x)) : Input(1, gintDataItemMana(x)) : Input(1, gintDataItemCure(x)) : Input(1, gintDataItemLevel(x))
        Next x
        FileClose(1)

        FileOpen(1, "Magic.dat", OpenMode.Input)
        ' The stat is read into a String array, so field 2 of each magic record may hold text
        ' rather than a number.
        For x = 1 To 63
            Input(1, gstrDataMagicName(x)) : Input(1, gstrDataMagicStat(x)) : Input(1, gintDataMagicMin(x)) : Input(1, gintDataMagicMax(x)) : Input(1, gintDataMagicLevel(x))
        Next x
        FileClose(1)

        FileOpen(1, "Special.dat", OpenMode.Input)
        ' A Special record is 14 fields: four single values, then five modifier type strings, then
        ' five modifier values. For example, record 1 spans fields 1 to 14 and record 2 starts at
        ' field 15.
        For x = 1 To 25
            Input(1, gstrDataSpecialName(x)) : Input(1, gintDataSpecialCat(x)) : Input(1, gstrDataSpecialType(x)) : Input(1, gintDataSpecialMagic(x))
            For y = 1 To 5
                Input(1, gstrDataSpecialModT(x, y))
            Next y
            ' This second pass pairs value y with the type read for the same y in the loop above.
            For y = 1 To 5
                Input(1, gintDataSpecialMod(x, y))
            Next y
        Next x
        FileClose(1)

        FileOpen(1, "Skills.dat", OpenMode.Input)
        For x = 1 To 32
            Input(1, gstrDataSkillName(x)) : Input(1, gstrDataSkillDmgType(x)) : Input(1, gintDataSkillDmg(x)) : Input(1, gintDataSkillDmgLvl(x))
            Input(1, gintDataSkillMana(x)) : Input(1, gintDataSkillManaLvl(x)) : Input(1, gstrDataSkillMagic(x)) : Input(1, gintDataSkillMagicNum(x))
            ' gintDataSkillMagicNumLvl is a Single, so this field can hold a fractional value such
            ' as 0.5.
            Input(1, gintDataSkillMagicNumLvl(x)) : Input(1, gstrDataSkillReqSkill(x)) : Input(1, gintDataSkillReqWis(x)) : Input(1, gintDataSkillRange(x))
            Input(1, gintDataSkillRadius(x)) : Input(1, gstrDataSkillRace(x))
        Next x
        FileClose(1)

        FileOpen(1, "Monsters.dat", OpenMode.Input)
        ' 69 records of 23 fields each, 1587 values in all, fill the template arrays. A short or
        ' misaligned Monsters.dat leaves every later template wrong or raises an error at end of
        ' file.
        For x = 1 To 69
            Input(1, gstrDataMonsterName(x)) : Input(1, gstrDataMonsterRace(x)) : Input(1, gintDataMonsterLife(x)) : Input(1, gintDataMonsterMana(x))
            Input(1, gintDataMonsterExp(x)) : Input(1, gintDataMonsterDex(x)) : Input(1, gintDataMonsterMinDmg(x)) : Input(1, gintDataMonsterMaxDmg(x))
            Input(1, gintDataMonsterDef(x)) : Input(1, gintDataMonsterBlock(x)) : Input(1, gintDataMonsterRange(x)) : Input(1, gintDataMonsterAbs(x))
            Input(1, gintDataMonsterFire(x)) : Input(1, gintDataMonsterIce(x)) : Input(1, gintDataMonsterLit(x)) : Input(1, gintDataMonsterPois(x))
            Input(1, gintDataMonsterMoves(x)) : Input(1, gstrDataMonsterSkill(x)) : Input(1, gintDataMonsterSkillLvl(x)) : Input(1, gintDataMonsterDropPercent(x))
            Input(1, gstrDataMonsterDrop(x)) : Input(1, gintDataMonsterHostile(x)) : Input(1, gintDataMonsterLevel(x))
        Next x
        FileClose(1)
    End Sub

End Module
