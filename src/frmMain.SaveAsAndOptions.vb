' Handles keyboard shortcuts, saving the game, option toggles, and the launch of the mini-map and
' action dialogs for the main form. Shortcut keys are routed to the same click handlers the
' buttons use. Save As writes the whole game state as one long sequence of values, in a fixed
' order that is the save format. The map and action handlers pass data to their dialogs through a
' file named Game.dat. Every method here uses file number 1 and closes it before returning or
' showing a dialog, so none of them may run while another holds that number open.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shortcut keys typed into the item combo box are forwarded as commands, and the box text is
    ''' then put back to the item selected by intCycleItem, so key presses never leave typed text in
    ''' the box.
    ''' </summary>
    Private Sub cboItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboItem.KeyUp
        KeyboardPressing(sender, e)
        cboItem.Text = gstrInventory(intCycleItem)
    End Sub
    Public Sub KeyboardPressing(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyValue
            Case Keys.Space
                btnAction_Click(sender, e)
            Case Keys.Up
                btnUp_Click(sender, e)
            Case Keys.Down
                btnDown_Click(sender, e)
            Case Keys.Left
                btnLeft_Click(sender, e)
            Case Keys.Right
                btnRight_Click(sender, e)
            Case Keys.A
                btnAttack_Click(sender, e)
            Case Keys.S
                btnSkill_Click(sender, e)
            Case Keys.V
                btnInventory_Click(sender, e)
            Case Keys.W
                btnWeapon_Click(sender, e)
            Case Keys.R
                btnArmor_Click(sender, e)
            Case Keys.H
                btnHelmet_Click(sender, e)
            Case Keys.D
                btnShield_Click(sender, e)
            Case Keys.I
                btnCycleItem_Click(sender, e)
            Case Keys.U
                btnUseItem_Click(sender, e)
            Case Keys.X
                btnDrop_Click(sender, e)
            Case Keys.M
                btnMap_Click(sender, e)
        End Select
    End Sub
    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click
        ' A cancelled dialog saves nothing and keeps the last file name.
        If SaveFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' An empty file name skips the whole save, including the confirmation message.
        strSave = SaveFileDialog.FileName
        If strSave <> "" Then
            ' The check is case-sensitive, so a name ending in ".SAV" still gets ".sav" added,
            ' giving a name ending in ".SAV.sav".
            If Not strSave.EndsWith(".sav") Then
                strSave = strSave & ".sav"
            End If
            ' Output mode creates the file or replaces an existing one with the same name.
            FileOpen(1, strSave, OpenMode.Output, OpenAccess.Write)
            Dim intX, intY As Integer
            ' The order of every Write below is the file layout, so reading a save needs the same
            ' fields in the same sequence. Inserting or moving a field shifts every value after
            ' it. The level grid comes first, with x in the outer loop, for 10,000 values.
            For intX = 1 To 100
                For intY = 1 To 100
                    Write(1, gintLevel(intX, intY))
                Next intY
            Next intX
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
            ' Ten status slots are stored as pairs, each status followed by its number.
            For intX = 1 To 10
                Write(1, gintStatus(intX))
                Write(1, gintStatusNum(intX))
            Next
            Write(1, gstrWeapon)
            Write(1, gintWMinDmg)
            Write(1, gintWMaxDmg)
            Write(1, gstrWType)
            Write(1, gintWMagic)
            ' Each equipment piece stores five modifier slots, each written as a type then a
            ' value.
            For intX = 1 To 5
                Write(1, gstrWModType(intX))
                Write(1, gintWMod(intX))
            Next
            Write(1, gstrArmor)
            Write(1, gintADef)
            Write(1, gstrAType)
            Write(1, gintAMagic)
            For intX = 1 To 5
                Write(1, gstrAModType(intX))
                Write(1, gintAMod(intX))
            Next
            Write(1, gstrHelmet)
            Write(1, gintHDef)
            Write(1, gstrHType)
            Write(1, gintHMagic)
            For intX = 1 To 5
                Write(1, gstrHModType(intX))
                Write(1, gintHMod(intX))
            Next
            Write(1, gstrShield)
            Write(1, gintSDef)
            Write(1, gintSBlock)
            Write(1, gstrSType)
            Write(1, gintSMagic)
            For intX = 1 To 5
                Write(1, gstrSModType(intX))
                Write(1, gintSMod(intX))
            Next
            ' Each of the 20 inventory slots takes 14 values: four item fields, then five
            ' type/value modifier pairs. That makes 280 values in all.
            For intX = 1 To 20
                Write(1, gstrInventory(intX))
                Write(1, gintItemCategory(intX))
                Write(1, gstrItemType(intX))
                Write(1, gintItemMagic(intX))
                For intY = 1 To 5
                    Write(1, gstrItemModType(intX, intY))
                    Write(1, gintItemMod(intX, intY))
                Next intY
            Next intX
            Write(1, gintMoves)
            Write(1, gintMovesMagic)
            For intX = 1 To 32
                Write(1, gintSkill(intX))
            Next intX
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
            ' Each of the 50 monster records is 45 values: 23 single fields, 10 status pairs, then
            ' two more fields. That is 2,250 values in total.
            For intX = 1 To 50
                Write(1, gstrMonsterName(intX))
                Write(1, gintMonsterLife(intX))
                Write(1, gintMonsterMana(intX))
                Write(1, gintMonsterExp(intX))
                Write(1, gintMonsterDex(intX))
                Write(1, gintMonsterMinDmg(intX))
                Write(1, gintMonsterMaxDmg(intX))
                Write(1, gintMonsterDef(intX))
                Write(1, gintMonsterBlock(intX))
                Write(1, gintMonsterRange(intX))
                Write(1, gintMonsterAbs(intX))
                Write(1, gintMonsterFire(intX))
                Write(1, gintMonsterIce(intX))
                Write(1, gintMonsterLit(intX))
                Write(1, gintMonsterPois(intX))
                Write(1, gintMonsterMoves(intX))
                Write(1, gstrMonsterSkill(intX))
                Write(1, gintMonsterSkillLvl(intX))
                Write(1, gintMonsterDropPercent(intX))
                Write(1, gstrMonsterDrop(intX))
                Write(1, gintMonsterHostile(intX))
                Write(1, gintMonsterX(intX))
                Write(1, gintMonsterY(intX))
                For intY = 1 To 10
                    Write(1, gintMonsterStatus(intX, intY))
                    Write(1, gintMonsterStatusNum(intX, intY))
                Next intY
                Write(1, gstrMonsterWant(intX))
                Write(1, gintMonsterMeet(intX))
            Next intX
            ' An 11 by 11 grid stored as two values per cell, giving 242 values.
            For intX = 1 To 11
                For intY = 1 To 11
                    Write(1, gintUsed(intX, intY))
                    Write(1, gintUsedPic(intX, intY))
                Next intY
            Next intX
            Write(1, gintDifficulty)
            Write(1, gintTurns)
            ' The file is closed before the message appears, so the save is complete on disk when
            ' the player is told it succeeded.
            FileClose(1)

            MessageBox.Show("The game has been saved.", "Save...", MessageBoxButtons.OK)
        End If
    End Sub
    ''' <summary>
    ''' The menu item's checked state holds the option itself, and each click flips it. The toggles
    ''' below work the same way.
    ''' </summary>
    Private Sub mnuAutoTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoTurn.Click
        mnuAutoTurn.Checked = Not mnuAutoTurn.Checked
    End Sub

    Private Sub mnuAutoAttack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoAttack.Click
        mnuAutoAttack.Checked = Not mnuAutoAttack.Checked
    End Sub

    Private Sub mnuIgnorePlainItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIgnorePlainItems.Click
        mnuIgnorePlainItems.Checked = Not mnuIgnorePlainItems.Checked
    End Sub
    Private Sub mnuIgnoreTrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIgnoreTrade.Click
        mnuIgnoreTrade.Checked = Not mnuIgnoreTrade.Checked
    End Sub

    Private Sub mnuIgnorePotions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIgnorePotions.Click
        mnuIgnorePotions.Checked = Not mnuIgnorePotions.Checked
    End Sub
    Private Sub mnuIgnoreChat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIgnoreChat.Click
        mnuIgnoreChat.Checked = Not mnuIgnoreChat.Checked
    End Sub

    ''' <summary>
    ''' Game.dat is a relative name, so it is created in the current working directory and
    ''' overwritten on each call.
    ''' </summary>
    Private Sub btnMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMap.Click
        Dim intX, intY As Integer
        Dim strFile As String
        Dim frmDlg As New frmMiniMap
        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        ' Unlike the level grid in Save As, y is the outer loop here, so cells are written row by
        ' row. Any reader of this file must use the same order.
        For intY = 1 To 100
            For intX = 1 To 100
                Write(1, gintMapSeen(intX, intY))
            Next intX
        Next intY
        ' The player position follows the 10,000 seen-map values as a single record.
        Write(1, gintX, gintY)
        FileClose(1)
        ' The file is closed before the modal dialog opens. The dialog is then disposed once it
        ' returns.
        frmDlg.ShowDialog()
        frmDlg.Dispose()
    End Sub

    ''' <summary>
    ''' The menu entry reuses the button handler, so both routes write Game.dat the same way.
    ''' </summary>
    Private Sub mnuMiniMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMiniMap.Click
        btnMap_Click(sender, e)
    End Sub

    Private Sub btnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAction.Click
        Dim intNum As Integer
        Dim frmDlg As New frmAction
        Dim strFile As String
        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        ' Writes 32 skill records of 15 values each. Each record pairs the player's level in a
        ' skill (gintSkill) with that skill's data fields.
        For intNum = 1 To 32
            Write(1, gstrDataSkillName(intNum))
            Write(1, gintSkill(intNum))
            Write(1, gstrDataSkillDmgType(intNum))
            Write(1, gintDataSkillDmg(intNum))
            Write(1, gintDataSkillDmgLvl(intNum))
            Write(1, gintDataSkillMana(intNum))
            Write(1, gintDataSkillManaLvl(intNum))
            Write(1, gstrDataSkillMagic(intNum))
            Write(1, gintDataSkillMagicNum(intNum))
            Write(1, gintDataSkillMagicNumLvl(intNum))
            Write(1, gstrDataSkillReqSkill(intNum))
            Write(1, gintDataSkillReqWis(intNum))
            Write(1, gintDataSkillRange(intNum))
            Write(1, gintDataSkillRadius(intNum))
            Write(1, gstrDataSkillRace(intNum))
        Next intNum
        FileClose(1)

        ' The dialog runs modally, so the code below runs only after it closes.
        frmDlg.ShowDialog()
        frmDlg.Dispose()

        ' intNum is reused: after the loop it holds 33, but Input replaces that with the first
        ' value now found in Game.dat. That number is passed to ActionButton.
        FileOpen(1, strFile, OpenMode.Input)
        Input(1, intNum)
        FileClose(1)
        ActionButton(intNum)

    End Sub

End Class
