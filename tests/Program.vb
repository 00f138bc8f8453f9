Imports NUnit.Framework.Api
Imports NUnit.Framework.Interfaces

''' <summary>
''' Runs the tests in-process, on this STA thread, so that Application.StartupPath is this folder.
''' </summary>
Module Program
    ''' <summary>
    ''' Returns 1 when any test failed and 0 otherwise, so the process exit code reports the run's
    ''' outcome.
    ''' </summary>
    <STAThread()> Function Main() As Integer
        Dim runner As New NUnitTestAssemblyRunner(New DefaultTestAssemblyBuilder())
        ' Setting NumberOfTestWorkers to 0 makes NUnit run every test directly on this calling STA
        ' thread instead of on parallel worker threads.
        runner.Load(GetType(Program).Assembly, New Dictionary(Of String, Object) From {{"NumberOfTestWorkers", 0}})
        ' The null listener and empty filter run every test in the assembly without progress
        ' events.
        Dim result As ITestResult = runner.Run(NUnit.Framework.Internal.TestListener.NULL, NUnit.Framework.Internal.TestFilter.Empty)
        Report(result)
        Console.WriteLine(result.PassCount & " passed, " & result.FailCount & " failed")
        Return If(result.FailCount > 0, 1, 0)
    End Function

    Private Sub Report(ByVal result As ITestResult)
        For Each child As ITestResult In result.Children
            Report(child)
        Next
        ' Only leaf results are printed, so a failed fixture isn't repeated above its tests;
        ' skipped or inconclusive tests are printed too, since only Passed is excluded.
        If Not result.HasChildren AndAlso result.ResultState.Status <> TestStatus.Passed Then
            Console.WriteLine(result.FullName & ": " & result.Message & vbLf & result.StackTrace)
        End If
    End Sub
End Module
