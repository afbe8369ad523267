Imports System.IO
Imports System.Management

''' <summary>
''' The machine's processor and board serial numbers, which the licence check and the information
''' window read. On Windows they come from WMI; elsewhere (Mono on Linux) from the files the system
''' keeps about the machine, falling back to the machine id, so each stays the same on one machine.
''' Nothing readable gives "".
''' </summary>
Public Class ClsSystemInfo
    Public Function GetProcessorSerialNumber() As String
        If IsWindows() Then Return ReadWmi("SELECT ProcessorId FROM Win32_Processor", "ProcessorId")
        ' An ARM board gives its own serial; an x86 processor gives its identification.
        Dim Serial As String = CpuInfoValue("Serial")
        If Serial.Trim("0"c) <> "" Then Return Serial
        Dim Family As String = CpuInfoValue("cpu family"), Model As String = CpuInfoValue("model"), Stepping As String = CpuInfoValue("stepping")
        If Family <> "" AndAlso Model <> "" AndAlso Stepping <> "" Then
            Return CpuInfoValue("vendor_id") & "-" & CInt(Val(Family)).ToString("X2") & CInt(Val(Model)).ToString("X2") & CInt(Val(Stepping)).ToString("X2")
        End If
        Return MachineId()
    End Function

    Public Function GetMotherboardSerialNumber() As String
        If IsWindows() Then Return ReadWmi("SELECT SerialNumber FROM Win32_BaseBoard", "SerialNumber")
        For Each FileName As String In {"/sys/class/dmi/id/board_serial", "/sys/class/dmi/id/product_uuid"}
            Dim Value As String = ReadFirstLine(FileName)
            ' Boards without a real serial carry a filler text, which does not tell machines apart.
            If Value <> "" AndAlso Value.IndexOf("O.E.M", StringComparison.OrdinalIgnoreCase) < 0 AndAlso Value <> "None" Then Return Value
        Next
        Return MachineId()
    End Function

    Private Shared Function IsWindows() As Boolean
        Return Environment.OSVersion.Platform = PlatformID.Win32NT
    End Function

    Private Shared Function ReadWmi(ByVal Query As String, ByVal Field As String) As String
        Using Searcher As New ManagementObjectSearcher(Query)
            For Each Item As ManagementObject In Searcher.Get
                Dim Value As Object = Item(Field)
                If Value IsNot Nothing Then Return Value.ToString.Trim
            Next
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' The value of the first "name : value" line of /proc/cpuinfo with that name, or "".
    ''' </summary>
    Private Shared Function CpuInfoValue(ByVal Name As String) As String
        Try
            For Each Line As String In File.ReadAllLines("/proc/cpuinfo")
                Dim Colon As Integer = Line.IndexOf(":"c)
                If Colon > 0 AndAlso Line.Substring(0, Colon).Trim = Name Then Return Line.Substring(Colon + 1).Trim
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

    Private Shared Function MachineId() As String
        For Each FileName As String In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
            Dim Value As String = ReadFirstLine(FileName)
            If Value <> "" Then Return Value
        Next
        Return ""
    End Function

    Private Shared Function ReadFirstLine(ByVal FileName As String) As String
        Try
            If File.Exists(FileName) Then
                Using Reader As New StreamReader(FileName)
                    Return (If(Reader.ReadLine, "")).Trim
                End Using
            End If
        Catch ex As Exception
            ' Files readable by root only are skipped.
        End Try
        Return ""
    End Function
End Class
