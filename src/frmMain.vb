Option Strict On
Option Explicit On 
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The Windows Form Designer rewrites this region when the form is edited, so hand changes here
    ''' may be lost.
    ''' </summary>
    Friend WithEvents ImageAction As System.Windows.Forms.ImageList
    ''' <summary>
    ''' A WinForms MenuItem does not flip its Checked property when it is clicked, so any check mark
    ''' on this item, or on the other mnuIgnore and mnuAuto items, shows only what a Click handler
    ''' sets.
    ''' </summary>
    Friend WithEvents mnuIgnoreTrade As System.Windows.Forms.MenuItem
    Friend WithEvents btnMap As System.Windows.Forms.Button
    Friend WithEvents mnuIgnorePotions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMiniMap As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAction As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIgnorePlainItems As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIgnoreChat As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A single HelpProvider serves every control it is given help strings or a help file for, and
    ''' shows that help when the user presses F1 while that control has focus.
    ''' </summary>
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAutoAttack As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents lblRace As System.Windows.Forms.Label
    ''' <summary>
    ''' ImageList numbers its images from 0, and reading Images with an index outside 0 to Count - 1
    ''' throws ArgumentOutOfRangeException. The same holds for ImageAction, BackList and the
    ''' Monsters lists.
    ''' </summary>
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents mnuAutoTurn As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' One ToolTip component holds the tip text for many controls, each set by calling SetToolTip
    ''' with that control.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnAttack As System.Windows.Forms.Button

#End Region

    ''' <summary>
    ''' Integer fields of the form start at 0, and String fields start as Nothing, until code
    ''' assigns them. Being Private, they can be reached from every partial part of frmMain but not
    ''' from other classes.
    ''' </summary>
    Private gintDifficulty As Integer
    Private gintTurns As Integer
    Private gintFloor As Integer
    Private gintX As Integer
    Private gintY As Integer
    ''' <summary>
    ''' VB's = operator and Len treat a String that is Nothing like an empty string, but calling an
    ''' instance member such as Trim or Length on Nothing throws NullReferenceException.
    ''' </summary>
    Private gstrName As String
    Private gstrSex As String
    Private gstrRace As String
    Private gintCLevel As Integer
    ''' <summary>
    ''' By default VB checks integer overflow, so adding past 2,147,483,647 throws OverflowException
    ''' instead of wrapping. This holds unless the project turns integer overflow checks off.
    ''' </summary>
    Private gintExp As Integer
    ''' <summary>
    ''' Under Option Strict On, assigning a Double, Long or String here needs an explicit conversion
    ''' such as CInt. CInt rounds halves to the nearest even number: CInt(2.5) is 2 and CInt(3.5) is
    ''' 4.
    ''' </summary>
    Private gintNextLevel As Integer
    Private gintLife As Integer
    Private gintMaxLifeMagic As Integer
    ''' <summary>
    ''' While this field is still 0, dividing by it with "/" gives a Double of NaN or Infinity, and
    ''' CInt of either throws OverflowException. Dividing by it with "\" throws
    ''' DivideByZeroException instead.
    ''' </summary>
    Private gintMaxLife As Integer
    Private gintMana As Integer
    Private gintMaxManaMagic As Integer
    Private gintMaxMana As Integer
    ''' <summary>
    ''' Under Option Strict On, "/" returns Double and needs CInt to be stored back here. "\"
    ''' divides integers and truncates toward zero: 7 \ 2 = 3 and -7 \ 2 = -3.
    ''' </summary>
    Private gintStr As Integer
    Private gintDex As Integer
    Private gintVit As Integer
    Private gintWis As Integer
    Private gintCha As Integer
    Private gintStrMagic As Integer
    Private gintDexMagic As Integer
    Private gintVitMagic As Integer
    Private gintWisMagic As Integer
    Private gintChaMagic As Integer
    Private gstrWeapon As String
    Private gintWMinDmg As Integer
    Private gintWMaxDmg As Integer
    Private gstrWType As String
    Private gintWMagic As Integer
    Private gstrArmor As String
    Private gintADef As Integer
    Private gstrAType As String
    Private gintAMagic As Integer
    Private gstrHelmet As String
    Private gintHDef As Integer
    Private gstrHType As String
    Private gintHMagic As Integer
    Private gstrShield As String
    Private gintSDef As Integer
    Private gintSBlock As Integer
    Private gstrSType As String
    Private gintSMagic As Integer
    Private gintMoves As Integer
    Private gintMovesMagic As Integer
    Private gintPlusSkills As Integer
    Private gintMagicFind As Integer
    Private gintMinDmg As Integer
    Private gintMaxDmg As Integer
    Private gintRange As Integer
    Private gintDefense As Integer
    Private gintBlock As Integer
    Private gintFireRes As Integer
    Private gintIceRes As Integer
    Private gintLitRes As Integer
    Private gintPoisRes As Integer
    Private gintDmgRes As Integer
    ''' <summary>
    ''' Mod keeps the sign of its left operand, so stepping one of these counters below zero and
    ''' wrapping it with Mod gives -1 Mod 4 = -1, not 3.
    ''' </summary>
    Private intCycleWeapon As Integer
    Private intCycleArmor As Integer
    Private intCycleHelmet As Integer
    Private intCycleShield As Integer
    Private intCycleItem As Integer
    Private intCycleSkill As Integer
    Private gintTX As Integer
    Private gintTY As Integer
    ''' <summary>
    ''' Assigning a new object to a WithEvents field moves its Handles-bound handlers to that
    ''' object. Setting the field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The mnuFile items run code on Click only when a handler is bound to them, either through a
    ''' Handles clause naming the WithEvents field or through AddHandler.
    ''' </summary>
    Friend WithEvents mnuFileNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileLoad As System.Windows.Forms.MenuItem
    Friend WithEvents BackList As System.Windows.Forms.ImageList
    Friend WithEvents mnuFileSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' ComboBox.SelectedIndex is -1 while no entry is selected, and SelectedItem is then Nothing.
    ''' </summary>
    Friend WithEvents cboItem As System.Windows.Forms.ComboBox
    Friend WithEvents mnuHelpHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpNotes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents lblExp As System.Windows.Forms.Label
    Friend WithEvents lblLife As System.Windows.Forms.Label
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file. After Cancel,
    ''' FileName keeps its earlier value, so the result must be checked before that name is used.
    ''' </summary>
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblMana As System.Windows.Forms.Label
    Friend WithEvents lblWeapon As System.Windows.Forms.Label
    Friend WithEvents lblArmor As System.Windows.Forms.Label
    ''' <summary>
    ''' SaveFileDialog asks before overwriting an existing file by default, because its
    ''' OverwritePrompt property starts as True.
    ''' </summary>
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblHelmet As System.Windows.Forms.Label
    Friend WithEvents lblShield As System.Windows.Forms.Label
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents Monsters4 As System.Windows.Forms.ImageList
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents Monsters3 As System.Windows.Forms.ImageList
    Friend WithEvents btnSkill As System.Windows.Forms.Button
    Friend WithEvents lblMoves As System.Windows.Forms.Label
    Friend WithEvents btnInventory As System.Windows.Forms.Button
    Friend WithEvents Monsters2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The pic fields are separate PictureBox controls rather than an array, so a loop cannot index
    ''' them directly, and each one is reached through its own field name.
    ''' </summary>
    Friend WithEvents pic1x1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic2x1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic3x1 As System.Windows.Forms.PictureBox
    Friend WithEvents mnuTips As System.Windows.Forms.MenuItem
    Friend WithEvents pic4x1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic5x1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic6x1 As System.Windows.Forms.PictureBox
    Friend WithEvents mnuCheatStairs As System.Windows.Forms.MenuItem
    Friend WithEvents pic7x1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic8x1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic9x1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic11x1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic10x1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic9x2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic8x2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic7x2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic6x2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents pic5x2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic4x2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pic3x2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pic2x2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic1x2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic9x3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic8x3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic7x3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic6x3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic5x3 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Setting a Label's Text to Nothing shows an empty label and does not throw.
    ''' </summary>
    Friend WithEvents lblName As System.Windows.Forms.Label
End Class
