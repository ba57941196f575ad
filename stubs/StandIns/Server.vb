' Stand-in for the vendor's update and clip-counter server and for the licence server: one small
' HTTPS server on 127.0.0.1:443 (started by stubs/servers.sh, which maps the host names to this
' machine). The vendor part answers from what it is told and what it is sent, all kept in its data
' folder (--data): the DroneDoc version it offers (file "offer"), the path of the updater file it
' serves (file "updater"; offered with its FileVersion), the clip total it keeps ("clip-total") and
' the demo uses it records ("demo-uses"). The licence part always refuses, knowing only the account
' names in "accounts".
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates

Module Server
    Private Options As New Dictionary(Of String, String)

    Function Run(args As String()) As Integer
        For i As Integer = 0 To args.Length - 2 Step 2
            Options(args(i)) = args(i + 1)
        Next
        Dim certificate As New X509Certificate2(Options("--pfx"), "")
        If Options.ContainsKey("--parent") Then
            ' Mono cannot wait for a process it did not start, so the parent's /proc entry is watched.
            ' When it is gone, the host names that servers.sh mapped are taken back before the end.
            Dim watcher As New Threading.Thread(Sub()
                                                    Do While Directory.Exists("/proc/" & Options("--parent"))
                                                        Threading.Thread.Sleep(500)
                                                    Loop
                                                    File.WriteAllLines("/etc/hosts", File.ReadAllLines("/etc/hosts").Where(Function(line) Not line.EndsWith("# dronedoc stand-ins")))
                                                    Environment.Exit(0)
                                                End Sub) With {.IsBackground = True}
            watcher.Start()
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, 443)
        listener.Start()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client, certificate))
        Loop
    End Function

    Private Sub Serve(client As TcpClient, certificate As X509Certificate2)
        Try
            Using connection As TcpClient = client, tls As New SslStream(client.GetStream())
                tls.AuthenticateAsServer(certificate)
                Dim reader As New StreamReader(tls)
                Dim target As String = reader.ReadLine().Split(" "c)(1)
                Do While reader.ReadLine() <> ""
                Loop
                Dim query As New Dictionary(Of String, String)
                Dim address As String = target.Split("?"c)(0)
                If target.Contains("?") Then
                    For Each pair In target.Split("?"c)(1).Split("&"c)
                        query(pair.Split("="c)(0)) = Uri.UnescapeDataString(pair.Substring(pair.IndexOf("=") + 1))
                    Next
                End If
                Dim body As Byte() = Answer(address, query)
                Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                tls.Write(head, 0, head.Length)
                tls.Write(body, 0, body.Length)
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("stand-in server: " & ex.Message)
        End Try
    End Sub

    ' The licence part knows the accounts listed in the file "accounts" (a mail address a line), none
    ' with a password that fits.
    Private Function Accounts() As String()
        Dim list As String = Path.Combine(Options("--data"), "accounts")
        Return If(File.Exists(list), File.ReadAllLines(list), {})
    End Function

    Private Function Answer(address As String, query As Dictionary(Of String, String)) As Byte()
        Dim data As String = Options("--data")
        Dim reply As String
        Select Case Path.GetFileName(address)
            Case "UpdateDDP.php"
                reply = If(File.Exists(Path.Combine(data, "offer")), File.ReadAllText(Path.Combine(data, "offer")).Trim & ";https://www.videotool.example/files/DroneDocProSetup.exe", "-1")
            Case "UpdateUpdater.php"
                reply = If(File.Exists(Path.Combine(data, "updater")), FileVersionInfo.GetVersionInfo(File.ReadAllText(Path.Combine(data, "updater")).Trim).FileVersion & ";https://www.vendor-updates.example/files/DroneDocProUpdater.exe", "-1")
            Case "DroneDocProUpdater.exe"
                Return File.ReadAllBytes(File.ReadAllText(Path.Combine(data, "updater")).Trim)
            Case "UpdateClipCounter.php"
                Dim total As Integer = 0
                If File.Exists(Path.Combine(data, "clip-total")) Then total = CInt(File.ReadAllText(Path.Combine(data, "clip-total")))
                File.WriteAllText(Path.Combine(data, "clip-total"), (total + CInt(query("PlusAmount"))).ToString)
                reply = query("PlusAmount")
            Case "UpdateDemoVersion.php"
                File.AppendAllText(Path.Combine(data, "demo-uses"), query("GUID") & ";" & query("DatumNutzung") & ";" & query("Machine") & vbLf)
                reply = "1"
            Case "LoginCheck.php"
                reply = If(Accounts().Contains(query("UserMail")), "5", "") ' wrong password, or no such account
            Case "CheckFA.php"
                reply = If(Accounts().Contains(query("Username")), "2;", "0;") ' already verified, or no such account
            Case "GetAllPCs.php", "GetAllSerials.php", "RefreshLicenseSTEP1ReadActivations.php", "RefreshLicenseSTEP3_ReadTheUser.php"
                reply = "" ' no machines, no serials, no activation, no such user
            Case Else
                reply = "0" ' no licence, no serial for this account, nothing changed
        End Select
        Return Text.Encoding.UTF8.GetBytes(reply)
    End Function
End Module
