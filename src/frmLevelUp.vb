''' <summary>
''' Level-up dialog. On load it reads a table of 32 skill records from Skills.dat, and the player's
''' five stats and 32 skill levels from Game.dat. It then fills one list with the skills the player
''' may pick and another with the skills already held. Paired up and down buttons move single points
''' between a pool of seven and five per-stat labels, so the pool plus the added values always
''' totals seven. A timer enables Accept only when a skill is chosen and the pool is empty. Accept
''' then writes the choice and the added values to Game.dat and closes the form.
''' </summary>
Public Class frmLevelUp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Parallel arrays, one per record field, indexed 1 to 32 by skill. Slot 0 is never filled from
    ''' the file.
    ''' </summary>
    Dim gstrDataSkillName(32) As String, _
        gstrDataSkillDmgType(32) As String, _
        gintDataSkillDmg(32) As Integer, _
        gintDataSkillDmgLvl(32) As Integer, _
        gintDataSkillMana(32) As Integer, _
        gintDataSkillManaLvl(32) As Integer, _
        gstrDataSkillMagic(32) As String, _
        gintDataSkillMagicNum(32) As Integer, _
        gintDataSkillMagicNumLvl(32) As Integer, _
        gstrDataSkillReqSkill(32) As String, _
        gintDataSkillReqWis(32) As Integer, _
        gintDataSkillRange(32) As Integer, _
        gintDataSkillRadius(32) As Integer, _
        gstrDataSkillRace(32) As String

    ''' <summary>
    ''' Player's level in each skill, using the same index as the table. Slot 0 keeps its default of
    ''' 0, which the prerequisite check in the load handler relies on.
    ''' </summary>
    Dim gintSkill(32) As Integer

    ''' <summary>
    ''' Stats are kept as the text read from Game.dat. Only the wisdom value is converted, with
    ''' CDbl, where it is compared.
    ''' </summary>
    Dim gintStr As String, _
        gintDex As String, _
        gintVit As String, _
        gintWis As String, _
        gintCha As String

    Private Sub frmLevelUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '' READ CURRENT SKILLS AND DETAILS

        Dim x As Integer, _
            y As Integer, _
            z As Integer, _
            strFile As String


        'offsets
        'name = 1, dmgtype = 2, dmg = 3, dmglvl = 4, mana = 5, manalvl = 6, magic = 7, magicnum = 8, magicnumlvl = 9, reqskill = 10, reqlvl = 11, rng = 12, radius = 13, race = 14
        'the total count is 14, with names being the master list;

        strFile = "Skills.dat"
        ' File number 1 serves both data files in turn, so each must be closed before the next
        ' FileOpen.
        FileOpen(1, strFile, OpenMode.Input)

        For x = 1 To 32
            For y = 1 To 14
                ' Each pass reads exactly one field. A failed read or failed CInt leaves that slot
                ' at its default (empty or 0), and reading continues with the next field. A value
                ' that fails CInt has already been consumed, so later fields stay in step with the
                ' records.
                Try
                    If y = 1 Then Input(1, gstrDataSkillName(x))
                    If y = 2 Then Input(1, gstrDataSkillDmgType(x))
                    If y = 7 Then Input(1, gstrDataSkillMagic(x))
                    If y = 10 Then Input(1, gstrDataSkillReqSkill(x))
                    If y = 14 Then Input(1, gstrDataSkillRace(x))

                    ' Numeric fields are read as text and then converted with CInt.
                    Dim strInput As String
                    If y = 3 Then Input(1, strInput) : gintDataSkillDmg(x) = CInt(strInput)
                    If y = 4 Then Input(1, strInput) : gintDataSkillDmgLvl(x) = CInt(strInput)
                    If y = 5 Then Input(1, strInput) : gintDataSkillMana(x) = CInt(strInput)
                    If y = 6 Then Input(1, strInput) : gintDataSkillManaLvl(x) = CInt(strInput)
                    If y = 8 Then Input(1, strInput) : gintDataSkillMagicNum(x) = CInt(strInput)
                    If y = 9 Then Input(1, strInput) : gintDataSkillMagicNumLvl(x) = CInt(strInput)
                    If y = 11 Then Input(1, strInput) : gintDataSkillReqWis(x) = CInt(strInput)
                    If y = 12 Then Input(1, strInput) : gintDataSkillRange(x) = CInt(strInput)
                    If y = 13 Then Input(1, strInput) : gintDataSkillRadius(x) = CInt(strInput)
                Catch : End Try     'I DONT LIKE USING THIS, BUT NO OTHER CHOICE
            Next y
        Next x

        FileClose(1)

        'READ IN CURRENT PLAYERS EXPERIENCE
        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Input, OpenAccess.Read)

        ' Game.dat is read as the five stats in this order, followed by the 32 skill levels.
        Input(1, gintStr)
        Input(1, gintDex)
        Input(1, gintVit)
        Input(1, gintWis)
        Input(1, gintCha)

        For x = 1 To 32
            Input(1, gintSkill(x))
        Next x

        FileClose(1)

        ' Seven points to spend each level-up. The up and down handlers parse this label back with
        ' CInt, so it must always hold numeric text.
        lblPoints.Text = "7"
        lblStr.Text = "Add Strength: " & gintStr
        lblDex.Text = "Add Dexterity: " & gintDex
        lblVit.Text = "Add Vitality: " & gintVit
        lblWis.Text = "Add Wisdom: " & gintWis
        lblCha.Text = "Add Charisma: " & gintCha

        lblNStr.Text = "0"
        lblNDex.Text = "0"
        lblNVit.Text = "0"
        lblNWis.Text = "0"
        lblNCha.Text = "0"

        cboSkill.Items.Clear()
        cboCurrent.Items.Clear()
        For x = 1 To 32
            ' A prerequisite of "-" means none. Otherwise the required skill is found by name.
            If gstrDataSkillReqSkill(x) <> "-" Then
                z = 0
                ' z ends at the last matching index. It stays 0 when no name matches, and
                ' gintSkill(0) is 0, so such skills are never offered.
                For y = 1 To 32
                    If gstrDataSkillReqSkill(x) = gstrDataSkillName(y) Then z = y
                Next y
                ' A skill is offered when its wisdom requirement is at most the player's wisdom,
                ' its race field is "-", and the player holds the prerequisite. For example,
                ' ReqWis 3 with wisdom "5" passes, since 3 <= 5.
                If gintDataSkillReqWis(x) <= CDbl(gintWis) And gstrDataSkillRace(x) = "-" And gintSkill(z) > 0 Then
                    cboSkill.Items.Add(gstrDataSkillName(x))
                End If
            Else
                If gintDataSkillReqWis(x) <= CDbl(gintWis) And gstrDataSkillRace(x) = "-" Then
                    cboSkill.Items.Add(gstrDataSkillName(x))
                End If
            End If
            ' The level is appended directly to the name with no separator. For example, a skill
            ' named Fire at level 2 shows as "Fire2".
            If gintSkill(x) > 0 Then cboCurrent.Items.Add(gstrDataSkillName(x) & gintSkill(x))
        Next x

    End Sub

    ''' <summary>
    ''' Takes one point from the pool for this stat only while the pool is above zero; otherwise
    ''' both labels are rewritten unchanged. For example, pool 1 and Str 3 become 0 and 4, and a
    ''' further click leaves 0 and 4.
    ''' </summary>
    Private Sub btnUpStr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpStr.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intPl = CInt(lblPoints.Text)
        intSp = CInt(lblNStr.Text)

        If intPl > 0 Then intPl = intPl - 1 : intSp = intSp + 1
        lblPoints.Text = intPl
        lblNStr.Text = intSp

    End Sub

    ''' <summary>
    ''' Same pattern as the Strength up button, applied to Dexterity.
    ''' </summary>
    Private Sub btnUpDex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpDex.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intPl = CInt(lblPoints.Text)
        intSp = CInt(lblNDex.Text)

        If intPl > 0 Then intPl = intPl - 1 : intSp = intSp + 1
        lblPoints.Text = intPl
        lblNDex.Text = intSp

    End Sub

    ''' <summary>
    ''' Same pattern, applied to Vitality.
    ''' </summary>
    Private Sub btnUpVit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpVit.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intPl = CInt(lblPoints.Text)
        intSp = CInt(lblNVit.Text)

        If intPl > 0 Then intPl = intPl - 1 : intSp = intSp + 1
        lblPoints.Text = intPl
        lblNVit.Text = intSp

    End Sub

    ''' <summary>
    ''' Same pattern, applied to Wisdom.
    ''' </summary>
    Private Sub btnUpWis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpWis.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intPl = CInt(lblPoints.Text)
        intSp = CInt(lblNWis.Text)

        If intPl > 0 Then intPl = intPl - 1 : intSp = intSp + 1
        lblPoints.Text = intPl
        lblNWis.Text = intSp

    End Sub

    ''' <summary>
    ''' Same pattern, applied to Charisma.
    ''' </summary>
    Private Sub btnUpCha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpCha.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intPl = CInt(lblPoints.Text)
        intSp = CInt(lblNCha.Text)

        If intPl > 0 Then intPl = intPl - 1 : intSp = intSp + 1

        lblPoints.Text = intPl
        lblNCha.Text = intSp

    End Sub


    ''' <summary>
    ''' Returns one point to the pool only while this stat's counter is above zero. This means no
    ''' counter goes negative and the pool never exceeds seven.
    ''' </summary>
    Private Sub btnDownStr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownStr.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intSp = CInt(lblNStr.Text)
        intPl = CInt(lblPoints.Text)


        If intSp > 0 Then intSp = intSp - 1 : intPl = intPl + 1
        lblNStr.Text = intSp
        lblPoints.Text = intPl

    End Sub

    ''' <summary>
    ''' Same reversal for Dexterity.
    ''' </summary>
    Private Sub btnDownDex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownDex.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intSp = CInt(lblNDex.Text)
        intPl = CInt(lblPoints.Text)


        If intSp > 0 Then intSp = intSp - 1 : intPl = intPl + 1
        lblNDex.Text = intSp
        lblPoints.Text = intPl

    End Sub

    ''' <summary>
    ''' Same reversal for Vitality.
    ''' </summary>
    Private Sub btnDownVit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownVit.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intSp = CInt(lblNVit.Text)
        intPl = CInt(lblPoints.Text)


        If intSp > 0 Then intSp = intSp - 1 : intPl = intPl + 1
        lblNVit.Text = intSp
        lblPoints.Text = intPl

    End Sub

    ''' <summary>
    ''' Same reversal for Wisdom.
    ''' </summary>
    Private Sub btnDownWis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownWis.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intSp = CInt(lblNWis.Text)
        intPl = CInt(lblPoints.Text)


        If intSp > 0 Then intSp = intSp - 1 : intPl = intPl + 1
        lblNWis.Text = intSp
        lblPoints.Text = intPl

    End Sub

    ''' <summary>
    ''' Same reversal for Charisma.
    ''' </summary>
    Private Sub btnDownCha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownCha.Click

        Dim intPl As Integer
        Dim intSp As Integer

        intSp = CInt(lblNCha.Text)
        intPl = CInt(lblPoints.Text)


        If intSp > 0 Then intSp = intSp - 1 : intPl = intPl + 1
        lblNCha.Text = intSp
        lblPoints.Text = intPl

    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick

        ' Checked on every tick rather than on each change. Accept stays disabled while the skill
        ' box reads "SKILLS:" or any points remain unspent.
        If cboSkill.Text <> "SKILLS:" And lblPoints.Text = "0" Then btnAccept.Enabled = True Else btnAccept.Enabled = False

    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click

        'SAVE STATS AND SKILLS TO FILE

        Dim tmpSkill As String, _
            tmpStr As Integer, _
            tmpDex As Integer, _
            tmpVit As Integer, _
            tmpWis As Integer, _
            tmpCha As Integer

        Dim strFile As String

        ' The text shown in the skill box is saved as the chosen skill name.
        tmpSkill = cboSkill.Text
        tmpStr = CInt(lblNStr.Text)
        tmpDex = CInt(lblNDex.Text)
        tmpVit = CInt(lblNVit.Text)
        tmpWis = CInt(lblNWis.Text)
        tmpCha = CInt(lblNCha.Text)

        strFile = "Game.dat"
        ' Output mode replaces everything previously in Game.dat with what is written next.
        FileOpen(1, strFile, OpenMode.Output, OpenAccess.Write)

        ' Write emits one comma-separated record with the string in quotes: the skill name, then
        ' the added Str, Dex, Vit, Wis and Cha values.
        Write(1, tmpSkill, tmpStr, tmpDex, tmpVit, tmpWis, tmpCha)

        FileClose(1)

        ' The form closes only after the file has been closed.
        Me.Close()

    End Sub
End Class
