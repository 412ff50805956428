<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMenu))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnUpgrade = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.picOpenSite = New System.Windows.Forms.PictureBox()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.btnIntro = New System.Windows.Forms.Button()
        Me.btnInstructions = New System.Windows.Forms.Button()
        Me.btnMute = New System.Windows.Forms.Button()
        Me.btnAutoMute = New System.Windows.Forms.Button()
        Me.grbOptions = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ckbMessages = New System.Windows.Forms.CheckBox()
        Me.picBanana = New System.Windows.Forms.PictureBox()
        CType(Me.picOpenSite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbOptions.SuspendLayout()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Ravie", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Image = My.Resources.Resources.GBZLogo
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(315, 59)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnStart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnStart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Location = New System.Drawing.Point(128, 71)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(75, 23)
        Me.btnStart.TabIndex = 1
        Me.btnStart.Text = "start"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'btnUpgrade
        '
        Me.btnUpgrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnUpgrade.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnUpgrade.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnUpgrade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpgrade.Location = New System.Drawing.Point(128, 129)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(75, 36)
        Me.btnUpgrade.TabIndex = 3
        Me.btnUpgrade.Text = "upgrade shop"
        Me.btnUpgrade.UseVisualStyleBackColor = False
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReset.Location = New System.Drawing.Point(128, 229)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 6
        Me.btnReset.Text = "reset"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'picOpenSite
        '
        Me.picOpenSite.BackgroundImage = My.Resources.Resources.logoBeta
        Me.picOpenSite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOpenSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOpenSite.Location = New System.Drawing.Point(128, 268)
        Me.picOpenSite.Name = "picOpenSite"
        Me.picOpenSite.Size = New System.Drawing.Size(199, 41)
        Me.picOpenSite.TabIndex = 2
        Me.picOpenSite.TabStop = False
        '
        'btnInfo
        '
        Me.btnInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnInfo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnInfo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfo.Location = New System.Drawing.Point(128, 200)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(75, 23)
        Me.btnInfo.TabIndex = 5
        Me.btnInfo.Text = "info"
        Me.btnInfo.UseVisualStyleBackColor = False
        '
        'btnIntro
        '
        Me.btnIntro.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnIntro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnIntro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnIntro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIntro.Location = New System.Drawing.Point(128, 171)
        Me.btnIntro.Name = "btnIntro"
        Me.btnIntro.Size = New System.Drawing.Size(75, 23)
        Me.btnIntro.TabIndex = 4
        Me.btnIntro.Text = "intro"
        Me.btnIntro.UseVisualStyleBackColor = False
        '
        'btnInstructions
        '
        Me.btnInstructions.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnInstructions.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnInstructions.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnInstructions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInstructions.Location = New System.Drawing.Point(128, 100)
        Me.btnInstructions.Name = "btnInstructions"
        Me.btnInstructions.Size = New System.Drawing.Size(75, 23)
        Me.btnInstructions.TabIndex = 2
        Me.btnInstructions.Text = "instructions"
        Me.btnInstructions.UseVisualStyleBackColor = False
        '
        'btnMute
        '
        Me.btnMute.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMute.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnMute.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnMute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMute.Image = My.Resources.Resources.zMute
        Me.btnMute.Location = New System.Drawing.Point(6, 19)
        Me.btnMute.Name = "btnMute"
        Me.btnMute.Size = New System.Drawing.Size(30, 30)
        Me.btnMute.TabIndex = 7
        Me.btnMute.UseVisualStyleBackColor = False
        '
        'btnAutoMute
        '
        Me.btnAutoMute.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAutoMute.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnAutoMute.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnAutoMute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutoMute.Image = My.Resources.Resources.zAutoUnmute
        Me.btnAutoMute.Location = New System.Drawing.Point(6, 55)
        Me.btnAutoMute.Name = "btnAutoMute"
        Me.btnAutoMute.Size = New System.Drawing.Size(30, 30)
        Me.btnAutoMute.TabIndex = 8
        Me.btnAutoMute.UseVisualStyleBackColor = False
        '
        'grbOptions
        '
        Me.grbOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.grbOptions.Controls.Add(Me.Label3)
        Me.grbOptions.Controls.Add(Me.Label2)
        Me.grbOptions.Controls.Add(Me.ckbMessages)
        Me.grbOptions.Controls.Add(Me.btnMute)
        Me.grbOptions.Controls.Add(Me.btnAutoMute)
        Me.grbOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grbOptions.Location = New System.Drawing.Point(12, 71)
        Me.grbOptions.Name = "grbOptions"
        Me.grbOptions.Size = New System.Drawing.Size(110, 113)
        Me.grbOptions.TabIndex = 9
        Me.grbOptions.TabStop = False
        Me.grbOptions.Text = "options"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(42, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "auto mute"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(42, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "mute"
        '
        'ckbMessages
        '
        Me.ckbMessages.AutoSize = True
        Me.ckbMessages.Checked = True
        Me.ckbMessages.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbMessages.Location = New System.Drawing.Point(6, 91)
        Me.ckbMessages.Name = "ckbMessages"
        Me.ckbMessages.Size = New System.Drawing.Size(77, 17)
        Me.ckbMessages.TabIndex = 9
        Me.ckbMessages.Text = "help boxes"
        Me.ckbMessages.UseVisualStyleBackColor = True
        '
        'picBanana
        '
        Me.picBanana.Image = My.Resources.Resources.GBStandDownLeft
        Me.picBanana.Location = New System.Drawing.Point(255, 219)
        Me.picBanana.Name = "picBanana"
        Me.picBanana.Size = New System.Drawing.Size(47, 50)
        Me.picBanana.TabIndex = 10
        Me.picBanana.TabStop = False
        '
        'fMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(339, 321)
        Me.Controls.Add(Me.picBanana)
        Me.Controls.Add(Me.grbOptions)
        Me.Controls.Add(Me.btnIntro)
        Me.Controls.Add(Me.btnInfo)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.picOpenSite)
        Me.Controls.Add(Me.btnUpgrade)
        Me.Controls.Add(Me.btnInstructions)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "menu"
        CType(Me.picOpenSite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbOptions.ResumeLayout(False)
        Me.grbOptions.PerformLayout()
        CType(Me.picBanana, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnUpgrade As System.Windows.Forms.Button
    Friend WithEvents picOpenSite As System.Windows.Forms.PictureBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents btnIntro As System.Windows.Forms.Button
    Friend WithEvents btnInstructions As System.Windows.Forms.Button
    Friend WithEvents btnMute As System.Windows.Forms.Button
    Friend WithEvents btnAutoMute As System.Windows.Forms.Button
    Friend WithEvents grbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ckbMessages As System.Windows.Forms.CheckBox
    Friend WithEvents picBanana As System.Windows.Forms.PictureBox
End Class
