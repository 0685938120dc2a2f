' Stand-in for WMI (System.Management), a Windows service that Mono does not implement. It answers
' Win32_Processor's ProcessorId from /proc/cpuinfo and Win32_DiskDrive's SerialNumber from
' /etc/machine-id, the same on every call.
Namespace System.Management

    Public Class ManagementObject
        Private ReadOnly valores As New Dictionary(Of String, Object)

        Public Sub New(nombre As String, valor As Object)
            valores(nombre) = valor
        End Sub

        Default Public ReadOnly Property Item(nombre As String) As Object
            Get
                Return valores(nombre)
            End Get
        End Property
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly consulta As String

        Public Sub New(queryString As String)
            consulta = queryString
        End Sub

        ''' <summary>
        ''' Any query not naming Win32_Processor gets one SerialNumber object here, whereas WMI runs
        ''' the WQL query as written.
        ''' </summary>
        Public Function [Get]() As List(Of ManagementObject)
            If consulta.Contains("Win32_Processor") Then
                Dim campos = File.ReadLines("/proc/cpuinfo").TakeWhile(Function(l) l.Trim() <> "").
                    Where(Function(l) l.StartsWith("vendor_id") OrElse l.StartsWith("cpu family") OrElse l.StartsWith("model" & vbTab) OrElse l.StartsWith("stepping")).
                    Select(Function(l) l.Split(":"c)(1).Trim())
                Return New List(Of ManagementObject) From {New ManagementObject("ProcessorId", String.Join("-", campos))}
            End If
            Return New List(Of ManagementObject) From {New ManagementObject("SerialNumber", File.ReadAllText("/etc/machine-id").Trim())}
        End Function
    End Class

End Namespace
