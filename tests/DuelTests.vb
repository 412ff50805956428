''' <summary>PvP duel: a pepper kill scores once, and a spent pepper is parked out of play.</summary>
Public Class DuelTests
    <Fact>
    Public Sub PepperKillScoresOnePointWhicheverTimerRunsFirst()
        Fresh()
        Settings.range = 200
        Dim f = Duel()
        Kill(f, Keys.Space, "timBananaThrow_Tick", f.timDie2)
        Fire(f, f.timPepperExplode, "timPepperExplode_Tick")
        Fire(f, f.timDie2, "timDie2_Tick")
        Assert.Equal("1", f.lblP1Score.Text)
        Kill(f, Keys.Space, "timBananaThrow_Tick", f.timDie2)
        Fire(f, f.timDie2, "timDie2_Tick")
        Fire(f, f.timPepperExplode, "timPepperExplode_Tick")
        Assert.Equal("2", f.lblP1Score.Text)
        Kill(f, Keys.Q, "timBananaThrow2_Tick", f.timDie)
        Fire(f, f.timPepperExplode2, "timPepperExplode2_Tick")
        Fire(f, f.timDie, "timDie_Tick")
        Assert.Equal("1", f.lblP2Score.Text)
    End Sub

    <Fact>
    Public Sub PlayersThrowAgainWhileStandingOnTheSpentPepper()
        Fresh()
        Dim f = Duel()
        Key(f, "Form1_KeyDown", Keys.Space)
        Key(f, "Form1_KeyDown", Keys.Q)
        Raise(f, "timBananaThrow_Tick")
        Raise(f, "timBananaThrow2_Tick")
        ' The peppers end at Left 245 and 260; each player walks onto the other's.
        Key(f, "Form1_KeyDown", Keys.Right)
        Key(f, "Form1_KeyDown", Keys.A)
        Tick(f, 110)
        Key(f, "Form1_KeyDown", Keys.Space)
        Key(f, "Form1_KeyDown", Keys.Q)
        Assert.True(f.timBananaThrow.Enabled)
        Assert.True(f.timBananaThrow2.Enabled)
    End Sub

    Private Function Duel() As lvlMG2
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnMG2_Click")
        Dim f = Forms.lvlMG2
        Raise(f, "lblStart_Click")
        Return f
    End Function

    ''' <summary>A player throws at the other, standing at the start, until the pepper hits.</summary>
    Private Sub Kill(f As lvlMG2, throwKey As Keys, throwTick As String, die As Timer)
        Key(f, "Form1_KeyDown", throwKey)
        Raise(f, throwTick)
        Tick(f, 200)
        Assert.True(die.Enabled)
    End Sub

    ''' <summary>Runs a timer's handler only if the timer is still on, as the timer would.</summary>
    Private Sub Fire(f As lvlMG2, t As Timer, handler As String)
        If t.Enabled Then Raise(f, handler)
    End Sub

    Private Sub Tick(f As lvlMG2, n As Integer)
        For i = 1 To n
            If f.timGame.Enabled Then Raise(f, "timGame_Tick")
        Next
    End Sub
End Class
