' Switches the combat controls between three states: the normal Attack/Skill choice, a readied
' attack waiting for a direction, and a selected skill. For a selected skill, the button label,
' tooltips and action image are built from per-skill data arrays. The chosen skill index is kept
' in intCycleSkill, a form field, so it persists after the call returns. Every number shown is the
' skill's base value plus its per-level value times the player's level in that skill. The Action
' menu item forwards to the action button's click handler.
Option Strict Off

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' a selects the state: 0 restores normal controls and 5 readies an attack. Any other value is
    ''' used as a skill index into the gstrDataSkill and gintSkill arrays, so it must be within
    ''' their bounds, unless gintStatus(5) is positive, in which case normal controls are restored
    ''' instead.
    ''' </summary>
    Public Sub ActionButton(ByVal a As Integer)
        ' Effect line for the tooltip. It stays Nothing when the skill name matches none of the
        ' checks below, and & then joins it in as empty text.
        Dim str As String

        ' And binds tighter than Or, so this reads a = 0 Or (a <> 5 And gintStatus(5) > 0), and a
        ' = 5 always falls through to the ready branch. Neither operator short-circuits, so
        ' gintStatus(5) is read even when a is 0.
        If a = 0 Or a <> 5 And gintStatus(5) > 0 Then
            btnAttack.Text = "Attack"
            btnSkill.Enabled = True
            mnuGameSkill.Enabled = True
            ToolTip.SetToolTip(btnAttack, "Click to ready your weapon.")

            btnSkill.Text = "Skill"
            btnAttack.Enabled = True
            mnuGameAttack.Enabled = True
            ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")

            ' Image 1 marks the idle state; the ready state uses image 0 and skills use images 2
            ' onward.
            btnAction.Image = ImageAction.Images(1)
            Exit Sub
        End If

        If a = 5 Then
            btnAttack.Text = "Attack - Ready"
            ' Skill and its menu item are locked while an attack is readied, while Attack stays
            ' enabled.
            btnSkill.Enabled = False
            mnuGameSkill.Enabled = False
            ToolTip.SetToolTip(btnAttack, "Click an arrow for the direction you wish to attack.")

            btnSkill.Text = "Skill"
            btnAttack.Enabled = True
            mnuGameAttack.Enabled = True
            ToolTip.SetToolTip(btnSkill, "Click to select a skill to use.")

            btnAction.Image = ImageAction.Images(0)
            Exit Sub
        End If

        ' Kept in a form field rather than a local, so the selected skill persists after this call
        ' returns.
        intCycleSkill = a

        btnSkill.Text = gstrDataSkillName(intCycleSkill)
        ' Attack stays disabled while a skill is selected; only the two branches above re-enable
        ' it.
        btnAttack.Enabled = False
        mnuGameAttack.Enabled = False

        ' Damage skills show base + per-level times level; e.g. a base of 10, per-level of 3 and
        ' skill level 4 give 10 + 3 * 4 = 22. Arithmetic binds tighter than &, so the number is
        ' computed before it is joined to the text.
        If gstrDataSkillName(intCycleSkill) = "PoisonStrike" Or gstrDataSkillName(intCycleSkill) = "PoisonDart" Then str = "Inflicts " & gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Poison Damage."
        If gstrDataSkillName(intCycleSkill) = "Fireball" Or gstrDataSkillName(intCycleSkill) = "FireBomb" Then str = "Inflicts " & gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Fire Damage."
        If gstrDataSkillName(intCycleSkill) = "Iceblast" Or gstrDataSkillName(intCycleSkill) = "Blizzard" Then str = "Inflicts " & gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Ice Damage."
        If gstrDataSkillName(intCycleSkill) = "LightningBall" Or gstrDataSkillName(intCycleSkill) = "EnergyNova" Then str = "Inflicts " & gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Lightning Damage."
        If gstrDataSkillName(intCycleSkill) = "Elements" Then str = "Inflicts " & gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Elemental Damage."

        ' Non-damage skills use the MagicNum pair with the same base + per-level times level
        ' formula. Each name has its own If, and because the names differ, at most one assignment
        ' takes effect.
        If gstrDataSkillName(intCycleSkill) = "Drain" Then str = "Steal " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Mana."

        If gstrDataSkillName(intCycleSkill) = "MagicShield" Then str = "Gain " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Elemental Resistance."
        If gstrDataSkillName(intCycleSkill) = "Guardian" Then str = "Gain " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Physical Asborption."

        If gstrDataSkillName(intCycleSkill) = "Heal" Then str = "Restore " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Life."
        If gstrDataSkillName(intCycleSkill) = "Regenerate" Then str = "Regain " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Life Per Turn."
        If gstrDataSkillName(intCycleSkill) = "Will" Then str = "Regain " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Mana Per Turn."
        If gstrDataSkillName(intCycleSkill) = "Haste" Then str = "Receive 1 Extra Movement Point for " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Turns."
        ' Teleport has no scaled number, so its text is the same at every level.
        If gstrDataSkillName(intCycleSkill) = "Teleport" Then str = "Instantly Move Across the Screen."
        If gstrDataSkillName(intCycleSkill) = "Mute" Then str = "Target Cannot Use Skills for " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Turns."
        If gstrDataSkillName(intCycleSkill) = "Charm" Then str = "Target Becomes Confused for " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Turns."
        If gstrDataSkillName(intCycleSkill) = "Slow" Then str = "Target Loses 1 Movement Point for " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Turns."
        If gstrDataSkillName(intCycleSkill) = "Stun" Then str = "Target Becomes Stunned for " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Turns."
        ' Only the percentage scales with level; the 3-turn duration is fixed text.
        If gstrDataSkillName(intCycleSkill) = "Cripple" Then str = "Target Loses 1 Movement Point and Deals " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & "% Less Damage for 3 Turns."

        ' The raising skills reuse the Dmg pair and add a second line naming what is raised.
        If gstrDataSkillName(intCycleSkill) = "Skeleton" Then str = "Inflicts " & gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Damage." & vbNewLine & "If target dies, a Skeleton is raised to serve you."
        If gstrDataSkillName(intCycleSkill) = "Doom" Then str = "Inflicts " & gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Damage." & vbNewLine & "If target dies, a Bone Warrior is raised to serve you."
        If gstrDataSkillName(intCycleSkill) = "DeathCapture" Then str = "Inflicts " & gintDataSkillDmg(intCycleSkill) + gintDataSkillDmgLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Damage." & vbNewLine & "If target dies, a Zombie is raised to serve you."

        If gstrDataSkillName(intCycleSkill) = "Cloak" Then str = "Become Invisible for " & gintDataSkillMagicNum(intCycleSkill) + gintDataSkillMagicNumLvl(intCycleSkill) * gintSkill(intCycleSkill) & " Turns."

        If gintDataSkillDmg(intCycleSkill) > 0 Or gintDataSkillDmgLvl(intCycleSkill) > 0 Then
            ' Lists level, the effect line, mana cost (base plus per-level times level, as above),
            ' then range and radius, which are shown unscaled.
            ToolTip.SetToolTip(btnSkill, "Level: " & gintSkill(intCycleSkill) & vbNewLine _
                 & str & vbNewLine _
                 & "Mana Cost: " & gintDataSkillMana(intCycleSkill) + gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill) & vbNewLine _
                 & "Range: " & gintDataSkillRange(intCycleSkill) & vbNewLine _
                 & "Radius: " & gintDataSkillRadius(intCycleSkill))
            ' The action button gets the same text as the skill button, so hovering either shows
            ' the selected skill's details.
            ToolTip.SetToolTip(btnAction, "Level: " & gintSkill(intCycleSkill) & vbNewLine _
                         & str & vbNewLine _
                         & "Mana Cost: " & gintDataSkillMana(intCycleSkill) + gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill) & vbNewLine _
                         & "Range: " & gintDataSkillRange(intCycleSkill) & vbNewLine _
                         & "Radius: " & gintDataSkillRadius(intCycleSkill))
        Else
            ToolTip.SetToolTip(btnSkill, "Level: " & gintSkill(intCycleSkill) & vbNewLine _
                         & str & vbNewLine _
                         & "Mana Cost: " & gintDataSkillMana(intCycleSkill) + gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill) & vbNewLine _
                         & "Range: " & gintDataSkillRange(intCycleSkill) & vbNewLine _
                         & "Radius: " & gintDataSkillRadius(intCycleSkill))
            ToolTip.SetToolTip(btnAction, "Level: " & gintSkill(intCycleSkill) & vbNewLine _
                         & str & vbNewLine _
                         & "Mana Cost: " & gintDataSkillMana(intCycleSkill) + gintDataSkillManaLvl(intCycleSkill) * gintSkill(intCycleSkill) & vbNewLine _
                         & "Range: " & gintDataSkillRange(intCycleSkill) & vbNewLine _
                         & "Radius: " & gintDataSkillRadius(intCycleSkill))
        End If


        ' Skill indices map to images in ascending order from 2, skipping indices with no line
        ' here (such as 10 to 12, 20 and 26), which keep whatever image an earlier call set. For
        ' example, index 13 shows image 10, and 24 shows image 20. Indices 0 and 5 never reach
        ' this point because they exit above.
        If intCycleSkill = 1 Then btnAction.Image = ImageAction.Images(2)
        If intCycleSkill = 2 Then btnAction.Image = ImageAction.Images(3)
        If intCycleSkill = 3 Then btnAction.Image = ImageAction.Images(4)
        If intCycleSkill = 4 Then btnAction.Image = ImageAction.Images(5)
        If intCycleSkill = 6 Then btnAction.Image = ImageAction.Images(6)
        If intCycleSkill = 7 Then btnAction.Image = ImageAction.Images(7)
        If intCycleSkill = 8 Then btnAction.Image = ImageAction.Images(8)
        If intCycleSkill = 9 Then btnAction.Image = ImageAction.Images(9)
        If intCycleSkill = 13 Then btnAction.Image = ImageAction.Images(10)
        If intCycleSkill = 14 Then btnAction.Image = ImageAction.Images(11)
        If intCycleSkill = 15 Then btnAction.Image = ImageAction.Images(12)
        If intCycleSkill = 16 Then btnAction.Image = ImageAction.Images(13)
        If intCycleSkill = 17 Then btnAction.Image = ImageAction.Images(14)
        If intCycleSkill = 18 Then btnAction.Image = ImageAction.Images(15)
        If intCycleSkill = 19 Then btnAction.Image = ImageAction.Images(16)
        If intCycleSkill = 21 Then btnAction.Image = ImageAction.Images(17)
        If intCycleSkill = 22 Then btnAction.Image = ImageAction.Images(18)
        If intCycleSkill = 23 Then btnAction.Image = ImageAction.Images(19)
        If intCycleSkill = 24 Then btnAction.Image = ImageAction.Images(20)
        If intCycleSkill = 25 Then btnAction.Image = ImageAction.Images(21)
        If intCycleSkill = 27 Then btnAction.Image = ImageAction.Images(22)
        If intCycleSkill = 28 Then btnAction.Image = ImageAction.Images(23)
        If intCycleSkill = 29 Then btnAction.Image = ImageAction.Images(24)
        If intCycleSkill = 30 Then btnAction.Image = ImageAction.Images(25)
        If intCycleSkill = 31 Then btnAction.Image = ImageAction.Images(26)
        If intCycleSkill = 32 Then btnAction.Image = ImageAction.Images(27)


    End Sub

    ''' <summary>
    ''' The menu item reuses the button's handler, so both act the same.
    ''' </summary>
    Private Sub mnuAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAction.Click
        btnAction_Click(sender, e)

    End Sub

End Class
