''' <summary>
''' Runs one game level on a Windows form: the player sprite walks left and right, flips between a
''' lower and an upper floor, throws a shot, and must reach a finish marker while avoiding spikes, a
''' patrolling enemy and a mine that chases it. Key handlers only set state fields and sprite
''' images, and the timGame tick applies all movement, collisions, deaths and the win. One-shot
''' timers handle delays: timBananaThrow launches the shot after the throw pose, timPepperExplode
''' removes the enemy after a hit, and timDie resets the level and restarts timGame. Nothing moves
''' until timGame is enabled by clicking lblStart.
''' </summary>
Public Class lvl17
    ''' <summary>
    ''' Starts at 0, and any value other than 1 sends the enemy left on the next tick; the tick sets
    ''' it to 1 at the left spike and to 2 at x = 409.
    ''' </summary>
    Dim enemyDirection As Integer
    ''' <summary>
    ''' movingUp and movingDown are set to 1 while a floor flip is in progress, and the tick clears
    ''' them when the sprite lands or is stopped by a wall.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' 0 means standing, 1 walking right, 2 walking left; the tick moves the sprite only when this
    ''' is not 0.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' 1 means the sprite belongs to the lower floor (picFloor1) and 2 to the upper floor
    ''' (picFloor2); a flip is only started from the matching side.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts ticks of shot travel, so the shot flies 4 times My.Settings.range pixels, for example
    ''' 200 pixels when range is 50.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Enemy start position, stored at load so a death or the win can put the enemy back.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' 1 faces right and 2 faces left; it picks the facing of each sprite image and the direction
    ''' of the next shot.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' Set to 1 when a flip was stopped against a wall, so the sprite may stay overlapping that
    ''' wall and finishes the flip once it walks clear.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' 1 selects the Down images and 2 the Up images, so the sprite keeps its upside-down look
    ''' while on the upper floor.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True between Space and the timBananaThrow tick; while set, arrow keys are ignored so the
    ''' throw pose is not replaced.
    ''' </summary>
    Dim shootingAnimation As Boolean
    Dim homingVertical As Integer
    Dim homingHorizontal As Integer
    ''' <summary>
    ''' Handles keys only while timGame runs. Up and Down each start a flip unless the opposite flip
    ''' is already running, Left and Right set the walking direction, and Space starts a throw.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' A standing sprite keeps its facing, while a walking one gets the
                            ' moving image for its current direction.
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
                        ' The image is changed only when turning or starting to walk, so holding
                        ' the key does not keep reassigning it on each key repeat.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot already in flight keeps its direction; the new facing is only
                        ' picked up once that shot ends.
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
                    ' Space does nothing while the shot overlaps the enemy, which is when the
                    ' explosion is showing.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Throwing stops the walk, so the sprite stands still until a
                                ' direction key is pressed again.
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
                                ' The shot itself only appears when this timer ticks, after the
                                ' throw pose has been shown.
                                timBananaThrow.Enabled = True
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
    ''' Each tick runs in a fixed order: the mine, the enemy, flips, walking, the shot, then death
    ''' and win checks against the new positions.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        ' The mine steps one pixel per axis toward the sprite's top-left corner; from (241, 177)
        ' toward a sprite at (12, 295) it moves to (240, 178).
        If picHomingMine.Left < picBanana.Left Then
            homingHorizontal = 1
        ElseIf picHomingMine.Left > picBanana.Left Then
            homingHorizontal = -1
        Else
            homingHorizontal = 0
        End If
        If picHomingMine.Top < picBanana.Top Then
            homingVertical = 1
        ElseIf picHomingMine.Top > picBanana.Top Then
            homingVertical = -1
        Else
            homingVertical = 0
        End If
        picHomingMine.Left += homingHorizontal
        picHomingMine.Top += homingVertical
        ' The enemy patrols between the left spike, where it turns right, and x = 409, where it
        ' turns left; it only steps one pixel, so it lands exactly on 409.
        If picEnemy1.Bounds.IntersectsWith(picSpike1.Bounds) Then
            enemyDirection = 1
            picEnemy1.Image = My.Resources.pickle_moveRightDown
        End If
        If picEnemy1.Left = 409 Then
            enemyDirection = 2
            picEnemy1.Image = My.Resources.pickle_moveLeftDown
        End If
        If enemyDirection = 1 Then
            ' The enemy is frozen while the shot overlaps it, which holds it in place during the
            ' explosion.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
            Else
                picEnemy1.Left += 1
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
            Else
                picEnemy1.Left -= 1
            End If
        End If
        If movingDown = 1 Then
            ' A downward flip only moves a sprite that belongs to the upper floor; otherwise the
            ' request is dropped at once.
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0
                ' Hitting a wall ends the flip early but still counts the sprite as on the lower
                ' floor, and onWall records that it is pinned there.
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                    onWall = 1
                    movingDown = 0
                    bananaPlace = 1
                End If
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
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                    onWall = 1
                    movingUp = 0
                    bananaPlace = 2
                End If
                If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) Then
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If
        End If
        ' lblPlace holds the bounds from before the step so the step can be undone.
        If direction <> 0 Then
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' For example, with a speed of 3 and Left at 100 the sprite moves to 103, and if
                ' that overlaps a wall while onWall is 0 it goes back to 100.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If
            ' Once a pinned sprite walks clear of the walls, the interrupted flip resumes in its
            ' first direction: bananaPlace is switched back so the flip's side check passes.
            If onWall = 1 Then
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                    'do nothing...
                Else
                    If bananaPlace = 1 Then
                        movingDown = 1
                        bananaPlace = 2
                    ElseIf bananaPlace = 2 Then
                        movingUp = 1
                        bananaPlace = 1
                    End If
                    onWall = 0
                End If
            End If
        End If
        ' The shot moves 4 pixels per tick, and each of its end cases sets shotDirection back to
        ' the current facing.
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
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' On a hit, shooting goes to 0 but the shot stays visible, widened to 17 as the
            ' explosion image, until timPepperExplode tidies it up.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                If enemyDirection = 1 Then
                    picEnemy1.Image = My.Resources.pickDieUp
                ElseIf enemyDirection = 2 Then
                    picEnemy1.Image = My.Resources.pickDieUp2
                End If
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                timPepperExplode.Enabled = True
            End If
            ' A wall stops the shot; moving it to Top 0 and hiding it keeps it out of later
            ' overlap checks.
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If
        ' Touching a spike stops the game and the throw timer, shows the death image for the
        ' current floor and facing, and leaves the reset to timDie.
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Then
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
        ' The enemy and the mine kill the same way as spikes.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picHomingMine.Bounds) Then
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
        ' Reaching either finish resets the same state as a death, but leaves timGame off and
        ' lblStart showing before moving to the next level.
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picHomingMine.Left = 241
            picHomingMine.Top = 177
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
            timPepperExplode.Enabled = False
            picShot.Width = 10
            timGame.Enabled = False
            lblStart.Visible = True
            picBanana.Image = My.Resources.GBStandDownRight
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            MsgBox("you won!")
            Me.Hide()
            lvl18.Show()
            ' With a form name such as lvl17, Mid(Name, 4, 2) yields "17", so 18 is passed on.
            mdlLevel.update(CInt(CDbl(Mid(Name, 4, 2)) + 1))
        End If
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        autoKill(picBanana, picEnemy1)
    End Sub
    ''' <summary>
    ''' Walking stops only when the released key matches the current direction, so releasing Left
    ''' while walking right has no effect.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.Right Then
                If direction = 1 Then
                    direction = 0
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownRight
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpRight
                    End If
                End If
            ElseIf e.KeyCode = Keys.Left Then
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
    End Sub
    ''' <summary>
    ''' Records the enemy's designer position so timDie and the win can restore it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
    End Sub
    ''' <summary>
    ''' The only handler here that starts timGame from the stopped state.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub
    ''' <summary>
    ''' The three mouse handlers give the label a pressed, hover and idle colour so it looks like a
    ''' button.
    ''' </summary>
    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        lblStart.BackColor = Color.Gray
    End Sub
    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub
    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub
    ''' <summary>
    ''' Settings are saved before End, which ends the whole program rather than only this form.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        My.Settings.Save()
        End
    End Sub
    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Runs once after a hit: moves the enemy to Top -100, out of the patrol and collision checks,
    ''' and puts the shot back to its normal width and image.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = False
    End Sub
    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        Me.Close()
        fMenu.Show()
    End Sub
    ''' <summary>
    ''' Fires once after the throw pose: the shot spawns 20 pixels below the sprite's top, 10 pixels
    ''' inside the edge it faces, then the standing image returns and the timer turns itself off.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        shotRange = 0
        ' Taking the facing here, not at the key press, lets a turn made during the pose still aim
        ' the shot.
        shotDirection = looking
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
        timBananaThrow.Enabled = False
        shootingAnimation = False
    End Sub
    ''' <summary>
    ''' Runs once after a death: puts the enemy, the mine, the shot and the sprite back to their
    ''' start positions and states, then restarts timGame.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picHomingMine.Left = 241
        picHomingMine.Top = 177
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
        ' Cleared here so a death while pinned to a wall does not carry that state into the next
        ' try.
        onWall = 0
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
