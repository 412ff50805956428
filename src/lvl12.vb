''' <summary>
''' Runs one level of a two-floor platform game on a Windows Forms form. Key handlers set movement
''' and shooting flags, and each timGame tick applies them by moving picture boxes and testing their
''' bounds for overlaps. One-shot timers handle the delayed steps: timBananaThrow launches the shot
''' after the throw pose, timPepperExplode clears the first enemy after a hit, and timDie restarts
''' play after a death. timEnemyShoot and timEnemyShooting take turns so the first enemy keeps
''' throwing apples. Clicking lblStart turns play on, and touching a finish box resets the level and
''' opens lvl13.
''' </summary>
Public Class lvl12

    'player movement
    Dim enemyDirection As Integer
    ''' <summary>
    ''' Set to 1 by the Up key and cleared when the jump reaches picFloor2 or picWall1; the Up key
    ''' will not set it while a fall is still running.
    ''' </summary>
    Dim movingUp As Integer = 0 'not moving jump
    ''' <summary>
    ''' Set to 1 by the Down key or by walking off the pole, and cleared on reaching picFloor1 or
    ''' picWall1; the Down key will not set it while a jump is still running.
    ''' </summary>
    Dim movingDown As Integer = 0 'not moving gravity
    Dim direction As Integer = 0 ' 0-not, 1-right, 2-left
    Dim bananaPlace As Integer = 1 '1-floor 1, 2-floor 2
    Dim shooting As Integer = 0 '0-not, 1-shooting
    ''' <summary>
    ''' Counts the ticks the pepper shot has flown; the shot ends when it equals My.Settings.range.
    ''' </summary>
    Dim shotRange As Integer = 0
    Dim e1PX As Integer 'enemy pickle position x
    Dim e1PY As Integer 'enemy pickle positon y
    ''' <summary>
    ''' Kept apart from looking so a shot already in flight does not turn when the player turns; it
    ''' only takes the new facing while shooting is 0.
    ''' </summary>
    Dim shotDirection As Integer = 1 '1-right, 2-left
    ''' <summary>
    ''' Last facing (1-right, 2-left), kept while standing still; it picks the sprite and the
    ''' direction of new shots and seeds.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' 1 while a jump or fall has been stopped by picWall1. In that state the horizontal pole block
    ''' is skipped, so the banana can move along the pole until it leaves it.
    ''' </summary>
    Dim onWall As Integer = 0

    ''' <summary>
    ''' Picks the up or down variant of every sprite. It also records which floor the player last
    ''' headed for.
    ''' </summary>
    Dim animationGravity As Integer = 1 ' 1-down, 2-up
    ''' <summary>
    ''' True from the Space press until timBananaThrow ticks; it locks the arrow keys and stops a
    ''' second throw.
    ''' </summary>
    Dim shootingAnimation As Boolean
    Dim enemyShoot As Boolean
    ''' <summary>
    ''' Ticks the apple has flown; at 66 ticks of 3 px, about 198 px, the apple is hidden.
    ''' </summary>
    Dim enemyShotRange As Integer
    Dim e2PX As Integer 'enemy2 pickle position x
    Dim e2PY As Integer 'enemy2 pickle position y
    Dim enemy2Direction As Integer = 1
    ''' <summary>
    ''' Seeds are a second projectile, fired on releasing W, and they can also hit picEnemy2.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    Dim energyBallDirection As Integer = 1 'moving direction 1-left, 2-down, 3-right, 4-up, 5-no move

    ''' <summary>
    ''' Every key is ignored while timGame is off, that is before start, during the death pause and
    ''' after finishing.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' A jump can only start when no fall is running, so movingUp and
                        ' movingDown are never both set by keys.
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' Standing still uses the stand pose for the current facing, while
                            ' moving uses the move pose for the current direction.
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
                        ' The sprite changes only when the direction actually changes, so a held
                        ' key with auto-repeat does not reassign the image every time.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot or seed already in flight keeps its direction, and only the next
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
                    Dim compare1 As Rectangle = picShot.Bounds
                    ' While the pepper explosion is drawn over the first enemy, picShot still
                    ' overlaps it, so Space does nothing until timPepperExplode clears it.
                    If compare1.IntersectsWith(picEnemy1.Bounds) Then

                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Horizontal motion stops for the throw. The shot only appears
                                ' when timBananaThrow ticks, after its interval has passed.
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

    'main game loop
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        Dim compareBall As Rectangle

        compareBall = picEnergyBall.Bounds
        ' The energy ball runs a loop: left until pnlBorder1, down until picFloor1, right until
        ' pnlBorder2, up until picFloor2. The "<>" tests stop a wall it still touches from
        ' re-setting the same direction, and the Else chain allows at most one turn per tick.
        If compareBall.IntersectsWith(pnlBorder1.Bounds) And energyBallDirection <> 2 Then
            energyBallDirection = 2
        Else
            compareBall = picEnergyBall.Bounds
            If compareBall.IntersectsWith(picFloor1.Bounds) And energyBallDirection <> 3 Then
                energyBallDirection = 3
            Else
                compareBall = picEnergyBall.Bounds
                If compareBall.IntersectsWith(pnlBorder2.Bounds) And energyBallDirection <> 4 Then
                    energyBallDirection = 4
                Else
                    compareBall = picEnergyBall.Bounds
                    If compareBall.IntersectsWith(picFloor2.Bounds) And energyBallDirection <> 1 Then
                        energyBallDirection = 1
                    End If
                End If
            End If
        End If

        ' It moves 5 px per tick. Direction 5, set when the second enemy dies, matches no branch,
        ' so the ball stays still.
        If energyBallDirection = 1 Then
            picEnergyBall.Left -= 5
        ElseIf energyBallDirection = 2 Then
            picEnergyBall.Top += 5
        ElseIf energyBallDirection = 3 Then
            picEnergyBall.Left += 5
        ElseIf energyBallDirection = 4 Then
            picEnergyBall.Top -= 5
        End If

        'apple shoot
        If enemyShoot = True Then
            picApple.Left -= 3
            enemyShotRange += 1
            ' When the range runs out, the apple is parked at Top 0 and hidden so it cannot hit
            ' the player.
            If enemyShotRange = 66 Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If

        'gravity
        If movingDown = 1 Then
            ' The fall only acts when bananaPlace is 2. Pressing Down on the lower floor just
            ' clears the flag, so the player cannot sink below picFloor1.
            If bananaPlace = 2 Then
                picBanana.Top += 5
                Dim compare As Rectangle
                ' The fall moves 5 px per step. Landing on the pole stops the fall early with
                ' onWall = 1 and bananaPlace already switched, so walking off can resume it later.
                onWall = 0
                compare = picBanana.Bounds
                If compare.IntersectsWith(picWall1.Bounds) Then
                    onWall = 1
                    movingDown = 0
                    bananaPlace = 1
                End If
                compare = picBanana.Bounds
                If compare.IntersectsWith(picFloor1.Bounds) Then
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else
                movingDown = 0
            End If
        End If

        'jump
        If movingUp = 1 Then
            
            ' The jump mirrors the fall: it only acts from bananaPlace 1, rises 5 px per tick and
            ' stops at picFloor2 or on the pole.
            If bananaPlace = 1 Then
                picBanana.Top -= 5
                Dim compare As Rectangle
                onWall = 0
                compare = picBanana.Bounds
                If compare.IntersectsWith(picWall1.Bounds) Then
                    onWall = 1
                    movingUp = 0
                    bananaPlace = 2
                End If
                compare = picBanana.Bounds
                If compare.IntersectsWith(picFloor2.Bounds) Then
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If

        End If

        'move banana
        If direction <> 0 Then
            Dim Compare As Rectangle
            ' lblPlace is an invisible save slot for the bounds before the step, so a blocked move
            ' can be undone exactly.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' The step size comes from the saved setting My.Settings.speed. With a speed of 3,
                ' one tick moves the banana 3 px.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed

            End If
            'collision: if banana hits the pole and is not on the pole then do not move
            Compare = picBanana.Bounds
            If Compare.IntersectsWith(picWall1.Bounds) Then
                ' The pole blocks walking only when not clinging to it. The banana snaps back to
                ' the saved bounds, so it never ends a tick inside the pole.
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If

            End If
            'end of colision

            'wall
            If onWall = 1 Then
                Dim Compare2 As Rectangle
                Compare2 = picBanana.Bounds
                If Compare2.IntersectsWith(picWall1.Bounds) Then

                Else
                    ' After leaving the pole, bananaPlace is flipped back so the interrupted
                    ' motion resumes on the next ticks. A fall stopped on the pole had set place
                    ' 1, so it becomes movingDown with place 2 and keeps falling to picFloor1. A
                    ' jump does the same upward.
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

        'move shot
        If shooting = 1 Then
            Dim Compare As Rectangle
            Dim Compare1 As Rectangle

            ' The pepper moves 4 px per tick. With a range of 50 it travels 200 px before it is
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

            'enemy one health
            Compare = picShot.Bounds
            ' On a hit the shot stops moving but stays visible, widened to 17 px with the
            ' explosion image. The first enemy's throw timers stop here, so it throws no more
            ' apples.
            If Compare.IntersectsWith(picEnemy1.Bounds) Then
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

            'wall
            Compare1 = picShot.Bounds
            ' The pole stops shots from either side.
            If Compare1.IntersectsWith(picWall1.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        If seedShooting = True Then
            Dim Compare As Rectangle
            Dim Compare1 As Rectangle

            If seedDirection = 1 Then
                picSeed.Left += 4
            Else
                picSeed.Left -= 4
            End If
            seedRange += 1
            ' Seeds use the same range setting and the same 4 px step as the pepper.
            If seedRange = My.Settings.range Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If

            'pickle 1 killrate
            Compare = picSeed.Bounds
            ' A seed removes the first enemy at once by moving it off the form to Top -100, with
            ' no explosion.
            If Compare.IntersectsWith(picEnemy1.Bounds) Then
                picEnemy1.Image = My.Resources.pickDieDown
                timEnemyShoot.Enabled = False
                timEnemyShooting.Enabled = False
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy1.Top = -100
                picSeed.Visible = False
            End If


            'pickle 2 killrate
            Compare = picSeed.Bounds
            ' Hitting the second enemy also removes the energy ball and sets direction 5 so the
            ' ball stops moving. The ball only comes back through the reset in timDie or at the
            ' finish.
            If Compare.IntersectsWith(picEnemy2.Bounds) Then
                seedRange = 0
              
                seedDirection = looking
                seedShooting = False
                picEnemy2.Top = -100
                enemy2Direction = 2
                picSeed.Visible = False
                picEnergyBall.Top = -100
                energyBallDirection = 5
            End If

            'wall
            Compare1 = picSeed.Bounds
            If Compare1.IntersectsWith(picWall1.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
        End If

        'banana death
        Dim compareDie As Rectangle
        compareDie = picBanana.Bounds
        ' Touching any of the three spikes ends the run. timDie then restores the level after its
        ' interval.
        If compareDie.IntersectsWith(picSpike1.Bounds) Or compareDie.IntersectsWith(picSpike2.Bounds) Or compareDie.IntersectsWith(picSpike3.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False

            timEnemyShoot.Enabled = False
            ' If the enemy was caught between charge and throw, its sprite goes back to the stand
            ' pose so it does not freeze mid-throw.
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
                timEnemyShooting.Enabled = False
            End If
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False

            'die animation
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

        'die halth on enemy1 and 2
        Dim compareDie0 As Rectangle
        compareDie0 = picBanana.Bounds
        ' Touching the first enemy, its apple, the second enemy or the energy ball kills the same
        ' way as the spikes. The picEnemy2 and picEnergyBall tests only miss once a seed has moved
        ' them off to Top -100.
        If compareDie0.IntersectsWith(picEnemy1.Bounds) Or compareDie0.IntersectsWith(picApple.Bounds) Or compareDie0.IntersectsWith(picEnemy2.Bounds) Or compareDie0.IntersectsWith(picEnergyBall.Bounds) Then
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

            'die animation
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


        'end of the level
        Dim compareFinish As Rectangle
        compareFinish = picBanana.Bounds
        ' Either finish box ends the level. The reset below matches timDie, but it leaves timGame
        ' off and shows lblStart, so a later return to this form waits for a new start.
        If compareFinish.IntersectsWith(picFinish1.Bounds) Or compareFinish.IntersectsWith(picFinish2.Bounds) Then
            'reset settings
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
            picEnergyBall.Top = 45
            picEnergyBall.Left = 235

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
            timGame.Enabled = False
            lblStart.Visible = True
            picBanana.Image = My.Resources.GBStandDownRight
            picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft

            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            timEnemyShoot.Enabled = False
            timEnemyShooting.Enabled = False
            timPepperExplode.Enabled = False
            ' Width 10 is the normal shot size, undoing the 17 px explosion width.
            picShot.Width = 10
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
            lvl13.Show()
            ' The level number comes from the form name: Mid("lvl12", 4, 2) is "12", and "12" + 1
            ' is numeric addition in VB, giving 13.
            mdlLevel.update(Mid(Me.Name, 4, 2) + 1)
        End If

        ' These calls run on every tick, even on the tick the level ended or the player died.
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        outOfScreen.autoKill(picBanana, picEnemy1)
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.Right Then
                ' Releasing a key only stops the player if that key still sets the direction. With
                ' Right held, pressing and releasing Left leaves direction 0, because direction
                ' had become 2.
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

            If e.KeyCode = Keys.W Then
                ' A seed fires on releasing W and only while the saved count is above zero. Each
                ' shot takes one from My.Settings.seeds, which lblClose saves to disk.
                ' seedShooting is not checked, so a new seed starts its range from 0 even if one
                ' is already flying.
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
        ' These are the enemies' designer positions, read before anything moves them. timDie and
        ' the finish reset restore them.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        picApple.Image = My.Resources.pickAppleInTheAir

    End Sub

    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Play and the enemy's throw cycle start together.
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        lblStart.Visible = False
    End Sub

#Region "button effects"
    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings such as the seed count are saved before End stops the whole program, since End
        ' would otherwise drop the unsaved changes.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        ' Runs once after a pepper hit: it moves the first enemy off the form and puts picShot
        ' back to its normal size, image and parked position.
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

    'banana shoot
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        ' Fires once, one interval after Space. The shot is placed 20 px below the banana's top
        ' and 10 px inside the edge it faces. A throw while a shot is still flying moves that same
        ' picShot back and resets its range.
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
        ' The timer turns itself off and releases shootingAnimation, which unlocks the arrow keys
        ' and the next throw.
        timBananaThrow.Enabled = False
        shootingAnimation = False
    End Sub

    'die
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        ' Restores the start state of the player, both enemies, the energy ball, the shot and the
        ' seed. It then restarts timGame and timEnemyShoot directly, so play resumes after death
        ' without lblStart.
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
        picEnergyBall.Top = 45
        picEnergyBall.Left = 235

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

#Region "enemy shooting"

    'enemy charge
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        ' Charge phase: it shows the throwing pose and hands over to timEnemyShooting. The two
        ' timers keep switching each other on, so there is one apple per full cycle.
        picEnemy1.Image = My.Resources.pickThrowAplThrowingDownLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub

    'enemy shoot
    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' The apple starts 15 px below the first enemy's top and always flies left. Relaunching
        ' moves the current apple back to the enemy.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub
#End Region

End Class
