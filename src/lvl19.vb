''' <summary>
''' Runs one level of a side-scrolling game: the player (picBanana) walks left and right on the
''' floor (picFloor1) or the ceiling (picFloor2), flips between them, and throws a shot (picShot) or
''' a seed (picSeed). Key events only set flags, such as direction, movingUp/movingDown and
''' shootingAnimation. The timGame tick does all movement, collision and win/loss checks each frame.
''' One-shot timers add delays: timBananaThrow releases the shot, timPepperExplode clears a hit
''' enemy, and timDie resets the level. timEnemyShoot and timEnemyShooting hand control back and
''' forth so that picEnemy1 throws picApple repeatedly. Form1_Load must record the start positions
''' before any reset can restore them.
''' </summary>
Public Class lvl19
    Dim enemyDirection As Integer
    ''' <summary>
    ''' movingUp and movingDown are 0/1 flags for a flip in progress. The tick clears them when the
    ''' player lands, or at once if the player is already on the target surface.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Horizontal state: 0 is standing, 1 is walking right, 2 is walking left. Shooting forces it
    ''' to 0.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' 1 means the player is on the lower surface (picFloor1) and 2 means the upper surface
    ''' (picFloor2). A flip is only allowed away from the current surface.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    '------------------------------
    Dim shooting As Integer = 0
    ''' <summary>
    ''' shotRange counts ticks of shot flight. The shot ends when it equals My.Settings.range.
    ''' </summary>
    Dim shotRange As Integer = 0
    '------------------------------
    Dim e1PX As Integer
    Dim e1PY As Integer
    ''' <summary>
    ''' shotDirection is 1 for right and 2 for left. It is only re-aimed while no shot is flying, so
    ''' a shot in the air keeps its course when the player turns.
    ''' </summary>
    Dim shotDirection As Integer = 1
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' onWall is 1 after a flip ended on picWall1. It lets the player overlap the wall, and walking
    ''' off it starts a fall to the opposite side.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' animationGravity is 1 for the down-facing sprites and 2 for the up-facing ones. Every sprite
    ''' choice branches on it together with looking.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' shootingAnimation is True between Space and the timBananaThrow tick. It blocks movement keys
    ''' and a second throw meanwhile.
    ''' </summary>
    Dim shootingAnimation As Boolean
    '-------------------------------
    Dim enemyShoot As Boolean
    ''' <summary>
    ''' enemyShotRange counts apple ticks. At 3 px per tick and 66 ticks, the apple travels 198 px
    ''' left before it is hidden.
    ''' </summary>
    Dim enemyShotRange As Integer
    '-------------------------------
    Dim e2PX As Integer
    ''' <summary>
    ''' e2PX and e2PY hold the start position of picButtonSpike, read in Form1_Load and restored on
    ''' death or finish.
    ''' </summary>
    Dim e2PY As Integer
    ''' <summary>
    ''' 1 moves picButtonSpike down toward picFloor1 and 2 moves it up toward picWall1.
    ''' </summary>
    Dim enemy2Direction As Integer = 1
    '--------------------------------
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    '--------------------------------
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key is ignored while the game timer is stopped, that is, before start, during the
        ' death delay and after a win.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' A flip up cannot start while a flip down is still in progress, and the
                        ' reverse holds for Down. A flip therefore always completes before the
                        ' next one.
                        If movingDown <> 1 Then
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
                        ' The sprite is only reassigned when the player was standing or walking
                        ' the other way, so the repeated KeyDown of a held key does not keep
                        ' resetting the image.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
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
                    ' While the shot is still overlapping picEnemy1, during the explosion, Space
                    ' does nothing.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then

                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Throwing stops walking. The shot itself appears only when
                                ' timBananaThrow ticks, and that timer aims it with the looking
                                ' value it has then.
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
            End Select
        End If
    End Sub
    Private Sub timGame_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timGame.Tick
        If enemyShoot = True Then
            ' The apple always flies left, 3 px per tick, and parks at Top 0 when hidden. Top 0
            ' keeps its stale bounds out of the collision checks lower down.
            picApple.Left -= 3
            enemyShotRange += 1
            If enemyShotRange = 66 Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If
        '------------------------------------------
        If enemy2Direction = 1 Then
            picButtonSpike.Top += 1
            If picButtonSpike.Bounds.IntersectsWith(picFloor1.Bounds) Then
                enemy2Direction = 2
            End If
        ElseIf enemy2Direction = 2 Then
            picButtonSpike.Top -= 1
            If picButtonSpike.Bounds.IntersectsWith(picWall1.Bounds) Then
                enemy2Direction = 1
            End If
        End If
        '-------------------------------------------
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then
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
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then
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
            ' The bounds before the move are kept in lblPlace, so they can be put back if the step
            ' runs into the wall.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
            ' Walking into picWall1 from the floor undoes the step and acts as a solid wall. After
            ' a flip landed on the wall (onWall = 1), the overlap is allowed.
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If
            If onWall = 1 Then
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then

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
        '------------------
        If shooting = 1 Then
            ' The shot moves 4 px per tick. After My.Settings.range ticks without a hit, it is
            ' parked at Top 0 and hidden.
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
            ' A hit on picEnemy1 stops the enemy's throw cycle and switches the shot to a wider
            ' explosion image in place, still visible. timPepperExplode later removes the enemy
            ' and restores the shot.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then

                picEnemy1.Image = My.Resources.pickDieDown
                timEnemyShoot.Enabled = False
                timEnemyShooting.Enabled = False
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                timPepperExplode.Enabled = True
            End If
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' Hitting picButtonSpike is what opens the exit: the spike moves off-screen to Top
            ' -100 and both finish pictures drop into view at Top 45 and 295.
            If picShot.Bounds.IntersectsWith(picButtonSpike.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
                picFinish1.Top = 45
                picFinish2.Top = 295
                picButtonSpike.Top = -100
                enemy2Direction = 2
            End If
        End If
        '---------------
        If seedShooting = True Then
            ' The seed follows the same rules as the shot. Hitting picEnemy1 removes the enemy at
            ' once, with no explosion delay.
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
            If picSeed.Bounds.IntersectsWith(picButtonSpike.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picButtonSpike.Top = -100
                enemy2Direction = 2
                picSeed.Visible = False
                picFinish1.Top = 45
                picFinish2.Top = 295
            End If
            If picSeed.Bounds.IntersectsWith(picWall1.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
        End If

        '--------------------
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Then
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
        ' Contact with either enemy, the apple or the moving spike is handled the same way as
        ' touching picSpike1.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Or picBanana.Bounds.IntersectsWith(picButtonSpike.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Then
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
        ' Hitting picEnemy2 with the shot or the seed also kills the player, and the form
        ' background changes to an explosion image, which timDie clears.
        If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Or picSeed.Bounds.IntersectsWith(picEnemy2.Bounds) Then
            Me.BackgroundImage = My.Resources.GBZExplosion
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
        ' Reaching either finish restores the start state, then moves on to lvl20Boss4. lblStart
        ' is made visible again, so this form waits for a start click if it is shown later.
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picButtonSpike.Top = e2PY
            picButtonSpike.Left = e2PX
            picFinish1.Top = -100
            picFinish2.Top = -100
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
            seedRange = 0
            seedDirection = looking
            seedShooting = False
            picSeed.Top = 0
            picSeed.Visible = False
            MsgBox("you won!")
            Me.Hide()
            lvl20Boss4.Show()
            ' If Me.Name is lvl19, Mid takes characters 4 and 5, giving "19", and + with a number
            ' converts that text, so 20 is passed.
            mdlLevel.update(Mid(Me.Name, 4, 2) + 1)
        End If
        ' These calls run on every tick, including the tick in which the game timer was just
        ' disabled by a death or a win.
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        autoKill(picBanana, picEnemy1)
    End Sub
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If timGame.Enabled = True Then
            ' Walking only stops when the released key matches the current direction. Releasing
            ' Left while walking right therefore changes nothing.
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
            ' A seed is thrown when W is released, not when it is pressed, and only while
            ' My.Settings.seeds is positive. Each throw lowers that persisted count by one.
            If e.KeyCode = Keys.W Then
                If My.Settings.seeds > 0 Then
                    mdlSeed.shooting(picSeed, picBanana, looking)
                    seedDirection = looking
                    seedRange = 0
                    seedShooting = True
                    My.Settings.seeds -= 1
                End If
            End If
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The enemy and spike start positions are recorded here. timDie and the finish branch
        ' restore them, so they must be read before either runs.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picButtonSpike.Left
        e2PY = picButtonSpike.Top
        ' Both finish pictures start off-screen at Top -100 and only appear after picButtonSpike
        ' is hit.
        picFinish1.Top = -100
        picFinish2.Top = -100
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Starting enables both the game loop and the enemy throw cycle. timEnemyShoot then
        ' alternates with timEnemyShooting on its own.
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        lblStart.Visible = False
    End Sub
    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' The start label changes colour on hover, press and leave to act like a button.
        lblStart.BackColor = Color.Gray
    End Sub
    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub
    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub
    Private Sub lblClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings, including the seed count, are saved before End terminates the process, because
        ' End skips the normal form closing.
        My.Settings.Save()
        End
    End Sub
    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' One-shot timer: after the explosion is shown, picEnemy1 is moved off-screen and the shot is
    ''' restored to its normal width, image and parked position.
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
    ''' One-shot timer that releases the shot after the throw pose. It spawns 20 px below the
    ''' player's top, 10 px in from the right edge when facing right or from the left edge when
    ''' facing left, then restores the standing sprite and unblocks input.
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
    ''' One-shot timer that runs after a death. It resets positions, flags and sprites to the level
    ''' start, then restarts the game and the enemy cycle directly, without waiting for lblStart.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picButtonSpike.Top = e2PY
        picButtonSpike.Left = e2PX
        picFinish1.Top = -100
        picFinish2.Top = -100
        Me.BackgroundImage = Nothing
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
    ''' The first half of the enemy cycle shows the throwing pose and hands off to timEnemyShooting.
    ''' Its own interval sets the pause between throws.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickThrowAplThrowingDownLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub
    ''' <summary>
    ''' The second half launches an apple from picEnemy1's position, 15 px lower, and hands back to
    ''' timEnemyShoot. An apple still in flight is moved back to the enemy.
    ''' </summary>
    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub
End Class
