''' <summary>The boss win messages, the intro, the instructions and the studio page.</summary>
Public Class ScreenTests
    <Fact>
    Public Sub TheFirstBossWinShowsItsMessageWhoseBackLeadsToTheMenu()
        Fresh()
        Dim boss = Forms.lvl5Boss1
        Raise(boss, "lblStart_Click")
        ' The boss's private state is forced through SetField so the shot placed on the enemy ends
        ' the fight on the next tick.
        SetField(boss, "firstShot", False)
        SetField(boss, "enemyShield", 1)
        SetField(boss, "shooting", 1)
        boss.picShot.Location = boss.picEnemy1.Location
        Answering(DialogResult.OK, Sub() Raise(boss, "timGame_Tick"))
        Assert.False(boss.Visible)
        Dim message = Forms.frmMessage2
        Assert.True(message.Visible)
        ' The message window must open at its designed client size of 502 by 361.
        Assert.Equal(New Size(502, 361), message.ClientSize)
        Raise(message, "btnBack_Click")
        Assert.True(message.IsDisposed)
        Assert.True(Forms.fMenu.Visible)
    End Sub

    <Fact>
    Public Sub IntroAndInstructionsLeadBackToTheMenu()
        Fresh()
        Dim menu = Forms.fMenu
        menu.Show()
        Raise(menu, "btnIntro_Click")
        Assert.False(menu.Visible)
        Raise(Forms.frmIntro, "btnBack_Click")
        Assert.True(menu.Visible)

        Raise(menu, "btnInstructions_Click")
        Dim instructions = Forms.frmInstructions
        Assert.True(instructions.Visible)
        ' The first page plus three Next clicks gives four images, all different references, after
        ' which Next is disabled.
        Dim pages As New List(Of Image) From {instructions.picPage.Image}
        For i As Integer = 1 To 3
            Assert.True(instructions.btnNext.Enabled)
            Raise(instructions, "btnNext_Click")
            pages.Add(instructions.picPage.Image)
        Next
        Assert.False(instructions.btnNext.Enabled)
        Assert.Equal(4, pages.Distinct().Count())
        Raise(instructions, "btnBack_Click")
        Assert.True(instructions.IsDisposed)
        Assert.True(menu.Visible)
    End Sub

    <Fact>
    Public Sub TheStudioPageOpensBesideTheMenuAndCloses()
        Fresh()
        Dim menu = Forms.fMenu
        menu.Show()
        ' Unlike the intro, this page opens without hiding the menu, and closing it disposes the
        ' form.
        Raise(menu, "picOpenSite_Click")
        Dim site = Forms.TalvoTixSite
        Assert.True(site.Visible)
        Assert.True(menu.Visible)
        Raise(site, "btnClose_Click")
        Assert.True(site.IsDisposed)
        Assert.True(menu.Visible)
    End Sub
End Class
