Imports System.IO
Imports System.IO.Ports
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Management
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports MediaInfoDotNet
Imports Microsoft.VisualBasic.CallType


Partial Public Class DroneDoc
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Asks the update service whether a newer updater exists and, if the user agrees, swaps the
    ''' updater file next to the program for a fresh download. The service replies "-1" when there
    ''' is nothing to offer, or "version;URL". Any exception, including one thrown while parsing the
    ''' reply or comparing versions, is caught and ends in False. True means a newer version was
    ''' offered, whether or not the user accepted it.
    ''' </summary>
    Public Function UpdaterUpdateAvailible() As Boolean
        If PingTest() = True Then
            Try
                ' The ID is the decrypted user field. When decryption fails, AES_Decrypt gives a
                ' new Guid text, so the request is still sent, just with an ID that matches
                ' nothing.
                Dim ServiceURL As String = "https://www.vendor-updates.example/ddpuse/UpdateUpdater.php?ID=" & DroneDocPro.DDocCrypt.AESCrypter.AES_Decrypt(HHTPAuth_LoadUser, instr)
                Dim senderResponse As String
                ' Create a request for the URL. 		
                Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(ServiceURL)
                ' Get the response.
                Dim response As System.Net.WebResponse = request.GetResponse()
                ' Get the stream containing content returned by the server.
                Dim dataStream As System.IO.Stream = response.GetResponseStream()
                ' Open the stream using a StreamReader for easy access.
                Dim reader As New System.IO.StreamReader(dataStream)
                ' Read the content.
                senderResponse = reader.ReadToEnd()
                reader.Close()
                response.Close()


                ' "-1" from the service means no newer updater, so nothing else is read.
                If senderResponse = "-1" Then Return False


                ' The first part is the server's version and the second is the download URL. A
                ' reply without a ";" makes SplitString(1) throw, and the outer Catch turns that
                ' into False.
                Dim SplitString() As String = Split(senderResponse, ";")
                Dim CheckVersion As String = SplitString(0)
                Dim CheckURL As String = SplitString(1)
                Dim CurrentVersion As String
                If FileIO.FileSystem.FileExists(System.Windows.Forms.Application.StartupPath & "\DroneDocProUpdater.exe") Then
                    ' Whatever text this returns is split at dots by CompareTwoVersions, so it
                    ' must have at least four numeric parts or the comparison throws.
                    CurrentVersion = GetFileVersionInfo(Application.StartupPath & "\DroneDocProUpdater.exe").ToString
                Else
                    ' With no updater file present, the lowest four-part version is assumed, so
                    ' any server version above it is offered.
                    CurrentVersion = "1.0.0.0"
                End If
                ' In VB a string compared with Nothing is compared with the empty string, so an
                ' empty version or URL part also ends here with False.
                If CheckVersion <> Nothing And CheckURL <> Nothing Then
                    ' Only 1 (server newer) leads to the download. 0 covers both equal and older.
                    Select Case CompareTwoVersions(CurrentVersion, CheckVersion)
                        Case 1
                            If MsgBox("A Update for the DroneDoc Updater is available." & vbCrLf & "Do you want to download it now?", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "Update for the updater available!") = MsgBoxResult.Yes Then
                                Try
                                    ' The old file is deleted before the download. When the delete
                                    ' fails, for example because the updater is running, the
                                    ' method returns False and nothing is downloaded.
                                    FileIO.FileSystem.DeleteFile(Application.StartupPath & "\DroneDocProUpdater.exe")
                                Catch ex As Exception
                                    Return False
                                End Try

                                Dim FileTOSave As String = Application.StartupPath & "\DroneDocProUpdater.exe"
                                Using client As New System.Net.WebClient
                                    ' DownloadFile throws on a network or write failure. That
                                    ' exception reaches the outer Catch and the method returns
                                    ' False.
                                    client.DownloadFile(CheckURL, FileTOSave)
                                End Using
                                Threading.Thread.Sleep(1000)
                            End If
                            ' True is returned after the question whether the user answered Yes or
                            ' No.
                            Return True
                        Case Else
                            Return False
                    End Select
                Else
                    Return False
                End If
            Catch ioEx As IOException
            Catch ex As Exception
            End Try
            Return False
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Decides whether ffmpeg.exe in the program folder is outdated by its file times alone, with
    ''' no version query to the server. If it is outdated, the method offers to replace it with a
    ''' fixed download. It returns True whenever the offer was shown and False when the file is
    ''' recent or any exception occurs.
    ''' </summary>
    Public Function FFMPEGUpdateAvailible() As Boolean
        If PingTest() = True Then
            Try
                Dim ServiceURL As String = "https://www.vendor-updates.example/media/archive/31/09/26/ffmpeg.exe"
                ' The offer appears when either the last-write time or the creation time lies
                ' before the fixed cutoff. For a missing file, FileInfo reports the earliest file
                ' time, so both tests pass and the download is offered too.
                If Not FileIO.FileSystem.GetFileInfo(Application.StartupPath & "\ffmpeg.exe").LastWriteTime >= #07/01/2021# Or Not FileIO.FileSystem.GetFileInfo(Application.StartupPath & "\ffmpeg.exe").CreationTime >= #07/01/2021# Then
                    ' Only Yes has a branch. No falls through to Return True unchanged.
                    Select Case MsgBox("A Update for FFMPEG is available." & vbCrLf & "Do you want to download it now? Downoad takes up to 3 Minutes.", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "Update for FFMPEG available!")
                        Case MsgBoxResult.Yes
                            Try
                                ' The existing file is removed first. If it is locked, for example
                                ' by a running render, the method returns False before
                                ' downloading.
                                If FileIO.FileSystem.FileExists(Application.StartupPath & "\ffmpeg.exe") Then FileIO.FileSystem.DeleteFile(Application.StartupPath & "\ffmpeg.exe")
                            Catch ex As Exception
                                Return False
                            End Try

                            Dim FileTOSave As String = Application.StartupPath & "\ffmpeg.exe"
                            Using client As New System.Net.WebClient
                                client.DownloadFile(ServiceURL, FileTOSave)
                            End Using
                            Threading.Thread.Sleep(1000)
                    End Select
                    Return True
                End If
            Catch ioEx As IOException
            Catch ex As Exception
            End Try
            ' Reached when the file times are recent enough, or after an exception was swallowed
            ' above.
            Return False
        Else
            Return False
        End If
    End Function

    Public Function CompareTwoVersions(VersionCurrent As String, VersionServer As String) As Integer


        Dim SplitCurrent() As String = Split(VersionCurrent, ".")


        Dim SplitServer() As String = Split(VersionServer, ".")

        If CInt(SplitServer(0)) > CInt(SplitCurrent(0)) Then Return 1


        If CInt(SplitServer(0)) >= CInt(SplitCurrent(0)) And CInt(SplitServer(1)) > CInt(SplitCurrent(1)) Then Return 1


        If CInt(SplitServer(0)) >= CInt(SplitCurrent(0)) And CInt(SplitServer(1)) >= CInt(SplitCurrent(1)) And CInt(SplitServer(2)) > CInt(SplitCurrent(2)) Then Return 1


        If CInt(SplitServer(0)) >= CInt(SplitCurrent(0)) And CInt(SplitServer(1)) >= CInt(SplitCurrent(1)) And CInt(SplitServer(2)) >= CInt(SplitCurrent(2)) And CInt(SplitServer(3)) > CInt(SplitCurrent(3)) Then Return 1

        Return 0
    End Function

    ''' <summary>
    ''' Sets the licence label and icon. A DEMO type wins over any date. A NextCheck equal to the
    ''' fixed far-future value marks a permanent licence, and any other date is shown as the next
    ''' check time.
    ''' </summary>
    Public Sub SetLicInfos(ByVal LicType As String, ByVal NextCheck As DateTime)
        If LicType = "DEMO" Then
            Activation_LBL.Text = "DEMO VERSION ONLY" & vbCrLf & "watermarked"
            Button3.Image = My.Resources.ico_lic_demo
        ElseIf NextCheck = #01/01/3000# Then
            Activation_LBL.Text = "ACTIVATED VERSION" & vbCrLf & "PERMANENT LICENCE"
            Button3.Image = My.Resources.ico_lic_active
        Else
            ' The date is shown as day.month.year hour:minute, the same layout ReadLICFile cuts
            ' apart by position.
            Activation_LBL.Text = "ACTIVATED VERSION" & vbCrLf & "Next Check: " & Microsoft.VisualBasic.Strings.Format(NextCheck, "dd.MM.yyyy HH:mm")
            Button3.Image = My.Resources.ico_lic_active
        End If
    End Sub

    ''' <summary>
    ''' Reads lic.data from the program folder. The file is five encrypted fields split at "|||||":
    ''' 0 mail, 1 password, 2 hardware ID, 3 activation time, 4 next check time. Besides the codes
    ''' in the trailing comment, a hardware ID that does not match returns 3 after the activation
    ''' window has been opened. Fewer than five fields make the index access throw out of this
    ''' method.
    ''' </summary>
    Public Function ReadLICFile() As Integer '0=NOK 1= SERVER TIME CHECK 2= OK / Read only
        ' Cleared first, so any early return leaves no next-check date from an earlier read.
        TMP_NextCheckDate = ""
        If FileIO.FileSystem.FileExists(System.Windows.Forms.Application.StartupPath & "\lic.data") = False Then Return 0
        Dim SplitString() As String = Split(ReadWholeTextfile(System.Windows.Forms.Application.StartupPath & "\lic.data"), "|||||")
        Dim LastTimestamp As DateTime = FileIO.FileSystem.GetFileInfo(System.Windows.Forms.Application.StartupPath & "\lic.data").LastWriteTime
        Dim CurrentTime As DateTime = Now
        ' A clock that now reads earlier than the file's last write time is treated like a missing
        ' licence and returns 0.
        If CurrentTime < LastTimestamp Then Return 0

        ' A field that does not decrypt yields a fresh Guid text here instead of throwing.
        hidden_MailAdress = DroneDocPro.DDocCrypt.AESCrypter.AES_Decrypt(SplitString(0), instr)
        hidden_EOL = DroneDocPro.DDocCrypt.AESCrypter.AES_Decrypt(SplitString(3), instr)
        LFPassword = DroneDocPro.DDocCrypt.AESCrypter.AES_Decrypt(SplitString(1), instr)

        ' Because a failed decryption gives a new Guid on every call, a damaged hardware field can
        ' never equal HardwareId2 and leads to the activation branch.
        If HardwareId2 = DroneDocPro.DDocCrypt.AESCrypter.AES_Decrypt(SplitString(2), instr) Then

            Dim tmpdate As String = DroneDocPro.DDocCrypt.AESCrypter.AES_Decrypt(SplitString(3), instr)
            ' The decrypted text is cut at fixed positions: day 0-1, month 3-4, year 6-9, hour
            ' 11-12, minute 14-15. Text in any other layout makes Substring or CInt throw, and
            ' that exception leaves this method.
            Activation = New DateTime(CInt(tmpdate.Substring(6, 4)), CInt(tmpdate.Substring(3, 2)), CInt(tmpdate.Substring(0, 2)), CInt(tmpdate.Substring(11, 2)), CInt(tmpdate.Substring(14, 2)), 0)
            tmpdate = DroneDocPro.DDocCrypt.AESCrypter.AES_Decrypt(SplitString(4), instr)
            NextCheckTime = New DateTime(CInt(tmpdate.Substring(6, 4)), CInt(tmpdate.Substring(3, 2)), CInt(tmpdate.Substring(0, 2)), CInt(tmpdate.Substring(11, 2)), CInt(tmpdate.Substring(14, 2)), 0)
            ' Once the stored next check time has passed, 1 is returned and TMP_NextCheckDate
            ' stays cleared.
            If Now > NextCheckTime Then
                Return 1
            Else

                tmpdate = DroneDocPro.DDocCrypt.AESCrypter.AES_Decrypt(SplitString(4), instr)
                ' Field 4 is decoded a second time into TMP_NextCheckDate. This happens only on
                ' the still-valid path that returns 2.
                TMP_NextCheckDate = New DateTime(CInt(tmpdate.Substring(6, 4)), CInt(tmpdate.Substring(3, 2)), CInt(tmpdate.Substring(0, 2)), CInt(tmpdate.Substring(11, 2)), CInt(tmpdate.Substring(14, 2)), 0)
                Return 2
            End If

        Else
            OnlineActivation.Show()
            ' Setting TopMost and clearing it right away brings the window to the front once,
            ' without keeping it above other windows.
            OnlineActivation.TopMost = True
            OnlineActivation.TopMost = False
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Files chosen in the dialog are appended to the queue without an extension check and without
    ''' clearing it, unlike a drop. ImportANewFile runs even when the dialog was cancelled; with an
    ''' empty queue it only resets the progress bar and the view.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        If OFD1.ShowDialog() = DialogResult.OK Then

            For Each Path In OFD1.FileNames
                NewInFiles.Items.Add(Path)
            Next
        End If
        ' The queue length at this point is the total the progress bar in ImportANewFile divides
        ' by.
        TMP_Itemcount = NewInFiles.Items.Count
        ImportANewFile()
    End Sub


    Private Sub FileList_DragEnter(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles FileList.DragEnter
        ' In Automode no effect is set here and the drop handler below ignores drops, so the list
        ' only takes files from the manual paths.
        If Not Automode = True Then
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Public Sub FileList_DragDrop(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles FileList.DragDrop
        If Not Automode = True Then
            Dim Filearray As String() = e.Data.GetData(DataFormats.FileDrop)
            GetAllFiles(Filearray)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the queue with the dropped paths whose extension is one of the listed video types,
    ''' compared in lower case, so "CLIP.MOV" passes. All rejected paths are reported together in
    ''' one message, one per line, before the import starts.
    ''' </summary>
    Public Sub GetAllFiles(AllFiles() As String)
        NewInFiles.Items.Clear()
        Dim warning As String = Nothing
        For Each items In AllFiles
            If items.ToLower.EndsWith(".mp4") Or items.ToLower.EndsWith(".mov") Or items.ToLower.EndsWith(".mxf") Or items.ToLower.EndsWith(".avi") Or items.ToLower.EndsWith(".mkv") Or items.ToLower.EndsWith(".mts") Or items.ToLower.EndsWith(".m2v") Or items.ToLower.EndsWith(".mpg") Or items.ToLower.EndsWith(".h264") Then
                NewInFiles.Items.Add(items)
            Else
                ' Comparing with Nothing also matches the empty string, so the first rejected path
                ' starts the list without a leading line break.
                If warning = Nothing Then
                    warning = items
                Else
                    warning = warning & vbCrLf & items
                End If
            End If
        Next
        If warning <> Nothing Then MsgBox("The following files cannot be converted and will be skipped:" & vbCrLf & vbCrLf & warning, MsgBoxStyle.OkOnly, "Import not possible for some file(s)!")
        TMP_Itemcount = NewInFiles.Items.Count
        ImportANewFile()
    End Sub


    ''' <summary>
    ''' Works through NewInFiles one file at a time, always on item 0. Files that are skipped or
    ''' fail recurse straight into the next call. A normal file starts an asynchronous probe and
    ''' returns; FinishNewMediaFile removes it and calls this method again. An empty queue restores
    ''' the view and ends the chain.
    ''' </summary>
    Public Sub ImportANewFile()
        If NewInFiles.Items.Count > 0 Then
            ' Width is the share of files reached, current file included. For example, a 300-pixel
            ' panel with 3 queued files gives 300 / 3 * (4 - 3) = 100 at the first file and 300 at
            ' the last.
            If Not Automode Then Loading_PB.Width = (LoadingBar_PNL.Width / TMP_Itemcount) * ((TMP_Itemcount + 1) - NewInFiles.Items.Count)
            Try
                Dim NewMedia As New MediaInfoDotNet.MediaFile(NewInFiles.Items(0).ToString)
                ' A file with no video stream gets an error row in both modes. In Automode it is
                ' also logged and marked in the watcher list.
                If NewMedia.Video.Count = 0 Then
                    If Not Automode Then MsgBox("The file " & NewInFiles.Items(0).ToString & " doesn't contain data or is corrupt." & vbCrLf & vbCrLf & "File skipped!", MsgBoxStyle.OkOnly, "File skipped during I/O file reading error!")
                    If Automode Then
                        Filewatcher.Log.Items.Add("I/O ERROR: file """ & NewInFiles.Items(0).ToString & """ FAILED - no A/V data")
                        Filewatcher.Log.TopIndex = (Filewatcher.Log.Items.Count - 1)
                        AppendTextfile(Application.StartupPath & "\logs", Filewatcher.Session, Microsoft.VisualBasic.Strings.Format(Now(), "yyyy.MM.dd HH:mm:ss") & " | " & "I/O ERROR: file """ & NewInFiles.Items(0).ToString & """ FAILED - no A/V data")
                    End If
                    For Each item As ListViewItem In Filewatcher.FilesList.Items
                        ' Watcher rows are matched on their full path in column 1, and only the
                        ' first match is marked.
                        If item.SubItems.Item(1).Text = NewInFiles.Items(0).ToString Then
                            item.SubItems.Item(2).Text = "I/O ERROR"
                            item.BackColor = Color.Red
                            Exit For
                        End If
                    Next
                    ' Index 17 gives the same 18 columns that FinishNewMediaFile fills. Only name,
                    ' folder, status and time are set here.
                    Dim Listrow(17) As String
                    Listrow(0) = System.IO.Path.GetFileName(NewInFiles.Items(0).ToString)
                    Listrow(1) = FileIO.FileSystem.GetFileInfo(NewInFiles.Items(0).ToString).DirectoryName
                    Listrow(12) = "I/O ERROR"
                    Listrow(17) = Microsoft.VisualBasic.Strings.Format(Now(), "dd.MM.yyyy HH:mm")
                    Dim lvitem As New ListViewItem(Listrow)
                    lvitem.BackColor = Color.Maroon
                    ' Inserting at Count appends the row at the end.
                    FileList.Items.Insert(FileList.Items.Count, lvitem)
                    NewInFiles.Items.RemoveAt(0)
                    RefreshTheCounters()
                    ImportANewFile()
                    Exit Sub
                Else

                    If Not Automode Then


                        Dim TmpOldName As String = System.IO.Path.GetFileName(NewInFiles.Items(0).ToString)
                        ' Any difference between the current name and the name SafeFFMPEGFilename
                        ' returns leads to the rename question. This check happens only outside
                        ' Automode.
                        Dim tmpNewname As String = SafeFFMPEGFilename(TmpOldName)
                        If TmpOldName <> tmpNewname Then
                            If MsgBox("The file """ & NewInFiles.Items(0).ToString & """ contains illegal characters! It has to be renamed first!!" & vbCrLf & vbCrLf & "current filename:" & vbCrLf & TmpOldName & vbCrLf & vbCrLf & "New filename:" & vbCrLf & tmpNewname & vbCrLf & vbCrLf & "May DroneDoc Pro® rename this file? If not, it will be skipped!", MsgBoxStyle.YesNo, "Filename with illegal characters!") = MsgBoxResult.Yes Then
                                Dim retry As Boolean
                                ' The rename is retried as long as the user asks for it. Declining
                                ' either question drops the file from the queue and goes on with
                                ' the next one.
                                Do
                                    retry = False
                                    Try

                                        FileIO.FileSystem.RenameFile(NewInFiles.Items(0).ToString, tmpNewname)
                                        ' The queue entry takes the new name, so the probe and the
                                        ' later row use the renamed file.
                                        NewInFiles.Items(0) = Replace(NewInFiles.Items(0).ToString, TmpOldName, tmpNewname)
                                    Catch ex As Exception
                                        If MsgBox("Filename can't be renamed, because the file is in use. Please release it first! Do you want to try again?", MsgBoxStyle.YesNo, "Renaming file failed!") = MsgBoxResult.Yes Then
                                            retry = True
                                        Else
                                            NewInFiles.Items.RemoveAt(0)
                                            ImportANewFile()
                                            Exit Sub
                                        End If
                                    End Try
                                Loop While retry = True
                            Else
                                NewInFiles.Items.RemoveAt(0)
                                ImportANewFile()
                                Exit Sub
                            End If
                        End If

                    End If
                End If

                Dim FoundItem As ListViewItem
                ' The lookup goes by file name only. The folder and status test below decides
                ' whether the match is really the same clip.
                FoundItem = FileList.FindItemWithText(System.IO.Path.GetFileName(NewInFiles.Items(0).ToString))
                ' Not listed yet, so the probe starts. counterLTC is reset for each new clip.
                If FoundItem Is Nothing Then

                    'Windows Version / Ubuntu Solution
                    counterLTC = 1
                    LIST_NEW_MEDIA_FILE(NewInFiles.Items(0).ToString, CMDMode)

                ElseIf IO.Path.Combine(FoundItem.SubItems(1).Text, FoundItem.SubItems(0).Text) = NewInFiles.Items(0).ToString And FoundItem.SubItems(12).Text = "READY" Then
                    If Not Automode Then

                        MsgBox("The file " & NewInFiles.Items(0).ToString & " is already listed." & vbCrLf & vbCrLf & "Double file will be skipped!", MsgBoxStyle.OkOnly, "Double file will be skipped!")
                    End If
                    NewInFiles.Items.RemoveAt(0)
                    ImportANewFile()
                Else

                    'Windows Version / Ubuntu Solution
                    counterLTC = 1


                    LIST_NEW_MEDIA_FILE(NewInFiles.Items(0).ToString, CMDMode)

                End If
            Catch ex As Exception
                ' On an exception the probe is tried once more. A second failure drops the file
                ' and moves on, so one bad file cannot stop the queue.
                If NewInFiles.Items.Count = 0 Then Exit Sub

                counterLTC = 1

                ' A file that fails again is skipped, and the next one is imported.
                Try
                    LIST_NEW_MEDIA_FILE(NewInFiles.Items(0).ToString, CMDMode)
                Catch ex2 As Exception
                    NewInFiles.Items.RemoveAt(0)
                    ImportANewFile()
                End Try

            End Try
        Else
            ' Reached once the queue is empty. The progress bar is cleared and the form is
            ' re-enabled if it was disabled.
            Loading_PB.Width = 0
            If Not Me.Enabled = True Then
                Me.Enabled = True
            End If
            If Automode = False Then
                ' Codec entries 9, 10 and 13 open the settings panel when the import ends. Every
                ' other entry, and any import in Automode, shows the converter.
                If CodecCB.SelectedIndex >= 9 And CodecCB.SelectedIndex < 11 Then
                    Button5.Image = My.Resources.ico_goBack
                    Settings_Global_PNL.Visible = True
                    Converter.Visible = False

                ElseIf CodecCB.SelectedIndex = 13 Then
                    Button5.Image = My.Resources.ico_goBack
                    Settings_Global_PNL.Visible = True
                    Converter.Visible = False

                Else
                    Button5.Image = My.Resources.ico_menue
                    Converter.Visible = True
                    Settings_Global_PNL.Visible = False

                End If
            Else
                Button5.Image = My.Resources.ico_menue
                Converter.Visible = True
                Settings_Global_PNL.Visible = False

            End If
            If NewInFiles.Items.Count = 0 And FileList.Items.Count = 0 Then Exit Sub

        End If
    End Sub

    'DroneDoc New Scanning of Audio BENCHMARKING 18/11/2022

    'Windows OS with Command Prompt
    Private Sub LIST_NEW_MEDIA_FILE(Videofile As String, Optional BM As Integer = 0)

        ' BM carries CMDMode. A negative value means the command prompt could not be used, so the
        ' stored warning text is shown instead of probing.
        If BM < 0 Then
            MsgBox("Please contact your IT support:" & vbCrLf & vbCrLf & "The following error was returned while trying to use Command Prompt:" & vbCrLf & warningMSG, MsgBoxStyle.OkOnly, "Command Prompt error (cmd.exe)")
        Else

            ' The probe fields are reset here because CheckV2I_CurrentLine_L fills them line by
            ' line and FinishNewMediaFile reads whatever they hold when FERTIG arrives.
            LB_GetInfos.Items.Clear()
            isfirstVStreamInfo = True

            TMP_TC = "00:00:00:00"
            TMP_FPS = 0
            TMP_Width = 0
            TMP_Height = 0
            TMP_Interlaced = -1

            LTC_detected = False
            TMP_LTC = ""
            Dim vid As New MediaInfoDotNet.MediaFile(Videofile)

            Dim map_sequence As String = Nothing

            Dim VDuration As Integer
            ' Duration comes in milliseconds, and assigning it to an Integer rounds to whole
            ' seconds. For example, 12400 ms gives 12.
            VDuration = vid.Video.Item(0).Duration / 1000

            ' Each audio track gets its own mono map, so astats reports one channel per track. Two
            ' tracks give "-ac 1 -map 0:a:0 -ac 1 -map 0:a:1 ".
            If vid.Audio.Count > 0 Then
                For i = 0 To vid.Audio.Count - 1
                    map_sequence = map_sequence & "-ac 1 " & "-map 0:a:" & i & " "
                Next
            Else
                ' Without audio, the duration is forced to 0, which picks the third command: it
                ' decodes only the first video frame, but it still prints the stream line and
                ' leads to FERTIG.
                VDuration = 0
            End If

            If BM = 1 Then
                Dim tmplcmdline As String
                ' Clips over 5 seconds have only their first 5 seconds analysed. Shorter clips
                ' with audio are analysed whole.
                If VDuration > 5 Then
                    tmplcmdline = """" & Application.StartupPath & "\ffmpeg"" -ss 00:00:00.000 -nostdin -y -i """ & Videofile & """ " & map_sequence & "-t 5 -af astats -f null /dev/null"
                ElseIf VDuration > 0 Then
                    tmplcmdline = """" & Application.StartupPath & "\ffmpeg"" -ss 00:00:00.000 -nostdin -y -i """ & Videofile & """ " & map_sequence & "-ac 1 -af astats -f null /dev/null"
                Else
                    tmplcmdline = """" & Application.StartupPath & "\ffmpeg"" -ss 00:00:00.000 -nostdin -i """ & Videofile & """ -map 0:v -vframes 1 -f null /dev/null"

                End If

                ' Mode 1 runs the command as a batch file in the user data folder. The echo line
                ' writes FERTIG to standard error after ffmpeg ends, which is the marker the line
                ' parser waits for.
                WriteTextfileCMD(Application.UserAppDataPath, "ffmpeg_cmd.bat", tmplcmdline & Environment.NewLine & ">&2 echo FERTIG")
                Threading.Thread.Sleep(100)
                Dim process As New Process() ' not disposed: that would end the output events
                    AddHandler process.ErrorDataReceived, AddressOf Process_OutputDataReceived_L
                    AddHandler process.OutputDataReceived, AddressOf Process_OutputDataReceived_L
                    With process.StartInfo
                        .FileName = Application.UserAppDataPath & "\ffmpeg_cmd.bat"
                        .CreateNoWindow = True
                        .UseShellExecute = False
                        ' Both streams are read in code page 437, which also sets how characters
                        ' in paths appear in the log.
                        .StandardErrorEncoding = System.Text.Encoding.GetEncoding(437)
                        .StandardOutputEncoding = System.Text.Encoding.GetEncoding(437)
                        .RedirectStandardInput = True
                        .RedirectStandardError = True
                        .RedirectStandardOutput = True
                    End With
                    process.Start()
                    ' Standard error and output go to the same handler. ffmpeg prints stream and
                    ' astats information on standard error.
                    process.BeginErrorReadLine()
                    process.BeginOutputReadLine()
            Else

                Dim process As New Process() ' not disposed: that would end the output events
                    AddHandler process.ErrorDataReceived, AddressOf Process_OutputDataReceived_L
                    AddHandler process.OutputDataReceived, AddressOf Process_OutputDataReceived_L
                    With process.StartInfo
                        ' The other mode starts cmd and types the same commands into its standard
                        ' input.
                        .FileName = "cmd"
                        .CreateNoWindow = True
                        .UseShellExecute = False
                        .StandardErrorEncoding = System.Text.Encoding.GetEncoding(437)
                        .RedirectStandardInput = True
                        .RedirectStandardError = True
                        .RedirectStandardOutput = True
                    End With
                    process.Start()

                    Dim SW As New IO.StreamWriter(process.StandardInput.BaseStream, System.Text.Encoding.GetEncoding(437))
                    ' AutoFlush sends each line at once. Disposing the writer closes standard
                    ' input, so cmd ends after running the lines it was given.
                    Using SW
                        With SW
                            .AutoFlush = True

                            If VDuration > 5 Then
                                .WriteLine("""" & Application.StartupPath & "\ffmpeg"" -ss 00:00:00.000 -nostdin -y -i """ & Videofile & """ " & map_sequence & "-t 5 -af astats -f null /dev/null")
                            ElseIf VDuration > 0 Then
                                .WriteLine("""" & Application.StartupPath & "\ffmpeg"" -ss 00:00:00.000 -nostdin -y -i """ & Videofile & """ " & map_sequence & "-ac 1 -af astats -f null /dev/null")
                            Else
                                .WriteLine("""" & Application.StartupPath & "\ffmpeg"" -ss 00:00:00.000 -nostdin -i """ & Videofile & """ -map 0:v -vframes 1 -f null /dev/null")

                            End If
                            .WriteLine(">&2 echo FERTIG")
                        End With
                    End Using
                    ' Reading starts only after the commands are written. Earlier output waits in
                    ' the pipe and is not lost.
                    process.BeginErrorReadLine()
                    process.BeginOutputReadLine()

            End If
        End If
    End Sub



    ''' <summary>
    ''' Called on the process reader threads. Calls are passed to the UI thread with Invoke, and
    ''' lines are added there. Selecting the new last item raises SelectedIndexChanged, and that
    ''' event drives the parsing, so each received line is parsed once. Nothing lines, which mark
    ''' the end of a stream, are dropped.
    ''' </summary>
    Private Sub AppendLogLine_L(ByVal message As String, ByVal Optional addDateTime As Boolean = False)
        If addDateTime Then
            message = Now.ToString & " - " & message
        End If

        Dim destinationTextBox As ListBox = LB_GetInfos
        Try
            If destinationTextBox.InvokeRequired Then
                If Not message = Nothing Then
                    ' Invoke runs this same method again on the UI thread with both arguments,
                    ' where InvokeRequired is then False.
                    destinationTextBox.Invoke(New LogDelegate_L(AddressOf AppendLogLine_L), message, addDateTime)
                End If
            Else
                If Not message = Nothing Then
                    destinationTextBox.Items.Add(message.ToString)
                    destinationTextBox.SelectedIndex = LB_GetInfos.Items.Count - 1
                    destinationTextBox.TopIndex = LB_GetInfos.Items.Count - 1
                End If

            End If
        Catch ex As Exception
            ' On an error the selection is moved to the last item again, and the exception goes no
            ' further.
            destinationTextBox.SelectedIndex = LB_GetInfos.Items.Count - 1
            destinationTextBox.TopIndex = LB_GetInfos.Items.Count - 1
        End Try

        destinationTextBox = Nothing
    End Sub

    Private Sub Process_OutputDataReceived_L(sender As Object, e As DataReceivedEventArgs)
        AppendLogLine_L(e.Data)
    End Sub

    Private Sub LB_GetInfos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LB_GetInfos.SelectedIndexChanged
        If LB_GetInfos.Items.Count = 0 Then Exit Sub
        ' Always parses the newest line, which is the one whose selection raised this event.
        CheckV2I_CurrentLine_L(LB_GetInfos.Items(LB_GetInfos.Items.Count - 1))
    End Sub

    Dim TMP_BitDepth As String = "8"
    ''' <summary>
    ''' Starts at -1 so that the first "Channel: 1" line counts as track 0.
    ''' </summary>
    Dim TMP_AudioTrack As Integer = -1
    ''' <summary>
    ''' Holds the crest factor of the channel being read, until its zero crossing line arrives.
    ''' </summary>
    Dim TMP_CrestFactor As Double = 0

    ''' <summary>
    ''' Reads one line of the probe (ffmpeg through cmd) of the clip in NewInFiles(0): the first video
    ''' stream gives size, fps x1000, field order and bit depth; a timecode line the embedded TC; the
    ''' astats lines of each audio track whether it carries LTC (a square wave of about 2 kbit/s: a
    ''' crest factor near 1 and steady zero crossings). FERTIG finishes the clip.
    ''' </summary>
    Public Sub CheckV2I_CurrentLine_L(TheLine As String)
        ' Empty lines are ignored, because comparing with Nothing also matches the empty string.
        If TheLine = Nothing Then Exit Sub
        Dim found As Match
        If isfirstVStreamInfo And TheLine.Contains("Stream #") And TheLine.Contains(": Video:") Then
            isfirstVStreamInfo = False
            TMP_AudioTrack = -1
            ' For example, ", 1920x1080" gives width 1920 and height 1080.
            found = Regex.Match(TheLine, ", (\d{2,5})x(\d{2,5})")
            If found.Success Then
                TMP_Width = CInt(found.Groups(1).Value)
                TMP_Height = CInt(found.Groups(2).Value)
            End If
            ' The first "fps" or "tbr" value in the line is used. For example, 29.97 is 0.03 away
            ' from 30, so it becomes Round(30.00) / 1.001 = 29.97003, and Floor(29970.03 + 0.1) =
            ' 29970. A whole 25 gives 25000.
            found = Regex.Match(TheLine, "([\d.]+) (fps|tbr)")
            If found.Success Then
                Dim rate As Double = Double.Parse(found.Groups(1).Value, CultureInfo.InvariantCulture)
                ' 23.98, 29.97 and 59.94 are NTSC rates: 24000/1001 gives 23976.
                If Math.Abs(rate - Math.Round(rate)) > 0.001 Then rate = Math.Round(rate * 1.001) / 1.001
                TMP_FPS = Math.Floor(rate * 1000 + 0.1)
            End If
            ' "bottom" is tested before "top": 2 means bottom field first, 1 top field first, 0
            ' progressive.
            If TheLine.Contains("bottom") Then
                TMP_Interlaced = 2
            ElseIf TheLine.Contains("top") Then
                TMP_Interlaced = 1
            Else
                TMP_Interlaced = 0
            End If
            ' The pixel format follows the codec: yuv420p is 8 bit, yuv422p10le 10 bit.
            found = Regex.Match(TheLine, "Video: [^,]+, [a-z0-9]*?p(\d{2})?(le|be)?\b")
            ' Without digits after the "p" the depth stays "8". "yuv422p10le" gives "10".
            TMP_BitDepth = If(found.Groups(1).Value <> "", CInt(found.Groups(1).Value).ToString, "8")
        End If
        found = Regex.Match(TheLine, "^\s*timecode\s*:\s*(\d\d:\d\d:\d\d[:;.]\d\d)")
        ' Only the first timecode line is kept, since TMP_TC no longer holds its default after
        ' that.
        If found.Success And TMP_TC = "00:00:00:00" Then TMP_TC = found.Groups(1).Value
        If TheLine.Contains("Parsed_astats") Then
            ' With each track mixed down to mono, every "Channel: 1" starts the next track, so the
            ' counter equals the track index used in "-map 0:a:".
            If TheLine.EndsWith("] Channel: 1") Then TMP_AudioTrack += 1
            found = Regex.Match(TheLine, "\] (Crest factor|Zero crossings rate): ([\d.]+)")
            If found.Success Then
                Dim value As Double = Double.Parse(found.Groups(2).Value, CultureInfo.InvariantCulture)
                If found.Groups(1).Value = "Crest factor" Then
                    TMP_CrestFactor = value
                ElseIf Not LTC_detected And TMP_CrestFactor > 0 And TMP_CrestFactor < 1.3 And value > 0.02 And value < 0.2 Then
                    LTC_detected = True
                    TMP_LTC_TRACKNO = TMP_AudioTrack
                End If
            End If
        End If
        ' FERTIG ends the probe. With LTC found, the finish is left to the LTC reader; otherwise
        ' the clip is listed at once.
        If TheLine.Contains("FERTIG") Then
            If LTC_detected Then
                ReadAudioTC(NewInFiles.Items(0).ToString, TMP_LTC_TRACKNO)
            Else
                FinishNewMediaFile()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the probed clip to FileList with the 18 columns that the rest of the program reads, then
    ''' imports the next file. Start TC: embedded, Sony XML, XMP sidecar, LTC, else none.
    ''' </summary>
    Private Sub FinishNewMediaFile()
        ' Always item 0, the clip whose probe just ended. It is removed from the queue only after
        ' its row is added.
        Dim Videofile As String = NewInFiles.Items(0).ToString
        Dim Listrow(17) As String
        Listrow(0) = System.IO.Path.GetFileName(Videofile)
        Listrow(1) = FileIO.FileSystem.GetFileInfo(Videofile).DirectoryName
        If TMP_TC <> "00:00:00:00" Then
            Listrow(2) = TMP_TC
            Listrow(3) = "EMBEDDED"
        Else
            ' Each sidecar reader sets tmp_xmp when it found a timecode.
            Dim SonyTC As TimeSpan = MMFunctions.XMLReader_SonyBPAV(Videofile, TMP_FPS / 1000)
            ' tmp_xmp is read right after each sidecar reader, so it reflects only that reader's
            ' result.
            If tmp_xmp Then
                Listrow(2) = MMFunctions.TimecodeFromMilliseconds(SonyTC.TotalMilliseconds, TMP_FPS)
                Listrow(3) = "XML"
            Else
                Listrow(2) = MMFunctions.READ_XMP_Sidecard(Videofile)
                Listrow(3) = "XMP"
                ' Decoded LTC is used only when neither sidecar gave a timecode. Otherwise the row
                ' keeps a zero timecode with NO TC FOUND.
                If Not tmp_xmp And TMP_LTC <> "" Then
                    Listrow(2) = TMP_LTC
                    Listrow(3) = "LTC"
                ElseIf Not tmp_xmp Then
                    Listrow(2) = "00:00:00:00"
                    Listrow(3) = "NO TC FOUND"
                End If
            End If
        End If
        Listrow(4) = TMP_Width
        Listrow(5) = TMP_Height
        ' Stored as fps × 1000 text, for example "25000". ShowCorrectEffects reads this column
        ' back as an integer.
        Listrow(6) = TMP_FPS
        Listrow(7) = MMFunctions.TimecodeFromMilliseconds(New MediaInfoDotNet.MediaFile(Videofile).Video.Item(0).Duration, TMP_FPS)
        ' The default of -1, left when no video stream line was parsed, also ends up as "p".
        Listrow(8) = If(TMP_Interlaced = 2, "iUFF", If(TMP_Interlaced = 1, "iOFF", "p"))
        ' For example, 29970 with upper field first gives "29.97" & "i" = "29.97i". The invariant
        ' culture keeps the decimal point as ".".
        Listrow(9) = (TMP_FPS / 1000).ToString("0.###", CultureInfo.InvariantCulture) & Listrow(8).Substring(0, 1)
        Listrow(10) = TMP_BitDepth
        ' READY is the status that both ShowCorrectEffects and the start button act on.
        Listrow(12) = "READY"
        Listrow(13) = ""
        ' The frame count is derived from the duration timecode in column 7 at the probed rate.
        Listrow(14) = MMFunctions.FramesFromTC(Listrow(7), TMP_FPS)
        Dim lvitem As New ListViewItem(Listrow)
        FileList.Items.Add(lvitem)
        ' The effects column is filled right after the row exists, from the current output
        ' settings.
        ShowCorrectEffects(lvitem)
        RefreshTheCounters()
        NewInFiles.Items.RemoveAt(0)
        ' Continues the queue. This asynchronous chain returns to ImportANewFile once per listed
        ' clip.
        ImportANewFile()
    End Sub

    ''' <summary>
    ''' ffmpeg writes the LTC track to a temporary WAV and ltcdump reads it; the lines go to
    ''' ReadAudioTC_LB, whose handler takes the first timecode and finishes the clip.
    ''' </summary>
    Private Sub ReadAudioTC(Videofile As String, Track As String)
        ' Clears the log and arms the flags, so the handler below finishes this clip exactly once.
        ReadAudioTC_LB.Items.Clear()
        is_FIRST_LTC = True
        firstLTC_Fertig = False
        Dim WavFile As String = Application.UserAppDataPath & "\ltc_track.wav"
        Dim process As New Process() ' not disposed: that would end the output events
            AddHandler process.ErrorDataReceived, AddressOf Process_OutputDataReceived_LTC
            AddHandler process.OutputDataReceived, AddressOf Process_OutputDataReceived_LTC
            With process.StartInfo
                .FileName = "cmd"
                .CreateNoWindow = True
                .UseShellExecute = False
                .StandardErrorEncoding = System.Text.Encoding.GetEncoding(437)
                .StandardOutputEncoding = System.Text.Encoding.GetEncoding(437)
                .RedirectStandardInput = True
                .RedirectStandardError = True
                .RedirectStandardOutput = True
            End With
            process.Start()
            Using SW As New IO.StreamWriter(process.StandardInput.BaseStream, System.Text.Encoding.GetEncoding(437))
                SW.AutoFlush = True
                ' Only the first 5 seconds of the LTC track are written, as mono 16-bit PCM at 48
                ' kHz. The temporary WAV is overwritten for each clip.
                SW.WriteLine("""" & Application.StartupPath & "\ffmpeg"" -nostdin -y -i """ & Videofile & """ -map 0:a:" & Track & " -ac 1 -ar 48000 -c:a pcm_s16le -t 5 """ & WavFile & """")
                SW.WriteLine("""" & Application.StartupPath & "\ltcdump"" """ & WavFile & """")
                ' FERTIG on standard error is printed after ltcdump ends, so it also finishes
                ' clips where no timecode was decoded.
                SW.WriteLine(">&2 echo FERTIG")
            End Using
            process.BeginErrorReadLine()
            process.BeginOutputReadLine()
    End Sub

    ''' <summary>
    ''' Uses the same hand-over to the UI thread as AppendLogLine_L. Selecting the new last item
    ''' raises the parser event, and errors are swallowed.
    ''' </summary>
    Private Sub AppendLogLine_LTC(message As String, Optional addDateTime As Boolean = False)
        If message = Nothing Then Exit Sub
        Try
            If ReadAudioTC_LB.InvokeRequired Then
                ReadAudioTC_LB.Invoke(New LogDelegate_LTC(AddressOf AppendLogLine_LTC), message, addDateTime)
            Else
                ReadAudioTC_LB.Items.Add(message)
                ReadAudioTC_LB.SelectedIndex = ReadAudioTC_LB.Items.Count - 1
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Process_OutputDataReceived_LTC(sender As Object, e As DataReceivedEventArgs)
        AppendLogLine_LTC(e.Data)
    End Sub

    ''' <summary>
    ''' ltcdump lines hold the user bits, the timecode, "|" and the frame's first and last sample.
    ''' </summary>
    Private Sub ReadAudioTC_LB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ReadAudioTC_LB.SelectedIndexChanged
        If ReadAudioTC_LB.Items.Count = 0 Then Exit Sub
        Dim TheLine As String = ReadAudioTC_LB.Items(ReadAudioTC_LB.Items.Count - 1)
        ' Counts received lines. It is reset to 1 before each clip's probe.
        counterLTC += 1
        ' Eight hex digits of user bits, then the timecode. A line starting "00000000
        ' 01:00:00:00 |" gives "01:00:00:00".
        Dim found As Match = Regex.Match(TheLine, "^\s*[0-9a-fA-F]{8}\s+(\d\d:\d\d:\d\d[:;.]\d\d)")
        If found.Success And is_FIRST_LTC Then
            is_FIRST_LTC = False
            TMP_LTC = found.Groups(1).Value
        End If
        ' The first timecode finishes the clip; FERTIG does when none was decoded.
        If (TMP_LTC <> "" Or TheLine.Contains("FERTIG")) And Not firstLTC_Fertig Then
            firstLTC_Fertig = True
            FinishNewMediaFile()
        End If
    End Sub

End Class
