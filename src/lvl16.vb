''' <summary>
''' Runs one level of a side-view Windows Forms game. The player sprite picBanana walks left and
''' right, switches between a lower floor (picFloor1) and an upper floor (picFloor2), throws a
''' short-range shot with Space and fires seeds with W. Meanwhile two enemies throw apples, one
''' patrols between the floors and an energy ball circles the level. The key handlers only set flags
''' and images; timGame_Tick reads those flags each tick and does all movement and collision.
''' One-shot timers stage the delayed steps (throw release, enemy removal, enemy wind-up and throw,
''' death reset), and the start positions saved in Form1_Load are restored both after a death and on
''' reaching the finish.
''' </summary>
Public Class lvl16
    Dim enemyDirection As Integer
    ''' <summary>
    ''' Set to 1 while the banana is stepping vertically; the Up and Down keys each refuse to start
    ''' while the opposite flag is set, so only one vertical move runs at a time.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Horizontal state: 0 is standing, 1 is walking right, 2 is walking left; timGame_Tick moves
    ''' the sprite only when it is non-zero.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' Which floor the banana stands on: 1 is picFloor1 (lower), 2 is picFloor2 (upper). A move
    ''' only steps when it starts from the opposite floor.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' Set to 1 while a thrown shot is in flight; shotRange counts the ticks it has travelled, and
    ''' the shot expires when this equals My.Settings.range.
    ''' </summary>
    Dim shooting As Integer = 0
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Start coordinates of the enemy pictures, captured at load and restored by timDie_Tick and
    ''' the finish branch.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    ''' <summary>
    ''' Shot travel direction (1 right, 2 left); it only follows the facing while no shot is in
    ''' flight, so a shot keeps its course.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Facing: 1 right, 2 left. It picks the left or right sprite and seeds each new shot's
    ''' direction.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Sprite orientation, 1 for the down sprites (lower floor) and 2 for the up sprites (upper
    ''' floor); it is set when a vertical move starts, not when it ends.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from Space until timBananaThrow fires; while set, arrow keys and a second Space are
    ''' ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' True while the first enemy's apple is moving; enemyShotRange counts its ticks up to 66.
    ''' </summary>
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer

    Dim enemyShoot2 As Boolean
    Dim enemyShotRange2 As Integer
    Dim e2PX As Integer
    Dim e2PY As Integer
    Dim e3PX As Integer
    Dim e3PY As Integer
    ''' <summary>
    ''' Patrol direction of picEnemy4: 1 moves it up toward picFloor2, 2 moves it down toward
    ''' picFloor1.
    ''' </summary>
    Dim enemy2Direction As Integer = 1

    ''' <summary>
    ''' Seed projectile state, mirroring the shot fields but limited by the seed count in
    ''' My.Settings.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    ''' <summary>
    ''' Energy ball heading: 1 left, 2 down, 3 right, 4 up. Any other value, such as the 5 set when
    ''' picEnemy2 is hit, matches no move branch, so the ball stays put.
    ''' </summary>
    Dim energyBallDirection As Integer = 1

    Dim e4PX As Integer
    Dim e4PY As Integer

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key is ignored unless the game timer runs, so keys do nothing before Start or
        ' during the death pause.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    ' Starting a climb toward the upper floor switches to the up sprites at once;
                    ' the actual stepping happens in timGame_Tick.
                    If shootingAnimation <> True Then
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' Standing uses the stand-up image for the current facing; walking
                            ' uses the moving-up image for the walking direction.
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
                    ' Mirror of the Up case: starts the drop to the lower floor and switches to
                    ' the down sprites.
                    If shootingAnimation <> True Then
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
                    If shootingAnimation <> True Then
                        ' The image is only reassigned when the banana was standing or walking
                        ' right, so repeated KeyDown events while already walking left leave the
                        ' sprite alone.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot or seed already in flight keeps its direction; only idle
                        ' projectiles pick up the new facing.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        If seedShooting <> True Then
                            seedDirection = 2
                        End If
                        looking = 2
                    End If
                Case Keys.Right
                    If shootingAnimation <> True Then
                        ' Mirror of the Left case for walking right.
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
                        If seedShooting <> True Then
                            seedDirection = 1
                        End If
                        looking = 1
                    End If
                Case Keys.Space
                    ' While the shot box overlaps enemy 1 or 3, as it does during the explosion
                    ' frame before the pepper-explode timer hides it, Space does nothing.
                    Dim bananaMouth As Rectangle = picShot.Bounds()
                    If bananaMouth.IntersectsWith(picEnemy1.Bounds()) Or bananaMouth.IntersectsWith(picEnemy3.Bounds()) Then

                    ElseIf timGame.Enabled = True Then
                        If shootingAnimation <> True Then
                            ' Throwing stops horizontal movement and locks input until
                            ' timBananaThrow releases the shot.
                            direction = 0
                            shootingAnimation = True
                            ' The throw image depends on both floor orientation and facing, giving
                            ' four combinations.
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
                            ' The shot itself appears only when this one-shot timer ticks.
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
        ' picEnemy4 moves 1 pixel per tick between the floors and reverses when it touches the
        ' floor it was heading for.
        If enemy2Direction = 1 Then
            Dim floorRect As Rectangle = picEnemy4.Bounds()
            If floorRect.IntersectsWith(picFloor2.Bounds()) = True Then
                enemy2Direction = 2
            Else
                picEnemy4.Top -= 1
            End If
        ElseIf enemy2Direction = 2 Then
            Dim floorRect As Rectangle = picEnemy4.Bounds()
            If floorRect.IntersectsWith(picFloor1.Bounds()) = True Then
                enemy2Direction = 1
            Else
                picEnemy4.Top += 1
            End If
        End If

        'update ball
        'change directions
        If picEnergyBall.Bounds.IntersectsWith(pnlBorder1.Bounds) And energyBallDirection <> 2 Then
            energyBallDirection = 2
        ElseIf picEnergyBall.Bounds.IntersectsWith(picFloor1.Bounds) And energyBallDirection <> 3 Then
            energyBallDirection = 3
        ElseIf picEnergyBall.Bounds.IntersectsWith(pnlBorder2.Bounds) And energyBallDirection <> 4 Then
            energyBallDirection = 4
        ElseIf picEnergyBall.Bounds.IntersectsWith(picFloor2.Bounds) And energyBallDirection <> 1 Then
            energyBallDirection = 1
        End If
        'move
        If energyBallDirection = 1 Then
            picEnergyBall.Left -= 5
        ElseIf energyBallDirection = 2 Then
            picEnergyBall.Top += 5
        ElseIf energyBallDirection = 3 Then
            picEnergyBall.Left += 5
        ElseIf energyBallDirection = 4 Then
            picEnergyBall.Top -= 5
        End If

        'update apple
        If enemyShoot Then
            picApple.Left -= 3
            enemyShotRange += 1
            If enemyShotRange = 66 Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If

        If enemyShoot2 Then
            picApple2.Left -= 3
            enemyShotRange2 += 1
            If enemyShotRange2 = 66 Then
                enemyShotRange2 = 0
                enemyShoot2 = False
                picApple2.Top = 0
                picApple2.Visible = False
            End If
        End If

        ' Dropping steps 5 pixels per tick until the banana touches picFloor1. If it is already on
        ' the lower floor, the flag is simply cleared.
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0
                Dim bananafRect As Rectangle = picBanana.Bounds()
                If bananafRect.IntersectsWith(picFloor1.Bounds()) Then
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else
                movingDown = 0
            End If
        End If
        ' Climbing steps 5 pixels up per tick until the banana touches picFloor2. If it is already
        ' on the upper floor, the flag is cleared with no movement.
        If movingUp = 1 Then
            If bananaPlace = 1 Then
                picBanana.Top -= 5
                onWall = 0
                Dim bananafRect As Rectangle = picBanana.Bounds()
                If bananafRect.IntersectsWith(picFloor2.Bounds()) Then
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If
        End If
        'update banannas movement
        If direction <> 0 Then
            ' lblPlace is given the banana's bounds from before this tick's step.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' Walking speed comes from a user setting, not a constant.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
        End If
        'update shot
        If shooting = 1 Then
            ' The shot moves 4 pixels per tick, so its reach in pixels is 4 times
            ' My.Settings.range.
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            ' When the range runs out, the shot is parked at Top 0 and hidden, and its direction
            ' resyncs to the current facing.
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            Dim shotRect As Rectangle = picShot.Bounds()
            ' Hitting enemy 1 stops that enemy's throw cycle and turns the shot into a wider
            ' explosion image at the hit point. timPepperExplode later removes the enemy and
            ' restores the shot.
            If shotRect.IntersectsWith(picEnemy1.Bounds()) Then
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

            'if hit enemy3
            Dim shotRect2 As Rectangle = picShot.Bounds()
            ' Same handling for enemy 3, using its own timers and timPepperExplode2.
            If shotRect2.IntersectsWith(picEnemy3.Bounds()) Then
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

            Dim shotRect3 As Rectangle = picShot.Bounds()
            ' A shield touched by the shot is moved off-screen to Top -100, which takes it out of
            ' all later collisions; the shot is consumed.
            If shotRect3.IntersectsWith(picShield.Bounds()) Then
                picShield.Top = -100
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If

            'if hit shield2
            Dim shotRect4 As Rectangle = picShot.Bounds()
            If shotRect4.IntersectsWith(picShield2.Bounds()) Then
                picShield2.Top = -100
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        'update seed
        If seedShooting = True Then
            ' A seed also travels 4 pixels per tick with the same range setting as the shot.
            ' Touching picEnemy4 only ends the seed, because nothing here removes picEnemy4.
            If seedDirection = 1 Then
                picSeed.Left += 4
            Else
                picSeed.Left -= 4
            End If
            seedRange += 1
            If seedRange = My.Settings.range Or picSeed.Bounds.IntersectsWith(picEnemy4.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
            'if hit enemy1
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
            'if hit enemy2
            If picSeed.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy2.Top = -100
                enemy2Direction = 2
                picSeed.Visible = False
                'bonus~ kill energy ball
                picEnergyBall.Top = -100
                energyBallDirection = 5
            End If
            'if hit enemy3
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
            'if hit shield
            If picSeed.Bounds.IntersectsWith(picShield.Bounds()) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picShield.Top = -100
                picSeed.Visible = False
            End If
            'if hit shield2
            If picSeed.Bounds.IntersectsWith(picShield2.Bounds()) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picShield2.Top = -100
                picSeed.Visible = False
            End If
        End If
        'HIT SPIKES
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds()) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds()) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            timEnemyShoot2.Enabled = False
            If timEnemyShooting.Enabled Then
                picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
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
            ' The death image matches floor orientation and facing.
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

        'kill banana if hits enemy
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds()) Or picBanana.Bounds.IntersectsWith(picApple.Bounds()) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds()) Or picBanana.Bounds.IntersectsWith(picEnergyBall.Bounds()) Or picBanana.Bounds.IntersectsWith(picEnemy3.Bounds()) Or picBanana.Bounds.IntersectsWith(picApple2.Bounds()) Or picBanana.Bounds.IntersectsWith(picEnemy4.Bounds()) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            timEnemyShoot2.Enabled = False
            If timEnemyShooting.Enabled Then
                picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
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

        ' Reaching either finish marker resets the level to its start state with timers stopped
        ' and lblStart shown, so this form is ready if it is shown again. Then it announces the
        ' win and moves to the next level.
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds()) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds()) Then
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
            picEnemy3.Top = e3PY
            picEnemy3.Left = e3PX
            picEnemy4.Top = e4PY
            picEnemy4.Left = e4PX
            picShield.Top = e1PY + 5
            picShield2.Top = e3PY
            ' The energy ball always restarts from the fixed point (280, 45).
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
            ' The banana always restarts at (12, 295) on the lower floor, facing right.
            picBanana.Left = 12
            picBanana.Top = 295
            timPepperExplode.Enabled = False
            timPepperExplode2.Enabled = False
            picShot.Width = 10
            timGame.Enabled = False
            lblStart.Visible = True
            picBanana.Image = My.Resources.GBStandDownRight
            picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
            picEnemy3.Image = My.Resources.pickThrowAplStandUpLeft
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            timEnemyShoot.Enabled = False
            timEnemyShoot2.Enabled = False
            timEnemyShooting.Enabled = False
            timEnemyShooting2.Enabled = False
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
            lvl17.Show()
            ' With the form named lvl16, Mid(Me.Name, 4, 2) gives "16". Adding 1 to that string is
            ' numeric addition in VB, so CInt passes 17.
            mdlLevel.update(CInt(Mid(Me.Name, 4, 2) + 1))
        End If

        ' These calls run on every tick, including the tick in which a death or the finish has
        ' just stopped timGame.
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        autoKill(picBanana, picEnemy1)
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If timGame.Enabled Then
            ' Releasing an arrow key stops the banana only if it is walking that way, so letting
            ' go of Right after pressing Left keeps it walking left.
            If e.KeyCode = Keys.Right Then
                If direction = 1 Then
                    direction = 0
                    ' The standing image for the released direction follows the current floor
                    ' orientation.
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownRight
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpRight
                    End If
                End If
            ElseIf e.KeyCode = Keys.Left Then
                If direction = 2 Then
                    direction = 0
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownLeft
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpLeft
                    End If
                End If
            ElseIf e.KeyCode = Keys.W Then
                If My.Settings.seeds > 0 Then
                    mdlSeed.shooting(picSeed, picBanana, looking)
                    ' A new seed restarts its range count and takes the current facing.
                    seedDirection = looking
                    seedRange = 0
                    seedShooting = True
                    My.Settings.seeds -= 1
                End If
            End If
        End If
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These saved positions are what timDie_Tick and the finish branch restore, so they must
        ' be captured before any enemy moves.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top

        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top

        e3PX = picEnemy3.Left
        e3PY = picEnemy3.Top

        e4PX = picEnemy4.Left
        e4PY = picEnemy4.Top

        Me.StartPosition = FormStartPosition.WindowsDefaultLocation

        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Starts the level: the game loop plus both enemy throw cycles.
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        timEnemyShoot2.Enabled = True
        lblStart.Visible = False
    End Sub

    ''' <summary>
    ''' Hover and press colors give button-like feedback on the label.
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
        ' Settings are saved before End terminates the process, so changes such as the seed count
        ' persist.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' One-shot: after the explosion has shown for one interval, enemy 1 is moved off-screen and
    ''' the shot is restored to its normal width, image and hidden parked spot.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = False
    End Sub

    Private Sub lblBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblBack.Click
        ' Leaves this level for the menu form.
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' One-shot release of a thrown shot. It places the shot 20 pixels below the banana's top, 10
    ''' pixels in from the side it faces, then starts its flight and unlocks input.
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
        ' Restores the standing image that matches facing and floor orientation.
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
    ''' Runs once after a death. It restores every object and flag to the level's start state, as
    ''' the finish branch does, but then restarts the game and enemy timers at once instead of
    ''' waiting for Start.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
        picEnemy3.Top = e3PY
        picEnemy3.Left = e3PX
        picEnemy4.Top = e4PY
        picEnemy4.Left = e4PX
        ' Shields return relative to the saved enemy positions: the first sits 5 pixels below
        ' enemy 1's top, the second at enemy 3's top.
        picShield.Top = e1PY + 5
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
        timPepperExplode.Enabled = False
        timPepperExplode2.Enabled = False
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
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
    ''' Enemy 1's throw cycle: this timer shows the wind-up image and hands off to timEnemyShooting,
    ''' which launches the apple and re-arms this one, so the two alternate.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickThrowAplThrowingDownLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub

    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' The apple starts 15 pixels below the enemy's top at its left edge; timGame_Tick then
        ' moves it left.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left

        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub

    ''' <summary>
    ''' Same one-shot explosion clean-up as timPepperExplode, for enemy 3.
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
    ''' Enemy 3's wind-up half of its alternating throw cycle.
    ''' </summary>
    Private Sub timEnemyShoot2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot2.Tick
        picEnemy3.Image = My.Resources.pickThrowAplThrowingUpLeft
        timEnemyShooting2.Enabled = True
        timEnemyShoot2.Enabled = False
    End Sub

    Private Sub timEnemyShooting2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting2.Tick

        ' Launches enemy 3's apple from the same offset used for enemy 1 and re-arms the wind-up
        ' timer.
        picApple2.Top = picEnemy3.Top + 15
        picApple2.Left = picEnemy3.Left

        picApple2.Visible = True
        enemyShoot2 = True
        picEnemy3.Image = My.Resources.pickThrowAplStandUpLeft
        timEnemyShooting2.Enabled = False
        timEnemyShoot2.Enabled = True
    End Sub

End Class
