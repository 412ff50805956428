''' <summary>
''' Main menu form that sends the player to other forms and manages the background music and saved
''' preferences in My.Settings. The music field records whether the looping track is playing. It is
''' set at load from autoMute and flipped by the mute button, while autoMute only takes effect at
''' the next Load. The loaded flag gates the help-message checkbox's writes to settings. Settings
''' are saved when this form closes and straight after a reset.
''' </summary>
Public Class fMenu

    Dim music As Boolean = True
    ''' <summary>
    ''' Index of the sprite shown in picBanana; each click moves it 0 to 1 to 2 and back to 0.
    ''' </summary>
    Dim correntChar As Integer = 0
    Private Sub picOpenSite_Click(sender As System.Object, e As System.EventArgs) Handles picOpenSite.Click
        ' Unlike the other navigation buttons, this one leaves the menu visible.
        TalvoTixSite.Show()
    End Sub

    Private Sub btnStart_Click(sender As System.Object, e As System.EventArgs) Handles btnStart.Click
        fMap.Show()
        ' Hide rather than Close keeps this form alive, so its FormClosed save does not run here.
        Me.Hide()
    End Sub

    Private Sub menu_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        My.Settings.Save()
    End Sub

    Private Sub btnUpgrade_Click(sender As System.Object, e As System.EventArgs) Handles btnUpgrade.Click
        Me.Hide()
        upgradeShop.Show()
    End Sub

    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        Dim resp As MsgBoxResult
        ' DefaultButton2 makes No the default, so pressing Enter cancels the reset.
        resp = MsgBox("WARNING! If you reset,  all your data except high scores will be lost. Are you sure you want to continue?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo)
        If resp = MsgBoxResult.Yes Then
            'Save
            Dim scoreMG1, scoreMG2, scoreMG3, scoreMG4, lvl As Integer

            ' High scores and level are copied out first because Reset returns every setting to
            ' its default, these included.
            scoreMG1 = My.Settings.highScoreMG1
            scoreMG2 = My.Settings.highScoreMG2
            scoreMG3 = My.Settings.highScoreMG3
            scoreMG4 = My.Settings.highScoreMG4
            lvl = My.Settings.level

            'Reset
            My.Settings.Reset()

            'Assign scores
            My.Settings.highScoreMG1 = scoreMG1
            My.Settings.highScoreMG2 = scoreMG2
            My.Settings.highScoreMG3 = scoreMG3
            My.Settings.highScoreMG4 = scoreMG4
            My.Settings.level = lvl

            'Save
            My.Settings.Save()
        End If
    End Sub

    Dim loaded As Boolean
    Private Sub fMenu_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' loaded stays False until Load begins, so CheckedChanged events raised before then do not
        ' write helpBoxes; the assignment below writes back the value it just read.
        loaded = True
        If My.Settings.autoMute = False Then
            My.Computer.Audio.Play(My.Resources.GBZMusic, AudioPlayMode.BackgroundLoop)
        Else
            ' With autoMute on, no music starts and the mute button shows the unmute image,
            ' matching music = False.
            btnAutoMute.Image = My.Resources.zAutoMute
            btnMute.Image = My.Resources.zUnmute
            music = False
        End If

        btnStart.Focus()
        If My.Settings.helpBoxes = False Then
            ckbMessages.Checked = False
        Else
            ckbMessages.Checked = True
        End If
    End Sub

    Private Sub btnInfo_Click(sender As System.Object, e As System.EventArgs) Handles btnInfo.Click
        Me.Hide()
        infoPage.Show()
    End Sub

    Private Sub btnIntro_Click(sender As System.Object, e As System.EventArgs) Handles btnIntro.Click
        Me.Hide()
        frmIntro.Show()
    End Sub

    Private Sub btnInstructions_Click(sender As System.Object, e As System.EventArgs) Handles btnInstructions.Click
        Me.Hide()
        frmInstructions.Show()
    End Sub

    Private Sub btnMute_Click(sender As System.Object, e As System.EventArgs) Handles btnMute.Click
        If music = True Then
            My.Computer.Audio.Stop()
            music = False
            btnMute.Image = My.Resources.zUnmute
        Else
            My.Computer.Audio.Play(My.Resources.GBZMusic, AudioPlayMode.BackgroundLoop)
            music = True
            btnMute.Image = My.Resources.zMute
        End If
    End Sub

    Private Sub btnAutoMute_Click(sender As System.Object, e As System.EventArgs) Handles btnAutoMute.Click
        ' Only the flag and icon change; current playback is left as it is.
        If My.Settings.autoMute = False Then
            btnAutoMute.Image = My.Resources.zAutoMute
            My.Settings.autoMute = True
        Else
            btnAutoMute.Image = My.Resources.zAutoUnmute
            My.Settings.autoMute = False
        End If
    End Sub

    Private Sub ckbMessages_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckbMessages.CheckedChanged
        If loaded = True Then
            My.Settings.helpBoxes = ckbMessages.Checked
        End If
    End Sub

    Private Sub picBanana_Click(sender As System.Object, e As System.EventArgs) Handles picBanana.Click
        If correntChar = 0 Then
            picBanana.Image = My.Resources.GBStandDownLeft2
            correntChar = 1
            ' Each sprite keeps its bottom edge at 269 pixels: 219 + 50 for the first and third,
            ' 229 + 40 for the shorter second one.
            picBanana.Top = 219
            picBanana.Height = 50
        ElseIf correntChar = 1 Then
            picBanana.Image = My.Resources.pickFriendStandLeftDown
            correntChar = 2
            picBanana.Top = 229
            picBanana.Height = 40
        ElseIf correntChar = 2 Then
            picBanana.Image = My.Resources.GBStandDownLeft
            correntChar = 0
            picBanana.Top = 219
            picBanana.Height = 50
        End If
    End Sub
End Class
