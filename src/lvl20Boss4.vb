''' <summary>
''' Runs a four-phase boss fight on a form, driven by a game timer (timGame) that moves the player
''' sprite (picBanana), the player's shot and the boss attacks, and checks every collision. Key
''' handlers only set state flags and sprites; the ticks act on them. Each phase cycles its attacks
''' through the ability value, and a one-shot timer (timChangeAbility) moves ability to the next
''' step. A shot that hits the boss stops play and timSendBack moves the player back, then starts
''' the next phase; a hit after phase 3 sets off timPepperExplode and then win. Death starts timDie,
''' which resets the fight to phase 1 and restarts it.
''' </summary>
Public Class lvl20Boss4
    ''' <summary>
    ''' 1 while the player climbs toward the upper floor; the tick clears it on arrival. A down move
    ''' is refused while this is set, and the reverse holds for movingDown.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' 0 standing, 1 walking right, 2 walking left; the tick moves the sprite only when it is not
    ''' 0.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' 1 on the lower floor (picFloor1), 2 on the upper floor (picFloor2); a vertical move only
    ''' starts from the other floor.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Ticks the current shot has flown; the shot ends when this reaches My.Settings.range.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Boss start position, taken at form load and restored by timDie and win.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    ''' <summary>
    ''' Direction of the flying shot (1 right, 2 left). Key presses update it only while no shot is
    ''' in flight, so a shot does not turn with the player.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Way the player faces (1 right, 2 left); it picks the left or right sprite and the heading of
    ''' the next shot.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Chooses the sprite set: 1 for the lower-floor "Down" images, 2 for the upper-floor "Up"
    ''' images.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from a Space press until timBananaThrow fires; while set, arrow keys and further throws
    ''' are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean
    Dim phase As Integer = 1
    ''' <summary>
    ''' Step within the current phase's attack cycle; timChangeAbility moves it 0 to 1, 1 to 2 and 2
    ''' to 1.
    ''' </summary>
    Dim ability As Integer = 0
    ''' <summary>
    ''' Eleven slots, but only indices 0 to 9 are ever filled or read.
    ''' </summary>
    Dim apple(10) As PictureBox
    ''' <summary>
    ''' Ticks spent in the current attack step; each phase compares it to its own limit.
    ''' </summary>
    Dim waitCount As Integer
    Dim appleCount As Integer
    ''' <summary>
    ''' Pixels taken off My.Settings.speed for each walking step; phase 2's ice attack raises it.
    ''' </summary>
    Dim freeze As Integer = 0
    ''' <summary>
    ''' Per-tick step of the homing mine on each axis, always -1, 0 or 1.
    ''' </summary>
    Dim homingVertical As Integer
    Dim homingHorizontal As Integer
    ''' <summary>
    ''' Make sure the phase 3 X attack and the homing mine are placed once per cycle, not again on
    ''' every tick.
    ''' </summary>
    Dim checkX As Boolean = False
    Dim checkHome As Boolean = False


    ''' <summary>
    ''' Handles input only while the game timer runs. Arrow keys set movement flags and sprites, and
    ''' Space starts a throw.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'movements 
        'up
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' A climb cannot start while a drop is still in progress; the tick later
                        ' clears movingUp on a floor without a move.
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

                    'down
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


                    'left
                Case Keys.Left
                    If shootingAnimation = False Then
                        ' Changes the sprite only when the direction actually changes, so key
                        ' auto-repeat does not restart the walk animation on each repeat.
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
                        looking = 2
                    End If
                    'right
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

                    'shoot
                Case Keys.Space
                    ' A Space press does nothing while the shot still overlaps the boss.
                    If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then

                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Throwing stops walking; the projectile itself is launched later
                                ' by timBananaThrow_Tick.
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
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Main game loop: homing, vertical and horizontal movement, shot flight and hits, death
    ''' checks, the current phase's attack step, apple collisions, and then the health bar.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick

        ' The mine steps one pixel per axis toward the player's top-left corner. For example, a
        ' mine at (419, 289) and a player at (12, 295) give -1 horizontally and +1 vertically. It
        ' keeps homing through the later X steps because ability stays above 0.
        If phase = 3 And ability > 0 Then
            If picHomingMine.Left < picBanana.Left Then
                homingHorizontal = 1
            ElseIf picHomingMine.Left > picBanana.Left Then
                homingHorizontal = -1
            Else
                homingHorizontal = 0
            End If

            If picHomingMine.Top < picBanana.Top Then
                homingVertical = 1
            ElseIf picHomingMine.Top > picBanana.Top Then
                homingVertical = -1
            Else
                homingVertical = 0
            End If
            picHomingMine.Left += homingHorizontal
            picHomingMine.Top += homingVertical
        End If
        'moving up and down
        If movingDown = 1 Then
            ' A drop moves 5 px per tick until the player touches the lower floor. If the player
            ' is already on it, the flag is cleared without moving.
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



        'normal mov
        If direction <> 0 Then

            ' lblPlace takes the player's bounds before this tick's step, so it trails the sprite
            ' by one move.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' Step size is speed minus freeze. With speed 5 and freeze 2 the player moves 3 px
                ' per tick; once freeze equals speed the player cannot move.
                picBanana.Left += My.Settings.speed - freeze
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed - freeze
            End If
        End If


        'the movement of the shots
        If shooting = 1 Then
            If shotDirection = 1 Then
                ' The shot moves 4 px per tick, so range 50 would carry it 200 px before it ends.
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
            ' The boss hit is checked before the shield, so a shot touching both counts as a boss
            ' hit.
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                ' Only a hit after phase 3 ends the fight: the shot is widened and shows the
                ' explosion image, and timPepperExplode later calls win.
                If phase > 3 Then
                    prbBossHP.Value = 0
                    picShot.Width = 17

                    picShot.Image = My.Resources.r_h_c_p_ex
                    picBoss.Image = My.Resources.pickBoss4Die
                    timPepperExplode.Enabled = True
                    timGame.Enabled = False
                    timBananaThrow.Enabled = False
                Else
                    ' Any earlier hit freezes play and hands over to timSendBack, which starts the
                    ' next phase. Exit Sub skips the rest of this tick, so no death check can fire
                    ' on the same frame.
                    picShot.Top = 0
                    picShot.Visible = False
                    If animationGravity = 1 Then
                        If looking = 2 Then
                            picBanana.Image = My.Resources.GBStandDownLeft
                        ElseIf looking = 1 Then
                            picBanana.Image = My.Resources.GBStandDownRight
                        End If
                    ElseIf animationGravity = 2 Then
                        If looking = 2 Then
                            picBanana.Image = My.Resources.GBStandUpLeft
                        ElseIf looking = 1 Then
                            picBanana.Image = My.Resources.GBStandUpRight
                        End If
                    End If
                    picBoss.Image = My.Resources.pickBoss4Stand

                    shootingAnimation = False
                    timGame.Enabled = False
                    timBananaThrow.Enabled = False
                    timChangeAbility.Enabled = False
                    timPepperExplode.Enabled = False
                    timDie.Enabled = False
                    timSendBack.Enabled = True
                    Exit Sub

                End If

            End If
            ' The shield takes the shot and is moved off-screen to -100, until phase 1's next
            ' ability 2 step brings it back.
            If picShot.Bounds.IntersectsWith(picShield.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
                picShield.Top = -100
            End If
        End If


        'gamelose:
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or _
            picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Then

            ' Death stops play and the throw timer and shows the death sprite; timDie then resets
            ' and restarts the fight.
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
        ' Touching the boss, the laser/X bar or the mine kills, and so does the boss reaching
        ' pnlBorder1, which is how phase 4's advance ends in a loss.
        If picBanana.Bounds.IntersectsWith(picBoss.Bounds) Or _
        picBanana.Bounds.IntersectsWith(picLongAttack.Bounds) Or _
        picBanana.Bounds.IntersectsWith(picHomingMine.Bounds) Or _
            picBoss.Bounds.IntersectsWith(pnlBorder1.Bounds) Then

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



        ' Each phase's attack steps run only while timChangeAbility is idle, so a step can start
        ' the timer and then wait for it to change ability.
        If phase = 1 Then
            If timChangeAbility.Enabled = False Then
                If ability = 0 Then
                    ' Ten new apples are laid 15 px apart, starting 200 px right of the boss. With
                    ' the boss at Left 400 they sit at 600, 615 and so on up to 735. Apples from
                    ' the last barrage are disposed first.
                    Dim appleOffset As Integer = 200
                    For idx As Integer = 0 To 9
                        If apple(idx) IsNot Nothing Then apple(idx).Dispose()
                        apple(idx) = New PictureBox
                        With apple(idx)
                            .Left = picBoss.Left + appleOffset
                            .Top = 301
                            .Image = My.Resources.pickAppleInTheAir
                            .Height = 10
                            .Width = 10

                        End With
                        Me.Controls.Add(apple(idx))
                        appleOffset += 15
                    Next idx
                    picBoss.Image = My.Resources.pickBoss4Apple
                    ability = 1
                ElseIf ability = 1 Then
                    For idx As Integer = 0 To 9
                        ' Apples parked at -100 are skipped, so each one is counted only once when
                        ' it reaches pnlBorder1.
                        If apple(idx).Top > -100 Then
                            apple(idx).Left -= 4
                            If apple(idx).Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                                apple(idx).Top = -100
                                appleCount += 1
                            End If
                        End If
                    Next idx
                    ' Once all ten have reached the border, the shield image shows and the timer
                    ' moves ability to 2.
                    If appleCount = 10 Then
                        picBoss.Image = My.Resources.pickBoss4Shield

                        timChangeAbility.Enabled = True
                    End If
                    waitCount += 1
                    ' After 80 ticks of the barrage the boss returns to its standing image.
                    If waitCount = 80 Then

                        picBoss.Image = My.Resources.pickBoss4Stand
                    End If
                ElseIf ability = 2 Then
                    ' Moves the shield between the lower (310) and upper (45) rows; from its
                    ' off-screen -100 it goes to 310. The step then sets ability back to 0, so the
                    ' next tick starts a new barrage without waiting for the timer.
                    If picShield.Top = 310 Then
                        picShield.Top = 45
                    Else
                        picShield.Top = 310
                    End If
                    ability = 0
                    appleCount = 0
                    waitCount = 0

                End If
            End If
        ElseIf phase = 2 Then
            If timChangeAbility.Enabled = False Then
                If ability = 0 Then
                    picBoss.Image = My.Resources.pickBoss4Laser
                    ' Stop then Start restarts the timer's interval, so the charge image holds for
                    ' one full interval before the laser fires.
                    timChangeAbility.Stop()
                    timChangeAbility.Start()
                ElseIf ability = 1 Then
                    ' The laser fills the lower row for 100 ticks, then the boss switches to the
                    ' ice image and the timer moves ability to 2.
                    picLongAttack.Height = 7
                    picLongAttack.Top = 301
                    picLongAttack.BackgroundImage = My.Resources.pickLaser
                    picBoss.Image = My.Resources.pickBoss4LaserStand
                    waitCount += 1
                    If waitCount >= 100 Then
                        picLongAttack.Top = -100
                        picBoss.Image = My.Resources.pickBoss4Ice
                        timChangeAbility.Enabled = True
                    End If
                ElseIf ability = 2 Then
                    ' Each ice step runs once, since it starts the timer at once; the timer
                    ' returns ability to 1, so laser and ice alternate. With speed 5, the sixth
                    ' ice step makes freeze 6 and kills.
                    freeze += 1
                    picBoss.Image = My.Resources.pickBoss4Laser
                    waitCount = 0
                    timChangeAbility.Enabled = True
                    If freeze > My.Settings.speed Then
                        timGame.Enabled = False
                        timBananaThrow.Enabled = False
                        timChangeAbility.Enabled = False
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
                End If

            End If

        ElseIf phase = 3 Then
            If timChangeAbility.Enabled = False Then
                If ability = 0 Then
                    picBoss.Image = My.Resources.pickBoss4HomingMine
                    timChangeAbility.Stop()
                    timChangeAbility.Start()
                ElseIf ability = 1 Then
                    If checkHome = False Then
                        ' The mine is placed at (419, 289) only on the first cycle. After that
                        ' checkHome stays True and the mine keeps chasing from wherever it is.
                        picHomingMine.Top = 289
                        picHomingMine.Left = 419
                        checkHome = True
                    End If
                    waitCount += 1
                    ' After more than 100 ticks the boss shows the X image and the timer moves
                    ' ability to 2.
                    If waitCount > 100 Then
                        picBoss.Image = My.Resources.pickBoss4X
                        timChangeAbility.Enabled = True
                    End If
                ElseIf ability = 2 Then
                    If checkX = False Then
                        picLongAttack.BackgroundImage = My.Resources.pickX
                        picLongAttack.Top = 202
                        picLongAttack.Height = 15
                        checkX = True
                    End If

                    waitCount += 1
                    ' Every 25 ticks the X bar loses 2 px of height and moves down 1 px, so it
                    ' stays centred. From 15 it goes 13, 11 and so on down to 1 in seven steps
                    ' (175 ticks), then hides and the cycle goes back to ability 1.
                    If waitCount >= 25 Then
                        picLongAttack.Height -= 2
                        picLongAttack.Top += 1
                        waitCount = 0
                        If picLongAttack.Height <= 1 Then
                            checkX = False
                            picLongAttack.Top = -100
                            timChangeAbility.Stop()
                            timChangeAbility.Start()
                        End If
                    End If

                End If
            End If

        ElseIf phase = 4 Then
            ' The final phase has no timer: the boss walks left 3 px per tick until it is shot or
            ' reaches pnlBorder1.
            If ability = 0 Then
                picBoss.Image = My.Resources.pickBoss4Moving
                ability = 1
            ElseIf ability = 1 Then
                picBoss.Left -= 3
            End If
        End If

        ' Apples still hold their bounds after removal. timSendBack parks them at -100 so they
        ' cannot kill in later phases.
        For i As Integer = 0 To 9
            If picBanana.Bounds.IntersectsWith(apple(i).Bounds) Then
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

        Next i



        ' The health bar shows 5 minus phase, so phase 2 shows 3. It is skipped while the
        ' explosion runs so the 0 set on the kill stays.
        If timPepperExplode.Enabled = False Then prbBossHP.Value = 5 - phase


        'check achivments
        achivments(picBanana)

        'check screen
        autoKill(picBanana, picBoss)
    End Sub

    ''' <summary>
    ''' Releasing an arrow stops the player only if it is still walking that way, so letting go of
    ''' Left while walking right has no effect.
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

    ''' <summary>
    ''' Stores the boss's designer position for later resets.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        e1PX = picBoss.Left
        e1PY = picBoss.Top

    End Sub

    ''' <summary>
    ''' Starts the game loop the first time and after each win.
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

    ''' <summary>
    ''' Saves settings before End ends the whole application.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.Click
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    ''' <summary>
    ''' One-shot: removes the boss, returns the shot to its normal width and image, and then calls
    ''' win.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picBoss.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s

        timPepperExplode.Enabled = False
        win()
    End Sub


    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' One-shot: launches the shot from the facing side of the player, 20 px below its top. For
    ''' example, facing right it starts at the sprite's Right minus 10. It then restores the
    ''' standing sprite and unlocks input.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        picShot.Top = picBanana.Top + 20
        shotRange = 0
        shotDirection = looking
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
    ''' Resets the whole fight to phase 1 with the player at (12, 295) and starts it again at once,
    ''' without showing the start label.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        For idx As Integer = 0 To 9
            Me.Controls.Remove(apple(idx))
        Next idx
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        picHomingMine.Top = -100
        picShield.Top = -100
        ' The X bar's height is set back to 15 so that the shrink in phase 3 starts from full
        ' height.
        picLongAttack.Height = 15
        checkX = False
        checkHome = False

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
        picLongAttack.Top = -100
        ability = 0
        phase = 1
        appleCount = 0
        waitCount = 0
        freeze = 0
        timPepperExplode.Enabled = False
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBoss4Stand
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timChangeAbility.Enabled = False
        timDie.Enabled = False
        timGame.Enabled = True
    End Sub
    ''' <summary>
    ''' Ends the fight with the same reset as timDie but leaves the game stopped behind the start
    ''' label. It grants 15 points only the first time, tracked by achDisapear7, and then moves on
    ''' to frmMessage5.
    ''' </summary>
    Private Sub win()
        For idx As Integer = 0 To 9
            Me.Controls.Remove(apple(idx))

        Next idx

        picBoss.Top = e1PY
        picBoss.Left = e1PX
        picHomingMine.Top = -100
        picShield.Top = -100
        picLongAttack.Height = 15
        checkX = False
        checkHome = False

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
        picLongAttack.Top = -100
        ability = 0
        phase = 1
        appleCount = 0
        waitCount = 0
        freeze = 0
        timPepperExplode.Enabled = False
        timGame.Enabled = False

        lblStart.Visible = True
        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBoss4Stand
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        MsgBox("you won!")

        If My.Settings.achDisapear7 = False Then
            My.Settings.achDisapear7 = True
            My.Settings.points += 15
            MsgBox("you got 15 points!")
        End If
        Me.Hide()
        frmMessage5.Show()
        ' Takes two characters from the form name starting at the fourth, then adds 1; a name of
        ' "lvl20Boss4" gives "20", and the sum is 21.
        mdlLevel.update(Mid(Me.Name, 4, 2) + 1)

    End Sub

    ''' <summary>
    ''' One-shot ability step: 1 goes to 2, and 0 or 2 goes to 1. waitCount is cleared so the next
    ''' step counts from zero.
    ''' </summary>
    Private Sub timChangeAbility_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timChangeAbility.Tick
        picBoss.Image = My.Resources.pickBoss4Stand


        If ability = 1 Then
            ability = 2
        ElseIf ability = 2 Or ability = 0 Then
            ability = 1

        End If
        waitCount = 0
        timChangeAbility.Enabled = False

    End Sub

    ''' <summary>
    ''' Moves the player left 10 px per tick while play is frozen. From Left 400 it takes 39 ticks
    ''' to reach 10, which is then clamped to 12. After that it moves to the next phase with all
    ''' attacks cleared and resumes the game loop.
    ''' </summary>
    Private Sub timSendBack_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSendBack.Tick
        picBanana.Left -= 10
        If picBanana.Left <= 12 Then
            phase += 1
            ability = 0
            picBanana.Left = 12
            picShield.Top = -100
            For idx As Integer = 0 To 9
                Me.Controls.Remove(apple(idx))
                ' Apples are parked at -100 as well as removed, since the tick still checks their
                ' bounds for collisions.
                apple(idx).Top = -100
            Next idx
            freeze = 0
            picLongAttack.Top = -100
            picHomingMine.Top = -100
            waitCount = 0
            timChangeAbility.Enabled = False
            timSendBack.Enabled = False
            timGame.Enabled = True
        End If
    End Sub
End Class
