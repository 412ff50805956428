<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lvlMG2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lvlMG2))
        Me.timGame = New System.Windows.Forms.Timer(Me.components)
        Me.picShot = New System.Windows.Forms.PictureBox()
        Me.picBanana = New System.Windows.Forms.PictureBox()
        Me.picFloor1 = New System.Windows.Forms.PictureBox()
        Me.picFloor2 = New System.Windows.Forms.PictureBox()
        Me.timBananaThrow = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblBack = New System.Windows.Forms.Label()
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.timPepperExplode = New System.Windows.Forms.Timer(Me.components)
        Me.lblPlace = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.timDie = New System.Windows.Forms.Timer(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.picBanana2 = New System.Windows.Forms.PictureBox()
        Me.picShot2 = New System.Windows.Forms.PictureBox()
        Me.timBananaThrow2 = New System.Windows.Forms.Timer(Me.components)
        Me.timPepperExplode2 = New System.Windows.Forms.Timer(Me.components)
        Me.timDie2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblPlace2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblP1Score = New System.Windows.Forms.Label()
        Me.lblP2Score = New System.Windows.Forms.Label()
        Me.picSpike1 = New System.Windows.Forms.PictureBox()
        Me.picSpike2 = New System.Windows.Forms.PictureBox()
        Me.timSuddenDeath = New System.Windows.Forms.Timer(Me.components)
        Me.timSpikeMove = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picBanana2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShot2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpike2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'timGame
        '
        Me.timGame.Interval = 1
        '
        'picShot
        '
        Me.picShot.BackColor = System.Drawing.Color.Transparent
        Me.picShot.Image = Global.gravityBanana.My.Resources.Resources.r_h_c_p_s
        Me.picShot.Location = New System.Drawing.Point(371, 344)
        Me.picShot.Name = "picShot"
        Me.picShot.Size = New System.Drawing.Size(10, 17)
        Me.picShot.TabIndex = 20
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
        Me.picBanana.TabIndex = 14
        Me.picBanana.TabStop = False
        '
        'picFloor1
        '
        Me.picFloor1.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZFloorDown
        Me.picFloor1.Location = New System.Drawing.Point(-1, 344)
        Me.picFloor1.Name = "picFloor1"
        Me.picFloor1.Size = New System.Drawing.Size(519, 22)
        Me.picFloor1.TabIndex = 12
        Me.picFloor1.TabStop = False
        '
        'picFloor2
        '
        Me.picFloor2.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor2.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZFloorUp
        Me.picFloor2.Location = New System.Drawing.Point(-1, 24)
        Me.picFloor2.Name = "picFloor2"
        Me.picFloor2.Size = New System.Drawing.Size(519, 22)
        Me.picFloor2.TabIndex = 13
        Me.picFloor2.TabStop = False
        '
        'timBananaThrow
        '
        Me.timBananaThrow.Interval = 1500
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
        Me.Panel1.TabIndex = 23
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
        'timPepperExplode
        '
        Me.timPepperExplode.Interval = 1500
        '
        'lblPlace
        '
        Me.lblPlace.Location = New System.Drawing.Point(406, -11)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(43, 50)
        Me.lblPlace.TabIndex = 22
        Me.lblPlace.Visible = False
        '
        'lblStart
        '
        Me.lblStart.BackColor = System.Drawing.Color.DarkGray
        Me.lblStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblStart.Location = New System.Drawing.Point(334, 172)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(47, 45)
        Me.lblStart.TabIndex = 21
        Me.lblStart.Text = "start"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel2.Location = New System.Drawing.Point(-5, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 358)
        Me.Panel2.TabIndex = 25
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel3.Location = New System.Drawing.Point(510, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 358)
        Me.Panel3.TabIndex = 26
        '
        'timDie
        '
        Me.timDie.Interval = 1500
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel4.Location = New System.Drawing.Point(0, 360)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(529, 10)
        Me.Panel4.TabIndex = 24
        '
        'picBanana2
        '
        Me.picBanana2.BackColor = System.Drawing.Color.Transparent
        Me.picBanana2.Image = Global.gravityBanana.My.Resources.Resources.GBStandDownLeft2
        Me.picBanana2.Location = New System.Drawing.Point(460, 295)
        Me.picBanana2.Name = "picBanana2"
        Me.picBanana2.Size = New System.Drawing.Size(43, 50)
        Me.picBanana2.TabIndex = 14
        Me.picBanana2.TabStop = False
        '
        'picShot2
        '
        Me.picShot2.BackColor = System.Drawing.Color.Transparent
        Me.picShot2.Image = Global.gravityBanana.My.Resources.Resources.r_h_c_p_s
        Me.picShot2.Location = New System.Drawing.Point(355, 344)
        Me.picShot2.Name = "picShot2"
        Me.picShot2.Size = New System.Drawing.Size(10, 17)
        Me.picShot2.TabIndex = 20
        Me.picShot2.TabStop = False
        Me.picShot2.Visible = False
        '
        'timBananaThrow2
        '
        Me.timBananaThrow2.Interval = 1500
        '
        'timPepperExplode2
        '
        Me.timPepperExplode2.Interval = 1500
        '
        'timDie2
        '
        Me.timDie2.Interval = 1500
        '
        'lblPlace2
        '
        Me.lblPlace2.Location = New System.Drawing.Point(357, -11)
        Me.lblPlace2.Name = "lblPlace2"
        Me.lblPlace2.Size = New System.Drawing.Size(43, 50)
        Me.lblPlace2.TabIndex = 22
        Me.lblPlace2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Image = Global.gravityBanana.My.Resources.Resources.GBZFloorDown
        Me.Label1.Location = New System.Drawing.Point(7, 346)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Player 1 score:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Image = Global.gravityBanana.My.Resources.Resources.GBZFloorDown
        Me.Label2.Location = New System.Drawing.Point(7, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Player 2 score:"
        '
        'lblP1Score
        '
        Me.lblP1Score.AutoSize = True
        Me.lblP1Score.Image = Global.gravityBanana.My.Resources.Resources.GBZFloorDown
        Me.lblP1Score.Location = New System.Drawing.Point(79, 346)
        Me.lblP1Score.Name = "lblP1Score"
        Me.lblP1Score.Size = New System.Drawing.Size(13, 13)
        Me.lblP1Score.TabIndex = 28
        Me.lblP1Score.Text = "0"
        '
        'lblP2Score
        '
        Me.lblP2Score.AutoSize = True
        Me.lblP2Score.Image = Global.gravityBanana.My.Resources.Resources.GBZFloorDown
        Me.lblP2Score.Location = New System.Drawing.Point(79, 31)
        Me.lblP2Score.Name = "lblP2Score"
        Me.lblP2Score.Size = New System.Drawing.Size(13, 13)
        Me.lblP2Score.TabIndex = 28
        Me.lblP2Score.Text = "0"
        '
        'picSpike1
        '
        Me.picSpike1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZSpikeLeft
        Me.picSpike1.Location = New System.Drawing.Point(-17, 45)
        Me.picSpike1.Name = "picSpike1"
        Me.picSpike1.Size = New System.Drawing.Size(15, 300)
        Me.picSpike1.TabIndex = 29
        Me.picSpike1.TabStop = False
        '
        'picSpike2
        '
        Me.picSpike2.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZSpikeRight
        Me.picSpike2.Location = New System.Drawing.Point(517, 45)
        Me.picSpike2.Name = "picSpike2"
        Me.picSpike2.Size = New System.Drawing.Size(15, 300)
        Me.picSpike2.TabIndex = 29
        Me.picSpike2.TabStop = False
        '
        'timSuddenDeath
        '
        Me.timSuddenDeath.Interval = 60000
        '
        'timSpikeMove
        '
        Me.timSpikeMove.Interval = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(136, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "PvP"
        '
        'lvlMG2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 365)
        Me.Controls.Add(Me.lblP2Score)
        Me.Controls.Add(Me.lblP1Score)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.picShot2)
        Me.Controls.Add(Me.picShot)
        Me.Controls.Add(Me.picBanana2)
        Me.Controls.Add(Me.picBanana)
        Me.Controls.Add(Me.lblPlace2)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.picFloor1)
        Me.Controls.Add(Me.picFloor2)
        Me.Controls.Add(Me.picSpike2)
        Me.Controls.Add(Me.picSpike1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "lvlMG2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "lvlMG2"
        CType(Me.picShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFloor2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picBanana2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShot2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpike1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpike2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents timGame As System.Windows.Forms.Timer
    Friend WithEvents picShot As System.Windows.Forms.PictureBox
    Friend WithEvents picBanana As System.Windows.Forms.PictureBox
    Friend WithEvents picFloor1 As System.Windows.Forms.PictureBox
    Friend WithEvents picFloor2 As System.Windows.Forms.PictureBox
    Friend WithEvents timBananaThrow As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblBack As System.Windows.Forms.Label
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents timPepperExplode As System.Windows.Forms.Timer
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents timDie As System.Windows.Forms.Timer
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents picBanana2 As System.Windows.Forms.PictureBox
    Friend WithEvents picShot2 As System.Windows.Forms.PictureBox
    Friend WithEvents timBananaThrow2 As System.Windows.Forms.Timer
    Friend WithEvents timPepperExplode2 As System.Windows.Forms.Timer
    Friend WithEvents timDie2 As System.Windows.Forms.Timer
    Friend WithEvents lblPlace2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblP1Score As System.Windows.Forms.Label
    Friend WithEvents lblP2Score As System.Windows.Forms.Label
    Friend WithEvents picSpike1 As System.Windows.Forms.PictureBox
    Friend WithEvents picSpike2 As System.Windows.Forms.PictureBox
    Friend WithEvents timSuddenDeath As System.Windows.Forms.Timer
    Friend WithEvents timSpikeMove As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
