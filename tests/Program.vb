''' <summary>
''' The test program's entry point, in place of the one xunit generates. When a run ends, xunit
''' queues a watchdog that arms a timer; if Mono shuts down while its timer thread is arming it,
''' the thread is aborted there and the process crashes after its results are written. Waiting
''' a little lets the timer be armed first, so the process ends cleanly.
''' </summary>
Friend Module Program
    Function Main(ByVal args() As String) As Integer
        Dim result As Integer = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Threading.Thread.Sleep(500)
        Return result
    End Function
End Module
