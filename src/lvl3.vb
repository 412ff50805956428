''' <summary>
''' Runs one level of a side-view game in which the player sprite moves between a lower and an upper
''' floor, walks left and right, throws a projectile at an enemy and dodges that enemy's thrown
''' apples. timGame is the main loop. Each tick it moves the apple, the player and the shot, then
''' checks spikes, the enemy and the finish pads. The key handlers only set the flags that this loop
''' reads. Short timers that switch themselves off drive the animations: timBananaThrow releases the
''' shot after the throw pose, timEnemyShoot and timEnemyShooting take turns to make the enemy
''' throw, timPepperExplode removes a hit enemy, and DieTimer restarts the level after a death.
''' Winning resets the flags and sprites, then hides this form and shows lvl4.
''' </summary>
Public Class lvl3
    Dim enemyDirection As Integer
    ''' <summary>
    ''' movingUp and movingDown are the vertical-motion requests read by timGame_Tick. The Up
    ''' handler will not set movingUp while movingDown is 1, and the Down handler does the reverse,
    ''' so a vertical move cannot be reversed in mid-flight.
    ''' </summary>
    Dim movingUp As Integer = 0 '0 for false, 1 for true
    Dim movingDown As Integer = 0 '0 for false, 1 for true
    Dim direction As Integer = 0 '0 for standing still, 1 for moving right, 2 for moving left
    ''' <summary>
    ''' Going by the tick code, 1 means the player rests where a downward move ends (picFloor1 or a
    ''' wall reached while falling). 2 means it rests where an upward move ends (picFloor2 or a wall
    ''' reached while rising). A vertical move only starts from the opposite value.
    ''' </summary>
    Dim bananaPlace As Integer = 1 '0 for not set, 1 for on highlevel panel, 2 for low level
    Dim shooting As Integer = 0 '0 for not shooting, 1 for shooting
    ''' <summary>
    ''' Counts the ticks of shot flight. At 4 px per tick, the shot covers at most 4 times
    ''' My.Settings.range pixels before it is hidden.
    ''' </summary>
    Dim shotRange As Integer = 0 'so the shot dosen't go on forever
    Dim e1PX As Integer 'original position of enemy
    Dim e1PY As Integer 'original position of enemy
    Dim shotDirection As Integer = 1 '1 for right, 2 for left
    Dim looking As Integer = 1 '1 for right, 2 for left
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' Set to 1 when a vertical move ends on picWall1 or picWall2. While it is 1, walls no longer
    ''' block horizontal steps. Walking off the wall restarts the interrupted vertical move.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Chooses the sprite set. 1 selects the Down pose images and 2 the Up ones. The vertical keys
    ''' set it, and a death or a win resets it to 1.
    ''' </summary>
    Dim animationGravity As Integer = 1
    Dim shootingAnimation As Boolean 'true if banana is curently throwing a pepper
    ''' <summary>
    ''' True while picApple is in flight. timEnemyShooting sets it. It is cleared after 66 ticks, on
    ''' a death or on a win.
    ''' </summary>
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys are ignored entirely while timGame is stopped: before Start is clicked, during the
        ' death pause and after a win.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    ' Arrow keys are refused while the throw pose is showing. timBananaThrow_Tick
                    ' clears shootingAnimation when it releases the shot.
                    If shootingAnimation = False Then
                        If movingDown <> 1 Then
                            ' This is only a request. timGame_Tick clears it without moving unless
                            ' bananaPlace is 1.
                            movingUp = 1
                            animationGravity = 2
                            ' Pick the Up sprite that matches whether the player is walking and
                            ' which way it faces.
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
                        ' The walking sprite is set only when the player is not already walking
                        ' left, so repeated KeyDown events from a held key do not reassign the
                        ' image.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot in flight keeps its heading. Only an idle shot takes the new
                        ' facing.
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
                    ' While the shot still overlaps the enemy (between a hit and
                    ' timPepperExplode), Space does nothing.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then

                    ElseIf timGame.Enabled = True Then
                        If shootingAnimation = False Then
                            ' Throwing stops horizontal motion. The shot itself appears only when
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
                            timBananaThrow.Enabled = True
                        End If
                    Else
                        timGame.Enabled = True
                        lblStart.Visible = False
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Movement is applied before the hazard checks, so every collision test uses this tick's
    ''' positions.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick

        'enemy shooting 
        If enemyShoot = True Then
            ' The apple moves 3 px per tick for 66 ticks. It travels 198 px left of where it
            ' spawned, then is parked at Top 0 and hidden.
            picApple.Left = picApple.Left - 3
            enemyShotRange = enemyShotRange + 1
            If enemyShotRange = 66 Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If

        'banana moving down
        If movingDown = 1 Then
            ' Falling is only possible from bananaPlace 2. Otherwise the request is dropped at
            ' once.
            If bananaPlace = 2 Then
                ' The player falls 5 px per tick until it touches a wall or picFloor1. Touching a
                ' wall counts as landing and sets onWall.
                picBanana.Top = picBanana.Top + 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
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

        'bananamoving up
        If movingUp = 1 Then
            ' Mirror of the fall: the player rises 5 px per tick from bananaPlace 1 until it
            ' touches a wall or picFloor2.
            If bananaPlace = 1 Then
                picBanana.Top = picBanana.Top - 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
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

        'left and right movement
        If direction <> 0 Then
            ' lblPlace's bounds keep the rectangle from before this step, so a move into a wall
            ' can be undone.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' Example: with a speed setting of 5 and Left at 100, walking right gives Left
                ' 105. If that overlaps a wall while onWall is 0, the bounds snap back to 100.
                picBanana.Left = picBanana.Left + My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left = picBanana.Left - My.Settings.speed
            End If

            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                ' A player standing on a wall already overlaps it, so blocking applies only when
                ' onWall is 0.
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If


            ' When the player stands on a wall and no longer overlaps either wall, the vertical
            ' move that the wall interrupted resumes. bananaPlace is flipped back so that the
            ' matching branch above runs on the next tick.
            If onWall = 1 Then
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then

                Else
                    If bananaPlace = 1 Then
                        ' Example: a wall reached while falling set bananaPlace to 1. Here it
                        ' becomes 2 again with movingDown 1, so the fall continues on the next
                        ' tick.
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
        
        'shot moving and collision detection of the shot
        If shooting = 1 Then
            If shotDirection = 1 Then
                picShot.Left = picShot.Left + 4
            Else
                picShot.Left = picShot.Left - 4
            End If
            shotRange = shotRange + 1
            If shotRange = My.Settings.range Then
                shotRange = 0
                ' Re-aim the now idle shot to the current facing, because Left and Right skip
                ' shotDirection while a shot is flying.
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' A hit does not hide the shot. It widens to 17 px and shows the explosion image, and
            ' timPepperExplode later clears both the enemy and the shot. The enemy's throw timers
            ' stop until the level is restarted.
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
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        'colision dection with dangerous objects
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            ' If the enemy was in its wind-up pose, it is returned to standing because its throw
            ' timer is being stopped.
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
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
            
            DieTimer.Enabled = True
        End If
        ' Touching the enemy or its apple is handled the same way as the spike.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Then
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
            
            DieTimer.Enabled = True
        End If
        ' Reaching either finish pad restores the start values: the enemy goes back to e1PX/e1PY
        ' and the player to 12,295 facing right. It then stops the timers and hands over to lvl4.
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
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
            picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
            animationGravity = 1

            timBananaThrow.Enabled = False
            shootingAnimation = 0
            timEnemyShoot.Enabled = False
            timEnemyShooting.Enabled = False
            timPepperExplode.Enabled = False
            picShot.Width = 10
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False

            ' MsgBox is modal, so the form switch happens only after the message is dismissed.
            MsgBox("you won!")
            Me.Hide()
            lvl4.Show()
            If My.Settings.helpBoxes = True Then
                MsgBox("In levels with the seed icon, you can shoot seeds bought in the upgrade shop with W.")
            End If
            ' Passes the fourth character of the form's name plus one. For a name of lvl3 that
            ' character is "3", which gives 4.
            Call mdlLevel.update(Mid(Me.Name, 4, 1) + 1)
        End If

        ' These calls run on every tick, including the tick on which a death or a win was
        ' detected.
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        Call autoKill(picBanana, picEnemy1)
    End Sub
    ''' <summary>
    ''' Releasing an arrow stops the player only if it matches the current direction, so releasing
    ''' Left while walking right changes nothing.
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
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The enemy's start position is captured once here, so deaths and wins can return it after
        ' a hit has moved it off-screen.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation

        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    ''' <summary>
    ''' Starting the level also starts the enemy's throw cycle.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        lblStart.Visible = False
    End Sub
    ''' <summary>
    ''' The Start label is Gray while pressed, LightGray under the pointer and DarkGray after the
    ''' pointer leaves.
    ''' </summary>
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
        ' Settings are saved first because End terminates the program immediately.
        My.Settings.Save()
        End
    End Sub
    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Runs once after a hit. It moves the enemy to Top -100, out of view, then returns the shot to
    ''' its normal width, image and parked position.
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
    ''' Spawns the shot once the throw pose has shown. It appears 20 px below the player's top and
    ''' 10 px inside the facing edge, then the standing pose and arrow input are restored.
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
    ''' Restarts the level after a death. It applies the same reset as a win, but shows no message,
    ''' and the game loop and enemy throwing resume at once instead of waiting for Start.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DieTimer.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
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
        picBanana.Image = My.Resources.GBStandDownRight
        picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = 0
        DieTimer.Enabled = False
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
    End Sub

    
    ''' <summary>
    ''' The enemy's throw is a loop of two timers. This one shows the wind-up pose and hands over to
    ''' timEnemyShooting, which releases the apple and hands back.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickThrowAplThrowingUpLeft
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False

    End Sub

    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' The apple starts 15 px below the enemy's top, at its left edge. timGame_Tick then moves
        ' it.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub
End Class
