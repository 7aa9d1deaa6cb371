''' <summary>
''' Lets the player choose one action for a turn by exchanging data through a shared text file. On
''' load it reads a 15-field record for each of 32 skills from Game.dat. It then reveals a button
''' for each handled skill whose stored level is above zero, with a tooltip whose mana cost and
''' effect grow linearly with that level. Each click handler reopens the same file for output,
''' replaces its whole contents with one number identifying the chosen action, and closes the form.
''' The load must run before any click, because the click overwrites the records the load reads, and
''' both use file number 1, which has to be closed before it can be opened again.
''' </summary>
Public Class frmAction
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the data file name; every handler assigns it again just before opening, so no handler
    ''' relies on another having run first.
    ''' </summary>
    Dim strFile As String
    ''' <summary>
    ''' Record counter for the read loop in the load handler, kept at form level.
    ''' </summary>
    Dim a As Integer

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Builds the designer controls; the skill buttons only get their visibility and tooltips
    ''' later, when the Load event fires.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Parallel arrays with one slot per skill record, indexed 1 to 32 to match the read loop; slot
    ''' 0 exists because VB array bounds are upper limits, but nothing fills it. The first two names
    ''' have no As clause of their own and take the Object of the one that follows, so the level in
    ''' gintSkill is late-bound in every comparison and sum. The per-level magic increment is
    ''' Single, so values built from it can be fractional, for example 2 + 0.5 * 3 = 3.5.
    ''' </summary>
    Dim gstrDataSkillName(32), gintSkill(32) As Object, gstrDataSkillDmgType(32) As String, gintDataSkillDmg(32) As Integer, gintDataSkillDmgLvl(32) As Integer, gintDataSkillMana(32) As Integer, gintDataSkillManaLvl(32) As Integer, gstrDataSkillMagic(32) As String, gintDataSkillMagicNum(32) As Integer, gintDataSkillMagicNumLvl(32) As Single, gstrDataSkillReqSkill(32) As String, gintDataSkillReqWis(32) As Integer, gintDataSkillRange(32) As Integer, gintDataSkillRadius(32) As Integer, gstrDataSkillRace(32) As String

    ''' <summary>
    ''' Reads every skill record, then reveals and describes only the skills whose stored level is
    ''' above zero.
    ''' </summary>
    Private Sub frmAction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A relative name, so the file is resolved against the process's current working
        ' directory.
        strFile = "Game.dat"
        ' File number 1 is shared with all the click handlers and must not already be open here;
        ' Input mode also needs the file to exist.
        FileOpen(1, strFile, OpenMode.Input)

        ' Each pass reads one record of 15 fields in a fixed order, so the file must supply 32 *
        ' 15 = 480 fields laid out exactly as these Input calls expect; one missing or extra field
        ' shifts every later record.
        For a = 1 To 32
            Input(1, gstrDataSkillName(a))
            ' The skill's level; a value above zero is what later reveals its button and scales
            ' its cost and effect.
            Input(1, gintSkill(a))
            Input(1, gstrDataSkillDmgType(a))
            ' Base damage; the tooltip adds the per-level damage read next, times the level.
            Input(1, gintDataSkillDmg(a))
            Input(1, gintDataSkillDmgLvl(a))
            ' Base mana cost, paired with the per-level mana increment on the next line.
            Input(1, gintDataSkillMana(a))
            Input(1, gintDataSkillManaLvl(a))
            Input(1, gstrDataSkillMagic(a))
            ' Base value for non-damage effects such as turns, life or resistance; the next field
            ' is its per-level increment.
            Input(1, gintDataSkillMagicNum(a))
            ' Read into a Single element, so this increment may carry a fraction.
            Input(1, gintDataSkillMagicNumLvl(a))
            Input(1, gstrDataSkillReqSkill(a))
            Input(1, gintDataSkillReqWis(a))
            ' Range and radius are read once and shown unscaled, unlike cost and effect.
            Input(1, gintDataSkillRange(a))
            Input(1, gintDataSkillRadius(a))
            Input(1, gstrDataSkillRace(a))
        Next

        ' Closed straight after reading, so file number 1 is free for the Output open in whichever
        ' button is clicked.
        FileClose(1)

        ' This handler only ever reveals buttons, never hides them; buttons exist for skills 1-4,
        ' 6-9, 13-19, 21-25 and 27-32, so levels at 5, 10-12, 20 and 26 are never shown.
        If gintSkill(1) > 0 Then
            btnPoisonDart.Visible = True
            ' Arithmetic binds tighter than &, so each "base + perLevel * level" sum is worked out
            ' before it is joined to the text. For example, mana 5, manaLvl 2 and level 3 give a
            ' cost of 5 + (2 * 3) = 11. vbCrLf starts a new tooltip line.
            ToolTip.SetToolTip(btnPoisonDart, "Level: " & gintSkill(1) & vbCrLf & "Mana Cost: " & gintDataSkillMana(1) + (gintDataSkillManaLvl(1) * gintSkill(1)) & vbCrLf & "Range: " & gintDataSkillRange(1) & vbCrLf & "Radius: " & gintDataSkillRadius(1) & vbCrLf & "Inflicts " & gintDataSkillDmg(1) + (gintDataSkillDmgLvl(1) * gintSkill(1)) & " Poison Damage.")
        End If

        ' Duration effects use the magic fields instead of damage: base plus per-level increment
        ' times level, so base 1, increment 0.5 and level 4 give 1 + 2 = 3 turns.
        If gintSkill(2) > 0 Then
            btnStun.Visible = True
            ToolTip.SetToolTip(btnStun, "Level: " & gintSkill(2) & vbCrLf & "Mana Cost: " & gintDataSkillMana(2) + (gintDataSkillManaLvl(2) * gintSkill(2)) & vbCrLf & "Range: " & gintDataSkillRange(2) & vbCrLf & "Radius: " & gintDataSkillRadius(2) & vbCrLf & "Target Becomes Stunned for " & gintDataSkillMagicNum(2) + (gintDataSkillMagicNumLvl(2) * gintSkill(2)) & " Turns.")
        End If

        ' Same layout as the first skill: only the mana line and the damage line depend on the
        ' level.
        If gintSkill(3) > 0 Then
            btnPoisonStrike.Visible = True
            ToolTip.SetToolTip(btnPoisonStrike, "Level: " & gintSkill(3) & vbCrLf & "Mana Cost: " & gintDataSkillMana(3) + (gintDataSkillManaLvl(3) * gintSkill(3)) & vbCrLf & "Range: " & gintDataSkillRange(3) & vbCrLf & "Radius: " & gintDataSkillRadius(3) & vbCrLf & "Inflicts " & gintDataSkillDmg(3) + (gintDataSkillDmgLvl(3) * gintSkill(3)) & " Poison Damage.")
        End If

        If gintSkill(4) > 0 Then
            btnFireball.Visible = True
            ToolTip.SetToolTip(btnFireball, "Level: " & gintSkill(4) & vbCrLf & "Mana Cost: " & gintDataSkillMana(4) + (gintDataSkillManaLvl(4) * gintSkill(4)) & vbCrLf & "Range: " & gintDataSkillRange(4) & vbCrLf & "Radius: " & gintDataSkillRadius(4) & vbCrLf & "Inflicts " & gintDataSkillDmg(4) + (gintDataSkillDmgLvl(4) * gintSkill(4)) & " Fire Damage.")
        End If

        ' The turns shown come from the magic fields, so with a Single increment the count may
        ' read as a fraction, for example 2.5 turns.
        If gintSkill(6) > 0 Then
            btnCloak.Visible = True
            ToolTip.SetToolTip(btnCloak, "Level: " & gintSkill(6) & vbCrLf & "Mana Cost: " & gintDataSkillMana(6) + (gintDataSkillManaLvl(6) * gintSkill(6)) & vbCrLf & "Range: " & gintDataSkillRange(6) & vbCrLf & "Radius: " & gintDataSkillRadius(6) & vbCrLf & "Become Invisible for " & gintDataSkillMagicNum(6) + (gintDataSkillMagicNumLvl(6) * gintSkill(6)) & " Turns.")
        End If

        If gintSkill(7) > 0 Then
            btnIceBlast.Visible = True
            ToolTip.SetToolTip(btnIceBlast, "Level: " & gintSkill(7) & vbCrLf & "Mana Cost: " & gintDataSkillMana(7) + (gintDataSkillManaLvl(7) * gintSkill(7)) & vbCrLf & "Range: " & gintDataSkillRange(7) & vbCrLf & "Radius: " & gintDataSkillRadius(7) & vbCrLf & "Inflicts " & gintDataSkillDmg(7) + (gintDataSkillDmgLvl(7) * gintSkill(7)) & " Ice Damage.")
        End If

        If gintSkill(8) > 0 Then
            btnHeal.Visible = True
            ' Healing strength comes from the magic fields of record 8, not its damage fields.
            ToolTip.SetToolTip(btnHeal, "Level: " & gintSkill(8) & vbCrLf & "Mana Cost: " & gintDataSkillMana(8) + (gintDataSkillManaLvl(8) * gintSkill(8)) & vbCrLf & "Range: " & gintDataSkillRange(8) & vbCrLf & "Radius: " & gintDataSkillRadius(8) & vbCrLf & "Restore " & gintDataSkillMagicNum(8) + (gintDataSkillMagicNumLvl(8) * gintSkill(8)) & " Life.")
        End If

        If gintSkill(9) > 0 Then
            btnLitBall.Visible = True
            ToolTip.SetToolTip(btnLitBall, "Level: " & gintSkill(9) & vbCrLf & "Mana Cost: " & gintDataSkillMana(9) + (gintDataSkillManaLvl(9) * gintSkill(9)) & vbCrLf & "Range: " & gintDataSkillRange(9) & vbCrLf & "Radius: " & gintDataSkillRadius(9) & vbCrLf & "Inflicts " & gintDataSkillDmg(9) + (gintDataSkillDmgLvl(9) * gintSkill(9)) & " Lightning Damage.")
        End If

        ' Skills 10 to 12 are skipped, so the next button shown is for record 13.
        If gintSkill(13) > 0 Then
            btnFireBomb.Visible = True
            ToolTip.SetToolTip(btnFireBomb, "Level: " & gintSkill(13) & vbCrLf & "Mana Cost: " & gintDataSkillMana(13) + (gintDataSkillManaLvl(13) * gintSkill(13)) & vbCrLf & "Range: " & gintDataSkillRange(13) & vbCrLf & "Radius: " & gintDataSkillRadius(13) & vbCrLf & "Inflicts " & gintDataSkillDmg(13) + (gintDataSkillDmgLvl(13) * gintSkill(13)) & " Fire Damage.")
        End If


        If gintSkill(14) > 0 Then
            btnSlow.Visible = True
            ToolTip.SetToolTip(btnSlow, "Level: " & gintSkill(14) & vbCrLf & "Mana Cost: " & gintDataSkillMana(14) + (gintDataSkillManaLvl(14) * gintSkill(14)) & vbCrLf & "Range: " & gintDataSkillRange(14) & vbCrLf & "Radius: " & gintDataSkillRadius(14) & vbCrLf & "Target Loses 1 Movement Point for " & gintDataSkillMagicNum(14) + (gintDataSkillMagicNumLvl(14) * gintSkill(14)) & " Turns.")
        End If

        If gintSkill(15) > 0 Then
            btnMute.Visible = True
            ToolTip.SetToolTip(btnMute, "Level: " & gintSkill(15) & vbCrLf & "Mana Cost: " & gintDataSkillMana(15) + (gintDataSkillManaLvl(15) * gintSkill(15)) & vbCrLf & "Range: " & gintDataSkillRange(15) & vbCrLf & "Radius: " & gintDataSkillRadius(15) & vbCrLf & "Target Cannot Use Skills for " & gintDataSkillMagicNum(15) + (gintDataSkillMagicNumLvl(15) * gintSkill(15)) & " Turns.")
        End If

        ' The mana stolen is computed with the same base-plus-level formula as the other effects.
        If gintSkill(16) > 0 Then
            btnDrain.Visible = True
            ToolTip.SetToolTip(btnDrain, "Level: " & gintSkill(16) & vbCrLf & "Mana Cost: " & gintDataSkillMana(16) + (gintDataSkillManaLvl(16) * gintSkill(16)) & vbCrLf & "Range: " & gintDataSkillRange(16) & vbCrLf & "Radius: " & gintDataSkillRadius(16) & vbCrLf & "Steal " & gintDataSkillMagicNum(16) + (gintDataSkillMagicNumLvl(16) * gintSkill(16)) & " Mana.")
        End If

        If gintSkill(17) > 0 Then
            ' A damage line followed by a fixed second line; the raised-servant text does not
            ' depend on any field read from the file.
            btnDoom.Visible = True
            ToolTip.SetToolTip(btnDoom, "Level: " & gintSkill(17) & vbCrLf & "Mana Cost: " & gintDataSkillMana(17) + (gintDataSkillManaLvl(17) * gintSkill(17)) & vbCrLf & "Range: " & gintDataSkillRange(17) & vbCrLf & "Radius: " & gintDataSkillRadius(17) & vbCrLf & "Inflicts " & gintDataSkillDmg(17) + (gintDataSkillDmgLvl(17) * gintSkill(17)) & " Damage." & vbCrLf & "If target dies, a Bone Warrior is raised to serve you.")
        End If

        If gintSkill(18) > 0 Then
            btnBlizzard.Visible = True
            ToolTip.SetToolTip(btnBlizzard, "Level: " & gintSkill(18) & vbCrLf & "Mana Cost: " & gintDataSkillMana(18) + (gintDataSkillManaLvl(18) * gintSkill(18)) & vbCrLf & "Range: " & gintDataSkillRange(18) & vbCrLf & "Radius: " & gintDataSkillRadius(18) & vbCrLf & "Inflicts " & gintDataSkillDmg(18) + (gintDataSkillDmgLvl(18) * gintSkill(18)) & " Ice Damage.")
        End If

        If gintSkill(19) > 0 Then
            btnEnergyNova.Visible = True
            ToolTip.SetToolTip(btnEnergyNova, "Level: " & gintSkill(19) & vbCrLf & "Mana Cost: " & gintDataSkillMana(19) + (gintDataSkillManaLvl(19) * gintSkill(19)) & vbCrLf & "Range: " & gintDataSkillRange(19) & vbCrLf & "Radius: " & gintDataSkillRadius(19) & vbCrLf & "Inflicts " & gintDataSkillDmg(19) + (gintDataSkillDmgLvl(19) * gintSkill(19)) & " Lightning Damage.")
        End If

        ' Skill 20 has no button, so the checks jump from 19 to 21.
        If gintSkill(21) > 0 Then
            btnCripple.Visible = True
            ' Only the percentage scales with level; the single movement point and the three-turn
            ' duration are fixed text.
            ToolTip.SetToolTip(btnCripple, "Level: " & gintSkill(21) & vbCrLf & "Mana Cost: " & gintDataSkillMana(21) + (gintDataSkillManaLvl(21) * gintSkill(21)) & vbCrLf & "Range: " & gintDataSkillRange(21) & vbCrLf & "Radius: " & gintDataSkillRadius(21) & vbCrLf & "Target Loses 1 Movement Point and Deals " & gintDataSkillMagicNum(21) + (gintDataSkillMagicNumLvl(21) * gintSkill(21)) & "% Less Damage for 3 Turns.")
        End If

        If gintSkill(22) > 0 Then
            btnCharm.Visible = True
            ToolTip.SetToolTip(btnCharm, "Level: " & gintSkill(22) & vbCrLf & "Mana Cost: " & gintDataSkillMana(22) + (gintDataSkillManaLvl(22) * gintSkill(22)) & vbCrLf & "Range: " & gintDataSkillRange(22) & vbCrLf & "Radius: " & gintDataSkillRadius(22) & vbCrLf & "Target Becomes Confused for " & gintDataSkillMagicNum(22) + (gintDataSkillMagicNumLvl(22) * gintSkill(22)) & " Turns.")
        End If

        If gintSkill(23) > 0 Then
            btnDeathCapture.Visible = True
            ToolTip.SetToolTip(btnDeathCapture, "Level: " & gintSkill(23) & vbCrLf & "Mana Cost: " & gintDataSkillMana(23) + (gintDataSkillManaLvl(23) * gintSkill(23)) & vbCrLf & "Range: " & gintDataSkillRange(23) & vbCrLf & "Radius: " & gintDataSkillRadius(23) & vbCrLf & "Inflicts " & gintDataSkillDmg(23) + (gintDataSkillDmgLvl(23) * gintSkill(23)) & " Damage." & vbCrLf & "If target dies, a Zombie is raised to serve you.")
        End If

        If gintSkill(24) > 0 Then
            btnElements.Visible = True
            ToolTip.SetToolTip(btnElements, "Level: " & gintSkill(24) & vbCrLf & "Mana Cost: " & gintDataSkillMana(24) + (gintDataSkillManaLvl(24) * gintSkill(24)) & vbCrLf & "Range: " & gintDataSkillRange(24) & vbCrLf & "Radius: " & gintDataSkillRadius(24) & vbCrLf & "Inflicts " & gintDataSkillDmg(24) + (gintDataSkillDmgLvl(24) * gintSkill(24)) & " Elemental Damage.")
        End If

        If gintSkill(25) > 0 Then
            btnHaste.Visible = True
            ToolTip.SetToolTip(btnHaste, "Level: " & gintSkill(25) & vbCrLf & "Mana Cost: " & gintDataSkillMana(25) + (gintDataSkillManaLvl(25) * gintSkill(25)) & vbCrLf & "Range: " & gintDataSkillRange(25) & vbCrLf & "Radius: " & gintDataSkillRadius(25) & vbCrLf & "Receive 1 Extra Movement Point for " & gintDataSkillMagicNum(25) + (gintDataSkillMagicNumLvl(25) * gintSkill(25)) & " Turns.")
        End If

        ' Skill 26 has no button, so the checks jump from 25 to 27.
        If gintSkill(27) > 0 Then
            btnRegen.Visible = True
            ' A per-turn amount: the value shown is the full base-plus-level total regained each
            ' turn.
            ToolTip.SetToolTip(btnRegen, "Level: " & gintSkill(27) & vbCrLf & "Mana Cost: " & gintDataSkillMana(27) + (gintDataSkillManaLvl(27) * gintSkill(27)) & vbCrLf & "Range: " & gintDataSkillRange(27) & vbCrLf & "Radius: " & gintDataSkillRadius(27) & vbCrLf & "Regain " & gintDataSkillMagicNum(27) + (gintDataSkillMagicNumLvl(27) * gintSkill(27)) & " Life Per Turn.")
        End If

        If gintSkill(28) > 0 Then
            btnWill.Visible = True
            ToolTip.SetToolTip(btnWill, "Level: " & gintSkill(28) & vbCrLf & "Mana Cost: " & gintDataSkillMana(28) + (gintDataSkillManaLvl(28) * gintSkill(28)) & vbCrLf & "Range: " & gintDataSkillRange(28) & vbCrLf & "Radius: " & gintDataSkillRadius(28) & vbCrLf & "Regain " & gintDataSkillMagicNum(28) + (gintDataSkillMagicNumLvl(28) * gintSkill(28)) & " Mana Per Turn.")
        End If

        If gintSkill(29) > 0 Then
            btnSkeleton.Visible = True
            ToolTip.SetToolTip(btnSkeleton, "Level: " & gintSkill(29) & vbCrLf & "Mana Cost: " & gintDataSkillMana(29) + (gintDataSkillManaLvl(29) * gintSkill(29)) & vbCrLf & "Range: " & gintDataSkillRange(29) & vbCrLf & "Radius: " & gintDataSkillRadius(29) & vbCrLf & "Inflicts " & gintDataSkillDmg(29) + (gintDataSkillDmgLvl(29) * gintSkill(29)) & " Damage." & vbCrLf & "If target dies, a Skeleton is raised to serve you.")
        End If

        If gintSkill(30) > 0 Then
            btnTeleport.Visible = True
            ' No effect value is computed for this skill; after range and radius the tooltip ends
            ' with fixed text.
            ToolTip.SetToolTip(btnTeleport, "Level: " & gintSkill(30) & vbCrLf & "Mana Cost: " & gintDataSkillMana(30) + (gintDataSkillManaLvl(30) * gintSkill(30)) & vbCrLf & "Range: " & gintDataSkillRange(30) & vbCrLf & "Radius: " & gintDataSkillRadius(30) & vbCrLf & "Instantly Move Across the Screen.")
        End If

        If gintSkill(31) > 0 Then
            btnMagicShield.Visible = True
            ToolTip.SetToolTip(btnMagicShield, "Level: " & gintSkill(31) & vbCrLf & "Mana Cost: " & gintDataSkillMana(31) + (gintDataSkillManaLvl(31) * gintSkill(31)) & vbCrLf & "Range: " & gintDataSkillRange(31) & vbCrLf & "Radius: " & gintDataSkillRadius(31) & vbCrLf & "Gain " & gintDataSkillMagicNum(31) + (gintDataSkillMagicNumLvl(31) * gintSkill(31)) & " Elemental Resistance.")
        End If

        If gintSkill(32) > 0 Then
            btnGuardian.Visible = True
            ToolTip.SetToolTip(btnGuardian, "Level: " & gintSkill(32) & vbCrLf & "Mana Cost: " & gintDataSkillMana(32) + (gintDataSkillManaLvl(32) * gintSkill(32)) & vbCrLf & "Range: " & gintDataSkillRange(32) & vbCrLf & "Radius: " & gintDataSkillRadius(32) & vbCrLf & "Gain " & gintDataSkillMagicNum(32) + (gintDataSkillMagicNumLvl(32) * gintSkill(32)) & " Physical Asborption.")
        End If

    End Sub

    ''' <summary>
    ''' Attack writes 5, an index for which this form reveals no skill button.
    ''' </summary>
    Private Sub btnAttack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttack.Click

        strFile = "Game.dat"
        ' Output mode truncates Game.dat, so the 480 skill fields read at load are replaced by the
        ' single value written next.
        FileOpen(1, strFile, OpenMode.Output)
        ' Write emits the number in the delimited form that Input reads back.
        Write(1, 5)
        ' Closing before Me.Close flushes the value to disk and frees file number 1 before the
        ' form goes away.
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Move writes 0, the only value written here that lies outside the 1 to 32 range of skill
    ''' records.
    ''' </summary>
    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 0)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Each skill handler writes the same index its button's tooltip was built from in the load
    ''' handler, here record 3.
    ''' </summary>
    Private Sub btnPoisonStrike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPoisonStrike.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 3)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 1, matching the first record read at load.
    ''' </summary>
    Private Sub btnPoisonDart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPoisonDart.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 1)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 4; a clicked button can only be one the load handler revealed, so record 4's stored
    ''' level was above zero.
    ''' </summary>
    Private Sub btnFireball_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFireball.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 4)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 13, the record index whose damage fields built this button's tooltip.
    ''' </summary>
    Private Sub btnFireBomb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFireBomb.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 13)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnIceBlast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIceBlast.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 7)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 18, matching record 18's ice-damage tooltip.
    ''' </summary>
    Private Sub btnBlizzard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlizzard.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 18)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnLitBall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLitBall.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 9)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnEnergyNova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnergyNova.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 19)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 24, the elemental-damage record.
    ''' </summary>
    Private Sub btnElements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElements.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 24)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 8, the record whose magic fields gave the healing amount.
    ''' </summary>
    Private Sub btnHeal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeal.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 8)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnHaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHaste.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 25)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnCloak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloak.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 6)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 30, the record whose tooltip has no computed effect value.
    ''' </summary>
    Private Sub btnTeleport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeleport.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 30)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnMagicShield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMagicShield.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 31)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 32, the last record read by the loop.
    ''' </summary>
    Private Sub btnGuardian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardian.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 32)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 14, matching the movement-point duration record.
    ''' </summary>
    Private Sub btnSlow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSlow.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 14)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnStun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStun.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 2)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnDrain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrain.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 16)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 21, the record whose magic value was shown as a damage-reduction percentage.
    ''' </summary>
    Private Sub btnCripple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCripple.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 21)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnMute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMute.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 15)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnCharm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCharm.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 22)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 29, one of the three records whose tooltips add a raised-servant line.
    ''' </summary>
    Private Sub btnSkeleton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkeleton.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 29)
        FileClose(1)

        Me.Close()

    End Sub

    Private Sub btnDoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoom.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 17)
        FileClose(1)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 23, matching the record whose tooltip promises a raised servant on a kill.
    ''' </summary>
    Private Sub btnDeathCapture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeathCapture.Click

        strFile = "Game.dat"
        FileOpen(1, strFile, OpenMode.Output)
        Write(1, 23)
        FileClose(1)

        Me.Close()

    End Sub
End Class
