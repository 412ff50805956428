''' <summary>The map shows the buttons the stored level has unlocked.</summary>
Public Class MapTests
    Private Shared Function Map() As fMap
        Return Forms.fMap
    End Function

    <Fact>
    Public Sub MapShowsLevelsUpToTheStoredLevel()
        Fresh()
        Settings.level = 12
        Dim m = Map()
        m.Show()
        ' Buttons btn1 to btn25 are found by name; exactly those numbered up to the stored level
        ' 12 must be visible.
        For i = 1 To 25
            Assert.Equal(i <= 12, m.Controls("btn" & i).Visible)
        Next
    End Sub

    <Fact>
    Public Sub BonusButtonsAppearFromTheirLevels()
        ' Each level sits just below or at a threshold: btnMG1 appears from 10, btnMG3 from 15,
        ' btnMG5 from 25 and grbExtraBosses from 26.
        For Each level In {9, 10, 14, 15, 24, 25, 26}
            Fresh()
            Settings.level = level
            Dim m = Map()
            m.Show()
            Assert.Equal(level >= 10, m.btnMG1.Visible)
            Assert.Equal(level >= 15, m.btnMG3.Visible)
            Assert.Equal(level >= 25, m.btnMG5.Visible)
            Assert.Equal(level >= 26, m.grbExtraBosses.Visible)
        Next
    End Sub

    <Fact>
    Public Sub UpdateNeverLowersTheStoredLevel()
        Fresh()
        Settings.level = 7
        ' update only raises the stored level: 3 is below 7 and is ignored, while 9 replaces it.
        mdlLevel.update(3)
        Assert.Equal(7, Settings.level)
        mdlLevel.update(9)
        Assert.Equal(9, Settings.level)
    End Sub
End Class
