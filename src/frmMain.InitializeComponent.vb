Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim AppSettingsReader1 As System.Configuration.AppSettingsReader
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        AppSettingsReader1 = New System.Configuration.AppSettingsReader
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuFileNew = New System.Windows.Forms.MenuItem
        Me.mnuFileLoad = New System.Windows.Forms.MenuItem
        Me.mnuFileSave = New System.Windows.Forms.MenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.MenuItem
        Me.mnuFileExit = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuGameAttack = New System.Windows.Forms.MenuItem
        Me.mnuAction = New System.Windows.Forms.MenuItem
        Me.mnuGameSkill = New System.Windows.Forms.MenuItem
        Me.mnuGameUnSkill = New System.Windows.Forms.MenuItem
        Me.mnuGameView = New System.Windows.Forms.MenuItem
        Me.mnuUseItem = New System.Windows.Forms.MenuItem
        Me.mnuDropItem = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuWeapon = New System.Windows.Forms.MenuItem
        Me.mnuArmor = New System.Windows.Forms.MenuItem
        Me.mnuHelmet = New System.Windows.Forms.MenuItem
        Me.mnuShield = New System.Windows.Forms.MenuItem
        Me.mnuItem = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuMiniMap = New System.Windows.Forms.MenuItem
        Me.mnuGameFloor = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.mnuAutoTurn = New System.Windows.Forms.MenuItem
        Me.mnuAutoAttack = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuIgnorePlainItems = New System.Windows.Forms.MenuItem
        Me.mnuIgnoreTrade = New System.Windows.Forms.MenuItem
        Me.mnuIgnorePotions = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuIgnoreChat = New System.Windows.Forms.MenuItem
        Me.mnuCheat = New System.Windows.Forms.MenuItem
        Me.mnuCheatEnable = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuTransform = New System.Windows.Forms.MenuItem
        Me.mnuCheatStairs = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuHelpHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpInfo = New System.Windows.Forms.MenuItem
        Me.mnuTips = New System.Windows.Forms.MenuItem
        Me.mnuHelpNotes = New System.Windows.Forms.MenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuHelpReset = New System.Windows.Forms.MenuItem
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.pic1x1 = New System.Windows.Forms.PictureBox
        Me.pic2x1 = New System.Windows.Forms.PictureBox
        Me.pic3x1 = New System.Windows.Forms.PictureBox
        Me.pic4x1 = New System.Windows.Forms.PictureBox
        Me.pic5x1 = New System.Windows.Forms.PictureBox
        Me.pic6x1 = New System.Windows.Forms.PictureBox
        Me.pic7x1 = New System.Windows.Forms.PictureBox
        Me.pic8x1 = New System.Windows.Forms.PictureBox
        Me.pic9x1 = New System.Windows.Forms.PictureBox
        Me.pic9x2 = New System.Windows.Forms.PictureBox
        Me.pic8x2 = New System.Windows.Forms.PictureBox
        Me.pic7x2 = New System.Windows.Forms.PictureBox
        Me.pic6x2 = New System.Windows.Forms.PictureBox
        Me.pic5x2 = New System.Windows.Forms.PictureBox
        Me.pic4x2 = New System.Windows.Forms.PictureBox
        Me.pic3x2 = New System.Windows.Forms.PictureBox
        Me.pic2x2 = New System.Windows.Forms.PictureBox
        Me.pic1x2 = New System.Windows.Forms.PictureBox
        Me.pic9x3 = New System.Windows.Forms.PictureBox
        Me.pic8x3 = New System.Windows.Forms.PictureBox
        Me.pic7x3 = New System.Windows.Forms.PictureBox
        Me.pic6x3 = New System.Windows.Forms.PictureBox
        Me.pic5x3 = New System.Windows.Forms.PictureBox
        Me.pic4x3 = New System.Windows.Forms.PictureBox
        Me.pic3x3 = New System.Windows.Forms.PictureBox
        Me.pic2x3 = New System.Windows.Forms.PictureBox
        Me.pic1x3 = New System.Windows.Forms.PictureBox
        Me.pic9x4 = New System.Windows.Forms.PictureBox
        Me.pic8x4 = New System.Windows.Forms.PictureBox
        Me.pic7x4 = New System.Windows.Forms.PictureBox
        Me.pic6x4 = New System.Windows.Forms.PictureBox
        Me.pic5x4 = New System.Windows.Forms.PictureBox
        Me.pic4x4 = New System.Windows.Forms.PictureBox
        Me.pic3x4 = New System.Windows.Forms.PictureBox
        Me.pic2x4 = New System.Windows.Forms.PictureBox
        Me.pic1x4 = New System.Windows.Forms.PictureBox
        Me.pic9x5 = New System.Windows.Forms.PictureBox
        Me.pic8x5 = New System.Windows.Forms.PictureBox
        Me.pic7x5 = New System.Windows.Forms.PictureBox
        Me.pic6x5 = New System.Windows.Forms.PictureBox
        Me.pic5x5 = New System.Windows.Forms.PictureBox
        Me.pic4x5 = New System.Windows.Forms.PictureBox
        Me.pic3x5 = New System.Windows.Forms.PictureBox
        Me.pic2x5 = New System.Windows.Forms.PictureBox
        Me.pic1x5 = New System.Windows.Forms.PictureBox
        Me.pic9x9 = New System.Windows.Forms.PictureBox
        Me.pic8x9 = New System.Windows.Forms.PictureBox
        Me.pic7x9 = New System.Windows.Forms.PictureBox
        Me.pic6x9 = New System.Windows.Forms.PictureBox
        Me.pic5x9 = New System.Windows.Forms.PictureBox
        Me.pic4x9 = New System.Windows.Forms.PictureBox
        Me.pic3x9 = New System.Windows.Forms.PictureBox
        Me.pic2x9 = New System.Windows.Forms.PictureBox
        Me.pic1x9 = New System.Windows.Forms.PictureBox
        Me.pic9x8 = New System.Windows.Forms.PictureBox
        Me.pic8x8 = New System.Windows.Forms.PictureBox
        Me.pic7x8 = New System.Windows.Forms.PictureBox
        Me.pic6x8 = New System.Windows.Forms.PictureBox
        Me.pic5x8 = New System.Windows.Forms.PictureBox
        Me.pic4x8 = New System.Windows.Forms.PictureBox
        Me.pic3x8 = New System.Windows.Forms.PictureBox
        Me.pic2x8 = New System.Windows.Forms.PictureBox
        Me.pic1x8 = New System.Windows.Forms.PictureBox
        Me.pic9x7 = New System.Windows.Forms.PictureBox
        Me.pic8x7 = New System.Windows.Forms.PictureBox
        Me.pic7x7 = New System.Windows.Forms.PictureBox
        Me.pic6x7 = New System.Windows.Forms.PictureBox
        Me.pic5x7 = New System.Windows.Forms.PictureBox
        Me.pic4x7 = New System.Windows.Forms.PictureBox
        Me.pic3x7 = New System.Windows.Forms.PictureBox
        Me.pic2x7 = New System.Windows.Forms.PictureBox
        Me.pic1x7 = New System.Windows.Forms.PictureBox
        Me.pic9x6 = New System.Windows.Forms.PictureBox
        Me.pic8x6 = New System.Windows.Forms.PictureBox
        Me.pic7x6 = New System.Windows.Forms.PictureBox
        Me.pic6x6 = New System.Windows.Forms.PictureBox
        Me.pic5x6 = New System.Windows.Forms.PictureBox
        Me.pic4x6 = New System.Windows.Forms.PictureBox
        Me.pic3x6 = New System.Windows.Forms.PictureBox
        Me.pic2x6 = New System.Windows.Forms.PictureBox
        Me.pic1x6 = New System.Windows.Forms.PictureBox
        Me.pic9x10 = New System.Windows.Forms.PictureBox
        Me.pic8x10 = New System.Windows.Forms.PictureBox
        Me.pic7x10 = New System.Windows.Forms.PictureBox
        Me.pic6x10 = New System.Windows.Forms.PictureBox
        Me.pic5x10 = New System.Windows.Forms.PictureBox
        Me.pic4x10 = New System.Windows.Forms.PictureBox
        Me.pic3x10 = New System.Windows.Forms.PictureBox
        Me.pic2x10 = New System.Windows.Forms.PictureBox
        Me.pic1x10 = New System.Windows.Forms.PictureBox
        Me.pic9x11 = New System.Windows.Forms.PictureBox
        Me.pic8x11 = New System.Windows.Forms.PictureBox
        Me.pic7x11 = New System.Windows.Forms.PictureBox
        Me.pic6x11 = New System.Windows.Forms.PictureBox
        Me.pic5x11 = New System.Windows.Forms.PictureBox
        Me.pic4x11 = New System.Windows.Forms.PictureBox
        Me.pic3x11 = New System.Windows.Forms.PictureBox
        Me.pic2x11 = New System.Windows.Forms.PictureBox
        Me.pic1x11 = New System.Windows.Forms.PictureBox
        Me.pic11x11 = New System.Windows.Forms.PictureBox
        Me.pic10x11 = New System.Windows.Forms.PictureBox
        Me.pic11x10 = New System.Windows.Forms.PictureBox
        Me.pic10x10 = New System.Windows.Forms.PictureBox
        Me.pic11x9 = New System.Windows.Forms.PictureBox
        Me.pic10x9 = New System.Windows.Forms.PictureBox
        Me.pic11x8 = New System.Windows.Forms.PictureBox
        Me.pic10x8 = New System.Windows.Forms.PictureBox
        Me.pic11x7 = New System.Windows.Forms.PictureBox
        Me.pic10x7 = New System.Windows.Forms.PictureBox
        Me.pic11x6 = New System.Windows.Forms.PictureBox
        Me.pic10x6 = New System.Windows.Forms.PictureBox
        Me.pic11x5 = New System.Windows.Forms.PictureBox
        Me.pic10x5 = New System.Windows.Forms.PictureBox
        Me.pic11x4 = New System.Windows.Forms.PictureBox
        Me.pic10x4 = New System.Windows.Forms.PictureBox
        Me.pic11x3 = New System.Windows.Forms.PictureBox
        Me.pic10x3 = New System.Windows.Forms.PictureBox
        Me.pic11x2 = New System.Windows.Forms.PictureBox
        Me.pic10x2 = New System.Windows.Forms.PictureBox
        Me.pic11x1 = New System.Windows.Forms.PictureBox
        Me.pic10x1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblRace = New System.Windows.Forms.Label
        Me.lblLevel = New System.Windows.Forms.Label
        Me.lblExp = New System.Windows.Forms.Label
        Me.lblLife = New System.Windows.Forms.Label
        Me.lblMana = New System.Windows.Forms.Label
        Me.lblWeapon = New System.Windows.Forms.Label
        Me.lblArmor = New System.Windows.Forms.Label
        Me.lblHelmet = New System.Windows.Forms.Label
        Me.lblShield = New System.Windows.Forms.Label
        Me.btnUp = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnLeft = New System.Windows.Forms.Button
        Me.btnRight = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAttack = New System.Windows.Forms.Button
        Me.btnSkill = New System.Windows.Forms.Button
        Me.lblMoves = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnEndTurn = New System.Windows.Forms.Button
        Me.lblFireRes = New System.Windows.Forms.Label
        Me.lblIceRes = New System.Windows.Forms.Label
        Me.lblLitRes = New System.Windows.Forms.Label
        Me.lblPoisRes = New System.Windows.Forms.Label
        Me.lblFloor = New System.Windows.Forms.Label
        Me.lblX = New System.Windows.Forms.Label
        Me.lblY = New System.Windows.Forms.Label
        Me.btnWeapon = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnArmor = New System.Windows.Forms.Button
        Me.btnHelmet = New System.Windows.Forms.Button
        Me.btnShield = New System.Windows.Forms.Button
        Me.btnCycleItem = New System.Windows.Forms.Button
        Me.btnInventory = New System.Windows.Forms.Button
        Me.lblSX = New System.Windows.Forms.Label
        Me.lblSY = New System.Windows.Forms.Label
        Me.btnUseItem = New System.Windows.Forms.Button
        Me.btnDrop = New System.Windows.Forms.Button
        Me.Monsters = New System.Windows.Forms.ImageList(Me.components)
        Me.lblDefense = New System.Windows.Forms.Label
        Me.lblDmg = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblM1 = New System.Windows.Forms.Label
        Me.lblM2 = New System.Windows.Forms.Label
        Me.lblM3 = New System.Windows.Forms.Label
        Me.lblM4 = New System.Windows.Forms.Label
        Me.lblM5 = New System.Windows.Forms.Label
        Me.lblM6 = New System.Windows.Forms.Label
        Me.lblM7 = New System.Windows.Forms.Label
        Me.lblM8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Monsters2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Monsters3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Monsters4 = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.cboItem = New System.Windows.Forms.ComboBox
        Me.BackList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnMap = New System.Windows.Forms.Button
        Me.ImageAction = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAction = New System.Windows.Forms.Button
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem6, Me.MenuItem12, Me.mnuCheat, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileNew, Me.mnuFileLoad, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Index = 0
        Me.mnuFileNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuFileNew.Text = "&New"
        '
        'mnuFileLoad
        '
        Me.mnuFileLoad.Index = 1
        Me.mnuFileLoad.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Me.mnuFileLoad.Text = "&Load"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Index = 2
        Me.mnuFileSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Index = 3
        Me.mnuFileSaveAs.Text = "Save &As"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 4
        Me.mnuFileExit.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuFileExit.Text = "E&xit"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGameAttack, Me.mnuAction, Me.mnuGameSkill, Me.mnuGameUnSkill, Me.mnuGameView, Me.mnuUseItem, Me.mnuDropItem, Me.MenuItem8, Me.mnuWeapon, Me.mnuArmor, Me.mnuHelmet, Me.mnuShield, Me.mnuItem, Me.MenuItem4, Me.mnuMiniMap, Me.mnuGameFloor})
        Me.MenuItem6.Text = "&Game"
        '
        'mnuGameAttack
        '
        Me.mnuGameAttack.Index = 0
        Me.mnuGameAttack.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnuGameAttack.Text = "&Attack"
        '
        'mnuAction
        '
        Me.mnuAction.Index = 1
        Me.mnuAction.Text = "Action"
        '
        'mnuGameSkill
        '
        Me.mnuGameSkill.Index = 2
        Me.mnuGameSkill.Shortcut = System.Windows.Forms.Shortcut.F6
        Me.mnuGameSkill.Text = "&Skill"
        '
        'mnuGameUnSkill
        '
        Me.mnuGameUnSkill.Index = 3
        Me.mnuGameUnSkill.Shortcut = System.Windows.Forms.Shortcut.ShiftF6
        Me.mnuGameUnSkill.Text = "Unselect S&kill"
        '
        'mnuGameView
        '
        Me.mnuGameView.Index = 4
        Me.mnuGameView.Shortcut = System.Windows.Forms.Shortcut.F7
        Me.mnuGameView.Text = "&View"
        '
        'mnuUseItem
        '
        Me.mnuUseItem.Index = 5
        Me.mnuUseItem.Shortcut = System.Windows.Forms.Shortcut.F9
        Me.mnuUseItem.Text = "&Use Item"
        '
        'mnuDropItem
        '
        Me.mnuDropItem.Index = 6
        Me.mnuDropItem.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.mnuDropItem.Text = "&Drop Item"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 7
        Me.MenuItem8.Text = "-"
        '
        'mnuWeapon
        '
        Me.mnuWeapon.Index = 8
        Me.mnuWeapon.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        Me.mnuWeapon.Text = "Switch &Weapon"
        '
        'mnuArmor
        '
        Me.mnuArmor.Index = 9
        Me.mnuArmor.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuArmor.Text = "Switch A&rmor"
        '
        'mnuHelmet
        '
        Me.mnuHelmet.Index = 10
        Me.mnuHelmet.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        Me.mnuHelmet.Text = "Switch &Helmet"
        '
        'mnuShield
        '
        Me.mnuShield.Index = 11
        Me.mnuShield.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.mnuShield.Text = "Switch Shi&eld"
        '
        'mnuItem
        '
        Me.mnuItem.Index = 12
        Me.mnuItem.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.mnuItem.Text = "Switch &Item"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 13
        Me.MenuItem4.Text = "-"
        '
        'mnuMiniMap
        '
        Me.mnuMiniMap.Index = 14
        Me.mnuMiniMap.Text = "Mini-map"
        '
        'mnuGameFloor
        '
        Me.mnuGameFloor.Enabled = False
        Me.mnuGameFloor.Index = 15
        Me.mnuGameFloor.Shortcut = System.Windows.Forms.Shortcut.F8
        Me.mnuGameFloor.Text = "&Floor"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 2
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAutoTurn, Me.mnuAutoAttack, Me.MenuItem5, Me.mnuIgnorePlainItems, Me.mnuIgnoreTrade, Me.mnuIgnorePotions, Me.MenuItem10, Me.mnuIgnoreChat})
        Me.MenuItem12.Text = "&Options"
        '
        'mnuAutoTurn
        '
        Me.mnuAutoTurn.Index = 0
        Me.mnuAutoTurn.Shortcut = System.Windows.Forms.Shortcut.CtrlF1
        Me.mnuAutoTurn.Text = "Auto Turn"
        '
        'mnuAutoAttack
        '
        Me.mnuAutoAttack.Index = 1
        Me.mnuAutoAttack.Shortcut = System.Windows.Forms.Shortcut.CtrlF2
        Me.mnuAutoAttack.Text = "Auto Attack"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "-"
        '
        'mnuIgnorePlainItems
        '
        Me.mnuIgnorePlainItems.Index = 3
        Me.mnuIgnorePlainItems.Shortcut = System.Windows.Forms.Shortcut.CtrlF3
        Me.mnuIgnorePlainItems.Text = "Ignore Plain Arms"
        '
        'mnuIgnoreTrade
        '
        Me.mnuIgnoreTrade.Index = 4
        Me.mnuIgnoreTrade.Shortcut = System.Windows.Forms.Shortcut.CtrlF4
        Me.mnuIgnoreTrade.Text = "Ignore Tradeables"
        '
        'mnuIgnorePotions
        '
        Me.mnuIgnorePotions.Index = 5
        Me.mnuIgnorePotions.Shortcut = System.Windows.Forms.Shortcut.CtrlF5
        Me.mnuIgnorePotions.Text = "Ignore Potions"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 6
        Me.MenuItem10.Text = "-"
        '
        'mnuIgnoreChat
        '
        Me.mnuIgnoreChat.Index = 7
        Me.mnuIgnoreChat.Shortcut = System.Windows.Forms.Shortcut.CtrlF6
        Me.mnuIgnoreChat.Text = "Ignore Chat"
        '
        'mnuCheat
        '
        Me.mnuCheat.Index = 3
        Me.mnuCheat.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCheatEnable, Me.MenuItem9, Me.mnuTransform, Me.mnuCheatStairs})
        Me.mnuCheat.Text = "&Cheat"
        '
        'mnuCheatEnable
        '
        Me.mnuCheatEnable.Index = 0
        Me.mnuCheatEnable.Text = "&Enable Cheat"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "-"
        Me.MenuItem9.Visible = False
        '
        'mnuTransform
        '
        Me.mnuTransform.Enabled = False
        Me.mnuTransform.Index = 2
        Me.mnuTransform.Text = "&Character Stats"
        Me.mnuTransform.Visible = False
        '
        'mnuCheatStairs
        '
        Me.mnuCheatStairs.Enabled = False
        Me.mnuCheatStairs.Index = 3
        Me.mnuCheatStairs.Shortcut = System.Windows.Forms.Shortcut.CtrlM
        Me.mnuCheatStairs.Text = "&Show Map"
        Me.mnuCheatStairs.Visible = False
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpHelp, Me.mnuHelpInfo, Me.mnuTips, Me.mnuHelpNotes, Me.mnuHelpAbout, Me.MenuItem3, Me.mnuHelpReset})
        Me.MenuItem2.Text = "&Help"
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Index = 0
        Me.mnuHelpHelp.Text = "&Help"
        '
        'mnuHelpInfo
        '
        Me.mnuHelpInfo.Index = 1
        Me.mnuHelpInfo.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.mnuHelpInfo.Text = "&Infopedia"
        '
        'mnuTips
        '
        Me.mnuTips.Index = 2
        Me.mnuTips.Text = "&Tips"
        '
        'mnuHelpNotes
        '
        Me.mnuHelpNotes.Index = 3
        Me.mnuHelpNotes.Text = "&Notes"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Index = 4
        Me.mnuHelpAbout.Text = "&About"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.Text = "-"
        Me.MenuItem3.Visible = False
        '
        'mnuHelpReset
        '
        Me.mnuHelpReset.Enabled = False
        Me.mnuHelpReset.Index = 6
        Me.mnuHelpReset.Text = "&Reset"
        Me.mnuHelpReset.Visible = False
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'pic1x1
        '
        Me.pic1x1.BackColor = System.Drawing.Color.Transparent
        Me.pic1x1.Location = New System.Drawing.Point(128, 0)
        Me.pic1x1.Name = "pic1x1"
        Me.pic1x1.Size = New System.Drawing.Size(32, 32)
        Me.pic1x1.TabIndex = 0
        Me.pic1x1.TabStop = False
        '
        'pic2x1
        '
        Me.pic2x1.BackColor = System.Drawing.Color.Transparent
        Me.pic2x1.Location = New System.Drawing.Point(160, 0)
        Me.pic2x1.Name = "pic2x1"
        Me.pic2x1.Size = New System.Drawing.Size(32, 32)
        Me.pic2x1.TabIndex = 1
        Me.pic2x1.TabStop = False
        '
        'pic3x1
        '
        Me.pic3x1.BackColor = System.Drawing.Color.Transparent
        Me.pic3x1.Location = New System.Drawing.Point(192, 0)
        Me.pic3x1.Name = "pic3x1"
        Me.pic3x1.Size = New System.Drawing.Size(32, 32)
        Me.pic3x1.TabIndex = 2
        Me.pic3x1.TabStop = False
        '
        'pic4x1
        '
        Me.pic4x1.BackColor = System.Drawing.Color.Transparent
        Me.pic4x1.Location = New System.Drawing.Point(224, 0)
        Me.pic4x1.Name = "pic4x1"
        Me.pic4x1.Size = New System.Drawing.Size(32, 32)
        Me.pic4x1.TabIndex = 3
        Me.pic4x1.TabStop = False
        '
        'pic5x1
        '
        Me.pic5x1.BackColor = System.Drawing.Color.Transparent
        Me.pic5x1.Location = New System.Drawing.Point(256, 0)
        Me.pic5x1.Name = "pic5x1"
        Me.pic5x1.Size = New System.Drawing.Size(32, 32)
        Me.pic5x1.TabIndex = 4
        Me.pic5x1.TabStop = False
        '
        'pic6x1
        '
        Me.pic6x1.BackColor = System.Drawing.Color.Transparent
        Me.pic6x1.Location = New System.Drawing.Point(288, 0)
        Me.pic6x1.Name = "pic6x1"
        Me.pic6x1.Size = New System.Drawing.Size(32, 32)
        Me.pic6x1.TabIndex = 5
        Me.pic6x1.TabStop = False
        '
        'pic7x1
        '
        Me.pic7x1.BackColor = System.Drawing.Color.Transparent
        Me.pic7x1.Location = New System.Drawing.Point(320, 0)
        Me.pic7x1.Name = "pic7x1"
        Me.pic7x1.Size = New System.Drawing.Size(32, 32)
        Me.pic7x1.TabIndex = 6
        Me.pic7x1.TabStop = False
        '
        'pic8x1
        '
        Me.pic8x1.BackColor = System.Drawing.Color.Transparent
        Me.pic8x1.Location = New System.Drawing.Point(352, 0)
        Me.pic8x1.Name = "pic8x1"
        Me.pic8x1.Size = New System.Drawing.Size(32, 32)
        Me.pic8x1.TabIndex = 7
        Me.pic8x1.TabStop = False
        '
        'pic9x1
        '
        Me.pic9x1.BackColor = System.Drawing.Color.Transparent
        Me.pic9x1.Location = New System.Drawing.Point(384, 0)
        Me.pic9x1.Name = "pic9x1"
        Me.pic9x1.Size = New System.Drawing.Size(32, 32)
        Me.pic9x1.TabIndex = 8
        Me.pic9x1.TabStop = False
        '
        'pic9x2
        '
        Me.pic9x2.BackColor = System.Drawing.Color.Transparent
        Me.pic9x2.Location = New System.Drawing.Point(384, 32)
        Me.pic9x2.Name = "pic9x2"
        Me.pic9x2.Size = New System.Drawing.Size(32, 32)
        Me.pic9x2.TabIndex = 18
        Me.pic9x2.TabStop = False
        '
        'pic8x2
        '
        Me.pic8x2.BackColor = System.Drawing.Color.Transparent
        Me.pic8x2.Location = New System.Drawing.Point(352, 32)
        Me.pic8x2.Name = "pic8x2"
        Me.pic8x2.Size = New System.Drawing.Size(32, 32)
        Me.pic8x2.TabIndex = 17
        Me.pic8x2.TabStop = False
        '
        'pic7x2
        '
        Me.pic7x2.BackColor = System.Drawing.Color.Transparent
        Me.pic7x2.Location = New System.Drawing.Point(320, 32)
        Me.pic7x2.Name = "pic7x2"
        Me.pic7x2.Size = New System.Drawing.Size(32, 32)
        Me.pic7x2.TabIndex = 16
        Me.pic7x2.TabStop = False
        '
        'pic6x2
        '
        Me.pic6x2.BackColor = System.Drawing.Color.Transparent
        Me.pic6x2.Location = New System.Drawing.Point(288, 32)
        Me.pic6x2.Name = "pic6x2"
        Me.pic6x2.Size = New System.Drawing.Size(32, 32)
        Me.pic6x2.TabIndex = 15
        Me.pic6x2.TabStop = False
        '
        'pic5x2
        '
        Me.pic5x2.BackColor = System.Drawing.Color.Transparent
        Me.pic5x2.Location = New System.Drawing.Point(256, 32)
        Me.pic5x2.Name = "pic5x2"
        Me.pic5x2.Size = New System.Drawing.Size(32, 32)
        Me.pic5x2.TabIndex = 14
        Me.pic5x2.TabStop = False
        '
        'pic4x2
        '
        Me.pic4x2.BackColor = System.Drawing.Color.Transparent
        Me.pic4x2.Location = New System.Drawing.Point(224, 32)
        Me.pic4x2.Name = "pic4x2"
        Me.pic4x2.Size = New System.Drawing.Size(32, 32)
        Me.pic4x2.TabIndex = 13
        Me.pic4x2.TabStop = False
        '
        'pic3x2
        '
        Me.pic3x2.BackColor = System.Drawing.Color.Transparent
        Me.pic3x2.Location = New System.Drawing.Point(192, 32)
        Me.pic3x2.Name = "pic3x2"
        Me.pic3x2.Size = New System.Drawing.Size(32, 32)
        Me.pic3x2.TabIndex = 12
        Me.pic3x2.TabStop = False
        '
        'pic2x2
        '
        Me.pic2x2.BackColor = System.Drawing.Color.Transparent
        Me.pic2x2.Location = New System.Drawing.Point(160, 32)
        Me.pic2x2.Name = "pic2x2"
        Me.pic2x2.Size = New System.Drawing.Size(32, 32)
        Me.pic2x2.TabIndex = 11
        Me.pic2x2.TabStop = False
        '
        'pic1x2
        '
        Me.pic1x2.BackColor = System.Drawing.Color.Transparent
        Me.pic1x2.Location = New System.Drawing.Point(128, 32)
        Me.pic1x2.Name = "pic1x2"
        Me.pic1x2.Size = New System.Drawing.Size(32, 32)
        Me.pic1x2.TabIndex = 10
        Me.pic1x2.TabStop = False
        '
        'pic9x3
        '
        Me.pic9x3.BackColor = System.Drawing.Color.Transparent
        Me.pic9x3.Location = New System.Drawing.Point(384, 64)
        Me.pic9x3.Name = "pic9x3"
        Me.pic9x3.Size = New System.Drawing.Size(32, 32)
        Me.pic9x3.TabIndex = 28
        Me.pic9x3.TabStop = False
        '
        'pic8x3
        '
        Me.pic8x3.BackColor = System.Drawing.Color.Transparent
        Me.pic8x3.Location = New System.Drawing.Point(352, 64)
        Me.pic8x3.Name = "pic8x3"
        Me.pic8x3.Size = New System.Drawing.Size(32, 32)
        Me.pic8x3.TabIndex = 27
        Me.pic8x3.TabStop = False
        '
        'pic7x3
        '
        Me.pic7x3.BackColor = System.Drawing.Color.Transparent
        Me.pic7x3.Location = New System.Drawing.Point(320, 64)
        Me.pic7x3.Name = "pic7x3"
        Me.pic7x3.Size = New System.Drawing.Size(32, 32)
        Me.pic7x3.TabIndex = 26
        Me.pic7x3.TabStop = False
        '
        'pic6x3
        '
        Me.pic6x3.BackColor = System.Drawing.Color.Transparent
        Me.pic6x3.Location = New System.Drawing.Point(288, 64)
        Me.pic6x3.Name = "pic6x3"
        Me.pic6x3.Size = New System.Drawing.Size(32, 32)
        Me.pic6x3.TabIndex = 25
        Me.pic6x3.TabStop = False
        '
        'pic5x3
        '
        Me.pic5x3.BackColor = System.Drawing.Color.Transparent
        Me.pic5x3.Location = New System.Drawing.Point(256, 64)
        Me.pic5x3.Name = "pic5x3"
        Me.pic5x3.Size = New System.Drawing.Size(32, 32)
        Me.pic5x3.TabIndex = 24
        Me.pic5x3.TabStop = False
        '
        'pic4x3
        '
        Me.pic4x3.BackColor = System.Drawing.Color.Transparent
        Me.pic4x3.Location = New System.Drawing.Point(224, 64)
        Me.pic4x3.Name = "pic4x3"
        Me.pic4x3.Size = New System.Drawing.Size(32, 32)
        Me.pic4x3.TabIndex = 23
        Me.pic4x3.TabStop = False
        '
        'pic3x3
        '
        Me.pic3x3.BackColor = System.Drawing.Color.Transparent
        Me.pic3x3.Location = New System.Drawing.Point(192, 64)
        Me.pic3x3.Name = "pic3x3"
        Me.pic3x3.Size = New System.Drawing.Size(32, 32)
        Me.pic3x3.TabIndex = 22
        Me.pic3x3.TabStop = False
        '
        'pic2x3
        '
        Me.pic2x3.BackColor = System.Drawing.Color.Transparent
        Me.pic2x3.Location = New System.Drawing.Point(160, 64)
        Me.pic2x3.Name = "pic2x3"
        Me.pic2x3.Size = New System.Drawing.Size(32, 32)
        Me.pic2x3.TabIndex = 21
        Me.pic2x3.TabStop = False
        '
        'pic1x3
        '
        Me.pic1x3.BackColor = System.Drawing.Color.Transparent
        Me.pic1x3.Location = New System.Drawing.Point(128, 64)
        Me.pic1x3.Name = "pic1x3"
        Me.pic1x3.Size = New System.Drawing.Size(32, 32)
        Me.pic1x3.TabIndex = 20
        Me.pic1x3.TabStop = False
        '
        'pic9x4
        '
        Me.pic9x4.BackColor = System.Drawing.Color.Transparent
        Me.pic9x4.Location = New System.Drawing.Point(384, 96)
        Me.pic9x4.Name = "pic9x4"
        Me.pic9x4.Size = New System.Drawing.Size(32, 32)
        Me.pic9x4.TabIndex = 38
        Me.pic9x4.TabStop = False
        '
        'pic8x4
        '
        Me.pic8x4.BackColor = System.Drawing.Color.Transparent
        Me.pic8x4.Location = New System.Drawing.Point(352, 96)
        Me.pic8x4.Name = "pic8x4"
        Me.pic8x4.Size = New System.Drawing.Size(32, 32)
        Me.pic8x4.TabIndex = 37
        Me.pic8x4.TabStop = False
        '
        'pic7x4
        '
        Me.pic7x4.BackColor = System.Drawing.Color.Transparent
        Me.pic7x4.Location = New System.Drawing.Point(320, 96)
        Me.pic7x4.Name = "pic7x4"
        Me.pic7x4.Size = New System.Drawing.Size(32, 32)
        Me.pic7x4.TabIndex = 36
        Me.pic7x4.TabStop = False
        '
        'pic6x4
        '
        Me.pic6x4.BackColor = System.Drawing.Color.Transparent
        Me.pic6x4.Location = New System.Drawing.Point(288, 96)
        Me.pic6x4.Name = "pic6x4"
        Me.pic6x4.Size = New System.Drawing.Size(32, 32)
        Me.pic6x4.TabIndex = 35
        Me.pic6x4.TabStop = False
        '
        'pic5x4
        '
        Me.pic5x4.BackColor = System.Drawing.Color.Transparent
        Me.pic5x4.Location = New System.Drawing.Point(256, 96)
        Me.pic5x4.Name = "pic5x4"
        Me.pic5x4.Size = New System.Drawing.Size(32, 32)
        Me.pic5x4.TabIndex = 34
        Me.pic5x4.TabStop = False
        '
        'pic4x4
        '
        Me.pic4x4.BackColor = System.Drawing.Color.Transparent
        Me.pic4x4.Location = New System.Drawing.Point(224, 96)
        Me.pic4x4.Name = "pic4x4"
        Me.pic4x4.Size = New System.Drawing.Size(32, 32)
        Me.pic4x4.TabIndex = 33
        Me.pic4x4.TabStop = False
        '
        'pic3x4
        '
        Me.pic3x4.BackColor = System.Drawing.Color.Transparent
        Me.pic3x4.Location = New System.Drawing.Point(192, 96)
        Me.pic3x4.Name = "pic3x4"
        Me.pic3x4.Size = New System.Drawing.Size(32, 32)
        Me.pic3x4.TabIndex = 32
        Me.pic3x4.TabStop = False
        '
        'pic2x4
        '
        Me.pic2x4.BackColor = System.Drawing.Color.Transparent
        Me.pic2x4.Location = New System.Drawing.Point(160, 96)
        Me.pic2x4.Name = "pic2x4"
        Me.pic2x4.Size = New System.Drawing.Size(32, 32)
        Me.pic2x4.TabIndex = 31
        Me.pic2x4.TabStop = False
        '
        'pic1x4
        '
        Me.pic1x4.BackColor = System.Drawing.Color.Transparent
        Me.pic1x4.Location = New System.Drawing.Point(128, 96)
        Me.pic1x4.Name = "pic1x4"
        Me.pic1x4.Size = New System.Drawing.Size(32, 32)
        Me.pic1x4.TabIndex = 30
        Me.pic1x4.TabStop = False
        '
        'pic9x5
        '
        Me.pic9x5.BackColor = System.Drawing.Color.Transparent
        Me.pic9x5.Location = New System.Drawing.Point(384, 128)
        Me.pic9x5.Name = "pic9x5"
        Me.pic9x5.Size = New System.Drawing.Size(32, 32)
        Me.pic9x5.TabIndex = 48
        Me.pic9x5.TabStop = False
        '
        'pic8x5
        '
        Me.pic8x5.BackColor = System.Drawing.Color.Transparent
        Me.pic8x5.Location = New System.Drawing.Point(352, 128)
        Me.pic8x5.Name = "pic8x5"
        Me.pic8x5.Size = New System.Drawing.Size(32, 32)
        Me.pic8x5.TabIndex = 47
        Me.pic8x5.TabStop = False
        '
        'pic7x5
        '
        Me.pic7x5.BackColor = System.Drawing.Color.Transparent
        Me.pic7x5.Location = New System.Drawing.Point(320, 128)
        Me.pic7x5.Name = "pic7x5"
        Me.pic7x5.Size = New System.Drawing.Size(32, 32)
        Me.pic7x5.TabIndex = 46
        Me.pic7x5.TabStop = False
        '
        'pic6x5
        '
        Me.pic6x5.BackColor = System.Drawing.Color.Transparent
        Me.pic6x5.Location = New System.Drawing.Point(288, 128)
        Me.pic6x5.Name = "pic6x5"
        Me.pic6x5.Size = New System.Drawing.Size(32, 32)
        Me.pic6x5.TabIndex = 45
        Me.pic6x5.TabStop = False
        '
        'pic5x5
        '
        Me.pic5x5.BackColor = System.Drawing.Color.Transparent
        Me.pic5x5.Location = New System.Drawing.Point(256, 128)
        Me.pic5x5.Name = "pic5x5"
        Me.pic5x5.Size = New System.Drawing.Size(32, 32)
        Me.pic5x5.TabIndex = 44
        Me.pic5x5.TabStop = False
        '
        'pic4x5
        '
        Me.pic4x5.BackColor = System.Drawing.Color.Transparent
        Me.pic4x5.Location = New System.Drawing.Point(224, 128)
        Me.pic4x5.Name = "pic4x5"
        Me.pic4x5.Size = New System.Drawing.Size(32, 32)
        Me.pic4x5.TabIndex = 43
        Me.pic4x5.TabStop = False
        '
        'pic3x5
        '
        Me.pic3x5.BackColor = System.Drawing.Color.Transparent
        Me.pic3x5.Location = New System.Drawing.Point(192, 128)
        Me.pic3x5.Name = "pic3x5"
        Me.pic3x5.Size = New System.Drawing.Size(32, 32)
        Me.pic3x5.TabIndex = 42
        Me.pic3x5.TabStop = False
        '
        'pic2x5
        '
        Me.pic2x5.BackColor = System.Drawing.Color.Transparent
        Me.pic2x5.Location = New System.Drawing.Point(160, 128)
        Me.pic2x5.Name = "pic2x5"
        Me.pic2x5.Size = New System.Drawing.Size(32, 32)
        Me.pic2x5.TabIndex = 41
        Me.pic2x5.TabStop = False
        '
        'pic1x5
        '
        Me.pic1x5.BackColor = System.Drawing.Color.Transparent
        Me.pic1x5.Location = New System.Drawing.Point(128, 128)
        Me.pic1x5.Name = "pic1x5"
        Me.pic1x5.Size = New System.Drawing.Size(32, 32)
        Me.pic1x5.TabIndex = 40
        Me.pic1x5.TabStop = False
        '
        'pic9x9
        '
        Me.pic9x9.BackColor = System.Drawing.Color.Transparent
        Me.pic9x9.Location = New System.Drawing.Point(384, 256)
        Me.pic9x9.Name = "pic9x9"
        Me.pic9x9.Size = New System.Drawing.Size(32, 32)
        Me.pic9x9.TabIndex = 88
        Me.pic9x9.TabStop = False
        '
        'pic8x9
        '
        Me.pic8x9.BackColor = System.Drawing.Color.Transparent
        Me.pic8x9.Location = New System.Drawing.Point(352, 256)
        Me.pic8x9.Name = "pic8x9"
        Me.pic8x9.Size = New System.Drawing.Size(32, 32)
        Me.pic8x9.TabIndex = 87
        Me.pic8x9.TabStop = False
        '
        'pic7x9
        '
        Me.pic7x9.BackColor = System.Drawing.Color.Transparent
        Me.pic7x9.Location = New System.Drawing.Point(320, 256)
        Me.pic7x9.Name = "pic7x9"
        Me.pic7x9.Size = New System.Drawing.Size(32, 32)
        Me.pic7x9.TabIndex = 86
        Me.pic7x9.TabStop = False
        '
        'pic6x9
        '
        Me.pic6x9.BackColor = System.Drawing.Color.Transparent
        Me.pic6x9.Location = New System.Drawing.Point(288, 256)
        Me.pic6x9.Name = "pic6x9"
        Me.pic6x9.Size = New System.Drawing.Size(32, 32)
        Me.pic6x9.TabIndex = 85
        Me.pic6x9.TabStop = False
        '
        'pic5x9
        '
        Me.pic5x9.BackColor = System.Drawing.Color.Transparent
        Me.pic5x9.Location = New System.Drawing.Point(256, 256)
        Me.pic5x9.Name = "pic5x9"
        Me.pic5x9.Size = New System.Drawing.Size(32, 32)
        Me.pic5x9.TabIndex = 84
        Me.pic5x9.TabStop = False
        '
        'pic4x9
        '
        Me.pic4x9.BackColor = System.Drawing.Color.Transparent
        Me.pic4x9.Location = New System.Drawing.Point(224, 256)
        Me.pic4x9.Name = "pic4x9"
        Me.pic4x9.Size = New System.Drawing.Size(32, 32)
        Me.pic4x9.TabIndex = 83
        Me.pic4x9.TabStop = False
        '
        'pic3x9
        '
        Me.pic3x9.BackColor = System.Drawing.Color.Transparent
        Me.pic3x9.Location = New System.Drawing.Point(192, 256)
        Me.pic3x9.Name = "pic3x9"
        Me.pic3x9.Size = New System.Drawing.Size(32, 32)
        Me.pic3x9.TabIndex = 82
        Me.pic3x9.TabStop = False
        '
        'pic2x9
        '
        Me.pic2x9.BackColor = System.Drawing.Color.Transparent
        Me.pic2x9.Location = New System.Drawing.Point(160, 256)
        Me.pic2x9.Name = "pic2x9"
        Me.pic2x9.Size = New System.Drawing.Size(32, 32)
        Me.pic2x9.TabIndex = 81
        Me.pic2x9.TabStop = False
        '
        'pic1x9
        '
        Me.pic1x9.BackColor = System.Drawing.Color.Transparent
        Me.pic1x9.Location = New System.Drawing.Point(128, 256)
        Me.pic1x9.Name = "pic1x9"
        Me.pic1x9.Size = New System.Drawing.Size(32, 32)
        Me.pic1x9.TabIndex = 80
        Me.pic1x9.TabStop = False
        '
        'pic9x8
        '
        Me.pic9x8.BackColor = System.Drawing.Color.Transparent
        Me.pic9x8.Location = New System.Drawing.Point(384, 224)
        Me.pic9x8.Name = "pic9x8"
        Me.pic9x8.Size = New System.Drawing.Size(32, 32)
        Me.pic9x8.TabIndex = 78
        Me.pic9x8.TabStop = False
        '
        'pic8x8
        '
        Me.pic8x8.BackColor = System.Drawing.Color.Transparent
        Me.pic8x8.Location = New System.Drawing.Point(352, 224)
        Me.pic8x8.Name = "pic8x8"
        Me.pic8x8.Size = New System.Drawing.Size(32, 32)
        Me.pic8x8.TabIndex = 77
        Me.pic8x8.TabStop = False
        '
        'pic7x8
        '
        Me.pic7x8.BackColor = System.Drawing.Color.Transparent
        Me.pic7x8.Location = New System.Drawing.Point(320, 224)
        Me.pic7x8.Name = "pic7x8"
        Me.pic7x8.Size = New System.Drawing.Size(32, 32)
        Me.pic7x8.TabIndex = 76
        Me.pic7x8.TabStop = False
        '
        'pic6x8
        '
        Me.pic6x8.BackColor = System.Drawing.Color.Transparent
        Me.pic6x8.Location = New System.Drawing.Point(288, 224)
        Me.pic6x8.Name = "pic6x8"
        Me.pic6x8.Size = New System.Drawing.Size(32, 32)
        Me.pic6x8.TabIndex = 75
        Me.pic6x8.TabStop = False
        '
        'pic5x8
        '
        Me.pic5x8.BackColor = System.Drawing.Color.Transparent
        Me.pic5x8.Location = New System.Drawing.Point(256, 224)
        Me.pic5x8.Name = "pic5x8"
        Me.pic5x8.Size = New System.Drawing.Size(32, 32)
        Me.pic5x8.TabIndex = 74
        Me.pic5x8.TabStop = False
        '
        'pic4x8
        '
        Me.pic4x8.BackColor = System.Drawing.Color.Transparent
        Me.pic4x8.Location = New System.Drawing.Point(224, 224)
        Me.pic4x8.Name = "pic4x8"
        Me.pic4x8.Size = New System.Drawing.Size(32, 32)
        Me.pic4x8.TabIndex = 73
        Me.pic4x8.TabStop = False
        '
        'pic3x8
        '
        Me.pic3x8.BackColor = System.Drawing.Color.Transparent
        Me.pic3x8.Location = New System.Drawing.Point(192, 224)
        Me.pic3x8.Name = "pic3x8"
        Me.pic3x8.Size = New System.Drawing.Size(32, 32)
        Me.pic3x8.TabIndex = 72
        Me.pic3x8.TabStop = False
        '
        'pic2x8
        '
        Me.pic2x8.BackColor = System.Drawing.Color.Transparent
        Me.pic2x8.Location = New System.Drawing.Point(160, 224)
        Me.pic2x8.Name = "pic2x8"
        Me.pic2x8.Size = New System.Drawing.Size(32, 32)
        Me.pic2x8.TabIndex = 71
        Me.pic2x8.TabStop = False
        '
        'pic1x8
        '
        Me.pic1x8.BackColor = System.Drawing.Color.Transparent
        Me.pic1x8.Location = New System.Drawing.Point(128, 224)
        Me.pic1x8.Name = "pic1x8"
        Me.pic1x8.Size = New System.Drawing.Size(32, 32)
        Me.pic1x8.TabIndex = 70
        Me.pic1x8.TabStop = False
        '
        'pic9x7
        '
        Me.pic9x7.BackColor = System.Drawing.Color.Transparent
        Me.pic9x7.Location = New System.Drawing.Point(384, 192)
        Me.pic9x7.Name = "pic9x7"
        Me.pic9x7.Size = New System.Drawing.Size(32, 32)
        Me.pic9x7.TabIndex = 68
        Me.pic9x7.TabStop = False
        '
        'pic8x7
        '
        Me.pic8x7.BackColor = System.Drawing.Color.Transparent
        Me.pic8x7.Location = New System.Drawing.Point(352, 192)
        Me.pic8x7.Name = "pic8x7"
        Me.pic8x7.Size = New System.Drawing.Size(32, 32)
        Me.pic8x7.TabIndex = 67
        Me.pic8x7.TabStop = False
        '
        'pic7x7
        '
        Me.pic7x7.BackColor = System.Drawing.Color.Transparent
        Me.pic7x7.Location = New System.Drawing.Point(320, 192)
        Me.pic7x7.Name = "pic7x7"
        Me.pic7x7.Size = New System.Drawing.Size(32, 32)
        Me.pic7x7.TabIndex = 66
        Me.pic7x7.TabStop = False
        '
        'pic6x7
        '
        Me.pic6x7.BackColor = System.Drawing.Color.Transparent
        Me.pic6x7.Location = New System.Drawing.Point(288, 192)
        Me.pic6x7.Name = "pic6x7"
        Me.pic6x7.Size = New System.Drawing.Size(32, 32)
        Me.pic6x7.TabIndex = 65
        Me.pic6x7.TabStop = False
        '
        'pic5x7
        '
        Me.pic5x7.BackColor = System.Drawing.Color.Transparent
        Me.pic5x7.Location = New System.Drawing.Point(256, 192)
        Me.pic5x7.Name = "pic5x7"
        Me.pic5x7.Size = New System.Drawing.Size(32, 32)
        Me.pic5x7.TabIndex = 64
        Me.pic5x7.TabStop = False
        '
        'pic4x7
        '
        Me.pic4x7.BackColor = System.Drawing.Color.Transparent
        Me.pic4x7.Location = New System.Drawing.Point(224, 192)
        Me.pic4x7.Name = "pic4x7"
        Me.pic4x7.Size = New System.Drawing.Size(32, 32)
        Me.pic4x7.TabIndex = 63
        Me.pic4x7.TabStop = False
        '
        'pic3x7
        '
        Me.pic3x7.BackColor = System.Drawing.Color.Transparent
        Me.pic3x7.Location = New System.Drawing.Point(192, 192)
        Me.pic3x7.Name = "pic3x7"
        Me.pic3x7.Size = New System.Drawing.Size(32, 32)
        Me.pic3x7.TabIndex = 62
        Me.pic3x7.TabStop = False
        '
        'pic2x7
        '
        Me.pic2x7.BackColor = System.Drawing.Color.Transparent
        Me.pic2x7.Location = New System.Drawing.Point(160, 192)
        Me.pic2x7.Name = "pic2x7"
        Me.pic2x7.Size = New System.Drawing.Size(32, 32)
        Me.pic2x7.TabIndex = 61
        Me.pic2x7.TabStop = False
        '
        'pic1x7
        '
        Me.pic1x7.BackColor = System.Drawing.Color.Transparent
        Me.pic1x7.Location = New System.Drawing.Point(128, 192)
        Me.pic1x7.Name = "pic1x7"
        Me.pic1x7.Size = New System.Drawing.Size(32, 32)
        Me.pic1x7.TabIndex = 60
        Me.pic1x7.TabStop = False
        '
        'pic9x6
        '
        Me.pic9x6.BackColor = System.Drawing.Color.Transparent
        Me.pic9x6.Location = New System.Drawing.Point(384, 160)
        Me.pic9x6.Name = "pic9x6"
        Me.pic9x6.Size = New System.Drawing.Size(32, 32)
        Me.pic9x6.TabIndex = 58
        Me.pic9x6.TabStop = False
        '
        'pic8x6
        '
        Me.pic8x6.BackColor = System.Drawing.Color.Transparent
        Me.pic8x6.Location = New System.Drawing.Point(352, 160)
        Me.pic8x6.Name = "pic8x6"
        Me.pic8x6.Size = New System.Drawing.Size(32, 32)
        Me.pic8x6.TabIndex = 57
        Me.pic8x6.TabStop = False
        '
        'pic7x6
        '
        Me.pic7x6.BackColor = System.Drawing.Color.Transparent
        Me.pic7x6.Location = New System.Drawing.Point(320, 160)
        Me.pic7x6.Name = "pic7x6"
        Me.pic7x6.Size = New System.Drawing.Size(32, 32)
        Me.pic7x6.TabIndex = 56
        Me.pic7x6.TabStop = False
        '
        'pic6x6
        '
        Me.pic6x6.BackColor = System.Drawing.Color.Transparent
        Me.pic6x6.Location = New System.Drawing.Point(288, 160)
        Me.pic6x6.Name = "pic6x6"
        Me.pic6x6.Size = New System.Drawing.Size(32, 32)
        Me.pic6x6.TabIndex = 55
        Me.pic6x6.TabStop = False
        '
        'pic5x6
        '
        Me.pic5x6.BackColor = System.Drawing.Color.Transparent
        Me.pic5x6.Location = New System.Drawing.Point(256, 160)
        Me.pic5x6.Name = "pic5x6"
        Me.pic5x6.Size = New System.Drawing.Size(32, 32)
        Me.pic5x6.TabIndex = 54
        Me.pic5x6.TabStop = False
        '
        'pic4x6
        '
        Me.pic4x6.BackColor = System.Drawing.Color.Transparent
        Me.pic4x6.Location = New System.Drawing.Point(224, 160)
        Me.pic4x6.Name = "pic4x6"
        Me.pic4x6.Size = New System.Drawing.Size(32, 32)
        Me.pic4x6.TabIndex = 53
        Me.pic4x6.TabStop = False
        '
        'pic3x6
        '
        Me.pic3x6.BackColor = System.Drawing.Color.Transparent
        Me.pic3x6.Location = New System.Drawing.Point(192, 160)
        Me.pic3x6.Name = "pic3x6"
        Me.pic3x6.Size = New System.Drawing.Size(32, 32)
        Me.pic3x6.TabIndex = 52
        Me.pic3x6.TabStop = False
        '
        'pic2x6
        '
        Me.pic2x6.BackColor = System.Drawing.Color.Transparent
        Me.pic2x6.Location = New System.Drawing.Point(160, 160)
        Me.pic2x6.Name = "pic2x6"
        Me.pic2x6.Size = New System.Drawing.Size(32, 32)
        Me.pic2x6.TabIndex = 51
        Me.pic2x6.TabStop = False
        '
        'pic1x6
        '
        Me.pic1x6.BackColor = System.Drawing.Color.Transparent
        Me.pic1x6.Location = New System.Drawing.Point(128, 160)
        Me.pic1x6.Name = "pic1x6"
        Me.pic1x6.Size = New System.Drawing.Size(32, 32)
        Me.pic1x6.TabIndex = 50
        Me.pic1x6.TabStop = False
        '
        'pic9x10
        '
        Me.pic9x10.BackColor = System.Drawing.Color.Transparent
        Me.pic9x10.Location = New System.Drawing.Point(384, 288)
        Me.pic9x10.Name = "pic9x10"
        Me.pic9x10.Size = New System.Drawing.Size(32, 32)
        Me.pic9x10.TabIndex = 97
        Me.pic9x10.TabStop = False
        '
        'pic8x10
        '
        Me.pic8x10.BackColor = System.Drawing.Color.Transparent
        Me.pic8x10.Location = New System.Drawing.Point(352, 288)
        Me.pic8x10.Name = "pic8x10"
        Me.pic8x10.Size = New System.Drawing.Size(32, 32)
        Me.pic8x10.TabIndex = 96
        Me.pic8x10.TabStop = False
        '
        'pic7x10
        '
        Me.pic7x10.BackColor = System.Drawing.Color.Transparent
        Me.pic7x10.Location = New System.Drawing.Point(320, 288)
        Me.pic7x10.Name = "pic7x10"
        Me.pic7x10.Size = New System.Drawing.Size(32, 32)
        Me.pic7x10.TabIndex = 95
        Me.pic7x10.TabStop = False
        '
        'pic6x10
        '
        Me.pic6x10.BackColor = System.Drawing.Color.Transparent
        Me.pic6x10.Location = New System.Drawing.Point(288, 288)
        Me.pic6x10.Name = "pic6x10"
        Me.pic6x10.Size = New System.Drawing.Size(32, 32)
        Me.pic6x10.TabIndex = 94
        Me.pic6x10.TabStop = False
        '
        'pic5x10
        '
        Me.pic5x10.BackColor = System.Drawing.Color.Transparent
        Me.pic5x10.Location = New System.Drawing.Point(256, 288)
        Me.pic5x10.Name = "pic5x10"
        Me.pic5x10.Size = New System.Drawing.Size(32, 32)
        Me.pic5x10.TabIndex = 93
        Me.pic5x10.TabStop = False
        '
        'pic4x10
        '
        Me.pic4x10.BackColor = System.Drawing.Color.Transparent
        Me.pic4x10.Location = New System.Drawing.Point(224, 288)
        Me.pic4x10.Name = "pic4x10"
        Me.pic4x10.Size = New System.Drawing.Size(32, 32)
        Me.pic4x10.TabIndex = 92
        Me.pic4x10.TabStop = False
        '
        'pic3x10
        '
        Me.pic3x10.BackColor = System.Drawing.Color.Transparent
        Me.pic3x10.Location = New System.Drawing.Point(192, 288)
        Me.pic3x10.Name = "pic3x10"
        Me.pic3x10.Size = New System.Drawing.Size(32, 32)
        Me.pic3x10.TabIndex = 91
        Me.pic3x10.TabStop = False
        '
        'pic2x10
        '
        Me.pic2x10.BackColor = System.Drawing.Color.Transparent
        Me.pic2x10.Location = New System.Drawing.Point(160, 288)
        Me.pic2x10.Name = "pic2x10"
        Me.pic2x10.Size = New System.Drawing.Size(32, 32)
        Me.pic2x10.TabIndex = 90
        Me.pic2x10.TabStop = False
        '
        'pic1x10
        '
        Me.pic1x10.BackColor = System.Drawing.Color.Transparent
        Me.pic1x10.Location = New System.Drawing.Point(128, 288)
        Me.pic1x10.Name = "pic1x10"
        Me.pic1x10.Size = New System.Drawing.Size(32, 32)
        Me.pic1x10.TabIndex = 89
        Me.pic1x10.TabStop = False
        '
        'pic9x11
        '
        Me.pic9x11.BackColor = System.Drawing.Color.Transparent
        Me.pic9x11.Location = New System.Drawing.Point(384, 320)
        Me.pic9x11.Name = "pic9x11"
        Me.pic9x11.Size = New System.Drawing.Size(32, 32)
        Me.pic9x11.TabIndex = 106
        Me.pic9x11.TabStop = False
        '
        'pic8x11
        '
        Me.pic8x11.BackColor = System.Drawing.Color.Transparent
        Me.pic8x11.Location = New System.Drawing.Point(352, 320)
        Me.pic8x11.Name = "pic8x11"
        Me.pic8x11.Size = New System.Drawing.Size(32, 32)
        Me.pic8x11.TabIndex = 105
        Me.pic8x11.TabStop = False
        '
        'pic7x11
        '
        Me.pic7x11.BackColor = System.Drawing.Color.Transparent
        Me.pic7x11.Location = New System.Drawing.Point(320, 320)
        Me.pic7x11.Name = "pic7x11"
        Me.pic7x11.Size = New System.Drawing.Size(32, 32)
        Me.pic7x11.TabIndex = 104
        Me.pic7x11.TabStop = False
        '
        'pic6x11
        '
        Me.pic6x11.BackColor = System.Drawing.Color.Transparent
        Me.pic6x11.Location = New System.Drawing.Point(288, 320)
        Me.pic6x11.Name = "pic6x11"
        Me.pic6x11.Size = New System.Drawing.Size(32, 32)
        Me.pic6x11.TabIndex = 103
        Me.pic6x11.TabStop = False
        '
        'pic5x11
        '
        Me.pic5x11.BackColor = System.Drawing.Color.Transparent
        Me.pic5x11.Location = New System.Drawing.Point(256, 320)
        Me.pic5x11.Name = "pic5x11"
        Me.pic5x11.Size = New System.Drawing.Size(32, 32)
        Me.pic5x11.TabIndex = 102
        Me.pic5x11.TabStop = False
        '
        'pic4x11
        '
        Me.pic4x11.BackColor = System.Drawing.Color.Transparent
        Me.pic4x11.Location = New System.Drawing.Point(224, 320)
        Me.pic4x11.Name = "pic4x11"
        Me.pic4x11.Size = New System.Drawing.Size(32, 32)
        Me.pic4x11.TabIndex = 101
        Me.pic4x11.TabStop = False
        '
        'pic3x11
        '
        Me.pic3x11.BackColor = System.Drawing.Color.Transparent
        Me.pic3x11.Location = New System.Drawing.Point(192, 320)
        Me.pic3x11.Name = "pic3x11"
        Me.pic3x11.Size = New System.Drawing.Size(32, 32)
        Me.pic3x11.TabIndex = 100
        Me.pic3x11.TabStop = False
        '
        'pic2x11
        '
        Me.pic2x11.BackColor = System.Drawing.Color.Transparent
        Me.pic2x11.Location = New System.Drawing.Point(160, 320)
        Me.pic2x11.Name = "pic2x11"
        Me.pic2x11.Size = New System.Drawing.Size(32, 32)
        Me.pic2x11.TabIndex = 99
        Me.pic2x11.TabStop = False
        '
        'pic1x11
        '
        Me.pic1x11.BackColor = System.Drawing.Color.Transparent
        Me.pic1x11.Location = New System.Drawing.Point(128, 320)
        Me.pic1x11.Name = "pic1x11"
        Me.pic1x11.Size = New System.Drawing.Size(32, 32)
        Me.pic1x11.TabIndex = 98
        Me.pic1x11.TabStop = False
        '
        'pic11x11
        '
        Me.pic11x11.BackColor = System.Drawing.Color.Transparent
        Me.pic11x11.Location = New System.Drawing.Point(448, 320)
        Me.pic11x11.Name = "pic11x11"
        Me.pic11x11.Size = New System.Drawing.Size(32, 32)
        Me.pic11x11.TabIndex = 128
        Me.pic11x11.TabStop = False
        '
        'pic10x11
        '
        Me.pic10x11.BackColor = System.Drawing.Color.Transparent
        Me.pic10x11.Location = New System.Drawing.Point(416, 320)
        Me.pic10x11.Name = "pic10x11"
        Me.pic10x11.Size = New System.Drawing.Size(32, 32)
        Me.pic10x11.TabIndex = 127
        Me.pic10x11.TabStop = False
        '
        'pic11x10
        '
        Me.pic11x10.BackColor = System.Drawing.Color.Transparent
        Me.pic11x10.Location = New System.Drawing.Point(448, 288)
        Me.pic11x10.Name = "pic11x10"
        Me.pic11x10.Size = New System.Drawing.Size(32, 32)
        Me.pic11x10.TabIndex = 126
        Me.pic11x10.TabStop = False
        '
        'pic10x10
        '
        Me.pic10x10.BackColor = System.Drawing.Color.Transparent
        Me.pic10x10.Location = New System.Drawing.Point(416, 288)
        Me.pic10x10.Name = "pic10x10"
        Me.pic10x10.Size = New System.Drawing.Size(32, 32)
        Me.pic10x10.TabIndex = 125
        Me.pic10x10.TabStop = False
        '
        'pic11x9
        '
        Me.pic11x9.BackColor = System.Drawing.Color.Transparent
        Me.pic11x9.Location = New System.Drawing.Point(448, 256)
        Me.pic11x9.Name = "pic11x9"
        Me.pic11x9.Size = New System.Drawing.Size(32, 32)
        Me.pic11x9.TabIndex = 124
        Me.pic11x9.TabStop = False
        '
        'pic10x9
        '
        Me.pic10x9.BackColor = System.Drawing.Color.Transparent
        Me.pic10x9.Location = New System.Drawing.Point(416, 256)
        Me.pic10x9.Name = "pic10x9"
        Me.pic10x9.Size = New System.Drawing.Size(32, 32)
        Me.pic10x9.TabIndex = 123
        Me.pic10x9.TabStop = False
        '
        'pic11x8
        '
        Me.pic11x8.BackColor = System.Drawing.Color.Transparent
        Me.pic11x8.Location = New System.Drawing.Point(448, 224)
        Me.pic11x8.Name = "pic11x8"
        Me.pic11x8.Size = New System.Drawing.Size(32, 32)
        Me.pic11x8.TabIndex = 122
        Me.pic11x8.TabStop = False
        '
        'pic10x8
        '
        Me.pic10x8.BackColor = System.Drawing.Color.Transparent
        Me.pic10x8.Location = New System.Drawing.Point(416, 224)
        Me.pic10x8.Name = "pic10x8"
        Me.pic10x8.Size = New System.Drawing.Size(32, 32)
        Me.pic10x8.TabIndex = 121
        Me.pic10x8.TabStop = False
        '
        'pic11x7
        '
        Me.pic11x7.BackColor = System.Drawing.Color.Transparent
        Me.pic11x7.Location = New System.Drawing.Point(448, 192)
        Me.pic11x7.Name = "pic11x7"
        Me.pic11x7.Size = New System.Drawing.Size(32, 32)
        Me.pic11x7.TabIndex = 120
        Me.pic11x7.TabStop = False
        '
        'pic10x7
        '
        Me.pic10x7.BackColor = System.Drawing.Color.Transparent
        Me.pic10x7.Location = New System.Drawing.Point(416, 192)
        Me.pic10x7.Name = "pic10x7"
        Me.pic10x7.Size = New System.Drawing.Size(32, 32)
        Me.pic10x7.TabIndex = 119
        Me.pic10x7.TabStop = False
        '
        'pic11x6
        '
        Me.pic11x6.BackColor = System.Drawing.Color.Transparent
        Me.pic11x6.Location = New System.Drawing.Point(448, 160)
        Me.pic11x6.Name = "pic11x6"
        Me.pic11x6.Size = New System.Drawing.Size(32, 32)
        Me.pic11x6.TabIndex = 118
        Me.pic11x6.TabStop = False
        '
        'pic10x6
        '
        Me.pic10x6.BackColor = System.Drawing.Color.Transparent
        Me.pic10x6.Location = New System.Drawing.Point(416, 160)
        Me.pic10x6.Name = "pic10x6"
        Me.pic10x6.Size = New System.Drawing.Size(32, 32)
        Me.pic10x6.TabIndex = 117
        Me.pic10x6.TabStop = False
        '
        'pic11x5
        '
        Me.pic11x5.BackColor = System.Drawing.Color.Transparent
        Me.pic11x5.Location = New System.Drawing.Point(448, 128)
        Me.pic11x5.Name = "pic11x5"
        Me.pic11x5.Size = New System.Drawing.Size(32, 32)
        Me.pic11x5.TabIndex = 116
        Me.pic11x5.TabStop = False
        '
        'pic10x5
        '
        Me.pic10x5.BackColor = System.Drawing.Color.Transparent
        Me.pic10x5.Location = New System.Drawing.Point(416, 128)
        Me.pic10x5.Name = "pic10x5"
        Me.pic10x5.Size = New System.Drawing.Size(32, 32)
        Me.pic10x5.TabIndex = 115
        Me.pic10x5.TabStop = False
        '
        'pic11x4
        '
        Me.pic11x4.BackColor = System.Drawing.Color.Transparent
        Me.pic11x4.Location = New System.Drawing.Point(448, 96)
        Me.pic11x4.Name = "pic11x4"
        Me.pic11x4.Size = New System.Drawing.Size(32, 32)
        Me.pic11x4.TabIndex = 114
        Me.pic11x4.TabStop = False
        '
        'pic10x4
        '
        Me.pic10x4.BackColor = System.Drawing.Color.Transparent
        Me.pic10x4.Location = New System.Drawing.Point(416, 96)
        Me.pic10x4.Name = "pic10x4"
        Me.pic10x4.Size = New System.Drawing.Size(32, 32)
        Me.pic10x4.TabIndex = 113
        Me.pic10x4.TabStop = False
        '
        'pic11x3
        '
        Me.pic11x3.BackColor = System.Drawing.Color.Transparent
        Me.pic11x3.Location = New System.Drawing.Point(448, 64)
        Me.pic11x3.Name = "pic11x3"
        Me.pic11x3.Size = New System.Drawing.Size(32, 32)
        Me.pic11x3.TabIndex = 112
        Me.pic11x3.TabStop = False
        '
        'pic10x3
        '
        Me.pic10x3.BackColor = System.Drawing.Color.Transparent
        Me.pic10x3.Location = New System.Drawing.Point(416, 64)
        Me.pic10x3.Name = "pic10x3"
        Me.pic10x3.Size = New System.Drawing.Size(32, 32)
        Me.pic10x3.TabIndex = 111
        Me.pic10x3.TabStop = False
        '
        'pic11x2
        '
        Me.pic11x2.BackColor = System.Drawing.Color.Transparent
        Me.pic11x2.Location = New System.Drawing.Point(448, 32)
        Me.pic11x2.Name = "pic11x2"
        Me.pic11x2.Size = New System.Drawing.Size(32, 32)
        Me.pic11x2.TabIndex = 110
        Me.pic11x2.TabStop = False
        '
        'pic10x2
        '
        Me.pic10x2.BackColor = System.Drawing.Color.Transparent
        Me.pic10x2.Location = New System.Drawing.Point(416, 32)
        Me.pic10x2.Name = "pic10x2"
        Me.pic10x2.Size = New System.Drawing.Size(32, 32)
        Me.pic10x2.TabIndex = 109
        Me.pic10x2.TabStop = False
        '
        'pic11x1
        '
        Me.pic11x1.BackColor = System.Drawing.Color.Transparent
        Me.pic11x1.Location = New System.Drawing.Point(448, 0)
        Me.pic11x1.Name = "pic11x1"
        Me.pic11x1.Size = New System.Drawing.Size(32, 32)
        Me.pic11x1.TabIndex = 108
        Me.pic11x1.TabStop = False
        '
        'pic10x1
        '
        Me.pic10x1.BackColor = System.Drawing.Color.Transparent
        Me.pic10x1.Location = New System.Drawing.Point(416, 0)
        Me.pic10x1.Name = "pic10x1"
        Me.pic10x1.Size = New System.Drawing.Size(32, 32)
        Me.pic10x1.TabIndex = 107
        Me.pic10x1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(480, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 352)
        Me.Label1.TabIndex = 129
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(488, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(120, 23)
        Me.lblName.TabIndex = 130
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblName, "Your Name")
        '
        'lblRace
        '
        Me.lblRace.BackColor = System.Drawing.Color.Transparent
        Me.lblRace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRace.Location = New System.Drawing.Point(608, 0)
        Me.lblRace.Name = "lblRace"
        Me.lblRace.Size = New System.Drawing.Size(88, 23)
        Me.lblRace.TabIndex = 131
        Me.lblRace.Text = "Race"
        Me.lblRace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLevel
        '
        Me.lblLevel.BackColor = System.Drawing.Color.Transparent
        Me.lblLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel.Location = New System.Drawing.Point(488, 24)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(40, 23)
        Me.lblLevel.TabIndex = 132
        Me.lblLevel.Text = "Level"
        Me.lblLevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblLevel, "Character Level")
        '
        'lblExp
        '
        Me.lblExp.BackColor = System.Drawing.Color.Transparent
        Me.lblExp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExp.Location = New System.Drawing.Point(528, 24)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(168, 23)
        Me.lblExp.TabIndex = 133
        Me.lblExp.Text = "Exp/NextLevel"
        Me.lblExp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblExp, "Experience Gained / Experience Needed for Next Level")
        '
        'lblLife
        '
        Me.lblLife.BackColor = System.Drawing.Color.Transparent
        Me.lblLife.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLife.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLife.Location = New System.Drawing.Point(488, 48)
        Me.lblLife.Name = "lblLife"
        Me.lblLife.Size = New System.Drawing.Size(104, 23)
        Me.lblLife.TabIndex = 134
        Me.lblLife.Text = "Life/MaxLife"
        Me.lblLife.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblLife, "Current Life / Total Life")
        '
        'lblMana
        '
        Me.lblMana.BackColor = System.Drawing.Color.Transparent
        Me.lblMana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMana.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMana.Location = New System.Drawing.Point(592, 48)
        Me.lblMana.Name = "lblMana"
        Me.lblMana.Size = New System.Drawing.Size(104, 23)
        Me.lblMana.TabIndex = 135
        Me.lblMana.Text = "Mana/MaxMana"
        Me.lblMana.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblMana, "Current Mana / Total Mana")
        '
        'lblWeapon
        '
        Me.lblWeapon.BackColor = System.Drawing.Color.Transparent
        Me.lblWeapon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWeapon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeapon.Location = New System.Drawing.Point(512, 104)
        Me.lblWeapon.Name = "lblWeapon"
        Me.lblWeapon.Size = New System.Drawing.Size(128, 23)
        Me.lblWeapon.TabIndex = 141
        Me.lblWeapon.Text = "Weapon"
        Me.lblWeapon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblArmor
        '
        Me.lblArmor.BackColor = System.Drawing.Color.Transparent
        Me.lblArmor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblArmor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmor.Location = New System.Drawing.Point(512, 128)
        Me.lblArmor.Name = "lblArmor"
        Me.lblArmor.Size = New System.Drawing.Size(128, 23)
        Me.lblArmor.TabIndex = 142
        Me.lblArmor.Text = "Armor"
        Me.lblArmor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHelmet
        '
        Me.lblHelmet.BackColor = System.Drawing.Color.Transparent
        Me.lblHelmet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHelmet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelmet.Location = New System.Drawing.Point(512, 152)
        Me.lblHelmet.Name = "lblHelmet"
        Me.lblHelmet.Size = New System.Drawing.Size(128, 23)
        Me.lblHelmet.TabIndex = 143
        Me.lblHelmet.Text = "Helmet"
        Me.lblHelmet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShield
        '
        Me.lblShield.BackColor = System.Drawing.Color.Transparent
        Me.lblShield.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShield.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShield.Location = New System.Drawing.Point(512, 176)
        Me.lblShield.Name = "lblShield"
        Me.lblShield.Size = New System.Drawing.Size(128, 23)
        Me.lblShield.TabIndex = 144
        Me.lblShield.Text = "Shield"
        Me.lblShield.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUp
        '
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUp.ImageIndex = 21
        Me.btnUp.ImageList = Me.ImageList
        Me.btnUp.Location = New System.Drawing.Point(544, 240)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(32, 32)
        Me.btnUp.TabIndex = 145
        Me.btnUp.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnUp, "Move Up")
        '
        'btnDown
        '
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDown.ImageIndex = 18
        Me.btnDown.ImageList = Me.ImageList
        Me.btnDown.Location = New System.Drawing.Point(544, 280)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(32, 32)
        Me.btnDown.TabIndex = 146
        Me.btnDown.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnDown, "Move Down")
        '
        'btnLeft
        '
        Me.btnLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLeft.ImageIndex = 19
        Me.btnLeft.ImageList = Me.ImageList
        Me.btnLeft.Location = New System.Drawing.Point(504, 280)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(32, 32)
        Me.btnLeft.TabIndex = 147
        Me.btnLeft.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnLeft, "Move Left")
        '
        'btnRight
        '
        Me.btnRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRight.ImageIndex = 20
        Me.btnRight.ImageList = Me.ImageList
        Me.btnRight.Location = New System.Drawing.Point(584, 280)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(32, 32)
        Me.btnRight.TabIndex = 148
        Me.btnRight.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnRight, "Move Right")
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(480, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 1)
        Me.Label2.TabIndex = 149
        '
        'btnAttack
        '
        Me.btnAttack.BackColor = System.Drawing.Color.Transparent
        Me.btnAttack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttack.Location = New System.Drawing.Point(680, 240)
        Me.btnAttack.Name = "btnAttack"
        Me.btnAttack.Size = New System.Drawing.Size(16, 23)
        Me.btnAttack.TabIndex = 150
        Me.btnAttack.TabStop = False
        Me.btnAttack.Text = "Attack"
        Me.ToolTip.SetToolTip(Me.btnAttack, "Click to ready your weapon.")
        Me.btnAttack.Visible = False
        '
        'btnSkill
        '
        Me.btnSkill.BackColor = System.Drawing.Color.Transparent
        Me.btnSkill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkill.Location = New System.Drawing.Point(680, 264)
        Me.btnSkill.Name = "btnSkill"
        Me.btnSkill.Size = New System.Drawing.Size(16, 23)
        Me.btnSkill.TabIndex = 151
        Me.btnSkill.TabStop = False
        Me.btnSkill.Text = "Skill"
        Me.ToolTip.SetToolTip(Me.btnSkill, "Click to select a skill to use.")
        Me.btnSkill.Visible = False
        '
        'lblMoves
        '
        Me.lblMoves.BackColor = System.Drawing.Color.Transparent
        Me.lblMoves.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoves.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoves.Location = New System.Drawing.Point(488, 320)
        Me.lblMoves.Name = "lblMoves"
        Me.lblMoves.Size = New System.Drawing.Size(72, 23)
        Me.lblMoves.TabIndex = 152
        Me.lblMoves.Text = "Moves"
        Me.lblMoves.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblMoves, "Number of Moves Left")
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 100
        Me.ToolTip.AutoPopDelay = 10000
        Me.ToolTip.InitialDelay = 100
        Me.ToolTip.ReshowDelay = 20
        '
        'btnEndTurn
        '
        Me.btnEndTurn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEndTurn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEndTurn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEndTurn.Location = New System.Drawing.Point(640, 320)
        Me.btnEndTurn.Name = "btnEndTurn"
        Me.btnEndTurn.Size = New System.Drawing.Size(56, 24)
        Me.btnEndTurn.TabIndex = 0
        Me.btnEndTurn.Text = "End Turn"
        Me.btnEndTurn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.btnEndTurn, "End Your Turn")
        '
        'lblFireRes
        '
        Me.lblFireRes.BackColor = System.Drawing.Color.Transparent
        Me.lblFireRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFireRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFireRes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFireRes.Location = New System.Drawing.Point(648, 104)
        Me.lblFireRes.Name = "lblFireRes"
        Me.lblFireRes.Size = New System.Drawing.Size(48, 23)
        Me.lblFireRes.TabIndex = 156
        Me.lblFireRes.Text = "FireResist"
        Me.lblFireRes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblFireRes, "Fire Resistance")
        '
        'lblIceRes
        '
        Me.lblIceRes.BackColor = System.Drawing.Color.Transparent
        Me.lblIceRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIceRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIceRes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIceRes.Location = New System.Drawing.Point(648, 128)
        Me.lblIceRes.Name = "lblIceRes"
        Me.lblIceRes.Size = New System.Drawing.Size(48, 23)
        Me.lblIceRes.TabIndex = 157
        Me.lblIceRes.Text = "IceResist"
        Me.lblIceRes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblIceRes, "Ice Resistance")
        '
        'lblLitRes
        '
        Me.lblLitRes.BackColor = System.Drawing.Color.Transparent
        Me.lblLitRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLitRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLitRes.ForeColor = System.Drawing.Color.Olive
        Me.lblLitRes.Location = New System.Drawing.Point(648, 152)
        Me.lblLitRes.Name = "lblLitRes"
        Me.lblLitRes.Size = New System.Drawing.Size(48, 23)
        Me.lblLitRes.TabIndex = 158
        Me.lblLitRes.Text = "LitResist"
        Me.lblLitRes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblLitRes, "Lightning Resistance")
        '
        'lblPoisRes
        '
        Me.lblPoisRes.BackColor = System.Drawing.Color.Transparent
        Me.lblPoisRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoisRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoisRes.ForeColor = System.Drawing.Color.Green
        Me.lblPoisRes.Location = New System.Drawing.Point(648, 176)
        Me.lblPoisRes.Name = "lblPoisRes"
        Me.lblPoisRes.Size = New System.Drawing.Size(48, 23)
        Me.lblPoisRes.TabIndex = 159
        Me.lblPoisRes.Text = "PoisResist"
        Me.lblPoisRes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblPoisRes, "Poison Resistance")
        '
        'lblFloor
        '
        Me.lblFloor.BackColor = System.Drawing.Color.Transparent
        Me.lblFloor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFloor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFloor.Location = New System.Drawing.Point(568, 320)
        Me.lblFloor.Name = "lblFloor"
        Me.lblFloor.Size = New System.Drawing.Size(64, 23)
        Me.lblFloor.TabIndex = 160
        Me.lblFloor.Text = "Floor"
        Me.lblFloor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblFloor, "Current Floor You Are On")
        '
        'lblX
        '
        Me.lblX.BackColor = System.Drawing.Color.Transparent
        Me.lblX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(584, 240)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(32, 16)
        Me.lblX.TabIndex = 161
        Me.lblX.Text = "X"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblX, "X Coordinate")
        '
        'lblY
        '
        Me.lblY.BackColor = System.Drawing.Color.Transparent
        Me.lblY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(584, 256)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(32, 16)
        Me.lblY.TabIndex = 162
        Me.lblY.Text = "Y"
        Me.lblY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblY, "Y Coordinate")
        '
        'btnWeapon
        '
        Me.btnWeapon.BackColor = System.Drawing.Color.Transparent
        Me.btnWeapon.ImageIndex = 0
        Me.btnWeapon.ImageList = Me.ImageList2
        Me.btnWeapon.Location = New System.Drawing.Point(488, 104)
        Me.btnWeapon.Name = "btnWeapon"
        Me.btnWeapon.Size = New System.Drawing.Size(24, 24)
        Me.btnWeapon.TabIndex = 165
        Me.btnWeapon.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnWeapon, "Change Weapon")
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnArmor
        '
        Me.btnArmor.BackColor = System.Drawing.Color.Transparent
        Me.btnArmor.ImageIndex = 1
        Me.btnArmor.ImageList = Me.ImageList2
        Me.btnArmor.Location = New System.Drawing.Point(488, 128)
        Me.btnArmor.Name = "btnArmor"
        Me.btnArmor.Size = New System.Drawing.Size(24, 24)
        Me.btnArmor.TabIndex = 166
        Me.btnArmor.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnArmor, "Change Armor")
        '
        'btnHelmet
        '
        Me.btnHelmet.BackColor = System.Drawing.Color.Transparent
        Me.btnHelmet.ImageIndex = 2
        Me.btnHelmet.ImageList = Me.ImageList2
        Me.btnHelmet.Location = New System.Drawing.Point(488, 152)
        Me.btnHelmet.Name = "btnHelmet"
        Me.btnHelmet.Size = New System.Drawing.Size(24, 24)
        Me.btnHelmet.TabIndex = 167
        Me.btnHelmet.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnHelmet, "Change Helmet")
        '
        'btnShield
        '
        Me.btnShield.BackColor = System.Drawing.Color.Transparent
        Me.btnShield.ImageIndex = 3
        Me.btnShield.ImageList = Me.ImageList2
        Me.btnShield.Location = New System.Drawing.Point(488, 176)
        Me.btnShield.Name = "btnShield"
        Me.btnShield.Size = New System.Drawing.Size(24, 24)
        Me.btnShield.TabIndex = 168
        Me.btnShield.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnShield, "Change Shield")
        '
        'btnCycleItem
        '
        Me.btnCycleItem.BackColor = System.Drawing.Color.Transparent
        Me.btnCycleItem.ImageIndex = 4
        Me.btnCycleItem.ImageList = Me.ImageList2
        Me.btnCycleItem.Location = New System.Drawing.Point(488, 200)
        Me.btnCycleItem.Name = "btnCycleItem"
        Me.btnCycleItem.Size = New System.Drawing.Size(24, 24)
        Me.btnCycleItem.TabIndex = 177
        Me.btnCycleItem.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnCycleItem, "Change Item")
        '
        'btnInventory
        '
        Me.btnInventory.BackColor = System.Drawing.Color.Transparent
        Me.btnInventory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInventory.Location = New System.Drawing.Point(640, 288)
        Me.btnInventory.Name = "btnInventory"
        Me.btnInventory.Size = New System.Drawing.Size(48, 23)
        Me.btnInventory.TabIndex = 154
        Me.btnInventory.TabStop = False
        Me.btnInventory.Text = "View"
        Me.ToolTip.SetToolTip(Me.btnInventory, "View Character Details")
        '
        'lblSX
        '
        Me.lblSX.BackColor = System.Drawing.Color.Transparent
        Me.lblSX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSX.Location = New System.Drawing.Point(600, 240)
        Me.lblSX.Name = "lblSX"
        Me.lblSX.Size = New System.Drawing.Size(32, 16)
        Me.lblSX.TabIndex = 163
        Me.lblSX.Text = "X"
        Me.lblSX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblSX, "Stairs X Coordinate")
        Me.lblSX.Visible = False
        '
        'lblSY
        '
        Me.lblSY.BackColor = System.Drawing.Color.Transparent
        Me.lblSY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSY.Location = New System.Drawing.Point(600, 256)
        Me.lblSY.Name = "lblSY"
        Me.lblSY.Size = New System.Drawing.Size(32, 16)
        Me.lblSY.TabIndex = 164
        Me.lblSY.Text = "Y"
        Me.lblSY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblSY, "Stairs Y Coordinate")
        Me.lblSY.Visible = False
        '
        'btnUseItem
        '
        Me.btnUseItem.BackColor = System.Drawing.Color.Transparent
        Me.btnUseItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseItem.Location = New System.Drawing.Point(616, 200)
        Me.btnUseItem.Name = "btnUseItem"
        Me.btnUseItem.Size = New System.Drawing.Size(40, 23)
        Me.btnUseItem.TabIndex = 153
        Me.btnUseItem.TabStop = False
        Me.btnUseItem.Text = "Use"
        Me.ToolTip.SetToolTip(Me.btnUseItem, "Use selected item.")
        '
        'btnDrop
        '
        Me.btnDrop.BackColor = System.Drawing.Color.Transparent
        Me.btnDrop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDrop.Location = New System.Drawing.Point(656, 200)
        Me.btnDrop.Name = "btnDrop"
        Me.btnDrop.Size = New System.Drawing.Size(40, 23)
        Me.btnDrop.TabIndex = 178
        Me.btnDrop.TabStop = False
        Me.btnDrop.Text = "Drop"
        Me.ToolTip.SetToolTip(Me.btnDrop, "Drop selected item.")
        '
        'Monsters
        '
        Me.Monsters.ImageSize = New System.Drawing.Size(32, 32)
        Me.Monsters.ImageStream = CType(resources.GetObject("Monsters.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Monsters.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblDefense
        '
        Me.lblDefense.BackColor = System.Drawing.Color.Transparent
        Me.lblDefense.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDefense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefense.Location = New System.Drawing.Point(608, 72)
        Me.lblDefense.Name = "lblDefense"
        Me.lblDefense.Size = New System.Drawing.Size(88, 23)
        Me.lblDefense.TabIndex = 175
        Me.lblDefense.Text = "Defense"
        Me.lblDefense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDmg
        '
        Me.lblDmg.BackColor = System.Drawing.Color.Transparent
        Me.lblDmg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDmg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDmg.Location = New System.Drawing.Point(488, 72)
        Me.lblDmg.Name = "lblDmg"
        Me.lblDmg.Size = New System.Drawing.Size(120, 23)
        Me.lblDmg.TabIndex = 174
        Me.lblDmg.Text = "Damage"
        Me.lblDmg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(128, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 352)
        Me.Label3.TabIndex = 179
        '
        'lblM1
        '
        Me.lblM1.BackColor = System.Drawing.Color.Silver
        Me.lblM1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM1.Location = New System.Drawing.Point(0, 24)
        Me.lblM1.Name = "lblM1"
        Me.lblM1.Size = New System.Drawing.Size(128, 40)
        Me.lblM1.TabIndex = 180
        '
        'lblM2
        '
        Me.lblM2.BackColor = System.Drawing.Color.Transparent
        Me.lblM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM2.Location = New System.Drawing.Point(0, 72)
        Me.lblM2.Name = "lblM2"
        Me.lblM2.Size = New System.Drawing.Size(128, 40)
        Me.lblM2.TabIndex = 181
        '
        'lblM3
        '
        Me.lblM3.BackColor = System.Drawing.Color.Transparent
        Me.lblM3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblM3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3.Location = New System.Drawing.Point(0, 112)
        Me.lblM3.Name = "lblM3"
        Me.lblM3.Size = New System.Drawing.Size(128, 40)
        Me.lblM3.TabIndex = 182
        '
        'lblM4
        '
        Me.lblM4.BackColor = System.Drawing.Color.Transparent
        Me.lblM4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblM4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM4.Location = New System.Drawing.Point(0, 152)
        Me.lblM4.Name = "lblM4"
        Me.lblM4.Size = New System.Drawing.Size(128, 40)
        Me.lblM4.TabIndex = 183
        '
        'lblM5
        '
        Me.lblM5.BackColor = System.Drawing.Color.Transparent
        Me.lblM5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblM5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM5.Location = New System.Drawing.Point(0, 192)
        Me.lblM5.Name = "lblM5"
        Me.lblM5.Size = New System.Drawing.Size(128, 40)
        Me.lblM5.TabIndex = 184
        '
        'lblM6
        '
        Me.lblM6.BackColor = System.Drawing.Color.Transparent
        Me.lblM6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblM6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM6.Location = New System.Drawing.Point(0, 232)
        Me.lblM6.Name = "lblM6"
        Me.lblM6.Size = New System.Drawing.Size(128, 40)
        Me.lblM6.TabIndex = 185
        '
        'lblM7
        '
        Me.lblM7.BackColor = System.Drawing.Color.Transparent
        Me.lblM7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblM7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM7.Location = New System.Drawing.Point(0, 272)
        Me.lblM7.Name = "lblM7"
        Me.lblM7.Size = New System.Drawing.Size(128, 40)
        Me.lblM7.TabIndex = 186
        '
        'lblM8
        '
        Me.lblM8.BackColor = System.Drawing.Color.Transparent
        Me.lblM8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblM8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM8.Location = New System.Drawing.Point(0, 312)
        Me.lblM8.Name = "lblM8"
        Me.lblM8.Size = New System.Drawing.Size(128, 40)
        Me.lblM8.TabIndex = 187
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 23)
        Me.Label4.TabIndex = 188
        Me.Label4.Text = "Game Messages:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(0, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 1)
        Me.Label5.TabIndex = 189
        '
        'Monsters2
        '
        Me.Monsters2.ImageSize = New System.Drawing.Size(32, 32)
        Me.Monsters2.ImageStream = CType(resources.GetObject("Monsters2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Monsters2.TransparentColor = System.Drawing.Color.Transparent
        '
        'Monsters3
        '
        Me.Monsters3.ImageSize = New System.Drawing.Size(32, 32)
        Me.Monsters3.ImageStream = CType(resources.GetObject("Monsters3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Monsters3.TransparentColor = System.Drawing.Color.Transparent
        '
        'Monsters4
        '
        Me.Monsters4.ImageSize = New System.Drawing.Size(32, 32)
        Me.Monsters4.ImageStream = CType(resources.GetObject("Monsters4.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Monsters4.TransparentColor = System.Drawing.Color.Transparent
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "Saves (*.sav) | *.sav"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Saves (*.sav) | *.sav"
        '
        'cboItem
        '
        Me.cboItem.Location = New System.Drawing.Point(512, 200)
        Me.cboItem.Name = "cboItem"
        Me.cboItem.Size = New System.Drawing.Size(104, 21)
        Me.cboItem.TabIndex = 190
        Me.cboItem.Text = "Item"
        '
        'BackList
        '
        Me.BackList.ImageSize = New System.Drawing.Size(75, 75)
        Me.BackList.ImageStream = CType(resources.GetObject("BackList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.BackList.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnMap
        '
        Me.btnMap.BackColor = System.Drawing.Color.Transparent
        Me.btnMap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMap.Location = New System.Drawing.Point(488, 240)
        Me.btnMap.Name = "btnMap"
        Me.btnMap.Size = New System.Drawing.Size(48, 32)
        Me.btnMap.TabIndex = 191
        Me.btnMap.Text = "Map"
        '
        'ImageAction
        '
        Me.ImageAction.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageAction.ImageSize = New System.Drawing.Size(48, 48)
        Me.ImageAction.ImageStream = CType(resources.GetObject("ImageAction.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageAction.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnAction
        '
        Me.btnAction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAction.Image = CType(resources.GetObject("btnAction.Image"), System.Drawing.Image)
        Me.btnAction.Location = New System.Drawing.Point(640, 240)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(49, 49)
        Me.btnAction.TabIndex = 192
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = CType(AppSettingsReader1.GetValue("HelpProvider.HelpNamespace", GetType(System.String)), String)
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnEndTurn
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnEndTurn
        Me.ClientSize = New System.Drawing.Size(700, 352)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.btnAction)
        Me.Controls.Add(Me.btnMap)
        Me.Controls.Add(Me.cboItem)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblM8)
        Me.Controls.Add(Me.lblM7)
        Me.Controls.Add(Me.lblM6)
        Me.Controls.Add(Me.lblM5)
        Me.Controls.Add(Me.lblM4)
        Me.Controls.Add(Me.lblM3)
        Me.Controls.Add(Me.lblM2)
        Me.Controls.Add(Me.lblM1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnDrop)
        Me.Controls.Add(Me.btnCycleItem)
        Me.Controls.Add(Me.lblDefense)
        Me.Controls.Add(Me.lblDmg)
        Me.Controls.Add(Me.btnShield)
        Me.Controls.Add(Me.btnHelmet)
        Me.Controls.Add(Me.btnArmor)
        Me.Controls.Add(Me.btnWeapon)
        Me.Controls.Add(Me.lblSY)
        Me.Controls.Add(Me.lblSX)
        Me.Controls.Add(Me.lblFloor)
        Me.Controls.Add(Me.lblPoisRes)
        Me.Controls.Add(Me.lblLitRes)
        Me.Controls.Add(Me.lblIceRes)
        Me.Controls.Add(Me.lblFireRes)
        Me.Controls.Add(Me.btnEndTurn)
        Me.Controls.Add(Me.btnInventory)
        Me.Controls.Add(Me.btnUseItem)
        Me.Controls.Add(Me.lblMoves)
        Me.Controls.Add(Me.btnSkill)
        Me.Controls.Add(Me.btnAttack)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnRight)
        Me.Controls.Add(Me.btnLeft)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.lblShield)
        Me.Controls.Add(Me.lblHelmet)
        Me.Controls.Add(Me.lblArmor)
        Me.Controls.Add(Me.lblWeapon)
        Me.Controls.Add(Me.lblMana)
        Me.Controls.Add(Me.lblLife)
        Me.Controls.Add(Me.lblExp)
        Me.Controls.Add(Me.lblLevel)
        Me.Controls.Add(Me.lblRace)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic11x11)
        Me.Controls.Add(Me.pic10x11)
        Me.Controls.Add(Me.pic11x10)
        Me.Controls.Add(Me.pic10x10)
        Me.Controls.Add(Me.pic11x9)
        Me.Controls.Add(Me.pic10x9)
        Me.Controls.Add(Me.pic11x8)
        Me.Controls.Add(Me.pic10x8)
        Me.Controls.Add(Me.pic11x7)
        Me.Controls.Add(Me.pic10x7)
        Me.Controls.Add(Me.pic11x6)
        Me.Controls.Add(Me.pic10x6)
        Me.Controls.Add(Me.pic11x5)
        Me.Controls.Add(Me.pic10x5)
        Me.Controls.Add(Me.pic11x4)
        Me.Controls.Add(Me.pic10x4)
        Me.Controls.Add(Me.pic11x3)
        Me.Controls.Add(Me.pic10x3)
        Me.Controls.Add(Me.pic11x2)
        Me.Controls.Add(Me.pic10x2)
        Me.Controls.Add(Me.pic11x1)
        Me.Controls.Add(Me.pic10x1)
        Me.Controls.Add(Me.pic9x11)
        Me.Controls.Add(Me.pic8x11)
        Me.Controls.Add(Me.pic7x11)
        Me.Controls.Add(Me.pic6x11)
        Me.Controls.Add(Me.pic5x11)
        Me.Controls.Add(Me.pic4x11)
        Me.Controls.Add(Me.pic3x11)
        Me.Controls.Add(Me.pic2x11)
        Me.Controls.Add(Me.pic1x11)
        Me.Controls.Add(Me.pic9x10)
        Me.Controls.Add(Me.pic8x10)
        Me.Controls.Add(Me.pic7x10)
        Me.Controls.Add(Me.pic6x10)
        Me.Controls.Add(Me.pic5x10)
        Me.Controls.Add(Me.pic4x10)
        Me.Controls.Add(Me.pic3x10)
        Me.Controls.Add(Me.pic2x10)
        Me.Controls.Add(Me.pic1x10)
        Me.Controls.Add(Me.pic9x9)
        Me.Controls.Add(Me.pic8x9)
        Me.Controls.Add(Me.pic7x9)
        Me.Controls.Add(Me.pic6x9)
        Me.Controls.Add(Me.pic5x9)
        Me.Controls.Add(Me.pic4x9)
        Me.Controls.Add(Me.pic3x9)
        Me.Controls.Add(Me.pic2x9)
        Me.Controls.Add(Me.pic1x9)
        Me.Controls.Add(Me.pic9x8)
        Me.Controls.Add(Me.pic8x8)
        Me.Controls.Add(Me.pic7x8)
        Me.Controls.Add(Me.pic6x8)
        Me.Controls.Add(Me.pic5x8)
        Me.Controls.Add(Me.pic4x8)
        Me.Controls.Add(Me.pic3x8)
        Me.Controls.Add(Me.pic2x8)
        Me.Controls.Add(Me.pic1x8)
        Me.Controls.Add(Me.pic9x7)
        Me.Controls.Add(Me.pic8x7)
        Me.Controls.Add(Me.pic7x7)
        Me.Controls.Add(Me.pic6x7)
        Me.Controls.Add(Me.pic5x7)
        Me.Controls.Add(Me.pic4x7)
        Me.Controls.Add(Me.pic3x7)
        Me.Controls.Add(Me.pic2x7)
        Me.Controls.Add(Me.pic1x7)
        Me.Controls.Add(Me.pic9x6)
        Me.Controls.Add(Me.pic8x6)
        Me.Controls.Add(Me.pic7x6)
        Me.Controls.Add(Me.pic6x6)
        Me.Controls.Add(Me.pic5x6)
        Me.Controls.Add(Me.pic4x6)
        Me.Controls.Add(Me.pic3x6)
        Me.Controls.Add(Me.pic2x6)
        Me.Controls.Add(Me.pic1x6)
        Me.Controls.Add(Me.pic9x5)
        Me.Controls.Add(Me.pic8x5)
        Me.Controls.Add(Me.pic7x5)
        Me.Controls.Add(Me.pic6x5)
        Me.Controls.Add(Me.pic5x5)
        Me.Controls.Add(Me.pic4x5)
        Me.Controls.Add(Me.pic3x5)
        Me.Controls.Add(Me.pic2x5)
        Me.Controls.Add(Me.pic1x5)
        Me.Controls.Add(Me.pic9x4)
        Me.Controls.Add(Me.pic8x4)
        Me.Controls.Add(Me.pic7x4)
        Me.Controls.Add(Me.pic6x4)
        Me.Controls.Add(Me.pic5x4)
        Me.Controls.Add(Me.pic4x4)
        Me.Controls.Add(Me.pic3x4)
        Me.Controls.Add(Me.pic2x4)
        Me.Controls.Add(Me.pic1x4)
        Me.Controls.Add(Me.pic9x3)
        Me.Controls.Add(Me.pic8x3)
        Me.Controls.Add(Me.pic7x3)
        Me.Controls.Add(Me.pic6x3)
        Me.Controls.Add(Me.pic5x3)
        Me.Controls.Add(Me.pic4x3)
        Me.Controls.Add(Me.pic3x3)
        Me.Controls.Add(Me.pic2x3)
        Me.Controls.Add(Me.pic1x3)
        Me.Controls.Add(Me.pic9x2)
        Me.Controls.Add(Me.pic8x2)
        Me.Controls.Add(Me.pic7x2)
        Me.Controls.Add(Me.pic6x2)
        Me.Controls.Add(Me.pic5x2)
        Me.Controls.Add(Me.pic4x2)
        Me.Controls.Add(Me.pic3x2)
        Me.Controls.Add(Me.pic2x2)
        Me.Controls.Add(Me.pic1x2)
        Me.Controls.Add(Me.pic9x1)
        Me.Controls.Add(Me.pic8x1)
        Me.Controls.Add(Me.pic7x1)
        Me.Controls.Add(Me.pic6x1)
        Me.Controls.Add(Me.pic5x1)
        Me.Controls.Add(Me.pic4x1)
        Me.Controls.Add(Me.pic3x1)
        Me.Controls.Add(Me.pic2x1)
        Me.Controls.Add(Me.pic1x1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dungeon Crusade"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
