' Reads a saved character snapshot from Game.dat into this form's private fields when the form
' loads, then shows it in labels, tooltips, a portrait and twenty inventory buttons. The fields
' are shared state that the Load handler fills once and then reads. The read order has to match
' the field order in the file exactly, because sequential Input has no field names. ModLines
' builds the mod text that is appended to the tooltips of the four equipped items. Every array is
' used from index 1 and leaves index 0 unused.
Partial Public Class frmview

#Region "Variable Declaration"
    ''' <summary>
    ''' Holds 21 entries so that button n sits at index n. Entry 0 stays Nothing, and the load
    ''' handler replaces the whole array.
    ''' </summary>
    Private btnItems(20) As Button

    'Variables
    Private strFile As String
    'Variables for measuring "view" stats
    Private intDmgRes As Integer
    Private intMinDmg As Integer
    Private intMaxDmg As Integer
    Private intDefense As Integer
    Private intBlock As Integer
    'Next 2 Used only for display of difficulty and turns
    Private gintTurns As Integer
    Private gintDifficulty As Integer

    'Character Info
    Private strName, strSex, strRace As String
    Private intCLevel As Integer
    Private intExp As Integer
    Private intNextLevel As Integer
    Private intLife, intMaxLife, intMaxLifeMagic As Integer
    Private intMana, intMaxMana, intMaxManaMagic As Integer

    'Character stats
    Private intStr As Integer
    Private intDex As Integer
    Private intVit As Integer
    Private intWis As Integer
    Private intCha As Integer
    Private intFire As Integer
    Private intIce As Integer
    Private intLit As Integer
    Private intPois As Integer
    Private intRange As Integer
    ''' <summary>
    ''' Only indices 1 to 10 are read. A value above zero marks that status as active.
    ''' </summary>
    Private gintStatus(10) As Integer

    'Number of items in inventory
    Private intItems As Integer
    ''' <summary>
    ''' Both counters are fields, so each loop in the load handler reuses them and overwrites the
    ''' previous loop's value.
    ''' </summary>
    Private intIndex As Integer
    Private intModIndex As Integer
    'Equipped Weapon info
    Private gstrWeapon As String
    Private gintWMinDmg As Integer
    Private gintWMaxDmg As Integer
    Private gstrWType As String
    Private gintWMagic As Integer
    ''' <summary>
    ''' Each mod array is declared with a bound of 5, which gives indices 0 to 5. Only slots 1 to 5
    ''' are ever read or shown.
    ''' </summary>
    Private gstrWModType(5) As String
    Private gintWMod(5) As Integer
    'Equipped Armor Info
    Private gstrArmor As String
    Private gintADef As Integer
    Private gstrAType As String
    Private gintAMagic As Integer
    Private gstrAModType(5) As String
    Private gintAMod(5) As Integer
    'Equipped Helmet Info
    Private gstrHelmet As String
    Private gintHDef As Integer
    Private gstrHType As String
    Private gintHMagic As Integer
    Private gstrHModType(5) As String
    Private gintHMod(5) As Integer
    'Equipped Sheild Info
    Private gstrShield As String
    Private gintSDef As Integer
    Private gintSBlock As Integer
    Private gstrSType As String
    Private gintSMagic As Integer
    Private gstrSModType(5) As String
    Private gintSMod(5) As Integer
    'Inventory Item Info
    Private gstrInventory(20) As String
    ''' <summary>
    ''' Holds the category as text, and the load handler converts it with CInt before using it as a
    ''' picture index.
    ''' </summary>
    Private gintItemCategory(20) As String
    Private gstrItemType(20) As String
    Private gintItemMagic(20) As Integer
    ''' <summary>
    ''' The first index is the inventory slot (1 to 20) and the second is the mod slot (1 to 5).
    ''' </summary>
    Private gstrItemModType(20, 5) As String
    Private gintItemMod(20, 5) As Integer

#End Region

    ''' <summary>
    ''' The Load handler is attached here with AddHandler rather than with a Handles clause.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler Me.Load, AddressOf frmview_Load
    End Sub

    ''' <summary>
    ''' Reads the character back from Game.dat in the order mnuGameView_Click writes it, then
    ''' shows it in the labels, the picture and the inventory slots.
    ''' </summary>
    Private Sub frmview_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strStatus As String = ""
        Dim strTip As String

        strFile = "Game.dat"
        ' If Game.dat is absent, or holds fewer values than the reads below expect, the call
        ' throws and nothing after it in the handler runs.
        FileOpen(1, strFile, OpenMode.Input, OpenAccess.Read)
        Input(1, intDmgRes) : Input(1, intMinDmg) : Input(1, intMaxDmg) : Input(1, intDefense) : Input(1, intBlock)
        Input(1, strName) : Input(1, strSex) : Input(1, strRace) : Input(1, intCLevel) : Input(1, intExp) : Input(1, intNextLevel)
        Input(1, intLife) : Input(1, intMaxLife) : Input(1, intMaxLifeMagic) : Input(1, intMana) : Input(1, intMaxMana) : Input(1, intMaxManaMagic)
        Input(1, intStr) : Input(1, intDex) : Input(1, intVit) : Input(1, intWis) : Input(1, intCha)
        Input(1, gstrWeapon) : Input(1, gstrArmor) : Input(1, gstrHelmet) : Input(1, gstrShield)
        Input(1, intFire) : Input(1, intIce) : Input(1, intLit) : Input(1, intPois) : Input(1, intRange)
        ' Reads each slot's name and magic value as an interleaved pair, so the file holds 40
        ' values here.
        For intIndex = 1 To 20
            Input(1, gstrInventory(intIndex)) : Input(1, gintItemMagic(intIndex))
        Next
        For intIndex = 1 To 10
            Input(1, gintStatus(intIndex))
        Next
        Input(1, intItems)
        Input(1, gintWMinDmg) : Input(1, gintWMaxDmg) : Input(1, gstrWType) : Input(1, gintWMagic)
        ' Each pass reads one mod slot for the weapon, armor, helmet and shield in turn, as eight
        ' values. Five passes read 40 values.
        For intModIndex = 1 To 5
            Input(1, gstrWModType(intModIndex)) : Input(1, gintWMod(intModIndex)) : Input(1, gstrAModType(intModIndex)) : Input(1, gintAMod(intModIndex))
            Input(1, gstrHModType(intModIndex)) : Input(1, gintHMod(intModIndex)) : Input(1, gstrSModType(intModIndex)) : Input(1, gintSMod(intModIndex))
        Next
        Input(1, gintADef) : Input(1, gstrAType) : Input(1, gintAMagic)
        Input(1, gintHDef) : Input(1, gstrHType) : Input(1, gintHMagic)
        Input(1, gintSDef) : Input(1, gintSBlock) : Input(1, gstrSType) : Input(1, gintSMagic)
        ' Reads each item's category and type, followed by its five type and value pairs, which is
        ' 12 values per item and 240 in all.
        For intIndex = 1 To 20
            Input(1, gintItemCategory(intIndex)) : Input(1, gstrItemType(intIndex))
            For intModIndex = 1 To 5
                Input(1, gstrItemModType(intIndex, intModIndex)) : Input(1, gintItemMod(intIndex, intModIndex))
            Next
        Next
        Input(1, gintTurns) : Input(1, gintDifficulty)
        ' Closing releases file number 1 so that other code can open a file under that number
        ' again.
        FileClose(1)

        ' The labels take the texts frmMain.UpdateStats gives the same values.
        lblName.Text = strName
        lblRace.Text = strRace
        lblLevel.Text = "Lvl " & intCLevel
        lblExp.Text = "Exp: " & intExp & "/" & intNextLevel
        lblLife.Text = "Life: " & intLife & "/" & intMaxLife
        lblMana.Text = "Mana: " & intMana & "/" & intMaxMana
        lblStr.Text = "Str: " & intStr
        lblDex.Text = "Dex: " & intDex
        lblVit.Text = "Vit: " & intVit
        lblWis.Text = "Wis: " & intWis
        lblCha.Text = "Cha: " & intCha
        lblFireRes.Text = intFire & "%"
        lblIceRes.Text = intIce & "%"
        lblLitRes.Text = intLit & "%"
        lblPoisRes.Text = intPois & "%"
        lblDmgAbs.Text = "Absorb " & intDmgRes
        lblDmg.Text = "Damage " & intMinDmg & "-" & intMaxDmg
        lblDefense.Text = "Defense " & intDefense
        lblBlock.Text = "Block " & intBlock & "%"
        lblRange.Text = "Range " & intRange
        lblWeapon.Text = gstrWeapon
        lblArmor.Text = gstrArmor
        lblHelmet.Text = gstrHelmet
        lblShield.Text = gstrShield
        ' Each tooltip lists the name, the type and the base value on separate lines. ModLines
        ' supplies its own leading line breaks, so an item without mods ends at the base value.
        ToolTip.SetToolTip(lblWeapon, gstrWeapon & vbNewLine & gstrWType & vbNewLine & "Damage: " & gintWMinDmg & "-" & gintWMaxDmg & ModLines(gstrWModType, gintWMod))
        ToolTip.SetToolTip(lblArmor, gstrArmor & vbNewLine & gstrAType & vbNewLine & "Defense: " & gintADef & ModLines(gstrAModType, gintAMod))
        ToolTip.SetToolTip(lblHelmet, gstrHelmet & vbNewLine & gstrHType & vbNewLine & "Defense: " & gintHDef & ModLines(gstrHModType, gintHMod))
        ToolTip.SetToolTip(lblShield, gstrShield & vbNewLine & gstrSType & vbNewLine & "Defense: " & gintSDef & vbNewLine & "Block: " & gintSBlock & "%" & ModLines(gstrSModType, gintSMod))

        ' Status slots as frmMain numbers them.
        Dim strStatusName() As String = {"", "Stunned", "Webbed", "Cloaked", "Slowed", "Muted", "Crippled", "Charmed", "Hastened", "Magic Shield", "Guardian"}
        ' For example, if slots 2 and 4 are above zero, the text becomes "Webbed, Slowed". If no
        ' slot is active, the label shows "Normal".
        For intIndex = 1 To 10
            If gintStatus(intIndex) > 0 Then strStatus = strStatus & IIf(strStatus = "", "", ", ") & strStatusName(intIndex)
        Next
        lblStatus.Text = IIf(strStatus = "", "Normal", strStatus)
        lblNumItems.Text = intItems & "/20"
        lblTurns.Text = "Turns: " & gintTurns
        ' Difficulty values 1 to 4 pick a name and 0 gives an empty label. Any other value throws
        ' an index error.
        lblDifficulty.Text = New String() {"", "Easy", "Normal", "Hard", "Nightmare"}(gintDifficulty)

        ' One portrait a race, in the order frmAllCheat lists the races.
        picPic.Image = ImageList.Images(Math.Max(0, Array.IndexOf(New String() {"Human", "Vampire", "Tormenter", "Succubus", "Bone Warrior", "Tormented Soul", "Mutant Corpse", "Werewolf"}, strRace)))

        ' Slot pictures follow frmMain's ImageList2: 0 weapon, 1 armor, 2 helmet, 3 shield, 4
        ' other item, while the categories are "1" to "4" for the equipment and "0" for items.
        btnItems = New Button() {Nothing, btnItem1, btnItem2, btnItem3, btnItem4, btnItem5, btnItem6, btnItem7, btnItem8, btnItem9, btnItem10, _
            btnItem11, btnItem12, btnItem13, btnItem14, btnItem15, btnItem16, btnItem17, btnItem18, btnItem19, btnItem20}
        ' Button n shows inventory slot n.
        For intIndex = 1 To 20
            ' An empty name hides the button, which leaves no gap in how the remaining slots are
            ' numbered.
            btnItems(intIndex).Visible = gstrInventory(intIndex) <> ""
            If gstrInventory(intIndex) <> "" Then
                ' Shifts the category onto the picture index. For example, "1" gives (1+4) Mod 5 =
                ' 0 (weapon), "4" gives 8 Mod 5 = 3 (shield), and "0" gives 4 (other item).
                btnItems(intIndex).Image = ImageList2.Images((CInt(gintItemCategory(intIndex)) + 4) Mod 5)
                strTip = gstrInventory(intIndex) & vbNewLine & gstrItemType(intIndex)
                For intModIndex = 1 To 5
                    ' Empty mod types are skipped, so the tooltip lists only the filled mods, one
                    ' per line.
                    If gstrItemModType(intIndex, intModIndex) <> "" Then strTip = strTip & vbNewLine & gstrItemModType(intIndex, intModIndex) & " " & gintItemMod(intIndex, intModIndex)
                Next
                ToolTip.SetToolTip(btnItems(intIndex), strTip)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The filled mod slots of one equipped item, a line each, as "Str 3".
    ''' </summary>
    Private Function ModLines(ByVal strModType() As String, ByVal intMod() As Integer) As String
        Dim intSlot As Integer
        ' The result starts empty and each filled slot adds a line break before its text. For
        ' example, if only slot 2 holds "Str" with value 3, the result is a line break followed by
        ' "Str 3". With no filled slots the result stays empty.
        ModLines = ""
        ' Slot 0 is never read, and both arrays must have an index of at least 5.
        For intSlot = 1 To 5
            If strModType(intSlot) <> "" Then ModLines = ModLines & vbNewLine & strModType(intSlot) & " " & intMod(intSlot)
        Next
    End Function

End Class
