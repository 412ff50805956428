''' <summary>The menu's options (music, auto mute, help boxes) and its reset.</summary>
Public Class MenuTests
    Private Shared Function Menu() As fMenu
        Return Forms.fMenu
    End Function

    Private Shared Function Music(menu As fMenu) As Boolean
        ' Reads fMenu's non-public instance field music by reflection and converts it to Boolean.
        Return CBool(GetType(fMenu).GetField("music", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(menu))
    End Function

    <Fact>
    Public Sub MenuLoadsWithSavedHelpBoxesAndAutoMute()
        Fresh()
        Settings.autoMute = True
        Dim m = Menu()
        ' Both images are captured before Show, so a picture swap during Load shows up as a
        ' different reference.
        Dim muteImage = m.btnMute.Image, autoMuteImage = m.btnAutoMute.Image
        m.Show()
        ' With autoMute saved as true, the menu loads with music off and the help box unchecked.
        Assert.False(m.ckbMessages.Checked)
        Assert.False(Music(m))
        Assert.NotSame(muteImage, m.btnMute.Image)
        Assert.NotSame(autoMuteImage, m.btnAutoMute.Image)

        ' After a second Fresh, autoMute is back at its default of false, so music plays and the
        ' mute image is the designed one.
        Fresh()
        m = Menu()
        muteImage = m.btnMute.Image
        m.Show()
        Assert.True(Music(m))
        Assert.Same(muteImage, m.btnMute.Image)
    End Sub

    <Fact>
    Public Sub MuteStopsAndRestartsTheMusic()
        Fresh()
        Dim m = Menu()
        m.Show()
        Dim image = m.btnMute.Image
        ' Each click toggles music and swaps the mute image, so two clicks return to playing with
        ' a new picture again.
        Raise(m, "btnMute_Click")
        Assert.False(Music(m))
        Assert.NotSame(image, m.btnMute.Image)
        image = m.btnMute.Image
        Raise(m, "btnMute_Click")
        Assert.True(Music(m))
        Assert.NotSame(image, m.btnMute.Image)
    End Sub

    <Fact>
    Public Sub AutoMuteFlipsTheSetting()
        Fresh()
        Dim m = Menu()
        m.Show()
        Dim image = m.btnAutoMute.Image
        Raise(m, "btnAutoMute_Click")
        Assert.True(Settings.autoMute)
        Assert.NotSame(image, m.btnAutoMute.Image)
        Raise(m, "btnAutoMute_Click")
        Assert.False(Settings.autoMute)
    End Sub

    ''' <summary>The designer checks the box before Load; that must not overwrite the saved value.</summary>
    <Fact>
    Public Sub HelpBoxesBoxWritesTheSettingOnlyAfterLoad()
        Fresh()
        Dim m = Menu()
        m.Show()
        ' Load has run, so from here on every change of the box writes straight through to
        ' helpBoxes.
        Assert.False(Settings.helpBoxes)
        m.ckbMessages.Checked = True
        Assert.True(Settings.helpBoxes)
        m.ckbMessages.Checked = False
        Assert.False(Settings.helpBoxes)
    End Sub

    <Fact>
    Public Sub ResetKeepsHighScoresAndLevelAndDefaultsTheRest()
        Fresh()
        Dim m = Menu()
        m.Show()
        ' Every setting is moved off its value: Booleans are negated and numbers get 7 added,
        ' converted back to the property's type, so each differs from its default.
        For Each p As Configuration.SettingsProperty In Settings.Properties
            Dim v = Settings(p.Name)
            Settings(p.Name) = If(TypeOf v Is Boolean, CObj(Not CBool(v)), Convert.ChangeType(CDbl(v) + 7, p.PropertyType))
        Next
        ' A snapshot of the altered values, keyed by setting name, used by both comparisons below.
        Dim before = Settings.Properties.Cast(Of Configuration.SettingsProperty)().ToDictionary(Function(p) p.Name, Function(p) Settings(p.Name))

        ' Answering No must leave every altered value untouched.
        Assert.Equal(1, Answering(DialogResult.No, Sub() Raise(m, "btnReset_Click")))
        For Each name In before.Keys
            Assert.Equal(before(name), Settings(name))
        Next

        Assert.Equal(1, Answering(DialogResult.Yes, Sub() Raise(m, "btnReset_Click")))
        For Each p As Configuration.SettingsProperty In Settings.Properties
            ' Only the highScoreMG settings and level survive a Yes; every other setting must
            ' equal its DefaultValue converted to the property's type.
            Dim kept = p.Name.StartsWith("highScoreMG") OrElse p.Name = "level"
            Assert.Equal(If(kept, before(p.Name), Convert.ChangeType(p.DefaultValue, p.PropertyType)), Settings(p.Name))
        Next
    End Sub
End Class
