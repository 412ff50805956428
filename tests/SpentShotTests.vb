''' <summary>Dash and Co-Op: a shot that runs out of range is parked at Top 0, out of play.</summary>
Public Class SpentShotTests
    <Fact>
    Public Sub DashPickleWalksThroughSpentShotAndCanBeShot()
        Fresh()
        Settings.speed = 0
        Settings.range = 30
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnMG1_Click")
        Dim f = Forms.lvlMG1part1
        Raise(f, "lblStart_Click")
        Key(f, "Form1_KeyDown", Keys.Up)
        Tick(f, f.timGame, 50)
        ' On the ceiling at Left 12; the shot ends at Left 165, in the pickle's path (136 to 276).
        Key(f, "Form1_KeyDown", Keys.Space)
        Tick(f, f.timGame, 140)
        Assert.Equal(146, f.picEnemy1.Left)
        Key(f, "Form1_KeyDown", Keys.Space)
        Tick(f, f.timGame, 30)
        Assert.Equal(-100, f.picEnemy1.Top)
    End Sub

    <Fact>
    Public Sub CoOpPlayersThrowWhileThePartnerStandsOnTheSpentShot()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnCoOp_Click")
        Dim f = Forms.lvlMG4
        Raise(f, "lblStart_Click")
        Key(f, "Form1_KeyDown", Keys.Space)
        Key(f, "Form1_KeyDown", Keys.Q)
        Raise(f, "timBananaThrow_Tick")
        Raise(f, "timBananaThrow2_Tick")
        ' Each player crosses to the other surface and walks onto where the partner's shot ends.
        Key(f, "Form1_KeyDown", Keys.Up)
        Key(f, "Form1_KeyDown", Keys.Right)
        Key(f, "Form1_KeyDown", Keys.S)
        Key(f, "Form1_KeyDown", Keys.D)
        Tick(f, f.timGame, 110)
        Key(f, "Form1_KeyDown", Keys.Space)
        Key(f, "Form1_KeyDown", Keys.Q)
        Assert.True(f.timBananaThrow.Enabled)
        Assert.True(f.timBananaThrow2.Enabled)
    End Sub

    Private Sub Tick(f As Form, timGame As Timer, n As Integer)
        For i = 1 To n
            If timGame.Enabled Then Raise(f, "timGame_Tick")
        Next
    End Sub
End Class
