Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Media
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.IO.Compression

Partial Public Class Main
    Inherits Form

    ' Position in a command just after "connect send", where its target and message begin.
    Public Const POS_AFTER_CONNECT_SEND = 13

    Public Function Condition_Run_Remote_do(strCommand As String) As Boolean
        Try

            ' Lowercased and split into at most 5 parts, so the fifth part keeps the rest of the
            ' text with its spaces. Part 0 is never read.
            Dim strCommandSplit() As String = Split(strCommand.ToLower, " ", 5)
            ' A bare keyword with nothing after it is rejected before strCommandSplit(1) is read.
            If strCommandSplit.Count = 1 Then
                Return False
            End If

            For Each strThisSplit In strCommandSplit
                ' A help token anywhere in the first five parts rejects the whole command,
                ' including one that appears inside a message.
                If strThisSplit = "?" Or strThisSplit = "-h" Or strThisSplit = "help" Or strThisSplit = "--help" Or strThisSplit = "/?" Then
                    Return False
                End If
            Next

            Dim strType As String
            Dim strAction As String
            Dim strData As String
            strType = strCommandSplit(1)

            strAction = ""
            If strCommandSplit.Count > 2 Then
                strAction = strCommandSplit(2)
            End If

            strData = ""
            If strCommandSplit.Count > 3 Then
                ' Only the fourth part is the value, so anything in the fifth part is ignored by
                ' "set".
                strData = strCommandSplit(3)
            End If

            If strType = "set" Then
                'this is a remote comm set command - set a remote or setting
                If strData = "" Then
                    'this command requires a value
                    Return False
                End If
                If strAction = "localip" Then
                    'local ip
                    strLocalIP = strData
                ElseIf strAction = "localport" Then
                    'local port
                    strLocalPort = strData
                ElseIf strAction = "remoteip" Then
                    'remote ip
                    strRemoteIP = strData
                ElseIf strAction = "remoteport" Then
                    'remote port
                    strRemotePort = strData
                ElseIf strAction = "remoteconnections" Then
                    ' Any value other than on or off leaves the flag unchanged, and the command
                    ' still returns True.
                    If strData.ToLower = "on" Then
                        boolRemoteEnabled = True
                    ElseIf strData.ToLower = "off" Then
                        boolRemoteEnabled = False
                    End If
                ElseIf strAction = "local" Then
                    ' These presets overwrite all four addresses and ports at once and switch
                    ' remote communication on.
                    strLocalIP = "0.0.0.0"
                    strRemoteIP = "127.0.0.1"
                    strRemotePort = "41414"
                    strLocalPort = "41414"
                    boolRemoteEnabled = True
                ElseIf strAction = "localremote" Then
                    strLocalIP = "192.168.1.51"
                    strRemoteIP = "192.168.1.53"
                    strRemotePort = "41414"
                    strLocalPort = "41414"
                    boolRemoteEnabled = True
                ElseIf strAction = "remotelocal" Then
                    strLocalIP = "0.0.0.0"
                    strRemoteIP = "192.168.1.51"
                    strRemotePort = "41414"
                    strLocalPort = "41414"
                    boolRemoteEnabled = True
                Else
                    Return False
                End If
            ElseIf strType = "help" Then
                'this is requested help
                Return False
            ElseIf strType = "show" Then
                'this is simply a request to show the remote terminal
                Return False
            ElseIf strType = "send" Then
                ' Sending needs both remote communication and sending from this instance switched
                ' on.
                If boolRemoteEnabled = False Then
                    Return False
                End If
                If boolenablesendingfromthismmm_remote = False Then
                    Return False
                End If
                'this tells the macro to send remote messages from this instance of mmm
                If strAction = "" Then
                    'this command requires a value
                    Return False
                End If

                ' A colon in the second token means an explicit host:port target instead of the
                ' stored remote host.
                If strAction.Contains(":") Then
                    Dim strActionConverted As String = Condition_ConvertVariables(strAction, "")
                    ' Limit 2 splits only at the first colon, so a port part that holds another
                    ' colon fails IsNumeric.
                    Dim varArray() As String = Split(strActionConverted, ":", 2)
                    If varArray.Count >= 2 Then
                        If IsNumeric(varArray(1)) Then
                            Dim intPos As Integer = strAction.Length
                            Dim intPos2 As Integer = 2

                            Dim strSendMessage As String = Mid(strCommand, POS_AFTER_CONNECT_SEND + intPos + intPos2)
                            'We have a message to send along with an IP and Port
                            If strSendMessage.Trim.ToUpper = "CONNECTIONCHECK" Then
                                ' The compare ignores case and surrounding spaces, and the local
                                ' port is appended after a "::" separator.
                                strSendMessage = strSendMessage & "::" & strLocalPort
                            End If
                            If strSendMessage.Trim.ToUpper = "EVENTVIEWER" Then
                                strSendMessage = strSendMessage & "::" & strLocalPort
                            End If

                            If IPAddress.TryParse(varArray(0), Nothing) Then
                                'The IP is valid so no action required.
                            Else
                                'Received is not an IP.  It must be a DNS so we need to try to resolve it.
                                Dim address = System.Net.Dns.Resolve(varArray(0))
                                ' Only the first resolved address is used. An empty list throws
                                ' here and ends in the generic error log.
                                If IPAddress.TryParse(address.AddressList(0).MapToIPv4.ToString, Nothing) Then
                                    varArray(0) = address.AddressList(0).MapToIPv4.ToString
                                Else
                                    EventArrayAdd("3|evt|Macro action - Remote send: '" & varArray(0) & "' is not a valid IP or DNS could not resolve the IP.  Aborting..|evt|1", "err")
                                    Return False
                                End If
                            End If

                            ' IsNumeric accepts values such as "1.5" or very large numbers. CInt
                            ' rounds the first and overflows on the second, and an overflow
                            ' reaches the catch block.
                            sendTCPData(strSendMessage, varArray(0), CInt(varArray(1)))
                        Else
                            'We have an action.  Perhaps it is not a number because it contains some event identifier.

                            EventArrayAdd("2|evt|Macro action - Remote send: '" & strAction & "' looks like an IP:PORT however port is not numeric|evt|2", "warning")
                            If strRemoteIP <> "" Then
                                EventArrayAdd("2|evt|Macro action - Remote send: Sending as a string to '" & strRemoteIP & "'|evt|2", "warning")
                                ' The whole text from character 13 is sent, including the token
                                ' that looked like host:port.
                                Dim strWork As String = Mid(strCommand, POS_AFTER_CONNECT_SEND)

                                ' A stored host name is resolved on every send, and the stored
                                ' value itself is not replaced.
                                If IPAddress.TryParse(strRemoteIP, Nothing) = False Then
                                    'Received is not an IP.  It must be a DNS so we need to try to resolve it.
                                    Dim address = System.Net.Dns.Resolve(strRemoteIP)
                                    If IPAddress.TryParse(address.AddressList(0).MapToIPv4.ToString, Nothing) Then
                                        sendTCPData(strWork, address.AddressList(0).MapToIPv4.ToString, CInt(strRemotePort))
                                    Else
                                        EventArrayAdd("3|evt|Macro action - Remote send: '" & strRemoteIP & "' is not a valid IP or DNS could not resolve the IP.  Aborting..|evt|1", "err")
                                        Return False
                                    End If
                                Else
                                    'The IP is valid so send to it directly.
                                    sendTCPData(strWork, strRemoteIP, CInt(strRemotePort))
                                End If
                            Else
                                EventArrayAdd("2|evt|Macro action - Remote send: No remote host set.  Aborting...|evt|2", "err")
                                Return False
                            End If
                        End If
                    End If
                Else
                    'We do not have a message with IP and Port.
                    If strAction.Trim.ToUpper = "CONNECTIONCHECK" Then
                        ' CONNECTIONCHECK and EVENTVIEWER without host:port go to strRemoteIP
                        ' without resolving it first.
                        Dim strWork As String = Mid(strCommand, POS_AFTER_CONNECT_SEND)
                        strWork = strWork & "::" & strLocalPort
                        sendTCPData(strWork, strRemoteIP, CInt(strRemotePort))
                    ElseIf strAction.Trim.ToUpper = "EVENTVIEWER" Then
                        Dim strWork As String = Mid(strCommand, POS_AFTER_CONNECT_SEND)
                        strWork = strWork & "::" & strLocalPort
                        sendTCPData(strWork, strRemoteIP, CInt(strRemotePort))
                    Else
                        'if the user doesn't specify either the port or the IP and port, then we assume to use the remote IP address that's currently set
                        Dim strWork As String = Mid(strCommand, POS_AFTER_CONNECT_SEND)

                        If IPAddress.TryParse(strRemoteIP, Nothing) = False Then
                            'Received is not an IP.  It must be a DNS so we need to try to resolve it.
                            Dim address = System.Net.Dns.Resolve(strRemoteIP)
                            If IPAddress.TryParse(address.AddressList(0).MapToIPv4.ToString, Nothing) Then
                                sendTCPData(strWork, address.AddressList(0).MapToIPv4.ToString, CInt(strRemotePort))
                            Else
                                EventArrayAdd("3|evt|Macro action - Remote send: '" & strRemoteIP & "' is not a valid IP or DNS could not resolve the IP.  Aborting..|evt|1", "err")
                                Return False
                            End If
                        Else
                            'The IP is valid so send to it directly.
                            sendTCPData(strWork, strRemoteIP, CInt(strRemotePort))
                        End If
                    End If
                End If
            Else
                EventArrayAdd("3|evt|Macro action - Remote: Command not recognised (not SEND/SET/CLOSE) Aborting...|evt|1", "err")
                Return False
            End If

        Catch ex As Exception
            ' These checks compare the exact English exception text. A localized message falls
            ' through to the generic log below.
            If ex.Message = "No such host is known" Then
                EventArrayAdd("3|evt|Macro action - Remote send: Failed because the IP is bad or the host name could not be resolved|evt|1", "err")
                Return False
            ElseIf ex.Message = "Value cannot be null." & vbNewLine & "Parameter name: hostName" Then
                EventArrayAdd("3|evt|Macro action - Remote: Failed to send because no receiving host is defined.  Error is '" & ex.Message & "'|evt|1", "err")
                Return False
            End If

            EventArrayAdd("3|evt|Macro action - Remote: Failed unexpectedly with: " & ex.Message & "|evt|1", "err")
            Return False
        End Try
        ' Reached only when no branch returned early, so an unrecognized on/off value still counts
        ' as success.
        Return True
    End Function

    Public Function condition_run_debug_network(strCommand As String) As Boolean
        ' On refusal the reason is left in strErrorBack and boolRunErrors is set for the caller,
        ' and nothing is sent.
        If boolRemoteEnabled = False Then
            strErrorBack = " - Remote communication must be enabled within 'Settings - Remote'"
            boolRunErrors = True
            Return False
        End If
        Terminal.doSend(strCommand)
        Return True
    End Function

    Public Function FileCheck(strFile As String) As Boolean
        'Checks for the existence of a file and returns a boolean value
        'Returns true if the file exists
        'Returns false if the file does not exist
        Try
            If My.Computer.FileSystem.FileExists(strFile) = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
