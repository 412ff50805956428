''' <summary>
''' Dying in a level and firing seeds.
''' </summary>
Public Class LevelTests
    <Fact>
    Public Sub WalkingIntoTheSpikePausesAndTimDieRespawnsAtTheStart()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn1_Click")
        Dim lvl = Forms.lvl1
        Raise(lvl, "lblStart_Click")
        Key(lvl, "Form1_KeyDown", Keys.Right)
        ' The walk is capped at 100 ticks and stops once timGame turns off, so the banana is left
        ' exactly where the spike caught it.
        For i As Integer = 1 To 100
            If Not lvl.timGame.Enabled Then Exit For
            Raise(lvl, "timGame_Tick")
        Next
        ' A hit does not respawn at once: it pauses play by turning timGame off and timDie on.
        Assert.True(lvl.picBanana.Bounds.IntersectsWith(lvl.picSpike1.Bounds))
        Assert.False(lvl.timGame.Enabled)
        Assert.True(lvl.timDie.Enabled)

        ' One timDie tick puts the banana back at the level 1 start, (12, 295), and hands control
        ' back to timGame.
        Raise(lvl, "timDie_Tick")
        Assert.Equal(New Point(12, 295), lvl.picBanana.Location)
        Assert.False(lvl.timDie.Enabled)
        Assert.True(lvl.timGame.Enabled)
    End Sub

    <Fact>
    Public Sub AnAppleKillsLikeTheSpikeAndTimDiePutsTheEnemiesBack()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn4_Click")
        Dim lvl = Forms.lvl4
        Raise(lvl, "lblStart_Click")
        ' One tick of each enemy timer launches an apple without waiting for their intervals.
        Raise(lvl, "timEnemyShoot_Tick")
        Raise(lvl, "timEnemyShooting_Tick")
        ' Saved before any game tick so the later checks can tell whether timDie restores the
        ' second enemy.
        Dim enemy2Start = lvl.picEnemy2.Location
        ' The apple flies left along the floor into the banana standing at the start.
        For i As Integer = 1 To 100
            If Not lvl.timGame.Enabled Then Exit For
            Raise(lvl, "timGame_Tick")
        Next
        Assert.False(lvl.timGame.Enabled)
        Assert.True(lvl.timDie.Enabled)
        Assert.False(lvl.picApple.Visible)
        ' Enemy2 must have moved during play; otherwise the equality after timDie would pass even
        ' if nothing was restored.
        Assert.NotEqual(enemy2Start, lvl.picEnemy2.Location)

        Raise(lvl, "timDie_Tick")
        Assert.Equal(enemy2Start, lvl.picEnemy2.Location)
        Assert.True(lvl.timGame.Enabled)
    End Sub

    <Fact>
    Public Sub ReleasingWFiresASeedFromTheBananasSideUntilNoneAreLeft()
        Fresh()
        ' A single seed means the second W release below has nothing left to spend.
        Settings.seeds = 1
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn4_Click")
        Dim lvl = Forms.lvl4
        Raise(lvl, "lblStart_Click")
        Key(lvl, "Form1_KeyUp", Keys.W)
        Assert.True(lvl.picSeed.Visible)
        ' The banana starts facing right, so the seed appears 10 pixels in from its right edge and
        ' 22 below its top.
        Assert.Equal(New Point(lvl.picBanana.Right - 10, lvl.picBanana.Top + 22), lvl.picSeed.Location)
        Assert.Equal(0, Settings.seeds)

        ' The seed flies into the pickle and takes it off the field.
        For i As Integer = 1 To 100
            If Not lvl.picSeed.Visible Then Exit For
            Raise(lvl, "timGame_Tick")
        Next
        ' Top -100 is where a shot pickle is parked, above the field.
        Assert.Equal(-100, lvl.picEnemy1.Top)

        ' With seeds at 0 the release shows no seed and the count stays at 0.
        Key(lvl, "Form1_KeyUp", Keys.W)
        Assert.False(lvl.picSeed.Visible)
        Assert.Equal(0, Settings.seeds)
    End Sub

    <Fact>
    Public Sub ASeedLeavesFromTheSideTheBananaFacesAndOnlyDuringPlay()
        Fresh()
        Settings.seeds = 2
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn4_Click")
        Dim lvl = Forms.lvl4
        ' Before lblStart is clicked, W is ignored: no seed appears and both seeds are kept.
        Key(lvl, "Form1_KeyUp", Keys.W)
        Assert.False(lvl.picSeed.Visible)
        Assert.Equal(2, Settings.seeds)

        Raise(lvl, "lblStart_Click")
        Key(lvl, "Form1_KeyDown", Keys.Left)
        Key(lvl, "Form1_KeyUp", Keys.W)
        Assert.True(lvl.picSeed.Visible)
        ' Facing left, the seed starts level with the banana's left edge instead of near its right
        ' edge.
        Assert.Equal(lvl.picBanana.Left, lvl.picSeed.Left)
        Assert.Equal(1, Settings.seeds)
    End Sub

    <Fact>
    Public Sub APepperThrownAgainAfterTurningFliesTheWayTheBananaFacesForItsFullRange()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn1_Click")
        Dim lvl = Forms.lvl1
        Raise(lvl, "lblStart_Click")
        ' Space alone starts the throw; the pepper appears only when timBananaThrow ticks.
        Key(lvl, "Form1_KeyDown", Keys.Space)
        Raise(lvl, "timBananaThrow_Tick")
        For i As Integer = 1 To 5
            Raise(lvl, "timGame_Tick")
        Next
        ' The banana turns left between throws, so the second pepper must follow the new direction
        ' and not the first one's.
        Key(lvl, "Form1_KeyDown", Keys.Left)
        Key(lvl, "Form1_KeyUp", Keys.Left)
        Key(lvl, "Form1_KeyDown", Keys.Space)
        Raise(lvl, "timBananaThrow_Tick")
        Assert.Equal(lvl.picBanana.Left + 10, lvl.picShot.Left)
        For i As Integer = 1 To Settings.range - 5
            Raise(lvl, "timGame_Tick")
        Next
        Assert.True(lvl.picShot.Visible)
        ' The shot moves 4 pixels a tick the way the banana faces; with the default range 50 it
        ' runs 45 ticks, ending 180 pixels left of its start and still visible.
        Assert.Equal(lvl.picBanana.Left + 10 - 4 * (Settings.range - 5), lvl.picShot.Left)
    End Sub

    <Fact>
    Public Sub WinningWhileTheEnemyExplodesLeavesItInPlaceForTheNextGo()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn3_Click")
        Dim lvl = Forms.lvl3
        Raise(lvl, "lblStart_Click")
        Dim enemyStart = lvl.picEnemy1.Location
        Key(lvl, "Form1_KeyDown", Keys.Space)
        Raise(lvl, "timBananaThrow_Tick")
        ' The shot is put 10 pixels inside the enemy's corner so one tick registers the hit and
        ' starts timPepperExplode.
        lvl.picShot.Location = New Point(lvl.picEnemy1.Left + 10, lvl.picEnemy1.Top + 10)
        Raise(lvl, "timGame_Tick")
        Assert.True(lvl.timPepperExplode.Enabled)

        ' Standing on picFinish2 wins level 3 while the enemy is still exploding; the dialog is
        ' answered OK and level 4 opens.
        lvl.picBanana.Location = lvl.picFinish2.Location
        Answering(DialogResult.OK, Sub() Raise(lvl, "timGame_Tick"))
        Assert.True(Forms.lvl4.Visible)
        ' The win must stop the explosion, return the enemy to its start and give the shot back
        ' its width of 10.
        Assert.False(lvl.timPepperExplode.Enabled)
        Assert.Equal(enemyStart, lvl.picEnemy1.Location)
        Assert.Equal(10, lvl.picShot.Width)
    End Sub
End Class
