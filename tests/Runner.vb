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
                If args.Length > 0 AndAlso Not (fixture.Name & "." & test.Name).Contains(args(0)) Then Continue For
                ResetSettings()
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

    ''' <summary>The settings of a new user: no saved file, every setting at its default.</summary>
    Sub ResetSettings()
        Dim folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "DroneDocPro.Tests")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        Global.DroneDocPro.My.MySettings.Default.Reload()
    End Sub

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

''' <summary>
''' Answers every message box (a modal form) that opens while it lives, and records its title.
''' </summary>
Public Class MessageBoxes
    Implements IDisposable
    Public ReadOnly Titles As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private WithEvents Ticker As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
            Titles.Add(box.Text)
            box.DialogResult = Answer
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
