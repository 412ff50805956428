''' <summary>
''' A one-screen platform level in which the banana walks left and right, switches between the floor
''' and the ceiling, throws a shot at an enemy that paces back and forth, and dies on touching
''' spikes or the enemy. The key handlers only set integer flags and sprite images, and timGame_Tick
''' applies all movement, collisions, death and finish checks on every tick while the round runs. A
''' throw passes from KeyDown to timBananaThrow, which releases the shot, then to timGame_Tick,
''' which flies it, and on an enemy hit to timPepperExplode, which removes the enemy. A death stops
''' timGame and starts timDie, which resets the round and restarts timGame, while reaching the
''' finish resets the round, leaves timGame stopped and shows lvl3.
''' </summary>
Public Class lvl2
    'banana      | 12, 295, GBStandDownRight
    'pickle      | 41, 45
    'spike       | 323, 330
    'pepper      | 350, 344, r_h_c_p_s
    'enemy direction
    Dim enemyDirection As Integer
    'moving up
    Dim movingUp As Integer = 0
    'moving down
    Dim movingDown As Integer = 0
    'direction - 0 = nothing, 1 = right, 2 = left
    Dim direction As Integer = 0
    'place of the banana, 1 = down, 2 = up
    Dim bananaPlace As Integer = 1
    'shooting / shooting direction
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts the game ticks the current shot has flown and is compared with My.Settings.range, so
    ''' with 4 px per tick a range of 50 ends the shot after 200 px.
    ''' </summary>
    Dim shotRange As Integer = 0
    'enemy 1 position
    Dim e1PX As Integer
    ''' <summary>
    ''' e1PX and e1PY hold the enemy's start position, taken at Load, and are used to put it back
    ''' after a death or a win, since the explosion parks it at Top -100.
    ''' </summary>
    Dim e1PY As Integer
    ''' <summary>
    ''' 1 means the shot flies right and any other value means left; it follows the arrow keys only
    ''' while no shot is flying, so a shot in the air keeps its course.
    ''' </summary>
    Dim shotDirection As Integer = 1
    'looking - 1 = right, 2 = left
    Dim looking As Integer = 1
    'my position
    Dim myPosX As Integer
    Dim myPosY As Integer
    'on wall
    Dim onWall As Integer = 0
    ''' <summary>
    ''' 1 picks the standing-on-floor (down) sprite set and 2 the on-ceiling (up) set; it switches
    ''' as soon as Up or Down is pressed, before the move is finished.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from the Space press until the next timBananaThrow tick, and while it is True every
    ''' arrow key and a second throw are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean

    ''' <summary>
    ''' Only flags and images change here, and the actual movement happens in timGame_Tick; every
    ''' key is ignored while timGame is stopped, that is before Start and during the death pause.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        'if moving
        If timGame.Enabled = True Then
            'keys
            Select Case e.KeyCode

                'Jump
                Case Keys.Up
                    ' A jump is refused while the banana is falling, so the keys never set
                    ' movingUp and movingDown together; the tick then lifts the banana 5 px per
                    ' tick.
                    If shootingAnimation = False Then
                        'you can't jump while moving down
                        If movingDown <> 1 Then
                            movingUp = 1
                            ' The up sprite set is chosen at once, so the climb is already drawn
                            ' with the up images.
                            animationGravity = 2
                            'check direction and looking
                            If direction = 0 Then
                                'stand up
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
                    'Gravity
                Case Keys.Down
                    ' Mirrors the jump: Down is refused while rising, and the tick then lowers the
                    ' banana 5 px per tick.
                    If shootingAnimation = False Then
                        'you can't use Gravity while moving up
                        If movingUp <> 1 Then
                            movingDown = 1
                            animationGravity = 1
                            'check direction and looking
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

                    'left
                Case Keys.Left
                    If shootingAnimation = False Then
                        ' The image changes only when turning or starting from a standstill, so
                        ' repeated KeyDown events while already moving left do not restart the
                        ' walking image.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' The facing always updates, but shotDirection changes only when no shot
                        ' is in flight.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        looking = 2
                    End If

                    'right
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

                    'Space
                Case Keys.Space
                    ' Space does nothing while the shot overlaps the enemy, which covers the
                    ' explosion until timPepperExplode moves the enemy away.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then

                    Else
                        If timGame.Enabled Then
                            If shootingAnimation = False Then
                                ' Setting direction to 0 stops walking during the throw, and
                                ' walking resumes only on a new arrow KeyDown once
                                ' shootingAnimation is False again.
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
                                ' The next tick of timBananaThrow releases the shot and ends the
                                ' throw pose.
                                timBananaThrow.Enabled = True
                            End If
                        Else
                            timGame.Enabled = True
                            lblStart.Visible = False
                        End If
                    End If
                'end of keys
            End Select
        'not moving
        End If
    End Sub

    ''' <summary>
    ''' Each tick runs in this order: enemy, vertical move, horizontal move, shot, spikes, enemy
    ''' contact, finish, achievements, auto kill; a death or win earlier in the tick does not skip
    ''' the later steps.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick

        '-----enemy movement-----
        If picEnemy1.Left = 41 Then
            enemyDirection = 1
            picEnemy1.Image = My.Resources.pickle_moveRightUp
        End If
        If picEnemy1.Right = 271 Then
            enemyDirection = 2
            picEnemy1.Image = My.Resources.pickle_moveLeftUp
        End If
        ' While the shot overlaps the enemy the enemy holds still, so the explosion image stays on
        ' it.
        If enemyDirection = 1 Then
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then

            Else
                picEnemy1.Left += 1
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then

            Else
                picEnemy1.Left -= 1
            End If
        End If
        '-----end of enemy movement-----

        '------banana V movement---------
        'if Gravity used
        If movingDown = 1 Then
            'Gravity
            If bananaPlace = 2 Then
                ' bananaPlace 2 means the banana is on the upper surface, and gravity moves it 5
                ' px per tick until it touches floor1 or a wall; on a wall, onWall is set so the
                ' horizontal code lets it walk along the wall.
                picBanana.Top += 5
                'onWall
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) = True Then
                    onWall = 1
                    movingDown = 0
                    bananaPlace = 1
                End If
                If picBanana.Bounds.IntersectsWith(picFloor1.Bounds) = True Then
                    bananaPlace = 1
                    movingDown = 0
                End If
                'if you are already down
            Else
                ' Already down, so a Down press just clears the flag.
                movingDown = 0
            End If
        End If

        'if jump used
        If movingUp = 1 Then
            'jump
            If bananaPlace = 1 Then
                ' bananaPlace 1 means the banana is on the lower surface, and the jump lifts it 5
                ' px per tick until it touches floor2 or the top of a wall, which then counts as
                ' its upper surface.
                picBanana.Top -= 5
                'onWall
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) = True Then
                    onWall = 1
                    movingUp = 0
                    bananaPlace = 2
                End If
                If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) = True Then
                    bananaPlace = 2
                    movingUp = 0
                End If
                'if you jumped and hitting the ceiling
            Else
                ' Already up, so an Up press just clears the flag.
                movingUp = 0
            End If
        End If
        '------end of banana V movement---------

        '----banana H movement----
        If direction <> 0 Then
            'set place
            lblPlace.Bounds = picBanana.Bounds

            'real movement
            If direction = 1 Then
                ' Before this step the old bounds were copied into lblPlace, so a step into a wall
                ' can be undone below; the step size comes from My.Settings.speed.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If

            'onWall
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) = True Then
                ' The step is undone only when the banana is not standing on a wall, because a
                ' banana that landed on a wall overlaps it and would otherwise be unable to move
                ' at all.
                If onWall = 0 Then
                    'if not on wall
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If

            'check if banana got off wall

            If onWall = 1 Then
                'check if banana is hitting the wall
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) = True Then
                    'if hitting the wall
                Else
                    'if wall disappeared
                    If bananaPlace = 1 Then
                        ' Walking off the wall's edge: bananaPlace is flipped back so the vertical
                        ' code, which only acts from the opposite place, carries on the fall or
                        ' climb that the wall had stopped.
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
        '----end of banana movement----

        '------shot movement-----
        If shooting = 1 Then
            ' The shot moves 4 px per tick in shotDirection.
            If shotDirection = 1 Then
                'right
                picShot.Left += 4
            Else
                'left
                picShot.Left -= 4
            End If
            'check for range
            shotRange += 1
            If shotRange = My.Settings.range Then
                ' Assigning Nothing to an Integer gives 0; the shot is parked at Top 0, hidden,
                ' and aimed at the current facing for the next throw.
                shotRange = Nothing
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If

            'check for enemy
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
                'turning the enemy into a ghost
                If enemyDirection = 1 Then
                    ' The dying image matches the enemy's heading, and with enemyDirection 0 its
                    ' image is left as it is.
                    picEnemy1.Image = My.Resources.pickDieUp
                ElseIf enemyDirection = 2 Then
                    picEnemy1.Image = My.Resources.pickDieUp2
                End If
                shotRange = Nothing
                shotDirection = looking
                shooting = 0
                ' The explosion image is 17 px wide, and timPepperExplode restores the normal
                ' width of 10.
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                ' Clearing shooting stops the shot, but it stays visible over the enemy until
                ' timPepperExplode fires.
                timPepperExplode.Enabled = True

            End If
            'wall
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) = True Then
                ' A wall ends the shot the same way as running out of range.
                shotRange = Nothing
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If
        '------end of shot movement-----


        '-----touching spikes-----
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) = True Then
            ' Stopping timGame and any pending throw freezes the scene on the dying image until
            ' timDie resets the round; enemy contact below does the same.
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            If animationGravity = 1 Then
                'Gravity
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieDownLeft
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieDownRight
                End If
            ElseIf animationGravity = 2 Then
                'jump
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieUpLeft
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieUpRight
                End If
            End If
            timDie.Enabled = True
        End If
        '-----end of touching spikes----

        '-----touching pickle-----
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            If animationGravity = 1 Then
                'Gravity
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieDownLeft
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieDownRight
                End If
            ElseIf animationGravity = 2 Then
                'jump
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieUpLeft
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieUpRight
                End If
            End If
            timDie.Enabled = True
        End If
        '-----end of touching pickle-----

        '----if touching finish----
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then

            ' The same reset as timDie, except timGame stays off and lblStart is shown again, so
            ' this form is ready for a fresh start.
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            shotRange = Nothing
            shooting = 0
            picShot.Top = 0
            picShot.Visible = False
            direction = Nothing
            bananaPlace = 1
            movingDown = Nothing
            movingUp = Nothing
            shotDirection = 1
            looking = 1
            picBanana.Left = 12
            picBanana.Top = 295
            timGame.Enabled = False
            lblStart.Visible = True
            picBanana.Image = My.Resources.GBStandDownRight
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            timPepperExplode.Enabled = False
            picShot.Width = 10
            picShot.Image = My.Resources.r_h_c_p_s
            ' MsgBox waits for the player, and timGame is already stopped, so nothing moves behind
            ' it.
            MsgBox("you won!")
            Me.Hide()
            lvl3.Show()
            'level update
            mdlLevel.update(CInt(Mid(Name, 4, 1) + 1))
        End If
        '----end of touching finish----

        '----achivments----
        Call achivments(picBanana)
        ' The achievement calls run on every tick, including the tick in which the round ended
        ' above.
        Call achivment2Obj(picShot, picFinish1)
        Call achivment2Obj(picShot, picFinish2)
        '----end of achivments----

        '----auto kill----
        Call autoKill(picBanana, picEnemy1)
        '----end auto kill----
    End Sub

    ''' <summary>
    ''' The banana stands still only if the released key is the direction it is walking, so
    ''' releasing Right while walking left changes nothing.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        'If moving 
        If timGame.Enabled Then
            'if right released
            If e.KeyCode = Keys.Right Then
                If direction = 1 Then
                    direction = 0
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownRight
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpRight
                    End If
                End If
            End If

            'if left released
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
            'not moving
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'enemy position
        e1PX = picEnemy1.Left
        ' The start position is stored at Load, before any tick can move the enemy.
        e1PY = picEnemy1.Top

        ' Lets Windows choose where the window first opens.
        StartPosition = FormStartPosition.WindowsDefaultLocation
    End Sub
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Starts the round, since every key handler and all movement depend on timGame being
        ' enabled.
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub

    ''' <summary>
    ''' MouseDown, MouseEnter and MouseLeave only give the Start label pressed, hover and normal
    ''' colours.
    ''' </summary>
    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' End stops the whole application at once without the normal closing events of the open forms,
    ''' which is why the settings are saved just before it.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        'Closes the game, and saves the settings
        My.Settings.Save()
        End
    End Sub
    ''' <summary>
    ''' Only the window state changes, and the game timers keep running while the window is
    ''' minimized.
    ''' </summary>
    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        'Minimizes the game
        WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' The explosion ends after one interval: the enemy is moved to Top -100, off the screen, so no
    ''' shot or contact reaches it, and the shot goes back to its normal image and width, hidden at
    ''' Top 0.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = Nothing
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = False
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closing this form and showing fMenu returns the player to the menu.
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' A one-shot timer that disables itself at the end; it also places the shot again if one is
    ''' already flying, because it does not check shooting.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        shotDirection = looking
        ' The shot starts 20 px below the banana's top, 10 px inside the edge it faces, so with
        ' banana Right 50 a right throw starts at Left 40.
        picShot.Top = picBanana.Top + 20
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If
        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        ' The range count restarts at 0, and shooting set to 1 hands the shot to timGame_Tick.
        shotRange = 0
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

    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick

        ' Called once after a death, it puts the banana at 12, 295 facing right on the floor, puts
        ' the enemy back, clears the shot and every flag, then turns itself off and restarts
        ' timGame.
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        shotRange = Nothing
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = Nothing
        bananaPlace = 1
        movingDown = Nothing
        movingUp = Nothing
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
