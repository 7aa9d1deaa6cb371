''' <summary>View (F7): frmview shows the character that frmMain holds.</summary>
Public Class ViewTests

    ''' <summary>
    ''' Queues an answer that records every control of frmview by name: its text, with "(hidden)"
    ''' added when it is not visible. It also records btnItem1's tooltip and whether picPic has an
    ''' image, then closes the form. btnInventory opens it, and Waiting confirms that it did.
    ''' </summary>
    Private Shared Function ViewLabels(ByVal main As frmMain) As Dictionary(Of String, String)
        Dim seen As New Dictionary(Of String, String)
        Answer("frmview", Sub(f)
                              For Each c As Control In f.Controls
                                  seen(c.Name) = c.Text & If(c.Visible, "", "(hidden)")
                              Next
                              seen("tip1") = DirectCast(Part(f, "ToolTip"), ToolTip).GetToolTip(DirectCast(Part(f, "btnItem1"), Control))
                              seen("picture") = CStr(DirectCast(Part(f, "picPic"), PictureBox).Image IsNot Nothing)
                              f.Close()
                          End Sub)
        Click(main, "btnInventory")
        Assert.False(Waiting())
        Return seen
    End Function

    <Fact>
    Public Sub ViewShowsTheGameStateAndItsChanges()
        Run(Sub()
                Dim main As frmMain = NewGame("Viewer", "F", 4)
                Dim view As Dictionary(Of String, String) = ViewLabels(main)
                For Each same As String In {"lblName", "lblRace", "lblLevel", "lblExp", "lblLife", "lblMana", "lblWeapon", "lblArmor", "lblHelmet", "lblShield", "lblDmg", "lblDefense", "lblFireRes"}
                    Assert.Equal(Text(main, same), view(same))
                Next
                ' In a fresh Nightmare game (difficulty 4), the empty inventory reads 0/20 and the
                ' first item button is hidden.
                Assert.Equal({"Str: 10", "Wis: 15", "Block 10%", "Range 1", "0/20", "Normal", "Turns: 0", "Nightmare", "(hidden)", "True"},
                             {view("lblStr"), view("lblWis"), view("lblBlock"), view("lblRange"), view("lblNumItems"), view("lblStatus"), view("lblTurns"), view("lblDifficulty"), view("btnItem1"), view("picture")})

                ' A chest under the hero, then a status and a turn.
                SetItem(main, "gintLevel", 2, CInt(Part(main, "gintX")), CInt(Part(main, "gintY")))
                ' gintLevel 2 under the hero is a chest; FindItem puts its item into inventory
                ' slot 1.
                CallSub(main, "FindItem")
                ' Status entry 3 set to 2 shows as Cloaked.
                SetItem(main, "gintStatus", 2, 3)
                SetPart(main, "gintTurns", 5)
                view = ViewLabels(main)
                Dim found As String = CStr(Item(main, "gstrInventory", 1))
                Assert.NotEqual("", found)
                Assert.Equal({"1/20", "Cloaked", "Turns: 5", ""}, {view("lblNumItems"), view("lblStatus"), view("lblTurns"), view("btnItem1")})
                ' The item's tooltip starts with the item's name and a line break.
                Assert.StartsWith(found & vbNewLine, view("tip1"))
            End Sub)
    End Sub

End Class
