''' <summary>
''' Runs a longer level with three pickles: picEnemy1 stays in place and throws apples, picEnemy2
''' moves up and down between the two floors, and picEnemy3 patrols between pnlBorder1 and
''' picSpike2. The banana walks, flips and throws peppers as in the first level but without wall
''' sticking, and it can also fire seeds, which use up My.Settings.seeds. timGame's tick moves
''' everything and tests every hit. timEnemyShoot and timEnemyShooting pass control back and forth
''' to make picEnemy1 wind up and release an apple, while timPepperExplode and timPepperExplode2
''' clear enemy 1 or enemy 3 after an explosion. Death and win both restore the start positions
''' saved in Form1_Load, and a win opens lvl12.
''' </summary>
Public Class lvl11
    ''' <summary>
    ''' This is the heading of picEnemy3: 1 moves it right and any other value moves it left. Both
    ''' resets set it to 2, matching the left-facing image they restore.
    ''' </summary>
    Dim enemyDirection As Integer
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    Dim direction As Integer = 0
    ''' <summary>
    ''' A down flip runs only from 2 and ends with 1 on picFloor1; an up flip runs only from 1 and
    ''' ends with 2 on picFloor2.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts pepper ticks at 4 px each until it equals My.Settings.range.
    ''' </summary>
    Dim shotRange As Integer = 0
    Dim e1PX As Integer
    Dim e1PY As Integer
    Dim shotDirection As Integer = 1
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    Dim animationGravity As Integer = 1
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' True while an apple is flying; enemyShotRange counts its ticks up to 66.
    ''' </summary>
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    Dim e2PX As Integer
    Dim e2PY As Integer
    ''' <summary>
    ''' A value of 1 moves picEnemy2 down, as Top grows, until it touches picFloor1. A value of 2
    ''' moves it up until it touches picFloor2.
    ''' </summary>
    Dim enemy2Direction As Integer = 1
    ''' <summary>
    ''' The seed mirrors the pepper: a flight flag, a tick count limited by the same range setting,
    ''' and a direction that follows facing only while no seed is flying.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    Dim e3PX As Integer
    Dim e3PY As Integer

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key is ignored while timGame is stopped, which covers the start screen, the death
        ' pause and the time after a win.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' An Up press during a downward flip is dropped, so a flip cannot be
                        ' reversed halfway.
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
                        ' The image changes only when starting to walk or turning, so held-key
                        ' repeats leave the running image alone.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A pepper or seed already in flight keeps its own direction; only idle
                        ' ones follow the turn.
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
                    ' While the pepper overlaps enemy 1 or enemy 3, Space is ignored. During the
                    ' explosion the pepper sits on the enemy, so a new throw cannot replace it.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Or picShot.Bounds.IntersectsWith(picEnemy3.Bounds) Then
                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Throwing stops walking. The throw pose holds until
                                ' timBananaThrow launches the pepper.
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

    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        'enemy move
        If picEnemy3.Bounds.IntersectsWith(pnlBorder1.Bounds) = True Then
            enemyDirection = 1
            picEnemy3.Image = My.Resources.pickle_moveRightUp
        End If
        If picEnemy3.Bounds.IntersectsWith(picSpike2.Bounds) = True Then
            enemyDirection = 2
            picEnemy3.Image = My.Resources.pickle_moveLeftUp
        End If

        ' Enemy 3 freezes while the pepper overlaps it, so the explosion stays on it until
        ' timPepperExplode2 lifts it away.
        If enemyDirection = 1 Then
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) = True Then
            Else
                picEnemy3.Left += 1
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) = True Then
            Else
                picEnemy3.Left -= 1
            End If
        End If

        ' The apple flies left at 3 px per tick for 66 ticks (198 px), then is parked at Top 0.
        If enemyShoot = True Then
            picApple.Left -= 3
            enemyShotRange += 1
            If enemyShotRange = 66 Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If
        'enemy 2 move

        If enemy2Direction = 1 Then
            ' picEnemy2 moves 1 px per tick whatever happens. Neither the pepper nor a seed
            ' removes it; a seed only stops on it.
            picEnemy2.Top += 1
            If picEnemy2.Bounds.IntersectsWith(picFloor1.Bounds) = True Then
                enemy2Direction = 2
            End If
        ElseIf enemy2Direction = 2 Then
            picEnemy2.Top -= 1
            If picEnemy2.Bounds.IntersectsWith(picFloor2.Bounds) = True Then
                enemy2Direction = 1
            End If
        End If
        'gravity
        If movingDown = 1 Then
            ' Flips end only at the floors, because this level has no wall test. onWall is only
            ' ever set to 0 here.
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
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' The banana steps My.Settings.speed px per tick toward the held direction.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
            If onWall = 1 Then

            End If
        End If
        'bannana shot and hit
        If shooting = 1 Then
            ' The pepper moves 4 px per tick, so a range setting of 50 would carry it 200 px
            ' before it is parked at Top 0.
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
            ' Hitting enemy 1 also disables both throw timers, so no new apple is thrown. An apple
            ' already in flight keeps going until its 66 ticks end.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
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
            ' Enemy 3 shows a die image by its heading and is removed by timPepperExplode2. If the
            ' pepper touches both enemies on one tick, both explosion timers start.
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) = True Then
                If enemyDirection = 1 Then
                    picEnemy3.Image = My.Resources.pickDieUp
                ElseIf enemyDirection = 2 Then
                    picEnemy3.Image = My.Resources.pickDieUp2
                End If
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                timPepperExplode2.Enabled = True
            End If
        End If
        ' The seed also moves 4 px per tick and ends after My.Settings.range ticks, exactly like
        ' the pepper.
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
            ' A seed removes enemy 1 at once, with no explosion, moving it to Top -100 and
            ' stopping its throw cycle.
            If picSeed.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
                picEnemy1.Image = My.Resources.pickDieDown
                timEnemyShoot.Enabled = False
                timEnemyShooting.Enabled = False
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy1.Top = -100
                picSeed.Visible = False
            End If
            ' Enemy 2 only absorbs the seed and is not harmed.
            If picSeed.Bounds.IntersectsWith(picEnemy2.Bounds) = True Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Visible = False
            End If
            ' A seed removes enemy 3 at once. The heading is reset to 2 so the left-moving state
            ' matches the image the resets restore.
            If picSeed.Bounds.IntersectsWith(picEnemy3.Bounds) = True Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy3.Top = -100
                enemyDirection = 2
                picSeed.Visible = False
            End If
        End If
        'death
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike3.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike4.Bounds) Then
            ' A spike death stops the game, the throw timer and the apple cycle. If enemy 1 was
            ' mid wind-up, its standing image is restored before the apple is parked at Top 0.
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

        ' Touching any of the three pickles or the flying apple kills the banana the same way a
        ' spike does.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy3.Bounds) Then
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


        'win

        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            ' A win restores all three pickles, both projectiles, the explosion timers and the
            ' throw cycle to their starting state, so lvl11 can be shown again fresh after
            ' lblStart is clicked.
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
            timPepperExplode.Enabled = False
            timPepperExplode2.Enabled = False
            picShot.Width = 10
            picBanana.Image = My.Resources.GBStandDownRight
            picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
            picEnemy3.Image = My.Resources.pickle_moveLeftUp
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
            ' MsgBox blocks until it is closed; then this level is hidden and lvl12 shown.
            MsgBox("you won!")
            Me.Hide()
            lvl12.Show()

            ' For a form named lvl11, Mid gives "11", and the string-plus-number conversion passes
            ' 12 to mdlLevel.update.
            mdlLevel.update(Mid(Name, 4, 2) + 1)
        End If

        ' The helper routines receive the banana, and the pepper paired with each finish box, on
        ' every tick, including the win tick.
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        ' autoKill receives the banana and picEnemy1 on every tick.
        autoKill(picBanana, picEnemy1)
    End Sub

    ''' <summary>
    ''' Walking stops only when the released key matches the current direction, so releasing Left
    ''' after turning right keeps the banana walking right.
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
            ' A seed fires when W is released, not when it is pressed, giving one seed per
            ' release. It needs at least one seed and spends one. mdlSeed.shooting gets the seed
            ' box, the banana and the facing before the flight flags are set.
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

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The start positions of all three pickles are captured before the first tick, so resets
        ' can undo the Top -100 removals.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        e3PX = picEnemy3.Left
        e3PY = picEnemy3.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        ' Gives the apple box its flying image once; later throws only move it and toggle its
        ' visibility.
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    Private Sub lblStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.Click

        timGame.Enabled = True

        ' Starting the level also starts enemy 1's throw cycle with the wind-up timer.
        timEnemyShoot.Enabled = True
        lblStart.Visible = False


    End Sub

    ''' <summary>
    ''' The label turns darker when pressed, lighter on hover, and back to dark gray when the mouse
    ''' leaves.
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
        ' The settings, including the seed count and points, are saved first because End stops the
        ' program at once.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        ' Top -100 takes enemy 1 out of reach until a reset restores e1PY. The pepper returns to
        ' its 10 px idle size and image.
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = False
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Leaves the level and shows the menu form fMenu.
        Me.Close()
        fMenu.Show()
    End Sub

    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        ' Places the pepper 20 px below the banana's top, 10 px inside its facing edge. Setting
        ' shooting to 1 makes the next game tick move it.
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
    ''' Restores every position, flag and image after a death, seeds included, but leaves the seed
    ''' count as it is. Then it restarts timGame and enemy 1's throw cycle without the start label.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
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

    ''' <summary>
    ''' The wind-up step shows the throwing image and hands over to timEnemyShooting. That timer's
    ''' interval is how long the pose lasts before the apple leaves.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickThrowAplThrowingDownLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub

    ''' <summary>
    ''' Releases the apple and hands back to timEnemyShoot, so the two timers alternate and each
    ''' throw is one wind-up followed by one release.
    ''' </summary>
    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' A new apple starts at enemy 1, 15 px below its top.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub


    Private Sub timPepperExplode2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode2.Tick
        ' Does for enemy 3 what timPepperExplode does for enemy 1: it moves the pickle to Top -100
        ' and returns the pepper to its idle state.
        picEnemy3.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode2.Enabled = False
    End Sub

End Class
