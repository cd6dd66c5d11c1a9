' Holds shared UDP receive state. NewInitialize only starts ThreadReceive, which must already hold
' an unstarted thread, or Start throws.
Imports System.Net
Imports System.Net.Mail
Imports System.Net.Sockets

Module PeerNetworking

    Public receivingUdpClient As UdpClient
    Public RemoteIpEndPoint As New IPEndPoint(IPAddress.Any, 0)
    Public ThreadReceive As Threading.Thread
    Public SocketNO As Integer

    Public Sub NewInitialize()   '' Starts listening on the network

        ThreadReceive.Start()

    End Sub


End Module
