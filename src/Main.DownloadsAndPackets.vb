' Runs two kinds of background work for the macro form: file downloads through WebClient, and a
' raw IPv4 socket that watches the chosen adapter's traffic to satisfy packet conditions; it also
' holds a one-shot UDP sender. The download callbacks write progress and error state into fields
' of the default Main instance, where the UI reads them. NetworkPacket finds the adapter's IPv4
' address and calls BindSocket, which starts an asynchronous receive. OnReceive parses each packet
' into shared fields, tests every enabled filter, raises boolNewNetPacket and re-arms itself. The
' display timer then copies the latest parsed packet into the NetworkPackets window on the UI
' thread.
Imports System.ComponentModel
Imports System.IO.Compression
Imports MySql.Data.MySqlClient
Imports System.Net.NetworkInformation
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Text
Imports Tesseract
Imports System.Security
Imports Microsoft.VisualBasic.Devices
Imports System.Timers
Imports Microsoft.Win32
Imports MiniMouseMacro.Main

Partial Public Class Main

    Inherits System.Windows.Forms.Form

#Region "Downloads in background"

    Public Shared Sub DownLoadFileInBackground2(ByVal strUri As String, ByVal strDestination As String, Optional ByVal strFileName As String = "", Optional ByVal boolAsync As Boolean = True)

        Dim client As New WebClient
        ' The handlers are attached before any download begins, so progress and completion reach
        ' the shared fields from the first event.
        AddHandler client.DownloadFileCompleted, AddressOf DownloadFileCallback2
        AddHandler client.DownloadProgressChanged, AddressOf DownloadProgressCallback

        ' Resets the shared percentage so a previous download's value is not read as this one's
        ' progress.
        My.Forms.Main.intConditionDownloadProgress = 0

        Try
            Dim uriz As New Uri(strUri)
            ' This stores the caller's name before the URL-based name is derived. When the name
            ' comes from the URL this stays empty, and the progress text falls back to the generic
            ' "Downloading:" form.
            My.Forms.Main.strConditionDownloadFileName = strFileName
            If strFileName = "" Then
                Dim strBack As String = strUri
                Dim strBack2() As String = strUri.Split("/"c)
                If strBack2.Count >= 1 Then
                    Dim strBack3 As Integer = strBack2.Count - 1
                    strFileName = strBack2(strBack3).Trim
                    If boolAsync = True Then
                        client.DownloadFileAsync(uriz, strDestination & "\" & strFileName)
                    Else
                        client.DownloadFile(uriz, strDestination & "\" & strFileName)
                    End If

                Else
                    My.Forms.Main.strConditionDownloadFileName = "MMM_" & My.Computer.Clock.LocalTime.ToShortTimeString
                    client.DownloadFileAsync(uriz, strDestination & "\MMM_" & My.Computer.Clock.LocalTime.ToShortTimeString)
                End If

            Else
                If boolAsync = True Then
                    client.DownloadFileAsync(uriz, strDestination & "\" & strFileName)
                Else
                    client.DownloadFile(uriz, strDestination & "\" & strFileName)
                End If
            End If

            EventArrayAdd("42|evt|Macro action - Download started (" & strUri & " to " & strDestination & "\" & strFileName & ")|evt|2", "macro")

        Catch ex As Exception
            My.Forms.Main.boolRunErrors = True
        End Try

    End Sub

    ''' <summary>
    ''' Builds the status text from the event's byte counts, shown in kilobytes. For example, 51200
    ''' of 102400 bytes for file.zip gives "Downloading file.zip: 50.000/100 50%". It also marks a
    ''' download as active and publishes the percentage for other code to read.
    ''' </summary>
    Private Shared Sub DownloadProgressCallback(sender As Object, e As System.Net.DownloadProgressChangedEventArgs)
        My.Forms.Main.boolConditionalDownloadingNow = True
        Try
            If My.Forms.Main.strConditionDownloadFileName <> "" Then

                My.Forms.Main.strConditionalDisplay = "Downloading " & My.Forms.Main.strConditionDownloadFileName & ": " & Format(e.BytesReceived / 1024, "0.000") & "/" & Format(e.TotalBytesToReceive / 1024, "0") & " " & e.ProgressPercentage & "%"
            Else
                My.Forms.Main.strConditionalDisplay = "Downloading: " & Format(e.BytesReceived / 1024, "0.000") & "/" & Format(e.TotalBytesToReceive / 1024, "0") & " " & e.ProgressPercentage & "%"

            End If
        Catch ex As Exception

        End Try

        My.Forms.Main.intConditionDownloadProgress = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Runs when an asynchronous download ends. Success and failure both clear the status label,
    ''' mark downloading as finished and zero the progress bar; only a non-null error sets
    ''' boolRunErrors.
    ''' </summary>
    Private Shared Sub DownloadFileCallback2(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If e.Error IsNot Nothing Then My.Forms.Main.boolRunErrors = True
        My.Forms.Main.SetText_lblConditionProgress("")
        My.Forms.Main.boolConditionalDownloadingNow = False
        My.Forms.Main.PBStatusClicks.Value = 0
    End Sub

#End Region

#Region "Network Packet logic"

    Private Sub NetworkPacketsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NetworkPacketsToolStripMenuItem.Click
        NetworkPackets.Show()
    End Sub

    ''' <summary>
    ''' Fields that the download and packet code share with the rest of the form. The receive
    ''' callback writes many of them from a thread-pool thread, and the timer or condition logic
    ''' reads them later.
    ''' </summary>
    Private boolStop As Boolean
    Private boolRunErrors As Boolean

    Private strConditionalDisplay As String
    Private boolConditionalDownloadingNow As Boolean
    Private intConditionDownloadProgress As Integer
    Private strConditionDownloadFileName As String

    Public socketz
    Private myip As IPAddress
    ''' <summary>
    ''' Receive buffer reused for every packet. Each parsed field below describes only the most
    ''' recent packet held here.
    ''' </summary>
    Private bytedata() As Byte
    Private stringz As String
    Private Typez As String

    Private ipfrom As IPAddress
    Private ipto As IPAddress
    Private destinationport As UInt32
    Private sourceport As UInt32
    ''' <summary>
    ''' Running count of packets that passed the count filters. A count condition fires when this
    ''' equals intPacketCount.
    ''' </summary>
    Private intPackCount As Integer
    Private ipSource As IPAddress
    Private ipDest As IPAddress

    Private boolConditionCatch As Boolean
    Private boolSourceAddress As Boolean
    Private boolDestinationAddress As Boolean

    Private boolPacketContainsString As Boolean
    Private strPacketContainString As String

    Private boolNewNetPacket As Boolean

    Private boolPacketTypeTCP As Boolean
    Private boolPacketTypeUDP As Boolean
    Private boolPacketTypeICMP As Boolean

    Private boolPacketCountTCP As Boolean
    Private boolPacketCountUDP As Boolean
    Private boolPacketCountICMP As Boolean

    Private boolPacketCountTotal As Boolean

    Private boolPacketSourcePortNumber As Boolean
    Private boolPacketDestPortNumber As Boolean

    Private intPacketCount As Integer
    ''' <summary>
    ''' One port value compared against both the source-port filter and the destination-port filter.
    ''' </summary>
    Private intPacketSourceDestPortNumber As Integer
    ''' <summary>
    ''' Timeout in milliseconds measured from NETstart_Time; 0 turns the timeout off.
    ''' </summary>
    Private intPacketTimeOut As Integer

    Private udpclient

    Private NETstart_Time As DateTime
    Private NETstop_Time As DateTime
    Private NETElapsed_Time As TimeSpan
    Private NETstrElaptime As String

    ''' <summary>
    ''' Used in OnReceive as byte offset 12, where the IPv4 header stores the source address.
    ''' </summary>
    Public Const VK_CLEAR As Integer = &HC

    ''' <summary>
    ''' Creates a raw IPv4 socket and looks through mycomputerconnections for an interface whose
    ''' name matches strAdapter, ignoring case. On a match it takes the first IPv4 unicast address
    ''' and binds to it. It returns True even when no name matches, and also when BindSocket fails,
    ''' because BindSocket handles its own errors. Only exceptions thrown here return False, after
    ''' setting the condition and error flags.
    ''' </summary>
    Public Function NetworkPacket(ByVal strAdapter As String) As Boolean

        Try

            socketz = New Socket(AddressFamily.InterNetwork, SocketType.Raw, ProtocolType.IP)
            Dim intCountNetInterfaces As Integer = mycomputerconnections.Count

            Dim intNetInterface As Integer = 0
            Do Until intNetInterface = intCountNetInterfaces

                Dim strName As String = (mycomputerconnections(intNetInterface).Name.ToString)

                If strName.ToUpper = strAdapter.ToUpper Then
                    For intNetInterface2 As Integer = 0 To mycomputerconnections(intNetInterface).GetIPProperties.UnicastAddresses.Count - 1
                        If mycomputerconnections(intNetInterface).GetIPProperties.UnicastAddresses(intNetInterface2).Address.AddressFamily = AddressFamily.InterNetwork Then
                            myip = mycomputerconnections(intNetInterface).GetIPProperties.UnicastAddresses(intNetInterface2).Address

                            BindSocket()
                            Exit For

                        End If
                    Next
                End If
                intNetInterface += 1
                ' boolStop is checked after each interface, so a stop request ends the search
                ' without binding anything further.
                If boolStop Then Exit Function

            Loop

        Catch ex As SocketException

            Dim strBack As String = ex.ToString
            ' Raw sockets fail without elevation. When the exception text mentions permissions,
            ' the user is told to run as administrator instead of seeing the raw message.
            Dim intBack As Integer = strBack.IndexOf("permissions")
            If intBack > 0 Then
                strErrorBack = " - Condition execution error: Building a network socket requires administrator.  Run as administrator."
            Else
                strErrorBack = " - Condition execution error: " & ex.Message
            End If
            boolConditionCatch = True
            boolStarted = False
            boolRunErrors = True
            Return False

        Catch ex As Exception

            boolConditionCatch = True
            boolStarted = False
            strErrorBack = " - Condition execution error: " & ex.Message
            boolRunErrors = True
            Return False

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Binds the raw socket to myip on any port and switches on receive-all so every IP packet on
    ''' that interface is delivered. It then starts the first asynchronous receive into bytedata.
    ''' myip must already be set, which NetworkPacket ensures before calling. A failure is recorded
    ''' in strErrorBack and boolRunErrors and is not rethrown.
    ''' </summary>
    Public Sub BindSocket()

        Try
            socketz.Bind(New IPEndPoint(myip, 0))
            socketz.SetSocketOption(SocketOptionLevel.IP, SocketOptionName.AcceptConnection, True)

            Dim IncludeHdr() As Byte = New Byte(3) {1, 0, 0, 0}
            Dim RetBuf() As Byte = New Byte(3) {1, 0, 0, 0}

            ' The four-byte input value 1 enables ReceiveAll. Without it, the raw socket would not
            ' receive the adapter's other traffic.
            socketz.IOControl(IOControlCode.ReceiveAll, IncludeHdr, RetBuf)

            socketz.Blocking = False
            ' ReDim uses an upper bound, so the buffer holds ReceiveBufferSize + 1 bytes.
            ReDim bytedata(socketz.ReceiveBufferSize)


            ' boolStarted must be True before the first packet arrives, because OnReceive only
            ' evaluates filters while it, or the packet display, is on.
            boolStarted = True
            socketz.BeginReceive(bytedata, 0, bytedata.Length, SocketFlags.None, New AsyncCallback(AddressOf OnReceive), Nothing)
            boolHasBuiltSocket = True

            EventArrayAdd("1|evt|Network Socket Built during condition|evt|2", "info")

        Catch ex As Exception

            strErrorBack = " - Network Packet: The socket failed to bind.  Here is the error: " & ex.Message
            boolRunErrors = True

        End Try
    End Sub

    ''' <summary>
    ''' Completion callback for each receive. It reads the IPv4 header fields from bytedata and
    ''' keeps only traffic to or from myip. Each enabled filter is tested independently, so several
    ''' may fire for one packet, and any match sets boolConditionCatch and clears boolStarted.
    ''' Finally it re-arms the receive unless the timeout has passed or the condition is already
    ''' settled.
    ''' </summary>
    Public Sub OnReceive(ByVal asyncresult As System.IAsyncResult)

        Try
            socketz.EndReceive(asyncresult)
        Catch ex As Exception
            ' If EndReceive fails, for example because the socket was closed, no new receive is
            ' issued, so capturing stops here.
            Exit Sub
        End Try

        If boolStarted Or boolShowNetworkPackets Then

            ' Bytes 2–3 hold the IPv4 total length in network order. It is clamped to the buffer
            ' size so the payload loop cannot read past bytedata.
            Dim len As UInteger = BitConverter.ToUInt16(CType(Byteswap(bytedata, 2), Byte()), 0)
            If len > bytedata.Length Then len = CUInt(bytedata.Length)
            ' Offsets 20 and 22 are the first two 16-bit words after a 20-byte IPv4 header, which
            ' are the source and destination ports for TCP and UDP. For other protocols these
            ' values are whatever bytes sit there.
            sourceport = BitConverter.ToUInt16(CType(Byteswap(bytedata, 20), Byte()), 0)
            destinationport = BitConverter.ToUInt16(CType(Byteswap(bytedata, 22), Byte()), 0)
            ' Byte 9 is the IPv4 protocol number, mapped to a name. Numbers not listed are shown
            ' as decimal text, so 47 becomes "47".
            Select Case bytedata(9)
                Case &H0
                    Typez = "HOPOPT"
                Case &H1
                    Typez = "ICMP"
                Case &H2
                    Typez = "IGMP"
                Case &H3
                    Typez = "GGP"
                Case &H4
                    Typez = "IP-in-IP"
                Case &H5
                    Typez = "ST"
                Case &H6
                    Typez = "TCP"
                Case &H7
                    Typez = "CBT"
                Case &H8
                    Typez = "EGP"
                Case &H9
                    Typez = "IGP"
                Case &HC
                    Typez = "PUP"
                Case &HF
                    Typez = "XNET"
                Case &H11
                    Typez = "UDP"
                Case &H12
                    Typez = "MUX"
                Case &H13
                    Typez = "HMP"
                Case &H1B
                    Typez = "RDP"
                Case &H29
                    Typez = "IPv6"
                Case &H32
                    Typez = "ESP"
                Case &H33
                    Typez = "AH"
                Case &H38
                    Typez = "TLSP"
                Case &H39
                    Typez = "SKIP"
                Case &H3A
                    Typez = "IPv6-icmp"
                Case &H5E
                    Typez = "IPIP"
                Case &H61
                    Typez = "ETHERIP"
                Case &H62
                    Typez = "ENCAP"
                Case &H73
                    Typez = "L2TP"
                Case Else
                    Typez = bytedata(9).ToString
            End Select

            ' The four address bytes are read in wire order and wrapped as an IPAddress, so they
            ' compare directly with myip.
            ipfrom = New IPAddress(BitConverter.ToUInt32(bytedata, VK_CLEAR))
            ipto = New IPAddress(BitConverter.ToUInt32(bytedata, 16))

            ' Keeps only packets to or from this adapter, and skips those whose source and
            ' destination are the same.
            If (ipfrom.Equals(myip) Or ipto.Equals(myip)) And Not ipto.Equals(ipfrom) Then
                stringz = ""
                ' Payload text starts at byte 26 and runs to the clamped length. Letters and
                ' digits are kept and every other byte becomes ".", so "GET /a" shows as "GET..a".
                For i As Long = 26 To len - 1
                    If Char.IsLetterOrDigit(Chr(bytedata(i))) Then
                        stringz = stringz & Chr(bytedata(i))
                    Else
                        stringz = stringz & "."
                    End If
                Next

                If boolSourceAddress Then
                    If ipfrom.Equals(ipSource) Then
                        EventArrayAdd("43|evt|Macro condition - Network Packet Detect: Source match|evt|2", "macro")
                        boolConditionCatch = True
                        boolStarted = False
                    End If
                End If

                If boolDestinationAddress Then
                    If ipto.Equals(ipDest) Then
                        EventArrayAdd("43|evt|Macro condition - Network Packet Detect: Destination match|evt|2", "macro")
                        boolConditionCatch = True
                        boolStarted = False
                    End If
                End If

                If boolPacketContainsString Then

                    If stringz <> "" Then

                        ' A plain, case-sensitive substring search on the dotted payload text.
                        ' Search strings containing punctuation or spaces can only match "."
                        ' there.
                        Dim intNetIndex As Integer = stringz.IndexOf(strPacketContainString)

                        If intNetIndex >= 0 Then
                            EventArrayAdd("43|evt|Macro condition - Network Packet Detect: String match|evt|2", "macro")
                            boolConditionCatch = True
                            boolStarted = False
                        End If
                    End If
                End If

                '------PACKET TYPE--------------------------------------------
                If boolPacketTypeTCP Then
                    If Typez = "TCP" Then
                        EventArrayAdd("43|evt|Macro condition - Network Packet Detect: TCP match|evt|2", "macro")
                        boolConditionCatch = True
                        boolStarted = False
                    End If
                End If

                If boolPacketTypeUDP Then
                    If Typez = "UDP" Then
                        EventArrayAdd("43|evt|Macro condition - Network Packet Detect: UDP match|evt|2", "macro")
                        boolConditionCatch = True
                        boolStarted = False
                    End If
                End If

                If boolPacketTypeICMP Then
                    If Typez = "ICMP" Then
                        EventArrayAdd("43|evt|Macro condition - Network Packet Detect: ICMP match|evt|2", "macro")
                        boolConditionCatch = True
                        boolStarted = False
                    End If
                End If

                '-----PACKET COUNT------------------------------------------------------------------------
                If boolPacketCountTCP Then
                    If Typez = "TCP" Then
                        If intPackCount = intPacketCount Then
                            EventArrayAdd("43|evt|Macro condition - Network Packet Detect: TCP count match|evt|2", "macro")
                            boolConditionCatch = True
                            boolStarted = False
                        End If
                        strConditionalDisplay = "TCP packet count: " & intPackCount
                        intPackCount += 1
                    End If
                End If

                If boolPacketCountUDP Then
                    If Typez = "UDP" Then
                        If intPackCount = intPacketCount Then
                            EventArrayAdd("43|evt|Macro condition - Network Packet Detect: UDP count match|evt|2", "macro")
                            boolConditionCatch = True
                            boolStarted = False
                        End If
                        strConditionalDisplay = "UDP packet count: " & intPackCount
                        intPackCount += 1
                    End If
                End If

                If boolPacketCountICMP Then
                    If Typez = "ICMP" Then
                        If intPackCount = intPacketCount Then
                            EventArrayAdd("43|evt|Macro condition - Network Packet Detect: ICMP count match|evt|2", "macro")
                            boolConditionCatch = True
                            boolStarted = False
                        End If
                        strConditionalDisplay = "ICMP packet count: " & intPackCount
                        intPackCount += 1
                    End If
                End If

                '-----TOTAl PACKETS-------------------------------------------------------------------
                If boolPacketCountTotal Then
                    If intPackCount = intPacketCount Then
                        EventArrayAdd("43|evt|Macro condition - Network Packet Detect: Packet count match|evt|2", "macro")
                        boolConditionCatch = True
                        boolStarted = False
                    End If
                    strConditionalDisplay = "Packet count: " & intPackCount
                    intPackCount += 1
                End If

                '----PORT NUMBER----------------------------------------------------------------

                If boolPacketSourcePortNumber Then
                    If sourceport = intPacketSourceDestPortNumber Then
                        EventArrayAdd("43|evt|Macro condition - Network Packet Detect: Source port match|evt|2", "macro")
                        boolConditionCatch = True
                        boolStarted = False
                    End If
                End If
                If boolPacketDestPortNumber Then
                    If destinationport = intPacketSourceDestPortNumber Then
                        EventArrayAdd("43|evt|Macro condition - Network Packet Detect: Destination port match|evt|2", "macro")
                        boolConditionCatch = True
                        boolStarted = False
                    End If
                End If

                ' Signals the display timer that the parsed fields hold a new packet. Packets
                ' arriving between ticks overwrite each other, so only the latest one is shown.
                boolNewNetPacket = True
            End If
        End If

        ' Once the elapsed time reaches intPacketTimeOut, the method returns before re-arming the
        ' receive. No further packets are read, and the condition is reported as skipped.
        If intPacketTimeOut <> 0 Then

            NETstop_Time = Now
            NETElapsed_Time = NETstop_Time.Subtract(NETstart_Time)
            NETstrElaptime = NETElapsed_Time.TotalMilliseconds.ToString("0")
            If CInt(NETstrElaptime) >= intPacketTimeOut Then
                strErrorBack = " - The timeout value was passed.  Condition skipped... "
                Exit Sub
            End If

        End If

        ' The receive continues only while the condition is not yet true or the packet window is
        ' showing, so capture keeps running for display after a match.
        If boolConditionTrue = False Or boolShowNetworkPackets = True Then
            Try
                socketz.BeginReceive(bytedata, 0, bytedata.Length, SocketFlags.None, New AsyncCallback(AddressOf OnReceive), Nothing)
            Catch ex As Exception

            End Try

        End If


    End Sub

    ''' <summary>
    ''' Returns the two bytes at index and index+1 in reverse order, so BitConverter on a
    ''' little-endian machine reads a network-order 16-bit value. For example, bytes 01 2C become 2C
    ''' 01, which reads as 300.
    ''' </summary>
    Public Function Byteswap(ByVal bytez() As Byte, ByVal index As UInt32)

        Dim bytez1(1) As Byte
        bytez1(0) = bytez(index + 1)
        bytez1(1) = bytez(index)
        Return bytez1
    End Function

    ''' <summary>
    ''' Runs on the grid's UI thread through Invoke. The grid holds at most about 5000 rows; once
    ''' above that, each new row first removes the oldest one.
    ''' </summary>
    Public Sub DGVUpdate()

        If NetworkPackets.DGV.Rows.Count > 5000 Then NetworkPackets.DGV.Rows.RemoveAt(0)

        Dim rowz() As String = {ipfrom.ToString(), destinationport, ipto.ToString(), sourceport, Typez, stringz}

        NetworkPackets.DGV.Rows.Add(rowz)

        If boolScrolltoendgrid Then NetworkPackets.DGV.FirstDisplayedScrollingRowIndex = NetworkPackets.DGV.RowCount - 1

    End Sub
    Public Sub settext_NetworkPacketsrtxtOutput()

        NetworkPackets.rtxtOutput.AppendText(ipfrom.ToString & ":" & destinationport & ":" & ipto.ToString & ":" & sourceport & ":" & Typez & ":" & stringz & vbCrLf)
    End Sub
    ''' <summary>
    ''' While the packet window is on, the timer polls every VK_CAPITAL milliseconds (20), otherwise
    ''' once a second. Text and grid updates are marshalled to their controls' threads, and
    ''' boolNewNetPacket is cleared so the same packet is not added twice.
    ''' </summary>
    Public Sub TimerNetworkPacketsDisplay_Tick(sender As Object, e As EventArgs) Handles TimerNetworkPacketsDisplay.Tick

        If boolShowNetworkPackets Then
            TimerNetworkPacketsDisplay.Interval = VK_CAPITAL
            If boolNewNetPacket Then

                Try
                    If boolDisplayinrTxt Then NetworkPackets.rtxtOutput.BeginInvoke(New MethodInvoker(AddressOf settext_NetworkPacketsrtxtOutput))
                    If boolDisplayinGrid Then NetworkPackets.DGV.Invoke(New MethodInvoker(AddressOf DGVUpdate))
                Catch ex As Exception
                End Try

            End If
            boolNewNetPacket = False
        Else
            TimerNetworkPacketsDisplay.Interval = 1000
        End If
    End Sub

    Public Const VK_CAPITAL As Integer = &H14
#End Region

#Region "Error List, Status Bar, Options, and Trigger Macros"

    ''' <summary>
    ''' Sends strValue's message as a single ASCII UDP datagram. strValue has the form
    ''' "IP::Port::Message" and is split on "::". Parts after the third are ignored, so "a::b::c::d"
    ''' sends "c". The boolTCP flag is not read. Validation and send failures set strErrorBack and
    ''' boolRunErrors, and nothing is thrown to the caller.
    ''' </summary>
    Private Sub SendPacketString(ByVal boolUDP As Boolean, boolTCP As Boolean, strValue As String)

        If boolUDP Then

            If My.Computer.Network.IsAvailable Then

                Dim strValArray() As String = Split(strValue, "::")
                If strValArray.Count >= 3 Then

                    Dim strIPAddress As String = strValArray(0)
                    Dim ipParsed As IPAddress = Nothing
                    ' Rejects a malformed IP before any socket is created, so this path leaves no
                    ' client to close.
                    If Not IPAddress.TryParse(strIPAddress, ipParsed) Then
                        strErrorBack = " - Condition Send Packet String: IP address not valid " & strIPAddress
                        boolRunErrors = True
                        Exit Sub
                    End If

                    Dim strPort As String = strValArray(1)
                    Dim strValue1 As String = strValArray(2)
                    Try
                        udpclient = New UdpClient()

                        ' udpclient is untyped, so this call is late-bound. A non-numeric port
                        ' fails here inside the Try and is reported as a send error.
                        udpclient.Connect(strIPAddress, strPort)
                        EventArrayAdd("1|evt|UDP Socket Connected(" & strIPAddress & ":" & strPort & ")|evt|2", "info")

                        ' Encoding.ASCII replaces characters outside ASCII with "?".
                        Dim buf As Byte() = Encoding.ASCII.GetBytes(strValue1)
                        udpclient.Send(buf, buf.Length)
                        EventArrayAdd("42|evt|Macro action - UDP Send (" & strValue1 & ")|evt|2", "macro")
                        EventArrayAdd("1|evt|UDP Socket Closed(" & strIPAddress & ":" & strPort & ")|evt|2", "info")
                        udpclient.Close()
                    Catch exc As Exception
                        strErrorBack = " - Condition Send Packet String: Error trying to send udp packet = " & exc.Message
                        boolRunErrors = True
                        EventArrayAdd("1|evt|UDP Socket Closed(" & strIPAddress & ":" & strPort & ")|evt|2", "info")
                        udpclient.Close()
                    End Try

                Else
                    strErrorBack = " - Condition Send Packet String: Unable to split IP::Port:Message values"
                    boolRunErrors = True
                End If


            Else
                strErrorBack = " - Condition Send Packet String: Unable to detect network"
                boolRunErrors = True
            End If

        End If

    End Sub

#End Region

End Class
