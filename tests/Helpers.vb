' Drives frmMain as a player does: keys go through the X server with xdotool, so the form raises
' its own events and the Keyboard stand-in reads the held keys. Private state is read by reflection.
Module Helpers
    Public Const Title As String = "Get To the SuperBoss"

    Sub Check(condition As Boolean, message As String)
        If Not condition Then Throw New Exception(message)
    End Sub

    ''' <summary>Handles the form's events for up to ms milliseconds, or until done is true.</summary>
    Function Pump(ms As Integer, Optional done As Func(Of Boolean) = Nothing) As Boolean
        Dim clock = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < ms
            Application.DoEvents()
            If done IsNot Nothing AndAlso done() Then Return True
            Threading.Thread.Sleep(5)
        End While
        Return done IsNot Nothing AndAlso done()
    End Function

    Function Xdo(arguments As String) As Integer
        Using run = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            run.StandardOutput.ReadToEnd()
            run.WaitForExit()
            Return run.ExitCode
        End Using
    End Function

    ''' <summary>Presses a key in the X server and handles the events it raises.</summary>
    Sub Press(key As String)
        Xdo("key " & key)
        Pump(300)
    End Sub

    ''' <summary>Holds a key down in the X server while the form handles its events.</summary>
    Sub Hold(key As String)
        Xdo("keydown " & key)
        Pump(200)
        Xdo("keyup " & key)
        Pump(100)
    End Sub

    ''' <summary>Shows frmMain as after the credits and gives its window the keyboard focus.</summary>
    Function NewGame() As frmMain
        Dim game As New frmMain
        SetField(game, "isgamerun", True)
        game.Show()
        Pump(500)
        Xdo($"search --onlyvisible --name ""{Title}"" windowfocus")
        Pump(300)
        Return game
    End Function

    ''' <summary>Presses Space on the focused Start button and stops the loop for rule tests.</summary>
    Function StartedGame(Optional keepLoop As Boolean = False) As frmMain
        Dim game = NewGame()
        Press("space")
        Check(Not game.btnStart.Visible, "Space on Start did not start the game")
        If Not keepLoop Then game.GameLoop.Stop()
        Return game
    End Function

    Function GetField(Of T)(game As frmMain, name As String) As T
        Return CType(GetType(frmMain).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(game), T)
    End Function

    Sub SetField(game As frmMain, name As String, value As Object)
        GetType(frmMain).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(game, value)
    End Sub

    Sub CallMethod(game As frmMain, name As String)
        GetType(frmMain).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(game, Nothing)
    End Sub

    Function Enemies(game As frmMain) As List(Of PictureBox)
        Return GetField(Of List(Of PictureBox))(game, "enemyList")
    End Function

    ''' <summary>Puts every enemy far from the hero and the shot's path.</summary>
    Sub ParkEnemies(game As frmMain)
        For Each enemy In Enemies(game)
            enemy.Location = New Point(0, 0)
        Next
    End Sub
End Module
