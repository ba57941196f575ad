Imports System.Management

''' <summary>
''' The three hardware values that make up the HWID, read through WMI.
''' </summary>
Public Class ClsComputerInfo2

    Private Function ReadWmi(query As String, field As String) As String
        Dim found As String = String.Empty
        Using searcher As New ManagementObjectSearcher(query)
            For Each item As ManagementObject In searcher.Get()
                If item(field) IsNot Nothing Then found = item(field).ToString.Trim
            Next
        End Using
        Return found
    End Function

    Public Function GetProcessorId() As String
        Return ReadWmi("SELECT ProcessorId FROM Win32_Processor", "ProcessorId")
    End Function

    ''' <param name="DriveLetter">the drive letter without colon, e.g. "C"</param>
    Public Function GetVolumeSerial(DriveLetter As String) As String
        Return ReadWmi("SELECT VolumeSerialNumber FROM Win32_LogicalDisk WHERE DeviceID = '" & DriveLetter & ":'", "VolumeSerialNumber")
    End Function

    Public Function GetMotherBoardID() As String
        Return ReadWmi("SELECT SerialNumber FROM Win32_BaseBoard", "SerialNumber")
    End Function

End Class
