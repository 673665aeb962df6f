Imports System.Management

''' <summary>
''' Identifies the machine for the registration key: the processor's id and the hard disk's
''' serial number, as WMI reports them.
''' </summary>
Public Class clsComputerInfo

    Public Shared Function GetProcessorId() As String
        Return first_value("SELECT ProcessorId FROM Win32_Processor", "ProcessorId")
    End Function

    Public Shared Function GetHDSerial() As String
        Return first_value("SELECT SerialNumber FROM Win32_PhysicalMedia", "SerialNumber")
    End Function

    Private Shared Function first_value(ByVal query As String, ByVal name As String) As String
        Dim searcher As New ManagementObjectSearcher(query)
        For Each item As ManagementObject In searcher.Get()
            If item(name) IsNot Nothing Then
                Return item(name).ToString.Trim
            End If
        Next
        Return ""
    End Function

End Class
