Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upper bounds in Visual Basic are inclusive, so this grid holds 12 by 12 boxes, indices 0 to
    ''' 11 on each axis, the same shape as gintUsed and gintUsedPic.
    ''' </summary>
    Dim picPictures(11, 11) As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' This is a relative file name, so file calls resolve it against the current directory, which
    ''' need not be the executable's folder.
    ''' </summary>
    Dim strSave As String = "Save.dat"
    ''' <summary>
    ''' Bounds 0 to 100 give 101 cells per side, matching gintMapUsed and gintMapSeen; all three
    ''' must keep the same bounds.
    ''' </summary>
    Dim gintLevel(100, 100) As Integer
    ''' <summary>
    ''' Parallel to gintStatusNum and to the second dimension of gintMonsterStatus, all with bound
    ''' 10.
    ''' </summary>
    Dim gintStatus(10) As Integer
    Dim gintStatusNum(10) As Integer
    Dim gstrWModType(5) As String
    Dim gintWMod(5) As Integer
    Dim gstrAModType(5) As String
    Dim gintAMod(5) As Integer
    Dim gstrHModType(5) As String
    Dim gintHMod(5) As Integer
    Dim gstrSModType(5) As String
    Dim gintSMod(5) As Integer
    ''' <summary>
    ''' Inventory is a set of parallel arrays sharing bound 20; a slot index selects the same item
    ''' in each, so they must be resized together.
    ''' </summary>
    Dim gstrInventory(20) As String
    ''' <summary>
    ''' Declared As String despite its prefix, so values assigned here are stored as text.
    ''' </summary>
    Dim gintItemCategory(20) As String
    Dim gstrItemType(20) As String
    Dim gintItemMagic(20) As Integer
    ''' <summary>
    ''' The second dimension pairs each type string with the amount at the same position in
    ''' gintItemMod.
    ''' </summary>
    Dim gstrItemModType(20, 5) As String
    Dim gintItemMod(20, 5) As Integer
    Dim gintSkill(32) As Integer
    ''' <summary>
    ''' Weapon data arrays share bound 31, and each index describes one weapon across all of them.
    ''' </summary>
    Dim gstrDataWeaponName(31) As String
    Dim gintDataWeaponMinDmg(31) As Integer
    Dim gintDataWeaponMaxDmg(31) As Integer
    Dim gintDataWeaponStr(31) As Integer
    Dim gintDataWeaponDex(31) As Integer
    Dim gintDataWeaponHands(31) As Integer
    Dim gintDataWeaponRange(31) As Integer
    Dim gintDataWeaponLevel(31) As Integer
    Dim gstrDataArmorName(13) As String
    Dim gintDataArmorDef(13) As Integer
    Dim gintDataArmorStr(13) As Integer
    Dim gintDataArmorLevel(13) As Integer
    Dim gstrDataHelmetName(13) As String
    Dim gintDataHelmetDef(13) As Integer
    Dim gintDataHelmetStr(13) As Integer
    Dim gintDataHelmetLevel(13) As Integer
    Dim gstrDataShieldName(13) As String
    Dim gintDataShieldDef(13) As Integer
    Dim gintDataShieldStr(13) As Integer
    Dim gintDataShieldBlock(13) As Integer
    Dim gintDataShieldLevel(13) As Integer
    Dim gstrDataItemName(18) As String
    Dim gintDataItemHeal(18) As Integer
    Dim gintDataItemMana(18) As Integer
    Dim gintDataItemCure(18) As Integer
    Dim gintDataItemLevel(18) As Integer
    Dim gstrDataMagicName(63) As String
    Dim gstrDataMagicStat(63) As String
    Dim gintDataMagicMin(63) As Integer
    Dim gintDataMagicMax(63) As Integer
    Dim gintDataMagicLevel(63) As Integer
    Dim gstrDataSpecialName(25) As String
    Dim gintDataSpecialCat(25) As Integer
    Dim gstrDataSpecialType(25) As String
    Dim gintDataSpecialMagic(25) As Integer
    Dim gstrDataSpecialModT(25, 5) As String
    Dim gintDataSpecialMod(25, 5) As Integer
    Dim gstrDataSkillName(32) As String
    Dim gstrDataSkillDmgType(32) As String
    Dim gintDataSkillDmg(32) As Integer
    Dim gintDataSkillDmgLvl(32) As Integer
    Dim gintDataSkillMana(32) As Integer
    Dim gintDataSkillManaLvl(32) As Integer
    Dim gstrDataSkillMagic(32) As String
    Dim gintDataSkillMagicNum(32) As Integer
    ''' <summary>
    ''' Declared As Single, so this per-level value can be fractional, unlike its Integer
    ''' neighbours.
    ''' </summary>
    Dim gintDataSkillMagicNumLvl(32) As Single
    Dim gstrDataSkillReqSkill(32) As String
    Dim gintDataSkillReqWis(32) As Integer
    Dim gintDataSkillRange(32) As Integer
    Dim gintDataSkillRadius(32) As Integer
    Dim gstrDataSkillRace(32) As String
    ''' <summary>
    ''' Static monster templates share bound 69, while live monsters below share bound 50; the two
    ''' sets have matching fields but separate indices.
    ''' </summary>
    Dim gstrDataMonsterName(69) As String
    Dim gstrDataMonsterRace(69) As String
    Dim gintDataMonsterLife(69) As Integer
    Dim gintDataMonsterMana(69) As Integer
    Dim gintDataMonsterExp(69) As Integer
    Dim gintDataMonsterDex(69) As Integer
    Dim gintDataMonsterMinDmg(69) As Integer
    Dim gintDataMonsterMaxDmg(69) As Integer
    Dim gintDataMonsterDef(69) As Integer
    Dim gintDataMonsterBlock(69) As Integer
    Dim gintDataMonsterRange(69) As Integer
    Dim gintDataMonsterAbs(69) As Integer
    Dim gintDataMonsterFire(69) As Integer
    Dim gintDataMonsterIce(69) As Integer
    Dim gintDataMonsterLit(69) As Integer
    Dim gintDataMonsterPois(69) As Integer
    Dim gintDataMonsterMoves(69) As Integer
    Dim gstrDataMonsterSkill(69) As String
    Dim gintDataMonsterSkillLvl(69) As Integer
    Dim gintDataMonsterDropPercent(69) As Integer
    Dim gstrDataMonsterDrop(69) As String
    Dim gintDataMonsterHostile(69) As Integer
    Dim gintDataMonsterLevel(69) As Integer
    Dim gstrMonsterName(50) As String
    Dim gintMonsterLife(50) As Integer
    Dim gintMonsterMana(50) As Integer
    Dim gintMonsterExp(50) As Integer
    Dim gintMonsterDex(50) As Integer
    Dim gintMonsterMinDmg(50) As Integer
    Dim gintMonsterMaxDmg(50) As Integer
    Dim gintMonsterDef(50) As Integer
    Dim gintMonsterBlock(50) As Integer
    Dim gintMonsterRange(50) As Integer
    Dim gintMonsterAbs(50) As Integer
    Dim gintMonsterFire(50) As Integer
    Dim gintMonsterIce(50) As Integer
    Dim gintMonsterLit(50) As Integer
    Dim gintMonsterPois(50) As Integer
    Dim gintMonsterMoves(50) As Integer
    Dim gstrMonsterSkill(50) As String
    Dim gintMonsterSkillLvl(50) As Integer
    Dim gintMonsterDropPercent(50) As Integer
    Dim gstrMonsterDrop(50) As String
    Dim gintMonsterHostile(50) As Integer
    Dim gintMonsterX(50) As Integer
    Dim gintMonsterY(50) As Integer
    ''' <summary>
    ''' Each live monster gets a row of 11 status slots, bound 10, the same width as gintStatus.
    ''' </summary>
    Dim gintMonsterStatus(50, 10) As Integer
    Dim gintMonsterStatusNum(50, 10) As Integer
    Dim gstrMonsterWant(50) As String
    Dim gintMonsterMeet(50) As Integer
    Dim gintUsed(11, 11) As Integer
    Dim gintUsedPic(11, 11) As Integer
    Dim gintMapUsed(100, 100) As Integer
    Dim gintMapSeen(100, 100) As Integer

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for dialogs and the clipboard. Run returns
    ''' only after this form closes.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New frmMain)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; the finalizer path skips
        ' them.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Always called, so the base form releases its own handles whichever path was taken.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
