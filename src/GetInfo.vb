Imports System.Management

''' <summary>本机硬件编号（WMI）。取不到时抛出异常，由调用者改用保存的标识。</summary>
Public NotInheritable Class GetInfo
    Private Shared Function 读取(ByVal 类 As String, ByVal 属性 As String, Optional ByVal 条件 As String = Nothing) As String
        Using mc As New ManagementClass(类)
            For Each mo As ManagementObject In mc.GetInstances()
                If 条件 Is Nothing OrElse CBool(mo(条件)) Then
                    If mo(属性) IsNot Nothing Then Return mo(属性).ToString().Trim()
                End If
            Next
        End Using
        Return ""
    End Function

    Public Shared ReadOnly Property GetCPUId As String
        Get
            Return 读取("Win32_Processor", "Manufacturer") & 读取("Win32_Processor", "ProcessorId")
        End Get
    End Property

    Public Shared ReadOnly Property GetDiskID As String
        Get
            Return 读取("Win32_DiskDrive", "SerialNumber")
        End Get
    End Property

    Public Shared ReadOnly Property GetMACAddress As String
        Get
            Return 读取("Win32_NetworkAdapterConfiguration", "MACAddress", "IPEnabled")
        End Get
    End Property
End Class
