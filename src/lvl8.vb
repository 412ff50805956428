''' <summary>
''' Runs one level of a side-view platform game on a form: arrow keys walk the player sprite and
''' flip it between a lower floor (picFloor1) and an upper floor (picFloor2), Space throws a shot
''' and releasing W fires a seed. Key handlers only set state flags and sprites, and timGame's tick
''' applies every movement, bounces three enemies between the floors, advances projectiles and
''' checks for spikes, enemies and the finish. Touching a spike or an enemy stops timGame and starts
''' timDie, whose tick restores the start state and resumes play. Reaching a finish resets the same
''' state, hides this form and opens lvl9. Integer codes are shared across handlers: for direction,
''' looking, shotDirection and seedDirection, 1 means right and 2 means left, and direction 0 means
''' standing still.
''' </summary>
Public Class lvl8

    ''' <summary>
    ''' Drives picEnemy3: 1 moves it down and any other value moves it up; it starts at 0, so
    ''' picEnemy3 first rises until it touches picFloor2.
    ''' </summary>
    Dim enemyDirection As Integer
    ''' <summary>
    ''' Set to 1 by a key press and cleared by the tick once the flip between floors ends; each of
    ''' the two flags blocks the other from starting.
    ''' </summary>
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    Dim direction As Integer = 0
    ''' <summary>
    ''' 1 means resting on picFloor1 and 2 on picFloor2; a flip only moves the sprite when it starts
    ''' from the opposite floor.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts ticks the shot has flown; at 4 pixels a tick, a My.Settings.range of 50 gives 200
    ''' pixels of flight.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Start coordinates of the enemies, captured in Form1_Load and written back on death or on
    ''' reaching the finish.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    Dim shotDirection As Integer = 1
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    ''' <summary>
    ''' 1 selects the Down sprites and 2 the Up sprites; Up and Down set it when a flip starts, and
    ''' every other sprite choice reads it.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from a Space press until timBananaThrow fires; while it is set, the arrow keys and
    ''' Space are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    Dim e2PX As Integer
    Dim e2PY As Integer
    ''' <summary>
    ''' enemy2Direction drives picEnemy2 and enemy3Direction drives picEnemy1; for both, 1 moves
    ''' down and 2 moves up.
    ''' </summary>
    Dim enemy2Direction As Integer = 1
    Dim enemy3Direction As Integer = 1
    ''' <summary>
    ''' Seed state mirrors the shot state for picSeed, which is launched when W is released.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    Dim e3PX As Integer
    Dim e3PY As Integer

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Keys are ignored while timGame is off, which covers the start screen and the pause
        ' before timDie fires.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If Not shootingAnimation Then
                        ' Refusing a new flip while the opposite one is running keeps both
                        ' movement flags from being 1 at once.
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' A standing player gets the sprite for its facing, a walking one the
                            ' sprite for its walk direction.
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
                    If Not shootingAnimation Then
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
                    If Not shootingAnimation Then
                        ' The image is reassigned only when the direction changes, so the
                        ' auto-repeated KeyDown of a held key leaves the current image in place.
                        If (direction = 0) Or (direction = 1) Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot already in flight keeps its course; only a shot at rest takes the
                        ' new facing, and the seed follows the same rule.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        If Not seedShooting Then
                            seedDirection = 2
                        End If
                        looking = 2
                    End If
                Case Keys.Right
                    If Not shootingAnimation Then
                        If (direction = 0) Or (direction = 2) Then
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
                        If Not seedShooting Then
                            seedDirection = 1
                        End If
                        looking = 1
                    End If
                Case Keys.Space
                    ' While picShot overlaps picEnemy1, Space does nothing.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then

                    ElseIf timGame.Enabled Then
                        If Not shootingAnimation Then
                            ' Throwing stops walking and locks out the movement keys until
                            ' timBananaThrow launches the shot after its interval; only one
                            ' picShot exists, so a new throw repositions it even if the last shot
                            ' is still flying.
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

    Private Sub timGame_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timGame.Tick
        ' picEnemy3 bounces: touching picFloor2 sends it down (1), touching picFloor1 sends it up
        ' (2).
        If picEnemy3.Bounds.IntersectsWith(picFloor2.Bounds) Then
            enemyDirection = 1
        End If
        If picEnemy3.Bounds.IntersectsWith(picFloor1.Bounds) Then
            enemyDirection = 2
        End If

        If enemyDirection = 1 Then
            ' picEnemy3 holds still on any tick on which picShot overlaps it.
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) Then

            Else
                picEnemy3.Top += 1
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) Then

            Else
                picEnemy3.Top -= 1
            End If
        End If

        ' picEnemy2 and picEnemy1 move first and then test the floor, so each reverses on the tick
        ' it first touches one.
        If enemy2Direction = 1 Then
            picEnemy2.Top += 1
            If picEnemy2.Bounds.IntersectsWith(picFloor1.Bounds) Then
                enemy2Direction = 2
            End If
        ElseIf enemy2Direction = 2 Then
            picEnemy2.Top -= 1
            If picEnemy2.Bounds.IntersectsWith(picFloor2.Bounds) Then
                enemy2Direction = 1
            End If
        End If

        If enemy3Direction = 1 Then
            picEnemy1.Top += 1
            If picEnemy1.Bounds.IntersectsWith(picFloor1.Bounds) Then
                enemy3Direction = 2
            End If
        ElseIf enemy3Direction = 2 Then
            picEnemy1.Top -= 1
            If picEnemy1.Bounds.IntersectsWith(picFloor2.Bounds) Then
                enemy3Direction = 1
            End If
        End If

        ' A flip moves 5 pixels a tick until the sprite touches the target floor; if the player
        ' already rests on that floor, the flag is just dropped, so pressing Down with bananaPlace
        ' 1 clears movingDown on the next tick without moving.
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

        If direction <> 0 Then
            ' lblPlace takes the bounds from before this tick's horizontal step, so it trails the
            ' sprite by My.Settings.speed pixels while walking.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
        End If

        ' The shot is retired when it reaches My.Settings.range ticks or touches any enemy;
        ' retiring parks it at Top 0, hides it and resets shotDirection to the current facing.
        If shooting = 1 Then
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
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If
        ' The seed is retired under the same rules as the shot, with its own counter and flag.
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
            If picSeed.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
            If picSeed.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
            If picSeed.Bounds.IntersectsWith(picEnemy3.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
            ' picShot's contact with picEnemy3 is also checked here while a seed is in flight.
            If picShot.Bounds.IntersectsWith(picEnemy3.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        ' Touching a spike stops both game timers and shows the death sprite that matches gravity
        ' and facing; timDie's tick later resets the level.
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Then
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
            timDie.Enabled = True
        End If

        ' Touching any of the three enemies ends the run the same way as a spike.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy3.Bounds) Then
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
            timDie.Enabled = True
        End If


        ' Reaching a finish resets the same state as timDie but leaves timGame off and lblStart
        ' visible, so the form waits for a start click if shown again.
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
            picEnemy3.Top = e3PY
            picEnemy3.Left = e3PX
            shotRange = 0
            shooting = 0
            picShot.Top = 0
            picShot.Visible = False
            direction = 0
            bananaPlace = 1
            movingDown = 0
            movingUp = 0
            shotDirection = 1
            enemyDirection = 2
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
            seedRange = 0
            seedDirection = looking
            seedShooting = False
            picSeed.Top = 0
            picSeed.Visible = False
            MsgBox("you won!")
            Me.Hide()
            lvl9.Show()
            ' Mid takes the fourth character of the form's Name; for a Name of lvl8 that is "8",
            ' so update receives 9.
            mdlLevel.update(CInt(CDbl(Mid(Me.Name, 4, 1)) + 1))
        End If
        ' These helpers run on every tick after all the checks, including the tick on which the
        ' form has just been hidden.
        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
        autoKill(picBanana, picEnemy1)
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If timGame.Enabled = True Then
            ' Releasing an arrow key stops the player only if it matches the current direction:
            ' press Right, then Left, then release Right, and the player keeps walking left.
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
            ' Seeds fire on release of W, not on press, and each one uses up one of
            ' My.Settings.seeds; the count is persisted by lblClose's Save.
            If e.KeyCode = Keys.W Then
                If My.Settings.seeds > 0 Then
                    ' The seed's start position comes from mdlSeed.shooting; the flags set here
                    ' make the tick move the seed.
                    mdlSeed.shooting(picSeed, picBanana, looking)
                    seedRange = 0
                    seedDirection = looking
                    seedShooting = True
                    My.Settings.seeds = My.Settings.seeds - 1
                End If
            End If
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Enemy start positions are captured before any tick can move them; the death and finish
        ' resets depend on these values.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        e3PX = picEnemy3.Left
        e3PY = picEnemy3.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
    End Sub

    Private Sub lblStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Starting play through the label gives the same result as the first Space press on the
        ' start screen.
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' The label's colour follows the mouse: gray while pressed, light gray on hover, dark gray
        ' when the pointer leaves.
        lblStart.BackColor = Color.Gray
    End Sub
    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings, including the seed count, are saved before End stops the whole application.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closing this level and showing fMenu returns the player to the menu.
        Me.Close()
        fMenu.Show()
    End Sub

    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        ' The timer fires once per throw and disables itself at the end, so its Interval sets how
        ' long the throw animation lasts.
        shotDirection = looking
        shotRange = 0
        ' The shot starts 20 pixels below the sprite's top and 10 pixels inside the facing edge;
        ' with Left 100 and width 40, facing right puts it at Left 130.
        picShot.Top = picBanana.Top + 20
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If
        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        ' With shooting set, the tick starts moving picShot; the player's sprite returns to the
        ' standing image for its gravity and facing.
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
        ' Clearing this flag re-enables the arrow keys and Space.
        shootingAnimation = False
    End Sub

    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        ' The timer fires once after a death: it restores the enemies, both projectiles and the
        ' player start (Left 12, Top 295, bananaPlace 1 on picFloor1), disables itself and
        ' restarts timGame without showing lblStart.
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
        picEnemy3.Top = e3PY
        picEnemy3.Left = e3PX
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = 0
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        enemyDirection = 2
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1
        seedRange = 0
        seedDirection = looking
        seedShooting = False
        picSeed.Top = 0
        picSeed.Visible = False
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = True

    End Sub

End Class
