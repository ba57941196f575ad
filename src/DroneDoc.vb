' Declares the controls and instance state of a Windows Forms window, as the designer-generated
' part of a partial class. The WithEvents controls let methods of the class bind their events with
' Handles clauses. The plain fields hold user, license, process, version, frame-rate and
' frame-progress values. No field is initialized here, so strings start as Nothing, numbers at
' zero, booleans at False and DateTime at its minimum value.
Imports System.Net, System.Net.Sockets
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing.Text
Imports System.Object
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DroneDoc
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.

    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents OutPath_BTN As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents OutPath_TB As System.Windows.Forms.TextBox
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents P2I_LBL As System.Windows.Forms.Label
    Friend WithEvents P2I_CB As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Short names such as Label resolve through Imports System.Windows.Forms, so they are the same
    ''' types as the fully qualified declarations around them.
    ''' </summary>
    Friend WithEvents Label21 As Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows.Forms.Panel names the same type as System.Windows.Forms.Panel, so these panels
    ''' behave like the fully qualified ones.
    ''' </summary>
    Friend WithEvents MAIN_PNL As Windows.Forms.Panel
    Friend WithEvents Converter As Windows.Forms.Panel
    Friend WithEvents Settings_Global_PNL As Windows.Forms.Panel
    Friend WithEvents Label20 As Windows.Forms.Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents FilenameSuffix As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents PersnalFileSuffixCB As CheckBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label31 As Label
    Friend WithEvents ProjectNameTXT As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents ProjectNameCB As CheckBox
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label36 As Label
    Friend WithEvents TapeNameTXT As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents TapeNameCB As CheckBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label30 As Label
    Friend WithEvents DeleteOPATOM As CheckBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents INUTFPS_SET As ComboBox
    Friend WithEvents Label38 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents CMDTEST_GetInfos As ListBox
    Friend WithEvents WarningBTN As Button
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents FSW_OutDir As ColumnHeader
    Friend WithEvents FSW_Filename As ColumnHeader
    Friend WithEvents RQ_Total_Count As Label
    Friend WithEvents FinishedAt As ColumnHeader
    Friend WithEvents Label42 As Label
    Friend WithEvents WF_Status_TXT As Label
    Friend WithEvents ScrollDuringRender As CheckBox
    Friend WithEvents Label43 As Label
    Friend WithEvents PictureBox3 As PictureBox
    ''' <summary>
    ''' The full qualification is needed because Imports System.Threading and Imports
    ''' System.Windows.Forms both supply a Timer type, and a bare Timer would be ambiguous. This
    ''' timer raises Tick on the form's UI thread.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label48 As Label
    Friend WithEvents RQ_Error_Count As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents RQ_Done_Count As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents RQ_Waiting_Count As Label
    Friend WithEvents WFRF_LBL As Label
    Friend WithEvents Panel10 As Panel

    ''' <summary>
    ''' A Dim at class level declares a Private field, so the user fields from here on are visible
    ''' only inside this class.
    ''' </summary>
    Dim UserMail As String
    ''' <summary>
    ''' Until it is assigned, this holds DateTime.MinValue, so comparing it with the current date
    ''' treats the end as already past.
    ''' </summary>
    Dim UserLicenseEndAt As DateTime
    Dim UserPassword As String
    Dim UserErfahrenVia As String
    Dim UserSerials As String

    Dim TMP_NextCheckDate As String

    ''' <summary>
    ''' Visual Basic names are case-insensitive, so this public field shares its name with the InStr
    ''' function, and an unqualified instr inside the class refers to the field.
    ''' </summary>
    Public instr As String

    Dim hidden_MailAdress As String
    Dim hidden_EOL As String

    ''' <summary>
    ''' Both flags start False and CMDType starts at 0 until code assigns them.
    ''' </summary>
    Dim CMDWithoutBAT As Boolean
    Dim CMDWithBAT As Boolean
    Dim CMDType As Integer

    Dim TestProc As Process
    Dim warningMSG As String
    Dim NewVersion As String
    Dim NewUploadDate As String
    Dim Currentfileversion As String

    Public LFPassword As String

    Dim TMP_LTC_TRACKNO As String

    Dim Currentitem As ListViewItem
    Dim OutFPS As String
    Dim DobleOutFPS As String
    Dim FilenameFPS As String
    ''' <summary>
    ''' Holds a numeric frame rate next to the string forms in OutFPS, DobleOutFPS and FilenameFPS.
    ''' </summary>
    Dim OutFPS_DBL As Double
    Dim in_name As String
    Dim R_eye_Picture_Folder As String

    ''' <summary>
    ''' This is Long while the frame counts below are Integer, so an expression that combines them
    ''' is widened to Long.
    ''' </summary>
    Dim Prozent_Video2PNG_R As Long
    Dim TotalFrameCountR As Integer
    Dim CurrentFrame_R As Integer

End Class
