' Stand-in for WMI (System.Management): only the three queries that ClsComputerInfo2 makes,
' answered from this machine: Win32_Processor from /proc/cpuinfo, Win32_LogicalDisk from the
' root file system's id, Win32_BaseBoard from /sys/class/dmi/id.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Class ManagementObject
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(name As String, value As Object)
            values(name) = value
        End Sub

        ''' <summary>
        ''' A name that was not selected gives Nothing here, whereas System.Management throws a
        ''' ManagementException for an unknown property.
        ''' </summary>
        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Dim value As Object = Nothing
                values.TryGetValue(name, value)
                Return value
            End Get
        End Property
    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly wmiClass As String
        Private ReadOnly field As String

        Public Sub New(query As String)
            ' SELECT * and lists of names do not match this pattern and so yield no objects, and
            ' any WHERE clause is ignored, unlike real WMI queries.
            Dim parsed As Match = Regex.Match(query, "SELECT\s+(\w+)\s+FROM\s+(\w+)", RegexOptions.IgnoreCase)
            field = parsed.Groups(1).Value
            wmiClass = parsed.Groups(2).Value
        End Sub

        Public Function [Get]() As List(Of ManagementObject)
            Dim value As String
            Select Case wmiClass.ToLowerInvariant
                Case "win32_processor" : value = ProcessorId()
                Case "win32_logicaldisk" : value = RootVolumeId()
                Case "win32_baseboard" : value = BoardSerial()
                ' An unsupported class gives an empty list here, whereas real WMI throws on an
                ' invalid class.
                Case Else : Return New List(Of ManagementObject)
            End Select
            Return New List(Of ManagementObject) From {New ManagementObject(field, value)}
        End Function

        ' The identifying lines of the first processor, hashed to 16 hex digits like a ProcessorId.
        Private Shared Function ProcessorId() As String
            Dim lines = File.ReadAllLines("/proc/cpuinfo").TakeWhile(Function(l) l.Trim <> "").
                Where(Function(l) Regex.IsMatch(l, "^(vendor_id|cpu family|model|model name|stepping)\s*:"))
            Using sha As SHA256 = SHA256.Create()
                Dim hash As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes(String.Join(vbLf, lines)))
                Return BitConverter.ToString(hash, 0, 8).Replace("-", "")
            End Using
        End Function

        Private Shared Function RootVolumeId() As String
            Dim info As New ProcessStartInfo("stat", "-f -c %i /") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using proc As Process = Process.Start(info)
                Dim id As String = proc.StandardOutput.ReadToEnd.Trim
                proc.WaitForExit()
                Return id.ToUpperInvariant
            End Using
        End Function

        Private Shared Function BoardSerial() As String
            For Each name In {"board_serial", "product_uuid", "board_name"}
                Try
                    Dim value As String = File.ReadAllText("/sys/class/dmi/id/" & name).Trim
                    If value <> "" Then Return value
                Catch ex As Exception
                End Try
            Next
            Return ""
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
