Public Class lvl9

    'click lblStart to start game (no cheating!)
    'use arrow keys to move forward, back and jump
    'space to shoot the pepper

    Dim enemyDirection As Integer
    Dim movingUp As Integer = 0 'if the banana is moving up
    Dim movingDown As Integer = 0 'if the banana is moving down
    Dim direction As Integer = 0 'if the banana is moving direction (left =2;none=0;right=1)
    Dim bananaPlace As Integer = 1 'if the banana is moving below (1) or above(2)
    Dim shooting As Integer = 0 'if the banana is shooting 
    Dim shotRange As Integer = 0 'the distance the pepper can go
    Dim e1PX As Integer 'the enemies original x
    Dim e1PY As Integer 'the enemies original y
    Dim shotDirection As Integer = 1 ' the pepper flying direction
    Dim looking As Integer = 1 ' banana looking direction (left or right)
    Dim myPosX As Integer
    Dim myPosY As Integer
    Dim onWall As Integer = 0
    Dim animationGravity As Integer = 1 'the bananas gravity to characters animation (facing up or down)
    Dim shootingAnimation As Boolean
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer

    'keydown method
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' A flip cannot be reversed midway. Up is ignored while a downward flip is
                        ' still in progress.
                        If movingDown <> 1 Then
                            movingUp = 1
                            ' The facing changes at the key press, before the flip finishes, so
                            ' the images switch at once.
                            animationGravity = 2 'when pressing (up) the banana is facing up

                            'The if statement below are for the bananas animation when it is moving / jumping in the air
                            If direction = 0 Then 'If the banana is staying still
                                If looking = 2 Then
                                    picBanana.Image = My.Resources.GBStandUpLeft 'facing left
                                ElseIf looking = 1 Then
                                    picBanana.Image = My.Resources.GBStandUpRight
                                End If
                            ElseIf direction = 1 Then 'if banana is moving right in the air (jumping)
                                picBanana.Image = My.Resources.GBMoveUpRight
                            ElseIf direction = 2 Then 'if banana is moving left in the air (jumping)
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                    End If
                Case Keys.Down
                    If shootingAnimation = False Then
                        ' Down is likewise ignored while an upward flip is still in progress.
                        If movingUp <> 1 Then
                            movingDown = 1
                            animationGravity = 1 'the gravity so the banana knows if its facing up or down

                            'The if statement below are for the bananas animation when it is moving / jumping in the air
                            If direction = 0 Then 'If the banana is staying still
                                If looking = 2 Then
                                    picBanana.Image = My.Resources.GBStandDownLeft 'facing left
                                ElseIf looking = 1 Then
                                    picBanana.Image = My.Resources.GBStandDownRight 'facing right
                                End If
                            ElseIf direction = 1 Then 'if banana is moving right in the air (jumping)
                                picBanana.Image = My.Resources.GBMoveDownRight
                            ElseIf direction = 2 Then 'if banana is moving left in the air (jumping)
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            End If
                        End If
                    End If
                Case Keys.Left
                    If shootingAnimation = False Then

                        ' The image is only reassigned when the direction changes, so
                        ' auto-repeated KeyDown events while the key is held do not keep setting
                        ' it.
                        If direction = 0 Or direction = 1 Then ' Check if i'm not already moving left
                            'changes images - the if statement is to check if the banana is facing up or down
                            If animationGravity = 1 Then 'facing down
                                picBanana.Image = My.Resources.GBMoveDownLeft 'changes to banana walking
                            ElseIf animationGravity = 2 Then 'facing up
                                picBanana.Image = My.Resources.GBMoveUpLeft 'changes to bananan walking
                            End If
                        End If

                        direction = 2 'moving left
                        'change pepper shooting direction is not already shooting
                        If shooting = 0 Then
                            ' A shot in flight keeps the direction it was thrown in, even if the
                            ' banana turns.
                            shotDirection = 2 ' takes shooting direction
                        End If
                        looking = 2 'takes looking direction
                    End If
                Case Keys.Right
                    If shootingAnimation = False Then
                        If direction = 0 Or direction = 2 Then ' Check if i'm not already moving right
                            'changes images - the if statement is to check if the banana is facing up or down
                            If animationGravity = 1 Then 'facing down
                                picBanana.Image = My.Resources.GBMoveDownRight 'changes to banana walking
                            ElseIf animationGravity = 2 Then 'facing up
                                picBanana.Image = My.Resources.GBMoveUpRight 'changes to banana walking
                            End If
                        End If

                        direction = 1 'takes direction
                        'change pepper shooting direction is not already shooting
                        If shooting = 0 Then
                            shotDirection = 1 ' takes shooting direction
                        End If
                        looking = 1 'takes looking direction
                    End If
                Case Keys.Space
                    Dim pepper As Rectangle = picShot.Bounds
                    ' While the shot overlaps the enemy, such as during its explosion, Space does
                    ' nothing.
                    If pepper.IntersectsWith(picEnemy1.Bounds) Then 'if the pepper hits the enemy while shooting
                    ElseIf timGame.Enabled = True Then
                        If shootingAnimation = False Then
                            ' Walking stops and the arrow keys are ignored until timBananaThrow
                            ' fires 1500 ms later and clears shootingAnimation.
                            direction = 0 'stops banana moving 
                            shootingAnimation = True 'banana is shooting
                            'takes the facing direction and checks if facing
                            'up or down, and then plays the correct animation -
                            If animationGravity = 1 Then
                                If looking = 1 Then
                                    picBanana.Image = My.Resources.GBThrowDownRight 'facing down and shooting right
                                ElseIf looking = 2 Then
                                    picBanana.Image = My.Resources.GBThrowDownLeft 'facing down and shooting left
                                End If

                            ElseIf animationGravity = 2 Then 'if facing up
                                If looking = 1 Then
                                    picBanana.Image = My.Resources.GBThrowUpRight 'facing up and shooting right
                                ElseIf looking = 2 Then
                                    picBanana.Image = My.Resources.GBThrowUpLeft 'facing up and shooting left
                                End If

                            End If

                            timBananaThrow.Enabled = True 'enables the throw timer for the banana - waiting to shoot
                        End If
                    Else
                        timGame.Enabled = True
                        timEnemyShoot.Enabled = True
                        lblStart.Visible = False
                    End If
            End Select
        End If

    End Sub

    'this handels the game (hence the ; "time"Game)
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick

        If enemyShoot = True Then 'if the enemy is shooting
            picApple.Left -= 3 'shoot
            enemyShotRange += 1
            ' The apple moves 3 px per tick, so 66 ticks carry it 198 px. Thrown from the enemy's
            ' left edge at x 294, it stops at x 96, just past the left side of picWall1 at x 98.
            If enemyShotRange = 66 Then '66 = the place it hits a wall and stops and dissapears
                enemyShotRange = 0 'take holder to 0
                enemyShoot = False 'not shooting
                picApple.Top = 0 'dissapear
                picApple.Visible = False 'set to invisible
            End If
        End If

        If movingDown = 1 Then 'if the banana moves down
            If bananaPlace = 2 Then
                ' At 5 px per tick, a full flip between floors takes 50 ticks: from top 295 up to
                ' top 45, where the banana first overlaps picFloor2 (y 24 to 46), and from 45 back
                ' to 295, where it overlaps picFloor1 at y 344.
                picBanana.Top += 5 'move down
                onWall = 0 ' not on wall

                'everything below is checking for collisions and declaring what happens when a collision is true
                Dim banana As Rectangle = picBanana.Bounds
                If banana.IntersectsWith(picWall1.Bounds) Then 'walls
                    onWall = 1
                    movingDown = 0
                    bananaPlace = 1
                End If
                banana = picBanana.Bounds
                If banana.IntersectsWith(picFloor1.Bounds) Then 'if it hits the building
                    bananaPlace = 1
                    movingDown = 0
                End If
            Else
                movingDown = 0
            End If
        End If

        If movingUp = 1 Then 'if the banana moves up
            If bananaPlace = 1 Then
                picBanana.Top -= 5 'moves up
                onWall = 0 'not on wall

                'everything below is checking for collisions and declaring what happens when a collision is true 
                Dim banana As Rectangle = picBanana.Bounds
                If banana.IntersectsWith(picWall1.Bounds) Then
                    onWall = 1
                    movingUp = 0
                    ' The string "2" is converted to the Integer 2, the same value the floor check
                    ' below sets.
                    bananaPlace = ("2")
                End If
                banana = picBanana.Bounds
                If banana.IntersectsWith(picFloor2.Bounds) Then
                    bananaPlace = 2
                    movingUp = 0
                End If
            Else
                movingUp = 0
            End If
        End If

        If direction <> 0 Then 'if the banana moves left or right
            ' This keeps the bounds from before the move, so a sideways bump into the wall can be
            ' undone at the check below.
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then ' if right is pressed
                picBanana.Left += My.Settings.speed  'move banana right
            ElseIf direction = 2 Then 'if left is pressed
                picBanana.Left -= My.Settings.speed 'move banana left
            End If

            'everything below is checking for collisions and declaring what happens 
            Dim banana As Rectangle = picBanana.Bounds 'need this insert to create the "intersects with"
            If banana.IntersectsWith(picWall1.Bounds) Then
                ' While standing on the wall (onWall = 1), the banana can walk along it without
                ' being pushed back.
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If
            ' A wall stops a flip halfway and sets bananaPlace to the flip's target side. When the
            ' banana walks off the wall, the flip carries on in its original direction.
            If onWall = 1 Then 'if your on a wall
                Dim banana2 As Rectangle = picBanana.Bounds
                If banana2.IntersectsWith(picWall1.Bounds) Then
                Else
                    If bananaPlace = 1 Then ' if the banana moving down and on a wall when the user stops pressing the direction key it should keep going down
                        movingDown = 1
                        ' bananaPlace has to go back to 2, because the movingDown branch only
                        ' moves the banana while bananaPlace is 2 and otherwise clears movingDown.
                        bananaPlace = 2
                    ElseIf bananaPlace = 2 Then 'if the banana moving up and on a wall when the user stops pressing the direction key it should keep going up
                        movingUp = 1
                        ' Likewise, movingUp only moves the banana while bananaPlace is 1.
                        bananaPlace = 1
                    End If
                    onWall = 0
                End If
            End If

        End If

        If shooting = 1 Then 'if space is pressed and the shooting is allowed
            If shotDirection = 1 Then 'if the direction is right
                picShot.Left += 4 'move right
            Else
                picShot.Left -= 4 'move left
            End If

            shotRange += 1
            ' Each tick moves the shot 4 px, so the settings range counts ticks. For example, a
            ' range of 50 gives 200 px.
            If shotRange = My.Settings.range Then ' the distance a shot can travel before it stops and dissapears (this can be changed in game settings)
                shotRange = 0 'resets distance to 0
                ' The shot direction is only read from the keys while no shot is flying, so it is
                ' reset here to follow the current facing for the next throw.
                shotDirection = looking ' resets the direction
                shooting = 0 'stops shooting
                ' Top 0 parks the shot above the play area, where it cannot overlap the wall, the
                ' enemy or the shield.
                picShot.Top = 0 'bring back 
                picShot.Visible = False 'make invisible 
            End If

            'everything below is checking for collisions and declaring what happens when a collision is true
            Dim pepper As Rectangle = picShot.Bounds
            If pepper.IntersectsWith(picEnemy1.Bounds) Then 'if the pepper hits the enemy
                'the below line shows which animation shows when the pepper hits the enemy
                picEnemy1.Image = My.Resources.pickDieUp2
                ' Only the enemy timers stop here. An apple already in flight keeps moving until
                ' its range runs out.
                timEnemyShoot.Enabled = False 'stops timer for the enemy throw (so the enemy dosent throw after he dies)
                timEnemyShooting.Enabled = False 'stops timer so enemy throw animation dosent change (since the enemy is dead)
                shotRange = 0 'stops shooting // goes onto line below
                shotDirection = looking ' resets direction 
                shooting = 0 'stops shooting
                ' The explosion image is wider. timPepperExplode restores the width to 10
                ' afterwards.
                picShot.Width = 17
                picShot.Image = My.Resources.r_h_c_p_ex 'changes pepper image into an explosion
                ' shooting is already 0, so the explosion stays where it hit for the 1800 ms
                ' interval before the enemy is removed.
                timPepperExplode.Enabled = True 'enables the explosion for the pepper shot / pepper dissapears / see function where timer is enabled in 'this' for what happens
            End If
            pepper = picShot.Bounds
            If pepper.IntersectsWith(picWall1.Bounds) Then 'walls / floors
                shotRange = 0 'stops shooting // goes onto line below
                shotDirection = looking ' resets direction 
                shooting = 0 'stops shooting
                picShot.Top = 0 'bring back to start
                picShot.Visible = False 'make invisible
            End If
            pepper = picShot.Bounds
            If pepper.IntersectsWith(picShield.Bounds) Then 'if the shield is hit with the pepper shot - it breaks
                ' The shield is moved off the form rather than hidden, so it no longer blocks
                ' shots. Its original top equals the enemy's (45), which is why resets restore it
                ' from e1PY.
                picShield.Top = -100 'becomes invisible
                shotRange = 0 'stops shooting // goes onto line below
                shotDirection = looking ' resets direction 
                shooting = 0 'stops shooting
                picShot.Top = 0 'bring back to start
                picShot.Visible = False 'make invisible
            End If
        End If

        'everything below is checking for collisions and declaring what happens 
        Dim bananaDie As Rectangle = picBanana.Bounds
        If bananaDie.IntersectsWith(picSpike1.Bounds) Or bananaDie.IntersectsWith(picSpike2.Bounds) Then 'if banana hits spikes
            timGame.Enabled = False 'stops Game so banana can finsih. his thing. before the reste of the stuff
            timBananaThrow.Enabled = False 'stops banana throwing 
            timEnemyShoot.Enabled = False 'stops the enemy from launching when the user is dead
            ' If the enemy is mid-throw, the pending timEnemyShooting tick would release an apple
            ' after the death, so it is cancelled and the standing image restored.
            If timEnemyShooting.Enabled = True Then '^^ same as line above but if the enemy is caught in public using the throwing timer 
                picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft 'stops throw 
                timEnemyShooting.Enabled = False 'stops the throw
            End If
            ' Clear the apple so no stale throw is left when timDie restarts the game.
            enemyShotRange = 0
            enemyShoot = False
            ' Bounds checks ignore Visible, so hiding alone is not enough. Top 0 parks the object
            ' above the ceiling floor at y 24, out of reach of the banana.
            picApple.Top = 0
            picApple.Visible = False
            If animationGravity = 1 Then  'what animation the character does when it dies
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieDownLeft 'facing down and is looking left
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieDownRight 'facing down and is looking right
                End If
            ElseIf animationGravity = 2 Then
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieUpLeft ' facing up and is looking left
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieUpRight ' facing up and is looking right 
                End If
            End If

            ' timDie fires after 1500 ms, and it restarts the game itself without needing a Start
            ' click.
            timDie.Enabled = True 'enables the timer (timDie) which enables the character to respawn to the start after they have died
        End If

        Dim bananaEnemy As Rectangle = picBanana.Bounds
        If bananaEnemy.IntersectsWith(picEnemy1.Bounds) Or bananaEnemy.IntersectsWith(picApple.Bounds) Then 'if banana hits enemy
            timGame.Enabled = False 'stops Game so banana can finsih. his thing. before the reste of the stuff
            timBananaThrow.Enabled = False 'stops banana throwing 
            timEnemyShoot.Enabled = False 'stops the enemy from launching when the user is dead
            If timEnemyShooting.Enabled = True Then 'if the enemy is caught in public using the throwing timer 
                picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft 'stops throw 
                timEnemyShooting.Enabled = False 'stops the throw
            End If
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False
            If animationGravity = 1 Then  'what animation the character does when it dies
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieDownLeft 'facing down and is looking left
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieDownRight 'facing down and is looking right
                End If
            ElseIf animationGravity = 2 Then
                If looking = 2 Then
                    picBanana.Image = My.Resources.GBDieUpLeft ' facing up and is looking left
                ElseIf looking = 1 Then
                    picBanana.Image = My.Resources.GBDieUpRight ' facing up and is looking right 
                End If
            End If

            timDie.Enabled = True 'enables the timer (timDie) which enables the character to respawn to the start after they have died
        End If

        Dim bananaFinish As Rectangle = picBanana.Bounds
        If bananaFinish.IntersectsWith(picFinish1.Bounds) Or bananaFinish.IntersectsWith(picFinish2.Bounds) Then 'if banana hits the finished portals
            'puts everything back into its place
            picEnemy1.Top = e1PY
            picEnemy1.Left = e1PX
            'pick up
            picShield.Top = e1PY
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
            ' Stop the game timer before the modal MsgBox, because timer ticks keep arriving while
            ' the message box is open and would run this win code again.
            timGame.Enabled = False
            lblStart.Visible = True
            picBanana.Image = My.Resources.GBStandDownRight 'going down
            picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
            animationGravity = 1
            timBananaThrow.Enabled = False 'stops push when not moving
            timPepperExplode.Enabled = False 'just in case the explosion timer is still running
            picShot.Width = 10
            shootingAnimation = False 'stops shooting with animation
            timEnemyShooting.Enabled = False 'stops the enemy throw animation
            timEnemyShoot.Enabled = False 'stops enemy shoot
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False

            MsgBox("you won!")
            Me.Hide()
            ' Progress is recorded from the form name: Mid("lvl9", 4, 1) is "9", and "9" + 1
            ' converts to 10. Only one character is read, so renaming the form changes the level
            ' that is stored.
            lvl10Boss2.Show()

            'finished the map, the game automatically sets the level as done
            'in the game settings make sure the finished level choose continues
            'onto the next level chosen!
            mdlLevel.update(Mid(Me.Name, 4, 1) + 1)
        End If

        mdlAchivments.achivments(picBanana)

        'if(left) is imnside then the object weve hit (right) wil be set as hit / twice bc otherwise it jumps from l - r to r - l and i want both collisions
        mdlAchivments.achivment2Obj(picShot, picFinish1)
        mdlAchivments.achivment2Obj(picShot, picFinish2)
        outOfScreen.autoKill(picBanana, picEnemy1)
    End Sub

    'Keyup method - when i key is let go
    Private Sub Form1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If timGame.Enabled = True Then
            If e.KeyCode = Keys.Right Then 'right arrow when let go
                ' Releasing the old key after pressing the opposite one leaves the new direction
                ' running.
                If direction = 1 Then ' if this press isnt registered as moving in the other direction
                    direction = 0 'reset direction 
                    If animationGravity = 1 Then ' and change back image to 'original position for the animation
                        picBanana.Image = My.Resources.GBStandDownRight 'stand down and looking right
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpRight 'stand up and looking right
                    End If
                End If
            ElseIf e.KeyCode = Keys.Left Then 'left arrow when let go
                If direction = 2 Then ' if this press isnt registered as moving in the other direction
                    direction = 0 'reset direction
                    If animationGravity = 1 Then 'and change back image to "original position" for the animation
                        picBanana.Image = My.Resources.GBStandDownLeft 'stand down and looking to the left
                    ElseIf animationGravity = 2 Then
                        picBanana.Image = My.Resources.GBStandUpLeft ' stand up and looking to the left 
                    End If
                End If
            End If
        End If

    End Sub

    'when this form loads
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'things that need to be set when the game loads
        e1PX = picEnemy1.Left 'takes the enemy original x position
        ' These are taken at load, before any hit can move the enemy to -100, so resets always get
        ' the designer position.
        e1PY = picEnemy1.Top 'takes the enemy original y position
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    'if start is clicked (should be mainly used at the start of the game - or if the user dies)
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        lblStart.Visible = False
    End Sub

    'mouse down effect for the start button
    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        lblStart.BackColor = Color.Gray
    End Sub

    'mouse enter effect for the start button
    Private Sub lblStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    'mouse leave effect for start button
    Private Sub lblStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    'if you click close on the forum
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Save first, because End stops the process at once without closing the forms.
        My.Settings.Save()
        End
    End Sub

    'if you click the minimise button 
    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        'when the shooting timer is up, this changes the explosion to a normal pepper shot removes the shot from the screen
        'so it can work when the user shoots again 
        'and disables the timer so it doesnt loop
        picEnemy1.Top = -100 'so it disappears
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        timPepperExplode.Enabled = False
    End Sub

    'if you click the back button
    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        Me.Close()
        fMenu.Show()
    End Sub

    'timer for the banana thrown 
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        'this is the timer that handles the bananas throwing 
        shotDirection = looking
        shotRange = 0
        picShot.Top = picBanana.Top + 20 'put below bananas legs 
        If shotDirection = 1 Then 'if shoot direction right
            ' The shot starts 10 px inside the banana's edge on the throwing side.
            picShot.Left = picBanana.Right - 10 'put it to the right of banana
        ElseIf shotDirection = 2 Then ' if shotdirection left
            picShot.Left = picBanana.Left + 10 'put it to the left of the banana
        End If
        picShot.Image = My.Resources.r_h_c_p_s
        picShot.Visible = True
        shooting = 1 'can now shoot character
        'this if statement will put the player back into standing position after throwing 
        '(The animation that is played when they stop throwing)
        If looking = 1 Then
            If animationGravity = 1 Then
                picBanana.Image = My.Resources.GBStandDownRight 'facing right and down
            ElseIf animationGravity = 2 Then
                picBanana.Image = My.Resources.GBStandUpRight 'facing right and up
            End If
        ElseIf looking = 2 Then
            If animationGravity = 1 Then
                picBanana.Image = My.Resources.GBStandDownLeft 'facing left and down
            ElseIf animationGravity = 2 Then
                picBanana.Image = My.Resources.GBStandUpLeft 'facing left and up
            End If

        End If
        ' This timer is one-shot per throw. Clearing shootingAnimation lets the arrow keys and
        ' Space work again.
        timBananaThrow.Enabled = False 'stops the throw
        shootingAnimation = False 'stop animation

    End Sub

    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        'this is what happens when u die and respawn
        'puts everything back into its place
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        'pick up
        picShield.Top = e1PY
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = 0 ' below - everything back to starting posistion and stuff 
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        ' If the explosion timer were still running, it would move the respawned enemy off the
        ' form.
        timPepperExplode.Enabled = False 'just in case the explosion timer is still running
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight 'going down
        picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
        animationGravity = 1
        timBananaThrow.Enabled = False 'stops push when not moving
        shootingAnimation = False 'stops shooting with animation
        timDie.Enabled = False 'stops the repeat of the respawn

        ' After a death, play resumes immediately. A win instead shows lblStart and waits for a
        ' click.
        timGame.Enabled = True 'starts the game for the user
        timEnemyShoot.Enabled = True 'restarts the enemy shooting (since the timer was stopped when the user was "KILLED") 

    End Sub

    'enemy start shooting timer
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick

        'the next lines will start the throwing animation for the enemy before the apple is thrown
        picEnemy1.Image = My.Resources.pickThrowAplThrowingUpLeft 'enable slide to end to take place (see below method)
        ' A throw cycle is 1500 ms of waiting plus 1500 ms of throwing animation, so one apple
        ' about every 3 s.
        timEnemyShooting.Enabled = True 'turns the timer on (to send apple) 
        timEnemyShoot.Enabled = False 'turns that timer off (that pauses it so that it keeps looping with the reste of the game/ timer
    End Sub

    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        'end of the animation for the enemy throwing
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickThrowAplStandUpLeft
        timEnemyShooting.Enabled = False 'turns off throwing animation
        timEnemyShoot.Enabled = True 'restarts the other timer for enemy throwing so that it can perform the animation again 
    End Sub

End Class
