Public Class lvl21
    Dim enemyDirection As Integer
    Dim enemyDirection2 As Integer
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0
    Dim direction As Integer = 0
    Dim bananaPlace As Integer = 1
    Dim shooting As Integer = 0
    Dim shotRange As Integer = 0
    Dim e1PX As Integer
    Dim e1PY As Integer
    Dim e2PX As Integer
    Dim e2PY As Integer
    Dim shotDirection As Integer = 1
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    Dim animationGravity As Integer = 1
    Dim shootingAnimation As Boolean

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Key presses are ignored until the game timer runs, so the level must first be started
        ' with the start label.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                ' gravity down
                Case Keys.Down
                    ' Gravity flips are locked while a throw is playing, and a flip down is
                    ' refused while an upward flip is still in flight (movingUp = 1), so the two
                    ' moves never run at once.
                    If shootingAnimation = False Then
                        If movingUp <> 1 Then
                            movingDown = 1
                            animationGravity = 1
                            ' A standing banana keeps its facing from looking, while a walking one
                            ' takes its facing from direction (1 right, 2 left); animationGravity
                            ' = 1 marks the floor-down pose the later sprite choices read.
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


                    ' gravity up
                Case Keys.Up

                    ' This mirrors the Down case: an upward flip is refused while a downward one
                    ' is still running, and animationGravity = 2 selects the ceiling (Up) sprites
                    ' everywhere else.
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

                Case Keys.Left

                    If shootingAnimation = False Then
                        ' The walking sprite is only set when the banana was standing or walking
                        ' right, so holding Left does not reassign the image on every key repeat.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If

                        End If
                        direction = 2
                        ' While a shot is in flight its direction is left alone, so turning around
                        ' does not reverse a shot already travelling; timGame_Tick and
                        ' timBananaThrow_Tick copy looking into shotDirection afterwards.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        looking = 2
                    End If

                Case Keys.Right

                    If shootingAnimation = False Then

                        ' This is the same pattern as the Left case with the sides swapped: the
                        ' sprite changes only on a turn or a start, and shotDirection follows only
                        ' when no shot is flying.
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
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                        ' Prevent Shooting Pickles
                    Else
                        If timGame.Enabled = True Then
                            ' Start Shooting
                            If shootingAnimation = False Then
                                ' The banana stops walking during the throw; the shot itself is
                                ' only launched when timBananaThrow ticks, and shootingAnimation
                                ' blocks other keys until then.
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

                                timBananaThrow.Enabled = True 'create a timer so it delays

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


        'enemy walk direction change

        If picEnemy1.Bounds.IntersectsWith(picSpike2.Bounds) Then
            enemyDirection = 1
            picEnemy1.Image = My.Resources.pickElitePickleMovingRightUp
        End If

        If picEnemy1.Bounds.IntersectsWith(picSpike4.Bounds) Then
            enemyDirection = 2
            picEnemy1.Image = My.Resources.pickElitePickleMovingLeftUp

        End If

        ' enemyDirection starts at 0, which takes the Else branch, so enemy 1 first walks left at
        ' 2 px per tick; an enemy overlapping the shot stands still for that tick.
        If enemyDirection = 1 Then
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then

            Else
                picEnemy1.Left += 2
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then

            Else
                picEnemy1.Left -= 2
            End If
        End If


        ' Enemy 2 uses the same patrol with picSpike1 (turn right) and picSpike3 (turn left), and
        ' its own direction field and "Down" sprites.
        If picEnemy2.Bounds.IntersectsWith(picSpike1.Bounds) Then
            enemyDirection2 = 1
            picEnemy2.Image = My.Resources.pickElitePickleMovingRightDown

        End If

        If picEnemy2.Bounds.IntersectsWith(picSpike3.Bounds) Then
            enemyDirection2 = 2
            picEnemy2.Image = My.Resources.pickElitePickleMovingLeftDown

        End If

        If enemyDirection2 = 1 Then
            If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Then

            Else
                picEnemy2.Left += 2
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Then

            Else
                picEnemy2.Left -= 2
            End If
        End If


        '  banana falling down


        If movingDown = 1 Then

            ' bananaPlace 2 means the banana rests on picFloor2; falling moves it 5 px per tick
            ' until it touches picFloor1, which sets bananaPlace to 1 and ends the fall. Pressing
            ' Down while already on floor 1 just clears the flag.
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


        '  banana going up


        If movingUp = 1 Then

            ' This is the reverse of the fall: from floor 1 the banana rises 5 px per tick until
            ' it touches picFloor2, which makes bananaPlace 2.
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


        '  banana walking

        If direction <> 0 Then


            ' lblPlace takes the banana's bounds from before this tick's step.
            lblPlace.Bounds = picBanana.Bounds

            If direction = 1 Then

                ' The walking speed in pixels per tick comes from the user setting, so the level's
                ' pace depends on My.Settings.speed.
                picBanana.Left += My.Settings.speed

            ElseIf direction = 2 Then

                picBanana.Left -= My.Settings.speed

            End If

        End If


        ' The shot moves 4 px per tick and counts ticks in shotRange; for example a range setting
        ' of 50 ends it after 50 ticks, or 200 px. Hitting either enemy ends it early with the
        ' same reset.
        If shooting = 1 Then

            '  getting banana shooting movements
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If

            shotRange += 1
            ' The equality test relies on shotRange being reset to 0 on every launch, so the count
            ' reaches My.Settings.range exactly once.
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                ' A spent shot is parked at Top 0 and hidden, and shooting = 0 lets the arrow keys
                ' update shotDirection again.
                picShot.Top = 0
                picShot.Visible = False
            End If


            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Or picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If

        End If

        ' banana death when he shock on spike 

       
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike2.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike3.Bounds) Or picBanana.Bounds.IntersectsWith(picSpike4.Bounds) Then

            ' Stopping both timers freezes the level and cancels a pending throw; timDie then
            ' plays the death sprite until its tick resets everything.
            timGame.Enabled = False

            timBananaThrow.Enabled = False

            ' The death sprite uses the same two-way choice as the other poses: animationGravity
            ' picks floor (1) or ceiling (2), and looking picks left (2) or right (1).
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


        '  banana death when he shock on pickle


        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Then

            ' Touching either enemy runs the same death sequence as touching a spike.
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


        '  banana reaches the finish


        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then

            ' The win reset matches timDie_Tick, but it leaves timGame off and shows lblStart, so
            ' the level waits for a fresh start if it is shown again.
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            picEnemy2.Top = e2PY
            picEnemy2.Left = e2PX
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
            MsgBox("you won!")
            Me.Hide()
            lvl22.Show()
            ' For a form named lvl21, Mid$ takes characters 4–5 ("21"), and VB's implicit
            ' conversion makes that plus 1 equal 22, which is passed to mdlLevel.update.
            mdlLevel.update(Mid$(Me.Name, 4, 2) + 1)

        End If


        ' These helpers run on every game tick, even a tick that just ended in death or a win, and
        ' they receive the banana, shot, finish and enemy controls.
        achivments(Me.picBanana)

        achivment2Obj(Me.picShot, Me.picFinish1)
        achivment2Obj(Me.picShot, Me.picFinish2)
        autoKill(Me.picBanana, Me.picEnemy1)

    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp


        If timGame.Enabled = True Then

            If e.KeyCode = Keys.Right Then

                ' Walking stops only if the released key matches the current direction, so
                ' releasing Right while already walking left keeps the banana moving.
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
        ' The enemies' designer positions are recorded once here so that death and victory can put
        ' them back where they started.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top

    End Sub

    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click


        ' This starts the same game loop as the Space branch in Form1_KeyDown, which needs timGame
        ' to be running before any other key takes effect.
        timGame.Enabled = True
        lblStart.Visible = False

    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' These three handlers give the start label hover and press feedback: light gray on enter,
        ' gray while pressed and dark gray on leave.
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings are saved before End, because End stops the whole process at once without the
        ' normal form closing.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        ' This runs once per enable because it turns itself off at the end; it moves enemy 1 off
        ' screen to Top -100 and returns the shot to a hidden, 10 px wide picture with its usual
        ' image.
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        
        timPepperExplode.Enabled = False
    End Sub


    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closing this form and showing fMenu returns the player to the menu.
        Me.Close()
        fMenu.Show()
    End Sub

    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick


        ' The throw timer runs once per throw because it turns itself off below. A new launch
        ' restarts any shot still in flight from the banana.
        shotDirection = looking
        shotRange = 0
        ' The shot appears 20 px below the banana's top and 10 px inside its front edge: from
        ' Right - 10 when facing right, or from Left + 10 when facing left.
        picShot.Top = picBanana.Top + 20

        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left + 10
        End If


        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        shooting = 1


        ' The throw sprite is swapped back to the standing pose that matches the current facing
        ' and gravity.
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


        ' Clearing this flag lets the arrow keys and Space act again.
        shootingAnimation = False
    End Sub

    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick

        ' The death reset runs only once because timDie is disabled below. Unlike the win reset,
        ' it restarts timGame directly, so play resumes from the start position with the enemies
        ' back in their recorded places.
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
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
        ' The pepper-explode timer is also cancelled, so a pending enemy removal does not happen
        ' after the level has been reset.
        timPepperExplode.Enabled = False
        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1

        timBananaThrow.Enabled = False
        shootingAnimation = False

        timDie.Enabled = False
        timGame.Enabled = True

    End Sub
End Class
