Imports System.IO
Imports DroneDocPro.DDocCrypt

Public Class LicenceTests

    ''' <summary>Opens the licence window as Button3 does and waits for its check procedure.</summary>
    Private Shared Function OpenLicenceWindow(main As DroneDoc, panel As Func(Of OnlineActivation, Panel)) As OnlineActivation
        ' Button3 shows the default OnlineActivation of My.Forms, which the test then reads; main
        ' stays disabled while it is open.
        main.Button3.PerformClick()
        Dim window As OnlineActivation = DroneDocPro.My.MyProject.Forms.OnlineActivation
        ' The selector names the panel the window's check should end on: IAMOFFLINE in the test
        ' without Servers, Login or SERIALS with it.
        Check(Not main.Enabled And WaitFor(Function() panel(window).Visible), "the window ends on its panel")
        Return window
    End Function

    Private Shared Sub Click(label As Control)
        ' Labels and other controls have no PerformClick, so their protected OnClick is called
        ' through reflection, raising Click as a mouse click would.
        label.GetType.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(label, {EventArgs.Empty})
    End Sub

    Public Sub OfflineWindowAndOfflineRequest()
        Dim main As DroneDoc = StartTests.StartMainForm()
        Dim window As OnlineActivation = OpenLicenceWindow(main, Function(w) w.IAMOFFLINE)
        Check(Not window.Button4.Enabled And Not window.SerialAddNow_BTN.Enabled And window.SerialAdd.Text = "NO INTERNET CONNECTION" And Not window.TopBar.Visible, "offline panel, no deactivation, no serials")
        Using boxes As New MessageBoxes
            Click(window.OffLicRequest2)
            Dim request As OfflineLicenseRequest = DroneDocPro.My.MyProject.Forms.OfflineLicenseRequest
            ' The request form shows the same hardware id the licence window computes, never
            ' empty.
            Check(request.HWID.Text = window.Get_HWID() And request.HWID.Text <> "" And request.PcName.Text = My.Computer.Name And request.Login.Enabled, "HWID and PC name shown")
            request.SignIn_MailAdress.Text = "pilot@example.org"
            request.LoginBTN.PerformClick()
            Check(Clipboard.GetText.Contains("E-Mail: pilot@example.org" & vbCrLf & "HWID: " & request.HWID.Text), "the request is on the clipboard")
            ' One box asks for the mail address, one tells that the request is on the clipboard.
            Check(boxes.Titles.Count = 2, "asked for the mail address, then told")
            request.Close()
        End Using
        Check(window.Enabled, "closing the request enables the licence window")
        window.Close()
        Check(main.Enabled, "closing the licence window enables the main window")
    End Sub

    Public Sub SignInFirstActivationAndSerialChecksWithTheRefusingServer()
        Dim main As DroneDoc = StartTests.StartMainForm()
        Using servers As New Servers(accounts:="known@example.org"), boxes As New MessageBoxes
            Dim window As OnlineActivation = OpenLicenceWindow(main, Function(w) w.Login)
            ' Four sign-ins, each meant to bring one box: malformed mail, empty password, an
            ' unknown account, and a wrong password for the known one.
            For Each attempt In {({"no-mail", "secret"}), ({"known@example.org", ""}), ({"unknown@example.org", "secret"}), ({"known@example.org", "secret"})}
                window.SignIn_MailAdress.Text = attempt(0)
                window.PW.Text = attempt(1)
                window.LoginBTN.PerformClick()
            Next
            Check(boxes.Titles.SequenceEqual({"No valid email address entered!", "No password entered!", "First Activation?", "Wrong password!"}), "each sign-in answer: " & String.Join("|", boxes.Titles))
            Check(main.Activation_LBL.Text.StartsWith("DEMO"), "still DEMO")
            ' Cleared so the next check lists only the boxes from here on.
            boxes.Titles.Clear()
            window.LOGIN__ActivateFirst_BTN.Checked = True
            window.FistAct_Mail.Text = "no-mail"
            window.FirstAct_NextBTN.PerformClick()
            window.FistAct_Mail.Text = "unknown@example.org"
            window.FirstAct_Serial.Text = "DDP--OMK"
            window.FirstAct_NextBTN.PerformClick()
            ' 0 for an account the server doesn't know, 2 for one already verified.
            Check(window.CheckIfFirstActivation("unknown@example.org") = 0 And window.CheckIfFirstActivation("known@example.org") = 2, "the account check: no such account, already verified")
            window.SignIn_MailAdress.Text = "no-mail"
            ' Both links with a malformed mail each bring a mail box and open nothing.
            Click(window.SetNewPassword_BTN)
            Click(window.ForgotPassword_BTN)
            window.SignIn_MailAdress.Text = "known@example.org"
            Click(window.SetNewPassword_BTN)
            ' With a valid mail the set-new-password panel opens, its field holding that mail.
            Check(window.NewPassword.Visible And window.TextBox5.Text = "known@example.org", "set-new-password takes the mail")
            window.RadioButton1.Checked = True
            window.Permanent_Serial.Text = "DDP--OMK"
            window.Button2.PerformClick()
            Check(main.Activation_LBL.Text.StartsWith("DEMO") And Not File.Exists(Path.Combine(Application.StartupPath, "lic.data")), "a serial typed from the code's pattern stays DEMO")
            window.SerialAdd.Text = "DDP--OMK"
            Click(window.SerialAddNow_BTN)
            ' Six boxes in order: the first activation's mail and serial, the two password links,
            ' the permanent serial's format, then the serial to add.
            Check(boxes.Titles.SequenceEqual({"No valid email address entered!", "No valid serial number entered!", "No valid email address entered!", "No valid email address entered!", "Wrong Serial Format! Please check the serial number!!", "No valid serial number entered!"}), "mail and serial checks: " & String.Join("|", boxes.Titles))
            window.FindUs_CB.SelectedIndex = 2
            Check(window.OriginOfKnowAboutIt.Text = "Friend told me", "the find-us combo fills its label")
            ' SaveLICFile writes lic.data with a next check ten days out, so Button4 has a licence
            ' to deactivate.
            window.SaveLICFile("known@example.org", "secret", Format(Now.AddDays(10), "dd.MM.yyyy HH:mm"))
            window.Activations_RB.Checked = True
            boxes.Titles.Clear()
            window.Button4.PerformClick()
            Check(boxes.Titles.SequenceEqual({"Deactivation?"}) And window.Login.Visible, "deactivation asks, reaches the server and ends on sign-in")
            Check(Not File.Exists(Path.Combine(Application.StartupPath, "lic.data")) And File.Exists(Path.Combine(Application.StartupPath, "lic.data2")), "lic.data is set aside")
            ' ResetSettings only clears the settings folder, so licence files left here would
            ' carry into later tests.
            File.Delete(Path.Combine(Application.StartupPath, "lic.data2"))
        End Using
    End Sub

    Public Sub OwnLicenceFileSetsFullThroughTheLicenceWindow()
        Dim main As DroneDoc = StartTests.StartMainForm()
        ' Day 25 can't be a month, so the label only shows this date if the saved dd.MM text is
        ' read day first.
        Dim nextCheck As Date = New Date(Now.Year, Now.Month, 25, 10, 0, 0).AddMonths(1)
        Using servers As New Servers(accounts:="known@example.org")
            ' A separate instance from the default one Button3 opens writes lic.data and is
            ' disposed before the window opens.
            Using writer As New OnlineActivation
                writer.SaveLICFile("known@example.org", "secret", Format(nextCheck, "dd.MM.yyyy HH:mm"))
            End Using
            ' With a valid licence the window ends on SERIALS.
            OpenLicenceWindow(main, Function(w) w.SERIALS)
            Check(main.Activation_LBL.Text.EndsWith("Next Check: " & Format(nextCheck, "dd.MM.yyyy HH:mm")), "FULL until the next check, a day past the 12th read as a day: " & main.Activation_LBL.Text)
        End Using
        File.Delete(Path.Combine(Application.StartupPath, "lic.data"))
    End Sub

    Public Sub TopBarFollowsThePanel()
        Using window As New OnlineActivation
            window.Show()
            For Each signedIn In {window.Login, window.PermanentLic, window.FirstActiv_S1, window.FirstActiv_S2, window.NewPassword}
                window.ShowCorrectPNL(signedIn)
                ' Every sign-in panel shows the top bar with the signed-in settings and hides the
                ' activated options.
                Check(window.TopBar.Visible And window.SignedIn_SettingsPNL.Visible And Not window.Activated_Options.Visible, signedIn.Name & " has the sign-in bar")
            Next
            For Each activated In {window.Deactivation, window.SERIALS}
                window.ShowCorrectPNL(activated)
                Check(window.TopBar.Visible And window.Activated_Options.Visible And Not window.SignedIn_SettingsPNL.Visible, activated.Name & " has the activated bar")
            Next
            ' The offline panel hides the top bar entirely.
            window.ShowCorrectPNL(window.IAMOFFLINE)
            Check(Not window.TopBar.Visible, "offline has none")
        End Using
    End Sub

    ''' <summary>lic.data as DroneDoc reads it: mail, password, hardware id, activation, next check.</summary>
    Private Shared Sub WriteLicence(main As DroneDoc, hardware As String, nextCheck As Date)
        ' Five lines each AES-encrypted with main.instr; the hardware id is encrypted once more
        ' inside its line, and the activation date is 30 days before the next check.
        Dim lines As String() = {"pilot@example.org", "secret", AESCrypter.AES_Encrypt(hardware, main.instr), Format(nextCheck.AddDays(-30), "dd.MM.yyyy HH:mm"), Format(nextCheck, "dd.MM.yyyy HH:mm")}
        File.WriteAllLines(Path.Combine(Application.StartupPath, "lic.data"), lines.Select(Function(l) AESCrypter.AES_Encrypt(l, main.instr)))
    End Sub

    Public Sub ReadLicFileAnswers()
        Dim licence As String = Path.Combine(Application.StartupPath, "lic.data")
        ' Deleted before the form starts, so the first read finds no file.
        File.Delete(licence)
        Dim main As DroneDoc = StartTests.StartMainForm()
        Check(main.ReadLICFile() = 0, "missing")
        WriteLicence(main, main.Get_HWID, Now.AddDays(10))
        ' A last-write time a day ahead gives 0, though the next check is still valid.
        File.SetLastWriteTime(licence, Now.AddDays(1))
        Check(main.ReadLICFile() = 0, "dated in the future")
        ' Rewriting the file resets its last-write time to now, undoing the step above.
        WriteLicence(main, main.Get_HWID, Now.AddMinutes(-1))
        Check(main.ReadLICFile() = 1, "past its next check")
        WriteLicence(main, main.Get_HWID, Now.AddDays(10))
        Check(main.ReadLICFile() = 2, "valid")
        WriteLicence(main, "another machine", Now.AddDays(10))
        ' 3 also opens the licence window.
        Check(main.ReadLICFile() = 3 And DroneDocPro.My.MyProject.Forms.OnlineActivation.Visible, "a wrong hardware id shows the licence window")
        File.Delete(licence)
    End Sub

    Public Sub Timer1FallsBackToDemoWhenTheCheckIsDue()
        Dim main As DroneDoc = StartTests.StartMainForm()
        WriteLicence(main, main.Get_HWID, Now.AddDays(10))
        main.SetLicInfos("FULL", Now.AddDays(10))
        ' The licence is valid for ten days on disk and in the form, but NextCheckTime a second
        ' ahead makes a Timer1 tick find the check due.
        main.NextCheckTime = Now.AddSeconds(1)
        Using boxes As New MessageBoxes
            main.Timer1.Enabled = True
            ' WaitFor pumps messages, so Timer1 and the box timer can both tick.
            Check(WaitFor(Function() boxes.Titles.Contains("Please Update License!")), "told")
        End Using
        Check(main.Activation_LBL.Text.StartsWith("DEMO") And Not File.Exists(Path.Combine(Application.StartupPath, "lic.data")), "DEMO, lic.data deleted")
    End Sub

End Class
