<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lvl6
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lvl6))
        Me.timBananaThrow = New System.Windows.Forms.Timer(Me.components)
        Me.picSeed = New System.Windows.Forms.PictureBox()
        Me.timEnemyShooting = New System.Windows.Forms.Timer(Me.components)
        Me.timPepperExplode = New System.Windows.Forms.Timer(Me.components)
        Me.picEnemy2 = New System.Windows.Forms.PictureBox()
        Me.pnlBorder1 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblBack = New System.Windows.Forms.Label()
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.timDie = New System.Windows.Forms.Timer(Me.components)
        Me.lblPlace = New System.Windows.Forms.Label()
        Me.picApple = New System.Windows.Forms.PictureBox()
        Me.timGame = New System.Windows.Forms.Timer(Me.components)
        Me.picShot = New System.Windows.Forms.PictureBox()
        Me.picBanana = New System.Windows.Forms.PictureBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.picEnemy1 = New System.Windows.Forms.PictureBox()
        Me.picWall2 = New System.Windows.Forms.PictureBox()
        Me.timEnemyShoot = New System.Windows.Forms.Timer(Me.components)
        Me.picWall1 = New System.Windows.Forms.PictureBox()
        Me.picSpike1 = New System.Windows.Forms.PictureBox()
        Me.picFinish2 = New System.Windows.Forms.PictureBox()
        Me.picFinish1 = New System.Windows.Forms.PictureBox()
        Me.picFloor1 = New System.Windows.Forms.PictureBox()
        Me.picFloor2 = New System.Windows.Forms.PictureBox()
        Me.picWall3 = New System.Windows.Forms.PictureBox()
        Me.picEnemy3 = New System.Windows.Forms.PictureBox()
        Me.timPepperExplode2 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.picSeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picApple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWall2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWall1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinish2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinish1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWall3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'timBananaThrow
        '
        Me.timBananaThrow.Interval = 1500
        '
        'picSeed
        '
        Me.picSeed.BackColor = System.Drawing.Color.Black
        Me.picSeed.Location = New System.Drawing.Point(207, 348)
        Me.picSeed.Name = "picSeed"
        Me.picSeed.Size = New System.Drawing.Size(10, 5)
        Me.picSeed.TabIndex = 80
        Me.picSeed.TabStop = False
        Me.picSeed.Visible = False
        '
        'timEnemyShooting
        '
        Me.timEnemyShooting.Interval = 1500
        '
        'timPepperExplode
        '
        Me.timPepperExplode.Interval = 1800
        '
        'picEnemy2
        '
        Me.picEnemy2.Image = My.Resources.pickChangeGravity
        Me.picEnemy2.Location = New System.Drawing.Point(241, 45)
        Me.picEnemy2.Name = "picEnemy2"
        Me.picEnemy2.Size = New System.Drawing.Size(35, 50)
        Me.picEnemy2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picEnemy2.TabIndex = 79
        Me.picEnemy2.TabStop = False
        '
        'pnlBorder1
        '
        Me.pnlBorder1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBorder1.Location = New System.Drawing.Point(-5, 10)
        Me.pnlBorder1.Name = "pnlBorder1"
        Me.pnlBorder1.Size = New System.Drawing.Size(10, 358)
        Me.pnlBorder1.TabIndex = 76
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
        Me.Panel1.TabIndex = 74
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(136, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Level 6"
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
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel3.Location = New System.Drawing.Point(510, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 358)
        Me.Panel3.TabIndex = 77
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel4.Location = New System.Drawing.Point(0, 360)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(529, 10)
        Me.Panel4.TabIndex = 75
        '
        'timDie
        '
        Me.timDie.Interval = 1500
        '
        'lblPlace
        '
        Me.lblPlace.Location = New System.Drawing.Point(406, -11)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(43, 50)
        Me.lblPlace.TabIndex = 73
        Me.lblPlace.Visible = False
        '
        'picApple
        '
        Me.picApple.BackColor = System.Drawing.SystemColors.Control
        Me.picApple.Location = New System.Drawing.Point(283, 346)
        Me.picApple.Name = "picApple"
        Me.picApple.Size = New System.Drawing.Size(10, 10)
        Me.picApple.TabIndex = 78
        Me.picApple.TabStop = False
        Me.picApple.Visible = False
        '
        'timGame
        '
        Me.timGame.Interval = 1
        '
        'picShot
        '
        Me.picShot.BackColor = System.Drawing.Color.Transparent
        Me.picShot.Image = My.Resources.r_h_c_p_s
        Me.picShot.Location = New System.Drawing.Point(350, 344)
        Me.picShot.Name = "picShot"
        Me.picShot.Size = New System.Drawing.Size(10, 17)
        Me.picShot.TabIndex = 71
        Me.picShot.TabStop = False
        Me.picShot.Visible = False
        '
        'picBanana
        '
        Me.picBanana.BackColor = System.Drawing.Color.Transparent
        Me.picBanana.Image = My.Resources.GBStandDownRight
        Me.picBanana.Location = New System.Drawing.Point(12, 295)
        Me.picBanana.Name = "picBanana"
        Me.picBanana.Size = New System.Drawing.Size(43, 50)
        Me.picBanana.TabIndex = 64
        Me.picBanana.TabStop = False
        '
        'lblStart
        '
        Me.lblStart.BackColor = System.Drawing.Color.DarkGray
        Me.lblStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblStart.Location = New System.Drawing.Point(207, 176)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(47, 45)
        Me.lblStart.TabIndex = 72
        Me.lblStart.Text = "start"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picEnemy1
        '
        Me.picEnemy1.BackColor = System.Drawing.Color.Transparent
        Me.picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        Me.picEnemy1.Location = New System.Drawing.Point(387, 305)
        Me.picEnemy1.Name = "picEnemy1"
        Me.picEnemy1.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy1.TabIndex = 68
        Me.picEnemy1.TabStop = False
        '
        'picWall2
        '
        Me.picWall2.BackColor = System.Drawing.SystemColors.Control
        Me.picWall2.BackgroundImage = My.Resources.GBZWallDown
        Me.picWall2.Location = New System.Drawing.Point(246, 272)
        Me.picWall2.Name = "picWall2"
        Me.picWall2.Size = New System.Drawing.Size(24, 73)
        Me.picWall2.TabIndex = 67
        Me.picWall2.TabStop = False
        '
        'timEnemyShoot
        '
        Me.timEnemyShoot.Interval = 1500
        '
        'picWall1
        '
        Me.picWall1.BackColor = System.Drawing.SystemColors.Control
        Me.picWall1.BackgroundImage = CType(resources.GetObject("picWall1.BackgroundImage"), System.Drawing.Image)
        Me.picWall1.Location = New System.Drawing.Point(285, 45)
        Me.picWall1.Name = "picWall1"
        Me.picWall1.Size = New System.Drawing.Size(24, 73)
        Me.picWall1.TabIndex = 66
        Me.picWall1.TabStop = False
        '
        'picSpike1
        '
        Me.picSpike1.BackColor = System.Drawing.SystemColors.Control
        Me.picSpike1.BackgroundImage = My.Resources.GBZSpikeUp
        Me.picSpike1.Location = New System.Drawing.Point(212, 115)
        Me.picSpike1.Name = "picSpike1"
        Me.picSpike1.Size = New System.Drawing.Size(92, 15)
        Me.picSpike1.TabIndex = 65
        Me.picSpike1.TabStop = False
        '
        'picFinish2
        '
        Me.picFinish2.BackColor = System.Drawing.SystemColors.Control
        Me.picFinish2.BackgroundImage = My.Resources.GBZPortal
        Me.picFinish2.Location = New System.Drawing.Point(455, 295)
        Me.picFinish2.Name = "picFinish2"
        Me.picFinish2.Size = New System.Drawing.Size(48, 50)
        Me.picFinish2.TabIndex = 70
        Me.picFinish2.TabStop = False
        '
        'picFinish1
        '
        Me.picFinish1.BackColor = System.Drawing.SystemColors.Control
        Me.picFinish1.BackgroundImage = My.Resources.GBZPortal
        Me.picFinish1.Location = New System.Drawing.Point(455, 45)
        Me.picFinish1.Name = "picFinish1"
        Me.picFinish1.Size = New System.Drawing.Size(48, 50)
        Me.picFinish1.TabIndex = 69
        Me.picFinish1.TabStop = False
        '
        'picFloor1
        '
        Me.picFloor1.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor1.BackgroundImage = My.Resources.GBZFloorDown
        Me.picFloor1.Location = New System.Drawing.Point(-2, 344)
        Me.picFloor1.Name = "picFloor1"
        Me.picFloor1.Size = New System.Drawing.Size(519, 22)
        Me.picFloor1.TabIndex = 62
        Me.picFloor1.TabStop = False
        '
        'picFloor2
        '
        Me.picFloor2.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor2.BackgroundImage = My.Resources.GBZFloorUp
        Me.picFloor2.Location = New System.Drawing.Point(-1, 24)
        Me.picFloor2.Name = "picFloor2"
        Me.picFloor2.Size = New System.Drawing.Size(519, 22)
        Me.picFloor2.TabIndex = 63
        Me.picFloor2.TabStop = False
        '
        'picWall3
        '
        Me.picWall3.BackColor = System.Drawing.SystemColors.Control
        Me.picWall3.BackgroundImage = CType(resources.GetObject("picWall3.BackgroundImage"), System.Drawing.Image)
        Me.picWall3.Location = New System.Drawing.Point(207, 45)
        Me.picWall3.Name = "picWall3"
        Me.picWall3.Size = New System.Drawing.Size(24, 73)
        Me.picWall3.TabIndex = 66
        Me.picWall3.TabStop = False
        '
        'picEnemy3
        '
        Me.picEnemy3.BackColor = System.Drawing.SystemColors.Control
        Me.picEnemy3.Image = My.Resources.pickle_moveLeftUp
        Me.picEnemy3.Location = New System.Drawing.Point(33, 45)
        Me.picEnemy3.Name = "picEnemy3"
        Me.picEnemy3.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy3.TabIndex = 81
        Me.picEnemy3.TabStop = False
        '
        'timPepperExplode2
        '
        Me.timPepperExplode2.Interval = 1800
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.seed
        Me.PictureBox1.Location = New System.Drawing.Point(196, 87)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 5)
        Me.PictureBox1.TabIndex = 83
        Me.PictureBox1.TabStop = False
        '
        'lvl6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 365)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlBorder1)
        Me.Controls.Add(Me.picSeed)
        Me.Controls.Add(Me.picShot)
        Me.Controls.Add(Me.picBanana)
        Me.Controls.Add(Me.picSpike1)
        Me.Controls.Add(Me.picEnemy2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.picApple)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.picEnemy1)
        Me.Controls.Add(Me.picWall2)
        Me.Controls.Add(Me.picWall3)
        Me.Controls.Add(Me.picWall1)
        Me.Controls.Add(Me.picFinish2)
        Me.Controls.Add(Me.picFinish1)
        Me.Controls.Add(Me.picEnemy3)
        Me.Controls.Add(Me.picFloor2)
        Me.Controls.Add(Me.picFloor1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "lvl6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "lvl6"
        CType(Me.picSeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picApple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWall2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWall1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinish2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinish1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWall3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents timBananaThrow As System.Windows.Forms.Timer
    Friend WithEvents picSeed As System.Windows.Forms.PictureBox
    Friend WithEvents timEnemyShooting As System.Windows.Forms.Timer
    Friend WithEvents timPepperExplode As System.Windows.Forms.Timer
    Friend WithEvents picEnemy2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBorder1 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblBack As System.Windows.Forms.Label
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents timDie As System.Windows.Forms.Timer
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents picApple As System.Windows.Forms.PictureBox
    Friend WithEvents timGame As System.Windows.Forms.Timer
    Friend WithEvents picShot As System.Windows.Forms.PictureBox
    Friend WithEvents picBanana As System.Windows.Forms.PictureBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents picEnemy1 As System.Windows.Forms.PictureBox
    Friend WithEvents picWall2 As System.Windows.Forms.PictureBox
    Friend WithEvents timEnemyShoot As System.Windows.Forms.Timer
    Friend WithEvents picWall1 As System.Windows.Forms.PictureBox
    Friend WithEvents picSpike1 As System.Windows.Forms.PictureBox
    Friend WithEvents picFinish2 As System.Windows.Forms.PictureBox
    Friend WithEvents picFinish1 As System.Windows.Forms.PictureBox
    Friend WithEvents picFloor1 As System.Windows.Forms.PictureBox
    Friend WithEvents picFloor2 As System.Windows.Forms.PictureBox
    Friend WithEvents picWall3 As System.Windows.Forms.PictureBox
    Friend WithEvents picEnemy3 As System.Windows.Forms.PictureBox
    Friend WithEvents timPepperExplode2 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
