''' <summary>
''' A single game level that is driven by timers. Key handlers only set state flags: facing,
''' horizontal direction, vertical moves, and throw or seed launches. timGame_Tick reads those flags
''' every tick to move the banana, its shot, its seed and the three enemies, and then tests
''' collisions. A throw takes two steps: Space starts the throw animation and timBananaThrow, and
''' the shot launches on that timer's tick. Enemy1 fires apples as timEnemyShoot and
''' timEnemyShooting hand control back and forth. A death starts timDie, which resets the level and
''' resumes play. Reaching a finish resets the level and then opens lvl24.
''' </summary>
Public Class lvl23
    ''' <summary>
    ''' direction is 0 when standing, 1 when moving right and 2 when moving left. movingUp and
    ''' movingDown are 1 only while a floor-to-floor move is in progress. enemyDirection 1 moves
    ''' enemy3 right; any other value moves it left.
    ''' </summary>
    Dim enemyDirection, movingUp, movingDown, direction As Integer
    ''' <summary>
    ''' bananaPlace is 1 on picFloor1 and 2 on picFloor2. A vertical move runs only from the
    ''' opposite floor and changes this value when it arrives.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' shooting is 1 while picShot is in flight. shotRange counts the ticks of that flight up to
    ''' My.Settings.range.
    ''' </summary>
    Dim shooting As Integer = 0
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Enemy1's design-time position, captured on Load and restored on every death or win reset.
    ''' </summary>
    Dim e1PX, e1PY As Integer
    ''' <summary>
    ''' shotDirection is 1 for right and 2 for left. Arrow keys change it only while no shot is
    ''' flying, so a shot in flight keeps its heading.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' looking is the last facing, 1 for right and 2 for left. It picks the sprite variant and the
    ''' heading of a new shot or seed.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX, myPosY As Integer
    ''' <summary>
    ''' Cleared to 0 whenever the banana moves vertically.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' animationGravity 1 selects the "Down" sprite set and 2 the "Up" set. Up sets it to 2 and
    ''' Down sets it to 1.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from a Space press until the timBananaThrow tick. While it is true, every arrow key and
    ''' Space are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' enemyShoot is true while picApple flies. enemyShotRange counts its ticks up to 100.
    ''' </summary>
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    Dim e2PX, e2PY As Integer
    ''' <summary>
    ''' Enemy2 starts moving left (2). e2PX, its start Left, is where it turns back.
    ''' </summary>
    Dim enemy2Direction As Integer = 2
    ''' <summary>
    ''' The seed projectile uses the same state pattern as the shot, but it is launched by the W key
    ''' and limited by My.Settings.seeds.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1

    Dim e3PX, e3PY As Integer
    ''' <summary>
    ''' freeze is subtracted from My.Settings.speed. With a speed of 5 the banana moves 4 px per
    ''' tick until it touches picFreezer, which sets freeze to 0, and then 5 px.
    ''' </summary>
    Dim freeze As Integer = 1

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Input is ignored entirely unless the game timer is running, so no keys work before
        ' Start, during the death delay or after a win.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' Up is refused during a downward move, so only one vertical transit can
                        ' run at a time.
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' Standing sprites follow looking. Moving sprites follow direction.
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
                        ' The sprite is swapped only when the banana was not already moving left,
                        ' so key autorepeat does not restart the animation on every repeat.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot or seed that is already in flight keeps its heading. Only the
                        ' next launch follows the new facing.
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
                    ' Space does nothing while the shot still overlaps enemy1.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then

                    ElseIf timGame.Enabled = True Then
                        If shootingAnimation = False Then
                            ' Setting direction to 0 stops horizontal movement for the length of
                            ' the throw animation.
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
                            ' The shot itself is spawned on the timBananaThrow tick, so the throw
                            ' delay equals that timer's interval.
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

    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        '------------------------enemys movment-------------------------------
        If picEnemy3.Bounds.IntersectsWith(pnlBorder1.Bounds) = True Then
            enemyDirection = 1
            picEnemy3.Image = My.Resources.pickElitePickleMovingRightUp
        End If
        If picEnemy3.Left = e3PX Then
            enemyDirection = 2
            picEnemy3.Image = My.Resources.pickElitePickleMovingLeftUp
        End If
        If enemyDirection = 1 Then
            ' Enemy3 stops moving while the shot overlaps it.
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) = True Then
            Else
                picEnemy3.Left += 2
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) = True Then
            Else
                picEnemy3.Left -= 2
            End If
        End If
        ' The apple flies left 4 px per tick for 100 ticks, which is 400 px. It is then hidden and
        ' parked at Top 0.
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

        'enemy2
        If enemy2Direction = 1 Then
            picEnemy2.Left += 2
            If picEnemy2.Left >= e2PX Then
                enemy2Direction = 2
                picEnemy2.Image = My.Resources.pickElitePickleMovingLeftDown
            End If
        ElseIf enemy2Direction = 2 Then
            picEnemy2.Left -= 2
            If picEnemy2.Bounds.IntersectsWith(pnlBorder1.Bounds) = True Then
                enemy2Direction = 1
                picEnemy2.Image = My.Resources.pickElitePickleMovingRightDown
            End If
        End If


        '--------------------enemys who shoot-----------------------------
        'moveing
        If picBanana.Top > picEnemy1.Top Then
            picEnemy1.Top += 2
        ElseIf picBanana.Top < picEnemy1.Top Then
            picEnemy1.Top -= 2
        End If

        '--------------------banana movements------------------------------
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picFloor1.Bounds) = True Then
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
                If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) = True Then
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If
        End If
        '----------------------B movements----------------------------------
        If direction <> 0 Then
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed - freeze
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed - freeze
            End If
        End If


        '----------------------shotting-------------------------------------
        If shooting = 1 Then
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            If shotRange = My.Settings.range Then
                shotRange = 0
                ' On every end of a flight, the direction resets to the current facing for the
                ' next shot.
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) = True Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        '-----------------------seed shooting------------------------------------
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
            If picSeed.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
            If picSeed.Bounds.IntersectsWith(picEnemy2.Bounds) = True Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
            If picSeed.Bounds.IntersectsWith(picEnemy3.Bounds) = True Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
        End If

        '-----------------------game lose or win-------------------------------
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) = True Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) = True Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            ' If enemy1 was in its firing pose, it is restored to standing so the reset starts
            ' clean.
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
        ' Touching any enemy or the apple ends play through the same steps as the spike branch.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) = True Or picBanana.Bounds.IntersectsWith(picApple.Bounds) = True Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) = True Or picBanana.Bounds.IntersectsWith(picEnemy3.Bounds) = True Then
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

        'freeze
        If picBanana.Bounds.IntersectsWith(picFreezer.Bounds) = True Then
            shotRange = 0
            shotDirection = looking
            shooting = 0
            picShot.Top = 0
            picShot.Visible = False
            picFreezer.Top = -100
            freeze = 0
        End If

        '---------------------------------win------------------------------
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) = True Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) = True Then
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
            picEnemy3.Top = e3PY
            picEnemy3.Left = e3PX
            ' The freezer is restored to enemy3's start Top, which puts it back on screen after
            ' being parked at -100.
            picFreezer.Top = e3PY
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
            ' The banana's start position, standing on floor 1 and facing right.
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
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False

            seedRange = 0
            seedDirection = looking
            seedShooting = False
            picSeed.Top = 0
            picSeed.Visible = False

            ' MsgBox blocks until it is dismissed. Only after that is this form hidden and lvl24
            ' shown.
            MsgBox("you won!")
            Me.Hide()
            lvl24.Show()
            ' Characters 4 and 5 of a form named "lvl23" are "23". Adding 1 converts the string to
            ' a number and gives 24.
            mdlLevel.update(Mid(Me.Name, 4, 2) + 1)
        End If
        '-----------------------------achivements---------------------------
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        'enemy got off the screen
        autoKill(picBanana, picEnemy1)
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.Right Then
                ' Releasing a key stops movement only if it matches the current direction.
                ' Releasing Right while moving left does not stop the banana.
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
            ' A seed launches on the release of W and only while My.Settings.seeds is above zero.
            ' Each launch uses up one seed.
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
        ' The enemies' design-time positions are recorded here, before any movement, for later
        ' resets.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        e3PX = picEnemy3.Left
        e3PY = picEnemy3.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    '----------------- level info -------------------------------------------------
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Starts play and enemy1's firing cycle, and hides the start prompt.
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' Colour feedback on the label: gray while pressed, light gray on hover and dark gray when
        ' the pointer leaves.
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    '-------------------- form buttons --------------------------------------
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings, including the remaining seeds, are saved before End terminates the whole
        ' application.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' A one-shot timer. It parks enemy1 off-screen at Top -100 and restores the shot's width of 10
    ''' and its image.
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
        ' Closes this level and shows fMenu.
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' The throw's second step. The shot appears 20 px below the banana's Top, inset 10 px from the
    ''' edge the banana faces. The timer disables itself, and clearing shootingAnimation unlocks the
    ''' movement keys again.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        shotDirection = looking
        picShot.Top = picBanana.Top + 20
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If
        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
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
    ''' <summary>
    ''' Runs once after the death delay. It restores positions, sprites, the shot, the seed and the
    ''' freezer, then restarts timGame and timEnemyShoot so play resumes with no Start click.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
        picEnemy3.Top = e3PY
        picEnemy3.Left = e3PX
        picFreezer.Top = e3PY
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
    ''' The first half of enemy1's firing cycle: it shows the firing pose and passes control to
    ''' timEnemyShooting. One full cycle lasts the sum of both timers' intervals.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickEliteShooterShootingLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub

    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' The apple launches from enemy1's Left and 15 px below its Top. Control then passes back
        ' to timEnemyShoot for the next cycle.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickEliteShooterStanding
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub

    ''' <summary>
    ''' The same one-shot clean-up as timPepperExplode, applied to enemy3.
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
