' Holds the handlers for exiting and starting a new game, plus a level-up routine. The routine
' raises the level, writes stat differences and skill values to Game.dat, and shows the level-up
' dialog modally. After the dialog closes, it reads a skill name and five stat gains back from
' that file and applies them.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Public Subs"

    ''' <summary>
    ''' End stops the whole program at once, without closing forms in order.
    ''' </summary>
    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        End
    End Sub

    Private Sub mnuFileNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNew.Click
        StartGame()
    End Sub

    Private Sub GainLevel()

        '** Gains a level

        Dim i As Integer
        Dim frmLevelUp As New frmLevelUp

        'increase cLevel
        gintCLevel = gintCLevel + 1

        'increase next level
        gintNextLevel = gintCLevel * (gintCLevel * 100)

        'save stats to file
        Dim strFilename As String = "Game.dat"
        Dim strTempName As String
        Dim intTempStr As Integer
        Dim intTempDex As Integer
        Dim intTempVit As Integer
        Dim intTempWis As Integer
        Dim intTempCha As Integer
        ' Each value written is the current stat minus its magic counterpart.
        Dim intTempStrMagic As Integer = gintStr - gintStrMagic
        Dim intTempDexMagic As Integer = gintDex - gintDexMagic
        Dim intTempVitMagic As Integer = gintVit - gintVitMagic
        Dim intTempWisMagic As Integer = gintWis - gintWisMagic
        Dim intTempChaMagic As Integer = gintCha - gintChaMagic
        FileOpen(1, strFilename, OpenMode.Output, OpenAccess.Write)
        Write(1, intTempStrMagic, intTempDexMagic, intTempVitMagic, intTempWisMagic, intTempChaMagic)
        For i = 1 To 32
            Write(1, gintSkill(i))
        Next
        ' The file must be closed before the dialog opens, because the same path is reopened for
        ' input afterwards.
        FileClose(1)

        'show levelup form
        frmLevelUp.ShowDialog()
        frmLevelUp.Dispose()

        'load stats
        FileOpen(1, strFilename, OpenMode.Input, OpenAccess.Read)
        ' The read order is a name followed by five integers in Str, Dex, Vit, Wis, Cha order.
        Input(1, strTempName)
        Input(1, intTempStr)
        Input(1, intTempDex)
        Input(1, intTempVit)
        Input(1, intTempWis)
        Input(1, intTempCha)
        FileClose(1)

        'apply new stats
        gintStr = gintStr + intTempStr
        gintDex = gintDex + intTempDex
        gintVit = gintVit + intTempVit
        gintWis = gintWis + intTempWis
        gintCha = gintCha + intTempCha

        'add bonus skills
        For i = 1 To 32
            'if the skill is already known
            If (gstrDataSkillName(i) = strTempName And (gintSkill(i) > 0)) Then
                'add 1 to that skill
                gintSkill(i) += 1
            Else 'if skill not learned
                ' Skills are matched by name, so every slot with that name changes. An unlearned
                ' skill gets 1 plus gintPlusSkills; for example, with gintPlusSkills at 2 it
                ' starts at 3.
                If (gstrDataSkillName(i) = strTempName And (gintSkill(i) = 0)) Then
                    'add 1 + plusskills
                    gintSkill(i) += 1 + gintPlusSkills
                End If
            End If
        Next

    End Sub

#End Region

End Class
