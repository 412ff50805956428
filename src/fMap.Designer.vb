<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMap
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMap))
        Me.btn2 = New System.Windows.Forms.Button()
        Me.btn3 = New System.Windows.Forms.Button()
        Me.btn4 = New System.Windows.Forms.Button()
        Me.btn5 = New System.Windows.Forms.Button()
        Me.btnMG1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.btn6 = New System.Windows.Forms.Button()
        Me.btn7 = New System.Windows.Forms.Button()
        Me.btn8 = New System.Windows.Forms.Button()
        Me.btn9 = New System.Windows.Forms.Button()
        Me.btn10 = New System.Windows.Forms.Button()
        Me.btnMG2 = New System.Windows.Forms.Button()
        Me.btn11 = New System.Windows.Forms.Button()
        Me.btn12 = New System.Windows.Forms.Button()
        Me.btn13 = New System.Windows.Forms.Button()
        Me.btn14 = New System.Windows.Forms.Button()
        Me.btn15 = New System.Windows.Forms.Button()
        Me.btnMG3 = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btn16 = New System.Windows.Forms.Button()
        Me.btn17 = New System.Windows.Forms.Button()
        Me.btn18 = New System.Windows.Forms.Button()
        Me.btn19 = New System.Windows.Forms.Button()
        Me.btn20 = New System.Windows.Forms.Button()
        Me.btnCoOp = New System.Windows.Forms.Button()
        Me.btn21 = New System.Windows.Forms.Button()
        Me.btn22 = New System.Windows.Forms.Button()
        Me.btn23 = New System.Windows.Forms.Button()
        Me.btn24 = New System.Windows.Forms.Button()
        Me.btn25 = New System.Windows.Forms.Button()
        Me.btnMG5 = New System.Windows.Forms.Button()
        Me.btnExtra1 = New System.Windows.Forms.Button()
        Me.grbExtraBosses = New System.Windows.Forms.GroupBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnExtra5 = New System.Windows.Forms.Button()
        Me.btnExtra4 = New System.Windows.Forms.Button()
        Me.btnExtra3 = New System.Windows.Forms.Button()
        Me.btnExtra2 = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbExtraBosses.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2.Location = New System.Drawing.Point(48, 13)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(29, 23)
        Me.btn2.TabIndex = 2
        Me.btn2.Text = "2"
        Me.btn2.UseVisualStyleBackColor = False
        Me.btn2.Visible = False
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3.Location = New System.Drawing.Point(83, 13)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(29, 23)
        Me.btn3.TabIndex = 3
        Me.btn3.Text = "3"
        Me.btn3.UseVisualStyleBackColor = False
        Me.btn3.Visible = False
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn4.BackgroundImage = CType(resources.GetObject("btn4.BackgroundImage"), System.Drawing.Image)
        Me.btn4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn4.Location = New System.Drawing.Point(118, 13)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(29, 23)
        Me.btn4.TabIndex = 4
        Me.btn4.Text = "4"
        Me.btn4.UseVisualStyleBackColor = False
        Me.btn4.Visible = False
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn5.Location = New System.Drawing.Point(153, 13)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(29, 23)
        Me.btn5.TabIndex = 5
        Me.btn5.Text = "5"
        Me.btn5.UseVisualStyleBackColor = False
        Me.btn5.Visible = False
        '
        'btnMG1
        '
        Me.btnMG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnMG1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnMG1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMG1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMG1.Location = New System.Drawing.Point(206, 71)
        Me.btnMG1.Name = "btnMG1"
        Me.btnMG1.Size = New System.Drawing.Size(66, 23)
        Me.btnMG1.TabIndex = 28
        Me.btnMG1.Text = "Dash"
        Me.btnMG1.UseVisualStyleBackColor = False
        Me.btnMG1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PictureBox1.Location = New System.Drawing.Point(-5, -3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 273)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PictureBox2.Location = New System.Drawing.Point(279, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(10, 273)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PictureBox3.Location = New System.Drawing.Point(-6, 256)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(293, 10)
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PictureBox4.Location = New System.Drawing.Point(-2, -5)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(293, 10)
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(206, 226)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(66, 23)
        Me.btnClose.TabIndex = 32
        Me.btnClose.Text = "close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btn1
        '
        Me.btn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1.Location = New System.Drawing.Point(13, 13)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(29, 23)
        Me.btn1.TabIndex = 1
        Me.btn1.Text = "1"
        Me.btn1.UseVisualStyleBackColor = False
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn6.BackgroundImage = CType(resources.GetObject("btn6.BackgroundImage"), System.Drawing.Image)
        Me.btn6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn6.Location = New System.Drawing.Point(13, 42)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(29, 23)
        Me.btn6.TabIndex = 6
        Me.btn6.Text = "6"
        Me.btn6.UseVisualStyleBackColor = False
        Me.btn6.Visible = False
        '
        'btn7
        '
        Me.btn7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn7.Location = New System.Drawing.Point(48, 42)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(29, 23)
        Me.btn7.TabIndex = 7
        Me.btn7.Text = "7"
        Me.btn7.UseVisualStyleBackColor = False
        Me.btn7.Visible = False
        '
        'btn8
        '
        Me.btn8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn8.Location = New System.Drawing.Point(83, 42)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(29, 23)
        Me.btn8.TabIndex = 8
        Me.btn8.Text = "8"
        Me.btn8.UseVisualStyleBackColor = False
        Me.btn8.Visible = False
        '
        'btn9
        '
        Me.btn9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn9.Location = New System.Drawing.Point(118, 42)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(29, 23)
        Me.btn9.TabIndex = 9
        Me.btn9.Text = "9"
        Me.btn9.UseVisualStyleBackColor = False
        Me.btn9.Visible = False
        '
        'btn10
        '
        Me.btn10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn10.Location = New System.Drawing.Point(153, 42)
        Me.btn10.Name = "btn10"
        Me.btn10.Size = New System.Drawing.Size(29, 23)
        Me.btn10.TabIndex = 10
        Me.btn10.Text = "10"
        Me.btn10.UseVisualStyleBackColor = False
        Me.btn10.Visible = False
        '
        'btnMG2
        '
        Me.btnMG2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnMG2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnMG2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMG2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMG2.Location = New System.Drawing.Point(206, 13)
        Me.btnMG2.Name = "btnMG2"
        Me.btnMG2.Size = New System.Drawing.Size(66, 23)
        Me.btnMG2.TabIndex = 26
        Me.btnMG2.Text = "PvP"
        Me.btnMG2.UseVisualStyleBackColor = False
        '
        'btn11
        '
        Me.btn11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn11.BackgroundImage = CType(resources.GetObject("btn11.BackgroundImage"), System.Drawing.Image)
        Me.btn11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn11.Location = New System.Drawing.Point(13, 71)
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(29, 23)
        Me.btn11.TabIndex = 11
        Me.btn11.Text = "11"
        Me.btn11.UseVisualStyleBackColor = False
        Me.btn11.Visible = False
        '
        'btn12
        '
        Me.btn12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn12.BackgroundImage = CType(resources.GetObject("btn12.BackgroundImage"), System.Drawing.Image)
        Me.btn12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn12.Location = New System.Drawing.Point(48, 71)
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(29, 23)
        Me.btn12.TabIndex = 12
        Me.btn12.Text = "12"
        Me.btn12.UseVisualStyleBackColor = False
        Me.btn12.Visible = False
        '
        'btn13
        '
        Me.btn13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn13.BackgroundImage = CType(resources.GetObject("btn13.BackgroundImage"), System.Drawing.Image)
        Me.btn13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn13.Location = New System.Drawing.Point(83, 71)
        Me.btn13.Name = "btn13"
        Me.btn13.Size = New System.Drawing.Size(29, 23)
        Me.btn13.TabIndex = 13
        Me.btn13.Text = "13"
        Me.btn13.UseVisualStyleBackColor = False
        Me.btn13.Visible = False
        '
        'btn14
        '
        Me.btn14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn14.BackgroundImage = CType(resources.GetObject("btn14.BackgroundImage"), System.Drawing.Image)
        Me.btn14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn14.Location = New System.Drawing.Point(118, 71)
        Me.btn14.Name = "btn14"
        Me.btn14.Size = New System.Drawing.Size(29, 23)
        Me.btn14.TabIndex = 14
        Me.btn14.Text = "14"
        Me.btn14.UseVisualStyleBackColor = False
        Me.btn14.Visible = False
        '
        'btn15
        '
        Me.btn15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn15.Location = New System.Drawing.Point(153, 71)
        Me.btn15.Name = "btn15"
        Me.btn15.Size = New System.Drawing.Size(29, 23)
        Me.btn15.TabIndex = 15
        Me.btn15.Text = "15"
        Me.btn15.UseVisualStyleBackColor = False
        Me.btn15.Visible = False
        '
        'btnMG3
        '
        Me.btnMG3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnMG3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnMG3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMG3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMG3.Location = New System.Drawing.Point(206, 100)
        Me.btnMG3.Name = "btnMG3"
        Me.btnMG3.Size = New System.Drawing.Size(66, 23)
        Me.btnMG3.TabIndex = 29
        Me.btnMG3.Text = "Defend"
        Me.btnMG3.UseVisualStyleBackColor = False
        Me.btnMG3.Visible = False
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBack.Location = New System.Drawing.Point(156, 226)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(44, 23)
        Me.btnBack.TabIndex = 31
        Me.btnBack.Text = "back"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'btn16
        '
        Me.btn16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn16.BackgroundImage = CType(resources.GetObject("btn16.BackgroundImage"), System.Drawing.Image)
        Me.btn16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn16.Location = New System.Drawing.Point(13, 100)
        Me.btn16.Name = "btn16"
        Me.btn16.Size = New System.Drawing.Size(29, 23)
        Me.btn16.TabIndex = 16
        Me.btn16.Text = "16"
        Me.btn16.UseVisualStyleBackColor = False
        Me.btn16.Visible = False
        '
        'btn17
        '
        Me.btn17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn17.Location = New System.Drawing.Point(48, 100)
        Me.btn17.Name = "btn17"
        Me.btn17.Size = New System.Drawing.Size(29, 23)
        Me.btn17.TabIndex = 17
        Me.btn17.Text = "17"
        Me.btn17.UseVisualStyleBackColor = False
        Me.btn17.Visible = False
        '
        'btn18
        '
        Me.btn18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn18.Location = New System.Drawing.Point(83, 100)
        Me.btn18.Name = "btn18"
        Me.btn18.Size = New System.Drawing.Size(29, 23)
        Me.btn18.TabIndex = 18
        Me.btn18.Text = "18"
        Me.btn18.UseVisualStyleBackColor = False
        Me.btn18.Visible = False
        '
        'btn19
        '
        Me.btn19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn19.BackgroundImage = CType(resources.GetObject("btn19.BackgroundImage"), System.Drawing.Image)
        Me.btn19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn19.Location = New System.Drawing.Point(118, 100)
        Me.btn19.Name = "btn19"
        Me.btn19.Size = New System.Drawing.Size(29, 23)
        Me.btn19.TabIndex = 19
        Me.btn19.Text = "19"
        Me.btn19.UseVisualStyleBackColor = False
        Me.btn19.Visible = False
        '
        'btn20
        '
        Me.btn20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn20.Location = New System.Drawing.Point(153, 100)
        Me.btn20.Name = "btn20"
        Me.btn20.Size = New System.Drawing.Size(29, 23)
        Me.btn20.TabIndex = 20
        Me.btn20.Text = "20"
        Me.btn20.UseVisualStyleBackColor = False
        Me.btn20.Visible = False
        '
        'btnCoOp
        '
        Me.btnCoOp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnCoOp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnCoOp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCoOp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCoOp.Location = New System.Drawing.Point(206, 42)
        Me.btnCoOp.Name = "btnCoOp"
        Me.btnCoOp.Size = New System.Drawing.Size(66, 23)
        Me.btnCoOp.TabIndex = 27
        Me.btnCoOp.Text = "Co-Op"
        Me.btnCoOp.UseVisualStyleBackColor = False
        '
        'btn21
        '
        Me.btn21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn21.Location = New System.Drawing.Point(13, 129)
        Me.btn21.Name = "btn21"
        Me.btn21.Size = New System.Drawing.Size(29, 23)
        Me.btn21.TabIndex = 21
        Me.btn21.Text = "21"
        Me.btn21.UseVisualStyleBackColor = False
        Me.btn21.Visible = False
        '
        'btn22
        '
        Me.btn22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn22.Location = New System.Drawing.Point(48, 129)
        Me.btn22.Name = "btn22"
        Me.btn22.Size = New System.Drawing.Size(29, 23)
        Me.btn22.TabIndex = 22
        Me.btn22.Text = "22"
        Me.btn22.UseVisualStyleBackColor = False
        Me.btn22.Visible = False
        '
        'btn23
        '
        Me.btn23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn23.Location = New System.Drawing.Point(83, 129)
        Me.btn23.Name = "btn23"
        Me.btn23.Size = New System.Drawing.Size(29, 23)
        Me.btn23.TabIndex = 23
        Me.btn23.Text = "23"
        Me.btn23.UseVisualStyleBackColor = False
        Me.btn23.Visible = False
        '
        'btn24
        '
        Me.btn24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn24.BackgroundImage = CType(resources.GetObject("btn24.BackgroundImage"), System.Drawing.Image)
        Me.btn24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn24.Location = New System.Drawing.Point(118, 129)
        Me.btn24.Name = "btn24"
        Me.btn24.Size = New System.Drawing.Size(29, 23)
        Me.btn24.TabIndex = 24
        Me.btn24.Text = "24"
        Me.btn24.UseVisualStyleBackColor = False
        Me.btn24.Visible = False
        '
        'btn25
        '
        Me.btn25.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn25.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn25.Location = New System.Drawing.Point(153, 129)
        Me.btn25.Name = "btn25"
        Me.btn25.Size = New System.Drawing.Size(29, 23)
        Me.btn25.TabIndex = 25
        Me.btn25.Text = "25"
        Me.btn25.UseVisualStyleBackColor = False
        Me.btn25.Visible = False
        '
        'btnMG5
        '
        Me.btnMG5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnMG5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnMG5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMG5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMG5.Location = New System.Drawing.Point(206, 129)
        Me.btnMG5.Name = "btnMG5"
        Me.btnMG5.Size = New System.Drawing.Size(66, 23)
        Me.btnMG5.TabIndex = 30
        Me.btnMG5.Text = "Survival"
        Me.btnMG5.UseVisualStyleBackColor = False
        Me.btnMG5.Visible = False
        '
        'btnExtra1
        '
        Me.btnExtra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnExtra1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnExtra1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExtra1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtra1.Location = New System.Drawing.Point(6, 17)
        Me.btnExtra1.Name = "btnExtra1"
        Me.btnExtra1.Size = New System.Drawing.Size(29, 23)
        Me.btnExtra1.TabIndex = 1
        Me.btnExtra1.Text = "1"
        Me.btnExtra1.UseVisualStyleBackColor = False
        '
        'grbExtraBosses
        '
        Me.grbExtraBosses.Controls.Add(Me.btnHelp)
        Me.grbExtraBosses.Controls.Add(Me.btnExtra5)
        Me.grbExtraBosses.Controls.Add(Me.btnExtra4)
        Me.grbExtraBosses.Controls.Add(Me.btnExtra3)
        Me.grbExtraBosses.Controls.Add(Me.btnExtra2)
        Me.grbExtraBosses.Controls.Add(Me.btnExtra1)
        Me.grbExtraBosses.Location = New System.Drawing.Point(13, 158)
        Me.grbExtraBosses.Name = "grbExtraBosses"
        Me.grbExtraBosses.Size = New System.Drawing.Size(216, 46)
        Me.grbExtraBosses.TabIndex = 3
        Me.grbExtraBosses.TabStop = False
        Me.grbExtraBosses.Text = "Extra Bosses"
        Me.grbExtraBosses.Visible = False
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Location = New System.Drawing.Point(181, 17)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(29, 23)
        Me.btnHelp.TabIndex = 6
        Me.btnHelp.Text = "?"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnExtra5
        '
        Me.btnExtra5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnExtra5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnExtra5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExtra5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtra5.Location = New System.Drawing.Point(146, 17)
        Me.btnExtra5.Name = "btnExtra5"
        Me.btnExtra5.Size = New System.Drawing.Size(29, 23)
        Me.btnExtra5.TabIndex = 5
        Me.btnExtra5.Text = "5"
        Me.btnExtra5.UseVisualStyleBackColor = False
        '
        'btnExtra4
        '
        Me.btnExtra4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnExtra4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnExtra4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExtra4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtra4.Location = New System.Drawing.Point(111, 17)
        Me.btnExtra4.Name = "btnExtra4"
        Me.btnExtra4.Size = New System.Drawing.Size(29, 23)
        Me.btnExtra4.TabIndex = 4
        Me.btnExtra4.Text = "4"
        Me.btnExtra4.UseVisualStyleBackColor = False
        '
        'btnExtra3
        '
        Me.btnExtra3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnExtra3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnExtra3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExtra3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtra3.Location = New System.Drawing.Point(76, 17)
        Me.btnExtra3.Name = "btnExtra3"
        Me.btnExtra3.Size = New System.Drawing.Size(29, 23)
        Me.btnExtra3.TabIndex = 3
        Me.btnExtra3.Text = "3"
        Me.btnExtra3.UseVisualStyleBackColor = False
        '
        'btnExtra2
        '
        Me.btnExtra2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btnExtra2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnExtra2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExtra2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtra2.Location = New System.Drawing.Point(41, 17)
        Me.btnExtra2.Name = "btnExtra2"
        Me.btnExtra2.Size = New System.Drawing.Size(29, 23)
        Me.btnExtra2.TabIndex = 2
        Me.btnExtra2.Text = "2"
        Me.btnExtra2.UseVisualStyleBackColor = False
        '
        'fMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.grbExtraBosses)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMG5)
        Me.Controls.Add(Me.btnCoOp)
        Me.Controls.Add(Me.btnMG3)
        Me.Controls.Add(Me.btnMG2)
        Me.Controls.Add(Me.btnMG1)
        Me.Controls.Add(Me.btn25)
        Me.Controls.Add(Me.btn20)
        Me.Controls.Add(Me.btn15)
        Me.Controls.Add(Me.btn10)
        Me.Controls.Add(Me.btn5)
        Me.Controls.Add(Me.btn4)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn9)
        Me.Controls.Add(Me.btn8)
        Me.Controls.Add(Me.btn7)
        Me.Controls.Add(Me.btn14)
        Me.Controls.Add(Me.btn13)
        Me.Controls.Add(Me.btn12)
        Me.Controls.Add(Me.btn19)
        Me.Controls.Add(Me.btn18)
        Me.Controls.Add(Me.btn17)
        Me.Controls.Add(Me.btn24)
        Me.Controls.Add(Me.btn23)
        Me.Controls.Add(Me.btn22)
        Me.Controls.Add(Me.btn21)
        Me.Controls.Add(Me.btn16)
        Me.Controls.Add(Me.btn11)
        Me.Controls.Add(Me.btn6)
        Me.Controls.Add(Me.btn1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fMap"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbExtraBosses.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btnMG1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents btn9 As System.Windows.Forms.Button
    Friend WithEvents btn10 As System.Windows.Forms.Button
    Friend WithEvents btnMG2 As System.Windows.Forms.Button
    Friend WithEvents btn11 As System.Windows.Forms.Button
    Friend WithEvents btn12 As System.Windows.Forms.Button
    Friend WithEvents btn13 As System.Windows.Forms.Button
    Friend WithEvents btn14 As System.Windows.Forms.Button
    Friend WithEvents btn15 As System.Windows.Forms.Button
    Friend WithEvents btnMG3 As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btn16 As System.Windows.Forms.Button
    Friend WithEvents btn17 As System.Windows.Forms.Button
    Friend WithEvents btn18 As System.Windows.Forms.Button
    Friend WithEvents btn19 As System.Windows.Forms.Button
    Friend WithEvents btn20 As System.Windows.Forms.Button
    Friend WithEvents btnCoOp As System.Windows.Forms.Button
    Friend WithEvents btn21 As System.Windows.Forms.Button
    Friend WithEvents btn22 As System.Windows.Forms.Button
    Friend WithEvents btn23 As System.Windows.Forms.Button
    Friend WithEvents btn24 As System.Windows.Forms.Button
    Friend WithEvents btn25 As System.Windows.Forms.Button
    Friend WithEvents btnMG5 As System.Windows.Forms.Button
    Friend WithEvents btnExtra1 As System.Windows.Forms.Button
    Friend WithEvents grbExtraBosses As System.Windows.Forms.GroupBox
    Friend WithEvents btnExtra2 As System.Windows.Forms.Button
    Friend WithEvents btnExtra3 As System.Windows.Forms.Button
    Friend WithEvents btnExtra4 As System.Windows.Forms.Button
    Friend WithEvents btnExtra5 As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
End Class
