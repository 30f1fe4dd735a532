''' <summary>
''' The tests' entry point: runs them, then exits at once with their result. Under Mono, returning from Main races the
''' runner's own exit watcher and can abort the process after the tests have passed.
''' </summary>
Module Program
    Function Main(ByVal args As String()) As Integer
        Dim result = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Environment.Exit(result)
        Return result
    End Function
End Module
