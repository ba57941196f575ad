''' <summary>
''' Collects the data for an offline licence request. Loading shows the PC name and asks for the
''' sign-in address, the button copies a timestamped request text to the clipboard, and closing
''' re-enables the online activation form. A filled HWID box enables the Login control.
''' </summary>
Public Class OfflineLicenseRequest

    Private Sub OfflineLicenceRequest_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Forms.OnlineActivation.Enabled = True
    End Sub

    Private Sub OfflineLicenceRequest_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.Resources.DroneDoc_Logo256
        PcName.Text = My.Computer.Name
        MsgBox("Please enter your Sign-In-Mailaddress before copying the texts.", vbOKOnly, "Enter E-Mail-Address!")
    End Sub

    Private Sub LoginBTN_Click(sender As Object, e As EventArgs) Handles LoginBTN.Click
        ' The header stamp reads like "2024.03.05 14:07:09", with a 24-hour clock and the current
        ' local time.
        My.Computer.Clipboard.SetText("DroneDoc Pro ® // Offline Licence Request (" & Format(Now, "yyyy.MM.dd HH:mm:ss") & ")" & vbCrLf & "E-Mail: " & SignIn_MailAdress.Text & vbCrLf & "HWID: " & HWID.Text & vbCrLf & "PC Name: " & PcName.Text)
        MsgBox("The data are copied to the clipboard." & vbCrLf & vbCrLf & "Please paste them to an new e-mail item and" & vbCrLf & "send it to licensing@vendor.example", vbOKOnly, "Send the copied data to licensing@vendor.example")
    End Sub

    Private Sub HWID_TextChanged(sender As Object, e As EventArgs) Handles HWID.TextChanged
        ' In VB a string compared with Nothing counts as empty, so only non-empty text enables
        ' Login, and nothing here disables it again.
        If HWID.Text <> Nothing Then
            Login.Enabled = True
        End If
    End Sub

End Class
