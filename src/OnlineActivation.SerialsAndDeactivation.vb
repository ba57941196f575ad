Imports System.Net
Imports System.Management
Imports System.Text.RegularExpressions
Imports DroneDocPro.DDocCrypt
Imports DroneDocPro.DDocCrypt.AESCrypter

Partial Public Class OnlineActivation
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills OtherMachinesLV with the computers activated under this mail address, excluding this
    ''' one.
    ''' </summary>
    Public Sub GetAllPCs(MailAdresse As String)
        Dim VarUsernName As String
        ' The mail address is sent encrypted with instr, with "+" escaped for the query string.
        VarUsernName = AESCrypter.AES_Encrypt(MailAdresse, instr)
        VarUsernName = Replace(VarUsernName, "+", "%2B")
        Dim URL As String = "https://www.licensing.example/ddpuse/GetAllPCs.php?EMail=" & VarUsernName & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim objWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
        Dim objWebResponse As WebResponse = objWebRequest.GetResponse()
        'dim for datas
        Dim loResponseStream As IO.Stream = objWebResponse.GetResponseStream()
        Dim loResponseStreamReader As New IO.StreamReader(loResponseStream)
        Dim urlGetID As String = loResponseStreamReader.ReadToEnd
        loResponseStreamReader.Close()
        objWebResponse.Close()
        ' An empty answer leaves the list unchanged.
        If urlGetID = Nothing Then Exit Sub
        Dim Datas() As String = Split(urlGetID, ";")
        ' Records are separated by "/////" and fields by ";". Field 3 is the encrypted computer
        ' name and field 5 an encrypted second column. Every record needs at least six fields.
        If urlGetID.Contains("/////") = True Then
            Dim Datas0 = Split(urlGetID, "/////")
            Dim i As Integer
            For i = 0 To Datas0.Count - 1
                Dim datas2() As String = Split(Datas0(i), ";")
                ' A record whose decrypted name equals this computer's name is skipped, so only
                ' other machines are listed.
                If AESCrypter.AES_Decrypt(datas2(3), instr) = My.Computer.Name Then
                Else
                    Dim NewValue3 As String() = {AESCrypter.AES_Decrypt(datas2(3), instr), AESCrypter.AES_Decrypt(datas2(5), instr)}
                    Dim Item3 As New ListViewItem(NewValue3, 0)
                    ' Items are appended without clearing the list first, so each call adds to
                    ' what is already shown.
                    OtherMachinesLV.Items.Insert(OtherMachinesLV.Items.Count, Item3)
                End If
            Next
        Else
            ' Without "/////" the answer is one record and is handled the same way as a single
            ' loop pass.
            Dim Datas4() As String = Split(urlGetID, ";")
            If AESCrypter.AES_Decrypt(Datas4(3), instr) = My.Computer.Name Then
            Else
                Dim NewValue4 As String() = {AESCrypter.AES_Decrypt(Datas4(3), instr), AESCrypter.AES_Decrypt(Datas4(5), instr)}
                Dim Item4 As New ListViewItem(NewValue4, 0)
                OtherMachinesLV.Items.Insert(OtherMachinesLV.Items.Count, Item4)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the contents of SerialLV with the serials registered to the mail address, each
    ''' shown masked.
    ''' </summary>
    Public Sub GetAllSerials(MailAdresse As String)

        Dim URL As String = "https://www.licensing.example/ddpuse/GetAllSerials.php?UserMail=" & MailAdresse & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim objWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
        Dim objWebResponse As WebResponse = objWebRequest.GetResponse()
        'dim for datas
        Dim loResponseStream As IO.Stream = objWebResponse.GetResponseStream()
        Dim loResponseStreamReader As New IO.StreamReader(loResponseStream)
        Dim urlGetID As String = loResponseStreamReader.ReadToEnd
        loResponseStreamReader.Close()
        objWebResponse.Close()
        ' An answer that is empty or contains no ":" leaves the list as it was.
        If urlGetID = Nothing Or urlGetID Like "*:*" = False Then Exit Sub
        Dim Datas() As String = Split(urlGetID, ";")
        SerialLV.Items.Clear()
        Dim i As Integer
        For i = 0 To Datas.Count - 1
            ' Each ";"-separated record is "serial:encrypted value". The serial is shown with
            ' characters 11–13 replaced by "***". For example, "ABCDEFGHIJKLMNOPQR" becomes
            ' "ABCDEFGHIJK***OPQR". Serials shorter than 18 characters make Substring throw.
            Dim datas2() As String = Split(Datas(i), ":")
            Dim NewValue3 As String() = {datas2(0).Substring(0, 11) & "***" & datas2(0).Substring(14, 4), AESCrypter.AES_Decrypt(datas2(1), instr)}
            Dim Item3 As New ListViewItem(NewValue3, 0)
            SerialLV.Items.Insert(SerialLV.Items.Count, Item3)
        Next
    End Sub

    Public Function LoginCheck(Username As String, PW As String) As Integer
        ' An address that fails the pattern leaves the function returning 0. An empty password
        ' returns 1 without any request.
        If Username Like "?*@?*.??*" = False Then Exit Function
        If PW = Nothing Then Return 1
        Dim VarPW As String
        VarPW = AESCrypter.AES_Encrypt(PW, instr)
        VarPW = Replace(VarPW, "+", "%2B")
        Dim URL As String = "https://www.licensing.example/ddpuse/LoginCheck.php?UserMail=" & Username & "&DDPPW=" & VarPW & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim objWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
        Dim objWebResponse As WebResponse = objWebRequest.GetResponse()
        'dim for datas
        Dim loResponseStream As IO.Stream = objWebResponse.GetResponseStream()
        Dim loResponseStreamReader As New IO.StreamReader(loResponseStream)
        Dim urlLoginCheck As String = loResponseStreamReader.ReadToEnd
        loResponseStreamReader.Close()
        objWebResponse.Close()
        If urlLoginCheck = Nothing Then Return 2
        ' A non-empty answer is converted to Integer on return, and non-numeric text throws.
        Return urlLoginCheck
    End Function

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        ' The permanent licence on the main form can be removed locally, without contacting the
        ' server, when the stored password matches. After the prompt, Exit Sub ends the click in
        ' both cases.
        If DroneDoc.Activation_LBL.Text.Contains("PERMANENT LICENCE") Then
            If DroneDoc.LFPassword = "magesticdronetool" Then
                If MsgBox("Do you really want to deactivate your permanent license from this PC?" & vbNewLine _
                & "You'll then fall back to Demo Mode.", vbYesNo, "DEACTIVATION?") = vbYes Then
                    Try
                        FileIO.FileSystem.DeleteFile(Application.StartupPath & "\lic.data")
                        DroneDoc.SetLicInfos("DEMO", Now())
                    Catch ex As Exception

                    End Try
                    Me.Close()
                End If
                Exit Sub
            End If
        End If

        ' This label text is set by Timer2 when the end of licence is unknown.
        If DowgradeIn.Text = "--NO--INTERNET--CONNECTION--" Then
            MsgBox("You cannot deactivate DroneDoc Pro® without an active internet connection!" _
                   & vbNewLine & vbNewLine & "Close this window, re-activate your internet connection and try again!", vbOKOnly, "Deactivation not possible!")
            Exit Sub
        End If

        If PingTest() = True Then
            If MsgBox("Do you want to deactivate this machine now?", vbYesNo, "Deactivation?") = vbYes Then
                Try
                    ' Any earlier backup is removed first so that the rename below does not
                    ' collide with it.
                    FileIO.FileSystem.DeleteFile(Application.StartupPath & "\lic.data2")
                Catch ex As Exception

                End Try
                Try
                    ' lic.data is parked as lic.data2 while the server is updated. A failed rename
                    ' shows a message, but deactivation still continues.
                    FileIO.FileSystem.RenameFile(Application.StartupPath & "\lic.data", "lic.data2")
                Catch ex As Exception
                    MsgBox("The license file (lic.data) is in use. Please release the file and try again.", vbOKOnly, "Unable to run deactivation")
                End Try

                Dim Result_0 As Integer
                Result_0 = RefreshLicenseSTEP1_ReadActivations(HardwareId)

                Select Case Result_0

                    Case 0
                        'No licensing data for this machine, so show the login panel!
                        ShowCorrectPNL(Login)

                    Case 1
                        ' With an empty entry list nothing happens after the rename, so lic.data2
                        ' stays in place.
                        If TMP_Activations_LV.Items.Count > 0 Then
                            'check out the users from activations list
                            Dim Result_2 As Integer
                            Result_2 = RefreshLicenseSTEP2_CheckOutUsersByHWID(HardwareId)

                            Dim A As Integer = 0
                            Dim i As Integer
                            ' Every entry is checked out, and A counts the entries whose user
                            ' could be read and decremented.
                            For i = 0 To TMP_Activations_LV.Items.Count - 1
                                Dim Result_3 As Integer
                                Result_3 = RefreshLicenseSTEP3_ReadTheUser(TMP_Activations_LV.Items(i).SubItems(1).Text)
                                If Result_3 = -1 Then
                                    'user could not be found in the desktop-array. this should not happen.
                                    ShowCorrectPNL(Login)
                                    Continue For
                                Else
                                    'User ID writen to the desktop-array, go to the next step!
                                    PlusMinus1(False, tmp_mail, tmp_AmountTotal, Result_3)
                                    A = A + 1
                                End If
                            Next

                            ' The backup lic.data2 is deleted and demo mode set only if every
                            ' entry succeeded. Otherwise the backup stays on disk.
                            If A <> TMP_Activations_LV.Items.Count Then
                                MsgBox("An error occured during the deactivation process!", vbOKOnly, "Error: Code 100")
                            Else
                                '      Update the clip counter, if there is a file where the clips were counted
                                '      and so the activation is ending.

                                If FileIO.FileSystem.FileExists(Application.StartupPath & "\ClipsConversion.dll") = True Then
                                    Dim ClipCountOriginallyAdded As Integer
                                    ' The stored clip count is decrypted, and its "|||||"
                                    ' separators are stripped before it is sent to the server
                                    ' counter.
                                    ClipCountOriginallyAdded = Replace(AES_Decrypt(MMFunctions.ReadWholeTextfile(Application.StartupPath & "\ClipsConversion.dll"), instr), "|||||", "")
                                    Dim ClipsToUpdate As Integer = UpdateTheCounter(ClipCountOriginallyAdded)
                                End If



                                Try
                                    FileIO.FileSystem.DeleteFile(Application.StartupPath & "\lic.data2")
                                    DroneDoc.SetLicInfos("DEMO", Now())
                                    ' Stopping the main form's timer ends its scheduled licence
                                    ' checks.
                                    DroneDoc.Timer1.Enabled = False
                                Catch ex As Exception
                                End Try

                            End If
                            ShowCorrectPNL(Login)
                            SignIn_MailAdress.Clear()
                            PW.Clear()
                            Me.Login.Enabled = True
                            ' The form closes in both outcomes. Its closing handler re-enables the
                            ' main form.
                            Me.Close()
                        End If
                End Select
            End If
        Else
            'no internet connection
            ShowCorrectPNL(IAMOFFLINE)
        End If
    End Sub


    ''' <summary>
    ''' Sends a clip count to the server and returns that count when the server echoes it back, or
    ''' -1 otherwise.
    ''' </summary>
    Public Function UpdateTheCounter(PlusAmount As Integer) As Integer

        ' Counts below 1 return -1 without any request.
        If PlusAmount < 1 Then
            Return -1
        End If

        Dim URL As String = "https://www.licensing.example/ddpuse/UpdateClipCounter.php?PlusAmount=" & PlusAmount & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim objWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
        Dim objWebResponse As WebResponse = objWebRequest.GetResponse()
        'dim for datas
        Dim loResponseStream As IO.Stream = objWebResponse.GetResponseStream()
        Dim loResponseStreamReader As New IO.StreamReader(loResponseStream)
        Dim urlUpdateCounter As String = loResponseStreamReader.ReadToEnd
        loResponseStreamReader.Close()
        objWebResponse.Close()
        ' Only an answer equal to PlusAmount counts as success. A reply of 0 or any other number
        ' gives -1, and non-numeric text makes CInt throw.
        If CInt(urlUpdateCounter) = PlusAmount Then
            Return PlusAmount
        ElseIf CInt(urlUpdateCounter) = 0 Then
            Return -1
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' The countdown timer runs only while the serials panel is visible and a mail address is
    ''' known. Showing the panel with no mail leaves Timer2 as it was.
    ''' </summary>
    Private Sub SERIALS_VisibleChanged(sender As Object, e As EventArgs) Handles SERIALS.VisibleChanged
        If Me.SERIALS.Visible = True Then
            If tmp_mail = Nothing Then
                Exit Sub
            Else
                If PingTest() = True Then
                    GetLicenseEndtime(tmp_mail)
                End If
                Timer2.Enabled = True
            End If
        Else
            Timer2.Enabled = False
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        ' The span is negative once the licence end has passed.
        Dim span As TimeSpan = EndOfLicense.Subtract(Now())

        ' The year-2000 value marks an unknown end date and the year-3000 value a permanent
        ' licence. Neither one is counted down.
        If #1/1/2000# = EndOfLicense Then
            DowgradeIn.Text = "--NO--INTERNET--CONNECTION--"
            ValidUntil.Text = "--NO--INTERNET--CONNECTION--"
        ElseIf #1/1/3000# = EndOfLicense Then
            DowgradeIn.Text = "PERMANENT LICENCE"
            ValidUntil.Text = "PERMANENT LICENCE"
        Else

            ' For example, a span of 1 day, 2 hours, 3 minutes and 4 seconds shows "1 days, 2
            ' hours, 3 mins., 4 secs.".
            DowgradeIn.Text = span.Days & " days, " & span.Hours & " hours, " & span.Minutes & " mins., " & span.Seconds & " secs."
            ValidUntil.Text = Format(EndOfLicense, "dd.MM.yyyy HH:mm")
            If span.TotalSeconds < 0 Then
                ' When the end passes, the deactivate button is clicked in code and the timer is
                ' stopped. The countdown therefore triggers deactivation only once.
                Button4.PerformClick()
                Timer2.Enabled = False
            End If

        End If
    End Sub

    Private Sub SerialAddNow_BTN_Click(sender As Object, e As EventArgs) Handles SerialAddNow_BTN.Click
        Dim NumberingRestart As Boolean
        ' The serial must match "DDP-", a decrypted middle part and "-OMK". Other input ends here
        ' without clearing the box.
        If SerialAdd.Text Like "DDP-" & AESCrypter.AES_Decrypt("", instr) & "-OMK" Or SerialAdd.Text Like "DDP-" & AESCrypter.AES_Decrypt("", instr) & "-OMK" Then
            If PingTest() = True Then
                Dim varMail As String = Nothing
                ' A mail address typed in the sign-in box overrides the one kept from the licence
                ' check. The password comes only from tmp_PW.
                If tmp_mail <> Nothing Then varMail = tmp_mail
                If SignIn_MailAdress.Text <> Nothing Then varMail = SignIn_MailAdress.Text
                Dim varPW As String = Nothing
                If tmp_PW <> Nothing Then varPW = tmp_PW
                If SignIn_MailAdress.Text <> Nothing Then varMail = SignIn_MailAdress.Text

                If varMail Like "*?@*?.?*" = False Then
                    MsgBox("No mail address found!", vbOKOnly, "No mail address found!")
                Else

                    If varPW = Nothing Then
                        MsgBox("Password not found!", vbOKOnly, "Password not found!")
                    Else

                        ' Code 1 means a yearly serial, code 2 a permanent serial and code 0 a
                        ' serial not linked to this account.
                        Select Case AccountVerificationMAIL(varMail, SerialAdd.Text)
                            Case 0 'Nope, this serial is not assigned to this user.!
                                MsgBox("This Serial not belongs to this account! Please try another serial!", vbOKOnly, "Serial and account doesn't match!")
                            Case 1 'Serial verified, enter to license table and plus 365 days
                                Dim VarNow As DateTime = Now()

                                ' A yearly serial is applied only when the current end date is
                                ' known, meaning later than the year-2000 marker.
                                If EndOfLicense > #1/1/2000# Then
                                    Dim NowToDifferent As String = Format(VarNow, "dd.MM.yyyy HH:mm")
                                    ' An expired licence restarts from now. A running one is
                                    ' extended from its current end. For example, a licence ending
                                    ' in 10 days ends in 375 days afterwards.
                                    If Now() > EndOfLicense Then
                                        TimeVal = Format(VarNow.AddDays(365), "dd.MM.yyyy HH:mm")
                                        NumberingRestart = True
                                    Else
                                        TimeVal = Format(EndOfLicense.AddDays(365), "dd.MM.yyyy HH:mm")
                                        NumberingRestart = False
                                    End If

                                    ' The account is updated first, and the serial is marked as
                                    ' used only when that succeeds. Marking uses the current time,
                                    ' not the new end.
                                    Select Case UpdateNewLicenseEndDate(varMail, varPW, TimeVal)
                                        Case 0
                                            MsgBox("Serial doesn't match!", vbOKOnly, "Serial doesn't match!")
                                        Case 1

                                            Select Case MarkLicenseAsUsed(SerialAdd.Text, NowToDifferent)
                                                Case 1
                                                    MsgBox("Thank you for using DroneDoc Pro®!" & vbNewLine & vbNewLine & "You have now more 365 days!", vbOKOnly, "License upgraded!")
                                                    GetLicenseEndtime(varMail)
                                                    If PingTest() = True Then GetAllSerials(varMail)
                                                    ' After a restart from expiry, Timer1 is enabled so
                                                    ' that its tick runs the full licence check again
                                                    ' for the renewed account.
                                                    If NumberingRestart Then
                                                        Timer1.Enabled = True
                                                    End If
                                            End Select


                                    End Select
                                End If
                            Case 2

                                ' A restart is flagged only when a known end date has already
                                ' passed. An unset Date is never treated as expired.
                                If EndOfLicense <> Nothing Then
                                    If Now() > EndOfLicense And EndOfLicense > #1/1/2000# Then
                                        NumberingRestart = True
                                    End If
                                End If


                                Dim NowToDifferent As String = Format(Now(), "dd.MM.yyyy HH:mm")
                                ' A permanent serial sets the account end to the year-3000 value,
                                ' whatever the old end was.
                                Select Case UpdateNewLicenseEndDate(varMail, varPW, Format(#1/1/3000#, "dd.MM.yyyy HH:mm"))
                                    Case 0
                                        MsgBox("Serial doesn't match!", vbOKOnly, "Serial doesn't match!")

                                    Case 1
                                        Select Case MarkLicenseAsUsed(SerialAdd.Text, NowToDifferent)
                                            Case 1
                                                MsgBox("Thank you for using DroneDoc Pro®!" & vbNewLine & vbNewLine & "Your permanent licence has been activated!", vbOKOnly, "License upgraded!")

                                                GetLicenseEndtime(varMail)
                                                If PingTest() = True Then GetAllSerials(varMail)
                                                If NumberingRestart Then
                                                    Timer1.Enabled = True
                                                End If
                                        End Select
                                End Select
                        End Select
                    End If
                End If
            Else
                MsgBox("You are not connected to the internet!", vbOKOnly, "No internet connection")
            End If
        Else
            MsgBox("Please enter a valid serial number and try again!", vbOKOnly, "No valid serial number entered!")
            Exit Sub
        End If
        ' Reached after every verified or failed attempt except an invalid serial format.
        SerialAdd.Clear()
    End Sub


    Public Function AccountVerificationMAIL(MailAdress As String, AnySerial As String) As Integer
        Dim Permanent_Serial As Integer = 0
        ' A serial matching the permanent pattern is remembered so that a successful check can
        ' report it as code 2.
        If AnySerial Like "DDP-" & AESCrypter.AES_Decrypt("", instr) & "-OMK" Then Permanent_Serial = -1
        Dim URL As String = "https://www.licensing.example/ddpuse/AccountVerificationMAIL.php?UserMail=" & MailAdress & "&AnySerial=" & AnySerial & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim objWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
        Dim objWebResponse As WebResponse = objWebRequest.GetResponse()
        'dim for datas
        Dim loResponseStream As IO.Stream = objWebResponse.GetResponseStream()
        Dim loResponseStreamReader As New IO.StreamReader(loResponseStream)
        Dim urlGetUserAccess As String = loResponseStreamReader.ReadToEnd
        loResponseStreamReader.Close()
        objWebResponse.Close()
        ' Only the exact answer "1" counts as a match. Any other body returns 0.
        If urlGetUserAccess = "1" Then
            If Permanent_Serial = -1 Then
                Return 2
            Else
                Return 1
            End If

        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Sends the new licence end as EOL together with the account password as DDPPW. The
    ''' NewPassword parameter is sent as the current password, not as a replacement.
    ''' </summary>
    Public Function UpdateNewLicenseEndDate(MailAddress As String, NewPassword As String, TimeValue As String) As Integer
        Dim VarPW As String
        VarPW = AESCrypter.AES_Encrypt(TimeValue, instr)
        Dim VarPW2 As String
        VarPW2 = AESCrypter.AES_Encrypt(NewPassword, instr)

        ' Unlike the other requests, this one escapes "/" as well as "+" in both encrypted values.
        VarPW = Replace(VarPW, "+", "%2B")
        VarPW2 = Replace(VarPW2, "+", "%2B")
        VarPW = Replace(VarPW, "/", "%2F")
        VarPW2 = Replace(VarPW2, "/", "%2F")

        Dim URL As String = "https://www.licensing.example/ddpuse/UpdateNewLicenseEndDate.php?UserMail=" & MailAddress & "&DDPPW=" & VarPW2 & "&EOL=" & VarPW & "&ID=" & AESCrypter.AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim objWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
        Dim objWebResponse As WebResponse = objWebRequest.GetResponse()
        'dim for datas
        Dim loResponseStream As IO.Stream = objWebResponse.GetResponseStream()
        Dim loResponseStreamReader As New IO.StreamReader(loResponseStream)
        Dim urlUpdateNewLicenseEndDate As String = loResponseStreamReader.ReadToEnd
        loResponseStreamReader.Close()
        objWebResponse.Close()
        ' A non-numeric answer throws here. Any positive value counts as success.
        Dim i As Integer = CType(urlUpdateNewLicenseEndDate, Integer)
        If i > 0 Then
            Return 1
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Both offline request buttons share this handler. The request form gets the sign-in mail and
    ''' the ID made from processor, system volume and motherboard.
    ''' </summary>
    Private Sub OffLicRequest_Click(sender As Object, e As EventArgs) Handles OffLicRequest.Click, OffLicRequest2.Click
        OfflineLicenseRequest.Show()
        OfflineLicenseRequest.SignIn_MailAdress.Text = Me.SignIn_MailAdress.Text
        OfflineLicenseRequest.HWID.Text = Get_HWID()
        ' This form stays disabled until something else re-enables it.
        Me.Enabled = False
    End Sub

    Private Sub FindUs_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FindUs_CB.SelectedIndexChanged
        ' The selected origin is copied into the label text, which AccountVeriSetNewPassword sends
        ' as the Via value.
        OriginOfKnowAboutIt.Text = FindUs_CB.SelectedItem.ToString
    End Sub

    Private Sub OriginOfKnowAboutIt_Click(sender As Object, e As EventArgs) Handles OriginOfKnowAboutIt.Click
        FindUs_CB.DroppedDown = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' A matching permanent serial writes a local licence file with fixed account values and
        ' the year-3000 end. No server request is made.
        If Permanent_Serial.Text Like "DDP-" & AESCrypter.AES_Decrypt("", instr) & "-OMK" Then

            Dim PermanentDate As Date = #1/1/3000#
            SaveLICFile("info@licensing.example", "magesticdronetool", Format(PermanentDate, "dd.MM.yyyy HH:mm"))
            permanent_is_activated.Visible = True


            ShowCorrectPNL(SERIALS)
            StatusAndLicenses_RB.Checked = True
            ' The main form is set to FULL with the same year-3000 value before this form closes.
            DroneDoc.SetLicInfos("FULL", Format(PermanentDate, "dd.MM.yyyy HH:mm"))

            Me.Close()
        Else
            MsgBox("The Serial you have entered is not a Permanent License Key." & vbNewLine & "Please check if there are some additional spaces in the end of the string.", vbOKOnly, "Wrong Serial Format! Please check the serial number!!")
        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged also fires on uncheck, so any state change of this option shows the
        ' permanent licence panel.
        ShowCorrectPNL(PermanentLic)
    End Sub


End Class
