''' <summary>
''' A Windows Forms boss level in which the player's sprite walks along a bottom floor or flips to a
''' top floor, throws a single shot at a boss, and dodges a circling energy ball, spikes and three
''' phases of alternating boss attacks. The key handlers only set flags and sprites. timGame_Tick
''' reads those flags each tick and does all movement, collision and boss logic. One-shot timers,
''' switched on by the key handler or the game tick, switch themselves off again and provide the
''' throw delay, the attack wind-up, the reset after a death and the victory sequence. Three hits on
''' the boss push phase past 3 and win; touching any hazard resets the fight to phase 1.
''' </summary>
Public Class lvlExtraBoss3
    ''' <summary>
    ''' Set to 1 by the Up key; the game tick then lifts the sprite 5 px per tick until it meets
    ''' picFloor2 and clears it. movingDown is its mirror, and each one blocks the other from
    ''' starting.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Walking state read each tick: 0 standing, 1 moving right, 2 moving left. A throw forces it
    ''' to 0.
    ''' </summary>
    Dim direction As Integer = 0
    '1 - on bottom floor; 2 - on top floor
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while picShot is in flight. The Left and Right keys leave shotDirection alone then, so a
    ''' flying shot keeps its course.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts the ticks the current shot has flown. The shot moves 4 px per tick and stops after
    ''' My.Settings.range ticks, so a range of 50 covers 200 px.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' The boss's starting position, taken at load and restored by the death and victory resets.
    ''' </summary>
    Dim e1PX, e1PY As Integer
    ''' <summary>
    ''' 1 sends the shot right; any other value sends it left.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Facing: 1 right, 2 left. It picks the left or right sprites and is copied into shotDirection
    ''' at each throw.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX, myPosY As Integer
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Selects the sprite set: 1 uses the Down images and 2 the Up images. The Up and Down keys set
    ''' it at once, before the vertical move has finished.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from the Space press until timBananaThrow_Tick. It blocks the movement keys and further
    ''' throws.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' Boss hits so far plus one. Values 1 to 3 choose the attack set, and a value above 3 means
    ''' the boss is beaten.
    ''' </summary>
    Dim phase As Integer = 1
    Dim ability As Integer = 0
    '0 - no ability selected
    '1 - using ability 1  '2 - using ability 2
    Dim fireBall(4) As PictureBox
    ''' <summary>
    ''' Ticks since the ice wall last shrank. Every 25 ticks the wall loses 2 px of width.
    ''' </summary>
    Dim thaw As Integer = 0
    ''' <summary>
    ''' Two leaves that fly left while moving in opposite vertical directions.
    ''' </summary>
    Dim leaf(2) As PictureBox
    ''' <summary>
    ''' +1 or -1. Each step moves leaf(0) down and leaf(1) up by twice this value, and it flips when
    ''' a leaf touches either floor.
    ''' </summary>
    Dim leafDirection As Integer = 1
    ''' <summary>
    ''' Number of finished lightning-wall sweeps; the attack ends after 2.
    ''' </summary>
    Dim lightningTime As Integer = 0
    ''' <summary>
    ''' Two metal blocks that slide left along rows measured from picFloor2.
    ''' </summary>
    Dim metal(1) As PictureBox
    ''' <summary>
    ''' +1 or -1: the plasma block's vertical direction, reversed on each floor contact.
    ''' </summary>
    Dim plasmaDirection As Integer = 1
    ''' <summary>
    ''' Floor contacts made by the plasma block; 5 ends the attack.
    ''' </summary>
    Dim plasmeBounce As Integer = 0
    Dim energyBallDirection As Integer = 1
    '1 - left
    '2 - down
    '3 - right
    '4 - up
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys act only while the game timer runs, so input is ignored before the start, during
        ' the death delay and after victory.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    ' Only one vertical move runs at a time, so Up is refused while a downward
                    ' move is in progress. Pressing Up on the top floor is harmless: the tick
                    ' clears movingUp when bananaPlace is already 2.
                    If shootingAnimation = False Then
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' A standing sprite takes its side from looking; a walking sprite
                            ' takes it from direction.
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
                    ' Mirror of the Up case. Down is refused while an upward move runs, and it
                    ' switches to the Down sprite set at once.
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
                        ' The walking image is assigned only when the direction changes, so key
                        ' auto-repeat does not reassign it on every repeat.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot already in flight keeps its direction; only the next throw picks
                        ' up the new facing.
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
                    ' A Space press is ignored while the shot overlaps the boss.
                    Dim rect1 As Rectangle = picShot.Bounds
                    If rect1.IntersectsWith(picBoss.Bounds) Then
                    ElseIf timGame.Enabled = True Then
                        If shootingAnimation = False Then
                            ' Stops walking for the throw. The shot itself is launched later, by
                            ' timBananaThrow_Tick, after that timer's interval.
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
    ''' The main loop, in this order: it moves the energy ball, the sprite and the shot, resolves
    ''' boss hits and player deaths, and then runs the current phase's attack. Deaths are therefore
    ''' checked against this tick's new positions.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        ' The inequality guards let a ball that already turned fall through to the next wall test.
        ' In a corner that overlaps both pnlBorder1 and picFloor1, a ball already heading down (2)
        ' is switched right (3), so it turns the corner instead of sticking.
        If picEnergyBall.Bounds.IntersectsWith(pnlBorder1.Bounds) And Not energyBallDirection = 2 Then
            energyBallDirection = 2
        ElseIf picEnergyBall.Bounds.IntersectsWith(picFloor1.Bounds) And Not energyBallDirection = 3 Then
            energyBallDirection = 3
        ElseIf picEnergyBall.Bounds.IntersectsWith(pnlBorder2.Bounds) And Not energyBallDirection = 4 Then
            energyBallDirection = 4
        ElseIf picEnergyBall.Bounds.IntersectsWith(picFloor2.Bounds) And Not energyBallDirection = 1 Then
            energyBallDirection = 1
        End If
        ' Moves 5 px per tick. Together with the tests above, the ball circles the arena: left to
        ' pnlBorder1, down to picFloor1, right to pnlBorder2, up to picFloor2.
        If energyBallDirection = 1 Then
            picEnergyBall.Left -= 5
        ElseIf energyBallDirection = 2 Then
            picEnergyBall.Top += 5
        ElseIf energyBallDirection = 3 Then
            picEnergyBall.Left += 5
        ElseIf energyBallDirection = 4 Then
            picEnergyBall.Top -= 5
        End If
        ' The vertical flip moves 5 px per tick until the sprite touches the other floor. If the
        ' sprite is already on the target floor, the request is simply cleared.
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picFloor1.Bounds) Then
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else : movingDown = 0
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
            Else : movingUp = 0
            End If
        End If


        ' lblPlace receives the sprite's bounds from before this tick's horizontal step.
        If direction <> 0 Then
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' The walking speed in pixels per tick comes from the saved settings, so the same
                ' level moves faster as that setting grows.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
        End If
        ' Only one shot exists. Reaching the range limit, touching picTallAttack or touching the
        ' boss each end it, and shotDirection then takes the current facing.
        If shooting = 1 Then
            If shotDirection = 1 Then
                picShot.Left += 4
            Else : picShot.Left -= 4
            End If
            shotRange += 1
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' The ice, lightning and plasma walls all use picTallAttack, so every one of them
            ' stops the shot.
            If picShot.Bounds.IntersectsWith(picTallAttack.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' A boss hit advances the phase.
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                phase += 1
                ' Winning hit. The shot is widened and left visible as the explosion image, and
                ' every timer except timPepperExplode is stopped; that timer's tick does the
                ' victory sequence.
                If phase > 3 Then
                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex
                    picBoss.Image = My.Resources.pickBoss3Die
                    timPepperExplode.Enabled = True
                    timChangeAbility.Enabled = False
                    timBananaThrow.Enabled = False
                    timGame.Enabled = False
                Else
                    ' Non-final hit: clears every attack, moves the player back to the left, and
                    ' restarts the wind-up timer. Stop followed by Start restarts its countdown
                    ' even if it was already running. Phase 3 has no ability 0 branch, so this
                    ' restart is what starts its first attack.
                    picShot.Top = 0
                    picShot.Visible = False
                    picBanana.Left = 12
                    ability = 0
                    If phase = 2 Then
                        picBoss.Image = My.Resources.pickBoss3Leaf
                    ElseIf phase = 3 Then
                        picBoss.Image = My.Resources.pickBoss3Metal
                    End If
                    picEnergyBall.Top = 45
                    picEnergyBall.Left = 235
                    picTallAttack.Top = -400
                    picTallAttack.Left = 422
                    picTallAttack.Width = 15
                    picTallAttack.Height = 300
                    For a = 0 To 3 Step 1
                        fireBall(a).Top = -100
                        fireBall(a).Left = picBoss.Left - 50
                    Next
                    For a = 0 To 1 Step 1
                        leaf(a).Top = -100
                        leaf(a).Left = picBoss.Left - 50

                    Next
                    For a = 0 To 1 Step 1
                        metal(a).Top = -100
                        metal(a).Left = picBoss.Left - 80

                    Next
                    timChangeAbility.Stop()
                    timChangeAbility.Start()
                End If
            End If
        End If

        ' Touching the boss, a wall, a spike or the energy ball stops play, shows the death sprite
        ' that matches the sprite set and facing, and lets timDie_Tick reset the fight.
        If picBanana.Bounds.IntersectsWith(picBoss.Bounds) Or picBanana.Bounds.IntersectsWith(picTallAttack.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Or picBanana.Bounds.IntersectsWith(picEnergyBall.Bounds) Then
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
        ' The projectile lists get the same death check. Parked projectiles sit at Top -100 and
        ' left of the boss.
        For a = 0 To 3 Step 1
            If picBanana.Bounds.IntersectsWith(fireBall(a).Bounds) Then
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
        For a = 0 To 1 Step 1
            If picBanana.Bounds.IntersectsWith(leaf(a).Bounds) Then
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
        For a = 0 To 1 Step 1
            If picBanana.Bounds.IntersectsWith(metal(a).Bounds) Then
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
        ' A touch in the tick of the winning hit leaves the level to timPepperExplode.
        If phase > 3 Then
            timDie.Enabled = False
        End If

        'part 2: boss movements
        If phase = 1 Then
            ' Every attack branch runs only while timChangeAbility is off. While that timer runs,
            ' the boss shows the next attack's image as a wind-up, and no attack moves.
            If ability = 0 And Not timChangeAbility.Enabled Then
                picBoss.Image = My.Resources.pickBoss3Fire
                timChangeAbility.Enabled = True
            ElseIf ability = 1 And Not timChangeAbility.Enabled Then
                For a = 0 To 3 Step 1
                    ' The four rows sit at Top 105, 165, 225 and 285. The fireballs advance 5 px
                    ' per tick.
                    fireBall(a).Top = (a * 60) + 105
                    fireBall(a).Left -= 5
                    ' A fireball that reaches pnlBorder1 is parked again, and the ice image plus a
                    ' restarted timer announce ability 2.
                    If fireBall(a).Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                        timChangeAbility.Enabled = True
                        picBoss.Image = My.Resources.pickBoss3Ice
                        fireBall(a).Top = -100
                        fireBall(a).Left = picBoss.Left - 50
                    End If
                Next
            ElseIf ability = 2 And Not timChangeAbility.Enabled Then
                ' The ice wall drops to Top 45 and thaws slowly.
                picTallAttack.BackgroundImage = My.Resources.pickIceWall
                picTallAttack.Top = 45
                thaw += 1
                ' Each shrink takes 2 px of width and moves the wall 1 px right, keeping its
                ' centre fixed. Starting from width 15, seven shrinks reach width 1 after 175
                ' ticks.
                If thaw >= 25 Then
                    picTallAttack.Width -= 2
                    picTallAttack.Left += 1
                    thaw = 0
                End If
                ' Fully thawed: the wall is parked at Top -400 with width 15 again, and the fire
                ' image and a restarted timer lead back to ability 1.
                If picTallAttack.Width = 1 Then
                    picBoss.Image = My.Resources.pickBoss3Fire
                    timChangeAbility.Enabled = True
                    picTallAttack.Left = 422
                    picTallAttack.Top = -400
                    picTallAttack.Width = 15
                End If
            End If
        ElseIf phase = 2 Then
            If ability = 0 And Not timChangeAbility.Enabled Then
                picBoss.Image = My.Resources.pickBoss3Leaf
                timChangeAbility.Enabled = True
            ElseIf ability = 1 And Not timChangeAbility.Enabled Then
                For a = 0 To 1 Step 1
                    ' The leaves move left 4 px per tick, and any floor contact reverses both of
                    ' their vertical directions.
                    leaf(a).Left -= 4
                    If leaf(a).Bounds.IntersectsWith(picFloor1.Bounds) Or leaf(a).Bounds.IntersectsWith(picFloor2.Bounds) Then
                        leafDirection = leafDirection * (-1)
                    End If
                    ' These two lines sit inside the loop, so they run twice per tick. Each leaf
                    ' moves 4 px vertically per tick.
                    leaf(0).Top += (leafDirection * 2)
                    leaf(1).Top -= (leafDirection * 2)

                    If leaf(a).Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                        timChangeAbility.Enabled = True
                        picBoss.Image = My.Resources.pickBoss3Lightning
                        leaf(a).Top = -100
                        leaf(a).Left = picBoss.Left - 50
                    End If
                Next
            ElseIf ability = 2 And Not timChangeAbility.Enabled Then
                ' The lightning wall drops to Top 45 and creeps left 1 px per tick.
                picTallAttack.BackgroundImage = My.Resources.pickLightningWall
                picTallAttack.Top = 45
                picTallAttack.Left -= 1
                ' Each time the wall passes Left 300 it jumps back to 50 px left of the boss and
                ' counts one sweep. After a phase change it starts at Left 422, so the first sweep
                ' takes 122 ticks.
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
        ElseIf phase = 3 Then
            If ability = 1 And Not timChangeAbility.Enabled Then
                For a = 0 To 1 Step 1
                    ' Row a sits at picFloor2.Bottom - 1 + a * 245. Row 0 therefore overlaps the
                    ' top floor's lower edge by 1 px, and row 1 is 245 px lower.
                    metal(a).Top = picFloor2.Bottom + (a * 245) - 1
                    metal(a).Left -= 5
                    If metal(a).Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                        picBoss.Image = My.Resources.pickBoss3Plasma
                        timChangeAbility.Enabled = True
                        metal(a).Top = -100
                        metal(a).Left = picBoss.Left - 80
                    End If
                Next
            ElseIf ability = 2 And Not timChangeAbility.Enabled Then
                ' Top is below 0 only while the block is parked at -400, so the block re-enters at
                ' Top 140 once per attack.
                If picTallAttack.Top < 0 Then
                    picTallAttack.Top = 140
                End If
                picTallAttack.Left = picBoss.Left - 50
                picTallAttack.Height = 50
                picTallAttack.BackgroundImage = My.Resources.pickPlasma
                picTallAttack.Top += plasmaDirection * 5
                ' Each floor contact reverses the block's 5 px vertical step and counts as one
                ' bounce.
                If picTallAttack.Bounds.IntersectsWith(picFloor1.Bounds) Or picTallAttack.Bounds.IntersectsWith(picFloor2.Bounds) Then
                    plasmaDirection = plasmaDirection * (-1)
                    plasmeBounce += 1
                End If

                ' After 5 bounces the block is parked and the direction and bounce counters are
                ' reset for the next plasma attack. The height of 50 stays until a phase change or
                ' death restores 300.
                If plasmeBounce >= 5 Then
                    picBoss.Image = My.Resources.pickBoss3Metal
                    timChangeAbility.Enabled = True
                    plasmaDirection = 1
                    plasmeBounce = 0

                    picTallAttack.Top = -400
                End If
            End If

        End If
        ' 4 - phase gives 3, 2 and 1 for the three phases and 0 once the boss is beaten.
        prbBossHP.Value = 4 - phase
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If timGame.Enabled = True Then
            ' Releasing a key stops walking only if it matches the current direction. If Right is
            ' pressed while Left is still held and Left is then released, walking right continues.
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
        ' Stored so the resets can put the boss back.
        e1PX = picBoss.Left
        e1PY = picBoss.Top

        ' The projectiles are built at run time, parked off screen at Top -100, and added to the
        ' form so that they draw and their Bounds can be tested.
        For a = 0 To 3 Step 1
            fireBall(a) = New PictureBox
            fireBall(a).Top = -100
            fireBall(a).Left = picBoss.Left - 50
            fireBall(a).Width = 25
            fireBall(a).Height = 25
            fireBall(a).Image = My.Resources.pickFireBall
            Me.Controls.Add(fireBall(a))
        Next
        For a = 0 To 1 Step 1
            leaf(a) = New PictureBox
            leaf(a).Top = -100
            leaf(a).Left = picBoss.Left - 50
            leaf(a).Width = 25
            leaf(a).Height = 25
            leaf(a).Image = My.Resources.pickLeaf
            Me.Controls.Add(leaf(a))
        Next
        For a = 0 To 1 Step 1
            metal(a) = New PictureBox
            metal(a).Top = -100
            metal(a).Left = picBoss.Left - 80
            metal(a).Width = 55
            metal(a).Height = 55
            metal(a).Image = My.Resources.pickMetal
            Me.Controls.Add(metal(a))
        Next
    End Sub

    Private Sub lblStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' The floors are sent to the back so the runtime projectiles and the other sprites draw
        ' over them.
        picFloor1.SendToBack()
        picFloor2.SendToBack()
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' Together with the two handlers below, this shades the start label darker on press,
        ' lighter on hover and back on leave.
        lblStart.BackColor = Color.Gray

    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray

    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray

    End Sub

    Private Sub lblClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings are saved first because End stops the process at once.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Victory sequence. It repeats the death reset and also restores the shot width, the boss
    ''' image and the start label.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        picEnergyBall.Top = 45
        picEnergyBall.Left = 235
        picTallAttack.Top = -400
        picTallAttack.Left = 422
        picTallAttack.Width = 15
        picTallAttack.Height = 300
        For a = 0 To 3 Step 1
            fireBall(a).Top = -100
            fireBall(a).Left = picBoss.Left - 50
        Next
        For a = 0 To 1 Step 1
            leaf(a).Top = -100
            leaf(a).Left = picBoss.Left - 50
        Next
        For a = 0 To 1 Step 1
            metal(a).Top = -100
            metal(a).Left = picBoss.Left - 80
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
        ' Undoes the widening to 17 made for the explosion image.
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBoss3Stand
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timChangeAbility.Enabled = False
        timDie.Enabled = False
        ' Every timer is off before the message boxes, so no tick runs while they are shown.
        timGame.Enabled = False
        lblStart.Visible = True
        'if you win
        MsgBox("You Won!")


        ' The achievement flag allows the 10 points only on the first win; the range increase
        ' below is applied on every win.
        If My.Settings.achDisapear6 = False Then
            My.Settings.achDisapear6 = True
            My.Settings.points += 10
            MsgBox("you got 10 points!")
        End If
        My.Settings.range += 5
        MsgBox("You got 20 range!")
        ' The level is hidden already reset, and the next boss form is shown.
        Me.Hide()
        lvlExtraBoss4.Show()
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closes this level and returns to the menu form.
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' Fires once, after the throw's wind-up. It places the shot beside the sprite, starts its
    ''' flight and restores the standing image.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        shotDirection = looking
        shotRange = 0
        ' The shot starts 20 px below the sprite's top edge and 10 px inside the edge it faces.
        picShot.Top = picBanana.Top + 20
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If
        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        shooting = 1

        '-------------------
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
        '--------------

        timBananaThrow.Enabled = False
        ' With this timer disabled, the tick runs once per throw. Clearing the flag unlocks the
        ' movement keys and Space again.
        shootingAnimation = False
    End Sub

    ''' <summary>
    ''' Death reset. The whole fight returns to phase 1 and play resumes immediately, without the
    ''' start label. The boss image is left alone; the phase 1 ability 0 branch sets it on the next
    ''' game tick.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        picEnergyBall.Top = 45
        picEnergyBall.Left = 235
        picTallAttack.Top = -400
        picTallAttack.Left = 422
        picTallAttack.Width = 15
        picTallAttack.Height = 300
        For a = 0 To 3 Step 1
            fireBall(a).Top = -100
            fireBall(a).Left = picBoss.Left - 50
        Next
        For a = 0 To 1 Step 1
            leaf(a).Top = -100
            leaf(a).Left = picBoss.Left - 50
        Next
        For a = 0 To 1 Step 1
            metal(a).Top = -100
            metal(a).Left = picBoss.Left - 80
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
        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timChangeAbility.Enabled = False
        timDie.Enabled = False
        ' Restarting timGame here is what makes the level continue with no further input.
        timGame.Enabled = True
    End Sub

    Private Sub timChangeAbility_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timChangeAbility.Tick
        ' When the wind-up ends, the boss shows its standing image while the attack plays.
        picBoss.Image = My.Resources.pickBoss3Stand
        ' Ability goes 0 to 1, then alternates 2 and 1. The game tick re-enables this timer at the
        ' end of each attack.
        If ability = 0 Then
            ability = 1
            If phase = 2 Then
                ' The leaves start 5 px apart in height and then move in opposite directions.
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
        ' Disabling itself makes each wind-up last exactly one interval.
        timChangeAbility.Enabled = False
    End Sub

End Class
