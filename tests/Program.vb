''' <summary>
''' The test exe's entry point: xunit's ConsoleRunner.Run without the watchdog thread it starts after
''' the run, which under Mono races the runtime's shutdown and can abort a passing run.
''' </summary>
Module Program
    Function Main(ByVal args As String()) As Integer
        Using runner As New Xunit.Runner.InProc.SystemConsole.ConsoleRunner(args)
            Return runner.EntryPoint().GetAwaiter().GetResult()
        End Using
    End Function
End Module
