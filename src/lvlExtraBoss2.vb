''' <summary>
''' Runs a boss fight on two floors. The arrow keys walk the banana sprite sideways and move it
''' between picFloor1 and picFloor2, and Space throws a shot. Key handlers only set shared flags and
''' sprite images; timGame's tick reads those flags every frame to move the boss, banana and shot,
''' count hits and detect deaths. A throw waits one timBananaThrow tick before the shot appears.
''' Killing the boss hands off to timPepperExplode, which resets the level, pays rewards and opens
''' lvlExtraBoss3; touching a spike or the boss hands off to timDie, which resets and restarts play.
''' </summary>
Public Class lvlExtraBoss2

    'Place - direction enemies move in
    Dim enemyDirection As Integer = 1
    ''' <summary>
    ''' Vertical boss motion: 1 climbs toward picFloor2, 2 descends toward picFloor1, 0 stays put.
    ''' In enemyDirection, 1 is right, 2 is left and 0 means no horizontal step.
    ''' </summary>
    Dim enemyDirection2 As Integer = 0

    ''' <summary>
    ''' Up is ignored while movingDown is 1 and Down while movingUp is 1, so at most one of these
    ''' flags is set at a time.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0

    ''' <summary>
    ''' 0 standing, 1 walking right, 2 walking left; the tick moves the banana by My.Settings.speed
    ''' in that direction.
    ''' </summary>
    Dim direction As Integer = 0

    ''' <summary>
    ''' 1 while on picFloor1, 2 while on picFloor2; a move up only proceeds from 1 and a move down
    ''' only from 2.
    ''' </summary>
    Dim bananaPlace As Integer = 1

    'variables for player shooting.
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Number of ticks the current shot has flown, compared against My.Settings.range.
    ''' </summary>
    Dim shotRange As Integer = 0

    ''' <summary>
    ''' Boss start position, captured at Load and restored by both reset timers.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer

    ''' <summary>
    ''' 1 right, 2 left. shotDirection is frozen while a shot flies; looking tracks the last key the
    ''' player faced.
    ''' </summary>
    Dim shotDirection As Integer = 1
    Dim looking As Integer = 1

    Dim myPosX As Integer
    Dim myPosY As Integer

    Dim onWall As Integer = 0
    ''' <summary>
    ''' 1 selects the "Down" sprite set and 2 the "Up" set. Up and Down keys switch it, and every
    ''' image choice below branches on it.
    ''' </summary>
    Dim animationGravity As Integer = 1

    ''' <summary>
    ''' True from Space until timBananaThrow fires; while true, arrow keys and Space are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean

    Dim perfectPlay As Boolean = False

    'ENEMEY ONE: BOSS
    Dim bossHP As Integer = 3
    ''' <summary>
    ''' bossGravity picks the boss's Up or Down sprites, the same way animationGravity does for the
    ''' banana.
    ''' </summary>
    Dim bossGravity As Integer = 1
    'END ENEMY ONE: BOSS

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys act only while the game runs, so Space cannot start the level; the Else under Space
        ' never runs because of this check.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = True Then

                    ElseIf movingDown <> 1 Then
                        ' The banana does not move here; the tick sees movingUp and climbs only if
                        ' it stands on picFloor1.
                        movingUp = 1
                        animationGravity = 2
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
                Case Keys.Down
                    If shootingAnimation = True Then

                    ElseIf movingUp <> 1 Then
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
                Case Keys.Left
                    If shootingAnimation = True Then

                    Else
                        ' The image is swapped only when starting or reversing a walk. Held-key
                        ' KeyDown repeats therefore leave the current walking image alone.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot already in flight keeps its direction when the player turns.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        looking = 2
                    End If
                Case Keys.Right
                    If shootingAnimation = True Then

                    Else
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
                    ' Space is ignored while the shot overlaps the boss, which is also when the
                    ' boss is frozen.
                    If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then

                    Else

                        If timGame.Enabled = True Then
                            If shootingAnimation = True Then

                            Else
                                ' Throwing stops the walk. The shot is released by
                                ' timBananaThrow's first tick, not here.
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

            End Select
        End If
        If timDie.Enabled = True Then
            If e.KeyCode = Keys.Right Then
                perfectPlay = True
            End If

        End If
    End Sub

    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        'ENEMY ONE: BOSS
        If picBoss.Left < picBanana.Left And enemyDirection = 2 Then
            enemyDirection = 1
            If bossGravity = 1 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingRightDown
            ElseIf bossGravity = 2 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingRightUp
            End If
        End If
        If picBoss.Left > picBanana.Left And enemyDirection = 1 Then
            enemyDirection = 2
            If bossGravity = 1 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingLeftDown
            ElseIf bossGravity = 2 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingLeftUp
            End If
        End If
        ' Whenever the tops differ, the boss starts changing floors toward the banana's, and
        ' enemyDirection is forced to 0. Horizontal chasing therefore happens only on ticks where
        ' both tops are equal; e.g. banana Top 100 and boss Top 295 sets climb with no sideways
        ' step.
        If picBanana.Top < picBoss.Top Then
            enemyDirection2 = 1
            bossGravity = 2
            If enemyDirection = 1 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingRightUp
            ElseIf enemyDirection = 2 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingLeftUp
            End If
            enemyDirection = 0
        ElseIf picBanana.Top > picBoss.Top Then
            enemyDirection2 = 2
            bossGravity = 1
            If enemyDirection = 1 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingRightDown
            ElseIf enemyDirection = 2 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingLeftDown
            End If
            enemyDirection = 0
        End If

        ' The boss steps one pixel faster than the player, e.g. speed 3 gives the boss 4 px per
        ' tick. It stands still while the shot overlaps it.
        If enemyDirection = 1 Then
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then

            Else
                picBoss.Left += My.Settings.speed + 1
            End If
        ElseIf enemyDirection = 2 Then
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then

            Else
                picBoss.Left -= My.Settings.speed + 1
            End If
        End If

        ' The boss moves 2 px per tick until it touches the target floor, then stops vertically
        ' and heads right.
        If enemyDirection2 = 1 Then
            picBoss.Top -= 2
            If picBoss.Bounds.IntersectsWith(picFloor2.Bounds) Then
                enemyDirection2 = 0
                enemyDirection = 1
            End If
        ElseIf enemyDirection2 = 2 Then
            picBoss.Top += 2
            If picBoss.Bounds.IntersectsWith(picFloor1.Bounds) Then
                enemyDirection2 = 0
                enemyDirection = 1
            End If
        End If

        'END ENEMY ONE: BOSS

        'banana can't latch onto objects and move down at the same time.
        If movingDown = 1 Then
            ' Only a banana on picFloor2 can descend, 5 px per tick until it touches picFloor1.
            ' Pressing Down on the lower floor just clears the flag.
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picFloor1.Bounds) Then
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else
                movingDown = 0
            End If
        End If

        If movingUp = 1 Then
            ' Mirror of the descent: 5 px per tick from picFloor1 until picFloor2 is touched.
            If bananaPlace = 1 Then
                picBanana.Top -= 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) Then
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If
        End If

        If direction <> 0 Then
            ' lblPlace takes the banana's bounds from before this tick's step.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
        End If

        ' The shot moves 4 px per tick, so its reach is 4 × range, e.g. range 40 gives 160 px.
        If shooting = 1 Then

            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1

            ' Parking the spent shot at Top -100 keeps the boss hit test just below from firing on
            ' it.
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Visible = False
                picShot.Top = -100
            End If

            ' Each hit while bossHP is above 0 costs one point and uses up the shot. A hit at 0
            ' kills, so from 3 the fourth hit wins.
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
                If bossHP > 0 Then
                    bossHP -= 1
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    picShot.Visible = False
                    picShot.Top = -100
                Else
                    If bossGravity = 1 Then
                        If enemyDirection = 1 Then
                            picBoss.Image = My.Resources.pickBananaKillerDieLeftDown
                        ElseIf enemyDirection = 2 Then
                            picBoss.Image = My.Resources.pickBananaKillerDieRightDown
                        Else
                            picBoss.Image = My.Resources.pickBananaKillerDieRightDown
                        End If
                    ElseIf bossGravity = 2 Then
                        If enemyDirection = 1 Then
                            picBoss.Image = My.Resources.pickBananaKillerDieLeftUp
                        ElseIf enemyDirection = 2 Then
                            picBoss.Image = My.Resources.pickBananaKillerDieRightUp
                        Else
                            picBoss.Image = My.Resources.pickBananaKillerDieRightUp
                        End If

                    End If
                    ' On a kill the shot stays visible, widened to the explosion image. Game and
                    ' throw timers stop, and timPepperExplode finishes the win on its next tick.
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex
                    prbBossHP.Value = 0
                    enemyDirection2 = 0
                    timGame.Enabled = False
                    timBananaThrow.Enabled = False
                    timPepperExplode.Enabled = True
                End If
            End If

        End If

        ' Touching any of the four spikes freezes play, shows the death pose for the current
        ' sprite set and facing, and lets timDie reset.
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or _
            picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike3.Bounds) Or _
            picBanana.Bounds.IntersectsWith(picSpike4.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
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

        ' Touching the boss is handled like a spike: same freeze, death pose and timDie reset.
        If picBanana.Bounds.IntersectsWith(picBoss.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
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

        ' Called every tick with the banana sprite.
        achivments(picBanana)
        ' The bar shows bossHP + 1, e.g. 4 at full health and 1 after three hits. It is skipped
        ' once the explosion is pending so the 0 set on the kill stays.
        If timPepperExplode.Enabled = False Then prbBossHP.Value = bossHP + 1

    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.Right Then
                ' Releasing a key stops the walk only if it matches the current direction, so
                ' letting go of Right while walking left keeps the left walk.
                If direction = 1 Then
                    direction = 0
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

        End If

        If e.KeyCode = Keys.Right Then
            perfectPlay = False
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Recorded once, before any movement, so resets can return the boss here.
        e1PX = picBoss.Left
        e1PY = picBoss.Top
    End Sub

    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' The only way the level starts from lblStart; after a win the label is shown again and
        ' play waits for this click.
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' The three mouse handlers shade lblStart gray on press, light gray on hover and dark gray
        ' after the pointer leaves.
        lblStart.BackColor = System.Drawing.Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = System.Drawing.Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = System.Drawing.Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings are saved before End, which terminates the whole application at once.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Runs once after a kill: it restores the start state, disables itself and the game timer,
    ''' then rewards the player and moves to the next level.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        enemyDirection = 1
        enemyDirection2 = 0
        bossGravity = 1
        bossHP = 3
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        ' Undoes the width of 17 set for the explosion image.
        picShot.Width = 10
        direction = 0
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        timGame.Enabled = False
        lblStart.Visible = True

        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBananaKillerMovingLeftDown
        animationGravity = 1

        timBananaThrow.Enabled = False
        shootingAnimation = False
        timPepperExplode.Enabled = False
        MsgBox("you won!")

        ' The 5 points are paid only on the first win, guarded by the saved flag. The seed is paid
        ' on every win.
        If My.Settings.achDisapear5 = False Then
            My.Settings.achDisapear5 = True
            My.Settings.points += 5
            MsgBox("you got 5 points!")
        End If
        My.Settings.seeds += 1

        MsgBox("You got 1 seed!")
        ' The form is hidden rather than closed, so its state (already reset above) remains for a
        ' later Show.
        Me.Hide()
        lvlExtraBoss3.Show()

    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' The level form is closed and the menu shown.
        Me.Close()
        fMenu.Show()
    End Sub

    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick

        ' Each throw restarts the shot from the banana, even if one is still flying, by resetting
        ' shotRange and position. It starts 20 px below the banana's top, 10 px inside its leading
        ' edge.
        shotDirection = looking
        shotRange = 0
        picShot.Top = picBanana.Top + 20
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If
        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        shooting = 1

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
        ' The timer disables itself after one tick, so each Space press releases exactly one shot
        ' and unblocks input.
        timBananaThrow.Enabled = False
        shootingAnimation = False

    End Sub

    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        ' timDie resets the same state as the win path but re-enables timGame right away, so play
        ' resumes without the start label. It also cancels a pending explosion.
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = 0
        enemyDirection = 1
        enemyDirection2 = 0
        bossGravity = 1
        bossHP = 3
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        timPepperExplode.Enabled = False
        picShot.Width = 10

        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1

        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = True
    End Sub
End Class
