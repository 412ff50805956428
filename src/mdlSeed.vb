''' <summary>
''' Moves the seed to the banana: right edge minus 10 for looking 1, left edge for 2, and 22 pixels
''' below its top.
''' </summary>
Module mdlSeed
    Public Sub shooting(ByVal seed As PictureBox, ByVal gravityBanana As PictureBox, ByVal looking As Integer)

        If (looking = 1) Then
            seed.Left = gravityBanana.Right - 10
        ElseIf (looking = 2) Then
            seed.Left = gravityBanana.Left
        End If

        seed.Top = gravityBanana.Top + 22

        seed.Image = My.Resources.seed
        seed.BackColor = lvl1.BackColor
        seed.Visible = True

    End Sub
End Module
