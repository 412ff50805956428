<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lvl13
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lvl13))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblBack = New System.Windows.Forms.Label()
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.pnlBorder1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pnlBorder2 = New System.Windows.Forms.Panel()
        Me.picShot = New System.Windows.Forms.PictureBox()
        Me.timEnemyShoot = New System.Windows.Forms.Timer(Me.components)
        Me.picBanana = New System.Windows.Forms.PictureBox()
        Me.picSeed = New System.Windows.Forms.PictureBox()
        Me.timGame = New System.Windows.Forms.Timer(Me.components)
        Me.picEnemy2 = New System.Windows.Forms.PictureBox()
        Me.lblPlace = New System.Windows.Forms.Label()
        Me.timPepperExplode = New System.Windows.Forms.Timer(Me.components)
        Me.picApple = New System.Windows.Forms.PictureBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.picEnemy1 = New System.Windows.Forms.PictureBox()
        Me.timDie = New System.Windows.Forms.Timer(Me.components)
        Me.picSpike3 = New System.Windows.Forms.PictureBox()
        Me.timBananaThrow = New System.Windows.Forms.Timer(Me.components)
        Me.picSpike2 = New System.Windows.Forms.PictureBox()
        Me.picSpike1 = New System.Windows.Forms.PictureBox()
        Me.picFinish1 = New System.Windows.Forms.PictureBox()
        Me.picPickleWall = New System.Windows.Forms.PictureBox()
        Me.picWall1 = New System.Windows.Forms.PictureBox()
        Me.picEnergyBall = New System.Windows.Forms.PictureBox()
        Me.timEnemyShooting = New System.Windows.Forms.Timer(Me.components)
        Me.picFloor2 = New System.Windows.Forms.PictureBox()
        Me.picFloor1 = New System.Windows.Forms.PictureBox()
        Me.picEnemy3 = New System.Windows.Forms.PictureBox()
        Me.picShield = New System.Windows.Forms.PictureBox()
        Me.picShield2 = New System.Windows.Forms.PictureBox()
        Me.picWall2 = New System.Windows.Forms.PictureBox()
        Me.picApple2 = New System.Windows.Forms.PictureBox()
        Me.timPepperExplode2 = New System.Windows.Forms.Timer(Me.components)
        Me.timEnemyShoot2 = New System.Windows.Forms.Timer(Me.components)
        Me.timEnemyShooting2 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picApple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpike3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpike2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinish1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPickleWall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWall1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnergyBall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShield, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShield2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWall2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picApple2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblBack)
        Me.Panel1.Controls.Add(Me.lblMinimize)
        Me.Panel1.Controls.Add(Me.lblClose)
        Me.Panel1.Location = New System.Drawing.Point(-125, -75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(654, 105)
        Me.Panel1.TabIndex = 95
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(136, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 17)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "Level 13"
        '
        'lblBack
        '
        Me.lblBack.BackColor = System.Drawing.Color.DarkGray
        Me.lblBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBack.Location = New System.Drawing.Point(496, 79)
        Me.lblBack.Name = "lblBack"
        Me.lblBack.Size = New System.Drawing.Size(34, 20)
        Me.lblBack.TabIndex = 26
        Me.lblBack.Text = "back"
        Me.lblBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMinimize
        '
        Me.lblMinimize.BackColor = System.Drawing.Color.DarkGray
        Me.lblMinimize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMinimize.Location = New System.Drawing.Point(534, 79)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(58, 20)
        Me.lblMinimize.TabIndex = 0
        Me.lblMinimize.Text = "minimize"
        Me.lblMinimize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClose
        '
        Me.lblClose.BackColor = System.Drawing.Color.DarkGray
        Me.lblClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClose.Location = New System.Drawing.Point(596, 79)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(39, 20)
        Me.lblClose.TabIndex = 0
        Me.lblClose.Text = "close"
        Me.lblClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBorder1
        '
        Me.pnlBorder1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBorder1.Location = New System.Drawing.Point(-5, 10)
        Me.pnlBorder1.Name = "pnlBorder1"
        Me.pnlBorder1.Size = New System.Drawing.Size(10, 358)
        Me.pnlBorder1.TabIndex = 97
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel4.Location = New System.Drawing.Point(0, 360)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(529, 10)
        Me.Panel4.TabIndex = 96
        '
        'pnlBorder2
        '
        Me.pnlBorder2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBorder2.Location = New System.Drawing.Point(510, 16)
        Me.pnlBorder2.Name = "pnlBorder2"
        Me.pnlBorder2.Size = New System.Drawing.Size(10, 358)
        Me.pnlBorder2.TabIndex = 98
        '
        'picShot
        '
        Me.picShot.BackColor = System.Drawing.Color.Transparent
        Me.picShot.Image = Global.gravityBanana.My.Resources.Resources.r_h_c_p_s
        Me.picShot.Location = New System.Drawing.Point(350, 346)
        Me.picShot.Name = "picShot"
        Me.picShot.Size = New System.Drawing.Size(10, 17)
        Me.picShot.TabIndex = 92
        Me.picShot.TabStop = False
        Me.picShot.Visible = False
        '
        'timEnemyShoot
        '
        Me.timEnemyShoot.Interval = 1500
        '
        'picBanana
        '
        Me.picBanana.BackColor = System.Drawing.Color.Transparent
        Me.picBanana.Image = Global.gravityBanana.My.Resources.Resources.GBStandDownRight
        Me.picBanana.Location = New System.Drawing.Point(12, 295)
        Me.picBanana.Name = "picBanana"
        Me.picBanana.Size = New System.Drawing.Size(43, 50)
        Me.picBanana.TabIndex = 83
        Me.picBanana.TabStop = False
        '
        'picSeed
        '
        Me.picSeed.BackColor = System.Drawing.Color.Black
        Me.picSeed.Location = New System.Drawing.Point(207, 348)
        Me.picSeed.Name = "picSeed"
        Me.picSeed.Size = New System.Drawing.Size(10, 5)
        Me.picSeed.TabIndex = 102
        Me.picSeed.TabStop = False
        Me.picSeed.Visible = False
        '
        'timGame
        '
        Me.timGame.Interval = 1
        '
        'picEnemy2
        '
        Me.picEnemy2.Image = Global.gravityBanana.My.Resources.Resources.pickApprentice
        Me.picEnemy2.Location = New System.Drawing.Point(462, 180)
        Me.picEnemy2.Name = "picEnemy2"
        Me.picEnemy2.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picEnemy2.TabIndex = 100
        Me.picEnemy2.TabStop = False
        '
        'lblPlace
        '
        Me.lblPlace.Location = New System.Drawing.Point(406, -11)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(43, 50)
        Me.lblPlace.TabIndex = 94
        Me.lblPlace.Visible = False
        '
        'timPepperExplode
        '
        Me.timPepperExplode.Interval = 1800
        '
        'picApple
        '
        Me.picApple.BackColor = System.Drawing.SystemColors.Control
        Me.picApple.Location = New System.Drawing.Point(283, 346)
        Me.picApple.Name = "picApple"
        Me.picApple.Size = New System.Drawing.Size(10, 10)
        Me.picApple.TabIndex = 99
        Me.picApple.TabStop = False
        Me.picApple.Visible = False
        '
        'lblStart
        '
        Me.lblStart.BackColor = System.Drawing.Color.DarkGray
        Me.lblStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblStart.Location = New System.Drawing.Point(207, 176)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(47, 45)
        Me.lblStart.TabIndex = 93
        Me.lblStart.Text = "start"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picEnemy1
        '
        Me.picEnemy1.BackColor = System.Drawing.Color.Transparent
        Me.picEnemy1.Image = Global.gravityBanana.My.Resources.Resources.pickThrowAplStandUpLeft
        Me.picEnemy1.Location = New System.Drawing.Point(199, 45)
        Me.picEnemy1.Name = "picEnemy1"
        Me.picEnemy1.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy1.TabIndex = 89
        Me.picEnemy1.TabStop = False
        '
        'timDie
        '
        Me.timDie.Interval = 1500
        '
        'picSpike3
        '
        Me.picSpike3.BackColor = System.Drawing.SystemColors.Control
        Me.picSpike3.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZSpikeDown
        Me.picSpike3.Location = New System.Drawing.Point(372, 330)
        Me.picSpike3.Name = "picSpike3"
        Me.picSpike3.Size = New System.Drawing.Size(138, 15)
        Me.picSpike3.TabIndex = 84
        Me.picSpike3.TabStop = False
        '
        'timBananaThrow
        '
        Me.timBananaThrow.Interval = 1500
        '
        'picSpike2
        '
        Me.picSpike2.BackColor = System.Drawing.SystemColors.Control
        Me.picSpike2.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZSpikeDown
        Me.picSpike2.Location = New System.Drawing.Point(95, 330)
        Me.picSpike2.Name = "picSpike2"
        Me.picSpike2.Size = New System.Drawing.Size(139, 15)
        Me.picSpike2.TabIndex = 86
        Me.picSpike2.TabStop = False
        '
        'picSpike1
        '
        Me.picSpike1.BackColor = System.Drawing.SystemColors.Control
        Me.picSpike1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZSpikeUp
        Me.picSpike1.Location = New System.Drawing.Point(4, 45)
        Me.picSpike1.Name = "picSpike1"
        Me.picSpike1.Size = New System.Drawing.Size(58, 15)
        Me.picSpike1.TabIndex = 85
        Me.picSpike1.TabStop = False
        '
        'picFinish1
        '
        Me.picFinish1.BackColor = System.Drawing.SystemColors.Control
        Me.picFinish1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZPortal
        Me.picFinish1.Location = New System.Drawing.Point(455, 45)
        Me.picFinish1.Name = "picFinish1"
        Me.picFinish1.Size = New System.Drawing.Size(48, 50)
        Me.picFinish1.TabIndex = 90
        Me.picFinish1.TabStop = False
        '
        'picPickleWall
        '
        Me.picPickleWall.BackColor = System.Drawing.SystemColors.Control
        Me.picPickleWall.BackgroundImage = Global.gravityBanana.My.Resources.Resources.pickWall
        Me.picPickleWall.Location = New System.Drawing.Point(455, 219)
        Me.picPickleWall.Name = "picPickleWall"
        Me.picPickleWall.Size = New System.Drawing.Size(55, 16)
        Me.picPickleWall.TabIndex = 87
        Me.picPickleWall.TabStop = False
        '
        'picWall1
        '
        Me.picWall1.BackColor = System.Drawing.SystemColors.Control
        Me.picWall1.BackgroundImage = CType(resources.GetObject("picWall1.BackgroundImage"), System.Drawing.Image)
        Me.picWall1.Location = New System.Drawing.Point(239, 45)
        Me.picWall1.Name = "picWall1"
        Me.picWall1.Size = New System.Drawing.Size(24, 73)
        Me.picWall1.TabIndex = 88
        Me.picWall1.TabStop = False
        '
        'picEnergyBall
        '
        Me.picEnergyBall.Image = Global.gravityBanana.My.Resources.Resources.pickEnergyBall
        Me.picEnergyBall.Location = New System.Drawing.Point(280, 45)
        Me.picEnergyBall.Name = "picEnergyBall"
        Me.picEnergyBall.Size = New System.Drawing.Size(30, 30)
        Me.picEnergyBall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picEnergyBall.TabIndex = 101
        Me.picEnergyBall.TabStop = False
        '
        'timEnemyShooting
        '
        Me.timEnemyShooting.Interval = 1500
        '
        'picFloor2
        '
        Me.picFloor2.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor2.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZFloorUp
        Me.picFloor2.Location = New System.Drawing.Point(-1, 24)
        Me.picFloor2.Name = "picFloor2"
        Me.picFloor2.Size = New System.Drawing.Size(519, 22)
        Me.picFloor2.TabIndex = 82
        Me.picFloor2.TabStop = False
        '
        'picFloor1
        '
        Me.picFloor1.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZFloorDown
        Me.picFloor1.Location = New System.Drawing.Point(-2, 344)
        Me.picFloor1.Name = "picFloor1"
        Me.picFloor1.Size = New System.Drawing.Size(519, 22)
        Me.picFloor1.TabIndex = 81
        Me.picFloor1.TabStop = False
        '
        'picEnemy3
        '
        Me.picEnemy3.BackColor = System.Drawing.Color.Transparent
        Me.picEnemy3.Image = Global.gravityBanana.My.Resources.Resources.pickThrowAplStandUpLeft
        Me.picEnemy3.Location = New System.Drawing.Point(409, 45)
        Me.picEnemy3.Name = "picEnemy3"
        Me.picEnemy3.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy3.TabIndex = 89
        Me.picEnemy3.TabStop = False
        '
        'picShield
        '
        Me.picShield.BackColor = System.Drawing.SystemColors.Control
        Me.picShield.BackgroundImage = Global.gravityBanana.My.Resources.Resources.pickWoodShield
        Me.picShield.Location = New System.Drawing.Point(405, 45)
        Me.picShield.Name = "picShield"
        Me.picShield.Size = New System.Drawing.Size(5, 35)
        Me.picShield.TabIndex = 103
        Me.picShield.TabStop = False
        '
        'picShield2
        '
        Me.picShield2.BackColor = System.Drawing.SystemColors.Control
        Me.picShield2.BackgroundImage = Global.gravityBanana.My.Resources.Resources.pickWoodShield
        Me.picShield2.Location = New System.Drawing.Point(195, 45)
        Me.picShield2.Name = "picShield2"
        Me.picShield2.Size = New System.Drawing.Size(5, 35)
        Me.picShield2.TabIndex = 103
        Me.picShield2.TabStop = False
        '
        'picWall2
        '
        Me.picWall2.BackColor = System.Drawing.SystemColors.Control
        Me.picWall2.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZWallDown
        Me.picWall2.Location = New System.Drawing.Point(71, 272)
        Me.picWall2.Name = "picWall2"
        Me.picWall2.Size = New System.Drawing.Size(24, 73)
        Me.picWall2.TabIndex = 88
        Me.picWall2.TabStop = False
        '
        'picApple2
        '
        Me.picApple2.BackColor = System.Drawing.SystemColors.Control
        Me.picApple2.Image = Global.gravityBanana.My.Resources.Resources.pickAppleInTheAir
        Me.picApple2.Location = New System.Drawing.Point(299, 346)
        Me.picApple2.Name = "picApple2"
        Me.picApple2.Size = New System.Drawing.Size(10, 10)
        Me.picApple2.TabIndex = 99
        Me.picApple2.TabStop = False
        Me.picApple2.Visible = False
        '
        'timPepperExplode2
        '
        Me.timPepperExplode2.Interval = 1800
        '
        'timEnemyShoot2
        '
        Me.timEnemyShoot2.Interval = 1500
        '
        'timEnemyShooting2
        '
        Me.timEnemyShooting2.Interval = 1500
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.seed
        Me.PictureBox1.Location = New System.Drawing.Point(204, 87)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 5)
        Me.PictureBox1.TabIndex = 104
        Me.PictureBox1.TabStop = False
        '
        'lvl13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 365)
        Me.Controls.Add(Me.picShield2)
        Me.Controls.Add(Me.picShield)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.pnlBorder2)
        Me.Controls.Add(Me.pnlBorder1)
        Me.Controls.Add(Me.picSeed)
        Me.Controls.Add(Me.picShot)
        Me.Controls.Add(Me.picBanana)
        Me.Controls.Add(Me.picEnemy2)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.picApple2)
        Me.Controls.Add(Me.picApple)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.picEnemy3)
        Me.Controls.Add(Me.picEnemy1)
        Me.Controls.Add(Me.picSpike3)
        Me.Controls.Add(Me.picSpike2)
        Me.Controls.Add(Me.picSpike1)
        Me.Controls.Add(Me.picFinish1)
        Me.Controls.Add(Me.picPickleWall)
        Me.Controls.Add(Me.picWall2)
        Me.Controls.Add(Me.picWall1)
        Me.Controls.Add(Me.picEnergyBall)
        Me.Controls.Add(Me.picFloor2)
        Me.Controls.Add(Me.picFloor1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "lvl13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "lvl13"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picApple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpike3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpike2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinish1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPickleWall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWall1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnergyBall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShield, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShield2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWall2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picApple2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblBack As System.Windows.Forms.Label
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents pnlBorder1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents pnlBorder2 As System.Windows.Forms.Panel
    Friend WithEvents picShot As System.Windows.Forms.PictureBox
    Friend WithEvents timEnemyShoot As System.Windows.Forms.Timer
    Friend WithEvents picBanana As System.Windows.Forms.PictureBox
    Friend WithEvents picSeed As System.Windows.Forms.PictureBox
    Friend WithEvents timGame As System.Windows.Forms.Timer
    Friend WithEvents picEnemy2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents timPepperExplode As System.Windows.Forms.Timer
    Friend WithEvents picApple As System.Windows.Forms.PictureBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents picEnemy1 As System.Windows.Forms.PictureBox
    Friend WithEvents timDie As System.Windows.Forms.Timer
    Friend WithEvents picSpike3 As System.Windows.Forms.PictureBox
    Friend WithEvents timBananaThrow As System.Windows.Forms.Timer
    Friend WithEvents picSpike2 As System.Windows.Forms.PictureBox
    Friend WithEvents picSpike1 As System.Windows.Forms.PictureBox
    Friend WithEvents picFinish1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPickleWall As System.Windows.Forms.PictureBox
    Friend WithEvents picWall1 As System.Windows.Forms.PictureBox
    Friend WithEvents picEnergyBall As System.Windows.Forms.PictureBox
    Friend WithEvents timEnemyShooting As System.Windows.Forms.Timer
    Friend WithEvents picFloor2 As System.Windows.Forms.PictureBox
    Friend WithEvents picFloor1 As System.Windows.Forms.PictureBox
    Friend WithEvents picEnemy3 As System.Windows.Forms.PictureBox
    Friend WithEvents picShield As System.Windows.Forms.PictureBox
    Friend WithEvents picShield2 As System.Windows.Forms.PictureBox
    Friend WithEvents picWall2 As System.Windows.Forms.PictureBox
    Friend WithEvents picApple2 As System.Windows.Forms.PictureBox
    Friend WithEvents timPepperExplode2 As System.Windows.Forms.Timer
    Friend WithEvents timEnemyShoot2 As System.Windows.Forms.Timer
    Friend WithEvents timEnemyShooting2 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
