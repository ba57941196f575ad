Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OnlineActivation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared WithEvents so that Handles clauses can bind to it. Assigning
    ''' a different control to one of these fields moves its handlers to the new instance and
    ''' detaches them from the old one.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    ''' <summary>
    ''' Each control field holds Nothing until something assigns it a control, and because the
    ''' fields are Friend, any code in the same assembly can read or replace them, not just this
    ''' form.
    ''' </summary>
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents MAIN As Panel
    Friend WithEvents Login As Panel
    Friend WithEvents LoginBTN As Button
    Friend WithEvents Panel3 As Panel
    ''' <summary>
    ''' PW is an ordinary TextBox, so its Text is a String that is empty rather than Nothing when
    ''' nothing has been typed.
    ''' </summary>
    Friend WithEvents PW As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents SignIn_MailAdress As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ForgotPassword_BTN As Label
    ''' <summary>
    ''' ToolTip1 is a component rather than a control, so the form does not list it in its Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents SetNewPassword_BTN As Label
    Friend WithEvents NewPassword As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel5 As Panel
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Deactivation As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents IAMOFFLINE As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Act_MePCIcon As PictureBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents ThisMachineStatus As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents ThisMachineNextCheckDate As Label
    Friend WithEvents ThisPCName As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label21 As Label
    ''' <summary>
    ''' Declaring ColumnHeader1 and ColumnHeader2 next to OtherMachinesLV does not link them; a
    ''' header belongs to a ListView only once it is added to that ListView's Columns collection.
    ''' </summary>
    Friend WithEvents OtherMachinesLV As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    ''' <summary>
    ''' A ListView can show images from ImageList1 by index or key only after that ListView's
    ''' SmallImageList or LargeImageList property points at it.
    ''' </summary>
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Label20 As Label
    Friend WithEvents TMP_Activations_LV As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents Timer1 As Timer
    Friend WithEvents TopBar As Panel
    Friend WithEvents SignedIn_SettingsPNL As Panel
    ''' <summary>
    ''' When AutoCheck is on, checking one RadioButton clears only the others in the same parent
    ''' container, so this pair excludes each other only if both sit in one panel.
    ''' </summary>
    Friend WithEvents LOGIN__ActivateFirst_BTN As RadioButton
    Friend WithEvents LOGIN__SignIn As RadioButton
    Friend WithEvents FirstActiv_S2 As Panel
    Friend WithEvents ActP2_Error As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Panel11 As Panel
    ''' <summary>
    ''' Act_PW1 and Act_PW2 are two independent TextBoxes, so any match between their texts has to
    ''' be checked by code.
    ''' </summary>
    Friend WithEvents Act_PW1 As TextBox
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Act_PW2 As TextBox
    Friend WithEvents Act_ConfirmBTN As Button
    Friend WithEvents FirstActiv_S1 As Panel
    Friend WithEvents ActP1_Error As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents FistAct_Mail As TextBox
    Friend WithEvents Panel10 As Panel
    Friend WithEvents FirstAct_Serial As TextBox
    Friend WithEvents FirstAct_NextBTN As Button
    Friend WithEvents Act_CancelBTN As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents Activated_Options As Panel
    Friend WithEvents Activations_RB As RadioButton
    Friend WithEvents StatusAndLicenses_RB As RadioButton
    Friend WithEvents SERIALS As Panel
    ''' <summary>
    ''' SerialLV gets its columns only through whatever adds ColumnHeader9 and ColumnHeader10 to its
    ''' Columns collection.
    ''' </summary>
    Friend WithEvents SerialLV As ListView
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents Label26 As Label
    Friend WithEvents Panel13 As Panel
    Friend WithEvents ValidUntil As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents DowgradeIn As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Label22 As Label
    Friend WithEvents SerialAddNow_BTN As Button
    Friend WithEvents Label31 As Label
    Friend WithEvents Panel14 As Panel
    Friend WithEvents SerialAdd As TextBox
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents PCsInUnse_LBL As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents OffLicRequest As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents OriginOfKnowAboutIt As Label
    ''' <summary>
    ''' While no entry is chosen, FindUs_CB reports SelectedIndex -1 and SelectedItem Nothing, so
    ''' code reading the choice must handle that case.
    ''' </summary>
    Friend WithEvents FindUs_CB As ComboBox
    Friend WithEvents OffLicRequest2 As Label
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents PermanentLic As Panel
    Friend WithEvents permanent_is_activated As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Panel16 As Panel
    Friend WithEvents Permanent_Serial As TextBox
    Friend WithEvents Button2 As Button

    ''' <summary>
    ''' These settings are public fields that any holder of the form can overwrite at any time.
    ''' Until a caller assigns them, the String fields hold Nothing, not an empty string.
    ''' </summary>
    Public DemoVersion As String

    ''' <summary>
    ''' UserMail holds Nothing until assigned, so UserMail.Length throws a NullReferenceException
    ''' while Len(UserMail) returns 0.
    ''' </summary>
    Public UserMail As String
    ''' <summary>
    ''' UserID, UserPCsMax and UserPCsInUse all start at 0. With both counts at 0, any comparison of
    ''' machines in use against the maximum sees the limit as already reached.
    ''' </summary>
    Public UserID As Integer
    ''' <summary>
    ''' UserActive is a Boolean that starts False, so an unset account reads as inactive.
    ''' </summary>
    Public UserActive As Boolean
    ''' <summary>
    ''' An unassigned Date holds Date.MinValue (1 January 0001), so an unset end date compares
    ''' earlier than every real date.
    ''' </summary>
    Public UserLicenseEndAt As Date
    ''' <summary>
    ''' UserPassword is a public String, readable by any code that holds a reference to the form.
    ''' </summary>
    Public UserPassword As String
    ''' <summary>
    ''' UserErfahrenVia starts as Nothing like the other String settings, so code must handle an
    ''' unset value.
    ''' </summary>
    Public UserErfahrenVia As String
    ''' <summary>
    ''' UserSerials is a single String rather than a collection, so any list of serials it holds has
    ''' to be joined into it and split back out by the code that uses it.
    ''' </summary>
    Public UserSerials As String

    ''' <summary>
    ''' Dim at class level declares a Private field, so tmp_mail and tmp_PW are shared by every
    ''' method of this partial class across all its files and keep their values between calls.
    ''' </summary>
    Dim tmp_mail As String
    Dim tmp_PW As String
    ''' <summary>
    ''' tmp_AmountTotal starts at 0, and with Visual Basic's default integer overflow checks, adding
    ''' past 2,147,483,647 throws an OverflowException instead of wrapping around.
    ''' </summary>
    Dim tmp_AmountTotal As Integer

End Class
