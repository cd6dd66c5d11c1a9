Imports System.ComponentModel
Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Threading
Imports netDumbster.smtp

''' <summary>
''' The macro engine: each test writes macro lines to a .mmmacro file, loads it with
''' Main.LoadMacroFile and plays it with Main.DoPlay, so every line goes through the playback loop
''' (BWRun), PlayLine, RunConditionAction and Condition_ACTION_Run. Conditions write a marker line
''' through OUTPUT TO FILE when they hold; the test reads that file back.
''' </summary>
Public Class EngineTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets its own temp folder named with a fresh GUID, so the macro file, out.txt
    ''' and every file a test makes stay apart from other tests; Dispose removes the folder.
    ''' </summary>
    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), "mmm_engine_" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' Every OUTPUT TO FILE marker built by Out is appended here, and Written reads it back.
    ''' </summary>
    Private ReadOnly strOut As String = Path.Combine(strDir, "out.txt")
    ''' <summary>
    ''' One Main form per test instance. Tests call its public members directly, and reach BWRun and
    ''' lstPlayErrors through reflection in Play.
    ''' </summary>
    Private ReadOnly frmMain As New Main

    ''' <summary>
    ''' The folder must exist before MacroFile or any OUTPUT TO FILE action writes into it.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(strDir)
    End Sub

    ''' <summary>
    ''' The form is disposed before the folder is deleted. Recursive deletion also removes the
    ''' subfolders some tests create, such as sub, bin, Data and Pics.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        frmMain.Dispose()
        Directory.Delete(strDir, True)
    End Sub

    ''' <summary>Plays the lines as the program does and returns the playback's error list.</summary>
    Private Function Play(ParamArray strLines() As String) As List(Of String)
        ' LoadMacroFile reads the numbered file MacroFile wrote. DoPlay starts playback, which
        ' runs on the BWRun worker, so this call returns before the macro ends.
        frmMain.LoadMacroFile(MacroFile(strLines))
        frmMain.DoPlay()
        ' BWRun is non-public, so reflection fetches the worker; its IsBusy is the only signal
        ' here that playback has finished.
        Dim bw As BackgroundWorker = GetType(Main).GetProperty("BWRun", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmMain)
        ' The deadline is 20 seconds. The loop pumps the message queue with DoEvents so that
        ' events the worker raises on the form's thread can run, and sleeps 10 ms between checks.
        Dim dtEnd As DateTime = Now.AddSeconds(20)
        While bw.IsBusy And Now < dtEnd
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        ' Fails with a message when the deadline passed, rather than returning an error list from
        ' a run that has not ended.
        Assert.False(bw.IsBusy, "playback did not end")
        ' The private error list is read after playback. A test that expects no errors asserts
        ' that it is empty, and the others match entries by their "Line N" text.
        Return GetType(Main).GetField("lstPlayErrors", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmMain)
    End Function

    ''' <summary>
    ''' All calls write the same test.mmmacro, so a later Play, such as the DROP TABLE in the MySQL
    ''' test's Finally block, overwrites the earlier macro.
    ''' </summary>
    Private Function MacroFile(strLines() As String) As String
        Dim strMacro As String = Path.Combine(strDir, "test.mmmacro")
        File.WriteAllLines(strMacro, strLines.Select(Function(s, i) (i + 1) & " | " & s))
        Return strMacro
    End Function

    ''' <summary>The OUTPUT TO FILE action that appends strText as a line to out.txt.</summary>
    Private Function Out(strText As String) As String
        ' For example, Out("odd") gives "OUTPUT TO FILE | <strDir>/out.txt::APPEND_NEWLINE::odd".
        ' It serves both after "RUN ACTION | " and as the trailing action of IF lines, where it
        ' runs only when the condition holds.
        Return "OUTPUT TO FILE | " & strOut & "::APPEND_NEWLINE::" & strText
    End Function

    Private Function Written() As String
        ' Returns an empty string when no marker was ever written, so "nothing held" compares as
        ' an empty string and not as an exception.
        If Not File.Exists(strOut) Then Return ""
        ' Joining with commas lets one Assert.Equal check both which markers were written and
        ' their order.
        Return String.Join(",", File.ReadAllLines(strOut))
    End Function

    <Fact>
    Public Sub VariablesAreDefinedConvertedAndCompared()
        Dim errs = Play("RUN ACTION | DEFINE STRING VARIABLE | %STRING1%::Hello",
                        "RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::5",
                        "RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::+7",
                        "RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::1.5",
                        "RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::*3",
                        "RUN ACTION | DEFINE BOOLEAN VARIABLE | %BOOLEAN1%::True",
                        "RUN ACTION | DEFINE STRING VARIABLE | %myname%::my %STRING1%",
                        "RUN ACTION | " & Out("%STRING1% %INTEGER1% %DECIMAL1% %BOOLEAN1% %MYNAME% %NOSUCH%"),
                        "IF | STRING VARIABLE | %STRING1% | IS | Hello | " & Out("string"),
                        "IF | STRING VARIABLE | %STRING1% | IS | Bye | " & Out("wrong string"),
                        "IF | INTEGER VARIABLE | %INTEGER1% | = | 12 | " & Out("integer"),
                        "IF | INTEGER VARIABLE | %INTEGER1% | > | 12 | " & Out("wrong integer"),
                        "IF | DECIMAL VARIABLE | %DECIMAL1% | = | 4.5 | " & Out("decimal"),
                        "IF | BOOLEAN VARIABLE | %BOOLEAN1% | IS TRUE | " & Out("boolean"),
                        "IF | BOOLEAN VARIABLE | %BOOLEAN1% | IS FALSE | " & Out("wrong boolean"),
                        "RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER2%::abc",
                        "RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::MAX1",
                        "RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL2%::2.5",
                        "IF | DECIMAL VARIABLE | %DECIMAL2% | = | %DECIMAL2% | " & Out("max %DECIMAL1%"),
                        "RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER3%::-3",
                        "IF | INTEGER VARIABLE | %INTEGER3% | IS ODD | 0 | " & Out("odd"),
                        "RUN ACTION | DEFINE STRING VARIABLE | %STRING3%::a.b-c",
                        "IF | STRING VARIABLE | %STRING3%.replace('.', '-') | IS | a-b-c | " & Out("replace"),
                        "IF | STRING VARIABLE | %STRING3%.Split('-', 1) | IS | c | " & Out("split"))
        Try
            ' After "MAX1", %DECIMAL1% still prints 4.5. %INTEGER3% = -3 passes IS ODD. Split('-',
            ' 1) works on the unreplaced "a.b-c", whose parts are "a.b" and "c", so index 1 gives
            ' "c".
            Assert.Equal("Hello 12 4.5 True my Hello %NOSUCH%,string,integer,decimal,boolean,max 4.5,odd,replace,split", Written())
            ' Calling Condition_ConvertVariables directly with the lower-case name gives the same
            ' expansion as the playback did.
            Assert.Equal("my Hello", frmMain.Condition_ConvertVariables("%myname%", ""))
            ' a non-numeric integer value is an error of its line only
            Assert.Equal(1, errs.Count)
            Assert.Contains("Line 16", errs(0))
        Finally
            ' The Finally block clears the custom variables and declares the built-in names this
            ' test changed back to empty strings or "0", even when an assertion failed.
            frmMain.ClearAllArrays("customvariables")
            For Each strV As String In {"%STRING1%", "%STRING3%", "%BOOLEAN1%"}
                frmMain.Condition_RUN_DeclareVariables(strV, "", "string")
            Next
            frmMain.Condition_RUN_DeclareVariables("%INTEGER1%", "0", "")
            frmMain.Condition_RUN_DeclareVariables("%DECIMAL1%", "0", "")
            frmMain.Condition_RUN_DeclareVariables("%DECIMAL2%", "0", "")
            frmMain.Condition_RUN_DeclareVariables("%INTEGER3%", "0", "")
        End Try
    End Sub

    <Fact>
    Public Sub ForEachLineInLoopsOverTheFileAndSkipsAMissingOne()
        Dim strIn As String = Path.Combine(strDir, "in.txt")
        File.WriteAllLines(strIn, {"alpha", "beta", "gamma"})
        ' %LINE% takes each line of in.txt in turn for the body between DO and NEXT FOR. The
        ' second loop names a missing file, so its body never runs, and playback goes on to write
        ' "end".
        Dim errs = Play("FOR | EACH | LINE IN | " & strIn & " | DO",
                        "RUN ACTION | " & Out("line %LINE%"),
                        "RUN ACTION | NEXT FOR",
                        "FOR | EACH | LINE IN | " & Path.Combine(strDir, "none.txt") & " | DO",
                        "RUN ACTION | " & Out("never"),
                        "RUN ACTION | NEXT FOR",
                        "RUN ACTION | " & Out("end"))
        Assert.Equal("line alpha,line beta,line gamma,end", Written())
        Assert.Equal(1, errs.Count)
        ' The single error is the missing-file loop's "does not exist" message.
        Assert.Contains("does not exist", errs(0))
    End Sub

    <Fact>
    Public Sub ForILoopsOverItsRangeUntilExitFor()
        ' The IF on the third line runs EXIT FOR when %I% is 3. This happens after that pass's
        ' output, so i=1 to i=3 are written and 4 and 5 are never reached.
        Dim errs = Play("FOR | I | = | 1 TO 5 | DO",
                        "RUN ACTION | " & Out("i=%I%"),
                        "IF | INTEGER VARIABLE | %I% | = | 3 | EXIT FOR",
                        "RUN ACTION | NEXT FOR")
        Assert.Empty(errs)
        Assert.Equal("i=1,i=2,i=3", Written())
    End Sub

    <Fact>
    Public Sub FileConditionsTestPathSizeAndHash()
        Dim strIn As String = Path.Combine(strDir, "in.txt")
        ' Ten bytes, so FILE SIZE "= 10" holds and "GREATER THAN 10" does not.
        File.WriteAllText(strIn, "0123456789")
        Dim strMD5 As String
        Using md As MD5 = MD5.Create()
            ' The digest is computed here in upper-case hex with the dashes removed, so the
            ' condition is compared with a value the engine did not produce.
            strMD5 = BitConverter.ToString(md.ComputeHash(File.ReadAllBytes(strIn))).Replace("-", "")
        End Using
        ' The "wrong hash" value has a "0" appended, which makes it 33 characters long. It cannot
        ' equal any 32-character MD5 digest, even when the real digest holds no "A".
        Dim errs = Play("IF | FILE | " & strIn & " | EXIST | " & Out("file"),
                        "IF | FILE | " & strIn & ".none | EXIST | " & Out("wrong file"),
                        "IF NOT | FILE | " & strIn & ".none | EXIST | " & Out("no file"),
                        "IF | FOLDER | " & strDir & " | EXIST | " & Out("folder"),
                        "IF | FILE SIZE | " & strIn & " | = | 10 | " & Out("size"),
                        "IF | FILE SIZE | " & strIn & " | GREATER THAN | 10 | " & Out("wrong size"),
                        "IF | FILE HASH | " & strIn & " | MD5 IS | " & strMD5 & " | " & Out("hash"),
                        "IF | FILE HASH | " & strIn & " | MD5 IS | " & strMD5.Replace("A", "B") & "0 | " & Out("wrong hash"))
        Assert.Empty(errs)
        Assert.Equal("file,no file,folder,size,hash", Written())
    End Sub

    <Fact>
    Public Sub ActionsFillTheNamedVariableFromMixedCasePaths()
        ' the value names the variable to fill, and the upper-/lower-cased paths are found on disk
        Dim strData As String = Path.Combine(strDir, "Data")
        ' The folders and file carry mixed-case names ("Data", "Sub", "In.txt"), as the comment
        ' above describes.
        Dim strIn As String = Path.Combine(strData, "Sub", "In.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(strIn))
        File.WriteAllText(strIn, "needle")
        ' A 4x4 PNG is the source for DEFINE PIXEL RANGE VARIABLE ... From image.
        Using bmp As New Bitmap(4, 4)
            bmp.Save(Path.Combine(strData, "Img.png"), Imaging.ImageFormat.Png)
        End Using
        Try
            ' Trace: PIXEL CAPTURE replaces "OLD" in %STRING1% with a "Color [R=..., G=...,
            ' B=...]" text, and INPUT FROM FILE puts "needle" into %STRING4%. The SHA1 hash
            ' overwrites the MD5 hash in %h%, leaving 40 hex digits. The folder hash line, which
            ' names no variable, leaves 32 hex digits in %HASH%. FILES CONTAINS STRING -R finds
            ' "needle" one folder down.
            Dim errs = Play("RUN ACTION | DEFINE STRING VARIABLE | %STRING1%::OLD",
                            "RUN ACTION | DEFINE STRING VARIABLE | %STRING4%::old4",
                            "RUN ACTION | PIXEL CAPTURE | At Location [X:1 Y:1]::To variable %STRING1%",
                            "RUN ACTION | INPUT FROM FILE | %STRING4%::norefresh::" & strIn,
                            "RUN ACTION | FILE HASH | " & strIn & "::MD5::%h%",
                            "RUN ACTION | FILE HASH | " & strIn & "::SHA1::%h%",
                            "RUN ACTION | FILE HASH | " & Path.GetDirectoryName(strIn) & "::MD5",
                            "RUN ACTION | DEFINE PIXEL RANGE VARIABLE | %IMG1%::From image " & Path.Combine(strData, "Img.png"),
                            "IF | FOLDER | " & strData & " | FILES CONTAINS STRING -R | needle | " & Out("found"),
                            "RUN ACTION | " & Out("%STRING1% %STRING4% %h% %HASH% %OLD%"))
            Assert.Empty(errs)
            ' %OLD% stays literal, which shows that the action filled the variable named in its
            ' value and created no variable called OLD.
            Assert.Matches("^found,Color \[R=\d+, G=\d+, B=\d+\] needle [0-9A-F]{40} [0-9A-F]{32} %OLD%$", Written())
        Finally
            ' Custom variables are cleared, and the two built-in string variables this test set
            ' are declared empty again.
            frmMain.ClearAllArrays("customvariables")
            frmMain.Condition_RUN_DeclareVariables("%STRING1%", "", "string")
            frmMain.Condition_RUN_DeclareVariables("%STRING4%", "", "string")
        End Try
    End Sub

    <Fact>
    Public Sub SystemConditionsTestProcessPortAndClipboard()
        ' Port 0 lets the system pick a free port for each listener. The second listener is
        ' stopped at once, so nothing in this process listens on its port.
        Dim lsnOpen As New TcpListener(IPAddress.Loopback, 0)
        Dim lsnClosed As New TcpListener(IPAddress.Loopback, 0)
        lsnOpen.Start()
        lsnClosed.Start()
        Dim intOpen As Integer = CType(lsnOpen.LocalEndpoint, IPEndPoint).Port
        Dim intClosed As Integer = CType(lsnClosed.LocalEndpoint, IPEndPoint).Port
        lsnClosed.Stop()
        Try
            ' The test host's own process name must exist, while the invented name must not. The
            ' WAIT of 300 ms separates the clipboard copy from the clipboard reads.
            Dim errs = Play("IF | PROCESS NAME | " & Process.GetCurrentProcess.ProcessName & " | EXIST | " & Out("process"),
                            "IF | PROCESS NAME | no_such_process_mmm | EXIST | " & Out("wrong process"),
                            "IF | TCP PORT OPEN | 127.0.0.1::" & intOpen & "::2000 | IS OPEN | " & Out("open"),
                            "IF | TCP PORT OPEN | 127.0.0.1::" & intClosed & "::2000 | IS OPEN | " & Out("wrong open"),
                            "RUN ACTION | COPY TO CLIPBOARD | copied text",
                            "RUN ACTION | WAIT MILLISECONDS | 300",
                            "IF | CLIPBOARD | 0 | TEXT IS | copied text | " & Out("clipboard"),
                            "IF | CLIPBOARD | 0 | TEXT IS | other text | " & Out("wrong clipboard"))
            Assert.Empty(errs)
            Assert.Equal("process,open,clipboard", Written())
        Finally
            ' The open listener is stopped in the Finally block, so its port is released even when
            ' an assertion fails.
            lsnOpen.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub MousePositionConditionsReadTheLivePosition()
        ' The "X | Y | 0 | ACTION" lines move or click at 620,640. EQUALS holds only for the exact
        ' point. NEAR holds at 630,650, 10 pixels away on each axis, and at the exact point, but
        ' not at 800,800. The IF NOT line writes because the position is not greater than
        ' {X=600,Y=700}.
        Dim errs = Play("620 | 640 | 0 | MOUSE MOVEMENT",
                        "RUN ACTION | WAIT MILLISECONDS | 300",
                        "IF | MOUSE POSITION EQUALS | {X=620,Y=640} | IS | " & Out("equals"),
                        "IF | MOUSE POSITION EQUALS | {X=621,Y=640} | IS | " & Out("wrong equals"),
                        "IF | MOUSE POSITION NEAR | {X=630,Y=650} | IS | " & Out("near"),
                        "IF | MOUSE POSITION NEAR | {X=620,Y=640} | IS | " & Out("near exact"),
                        "IF | MOUSE POSITION NEAR | {X=800,Y=800} | IS | " & Out("wrong near"),
                        "IF NOT | MOUSE POSITION EQUALS | {X=600,Y=700} | GREATER THAN | " & Out("not greater"),
                        "RUN ACTION | DEBUG | PLAYBACK MIDDLE CLICK OFF",
                        "620 | 640 | 0 | MIDDLE CLICK",
                        "620 | 640 | 0 | RIGHT CLICK")
        ' Mono has no user32: only the right click, left on, is tried and fails.
        Assert.Equal(1, errs.Count)
        Assert.Contains("Line 11", errs(0))
        Assert.Equal("equals,near,near exact,not greater", Written())
    End Sub

    <Fact>
    Public Sub IfNotHoldsExactlyWhenIfDoesNot()
        ' sub holds one 10-byte file. FOLDER SIZE above 9 and below 11 both hold, and so do FOLDER
        ' FILE COUNT above 0 and below 2, so none of those four IF NOT lines writes.
        Dim strSub As String = Path.Combine(strDir, "sub"), strIn As String = Path.Combine(strDir, "sub", "in.txt")
        Directory.CreateDirectory(strSub)
        File.WriteAllText(strIn, "0123456789")
        Dim strImage As String = Path.Combine(strDir, "find.png")
        Using bmp As New Bitmap(2, 1)
            ' A two-pixel image for DETECT IMAGE. The expected "image" marker means the IF NOT
            ' holds, so it was not found on screen.
            bmp.SetPixel(0, 0, Color.FromArgb(18, 171, 52))
            bmp.SetPixel(1, 0, Color.FromArgb(254, 1, 205))
            bmp.Save(strImage)
        End Using
        Dim lsn As New TcpListener(IPAddress.Loopback, 0)
        lsn.Start()
        Dim intPort As Integer = CType(lsn.LocalEndpoint, IPEndPoint).Port
        ' The port is freed before playback. The TCP check and the UDP receive on it both fail
        ' within their time limits, so both IF NOT lines write.
        lsn.Stop()
        Try
            ' Each IF NOT writes exactly where the plain IF would not. For example, 5 > 5 and 1.5
            ' < 1.5 are false, so "integer" and "decimal" are written. A file of 10 bytes is
            ' neither greater nor less than 10, so both "size >" and "size <" appear. R>255 can
            ' never match a pixel.
            Dim errs = Play("RUN ACTION | DEFINE STRING VARIABLE | %nots%::Hello",
                            "RUN ACTION | DEFINE INTEGER VARIABLE | %noti%::5",
                            "RUN ACTION | DEFINE DECIMAL VARIABLE | %notd%::1.5",
                            "RUN ACTION | DEFINE BOOLEAN VARIABLE | %notb%::True",
                            "RUN ACTION | COPY TO CLIPBOARD | copied text",
                            "RUN ACTION | WAIT MILLISECONDS | 300",
                            "IF NOT | STRING VARIABLE | %nots% | IS | Hello | " & Out("wrong string"),
                            "IF NOT | STRING VARIABLE | %nots% | IS | Bye | " & Out("string"),
                            "IF NOT | INTEGER VARIABLE | %noti% | > | 5 | " & Out("integer"),
                            "IF NOT | DECIMAL VARIABLE | %notd% | < | 1.5 | " & Out("decimal"),
                            "IF NOT | BOOLEAN VARIABLE | %notb% | IS FALSE | " & Out("boolean"),
                            "IF NOT | CLIPBOARD | 0 | TEXT IS | other text | " & Out("clipboard"),
                            "IF NOT | TCP PORT OPEN | 127.0.0.1::" & intPort & "::500 | IS OPEN | " & Out("port"),
                            "IF NOT | RECEIVE UDP PACKET STRING | ANY::" & intPort & "::hello::300 | STRING FOUND | hello | " & Out("udp"),
                            "IF NOT | PIXEL COLOR | Color [R>255]::At Location [X:0 Y:0] | IS THE SAME | " & Out("pixel"),
                            "IF NOT | PIXEL RANGE | At Location [X:0 Y:0]::Size [W:4 H:4] | CHANGES::1::300 | " & Out("range"),
                            "IF NOT | DETECT IMAGE | " & strImage & " | IMAGE FOUND | " & Out("image"),
                            "IF NOT | FILE SIZE | " & strIn & " | GREATER THAN | 10 | " & Out("size >"),
                            "IF NOT | FILE SIZE | " & strIn & " | LESS THAN | 10 | " & Out("size <"),
                            "IF NOT | FOLDER SIZE | " & strSub & " | GREATER THAN | 9 | " & Out("wrong folder size >"),
                            "IF NOT | FOLDER SIZE | " & strSub & " | LESS THAN | 11 | " & Out("wrong folder size <"),
                            "IF NOT | FOLDER FILE COUNT | " & strSub & " | GREATER THAN | 0 | " & Out("wrong count >"),
                            "IF NOT | FOLDER FILE COUNT | " & strSub & " | LESS THAN | 2 | " & Out("wrong count <"))
            Assert.Empty(errs)
            ' The expected string lists the holding lines in macro order. Any "wrong" marker would
            ' break the match.
            Assert.Equal("string,integer,decimal,boolean,clipboard,port,udp,pixel,range,image,size >,size <", Written())
        Finally
            ' Clears the lower-case custom variables %nots%, %noti%, %notd% and %notb% defined by
            ' this macro.
            frmMain.ClearAllArrays("customvariables")
        End Try
    End Sub

    <Fact>
    Public Sub WaitSecondsAndFileCreateWithOnlyOptions()
        Dim strNew As String = Path.Combine(strDir, "new.txt")
        ' The stopwatch covers the whole of Play, so the bound checks that WAIT SECONDS accepts
        ' the fraction 1.5, giving at least 1500 ms. The upper bound of 15000 ms is kept below
        ' Play's 20-second deadline.
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Dim errs = Play("RUN ACTION | WAIT SECONDS | 1.5",
                        "RUN ACTION | FILE CREATE | " & strNew & "::NOOVERWRITE")
        Assert.Empty(errs)
        Assert.InRange(sw.ElapsedMilliseconds, 1500, 15000)
        ' FILE CREATE given only the NOOVERWRITE option still creates the file, and leaves it
        ' empty.
        Assert.Equal("", File.ReadAllText(strNew))
    End Sub

    <Fact>
    Public Sub FileActionsCopyMoveAndDelete()
        Dim strIn As String = Path.Combine(strDir, "in.txt")
        File.WriteAllText(strIn, "content")
        Dim strSub As String = Path.Combine(strDir, "sub")
        Directory.CreateDirectory(strSub)
        ' Copying to a folder keeps the file name, giving sub/in.txt. The move removes copy.txt.
        ' The fifth line deletes in.txt a second time, after it is already gone.
        Dim errs = Play("RUN ACTION | FILE COPY | " & strIn & "::" & Path.Combine(strDir, "copy.txt"),
                        "RUN ACTION | FILE COPY | " & strIn & "::" & strSub,
                        "RUN ACTION | FILE MOVE | " & Path.Combine(strDir, "copy.txt") & "::" & Path.Combine(strDir, "moved.txt"),
                        "RUN ACTION | FILE DELETE | " & strIn,
                        "RUN ACTION | FILE DELETE | " & strIn)
        Assert.Equal("content", File.ReadAllText(Path.Combine(strDir, "moved.txt")))
        Assert.Equal("content", File.ReadAllText(Path.Combine(strSub, "in.txt")))
        Assert.False(File.Exists(Path.Combine(strDir, "copy.txt")))
        Assert.False(File.Exists(strIn))
        ' deleting a path that is not there is an error
        Assert.Equal(1, errs.Count)
        Assert.Contains("Line 5", errs(0))
    End Sub

    <Fact>
    Public Sub EncryptDecryptRoundTripAndWrongKey()
        Dim strA As String = Path.Combine(strDir, "a.txt")
        Dim strB As String = Path.Combine(strDir, "b.txt")
        File.WriteAllText(strA, "secret text")
        ' a.txt is encrypted with key1 and copied to b.txt. Decrypting b.txt with key2 must fail,
        ' and decrypting a.txt with key1 must restore the plain text.
        Dim errs = Play("RUN ACTION | ENCRYPT FILE (AES) | " & strA & "::key1",
                        "RUN ACTION | FILE COPY | " & strA & "::" & strB,
                        "RUN ACTION | DECRYPT FILE (AES) | " & strB & "::key2",
                        "RUN ACTION | DECRYPT FILE (AES) | " & strA & "::key1")
        Assert.Equal("secret text", File.ReadAllText(strA))
        Assert.NotEqual("secret text", File.ReadAllText(strB))
        Assert.Equal(1, errs.Count)
        Assert.Contains("Line 3", errs(0))
        Assert.Contains("Wrong key", errs(0))
    End Sub

    <Fact>
    Public Sub SendEmailReachesTheSmtpServer()
        ' netDumbster's server listens on the port shown by its Configuration. The SETUP line
        ' stores the server settings with empty USER and PASS, and the SEND line that follows uses
        ' them, so the order of the two lines matters.
        Using smtp As SimpleSmtpServer = SimpleSmtpServer.Start()
            Dim errs = Play("RUN ACTION | SEND EMAIL | SETUP::SERVER=127.0.0.1::PORT=" & smtp.Configuration.Port & "::SSL=False::USER=::PASS=",
                            "RUN ACTION | SEND EMAIL | SEND::TO=to@example.com::FROM=from@example.com::SUBJECT=Macro mail::HTML=False::BODY=Hello from the macro")
            Assert.Empty(errs)
            ' Exactly one message arrived, and its Subject header and first body part carry the
            ' macro's values.
            Assert.Equal(1, smtp.ReceivedEmailCount)
            Assert.Equal("Macro mail", smtp.ReceivedEmail(0).Headers("Subject"))
            Assert.Contains("Hello from the macro", smtp.ReceivedEmail(0).MessageParts(0).BodyData)
        End Using
    End Sub

    <Fact>
    Public Sub MysqlExecutesAndQueriesIntoAVariable()
        Dim strTable As String = "mmm_engine_" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim strConn As String = "127.0.0.1::mmm_test::mmm::mmm::"
        Try
            Dim errs = Play("RUN ACTION | DEFINE STRING VARIABLE | %STRING2%::x",
                            "RUN ACTION | MYSQL | EXECUTE::" & strConn & "CREATE TABLE " & strTable & " (v VARCHAR(50))",
                            "RUN ACTION | MYSQL | EXECUTE::" & strConn & "INSERT INTO " & strTable & " VALUES ('from macro')",
                            "RUN ACTION | MYSQL | QUERY::" & strConn & "SELECT v FROM " & strTable & "::TO STRING %STRING2%",
                            "RUN ACTION | " & Out("%STRING2%"),
                            "RUN ACTION | MYSQL | QUERY::127.0.0.1::mmm_test::mmm::wrong::SELECT 1",
                            "RUN ACTION | MYSQL | QUERY::" & strConn & "SELECT NULL, v FROM " & strTable & "::TO STRING %STRING2%",
                            "RUN ACTION | " & Out("null %STRING2%"))
            Assert.Contains("from macro", Written())
            ' SELECT NULL, v gives "null : from macro", so each column's value, with NULL written
            ' as "null", is joined with " : " in the string variable.
            Assert.Contains("null : from macro", Written())
            Assert.Equal(1, errs.Count)
            Assert.Contains("Line 6", errs(0))
        Finally
            ' The table is dropped by playing a macro again. This overwrites test.mmmacro, which
            ' does no harm here since the test body has already finished.
            Play("RUN ACTION | MYSQL | EXECUTE::" & strConn & "DROP TABLE IF EXISTS " & strTable)
            frmMain.Condition_RUN_DeclareVariables("%STRING2%", "", "string")
        End Try
    End Sub

    <Fact>
    Public Sub OcrReadsTextFromAnImage()
        ' The OCR code wants Tesseract.dll and tessdata\eng.traineddata beside the program, so this
        ' macro runs in the program itself, started from its folder with the /e switch.
        Dim strImage As String = Path.Combine(strDir, "ocr.png")
        ' A 700x160 white picture with "HELLO" in 72-point black text, which OCR should read back.
        Using bmp As New Bitmap(700, 160)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.DrawString("HELLO", New Font(FontFamily.GenericSansSerif, 72), Brushes.Black, 20, 20)
            End Using
            bmp.Save(strImage, Imaging.ImageFormat.Png)
        End Using
        Directory.CreateDirectory(Path.Combine(strDir, "Ocr"))
        ' a picture one folder down for FROM FOLDER RECURSIVE, a blank picture, and a folder (its
        ' name holds a dot, so the condition keeps its case) whose only file is no picture
        Directory.CreateDirectory(Path.Combine(strDir, "Pics", "Sub"))
        ' A copy of the picture goes one level below Pics, so FROM FOLDER RECURSIVE must descend
        ' to find it.
        File.Copy(strImage, Path.Combine(strDir, "Pics", "Sub", "ocr.png"))
        Using bmp As New Bitmap(300, 100)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
            End Using
            bmp.Save(Path.Combine(strDir, "blank.png"), Imaging.ImageFormat.Png)
        End Using
        Directory.CreateDirectory(Path.Combine(strDir, "bad.dir"))
        File.WriteAllText(Path.Combine(strDir, "bad.dir", "x.png"), "no picture")
        ' This macro is only written here, not played in-process. The child program run below
        ' plays it, and its markers land in the same out.txt that Written reads.
        Dim strMacro As String = MacroFile({"RUN ACTION | DEFINE STRING VARIABLE | %STRING2%::OLD",
                                            "IF | OCR | FROM IMAGE " & strImage & "::LANG ENG::to string %STRING2% | TEXT CONTAINS | hello | " & Out("ocr"),
                                            "IF | OCR | FROM IMAGE " & strImage & "::LANG ENG | TEXT CONTAINS | goodbye | " & Out("wrong ocr"),
                                            "RUN ACTION | " & Out("%STRING2%"),
                                            "RUN ACTION | OCR | FROM IMAGE " & strImage & "::TO FILE " & Path.Combine(strDir, "Ocr", "Ocr.txt"),
                                            "RUN ACTION | OCR | FROM FOLDER RECURSIVE " & Path.Combine(strDir, "Pics") & "::to string %STRING3%",
                                            "RUN ACTION | " & Out("recursive %STRING3%"),
                                            "IF | OCR | FROM IMAGE " & Path.Combine(strDir, "blank.png") & "::LANG ENG | IS TRUE | " & Out("wrong blank"),
                                            "IF | OCR | FROM FOLDER " & Path.Combine(strDir, "bad.dir") & "::LANG ENG | SUCCESSFUL | " & Out("wrong successful"),
                                            "RUN ACTION | " & Out("changes"),
                                            "IF | OCR | AT LOCATION 361 41 240 78::LANG ENG | CHANGES::2::4 | x | " & Out("wrong changes")})
        ' text on screen for CHANGES (right of the main window, which opens at the top left of Xvfb's
        ' 640x480 screen), changed once after the first reading and then left
        Dim frmText As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(360, 40), .Size = New Size(270, 110), .BackColor = Color.White}
        ' A window showing HELLO in the screen area the CHANGES condition reads. The loop below
        ' switches the text to WORLD.
        Dim lblText As New Label With {.Text = "HELLO", .Dock = DockStyle.Fill, .ForeColor = Color.Black, .Font = New Font(FontFamily.GenericSansSerif, 36)}
        frmText.Controls.Add(lblText)
        frmText.Show()
        Dim strBase As String = AppDomain.CurrentDomain.BaseDirectory
        Dim strTess As String = Path.Combine(strBase, "tessdata")
        ' boolMade records whether this test created tessdata, so the Finally block deletes only a
        ' folder it made and leaves one that already existed.
        Dim boolMade As Boolean = Not Directory.Exists(strTess)
        If boolMade Then
            Directory.CreateDirectory(strTess)
            ' Copies the first eng.traineddata found anywhere under /usr/share/tesseract-ocr.
            File.Copy(Directory.GetFiles("/usr/share/tesseract-ocr", "eng.traineddata", SearchOption.AllDirectories)(0), Path.Combine(strTess, "eng.traineddata"))
        End If
        Try
            ' The program is started through mono from its own folder with /e and the macro path.
            ' UseShellExecute False starts it directly, without the shell.
            Dim psi As New ProcessStartInfo("mono", "MiniMouseMacro.exe /e " & strMacro)
            psi.WorkingDirectory = strBase
            psi.UseShellExecute = False
            Using p As Process = Process.Start(psi)
                ' dtChange stays at MaxValue until the "changes" marker appears. It is then set
                ' 1.5 seconds ahead, and after that time the label reads WORLD. The loop waits up
                ' to 60 seconds and pumps messages every 50 ms so frmText keeps painting.
                Dim dtEnd As DateTime = Now.AddSeconds(60), dtChange As DateTime = DateTime.MaxValue
                While Not p.WaitForExit(50) And Now < dtEnd
                    Application.DoEvents()
                    If dtChange = DateTime.MaxValue AndAlso Written().Contains("changes") Then dtChange = Now.AddSeconds(1.5)
                    If Now > dtChange Then lblText.Text = "WORLD"
                End While
                Assert.True(p.HasExited, "the program did not end")
            End Using
            ' The "ocr" marker comes first, followed by the recognised text stored in %STRING2%.
            ' No line containing "wrong" may appear, which covers the blank picture, the bad.dir
            ' folder and the CHANGES check.
            Assert.StartsWith("ocr,HELLO", Written())
            Assert.Contains("recursive HELLO", Written())
            Assert.DoesNotContain("wrong", Written())
            Assert.Contains("HELLO", File.ReadAllText(Path.Combine(strDir, "Ocr", "ocr.txt")))
        Finally
            frmText.Dispose()
            ' Only a tessdata folder created by this test is removed.
            If boolMade Then Directory.Delete(strTess, True)
        End Try
    End Sub

    <Fact>
    Public Sub TextToSpeechRunsEspeakNg()
        ' espeak-ng is found on PATH; a script of that name in front records what it is given.
        Dim strBin As String = Path.Combine(strDir, "bin")
        Dim strRecord As String = Path.Combine(strDir, "spoken.txt")
        Directory.CreateDirectory(strBin)
        ' The script writes its arguments to spoken.txt on the first line, then appends whatever
        ' arrives on standard input, so the text is captured whether it comes as an argument or as
        ' input.
        File.WriteAllText(Path.Combine(strBin, "espeak-ng"), "#!/bin/sh" & vbLf & "echo ""$@"" > '" & strRecord & "'" & vbLf & "cat >> '" & strRecord & "'" & vbLf)
        ' chmod 755 makes the script executable, and WaitForExit ensures it is before playback
        ' starts.
        Process.Start("chmod", "755 " & Path.Combine(strBin, "espeak-ng")).WaitForExit()
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        ' Putting bin first on PATH makes this script the espeak-ng that is found. The Finally
        ' block restores the old PATH.
        Environment.SetEnvironmentVariable("PATH", strBin & ":" & strPath)
        Try
            Dim errs = Play("RUN ACTION | TEXT TO SPEECH | hello from the macro::FEMALE")
            Assert.Empty(errs)
            Dim strSpoken As String = File.ReadAllText(strRecord)
            ' The FEMALE option shows up as "-v en+f3" among the arguments.
            Assert.Contains("-v en+f3", strSpoken)
            Assert.Contains("hello from the macro", strSpoken)
        Finally
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
    End Sub

    <Fact>
    Public Sub RunViaCmdFillsStdoutAndStderr()
        ' cmd.exe is found on PATH; a script of that name in front runs the command through /bin/sh.
        Dim strBin As String = Path.Combine(strDir, "bin")
        Directory.CreateDirectory(strBin)
        ' The script drops its first argument with shift, which removes the "/C" in the action's
        ' name, and runs the rest through /bin/sh -c.
        File.WriteAllText(Path.Combine(strBin, "cmd.exe"), "#!/bin/sh" & vbLf & "shift" & vbLf & "exec /bin/sh -c ""$*""" & vbLf)
        Process.Start("chmod", "755 " & Path.Combine(strBin, "cmd.exe")).WaitForExit()
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", strBin & ":" & strPath)
        Try
            ' The "::OUTPUT::ERROR" options fill %STDOUT% with "C:/out" and %STDERR% with "err"
            ' from the two printf commands.
            Dim errs = Play("RUN ACTION | RUN VIA CMD /C | printf C:/out; printf err >&2::OUTPUT::ERROR",
                            "RUN ACTION | " & Out("[%STDOUT%] [%STDERR%]"))
            Assert.Empty(errs)
            ' The brackets show that both variables hold exactly the printed text, with no
            ' trailing newline.
            Assert.Equal("[C:/out] [err]", Written())
        Finally
            ' PATH is restored even when an assertion fails.
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
    End Sub

End Class
