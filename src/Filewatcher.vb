Imports System.IO

''' <summary>
''' The watch folder: clips that appear in the in folder (or a sub-folder) are imported and rendered
''' by DroneDoc without a click, into the out folder with the same sub-folder.
''' </summary>
Public Class Filewatcher

    ''' <summary>The log file of this watching session, under Application.StartupPath\logs.</summary>
    Public Session As String

    ' The size each new clip had at the last tick: a clip counts as complete once it stops growing.
    Dim SeenSizes As New Dictionary(Of String, Long)

    Private Sub Filewatcher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.DroneDoc_Logo256
        NotifyIcon1.Icon = My.Resources.DroneDoc_Logo256
        WatchFolder_TB.Text = My.Settings.WatchFolderIN
        WatchFolderOut_TB.Text = My.Settings.WatchFolderOUT
    End Sub

    Private Sub WatchFolder_BTN_Click(sender As Object, e As EventArgs) Handles WatchFolder_BTN.Click, WatchFolderOut_BTN.Click
        If FBD1.ShowDialog = DialogResult.OK Then
            If sender Is WatchFolder_BTN Then
                WatchFolder_TB.Text = FBD1.SelectedPath
                My.Settings.WatchFolderIN = FBD1.SelectedPath
            Else
                WatchFolderOut_TB.Text = FBD1.SelectedPath
                My.Settings.WatchFolderOUT = FBD1.SelectedPath
            End If
            DroneDoc.SaveReloadMySetting()
            DroneDoc.PictureBox3.Visible = My.Settings.WatchFolderIN <> "" And My.Settings.WatchFolderOUT <> ""
            DroneDoc.Label43.Visible = DroneDoc.PictureBox3.Visible
        End If
    End Sub

    Private Sub DeleteOriginals_CB_CheckedChanged(sender As Object, e As EventArgs) Handles DeleteOriginals_CB.CheckedChanged
        DroneDoc.AutoDeleteINFiles = DeleteOriginals_CB.Checked
    End Sub

    Private Sub StartStop_BTN_Click(sender As Object, e As EventArgs) Handles StartStop_BTN.Click
        If WatchTimer.Enabled Then
            WatchTimer.Enabled = False
            DroneDoc.Automode = False
            NotifyIcon1.Visible = False
            StartStop_BTN.Text = "START"
            AddLog("WATCHING STOPPED")
            Exit Sub
        End If
        If Not Directory.Exists(WatchFolder_TB.Text) Or Not Directory.Exists(WatchFolderOut_TB.Text) Then
            MsgBox("Please chose an existing watch folder and output folder!", vbOKOnly, "Directory doesn't exist!")
            Exit Sub
        End If
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "logs"))
        Dim LogFile As String = MMFunctions.GetFreeOutputFilename(Path.Combine(Application.StartupPath, "logs", "watchfolder_" & Format(Now, "yyyy-MM-dd_HH-mm")), ".log")
        Session = LogFile.Substring(LogFile.LastIndexOf("\") + 1)
        DroneDoc.Automode = True
        DroneDoc.AutoDeleteINFiles = DeleteOriginals_CB.Checked
        NotifyIcon1.Visible = True
        StartStop_BTN.Text = "STOP"
        AddLog("WATCHING: " & WatchFolder_TB.Text & " > " & WatchFolderOut_TB.Text)
        WatchTimer.Enabled = True
    End Sub

    ''' <summary>Adds a line to the Log list and to the session's log file.</summary>
    Public Sub AddLog(Line As String)
        Log.Items.Add(Line)
        Log.TopIndex = Log.Items.Count - 1
        MMFunctions.AppendTextfile(Application.StartupPath & "\logs", Session, Format(Now, "yyyy.MM.dd HH:mm:ss") & " | " & Line)
    End Sub

    ''' <summary>
    ''' Each second: complete new clips go to the queue and to DroneDoc's import, the status of queued
    ''' clips follows their row in DroneDoc, and a READY row is rendered when nothing renders.
    ''' </summary>
    Private Sub WatchTimer_Tick(sender As Object, e As EventArgs) Handles WatchTimer.Tick
        Dim NewClips As New List(Of String)
        For Each Clip In Directory.GetFiles(WatchFolder_TB.Text, "*", SearchOption.AllDirectories)
            Dim FullPath As String = Path.GetDirectoryName(Clip) & "\" & Path.GetFileName(Clip)
            If Not {".mp4", ".mov", ".mxf", ".avi", ".mkv", ".mts", ".m2v", ".mpg", ".h264"}.Contains(Path.GetExtension(Clip).ToLower) Then Continue For
            If FilesList.Items.Cast(Of ListViewItem).Any(Function(row) row.SubItems(1).Text = FullPath) Then Continue For
            Dim Size As Long = New FileInfo(Clip).Length
            If Size > 0 And SeenSizes.ContainsKey(Clip) AndAlso SeenSizes(Clip) = Size And DroneDoc.NewInFiles.Items.Count = 0 Then
                FilesList.Items.Add(New ListViewItem({Path.GetFileName(Clip), FullPath, "IN QUEUE"}))
                AddLog("IN QUEUE: file """ & FullPath & """")
                NewClips.Add(Clip)
            End If
            SeenSizes(Clip) = Size
        Next
        If NewClips.Count > 0 Then DroneDoc.GetAllFiles(NewClips.ToArray)
        For Each Queued As ListViewItem In FilesList.Items
            If Queued.SubItems(2).Text <> "IN QUEUE" Then Continue For
            For Each Row As ListViewItem In DroneDoc.FileList.Items
                If Row.SubItems(1).Text & "\" & Row.SubItems(0).Text = Queued.SubItems(1).Text And {"DONE", "FAILED", "I/O ERROR"}.Contains(Row.SubItems(12).Text) Then
                    Queued.SubItems(2).Text = Row.SubItems(12).Text
                    Queued.BackColor = If(Row.SubItems(12).Text = "DONE", Color.FromArgb(52, 88, 65), Color.Maroon)
                End If
            Next
        Next
        ' The settings panel is disabled while DroneDoc renders.
        If DroneDoc.Settings.Enabled And DroneDoc.NewInFiles.Items.Count = 0 And DroneDoc.FileList.Items.Cast(Of ListViewItem).Any(Function(row) row.SubItems(12).Text = "READY") Then
            DroneDoc.START_BTN.PerformClick()
        End If
    End Sub

    Private Sub Filewatcher_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The window only hides, so that watching goes on and DroneDoc keeps its lists.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
