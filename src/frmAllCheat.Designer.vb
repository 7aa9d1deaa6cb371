Partial Class frmAllCheat
    Inherits System.Windows.Forms.Form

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
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboSkills As System.Windows.Forms.ComboBox
    Friend WithEvents lblRace As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtExp As System.Windows.Forms.TextBox
    Friend WithEvents txtStr As System.Windows.Forms.TextBox
    Friend WithEvents txtDex As System.Windows.Forms.TextBox
    Friend WithEvents txtVit As System.Windows.Forms.TextBox
    Friend WithEvents txtWis As System.Windows.Forms.TextBox
    Friend WithEvents txtCha As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnRacePrev As System.Windows.Forms.Button
    Friend WithEvents btnRaceNext As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFloor As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnSkillSub As System.Windows.Forms.Button
    Friend WithEvents btnSkillAdd As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnOkay As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSex As System.Windows.Forms.TextBox
    Friend WithEvents lblSkill As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAllCheat))
        Me.cboSkills = New System.Windows.Forms.ComboBox()
        Me.lblRace = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtLevel = New System.Windows.Forms.TextBox()
        Me.txtExp = New System.Windows.Forms.TextBox()
        Me.txtStr = New System.Windows.Forms.TextBox()
        Me.txtDex = New System.Windows.Forms.TextBox()
        Me.txtVit = New System.Windows.Forms.TextBox()
        Me.txtWis = New System.Windows.Forms.TextBox()
        Me.txtCha = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnRacePrev = New System.Windows.Forms.Button()
        Me.btnRaceNext = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFloor = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnSkillSub = New System.Windows.Forms.Button()
        Me.btnSkillAdd = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnOkay = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSex = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSkill = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cboSkills
        '
        Me.cboSkills.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSkills.Location = New System.Drawing.Point(192, 136)
        Me.cboSkills.Name = "cboSkills"
        Me.cboSkills.Size = New System.Drawing.Size(136, 28)
        Me.cboSkills.TabIndex = 205
        Me.cboSkills.Text = "-----Skills-----"
        '
        'lblRace
        '
        Me.lblRace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRace.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRace.Location = New System.Drawing.Point(272, 8)
        Me.lblRace.Name = "lblRace"
        Me.lblRace.Size = New System.Drawing.Size(88, 23)
        Me.lblRace.TabIndex = 180
        Me.lblRace.Text = "Race"
        Me.lblRace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 100
        Me.ToolTip.AutoPopDelay = 3000
        Me.ToolTip.InitialDelay = 100
        Me.ToolTip.ReshowDelay = 20
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(96, 8)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(120, 26)
        Me.txtName.TabIndex = 206
        Me.txtName.Text = "Name"
        '
        'txtLevel
        '
        Me.txtLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevel.Location = New System.Drawing.Point(312, 72)
        Me.txtLevel.MaxLength = 2
        Me.txtLevel.Name = "txtLevel"
        Me.txtLevel.Size = New System.Drawing.Size(48, 26)
        Me.txtLevel.TabIndex = 207
        Me.txtLevel.Text = "Level"
        '
        'txtExp
        '
        Me.txtExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExp.Location = New System.Drawing.Point(96, 40)
        Me.txtExp.MaxLength = 50
        Me.txtExp.Name = "txtExp"
        Me.txtExp.Size = New System.Drawing.Size(168, 26)
        Me.txtExp.TabIndex = 208
        Me.txtExp.Text = "Experience"
        '
        'txtStr
        '
        Me.txtStr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStr.Location = New System.Drawing.Point(96, 72)
        Me.txtStr.MaxLength = 4
        Me.txtStr.Name = "txtStr"
        Me.txtStr.Size = New System.Drawing.Size(48, 26)
        Me.txtStr.TabIndex = 211
        Me.txtStr.Text = "Str"
        '
        'txtDex
        '
        Me.txtDex.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDex.Location = New System.Drawing.Point(96, 104)
        Me.txtDex.MaxLength = 4
        Me.txtDex.Name = "txtDex"
        Me.txtDex.Size = New System.Drawing.Size(48, 26)
        Me.txtDex.TabIndex = 212
        Me.txtDex.Text = "Dex"
        '
        'txtVit
        '
        Me.txtVit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVit.Location = New System.Drawing.Point(96, 136)
        Me.txtVit.MaxLength = 4
        Me.txtVit.Name = "txtVit"
        Me.txtVit.Size = New System.Drawing.Size(48, 26)
        Me.txtVit.TabIndex = 213
        Me.txtVit.Text = "Vit"
        '
        'txtWis
        '
        Me.txtWis.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWis.Location = New System.Drawing.Point(96, 168)
        Me.txtWis.MaxLength = 4
        Me.txtWis.Name = "txtWis"
        Me.txtWis.Size = New System.Drawing.Size(48, 26)
        Me.txtWis.TabIndex = 214
        Me.txtWis.Text = "Wis"
        '
        'txtCha
        '
        Me.txtCha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCha.Location = New System.Drawing.Point(96, 200)
        Me.txtCha.MaxLength = 4
        Me.txtCha.Name = "txtCha"
        Me.txtCha.Size = New System.Drawing.Size(48, 26)
        Me.txtCha.TabIndex = 215
        Me.txtCha.Text = "Cha"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 23)
        Me.Label1.TabIndex = 216
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.TabIndex = 217
        Me.Label2.Text = "Experience"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(360, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 23)
        Me.Label3.TabIndex = 218
        Me.Label3.Text = "Level"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 221
        Me.Label6.Text = "Strength"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 23)
        Me.Label7.TabIndex = 222
        Me.Label7.Text = "Dexterity"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 23)
        Me.Label8.TabIndex = 223
        Me.Label8.Text = "Vitality"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 23)
        Me.Label9.TabIndex = 224
        Me.Label9.Text = "Wisdom"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 23)
        Me.Label10.TabIndex = 225
        Me.Label10.Text = "Charisma"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRacePrev
        '
        Me.btnRacePrev.Location = New System.Drawing.Point(360, 8)
        Me.btnRacePrev.Name = "btnRacePrev"
        Me.btnRacePrev.Size = New System.Drawing.Size(24, 23)
        Me.btnRacePrev.TabIndex = 226
        Me.btnRacePrev.Text = "<"
        '
        'btnRaceNext
        '
        Me.btnRaceNext.Location = New System.Drawing.Point(384, 8)
        Me.btnRaceNext.Name = "btnRaceNext"
        Me.btnRaceNext.Size = New System.Drawing.Size(24, 23)
        Me.btnRaceNext.TabIndex = 227
        Me.btnRaceNext.Text = ">"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(408, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 23)
        Me.Label11.TabIndex = 228
        Me.Label11.Text = "Species"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFloor
        '
        Me.txtFloor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFloor.Location = New System.Drawing.Point(312, 104)
        Me.txtFloor.MaxLength = 4
        Me.txtFloor.Name = "txtFloor"
        Me.txtFloor.Size = New System.Drawing.Size(48, 26)
        Me.txtFloor.TabIndex = 229
        Me.txtFloor.Text = "Floor"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(360, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 23)
        Me.Label12.TabIndex = 230
        Me.Label12.Text = "Floor"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSkillSub
        '
        Me.btnSkillSub.Location = New System.Drawing.Point(384, 136)
        Me.btnSkillSub.Name = "btnSkillSub"
        Me.btnSkillSub.Size = New System.Drawing.Size(24, 23)
        Me.btnSkillSub.TabIndex = 232
        Me.btnSkillSub.Text = "-"
        '
        'btnSkillAdd
        '
        Me.btnSkillAdd.Location = New System.Drawing.Point(360, 136)
        Me.btnSkillAdd.Name = "btnSkillAdd"
        Me.btnSkillAdd.Size = New System.Drawing.Size(24, 23)
        Me.btnSkillAdd.TabIndex = 231
        Me.btnSkillAdd.Text = "+"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(408, 136)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 23)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "Skills"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOkay
        '
        Me.btnOkay.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnOkay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOkay.Location = New System.Drawing.Point(400, 232)
        Me.btnOkay.Name = "btnOkay"
        Me.btnOkay.Size = New System.Drawing.Size(80, 32)
        Me.btnOkay.TabIndex = 234
        Me.btnOkay.Text = "Okay"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 232)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(392, 48)
        Me.Label14.TabIndex = 235
        Me.Label14.Text = "Type in the prefered values here and then click Okay.  Use numbers only for every" & _
        "thing except Name."
        '
        'txtSex
        '
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(336, 40)
        Me.txtSex.MaxLength = 1
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(24, 26)
        Me.txtSex.TabIndex = 236
        Me.txtSex.Text = "M"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(360, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 23)
        Me.Label15.TabIndex = 237
        Me.Label15.Text = "Sex"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSkill
        '
        Me.lblSkill.BackColor = System.Drawing.Color.Transparent
        Me.lblSkill.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkill.Location = New System.Drawing.Point(328, 136)
        Me.lblSkill.Name = "lblSkill"
        Me.lblSkill.Size = New System.Drawing.Size(32, 23)
        Me.lblSkill.TabIndex = 238
        Me.lblSkill.Text = "0"
        Me.lblSkill.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAllCheat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(482, 270)
        Me.Controls.Add(Me.lblSkill)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnOkay)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnSkillSub)
        Me.Controls.Add(Me.btnSkillAdd)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtFloor)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnRaceNext)
        Me.Controls.Add(Me.btnRacePrev)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCha)
        Me.Controls.Add(Me.txtWis)
        Me.Controls.Add(Me.txtVit)
        Me.Controls.Add(Me.txtDex)
        Me.Controls.Add(Me.txtStr)
        Me.Controls.Add(Me.txtExp)
        Me.Controls.Add(Me.txtLevel)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cboSkills)
        Me.Controls.Add(Me.lblRace)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAllCheat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cheat"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
