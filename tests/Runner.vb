Imports System.Reflection

''' <summary>
''' Runs every public Sub of the classes named *Tests, on this one thread (the forms and their
''' default instances belong to it), and ends with the line "N passed, N failed".
''' </summary>
Module Runner
    <STAThread>
    Function Main(args As String()) As Integer
        Dim passed As Integer = 0, failed As Integer = 0
        For Each fixture In GetType(Runner).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests")).OrderBy(Function(t) t.Name)
            For Each test In fixture.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                If args.Length > 0 AndAlso Not test.Name.Contains(args(0)) Then Continue For
                Global.DroneDocPro.My.MySettings.Default.Reset()
                Try
                    test.Invoke(Activator.CreateInstance(fixture), Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & fixture.Name & "." & test.Name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & fixture.Name & "." & test.Name & ": " & ex.InnerException.ToString)
                End Try
                For Each form In Application.OpenForms.Cast(Of Form).ToList
                    form.Dispose()
                Next
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    Sub Check(condition As Boolean, what As String)
        If Not condition Then Throw New Exception("expected: " & what)
    End Sub

    ''' <summary>Pumps the form's messages until the condition holds; False after the time-out.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function
End Module
