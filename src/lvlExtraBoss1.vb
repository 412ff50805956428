''' <summary>
''' Runs a two-boss arena level. timGame drives each frame: it moves the two patrolling enemies,
''' their apples, the player, the player's shot and seed, and checks collisions. Key handlers only
''' set state fields, which the tick then acts on, while pairs of timers switch each enemy between a
''' shooting pose and releasing an apple. The first hit on either enemy raises a shield on that
''' enemy; a later hit destroys the enemy struck, and hitting the shielded one wins the level and
''' opens lvlExtraBoss2. Touching an enemy, an apple or acid starts timDie, which restores the
''' starting layout.
''' </summary>
Public Class lvlExtraBoss1
    ''' <summary>
    ''' Patrol direction shared by both enemies: 1 moves them left, 2 moves them right, and 0 halts
    ''' them while an explosion plays, until timPepperExplode or timPepperExplode2 sets it back to
    ''' 1.
    ''' </summary>
    Dim enemyDirection As Integer = 1
    ''' <summary>
    ''' Set to 1 by the Up key and cleared by the tick when the player lands on a wall or the upper
    ''' floor. The Down key refuses to start while this is 1, so only one vertical move runs at a
    ''' time.
    ''' </summary>
    Dim movingUp As Integer = 0
    ''' <summary>
    ''' Counterpart of movingUp for the Down key; the Up key is refused while this is 1.
    ''' </summary>
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Walking state: 0 standing, 1 right, 2 left. KeyUp returns it to 0 only when the released
    ''' arrow matches it.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' Surface the player rests on: 1 is the side reached by stopping on picFloor1, 2 the side
    ''' reached by stopping on picFloor2. A move up only runs from 1 and a move down only from 2.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while the player's shot is flying. Arrow keys only update shotDirection while this is 0,
    ''' so a shot in flight keeps its heading.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Ticks the current shot has travelled; the shot ends when this equals My.Settings.range.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Starting coordinates of the first enemy, captured in Form1_Load and used by every reset.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    ''' <summary>
    ''' Heading of the player's shot, 1 right and 2 left, set back to looking each time a shot ends.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Facing used to pick sprites and the heading of new shots and seeds: 1 right, 2 left.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' 1 while the player stands on a wall. It lets a horizontal move overlap the walls, and once
    ''' the player walks off the wall it makes the tick resume vertical travel.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Sprite set in use: 1 for the down-facing images, 2 for the up-facing ones.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from a Space throw until the next timBananaThrow tick; arrow keys and new throws are
    ''' ignored meanwhile.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' True while picApple flies; enemyShotRange counts its ticks, up to 66.
    ''' </summary>
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    ''' <summary>
    ''' Starting coordinates of the second enemy, captured in Form1_Load.
    ''' </summary>
    Dim e2PX As Integer
    Dim e2PY As Integer
    ''' <summary>
    ''' Seed projectile state, the counterpart of shooting, shotRange and shotDirection for the seed
    ''' fired with W.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    ''' <summary>
    ''' True while picApple2, the second enemy's apple, flies; enemyShotRange2 counts its ticks.
    ''' </summary>
    Dim enemyShoot2 As Boolean
    Dim enemyShotRange2 As Integer
    ''' <summary>
    ''' True until either enemy is first hit; that hit raises the shield instead of doing damage.
    ''' </summary>
    Dim firstShot As Boolean = True
    ''' <summary>
    ''' Which enemy carries the shield: 0 none, 1 the first enemy, 2 the second. Only a later hit on
    ''' this enemy wins.
    ''' </summary>
    Dim enemyShield As Integer

    ''' <summary>
    ''' Turns key presses into state for timGame_Tick. Every key is ignored while timGame is
    ''' stopped, that is before the start and during the death delay.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    If shootingAnimation = False Then
                        ' A move up cannot start while a move down is still running.
                        If movingDown <> 1 Then
                            movingUp = 1
                            ' Going up switches to the up-facing sprite set; the Down key switches
                            ' back.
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
                            ' Each press of Up or Down lowers the Top of both walls by 10 pixels,
                            ' moving them up the form. Every reset puts them back at Top 106.
                            picWall1.Top -= 10
                            picWall2.Top -= 10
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
                            picWall1.Top -= 10
                            picWall2.Top -= 10
                        End If
                    End If
                Case Keys.Left
                    If shootingAnimation = False Then
                        ' The sprite is only swapped when turning round or starting from standing,
                        ' so the key auto-repeat of a held arrow leaves the current image alone.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' The shot heading is only retargeted when no shot is flying.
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
                    ' No throw is started while the shot still overlaps the first enemy.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then

                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Throwing stops walking. The shot itself is placed when
                                ' timBananaThrow fires, so that timer's interval is the throw
                                ' delay.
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
                            timEnemyShoot.Enabled = True
                            timEnemy2Shoot.Enabled = True
                            lblStart.Visible = False
                        End If
                    End If


            End Select
        End If
    End Sub

    
    ''' <summary>
    ''' One frame of the level. The order matters: enemies and apples move first, then vertical and
    ''' horizontal player motion, then the shot and its hits. After that the shield follows its
    ''' enemy and the seed moves, and only after all motion is the player checked against hazards.
    ''' </summary>
    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
        ' Both enemies move as a pair, 1 pixel per tick. If either touches a border panel, both
        ' reverse, so they keep their spacing.
        If enemyDirection = 1 Then
            picEnemy1.Left -= 1
            picEnemy2.Left -= 1

            If picEnemy1.Bounds.IntersectsWith(pnlBorderLeft.Bounds) Or picEnemy2.Bounds.IntersectsWith(pnlBorderLeft.Bounds) Then
                enemyDirection = 2
            End If
        ElseIf enemyDirection = 2 Then
            picEnemy1.Left += 1
            picEnemy2.Left += 1
            If picEnemy1.Bounds.IntersectsWith(pnlBorderRight.Bounds) Or picEnemy2.Bounds.IntersectsWith(pnlBorderRight.Bounds) Then
                enemyDirection = 1
            End If
        End If


        ' Each apple travels 3 pixels per tick for 66 ticks, 198 pixels in all, and is then parked
        ' at Top 0 and hidden. picApple travels left and picApple2 travels right.
        If enemyShoot = True Then
            picApple.Left -= 3
            enemyShotRange += 1
            If enemyShotRange = 66 Then
                enemyShotRange = 0
                enemyShoot = False
                picApple.Top = 0
                picApple.Visible = False
            End If
        End If

        If enemyShoot2 = True Then
            picApple2.Left += 3
            enemyShotRange2 += 1
            If enemyShotRange2 = 66 Then
                enemyShotRange2 = 0
                enemyShoot2 = False
                picApple2.Top = 0
                picApple2.Visible = False
            End If
        End If

        ' A fall only runs from place 2: the player moves 5 pixels down per tick until touching a
        ' wall or picFloor1. A wall landing sets onWall, and either stop sets bananaPlace to 1. A
        ' fall requested from place 1 is dropped at once.
        If movingDown = 1 Then
            If bananaPlace = 2 Then
                picBanana.Top += 5
                onWall = 0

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


        ' A rise mirrors a fall: it only runs from place 1, moves the player 5 pixels up per tick
        ' and stops on a wall or picFloor2 with bananaPlace set to 2.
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

        ' Horizontal steps are My.Settings.speed pixels. lblPlace keeps the bounds from before the
        ' step so the step can be undone: running into a wall while not standing on one restores
        ' those bounds and blocks the move.
        If direction <> 0 Then
            lblPlace.Bounds = picBanana.Bounds
            If direction = 1 Then
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If
            ' A player standing on a wall who walks past its edge resumes the vertical travel that
            ' brought them there. For example, after landing from below with bananaPlace 2, they
            ' get movingUp and bananaPlace 1, so the rise continues toward picFloor2.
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

        ' The shot moves 4 pixels per tick; with a range setting of 50 it ends after 50 ticks, 200
        ' pixels out. Reaching the range, the shield or a wall all end it the same way.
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
            ' The shield sits on one side of its enemy, so a shot arriving from that side ends
            ' here.
            If picShot.Bounds.IntersectsWith(picShield.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Visible = False
                picShot.Top = 0
            End If
            ' First contact with either enemy only raises the shield, placed 10 pixels left of the
            ' first enemy. Any later contact destroys this enemy: it halts the patrol, shows the
            ' explosion image and starts timPepperExplode, which lifts the enemy to Top -100.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                If firstShot = True Then
                    picShield.Left = picEnemy1.Left - 10
                    picShield.BackgroundImage = My.Resources.pickShield
                    picShield.Visible = True
                    firstShot = False
                    enemyShield = 1
                Else
                    picEnemy1.Image = My.Resources.pickBoss1DieHalf2
                    timEnemyShoot.Enabled = False
                    timEnemyShooting.Enabled = False
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    ' Width 17 fits the explosion image; timPepperExplode sets it back to 10.
                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex
                    enemyDirection = 0
                    timPepperExplode.Enabled = True
                    ' Hitting the shielded enemy wins. All positions, timers and state are
                    ' restored to their starting values, the game stops behind lblStart, rewards
                    ' are granted, and the form is hidden while lvlExtraBoss2 is shown.
                    If enemyShield = 1 Then
                        picEnemy1.Top = e1PY
                        picEnemy1.Left = e1PX
                        picEnemy2.Top = e2PY
                        picEnemy2.Left = e2PX
                        ' 106 is the walls' starting Top, which undoes any raising from the arrow
                        ' keys.
                        picWall1.Top = 106
                        picWall2.Top = 106
                        enemyDirection = 1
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
                        ' Start position of the player: place 1, facing right.
                        picBanana.Left = 12
                        picBanana.Top = 295
                        onWall = 0
                        timGame.Enabled = False
                        lblStart.Visible = True
                        picBanana.Image = My.Resources.GBStandDownRight
                        picEnemy1.Image = My.Resources.pickBoss1RightHalf2
                        picEnemy2.Image = My.Resources.pickBoss1RightHalf1
                        animationGravity = 1
                        timBananaThrow.Enabled = False
                        shootingAnimation = False
                        timEnemyShoot.Enabled = False
                        enemyShotRange = 0
                        enemyShoot = False
                        picApple.Top = 0
                        picApple.Visible = False
                        timEnemy2Shoot.Enabled = False
                        timPepperExplode.Enabled = False
                        enemyShotRange2 = 0
                        enemyShoot2 = False
                        picApple2.Top = 0
                        picApple2.Visible = False
                        firstShot = True
                        enemyShield = 0
                        picShield.Top = 0
                        picShield.Visible = False
                        timEnemy2Shooting.Enabled = False
                        picShot.Width = 10
                        ' Each MsgBox blocks until dismissed, so the form switch happens only
                        ' after all the messages are closed.
                        MsgBox("you won!")
                        ' The 5 points are granted only while achDisapear4 is False, which this
                        ' sets; the seed is granted on every win.
                        If My.Settings.achDisapear4 = False Then
                            My.Settings.achDisapear4 = True
                            My.Settings.points += 5
                            MsgBox("you got 5 points!")
                        End If
                        My.Settings.seeds += 1
                        MsgBox("You got 1 seed!")
                        Me.Hide()
                        lvlExtraBoss2.Show()
                    End If
                End If
            End If

            ' Same logic for the second enemy. Its shield is placed against the enemy's right
            ' edge, and timPepperExplode2 handles its removal.
            If picShot.Bounds.IntersectsWith(picEnemy2.Bounds) Then
                If firstShot = True Then
                    picShield.Left = picEnemy2.Right
                    picShield.BackgroundImage = My.Resources.pickShield2
                    picShield.Visible = True
                    firstShot = False
                    enemyShield = 2
                Else
                    picEnemy2.Image = My.Resources.pickBoss1DieHalf1
                    timEnemy2Shoot.Enabled = False
                    timEnemy2Shooting.Enabled = False
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex
                    enemyDirection = 0
                    timPepperExplode2.Enabled = True
                    If enemyShield = 2 Then
                        picEnemy1.Top = e1PY
                        picEnemy1.Left = e1PX
                        picEnemy2.Top = e2PY
                        picEnemy2.Left = e2PX
                        picWall1.Top = 106
                        picWall2.Top = 106
                        enemyDirection = 1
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
                        onWall = 0
                        timGame.Enabled = False
                        lblStart.Visible = True
                        picBanana.Image = My.Resources.GBStandDownRight
                        picEnemy1.Image = My.Resources.pickBoss1RightHalf2
                        picEnemy2.Image = My.Resources.pickBoss1RightHalf1
                        animationGravity = 1
                        timBananaThrow.Enabled = False
                        shootingAnimation = False
                        timEnemyShoot.Enabled = False
                        enemyShotRange = 0
                        enemyShoot = False
                        picApple.Top = 0
                        picApple.Visible = False
                        timEnemy2Shoot.Enabled = False
                        timPepperExplode.Enabled = False
                        enemyShotRange2 = 0
                        enemyShoot2 = False
                        picApple2.Top = 0
                        picApple2.Visible = False
                        firstShot = True
                        enemyShield = 0
                        picShield.Top = 0
                        picShield.Visible = False
                        timPepperExplode2.Enabled = False
                        timEnemyShooting.Enabled = False
                        picShot.Width = 10
                        MsgBox("you won!")
                        If My.Settings.achDisapear4 = False Then
                            My.Settings.achDisapear4 = True
                            My.Settings.points += 5
                            MsgBox("you got 5 points!")
                        End If
                        My.Settings.seeds += 1
                        MsgBox("You got 1 seed!")
                        Me.Hide()
                        lvlExtraBoss2.Show()
                    End If
                End If
            End If


            ' Walls end the shot in the same way as the shield.
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        ' Once raised, the shield is repositioned every tick so it moves with the enemy it guards.
        If firstShot <> True Then
            If enemyShield = 1 Then
                picShield.Left = picEnemy1.Left - 10
                picShield.Top = picEnemy1.Top
            ElseIf enemyShield = 2 Then
                picShield.Left = picEnemy2.Right
                picShield.Top = picEnemy2.Top
            End If
        End If

        ' The seed moves 4 pixels per tick and ends on reaching the range, touching either enemy
        ' or touching a wall. Touching an enemy only removes the seed; this code applies no
        ' damage.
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
            If picSeed.Bounds.IntersectsWith(picWall1.Bounds) Or picSeed.Bounds.IntersectsWith(picWall2.Bounds) Then
                seedRange = 0
                seedDirection = looking
                seedShooting = False
                picSeed.Top = 0
                picSeed.Visible = False
            End If
        End If


        ' Touching either enemy, either apple or picAcid kills the player. The enemy timers are
        ' stopped, and an enemy caught in its shooting pose gets its normal image back. Apples and
        ' the shield are cleared and firstShot is reset, so the next attempt starts with no
        ' shield. timDie restores positions after its interval.
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Or picBanana.Bounds.IntersectsWith(picApple2.Bounds) Or picBanana.Bounds.IntersectsWith(picAcid.Bounds) Then
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            If timEnemyShooting.Enabled = True Then
                picEnemy1.Image = My.Resources.pickBoss1RightHalf2
                timEnemyShooting.Enabled = False
            End If
            If timEnemy2Shooting.Enabled = True Then
                picEnemy2.Image = My.Resources.pickBoss1RightHalf1
                timEnemy2Shooting.Enabled = False
            End If
            enemyShotRange = 0
            enemyShoot = False
            picApple.Top = 0
            picApple.Visible = False
            timEnemy2Shoot.Enabled = False
            enemyShotRange2 = 0
            enemyShoot2 = False
            picApple2.Top = 0
            picApple2.Visible = False
            firstShot = True
            enemyShield = 0
            picShield.Top = 0
            picShield.Visible = False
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

        ' Both helpers are called at the end of every tick, after all movement and collision
        ' handling, including the tick on which the player died.
        achivments(picBanana)
        outOfScreen.autoKill(picBanana, picEnemy1)
    End Sub

    ''' <summary>
    ''' Releasing an arrow stops walking only if it matches the current direction, so releasing Left
    ''' while Right is held changes nothing.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If timGame.Enabled = True Then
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
            ' A seed is fired when W is released, spending one from My.Settings.seeds; with no
            ' seeds left, nothing happens.
            If e.KeyCode = Keys.W Then
                If My.Settings.seeds > 0 Then
                    ' mdlSeed.shooting receives the seed picture, the player and the facing; the
                    ' fields set below then carry its flight through timGame_Tick.
                    mdlSeed.shooting(picSeed, picBanana, looking)
                    seedDirection = looking
                    seedRange = 0
                    seedShooting = True
                    My.Settings.seeds -= 1
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Records the designer positions of both enemies. Every reset restores them from these fields,
    ''' so this must run before any tick.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub


    ''' <summary>
    ''' Starts the frame timer and both enemy firing loops; lblStart is shown again after a win.
    ''' </summary>
    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        timEnemy2Shoot.Enabled = True
        lblStart.Visible = False
    End Sub

    ''' <summary>
    ''' Gray shades give press and hover feedback on the start label.
    ''' </summary>
    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' Settings such as points and seeds are written before End terminates the whole application.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Fires once after a destroying hit on the first enemy. It moves that enemy to Top -100 and
    ''' returns the shot to its normal width and image. It then lets the remaining enemy patrol
    ''' again.
    ''' </summary>
    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        enemyDirection = 1
        timPepperExplode.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes the level and returns to fMenu.
    ''' </summary>
    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        Me.Close()
        fMenu.Show()
    End Sub

    ''' <summary>
    ''' Fires once per throw. It places the shot 20 pixels below the player's top at the leading
    ''' side, 10 pixels in from the right or left edge. It then starts the shot's flight, returns
    ''' the sprite to standing and unlocks input.
    ''' </summary>
    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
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
    ''' Runs once after the death interval. It restores the player, enemies, walls and shot to their
    ''' starting places and restarts play directly, without waiting for lblStart.
    ''' </summary>
    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
        picWall1.Top = 106
        picWall2.Top = 106
        shotRange = 0
        shooting = 0
        picShot.Top = 0
        picShot.Visible = False
        direction = 0
        enemyDirection = 1
        bananaPlace = 1
        movingDown = 0
        movingUp = 0
        shotDirection = 1
        looking = 1
        picBanana.Left = 12
        picBanana.Top = 295
        timPepperExplode.Enabled = False
        timPepperExplode2.Enabled = False
        picShot.Width = 10
        picBanana.Image = My.Resources.GBStandDownRight
        picEnemy1.Image = My.Resources.pickBoss1RightHalf2
        picEnemy2.Image = My.Resources.pickBoss1RightHalf1
        animationGravity = 1
        timBananaThrow.Enabled = False
        shootingAnimation = False
        timDie.Enabled = False
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        timEnemy2Shoot.Enabled = True
    End Sub

    ''' <summary>
    ''' Enemy fire is a two-timer loop: this tick shows the shooting pose and hands over to
    ''' timEnemyShooting, whose tick launches the apple and hands back. Turning both timers off, as
    ''' on death or a win, stops the loop.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickBoss1ShootHalf2
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub


    ''' <summary>
    ''' Launches picApple from the first enemy's left edge, 15 pixels below its top, and restores
    ''' the enemy's normal image.
    ''' </summary>
    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickBoss1RightHalf2
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True

    End Sub

    ''' <summary>
    ''' Launches picApple2 from 10 pixels inside the second enemy's right edge, from where it
    ''' travels right.
    ''' </summary>
    Private Sub timEnemy2Shooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemy2Shooting.Tick
        picApple2.Top = picEnemy2.Top + 15
        picApple2.Left = picEnemy2.Right - 10
        picApple2.Visible = True
        enemyShoot2 = True
        picEnemy2.Image = My.Resources.pickBoss1RightHalf1
        timEnemy2Shooting.Enabled = False
        timEnemy2Shoot.Enabled = True
    End Sub

    ''' <summary>
    ''' First half of the second enemy's firing loop, mirroring timEnemyShoot_Tick.
    ''' </summary>
    Private Sub timEnemy2Shoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemy2Shoot.Tick
        picEnemy2.Image = My.Resources.pickBoss1ShootHalf1
        timEnemy2Shooting.Enabled = True
        timEnemy2Shoot.Enabled = False
    End Sub

    ''' <summary>
    ''' Removes the second enemy after its destroying hit, mirroring timPepperExplode_Tick.
    ''' </summary>
    Private Sub timPepperExplode2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode2.Tick
        picEnemy2.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        enemyDirection = 1
        timPepperExplode2.Enabled = False
    End Sub
End Class
