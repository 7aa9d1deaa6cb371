''' <summary>File > Save and Save As, and loading back from the title and from File > Load.</summary>
Public Class SaveLoadTests

    ''' <summary>What a player sees of the game, and the state behind it.</summary>
    Private Shared Function Snapshot(ByVal main As frmMain) As String
        ' Joins label texts, stat fields, the 20 inventory slots with their first modifier, 32
        ' skill levels, 50 monster slots and the cboItem list with "|". A whole game then compares
        ' as one string, and a failed Equal shows where two games differ. strSave is included,
        ' which is why the asserts below strip the save name.
        Dim parts As New List(Of String)
        For Each name As String In {"lblName", "lblRace", "lblLevel", "lblExp", "lblLife", "lblMana", "lblFloor", "lblX", "lblY", "lblWeapon", "lblArmor", "lblHelmet", "lblShield", "lblDmg", "lblDefense"}
            parts.Add(Text(main, name))
        Next
        For Each name As String In {"gintStr", "gintDex", "gintVit", "gintWis", "gintCha", "gintDifficulty", "gintTurns", "strSave"}
            parts.Add(CStr(Part(main, name)))
        Next
        For slot As Integer = 1 To 20
            parts.Add(Item(main, "gstrInventory", slot) & ":" & Item(main, "gstrItemModType", slot, 1) & Item(main, "gintItemMod", slot, 1))
        Next
        For skill As Integer = 1 To 32
            parts.Add(CStr(Item(main, "gintSkill", skill)))
        Next
        For slot As Integer = 1 To 50
            parts.Add(Item(main, "gstrMonsterName", slot) & Item(main, "gintMonsterLife", slot) & "@" & Item(main, "gintMonsterX", slot) & "," & Item(main, "gintMonsterY", slot))
        Next
        ' Items.Cast(Of String) needs every entry of cboItem to be a String, or the cast throws.
        parts.Add(String.Join(",", DirectCast(Part(main, "cboItem"), ComboBox).Items.Cast(Of String)()))
        Return String.Join("|", parts)
    End Function

    <Fact>
    Public Sub SavedGameLoadsBackFromTitleAndFileMenu()
        Run(Sub()
                Dim main As frmMain = NewGame("Saver", "F", 2)
                SetPart(main, "gintFloor", 7)
                SetPart(main, "gintStr", 33)
                SetPart(main, "gintExp", 42)
                SetItem(main, "gintSkill", 2, 4)
                SetItem(main, "gstrInventory", "Long Sword", 1)
                SetItem(main, "gintItemCategory", "1", 1)
                SetItem(main, "gstrItemType", "Long Sword", 1)
                SetItem(main, "gstrItemModType", "Str", 1, 1)
                SetItem(main, "gintItemMod", 2, 1, 1)
                SetItem(main, "gstrInventory", "Mana Potion", 2)
                ' Clicked after slot 1 is filled, so the sword with its Str +2 modifier is the
                ' weapon shown in lblWeapon when the game is saved.
                Click(main, "btnWeapon")
                SetItem(main, "gstrMonsterName", "Ghoul", 1)
                SetItem(main, "gintMonsterLife", 77, 1)
                ' Refreshes the labels from the fields set above; Snapshot reads the labels, so
                ' the saved string must not hold stale text.
                CallSub(main, "UpdateStats")
                Click(main, "mnuFileSave")
                Assert.True(File.Exists("Save.dat.sav"))
                Dim saved As String = Snapshot(main)
                Assert.Contains("Long Sword", saved)
                main.Dispose()

                ' A new run: the title's Load Game.
                Answer("Title", Sub(f) Click(f, "btnLoadGame"))
                ' Showing a new frmMain brings up the title again; the queued answers choose Load
                ' Game and then give the open dialog the full path.
                Dim again As New frmMain
                AnswerFile(again, "OpenFileDialog", Path.GetFullPath("Save.dat.sav"))
                again.Show()
                ' strSave holds Save.dat.sav before the save and the full path after the load, so
                ' each side drops its own form of the name and everything else must match exactly.
                Assert.Equal(saved.Replace("Save.dat.sav", ""), Snapshot(again).Replace(Path.GetFullPath("Save.dat.sav"), ""))
                Assert.Equal("Floor: 7", Text(again, "lblFloor"))

                ' File > Load in a running game; a cancelled dialog loads nothing.
                SetPart(again, "gintStr", 1)
                ' Nothing makes AnswerFile press Cancel; gintStr staying 1 shows that nothing was
                ' loaded.
                AnswerFile(again, "OpenFileDialog", Nothing)
                Click(again, "mnuFileLoad")
                Assert.Equal(1, Part(again, "gintStr"))
                AnswerFile(again, "OpenFileDialog", Path.GetFullPath("Save.dat.sav"))
                Click(again, "mnuFileLoad")
                Assert.Equal(saved.Replace("Save.dat.sav", ""), Snapshot(again).Replace(Path.GetFullPath("Save.dat.sav"), ""))
                ' Every queued answer has met its dialog.
                Assert.False(Waiting())
            End Sub)
    End Sub

End Class
