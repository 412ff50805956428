''' <summary>
''' The Defend minigame (lvlMG3), opened from the map as the player opens it.
''' </summary>
Public Class DefendTests
    ''' <summary>Shows the map with level 15 reached and clicks its Defend button.</summary>
    Private Function OpenDefend() As gravityBanana.lvlMG3
        Settings.level = 15
        Forms.fMap.Show()
        Assert.True(Forms.fMap.btnMG3.Visible)
        Raise(Forms.fMap, "btnMG3_Click")
        Return Forms.lvlMG3
    End Function

    <Fact>
    Public Sub PepperHitScoresKeepsTheBestAndPlacesTheNextPickle()
        Fresh()
        Dim game = OpenDefend()
        Assert.True(game.Visible)
        Raise(game, "lblStart_Click")
        Key(game, "Form1_KeyDown", Keys.Space)
        Raise(game, "timBananaThrow_Tick")
        game.picEnemy1.Location = game.picShot.Location
        Raise(game, "timGame_Tick")

        Assert.Equal("1", game.lblScore.Text)
        Assert.Equal("1", game.lblHighScore.Text)
        Assert.Equal(1, Settings.highScoreMG2)
        Assert.Contains(game.picEnemy1.Top, {game.picFloor2.Bottom - 1, game.picFloor1.Top - 39})
        Assert.True(game.timGame.Enabled)

        Raise(game, "lblBack_Click")
        Assert.Equal("1", OpenDefend().lblHighScore.Text)
    End Sub

    <Fact>
    Public Sub PickleAtTheWallEndsTheRoundAndTimDieResetsIt()
        Fresh()
        Dim game = OpenDefend()
        Raise(game, "lblStart_Click")
        game.lblScore.Text = "2"
        game.picEnemy1.Top = game.picFloor2.Bottom - 1
        game.picEnemy1.Left = game.pnlBorder1.Right
        Raise(game, "timGame_Tick")

        Assert.False(game.timGame.Enabled)
        Assert.True(game.timDie.Enabled)
        Raise(game, "timDie_Tick")
        Assert.Equal("0", game.lblScore.Text)
        Assert.Equal(New Point(12, 295), game.picBanana.Location)
        Assert.True(game.picEnemy1.Left >= 10)
        Assert.True(game.timGame.Enabled)
    End Sub
End Class
