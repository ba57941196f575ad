<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Filewatcher
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.WatchFolder_TB = New System.Windows.Forms.TextBox()
        Me.WatchFolder_BTN = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.WatchFolderOut_TB = New System.Windows.Forms.TextBox()
        Me.WatchFolderOut_BTN = New System.Windows.Forms.Button()
        Me.DeleteOriginals_CB = New System.Windows.Forms.CheckBox()
        Me.StartStop_BTN = New System.Windows.Forms.Button()
        Me.FilesList = New System.Windows.Forms.ListView()
        Me.FileNameColumn = New System.Windows.Forms.ColumnHeader()
        Me.FullPathColumn = New System.Windows.Forms.ColumnHeader()
        Me.StatusColumn = New System.Windows.Forms.ColumnHeader()
        Me.Log = New System.Windows.Forms.ListBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.WatchTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "WATCH FOLDER (IN):"
        '
        'WatchFolder_TB
        '
        Me.WatchFolder_TB.Location = New System.Drawing.Point(160, 12)
        Me.WatchFolder_TB.Name = "WatchFolder_TB"
        Me.WatchFolder_TB.ReadOnly = True
        Me.WatchFolder_TB.Size = New System.Drawing.Size(520, 20)
        '
        'WatchFolder_BTN
        '
        Me.WatchFolder_BTN.Location = New System.Drawing.Point(690, 10)
        Me.WatchFolder_BTN.Name = "WatchFolder_BTN"
        Me.WatchFolder_BTN.Size = New System.Drawing.Size(90, 24)
        Me.WatchFolder_BTN.Text = "SELECT..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "OUTPUT FOLDER (OUT):"
        '
        'WatchFolderOut_TB
        '
        Me.WatchFolderOut_TB.Location = New System.Drawing.Point(160, 42)
        Me.WatchFolderOut_TB.Name = "WatchFolderOut_TB"
        Me.WatchFolderOut_TB.ReadOnly = True
        Me.WatchFolderOut_TB.Size = New System.Drawing.Size(520, 20)
        '
        'WatchFolderOut_BTN
        '
        Me.WatchFolderOut_BTN.Location = New System.Drawing.Point(690, 40)
        Me.WatchFolderOut_BTN.Name = "WatchFolderOut_BTN"
        Me.WatchFolderOut_BTN.Size = New System.Drawing.Size(90, 24)
        Me.WatchFolderOut_BTN.Text = "SELECT..."
        '
        'DeleteOriginals_CB
        '
        Me.DeleteOriginals_CB.AutoSize = True
        Me.DeleteOriginals_CB.Location = New System.Drawing.Point(160, 72)
        Me.DeleteOriginals_CB.Name = "DeleteOriginals_CB"
        Me.DeleteOriginals_CB.Text = "Delete the original after a successful render"
        '
        'StartStop_BTN
        '
        Me.StartStop_BTN.Location = New System.Drawing.Point(690, 70)
        Me.StartStop_BTN.Name = "StartStop_BTN"
        Me.StartStop_BTN.Size = New System.Drawing.Size(90, 24)
        Me.StartStop_BTN.Text = "START"
        '
        'FilesList
        '
        Me.FilesList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FileNameColumn, Me.FullPathColumn, Me.StatusColumn})
        Me.FilesList.FullRowSelect = True
        Me.FilesList.Location = New System.Drawing.Point(12, 104)
        Me.FilesList.Name = "FilesList"
        Me.FilesList.Size = New System.Drawing.Size(768, 200)
        Me.FilesList.View = System.Windows.Forms.View.Details
        Me.FileNameColumn.Text = "File Name"
        Me.FileNameColumn.Width = 200
        Me.FullPathColumn.Text = "Path"
        Me.FullPathColumn.Width = 440
        Me.StatusColumn.Text = "Status"
        Me.StatusColumn.Width = 100
        '
        'Log
        '
        Me.Log.HorizontalScrollbar = True
        Me.Log.Location = New System.Drawing.Point(12, 314)
        Me.Log.Name = "Log"
        Me.Log.Size = New System.Drawing.Size(768, 134)
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "DroneDoc Pro watch folder"
        '
        'WatchTimer
        '
        Me.WatchTimer.Interval = 1000
        '
        'Filewatcher
        '
        Me.ClientSize = New System.Drawing.Size(792, 460)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.WatchFolder_TB)
        Me.Controls.Add(Me.WatchFolder_BTN)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.WatchFolderOut_TB)
        Me.Controls.Add(Me.WatchFolderOut_BTN)
        Me.Controls.Add(Me.DeleteOriginals_CB)
        Me.Controls.Add(Me.StartStop_BTN)
        Me.Controls.Add(Me.FilesList)
        Me.Controls.Add(Me.Log)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Filewatcher"
        Me.Text = "DroneDoc Pro - Watch Folder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents WatchFolder_TB As System.Windows.Forms.TextBox
    Friend WithEvents WatchFolder_BTN As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents WatchFolderOut_TB As System.Windows.Forms.TextBox
    Friend WithEvents WatchFolderOut_BTN As System.Windows.Forms.Button
    Friend WithEvents DeleteOriginals_CB As System.Windows.Forms.CheckBox
    Friend WithEvents StartStop_BTN As System.Windows.Forms.Button
    Friend WithEvents FilesList As System.Windows.Forms.ListView
    Friend WithEvents FileNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FullPathColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents Log As System.Windows.Forms.ListBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents WatchTimer As System.Windows.Forms.Timer
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
End Class
