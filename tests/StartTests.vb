Imports DroneDocPro.DDocCrypt
Imports Settings = DroneDocPro.My.MySettings

Public Class StartTests

    ''' <summary>The main form as the program starts it: the default instance, shown.</summary>
    Public Shared Function StartMainForm() As DroneDoc
        ' This is the default instance, the same form object on every call, so all tests share its
        ' state. Show raises Load when the form is first displayed.
        Dim main As DroneDoc = DroneDocPro.My.MyProject.Forms.DroneDoc
        main.Show()
        ' START is expected to be enabled once the command test has put TESTCMD into
        ' CMDTEST_GetInfos.
        Check(WaitFor(Function() main.CMDTEST_GetInfos.Items.Contains("TESTCMD")) And main.START_BTN.Enabled, "the command prompt test enables START")
        Return main
    End Function

    Public Sub MainFormLoadsSavedSettings()
        ' These are saved before the form is started, so its Load reads these values.
        Settings.Default.CodecSetting = "DNxHD 185X - 10-bit"
        Settings.Default.FramerateSetting = "50p"
        Settings.Default.P2ISetting = "BLEND (med.)"
        Settings.Default.INOUTFPS = 1
        Settings.Default.Save()
        Dim main As DroneDoc = StartMainForm()
        ' The saved codec lacks the MOV prefix, yet the list entry that carries it must be
        ' selected.
        Check(main.CodecCB.SelectedItem.ToString = "MOV DNxHD 185X - 10-bit", "a saved codec without the MOV prefix is found")
        Check(main.OUT_FPS_LBL.Text = "50p" And main.P2I_LBL.Text = "BLEND (med.)", "rate and P2I mode shown")
        Check(main.INUTFPS_SET.SelectedIndex = 1, "input-fps mode")
        Check(main.OutPath_TB.Text = My.Computer.FileSystem.SpecialDirectories.Desktop, "an empty output folder falls back to the desktop")
        Check(main.Activation_LBL.Text.StartsWith("DEMO"), "no lic.data means DEMO")
    End Sub

    Public Sub ComboChangeIsSavedAndReloaded()
        Dim main As DroneDoc = StartMainForm()
        ' Selecting the divider must land on the entry above it, 30i.
        main.OUT_FPS.SelectedItem = "--------"
        Check(main.OUT_FPS.SelectedItem.ToString = "30i", "the divider steps back to the entry above")
        main.ColorDepth_CB.SelectedIndex = 1
        ' Reload drops the in-memory values and reads the stored file, so these checks prove the
        ' combos saved themselves.
        Settings.Default.Reload()
        Check(Settings.Default.FramerateSetting = "30i", "rate saved")
        Check(Settings.Default.ColorDepthSetting = "Force selected Codec Preset", "colour depth saved")
        ' This reads the newest user.config below the DroneDocPro.Tests profile folder.
        ' Enumerable.Last throws if none exists.
        Dim saved As String = IO.File.ReadAllText(IO.Directory.GetFiles(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "DroneDocPro.Tests"), "user.config", IO.SearchOption.AllDirectories).OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last)
        Check(saved.Contains("<value>MOV DNxHD 120 - 8-bit</value>") And saved.Contains("<value>STD. (fast)</value>"), "the settings not changed keep their values in the file")
    End Sub

    Public Sub PanelSwitchAndAbout()
        Dim main As DroneDoc = StartTests.StartMainForm()
        main.Button5.PerformClick()
        Check(main.Settings_Global_PNL.Visible And Not main.Converter.Visible, "Button5 shows the global settings")
        ' A Label has no PerformClick, so its protected OnClick is invoked through reflection to
        ' raise Click.
        main.Label29.GetType.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.Label29, {EventArgs.Empty})
        Check(main.Converter.Visible And Not main.Settings_Global_PNL.Visible, "Label29 switches back")
        Using boxes As New MessageBoxes
            main.Button4.PerformClick()
            Check(boxes.Titles.Count = 1, "About shows one message")
        End Using
    End Sub

    Public Sub AesRoundTripAndWhatCannotBeDecrypted()
        ' The same text and key must give identical output, so nothing that varies per call may be
        ' mixed in.
        Dim secret As String = AESCrypter.AES_Encrypt("01.02.2026 10:00", "key one")
        Check(secret = AESCrypter.AES_Encrypt("01.02.2026 10:00", "key one"), "the same text and key give the same Base64")
        Check(AESCrypter.AES_Decrypt(secret, "key one") = "01.02.2026 10:00", "round trip")
        Check(AESCrypter.AES_Decrypt(secret, "key two") <> "01.02.2026 10:00", "another key does not decrypt it")
        ' The inputs cover an empty string, text that is not Base64, and valid Base64 that this
        ' key is not expected to decrypt.
        For Each hidden In {"", "not base64!", "NkY1DDPdMlfyypbVFSndjA=="}
            Dim first As String = AESCrypter.AES_Decrypt(hidden, "key one")
            ' Two calls on the same input must both give non-empty text, and the two results must
            ' differ.
            Check(first <> "" And first <> AESCrypter.AES_Decrypt(hidden, "key one"), "what cannot be decrypted gives no fixed value: " & hidden)
        Next
    End Sub

End Class
