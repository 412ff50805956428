''' <summary>
''' A Windows Forms boss fight: the player sprite picBanana moves between two floors, walks, and
''' throws one shot at a boss that cycles through attack patterns. Key handlers only set flags such
''' as movingUp, movingDown, direction and shootingAnimation, and the timGame tick applies them,
''' moves the shot and hazards, checks collisions and runs the boss's phase and ability state
''' machine. While timChangeAbility is enabled it acts as a pause between attacks: every attack
''' branch in timGame runs only while that timer is off, and ending an attack turns it back on so
''' its tick can advance ability. timBananaThrow launches the shot after the throw pose, timDie
''' resets the fight after the player is hit, and timPepperExplode resets it after the third hit on
''' the boss, reports the win and moves on to the next level.
''' </summary>
Public Class lvl15Boss3
    'general
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' 0 means standing, 1 means walking right and 2 means walking left. Any nonzero value makes
    ''' timGame move the sprite by My.Settings.speed pixels each tick.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' 1 after the sprite reaches picFloor1, which a downward move ends on, and 2 after it reaches
    ''' picFloor2, which an upward move ends on.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' Set to 1 while the single shot is in flight. No second shot can exist, because picShot is
    ''' the only shot control.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts timGame ticks of flight, not pixels. The shot moves 4 px per tick, so a range setting
    ''' of 50 gives 200 px.
    ''' </summary>
    Dim shotRange As Integer = 0 'amount pixal travled
    ''' <summary>
    ''' Boss start position, saved in Load and restored by both reset timers.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    ''' <summary>
    ''' 1 means right and 2 means left. It is changed only while no shot is flying, so turning does
    ''' not steer a shot already thrown.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Last facing, 1 for right and 2 for left. It picks the left or right variant of every sprite.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    ''' <summary>
    ''' 1 selects the Down sprite set and 2 the Up set. The Down and Up keys switch it.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from the moment Space is pressed until timBananaThrow fires. While true, the movement
    ''' keys are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean

    ''' <summary>
    ''' 1 to 3 during the fight, and each hit on the boss adds 1. Reaching 4 ends the fight.
    ''' </summary>
    Dim phase As Integer = 1
    ''' <summary>
    ''' 0 is the opening pose, 1 the first attack of the phase and 2 the second. timChangeAbility
    ''' moves it 0→1→2→1 and so on.
    ''' </summary>
    Dim ability As Integer = 0
    'fire
    Dim fireBall(4) As PictureBox
    'ice
    Dim thaw As Integer = 0
    'electric
    Dim leaf(2) As PictureBox
    ''' <summary>
    ''' +1 or -1, flipped when a leaf touches a floor. Leaf 0 and leaf 1 always move vertically in
    ''' opposite directions.
    ''' </summary>
    Dim leafDirection As Integer = 1
    'lightning
    Dim lightningTime As Integer = 0
    'metal
    Dim metal(1) As PictureBox
    ''' <summary>
    ''' plasmaDirection is the vertical sign of the plasma ball. plasmeBounce counts the ticks on
    ''' which it touched a floor, and 5 end the attack.
    ''' </summary>
    Dim plasmaDirection As Integer = 1
    Dim plasmeBounce As Integer = 0
    ''' <summary>
    ''' Every key is ignored unless timGame is running, so nothing reacts before Start is clicked or
    ''' while a death or win reset is pending.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If timGame.Enabled = True Then
    Select Case e.KeyCode
        Case Keys.Up
                    ' Climbing is blocked during a throw and while a drop is still under way. The
                    ' movement itself happens in timGame.
                    If shootingAnimation = False Then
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
                        ' The image is swapped only when the sprite turns or starts walking, so
                        ' auto-repeated KeyDown events while Left is held do not reassign it again
                        ' and again.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot already in flight keeps its direction. Only the next shot takes
                        ' the new facing.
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
            ' No throw starts while picShot overlaps the boss. After the winning hit the shot
            ' stays on the boss showing the explosion image until timPepperExplode resets it.
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
            Else
                If timGame.Enabled = True Then
                    If shootingAnimation = False Then
                        ' Walking stops for the throw. KeyUp then finds direction 0 and does not
                        ' override the throw pose.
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
                        ' The first tick of timBananaThrow launches the shot, so that timer's
                        ' interval is how long the throw pose lasts.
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

    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        ' A drop moves the sprite 5 px per tick until it overlaps picFloor1. If the sprite is
        ' already on floor 1, the flag is simply cleared.
        If movingDown = 1 Then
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

        ' lblPlace takes the sprite's bounds from before this tick's horizontal move.
        If direction <> 0 Then
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
        End If

        'to shoot projectile
        If shooting = 1 Then
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            ' Example: with a range of 50, the shot is hidden after 50 ticks, or 200 px. Top 0
            ' parks it out of the play area.
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0

                picShot.Top = 0
                picShot.Visible = False
            End If

            'to see if you hit the wall and stopped the projectile
            If picShot.Bounds.IntersectsWith(picTallAttack.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If

            ' Each hit adds 1 to phase. The first hit moves from phase 1 to 2 and the third from 3
            ' to 4, which takes the win branch.
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                phase += 1
                ' The win branch freezes the fight and shows the explosion. When timPepperExplode
                ' first fires, it resets everything and moves on.
                If phase > 3 Then
                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex
                    picBoss.Image = My.Resources.pickBoss3Die
                    timPepperExplode.Enabled = True
                    timChangeAbility.Enabled = False
                    timGame.Enabled = False
                    timBananaThrow.Enabled = False
                    prbBossHP.Value = 0
                    Exit Sub
                Else
                    picShot.Top = 0
                    picShot.Visible = False
                    ' A new phase sends the player back to x 12 and restarts from ability 0, with
                    ' all hazards parked off screen.
                    picBanana.Left = 12
                    ability = 0
                    If phase = 2 Then
                        picBoss.Image = My.Resources.pickBoss3Leaf
                    ElseIf phase = 3 Then
                        picBoss.Image = My.Resources.pickBoss3Metal
                    End If
                    ' The tall attack returns to its starting size because the ice thaw narrows it
                    ' and the plasma attack shrinks its height to 50.
                    picTallAttack.Top = -400
                    picTallAttack.Left = 422
                    picTallAttack.Width = 15
                    picTallAttack.Height = 300
                    For n_count As Integer = 0 To 3
                        fireBall(n_count).Top = -100
                        fireBall(n_count).Left = picBoss.Left - 50
                    Next
                    For n_count As Integer = 0 To 1
                        leaf(n_count).Top = -100
                        leaf(n_count).Left = picBoss.Left - 50
                    Next
                    For n_count As Integer = 0 To 1
                        metal(n_count).Top = -100
                        metal(n_count).Left = picBoss.Left - 80
                    Next
                    ' Stop followed by Start restarts the countdown. The new phase therefore waits
                    ' a full interval before its tick moves ability to 1, and until then every
                    ' attack branch is skipped.
                    timChangeAbility.Stop()
                    timChangeAbility.Start()
                End If

            End If
            End If

        'ability hazards
        If picBanana.Bounds.IntersectsWith(picBoss.Bounds) Or picBanana.Bounds.IntersectsWith(picTallAttack.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Then
            ' Touching the boss, the tall attack or either spike kills the player. The rest of
            ' this tick still runs, and timDie performs the reset after its interval.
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

            ' Each fireball, leaf and metal block kills on contact in the same way.
            For n_count As Integer = 0 To 3
                If picBanana.Bounds.IntersectsWith(fireBall(n_count).Bounds) Then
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
            Next

        For n_count As Integer = 0 To 1
            If picBanana.Bounds.IntersectsWith(leaf(n_count).Bounds) Then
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
        Next

        For n_count As Integer = 0 To 1
            If picBanana.Bounds.IntersectsWith(metal(n_count).Bounds) Then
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
        Next

        If phase = 1 Then
            'hide
            'fire
            If ability = 0 And timChangeAbility.Enabled = False Then
                picBoss.Image = My.Resources.pickBoss3Fire
                timChangeAbility.Enabled = True
                'hide2
                'fire
            ElseIf ability = 1 And timChangeAbility.Enabled = False Then
                For n_count As Integer = 0 To 3
                    ' The four fireballs form a column at Top 105, 165, 225 and 285 and slide left
                    ' 5 px per tick. Each one is parked again when it reaches pnlBorder1, and that
                    ' also restarts the pause timer.
                    fireBall(n_count).Top = n_count * 60 + 105
                    fireBall(n_count).Left -= 5
                    If fireBall(n_count).Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                        timChangeAbility.Enabled = True
                        picBoss.Image = My.Resources.pickBoss3Ice
                        fireBall(n_count).Top = -100
                        fireBall(n_count).Left = picBoss.Left - 50
                    End If
                Next
                'ice
            ElseIf ability = 2 And timChangeAbility.Enabled = False Then
                picTallAttack.BackgroundImage = My.Resources.pickIceWall
                picTallAttack.Top = 45
                ' Every 25 ticks the wall loses 2 px of width and moves right 1 px, so it shrinks
                ' about its centre. From 15 px it reaches 1 px after 7 shrinks, which is 175
                ' ticks, and then it is parked.
                thaw += 1
                If thaw >= 25 Then
                    picTallAttack.Width -= 2
                    picTallAttack.Left += 1
                    thaw = 0
                End If
                ' The check is for exactly 1, and a width that starts at 15 and drops by 2 reaches
                ' 1 exactly.
                If picTallAttack.Width = 1 Then
                    picBoss.Image = My.Resources.pickBoss3Fire
                    timChangeAbility.Enabled = True
                    picTallAttack.Left = 422
                    picTallAttack.Top = -400
                    picTallAttack.Width = 15
                End If
            End If
            'electric
        ElseIf phase = 2 Then
            'hide
            If ability = 0 And timChangeAbility.Enabled = False Then
                picBoss.Image = My.Resources.pickBoss3Leaf
                timChangeAbility.Enabled = True
                'hide2
                'leaf
            ElseIf ability = 1 And timChangeAbility.Enabled = False Then
                For n_count As Integer = 0 To 1
                    ' The two Top updates sit inside the loop, so they run twice per tick. Each
                    ' leaf therefore moves 4 px vertically and 4 px left per tick, leaf 0 going
                    ' down while leaf 1 goes up, and the other way after a flip.
                    leaf(n_count).Left -= 4
                    If leaf(n_count).Bounds.IntersectsWith(picFloor1.Bounds) Or leaf(n_count).Bounds.IntersectsWith(picFloor2.Bounds) Then
                        leafDirection = leafDirection * -1
                    End If
                    leaf(0).Top += leafDirection * 2
                    leaf(1).Top -= leafDirection * 2
                    If leaf(n_count).Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                        timChangeAbility.Enabled = True
                        picBoss.Image = My.Resources.pickBoss3Lightning
                        leaf(n_count).Top = -100
                        leaf(n_count).Left = picBoss.Left - 50
                    End If
                Next
                'lightning
            ElseIf ability = 2 And timChangeAbility.Enabled = False Then
                picTallAttack.BackgroundImage = My.Resources.pickLightningWall
                picTallAttack.Top = 45
                ' The wall creeps left 1 px per tick. From x 422 it takes 122 ticks to reach 300,
                ' then it jumps back to 50 px left of the boss, and the second jump ends the
                ' attack.
                picTallAttack.Left -= 1
                If picTallAttack.Left <= 300 Then
                    picTallAttack.Left = picBoss.Left - 50
                    lightningTime += 1
                    If lightningTime >= 2 Then
                        picBoss.Image = My.Resources.pickBoss3Leaf
                        timChangeAbility.Enabled = True
                        lightningTime = 0
                        picTallAttack.Top = -400
                        picTallAttack.Left = picBoss.Left - 50
                    End If
                End If
            End If
            'metal
        ElseIf phase = 3 Then
            'hide
            'metal
            If ability = 1 And timChangeAbility.Enabled = False Then
                For n_count As Integer = 0 To 1
                    ' Two blocks sit at Top picFloor2.Bottom - 1 and 245 px below that, then slide
                    ' left 5 px per tick. Phase 3 has no ability-0 branch, because the hit that
                    ' starts the phase already restarted the pause timer.
                    metal(n_count).Top = picFloor2.Bottom + n_count * 245 - 1
                    metal(n_count).Left -= 5
                    If metal(n_count).Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                        picBoss.Image = My.Resources.pickBoss3Plasma
                        timChangeAbility.Enabled = True
                        metal(n_count).Top = -100
                        metal(n_count).Left = picBoss.Left - 80
                    End If
                Next
                'hide2
                'plasma
            ElseIf ability = 2 And timChangeAbility.Enabled = False Then
                ' A parked ball, which has a negative Top, starts at Top 140. The ball stays 50 px
                ' left of the boss and moves 5 px vertically per tick, reversing on each floor
                ' contact.
                If picTallAttack.Top < 0 Then
                    picTallAttack.Top = 140
                End If

                picTallAttack.Left = picBoss.Left - 50
                picTallAttack.Height = 50
                picTallAttack.BackgroundImage = My.Resources.pickPlasma
                picTallAttack.Top += plasmaDirection * 5
                If picTallAttack.Bounds.IntersectsWith(picFloor1.Bounds) Or picTallAttack.Bounds.IntersectsWith(picFloor2.Bounds) Then
                    plasmaDirection = plasmaDirection * -1
                    plasmeBounce += 1
                End If
                If plasmeBounce >= 5 Then
                    picBoss.Image = My.Resources.pickBoss3Metal
                    timChangeAbility.Enabled = True
                    plasmaDirection = 1
                    plasmeBounce = 0
                    picTallAttack.Top = -400
                End If
            End If
        End If
        ' Value must stay within 0..4 or ProgressBar throws. Phase 1 shows 3 and phase 3 shows 1.
        ' The winning hit shows 0 itself and leaves the tick before this line.
        prbBossHP.Value = 4 - phase
    End Sub

    ''' <summary>
    ''' Walking stops only when the released key matches the current direction, so releasing Left
    ''' while walking right does not stop the sprite.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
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

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The boss's starting position is kept here so both reset timers can put the boss back.
        e1PX = picBoss.Left
        e1PY = picBoss.Top
        'makeing the four pictureboxes for the fire boss
        For n_count As Integer = 0 To 3
            fireBall(n_count) = New PictureBox
            fireBall(n_count).Top = -100
            fireBall(n_count).Left = picBoss.Left - 50
            fireBall(n_count).Width = 25
            fireBall(n_count).Height = 25
            fireBall(n_count).Image = My.Resources.pickFireBall
            Me.Controls.Add(fireBall(n_count))
        Next
        'making two boxes for electric
        For n_count As Integer = 0 To 1
            leaf(n_count) = New PictureBox
            leaf(n_count).Top = -100
            leaf(n_count).Left = picBoss.Left - 50
            leaf(n_count).Width = 25
            leaf(n_count).Height = 25
            leaf(n_count).Image = My.Resources.pickLeaf
            Me.Controls.Add(leaf(n_count))
        Next
        'making two boxes for metal
        For n_count As Integer = 0 To 1
            metal(n_count) = New PictureBox
            metal(n_count).Top = -100
            metal(n_count).Left = picBoss.Left - 80
            metal(n_count).Width = 55
            metal(n_count).Height = 55
            metal(n_count).Image = My.Resources.pickMetal
            Me.Controls.Add(metal(n_count))
        Next
    End Sub

    Private Sub lblStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Sending the floors to the back lets the sprites and hazards draw over them.
        picFloor1.SendToBack()
        picFloor2.SendToBack()
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' The start label shows pressed, hover and normal shades.
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings are saved first because End stops the application at once.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' The win reset matches the reset in timDie, but it leaves timGame off and shows the start
    ''' label again.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        picTallAttack.Top = -400
        picTallAttack.Left = 422
        picTallAttack.Width = 15
        picTallAttack.Height = 300
        For n_count As Integer = 0 To 3
            fireBall(n_count).Top = -100
            fireBall(n_count).Left = picBoss.Left - 50
        Next
        For n_count As Integer = 0 To 1
            leaf(n_count).Top = -100
            leaf(n_count).Left = picBoss.Left - 50
        Next
        For n_count As Integer = 0 To 1
            metal(n_count).Top = -100
            metal(n_count).Left = picBoss.Left - 80
        Next
        phase = 1
        ability = 0
        thaw = 0
        leafDirection = 1
        lightningTime = 0
        plasmaDirection = 1
        plasmeBounce = 0
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        picShot.Width = 10
        direction = 0
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        ' This timer is disabled before the message boxes. A modal MsgBox still processes timer
        ' messages, so leaving it on would run the tick again.
        timPepperExplode.Enabled = False
        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBoss3Stand
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timChangeAbility.Enabled = False
        timDie.Enabled = False

        timGame.Enabled = False
        lblStart.Visible = True
        MsgBox("You Won!")
        ' The 10 points are granted only once, guarded by the achDisapear6 setting.
        If My.Settings.achDisapear6 = False Then
            My.Settings.achDisapear6 = True
            My.Settings.points += 10
            MsgBox("you got 10 points!")
        End If
        Me.Hide()
        frmMessage4.Show()
        ' Mid takes the two characters at positions 4 and 5 of the form's Name, which are parsed
        ' as a number and increased by 1 to give the next level.
        mdlLevel.update(CInt(CDbl(Mid(Me.Name, 4, 2)) + 1))
    End Sub
    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closes this form and returns to the menu.
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' The shot starts 20 px below the sprite's top, 10 px inside the edge it faces. The timer then
    ''' disables itself so it fires only once per throw.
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
    ''' After a death everything returns to its starting state and timGame restarts at once. Its
    ''' next tick sees phase 1 and ability 0 with timChangeAbility off, so it sets the fire pose and
    ''' starts the attack cycle.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        picTallAttack.Top = -400
        picTallAttack.Left = 422
        picTallAttack.Width = 15
        picTallAttack.Height = 300
        For n_count As Integer = 0 To 3
            fireBall(n_count).Top = -100
            fireBall(n_count).Left = picBoss.Left - 50
        Next
        For n_count As Integer = 0 To 1
            leaf(n_count).Top = -100
            leaf(n_count).Left = picBoss.Left - 50
        Next
        For n_count As Integer = 0 To 1
            metal(n_count).Top = -100
            metal(n_count).Left = picBoss.Left - 80
        Next
        phase = 1
        ability = 0
        thaw = 0
        leafDirection = 1
        lightningTime = 0
        plasmaDirection = 1
        plasmeBounce = 0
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
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timChangeAbility.Enabled = False
        timDie.Enabled = False
        timGame.Enabled = True
    End Sub

    ''' <summary>
    ''' Ends the pause between attacks with the standing pose and moves ability to the next attack.
    ''' After the second attack the cycle goes back to the first, and in phase 2 the leaves are
    ''' first placed at Top 185 and 180.
    ''' </summary>
    Private Sub timChangeAbility_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timChangeAbility.Tick
        picBoss.Image = My.Resources.pickBoss3Stand
        If ability = 0 Then
            ability = 1
            If phase = 2 Then
                leaf(0).Top = 185
                leaf(1).Top = 180
            End If
        ElseIf ability = 1 Then
            ability = 2
        ElseIf ability = 2 Then
            ability = 1
            If phase = 2 Then
                leaf(0).Top = 185
                leaf(1).Top = 180
            End If
        End If
        ' Turning itself off is what allows the attack branches in timGame to run.
        timChangeAbility.Enabled = False
    End Sub
End Class
