''' <summary>ImportData's tables, and the rules their contents must keep for the generators.</summary>
Public Class DataTests

    <Fact>
    Public Sub ImportDataTablesReachANewGame()
        Run(Sub()
                Dim main As frmMain = NewGame()
                Assert.Equal("Short Sword", Text(main, "lblWeapon"))
                Assert.Equal("Cloth", Text(main, "lblArmor"))
                Assert.Equal("Cap", Text(main, "lblHelmet"))
                Assert.Equal("Buckler", Text(main, "lblShield"))
                Assert.Contains("Req. Str/Dex: 10/0", DirectCast(Part(main, "ToolTip"), ToolTip).GetToolTip(DirectCast(Part(main, "lblWeapon"), Control)))
                Dim names() As String = DirectCast(Part(Data, "gstrDataMonsterName"), String())
                For slot As Integer = 1 To 10
                    Dim row As Integer = Array.IndexOf(names, CStr(Item(main, "gstrMonsterName", slot)))
                    Assert.True(row > 0, "slot " & slot)
                    Assert.InRange(CInt(Item(Data, "gintDataMonsterLevel", row)), -3, 1)
                Next
                Assert.Equal("PoisonDart", Item(Data, "gstrDataSkillName", 1))
                Assert.Equal(0.5!, Item(Data, "gintDataSkillMagicNumLvl", 2))
                Assert.Equal("Dread Lord", names(64))
            End Sub)
    End Sub

    <Fact>
    Public Sub TablesLetEveryGeneratorFinish()
        Run(Sub() CallSub(Data, "ImportData"))
        Dim level = Function(table As String, row As Integer) CInt(Item(Data, "gintData" & table & "Level", row))
        ' CreateMonsters draws until a monster's level lies in [floor - 4, floor].
        For floor As Integer = 1 To 20
            Assert.True(Enumerable.Range(1, 69).Any(Function(m) level("Monster", m) <= floor And level("Monster", m) >= floor - 4), "floor " & floor)
        Next
        ' FindItem draws each table until an entry's level is at most the floor.
        For Each table In {New KeyValuePair(Of String, Integer)("Weapon", 31), New KeyValuePair(Of String, Integer)("Armor", 13),
                           New KeyValuePair(Of String, Integer)("Helmet", 7), New KeyValuePair(Of String, Integer)("Shield", 5),
                           New KeyValuePair(Of String, Integer)("Item", 18), New KeyValuePair(Of String, Integer)("Magic", 63)}
            Assert.True(Enumerable.Range(1, table.Value).Any(Function(r) level(table.Key, r) <= 1), table.Key)
        Next
        ' A rare item draws five mods of different first three letters, Def and Block left out.
        Dim stats = Enumerable.Range(1, 63).Where(Function(r) level("Magic", r) <= 1).Select(Function(r) CStr(Item(Data, "gstrDataMagicStat", r)))
        Assert.True(stats.Where(Function(s) s <> "Def" And s <> "Block").Select(Function(s) s.Substring(0, 3)).Distinct().Count() >= 5)
        Assert.Equal({"Dmg", "Dmg4", "Def", "Def4", "Block", "Block3"}, {10, 13, 14, 17, 52, 54}.Select(Function(r) CStr(Item(Data, "gstrDataMagicStat", r))))
        ' Each special is found by its Type, which must be a base item's name.
        Dim bases As New List(Of String)
        For Each table As String In {"Weapon", "Armor", "Helmet", "Shield", "Item"}
            bases.AddRange(DirectCast(Part(Data, "gstrData" & table & "Name"), String()))
        Next
        For special As Integer = 1 To 25
            Assert.Contains(CStr(Item(Data, "gstrDataSpecialType", special)), bases)
        Next
        ' A required skill must name another skill, or frmLevelUp tests the wrong one.
        Dim skills() As String = DirectCast(Part(Data, "gstrDataSkillName"), String())
        For skill As Integer = 1 To 32
            Dim required As String = CStr(Item(Data, "gstrDataSkillReqSkill", skill))
            Assert.True(required = "-" Or skills.Contains(required), skills(skill))
        Next
    End Sub

End Class
