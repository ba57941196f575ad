Imports System.IO
Imports MediaInfoDotNet
Imports System.Text
Imports System.Management
Imports System.Xml

''' <summary>
''' Helpers for timecode, frame and millisecond conversion, sidecar timecode reading, images,
''' filenames and text files. FPS1000 is always the frame rate times 1000.
''' </summary>
Module MMFunctions

    ''' <summary>
    ''' Convert milliseconds to timecode hh:mm:ss:ff
    ''' </summary>
    ''' <param name="MS">milli seconds (from timespan)</param>
    ''' <param name="FPS1000">framerate multiplied by 1000, 25000 = 25fps, 25976 = 25.976</param>
    ''' <returns>String Timecode hh:mm:ss:ff</returns>
    Public Function TimecodeFromMilliseconds(ByVal MS As Long, Optional FPS1000 As Integer = 25000) As String

        Dim ts As TimeSpan = TimeSpan.FromMilliseconds(MS)

        ' The "fff" part is the milliseconds as text, converted implicitly. ms * FPS1000 /
        ' 1000000 gives frames. Example: 1520 ms at 25000 gives "00:00:01:13". "hh" drops whole
        ' days, so 25 hours shows as 01.
        Return ts.ToString("hh\:mm\:ss") & ":" & Format((ts.ToString("fff") / 1000000) * FPS1000, "00")
    End Function

    ''' <summary>
    ''' Convert milliseconds to a readable time like 01h 02m 03s
    ''' </summary>
    ''' <param name="MS">milli seconds (from timespan)</param>
    ''' <param name="FPS1000">framerate multiplied by 1000, 25000 = 25fps, 25976 = 25.976</param>
    ''' <returns>String time hh mm ss</returns>
    Public Function TimeFromMilliseconds(ByVal MS As Long, Optional FPS1000 As Integer = 25000) As String

        Dim ts As TimeSpan = TimeSpan.FromMilliseconds(MS)
        Dim h As Integer = CInt(ts.ToString("hh"))
        Dim m As Integer = CInt(ts.ToString("mm"))
        Dim s As Integer = CInt(ts.ToString("ss"))

        Dim TC As String = ""
        ' Zero parts are left out, so 0 ms gives an empty string and 3600000 ms gives "01h ".
        ' Whole days are dropped.
        If h <> 0 Then
            TC = TC & Format(h, "00") & "h "
        End If
        If m <> 0 Then
            TC = TC & Format(m, "00") & "m "
        End If
        If s <> 0 Then
            TC = TC & Format(s, "00") & "s "
        End If

        Return TC
    End Function


    ''' <summary>
    ''' Checks stringformat and value limitation (h max 23, min 59...)
    ''' </summary>
    ''' <param name="TCString">timecode like hh:mm:ss:ff</param>
    ''' <param name="FPS1000">framerate multiplied by 1000, 25000 = 25fps, 25976 = 25.976</param>
    ''' <returns>True/False</returns>
    Public Function CheckTCFormat(ByVal TCString As String, Optional FPS1000 As Integer = 25000) As Boolean
        Dim Timecode() As String = Split(TCString, ":")

        If CInt(Timecode(0)) > 23 Then Return False
        If CInt(Timecode(1)) > 59 Then Return False
        If CInt(Timecode(2)) > 59 Then Return False

        ' At 25000 one frame is 40 ms, so frames up to 24 (960 ms) pass and 25 (1000 ms) fails.
        ' Fewer than four fields or non-numeric parts throw instead of returning False.
        If (1000000 / FPS1000) * CInt(Timecode(3)) > 999 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Convert Timecode in Format hh:mm:ss:ff to a timespan
    ''' </summary>
    ''' <param name="TC">Timecode like hh:mm:ss:ff</param>
    ''' <param name="FPS1000">framerate multiplied by 1000, 25000 = 25fps, 25976 = 25.976</param>
    ''' <returns>timespan</returns>
    Public Function MillisecondsFromTC(ByVal TC As String, Optional FPS1000 As Integer = 25000) As TimeSpan
        Dim ts As TimeSpan = New TimeSpan(2, 0, 0, 0) '2 days overdue = Error

        Try
            ' Any split or conversion failure, including fewer than four fields, returns the
            ' two-day span.
            Dim FulLTC() As String = Split(TC, ":")
            ts = New TimeSpan(0, CInt(FulLTC(0)), CInt(FulLTC(1)), CInt(FulLTC(2)), (1000000 / FPS1000) * CInt(FulLTC(3)))
        Catch ex As Exception
            Return ts
        End Try

        Return ts
    End Function

    ''' <param name="TC">Timecode string hh:mm:ss:ff</param>
    ''' <param name="FPS1000">Multiplied Framerate: 25000 = 25fps, 25976 = 25.976frames per second</param>
    ''' <returns>Frames as integer</returns>
    ''' <remarks>Returns the frames of 2 days if no valid timecode parsed</remarks>
    Public Function FramesFromTC(ByVal TC As String, Optional FPS1000 As Integer = 25000) As Integer
        Dim ts As TimeSpan = New TimeSpan(2, 0, 0, 0) '2 days overdue = Error

        Try
            Dim FulLTC() As String = Split(TC, ":")
            ts = New TimeSpan(0, CInt(FulLTC(0)), CInt(FulLTC(1)), CInt(FulLTC(2)), (1000000 / FPS1000) * CInt(FulLTC(3)))
        Catch ex As Exception
            ' The two-day fallback gives 25000/1000000 * 172800000 = 4320000 frames at 25 fps.
            ' Example: "00:00:01:13" is 1520 ms, which gives 38 frames.
            Return FPS1000 / 1000 / 1000 * ts.TotalMilliseconds
        End Try

        Return FPS1000 / 1000 / 1000 * ts.TotalMilliseconds

    End Function


    ''' <summary>
    ''' Read XMLs
    ''' </summary>
    ''' <param name="filepath">XML filepath</param>
    ''' <param name="framerate">Video-framerate</param>
    ''' <returns>XML TC</returns>
    Public Function XMLReader_SonyBPAV(filepath As String, ByVal framerate As Double) As TimeSpan
        ' tmp_xmp is reset here and set True only once a timecode value is found.
        DroneDoc.tmp_xmp = False
        Dim XMLExiting As String = Nothing

        For Each xmpfilefound In FileIO.FileSystem.GetFiles(FileIO.FileSystem.GetFileInfo(filepath).DirectoryName, FileIO.SearchOption.SearchTopLevelOnly)
            ' Like treats the base name as a pattern, and the first top-level XML whose name
            ' contains it is used. No match gives a zero TimeSpan and leaves tmp_xmp False.
            If xmpfilefound.ToUpper Like ("*" & Path.GetFileNameWithoutExtension(filepath).ToUpper) & "*.XML" Then
                XMLExiting = xmpfilefound
                Exit For
            End If
        Next

        'Proceed
        If XMLExiting = Nothing Then Return New TimeSpan(0)


        Dim running As Boolean = False
        Dim CurrentTC As String = Nothing

        Dim reader As XmlReader = New XmlTextReader(XMLExiting) With {.XmlResolver = Nothing}
        With reader
            Do While .Read()

                Select Case .NodeType

                    Case XmlNodeType.Element

                        ' running is True only while the current element is LtcChange and the
                        ' element before it was not. The value attribute is therefore taken from
                        ' the LtcChange element itself, and any other element resets the state.
                        If .Name = "LtcChange" Then
                            If running = False Then  'There can be more Ltc Blocks in one xml. Only the first one is important, because only it has the timecode at begin of the optical disk
                                running = True
                            Else
                                running = False
                            End If
                        Else
                            running = False
                        End If

                        If .AttributeCount > 0 Then
                            Do While .MoveToNextAttribute()
                                If .Name = "value" And .Value.Length = 8 And running = True Then
                                    CurrentTC = .Value
                                    DroneDoc.tmp_xmp = True
                                    GoTo NoLongerNecessary
                                End If
                            Loop
                        End If

                End Select
            Loop
NoLongerNecessary:
            .Close()
            reader = Nothing
            ' Without a fitting LtcChange value there is no timecode, as without an XML.
            If CurrentTC = Nothing Then Return New TimeSpan(0)
            ' The value holds four two-digit pairs read from the right: hours at 7, minutes at 5,
            ' seconds at 3, frames at 1. Frames become milliseconds via framerate, which here is
            ' plain frames per second, not times 1000. Example: "12304501" at 25 gives 01:45:30
            ' plus 12*1000/25 = 480 ms.
            Return New TimeSpan(0, CInt(Mid(CurrentTC, 7, 2)), CInt(Mid(CurrentTC, 5, 2)), CInt(Mid(CurrentTC, 3, 2)), (CDbl(Mid(CurrentTC, 1, 2)) * 1000) / framerate)
        End With

    End Function

    Public Function READ_XMP_Sidecard(filepath As String) As String

        DroneDoc.tmp_xmp = False
        Dim XMLExiting As String = Nothing

        For Each xmpfilefound In FileIO.FileSystem.GetFiles(FileIO.FileSystem.GetFileInfo(filepath).DirectoryName)
            ' Same search as the Sony reader, but for .xmp. No match returns the string "0", and a
            ' file without xmpDM:timeValue returns Nothing.
            If xmpfilefound.ToLower Like ("*" & Path.GetFileNameWithoutExtension(filepath.ToLower) & "*.xmp") Then
                XMLExiting = xmpfilefound
                Exit For
            End If
        Next

        'Proceed
        If XMLExiting = Nothing Then Return "0"

        Dim raten As Double
        Dim foundTC As Boolean = False
        Dim TCstring As String = Nothing

        Dim reader As XmlReader = New XmlTextReader(XMLExiting) With {.XmlResolver = Nothing}

        With reader
            Do While .Read()
                Select Case .NodeType

                    Case XmlNodeType.Element
                        'Get Start Timecode, Get Framerate:
                        If .Name = "xmpDM:startTimecode" Then
                            If .AttributeCount > 0 Then
                                Do While .MoveToNextAttribute()
                                    If .Name = "xmpDM:timeFormat" Then
                                        raten = Val(Replace(.Value, "Timecode", ""))
                                    ElseIf .Name = "xmpDM:timeValue" Then
                                        TCstring = .Value
                                        DroneDoc.tmp_xmp = True
                                        GoTo NoLongerNecessary
                                    End If
                                Loop
                            End If
                        End If

                End Select
            Loop
NoLongerNecessary:
            .Close()
            reader = Nothing

            Return TCstring
        End With

    End Function


    'Loads an image from file via its bytes
    Public Function SafeImageFromFile(path As String) As Image
        ' The bytes are read first, so the file handle is closed before decoding and the file is
        ' not held open by the returned image.
        Dim bytes = System.IO.File.ReadAllBytes(path)
        Using ms = New System.IO.MemoryStream(bytes)
            ' The image needs its stream as long as it lives, so a copy that owns its pixels is
            ' returned.
            Using sourceImage As Image = Image.FromStream(ms)
                Return New Bitmap(sourceImage)
            End Using
        End Using
    End Function

    'Resizes the image
    Public Function ResizeImage(ByVal InputImage As Image, ByVal newWidth As Integer, ByVal newHeight As Integer) As Image
        ' Stretches to exactly the given size without keeping the aspect ratio. The input image is
        ' left for the caller to dispose.
        Return New Bitmap(InputImage, newWidth, newHeight)
    End Function


    ''' <summary>
    ''' Create a writeable filename. Keeps over 90% the filename but deletes forbidden characters.
    ''' </summary>
    ''' <param name="filename">The filename</param>
    ''' <returns>Safe filename without file extension</returns>
    Public Function SafeFilename(filename As String) As String
        Dim LegitChars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz1234567890_"
        Dim SafeString As String = Nothing

        ' The dot is replaced too, so "Müller.mp4" becomes "Mueller_mp4". An empty input returns
        ' Nothing.
        For Each ch As Char In filename
            If LegitChars.Contains(ch) Then
                SafeString = SafeString & ch
            ElseIf ch = "Ä" Then
                SafeString = SafeString & "Ae"
            ElseIf ch = "ä" Then
                SafeString = SafeString & "ae"
            ElseIf ch = "Ö" Then
                SafeString = SafeString & "Oe"
            ElseIf ch = "ö" Then
                SafeString = SafeString & "oe"
            ElseIf ch = "Ü" Then
                SafeString = SafeString & "Ue"
            ElseIf ch = "ü" Then
                SafeString = SafeString & "ue"
            ElseIf ch = "ß" Then
                SafeString = SafeString & "ss"
            Else
                SafeString = SafeString & "_"
            End If
        Next

        Return SafeString
    End Function

    Public Function SafeFFMPEGFilename(filename As String) As String
        Dim LegitChars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyzÄÖÜäöüß1234567890+-_. "
        Dim SafeString As String = Nothing

        ' Keeps umlauts, dots and spaces, so "a/b:c.mp4" becomes "a_b_c.mp4".
        For Each ch As Char In filename
            If LegitChars.Contains(ch) Then
                SafeString = SafeString & ch
            Else
                SafeString = SafeString & "_"
            End If
        Next

        Return SafeString
    End Function


    Public Function ReadWholeTextfile(ByVal TXTPath As String) As String
        Try

            Dim AllLines As String = Nothing

            Dim SR As New StreamReader(TXTPath, System.Text.Encoding.UTF8)


            While SR.Peek <> -1
                ' An empty string equals Nothing in this comparison, so leading empty lines are
                ' dropped. Later lines, empty ones included, are joined with "|||||". An empty
                ' file or any read error gives Nothing.
                If AllLines = Nothing Then
                    AllLines = SR.ReadLine
                Else
                    AllLines = AllLines & "|||||" & SR.ReadLine
                End If

            End While

            SR.Close()

            Return AllLines

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function WriteTextfile(ByVal TXTPATH As String, ByVal TXTFILENAME As String, ByVal FinalText2Save As String) As Boolean
        Try

            If FileIO.FileSystem.DirectoryExists(TXTPATH) = False Then
                FileIO.FileSystem.CreateDirectory(TXTPATH)
            End If
            Dim SW As System.IO.StreamWriter
            ' Overwrites any existing file. WriteLine adds a line break, so even empty text yields
            ' a non-empty file.
            SW = My.Computer.FileSystem.OpenTextFileWriter(TXTPATH & "\" & TXTFILENAME, False, System.Text.Encoding.UTF8)
            SW.WriteLine(FinalText2Save)
            SW.Close()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function WriteTextfileCMD(ByVal TXTPATH As String, ByVal TXTFILENAME As String, ByVal FinalText2Save As String) As Boolean
        Try

            If FileIO.FileSystem.DirectoryExists(TXTPATH) = False Then
                FileIO.FileSystem.CreateDirectory(TXTPATH)
            End If
            Dim SW As System.IO.StreamWriter
            ' Code page 437 and Write without a line break put the text on disk as given.
            ' Characters outside that code page are replaced.
            SW = My.Computer.FileSystem.OpenTextFileWriter(TXTPATH & "\" & TXTFILENAME, False, System.Text.Encoding.GetEncoding(437))
            SW.Write(FinalText2Save)
            SW.Close()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function AppendTextfile(ByVal TXTPATH As String, ByVal TXTFILENAME As String, ByVal FinalText2Save As String) As Boolean

        Try
            If FileIO.FileSystem.DirectoryExists(TXTPATH) = False Then
                FileIO.FileSystem.CreateDirectory(TXTPATH)
            End If
            Dim SW As System.IO.StreamWriter
            ' Appends to the file, creating it and its folder if missing.
            SW = My.Computer.FileSystem.OpenTextFileWriter(TXTPATH & "\" & TXTFILENAME, True, System.Text.Encoding.UTF8)
            SW.WriteLine(FinalText2Save)
            SW.Close()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds a free output filename, creates it as an empty file and returns it
    ''' </summary>
    Public Function GetFreeOutputFilename(ByVal FilePath As String, ByVal FileExt As String) As String
        Dim Counter As Integer

        ' Returns Nothing when the target folder is missing; no folder is created here.
        If FileIO.FileSystem.DirectoryExists(Path.GetDirectoryName(FilePath)) = False Then
            Return Nothing
        Else
            ' The extension of FilePath is discarded and FileExt, lowercased, is used instead, so
            ' it must include the dot.
            Dim Filename As String = Path.GetDirectoryName(FilePath) & "\" & Path.GetFileNameWithoutExtension(FilePath)

            If File.Exists(Filename & FileExt.ToLower) = True Then 'File already Existing!
                For Counter = 1 To 1000
                    If File.Exists(Filename & "_" & Counter & FileExt.ToLower) = False Then 'If this file does not exist this is our New Filename
                        ' The empty file reserves the name, so the next call moves on to the
                        ' following counter.
                        WriteTextfile(Path.GetDirectoryName(FilePath), Path.GetFileNameWithoutExtension(FilePath) & "_" & Counter & FileExt.ToLower, "")
                        Return Filename & "_" & Counter & FileExt.ToLower
                    End If
                Next
            Else
                WriteTextfile(Path.GetDirectoryName(FilePath), Path.GetFileNameWithoutExtension(FilePath) & FileExt.ToLower, "")
                Return Filename & FileExt.ToLower
            End If

            ' Reached only when the base name and _1 through _1000 all exist. The base file is
            ' then rewritten empty and its name returned.
            WriteTextfile(Path.GetDirectoryName(FilePath), Path.GetFileNameWithoutExtension(FilePath) & FileExt.ToLower, "") 'We failed here. Too many Logs.
            Return Filename & FileExt.ToLower
        End If

    End Function

End Module
