''' <summary>
''' Rewards for beating the extra bosses, and the push-back after a hit.
''' </summary>
Public Class ExtraBossTests
    ''' <summary>Throws a pepper and puts it inside target, as if it had just flown there.</summary>
    Private Shared Sub ThrowInto(lvl As Form, shot As PictureBox, target As PictureBox)
        Key(lvl, "Form1_KeyDown", Keys.Space)
        Raise(lvl, "timBananaThrow_Tick")
        shot.Location = New Point(target.Left + 10, target.Top + 10)
    End Sub

    <Fact>
    Public Sub WinningExtraBoss1AddsASeedAndShowsExtraBoss2()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnExtra1_Click")
        Dim lvl = Forms.lvlExtraBoss1
        Raise(lvl, "lblStart_Click")
        ' The pepper stays inside the left half: its first hit raises the shield, its second wins.
        ThrowInto(lvl, lvl.picShot, lvl.picEnemy1)
        Dim boxes = Answering(DialogResult.OK, Sub()
                                                   Raise(lvl, "timGame_Tick")
                                                   Raise(lvl, "timGame_Tick")
                                               End Sub)
        Assert.Equal(3, boxes)
        Assert.Equal(1, Settings.seeds)
        Assert.Equal(5, Settings.points)
        Assert.False(lvl.Visible)
        Assert.True(Forms.lvlExtraBoss2.Visible)
    End Sub

    <Fact>
    Public Sub ExtraBoss1IsWonOnlyOnTheShieldedHalfAndPaysItsPointsOnce()
        Fresh()
        Settings.achDisapear4 = True
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnExtra1_Click")
        Dim lvl = Forms.lvlExtraBoss1
        Raise(lvl, "lblStart_Click")
        ThrowInto(lvl, lvl.picShot, lvl.picEnemy1)
        Raise(lvl, "timGame_Tick")
        Assert.True(lvl.picShield.Visible)
        ' Killing the unshielded half takes it away but does not win.
        lvl.picShot.Location = New Point(lvl.picEnemy2.Left + 10, lvl.picEnemy2.Top + 10)
        Assert.Equal(0, Answering(DialogResult.OK, Sub() Raise(lvl, "timGame_Tick")))
        Raise(lvl, "timPepperExplode2_Tick")
        Assert.Equal(-100, lvl.picEnemy2.Top)

        ThrowInto(lvl, lvl.picShot, lvl.picEnemy1)
        Assert.Equal(2, Answering(DialogResult.OK, Sub() Raise(lvl, "timGame_Tick")))
        Assert.Equal(1, Settings.seeds)
        Assert.Equal(0, Settings.points)
    End Sub

    <Fact>
    Public Sub WinningExtraBoss5RaisesMaxSeedsByOne()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnExtra5_Click")
        Dim lvl = Forms.lvlExtraBoss5
        Raise(lvl, "lblStart_Click")
        ' Five hits already landed: the boss is in its last phase.
        GetType(gravityBanana.lvlExtraBoss5).GetField("phase", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(lvl, 6)
        ThrowInto(lvl, lvl.picShot, lvl.picBoss)
        Raise(lvl, "timGame_Tick")
        Assert.True(lvl.timPepperExplode.Enabled)
        Dim boxes = Answering(DialogResult.OK, Sub() Raise(lvl, "timPepperExplode_Tick"))
        Assert.Equal(3, boxes)
        Assert.Equal(4, Settings.maxSeeds)
        Assert.Equal(50, Settings.points)
        Assert.True(lvl.lblStart.Visible)
    End Sub

    <Fact>
    Public Sub AHitJustAfterAFloorAttackPushesBackAndPlayResumes()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnExtra5_Click")
        Dim lvl = Forms.lvlExtraBoss5
        Raise(lvl, "lblStart_Click")
        ' A floor attack has just ended: the boss still stands on the floor, about to rise.
        SetField(lvl, "bossStandAnimation", -1)
        ThrowInto(lvl, lvl.picShot, lvl.picBoss)
        Raise(lvl, "timGame_Tick")
        Assert.True(lvl.timSendBack.Enabled)
        For i As Integer = 1 To 20
            If Not lvl.timSendBack.Enabled Then Exit For
            Raise(lvl, "timSendBack_Tick")
        Next
        Assert.False(lvl.timSendBack.Enabled)
        Assert.True(lvl.timGame.Enabled)
        Assert.Equal(305, lvl.picBoss.Top)
    End Sub
End Class
