<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lvlExtraBoss3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lvlExtraBoss3))
        Me.timGame = New System.Windows.Forms.Timer(Me.components)
        Me.pnlBorder1 = New System.Windows.Forms.Panel()
        Me.lblPlace = New System.Windows.Forms.Label()
        Me.prbBossHP = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlBorder2 = New System.Windows.Forms.Panel()
        Me.timDie = New System.Windows.Forms.Timer(Me.components)
        Me.picSpike1 = New System.Windows.Forms.PictureBox()
        Me.picTallAttack = New System.Windows.Forms.PictureBox()
        Me.timChangeAbility = New System.Windows.Forms.Timer(Me.components)
        Me.picBoss = New System.Windows.Forms.PictureBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.picShot = New System.Windows.Forms.PictureBox()
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.picBanana = New System.Windows.Forms.PictureBox()
        Me.picFloor1 = New System.Windows.Forms.PictureBox()
        Me.picFloor2 = New System.Windows.Forms.PictureBox()
        Me.timBananaThrow = New System.Windows.Forms.Timer(Me.components)
        Me.picSpike2 = New System.Windows.Forms.PictureBox()
        Me.timPepperExplode = New System.Windows.Forms.Timer(Me.components)
        Me.lblClose = New System.Windows.Forms.Label()
        Me.lblBack = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.picEnergyBall = New System.Windows.Forms.PictureBox()
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTallAttack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpike2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picEnergyBall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'timGame
        '
        Me.timGame.Interval = 1
        '
        'pnlBorder1
        '
        Me.pnlBorder1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBorder1.Location = New System.Drawing.Point(-5, 10)
        Me.pnlBorder1.Name = "pnlBorder1"
        Me.pnlBorder1.Size = New System.Drawing.Size(10, 358)
        Me.pnlBorder1.TabIndex = 39
        '
        'lblPlace
        '
        Me.lblPlace.Location = New System.Drawing.Point(406, -11)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(43, 50)
        Me.lblPlace.TabIndex = 35
        Me.lblPlace.Visible = False
        '
        'prbBossHP
        '
        Me.prbBossHP.BackColor = System.Drawing.Color.Red
        Me.prbBossHP.ForeColor = System.Drawing.Color.Lime
        Me.prbBossHP.Location = New System.Drawing.Point(135, 79)
        Me.prbBossHP.Maximum = 4
        Me.prbBossHP.Name = "prbBossHP"
        Me.prbBossHP.Size = New System.Drawing.Size(38, 20)
        Me.prbBossHP.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(179, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Extra Boss 3"
        '
        'pnlBorder2
        '
        Me.pnlBorder2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBorder2.Location = New System.Drawing.Point(510, 16)
        Me.pnlBorder2.Name = "pnlBorder2"
        Me.pnlBorder2.Size = New System.Drawing.Size(10, 358)
        Me.pnlBorder2.TabIndex = 38
        '
        'timDie
        '
        Me.timDie.Interval = 1500
        '
        'picSpike1
        '
        Me.picSpike1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.picSpike1.Location = New System.Drawing.Point(-19, 45)
        Me.picSpike1.Name = "picSpike1"
        Me.picSpike1.Size = New System.Drawing.Size(10, 300)
        Me.picSpike1.TabIndex = 41
        Me.picSpike1.TabStop = False
        '
        'picTallAttack
        '
        Me.picTallAttack.BackgroundImage = Global.gravityBanana.My.Resources.Resources.pickIceWall
        Me.picTallAttack.Location = New System.Drawing.Point(422, -400)
        Me.picTallAttack.Name = "picTallAttack"
        Me.picTallAttack.Size = New System.Drawing.Size(15, 300)
        Me.picTallAttack.TabIndex = 40
        Me.picTallAttack.TabStop = False
        '
        'timChangeAbility
        '
        Me.timChangeAbility.Interval = 750
        '
        'picBoss
        '
        Me.picBoss.BackColor = System.Drawing.SystemColors.Control
        Me.picBoss.Image = Global.gravityBanana.My.Resources.Resources.pickBoss3Stand
        Me.picBoss.Location = New System.Drawing.Point(454, 295)
        Me.picBoss.Name = "picBoss"
        Me.picBoss.Size = New System.Drawing.Size(50, 50)
        Me.picBoss.TabIndex = 32
        Me.picBoss.TabStop = False
        '
        'lblStart
        '
        Me.lblStart.BackColor = System.Drawing.Color.DarkGray
        Me.lblStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblStart.Location = New System.Drawing.Point(334, 172)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(47, 45)
        Me.lblStart.TabIndex = 34
        Me.lblStart.Text = "start"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picShot
        '
        Me.picShot.BackColor = System.Drawing.Color.Transparent
        Me.picShot.Image = Global.gravityBanana.My.Resources.Resources.r_h_c_p_s
        Me.picShot.Location = New System.Drawing.Point(371, 344)
        Me.picShot.Name = "picShot"
        Me.picShot.Size = New System.Drawing.Size(10, 17)
        Me.picShot.TabIndex = 33
        Me.picShot.TabStop = False
        Me.picShot.Visible = False
        '
        'lblMinimize
        '
        Me.lblMinimize.BackColor = System.Drawing.Color.DarkGray
        Me.lblMinimize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMinimize.Location = New System.Drawing.Point(533, 79)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(58, 20)
        Me.lblMinimize.TabIndex = 0
        Me.lblMinimize.Text = "minimize"
        Me.lblMinimize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picBanana
        '
        Me.picBanana.BackColor = System.Drawing.Color.Transparent
        Me.picBanana.Image = Global.gravityBanana.My.Resources.Resources.GBStandDownRight
        Me.picBanana.Location = New System.Drawing.Point(12, 295)
        Me.picBanana.Name = "picBanana"
        Me.picBanana.Size = New System.Drawing.Size(43, 50)
        Me.picBanana.TabIndex = 31
        Me.picBanana.TabStop = False
        '
        'picFloor1
        '
        Me.picFloor1.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZFloorDown
        Me.picFloor1.Location = New System.Drawing.Point(-1, 344)
        Me.picFloor1.Name = "picFloor1"
        Me.picFloor1.Size = New System.Drawing.Size(519, 22)
        Me.picFloor1.TabIndex = 29
        Me.picFloor1.TabStop = False
        '
        'picFloor2
        '
        Me.picFloor2.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor2.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZFloorUp
        Me.picFloor2.Location = New System.Drawing.Point(-1, 24)
        Me.picFloor2.Name = "picFloor2"
        Me.picFloor2.Size = New System.Drawing.Size(519, 22)
        Me.picFloor2.TabIndex = 30
        Me.picFloor2.TabStop = False
        '
        'timBananaThrow
        '
        Me.timBananaThrow.Interval = 1500
        '
        'picSpike2
        '
        Me.picSpike2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.picSpike2.Location = New System.Drawing.Point(524, 45)
        Me.picSpike2.Name = "picSpike2"
        Me.picSpike2.Size = New System.Drawing.Size(10, 300)
        Me.picSpike2.TabIndex = 42
        Me.picSpike2.TabStop = False
        '
        'timPepperExplode
        '
        Me.timPepperExplode.Interval = 1800
        '
        'lblClose
        '
        Me.lblClose.BackColor = System.Drawing.Color.DarkGray
        Me.lblClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClose.Location = New System.Drawing.Point(595, 79)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(39, 20)
        Me.lblClose.TabIndex = 0
        Me.lblClose.Text = "close"
        Me.lblClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBack
        '
        Me.lblBack.BackColor = System.Drawing.Color.DarkGray
        Me.lblBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBack.Location = New System.Drawing.Point(495, 79)
        Me.lblBack.Name = "lblBack"
        Me.lblBack.Size = New System.Drawing.Size(34, 20)
        Me.lblBack.TabIndex = 0
        Me.lblBack.Text = "back"
        Me.lblBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.prbBossHP)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblBack)
        Me.Panel1.Controls.Add(Me.lblMinimize)
        Me.Panel1.Controls.Add(Me.lblClose)
        Me.Panel1.Location = New System.Drawing.Point(-125, -75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(654, 105)
        Me.Panel1.TabIndex = 36
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel4.Location = New System.Drawing.Point(0, 360)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(529, 10)
        Me.Panel4.TabIndex = 37
        '
        'picEnergyBall
        '
        Me.picEnergyBall.Image = Global.gravityBanana.My.Resources.Resources.pickEnergyBall
        Me.picEnergyBall.Location = New System.Drawing.Point(235, 45)
        Me.picEnergyBall.Name = "picEnergyBall"
        Me.picEnergyBall.Size = New System.Drawing.Size(30, 30)
        Me.picEnergyBall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picEnergyBall.TabIndex = 80
        Me.picEnergyBall.TabStop = False
        '
        'lvlExtraBoss3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 365)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.pnlBorder1)
        Me.Controls.Add(Me.pnlBorder2)
        Me.Controls.Add(Me.picShot)
        Me.Controls.Add(Me.picBanana)
        Me.Controls.Add(Me.picSpike1)
        Me.Controls.Add(Me.picTallAttack)
        Me.Controls.Add(Me.picBoss)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.picSpike2)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.picEnergyBall)
        Me.Controls.Add(Me.picFloor2)
        Me.Controls.Add(Me.picFloor1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "lvlExtraBoss3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "lvlExtraBoss3"
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTallAttack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpike2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picEnergyBall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents timGame As System.Windows.Forms.Timer
    Friend WithEvents pnlBorder1 As System.Windows.Forms.Panel
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents prbBossHP As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlBorder2 As System.Windows.Forms.Panel
    Friend WithEvents timDie As System.Windows.Forms.Timer
    Friend WithEvents picSpike1 As System.Windows.Forms.PictureBox
    Friend WithEvents picTallAttack As System.Windows.Forms.PictureBox
    Friend WithEvents timChangeAbility As System.Windows.Forms.Timer
    Friend WithEvents picBoss As System.Windows.Forms.PictureBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents picShot As System.Windows.Forms.PictureBox
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents picBanana As System.Windows.Forms.PictureBox
    Friend WithEvents picFloor1 As System.Windows.Forms.PictureBox
    Friend WithEvents picFloor2 As System.Windows.Forms.PictureBox
    Friend WithEvents timBananaThrow As System.Windows.Forms.Timer
    Friend WithEvents picSpike2 As System.Windows.Forms.PictureBox
    Friend WithEvents timPepperExplode As System.Windows.Forms.Timer
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblBack As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents picEnergyBall As System.Windows.Forms.PictureBox
End Class
