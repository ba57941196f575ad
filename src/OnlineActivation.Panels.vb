' Runs the activation window: it builds a hardware identifier from processor, system-volume and
' motherboard values, switches which content panel and top-bar panel are visible, and tests
' internet reachability with a ping. On load it sets the ping host field and starts Timer1, whose
' first tick stops the timer and runs LicenseCheckProcedure. Both radio-button handlers go through
' ShowCorrectPNL, which then picks the top bar through ShowCorrectTOPBAR.
Imports System.Net.Mail
Imports System.Threading

Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports MediaInfoDotNet
Imports System.Management
Partial Public Class OnlineActivation
    Inherits System.Windows.Forms.Form

    Public Function Get_HWID() As String
        Dim inf As New ClsComputerInfo2

        Dim proID As String = inf.GetProcessorId
        ' Only the system drive letter is passed, e.g. "C" from "C:\Windows\system32".
        Dim volID As String = inf.GetVolumeSerial(Strings.Left(Environment.SystemDirectory, 1))
        Dim motherID As String = inf.GetMotherBoardID
        ' The parts are joined with no separator, so a change in any one value changes the whole
        ' identifier.
        Dim hwid As String = proID & volID & motherID
        Return hwid
    End Function

    Sub ShowCorrectTOPBAR(PNL As Panel)
        Activated_Options.Visible = False
        SignedIn_SettingsPNL.Visible = False
        PNL.Visible = True
    End Sub
    Sub ShowCorrectPNL(PNL As Panel)
        ' Every content panel is hidden first so only the passed panel is left showing, and the
        ' checks below read that visibility to choose the top bar.
        IAMOFFLINE.Visible = False
        NewPassword.Visible = False
        Deactivation.Visible = False
        Login.Visible = False
        FirstActiv_S1.Visible = False
        FirstActiv_S2.Visible = False
        SERIALS.Visible = False
        PermanentLic.Visible = False
        PNL.Visible = True
        If Login.Visible = True Or PermanentLic.Visible = True Or FirstActiv_S1.Visible = True Or FirstActiv_S2.Visible = True Or NewPassword.Visible = True Then
            TopBar.Visible = True

            ShowCorrectTOPBAR(SignedIn_SettingsPNL)
        ElseIf Deactivation.Visible = True Or SERIALS.Visible = True Then
            TopBar.Visible = True
            ShowCorrectTOPBAR(Activated_Options)
        Else
            ' This branch is reached for IAMOFFLINE or any panel not named above, and no top bar
            ' is shown.
            TopBar.Visible = False
        End If
    End Sub

    Private Sub Activations_RB_CheckedChanged(sender As Object, e As EventArgs) Handles Activations_RB.CheckedChanged
        ShowCorrectPNL(Deactivation)
    End Sub
    Private Sub StatusAndLicenses_RB_CheckedChanged(sender As Object, e As EventArgs) Handles StatusAndLicenses_RB.CheckedChanged
        ShowCorrectPNL(SERIALS)
    End Sub
    Private Sub OnlineActivation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close of this form, whatever the reason.
        DroneDoc.Enabled = True
    End Sub

    Private Sub OnlineActivation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PingTestHost = "Was4qtyeBAYfc2Oi3jQkgA=="
        Me.Icon = My.Resources.DroneDoc_Logo256
        Timer1.Enabled = True
    End Sub
    Public Function PingTest() As Boolean

        ' Returns False at once when no network is available, without pinging.
        If Not My.Computer.Network.IsAvailable Then
            Return False
        End If
        Dim PingWorked As Boolean = False
        Dim host As String = "google.de"
        Try
            ' The ping waits at most 500 ms, and any exception below also counts as unreachable.
            PingWorked = My.Computer.Network.Ping(host, 500)
        Catch e As System.Net.NetworkInformation.PingException
            PingWorked = False
        Catch e As System.Security.Authentication.AuthenticationException
            PingWorked = False
        Catch e As System.Net.WebException
            PingWorked = False
        Catch e As System.Exception
            PingWorked = False
        End Try
        Return PingWorked
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is disabled before the check so each enable gives a single tick after Load.
        Timer1.Enabled = False
        LicenseCheckProcedure()

    End Sub
End Class
