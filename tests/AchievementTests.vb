''' <summary>
''' The "where did you go?" and "destroy the exit" achievements.
''' </summary>
Public Class AchievementTests
    <Fact>
    Public Sub WalkingOffTheLeftEdgePaysWhereDidYouGoOnce()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn1_Click")
        Dim lvl = Forms.lvl1
        Raise(lvl, "lblStart_Click")
        Key(lvl, "Form1_KeyDown", Keys.Left)
        lvl.timGame.Enabled = False
        Dim boxes = Answering(DialogResult.OK, Sub()
                                                   For i As Integer = 1 To 60
                                                       Raise(lvl, "timGame_Tick")
                                                   Next
                                               End Sub)
        Assert.True(lvl.picBanana.Left < -50)
        Assert.Equal(1, boxes)
        Assert.True(Settings.achDisapear)
        Assert.Equal(10, Settings.points)
    End Sub

    <Fact>
    Public Sub APepperReachingTheExitPaysDestroyTheExitOnce()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn1_Click")
        Dim lvl = Forms.lvl1
        Raise(lvl, "lblStart_Click")
        lvl.picBanana.Left = 300
        Key(lvl, "Form1_KeyDown", Keys.Space)
        Raise(lvl, "timBananaThrow_Tick")
        lvl.timGame.Enabled = False
        Dim boxes = Answering(DialogResult.OK, Sub()
                                                   For i As Integer = 1 To 40
                                                       Raise(lvl, "timGame_Tick")
                                                   Next
                                               End Sub)
        Assert.True(lvl.picShot.Bounds.IntersectsWith(lvl.picFinish2.Bounds))
        Assert.Equal(1, boxes)
        Assert.True(Settings.achDisapear2)
        Assert.Equal(10, Settings.points)
    End Sub

    <Fact>
    Public Sub WhereDidYouGoNeedsFiftyPixelsPastTheEdgeAndDoesNotBlockTheOther()
        Fresh()
        Dim box As New PictureBox With {.Left = -49}
        Assert.Equal(0, Answering(DialogResult.OK, Sub() achivments(box)))
        box.Left = -50
        Assert.Equal(1, Answering(DialogResult.OK, Sub() achivments(box)))
        Assert.Equal(1, Answering(DialogResult.OK, Sub() achivment2Obj(box, box)))
        Assert.Equal(20, Settings.points)
    End Sub
End Class
