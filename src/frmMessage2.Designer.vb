<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage2
    Inherits frmMessage6

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picBoss2 = New System.Windows.Forms.PictureBox()
        CType(Me.picBoss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoss2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMove.SuspendLayout()
        Me.SuspendLayout()
        '
        'picBoss
        '
        Me.picBoss.Image = Global.gravityBanana.My.Resources.Resources.pickBoss1RightHalf2
        Me.picBoss.Location = New System.Drawing.Point(84, 44)
        '
        'picBoss2
        '
        Me.picBoss2.BackColor = System.Drawing.Color.Transparent
        Me.picBoss2.Image = Global.gravityBanana.My.Resources.Resources.pickBoss1RightHalf1
        Me.picBoss2.Location = New System.Drawing.Point(123, 44)
        Me.picBoss2.Name = "picBoss2"
        Me.picBoss2.Size = New System.Drawing.Size(40, 40)
        Me.picBoss2.TabIndex = 21
        Me.picBoss2.TabStop = False
        Me.pnlMove.Controls.Add(Me.picBoss2)
        '
        'frmMessage2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(502, 361)
        Me.Name = "frmMessage2"
        Me.Text = "frmMessage2"
        CType(Me.picBoss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoss2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMove.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picBoss2 As System.Windows.Forms.PictureBox
End Class
