Public Class lvl13
    Dim enemyDirection As Integer
    ''' <summary>
    ''' movingUp and movingDown are 0/1 flags for a gravity flip in progress. While one is set,
    ''' timGame moves the banana 5 px per tick. KeyDown will not start one flip while the other is
    ''' still set.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Walking state: 0 standing, 1 right, 2 left. timGame moves the banana sideways only while
    ''' this is nonzero. Space sets it back to 0, so the banana stops for a throw.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' The side the banana rests on: 1 is the picFloor1 side, reached by moving down, and 2 is the
    ''' picFloor2 side, reached by moving up. A flip only takes steps while the banana is still on
    ''' the side it is leaving.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while the pepper is travelling. The pepper's movement and all of its collision tests in
    ''' timGame run only while this is 1.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts the ticks the pepper has flown. The pepper is removed when this equals
    ''' My.Settings.range, so its reach is 4 px times that setting; for example, a range of 50 gives
    ''' 200 px.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Start positions of the three enemies. Load captures them, and timDie and the finish path
    ''' restore them. Shields are also put back at their enemy's start Top.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    ''' <summary>
    ''' Direction of the pepper, 1 right and 2 left, using the same values as looking. It is only
    ''' updated while no pepper is flying, so turning does not steer a pepper already thrown.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Facing, 1 right and 2 left. It keeps its value when direction returns to 0, so standing
    ''' poses, throws and seeds use the last way walked.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' Set to 1 when a flip ended against a wall instead of a floor. Horizontal movement then
    ''' treats touching the wall as standing on it, not as bumping into it.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Chooses the Down (1) or Up (2) sprite set. It changes as soon as a flip key is accepted,
    ''' before the body has started moving.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from the moment Space is pressed until timBananaThrow fires. In that window, all
    ''' movement keys and further throws are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' Apple in flight for enemy 1, with a companion field for enemy 3. The range counts ticks, so
    ''' 66 ticks at 3 px per tick gives 198 px of travel before the apple expires.
    ''' </summary>
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    Dim enemyShoot2 As Boolean
    Dim enemyShotRange2 As Integer
    Dim e2PX As Integer
    Dim e2PY As Integer
    Dim e3PX As Integer
    Dim e3PY As Integer
    Dim enemy2Direction As Integer = 1
    ''' <summary>
    ''' Seed projectile state. It mirrors the pepper fields, but a seed is fired by releasing W and
    ''' uses up one of My.Settings.seeds.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    ''' <summary>
    ''' Energy ball leg: 1 left, 2 down, 3 right, 4 up. Any other value, such as the 5 set when
    ''' enemy 2 is killed, matches no movement branch, so the ball stays where it was parked.
    ''' </summary>
    Dim energyBallDirection As Integer = 1

    ''' <summary>
    ''' Every key is ignored while timGame is off. That covers the start screen, the pause after a
    ''' death and the moment after the finish.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' A flip cannot be reversed mid-air: Up is refused while a downward flip
                        ' is still running.
                        If movingDown <> 1 Then
                            movingUp = 1
                            ' The sprite switches to the Up set at once, while the body only
                            ' starts moving on the next timGame tick.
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
                    End If
                Case Keys.Down
                    If shootingAnimation = False Then
                        ' Mirror of the Up case: Down is refused while an upward flip is running.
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
                        ' The image is only reassigned when the banana was not already walking
                        ' left. This stops key auto-repeat from setting the same image again on
                        ' every repeat.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A pepper or seed already in flight keeps its own direction. Only an idle
                        ' projectile takes on the new facing.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        If seedShooting = False Then
                            seedDirection = 2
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
                        If seedShooting = False Then
                            seedDirection = 1
                        End If
                        looking = 1
                    End If
                Case Keys.Space
                    ' Throwing is ignored while the pepper still overlaps enemy 1 or enemy 3 is
                    ' exploding. That happens during the explosion, when picShot is left in place.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Or timPepperExplode2.Enabled Then
                        Exit Sub
                    End If
                    If timGame.Enabled = True Then
                        If shootingAnimation = False Then
                            ' Throwing stops walking and locks input. The pepper is not created
                            ' here; timBananaThrow creates it after its interval, which leaves the
                            ' throw pose on screen for that time.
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
                        timEnemyShoot.Enabled = True
                        lblStart.Visible = False
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' This is the main loop. Each tick it moves the energy ball, the apples, the banana, the
    ''' pepper and the seed in that order, then tests for death and the finish. All speeds are per
    ''' tick, so this timer's interval sets the pace of the whole level.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        'Energy Ball
        If picEnergyBall.Bounds.IntersectsWith(pnlBorder1.Bounds) = True And energyBallDirection <> 2 Then
            energyBallDirection = 2
        ElseIf picEnergyBall.Bounds.IntersectsWith(picFloor1.Bounds) = True And energyBallDirection <> 3 Then
            energyBallDirection = 3
        ElseIf picEnergyBall.Bounds.IntersectsWith(pnlBorder2.Bounds) = True And energyBallDirection <> 4 Then
            energyBallDirection = 4
        ElseIf picEnergyBall.Bounds.IntersectsWith(picFloor2.Bounds) = True And energyBallDirection <> 1 Then
            energyBallDirection = 1
        End If

        ' At 5 px per tick the ball cycles left, down, right, up, and each leg ends at the
        ' obstacle that starts the next one.
        If energyBallDirection = 1 Then
            picEnergyBall.Left -= 5
        ElseIf energyBallDirection = 2 Then
            picEnergyBall.Top += 5
        ElseIf energyBallDirection = 3 Then
            picEnergyBall.Left += 5
        ElseIf energyBallDirection = 4 Then
            picEnergyBall.Top -= 5
        End If
        'end Energy Ball

        If enemyShoot = True Then
            picApple.Left -= 3
            enemyShotRange += 1

            ' Apple 1 expires only on range. Apple 2 below also expires on touching picWall1. An
            ' expired apple is hidden and parked at Top 0 until its enemy throws again.
            If enemyShotRange = 66 Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If

        If enemyShoot2 = True Then
            picApple2.Left -= 3
            enemyShotRange2 += 1

            If enemyShotRange2 = 66 Or picApple2.Bounds.IntersectsWith(picWall1.Bounds) Then
                enemyShotRange2 = 0
                enemyShoot2 = False
                picApple2.Top = 0
                picApple2.Visible = False
            End If
        End If

        'timer tick
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                picBanana.Top += 5
                ' onWall is cleared on every step, so it only reflects what the banana touched on
                ' this tick.
                onWall = 0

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

        ' Mirror of the downward flip: the banana moves up 5 px per tick until it reaches a wall
        ' or picFloor2.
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

        If direction <> 0 Then
            ' lblPlace keeps a copy of the bounds before the step, so a blocked move can be undone
            ' exactly.
            lblPlace.Bounds = picBanana.Bounds

            If direction = 1 Then
                ' The step size comes from My.Settings.speed; a setting of 3 moves the banana 3 px
                ' per tick.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If

            ' Walking into a wall while not standing on one restores the saved bounds. This is how
            ' walls block sideways movement.
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If

            ' Walking off a wall the banana stood on resumes the interrupted flip. A banana that
            ' landed on a wall while falling down has bananaPlace 1, so it is set back to 2 with
            ' movingDown, and the downward branch carries on next tick.
            If onWall = 1 Then
                If Not (picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds)) Then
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

        'pepper shoot
        If shooting = 1 Then
            ' The pepper moves 4 px per tick. The tests below run in order, and each one sees what
            ' the earlier ones changed; for example, a pepper that expires on range is parked at
            ' Top 0 before the hit tests run.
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

            ' A pepper hit does not remove enemy 1 at once. The shot stops where it is, widens to
            ' 17 px and shows the exploding image. After its interval, timPepperExplode removes
            ' the enemy and resets the shot. Both of the enemy's throw timers are stopped here.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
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

            ' Same sequence for enemy 3, with its own throw timers; timPepperExplode2 ends it.
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) Then
                picEnemy3.Image = My.Resources.pickDieUp2
                timEnemyShoot2.Enabled = False
                timEnemyShooting2.Enabled = False
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                timPepperExplode2.Enabled = True
            End If

            ' Walls absorb the pepper and return it to its idle, hidden state.
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If

            ' Hitting a shield moves the shield off screen to Top -100 and uses up the pepper.
            ' Reset paths put the shield back at its enemy's start Top.
            If picShot.Bounds.IntersectsWith(picShield.Bounds) Then
                picShield.Top = -100
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If

            If picShot.Bounds.IntersectsWith(picShield2.Bounds) Then
                picShield2.Top = -100
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        'seed shoot
        If seedShooting = True Then
            ' The seed moves like the pepper and shares My.Settings.range. Unlike the pepper, it
            ' kills at once with no explosion delay, parking the enemy at Top -100.
            If seedDirection = 1 Then
                picSeed.Left += 4
            Else
                picSeed.Left -= 4
            End If
            seedRange += 1

            If seedRange = My.Settings.range Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If

            If picSeed.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                picEnemy1.Image = My.Resources.pickDieDown
                timEnemyShoot.Enabled = False
                timEnemyShooting.Enabled = False
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy1.Top = -100
                picSeed.Visible = False
            End If

            ' Enemy 2 gets no death image. Killing it also parks the energy ball off screen and
            ' sets direction 5, so the ball stops moving.
            If picSeed.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy2.Top = -100
                enemy2Direction = 2
                picSeed.Visible = False
                picEnergyBall.Top = -100
                energyBallDirection = 5
            End If

            If picSeed.Bounds.IntersectsWith(picEnemy3.Bounds) Then
                picEnemy3.Image = My.Resources.pickDieDown
                timEnemyShoot2.Enabled = False
                timEnemyShooting2.Enabled = False
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy3.Top = -100
                picSeed.Visible = False
            End If

            If picSeed.Bounds.IntersectsWith(picWall1.Bounds) Or picSeed.Bounds.IntersectsWith(picWall2.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If

            If picSeed.Bounds.IntersectsWith(picShield.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picShield.Top = -100
                picSeed.Visible = False
            End If

            If picSeed.Bounds.IntersectsWith(picShield2.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picShield2.Top = -100
                picSeed.Visible = False
            End If
        End If

        ' Death freezes the game. timGame and the throw timers stop, and an enemy caught mid-throw
        ' is put back in its standing pose. Both apples are cleared, the banana gets the death
        ' sprite matching its gravity and facing, and timDie restores the level after its
        ' interval.
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike3.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            timEnemyShoot2.Enabled = False
            If timEnemyShooting.Enabled Then
                picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
                timEnemyShooting.Enabled = False
            End If
            If timEnemyShooting2.Enabled Then
                picEnemy3.Image = My.Resources.pickThrowAplStandUpLeft
                timEnemyShooting2.Enabled = False
            End If
            enemyShotRange = 0
            enemyShoot = False
            enemyShotRange2 = 0
            enemyShoot2 = False
            picApple.Top = 0
            picApple.Visible = False
            picApple2.Top = 0
            picApple2.Visible = False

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

        ' Touching any enemy, either apple or the energy ball runs the same death sequence as the
        ' spikes. If both tests pass on one tick, the second run sets the same values again.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Or
            picBanana.Bounds.IntersectsWith(picEnergyBall.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy3.Bounds) Or picBanana.Bounds.IntersectsWith(picApple2.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            timEnemyShoot2.Enabled = False
            If timEnemyShooting.Enabled Then
                picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
                timEnemyShooting.Enabled = False
            End If
            If timEnemyShooting2.Enabled Then
                picEnemy3.Image = My.Resources.pickThrowAplStandUpLeft
                timEnemyShooting2.Enabled = False
            End If
            enemyShotRange = 0
            enemyShoot = False
            enemyShotRange2 = 0
            enemyShoot2 = False
            picApple.Top = 0
            picApple.Visible = False
            picApple2.Top = 0
            picApple2.Visible = False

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

        'if goes trough finish banana wins
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Then
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
            picEnemy3.Top = e3PY
            picEnemy3.Left = e3PX
            picShield.Top = e1PY
            picShield2.Top = e3PY
            picEnergyBall.Top = 45
            picEnergyBall.Left = 280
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
            timGame.Enabled = False
            lblStart.Visible = True
            picBanana.Image = My.Resources.GBStandDownRight
            picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
            picEnemy3.Image = My.Resources.pickThrowAplStandUpLeft
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            timEnemyShoot.Enabled = False
            timEnemyShoot2.Enabled = False
            timEnemyShooting.Enabled = False
            timEnemyShooting2.Enabled = False
            timPepperExplode.Enabled = False
            timPepperExplode2.Enabled = False
            picShot.Width = 10
            enemyShotRange = 0
            enemyShoot = False
            enemyShotRange2 = 0
            enemyShoot2 = False
            picApple.Top = 0
            picApple.Visible = False
            picApple2.Top = 0
            picApple2.Visible = False
            seedRange = 0
            seedDirection = looking
            seedShooting = False
            picSeed.Top = 0
            picSeed.Visible = False
            MsgBox("you won!")
            Me.Hide()
            lvl14.Show()
            ' For a form Name such as lvl13, Mid(Name, 4, 2) gives "13", so update receives 14.
            mdlLevel.update(CDbl(Mid(Me.Name, 4, 2)) + 1)
        End If

        ' These are called on every tick with the banana, the pepper, the finish and enemy 1.
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        autoKill(picBanana, picEnemy1)

    End Sub

    ''' <summary>
    ''' Releasing an arrow key only stops walking if that key matches the current direction. So
    ''' releasing Left while already walking right changes nothing.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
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

            ' Seeds fire when W is released, and only while stock remains. The count is kept in
            ' My.Settings, which lblClose saves before exiting.
            If e.KeyCode = Keys.W Then
                If My.Settings.seeds > 0 Then
                    ' mdlSeed.shooting is given the seed, the banana and the facing. The fields
                    ' below then start the flight from tick zero in the facing direction.
                    mdlSeed.shooting(picSeed, picBanana, looking)
                    seedRange = 0
                    seedDirection = looking
                    seedShooting = True
                    My.Settings.seeds -= 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records where the designer placed each enemy before anything moves. timDie and the finish
    ''' path depend on these values to put enemies and shields back.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        e3PX = picEnemy3.Left
        e3PY = picEnemy3.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    ''' <summary>
    ''' Starting turns on the game loop and both enemy throw cycles. The throw cycles then keep
    ''' alternating by themselves until something stops them.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        timEnemyShoot2.Enabled = True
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

    ''' <summary>
    ''' Save writes My.Settings, such as the seed count, before End terminates the application.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.Click
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Fires once, because it disables itself. It ends the explosion by removing enemy 1 and
    ''' returning the pepper to its idle width, image and parking spot.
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
        ' Closing this level returns the player to fMenu.
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' Second half of a throw, fired once. It places the pepper 20 px below the banana's Top and 10
    ''' px inside the edge it faces. For example, facing right with Left 12 and Width w, the pepper
    ''' starts at Left 12 + w - 10. It then restores the standing pose and unlocks input.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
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
        timBananaThrow.Enabled = False
        shootingAnimation = False
    End Sub

    ''' <summary>
    ''' Fires once after a death. It puts the banana back at Left 12, Top 295 on side 1 facing
    ''' right. Enemies and shields return to their captured positions, the energy ball to Left 280,
    ''' Top 45, and the pepper and seed go idle. Unlike the finish path, it then restarts the game
    ''' loop and both throw cycles.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
        picEnemy3.Top = e3PY
        picEnemy3.Left = e3PX
        picShield.Top = e1PY
        picShield2.Top = e3PY
        picEnergyBall.Top = 45
        picEnergyBall.Left = 280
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
        timPepperExplode2.Enabled = False
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight
        picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
        picEnemy3.Image = My.Resources.pickThrowAplStandUpLeft
        animationGravity = 1
        seedRange = 0
        seedDirection = looking
        seedShooting = False
        picSeed.Top = 0
        picSeed.Visible = False
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        timEnemyShoot2.Enabled = True
    End Sub

    ''' <summary>
    ''' Enemy 1's throw cycle. This timer shows the throwing pose and hands over to
    ''' timEnemyShooting, whose tick launches the apple and hands back, so the two timers alternate
    ''' and one apple is thrown per full cycle.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickThrowAplThrowingUpLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub

    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' The apple starts at the enemy's Left, 15 px below its Top. timGame then moves it left 3
        ' px per tick.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub

    ''' <summary>
    ''' Same as timPepperExplode, but it removes enemy 3.
    ''' </summary>
    Private Sub timPepperExplode2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode2.Tick
        picEnemy3.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode2.Enabled = False
    End Sub

    ''' <summary>
    ''' Enemy 3's throw cycle, following the same two-timer pattern as enemy 1 but using picApple2.
    ''' </summary>
    Private Sub timEnemyShoot2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot2.Tick
        picEnemy3.Image = My.Resources.pickThrowAplThrowingUpLeft
        timEnemyShooting2.Enabled = True
        timEnemyShoot2.Enabled = False
    End Sub

    Private Sub timEnemyShooting2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting2.Tick
        ' Apple 2 starts at enemy 3's Left, 15 px below its Top, and moves left 3 px per tick in
        ' timGame.
        picApple2.Top = picEnemy3.Top + 15
        picApple2.Left = picEnemy3.Left
        picApple2.Visible = True
        enemyShoot2 = True
        picEnemy3.Image = My.Resources.pickThrowAplStandUpLeft
        timEnemyShooting2.Enabled = False
        timEnemyShoot2.Enabled = True
    End Sub
End Class
