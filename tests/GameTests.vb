' One test for each job of the game, then the rules that the jobs rest on.
Module GameTests
    ''' <summary>
    ''' Launches the built game under mono and polls xdotool, whose search exits with 0 once a
    ''' visible window carries the game's title, for up to 30 s; the clock starts before launch, so
    ''' the elapsed time covers the credits.
    ''' </summary>
    Public Sub StartsProgramAfterCredits()
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GetToTheSuperBoss.exe")
        Dim clock = Stopwatch.StartNew()
        Using program = Process.Start("mono", """" & exe & """")
            Try
                Dim shown = Pump(30000, Function() Xdo($"search --onlyvisible --name ""{Title}""") = 0)
                Check(shown, "the game window did not show")
                ' The credits fade in for about 2.5 s and stay 5 s before the game shows.
                Check(clock.ElapsedMilliseconds > 7000, "the game showed before the credits ran")
                Check(Not program.HasExited, "the program ended")
            Finally
                ' The kill sits in Finally so the game process is ended even when a Check throws.
                program.Kill()
            End Try
        End Using
    End Sub

    Public Sub StartGame()
        Dim game = StartedGame(keepLoop:=True)
        Dim enemyList = Enemies(game)
        ' The count of 12 includes the designer's picEnemy itself, which must be one of the list.
        Check(enemyList.Count = 12 AndAlso enemyList.Contains(game.picEnemy), "Start made " & enemyList.Count & " enemies")
        Check(game.GameLoop.Enabled, "GameLoop is not running")
        Dim first = enemyList(0)
        Dim top = first.Top
        ' The enemies move only while Pump's DoEvents lets GameLoop ticks run, so this waits up to
        ' 2 s for the first enemy's Top to change.
        Check(Pump(2000, Function() first.Top <> top), "the enemies do not fall")
    End Sub

    Public Sub Move()
        Dim game = StartedGame()
        ' With the enemies parked, nothing can hit the hero while a key is held.
        ParkEnemies(game)
        Dim left = game.picHero.Left
        Hold("Right")
        Dim moved = game.picHero.Left - left
        ' Each step is 26 px, but the 200 ms hold can yield any number of steps, so only a
        ' positive whole multiple is required.
        Check(moved > 0 AndAlso moved Mod 26 = 0, "holding Right moved the hero " & moved & " px")
        left = game.picHero.Left
        Hold("Left")
        moved = left - game.picHero.Left
        Check(moved > 0 AndAlso moved Mod 26 = 0, "holding Left moved the hero " & moved & " px")
    End Sub

    Public Sub Fire()
        Dim game = StartedGame()
        ParkEnemies(game)
        Hold("space")
        ' The Start button is hidden by now, so an unchanged count of 12 shows that Space fired a
        ' shot rather than starting the game a second time.
        Check(Enemies(game).Count = 12, "Space started the game again")
        Check(game.picAttack.Visible AndAlso game.picAttack.Location = game.picHero.Location, "Space fired no shot from the hero")
        Dim target = Enemies(game)(0)
        ' The target stands 60 px above the hero, in the column the shot climbs.
        target.Location = New Point(game.picHero.Left, game.picHero.Top - 60)
        CallMethod(game, "allowAttackToTravel")
        Check(game.picAttack.Top = game.picHero.Top - 35, "the shot did not climb 35 px")
        ' The shot is now 35 px above the hero and 25 px below the target's top, and this
        ' collision pass must count that as a hit.
        CallMethod(game, "allowDeath")
        Check(Not target.Visible, "the shot did not kill the enemy")
        Check(game.picDeath.Visible AndAlso game.picDeath.Location = target.Location, "no death sprite where the enemy was")
    End Sub

    Public Sub GameOver()
        Dim game = StartedGame(keepLoop:=True)
        ' The loop keeps running with the hero in place, so falling enemies are given up to 20 s
        ' to reach it.
        Check(Pump(20000, Function() game.btnRetry.Visible), "no enemy ended the game")
        Check(Not game.picHero.Visible AndAlso game.btnRetry.Focused, "the hero is shown or Retry has no focus")
        ' After the hit the game stands still and the dead hero takes no keys.
        Dim enemy = Enemies(game)(0), top = enemy.Top, left = game.picHero.Left
        Hold("Right")
        Check(enemy.Top = top AndAlso game.picHero.Left = left, "the game ran on after the hero was hit")

        ' A boss shot meeting the hero ends the game too.
        game.Dispose()
        game = StartedGame()
        ParkEnemies(game)
        ' The loop is stopped and the enemies are parked, so only the boss shot laid on the hero
        ' can end this game.
        game.picBatk1.Location = game.picHero.Location
        game.picBatk1.Visible = True
        CallMethod(game, "allowDeath")
        Check(GetField(Of Boolean)(game, "gameOver") AndAlso Not game.picHero.Visible, "the boss shot did not end the game")
    End Sub

    Public Sub Retry()
        Dim game = StartedGame(keepLoop:=True)
        Check(Pump(20000, Function() game.btnRetry.Visible), "the game did not end")
        ' Holds one enemy of the ended game so its disposal can be checked after Retry.
        Dim clone = Enemies(game)(0)
        ' GameOver shows that Retry holds the focus at this point, so this Space press goes to
        ' Retry.
        Press("space")
        Check(clone.IsDisposed, "Retry left the last game's enemies undisposed")
        Check(game.btnStart.Visible AndAlso Not game.btnRetry.Visible AndAlso game.picHero.Visible, "Retry did not rebuild the form")
        Check(Enemies(game).Count = 0 AndAlso Not game.GameLoop.Enabled, "Retry left the last game running")
        Check(Not Application.OpenForms.OfType(Of OpenCredits).Any(), "Retry replayed the credits")
        ' This press reaches the Start button that Retry has shown again.
        Press("space")
        Check(Enemies(game).Count = 12 AndAlso game.GameLoop.Enabled, "Start does not work after Retry")
    End Sub

    Public Sub Boss()
        Dim game = StartedGame(keepLoop:=True)
        Dim picBoss = GetField(Of PictureBox)(game, "picBoss")
        ' The hero stands right of where the enemies fall, so it lives to meet the boss.
        game.picHero.Left = game.respawnContainer.Width
        ' The boss comes at 35 s of play, and its entrance blocks for about 17 s.
        Check(Pump(80000, Function() game.Controls.Contains(picBoss)), "the boss never came")
        Check(GetField(Of Stopwatch)(game, "BossTimer").ElapsedMilliseconds > 35000, "the boss came before 35 s")
        Check(Enemies(game).All(Function(enemy) Not enemy.Visible), "enemies are still shown")
        Check(game.progBossHealth.Visible AndAlso Not game.labelBossWarning.Visible, "no health bar, or the warning stayed")
        Check(picBoss.Visible AndAlso picBoss.Top > GetField(Of Point)(game, "PicBossStartLocation").Y + 50, "the boss did not drop in")
        Check(Pump(3000, Function() game.picBatk1.Visible AndAlso Not game.picBatk2.Visible), "the boss does not fire picBatk1")
        ' With the loop stopped, only the calls below move the boss, so each shift can be measured
        ' exactly.
        game.GameLoop.Stop()
        Dim left = picBoss.Left
        CallMethod(game, "allowBossMovement")
        Check(picBoss.Left = left + 8, "the boss did not move 8 px")
        ' From Width minus boss width minus 7, one more 8 px step would cross the right edge by 1
        ' px; for a width of 800 and a boss 100 px wide, Left 693 must wrap to -99.
        picBoss.Left = game.Width - picBoss.Width - 7
        CallMethod(game, "allowBossMovement")
        Check(picBoss.Left = 1 - picBoss.Width, "the boss did not wrap at the right edge")
    End Sub

    Public Sub Ending()
        Dim game = StartedGame()
        ParkEnemies(game)
        GetField(Of PictureBox)(game, "picBoss").Visible = True
        ' Each overlap tick takes 5 health, so one hit from 5 brings the boss to 0 and sets off
        ' the ending.
        game.progBossHealth.Value = 5
        Hold("space")
        game.GameLoop.Start()
        ' The hero's walk to the door takes about 13 s, then the form closes.
        Check(Pump(30000, Function() game.IsDisposed), "the form did not close")
        Check(game.progBossHealth.Value = 0, "the boss still has health")
        Check(game.picHero.Bounds.IntersectsWith(game.lblEndingDoor.Bounds), "the hero did not reach the door")
    End Sub

    Public Sub RespawnArea()
        Dim game = StartedGame()
        ' Holds every top-left corner that keeps a whole enemy inside respawnContainer; the +1 is
        ' needed because Rectangle.Contains leaves out the right and bottom edges. For a container
        ' 400 px wide and an enemy 50 px wide, x runs from 0 to 350.
        Dim area = New Rectangle(0, 0, game.respawnContainer.Width - game.picEnemy.Width + 1, game.respawnContainer.Height - game.picEnemy.Height + 1)
        Dim enemyList = Enemies(game)
        Dim killed = enemyList(0), above = enemyList(1), below = enemyList(2)
        killed.Visible = False
        above.Location = New Point(0, game.picHero.Top + 10)
        below.Location = New Point(0, game.picHero.Top + 11)
        CallMethod(game, "allowRespawn")
        Check(killed.Visible AndAlso area.Contains(killed.Location), "a killed enemy respawned at " & killed.Location.ToString())
        ' Only enemies more than 10 px below the hero's top respawn, so +10 stays in place and +11
        ' moves.
        Check(above.Location = New Point(0, game.picHero.Top + 10), "an enemy 10 px below the hero respawned")
        Check(area.Contains(below.Location), "an enemy 11 px below the hero respawned at " & below.Location.ToString())
    End Sub

    Public Sub HeroBounds()
        Dim game = StartedGame()
        ParkEnemies(game)
        Dim limit = game.Width - (game.picHero.Width + 30)
        game.picHero.Left = limit + 1
        Hold("Right")
        ' The hero may step right only while Left is at most the limit.
        Check(game.picHero.Left = limit + 1, "the hero moved past the right bound")
        game.picHero.Left = limit
        Hold("Right")
        ' Exactly one step happens from the limit, because after it Left is 26 past the limit and
        ' every later step in the hold is refused.
        Check(game.picHero.Left = limit + 26, "the hero did not move from the right bound")
        game.picHero.Left = 4
        Hold("Left")
        ' Left steps need Left above 4, so 5 takes exactly one step, to -21.
        Check(game.picHero.Left = 4, "the hero moved past the left bound")
        game.picHero.Left = 5
        Hold("Left")
        Check(game.picHero.Left = -21, "the hero did not move from the left bound")
    End Sub

    Public Sub BossShotSwitchesAt60Health()
        Dim game = NewGame()
        game.progBossHealth.Value = 61
        CallMethod(game, "allowBossExAttack")
        Check(game.picBatk1.Visible AndAlso Not game.picBatk2.Visible, "above 60 the boss did not fire picBatk1")
        Check(game.picBatk1.Location = GetField(Of PictureBox)(game, "picBoss").Location, "picBatk1 did not leave from the boss")
        ' Hiding picBatk1 matters because a visible boss shot blocks the next one, as
        ' OneShotAtATime checks.
        game.picBatk1.Visible = False
        game.progBossHealth.Value = 60
        CallMethod(game, "allowBossExAttack")
        Check(game.picBatk2.Visible AndAlso Not game.picBatk1.Visible, "at 60 the boss did not fire picBatk2")
    End Sub

    Public Sub FiveHealthPerOverlapTick()
        Dim game = NewGame()
        Dim picBoss = GetField(Of PictureBox)(game, "picBoss")
        picBoss.Visible = True
        game.picAttack.Location = picBoss.Location
        game.picAttack.Visible = True
        ' The shot stays on the boss between calls, so each call counts as a separate tick; from
        ' 100, two ticks leave 90.
        CallMethod(game, "allowDeath")
        CallMethod(game, "allowDeath")
        Check(game.progBossHealth.Value = 90, "two overlap ticks left health " & game.progBossHealth.Value)
        picBoss.Visible = False
        CallMethod(game, "allowDeath")
        Check(game.progBossHealth.Value = 90, "a hidden boss took damage")
    End Sub

    Public Sub OneShotAtATime()
        Dim game = StartedGame()
        ParkEnemies(game)
        Hold("space")
        Check(game.picAttack.Visible, "Space fired no shot")
        ' One climb step moves the shot off the hero, so a refire would show as the shot back at
        ' the hero's location.
        CallMethod(game, "allowAttackToTravel")
        Dim flying = game.picAttack.Location
        Hold("space")
        Check(game.picAttack.Location = flying, "Space fired while the shot flies")

        ' Health above 60 selects picBatk1, and the visible picBatk2 must still count as a shot in
        ' flight and block it.
        game.progBossHealth.Value = 100
        game.picBatk2.Visible = True
        CallMethod(game, "allowBossExAttack")
        Check(Not game.picBatk1.Visible, "the boss fired while its shot flies")
    End Sub
End Module
