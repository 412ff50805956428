''' <summary>
''' Runs a two-player boss level on a Windows Forms form: the key handlers only set per-player
''' flags, and each timGame tick turns those flags into movement, moves the shots, scores boss hits,
''' checks for deaths and drives the boss's current attack. Throws take two steps: Space or Q starts
''' a throw pose and a one-shot throw timer, and that timer's tick launches the single shot box for
''' that player. Boss attacks cycle through ability, nextAbility and added; when an attack ends, a
''' random next ability is picked and timChangeAbility runs, and its tick commits the pick. A death
''' stops timGame and starts timDie or timDie2, whose tick resets both players, the score and the
''' attack cycle, then restarts the game.
''' </summary>
Public Class lvlMG4
    '-------- 1
    Dim movingUp As Integer = 0        '0 - not moving up, 1 - moving up
    Dim movingDown As Integer = 0      '0 - not moving down, 1 - moving down
    Dim direction As Integer = 0       '0 - stand, 1 - right ,2 - left
    Dim bananaPlace As Integer = 1     '1 - bottom, 2 - top
    Dim shooting As Integer = 0        '0 - not shooting, 1 - shooting
    ''' <summary>
    ''' Counts timGame ticks since the current shot was launched; the shot is removed when it
    ''' reaches My.Settings.range.
    ''' </summary>
    Dim shotRange As Integer = 0       '0 - reset
    Dim shotDirection As Integer = 1   '1 - right, 2 - left
    Dim looking As Integer = 1         '1 - right, 2 - left
    Dim myPosX As Integer              'my current pos X
    Dim myPosY As Integer              'my current pos Y
    ''' <summary>
    ''' Picks the upside-down or upright sprite set and follows the last Up or Down key, so it can
    ''' differ from bananaPlace while a floor change is in progress.
    ''' </summary>
    Dim animationGravity As Integer = 1  '1 - down, 2 - up
    ''' <summary>
    ''' True from the Space press until timBananaThrow ticks; while set, the movement keys are
    ''' ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean     'boolean what stores if he's shooting animation is ongoing

    '-------- 2
    Dim movingUp2 As Integer = 0        '0 - not moving up, 1 - moving up
    Dim movingDown2 As Integer = 0      '0 - not moving down, 1 - moving down
    Dim direction2 As Integer = 0       '0 - stand, 1 - right ,2 - left
    Dim bananaPlace2 As Integer = 2     '1 - bottom, 2 - top
    Dim shooting2 As Integer = 0        '0 - not shooting, 1 - shooting
    Dim shotRange2 As Integer = 0       '0 - reset
    Dim shotDirection2 As Integer = 1   '1 - right, 2 - left
    Dim looking2 As Integer = 1         '1 - right, 2 - left
    Dim myPosX2 As Integer              'my current pos X
    Dim myPosY2 As Integer              'my current pos Y
    Dim animationGravity2 As Integer = 2  '1 - down, 2 - up
    Dim shootingAnimation2 As Boolean     'boolean what stores if he's shooting animation is ongoing

    ''' <summary>
    ''' Current boss attack: 0 means none chosen yet, 1 fire apples, 2 spike apple, 3 rocks; only
    ''' timChangeAbility's tick sets it, apart from the reset to 0 on death.
    ''' </summary>
    Dim ability As Integer = 0

    ''' <summary>
    ''' Attack picked when the current one ends; it takes effect only when timChangeAbility ticks.
    ''' </summary>
    Dim nextAbility As Integer = 1
    ''' <summary>
    ''' Upper bound 4 gives five slots, but only indices 0 to 3 are filled.
    ''' </summary>
    Dim fireApple(4) As PictureBox
    ''' <summary>
    ''' Tells the attack code in timGame_Tick whether the current attack's objects have been created
    ''' or placed; clearing it makes the next attack spawn fresh ones.
    ''' </summary>
    Dim added As Boolean = False
    Dim random As New Random

    ''' <summary>
    ''' Spike apple leg: 1 left along the bottom, 2 up, 3 right along the top, 0 parked.
    ''' </summary>
    Dim spikeAppleDirection As Integer

    ''' <summary>
    ''' Four slots, of which the rock attack uses indices 0 to 2.
    ''' </summary>
    Dim rock(3) As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Key presses only change flags and sprites; timGame_Tick does the moving. Nothing reacts
    ''' unless timGame is running, which also blocks input during the death pause.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' A floor change can't be reversed halfway: Up is ignored while a downward
                        ' move is still under way.
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' The upright sprite is chosen from both walking state and facing, so
                            ' a standing player keeps facing the same side.
                            If direction = 0 Then
                                If looking = 2 Then
                                    picBanana.Image = My.Resources.GBStandUpLeft
                                ElseIf looking = 1 Then
                                    picBanana.Image = My.Resources.GBStandUpRight
                                End If
                            ElseIf direction = 1 Then
                                picBanana.Image = My.Resources.GBMoveUpRight
                            ElseIf direction = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                    End If
                Case Keys.Down
                    If shootingAnimation = False Then
                        ' Mirrors the Up case: Down is ignored while moving up, and it switches to
                        ' the upside-down sprite set.
                        If movingUp <> 1 Then
                            movingDown = 1
                            animationGravity = 1
                            If direction = 0 Then
                                If looking = 2 Then
                                    picBanana.Image = My.Resources.GBStandDownLeft
                                ElseIf looking = 1 Then
                                    picBanana.Image = My.Resources.GBStandDownRight
                                End If
                            ElseIf direction = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownRight
                            ElseIf direction = 2 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            End If
                        End If
                    End If
                Case Keys.Left
                    If shootingAnimation = False Then
                        ' The sprite is only swapped when the walking direction actually changes,
                        ' so key auto-repeat doesn't restart the walking animation each time.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot in flight keeps its course; facing only feeds shotDirection when
                        ' no shot is active.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        looking = 2
                    End If
                Case Keys.Right
                    If shootingAnimation = False Then
                        If direction = 0 Or direction = 2 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownRight
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpRight
                            End If
                        End If
                        direction = 1
                        If shooting = 0 Then
                            shotDirection = 1
                        End If
                        looking = 1
                    End If
                Case Keys.Space
                    ' The throw is refused while this player's shot overlaps the other player.
                    If picShot.Bounds.IntersectsWith(picBanana2.Bounds) Then

                    Else
                        ' A new throw is allowed while an old shot is still flying; timBananaThrow
                        ' then moves the one picShot back to the player, replacing that shot.
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Walking stops for the throw pose, and timBananaThrow's interval
                                ' sets how long the pose shows before the shot appears.
                                direction = 0
                                shootingAnimation = True
                                If animationGravity = 1 Then
                                    If looking = 1 Then
                                        picBanana.Image = My.Resources.GBThrowDownRight
                                    ElseIf looking = 2 Then
                                        picBanana.Image = My.Resources.GBThrowDownLeft
                                    End If
                                ElseIf animationGravity = 2 Then
                                    If looking = 1 Then
                                        picBanana.Image = My.Resources.GBThrowUpRight
                                    ElseIf looking = 2 Then
                                        picBanana.Image = My.Resources.GBThrowUpLeft
                                    End If
                                End If
                                timBananaThrow.Enabled = True
                            End If
                        Else
                            timGame.Enabled = True
                            lblStart.Visible = False
                        End If
                    End If
                Case Keys.W
                    ' Same rules as the Up key, applied to player 2's fields and sprites.
                    If shootingAnimation2 = False Then
                        If movingDown2 <> 1 Then
                            movingUp2 = 1
                            animationGravity2 = 2
                            If direction2 = 0 Then
                                If looking2 = 2 Then
                                    picBanana2.Image = My.Resources.pickFriendStandLeftUp
                                ElseIf looking2 = 1 Then
                                    picBanana2.Image = My.Resources.pickFriendStandRightUp
                                End If
                            ElseIf direction2 = 1 Then
                                picBanana2.Image = My.Resources.pickFriendMoveRightUp
                            ElseIf direction2 = 2 Then
                                picBanana2.Image = My.Resources.pickFriendMoveLeftUp
                            End If
                        End If
                    End If
                Case Keys.S
                    ' Same rules as the Down key, applied to player 2.
                    If shootingAnimation2 = False Then
                        If movingUp2 <> 1 Then
                            movingDown2 = 1
                            animationGravity2 = 1
                            If direction2 = 0 Then
                                If looking2 = 2 Then
                                    picBanana2.Image = My.Resources.pickFriendStandLeftDown
                                ElseIf looking2 = 1 Then
                                    picBanana2.Image = My.Resources.pickFriendStandRightDown
                                End If
                            ElseIf direction2 = 1 Then
                                picBanana2.Image = My.Resources.pickFriendMoveRightDown
                            ElseIf direction2 = 2 Then
                                picBanana2.Image = My.Resources.pickFriendMoveLeftDown
                            End If
                        End If
                    End If
                Case Keys.A
                    ' Same rules as the Left key; only a direction change swaps player 2's sprite.
                    If shootingAnimation2 = False Then
                        If direction2 = 0 Or direction2 = 1 Then
                            If animationGravity2 = 1 Then
                                picBanana2.Image = My.Resources.pickFriendMoveLeftDown
                            ElseIf animationGravity2 = 2 Then
                                picBanana2.Image = My.Resources.pickFriendMoveLeftUp
                            End If
                        End If
                        direction2 = 2
                        If shooting2 = 0 Then
                            shotDirection2 = 2
                        End If
                        looking2 = 2
                    End If
                Case Keys.D
                    ' Same rules as the Right key for player 2.
                    If shootingAnimation2 = False Then
                        If direction2 = 0 Or direction2 = 2 Then
                            If animationGravity2 = 1 Then
                                picBanana2.Image = My.Resources.pickFriendMoveRightDown
                            ElseIf animationGravity2 = 2 Then
                                picBanana2.Image = My.Resources.pickFriendMoveRightUp
                            End If
                        End If
                        direction2 = 1
                        If shooting2 = 0 Then
                            shotDirection2 = 1
                        End If
                        looking2 = 1
                    End If
                Case Keys.Q
                    ' Player 2's throw, refused while picShot2 overlaps player 1, as Space does
                    ' for player 1.
                    If picShot2.Bounds.IntersectsWith(picBanana.Bounds) Then

                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation2 = False Then
                                direction2 = 0
                                shootingAnimation2 = True
                                If animationGravity2 = 1 Then
                                    If looking2 = 1 Then
                                        picBanana2.Image = My.Resources.pickFriendThrowRightDown
                                    ElseIf looking2 = 2 Then
                                        picBanana2.Image = My.Resources.pickFriendThrowLeftDown
                                    End If
                                ElseIf animationGravity2 = 2 Then
                                    If looking2 = 1 Then
                                        picBanana2.Image = My.Resources.pickFriendThrowRightUp
                                    ElseIf looking2 = 2 Then
                                        picBanana2.Image = My.Resources.pickFriendThrowLeftUp
                                    End If
                                End If
                                timBananaThrow2.Enabled = True
                            End If
                        Else
                            timGame.Enabled = True
                            lblStart.Visible = False
                        End If
                    End If
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Each tick moves player 1, then player 2, then their shots, checks both players for deaths
    ''' and runs one step of the boss attack. Because of this order, a death found here still lets
    ''' the rest of the same tick run.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        'Run1
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                picBanana.Top += 5
                If picBanana.Bounds.IntersectsWith(picFloor1.Bounds) Then
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else
                movingDown = 0
            End If
        End If
        If movingUp = 1 Then
            If bananaPlace = 1 Then
                picBanana.Top -= 5
                If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) Then
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If
        End If
        If Not direction = 0 Then
            ' The label copies the bounds before the horizontal step, so it trails the player by
            ' one tick.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' Walking speed is My.Settings.speed pixels per tick in both directions.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
        End If
        ' Player 1's shot moves 4 px per tick and expires when shotRange equals the range setting
        ' exactly; a range of 50 gives 200 px of travel.
        If shooting = 1 Then
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                ' An expired or scoring shot is hidden and parked at Top 0.
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' A boss hit ends the shot and adds a point to the shared score. VB converts the label
            ' text to a number for the addition, so "3" becomes "4".
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                lblScore.Text += 1
                picShot.Visible = False
                picShot.Top = 0
                ' Val compares the labels as numbers; the new best goes into highScoreMG3 in
                ' memory and is written to disk by My.Settings.Save in lblClose_Click.
                If Val(lblScore.Text) > Val(lblHighScore.Text) Then
                    lblHighScore.Text = lblScore.Text
                    My.Settings.highScoreMG3 = lblHighScore.Text
                End If
            End If
        End If
        '-------- 2
        If movingDown2 = 1 Then
            If bananaPlace2 = 2 Then
                picBanana2.Top += 5
                If picBanana2.Bounds.IntersectsWith(picFloor1.Bounds) Then
                    bananaPlace2 = 1
                    movingDown2 = 0
                End If
            Else
                movingDown2 = 0
            End If
        End If
        If movingUp2 = 1 Then
            If bananaPlace2 = 1 Then
                picBanana2.Top -= 5
                If picBanana2.Bounds.IntersectsWith(picFloor2.Bounds) Then
                    bananaPlace2 = 2
                    movingUp2 = 0
                End If
            Else
                movingUp2 = 0
            End If
        End If
        If Not direction2 = 0 Then
            lblPlace2.Bounds = picBanana2.Bounds
            If direction2 = 1 Then
                picBanana2.Left += My.Settings.speed
            ElseIf direction2 = 2 Then
                picBanana2.Left -= My.Settings.speed
            End If
        End If
        ' Player 2's shot is slower at 3 px per tick but lasts longer: with range 20 it expires
        ' after 33 ticks, or 99 px, against player 1's 80 px. The limit can be fractional, so the
        ' test is >= rather than =.
        If shooting2 = 1 Then
            If shotDirection2 = 1 Then
                picShot2.Left += 3
            Else
                picShot2.Left -= 3
            End If
            shotRange2 += 1
            If shotRange2 >= My.Settings.range * 1.35 + 6 Then
                shotRange2 = 0
                shotDirection2 = looking2
                shooting2 = 0
                picShot2.Top = 0
                picShot2.Visible = False
            End If
            ' Boss hits by player 2 score on the same label as player 1.
            If picShot2.Bounds.IntersectsWith(picBoss.Bounds) Then
                shotRange2 = 0
                shotDirection2 = looking2
                shooting2 = 0
                lblScore.Text += 1
                picShot2.Visible = False
                picShot2.Top = 0
                If Val(lblScore.Text) > Val(lblHighScore.Text) Then
                    lblHighScore.Text = lblScore.Text
                    My.Settings.highScoreMG3 = lblHighScore.Text
                End If
            End If
        End If

        ' Touching either spike, the boss or the spike apple kills player 1.
        If picSpike1.Bounds.IntersectsWith(picBanana.Bounds) Or picSpike2.Bounds.IntersectsWith(picBanana.Bounds) Or picBoss.Bounds.IntersectsWith(picBanana.Bounds) Or picSpikeApple.Bounds.IntersectsWith(picBanana.Bounds) Then
            ' Stopping timGame freezes all movement and attacks. A pending timChangeAbility may
            ' still fire during the death pause; the death reset stops it.
            timGame.Enabled = False
            ' Both throw timers stop so a pending throw can't launch a shot during the death
            ' pause.
            timBananaThrow.Enabled = False
            timBananaThrow2.Enabled = False
            If animationGravity = 1 Then
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieDownLeft
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieDownRight
                End If
            ElseIf animationGravity = 2 Then
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieUpLeft
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieUpRight
                End If
            End If
            timDie.Enabled = True
        End If
        ' The same death check for player 2; either death resets the level for both players.
        If picSpike1.Bounds.IntersectsWith(picBanana2.Bounds) Or picSpike2.Bounds.IntersectsWith(picBanana2.Bounds) Or picBoss.Bounds.IntersectsWith(picBanana2.Bounds) Or picSpikeApple.Bounds.IntersectsWith(picBanana2.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timBananaThrow2.Enabled = False
            If animationGravity2 = 1 Then
                If looking2 = 2 Then
                    picBanana2.Image = My.Resources.pickDieDown
                ElseIf looking2 = 1 Then
                    picBanana2.Image = My.Resources.pickDieDown2
                End If
            ElseIf animationGravity2 = 2 Then
                If looking2 = 2 Then
                    picBanana2.Image = My.Resources.pickDieUp2
                ElseIf looking2 = 1 Then
                    picBanana2.Image = My.Resources.pickDieUp
                End If
            End If
            timDie2.Enabled = True
        End If


        ' The boss only attacks while no ability change is pending, so it idles between attacks
        ' for one timChangeAbility interval.
        If timChangeAbility.Enabled = False Then
            If ability = 1 Then
                ' The four fire apples are built once per attack, just left of the boss, with tops
                ' at 100, 170, 240 and 310.
                If added = False Then
                    For x As Integer = 0 To 3
                        fireApple(x) = New PictureBox
                        With fireApple(x)
                            .Top = x * 70 + 100
                            .Left = picBoss.Left - 10
                            .Height = 9
                            .Width = 9
                            .Image = My.Resources.pickFireApple
                        End With
                        Me.Controls.Add(fireApple(x))
                    Next
                    added = True
                End If
                For x As Integer = 0 To 3
                    ' Each apple moves 5 px left per tick.
                    fireApple(x).Left -= 5
                    ' An apple reaching pnlBorder1 ends the attack. Random.Next(1, 4) excludes 4,
                    ' so the next attack is 1, 2 or 3, and the boss image hints at it until
                    ' timChangeAbility ticks.
                    If fireApple(x).Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                        nextAbility = random.Next(1, 4)
                        timChangeAbility.Enabled = True
                        Select Case nextAbility
                            Case 1
                                picBoss.Image = My.Resources.pickAppleBossFireApple
                            Case 2
                                picBoss.Image = My.Resources.pickAppleBossSpikeApple
                            Case 3
                                picBoss.Image = My.Resources.pickAppleBossRock
                        End Select
                        added = False
                        Me.Controls.Remove(fireApple(x))
                        fireApple(x).Dispose()
                    End If
                Next
                ' Touching any apple kills that player, the same way as in the spike and boss
                ' checks.
                For x As Integer = 0 To 3
                    If picBanana.Bounds.IntersectsWith(fireApple(x).Bounds) Then
                        timGame.Enabled = False
                        timBananaThrow.Enabled = False
                        timBananaThrow2.Enabled = False
                        If animationGravity = 1 Then
                            If looking = 2 Then
                                picBanana.Image = My.Resources.GBDieDownLeft
                            ElseIf looking = 1 Then
                                picBanana.Image = My.Resources.GBDieDownRight
                            End If
                        ElseIf animationGravity = 2 Then
                            If looking = 2 Then
                                picBanana.Image = My.Resources.GBDieUpLeft
                            ElseIf looking = 1 Then
                                picBanana.Image = My.Resources.GBDieUpRight
                            End If
                        End If
                        timDie.Enabled = True
                    End If
                    If picBanana2.Bounds.IntersectsWith(fireApple(x).Bounds) Then
                        timGame.Enabled = False
                        timBananaThrow.Enabled = False
                        timBananaThrow2.Enabled = False
                        If animationGravity2 = 1 Then
                            If looking2 = 2 Then
                                picBanana2.Image = My.Resources.pickDieDown
                            ElseIf looking2 = 1 Then
                                picBanana2.Image = My.Resources.pickDieDown2
                            End If
                        ElseIf animationGravity2 = 2 Then
                            If looking2 = 2 Then
                                picBanana2.Image = My.Resources.pickDieUp2
                            ElseIf looking2 = 1 Then
                                picBanana2.Image = My.Resources.pickDieUp
                            End If
                        End If
                        timDie2.Enabled = True
                    End If
                Next
            ElseIf ability = 2 Then
                ' The spike apple is moved to a fixed start point and set moving left.
                If added = False Then
                    With picSpikeApple
                        .Left = 443
                        .Top = 331
                    End With
                    spikeAppleDirection = 1
                    added = True
                End If
                ' The path is a loop: left along the bottom to pnlBorder1, then snapped to its
                ' right edge to climb, then snapped under picFloor2 to travel right. The direction
                ' guards stop a turn from firing again while the apple still overlaps what it just
                ' turned at.
                If picSpikeApple.Bounds.IntersectsWith(pnlBorder1.Bounds) And Not spikeAppleDirection = 2 Then
                    spikeAppleDirection = 2
                    picSpikeApple.Left = pnlBorder1.Right
                ElseIf picSpikeApple.Bounds.IntersectsWith(picFloor2.Bounds) And Not spikeAppleDirection = 3 Then
                    spikeAppleDirection = 3
                    picSpikeApple.Top = picFloor2.Bottom
                ElseIf picSpikeApple.Bounds.IntersectsWith(pnlBorder2.Bounds) Then
                    nextAbility = random.Next(1, 4)
                    timChangeAbility.Enabled = True
                    Select Case nextAbility
                        Case 1
                            picBoss.Image = My.Resources.pickAppleBossFireApple
                        Case 2
                            picBoss.Image = My.Resources.pickAppleBossSpikeApple
                        Case 3
                            picBoss.Image = My.Resources.pickAppleBossRock
                    End Select
                    added = False
                    picSpikeApple.Top = -100
                    spikeAppleDirection = 0
                End If
                ' Every leg moves 5 px per tick; direction 0 leaves the parked apple still.
                If spikeAppleDirection = 1 Then
                    picSpikeApple.Left -= 5
                ElseIf spikeAppleDirection = 2 Then
                    picSpikeApple.Top -= 5
                ElseIf spikeAppleDirection = 3 Then
                    picSpikeApple.Left += 5
                End If

            ElseIf ability = 3 Then
                ' Three rocks start at the underside of the top floor: one beside the boss and one
                ' above each player's position at spawn time, so they fall where the players were
                ' standing.
                If added = False Then
                    For x = 0 To 2
                        rock(x) = New PictureBox
                        With rock(x)
                            .Top = picFloor2.Bottom
                            .Width = 9
                            .Height = 9
                            .Image = My.Resources.pickRock
                        End With
                        Me.Controls.Add(rock(x))
                    Next
                    rock(0).Left = picBoss.Left - 10
                    rock(1).Left = picBanana.Left
                    rock(2).Left = picBanana2.Left
                    added = True
                End If
                For x As Integer = 0 To 2
                    ' Rocks fall 5 px per tick, and the first to touch the bottom floor ends the
                    ' attack and picks the next one.
                    rock(x).Top += 5
                    If rock(x).Bounds.IntersectsWith(picFloor1.Bounds) Then
                        nextAbility = random.Next(1, 4)
                        timChangeAbility.Enabled = True
                        Select Case nextAbility
                            Case 1
                                picBoss.Image = My.Resources.pickAppleBossFireApple
                            Case 2
                                picBoss.Image = My.Resources.pickAppleBossSpikeApple
                            Case 3
                                picBoss.Image = My.Resources.pickAppleBossRock
                        End Select
                        added = False
                        Me.Controls.Remove(rock(x))
                        rock(x).Dispose()
                    End If
                Next
                ' Touching any rock kills that player.
                For x As Integer = 0 To 2
                    If picBanana.Bounds.IntersectsWith(rock(x).Bounds) Then
                        timGame.Enabled = False
                        timBananaThrow.Enabled = False
                        timBananaThrow2.Enabled = False
                        If animationGravity = 1 Then
                            If looking = 2 Then
                                picBanana.Image = My.Resources.GBDieDownLeft
                            ElseIf looking = 1 Then
                                picBanana.Image = My.Resources.GBDieDownRight
                            End If
                        ElseIf animationGravity = 2 Then
                            If looking = 2 Then
                                picBanana.Image = My.Resources.GBDieUpLeft
                            ElseIf looking = 1 Then
                                picBanana.Image = My.Resources.GBDieUpRight
                            End If
                        End If
                        timDie.Enabled = True
                    End If
                    If picBanana2.Bounds.IntersectsWith(rock(x).Bounds) Then
                        timGame.Enabled = False
                        timBananaThrow.Enabled = False
                        timBananaThrow2.Enabled = False
                        If animationGravity2 = 1 Then
                            If looking2 = 2 Then
                                picBanana2.Image = My.Resources.pickDieDown
                            ElseIf looking2 = 1 Then
                                picBanana2.Image = My.Resources.pickDieDown2
                            End If
                        ElseIf animationGravity2 = 2 Then
                            If looking2 = 2 Then
                                picBanana2.Image = My.Resources.pickDieUp2
                            ElseIf looking2 = 1 Then
                                picBanana2.Image = My.Resources.pickDieUp
                            End If
                        End If
                        timDie2.Enabled = True
                    End If
                Next
            ElseIf ability = 0 Then
                nextAbility = 1
                picBoss.Image = My.Resources.pickAppleBossFireApple
                timChangeAbility.Enabled = True
            End If
        End If


    End Sub


    ''' <summary>
    ''' Releasing a direction key stops the player only if that is the current direction. If Right
    ''' was pressed while Left was still held, letting go of Left keeps the player moving right.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.Right Then
                If direction = 1 Then
                    direction = 0
                    ' The standing sprite matches the released direction and the current sprite
                    ' set.
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownRight
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpRight
                    End If
                End If
            End If
            If e.KeyCode = Keys.Left Then
                If direction = 2 Then
                    direction = 0
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownLeft
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpLeft
                    End If
                End If
            End If
            '------ 2
        End If
        ' The same release handling for player 2's D and A keys.
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.D Then
                If direction2 = 1 Then
                    direction2 = 0
                    If animationGravity2 = 1 Then
                        picBanana2.Image = My.Resources.pickFriendStandRightDown
                    ElseIf animationGravity2 = 2 Then
                        picBanana2.Image = My.Resources.pickFriendStandRightUp
                    End If
                End If
            End If
            If e.KeyCode = Keys.A Then
                If direction2 = 2 Then
                    direction2 = 0
                    If animationGravity2 = 1 Then
                        picBanana2.Image = My.Resources.pickFriendStandLeftDown
                    ElseIf animationGravity2 = 2 Then
                        picBanana2.Image = My.Resources.pickFriendStandLeftUp
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shows the saved high score. The level itself starts only after lblStart is clicked.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblHighScore.Text = My.Settings.highScoreMG3
    End Sub


    ''' <summary>
    ''' Starts the game and puts both spikes at their fixed x positions, matching the death resets.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        lblStart.Visible = False
        picSpike1.Left = -21
        picSpike2.Left = 521
    End Sub

    ''' <summary>
    ''' The three mouse handlers shade the start label darker when pressed and lighter on hover.
    ''' </summary>
    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Saves settings, including the high score, before End stops the whole application.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Returns to the menu form and closes this level.
    ''' </summary>
    Private Sub lblBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBack.Click
        Me.Close()
        fMenu.Show()
    End Sub


    ''' <summary>
    ''' One-shot timer: it ends player 1's throw pose, launches the shot and then disables itself.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        ' The shot starts 20 px below the player's top and 10 px inside the facing edge, aimed
        ' where the player faces now.
        picShot.Top = picBanana.Top + 20
        ' Resetting the counter gives a re-thrown shot its full range again.
        shotRange = 0
        shotDirection = looking
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If
        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        shooting = 1
        ' The standing sprite restores the current facing and sprite set after the throw pose.
        If looking = 1 Then
            If animationGravity = 1 Then
                picBanana.Image = My.Resources.GBStandDownRight
            ElseIf animationGravity = 2 Then
                picBanana.Image = My.Resources.GBStandUpRight
            End If
        ElseIf looking = 2 Then
            If animationGravity = 1 Then
                picBanana.Image = My.Resources.GBStandDownLeft
            ElseIf animationGravity = 2 Then
                picBanana.Image = My.Resources.GBStandUpLeft
            End If
        End If
        timBananaThrow.Enabled = False
        ' Clearing the flag lets the movement and throw keys work again.
        shootingAnimation = False
    End Sub

    ''' <summary>
    ''' Runs once after player 1's death pause and resets the level for both players. It also clears
    ''' the attack cycle so the next timGame tick starts it again with fire apples.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        lblScore.Text = 0
        ability = 0
        nextAbility = 1
        added = False
        picSpikeApple.Top = -100
        ' The loop covers slots 0 to 2 of both arrays, and fireApple(3) is handled right after.
        ' The Nothing checks skip slots never filled.
        For x As Integer = 0 To 2
            Me.Controls.Remove(rock(x))
            Me.Controls.Remove(fireApple(x))
            If rock(x) IsNot Nothing Then rock(x).Dispose()
            If fireApple(x) IsNot Nothing Then fireApple(x).Dispose()
        Next
        Me.Controls.Remove(fireApple(3))
        If fireApple(3) IsNot Nothing Then fireApple(3).Dispose()
        '--- banana
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False

        ' Player 1 goes back to the bottom floor at x 12, facing right in the upright set.
        direction = 0
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1

        timBananaThrow.Enabled = False
        shootingAnimation = False
        ' A pending ability change is cancelled so it can't overwrite the reset ability of 0.
        timChangeAbility.Enabled = False
        timDie.Enabled = False
        ' timGame restarts at once, although player 2 is only reset further down; both happen in
        ' this same handler before the next tick.
        timGame.Enabled = True
        '--- banana 2
        shotRange2 = 0
        shooting2 = 0
        picShot2.Top = 0
        picShot2.Visible = False

        ' Player 2 goes back to the top floor at x 12, facing right with the upside-down sprite
        ' set.
        direction2 = 0
        bananaPlace2 = 2
        movingDown2 = 0
        movingUp2 = 0
        shotDirection2 = 1
        looking2 = 1
        picBanana2.Left = 12
        picBanana2.Top = 45
        picBanana2.Image = My.Resources.pickFriendStandRightUp
        animationGravity2 = 2

        timBananaThrow2.Enabled = False
        shootingAnimation2 = False
        timDie2.Enabled = False

        picSpike1.Left = -21
        picSpike2.Left = 521
    End Sub
    ''' <summary>
    ''' Player 2's one-shot throw timer, working like timBananaThrow_Tick but without setting a shot
    ''' image.
    ''' </summary>
    Private Sub timBananaThrow2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow2.Tick
        picShot2.Top = picBanana2.Top + 20
        shotRange2 = 0
        shotDirection2 = looking2
        If shotDirection2 = 1 Then
            picShot2.Left = picBanana2.Right - 10
        ElseIf shotDirection2 = 2 Then
            picShot2.Left = picBanana2.Left + 10
        End If
        picShot2.Visible = True
        shooting2 = 1
        If looking2 = 1 Then
            If animationGravity2 = 1 Then
                picBanana2.Image = My.Resources.pickFriendStandRightDown
            ElseIf animationGravity2 = 2 Then
                picBanana2.Image = My.Resources.pickFriendStandRightUp
            End If
        ElseIf looking2 = 2 Then
            If animationGravity2 = 1 Then
                picBanana2.Image = My.Resources.pickFriendStandLeftDown
            ElseIf animationGravity2 = 2 Then
                picBanana2.Image = My.Resources.pickFriendStandLeftUp
            End If
        End If
        timBananaThrow2.Enabled = False
        shootingAnimation2 = False
    End Sub

    ''' <summary>
    ''' Runs after player 2's death pause and performs the same full reset as timDie_Tick.
    ''' </summary>
    Private Sub timDie2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie2.Tick
        lblScore.Text = 0
        ability = 0
        nextAbility = 1
        added = False
        picSpikeApple.Top = -100
        For x As Integer = 0 To 2
            Me.Controls.Remove(rock(x))
            Me.Controls.Remove(fireApple(x))
            If rock(x) IsNot Nothing Then rock(x).Dispose()
            If fireApple(x) IsNot Nothing Then fireApple(x).Dispose()
        Next
        Me.Controls.Remove(fireApple(3))
        If fireApple(3) IsNot Nothing Then fireApple(3).Dispose()
        '--- banana
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False

        direction = 0
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1

        timBananaThrow.Enabled = False
        shootingAnimation = False
        timChangeAbility.Enabled = False
        timDie.Enabled = False
        timGame.Enabled = True
        '--- banana 2
        shotRange2 = 0
        shooting2 = 0
        picShot2.Top = 0
        picShot2.Visible = False

        direction2 = 0
        bananaPlace2 = 2
        movingDown2 = 0
        movingUp2 = 0
        shotDirection2 = 1
        looking2 = 1
        picBanana2.Left = 12
        picBanana2.Top = 45
        picBanana2.Image = My.Resources.pickFriendStandRightUp
        animationGravity2 = 2

        timBananaThrow2.Enabled = False
        shootingAnimation2 = False
        timDie2.Enabled = False

        picSpike1.Left = -21
        picSpike2.Left = 521
    End Sub
    ''' <summary>
    ''' Commits the picked attack and restores the boss's standing image; added is already False, so
    ''' the next timGame tick spawns the new attack. It disables itself, so it fires once per pick.
    ''' </summary>
    Private Sub timChangeAbility_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timChangeAbility.Tick
        picBoss.Image = My.Resources.pickAppleBossStand
        ability = nextAbility
        timChangeAbility.Enabled = False
    End Sub
End Class
