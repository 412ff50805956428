''' <summary>
''' Runs one timer-driven level on a form: the player's sprite walks left and right, flips between
''' two floors, throws a shot or a seed, and dodges three moving enemies, a thrown apple and a
''' spike. Key handlers only set integer state flags and images. timGame_Tick reads those flags to
''' move everything, resolve hits, and detect death or the finish. Death enables DieTimer, whose
''' tick restores the positions saved in Form1_Load and restarts play. Reaching a finish resets the
''' same state, stops the game and opens lvl23. The enemy's apple comes from timEnemyShoot and
''' timEnemyShooting, which re-enable each other in turn.
''' </summary>
Public Class lvl22
    ''' <summary>
    ''' Direction of picEnemy3: 1 moves it right 2 px per tick, and any other value moves it left.
    ''' Its initial 0 falls into the leftward branch.
    ''' </summary>
    Dim enemyDirection As Integer
    ''' <summary>
    ''' The vertical flags movingUp and movingDown are 1 while a floor-to-floor transit is in
    ''' progress. Each blocks the opposite key, so a transit cannot be reversed midway.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' 0 means standing, 1 moves right by My.Settings.speed per tick, and 2 moves left.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' The floor the sprite rests on: 1 is reached by moving down onto picFloor1, and 2 by moving
    ''' up onto picFloor2. A transit only starts from the other floor.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while picShot is in flight. It also locks shotDirection so turning does not steer a shot
    ''' already thrown.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts ticks of shot travel. The shot ends when this equals My.Settings.range, so it covers
    ''' 4 × range pixels.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Spawn coordinates captured in Form1_Load. DieTimer and the finish branch move the enemies
    ''' back to them.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Facing: 1 is right and 2 is left. It selects every facing-dependent image and seeds the next
    ''' shot's direction.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    ''' <summary>
    ''' 1 after Down and 2 after Up. It picks the "Down" or "Up" variant of every sprite image, so
    ''' images keep matching the floor.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from Space until timBananaThrow fires. While true, every arrow key is ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' enemyShoot is true while picApple flies. enemyShotRange counts its ticks up to 100.
    ''' </summary>
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    Dim e2PX As Integer
    Dim e2PY As Integer
    ''' <summary>
    ''' Direction of picEnemy2, which starts moving left. It uses 3 px steps and a &gt;= test
    ''' against its spawn X, so it turns even without landing exactly on it.
    ''' </summary>
    Dim enemy2Direction As Integer = 2
    ''' <summary>
    ''' Seed projectile state, parallel to shooting, shotRange and shotDirection but kept separate,
    ''' so a seed and a shot can be in flight at once.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    Dim e3PX As Integer
    Dim e3PY As Integer
    ''' <summary>
    ''' All keys are ignored unless timGame is running, so nothing moves before Start or during the
    ''' death pause. Up and Down only set flags and images; the tick does the actual movement.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (timGame.Enabled = True) Then
            Select Case e.KeyCode
                Case Keys.Up
                    If Me.shootingAnimation = False Then
                        ' A pending downward transit blocks Up. Without this, both flags could be
                        ' 1 and the tick would move the sprite both ways.
                        If Me.movingDown <> 1 Then
                            Me.movingUp = 1
                            Me.animationGravity = 2
                            ' A standing sprite keeps its last facing. A moving sprite shows the
                            ' image for its current direction.
                            If Me.direction = 0 Then
                                If Me.looking = 2 Then
                                    Me.picBanana.Image = My.Resources.GBStandUpLeft
                                ElseIf Me.looking = 1 Then
                                    Me.picBanana.Image = My.Resources.GBStandUpRight
                                End If
                            ElseIf Me.direction = 1 Then
                                Me.picBanana.Image = My.Resources.GBMoveUpRight
                            ElseIf Me.direction = 2 Then
                                Me.picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                    End If
                Case Keys.Down
                    If Me.shootingAnimation = False Then
                        If Me.movingUp <> 1 Then
                            Me.movingDown = 1
                            Me.animationGravity = 1
                            If Me.direction = 0 Then
                                If Me.looking = 2 Then
                                    Me.picBanana.Image = My.Resources.GBStandDownLeft
                                ElseIf Me.looking = 1 Then
                                    Me.picBanana.Image = My.Resources.GBStandDownRight
                                End If
                            ElseIf Me.direction = 1 Then
                                Me.picBanana.Image = My.Resources.GBMoveDownRight
                            ElseIf Me.direction = 2 Then
                                Me.picBanana.Image = My.Resources.GBMoveDownLeft
                            End If
                        End If
                    End If
                Case Keys.Left
                    If Me.shootingAnimation = False Then
                        ' The image changes only when turning or starting from a stand. Holding
                        ' Left, which repeats KeyDown, does not reset the animation each time.
                        If Me.direction = 0 Or Me.direction = 1 Then
                            If Me.animationGravity = 1 Then
                                Me.picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf Me.animationGravity = 2 Then
                                Me.picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        Me.direction = 2
                        ' Only changes the aim of the next projectile. One in flight keeps its
                        ' direction until it ends.
                        If Me.shooting = 0 Then Me.shotDirection = 2
                        If Me.seedShooting = False Then Me.seedDirection = 2
                        Me.looking = 2
                    End If
                Case Keys.Right
                    If Me.shootingAnimation = False Then
                        If Me.direction = 0 Or Me.direction = 2 Then

                            If Me.animationGravity = 1 Then
                                Me.picBanana.Image = My.Resources.GBMoveDownRight
                            ElseIf Me.animationGravity = 2 Then
                                Me.picBanana.Image = My.Resources.GBMoveUpRight
                            End If
                        End If
                        Me.direction = 1
                        If Me.shooting = 0 Then Me.shotDirection = 1
                        If Me.seedShooting = False Then Me.seedDirection = 1
                        Me.looking = 1


                    End If
                Case Keys.Space
                    ' Space is ignored while a shot still overlaps picEnemy1, so a new throw
                    ' cannot start until that shot has been cleared by the tick.
                    If Me.picShot.Bounds.IntersectsWith(Me.picEnemy1.Bounds) Then
                        'do nothing
                    Else
                        If timGame.Enabled = True Then
                            If Me.shootingAnimation = False Then
                                ' Throwing stops walking. The throw image is chosen from floor and
                                ' facing, and the actual shot is spawned later by timBananaThrow's
                                ' tick.
                                Me.direction = 0
                                Me.shootingAnimation = True

                                If Me.animationGravity = 1 Then
                                    If Me.looking = 1 Then
                                        Me.picBanana.Image = My.Resources.GBThrowDownRight
                                    ElseIf Me.looking = 2 Then
                                        Me.picBanana.Image = My.Resources.GBThrowDownLeft
                                    End If
                                ElseIf Me.animationGravity = 2 Then
                                    If Me.looking = 1 Then
                                        Me.picBanana.Image = My.Resources.GBThrowUpRight
                                    ElseIf Me.looking = 2 Then
                                        Me.picBanana.Image = My.Resources.GBThrowUpLeft
                                    End If
                                End If
                                Me.timBananaThrow.Enabled = True
                            End If
                        Else
                            timGame.Enabled = True
                            timEnemyShoot.Enabled = True
                            Me.lblStart.Visible = False
                        End If
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' One game step. In order, it moves the enemies and the apple, applies vertical transits,
    ''' walks the sprite, advances the shot and the seed, then checks spike, contact and finish. The
    ''' death and finish checks both run in the same tick.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        ' picEnemy3 bounces between pnlBorder1 and its spawn X. Example: starting at e3PX, it
        ' turns left at once, moves left 2 px per tick until it touches the border, then right 2
        ' px per tick. Equal steps bring it back to exactly e3PX, where the equality test turns it
        ' again.
        If picEnemy3.Bounds.IntersectsWith(Me.pnlBorder1.Bounds) Then
            enemyDirection = 1
            Me.picEnemy3.Image = My.Resources.pickElitePickleMovingRightUp
        End If
        If Me.picEnemy3.Left = e3PX Then
            enemyDirection = 2
            Me.picEnemy3.Image = My.Resources.pickElitePickleMovingLeftUp
        End If
        If Me.enemyDirection = 1 Then
            ' The enemy freezes while the shot overlaps it. Together with the shot being cleared
            ' on hit, this stops it walking through the hit.
            If Me.picShot.Bounds.IntersectsWith(Me.picEnemy3.Bounds) Then
                'do nothing
            Else
                Me.picEnemy3.Left += 2
            End If


        Else
            If Me.picShot.Bounds.IntersectsWith(Me.picEnemy3.Bounds) Then
                'do nothing
            Else
                Me.picEnemy3.Left -= 2
            End If
        End If
        ' The apple flies left 3 px per tick for 100 ticks, which is 300 px. It is then hidden and
        ' parked at Top 0 until timEnemyShooting launches it again.
        If Me.enemyShoot = True Then
            Me.picApple.Left -= 3
            enemyShotRange += 1
            If enemyShotRange = 100 Then
                Me.enemyShotRange = 0
                Me.enemyShoot = False
                Me.picApple.Top = 0
                Me.picApple.Visible = False
            End If
        End If
        If Me.enemy2Direction = 1 Then
            Me.picEnemy2.Left += 3
            If Me.picEnemy2.Left >= e2PX Then
                Me.enemy2Direction = 2
                Me.picEnemy2.Image = My.Resources.pickElitePickleMovingLeftDown
            End If
        ElseIf Me.enemy2Direction = 2 Then
            Me.picEnemy2.Left -= 3
            If Me.picEnemy2.Bounds.IntersectsWith(Me.pnlBorder1.Bounds) Then
                Me.enemy2Direction = 1
                Me.picEnemy2.Image = My.Resources.pickElitePickleMovingRightDown
            End If
        End If
        ' picEnemy1 follows the sprite vertically 2 px per tick and never moves horizontally in
        ' this tick.
        If Me.picBanana.Top > picEnemy1.Top Then
            Me.picEnemy1.Top += 2
        ElseIf Me.picBanana.Top < picEnemy1.Top Then
            Me.picEnemy1.Top -= 2
        End If

        ' A downward transit only moves when on floor 2. Otherwise the flag is cleared at once, so
        ' pressing Down on floor 1 does nothing. Movement is 5 px per tick until the sprite
        ' touches picFloor1.
        If Me.movingDown = 1 Then
            If bananaPlace = 2 Then
                Me.picBanana.Top += 5
                onWall = 0
                If Me.picBanana.Bounds.IntersectsWith(Me.picFloor1.Bounds) Then
                    Me.bananaPlace = 1
                    Me.movingDown = 0
                End If
            Else : Me.movingDown = 0
            End If
        End If
        ' Mirror of the downward case: the sprite rises 5 px per tick from floor 1 until it
        ' touches picFloor2.
        If Me.movingUp = 1 Then
            If bananaPlace = 1 Then
                Me.picBanana.Top -= 5
                onWall = 0

                If Me.picBanana.Bounds.IntersectsWith(Me.picFloor2.Bounds) Then
                    Me.bananaPlace = 2
                    Me.movingUp = 0

                End If
            Else : Me.movingUp = 0
            End If
        End If


        If Me.direction <> 0 Then
            ' lblPlace takes the sprite's bounds from before this tick's horizontal step.
            Me.lblPlace.Bounds = Me.picBanana.Bounds

            If Me.direction = 1 Then
                Me.picBanana.Left += My.Settings.speed
            ElseIf Me.direction = 2 Then
                Me.picBanana.Left -= My.Settings.speed
            End If
        End If

        ' On range expiry or hit, the shot is reset to idle. shotDirection re-syncs to the current
        ' facing, and the shot is hidden at Top 0 so it stops intersecting anything. Only
        ' picEnemy1 and picEnemy3 stop a shot; picEnemy2 does not.
        If Me.shooting = 1 Then
            If Me.shotDirection = 1 Then
                Me.picShot.Left += 4
            Else : Me.picShot.Left -= 4
            End If

            Me.shotRange += 1
            If Me.shotRange = My.Settings.range Then
                Me.shotRange = 0
                Me.shotDirection = Me.looking
                Me.shooting = 0
                Me.picShot.Top = 0
                Me.picShot.Visible = False

            End If
            If Me.picShot.Bounds.IntersectsWith(Me.picEnemy1.Bounds) Then
                Me.shotRange = 0
                Me.shotDirection = Me.looking
                Me.shooting = 0
                Me.picShot.Top = 0
                Me.picShot.Visible = False
            End If
            If Me.picShot.Bounds.IntersectsWith(Me.picEnemy3.Bounds) Then
                Me.shotRange = 0
                Me.shotDirection = Me.looking
                Me.shooting = 0
                Me.picShot.Top = 0
                Me.picShot.Visible = False
            End If
        End If

        ' The seed behaves like the shot with the same 4 px step and My.Settings.range limit, but
        ' it is also stopped by picEnemy2.
        If Me.seedShooting = True Then

            If Me.seedDirection = 1 Then
                Me.picSeed.Left += 4
            Else : Me.picSeed.Left -= 4
            End If

            Me.seedRange += 1
            If Me.seedRange = My.Settings.range Then
                Me.seedRange = 0
                Me.seedDirection = Me.looking
                Me.seedShooting = False
                Me.picSeed.Top = 0
                Me.picSeed.Visible = False
            End If

            If Me.picSeed.Bounds.IntersectsWith(Me.picEnemy1.Bounds) Then
                Me.seedRange = 0
                Me.seedDirection = Me.looking
                Me.seedShooting = False
                Me.picSeed.Top = 0
                Me.picSeed.Visible = False
            End If

            If Me.picSeed.Bounds.IntersectsWith(Me.picEnemy2.Bounds) Then
                Me.seedRange = 0
                Me.seedDirection = Me.looking
                Me.seedShooting = False
                Me.picSeed.Top = 0
                Me.picSeed.Visible = False
            End If
            If Me.picSeed.Bounds.IntersectsWith(Me.picEnemy3.Bounds) Then
                Me.seedRange = 0
                Me.seedDirection = Me.looking
                Me.seedShooting = False
                Me.picSeed.Top = 0
                Me.picSeed.Visible = False
            End If

        End If

        ' Touching the spike stops game play and enemy fire. A wind-up in progress is cancelled
        ' and its standing image restored, so no apple launches during the death pause. The apple
        ' is cleared, a death image is picked from floor and facing, and DieTimer takes over.
        If Me.picBanana.Bounds.IntersectsWith(Me.picSpike1.Bounds) Then
            Me.timGame.Enabled = False
            Me.timBananaThrow.Enabled = False
            Me.timEnemyShoot.Enabled = False
            If Me.timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickEliteShooterStanding
                Me.timEnemyShooting.Enabled = False
            End If
            enemyShotRange = 0
            Me.enemyShoot = False
            Me.picApple.Top = 0
            Me.picApple.Visible = False
            If Me.animationGravity = 1 Then
                If Me.looking = 2 Then
                    Me.picBanana.Image = My.Resources.GBDieDownLeft
                ElseIf Me.looking = 1 Then
                    Me.picBanana.Image = My.Resources.GBDieDownRight
                End If
            ElseIf Me.animationGravity = 2 Then
                If Me.looking = 2 Then
                    Me.picBanana.Image = My.Resources.GBDieUpLeft
                ElseIf Me.looking = 1 Then
                    Me.picBanana.Image = My.Resources.GBDieUpRight
                End If

            End If

            Me.DieTimer.Enabled = True
        End If

        ' Touching any enemy, or the apple while it is visible or parked, causes the same death
        ' sequence as the spike.
        If Me.picBanana.Bounds.IntersectsWith(Me.picEnemy1.Bounds) Or Me.picBanana.Bounds.IntersectsWith(Me.picApple.Bounds) Or Me.picBanana.Bounds.IntersectsWith(Me.picEnemy2.Bounds) Or Me.picBanana.Bounds.IntersectsWith(Me.picEnemy3.Bounds) Then
            Me.timGame.Enabled = False
            Me.timBananaThrow.Enabled = False
            Me.timEnemyShoot.Enabled = False
            If Me.timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickEliteShooterStanding
                Me.timEnemyShooting.Enabled = False
            End If
            enemyShotRange = 0
            Me.enemyShoot = False
            Me.picApple.Top = 0
            Me.picApple.Visible = False
            If Me.animationGravity = 1 Then
                If Me.looking = 2 Then
                    Me.picBanana.Image = My.Resources.GBDieDownLeft
                ElseIf Me.looking = 1 Then
                    Me.picBanana.Image = My.Resources.GBDieDownRight
                End If
            ElseIf Me.animationGravity = 2 Then
                If Me.looking = 2 Then
                    Me.picBanana.Image = My.Resources.GBDieUpLeft
                ElseIf Me.looking = 1 Then
                    Me.picBanana.Image = My.Resources.GBDieUpRight
                End If

            End If

            Me.DieTimer.Enabled = True
        End If

        ' Either finish zone ends the level. All state is returned to its start values so the
        ' hidden form is consistent if shown again, then the next level opens.
        If Me.picBanana.Bounds.IntersectsWith(Me.picFinish1.Bounds) Or Me.picBanana.Bounds.IntersectsWith(Me.picFinish2.Bounds) Then
            Me.picEnemy1.Top = e1PY
            Me.picEnemy1.Left = e1PX

            Me.picEnemy2.Top = e2PY
            Me.picEnemy2.Left = e2PX

            Me.picEnemy3.Top = e3PY
            Me.picEnemy3.Left = e3PX

            Me.shotRange = 0
            Me.shooting = 0
            Me.picShot.Top = 0
            Me.picShot.Visible = False
            Me.direction = 0
            Me.bananaPlace = 1
            Me.movingDown = 0
            Me.movingUp = 0
            Me.shotDirection = 1
            Me.enemyDirection = 2
            Me.looking = 1
            ' Fixed start position of the sprite on floor 1. It is the same in timDie_Tick.
            Me.picBanana.Left = 12
            Me.picBanana.Top = 295
            Me.timGame.Enabled = False
            Me.lblStart.Visible = True
            Me.picBanana.Image = My.Resources.GBStandDownRight
            Me.picEnemy1.Image = My.Resources.pickEliteShooterStanding
            Me.picEnemy3.Image = My.Resources.pickElitePickleMovingLeftUp
            Me.animationGravity = 1
            Me.timBananaThrow.Enabled = False
            Me.shootingAnimation = False
            Me.timEnemyShoot.Enabled = False
            Me.timEnemyShooting.Enabled = False
            Me.enemyShotRange = 0
            Me.enemyShoot = False
            Me.picApple.Top = 0
            Me.picApple.Visible = False
            Me.seedRange = 0
            Me.seedDirection = Me.looking
            Me.seedShooting = False
            Me.picSeed.Top = 0
            Me.picSeed.Visible = False
            MsgBox("you won!")
            Me.Hide()
            lvl23.Show()
            If My.Settings.helpBoxes Then MsgBox("The freezer will make you slower. Touch it to disable it.")
            ' Saves the next level number from the form name. For "lvl22", Mid gives "22", and
            ' VB's implicit conversion adds 1 to give 23.
            mdlLevel.update(Mid(Me.Name, 4, 2) + 1)
        End If

        ' These helpers run on every tick, including the one that ended the level or the life.
        achivments(Me.picBanana)
        achivment2Obj(Me.picShot, Me.picFinish1)
        achivment2Obj(Me.picShot, Me.picFinish2)
        outOfScreen.autoKill(Me.picBanana, Me.picEnemy1)
    End Sub
    ''' <summary>
    ''' Releasing an arrow stops walking only if that arrow is the current direction. Releasing Left
    ''' while walking right keeps the walk going.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If (timGame.Enabled = True) Then
            If e.KeyCode = Keys.Right Then
                If Me.direction = 1 Then
                    Me.direction = 0
                    If Me.animationGravity = 1 Then
                        Me.picBanana.Image = My.Resources.GBStandDownRight
                    ElseIf Me.animationGravity = 2 Then
                        Me.picBanana.Image = My.Resources.GBStandUpRight
                    End If
                End If
            End If
            If e.KeyCode = Keys.Left Then
                If Me.direction = 2 Then
                    Me.direction = 0
                    If Me.animationGravity = 1 Then
                        Me.picBanana.Image = My.Resources.GBStandDownLeft
                    ElseIf Me.animationGravity = 2 Then
                        Me.picBanana.Image = My.Resources.GBStandUpLeft
                    End If
                End If
            End If
            ' W fires a seed on release, only while the saved seed count is positive, and spends
            ' one. The count lives in My.Settings, so it carries across levels and is saved on
            ' close.
            If e.KeyCode = Keys.W Then
                If My.Settings.seeds > 0 Then
                    mdlSeed.shooting(Me.picSeed, Me.picBanana, Me.looking)
                    Me.seedRange = 0
                    Me.seedDirection = Me.looking
                    Me.seedShooting = True
                    My.Settings.seeds -= 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records each enemy's designer position before any movement. DieTimer and the finish branch
    ''' rely on these for resets, so this must run first.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.e1PX = Me.picEnemy1.Left
        Me.e1PY = Me.picEnemy1.Top
        Me.e2PX = Me.picEnemy2.Left
        Me.e2PY = Me.picEnemy2.Top
        Me.e3PX = Me.picEnemy3.Left
        Me.e3PY = Me.picEnemy3.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        Me.picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    ''' <summary>
    ''' Starts the level: the game loop and the enemy's firing cycle begin together.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        Me.lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        Me.lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        Me.lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        Me.lblStart.BackColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' Persists settings, including the seed count, and then ends the whole application with End.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Parks picEnemy1 off-screen above the form and resets the shot's size, image and visibility.
    ''' It then disables itself, so each enable gives a single tick.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        Me.picEnemy1.Top = -100

        Me.picShot.Visible = False
        Me.picShot.Width = 10
        Me.picShot.Top = 0
        Me.picShot.Image = My.Resources.r_h_c_p_s
        Me.timPepperExplode.Enabled = False
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' Fires once after a throw begins. It spawns the shot beside the sprite, 20 px down and 10 px
    ''' in from the facing edge, restores the standing image and releases the arrow-key lock.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        Me.shotDirection = Me.looking
        Me.shotRange = 0
        Me.picShot.Top = Me.picBanana.Top + 20
        If Me.shotDirection = 1 Then
            Me.picShot.Left = Me.picBanana.Right - 10
        ElseIf Me.shotDirection = 2 Then
            Me.picShot.Left = Me.picBanana.Left + 10
        End If
        Me.picShot.Image = My.Resources.r_h_c_p_s
        Me.picShot.Visible = True
        Me.shooting = 1

        If Me.looking = 1 Then
            If Me.animationGravity = 1 Then
                Me.picBanana.Image = My.Resources.GBStandDownRight
            ElseIf Me.animationGravity = 2 Then
                Me.picBanana.Image = My.Resources.GBStandUpRight
            End If
        ElseIf Me.looking = 2 Then
            If Me.animationGravity = 1 Then
                Me.picBanana.Image = My.Resources.GBStandDownLeft
            ElseIf Me.animationGravity = 2 Then
                Me.picBanana.Image = My.Resources.GBStandUpLeft
            End If
        End If

        Me.timBananaThrow.Enabled = False
        Me.shootingAnimation = False
    End Sub

    ''' <summary>
    ''' End of the death pause. It restores every position and flag to the level start, stops
    ''' itself, and restarts timGame and timEnemyShoot. timEnemyShooting stays off until
    ''' timEnemyShoot next fires.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DieTimer.Tick
        Me.picEnemy1.Top = e1PY
        Me.picEnemy1.Left = e1PX

        Me.picEnemy2.Top = e2PY
        Me.picEnemy2.Left = e2PX

        Me.picEnemy3.Top = e3PY
        Me.picEnemy3.Left = e3PX

        Me.shotRange = 0
        Me.shooting = 0
        Me.picShot.Top = 0
        Me.picShot.Visible = False
        Me.direction = 0
        Me.bananaPlace = 1
        Me.movingDown = 0
        Me.movingUp = 0
        Me.shotDirection = 1
        Me.enemyDirection = 2
        Me.looking = 1
        Me.picBanana.Left = 12
        Me.picBanana.Top = 295
        Me.timPepperExplode.Enabled = False
        Me.timPepperExplode2.Enabled = False
        Me.picBanana.Image = My.Resources.GBStandDownRight
        Me.picEnemy1.Image = My.Resources.pickEliteShooterStanding
        Me.picEnemy3.Image = My.Resources.pickElitePickleMovingLeftUp
        Me.animationGravity = 1
        Me.seedRange = 0
        Me.seedDirection = Me.looking
        Me.seedShooting = False
        Me.picSeed.Top = 0
        Me.picSeed.Visible = False
        Me.timBananaThrow.Enabled = False
        Me.shootingAnimation = False
        Me.DieTimer.Enabled = False
        Me.timGame.Enabled = True
        Me.timEnemyShoot.Enabled = True
    End Sub

    ''' <summary>
    ''' First half of the enemy's fire cycle: it shows the shooting image and hands over to
    ''' timEnemyShooting, so only one of the two timers runs at a time.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickEliteShooterShootingLeft
        Me.timEnemyShooting.Enabled = True
        Me.timEnemyShoot.Enabled = False
    End Sub

    ''' <summary>
    ''' Second half: it launches the apple from picEnemy1's left edge, 15 px below its top, then
    ''' re-enables timEnemyShoot to repeat the cycle.
    ''' </summary>
    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        Me.picApple.Top = picEnemy1.Top + 15
        Me.picApple.Left = Me.picEnemy1.Left
        Me.picApple.Visible = True
        Me.enemyShoot = True
        picEnemy1.Image = My.Resources.pickEliteShooterStanding
        Me.timEnemyShooting.Enabled = False
        Me.timEnemyShoot.Enabled = True
    End Sub

    ''' <summary>
    ''' Same as timPepperExplode_Tick, but it parks picEnemy3 off-screen instead of picEnemy1.
    ''' </summary>
    Private Sub timPepperExplode2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode2.Tick
        Me.picEnemy3.Top = -100

        Me.picShot.Visible = False
        Me.picShot.Width = 10
        Me.picShot.Top = 0
        Me.picShot.Image = My.Resources.r_h_c_p_s
        Me.timPepperExplode2.Enabled = False
    End Sub

End Class
