''' <summary>
''' Runs this assembly's tests with xunit's runner and prints "N passed, N failed"; the exit code is
''' the number failed. Run with no arguments: Plotmo reads its command line as a file name.
''' </summary>
Module modRunTests

    Private ReadOnly mDone As New Threading.ManualResetEvent(False)
    Private miFailed As Integer
    Private miPassed As Integer

    Function Main() As Integer
        Using oRunner As Xunit.Runners.AssemblyRunner = Xunit.Runners.AssemblyRunner.WithoutAppDomain(GetType(modRunTests).Assembly.Location)
            oRunner.OnTestPassed = Sub(info) miPassed += 1
            oRunner.OnTestFailed = Sub(info)
                                       miFailed += 1
                                       Console.WriteLine("FAIL " & info.TestDisplayName & ": " & info.ExceptionMessage & vbLf & info.ExceptionStackTrace)
                                   End Sub
            oRunner.OnExecutionComplete = Sub(info) mDone.Set()
            oRunner.Start(parallel:=False)
            mDone.WaitOne()
            Do While oRunner.Status <> Xunit.Runners.AssemblyRunnerStatus.Idle
                Threading.Thread.Sleep(100)
            Loop
        End Using
        Console.WriteLine(miPassed & " passed, " & miFailed & " failed")
        Return miFailed
    End Function

End Module
