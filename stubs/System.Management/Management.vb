' Stand-in for the framework's System.Management (WMI), which Mono does not implement. It holds only
' what frmRegister calls and answers Win32_PhysicalMedia from the serial numbers that Linux lists
' for this machine's disks under /sys/block; any other query answers an empty collection.

Namespace System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(ByVal queryString As String)
            query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim found As New List(Of ManagementObject)
            ' Only the end of the query is checked, so a WHERE clause after the class name gets an
            ' empty answer here, where WMI would filter.
            If query.Trim().EndsWith("Win32_PhysicalMedia", StringComparison.OrdinalIgnoreCase) AndAlso Directory.Exists("/sys/block") Then
                For Each disk As String In Directory.GetDirectories("/sys/block")
                    For Each serialFile As String In {Path.Combine(disk, "serial"), Path.Combine(disk, "device", "serial")}
                        If File.Exists(serialFile) Then
                            found.Add(New ManagementObject("SerialNumber", File.ReadAllText(serialFile).Trim()))
                            Exit For
                        End If
                    Next
                Next
            End If
            Return New ManagementObjectCollection(found)
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(ByVal found As List(Of ManagementObject))
            items = found
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObject
        Private ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal name As String, ByVal value As Object)
            properties(name) = value
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                ' An unknown property name gives Nothing in this stub, whereas the framework's
                ' indexer throws a ManagementException.
                Dim value As Object = Nothing
                properties.TryGetValue(propertyName, value)
                Return value
            End Get
        End Property
    End Class

End Namespace
