Imports System.IO

''' <summary>
''' Test clips made with ffmpeg in a fresh temporary folder, and an LTC track (SMPTE linear
''' timecode, biphase mark, 25 fps at 48 kHz).
''' </summary>
Public Module Clips
    ''' <summary>
    ''' Each test process gets its own folder, named with its process id, so two runs at once don't
    ''' overwrite each other's clips; every path the tests make lies under it.
    ''' </summary>
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "dronedoc-tests-" & Process.GetCurrentProcess.Id)

    ''' <summary>
    ''' Runs ffmpeg to write Folder\name and returns that path; -y lets a rerun overwrite the clip,
    ''' -nostdin keeps ffmpeg from waiting on the console, and a nonzero exit code throws through
    ''' Check.
    ''' </summary>
    Public Function MakeClip(name As String, ffmpegArgs As String) As String
        Dim target As String = Path.Combine(Folder, name)
        ' name may hold a subfolder, as "sony\C0001.MP4", so the target's own folder is created,
        ' not just Folder.
        Directory.CreateDirectory(Path.GetDirectoryName(target))
        Using ffmpeg As Process = Process.Start(New ProcessStartInfo("ffmpeg", "-nostdin -v error -y " & ffmpegArgs & " """ & target & """") With {.UseShellExecute = False})
            ffmpeg.WaitForExit()
            Check(ffmpeg.ExitCode = 0, "ffmpeg made " & name)
        End Using
        Return target
    End Function

    ''' <summary>A 1080p25 clip with a stereo track, 2 seconds.</summary>
    Public Function Clip1080p25(name As String, Optional extra As String = "") As String
        ' 2 s at 25 fps is 50 frames, the duration and frame count the import checks expect; extra
        ' is appended after the encoder options, just before the target.
        Return MakeClip(name, "-f lavfi -i testsrc=size=1920x1080:rate=25 -f lavfi -i sine=frequency=440:sample_rate=48000 -t 2 -ac 2 -c:v libx264 -preset ultrafast -pix_fmt yuv420p -c:a aac " & extra)
    End Function

    ''' <summary>A mono WAV of LTC counting up from the given start, 25 fps.</summary>
    Public Function LtcWave(name As String, hours As Integer, minutes As Integer, seconds As Integer, frames As Integer, duration As Integer) As String
        Dim samples As New List(Of Short), level As Short = 12000
        For f As Integer = 0 To duration * 25 - 1
            ' Frame f counts on from the start: 9:59:58:10 gives total 899960 at f=0, which splits
            ' back into hh 9, mm 59, ss 58, ff 10; at f=40 it reaches 10:00:00:00.
            Dim total As Integer = ((hours * 60 + minutes) * 60 + seconds) * 25 + frames + f
            Dim ff As Integer = total Mod 25, ss As Integer = total \ 25 Mod 60, mm As Integer = total \ 1500 Mod 60, hh As Integer = total \ 90000
            Dim bits(79) As Integer
            ' Writes the units digit into 4 bits from unitsAt and the tens digit into tensBits
            ' bits from tensAt, least significant bit first: ss 58 puts 0,0,0,1 at 16–19 and 1,0,1
            ' at 24–26.
            Dim Bcd = Sub(value As Integer, unitsAt As Integer, tensAt As Integer, tensBits As Integer)
                          For b As Integer = 0 To 3 : bits(unitsAt + b) = (value Mod 10 >> b) And 1 : Next
                          For b As Integer = 0 To tensBits - 1 : bits(tensAt + b) = (value \ 10 >> b) And 1 : Next
                      End Sub
            Bcd(ff, 0, 8, 2) : Bcd(ss, 16, 24, 3) : Bcd(mm, 32, 40, 3) : Bcd(hh, 48, 56, 2)
            ' Bits 64–79 take the fixed pattern in the string, each "1" as 1.
            For b As Integer = 0 To 15 : bits(64 + b) = If("0011111111111101"(b) = "1"c, 1, 0) : Next
            ' Each bit is 24 samples, so 80 bits make 1920 samples, a 25th of a second at 48 kHz;
            ' the level flips at every bit start and, for a 1, again at sample 12.
            For Each bit In bits
                level = -level
                For s As Integer = 0 To 23
                    If s = 12 And bit = 1 Then level = -level
                    samples.Add(level)
                Next
            Next
        Next
        Dim target As String = Path.Combine(Folder, name)
        Directory.CreateDirectory(Folder)
        Using w As New BinaryWriter(File.Create(target))
            ' A 44-byte PCM WAV header: the RIFF size is 36 plus the data bytes, then mono, 48000
            ' Hz, 96000 bytes a second, 2-byte blocks, 16 bits.
            w.Write("RIFF".ToCharArray) : w.Write(36 + samples.Count * 2) : w.Write("WAVEfmt ".ToCharArray)
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(48000) : w.Write(96000) : w.Write(CShort(2)) : w.Write(CShort(16))
            w.Write("data".ToCharArray) : w.Write(samples.Count * 2)
            For Each sample In samples : w.Write(sample) : Next
        End Using
        Return target
    End Function
End Module
