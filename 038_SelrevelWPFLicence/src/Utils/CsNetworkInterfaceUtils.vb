Imports System.Net.NetworkInformation

Namespace Utils
''' <summary>The network card's physical (MAC) address, which the old workstation ident is made from.</summary>
Public Class CsNetworkInterfaceUtils
    ''' <summary>The address of the first interface that is up (only Ethernet/Wi-Fi ones when
    ''' RealInterfaceOnly), as hex digits, with "-" between bytes when WithSeparator.</summary>
    Public Shared Function GetNetworkPhysicAddress(RealInterfaceOnly As Boolean, WithSeparator As Boolean) As String
        For Each Card As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If Card.OperationalStatus <> OperationalStatus.Up OrElse Card.NetworkInterfaceType = NetworkInterfaceType.Loopback Then Continue For
            If RealInterfaceOnly AndAlso Card.NetworkInterfaceType <> NetworkInterfaceType.Ethernet AndAlso Card.NetworkInterfaceType <> NetworkInterfaceType.Wireless80211 Then Continue For
            Dim Bytes As Byte() = Card.GetPhysicalAddress().GetAddressBytes()
            If Bytes.Length = 0 Then Continue For
            Return String.Join(If(WithSeparator, "-", ""), Bytes.Select(Function(B) B.ToString("X2")))
        Next
        Return String.Empty
    End Function

    Public Shared Function GetNetworkMACAddress(WithSeparator As Boolean) As String
        Return GetNetworkPhysicAddress(False, WithSeparator)
    End Function
End Class
End Namespace
