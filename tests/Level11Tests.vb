''' <summary>Level 11: the pickle's apple ends its throw and is parked.</summary>
Public Class Level11Tests
    <Fact>
    Public Sub BananaAtStartSurvivesAnAppleThrow()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn11_Click")
        Dim f = Forms.lvl11
        Raise(f, "lblStart_Click")
        Raise(f, "timEnemyShoot_Tick")
        Raise(f, "timEnemyShooting_Tick")
        ' The apple leaves Left 402 at the banana's height; in flight it would reach it at tick 116.
        Tick(f, 66)
        Assert.Equal(0, f.picApple.Top)
        Assert.False(f.picApple.Visible)
        Tick(f, 100)
        Assert.True(f.timGame.Enabled)
        Assert.False(f.timDie.Enabled)
    End Sub

    Private Sub Tick(f As lvl11, n As Integer)
        For i = 1 To n
            If f.timGame.Enabled Then Raise(f, "timGame_Tick")
        Next
    End Sub
End Class
