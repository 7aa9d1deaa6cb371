''' <summary>
''' Loads a character record from Game.dat when the form opens, lets the user edit the text fields,
''' cycle the race and change per-skill counts, and rewrites the whole record when OK is pressed.
''' The load and OK handlers read and write the same fields in the same order, so the file can be
''' read back by the next load. The form-level fields carry the record between those two handlers.
''' Skill edits change only the in-memory gintSkill array until OK. Each skill handler, and
''' UpdateSkillNumber which displays the count, maps the combo's text to a fixed array slot.
''' </summary>
Public Class frmAllCheat
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' These fields hold the record between loading and saving. strFile is set to the same name in
    ''' both handlers.
    ''' </summary>
    Dim strFile, strName, strSex, strRace As String
    Dim intCLevel, intExp, intStr, intDex, intVit, intWis, intCha, intFloor As Integer
    ''' <summary>
    ''' Both arrays have slots 0 to 32, but only 1 to 32 are read, shown and written. Slot n is the
    ''' n-th name/count pair in the file.
    ''' </summary>
    Dim gintSkill(32) As Integer
    Dim gstrDataSkillName(32) As String
    Dim intIndex As Integer

    Private Sub AllCheat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strFile = "Game.dat"
        ' File number 1 is fixed, and the OK handler reuses it. Input reads comma-delimited fields
        ' in this exact order, which must match the Write calls in btnOkay_Click. A missing file
        ' or a short record stops the load with an exception.
        FileOpen(1, strFile, OpenMode.Input)
        Input(1, strName)
        Input(1, strSex)
        Input(1, strRace)
        Input(1, intCLevel)
        Input(1, intExp)
        Input(1, intStr)
        Input(1, intDex)
        Input(1, intVit)
        Input(1, intWis)
        Input(1, intCha)
        Input(1, intFloor)

        ' After the eleven header fields come 32 pairs, each a skill name followed by its count.
        For intIndex = 1 To 32
            Input(1, gstrDataSkillName(intIndex))
            Input(1, gintSkill(intIndex))
        Next
        ' Closing here frees file number 1 before any handler can open it for output.
        FileClose(1)

        'Put skill name in List
        For intIndex = 1 To 32
            ' Slots 5, 10, 11, 12, 20 and 26 are kept out of the combo. No handler maps a name to
            ' them, so their counts are saved exactly as loaded.
            If Not intIndex = 5 And Not intIndex = 10 And Not intIndex = 11 And Not intIndex = 12 And Not intIndex = 20 And Not intIndex = 26 Then
                ' The combo shows names taken from the file, but the handlers match fixed literal
                ' names. An item whose file name matches none of those literals cannot be changed
                ' or displayed.
                cboSkills.Items.Add(gstrDataSkillName(intIndex))
            End If
        Next

        'Put the Data in the textbox
        txtName.Text = strName
        lblRace.Text = strRace
        txtSex.Text = strSex
        ' Integer values go into Text through Visual Basic's implicit conversion.
        txtLevel.Text = intCLevel
        txtExp.Text = intExp
        txtStr.Text = intStr
        txtDex.Text = intDex
        txtVit.Text = intVit
        txtWis.Text = intWis
        txtCha.Text = intCha
        txtFloor.Text = intFloor

        ' If the combo text matches no known name, the label keeps whatever text it already had.
        UpdateSkillNumber()
    End Sub

    ''' <summary>
    ''' Forward cycle: Human, Vampire, Tormenter (male) or Succubus (female), Bone Warrior,
    ''' Tormented Soul, Mutant Corpse, Werewolf, then back to Human. Race text outside this list,
    ''' such as an unlisted race loaded from the file, is left unchanged.
    ''' </summary>
    Private Sub btnRaceNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRaceNext.Click
        If lblRace.Text = "Human" Then
            lblRace.Text = "Vampire"
        ElseIf lblRace.Text = "Vampire" Then
            ' Only "M"/"m" and "F"/"f" are recognised. With any other sex text, Vampire stays
            ' Vampire and the cycle stops there.
            If txtSex.Text = "M" Or txtSex.Text = "m" Then
                lblRace.Text = "Tormenter"
            End If
            If txtSex.Text = "F" Or txtSex.Text = "f" Then
                lblRace.Text = "Succubus"
            End If
        ElseIf lblRace.Text = "Tormenter" Or lblRace.Text = "Succubus" Then
            lblRace.Text = "Bone Warrior"
        ElseIf lblRace.Text = "Bone Warrior" Then
            lblRace.Text = "Tormented Soul"
        ElseIf lblRace.Text = "Tormented Soul" Then
            lblRace.Text = "Mutant Corpse"
        ElseIf lblRace.Text = "Mutant Corpse" Then
            lblRace.Text = "Werewolf"
        ElseIf lblRace.Text = "Werewolf" Then
            lblRace.Text = "Human"
        End If
    End Sub

    ''' <summary>
    ''' Backward cycle, the reverse of btnRaceNext_Click. Both sex-dependent races step back to
    ''' Vampire.
    ''' </summary>
    Private Sub btnRacePrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRacePrev.Click
        If lblRace.Text = "Human" Then
            lblRace.Text = "Werewolf"
        ElseIf lblRace.Text = "Vampire" Then
            lblRace.Text = "Human"
        ElseIf lblRace.Text = "Tormenter" Or lblRace.Text = "Succubus" Then
            lblRace.Text = "Vampire"
        ElseIf lblRace.Text = "Bone Warrior" Then
            ' The same sex rule applies here. With unrecognised sex text, Bone Warrior does not
            ' move back.
            If txtSex.Text = "M" Or txtSex.Text = "m" Then
                lblRace.Text = "Tormenter"
            End If
            If txtSex.Text = "F" Or txtSex.Text = "f" Then
                lblRace.Text = "Succubus"
            End If
        ElseIf lblRace.Text = "Tormented Soul" Then
            lblRace.Text = "Bone Warrior"
        ElseIf lblRace.Text = "Mutant Corpse" Then
            lblRace.Text = "Tormented Soul"
        ElseIf lblRace.Text = "Werewolf" Then
            lblRace.Text = "Mutant Corpse"
        End If
    End Sub

    ''' <summary>
    ''' Each literal name raises one fixed slot; for example, "Fireball" adds 1 to gintSkill(4).
    ''' These name-to-slot pairs must match the ones in btnSkillSub_Click and UpdateSkillNumber. No
    ''' upper bound is applied.
    ''' </summary>
    Private Sub btnSkillAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkillAdd.Click
        If cboSkills.Text = "PoisonStrike" Then gintSkill(3) += 1
        If cboSkills.Text = "PoisonDart" Then gintSkill(1) += 1
        If cboSkills.Text = "Fireball" Then gintSkill(4) += 1
        If cboSkills.Text = "FireBomb" Then gintSkill(13) += 1
        If cboSkills.Text = "Iceblast" Then gintSkill(7) += 1
        If cboSkills.Text = "Blizzard" Then gintSkill(18) += 1
        If cboSkills.Text = "LightningBall" Then gintSkill(9) += 1
        If cboSkills.Text = "EnergyNova" Then gintSkill(19) += 1
        If cboSkills.Text = "Elements" Then gintSkill(24) += 1
        If cboSkills.Text = "Drain" Then gintSkill(16) += 1
        If cboSkills.Text = "MagicShield" Then gintSkill(31) += 1
        If cboSkills.Text = "Guardian" Then gintSkill(32) += 1
        If cboSkills.Text = "Heal" Then gintSkill(8) += 1
        If cboSkills.Text = "Regenerate" Then gintSkill(27) += 1
        If cboSkills.Text = "Will" Then gintSkill(28) += 1
        If cboSkills.Text = "Haste" Then gintSkill(25) += 1
        If cboSkills.Text = "Teleport" Then gintSkill(30) += 1
        If cboSkills.Text = "Mute" Then gintSkill(15) += 1
        If cboSkills.Text = "Charm" Then gintSkill(22) += 1
        If cboSkills.Text = "Slow" Then gintSkill(14) += 1
        If cboSkills.Text = "Stun" Then gintSkill(2) += 1
        If cboSkills.Text = "Cripple" Then gintSkill(21) += 1
        If cboSkills.Text = "Skeleton" Then gintSkill(29) += 1
        If cboSkills.Text = "Doom" Then gintSkill(17) += 1
        If cboSkills.Text = "DeathCapture" Then gintSkill(23) += 1
        If cboSkills.Text = "Cloak" Then gintSkill(6) += 1
        ' Refreshes the label so it shows the new count for the selected skill.
        UpdateSkillNumber()

    End Sub

    Private Sub btnSkillSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkillSub.Click
        If cboSkills.Text = "PoisonStrike" Then gintSkill(3) -= 1
        If cboSkills.Text = "PoisonDart" Then gintSkill(1) -= 1
        If cboSkills.Text = "Fireball" Then gintSkill(4) -= 1
        If cboSkills.Text = "FireBomb" Then gintSkill(13) -= 1
        If cboSkills.Text = "Iceblast" Then gintSkill(7) -= 1
        If cboSkills.Text = "Blizzard" Then gintSkill(18) -= 1
        If cboSkills.Text = "LightningBall" Then gintSkill(9) -= 1
        If cboSkills.Text = "EnergyNova" Then gintSkill(19) -= 1
        If cboSkills.Text = "Elements" Then gintSkill(24) -= 1
        If cboSkills.Text = "Drain" Then gintSkill(16) -= 1
        If cboSkills.Text = "MagicShield" Then gintSkill(31) -= 1
        If cboSkills.Text = "Guardian" Then gintSkill(32) -= 1
        If cboSkills.Text = "Heal" Then gintSkill(8) -= 1
        If cboSkills.Text = "Regenerate" Then gintSkill(27) -= 1
        If cboSkills.Text = "Will" Then gintSkill(28) -= 1
        If cboSkills.Text = "Haste" Then gintSkill(25) -= 1
        If cboSkills.Text = "Teleport" Then gintSkill(30) -= 1
        If cboSkills.Text = "Mute" Then gintSkill(15) -= 1
        If cboSkills.Text = "Charm" Then gintSkill(22) -= 1
        If cboSkills.Text = "Slow" Then gintSkill(14) -= 1
        If cboSkills.Text = "Stun" Then gintSkill(2) -= 1
        If cboSkills.Text = "Cripple" Then gintSkill(21) -= 1
        If cboSkills.Text = "Skeleton" Then gintSkill(29) -= 1
        If cboSkills.Text = "Doom" Then gintSkill(17) -= 1
        If cboSkills.Text = "DeathCapture" Then gintSkill(23) -= 1
        If cboSkills.Text = "Cloak" Then gintSkill(6) -= 1

        ' Clamps every slot, including those not in the combo, at zero. For example, a count of 0
        ' minus 1 gives -1, which is reset to 0.
        For intIndex = 1 To 32
            If gintSkill(intIndex) < 0 Then gintSkill(intIndex) = 0
        Next
        UpdateSkillNumber()
    End Sub

    ''' <summary>
    ''' Shows in lblSkill the count for the skill named in the combo's text. It runs after loading,
    ''' after each add or subtract, and on each selection change.
    ''' </summary>
    Public Sub UpdateSkillNumber()
        For intIndex = 1 To 32
            If cboSkills.Text = "PoisonStrike" Then lblSkill.Text = gintSkill(3)
            If cboSkills.Text = "PoisonDart" Then lblSkill.Text = gintSkill(1)
            If cboSkills.Text = "Fireball" Then lblSkill.Text = gintSkill(4)
            If cboSkills.Text = "FireBomb" Then lblSkill.Text = gintSkill(13)
            If cboSkills.Text = "Iceblast" Then lblSkill.Text = gintSkill(7)
            If cboSkills.Text = "Blizzard" Then lblSkill.Text = gintSkill(18)
            If cboSkills.Text = "LightningBall" Then lblSkill.Text = gintSkill(9)
            If cboSkills.Text = "EnergyNova" Then lblSkill.Text = gintSkill(19)
            If cboSkills.Text = "Elements" Then lblSkill.Text = gintSkill(24)
            If cboSkills.Text = "Drain" Then lblSkill.Text = gintSkill(16)
            If cboSkills.Text = "MagicShield" Then lblSkill.Text = gintSkill(31)
            If cboSkills.Text = "Guardian" Then lblSkill.Text = gintSkill(32)
            If cboSkills.Text = "Heal" Then lblSkill.Text = gintSkill(8)
            If cboSkills.Text = "Regenerate" Then lblSkill.Text = gintSkill(27)
            If cboSkills.Text = "Will" Then lblSkill.Text = gintSkill(28)
            If cboSkills.Text = "Haste" Then lblSkill.Text = gintSkill(25)
            If cboSkills.Text = "Teleport" Then lblSkill.Text = gintSkill(30)
            If cboSkills.Text = "Mute" Then lblSkill.Text = gintSkill(15)
            If cboSkills.Text = "Charm" Then lblSkill.Text = gintSkill(22)
            If cboSkills.Text = "Slow" Then lblSkill.Text = gintSkill(14)
            If cboSkills.Text = "Stun" Then lblSkill.Text = gintSkill(2)
            If cboSkills.Text = "Cripple" Then lblSkill.Text = gintSkill(21)
            If cboSkills.Text = "Skeleton" Then lblSkill.Text = gintSkill(29)
            If cboSkills.Text = "Doom" Then lblSkill.Text = gintSkill(17)
            If cboSkills.Text = "DeathCapture" Then lblSkill.Text = gintSkill(23)
            If cboSkills.Text = "Cloak" Then lblSkill.Text = gintSkill(6)
        Next
    End Sub

    ''' <summary>
    ''' Copies the edited controls back into the fields and then overwrites Game.dat with the full
    ''' record.
    ''' </summary>
    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        'Put new Text in Variable
        strName = txtName.Text
        strSex = txtSex.Text
        strRace = lblRace.Text
        ' Text is converted to Integer implicitly. Non-numeric text throws here, before the file
        ' is opened, so the existing file is left untouched.
        intCLevel = txtLevel.Text
        intExp = txtExp.Text
        intStr = txtStr.Text
        intDex = txtDex.Text
        intVit = txtVit.Text
        intWis = txtWis.Text
        intCha = txtCha.Text
        intFloor = txtFloor.Text

        'Writing the data in File
        strFile = "Game.dat"
        ' OpenMode.Output truncates the file. Write emits quoted, comma-separated fields that
        ' Input can read back in the same order.
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, strName)
        Write(1, strSex)
        Write(1, strRace)
        Write(1, intCLevel)
        Write(1, intExp)
        Write(1, intStr)
        Write(1, intDex)
        Write(1, intVit)
        Write(1, intWis)
        Write(1, intCha)
        Write(1, intFloor)

        ' The skill names are written back as they were loaded, so each count stays paired with
        ' its name at the same position.
        For intIndex = 1 To 32
            Write(1, gstrDataSkillName(intIndex))
            Write(1, gintSkill(intIndex))
        Next
        FileClose(1)

        ' The form closes only after the file has been fully written and closed.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the displayed count in step with the newly selected skill.
    ''' </summary>
    Private Sub cboSkills_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSkills.SelectedIndexChanged
        UpdateSkillNumber()
    End Sub

End Class
