Public Class upgradeShop

    Private Sub btnMoreSpeed_Click(sender As System.Object, e As System.EventArgs) Handles btnMoreSpeed.Click
        'increases the banana's speed by 1
        If My.Settings.speed < 4 Then
            My.Settings.speed += 1
            My.Settings.points -= 10
            ' VB converts the label text to a number here; updateStats then resets it from the
            ' saved points.
            lblPoints.Text -= 10
            If My.Settings.points < 10 Then
                btnMoreSpeed.Enabled = False
                btnMoreRange.Enabled = False
            End If
            If My.Settings.points < 5 Then
                btnSeeds.Enabled = False
            End If
            My.Settings.Save()
        Else
            MsgBox("You have the maximum amount of speed.")
        End If
        updateStats()
    End Sub
    ''' <summary>
    ''' True only when leaving through the back button, so closing skips the save and End that
    ''' otherwise shut the whole program down.
    ''' </summary>
    Private check As Boolean

    Private Sub upgradeShop_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'upon closing the form, the game will remeber the users settings, 
        'then the computer will end the game
        If check = False Then
            My.Settings.Save()
            End
        End If
    End Sub

    Private Sub upgradeShop_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'displays the correct amount of points, and all powerup amounts
        'when the user first enters this form.
        lblPoints.Text = My.Settings.points
        ' Speed and range cost 10 points and seeds cost 5, matching the price labels.
        If My.Settings.points < 10 Then
            btnMoreRange.Enabled = False
            btnMoreSpeed.Enabled = False
        End If
        If My.Settings.points < 5 Then
            btnSeeds.Enabled = False
        End If
        updateStats()
    End Sub

    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.Click
        'takes the user back to the main menu
        check = True
        ' Closing first lets FormClosed run with check already True, so the menu stays open.
        Close()
        fMenu.Show()
    End Sub

    
    Private Sub btnMoreRange_Click(sender As System.Object, e As System.EventArgs) Handles btnMoreRange.Click
        'increases the pepper's range by 5
        My.Settings.range += 5
        My.Settings.points -= 10
        lblPoints.Text -= 10
        If My.Settings.points < 10 Then
            btnMoreSpeed.Enabled = False
            btnMoreRange.Enabled = False
        End If
        If My.Settings.points < 5 Then
            btnSeeds.Enabled = False
        End If
        My.Settings.Save()
        updateStats()
    End Sub

    Private Sub btnSeeds_Click(sender As System.Object, e As System.EventArgs) Handles btnSeeds.Click
        'increases the users list of seeds to help them through the game
        'only a certain amount of seeds can be bought at one time
        If My.Settings.boughtSeeds < My.Settings.maxSeeds Then
            My.Settings.seeds += 1
            My.Settings.boughtSeeds += 1
            My.Settings.points -= 5
            lblPoints.Text -= 5
            If My.Settings.points < 5 Then
                btnSeeds.Enabled = False
            End If
            If My.Settings.points < 10 Then
                btnMoreSpeed.Enabled = False
                btnMoreRange.Enabled = False
            End If

            My.Settings.Save()
        Else
            MsgBox("you have bought the maximum amount of seeds")
        End If
        updateStats()
    End Sub
    Private Sub updateStats()
        'makes sure that the labels, which help the user with seeing stats, are up to date
        lblSpeed.Text = My.Settings.speed
        ' The range label shows four times the stored range, so a stored 50 reads 200 and each
        ' 5-point purchase adds 20 to the shown value.
        lblRange.Text = My.Settings.range * 4
        lblSeeds.Text = My.Settings.seeds
        lblPoints.Text = My.Settings.points
    End Sub
End Class
