' Holds the form's state: user account counters, mode flags, per-clip timecode and video stream
' values, and a constructor that builds the controls before forcing native handles for four hidden
' log lists.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class DroneDoc

    Inherits System.Windows.Forms.Form

    Public PingTestHost As String = "Was4qtyeBAYfc2Oi3jQkgA=="
    Public HHTPAuth_LoadUser As String = "5e9RX5ehEJ4dqpAmL56svoFjd2AYJPVyJ8ygBm9MQ50iV38Gw5wvTCVvnWKa/JD9+vkMdIU/bVLM9uPBFqN8ZQxg8aXiiDmZxM8S2Mu2zB5="
    Dim UserID As Integer = 0
    Dim UserActive As Boolean = False
    Dim UserPCsMax As Integer = 3
    Dim UserPCsInUse As Integer = 0
    Dim RenderedClips As Integer = 0
    Dim Activation As Date = Now
    ''' <summary>
    ''' Activation and NextCheckTime both start at the moment the form instance is created.
    ''' </summary>
    Public NextCheckTime As Date = Now
    Dim HardwareId2 As String = ""
    Public Automode As Boolean = False
    Public AutoDeleteINFiles As Boolean = False
    Public instr2 As String = "YOUR_ENCRYPTION_KEY"
    Dim isDEMO As Boolean = True
    Dim isSettingUp As Boolean = True
    Private CMDMode As Integer = -1
    ''' <summary>
    ''' A new random Guid is generated for each form instance.
    ''' </summary>
    Private guid As Guid = System.Guid.NewGuid()


    Dim TMP_Itemcount As Integer = 0
    Dim TMP_LTC As String = ""
    Private LTC_detected As Boolean = False
    ''' <summary>
    ''' TMP_TC starts as an all-zero timecode in hours:minutes:seconds:frames layout.
    ''' </summary>
    Dim TMP_TC As String = "00:00:00:00"
    Dim TMP_FPS As Integer = 0
    Dim TMP_Width As Integer = 0
    Dim TMP_Height As Integer = 0
    Dim TMP_Interlaced As Integer = -1
    Dim isfirstVStreamInfo As Boolean = True

    Dim is_FIRST_LTC As Boolean = True
    Dim firstLTC_Fertig As Boolean = True

    Dim counterLTC As Integer = 1

    Public tmp_xmp As Boolean = False

    Dim abortme As Boolean = False

    Dim isrendering As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the list boxes the loop touches.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The hidden log lists get their handles here, so that under Mono too (where InvokeRequired
        ' does not ask the parent form) the process output is handed to this thread.
        For Each LogList As ListBox In {CMDTEST_GetInfos, LB_GetInfos, ReadAudioTC_LB, Video2PNG_R}
            ' Reading Handle forces creation of the native window handle; the string is thrown
            ' away because only that side effect matters.
            LogList.Handle.ToString()
        Next
    End Sub

End Class
