''' <summary>
''' A one-screen runner minigame on a Windows Form: the player sprite walks right, flips between
''' floor and ceiling, fires a shot, and must get past a spike, a wall and a patrolling enemy to
''' reach a finish zone. timGame_Tick drives each frame in a fixed order: enemy patrol, vertical
''' travel, horizontal step with wall handling, shot flight and hits, then the death and finish
''' checks. KeyDown only sets the flags (movingUp, movingDown, shooting, direction) that the next
''' tick consumes. A death stops timGame and starts timDie, which puts the pieces back and restarts
''' timGame, while reaching the finish re-randomizes the layout and adds a point. Form1_Load must
''' run first so e1PX and e1PY hold the enemy's starting spot.
''' </summary>
Public Class lvlMG1part1
    ' movingUp & movingDown
    '       1 = on the way
    '       0 = off the active
    Dim movingUp As Integer = 0
    Dim movingDown As Integer = 0

    'direction
    '       0 = not moving
    '       1 = going to the right
    '       2 = going to the left
    Dim direction As Integer = 1

    'bananaPlace
    '       1 = banana is on the floor
    '       2 = banana is on the ceiling
    Dim bananaPlace As Integer = 1

    'shooting
    '       0 = not shooting
    '       1 = shooting
    Dim shooting As Integer = 0

    ''' <summary>
    ''' Counts ticks since the shot was fired; the shot ends when it equals My.Settings.range.
    ''' </summary>
    Dim shotRange As Integer = 0

    'enemy start
    Dim e1PX As Integer
    ''' <summary>
    ''' Left end of the enemy patrol, which runs from e1PX to e1PX + 100; e1PY is the enemy's
    ''' floor-side top.
    ''' </summary>
    Dim e1PY As Integer
    ''' <summary>
    ''' 1 while the enemy walks right, 2 while it walks left.
    ''' </summary>
    Dim enemyDirection As Integer
    '===========

    'shotDirection
    '       1 = right
    '       2 = left
    Dim shotDirection As Integer = 1

    'looking
    '       1 = looking right
    '       2 = looking left
    Dim looking As Integer = 1

    'get the banana's position
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' Set to 1 when a vertical trip stops on picWall1, so the sprite may then walk through the
    ''' wall instead of being pushed back.
    ''' </summary>
    Dim onWall As Integer = 0

    'indicator for gravity stand, jump, die
    Dim animationGravity As Integer = 1

    '===========
    Dim random As New Random
    ''' <summary>
    ''' 1 when the enemy sits on the floor side, 2 when it sits on the ceiling side; it picks which
    ''' enemy images are used.
    ''' </summary>
    Dim pickleGravity As Integer = 1

    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys do nothing while timGame is stopped, which includes the death pause run by timDie.
        If timGame.Enabled = True Then
            Select Case e.KeyCode 'the other keys
                Case 38 'up arrow
                    ' Blocking up during a downward trip keeps both vertical flags from being 1 at
                    ' once.
                    If movingDown <> 1 Then 'can't move up when moving down
                        movingUp = 1
                        animationGravity = 2
                        If direction = 0 Then
                            If looking = 2 Then
                                picBanana.Image = My.Resources.GBStandUpLeft
                            End If

                            If looking = 1 Then
                                picBanana.Image = My.Resources.GBStandUpRight
                            End If
                        End If
                        If direction = 1 Then
                            picBanana.Image = My.Resources.GBZShootSeedUpRight
                        End If
                        If direction = 2 Then
                            picBanana.Image = My.Resources.GBMoveUpLeft

                        End If
                    End If
                ' Mirror of the up arrow: it starts a trip toward the floor and sets
                ' animationGravity to 1 for the death image.
                Case 40 'down arrow
                    If movingUp <> 1 Then
                        movingDown = 1
                        animationGravity = 1
                        If direction = 0 Then
                            If looking = 2 Then
                                picBanana.Image = My.Resources.GBStandDownLeft
                            End If

                            If looking = 1 Then
                                picBanana.Image = My.Resources.GBStandDownRight
                            End If
                        End If
                        If direction = 1 Then
                            picBanana.Image = My.Resources.GBZShootSeedDownRight
                        End If
                        If direction = 2 Then
                            picBanana.Image = My.Resources.GBMoveDownLeft
                        End If
                    End If
                Case 32 'space = shoot
                    ' No new shot is fired while the current one still overlaps the enemy.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then

                    Else
                        If timGame.Enabled = True Then
                            ' Firing sets direction to 1, so the sprite walks right again if it
                            ' had stopped.
                            direction = 1
                            ' The shot starts 25 px below the sprite's top, just inside the edge
                            ' it faces.
                            picShot.Top = picBanana.Top + 25
                            If shotDirection = 1 Then
                                picShot.Left = picBanana.Right - 10
                            ElseIf shotDirection = 2 Then
                                picShot.Left = picBanana.Left + 10
                            End If

                            picShot.Visible = True
                            ' Resetting the counter lets a shot fired mid-flight restart with its
                            ' full range.
                            shotRange = 0
                            shooting = 1
                        Else
                            timGame.Enabled = True
                            lblStart.Visible = False
                        End If
                    End If
            End Select
        End If
    End Sub


    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        ' The turn points are exact matches, which works because the enemy moves 1 px per tick;
        ' with e1PX = 136 it turns at 136 and at 236.
        If picEnemy1.Left = e1PX Then
            enemyDirection = 1
            If pickleGravity = 1 Then
                picEnemy1.Image = My.Resources.pickle_moveRightUp
            Else
                picEnemy1.Image = My.Resources.pickle_moveRightDown
            End If
        End If
        If picEnemy1.Left = e1PX + 100 Then
            enemyDirection = 2
            If pickleGravity = 1 Then
                picEnemy1.Image = My.Resources.pickle_moveLeftUp
            Else
                picEnemy1.Image = My.Resources.pickle_moveLeftDown
            End If
        End If
        ' The enemy stands still while the shot overlaps it.
        If enemyDirection = 1 Then
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
            Else
                picEnemy1.Left += 1 'enemy move
            End If
        Else
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
            Else
                picEnemy1.Left -= 1 'enemy move
            End If
        End If

        ' Downward travel moves 5 px per tick and only runs from the ceiling side (bananaPlace 2);
        ' from the floor the flag is just cleared.
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0
                ' Landing on the wall counts as reaching the floor side but also sets onWall.
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then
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

        ' Mirror of the downward case: it rises 5 px per tick from the floor side and stops on the
        ' wall or on picFloor2.
        If movingUp = 1 Then
            If bananaPlace = 1 Then
                picBanana.Top -= 5
                onWall = 0
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then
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

        'wall
        If direction <> 0 Then
            ' lblPlace stores the bounds from before the step, so a blocked step can be undone.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If

            ' Touching the wall without onWall puts the sprite back where it was, so the wall
            ' blocks it.
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If


            ' After leaving the wall sideways, the flags are set so the interrupted vertical trip
            ' resumes in its original direction: a trip up stopped with bananaPlace 2, and now
            ' gets movingUp 1 and bananaPlace 1 so the upward branch runs again.
            If onWall = 1 Then
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Then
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

        ' The shot moves 4 px per tick, so it travels 4 * range px; with range 50 that is 200 px
        ' before it disappears.
        If shooting = 1 Then
            If shotDirection = 1 Then
                picShot.Left += 4
            Else
                picShot.Left -= 4
            End If
            shotRange += 1
            If shotRange = My.Settings.range Then
                shotRange = 0
                ' shotDirection only takes the new looking value once a shot ends.
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
            ' A hit shows the enemy death image for its side and heading, then moves the enemy to
            ' Top -100 so it is off the screen until the next layout.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                If pickleGravity = 1 Then
                    If enemyDirection = 1 Then
                        picEnemy1.Image = My.Resources.pickDieUp
                    ElseIf enemyDirection = 2 Then
                        picEnemy1.Image = My.Resources.pickDieUp2
                    End If
                Else
                    If enemyDirection = 1 Then
                        picEnemy1.Image = My.Resources.pickDieDown
                    ElseIf enemyDirection = 2 Then
                        picEnemy1.Image = My.Resources.pickDieDown2
                    End If
                End If

                shotRange = 0
                shotDirection = looking
                shooting = 0
                picEnemy1.Top = -100
                picShot.Visible = False
                picShot.Top = 0
            End If
            ' The wall absorbs the shot with the same reset as running out of range.
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        'spike
        If picBanana.Bounds.IntersectsWith(picSpike1.Bounds) Then
            ' Stopping timGame freezes the frame. The death image follows the last vertical key
            ' (animationGravity) and the facing, and timDie then restarts the run.
            timGame.Enabled = False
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

        'enemy
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Then
            ' Touching the enemy ends the run the same way as the spike.
            timGame.Enabled = False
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
        'finish
        If picBanana.Bounds.IntersectsWith(picFinish1.Bounds) Or picBanana.Bounds.IntersectsWith(picFinish2.Bounds) Then
            ' On finish the layout is rebuilt: the enemy patrol starts at a random left in 100 to
            ' 199, and the wall sits 57 px right of a spike placed at 100 to 249.
            picEnemy1.Top = e1PY
            picEnemy1.Left = random.Next(100, 200)
            e1PX = picEnemy1.Left
            picSpike1.Left = random.Next(100, 250)
            picWall1.Left = picSpike1.Left + 57
            ' random.Next(1, 3) returns 1 or 2, giving an even chance of the floor layout or the
            ' ceiling layout.
            If random.Next(1, 3) = 1 Then
                picSpike1.Top = 330
                picWall1.Top = 272
                picSpike1.BackgroundImage = My.Resources.GBZSpikeDown
                picWall1.BackgroundImage = My.Resources.GBZWallDown
                picEnemy1.Top = e1PY
                pickleGravity = 1
            Else
                ' The ceiling layout reuses e1PY as the top for the spike and the wall, and moves
                ' the enemy down to 305.
                picSpike1.Top = e1PY
                picWall1.Top = e1PY
                picSpike1.BackgroundImage = My.Resources.GBZSpikeUp
                picWall1.BackgroundImage = My.Resources.GBZWallUp
                picEnemy1.Top = 305
                pickleGravity = 2
            End If

            shotRange = 0
            shooting = 0
            picShot.Top = 0
            picShot.Visible = False

            picBanana.Left = 12

            ' Adding to the label text relies on it holding a number; Val compares the two scores
            ' as numbers, not as text.
            lblScore.Text += 1
            If Val(lblScore.Text) > Val(lblHighScore.Text) Then
                lblHighScore.Text = lblScore.Text
                ' The high score is kept in settings, which are written to disk by
                ' My.Settings.Save when lblClose is clicked.
                My.Settings.highScoreMG1 = lblHighScore.Text
            End If
        End If

        achivments(picBanana)
        achivment2Obj(picShot, picFinish1)
        achivment2Obj(picShot, picFinish2)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The enemy's position in the designer becomes the patrol start and the floor-side top.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        Randomize()
        ' Shows the stored high score when the form opens.
        lblHighScore.Text = My.Settings.highScoreMG1
    End Sub

    '========================================================================
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Clicking the start label starts the game loop.
        timGame.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' The three colors give the start label pressed, hover and idle looks.
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings, including the high score, are saved before End ends the whole program.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closes this level and shows the menu form.
        Me.Close()
        fMenu.Show()
    End Sub

    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        ' Runs once per death and then disables itself, so its interval sets the length of the
        ' death pause. The enemy goes back to its patrol start on its current side (305 for the
        ' ceiling layout), and the layout stays as it is.
        picEnemy1.Left = e1PX
        If pickleGravity = 1 Then
            picEnemy1.Top = e1PY
        Else
            picEnemy1.Top = 305
        End If
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = 1
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        picBanana.Left = 12
        ' The player restarts at the left on the floor, walking right, with the score at zero.
        picBanana.Top = 295
        picBanana.Image = My.Resources.GBZShootSeedDownRight

        animationGravity = 1
        lblScore.Text = 0
        timDie.Enabled = False
        timGame.Enabled = True
    End Sub

    Private Sub lblReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReset.Click
        ' Reset only acts while the score is 0, and brings back the fixed starting layout. e1PX is
        ' set to match the enemy's new left so the patrol turns line up again.
        If lblScore.Text = 0 Then
            picEnemy1.Left = 136
            picEnemy1.Top = e1PY
            pickleGravity = 1
            picSpike1.Left = 137
            picWall1.Left = 194
            picSpike1.Top = 330
            picWall1.Top = 272
            picSpike1.BackgroundImage = My.Resources.GBZSpikeDown
            picWall1.BackgroundImage = My.Resources.GBZWallDown

            e1PX = 136

        End If
    End Sub
End Class
