''' <summary>
''' Runs a single-screen game where the player sprite walks left and right on one of two floors,
''' flips between them with Up and Down, and throws a shot with Space at one randomly placed enemy
''' at a time. Key handlers only set shared integer flags (direction, movingUp, movingDown, looking,
''' animationGravity) and swap sprite images. timGame_Tick then moves the player, the enemy, the
''' shot and the boost pickup each tick, and it also checks for hits and deaths. A kill raises the
''' score and calls generateEnemy, which places a new enemy, resets the countdown and rerolls the
''' boost. Dying stops the game timer and starts timDie, whose tick resets all state and restarts
''' play.
''' </summary>
Public Class lvlMG5
    ''' <summary>
    ''' Horizontal heading of picEnemy1: 1 moves right, 2 moves left, and 0 is set after a kill. The
    ''' else branch in timGame_Tick treats 0 like 2.
    ''' </summary>
    Dim enemyDirection As Integer
    ''' <summary>
    ''' Vertical heading of picEnemy2: 1 moves down, and any other value, including the 0 set after
    ''' a kill, moves up.
    ''' </summary>
    Dim enemyDirection2 As Integer
    ''' <summary>
    ''' Codes used throughout: direction 0 idle, 1 right, 2 left. looking and shotDirection 1 right,
    ''' 2 left. bananaPlace 1 on picFloor1, 2 on picFloor2. animationGravity picks the Down (1) or
    ''' Up (2) sprite set. movingUp, movingDown and shooting are 0/1 flags, and shotRange counts
    ''' shot ticks.
    ''' </summary>
    Dim movingUp As Integer = 0, movingDown As Integer = 0, direction As Integer = 0, bananaPlace As Integer = 1, shooting As Integer = 0, shotRange As Integer = 0, e1PX As Integer, e1PY As Integer, e2PX As Integer, e2PY As Integer, shotDirection As Integer = 1, looking As Integer = 1, myPosX As Integer, myPosY As Integer, onWall As Integer = 0, animationGravity As Integer = 1
    ''' <summary>
    ''' True from a Space press until timBananaThrow fires; while set, movement and flip keys are
    ''' ignored so the throw pose isn't overwritten.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' Created in Form1_Load. Its BackColor is the only thing timGame_Tick reads to decide which
    ''' effect a pickup has.
    ''' </summary>
    Dim boost As PictureBox
    ''' <summary>
    ''' 0 means no live enemy. Otherwise it is 1 or 2, and only that enemy is moved by timGame_Tick.
    ''' </summary>
    Dim whichEnemy As Integer = 0
    Dim random As New Random
    ''' <summary>
    ''' speed is pixels per tick for horizontal moves. gravity is the number of 1-pixel steps per
    ''' tick when flipping floors, so 5 gives 5 px/tick. timDie restores both to 2 and 5.
    ''' </summary>
    Dim speed As Integer = 2, gravity As Integer = 5
    ''' <summary>
    ''' Whether picEnemy1 was placed hanging under picFloor2; it picks the up or down pickle image
    ''' when the enemy turns.
    ''' </summary>
    Dim pickleUp As Boolean
    ''' <summary>
    ''' Keys act only while timGame runs, so input before Start or during the death pause is
    ''' dropped.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' A flip in progress can't be reversed: Up is ignored while movingDown is
                        ' still 1, and Down likewise.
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
                        ' The walking image is swapped only when the heading changes, so a held
                        ' key repeating KeyDown doesn't restart the animation every time.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A shot in flight keeps its heading; turning only changes where the next
                        ' shot will go.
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
                    ' Space is ignored while the shot overlaps picEnemy1.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Throwing stops walking. The shot itself is launched by
                                ' timBananaThrow after its interval, once the throw pose has
                                ' shown.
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
                                ' timBananaThrow disables itself on its first tick, so each press
                                ' launches exactly one shot.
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
    ''' Runs every frame in a fixed order: enemy motion, player floor flip, player walk, shot travel
    ''' and hits, deaths, then boost pickup. A kill earlier in the tick moves the dead enemy to
    ''' -100, so the later collision tests no longer see it.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        If whichEnemy = 1 Then
            ' pnlBorder1 and pnlBorder2 bound the patrol of picEnemy1; touching one reverses it
            ' and picks the image for the floor it is on.
            If picEnemy1.Bounds.IntersectsWith(pnlBorder1.Bounds) = True Then
                enemyDirection = 1
                If pickleUp = True Then
                    picEnemy1.Image = My.Resources.pickle_moveRightUp

                Else
                    picEnemy1.Image = My.Resources.pickle_moveRightDown
                End If
            End If
            If picEnemy1.Bounds.IntersectsWith(pnlBorder2.Bounds) = True Then
                enemyDirection = 2
                If pickleUp = True Then
                    picEnemy1.Image = My.Resources.pickle_moveLeftUp

                Else
                    picEnemy1.Image = My.Resources.pickle_moveLeftDown
                End If
            End If

            ' The enemy stands still for any tick in which picShot overlaps it.
            If enemyDirection = 1 Then
                If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
                Else
                    picEnemy1.Left += speed
                End If
            Else
                If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
                Else
                    picEnemy1.Left -= speed
                End If
            End If
        End If

        If whichEnemy = 2 Then
            If enemyDirection2 = 1 Then

                If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) = True Then

                Else
                    ' The loop runs from 3 to gravity, so with gravity 5 the enemy moves 3 px per
                    ' tick. If a boost lowers gravity below 3, the loop body never runs and
                    ' picEnemy2 stays put.
                    For i As Integer = 3 To gravity
                        picEnemy2.Top += 1
                        If picEnemy2.Bounds.IntersectsWith(picFloor2.Bounds) = True Then
                            ' Touching either floor sets the heading, so the enemy bounces between
                            ' picFloor2 and picFloor1.
                            enemyDirection2 = 1 ' boven naar beneden
                            Exit For
                        End If
                        If picEnemy2.Bounds.IntersectsWith(picFloor1.Bounds) = True Then
                            enemyDirection2 = 2
                            Exit For ' onder naar boven
                        End If
                    Next


                End If


            Else
                If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) = True Then

                Else
                    For j As Integer = 3 To gravity
                        picEnemy2.Top -= 1
                        If picEnemy2.Bounds.IntersectsWith(picFloor2.Bounds) = True Then
                            enemyDirection2 = 1 ' boven naar beneden
                            Exit For
                        End If
                        If picEnemy2.Bounds.IntersectsWith(picFloor1.Bounds) = True Then
                            enemyDirection2 = 2 ' onder naar boven
                            Exit For
                        End If
                    Next
                End If

            End If
        End If


        If movingDown = 1 Then
            If bananaPlace = 2 Then
                ' Moves 1 px at a time so the stop lands on the first pixel that touches picFloor1
                ' instead of overshooting by up to gravity pixels.
                For i As Integer = 1 To gravity 'vallen
                    picBanana.Top += 1
                    onWall = 0
                    If picBanana.Bounds.IntersectsWith(picFloor1.Bounds) = True Then
                        bananaPlace = 1
                        movingDown = 0
                        Exit For
                    End If
                Next

            Else
                ' Down pressed while already on picFloor1 just clears the flag.
                movingDown = 0
            End If
        End If

        If movingUp = 1 Then

            ' Mirror of the fall above: rise 1 px per step until picFloor2 is touched, then record
            ' bananaPlace 2.
            If bananaPlace = 1 Then
                For i As Integer = 1 To gravity 'vallen
                    picBanana.Top -= 1
                    onWall = 0

                    If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) = True Then
                        bananaPlace = 2
                        movingUp = 0
                        Exit For
                    End If
                Next


            Else
                movingUp = 0
            End If

        End If

        If direction <> 0 Then
            ' lblPlace gets the bounds from before this tick's horizontal step.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += speed
            ElseIf direction = 2 Then
                picBanana.Left -= speed
            End If
        End If

        If shooting = 1 Then
            If shotDirection = 1 Then
                ' The shot moves 4 px per tick, so its reach is 4 × My.Settings.range pixels; with
                ' range 50 it travels 200 px before being hidden.
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            ' Equality, not >=, ends the shot. shotRange is zeroed on every launch in
            ' timBananaThrow_Tick and counts up by one, so it meets range exactly.
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' A hit parks the enemy and the shot off-screen, clears whichEnemy and counts one
            ' point before generateEnemy places the next enemy.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picEnemy1.Top = -100
                picShot.Top = -200
                enemyDirection = 0
                picShot.Visible = False
                whichEnemy = 0
                ' VB converts the label text to a number for +, so "3" becomes 4. Val is used for
                ' the high-score comparison so it compares numbers, not text.
                lblScore.Text += 1
                If Val(lblScore.Text) > Val(lblHighScore.Text) Then
                    lblHighScore.Text = lblScore.Text
                    ' The high score is kept in My.Settings and written to disk when
                    ' lblClose_Click calls Save.
                    My.Settings.highScoreMG4 = lblHighScore.Text
                End If
                generateEnemy()
            End If

           
            If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) = True Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picEnemy2.Top = -100
                picShot.Top = -200
                enemyDirection2 = 0
                picShot.Visible = False
                whichEnemy = 0
                lblScore.Text += 1
                If Val(lblScore.Text) > Val(lblHighScore.Text) Then
                    lblHighScore.Text = lblScore.Text
                    My.Settings.highScoreMG4 = lblHighScore.Text
                End If
                generateEnemy()
            End If

        End If


        ' Touching either spike ends the round. Both timers are stopped first so no further move
        ' or throw happens while the death image shows.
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
            ' timDie waits one interval before resetting, which is how long the death image stays
            ' on screen.
            timDie.Enabled = True
        End If


        ' Touching either enemy kills the player. picEnemy1 is also moved onto the player by
        ' timTime_Tick when the countdown runs out, and this check ends the round on the next
        ' tick.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Then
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

        ' The boost colour picks the effect. Red and DarkRed decrease speed or gravity but never
        ' below 1; Green and DarkGreen increase them with no cap.
        If picBanana.Bounds.IntersectsWith(boost.Bounds) Then
            Select Case boost.BackColor
                Case Color.Red
                    If speed > 1 Then speed -= 1
                Case Color.Green
                    speed += 1
                Case Color.DarkRed
                    If gravity > 1 Then gravity -= 1
                Case Color.DarkGreen
                    gravity += 1
            End Select
            ' Moving the pickup off-screen to -100 stops it being collected again; generateBoost
            ' brings it back.
            boost.Left = -100
        End If

        mdlAchivments.achivments(picBanana)
        outOfScreen.autoKill(picBanana, picEnemy1)
    End Sub

    ''' <summary>
    ''' Walking stops only when the released arrow matches the current heading, so letting go of
    ''' Left while Right is held keeps walking right.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp 'alle toetsen releasen
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.Right Then 'als de pijltje naar de rechts losgelaten wordt
                If direction = 1 Then
                    direction = 0
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownRight
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpRight
                    End If
                End If

            End If
            If e.KeyCode = Keys.Left Then 'als de pijltje naar de links losgelaten wordt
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
    ''' Loads the stored high score, builds the boost control on the lblStart row, and saves both
    ''' enemies' design-time positions for timDie to restore.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblHighScore.Text = My.Settings.highScoreMG4
        boost = New PictureBox
        With boost
            .Height = 20
            .Width = 20
            .Top = lblStart.Top
            .Left = -100
        End With

        ' The boost has to be added to Controls to be drawn; until then its Left of -100 keeps it
        ' out of view.
        Me.Controls.Add(boost)


        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
    End Sub


    ''' <summary>
    ''' Starts a round: countdown set to 10, one enemy and one boost placed, then the countdown and
    ''' game timers started.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        lblTime.Text = 10
        generateEnemy()
        generateBoost()
        timTime.Enabled = True
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub
    ''' <summary>
    ''' lblStart acts as a button: gray while pressed, light gray on hover, dark gray otherwise.
    ''' </summary>
    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        Me.lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        Me.lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        Me.lblStart.BackColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' Saves settings before End, because End stops the program immediately without further form
    ''' events.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' One-shot tick: hides the shot, restores its 10 px width and image, parks picEnemy1 at -100,
    ''' then disables itself.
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
        ' Closes this form and shows fMenu.
        Me.Close() : fMenu.Show()
    End Sub

    ''' <summary>
    ''' Places the shot on the player's facing edge (10 px inside it, 20 px below its top), starts
    ''' it moving via shooting = 1, and returns the sprite to standing.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        picShot.Top = picBanana.Top + 20
        shotRange = 0
        ' The shot's heading is taken from looking at launch.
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
        ' Clearing shootingAnimation last re-enables the movement keys only after the shot is set
        ' up.
        timBananaThrow.Enabled = False
        shootingAnimation = False
    End Sub

    ''' <summary>
    ''' Full reset after a death: enemies back to their Form1_Load positions, score, speed and
    ''' gravity back to their starting values, player back to 12, 295 on picFloor1 facing right,
    ''' then a new enemy and a restarted game.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX

        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX

        lblScore.Text = 0

        speed = 2
        gravity = 5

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
        generateEnemy()
        lblTime.Text = 10
        timPepperExplode.Enabled = False
        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        ' Stop then Start restarts timTime's interval, so the new 10-second countdown begins
        ' cleanly.
        timTime.Stop()
        timTime.Start()


        timGame.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the countdown to 10 and picks enemy 1 or 2. It first places the enemy on the player's
    ''' current row to test horizontal overlap, retrying if the two overlap, and then moves the
    ''' enemy onto its real floor.
    ''' </summary>
    Private Sub generateEnemy()
        lblTime.Text = 10
        ' Random.Next's upper bound is exclusive, so this yields 1 or 2.
        whichEnemy = random.Next(1, 3)
        Select Case whichEnemy
            Case 1
                Select Case random.Next(1, 3)
                    Case 1
                        With picEnemy1
                            .Top = picBanana.Top
                            ' Left is 10 to 315 inclusive.
                            .Left = random.Next(10, 316)
                            .Image = My.Resources.pickle_moveLeftUp
                        End With
                        enemyDirection = 2
                        ' If the spot overlaps the player, the enemy is parked and the whole
                        ' choice is rerolled. Exit Sub skips this call's generateBoost, because
                        ' the recursive call already ran it.
                        If picEnemy1.Bounds.IntersectsWith(picBanana.Bounds) = True Then
                            picEnemy1.Top = -100
                            generateEnemy()
                            Exit Sub
                        Else
                            ' Bottom - 1 makes the pickle touch picFloor2 from below, hanging
                            ' upside down.
                            picEnemy1.Top = picFloor2.Bottom - 1
                            pickleUp = True
                        End If
                    Case 2
                        With picEnemy1
                            .Top = picBanana.Top
                            .Left = random.Next(10, 316)
                            .Image = My.Resources.pickle_moveLeftDown
                        End With
                        enemyDirection = 2
                        If picEnemy1.Bounds.IntersectsWith(picBanana.Bounds) = True Then
                            picEnemy1.Top = -100
                            generateEnemy()
                            Exit Sub
                        Else
                            ' Places picEnemy1 39 px above picFloor1's top, standing on the lower
                            ' floor.
                            picEnemy1.Top = picFloor1.Top - 39
                            pickleUp = False
                        End If


                End Select
            Case 2
                With picEnemy2
                    .Top = picBanana.Top
                    .Left = random.Next(10, 316)
                End With
                If picEnemy2.Bounds.IntersectsWith(picBanana.Bounds) = True Then
                    picEnemy2.Top = -100

                    generateEnemy()
                    Exit Sub
                Else
                    ' picEnemy2 starts on the lblStart row. Its heading is left as it was, so
                    ' after a kill (heading 0) it first moves up.
                    picEnemy2.Top = lblStart.Top
                End If
        End Select
        ' Every new enemy also rerolls the boost, so a boost picked up earlier comes back with the
        ' next enemy.
        generateBoost()
    End Sub

    Private Sub generateBoost()
        ' Yields 1 to 4, one case per boost type. The colour set here is the key timGame_Tick
        ' uses.
        Select Case random.Next(1, 5)
            Case 1
                boost.BackColor = Color.Red
                boost.BackgroundImage = My.Resources.GBZSlowBoost
            Case 2
                boost.BackColor = Color.Green
                boost.BackgroundImage = My.Resources.GBZSpeedBoost
            Case 3
                boost.BackColor = Color.DarkRed
                boost.BackgroundImage = My.Resources.GBZSlowGravityBoost
            Case 4
                boost.BackColor = Color.DarkGreen
                boost.BackgroundImage = My.Resources.GBZFastGravityBoost
        End Select

        ' Only Left is randomised; the boost keeps the Top given in Form1_Load.
        boost.Left = random.Next(10, 315)
    End Sub
    ''' <summary>
    ''' Counts lblTime down once per tick. Every generateEnemy call resets it to 10, so only a
    ''' player who kills nothing in time reaches zero.
    ''' </summary>
    Private Sub timTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timTime.Tick
        lblTime.Text -= 1
        If Val(lblTime.Text) <= 0 Then
            ' Moves picEnemy1 onto the player when the time is up. The enemy-collision check in
            ' timGame_Tick then starts the death sequence.
            picEnemy1.Top = picBanana.Top
            picEnemy1.Left = picBanana.Left

        End If
    End Sub

End Class
