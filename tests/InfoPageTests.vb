''' <summary>The info page describes each pickle and object picked in its grid.</summary>
Public Class InfoPageTests
    <Fact>
    Public Sub GridButtonFillsPictureNameAndDescription()
        Fresh()
        Dim menu = Forms.fMenu
        menu.Show()
        Raise(menu, "btnInfo_Click")
        Dim info = Forms.infoPage
        ' Each control on both tabs is clicked in turn, and every click must change the picture,
        ' the name and the description from what the previous click showed.
        For Each b As Control In info.tbpPickles.Controls.Cast(Of Control)().Concat(info.tbpObjects.Controls.Cast(Of Control)())
            Dim image = info.picPicture.Image, name = info.lblName.Text, description = info.lblDescription.Text
            Raise(info, b.Name & "_Click")
            Assert.NotSame(image, info.picPicture.Image)
            Assert.NotEqual(name, info.lblName.Text)
            Assert.NotEqual(description, info.lblDescription.Text)
        Next
    End Sub
End Class
