<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage4
    Inherits frmMessage6

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        CType(Me.picBoss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMove.SuspendLayout()
        Me.SuspendLayout()
        '
        'picBoss
        '
        Me.picBoss.Image = Global.gravityBanana.My.Resources.Resources.pickBoss3Stand
        '
        'frmMessage4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(502, 361)
        Me.Name = "frmMessage4"
        Me.Text = "frmMessage4"
        CType(Me.picBoss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMove.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
