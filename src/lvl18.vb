''' <summary>
''' Runs one level as a timer-driven game on a form. The key handlers only set flags and sprites.
''' Each timGame tick then applies them: it moves the banana, flips it between the lower and upper
''' surface, advances its shot, steers the homing mine, moves the enemy's apple, and tests for death
''' or the finish. Throws and enemy attacks are two-step timer chains: timBananaThrow launches
''' picShot after the throw pose, and timEnemyShoot and timEnemyShooting alternate to pose the enemy
''' and release picApple. Death hands over to timDie, which restores the starting layout and
''' restarts play; reaching a finish restores the layout, then hides this form and shows lvl19.
''' </summary>
Public Class lvl18

    'Moving and gravity variables.
    Dim enemyDirection As Integer
    ''' <summary>
    ''' Set to 1 while the banana travels from the lower surface up to the upper one; the Up and
    ''' Down keys each refuse to start while the other flag is set.
    ''' </summary>
    Dim movingUp As Integer = 0
    ''' <summary>
    ''' Set to 1 for travel down from the upper surface; the tick only moves the banana when
    ''' bananaPlace is 2 and otherwise clears this flag at once.
    ''' </summary>
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' 0 standing, 1 walking right, 2 walking left; each tick moves the banana My.Settings.speed
    ''' pixels that way.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' 1 means the banana rests on the lower surface and 2 on the upper one; it decides which
    ''' vertical move the tick will carry out.
    ''' </summary>
    Dim bananaPlace As Integer = 1

    'Shooting variables.
    Dim shooting As Integer = 0
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Starting position of the enemy, captured at load so both reset paths can return it after the
    ''' explosion has moved it to Top -100.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    ''' <summary>
    ''' Direction of the shot in flight, 1 right and 2 left; it only follows looking when no shot is
    ''' flying, so turning does not steer a shot mid-air.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Which way the banana faces, 1 right and 2 left; it picks the left or right sprite and the
    ''' side the shot starts from.
    ''' </summary>
    Dim looking As Integer = 1

    'Postion variables.
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' 1 while the banana stands on picWall1 or picWall2 after landing on it vertically; while 0
    ''' the walls block sideways movement instead.
    ''' </summary>
    Dim onWall As Integer = 0

    'Animation variables.
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from Space until timBananaThrow fires; while True the arrow keys and further Space
    ''' presses start nothing new.
    ''' </summary>
    Dim shootingAnimation As Boolean

    'Shots that the enemy shoots.
    Dim enemyShoot As Boolean
    ''' <summary>
    ''' Ticks the apple has travelled; at 66 ticks of 3 px each, 198 px, it is removed.
    ''' </summary>
    Dim enemyShotRange As Integer

    'Level 17 variables.
    Dim homingVertical As Integer
    ''' <summary>
    ''' Per-tick steps of picHomingMine on each axis, each -1, 0 or 1.
    ''' </summary>
    Dim homingHorizontal As Integer

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys only act while timGame runs, so nothing moves before lblStart is clicked or during
        ' the pause after a death.
        If timGame.Enabled Then
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Up
                    If Not shootingAnimation Then
                        'Moving and gravity.
                        If Not movingDown = 1 Then
                            movingUp = 1
                            animationGravity = 2
                            'Cartoon (up).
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

                Case System.Windows.Forms.Keys.Down
                    If Not shootingAnimation Then
                        'Moving and gravity.
                        If Not movingUp = 1 Then
                            movingDown = 1
                            animationGravity = 1
                            'Cartoon (down).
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

                Case System.Windows.Forms.Keys.Left
                    If Not shootingAnimation Then
                        'Moving and gravity.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot already flying keeps its own direction; timBananaThrow_Tick and
                        ' the shot-end paths copy looking into shotDirection later.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        looking = 2
                    End If

                Case System.Windows.Forms.Keys.Right
                    If Not shootingAnimation Then
                        'Moving and gravity.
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

                Case System.Windows.Forms.Keys.Space
                    ' While the shot overlaps the enemy, which lasts through the explosion until
                    ' timPepperExplode moves the enemy away, Space does nothing, so a new throw
                    ' cannot replace the explosion image.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then

                    ElseIf timGame.Enabled Then
                        'If not doing a different animation.
                        If Not shootingAnimation Then
                            ' Throwing stops walking; the banana stays put until an arrow key is
                            ' pressed again.
                            direction = 0
                            shootingAnimation = True
                            'Gravity animations (down).
                            If animationGravity = 1 Then
                                If looking = 1 Then
                                    picBanana.Image = My.Resources.GBThrowDownRight
                                ElseIf looking = 2 Then
                                    picBanana.Image = My.Resources.GBThrowDownLeft
                                End If
                                'Gravity animations (up).
                            ElseIf animationGravity = 2 Then
                                If looking = 1 Then
                                    picBanana.Image = My.Resources.GBThrowUpRight
                                ElseIf looking = 2 Then
                                    picBanana.Image = My.Resources.GBThrowUpLeft
                                End If
                            End If
                            ' The shot itself is launched by timBananaThrow_Tick after that
                            ' timer's interval, so the throw pose shows first; a throw during a
                            ' flying shot reuses and repositions the same picShot.
                            timBananaThrow.Enabled = True
                        End If

                    Else
                        timGame.Enabled = True
                        lblStart.Visible = False
                    End If

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Each tick runs in a fixed order: homing mine, apple, vertical move, sideways move, shot,
    ''' death checks, finish check, then the module calls. Flags set by the keys or by walking off a
    ''' wall take effect here, some only on the next tick.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick

        'Level 17 function stuff.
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

        If enemyShoot Then
            'Moves the (fireball) out of the enemy's hand.
            picApple.Left -= 3

            'Makes the enemy stop shooting when the (fireball) is gone.
            enemyShotRange += 1
            If enemyShotRange = 66 Then
                enemyShotRange = 0
                enemyShoot = False
                ' Moving the apple to Top 0 matters because the death check tests picApple.Bounds
                ' whether or not the apple is visible.
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If

        'Moving down portals.
        If movingDown = 1 Then
            ' Moving down is only possible from the upper surface; from bananaPlace 1 the flag is
            ' dropped on the spot.
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0

                'Puts banana on floor.
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                    ' Landing on a wall both stops the fall and sets onWall, which the sideways
                    ' code uses to let the banana walk on the wall and to start a new vertical
                    ' move when it walks off.
                    onWall = 1
                    movingDown = 0
                    bananaPlace = 1
                End If

                'Puts banana on floor.
                If picBanana.Bounds.IntersectsWith(picFloor1.Bounds) Then
                    bananaPlace = 1
                    movingDown = 0
                End If

            Else : movingDown = 0
            End If
        End If

        'Moving up portals.
        If movingUp = 1 Then
            ' Mirror of the downward move: 5 px per tick upward until a wall or picFloor2 is
            ' touched.
            If bananaPlace = 1 Then
                picBanana.Top -= 5
                onWall = 0

                'Puts banana on floor.
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                    onWall = 1
                    movingUp = 0
                    bananaPlace = 2
                End If

                'Puts banana on floor.
                If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) Then
                    bananaPlace = 2
                    movingUp = 0
                End If

            Else : movingUp = 0
            End If
        End If

        'Moving portals.
        If direction <> 0 Then
            'Sets a place that the banana can go to not go called (onWall), that can be looped that is the picture boxes.
            lblPlace.Bounds = picBanana.Bounds
            'Changes direction of the banana.
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
            'Makes you cant go to (onWall).
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                ' While not standing on a wall, touching one undoes this tick's step by restoring
                ' the bounds saved in lblPlace just before the move.
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If
            'Stops it at (onWall).
            If onWall = 1 Then
                ' Once the banana walks off the wall it is sent back toward the other surface.
                ' From bananaPlace 1 it sets movingDown and bananaPlace 2, because the downward
                ' branch only runs when bananaPlace is 2; the upward case mirrors this, and the
                ' move starts next tick.
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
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

        'Shooting.
        If shooting = 1 Then
            'Makes shot move.
            If shotDirection = 1 Then
                ' 4 px per tick; with a range setting of 50, for example, the shot travels 200 px
                ' before it is removed.
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            'Makes the shot disappear.
            If shotRange = My.Settings.range Then
                shotRange = 0
                ' Copying looking here lets a turn made during flight apply to the next throw.
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            'Entities picked only.
            'Enemy 1.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                ' On a hit the shot stops moving but stays where it is, widened and swapped to the
                ' explosion image, and the enemy's throw timers stop; timPepperExplode later hides
                ' the shot and moves the enemy off-screen.
                picEnemy1.Image = My.Resources.pickDieUp2
                timEnemyShoot.Enabled = False
                timEnemyShooting.Enabled = False
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                timPepperExplode.Enabled = True
            End If
            'Extra shot stopping.
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) Then
                ' Walls stop the shot early with the same cleanup as running out of range.
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        'Death.
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Then
            ' Stopping timGame freezes the level; the apple is cleared and the enemy's pose
            ' restored if it was mid-throw, and timDie does the full reset after its interval.
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
                timEnemyShooting.Enabled = False
            End If
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False

            'Changes cartoon.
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

        'Death (extra part of a code).
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Or picBanana.Bounds.IntersectsWith(picHomingMine.Bounds) Then
            ' Same death handling as for spikes, here for touching the enemy, its apple or the
            ' homing mine.
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
                timEnemyShooting.Enabled = False
            End If
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False

            'Changes cartoon.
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

        'Won.
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            ' Restores the same starting layout as timDie_Tick, including the mine's fixed start
            ' at (241,177), but leaves timGame off and lblStart visible, so the hidden level waits
            ' to be started again.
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
            picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            timEnemyShoot.Enabled = False
            timEnemyShooting.Enabled = False
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False

            ' timGame is already off here, so no further game ticks run while this message box
            ' waits.
            MsgBox("you won!")
            Me.Hide()
            lvl19.Show()

            If My.Settings.helpBoxes = True Then
                MsgBox("To show the exit, you must shoot the Spike Button.")
            End If

            ' Takes two characters from the fourth position of the form's Name and adds one; for a
            ' name like lvl18 that is 18 + 1 = 19, passed to mdlLevel.update.
            mdlLevel.update(Mid(Me.Name, 4, 2) + 1)
        End If

        'achievments module.
        achivments(picBanana)
        'Achievments for level 18.
        achivment2Obj(picShot, picFinish1)
        ' These calls run on every tick, even one that has just ended in death or the win reset,
        ' since nothing above leaves the method early.
        achivment2Obj(picShot, picFinish2)

        'outOfScreen module.
        autoKill(picBanana, picEnemy1)
    End Sub
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Releasing an arrow only stops the banana if it is the key for the current direction, so
        ' letting go of Left while Right drives the banana has no effect.
        If timGame.Enabled Then
            'Changes cartoon stuff.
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
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captured before anything moves the enemy, for the death and win resets.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top

        'Positions the form to the current screen.
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation

        'Sets enemy apple.
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        ' Starting also arms the enemy's first throw, which comes after timEnemyShoot's interval.
        timEnemyShoot.Enabled = True
        lblStart.Visible = False
    End Sub
    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        lblStart.BackColor = Color.Gray
    End Sub
    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub
    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    'Top Bar.
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' End stops the whole application immediately, so settings are saved first.
        My.Settings.Save()
        End
    End Sub
    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        ' Ends the explosion begun when the shot hits the enemy: the enemy is parked at Top -100
        ' and the shot gets back its normal width and image. It disables itself, so it fires once
        ' per hit.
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
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        ' Fires once per throw. It places picShot 20 px below the banana's top and 10 px inside
        ' its leading edge, resets the range counter and sets shooting so the game tick moves it.
        ' Then it returns the banana to a standing pose and lets input through again.
        shotDirection = looking
        shotRange = 0
        picShot.Top = picBanana.Top + 20
        'Sets the banana in the right position.
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If

        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        shooting = 1
        'Animation stuffs (don't even care anymore).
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

        ' Runs once after a death and restores every position, flag and sprite to the level's
        ' start, including onWall. It then restarts timGame and timEnemyShoot itself, so play
        ' resumes without lblStart.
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
        onWall = 0
        timPepperExplode.Enabled = False
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False

        'Starts the game.
        timDie.Enabled = False
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
    End Sub

    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        ' First half of the enemy attack cycle: shows the throwing pose and hands over to
        ' timEnemyShooting, disabling itself so only one of the two timers runs.
        picEnemy1.Image = My.Resources.pickThrowAplThrowingDownLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub
    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' Releases the apple 15 px below the enemy's top at its left edge, where timGame_Tick
        ' moves it left. Re-enabling timEnemyShoot repeats the cycle until death, a hit or the win
        ' stops it.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub

End Class
