' Entry point of the test exe, in place of the one xunit.v3 generates. After the run, the runner
' leaves a task that starts a timer; under Mono, a timer class first loaded while the process shuts
' down aborts it now and then. One short delay at the start loads that class in time.
Friend Module TestMain
    Function Main(args As String()) As Integer
        Threading.Tasks.Task.Delay(1).Wait()
        Return Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
    End Function
End Module
