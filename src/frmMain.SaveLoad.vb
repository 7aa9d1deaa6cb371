' Saves and restores the whole game as a sequential text file through the Visual Basic FileOpen,
' Write and Input functions on file number 1, then opens the Help forms and scrolls the eight-line
' message log. The save handler writes the level grid, character stats, four equipment pieces,
' inventory, skills, derived stats, fifty monster records and the used-tile grids in one fixed
' order. The load handler reads them back in exactly that order, so any field added, removed or
' moved must change in both handlers together. strSave is shared between them: load sets it to the
' chosen file, and save appends .sav when missing and writes there. After reading, load rebuilds
' the board: the item list, cycle counters, message labels and seen map, then the map, stat and
' unit refresh routines.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        Dim intI As Integer, intJ As Integer

        ' Save never shows a dialog and writes to whatever strSave holds, adding the extension
        ' when it is missing, so a name of hero becomes hero.sav.
        If strSave.EndsWith(".sav") = False Then
            strSave = strSave & ".sav"
        End If

        ' Output mode creates the file or empties an existing one, so the previous save is lost as
        ' soon as this line runs.
        FileOpen(1, strSave, OpenMode.Output, OpenAccess.Write)
        ' Rows 1 to 100 with columns 1 to 100 inside, 10,000 values in total; index 0 of either
        ' dimension is never saved.
        For intI = 1 To 100
            For intJ = 1 To 100
                ' Write separates values with commas and puts strings in quotes, which lets Input
                ' split them back even when a name holds a comma.
                Write(1, gintLevel(intI, intJ))
            Next
        Next
        Write(1, gintFloor)
        Write(1, gintX)
        Write(1, gintY)
        Write(1, gstrName)
        Write(1, gstrSex)
        Write(1, gstrRace)
        Write(1, gintCLevel)
        Write(1, gintExp)
        Write(1, gintNextLevel)
        Write(1, gintLife)
        Write(1, gintMaxLifeMagic)
        Write(1, gintMaxLife)
        Write(1, gintMana)
        Write(1, gintMaxManaMagic)
        Write(1, gintMaxMana)
        Write(1, gintStr)
        Write(1, gintDex)
        Write(1, gintVit)
        Write(1, gintWis)
        Write(1, gintCha)
        Write(1, gintStrMagic)
        Write(1, gintDexMagic)
        Write(1, gintVitMagic)
        Write(1, gintWisMagic)
        Write(1, gintChaMagic)
        ' Each of the ten status slots is written as a pair, the status followed by its number,
        ' not as two separate arrays.
        For intI = 1 To 10
            Write(1, gintStatus(intI))
            Write(1, gintStatusNum(intI))
        Next
        Write(1, gstrWeapon)
        Write(1, gintWMinDmg)
        Write(1, gintWMaxDmg)
        Write(1, gstrWType)
        Write(1, gintWMagic)
        ' Weapon, armour, helmet and shield each end with five interleaved pairs of mod type and
        ' mod value.
        For intI = 1 To 5
            Write(1, gstrWModType(intI))
            Write(1, gintWMod(intI))
        Next
        Write(1, gstrArmor)
        Write(1, gintADef)
        Write(1, gstrAType)
        Write(1, gintAMagic)
        For intI = 1 To 5
            Write(1, gstrAModType(intI))
            Write(1, gintAMod(intI))
        Next
        Write(1, gstrHelmet)
        Write(1, gintHDef)
        Write(1, gstrHType)
        Write(1, gintHMagic)
        For intI = 1 To 5
            Write(1, gstrHModType(intI))
            Write(1, gintHMod(intI))
        Next
        Write(1, gstrShield)
        Write(1, gintSDef)
        Write(1, gintSBlock)
        Write(1, gstrSType)
        Write(1, gintSMagic)
        For intI = 1 To 5
            Write(1, gstrSModType(intI))
            Write(1, gintSMod(intI))
        Next
        ' Each of the 20 inventory slots takes 14 values: name, category, type, magic, then five
        ' mod pairs, so 280 values in all.
        For intI = 1 To 20
            Write(1, gstrInventory(intI))
            Write(1, gintItemCategory(intI))
            Write(1, gstrItemType(intI))
            Write(1, gintItemMagic(intI))
            For intJ = 1 To 5
                Write(1, gstrItemModType(intI, intJ))
                Write(1, gintItemMod(intI, intJ))
            Next
        Next
        Write(1, gintMoves)
        Write(1, gintMovesMagic)
        For intI = 1 To 32
            Write(1, gintSkill(intI))
        Next
        Write(1, gintPlusSkills)
        Write(1, gintMagicFind)
        Write(1, gintMinDmg)
        Write(1, gintMaxDmg)
        Write(1, gintRange)
        Write(1, gintDefense)
        Write(1, gintBlock)
        Write(1, gintFireRes)
        Write(1, gintIceRes)
        Write(1, gintLitRes)
        Write(1, gintPoisRes)
        Write(1, gintDmgRes)
        ' Each monster record is 23 fields, 20 status values and 2 trailing fields, 45 values per
        ' monster and 2,250 for all fifty.
        For intI = 1 To 50
            Write(1, gstrMonsterName(intI))
            Write(1, gintMonsterLife(intI))
            Write(1, gintMonsterMana(intI))
            Write(1, gintMonsterExp(intI))
            Write(1, gintMonsterDex(intI))
            Write(1, gintMonsterMinDmg(intI))
            Write(1, gintMonsterMaxDmg(intI))
            Write(1, gintMonsterDef(intI))
            Write(1, gintMonsterBlock(intI))
            Write(1, gintMonsterRange(intI))
            Write(1, gintMonsterAbs(intI))
            Write(1, gintMonsterFire(intI))
            Write(1, gintMonsterIce(intI))
            Write(1, gintMonsterLit(intI))
            Write(1, gintMonsterPois(intI))
            Write(1, gintMonsterMoves(intI))
            Write(1, gstrMonsterSkill(intI))
            Write(1, gintMonsterSkillLvl(intI))
            Write(1, gintMonsterDropPercent(intI))
            Write(1, gstrMonsterDrop(intI))
            Write(1, gintMonsterHostile(intI))
            Write(1, gintMonsterX(intI))
            Write(1, gintMonsterY(intI))
            For intJ = 1 To 10
                Write(1, gintMonsterStatus(intI, intJ))
                Write(1, gintMonsterStatusNum(intI, intJ))
            Next
            Write(1, gstrMonsterWant(intI))
            Write(1, gintMonsterMeet(intI))
        Next
        ' The 11 by 11 grids are interleaved cell by cell, used then picture, 242 values in total.
        For intI = 1 To 11
            For intJ = 1 To 11
                Write(1, gintUsed(intI, intJ))
                Write(1, gintUsedPic(intI, intJ))
            Next
        Next
        Write(1, gintDifficulty)
        Write(1, gintTurns)
        ' The confirmation appears only after the file is closed, so it means every value above
        ' was written.
        FileClose(1)
        MessageBox.Show("The game has been saved.", "Save...", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Reads a save back in the order mnuFileSave_Click writes it. The title's Load Game calls
    ''' this from frmMain_Load too, so it does not use sender. A cancelled dialog loads nothing.
    ''' </summary>
    Private Sub mnuFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileLoad.Click
        Dim intI As Integer, intJ As Integer

        If OpenFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The next Save writes back to the file that was loaded.
        strSave = OpenFileDialog.FileName

        ' Input assigns through each variable in turn, so one field read out of step shifts every
        ' later value into the wrong variable or fails on a type mismatch.
        FileOpen(1, strSave, OpenMode.Input, OpenAccess.Read)
        For intI = 1 To 100
            For intJ = 1 To 100
                ' Same row-then-column order as the save, so the grid comes back cell for cell.
                Input(1, gintLevel(intI, intJ))
            Next
        Next
        Input(1, gintFloor)
        Input(1, gintX)
        Input(1, gintY)
        Input(1, gstrName)
        Input(1, gstrSex)
        Input(1, gstrRace)
        Input(1, gintCLevel)
        Input(1, gintExp)
        Input(1, gintNextLevel)
        Input(1, gintLife)
        Input(1, gintMaxLifeMagic)
        Input(1, gintMaxLife)
        Input(1, gintMana)
        Input(1, gintMaxManaMagic)
        Input(1, gintMaxMana)
        Input(1, gintStr)
        Input(1, gintDex)
        Input(1, gintVit)
        Input(1, gintWis)
        Input(1, gintCha)
        Input(1, gintStrMagic)
        Input(1, gintDexMagic)
        Input(1, gintVitMagic)
        Input(1, gintWisMagic)
        Input(1, gintChaMagic)
        For intI = 1 To 10
            Input(1, gintStatus(intI))
            Input(1, gintStatusNum(intI))
        Next
        Input(1, gstrWeapon)
        Input(1, gintWMinDmg)
        Input(1, gintWMaxDmg)
        Input(1, gstrWType)
        Input(1, gintWMagic)
        For intI = 1 To 5
            Input(1, gstrWModType(intI))
            Input(1, gintWMod(intI))
        Next
        Input(1, gstrArmor)
        Input(1, gintADef)
        Input(1, gstrAType)
        Input(1, gintAMagic)
        For intI = 1 To 5
            Input(1, gstrAModType(intI))
            Input(1, gintAMod(intI))
        Next
        Input(1, gstrHelmet)
        Input(1, gintHDef)
        Input(1, gstrHType)
        Input(1, gintHMagic)
        For intI = 1 To 5
            Input(1, gstrHModType(intI))
            Input(1, gintHMod(intI))
        Next
        Input(1, gstrShield)
        Input(1, gintSDef)
        Input(1, gintSBlock)
        Input(1, gstrSType)
        Input(1, gintSMagic)
        For intI = 1 To 5
            Input(1, gstrSModType(intI))
            Input(1, gintSMod(intI))
        Next
        ' The inventory is read in the same 14-value layout per slot, empty names included, so
        ' slot numbers are kept.
        For intI = 1 To 20
            Input(1, gstrInventory(intI))
            Input(1, gintItemCategory(intI))
            Input(1, gstrItemType(intI))
            Input(1, gintItemMagic(intI))
            For intJ = 1 To 5
                Input(1, gstrItemModType(intI, intJ))
                Input(1, gintItemMod(intI, intJ))
            Next
        Next
        Input(1, gintMoves)
        Input(1, gintMovesMagic)
        For intI = 1 To 32
            Input(1, gintSkill(intI))
        Next
        Input(1, gintPlusSkills)
        Input(1, gintMagicFind)
        Input(1, gintMinDmg)
        Input(1, gintMaxDmg)
        Input(1, gintRange)
        Input(1, gintDefense)
        Input(1, gintBlock)
        Input(1, gintFireRes)
        Input(1, gintIceRes)
        Input(1, gintLitRes)
        Input(1, gintPoisRes)
        Input(1, gintDmgRes)
        For intI = 1 To 50
            Input(1, gstrMonsterName(intI))
            Input(1, gintMonsterLife(intI))
            Input(1, gintMonsterMana(intI))
            Input(1, gintMonsterExp(intI))
            Input(1, gintMonsterDex(intI))
            Input(1, gintMonsterMinDmg(intI))
            Input(1, gintMonsterMaxDmg(intI))
            Input(1, gintMonsterDef(intI))
            Input(1, gintMonsterBlock(intI))
            Input(1, gintMonsterRange(intI))
            Input(1, gintMonsterAbs(intI))
            Input(1, gintMonsterFire(intI))
            Input(1, gintMonsterIce(intI))
            Input(1, gintMonsterLit(intI))
            Input(1, gintMonsterPois(intI))
            Input(1, gintMonsterMoves(intI))
            Input(1, gstrMonsterSkill(intI))
            Input(1, gintMonsterSkillLvl(intI))
            Input(1, gintMonsterDropPercent(intI))
            Input(1, gstrMonsterDrop(intI))
            Input(1, gintMonsterHostile(intI))
            Input(1, gintMonsterX(intI))
            Input(1, gintMonsterY(intI))
            For intJ = 1 To 10
                Input(1, gintMonsterStatus(intI, intJ))
                Input(1, gintMonsterStatusNum(intI, intJ))
            Next
            Input(1, gstrMonsterWant(intI))
            Input(1, gintMonsterMeet(intI))
        Next
        For intI = 1 To 11
            For intJ = 1 To 11
                Input(1, gintUsed(intI, intJ))
                Input(1, gintUsedPic(intI, intJ))
            Next
        Next
        Input(1, gintDifficulty)
        Input(1, gintTurns)
        FileClose(1)

        ' The board is refreshed as StartGame ends (item list, skill and attack state, messages,
        ' an unseen map) and as after the state is replaced in mnuTransform_Click.
        cboItem.Items.Clear()
        ' Only non-empty slots are listed, so once a slot is empty the list index no longer equals
        ' the slot number; with slots 1 and 3 filled, list entry 1 is slot 3.
        For intI = 1 To 20
            If gstrInventory(intI) <> "" Then cboItem.Items.Add(gstrInventory(intI))
        Next
        ' Both cycle positions restart at zero so they do not point past the rebuilt item list or
        ' carry over from the game that was replaced.
        intCycleItem = 0
        intCycleSkill = 0
        ActionButton(0)
        ' All eight log lines are blanked and reset to silver, so no message or colour from the
        ' previous game remains.
        For Each lblM As Label In New Label() {lblM1, lblM2, lblM3, lblM4, lblM5, lblM6, lblM7, lblM8}
            lblM.Text = ""
            lblM.BackColor = Color.Silver
        Next
        For intI = 1 To 100
            For intJ = 1 To 100
                gintMapSeen(intI, intJ) = -1
            Next
        Next
        ' These run only after FileClose, when every global has been replaced, so each one works
        ' from the loaded state and none from the old game.
        LoadMap()
        UpdateEquipStats()
        UpdateStats()
        UpdateUnitsMap()
        LoadUnitsOnMap()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' Shown modally: the main form waits until About is closed.
        Dim objNew As New frmAbout
        objNew.ShowDialog()
    End Sub

    Private Sub mnuHelpInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpInfo.Click
        Dim objNew As New frmInfopedia

        ' Show instead of ShowDialog leaves the Infopedia open beside the game, and each click
        ' makes a new, separate window.
        objNew.Show()
    End Sub

    Private Sub mnuHelpNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpNotes.Click
        Dim objNew As New frmNotes

        ' Notes and Help are modal, like About, and a new instance is made on each click.
        objNew.ShowDialog()
    End Sub

    Private Sub mnuHelpHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpHelp.Click
        Dim objNew As New frmHelp

        objNew.ShowDialog()
    End Sub

    ''' <summary>
    ''' Scrolls the log down one line, copying text and colour from lblM1 through lblM7 into the
    ''' line below and dropping lblM8's old contents. lblM1 keeps its text, so a caller writes the
    ''' new message into lblM1 afterwards.
    ''' </summary>
    Private Sub Messages()
        ' Copying starts at the bottom so each label is read before it is overwritten; going
        ' top-down would fill every line with lblM1.
        lblM8.Text = lblM7.Text
        lblM7.Text = lblM6.Text
        lblM6.Text = lblM5.Text
        lblM5.Text = lblM4.Text
        lblM4.Text = lblM3.Text
        lblM3.Text = lblM2.Text
        lblM2.Text = lblM1.Text
        ' Colours move in the same order as the text, so each message keeps the background it was
        ' shown with.
        lblM8.BackColor = lblM7.BackColor
        lblM7.BackColor = lblM6.BackColor
        lblM6.BackColor = lblM5.BackColor
        lblM5.BackColor = lblM4.BackColor
        lblM4.BackColor = lblM3.BackColor
        lblM3.BackColor = lblM2.BackColor
        lblM2.BackColor = lblM1.BackColor
    End Sub

    ' Character Information

    ' Monster Information

End Class
