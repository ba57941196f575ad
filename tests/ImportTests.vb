Imports System.IO

Public Class ImportTests

    ''' <summary>Drops the files on the list as a user would and waits until the import is done.</summary>
    Public Shared Function Import(main As DroneDoc, ParamArray files As String()) As ListViewItem
        ' The newest row is returned only when the list grew, so a skipped or refused file gives
        ' Nothing and a test reading its columns fails there.
        Dim before As Integer = main.FileList.Items.Count
        main.GetAllFiles(files)
        ' NewInFiles holds files still waiting to be probed; the import counts as done once it is
        ' empty, with up to 60 s for ffmpeg.
        Check(WaitFor(Function() main.NewInFiles.Items.Count = 0, 60), "the import ends")
        Return If(main.FileList.Items.Count > before, main.FileList.Items(main.FileList.Items.Count - 1), Nothing)
    End Function

    Private Shared Function Column(row As ListViewItem, index As Integer) As String
        ' Columns as the checks read them: 2 start TC, 3 its source, 4 and 5 size, 6 fps times
        ' 1000, 7 duration, 8 to 10 mode, rate and bit depth, 11 effects, 12 status, 13 output
        ' path, 14 frame count.
        Return row.SubItems(index).Text
    End Function

    Public Sub EmbeddedTimecodeGivesReadyRow()
        Dim main As DroneDoc = StartTests.StartMainForm()
        Dim row As ListViewItem = Import(main, Clip1080p25("embedded.mov", "-timecode 10:00:00:00"))
        Check(Column(row, 2) = "10:00:00:00" And Column(row, 3) = "EMBEDDED", "embedded TC, got " & Column(row, 2) & " " & Column(row, 3))
        ' 25 fps shows as 25000 in column 6.
        Check(Column(row, 4) = "1920" And Column(row, 5) = "1080" And Column(row, 6) = "25000", "size and fps x1000")
        ' 2 s at 25 fps gives 00:00:02:00 and 50 frames.
        Check(Column(row, 7) = "00:00:02:00" And Column(row, 14) = "50", "duration and frame count, got " & Column(row, 7) & " " & Column(row, 14))
        Check(Column(row, 8) = "p" And Column(row, 9) = "25p" And Column(row, 10) = "8", "mode and bit depth")
        Check(Column(row, 11) = "Interlace", "effects for 25i output, got " & Column(row, 11))
        Check(Column(row, 12) = "READY" And main.RQ_Waiting_Count.Text = "1", "READY and counted")
    End Sub

    Public Sub SidecarsGiveTheStartTimecode()
        Dim main As DroneDoc = StartTests.StartMainForm()
        Dim sony As String = Clip1080p25(Path.Combine("sony", "C0001.MP4"))
        ' The sidecar sits beside the clip, named as the clip plus M01.XML; the expected
        ' 01:45:30:12 is the value's digit pairs 12 30 45 01 taken last to first.
        File.WriteAllText(Path.Combine(Folder, "sony", "C0001M01.XML"), "<NonRealTimeMeta><LtcChangeTable><LtcChange frameCount=""0"" value=""12304501"" status=""increment""/></LtcChangeTable></NonRealTimeMeta>")
        Dim xmp As String = MakeClip(Path.Combine("xmp", "uhd.mp4"), "-f lavfi -i testsrc=size=3840x2160:rate=30000/1001 -t 1 -c:v libx264 -preset ultrafast -pix_fmt yuv420p")
        ' The XMP sidecar shares the clip's base name and folder.
        File.WriteAllText(Path.Combine(Folder, "xmp", "uhd.xmp"), "<x:xmpmeta xmlns:x=""adobe:ns:meta/""><rdf:RDF xmlns:rdf=""http://www.w3.org/1999/02/22-rdf-syntax-ns#""><rdf:Description xmlns:xmpDM=""http://ns.adobe.com/xmp/1.0/DynamicMedia/""><xmpDM:startTimecode xmpDM:timeFormat=""2997NonDropTimecode"" xmpDM:timeValue=""14:20:00:05""/></rdf:Description></rdf:RDF></x:xmpmeta>")
        Dim sonyRow As ListViewItem = Import(main, sony)
        Check(Column(sonyRow, 2) = "01:45:30:12" And Column(sonyRow, 3) = "XML", "Sony XML TC, got " & Column(sonyRow, 2) & " " & Column(sonyRow, 3))
        Dim xmpRow As ListViewItem = Import(main, xmp)
        Check(Column(xmpRow, 2) = "14:20:00:05" And Column(xmpRow, 3) = "XMP", "XMP TC, got " & Column(xmpRow, 2))
        ' 30000/1001 fps shows as 29970 in column 6 and 29.97p in column 9.
        Check(Column(xmpRow, 4) = "3840" And Column(xmpRow, 6) = "29970" And Column(xmpRow, 9) = "29.97p", "UHD 29.97p")
        Check(Column(xmpRow, 11).Contains("Resize"), "a UHD clip is resized")
        ' Changing the output rate updates the effects of a row already listed, with no new
        ' import.
        main.OUT_FPS.SelectedItem = "29.97i"
        Check(Column(xmpRow, 11) = "Resize, Interlace", "29.97p to 29.97i needs no Interpolate, got " & Column(xmpRow, 11))
        Dim noLtc As String = Clip1080p25(Path.Combine("sony", "C0002.MP4"))
        File.WriteAllText(Path.Combine(Folder, "sony", "C0002M01.XML"), "<NonRealTimeMeta><Duration value=""50""/></NonRealTimeMeta>")
        Check(Column(Import(main, noLtc), 3) = "NO TC FOUND", "a Sony XML without LtcChange gives no TC")
    End Sub

    Public Sub LtcOnTheSecondAudioTrackGivesTheStartTimecode()
        Dim main As DroneDoc = StartTests.StartMainForm()
        Dim ltc As String = LtcWave("ltc.wav", 9, 59, 58, 10, 3)
        ' The LTC wave is the third input and -map 2 makes it the second audio track; pcm_s16le
        ' stores it as uncompressed 16-bit PCM, as the wave was written.
        Dim clip As String = MakeClip("ltc.mov", "-f lavfi -i testsrc=size=1280x720:rate=25 -f lavfi -i sine=frequency=440:sample_rate=48000 -i """ & ltc & """ -map 0 -map 1 -map 2 -t 3 -c:v libx264 -preset ultrafast -pix_fmt yuv420p -c:a pcm_s16le")
        Dim row As ListViewItem = Import(main, clip)
        ' The expected TC is the wave's first frame, not one after the hour boundary it crosses at
        ' frame 40.
        Check(Column(row, 2) = "09:59:58:10" And Column(row, 3) = "LTC", "LTC read from the audio, got " & Column(row, 2) & " " & Column(row, 3))
    End Sub

    Public Sub NoTimecodeAnywhere()
        Dim main As DroneDoc = StartTests.StartMainForm()
        Dim row As ListViewItem = Import(main, Clip1080p25("plain.mp4"))
        Check(Column(row, 2) = "00:00:00:00" And Column(row, 3) = "NO TC FOUND", "no TC source")
    End Sub

    Public Sub InterlacedTenBitProbeLines()
        Dim main As DroneDoc = StartTests.StartMainForm()
        ' The path is put in NewInFiles by hand so the lines fed below are taken as this file's
        ' probe output.
        main.NewInFiles.Items.Add(Clip1080p25("lines.mov"))
        ' Only the first video stream may set the row: 29.97 fps, bottom field first and 10-bit
        ' yuv422p10le, while the 640x360 25 fps stream below must change nothing.
        main.CheckV2I_CurrentLine_L("  Stream #0:0[0x1](eng): Video: prores (HQ) (apch / 0x68637061), yuv422p10le(tv, bottom first), 1920x1080, 184320 kb/s, SAR 1:1 DAR 16:9, 29.97 fps, 29.97 tbr, 30k tbn (default)")
        main.CheckV2I_CurrentLine_L("  Stream #0:2[0x3](eng): Video: h264 (High), yuv420p(progressive), 640x360, 25 fps")
        ' This line ends the probe output, after which the row is built.
        main.CheckV2I_CurrentLine_L(">&2 echo FERTIG")
        Check(WaitFor(Function() main.NewInFiles.Items.Count = 0), "the row is added")
        Dim row As ListViewItem = main.FileList.Items(0)
        Check(Column(row, 6) = "29970" And Column(row, 8) = "iUFF" And Column(row, 9) = "29.97i" And Column(row, 10) = "10", "first video stream: NTSC rate, bottom field first, 10 bit")
    End Sub

    Public Sub SkippedDoubleAndUnreadableFiles()
        Dim main As DroneDoc = StartTests.StartMainForm()
        Dim clip As String = Clip1080p25("twice.mov")
        Dim audioOnly As String = MakeClip("audio.mov", "-f lavfi -i sine -t 1")
        Using boxes As New MessageBoxes
            Import(main, clip, Path.Combine(Folder, "notes.txt"))
            Import(main, clip)
            main.Automode = True
            Import(main, clip)
            main.Automode = False
            boxes.Answer = DialogResult.No
            ' Answer No declines the rename offered for odd(1).mov, so that file never gets a row;
            ' the other three do.
            Import(main, Clip1080p25("odd(1).mov"), audioOnly, Clip1080p25("after.mov"), MakeClip("last.mov", "-f lavfi -i testsrc=size=1280x720:rate=50 -t 1 -c:v libx264 -preset ultrafast"))
            ' One title a box, in order: notes.txt is never created, the second import is a
            ' double, the third in Automode brings no box, then the declined rename and the
            ' audio-only clip.
            Check(boxes.Titles.SequenceEqual({"Import not possible for some file(s)!", "Double file will be skipped!", "Filename with illegal characters!", "File skipped during I/O file reading error!"}), "skipped .txt, double file, declined rename, no video: " & String.Join("|", boxes.Titles))
        End Using
        ' The wait must time out, so it runs its full 3 s to catch a late extra row.
        Check(Not WaitFor(Function() main.FileList.Items.Count > 4, 3), "each file is listed once")
        ' Rows: twice.mov, audio.mov, after.mov, last.mov; the audio-only clip still gets a row,
        ' marked I/O ERROR.
        Check(main.FileList.Items.Count = 4 And main.FileList.Items(1).SubItems(12).Text = "I/O ERROR" And main.FileList.Items(3).SubItems(4).Text = "1280", "READY, I/O ERROR and two READY rows")
        Check(main.RQ_Total_Count.Text = "4" And main.RQ_Error_Count.Text = "1", "counters")
        main.FileList.Items(1).Selected = True
        Using boxes As New MessageBoxes
            boxes.Answer = DialogResult.No
            ' DroneDoc_KeyDown is private, so the Delete key is raised through reflection.
            GetType(DroneDoc).GetMethod("DroneDoc_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main, New KeyEventArgs(Keys.Delete)})
            Check(main.FileList.Items.Count = 4, "No keeps the clips")
            boxes.Answer = DialogResult.Yes
            main.Button2.PerformClick()
            ' The key and Button2 ask the same question, hence one distinct title.
            Check(boxes.Titles.Distinct.SequenceEqual({"Remove selection from queue?"}) And main.FileList.Items.Count = 3, "Delete asks, Yes removes the selected clip")
        End Using
    End Sub

End Class
