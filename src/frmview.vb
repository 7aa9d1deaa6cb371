Imports System.Drawing.Drawing2D
Partial Public Class frmview

#Region "Variable Declaration"
    ''' <summary>
    ''' VB bounds are inclusive: (20) gives 21 elements, 0 to 20, for the twenty buttons btnItem1 to
    ''' btnItem20.
    ''' </summary>
    Private btnItems(20) As Button
    ''' <summary>
    ''' New makes a separate frmMain instance, not a reference to one already shown.
    ''' </summary>
    Dim frmTheMain As New frmMain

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
    Private gintStatus(10) As Integer

    'Number of items in inventory
    Private intItems As Integer
    Private intIndex As Integer
    Private intModIndex As Integer
    'Equipped Weapon info
    Private gstrWeapon As String
    Private gintWMinDmg As Integer
    Private gintWMaxDmg As Integer
    Private gstrWType As String
    Private gintWMagic As Integer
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
    ''' Holds strings, despite the int prefix.
    ''' </summary>
    Private gintItemCategory(20) As String
    Private gstrItemType(20) As String
    Private gintItemMagic(20) As Integer
    ''' <summary>
    ''' Rows 0 to 20 line up with gstrInventory; each row has six modifier slots, 0 to 5, paired by
    ''' index with gintItemMod.
    ''' </summary>
    Private gstrItemModType(20, 5) As String
    Private gintItemMod(20, 5) As Integer

#End Region

    ''' <summary>
    ''' Load is wired here by AddHandler, so frmview_Load must not also say Handles Me.Load, or it
    ''' would run twice per load.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler Me.Load, AddressOf frmview_Load
    End Sub

End Class
