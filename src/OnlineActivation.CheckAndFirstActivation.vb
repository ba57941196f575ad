Imports System.Net
Imports System.IO
Imports DroneDocPro.DDocCrypt
Imports MediaInfoDotNet

Partial Public Class OnlineActivation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A reachable network decides the starting state. When online, the main form is set to demo
    ''' first and the deactivate and add-serial buttons are enabled. The steps below can then
    ''' upgrade the main form to FULL.
    ''' </summary>
    Public Sub LicenseCheckProcedure()
InternetCheck:
        If (PingTest() = True) Then
            DroneDoc.SetLicInfos("DEMO", Now)
            Button4.Enabled = True
            SerialAddNow_BTN.Enabled = True
            SerialAdd.Text = ""
        Else
            ' When offline, the offline panel is shown and both buttons are disabled. The
            ' add-serial box shows the reason. The local file branch below still runs.
            ShowCorrectPNL(IAMOFFLINE)
            Button4.Enabled = False
            SerialAddNow_BTN.Enabled = False
            SerialAdd.Text = "NO INTERNET CONNECTION"
        End If
        Dim ReadLIC_INF As Integer
        ' Whether lic.data exists picks between reading the local file and looking this machine up
        ' online by HardwareId.
        If FileIO.FileSystem.FileExists(Application.StartupPath & "\lic.data") Then
            ' The inline comment below lists the codes ReadLICFile is known to return. Any other
            ' code falls to Case Else and does nothing.
            ReadLIC_INF = ReadLICFile()
            '0 for LOGINPanel, 1 for first READ, 2 for decrypt, 3 for delete lic file
Selreturn:  Select Case ReadLIC_INF
                Case 2 'Get credentials for the cloud login, if no credentials are there then get it from here.
                    ' The file must hold at least five fields separated by "|||||": encrypted
                    ' mail, encrypted password, two further fields and, in field 4, the encrypted
                    ' next check time as "dd.MM.yyyy HH:mm". Fewer fields make the indexing below
                    ' throw.
                    Dim DataString() As String = (Split(ReadWholeTextfile(Application.StartupPath & "\lic.data"), "|||||"))
                    tmp_mail = AESCrypter.AES_Decrypt(DataString(0), instr)
                    tmp_PW = AESCrypter.AES_Decrypt(DataString(1), instr)
                    ' The same five encrypted fields are written back one per line instead of
                    ' "|||||"-joined. The file on disk is therefore rewritten into the line-based
                    ' layout without re-encrypting anything.
                    Dim Addup As String = DataString(0) & vbCrLf & DataString(1) & vbCrLf & DataString(2) & vbCrLf & DataString(3) & vbCrLf & DataString(4)
                    WriteTextfile(Application.StartupPath, "lic.data", Addup)
                    ActivationInformation("ACTIVATED", AESCrypter.AES_Decrypt(DataString(4), instr), AESCrypter.AES_Decrypt(DataString(0), instr))
                    ' ParseExact throws if the decrypted field does not match "dd.MM.yyyy HH:mm"
                    ' exactly.
                    DroneDoc.SetLicInfos("FULL", Date.ParseExact(AESCrypter.AES_Decrypt(DataString(4), instr), "dd.MM.yyyy HH:mm", Nothing))
                    Dim check As String = AESCrypter.AES_Decrypt(DataString(4), instr)
                    ' The date is rebuilt from fixed positions in "dd.MM.yyyy HH:mm": characters
                    ' 0–1 are the day, 3–4 the month, 6–9 the year, 11–12 the hour and 14–15 the
                    ' minute. The string parts are converted to Integer implicitly, and seconds
                    ' are always 0.
                    DroneDoc.NextCheckTime = New Date(check.Substring(6, 4), check.Substring(3, 2), check.Substring(0, 2), check.Substring(11, 2), check.Substring(14, 2), 0)
                    DroneDoc.Timer1.Enabled = True
                    ' Each online step pings again on its own, so a connection lost partway
                    ' through skips only the later calls.
                    If PingTest() = True Then
                        GetAllSerials(AESCrypter.AES_Decrypt(DataString(0), instr))
                    End If
                    ShowCorrectPNL(SERIALS)
                    StatusAndLicenses_RB.Checked = True
                    If PingTest() = True Then
                        RefreshLicenseSTEP3_ReadTheUser(tmp_mail)
                    End If
                Case 0 'email address was not containing an @ sign, so the code created a faulty LOGIN DATAS file
                    ShowCorrectPNL(Login)
                    Exit Select
                Case 1 'License can be read and controlled (first activation?, newer date?)
                    If PingTest() = True Then
                        ' The lookup fills TMP_Activations_LV with this machine's activation
                        ' entries. Column 1 of each entry is what RefreshLicenseSTEP3_ReadTheUser
                        ' is called with.
                        Dim CServerTime As Integer = RefreshLicenseSTEP1_ReadActivations(HardwareId)
                        Select Case CServerTime
                            Case 0 'no activation found. No licens can be read anymore.
                                ShowCorrectPNL(Login)
                                Exit Select
                            Case 1 'There are entrys. Now update the amount of online computers
                                ' With several entries, every entry except the one at index 0 is
                                ' checked out and counted down through PlusMinus1. Index 0 is kept
                                ' as the current activation. With exactly one entry nothing is
                                ' counted. With none, Exit Select leaves the inner Select and the
                                ' check ends without further action.
                                If TMP_Activations_LV.Items.Count > 1 Then
                                    Dim ReturnTotal As Integer = RefreshLicenseSTEP2_CheckOutUsersByHWID(HardwareId)
                                    For i = 1 To TMP_Activations_LV.Items.Count - 1
                                        Dim ReturnOn As Integer = RefreshLicenseSTEP3_ReadTheUser(TMP_Activations_LV.Items(i).SubItems(1).Text)
                                        ' A lookup result of -1 means the user could not be read.
                                        ' The login panel and a message are shown, and that entry
                                        ' is skipped without changing its count.
                                        If ReturnOn <> -1 Then
                                        Else
                                            ShowCorrectPNL(Login)
                                            MsgBox("Setting the correct number Of active licenses failed!", MsgBoxStyle.OkOnly, "Update failed")
                                            Continue For
                                        End If
                                        PlusMinus1(False, tmp_mail, tmp_AmountTotal, ReturnOn)
                                    Next
                                ElseIf TMP_Activations_LV.Items.Count = 1 Then
                                Else
                                    Exit Select
                                End If
                                ' GetLicenseEndtime is expected to return 1 and fill EndOfLicense.
                                ' The branches below compare that end against the current time.
                                Dim ReturnLicense As Integer = GetLicenseEndtime(tmp_mail)

                                If ReturnLicense = 1 And EndOfLicense > Now Then
                                    ' The returned string is the next check time in "dd.MM.yyyy
                                    ' HH:mm" form. It is used both for the local file and for the
                                    ' main form's timer.
                                    Dim NextEntryDate As String = UpdateTheUserActivation(HardwareId)
                                    Select Case NextEntryDate
                                        ' Case Nothing uses VB string equality, so an empty string
                                        ' matches here as well as Nothing. Both lead back to
                                        ' login.
                                        Case Nothing
                                            ShowCorrectPNL(Login)
                                            Exit Select
                                        Case Else
                                            If FileIO.FileSystem.FileExists(Application.StartupPath & "\ClipsConversion.dll") Then
                                                ' The file holds an encrypted clip count, which may
                                                ' include "|||||" separators that are removed before
                                                ' CInt. A non-numeric result throws.
                                                Dim tmpTot As Integer = CInt(Replace(AESCrypter.AES_Decrypt(ReadWholeTextfile(Application.StartupPath & "\ClipsConversion.dll"), instr), "|||||", ""))
                                                Dim OnTot As Integer = UpdateTheCounter(tmpTot)
                                                ' The counter result does not change what happens
                                                ' next. Both arms are empty.
                                                Select Case OnTot
                                                    Case Is <= 0
                                                        'False
                                                    Case Else
                                                        'True
                                                End Select
                                            End If
                                            ' The local file is rewritten with the new next check
                                            ' time before the UI is updated. A restart therefore
                                            ' finds the refreshed date.
                                            SaveLICFile(tmp_mail, tmp_PW, NextEntryDate)
                                            ActivationInformation("ACTIVATED", NextEntryDate, tmp_mail)
                                            DroneDoc.SetLicInfos("FULL", Date.ParseExact(NextEntryDate, "dd.MM.yyyy HH:mm", Nothing))
                                            Dim check As String = NextEntryDate
                                            DroneDoc.NextCheckTime = New Date(check.Substring(6, 4), check.Substring(3, 2), check.Substring(0, 2), check.Substring(11, 2), check.Substring(14, 2), 0)
                                            DroneDoc.Timer1.Enabled = True
                                            GetAllSerials(tmp_mail)
                                            ShowCorrectPNL(SERIALS)
                                            StatusAndLicenses_RB.Checked = True
                                    End Select
                                ElseIf ReturnLicense = 1 And EndOfLicense <= Now Then 'License expired!
                                    'Delete the actions until the deactivation
                                    For i = 0 To TMP_Activations_LV.Items.Count - 1
                                        Dim ReturnOn As Integer = RefreshLicenseSTEP3_ReadTheUser(TMP_Activations_LV.Items(i).SubItems(1).Text)
                                        If ReturnOn <> -1 Then
                                        Else
                                            ShowCorrectPNL(Login)
                                            ' An OkOnly box can only return Ok, so the first
                                            ' failed lookup ends the whole procedure and the
                                            ' remaining entries are not processed.
                                            If MsgBox("Setting the correct number of active computers failed!", MsgBoxStyle.OkOnly, "Update failed") = MsgBoxResult.Ok Then
                                                Exit Sub
                                            End If
                                            Continue For
                                        End If
                                        PlusMinus1(False, tmp_mail, tmp_AmountTotal, ReturnOn)
                                    Next
                                    ' The serials panel is shown after expiry so that a new serial
                                    ' can be added there.
                                    GetAllSerials(tmp_mail)
                                    ShowCorrectPNL(SERIALS)
                                    StatusAndLicenses_RB.Checked = True
                                ElseIf ReturnLicense = 0 Then 'No license?
                                    ' These exits skip the Login.Enabled line at the end of the
                                    ' procedure. The login panel is then shown in whatever enabled
                                    ' state it already had.
                                    ShowCorrectPNL(Login)
                                    Exit Sub
                                Else 'no return code?
                                    ShowCorrectPNL(Login)
                                    Exit Sub
                                End If
                            Case Else
                                Exit Select
                        End Select
                    Else
                        ' Offline with a readable licence file ends the procedure here, also
                        ' without re-enabling Login.
                        ShowCorrectPNL(IAMOFFLINE)
                        Exit Sub
                    End If
                Case 3 'if lic file is older than the current time, delete the lic file amd show login
                    'The program has been run probably with a time before the actual file was created.
                    'The lic file is deleted, now the user can login
                    Try
                        ' A failed delete is ignored. If the file survives, the rerun below reads
                        ' it again and can return code 3 again.
                        FileIO.FileSystem.DeleteFile(Application.StartupPath & "\lic.data")
                    Catch ex As Exception
                    End Try
                    ShowCorrectPNL(Login)
                    If MsgBox("The liscense file seemed to be copied to this PC. It was deleted. Please log in.", MsgBoxStyle.OkOnly, "License deleted") = MsgBoxResult.Ok Then
                        If MsgBox("We now try to find your activation, if this computer is already activated!", MsgBoxStyle.OkOnly, "Try to find activation!") = MsgBoxResult.Ok Then
                            ' Switching TopMost on and off brings this form to the front once
                            ' without keeping it above other windows.
                            TopMost = True 'SO THAT THE WINDOWS WILL NOT OPEN BEHIND THE THIS FORM, THIS ALL IS VERY CONFUSING VIOLENCE FOR THE USER
                            TopMost = False
                            ' The whole procedure restarts from the connection check. Once
                            ' lic.data is gone, the restart takes the no-file branch and looks for
                            ' an existing online activation of this machine.
                            GoTo InternetCheck
                        End If
                    End If
                Case Else
            End Select
        Else
            If PingTest() = True Then
' This no-file branch repeats the online logic of code 1 without the clip counter update.
Selreturn2:     Select Case RefreshLicenseSTEP1_ReadActivations(HardwareId)
                    Case 0 'no activation found. No licens can be read anymore.
                        ShowCorrectPNL(Login)
                        Exit Select
                    Case 1 'There are entrys. Now update the amount of online computers
                        If TMP_Activations_LV.Items.Count > 1 Then
                            Dim ReturnTotal As Integer = RefreshLicenseSTEP2_CheckOutUsersByHWID(HardwareId)
                            For i = 1 To TMP_Activations_LV.Items.Count - 1
                                Dim ReturnOn As Integer = RefreshLicenseSTEP3_ReadTheUser(TMP_Activations_LV.Items(i).SubItems(1).Text)
                                If ReturnOn <> -1 Then
                                Else
                                    ShowCorrectPNL(Login)
                                    MsgBox("Setting the correct number Of active licenses failed!", MsgBoxStyle.OkOnly, "Update failed")
                                    Continue For
                                End If
                                PlusMinus1(False, tmp_mail, tmp_AmountTotal, ReturnOn)
                            Next
                        ElseIf TMP_Activations_LV.Items.Count = 1 Then
                        Else
                            Exit Select
                        End If
                        ' Entry 0 is read before the end time is requested. This fills the user
                        ' data, including tmp_mail, that GetLicenseEndtime is then called with.
                        ' Reaching this line requires at least one entry, because an empty list
                        ' exits above.
                        RefreshLicenseSTEP3_ReadTheUser(TMP_Activations_LV.Items(0).SubItems(1).Text)
                        Dim ReturnLicense As Integer = GetLicenseEndtime(tmp_mail)

                        If ReturnLicense = 1 And EndOfLicense > Now Then
                            Dim NextEntryDate As String = UpdateTheUserActivation(HardwareId)
                            Select Case NextEntryDate
                                Case Nothing
                                    ShowCorrectPNL(Login)
                                    Exit Select
                                Case Else
                                    SaveLICFile(tmp_mail, tmp_PW, NextEntryDate)
                                    ActivationInformation("ACTIVATED", NextEntryDate, tmp_mail)
                                    DroneDoc.SetLicInfos("FULL", Date.ParseExact(NextEntryDate, "dd.MM.yyyy HH:mm", Nothing))
                                    Dim check As String = NextEntryDate
                                    DroneDoc.NextCheckTime = New Date(check.Substring(6, 4), check.Substring(3, 2), check.Substring(0, 2), check.Substring(11, 2), check.Substring(14, 2), 0)
                                    DroneDoc.Timer1.Enabled = True
                                    GetAllSerials(tmp_mail)
                                    ShowCorrectPNL(SERIALS)
                                    StatusAndLicenses_RB.Checked = True
                            End Select
                        ElseIf ReturnLicense = 1 And EndOfLicense <= Now Then 'License expired!
                            'Delete the actions until the deactivation
                            For i = 0 To TMP_Activations_LV.Items.Count - 1
                                Dim ReturnOn As Integer = RefreshLicenseSTEP3_ReadTheUser(TMP_Activations_LV.Items(i).SubItems(1).Text)
                                If ReturnOn <> -1 Then
                                Else
                                    ShowCorrectPNL(Login)
                                    If MsgBox("Setting the correct number of active computers failed!", MsgBoxStyle.OkOnly, "Update failed") = MsgBoxResult.Ok Then
                                        Exit Sub
                                    End If
                                    Continue For
                                End If
                                PlusMinus1(False, tmp_mail, tmp_AmountTotal, ReturnOn)
                            Next
                            GetAllSerials(tmp_mail)
                            ShowCorrectPNL(SERIALS)
                            StatusAndLicenses_RB.Checked = True
                        ElseIf ReturnLicense = 0 Then 'No license?
                            ShowCorrectPNL(Login)
                            Exit Sub
                        Else 'no return code?
                            ShowCorrectPNL(Login)
                            Exit Sub
                        End If
                    Case Else
                        Exit Select
                End Select
            Else
                ShowCorrectPNL(IAMOFFLINE)
            End If
        End If
        ' Reached only when no branch above used Exit Sub.
        Login.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the status area for this computer. The caller passes the next check time as text, and
    ''' the mail address is used to list the other activated PCs.
    ''' </summary>
    Public Sub ActivationInformation(ThisMachineStat As String, ThisMachineNextCheckDTE As String, mailaddress As String)
        ThisPCName.Text = My.Computer.Name.ToUpper
        ThisMachineStatus.Text = "SOFTWARE IS " & ThisMachineStat.ToUpper
        ' The permanent label appears only when the text equals the year-3000 midnight value
        ' formatted as "dd.MM.yyyy HH:mm:ss". Any other text is shown unchanged.
        If ThisMachineNextCheckDTE = Format(New Date(3000, 1, 1, 0, 0, 0), "dd.MM.yyyy HH:mm:ss") Then
            ThisMachineNextCheckDate.Text = "PERMANENT LICENCE"
        Else
            ThisMachineNextCheckDate.Text = ThisMachineNextCheckDTE
        End If
        ' Both branches load other PCs when online. Only the icon depends on the status.
        If ThisMachineStat.ToUpper = "ACTIVATED" Then
            Act_MePCIcon.Image = My.Resources.ico_pc_active
            If PingTest() = True Then
                GetAllPCs(mailaddress)
            End If

        Else
            Act_MePCIcon.Image = My.Resources.ico_pc_inactive
            If PingTest() = True Then
                GetAllPCs(mailaddress)
            End If
        End If
    End Sub

    Private Sub Act_PW2_TextChanged(sender As Object, e As EventArgs) Handles Act_PW2.TextChanged
        ' A length of 8 to 30 characters counts as valid and gets the normal background. Shorter
        ' or longer text turns red, except when MaxLength is 0.
        If Act_PW2.Text.Length >= 8 And Act_PW2.Text.Length <= 30 Then
            Act_PW2.BackColor = Color.FromArgb(19, 27, 90)
        Else
            If Act_PW2.MaxLength > 0 Then
                Act_PW2.BackColor = Color.DarkRed
            Else
                Act_PW2.BackColor = Color.FromArgb(19, 27, 90)
            End If
        End If
        ' Both password handlers re-run the match check, so editing either box updates the colour
        ' of both.
        MatchActPassword(Act_PW1.Text, Act_PW2.Text)
    End Sub
    Private Sub Act_PW1_TextChanged(sender As Object, e As EventArgs) Handles Act_PW1.TextChanged
        If Act_PW1.Text.Length >= 8 And Act_PW1.Text.Length <= 30 Then
            Act_PW1.BackColor = Color.FromArgb(19, 27, 90)
        Else
            If Act_PW1.MaxLength > 0 Then
                Act_PW1.BackColor = Color.DarkRed
            Else
                Act_PW1.BackColor = Color.FromArgb(19, 27, 90)
            End If
        End If
        MatchActPassword(Act_PW1.Text, Act_PW2.Text)
    End Sub
    Sub MatchActPassword(PW1 As String, PW2 As String)
        ' Equal texts turn both boxes lime, and this includes two empty boxes.
        If PW1 = PW2 Then
            Act_PW1.ForeColor = Color.Lime
            Act_PW2.ForeColor = Color.Lime
        Else
            Act_PW1.ForeColor = Color.LightSteelBlue
            Act_PW2.ForeColor = Color.LightSteelBlue
        End If
    End Sub


    Private Sub Act_CancelBTN_Click(sender As Object, e As EventArgs) Handles Act_CancelBTN.Click
        ' Declining the prompt keeps everything entered so far.
        If MsgBox("Do you really want to cancel the verification process?", vbYesNo, "Cancel verification?") = MsgBoxResult.Yes Then
            ClearUpFieldsOfFirstActivation()
        End If

    End Sub

    Private Sub Act_ConfirmBTN_Click(sender As Object, e As EventArgs) Handles Act_ConfirmBTN.Click
        ' An OkOnly box always returns Ok, so each of these checks always stops the confirmation
        ' when it fails.
        If Act_PW1.Text <> Act_PW2.Text Then
            If MsgBox("Passwords doesn't match! Please enter two times an identical password!", MsgBoxStyle.OkOnly, "Passwords doesn't match!") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        If FindUs_CB.SelectedIndex < 0 Then
            If MsgBox("Please tell us, how you did find about us.", MsgBoxStyle.OkOnly, "No origin selected!") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        ' user_shop_id must already have been set by CheckIfFirstActivation on the first step.
        ' Codes other than 0 and 1 fall through with no message.
        Select Case AccountVerification(user_shop_id, FirstAct_Serial.Text)
            Case 0
                'FALSE SERIAL + ACCOUNT
                MsgBox("This Serial not belongs to this account! Please try another serial!", MsgBoxStyle.OkOnly, "Serial and account doesn't match!")
            Case 1
                'WORKED
                Dim FlNowDate As Date = Now
                Dim FlNowDate2 As String = Format(FlNowDate, "dd.MM.yyyy HH:mm")

                ' A serial matching the permanent pattern gets the year-3000 end value. Any other
                ' serial gets exactly 365 days from now, in "dd.MM.yyyy HH:mm" form.
                If FirstAct_Serial.Text Like "DDP-" & AESCrypter.AES_Decrypt("NkY1DDPdMlfyypbVFSndjA==", instr) & "-OMK" Then
                    TimeVal = Format(New Date(3000, 1, 1, 0, 0, 0), "dd.MM.yyyy HH:mm")
                Else
                    TimeVal = Format(FlNowDate.AddDays(365), "dd.MM.yyyy HH:mm")
                End If
                MsgBox(user_shop_id & vbCrLf & Act_PW1.Text & vbCrLf & TimeVal)

                ' The order matters: the account password and licence end are set first, and the
                ' serial is marked as used only after that succeeds.
                Select Case AccountVeriSetNewPassword(user_shop_id, Act_PW1.Text, TimeVal)
                    Case 0
                        'Not WORKED
                        MsgBox("Password was not set. Maybe an connection error!", MsgBoxStyle.OkOnly, "Password not set!")
                    Case 1
                        'WORKED

                        Select Case MarkLicenseAsUsed(FirstAct_Serial.Text, FlNowDate2)
                            ' When marking fails, no message is shown and the fields stay filled.
                            Case 0
                                'DON'T SET PC TO USED AT LICENSE TABLE!   ERROR!!!!
                                '(MIGHT THE P.C. HAS A SERIAL WHICH WAS ALREADY USED)
                            Case 1
                                MsgBox("Super!" & vbCrLf & vbCrLf & "Your account is ready for sign in now!", MsgBoxStyle.OkOnly, "Your Account is ready to use!")
                                ClearUpFieldsOfFirstActivation()
                        End Select

                        'DONE!
                End Select
        End Select
    End Sub

    Function AccountVerification(UserID As String, AnySerial As String) As Integer
        ' The request is a plain GET with the values pasted into the query unescaped. WebException
        ' from the request and InvalidCastException from CInt are not caught here and reach the
        ' click handler.
        Dim url As String = "https://www.licensing.example/ddpuse/CheckSerialFA.php?UserID=" & UserID & "&AnySerial=" & AnySerial & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim myWebRequest As WebRequest = WebRequest.Create(url)
        Dim myWebResponse As WebResponse = myWebRequest.GetResponse
        Dim ReceiveStream As Stream = myWebResponse.GetResponseStream
        Dim readStream As New StreamReader(ReceiveStream)
        Dim data As String = readStream.ReadToEnd
        ' The reader and response are closed by hand, so an exception before these lines leaves
        ' them open.
        readStream.Close()
        myWebResponse.Close()
        ' The body must be the bare numeric code. Any text around it makes CInt throw.
        Dim ReturnCode As Integer = CInt(data)
        Return ReturnCode
    End Function

    Function AccountVeriSetNewPassword(UserID As String, NewPassword As String, TimeValue As String) As Integer
        ' The new password, maximum PC count "3", active count "0" and end time are each encrypted
        ' with instr before sending.
        Dim encPW As String = AESCrypter.AES_Encrypt(NewPassword, instr)
        Dim encAmount As String = AESCrypter.AES_Encrypt("3", instr)
        Dim encActive As String = AESCrypter.AES_Encrypt("0", instr)
        Dim encTime As String = AESCrypter.AES_Encrypt(TimeValue, instr)
        ' Only "+" is escaped, so that it is not read as a space in the query string. Other
        ' characters of the encrypted text are sent as they are.
        encPW = Replace(encPW, "+", "%2B")
        encAmount = Replace(encAmount, "+", "%2B")
        encActive = Replace(encActive, "+", "%2B")
        encTime = Replace(encTime, "+", "%2B")
        ' The origin text from the combo box has its spaces replaced with %20 and goes along
        ' unencrypted.
        Dim url As String = "https://www.licensing.example/ddpuse/VerifySetPWD.php?UserID=" & UserID & "&DDPPW=" & encPW & "&PCMax=" & encAmount & "&PCUse=" & encActive & "&LicEnd=" & encTime & "&Via=" & Replace(OriginOfKnowAboutIt.Text, " ", "%20") & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim myWebRequest As WebRequest = WebRequest.Create(url)
        Dim myWebResponse As WebResponse = myWebRequest.GetResponse
        Dim ReceiveStream As Stream = myWebResponse.GetResponseStream
        Dim readStream As New StreamReader(ReceiveStream)
        Dim data As String = readStream.ReadToEnd
        readStream.Close()
        myWebResponse.Close()
        Dim ReturnCode As Integer = CInt(data)
        ' Any positive code counts as success. Zero and negative codes count as failure.
        If ReturnCode > 0 Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Function MarkLicenseAsUsed(tmpSerial As String, TimeValue As String) As Integer
        ' The serial is marked as active with flag "1" and the activation start time, both
        ' encrypted and "+"-escaped like the other calls.
        Dim encActive As String = AESCrypter.AES_Encrypt("1", instr)
        Dim encTime As String = AESCrypter.AES_Encrypt(TimeValue, instr)
        encActive = Replace(encActive, "+", "%2B")
        encTime = Replace(encTime, "+", "%2B")
        Dim url As String = "https://www.licensing.example/ddpuse/MarkLicenseAsUsed.php?Activated=" & encActive & "&ActivationStartTime=" & encTime & "&serialnumber=" & tmpSerial & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim myWebRequest As WebRequest = WebRequest.Create(url)
        Dim myWebResponse As WebResponse = myWebRequest.GetResponse
        Dim ReceiveStream As Stream = myWebResponse.GetResponseStream
        Dim readStream As New StreamReader(ReceiveStream)
        Dim data As String = readStream.ReadToEnd
        readStream.Close()
        myWebResponse.Close()
        Dim ReturnCode As Integer = CInt(data)
        If ReturnCode > 0 Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Sub ClearUpFieldsOfFirstActivation()
        FirstAct_Serial.Clear()
        FistAct_Mail.Clear()
        Act_PW1.Clear()
        Act_PW2.Clear()
        ShowCorrectPNL(Login)
        ' Clicking the sign-in option also triggers its CheckedChanged handler when its state
        ' changes, which shows the login panel again.
        LOGIN__SignIn.PerformClick()
    End Sub


    Private Sub LOGIN__SignIn_CheckedChanged(sender As Object, e As EventArgs) Handles LOGIN__SignIn.CheckedChanged
        ' CheckedChanged also fires on uncheck, so any state change of this option shows the login
        ' panel.
        ShowCorrectPNL(Login)
    End Sub

    Private Sub LOGIN__ActivateFirst_BTN_CheckedChanged(sender As Object, e As EventArgs) Handles LOGIN__ActivateFirst_BTN.CheckedChanged
        ShowCorrectPNL(FirstActiv_S1)
    End Sub

    Private Sub FirstAct_NextBTN_Click(sender As Object, e As EventArgs) Handles FirstAct_NextBTN.Click
        'CHECK EMAIL

        If Not FistAct_Mail.Text Like "?*@?*.??*" Then
            MsgBox("Please enter a valid email address And try it again!", MsgBoxStyle.OkOnly, "No valid email address entered!")
            Exit Sub
        End If

        'CHECK SERIAL
        If FirstAct_Serial.Text Like "DDP-" & AESCrypter.AES_Decrypt("NkY1DDPdMlfyypbVFSndjA==", instr) & "-OMK" Or FirstAct_Serial.Text Like "DDP-" & AESCrypter.AES_Decrypt("NkY1DDPdMlfyypbVFSndjA==", instr) & "-OMK" Then
            'PASS
        Else
            MsgBox("Please enter a valid serial number and try again!", MsgBoxStyle.OkOnly, "No valid serial number entered!")
            Exit Sub
        End If


        ' Code 1 moves on to the password step. Codes 0 and 2 show an error text on this step, and
        ' other codes change nothing.
        Select Case CheckIfFirstActivation(FistAct_Mail.Text) 'CHECK THE USER IF HE IS ALREADY VERIFIED
            Case 0

                ActP1_Error.Visible = True
                ActP1_Error.Text = "THIS ACCOUNT DOESN'T EXIST!" & vbCrLf & "PLEASE CHECK SPELLING (UPPER/lower CASE)!".ToUpper
            Case 1
                ActP1_Error.Visible = False
                ShowCorrectPNL(FirstActiv_S2)
            Case 2
                ActP1_Error.Visible = True
                ActP1_Error.Text = "ERROR: THIS ACCOUNT IS ALREADY VERIFIED." & vbCrLf & "PLEASE USE THE ""SIGN IN"" FORM."
        End Select
    End Sub

    Function CheckIfFirstActivation(MailAddress As String) As Integer
        ' The id is reset first, so any result other than 1 leaves it at "-1" for
        ' AccountVerification.
        user_shop_id = "-1"
        Dim url As String = "https://www.licensing.example/ddpuse/CheckFA.php?Username=" & MailAddress & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim myWebRequest As WebRequest = WebRequest.Create(url)
        Dim myWebResponse As WebResponse = myWebRequest.GetResponse
        Dim ReceiveStream As Stream = myWebResponse.GetResponseStream
        Dim readStream As New StreamReader(ReceiveStream)
        Dim data As String = readStream.ReadToEnd
        readStream.Close()
        myWebResponse.Close()
        If data = "0;" Then
            Return 0
        ElseIf data = "2;" Then
            Return 2

        Else

            ' Other answers must look like "code;id". For example, "1;57" stores "57" as
            ' user_shop_id and returns 1. An answer without ";" or with non-numeric parts throws,
            ' and a code other than 1 is returned without storing the id.
            Dim DataArray() As String = Split(data, ";")
            Dim ReturnValue As Integer = CInt(DataArray(0)) '1 = worked 0 = failes
            Dim ReturnValue2 As Integer = CInt(DataArray(1))
            If ReturnValue = 1 Then user_shop_id = ReturnValue2
            Return ReturnValue
        End If
    End Function

End Class
