''' <summary>
''' Runs one game level as a Windows Forms screen: the player sprite (picBanana) walks left and
''' right, switches between a bottom and a top floor, throws a pepper shot and fires seeds, while
''' three enemies patrol and enemy1 throws apples. The key handlers only set shared state flags and
''' choose sprite images, and timGame_Tick reads those flags on every tick to move everything, test
''' collisions and decide death or victory. Delayed actions are chained through one-shot timers that
''' each do their work and then disable themselves: timBananaThrow launches the shot,
''' timPepperExplode and timPepperExplode2 clear a hit enemy, timDie restarts the level, and
''' timEnemyShoot and timEnemyShooting alternate to give enemy1 its throwing rhythm. Form1_Load
''' records the enemies' starting positions, and both timDie and the finish check restore them.
''' Clicking lblStart starts the loop, and reaching a finish resets the level and opens lvl7.
''' </summary>
Public Class lvl6
    ''' <summary>
    ''' Enemy3's walking direction: 1 moves it right, and any other value moves it left. It changes
    ''' only when enemy3 touches pnlBorder1 or picWall3.
    ''' </summary>
    Dim enemyDirection As Integer 'direction of enemy3
    ''' <summary>
    ''' Set to 1 while the banana is on its way from the bottom floor to the top floor. The tick
    ''' honours it only while bananaPlace = 1 and clears it on landing.
    ''' </summary>
    Dim movingUp As Integer = 0 'move up
    Dim movingDown As Integer = 0 'move down
    Dim direction As Integer = 0 'banana direction 1=right, 2=left, 0=no movement
    ''' <summary>
    ''' Tells which floor the banana belongs to. It is switched to the destination floor when the
    ''' banana lands, and switched back when the banana walks off a wall so that the trip can
    ''' resume.
    ''' </summary>
    Dim bananaPlace As Integer = 1 'vertical banana place 2=up 1=down
    Dim shooting As Integer = 0 'shot condition 1=shooting, 0=shoot okay
    Dim shotRange As Integer = 0 'range of shot
    Dim e1PX As Integer 'position of enemy1 x
    Dim e1PY As Integer 'position of enemy1 y
    Dim shotDirection As Integer = 1 'direction of shot 1=right, 2=left
    Dim looking As Integer = 1 ' direction of looking 1=right, 2=left
    Dim myPosX As Integer 'position of banana x
    Dim myPosY As Integer 'position of banana y
    ''' <summary>
    ''' 1 while the banana rests on top of a wall and so overlaps it. This stops the horizontal wall
    ''' rollback from pinning the banana, and it lets walking off the wall restart the fall.
    ''' </summary>
    Dim onWall As Integer = 0 'banana on wall?
    Dim animationGravity As Integer = 1 'banana's gravity 1=down, 2=up
    ''' <summary>
    ''' True between pressing Space and the first tick of timBananaThrow. While it is set, the arrow
    ''' keys and Space are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean 'banana shooting animation on?
    Dim enemyShoot As Boolean 'enemy1 shooting?
    Dim enemyShotRange As Integer 'range of enemy1's shot
    Dim e2PX As Integer 'enemy2 x coordinates
    Dim e2PY As Integer 'enemy2 y coordinates
    Dim enemy2Direction As Integer = 1 'enemy2's direction of movement
    Dim seedShooting As Boolean = False 'banana seed shooting?
    Dim seedRange As Integer = 0 'range of banana's seed
    Dim seedDirection As Integer = 1 'direction of seed
    Dim e3PX As Integer 'enemy3 x coordinates
    Dim e3PY As Integer 'enemy3 y coordinates

    ''' <summary>
    ''' KeyDown only records what the player wants and picks a sprite; the actual movement happens
    ''' in timGame_Tick. Every key is ignored while timGame is stopped, for example before the start
    ''' or during the pause after a death.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (timGame.Enabled = True) Then 'if the timer is on
            Select Case e.KeyCode
                Case Keys.Up
                    ' Up is refused while a downward trip is still running, so this handler never
                    ' sets movingUp and movingDown together. Pressing Up while already on the top
                    ' floor sets the flag, but the tick clears it because bananaPlace is then 2.
                    If shootingAnimation = False Then
                        If movingDown <> 1 Then
                            movingUp = 1
                            ' animationGravity chooses the "Up" or "Down" sprite set for standing,
                            ' throwing and dying. It flips at once, even though the banana needs
                            ' several 5-pixel ticks to reach the other floor.
                            animationGravity = 2
                            ' A standing banana keeps the pose for its last facing (looking),
                            ' while a walking banana takes the pose for its current direction.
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
                    ' Mirror of the Up case: it starts a trip toward the bottom floor and is
                    ' refused while an upward trip is still running.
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
                    ' The image changes only when the banana starts walking or turns around, so
                    ' key auto-repeat while Left is held does not restart the animation on every
                    ' repeat.
                    If shootingAnimation = False Then
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot or seed already in flight keeps its own direction; only an idle
                        ' one takes the new facing.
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
                    ' Space is ignored while the exploding pepper still overlaps enemy1 or enemy3,
                    ' which lasts until timPepperExplode or timPepperExplode2 moves that enemy away
                    ' after 1800 ms.
                    If (picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Or picShot.Bounds.IntersectsWith(picEnemy3.Bounds)) Then
                    Else
                        ' A throw stops horizontal walking, locks the movement keys through
                        ' shootingAnimation, and shows the throw pose for the current gravity and
                        ' facing. The shot itself appears when timBananaThrow first ticks.
                        If (timGame.Enabled = True) Then
                            If shootingAnimation = False Then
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
                                ' timBananaThrow spawns the shot on its first tick and then
                                ' disables itself, so its interval is the delay between the throw
                                ' pose and the launch.
                                timBananaThrow.Enabled = True
                            End If
                        Else
                            'start game
                            timGame.Enabled = True
                            timEnemyShoot.Enabled = True
                            lblStart.Visible = False
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The main game loop runs in a fixed order: enemies, apple, banana vertical move, banana
    ''' horizontal move, pepper shot, seed, spike and enemy deaths, finish, then the achievement
    ''' helpers. Because the death and finish checks come after all movement, they see this tick's
    ''' positions.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        '--------------
        'enemy3 control
        '--------------

        If (picEnemy3.Bounds.IntersectsWith(pnlBorder1.Bounds)) Then 'direction of enemy3
            ' Enemy3 bounces between pnlBorder1 and picWall3, moving 1 pixel per tick, and each
            ' bounce swaps its walking image.
            enemyDirection = 1
            picEnemy3.Image = My.Resources.pickle_moveRightUp
        End If
        If (picEnemy3.Bounds.IntersectsWith(picWall3.Bounds)) Then
            enemyDirection = 2
            picEnemy3.Image = My.Resources.pickle_moveLeftUp
        End If

        If enemyDirection = 1 Then 'movement of enemy3
            ' Enemy3 is frozen while the exploding pepper overlaps it, so it stays under the
            ' explosion until timPepperExplode2 moves it off-screen.
            If (picShot.Bounds.IntersectsWith(picEnemy3.Bounds)) Then
            Else
                picEnemy3.Left = picEnemy3.Left + 1
            End If
        Else
            If (picShot.Bounds.IntersectsWith(picEnemy3.Bounds)) Then
            Else
                picEnemy3.Left = picEnemy3.Left - 1
            End If
        End If

        '--------------
        'enemy 1 shooting
        '--------------
        If enemyShoot = True Then 'enemy's apple shooting control
            ' The apple moves 3 pixels left per tick for at most 66 ticks, which is 198 pixels in
            ' all, unless it reaches picWall2 sooner.
            picApple.Left = picApple.Left - 3 'speed of apple
            enemyShotRange = enemyShotRange + 1 'range of apple
            If enemyShotRange = 66 Or picApple.Bounds.IntersectsWith(picWall2.Bounds) Then 'if apple gets to its range
                ' A spent apple is parked at Top 0 and hidden. Clearing enemyShoot stops this
                ' block from moving it until timEnemyShooting launches the next one.
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If

        '--------------
        'enemy2 control
        '--------------
        If enemy2Direction = 1 Then 'control of enemy2's movement
            ' Enemy2 patrols vertically at 1 pixel per tick: direction 1 raises Top until enemy2
            ' touches picWall2, and direction 2 lowers Top until it touches picFloor2.
            picEnemy2.Top = picEnemy2.Top + 1
            If (picEnemy2.Bounds.IntersectsWith(picWall2.Bounds)) Then
                enemy2Direction = 2
            End If
        ElseIf enemy2Direction = 2 Then
            picEnemy2.Top = picEnemy2.Top - 1
            If (picEnemy2.Bounds.IntersectsWith(picFloor2.Bounds)) Then
                enemy2Direction = 1
            End If
        End If
        '---------------
        'banana movement
        '---------------
        If movingDown = 1 Then 'control of down move
            ' The banana drops 5 pixels per tick while it belongs to the top floor. If Down is
            ' pressed on the bottom floor, bananaPlace is 1, so the else branch just clears the
            ' flag.
            If bananaPlace = 2 Then 'if banana's on the top floor
                picBanana.Top = picBanana.Top + 5
                onWall = 0 'banana is not on wall
                ' Landing on top of a wall ends the fall early. onWall is set so that the
                ' horizontal code knows the overlap is a floor to stand on and not a wall to
                ' bounce off.
                If (picBanana.Bounds.IntersectsWith(picWall1.Bounds)) Or (picBanana.Bounds.IntersectsWith(picWall2.Bounds)) Or (picBanana.Bounds.IntersectsWith(picWall3.Bounds)) Then
                    'banana hits a wall
                    onWall = 1 'it says that banana's on a wall so it won't fall down
                    movingDown = 0
                    ' bananaPlace is set to the destination floor at once, even on a wall. The
                    ' onWall block below flips it back if the banana walks off the wall.
                    bananaPlace = 1
                End If
                If (picBanana.Bounds.IntersectsWith(picFloor1.Bounds)) Then
                    'if it falls down
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else
                movingDown = 0
            End If
        End If
        If movingUp = 1 Then 'control of moving up
            ' Mirror of the downward move: the banana rises 5 pixels per tick from the bottom
            ' floor until it meets a wall or picFloor2.
            If bananaPlace = 1 Then 'if banana's on the bottom floor
                picBanana.Top = picBanana.Top - 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Or picBanana.Bounds.IntersectsWith(picWall3.Bounds) Then
                    'if it hits the wall
                    onWall = 1
                    movingUp = 0
                    bananaPlace = 2
                End If
                If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) Then
                    'if it gets to the top
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If
        End If

        If direction <> 0 Then 'if it's moving horizontally
            ' lblPlace holds the bounds from before this step. If the step runs into a wall, the
            ' banana snaps back to them and so stops at the wall's edge.
            lblPlace.Bounds = picBanana.Bounds 'then keep the last position (lblPlace = shadow of the banana)
            If direction = 1 Then 'moving direction of banana to right (+) or left (-)
                picBanana.Left = picBanana.Left + My.Settings.speed 'moving speed
            ElseIf direction = 2 Then
                picBanana.Left = picBanana.Left - My.Settings.speed
            End If
            'banana vs wall (if it hits...)
            If (picBanana.Bounds.IntersectsWith(picWall1.Bounds)) Or (picBanana.Bounds.IntersectsWith(picWall2.Bounds)) Or (picBanana.Bounds.IntersectsWith(picWall3.Bounds)) Then
                ' The rollback is skipped while standing on a wall, because the banana always
                ' overlaps that wall; without this check it could never walk along the wall's top.
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds 'game lets banana to go back to its last position (before the collision)
                End If
            End If
            ' Walking off a wall resumes the interrupted trip. For example, a banana falls from
            ' the top, lands on a wall and gets bananaPlace = 1; when it walks past the wall's
            ' end, bananaPlace goes back to 2 and movingDown = 1, so the vertical code finishes
            ' the fall on the next tick.
            If onWall = 1 Then
                If (picBanana.Bounds.IntersectsWith(picWall1.Bounds)) Or (picBanana.Bounds.IntersectsWith(picWall2.Bounds)) Or (picBanana.Bounds.IntersectsWith(picWall3.Bounds)) Then
                    'if it's on a wall, it can't fall down
                Else
                    If bananaPlace = 1 Then 'if it goes backward to the wall and falls down, program thinks it should be on the bottom floor
                        movingDown = 1
                        bananaPlace = 2
                    ElseIf bananaPlace = 2 Then
                        movingUp = 1
                        bananaPlace = 1
                    End If
                    onWall = 0 'now it says it's not on a wall so...
                End If
            End If
        End If

        '----------------------
        'banana's shot control
        '----------------------
        If shooting = 1 Then 'if banana shoots...
            ' The shot moves 4 pixels per tick and is spent after My.Settings.range ticks, so its
            ' reach is 4 × range pixels unless it hits something first.
            If shotDirection = 1 Then 'set direction of the shot (1=to right, 2=to left)
                picShot.Left = picShot.Left + 4
            Else
                picShot.Left = picShot.Left - 4
            End If
            shotRange = shotRange + 1 'range of shot...
            If shotRange = My.Settings.range Then 'if shot reaches its range
                shotRange = 0 'restarting range
                ' Every reset sets shotDirection back to the banana's facing, because the KeyDown
                ' handlers only change shotDirection while no shot is in flight.
                shotDirection = looking 'putting shot direction value to the same value of looking
                shooting = 0 'say program it can shoot again
                'reset shot
                picShot.Top = 0
                picShot.Visible = False
            End If
            'shot vs enemy 1 (it hits me...)
            If (picShot.Bounds.IntersectsWith(picEnemy1.Bounds)) Then
                picEnemy1.Image = My.Resources.pickDieDown
                timEnemyShoot.Enabled = False
                timEnemyShooting.Enabled = False
                shotRange = 0 'restart shot
                shotDirection = looking
                shooting = 0 'can shoot again
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                timPepperExplode.Enabled = True
            End If
            'shot vs enemy 3 (it hits me...)
            If (picShot.Bounds.IntersectsWith(picEnemy3.Bounds)) Then
                ' Enemy3's death image matches its walking direction. The explosion left in place
                ' also freezes enemy3 in the movement code above and blocks Space until
                ' timPepperExplode2 runs.
                If enemyDirection = 1 Then
                    picEnemy3.Image = My.Resources.pickDieUp
                ElseIf enemyDirection = 2 Then
                    picEnemy3.Image = My.Resources.pickDieUp2
                End If
                shotRange = 0 'restart shot
                shotDirection = looking
                shooting = 0 'can shoot again
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                timPepperExplode2.Enabled = True
            End If

            ' Any wall stops the shot before it reaches its range and makes it ready to throw
            ' again.
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) Or picShot.Bounds.IntersectsWith(picWall3.Bounds) Then
                shotRange = 0 'restart shot
                shotDirection = looking
                shooting = 0 'can shoot again
                'reset shot
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        '----------------------
        'seed shooting control
        '----------------------
        If seedShooting = True Then 'if banana shoot...
            ' The seed flies at the same speed and range as the shot: 4 pixels per tick for
            ' My.Settings.range ticks.
            If seedDirection = 1 Then 'set direction of the shot (1=to right, 2=to left)
                picSeed.Left = picSeed.Left + 4
            Else
                picSeed.Left = picSeed.Left - 4
            End If
            seedRange = seedRange + 1 'range of shot...
            If seedRange = My.Settings.range Then 'if shot reaches its range
                seedRange = 0 'restarting range
                seedDirection = looking 'putting shot direction value to the same value of looking
                seedShooting = False 'say program it can shoot again
                'reset seed
                picSeed.Top = 0
                picSeed.Visible = False
            End If
            'seed vs enemy 1 (it hits me...)
            If (picSeed.Bounds.IntersectsWith(picEnemy1.Bounds)) Then
                picEnemy1.Image = My.Resources.pickDieDown
                timEnemyShoot.Enabled = False
                timEnemyShooting.Enabled = False
                seedRange = 0 'restart shot
                seedDirection = looking
                seedShooting = False 'can shoot again
                picEnemy1.Top = -100
                picSeed.Visible = False
            End If
            'seed vs enemy2 (it hits pickle with gravity)
            If (picSeed.Bounds.IntersectsWith(picEnemy2.Bounds)) Then
                seedRange = 0 'restart shot
                seedDirection = looking
                seedShooting = False 'can shoot again
                picEnemy2.Top = -100
                ' Enemy2 is set to direction 2, which keeps lowering its Top, so it drifts further
                ' up rather than back down toward the play area.
                enemy2Direction = 2
                picSeed.Visible = False
            End If
            'seed vs enemy3
            If (picSeed.Bounds.IntersectsWith(picEnemy3.Bounds)) Then
                seedRange = 0 'restart shot
                seedDirection = looking
                seedShooting = False 'can shoot again
                picEnemy3.Top = -100
                enemyDirection = 2
                picSeed.Visible = False
            End If
            'reset seed
            If picSeed.Bounds.IntersectsWith(picWall1.Bounds) Or picSeed.Bounds.IntersectsWith(picWall2.Bounds) Or picSeed.Bounds.IntersectsWith(picWall3.Bounds) Then
                seedRange = 0 'restart shot
                seedDirection = looking
                seedShooting = False 'can shoot again
                'reset shot
                picSeed.Top = 0
                picSeed.Visible = False
            End If
        End If

        '--------------
        'banana vs spike
        '--------------
        If (picBanana.Bounds.IntersectsWith(picSpike1.Bounds)) Then 'banana falls on spike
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
            'set banana's outlook and kill banana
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
        '--------------------
        'banana hits the enemy
        '--------------------
        If (picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy3.Bounds)) Then 'banana hits an enemy or the apple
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

        '--------------------
        'banana hits the finish
        '--------------------
        If (picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds)) Then ' If banana finishes - set everything to default
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
            picEnemy3.Top = e3PY
            picEnemy3.Left = e3PX
            shotRange = 0
            shooting = 0
            picShot.Top = 0
            picShot.Visible = False
            direction = 0
            bananaPlace = 1
            movingDown = 0
            movingUp = 0
            shotDirection = 1
            enemyDirection = 2
            looking = 1
            picBanana.Left = 12
            picBanana.Top = 295
            timGame.Enabled = False
            lblStart.Visible = True
            picBanana.Image = My.Resources.GBStandDownRight
            picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
            picEnemy3.Image = My.Resources.pickle_moveLeftUp
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            timPepperExplode.Enabled = False
            timPepperExplode2.Enabled = False
            picShot.Width = 10
            picShot.Image = My.Resources.r_h_c_p_s
            timEnemyShoot.Enabled = False
            timEnemyShooting.Enabled = False
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False
            seedRange = 0
            seedDirection = looking
            seedShooting = False
            picSeed.Top = 0
            picSeed.Visible = False
            ' MsgBox blocks until the player dismisses it. timGame is already disabled at that
            ' point, so no further ticks run on this form.
            MsgBox("you won!")
            Me.Hide()
            lvl7.Show()
            ' The level number comes from the form's name: for a name of "lvl6", Mid takes the
            ' fourth character "6", and adding 1 gives 7.
            mdlLevel.update(Mid(Me.Name, 4, 1) + 1)
        End If

        '--------------------
        'achivments
        '--------------------
        achivments(picBanana)
        ' These helpers are called on every tick after all movement and collision handling, so
        ' they receive this tick's final positions.
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        autoKill(picBanana, picEnemy1)

    End Sub

    ''' <summary>
    ''' Releasing an arrow stops walking only if that arrow matches the current direction, so
    ''' releasing Left after already switching to Right keeps the banana walking right.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If (timGame.Enabled = True) Then 'if the timer is on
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
            ' W fires a seed when it is released, and only while My.Settings.seeds is above zero.
            ' Each seed uses up one from that setting, which is saved only when lblClose calls
            ' My.Settings.Save.
            If e.KeyCode = Keys.W Then
                If My.Settings.seeds > 0 Then
                    ' mdlSeed.shooting receives the seed, the banana and the facing before the
                    ' flight flags are set; from then on the tick moves picSeed by seedDirection.
                    mdlSeed.shooting(picSeed, picBanana, looking)
                    seedDirection = looking
                    seedRange = 0
                    seedShooting = True
                    My.Settings.seeds -= 1
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' The designer positions of the three enemies are stored once here. timDie and the finish
    ''' check copy them back to respawn enemies that were moved to Top -100 or walked away.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'enemies positions
        e1PX = picEnemy1.Left 'taking default values (for respawn)
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        e3PX = picEnemy3.Left
        e3PY = picEnemy3.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation 'for using on laptop
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    ''' <summary>
    ''' lblStart is the start control: it runs the main loop and begins enemy1's throw cycle by
    ''' enabling timEnemyShoot.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' lblStart_MouseDown, MouseEnter and MouseLeave only shade the label as hover and press
        ' feedback; none of them start the game.
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub
    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' The settings, including the seed count, are saved first, because End then terminates the
        ' whole application at once.
        My.Settings.Save()
        End 'close the game with saving data
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' A one-shot timer fired by a shot hit on enemy1. It moves enemy1 off-screen, returns the shot
    ''' to its normal 10-pixel width and image, parks it at Top 0 and hidden, and then stops itself.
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
        ' The level form is closed and fMenu is shown in its place.
        Me.Close()
        fMenu.Show()
    End Sub

    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        ' The shot spawns 20 pixels below the banana's top edge: 10 pixels in from the banana's
        ' right edge when facing right, or from its left edge when facing left. It then flies in
        ' the facing direction.
        shotDirection = looking
        shotRange = 0
        'set shot position
        picShot.Top = picBanana.Top + 20
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If
        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        shooting = 1 'say that i'm shooting a shot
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
        ' Disabling the timer makes it one-shot. Clearing shootingAnimation unlocks the keys, but
        ' direction stays 0, so the banana stands still until an arrow key is pressed again.
        timBananaThrow.Enabled = False
        shootingAnimation = False
    End Sub

    ''' <summary>
    ''' A one-shot timer started by a death. It restores every enemy, shot, seed and banana state to
    ''' its starting value, with the banana back at (12, 295), and then restarts timGame and
    ''' timEnemyShoot directly, so play resumes without pressing lblStart.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY 'I am alive... Reset program and reset positions
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
        picEnemy3.Top = e3PY
        picEnemy3.Left = e3PX
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = 0
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        enemyDirection = 2
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        onWall = 0
        timPepperExplode.Enabled = False
        timPepperExplode2.Enabled = False
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        picEnemy3.Image = My.Resources.pickle_moveLeftUp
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
    End Sub

    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        ' timEnemyShoot and timEnemyShooting alternate: each enables the other and disables
        ' itself. This one shows enemy1's throwing pose, and the other one throws the apple.
        ' Disabling both, as a hit on enemy1 or a death does, ends the cycle.
        picEnemy1.Image = My.Resources.pickThrowAplThrowingDownLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub

    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' The apple is launched 15 pixels below enemy1's top edge, at enemy1's left edge. Enemy1
        ' then returns to its standing pose and the wait for the next throw begins.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub

    Private Sub timPepperExplode2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode2.Tick
        ' Does for enemy3 what timPepperExplode does for enemy1: it moves enemy3 off-screen,
        ' restores the shot to its normal size and image, and stops itself.
        picEnemy3.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode2.Enabled = False
    End Sub
End Class
