' Stand-in for WMI (System.Management), whose Mono version throws NotImplementedException. Only
' what clsComputerInfo calls is here, answered from what Linux shows of this machine:
' Win32_Processor's ProcessorId from the first processor of /proc/cpuinfo, and
' Win32_PhysicalMedia's SerialNumber from the block devices' serial files under /sys/block.
Imports System.IO

Namespace Global.System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(ByVal queryString As String)
            query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim found As New ManagementObjectCollection
            If query.IndexOf("Win32_Processor", StringComparison.OrdinalIgnoreCase) >= 0 Then
                found.Add(New ManagementObject("ProcessorId", processor_id()))
            ElseIf query.IndexOf("Win32_PhysicalMedia", StringComparison.OrdinalIgnoreCase) >= 0 Then
                For Each device As String In Directory.GetDirectories("/sys/block")
                    For Each serial As String In {Path.Combine(device, "serial"), Path.Combine(device, "device", "serial")}
                        If File.Exists(serial) Then
                            found.Add(New ManagementObject("SerialNumber", File.ReadAllText(serial)))
                        End If
                    Next
                Next
            End If
            Return found
        End Function

        ' The identifying lines of the first processor: vendor, family, model and stepping on x86,
        ' implementer, variant, part and revision on Arm.
        Private Shared Function processor_id() As String
            Dim keys() As String = {"vendor_id", "cpu family", "model", "stepping", "CPU implementer", "CPU variant", "CPU part", "CPU revision"}
            Dim id As String = ""
            For Each line As String In File.ReadAllLines("/proc/cpuinfo")
                If line.Trim = "" And id <> "" Then Exit For
                Dim parts() As String = line.Split(":"c)
                If parts.Length = 2 AndAlso Array.IndexOf(keys, parts(0).Trim) >= 0 Then
                    id &= parts(1).Trim
                End If
            Next
            Return id
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Private ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal name As String, ByVal value As Object)
            properties(name) = value
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return properties(propertyName)
            End Get
        End Property
    End Class

End Namespace
