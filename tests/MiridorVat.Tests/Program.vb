' The test program's entry point, written in place of the one xunit.v3 generates. After the run xunit queues
' a watchdog that starts a timer; Mono crashes at exit when it aborts that thread while the timer is being
' set up, so Main gives the watchdog a moment to reach its wait before returning.
Friend Module Program
    Function Main(args As String()) As Integer
        Dim result = Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Threading.Thread.Sleep(200)
        Return result
    End Function
End Module
