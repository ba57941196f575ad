Imports System.IO

Public Class RenderTests

    ''' <summary>The main form behind the licence, as after an activation, writing to a fresh folder.</summary>
    Public Shared Function StartLicensed(outFolder As String) As DroneDoc
        Dim main As DroneDoc = StartTests.StartMainForm()
        ' FULL for 30 days is set in the form only; no lic.data is written.
        main.SetLicInfos("FULL", Now.AddDays(30))
        Directory.CreateDirectory(outFolder)
        main.OutPath_TB.Text = outFolder
        Return main
    End Function

    Public Shared Function RenderAll(main As DroneDoc) As String()
        main.START_BTN.PerformClick()
        ' Up to 300 s until every row is DONE or FAILED; on time-out the message shows the last
        ' eight log lines, newest first. An empty list passes at once.
        Check(WaitFor(Function() main.FileList.Items.Cast(Of ListViewItem).All(Function(r) r.SubItems(12).Text = "DONE" Or r.SubItems(12).Text = "FAILED"), 300), "the queue ends: " & String.Join(vbLf, main.Video2PNG_R.Items.Cast(Of String).Reverse.Take(8)))
        ' Statuses in list order, one a row.
        Return main.FileList.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(12).Text).ToArray
    End Function

    ''' <summary>ffprobe's answer for the given entries; by default a line a stream: codec, size, field order, rate; then the start TC.</summary>
    Public Shared Function Probe(file As String, Optional entries As String = "stream=codec_name,channels,width,height,r_frame_rate,field_order:stream_tags=timecode:format_tags=timecode") As String
        ' compact=p=0:nk=1 prints each section as one line of bare values joined by "|", so a
        ' stream reads as "dnxhd|1920|1080|...".
        Dim info As New ProcessStartInfo("ffprobe", "-v error -show_entries " & entries & " -of compact=p=0:nk=1 """ & file.Replace("\", "/") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using ffprobe As Process = Process.Start(info)
            ' Reading stdout to its end lasts until ffprobe closes it; Trim drops the final line
            ' break.
            Return ffprobe.StandardOutput.ReadToEnd.Trim
        End Using
    End Function

    Public Sub RendersToDoneWithCodecRateAndTimecode()
        Dim main As DroneDoc = StartLicensed(Path.Combine(Folder, "out-mov"))
        ImportTests.Import(main, Clip1080p25("render.mov", "-timecode 10:00:00:00"))
        Check(RenderAll(main).SequenceEqual({"DONE"}), "DONE")
        Dim output As String = main.FileList.Items(0).SubItems(13).Text
        Check(output.EndsWith("render_DNxHD120_1080i50.mov"), "named after codec and rate")
        ' The source's start TC 10:00:00:00 must be carried into the output.
        Check(Probe(output).StartsWith("dnxhd|1920|1080|unknown|25/1") And Probe(output).Contains("10:00:00:00"), "DNxHD 1080i50 with the start TC, got " & Probe(output))
        ' ConvertedClips starts at its default because Runner reloads the settings before each
        ' test.
        Check(main.RQ_Done_Count.Text = "1" And DroneDocPro.My.MySettings.Default.ConvertedClips = 1, "counted")
        Dim report As String = Path.Combine(Folder, "explorer.txt")
        ' Set in this process, the variable is inherited by processes it starts; the check expects
        ' that file to record explorer.exe called with /select and the output path.
        Environment.SetEnvironmentVariable("STANDIN_REPORT", report)
        main.FileList.Items(0).Focused = True
        ' The handler is private, so it is invoked by reflection with no event args; the focused
        ' row is the one it acts on.
        GetType(DroneDoc).GetMethod("FileList_MouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main.FileList, Nothing})
        Check(WaitFor(Function() File.Exists(report)) AndAlso File.ReadAllText(report).Trim Like "explorer.exe started: /select,*render_DNxHD120_1080i50.mov", "double-click shows the output in Explorer")
        ' ProRes 422 HQ, a clip of 51 frames taken as 25 fps real time, the log left unscrolled
        main.CodecCB.SelectedIndex = 2
        main.INUTFPS_SET.SelectedIndex = 1
        main.ScrollDuringRender.Checked = True
        ' 2.04 s at 25 fps is 51 frames.
        ImportTests.Import(main, MakeClip("hq.mov", "-f lavfi -i testsrc=size=1920x1080:rate=25 -f lavfi -i sine -t 2.04 -c:v libx264 -preset ultrafast -pix_fmt yuv420p -c:a aac"))
        Check(RenderAll(main).SequenceEqual({"DONE", "DONE"}), "the unscrolled log still ends the clip")
        output = main.FileList.Items(1).SubItems(13).Text
        Dim video As String = Probe(output, "stream=codec_name,profile,pix_fmt"), duration As String = Probe(output, "format=duration")
        ' The vbLf ends the match at the first line, so the video line holds exactly these three
        ' values.
        Check(video.StartsWith("prores|HQ|yuv422p10le" & vbLf), "ProRes 422 HQ 10-bit, got " & video)
        ' 0.03 s is under one frame, 0.04 s at 25 fps.
        Check(Math.Abs(Val(duration) - 2.04) < 0.03, "cut to 2.04 s, got " & duration)
    End Sub

    Public Sub MissingSourceEndsFailed()
        Dim main As DroneDoc = StartLicensed(Path.Combine(Folder, "out-failed"))
        Dim clip As String = Clip1080p25("gone.mov")
        ImportTests.Import(main, clip)
        ' Deleting after the import leaves a listed row whose source is gone when rendering
        ' starts.
        File.Delete(clip)
        Check(RenderAll(main).SequenceEqual({"FAILED"}), "FAILED")
        Check(main.RQ_Error_Count.Text = "1", "counted as error")
    End Sub

    Public Sub CancelThenRenderAgain()
        Dim main As DroneDoc = StartLicensed(Path.Combine(Folder, "out-cancel"))
        ' 20 s keeps the render running long enough to cancel it.
        ImportTests.Import(main, MakeClip("long.mov", "-f lavfi -i testsrc=size=1920x1080:rate=25 -t 20 -c:v libx264 -preset ultrafast -pix_fmt yuv420p"))
        main.START_BTN.PerformClick()
        Check(WaitFor(Function() main.FileList.Items(0).SubItems(12).Text.StartsWith("REND..")), "rendering shows progress")
        Using boxes As New MessageBoxes
            ' START while rendering asks to cancel; MessageBoxes answers Yes.
            main.START_BTN.PerformClick()
            Check(boxes.Titles.SequenceEqual({"Cancel rendering?"}), "asked")
        End Using
        Check(main.FileList.Items(0).SubItems(12).Text = "CANCELLED", "CANCELLED")
        ' The counter reaching 1 is taken as the end of the killed run, so the second START can't
        ' overlap it.
        Check(WaitFor(Function() DroneDocPro.My.MySettings.Default.ConvertedClips = 1), "the killed run ends")
        Check(RenderAll(main).SequenceEqual({"DONE"}), "a second START renders it")
    End Sub

    ''' <summary>
    ''' 25i from 2160p29.97 with two stereo tracks: scaled, interlaced top field first, 25 fps, and in
    ''' MXF OP-1a each stereo track split into two mono tracks.
    ''' </summary>
    Public Sub InterlacedOutputScalesAndSplitsStereo()
        Dim main As DroneDoc = StartLicensed(Path.Combine(Folder, "out-uhd"))
        main.CodecCB.SelectedIndex = 5
        ' -ac 2 makes each sine stereo, and the three -map options give one video track and two
        ' stereo audio tracks.
        ImportTests.Import(main, MakeClip("uhd2.mov", "-f lavfi -i testsrc=size=3840x2160:rate=30000/1001 -f lavfi -i sine=frequency=440 -f lavfi -i sine=frequency=880 -map 0 -map 1 -map 2 -t 1 -ac 2 -c:v libx264 -preset ultrafast -pix_fmt yuv420p -c:a pcm_s16le"))
        Check(RenderAll(main).SequenceEqual({"DONE"}), "DONE")
        Dim streams As String() = Probe(main.FileList.Items(0).SubItems(13).Text).Split({vbLf}, StringSplitOptions.None)
        Check(streams(0).StartsWith("mpeg2video|1920|1080|tt|25/1"), "XDCAM HD 1080i50, got " & streams(0))
        ' Two stereo tracks split into mono give four one-channel 24-bit lines.
        Check(streams.Count(Function(line) line.StartsWith("pcm_s24le|1|")) = 4, "four mono tracks, got " & String.Join(" / ", streams))
    End Sub

    ''' <summary>
    ''' OP-Atom: rewrapped by bmxtranswrap into a video file and an audio file a track; the temporary
    ''' OP-1a file is deleted when chosen.
    ''' </summary>
    Public Sub OpAtomIsRewrapped()
        Dim out As String = Path.Combine(Folder, "out-atom")
        Dim main As DroneDoc = StartLicensed(out)
        main.CodecCB.SelectedIndex = 10
        main.DeleteOPATOM.Checked = True
        ImportTests.Import(main, Clip1080p25("atom.mov", "-timecode 01:00:00:00"))
        Check(RenderAll(main).SequenceEqual({"DONE"}), "DONE")
        ' With DeleteOPATOM the folder holds only the video file and one audio file for each
        ' channel of the stereo track, sorted by name.
        Check(Directory.GetFiles(out).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).SequenceEqual(
            {"atom_OP-ATOM_DNxHD120_1080_a1.mxf", "atom_OP-ATOM_DNxHD120_1080_a2.mxf", "atom_OP-ATOM_DNxHD120_1080_v1.mxf"}), "OP-Atom files only")
        ' The listed output must hold exactly one video stream line and the TC line.
        Check(Probe(main.FileList.Items(0).SubItems(13).Text) = "dnxhd|1920|1080|tt|25/1" & vbLf & "01:00:00:00", "DNxHD with TC, got " & Probe(main.FileList.Items(0).SubItems(13).Text))
    End Sub

    Public Sub MissingFolderThenDemoWatermarkCheck()
        ' No SetLicInfos here, so the form renders as it starts.
        Dim main As DroneDoc = StartTests.StartMainForm()
        main.OutPath_TB.Text = Path.Combine(Folder, "no such folder")
        ImportTests.Import(main, Clip1080p25("demo.mov"))
        Using boxes As New MessageBoxes
            main.START_BTN.PerformClick()
            main.OutPath_TB.Text = Folder
            main.START_BTN.PerformClick()
            ' The first START stops at the missing folder; the second, with a folder that exists,
            ' ends in the failure box.
            Check(boxes.Titles.SequenceEqual({"Directory doesn't exist!", "Render failed!"}), "the program's own messages, got " & String.Join("|", boxes.Titles))
        End Using
        Check(main.IsDisposed, "the program closes")
    End Sub

End Class
