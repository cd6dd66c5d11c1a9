Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Files, folders, processes, ports"

    ''' <summary>
    ''' FILE (boolFile True) and FOLDER (False) conditions: True when the path exists.
    ''' </summary>
    Private Function Condition_RUN_FileFolderExist(strPath As String, boolFile As Boolean) As Boolean
        strPath = Condition_PathOnDisk(strPath)
        If boolFile = True Then
            Return My.Computer.FileSystem.FileExists(strPath)
        Else
            Return My.Computer.FileSystem.DirectoryExists(strPath)
        End If
    End Function

    ''' <summary>
    ''' RunConditionAction upper-cases most condition values, paths included. Windows does not
    ''' mind; where names are case-sensitive a path that is not found as given is looked up part
    ''' by part without case. A path whose last part is not there yet (a file to write) gets the
    ''' folder found. It is returned unchanged when that finds nothing.
    ''' </summary>
    Private Function Condition_PathOnDisk(strPath As String) As String
        If strPath = "" OrElse File.Exists(strPath) OrElse Directory.Exists(strPath) Then Return strPath
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then Return strPath
        Try
            Dim strFull As String = Path.GetFullPath(strPath.Replace("\"c, "/"c))
            Dim strFound As String = Path.GetPathRoot(strFull)
            Dim strParts As String() = strFull.Substring(strFound.Length).Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
            For Each strPart As String In strParts
                Dim strNext As String = Nothing
                For Each strEntry As String In Directory.GetFileSystemEntries(strFound)
                    If String.Compare(Path.GetFileName(strEntry), strPart, True) = 0 Then
                        strNext = strEntry
                        If Path.GetFileName(strEntry) = strPart Then Exit For
                    End If
                Next
                If strNext Is Nothing Then Return If(strPart Is strParts.Last, Path.Combine(strFound, strPart), strPath)
                strFound = strNext
            Next
            Return strFound
        Catch ex As Exception
            Return strPath
        End Try
    End Function

    ''' <summary>
    ''' FILE SIZE and FOLDER SIZE conditions: the size in bytes, a folder summed over all its
    ''' subfolders. lngCompare is the value the caller compares with; it is only logged. A missing
    ''' path throws, and RunConditionAction reports the message.
    ''' </summary>
    Private Function Condition_RUN_FileFolderSize(boolFile As Boolean, strPath As String, lngCompare As Long) As Long
        Dim lngSize As Long = 0
        strPath = Condition_PathOnDisk(strPath)
        If boolFile = True Then
            lngSize = My.Computer.FileSystem.GetFileInfo(strPath).Length
        Else
            For Each strFile As String In Directory.GetFiles(strPath, "*", IO.SearchOption.AllDirectories)
                lngSize += New FileInfo(strFile).Length
            Next
        End If
        EventArrayAdd("43|evt|Macro condition - Size of '" & strPath & "' is " & lngSize & " bytes (compared with " & lngCompare & ")|evt|2", "macro")
        Return lngSize
    End Function

    ''' <summary>
    ''' FOLDER FILE COUNT condition: the number of files directly inside the folder.
    ''' </summary>
    Private Function Condition_RUN_FolderFileCount(strPath As String) As Long
        Return Directory.GetFiles(Condition_PathOnDisk(strPath)).Length
    End Function

    ''' <summary>
    ''' FILE HASH condition and action: the hash of the file as upper-case hex, e.g. an MD5 of
    ''' "FDE1A020B60FE8AEEB2B620213B9B789". strAlgorithm is MD5, SHA1, SHA256, SHA384 or SHA512.
    ''' The FILE HASH action writes the result to strDestination itself, so it is only logged here;
    ''' boolLog (always True from the callers) logs the result.
    ''' </summary>
    Private Function Condition_RUN_FileHash(strFile As String, strDestination As String, strAlgorithm As String, boolLog As Boolean) As String
        Dim hashAlgorithm As HashAlgorithm
        Select Case strAlgorithm.ToUpper.Trim
            Case "MD5" : hashAlgorithm = MD5.Create()
            Case "SHA1" : hashAlgorithm = SHA1.Create()
            Case "SHA256" : hashAlgorithm = SHA256.Create()
            Case "SHA384" : hashAlgorithm = SHA384.Create()
            Case "SHA512" : hashAlgorithm = SHA512.Create()
            Case Else
                Throw New Exception("FILE HASH: '" & strAlgorithm & "' is not a hash algorithm (MD5, SHA1, SHA256, SHA384, SHA512)")
        End Select
        Dim strHash As String
        Using hashAlgorithm
            Using fs As FileStream = File.OpenRead(Condition_PathOnDisk(strFile))
                strHash = BitConverter.ToString(hashAlgorithm.ComputeHash(fs)).Replace("-", "").ToUpper
            End Using
        End Using
        If boolLog = True Then
            EventArrayAdd("42|evt|Macro action - File Hash " & strAlgorithm.ToUpper & " (" & strFile & ") = " & strHash & "|evt|2", "macro")
        End If
        Return strHash
    End Function

    ''' <summary>
    ''' PROCESS NAME (boolByName True) and PROCESS ID conditions: True when such a process runs.
    ''' The name arrives upper-cased, so it is compared without case; a trailing ".exe" is
    ''' ignored.
    ''' </summary>
    Private Function Condition_RUN_ProcessExist(boolByName As Boolean, strValue As String) As Boolean
        If boolByName = True Then
            Dim strName As String = strValue.Trim
            If strName.ToUpper.EndsWith(".EXE") Then strName = strName.Remove(strName.Length - 4)
            For Each myProcess As Process In Process.GetProcesses()
                Try
                    If String.Compare(myProcess.ProcessName, strName, True) = 0 Then Return True
                Catch ex As InvalidOperationException
                    'the process ended while the list was read
                End Try
            Next
            Return False
        Else
            If IsNumeric(strValue) = False Then
                strErrorBack = " - Condition PROCESS ID: '" & strValue & "' is not a number"
                boolRunErrors = True
                Return False
            End If
            Try
                Dim myProcess As Process = Process.GetProcessById(CInt(strValue))
                Return myProcess.HasExited = False
            Catch ex As ArgumentException
                'no process with this id
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' TCP PORT OPEN condition: True when a TCP connection to strIP:intPort succeeds within
    ''' intTimeout milliseconds. UDP has no connection to test; the callers always ask for TCP.
    ''' </summary>
    Private Function Condition_RUN_PortScan(strIP As String, intPort As Integer, boolTCP As Boolean, boolUDP As Boolean, intTimeout As Integer) As Boolean
        If boolTCP = False Then Return False
        Using client As New TcpClient
            Try
                Dim connectTask As Task = client.ConnectAsync(strIP, intPort)
                If connectTask.Wait(intTimeout) = True Then
                    Return client.Connected
                End If
            Catch ex As Exception
                'refused or unreachable: the port is closed
            End Try
        End Using
        Return False
    End Function

    ''' <summary>
    ''' FILE COPY of a folder with RECURSIVE: copies the folder with its subfolders. With NOCREATE
    ''' a missing destination skips the copy. boolX is always False from the callers.
    ''' </summary>
    Private Sub Condition_CopyDirectory(strSrc As String, strDst As String, boolShowUI As Boolean, boolOverWrite As Boolean, boolNoCreate As Boolean, boolX As Boolean)
        If My.Computer.FileSystem.DirectoryExists(strDst) = False And boolNoCreate = True Then
            EventArrayAdd("2|evt|Macro action - File Copy skipped because dest does not exist and NOCREATE set (" & strDst & ")|evt|2", "warning")
            Exit Sub
        End If
        If boolShowUI = True Then
            My.Computer.FileSystem.CopyDirectory(strSrc, strDst, UIOption.AllDialogs)
        Else
            My.Computer.FileSystem.CopyDirectory(strSrc, strDst, boolOverWrite)
        End If
        EventArrayAdd("42|evt|Macro action - File Copy (DIRECTORY: " & strSrc & " to " & strDst & ")|evt|2", "macro")
    End Sub

    ''' <summary>
    ''' PIXEL RANGE SAVE: True when the text can be used as a file path, i.e. it is not empty and
    ''' holds no character that a path or a file name may not contain.
    ''' </summary>
    Private Function IsValidFileNameOrPath(s As String) As Boolean
        If s Is Nothing OrElse s.Trim = "" Then Return False
        If s.IndexOfAny(Path.GetInvalidPathChars()) > -1 Then Return False
        Try
            Dim strFileName As String = Path.GetFileName(s)
            If strFileName = "" Then Return False
            If strFileName.IndexOfAny(Path.GetInvalidFileNameChars()) > -1 Then Return False
            Dim strFull As String = Path.GetFullPath(s)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Email"

    ' SMTP settings from the last SEND EMAIL SETUP:: value (format: coord email_setup_format).
    Private strEmailServer As String
    Private intEmailPort As Integer = 25
    Private boolEmailSSL As Boolean
    Private credEmail As NetworkCredential

    ''' <summary>
    ''' SEND EMAIL with a SETUP:: value, also called by DialogEmailSetup:
    ''' SETUP::SERVER=host::PORT=n::SSL=True|False::USER=name::PASS=password. PASS is the last field
    ''' and takes the rest of the value, so a password may hold "::". An empty USER sends without
    ''' credentials.
    ''' </summary>
    Public Function Condition_Run_Email_Setup(strValue As String) As Boolean
        Dim strServer As String = ""
        Dim strPort As String = "25"
        Dim strSSL As String = "False"
        Dim strUser As String = ""
        Dim strPass As String = ""
        Dim intPass As Integer = strValue.IndexOf("::PASS=", StringComparison.OrdinalIgnoreCase)
        Dim strFields As String = strValue
        If intPass > -1 Then
            strPass = strValue.Substring(intPass + 7)
            strFields = strValue.Substring(0, intPass)
        End If
        For Each strField As String In Split(strFields, "::")
            Dim intEquals As Integer = strField.IndexOf("=")
            If intEquals > 0 Then
                Dim strKeyValue As String = strField.Substring(intEquals + 1)
                Select Case strField.Substring(0, intEquals).Trim.ToUpper
                    Case "SERVER" : strServer = strKeyValue.Trim
                    Case "PORT" : strPort = strKeyValue.Trim
                    Case "SSL" : strSSL = strKeyValue.Trim
                    Case "USER" : strUser = strKeyValue
                End Select
            End If
        Next
        If strServer = "" Then
            strErrorBack = " - SEND EMAIL SETUP: No SERVER is given.  The format is SETUP::SERVER=host::PORT=25::SSL=False::USER=name::PASS=password"
            boolRunErrors = True
            Return False
        End If
        If IsNumeric(strPort) = False OrElse CInt(strPort) < 1 OrElse CInt(strPort) > 65535 Then
            strErrorBack = " - SEND EMAIL SETUP: PORT '" & strPort & "' must be a number between 1 and 65535"
            boolRunErrors = True
            Return False
        End If
        If strSSL.ToUpper <> "TRUE" And strSSL.ToUpper <> "FALSE" Then
            strErrorBack = " - SEND EMAIL SETUP: SSL '" & strSSL & "' must be True or False"
            boolRunErrors = True
            Return False
        End If
        strEmailServer = strServer
        intEmailPort = CInt(strPort)
        boolEmailSSL = CBool(strSSL)
        If strUser = "" Then
            credEmail = Nothing
        Else
            credEmail = New NetworkCredential(strUser, strPass)
        End If
        EventArrayAdd("42|evt|SETUP EMAIL - Server " & strEmailServer & ":" & intEmailPort & " SSL=" & boolEmailSSL & "|evt|2", "macro")
        Return True
    End Function

    ''' <summary>
    ''' SEND EMAIL with SEND::TO=..::FROM=..::SUBJECT=..::HTML=True|False::BODY=.. or with the path
    ''' of a file of TO=, FROM=, SUBJECT=, HTML= and BODY= lines (DialogEmailSend). BODY comes last
    ''' and takes the rest; '\n' in it is a line break. Several addresses in TO are separated by
    ''' commas or semicolons. Sent through the server of the last SETUP.
    ''' </summary>
    Private Function Condition_Run_Email(strValue As String) As Boolean
        If boolServerSetup = False Or strEmailServer = "" Then
            strErrorBack = " - SEND EMAIL: The email server is not set up.  Run SEND EMAIL with a SETUP:: value first"
            boolRunErrors = True
            Return False
        End If
        Dim strTo As String = ""
        Dim strFrom As String = ""
        Dim strSubject As String = ""
        Dim strHTML As String = "False"
        Dim strBody As String = ""
        Try
            Dim strFields As String
            Dim strDelimiter As String
            If strValue.ToUpper.StartsWith("SEND::") Then
                strFields = strValue.Substring(6)
                strDelimiter = "::"
            Else
                strFields = My.Computer.FileSystem.ReadAllText(strValue).Replace(vbCrLf, vbLf)
                strDelimiter = vbLf
            End If
            Dim intBody As Integer = strFields.IndexOf("BODY=", StringComparison.OrdinalIgnoreCase)
            If intBody > -1 Then
                strBody = strFields.Substring(intBody + 5).TrimEnd(vbLf)
                strFields = strFields.Substring(0, intBody)
            End If
            For Each strField As String In Split(strFields, strDelimiter)
                Dim intEquals As Integer = strField.IndexOf("=")
                If intEquals > 0 Then
                    Dim strKeyValue As String = strField.Substring(intEquals + 1).Trim
                    Select Case strField.Substring(0, intEquals).Trim.ToUpper
                        Case "TO" : strTo = strKeyValue
                        Case "FROM" : strFrom = strKeyValue
                        Case "SUBJECT" : strSubject = strKeyValue
                        Case "HTML" : strHTML = strKeyValue
                    End Select
                End If
            Next
            If strTo = "" Or strFrom = "" Then
                strErrorBack = " - SEND EMAIL: TO and FROM must be given.  The format is SEND::TO=..::FROM=..::SUBJECT=..::HTML=False::BODY=.."
                boolRunErrors = True
                Return False
            End If
            Using myMessage As New MailMessage()
                myMessage.From = New MailAddress(strFrom)
                myMessage.To.Add(strTo.Replace(";", ","))
                myMessage.Subject = strSubject
                myMessage.IsBodyHtml = (strHTML.Trim.ToUpper = "TRUE")
                myMessage.Body = strBody.Replace("'\n'", vbCrLf)
                Using mySmtp As New SmtpClient(strEmailServer, intEmailPort)
                    mySmtp.EnableSsl = boolEmailSSL
                    If credEmail IsNot Nothing Then mySmtp.Credentials = credEmail
                    mySmtp.Send(myMessage)
                End Using
            End Using
        Catch ex As Exception
            strErrorBack = " - SEND EMAIL: " & ex.Message
            boolRunErrors = True
            Return False
        End Try
        EventArrayAdd("42|evt|Macro action - Email sent to " & strTo & " (" & strSubject & ")|evt|2", "macro")
        Return True
    End Function

#End Region

#Region "Encrypt / decrypt"

    ''' <summary>
    ''' ENCRYPT/DECRYPT FILE (AES) and ENCRYPT/DECRYPT FOLDER (AES). strValue is "path::key" (as the
    ''' condition editor builds it) or "path": the file, or the folder whose files (with
    ''' subfolders) are processed. Each file is replaced by its encrypted or decrypted form.
    ''' Without a key in the value strPasswordKey (PasswordDialog) is used; when none is set the
    ''' dialog asks for it. An encrypted file holds a random salt, a key check, the IV and the AES-256 data; the
    ''' AES key and the key check are derived from the key and the salt.
    ''' </summary>
    Private Function Condition_Run_EncryptDecrypt(boolEncrypt As Boolean, strValue As String, boolFolder As Boolean) As Boolean
        Dim strMode As String = If(boolEncrypt, "ENCRYPT", "DECRYPT")
        Dim strKey As String = strPasswordKey
        Dim intKey As Integer = strValue.IndexOf("::")
        If intKey > -1 Then
            strKey = strValue.Substring(intKey + 2)
            strValue = strValue.Substring(0, intKey)
        End If
        If strKey = "" Then
            Me.Invoke(New MethodInvoker(Sub() PasswordDialog.ShowDialog()))
            strKey = strPasswordKey
        End If
        If strKey = "" Then
            strErrorBack = " - " & strMode & ": No encryption key was given"
            boolRunErrors = True
            Return False
        End If
        Dim strFiles As String()
        If boolFolder = True Then
            If My.Computer.FileSystem.DirectoryExists(strValue) = False Then
                strErrorBack = " - " & strMode & " FOLDER: The folder '" & strValue & "' does not exist"
                boolRunErrors = True
                Return False
            End If
            strFiles = Directory.GetFiles(strValue, "*", IO.SearchOption.AllDirectories)
        Else
            If My.Computer.FileSystem.FileExists(strValue) = False Then
                strErrorBack = " - " & strMode & " FILE: The file '" & strValue & "' does not exist"
                boolRunErrors = True
                Return False
            End If
            strFiles = New String() {strValue}
        End If
        For Each strFile As String In strFiles
            If boolStop = True Then Return False
            Try
                Dim bytIn As Byte() = File.ReadAllBytes(strFile)
                Dim bytOut As Byte()
                If boolEncrypt = True Then
                    bytOut = Condition_AesEncrypt(bytIn, strKey)
                Else
                    bytOut = Condition_AesDecrypt(bytIn, strKey)
                End If
                File.WriteAllBytes(strFile, bytOut)
                EventArrayAdd("42|evt|Macro action - " & strMode & " (AES): " & strFile & "|evt|2", "macro")
            Catch ex As CryptographicException
                strErrorBack = " - " & strMode & ": '" & strFile & "' could not be decrypted.  Wrong key or not an encrypted file"
                boolRunErrors = True
                Return False
            Catch ex As Exception
                strErrorBack = " - " & strMode & ": '" & strFile & "' " & ex.Message
                boolRunErrors = True
                Return False
            End Try
        Next
        Return True
    End Function

    Private Const intAesSaltLength As Integer = 16
    Private Const intAesIterations As Integer = 10000

    Private Function Condition_AesEncrypt(bytPlain As Byte(), strKey As String) As Byte()
        Dim bytSalt(intAesSaltLength - 1) As Byte
        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            rng.GetBytes(bytSalt)
        End Using
        Using aes As Aes = Aes.Create()
            Using ms As New MemoryStream()
                ms.Write(bytSalt, 0, bytSalt.Length)
                Using keyGen As New Rfc2898DeriveBytes(strKey, bytSalt, intAesIterations)
                    aes.Key = keyGen.GetBytes(32)
                    ms.Write(keyGen.GetBytes(16), 0, 16)
                End Using
                aes.GenerateIV()
                ms.Write(aes.IV, 0, aes.IV.Length)
                Using cs As New CryptoStream(ms, aes.CreateEncryptor(), CryptoStreamMode.Write)
                    cs.Write(bytPlain, 0, bytPlain.Length)
                    cs.FlushFinalBlock()
                    Return ms.ToArray()
                End Using
            End Using
        End Using
    End Function

    Private Function Condition_AesDecrypt(bytCipher As Byte(), strKey As String) As Byte()
        If bytCipher.Length < intAesSaltLength + 32 Then Throw New CryptographicException("Data too short")
        Dim bytSalt(intAesSaltLength - 1) As Byte
        Dim bytIV(15) As Byte
        Array.Copy(bytCipher, 0, bytSalt, 0, intAesSaltLength)
        Array.Copy(bytCipher, intAesSaltLength + 16, bytIV, 0, 16)
        Using aes As Aes = Aes.Create()
            Using keyGen As New Rfc2898DeriveBytes(strKey, bytSalt, intAesIterations)
                aes.Key = keyGen.GetBytes(32)
                If Not keyGen.GetBytes(16).SequenceEqual(bytCipher.Skip(intAesSaltLength).Take(16)) Then Throw New CryptographicException("Wrong key")
            End Using
            aes.IV = bytIV
            Using ms As New MemoryStream()
                Using cs As New CryptoStream(ms, aes.CreateDecryptor(), CryptoStreamMode.Write)
                    cs.Write(bytCipher, intAesSaltLength + 32, bytCipher.Length - intAesSaltLength - 32)
                    cs.FlushFinalBlock()
                    Return ms.ToArray()
                End Using
            End Using
        End Using
    End Function

#End Region

#Region "MySQL"

    ''' <summary>
    ''' MYSQL action: COMMAND::SERVER::DATABASE::USERNAME::PASSWORD::SQL[::TO STRING name]. The first
    ''' five parts are the connection information of mysql_inout (its part 0 is the command,
    ''' EXECUTE or QUERY). The SQL runs as given; the rows ("field: field" lines) go to the string
    ''' variable when TO STRING is given, and to the event log.
    ''' </summary>
    Private Function Condition_Run_Mysql(strValue As String) As Boolean
        Dim strSplit As String() = Split(strValue, "::")
        If strSplit.Count < 6 Then
            strErrorBack = " - MYSQL: The format is EXECUTE::SERVER::DATABASE::USERNAME::PASSWORD::SQL[::TO STRING variable]"
            boolRunErrors = True
            Return False
        End If
        Dim strVariable As String = ""
        Dim intLastSql As Integer = strSplit.Count - 1
        If strSplit(intLastSql).Trim.ToUpper.StartsWith("TO STRING ") Then
            strVariable = strSplit(intLastSql).Trim.Remove(0, 10).Trim
            intLastSql -= 1
        End If
        ' The SQL is everything between the password and an optional TO STRING part.
        Dim strSQL As String = String.Join("::", strSplit, 5, intLastSql - 4)
        Dim mysql As New mysql_inout
        If mysql.mysql_connection_info_builder(String.Join("::", strSplit, 0, 5)) = False Then
            strErrorBack = " - MYSQL: " & mysql.mysql_failed_return
            boolRunErrors = True
            Return False
        End If
        Dim strResult As String
        Try
            If strSplit(0).Trim.ToUpper = "QUERY" Then
                strResult = mysql.mysql_sql_query(strSQL)
            Else
                strResult = mysql.mysql_sql_execute(strSQL)
            End If
        Catch ex As Exception
            strErrorBack = " - MYSQL: " & ex.Message
            boolRunErrors = True
            Return False
        End Try
        If strResult = "mmm_err" Then
            strErrorBack = " - MYSQL: " & mysql.mysql_failed_return
            boolRunErrors = True
            Return False
        End If
        EventArrayAdd("42|evt|Macro action - MYSQL result: " & strResult & "|evt|2", "macro")
        If strVariable <> "" Then
            If Condition_RUN_DeclareVariables(strVariable, strResult, "string") = False Then
                strErrorBack = " - MYSQL: Could not define the variable '" & strVariable & "'"
                boolRunErrors = True
                Return False
            End If
        End If
        Return True
    End Function

#End Region

#Region "Running lines now / inline"

    ''' <summary>
    ''' Runs one macro line now, e.g. "X | RUN ACTION | MOUSE CLICK | ..." from DialogMouseClick
    ''' and FileHashDialog. It runs on its own thread because actions block; an error is logged
    ''' and shown when it is done.
    ''' </summary>
    Public Sub RunMacroAction(strLine As String, boolAndItem As Boolean)
        Dim th As New Thread(Sub()
                                 ' A stop left over from the last playback would end the action at once.
                                 If BWRun.IsBusy = False Then boolStop = False
                                 strErrorBack = ""
                                 boolRunErrors = False
                                 RunConditionAction(strLine, boolAndItem)
                                 If boolRunErrors = True Then
                                     EventArrayAdd("3|evt|Macro action - Run now (" & strLine & ")" & strErrorBack & "|evt|1", "err")
                                     MsgBox("The action failed" & strErrorBack, MsgBoxStyle.Exclamation, "Run action")
                                 End If
                             End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.IsBackground = True
        th.Start()
    End Sub

    ''' <summary>
    ''' RUN MACRO INLINE: reads the macro file and runs its lines here, one after the other,
    ''' through PlayLine as the playback loop does.
    ''' </summary>
    Private Function Condition_Run_MacroFile(strValue As String) As Boolean
        Dim strFile As String = strValue.Trim
        If My.Computer.FileSystem.FileExists(strFile) = False Then
            strErrorBack = " - RUN MACRO INLINE: The macro file '" & strFile & "' does not exist"
            Return False
        End If
        Dim strLines As String() = File.ReadAllLines(strFile)
        ' Only errors of the inline lines end the run; an earlier one of this line is kept.
        Dim boolRunErrorsBefore As Boolean = boolRunErrors
        boolRunErrors = False
        For Each strLine As String In strLines
            If boolStop = True Then Exit For
            If strLine.Trim = "" Then Continue For
            PlayLine(strLine)
            If boolRunErrors = True Then
                strErrorBack = " - RUN MACRO INLINE (" & strFile & ") line " & Split(strLine, strDelim)(0) & strErrorBack
                Return False
            End If
        Next
        boolRunErrors = boolRunErrorsBefore
        Return True
    End Function

    ''' <summary>
    ''' Keyboard Entry (Ctrl+K), also used by EditAddConditional for KEYBOARD KEYPRESS (it sets
    ''' boolFromEditAddConditional first): starts the one-key capture of BWKeyCaptureEvents, which
    ''' puts the captured key text in strPassValue.
    ''' </summary>
    Public Sub ctrl_k()
        boolConditionalKeyboardKeypress = False
        boolLClick_StopCatch = False
        boolLClickcatch = False
        strPassValue = ""
        If BWKeyCaptureEvents.IsBusy = False Then
            boolStartRunning = True
            start_Time = Now
            BWKeyCaptureEvents.RunWorkerAsync()
        End If
    End Sub

#End Region

End Class
