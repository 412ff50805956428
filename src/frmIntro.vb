''' <summary>
''' Clicking Back closes this form and shows the fMenu form again.
''' </summary>
Public Class frmIntro
    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.Click
        Me.Close()
        fMenu.Show()
    End Sub
End Class
