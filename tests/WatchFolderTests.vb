Imports System.IO
Imports Settings = DroneDocPro.My.MySettings

Public Class WatchFolderTests

    Public Sub ClipsInTheWatchFolderRenderIntoTheMirroredOutFolder()
        ' watch-in gets a day1 sub-folder, so the output has a folder to mirror.
        Dim watchIn As String = Path.Combine(Folder, "watch-in"), watchOut As String = Path.Combine(Folder, "watch-out")
        Directory.CreateDirectory(Path.Combine(watchIn, "day1"))
        Directory.CreateDirectory(watchOut)
        ' These are saved before the licensed start, so the form can show the watch-folder badge.
        Settings.Default.WatchFolderIN = watchIn
        Settings.Default.WatchFolderOUT = watchOut
        Settings.Default.Save()
        Dim main As DroneDoc = RenderTests.StartLicensed(Folder)
        Check(main.PictureBox3.Visible And main.Label43.Visible, "the watch-folder badge shows at start")
        Dim watcher As Filewatcher = DroneDocPro.My.MyProject.Forms.Filewatcher
        main.Button6.PerformClick()
        Check(watcher.WatchFolder_TB.Text = watchIn And watcher.WatchFolderOut_TB.Text = watchOut, "folders loaded")
        ' The box is checked before starting, so the main form's AutoDeleteINFiles is set together
        ' with Automode.
        watcher.DeleteOriginals_CB.Checked = True
        watcher.StartStop_BTN.PerformClick()
        Check(main.Automode And main.AutoDeleteINFiles And watcher.NotifyIcon1.Visible, "watching")
        File.Copy(Clip1080p25("sub.mov"), Path.Combine(watchIn, "day1", "sub.mov"))
        ' The text file must be ignored: the list is expected to hold only the clip.
        File.WriteAllText(Path.Combine(watchIn, "notes.txt"), "not a clip")
        Check(WaitFor(Function() watcher.FilesList.Items.Count = 1 AndAlso watcher.FilesList.Items(0).SubItems(2).Text = "DONE", 120), "rendered without a click")
        ' The output name is the input name plus _DNxHD120_1080i50, placed inside the mirrored
        ' day1 folder.
        Check(File.Exists(Path.Combine(watchOut, "day1", "sub_DNxHD120_1080i50.mov")), "into the mirrored sub-folder")
        Check(Not File.Exists(Path.Combine(watchIn, "day1", "sub.mov")), "the original is deleted when chosen")
        ' The box is unchecked while watching, so the next clip is expected to stay in the watch
        ' folder.
        watcher.DeleteOriginals_CB.Checked = False
        File.Copy(Clip1080p25("top.mov"), Path.Combine(watchIn, "top.mov"))
        Check(WaitFor(Function() watcher.FilesList.Items.Count = 2 AndAlso watcher.FilesList.Items(1).SubItems(2).Text = "DONE", 120), "the second clip too")
        Check(File.Exists(Path.Combine(watchOut, "top_DNxHD120_1080i50.mov")) And File.Exists(Path.Combine(watchIn, "top.mov")), "kept when not chosen")
        ' The session log lives in logs beside the program and is named by watcher.Session.
        Dim logLines As String() = File.ReadAllLines(Path.Combine(Application.StartupPath, "logs", watcher.Session))
        Check(logLines.Count(Function(l) l.Contains("| RENDERING: file")) = 2 And logLines.Count(Function(l) l.Contains("| DONE: file")) = 2, "the session log holds the RENDERING and DONE lines")
        Check(watcher.Log.Items.Cast(Of String).Count(Function(l) l.StartsWith("DONE: file")) = 2, "and the Log list")
        ' A second click on the same button stops watching.
        watcher.StartStop_BTN.PerformClick()
        Check(Not main.Automode And Not watcher.NotifyIcon1.Visible, "stopped")
    End Sub

    Public Sub EachSessionGetsAFreeLogFileName()
        ' These are set without Save, so only the in-memory settings point both folders at Folder.
        Settings.Default.WatchFolderIN = Folder
        Settings.Default.WatchFolderOUT = Folder
        StartTests.StartMainForm()
        Dim watcher As Filewatcher = DroneDocPro.My.MyProject.Forms.Filewatcher
        watcher.Show()
        ' Start, stop and start again give two sessions, and the last click in the test stops the
        ' second.
        watcher.StartStop_BTN.PerformClick()
        Dim first As String = watcher.Session
        watcher.StartStop_BTN.PerformClick()
        watcher.StartStop_BTN.PerformClick()
        ' In Like, # matches one digit and * matches any rest, so the name must carry a date and a
        ' time.
        Check(first Like "watchfolder_####-##-##_##-##*.log" And watcher.Session <> first, "a new file each session: " & first & ", " & watcher.Session)
        Check(File.Exists(Path.Combine(Application.StartupPath, "logs", watcher.Session)), "created")
        watcher.StartStop_BTN.PerformClick()
    End Sub

End Class
