' Shows a credits window that fades in from transparent and closes itself. On load, the assembly's
' major and minor version fill the label's format text, so 1 and 5 give Version 1.05. Each timer
' tick raises the opacity until it equals 1. The next tick waits five seconds, stops the timer and
' closes the form.
Public NotInheritable Class OpenCredits

    Private Sub OpenCredits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set up the dialog text at runtime according to the application's assembly information.

        ' Format version information.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        Opacity = 0
        ' At 0.01 per 25 ms tick, the fade takes about 100 ticks, roughly 2.5 seconds.
        Timer1.Interval = 25
        Timer1.Start()

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub ApplicationTitle_Click(sender As Object, e As EventArgs) Handles ApplicationTitle.Click

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Dim increment As Double = 0.01
            If Opacity <> 1 Then
                Opacity += increment
            ElseIf Opacity = 1 Then
                Dim stopper As New Stopwatch
                stopper.Start()
                ' Loops until 5000 ms pass, and only then stops the timer and closes.
                Do
                Loop While stopper.ElapsedMilliseconds < 5000
                Timer1.Stop()
                Me.Close()
            End If
        Catch ex As Exception
            ' Any error raised in a tick is shown in a message box instead.
            MsgBox(ex.ToString)
        End Try

    End Sub
End Class
