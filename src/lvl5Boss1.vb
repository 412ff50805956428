''' <summary>
''' Runs a boss level with two boss halves, driven by timers. Each timGame tick moves the bosses
''' between the border panels, flies the apples, peppers and seeds, moves the banana across and
''' between floors, and checks hits. The key handlers only set flags and sprites, and the next tick
''' acts on them. Each boss half has its own pair of timers that take turns: one shows a shooting
''' sprite, the other throws an apple and hands control back. The first pepper to hit a half puts a
''' shield on it, and a later pepper on that shielded half wins the level; dying runs timDie, which
''' resets the board and restarts play.
''' </summary>
Public Class lvl5Boss1
    ''' <summary>
    ''' 1 moves both boss halves left and 2 moves them right, flipping when either touches a border
    ''' panel. 0, set on a pepper hit, stops them until timPepperExplode or timPepperExplode2 sets 1
    ''' again.
    ''' </summary>
    Dim enemyDirection As Integer = 1
    ''' <summary>
    ''' 1 while the banana is rising to the other floor. It is cleared on reaching a floor or a
    ''' wall, or at once if bananaPlace is not 1.
    ''' </summary>
    Dim movingUp As Integer = 0
    ''' <summary>
    ''' 1 while the banana is dropping. It only takes effect when bananaPlace is 2.
    ''' </summary>
    Dim movingDown As Integer = 0
    ''' <summary>
    ''' Horizontal walk state: 0 standing, 1 walking right, 2 walking left. KeyUp sets it back to 0
    ''' only for the arrow that set it.
    ''' </summary>
    Dim direction As Integer = 0
    ''' <summary>
    ''' 1 is the floor the banana starts on (Top 295) and 2 is the other one. A rise starts only
    ''' from 1 and a drop only from 2.
    ''' </summary>
    Dim bananaPlace As Integer = 1
    ''' <summary>
    ''' 1 while a pepper is in flight. Only one pepper can be out at a time because timBananaThrow
    ''' reuses picShot.
    ''' </summary>
    Dim shooting As Integer = 0
    ''' <summary>
    ''' Ticks since the pepper left. At 4 pixels a tick, a My.Settings.range of 50 lets it travel
    ''' 200 pixels before it vanishes.
    ''' </summary>
    Dim shotRange As Integer = 0
    ''' <summary>
    ''' Start positions of both boss halves, read once on Load and written back on every death and
    ''' win.
    ''' </summary>
    Dim e1PX As Integer
    Dim e1PY As Integer
    ''' <summary>
    ''' Pepper travel direction, 1 right and 2 left. The arrow keys only change it while no pepper
    ''' is flying, so a pepper keeps its course.
    ''' </summary>
    Dim shotDirection As Integer = 1
    ''' <summary>
    ''' Last direction faced, 1 right and 2 left. It outlives direction so standing, throwing and
    ''' dying sprites still face the right way.
    ''' </summary>
    Dim looking As Integer = 1
    Dim myPosX As Integer
    Dim myPosY As Integer
    ''' <summary>
    ''' 1 when a floor change stopped against picWall1 or picWall2. The banana then clings to the
    ''' wall and can walk through it.
    ''' </summary>
    Dim onWall As Integer = 0
    ''' <summary>
    ''' Which way the banana hangs: 1 picks the Down sprites, 2 the Up sprites. It is set by the
    ''' last Up or Down key.
    ''' </summary>
    Dim animationGravity As Integer = 1
    ''' <summary>
    ''' True from Space until timBananaThrow ticks. Arrow keys and another throw are ignored
    ''' meanwhile.
    ''' </summary>
    Dim shootingAnimation As Boolean
    ''' <summary>
    ''' enemyShoot and enemyShotRange track the first boss half's apple, which is launched by
    ''' timEnemyShooting.
    ''' </summary>
    Dim enemyShoot As Boolean
    Dim enemyShotRange As Integer
    Dim e2PX As Integer
    Dim e2PY As Integer
    ''' <summary>
    ''' Seed shot state, run like the pepper but with its own picture, counter and direction, so
    ''' both can be out together.
    ''' </summary>
    Dim seedShooting As Boolean = False
    Dim seedRange As Integer = 0
    Dim seedDirection As Integer = 1
    Dim enemyShoot2 As Boolean
    Dim enemyShotRange2 As Integer
    ''' <summary>
    ''' True until a pepper first touches either boss half. That first hit only places the shield.
    ''' </summary>
    Dim firstShot As Boolean = True
    ''' <summary>
    ''' 0 means no shield, 1 means the shield is on the left of picEnemy1, and 2 means it is on the
    ''' right of picEnemy2.
    ''' </summary>
    Dim enemyShield As Integer

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys do nothing while the game timer is stopped, for example before Start is clicked,
        ' during the death pause and after a win.
        If timGame.Enabled = True Then
            Select Case e.KeyCode
                Case Keys.Up
                    ' A floor change cannot be reversed midway: Up is refused while movingDown is
                    ' 1. The sprite is picked from whether the banana is standing, and from
                    ' looking or direction.
                    If shootingAnimation = False Then
                        If movingDown <> 1 Then
                            movingUp = 1
                            ' Switching to the Up sprite set at once keeps the walk, stand and
                            ' throw images matched to the new floor.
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
                            ' Dropping puts the banana back on the Down sprite set.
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
                        ' The walking sprite is only swapped when the banana was standing or
                        ' walking the other way, so holding the key does not reset the image each
                        ' repeat.
                        If direction = 0 Or direction = 1 Then
                            If animationGravity = 1 Then
                                picBanana.Image = My.Resources.GBMoveDownLeft
                            ElseIf animationGravity = 2 Then
                                picBanana.Image = My.Resources.GBMoveUpLeft
                            End If
                        End If
                        direction = 2
                        ' A pepper or seed already flying keeps its direction; only a new one
                        ' picks up this facing.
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
                    ' A throw is refused while the pepper still overlaps the first boss half,
                    ' which happens during its explosion frame.
                    If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                    Else
                        If timGame.Enabled = True Then
                            If shootingAnimation = False Then
                                ' Throwing stops the walk, shows a throw sprite and leaves the
                                ' launch to timBananaThrow, so picShot appears one timer interval
                                ' later.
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

    Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick

        'set enemy1 direction bounds
        If enemyDirection = 1 Then
            ' Both halves move together one pixel a tick, and whichever touches a border first
            ' turns them both.
            picEnemy1.Left -= 1
            picEnemy2.Left -= 1
            If (picEnemy1.Bounds.IntersectsWith(pnlBorderLeft.Bounds)) Or (picEnemy2.Bounds.IntersectsWith(pnlBorderLeft.Bounds)) Then
                enemyDirection = 2
            End If
        ElseIf enemyDirection = 2 Then
            picEnemy1.Left += 1
            picEnemy2.Left += 1
            If (picEnemy1.Bounds.IntersectsWith(pnlBorderRight.Bounds)) Or (picEnemy2.Bounds.IntersectsWith(pnlBorderRight.Bounds)) Then
                enemyDirection = 1
            End If
        End If

        ' Apples fly at 3 pixels a tick for 66 ticks, 198 pixels in all. The first half's apple
        ' goes left, the second's right, and each is then parked at Top 0 and hidden.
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

        If movingDown = 1 Then
            'move down to the second floor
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
                ' A drop asked for while already on floor 1 is cancelled on the first tick.
                movingDown = 0
            End If
        End If

        If movingUp = 1 Then
            'move up to the second floor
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

        If direction <> 0 Then 'make sure the banana stops if your not pressing the button
            ' lblPlace is an invisible bookmark of the last bounds, so a step into a wall can be
            ' undone.
            lblPlace.Bounds = picBanana.Bounds  'this will allow to keep track on where the banana is going to move to
            If direction = 1 Then
                ' My.Settings.speed is the number of pixels moved per tick. A speed of 3 moves the
                ' banana 3 pixels each timGame tick while an arrow is held.
                picBanana.Left += My.Settings.speed
            ElseIf direction = 2 Then
                picBanana.Left -= My.Settings.speed
            End If
            If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then 'if you run into a wall not on the bottom floor go back to it's last place
                ' On a floor a wall blocks the step. When clinging to a wall (onWall 1), the step
                ' is allowed so the banana can slide off it.
                If onWall = 0 Then
                    picBanana.Bounds = lblPlace.Bounds
                End If
            End If
            ' Leaving the wall resumes the interrupted floor change. A rise that stuck set
            ' bananaPlace 2, so here movingUp becomes 1 and bananaPlace returns to 1, and the next
            ' tick keeps rising.
            If onWall = 1 Then
                If picBanana.Bounds.IntersectsWith(picWall1.Bounds) Or picBanana.Bounds.IntersectsWith(picWall2.Bounds) Then
                Else
                    If bananaPlace = 1 Then 'move down to the second floor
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

        'bannana shooting
        If shooting = 1 Then
            ' The pepper moves 4 pixels a tick. Running out of range, hitting the shield or
            ' hitting a wall all stop it the same way: counter zeroed, direction reset to looking,
            ' picture parked at Top 0 and hidden.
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
            If picShot.Bounds.IntersectsWith(picShield.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Visible = False
                picShot.Top = 0
            End If

            ' The first contact with either half only places the shield beside that half. Later
            ' contacts swap in the explosion image and halt the bosses.
            If picShot.Bounds.IntersectsWith(picEnemy1.Bounds) Then
                If firstShot = True Then
                    picShield.Left = picEnemy1.Left - 10
                    picShield.BackgroundImage = My.Resources.pickShield
                    picShield.Visible = True
                    firstShot = False
                    enemyShield = 1
                Else
                    ' This half stops shooting, and timPepperExplode will move it to Top -100 and
                    ' restart boss movement. That only matters when the shield is on the other
                    ' half.
                    picEnemy1.Image = My.Resources.pickBoss1DieHalf2
                    timEnemyShoot.Enabled = False
                    timEnemyShooting.Enabled = False
                    shotRange = 0
                    shotDirection = looking
                    shooting = 0
                    picShot.Width = 17
                    picShot.Image = My.Resources.r_h_c_p_ex
                    enemyDirection = 0
                    timPepperExplode.Enabled = True
                    ' A hit on the half that carries the shield wins. Everything is reset here as
                    ' in timDie, but timGame stays stopped and lblStart is shown again.
                    If enemyShield = 1 Then
                        picShot.Width = 10
                        picShot.Image = My.Resources.r_h_c_p_s
                        picEnemy1.Top = e1PY
                        picEnemy1.Left = e1PX
                        picEnemy2.Top = e2PY
                        picEnemy2.Left = e2PX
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
                        MsgBox("you won!")
                        ' The 5 points are given only the first time this achievement flag is
                        ' false. They are kept through My.Settings.
                        If My.Settings.achDisapear4 = False Then
                            My.Settings.achDisapear4 = True
                            My.Settings.points += 5
                            MsgBox("you got 5 points!")
                        End If
                        Me.Hide()
                        frmMessage2.Show()
                        ' Passes the fourth character of the form's Name plus one to
                        ' mdlLevel.update.
                        mdlLevel.update(Mid(Me.Name, 4, 1) + 1)
                    End If
                End If
            End If
            ' Same rules for the second half. Its shield goes to the right of picEnemy2, and its
            ' explosion uses timPepperExplode2.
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
                        picShot.Width = 10
                        picShot.Image = My.Resources.r_h_c_p_s
                        picEnemy1.Top = e1PY
                        picEnemy1.Left = e1PX
                        picEnemy2.Top = e2PY
                        picEnemy2.Left = e2PX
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
                        MsgBox("you won!")
                        If My.Settings.achDisapear4 = False Then
                            My.Settings.achDisapear4 = True
                            My.Settings.points += 5
                            MsgBox("you got 5 points!")
                        End If
                        Me.Hide()
                        frmMessage2.Show()
                        mdlLevel.update(Mid(Me.Name, 4, 1) + 1)
                    End If
                End If
            End If
            ' Walls absorb the pepper whether or not the banana is clinging to one.
            If picShot.Bounds.IntersectsWith(picWall1.Bounds) Or picShot.Bounds.IntersectsWith(picWall2.Bounds) Then
                shotRange = 0
                shotDirection = looking
                shooting = 0
                picShot.Top = 0
                picShot.Visible = False
            End If
        End If

        ' Once placed, the shield follows its boss half every tick, sitting 10 pixels left of
        ' picEnemy1 or against picEnemy2's right edge.
        If firstShot = False Then
            If enemyShield = 1 Then
                picShield.Left = picEnemy1.Left - 10
                picShield.Top = picEnemy1.Top
            ElseIf enemyShield = 2 Then
                picShield.Left = picEnemy2.Right
                picShield.Top = picEnemy2.Top
            End If
        End If

        ' Seeds use the same range setting and 4-pixel step as the pepper. Here they only vanish
        ' on hitting a boss half or a wall; they never place the shield or hurt anything.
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

        'if banana hits enemey or apple hits thespiun it dies
        If picBanana.Bounds.IntersectsWith(picEnemy1.Bounds) Or picBanana.Bounds.IntersectsWith(picApple.Bounds) Or picBanana.Bounds.IntersectsWith(picEnemy2.Bounds) Or picBanana.Bounds.IntersectsWith(picApple2.Bounds) Or picBanana.Bounds.IntersectsWith(picAcid.Bounds) Then
            ' Stopping timGame first freezes all movement and makes the keys ignored until timDie
            ' restarts play.
            timGame.Enabled = False
            timBananaThrow.Enabled = False
            timEnemyShoot.Enabled = False
            ' If a half was caught mid-throw, its idle sprite is put back and its launch timer is
            ' stopped so no apple appears after the death.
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
            ' The shield is removed on death, so the next life starts again with the first hit
            ' only placing the shield.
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

            ' timDie does the full reset on its first tick. Until then the die sprite stays on
            ' screen.
            timDie.Enabled = True

        End If

        'check achivments
        achivments(picBanana)
        'if the banana sets outside a half eliment of the screen then kill it
        autoKill(picBanana, picEnemy1)
    End Sub

    ''' <summary>
    ''' Walking stops on key release, and only if the released arrow matches the current direction.
    ''' Releasing Left while walking right keeps the banana going.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'this makes the banana stop if you release the buttons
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
            If e.KeyCode = Keys.W Then
                If My.Settings.seeds > 0 Then
                    ' A seed is fired on release of W only while the stored seed count is
                    ' positive. Each shot costs one seed from My.Settings.
                    mdlSeed.shooting(picSeed, picBanana, looking)
                    seedRange = 0
                    seedDirection = looking
                    seedShooting = True
                    My.Settings.seeds -= 1
                End If
            End If
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These saved positions are what timDie and the win branches move the bosses back to, so
        ' they must be read before any tick moves them.
        e1PX = picEnemy1.Left
        e1PY = picEnemy1.Top
        e2PX = picEnemy2.Left
        e2PY = picEnemy2.Top

        Me.StartPosition = FormStartPosition.WindowsDefaultLocation

        picApple.Image = My.Resources.pickAppleInTheAir
    End Sub

    Private Sub lblStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click
        ' Starting the game also starts both shooting cycles. Each boss half then alternates
        ' between its two timers on its own.
        timGame.Enabled = True
        timEnemyShoot.Enabled = True
        timEnemy2Shoot.Enabled = True
        lblStart.Visible = False
    End Sub

    Private Sub lblStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStart.MouseDown
        ' Gray when pressed, light gray on hover, dark gray once the pointer leaves.
        lblStart.BackColor = Color.Gray
    End Sub

    Private Sub lblStart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseEnter
        lblStart.BackColor = Color.LightGray
    End Sub

    Private Sub lblStart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.MouseLeave
        lblStart.BackColor = Color.DarkGray
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' Settings such as points, seeds and achievements are saved before End stops the whole
        ' application.
        My.Settings.Save()
        End
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub timPepperExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode.Tick
        ' Moving the half to Top -100 takes it off the screen, so neither it nor its apple can
        ' touch the banana. The pepper is shrunk back to width 10 and the bosses move again.
        picEnemy1.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        enemyDirection = 1
        timPepperExplode.Enabled = False
    End Sub

    Private Sub lblBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBack.Click
        ' Closes this level and shows fMenu.
        Me.Close()
        fMenu.Show()
    End Sub

    Private Sub timBananaThrow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timBananaThrow.Tick
        ' Launches the pepper a set time after Space. It starts 20 pixels below the banana's top
        ' and 10 pixels inside its leading edge, so it leaves from the hand the banana faces.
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
        ' Takes the banana out of its throw sprite into the standing one for the current facing
        ' and floor.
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
        ' A one-shot timer: it turns itself off and frees input again.
        timBananaThrow.Enabled = False
        shootingAnimation = False
    End Sub

    Private Sub timDie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDie.Tick
        ' Resets the banana to 12, 295 on floor 1 facing right, puts both bosses back at their
        ' Load positions and restarts them moving left. Play then resumes at once without the
        ' Start label.
        picEnemy1.Top = e1PY
        picEnemy1.Left = e1PX
        picEnemy2.Top = e2PY
        picEnemy2.Left = e2PX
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
        ' Both explosion timers are stopped so a pending one cannot send a boss off screen after
        ' the reset.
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
    ''' First half of the first boss half's cycle: show the throwing sprite, then hand off to
    ''' timEnemyShooting. Each timer disables itself, so only one of the pair runs at a time.
    ''' </summary>
    Private Sub timEnemyShoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShoot.Tick
        picEnemy1.Image = My.Resources.pickBoss1ShootHalf2
        timEnemyShooting.Enabled = True
        timEnemyShoot.Enabled = False
    End Sub

    Private Sub timEnemyShooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemyShooting.Tick
        ' The apple starts 15 pixels below the half's top at its left edge, matching the leftward
        ' flight in timGame.
        picApple.Top = picEnemy1.Top + 15
        picApple.Left = picEnemy1.Left
        picApple.Visible = True
        enemyShoot = True
        picEnemy1.Image = My.Resources.pickBoss1RightHalf2
        timEnemyShooting.Enabled = False
        timEnemyShoot.Enabled = True
    End Sub

    Private Sub timEnemy2Shooting_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemy2Shooting.Tick
        ' The second half's apple starts 10 pixels inside its right edge because it flies right.
        picApple2.Top = picEnemy2.Top + 15
        picApple2.Left = picEnemy2.Right - 10
        picApple2.Visible = True
        enemyShoot2 = True
        picEnemy2.Image = My.Resources.pickBoss1RightHalf1
        timEnemy2Shooting.Enabled = False
        timEnemy2Shoot.Enabled = True
    End Sub

    Private Sub timEnemy2Shoot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEnemy2Shoot.Tick
        ' Same two-step cycle as the first half, with this half's own throwing sprite.
        picEnemy2.Image = My.Resources.pickBoss1ShootHalf1
        timEnemy2Shooting.Enabled = True
        timEnemy2Shoot.Enabled = False
    End Sub

    Private Sub timPepperExplode2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timPepperExplode2.Tick
        ' Removes the second half just as timPepperExplode removes the first: off screen at Top
        ' -100, with the pepper restored and the bosses moving again.
        picEnemy2.Top = -100
        picShot.Visible = False
        picShot.Width = 10
        picShot.Top = 0
        picShot.Image = My.Resources.r_h_c_p_s
        enemyDirection = 1
        timPepperExplode2.Enabled = False
    End Sub
End Class
