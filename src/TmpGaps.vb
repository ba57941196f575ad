Public Class Filewatcher
    Inherits System.Windows.Forms.Form
    Public FilesList As New ListView, Log As New ListBox, WatchFolder_TB As New TextBox, WatchFolderOut_TB As New TextBox, NotifyIcon1 As New NotifyIcon, Session As String
End Class
