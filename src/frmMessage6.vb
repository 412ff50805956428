''' <summary>
''' Animates a win message on each timer tick by sliding a panel and blinking a label; the back
''' button closes the form and shows fMenu.
''' </summary>
Public Class frmMessage6
    Dim waitCount As Integer

    Private Sub timWinAnimation_Tick(sender As Object, e As EventArgs) Handles timWinAnimation.Tick
        pnlMove.Left += 2

        If pnlMove.Left > pnlBorder2.Right Then
            pnlMove.Left = pnlBorder1.Left - pnlMove.Width
        End If
        waitCount += 1
        ' Every fifth tick swaps the label colour, so it blinks slower than the panel slides.
        If waitCount = 5 Then
            If lblWin.ForeColor = Color.DarkRed Then
                lblWin.ForeColor = Color.Gold
            Else
                lblWin.ForeColor = Color.DarkRed
            End If
            waitCount = 0
        End If
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Close()
        fMenu.Show()
    End Sub
End Class
