<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lvl5Boss1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lvl5Boss1))
        Me.timBananaThrow = New System.Windows.Forms.Timer(Me.components)
        Me.picSeed = New System.Windows.Forms.PictureBox()
        Me.timEnemyShooting = New System.Windows.Forms.Timer(Me.components)
        Me.timPepperExplode = New System.Windows.Forms.Timer(Me.components)
        Me.picEnemy2 = New System.Windows.Forms.PictureBox()
        Me.pnlBorderLeft = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblBack = New System.Windows.Forms.Label()
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.pnlBorderRight = New System.Windows.Forms.Panel()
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
        Me.picFloor1 = New System.Windows.Forms.PictureBox()
        Me.picFloor2 = New System.Windows.Forms.PictureBox()
        Me.picApple2 = New System.Windows.Forms.PictureBox()
        Me.picAcid = New System.Windows.Forms.PictureBox()
        Me.timEnemy2Shoot = New System.Windows.Forms.Timer(Me.components)
        Me.timEnemy2Shooting = New System.Windows.Forms.Timer(Me.components)
        Me.picShield = New System.Windows.Forms.PictureBox()
        Me.timPepperExplode2 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        CType(Me.picSeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picApple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWall2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWall1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picApple2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAcid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShield, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.picEnemy2.Image = My.Resources.Resources.pickBoss1RightHalf1
        Me.picEnemy2.Location = New System.Drawing.Point(281, 305)
        Me.picEnemy2.Name = "picEnemy2"
        Me.picEnemy2.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy2.TabIndex = 79
        Me.picEnemy2.TabStop = False
        '
        'pnlBorderLeft
        '
        Me.pnlBorderLeft.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBorderLeft.Location = New System.Drawing.Point(-5, 10)
        Me.pnlBorderLeft.Name = "pnlBorderLeft"
        Me.pnlBorderLeft.Size = New System.Drawing.Size(10, 358)
        Me.pnlBorderLeft.TabIndex = 76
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
        Me.Panel1.TabIndex = 74
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(136, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 17)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Level 5 Boss 1"
        '
        'lblBack
        '
        Me.lblBack.BackColor = System.Drawing.Color.DarkGray
        Me.lblBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBack.Location = New System.Drawing.Point(495, 78)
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
        Me.lblMinimize.Location = New System.Drawing.Point(533, 78)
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
        Me.lblClose.Location = New System.Drawing.Point(595, 78)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(39, 20)
        Me.lblClose.TabIndex = 0
        Me.lblClose.Text = "close"
        Me.lblClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBorderRight
        '
        Me.pnlBorderRight.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBorderRight.Location = New System.Drawing.Point(510, 16)
        Me.pnlBorderRight.Name = "pnlBorderRight"
        Me.pnlBorderRight.Size = New System.Drawing.Size(10, 358)
        Me.pnlBorderRight.TabIndex = 77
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
        Me.picShot.Image = My.Resources.Resources.r_h_c_p_s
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
        Me.picBanana.Image = My.Resources.Resources.GBStandDownRight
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
        Me.picEnemy1.Image = My.Resources.Resources.pickBoss1RightHalf2
        Me.picEnemy1.Location = New System.Drawing.Point(242, 305)
        Me.picEnemy1.Name = "picEnemy1"
        Me.picEnemy1.Size = New System.Drawing.Size(40, 40)
        Me.picEnemy1.TabIndex = 68
        Me.picEnemy1.TabStop = False
        '
        'picWall2
        '
        Me.picWall2.BackColor = System.Drawing.SystemColors.Control
        Me.picWall2.BackgroundImage = CType(resources.GetObject("picWall2.BackgroundImage"), System.Drawing.Image)
        Me.picWall2.Location = New System.Drawing.Point(90, 116)
        Me.picWall2.Name = "picWall2"
        Me.picWall2.Size = New System.Drawing.Size(55, 10)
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
        Me.picWall1.Location = New System.Drawing.Point(350, 116)
        Me.picWall1.Name = "picWall1"
        Me.picWall1.Size = New System.Drawing.Size(55, 10)
        Me.picWall1.TabIndex = 66
        Me.picWall1.TabStop = False
        '
        'picFloor1
        '
        Me.picFloor1.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor1.BackgroundImage = My.Resources.Resources.GBZFloorDown
        Me.picFloor1.Location = New System.Drawing.Point(-2, 344)
        Me.picFloor1.Name = "picFloor1"
        Me.picFloor1.Size = New System.Drawing.Size(519, 22)
        Me.picFloor1.TabIndex = 62
        Me.picFloor1.TabStop = False
        '
        'picFloor2
        '
        Me.picFloor2.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor2.BackgroundImage = My.Resources.Resources.GBZFloorUp
        Me.picFloor2.Location = New System.Drawing.Point(-1, 24)
        Me.picFloor2.Name = "picFloor2"
        Me.picFloor2.Size = New System.Drawing.Size(519, 22)
        Me.picFloor2.TabIndex = 63
        Me.picFloor2.TabStop = False
        '
        'picApple2
        '
        Me.picApple2.BackColor = System.Drawing.SystemColors.Control
        Me.picApple2.Image = My.Resources.Resources.pickAppleInTheAir
        Me.picApple2.Location = New System.Drawing.Point(299, 346)
        Me.picApple2.Name = "picApple2"
        Me.picApple2.Size = New System.Drawing.Size(10, 10)
        Me.picApple2.TabIndex = 78
        Me.picApple2.TabStop = False
        Me.picApple2.Visible = False
        '
        'picAcid
        '
        Me.picAcid.BackColor = System.Drawing.Color.Transparent
        Me.picAcid.Location = New System.Drawing.Point(4, 45)
        Me.picAcid.Name = "picAcid"
        Me.picAcid.Size = New System.Drawing.Size(513, 50)
        Me.picAcid.TabIndex = 81
        Me.picAcid.TabStop = False
        '
        'timEnemy2Shoot
        '
        Me.timEnemy2Shoot.Interval = 1500
        '
        'timEnemy2Shooting
        '
        Me.timEnemy2Shooting.Interval = 1500
        '
        'picShield
        '
        Me.picShield.BackColor = System.Drawing.Color.Transparent
        Me.picShield.BackgroundImage = My.Resources.Resources.pickShield
        Me.picShield.Location = New System.Drawing.Point(197, 36)
        Me.picShield.Name = "picShield"
        Me.picShield.Size = New System.Drawing.Size(10, 40)
        Me.picShield.TabIndex = 27
        Me.picShield.TabStop = False
        Me.picShield.Visible = False
        '
        'timPepperExplode2
        '
        Me.timPepperExplode2.Interval = 1800
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox1.Location = New System.Drawing.Point(4, 45)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 82
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox2.Location = New System.Drawing.Point(23, 45)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 82
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox3.Location = New System.Drawing.Point(42, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 82
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox4.Location = New System.Drawing.Point(61, 45)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 82
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox5.Location = New System.Drawing.Point(80, 45)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 82
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox6.Location = New System.Drawing.Point(118, 45)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 82
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox7.Location = New System.Drawing.Point(99, 45)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 82
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox8.Location = New System.Drawing.Point(137, 45)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 82
        Me.PictureBox8.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox9.Location = New System.Drawing.Point(156, 45)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 82
        Me.PictureBox9.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox10.Location = New System.Drawing.Point(232, 45)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 82
        Me.PictureBox10.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox11.Location = New System.Drawing.Point(194, 45)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 82
        Me.PictureBox11.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox12.Location = New System.Drawing.Point(270, 45)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 82
        Me.PictureBox12.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox13.Location = New System.Drawing.Point(175, 45)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 82
        Me.PictureBox13.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox14.Location = New System.Drawing.Point(251, 45)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 82
        Me.PictureBox14.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox15.Location = New System.Drawing.Point(213, 45)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox15.TabIndex = 82
        Me.PictureBox15.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox16.Location = New System.Drawing.Point(289, 45)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 82
        Me.PictureBox16.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox17.Location = New System.Drawing.Point(308, 45)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 82
        Me.PictureBox17.TabStop = False
        '
        'PictureBox18
        '
        Me.PictureBox18.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox18.Location = New System.Drawing.Point(384, 45)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox18.TabIndex = 82
        Me.PictureBox18.TabStop = False
        '
        'PictureBox19
        '
        Me.PictureBox19.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox19.Location = New System.Drawing.Point(346, 45)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox19.TabIndex = 82
        Me.PictureBox19.TabStop = False
        '
        'PictureBox20
        '
        Me.PictureBox20.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox20.Location = New System.Drawing.Point(422, 45)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox20.TabIndex = 82
        Me.PictureBox20.TabStop = False
        '
        'PictureBox21
        '
        Me.PictureBox21.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox21.Location = New System.Drawing.Point(327, 45)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox21.TabIndex = 82
        Me.PictureBox21.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox22.Location = New System.Drawing.Point(403, 45)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox22.TabIndex = 82
        Me.PictureBox22.TabStop = False
        '
        'PictureBox23
        '
        Me.PictureBox23.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox23.Location = New System.Drawing.Point(365, 45)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox23.TabIndex = 82
        Me.PictureBox23.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox24.Location = New System.Drawing.Point(441, 45)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox24.TabIndex = 82
        Me.PictureBox24.TabStop = False
        '
        'PictureBox25
        '
        Me.PictureBox25.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox25.Location = New System.Drawing.Point(479, 45)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox25.TabIndex = 82
        Me.PictureBox25.TabStop = False
        '
        'PictureBox26
        '
        Me.PictureBox26.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox26.Location = New System.Drawing.Point(460, 45)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox26.TabIndex = 82
        Me.PictureBox26.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.Image = My.Resources.Resources.GBZAcid
        Me.PictureBox27.Location = New System.Drawing.Point(498, 45)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(20, 50)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox27.TabIndex = 82
        Me.PictureBox27.TabStop = False
        '
        'lvl5Boss1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 365)
        Me.Controls.Add(Me.pnlBorderLeft)
        Me.Controls.Add(Me.pnlBorderRight)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.PictureBox27)
        Me.Controls.Add(Me.PictureBox24)
        Me.Controls.Add(Me.PictureBox16)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox23)
        Me.Controls.Add(Me.PictureBox15)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox26)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.PictureBox14)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox21)
        Me.Controls.Add(Me.PictureBox25)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.PictureBox20)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.PictureBox19)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox18)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox17)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.picAcid)
        Me.Controls.Add(Me.picShield)
        Me.Controls.Add(Me.picShot)
        Me.Controls.Add(Me.picBanana)
        Me.Controls.Add(Me.picSeed)
        Me.Controls.Add(Me.picEnemy2)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.picApple2)
        Me.Controls.Add(Me.picApple)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.picEnemy1)
        Me.Controls.Add(Me.picWall2)
        Me.Controls.Add(Me.picWall1)
        Me.Controls.Add(Me.picFloor1)
        Me.Controls.Add(Me.picFloor2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "lvl5Boss1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "lvl5Boss1"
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
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picApple2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAcid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShield, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents timBananaThrow As System.Windows.Forms.Timer
    Friend WithEvents picSeed As System.Windows.Forms.PictureBox
    Friend WithEvents timEnemyShooting As System.Windows.Forms.Timer
    Friend WithEvents timPepperExplode As System.Windows.Forms.Timer
    Friend WithEvents picEnemy2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBorderLeft As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblBack As System.Windows.Forms.Label
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents pnlBorderRight As System.Windows.Forms.Panel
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
    Friend WithEvents picFloor1 As System.Windows.Forms.PictureBox
    Friend WithEvents picFloor2 As System.Windows.Forms.PictureBox
    Friend WithEvents picApple2 As System.Windows.Forms.PictureBox
    Friend WithEvents picAcid As System.Windows.Forms.PictureBox
    Friend WithEvents timEnemy2Shoot As System.Windows.Forms.Timer
    Friend WithEvents timEnemy2Shooting As System.Windows.Forms.Timer
    Friend WithEvents picShield As System.Windows.Forms.PictureBox
    Friend WithEvents timPepperExplode2 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
