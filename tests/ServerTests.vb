Imports System.IO
Imports Settings = DroneDocPro.My.MySettings

Public Class ServerTests

    Public Sub CompareTwoVersionsRules()
        ' The form is never shown, so its Load handler does not run, and Using disposes it
        ' afterwards.
        Using main As New DroneDoc
            Check(main.CompareTwoVersions("1.2.3.4", "2.0.0.0") = 1, "a newer major")
            Check(main.CompareTwoVersions("1.2.3.4", "1.3.0.0") = 1, "a newer minor")
            Check(main.CompareTwoVersions("1.2.3.4", "1.2.4.0") = 1, "a newer build")
            Check(main.CompareTwoVersions("1.2.3.4", "1.2.3.5") = 1, "a newer revision")
            Check(main.CompareTwoVersions("1.2.3.4", "1.2.3.4") = 0, "equal")
            Check(main.CompareTwoVersions("1.2.3.4", "1.1.9.9") = 0, "older")
        End Using
    End Sub

    Public Sub UpdateButtonOnlyForANewerVersion()
        Using servers As New Servers("1.0.0.1")
            Dim main As DroneDoc = StartTests.StartMainForm()
            Check(WaitFor(Function() main.UpdateBTN.Visible), "a newer version shows the update button")
            Dim report As String = Path.Combine(Folder, "updater.txt")
            ' The variable is set in this process before the click, so a program started by the
            ' button inherits it and the test can read the report file it names.
            Environment.SetEnvironmentVariable("STANDIN_REPORT", report)
            main.UpdateBTN.PerformClick()
            Check(WaitFor(Function() File.Exists(report)) AndAlso File.ReadAllText(report).StartsWith("DroneDocProUpdater.exe started"), "the button starts the updater")
            File.WriteAllText(Path.Combine(servers.Data, "offer"), "1.0.0.0")
            Check(main.UpdateAvailible() And Not main.UpdateBTN.Visible, "the same version does not")
            File.Delete(Path.Combine(servers.Data, "offer"))
            Check(Not main.UpdateAvailible() And Not main.UpdateBTN.Visible, "-1 means no update")
        End Using
        ' The Using block has ended, so Dispose has run the script with stop. The default instance
        ' comes back again and must report no server.
        Dim offline As DroneDoc = StartTests.StartMainForm()
        Check(Not offline.PingTest() And Not offline.UpdateAvailible(), "without the name mapping all stays quiet")
    End Sub

    Public Sub NewerUpdaterIsDownloaded()
        Dim updater As String = Path.Combine(Application.StartupPath, "DroneDocProUpdater.exe")
        ' Any assembly file whose version differs from the updater will do, because the check
        ' compares file versions to see it was copied over.
        Dim newer As String = GetType(Uri).Assembly.Location
        ' The real updater is kept in Folder and copied back in Finally, so the replaced file does
        ' not outlive the test, even when a check fails.
        File.Copy(updater, Path.Combine(Folder, "updater.keep"), True)
        Try
            Using servers As New Servers(updater:=newer), boxes As New MessageBoxes
                StartTests.StartMainForm()
                Check(WaitFor(Function() boxes.Titles.Contains("Update for the updater available!")), "asked")
                Check(WaitFor(Function() FileVersionInfo.GetVersionInfo(updater).FileVersion = FileVersionInfo.GetVersionInfo(newer).FileVersion), "Yes downloads it beside the program")
            End Using
        Finally
            File.Copy(Path.Combine(Folder, "updater.keep"), updater, True)
        End Try
    End Sub

    Public Sub ClipCountersReachTheServer()
        ' This is saved before the form starts, so its Load finds five converted clips to report.
        Settings.Default.ConvertedClips = 5
        Settings.Default.Save()
        Using servers As New Servers
            Dim third As DroneDoc = StartTests.StartMainForm()
            Check(servers.Stored("clip-total") = "5" And Settings.Default.ConvertedClips = 0, "sent and reset after the echo")
            ' Lines are split on line feeds with empty ones dropped, so one start must write
            ' exactly one line.
            Check(servers.Stored("demo-uses").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length = 1, "a demo start is recorded")
            Check(third.UpdateTheCounter(0) = -1, "nothing below 1 is sent")
        End Using
        ' Outside the Using block no server answers, so even the count 3 gives -1.
        Check(DroneDocPro.My.MyProject.Forms.DroneDoc.UpdateTheCounter(3) = -1, "a server that cannot be reached gives -1")
    End Sub

End Class

''' <summary>
''' Starts the server stand-ins (stubs/servers.sh) with the given vendor answers; Dispose stops
''' them and takes the host names back, so that the other tests run offline.
''' </summary>
Public Class Servers
    Implements IDisposable
    ''' <summary>
    ''' A GUID in N format makes the folder unique per instance, so a test never reads files left by
    ''' another instance.
    ''' </summary>
    Public ReadOnly Data As String = Path.Combine(Folder, "server-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' The script is found four folders above the program's start folder.
    ''' </summary>
    Private ReadOnly Script As String = Path.GetFullPath(Path.Combine(Application.StartupPath, "..", "..", "..", "..", "stubs", "servers.sh"))

    ''' <summary>
    ''' Only the arguments that are given become files. They are written before the script starts,
    ''' and the script gets the folder as its argument.
    ''' </summary>
    Public Sub New(Optional offer As String = Nothing, Optional updater As String = Nothing, Optional accounts As String = Nothing)
        Directory.CreateDirectory(Data)
        If accounts IsNot Nothing Then File.WriteAllText(Path.Combine(Data, "accounts"), accounts)
        If offer IsNot Nothing Then File.WriteAllText(Path.Combine(Data, "offer"), offer)
        If updater IsNot Nothing Then File.WriteAllText(Path.Combine(Data, "updater"), updater)
        Bash(Data)
    End Sub

    Private Sub Bash(argument As String)
        ' WaitForExit makes the constructor and Dispose return only after the script has finished.
        Using script As Process = Process.Start(New ProcessStartInfo("bash", """" & Me.Script & """ " & argument) With {.UseShellExecute = False})
            script.WaitForExit()
        End Using
    End Sub

    Public Function Stored(name As String) As String
        ' An absent file reads as an empty string, so checks compare values instead of throwing.
        Return If(File.Exists(Path.Combine(Data, name)), File.ReadAllText(Path.Combine(Data, name)), "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Bash("stop")
    End Sub
End Class
