<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lvl22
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lvl22))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.pnlBorder1 = New System.Windows.Forms.Panel()
        Me.picSeed = New System.Windows.Forms.PictureBox()
        Me.picShot = New System.Windows.Forms.PictureBox()
        Me.picBanana = New System.Windows.Forms.PictureBox()
        Me.picSpike1 = New System.Windows.Forms.PictureBox()
        Me.timBananaThrow = New System.Windows.Forms.Timer(Me.components)
        Me.picEnemy2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblBack = New System.Windows.Forms.Label()
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblPlace = New System.Windows.Forms.Label()
        Me.picApple = New System.Windows.Forms.PictureBox()
        Me.timEnemyShoot = New System.Windows.Forms.Timer(Me.components)
        Me.timGame = New System.Windows.Forms.Timer(Me.components)
        Me.DieTimer = New System.Windows.Forms.Timer(Me.components)
        Me.picFinish2 = New System.Windows.Forms.PictureBox()
        Me.picFinish1 = New System.Windows.Forms.PictureBox()
        Me.picEnemy3 = New System.Windows.Forms.PictureBox()
        Me.picFloor2 = New System.Windows.Forms.PictureBox()
        Me.timEnemyShooting = New System.Windows.Forms.Timer(Me.components)
        Me.picFloor1 = New System.Windows.Forms.PictureBox()
        Me.timPepperExplode = New System.Windows.Forms.Timer(Me.components)
        Me.lblStart = New System.Windows.Forms.Label()
        Me.picEnemy1 = New System.Windows.Forms.PictureBox()
        Me.timPepperExplode2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picSeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picApple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinish2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinish1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel3.Location = New System.Drawing.Point(510, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 358)
        Me.Panel3.TabIndex = 98
        '
        'pnlBorder1
        '
        Me.pnlBorder1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBorder1.Location = New System.Drawing.Point(-5, 10)
        Me.pnlBorder1.Name = "pnlBorder1"
        Me.pnlBorder1.Size = New System.Drawing.Size(10, 358)
        Me.pnlBorder1.TabIndex = 97
        '
        'picSeed
        '
        Me.picSeed.BackColor = System.Drawing.Color.Black
        Me.picSeed.Location = New System.Drawing.Point(207, 348)
        Me.picSeed.Name = "picSeed"
        Me.picSeed.Size = New System.Drawing.Size(10, 5)
        Me.picSeed.TabIndex = 101
        Me.picSeed.TabStop = False
        Me.picSeed.Visible = False
        '
        'picShot
        '
        Me.picShot.BackColor = System.Drawing.Color.Transparent
        Me.picShot.Image = Global.gravityBanana.My.Resources.Resources.r_h_c_p_s
        Me.picShot.Location = New System.Drawing.Point(350, 345)
        Me.picShot.Name = "picShot"
        Me.picShot.Size = New System.Drawing.Size(10, 17)
        Me.picShot.TabIndex = 92
        Me.picShot.TabStop = False
        Me.picShot.Visible = False
        '
        'picBanana
        '
        Me.picBanana.BackColor = System.Drawing.Color.Transparent
        Me.picBanana.Image = Global.gravityBanana.My.Resources.Resources.GBStandDownRight
        Me.picBanana.Location = New System.Drawing.Point(12, 295)
        Me.picBanana.Name = "picBanana"
        Me.picBanana.Size = New System.Drawing.Size(43, 50)
        Me.picBanana.TabIndex = 84
        Me.picBanana.TabStop = False
        '
        'picSpike1
        '
        Me.picSpike1.BackColor = System.Drawing.SystemColors.Control
        Me.picSpike1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZSpikeUp
        Me.picSpike1.Location = New System.Drawing.Point(223, 45)
        Me.picSpike1.Name = "picSpike1"
        Me.picSpike1.Size = New System.Drawing.Size(105, 15)
        Me.picSpike1.TabIndex = 85
        Me.picSpike1.TabStop = False
        '
        'timBananaThrow
        '
        Me.timBananaThrow.Interval = 1500
        '
        'picEnemy2
        '
        Me.picEnemy2.Image = Global.gravityBanana.My.Resources.Resources.pickElitePickleMovingLeftDown
        Me.picEnemy2.Location = New System.Drawing.Point(288, 305)
        Me.picEnemy2.Name = "picEnemy2"
        Me.picEnemy2.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picEnemy2.TabIndex = 100
        Me.picEnemy2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Level 22"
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
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel4.Location = New System.Drawing.Point(0, 360)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(529, 10)
        Me.Panel4.TabIndex = 96
        '
        'lblPlace
        '
        Me.lblPlace.Location = New System.Drawing.Point(406, -11)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(43, 50)
        Me.lblPlace.TabIndex = 94
        Me.lblPlace.Visible = False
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
        'timEnemyShoot
        '
        Me.timEnemyShoot.Interval = 1500
        '
        'timGame
        '
        Me.timGame.Interval = 1
        '
        'DieTimer
        '
        Me.DieTimer.Interval = 1500
        '
        'picFinish2
        '
        Me.picFinish2.BackColor = System.Drawing.SystemColors.Control
        Me.picFinish2.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZPortal
        Me.picFinish2.Location = New System.Drawing.Point(455, 295)
        Me.picFinish2.Name = "picFinish2"
        Me.picFinish2.Size = New System.Drawing.Size(48, 50)
        Me.picFinish2.TabIndex = 91
        Me.picFinish2.TabStop = False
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
        'picEnemy3
        '
        Me.picEnemy3.BackColor = System.Drawing.SystemColors.Control
        Me.picEnemy3.Image = Global.gravityBanana.My.Resources.Resources.pickElitePickleMovingLeftUp
        Me.picEnemy3.Location = New System.Drawing.Point(177, 45)
        Me.picEnemy3.Name = "picEnemy3"
        Me.picEnemy3.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy3.TabIndex = 102
        Me.picEnemy3.TabStop = False
        '
        'picFloor2
        '
        Me.picFloor2.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor2.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZFloorUp
        Me.picFloor2.Location = New System.Drawing.Point(-1, 24)
        Me.picFloor2.Name = "picFloor2"
        Me.picFloor2.Size = New System.Drawing.Size(519, 22)
        Me.picFloor2.TabIndex = 83
        Me.picFloor2.TabStop = False
        '
        'timEnemyShooting
        '
        Me.timEnemyShooting.Interval = 1500
        '
        'picFloor1
        '
        Me.picFloor1.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZFloorDown
        Me.picFloor1.Location = New System.Drawing.Point(-2, 344)
        Me.picFloor1.Name = "picFloor1"
        Me.picFloor1.Size = New System.Drawing.Size(519, 22)
        Me.picFloor1.TabIndex = 82
        Me.picFloor1.TabStop = False
        '
        'timPepperExplode
        '
        Me.timPepperExplode.Interval = 1800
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
        Me.picEnemy1.Image = Global.gravityBanana.My.Resources.Resources.pickEliteShooterStanding
        Me.picEnemy1.Location = New System.Drawing.Point(334, 45)
        Me.picEnemy1.Name = "picEnemy1"
        Me.picEnemy1.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy1.TabIndex = 89
        Me.picEnemy1.TabStop = False
        '
        'timPepperExplode2
        '
        Me.timPepperExplode2.Interval = 1800
        '
        'lvl22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 365)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.pnlBorder1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.picShot)
        Me.Controls.Add(Me.picSeed)
        Me.Controls.Add(Me.picBanana)
        Me.Controls.Add(Me.picSpike1)
        Me.Controls.Add(Me.picEnemy2)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.picApple)
        Me.Controls.Add(Me.picFinish2)
        Me.Controls.Add(Me.picFinish1)
        Me.Controls.Add(Me.picEnemy3)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.picEnemy1)
        Me.Controls.Add(Me.picFloor1)
        Me.Controls.Add(Me.picFloor2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "lvl22"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "lvl22"
        CType(Me.picSeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picApple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinish2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinish1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents pnlBorder1 As System.Windows.Forms.Panel
    Friend WithEvents picSeed As System.Windows.Forms.PictureBox
    Friend WithEvents picShot As System.Windows.Forms.PictureBox
    Friend WithEvents picBanana As System.Windows.Forms.PictureBox
    Friend WithEvents picSpike1 As System.Windows.Forms.PictureBox
    Friend WithEvents timBananaThrow As System.Windows.Forms.Timer
    Friend WithEvents picEnemy2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblBack As System.Windows.Forms.Label
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents picApple As System.Windows.Forms.PictureBox
    Friend WithEvents timEnemyShoot As System.Windows.Forms.Timer
    Friend WithEvents timGame As System.Windows.Forms.Timer
    Friend WithEvents DieTimer As System.Windows.Forms.Timer
    Friend WithEvents picFinish2 As System.Windows.Forms.PictureBox
    Friend WithEvents picFinish1 As System.Windows.Forms.PictureBox
    Friend WithEvents picEnemy3 As System.Windows.Forms.PictureBox
    Friend WithEvents picFloor2 As System.Windows.Forms.PictureBox
    Friend WithEvents timEnemyShooting As System.Windows.Forms.Timer
    Friend WithEvents picFloor1 As System.Windows.Forms.PictureBox
    Friend WithEvents timPepperExplode As System.Windows.Forms.Timer
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents picEnemy1 As System.Windows.Forms.PictureBox
    Friend WithEvents timPepperExplode2 As System.Windows.Forms.Timer
End Class
