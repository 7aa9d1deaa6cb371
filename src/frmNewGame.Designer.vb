<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewGame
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
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents radMale As System.Windows.Forms.RadioButton
    Friend WithEvents radFemale As System.Windows.Forms.RadioButton
    Friend WithEvents lblDifficulty As System.Windows.Forms.Label
    Friend WithEvents cboDifficulty As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.radMale = New System.Windows.Forms.RadioButton
        Me.radFemale = New System.Windows.Forms.RadioButton
        Me.lblDifficulty = New System.Windows.Forms.Label
        Me.cboDifficulty = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(12, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(70, 16)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(88, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(160, 20)
        Me.txtName.TabIndex = 1
        '
        'radMale
        '
        Me.radMale.Checked = True
        Me.radMale.Location = New System.Drawing.Point(88, 40)
        Me.radMale.Name = "radMale"
        Me.radMale.Size = New System.Drawing.Size(70, 20)
        Me.radMale.TabIndex = 2
        Me.radMale.Text = "Male"
        '
        'radFemale
        '
        Me.radFemale.Location = New System.Drawing.Point(164, 40)
        Me.radFemale.Name = "radFemale"
        Me.radFemale.Size = New System.Drawing.Size(80, 20)
        Me.radFemale.TabIndex = 3
        Me.radFemale.Text = "Female"
        '
        'lblDifficulty
        '
        Me.lblDifficulty.Location = New System.Drawing.Point(12, 71)
        Me.lblDifficulty.Name = "lblDifficulty"
        Me.lblDifficulty.Size = New System.Drawing.Size(70, 16)
        Me.lblDifficulty.TabIndex = 4
        Me.lblDifficulty.Text = "Difficulty:"
        '
        'cboDifficulty
        '
        Me.cboDifficulty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDifficulty.Items.AddRange(New Object() {"Easy", "Normal", "Hard", "Nightmare"})
        Me.cboDifficulty.Location = New System.Drawing.Point(88, 68)
        Me.cboDifficulty.Name = "cboDifficulty"
        Me.cboDifficulty.Size = New System.Drawing.Size(160, 21)
        Me.cboDifficulty.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(88, 100)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 24)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "Start"
        '
        'frmNewGame
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(264, 136)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboDifficulty)
        Me.Controls.Add(Me.lblDifficulty)
        Me.Controls.Add(Me.radFemale)
        Me.Controls.Add(Me.radMale)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewGame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Game"
        Me.cboDifficulty.SelectedIndex = 1
        Me.ResumeLayout(False)

    End Sub

End Class
