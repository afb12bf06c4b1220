Imports NUnit.Framework.Api
Imports NUnit.Framework.Interfaces
Imports NUnit.Framework.Internal

' Runs the tests on the main thread, where Windows Forms wants them, prints each failure and a
' last line "N passed, N failed", and exits non-zero on a failure.
Module Program
    <STAThread()>
    Function Main() As Integer
        Dim runner As New NUnitTestAssemblyRunner(New DefaultTestAssemblyBuilder())
        runner.Load(GetType(Program).Assembly, New Dictionary(Of String, Object) From {{NUnit.FrameworkPackageSettings.RunOnMainThread, True}})
        Dim result As ITestResult = runner.Run(TestListener.NULL, TestFilter.Empty)
        Report(result)
        Console.WriteLine("{0} passed, {1} failed", result.PassCount, result.FailCount)
        Return If(result.FailCount = 0 AndAlso result.PassCount > 0, 0, 1)
    End Function

    Private Sub Report(ByVal result As ITestResult)
        If Not result.HasChildren AndAlso result.ResultState.Status = TestStatus.Failed Then
            Console.WriteLine("FAILED {0}: {1}{2}{3}", result.FullName, result.Message, vbNewLine, result.StackTrace)
        End If
        For Each child As ITestResult In result.Children
            Report(child)
        Next
    End Sub
End Module
