' Stand-in for the Windows command prompt (cmd.exe): reads command lines from standard input and
' runs each as it comes: ">&2 echo X" writes X to stderr, "timeout /T n /nobreak" waits n
' seconds, "exit" ends, anything else runs the (quoted) program with its arguments, backslashes
' in paths taken as '/'. The program writes to the same stdout and stderr as this one.
Module Cmd
    Function Run() As Integer
        Dim line As String = Console.In.ReadLine()
        Do While line IsNot Nothing
            line = line.Trim
            If line.StartsWith(">&2 echo ", StringComparison.OrdinalIgnoreCase) Then
                Console.Error.WriteLine(line.Substring(9))
                Console.Error.Flush()
            ElseIf line.StartsWith("timeout ", StringComparison.OrdinalIgnoreCase) Then
                Dim parts As String() = line.Split(" "c)
                Dim seconds As Integer = 1
                Dim at As Integer = Array.FindIndex(parts, Function(p) p.Equals("/T", StringComparison.OrdinalIgnoreCase))
                If at >= 0 AndAlso at + 1 < parts.Length Then Integer.TryParse(parts(at + 1), seconds)
                Threading.Thread.Sleep(seconds * 1000)
            ElseIf line.Equals("exit", StringComparison.OrdinalIgnoreCase) Then
                Exit Do
            ElseIf line <> "" Then
                RunProgram(line.Replace("\", "/"))
            End If
            line = Console.In.ReadLine()
        Loop
        Return 0
    End Function

    Private Sub RunProgram(line As String)
        Dim program As String, arguments As String
        If line.StartsWith("""") Then
            Dim closing As Integer = line.IndexOf(""""c, 1)
            program = line.Substring(1, closing - 1)
            arguments = line.Substring(closing + 1).Trim
        Else
            Dim space As Integer = line.IndexOf(" "c)
            program = If(space < 0, line, line.Substring(0, space))
            arguments = If(space < 0, "", line.Substring(space + 1).Trim)
        End If
        Try
            Using proc As Process = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
                proc.WaitForExit()
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("'" & program & "' is not recognized as an internal or external command: " & ex.Message)
        End Try
    End Sub
End Module
