''' <summary>
''' Boss fights: the winning hit and the start of the last fight.
''' </summary>
Public Class BossTests
    <Fact>
    Public Sub TouchingTheSecondBossOnTheWinningHitStillWins()
        Fresh()
        Settings.level = 10
        Dim lvl = Forms.lvl10Boss2
        Raise(lvl, "lblStart_Click")
        SetField(lvl, "bossHP", 0)
        SetField(lvl, "shooting", 1)
        lvl.picShot.Location = lvl.picBoss.Location
        lvl.picBanana.Location = lvl.picBoss.Location
        Raise(lvl, "timGame_Tick")
        Assert.False(lvl.timDie.Enabled)
        Assert.Equal(0, lvl.prbBossHP.Value)
        Answering(DialogResult.OK, Sub() Raise(lvl, "timPepperExplode_Tick"))
        Assert.Equal(11, Settings.level)
        Assert.Equal(10, lvl.picShot.Width)
    End Sub

    <Fact>
    Public Sub FlippingToTheCeilingAtTheStartOfTheLastBossIsSafe()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn25_Click")
        Dim lvl = Forms.lvl25Boss5
        Raise(lvl, "lblStart_Click")
        Key(lvl, "Form1_KeyDown", Keys.Up)
        For i As Integer = 1 To 50
            Raise(lvl, "timGame_Tick")
        Next
        Assert.Equal(45, lvl.picBanana.Top)
        Assert.False(lvl.timDie.Enabled)
        Assert.True(lvl.timGame.Enabled)
    End Sub
End Class
