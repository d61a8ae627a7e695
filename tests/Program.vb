Imports Xunit.Runners

''' <summary>
''' Runs this assembly's tests in its own process, so that the program under test sees an empty
''' command line and this folder as its start-up path, as it does when a user starts it.
''' </summary>
Module Program

    Private ReadOnly Done As New Threading.ManualResetEvent(False)
    Private Passed, Failed As Integer

    Function Main() As Integer
        Using runner = AssemblyRunner.WithoutAppDomain(GetType(Program).Assembly.Location)
            runner.OnTestPassed = Sub(i) Passed += 1
            runner.OnTestFailed =
                Sub(i)
                    Failed += 1
                    Console.WriteLine("FAIL " & i.TestDisplayName & ": " & i.ExceptionMessage & vbLf & i.ExceptionStackTrace)
                End Sub
            runner.OnExecutionComplete = Sub(i) Done.Set()
            ' TEST_CLASS runs one class alone; an argument would reach the program as its command line.
            runner.Start(typeName:=Environment.GetEnvironmentVariable("TEST_CLASS"), parallel:=False)
            Done.WaitOne()
            While runner.Status <> AssemblyRunnerStatus.Idle
                Threading.Thread.Sleep(100)
            End While
        End Using
        Console.WriteLine(Passed & " passed, " & Failed & " failed")
        Return If(Failed = 0 AndAlso Passed > 0, 0, 1)
    End Function

End Module
