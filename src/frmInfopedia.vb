Partial Public Class frmInfopedia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The timer and both image lists are built on this container, so they are disposed along with
    ''' it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    ''' <summary>
    ''' Weapons is checked at design time, so it is the category selected when the form opens.
    ''' </summary>
    Friend WithEvents radWeapons As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' lblLine is a bordered label one pixel wide at x 248, used as a vertical divider between the
    ''' detail column and the category buttons, and at 272 pixels it runs past the 238-pixel client
    ''' height.
    ''' </summary>
    Friend WithEvents lblLine As System.Windows.Forms.Label
    ''' <summary>
    ''' The category buttons stack at x 256 in 24-pixel steps, from Armor at y 32 down to Monsters
    ''' at y 200, and share the form as container, so checking one clears the others.
    ''' </summary>
    Friend WithEvents radArmor As System.Windows.Forms.RadioButton
    Friend WithEvents radHelmets As System.Windows.Forms.RadioButton
    Friend WithEvents radShields As System.Windows.Forms.RadioButton
    Friend WithEvents radItems As System.Windows.Forms.RadioButton
    Friend WithEvents radSpecial As System.Windows.Forms.RadioButton
    Friend WithEvents radMagic As System.Windows.Forms.RadioButton
    Friend WithEvents radSkills As System.Windows.Forms.RadioButton
    Friend WithEvents radMonsters As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' lblOne to lblEight step down by 24 pixels from y 40 to y 208; lblSix is laid out between
    ''' Five and Seven despite its later declaration.
    ''' </summary>
    Friend WithEvents lblOne As System.Windows.Forms.Label
    Friend WithEvents lblTwo As System.Windows.Forms.Label
    Friend WithEvents lblThree As System.Windows.Forms.Label
    Friend WithEvents lblFour As System.Windows.Forms.Label
    Friend WithEvents lblFive As System.Windows.Forms.Label
    Friend WithEvents lblSeven As System.Windows.Forms.Label
    Friend WithEvents lblEight As System.Windows.Forms.Label
    ''' <summary>
    ''' The two 32-pixel arrow buttons sit side by side under lblNumber, together spanning
    ''' picImage's 64-pixel width.
    ''' </summary>
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    ''' <summary>
    ''' It starts enabled with no interval set, so it ticks at the default 100 milliseconds as soon
    ''' as the form is built.
    ''' </summary>
    Friend WithEvents Timer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Its images are 64 by 64, the same size as picImage, so they show unscaled.
    ''' </summary>
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents lblSix As System.Windows.Forms.Label
    ''' <summary>
    ''' Monsters is a second 64 by 64 list, read from its own resource stream.
    ''' </summary>
    Friend WithEvents Monsters As System.Windows.Forms.ImageList
    ''' <summary>
    ''' It starts disabled, and its caption makes Alt+D its access key.
    ''' </summary>
    Friend WithEvents btnDetails As System.Windows.Forms.Button

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the disposing path frees the timer and image lists.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both paths.
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInfopedia))
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.radWeapons = New System.Windows.Forms.RadioButton()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.radArmor = New System.Windows.Forms.RadioButton()
        Me.radHelmets = New System.Windows.Forms.RadioButton()
        Me.radShields = New System.Windows.Forms.RadioButton()
        Me.radItems = New System.Windows.Forms.RadioButton()
        Me.radSpecial = New System.Windows.Forms.RadioButton()
        Me.radMagic = New System.Windows.Forms.RadioButton()
        Me.radSkills = New System.Windows.Forms.RadioButton()
        Me.radMonsters = New System.Windows.Forms.RadioButton()
        Me.lblOne = New System.Windows.Forms.Label()
        Me.lblTwo = New System.Windows.Forms.Label()
        Me.lblThree = New System.Windows.Forms.Label()
        Me.lblFour = New System.Windows.Forms.Label()
        Me.lblFive = New System.Windows.Forms.Label()
        Me.lblSix = New System.Windows.Forms.Label()
        Me.lblSeven = New System.Windows.Forms.Label()
        Me.lblEight = New System.Windows.Forms.Label()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.Monsters = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'picImage
        '
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Location = New System.Drawing.Point(8, 8)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(64, 64)
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'lblName
        '
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(80, 8)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(160, 23)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radWeapons
        '
        Me.radWeapons.Checked = True
        Me.radWeapons.Location = New System.Drawing.Point(256, 8)
        Me.radWeapons.Name = "radWeapons"
        Me.radWeapons.Size = New System.Drawing.Size(80, 24)
        Me.radWeapons.TabIndex = 2
        Me.radWeapons.TabStop = True
        Me.radWeapons.Text = "Weapons"
        '
        'lblLine
        '
        Me.lblLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLine.Location = New System.Drawing.Point(248, 0)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(1, 272)
        Me.lblLine.TabIndex = 3
        '
        'radArmor
        '
        Me.radArmor.Location = New System.Drawing.Point(256, 32)
        Me.radArmor.Name = "radArmor"
        Me.radArmor.Size = New System.Drawing.Size(80, 24)
        Me.radArmor.TabIndex = 4
        Me.radArmor.Text = "Armor"
        '
        'radHelmets
        '
        Me.radHelmets.Location = New System.Drawing.Point(256, 56)
        Me.radHelmets.Name = "radHelmets"
        Me.radHelmets.Size = New System.Drawing.Size(80, 24)
        Me.radHelmets.TabIndex = 5
        Me.radHelmets.Text = "Helmets"
        '
        'radShields
        '
        Me.radShields.Location = New System.Drawing.Point(256, 80)
        Me.radShields.Name = "radShields"
        Me.radShields.Size = New System.Drawing.Size(80, 24)
        Me.radShields.TabIndex = 6
        Me.radShields.Text = "Shields"
        '
        'radItems
        '
        Me.radItems.Location = New System.Drawing.Point(256, 104)
        Me.radItems.Name = "radItems"
        Me.radItems.Size = New System.Drawing.Size(80, 24)
        Me.radItems.TabIndex = 7
        Me.radItems.Text = "Items"
        '
        'radSpecial
        '
        Me.radSpecial.Location = New System.Drawing.Point(256, 128)
        Me.radSpecial.Name = "radSpecial"
        Me.radSpecial.Size = New System.Drawing.Size(80, 24)
        Me.radSpecial.TabIndex = 8
        Me.radSpecial.Text = "Special"
        '
        'radMagic
        '
        Me.radMagic.Location = New System.Drawing.Point(256, 152)
        Me.radMagic.Name = "radMagic"
        Me.radMagic.Size = New System.Drawing.Size(80, 24)
        Me.radMagic.TabIndex = 9
        Me.radMagic.Text = "Magic"
        '
        'radSkills
        '
        Me.radSkills.Location = New System.Drawing.Point(256, 176)
        Me.radSkills.Name = "radSkills"
        Me.radSkills.Size = New System.Drawing.Size(80, 24)
        Me.radSkills.TabIndex = 10
        Me.radSkills.Text = "Skills"
        '
        'radMonsters
        '
        Me.radMonsters.Location = New System.Drawing.Point(256, 200)
        Me.radMonsters.Name = "radMonsters"
        Me.radMonsters.Size = New System.Drawing.Size(80, 24)
        Me.radMonsters.TabIndex = 11
        Me.radMonsters.Text = "Monsters"
        '
        'lblOne
        '
        Me.lblOne.Location = New System.Drawing.Point(80, 40)
        Me.lblOne.Name = "lblOne"
        Me.lblOne.Size = New System.Drawing.Size(160, 23)
        Me.lblOne.TabIndex = 12
        Me.lblOne.Text = "One"
        Me.lblOne.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTwo
        '
        Me.lblTwo.Location = New System.Drawing.Point(80, 64)
        Me.lblTwo.Name = "lblTwo"
        Me.lblTwo.Size = New System.Drawing.Size(160, 23)
        Me.lblTwo.TabIndex = 13
        Me.lblTwo.Text = "Two"
        Me.lblTwo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblThree
        '
        Me.lblThree.Location = New System.Drawing.Point(80, 88)
        Me.lblThree.Name = "lblThree"
        Me.lblThree.Size = New System.Drawing.Size(160, 23)
        Me.lblThree.TabIndex = 14
        Me.lblThree.Text = "Three"
        Me.lblThree.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFour
        '
        Me.lblFour.Location = New System.Drawing.Point(80, 112)
        Me.lblFour.Name = "lblFour"
        Me.lblFour.Size = New System.Drawing.Size(160, 23)
        Me.lblFour.TabIndex = 15
        Me.lblFour.Text = "Four"
        Me.lblFour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFive
        '
        Me.lblFive.Location = New System.Drawing.Point(80, 136)
        Me.lblFive.Name = "lblFive"
        Me.lblFive.Size = New System.Drawing.Size(160, 23)
        Me.lblFive.TabIndex = 16
        Me.lblFive.Text = "Five"
        Me.lblFive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSix
        '
        Me.lblSix.Location = New System.Drawing.Point(80, 160)
        Me.lblSix.Name = "lblSix"
        Me.lblSix.Size = New System.Drawing.Size(160, 23)
        Me.lblSix.TabIndex = 17
        Me.lblSix.Text = "Six"
        Me.lblSix.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSeven
        '
        Me.lblSeven.Location = New System.Drawing.Point(80, 184)
        Me.lblSeven.Name = "lblSeven"
        Me.lblSeven.Size = New System.Drawing.Size(160, 23)
        Me.lblSeven.TabIndex = 18
        Me.lblSeven.Text = "Seven"
        Me.lblSeven.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEight
        '
        Me.lblEight.Location = New System.Drawing.Point(80, 208)
        Me.lblEight.Name = "lblEight"
        Me.lblEight.Size = New System.Drawing.Size(160, 23)
        Me.lblEight.TabIndex = 19
        Me.lblEight.Text = "Eight"
        Me.lblEight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(8, 104)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(32, 23)
        Me.btnPrevious.TabIndex = 20
        Me.btnPrevious.Text = "<--"
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(40, 104)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(32, 23)
        Me.btnNext.TabIndex = 21
        Me.btnNext.Text = "-->"
        '
        'lblNumber
        '
        Me.lblNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.Location = New System.Drawing.Point(8, 80)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(64, 23)
        Me.lblNumber.TabIndex = 22
        Me.lblNumber.Text = "1"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'Monsters
        '
        Me.Monsters.ImageSize = New System.Drawing.Size(64, 64)
        Me.Monsters.ImageStream = CType(resources.GetObject("Monsters.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Monsters.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnDetails
        '
        Me.btnDetails.Enabled = False
        Me.btnDetails.Location = New System.Drawing.Point(8, 136)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(64, 23)
        Me.btnDetails.TabIndex = 23
        Me.btnDetails.Text = "&Details"
        '
        'frmInfopedia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(336, 238)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.lblEight)
        Me.Controls.Add(Me.lblSeven)
        Me.Controls.Add(Me.lblSix)
        Me.Controls.Add(Me.lblFive)
        Me.Controls.Add(Me.lblFour)
        Me.Controls.Add(Me.lblThree)
        Me.Controls.Add(Me.lblTwo)
        Me.Controls.Add(Me.lblOne)
        Me.Controls.Add(Me.radMonsters)
        Me.Controls.Add(Me.radSkills)
        Me.Controls.Add(Me.radMagic)
        Me.Controls.Add(Me.radSpecial)
        Me.Controls.Add(Me.radItems)
        Me.Controls.Add(Me.radShields)
        Me.Controls.Add(Me.radHelmets)
        Me.Controls.Add(Me.radArmor)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.radWeapons)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.picImage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmInfopedia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Infopedia"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
