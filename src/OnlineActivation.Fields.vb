' Declares the state of the activation form (the key text, an AES-encrypted hardware ID, a
' decrypted connection string, the license flag, PC counts and timestamps), plus its constructor
' and disposal.
Imports System.ComponentModel
Imports System.Security.Cryptography

Imports System.Data.SqlClient

Imports System.Management

Partial Public Class OnlineActivation
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Public instr As String = "YOUR_ENCRYPTION_KEY"
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body, so instr is already
    ''' set when it is used here and on the next line.
    ''' </summary>
    Public HardwareId As String = DDocCrypt.AESCrypter.AES_Encrypt(Get_HWID(), instr)
    Public conString As String = DDocCrypt.AESCrypter.AES_Decrypt("", instr)
    Public PingTestHost As String = "Was4qtyeBAYfc2Oi3jQkgA=="
    Public SecndKey As String = "Lb6zaQedKp/weTUvyvokxT/QJnW1UvZu+fIkSQgvHOo="
    Public LicenseIsActive As Boolean = False

    Public UserPCsMax As Integer = 3
    Public UserPCsInUse As Integer = 0

    Dim user_shop_id As String = "-1"
    Dim TimeVal As String = Now

    Dim guid As Guid = System.Guid.NewGuid()

    ''' <summary>
    ''' Until it is reassigned, this fixed date lies in the past.
    ''' </summary>
    Dim EndOfLicense As DateTime = New DateTime(2000, 1, 1, 0, 0, 0)
    Dim Activation As DateTime = Now
    Dim NextCheckTime As DateTime = Now

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
