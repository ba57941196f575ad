' The stand-ins for the outside programs: one program, copied under each name that DroneDoc Pro
' starts, which picks its part by the name it was started under (StandIns.exe server: the servers).
Imports System.IO

Module Program
    Function Main(args As String()) As Integer
        Select Case Path.GetFileNameWithoutExtension(Environment.GetCommandLineArgs()(0)).ToLowerInvariant
            Case "standins" : Return Server.Run(args.Skip(1).ToArray)
            Case "cmd" : Return Cmd.Run()
            Case "ltcdump" : Return Ltcdump.Run(args)
            Case "bmxtranswrap" : Return Bmxtranswrap.Run(args)
            Case "explorer", "dronedocproupdater" : Return ReportCall(args)
            Case Else
                Console.Error.WriteLine("unknown stand-in name")
                Return 1
        End Select
    End Function

    ' explorer.exe and DroneDocProUpdater.exe: plain stand-ins that say what they were asked.
    Function ReportCall(args As String()) As Integer
        Dim line As String = Path.GetFileName(Environment.GetCommandLineArgs()(0)) & " started: " & String.Join(" ", args)
        Console.WriteLine(line)
        Dim report As String = Environment.GetEnvironmentVariable("STANDIN_REPORT")
        If report <> "" Then File.AppendAllText(report, line & Environment.NewLine)
        Return 0
    End Function
End Module
