Imports System.ComponentModel
Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The main window's jobs: the playback loop (BWRun), macro files, list editing, relist, the
''' command-line switches, the status bar and tray at start, recording on this host and the update check.
''' Main's controls and Module1 are Friend in the program, so the tests reach them by name.
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Instance and static, public and non-public together, so one lookup reaches both the form's
    ''' Friend controls and Module1's shared globals.
    ''' </summary>
    Private Const BF As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
    ''' <summary>
    ''' Module1 is looked up by its full name. Its fields are read and written with this Type as the
    ''' target, which makes Member and SetMember pass Nothing as the instance.
    ''' </summary>
    Private Shared ReadOnly tModule As Type = GetType(Main).Assembly.GetType("MiniMouseMacro.Module1")

    ''' <summary>
    ''' A property of that name wins over a field. The field is read only when GetProperty finds
    ''' nothing.
    ''' </summary>
    Private Shared Function Member(o As Object, strName As String) As Object
        ' A Type argument means a shared member on that type. Any other object means an instance
        ' member on its runtime type.
        Dim t As Type = If(TypeOf o Is Type, CType(o, Type), o.GetType)
        Dim target As Object = If(TypeOf o Is Type, Nothing, o)
        Dim p As PropertyInfo = t.GetProperty(strName, BF)
        If p IsNot Nothing Then Return p.GetValue(target)
        Return t.GetField(strName, BF).GetValue(target)
    End Function

    ''' <summary>
    ''' Only fields are written, which is how Module1's globals are stored. A property name is not
    ''' handled here.
    ''' </summary>
    Private Shared Sub SetMember(o As Object, strName As String, value As Object)
        Dim t As Type = If(TypeOf o Is Type, CType(o, Type), o.GetType)
        t.GetField(strName, BF).SetValue(If(TypeOf o Is Type, Nothing, o), value)
    End Sub

    ' The program's forms call one another through their default instances (one per thread).
    Private Shared Function DefaultMain() As Main
        ' Reads My.MyProject.Forms and then its Main property, the same default instance the
        ' program's own code reaches as Main.
        Return CType(Member(Member(GetType(Main).Assembly.GetType("MiniMouseMacro.My.MyProject"), "Forms"), "Main"), Main)
    End Function

    ' Runs act on each shown form of type T from a timer, which also ticks inside a modal loop.
    Private Shared Function OnShown(Of T As Form)(act As Action(Of T)) As Windows.Forms.Timer
        ' A Windows Forms timer ticks on the UI thread's message loop, so the action still runs
        ' while a ShowDialog call blocks the test.
        Dim tmr As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' ToList copies the open forms first, because the action may
                                 ' close one, and that changes Application.OpenForms during the
                                 ' loop.
                                 For Each f As T In Application.OpenForms.OfType(Of T).ToList
                                     ' Forms that exist but are hidden or not yet shown are
                                     ' skipped.
                                     If f.Visible Then act(f)
                                 Next
                             End Sub
        tmr.Start()
        ' The caller owns the timer and disposes it in a Using, which stops the ticks.
        Return tmr
    End Function

    Private Shared Function Lst(m As Main) As ListBox
        ' The macro lines live in this list box, and every test reads and writes them here.
        Return CType(Member(m, "lstClick_Left"), ListBox)
    End Function

    ' Workers report completion through the form's synchronization context: pump messages until done.
    Private Shared Sub WaitFor(cond As Func(Of Boolean), intSeconds As Integer)
        Dim dtEnd As DateTime = Now.AddSeconds(intSeconds)
        ' Each pass checks the condition and then the deadline. With 20 seconds given, the loop
        ' gives up twenty seconds after the call.
        While Not cond() And Now < dtEnd
            ' Pumping lets completion messages posted to this thread run. The 10 ms sleep keeps
            ' the loop from spinning.
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        ' The condition is checked once more after the loop, so one met on the last pass still
        ' succeeds; otherwise the test fails with "timed out".
        Assert.True(cond(), "timed out")
    End Sub

    Private Shared Sub WaitIdle(m As Main, strWorker As String, intSeconds As Integer)
        Dim bw As BackgroundWorker = CType(Member(m, strWorker), BackgroundWorker)
        ' The worker is fetched by name once and polled until IsBusy turns false.
        WaitFor(Function() Not bw.IsBusy, intSeconds)
    End Sub

    Private Shared Function NewMain(lines As IEnumerable(Of String)) As Main
        Dim m As New Main
        For Each s As String In lines
            ' Lines go straight into the list as raw strings, with no file load and no
            ' renumbering.
            Lst(m).Items.Add(s)
        Next
        Return m
    End Function

    Private Shared Function TempDir() As String
        ' The GUID in "N" form makes each test's directory unique, so runs never share files.
        Dim d As String = Path.Combine(Path.GetTempPath(), "mmm-mainwin-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Private Shared Function Out(strFile As String, strText As String) As String
        ' When played, the line appends strText and a line break to strFile, so the file's
        ' contents show which lines ran and in what order.
        Return "0 | RUN ACTION | OUTPUT TO FILE | " & strFile & "::APPEND_NEWLINE::" & strText
    End Function

    Private Shared Function ReadOut(strFile As String) As String
        If Not File.Exists(strFile) Then Return ""
        ' A missing file reads as empty. CRs are dropped so Windows line breaks compare as LF, and
        ' a leading byte order mark is removed.
        Return File.ReadAllText(strFile).Replace(vbCr, "").TrimStart(ChrW(&HFEFF))
    End Function

    <Fact>
    Public Sub PlaybackRunsPlainLinesIfElseBlocksGotoAndTheLoopCount()
        Dim d As String = TempDir()
        Dim o As String = Path.Combine(d, "out.txt")
        Dim ex As String = Path.Combine(d, "exists.txt")
        ' This file makes every FILE … EXIST test in the macro true.
        File.WriteAllText(ex, "x")
        Using m As Main = NewMain({
            "1 | 300 | 200 | 0 | Mouse Movement",
            "2 | x | 250 | 0 | Mouse Movement",
            "3 | IF | FILE | " & ex & " | EXIST | THEN", Out(o, "then"),
            "5 | IF | ELSE", "6 | x | 999 | 0 | Mouse Movement", Out(o, "else"),
            "8 | IF | END IF",
            "9 | IF NOT | FILE | " & ex & " | EXIST | THEN", Out(o, "not-then"),
            "11 | IF | ELSE", Out(o, "else2"),
            "13 | IF | END IF",
            "14 | RUN ACTION | GOTO MACRO LINE | 16", Out(o, "skipped"),
            Out(o, "end")})
            ' The quick launch / switch route: 2 loops, play now.
            m.ApplyRunOptions("", 2, False, False, 0, True)
            ' Playback runs on BWRun, so the test waits for that worker before checking anything.
            WaitIdle(m, "BWRun", 20)
            Assert.Equal(New Point(300, 250), Cursor.Position)
            ' Each loop writes "then" and "else2", because IF NOT on an existing file is false.
            ' GOTO 16 jumps over "skipped", then "end" runs; the two loops repeat the three lines.
            Assert.Equal(String.Concat(Enumerable.Repeat("then" & vbLf & "else2" & vbLf & "end" & vbLf, 2)), ReadOut(o))
            ' The loop label ends showing the number of the last loop run.
            Assert.Equal("2", CType(Member(m, "lblLoop"), Label).Text)
        End Using
        Directory.Delete(d, True)
    End Sub

    <Fact>
    Public Sub StopEndsAWaitingLineAndStopOnErrorEndsPlaybackAtTheFaultyLine()
        Dim d As String = TempDir()
        Dim o As String = Path.Combine(d, "out.txt")
        ' The first line waits 8000 ms, so the stop below lands while that wait is under way.
        Using m As Main = NewMain({"1 | x | x | 8000 | Mouse Movement", Out(o, "after-stop")})
            Dim dtStart As DateTime = Now
            m.DoPlay()
            Thread.Sleep(300)
            ' Stop is requested about 300 ms into the first line's wait.
            m.DoStopPlay()
            WaitIdle(m, "BWRun", 5)
            ' Finishing well under the 8 seconds shows the wait was cut short, not served out.
            Assert.True((Now - dtStart).TotalSeconds < 5)
            ' Empty output proves the line after the stopped one never ran.
            Assert.Equal("", ReadOut(o))
        End Using
        ' Module1's flag is shared by every test, so it is saved here and put back in Finally.
        Dim boolOld As Boolean = CBool(Member(tModule, "boolStopPlaybackOnError"))
        Try
            Using m As Main = NewMain({Out(o, "first"), "2 | x | x | 0 | No Such Action", Out(o, "second")})
                SetMember(tModule, "boolStopPlaybackOnError", False)
                m.DoPlay()
                WaitIdle(m, "BWRun", 10)
                Assert.Equal("first" & vbLf & "second" & vbLf, ReadOut(o))
                Dim errs As List(Of String) = CType(Member(m, "lstPlayErrors"), List(Of String))
                Assert.Single(errs)
                Assert.Contains("Line 2", errs(0))
                ' The file is deleted so the second run's output is checked on its own.
                File.Delete(o)
                SetMember(tModule, "boolStopPlaybackOnError", True)
                m.DoPlay()
                WaitIdle(m, "BWRun", 10)
                Assert.Equal("first" & vbLf, ReadOut(o))
            End Using
        Finally
            SetMember(tModule, "boolStopPlaybackOnError", boolOld)
            Directory.Delete(d, True)
        End Try
    End Sub

    <Fact>
    Public Sub SaveAndLoadRoundTripAMacroAndAMissingFileLeavesTheList()
        Dim d As String = TempDir()
        Dim f As String = Path.Combine(d, "m.mmmacro")
        ' The set covers a numbered click, an indented remark, an IF ELSE line and a keypress line
        ' with an extra field.
        Dim lines As String() = {"1 | 10 | 20 | 100 | Left Click", "       * | a remark", "2 | IF | ELSE", "3 | x | 5 | 0 | Keypress Ctrl+ | c"}
        Using m As Main = NewMain(lines)
            ' SaveMacroFile reports success as True.
            Assert.True(m.SaveMacroFile(f))
            m.ClearMacro()
            Assert.Equal(0, Lst(m).Items.Count)
            ' A blank line and a whitespace-only line are appended. The list matching the original
            ' lines afterwards shows that load skips them.
            File.AppendAllText(f, vbCrLf & "   " & vbCrLf)
            m.LoadMacroFile(f)
            Assert.Equal(lines, Lst(m).Items.Cast(Of String).ToArray)
            ' Loading records the file's path in Module1's strLoadedMacroPath.
            Assert.Equal(f, CStr(Member(tModule, "strLoadedMacroPath")))
            m.LoadMacroFile(Path.Combine(d, "missing.mmmacro"))
            ' A missing file leaves the list as it was.
            Assert.Equal(lines, Lst(m).Items.Cast(Of String).ToArray)
        End Using
        Directory.Delete(d, True)
    End Sub

    <Fact>
    Public Sub RelistNumbersLinesInOrderAndKeepsRemarksAndIndents()
        ' A line without the delimiter is kept as written; its warning box is closed.
        Using m As Main = NewMain({"7 | 1 | 1 | 0 | Left Click", "* | remark", "   3 | RUN ACTION | PAUSE", "9 | IF | END IF", "nodelimiter"}),
              tmr = OnShown(Of Form)(Sub(f) If f.Text = "An error occured" Then f.Close())
            ' Numbers are given in list order to the numbered lines only: 7 becomes 1, 3 becomes 2
            ' and 9 becomes 3. The indent before "3" is kept, and the remark and the line without
            ' a delimiter stay unchanged.
            m.ReNumber()
            Assert.Equal({"1 | 1 | 1 | 0 | Left Click", "* | remark", "   2 | RUN ACTION | PAUSE", "3 | IF | END IF", "nodelimiter"}, Lst(m).Items.Cast(Of String).ToArray)
        End Using
    End Sub

    Private Shared Sub Key(m As Main, k As Keys)
        ' Control.OnKeyDown is invoked on the list, so the list's KeyDown handlers run as they
        ' would for a real key press.
        GetType(Control).GetMethod("OnKeyDown", BF).Invoke(Lst(m), {New KeyEventArgs(k)})
    End Sub

    <Fact>
    Public Sub ListKeysMoveIndentCommentAndRemoveTheSelection()
        Using m As Main = NewMain({"1 | 1 | 1 | 0 | Left Click", "2 | 2 | 2 | 0 | Right Click", "3 | 3 | 3 | 0 | Middle Click"})
            Dim l As ListBox = Lst(m)
            l.SelectedIndex = 2
            ' The Middle Click line moves above Right Click, and both are renumbered by their new
            ' positions.
            Key(m, Keys.Control Or Keys.Up)          ' move up
            Assert.Equal({"1 | 1 | 1 | 0 | Left Click", "2 | 3 | 3 | 0 | Middle Click", "3 | 2 | 2 | 0 | Right Click"}, l.Items.Cast(Of String).ToArray)
            ' The selection follows the moved line to index 1.
            Assert.Equal(1, l.SelectedIndex)
            Key(m, Keys.Control Or Keys.M)           ' indent
            ' Ctrl+M puts seven spaces in front of the line, and Ctrl+Shift+M below takes them
            ' off.
            Assert.StartsWith("       2 | 3 | 3", CStr(l.Items(1)))
            Key(m, Keys.Control Or Keys.Shift Or Keys.M)
            Assert.Equal("2 | 3 | 3 | 0 | Middle Click", CStr(l.Items(1)))
            Key(m, Keys.Control Or Keys.Right)       ' comment: skipped by the numbering
            ' The line becomes a "*" remark, so Right Click drops from 3 to 2.
            Assert.Equal({"1 | 1 | 1 | 0 | Left Click", "* | 3 | 3 | 0 | Middle Click", "2 | 2 | 2 | 0 | Right Click"}, l.Items.Cast(Of String).ToArray)
            ' The selection is cleared before setting the index, so only the intended line is
            ' acted on.
            l.ClearSelected()
            l.SelectedIndex = 2
            Key(m, Keys.Control Or Keys.OemMinus)    ' skip mouse X/Y
            ' Ctrl+Minus replaces both coordinates with x and keeps the rest of the line.
            Assert.Equal("2 | x | x | 0 | Right Click", CStr(l.Items(2)))
            l.ClearSelected()
            l.SelectedIndex = 0
            Key(m, Keys.Delete)
            Assert.Equal({"* | 3 | 3 | 0 | Middle Click", "1 | x | x | 0 | Right Click"}, l.Items.Cast(Of String).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub SwitchesAreParsed()
        ' /? sets Module1's boolArgHelp, so its value is saved and put back at the end.
        Dim boolOld As Boolean = CBool(Member(tModule, "boolArgHelp"))
        Using m As New Main
            ' The switches read as: /L:3 gives 3 loops, /m minimized, /e exit, /d:500 a 500 ms
            ' delay. The quoted path loses its quotes but keeps its space.
            m.ParseCommandLineArgs({"/L:3", "/m", "/e", "/d:500", """/tmp/a b.mmmacro"""})
            Assert.Equal(3, m.intArgLoop)
            Assert.True(m.boolArgMinimized And m.boolArgExit And m.boolArgSwitches)
            Assert.Equal(500, m.intArgDelay)
            Assert.Equal("/tmp/a b.mmmacro", m.strArgMacroPath)
            ' Each call starts from fresh values: a bare /l gives 0 loops, an unknown switch is
            ' ignored, and earlier flags are cleared.
            m.ParseCommandLineArgs({"/l", "/unknown", "/registry"})
            Assert.Equal(0, m.intArgLoop)
            Assert.Equal("", m.strArgMacroPath)
            Assert.True(m.boolArgRegistry)
            Assert.False(m.boolArgExit Or m.boolArgMinimized)
            ' A bare path is the macro path. /? clears boolArgSwitches, sets the loop count to -1
            ' and sets the help flag.
            m.ParseCommandLineArgs({"C:\Macros\x.mmmacro", "/?"})
            Assert.Equal("C:\Macros\x.mmmacro", m.strArgMacroPath)
            Assert.False(m.boolArgSwitches)
            Assert.Equal(-1, m.intArgLoop)
            Assert.True(CBool(Member(tModule, "boolArgHelp")))
        End Using
        ' /? at start shows the help; its OK ends the program's message loop (or a guard, if it hangs).
        Dim ctx As New ApplicationContext(DefaultMain())
        Dim boolHung As Boolean = False
        Using tmr = OnShown(Of DialogHelp)(Sub(f) CType(Member(f, "OK_Button"), Button).PerformClick()),
              guard As New Windows.Forms.Timer With {.Interval = 20000}
            ' After 20 seconds the guard marks the run as hung, detaches the main form and exits
            ' the thread's loop so Application.Run returns.
            AddHandler guard.Tick, Sub()
                                       boolHung = True
                                       ctx.MainForm = Nothing
                                       ctx.ExitThread()
                                   End Sub
            guard.Start()
            ' Application.Run shows the default Main, and its start-up handles the help flag set
            ' by /? above.
            Application.Run(ctx)
        End Using
        Assert.False(boolHung, "the program went on after its help")
        SetMember(tModule, "boolArgHelp", boolOld)
    End Sub

    <Fact>
    Public Sub HandEditKeepsMouseActionsAndAddEntryRenumbers()
        ' Each time an AddEntry dialog shows, the timer clicks Add and closes it.
        Using m As Main = DefaultMain(), tmr = OnShown(Of AddEntry)(Sub(f)
                                                                      CType(Member(f, "btnAdd"), Button).PerformClick()
                                                                      f.Close()
                                                                  End Sub)
            Dim l As ListBox = Lst(m)
            l.Items.Clear()
            l.Items.AddRange({"1 | 1 | 1 | 5 | Right Click Down", "2 | 2 | 2 | 5 | Mouse Wheel Scroll UP"})
            For i As Integer = 0 To 1
                l.ClearSelected()
                l.SelectedIndex = i
                ' Enter opens AddEntry to edit the selected line. Adding with untouched fields
                ' writes the line back as it was.
                Key(m, Keys.Enter)                   ' Manual: AddEntry's Edit
            Next
            ' Both the mouse-down line and the wheel line survive the edit unchanged.
            Assert.Equal({"1 | 1 | 1 | 5 | Right Click Down", "2 | 2 | 2 | 5 | Mouse Wheel Scroll UP"}, l.Items.Cast(Of String).ToArray)
            l.SelectedIndex = 0                      ' Add Entry: the new line goes in before the selection
            ' The handler is invoked directly, with the form as sender.
            m.GetType().GetMethod("AddEntryToolStripMenuItem_Click", BF).Invoke(m, {m, EventArgs.Empty})
            ' The added line is inserted at index 0, and the old lines are renumbered to 2 and 3.
            Assert.Equal({"1 | 2 | 2 | 5 | Mouse Wheel Scroll UP", "2 | 1 | 1 | 5 | Right Click Down", "3 | 2 | 2 | 5 | Mouse Wheel Scroll UP"}, l.Items.Cast(Of String).ToArray)
        End Using
    End Sub

    ' Load starts the status bar as idle playback leaves it. 'Start minimised' with 'Minimize to tray'
    ' restores the window and hides it once active (raised here: Xvfb has no window manager); the
    ' tray menu's Open brings it back.
    <Fact>
    Public Sub LoadStartsTheStatusBarIdleAndMinimiseToTrayHidesTheWindow()
        Const strKey As String = "HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro"
        ' LoadSettings is public, so GetMethod finds it without binding flags.
        tModule.GetMethod("LoadSettings").Invoke(Nothing, Nothing)
        My.Computer.Registry.SetValue(strKey, "Start Minimized", True)
        My.Computer.Registry.SetValue(strKey, "Minimize to System Tray", True)
        Try
            Using m As New Main
                ' Show raises the form's Load.
                m.Show()
                For Each strLabel As String In {"lblClickTime", "lblPerc", "lblConditionProgress"}
                    ' The three status bar labels start empty.
                    Assert.Equal("", CType(Member(m, strLabel), ToolStripItem).Text)
                Next
                ' OnActivated is invoked directly. With both options set, the window ends up
                ' hidden.
                GetType(Form).GetMethod("OnActivated", BF).Invoke(m, {EventArgs.Empty})
                Assert.False(m.Visible)
                ' The tray menu's Open shows the window again.
                CType(Member(m, "OpenToolStripMenuItem"), ToolStripItem).PerformClick()
                Assert.True(m.Visible)
                ' BWArgs must go idle before the Using disposes the window.
                WaitIdle(m, "BWArgs", 10)
            End Using
        Finally
            ' With False, DeleteSubKeyTree does not throw when the key is already gone.
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Cybetor\MiniMouseMacroPro", False)
            SetMember(tModule, "boolStartMinimized", False)
            SetMember(tModule, "boolMinimizeToSystemTrayGlobal", False)
        End Try
    End Sub

    <Fact>
    Public Sub RecordingWithoutKeyPollingStopsWithAnEventLogEntry()
        Dim boolOld As Boolean = CBool(Member(tModule, "boolEventLoggingEnabled"))
        ' Logging is switched on so the recorder's failure lands in strEvents.
        SetMember(tModule, "boolEventLoggingEnabled", True)
        Try
            Using m As New Main
                ' Reading Handle creates the window without showing it.
                Dim h As IntPtr = m.Handle
                m.StartRecording()
                ' Recording ends by itself, and boolRecordingNow drops back to False.
                WaitFor(Function() Not CBool(Member(m, "boolRecordingNow")), 10)
                Dim strEvents() As String = CType(Member(tModule, "strEvents"), String())
                ' The null check is needed because strEvents can hold empty slots.
                Assert.Contains(strEvents, Function(s) s IsNot Nothing AndAlso s.Contains("GetAsyncKeyState) is not available"))
                ' Nothing was recorded into the list.
                Assert.Equal(0, Lst(m).Items.Count)
            End Using
        Finally
            SetMember(tModule, "boolEventLoggingEnabled", boolOld)
        End Try
    End Sub

    Private Shared Function StubUpdateFile() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' The search walks up from the test's base directory to the first folder holding
        ' stubs/update/update-info.txt.
        While d IsNot Nothing AndAlso Not File.Exists(Path.Combine(d.FullName, "stubs", "update", "update-info.txt"))
            d = d.Parent
        End While
        Return Path.Combine(d.FullName, "stubs", "update", "update-info.txt")
    End Function

    <Fact>
    Public Sub UpdateCheckReadsTheServedVersionAndFetchesNotesOnlyWhenNewer()
        Dim strNewer As String = File.ReadAllText(StubUpdateFile())
        ' Port 0 lets the system choose a free port. The listener is stopped at once so
        ' HttpListener can bind that port.
        Dim tl As New TcpListener(IPAddress.Loopback, 0)
        tl.Start()
        Dim intPort As Integer = CType(tl.LocalEndpoint, IPEndPoint).Port
        tl.Stop()
        Dim http As New HttpListener
        http.Prefixes.Add("http://127.0.0.1:" & intPort & "/")
        http.Start()
        Dim server As New Thread(Sub()
                                     Try
                                         While http.IsListening
                                             Dim c As HttpListenerContext = http.GetContext()
                                             Dim strBody As String = If(c.Request.Url.AbsolutePath.EndsWith("same.txt"), "1.0.0.0" & vbLf & "same", strNewer)
                                             Dim b() As Byte = System.Text.Encoding.UTF8.GetBytes(strBody)
                                             c.Response.OutputStream.Write(b, 0, b.Length)
                                             c.Response.Close()
                                         End While
                                     Catch ex As Exception
                                     End Try
                                 End Sub)
        ' As a background thread, the server cannot keep the test process alive.
        server.IsBackground = True
        server.Start()
        Dim settings As Object = GetType(Main).Assembly.GetType("MiniMouseMacro.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim item As PropertyInfo = settings.GetType.GetProperty("Item", {GetType(String)})
        ' My.Settings is reached through its Default instance and string indexer. The old
        ' UpdateUri is kept for the Finally.
        Dim strOldUri As String = CStr(item.GetValue(settings, {"UpdateUri"}))
        Try
            For Each strCase As String In {"update-info.txt", "same.txt"}
                item.SetValue(settings, "http://127.0.0.1:" & intPort & "/" & strCase, {"UpdateUri"})
                Using m As New Main
                    ' The start-up update check is started directly, and the notes worker is
                    ' awaited after it.
                    CType(Member(m, "BWCheckforUpdateStartup"), BackgroundWorker).RunWorkerAsync()
                    WaitIdle(m, "BWCheckforUpdateStartup", 15)
                    WaitIdle(m, "BWUpdateInfo", 15)
                    Dim strInfo As String = CStr(Member(m, "strUpdateInfoText"))
                    ' A served version that is not newer leaves strUpdateInfoText empty. A newer
                    ' one fetches notes equal to the served file.
                    If strCase = "same.txt" Then Assert.Equal("", strInfo) Else Assert.Equal(strNewer, strInfo)
                End Using
            Next
        Finally
            ' The original UpdateUri is restored, and stopping the listener ends the server
            ' thread.
            item.SetValue(settings, strOldUri, {"UpdateUri"})
            http.Stop()
        End Try
    End Sub
End Class
