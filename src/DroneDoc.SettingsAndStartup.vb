' Handles the main form's settings and startup. The codec, output frame rate, color depth, P2I and
' input/output fps combos copy their choice into a clickable label and save it to My.Settings, but
' not while isSettingUp is True. The Load handler keeps isSettingUp True until it has restored
' every stored value into these controls. Load also adds a clip count left in a side file, reports
' stored counts to a web service when the host answers a ping, and sets up the license state. It
' then starts a command prompt probe whose output decides whether conversion uses cmd directly,
' uses a batch file, or is blocked.
Imports System.IO
Imports System.Net
Imports System.Text

Partial Public Class DroneDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 1 selects frame re-arranging and every other index selects standard conversion. The
    ''' label is updated even during setup so the restored value shows. Because the effect shown for
    ''' each clip depends on this mode, every list item is passed to ShowCorrectEffects again after
    ''' a change.
    ''' </summary>
    Private Sub INUTFPS_SET_SelectedIndexChanged(sender As Object, e As EventArgs) Handles INUTFPS_SET.SelectedIndexChanged
        Label38.Text = INUTFPS_SET.SelectedItem.ToString
        If INUTFPS_SET.SelectedIndex = 1 Then
            Label39.Text = "= RE-ARRANGE FRAMES"
            ' Leaving here during setup stops the value just read from settings from being written
            ' back and from triggering a list refresh.
            If isSettingUp Then Exit Sub
            My.Settings.INOUTFPS = 1
        Else
            Label39.Text = "= FRAME RATE CONVERSION (STANDARD)"
            If isSettingUp Then Exit Sub
            My.Settings.INOUTFPS = 0
        End If
        SaveReloadMySetting()
        If FileList.Items.Count > 0 Then
            For Each ITM As ListViewItem In FileList.Items
                ShowCorrectEffects(ITM)
            Next
        End If
    End Sub
    ''' <summary>
    ''' The labels act as the visible face of the combos, so clicking one opens the matching
    ''' dropdown.
    ''' </summary>
    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click
        INUTFPS_SET.DroppedDown = True
    End Sub
    Private Sub Codec_LBL_Click(sender As Object, e As EventArgs) Handles Codec_LBL.Click
        CodecCB.DroppedDown = True
    End Sub
    ''' <summary>
    ''' Save writes the user settings to disk and Reload reads them back, so the values in memory
    ''' match what was stored. Every handler in this file calls it after persisting a change.
    ''' </summary>
    Public Sub SaveReloadMySetting()
        My.Settings.Save()
        My.Settings.Reload()
    End Sub
    Private Sub CodecCB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodecCB.SelectedIndexChanged
        ' Indexes 4, 8 and 12 cannot stay selected. Setting SelectedIndex here raises this handler
        ' again for the index above, so picking 8 leads to a nested run for 7. The outer run then
        ' continues and writes the same corrected item.
        If (CodecCB.SelectedIndex = 4) Or (CodecCB.SelectedIndex = 8) Or (CodecCB.SelectedIndex = 12) Then CodecCB.SelectedIndex -= 1
        If FileList.Items.Count > 0 Then
            ' These switches only run while clips are listed. Indexes 9 to 11 and 13 show the
            ' global settings panel with the back icon on Button5, and every other index shows the
            ' converter view.
            If CodecCB.SelectedIndex >= 9 And CodecCB.SelectedIndex <= 11 Then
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
        End If
        Codec_LBL.Text = CodecCB.SelectedItem.ToString
        ' While isSettingUp is True only the label changes, so restoring the stored codec in Load
        ' does not save it again.
        If Not isSettingUp Then
            My.Settings.CodecSetting = CodecCB.SelectedItem.ToString
            SaveReloadMySetting()
        End If
    End Sub
    Private Sub OUT_FPS_LBL_Click(sender As Object, e As EventArgs) Handles OUT_FPS_LBL.Click
        OUT_FPS.DroppedDown = True
    End Sub
    Private Sub OUT_FPS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OUT_FPS.SelectedIndexChanged
        ' The dashed entry cannot be selected. Stepping back one item raises this handler again
        ' with the entry above it.
        If OUT_FPS.SelectedItem.ToString = "--------" Then OUT_FPS.SelectedIndex -= 1
        OUT_FPS_LBL.Text = OUT_FPS.SelectedItem.ToString
        If isSettingUp Then Exit Sub
        My.Settings.FramerateSetting = OUT_FPS.SelectedItem.ToString
        SaveReloadMySetting()
        ' The list is refreshed only for real user changes, because the earlier exit skips it
        ' during setup.
        If FileList.Items.Count > 0 Then
            For Each ITM As ListViewItem In FileList.Items
                ShowCorrectEffects(ITM)
            Next
        End If
    End Sub
    Private Sub ColorDepth_LBL_Click(sender As Object, e As EventArgs) Handles ColorDepth_LBL.Click
        ColorDepth_CB.DroppedDown = True
    End Sub
    Private Sub ColorDepth_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ColorDepth_CB.SelectedIndexChanged
        ColorDepth_LBL.Text = ColorDepth_CB.SelectedItem.ToString
        If Not isSettingUp Then
            My.Settings.ColorDepthSetting = ColorDepth_CB.SelectedItem.ToString
            SaveReloadMySetting()
        End If
    End Sub
    Private Sub P2I_LBL_Click(sender As Object, e As EventArgs) Handles P2I_LBL.Click
        P2I_CB.DroppedDown = True
    End Sub
    Private Sub P2I_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles P2I_CB.SelectedIndexChanged
        P2I_LBL.Text = P2I_CB.SelectedItem.ToString
        If Not isSettingUp Then
            My.Settings.P2ISetting = P2I_CB.SelectedItem.ToString
            SaveReloadMySetting()
        End If
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' NextCheckTime equal to Nothing means there is no expiry to watch, so the timer just
        ' stops.
        If NextCheckTime = Nothing Then
            Timer1.Enabled = False
        Else
            If Now >= NextCheckTime Then
                ' The timer is stopped before the message box so later ticks cannot show the
                ' expiry message again while it is open.
                Timer1.Enabled = False
                Try
                    ' A failed delete is ignored so the switch back to demo still happens.
                    FileIO.FileSystem.DeleteFile(Application.StartupPath & "\lic.data")
                Catch ex As Exception

                End Try
                MsgBox("Licence expired! Everything was set back to demo!", 0, "Please Update License!")
                SetLicInfos("DEMO", Now)
            Else
                Dim Timespn As TimeSpan = NextCheckTime.Subtract(Now)
            End If
        End If
    End Sub

    Private Sub DroneDoc_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Delete on the form with clips selected reuses Button2's click handler.
        If e.KeyValue = Keys.Delete Then
            If FileList.SelectedItems.Count > 0 Then Button2.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Joins the processor id, the serial of the volume holding the system directory, and the
    ''' motherboard id, with no separators. For example, "C:\Windows\system32" gives drive "C".
    ''' Despite its name, HDD_SN holds the processor id. Load encrypts the result into HardwareId2.
    ''' </summary>
    Public Function Get_HWID() As String
        Dim ComputerInfo2 As New ClsComputerInfo2(), Donnes As String, SN As String
        Dim HDD_SN As String = ComputerInfo2.GetProcessorId
        SN = ComputerInfo2.GetVolumeSerial(Strings.Left(System.Environment.SystemDirectory, 1))
        Dim Mother_SN As String = ComputerInfo2.GetMotherBoardID
        Donnes = HDD_SN & SN & Mother_SN
        Return Donnes
    End Function
    Private Sub DroneDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every later AES call in this file is keyed with instr, so it must be built first: a
        ' double AES_Decrypt keyed with instr2 and its reverse.
        instr = DDocCrypt.AESCrypter.AES_Decrypt(DDocCrypt.AESCrypter.AES_Decrypt("AGfboFx6SEX5T6IG7G0NMxDHmcnQSpz2ayQYiVUfZ4LFQ42Wqx1E2tbYg3vJzJnXyaaipivDmPnO/2SaHJhPx0usvq7GKaMvlCLXB9DtgYA=", StrReverse(instr2)), instr2)
        PingTestHost = "Was4qtyeBAYfc2Oi3jQkgA=="
        Me.Icon = My.Resources.DroneDoc_Logo256
        Dim tmpCodec As String = My.Settings.CodecSetting.ToString
        ' A stored codec starting with DNxHD or ProRes gets the "MOV " prefix so it matches the
        ' combo's item text. For example, "ProRes 422" becomes "MOV ProRes 422". A value that
        ' already starts with "MOV " is left alone.
        If tmpCodec.StartsWith("DNxHD") Then tmpCodec = "MOV " & tmpCodec
        If tmpCodec.StartsWith("ProRes") Then tmpCodec = "MOV " & tmpCodec
        ' Assigning these selections raises the handlers above while isSettingUp is still True, so
        ' they only update the labels.
        CodecCB.SelectedItem = tmpCodec
        OUT_FPS.SelectedItem = My.Settings.FramerateSetting
        ColorDepth_CB.SelectedItem = My.Settings.ColorDepthSetting
        P2I_CB.SelectedItem = My.Settings.P2ISetting
        OutPath_TB.Text = My.Settings.OutputFolder
        INUTFPS_SET.SelectedIndex = My.Settings.INOUTFPS
        RenderedClips = My.Settings.ConvertedClips
        ' The side file holds an encrypted count padded with "|||||". After decryption, the
        ' padding and trailing spaces are removed. The count is then added to both the stored
        ' setting and RenderedClips. The file is deleted only when the text was numeric, so the
        ' same count is not added twice.
        If FileIO.FileSystem.FileExists(Application.StartupPath & "\ClipsConversion.dll") Then
            Dim TMPWTCONVERTED As Integer = Replace(DDocCrypt.AESCrypter.AES_Decrypt(ReadWholeTextfile(Application.StartupPath & "\ClipsConversion.dll"), instr), "|||||", "").TrimEnd
            If IsNumeric(TMPWTCONVERTED) Then
                If TMPWTCONVERTED > 0 Then
                    My.Settings.ConvertedClips += TMPWTCONVERTED
                    My.Settings.Save()
                    My.Settings.Reload()
                    RenderedClips += TMPWTCONVERTED
                End If
                FileIO.FileSystem.DeleteFile(Application.StartupPath & "\ClipsConversion.dll")
            End If
        End If
        ' Only a positive return, which means the server echoed the amount exactly, resets the
        ' stored count to 0. On any failure the count is kept and sent again at the next start.
        If RenderedClips > 0 Then
            If PingTest() Then
                Dim tmpREturn As Integer = UpdateTheCounter(RenderedClips)
                If tmpREturn > 0 Then
                    My.Settings.ConvertedClips = 0
                    My.Settings.Save()
                    My.Settings.Reload()
                End If
            End If
        End If
        ' The watch folder indicators appear only when both the input and output folders are set.
        If Not My.Settings.WatchFolderIN = "" And Not My.Settings.WatchFolderOUT = "" Then
            '-WatchFolder
            PictureBox3.Visible = True
            Label43.Visible = True
        End If

        'Delete AutoUpdate Cache folder
        If FileIO.FileSystem.DirectoryExists(Application.UserAppDataPath) Then
            ' This removes every top-level .bat in UserAppDataPath. It runs before TestCMDProcess
            ' writes cmdtest.bat into the same folder, so the probe's batch file is not affected.
            For Each TMP_F In FileIO.FileSystem.GetFiles(Application.UserAppDataPath, FileIO.SearchOption.SearchTopLevelOnly, "*.bat")
                Try
                    Try
                        FileIO.FileSystem.DeleteFile(TMP_F)
                    Catch ex As Exception
                    End Try
                Catch ex As Exception
                End Try
            Next
        End If

        'Delete useless Files
        If FileIO.FileSystem.FileExists(Application.StartupPath & "\BouncyCastle.Crypto.dll") Then
            ' Each library file gets its own Try so that a locked file does not stop the rest of
            ' Load.
            Try
                FileIO.FileSystem.DeleteFile(Application.StartupPath & "\BouncyCastle.Crypto.dll")
            Catch ex As Exception
            End Try
        End If
        If FileIO.FileSystem.FileExists(Application.StartupPath & "\Google.Protobuf.dll") Then
            Try
                FileIO.FileSystem.DeleteFile(Application.StartupPath & "\Google.Protobuf.dll")
            Catch ex As Exception
            End Try
        End If
        If FileIO.FileSystem.FileExists(Application.StartupPath & "\Renci.SshNet.dll") Then
            Try
                FileIO.FileSystem.DeleteFile(Application.StartupPath & "\Renci.SshNet.dll")
            Catch ex As Exception
            End Try
        End If
        If FileIO.FileSystem.FileExists(Application.StartupPath & "\MySql.Data.dll") Then
            Try
                FileIO.FileSystem.DeleteFile(Application.StartupPath & "\MySql.Data.dll")
            Catch ex As Exception
            End Try
        End If

        ' An empty output folder falls back to the user's desktop.
        If OutPath_TB.Text = Nothing Then OutPath_TB.Text = My.Computer.FileSystem.SpecialDirectories.Desktop
        HardwareId2 = DDocCrypt.AESCrypter.AES_Encrypt(Get_HWID, instr)
        ' isSettingUp is cleared only after every control has been restored. From here on,
        ' selection changes are saved.
        isSettingUp = False
        ' A result of 2 means a full license. It starts Timer1 to watch the next check date, which
        ' is converted with CDate. Any other result means demo, and the use is reported when the
        ' host is reachable.
        Dim LIC_Result As Integer = ReadLICFile()
        If LIC_Result = 2 Then '=FULL
            SetLicInfos("FULL", CDate(TMP_NextCheckDate))
            Timer1.Enabled = True
        Else '=DEMO
            SetLicInfos("DEMO", Now)
            If PingTest() Then UpdateDemoVersionUse()
        End If
        ' START_BTN and CMDMode are set only later, by CMDResult, once the probe's output arrives.
        TestCMDProcess(False)

        Timer2.Enabled = True
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Disabling the timer first makes it fire once, so the update checks run after Load has
        ' finished rather than inside it.
        Timer2.Enabled = False
        If PingTest() Then
            UpdaterUpdateAvailible()
            UpdateAvailible()
        End If
    End Sub
    Private Sub TestCMDProcess(ByVal BM As Boolean)
        ' With BM False, cmd starts with redirected stdin and is sent a line that echoes TESTCMD
        ' to stderr. With BM True, the same line plus exit is written to cmdtest.bat, which is
        ' then run. Both streams feed Process_CMDTest_OutputData.
        Dim proc As New Process ' not disposed: that would end the output events
            AddHandler proc.ErrorDataReceived, AddressOf Process_CMDTest_OutputData
            AddHandler proc.OutputDataReceived, AddressOf Process_CMDTest_OutputData
            With proc.StartInfo
                If BM Then
                    WriteTextfileCMD(Application.UserAppDataPath, "cmdtest.bat", ">&2 echo TESTCMD" & Environment.NewLine & "exit")
                    Threading.Thread.Sleep(100)
                    .FileName = Application.UserAppDataPath & "\cmdtest.bat"
                Else
                    .FileName = "cmd"
                End If
                .CreateNoWindow = True
                .UseShellExecute = False
                .StandardErrorEncoding = Encoding.GetEncoding(437)
                .StandardOutputEncoding = Encoding.GetEncoding(437)
                .RedirectStandardInput = True
                .RedirectStandardError = True
                .RedirectStandardOutput = True
            End With
            If BM Then
                ' TestProc and CMDType are set before Start, so when an output line arrives the
                ' handler knows which mode produced it.
                TestProc = proc
                CMDType = 1
                proc.Start()
            Else
                TestProc = proc
                CMDType = 0
                proc.Start()
                ' Disposing the writer closes cmd's stdin. After running the line, cmd reaches end
                ' of input and exits.
                Using writer As New StreamWriter(proc.StandardInput.BaseStream, Encoding.GetEncoding(437))
                    writer.AutoFlush = True
                    writer.WriteLine(">&2 echo TESTCMD")
                End Using
            End If
            ' Asynchronous reading must start after Start. The events then arrive on pool threads,
            ' which is why appending a line goes through Invoke.
            proc.BeginErrorReadLine()
            proc.BeginOutputReadLine()
    End Sub
    Private Delegate Sub CMDTest_LogDelegate(ByVal message As String, ByVal addDateTime As Boolean)
    Private Sub CMDTest_AppendLogLine(ByVal message As String, Optional ByVal addDateTime As Boolean = False)
        ' On a pool thread the method calls itself again through Invoke with the same arguments.
        ' Because VB compares Nothing as an empty string, both Nothing (end of stream) and empty
        ' lines are skipped.
        If addDateTime Then message = Now.ToString & " - " & message
        With CMDTEST_GetInfos
            Try
                If .InvokeRequired Then
                    If message <> Nothing Then
                        .Invoke(New CMDTest_LogDelegate(AddressOf CMDTest_AppendLogLine), message, addDateTime)
                    End If
                Else
                    If message <> Nothing Then
                        ' Selecting the new last item raises
                        ' CMDTEST_GetInfos_SelectedIndexChanged. That is how each line reaches
                        ' CMDTest_CurrentLine.
                        .Items.Add(message.ToString)
                        .SelectedIndex = CMDTEST_GetInfos.Items.Count - 1
                        .TopIndex = CMDTEST_GetInfos.Items.Count - 1
                    End If
                End If
            Catch ex As Exception
                .SelectedIndex = CMDTEST_GetInfos.Items.Count - 1
                .TopIndex = CMDTEST_GetInfos.Items.Count - 1
            End Try
        End With
    End Sub
    Private Sub Process_CMDTest_OutputData(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        CMDTest_AppendLogLine(e.Data)
    End Sub
    Private Sub CMDTEST_GetInfos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CMDTEST_GetInfos.SelectedIndexChanged
        If CMDTEST_GetInfos.Items.Count = 0 Then Exit Sub
        ' The last item is used rather than the selected one, and an empty list is ignored.
        CMDTest_CurrentLine(CMDTEST_GetInfos.Items(CMDTEST_GetInfos.Items.Count - 1))
    End Sub
    Public Sub CMDTest_CurrentLine(ByVal TheLine As String)
        ' Only a line exactly equal to TESTCMD counts as success, not a line that merely contains
        ' it. With CMDType 0, cmd works directly. With CMDType 1, the batch file works and is then
        ' deleted.
        If TheLine = Nothing Then Exit Sub
        If TheLine = "TESTCMD" Then
            If CMDType = 0 Then
                CMDWithoutBAT = True
                CMDResult(True, False)
            ElseIf CMDType = 1 Then
                CMDWithBAT = True
                If FileIO.FileSystem.FileExists(Application.UserAppDataPath & "\cmdtest.bat") Then
                    Try
                        FileIO.FileSystem.DeleteFile(Application.UserAppDataPath & "\cmdtest.bat")
                    Catch ex As Exception
                    End Try
                End If
                CMDResult(False, True)
            End If
        End If
        ' The lowered line is matched against a German and an English pattern. For example, "The
        ' command prompt has been disabled by your administrator." matches the English one. In
        ' mode 0 the probe is retried with a batch file. In mode 1 the message is kept for
        ' WarningBTN and both modes count as failed.
        If TheLine.ToLower Like "*eingabeaufforderung*administrator*deaktiviert*" Or TheLine.ToLower Like "*prompt*disabled*administrator*" Then
            If CMDType = 0 Then
                TestCMDProcess(True)
            ElseIf CMDType = 1 Then
                warningMSG = TheLine
                CMDWithBAT = False
                If FileIO.FileSystem.FileExists(Application.UserAppDataPath & "\cmdtest.bat") Then
                    Try
                        FileIO.FileSystem.DeleteFile(Application.UserAppDataPath & "\cmdtest.bat")
                    Catch ex As Exception
                    End Try
                End If
                CMDResult(False, False)
            End If
        End If
    End Sub
    Private Sub WarningBTN_Click(sender As Object, e As EventArgs) Handles WarningBTN.Click
        ' The stored message is shown only when neither mode succeeded.
        If Not CMDWithoutBAT And Not CMDWithBAT Then
            MsgBox("Please contact your IT support:" & vbNewLine & vbNewLine & "The following error was returned while trying to use Command Prompt:" & vbNewLine & warningMSG, MsgBoxStyle.OkOnly, "Command Prompt error (cmd.exe)")
        End If
    End Sub
    Public Sub CMDResult(ByVal WithoutBAT As Boolean, ByVal WithBAT As Boolean)
        ' The warning button and start button are reset first so that a later success clears an
        ' earlier failure. CMDMode 0 means direct cmd, 1 means batch file, and -1 blocks starting.
        ' If both flags are True, direct cmd wins.
        WarningBTN.Visible = False
        START_BTN.Enabled = True
        If WithoutBAT Then
            CMDMode = 0
        ElseIf WithBAT Then
            CMDMode = 1
        Else
            WarningBTN.Visible = True
            START_BTN.Enabled = False
            CMDMode = -1
        End If
    End Sub
    Public Function UpdateTheCounter(ByVal PlusAmount As Integer) As Integer
        ' Amounts below 1 return -1 without sending a request. A reply that is not numeric makes
        ' CInt throw, which also ends in -1. For example, PlusAmount 5 with reply "5" gives 5,
        ' while "0" or "3" gives -1.
        If PlusAmount < 1 Then Return -1
        Dim Url As String = "https://www.videotool.example/ddpuse/UpdateClipCounter.php?PlusAmount=" & PlusAmount & "&ID=" & DDocCrypt.AESCrypter.AES_Decrypt(HHTPAuth_LoadUser, instr)
        Dim ResponseString As String
        Dim Response As WebResponse
        Dim ResponseStream As Stream
        Dim ResponseSR As StreamReader
        Try
            Dim Request As WebRequest = WebRequest.Create(Url)
            Response = Request.GetResponse()
            ResponseStream = Response.GetResponseStream()
            ResponseSR = New StreamReader(ResponseStream)
            ResponseString = ResponseSR.ReadToEnd()
            ResponseSR.Close()
            Response.Close()
            ' Only an exact echo of PlusAmount counts as success; every other reply, and a failed
            ' request, gives -1.
            If CInt(ResponseString) = PlusAmount Then
                Return PlusAmount
            ElseIf CInt(ResponseString) = 0 Then
                Return -1
            End If
        Catch ex As Exception
        End Try
        Return -1
    End Function
    Public Function PingTest() As Boolean
        ' With no network the ping is not attempted. Otherwise a 500 ms ping decides the result,
        ' and any exception counts as unreachable.
        If Not My.Computer.Network.IsAvailable Then Return False
        Dim TMP_Return As Boolean = False
        Dim TMP_Host As String = "videotool.example"
        Try
            TMP_Return = My.Computer.Network.Ping(TMP_Host, 500)
        Catch ex As System.Net.NetworkInformation.PingException
            TMP_Return = False
        Catch ex As System.Security.Authentication.AuthenticationException
            TMP_Return = False
        Catch ex As System.Net.WebException
            TMP_Return = False
        Catch ex As System.IO.IOException
            TMP_Return = False
        Catch ex As Exception
            TMP_Return = False
        End Try
        Return TMP_Return
    End Function
    Public Function UpdateAvailible() As Boolean
        ' The button is hidden first so it only shows when this check finds a newer version. A
        ' reply of "-1" means nothing is offered.
        UpdateBTN.Visible = False
        If PingTest() Then
            Try
                Dim Url As String = "https://www.videotool.example/ddpuse/UpdateDDP.php?ID=" & DDocCrypt.AESCrypter.AES_Decrypt(HHTPAuth_LoadUser, instr)
                Dim ResponseString As String
                Dim Response As WebResponse
                Dim ResponseStream As Stream
                Dim ResponseSR As StreamReader
                Dim Request As WebRequest = WebRequest.Create(Url)
                Response = Request.GetResponse()
                ResponseStream = Response.GetResponseStream()
                ResponseSR = New StreamReader(ResponseStream)
                ResponseString = ResponseSR.ReadToEnd()
                ResponseSR.Close()
                Response.Close()
                If ResponseString = "-1" Then Return False
                ' The reply is expected as two parts separated by a semicolon, with the version
                ' first. A reply without a semicolon makes tmpC(1) throw, and the catch returns
                ' False.
                Dim tmpC() = Split(ResponseString, ";")
                Dim tmpV As String = tmpC(0)
                Dim tmpA As String = tmpC(1)
                Dim tmpLOCALVERS As String = My.Application.Info.Version.ToString
                If tmpV <> Nothing And tmpA <> Nothing Then
                    Dim tmpCompareResult As Integer = CompareTwoVersions(tmpLOCALVERS, tmpV)
                    ' Only a compare result of 1 shows the update button. The function still
                    ' returns True whenever both parts are non-empty.
                    If tmpCompareResult = 1 Then
                        UpdateBTN.Visible = True
                    End If
                    Return True
                End If
                Return False
            Catch ex As System.IO.IOException

            Catch ex As Exception

            End Try
        End If
        Return False
    End Function

    Private Function GetFileVersionInfo(filename As String) As Version
        ' Version.Parse throws when the file has no FileVersion or it is not in dotted numeric
        ' form.
        Return Version.Parse(FileVersionInfo.GetVersionInfo(filename).FileVersion)
    End Function


    Public Sub UpdateDemoVersionUse()
        Try
            ' The GUID in upper case, the time as dd.MM.yyyy HH:mm and the machine name are each
            ' encrypted. Each '+' in them is replaced with %2B so it is not read as a space in the
            ' query string.
            Dim Url As String = "https://www.videotool.example/ddpuse/UpdateDemoVersion.php?GUID=" & Replace(DDocCrypt.AESCrypter.AES_Encrypt(guid.ToString.ToUpper, instr), "+", "%2B") & "&DatumNutzung=" & Replace(DDocCrypt.AESCrypter.AES_Encrypt(Format(Now(), "dd.MM.yyyy HH:mm"), instr), "+", "%2B") & "&Machine=" & Replace(DDocCrypt.AESCrypter.AES_Encrypt(My.Computer.Name, instr), "+", "%2B") & "&ID=" & DDocCrypt.AESCrypter.AES_Decrypt(HHTPAuth_LoadUser, instr)
            Dim ResponseString As String
            Dim Response As WebResponse
            Dim ResponseStream As Stream
            Dim ResponseSR As StreamReader
            Dim Request As WebRequest = WebRequest.Create(Url)
            Response = Request.GetResponse()
            ResponseStream = Response.GetResponseStream()
            ResponseSR = New StreamReader(ResponseStream)
            ' The reply is read but not used. Errors are swallowed so that startup continues when
            ' offline.
            ResponseString = ResponseSR.ReadToEnd()
            ResponseSR.Close()
            Response.Close()
        Catch ex As System.IO.IOException

        Catch ex As Exception

        End Try
    End Sub

End Class
