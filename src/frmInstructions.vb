''' <summary>
''' The four tutorial pictures, one at a time; next steps to the following one and stops at the
''' last.
''' </summary>
Public Class frmInstructions
    Dim page As Integer = 1

    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        page += 1
        If page = 2 Then
            picPage.Image = My.Resources.GBZTutorial2
        ElseIf page = 3 Then
            picPage.Image = My.Resources.GBZTutorial3
        Else
            picPage.Image = My.Resources.GBZTutorial4
            btnNext.Enabled = False
        End If
    End Sub

    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.Click
        Me.Close()
        fMenu.Show()
    End Sub
End Class
