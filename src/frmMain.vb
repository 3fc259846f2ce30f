' Runs the whole game from one form: GameLoop_Tick moves the player's shot, checks every
' collision, and for the first 35 seconds of BossTimer respawns and drops the enemy copies. After
' that it swaps the enemies for the boss and moves the boss and its shots. Key events move the
' hero and fire the shot by reading key state through the WPF Keyboard class. The Start button
' must run first, since it builds enemyList and starts BossTimer and GameLoop. Taking the boss
' health bar to zero stops the loop, and EndCutScenePlay then closes the form.
Imports System.Windows.Input
Public Class frmMain
    ''' <summary>
    ''' Filled by btnStart_Click with the clones and picEnemy itself, and emptied by btnRetry_Click
    ''' before the form is rebuilt.
    ''' </summary>
    Private enemyList As New List(Of PictureBox)
    ''' <summary>
    ''' Used both as the clone loop bound and as a pixel step for enemy falling, respawn margin and
    ''' hero movement.
    ''' </summary>
    Public Const NUMOFENEMY As Integer = 10
    ''' <summary>
    ''' Level chosen in allowEnemyMove; only 1 has a pattern, and it is set when Start is clicked,
    ''' so enemies stay still until then.
    ''' </summary>
    Dim gILevel As Integer = 0
    ''' <summary>
    ''' Set by any hero hit; the loop keeps running, but each tick only shows and focuses the retry
    ''' button, and the keys no longer move or fire.
    ''' </summary>
    Dim gameOver As Boolean = False
    ''' <summary>
    ''' Times the enemy phase; GameLoop_Tick compares it to 35000 ms to switch to the boss phase.
    ''' </summary>
    Dim BossTimer As New Stopwatch
    ''' <summary>
    ''' Taken from picEnemy's designer position before Start randomizes it, and used as the boss
    ''' spawn point and the reset point for boss shots.
    ''' </summary>
    Dim PicBossStartLocation As Point
    Dim picBoss As New PictureBox
    ''' <summary>
    ''' Hero's designer position, captured at load so the ending starts the walk from the same
    ''' place.
    ''' </summary>
    Dim playerEndCutSceneLocation As Point
    ''' <summary>
    ''' Stays True across retries because the form object is reused, so the opening credits show
    ''' only once.
    ''' </summary>
    Dim isgamerun As Boolean = False

    Private Sub picHero_Click(sender As Object, e As EventArgs) Handles picHero.Click

    End Sub
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Refresh() 'won't work without this, calibrates co-ordinates
        PicBossStartLocation = picEnemy.Location
        picBoss.Location = PicBossStartLocation
        picBoss.Visible = False
        ' The boss is twice the enemy size, 82 by 88 with the designer's 41 by 44 enemy.
        picBoss.Width = picEnemy.Width * 2
        picBoss.Height = picEnemy.Height * 2
        picBoss.SizeMode = PictureBoxSizeMode.StretchImage
        picBoss.Load(IO.Path.Combine(Application.StartupPath, "Assets", "BOSS.png"))

        labelBossWarning.Visible = False
        progBossHealth.Visible = False
        progBossHealth.Value = 100
        picHero.BackColor = Color.Transparent
        picAttack.BackColor = Color.Transparent
        picEnemy.BackColor = Color.Transparent
        picDeath.BackColor = Color.Transparent
        picBatk1.BackColor = Color.Transparent
        picBatk2.BackColor = Color.Transparent
        picEnemy.Visible = False
        picDeath.Visible = False
        picAttack.Visible = False
        playerEndCutSceneLocation = picHero.Location

        ' btnRetry_Click calls this handler again, and this flag keeps the credits from replaying.
        If isgamerun = False Then
            PlayOpeningCredits()
            isgamerun = True
        End If

        ' Focus on Start lets the Space bar, as the button text says, start the game.
        btnStart.Focus()
    End Sub
    Private Sub PlayOpeningCredits()
        Dim openingCredits As New OpenCredits
        ' ShowDialog blocks until the credits form closes, so the game form waits behind it.
        openingCredits.ShowDialog()
    End Sub

    Private Sub GameLoop_Tick(sender As Object, e As EventArgs) Handles GameLoop.Tick
        If gameOver = True Then
            btnRetry.Visible = True
            btnRetry.Focus()
            Return
        End If

        ' The shot is moved before collisions are tested, so hits use this tick's position.
        allowAttackToTravel()
        allowDeath() 'will destroy attack object to destroy enemy or player enemy

        If BossTimer.ElapsedMilliseconds < 35000 Then
            allowRespawn()
            allowEnemyMove(gILevel)
        End If
        If BossTimer.ElapsedMilliseconds > 35000 Then
            ' The first call does the blocking boss entrance; later calls return True at once
            ' because picEnemy is then disabled.
            If disabledEnemy() = True Then
                allowBossAttackToTravel()
                allowBossExAttack()
                allowBossMovement()
            End If
        End If
    End Sub

    Private Sub allowBossMovement()
        ' Moves 8 px right each tick; past the right edge it jumps back by the form width, so it
        ' re-enters from the left, partly off screen.
        picBoss.Left += 8
        If picBoss.Location.X > Me.Width - picBoss.Width Then
            picBoss.Left -= Me.Width
        End If
    End Sub
    Private Sub allowBossReceiveDmg()

    End Sub
    Private Sub allowBossExAttack()
        ' Only one boss shot is in flight at a time. With health above 60 it fires picBatk1; from
        ' 60 down it fires picBatk2, so after 8 hits (100 minus 40) the larger shot takes over.
        If picBatk1.Visible = False AndAlso picBatk2.Visible = False Then
            If progBossHealth.Value <= 60 Then
                picBatk2.Location = picBoss.Location
                picBatk2.Visible = True
            End If
            If progBossHealth.Value > 60 Then
                picBatk1.Location = picBoss.Location
                picBatk1.Visible = True
            End If
        End If
    End Sub
    Private Sub allowBossAttackToTravel()
        ' Boss shots fall 5 px a tick and, once past the hero's top edge, are hidden and put back
        ' at the boss.
        If picBatk1.Visible = True Then
            picBatk1.Top += 5
            If picBatk1.Location.Y > picHero.Location.Y Then
                picBatk1.Location = picBoss.Location
                picBatk1.Visible = False
            End If
        End If
        If picBatk2.Visible = True Then
            picBatk2.Top += 5
            If picBatk2.Location.Y > picHero.Location.Y Then
                picBatk2.Location = picBoss.Location
                picBatk2.Visible = False
            End If
        End If

    End Sub
    Private Function disabledEnemy() As Boolean
        If picEnemy.Enabled = False Then
            Return True
        End If

        ' The enemies are hidden and disabled through the list, which also holds picEnemy, so its
        ' Enabled flag marks the switch as done.
        picBoss.Visible = True

        For Each enemy As PictureBox In enemyList
            enemy.Visible = False
            enemy.Enabled = False
        Next

        picEnemy.Visible = False
        picEnemy.Enabled = False
        Dim warningTimer As New Stopwatch
        warningTimer.Start()
        labelBossWarning.Visible = True
        progBossHealth.Visible = True
        Me.Refresh()
        Me.Controls.Add(picBoss)
        labelBossWarning.Visible = True
        progBossHealth.Visible = True
        ' Blocks the UI thread. About every second the boss drops 3 px and the stopwatch restarts,
        ' so the 5000 ms limit is never reached. The loop ends when the boss is more than 50 px
        ' below its start: from Y 12 that is Y 63, 17 steps, about 17 seconds. Me.Refresh only
        ' repaints, so input is not handled meanwhile.
        While warningTimer.ElapsedMilliseconds < 5000
            If warningTimer.ElapsedMilliseconds > 1000 Then
                Me.Refresh()
                ' Mono's Refresh paints only the form itself, so each child is painted too.
                For Each c As Control In Controls : c.Update() : Next
                'tracks BOSS position
                picBoss.Top += 3
                warningTimer.Restart()
                If picBoss.Location.Y > PicBossStartLocation.Y + 50 Then
                    Exit While
                End If
            End If
        End While

        Me.Controls.Add(picBoss)
        labelBossWarning.Visible = False

        Return True
    End Function
    ''' <summary>
    ''' Only level 1 moves enemies; any other value leaves them in place.
    ''' </summary>
    Private Sub allowEnemyMove(level As Integer)
        If level = 1 Then
            playLvl1Pat()
        End If

    End Sub

    Private Sub playLvl1Pat()
        For Each enemy As PictureBox In enemyList
            If enemy.Visible Then
                ' Enemies fall 10 px per tick.
                enemy.Top += NUMOFENEMY
            End If
        Next
    End Sub

    ''' <summary>
    ''' An enemy is respawned when killed (hidden) or once it is more than 10 px below the hero's
    ''' top. Random spots span the container's size but start at the form's origin: X 0 to 735 and Y
    ''' 0 to 205 with the designer sizes.
    ''' </summary>
    Private Sub allowRespawn()
        For Each enemy As PictureBox In enemyList
            If enemy.Visible = False Then
                Randomize()
                Dim iRandomX = CInt((respawnContainer.Width - enemy.Width) * Rnd())
                Randomize()
                Dim iRandomY = CInt((respawnContainer.Height - enemy.Height) * Rnd())
                enemy.Location = New Point(iRandomX, iRandomY)
                enemy.Visible = True
            ElseIf enemy.Location.Y > picHero.Location.Y + NUMOFENEMY Then
                Randomize()
                Dim iRandomX = CInt((respawnContainer.Width - enemy.Width) * Rnd())
                Randomize()
                Dim iRandomY = CInt((respawnContainer.Height - enemy.Height) * Rnd())
                enemy.Location = New Point(iRandomX, iRandomY)
                enemy.Visible = True
            End If
        Next
    End Sub
    Private Sub allowDeath()
        For Each enemy As PictureBox In enemyList
            If enemy.Visible Then
                'attack animation
                Dim attackRect As Rectangle
                attackRect.Location = picAttack.Location
                attackRect.Size = picAttack.Size

                'enemy animation
                Dim enemyRect As Rectangle
                enemyRect.Location = enemy.Location
                enemyRect.Size = enemy.Size
                If CheckCollision(attackRect, enemyRect) Then
                    'enemy is destroyed
                    enemy.Visible = False
                    'enemy death animation
                    picDeath.Location = enemy.Location
                    picDeath.BringToFront()
                    picDeath.Visible = True
                End If
                'hero animation
                Dim heroRect As Rectangle
                heroRect.Location = picHero.Location
                heroRect.Size = picHero.Size
                If CheckCollision(enemyRect, heroRect) Then
                    'HERO is destroyed
                    picHero.Visible = False
                    'enemy death animation
                    picDeath.Location = enemy.Location
                    picDeath.BringToFront()
                    picDeath.Visible = True
                    gameOver = True
                End If
            End If
        Next

        'End game sequence
        Dim heroAttackRect As Rectangle
        heroAttackRect.Location = picAttack.Location
        heroAttackRect.Size = picAttack.Size
        Dim bossRect As Rectangle
        bossRect.Location = picBoss.Location
        bossRect.Size = picBoss.Size
        ' The boss loses 5 health on every tick the shot overlaps it, not once per shot. It falls
        ' to 0 after 20 such ticks, and the equality test then ends the game.
        If CheckCollision(heroAttackRect, bossRect) Then
            If picBoss.Visible = True Then
                'enemy death animation
                picDeath.Location = picBoss.Location
                picDeath.BringToFront()
                picDeath.Visible = True
                progBossHealth.Value -= 5
                If progBossHealth.Value = 0 Then
                    GameLoop.Stop()
                    EndCutScenePlay()
                End If
            End If
        End If

        Dim ExAttack1Rect As Rectangle
        Dim ExAttack2Rect As Rectangle
        Dim heroRect2 As Rectangle

        ' Both boss shots are tested whenever either one is visible, using their current bounds.
        If picBatk1.Visible = True Or picBatk2.Visible = True Then
            'attack animation
            ExAttack1Rect.Location = picBatk1.Location
            ExAttack1Rect.Size = picBatk1.Size
            ExAttack2Rect.Location = picBatk2.Location
            ExAttack2Rect.Size = picBatk2.Size

            'hero rectangle
            heroRect2.Location = picHero.Location
            heroRect2.Size = picHero.Size
            If CheckCollision(ExAttack1Rect, heroRect2) Or CheckCollision(ExAttack2Rect, heroRect2) Then
                'HERO is destroyed
                picHero.Visible = False
                'enemy death animation
                picDeath.Location = picHero.Location
                picDeath.BringToFront()
                picDeath.Visible = True
                gameOver = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocking cutscene: the hero steps up 8 px every 300 ms until it meets the door. From Y 396
    ''' the door's bottom at 59 needs 43 steps, about 13 seconds, before the form closes.
    ''' </summary>
    Private Sub EndCutScenePlay()
        'will play ending cutscene of player walking then playing some sound
        Dim movedoorCutScene As New Stopwatch
        picHero.Location = playerEndCutSceneLocation
        picHero.Refresh()

        'door is shown
        lblEndingDoor.Visible = True
        lblEndingDoor.Refresh()

        picBatk2.Visible = False
        picBatk1.Visible = False
        picBoss.Visible = False
        picAttack.Visible = False
        picDeath.Visible = False
        progBossHealth.Visible = False
        Me.Refresh()
        While Not (picHero.Bounds.IntersectsWith(lblEndingDoor.Bounds))
            Me.Refresh()
            ' Start does nothing on a running stopwatch, so only Restart resets the 300 ms
            ' interval.
            movedoorCutScene.Start()
            If movedoorCutScene.ElapsedMilliseconds > 300 Then
                picHero.Top -= 8
                movedoorCutScene.Restart()
            End If
        End While
        picHero.Visible = False
        lblEndingDoor.Visible = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rectangle.IntersectsWith needs a real overlap; rectangles that only share an edge do not
    ''' collide.
    ''' </summary>
    Private Function CheckCollision(attackrect As Rectangle, enemyrect As Rectangle) As Boolean
        Return attackrect.IntersectsWith(enemyrect)
    End Function

    Private Sub allowAttackToTravel()
        If picAttack.Visible = True Then
            ' The shot climbs 35 px per tick. The death sprite is hidden only when the shot leaves
            ' the top, so an explosion stays shown until then.
            picAttack.Top -= 35
            If picAttack.Location.Y < 0 Then
                picAttack.Visible = False
                picDeath.Visible = False
            End If
        End If
    End Sub

    Private Sub allowPlayerAttack()
        ' Only one player shot exists; Space is ignored while it is visible.
        If picAttack.Visible = False Then
            If (Keyboard.GetKeyStates(Key.Space) And KeyStates.Down) > 0 Then
                picAttack.Location = picHero.Location
                picAttack.Visible = True
            End If
        End If
    End Sub
    Private Sub allowPlayerMove()
        ' Each key-down moves 26 px (6 plus 10 plus 10), bounded before the move. Speed follows
        ' the keyboard repeat rate, not the timer.
        If (Keyboard.GetKeyStates(Key.Right) And KeyStates.Down) > 0 Then
            If picHero.Left <= Me.Width - (picHero.Width + 30) Then
                picHero.Left += 6
                picHero.Left += NUMOFENEMY
                picHero.Left += NUMOFENEMY
            End If
        End If

        If (Keyboard.GetKeyStates(Key.Left) And KeyStates.Down) > 0 Then
            If picHero.Location.X >= 5 Then
                picHero.Left -= 6
                picHero.Left -= NUMOFENEMY
                picHero.Left -= NUMOFENEMY
            End If
        End If

    End Sub

    Private Sub enemyMove_Tick(sender As Object, e As EventArgs) Handles enemyMove.Tick

    End Sub




    Private Sub frmMain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If gameOver Then Return
        ' Mono raises no PreviewKeyDown on a form, so the shot is fired here too; on Windows the
        ' preview has already fired it and this call finds the shot visible.
        allowPlayerAttack()
        allowPlayerMove()
    End Sub

    Private Sub frmMain_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        If gameOver Then Return
        ' Runs on any key's preview, but it fires only while Space is down.
        allowPlayerAttack()
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        'removes the start button
        BossTimer.Start()
        btnStart.Visible = False
        'enemy start phase
        picEnemy.Visible = True
        picHero.BackColor = Color.Transparent
        picAttack.BackColor = Color.Transparent
        picEnemy.BackColor = Color.Transparent
        picDeath.BackColor = Color.Transparent
        picDeath.Visible = False
        'attack start
        picAttack.Visible = False


        'making a list
        For counter As Integer = 0 To NUMOFENEMY
            Dim p = New PictureBox()
            p.Image = picEnemy.Image
            p.Size = picEnemy.Size
            p.SizeMode = picEnemy.SizeMode
            p.Location = picEnemy.Location
            p.BackColor = Color.Transparent

            Me.Controls.Add(p)

            'add the Picturebox to the list
            enemyList.Add(p)
        Next
        'add the original enemy picturebox
        enemyList.Add(picEnemy)

        'loop through list and give the random positions
        For Each enemy As PictureBox In enemyList
            Randomize()
            Dim iRandomX = CInt((respawnContainer.Width - enemy.Width) * Rnd())
            Randomize()
            Dim iRandomY = CInt((respawnContainer.Height - enemy.Height) * Rnd())
            enemy.Location = New Point(iRandomX, iRandomY)
            enemy.Visible = True
        Next
        ' KeyPreview lets the form's key handlers run even while a child control has focus.
        KeyPreview = True
        ' Asks for 1 ms, so the loop ticks as fast as the Forms timer allows.
        GameLoop.Interval = 1
        GameLoop.Start()
        gILevel = 1
        ' Focus moves off the hidden Start button so the keys reach the form handlers.
        Me.Focus()
    End Sub

    Private Sub btnRetry_Click(sender As Object, e As EventArgs) Handles btnRetry.Click
        BossTimer.Reset()
        'disable the timer
        GameLoop.Stop()
        'Clear list
        enemyList.Clear()
        gameOver = False

        ' Removes all controls, picBoss too, and disposes all but picBoss; InitializeComponent
        ' recreates the designer controls, and the load handler resets picBoss and skips the credits.
        Dim removed(Me.Controls.Count - 1) As Control
        Me.Controls.CopyTo(removed, 0)
        Me.Controls.Clear()
        For Each c As Control In removed
            If c IsNot picBoss Then c.Dispose()
        Next
        Me.InitializeComponent()

        frmMain_Load(e, e)


    End Sub
End Class
