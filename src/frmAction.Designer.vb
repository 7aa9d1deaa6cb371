<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAction
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAction))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAttack = New System.Windows.Forms.Button
        Me.btnMove = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnPoisonDart = New System.Windows.Forms.Button
        Me.btnPoisonStrike = New System.Windows.Forms.Button
        Me.btnFireball = New System.Windows.Forms.Button
        Me.btnFireBomb = New System.Windows.Forms.Button
        Me.btnIceBlast = New System.Windows.Forms.Button
        Me.btnBlizzard = New System.Windows.Forms.Button
        Me.btnLitBall = New System.Windows.Forms.Button
        Me.btnEnergyNova = New System.Windows.Forms.Button
        Me.btnElements = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnCloak = New System.Windows.Forms.Button
        Me.btnHeal = New System.Windows.Forms.Button
        Me.btnHaste = New System.Windows.Forms.Button
        Me.btnTeleport = New System.Windows.Forms.Button
        Me.btnMagicShield = New System.Windows.Forms.Button
        Me.btnGuardian = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnStun = New System.Windows.Forms.Button
        Me.btnSlow = New System.Windows.Forms.Button
        Me.btnMute = New System.Windows.Forms.Button
        Me.btnDrain = New System.Windows.Forms.Button
        Me.btnCripple = New System.Windows.Forms.Button
        Me.btnCharm = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSkeleton = New System.Windows.Forms.Button
        Me.btnDoom = New System.Windows.Forms.Button
        Me.btnDeathCapture = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnRegen = New System.Windows.Forms.Button
        Me.btnWill = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Basic:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAttack
        '
        Me.btnAttack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAttack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttack.Image = CType(resources.GetObject("btnAttack.Image"), System.Drawing.Image)
        Me.btnAttack.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAttack.Location = New System.Drawing.Point(88, 0)
        Me.btnAttack.Name = "btnAttack"
        Me.btnAttack.Size = New System.Drawing.Size(64, 72)
        Me.btnAttack.TabIndex = 1
        Me.btnAttack.Text = "Attack"
        Me.btnAttack.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnMove
        '
        Me.btnMove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMove.Image = CType(resources.GetObject("btnMove.Image"), System.Drawing.Image)
        Me.btnMove.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMove.Location = New System.Drawing.Point(152, 0)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(64, 72)
        Me.btnMove.TabIndex = 2
        Me.btnMove.Text = "Move"
        Me.btnMove.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 24)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Elements:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPoisonDart
        '
        Me.btnPoisonDart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPoisonDart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPoisonDart.Image = CType(resources.GetObject("btnPoisonDart.Image"), System.Drawing.Image)
        Me.btnPoisonDart.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPoisonDart.Location = New System.Drawing.Point(152, 80)
        Me.btnPoisonDart.Name = "btnPoisonDart"
        Me.btnPoisonDart.Size = New System.Drawing.Size(64, 72)
        Me.btnPoisonDart.TabIndex = 4
        Me.btnPoisonDart.Text = "Poison Dart"
        Me.btnPoisonDart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPoisonDart.Visible = False
        '
        'btnPoisonStrike
        '
        Me.btnPoisonStrike.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPoisonStrike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPoisonStrike.Image = CType(resources.GetObject("btnPoisonStrike.Image"), System.Drawing.Image)
        Me.btnPoisonStrike.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPoisonStrike.Location = New System.Drawing.Point(88, 80)
        Me.btnPoisonStrike.Name = "btnPoisonStrike"
        Me.btnPoisonStrike.Size = New System.Drawing.Size(64, 72)
        Me.btnPoisonStrike.TabIndex = 5
        Me.btnPoisonStrike.Text = "Poison Strike"
        Me.btnPoisonStrike.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPoisonStrike.Visible = False
        '
        'btnFireball
        '
        Me.btnFireball.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFireball.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFireball.Image = CType(resources.GetObject("btnFireball.Image"), System.Drawing.Image)
        Me.btnFireball.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFireball.Location = New System.Drawing.Point(216, 80)
        Me.btnFireball.Name = "btnFireball"
        Me.btnFireball.Size = New System.Drawing.Size(64, 72)
        Me.btnFireball.TabIndex = 6
        Me.btnFireball.Text = "Fireball"
        Me.btnFireball.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFireball.Visible = False
        '
        'btnFireBomb
        '
        Me.btnFireBomb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFireBomb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFireBomb.Image = CType(resources.GetObject("btnFireBomb.Image"), System.Drawing.Image)
        Me.btnFireBomb.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFireBomb.Location = New System.Drawing.Point(280, 80)
        Me.btnFireBomb.Name = "btnFireBomb"
        Me.btnFireBomb.Size = New System.Drawing.Size(64, 72)
        Me.btnFireBomb.TabIndex = 7
        Me.btnFireBomb.Text = "Fire Bomb"
        Me.btnFireBomb.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFireBomb.Visible = False
        '
        'btnIceBlast
        '
        Me.btnIceBlast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIceBlast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIceBlast.Image = CType(resources.GetObject("btnIceBlast.Image"), System.Drawing.Image)
        Me.btnIceBlast.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnIceBlast.Location = New System.Drawing.Point(344, 80)
        Me.btnIceBlast.Name = "btnIceBlast"
        Me.btnIceBlast.Size = New System.Drawing.Size(64, 72)
        Me.btnIceBlast.TabIndex = 8
        Me.btnIceBlast.Text = "Ice Blast"
        Me.btnIceBlast.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnIceBlast.Visible = False
        '
        'btnBlizzard
        '
        Me.btnBlizzard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBlizzard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBlizzard.Image = CType(resources.GetObject("btnBlizzard.Image"), System.Drawing.Image)
        Me.btnBlizzard.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBlizzard.Location = New System.Drawing.Point(408, 80)
        Me.btnBlizzard.Name = "btnBlizzard"
        Me.btnBlizzard.Size = New System.Drawing.Size(64, 72)
        Me.btnBlizzard.TabIndex = 9
        Me.btnBlizzard.Text = "Blizzard"
        Me.btnBlizzard.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBlizzard.Visible = False
        '
        'btnLitBall
        '
        Me.btnLitBall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLitBall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLitBall.Image = CType(resources.GetObject("btnLitBall.Image"), System.Drawing.Image)
        Me.btnLitBall.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLitBall.Location = New System.Drawing.Point(472, 80)
        Me.btnLitBall.Name = "btnLitBall"
        Me.btnLitBall.Size = New System.Drawing.Size(64, 72)
        Me.btnLitBall.TabIndex = 10
        Me.btnLitBall.Text = "Lit Ball"
        Me.btnLitBall.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLitBall.Visible = False
        '
        'btnEnergyNova
        '
        Me.btnEnergyNova.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnergyNova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnergyNova.Image = CType(resources.GetObject("btnEnergyNova.Image"), System.Drawing.Image)
        Me.btnEnergyNova.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEnergyNova.Location = New System.Drawing.Point(536, 80)
        Me.btnEnergyNova.Name = "btnEnergyNova"
        Me.btnEnergyNova.Size = New System.Drawing.Size(64, 72)
        Me.btnEnergyNova.TabIndex = 11
        Me.btnEnergyNova.Text = "Energy Nova"
        Me.btnEnergyNova.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEnergyNova.Visible = False
        '
        'btnElements
        '
        Me.btnElements.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElements.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElements.Image = CType(resources.GetObject("btnElements.Image"), System.Drawing.Image)
        Me.btnElements.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnElements.Location = New System.Drawing.Point(600, 80)
        Me.btnElements.Name = "btnElements"
        Me.btnElements.Size = New System.Drawing.Size(64, 72)
        Me.btnElements.TabIndex = 12
        Me.btnElements.Text = "Elements"
        Me.btnElements.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnElements.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 24)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Boosts:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCloak
        '
        Me.btnCloak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloak.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloak.Image = CType(resources.GetObject("btnCloak.Image"), System.Drawing.Image)
        Me.btnCloak.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCloak.Location = New System.Drawing.Point(216, 160)
        Me.btnCloak.Name = "btnCloak"
        Me.btnCloak.Size = New System.Drawing.Size(64, 72)
        Me.btnCloak.TabIndex = 14
        Me.btnCloak.Text = "Cloak"
        Me.btnCloak.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCloak.Visible = False
        '
        'btnHeal
        '
        Me.btnHeal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHeal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHeal.Image = CType(resources.GetObject("btnHeal.Image"), System.Drawing.Image)
        Me.btnHeal.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHeal.Location = New System.Drawing.Point(88, 160)
        Me.btnHeal.Name = "btnHeal"
        Me.btnHeal.Size = New System.Drawing.Size(64, 72)
        Me.btnHeal.TabIndex = 15
        Me.btnHeal.Text = "Heal"
        Me.btnHeal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHeal.Visible = False
        '
        'btnHaste
        '
        Me.btnHaste.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHaste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHaste.Image = CType(resources.GetObject("btnHaste.Image"), System.Drawing.Image)
        Me.btnHaste.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHaste.Location = New System.Drawing.Point(152, 160)
        Me.btnHaste.Name = "btnHaste"
        Me.btnHaste.Size = New System.Drawing.Size(64, 72)
        Me.btnHaste.TabIndex = 16
        Me.btnHaste.Text = "Haste"
        Me.btnHaste.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHaste.Visible = False
        '
        'btnTeleport
        '
        Me.btnTeleport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTeleport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTeleport.Image = CType(resources.GetObject("btnTeleport.Image"), System.Drawing.Image)
        Me.btnTeleport.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTeleport.Location = New System.Drawing.Point(280, 160)
        Me.btnTeleport.Name = "btnTeleport"
        Me.btnTeleport.Size = New System.Drawing.Size(64, 72)
        Me.btnTeleport.TabIndex = 17
        Me.btnTeleport.Text = "Teleport"
        Me.btnTeleport.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTeleport.Visible = False
        '
        'btnMagicShield
        '
        Me.btnMagicShield.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMagicShield.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMagicShield.Image = CType(resources.GetObject("btnMagicShield.Image"), System.Drawing.Image)
        Me.btnMagicShield.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMagicShield.Location = New System.Drawing.Point(344, 160)
        Me.btnMagicShield.Name = "btnMagicShield"
        Me.btnMagicShield.Size = New System.Drawing.Size(64, 72)
        Me.btnMagicShield.TabIndex = 18
        Me.btnMagicShield.Text = "Magic Shield"
        Me.btnMagicShield.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMagicShield.Visible = False
        '
        'btnGuardian
        '
        Me.btnGuardian.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardian.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardian.Image = CType(resources.GetObject("btnGuardian.Image"), System.Drawing.Image)
        Me.btnGuardian.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGuardian.Location = New System.Drawing.Point(408, 160)
        Me.btnGuardian.Name = "btnGuardian"
        Me.btnGuardian.Size = New System.Drawing.Size(64, 72)
        Me.btnGuardian.TabIndex = 19
        Me.btnGuardian.Text = "Guardian"
        Me.btnGuardian.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGuardian.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 24)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Status:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnStun
        '
        Me.btnStun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStun.Image = CType(resources.GetObject("btnStun.Image"), System.Drawing.Image)
        Me.btnStun.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStun.Location = New System.Drawing.Point(152, 240)
        Me.btnStun.Name = "btnStun"
        Me.btnStun.Size = New System.Drawing.Size(64, 72)
        Me.btnStun.TabIndex = 21
        Me.btnStun.Text = "Stun"
        Me.btnStun.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnStun.Visible = False
        '
        'btnSlow
        '
        Me.btnSlow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSlow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSlow.Image = CType(resources.GetObject("btnSlow.Image"), System.Drawing.Image)
        Me.btnSlow.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSlow.Location = New System.Drawing.Point(88, 240)
        Me.btnSlow.Name = "btnSlow"
        Me.btnSlow.Size = New System.Drawing.Size(64, 72)
        Me.btnSlow.TabIndex = 22
        Me.btnSlow.Text = "Slow"
        Me.btnSlow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSlow.Visible = False
        '
        'btnMute
        '
        Me.btnMute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMute.Image = CType(resources.GetObject("btnMute.Image"), System.Drawing.Image)
        Me.btnMute.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMute.Location = New System.Drawing.Point(344, 240)
        Me.btnMute.Name = "btnMute"
        Me.btnMute.Size = New System.Drawing.Size(64, 72)
        Me.btnMute.TabIndex = 23
        Me.btnMute.Text = "Mute"
        Me.btnMute.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMute.Visible = False
        '
        'btnDrain
        '
        Me.btnDrain.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDrain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDrain.Image = CType(resources.GetObject("btnDrain.Image"), System.Drawing.Image)
        Me.btnDrain.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDrain.Location = New System.Drawing.Point(216, 240)
        Me.btnDrain.Name = "btnDrain"
        Me.btnDrain.Size = New System.Drawing.Size(64, 72)
        Me.btnDrain.TabIndex = 24
        Me.btnDrain.Text = "Drain"
        Me.btnDrain.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDrain.Visible = False
        '
        'btnCripple
        '
        Me.btnCripple.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCripple.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCripple.Image = CType(resources.GetObject("btnCripple.Image"), System.Drawing.Image)
        Me.btnCripple.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCripple.Location = New System.Drawing.Point(280, 240)
        Me.btnCripple.Name = "btnCripple"
        Me.btnCripple.Size = New System.Drawing.Size(64, 72)
        Me.btnCripple.TabIndex = 25
        Me.btnCripple.Text = "Cripple"
        Me.btnCripple.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCripple.Visible = False
        '
        'btnCharm
        '
        Me.btnCharm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCharm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCharm.Image = CType(resources.GetObject("btnCharm.Image"), System.Drawing.Image)
        Me.btnCharm.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCharm.Location = New System.Drawing.Point(408, 240)
        Me.btnCharm.Name = "btnCharm"
        Me.btnCharm.Size = New System.Drawing.Size(64, 72)
        Me.btnCharm.TabIndex = 26
        Me.btnCharm.Text = "Charm"
        Me.btnCharm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCharm.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 320)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 24)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Necro:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSkeleton
        '
        Me.btnSkeleton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkeleton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkeleton.Image = CType(resources.GetObject("btnSkeleton.Image"), System.Drawing.Image)
        Me.btnSkeleton.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSkeleton.Location = New System.Drawing.Point(88, 320)
        Me.btnSkeleton.Name = "btnSkeleton"
        Me.btnSkeleton.Size = New System.Drawing.Size(64, 72)
        Me.btnSkeleton.TabIndex = 28
        Me.btnSkeleton.Text = "Skeleton"
        Me.btnSkeleton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSkeleton.Visible = False
        '
        'btnDoom
        '
        Me.btnDoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDoom.Image = CType(resources.GetObject("btnDoom.Image"), System.Drawing.Image)
        Me.btnDoom.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDoom.Location = New System.Drawing.Point(152, 320)
        Me.btnDoom.Name = "btnDoom"
        Me.btnDoom.Size = New System.Drawing.Size(64, 72)
        Me.btnDoom.TabIndex = 29
        Me.btnDoom.Text = "Doom"
        Me.btnDoom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDoom.Visible = False
        '
        'btnDeathCapture
        '
        Me.btnDeathCapture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeathCapture.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeathCapture.Image = CType(resources.GetObject("btnDeathCapture.Image"), System.Drawing.Image)
        Me.btnDeathCapture.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDeathCapture.Location = New System.Drawing.Point(216, 320)
        Me.btnDeathCapture.Name = "btnDeathCapture"
        Me.btnDeathCapture.Size = New System.Drawing.Size(64, 72)
        Me.btnDeathCapture.TabIndex = 30
        Me.btnDeathCapture.Text = "Death Capture"
        Me.btnDeathCapture.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDeathCapture.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(440, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Passive:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRegen
        '
        Me.btnRegen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegen.Image = CType(resources.GetObject("btnRegen.Image"), System.Drawing.Image)
        Me.btnRegen.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRegen.Location = New System.Drawing.Point(536, 0)
        Me.btnRegen.Name = "btnRegen"
        Me.btnRegen.Size = New System.Drawing.Size(64, 72)
        Me.btnRegen.TabIndex = 32
        Me.btnRegen.Text = "Regen"
        Me.btnRegen.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRegen.Visible = False
        '
        'btnWill
        '
        Me.btnWill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWill.Image = CType(resources.GetObject("btnWill.Image"), System.Drawing.Image)
        Me.btnWill.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWill.Location = New System.Drawing.Point(600, 0)
        Me.btnWill.Name = "btnWill"
        Me.btnWill.Size = New System.Drawing.Size(64, 72)
        Me.btnWill.TabIndex = 33
        Me.btnWill.Text = "Will"
        Me.btnWill.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWill.Visible = False
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 100
        Me.ToolTip.AutoPopDelay = 10000
        Me.ToolTip.InitialDelay = 100
        Me.ToolTip.ReshowDelay = 20
        '
        'frmAction
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(666, 398)
        Me.Controls.Add(Me.btnWill)
        Me.Controls.Add(Me.btnRegen)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnDeathCapture)
        Me.Controls.Add(Me.btnDoom)
        Me.Controls.Add(Me.btnSkeleton)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCharm)
        Me.Controls.Add(Me.btnCripple)
        Me.Controls.Add(Me.btnDrain)
        Me.Controls.Add(Me.btnMute)
        Me.Controls.Add(Me.btnSlow)
        Me.Controls.Add(Me.btnStun)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnGuardian)
        Me.Controls.Add(Me.btnMagicShield)
        Me.Controls.Add(Me.btnTeleport)
        Me.Controls.Add(Me.btnHaste)
        Me.Controls.Add(Me.btnHeal)
        Me.Controls.Add(Me.btnCloak)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnElements)
        Me.Controls.Add(Me.btnEnergyNova)
        Me.Controls.Add(Me.btnLitBall)
        Me.Controls.Add(Me.btnBlizzard)
        Me.Controls.Add(Me.btnIceBlast)
        Me.Controls.Add(Me.btnFireBomb)
        Me.Controls.Add(Me.btnFireball)
        Me.Controls.Add(Me.btnPoisonStrike)
        Me.Controls.Add(Me.btnPoisonDart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnMove)
        Me.Controls.Add(Me.btnAttack)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAction"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select an Action"
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnAttack As System.Windows.Forms.Button
    Friend WithEvents btnMove As System.Windows.Forms.Button
    Friend WithEvents btnPoisonDart As System.Windows.Forms.Button
    Friend WithEvents btnPoisonStrike As System.Windows.Forms.Button
    Friend WithEvents btnFireball As System.Windows.Forms.Button
    Friend WithEvents btnFireBomb As System.Windows.Forms.Button
    Friend WithEvents btnIceBlast As System.Windows.Forms.Button
    Friend WithEvents btnBlizzard As System.Windows.Forms.Button
    Friend WithEvents btnLitBall As System.Windows.Forms.Button
    Friend WithEvents btnEnergyNova As System.Windows.Forms.Button
    Friend WithEvents btnElements As System.Windows.Forms.Button
    Friend WithEvents btnCloak As System.Windows.Forms.Button
    Friend WithEvents btnHeal As System.Windows.Forms.Button
    Friend WithEvents btnHaste As System.Windows.Forms.Button
    Friend WithEvents btnTeleport As System.Windows.Forms.Button
    Friend WithEvents btnMagicShield As System.Windows.Forms.Button
    Friend WithEvents btnGuardian As System.Windows.Forms.Button
    Friend WithEvents btnStun As System.Windows.Forms.Button
    Friend WithEvents btnRegen As System.Windows.Forms.Button
    Friend WithEvents btnWill As System.Windows.Forms.Button
    Friend WithEvents btnDoom As System.Windows.Forms.Button
    Friend WithEvents btnSlow As System.Windows.Forms.Button
    Friend WithEvents btnMute As System.Windows.Forms.Button
    Friend WithEvents btnDrain As System.Windows.Forms.Button
    Friend WithEvents btnCripple As System.Windows.Forms.Button
    Friend WithEvents btnCharm As System.Windows.Forms.Button
    Friend WithEvents btnSkeleton As System.Windows.Forms.Button
    Friend WithEvents btnDeathCapture As System.Windows.Forms.Button
#End Region

End Class
