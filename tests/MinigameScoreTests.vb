''' <summary>
''' Scores and best scores of the Dash, Survival and Co-Op minigames.
''' </summary>
Public Class MinigameScoreTests
    <Fact>
    Public Sub DashReachingThePortalAddsOneAndWritesTheNewBest()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnMG1_Click")
        Dim lvl = Forms.lvlMG1part1
        Raise(lvl, "lblStart_Click")
        ' The banana is placed flush against the portal's left side, so one tick reaches it.
        lvl.picBanana.Left = lvl.picFinish2.Left - lvl.picBanana.Width
        Raise(lvl, "timGame_Tick")
        ' Reaching the portal sends the banana back to Left 12 and raises both the score and the
        ' best from 0 to 1.
        Assert.Equal(12, lvl.picBanana.Left)
        Assert.Equal("1", lvl.lblScore.Text)
        Assert.Equal("1", lvl.lblHighScore.Text)
        Assert.Equal(1, Settings.highScoreMG1)
    End Sub

    <Fact>
    Public Sub DashComparesBestsAsNumbersAndADeathClearsTheScore()
        Fresh()
        Settings.highScoreMG1 = 9
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnMG1_Click")
        Dim lvl = Forms.lvlMG1part1
        Assert.Equal("9", lvl.lblHighScore.Text)
        Raise(lvl, "lblStart_Click")
        ' The score lives in a label as text; with "9" against a stored best of 9, the next point
        ' gives 10, which beats 9 only when compared as a number, since the text "10" sorts before
        ' "9".
        lvl.lblScore.Text = "9"
        lvl.picBanana.Left = lvl.picFinish2.Left - lvl.picBanana.Width
        Raise(lvl, "timGame_Tick")
        Assert.Equal(10, Settings.highScoreMG1)

        ' A death resets the score to "0" but leaves the best; the next point makes the score 1
        ' while the best stays 10.
        Raise(lvl, "timDie_Tick")
        Assert.Equal("0", lvl.lblScore.Text)
        lvl.picBanana.Left = lvl.picFinish2.Left - lvl.picBanana.Width
        Raise(lvl, "timGame_Tick")
        Assert.Equal("1", lvl.lblScore.Text)
        Assert.Equal("10", lvl.lblHighScore.Text)
        Assert.Equal(10, Settings.highScoreMG1)
    End Sub

    <Fact>
    Public Sub SurvivalKillingAPickleAddsOneWritesTheBestAndRestartsTheCount()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnMG5_Click")
        Dim lvl = Forms.lvlMG5
        Raise(lvl, "lblStart_Click")
        ' The count is set to 3 so that the later check shows the kill restarted it at 10.
        lvl.lblTime.Text = "3"
        Key(lvl, "Form1_KeyDown", Keys.Space)
        Raise(lvl, "timBananaThrow_Tick")
        ' The pickle is put 2 pixels ahead of the thrown shot at floor height, so one tick brings
        ' them together.
        lvl.picEnemy1.Location = New Point(lvl.picShot.Right + 2, lvl.picFloor1.Top - 39)
        Raise(lvl, "timGame_Tick")
        Assert.Equal("1", lvl.lblScore.Text)
        ' Survival opens through btnMG5 but keeps its best in highScoreMG4.
        Assert.Equal(1, Settings.highScoreMG4)
        Assert.Equal("10", lvl.lblTime.Text)
        Assert.True(lvl.timGame.Enabled)
    End Sub

    <Fact>
    Public Sub SurvivalCountRunningOutKillsTheBananaAndTheRespawnRestartsIt()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnMG5_Click")
        Dim lvl = Forms.lvlMG5
        Raise(lvl, "lblStart_Click")
        lvl.lblScore.Text = "4"
        lvl.lblTime.Text = "1"
        ' One timTime tick takes the count from 1 to 0; the banana dies only on the following
        ' timGame tick.
        Raise(lvl, "timTime_Tick")
        Assert.Equal("0", lvl.lblTime.Text)
        Raise(lvl, "timGame_Tick")
        Assert.False(lvl.timGame.Enabled)
        Assert.True(lvl.timDie.Enabled)

        ' The respawn clears the score of 4 and restarts the count at 10.
        Raise(lvl, "timDie_Tick")
        Assert.Equal("0", lvl.lblScore.Text)
        Assert.Equal("10", lvl.lblTime.Text)
        Assert.True(lvl.timGame.Enabled)
    End Sub

    <Fact>
    Public Sub CoOpHittingTheBossAddsOneAndWritesTheBest()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnCoOp_Click")
        Dim lvl = Forms.lvlMG4
        Raise(lvl, "lblStart_Click")
        Key(lvl, "Form1_KeyDown", Keys.Space)
        Raise(lvl, "timBananaThrow_Tick")
        ' The shot is put 2 pixels short of the boss's left edge so that a single tick makes
        ' contact.
        lvl.picShot.Left = lvl.picBoss.Left - lvl.picShot.Width - 2
        Raise(lvl, "timGame_Tick")
        Assert.Equal("1", lvl.lblScore.Text)
        ' Co-Op opens lvlMG4 and keeps its best in highScoreMG3.
        Assert.Equal(1, Settings.highScoreMG3)
        Assert.False(lvl.picShot.Visible)
    End Sub

    <Fact>
    Public Sub CoOpFriendsHitsAddToTheSameScoreAndADeathClearsItButNotTheBest()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnCoOp_Click")
        Dim lvl = Forms.lvlMG4
        Raise(lvl, "lblStart_Click")
        lvl.lblScore.Text = "2"
        Key(lvl, "Form1_KeyDown", Keys.Q)
        Raise(lvl, "timBananaThrow2_Tick")
        ' The second player's shot, from Q and timBananaThrow2, is put 1 pixel short of the boss.
        lvl.picShot2.Location = New Point(lvl.picBoss.Left - lvl.picShot2.Width - 1, lvl.picBoss.Top + 10)
        Raise(lvl, "timGame_Tick")
        ' The partner's hit adds to the same score, so 2 becomes 3 and the stored best follows.
        Assert.Equal("3", lvl.lblScore.Text)
        Assert.Equal(3, Settings.highScoreMG3)

        ' A death through timDie2 also clears the shared score, while the best label and the
        ' stored best keep 3.
        Raise(lvl, "timDie2_Tick")
        Assert.Equal("0", lvl.lblScore.Text)
        Assert.Equal("3", lvl.lblHighScore.Text)
        Assert.Equal(3, Settings.highScoreMG3)
    End Sub

    <Fact>
    Public Sub SurvivalSlowPickupsNeverStopTheBanana()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnMG5_Click")
        Dim lvl = Forms.lvlMG5
        Raise(lvl, "lblStart_Click")
        ' Both pickles are parked off the field, so only the pickups act on the banana.
        lvl.picEnemy1.Top = -100
        lvl.picEnemy2.Top = -100
        ' The private boost PictureBox is read by reflection, turned red and placed on the banana
        ' twice; even after two slow pickups a Right press must still move it 1 pixel a tick.
        Dim boost = DirectCast(GetType(gravityBanana.lvlMG5).GetField("boost", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(lvl), PictureBox)
        For i As Integer = 1 To 2
            boost.BackColor = Color.Red
            boost.Location = lvl.picBanana.Location
            Raise(lvl, "timGame_Tick")
        Next
        Dim x = lvl.picBanana.Left
        Key(lvl, "Form1_KeyDown", Keys.Right)
        Raise(lvl, "timGame_Tick")
        Assert.Equal(x + 1, lvl.picBanana.Left)
    End Sub
End Class
