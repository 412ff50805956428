''' <summary>
''' Runs one platform level in which the banana walks left and right, flips between a lower and an
''' upper side, throws a pepper at a patrolling pickle, and dies on touching the spike or the
''' pickle. The key handlers only set flags and images. Each interval, timGame's tick reads those
''' flags to move the pickle, the banana and the pepper, and then tests collisions. timBananaThrow,
''' timPepperExplode and timDie each act on their first tick and then switch themselves off; they
''' finish a throw, remove a hit pickle, or restart play after a death. Touching either finish box
''' resets the level, shows lvl2 and may award the perfect play achievement; Form1_Load must store
''' the pickle's start position before any reset uses it.
''' </summary>
Public Class lvl1
    ''' <summary>
    ''' Set only when the pickle reaches 136 or 230. A value of 1 moves it right and any other value
    ''' moves it left, so the starting 0 sends it left first.
    ''' </summary>
    Private enemyDirection As Integer
    ''' <summary>
    ''' The movingUp and movingDown flags are 1 while a flip is travelling 5 px per tick. KeyDown
    ''' will not start one while the other is 1, and the tick clears each flag when that move ends.
    ''' </summary>
    Private movingUp As Integer = 0
    Private movingDown As Integer = 0
    Private direction As Integer = 0 '0=stay,1=right,2=left
    ''' <summary>
    ''' A down move only runs while this is 2 and ends by setting 1 on touching picFloor1. An up
    ''' move only runs from 1 and ends with 2 on picFloor2 or the wall, so pressing the same flip
    ''' key twice does nothing the second time.
    ''' </summary>
    Private bananaPlace As Integer = 1 '1=up,2=down
    Private shooting As Integer = 0 '0=stay,1=shoot
    ''' <summary>
    ''' Counts the ticks the pepper has flown, at 4 px each. The shot ends when this equals
    ''' My.Settings.range.
    ''' </summary>
    Private shotRange As Integer = 0 'this variable tells you how far is the pepper flying from the banana
    ''' <summary>
    ''' Filled once in Form1_Load and copied back by the death and win resets, which undo
    ''' timPepperExplode's move of the pickle to Top -100.
    ''' </summary>
    Private e1PX, e1PY As Integer ' the positions of the enemy (will be used in animation mode called "exploding")
    Private shotDirection As Integer = 1 '1=right,2=left, the direction the pepper is shot
    Private looking As Integer = 1 '1=right,2=left, the direction the banana 'looks'
    Private myPosX As Integer
    Private myPosY As Integer
    ''' <summary>
    ''' Set when a flip touches picWall1 part way. While it is 1, sideways steps may overlap the
    ''' wall, and stepping clear of the wall resumes the flip.
    ''' </summary>
    Private onWall As Integer = 0 '0=not on wall,1=on wall. if the banana is on the wall, he changes places(top/down)in appropriate push of a button
    Private animationGravity As Integer = 1 '1=down(default),2=up
    ''' <summary>
    ''' True from the Space press until timBananaThrow ticks. Movement and throw keys are ignored
    ''' for that whole interval.
    ''' </summary>
    Private shootingAnimation As Boolean
    'achivments
    Private perfectPlay As Boolean = False

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown 'used to move the banana 

        ' Every key is ignored while timGame is stopped, which covers the start screen, the death
        ' pause and the time after a win.
        If timGame.Enabled = True Then 'stop the button from working if the game is off
            Select Case e.KeyCode
                Case Keys.Up 'move banana up(change places)
                    If shootingAnimation = False Then 'stop the button from working (sorta animation freeze)
                        ' An Up press during a downward flip is dropped, so a flip cannot be
                        ' reversed halfway.
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' A standing banana's image follows looking, and a walking banana's
                            ' image follows direction; both use the up-side set because
                            ' animationGravity has just become 2.
                            If direction = 0 Then ' change the images of the banana according to the direction he moves to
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
                Case Keys.Down 'move banana down(change places)
                    If shootingAnimation = False Then 'stop the button from working (sorta animation freeze)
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
                Case Keys.Left 'move banana left
                    If shootingAnimation = False Then 'stop the button from working (sorta animation freeze)
                        ' The image is set only when starting to walk or turning. Held-key repeats
                        ' arrive while direction is already 2, so they leave the running image
                        ' alone.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A pepper in flight keeps its course; only an idle shot takes the new
                        ' facing.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        looking = 2
                    End If
                Case Keys.Right 'move banana right
                    If shootingAnimation = False Then 'stop the button from working (sorta animation freeze)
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
                Case Keys.Space 'shoot the pepper
                    ' While the pepper overlaps the pickle, which is true for the whole explosion
                    ' because the pickle stops moving, Space does nothing.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then

                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then 'stop the button from working (sorta animation freeze)
                                ' Throwing stops any walk. The throw pose stays until
                                ' timBananaThrow's first tick launches the pepper and restores the
                                ' standing pose.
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
                Case Else
            End Select
        End If

        ' This check runs even while timGame is stopped. Pressing Right during the death pause
        ' sets perfectPlay, and any later release of Right clears it again.
        If timDie.Enabled = True Then
            If e.KeyCode = Keys.Right Then
                perfectPlay = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Work is done in a fixed order: pickle, flip, walk, pepper, death, win, then the helper
    ''' calls. The collision tests therefore see positions already moved on this tick.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick 'the game (sort of a loop that runs and repeats itself)
        'enemy movement
        If picEnemy1.Left = 136 Then
            enemyDirection = 1
            picEnemy1.Image = My.Resources.pickle_moveRightUp
        End If
        If picEnemy1.Left = 230 Then
            enemyDirection = 2
            picEnemy1.Image = My.Resources.pickle_moveLeftUp
        End If
        If enemyDirection = 1 Then
            ' The pickle freezes while the pepper overlaps it, so the explosion stays on the
            ' pickle until timPepperExplode lifts it away.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then 'hit
            Else
                picEnemy1.Left += 1
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then 'hit
            Else
                picEnemy1.Left -= 1
            End If

        End If


        'banana changing places
        If movingDown = 1 Then
            ' If the banana is not on side 2, the flag is cleared at once and no move happens.
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0
                ' Touching picWall1 mid-flight stops the flip there and already records the
                ' destination side, although the banana has not arrived. onWall marks that it now
                ' hangs on the wall.
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) = True Then 'sticking to wall
                    onWall = 1
                    movingDown = 0
                    bananaPlace = 1
                End If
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
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) = True Then 'sticking to wall
                    onWall = 1
                    movingUp = 0
                    bananaPlace = 2
                End If
                If picBanana.Bounds.IntersectsWith(picFloor2.Bounds) = True Then
                    bananaPlace = 2
                    movingUp = 0
                End If

            Else
                movingUp = 0
            End If
        End If

        'banana when moving left or right (for reasons of code I placed it in seperate code)
        If direction <> 0 Then
            ' Saves the bounds before the step so that a step blocked by the wall can be undone.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
            ' Walking into the wall from the floor is undone by restoring the saved bounds. While
            ' the banana hangs on the wall (onWall 1), the overlap is allowed.
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If
            'sticking to wall <--needs to be here because of the moving functions
            If onWall = 1 Then
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then

                Else 'change direction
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


        'pepper
        If shooting = 1 Then
            ' The pepper moves 4 px per tick, so a range setting of 50 would carry it 200 px.
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            ' Ending a shot sets Top 0 and hides the pepper, parking it where it meets nothing.
            ' shotDirection goes back to the current facing.
            If shotRange = My.Settings.range Then ' when pepper is reaching its max distance 
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' On a hit, the pepper stops where it is, shows the wider 17 px explosion image, and
            ' picks the pickle's die image by its heading. timPepperExplode then removes both.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) = True Then 'hitting enemy
                If enemyDirection = 1 Then
                    picEnemy1.Image = My.Resources.pickDieUp
                ElseIf enemyDirection = 2 Then
                    picEnemy1.Image = My.Resources.pickDieUp2
                End If
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex
                timPepperExplode.Enabled = True
            End If
            ' Hitting the wall ends the shot the same way as running out of range.
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) = True Then 'hitting walls or hard obstacles
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        'die
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Then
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

        ' Touching the pickle kills exactly as the spike does.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Then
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



        'win
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            'return all to initial locations
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            shotRange = 0
            shooting = 0
            picShot.Top = 0
            picShot.Visible = False
            direction = 0 'banana
            bananaPlace = 1
            movingDown = 0
            movingUp = 0
            shotDirection = 1
            looking = 1
            picBanana.Left = 12
            picBanana.Top = 295
            ' After a win the game is stopped and lblStart is shown again, so the hidden form
            ' needs a click to restart if shown later.
            timGame.Enabled = False
            lblStart.Visible = True
            picBanana.Image = My.Resources.GBStandDownRight
            animationGravity = 1
            timBananaThrow.Enabled = False
            shootingAnimation = False
            timPepperExplode.Enabled = False
            picShot.Width = 10
            ' MsgBox blocks until it is closed; only then is this level hidden and lvl2 shown.
            MsgBox("you won!")
            Me.Hide()
            lvl2.Show()

            'achivment
            If My.Settings.achDisapear3 = False Then
                ' The achievement is given at most once, guarded by achDisapear3, and adds 10 to
                ' My.Settings.points.
                If perfectPlay = True Then
                    MsgBox("you got the ''perfect play'' achivment!" & vbCrLf & "you earned 10 points!")
                    My.Settings.achDisapear3 = True
                    My.Settings.points = My.Settings.points + 10
                End If
            End If

            'update achivments
            mdlLevel.update(CInt(Mid(Me.Name, 4, 1) + 1))
        End If

        'achivments
        mdlAchivments.achivments(picBanana)
        ' Runs every tick, including the win tick, checking the pepper against each finish box in
        ' turn.
        mdlAchivments.achivment2Obj(picShot, picFinish1)
        mdlAchivments.achivment2Obj(picShot, picFinish2)

        ' outOfScreen.autoKill receives the banana and the pickle on every tick.
        outOfScreen.autoKill(picBanana, picEnemy1)

    End Sub

    ''' <summary>
    ''' Walking stops only when the released key matches the current direction. Releasing Left after
    ''' turning right keeps the banana walking right.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp 'stop the banana
        If timGame.Enabled = True Then 'stop the button from working if the game is off
            If e.KeyCode = Keys.Right Then
                If direction = 1 Then
                    direction = 0 'stop moving 'mini animation
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownRight 'mini animation
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpRight 'mini animation
                    End If
                End If
            End If
            If e.KeyCode = Keys.Left Then
                If direction = 2 Then
                    direction = 0 'stop moving 'mini animation
                    If animationGravity = 1 Then
                        picBanana.Image = My.Resources.GBStandDownLeft 'mini animation
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpLeft 'mini animation
                    End If
                End If
            End If
        End If

        'achivments
        If e.KeyCode = Keys.Right Then
            ' This check sits outside the timGame test, so any release of Right clears
            ' perfectPlay, even while the game is stopped.
            perfectPlay = False
        End If
    End Sub

    ''' <summary>
    ''' Captured before the first tick, while the pickle is still at its designer position.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
    End Sub

    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Clicking the label is what starts timGame, both at first and after a win.
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' The label turns darker when pressed, lighter on hover, and back to dark gray when the
        ' mouse leaves.
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click 'close

        ' The settings, which hold points and achievements, are saved first because End stops the
        ' program at once.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        ' Top -100 takes the dead pickle out of reach of the banana and the pepper until a reset
        ' restores e1PY. The pepper goes back to its 10 px idle size and image.
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = False
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Leaves the level and shows the menu form fMenu.
        Me.Close()
        fMenu.Show()
    End Sub

    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        ' Places the pepper 20 px below the banana's top on its facing side, 10 px inside the edge
        ' (Right - 10 or Left + 10). Setting shooting to 1 makes the next game tick move it.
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
    ''' Restores every position, flag and image after a death. timGame is re-enabled last, so play
    ''' resumes without the start label.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = 0 'banana
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        onWall = 0
        timPepperExplode.Enabled = False
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = True

    End Sub

End Class
