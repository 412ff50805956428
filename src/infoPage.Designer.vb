<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class infoPage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(infoPage))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.picPicture = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.tbcPickleObject = New System.Windows.Forms.TabControl()
        Me.tbpPickles = New System.Windows.Forms.TabPage()
        Me.btnPickle = New System.Windows.Forms.Button()
        Me.btnThrowingPickle = New System.Windows.Forms.Button()
        Me.btnDoublePickle = New System.Windows.Forms.Button()
        Me.btnGravityPickle = New System.Windows.Forms.Button()
        Me.btnPickleCaptain = New System.Windows.Forms.Button()
        Me.btnEliteShooter = New System.Windows.Forms.Button()
        Me.btnElitePickle = New System.Windows.Forms.Button()
        Me.btnRobotPickle = New System.Windows.Forms.Button()
        Me.btnPickleExploder = New System.Windows.Forms.Button()
        Me.btnWizardPickle = New System.Windows.Forms.Button()
        Me.btnWizardApprentice = New System.Windows.Forms.Button()
        Me.btnBananaKiller = New System.Windows.Forms.Button()
        Me.btnShieldGravityPickle = New System.Windows.Forms.Button()
        Me.tbpObjects = New System.Windows.Forms.TabPage()
        Me.btnFreezer = New System.Windows.Forms.Button()
        Me.btnSpikeButton = New System.Windows.Forms.Button()
        Me.btnHomingMine = New System.Windows.Forms.Button()
        Me.btnAutoGravityChanger = New System.Windows.Forms.Button()
        Me.btnButton = New System.Windows.Forms.Button()
        Me.btnSpikeRail = New System.Windows.Forms.Button()
        Me.btnShield = New System.Windows.Forms.Button()
        Me.btnPickleWall = New System.Windows.Forms.Button()
        Me.btnSpike = New System.Windows.Forms.Button()
        Me.btnWall = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.tbcPickleObject.SuspendLayout()
        Me.tbpPickles.SuspendLayout()
        Me.tbpObjects.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblDescription)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.picPicture)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(162, 309)
        Me.Panel1.TabIndex = 0
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(12, 87)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(138, 213)
        Me.lblDescription.TabIndex = 2
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblName.Location = New System.Drawing.Point(3, 64)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(156, 23)
        Me.lblName.TabIndex = 1
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picPicture
        '
        Me.picPicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPicture.Location = New System.Drawing.Point(60, 12)
        Me.picPicture.Name = "picPicture"
        Me.picPicture.Size = New System.Drawing.Size(40, 40)
        Me.picPicture.TabIndex = 0
        Me.picPicture.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.btnBack)
        Me.Panel2.Controls.Add(Me.tbcPickleObject)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(162, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(140, 309)
        Me.Panel2.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Red
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(33, 273)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(44, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBack.Location = New System.Drawing.Point(83, 273)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(44, 23)
        Me.btnBack.TabIndex = 1
        Me.btnBack.Text = "back"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'tbcPickleObject
        '
        Me.tbcPickleObject.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tbcPickleObject.Controls.Add(Me.tbpPickles)
        Me.tbcPickleObject.Controls.Add(Me.tbpObjects)
        Me.tbcPickleObject.Location = New System.Drawing.Point(-4, 3)
        Me.tbcPickleObject.Name = "tbcPickleObject"
        Me.tbcPickleObject.SelectedIndex = 0
        Me.tbcPickleObject.Size = New System.Drawing.Size(146, 264)
        Me.tbcPickleObject.TabIndex = 2
        '
        'tbpPickles
        '
        Me.tbpPickles.Controls.Add(Me.btnPickle)
        Me.tbpPickles.Controls.Add(Me.btnThrowingPickle)
        Me.tbpPickles.Controls.Add(Me.btnDoublePickle)
        Me.tbpPickles.Controls.Add(Me.btnGravityPickle)
        Me.tbpPickles.Controls.Add(Me.btnPickleCaptain)
        Me.tbpPickles.Controls.Add(Me.btnEliteShooter)
        Me.tbpPickles.Controls.Add(Me.btnElitePickle)
        Me.tbpPickles.Controls.Add(Me.btnRobotPickle)
        Me.tbpPickles.Controls.Add(Me.btnPickleExploder)
        Me.tbpPickles.Controls.Add(Me.btnWizardPickle)
        Me.tbpPickles.Controls.Add(Me.btnWizardApprentice)
        Me.tbpPickles.Controls.Add(Me.btnBananaKiller)
        Me.tbpPickles.Controls.Add(Me.btnShieldGravityPickle)
        Me.tbpPickles.Location = New System.Drawing.Point(4, 25)
        Me.tbpPickles.Name = "tbpPickles"
        Me.tbpPickles.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpPickles.Size = New System.Drawing.Size(138, 235)
        Me.tbpPickles.TabIndex = 0
        Me.tbpPickles.Text = "Pickles"
        Me.tbpPickles.UseVisualStyleBackColor = True
        '
        'btnPickle
        '
        Me.btnPickle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnPickle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnPickle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPickle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPickle.Image = My.Resources.Resources.pickle_moveLeftDown
        Me.btnPickle.Location = New System.Drawing.Point(3, 3)
        Me.btnPickle.Name = "btnPickle"
        Me.btnPickle.Size = New System.Drawing.Size(40, 40)
        Me.btnPickle.TabIndex = 0
        Me.btnPickle.UseVisualStyleBackColor = False
        '
        'btnThrowingPickle
        '
        Me.btnThrowingPickle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnThrowingPickle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnThrowingPickle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnThrowingPickle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnThrowingPickle.Image = My.Resources.Resources.pickThrowAplStandDownLeft
        Me.btnThrowingPickle.Location = New System.Drawing.Point(49, 3)
        Me.btnThrowingPickle.Name = "btnThrowingPickle"
        Me.btnThrowingPickle.Size = New System.Drawing.Size(40, 40)
        Me.btnThrowingPickle.TabIndex = 0
        Me.btnThrowingPickle.UseVisualStyleBackColor = False
        '
        'btnDoublePickle
        '
        Me.btnDoublePickle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnDoublePickle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnDoublePickle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnDoublePickle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDoublePickle.Image = My.Resources.Resources.pickBoss1RightHalf2
        Me.btnDoublePickle.Location = New System.Drawing.Point(3, 49)
        Me.btnDoublePickle.Name = "btnDoublePickle"
        Me.btnDoublePickle.Size = New System.Drawing.Size(40, 40)
        Me.btnDoublePickle.TabIndex = 0
        Me.btnDoublePickle.UseVisualStyleBackColor = False
        '
        'btnGravityPickle
        '
        Me.btnGravityPickle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnGravityPickle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnGravityPickle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnGravityPickle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravityPickle.Image = My.Resources.Resources.pickChangeGravity
        Me.btnGravityPickle.Location = New System.Drawing.Point(95, 3)
        Me.btnGravityPickle.Name = "btnGravityPickle"
        Me.btnGravityPickle.Size = New System.Drawing.Size(40, 40)
        Me.btnGravityPickle.TabIndex = 0
        Me.btnGravityPickle.UseVisualStyleBackColor = False
        '
        'btnPickleCaptain
        '
        Me.btnPickleCaptain.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnPickleCaptain.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnPickleCaptain.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPickleCaptain.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPickleCaptain.Image = My.Resources.Resources.pickBoss5StandDown1
        Me.btnPickleCaptain.Location = New System.Drawing.Point(49, 187)
        Me.btnPickleCaptain.Name = "btnPickleCaptain"
        Me.btnPickleCaptain.Size = New System.Drawing.Size(40, 40)
        Me.btnPickleCaptain.TabIndex = 0
        Me.btnPickleCaptain.UseVisualStyleBackColor = False
        '
        'btnEliteShooter
        '
        Me.btnEliteShooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnEliteShooter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnEliteShooter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnEliteShooter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliteShooter.Image = My.Resources.Resources.pickEliteShooterStanding
        Me.btnEliteShooter.Location = New System.Drawing.Point(95, 141)
        Me.btnEliteShooter.Name = "btnEliteShooter"
        Me.btnEliteShooter.Size = New System.Drawing.Size(40, 40)
        Me.btnEliteShooter.TabIndex = 0
        Me.btnEliteShooter.UseVisualStyleBackColor = False
        '
        'btnElitePickle
        '
        Me.btnElitePickle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnElitePickle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnElitePickle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnElitePickle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElitePickle.Image = My.Resources.Resources.pickElitePickleMovingLeftDown
        Me.btnElitePickle.Location = New System.Drawing.Point(49, 141)
        Me.btnElitePickle.Name = "btnElitePickle"
        Me.btnElitePickle.Size = New System.Drawing.Size(40, 40)
        Me.btnElitePickle.TabIndex = 0
        Me.btnElitePickle.UseVisualStyleBackColor = False
        '
        'btnRobotPickle
        '
        Me.btnRobotPickle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRobotPickle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnRobotPickle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnRobotPickle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRobotPickle.Image = My.Resources.Resources.pickBoss4Stand
        Me.btnRobotPickle.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRobotPickle.Location = New System.Drawing.Point(3, 141)
        Me.btnRobotPickle.Name = "btnRobotPickle"
        Me.btnRobotPickle.Size = New System.Drawing.Size(40, 40)
        Me.btnRobotPickle.TabIndex = 0
        Me.btnRobotPickle.UseVisualStyleBackColor = False
        '
        'btnPickleExploder
        '
        Me.btnPickleExploder.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnPickleExploder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnPickleExploder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPickleExploder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPickleExploder.Image = My.Resources.Resources.pickExploder
        Me.btnPickleExploder.Location = New System.Drawing.Point(95, 95)
        Me.btnPickleExploder.Name = "btnPickleExploder"
        Me.btnPickleExploder.Size = New System.Drawing.Size(40, 40)
        Me.btnPickleExploder.TabIndex = 0
        Me.btnPickleExploder.UseVisualStyleBackColor = False
        '
        'btnWizardPickle
        '
        Me.btnWizardPickle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnWizardPickle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnWizardPickle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnWizardPickle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWizardPickle.Image = My.Resources.Resources.pickBoss3Stand
        Me.btnWizardPickle.Location = New System.Drawing.Point(49, 95)
        Me.btnWizardPickle.Name = "btnWizardPickle"
        Me.btnWizardPickle.Size = New System.Drawing.Size(40, 40)
        Me.btnWizardPickle.TabIndex = 0
        Me.btnWizardPickle.UseVisualStyleBackColor = False
        '
        'btnWizardApprentice
        '
        Me.btnWizardApprentice.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnWizardApprentice.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnWizardApprentice.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnWizardApprentice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWizardApprentice.Image = My.Resources.Resources.pickApprentice
        Me.btnWizardApprentice.Location = New System.Drawing.Point(3, 95)
        Me.btnWizardApprentice.Name = "btnWizardApprentice"
        Me.btnWizardApprentice.Size = New System.Drawing.Size(40, 40)
        Me.btnWizardApprentice.TabIndex = 0
        Me.btnWizardApprentice.UseVisualStyleBackColor = False
        '
        'btnBananaKiller
        '
        Me.btnBananaKiller.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBananaKiller.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnBananaKiller.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnBananaKiller.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBananaKiller.Image = My.Resources.Resources.pickBananaKillerMovingLeftDown
        Me.btnBananaKiller.Location = New System.Drawing.Point(95, 49)
        Me.btnBananaKiller.Name = "btnBananaKiller"
        Me.btnBananaKiller.Size = New System.Drawing.Size(40, 40)
        Me.btnBananaKiller.TabIndex = 0
        Me.btnBananaKiller.UseVisualStyleBackColor = False
        '
        'btnShieldGravityPickle
        '
        Me.btnShieldGravityPickle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnShieldGravityPickle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnShieldGravityPickle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnShieldGravityPickle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShieldGravityPickle.Image = My.Resources.Resources.pickChangeGravityShield
        Me.btnShieldGravityPickle.Location = New System.Drawing.Point(49, 49)
        Me.btnShieldGravityPickle.Name = "btnShieldGravityPickle"
        Me.btnShieldGravityPickle.Size = New System.Drawing.Size(40, 40)
        Me.btnShieldGravityPickle.TabIndex = 0
        Me.btnShieldGravityPickle.UseVisualStyleBackColor = False
        '
        'tbpObjects
        '
        Me.tbpObjects.Controls.Add(Me.btnFreezer)
        Me.tbpObjects.Controls.Add(Me.btnSpikeButton)
        Me.tbpObjects.Controls.Add(Me.btnHomingMine)
        Me.tbpObjects.Controls.Add(Me.btnAutoGravityChanger)
        Me.tbpObjects.Controls.Add(Me.btnButton)
        Me.tbpObjects.Controls.Add(Me.btnSpikeRail)
        Me.tbpObjects.Controls.Add(Me.btnShield)
        Me.tbpObjects.Controls.Add(Me.btnPickleWall)
        Me.tbpObjects.Controls.Add(Me.btnSpike)
        Me.tbpObjects.Controls.Add(Me.btnWall)
        Me.tbpObjects.Location = New System.Drawing.Point(4, 25)
        Me.tbpObjects.Name = "tbpObjects"
        Me.tbpObjects.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpObjects.Size = New System.Drawing.Size(138, 235)
        Me.tbpObjects.TabIndex = 1
        Me.tbpObjects.Text = "objects"
        Me.tbpObjects.UseVisualStyleBackColor = True
        '
        'btnFreezer
        '
        Me.btnFreezer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFreezer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnFreezer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnFreezer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFreezer.Image = My.Resources.Resources.pickFreezerDown
        Me.btnFreezer.Location = New System.Drawing.Point(49, 141)
        Me.btnFreezer.Name = "btnFreezer"
        Me.btnFreezer.Size = New System.Drawing.Size(40, 40)
        Me.btnFreezer.TabIndex = 1
        Me.btnFreezer.UseVisualStyleBackColor = False
        '
        'btnSpikeButton
        '
        Me.btnSpikeButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSpikeButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnSpikeButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnSpikeButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpikeButton.Image = My.Resources.Resources.pickSpikeButton1
        Me.btnSpikeButton.Location = New System.Drawing.Point(95, 95)
        Me.btnSpikeButton.Name = "btnSpikeButton"
        Me.btnSpikeButton.Size = New System.Drawing.Size(40, 40)
        Me.btnSpikeButton.TabIndex = 1
        Me.btnSpikeButton.UseVisualStyleBackColor = False
        '
        'btnHomingMine
        '
        Me.btnHomingMine.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnHomingMine.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnHomingMine.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnHomingMine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHomingMine.Image = My.Resources.Resources.pickHomingMine
        Me.btnHomingMine.Location = New System.Drawing.Point(49, 95)
        Me.btnHomingMine.Name = "btnHomingMine"
        Me.btnHomingMine.Size = New System.Drawing.Size(40, 40)
        Me.btnHomingMine.TabIndex = 1
        Me.btnHomingMine.UseVisualStyleBackColor = False
        '
        'btnAutoGravityChanger
        '
        Me.btnAutoGravityChanger.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAutoGravityChanger.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnAutoGravityChanger.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnAutoGravityChanger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutoGravityChanger.Image = My.Resources.Resources.GBZAutoGravityChange
        Me.btnAutoGravityChanger.Location = New System.Drawing.Point(3, 95)
        Me.btnAutoGravityChanger.Name = "btnAutoGravityChanger"
        Me.btnAutoGravityChanger.Size = New System.Drawing.Size(40, 40)
        Me.btnAutoGravityChanger.TabIndex = 1
        Me.btnAutoGravityChanger.UseVisualStyleBackColor = False
        '
        'btnButton
        '
        Me.btnButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnButton.Image = My.Resources.Resources.pickButtonDown
        Me.btnButton.Location = New System.Drawing.Point(95, 49)
        Me.btnButton.Name = "btnButton"
        Me.btnButton.Size = New System.Drawing.Size(40, 40)
        Me.btnButton.TabIndex = 1
        Me.btnButton.UseVisualStyleBackColor = False
        '
        'btnSpikeRail
        '
        Me.btnSpikeRail.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSpikeRail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnSpikeRail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnSpikeRail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpikeRail.Image = My.Resources.Resources.pickRailSpike
        Me.btnSpikeRail.Location = New System.Drawing.Point(49, 49)
        Me.btnSpikeRail.Name = "btnSpikeRail"
        Me.btnSpikeRail.Size = New System.Drawing.Size(40, 40)
        Me.btnSpikeRail.TabIndex = 1
        Me.btnSpikeRail.UseVisualStyleBackColor = False
        '
        'btnShield
        '
        Me.btnShield.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnShield.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnShield.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnShield.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShield.Image = My.Resources.Resources.pickWoodShield
        Me.btnShield.Location = New System.Drawing.Point(3, 49)
        Me.btnShield.Name = "btnShield"
        Me.btnShield.Size = New System.Drawing.Size(40, 40)
        Me.btnShield.TabIndex = 1
        Me.btnShield.UseVisualStyleBackColor = False
        '
        'btnPickleWall
        '
        Me.btnPickleWall.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnPickleWall.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnPickleWall.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPickleWall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPickleWall.Image = My.Resources.Resources.pickWall
        Me.btnPickleWall.Location = New System.Drawing.Point(95, 3)
        Me.btnPickleWall.Name = "btnPickleWall"
        Me.btnPickleWall.Size = New System.Drawing.Size(40, 40)
        Me.btnPickleWall.TabIndex = 1
        Me.btnPickleWall.UseVisualStyleBackColor = False
        '
        'btnSpike
        '
        Me.btnSpike.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSpike.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnSpike.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnSpike.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpike.Image = My.Resources.Resources.GBZSpikeDown
        Me.btnSpike.Location = New System.Drawing.Point(49, 3)
        Me.btnSpike.Name = "btnSpike"
        Me.btnSpike.Size = New System.Drawing.Size(40, 40)
        Me.btnSpike.TabIndex = 1
        Me.btnSpike.UseVisualStyleBackColor = False
        '
        'btnWall
        '
        Me.btnWall.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnWall.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnWall.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnWall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWall.Image = My.Resources.Resources.GBZWallDown
        Me.btnWall.Location = New System.Drawing.Point(3, 3)
        Me.btnWall.Name = "btnWall"
        Me.btnWall.Size = New System.Drawing.Size(40, 40)
        Me.btnWall.TabIndex = 1
        Me.btnWall.UseVisualStyleBackColor = False
        '
        'infoPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 309)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "infoPage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "infoPage"
        Me.Panel1.ResumeLayout(False)
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.tbcPickleObject.ResumeLayout(False)
        Me.tbpPickles.ResumeLayout(False)
        Me.tbpObjects.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents picPicture As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnPickle As System.Windows.Forms.Button
    Friend WithEvents btnDoublePickle As System.Windows.Forms.Button
    Friend WithEvents btnGravityPickle As System.Windows.Forms.Button
    Friend WithEvents btnThrowingPickle As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnShieldGravityPickle As System.Windows.Forms.Button
    Friend WithEvents tbcPickleObject As System.Windows.Forms.TabControl
    Friend WithEvents tbpPickles As System.Windows.Forms.TabPage
    Friend WithEvents tbpObjects As System.Windows.Forms.TabPage
    Friend WithEvents btnShield As System.Windows.Forms.Button
    Friend WithEvents btnPickleWall As System.Windows.Forms.Button
    Friend WithEvents btnSpike As System.Windows.Forms.Button
    Friend WithEvents btnWall As System.Windows.Forms.Button
    Friend WithEvents btnBananaKiller As System.Windows.Forms.Button
    Friend WithEvents btnWizardApprentice As System.Windows.Forms.Button
    Friend WithEvents btnWizardPickle As System.Windows.Forms.Button
    Friend WithEvents btnAutoGravityChanger As System.Windows.Forms.Button
    Friend WithEvents btnButton As System.Windows.Forms.Button
    Friend WithEvents btnSpikeRail As System.Windows.Forms.Button
    Friend WithEvents btnPickleExploder As System.Windows.Forms.Button
    Friend WithEvents btnRobotPickle As System.Windows.Forms.Button
    Friend WithEvents btnSpikeButton As System.Windows.Forms.Button
    Friend WithEvents btnHomingMine As System.Windows.Forms.Button
    Friend WithEvents btnPickleCaptain As System.Windows.Forms.Button
    Friend WithEvents btnEliteShooter As System.Windows.Forms.Button
    Friend WithEvents btnElitePickle As System.Windows.Forms.Button
    Friend WithEvents btnFreezer As System.Windows.Forms.Button
End Class
