' Stand-in for bmxtranswrap (bmx, not in Debian 12): the two rewraps DroneDoc Pro asks for, handed
' on to ffmpeg. "-t avid -o PREFIX --clip NAME [--project P] [--tape T] IN" writes OP-Atom files,
' PREFIX_v1.mxf for the video and PREFIX_a<n>.mxf for each audio track; "-t op1a --ard-zdf-hdf
' -o OUT IN" writes OUT as MXF OP-1a.
Module Bmxtranswrap
    Function Run(args As String()) As Integer
        Dim options As New Dictionary(Of String, String)
        For i As Integer = 0 To args.Length - 2
            If args(i).StartsWith("-") And Not args(i + 1).StartsWith("-") Then options(args(i)) = args(i + 1)
        Next
        Dim input As String = args.Last, output As String = options("-o")
        Dim names As String = String.Join(" ", {"--clip", "--project", "--tape"}.Where(Function(o) options.ContainsKey(o)).
            Select(Function(o) "-metadata " & o.Substring(2) & "=""" & options(o) & """"))
        If options("-t") <> "avid" Then Return FFmpeg("-i """ & input & """ -map 0 -c copy " & names & " -f mxf """ & output & """")
        Dim result As Integer = FFmpeg("-i """ & input & """ -map 0:v:0 -c copy " & names & " -f mxf_opatom """ & output & "_v1.mxf""")
        For track As Integer = 0 To AudioTracks(input) - 1
            result = Math.Max(result, FFmpeg("-i """ & input & """ -map 0:a:" & track & " -c copy " & names & " -f mxf_opatom """ & output & "_a" & (track + 1) & ".mxf"""))
        Next
        Return result
    End Function

    Private Function FFmpeg(arguments As String) As Integer
        Using encoder As Process = Process.Start(New ProcessStartInfo("ffmpeg", "-nostdin -y -v error " & arguments) With {.UseShellExecute = False})
            encoder.WaitForExit()
            Return encoder.ExitCode
        End Using
    End Function

    Private Function AudioTracks(input As String) As Integer
        Dim info As New ProcessStartInfo("ffprobe", "-v error -select_streams a -show_entries stream=index -of csv=p=0 """ & input & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using ffprobe As Process = Process.Start(info)
            Return ffprobe.StandardOutput.ReadToEnd.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
        End Using
    End Function
End Module
