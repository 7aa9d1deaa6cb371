Partial Class frmTips
    Inherits System.Windows.Forms.Form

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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabBuilds As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabFormulas As System.Windows.Forms.TabPage
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tabTips As System.Windows.Forms.TabPage
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabBuilds = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabFormulas = New System.Windows.Forms.TabPage
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tabTips = New System.Windows.Forms.TabPage
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tabBuilds.SuspendLayout()
        Me.tabFormulas.SuspendLayout()
        Me.tabTips.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabTips)
        Me.TabControl1.Controls.Add(Me.tabBuilds)
        Me.TabControl1.Controls.Add(Me.tabFormulas)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(544, 368)
        Me.TabControl1.TabIndex = 1
        '
        'tabBuilds
        '
        Me.tabBuilds.BackColor = System.Drawing.Color.White
        Me.tabBuilds.Controls.Add(Me.Label6)
        Me.tabBuilds.Controls.Add(Me.Label5)
        Me.tabBuilds.Controls.Add(Me.Label4)
        Me.tabBuilds.Controls.Add(Me.Label3)
        Me.tabBuilds.Controls.Add(Me.Label7)
        Me.tabBuilds.Controls.Add(Me.Label2)
        Me.tabBuilds.Controls.Add(Me.Label1)
        Me.tabBuilds.Location = New System.Drawing.Point(4, 22)
        Me.tabBuilds.Name = "tabBuilds"
        Me.tabBuilds.Size = New System.Drawing.Size(536, 342)
        Me.tabBuilds.TabIndex = 0
        Me.tabBuilds.Text = "Builds"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(8, 320)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(520, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(520, 64)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "* MELEE: A standard character that depends on their weapon to survive. Strength a" & _
        "nd Dexterity are musts. Vitality will also be required in bulk. Wisdom is not ne" & _
        "eded. Charisma is also not much of a priority unless  you really want allies. Fo" & _
        "r skills, pile as many points in Regenerate and Haste as you can. Mute would als" & _
        "o be a good idea. Skills like Magic Shield and Guardian would also be a tremendo" & _
        "us help."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(520, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ideas for Building Your Character"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabFormulas
        '
        Me.tabFormulas.BackColor = System.Drawing.Color.White
        Me.tabFormulas.Controls.Add(Me.Label18)
        Me.tabFormulas.Controls.Add(Me.Label8)
        Me.tabFormulas.Controls.Add(Me.Label33)
        Me.tabFormulas.Controls.Add(Me.Label32)
        Me.tabFormulas.Controls.Add(Me.Label31)
        Me.tabFormulas.Controls.Add(Me.Label30)
        Me.tabFormulas.Controls.Add(Me.Label12)
        Me.tabFormulas.Controls.Add(Me.Label11)
        Me.tabFormulas.Location = New System.Drawing.Point(4, 22)
        Me.tabFormulas.Name = "tabFormulas"
        Me.tabFormulas.Size = New System.Drawing.Size(536, 342)
        Me.tabFormulas.TabIndex = 2
        Me.tabFormulas.Text = "Formulas"
        Me.tabFormulas.Visible = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(8, 88)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(520, 16)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "* Hit %  = RandomNumber (0 to (Dexterity + CharacterLevel))"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(8, 72)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(520, 16)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "* Block %= ShieldBlock %"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(8, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(520, 32)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "* Defense = ArmorDef + HelmetDef + ShieldDef + ((ArmorDef + HelmetDef + ShieldDef" & _
        ") x (Dexterity / 100))"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(8, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(520, 16)
        Me.Label30.TabIndex = 8
        Me.Label30.Text = "* Damage = WeaponDamage + (WeaponDamage x (Strength / 100))"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(8, 320)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(520, 16)
        Me.Label12.TabIndex = 7
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(520, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Formulas the Game Uses"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabTips
        '
        Me.tabTips.BackColor = System.Drawing.Color.White
        Me.tabTips.Controls.Add(Me.Label17)
        Me.tabTips.Controls.Add(Me.Label16)
        Me.tabTips.Controls.Add(Me.Label15)
        Me.tabTips.Controls.Add(Me.Label14)
        Me.tabTips.Controls.Add(Me.Label13)
        Me.tabTips.Controls.Add(Me.Label25)
        Me.tabTips.Controls.Add(Me.Label10)
        Me.tabTips.Controls.Add(Me.Label9)
        Me.tabTips.Location = New System.Drawing.Point(4, 22)
        Me.tabTips.Name = "tabTips"
        Me.tabTips.Size = New System.Drawing.Size(536, 342)
        Me.tabTips.TabIndex = 1
        Me.tabTips.Text = "Tips"
        Me.tabTips.Visible = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(8, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(520, 40)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "* Wall Shield: Monsters in this game are stupid. If you can quickly run around a " & _
        "wall the monster will often get stuck and will not be able to follow you. From t" & _
        "his point you can either flee in safety or easily kill the monster with a ranged" & _
        " attack."
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(8, 320)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(520, 16)
        Me.Label10.TabIndex = 2
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(520, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Strategies That Will Aid You in the Dungeon"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(8, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(520, 40)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "* Useless Items?: There are several items in the game that appear useless. Howeve" & _
        "r they can be good to keep in stock sometimes as you never know when you might r" & _
        "un across a monster that is willing to give you something good for it."
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(8, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(520, 32)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "* Antidote is Your Friend!: It is always nice to keep at least one of these in yo" & _
        "ur inventory in case a monster stuns or charms you. You can still use items even" & _
        " if you have no movement points!"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(8, 136)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(520, 32)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "* Explore: Even if you know where the stairs are it is usually a good idea to exp" & _
        "lore a good chunk of each floor so that you can gain needed experience and items" & _
        "."
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(8, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(520, 40)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "* Party Woes: It can only take one vampire or werewolf to tear apart your party. I" & _
        "f one member of your party falls they turn into a monster and a domino effect can" & _
        " likely occur ultimately ending up with you losing the game. Beware!"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(8, 208)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(520, 32)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "* Save: It is a good idea to save often. If you lose the game you will have to sta" & _
        "rt back where you last saved. The more you save the less time you lose."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(520, 56)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "* ELEMENTALIST:  This character will pile most skill points into elemental damage " & _
        "skills in order to fight through the dungeon. Strength and Dexterity won't be nee" & _
        "ded much. Vitality should recieve a fair amount. Wisdom should get the bulk of t" & _
        "he points. Charisma would also be good for get allies to take the hits for you. " & _
        "Skill points in Will is also a must."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(520, 49)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "* NECROMANCER: This character would use the Skeleton, Doom, and DeathCapture skil" & _
        "ls to build an army to fight for the character. DeathCapture would probably be b" & _
        "est and most points should go into it. Strength and Dexterity would not be neede" & _
        "d much. Vitality is nice. Wisdom is a must. Charisma would also be nice to get n" & _
        "ot dead allies. The Will skill once again is a must."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(8, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(520, 56)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "* ASSASSIN: A master of the shadows. Use the Cloak skill along with Stun, Haste, " & _
        "and maybe Teleport. Will may be needed as these skills can cost a bunch of mana." & _
        " Strength and Dexterity is only needed as much as the weapon of your choice need" & _
        "s. Vitality is good. Wisdom maybe. Not much Charisma is needed."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(520, 64)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "* RANGED: A standard bow using character. Enough strength and dexterity will be ne" & _
        "eded to use the more powerful bows. Vitality won't be as needed as with a melee " & _
        "fighter as bow users should not be very close to the monsters. Not much Wisdom i" & _
        "s needed. Charisma may be wanted to recruit melee fighters to protect you. Regen" & _
        "erate will be useful but haste will be most important. Mute will also be useful."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(520, 16)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "* Miss% = RandomNumber (0 to (TargetDex + TargetDefense))"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(8, 120)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(520, 16)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "* Hit is successful if Hit% > Miss%"
        '
        'frmTips
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(544, 366)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmTips"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tips"
        Me.TabControl1.ResumeLayout(False)
        Me.tabBuilds.ResumeLayout(False)
        Me.tabFormulas.ResumeLayout(False)
        Me.tabTips.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
