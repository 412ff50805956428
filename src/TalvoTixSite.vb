''' <summary>
''' The studio's page, opened beside the menu by its logo; the menu stays as it was.
''' </summary>
Public Class TalvoTixSite
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
