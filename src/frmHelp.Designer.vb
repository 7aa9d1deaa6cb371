<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabMoving As System.Windows.Forms.TabPage
    Friend WithEvents tabCombat As System.Windows.Forms.TabPage
    Friend WithEvents tabSkills As System.Windows.Forms.TabPage
    Friend WithEvents tabEquipment As System.Windows.Forms.TabPage
    Friend WithEvents tabMap As System.Windows.Forms.TabPage
    Friend WithEvents tabSkillChart As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents tabView As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents tabEncounters As System.Windows.Forms.TabPage
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHelp))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.tabMap = New System.Windows.Forms.TabPage
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.tabMoving = New System.Windows.Forms.TabPage
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.tabEquipment = New System.Windows.Forms.TabPage
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.tabView = New System.Windows.Forms.TabPage
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.tabEncounters = New System.Windows.Forms.TabPage
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.tabCombat = New System.Windows.Forms.TabPage
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.tabSkills = New System.Windows.Forms.TabPage
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.tabSkillChart = New System.Windows.Forms.TabPage
        Me.Label70 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.TabControl1.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabMap.SuspendLayout()
        Me.tabMoving.SuspendLayout()
        Me.tabEquipment.SuspendLayout()
        Me.tabView.SuspendLayout()
        Me.tabEncounters.SuspendLayout()
        Me.tabCombat.SuspendLayout()
        Me.tabSkills.SuspendLayout()
        Me.tabSkillChart.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabGeneral)
        Me.TabControl1.Controls.Add(Me.tabMap)
        Me.TabControl1.Controls.Add(Me.tabMoving)
        Me.TabControl1.Controls.Add(Me.tabEquipment)
        Me.TabControl1.Controls.Add(Me.tabView)
        Me.TabControl1.Controls.Add(Me.tabEncounters)
        Me.TabControl1.Controls.Add(Me.tabCombat)
        Me.TabControl1.Controls.Add(Me.tabSkills)
        Me.TabControl1.Controls.Add(Me.tabSkillChart)
        Me.TabControl1.Location = New System.Drawing.Point(24, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(544, 368)
        Me.TabControl1.TabIndex = 0
        '
        'tabGeneral
        '
        Me.tabGeneral.BackColor = System.Drawing.Color.White
        Me.tabGeneral.Controls.Add(Me.PictureBox9)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Size = New System.Drawing.Size(536, 342)
        Me.tabGeneral.TabIndex = 12
        Me.tabGeneral.Text = "General"
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(8, 2)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(520, 338)
        Me.PictureBox9.TabIndex = 3
        Me.PictureBox9.TabStop = False
        '
        'tabMap
        '
        Me.tabMap.BackColor = System.Drawing.Color.White
        Me.tabMap.Controls.Add(Me.PictureBox6)
        Me.tabMap.Location = New System.Drawing.Point(4, 22)
        Me.tabMap.Name = "tabMap"
        Me.tabMap.Size = New System.Drawing.Size(536, 342)
        Me.tabMap.TabIndex = 2
        Me.tabMap.Text = "Map"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(8, 2)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(520, 338)
        Me.PictureBox6.TabIndex = 3
        Me.PictureBox6.TabStop = False
        '
        'tabMoving
        '
        Me.tabMoving.BackColor = System.Drawing.Color.White
        Me.tabMoving.Controls.Add(Me.PictureBox5)
        Me.tabMoving.Location = New System.Drawing.Point(4, 22)
        Me.tabMoving.Name = "tabMoving"
        Me.tabMoving.Size = New System.Drawing.Size(536, 342)
        Me.tabMoving.TabIndex = 1
        Me.tabMoving.Text = "Moving"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(8, 2)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(520, 338)
        Me.PictureBox5.TabIndex = 2
        Me.PictureBox5.TabStop = False
        '
        'tabEquipment
        '
        Me.tabEquipment.BackColor = System.Drawing.Color.White
        Me.tabEquipment.Controls.Add(Me.PictureBox2)
        Me.tabEquipment.Location = New System.Drawing.Point(4, 22)
        Me.tabEquipment.Name = "tabEquipment"
        Me.tabEquipment.Size = New System.Drawing.Size(536, 342)
        Me.tabEquipment.TabIndex = 13
        Me.tabEquipment.Text = "Equipment"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(520, 338)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'tabView
        '
        Me.tabView.BackColor = System.Drawing.Color.White
        Me.tabView.Controls.Add(Me.PictureBox4)
        Me.tabView.Location = New System.Drawing.Point(4, 22)
        Me.tabView.Name = "tabView"
        Me.tabView.Size = New System.Drawing.Size(536, 342)
        Me.tabView.TabIndex = 6
        Me.tabView.Text = "View"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(8, 2)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(520, 338)
        Me.PictureBox4.TabIndex = 2
        Me.PictureBox4.TabStop = False
        '
        'tabEncounters
        '
        Me.tabEncounters.BackColor = System.Drawing.Color.White
        Me.tabEncounters.Controls.Add(Me.PictureBox7)
        Me.tabEncounters.Location = New System.Drawing.Point(4, 22)
        Me.tabEncounters.Name = "tabEncounters"
        Me.tabEncounters.Size = New System.Drawing.Size(536, 342)
        Me.tabEncounters.TabIndex = 3
        Me.tabEncounters.Text = "Encounters"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(520, 338)
        Me.PictureBox7.TabIndex = 1
        Me.PictureBox7.TabStop = False
        '
        'tabCombat
        '
        Me.tabCombat.BackColor = System.Drawing.Color.White
        Me.tabCombat.Controls.Add(Me.PictureBox3)
        Me.tabCombat.Location = New System.Drawing.Point(4, 22)
        Me.tabCombat.Name = "tabCombat"
        Me.tabCombat.Size = New System.Drawing.Size(536, 342)
        Me.tabCombat.TabIndex = 4
        Me.tabCombat.Text = "Combat"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(8, 2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(520, 338)
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'tabSkills
        '
        Me.tabSkills.BackColor = System.Drawing.Color.White
        Me.tabSkills.Controls.Add(Me.PictureBox8)
        Me.tabSkills.Location = New System.Drawing.Point(4, 22)
        Me.tabSkills.Name = "tabSkills"
        Me.tabSkills.Size = New System.Drawing.Size(536, 342)
        Me.tabSkills.TabIndex = 5
        Me.tabSkills.Text = "Skills"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(8, 2)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(520, 338)
        Me.PictureBox8.TabIndex = 2
        Me.PictureBox8.TabStop = False
        '
        'tabSkillChart
        '
        Me.tabSkillChart.BackColor = System.Drawing.Color.Silver
        Me.tabSkillChart.Controls.Add(Me.Label70)
        Me.tabSkillChart.Controls.Add(Me.PictureBox1)
        Me.tabSkillChart.Location = New System.Drawing.Point(4, 22)
        Me.tabSkillChart.Name = "tabSkillChart"
        Me.tabSkillChart.Size = New System.Drawing.Size(536, 342)
        Me.tabSkillChart.TabIndex = 14
        Me.tabSkillChart.Text = "Skill Chart"
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(8, 8)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(512, 23)
        Me.Label70.TabIndex = 1
        Me.Label70.Text = "Skill Chart: Skills avaliable, their prerequisites, and their required wisdom lev" & _
            "el."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-24, -32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(520, 320)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'frmHelp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(578, 406)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmHelp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help"
        Me.TabControl1.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabMap.ResumeLayout(False)
        Me.tabMoving.ResumeLayout(False)
        Me.tabEquipment.ResumeLayout(False)
        Me.tabView.ResumeLayout(False)
        Me.tabEncounters.ResumeLayout(False)
        Me.tabCombat.ResumeLayout(False)
        Me.tabSkills.ResumeLayout(False)
        Me.tabSkillChart.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
