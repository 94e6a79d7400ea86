''' <summary>
''' Starts the built program under mono with each row's argument, then asks xdotool for a window
''' whose whole title matches; an exit code of 0 means one was found. The test waits up to 15
''' seconds for the expected window, waits one more second, then requires the process alive and the
''' other window absent, killing it afterwards.
''' </summary>
Public Class StartTests

    Private Shared Function WindowShown(ByVal title As String) As Boolean
        Using search = Process.Start(New ProcessStartInfo("xdotool", "search --name ""^" & title & "$""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            search.WaitForExit()
            Return search.ExitCode = 0
        End Using
    End Function

    <Theory>
    <InlineData("", "Screen Capturer", "Computer Battery Pro")>
    <InlineData("tasks", "Computer Battery Pro", "Screen Capturer")>
    Public Sub StartOpensTheWindowThatTheArgumentNames(ByVal argument As String, ByVal opened As String, ByVal other As String)
        Using program = Process.Start("mono", """" & GetType(Form2).Assembly.Location & """ " & argument)
            Try
                Assert.True(WaitFor(Function() WindowShown(opened), 15))
                Threading.Thread.Sleep(1000)
                Assert.False(program.HasExited)
                Assert.False(WindowShown(other))
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub
End Class
