Partial Class frmLevelUp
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
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents lblStr As System.Windows.Forms.Label
    Friend WithEvents lblNStr As System.Windows.Forms.Label
    Friend WithEvents lblNDex As System.Windows.Forms.Label
    Friend WithEvents lblNWis As System.Windows.Forms.Label
    Friend WithEvents lblNCha As System.Windows.Forms.Label
    Friend WithEvents btnUpStr As System.Windows.Forms.Button
    Friend WithEvents btnDownStr As System.Windows.Forms.Button
    Friend WithEvents btnDownDex As System.Windows.Forms.Button
    Friend WithEvents btnUpDex As System.Windows.Forms.Button
    Friend WithEvents btnDownVit As System.Windows.Forms.Button
    Friend WithEvents btnUpVit As System.Windows.Forms.Button
    Friend WithEvents btnDownWis As System.Windows.Forms.Button
    Friend WithEvents btnUpWis As System.Windows.Forms.Button
    Friend WithEvents btnDownCha As System.Windows.Forms.Button
    Friend WithEvents btnUpCha As System.Windows.Forms.Button
    Friend WithEvents lblPoints As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboSkill As System.Windows.Forms.ComboBox
    Friend WithEvents lblSkill As System.Windows.Forms.Label
    Friend WithEvents lblDex As System.Windows.Forms.Label
    Friend WithEvents lblVit As System.Windows.Forms.Label
    Friend WithEvents lblWis As System.Windows.Forms.Label
    Friend WithEvents lblCha As System.Windows.Forms.Label
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCurrent As System.Windows.Forms.ComboBox
    Friend WithEvents lblNVit As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.lblStr = New System.Windows.Forms.Label()
        Me.lblDex = New System.Windows.Forms.Label()
        Me.lblVit = New System.Windows.Forms.Label()
        Me.lblWis = New System.Windows.Forms.Label()
        Me.lblCha = New System.Windows.Forms.Label()
        Me.lblNStr = New System.Windows.Forms.Label()
        Me.lblNDex = New System.Windows.Forms.Label()
        Me.lblNVit = New System.Windows.Forms.Label()
        Me.lblNWis = New System.Windows.Forms.Label()
        Me.lblNCha = New System.Windows.Forms.Label()
        Me.btnUpStr = New System.Windows.Forms.Button()
        Me.btnDownStr = New System.Windows.Forms.Button()
        Me.btnDownDex = New System.Windows.Forms.Button()
        Me.btnUpDex = New System.Windows.Forms.Button()
        Me.btnDownVit = New System.Windows.Forms.Button()
        Me.btnUpVit = New System.Windows.Forms.Button()
        Me.btnDownWis = New System.Windows.Forms.Button()
        Me.btnUpWis = New System.Windows.Forms.Button()
        Me.btnDownCha = New System.Windows.Forms.Button()
        Me.btnUpCha = New System.Windows.Forms.Button()
        Me.lblPoints = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboSkill = New System.Windows.Forms.ComboBox()
        Me.lblSkill = New System.Windows.Forms.Label()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboCurrent = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'btnAccept
        '
        Me.btnAccept.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnAccept.Enabled = False
        Me.btnAccept.Location = New System.Drawing.Point(240, 152)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.TabIndex = 0
        Me.btnAccept.Text = "&Accept"
        '
        'lblStr
        '
        Me.lblStr.BackColor = System.Drawing.Color.Silver
        Me.lblStr.Location = New System.Drawing.Point(8, 64)
        Me.lblStr.Name = "lblStr"
        Me.lblStr.Size = New System.Drawing.Size(96, 16)
        Me.lblStr.TabIndex = 1
        Me.lblStr.Text = "Add Strength"
        '
        'lblDex
        '
        Me.lblDex.BackColor = System.Drawing.Color.Silver
        Me.lblDex.Location = New System.Drawing.Point(8, 88)
        Me.lblDex.Name = "lblDex"
        Me.lblDex.Size = New System.Drawing.Size(96, 16)
        Me.lblDex.TabIndex = 2
        Me.lblDex.Text = "Add Dexterity"
        '
        'lblVit
        '
        Me.lblVit.BackColor = System.Drawing.Color.Silver
        Me.lblVit.Location = New System.Drawing.Point(8, 112)
        Me.lblVit.Name = "lblVit"
        Me.lblVit.Size = New System.Drawing.Size(96, 16)
        Me.lblVit.TabIndex = 3
        Me.lblVit.Text = "Add Vitality"
        '
        'lblWis
        '
        Me.lblWis.BackColor = System.Drawing.Color.Silver
        Me.lblWis.Location = New System.Drawing.Point(8, 136)
        Me.lblWis.Name = "lblWis"
        Me.lblWis.Size = New System.Drawing.Size(96, 16)
        Me.lblWis.TabIndex = 4
        Me.lblWis.Text = "Add Wisdom"
        '
        'lblCha
        '
        Me.lblCha.BackColor = System.Drawing.Color.Silver
        Me.lblCha.Location = New System.Drawing.Point(8, 160)
        Me.lblCha.Name = "lblCha"
        Me.lblCha.Size = New System.Drawing.Size(96, 16)
        Me.lblCha.TabIndex = 5
        Me.lblCha.Text = "Add Charisma"
        '
        'lblNStr
        '
        Me.lblNStr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNStr.Location = New System.Drawing.Point(104, 64)
        Me.lblNStr.Name = "lblNStr"
        Me.lblNStr.Size = New System.Drawing.Size(32, 16)
        Me.lblNStr.TabIndex = 6
        '
        'lblNDex
        '
        Me.lblNDex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNDex.Location = New System.Drawing.Point(104, 88)
        Me.lblNDex.Name = "lblNDex"
        Me.lblNDex.Size = New System.Drawing.Size(32, 16)
        Me.lblNDex.TabIndex = 7
        '
        'lblNVit
        '
        Me.lblNVit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNVit.Location = New System.Drawing.Point(104, 112)
        Me.lblNVit.Name = "lblNVit"
        Me.lblNVit.Size = New System.Drawing.Size(32, 16)
        Me.lblNVit.TabIndex = 8
        '
        'lblNWis
        '
        Me.lblNWis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNWis.Location = New System.Drawing.Point(104, 136)
        Me.lblNWis.Name = "lblNWis"
        Me.lblNWis.Size = New System.Drawing.Size(32, 16)
        Me.lblNWis.TabIndex = 9
        '
        'lblNCha
        '
        Me.lblNCha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNCha.Location = New System.Drawing.Point(104, 160)
        Me.lblNCha.Name = "lblNCha"
        Me.lblNCha.Size = New System.Drawing.Size(32, 16)
        Me.lblNCha.TabIndex = 10
        '
        'btnUpStr
        '
        Me.btnUpStr.Location = New System.Drawing.Point(136, 64)
        Me.btnUpStr.Name = "btnUpStr"
        Me.btnUpStr.Size = New System.Drawing.Size(24, 16)
        Me.btnUpStr.TabIndex = 11
        Me.btnUpStr.Text = "/\"
        Me.btnUpStr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDownStr
        '
        Me.btnDownStr.Location = New System.Drawing.Point(160, 64)
        Me.btnDownStr.Name = "btnDownStr"
        Me.btnDownStr.Size = New System.Drawing.Size(24, 16)
        Me.btnDownStr.TabIndex = 12
        Me.btnDownStr.Text = "\/"
        Me.btnDownStr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDownDex
        '
        Me.btnDownDex.Location = New System.Drawing.Point(160, 88)
        Me.btnDownDex.Name = "btnDownDex"
        Me.btnDownDex.Size = New System.Drawing.Size(24, 16)
        Me.btnDownDex.TabIndex = 14
        Me.btnDownDex.Text = "\/"
        Me.btnDownDex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpDex
        '
        Me.btnUpDex.Location = New System.Drawing.Point(136, 88)
        Me.btnUpDex.Name = "btnUpDex"
        Me.btnUpDex.Size = New System.Drawing.Size(24, 16)
        Me.btnUpDex.TabIndex = 13
        Me.btnUpDex.Text = "/\"
        Me.btnUpDex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDownVit
        '
        Me.btnDownVit.Location = New System.Drawing.Point(160, 112)
        Me.btnDownVit.Name = "btnDownVit"
        Me.btnDownVit.Size = New System.Drawing.Size(24, 16)
        Me.btnDownVit.TabIndex = 16
        Me.btnDownVit.Text = "\/"
        Me.btnDownVit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpVit
        '
        Me.btnUpVit.Location = New System.Drawing.Point(136, 112)
        Me.btnUpVit.Name = "btnUpVit"
        Me.btnUpVit.Size = New System.Drawing.Size(24, 16)
        Me.btnUpVit.TabIndex = 15
        Me.btnUpVit.Text = "/\"
        Me.btnUpVit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDownWis
        '
        Me.btnDownWis.Location = New System.Drawing.Point(160, 136)
        Me.btnDownWis.Name = "btnDownWis"
        Me.btnDownWis.Size = New System.Drawing.Size(24, 16)
        Me.btnDownWis.TabIndex = 18
        Me.btnDownWis.Text = "\/"
        Me.btnDownWis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpWis
        '
        Me.btnUpWis.Location = New System.Drawing.Point(136, 136)
        Me.btnUpWis.Name = "btnUpWis"
        Me.btnUpWis.Size = New System.Drawing.Size(24, 16)
        Me.btnUpWis.TabIndex = 17
        Me.btnUpWis.Text = "/\"
        Me.btnUpWis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDownCha
        '
        Me.btnDownCha.Location = New System.Drawing.Point(160, 160)
        Me.btnDownCha.Name = "btnDownCha"
        Me.btnDownCha.Size = New System.Drawing.Size(24, 16)
        Me.btnDownCha.TabIndex = 20
        Me.btnDownCha.Text = "\/"
        Me.btnDownCha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpCha
        '
        Me.btnUpCha.Location = New System.Drawing.Point(136, 160)
        Me.btnUpCha.Name = "btnUpCha"
        Me.btnUpCha.Size = New System.Drawing.Size(24, 16)
        Me.btnUpCha.TabIndex = 19
        Me.btnUpCha.Text = "/\"
        Me.btnUpCha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPoints
        '
        Me.lblPoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoints.Location = New System.Drawing.Point(104, 40)
        Me.lblPoints.Name = "lblPoints"
        Me.lblPoints.Size = New System.Drawing.Size(32, 16)
        Me.lblPoints.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Location = New System.Drawing.Point(8, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Points Left:"
        '
        'cboSkill
        '
        Me.cboSkill.Location = New System.Drawing.Point(192, 104)
        Me.cboSkill.Name = "cboSkill"
        Me.cboSkill.Size = New System.Drawing.Size(121, 21)
        Me.cboSkill.TabIndex = 23
        Me.cboSkill.Text = "SKILLS:"
        '
        'lblSkill
        '
        Me.lblSkill.BackColor = System.Drawing.Color.Silver
        Me.lblSkill.Location = New System.Drawing.Point(192, 88)
        Me.lblSkill.Name = "lblSkill"
        Me.lblSkill.Size = New System.Drawing.Size(120, 16)
        Me.lblSkill.TabIndex = 24
        Me.lblSkill.Text = "Choose a new skill:"
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 32)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "You have gained a level. Decide which skill to learn and what stats to increase."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(192, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Current Skills:"
        '
        'cboCurrent
        '
        Me.cboCurrent.Location = New System.Drawing.Point(192, 56)
        Me.cboCurrent.Name = "cboCurrent"
        Me.cboCurrent.Size = New System.Drawing.Size(121, 21)
        Me.cboCurrent.TabIndex = 27
        Me.cboCurrent.Text = "CURRENT:"
        '
        'frmLevelUp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(322, 192)
        Me.Controls.Add(Me.cboCurrent)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSkill)
        Me.Controls.Add(Me.cboSkill)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPoints)
        Me.Controls.Add(Me.btnDownCha)
        Me.Controls.Add(Me.btnUpCha)
        Me.Controls.Add(Me.btnDownWis)
        Me.Controls.Add(Me.btnUpWis)
        Me.Controls.Add(Me.btnDownVit)
        Me.Controls.Add(Me.btnUpVit)
        Me.Controls.Add(Me.btnDownDex)
        Me.Controls.Add(Me.btnUpDex)
        Me.Controls.Add(Me.btnDownStr)
        Me.Controls.Add(Me.btnUpStr)
        Me.Controls.Add(Me.lblNCha)
        Me.Controls.Add(Me.lblNWis)
        Me.Controls.Add(Me.lblNVit)
        Me.Controls.Add(Me.lblNDex)
        Me.Controls.Add(Me.lblNStr)
        Me.Controls.Add(Me.lblCha)
        Me.Controls.Add(Me.lblWis)
        Me.Controls.Add(Me.lblVit)
        Me.Controls.Add(Me.lblDex)
        Me.Controls.Add(Me.lblStr)
        Me.Controls.Add(Me.btnAccept)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmLevelUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select new stat points and a skill!"
        Me.ResumeLayout(False)

    End Sub

End Class
