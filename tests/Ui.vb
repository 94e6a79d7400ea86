Friend Module Ui

    ''' <summary>
    ''' Runs the message loop, so that timers tick and windows paint, until the condition holds or
    ''' the seconds run out, and returns the condition.
    ''' </summary>
    Friend Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim clock = Stopwatch.StartNew()
        Do Until condition() OrElse clock.Elapsed.TotalSeconds > seconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function
End Module
