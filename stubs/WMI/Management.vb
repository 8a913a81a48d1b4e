' Stand-in for WMI (System.Management), the Windows management service, which Mono does not
' implement (its ManagementClass throws). Only the class the code queries is served:
' Win32_NetworkAdapterConfiguration, one instance per network adapter of this machine (the loopback aside), read from
' System.Net.NetworkInformation, with the properties the code reads (MACAddress, Caption,
' Description, IPAddress, IPEnabled). Any other class has no instances.

Namespace System.Management

    Public Class ManagementClass
        Private ReadOnly className As String

        Public Sub New(ByVal path As String)
            className = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim list As New List(Of ManagementObject)
            If String.Equals(className, "Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) Then
                For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                    If nic.NetworkInterfaceType = NetworkInterfaceType.Loopback Then Continue For
                    Dim o As New ManagementObject
                    Dim mac As String = nic.GetPhysicalAddress().ToString()
                    Dim pairs As New List(Of String)
                    For i As Integer = 0 To mac.Length - 2 Step 2
                        pairs.Add(mac.Substring(i, 2))
                    Next
                    Dim ips As New List(Of String)
                    For Each a As UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                        ips.Add(a.Address.ToString())
                    Next
                    o.Properties("MACAddress") = String.Join(":", pairs)
                    o.Properties("Caption") = nic.Name
                    o.Properties("Description") = nic.Description
                    ' IPAddress is an array, empty when the adapter has no address, where WMI
                    ' leaves it Null on adapters that are not IP-enabled.
                    o.Properties("IPAddress") = ips.ToArray()
                    o.Properties("IPEnabled") = nic.OperationalStatus = OperationalStatus.Up AndAlso ips.Count > 0
                    list.Add(o)
                Next
            End If
            Return New ManagementObjectCollection(list)
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable(Of ManagementObject)
        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(ByVal list As List(Of ManagementObject))
            items = list
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
            Return items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObject
        Friend ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                ' A property name that was never set gives Nothing here, where WMI's indexer
                ' throws a ManagementException.
                Dim v As Object = Nothing
                Properties.TryGetValue(propertyName, v)
                Return v
            End Get
        End Property
    End Class

End Namespace
