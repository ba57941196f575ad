Imports System.Net
Imports System.IO
Imports DroneDocPro.DDocCrypt.AESCrypter
Imports DroneDocPro.MMFunctions

Partial Public Class OnlineActivation
    Inherits System.Windows.Forms.Form

    'Activation Table:

    'Licensedata

    Function ActivateMachine(ByVal MailAddress As String, ActivationDate As String, NextCheckDate As String) As Integer
        ' A new GUID is stored in the shared guid field on every call and sent upper-cased as the
        ' key of the activation record. The function returns 1 when the server's reply, read as an
        ' integer, is positive, and 0 otherwise.
        guid = System.Guid.NewGuid()

        ' Each of the six values is encrypted with AES_Encrypt and instr before it goes into the
        ' query string. The query parameters below follow the same order, with the ID added last.
        Dim GUID_Encrypted As String = AES_Encrypt(guid.ToString.ToUpper, instr)
        Dim EMail_Encrypted As String = AES_Encrypt(MailAddress, instr)
        Dim HardwareID_Encrypted As String = AES_Encrypt(HardwareId, instr)
        Dim PCID_Encrypted As String = AES_Encrypt(My.Computer.Name, instr)
        Dim ActivationDate_Encrypted As String = AES_Encrypt(ActivationDate, instr)
        Dim NextCheckDate_Encrypted As String = AES_Encrypt(NextCheckDate, instr)

        ' Encrypted text can contain '+', which a web server reads as a space in a query string.
        ' Each '+' is therefore replaced with its percent escape %2B so the server gets the
        ' ciphertext unchanged. No other characters are escaped.
        GUID_Encrypted = Replace(GUID_Encrypted, "+", "%2B")
        EMail_Encrypted = Replace(EMail_Encrypted, "+", "%2B")
        HardwareID_Encrypted = Replace(HardwareID_Encrypted, "+", "%2B")
        PCID_Encrypted = Replace(PCID_Encrypted, "+", "%2B")
        ActivationDate_Encrypted = Replace(ActivationDate_Encrypted, "+", "%2B")
        NextCheckDate_Encrypted = Replace(NextCheckDate_Encrypted, "+", "%2B")

        ' The ID parameter is the HHTPAuth_LoadUser value from DroneDoc, decrypted and appended as
        ' plain text. Every request in this class adds it the same way.
        Dim strURLController As String = "https://www.license-server.example/ddpuse/ActivateMachine.php?GUID=" & GUID_Encrypted & "&MailAddress=" & EMail_Encrypted & "&HardwareId=" & HardwareID_Encrypted & "&PCID=" & PCID_Encrypted & "&ActivationDate=" & ActivationDate_Encrypted & "&NextCheckDate=" & NextCheckDate_Encrypted & "&ID=" & AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim txtResponse As String

        ' This is a synchronous GET. GetResponse blocks the calling UI thread until the server
        ' answers. It throws a WebException on HTTP errors or a missing connection, and this
        ' method does not catch it.
        Dim wref_Controller As System.Net.WebRequest = System.Net.WebRequest.Create(strURLController)
        Dim wResp_Controller As System.Net.WebResponse = wref_Controller.GetResponse()
        Dim sStream_Controller As System.IO.Stream = wResp_Controller.GetResponseStream()
        Dim sr_Controller As System.IO.StreamReader = New System.IO.StreamReader(sStream_Controller)
        txtResponse = sr_Controller.ReadToEnd

        ' Closing the reader also closes the response stream under it. The response is closed
        ' after that to release the connection.
        sr_Controller.Close()
        wResp_Controller.Close()

        Dim rslt As Integer
        ' The String reply is converted to Integer implicitly, so it must be numeric text. An
        ' empty or non-numeric reply raises an InvalidCastException here. Example: a reply of "3"
        ' gives 3 > 0, so 1 is returned; a reply of "0" gives 0.
        rslt = txtResponse
        If rslt > 0 Then
            Return 1
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Asks the server for every activation record of a machine and appends each record as a row to
    ''' TMP_Activations_LV. It returns 0 for an empty reply and 1 otherwise. Rows already in the
    ''' list stay in place, because new rows are only appended.
    ''' </summary>
    Function RefreshLicenseSTEP1_ReadActivations(ByVal MachineID As String) As Integer
        guid = System.Guid.NewGuid()

        Dim MachineID_Encrypted As String = AES_Encrypt(MachineID, instr)

        MachineID_Encrypted = Replace(MachineID_Encrypted, "+", "%2B")

        Dim strURLController As String = "https://www.license-server.example/ddpuse/RefreshLicenseSTEP1ReadActivations.php?MachineID=" & MachineID_Encrypted & "&ID=" & AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)

        Dim txtResponse As String

        Dim wref_Controller As System.Net.WebRequest = System.Net.WebRequest.Create(strURLController)
        Dim wResp_Controller As System.Net.WebResponse = wref_Controller.GetResponse()
        Dim sStream_Controller As System.IO.Stream = wResp_Controller.GetResponseStream()
        Dim sr_Controller As System.IO.StreamReader = New System.IO.StreamReader(sStream_Controller)
        txtResponse = sr_Controller.ReadToEnd

        sr_Controller.Close()
        wResp_Controller.Close()

        ' Comparing a String with Nothing through = is true for both Nothing and "", so an empty
        ' reply returns 0 and no rows are added.
        If txtResponse = Nothing Then
            Return 0
        Else
            ' Records are separated by "/////" and fields inside a record by ";". Example:
            ' "a;b;c;d;e;f/////g;h;i;j;k;l" splits into two records of six encrypted fields each,
            ' which gives two rows.
            If txtResponse.Contains("/////") = True Then
                Dim tmp_allDataSets As String() = Split(txtResponse, "/////")
                For i = 0 To tmp_allDataSets.Count - 1
                    ' Each record must hold at least six ';'-separated fields, or the indexes
                    ' below throw an IndexOutOfRangeException. Any fields after the sixth are
                    ' ignored.
                    Dim tmp_SingleDataSet As String() = Split(tmp_allDataSets(i), ";")

                    ' Dim fields(5) creates six slots, indexes 0 to 5. They become the row's
                    ' columns in the order GUID, mail, hardware id, PC name, activation date, next
                    ' check.
                    Dim fields(5) As String
                    fields(0) = AES_Decrypt(tmp_SingleDataSet(0), instr) 'GUID
                    fields(1) = AES_Decrypt(tmp_SingleDataSet(1), instr) 'MailAddress
                    fields(2) = AES_Decrypt(tmp_SingleDataSet(2), instr) 'HardwareId
                    fields(3) = AES_Decrypt(tmp_SingleDataSet(3), instr) 'PCName
                    fields(4) = AES_Decrypt(tmp_SingleDataSet(4), instr) 'ActivationDate
                    fields(5) = AES_Decrypt(tmp_SingleDataSet(5), instr) 'NextCheck

                    Dim itmActivation As ListViewItem
                    itmActivation = New ListViewItem(fields)
                    ' Inserting at Items.Count puts the row at the end of the list, so rows keep
                    ' the order the server sent.
                    TMP_Activations_LV.Items.Insert(TMP_Activations_LV.Items.Count, itmActivation)
                Next
                Return 1
            Else
                ' When the reply has no record separator, the whole reply is treated as a single
                ' record with the same six-field layout.
                Dim tmp_SingleDataSet As String() = Split(txtResponse, ";")

                Dim fields(5) As String
                fields(0) = AES_Decrypt(tmp_SingleDataSet(0), instr) 'GUID
                fields(1) = AES_Decrypt(tmp_SingleDataSet(1), instr) 'MailAddress
                fields(2) = AES_Decrypt(tmp_SingleDataSet(2), instr) 'HardwareId
                fields(3) = AES_Decrypt(tmp_SingleDataSet(3), instr) 'PCName
                fields(4) = AES_Decrypt(tmp_SingleDataSet(4), instr) 'ActivationDate
                fields(5) = AES_Decrypt(tmp_SingleDataSet(5), instr) 'NextCheck

                Dim itmActivation As ListViewItem
                itmActivation = New ListViewItem(fields)
                TMP_Activations_LV.Items.Insert(TMP_Activations_LV.Items.Count, itmActivation)

                Return 1
            End If


        End If


    End Function

    ''' <summary>
    ''' Fetches the license end time for a mail address, stores it in the shared EndOfLicense field
    ''' and returns 1. It returns -1 for an empty address or for a reply of "" or "0".
    ''' LoginBTN_Click reads EndOfLicense only on the branch where 1 was returned.
    ''' </summary>
    Function GetLicenseEndtime(ByVal MailAddress As String) As Integer

        ' Unlike most requests here, the address is not passed through AES_Encrypt. Only '+' is
        ' escaped, so an address containing '+' reaches the server with that character intact
        ' rather than read as a space.
        Dim EMail_Encrypted As String = MailAddress

        EMail_Encrypted = Replace(EMail_Encrypted, "+", "%2B")

        ' An empty or Nothing address returns -1 before any request is sent.
        If MailAddress = Nothing Then
            Return -1
        Else
            Dim strURLController As String = "https://www.license-server.example/ddpuse/GetLicenseEndtime.php?EMail=" & EMail_Encrypted & "&ID=" & AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)

            Dim txtResponse As String

            Dim wref_Controller As System.Net.WebRequest = System.Net.WebRequest.Create(strURLController)
            Dim wResp_Controller As System.Net.WebResponse = wref_Controller.GetResponse()
            Dim sStream_Controller As System.IO.Stream = wResp_Controller.GetResponseStream()
            Dim sr_Controller As System.IO.StreamReader = New System.IO.StreamReader(sStream_Controller)
            txtResponse = sr_Controller.ReadToEnd

            sr_Controller.Close()
            wResp_Controller.Close()

            If txtResponse = Nothing Or txtResponse = "0" Then
                Return -1
            Else
                Dim tmp_EndOfLicense As String = AES_Decrypt(txtResponse, instr)
                ' The decrypted text is parsed by position in the form "dd.MM.yyyy HH:mm":
                ' characters 0-1 are the day, 3-4 the month, 6-9 the year, 11-12 the hour and
                ' 14-15 the minute, and seconds are set to 0. The substrings are converted to
                ' Integer for the Date constructor. Text shorter than 16 characters throws.
                EndOfLicense = New Date(tmp_EndOfLicense.Substring(6, 4), tmp_EndOfLicense.Substring(3, 2), tmp_EndOfLicense.Substring(0, 2), tmp_EndOfLicense.Substring(11, 2), tmp_EndOfLicense.Substring(14, 2), 0)
                Return 1
            End If
        End If

    End Function

    ''' <summary>
    ''' Sends the encrypted machine id. It returns 1 when the numeric reply is positive and 0
    ''' otherwise, with the same implicit conversion as ActivateMachine.
    ''' </summary>
    Function RefreshLicenseSTEP2_CheckOutUsersByHWID(ByVal MachineID As String) As Integer
        Dim MachineID_Encrypted As String = AES_Encrypt(MachineID, instr)

        MachineID_Encrypted = Replace(MachineID_Encrypted, "+", "%2B")

        Dim strURLController As String = "https://www.license-server.example/ddpuse/RefreshLicenseSTEP2_CheckOutUsersByHWID.php?HWID=" & MachineID_Encrypted & "&ID=" & AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)

        Dim txtResponse As String

        Dim wref_Controller As System.Net.WebRequest = System.Net.WebRequest.Create(strURLController)
        Dim wResp_Controller As System.Net.WebResponse = wref_Controller.GetResponse()
        Dim sStream_Controller As System.IO.Stream = wResp_Controller.GetResponseStream()
        Dim sr_Controller As System.IO.StreamReader = New System.IO.StreamReader(sStream_Controller)
        txtResponse = sr_Controller.ReadToEnd

        sr_Controller.Close()
        wResp_Controller.Close()

        Dim rslt As Integer
        rslt = txtResponse
        If rslt > 0 Then
            Return 1
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the user record for a mail address into the shared fields tmp_mail, tmp_PW,
    ''' tmp_AmountTotal and EndOfLicense, shows "in use of total" in PCsInUnse_LBL, and returns the
    ''' in-use count. An empty reply returns 0, which is the same value a user with no activations
    ''' produces.
    ''' </summary>
    Function RefreshLicenseSTEP3_ReadTheUser(ByVal MailAdress As String) As Integer

        ' The mail address goes into the URL without encryption or '+' escaping.
        Dim strURLController As String = "https://www.license-server.example/ddpuse/RefreshLicenseSTEP3_ReadTheUser.php?EMail=" & MailAdress & "&ID=" & AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim txtResponse As String

        Dim wref_Controller As System.Net.WebRequest = System.Net.WebRequest.Create(strURLController)
        Dim wResp_Controller As System.Net.WebResponse = wref_Controller.GetResponse()
        Dim sStream_Controller As System.IO.Stream = wResp_Controller.GetResponseStream()
        Dim sr_Controller As System.IO.StreamReader = New System.IO.StreamReader(sStream_Controller)
        txtResponse = sr_Controller.ReadToEnd

        sr_Controller.Close()
        wResp_Controller.Close()

        If txtResponse = Nothing Then
            Return 0
        Else
            ' The reply layout is: mail in plain text, then the encrypted password, total
            ' licenses, licenses in use and end of license, all separated by ';'. The indexes
            ' below need at least five fields.
            Dim tmp_FullResult As String() = Split(txtResponse, ";")
            ' The shared fields are reset before they are filled. If a decryption or conversion
            ' throws part-way, tmp_AmountTotal keeps the -1 sentinel instead of a value from an
            ' earlier call.
            tmp_mail = Nothing
            tmp_PW = Nothing
            tmp_AmountTotal = -1
            tmp_mail = tmp_FullResult(0)
            tmp_PW = AES_Decrypt(tmp_FullResult(1), instr)
            tmp_AmountTotal = AES_Decrypt(tmp_FullResult(2), instr)
            ' The in-use count is converted with CInt and held as a boxed Object. Example label
            ' text with 2 in use and 5 in total: "2 of 5".
            Dim tmp_AmountInUse As Object = CInt(AES_Decrypt(tmp_FullResult(3), instr))
            PCsInUnse_LBL.Visible = True
            Label37.Visible = True
            PCsInUnse_LBL.Text = tmp_AmountInUse.ToString & " of " & tmp_AmountTotal.ToString
            If IsDBNull(tmp_FullResult(4)) = False Then
                Dim tmp_EndOfLicense As String = AES_Decrypt(tmp_FullResult(4), instr)
                EndOfLicense = New Date(tmp_EndOfLicense.Substring(6, 4), tmp_EndOfLicense.Substring(3, 2), tmp_EndOfLicense.Substring(0, 2), tmp_EndOfLicense.Substring(11, 2), tmp_EndOfLicense.Substring(14, 2), 0)
            End If

            ' The function returns Integer, so the boxed count is converted back on return.
            Return tmp_AmountInUse
        End If

    End Function

    ''' <summary>
    ''' Adds one activation to, or removes one from, the in-use count, shows the new count and sends
    ''' it to the server. It returns True only when the reply, converted to Integer, is positive. If
    ''' the limit message is shown, the function exits with the default False and does not contact
    ''' the server. When removing with a total of 0 or less, neither branch runs and the unchanged
    ''' count is still sent.
    ''' </summary>
    Function PlusMinus1(AddOne As Boolean, ByVal MailAdress As String, ByVal Licenses_Amount As Integer, Licenses_InUse As Integer) As Boolean
        Dim tmp_AmountTotal As Integer = Licenses_Amount
        Dim tmp_AmountInUse As Integer = Licenses_InUse
        Dim txtResponse As Integer = 0

        If AddOne = True Then
            ' Example: with a total of 5 and 4 in use, 5 >= 5, so the count becomes 5. With 5 in
            ' use, 5 < 6, so the message is shown and nothing is sent.
            If tmp_AmountTotal >= (tmp_AmountInUse + 1) Then
                tmp_AmountInUse = tmp_AmountInUse + 1
            ElseIf tmp_AmountTotal < (tmp_AmountInUse + 1) Then
                ' An OkOnly message box can only return OK, so Exit Function always runs once the
                ' user closes it.
                If MsgBox("The max. amount of" & vbNewLine & "possible activations was reached!" & vbNewLine & vbNewLine & "Your licenses:   " & tmp_AmountTotal & vbNewLine & "Active licenses: " & tmp_AmountInUse, MsgBoxStyle.OkOnly, "Maximum reached!") = vbOK Then Exit Function
            End If
        Else
            ' Example: 1 in use with a total of 3 becomes 0. With 0 in use, -1 < 0, so the
            ' "already deactivated" message ends the call.
            If ((tmp_AmountInUse - 1) >= 0) And tmp_AmountTotal > 0 Then
                tmp_AmountInUse = tmp_AmountInUse - 1
            ElseIf ((tmp_AmountInUse - 1) < 0) And tmp_AmountTotal > 0 Then
                If MsgBox("All licenses were already deactivated!" & vbNewLine & vbNewLine & "Your licsenses:  " & tmp_AmountTotal & vbNewLine & "Active licenses: " & tmp_AmountInUse, MsgBoxStyle.OkOnly, "Already deactivated!") = vbOK Then Exit Function
            End If
        End If

        PCsInUnse_LBL.Visible = True
        Label37.Visible = True
        ' The label is updated before the server answers, so it shows the new count even if the
        ' request then fails.
        PCsInUnse_LBL.Text = tmp_AmountInUse & " of " & tmp_AmountTotal

        ' The new count is encrypted and '+'-escaped. The mail address is added to the URL without
        ' either step.
        Dim ActiveLicensesOnline_Encrypted As String = AES_Encrypt(tmp_AmountInUse, instr)
        ActiveLicensesOnline_Encrypted = Replace(ActiveLicensesOnline_Encrypted, "+", "%2B")
        Dim strURLController As String = "https://www.license-server.example/ddpuse/PlusMinus1.php?PCInUse=" & ActiveLicensesOnline_Encrypted & "&MailAddress=" & MailAdress & "&ID=" & AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim txtResponse1 As String

        Dim wref_Controller As System.Net.WebRequest = System.Net.WebRequest.Create(strURLController)
        Dim wResp_Controller As System.Net.WebResponse = wref_Controller.GetResponse()
        Dim sStream_Controller As System.IO.Stream = wResp_Controller.GetResponseStream()
        Dim sr_Controller As System.IO.StreamReader = New System.IO.StreamReader(sStream_Controller)
        txtResponse1 = sr_Controller.ReadToEnd

        sr_Controller.Close()
        wResp_Controller.Close()

        ' Assigning the String reply to an Integer variable converts it implicitly, and
        ' non-numeric text throws an InvalidCastException.
        txtResponse = txtResponse1

        If txtResponse > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sends EndOfLicense, formatted as "dd.MM.yyyy HH:mm", as the next check time for a machine.
    ''' It returns that text when the server's numeric reply is positive and Nothing otherwise.
    ''' EndOfLicense must already be set, for example by GetLicenseEndtime or one of the ReadTheUser
    ''' functions.
    ''' </summary>
    Function UpdateTheUserActivation(HWID As String) As String
        Dim NextCheck As String

        If Now.AddDays(30) > EndOfLicense Then
            NextCheck = Format(EndOfLicense, "dd.MM.yyyy HH:mm")
        Else
            NextCheck = Format(EndOfLicense, "dd.MM.yyyy HH:mm")
        End If

        Dim NextCheck_Encrypted As String = AES_Encrypt(NextCheck, instr)
        Dim HWID_Encrypted As String = AES_Encrypt(HWID, instr)

        NextCheck_Encrypted = Replace(NextCheck_Encrypted, "+", "%2B")
        HWID_Encrypted = Replace(HWID_Encrypted, "+", "%2B")

        Dim strURLController As String = "https://www.license-server.example/ddpuse/UpdateTheUserActivation.php?NextCheck=" & NextCheck_Encrypted & "&MachineID=" & HWID_Encrypted & "&ID=" & AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim txtResponse As String

        Dim wref_Controller As System.Net.WebRequest = System.Net.WebRequest.Create(strURLController)
        Dim wResp_Controller As System.Net.WebResponse = wref_Controller.GetResponse()
        Dim sStream_Controller As System.IO.Stream = wResp_Controller.GetResponseStream()
        Dim sr_Controller As System.IO.StreamReader = New System.IO.StreamReader(sStream_Controller)
        txtResponse = sr_Controller.ReadToEnd

        sr_Controller.Close()
        wResp_Controller.Close()

        ' The reply is converted to Integer the same way as in the other requests, so the server
        ' must answer with numeric text.
        Dim tmp_int As Integer = txtResponse

        If tmp_int > 0 Then
            Return NextCheck
        Else
            Return Nothing
        End If
    End Function

    Private Sub SignIn_MailAdress_TextChanged(sender As Object, e As EventArgs) Handles SignIn_MailAdress.TextChanged
        ' UserMail is updated on every change to the text box, so it always matches what is shown.
        UserMail = SignIn_MailAdress.Text
    End Sub

    Private Sub PW_TextChanged(sender As Object, e As EventArgs) Handles PW.TextChanged
        ' The typed password is copied to both UserPassword and tmp_PW. A later ReadTheUser call
        ' replaces tmp_PW with the password decrypted from the server.
        UserPassword = PW.Text
        tmp_PW = PW.Text
    End Sub

    Private Sub SetNewPassword_BTN_Click(sender As Object, e As EventArgs) Handles SetNewPassword_BTN.Click
        ' The Like pattern needs at least one character, then '@', at least one character, a '.',
        ' and at least two more characters. Text that does not match shows the message and leaves
        ' the panel unchanged.
        If Not SignIn_MailAdress.Text Like "?*@?*.??*" Then
            MsgBox("Please enter a valid email address And try it again!", , "No valid email address entered!") : Exit Sub
        End If
        ' The NewPassword panel opens only after the address passes the check, and the address is
        ' copied into TextBox5.
        ShowCorrectPNL(NewPassword)

        TextBox5.Text = SignIn_MailAdress.Text
    End Sub

    Private Sub ForgotPassword_BTN_Click(sender As Object, e As EventArgs) Handles ForgotPassword_BTN.Click
        ' This uses the same address pattern as SetNewPassword_BTN_Click.
        If Not SignIn_MailAdress.Text Like "?*@?*.??*" Then
            MsgBox("Please enter a valid email address And try it again!", , "No valid email address entered!") : Exit Sub
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ShowCorrectPNL(Login)
    End Sub

    ''' <summary>
    ''' Writes lic.data in the startup folder as five encrypted lines: mail, password, HardwareId,
    ''' activation time and next check time. The activation time is set to 30 days before the next
    ''' check. Example: a next check 40 days from now gives an activation time 10 days from now.
    ''' </summary>
    Sub SaveLICFile(mail As String, PW As String, TimeForNextCheck As String)
        Dim LicenseFileContent As String = Nothing
        Dim tmp_NextCheck As String = TimeForNextCheck
        ' The text is parsed by position, like the other date strings here, so it must be in the
        ' form "dd.MM.yyyy HH:mm".
        Dim NextCheckAsDate As Date = New Date(tmp_NextCheck.Substring(6, 4), tmp_NextCheck.Substring(3, 2), tmp_NextCheck.Substring(0, 2), tmp_NextCheck.Substring(11, 2), tmp_NextCheck.Substring(14, 2), 0)
        Dim Activation As Date = NextCheckAsDate.AddDays(-30)
        Dim NextCheck As Date = NextCheckAsDate

        'Do some encryption with the datafor a second layer of security
        LicenseFileContent &=
            AES_Encrypt(mail, instr) & vbNewLine &
            AES_Encrypt(PW, instr) & vbNewLine &
            AES_Encrypt(HardwareId, instr) & vbNewLine &
            AES_Encrypt(Format(Activation, "dd.MM.yyyy HH:mm"), instr) & vbNewLine &
            AES_Encrypt(Format(NextCheck, "dd.MM.yyyy HH:mm"), instr)
        'Save the Datas
        WriteTextfile(Application.StartupPath, "lic.data", LicenseFileContent)
    End Sub

    ''' <summary>
    ''' Returns one of four codes. It returns 0 if lic.data was last written later than now, and 3
    ''' if the stored hardware id differs from HardwareId. Otherwise it returns 1 if the stored next
    ''' check time has passed and 2 if it has not. Only the 1 and 2 paths set the shared Activation
    ''' and NextCheckTime fields.
    ''' </summary>
    Function ReadLICFile() As Integer
        ' The content is split on "|||||". Indexes 2 to 4 are read below, so at least five parts
        ' must exist or an IndexOutOfRangeException is thrown.
        Dim LicFileContentSplit As String() = Split(ReadWholeTextfile(Application.StartupPath & "\lic.data"), "|||||")
        ' LastWriteTime is the file's modification stamp in local time, the same clock as Now.
        Dim LicenseFileExistsSince As Date = FileIO.FileSystem.GetFileInfo(Application.StartupPath & "\lic.data").LastWriteTime

        ' A file whose write stamp lies in the future returns 0 before any of its content is
        ' decrypted.
        If Now < LicenseFileExistsSince Then
            'Used old License as new License and waiting for the Datetime to be now or greater
            Return 0 'File too new. Waiting for the next licensefilerefresh datetime.
        Else
            Dim tmp As String

            ' The hardware id is checked first, so a file from another machine returns 3 without
            ' its dates being parsed.
            If HardwareId = AES_Decrypt(LicFileContentSplit(2), instr) Then
                tmp = AES_Decrypt(LicFileContentSplit(3), instr) 'Activation Datum
                Activation = New Date(tmp.Substring(6, 4), tmp.Substring(3, 2), tmp.Substring(0, 2), tmp.Substring(11, 2), tmp.Substring(14, 2), 0)

                tmp = AES_Decrypt(LicFileContentSplit(4), instr) 'NextCheck
                NextCheckTime = New Date(tmp.Substring(6, 4), tmp.Substring(3, 2), tmp.Substring(0, 2), tmp.Substring(11, 2), tmp.Substring(14, 2), 0)


                ' The comparison is strict, so at exactly the check time the result is still 2.
                If Now > NextCheckTime Then
                    Return 1 'Necessary online check
                Else
                    Return 2 'No online check necessary
                End If
            Else
                Return 3
            End If

        End If

    End Function

    ''' <summary>
    ''' Acts on the code returned by LoginCheck. Codes 0, 1, 2 and 5 show a message and set demo
    ''' mode. Code 4 sets demo mode and opens the SERIALS panel. Code 3 runs the online chain:
    ''' PingTest, GetLicenseEndtime, ReadTheUser_Login, PlusMinus1, ActivateMachine, then
    ''' SaveLICFile and the switch to full mode.
    ''' </summary>
    Private Sub LoginBTN_Click(sender As Object, e As EventArgs) Handles LoginBTN.Click
        Select Case LoginCheck(SignIn_MailAdress.Text, PW.Text)
            Case 0
                ActivationInformation("NOT ACTIVATED", "---", SignIn_MailAdress.Text)
                DroneDoc.SetLicInfos("DEMO", Now)
                MsgBox("Please enter a valid email address and try it again!", , "No valid email address entered!")
                Exit Sub
            Case 1
                ActivationInformation("NOT ACTIVATED", "---", SignIn_MailAdress.Text)
                DroneDoc.SetLicInfos("DEMO", Now)
                MsgBox("Please enter a password and try it again!", , "No password entered!")
                Exit Sub
            Case 2
                ActivationInformation("NOT ACTIVATED", "---", SignIn_MailAdress.Text)
                DroneDoc.SetLicInfos("DEMO", Now)
                MsgBox("This DDP-Account (username + password) doesn't exist!" & vbNewLine & vbNewLine &
                            "If this is your first activation, please use the " & vbNewLine &
                            """FIRST ACTIVATION & ACCOUNT VERIFICATION"" tab" & vbNewLine &
                            "to set up your DDP Account!", , "First Activation?")
                Exit Sub
            Case 3 'Login correct
                ' If PingTest returns False, the handler exits and the current license state is
                ' left as it is.
                If PingTest() = False Then Exit Sub
                ' A result of 1 means EndOfLicense now holds the server's end time for the rest of
                ' this branch.
                Select Case GetLicenseEndtime(SignIn_MailAdress.Text)
                    Case 1 'License exists
                        If EndOfLicense > Now Then 'License valid and must be activated
                            ' The activation is stamped with the current time, and the next check
                            ' is set to the license end.
                            Dim tmp_Activation As Date = Now
                            Dim tmp_NextCheck As Date = EndOfLicense
                            If Now.AddDays(30) > EndOfLicense Then 'Less than 30 Days left. NextCheck is EndOfLicense
                                tmp_NextCheck = EndOfLicense
                            End If
                            Dim tmp_CLientHasAcivationFlag As Boolean = False

                            ' ReadTheUser_Login also refreshes tmp_AmountTotal, which PlusMinus1
                            ' reads below as the total, so this call has to come first. It returns
                            ' the in-use count, or 0 for an empty or "0" reply.
                            Dim tmp_GetAmountAvailableLicenses As Integer = ReadTheUser_Login(SignIn_MailAdress.Text)
                            'Is there online an activation for this HardwareId with current UserName existing? (Maybe not, or maybe that was deleted)
                            If tmp_GetAmountAvailableLicenses = -1 Then Exit Sub

                            'Is there still a free License?
                            If PlusMinus1(True, SignIn_MailAdress.Text, tmp_AmountTotal, tmp_GetAmountAvailableLicenses) = True Then
                                tmp_CLientHasAcivationFlag = True
                            End If

                            ' PlusMinus1(True) raises the in-use count on the server. The machine
                            ' is activated only when that call reports success.
                            If tmp_CLientHasAcivationFlag = True Then
                                ' Both dates are formatted as "dd.MM.yyyy HH:mm", the form the
                                ' parsers in this class read back by position.
                                Select Case ActivateMachine(SignIn_MailAdress.Text, Format(tmp_Activation, "dd.MM.yyyy HH:mm"), Format(tmp_NextCheck, "dd.MM.yyyy HH:mm"))
                                    Case 0
                                        MsgBox("An error occurs during the activation process!", , "Error: Code 99")
                                        ShowCorrectPNL(Login)
                                    Case 1
                                        ' The local license file is written only after the server
                                        ' confirms the activation, using the same next check time
                                        ' that was sent to the server.
                                        SaveLICFile(SignIn_MailAdress.Text, PW.Text, Format(tmp_NextCheck, "dd.MM.yyyy HH:mm"))
                                        If PingTest() = True Then GetAllSerials(SignIn_MailAdress.Text)
                                        ShowCorrectPNL(SERIALS)
                                        StatusAndLicenses_RB.Checked = True
                                        ActivationInformation("ACTIVATED", Format(tmp_NextCheck, "dd.MM.yyyy HH:mm"), SignIn_MailAdress.Text)
                                        ' The main form gets full mode until tmp_NextCheck, the
                                        ' same value in its NextCheckTime, and an enabled Timer1.
                                        DroneDoc.SetLicInfos("FULL", tmp_NextCheck) 'This Program is fully activated until tmp_NextCheck
                                        DroneDoc.NextCheckTime = tmp_NextCheck 'Global set of the next check time
                                        DroneDoc.Timer1.Enabled = True
                                End Select
                            End If
                        ElseIf EndOfLicense <= Now Then
                            'Refresh, because this software is not longer activated
                            If PingTest() = True Then GetAllSerials(SignIn_MailAdress.Text)
                            ' For an expired license, the serials are refreshed when online, demo
                            ' mode is set and the SERIALS panel is shown.
                            ActivationInformation("NOT ACTIVATED", "---", SignIn_MailAdress.Text)
                            DroneDoc.SetLicInfos("DEMO", Now)
                            ShowCorrectPNL(SERIALS)
                            StatusAndLicenses_RB.Checked = True
                        End If
                    Case 0 'No valid MailAddress
                        ActivationInformation("NOT ACTIVATED", "---", SignIn_MailAdress.Text)
                        DroneDoc.SetLicInfos("DEMO", Now)
                        ShowCorrectPNL(Login)
                    Case Else
                        ActivationInformation("NOT ACTIVATED", "---", SignIn_MailAdress.Text)
                        DroneDoc.SetLicInfos("DEMO", Now)
                        ShowCorrectPNL(Login)
                End Select
            Case 4 'no PC-Activation detected, Licensecheck online is not necessary
                ActivationInformation("NOT ACTIVATED", "---", SignIn_MailAdress.Text)
                DroneDoc.SetLicInfos("DEMO", Now)
                ShowCorrectPNL(SERIALS)
                StatusAndLicenses_RB.Checked = True
            Case 5
                ActivationInformation("NOT ACTIVATED", "---", SignIn_MailAdress.Text)
                DroneDoc.SetLicInfos("DEMO", Now)
                MsgBox("The password you entered was not correct. Please try again!" & vbNewLine & vbNewLine &
                       "NOTE: Do not enter serial numbers here!", , "Wrong password!")
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same request and reply layout as RefreshLicenseSTEP3_ReadTheUser, but leaves the
    ''' label untouched and also returns 0 for a reply of "0". It fills tmp_mail, tmp_PW,
    ''' tmp_AmountTotal and EndOfLicense.
    ''' </summary>
    Function ReadTheUser_Login(ByVal MailAddress As String) As Integer
        Dim strURLController As String = "https://www.license-server.example/ddpuse/ReadTheUser_Login.php?EMail=" & MailAddress & "&ID=" & AES_Decrypt(DroneDoc.HHTPAuth_LoadUser, instr)
        Dim txtResponse As String

        Dim wref_Controller As System.Net.WebRequest = System.Net.WebRequest.Create(strURLController)
        Dim wResp_Controller As System.Net.WebResponse = wref_Controller.GetResponse()
        Dim sStream_Controller As System.IO.Stream = wResp_Controller.GetResponseStream()
        Dim sr_Controller As System.IO.StreamReader = New System.IO.StreamReader(sStream_Controller)
        txtResponse = sr_Controller.ReadToEnd

        sr_Controller.Close()
        wResp_Controller.Close()

        If txtResponse = Nothing Or txtResponse = "0" Then
            Return 0
        Else
            Dim tmp_FullResult As String() = Split(txtResponse, ";")
            tmp_mail = Nothing
            tmp_PW = Nothing
            tmp_AmountTotal = -1
            tmp_mail = tmp_FullResult(0)
            tmp_PW = AES_Decrypt(tmp_FullResult(1), instr)
            tmp_AmountTotal = AES_Decrypt(tmp_FullResult(2), instr)
            ' The decrypted count is converted to Integer implicitly, so it must be numeric text.
            Dim tmp_AmountInUse As Integer = AES_Decrypt(tmp_FullResult(3), instr)
            If IsDBNull(tmp_FullResult(4)) = False Then
                Dim tmp_EndOfLicense As String = AES_Decrypt(tmp_FullResult(4), instr)
                EndOfLicense = New Date(tmp_EndOfLicense.Substring(6, 4), tmp_EndOfLicense.Substring(3, 2), tmp_EndOfLicense.Substring(0, 2), tmp_EndOfLicense.Substring(11, 2), tmp_EndOfLicense.Substring(14, 2), 0)
            End If

            Return tmp_AmountInUse
        End If
    End Function

End Class
