''' <summary>
''' Runs a two-player duel on one form. The key handlers only set each player's flag fields, and
''' each timGame tick reads those flags to move both bananas, fly their peppers and test for hits.
''' Each player has a mirrored set of fields, with the suffix 2 for the second player. In these
''' fields, direction uses 0 for still, 1 for right and 2 for left, while bananaPlace and
''' animationGravity use 1 for the lower floor and 2 for the upper one. A throw is split across
''' timers: the key press shows the throw pose and starts timBananaThrow, whose tick launches the
''' pepper. A pepper hit or spike contact stops timGame and starts a die timer, whose tick adds the
''' point, resets both players and restarts the sudden-death countdown that makes the spikes close
''' in.
''' </summary>
Public Class lvlMG2
    'player1 variables
    Dim movingUp As Integer = 0
    ''' <summary>
    ''' Set to 1 by the down key and cleared by timGame once the banana touches picFloor1, or at
    ''' once if it already stands there. The up key is ignored while this is 1, so a banana never
    ''' moves both ways at the same time.
    ''' </summary>
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Horizontal motion read on each tick: 0 is still, 1 is right and 2 is left. Key up clears it
    ''' only when it still matches the released key, so releasing Left while Right is held keeps the
    ''' banana moving right.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' Floor the banana rests on, 1 for picFloor1 and 2 for picFloor2. A move toward the floor it
    ''' already has is dropped within one tick.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' Set to 1 while a pepper is in flight. It gates the pepper step in timGame, and it stops Left
    ''' and Right from turning a pepper that is already flying.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Counts timGame ticks for the current pepper. When it equals My.Settings.range the pepper is
    ''' put away, so a pepper travels 4 times that setting in pixels; a setting of 50 would give 200
    ''' px.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Direction of the pepper in flight: 1 is right and any other value is left. It is copied from
    ''' looking at launch, at the end of the range and after a hit.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Facing, which is kept even while standing: 1 is right and 2 is left. It picks the left or
    ''' right sprite for standing, throwing and dying.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' Sprite set in use: 1 is the downward set and 2 is the upward set. It changes as soon as up
    ''' or down is pressed, before the move ends, so the sprite flips at once and a death during the
    ''' move uses the new set.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from a throw key press until timBananaThrow fires. While it is set, all of this
    ''' player's movement keys and throw keys are ignored.
    ''' </summary>
    Dim shootingAnimation As Boolean

    'player2 variables
    Dim movingUp2 As Integer = 0
    ''' <summary>
    ''' Player two's fields mirror player one's and use the same codes.
    ''' </summary>
    Dim movingDown2 As Integer = 0
    Dim direction2 As Integer = 0
    Dim bananaPlace2 As Integer = 1
    Dim shooting2 As Integer = 0
    Dim shotRange2 As Integer = 0
    ''' <summary>
    ''' Player two starts facing left, so its shot direction and facing start at 2, while player
    ''' one's start at 1.
    ''' </summary>
    Dim shotDirection2 As Integer = 2
    Dim looking2 As Integer = 2
    Dim myPosX2 As Integer
    Dim myPosY2 As Integer
    Dim animationGravity2 As Integer = 1
    Dim shootingAnimation2 As Boolean

    ''' <summary>
    ''' Changes state only while timGame runs, so keys do nothing before the start and during the
    ''' pause between a death and the die timer's reset. Each case only sets flags and swaps the
    ''' sprite; the actual motion happens in timGame_Tick.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If timGame.Enabled = True Then


            Select Case e.KeyCode
                'player1 keys
                'up
                Case Is = Keys.Up
                    If shootingAnimation = False Then
                        ' Pressing up while a drop is in progress is ignored, so the flip runs to
                        ' the floor before it can reverse.
                        If movingDown <> 1 Then
                            movingUp = 1
                            animationGravity = 2
                            ' A standing banana uses looking to face the right way in the new
                            ' sprite set, and a walking one uses direction.
                            If direction = 0 Then
                                If looking = 2 Then
                                    picBanana.Image = Global.gravityBanana.My.Resources.GBStandUpLeft
                                ElseIf looking = 1 Then
                                    picBanana.Image = Global.gravityBanana.My.Resources.GBStandUpRight
                                End If
                            ElseIf direction = 1 Then
                                picBanana.Image = Global.gravityBanana.My.Resources.GBMoveUpRight
                            ElseIf direction = 2 Then
                                picBanana.Image = Global.gravityBanana.My.Resources.GBMoveUpLeft
                            End If
                        End If
                    End If

                    'down
                Case Is = Keys.Down
                    If shootingAnimation = False Then
                        ' Pressing down while a rise is in progress is ignored, which matches the
                        ' check in the up case.
                        If movingUp <> 1 Then
                            movingDown = 1
                            animationGravity = 1
                            If direction = 0 Then
                                If looking = 2 Then
                                    picBanana.Image = Global.gravityBanana.My.Resources.GBStandDownLeft
                                ElseIf looking = 1 Then
                                    picBanana.Image = Global.gravityBanana.My.Resources.GBStandDownRight
                                End If
                            ElseIf direction = 1 Then
                                picBanana.Image = Global.gravityBanana.My.Resources.GBMoveDownRight
                            ElseIf direction = 2 Then
                                picBanana.Image = Global.gravityBanana.My.Resources.GBMoveDownLeft
                            End If
                        End If
                    End If

                    'left
                Case Is = Keys.Left
                    If shootingAnimation = False Then
                        ' The sprite is swapped only when the banana turns or starts walking.
                        ' Holding the key makes KeyDown repeat, and this check keeps the image
                        ' from resetting on every repeat.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = Global.gravityBanana.My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = Global.gravityBanana.My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' While a pepper flies, shotDirection is left alone, so turning does not
                        ' bend the shot already in the air.
                        If shooting = 0 Then
                            shotDirection = 2
                        End If
                        looking = 2
                    End If

                    'right
                Case Is = Keys.Right
                    If shootingAnimation = False Then
                        ' Same rule as the Left case, mirrored for walking right.
                        If direction = 0 Or direction = 2 Then
                            If animationGravity = 1 Then
                                picBanana.Image = Global.gravityBanana.My.Resources.GBMoveDownRight
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = Global.gravityBanana.My.Resources.GBMoveUpRight
                            End If
                        End If
                        direction = 1
                        If shooting = 0 Then
                            shotDirection = 1
                        End If
                        looking = 1
                    End If

                    'shoot
                Case Is = Keys.Space
                    ' The throw is refused while picShot still overlaps picBanana2.
                    Dim pepperRect As Rectangle
                    pepperRect = picShot.Bounds
                    If pepperRect.IntersectsWith(picBanana2.Bounds) Then
                        Exit Select
                    End If
                    If timGame.Enabled = True Then
                        If shootingAnimation = False Then
                            ' Throwing stops horizontal motion and shows the throw pose.
                            ' timBananaThrow then places and launches the pepper on its next tick,
                            ' so the pepper appears one timer interval after the pose.
                            direction = 0
                            shootingAnimation = True
                            If animationGravity = 1 Then
                                If looking = 1 Then
                                    picBanana.Image = Global.gravityBanana.My.Resources.GBThrowDownRight
                                ElseIf looking = 2 Then
                                    picBanana.Image = Global.gravityBanana.My.Resources.GBThrowDownLeft
                                End If
                            ElseIf animationGravity = 2 Then
                                If looking = 1 Then
                                    picBanana.Image = Global.gravityBanana.My.Resources.GBThrowUpRight
                                ElseIf looking = 2 Then
                                    picBanana.Image = Global.gravityBanana.My.Resources.GBThrowUpLeft
                                End If
                            End If
                            timBananaThrow.Enabled = True
                        End If
                    Else
                        timGame.Enabled = True
                        lblStart.Visible = False
                    End If

                    'player2 keys
                    'up
                Case Is = Keys.W
                    ' Same as player one's up key, using W, the player-two fields and the sprites
                    ' ending in 2.
                    If shootingAnimation2 = False Then
                        If movingDown2 <> 1 Then
                            movingUp2 = 1
                            animationGravity2 = 2
                            If direction2 = 0 Then
                                If looking2 = 2 Then
                                    picBanana2.Image = Global.gravityBanana.My.Resources.GBStandUpLeft2
                                ElseIf looking2 = 1 Then
                                    picBanana2.Image = Global.gravityBanana.My.Resources.GBStandUpRight2
                                End If
                            ElseIf direction2 = 1 Then
                                picBanana2.Image = Global.gravityBanana.My.Resources.GBMoveUpRight2
                            ElseIf direction2 = 2 Then
                                picBanana2.Image = Global.gravityBanana.My.Resources.GBMoveUpLeft2
                            End If
                        End If
                    End If

                    'down
                Case Is = Keys.S
                    ' Same as player one's down key, using S and the player-two fields.
                    If shootingAnimation2 = False Then
                        If movingUp2 <> 1 Then
                            movingDown2 = 1
                            animationGravity2 = 1
                            If direction2 = 0 Then
                                If looking2 = 2 Then
                                    picBanana2.Image = Global.gravityBanana.My.Resources.GBStandDownLeft2
                                ElseIf looking2 = 1 Then
                                    picBanana2.Image = Global.gravityBanana.My.Resources.GBStandDownRight2
                                End If
                            ElseIf direction2 = 1 Then
                                picBanana2.Image = Global.gravityBanana.My.Resources.GBMoveDownRight2
                            ElseIf direction2 = 2 Then
                                picBanana2.Image = Global.gravityBanana.My.Resources.GBMoveDownLeft2
                            End If
                        End If
                    End If

                    'left
                Case Is = Keys.A
                    ' Same turning rule as player one's Left, using A.
                    If shootingAnimation2 = False Then
                        If direction2 = 0 Or direction2 = 1 Then
                            If animationGravity2 = 1 Then
                                picBanana2.Image = Global.gravityBanana.My.Resources.GBMoveDownLeft2
                            ElseIf animationGravity2 = 2 Then
                                picBanana2.Image = Global.gravityBanana.My.Resources.GBMoveUpLeft2
                            End If
                        End If
                        direction2 = 2
                        If shooting2 = 0 Then
                            shotDirection2 = 2
                        End If
                        looking2 = 2
                    End If

                    'right
                Case Is = Keys.D
                    ' Same turning rule as player one's Right, using D.
                    If shootingAnimation2 = False Then
                        If direction2 = 0 Or direction2 = 2 Then
                            If animationGravity2 = 1 Then
                                picBanana2.Image = Global.gravityBanana.My.Resources.GBMoveDownRight2
                            ElseIf animationGravity2 = 2 Then
                                picBanana2.Image = Global.gravityBanana.My.Resources.GBMoveUpRight2
                            End If
                        End If
                        direction2 = 1
                        If shooting2 = 0 Then
                            shotDirection2 = 1
                        End If
                        looking2 = 1
                    End If

                    'shoot
                Case Is = Keys.Q
                    ' Q throws for player two. The overlap check uses picShot2 against picBanana.
                    Dim pepperRect As Rectangle
                    pepperRect = picShot2.Bounds
                    If pepperRect.IntersectsWith(picBanana.Bounds) Then
                        Exit Select
                    End If
                    If timGame.Enabled = True Then
                        If shootingAnimation2 = False Then
                            direction2 = 0
                            shootingAnimation2 = True
                            If animationGravity2 = 1 Then
                                If looking2 = 1 Then
                                    picBanana2.Image = Global.gravityBanana.My.Resources.GBThrowDownRight2
                                ElseIf looking2 = 2 Then
                                    picBanana2.Image = Global.gravityBanana.My.Resources.GBThrowDownLeft2
                                End If
                            ElseIf animationGravity2 = 2 Then
                                If looking2 = 1 Then
                                    picBanana2.Image = Global.gravityBanana.My.Resources.GBThrowUpRight2
                                ElseIf looking2 = 2 Then
                                    picBanana2.Image = Global.gravityBanana.My.Resources.GBThrowUpLeft2
                                End If
                            End If
                            timBananaThrow2.Enabled = True
                        End If
                    Else
                        timGame.Enabled = True
                        lblStart.Visible = False
                    End If


            End Select
        End If

    End Sub

    ''' <summary>
    ''' Each tick runs player one's vertical move, walk and pepper, then the same for player two,
    ''' then the spike checks. A hit stops timGame itself, so nothing moves until a die timer resets
    ''' the round.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        'player1
        'make the banana go down
        'make it stop once there
        If movingDown = 1 Then
            ' Only a banana on the upper floor moves down, 5 px per tick, until it touches
            ' picFloor1. A 100 px gap would take 20 ticks.
            If bananaPlace = 2 Then
                picBanana.Top = picBanana.Top + 5
                Dim myRect As Rectangle
                myRect = picBanana.Bounds
                ' The banana stops on the first tick its bounds touch the floor, so it can end up
                ' overlapping the floor by 1 to 5 px.
                If myRect.IntersectsWith(picFloor1.Bounds) Then
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else
                ' The banana is already on the lower floor, so the request is dropped; otherwise
                ' the flag would stay set and block the up key.
                movingDown = 0
            End If
        End If

        'make the banana go up
        'make it stop once there
        If movingUp = 1 Then
            If bananaPlace = 1 Then
                ' A rise mirrors the drop: 5 px per tick until the bounds touch picFloor2.
                picBanana.Top = picBanana.Top - 5
                Dim myRect As Rectangle
                myRect = picBanana.Bounds
                If myRect.IntersectsWith(picFloor2.Bounds) Then
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If
        End If

        'make the banana move either left or right with the same speed. 
        If direction <> 0 Then
            ' lblPlace takes the banana's bounds before this step's move, so it trails the banana
            ' by one step.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                ' Both directions use My.Settings.speed pixels per tick, so left and right move at
                ' the same rate.
                picBanana.Left = picBanana.Left + My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left = picBanana.Left - My.Settings.speed
            End If
        End If

        'Shoot Pepper
        'There is a set range of how far it can go.
        'It has collision.
        'It goes in the direction the banana is facing.
        'Code is in other tick events in the time intervals.
        'Stuff is done in base of what banana is doing.

        If shooting = 1 Then
            'pepper going right
            If shotDirection = 1 Then
                ' The pepper moves at a fixed 4 px per tick, whatever the walking speed is.
                picShot.Left = picShot.Left + 4
            Else 'pepper going left
                picShot.Left = picShot.Left - 4
            End If
            shotRange = shotRange + 1
            'there is a range for the pepper to go and each time
            'we add 1 so that when it reaches the range
            'we move the pepper out of reach.
            'and make it so the banana can shoot again.
            If shotRange = My.Settings.range Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                ' Moving the spent pepper to Top 0 and hiding it takes it out of the banana's row.
                picShot.Top = 0
                picShot.Visible = False
            End If

            ' The hit test also runs on the tick the range ran out, against the pepper's new spot
            ' at Top 0.
            Dim pepperRect As Rectangle
            pepperRect = picShot.Bounds
            If pepperRect.IntersectsWith(picBanana2.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                ' The pepper is widened to 17 px for the r_h_c_p_ex image. timPepperExplode and
                ' the die timers set it back to 10.
                picShot.Width = 17
                picShot.Image = Global.gravityBanana.My.Resources.r_h_c_p_ex
                ' The death sprite matches player two's current sprite set and facing.
                If animationGravity2 = 1 Then
                    If looking2 = 2 Then
                        picBanana2.Image = Global.gravityBanana.My.Resources.GBDieDownLeft2
                    ElseIf looking2 = 1 Then
                        picBanana2.Image = Global.gravityBanana.My.Resources.GBDieDownRight2
                    End If
                ElseIf animationGravity2 = 2 Then
                    If looking2 = 2 Then
                        picBanana2.Image = Global.gravityBanana.My.Resources.GBDieUpLeft2
                    ElseIf looking2 = 1 Then
                        picBanana2.Image = Global.gravityBanana.My.Resources.GBDieUpRight2
                    End If
                End If
                ' Both throw timers are stopped, so a pending throw cannot launch a pepper during
                ' the death pause.
                timBananaThrow.Enabled = False
                timBananaThrow2.Enabled = False
                ' timDie2 gives player 1 the point; timPepperExplode only ends the explosion.
                timPepperExplode.Enabled = True
                timDie2.Enabled = True
                ' Stopping timGame freezes all motion and makes the key handlers ignore input
                ' until timDie2 turns it back on.
                timGame.Enabled = False
            End If
        End If

        'player 2
        'make the banana go down
        'make it stop once there
        If movingDown2 = 1 Then
            ' Player two's vertical moves follow the same 5 px per tick rule as player one's.
            If bananaPlace2 = 2 Then
                picBanana2.Top = picBanana2.Top + 5
                Dim myRect As Rectangle
                myRect = picBanana2.Bounds
                If myRect.IntersectsWith(picFloor1.Bounds) Then
                    bananaPlace2 = 1
                    movingDown2 = 0
                End If
            Else
                movingDown2 = 0
            End If
        End If

        'make the banana go up
        'make it stop once there
        If movingUp2 = 1 Then
            If bananaPlace2 = 1 Then
                picBanana2.Top = picBanana2.Top - 5
                Dim myRect As Rectangle
                myRect = picBanana2.Bounds
                If myRect.IntersectsWith(picFloor2.Bounds) Then
                    bananaPlace2 = 2
                    movingUp2 = 0
                End If
            Else
                movingUp2 = 0
            End If
        End If

        'make the banana move either left or right with the same speed. 
        If direction2 <> 0 Then
            ' Same one-step trailing of lblPlace2 and the same speed setting as player one.
            lblPlace2.Bounds = picBanana2.Bounds
            If direction2 = 1 Then
                picBanana2.Left = picBanana2.Left + My.Settings.speed
            ElseIf direction2 = 2 Then
                picBanana2.Left = picBanana2.Left - My.Settings.speed
            End If
        End If

        'Shoot Pepper
        'There is a set range of how far it can go.
        'It has collision.
        'It goes in the direction the banana is facing.
        'Code is in other tick events in the time intervals.
        'Stuff is done in base of what banana is doing.

        If shooting2 = 1 Then
            'pepper going right
            If shotDirection2 = 1 Then
                ' Player two's pepper uses the same 4 px step and range counter as player one's.
                picShot2.Left = picShot2.Left + 4
            Else 'pepper going left
                picShot2.Left = picShot2.Left - 4
            End If
            shotRange2 = shotRange2 + 1
            'there is a range for the pepper to go and each time
            'we add 1 so that when it reaches the range
            'we move the pepper out of reach.
            'and make it so the banana can shoot again.
            If shotRange2 = My.Settings.range Then
                shotRange2 = 0
                shotDirection2 = looking2
                shooting2 = 0
                picShot2.Top = 0
                picShot2.Visible = False
            End If

            Dim pepperRect As Rectangle
            pepperRect = picShot2.Bounds
            ' A hit by player two's pepper on picBanana mirrors player one's hit block, with the
            ' timers swapped.
            If pepperRect.IntersectsWith(picBanana.Bounds) Then
                shotRange2 = 0
                shotDirection2 = looking2
                shooting2 = 0
                picShot2.Width = 17
                picShot2.Image = Global.gravityBanana.My.Resources.r_h_c_p_ex
                If animationGravity = 1 Then
                    If looking = 2 Then
                        picBanana.Image = Global.gravityBanana.My.Resources.GBDieDownLeft
                    ElseIf looking = 1 Then
                        picBanana.Image = Global.gravityBanana.My.Resources.GBDieDownRight
                    End If
                ElseIf animationGravity = 2 Then
                    If looking = 2 Then
                        picBanana.Image = Global.gravityBanana.My.Resources.GBDieUpLeft
                    ElseIf looking = 1 Then
                        picBanana.Image = Global.gravityBanana.My.Resources.GBDieUpRight
                    End If
                End If
                timBananaThrow.Enabled = False
                timBananaThrow2.Enabled = False
                ' timDie gives player 2 the point; timPepperExplode2 only ends the explosion.
                timPepperExplode2.Enabled = True
                timDie.Enabled = True
                ' Stopping timGame freezes all motion until timDie resets the round.
                timGame.Enabled = False
            End If
        End If

        'spike check
        Dim sPlayer1Rect, sPlayer2Rect As Rectangle
        ' The spikes are tested on every tick, not only during sudden death. They start at Left
        ' -21 and 521, and any overlap with a banana counts as a death.
        sPlayer1Rect = picSpike1.Bounds
        sPlayer2Rect = picSpike2.Bounds
        If sPlayer1Rect.IntersectsWith(picBanana.Bounds) Or _
            sPlayer2Rect.IntersectsWith(picBanana.Bounds) Then
            shotRange2 = 0
            shotDirection2 = looking2
            shooting2 = 0
            picShot2.Width = 17
            picShot2.Image = Global.gravityBanana.My.Resources.r_h_c_p_ex
            ' Player one's death sprite is chosen in the same way as for a pepper hit.
            If animationGravity = 1 Then
                If looking = 2 Then
                    picBanana.Image = Global.gravityBanana.My.Resources.GBDieDownLeft
                ElseIf looking = 1 Then
                    picBanana.Image = Global.gravityBanana.My.Resources.GBDieDownRight
                End If
            ElseIf animationGravity = 2 Then
                If looking = 2 Then
                    picBanana.Image = Global.gravityBanana.My.Resources.GBDieUpLeft
                ElseIf looking = 1 Then
                    picBanana.Image = Global.gravityBanana.My.Resources.GBDieUpRight
                End If
            End If
            timDie.Enabled = True
            ' timGame stops here, but the check for player two below still runs on this same tick.
            timGame.Enabled = False
        End If
        ' Both bananas are tested on the same tick, so both die timers can start. Whichever ticks
        ' first adds its point and disables the other, so only one point is given.
        If sPlayer1Rect.IntersectsWith(picBanana2.Bounds) Or _
            sPlayer2Rect.IntersectsWith(picBanana2.Bounds) Then
            shotRange = 0
            shotDirection = looking
            shooting = 0
            picShot.Width = 17
            picShot.Image = Global.gravityBanana.My.Resources.r_h_c_p_ex
            If animationGravity2 = 1 Then
                If looking2 = 2 Then
                    picBanana2.Image = Global.gravityBanana.My.Resources.GBDieDownLeft2
                ElseIf looking2 = 1 Then
                    picBanana2.Image = Global.gravityBanana.My.Resources.GBDieDownRight2
                End If
            ElseIf animationGravity2 = 2 Then
                If looking2 = 2 Then
                    picBanana2.Image = Global.gravityBanana.My.Resources.GBDieUpLeft2
                ElseIf looking2 = 1 Then
                    picBanana2.Image = Global.gravityBanana.My.Resources.GBDieUpRight2
                End If
            End If
            timDie2.Enabled = True
            timGame.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Releasing a walk key returns the banana to the standing sprite only if that key's direction
    ''' is still active. Releasing the earlier of two held arrows therefore does not stop the later
    ''' one.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If timGame.Enabled = True Then

            If e.KeyCode = Keys.Right Then
                If direction = 1 Then
                    direction = 0
                    If animationGravity = 1 Then
                        picBanana.Image = Global.gravityBanana.My.Resources.GBStandDownRight
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = Global.gravityBanana.My.Resources.GBStandUpRight
                    End If
                End If

            End If
            If e.KeyCode = Keys.Left Then
                If direction = 2 Then
                    direction = 0
                    If animationGravity = 1 Then
                        picBanana.Image = Global.gravityBanana.My.Resources.GBStandDownLeft
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = Global.gravityBanana.My.Resources.GBStandUpLeft
                    End If
                End If
            End If
        End If

        ' The same release rule for player two's A and D keys.
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.D Then
                If direction2 = 1 Then
                    direction2 = 0
                    If animationGravity2 = 1 Then
                        picBanana2.Image = Global.gravityBanana.My.Resources.GBStandDownRight2
                    ElseIf animationGravity2 = 2 Then
                        picBanana2.Image = Global.gravityBanana.My.Resources.GBStandUpRight2
                    End If
                End If

            End If
            If e.KeyCode = Keys.A Then
                If direction2 = 2 Then
                    direction2 = 0
                    If animationGravity2 = 1 Then
                        picBanana2.Image = Global.gravityBanana.My.Resources.GBStandDownLeft2
                    ElseIf animationGravity2 = 2 Then
                        picBanana2.Image = Global.gravityBanana.My.Resources.GBStandUpLeft2
                    End If
                End If
            End If


        End If

    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'nothing needed here.

    End Sub

    ''' <summary>
    ''' Starting a game also puts the spikes back at their start spots and restarts timSuddenDeath.
    ''' Calling Stop and then Start restarts its full interval instead of keeping any time already
    ''' counted.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        'start game
        'This is here so timer can stop and start the game easier.
        timGame.Enabled = True
        lblStart.Visible = False
        picSpike1.Left = -21
        picSpike2.Left = 521
        timSuddenDeath.Stop()
        timSuddenDeath.Start()
        ' Spike motion stays off until timSuddenDeath's first tick.
        timSpikeMove.Enabled = False
    End Sub

    ''' <summary>
    ''' These three handlers give the start label its pressed, hover and normal shades.
    ''' </summary>
    Private Sub lblStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        'make the menu button the color
        lblStart.BackColor = System.Drawing.Color.Gray
    End Sub
    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        'make the menu button the color
        lblStart.BackColor = System.Drawing.Color.LightGray
    End Sub
    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        'make the menu button the color
        lblStart.BackColor = System.Drawing.Color.DarkGray
    End Sub

    ''' <summary>
    ''' Settings are saved before End, because End stops the program at once without running the
    ''' usual form closing events.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        'close program
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        'minimize the game
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Runs one interval after a hit. It hides the pepper, shrinks it back to 10 px, moves it to
    ''' Top 0 and gives it its flying image again, then turns itself off so it runs only once.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        'here we move the pepper out so nothing can touch it
        'and play pepper explosion.
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = Global.gravityBanana.My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = False
    End Sub

    ''' <summary>
    ''' Closing this form and then showing fMenu returns to the menu.
    ''' </summary>
    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        'go back to menu
        Me.Close()
        fMenu.Show()

    End Sub

    ''' <summary>
    ''' Launches the pepper one interval after the throw key. The pepper starts 20 px below the
    ''' banana's top, at the banana's right edge minus 10 when facing right, or at its left edge
    ''' when facing left.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        'this is controlling the pepper shoot timing
        'to make it look more like the banana is throwing.
        picShot.Top = picBanana.Top + 20
        shotRange = 0
        shotDirection = looking
        If shotDirection = 1 Then
            picShot.Left = picBanana.Right - 10
        ElseIf shotDirection = 2 Then
            picShot.Left = picBanana.Left
        End If
        picShot.Image = Global.gravityBanana.My.Resources.r_h_c_p_s
        picShot.Visible = True
        ' Setting shooting hands the pepper to timGame for flight.
        shooting = 1
        If looking = 1 Then
            If animationGravity = 1 Then
                picBanana.Image = Global.gravityBanana.My.Resources.GBStandDownRight
            ElseIf animationGravity = 2 Then
                picBanana.Image = Global.gravityBanana.My.Resources.GBStandUpRight
            End If
        ElseIf looking = 2 Then
            If animationGravity = 1 Then
                picBanana.Image = Global.gravityBanana.My.Resources.GBStandDownLeft
            ElseIf animationGravity = 2 Then
                picBanana.Image = Global.gravityBanana.My.Resources.GBStandUpLeft
            End If
        End If
        ' The timer shuts itself off and clears shootingAnimation, so it fires once per throw and
        ' the player's keys work again.
        timBananaThrow.Enabled = False
        shootingAnimation = False
    End Sub

    ''' <summary>
    ''' Player one lost. The score label text is treated as a number and raised by one, so it must
    ''' hold a number. Both players are then put back at their start spots, player one at 12,295
    ''' facing right and player two at 460,295 facing left, with all flags, timers and sprites
    ''' reset.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        'player 1 died and we add a point to banana 2.
        lblP2Score.Text += 1
        'player 1 variables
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
        ' Stopping the explosion timer here means its tick only happens if it fired before this
        ' reset.
        timPepperExplode.Enabled = False
        picShot.Width = 10
        picBanana.Image = Global.gravityBanana.My.Resources.GBStandDownRight
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        ' timGame is turned back on in the middle of the reset. Its ticks run on the same UI
        ' thread, so no game tick happens before the rest of this method finishes.
        timGame.Enabled = True

        'player2 variables
        shotRange2 = 0
        shooting2 = 0
        picShot2.Top = 0
        picShot2.Visible = False
        direction2 = 0
        bananaPlace2 = 1
        movingDown2 = 0
        movingUp2 = 0
        shotDirection2 = 2
        looking2 = 2
        picBanana2.Left = 460
        picBanana2.Top = 295
        timPepperExplode2.Enabled = False
        picShot2.Width = 10
        picBanana2.Image = Global.gravityBanana.My.Resources.GBStandDownLeft2
        animationGravity2 = 1
        timBananaThrow2.Enabled = False
        shootingAnimation2 = False
        ' Disabling timDie2 here keeps a second, simultaneous death from scoring again.
        timDie2.Enabled = False

        'reset the time.
        picSpike1.Left = -21
        picSpike2.Left = 521
        timSuddenDeath.Stop()
        timSuddenDeath.Start()
        timSpikeMove.Enabled = False
    End Sub

    ''' <summary>
    ''' Same launch as timBananaThrow_Tick, for player two's banana and pepper.
    ''' </summary>
    Private Sub timBananaThrow2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow2.Tick
        'this is controlling the pepper shoot timing
        'to make it look more like the banana is throwing.
        picShot2.Top = picBanana2.Top + 20
        shotRange2 = 0
        shotDirection2 = looking2
        If shotDirection2 = 1 Then
            picShot2.Left = picBanana2.Right - 10
        ElseIf shotDirection2 = 2 Then
            picShot2.Left = picBanana2.Left
        End If
        picShot2.Image = Global.gravityBanana.My.Resources.r_h_c_p_s
        picShot2.Visible = True
        shooting2 = 1
        If looking2 = 1 Then
            If animationGravity2 = 1 Then
                picBanana2.Image = Global.gravityBanana.My.Resources.GBStandDownRight2
            ElseIf animationGravity2 = 2 Then
                picBanana2.Image = Global.gravityBanana.My.Resources.GBStandUpRight2
            End If
        ElseIf looking2 = 2 Then
            If animationGravity2 = 1 Then
                picBanana2.Image = Global.gravityBanana.My.Resources.GBStandDownLeft2
            ElseIf animationGravity2 = 2 Then
                picBanana2.Image = Global.gravityBanana.My.Resources.GBStandUpLeft2
            End If
        End If
        timBananaThrow2.Enabled = False
        shootingAnimation2 = False
    End Sub

    ''' <summary>
    ''' Same cleanup as timPepperExplode_Tick, for player two's pepper.
    ''' </summary>
    Private Sub timPepperExplode2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode2.Tick
        'here we move the pepper out so nothing can touch it
        'and play pepper explosion.
        picShot2.Visible = False
        picShot2.Width = 10
        picShot2.Top = 0
        picShot2.Image = Global.gravityBanana.My.Resources.r_h_c_p_s
        timPepperExplode2.Enabled = False
    End Sub

    ''' <summary>
    ''' Same full reset as timDie_Tick, but the point goes to lblP1Score, and it also disables
    ''' timDie so only one point is given.
    ''' </summary>
    Private Sub timDie2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie2.Tick
        'player 2 died and we add a point to banana 1.
        lblP1Score.Text += 1
        'player 1 variables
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
        picShot.Width = 10
        picBanana.Image = Global.gravityBanana.My.Resources.GBStandDownRight
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = True

        'player2 variables
        shotRange2 = 0
        shooting2 = 0
        picShot2.Top = 0
        picShot2.Visible = False
        direction2 = 0
        bananaPlace2 = 1
        movingDown2 = 0
        movingUp2 = 0
        shotDirection2 = 2
        looking2 = 2
        picBanana2.Left = 460
        picBanana2.Top = 295
        timPepperExplode2.Enabled = False
        picShot2.Width = 10
        picBanana2.Image = Global.gravityBanana.My.Resources.GBStandDownLeft2
        animationGravity2 = 1
        timBananaThrow2.Enabled = False
        shootingAnimation2 = False
        timDie2.Enabled = False


        'reset the time.
        picSpike1.Left = -21
        picSpike2.Left = 521
        timSuddenDeath.Stop()
        timSuddenDeath.Start()
        timSpikeMove.Enabled = False
    End Sub

    ''' <summary>
    ''' When the countdown ends, the spikes are placed at their start spots and timSpikeMove begins
    ''' to push them inward.
    ''' </summary>
    Private Sub timSuddenDeath_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSuddenDeath.Tick
        'start sudden death mode.
        picSpike1.Left = -21
        picSpike2.Left = 521
        timSpikeMove.Enabled = True
    End Sub

    ''' <summary>
    ''' Each tick moves the left spike right and the right spike left by 1 px. Starting at -21 and
    ''' 521, the 542 px gap between their Left values shrinks by 2 per tick, so the values meet
    ''' after 271 ticks; the spikes touch earlier by their widths.
    ''' </summary>
    Private Sub timSpikeMove_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSpikeMove.Tick
        'here is the sudden death mode and the spikes are moving
        'into the level.
        'we have a certian time of the game and we enable this to
        'tick every so often to make the spikes move closer and closer
        'untill game ends or there is 1 player left.
        picSpike1.Left = picSpike1.Left + 1
        picSpike2.Left = picSpike2.Left - 1
    End Sub

End Class
