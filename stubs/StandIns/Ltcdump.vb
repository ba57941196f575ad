' Stand-in for ltcdump (ltc-tools, not in Debian 12): decodes the LTC of a 16-bit PCM WAV file with
' Debian's libltc (libltc.so.11) and prints one line a frame: user bits, timecode, "|", first and
' last sample of the frame.
Imports System.IO
Imports System.Runtime.InteropServices

Module Ltcdump
    Private Const Lib_ As String = "libltc.so.11"
    <DllImport(Lib_)> Private Function ltc_decoder_create(apv As Integer, queueSize As Integer) As IntPtr
    End Function
    <DllImport(Lib_)> Private Sub ltc_decoder_write_s16(decoder As IntPtr, buffer As Short(), size As UIntPtr, posinfo As Long)
    End Sub
    <DllImport(Lib_)> Private Function ltc_decoder_read(decoder As IntPtr, frame As Byte()) As Integer
    End Function
    <DllImport(Lib_)> Private Sub ltc_frame_to_time(stime As Byte(), frame As Byte(), flags As Integer)
    End Sub
    <DllImport(Lib_)> Private Function ltc_decoder_free(decoder As IntPtr) As Integer
    End Function

    Function Run(args As String()) As Integer
        Dim samples As Short(), rate As Integer
        Using reader As New BinaryReader(File.OpenRead(args.Last))
            reader.ReadBytes(12)
            ' Walk the RIFF chunks to "fmt " (sample rate) and "data".
            Do
                Dim id As String = New String(reader.ReadChars(4)), size As Integer = reader.ReadInt32
                If id = "fmt " Then
                    Dim format As Byte() = reader.ReadBytes(size)
                    rate = BitConverter.ToInt32(format, 4)
                ElseIf id = "data" Then
                    Dim data As Byte() = reader.ReadBytes(size)
                    samples = New Short(data.Length \ 2 - 1) {}
                    Buffer.BlockCopy(data, 0, samples, 0, samples.Length * 2)
                    Exit Do
                Else
                    reader.ReadBytes(size)
                End If
            Loop
        End Using
        Console.WriteLine("#User bits  Timecode   |    Pos. (samples)")
        Dim decoder As IntPtr = ltc_decoder_create(rate \ 25, 32)
        ' LTCFrameExt: the 80-bit frame (12 bytes), then off_start and off_end (64-bit) at 16 and 24.
        Dim frame(1023) As Byte, stime(15) As Byte
        For start As Integer = 0 To samples.Length - 1 Step 1024
            Dim chunk As Short() = samples.Skip(start).Take(1024).ToArray
            ltc_decoder_write_s16(decoder, chunk, New UIntPtr(CUInt(chunk.Length)), start)
            Do While ltc_decoder_read(decoder, frame) > 0
                ltc_frame_to_time(stime, frame, 0)
                Dim userBits As String = String.Concat(Enumerable.Range(0, 8).Select(Function(i) (frame(i) >> 4).ToString("x")))
                Console.WriteLine("{0}   {1:00}:{2:00}:{3:00}:{4:00} | {5,8} {6,8}", userBits, stime(9), stime(10), stime(11), stime(12),
                                  BitConverter.ToInt64(frame, 16), BitConverter.ToInt64(frame, 24))
            Loop
        Next
        ltc_decoder_free(decoder)
        Return 0
    End Function
End Module
