''' <summary>
''' Runs one level of a side-view platform game on a Windows Forms form, driven by a main game timer
''' and several one-shot timers. The key handlers only set integer and boolean state flags and swap
''' sprites. timGame_Tick reads those flags on each tick to move the player, the thrown shot, the
''' seed, the three enemies, the apple and a bouncing spike, and then tests for collisions. A death
''' hands off to timDie, which restores the start positions recorded in Form1_Load and resumes play.
''' Reaching a finish resets the same state and opens the next form. Throwing and enemy firing are
''' split across timers that switch each other on and off, so the order in which they run matters.
''' </summary>
Public Class lvl24
    'moving
    Dim enemyDirection, movingUp As Integer
    ''' <summary>
    ''' movingDown is 1 while the player is crossing down, and the key handlers never let it be set
    ''' together with movingUp.
    ''' </summary>
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' direction is 0 when standing, 1 when walking right and 2 when walking left; timGame_Tick
    ''' moves the player sideways only when it is nonzero.
    ''' </summary>
    Dim direction As Integer = 0

    'banana
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' shooting is 1 while the shot is in flight. shotRange counts its ticks, and shotDirection
    ''' fixes its course, with 1 for right and 2 for left.
    ''' </summary>
    Dim shooting As Integer = 0
    Dim shotRange As Integer = 0
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' looking keeps the last horizontal facing, 1 for right and 2 for left. It picks the left or
    ''' right sprites and gives new shots and seeds their direction.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX, myPosY As Integer
    Dim onWall As Integer = 0

    'Gravity
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' shootingAnimation is True from a Space press until timBananaThrow fires, and while it is
    ''' True all movement keys are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean

    'enemy
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    Dim e1PX, e1PY As Integer

    'enemy 2
    Dim e2PX, e2PY As Integer
    Dim enemy2Direction As Integer = 2

    'seed
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1

    'enemy 3
    Dim e3PX, e3PY As Integer


    'Effect
    Dim freeze As Integer = 1

    'spikeEffect
    Dim spikeDirection As Integer = 2
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Keys do nothing while timGame is stopped, which means before lblStart is clicked and
        ' during a death or after a finish.
        If timGame.Enabled = True Then
            'moving
            If e.KeyCode = Keys.Up Then
                If shootingAnimation = False Then
                    ' Up is refused while the player is dropping, so a floor switch can't reverse
                    ' partway. It only has an effect on the lower floor, because timGame_Tick
                    ' clears movingUp when bananaPlace is 2.
                    If movingDown <> 1 Then
                        movingUp = 1
                        animationGravity = 2
                        ' A standing player takes the sprite that matches looking, and a walking
                        ' player takes the one that matches direction.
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
            ElseIf e.KeyCode = Keys.Down Then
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
            ElseIf e.KeyCode = Keys.Left Then
                If shootingAnimation = False Then
                    ' The walking image is swapped only when the player is not already walking
                    ' left, so auto-repeated KeyDown events while the key is held leave the
                    ' current image in place.
                    If direction = 0 Or direction = 1 Then
                        If animationGravity = 1 Then
                            picBanana.Image = My.Resources.GBMoveDownLeft
                        ElseIf animationGravity = 2 Then
                            picBanana.Image = My.Resources.GBMoveUpLeft
                        End If
                    End If
                    direction = 2
                    ' A shot or seed that is already in flight keeps its course; only an idle one
                    ' takes the new facing.
                    If shooting = 0 Then
                        shotDirection = 2
                    End If
                    If seedShooting = False Then
                        seedDirection = 2
                    End If
                    looking = 2
                End If

            ElseIf e.KeyCode = Keys.Right Then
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

                'shooting

            ElseIf e.KeyCode = Keys.Space Then
                ' No throw starts while the shot still overlaps enemy1.
                If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                ElseIf timGame.Enabled = True Then
                    If shootingAnimation = False Then
                        ' Throwing stops the player from walking. The shot itself appears only
                        ' when timBananaThrow ticks, and that tick also clears shootingAnimation.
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
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each tick is one frame, and every speed below is in pixels per tick. The spike, the enemies,
    ''' the apple, the player, the shot and the seed all move before any collision test, so the
    ''' tests see this tick's new positions.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick

        'button
        If spikeDirection = 1 Then
            picButtonSpike.Top -= 2
            If picButtonSpike.Bounds.IntersectsWith(picFloor2.Bounds) Then
                spikeDirection = 2
            End If
        ElseIf spikeDirection = 2 Then
            picButtonSpike.Top += 2
            If picButtonSpike.Bounds.IntersectsWith(picFloor1.Bounds) Then
                spikeDirection = 1
            End If
        End If

        'enemy 3

        If picEnemy3.Bounds.IntersectsWith(picSpike1.Bounds) Then
            enemyDirection = 1
            picEnemy3.Image = My.Resources.pickElitePickleMovingRightUp
        End If
        If picEnemy3.Left = e3PX Then
            enemyDirection = 2
            picEnemy3.Image = My.Resources.pickElitePickleMovingLeftUp
        End If
        If enemyDirection = 1 Then
            ' While the shot overlaps this enemy, it holds still for the tick.
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) Then

            Else
                picEnemy3.Left += 2
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) Then

            Else
                picEnemy3.Left -= 2
            End If
        End If

        'Moving Enemy 1 shot
        If enemyShoot = True Then
            picApple.Left -= 4
            enemyShotRange += 1
            If enemyShotRange = 100 Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If

        'Moving Enemy 2
        If enemy2Direction = 1 Then
            picEnemy2.Left += 2
            If picEnemy2.Left >= e2PX Then
                enemy2Direction = 2
                picEnemy2.Image = My.Resources.pickElitePickleMovingLeftDown
            End If
        ElseIf enemy2Direction = 2 Then
            picEnemy2.Left -= 2
            If picEnemy2.Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                enemy2Direction = 1
                picEnemy2.Image = My.Resources.pickElitePickleMovingRightDown
            End If
        End If

        ' The first enemy follows the player's height by 2 px per tick and never moves sideways
        ' here.
        If picBanana.Top > picEnemy1.Top Then
            picEnemy1.Top += 2
        ElseIf picBanana.Top < picEnemy1.Top Then
            picEnemy1.Top -= 2
        End If


        'banana gravity move
        If movingDown = 1 Then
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

        ' A climb is the mirror of the drop: it works only from the lower floor and moves 5 px per
        ' tick until the player touches picFloor2.
        If movingUp = 1 Then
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

        'moving banana
        If direction <> 0 Then
            ' lblPlace takes the player's bounds before this tick's step, so it trails the player
            ' by one move.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' The step is the speed minus freeze. If the speed were 5, the player would move 4
                ' px per tick until the freezer sets freeze to 0, and 5 px per tick after that.
                picBanana.Left += (My.Settings.speed) - freeze
            ElseIf direction = 2 Then
                picBanana.Left -= (My.Settings.speed) - freeze
            End If
        End If

        ' The shot flies 4 px per tick for My.Settings.range ticks. Each exit path below clears
        ' the flag and the counter so that the next throw starts fresh.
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
            ' Hitting the first or third enemy only removes the shot; neither enemy is moved here.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' Hitting the button spike parks the spike at Top -100, sets it climbing, and brings
            ' both finish pictures into view at Top 45 and 295, which opens the exit.
            If picShot.Bounds.IntersectsWith(picButtonSpike.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picButtonSpike.Top = -100
                spikeDirection = 1
                picShot.Visible = False
                picFinish1.Top = 45
                picFinish2.Top = 295
            End If
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        ' The seed follows the same rules as the shot, but it also stops on the second enemy,
        ' which the shot passes through.
        If seedShooting = True Then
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
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If

            If picSeed.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
            If picSeed.Bounds.IntersectsWith(picEnemy3.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
            If picSeed.Bounds.IntersectsWith(picButtonSpike.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picButtonSpike.Top = -100
                spikeDirection = 1
                picSeed.Visible = False
                picFinish1.Top = 45
                picFinish2.Top = 295
            End If
        End If
        'killing
        If (picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Or picBanana.Bounds.IntersectsWith(picButtonSpike.Bounds)) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            ' If the first enemy was in its wind-up, its standing image comes back and the cycle
            ' is cancelled, so no apple launches during the death.
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickEliteShooterStanding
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
        ' Touching any enemy or the apple gets the same death handling as touching a spike.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy3.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickEliteShooterStanding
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

        'Effect
        If picBanana.Bounds.IntersectsWith(picFreezer.Bounds) Then
            shotRange = 0
            shotDirection = looking
            shooting = 0
            picShot.Top = 0
            picShot.Visible = False
            picFreezer.Top = -100
            freeze = 0
        End If

        'finish
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
            picEnemy3.Top = e3PY
            picEnemy3.Left = e3PX
            picFreezer.Top = e2PY - 30
            picButtonSpike.Top = e3PY
            spikeDirection = 2
            picFinish1.Top = -100
            picFinish2.Top = -100
            freeze = 1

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
            picEnemy1.Image = My.Resources.pickEliteShooterStanding
            picEnemy3.Image = My.Resources.pickElitePickleMovingLeftUp
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            timEnemyShoot.Enabled = False
            timEnemyShooting.Enabled = False
            timDie.Enabled = False
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False
            seedRange = 0
            seedDirection = looking
            seedShooting = False
            picSeed.Top = 0
            picSeed.Visible = False
            MsgBox("you won!")

            Me.Hide()
            lvl25Boss5.Show()
            ' For a form whose Name is "lvl24", Mid(Me.Name, 4, 2) gives "24", so 25 is passed.
            ' CDbl throws if those two characters are not numeric.
            mdlLevel.update(CInt(CDbl(Mid(Me.Name, 4, 2)) + 1))
        End If

        ' These helpers run on every tick after the death and finish checks, including the tick on
        ' which timGame was just stopped.
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        autoKill(picBanana, picEnemy1)

    End Sub

    ''' <summary>
    ''' Releasing an arrow key stops walking only when it matches the current direction, so
    ''' releasing Right while walking left keeps the player moving.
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

            'SEED
            If e.KeyCode = Keys.W Then
                If My.Settings.seeds > 0 Then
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
    ''' The start positions are captured here before anything moves, and both timDie and the finish
    ''' rely on them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        e3PX = picEnemy3.Left
        e3PY = picEnemy3.Top

        ' The finish pictures wait above the form at Top -100 until the button spike is hit.
        picFinish1.Top = -100
        picFinish2.Top = -100
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        picApple.Image = My.Resources.pickAppleInTheAir

    End Sub
    ''' <summary>
    ''' This starts the main loop and the enemy's firing cycle. KeyDown ignores every key until it
    ''' runs.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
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


    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' The settings are saved before End, so the seed count survives. End then stops the
        ' program at once without closing its forms.
        My.Settings.Save()
        End

    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Runs once, then disables itself. It parks the first enemy above the form and restores the
    ''' shot's width of 10 and its normal image. timDie also turns this timer off.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes this level and shows the menu form.
    ''' </summary>
    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        Me.Close()
        fMenu.Show()
    End Sub


    ''' <summary>
    ''' Runs once per throw. It places the shot 20 px below the player's top and 10 px inside the
    ''' facing edge, starts its flight, restores the standing sprite and clears shootingAnimation so
    ''' the keys work again.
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
    ''' Runs after the death pause and restores the start state. It then turns timGame and
    ''' timEnemyShoot back on directly, so play resumes without a click on lblStart.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
        picEnemy3.Top = e3PY
        picEnemy3.Left = e3PX
        picFreezer.Top = e2PY - 30
        picButtonSpike.Top = e3PY
        spikeDirection = 2
        picFinish1.Top = -100
        picFinish2.Top = -100
        freeze = 1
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
        timPepperExplode.Enabled = False
        timPepperExplode2.Enabled = False
        picBanana.Image = My.Resources.GBStandDownRight
        picEnemy1.Image = My.Resources.pickEliteShooterStanding
        picEnemy3.Image = My.Resources.pickElitePickleMovingLeftUp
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

    ''' <summary>
    ''' timEnemyShoot and timEnemyShooting switch each other on. This one shows the wind-up image
    ''' and hands over to the other, which launches the apple and hands back, so together they form
    ''' a repeating firing cycle while play runs.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickEliteShooterShootingLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub

    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick

        ' The apple starts at the first enemy's left edge, 15 px below its top, and timGame_Tick
        ' moves it from there.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickEliteShooterStanding
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub

    ''' <summary>
    ''' Does the same as timPepperExplode, but parks the third enemy instead of the first.
    ''' </summary>
    Private Sub timPepperExplode2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode2.Tick
        picEnemy3.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode2.Enabled = False
    End Sub


End Class
