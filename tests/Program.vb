' Runs every public Sub of GameTests, or those named on the command line, against the game's
' forms under the X display in DISPLAY, and closes on a line "N passed, N failed".
Module Program
    Function Main(args As String()) As Integer
        Dim passed = 0, failed = 0
        For Each test In GetType(GameTests).GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
            If args.Length > 0 AndAlso Array.IndexOf(args, test.Name) < 0 Then Continue For
            Try
                test.Invoke(Nothing, Nothing)
                Console.WriteLine("PASS " & test.Name)
                passed += 1
            Catch ex As Reflection.TargetInvocationException
                Console.WriteLine("FAIL " & test.Name & ": " & ex.InnerException.Message)
                failed += 1
            End Try
            For Each form As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                form.Dispose()
            Next
        Next
        Console.WriteLine($"{passed} passed, {failed} failed")
        Return If(failed = 0, 0, 1)
    End Function
End Module
