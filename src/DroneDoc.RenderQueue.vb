' Drives a render queue shown in the FileList list view by reading each line of process output.
' Each line goes onto the Video2PNG_R log list on the UI thread and is then parsed by
' CheckV2I_CurrentLine_R. A line with the marker "FERTIG" closes the current item: it sets the
' status, writes the logs, may delete source files and starts the next READY item through
' RenderClip_R. A "frame=" line updates the item's progress percentage instead. State is shared
' through Currentitem, isrendering, abortme and CurrentFrame_R, so Currentitem has to refer to the
' clip being rendered before its output arrives; the rest of the file holds small option toggles
' and button handlers.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Imports MediaInfoDotNet
Imports System.ComponentModel
Imports System.Management
Imports Microsoft.VisualBasic.FileIO

Partial Public Class DroneDoc
    Inherits System.Windows.Forms.Form

#Region "Global variables Video2PNG_R"
    'Delegates for own Video2PNG_R
    Private Delegate Sub LogDelegate_LTC(message As String, addDateTime As Boolean)
    Private Delegate Sub LogDelegate_L(message As String, addDateTime As Boolean)
    ''' <summary>
    ''' AppendLogLine_R uses this delegate to call itself again on the thread that owns Video2PNG_R.
    ''' </summary>
    Private Delegate Sub LogDelegate_R(message As String, addDateTime As Boolean)
#End Region

    ''' <summary>
    ''' Reason 1 or 2 shows its message first; any other value closes silently. In every case the
    ''' start button and Settings are reset before the form closes.
    ''' </summary>
    Sub ExitProgram(reason As Integer)
        If reason = 1 Then
            MsgBox("Some necessary files are in use. The render process cannot be started!" & vbNewLine & "Please release the logo.png in the ddpro_tmp folder.", MsgBoxStyle.OkOnly, "Render failed!")
        ElseIf reason = 2 Then
            MsgBox("Some necessary files were modified. The render process cannot be started!" & vbNewLine & "You have to uninstall and re-install this software. DroneDoc Pro® will close now.", MsgBoxStyle.OkOnly, "Render failed!")
        End If
        START_BTN.Image = My.Resources.ico_start
        Settings.Enabled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' The timestamp is added only on the first call, because the marshalled call passes
    ''' addDateTime as False and so avoids a double prefix. Lines that are Nothing are dropped, such
    ''' as the null Data sent when the process output ends.
    ''' </summary>
    Private Sub AppendLogLine_R(message As String, Optional addDateTime As Boolean = False)
        If addDateTime Then message = Now.ToString & " - " & message
        With Video2PNG_R
            Try
                If .InvokeRequired Then
                    If message <> Nothing Then
                        .Invoke(
                        New LogDelegate_R(AddressOf AppendLogLine_R),
                        message, False
                    )
                    End If
                Else
                    If message <> Nothing Then
                        .Items.Add(message.ToString)
                        ' Setting SelectedIndex raises SelectedIndexChanged, which passes the
                        ' newest line to CheckV2I_CurrentLine_R. With ScrollDuringRender checked
                        ' the list is not scrolled and the line is passed on directly.
                        If ScrollDuringRender.Checked = False Then
                            .SelectedIndex = Video2PNG_R.Items.Count - 1
                            .TopIndex = Video2PNG_R.Items.Count - 1
                        Else
                            CheckV2I_CurrentLine_R(message)
                        End If
                    End If
                End If
            Catch ex As Exception
                If ScrollDuringRender.Checked = False Then
                    .SelectedIndex = Video2PNG_R.Items.Count - 1
                    .TopIndex = Video2PNG_R.Items.Count - 1
                End If
            End Try
        End With
    End Sub


    ''' <summary>
    ''' Runs on a worker thread for each output line and forwards it without a timestamp, so the
    ''' Invoke path in AppendLogLine_R is taken.
    ''' </summary>
    Private Sub Process_OutputDataReceived_R(sender As Object, e As DataReceivedEventArgs)
        AppendLogLine_R(e.Data, False)
    End Sub

    ''' <summary>
    ''' Always passes the last list entry, not the selected one, so clicking an older line re-checks
    ''' only the newest output.
    ''' </summary>
    Private Sub Video2PNG_R_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Video2PNG_R.SelectedIndexChanged
        If Video2PNG_R.Items.Count = 0 Then Exit Sub
        CheckV2I_CurrentLine_R(Video2PNG_R.Items(Video2PNG_R.Items.Count - 1))
    End Sub
    ''' <summary>
    ''' Makes two independent checks on the same line: first the completion marker, then progress.
    ''' After a completion that starts another item the method exits early. If no item is READY, the
    ''' line still reaches the "frame=" check.
    ''' </summary>
    Public Sub CheckV2I_CurrentLine_R(TheLine As String)
        If TheLine = Nothing Then Exit Sub
        If TheLine.Contains("FERTIG") Then
            ' The temporary conversion batch file is removed once per finished clip, and a failed
            ' delete is ignored.
            If FileSystem.FileExists(Application.UserAppDataPath & "\ffmpeg_conversion.bat") Then
                Try
                    FileSystem.DeleteFile(Application.UserAppDataPath & "\ffmpeg_conversion.bat")
                Catch ex As Exception

                End Try
            End If
            ' Settings errors are swallowed so the counter update never stops the queue.
            Try
                My.Settings.ConvertedClips += 1
                My.Settings.Save()
                My.Settings.Reload()
            Catch ex As Exception

            End Try

            ' The rendering flag is cleared before the abort check. An aborted run therefore ends
            ' as not rendering, with no status set and no next item started.
            isrendering = False
            If abortme = True Then
                START_BTN.Image = My.Resources.ico_start
                Settings.Enabled = True
                Exit Sub
            End If
            ' One timestamp serves both the list column and the log lines, so they match.
            Dim myDate As Date
            myDate = Now
            ' A missing output file, or one of less than 16 bytes, counts as a failed render.
            If Not FileSystem.FileExists(Currentitem.SubItems(13).Text) OrElse FileSystem.GetFileInfo(Currentitem.SubItems(13).Text).Length < 16 Then
                'render failed
                Currentitem.SubItems(12).Text = "FAILED"
                ' The column usage follows from this code: 0 is the file name, 1 its folder, 12
                ' the status, 13 the output path and 17 the finish time.
                Currentitem.BackColor = Color.Maroon
                Currentitem.SubItems(17).Text = Format(myDate, "dd.MM.yyyy HH:mm")
                If Automode = True Then
                    Filewatcher.Log.Items.Add("RENDER ERROR: file """ & Currentitem.SubItems(0).Text & """ conversion failed")
                    Filewatcher.Log.TopIndex = Filewatcher.Log.Items.Count - 1
                End If
                AppendTextfile(Application.StartupPath & "\logs", Filewatcher.Session, Format(myDate, "yyyy.MM.dd HH:mm:ss") & " | RENDER ERROR: file """ & Currentitem.SubItems(1).Text & "\" & Currentitem.SubItems(0).Text & """ ended with error.")
            Else
                'render was ok
                Currentitem.SubItems(12).Text = "DONE"
                Currentitem.SubItems(17).Text = Format(myDate, "dd.MM.yyyy HH:mm")
                If Automode = True Then
                    Filewatcher.Log.Items.Add("DONE: file """ & Currentitem.SubItems(0).Text & """ conversion finished")
                    Filewatcher.Log.TopIndex = Filewatcher.Log.Items.Count - 1
                End If
                AppendTextfile(Application.StartupPath & "\logs", Filewatcher.Session, Format(myDate, "yyyy.MM.dd HH:mm:ss") & " | DONE: file """ & Currentitem.SubItems(13).Text & """ conversion finished.")
                ' The source in the watch folder is deleted only in Automode with
                ' AutoDeleteINFiles, and only after a successful render. A failed delete is
                ' ignored and logs nothing.
                If Automode = True And AutoDeleteINFiles = True Then
                    Try
                        FileSystem.DeleteFile(Currentitem.SubItems(1).Text & "\" & Currentitem.SubItems(0).Text)
                        Filewatcher.Log.Items.Add("DELETE ORIGINAL: file """ & Currentitem.SubItems(0).Text & """ in watch folder has been deleted.")
                        Filewatcher.Log.TopIndex = Filewatcher.Log.Items.Count - 1
                        AppendTextfile(Application.StartupPath & "\logs", Filewatcher.Session, Format(Now, "yyyy.MM.dd HH:mm:ss") & " | DELETE ORIGINAL: file """ & Currentitem.SubItems(1).Text & "\" & Currentitem.SubItems(0).Text & """ in watch folder has been deleted.")
                    Catch ex As Exception

                    End Try
                End If
                Currentitem.BackColor = Color.FromArgb(52, 88, 65)

            End If
            ' Codec indices 9 and above take this branch after both success and failure. in_name
            ' has quote characters trimmed before it is used as a path.
            If Not CodecCB.SelectedIndex < 9 Then
                If DeleteOPATOM.Checked = True Then
                    ' Retries every 5 seconds until the file is deleted or no longer exists, at most
                    ' three times; a file that stays locked is left. This runs on the UI thread,
                    ' so the form does not respond during each wait.
                    Dim DeleteTries As Integer = 0
                    ' The wait also comes before the first attempt, so even a quick delete costs 5
                    ' seconds. Three failures cost 15 seconds.
                    Do
                        System.Threading.Thread.Sleep(5000)
                        Try
                            If FileSystem.FileExists(in_name.Trim(ControlChars.Quote)) Then
                                FileSystem.DeleteFile(in_name.Trim(ControlChars.Quote))
                            Else
                                Exit Do
                            End If
                            Exit Do
                        Catch ex As Exception
                            DeleteTries += 1
                        End Try
                    Loop While DeleteTries < 3
                End If
            End If
            ' Counters are refreshed before the next item is chosen. The first READY item in list
            ' order is started, and Exit Sub skips the progress parsing for this line.
            RefreshTheCounters()
            For Each itm As ListViewItem In FileList.Items
                If itm.SubItems(12).Text = "READY" Then
                    RenderClip_R(itm, CMDMode)
                    Exit Sub
                End If
            Next
            ' No READY item is left, so the controls return to their idle state.
            START_BTN.Image = My.Resources.ico_start
            Settings.Enabled = True
        End If

        ' For "frame=  250 fps= 50", the split at "frame=" keeps "  250 fps= 50". The split at
        ' "fps=" then keeps "  250 ", which trims to 250.
        If TheLine.ToLower.Contains("frame=") Then
            Dim topArray() As String = Split(TheLine, "frame=")
            Dim botArray() As String = Split(topArray(1), "fps=")
            Dim zahlframe As String = botArray(0).TrimStart(" ").TrimEnd(" ")
            CurrentFrame_R = CType(zahlframe, Integer)
            ' For slow motion, pull-down or INUTFPS_SET index 1, output frames are compared
            ' straight with the total in column 14. For example, 250 of 1000 shows 25.00%.
            If Currentitem.SubItems(11).Text.Contains("Slow Mo.") = True Or Currentitem.SubItems(11).Text.Contains("Pull") = True Or INUTFPS_SET.SelectedIndex = 1 Then
                Dim prozent As Double = (100 / CType(Currentitem.SubItems(14).Text, Integer)) * CurrentFrame_R
                ' A value above 100 leaves the status text unchanged.
                If Not prozent > 100 Then

                    Currentitem.SubItems(12).Text = "REND.." & Format(prozent, "#0.00") & "%"
                    Currentitem.BackColor = Color.FromArgb(62, 68, 105)
                    Currentitem.EnsureVisible()
                End If
            Else
                ' Otherwise frames are scaled by column 6 divided by 1000 and by OutFPS_DBL. For
                ' example, total 1000, frame 250, column 6 25000 and OutFPS_DBL 50 give 0.1 × 250
                ' × 25 / 50 = 12.5%.
                Dim prozent As Double = (100 / CType(Currentitem.SubItems(14).Text, Integer)) * CurrentFrame_R * (CType(Currentitem.SubItems(6).Text, Integer) / 1000) / OutFPS_DBL
                If Not prozent > 100 Then
                    ' For a column 8 value starting with "p" or "i" and an OUT_FPS index below 3,
                    ' the percentage is doubled after the range check. The 12.5% example then
                    ' shows 25.00%.
                    If Currentitem.SubItems(8).Text.StartsWith("p") And OUT_FPS.SelectedIndex < 3 Then
                        prozent = prozent * 2
                    ElseIf Currentitem.SubItems(8).Text.StartsWith("i") And OUT_FPS.SelectedIndex < 3 Then
                        prozent = prozent * 2
                    End If
                    Currentitem.SubItems(12).Text = "REND.." & Format(prozent, "#0.00") & "%"
                    Currentitem.BackColor = Color.FromArgb(62, 68, 105)
                    Currentitem.EnsureVisible()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only READY, DONE, I/O ERROR and FAILED are counted in groups. Rows showing "REND.." or any
    ''' other status add to the total only.
    ''' </summary>
    Sub RefreshTheCounters()
        Dim all As Integer = FileList.Items.Count
        Dim rdy As Integer = 0
        Dim done As Integer = 0
        Dim err As Integer = 0
        For Each itm As ListViewItem In FileList.Items
            If itm.SubItems(12).Text = "READY" Then
                rdy += 1
            ElseIf itm.SubItems(12).Text = "DONE" Then
                done += 1
            ElseIf itm.SubItems(12).Text = "I/O ERROR" Or itm.SubItems(12).Text = "FAILED" Then
                err += 1
            End If
        Next
        ' The integer counts are converted to text when assigned.
        RQ_Total_Count.Text = all
        RQ_Waiting_Count.Text = rdy
        RQ_Done_Count.Text = done
        RQ_Error_Count.Text = err
    End Sub

    ''' <summary>
    ''' Selected clips are removed only after confirmation, whatever their status.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MsgBox("Do you really want to remove the selected clips from queue?", vbYesNo, "Remove selection from queue?") = MsgBoxResult.Yes Then
            For Each rct As ListViewItem In FileList.SelectedItems
                rct.Remove()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Disables this form while the activation form is shown.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        OnlineActivation.Show()
        Me.Enabled = False
    End Sub

    Private Sub FileList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FileList.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Only DONE rows open Explorer with the output file in column 13 selected. Errors, such as no
    ''' focused item, are ignored.
    ''' </summary>
    Private Sub FileList_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles FileList.MouseDoubleClick
        Try
            If FileList.FocusedItem.SubItems(12).Text = "DONE" Then
                System.Diagnostics.Process.Start("explorer.exe", "/select," & FileList.FocusedItem.SubItems(13).Text)
            Else
                'not ready
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        MsgBox("DRONEDOC PRO®, version " & My.Application.Info.Version.ToString() & vbNewLine & vbNewLine &
               "© 2019-" & Format(Now, "yyyy") & " NORTHWIND STUDIO, Alex Sample (programmer, gui designer)" & vbNewLine &
               "The DRONEDOC PRO® word and design mark is a registered trademark registered by Alex Sample." & vbNewLine & vbNewLine &
               "DroneDoc Pro® is a graphical user interface" & vbNewLine &
               "that allows you to use the command-line tools" & vbNewLine &
               "which comes with the installer, without any command typing skills." & vbNewLine &
               "The calculation of effects and all the parameters that were used in" & vbNewLine &
               "this software were extensively tested with special know-how that is worthy of protection." & vbNewLine & vbNewLine &
               "The software uses FFMPEG (licensed under GNU Lesser General Public License (LGPL) version 3) for encoding, LTCdump (licensed under GNU Lesser General Public License (LGPL) version 3) for reading Audio-TC (LTC) and bmxtranswrap (licensed under The 3-Clause BSD License) for rewrapping MXF OP-1a to MXF OP-Atomand also for rewrapping MXF OP-1a with the German broadcast standard profile ARD-ZDF-HDF02a." & vbNewLine & vbNewLine &
               "My personal effort with this tool is the month-long research of the commands with all the back-testings. You can render without buying a serial number (watermarked). If you want to have full access, you have to buy serial number at https://www.shop.example")
    End Sub

    ''' <summary>
    ''' Starts the updater executable from the program's startup folder.
    ''' </summary>
    Private Sub UpdateBTN_Click(sender As Object, e As EventArgs) Handles UpdateBTN.Click
        System.Diagnostics.Process.Start(Application.StartupPath & "\DroneDocProUpdater.exe")
    End Sub
    ''' <summary>
    ''' After the dialog, a path that does not exist is cleared, even one kept from before a cancel.
    ''' The TextChanged handler then saves the value.
    ''' </summary>
    Private Sub OutPath_BTN_Click(sender As Object, e As EventArgs) Handles OutPath_BTN.Click
        If FBD1.ShowDialog = DialogResult.OK Then
            OutPath_TB.Text = FBD1.SelectedPath.ToString
        End If
        If Not FileSystem.DirectoryExists(OutPath_TB.Text) Then OutPath_TB.Text = Nothing
    End Sub

    ''' <summary>
    ''' Every change, including each keystroke, is written to the settings at once.
    ''' </summary>
    Private Sub OutPath_TB_TextChanged(sender As Object, e As EventArgs) Handles OutPath_TB.TextChanged
        My.Settings.OutputFolder = OutPath_TB.Text
        SaveReloadMySetting()
    End Sub

    ''' <summary>
    ''' Same toggle pattern as the other option boxes: the switch image, the enabled state and the
    ''' colour of the linked text box follow the check state.
    ''' </summary>
    Private Sub PersnalFileSuffixCB_CheckedChanged(sender As Object, e As EventArgs) Handles PersnalFileSuffixCB.CheckedChanged
        If PersnalFileSuffixCB.Checked = True Then
            PersnalFileSuffixCB.Image = My.Resources.ico_ON
            FilenameSuffix.Enabled = True
            FilenameSuffix.BackColor = Color.FromArgb(70, 70, 80)
            FilenameSuffix.Focus()
        Else
            PersnalFileSuffixCB.Image = My.Resources.ico_OFF
            FilenameSuffix.Enabled = False
            FilenameSuffix.BackColor = Color.FromArgb(60, 60, 64)
        End If
    End Sub

    ''' <summary>
    ''' Swaps the converter panel and the global settings panel, and the button icon shows the way
    ''' back.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If Converter.Visible = True Then
            Button5.Image = My.Resources.ico_goBack
            Settings_Global_PNL.Visible = True
            Converter.Visible = False
        ElseIf Converter.Visible = False Then
            Button5.Image = My.Resources.ico_menue
            Converter.Visible = True
            Settings_Global_PNL.Visible = False
        End If
    End Sub

    Private Sub ProjectNameCB_CheckedChanged(sender As Object, e As EventArgs) Handles ProjectNameCB.CheckedChanged
        If ProjectNameCB.Checked = True Then
            ProjectNameCB.Image = My.Resources.ico_ON
            ProjectNameTXT.Enabled = True
            ProjectNameTXT.BackColor = Color.FromArgb(70, 70, 80)
            ProjectNameTXT.Focus()
        Else
            ProjectNameCB.Image = My.Resources.ico_OFF
            ProjectNameTXT.Enabled = False
            ProjectNameTXT.BackColor = Color.FromArgb(60, 60, 64)
        End If
    End Sub

    Private Sub TapeNameCB_CheckedChanged(sender As Object, e As EventArgs) Handles TapeNameCB.CheckedChanged
        If TapeNameCB.Checked = True Then
            TapeNameCB.Image = My.Resources.ico_ON
            TapeNameTXT.Enabled = True
            TapeNameTXT.BackColor = Color.FromArgb(70, 70, 80)
            TapeNameTXT.Focus()
        Else
            TapeNameCB.Image = My.Resources.ico_OFF
            TapeNameTXT.Enabled = False
            TapeNameTXT.BackColor = Color.FromArgb(60, 60, 64)
        End If
    End Sub

    Private Sub DeleteOPATOM_CheckedChanged(sender As Object, e As EventArgs) Handles DeleteOPATOM.CheckedChanged
        If DeleteOPATOM.Checked = True Then
            DeleteOPATOM.Image = My.Resources.ico_ON
        Else
            DeleteOPATOM.Image = My.Resources.ico_OFF
        End If
    End Sub

    ''' <summary>
    ''' Clicking this label has the same effect as the panel switch button.
    ''' </summary>
    Private Sub Label29_Click(sender As Object, e As EventArgs) Handles Label29.Click
        Button5.PerformClick()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Filewatcher.Show()
    End Sub

    ''' <summary>
    ''' Hides the Filewatcher tray icon when it is open, so the icon is not left in the notification
    ''' area after exit.
    ''' </summary>
    Private Sub DroneDoc_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Application.OpenForms().OfType(Of Filewatcher).Any Then
            Filewatcher.NotifyIcon1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only the image changes here. AppendLogLine_R reads the checked state for each new log line.
    ''' </summary>
    Private Sub ScrollDuringRender_CheckedChanged(sender As Object, e As EventArgs) Handles ScrollDuringRender.CheckedChanged
        If ScrollDuringRender.Checked = True Then
            ScrollDuringRender.Image = My.Resources.ico_ON
        Else
            ScrollDuringRender.Image = My.Resources.ico_OFF
        End If
    End Sub


End Class
