Imports System.Net
Imports System.Net.Sockets
''' <summary>
''' Endereço IPv4 deste computador, informado aos aparelhos Android e ao monitor de pedidos.
''' </summary>
Public Class IP_e_Host

    ''' <summary>
    ''' O primeiro endereço IPv4 que não é de loopback; 127.0.0.1 se não houver outro.
    ''' </summary>
    Public Shared Function GetIPv4Address() As String
        Dim enderecos As New List(Of IPAddress)
        Try
            enderecos.AddRange(Dns.GetHostAddresses(Dns.GetHostName()))
        Catch ex As SocketException
        End Try
        For Each placa As NetworkInformation.NetworkInterface In NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            For Each info As NetworkInformation.UnicastIPAddressInformation In placa.GetIPProperties().UnicastAddresses
                enderecos.Add(info.Address)
            Next
        Next
        For Each ip As IPAddress In enderecos
            If ip.AddressFamily = AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(ip) Then Return ip.ToString
        Next
        Return IPAddress.Loopback.ToString
    End Function

End Class
