Module outOfScreen

    Sub autoKill(GB As System.Windows.Forms.PictureBox, enemy1 As System.Windows.Forms.PictureBox)
        ' Tops from -100 to 465 inclusive count as visible; nothing moves.
        If GB.Top > 465 Or GB.Top < -100 Then
            enemy1.Top = GB.Top 'disappear enemy1 when GB is not visible
            enemy1.Left = GB.Left
        End If
    End Sub

End Module
