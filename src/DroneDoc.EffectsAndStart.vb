' Builds the list of processing steps shown for each clip in the file list, and starts or cancels
' rendering of the queued rows. ShowCorrectEffects reads a row's input frame rate (stored in
' thousandths, e.g. 25000 for 25 fps), its frame height and scan type, and the chosen output rate,
' then writes a comma-separated effect list into sub-item 11. Both methods treat sub-item 12 as
' the row status, and only READY or CANCELLED rows are recomputed or picked for rendering.
' START_BTN_Click shares the isrendering and abortme flags with the render code. When idle it
' launches one row; when busy it sets abortme, kills ffmpeg processes and marks rendering rows
' CANCELLED so a later click can pick them up again.
Imports System.IO
Imports System.Management
Imports MediaInfoDotNet

Partial Public Class DroneDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the effect text for one row from its own columns plus the current OUT_FPS and
    ''' INUTFPS_SET selections, so it must run again whenever those selections change; rows in any
    ''' other status keep their text untouched.
    ''' </summary>
    Public Sub ShowCorrectEffects(LVI As ListViewItem)
        ' Sub-item 6 converts implicitly to Integer. OUTFPS_INT starts at 0 and stays 0 when the
        ' status check fails or the OUT_FPS text matches no branch, which also skips the Velocity
        ' cleanup at the end.
        Dim INFPS_INT As Integer = LVI.SubItems(6).Text,
            OUTFPS_INT As Integer
        If LVI.SubItems(12).Text = "READY" Or LVI.SubItems(12).Text = "CANCELLED" Then
            ' Clearing first rebuilds the labels from scratch. Every append below adds ", " only
            ' when the text is already non-empty, so the first label never gets a leading
            ' separator.
            LVI.SubItems(11).Text = Nothing
            If Not CInt(LVI.SubItems(5).Text) = 1080 Then
                If Not LVI.SubItems(11).Text = Nothing Then
                    LVI.SubItems(11).Text += ", "
                End If
                LVI.SubItems(11).Text += "Resize"
            End If
            ' Inputs above 60000 (60 fps) always get Velocity, whatever INUTFPS_SET says.
            If INFPS_INT > 60000 Or INUTFPS_SET.SelectedIndex = 1 Then
                If Not LVI.SubItems(11).Text = Nothing Then
                    LVI.SubItems(11).Text += ", "
                End If
                LVI.SubItems(11).Text += "Velocity"
            End If
            ' Only sources marked "p" in sub-item 8 get Interlace, and only while one of the first
            ' three OUT_FPS entries is selected.
            If LVI.SubItems(8).Text.ToLower = "p" And OUT_FPS.SelectedIndex < 3 Then
                If Not LVI.SubItems(11).Text = Nothing Then
                    LVI.SubItems(11).Text += ", "
                End If
                LVI.SubItems(11).Text += "Interlace"
            End If
            If OUT_FPS.SelectedItem.ToString = "25i" Then
                OUTFPS_INT = 25000
                ' When the input already matches the output, Velocity is dropped, but only where
                ' it follows another label; the ", Velocity" pattern does not match when Velocity
                ' is the first entry.
                If INFPS_INT = OUTFPS_INT Then
                    LVI.SubItems(11).Text = Replace(LVI.SubItems(11).Text, ", Velocity", "")
                End If
                ' Sub-item 6 text is compared numerically here, so both 24000 and 23976 satisfy
                ' it. For example, 23976 ≤ 24000 yields "Pull-up 24>25" rather than Interpolate.
                If LVI.SubItems(6).Text <= 24000 Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Pull-up 24>25"
                Else
                    If OUTFPS_INT <> INFPS_INT Then
                        If Not LVI.SubItems(11).Text = Nothing Then
                            LVI.SubItems(11).Text += ", "
                        End If
                        LVI.SubItems(11).Text += "Interpolate"
                    End If
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "29.97i" Then
                OUTFPS_INT = 29970
                If INFPS_INT = OUTFPS_INT Then
                    LVI.SubItems(11).Text = Replace(LVI.SubItems(11).Text, ", Velocity", "")
                End If
                If OUTFPS_INT <> INFPS_INT Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Interpolate"
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "30i" Then
                OUTFPS_INT = 30000
                If INFPS_INT = OUTFPS_INT Then
                    LVI.SubItems(11).Text = Replace(LVI.SubItems(11).Text, ", Velocity", "")
                End If
                If OUTFPS_INT <> INFPS_INT Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Interpolate"
                End If

            ElseIf OUT_FPS.SelectedItem.ToString = "23.976p" Then
                ' 23.976 is held as 23980, so a 23976 input counts as slower than the target. This
                ' branch interpolates only when the output is below the input, so such a clip is
                ' not interpolated.
                OUTFPS_INT = 23980
                ' Only an input of exactly 25000 gets the pull-down label. Faster inputs are
                ' interpolated down, and slower ones get no frame-rate label.
                If LVI.SubItems(6).Text = 25000 Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Pull-down 25>23.976"
                Else
                    If OUTFPS_INT < INFPS_INT Then
                        If Not LVI.SubItems(11).Text = Nothing Then
                            LVI.SubItems(11).Text += ", "
                        End If
                        LVI.SubItems(11).Text += "Interpolate"
                    End If
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "24p" Then
                OUTFPS_INT = 24000
                If LVI.SubItems(6).Text = 25000 Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Pull-down 25>24"
                Else
                    If OUTFPS_INT < INFPS_INT Then
                        If Not LVI.SubItems(11).Text = Nothing Then
                            LVI.SubItems(11).Text += ", "
                        End If
                        LVI.SubItems(11).Text += "Interpolate"
                    End If
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "25p" Then
                OUTFPS_INT = 25000
                If LVI.SubItems(6).Text <= 24000 Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Pull-up 24>25"
                Else
                    ' For example, an input of 30000 differs from 25000 and gets Interpolate,
                    ' while an input of 25000 adds nothing.
                    If OUTFPS_INT <> INFPS_INT Then
                        If Not LVI.SubItems(11).Text = Nothing Then
                            LVI.SubItems(11).Text += ", "
                        End If
                        LVI.SubItems(11).Text += "Interpolate"
                    End If
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "29.97p" Then
                OUTFPS_INT = 29970
                ' From 29.97p onward, each target interpolates whenever the rates differ, in
                ' either direction.
                If OUTFPS_INT <> INFPS_INT Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Interpolate"
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "30p" Then
                OUTFPS_INT = 30000
                If OUTFPS_INT <> INFPS_INT Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Interpolate"
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "47.952p" Then
                OUTFPS_INT = 47952
                If OUTFPS_INT <> INFPS_INT Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Interpolate"
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "48p" Then
                OUTFPS_INT = 48000
                If OUTFPS_INT <> INFPS_INT Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Interpolate"
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "50p" Then
                OUTFPS_INT = 50000
                If OUTFPS_INT <> INFPS_INT Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Interpolate"
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "59.94p" Then
                OUTFPS_INT = 59940
                If OUTFPS_INT <> INFPS_INT Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Interpolate"
                End If
            ElseIf OUT_FPS.SelectedItem.ToString = "60p" Then
                OUTFPS_INT = 60000
                If OUTFPS_INT <> INFPS_INT Then
                    If Not LVI.SubItems(11).Text = Nothing Then
                        LVI.SubItems(11).Text += ", "
                    End If
                    LVI.SubItems(11).Text += "Interpolate"
                End If
            End If
        End If
        ' Keeps both Mod operations below away from a zero divisor.
        If OUTFPS_INT > 0 And INFPS_INT > 0 Then
            ' In VB, And binds tighter than Or, so this reads: (output is a multiple of input) Or
            ' (input is a multiple of output And INUTFPS_SET index is 1 And input ≤ 60000). For
            ' example, input 25000 and output 50000 give 50000 Mod 25000 = 0, so Velocity is
            ' removed regardless of INUTFPS_SET.
            If OUTFPS_INT Mod INFPS_INT = 0 Or INFPS_INT Mod OUTFPS_INT = 0 And INUTFPS_SET.SelectedIndex = 1 And INFPS_INT <= 60000 Then
                ' Removing "Velocity, " first handles Velocity at the start of a longer list; the
                ' following Replace then strips any remaining occurrence.
                If LVI.SubItems(11).Text.Contains("Velocity,") Then
                    LVI.SubItems(11).Text = Replace(LVI.SubItems(11).Text, "Velocity, ", "")
                End If

                LVI.SubItems(11).Text = Replace(LVI.SubItems(11).Text, "Velocity", "")

            End If

        End If
    End Sub
    ''' <summary>
    ''' Acts as a start/cancel toggle keyed on isrendering.
    ''' </summary>
    Private Sub START_BTN_Click(sender As Object, e As EventArgs) Handles START_BTN.Click
        Button5.Image = My.Resources.ico_menue
        Converter.Visible = True
        Settings_Global_PNL.Visible = False
        ' In Automode the output folder check is skipped.
        If Not Automode Then
            If Not FileIO.FileSystem.DirectoryExists(OutPath_TB.Text) Then
                MsgBox("Please chose a existing directory!", vbOKOnly, "Directory doesn't exist!")
                Exit Sub
            End If
        End If
        If Not isrendering Then
            If FileList.Items.Count > 0 Then
                ' Exit For means at most one row per click reaches RenderClip_R: the first row
                ' that is READY or CANCELLED.
                For Each lvi As ListViewItem In FileList.Items
                    If lvi.SubItems(12).Text = "READY" Or lvi.SubItems(12).Text = "CANCELLED" Then
                        If Not isrendering Then
                            ' abortme is reset before starting so that an earlier cancel does not
                            ' stop the new render.
                            abortme = False
                            RenderClip_R(lvi, CMDMode)
                            START_BTN.Image = My.Resources.ico_stop
                            Settings.Enabled = False
                            Exit For
                        End If
                    End If
                Next
            End If
        Else
            ' Nothing changes unless the user confirms with Yes.
            If MsgBox("Do really want to cancel the rendering process?", MsgBoxStyle.YesNo, "Cancel rendering?") = MsgBoxResult.Yes Then
                abortme = True
                START_BTN.Image = My.Resources.ico_start
                Settings.Enabled = True
                ' Kills every running process named ffmpeg returned by GetProcessesByName,
                ' regardless of which program started it.
                For Each prc As Process In System.Diagnostics.Process.GetProcessesByName("ffmpeg")
                    prc.Kill()
                Next
                For Each lvi As ListViewItem In FileList.Items
                    ' Any status containing "REND" becomes CANCELLED, which makes that row
                    ' eligible again on the next start click and for ShowCorrectEffects.
                    If lvi.SubItems(12).Text.Contains("REND") Then
                        lvi.SubItems(12).Text = "CANCELLED"
                    End If
                Next

            End If

        End If

    End Sub

End Class
