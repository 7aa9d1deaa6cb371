' Starts a new game and fills the monster table for the current floor, all through shared global
' variables. StartGame shows the new-game dialog and reads the name, sex and difficulty back from
' Game.dat. It then resets the player's stats, equipment, inventory, skills and statuses, and
' builds the map before calling CreateMonsters, whose placement reads gintLevel. CreateMonsters
' refills slots 1 to 10 with random monsters that suit gintFloor, scaled by difficulty and with
' hostility adjusted by race. It empties slots 11 to 50, except that a hostile monster near
' gintTX/gintTY keeps its data and is moved to gintX/gintY.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Start Game "

    ''' <summary>
    ''' Sets gintFloor to 1 before anything else, because CreateMonsters picks monsters by their
    ''' level relative to gintFloor.
    ''' </summary>
    Private Sub StartGame()
        Dim intX As Integer
        Dim intY As Integer

        Dim frmNewGame As New frmNewGame

        'User Settings
        gintFloor = 1

        '*** Show New Game Form, get name, sex, difficulty level ***
        frmNewGame.ShowDialog()
        ' ShowDialog blocks until the form closes, so disposing here is safe; the chosen values
        ' are read back from Game.dat, not from the form.
        frmNewGame.Dispose()

        Dim strFile As String

        strFile = "Game.dat"
        ' The three Input calls read fields in file order (name, sex, difficulty), so that order
        ' must match the order in which Game.dat was written.
        FileOpen(1, strFile, OpenMode.Input, OpenAccess.Read, OpenShare.Default, -1)
        Input(1, gstrName)
        Input(1, gstrSex)
        Input(1, gintDifficulty)
        ' Closing releases file number 1 so that later file code can use it again.
        FileClose(1)

        'setting up menu
        If mnuTransform.Visible = False Then mnuGameFloor.Enabled = False

        'User Data
        gintTurns = 0
        gstrRace = "Human"
        gintCLevel = 1
        gintExp = 0
        gintNextLevel = 100

        gintMoves = 4
        gintRange = 1

        ' Only an exact "M" takes the first branch; every other value gets the second stat set.
        If gstrSex = "M" Then
            gintLife = 50
            gintMaxLife = 50
            gintMana = 20
            gintMaxMana = 20
            gintStr = 12
            gintDex = 10
            gintVit = 25
            gintWis = 10
            gintCha = 10
        Else
            gintLife = 40
            gintMaxLife = 40
            gintMana = 30
            gintMaxMana = 30
            gintStr = 10
            gintDex = 12
            gintVit = 20
            gintWis = 15
            gintCha = 12
        End If
        ' Zeroes the magic bonus for each stat, so the starting totals are just the base values
        ' above.
        gintMaxLifeMagic = 0
        gintMaxManaMagic = 0
        gintStrMagic = 0
        gintDexMagic = 0
        gintVitMagic = 0
        gintWisMagic = 0
        gintChaMagic = 0

        'Starting Resistance (Nothing)
        gintFireRes = 0
        gintIceRes = 0
        gintLitRes = 0
        gintPoisRes = 0
        gintDmgRes = 0

        gstrWeapon = "Short Sword"
        gstrWType = "Short Sword"
        gintWMinDmg = 2
        gintWMaxDmg = 7
        gintWMagic = 0
        ' The mod arrays are used from index 1 to 5; this loop and the ones for armor, helmet and
        ' shield never touch index 0.
        For intX = 1 To 5
            gstrWModType(intX) = ""
            gintWMod(intX) = 0
        Next intX

        gstrArmor = "Cloth"
        gstrAType = "Cloth"
        gintADef = 1
        gintAMagic = 0
        For intX = 1 To 5
            gstrAModType(intX) = ""
            gintAMod(intX) = 0
        Next intX

        gstrHelmet = "Cap"
        gstrHType = "Cap"
        gintHDef = 1
        gintHMagic = 0
        For intX = 1 To 5
            gstrHModType(intX) = ""
            gintHMod(intX) = 0
        Next intX

        gstrShield = "Buckler"
        gstrSType = "Buckler"
        gintSDef = 1
        gintSBlock = 10
        gintSMagic = 0
        For intX = 1 To 5
            gstrSModType(intX) = ""
            gintSMod(intX) = 0
        Next intX

        ' Clears 20 inventory slots, each with five mod entries.
        For intX = 1 To 20
            gstrInventory(intX) = ""
            gintItemCategory(intX) = 0
            gstrItemType(intX) = ""
            gintItemMagic(intX) = 0
            For intY = 1 To 5
                gstrItemModType(intX, intY) = ""
                gintItemMod(intX, intY) = 0
            Next intY
        Next intX

        ' Resets skills 1 to 32.
        For intX = 1 To 32
            gintSkill(intX) = 0
        Next intX
        gintPlusSkills = 0

        ' Resets statuses 1 to 10 together with their matching counters.
        For intX = 1 To 10
            gintStatus(intX) = 0
            gintStatusNum(intX) = 0
        Next intX

        'Map
        BuildMap()
        ' The map must be built before CreateMonsters, because monster placement only accepts
        ' certain gintLevel tile values.
        LoadMap()

        'Monsters
        CreateMonsters()
        UpdateStats()

        'Show Units on Map
        UpdateUnitsMap()
        LoadUnitsOnMap()

        ' Blanks the eight lblM labels and sets each back to a silver background.
        lblM8.Text = ""
        lblM7.Text = ""
        lblM6.Text = ""
        lblM5.Text = ""
        lblM4.Text = ""
        lblM3.Text = ""
        lblM2.Text = ""
        lblM1.Text = ""

        lblM8.BackColor = Color.Silver
        lblM7.BackColor = Color.Silver
        lblM6.BackColor = Color.Silver
        lblM5.BackColor = Color.Silver
        lblM4.BackColor = Color.Silver
        lblM3.BackColor = Color.Silver
        lblM2.BackColor = Color.Silver
        lblM1.BackColor = Color.Silver

        ' Sets every cell of the 100 by 100 gintMapSeen grid, indices 1 to 100, to -1.
        For intY = 1 To 100
            For intX = 1 To 100
                gintMapSeen(intX, intY) = -1
            Next intX
        Next intY

    End Sub

#End Region

#Region " Create Monsters "

    ''' <summary>
    ''' Refills the monster slots for the current floor. Slots 1 to 10 always end up with a monster,
    ''' and slots 11 to 50 end up empty unless the nearby-hostile rule keeps them.
    ''' </summary>
    Private Sub CreateMonsters()
        Dim intY As Integer
        Dim intX As Integer
        Dim intRandom As Integer
        Dim intWant As Integer

        For intY = 1 To 10
            'Dont overwrite old 10
            If gstrMonsterName(intY) <> "" And gintMonsterHostile(intY) = 1 And gintMonsterX(intY) > gintTX - 6 And gintMonsterX(intY) < gintTX + 6 And gintMonsterY(intY) > gintTY - 6 And gintMonsterY(intY) < gintTY + 6 Then
                ' A monster in this slot is kept if it is named, hostile (1) and within 5 tiles of
                ' gintTX/gintTY on both axes; only its position changes, to gintX/gintY. For
                ' example, with gintTX = 50, X values 45 to 55 pass, while 44 and 56 fail.
                gintMonsterX(intY) = gintX
                gintMonsterY(intY) = gintY
                GoTo skipmon1
            End If

            ' Draws table indices 1 to 69 until an entry's level lies between gintFloor - 4 and
            ' gintFloor. On floor 3, for instance, entries of levels 3, 2 and 1 are accepted. The
            ' loop only ends on a match, so every floor reached needs at least one such entry.
            Do
                'pick random monster
                intRandom = Int(Rnd() * 69) + 1
            Loop Until gintDataMonsterLevel(intRandom) = gintFloor Or gintDataMonsterLevel(intRandom) + 1 = gintFloor Or gintDataMonsterLevel(intRandom) + 2 = gintFloor Or gintDataMonsterLevel(intRandom) + 3 = gintFloor Or gintDataMonsterLevel(intRandom) + 4 = gintFloor

            ' Accepted indices 64, 63 and 62 are swapped for 50, 44 and 53, so those three entries
            ' are never copied, and the replacement's level is not checked again.
            If intRandom = 64 Then intRandom = 50 'rat king
            If intRandom = 63 Then intRandom = 44 'GodsMesenger
            If intRandom = 62 Then intRandom = 53 'ChaosPriest

            'fill out monster
            gstrMonsterName(intY) = gstrDataMonsterName(intRandom)
            gintMonsterLife(intY) = gintDataMonsterLife(intRandom)
            gintMonsterMana(intY) = gintDataMonsterMana(intRandom)
            gintMonsterExp(intY) = gintDataMonsterExp(intRandom)
            gintMonsterDex(intY) = gintDataMonsterDex(intRandom)
            gintMonsterMinDmg(intY) = gintDataMonsterMinDmg(intRandom)
            gintMonsterMaxDmg(intY) = gintDataMonsterMaxDmg(intRandom)
            gintMonsterDef(intY) = gintDataMonsterDef(intRandom)
            gintMonsterBlock(intY) = gintDataMonsterBlock(intRandom)
            gintMonsterRange(intY) = gintDataMonsterRange(intRandom)
            gintMonsterAbs(intY) = gintDataMonsterAbs(intRandom)
            gintMonsterFire(intY) = gintDataMonsterFire(intRandom)
            gintMonsterIce(intY) = gintDataMonsterIce(intRandom)
            gintMonsterLit(intY) = gintDataMonsterLit(intRandom)
            gintMonsterPois(intY) = gintDataMonsterPois(intRandom)
            gintMonsterMoves(intY) = gintDataMonsterMoves(intRandom)
            gstrMonsterSkill(intY) = gstrDataMonsterSkill(intRandom)
            gintMonsterSkillLvl(intY) = gintDataMonsterSkillLvl(intRandom)
            gintMonsterDropPercent(intY) = gintDataMonsterDropPercent(intRandom)
            gstrMonsterDrop(intY) = gstrDataMonsterDrop(intRandom)
            gintMonsterHostile(intY) = gintDataMonsterHostile(intRandom)

            'adjust monster attributes based on difficulty
            If gintDifficulty = 2 Then
                'Normal
                gintMonsterLife(intY) = gintMonsterLife(intY) * 2
                gintMonsterDex(intY) = gintMonsterDex(intY) + 2
                gintMonsterMinDmg(intY) = Int(gintMonsterMinDmg(intY) * 1.5)
                gintMonsterMaxDmg(intY) = Int(gintMonsterMaxDmg(intY) * 1.5)
                gintMonsterDef(intY) = Int(gintMonsterDef(intY) * 1.5)
                gintMonsterBlock(intY) = gintMonsterBlock(intY) + 5
                gintMonsterAbs(intY) = gintMonsterAbs(intY) + 1
                gintMonsterFire(intY) = Int(gintMonsterFire(intY) * 1.5)
                gintMonsterIce(intY) = Int(gintMonsterIce(intY) * 1.5)
                gintMonsterLit(intY) = Int(gintMonsterLit(intY) * 1.5)
                gintMonsterPois(intY) = Int(gintMonsterPois(intY) * 1.5)
                ' Resistances are capped at 100 only after scaling; fire 70 on Hard gives 140,
                ' which is capped to 100.
                If gintMonsterFire(intY) > 100 Then gintMonsterFire(intY) = 100
                If gintMonsterIce(intY) > 100 Then gintMonsterIce(intY) = 100
                If gintMonsterLit(intY) > 100 Then gintMonsterLit(intY) = 100
                If gintMonsterPois(intY) > 100 Then gintMonsterPois(intY) = 100
                gintMonsterMoves(intY) = gintMonsterMoves(intY) + 1
                gintMonsterSkillLvl(intY) = gintMonsterSkillLvl(intY) + 1

            ElseIf gintDifficulty = 3 Then
                'Hard
                gintMonsterLife(intY) = gintMonsterLife(intY) * 3
                gintMonsterDex(intY) = gintMonsterDex(intY) + 4
                gintMonsterMinDmg(intY) = Int(gintMonsterMinDmg(intY) * 2)
                gintMonsterMaxDmg(intY) = Int(gintMonsterMaxDmg(intY) * 2)
                gintMonsterDef(intY) = Int(gintMonsterDef(intY) * 2)
                gintMonsterBlock(intY) = gintMonsterBlock(intY) + 10
                gintMonsterAbs(intY) = gintMonsterAbs(intY) + 2
                gintMonsterFire(intY) = Int(gintMonsterFire(intY) * 2)
                gintMonsterIce(intY) = Int(gintMonsterIce(intY) * 2)
                gintMonsterLit(intY) = Int(gintMonsterLit(intY) * 2)
                gintMonsterPois(intY) = Int(gintMonsterPois(intY) * 2)
                If gintMonsterFire(intY) > 100 Then gintMonsterFire(intY) = 100
                If gintMonsterIce(intY) > 100 Then gintMonsterIce(intY) = 100
                If gintMonsterLit(intY) > 100 Then gintMonsterLit(intY) = 100
                If gintMonsterPois(intY) > 100 Then gintMonsterPois(intY) = 100
                gintMonsterMoves(intY) = gintMonsterMoves(intY) + 2
                gintMonsterSkillLvl(intY) = gintMonsterSkillLvl(intY) + 2

            ElseIf gintDifficulty = 4 Then
                'Nightmare
                gintMonsterLife(intY) = gintMonsterLife(intY) * 4
                gintMonsterDex(intY) = gintMonsterDex(intY) + 6
                gintMonsterMinDmg(intY) = Int(gintMonsterMinDmg(intY) * 3)
                gintMonsterMaxDmg(intY) = Int(gintMonsterMaxDmg(intY) * 3)
                gintMonsterDef(intY) = Int(gintMonsterDef(intY) * 3)
                gintMonsterBlock(intY) = gintMonsterBlock(intY) + 15
                gintMonsterAbs(intY) = gintMonsterAbs(intY) + 4
                gintMonsterFire(intY) = Int(gintMonsterFire(intY) * 3)
                gintMonsterIce(intY) = Int(gintMonsterIce(intY) * 3)
                gintMonsterLit(intY) = Int(gintMonsterLit(intY) * 3)
                gintMonsterPois(intY) = Int(gintMonsterPois(intY) * 3)
                If gintMonsterFire(intY) > 100 Then gintMonsterFire(intY) = 100
                If gintMonsterIce(intY) > 100 Then gintMonsterIce(intY) = 100
                If gintMonsterLit(intY) > 100 Then gintMonsterLit(intY) = 100
                If gintMonsterPois(intY) > 100 Then gintMonsterPois(intY) = 100

                gintMonsterMoves(intY) = gintMonsterMoves(intY) + 3
                gintMonsterSkillLvl(intY) = gintMonsterSkillLvl(intY) + 3
                ' Nightmare forces every monster to hostile 3. This value gives it no want item
                ' below, and the race rules treat it separately.
                gintMonsterHostile(intY) = 3
            End If

            'other items
            gintMonsterMeet(intY) = 0
            gstrMonsterWant(intY) = ""

            ' intWant is 0 to 39, and only 9 to 18 assign a want, taken from gstrDataItemName at
            ' that index, which is about a 10 in 40 chance. Hostile 3 forces intWant to 0, so no
            ' want is set.
            intWant = Int(Rnd() * 40)
            If gintMonsterHostile(intY) = 3 Then intWant = 0
            For intX = 9 To 18
                If intX > 8 And intX = intWant Then gstrMonsterWant(intY) = gstrDataItemName(intX)
            Next intX

            'make it so that Succubus cant randomly attack player
            If gstrRace = "Succubus" Then
                ' Order matters here: a 1 becomes 2 and then stays 2; if the lines were swapped, a
                ' 3 would turn into 1 and then into 2.
                If gintMonsterHostile(intY) = 1 Then gintMonsterHostile(intY) = 2
                If gintMonsterHostile(intY) = 3 Then gintMonsterHostile(intY) = 1
            End If

            If gstrRace = "Tormenter" Then
                ' The second check reads the data table's hostility, not the slot's. So on
                ' Nightmare, a monster whose table value is 1 is forced to 3 and stays 3, while
                ' one whose table value is 3 ends at 1.
                If gintMonsterHostile(intY) = 1 Then gintMonsterHostile(intY) = 3
                If gintDataMonsterHostile(intRandom) = 3 Then gintMonsterHostile(intY) = 1
            End If

            If gstrRace = "Vampire" Then
                ' Any monster whose data race is "Vampire" ends at 2, whatever hostility came
                ' before.
                If gintMonsterHostile(intY) = 1 Then gintMonsterHostile(intY) = 2
                If gstrDataMonsterRace(intRandom) = "Vampire" Then gintMonsterHostile(intY) = 2
            End If

            If gstrRace = "Bone Warrior" Or gstrRace = "Tormented Soul" Or gstrRace = "Mutant Corpse" Or gstrRace = "Werewolf" Then
                ' These four races use the same swap as Tormenter: a slot value of 1 becomes 3,
                ' and a table value of 3 gives 1.
                If gintMonsterHostile(intY) = 1 Then gintMonsterHostile(intY) = 3
                If gintDataMonsterHostile(intRandom) = 3 Then gintMonsterHostile(intY) = 1
            End If

            'Place on Map
            'confirm it can be placed here (room ect)
            Do
                ' Draws X and Y in 2 to 97 until the tile's gintLevel value is 1, 5, 9 or 13.
                ' Positions of other monsters are not checked, so two monsters can share a tile.
                gintMonsterX(intY) = Int(Rnd() * 96) + 2
                gintMonsterY(intY) = Int(Rnd() * 96) + 2
            Loop Until gintLevel(gintMonsterX(intY), gintMonsterY(intY)) = 1 Or gintLevel(gintMonsterX(intY), gintMonsterY(intY)) = 5 Or gintLevel(gintMonsterX(intY), gintMonsterY(intY)) = 9 Or gintLevel(gintMonsterX(intY), gintMonsterY(intY)) = 13

            'Status
            'Set all to "Off"
            For intX = 1 To 10
                ' Clears all ten statuses for a newly created monster.
                gintMonsterStatus(intY, intX) = 0
            Next intX

' A kept monster jumps here, skipping the new roll, the scaling, the race rules and the status
' reset.
skipmon1:
        Next intY


        '### Randomly Create Monsters ###
        For intY = 11 To 50
            'first check if monster is close to player - then respawn close to character
            If gstrMonsterName(intY) <> "" And gintMonsterHostile(intY) = 1 And gintMonsterX(intY) > gintTX - 6 And gintMonsterX(intY) < gintTX + 6 And gintMonsterY(intY) > gintTY - 6 And gintMonsterY(intY) < gintTY + 6 Then
                ' Slots 11 to 50 use the same nearby-hostile test as slots 1 to 10; a monster that
                ' passes keeps all its data and is moved to gintX/gintY.
                gintMonsterX(intY) = gintX
                gintMonsterY(intY) = gintY
                GoTo skipmon2
            End If

            ' Every other slot is emptied. An empty name marks the slot as unused, and the skill
            ' is set to "-" rather than to an empty string.
            gstrMonsterName(intY) = ""
            gintMonsterLife(intY) = 0
            gintMonsterMana(intY) = 0
            gintMonsterExp(intY) = 0
            gintMonsterDex(intY) = 0
            gintMonsterMinDmg(intY) = 0
            gintMonsterMaxDmg(intY) = 0
            gintMonsterDef(intY) = 0
            gintMonsterBlock(intY) = 0
            gintMonsterRange(intY) = 0
            gintMonsterAbs(intY) = 0
            gintMonsterFire(intY) = 0
            gintMonsterIce(intY) = 0
            gintMonsterLit(intY) = 0
            gintMonsterPois(intY) = 0
            gintMonsterMoves(intY) = 0
            gstrMonsterSkill(intY) = "-"
            gintMonsterSkillLvl(intY) = 0
            gintMonsterDropPercent(intY) = 0
            gstrMonsterDrop(intY) = ""
            gintMonsterHostile(intY) = 0

            'Set all to "Off"
            For intX = 1 To 10
                ' Turns off the ten statuses so an emptied slot holds no leftover effects.
                gintMonsterStatus(intY, intX) = 0
            Next intX

            'Other
            gintMonsterMeet(intY) = 0
            gstrMonsterWant(intY) = ""

' Kept monsters land here with their data untouched except for their new position.
skipmon2:
        Next intY

    End Sub

#End Region

End Class
