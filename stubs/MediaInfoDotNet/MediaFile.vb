' Stand-in for MediaInfoDotNet: MediaFile(path) with its Video and Audio streams (Duration in
' ms, Channels), read through Debian's libmediainfo (libmediainfo.so.0); backslashes in paths taken as '/'.
Imports System.Runtime.InteropServices

Public Class MediaStream
    Public Property Duration As Long
    Public Property Channels As Integer
End Class

Public Class MediaFile
    Public ReadOnly Property Video As New List(Of MediaStream)
    Public ReadOnly Property Audio As New List(Of MediaStream)

    Private Const Lib_ As String = "libmediainfo.so.0"
    <DllImport(Lib_)> Private Shared Function MediaInfoA_New() As IntPtr
    End Function
    <DllImport(Lib_)> Private Shared Sub MediaInfoA_Delete(handle As IntPtr)
    End Sub
    <DllImport(Lib_, CharSet:=CharSet.Ansi)> Private Shared Function MediaInfoA_Open(handle As IntPtr, fileName As String) As IntPtr
    End Function
    <DllImport(Lib_)> Private Shared Function MediaInfoA_Count_Get(handle As IntPtr, streamKind As IntPtr, streamNumber As IntPtr) As IntPtr
    End Function
    <DllImport(Lib_, CharSet:=CharSet.Ansi)> Private Shared Function MediaInfoA_Get(handle As IntPtr, streamKind As IntPtr, streamNumber As IntPtr, parameter As String, infoKind As IntPtr, searchKind As IntPtr) As IntPtr
    End Function

    Public Sub New(path As String)
        Dim handle As IntPtr = MediaInfoA_New()
        Try
            If MediaInfoA_Open(handle, path.Replace("\", "/")) = IntPtr.Zero Then Exit Sub
            ReadStreams(handle, 1, Video)
            ReadStreams(handle, 2, Audio)
        Finally
            MediaInfoA_Delete(handle)
        End Try
    End Sub

    ' Stream kind 1 is video, 2 audio; info kind 1 is the text value, search kind 0 by name.
    Private Shared Sub ReadStreams(handle As IntPtr, kind As Integer, streams As List(Of MediaStream))
        For i As Integer = 0 To MediaInfoA_Count_Get(handle, New IntPtr(kind), New IntPtr(-1)).ToInt32 - 1
            Dim Field = Function(name As String) Marshal.PtrToStringAnsi(MediaInfoA_Get(handle, New IntPtr(kind), New IntPtr(i), name, New IntPtr(1), IntPtr.Zero))
            Dim duration As Double, channels As Integer
            Double.TryParse(Field("Duration"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, duration)
            Integer.TryParse(Field("Channel(s)"), channels)
            streams.Add(New MediaStream With {.Duration = CLng(duration), .Channels = channels})
        Next
    End Sub
End Class
