' Declares the form-wide arrays that hold grid, map, item and monster state, and supplies the
' entry point, constructor and disposal for the form.
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Visual Basic array bounds are upper indices, so this is a 12 by 12 grid indexed 0 to 11,
    ''' matching gintUsed and gintUsedPic; every element starts as Nothing until a PictureBox is
    ''' assigned.
    ''' </summary>
    Dim picPictures(11, 11) As System.Windows.Forms.PictureBox
    Dim strSave As String = "Save.dat"
    ''' <summary>
    ''' This grid holds 101 by 101 cells with indices 0 to 100, and gintMapUsed and gintMapSeen
    ''' share these bounds.
    ''' </summary>
    Dim gintLevel(100, 100) As Integer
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
    Dim gstrInventory(20) As String
    Dim gintItemCategory(20) As String
    Dim gstrItemType(20) As String
    Dim gintItemMagic(20) As Integer
    Dim gstrItemModType(20, 5) As String
    Dim gintItemMod(20, 5) As Integer
    Dim gintSkill(32) As Integer
    ''' <summary>
    ''' Each monster array has upper bound 50, giving 51 slots, so one index selects the matching
    ''' entry in all of them; the status arrays add a second index from 0 to 10.
    ''' </summary>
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
    ''' Windows Forms requires STAThread, and Run blocks on the message loop until the form closes.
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
        ' Components are released only on an explicit dispose, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
