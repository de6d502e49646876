Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.Management
Imports System.Net.NetworkInformation
Class SystemOperations
    ''' <summary>
    ''' Keeps interfaces that are up and not loopback, puts Ethernet first, and returns the first
    ''' address as hex digits with no separators, or Nothing when none qualifies.
    ''' </summary>
    Public Shared Function GetMACAddress() As String
        Return (From n As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                Where n.OperationalStatus = OperationalStatus.Up AndAlso n.NetworkInterfaceType <> NetworkInterfaceType.Loopback
                Order By n.NetworkInterfaceType = NetworkInterfaceType.Ethernet Descending
                Select n.GetPhysicalAddress()).FirstOrDefault()?.ToString()
    End Function
End Class
