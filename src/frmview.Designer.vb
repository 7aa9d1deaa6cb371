Partial Public Class frmview
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCha As System.Windows.Forms.Label
    Friend WithEvents lblWis As System.Windows.Forms.Label
    Friend WithEvents lblVit As System.Windows.Forms.Label
    Friend WithEvents lblDex As System.Windows.Forms.Label
    Friend WithEvents lblStr As System.Windows.Forms.Label
    Friend WithEvents lblMana As System.Windows.Forms.Label
    Friend WithEvents lblLife As System.Windows.Forms.Label
    Friend WithEvents lblExp As System.Windows.Forms.Label
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents lblRace As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblPoisRes As System.Windows.Forms.Label
    Friend WithEvents lblLitRes As System.Windows.Forms.Label
    Friend WithEvents lblIceRes As System.Windows.Forms.Label
    Friend WithEvents lblFireRes As System.Windows.Forms.Label
    Friend WithEvents lblShield As System.Windows.Forms.Label
    Friend WithEvents lblHelmet As System.Windows.Forms.Label
    Friend WithEvents lblArmor As System.Windows.Forms.Label
    Friend WithEvents lblWeapon As System.Windows.Forms.Label
    Friend WithEvents lblDmgAbs As System.Windows.Forms.Label
    Friend WithEvents lblDmg As System.Windows.Forms.Label
    Friend WithEvents lblDefense As System.Windows.Forms.Label
    Friend WithEvents lblBlock As System.Windows.Forms.Label
    Friend WithEvents picPic As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblNumItems As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnItem1 As System.Windows.Forms.Button
    Friend WithEvents btnItem2 As System.Windows.Forms.Button
    Friend WithEvents btnItem3 As System.Windows.Forms.Button
    Friend WithEvents btnItem4 As System.Windows.Forms.Button
    Friend WithEvents btnItem5 As System.Windows.Forms.Button
    Friend WithEvents btnItem6 As System.Windows.Forms.Button
    Friend WithEvents btnItem7 As System.Windows.Forms.Button
    Friend WithEvents btnItem8 As System.Windows.Forms.Button
    Friend WithEvents btnItem9 As System.Windows.Forms.Button
    Friend WithEvents btnItem10 As System.Windows.Forms.Button
    Friend WithEvents btnItem20 As System.Windows.Forms.Button
    Friend WithEvents btnItem19 As System.Windows.Forms.Button
    Friend WithEvents btnItem18 As System.Windows.Forms.Button
    Friend WithEvents btnItem17 As System.Windows.Forms.Button
    Friend WithEvents btnItem16 As System.Windows.Forms.Button
    Friend WithEvents btnItem15 As System.Windows.Forms.Button
    Friend WithEvents btnItem14 As System.Windows.Forms.Button
    Friend WithEvents btnItem13 As System.Windows.Forms.Button
    Friend WithEvents btnItem12 As System.Windows.Forms.Button
    Friend WithEvents btnItem11 As System.Windows.Forms.Button
    Friend WithEvents lblTurns As System.Windows.Forms.Label
    Friend WithEvents lblDifficulty As System.Windows.Forms.Label

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    'Do not modify the following code using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmview))
        Me.lblCha = New System.Windows.Forms.Label
        Me.lblWis = New System.Windows.Forms.Label
        Me.lblVit = New System.Windows.Forms.Label
        Me.lblDex = New System.Windows.Forms.Label
        Me.lblStr = New System.Windows.Forms.Label
        Me.lblMana = New System.Windows.Forms.Label
        Me.lblLife = New System.Windows.Forms.Label
        Me.lblExp = New System.Windows.Forms.Label
        Me.lblLevel = New System.Windows.Forms.Label
        Me.lblRace = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblPoisRes = New System.Windows.Forms.Label
        Me.lblLitRes = New System.Windows.Forms.Label
        Me.lblIceRes = New System.Windows.Forms.Label
        Me.lblFireRes = New System.Windows.Forms.Label
        Me.lblShield = New System.Windows.Forms.Label
        Me.lblHelmet = New System.Windows.Forms.Label
        Me.lblArmor = New System.Windows.Forms.Label
        Me.lblWeapon = New System.Windows.Forms.Label
        Me.lblDmgAbs = New System.Windows.Forms.Label
        Me.lblDmg = New System.Windows.Forms.Label
        Me.lblDefense = New System.Windows.Forms.Label
        Me.lblBlock = New System.Windows.Forms.Label
        Me.picPic = New System.Windows.Forms.PictureBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblRange = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblNumItems = New System.Windows.Forms.Label
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnItem1 = New System.Windows.Forms.Button
        Me.btnItem2 = New System.Windows.Forms.Button
        Me.btnItem3 = New System.Windows.Forms.Button
        Me.btnItem4 = New System.Windows.Forms.Button
        Me.btnItem5 = New System.Windows.Forms.Button
        Me.btnItem6 = New System.Windows.Forms.Button
        Me.btnItem7 = New System.Windows.Forms.Button
        Me.btnItem8 = New System.Windows.Forms.Button
        Me.btnItem9 = New System.Windows.Forms.Button
        Me.btnItem10 = New System.Windows.Forms.Button
        Me.btnItem20 = New System.Windows.Forms.Button
        Me.btnItem19 = New System.Windows.Forms.Button
        Me.btnItem18 = New System.Windows.Forms.Button
        Me.btnItem17 = New System.Windows.Forms.Button
        Me.btnItem16 = New System.Windows.Forms.Button
        Me.btnItem15 = New System.Windows.Forms.Button
        Me.btnItem14 = New System.Windows.Forms.Button
        Me.btnItem13 = New System.Windows.Forms.Button
        Me.btnItem12 = New System.Windows.Forms.Button
        Me.btnItem11 = New System.Windows.Forms.Button
        Me.lblTurns = New System.Windows.Forms.Label
        Me.lblDifficulty = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblCha
        '
        Me.lblCha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCha.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCha.Location = New System.Drawing.Point(256, 208)
        Me.lblCha.Name = "lblCha"
        Me.lblCha.Size = New System.Drawing.Size(48, 23)
        Me.lblCha.TabIndex = 151
        Me.lblCha.Text = "Cha"
        Me.lblCha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblCha, "Character's Charisma")
        '
        'lblWis
        '
        Me.lblWis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWis.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWis.Location = New System.Drawing.Point(256, 184)
        Me.lblWis.Name = "lblWis"
        Me.lblWis.Size = New System.Drawing.Size(48, 23)
        Me.lblWis.TabIndex = 150
        Me.lblWis.Text = "Wis"
        Me.lblWis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblWis, "Character's Wisdom")
        '
        'lblVit
        '
        Me.lblVit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVit.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVit.Location = New System.Drawing.Point(256, 160)
        Me.lblVit.Name = "lblVit"
        Me.lblVit.Size = New System.Drawing.Size(48, 23)
        Me.lblVit.TabIndex = 149
        Me.lblVit.Text = "Vit"
        Me.lblVit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblVit, "Character's Vitality")
        '
        'lblDex
        '
        Me.lblDex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDex.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDex.Location = New System.Drawing.Point(256, 136)
        Me.lblDex.Name = "lblDex"
        Me.lblDex.Size = New System.Drawing.Size(48, 23)
        Me.lblDex.TabIndex = 148
        Me.lblDex.Text = "Dex"
        Me.lblDex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblDex, "Character's Dexterity")
        '
        'lblStr
        '
        Me.lblStr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStr.Location = New System.Drawing.Point(256, 112)
        Me.lblStr.Name = "lblStr"
        Me.lblStr.Size = New System.Drawing.Size(48, 23)
        Me.lblStr.TabIndex = 147
        Me.lblStr.Text = "Str"
        Me.lblStr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblStr, "Character's Strength")
        '
        'lblMana
        '
        Me.lblMana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMana.Location = New System.Drawing.Point(112, 56)
        Me.lblMana.Name = "lblMana"
        Me.lblMana.Size = New System.Drawing.Size(104, 23)
        Me.lblMana.TabIndex = 146
        Me.lblMana.Text = "Mana/MaxMana"
        Me.lblMana.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblMana, "Current Mana/Maximum Mana")
        '
        'lblLife
        '
        Me.lblLife.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLife.Location = New System.Drawing.Point(8, 56)
        Me.lblLife.Name = "lblLife"
        Me.lblLife.Size = New System.Drawing.Size(104, 23)
        Me.lblLife.TabIndex = 145
        Me.lblLife.Text = "Life/MaxLife"
        Me.lblLife.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblLife, "Current Life/Maximum Life")
        '
        'lblExp
        '
        Me.lblExp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExp.Location = New System.Drawing.Point(48, 32)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(168, 23)
        Me.lblExp.TabIndex = 144
        Me.lblExp.Text = "Exp/NextLevel"
        Me.lblExp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblExp, "Current Experience/Experience Needed for Next Level")
        '
        'lblLevel
        '
        Me.lblLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLevel.Location = New System.Drawing.Point(8, 32)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(40, 23)
        Me.lblLevel.TabIndex = 143
        Me.lblLevel.Text = "Level"
        Me.lblLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblLevel, "Character's Level")
        '
        'lblRace
        '
        Me.lblRace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRace.Location = New System.Drawing.Point(128, 8)
        Me.lblRace.Name = "lblRace"
        Me.lblRace.Size = New System.Drawing.Size(88, 23)
        Me.lblRace.TabIndex = 142
        Me.lblRace.Text = "Race"
        Me.lblRace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblRace, "Character's Race")
        '
        'lblName
        '
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName.Location = New System.Drawing.Point(8, 8)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(120, 23)
        Me.lblName.TabIndex = 141
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblName, "Character's Name")
        '
        'lblPoisRes
        '
        Me.lblPoisRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoisRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoisRes.ForeColor = System.Drawing.Color.Green
        Me.lblPoisRes.Location = New System.Drawing.Point(312, 208)
        Me.lblPoisRes.Name = "lblPoisRes"
        Me.lblPoisRes.Size = New System.Drawing.Size(48, 23)
        Me.lblPoisRes.TabIndex = 167
        Me.lblPoisRes.Text = "PoisResist"
        Me.lblPoisRes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblPoisRes, "Poison Resistance")
        '
        'lblLitRes
        '
        Me.lblLitRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLitRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLitRes.ForeColor = System.Drawing.Color.Olive
        Me.lblLitRes.Location = New System.Drawing.Point(312, 184)
        Me.lblLitRes.Name = "lblLitRes"
        Me.lblLitRes.Size = New System.Drawing.Size(48, 23)
        Me.lblLitRes.TabIndex = 166
        Me.lblLitRes.Text = "LitResist"
        Me.lblLitRes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblLitRes, "Lightning Resistance")
        '
        'lblIceRes
        '
        Me.lblIceRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIceRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIceRes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIceRes.Location = New System.Drawing.Point(312, 160)
        Me.lblIceRes.Name = "lblIceRes"
        Me.lblIceRes.Size = New System.Drawing.Size(48, 23)
        Me.lblIceRes.TabIndex = 165
        Me.lblIceRes.Text = "IceResist"
        Me.lblIceRes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblIceRes, "Ice Resistance")
        '
        'lblFireRes
        '
        Me.lblFireRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFireRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFireRes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFireRes.Location = New System.Drawing.Point(312, 136)
        Me.lblFireRes.Name = "lblFireRes"
        Me.lblFireRes.Size = New System.Drawing.Size(48, 23)
        Me.lblFireRes.TabIndex = 164
        Me.lblFireRes.Text = "FireResist"
        Me.lblFireRes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblFireRes, "Fire Resistance")
        '
        'lblShield
        '
        Me.lblShield.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShield.Location = New System.Drawing.Point(8, 184)
        Me.lblShield.Name = "lblShield"
        Me.lblShield.Size = New System.Drawing.Size(128, 23)
        Me.lblShield.TabIndex = 163
        Me.lblShield.Text = "Shield"
        Me.lblShield.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblShield, "Equipped Shield")
        '
        'lblHelmet
        '
        Me.lblHelmet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHelmet.Location = New System.Drawing.Point(8, 160)
        Me.lblHelmet.Name = "lblHelmet"
        Me.lblHelmet.Size = New System.Drawing.Size(128, 23)
        Me.lblHelmet.TabIndex = 162
        Me.lblHelmet.Text = "Helmet"
        Me.lblHelmet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblHelmet, "Equipped Helmet")
        '
        'lblArmor
        '
        Me.lblArmor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblArmor.Location = New System.Drawing.Point(8, 136)
        Me.lblArmor.Name = "lblArmor"
        Me.lblArmor.Size = New System.Drawing.Size(128, 23)
        Me.lblArmor.TabIndex = 161
        Me.lblArmor.Text = "Armor"
        Me.lblArmor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblArmor, "Equipped Armor")
        '
        'lblWeapon
        '
        Me.lblWeapon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWeapon.Location = New System.Drawing.Point(8, 112)
        Me.lblWeapon.Name = "lblWeapon"
        Me.lblWeapon.Size = New System.Drawing.Size(128, 23)
        Me.lblWeapon.TabIndex = 160
        Me.lblWeapon.Text = "Weapon"
        Me.lblWeapon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblWeapon, "Equipped Weapon")
        '
        'lblDmgAbs
        '
        Me.lblDmgAbs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDmgAbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDmgAbs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDmgAbs.Location = New System.Drawing.Point(312, 112)
        Me.lblDmgAbs.Name = "lblDmgAbs"
        Me.lblDmgAbs.Size = New System.Drawing.Size(48, 23)
        Me.lblDmgAbs.TabIndex = 168
        Me.lblDmgAbs.Text = "DmgAbs"
        Me.lblDmgAbs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblDmgAbs, "Damage Reduction")
        '
        'lblDmg
        '
        Me.lblDmg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDmg.Location = New System.Drawing.Point(144, 112)
        Me.lblDmg.Name = "lblDmg"
        Me.lblDmg.Size = New System.Drawing.Size(104, 23)
        Me.lblDmg.TabIndex = 169
        Me.lblDmg.Text = "Damage"
        Me.lblDmg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblDmg, "Damage")
        '
        'lblDefense
        '
        Me.lblDefense.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDefense.Location = New System.Drawing.Point(144, 160)
        Me.lblDefense.Name = "lblDefense"
        Me.lblDefense.Size = New System.Drawing.Size(104, 23)
        Me.lblDefense.TabIndex = 170
        Me.lblDefense.Text = "Defense"
        Me.lblDefense.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblDefense, "Total Defense")
        '
        'lblBlock
        '
        Me.lblBlock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBlock.Location = New System.Drawing.Point(144, 184)
        Me.lblBlock.Name = "lblBlock"
        Me.lblBlock.Size = New System.Drawing.Size(104, 23)
        Me.lblBlock.TabIndex = 171
        Me.lblBlock.Text = "Block"
        Me.lblBlock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblBlock, "% Chance to Block")
        '
        'picPic
        '
        Me.picPic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPic.Location = New System.Drawing.Point(304, 8)
        Me.picPic.Name = "picPic"
        Me.picPic.Size = New System.Drawing.Size(64, 64)
        Me.picPic.TabIndex = 172
        Me.picPic.TabStop = False
        Me.ToolTip.SetToolTip(Me.picPic, "What Your Character Looks Like")
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 100
        Me.ToolTip.AutoPopDelay = 3000
        Me.ToolTip.InitialDelay = 100
        Me.ToolTip.ReshowDelay = 20
        '
        'lblRange
        '
        Me.lblRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRange.Location = New System.Drawing.Point(144, 136)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(104, 23)
        Me.lblRange.TabIndex = 173
        Me.lblRange.Text = "Range"
        Me.lblRange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblRange, "Weapon Range")
        '
        'lblStatus
        '
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus.Location = New System.Drawing.Point(8, 80)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(208, 23)
        Me.lblStatus.TabIndex = 176
        Me.lblStatus.Text = "Normal"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblStatus, "Your Character's Health")
        '
        'lblNumItems
        '
        Me.lblNumItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumItems.Location = New System.Drawing.Point(256, 240)
        Me.lblNumItems.Name = "lblNumItems"
        Me.lblNumItems.Size = New System.Drawing.Size(48, 23)
        Me.lblNumItems.TabIndex = 178
        Me.lblNumItems.Text = "20/20"
        Me.lblNumItems.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblNumItems, "Number of Inventory Slots Filled")
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnItem1
        '
        Me.btnItem1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem1.Location = New System.Drawing.Point(8, 216)
        Me.btnItem1.Name = "btnItem1"
        Me.btnItem1.Size = New System.Drawing.Size(24, 24)
        Me.btnItem1.TabIndex = 179
        '
        'btnItem2
        '
        Me.btnItem2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem2.Location = New System.Drawing.Point(32, 216)
        Me.btnItem2.Name = "btnItem2"
        Me.btnItem2.Size = New System.Drawing.Size(24, 24)
        Me.btnItem2.TabIndex = 180
        '
        'btnItem3
        '
        Me.btnItem3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem3.Location = New System.Drawing.Point(56, 216)
        Me.btnItem3.Name = "btnItem3"
        Me.btnItem3.Size = New System.Drawing.Size(24, 24)
        Me.btnItem3.TabIndex = 181
        '
        'btnItem4
        '
        Me.btnItem4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem4.Location = New System.Drawing.Point(80, 216)
        Me.btnItem4.Name = "btnItem4"
        Me.btnItem4.Size = New System.Drawing.Size(24, 24)
        Me.btnItem4.TabIndex = 182
        '
        'btnItem5
        '
        Me.btnItem5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem5.Location = New System.Drawing.Point(104, 216)
        Me.btnItem5.Name = "btnItem5"
        Me.btnItem5.Size = New System.Drawing.Size(24, 24)
        Me.btnItem5.TabIndex = 183
        '
        'btnItem6
        '
        Me.btnItem6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem6.Location = New System.Drawing.Point(128, 216)
        Me.btnItem6.Name = "btnItem6"
        Me.btnItem6.Size = New System.Drawing.Size(24, 24)
        Me.btnItem6.TabIndex = 184
        '
        'btnItem7
        '
        Me.btnItem7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem7.Location = New System.Drawing.Point(152, 216)
        Me.btnItem7.Name = "btnItem7"
        Me.btnItem7.Size = New System.Drawing.Size(24, 24)
        Me.btnItem7.TabIndex = 185
        '
        'btnItem8
        '
        Me.btnItem8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem8.Location = New System.Drawing.Point(176, 216)
        Me.btnItem8.Name = "btnItem8"
        Me.btnItem8.Size = New System.Drawing.Size(24, 24)
        Me.btnItem8.TabIndex = 186
        '
        'btnItem9
        '
        Me.btnItem9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem9.Location = New System.Drawing.Point(200, 216)
        Me.btnItem9.Name = "btnItem9"
        Me.btnItem9.Size = New System.Drawing.Size(24, 24)
        Me.btnItem9.TabIndex = 187
        '
        'btnItem10
        '
        Me.btnItem10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem10.Location = New System.Drawing.Point(224, 216)
        Me.btnItem10.Name = "btnItem10"
        Me.btnItem10.Size = New System.Drawing.Size(24, 24)
        Me.btnItem10.TabIndex = 188
        '
        'btnItem20
        '
        Me.btnItem20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem20.Location = New System.Drawing.Point(224, 240)
        Me.btnItem20.Name = "btnItem20"
        Me.btnItem20.Size = New System.Drawing.Size(24, 24)
        Me.btnItem20.TabIndex = 198
        '
        'btnItem19
        '
        Me.btnItem19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem19.Location = New System.Drawing.Point(200, 240)
        Me.btnItem19.Name = "btnItem19"
        Me.btnItem19.Size = New System.Drawing.Size(24, 24)
        Me.btnItem19.TabIndex = 197
        '
        'btnItem18
        '
        Me.btnItem18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem18.Location = New System.Drawing.Point(176, 240)
        Me.btnItem18.Name = "btnItem18"
        Me.btnItem18.Size = New System.Drawing.Size(24, 24)
        Me.btnItem18.TabIndex = 196
        '
        'btnItem17
        '
        Me.btnItem17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem17.Location = New System.Drawing.Point(152, 240)
        Me.btnItem17.Name = "btnItem17"
        Me.btnItem17.Size = New System.Drawing.Size(24, 24)
        Me.btnItem17.TabIndex = 195
        '
        'btnItem16
        '
        Me.btnItem16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem16.Location = New System.Drawing.Point(128, 240)
        Me.btnItem16.Name = "btnItem16"
        Me.btnItem16.Size = New System.Drawing.Size(24, 24)
        Me.btnItem16.TabIndex = 194
        '
        'btnItem15
        '
        Me.btnItem15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem15.Location = New System.Drawing.Point(104, 240)
        Me.btnItem15.Name = "btnItem15"
        Me.btnItem15.Size = New System.Drawing.Size(24, 24)
        Me.btnItem15.TabIndex = 193
        '
        'btnItem14
        '
        Me.btnItem14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem14.Location = New System.Drawing.Point(80, 240)
        Me.btnItem14.Name = "btnItem14"
        Me.btnItem14.Size = New System.Drawing.Size(24, 24)
        Me.btnItem14.TabIndex = 192
        '
        'btnItem13
        '
        Me.btnItem13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem13.Location = New System.Drawing.Point(56, 240)
        Me.btnItem13.Name = "btnItem13"
        Me.btnItem13.Size = New System.Drawing.Size(24, 24)
        Me.btnItem13.TabIndex = 191
        '
        'btnItem12
        '
        Me.btnItem12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem12.Location = New System.Drawing.Point(32, 240)
        Me.btnItem12.Name = "btnItem12"
        Me.btnItem12.Size = New System.Drawing.Size(24, 24)
        Me.btnItem12.TabIndex = 190
        '
        'btnItem11
        '
        Me.btnItem11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItem11.Location = New System.Drawing.Point(8, 240)
        Me.btnItem11.Name = "btnItem11"
        Me.btnItem11.Size = New System.Drawing.Size(24, 24)
        Me.btnItem11.TabIndex = 189
        '
        'lblTurns
        '
        Me.lblTurns.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTurns.Location = New System.Drawing.Point(280, 80)
        Me.lblTurns.Name = "lblTurns"
        Me.lblTurns.Size = New System.Drawing.Size(88, 23)
        Me.lblTurns.TabIndex = 199
        Me.lblTurns.Text = "Turns: 9999"
        Me.lblTurns.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblTurns, "Total turns taken during the game.")
        '
        'lblDifficulty
        '
        Me.lblDifficulty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDifficulty.Location = New System.Drawing.Point(224, 8)
        Me.lblDifficulty.Name = "lblDifficulty"
        Me.lblDifficulty.Size = New System.Drawing.Size(72, 23)
        Me.lblDifficulty.TabIndex = 200
        Me.lblDifficulty.Text = "Normal"
        Me.lblDifficulty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblDifficulty, "Difficulty")
        '
        'frmview
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(370, 270)
        Me.Controls.Add(Me.lblDifficulty)
        Me.Controls.Add(Me.lblTurns)
        Me.Controls.Add(Me.btnItem20)
        Me.Controls.Add(Me.btnItem19)
        Me.Controls.Add(Me.btnItem18)
        Me.Controls.Add(Me.btnItem17)
        Me.Controls.Add(Me.btnItem16)
        Me.Controls.Add(Me.btnItem15)
        Me.Controls.Add(Me.btnItem14)
        Me.Controls.Add(Me.btnItem13)
        Me.Controls.Add(Me.btnItem12)
        Me.Controls.Add(Me.btnItem11)
        Me.Controls.Add(Me.btnItem10)
        Me.Controls.Add(Me.btnItem9)
        Me.Controls.Add(Me.btnItem8)
        Me.Controls.Add(Me.btnItem7)
        Me.Controls.Add(Me.btnItem6)
        Me.Controls.Add(Me.btnItem5)
        Me.Controls.Add(Me.btnItem4)
        Me.Controls.Add(Me.btnItem3)
        Me.Controls.Add(Me.btnItem2)
        Me.Controls.Add(Me.btnItem1)
        Me.Controls.Add(Me.lblNumItems)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblRange)
        Me.Controls.Add(Me.picPic)
        Me.Controls.Add(Me.lblBlock)
        Me.Controls.Add(Me.lblDefense)
        Me.Controls.Add(Me.lblDmg)
        Me.Controls.Add(Me.lblDmgAbs)
        Me.Controls.Add(Me.lblPoisRes)
        Me.Controls.Add(Me.lblLitRes)
        Me.Controls.Add(Me.lblIceRes)
        Me.Controls.Add(Me.lblFireRes)
        Me.Controls.Add(Me.lblShield)
        Me.Controls.Add(Me.lblHelmet)
        Me.Controls.Add(Me.lblArmor)
        Me.Controls.Add(Me.lblWeapon)
        Me.Controls.Add(Me.lblCha)
        Me.Controls.Add(Me.lblWis)
        Me.Controls.Add(Me.lblVit)
        Me.Controls.Add(Me.lblDex)
        Me.Controls.Add(Me.lblStr)
        Me.Controls.Add(Me.lblMana)
        Me.Controls.Add(Me.lblLife)
        Me.Controls.Add(Me.lblExp)
        Me.Controls.Add(Me.lblLevel)
        Me.Controls.Add(Me.lblRace)
        Me.Controls.Add(Me.lblName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmview"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Character"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
