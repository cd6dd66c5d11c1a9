Imports System.Threading
Imports System.Net.Sockets
Imports System.Text
''' <summary>
''' Inbound side: a TcpListener accepts one client at a time, checks its address against an optional
''' whitelist, reads its text as ASCII, and posts it to the captured SynchronizationContext. It then
''' re-arms the accept. Outbound side: SendData opens a fresh TcpClient for each message. Outcomes
''' go through the events and through the shared strRemouteOutputSend/boolRemoteOutputSend pair, and
''' failures are logged through EventArrayAdd.
''' </summary>
Public Class TCPServices
    'TCP Listener variables
    Public Event Datareceived(txt As String)                '// event for handling the incoming data
    Public Event connection(cStatus As Boolean)             '// event for handling the connection status
    ''' <summary>
    ''' Raised once per SendData call, from its Finally block, with the send outcome.
    ''' </summary>
    Public Event sendOK(sStatus As Boolean)
    ''' <summary>
    ''' Raised after each read attempt on a connection that passed the whitelist, including the
    ''' failed attempts.
    ''' </summary>
    Public Event recOK(sReceive As Boolean)
    Private serverRuns As Boolean
    Private server As TcpListener
    ''' <summary>
    ''' Captured in connect; DoAccept posts received text to it, so Datareceived runs wherever that
    ''' context dispatches.
    ''' </summary>
    Private sc As SynchronizationContext
    ''' <summary>
    ''' Cleared by disconnect before the listener stops; DoAccept and RestartAccept check it so a
    ''' stopped listener is not re-armed.
    ''' </summary>
    Public isConnected As Boolean
    Public receiveStatus As Boolean
    Public sendStatus As Boolean
    ''' <summary>
    ''' Overwritten on every accepted connection, rejected ones included, so it holds the most
    ''' recent peer only.
    ''' </summary>
    Public iRemote As Net.EndPoint
    Public pLocal As Net.EndPoint
    Public ReadOnly Property Remote() As Net.EndPoint
        Get
            Return iRemote
        End Get
    End Property
    Public ReadOnly Property Local() As Net.EndPoint
        Get
            Return pLocal
        End Get
    End Property

    ''' <summary>
    ''' IPAddress.Parse needs a literal address, not a host name. The connection event is raised
    ''' with the final isConnected value whether starting succeeded or failed.
    ''' </summary>
    Public Sub connect(hostAdress As String, hostPort As Integer)
        ' Must be captured before the first accept can complete, because DoAccept posts through
        ' it.
        sc = SynchronizationContext.Current
        Try
            server = New TcpListener(Net.IPAddress.Parse(hostAdress), hostPort)
        Catch ex As Exception
            EventArrayAdd("3|evt|TCP Listener - CONNECT START (build listener) failed: " + ex.Message + "|evt|1", "err")
        End Try
        ' Start TCP listener
        Try
            With server
                .Start()
                ' The listener is passed as the async state, and DoAccept reads it back from
                ' AsyncState.
                .BeginAcceptTcpClient(AddressOf DoAccept, server)
                isConnected = True
                boolTCPConnection = True
            End With
        Catch ex As Exception
            EventArrayAdd("3|evt|TCP Listener - CONNECT START (start listener) failed: " + ex.Message + "|evt|1", "err")
            isConnected = False
            boolTCPConnection = False
        Finally
            RaiseEvent connection(isConnected)
        End Try
    End Sub
    ''' <summary>
    ''' The flags are cleared before Stop because Stop completes the pending accept and DoAccept
    ''' runs. Seeing isConnected False there, DoAccept returns instead of calling EndAcceptTcpClient
    ''' on the stopped listener. On failure both flags are set back to True.
    ''' </summary>
    Public Sub disconnect()
        Try
            boolTCPConnection = False
            isConnected = False
            ' server is Nothing if connect never ran, which lands in the NullReferenceException
            ' handler.
            server.Stop()
        Catch ex As NullReferenceException
            EventArrayAdd("3|evt|TCP Listener - Listener CLOSE failed (null reference internal error): " + ex.Message + "|evt|1", "err")
            isConnected = True
            boolTCPConnection = True
        Catch ex As Exception
            EventArrayAdd("3|evt|TCP Listener - Listener CLOSE failed (unexpected): " + ex.Message + "|evt|1", "err")
            isConnected = True
            boolTCPConnection = True
        Finally
            RaiseEvent connection(isConnected)
        End Try
    End Sub
    ''' <summary>
    ''' Connects, writes the whole string and closes, so each message uses its own connection. The
    ''' result text goes to strRemouteOutputSend, and sendOK reports success or failure.
    ''' </summary>
    Public Sub SendData(txt As String, remoteAddress As String, remotePort As Integer)
        Dim client As New TcpClient
        Dim writeIP As System.Net.IPAddress = System.Net.IPAddress.Any
        ' A literal IP connects directly; anything else goes to the Connect(String, Integer)
        ' overload, which resolves it as a host name.
        Dim boolValidIp As Boolean = System.Net.IPAddress.TryParse(remoteAddress, writeIP)

        With client
            Try
                If boolValidIp Then
                    .Connect(System.Net.IPAddress.Parse(remoteAddress), remotePort)
                Else
                    .Connect(remoteAddress, remotePort)
                End If
                ' Encoding.ASCII replaces characters outside 0–127 with '?'.
                Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes(txt)
                .NoDelay = True
                .GetStream.Write(data, 0, data.Length)
                .GetStream.Close()
                .Close()
                sendStatus = True
            Catch ex1 As TimeoutException
                EventArrayAdd("3|evt|TCP Connect - CONNECT SEND failed 'Timed out' (" + remoteAddress + ":" + CStr(remotePort) + ")|evt|1", "err")
                strRemouteOutputSend = "Send failed 'Timed out' (" + remoteAddress + ":" + CStr(remotePort) + ")" & vbNewLine
                boolRemoteOutputSend = True
                sendStatus = False
            Catch ex As Exception
                EventArrayAdd("3|evt|TCP Connect - CONNECT SEND failed (" + remoteAddress + ":" + CStr(remotePort) + ") with " + ex.Message + "|evt|1", "err")
                strRemouteOutputSend = "Send failed " & "(" & remoteAddress & ":" & remotePort & "): " + ex.Message + vbNewLine
                boolRemoteOutputSend = True
                sendStatus = False
            Finally
                ' Only success overwrites the message here; on failure the text set by the catch
                ' block is kept. The Close below also covers failure paths that never reached the
                ' Close in the try block.
                If sendStatus Then strRemouteOutputSend = "Send OK (" + remoteAddress + ":" + CStr(remotePort) + ")" & vbNewLine
                boolRemoteOutputSend = True
                .Close()
                RaiseEvent sendOK(sendStatus)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Async accept callback, in three phases. The first accepts the client and applies the
    ''' whitelist. The second reads all available data. The third posts the text and re-arms the
    ''' accept. Every failure path re-arms the accept, except ObjectDisposedException and a failed
    ''' re-arm.
    ''' </summary>
    Private Sub DoAccept(ByVal ar As IAsyncResult)
        Dim sBuilder As New StringBuilder
        Dim bRead() As Byte
        Dim lenRead As Integer
        Dim listener As TcpListener
        Dim client As TcpClient
        Dim tmpExAddress As String
        Dim acceptVar As Boolean = False
        Dim dataPosted As Boolean = False

        ' Reached when disconnect's Stop completes the pending accept.
        If Not isConnected Then Return
        Try
            listener = DirectCast(ar.AsyncState, TcpListener)          '// Get the Tcplistener
            client = listener.EndAcceptTcpClient(ar)                              '// store TcpClient connection
            ' Also reused below as the Poll timeout. Poll takes microseconds, so 5000 * 1000 =
            ' 5,000,000 µs = 5 s.
            client.ReceiveTimeout = 5000
            iRemote = client.Client.RemoteEndPoint
            pLocal = client.Client.LocalEndPoint
            ' The sender's address is compared as text against each whitelist entry.
            Dim senderIP As String() = {DirectCast(iRemote, Net.IPEndPoint).Address.ToString}
            ' With the whitelist disabled, every client goes straight to the read phase.
            If boolConnectionListEnable_remote Then
                ' A list containing a comma is handled entry by entry. Anything else is treated as
                ' a single entry below.
                If strConnectionList.Contains(",") Then
                    Dim connectionArray() As String = Split(strConnectionList, ",")
                    For Each connIP As String In connectionArray
                        If connIP = "" Then Continue For
                        Dim parseTest As System.Net.IPAddress = System.Net.IPAddress.Any
                        ' An entry that is not a literal IP is either a wildcard ending in "*" or
                        ' a host name.
                        If Not System.Net.IPAddress.TryParse(connIP, parseTest) Then
                            If connIP.EndsWith("*") Then
                                For i = 1 To 255
                                    tmpExAddress = connIP.Replace("*", CStr(i))
                                    parseTest = System.Net.IPAddress.Any
                                    If Not System.Net.IPAddress.TryParse(tmpExAddress, parseTest) Then
                                        EventArrayAdd("2|evt|TCP Connect (Receive) - Whitelist: '" + tmpExAddress + "' is not a valid IP|evt|2", "war")
                                        EventArrayAdd("2|evt|TCP Connect (Receive) - Whitelist: '" + connIP + " is not a valid IPv4 IP address.  skipping...|evt|2", "war")
                                        Exit For
                                    Else
                                        If senderIP(0) = Trim(tmpExAddress) Then acceptVar = True
                                    End If
                                Next
                            Else
                                ' tmpExAddress keeps the original name for the messages. connIP is
                                ' replaced by the first resolved address in IPv4 form, so the
                                ' comparison at 170 uses the resolved address.
                                tmpExAddress = connIP
                                Try
                                    Dim REresults As System.Net.IPHostEntry = System.Net.Dns.Resolve(connIP)
                                    parseTest = System.Net.IPAddress.Any
                                    If System.Net.IPAddress.TryParse(REresults.AddressList(0).MapToIPv4.ToString, parseTest) Then
                                        connIP = REresults.AddressList(0).MapToIPv4.ToString
                                    Else
                                        EventArrayAdd("2|evt|Macro action - Remote Whitelist: '" + connIP + "' could not be resolved. Skipping this match..|evt|2", "war")
                                        Continue For
                                    End If
                                Catch ex As Exception
                                    ' Both branches skip the entry; only the logged text differs.
                                    If ex.Message = "No such host is known" Then
                                        EventArrayAdd("2|evt|TCP Connect (Receive) - Whitelist: '" + tmpExAddress + "' the host could not be resolved.  Skipping...|evt|2", "war")
                                        Continue For
                                    Else
                                        EventArrayAdd("3|evt|TCP Connect (Receive): Failed unexpectedly with: " + ex.Message + "|evt|1", "err")
                                        Continue For
                                    End If
                                End Try
                            End If
                        End If
                        If senderIP(0) = Trim(connIP) Then
                            ' Wildcard entries were already matched inside their expansion loop.
                            If Not connIP.EndsWith("*") Then acceptVar = True
                        End If
                    Next
                    ' No entry matched. Throwing routes to the shared rejection handler, with
                    ' tmpExAddress holding the sender for the message.
                    If acceptVar = False Then
                        tmpExAddress = senderIP(0)
                        Throw New UnauthorizedAccessException
                    End If
                Else
                    ' A single entry gets the same wildcard expansion as list entries.
                    If strConnectionList.EndsWith("*") Then
                        For i = 1 To 255
                            tmpExAddress = strConnectionList.Replace("*", CStr(i))
                            Dim parseTest As System.Net.IPAddress = System.Net.IPAddress.Any
                            If Not System.Net.IPAddress.TryParse(tmpExAddress, parseTest) Then
                                EventArrayAdd("2|evt|TCP Connect (Receive) - Whitelist: '" + tmpExAddress + "' is not a valid IP|evt|2", "war")
                                EventArrayAdd("2|evt|TCP Connect (Receive) - Whitelist: '" + strConnectionList + " is not a valid IPv4 IP address.  skipping...|evt|2", "war")
                                Exit For
                            Else
                                If senderIP(0) = Trim(tmpExAddress) Then acceptVar = True
                            End If
                        Next
                    Else
                        Dim parseTest As System.Net.IPAddress = System.Net.IPAddress.Any
                        ' An empty list never equals the sender's address text, so with the
                        ' whitelist enabled every client is rejected.
                        If strConnectionList = "" OrElse System.Net.IPAddress.TryParse(strConnectionList, parseTest) Then
                            If senderIP(0) = strConnectionList Then acceptVar = True
                        Else
                            tmpExAddress = strConnectionList
                            ' Unlike the list path, every resolved address is compared here. A
                            ' resolve failure throws to the general handler, which logs the entry
                            ' held in tmpExAddress.
                            For Each hostIP As System.Net.IPAddress In System.Net.Dns.GetHostAddresses(Trim(strConnectionList))
                                If senderIP(0) = hostIP.ToString Then acceptVar = True
                            Next
                        End If
                    End If
                    If acceptVar = False Then
                        tmpExAddress = senderIP(0)
                        Throw New UnauthorizedAccessException
                    End If
                End If
            End If
        Catch ex7 As UnauthorizedAccessException
            If acceptVar = False Then
                EventArrayAdd("3|evt|TCP Connect - Connection inbound from '" + tmpExAddress + "' is explicitly denied.  IP is not in the whitelist|evt|1", "err")
            Else
                EventArrayAdd("3|evt|TCP Connect - Connection inbound from '" + tmpExAddress + "' is explicitly denied: Error (" + ex7.Message + ")|evt|1", "err")
            End If
            strRemouteOutputSend = "Connection inbound from '" + tmpExAddress + "' is explicitly denied (not within connection list)." & vbNewLine
            boolRemoteOutputSend = True
            client.Close()
            server.BeginAcceptTcpClient(AddressOf DoAccept, server)
            Exit Sub
        Catch ex2 As ObjectDisposedException
            EventArrayAdd("3|evt|TCP Connect - Connection disposed (internal unexpected): " + ex2.Message + "|evt|1", "err")
            Exit Sub
        Catch ex As Exception
            If client IsNot Nothing Then client.Close()
            RestartAccept()
            If ex.Message = "No such host is known" Then
                EventArrayAdd("2|evt|TCP Connect (Receive) - Whitelist: '" + tmpExAddress + "' is a bad IP/NAME. Aborting..|evt|2", "war")
                Exit Sub
            Else
                EventArrayAdd("3|evt|TCP Connect (Receive): Failed unexpectedly with: " + ex.Message + "|evt|1", "err")
                Exit Sub
            End If
        End Try
        Try
            With client
                lenRead = 0
                ' Waits up to 5 s for the socket to become readable; with nothing arriving, the
                ' connection is treated as timed out.
                If Not .Client.Poll(.ReceiveTimeout * 1000, SelectMode.SelectRead) Then
                    Throw New TimeoutException("No data received within " + CStr(.ReceiveTimeout) + " ms")
                End If
                lenRead = .Available
                ' A socket can be readable with zero bytes available when the peer has closed.
                If lenRead = 0 Then
                    Throw New IO.IOException("Connection closed before any data was received")
                End If
                ' Sizes the buffer to the bytes available, reads, appends, then waits up to 5 s
                ' for more. Example: a peer sends "hello" and closes. Available is 5, the read
                ' returns 5, Poll returns at once because of the close, Available is 0, and the
                ' loop ends. A peer that stays open without sending delays delivery by the full 5
                ' s.
                Do
                    ReDim bRead(lenRead - 1)
                    lenRead = .GetStream.Read(bRead, 0, bRead.Length)
                    sBuilder.Append(Encoding.ASCII.GetString(bRead, 0, lenRead))
                    If Not .Client.Poll(.ReceiveTimeout * 1000, SelectMode.SelectRead) Then Exit Do
                    lenRead = .Available
                Loop While lenRead > 0
                .Close()
                receiveStatus = True
            End With
        Catch ex1 As TimeoutException
            EventArrayAdd("3|evt|TCP Connect - Accept Timeout (expected): " + ex1.Message + "|evt|1", "err")
            receiveStatus = False
            client.Close()
            RestartAccept()
            Exit Sub
        Catch ex As Exception
            EventArrayAdd("3|evt|TCP Connect - Accept Data (internal unexpected): " + ex.Message + "|evt|1", "err")
            receiveStatus = False
            client.Close()
            RestartAccept()
            Exit Sub
        Finally
            RaiseEvent recOK(receiveStatus)
        End Try
        ' dataPosted stops the fallback at 274 from posting the same text twice when only the
        ' re-arm failed.
        Try
            sc.Post(New SendOrPostCallback(AddressOf OnDatareceived), sBuilder.ToString)    '// raises the "Datareceived Event"
            dataPosted = True
            server.BeginAcceptTcpClient(AddressOf DoAccept, server)                         '// start accept cycle again
        Catch ex5 As Exception
            Try
                If Not dataPosted Then sc.Post(New SendOrPostCallback(AddressOf OnDatareceived), sBuilder.ToString)    '// raises the "Datareceived Event"
                server.BeginAcceptTcpClient(AddressOf DoAccept, server)                         '// start accept cycle again
            Catch ex As Exception
                ' Reaching this point means accepts are not re-armed, and the listener takes no
                ' further connections.
                EventArrayAdd("3|evt|TCP Connect - Receive (internal unexpected error): " + ex.Message + "|evt|1", "err")
                receiveStatus = False
                Exit Sub
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Re-arms only while connected. A failure is logged, and no further accepts happen.
    ''' </summary>
    Private Sub RestartAccept()
        If Not isConnected Then Return
        Try
            server.BeginAcceptTcpClient(AddressOf DoAccept, server)
        Catch ex As Exception
            EventArrayAdd("3|evt|TCP Connect - Accept restart failed: " + ex.Message + "|evt|1", "err")
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the context captured in connect and converts the posted state back to the received
    ''' string.
    ''' </summary>
    Private Sub OnDatareceived(state As Object)
        RaiseEvent Datareceived(state.ToString)                                 '// Fires the "Datareceived event"
    End Sub
End Class
