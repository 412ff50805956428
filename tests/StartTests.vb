Imports System.Diagnostics

''' <summary>The start of the program and the way from one level to the next.</summary>
Public Class StartTests
    <Fact>
    Public Sub TheBuiltProgramShowsTheMenuAtItsDesignedSize()
        ' Starts the built executable under mono as a separate process, taking its path from the
        ' test assembly's folder.
        Dim exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "gravityBanana.exe")
        Dim game As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .RedirectStandardError = True})
        Try
            Dim seen As String = ""
            ' Lists the X window tree every half second, for up to 30 seconds, until a window
            ' named menu at 339x321 appears.
            For i As Integer = 1 To 60
                Threading.Thread.Sleep(500)
                Dim windows As Process = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                seen = windows.StandardOutput.ReadToEnd()
                If seen.Contains("""menu"": ()  339x321") Then Exit For
            Next
            Assert.Contains("""menu"": ()  339x321", seen)
        Finally
            ' The game process is killed in Finally, so it is stopped whether the assertion passes
            ' or fails.
            game.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub WinningLevelOneOpensLevelTwoAndStoresIt()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btn1_Click")
        Assert.True(Forms.lvl1.Visible)
        ' Level 1 opens at its designed size of 515 by 365.
        Assert.Equal(New Size(515, 365), Forms.lvl1.Size)
        Raise(Forms.lvl1, "lblStart_Click")
        Forms.lvl1.picBanana.Location = Forms.lvl1.picFinish1.Location
        ' Standing on picFinish1 wins on the next tick; after the dialog, level 1 hides, level 2
        ' shows and the stored level becomes 2.
        Assert.Equal(1, Answering(DialogResult.OK, Sub() Raise(Forms.lvl1, "timGame_Tick")))
        Assert.False(Forms.lvl1.Visible)
        Assert.True(Forms.lvl2.Visible)
        Assert.Equal(2, Settings.level)
    End Sub

    <Fact>
    Public Sub WinningTheSecondBossStoresLevelEleven()
        Fresh()
        Settings.level = 10
        Raise(Forms.lvl10Boss2, "lblStart_Click")
        ' With bossHP at 0 and a shot on the boss, the game tick registers the hit, but level 11
        ' is stored and frmMessage3 shown only after timPepperExplode ticks.
        SetField(Forms.lvl10Boss2, "bossHP", 0)
        SetField(Forms.lvl10Boss2, "shooting", 1)
        Forms.lvl10Boss2.picShot.Location = Forms.lvl10Boss2.picBoss.Location
        Raise(Forms.lvl10Boss2, "timGame_Tick")
        Answering(DialogResult.OK, Sub() Raise(Forms.lvl10Boss2, "timPepperExplode_Tick"))
        Assert.Equal(11, Settings.level)
        Assert.True(Forms.frmMessage3.Visible)
    End Sub

    <Fact>
    Public Sub TheDuelOpensAsMinigameTwoAndStartsARound()
        Fresh()
        Forms.fMap.Show()
        Raise(Forms.fMap, "btnMG2_Click")
        Assert.True(Forms.lvlMG2.Visible)
        ' The form opened by btnMG2 is checked by its Name, lvlMG2, as well as by being visible.
        Assert.Equal("lvlMG2", Forms.lvlMG2.Name)
        Raise(Forms.lvlMG2, "lblStart_Click")
        Assert.True(Forms.lvlMG2.timGame.Enabled)
        Assert.False(Forms.lvlMG2.lblStart.Visible)
    End Sub
End Class
