Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        Dim intI As Integer, intJ As Integer

        ' EndsWith is case-sensitive here, so a name ending in ".SAV" still gets ".sav" appended
        ' and becomes "x.SAV.sav".
        If strSave.EndsWith(".sav") = False Then
            strSave = strSave & ".sav"
        End If

        ' Output mode creates the file or truncates an existing one, so an earlier save under this
        ' name is replaced, not appended to. File number 1 must not already be open elsewhere.
        FileOpen(1, strSave, OpenMode.Output, OpenAccess.Write)
        ' The write order below is the save format. Anything that reads the file back must read
        ' the same fields, in the same order and counts. Adding or moving a field breaks older
        ' saves. Map cells go first, 100 x 100 = 10,000 values, with the outer index first.
        For intI = 1 To 100
            For intJ = 1 To 100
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
        ' Every array is written from index 1, so anything kept at index 0 is not saved.
        For intI = 1 To 10
            Write(1, gintStatus(intI))
            Write(1, gintStatusNum(intI))
        Next
        Write(1, gstrWeapon)
        Write(1, gintWMinDmg)
        Write(1, gintWMaxDmg)
        Write(1, gstrWType)
        Write(1, gintWMagic)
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
        ' There are 20 inventory slots of 4 fields plus 5 mod pairs each, giving 14 x 20 = 280
        ' values.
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
        ' Each of the 50 monster slots writes 23 fields, then 10 status pairs, then 2 more fields.
        ' That is 45 values per slot and 2,250 in all, whether or not the slot is in use.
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
        ' This 11 x 11 grid writes two values per cell, 242 in all.
        For intI = 1 To 11
            For intJ = 1 To 11
                Write(1, gintUsed(intI, intJ))
                Write(1, gintUsedPic(intI, intJ))
            Next
        Next
        Write(1, gintDifficulty)
        Write(1, gintTurns)
        FileClose(1)
        ' The confirmation shows only after FileClose has flushed and closed the file.
        MessageBox.Show("The game has been saved.", "Save...", MessageBoxButtons.OK)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim objNew As New frmAbout
        objNew.ShowDialog()
    End Sub

    Private Sub mnuHelpInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpInfo.Click
        ' Show is modeless, unlike the other help windows, so this window can stay open during
        ' play. Each click opens another copy.
        Dim objNew As New frmInfopedia

        objNew.Show()
    End Sub

    Private Sub mnuHelpNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpNotes.Click
        Dim objNew As New frmNotes

        objNew.ShowDialog()
    End Sub

    Private Sub mnuHelpHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpHelp.Click
        Dim objNew As New frmHelp

        objNew.ShowDialog()
    End Sub

    ''' <summary>
    ''' This scrolls the message lines down by one. lblM8 is dropped, and lblM1 keeps its text and
    ''' colour until it is overwritten.
    ''' </summary>
    Private Sub Messages()
        ' Copies must run from the bottom up. Going top down would overwrite each label before it
        ' is copied, and every line would end up as lblM1.
        lblM8.Text = lblM7.Text
        lblM7.Text = lblM6.Text
        lblM6.Text = lblM5.Text
        lblM5.Text = lblM4.Text
        lblM4.Text = lblM3.Text
        lblM3.Text = lblM2.Text
        lblM2.Text = lblM1.Text
        ' Background colours shift in the same order, so each line keeps its colour as it moves.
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
