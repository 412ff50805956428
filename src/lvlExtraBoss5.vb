''' <summary>
''' A timer-driven boss fight in which the player moves between two floors, throws a shot, and must
''' hit the boss six times. Key events only set flags and sprites, and timGame's tick applies them
''' each frame. That tick also checks for deaths and runs a per-phase state machine in which the
''' boss cycles through a pose, an attack and a floor switch, coordinated with timChangeAbillity. A
''' hit below phase 6 stops play and hands control to timSendBack, which repositions both sides
''' before restarting timGame. A hit in phase 6 leads through timPepperExplode to win(), while a
''' death leads to timDie; both reset the shared fields below.
''' </summary>
Public Class lvlExtraBoss5
    Dim enemyDirection As Integer
    ''' <summary>
    ''' Each is 1 while the player is travelling to the other floor. The tick moves the player 5 px
    ''' per frame and clears the flag on arrival, and a key cannot start one move while the other is
    ''' active.
    ''' </summary>
    Private movingUp As Integer = 0
    Private movingDown As Integer = 0
    ''' <summary>
    ''' 0 means standing, 1 means moving right and 2 means moving left; the tick adds or subtracts
    ''' My.Settings.speed each frame accordingly.
    ''' </summary>
    Private direction As Integer = 0
    ''' <summary>
    ''' 1 means the player is on the lower floor (picFloor1) and 2 means the upper floor
    ''' (picFloor2). A vertical move only proceeds from the opposite floor.
    ''' </summary>
    Private bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while picShot is in flight. shotRange counts the frames it has flown.
    ''' </summary>
    Private shooting As Integer = 0
    Private shotRange As Integer = 0
    ''' <summary>
    ''' The boss start position, captured on load and restored by timDie and win.
    ''' </summary>
    Private e1PX As Integer
    Private e1PY As Integer
    ''' <summary>
    ''' The flight direction of picShot, using 1 and 2 like looking. The key handlers only change it
    ''' while no shot is flying, so a shot in flight keeps its heading.
    ''' </summary>
    Private shotDirection As Integer = 1
    ''' <summary>
    ''' The facing of the player (1 is right, 2 is left), used to pick sprites and the side the shot
    ''' leaves from.
    ''' </summary>
    Private looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Selects the sprite set: 1 for the down sprites, 2 for the up sprites. Up and Down set it as
    ''' soon as the move starts.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from Space until timBananaThrow ticks. While set, all movement keys are ignored.
    ''' </summary>
    Private shootingAnimation As Boolean
    ''' <summary>
    ''' The boss stage, from 1 to 6. Each hit below 6 adds one, and the health bar shows 7 - phase.
    ''' </summary>
    Private phase As Integer = 1
    ''' <summary>
    ''' The boss action within a phase. 0 or 3 means show a pose and start timChangeAbillity, 1
    ''' means run the attack, and 2 means switch floors.
    ''' </summary>
    Private ability As Integer = 0
    ''' <summary>
    ''' The boss projectile, created in code rather than on the form. It is added to Controls at the
    ''' start of each attack and removed, or parked at Top -100, when the attack ends.
    ''' </summary>
    Dim shot As New PictureBox
    ''' <summary>
    ''' A frame counter for the current attack. A value of 0 makes the attack set itself up on its
    ''' next frame.
    ''' </summary>
    Dim waitCount As Integer = 0
    ''' <summary>
    ''' The vertical sign (+1 or -1) for the boss floor switch. It is flipped each time ability goes
    ''' from 1 to 2.
    ''' </summary>
    Dim bossDirection As Integer = 1
    ''' <summary>
    ''' Selects which boss floor sprite to show, 1 or -1. It is flipped at the end of every attack,
    ''' before the floor switch.
    ''' </summary>
    Dim bossStandAnimation As Integer = 1
    ''' <summary>
    ''' A copy of bossStandAnimation taken when the boss lands. Phase 5 reads it to choose between
    ''' the lightning attack and the rock attack.
    ''' </summary>
    Dim bossStand As Integer = 1
    ''' <summary>
    ''' The per-frame step of the homing mine on each axis: -1, 0 or 1.
    ''' </summary>
    Private homingVertical As Integer
    Private homingHorizontal As Integer
    ''' <summary>
    ''' When true, the homing mine chases the player each frame. timSendBack sets it on even phases.
    ''' </summary>
    Dim following As Boolean = False
    ''' <summary>
    ''' While true, every key press is ignored. The phase 5 lightning sets it, and timStun clears
    ''' it.
    ''' </summary>
    Dim stun As Boolean = False
    ''' <summary>
    ''' Declared with indices 0 to 2, but the phase 5 attack only creates and moves rock(0) and
    ''' rock(1).
    ''' </summary>
    Dim rock(2) As PictureBox
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' Input only counts while the game timer runs and the player is not stunned.
        If timGame.Enabled = True And stun = False Then
            Select Case e.KeyCode
                ' Up starts a climb to the upper floor unless a descent is in progress. The sprite
                ' depends on whether the player is standing (facing) or walking (direction).
                Case Keys.Up : If shootingAnimation = False Then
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
                ' Down is the mirror of Up: it starts a descent unless a climb is in progress and
                ' switches to the down sprites.
                Case Keys.Down : If shootingAnimation = False Then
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
                Case Keys.Left : If shootingAnimation = False Then
                        ' The sprite is replaced only when the direction actually changes, so key
                        ' auto-repeat does not restart the walk animation.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' The direction of a flying shot is left alone. The new facing takes
                        ' effect from the next throw.
                        If shooting = 0 Then shotDirection = 2
                        looking = 2
                    End If
                Case Keys.Right : If shootingAnimation = False Then
                        If direction = 0 Or direction = 2 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownRight
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpRight
                            End If
                        End If
                        direction = 1
                        If shooting = 0 Then shotDirection = 1
                        looking = 1
                    End If
                ' Space does nothing while picShot already overlaps the boss, since that hit is
                ' resolved on the next game tick.
                Case Keys.Space : If picShot.Bounds.IntersectsWith(picBoss.Bounds) = True Then
                    ElseIf timGame.Enabled = True Then
                        If shootingAnimation = False Then
                            ' The player stops while throwing. The shot itself is released later
                            ' by timBananaThrow's tick, not here.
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
    ''' One frame of the fight. The steps run in order: homing mine, vertical move, horizontal move,
    ''' player shot, deaths, then the boss phase logic and the health bar.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timGame.Tick
        ' The mine steps 1 px per axis toward the player's top-left corner. For example, a mine at
        ' (250,100) with the player at (12,295) moves by (-1,+1).
        If following = True Then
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
        If movingDown = 1 Then
            ' A descent only happens from the upper floor, at 5 px per frame until the player
            ' touches picFloor1. If the player is already on the lower floor, the flag is simply
            ' dropped.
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
        If direction <> 0 Then
            ' lblPlace is set to the player's bounds from before this frame's horizontal step.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
        End If
        If shooting = 1 Then
            ' The shot moves 4 px per frame and is hidden after My.Settings.range frames; a range
            ' of 50 gives 200 px. The equality test means the setting must be at least 1.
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
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) = True Then
                ' A hit in phase 6 ends the fight. Every game timer stops and the shot shows the
                ' explosion sprite, and timPepperExplode calls win on its tick.
                If phase >= 6 Then
                    If enemyDirection = 1 Then
                        picBoss.Image = My.Resources.pickDieUp
                    ElseIf enemyDirection = 2 Then
                        picBoss.Image = My.Resources.pickDieUp2
                    End If
                    picBoss.Image = My.Resources.pickBoss5Die
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    ' The explosion sprite is wider; win sets the width back to 10.
                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex
                    prbBossHP.Value = 0
                    timFlash.Enabled = False
                    timGame.Enabled = False
                    timChangeAbillity.Enabled = False
                    timStun.Enabled = False
                    timBananaThrow.Enabled = False
                    timPepperExplode.Enabled = True
                    Exit Sub
                Else
                    ' A hit in any earlier phase advances the phase, clears the shot and the mine,
                    ' freezes play and starts timSendBack. Exit Sub skips the rest of the frame,
                    ' so the health bar updates once timGame restarts.
                    phase += 1
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    picShot.Top = 0
                    picShot.Visible = False
                    following = False
                    picHomingMine.Top = -100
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
                    shootingAnimation = False
                    timGame.Enabled = False
                    timBananaThrow.Enabled = False
                    timChangeAbillity.Enabled = False
                    timPepperExplode.Enabled = False
                    timDie.Enabled = False
                    changeLook()
                    timSendBack.Start()
                    Exit Sub
                End If
            End If
        End If
        ' Touching either spike kills the player. The game timers stop, a death sprite is shown,
        ' and timDie resets the level on its tick.
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Then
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
        ' Touching the boss, its projectile or the homing mine also kills the player. Parking
        ' these at Top -100 keeps them out of this check.
        If picBanana.Bounds.IntersectsWith(picBoss.Bounds) Or picBanana.Bounds.IntersectsWith(shot.Bounds) Or picBanana.Bounds.IntersectsWith(picHomingMine.Bounds) Then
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
        ' Each phase runs the same cycle, gated on timChangeAbillity being stopped so the boss
        ' waits while the pose is shown. The cycle is ability 1 (attack), then 2 (floor switch
        ' until landing), then 3 (pose and timer start), and the timer's tick sets ability back to
        ' 1.
        Select Case phase
            Case 1, 2
                If ability = 1 And timChangeAbillity.Enabled = False Then
                    ' On the first attack frame, the projectile is placed at the boss, 15 px below
                    ' its top.
                    If waitCount = 0 Then
                        With shot
                            .BackgroundImage = Nothing
                            .Left = picBoss.Left
                            .Top = picBoss.Top + 15
                            .Width = 10
                            .Height = 10
                            .Image = My.Resources.pickAppleInTheAir
                        End With
                        Me.Controls.Add(shot)
                        shot.BringToFront()
                    End If
                    waitCount += 1
                    ' The apple moves 4 px left for 100 frames (400 px). It is then removed, the
                    ' boss sprite side flips, and timChangeAbillity_Tick is called directly to
                    ' move to ability 2.
                    shot.Left -= 4
                    If waitCount >= 100 Then
                        waitCount = 0
                        shot.Top = -100
                        Me.Controls.Remove(shot)
                        bossStandAnimation *= -1
                        ' The direct call turns ability 1 into 2 and flips bossDirection, so the
                        ' next frame starts bossChangeGravity.
                        timChangeAbillity_Tick(sender, e)
                    End If
                ElseIf ability = 2 And timChangeAbillity.Enabled = False Then
                    bossChangeGravity()
                ElseIf (ability = 3 Or ability = 0) And timChangeAbillity.Enabled = False Then
                    If bossStandAnimation = 1 Then
                        picBoss.Image = My.Resources.pickBoss5AppleDown
                    Else
                        picBoss.Image = My.Resources.pickBoss5AppleUp
                    End If
                    timChangeAbillity.Start()
                End If
            ' Phases 3 and 4 replace the apple with a laser that moves 10 px per frame for 50
            ' frames (500 px).
            Case 3, 4
                If ability = 1 And timChangeAbillity.Enabled = False Then
                    If waitCount = 0 Then
                        With shot
                            .Image = Nothing
                            .Left = picBoss.Left
                            .Top = picBoss.Top + 15
                            .Width = 40
                            .Height = 5
                            .BackgroundImage = My.Resources.pickSmallLaser
                        End With
                        Me.Controls.Add(shot)
                        shot.BringToFront()
                    End If
                    waitCount += 1
                    shot.Left -= 10
                    If waitCount >= 50 Then
                        waitCount = 0
                        shot.Top = -100
                        Me.Controls.Remove(shot)
                        bossStandAnimation *= -1
                        timChangeAbillity_Tick(sender, e)
                    End If
                ElseIf ability = 2 And timChangeAbillity.Enabled = False Then
                    bossChangeGravity()
                ElseIf (ability = 3 Or ability = 0) And timChangeAbillity.Enabled = False Then
                    If bossStandAnimation = 1 Then
                        picBoss.Image = My.Resources.pickBoss5LaserDown
                    Else
                        picBoss.Image = My.Resources.pickBoss5LaserUp
                    End If
                    timChangeAbillity.Start()
                End If
            Case 5
                If ability = 1 And timChangeAbillity.Enabled = False Then
                    ' In phase 5, the boss's landed floor picks the attack. With bossStand 1, the
                    ' lightning stuns the player at once, cancels any pending throw and starts
                    ' timStun to lift the stun.
                    If bossStand = 1 Then
                        stun = True
                        direction = 0
                        If animationGravity = 1 Then
                            picBanana.Image = My.Resources.GBZElectricDown
                        ElseIf animationGravity = 2 Then
                            picBanana.Image = My.Resources.GBZElectricUp
                        End If
                        shootingAnimation = False
                        timBananaThrow.Stop()
                        timStun.Start()
                        bossStandAnimation *= -1
                        timChangeAbillity_Tick(sender, e)
                    Else
                        ' Otherwise two rocks are spawned once at the bottom of picFloor2, one 19
                        ' px left of the boss and one 17 px right of where the player is at that
                        ' moment. The previous pair is disposed first.
                        If waitCount = 0 Then
                            For i As Integer = 0 To 1
                                If rock(i) IsNot Nothing Then rock(i).Dispose()
                                rock(i) = New PictureBox
                                With rock(i)
                                    .Top = picFloor2.Bottom
                                    .Width = 9
                                    .Height = 9
                                    .Image = My.Resources.pickRock
                                End With
                                Me.Controls.Add(rock(i))
                            Next
                            rock(0).Left = picBoss.Left - 19
                            rock(1).Left = picBanana.Left + 17
                            waitCount += 1
                        End If
                        For i As Integer = 0 To 1
                            ' The rocks fall 5 px per frame and kill the player on contact.
                            rock(i).Top += 5
                            If rock(i).Bounds.IntersectsWith(picBanana.Bounds) Then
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
                            ' The attack ends when rock(0) reaches picFloor1, and both rocks go at
                            ' once. Moving rock(0) to Top -100 keeps the second loop pass from
                            ' ending it again.
                            If rock(0).Bounds.IntersectsWith(picFloor1.Bounds) Then
                                Me.Controls.Remove(rock(0))
                                Me.Controls.Remove(rock(1))
                                rock(0).Top = -100
                                rock(1).Top = -100
                                bossStandAnimation *= -1
                                timChangeAbillity_Tick(sender, e)
                            End If
                        Next
                    End If
                ElseIf ability = 2 And timChangeAbillity.Enabled = False Then
                    bossChangeGravity()
                ElseIf (ability = 3 Or ability = 0) And timChangeAbillity.Enabled = False Then
                    If bossStandAnimation = 1 Then
                        picBoss.Image = My.Resources.pickBoss5Lightning
                    Else
                        picBoss.Image = My.Resources.pickBoss5Stone
                    End If
                    ' Clearing waitCount at the pose makes the next rock attack spawn a fresh
                    ' pair.
                    waitCount = 0
                    timChangeAbillity.Start()
                End If
            Case 6
                ' The phase 6 attack is a dash: the boss moves 5 px left per frame until it meets
                ' pnlBorder1, then its Left is set to 463 and the ability switches.
                If ability = 1 And timChangeAbillity.Enabled = False Then
                    If waitCount = 0 Then
                        If bossStandAnimation = 1 Then
                            picBoss.Image = My.Resources.pickBoss5DashingDown
                        Else
                            picBoss.Image = My.Resources.pickBoss5DashingUp
                        End If
                        waitCount += 1
                    End If
                    picBoss.Left -= 5
                    If picBoss.Bounds.IntersectsWith(pnlBorder1.Bounds) = True Then
                        picBoss.Left = 463
                        bossStandAnimation *= -1
                        timChangeAbillity_Tick(sender, e)
                    End If
                ElseIf ability = 2 And timChangeAbillity.Enabled = False Then
                    ' In phase 6 the floor switch is a single 260 px jump in bossDirection instead
                    ' of the stepwise bossChangeGravity, and the boss goes straight to the pose.
                    picBoss.Top += 260 * bossDirection
                    bossStand = bossStandAnimation
                    ability = 3
                ElseIf (ability = 3 Or ability = 0) And timChangeAbillity.Enabled = False Then
                    If bossStandAnimation = 1 Then
                        picBoss.Image = My.Resources.pickBoss5DashDown
                    Else
                        picBoss.Image = My.Resources.pickBoss5DashUp
                    End If
                    waitCount = 0
                    timChangeAbillity.Start()
                End If
        End Select
        ' The bar shows 6 in phase 1 down to 1 in phase 6. The winning hit sets it to 0 directly.
        prbBossHP.Value = 7 - phase
        achivments(picBanana)
        autoKill(picBanana, picBoss)
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyUp
        ' Key releases also count during timSendBack, so letting go of a key during the send-back
        ' still stops the player.
        If timGame.Enabled = True Or timSendBack.Enabled = True Then
            If e.KeyCode = Keys.Right Then
                ' Only releasing the key of the current direction stops the player. Pressing Right
                ' and then releasing an earlier Left keeps the player moving right.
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

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        e1PX = picBoss.Left
        e1PY = picBoss.Top
    End Sub

    Private Sub lblStart_Click(sender As Object, e As EventArgs) Handles lblStart.Click
        ' The start label begins play and the flash timer. win shows the label again for the next
        ' round.
        timGame.Enabled = True
        timFlash.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(sender As Object, e As MouseEventArgs) Handles lblStart.MouseDown
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(sender As Object, e As EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(sender As Object, e As EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.Click
        ' The settings hold points and seeds, so they are saved before End terminates the process.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(sender As Object, e As EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' The explosion shown by the final hit stays visible for one interval of this timer, which
    ''' then calls win to reset the level and award points.
    ''' </summary>
    Private Sub timPepperExplode_Tick(sender As Object, e As EventArgs) Handles timPepperExplode.Tick
        win()
    End Sub

    Private Sub lblBack_Click(sender As Object, e As EventArgs) Handles lblBack.Click
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' A one-shot timer that releases the throw. The shot appears 20 px below the player's top, 10
    ''' px inside the edge it faces. The timer then disables itself and unblocks input.
    ''' </summary>
    Private Sub timBananaThrow_Tick(sender As Object, e As EventArgs) Handles timBananaThrow.Tick
        shotRange = 0
        shotDirection = looking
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
    ''' The death reset puts every field, sprite and control back to phase 1 with the player at
    ''' (12,295). It restarts timGame immediately, so play resumes without the start label.
    ''' </summary>
    Private Sub timDie_Tick(sender As Object, e As EventArgs) Handles timDie.Tick
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        picSpike1.Left = -32
        phase = 1
        ability = 0
        waitCount = 0
        shot.Top = -100
        Me.Controls.Remove(shot)
        bossStandAnimation = 1
        bossStand = 1
        bossDirection = 1
        following = False
        picHomingMine.Top = -100
        stun = False
        Me.Controls.Remove(rock(0))
        Me.Controls.Remove(rock(1))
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
        picBoss.Image = My.Resources.pickBoss5StandDown1

        animationGravity = 1
        timBananaThrow.Enabled = False
        timChangeAbillity.Enabled = False
        timStun.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the level like timDie, but also stops the game and flash timers and shows lblStart,
    ''' then awards points and seeds.
    ''' </summary>
    Private Sub win()
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        phase = 1
        ability = 0
        waitCount = 0
        shot.Top = -100
        picSpike1.Left = -32
        Me.Controls.Remove(shot)
        bossStandAnimation = 1
        bossStand = 1
        bossDirection = 1
        following = False
        picHomingMine.Top = -100
        stun = False
        Me.Controls.Remove(rock(0))
        Me.Controls.Remove(rock(1))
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
        timPepperExplode.Enabled = False
        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBoss5StandDown1

        animationGravity = 1
        timFlash.Enabled = False
        timBananaThrow.Enabled = False
        timChangeAbillity.Enabled = False
        timStun.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = False
        lblStart.Visible = True
        MsgBox("You won!")
        ' The 20-point bonus is paid only while achDisapear8 is false, so once per saved settings.
        ' Every win adds 1 max seed and 30 points.
        If My.Settings.achDisapear8 = False Then
            My.Settings.achDisapear8 = True
            My.Settings.points += 20
            MsgBox("You got 20 points!")
        End If
        My.Settings.maxSeeds += 1
        My.Settings.points += 30
        MsgBox("You got 1 max seed and 30 points!")
    End Sub

    ''' <summary>
    ''' Toggles the boss action: 1 becomes 2 with bossDirection flipped, and any other value becomes
    ''' 1. It runs both as this timer's tick after a pose and by a direct call when an attack ends;
    ''' stopping the timer makes each start fire once.
    ''' </summary>
    Private Sub timChangeAbillity_Tick(sender As Object, e As EventArgs) Handles timChangeAbillity.Tick
        changeLook()
        If ability = 1 Then
            ability = 2
            bossDirection *= -1
        Else
            ability = 1
        End If
        timChangeAbillity.Stop()
    End Sub


    ''' <summary>
    ''' Moves the boss 5 px per call in bossDirection until it touches either floor. It then records
    ''' the floor side in bossStand and sets ability 3 so the pose follows.
    ''' </summary>
    Private Sub bossChangeGravity()
        picBoss.Top += bossDirection * 5
        If picBoss.Bounds.IntersectsWith(picFloor1.Bounds) Or picBoss.Bounds.IntersectsWith(picFloor2.Bounds) Then
            bossStand = bossStandAnimation
            ability = 3
        End If
    End Sub

    Private Sub changeLook()
        ' The sprite follows the floor side and the phase tier: phases 1–2, 3–4 and 5–6 each use
        ' their own stand image.
        If bossStandAnimation = 1 Then
            Select Case (phase)
                Case Is <= 2
                    picBoss.Image = My.Resources.pickBoss5StandDown1
                Case Is <= 4
                    picBoss.Image = My.Resources.pickBoss5StandDown2
                Case Is <= 6
                    picBoss.Image = My.Resources.pickBoss5StandDown3
            End Select
        Else
            Select Case (phase)
                Case Is <= 2
                    picBoss.Image = My.Resources.pickBoss5StandUp1
                Case Is <= 4
                    picBoss.Image = My.Resources.pickBoss5StandUp2
                Case Is <= 6
                    picBoss.Image = My.Resources.pickBoss5StandUp3
            End Select
        End If
    End Sub

    Private Sub timSendBack_Tick(sender As Object, e As EventArgs) Handles timSendBack.Tick
        ' The player walks left 10 px per frame and may overshoot below 12; from Left 35 the
        ' values are 25, 15, then 5. The final step clamps it to 12.
        If picBanana.Left > 12 Then
            picBanana.Left -= 10
        End If
        ' The boss is steered back to the down side and moved with bossDirection +1 until it is on
        ' the down side with Top at least 305. The ability 3 set by bossChangeGravity is
        ' overwritten with 0 below.
        If bossStand = -1 Or bossStandAnimation = -1 Or picBoss.Top < 305 Then
            bossDirection = 1
            bossStandAnimation = 1
            bossChangeGravity()
        End If
        ' Once both have arrived, pending attacks, spikes, projectiles and rocks are cleared, and
        ' timGame resumes with the boss starting from its pose.
        If picBanana.Left <= 12 And bossStand = 1 And bossStandAnimation = 1 And picBoss.Top >= 305 Then
            timChangeAbillity.Stop()
            changeLook()
            ability = 0
            picBanana.Left = 12
            picBoss.Top = 305
            waitCount = 0
            shot.Top = -100
            picSpike1.Left = -32
            Me.Controls.Remove(shot)
            Me.Controls.Remove(rock(0))
            Me.Controls.Remove(rock(1))
            ' The homing mine is spawned only in phases 2, 4 and 6, that is after the first, third
            ' and fifth hit.
            If phase = 2 Or phase = 4 Or phase = 6 Then
                picHomingMine.Top = 167
                picHomingMine.Left = 242
                following = True
            End If
            timSendBack.Enabled = False
            timGame.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Ends the lightning stun after one interval: the standing sprite is restored and key input is
    ''' accepted again.
    ''' </summary>
    Private Sub timStun_Tick(sender As Object, e As EventArgs) Handles timStun.Tick
        If animationGravity = 1 Then
            If looking = 2 Then
                picBanana.Image = My.Resources.GBStandDownLeft
            Else
                picBanana.Image = My.Resources.GBStandDownRight
            End If
        ElseIf animationGravity = 2 Then
            If looking = 2 Then
                picBanana.Image = My.Resources.GBStandUpLeft
            Else
                picBanana.Image = My.Resources.GBStandUpRight
            End If
        End If
        stun = False
        timStun.Stop()
    End Sub

    Private Sub timFlash_Tick(sender As Object, e As EventArgs) Handles timFlash.Tick
        ' Each tick toggles picFlash and switches the moving sprites' backgrounds between black
        ' and transparent.
        If picFlash.Visible = False Then
            picBanana.BackColor = Color.Black
            picHomingMine.BackColor = Color.Black
            picShot.BackColor = Color.Black
            picSpike1.BackColor = Color.Black
            shot.BackColor = Color.Black
            picFlash.Visible = True
        Else
            picBanana.BackColor = Color.Transparent
            picHomingMine.BackColor = Color.Transparent
            picShot.BackColor = Color.Transparent
            picSpike1.BackColor = Color.Transparent
            shot.BackColor = Color.Transparent
            picFlash.Visible = False
        End If
        ' The spike also advances 2 px per flash tick. Deaths, wins and phase changes put it back
        ' at Left -32.
        picSpike1.Left += 2
    End Sub
End Class
