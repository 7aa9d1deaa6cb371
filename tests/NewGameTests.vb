''' <summary>frmNewGame from the title and from File > New.</summary>
Public Class NewGameTests

    ''' <summary>Each live monster's life against its table entry.</summary>
    Private Shared Function LifeScale(ByVal main As frmMain) As Double
        ' Divides each slot's life by the table life of the monster with the same name. Single
        ' throws unless all ten quotients are equal; for example, difficulty 3 yields the set
        ' {3.0}.
        Dim names() As String = DirectCast(Part(Data, "gstrDataMonsterName"), String())
        Dim scales As New HashSet(Of Double)
        For slot As Integer = 1 To 10
            Dim row As Integer = Array.IndexOf(names, CStr(Item(main, "gstrMonsterName", slot)))
            ' The / operator on the two CInt values gives a Double, so fractional scales are kept.
            scales.Add(CInt(Item(main, "gintMonsterLife", slot)) / CInt(Item(Data, "gintDataMonsterLife", row)))
        Next
        Return scales.Single()
    End Function

    <Fact>
    Public Sub NewGameDialogSetsHeroAndDifficulty()
        Run(Sub()
                Dim main As frmMain = NewGame("Brom", "F", 3)
                Assert.Equal("Brom", Text(main, "lblName"))
                Assert.Equal("F", Part(main, "gstrSex"))
                Assert.Equal("Life: 40/40", Text(main, "lblLife"))
                Assert.Equal("Mana: 30/30", Text(main, "lblMana"))
                ' Difficulty 3 triples monster life compared with the table.
                Assert.Equal(3.0, LifeScale(main))

                ' The new-game answer is queued before File > New opens frmNewGame.
                AnswerNewGame("Cole", "M", 1)
                Click(main, "mnuFileNew")
                Assert.Equal("Cole", Text(main, "lblName"))
                Assert.Equal("Life: 50/50", Text(main, "lblLife"))
                Assert.Equal("Floor: 1", Text(main, "lblFloor"))
                ' After the restart at difficulty 1, monster life matches the table exactly.
                Assert.Equal(1.0, LifeScale(main))
                Assert.Equal({"Shown", "Short Sword", "Buckler"}, {"Shown", Text(main, "lblWeapon"), Text(main, "lblShield")})
            End Sub)
    End Sub

End Class
