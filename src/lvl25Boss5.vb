''' <summary>
''' Runs a two-floor boss fight in a Windows Form, driven by several timers that share the
''' class-level fields. timGame is the main loop. Each tick it moves the player sprite (picBanana)
''' between floors and sideways, flies the player's shot, checks every deadly contact, and steps the
''' boss through a cycle of idle, attack and floor switch whose attack depends on the current phase.
''' Each shot hit on the boss advances phase from 1 to 6, pauses timGame and lets timSendBack
''' reposition both fighters before play resumes; a hit in phase 6 starts timPepperExplode, which
''' calls win. Any lethal contact starts timDie, which resets every field and timer to the opening
''' state and restarts timGame at once.
''' </summary>
Public Class lvl25Boss5
    'declare variables
    Dim enemyDirection As Integer
    ''' <summary>
    ''' Set to 1 while the player is travelling up to the upper floor. The Up key is ignored while
    ''' movingDown is 1 and the Down key while movingUp is 1, so at most one of the pair is 1 at a
    ''' time.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Horizontal movement: 0 standing, 1 right, 2 left. timGame moves the sprite by
    ''' My.Settings.speed pixels per tick while it is non-zero, and a throw sets it back to 0.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' Which floor the player is on: 1 after touching picFloor1, 2 after touching picFloor2. A
    ''' vertical move only runs when it starts from the opposite value.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while picShot is flying. The left and right keys leave shotDirection alone during that
    ''' time, so an airborne shot keeps its course.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts the ticks the current shot has flown. The shot moves 4 pixels per tick, so it stops
    ''' after 4 × My.Settings.range pixels, e.g. 200 pixels for a range of 50.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Boss start position, captured on load; timDie and win move the boss back here.
    ''' </summary>
    Dim e1PX, e1PY As Integer
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Facing: 1 right, 2 left. It picks which left or right image is shown and becomes
    ''' shotDirection whenever a new shot is spawned.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX, myPosY As Integer
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Which image set the player is drawn with: 1 for the Down images, 2 for the Up images. Up
    ''' sets 2 and Down sets 1 when the move starts, not when it lands.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from Space until timBananaThrow fires. While it is set, movement keys are ignored so
    ''' the throw image is not overwritten.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' Boss phase from 1 to 6. Each shot hit adds one, the HP bar shows 7 − phase, and the Select
    ''' Case in timGame picks the attack from it.
    ''' </summary>
    Dim phase As Integer = 1
    ''' <summary>
    ''' Boss state: 0 or 3 idle (waiting on timChangeAbillity), 1 attacking, 2 moving to the other
    ''' floor.
    ''' </summary>
    Dim ability As Integer = 0
    ''' <summary>
    ''' The boss projectile. It is created once and added to and removed from Controls for each
    ''' apple or laser attack, and parked at Top −100 while unused.
    ''' </summary>
    Dim shot As New PictureBox
    ''' <summary>
    ''' Per-attack tick counter. It times the apple and laser attacks and, in phases 5 and 6, marks
    ''' that the attack's setup has already run.
    ''' </summary>
    Dim waitCount As Integer = 0
    ''' <summary>
    ''' Vertical sign for the boss floor switch, flipped each time an attack ends. bossChangeGravity
    ''' moves the boss by 5 × this value per call.
    ''' </summary>
    Dim bossDirection As Integer = 1
    ''' <summary>
    ''' ±1 toggle choosing the boss image set for each floor side. It is flipped at the end of each
    ''' attack, before the boss moves, so the next images already match the floor it is heading to.
    ''' </summary>
    Dim bossStandAnimation As Integer = 1
    ''' <summary>
    ''' Copy of bossStandAnimation taken when the boss lands; phase 5 reads it to choose between the
    ''' stun and the rock attack.
    ''' </summary>
    Dim bossStand As Integer = 1
    ''' <summary>
    ''' Per-tick step of the homing mine on each axis: −1, 0 or 1, so the mine closes in by at most
    ''' one pixel per axis each tick.
    ''' </summary>
    Dim homingVertical, homingHorizontal As Integer
    ''' <summary>
    ''' True while the homing mine chases the player; timSendBack turns it on after the fight
    ''' reaches phase 2, 4 or 6.
    ''' </summary>
    Dim following As Boolean = False
    ''' <summary>
    ''' While True, KeyDown ignores every key; timStun clears it.
    ''' </summary>
    Dim stun As Boolean = False
    ''' <summary>
    ''' VB array bounds give indices 0 to 2; the phase-5 rock attack fills slots 0 and 1.
    ''' </summary>
    Dim rock(2) As PictureBox

    ''' <summary>
    ''' Turns key presses into state for timGame to act on: the arrow keys set movement flags and
    ''' images, and Space starts a throw. Nothing happens while the game is paused or the player is
    ''' stunned.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'key down events
        If timGame.Enabled And stun = False Then
            Select Case e.KeyCode
                Case Keys.Up 'move up
                    'change animation and direction
                    If shootingAnimation = False Then
                        ' A vertical move cannot start while the opposite one is under way. A
                        ' repeated Up during an upward move just sets the same values again.
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' While standing, the image follows looking; while walking, it follows
                            ' direction.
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
                Case Keys.Down 'move down
                    'change animation and direction
                    If shootingAnimation = 0 Then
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
                Case Keys.Left 'move left
                    'change animation and direction
                    If shootingAnimation = 0 Then
                        ' The walking image is only set when turning or starting to walk, so
                        ' holding the key, which repeats KeyDown, does not restart the animation.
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
                Case Keys.Right 'move right
                    'change animation and direction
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
                Case Keys.Space 'throw banana
                    'the shot cannot destroy the boss, if it gets directly in the middle
                    If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
                    Else
                        'throw banana
                        If timGame.Enabled = True Then
                            'change animation
                            If shootingAnimation = False Then
                                ' Throwing stops walking; the player stays still until a movement
                                ' key is pressed again.
                                direction = 0
                                shootingAnimation = True
                                If animationGravity = 1 Then
                                    'if the banana is upside down and looking right
                                    If looking = 1 Then
                                        'animation
                                        picBanana.Image = My.Resources.GBThrowDownRight
                                        'if the banana is upside down and looking left
                                    ElseIf looking = 2 Then
                                        'animation
                                        picBanana.Image = My.Resources.GBThrowDownLeft
                                    End If
                                ElseIf animationGravity = 2 Then
                                    'if the banana is upright and looking right
                                    If looking = 1 Then
                                        'animation
                                        picBanana.Image = My.Resources.GBThrowUpRight
                                        'if the banana is upright and looking left
                                    ElseIf looking = 2 Then
                                        'animation
                                        picBanana.Image = My.Resources.GBThrowUpLeft
                                    End If
                                End If
                                ' timBananaThrow acts as a one-shot delay: its first tick spawns
                                ' the shot and disables the timer, so the shot appears one
                                ' interval after Space.
                                timBananaThrow.Enabled = True
                            End If
                        Else 'time is not running
                            timGame.Enabled = True
                            lblStart.Visible = False
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Main game loop. Each tick runs, in order: homing mine, vertical move, horizontal move, shot
    ''' flight and boss hit, deadly contacts, the boss attack for the phase, then the HP bar and the
    ''' two helper calls. A boss hit exits early, so nothing after it runs that tick.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        'homing mine
        If following = True Then
            ' The mine steers towards the player's top-left corner. For example, a mine at (240,
            ' 170) and a player at (12, 295) give steps of −1 horizontally and +1 vertically.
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
        ' Falling moves 5 pixels per tick until picBanana touches picFloor1. If the player is
        ' already on floor 1, the request is just cleared.
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                'gravity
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
        ' Mirror of the fall: the player rises 5 pixels per tick until picBanana touches
        ' picFloor2.
        If movingUp = 1 Then
            If bananaPlace = 1 Then
                'gravity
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
        If direction <> 0 Then
            ' lblPlace takes the bounds from before this tick's horizontal step, so it trails the
            ' sprite by one step.
            lblPlace.Bounds = picBanana.Bounds
            'move banana
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
        End If
        If shooting = 1 Then
            'throw shot
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1 '+1 pixel
            ' When the range is reached, the shot is reset: it is hidden, moved to Top 0, and
            ' shotDirection is taken from looking for the next throw.
            If shotRange = My.Settings.range Then 'stop
                shotRange = 0 '0 pixels
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' Any hit moves the boss on: phases 1 to 5 go to the next phase, and phase 6 ends the
            ' fight.
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
                ' Phase 6 is the last. A hit here zeroes the HP bar, swaps the shot to its
                ' explosion image at width 17 and hands over to timPepperExplode, whose tick calls
                ' win. All other timers are stopped so nothing moves in the meantime.
                If phase >= 6 Then ' win
                    If enemyDirection = 1 Then
                        picBoss.Image = My.Resources.pickDieUp
                    ElseIf enemyDirection = 2 Then
                        picBoss.Image = My.Resources.pickDieUp2
                    End If
                    picBoss.Image = My.Resources.pickBoss5Die
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex
                    prbBossHP.Value = 0
                    timGame.Enabled = False
                    timChangeAbillity.Enabled = False
                    timStun.Enabled = False
                    timBananaThrow.Enabled = False
                    timPepperExplode.Enabled = True
                    Exit Sub
                Else ' next phase 
                    ' Between phases the board is cleared: the shot is hidden, the mine is parked
                    ' at Top −100, the rocks are removed and all timers are stopped. timSendBack
                    ' then walks both fighters back and restarts timGame.
                    phase += 1
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    picShot.Top = 0
                    picShot.Visible = False
                    following = False
                    picHomingMine.Top = -100
                    Controls.Remove(rock(0))
                    Controls.Remove(rock(1))
                    If animationGravity = 1 Then
                        'if the banana is upright and looking right
                        If looking = 2 Then
                            'animation
                            picBanana.Image = My.Resources.GBStandDownLeft
                            'if the banana is upright and looking left
                        ElseIf looking = 1 Then
                            'animation
                            picBanana.Image = My.Resources.GBStandDownRight
                        End If
                    ElseIf animationGravity = 2 Then
                        'if the banana is upside down and looking right
                        If looking = 2 Then
                            'animation
                            picBanana.Image = My.Resources.GBStandUpLeft
                            'if the banana is upside down and looking left
                        ElseIf looking = 1 Then
                            'animation
                            picBanana.Image = My.Resources.GBStandUpRight
                        End If
                    End If
                    'cancel animation
                    shootingAnimation = False
                    'stop time
                    timGame.Enabled = False
                    timBananaThrow.Enabled = False
                    timChangeAbillity.Enabled = False
                    timPepperExplode.Enabled = False
                    timDie.Enabled = False
                    ' changeLook already sees the new phase, so the boss shows the stand image of
                    ' its next tier (phases 1–2, 3–4, 5–6).
                    changeLook()
                    timSendBack.Start()
                    Exit Sub
                End If
            End If
        End If
        ' Spikes kill: the game and throw timers stop, a death image matching gravity and facing
        ' is shown, and timDie performs the reset on its next tick.
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            'change animation
            If animationGravity = 1 Then
                'if the banana is upright and looking right
                If looking = 2 Then
                    'animation
                    picBanana.Image = My.Resources.GBDieDownLeft
                    'if the banana is upright and looking left
                ElseIf looking = 1 Then
                    'animation
                    picBanana.Image = My.Resources.GBDieDownRight
                End If
            ElseIf animationGravity = 2 Then
                'if the banana is upside down and looking right
                If looking = 2 Then
                    'animation
                    picBanana.Image = My.Resources.GBDieUpLeft
                    'if the banana is upside down and looking left
                ElseIf looking = 1 Then
                    'animation
                    picBanana.Image = My.Resources.GBDieUpRight
                End If
            End If
            timDie.Enabled = True
        End If
        ' Touching the boss body, its projectile or the homing mine is also fatal. The projectile
        ' sits at Top −100 while unused, so it cannot collide then.
        If picBanana.Bounds.IntersectsWith(picBoss.Bounds) Or picBanana.Bounds.IntersectsWith(shot.Bounds) Or picBanana.Bounds.IntersectsWith(picHomingMine.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            'change animation
            If animationGravity = 1 Then
                'if the banana is upright and looking right
                If looking = 2 Then
                    'animation
                    picBanana.Image = My.Resources.GBDieDownLeft
                    'if the banana is upright and looking left
                ElseIf looking = 1 Then
                    'animation
                    picBanana.Image = My.Resources.GBDieDownRight
                End If
            ElseIf animationGravity = 2 Then
                'if the banana is upside down and looking right
                If looking = 2 Then
                    'animation
                    picBanana.Image = My.Resources.GBDieUpLeft
                    'if the banana is upside down and looking left
                ElseIf looking = 1 Then
                    'animation
                    picBanana.Image = My.Resources.GBDieUpRight
                End If
            End If
            timDie.Enabled = True
        End If
        ' Boss behaviour per phase. Every branch acts only while timChangeAbillity is stopped, so
        ' the boss waits while that timer runs. The cycle is: ability 0 or 3 sets an idle image
        ' and starts the timer; its tick sets ability 1 (attack); the attack ends by calling the
        ' tick handler directly, which sets ability 2 and flips bossDirection; ability 2 moves the
        ' boss to the other floor and sets 3.
        Select Case phase
            Case 1, 2
                If ability = 1 And timChangeAbillity.Enabled = False Then
                    ' The first tick of the apple attack places the projectile at the boss's left
                    ' edge, 15 pixels below its top.
                    If waitCount = 0 Then
                        With shot ' set propertys
                            .BackgroundImage = Nothing
                            .Left = picBoss.Left
                            .Top = picBoss.Top + 15
                            .Width = 10
                            .Height = 10
                            .Image = My.Resources.pickAppleInTheAir
                        End With
                        Controls.Add(shot)
                    End If
                    ' The apple flies 4 pixels left per tick for 100 ticks, 400 pixels in all;
                    ' then it is parked and removed and the attack ends.
                    waitCount += 1
                    shot.Left -= 4
                    If waitCount >= 100 Then
                        waitCount = 0
                        shot.Top = -100
                        Controls.Remove(shot)
                        ' Flipping before the direct call lets changeLook in
                        ' timChangeAbillity_Tick show the image set for the floor the boss is
                        ' about to move to.
                        bossStandAnimation = bossStandAnimation * -1
                        timChangeAbillity_Tick(sender, e)
                    End If
                ElseIf ability = 2 And timChangeAbillity.Enabled = False Then
                    bossChangeGravity()
                ElseIf (ability = 3 Or ability = 0) And timChangeAbillity.Enabled = False Then
                    ' The idle image depends on the floor side; the wait lasts one
                    ' timChangeAbillity interval.
                    If bossStandAnimation = 1 Then
                        picBoss.Image = My.Resources.pickBoss5AppleDown
                    Else
                        picBoss.Image = My.Resources.pickBoss5AppleUp
                    End If
                    timChangeAbillity.Start()
                End If
            ' Phases 3 and 4 repeat the pattern with a thin laser that moves 10 pixels per tick
            ' for 50 ticks, 500 pixels in all.
            Case 3, 4
                If ability = 1 And timChangeAbillity.Enabled = False Then
                    If waitCount = 0 Then
                        With shot ' set propertys
                            .Image = Nothing
                            .Left = picBoss.Left
                            .Top = picBoss.Top + 15
                            .Width = 40
                            .Height = 5
                            .BackgroundImage = My.Resources.pickSmallLaser
                        End With
                        Controls.Add(shot)
                    End If
                    waitCount += 1
                    shot.Left -= 10
                    If waitCount >= 50 Then
                        waitCount = 0
                        shot.Top = -100
                        Controls.Remove(shot)
                        bossStandAnimation = bossStandAnimation * -1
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
            ' Phase 5 picks its attack from bossStand, the side recorded at the last landing: the
            ' stun on side 1, falling rocks otherwise.
            Case 5
                If ability = 1 And timChangeAbillity.Enabled = False Then
                    ' Stun: the player stops, the throw is cancelled, and timStun keeps input
                    ' blocked until its tick. The attack ends within this same tick.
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
                        bossStandAnimation = bossStandAnimation * -1
                        timChangeAbillity_Tick(sender, e)
                    Else
                        ' Rocks are built once per attack: waitCount becomes 1 here and goes back
                        ' to 0 in the idle branch.
                        If waitCount = 0 Then
                            For i = 0 To 1
                                ' Rocks from the previous attack are disposed before fresh boxes
                                ' replace them.
                                If rock(i) IsNot Nothing Then rock(i).Dispose()
                                rock(i) = New PictureBox ' new pictureBox
                                With rock(i) ' settings pictureBox
                                    .Top = picFloor2.Bottom
                                    .Width = 9
                                    .Height = 9
                                    .Image = My.Resources.pickRock
                                End With
                                Controls.Add(rock(i))
                            Next
                            ' set pictureBox.Left
                            rock(0).Left = picBoss.Left - 19
                            rock(1).Left = picBanana.Left + 17
                            waitCount += 1
                        End If

                        For i = 0 To 1 ' for every rock it
                            ' Both rocks start at picFloor2.Bottom and fall 5 pixels per tick.
                            rock(i).Top += 5 ' moves down
                            If rock(i).Bounds.IntersectsWith(picBanana.Bounds) Then ' if it hits the banana
                                timGame.Enabled = False
                                timBananaThrow.Enabled = False
                                If animationGravity = 1 Then
                                    'if the banana is upright and looking right
                                    If looking = 2 Then
                                        'animation
                                        picBanana.Image = My.Resources.GBDieDownLeft
                                        'if the banana is upright and looking left
                                    ElseIf looking = 1 Then
                                        'animation
                                        picBanana.Image = My.Resources.GBDieDownRight
                                    End If
                                ElseIf animationGravity = 2 Then
                                    'if the banana is upside down and looking right
                                    If looking = 2 Then
                                        'animation
                                        picBanana.Image = My.Resources.GBDieUpLeft
                                        'if the banana is upside down and looking left
                                    ElseIf looking = 1 Then
                                        'animation
                                        picBanana.Image = My.Resources.GBDieUpRight
                                    End If
                                End If
                                timDie.Enabled = True
                            End If
                            ' Only rock(0) decides the end. When it reaches picFloor1, both rocks
                            ' are removed and parked at Top −100, so on the loop's second pass the
                            ' test no longer matches and the attack ends once.
                            If rock(0).Bounds.IntersectsWith(picFloor1.Bounds) Then
                                Controls.Remove(rock(0))
                                Controls.Remove(rock(1))
                                rock(0).Top = -100
                                rock(1).Top = -100
                                bossStandAnimation = bossStandAnimation * -1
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
                    waitCount = 0
                    timChangeAbillity.Start()
                End If
            ' Phase 6: the boss dashes left 5 pixels per tick until it meets pnlBorder1, then
            ' jumps back to Left 463 and the attack ends.
            Case 6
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
                    If picBoss.Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                        picBoss.Left = 463
                        bossStandAnimation = bossStandAnimation * -1
                        timChangeAbillity_Tick(sender, e)
                    End If
                ElseIf ability = 2 And timChangeAbillity.Enabled = False Then
                    ' Instead of falling, the boss moves 260 pixels in one step, down when
                    ' bossDirection is 1 and up when it is −1, and goes straight to idle.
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
        ' Phase 1 gives 6 and phase 6 gives 1; the winning hit sets 0 itself and exits before this
        ' line.
        prbBossHP.Value = 7 - phase
        ' Both helpers run every tick, including a tick on which a death timer has just been
        ' started.
        achivments(picBanana)
        autoKill(picBanana, picBoss)
    End Sub

    ''' <summary>
    ''' Releasing an arrow only stops movement if it matches the direction currently held, so
    ''' releasing Left while walking right keeps the walk going. Unlike KeyDown, this handler does
    ''' not check stun.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'key up events
        If timGame.Enabled Then
            If e.KeyCode = Keys.Right Then 'stop moving right
                If direction = 1 Then
                    direction = 0
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownRight
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpRight
                    End If
                End If
            End If
            If e.KeyCode = Keys.Left Then 'stop moving left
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
    ''' Records the boss start position before anything moves, so timDie and win can restore it, and
    ''' parks the boss projectile off-screen.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        e1PX = picBoss.Left
        e1PY = picBoss.Top
        shot.Top = -100
    End Sub

    ''' <summary>
    ''' Starts the loop; win shows lblStart again after a victory.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub

    ''' <summary>
    ''' The pressed, hover and normal shades give the label visual feedback as a button.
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
    ''' <summary>
    ''' End stops the program at once, so the settings must be saved before it.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        'close game
        My.Settings.Save()
        End

    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        'minimize game
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Ticks only after the winning hit. win disables this timer, so win runs once.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        win()
    End Sub

    ''' <summary>
    ''' Closes this level and returns to the menu form fMenu.
    ''' </summary>
    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' First tick after Space spawns the shot 20 pixels below the player's top, 10 pixels in from
    ''' the facing edge, flying in the looking direction. It then restores a standing image and
    ''' disables itself.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        'banana throw animation over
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
        'change animation
        If looking = 1 Then
            If animationGravity = 1 Then
                'animation
                picBanana.Image = My.Resources.GBStandDownRight
            ElseIf animationGravity = 2 Then
                'animation
                picBanana.Image = My.Resources.GBStandUpRight
            End If
        ElseIf looking = 2 Then
            If animationGravity = 1 Then
                'animation
                picBanana.Image = My.Resources.GBStandDownLeft
            ElseIf animationGravity = 2 Then
                'animation
                picBanana.Image = My.Resources.GBStandUpLeft
            End If
        End If
        timBananaThrow.Enabled = False
        shootingAnimation = False
    End Sub
    ''' <summary>
    ''' Death reset: restores the boss, hazards and player to the opening layout, with the player at
    ''' (12, 295) on floor 1 facing right. It stops every other timer and restarts timGame directly,
    ''' so play resumes at phase 1 without the start label.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick ' kill the banana
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        phase = 1
        ability = 0
        waitCount = 0
        shot.Top = -100
        Controls.Remove(shot)
        bossStandAnimation = 1
        bossStand = 1
        bossDirection = 1
        following = False
        picHomingMine.Top = -100
        stun = False
        Controls.Remove(rock(0))
        Controls.Remove(rock(1))

        'cancel movement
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

        'animation
        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBoss5StandDown1
        animationGravity = 1
        'cancel animation
        timBananaThrow.Enabled = False
        timChangeAbillity.Enabled = False
        timStun.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = True
    End Sub
    '
    ' if the banana wins
    '
    Private Sub win()
        'cancel movement
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        phase = 1
        ability = 0
        waitCount = 0
        shot.Top = -100
        Controls.Remove(shot)
        bossStandAnimation = 1
        bossStand = 1
        bossDirection = 1
        following = False
        picHomingMine.Top = -100
        stun = False
        Controls.Remove(rock(0))
        Controls.Remove(rock(1))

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
        ' Restores the normal shot width after the explosion image widened it to 17.
        picShot.Width = 10
        'animation
        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBoss5StandDown1
        animationGravity = 1
        'cancel animation
        timBananaThrow.Enabled = False
        timChangeAbillity.Enabled = False
        timStun.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        ' Unlike timDie, the loop stays stopped and lblStart is shown again, so the next play
        ' waits for Start.
        timGame.Enabled = False
        lblStart.Visible = True
        MsgBox("You won!") 'win message
        ' achDisapear8 records that the reward was given, so the 20 points are granted only on the
        ' first win.
        If My.Settings.achDisapear8 = False Then
            My.Settings.achDisapear8 = True
            My.Settings.points += 20
            MsgBox("You got 20 points!") 'win message
        End If
        Me.Hide()
        ' After this, mdlLevel.update receives the next level number: two characters of the form's
        ' Name from the fourth, plus one. A Name of lvl25Boss5 gives 25 + 1 = 26.
        frmMessage6.Show() 'win form
        'update level
        mdlLevel.update(Mid(Me.Name, 4, 2) + 1)
    End Sub
    'ability change
    Private Sub timChangeAbillity_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timChangeAbillity.Tick
        ' Advances the boss cycle and stops its timer, so it fires once per wait. Ability 1 goes
        ' to 2 with bossDirection flipped; any other value goes to 1. It is also called directly
        ' at the end of every attack.
        changeLook()
        If ability = 1 Then
            ability = 2
            bossDirection = bossDirection * -1
        Else
            ability = 1
        End If
        timChangeAbillity.Stop()
    End Sub
    ''' <summary>
    ''' Moves the boss 5 pixels per call in bossDirection until it overlaps either floor box, then
    ''' records the side in bossStand and switches to idle (ability 3).
    ''' </summary>
    Private Sub bossChangeGravity()
        'move down
        picBoss.Top += bossDirection * 5
        'if boss grounded
        If picBoss.Bounds.IntersectsWith(picFloor1.Bounds) Or picBoss.Bounds.IntersectsWith(picFloor2.Bounds) Then
            bossStand = bossStandAnimation
            ability = 3
        End If
    End Sub

    ''' <summary>
    ''' Sets the boss stand image from the side (bossStandAnimation) and the phase tier; phases 1–2,
    ''' 3–4 and 5–6 each have their own pair of images.
    ''' </summary>
    Private Sub changeLook()
        If bossStandAnimation = 1 Then
            Select Case phase
                Case Is <= 2
                    picBoss.Image = My.Resources.pickBoss5StandDown1
                Case Is <= 4
                    picBoss.Image = My.Resources.pickBoss5StandDown2
                Case Is <= 6
                    picBoss.Image = My.Resources.pickBoss5StandDown3
            End Select
        Else
            Select Case phase
                Case Is <= 2
                    picBoss.Image = My.Resources.pickBoss5StandUp1
                Case Is <= 4
                    picBoss.Image = My.Resources.pickBoss5StandUp2
                Case Is <= 6
                    picBoss.Image = My.Resources.pickBoss5StandUp3
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Runs between phases while timGame is off. It slides the player 10 pixels per tick back
    ''' toward Left 12 and pushes the boss downward. Once both are home, it snaps them to Left 12
    ''' and Top 305, clears the boss projectile and resumes the loop at ability 0.
    ''' </summary>
    Private Sub timSendBack_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSendBack.Tick
        If picBanana.Left > 12 Then
            picBanana.Left -= 10
        End If
        ' Forcing bossDirection and bossStandAnimation to 1 makes bossChangeGravity move the boss
        ' down and record bossStand as 1 when it lands.
        If bossStand = -1 Or picBoss.Top < 305 Then
            bossDirection = 1
            bossStandAnimation = 1
            bossChangeGravity()
        End If
        If picBanana.Left <= 12 And bossStand = 1 And bossStandAnimation = 1 And picBoss.Top >= 305 Then
            timChangeAbillity.Stop()
            changeLook()
            ability = 0
            picBanana.Left = 12
            picBoss.Top = 305
            waitCount = 0
            shot.Top = -100
            Controls.Remove(shot)
            ' Even phases add the homing mine, starting at (242, 167).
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
    ''' Ends the phase-5 stun: the player gets a right-facing stand image for the current gravity,
    ''' and keys work again.
    ''' </summary>
    Private Sub timStun_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timStun.Tick
        If animationGravity = 1 Then
            picBanana.Image = My.Resources.GBStandDownRight
        ElseIf animationGravity = 2 Then
            picBanana.Image = My.Resources.GBStandUpRight
        End If
        stun = False
        timStun.Stop()
    End Sub
End Class
