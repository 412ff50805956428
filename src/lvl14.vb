''' <summary>
''' Runs one gravity-flipping platform level on a form: a repeating game timer moves the banana, its
''' thrown shot and seed, a looping energy ball and a button-triggered rail spike, and checks every
''' collision on each tick. The key handlers only set shared state fields and sprites, and the game
''' tick turns those fields into movement, so input takes effect on the next tick. A throw runs
''' Space, then timBananaThrow, which spawns the shot once and disables itself. A death stops the
''' game timer and lets DieTimer reset the level and restart it, while reaching either finish resets
''' the same state, stops the level and opens lvl15Boss3.
''' </summary>
Public Class lvl14
    Dim enemyDirection As Integer
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Walking state: 0 standing, 1 walking right, 2 walking left; the game tick only moves the
    ''' banana sideways while this is nonzero.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' Which floor the banana counts as resting on: 1 for picFloor1, where it starts, and 2 for
    ''' picFloor2; a flip up only runs from 1 and a flip down only from 2.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while picShot is in flight; shotRange counts the ticks it has flown.
    ''' </summary>
    Dim shooting As Integer = 0
    Dim shotRange As Integer = 0
    Dim e1PX As Integer
    Dim e1PY As Integer
    ''' <summary>
    ''' Shot heading, 1 right and 2 left; it is only updated while no shot is flying, so turning
    ''' does not bend a shot already thrown.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Last horizontal facing, 1 right and 2 left; it picks the sprite variant and the side that
    ''' shots and seeds leave from.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' 1 when a flip was stopped by picWall1 or picWall2, so the banana is standing against a wall;
    ''' it lets sideways steps keep overlapping the wall and resumes the flip once the banana leaves
    ''' it.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Selects the Down sprites (1) or the Up sprites (2); it is set as soon as a flip starts, not
    ''' when the flip lands.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from Space until timBananaThrow fires; while set, all arrow keys and a second throw are
    ''' ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    Dim e2PX As Integer
    Dim e2PY As Integer
    Dim enemy2Direction As Integer = 1
    ''' <summary>
    ''' Seed flight state, kept the same way as the shot fields above.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    ''' <summary>
    ''' 1 left, 2 down, 3 right, 4 up; 5 matches none of the movement branches in the game tick.
    ''' </summary>
    Dim energyBallDirection As Integer = 1
    ''' <summary>
    ''' 0 resting, 1 sliding left along the rail, 2 returning right.
    ''' </summary>
    Dim railSpikeDirection As Integer = 0
    ''' <summary>
    ''' Keys only count while timGame runs, so they are ignored before Start is clicked and during
    ''' the death pause.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' A flip up is refused while a flip down is still in progress; the banana
                        ' has to land first.
                        If movingDown = 1 Then
                        Else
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
                        If movingUp = 1 Then
                        Else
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
                        ' The walk sprite is only set when starting or turning, so auto-repeated
                        ' KeyDown events while the key is held do not reset the image.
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
                    If timGame.Enabled = True Then
                        If shootingAnimation = False Then
                            ' Throwing stops the walk; the banana stays put until an arrow key is
                            ' pressed again.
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
                            ' The interval of timBananaThrow acts as the wind-up delay before the
                            ' shot appears.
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
        ' The ball circles the room: touching pnlBorder1 sends it down, picFloor1 right,
        ' pnlBorder2 up and picFloor2 left. The "Not ... =" guard skips the edge that set the
        ' current heading, so at a corner where the ball still overlaps the old edge, the next
        ' edge can match.
        If picEnergyBall.Bounds.IntersectsWith(pnlBorder1.Bounds) And Not energyBallDirection = 2 Then
            energyBallDirection = 2
        ElseIf picEnergyBall.Bounds.IntersectsWith(picFloor1.Bounds) And Not energyBallDirection = 3 Then
            energyBallDirection = 3
        ElseIf picEnergyBall.Bounds.IntersectsWith(pnlBorder2.Bounds) And Not energyBallDirection = 4 Then
            energyBallDirection = 4
        ElseIf picEnergyBall.Bounds.IntersectsWith(picFloor2.Bounds) And Not energyBallDirection = 1 Then
            energyBallDirection = 1
        End If

        If energyBallDirection = 1 Then
            picEnergyBall.Left -= 5
        ElseIf energyBallDirection = 2 Then
            picEnergyBall.Top += 5
        ElseIf energyBallDirection = 3 Then
            picEnergyBall.Left += 5
        ElseIf energyBallDirection = 4 Then
            picEnergyBall.Top -= 5
        End If

        ' The buttons retrigger on every tick the banana touches them, so standing on one keeps
        ' the spike heading left; at the rail's left end it flips to 2 and back to 1 on the next
        ' tick, which holds it there.
        If picBanana.Bounds.IntersectsWith(picButton1.Bounds) Or (picBanana.Bounds.IntersectsWith(picButton2.Bounds)) Then
            railSpikeDirection = 1
        End If

        If railSpikeDirection = 1 Then
            If picRailSpike.Left <= picRail.Left Then
                railSpikeDirection = 2
            Else
                picRailSpike.Left -= 5
            End If

        ElseIf railSpikeDirection = 2 Then
            picRailSpike.Left += 3
            ' 390 is the resting Left that both resets restore; with 3 px steps the spike can stop
            ' up to 2 px past it.
            If picRailSpike.Left >= 390 Then
                railSpikeDirection = 0
            End If
        End If

        ' A flip down moves the banana 5 px per tick until it lands on picFloor1 or a wall.
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0
                ' Landing on a wall sets bananaPlace to 1, the same value a finished down flip
                ' gives, even though the banana is mid-height; the wall-leaving code below relies
                ' on this to resume the fall.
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

        ' Mirror of the flip down: 5 px up per tick until the banana reaches picFloor2 or a wall,
        ' which both set bananaPlace 2.
        If movingUp = 1 Then
            If bananaPlace = 1 Then
                picBanana.Top -= 5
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

        ' lblPlace holds the bounds from before the step, so a wall hit can undo the step exactly.
        If direction <> 0 Then
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
            ' While onWall is 1, overlapping a wall is expected, so the step is kept.
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If
            ' Walking off a wall continues the interrupted flip. For example, stopped on a wall
            ' during a down flip, bananaPlace is 1; walking off sets movingDown to 1 and
            ' bananaPlace to 2, which passes the movingDown check, so the fall goes on from the
            ' next tick.
            If onWall = 1 Then
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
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

        ' The shot moves 4 px per tick. With a range setting of 30 it is retired after 30 ticks,
        ' about 120 px, or sooner on a wall; retiring parks it at Top 0 and re-aims shotDirection
        ' to the current facing.
        If shooting = 1 Then
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            ' The tick count is compared with exact equality against My.Settings.range.
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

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
            ' A seed hit removes picEnemy2 and the energy ball by moving both to Top -100.
            ' Direction 5 stops the ball there until a reset restores both, and unlike the other
            ' seed retirements, picSeed's Top is left where it was.
            If picSeed.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picEnemy2.Top = -100
                enemy2Direction = 2
                picSeed.Visible = False
                picEnergyBall.Top = -100
                energyBallDirection = 5

            End If
            If picSeed.Bounds.IntersectsWith(picWall1.Bounds) Or picSeed.Bounds.IntersectsWith(picWall2.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
        End If

        ' Any spike, including the rail spike, kills: both timers stop, so movement and input
        ' freeze until DieTimer fires.
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike3.Bounds) Or picBanana.Bounds.IntersectsWith(picRailSpike.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            enemyShotRange = 0
            enemyShoot = False
            ' The dying sprite is picked from the current gravity and facing, the same way as the
            ' other sprites.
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
        ' Touching picEnemy2 or the energy ball kills in the same way as the spikes.
        If picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Or picBanana.Bounds.IntersectsWith(picEnergyBall.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            enemyShotRange = 0
            enemyShoot = False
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
        ' The finish resets the same state as timDie_Tick but leaves timGame stopped with lblStart
        ' showing, so the level waits for Start if it is shown again.
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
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
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            enemyShotRange = 0
            enemyShoot = False
            railSpikeDirection = 0
            picRailSpike.Left = 390
            seedRange = 0
            seedDirection = looking
            seedShooting = False
            picSeed.Top = 0
            picSeed.Visible = False
            ' MsgBox blocks until it is dismissed; only then is this form hidden and the next
            ' level shown.
            MsgBox("you won!")
            Me.Hide()
            lvl15Boss3.Show()
            ' Me.Name is "lvl14", so Mid(..., 4, 2) gives "14"; adding 1 converts the string to a
            ' number, and update receives 15.
            mdlLevel.update(Mid(Me.Name, 4, 2) + 1)
        End If
        ' These run at the end of every tick, including a tick that has just won or died.
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        autoKill(picBanana, picEnemy2)
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        'if the timer is on then the user is allowed to press keys 
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.Right Then
                ' Releasing a key stops only a walk in that same direction. For example, hold
                ' Right, press Left, then release Right, and the banana keeps walking left.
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
            'when pressing w to shoot seed
            If e.KeyCode = Keys.W Then
                'if the user has some seeds then a seed is shot
                If My.Settings.seeds > 0 Then
                    ' A seed fires on release of W; mdlSeed.shooting receives the seed, the banana
                    ' and the facing, and the seed count lives in My.Settings, shared by all
                    ' levels.
                    mdlSeed.shooting(picSeed, picBanana, looking)
                    seedDirection = looking
                    seedRange = 0
                    seedShooting = True
                    'user loses a seed
                    My.Settings.seeds -= 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The start position of enemy 2 is stored because a seed hit moves it off screen, and both
    ''' resets put it back from these values.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top

        StartPosition = FormStartPosition.WindowsDefaultLocation
    End Sub

    Private Sub lblStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub


    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub
    ''' <summary>
    ''' Saves settings, including the seed count, then End terminates the whole application rather
    ''' than just this form.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.Click
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closes this level and shows fMenu.
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' Fires once per throw: the shot appears 20 px below the banana's top and 10 px inside its
    ''' facing edge. Resetting shotRange and the position replaces any shot still in flight, and the
    ''' timer disables itself so the next throw needs Space again.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        shotDirection = looking
        shotRange = 0
        picShot.Top = picBanana.Top + 20
        If shotDirection = 1 Then
            picShot.Left = (picBanana.Right - 10)
        ElseIf shotDirection = 2 Then
            picShot.Left = (picBanana.Left + 10)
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
    ''' DieTimer's interval is how long the death sprite shows; this restores the start state and
    ''' restarts timGame straight away, with no Start click.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DieTimer.Tick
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
        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1
        railSpikeDirection = 0
        picRailSpike.Left = 390
        seedRange = 0
        seedDirection = looking
        seedShooting = False
        picSeed.Top = 0
        picSeed.Visible = False
        timBananaThrow.Enabled = False
        shootingAnimation = False
        onWall = 0
        DieTimer.Enabled = False
        timGame.Enabled = True
    End Sub

End Class
