Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The core: the event log, settings persistence, key conversion, the value entry dialog
''' and the remote listener, each through the program's own routines. Module1's globals are put
''' back after every test.
''' </summary>
Public Class CoreTests
    Implements IDisposable

    ''' <summary>
    ''' Instance and static, public and non-public together let G and M reach Module1's Friend and
    ''' Private members, and let the tests invoke private handlers such as TimerEventLog_Tick on
    ''' form objects.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
    'Module1 (the program's globals and routines) is a Friend module.
    Private Shared ReadOnly Mod1 As Type = GetType(Main).Assembly.GetType("MiniMouseMacro.Module1")
    ''' <summary>
    ''' Holds each writable static field of Module1 with the value it had when this instance was
    ''' built; Dispose writes every one back, so globals a test changes do not carry into the next
    ''' test, since xUnit builds a new instance for each test.
    ''' </summary>
    Private ReadOnly saved As New Dictionary(Of FieldInfo, Object)
    ''' <summary>
    ''' Each instance gets its own temp folder, named with a hyphen-free GUID, so runs never share
    ''' files; Dispose deletes it with its contents.
    ''' </summary>
    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), "mmm_core_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        For Each fi As FieldInfo In Mod1.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            ' ReadOnly fields (IsInitOnly) and constants (IsLiteral) cannot be set back by
            ' SetValue, so they are neither saved nor restored.
            If fi.IsInitOnly Or fi.IsLiteral Then Continue For
            Dim v As Object = fi.GetValue(Nothing)
            ' Arrays are cloned because tests write into their elements, for example
            ' strMyVariable1(3) = "abc"; keeping only the reference would restore the already
            ' changed array. The clone is shallow, so elements are copied as references.
            If TypeOf v Is Array Then v = CType(v, Array).Clone
            saved(fi) = v
        Next
        Directory.CreateDirectory(strDir)
    End Sub

    ''' <summary>
    ''' Restores every saved field, including those a test set to Nothing, then removes the temp
    ''' folder recursively.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each kv In saved
            kv.Key.SetValue(Nothing, kv.Value)
        Next
        Directory.Delete(strDir, True)
    End Sub

    ''' <summary>
    ''' Reads or writes a Module1 field by name; a misspelt name makes GetField return Nothing, and
    ''' the access then throws instead of silently passing.
    ''' </summary>
    Private Shared Property G(name As String) As Object
        Get
            Return Mod1.GetField(name, Flags).GetValue(Nothing)
        End Get
        Set(value As Object)
            Mod1.GetField(name, Flags).SetValue(Nothing, value)
        End Set
    End Property

    ''' <summary>
    ''' Calls a Module1 method by name with the given arguments and returns its boxed result, or
    ''' Nothing for a Sub; an exception thrown inside arrives wrapped in TargetInvocationException.
    ''' </summary>
    Private Shared Function M(name As String, ParamArray args() As Object) As Object
        Return Mod1.GetMethod(name, Flags).Invoke(Nothing, args)
    End Function

    Private Shared Function Ctl(f As Control, name As String) As Control
        ' Searches all nested children and takes the first control with that name; with no match,
        ' indexing the empty array throws.
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Events(intCategory As Integer) As String()
        ' The tests read category 1 for the information entries and category 0 for the combined
        ' list, which also holds errors.
        Return M("EventArrayGet", intCategory)
    End Function

    'The program's default instance of a form on this thread (what Module1 means by "Settings").
    Private Shared Function DefaultForm(name As String) As Form
        ' My.MyProject is Friend, so its Forms property is reached by reflection; the named
        ' property returns the form's default instance and creates one on first access.
        Dim forms As Object = GetType(Main).Assembly.GetType("MiniMouseMacro.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing)
        Return forms.GetType().GetProperty(name, Flags).GetValue(forms)
    End Function

    Private Shared Function WaitFor(cond As Func(Of Boolean)) As Boolean
        ' Pumps the message loop so WinForms timers and work posted to this thread can run, polls
        ' every 10 ms for up to 10 s, and returns cond() once more so the caller asserts on the
        ' final state.
        Dim dtEnd As DateTime = Now.AddSeconds(10)
        While Not cond() And Now < dtEnd
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return cond()
    End Function

    <Fact>
    Public Sub EventLogFiltersCapsWritesOutAndShowsEvents()
        ' An empty info array with its dimensioned flag cleared makes the cap and the counts below
        ' start from zero.
        G("strInfo") = Nothing : G("blDimensionedI") = False
        G("boolEventLoggingEnabled") = False
        ' intIEvent counts accepted events; while logging is disabled, the add must leave it
        ' unchanged.
        Dim intBefore As Integer = G("intIEvent")
        M("EventArrayAdd", "1|evt|while disabled|evt|1", "info")
        Assert.Equal(intBefore, G("intIEvent"))

        Dim strOut As String = Path.Combine(strDir, "events.txt")
        File.WriteAllText(strOut, "old content" & vbCrLf)
        G("boolEventLoggingEnabled") = True
        G("boolEventLogWriteOut") = True : G("strEventLogWriteOutFile") = strOut
        G("boolEventLogWriteOutOverwrite") = True : G("boolEventLogWriteOutOverWriteComplete") = False
        ' Caps the information array at two entries, so older ones drop off as new ones arrive.
        G("intstrEvent_info") = 2
        G("boolEventsWar") = False
        ' With both verbose levels off, a message whose last field is 2 is dropped; a last field
        ' of 3 is kept only once, as the assertions below show.
        G("boolEventVerboseV") = False : G("boolEventVerboseVV") = False
        M("EventArrayAdd", "1|evt|info A|evt|1", "info")
        M("EventArrayAdd", "1|evt|info B|evt|1", "info")
        M("EventArrayAdd", "2|evt|filtered warning|evt|1", "war")
        M("EventArrayAdd", "1|evt|verbose only|evt|2", "info")
        M("EventArrayAdd", "1|evt|info once|evt|3", "info")
        M("EventArrayAdd", "1|evt|info once|evt|3", "info")
        M("EventArrayAdd", "3|evt|an error|evt|1", "err")
        M("EventArrayAdd", "1|evt|info C|evt|1", "info")

        'the info array keeps the newest two; the once entry was kept once
        Dim strInfo() As String = Events(1)
        ' Of the eight adds, five are accepted: info A, info B, info once, an error and info C.
        ' The four info entries are capped at two, which leaves "info once" and "info C".
        Assert.Equal(2, strInfo.Length)
        Assert.EndsWith("| Information | info once", strInfo(0))
        Assert.EndsWith("| Information | info C", strInfo(1))
        Dim strAll As String = String.Join(vbLf, Events(0))
        Assert.DoesNotContain("filtered warning", strAll)
        Assert.DoesNotContain("verbose only", strAll)
        Assert.Contains("| Error | an error", strAll)
        Assert.Equal("info C", G("strLastLog"))
        ' Five accepted events, as traced above.
        Assert.Equal(intBefore + 5, G("intIEvent"))
        'the write-out file was overwritten once, then appended to
        Dim strLines() As String = File.ReadAllLines(strOut)
        ' The first write replaced "old content"; the other four accepted events were appended,
        ' giving five lines that start with info A.
        Assert.Equal(5, strLines.Length)
        Assert.EndsWith("info A", strLines(0))
        ' Write-out is turned off before the form is opened, so the info D added later does not
        ' touch the file.
        G("boolEventLogWriteOut") = False

        Using f As New EventLog
            f.Show()
            Dim rtxt As Control = Ctl(f, "rtxtEventLog")
            Assert.Contains("an error", rtxt.Text)
            ' Index 1 narrows the view to information entries, so the error disappears.
            CType(Ctl(f, "cmbEventType"), ComboBox).SelectedIndex = 1
            Assert.DoesNotContain("an error", rtxt.Text)
            Assert.Contains("info C", rtxt.Text)
            'a new event shows on the next timer tick
            M("EventArrayAdd", "1|evt|info D|evt|1", "info")
            ' Invokes the tick handler directly instead of waiting for the form's timer.
            f.GetType().GetMethod("TimerEventLog_Tick", Flags).Invoke(f, {f, EventArgs.Empty})
            Assert.Contains("info D", rtxt.Text)
            ' Info B had already fallen out of the two-entry info array before the form was
            ' opened.
            Assert.DoesNotContain("info B", rtxt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsRoundTripThroughTheRegistry()
        'no key: the reader says so, and the first start writes the defaults and reads them back
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Cybetor\MiniMouseMacroPro", False)
        ' Cleared so that the later NotNull check proves LoadSettings filled the font in.
        G("fntFont") = Nothing
        ' With the key deleted, the reader reports failure rather than loading anything.
        Assert.False(M("GetSettings_registryGetValue"))
        M("LoadSettings")
        Assert.NotNull(G("fntFont"))
        Assert.Equal(Keys.P, G("keyHotKey_PlaybackUp"))
        Assert.True(M("WriteSettings_registrySetValue"))

        ' Sets one value of each stored kind: boolean, string, integer, Keys, Font, Color,
        ' elements of variable arrays, and the two row lists.
        G("boolStopPlaybackOnError") = True
        G("strLocalPort") = "41777"
        G("intMouseCaptureRatio") = 33
        G("keyHotKey_Mouse") = Keys.F3
        G("boolHotkey_MouseCapture_Enabled") = False
        G("fntFont") = New Font(FontFamily.GenericSansSerif, 11)
        G("clrForeColor") = Color.FromArgb(255, 1, 2, 3)
        G("boolEnableVariableSaves") = True
        CType(G("strMyVariable1"), String())(3) = "abc"
        CType(G("decMyDecimal"), Decimal())(1) = 2.5D
        ' The row count of 2 leaves the trailing Nothing slot out, so only the first two entries
        ' are compared after the read.
        G("intQL_Row") = 2 : G("strQL_Row") = New String() {"ql0", "ql1", Nothing}
        G("intMQ_Row") = 1 : G("strMQ_Row") = New String() {"mq0", Nothing}
        Assert.True(M("WriteSettings_registrySetValue"))

        ' Everything is cleared, so a passing read must be what restored each value.
        G("boolStopPlaybackOnError") = False : G("strLocalPort") = "" : G("intMouseCaptureRatio") = 0
        G("keyHotKey_Mouse") = Keys.None : G("boolHotkey_MouseCapture_Enabled") = True
        G("fntFont") = Nothing : G("clrForeColor") = Color.Empty
        CType(G("strMyVariable1"), String())(3) = "" : CType(G("decMyDecimal"), Decimal())(1) = 0
        G("intQL_Row") = 0 : G("strQL_Row") = Nothing : G("intMQ_Row") = 0 : G("strMQ_Row") = Nothing
        Assert.True(M("GetSettings_registryGetValue"))

        Assert.True(G("boolStopPlaybackOnError"))
        Assert.Equal("41777", G("strLocalPort"))
        Assert.Equal(33, G("intMouseCaptureRatio"))
        Assert.Equal(Keys.F3, G("keyHotKey_Mouse"))
        Assert.False(G("boolHotkey_MouseCapture_Enabled"))
        Assert.Equal(11.0F, CType(G("fntFont"), Font).Size)
        Assert.Equal(Color.FromArgb(255, 1, 2, 3).ToArgb, CType(G("clrForeColor"), Color).ToArgb)
        Assert.Equal("abc", CType(G("strMyVariable1"), String())(3))
        Assert.Equal(2.5D, CType(G("decMyDecimal"), Decimal())(1))
        Assert.Equal(New String() {"ql0", "ql1"}, CType(G("strQL_Row"), String()).Take(2))
        Assert.Equal("mq0", CType(G("strMQ_Row"), String())(0))

        'a hotkey set in the Settings window is saved when it closes, and a later save (Main's
        'close) keeps it although the window is gone
        Dim frmSettings As Form = DefaultForm("Settings")
        ' The Settings default instance is shown, its capture-key label is set to F4, and closing
        ' the window saves that key into keyHotKey_Mouse.
        frmSettings.Show()
        Ctl(frmSettings, "lblMouseCapture_Keys").Text = "F4"
        frmSettings.Close()
        Assert.True(M("WriteSettings_registrySetValue"))
        ' Cleared so that only the registry read can bring F4 back.
        G("keyHotKey_Mouse") = Keys.None
        Assert.True(M("GetSettings_registryGetValue"))
        Assert.Equal(Keys.F4, G("keyHotKey_Mouse"))
        ' Removes the key again; a key present before the test is not restored.
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Cybetor\MiniMouseMacroPro", False)
    End Sub

    <Fact>
    Public Sub KeyNamesConvertAndHotkeyFailuresAreLogged()
        ' Names are trimmed (" K " gives K), while unknown names and Nothing both give Keys.None.
        Assert.Equal(Keys.F7, M("ConvertKeyStringToInt", "F7"))
        Assert.Equal(Keys.D0, M("ConvertKeyStringToInt", "D0"))
        Assert.Equal(Keys.K, M("ConvertKeyStringToInt", " K "))
        Assert.Equal(Keys.None, M("ConvertKeyStringToInt", "None"))
        Assert.Equal(Keys.None, M("ConvertKeyStringToInt", "NoSuchKey"))
        ' Wrapping Nothing in an array passes one Nothing argument; a bare Nothing would be taken
        ' as the whole ParamArray.
        Assert.Equal(Keys.None, M("ConvertKeyStringToInt", New Object() {Nothing}))

        'without user32 (Mono) registering a hotkey is logged, never thrown
        G("boolEventLoggingEnabled") = True
        ' Logging and the most verbose level are both on, so a message logged at any verbosity
        ' reaches strLastLog.
        G("boolEventVerboseVV") = True
        Using frmMain As Form = DefaultForm("Main")
            ' Id 100 and F7 are the values the logged message must name.
            M("RegisterHotKeys", 100, 2, Keys.F7, True)
        End Using
        Assert.Contains("Hotkeys - Hotkey F7 (id 100)", CStr(G("strLastLog")))
    End Sub

    <Fact>
    Public Sub EditAddEntryModesReturnTheEnteredValue()
        ' Sets the mode (from) and the edit value, seeds the text box before Show so the form's
        ' own load can replace it, types strText only when it is given, then presses OK. It
        ' returns the result global, for example " F6 " gives "F6" and "loop" in loop_quicklaunch
        ' mode gives "LOOP".
        Dim OkWith = Function(strFrom As String, strEdit As String, strText As String) As String
                         G("strEditAddEntry_from") = strFrom
                         G("strEditAddEntry_edit") = strEdit
                         Using f As New EditAddEntry
                             Ctl(f, "txtEditAddEntry").Text = "seed"
                             f.Show()
                             If strText IsNot Nothing Then Ctl(f, "txtEditAddEntry").Text = strText
                             CType(Ctl(f, "OK_Button"), Button).PerformClick()
                             ' OK has to close the modeless form, and a shown form that is closed
                             ' is disposed.
                             Assert.True(f.IsDisposed, strFrom & " did not close on OK")
                         End Using
                         Return G("strEditAddEntry_edit")
                     End Function
        ' The hotkey name appears in the window title, "Hotkey: Quicklaunch".
        G("strEditAddEntry_hotkey") = "Quicklaunch"
        Assert.Equal("seed", OkWith("hotkey", Nothing, Nothing))
        Assert.Equal("F6", OkWith("hotkey", Nothing, " F6 "))
        Assert.Equal("LOOP", OkWith("loop", "loop_quicklaunch", "loop"))
        Assert.Equal("250", OkWith("loop", "delay", "250 "))
        G("strDelim") = " ; "
        ' Delimiter mode returns the current delimiter untrimmed, spaces included.
        Assert.Equal(" ; ", OkWith("delimiter", Nothing, Nothing))
        G("intSleepLClick") = 123
        ' Track mode returns intSleepLClick as text.
        Assert.Equal("123", OkWith("track", Nothing, Nothing))
        G("intMouseCaptureRatio") = 15
        Assert.Equal("15", OkWith("mousecaptureratio", Nothing, Nothing))

        'hotkey mode: the pressed key's name replaces the text, a lone modifier is ignored;
        'Cancel leaves the result alone
        G("strEditAddEntry_from") = "hotkey"
        G("strEditAddEntry_edit") = "kept"
        Using f As New EditAddEntry
            f.Show()
            Assert.Equal("Hotkey: Quicklaunch", f.Text)
            Dim txt As Control = Ctl(f, "txtEditAddEntry")
            Dim keyDown As MethodInfo = f.GetType().GetMethod("txtEditAddEntry_KeyDown", Flags)
            keyDown.Invoke(f, {txt, New KeyEventArgs(Keys.F9)})
            ' F9 replaces the text; the lone Shift that follows is ignored, so the text stays
            ' "F9".
            keyDown.Invoke(f, {txt, New KeyEventArgs(Keys.ShiftKey)})
            Assert.Equal("F9", txt.Text)
            CType(Ctl(f, "Cancel_Button"), Button).PerformClick()
        End Using
        ' Cancel leaves the value set before the form opened.
        Assert.Equal("kept", G("strEditAddEntry_edit"))
    End Sub

    <Fact>
    Public Sub RemoteListenerReceivesTextAndAnswersConnectionCheck()
        Dim oldContext As SynchronizationContext = SynchronizationContext.Current
        ' A WindowsFormsSynchronizationContext lets work the listener marshals through the current
        ' context run on this thread while WaitFor pumps messages; the old context is put back in
        ' Finally.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Dim FreePort = Function() As Integer
                           ' Port 0 makes the system choose a free port, which is read and then
                           ' released for the program to bind.
                           Dim l As New TcpListener(IPAddress.Loopback, 0)
                           l.Start()
                           Dim p As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
                           l.Stop()
                           Return p
                       End Function
        Dim intPort As Integer = FreePort()
        ' A second free port, on which the program's CONNECTIONCHECK answer is received.
        Dim replyListener As New TcpListener(IPAddress.Loopback, FreePort())
        G("boolConnectionListEnable_remote") = False
        G("strRemoteReceivedString") = Nothing
        Try
            ' Starts the program's listener on intPort; boolListenerStarted reports it.
            M("tcpsocketconnect", "127.0.0.1", intPort)
            Assert.True(G("boolListenerStarted"))
            M("sendTCPData", "hello remote", "127.0.0.1", intPort)
            Assert.True(WaitFor(Function() CStr(G("strRemoteReceivedString")) = "hello remote"))
            Using frmMain As New Main
                ' %REMOTE% in a condition is replaced by the last received string.
                Assert.Equal("got hello remote", frmMain.Condition_ConvertVariables("got %REMOTE%", ""))
            End Using

            'CONNECTIONCHECK::port is answered to the sender on that port
            replyListener.Start()
            Dim intReply As Integer = CType(replyListener.LocalEndpoint, IPEndPoint).Port
            ' "CONNECTIONCHECK::port" makes the program connect back on that port and send
            ' CONNECTIONCHECK; ReadToEnd returns once the sender closes the connection.
            M("sendTCPData", "CONNECTIONCHECK::" & intReply, "127.0.0.1", intPort)
            Assert.True(WaitFor(Function() replyListener.Pending))
            Using client As TcpClient = replyListener.AcceptTcpClient, reader As New StreamReader(client.GetStream)
                Assert.Equal("CONNECTIONCHECK", reader.ReadToEnd)
            End Using
        Finally
            replyListener.Stop()
            ' Stops the listener, which the assertion after Finally checks through
            ' boolListenerStarted.
            M("tcpDisconnect")
            SynchronizationContext.SetSynchronizationContext(oldContext)
        End Try
        Assert.False(G("boolListenerStarted"))
    End Sub
End Class
