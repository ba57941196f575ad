' Whenever the form resizes or Label7 moves, widens the file list's first column to span from
' Label6's left edge to Label11's.
Partial Public Class DroneDoc
    Inherits System.Windows.Forms.Form

    Private Sub Label7_LocationChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged, Label7.LocationChanged
        If isSettingUp Then Return
        FileList.Columns.Item(0).Width = Label11.Left - Label6.Left
    End Sub

End Class
