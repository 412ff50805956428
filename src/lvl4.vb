''' <summary>
''' Runs the next level of the same game: the player moves between floors, walks, throws a shot and
''' can also fire seeds with W. The player faces one apple-throwing enemy and a second enemy that
''' patrols up and down. timGame drives each tick: apple flight, the patrol, vertical and horizontal
''' player motion, shot and seed flight, then the spike, enemy and finish checks. The key handlers
''' only set the flags it reads. timEnemyShoot and timEnemyShooting take turns in the throw cycle,
''' timBananaThrow releases the shot after the throw pose, timPepperExplode removes a shot enemy,
''' and timDie restarts after a death. Reaching a finish pad resets the state and shows lvl5Boss1.
''' </summary>
Public Class lvl4
    Dim enemyDirection As Integer
    ''' <summary>
    ''' movingUp and movingDown are vertical-motion requests that timGame_Tick carries out. The Up
    ''' handler will not set movingUp while movingDown is 1, and the Down handler does the reverse.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    Dim direction As Integer = 0
    ''' <summary>
    ''' 1 means the player rests where a downward move ends (picFloor1 or a wall reached falling). 2
    ''' means it rests where an upward move ends (picFloor2 or a wall reached rising).
    ''' </summary>
    Dim bananaPlace As Integer = 1
    Dim shooting As Integer = 0
    Dim shotRange As Integer = 0
    Dim e1PX As Integer ' enemy 1 start posision X
    Dim e1PY As Integer ' enemy 1 start posision Y
    Dim shotDirection As Integer = 1
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' Set to 1 when a vertical move ends on a wall. While it is 1, walls do not block horizontal
    ''' steps, and walking off the wall resumes the interrupted vertical move.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' 1 selects the Down sprite set and 2 the Up set. The vertical keys set it, and a death or a
    ''' win resets it to 1.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True between pressing Space and timBananaThrow_Tick. Arrow keys and Space are ignored while
    ''' it is set.
    ''' </summary>
    Dim shootingAnimation As Boolean
    Dim enemyShoot As Boolean
    ''' <summary>
    ''' Counts apple ticks. The apple is hidden at 66 ticks, which at 3 px per tick is 198 px of
    ''' travel.
    ''' </summary>
    Dim enemyShotRange As Integer
    Dim e2PX As Integer ' enemy 2 start posision X
    Dim e2PY As Integer ' enemy 2 start posision Y
    ''' <summary>
    ''' 1 moves picEnemy2 down 1 px per tick until it touches picWall2. 2 moves it up until it
    ''' touches picWall1.
    ''' </summary>
    Dim enemy2Direction As Integer = 1
    ''' <summary>
    ''' True while picSeed is in flight. Only the W key-up handler sets it, and only when
    ''' My.Settings.seeds is above zero.
    ''' </summary>
    Dim seedShooting As Boolean = False
    ''' <summary>
    ''' Counts ticks of seed flight. It is compared with the same My.Settings.range as the shot.
    ''' </summary>
    Dim seedRange As Integer = 0
    ''' <summary>
    ''' Like shotDirection: 1 is right and 2 is left. It follows the facing only while no seed is in
    ''' flight.
    ''' </summary>
    Dim seedDirection As Integer = 1

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Input is ignored while timGame is stopped: before Start, during the death pause and
        ' after a win.
        If timGame.Enabled = True Then
            Select e.KeyCode
                Case Keys.Up 'up
                    If shootingAnimation = False Then
                        If movingDown <> 1 Then
                            ' This is only a request. timGame_Tick clears it without moving unless
                            ' bananaPlace is 1.
                            movingUp = 1
                            animationGravity = 2
                            If direction = 0 Then ' no direction
                                If looking = 2 Then
                                    picBanana.Image = My.Resources.GBStandUpLeft
                                ElseIf looking = 1 Then
                                    picBanana.Image = My.Resources.GBStandUpRight
                                End If
                            ElseIf direction = 1 Then ' right
                                picBanana.Image = My.Resources.GBMoveUpRight
                            ElseIf direction = 2 Then ' left
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                    End If
                Case Keys.Down 'down
                    If shootingAnimation = False Then
                        If movingUp <> 1 Then
                            movingDown = 1
                            animationGravity = 1
                            If direction = 0 Then ' no direction
                                If looking = 2 Then
                                    picBanana.Image = My.Resources.GBStandDownLeft
                                ElseIf looking = 1 Then
                                    picBanana.Image = My.Resources.GBStandDownRight
                                End If
                            ElseIf direction = 1 Then ' right
                                picBanana.Image = My.Resources.GBMoveDownRight
                            ElseIf direction = 2 Then ' left
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            End If
                        End If
                    End If
                Case Keys.Left 'left
                    If shootingAnimation = False Then
                        ' The walking sprite is set only on a change of direction, so
                        ' auto-repeated KeyDown events do not reassign it.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot or seed already in flight keeps its heading. Only idle
                        ' projectiles are re-aimed.
                        If shooting = 0 Then shotDirection = 2
                        If seedShooting = False Then seedDirection = 2
                        looking = 2
                    End If
                Case Keys.Right 'right
                    If shootingAnimation = False Then
                        If direction = 0 Or direction = 2 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownRight
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpRight
                            End If
                        End If
                        direction = 1
                        If shooting = 0 Then shotDirection = 1
                        If seedShooting = False Then seedDirection = 1
                        looking = 1
                    End If
                Case Keys.Space
                    Dim intersection As Rectangle = picShot.Bounds
                    ' While the shot overlaps enemy 1 (between a hit and timPepperExplode), Space
                    ' does nothing.
                    If intersection.IntersectsWith(picEnemy1.Bounds) = True Then
                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then

                                ' Throwing stops horizontal motion. The shot only appears when
                                ' timBananaThrow ticks.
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
                                ' This timer switches itself off after spawning the shot.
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

        ' enemy muovendosi
        If enemyShoot = True Then
            ' The apple moves 3 px left per tick. After 66 ticks (198 px) it is parked at Top 0
            ' and hidden.
            picApple.Left -= 3
            enemyShotRange += 1
            If enemyShotRange = 66 Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If
        ' Enemy 2 moves 1 px per tick and reverses only when it touches the wall ahead. It needs
        ' no start signal and keeps patrolling while timGame runs.
        If enemy2Direction = 1 Then
            picEnemy2.Top += 1
            Dim intersection As Rectangle = picEnemy2.Bounds
            If intersection.IntersectsWith(picWall2.Bounds) = True Then
                enemy2Direction = 2
            End If
        ElseIf enemy2Direction = 2 Then
            picEnemy2.Top -= 1
            Dim intersection As Rectangle = picEnemy2.Bounds
            If intersection.IntersectsWith(picWall1.Bounds) = True Then
                enemy2Direction = 1
            End If
        End If

        ' il move button sucha sono deo while loop perchè bro se levi da uoppare 
        ' si dava andando solo a su e giu senza lati
        If movingDown = 1 Then ' basicamente questo e la posizione della bola a questo punto del codice
            ' in base alla dsua posizione si mette o no a cadere senza interrompergli la caduta
            If bananaPlace = 2 Then
                ' The player falls 5 px per tick from bananaPlace 2. Touching a wall counts as
                ' landing on it, and picFloor1 ends the fall.
                picBanana.Top += 5
                onWall = 0
                Dim intersectionbb As Rectangle = picBanana.Bounds
                If intersectionbb.IntersectsWith(picWall1.Bounds) = True Or intersectionbb.IntersectsWith(picWall2.Bounds) = True Then
                    onWall = 1
                    movingDown = 0
                    bananaPlace = 1
                End If
                Dim intersectionfb As Rectangle = picBanana.Bounds
                If intersectionfb.IntersectsWith(picFloor1.Bounds) = True Then
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else
                movingDown = 0
            End If
        End If
        If movingUp = 1 Then
            If bananaPlace = 1 Then
                ' The player rises 5 px per tick from bananaPlace 1 until it touches a wall or
                ' picFloor2.
                picBanana.Top -= 5
                onWall = 0
                Dim intersectionbb As Rectangle = picBanana.Bounds
                If intersectionbb.IntersectsWith(picWall1.Bounds) = True Or intersectionbb.IntersectsWith(picWall2.Bounds) = True Then
                    onWall = 1    ' se la palla tocha un muro allora e fermata a gravità ma quando va sul muro
                    movingUp = 0   ' e su quel muro riprede a cadere z andando verso il muro
                    bananaPlace = 2
                End If
                Dim intersectionfb As Rectangle = picBanana.Bounds
                If intersectionfb.IntersectsWith(picFloor2.Bounds) = True Then
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If
        End If

        If direction <> 0 Then
            ' lblPlace's bounds keep the pre-move rectangle so a step into a wall can be undone.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' Example: with a speed setting of 5 and Left at 100, the player moves to 105, and
                ' it snaps back to 100 if it now overlaps a wall while onWall is 0.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If

            Dim intersectionw As Rectangle = picBanana.Bounds
            If intersectionw.IntersectsWith(picWall1.Bounds) = True Or intersectionw.IntersectsWith(picWall2.Bounds) = True Then
                ' A player standing on a wall already overlaps it, so only a player not on a wall
                ' is blocked.
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If

            ' When the player stands on a wall and no longer overlaps either wall, bananaPlace is
            ' flipped back with the matching movement flag. The interrupted fall or rise then
            ' continues on the next tick.
            If onWall = 1 Then
                Dim intersectionwo As Rectangle = picBanana.Bounds
                If intersectionwo.IntersectsWith(picWall1.Bounds) = True Or intersectionwo.IntersectsWith(picWall2.Bounds) = True Then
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

        ' The shot moves 4 px per tick until the range is reached, it hits enemy 1, or it touches
        ' a wall.
        If shooting = 1 Then
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If

            shotRange += 1
            If shotRange = My.Settings.range Then
                shotRange = 0
                ' Re-aim to the current facing, because Left and Right skip shotDirection while a
                ' shot flies.
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If

            Dim intersectionpse As Rectangle = picShot.Bounds
            ' A hit keeps the shot in place but widens it to 17 px with the explosion image.
            ' timPepperExplode later removes the enemy and the shot. Enemy 1's throw timers stop
            ' until a restart.
            If intersectionpse.IntersectsWith(picEnemy1.Bounds) = True Then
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
            Dim intersectionbw As Rectangle = picShot.Bounds
            If intersectionbw.IntersectsWith(picWall1.Bounds) = True Or intersectionbw.IntersectsWith(picWall2.Bounds) = True Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If


        ' The seed flies like the shot, 4 px per tick with the same range, but it can also hit
        ' enemy 2.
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

            Dim intersectionpse As Rectangle = picSeed.Bounds
            ' A seed removes enemy 1 at once by moving it to Top -100, with no explosion step, and
            ' the seed is hidden.
            If intersectionpse.IntersectsWith(picEnemy1.Bounds) = True Then
                picEnemy1.Image = My.Resources.pickDieDown
                timEnemyShoot.Enabled = False
                timEnemyShooting.Enabled = False
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy1.Top = -100
                picSeed.Visible = False
            End If
            Dim intersectione2pse As Rectangle = picSeed.Bounds
            ' A seed moves enemy 2 to Top -100 and sets its direction to 2, so from there the
            ' patrol moves it upward.
            If intersectione2pse.IntersectsWith(picEnemy2.Bounds) = True Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy2.Top = -100
                enemy2Direction = 2
                picSeed.Visible = False
            End If
            Dim intersectionbw As Rectangle = picSeed.Bounds
            If intersectionbw.IntersectsWith(picWall1.Bounds) = True Or intersectionbw.IntersectsWith(picWall2.Bounds) = True Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
        End If

        ' spike
        Dim intersectionbs As Rectangle = picBanana.Bounds
        ' Touching the spike stops the loop and enemy timers, clears the apple and shows the death
        ' pose. timDie then restarts the level.
        If intersectionbs.IntersectsWith(picSpike1.Bounds) = True Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            ' A wind-up pose is reset to standing because the throw timer is stopped here.
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
                timEnemyShooting.Enabled = False
            End If
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False

            ' The death sprite is chosen from the current gravity and facing.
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

        ' nemici
        Dim intersectionb1 As Rectangle = picBanana.Bounds
        ' Touching either enemy or the apple is handled the same way as the spike.
        If intersectionb1.IntersectsWith(picEnemy1.Bounds) = True Or intersectionb1.IntersectsWith(picApple.Bounds) Or intersectionb1.IntersectsWith(picEnemy2.Bounds) Then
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

        Dim intersectionbf As Rectangle = picBanana.Bounds
        ' Reaching a finish pad restores both enemies, the player at 12,295 facing right, the
        ' shot, the seed and the timers to their start state before moving on to lvl5Boss1.
        If intersectionbf.IntersectsWith(picFinish1.Bounds) = True Or intersectionbf.IntersectsWith(picFinish2.Bounds) = True Then
            ' metti tutto nei valori iniziali 
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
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
            picShot.Width = 10
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False
            seedRange = 0
            ' looking was set to 1 just above, so the seed is re-aimed to the right.
            seedDirection = looking
            seedShooting = False
            picSeed.Top = 0
            picSeed.Visible = False
            ' MsgBox is modal, so the form switch waits until the message is dismissed.
            MsgBox("you won!")
            Me.Hide()
            lvl5Boss1.Show()
            ' Passes the fourth character of the form's name plus one. For a name of lvl4 that is
            ' "4", giving 5.
            mdlLevel.update(Mid(Me.Name, 4, 1) + 1)
        End If

        ' These calls run on every tick, including one on which a death or a win was detected.
        Call achivments(picBanana)
        Call achivment2Obj(picShot, picFinish1)
        Call achivment2Obj(picShot, picFinish2)
        Call autoKill(picBanana, picEnemy1)
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Releasing an arrow stops the player only if it matches the current direction.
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

            ' Seeds fire on key release, so holding W fires once.
            If e.KeyCode = Keys.W Then
                ' No seed is fired at zero seeds, and the count is not decremented.
                If My.Settings.seeds > 0 Then
                    Call mdlSeed.shooting(picSeed, picBanana, looking)
                    ' The seed's flight state is set after the call, so timGame_Tick moves it from
                    ' the next tick on.
                    seedDirection = looking
                    seedRange = 0
                    seedShooting = True
                    ' The count lives in My.Settings, which lblClose_Click saves.
                    My.Settings.seeds -= 1
                End If
            End If
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both enemies' start positions are captured once, so deaths and wins can put back an
        ' enemy that was moved to -100.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        StartPosition = FormStartPosition.WindowsDefaultLocation
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Starting also begins enemy 1's throw cycle. Enemy 2 moves whenever timGame runs.
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' The Start label is Gray while pressed, LightGray under the pointer and DarkGray after
        ' the pointer leaves.
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings, including the seed count, are saved first because End terminates the program
        ' immediately.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        ' Runs once after a hit. It moves enemy 1 out of view at Top -100 and returns the shot to
        ' its normal width, image and parked position.
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = False
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closes this level form and shows fMenu.
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' Spawns the shot after the throw pose: 20 px below the player's top and 10 px inside the
    ''' facing edge. It then restores the standing pose and re-enables input.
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
    ''' Restarts the level after a death. It uses the same reset as a win plus onWall, but shows no
    ''' message, and the game loop and enemy throwing resume at once.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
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
        onWall = 0
        picBanana.Image = My.Resources.GBStandDownRight
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        animationGravity = 1
        seedRange = 0
        ' looking was just reset to 1, so an idle seed is aimed right.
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
    ''' The enemy's throw is a loop of two timers: this one shows the wind-up pose and hands over to
    ''' timEnemyShooting.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickThrowAplThrowingDownLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub

    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' The apple spawns 15 px below enemy 1's top, at its left edge. The pose is reset and this
        ' timer hands back to timEnemyShoot.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandDownLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub

End Class
