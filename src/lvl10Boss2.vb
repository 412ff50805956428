Public Class lvl10Boss2

    Dim enemyDirection As Integer = 1 'this stores which way the enemy is moving
    Dim enemyDirection2 As Integer = 0 'this stores which way the enemy is moving vertically
    Dim movingUp As Integer = 0 'see if banana is moving up (spider man stuff)
    Dim movingDown As Integer = 0 'see if banana is moving down (spider man stuff)
    Dim direction As Integer = 0 'this stores the direction of the player, 0 is not moving, 1 is right, 2 is left
    Dim bananaPlace As Integer = 1 'see if banana is on the top (2) or bottom (1) of the screen
    Dim shooting As Integer = 0 'see if banana is shooting
    Dim shotRange As Integer = 0 'see how many times it moves
    Dim e1PX, e1PY As Integer 'enemy start location
    Dim shotDirection As Integer = 1 'direction of shot
    Dim looking As Integer = 1 'direction banana is facing
    Dim myPosX As Integer 'stores my x from top left
    Dim myPosY As Integer 'stores my y from top left
    Dim onWall As Integer = 0 'see if banana is on bottom of top of screen
    Dim animationGravity As Integer = 1 'see which direction banana is looking (2 is upward, 1 is down)
    Dim shootingAnimation As Boolean 'see if banana is throughing a bomb
    Dim perfectPlay As Boolean = False 'see if player managed to die, if not they get points
    Dim bossHP As Integer = 3 'boss health
    Dim bossGravity As Integer = 1 'boss up and down (1 is down, 2 is up)


    ''' <summary>
    ''' Key presses only count while timGame runs. Up, Down, Left and Right are ignored while
    ''' shootingAnimation is set, which lasts from Space until timBananaThrow ticks.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown 'key press

        If timGame.Enabled = True Then

            Select Case e.KeyCode

                Case Keys.Up 'up pressed

                    ' Up only sets movingUp. timGame_Tick then lifts the banana 5 pixels per tick
                    ' until she touches picFloor2, so the jump between floors is spread over many
                    ' ticks.
                    If shootingAnimation = False Then 'couldnt move when shooting

                        ' Blocking Up while movingDown is 1 means that at most one of the two
                        ' flags is set, so the banana can't be pulled both ways in one tick.
                        If movingDown <> 1 Then 'wont move up when you move down

                            movingUp = 1 'move up
                            animationGravity = 2


                            ' The sprite is picked from the current walk direction, and from the
                            ' facing when standing still, so the flipped pose keeps the way she
                            ' looks.
                            If direction = 0 Then 'for pictureboxes

                                If looking = 2 Then 'look left?

                                    picBanana.Image = My.Resources.GBStandUpLeft 'change to left up

                                ElseIf looking = 1 Then 'look right?

                                    picBanana.Image = My.Resources.GBStandUpRight 'change to right up
                                End If

                            ElseIf direction = 1 Then

                                picBanana.Image = My.Resources.GBMoveUpRight

                            ElseIf direction = 2 Then

                                picBanana.Image = My.Resources.GBMoveUpLeft

                            End If

                        End If

                    End If

                Case Keys.Down 'down pressed

                    If shootingAnimation = False Then 'couldnt move when shooting

                        ' Down mirrors Up: movingDown lowers her 5 pixels per tick in timGame_Tick
                        ' until she meets picFloor1, and is cleared at once if she is already on
                        ' the bottom.
                        If movingUp <> 1 Then 'wont move down when you move up

                            movingDown = 1 'move down
                            animationGravity = 1

                            If direction = 0 Then

                                If looking = 2 Then 'which ever was she looking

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

                Case Keys.Left 'left pressed

                    If shootingAnimation = False Then 'she wont move if shooting

                        ' A held key repeats KeyDown, so the walking image is only set when the
                        ' direction actually changes. Re-pressing Left while already walking left
                        ' keeps the running image.
                        If direction = 0 Or direction = 1 Then 'so it doesnt call the reurce else you get an error

                            If animationGravity = 1 Then

                                picBanana.Image = My.Resources.GBMoveDownLeft

                            ElseIf animationGravity = 2 Then

                                picBanana.Image = My.Resources.GBMoveUpLeft

                            End If

                        End If

                        direction = 2 'now moving left

                        ' A shot already in flight keeps the direction it was thrown in. Only a
                        ' new throw picks up the new facing.
                        If shooting = 0 Then shotDirection = 2 'if not shooting change direction of pepper
                        looking = 2 'she is now looking left

                    End If

                Case Keys.Right 'right pressed

                    If shootingAnimation = False Then 'she wont move if shooting

                        If direction = 0 Or direction = 2 Then 'so it doesnt call the reurce else you get an error

                            If animationGravity = 1 Then

                                picBanana.Image = My.Resources.GBMoveDownRight

                            ElseIf animationGravity = 2 Then

                                picBanana.Image = My.Resources.GBMoveUpRight

                            End If
                        End If

                        direction = 1 'now moving right

                        ' Same rule as Left: shotDirection only follows the facing when no shot is
                        ' flying.
                        If shooting = 0 Then shotDirection = 1 'if not shooting change direction of pepper
                        looking = 1 'she is now looking right

                    End If

                Case Keys.Space 'space pressed

                    ' While the one shot picture still overlaps the boss, Space does nothing, so a
                    ' new throw can't be started on top of a hit.
                    If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then

                    ElseIf timGame.Enabled = True Then

                        If shootingAnimation = False Then

                            ' Throwing stops walking. The key-up handler then finds direction 0
                            ' and leaves the throw sprite alone.
                            direction = 0 'anything else isnt moving

                            shootingAnimation = True 'now shooting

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

                            ' The throw pose stays on screen until timBananaThrow ticks. That tick
                            ' launches the shot and restores the standing pose.
                            timBananaThrow.Enabled = True 'more code in timer tick

                        End If

                    Else 'starts game

                        timGame.Enabled = True
                        lblStart.Visible = False

                    End If

            End Select

        End If

        ' perfectPlay is set by holding Right while the death timer runs, and cleared again on
        ' Right key-up in Form1_KeyUp.
        If timDie.Enabled = True Then 'for perfect thing

            If e.KeyCode = Keys.Right Then

                perfectPlay = True

            End If

        End If

    End Sub

    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick

        ' The boss turns toward the banana by comparing Left edges. It only flips when heading the
        ' wrong way, so enemyDirection 0 is never changed here. Example: boss Left 300, banana
        ' Left 100 and enemyDirection 1 gives enemyDirection 2.
        If picBoss.Left < picBanana.Left And enemyDirection = 2 Then

            enemyDirection = 1

            If bossGravity = 1 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingRightDown
            ElseIf bossGravity = 2 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingRightUp
            End If

        End If

        If picBoss.Left > picBanana.Left And enemyDirection = 1 Then

            enemyDirection = 2

            If bossGravity = 1 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingLeftDown
            ElseIf bossGravity = 2 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingLeftUp
            End If

        End If

        ' Whenever the two Tops differ, enemyDirection is zeroed before the movement block below.
        ' So the boss only moves sideways on ticks where its Top equals the banana's Top, and
        ' otherwise only climbs or drops.
        If picBanana.Top < picBoss.Top Then 'same as before just going up and down

            enemyDirection2 = 1
            bossGravity = 2

            If enemyDirection = 1 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingRightUp
            ElseIf enemyDirection = 2 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingLeftUp
            End If

            enemyDirection = 0

        ElseIf picBanana.Top > picBoss.Top Then

            enemyDirection2 = 2
            bossGravity = 1

            If enemyDirection = 1 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingRightDown
            ElseIf enemyDirection = 2 Then
                picBoss.Image = My.Resources.pickBananaKillerMovingLeftDown
            End If

            enemyDirection = 0

        End If


        ' The boss stands still sideways while the shot overlaps it. When it does move, it goes
        ' My.Settings.speed + 1 pixels, one more than the banana. With speed 3 the banana moves 3
        ' pixels and the boss 4.
        If enemyDirection = 1 Then 'enemy movement

            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then

            Else

                picBoss.Left += My.Settings.speed + 1

            End If

        ElseIf enemyDirection = 2 Then

            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then

            Else

                picBoss.Left -= My.Settings.speed + 1 'movement

            End If
        End If

        ' Vertical boss movement is 2 pixels per tick. Touching the floor it heads for ends the
        ' climb and sets it moving right, though the next tick can zero that again if the Tops
        ' still differ.
        If enemyDirection2 = 1 Then 'enemy movement

            picBoss.Top -= 2

            If picBoss.Bounds.IntersectsWith(picFloor2.Bounds) Then

                enemyDirection2 = 0
                enemyDirection = 1

            End If

        ElseIf enemyDirection2 = 2 Then

            picBoss.Top += 2

            If picBoss.Bounds.IntersectsWith(picFloor1.Bounds) Then

                enemyDirection2 = 0
                enemyDirection = 1

            End If
        End If

        ' When she is already on the bottom, movingDown is simply cleared, so pressing Down there
        ' has no lasting effect.
        If movingDown = 1 Then

            If bananaPlace = 2 Then

                picBanana.Top += 5 'moving the banana

                onWall = 0

                If picBanana.Bounds.IntersectsWith(picFloor1.Bounds) Then

                    bananaPlace = 1
                    movingDown = 0

                End If

            Else

                movingDown = 0

            End If

        End If

        ' Rising works like falling: 5 pixels per tick, and onWall is cleared until picFloor2 is
        ' reached and bananaPlace becomes 2.
        If movingUp = 1 Then

            If bananaPlace = 1 Then

                picBanana.Top -= 5

                onWall = 0 'under the roof

                If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) Then

                    bananaPlace = 2
                    movingUp = 0

                End If

            Else

                movingUp = 0

            End If

        End If

        If direction <> 0 Then 'moves the banana

            ' lblPlace is set to the banana's bounds before she moves, so it holds her position
            ' from the previous tick.
            lblPlace.Bounds = picBanana.Bounds 'my previous position

            If direction = 1 Then

                picBanana.Left += My.Settings.speed 'move banana

            ElseIf direction = 2 Then

                picBanana.Left -= My.Settings.speed

            End If
        End If

        ' The shot moves 4 pixels per tick and is removed after My.Settings.range ticks. With
        ' range 30 it flies 120 pixels. The check is an exact match and shotRange is at least 1
        ' when it is tested, so a range of 0 or less never ends the flight this way.
        If shooting = 1 Then

            If shotDirection = 1 Then 'shooting

                picShot.Left += 4

            Else

                picShot.Left -= 4

            End If

            shotRange += 1 'shooting range

            If shotRange = My.Settings.range Then 'stop shooting line under mini function

                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Visible = False
                ' The picture is parked above the form so that it no longer overlaps the boss.
                ' That keeps it from pausing the boss or blocking Space.
                picShot.Top = -100

            End If

            ' The HP check runs before the decrement. bossHP goes 3, 2, 1, 0 on the first three
            ' hits, and the fourth hit, at 0, kills the boss, so four hits are needed.
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then

                If bossHP > 0 Then

                    bossHP -= 1

                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    picShot.Visible = False
                    picShot.Top = -100

                Else

                    ' The death sprite depends on bossGravity and on the last enemyDirection.
                    ' Direction 1 uses a Left image, and both 2 and 0 use a Right image.
                    If bossGravity = 1 Then

                        If enemyDirection = 1 Then

                            picBoss.Image = My.Resources.pickBananaKillerDieLeftDown

                        ElseIf enemyDirection = 2 Then

                            picBoss.Image = My.Resources.pickBananaKillerDieRightDown

                        Else
                            picBoss.Image = My.Resources.pickBananaKillerDieRightDown

                        End If

                    ElseIf bossGravity = 2 Then

                        If enemyDirection = 1 Then

                            picBoss.Image = My.Resources.pickBananaKillerDieLeftUp

                        ElseIf enemyDirection = 2 Then

                            picBoss.Image = My.Resources.pickBananaKillerDieRightUp

                        Else
                            picBoss.Image = My.Resources.pickBananaKillerDieRightUp

                        End If

                    End If

                    ' The shot is stopped but left visible where it hit, widened to 17 and given
                    ' the explosion image. timPepperExplode later resets the width to 10.
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0

                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex


                    ' Zeroing the bar here sticks because the update at the end of this tick is
                    ' skipped once timPepperExplode is enabled.
                    prbBossHP.Value = 0

                    enemyDirection2 = 0

                    ' Stopping timGame keeps all movement frozen while the explosion shows. The
                    ' explosion tick then does the win handling once.
                    timGame.Enabled = False
                    timBananaThrow.Enabled = False
                    timPepperExplode.Enabled = True

                End If

            End If

        End If

        ' The rest of this tick still runs after the boss dies. The timPepperExplode check stops a
        ' spike or boss touch in that same tick from also starting the death timer.
        If (picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds)) And timPepperExplode.Enabled = False Then

            ' Both death checks stop the game and the throw timer, and show a death pose chosen by
            ' gravity and facing. timDie later resets the level and restarts play.
            timGame.Enabled = False
            timBananaThrow.Enabled = False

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

        If picBanana.Bounds.IntersectsWith(picBoss.Bounds) And timPepperExplode.Enabled = False Then

            timGame.Enabled = False
            timBananaThrow.Enabled = False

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

        achivments(picBanana)

        ' The bar shows bossHP + 1, so it reads 4, 3, 2 and 1 as hits land, and 0 only after the
        ' killing blow.
        If timPepperExplode.Enabled = False Then prbBossHP.Value = bossHP + 1

    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp 'key up

        ' On release the banana stops only if the key matches the current direction. Releasing
        ' Left while walking right doesn't stop her.
        If timGame.Enabled = True Then

            If e.KeyCode = Keys.Right Then 'right key

                If direction = 1 Then 'if it is right and it is released, stop it

                    direction = 0

                    If animationGravity = 1 Then

                        picBanana.Image = My.Resources.GBStandDownRight

                    ElseIf animationGravity = 2 Then

                        picBanana.Image = My.Resources.GBStandUpRight

                    End If

                End If
            End If

            If e.KeyCode = Keys.Left Then 'left key

                If direction = 2 Then 'it it is left and it is release, stop it

                    direction = 0

                    If animationGravity = 1 Then

                        picBanana.Image = My.Resources.GBStandDownLeft

                    ElseIf animationGravity = 2 Then

                        picBanana.Image = My.Resources.GBStandUpLeft

                    End If

                End If

            End If

        End If

        ' Runs whether or not the game is active, so releasing Right during the death timer
        ' cancels perfectPlay.
        If e.KeyCode = Keys.Right Then
            perfectPlay = False
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The boss start position is stored once, so both the win reset and the death reset can
        ' put it back.
        e1PX = picBoss.Left 'enemy location when dies
        e1PY = picBoss.Top 'enemy location when dies

    End Sub

    ''' <summary>
    ''' Clicking the label starts play the same way the Space branch does. The label is shown again
    ''' only by the win reset.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click

        timGame.Enabled = True
        lblStart.Visible = False

    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown

        lblStart.BackColor = Color.Gray

    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter

        lblStart.BackColor = Color.LightGray

    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave

        lblStart.BackColor = Color.DarkGray

    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click

        ' Settings are saved before End so that points and achievement flags from this run are
        ' kept.
        My.Settings.Save()

        End

    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click

        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' The win timer runs once: it turns itself off after putting the boss, shot and banana back to
    ''' their starting values. Unlike timDie it leaves timGame off and shows lblStart.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick

        picBoss.Top = e1PY
        picBoss.Left = e1PX

        enemyDirection = 1
        enemyDirection2 = 0
        bossGravity = 1
        bossHP = 3
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        ' The shot width goes back from the explosion's 17 to 10.
        picShot.Width = 10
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
        picBoss.Image = My.Resources.pickBananaKillerMovingLeftDown
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timPepperExplode.Enabled = False

        MsgBox("you won!") 'won game

        ' The achDisapear5 setting guards the 5-point reward, so it is granted only the first time
        ' this level is won.
        If My.Settings.achDisapear5 <> True Then

            My.Settings.achDisapear5 = True
            My.Settings.points += 5
            MsgBox("you got 5 points!")

        End If

        Me.Hide()

        frmMessage3.Show()

        ' Characters 4 and 5 of the form name are read as a number and increased by one. For a
        ' name such as lvl10Boss2 that gives "10", so 11 is passed to mdlLevel.update.
        mdlLevel.update(CType(Mid(Me.Name, 4, 2), Double) + 1)

    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click

        ' The form is closed and the menu form is shown.
        Me.Close()
        fMenu.Show()

    End Sub

    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick


        ' There is only one shot picture, so throwing again moves it here, restarts its range
        ' and sends it the way the banana faces now.
        shotDirection = looking
        shotRange = 0
        ' The shot starts 20 pixels below the banana's top, and 10 pixels inside whichever edge
        ' she faces.
        picShot.Top = picBanana.Top + 20
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If
        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        shooting = 1


        ' The throw pose is replaced by the standing pose for the same facing and gravity.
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

        ' Turning the timer off makes each throw fire once. Clearing shootingAnimation lets the
        ' movement keys and the next Space work again.
        timBananaThrow.Enabled = False
        shootingAnimation = False

    End Sub

    ''' <summary>
    ''' The death timer runs once and resets the same state as the win timer. It restarts timGame
    ''' straight away, so play resumes without the start label.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick

        ' The boss image and shot width are not reset here, so the boss keeps the last sprite it
        ' had.
        picBoss.Top = e1PY
        picBoss.Left = e1PX

        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = 0
        enemyDirection = 1
        enemyDirection2 = 0
        bossGravity = 1
        bossHP = 3
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295

        timPepperExplode.Enabled = False

        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False

        timGame.Enabled = True

    End Sub

End Class
