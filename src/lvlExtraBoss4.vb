''' <summary>
''' A single-screen boss fight in which the player sprite moves left and right, switches between two
''' floors and throws a shot that must hit the boss four times. timGame_Tick runs the whole game
''' each tick: it moves the player and the shot, checks every deadly overlap, and runs the boss
''' attack for the current phase. Phases 1 to 3 step the field ability through 0, 1 and 2, with the
''' one-shot timChangeAbility pausing the attack between steps. A hit in phases 1 to 3 stops play
''' and starts timSendBack, which slides the player left and then raises phase; a hit in phase 4
''' runs timPepperExplode and then win(). Death pauses on the death pose, then timDie resets every
''' field and restarts at phase 1.
''' </summary>
Public Class lvlExtraBoss4
    ''' <summary>
    ''' Set to 1 while a floor switch is under way; each of these blocks the opposite vertical key
    ''' until the tick clears it.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' 0 standing, 1 moving right, 2 moving left; the tick moves the player only while this is
    ''' non-zero.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' 1 while on the floor touching picFloor1, 2 while on the floor touching picFloor2; a vertical
    ''' move is only carried out from the opposite floor.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while the shot is in flight; it gates both shot movement and whether arrow keys may
    ''' retarget shotDirection.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Ticks the current shot has flown, compared against My.Settings.range.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Boss start position, captured on load so the resets can put the boss back.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Last horizontal facing, 1 right or 2 left; it picks sprite variants and becomes the next
    ''' shot's direction.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    ''' <summary>
    ''' 1 selects the Down sprite set and 2 the Up set; it follows the last vertical key pressed,
    ''' not the floor actually reached.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from Space until timBananaThrow fires; while True, arrow keys are ignored so the throw
    ''' pose is not replaced.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' Boss phase 1 to 4, raised by one by timSendBack after each non-fatal hit.
    ''' </summary>
    Dim phase As Integer = 1
    ''' <summary>
    ''' Step within a phase's attack cycle (0, 1, 2); the tick and timChangeAbility together advance
    ''' it.
    ''' </summary>
    Dim ability As Integer = 0
    ''' <summary>
    ''' A VB array bound of 10 gives slots 0 to 10, but only 0 to 9 are filled and checked.
    ''' </summary>
    Dim apple(10) As PictureBox
    ''' <summary>
    ''' Ticks spent in the current ability step; the thresholds 20, 25, 80 and 100 below count from
    ''' here.
    ''' </summary>
    Dim waitCount As Integer
    ''' <summary>
    ''' Apples that reached pnlBorder1 in this volley; reaching 10 ends the apple attack.
    ''' </summary>
    Dim appleCount As Integer
    ''' <summary>
    ''' Subtracted from the player's horizontal step; it grows by one per ice cast in phase 2.
    ''' </summary>
    Dim freeze As Integer = 0
    ''' <summary>
    ''' Per-tick homing-mine steps, each -1, 0 or 1.
    ''' </summary>
    Dim homingVertical As Integer
    Dim homingHorizontal As Integer
    ''' <summary>
    ''' One-time setup guards, so the X beam and the homing mine are positioned only on entry, not
    ''' every tick.
    ''' </summary>
    Dim checkX As Boolean = False
    Dim checkHome As Boolean = False

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key is ignored while timGame is stopped, so the game is started from lblStart
        ' rather than by Space.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    ' Up starts a climb unless a throw is showing or a descent is still running;
                    ' the sprite comes from the current movement direction or, when standing, from
                    ' looking.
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
                    ' The image is set only when not already moving left, so auto-repeated KeyDown
                    ' events while Left is held don't assign it again.
                    If shootingAnimation = False Then
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot already in flight keeps its course; only an idle shot follows the
                        ' new facing.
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
                    ' While the shot still overlaps the boss, Space does nothing; that hit is left
                    ' to the game tick to resolve.
                    If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
                    ElseIf timGame.Enabled = True Then
                        If shootingAnimation = False Then
                            ' Throwing stops horizontal movement; the throw pose stays until
                            ' timBananaThrow fires, which launches the shot.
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

    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        ' The mine moves 1 px per axis each tick toward the player's top-left corner, e.g. mine
        ' Left 419 against player Left 12 gives a horizontal step of -1; it runs in both ability 1
        ' and ability 2 of phase 3.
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
        ' A descent moves 5 px per tick from the second floor until the player touches picFloor1;
        ' pressed on the first floor, it is simply cancelled.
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
        If direction <> 0 Then
            ' lblPlace takes the player's bounds before this tick's move.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' The step is speed minus freeze, e.g. speed 5 with freeze 2 moves 3 px; once
                ' freeze equals speed the player can't move sideways.
                picBanana.Left += My.Settings.speed - freeze
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed - freeze
            End If
        End If
        If shooting = 1 Then
            If shotDirection = 1 Then
                ' The shot flies 4 px per tick and is put away after exactly range ticks unless it
                ' hits something first.
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                ' Putting the shot at Top 0 and hiding it is the "no shot" state that every reset
                ' uses.
                picShot.Top = 0
                picShot.Visible = False
            End If
            If picShot.Bounds.IntersectsWith(picBoss.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                ' Only phase 4 can exceed 3, so this is the killing hit: the bar is zeroed, death
                ' sprites show, and timPepperExplode finishes after its interval.
                If phase > 3 Then
                    prbBossHP.Value = 0
                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex
                    picBoss.Image = My.Resources.pickBoss4Die
                    timPepperExplode.Enabled = True
                    timBananaThrow.Enabled = False
                    timGame.Enabled = False
                    Exit Sub
                Else
                    ' A non-fatal hit freezes every other timer and lets timSendBack push the
                    ' player back before the next phase begins.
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
            ' The shield absorbs the shot and is parked at -100, so each placed shield blocks only
            ' one shot.
            If picShot.Bounds.IntersectsWith(picShield.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
                picShield.Top = -100
            End If
        End If
        ' Touching a spike stops play, shows the death pose for the current facing and gravity,
        ' and leaves the reset to timDie.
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
        ' This also includes the boss touching pnlBorder1, so in phase 4 the player loses if the
        ' walking boss reaches that border before being hit.
        If picBanana.Bounds.IntersectsWith(picBoss.Bounds) Or picBanana.Bounds.IntersectsWith(picLongAttack.Bounds) Or picBanana.Bounds.IntersectsWith(picHomingMine.Bounds) Or picBoss.Bounds.IntersectsWith(pnlBorder1.Bounds) Or picBanana.Bounds.IntersectsWith(picAdditionalLaser.Bounds) Then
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
        If phase = 1 Then
            ' Boss attacks only advance while timChangeAbility is idle; while it runs, the field
            ' stays frozen for one interval.
            If timChangeAbility.Enabled = False Then
                If ability = 0 Then
                    ' Ten apples are created 15 px apart starting 200 px right of the boss, e.g.
                    ' offsets 200, 215, through 335, all at Top 301; the previous volley is
                    ' disposed first.
                    Dim appleOffset As Integer = 200
                    For i As Integer = 0 To 9
                        If apple(i) IsNot Nothing Then apple(i).Dispose()
                        apple(i) = New PictureBox
                        With apple(i)
                            .Left = picBoss.Left + appleOffset
                            .Top = 301
                            .Image = My.Resources.pickAppleInTheAir
                            .Height = 10
                            .Width = 10
                        End With
                        Me.Controls.Add(apple(i))
                        appleOffset += 15
                    Next
                    picBoss.Image = My.Resources.pickBoss4Apple
                    ability = 1
                ElseIf ability = 1 Then
                    ' During the apple volley the extra laser sits just below picFloor2 for the
                    ' first 100 ticks, after which it is parked off screen.
                    picAdditionalLaser.Top = picFloor2.Bottom + 5
                    For i As Integer = 0 To 9
                        ' Apples already parked at -100 are skipped, so each one is counted only
                        ' once when it reaches pnlBorder1.
                        If apple(i).Top > -100 Then
                            apple(i).Left -= 4
                            If apple(i).Bounds.IntersectsWith(pnlBorder1.Bounds) Then
                                apple(i).Top = -100
                                appleCount += 1
                            End If
                        End If
                    Next
                    ' When all 10 apples are gone, timChangeAbility pauses the attack and then
                    ' sets ability 2.
                    If appleCount = 10 Then
                        picBoss.Image = My.Resources.pickBoss4Shield
                        timChangeAbility.Enabled = True
                    End If
                    waitCount += 1
                    If waitCount = 80 Then
                        picBoss.Image = My.Resources.pickBoss4Stand
                    End If
                    If waitCount >= 100 Then
                        picAdditionalLaser.Top = -100
                    End If
                ElseIf ability = 2 Then
                    ' The shield alternates between Top 310 and 45; a parked shield at -100 comes
                    ' back at 310. The counters then reset, and the next tick fires a new volley.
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
                    ' Stop then Start restarts the interval, so the laser pose lasts one full
                    ' interval before ability becomes 1.
                    picBoss.Image = My.Resources.pickBoss4Laser
                    timChangeAbility.Stop()
                    timChangeAbility.Start()
                ElseIf ability = 1 Then
                    ' The floor laser is reasserted every tick at Top 301 for 100 ticks, while the
                    ' extra laser lasts only the first 20.
                    picLongAttack.Height = 7
                    picLongAttack.Top = 301
                    picLongAttack.BackgroundImage = My.Resources.pickLaser
                    picAdditionalLaser.Top = picFloor2.Bottom + 5
                    picBoss.Image = My.Resources.pickBoss4LaserStand
                    waitCount += 1
                    If waitCount >= 100 Then
                        picLongAttack.Top = -100
                        picBoss.Image = My.Resources.pickBoss4Ice
                        timChangeAbility.Enabled = True
                    End If
                    If waitCount >= 20 Then
                        picAdditionalLaser.Top = -100
                    End If
                ElseIf ability = 2 Then
                    ' Each ice cast adds one to freeze, then timChangeAbility returns to ability
                    ' 1, repeating the laser. With speed 3, for example, the fourth cast makes
                    ' freeze 4, which exceeds 3 and kills the player.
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
                    ' The mine is placed at (419, 289) once per phase; later ability-1 rounds
                    ' leave it where homing has taken it.
                    If checkHome = False Then
                        picHomingMine.Top = 289
                        picHomingMine.Left = 419
                        checkHome = True
                    End If
                    waitCount += 1
                    If waitCount > 100 Then
                        picBoss.Image = My.Resources.pickBoss4X
                        timChangeAbility.Enabled = True
                    End If
                ElseIf ability = 2 Then
                    ' The X beam starts at Top 202 and height 15. Every 25 ticks it loses 2 px and
                    ' moves down 1, so it narrows about its middle: 15, 13, down to 1 after seven
                    ' shrinks (175 ticks). It is then parked and the cycle returns to the mine.
                    If checkX = False Then
                        picLongAttack.BackgroundImage = My.Resources.pickX
                        picLongAttack.Top = 202
                        picLongAttack.Height = 15
                        checkX = True
                    End If
                    waitCount += 1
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
            ' Phase 4 has no ability cycle: the first tick sets the moving pose, then the boss
            ' walks 3 px left every tick until hit or until it meets pnlBorder1.
            If ability = 0 Then
                picBoss.Image = My.Resources.pickBoss4Moving
                ability = 1
            ElseIf ability = 1 Then
                picBoss.Left -= 3
            End If
        End If
        ' Runs in every phase; apples parked at -100 have left the play area and can't overlap the
        ' player.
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
        Next
        ' The bar reads 5 minus phase, so 4 in phase 1 down to 1 in phase 4, and 0 only after the
        ' killing hit.
        prbBossHP.Value = 5 - phase
        achivments(picBanana)
        outOfScreen.autoKill(picBanana, picBoss)
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Also handled during timSendBack, because direction is kept across that pause; a release
        ' there would otherwise be lost and movement would resume with timGame.
        If timGame.Enabled = True Or timSendBack.Enabled = True Then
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
        ' Stored once so timDie and win() can put the boss back after it has moved or been hidden.
        e1PX = picBoss.Left
        e1PY = picBoss.Top
    End Sub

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
        ' Settings are saved before End, since End terminates the application at once.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        ' Fires one interval after the killing hit, so the explosion image shows for that long; it
        ' then restores the normal shot sprite and width.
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

    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        ' One-shot: it launches the shot 20 px below the player's top at the facing edge,
        ' restarting any shot already in flight, then restores the standing sprite and unlocks the
        ' arrow keys.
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

    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        ' Apples are only taken off the form here, not disposed; the next phase-1 volley disposes
        ' and replaces them.
        For i As Integer = 0 To 9
            Me.Controls.Remove(apple(i))
        Next
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        picHomingMine.Top = -100
        picShield.Top = -100
        picLongAttack.Height = 15
        picAdditionalLaser.Top = -100
        checkX = False
        checkHome = False
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = 0
        ' Restores the start layout: player on the first floor at (12, 295) facing right.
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
        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBoss4Stand
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timChangeAbility.Enabled = False
        timDie.Enabled = False
        ' Unlike win(), a death restarts play at once without showing lblStart.
        timGame.Enabled = True
    End Sub

    Private Sub win()
        For i As Integer = 0 To 9
            Me.Controls.Remove(apple(i))
        Next
        picBoss.Top = e1PY
        picBoss.Left = e1PX
        picHomingMine.Top = -100
        picShield.Top = -100
        picLongAttack.Height = 15
        picAdditionalLaser.Top = -100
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
        ' The same full reset as timDie, except play stays stopped and lblStart is shown again.
        timGame.Enabled = False
        lblStart.Visible = True
        picBanana.Image = My.Resources.GBStandDownRight
        picBoss.Image = My.Resources.pickBoss4Stand
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        MsgBox("you won!")
        ' The 15-point bonus is paid once, guarded by the saved achDisapear7 flag; the 10 points
        ' below are added on every win.
        If My.Settings.achDisapear7 = False Then
            My.Settings.achDisapear7 = True
            My.Settings.points += 15
            MsgBox("you got 15 points!")
        End If
        My.Settings.points += 10
        MsgBox("you got 10 points!")
        ' The form is hidden, not closed, before the next boss form is shown.
        Me.Hide()
        lvlExtraBoss5.Show()
    End Sub

    Private Sub timChangeAbility_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timChangeAbility.Tick
        ' One-shot pause between attack steps: ability 0 or 2 becomes 1 and 1 becomes 2, then
        ' waitCount restarts so the next step's thresholds count from zero.
        picBoss.Image = My.Resources.pickBoss4Stand
        If ability = 1 Then
            ability = 2
        ElseIf ability = 2 Or ability = 0 Then
            ability = 1
        End If
        waitCount = 0
        timChangeAbility.Enabled = False
    End Sub

    Private Sub timSendBack_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSendBack.Tick
        ' The player slides 10 px left per tick. From Left 300, for example, it reaches 10 after
        ' 29 ticks and is snapped to 12, and then the next phase begins.
        picBanana.Left -= 10
        If picBanana.Left <= 12 Then
            phase += 1
            ability = 0
            picBanana.Left = 12
            picShield.Top = -100
            picAdditionalLaser.Top = -100
            For i As Integer = 0 To 9
                ' Apples are taken off the form and parked at -100, so the tick's apple loop can't
                ' hit the player in later phases.
                Me.Controls.Remove(apple(i))
                apple(i).Top = -100
            Next
            freeze = 0
            picLongAttack.Top = -100
            picHomingMine.Top = -100
            waitCount = 0
            timChangeAbility.Enabled = False
            timSendBack.Enabled = False
            ' Play resumes with ability 0 and a clean field, so the new phase starts its cycle on
            ' the next tick.
            timGame.Enabled = True
        End If
    End Sub

End Class
