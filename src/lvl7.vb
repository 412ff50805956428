''' <summary>
''' Runs one level of a side-view game in which the player walks left and right, flips between a
''' lower and an upper floor, and throws a shot at two enemies while dodging spikes, enemies and a
''' thrown apple. timGame is the main loop: each tick it moves enemy 2, the apple, the player and
''' the shot, then checks for hits, death and reaching a finish. Key events only set the shared
''' state fields that the tick reads, such as direction, looking, movingUp, movingDown and
''' shootingAnimation. Timers that switch themselves off finish actions later: timBananaThrow
''' launches the shot, timPepperExplode and timPepperExplode2 remove a hit enemy, and timDie resets
''' the level after a death. timEnemyShoot and timEnemyShooting alternate to make enemy 1 throw.
''' Play begins once lblStart is clicked, and both death and finishing restore the start positions
''' saved at load.
''' </summary>
Public Class lvl7
    ''' <summary>
    ''' Enemy 2's walking direction, 1 right and 2 left. It starts at 0, which timGame_Tick treats
    ''' like 2, so enemy 2 walks left until it meets pnlBorder1.
    ''' </summary>
    Dim enemyDirection As Integer
    ''' <summary>
    ''' Set to 1 while the player flips up toward picFloor2, or resumes a flip that a wall
    ''' interrupted, and cleared by timGame_Tick on landing. The Up and Down keys each refuse to
    ''' start while the other flag is 1.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Horizontal movement: 0 standing, 1 right, 2 left. Throwing forces it to 0, so the player
    ''' stops while the throw plays.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' The floor the player rests on: 1 is picFloor1 below, 2 is picFloor2 above. A flip only runs
    ''' from the matching side, so pressing Up while already at 2 sets movingUp, and the next tick
    ''' just clears it.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while the shot is flying. timBananaThrow_Tick sets it, and it is cleared when the shot
    ''' runs out of range or hits an enemy or a wall.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts ticks of shot flight against My.Settings.range. The shot moves 4 pixels per tick, so
    ''' a range of 50 gives 200 pixels.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Starting positions of both enemies, captured in Form1_Load and copied back on death and on
    ''' finishing, because a hit enemy is moved to Top -100.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    Dim e2PX As Integer
    Dim e2PY As Integer
    ''' <summary>
    ''' Direction the shot flies, 1 right or 2 left. The arrow keys only change it while no shot is
    ''' flying, so a flying shot keeps its course when the player turns.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Facing, 1 right or 2 left. It chooses left or right sprites and is copied into shotDirection
    ''' when a shot is thrown or ends.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' 1 while the player rests against a wall that stopped a flip. While it is set, walking into
    ''' walls is not undone, and stepping clear of every wall resumes the interrupted flip.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Sprite set: 1 for the lower floor (Down images), 2 for the upper floor (Up images). The Up
    ''' and Down keys set it when a flip starts, not on landing.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from pressing Space until timBananaThrow fires. It blocks the movement keys and a
    ''' second throw during that time.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' True while enemy 1's apple is moving. timEnemyShooting_Tick sets it, and it is cleared after
    ''' 66 ticks, on reaching picWall3, or on death.
    ''' </summary>
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer

    ''' <summary>
    ''' Keys are only acted on while timGame runs. Each key sets state for timGame_Tick and picks a
    ''' sprite from direction, looking and animationGravity, and the tick does the actual moving.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'throwing
        'moving up
        'moving down
        'moving right
        'moving left
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' Refuses to start an upward flip while a downward one is still running.
                        If movingDown <> 1 Then
                            movingUp = 1
                            ' Switches to the Up sprite set right away, so sprites chosen during
                            ' the flip already match the target floor.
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
                        ' The sprite changes only when the player is not already walking left, so
                        ' repeated KeyDown events from a held key don't reassign the walking
                        ' image.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A flying shot keeps its direction; only the next shot will go left.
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
                    ' Space is ignored while the shot still overlaps enemy 1 or enemy 2, which lasts
                    ' until timPepperExplode or timPepperExplode2 fires and moves that enemy away.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Or picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Stops horizontal walking so the player throws in place.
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
                                ' The shot itself appears when timBananaThrow ticks, after the
                                ' throw sprite has shown for one interval.
                                timBananaThrow.Enabled = True
                            End If
                        Else
                            timGame.Enabled = True
                            timEnemyShoot.Enabled = True
                            lblStart.Visible = False
                        End If
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Order matters here: enemy 2 and the apple move first, then the gravity flips, then walking,
    ''' then the shot. The checks for death and finish come last, so they see this tick's positions.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        'flipping the enemy
        If picEnemy2.Bounds.IntersectsWith(pnlBorder1.Bounds) Then
            enemyDirection = 1
            picEnemy2.Image = My.Resources.pickle_moveRightDown
        End If
        If picEnemy2.Bounds.IntersectsWith(picWall3.Bounds) Then
            enemyDirection = 2
            picEnemy2.Image = My.Resources.pickle_moveLeftDown
        End If

        'enemy2 moving
        If enemyDirection = 1 Then
            ' Enemy 2 stands still while the shot overlaps it, which holds it in place during the
            ' explosion until timPepperExplode2 moves it away.
            If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Then
            Else
                picEnemy2.Left += 1
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Then
            Else
                picEnemy2.Left -= 1
            End If
        End If

        'enemy shooting
        If enemyShoot = True Then
            ' The apple moves left 3 pixels a tick and is dropped after 66 ticks (198 pixels) or
            ' on reaching picWall3. It is then parked hidden at Top 0.
            picApple.Left -= 3
            enemyShotRange += 1
            If enemyShotRange = 66 Or picApple.Bounds.IntersectsWith(picWall3.Bounds) Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If

        'gravity
        'moving down
        If movingDown = 1 Then
            ' A downward flip only runs from the upper floor, moving 5 pixels a tick until the
            ' player reaches picFloor1 or a wall. On a wall, bananaPlace already switches to 1 and
            ' onWall records the stop.
            If bananaPlace = 2 Then
                picBanana.Top = picBanana.Top + 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Or picBanana.Bounds.IntersectsWith(picWall3.Bounds) Then
                    onWall = 1
                    movingDown = 0
                    bananaPlace = 1
                End If
                If picBanana.Bounds.IntersectsWith(picFloor1.Bounds) Then
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else
                ' Down was pressed while already on the lower floor, so there is nothing to do and
                ' the request is dropped.
                movingDown = 0
            End If
        End If
        'moving up
        If movingUp = 1 Then
            ' Mirror of the downward flip: 5 pixels up per tick until picFloor2 or a wall.
            If bananaPlace = 1 Then
                picBanana.Top = picBanana.Top - 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Or picBanana.Bounds.IntersectsWith(picWall3.Bounds) Then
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

        'moving left to right
        If direction <> 0 Then
            ' lblPlace holds the bounds from before the step, so the step can be undone if it runs
            ' into a wall.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If

            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Or picBanana.Bounds.IntersectsWith(picWall3.Bounds) Then
                ' A step into a wall is undone, except while the player rests on a wall after a
                ' flip and already overlaps it.
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If
            ' Once a wall-stopped player walks clear of every wall, the flip resumes in its first
            ' direction. For example, an upward flip stopped by a wall left bananaPlace at 2, so
            ' this sets movingUp and puts bananaPlace back to 1, and the next tick keeps moving
            ' up.
            If onWall = 1 Then
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Or picBanana.Bounds.IntersectsWith(picWall3.Bounds) Then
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
        'shooting and collision and coords
        If shooting = 1 Then
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            'check to see if shot has travel maximum
            shotRange += 1
            ' The count is compared for equality right after it is incremented, so the shot ends
            ' on exactly the tick that reaches My.Settings.range.
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = 0
            End If
            'shote hitting first enemy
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
            'shot hitting second enemy
            If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                If enemyDirection = 1 Then
                    picEnemy2.Image = My.Resources.pickDieDown2
                ElseIf enemyDirection = 2 Then
                    picEnemy2.Image = My.Resources.pickDieDown
                End If
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                timPepperExplode2.Enabled = True
            End If
            'shot hitting something
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) Or picShot.Bounds.IntersectsWith(picWall3.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = 0
            End If
        End If
        'game over
        'spike
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
                timEnemyShooting.Enabled = False
            End If
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = 0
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
        'enemy
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
                timEnemyShooting.Enabled = False
            End If
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = 0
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
        'finish
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
            shotRange = 0
            shooting = 0
            picShot.Top = 0
            picShot.Visible = 0
            enemyDirection = 2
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
            picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
            picEnemy2.Image = My.Resources.pickle_moveLeftDown
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            timEnemyShoot.Enabled = False
            timEnemyShooting.Enabled = False
            timPepperExplode.Enabled = False
            timPepperExplode2.Enabled = False
            picShot.Width = 10
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = 0
            MsgBox("you won!")
            Me.Hide()
            lvl8.Show()
            ' Takes the fourth character of the form name, so "lvl7" gives "7", and adding 1
            ' converts it to the number 8 before it is passed to mdlLevel.update.
            mdlLevel.update(Mid(Me.Name, 4, 1) + 1)
        End If

        'achivments
        achivments(picBanana)
        ' achivment2Obj runs against both finish pictures on every tick, after the finish handling
        ' above.
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        'autoKill

        autoKill(picBanana, picEnemy1)

    End Sub
    ''' <summary>
    ''' Releasing an arrow key stops walking only if the player is still walking that way, so
    ''' releasing Left while walking right has no effect. The standing sprite follows
    ''' animationGravity.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If timGame.Enabled = True Then
            'resting from moving right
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
            'resting from moving left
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
    ''' <summary>
    ''' Captures the enemies' designer positions before play moves them; every reset copies them
    ''' back.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'saving coords for the enemys and banana
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        StartPosition = FormStartPosition.WindowsDefaultLocation
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub
    ''' <summary>
    ''' Starts the level: timGame runs movement and collisions, and timEnemyShoot begins enemy 1's
    ''' throw cycle.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        lblStart.Visible = False
    End Sub
    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' The three colour handlers make lblStart act like a button: gray while pressed, light
        ' gray on hover and dark gray after the mouse leaves.
        lblStart.BackColor = System.Drawing.Color.Gray
    End Sub
    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = System.Drawing.Color.LightGray
    End Sub
    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = System.Drawing.Color.DarkGray
    End Sub
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings are saved before End stops the whole application.
        My.Settings.Save()
        End
    End Sub
    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Runs once after enemy 1 is hit. It moves enemy 1 to Top -100, above the form's top edge, and
    ''' puts the shot back to its hidden, normal-width state. Moving the enemy ends the overlap that
    ''' makes Space do nothing.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picEnemy1.Top = -100
        picShot.Visible = 0
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = 0
    End Sub
    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closes this form and returns to fMenu.
        Me.Close()
        fMenu.Show()
    End Sub
    ''' <summary>
    ''' Launches the shot at the end of the throw animation. It starts 20 pixels below the player's
    ''' top, 10 pixels inside the front edge, and flies the way the player faces now.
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
        ' The timer turns itself off after one tick, and clearing shootingAnimation lets the
        ' movement keys work again.
        timBananaThrow.Enabled = False
        shootingAnimation = False
    End Sub
    'game over
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        ' Runs once after a death. It restores the enemies, the player (Left 12, Top 295, lower
        ' floor, facing right) and the shot, then restarts timGame and enemy 1's throw cycle.
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = 0
        enemyDirection = 2
        direction = 0
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        timPepperExplode.Enabled = False
        timPepperExplode2.Enabled = False
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight
        picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
        picEnemy2.Image = My.Resources.pickle_moveLeftDown
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
    End Sub
    ''' <summary>
    ''' timEnemyShoot and timEnemyShooting hand off to each other. This tick shows the throw sprite
    ''' and starts timEnemyShooting, whose tick releases the apple and restarts this one.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickThrowAplThrowingUpLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub
    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' The apple starts at enemy 1's left edge, 15 pixels down. A new throw moves it there even
        ' if an earlier apple is still flying.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub

    ''' <summary>
    ''' Same as timPepperExplode, but for enemy 2.
    ''' </summary>
    Private Sub timPepperExplode2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode2.Tick
        picEnemy2.Top = -100
        picShot.Visible = 0
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode2.Enabled = 0
    End Sub
End Class
