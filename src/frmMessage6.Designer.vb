<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage6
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessage6))
        Me.lblWin = New System.Windows.Forms.Label()
        Me.pnlBorder1 = New System.Windows.Forms.Panel()
        Me.pnlBorder2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.picFloor1 = New System.Windows.Forms.PictureBox()
        Me.picBanana = New System.Windows.Forms.PictureBox()
        Me.picBoss = New System.Windows.Forms.PictureBox()
        Me.pnlMove = New System.Windows.Forms.Panel()
        Me.timWinAnimation = New System.Windows.Forms.Timer(Me.components)
        Me.btnBack = New System.Windows.Forms.Button()
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMove.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWin
        '
        Me.lblWin.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWin.ForeColor = System.Drawing.Color.Gold
        Me.lblWin.Location = New System.Drawing.Point(12, 9)
        Me.lblWin.Name = "lblWin"
        Me.lblWin.Size = New System.Drawing.Size(478, 153)
        Me.lblWin.TabIndex = 0
        Me.lblWin.Text = "CONGRATULATIONS!!"
        Me.lblWin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBorder1
        '
        Me.pnlBorder1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlBorder1.Location = New System.Drawing.Point(-5, -12)
        Me.pnlBorder1.Name = "pnlBorder1"
        Me.pnlBorder1.Size = New System.Drawing.Size(10, 451)
        Me.pnlBorder1.TabIndex = 1
        '
        'pnlBorder2
        '
        Me.pnlBorder2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlBorder2.Location = New System.Drawing.Point(497, -8)
        Me.pnlBorder2.Name = "pnlBorder2"
        Me.pnlBorder2.Size = New System.Drawing.Size(10, 451)
        Me.pnlBorder2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel3.Location = New System.Drawing.Point(-19, 356)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(815, 10)
        Me.Panel3.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel4.Location = New System.Drawing.Point(-18, -5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(815, 10)
        Me.Panel4.TabIndex = 1
        '
        'picFloor1
        '
        Me.picFloor1.BackColor = System.Drawing.SystemColors.Control
        Me.picFloor1.BackgroundImage = Global.gravityBanana.My.Resources.Resources.GBZFloorDown
        Me.picFloor1.Location = New System.Drawing.Point(-8, 340)
        Me.picFloor1.Name = "picFloor1"
        Me.picFloor1.Size = New System.Drawing.Size(519, 22)
        Me.picFloor1.TabIndex = 13
        Me.picFloor1.TabStop = False
        '
        'picBanana
        '
        Me.picBanana.BackColor = System.Drawing.Color.Transparent
        Me.picBanana.Image = Global.gravityBanana.My.Resources.Resources.GBMoveDownRight
        Me.picBanana.Location = New System.Drawing.Point(3, 34)
        Me.picBanana.Name = "picBanana"
        Me.picBanana.Size = New System.Drawing.Size(43, 50)
        Me.picBanana.TabIndex = 15
        Me.picBanana.TabStop = False
        '
        'picBoss
        '
        Me.picBoss.BackColor = System.Drawing.Color.Transparent
        Me.picBoss.Image = Global.gravityBanana.My.Resources.Resources.pickBoss5Run
        Me.picBoss.Location = New System.Drawing.Point(123, 44)
        Me.picBoss.Name = "picBoss"
        Me.picBoss.Size = New System.Drawing.Size(40, 40)
        Me.picBoss.TabIndex = 18
        Me.picBoss.TabStop = False
        '
        'pnlMove
        '
        Me.pnlMove.Controls.Add(Me.picBoss)
        Me.pnlMove.Controls.Add(Me.picBanana)
        Me.pnlMove.Location = New System.Drawing.Point(1, 257)
        Me.pnlMove.Name = "pnlMove"
        Me.pnlMove.Size = New System.Drawing.Size(166, 84)
        Me.pnlMove.TabIndex = 19
        '
        'timWinAnimation
        '
        Me.timWinAnimation.Enabled = True
        Me.timWinAnimation.Interval = 1
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Yellow
        Me.btnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBack.ForeColor = System.Drawing.Color.Maroon
        Me.btnBack.Location = New System.Drawing.Point(415, 12)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 20
        Me.btnBack.Text = "back"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'frmMessage6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(502, 361)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlBorder2)
        Me.Controls.Add(Me.pnlBorder1)
        Me.Controls.Add(Me.lblWin)
        Me.Controls.Add(Me.pnlMove)
        Me.Controls.Add(Me.picFloor1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMessage6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMessage6"
        CType(Me.picFloor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMove.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWin As System.Windows.Forms.Label
    Friend WithEvents pnlBorder1 As System.Windows.Forms.Panel
    Friend WithEvents pnlBorder2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents picFloor1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBanana As System.Windows.Forms.PictureBox
    Friend WithEvents picBoss As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMove As System.Windows.Forms.Panel
    Friend WithEvents timWinAnimation As System.Windows.Forms.Timer
    Friend WithEvents btnBack As System.Windows.Forms.Button
End Class
