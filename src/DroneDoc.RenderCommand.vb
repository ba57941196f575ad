Imports MediaInfoDotNet
Imports System.IO
Imports DroneDocPro.DDocCrypt
Imports System.Security
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO
Imports System.Management
Imports System.Diagnostics


Partial Public Class DroneDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one ffmpeg command line for the given list item from the form's settings, optionally
    ''' followed by a bmxtranswrap rewrap command, and starts them in the background. With CMD_Mode
    ''' 1 the commands run from a batch file; otherwise they are typed into cmd through standard
    ''' input. The item's subitems supply the inputs: 0 is the file name, 1 its folder, 2 a
    ''' timecode, 4 and 5 width and height, 6 the frame rate times 1000, 7 a duration timecode, 8 a
    ''' scan type, 10 a bit depth and 11 a text checked for "Velocity". Subitem 13 receives the
    ''' expected output path.
    ''' </summary>
    Private Sub RenderClip_R(ByVal Videofile As ListViewItem, Optional ByVal CMD_Mode As Integer = 0)
        ' The busy flag and the current item are set before the command is built and are not
        ' cleared anywhere in this method. Video2PNG_R is emptied so it only holds entries for
        ' this render.
        isrendering = True
        Video2PNG_R.Items.Clear()
        Currentitem = Videofile


        ' In Automode a log line is written only when the file name also appears in the watch
        ' list, so files rendered by hand in Automode leave no entry.
        If Automode = True Then
            If Filewatcher.FilesList.FindItemWithText(Videofile.SubItems(0).Text) IsNot Nothing Then
                MMFunctions.AppendTextfile(Application.StartupPath & "\logs", Filewatcher.Session, Format(Now, "yyyy.MM.dd HH:mm:ss") & " | RENDERING: file " & Chr(34) & Videofile.SubItems(0).Text & Chr(34) & " is rendering now.")
            End If
        End If

        Dim ffProcess As New Process() ' not disposed: that would end the output events

            ' Standard error and standard output share one handler, but only BeginErrorReadLine is
            ' called at the end. Only stderr lines, which include ffmpeg's progress and the final
            ' echo marker, ever reach the handler.
            AddHandler ffProcess.ErrorDataReceived, AddressOf Process_OutputDataReceived_R
            AddHandler ffProcess.OutputDataReceived, AddressOf Process_OutputDataReceived_R

            With ffProcess.StartInfo

                ' Mode 1 runs the batch file written near the end of this method. Any other value
                ' starts a bare cmd, which reads its commands from the redirected standard input.
                If CMD_Mode = 1 Then
                    .FileName = Application.UserAppDataPath & "\ffmpeg_conversion.bat"

                Else
                    .FileName = "cmd"
                End If

                .CreateNoWindow = True
                .UseShellExecute = False
                ' Code page 437 matches the writer used on standard input below, so characters in
                ' paths are read and written with the same code page.
                .StandardErrorEncoding = Encoding.GetEncoding(437)

                ' Standard input must be redirected for the cmd path, which feeds the command
                ' lines through it; the error stream must be redirected for the asynchronous
                ' reader started at the end.
                .RedirectStandardInput = True
                .RedirectStandardError = True
                .RedirectStandardOutput = True
            End With
            Dim FFMPEG_CMD As String = Nothing
            Dim FFNAME As String = Nothing

            ' Maps the output rate choice to four shared fields: OutFPS is the ffmpeg frame rate,
            ' DobleOutFPS the rate used before interlacing, FilenameFPS the name tag and
            ' OutFPS_DBL a number used in rate checks. For the interlaced entries 0 to 2,
            ' OutFPS_DBL and DobleOutFPS hold the field rate, so index 1 gives OutFPS "30000/1001"
            ' and OutFPS_DBL about 59.94. For progressive entries 4 to 13 both strings are equal.
            ' Index 3 has no branch, so the fields keep the values left by an earlier call.
            If OUT_FPS.SelectedIndex = 0 Then
                OutFPS = "25"
                DobleOutFPS = "50"
                FilenameFPS = "i50"
                OutFPS_DBL = 50.0
            ElseIf OUT_FPS.SelectedIndex = 1 Then
                OutFPS = "30000/1001"
                DobleOutFPS = "60000/1001"
                FilenameFPS = "i5994"
                OutFPS_DBL = 60000 / 1001
            ElseIf OUT_FPS.SelectedIndex = 2 Then
                OutFPS = "30"
                DobleOutFPS = "60"
                FilenameFPS = "i60"
                OutFPS_DBL = 60.0
            ElseIf OUT_FPS.SelectedIndex = 4 Then
                OutFPS = "24000/1001"
                DobleOutFPS = "24000/1001"
                FilenameFPS = "p23976"
                OutFPS_DBL = 24000 / 1001
            ElseIf OUT_FPS.SelectedIndex = 5 Then
                OutFPS = "24"
                DobleOutFPS = "24"
                FilenameFPS = "p24"
                OutFPS_DBL = 24.0
            ElseIf OUT_FPS.SelectedIndex = 6 Then
                OutFPS = "25"
                DobleOutFPS = "25"
                FilenameFPS = "p25"
                OutFPS_DBL = 25.0
            ElseIf OUT_FPS.SelectedIndex = 7 Then
                OutFPS = "30000/1001"
                DobleOutFPS = "30000/1001"
                FilenameFPS = "p2997"
                OutFPS_DBL = 30000 / 1001
            ElseIf OUT_FPS.SelectedIndex = 8 Then
                OutFPS = "30"
                DobleOutFPS = "30"
                FilenameFPS = "p30"
                OutFPS_DBL = 30.0
            ElseIf OUT_FPS.SelectedIndex = 9 Then
                OutFPS = "48000/1001"
                DobleOutFPS = "48000/1001"
                FilenameFPS = "p47952"
                OutFPS_DBL = 48000 / 1001
            ElseIf OUT_FPS.SelectedIndex = 10 Then
                OutFPS = "48"
                DobleOutFPS = "48"
                FilenameFPS = "p48"
                OutFPS_DBL = 48.0
            ElseIf OUT_FPS.SelectedIndex = 11 Then
                OutFPS = "50"
                DobleOutFPS = "50"
                FilenameFPS = "p50"
                OutFPS_DBL = 50.0
            ElseIf OUT_FPS.SelectedIndex = 12 Then
                OutFPS = "60000/1001"
                DobleOutFPS = "60000/1001"
                FilenameFPS = "p5994"
                OutFPS_DBL = 60000 / 1001
            ElseIf OUT_FPS.SelectedIndex = 13 Then
                OutFPS = "60"
                DobleOutFPS = "60"
                FilenameFPS = "p60"
                OutFPS_DBL = 60.0
            End If
            ' The placement of -r decides how the rate changes. A -r before -i overrides the input
            ' rate, so every frame is kept and played faster or slower. A -r after the input makes
            ' ffmpeg drop or repeat frames. Example: with output 50 and input 25000, 50000 Mod
            ' 25000 = 0, so the input rate is left alone. With input 24000, both remainders are
            ' nonzero, so the input is forced to 25. Subitem 6 must parse as a nonzero integer, or
            ' CInt or Mod throws.
            If INUTFPS_SET.SelectedIndex = 1 Then
                If (CInt(OutFPS_DBL * 1000) Mod CInt(Videofile.SubItems(6).Text) = 0 Or CInt(Videofile.SubItems(6).Text) Mod CInt(OutFPS_DBL * 1000) = 0) AndAlso CInt(Videofile.SubItems(6).Text) <= 60000 Then ' check if output FPS are cleanly divided by input FPS or the other way around
                    FFMPEG_CMD = Chr(34) & Application.StartupPath & "\ffmpeg" & Chr(34) & " -nostdin -y" & " -color_range 1 -i " & Chr(34) & Videofile.SubItems(1).Text & "\" & Videofile.SubItems(0).Text & Chr(34) & " -s 1920x1080" & " -r " & OutFPS & " -map 0:v:0 "
                Else
                    FFMPEG_CMD = Chr(34) & Application.StartupPath & "\ffmpeg" & Chr(34) & " -nostdin -y" & " -r " & OutFPS & " -color_range 1 -i " & Chr(34) & Videofile.SubItems(1).Text & "\" & Videofile.SubItems(0).Text & Chr(34) & " -s 1920x1080" & " -r " & OutFPS & " -map 0:v:0 "
                End If

            Else
                ' When the rate choice is not treated as real, the input rate is forced only in a
                ' few pairings. Those are inputs of 24000 or below rendered to index 0, 25000
                ' rendered to index 4 or 5, and anything above 60000. Example: a 23976 clip to
                ' index 0 gets "-r 25" before -i and is sped up to 25 frames per second. Every
                ' other combination only sets the output rate.
                If CInt(Videofile.SubItems(6).Text) <= 24000 And OUT_FPS.SelectedIndex = 0 Then
                    FFMPEG_CMD = Chr(34) & Application.StartupPath & "\ffmpeg" & Chr(34) & " -nostdin -y" & " -r " & OutFPS & " -color_range 1 -i " & Chr(34) & Videofile.SubItems(1).Text & "\" & Videofile.SubItems(0).Text & Chr(34) & " -s 1920x1080" & " -r " & OutFPS & " -map 0:v:0 "
                ElseIf CInt(Videofile.SubItems(6).Text) = 25000 And OUT_FPS.SelectedIndex = 4 Then
                    FFMPEG_CMD = Chr(34) & Application.StartupPath & "\ffmpeg" & Chr(34) & " -nostdin -y" & " -r " & OutFPS & " -color_range 1 -i " & Chr(34) & Videofile.SubItems(1).Text & "\" & Videofile.SubItems(0).Text & Chr(34) & " -s 1920x1080" & " -r " & OutFPS & " -map 0:v:0 "
                ElseIf CInt(Videofile.SubItems(6).Text) = 25000 And OUT_FPS.SelectedIndex = 5 Then
                    FFMPEG_CMD = Chr(34) & Application.StartupPath & "\ffmpeg" & Chr(34) & " -nostdin -y" & " -r " & OutFPS & " -color_range 1 -i " & Chr(34) & Videofile.SubItems(1).Text & "\" & Videofile.SubItems(0).Text & Chr(34) & " -s 1920x1080" & " -r " & OutFPS & " -map 0:v:0 "
                ElseIf CInt(Videofile.SubItems(6).Text) > 60000 Then
                    FFMPEG_CMD = Chr(34) & Application.StartupPath & "\ffmpeg" & Chr(34) & " -nostdin -y" & " -r " & OutFPS & " -color_range 1 -i " & Chr(34) & Videofile.SubItems(1).Text & "\" & Videofile.SubItems(0).Text & Chr(34) & " -s 1920x1080" & " -r " & OutFPS & " -map 0:v:0 "
                Else
                    FFMPEG_CMD = Chr(34) & Application.StartupPath & "\ffmpeg" & Chr(34) & " -nostdin -y -color_range 1 -i " & Chr(34) & Videofile.SubItems(1).Text & "\" & Videofile.SubItems(0).Text & Chr(34) & " -s 1920x1080" & " -r " & OutFPS & " -map 0:v:0 "
                End If
            End If

            ' MediaInfoDotNet reads the source file's stream information. Audio.Count is the
            ' number of audio streams, not channels, despite the variable's name.
            Dim vid As New MediaFile(Videofile.SubItems(1).Text & "\" & Videofile.SubItems(0).Text)
            Dim FFMPEG_AUDIO As String = Nothing
            Dim AUDIOCHANNELS As Integer = vid.Audio.Count

            ' Codec index 13 keeps every audio stream. Every other codec uses at most the first
            ' four streams, so a file with six streams is mapped as if it had four.
            If CodecCB.SelectedIndex = 13 Then
            ElseIf AUDIOCHANNELS > 4 Then
                AUDIOCHANNELS = 4
            End If

            ' Items whose subitem 11 contains "Velocity" get no source audio unless codec 13 is
            ' chosen. Codecs 5 and 13 still add silent tracks further down when the stream count
            ' is zero.
            If Videofile.SubItems(11).Text.Contains("Velocity") = False Or CodecCB.SelectedIndex = 13 Then
                For audio As Integer = 0 To AUDIOCHANNELS - 1
                    ' The ProRes choices (2 and 3) produce a single audio track. One stream is
                    ' mapped directly; two to four streams are joined with amerge into one
                    ' multichannel track. Every branch leaves the loop after its first pass.
                    ' Example: three streams give
                    ' "[0:a:0][0:a:1][0:a:2]amerge=inputs=3,apad[aout]".
                    If CodecCB.SelectedIndex = 2 Or CodecCB.SelectedIndex = 3 Then
                        If AUDIOCHANNELS = 1 Then
                            FFMPEG_AUDIO = FFMPEG_AUDIO & "-map 0:a:" & audio & " -c:a pcm_s24le -ar 48000" & " -af apad"
                            Exit For
                        ElseIf AUDIOCHANNELS = 2 Then
                            FFMPEG_AUDIO = FFMPEG_AUDIO & "-c:a pcm_s24le -filter_complex " & Chr(34) & "[0:a:0][0:a:1]amerge=inputs=2,apad[aout]" & Chr(34) & " -map " & Chr(34) & "[aout]" & Chr(34)
                            Exit For
                        ElseIf AUDIOCHANNELS = 3 Then
                            FFMPEG_AUDIO = FFMPEG_AUDIO & "-c:a pcm_s24le -filter_complex " & Chr(34) & "[0:a:0][0:a:1][0:a:2]amerge=inputs=3,apad[aout]" & Chr(34) & " -map " & Chr(34) & "[aout]" & Chr(34)
                            Exit For
                        ElseIf AUDIOCHANNELS = 4 Then
                            FFMPEG_AUDIO = FFMPEG_AUDIO & "-c:a pcm_s24le -filter_complex " & Chr(34) & "[0:a:0][0:a:1][0:a:2][0:a:3]amerge=inputs=4,apad[aout]" & Chr(34) & " -map " & Chr(34) & "[aout]" & Chr(34)
                            Exit For
                        End If
                    Else
                        ' Codecs 5 to 11 write each audio channel as its own mono track. Mono
                        ' streams are mapped one per pass. A single stereo stream is split into
                        ' left and right with pan. When there are several streams and the current
                        ' one is stereo, the filter reads streams 0:a:0 and 0:a:1 whatever the
                        ' loop index is. A lone 5.1 stream is split into six tracks. A stream with
                        ' another channel count adds nothing.
                        If CodecCB.SelectedIndex >= 5 And CodecCB.SelectedIndex <= 11 Then
                            If vid.Audio.Item(audio).Channels = 1 Then
                                ' Comparing a string with Nothing in VB treats Nothing as an empty
                                ' string. The test is therefore true only once something has been
                                ' appended, and it adds the separating space only between entries.
                                If FFMPEG_AUDIO <> Nothing Then
                                    FFMPEG_AUDIO = FFMPEG_AUDIO & " "
                                End If
                                FFMPEG_AUDIO = FFMPEG_AUDIO & "-map 0:a:" & audio & " -c:a pcm_s24le -ar 48000" & " -af apad"
                            ElseIf AUDIOCHANNELS = 1 And vid.Audio.Item(audio).Channels = 2 Then

                                If FFMPEG_AUDIO <> Nothing Then
                                    FFMPEG_AUDIO = FFMPEG_AUDIO & " "
                                End If
                                ' pan=1c|c0=c0 and pan=1c|c0=c1 copy the first and second channel
                                ' into mono outputs. apad extends each with silence, so the audio
                                ' never ends before the video; the -shortest or -t option added
                                ' later stops the output.
                                FFMPEG_AUDIO = FFMPEG_AUDIO & "-filter_complex " & Chr(34) & "[0:a:0]pan=1c|c0=c0,apad[left1];[0:a:0]pan=1c|c0=c1,apad[right1]" & Chr(34) & " -map " & Chr(34) & "[left1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[right1]" & Chr(34) & " -c:a pcm_s24le -ar 48000"
                                Exit For
                            ElseIf AUDIOCHANNELS > 1 And vid.Audio.Item(audio).Channels = 2 Then

                                If FFMPEG_AUDIO <> Nothing Then
                                    FFMPEG_AUDIO = FFMPEG_AUDIO & " "
                                End If
                                FFMPEG_AUDIO = FFMPEG_AUDIO & "-filter_complex " & Chr(34) & "[0:a:0]pan=1c|c0=c0,apad[left1];[0:a:0]pan=1c|c0=c1,apad[right1];[0:a:1]pan=1c|c0=c0,apad[left2];[0:a:1]pan=1c|c0=c1,apad[right2]" & Chr(34) & " -map " & Chr(34) & "[left1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[right1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[left2]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[right2]" & Chr(34) & " -c:a pcm_s24le -ar 48000"
                                Exit For
                            ElseIf AUDIOCHANNELS = 1 And vid.Audio.Item(audio).Channels = 6 Then
                                If FFMPEG_AUDIO <> Nothing Then
                                    FFMPEG_AUDIO = FFMPEG_AUDIO & " "
                                End If
                                FFMPEG_AUDIO = FFMPEG_AUDIO & "-filter_complex " & Chr(34) & "apad,channelsplit=channel_layout=5.1[FL][FR][FC][LFE][BL][BR]" & Chr(34) & " -map " & Chr(34) & "[FL]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[FR]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[FC]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[LFE]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[BL]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[BR]" & Chr(34) & " -c:a pcm_s24le -ar 48000" ' split 5.1 to Mono
                                Exit For
                            End If
                        ElseIf CodecCB.SelectedIndex = 13 Or CodecCB.SelectedIndex = 5 Then
                            ' This branch always builds exactly eight mono tracks. Real channels
                            ' are mapped first, and the rest are filled from an anullsrc silence
                            ' source. That source is inserted as the second input by putting "-f
                            ' lavfi -i anullsrc" in front of " -s 1920x1080 -r ", which every
                            ' command variant above contains, so it is addressed as 1:a:0.
                            If vid.Audio.Item(audio).Channels = 1 Then
                                If FFMPEG_AUDIO <> Nothing Then
                                    FFMPEG_AUDIO = FFMPEG_AUDIO & " "
                                End If
                                FFMPEG_AUDIO = FFMPEG_AUDIO & "-map 0:a:" & audio & " -c:a pcm_s24le -ar 48000" & " -af apad"
                                ' Padding is added only on the last pass and only when there are
                                ' at most eight streams. Example: three mono streams map 0:a:0 to
                                ' 0:a:2, then the silence loop runs for 3 to 7 and adds five
                                ' silent tracks, giving eight.
                                If AUDIOCHANNELS - 1 < 7 And audio = AUDIOCHANNELS - 1 Then
                                    FFMPEG_CMD = Replace(FFMPEG_CMD, " -s 1920x1080 -r ", " -f lavfi -i anullsrc=cl=mono" & " -s 1920x1080 -r ")
                                    For sil As Integer = AUDIOCHANNELS To 7
                                        FFMPEG_AUDIO = FFMPEG_AUDIO & " -map 1:a:0 -c:a pcm_s24le" & " -ar 48000" & " -af apad"
                                    Next
                                End If

                            ElseIf AUDIOCHANNELS = 1 And vid.Audio.Item(audio).Channels = 2 Then

                                If FFMPEG_AUDIO <> Nothing Then
                                    FFMPEG_AUDIO = FFMPEG_AUDIO & " "
                                End If
                                FFMPEG_CMD = Replace(FFMPEG_CMD, " -s 1920x1080 -r ", " -f lavfi -i anullsrc=cl=mono" & " -s 1920x1080 -r ")
                                ' A single stereo stream becomes left and right plus six silent
                                ' tracks, giving eight. Example: the filter labels left1 and
                                ' right1 come from 0:a:0, and sil1 to sil6 all come from the
                                ' anullsrc input 1:a:0.
                                FFMPEG_AUDIO = FFMPEG_AUDIO & "-filter_complex " & Chr(34) & "[0:a:0]pan=1c|c0=c0,apad[left1];[0:a:0]pan=1c|c0=c1,apad[right1];[1:a:0]pan=1c|c0=c0,apad[sil1];[1:a:0]pan=1c|c0=c0,volume=0.0,apad[sil2];[1:a:0]pan=1c|c0=c0,volume=0.0,apad[sil3];[1:a:0]pan=1c|c0=c0,volume=0.0,apad[sil4];[1:a:0]pan=1c|c0=c0,volume=0.0,apad[sil5];[1:a:0]pan=1c|c0=c0,volume=0.0,apad[sil6]" & Chr(34) & " -map " & Chr(34) & "[left1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[right1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil2]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil3]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil4]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil5]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil6]" & Chr(34) & " -c:a pcm_s24le -ar 48000"
                                Exit For
                            ElseIf AUDIOCHANNELS > 1 And vid.Audio.Item(audio).Channels = 2 Then
                                If FFMPEG_AUDIO <> Nothing Then
                                    FFMPEG_AUDIO = FFMPEG_AUDIO & " "
                                End If
                                FFMPEG_CMD = Replace(FFMPEG_CMD, " -s 1920x1080 -r ", " -f lavfi -i anullsrc=cl=mono" & " -s 1920x1080 -r ")
                                ' Two stereo streams give four real tracks (left1, right1, left2,
                                ' right2) plus four silent ones, which again totals eight mono
                                ' tracks.
                                FFMPEG_AUDIO = FFMPEG_AUDIO & "-filter_complex " & Chr(34) & "[0:a:0]pan=1c|c0=c0,apad[left1];[0:a:0]pan=1c|c0=c1,apad[right1];[0:a:1]pan=1c|c0=c0,apad[left2];[0:a:1]pan=1c|c0=c1,apad[right2];[1:a:0]pan=1c|c0=c0,apad[sil1];[1:a:0]pan=1c|c0=c0,apad[sil2];[1:a:0]pan=1c|c0=c0,apad[sil3];[1:a:0]pan=1c|c0=c0,apad[sil4]" & Chr(34) & " -map " & Chr(34) & "[left1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[right1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[left2]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[right2]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil2]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil3]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil4]" & Chr(34) & " -c:a pcm_s24le -ar 48000"
                                Exit For
                            ElseIf AUDIOCHANNELS = 1 And vid.Audio.Item(audio).Channels = 6 Then
                                If FFMPEG_AUDIO <> Nothing Then
                                    FFMPEG_AUDIO = FFMPEG_AUDIO & " "
                                End If
                                FFMPEG_CMD = Replace(FFMPEG_CMD, " -s 1920x1080 -r ", " -f lavfi -i anullsrc=cl=mono" & " -s 1920x1080 -r ")
                                ' channelsplit with the 5.1 layout yields six named mono pads (FL,
                                ' FR, FC, LFE, BL, BR). Two silent pads bring the count to eight.
                                FFMPEG_AUDIO = FFMPEG_AUDIO & "-filter_complex " & Chr(34) & "apad,channelsplit=channel_layout=5.1[FL][FR][FC][LFE][BL][BR];[1:a:0]pan=1c|c0=c0,volume=0.0,apad[sil1];[1:a:0]pan=1c|c0=c0,volume=0.0,apad[sil2]" & Chr(34) & " -map " & Chr(34) & "[FL]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[FR]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[FC]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[LFE]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[BL]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[BR]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil1]" & Chr(34) & " -c:a pcm_s24le -ar 48000 -map " & Chr(34) & "[sil2]" & Chr(34) & " -c:a pcm_s24le -ar 48000" ' split 5.1 to Mono
                                Exit For
                            Else
                                ' Any other stream layout, such as a four-channel stream, discards
                                ' the source audio for this pass and adds eight silent tracks
                                ' instead.
                                FFMPEG_CMD = Replace(FFMPEG_CMD, " -s 1920x1080 -r ", " -f lavfi -i anullsrc=cl=mono" & " -s 1920x1080 -r ")
                                For sil As Integer = 0 To 7
                                    FFMPEG_AUDIO = FFMPEG_AUDIO & " -map 1:a:0 -c:a pcm_s24le" & " -ar 48000" & " -af apad"
                                Next

                                'adds 8 genlocked mono silence audio tracks for fullaudio productions
                            End If
                        Else
                            ' Codecs not handled above map every kept stream unchanged as its own
                            ' 24-bit, 48 kHz track, padded with apad.
                            If FFMPEG_AUDIO <> Nothing Then
                                FFMPEG_AUDIO = FFMPEG_AUDIO & " "
                            End If
                            FFMPEG_AUDIO = FFMPEG_AUDIO & "-map 0:a:" & audio & " -c:a pcm_s24le -ar 48000" & " -af apad"
                        End If
                    End If
                Next
            End If
            'Missing audio in Interview
            If CodecCB.SelectedIndex = 13 And AUDIOCHANNELS = 0 Then
                ' Sources without any audio stream still get eight silent mono tracks for codec
                ' 13.
                FFMPEG_CMD = Replace(FFMPEG_CMD, " -s 1920x1080 -r ", " -f lavfi -i anullsrc=cl=mono" & " -s 1920x1080 -r ")
                For sil As Integer = 0 To 7
                    FFMPEG_AUDIO = FFMPEG_AUDIO & " -map 1:a:0 -c:a pcm_s24le" & " -ar 48000" & " -af apad"
                Next
            End If

            ' Codec 5 gets the same eight silent tracks when the source has no audio stream.
            If CodecCB.SelectedIndex = 5 And AUDIOCHANNELS = 0 Then
                FFMPEG_CMD = Replace(FFMPEG_CMD, " -s 1920x1080 -r ", " -f lavfi -i anullsrc=cl=mono" & " -s 1920x1080 -r ")
                For sil As Integer = 0 To 7
                    FFMPEG_AUDIO = FFMPEG_AUDIO & " -map 1:a:0 -c:a pcm_s24le" & " -ar 48000" & " -af apad"
                Next

            End If

            ' The audio options follow the video mapping. The trailing space separates them from
            ' the video codec options appended next.
            If FFMPEG_AUDIO <> Nothing Then
                FFMPEG_CMD = FFMPEG_CMD & FFMPEG_AUDIO & " "
            End If

            Dim FFNAME_NOEXT As String = Nothing ' TMP filename output
            Dim In_filename As String = Nothing

            ' OutDir stays empty outside Automode and when no queued watch-list entry matches. In
            ' those cases the Automode paths below would begin with a backslash.
            Dim OutDir As String = ""
            If Automode = True Then
                Dim GET_SELECTED_FILECONVERSION As ListViewItem
                GET_SELECTED_FILECONVERSION = Nothing
                ' Only entries still marked "IN QUEUE" whose stored full path equals this item's
                ' folder plus name are considered. The first match wins.
                For Each listitm As ListViewItem In Filewatcher.FilesList.Items
                    If listitm.SubItems(2).Text = "IN QUEUE" Then
                        If listitm.SubItems(1).Text = Videofile.SubItems(1).Text & "\" & Videofile.SubItems(0).Text Then
                            GET_SELECTED_FILECONVERSION = listitm
                            Exit For
                        End If
                    End If
                Next

                Dim Watchfolder_Sub_Dir As String
                Dim Sub_Dir As String

                If Not GET_SELECTED_FILECONVERSION Is Nothing Then
                    ' The source's subfolder below the watch folder is mirrored under the output
                    ' folder. Example: a watch folder "D:\in" and a file in "D:\in\day1\cam" give
                    ' Sub_Dir "day1\cam", and OutDir becomes the out folder plus "\day1\cam". The
                    ' folder is created if missing. Replace matches text case-sensitively.
                    Watchfolder_Sub_Dir = Path.GetDirectoryName(GET_SELECTED_FILECONVERSION.SubItems(1).Text)
                    Sub_Dir = Replace(Watchfolder_Sub_Dir, Filewatcher.WatchFolder_TB.Text, "").TrimStart("\").TrimEnd("\")
                    OutDir = Filewatcher.WatchFolderOut_TB.Text.TrimEnd("\")
                    If Sub_Dir <> "" Then
                        OutDir = OutDir & "\" & Sub_Dir
                        If FileIO.FileSystem.DirectoryExists(OutDir) = False Then
                            FileIO.FileSystem.CreateDirectory(OutDir)
                        End If
                    End If
                End If
            End If

            ' With the automatic colour depth choice (index 0), a source bit depth other than 8
            ' jumps to the 10-bit DNxHD 185x settings. Example: subitem 10 "10" leads to 185x. A
            ' depth text that CInt cannot parse throws, and the exception is swallowed, so the
            ' 8-bit settings remain.
            If CodecCB.SelectedIndex = 0 Then ' DNxHD 120
                If ColorDepth_CB.SelectedIndex = 0 Then
                    Try
                        If CInt(Videofile.SubItems(10).Text) <> 8 Then
                            GoTo DNXHD_185x
                        End If
                    Catch ex As Exception
                        ' Do nothing.
                    End Try
                End If
                FFMPEG_CMD = FFMPEG_CMD & "-c:v dnxhd -b:v 120M -pix_fmt yuv422p "
                ' A personal suffix replaces the whole generated name only when the box is checked
                ' and the text is not empty. The generated name is the format, "_1080" and the FPS
                ' tag, for example "DNxHD120_1080i50.mov".
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & ".mov"
                Else
                    FFNAME = FFNAME & "DNxHD120_1080" & FilenameFPS & ".mov"
                End If
                If Automode = True Then
                    ' Subitem 13 records the full output path, which is the folder, the source
                    ' base name, "_" and FFNAME. Example: "clip.mp4" with OutPath "E:\out\" gives
                    ' "E:\out\clip_DNxHD120_1080i50.mov"; trimming the trailing backslash avoids a
                    ' doubled separator.
                    Videofile.SubItems(13).Text = OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                End If
            ElseIf CodecCB.SelectedIndex = 1 Then ' DNxHD 185x
DNXHD_185x:
                FFMPEG_CMD = FFMPEG_CMD & "-c:v dnxhd -b:v 185M -pix_fmt yuv422p10 "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & ".mov"
                Else
                    FFNAME = FFNAME & "DNxHD185x_1080" & FilenameFPS & ".mov"
                End If
                If Automode = True Then
                    Videofile.SubItems(13).Text = OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                End If

            ElseIf CodecCB.SelectedIndex = 2 Then ' proresHQ
                If ColorDepth_CB.SelectedIndex = 0 Then
                    Try
                        If CInt(Videofile.SubItems(10).Text) <> 8 Then
                            GoTo PRORES_4444
                        End If
                    Catch ex As Exception
                        ' Do nothing.
                    End Try
                End If
                ' prores_ks profile 3 with 10-bit 4:2:2 is used for 8-bit sources or forced depth.
                ' Other depths jump to profile 4 with 12-bit 4:4:4 below.
                FFMPEG_CMD = FFMPEG_CMD & "-c:v prores_ks -profile:v 3 -pix_fmt yuv422p10le "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & ".mov"
                Else
                    FFNAME = FFNAME & "ProRes422HQ_10-bit_1080" & FilenameFPS & ".mov"
                End If
                If Automode = True Then
                    Videofile.SubItems(13).Text = OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                End If

            ElseIf CodecCB.SelectedIndex = 3 Then
PRORES_4444:
                FFMPEG_CMD = FFMPEG_CMD & "-c:v prores_ks -profile:v 4 -pix_fmt yuv444p12le "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & ".mov"
                Else
                    FFNAME = FFNAME & "ProRes444HQ-10-bit_1080" & FilenameFPS & ".mov"
                End If
                If Automode = True Then
                    Videofile.SubItems(13).Text = OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                End If

            ElseIf CodecCB.SelectedIndex = 5 Then
                ' These are XDCAM HD422 style settings. They set a constant 50 Mbit rate, a closed
                ' GOP of 12 frames with 2 B-frames and a fixed B-frame strategy. A very high
                ' sc_threshold keeps scene cuts from inserting extra I-frames, so the GOP
                ' structure stays fixed.
                FFMPEG_CMD = FFMPEG_CMD & "-vcodec mpeg2video -pix_fmt yuv422p -b:v 50M -minrate 50M -maxrate 50M -profile:v 0 -level:v 2 -g 12 -bf 2 -flags +cgop -b_strategy 0 -mpv_flags +strict_gop -sc_threshold 1000000000 "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & ".mxf"
                Else
                    FFNAME = FFNAME & "OP-1A_XDCAMHD422_1080" & FilenameFPS & ".mxf"
                End If

                If Automode = True Then
                    Videofile.SubItems(13).Text = OutDir.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                End If
            ElseIf CodecCB.SelectedIndex = 6 Then
                If ColorDepth_CB.SelectedIndex = 0 Then
                    Try
                        If CInt(Videofile.SubItems(10).Text) <> 8 Then
                            GoTo DNXHD_185xMXF
                        End If
                    Catch ex As Exception
                        ' Do nothing.
                    End Try
                End If
                FFMPEG_CMD = FFMPEG_CMD & "-c:v dnxhd -b:v 120M -pix_fmt yuv422p "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & ".mxf"
                Else
                    FFNAME = FFNAME & "OP-1A_DNxHD120_1080" & FilenameFPS & ".mxf"
                End If
                If Automode = True Then
                    Videofile.SubItems(13).Text = OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                End If
            ElseIf CodecCB.SelectedIndex = 7 Then
DNXHD_185xMXF:
                FFMPEG_CMD = FFMPEG_CMD & "-c:v dnxhd -b:v 185M -pix_fmt yuv422p10 "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & ".mxf"
                Else
                    FFNAME = FFNAME & "OP-1A_DNxHD185X_1080" & FilenameFPS & ".mxf"
                End If
                If Automode = True Then
                    Videofile.SubItems(13).Text = OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME
                End If

            ElseIf CodecCB.SelectedIndex = 9 Then
                ' Codecs 9 to 11 make ffmpeg write an intermediate "_TMP.mxf". In_filename becomes
                ' the base of the rewrapped result. Subitem 13 records the video file the avid
                ' rewrap is expected to produce, which is that base plus "_v1.mxf", not the ffmpeg
                ' output.
                FFMPEG_CMD = FFMPEG_CMD & "-vcodec mpeg2video -pix_fmt yuv422p -b:v 50M -minrate 50M -maxrate 50M -profile:v 0 -level:v 2 -g 12 -bf 2 -flags +cgop -b_strategy 0 -mpv_flags +strict_gop -sc_threshold 1000000000 "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & "_TMP.mxf"
                    In_filename = FilenameSuffix.Text
                Else
                    FFNAME = FFNAME & "OP-1A_XDCAMHD422_1080" & FilenameFPS & "_TMP.mxf"
                    In_filename = "OP-ATOM_XDCAMHD422_1080_ATOM"
                End If

                If Automode = True Then
                    Videofile.SubItems(13).Text = OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & "_v1.mxf"
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & "_v1.mxf"
                End If
            ElseIf CodecCB.SelectedIndex = 10 Then
                ' Same depth rule as above: non-8-bit sources under the automatic depth choice
                ' jump to the 185x OP-Atom settings.
                If ColorDepth_CB.SelectedIndex = 0 Then
                    Try
                        If CInt(Videofile.SubItems(10).Text) <> 8 Then
                            GoTo DNXHD_185xOPATOM
                        End If
                    Catch ex As Exception
                        ' Do nothing.
                    End Try
                End If
                FFMPEG_CMD = FFMPEG_CMD & "-c:v dnxhd -b:v 120M -pix_fmt yuv422p "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & "_TMP.mxf"
                    In_filename = FilenameSuffix.Text
                Else
                    FFNAME = FFNAME & "OP-1A_DNxHD120_1080" & FilenameFPS & "_TMP.mxf"
                    In_filename = "OP-ATOM_DNxHD120_1080"
                End If
                If Automode = True Then
                    Videofile.SubItems(13).Text = OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & "_v1.mxf"
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & "_v1.mxf"
                End If
            ElseIf CodecCB.SelectedIndex = 11 Then
DNXHD_185xOPATOM:
                FFMPEG_CMD = FFMPEG_CMD & "-c:v dnxhd -b:v 185M -pix_fmt yuv422p10 "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & "_TMP.mxf"
                    In_filename = FilenameSuffix.Text
                Else
                    FFNAME = FFNAME & "OP-1A_DNxHD185x_1080" & FilenameFPS & "_TMP.mxf"
                    In_filename = "OP-ATOM_DNxHD185x_1080"
                End If
                If Automode = True Then
                    Videofile.SubItems(13).Text = OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & "_v1.mxf"
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & "_v1.mxf"
                End If

            ElseIf CodecCB.SelectedIndex = 13 Then 'ARD - ZDF High Definition
                ' The settings are intra-only (-g 1) AVC-Intra class 100 at a constant 100 Mbit
                ' with BT.709 tags. Because this "-r 25" comes after the earlier output -r, the
                ' output rate is 25 whatever OUT_FPS selects. FilenameFPS still follows the
                ' selection.
                FFMPEG_CMD = FFMPEG_CMD & "-c:v libx264 -r 25 -g 1 -pix_fmt yuv422p10le -b:v 100M -minrate 100M -maxrate 100M -tune psnr -color_range 2 -avcintra-class 100 -color_primaries bt709 -color_trc bt709 -colorspace bt709 -vtag ai12 "
                If PersnalFileSuffixCB.Checked = True And FilenameSuffix.Text <> "" Then
                    FFNAME = FFNAME & FilenameSuffix.Text & "_TMP.mxf"
                    In_filename = FilenameSuffix.Text
                Else
                    FFNAME = FFNAME & "OP-1A_ARD-ZDF-02a" & FilenameFPS & "_TMP.mxf"
                    In_filename = "OP-1A_ARD-ZDF-02a"
                End If
                If Automode = True Then
                    ' The recorded path is the final OP1A file made by the rewrap. It has ".mxf"
                    ' but no "_v1", unlike the avid output of codecs 9 to 11.
                    Videofile.SubItems(13).Text = OutDir.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & ".mxf"
                Else
                    Videofile.SubItems(13).Text = OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & ".mxf"
                End If
            End If

            Dim LOGOFILTER As String = Nothing
            ' In demo mode a watermark image is checked, written to disk and later overlaid on the
            ' video.
            If Activation_LBL.Text.Contains("DEMO") Then

                If Not FileIO.FileSystem.DirectoryExists(Application.StartupPath & "\ddpro_tmp\") Then
                    FileIO.FileSystem.CreateDirectory(Application.StartupPath & "\ddpro_tmp\")
                End If

                ' An old logo file is removed first. If it cannot be deleted, ExitProgram(1) is
                ' called and nothing is rendered.
                If FileIO.FileSystem.FileExists(Application.StartupPath & "\ddpro_tmp\logo.png") Then
                    Try
                        FileIO.FileSystem.DeleteFile(Application.StartupPath & "\ddpro_tmp\logo.png")
                    Catch ex As Exception
                        ExitProgram(1)
                        Exit Sub
                    End Try
                End If

                Dim Logo As New Bitmap(My.Resources.demologo_600x200)
                ' The stored string is the expected output of the check below. It is compared as
                ' text only and its content is not interpreted here.
                Dim ENCRYPT_FRAMES As String = "3bnd6RfUH9soU83FTP8XPd253ekX1B/bKFPNxUz/Fz0EyGAuuuZeXjF+NmQWizguR6WjCrBz5oG5xFqOYCAs5sfVh9mRzv64myhQBvr5Q0bPMO0e0jf2gTM9eTlWgUhDeSY1dq7hIIgckzew/2mbp71kATCGORce6ooYuIIPpi3+jC2XS5tSfJyeALuzB0W81oDpR80u9gWicQqdwOrnN+0CZLXs8+57Vj30EZzb9Xn51Oc73AQfp9jwDY5W9zORzuiUR4iXZ6jsPJRdT+z/dsuJ+U7Ko/Avoqnl6duOwlTfBx8f2a7aX3KLw4dHFzvw3pYJXFKDziFJu3KiSekqXtcHHq2PMyBWjv/JkOAnwWmLdwcBp2Q3vXV5Vku4jjIf/CQcpwDcfREL6lWnfJVohpqpK/ZYuRSnce7E3rSEpVEbC+vippuYJ0cTSQN9UZwqTs8lnlyGqtLjNd0wtfUuVZ5KA5tGDiuCcUTbRAhwtY2G2JV4SB7l7Vu0EengyJeKwjAnHgvdXU7wfsF5YLpg1mDMy/CemQeyY4izyzE/cvR3iztuuuuYQ8K2yqf3M8U2VyLX97eSClmR8Gfgi4YoRn36FK36t1AFTwNjuyFXn7iwlWxf6xOV2OFok6dy3WEYBz0+W+/M0HnKVcwiDKlqYjrs3DRIeGDuMrHWlVoyJ/uDoh+WU2Y9Jvdkx/XP4oWBeFR9izU46LzDDHonw5Ab6kgB2/Xy4/5VG0NkeFhgfggCqUHoQx8ejOzIIXHDnGv5mrvV7kMQPm7cyZHh4GHlS3Ljac5XnxiMcY5bNnMK+teDyNbDIlauM24olqT3KBS43CubKeC/rq1Gg3oibJe5jWQPWzNfAPbfX+NPBpLB38aq75KCZNo5GxhY2Xn6s5HmLNbgV0+Bg326XNghBN1mIjRFBdmYushmD1lfD2I5l5i3JUhtPsj6eHOKpQzhK6Jb9pRYwKMewmslr7vvKF1vNGphT+j+iPMU9MNSLA1DH4v4eFVzT9Zo31E3NYnmqYfT0vNDmDsTAGHYQKePBC34hyYjf0Y6I2gEtFqMY0Ry2tHVei1Jhcuq4Ll0X0gGICyjtmOXbpP674KH8tfu74BevbX51OaGDN9Lf3Re/pVWitFie9bcKjWTLaLHRM2u8FCG3bnd6RfUH9soU83FTP8XPahb0KWfx5afSgJJqCl40UaN57elT+BYKlV/XW/8udqAoRDrNiseroZqijBim3YntQgwAIDssfUVXK8+lA8LPkpy78Ep/O4woXIAjGIymsbD2/nYtw0uzpzgnAgWjzwZKd253ekX1B/bKFPNxUz/Fz3VzzA0VPMRJTvNwYo7halPYUO0QkNKY4dfYoZvxyC3RQ=="
                Dim Cr_Img_Raw As String = Nothing

                'read and write frames
                For X As Integer = 0 To Logo.Width - 1 Step 50 'Added "Step 50" to reduce verification load => less CPU utilization
                    For Y As Integer = 0 To Logo.Height - 1 Step 50 'Added "Step 50" to reduce verification load => less CPU utilization
                        Dim pixelColor As Color = Logo.GetPixel(X, Y)
                        ' Each sampled pixel adds its R, G, B and A values as decimal text with no
                        ' separators, in column-major order. The result depends on both the pixel
                        ' values and this scan order.
                        Cr_Img_Raw &= pixelColor.R.ToString & pixelColor.G.ToString & pixelColor.B.ToString & pixelColor.A.ToString
                    Next Y
                Next X

                ' The sampled text is encrypted with the key in instr and must match the stored
                ' string exactly. Any difference calls ExitProgram(2) and aborts the render.
                If Not AESCrypter.AES_Encrypt(Cr_Img_Raw, instr) = ENCRYPT_FRAMES Then
                    ExitProgram(2)
                    Exit Sub
                End If

                Logo.Save(Application.StartupPath & "\ddpro_tmp\logo.png")

                ' The logo is scaled in proportion to the source frame, not to the 1920x1080
                ' output. Example: 3840x2160 gives 2400x800, and 1920x1080 gives 1200x400. The
                ' subitem texts are converted to numbers implicitly, and the results are rounded
                ' to integers.
                Dim LOGO_WIDTH As Integer = Videofile.SubItems(4).Text / 1920 * 1200
                Dim LOGO_HEIGHT As Integer = Videofile.SubItems(5).Text / 1080 * 400
                Dim RESIZE_LOGO As String = Nothing
                If FileIO.FileSystem.FileExists(Application.StartupPath & "\ddpro_tmp\logo.png") Then
                    Logo = New Bitmap(MMFunctions.ResizeImage(MMFunctions.SafeImageFromFile(Application.StartupPath & "\ddpro_tmp\logo.png"), LOGO_WIDTH, LOGO_HEIGHT))
                Else
                    ' An OkOnly box can only return Ok, so the method always returns here when the
                    ' saved logo is missing.
                    If MsgBox("Some necessary files cannot be found!", MsgBoxStyle.OkOnly, "Render failed!") = MsgBoxResult.Ok Then
                        Exit Sub
                    End If
                End If

                ' Putting the size in the file name keeps differently sized logos apart in the
                ' temp folder.
                Dim file_final As String = Application.StartupPath & "\ddpro_tmp\Logo_" & CStr(LOGO_WIDTH) & "_" & CStr(LOGO_HEIGHT) & ".png"
                Logo.Save(file_final, System.Drawing.Imaging.ImageFormat.Png)
                Logo.Dispose()

                ' The filter string begins with "-vf" and a quote and ends in a comma. It can
                ' therefore replace the "-vf" opening of another chain and put the centred overlay
                ' first. The movie path is relative, so it resolves against the current directory
                ' that ffmpeg inherits, because no WorkingDirectory is set.
                LOGOFILTER &= "-vf " & Chr(34) & "movie='ddpro_tmp/" & Path.GetFileName(file_final) & "'[watermark];[in][watermark]overlay=x=(main_w-overlay_w)/2:y=(main_h-overlay_h)/2,"

            End If
            Dim SHARP_UNSHARP As String = Nothing
            Dim INPUT_VIDEOHEIGHT As Integer = CInt(Videofile.SubItems(5).Text)

            ' Indexes below 3 are the interlaced outputs. Sources shorter than 1080 or taller than
            ' 1600 lines get an explicit scale with unsharp. Heights from 1080 to 1600 are only
            ' resized by the -s 1920x1080 option.
            If OUT_FPS.SelectedIndex < 3 Then
                If INPUT_VIDEOHEIGHT < 1080 Or INPUT_VIDEOHEIGHT > 1600 Then
                    ' A negative unsharp amount softens, so SCALEFILTER counters aliasing.
                    ' Example: 2160 lines give (0.5 - 1) / 4 = -0.125. Upscaled sources use ((1080
                    ' / h) - 2) / 3, so 720 lines give about -0.167 and 540 lines give 0.
                    ' Replacing "," with "." keeps the ffmpeg argument valid under cultures that
                    ' print a decimal comma.
                    Dim SCALEFILTER As Single = ((1080 / INPUT_VIDEOHEIGHT) - 1) / 4
                    If INPUT_VIDEOHEIGHT < 1080 Then SCALEFILTER = ((1080 / INPUT_VIDEOHEIGHT) - 2) / 3
                    ' The templates use placeholder tokens that are replaced in two steps.
                    ' Interlaced sources keep their fields and get no fps filter. Progressive
                    ' sources are first set to the field rate and then woven with interlace at top
                    ' field first. Example for 25i: fps=50, then interlace gives 25 frames of 50
                    ' fields.
                    If Videofile.SubItems(8).Text.StartsWith("i") Then
                        SHARP_UNSHARP = Replace("-flags +ildct+ilme -top 1 -vf " & Chr(34) & "THEFPSSCALEMEUHDUNSHARP" & Chr(34), "THEFPS", "")
                        SHARP_UNSHARP = Replace(SHARP_UNSHARP, "SCALEMEUHDUNSHARP", "scale=1920x1080,unsharp=3:3:" & Replace(SCALEFILTER, ",", ".") & ":3:3:" & Replace(SCALEFILTER, ",", ".") & "")
                    Else
                        SHARP_UNSHARP = Replace("-flags +ildct+ilme -top 1 -vf " & Chr(34) & "THEFPSSCALEMEUHDUNSHARPinterlace=lowpass=2:scan=tff" & Chr(34), "THEFPS", "fps=" & DobleOutFPS & ",")
                        SHARP_UNSHARP = Replace(SHARP_UNSHARP, "SCALEMEUHDUNSHARP", "scale=1920x1080,unsharp=3:3:" & Replace(SCALEFILTER, ",", ".") & ":3:3:" & Replace(SCALEFILTER, ",", ".") & ",")
                    End If
                Else
                    ' Interlaced sources in the 1080 to 1600 range only get the interlaced
                    ' encoding flags and no filter chain. Both branches give the same string.
                    If Videofile.SubItems(8).Text.StartsWith("i") And Videofile.SubItems(8).Text.Contains("UFF") Then
                        SHARP_UNSHARP = "-flags +ildct+ilme -top 1"
                    ElseIf Videofile.SubItems(8).Text.StartsWith("i") Then
                        SHARP_UNSHARP = "-flags +ildct+ilme -top 1"
                    Else
                        ' Progressive sources are converted by P2I_CB. Index 0 or none uses
                        ' HARD_DROP, which applies fps to the field rate and then interlace with
                        ' lowpass, using spline scaling.
                        If P2I_CB.SelectedIndex < 1 Then
HARD_DROP:
                            SHARP_UNSHARP = Replace("-flags +ildct+ilme -top 1 -vf " & Chr(34) & "THEFPSSCALEMEUHDUNSHARPinterlace=lowpass=1:scan=tff" & Chr(34) & " -sws_flags spline", "THEFPS", "fps=" & DobleOutFPS & ",")
                            SHARP_UNSHARP = Replace(SHARP_UNSHARP, "SCALEMEUHDUNSHARP", "scale=1920x1080,")
                        ElseIf P2I_CB.SelectedIndex = 1 Then
                            ' Sources at up to half the field rate use the plain conversion.
                            ' Example for 25i: OutFPS_DBL 50 makes the limit 25000, so a 25000
                            ' clip takes HARD_DROP. A 50000 clip instead gets three tblend average
                            ' passes, which blend neighbouring frames before interlacing.
                            If CInt(Videofile.SubItems(6).Text) <= OutFPS_DBL * 1000 / 2 Then
                                GoTo HARD_DROP
                            Else
                                SHARP_UNSHARP = Replace("-flags +ildct+ilme -top 1 -vf " & Chr(34) & "THEFPSSCALEMEUHDUNSHARPinterlace=lowpass=1:scan=tff" & Chr(34) & " -sws_flags spline", "THEFPS", "fps=" & DobleOutFPS & ",")
                                SHARP_UNSHARP = Replace(SHARP_UNSHARP, "SCALEMEUHDUNSHARP", "scale=1920x1080,unsharp=3:5:-.5:5:3:0,tblend=average,tblend=average,tblend=average,")
                            End If
                        ElseIf P2I_CB.SelectedIndex = 2 Then
                            ' Index 2 works at 3840x2160: a pp=l5 pass, frame blending and
                            ' sharpening, then scaling back down to 1080 with a second unsharp,
                            ' before the fields are woven.
                            SHARP_UNSHARP = Replace("-flags +ildct+ilme -top 1 -vf " & Chr(34) & "THEFPSSCALEMEUHDUNSHARPinterlace=lowpass=1:scan=tff" & Chr(34) & " -sws_flags spline", "THEFPS", "fps=" & DobleOutFPS & ",")
                            SHARP_UNSHARP = Replace(SHARP_UNSHARP, "SCALEMEUHDUNSHARP", "scale=3840x2160,pp=l5,tblend=average,unsharp=3:5:-.25:3:5:0,scale=1920x1080,unsharp=3:5:-.25:3:5:0,")
                        End If
                    End If
                End If
            ElseIf OUT_FPS.SelectedIndex > 3 Then
                If INPUT_VIDEOHEIGHT <> 1080 Then
                    Dim SCALEFILTER As Single = ((1080 / INPUT_VIDEOHEIGHT) - 1) / 4
                    If INPUT_VIDEOHEIGHT < 1080 Then SCALEFILTER = ((1080 / INPUT_VIDEOHEIGHT) - 2) / 3
                    If Videofile.SubItems(8).Text.StartsWith("i") Then
                        SHARP_UNSHARP = Replace("-vf " & Chr(34) & "THEFPSSCALEMEUHDUNSHARPyadif=0:0:0,pp=l5" & Chr(34), "THEFPS", "")
                        SHARP_UNSHARP = Replace(SHARP_UNSHARP, "SCALEMEUHDUNSHARP", "scale=1920:1080,unsharp=3:3:" & Replace(SCALEFILTER, ",", ".") & ":3:3:" & Replace(SCALEFILTER, ",", ".") & ",")
                    Else
                        SHARP_UNSHARP = Replace("-vf " & Chr(34) & "THEFPSSCALEMEUHDUNSHARP,pp=l5" & Chr(34), "THEFPS", "")
                        SHARP_UNSHARP = Replace(SHARP_UNSHARP, "SCALEMEUHDUNSHARP", "scale=1920:1080,unsharp=3:3:" & Replace(SCALEFILTER, ",", ".") & ":3:3:" & Replace(SCALEFILTER, ",", ".") & "")
                    End If
                Else 'If no resizing => 1080 input
                    If Videofile.SubItems(8).Text.StartsWith("i") Then
                        ' 1080-line sources are not resized, but interlaced ones get a fixed
                        ' -0.125 softening before deinterlacing. Progressive ones get a fixed
                        ' -.25.
                        Dim SCALEFILTER As Single = -0.125
                        SHARP_UNSHARP = Replace("-vf " & Chr(34) & "THEFPSSCALEMEUHDUNSHARPyadif=0:0:0,pp=l5" & Chr(34), "THEFPS", "")
                        SHARP_UNSHARP = Replace(SHARP_UNSHARP, "SCALEMEUHDUNSHARP", "scale=1920:1080,unsharp=3:3:" & Replace(SCALEFILTER, ",", ".") & ":3:3:" & Replace(SCALEFILTER, ",", ".") & ",")
                    Else
                        SHARP_UNSHARP = Replace("-vf " & Chr(34) & "THEFPSSCALEMEUHDUNSHARP,pp=l5" & Chr(34), "THEFPS", "")
                        SHARP_UNSHARP = Replace(SHARP_UNSHARP, "SCALEMEUHDUNSHARP", "scale=1920:1080,unsharp=3:3:-.25:3:3:-.25")
                    End If
                End If
            Else
            End If
            ' When only the field flags are present there is no "-vf" to replace. The logo chain
            ' is appended with its trailing comma removed and a closing quote. Example: the flags
            ' followed by -vf, a quote, "movie=...overlay=..." and a quote.
            If SHARP_UNSHARP = "-flags +ildct+ilme -top 1" Then
                If LOGOFILTER <> Nothing Then
                    If Not SHARP_UNSHARP.Contains("-vf " & Chr(34)) Then
                        SHARP_UNSHARP = SHARP_UNSHARP & " " & LOGOFILTER.TrimEnd(",") & Chr(34)
                    Else
                        SHARP_UNSHARP = Replace(SHARP_UNSHARP, "-vf " & Chr(34), LOGOFILTER)
                    End If
                End If
            Else
                If LOGOFILTER <> Nothing Then
                    ' Otherwise the "-vf" opening is swapped for the logo chain, so the overlay
                    ' runs before the existing filters in the same quoted chain.
                    SHARP_UNSHARP = Replace(SHARP_UNSHARP, "-vf " & Chr(34), LOGOFILTER)
                End If
            End If
            ' CUT_TIME is set only where the input rate is forced. In those cases every source
            ' frame is kept, so the length changes. The new length is the source duration divided
            ' by the new rate and multiplied by the source rate. Example: a 60000 ms clip at 24000
            ' rendered at 25000 gives 60000 / 25000 * 24000 = 57600 ms.
            Dim CUT_TIME As String = ""
            If INUTFPS_SET.SelectedIndex = 1 Then 'input FPS =0, if input fps is real fps = 1
                ' FPSFACTOR is the output frame rate times 1000. The interlaced index 0 and the
                ' progressive index 6 both keep the default 25000, the frame rate and not the
                ' field rate.
                Dim FPSFACTOR As Integer = 25000
                If OUT_FPS.SelectedIndex = 1 Then
                    FPSFACTOR = 29970
                ElseIf OUT_FPS.SelectedIndex = 2 Then
                    FPSFACTOR = 30000
                ElseIf OUT_FPS.SelectedIndex = 4 Then
                    FPSFACTOR = 23976
                ElseIf OUT_FPS.SelectedIndex = 5 Then
                    FPSFACTOR = 24000
                ElseIf OUT_FPS.SelectedIndex = 7 Then
                    FPSFACTOR = 29970
                ElseIf OUT_FPS.SelectedIndex = 8 Then
                    FPSFACTOR = 30000
                ElseIf OUT_FPS.SelectedIndex = 9 Then
                    FPSFACTOR = 47952
                ElseIf OUT_FPS.SelectedIndex = 10 Then
                    FPSFACTOR = 48000
                ElseIf OUT_FPS.SelectedIndex = 11 Then
                    FPSFACTOR = 50000
                ElseIf OUT_FPS.SelectedIndex = 12 Then
                    FPSFACTOR = 59940
                ElseIf OUT_FPS.SelectedIndex = 13 Then
                    FPSFACTOR = 60000
                End If
                Dim NEW_OUTPUT As Long
                Dim OUTPUT_TC() As String
                NEW_OUTPUT = (MMFunctions.MillisecondsFromTC(Videofile.SubItems(7).Text, CInt(Videofile.SubItems(6).Text)).TotalMilliseconds / (FPSFACTOR) * CInt(Videofile.SubItems(6).Text))
                ' The new length in milliseconds is turned into a timecode at the source rate. Its
                ' first three fields become hours, minutes and seconds. The frames field is
                ' converted back to milliseconds and printed with three digits after the dot, as
                ' ffmpeg's -t expects.
                OUTPUT_TC = Split(MMFunctions.TimecodeFromMilliseconds(NEW_OUTPUT, CInt(Videofile.SubItems(6).Text)), ":")
                CUT_TIME = " -t " & OUTPUT_TC(0) & ":" & OUTPUT_TC(1) & ":" & OUTPUT_TC(2) & "." & Format(MMFunctions.MillisecondsFromTC("00:00:00:" & OUTPUT_TC(3), CInt(Videofile.SubItems(6).Text)).TotalMilliseconds, "000")
            ElseIf CInt(Videofile.SubItems(6).Text) <= 24000 And OUT_FPS.SelectedIndex = 0 Then
                Dim NEW_OUTPUT As Long
                Dim OUTPUT_TC() As String
                NEW_OUTPUT = (MMFunctions.MillisecondsFromTC(Videofile.SubItems(7).Text, CInt(Videofile.SubItems(6).Text)).TotalMilliseconds / 25000 * CInt(Videofile.SubItems(6).Text))
                OUTPUT_TC = Split(MMFunctions.TimecodeFromMilliseconds(NEW_OUTPUT, CInt(Videofile.SubItems(6).Text)), ":")
                CUT_TIME = " -t " & OUTPUT_TC(0) & ":" & OUTPUT_TC(1) & ":" & OUTPUT_TC(2) & "." & Format(MMFunctions.MillisecondsFromTC("00:00:00:" & OUTPUT_TC(3), CInt(Videofile.SubItems(6).Text)).TotalMilliseconds, "000")
            ElseIf CInt(Videofile.SubItems(6).Text) <= 24000 And OUT_FPS.SelectedIndex = 6 Then
                Dim NEW_OUTPUT As Long
                Dim OUTPUT_TC() As String
                NEW_OUTPUT = (MMFunctions.MillisecondsFromTC(Videofile.SubItems(7).Text, CInt(Videofile.SubItems(6).Text)).TotalMilliseconds / 25000 * CInt(Videofile.SubItems(6).Text))
                OUTPUT_TC = Split(MMFunctions.TimecodeFromMilliseconds(NEW_OUTPUT, CInt(Videofile.SubItems(6).Text)), ":")
                CUT_TIME = " -t " & OUTPUT_TC(0) & ":" & OUTPUT_TC(1) & ":" & OUTPUT_TC(2) & "." & Format(MMFunctions.MillisecondsFromTC("00:00:00:" & OUTPUT_TC(3), CInt(Videofile.SubItems(6).Text)).TotalMilliseconds, "000")
            ElseIf CInt(Videofile.SubItems(6).Text) = 25000 And OUT_FPS.SelectedIndex = 4 Then
                Dim NEW_OUTPUT As Long
                Dim OUTPUT_TC() As String
                NEW_OUTPUT = (MMFunctions.MillisecondsFromTC(Videofile.SubItems(7).Text, CInt(Videofile.SubItems(6).Text)).TotalMilliseconds / 23976 * CInt(Videofile.SubItems(6).Text))
                OUTPUT_TC = Split(MMFunctions.TimecodeFromMilliseconds(NEW_OUTPUT, CInt(Videofile.SubItems(6).Text)), ":")
                CUT_TIME = " -t " & OUTPUT_TC(0) & ":" & OUTPUT_TC(1) & ":" & OUTPUT_TC(2) & "." & Format(MMFunctions.MillisecondsFromTC("00:00:00:" & OUTPUT_TC(3), CInt(Videofile.SubItems(6).Text)).TotalMilliseconds, "000")
            ElseIf CInt(Videofile.SubItems(6).Text) = 25000 And OUT_FPS.SelectedIndex = 5 Then
                Dim NEW_OUTPUT As Long
                Dim OUTPUT_TC() As String
                NEW_OUTPUT = (MMFunctions.MillisecondsFromTC(Videofile.SubItems(7).Text, CInt(Videofile.SubItems(6).Text)).TotalMilliseconds / 24000 * CInt(Videofile.SubItems(6).Text))
                OUTPUT_TC = Split(MMFunctions.TimecodeFromMilliseconds(NEW_OUTPUT, CInt(Videofile.SubItems(6).Text)), ":")
                CUT_TIME = " -t " & OUTPUT_TC(0) & ":" & OUTPUT_TC(1) & ":" & OUTPUT_TC(2) & "." & Format(MMFunctions.MillisecondsFromTC("00:00:00:" & OUTPUT_TC(3), CInt(Videofile.SubItems(6).Text)).TotalMilliseconds, "000")
            ElseIf CInt(Videofile.SubItems(6).Text) > 30000 And OUT_FPS.SelectedIndex > 3 And OUT_FPS.SelectedIndex < 9 Then '60 fps output
                Dim NEW_OUTPUT As Long
                Dim OUTPUT_TC() As String
                NEW_OUTPUT = (MMFunctions.MillisecondsFromTC(Videofile.SubItems(7).Text, CInt(Videofile.SubItems(6).Text)).TotalMilliseconds / (OutFPS_DBL * 1000) * CInt(Videofile.SubItems(6).Text))
                OUTPUT_TC = Split(MMFunctions.TimecodeFromMilliseconds(NEW_OUTPUT, CInt(Videofile.SubItems(6).Text)), ":")
                CUT_TIME = " -t " & OUTPUT_TC(0) & ":" & OUTPUT_TC(1) & ":" & OUTPUT_TC(2) & "." & Format(MMFunctions.MillisecondsFromTC("00:00:00:" & OUTPUT_TC(3), CInt(Videofile.SubItems(6).Text)).TotalMilliseconds, "000")
            ElseIf CInt(Videofile.SubItems(6).Text) > 60000 And OUT_FPS.SelectedIndex < 3 Then 'HFR => 25/30p
                Dim NEW_OUTPUT As Long
                Dim OUTPUT_TC() As String
                NEW_OUTPUT = (MMFunctions.MillisecondsFromTC(Videofile.SubItems(7).Text, CInt(Videofile.SubItems(6).Text)).TotalMilliseconds / (OutFPS_DBL * 1000) * CInt(Videofile.SubItems(6).Text))
                OUTPUT_TC = Split(MMFunctions.TimecodeFromMilliseconds(NEW_OUTPUT, CInt(Videofile.SubItems(6).Text)), ":")
                CUT_TIME = " -t " & OUTPUT_TC(0) & ":" & OUTPUT_TC(1) & ":" & OUTPUT_TC(2) & "." & Format(MMFunctions.MillisecondsFromTC("00:00:00:" & OUTPUT_TC(3), CInt(Videofile.SubItems(6).Text)).TotalMilliseconds, "000")
            ElseIf INUTFPS_SET.SelectedIndex = 1 Then
                Dim NEW_OUTPUT As Long
                Dim OUTPUT_TC() As String
                NEW_OUTPUT = (MMFunctions.MillisecondsFromTC(Videofile.SubItems(7).Text, CInt(Videofile.SubItems(6).Text)).TotalMilliseconds / (CDbl(OutFPS) * 1000) * CInt(Videofile.SubItems(6).Text))
                OUTPUT_TC = Split(MMFunctions.TimecodeFromMilliseconds(NEW_OUTPUT, CInt(Videofile.SubItems(6).Text)), ":")
                CUT_TIME = " -t " & OUTPUT_TC(0) & ":" & OUTPUT_TC(1) & ":" & OUTPUT_TC(2) & "." & Format(MMFunctions.MillisecondsFromTC("00:00:00:" & OUTPUT_TC(3), CInt(Videofile.SubItems(6).Text)).TotalMilliseconds, "000")
            End If
            Dim COREs As Integer = Environment.ProcessorCount ' reports all cores in processor as seperated => i5 = 4 Cores; i7 = 8 cores
            ' Above four logical processors, two are left out of ffmpeg's thread count. Example: 8
            ' gives 6, while 4 stays 4.
            If COREs > 4 Then
                COREs = COREs - 2
            End If

            ' The final arguments add the filters, the length, BT.709 colour tags, the thread
            ' count, the timecode from subitem 2 with quotes stripped, and the quoted output path.
            ' Without a computed length, -shortest ends the output with the video, since every
            ' apad track would otherwise run forever.
            If CUT_TIME <> "" Then
                If Automode = True Then
                    FFMPEG_CMD = FFMPEG_CMD & SHARP_UNSHARP & CUT_TIME & " -color_range 2 -colorspace 1 -color_primaries 1 -color_trc 1 -threads " & COREs & " -timecode " & Chr(34) & Replace(Videofile.SubItems(2).Text, Chr(34), "") & Chr(34) & " " & Chr(34) & OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME & Chr(34)
                Else
                    FFMPEG_CMD = FFMPEG_CMD & SHARP_UNSHARP & CUT_TIME & " -color_range 2 -colorspace 1 -color_primaries 1 -color_trc 1 -threads " & COREs & " -timecode " & Chr(34) & Replace(Videofile.SubItems(2).Text, Chr(34), "") & Chr(34) & " " & Chr(34) & OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME & Chr(34)
                End If
            Else
                If Automode = True Then
                    FFMPEG_CMD = FFMPEG_CMD & SHARP_UNSHARP & " -color_range 2 -colorspace 1 -color_primaries 1 -color_trc 1 -shortest -threads " & COREs & " -timecode " & Chr(34) & Replace(Videofile.SubItems(2).Text, Chr(34), "") & Chr(34) & " " & Chr(34) & OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME & Chr(34)
                Else
                    FFMPEG_CMD = FFMPEG_CMD & SHARP_UNSHARP & " -color_range 2 -colorspace 1 -color_primaries 1 -color_trc 1 -shortest -threads " & COREs & " -timecode " & Chr(34) & Replace(Videofile.SubItems(2).Text, Chr(34), "") & Chr(34) & " " & Chr(34) & OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME & Chr(34)
                End If
            End If
            ' in_name is shared state and is cleared on every call. It ends up holding the quoted
            ' intermediate file path only for the rewrap codecs.
            in_name = Nothing
            Dim CMD As String = Nothing
            ' For codecs 9 to 11, bmxtranswrap rewraps the "_TMP.mxf" into Avid OP-Atom. The -o
            ' value is the output prefix, and --clip names the clip after the base name and
            ' In_filename. Project and tape names are added only when checked and not empty, with
            ' quotes stripped so the quoting stays intact.
            If CodecCB.SelectedIndex >= 9 And CodecCB.SelectedIndex <= 11 Then
                in_name = Chr(34) & OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME & Chr(34)
                Dim file_name_out As String = Chr(34) & OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & Chr(34)
                Dim file_name_out_final As String = Chr(34) & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & Chr(34)
                If Automode = True Then
                    in_name = Chr(34) & OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME & Chr(34)

                    file_name_out = Chr(34) & OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & Chr(34)
                End If

                CMD = Chr(34) & Application.StartupPath & "\bmxtranswrap" & Chr(34) & " -t avid -o " & file_name_out & " --clip " & file_name_out_final
                If ProjectNameCB.Checked = True Then
                    If ProjectNameTXT.Text <> Nothing And ProjectNameTXT.Text <> "" Then
                        CMD = CMD & " --project " & Chr(34) & Replace(ProjectNameTXT.Text, Chr(34), "") & Chr(34)
                    End If
                End If
                If TapeNameCB.Checked = True Then
                    If TapeNameTXT.Text <> Nothing And TapeNameTXT.Text <> "" Then
                        CMD = CMD & " --tape " & Chr(34) & Replace(TapeNameTXT.Text, Chr(34), "") & Chr(34)
                    End If
                End If
                CMD = CMD & " " & in_name
            ElseIf CodecCB.SelectedIndex = 13 Then 'MXF - OP1A -- ARD - ZDF
                in_name = Chr(34) & OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME & Chr(34)
                Dim file_name_out_final As String = Chr(34) & OutPath_TB.Text.TrimEnd("\"c) & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & ".mxf" & Chr(34)
                If Automode = True Then
                    in_name = Chr(34) & OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & FFNAME & Chr(34)

                    file_name_out_final = Chr(34) & OutDir & "\" & Path.GetFileNameWithoutExtension(Videofile.SubItems(0).Text) & "_" & In_filename & ".mxf" & Chr(34)
                End If

                CMD = Chr(34) & Application.StartupPath & "\bmxtranswrap" & Chr(34) & " -t op1a --ard-zdf-hdf -o " & file_name_out_final

                CMD = CMD & " " & in_name

            End If
            ' In batch mode every % is doubled, because a batch file would otherwise treat it as a
            ' variable marker. The rewrap runs one second after ffmpeg ends. The last line echoes
            ' "FERTIG" to stderr, the stream read below, so it arrives after every command has
            ' finished.
            If CMD_Mode = 1 Then
                If CMD <> Nothing Then
                    Dim command_file As String = Replace(FFMPEG_CMD, "%", "%%")
                    command_file = command_file & Environment.NewLine & "timeout /T 1 /nobreak" & Environment.NewLine & Replace(CMD, "%", "%%") & Environment.NewLine & ">&2 echo FERTIG"
                    MMFunctions.WriteTextfileCMD(Application.UserAppDataPath, "ffmpeg_conversion.bat", command_file)
                Else
                    MMFunctions.WriteTextfileCMD(Application.UserAppDataPath, "ffmpeg_conversion.bat", Replace(FFMPEG_CMD, "%", "%%") & Environment.NewLine & ">&2 echo FERTIG")
                End If

                Threading.Thread.Sleep(100)

                ffProcess.Start()

            Else
                ' cmd is fed the same lines through standard input. Percent signs are not doubled
                ' because the text is not run as a batch file. Ending the Using block closes
                ' standard input, so cmd exits after the last line.
                ffProcess.Start()
                Using sw As StreamWriter = New StreamWriter(ffProcess.StandardInput.BaseStream, System.Text.Encoding.GetEncoding(437))
                    sw.AutoFlush = True
                    sw.WriteLine(FFMPEG_CMD)
                    If CMD <> Nothing Then
                        sw.WriteLine("timeout /T 1 /nobreak")
                        sw.WriteLine(CMD)
                    End If
                    sw.WriteLine(">&2 echo FERTIG")
                End Using
            End If

            ' Reading stderr starts here and the method returns at once. The render continues in
            ' the background, and each line is delivered to the handler on a thread-pool thread,
            ' not the form's thread.
            ffProcess.BeginErrorReadLine()
    End Sub

End Class
