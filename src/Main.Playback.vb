Imports System.ComponentModel
Imports System.Threading

''' <summary>
''' Main window, part 18: the playback loop (BWRun), the recorders (BWLeftClickCaptureEvents,
''' BWKeyCaptureEvents, BWMouseMove and their timers), the WM_HOTKEY dispatch and the command-line
''' switches (BWArgs).
''' </summary>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' mouse_event flags for the button down/up and wheel lines of a macro.
    Private Const MEF_LEFTDOWN As Integer = &H2
    ''' <summary>
    ''' Each down flag is paired with an up flag; a full click line calls LeftClick, RightClick or
    ''' MiddleClick instead, while the DOWN and RELEASE/UP lines send one half through
    ''' PlaybackMouseEvent.
    ''' </summary>
    Private Const MEF_LEFTUP As Integer = &H4
    Private Const MEF_RIGHTDOWN As Integer = &H8
    Private Const MEF_RIGHTUP As Integer = &H10
    Private Const MEF_MIDDLEDOWN As Integer = &H20
    Private Const MEF_MIDDLEUP As Integer = &H40
    ''' <summary>
    ''' Sent with a data value of 120 or -120, one wheel notch up or down.
    ''' </summary>
    Private Const MEF_WHEEL As Integer = &H800
    ''' <summary>
    ''' Every call here passes 0 for dx and dy, so a button or wheel event acts at wherever
    ''' PlayPlainLine last placed the cursor.
    ''' </summary>
    Private Declare Sub PlaybackMouseEvent Lib "user32" Alias "mouse_event" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal dwData As Integer, ByVal dwExtraInfo As IntPtr)

    ''' <summary>
    ''' Set when DoPlay starts a run; the completion handler subtracts it from Now, so the elapsed
    ''' time also counts any time spent paused.
    ''' </summary>
    Private dtPlayStart As DateTime
    ''' <summary>
    ''' Read from lblLoop when playback starts; a non-numeric label such as "Loop" gives 0, and then
    ''' only boolLoop decides whether the passes go on.
    ''' </summary>
    Private intPlayLoopCount As Integer          ' 0 = loop without end
    ''' <summary>
    ''' Filled by the playback worker and read by the completion handler, which copies it into the
    ''' error report; DoPlay clears it before each run.
    ''' </summary>
    Private lstPlayErrors As New List(Of String)
    ''' <summary>
    ''' Remembers that DoPlay shrank the window, so the completion handler grows it back only in
    ''' that case.
    ''' </summary>
    Private boolShrunkForPlay As Boolean
    ''' <summary>
    ''' Assigned on each ApplyRunOptions call; DoPlay does not reset it, and the completion handler
    ''' closes the window when it is set.
    ''' </summary>
    Private boolArgExitOnEnd As Boolean          ' /e or the quick launch "exit" option
    ''' <summary>
    ''' PlayMacroQueueRow moves it past a row before that row plays, so the next completion
    ''' continues from the row after.
    ''' </summary>
    Private intMQ_Next As Integer = -1           ' next Macro Queue row to play, -1 = no queue playing
    ''' <summary>
    ''' Counted up in PlayMacroQueueRow each time the queue restarts and compared there with
    ''' intMQ_Loop.
    ''' </summary>
    Private intMQ_Pass As Integer                ' times the Macro Queue has started again

    ' Recorder state
    Private boolRecordingNow As Boolean
    ''' <summary>
    ''' One-shot flag handed to BWKeyCaptureEvents: the worker reads and clears it on start to
    ''' choose recording mode over a single key capture.
    ''' </summary>
    Private boolKeyCaptureRecord As Boolean
    ''' <summary>
    ''' Makes the polling-failure message appear once until StartRecording clears it again.
    ''' </summary>
    Private boolKeyPollingFailed As Boolean
    ''' <summary>
    ''' Time of the last recorded line; the gap to the next line becomes that line's delay field.
    ''' </summary>
    Private dtLastRecordEvent As DateTime
    ''' <summary>
    ''' A copy of the window bounds that the worker threads read; clicks and moves inside it are not
    ''' recorded, so the recorder's own buttons stay out of the macro.
    ''' </summary>
    Private rectMainBounds As Rectangle
    Private strCapturedKeyLine As String = ""    ' last one-key capture in list-line form ("Ctrl+ | c")
    ''' <summary>
    ''' Tick counter for the record button blink: even counts show red.
    ''' </summary>
    Private intRecordBlink As Integer

    ' Command-line switches (filled by ParseCommandLineArgs)
    Public strArgMacroPath As String = ""
    Public intArgLoop As Integer = -1            ' -1 = no /l switch, 0 = loop without end
    Public boolArgMinimized As Boolean
    Public boolArgExit As Boolean
    Public intArgDelay As Integer
    Public boolArgRegistry As Boolean
    Public boolArgSwitches As Boolean            ' any of /l /m /e /d was given

#Region "Playback"

    ''' <summary>
    ''' Starts playing the macro list (PBPlay, the play menus, the play hotkey and the switches).
    ''' </summary>
    Public Sub DoPlay()
        ' A BackgroundWorker that is still busy cannot be started again, so a second play request
        ' while one runs is ignored.
        If BWRun.IsBusy Then Exit Sub
        ' Recording stops first so the recorder does not capture the clicks and keys that playback
        ' sends.
        If boolRecordingNow Then StopRecording()
        If lstClick_Left.Items.Count = 0 Then
            EventArrayAdd("2|evt|Macro playback - the macro list is empty|evt|1", "war")
            Exit Sub
        End If
        ' Renumbering happens before GetListLines takes its copy, so the worker sees the new
        ' numbers.
        If boolRelistOnPlay Then ReNumber()
        If boolClearVariablesonPlayback Then ClearAllArrays("customvariables")
        If boolAutoOnPlay Then
            ShrinkWindow()
            boolShrunkForPlay = True
        End If
        ' These flags and counters are shared with the action engine and read by the worker; they
        ' are reset here on the UI thread before the worker starts.
        boolStop = False
        boolPause = False
        boolExit = False
        boolRunErrors = False
        boolGotoEntry = False
        boolConditionalKeyboardKeypress = False
        strErrorBack = ""
        strGoto = ""
        intGoto = 0
        intReturn = 0
        intCurrentLineValue = 0
        intIfThen_Count = -1
        ifBlocks = New String() {}
        lstPlayErrors.Clear()
        ' For example "3" gives three passes once looping is on.
        If IsNumeric(lblLoop.Text) Then intPlayLoopCount = CInt(lblLoop.Text) Else intPlayLoopCount = 0
        PanelErrorReporting.Visible = False
        PBMacroErr.Visible = False
        PBStatusClicks.Visible = True
        PBStatusClicks.Value = 0
        dtPlayStart = Now
        ' Runs for as long as playback does; the completion handler stops it.
        TimerConditionalDisplay.Start()
        EventArrayAdd("1|evt|Macro playback started (" & lstClick_Left.Items.Count & " lines)|evt|1", "info")
        ' The worker gets its own array of the lines; list edits made during playback are not seen
        ' unless ADD MACRO makes it read the list again.
        BWRun.RunWorkerAsync(GetListLines())
    End Sub

    ''' <summary>
    ''' Stops playback (PBStopPlay, the stop menus, the STOP hotkey).
    ''' </summary>
    Public Sub DoStopPlay()
        ' The worker and WaitPlayback poll boolStop rather than CancellationPending, so this flag
        ' is what actually ends the run; CancelAsync only marks the worker as cancelled.
        boolStop = True
        ' Clearing the pause lets the worker leave its pause wait and see the stop.
        boolPause = False
        If BWRun.IsBusy Then BWRun.CancelAsync()
        EventArrayAdd("1|evt|Macro playback stop requested|evt|1", "info")
    End Sub

    ''' <summary>
    ''' Pauses or resumes playback, the same way as the PAUSE action (Main.Actions.vb).
    ''' </summary>
    Public Sub DoPause()
        ' Pause only has meaning while the worker runs.
        If Not BWRun.IsBusy Then Exit Sub
        Press_PBPause(0)
        ' The worker's pause wait polls this flag every 100 ms.
        boolPause = Not boolPause
        EventArrayAdd("1|evt|Macro playback pause=" & boolPause & "|evt|1", "info")
    End Sub

    ''' <summary>
    ''' The list lines as an array, read on the UI thread.
    ''' </summary>
    Public Function GetListLines() As String()
        ' The playback worker calls this after ADD MACRO; Invoke blocks it until the UI thread has
        ' built the array.
        If Me.InvokeRequired Then
            Return CType(Me.Invoke(New Func(Of String())(AddressOf GetListLines)), String())
        End If
        ' An empty list gives a zero-length array, since the upper bound is -1.
        Dim a(lstClick_Left.Items.Count - 1) As String
        For i As Integer = 0 To lstClick_Left.Items.Count - 1
            a(i) = CStr(lstClick_Left.Items(i))
        Next
        Return a
    End Function

    ''' <summary>
    ''' Plays the array one pass at a time: an inner index walks the lines, GOTO and %RETURN% move
    ''' it, and the outer loop repeats passes while looping is on and the pass count allows it.
    ''' </summary>
    Private Sub BWRun_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWRun.DoWork
        Dim strLines() As String = CType(e.Argument, String())
        Dim intPass As Integer = 0
        Do
            intPass += 1
            ' IF and FOR state starts fresh on each pass, so a pass never inherits an open block
            ' from the previous one.
            intIfThen_Count = -1
            ifBlocks = New String() {}
            Condition_FOR_Reset()
            Dim i As Integer = 0
            While i < strLines.Length
                If boolStop Then Exit While
                ' Pause is a 100 ms sleep loop; a stop also ends it.
                While boolPause And Not boolStop
                    Thread.Sleep(100)
                End While
                If boolStop Then Exit While

                ' 1-based number of the line now running, used in error texts and as the next
                ' index when a GOTO label is missing.
                intCurrentLineValue = i + 1
                ' PlayLine or the engine set these when the line fails; clearing them first keeps
                ' an earlier line's error from being reported again.
                boolRunErrors = False
                strErrorBack = ""
                Try
                    ' An exception from a line is turned into a line error here, so one bad line
                    ' does not end the worker.
                    PlayLine(strLines(i))
                Catch ex As Exception
                    strErrorBack = " - " & ex.Message
                    boolRunErrors = True
                End Try
                ' Each failed line is logged with its number and trimmed text; playback goes on
                ' unless stop-on-error is chosen.
                If boolRunErrors Then
                    lstPlayErrors.Add("Line " & (i + 1) & ": " & CStr(strLines(i)).Trim & strErrorBack)
                    EventArrayAdd("3|evt|Macro line " & (i + 1) & " error" & strErrorBack & "|evt|1", "err")
                    If boolStopPlaybackOnError Then boolStop = True
                End If
                If boolConditionalAddMacro Then
                    ' ADD MACRO inserted rows after this line: renumber them and carry on with the
                    ' first one, unless %RETURN% names another line.
                    boolConditionalAddMacro = False
                    Try
                        Me.Invoke(New MethodInvoker(Sub() ReNumber()))
                    Catch ex As Exception
                    End Try
                    ' The array is replaced with the list as it now stands, inserted rows
                    ' included, and i keeps its value.
                    strLines = GetListLines()
                    ' A jump flag with neither a label nor a target is dropped, so i + 1 runs the
                    ' first inserted row.
                    If boolGotoEntry And intGoto = 0 And strGoto = "" Then boolGotoEntry = False
                End If
                ' Progress is reported after every line, including failed ones.
                ReportPlayProgress(i + 1, strLines.Length, intPass)
                ' In step mode every line pauses playback after it runs.
                If boolDebugStepPause And Not boolStop Then
                    Press_PBPause(0)
                    boolPause = True
                End If
                If boolGotoEntry Then
                    boolGotoEntry = False
                    If strGoto <> "" Then
                        ' Playback continues at the label line itself, which runs next.
                        i = FindGotoLabel(strLines, strGoto)
                        If i < 0 Then
                            lstPlayErrors.Add("Line " & intCurrentLineValue & ": GOTO label not found (" & strGoto & ")")
                            EventArrayAdd("3|evt|Macro GOTO label not found (" & strGoto & ")|evt|1", "err")
                            If boolStopPlaybackOnError Then boolStop = True
                            i = intCurrentLineValue
                        End If
                        strGoto = ""
                    Else
                        ' intGoto is used as the array index without conversion: 3 resumes at the
                        ' fourth entry.
                        i = intGoto
                    End If
                    If i < 0 Then i = 0
                    ' Skips the increment below, since i already names the next line to run.
                    Continue While
                End If
                i += 1
            End While
            ' A stop ends all passes; without looping only one pass runs.
            If boolStop Then Exit Do
            If Not boolLoop Then Exit Do
            ' Example: intPlayLoopCount 3 ends after pass 3; 0 with looping on repeats until
            ' stopped.
            If intPlayLoopCount > 0 AndAlso intPass >= intPlayLoopCount Then Exit Do
            EventArrayAdd("1|evt|Macro loop " & intPass & " finished|evt|2", "info")
        Loop
        ' The number of passes that ran.
        e.Result = intPass
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the worker ends, whether it finished, stopped or threw.
    ''' </summary>
    Private Sub BWRun_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BWRun.RunWorkerCompleted
        TimerConditionalDisplay.Stop()
        lblConditionProgress.Text = ""
        boolConditionalKeyboardKeypress = False
        Dim tsElapsed As TimeSpan = Now - dtPlayStart
        Try
            Dim st As New stats
            ' Statistics failures are ignored so they cannot block the rest of the cleanup.
            st.TotalTime(tsElapsed)
        Catch ex As Exception
        End Try
        ' Shows the hours, minutes, seconds and milliseconds parts of the elapsed time, e.g.
        ' 00:01:05.250; whole days are not shown.
        lblClickTime.Text = tsElapsed.ToString("hh\:mm\:ss\.fff")
        If boolShrunkForPlay Then
            boolShrunkForPlay = False
            GrowWindow()
        End If
        ' Set only by an exception that escaped DoWork itself; per-line errors were caught there.
        If e.Error IsNot Nothing Then
            lstPlayErrors.Add("Playback error: " & e.Error.Message)
            EventArrayAdd("3|evt|Macro playback error: " & e.Error.Message & "|evt|1", "err")
        End If
        Try
            ' The error report window gets a fresh copy of this run's errors.
            PlaybackErrorReport.lstPlaybackErrs.Items.Clear()
            For Each strErr As String In lstPlayErrors
                PlaybackErrorReport.lstPlaybackErrs.Items.Add(strErr)
            Next
        Catch ex As Exception
        End Try
        ' One sound plays: a worker exception first, then any line errors, else success.
        Try
            If e.Error IsNot Nothing Then
                If boolEnableSoundError Then WAVError.Play()
            ElseIf lstPlayErrors.Count > 0 Then
                If boolEnableSoundFail Then WAVFail.Play()
            Else
                If boolEnableSoundSuccess Then WAVSuccess.Play()
            End If
        Catch ex As Exception
        End Try
        PBMacroErr.Visible = lstPlayErrors.Count > 0
        PanelErrorReporting.Visible = lstPlayErrors.Count > 0
        EventArrayAdd("1|evt|Macro playback ended (" & tsElapsed.ToString("hh\:mm\:ss\.fff") & ", errors: " & lstPlayErrors.Count & ")|evt|1", "info")

        ' EXIT closes the window before any LOAD MACRO or queue step.
        If boolExit Then
            boolExit = False
            Me.Close()
            Exit Sub
        End If
        ' LOAD MACRO leaves its target in strPassValue: a web address is fetched and its text
        ' passed into the list, anything else loads as a file, and then the new macro plays.
        If boolConditionalLoadMacro Then
            boolConditionalLoadMacro = False
            Dim strLoad As String = strPassValue
            strPassValue = ""
            If strLoad.ToLower.StartsWith("http://") Or strLoad.ToLower.StartsWith("https://") Then
                strPassValue = NextUpdateInfo(strLoad)
                ' These flags make lstClick_Left_passinfo clear the list and add the fetched text
                ' as rows.
                boollstClickPassClear = True
                boollstClickPassAddRows = True
                lstClick_Left_passinfo(0)
                strPassValue = ""
            Else
                LoadMacroFile(strLoad)
            End If
            ' Deferred with BeginInvoke so this handler returns before the next run starts.
            Me.BeginInvoke(New MethodInvoker(AddressOf DoPlay))
            Exit Sub
        End If
        ' A stop or the queue's OFF switch ends the Macro Queue; otherwise its next row plays.
        If boolStop Or Not boolMacroQueue Then intMQ_Next = -1
        ' True means a queue row was loaded and started, so the exit options below wait for the
        ' queue to finish.
        If PlayMacroQueueRow(True) Then Exit Sub
        ' Either the run options' exit setting or the exit-after-macro option closes the window
        ' once nothing more is queued.
        If boolArgExitOnEnd Or boolExitAfterMacro Then Me.Close()
    End Sub

    ''' <summary>
    ''' Runs one list line: plain "n | X | Y | ms | action" lines here, the rest through the engine.
    ''' </summary>
    Public Sub PlayLine(strLine As String)
        ' Split below would fail on Nothing, and empty or blank lines do nothing.
        If strLine Is Nothing Then Exit Sub
        Dim strT As String = strLine.Replace(vbLf, "").Replace(vbCr, "").Trim
        If strT = "" Then Exit Sub
        ' The first field is the line number; "*" there marks a line that does nothing.
        Dim f() As String = Split(strT, strDelim)
        If f(0).Trim = "*" Then Exit Sub 'comment or remark
        ' Only the plain shape "n | X | Y | ms | action" is played here; every other line goes
        ' whole to the engine.
        If IsPlainLine(f) Then
            ' Lines inside a skipped IF…THEN block do not run.
            If intIfThen_Count > -1 AndAlso ifBlocks IsNot Nothing AndAlso intIfThen_Count <= UBound(ifBlocks) Then
                If String.Equals(CStr(ifBlocks(intIfThen_Count)), "True", StringComparison.OrdinalIgnoreCase) Then Exit Sub
            End If
            PlayPlainLine(f)
        Else
            RunConditionAction(strT, False)
        End If
    End Sub

    ''' <summary>
    ''' Example: "3 | 100 | x | 250 | Left Click" is plain, with "x" keeping that axis; a line with
    ''' fewer than five fields or a non-numeric delay field is not.
    ''' </summary>
    Private Function IsPlainLine(f() As String) As Boolean
        If f.Length < 5 Then Return False
        Dim x As String = f(1).Trim, y As String = f(2).Trim
        Return (IsNumeric(x) Or x.ToLower = "x") AndAlso (IsNumeric(y) Or y.ToLower = "x") AndAlso IsNumeric(f(3).Trim)
    End Function

    Private Sub PlayPlainLine(f() As String)
        Dim strX As String = f(1).Trim, strY As String = f(2).Trim
        Dim strAct As String = f(4).Trim
        Dim strExtra As String = ""
        ' A sixth field holds the key after a modifier, e.g. "c" in "Keypress Ctrl+ | c".
        If f.Length > 5 Then strExtra = f(5).Trim
        ' The wait comes before the action, so the delay field is the pause before this line acts.
        WaitPlayback(PlaybackDelay(CInt(f(3).Trim)))
        ' A stop during the wait skips the action.
        If boolStop Then Exit Sub

        ' "x" keeps that axis: "x | 400" moves only vertically, "x | x" leaves the cursor alone.
        If Not boolDisableMousePlayback AndAlso Not (strX.ToLower = "x" And strY.ToLower = "x") Then
            Dim p As Point = Cursor.Position
            If strX.ToLower <> "x" Then p.X = CInt(strX)
            If strY.ToLower <> "x" Then p.Y = CInt(strY)
            Cursor.Position = p
        End If

        Try
            ' Action names match without regard to case.
            Select Case strAct.ToUpper
                Case "LEFT CLICK"
                    If Not boolDebugClickLOFF Then LeftClick()
                Case "LEFT CLICK DOWN"
                    If Not boolDebugClickLOFF Then PlaybackMouseEvent(MEF_LEFTDOWN, 0, 0, 0, IntPtr.Zero)
                Case "LEFT CLICK RELEASE", "LEFT CLICK UP"
                    If Not boolDebugClickLOFF Then PlaybackMouseEvent(MEF_LEFTUP, 0, 0, 0, IntPtr.Zero)
                Case "RIGHT CLICK"
                    If Not boolDebugClickROFF Then RightClick()
                Case "RIGHT CLICK DOWN"
                    If Not boolDebugClickROFF Then PlaybackMouseEvent(MEF_RIGHTDOWN, 0, 0, 0, IntPtr.Zero)
                Case "RIGHT CLICK RELEASE", "RIGHT CLICK UP"
                    If Not boolDebugClickROFF Then PlaybackMouseEvent(MEF_RIGHTUP, 0, 0, 0, IntPtr.Zero)
                Case "MIDDLE CLICK"
                    If Not boolDebugClickMOFF Then MiddleClick()
                Case "MIDDLE CLICK DOWN"
                    If Not boolDebugClickMOFF Then PlaybackMouseEvent(MEF_MIDDLEDOWN, 0, 0, 0, IntPtr.Zero)
                Case "MIDDLE CLICK RELEASE", "MIDDLE CLICK UP"
                    If Not boolDebugClickMOFF Then PlaybackMouseEvent(MEF_MIDDLEUP, 0, 0, 0, IntPtr.Zero)
                Case "MOUSE MOVEMENT"
                    ' the cursor was placed above
                Case "MOUSE WHEEL SCROLL UP"
                    If Not boolDisableMousePlayback Then PlaybackMouseEvent(MEF_WHEEL, 0, 0, 120, IntPtr.Zero)
                Case "MOUSE WHEEL SCROLL DOWN"
                    If Not boolDisableMousePlayback Then PlaybackMouseEvent(MEF_WHEEL, 0, 0, -120, IntPtr.Zero)
                Case Else
                    ' "KEYPRESS" is eight characters, so Substring(8) is the key text; with
                    ' "Keypress Ctrl+" and extra "c" this sends "^c".
                    If strAct.ToUpper.StartsWith("KEYPRESS") Then
                        If Not boolDebugKeypressOFF Then Condition_Run_Keypress(KeyToSendKeys(strAct.Substring(8).Trim, strExtra), "")
                    Else
                        ' An unknown action marks a line error and leaves before the event log
                        ' entry.
                        strErrorBack = " - Unknown macro action: " & strAct
                        boolRunErrors = True
                        Exit Sub
                    End If
            End Select
            EventArrayAdd("42|evt|Macro line - " & strAct & " at X " & strX & " Y " & strY & "|evt|2", "macro")
        Catch ex As Exception
            ' Errors from the mouse calls are reported as line errors, not thrown to the worker.
            strErrorBack = " - " & strAct & " failed on this system: " & ex.Message
            boolRunErrors = True
        End Try
    End Sub

    ''' <summary>
    ''' The line delay scaled by the playback speed level intPlaybackSpeed (Main.StartAndHelpers.vb): n > 0
    ''' divides by n + 1, n < 0 multiplies by 1 - n.
    ''' </summary>
    Private Function PlaybackDelay(intMs As Integer) As Integer
        ' Integer division: speed 1 halves 1000 ms to 500, speed 3 gives 250; speed -2 triples it
        ' to 3000.
        If intPlaybackSpeed > 0 Then
            Return intMs \ (intPlaybackSpeed + 1)
        ElseIf intPlaybackSpeed < 0 Then
            Return intMs * (1 - intPlaybackSpeed)
        End If
        Return intMs
    End Function

    Private Sub WaitPlayback(intMs As Integer)
        ' Sleeps in slices of at most 50 ms so a stop ends the wait quickly; 120 ms sleeps 50, 50,
        ' 20. Zero or negative returns at once.
        Dim dtEnd As DateTime = Now.AddMilliseconds(intMs)
        While Now < dtEnd And Not boolStop
            Thread.Sleep(CInt(Math.Max(1, Math.Min(50, (dtEnd - Now).TotalMilliseconds))))
        End While
    End Sub

    ''' <summary>
    ''' Converts a recorded key ("a", "ENTER", or "Ctrl+" with the key in the next field) to SendKeys
    ''' text.
    ''' </summary>
    Public Function KeyToSendKeys(strKey As String, strExtra As String) As String
        Dim strMods As String = ""
        ' Modifiers apply only when the key text ends with "+" and the next field holds the key:
        ' "Ctrl+Shift+" with "a" becomes "^+a".
        If strKey.EndsWith("+") And strExtra <> "" Then
            Dim strM As String = strKey.ToUpper
            If strM.Contains("CTRL+") Then strMods &= "^"
            If strM.Contains("ALT+") Then strMods &= "%"
            If strM.Contains("SHIFT+") Then strMods &= "+"
            strKey = strExtra
        End If
        Dim strOut As String
        Select Case strKey.ToUpper
            Case "SPACE" : strOut = " "
            Case "ENTER" : strOut = "{ENTER}"
            Case "BACKSPACE" : strOut = "{BACKSPACE}"
            Case "TAB" : strOut = "{TAB}"
            Case "PGDN" : strOut = "{PGDN}"
            Case "PGUP" : strOut = "{PGUP}"
            Case "PRTSC" : strOut = "{PRTSC}"
            Case "ESCAPE", "ESC" : strOut = "{ESC}"
            Case "DELETE" : strOut = "{DELETE}"
            Case "LEFT", "RIGHT", "UP", "DOWN", "HOME", "INSERT", "END" : strOut = "{" & strKey.ToUpper & "}"
            Case Else
                ' F-key names become braced codes, "F5" to "{F5}"; a lone "F" is a plain
                ' character.
                If strKey.Length > 1 AndAlso strKey.ToUpper.StartsWith("F") AndAlso IsNumeric(strKey.Substring(1)) Then
                    strOut = "{" & strKey.ToUpper & "}"
                ElseIf strKey.Length = 1 AndAlso "+^%~(){}[]".Contains(strKey) Then
                    strOut = "{" & strKey & "}"
                Else
                    strOut = strKey
                End If
        End Select
        Return strMods & strOut
    End Function

    ''' <summary>
    ''' Splits each line at the first delimiter only, so a line matches when all text after its
    ''' number equals the label, ignoring case; the first match wins, -1 if none.
    ''' </summary>
    Private Function FindGotoLabel(strLines() As String, strLabel As String) As Integer
        For i As Integer = 0 To strLines.Length - 1
            If strLines(i) Is Nothing Then Continue For
            Dim f() As String = Split(strLines(i).Trim, strDelim, 2)
            If f.Length = 2 AndAlso f(1).Trim.ToUpper = strLabel.ToUpper Then Return i
        Next
        Return -1
    End Function

    Private Sub ReportPlayProgress(intLine As Integer, intCount As Integer, intPass As Integer)
        ' Before the window has a handle BeginInvoke cannot be used, so progress is skipped.
        If Not Me.IsHandleCreated Then Exit Sub
        Dim intPerc As Integer = 0
        If intCount > 0 Then intPerc = CInt(Math.Min(100, intLine * 100 \ intCount))
        Try
            ' BeginInvoke does not block the worker; errors such as a closing window are ignored.
            Me.BeginInvoke(New MethodInvoker(Sub()
                                                 PBStatusClicks.Value = intPerc
                                                 If intPass > 1 Then lblPerc.Text = intPerc & "% (" & intPass & ")" Else lblPerc.Text = intPerc & "%"
                                             End Sub))
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Recording"

    ''' <summary>
    ''' Starts recording (PBRecord, record menus, record hotkey).
    ''' </summary>
    Public Sub StartRecording()
        ' Recording and playback never run together.
        If boolRecordingNow Or BWRun.IsBusy Then Exit Sub
        boolRecordingNow = True
        ' The recorder workers loop until boolLClick_StopCatch turns True.
        boolLClick_StopCatch = False
        boolLClickcatch = True
        boolKeyPollingFailed = False
        dtLastRecordEvent = Now
        start_Time = Now
        ' Starting bounds, refreshed by TimerISRecording while recording.
        rectMainBounds = Me.Bounds
        ' Without append the record file is emptied at the start; each recorded line is then
        ' appended.
        If boolRecordtoFile And Not boolRecordtoFile_append Then
            Try
                IO.File.WriteAllText(strRecordtoFile_FilePath, "")
            Catch ex As Exception
                EventArrayAdd("2|evt|Record to file - could not write " & strRecordtoFile_FilePath & ": " & ex.Message & "|evt|1", "war")
            End Try
        End If
        If boolAutoOnRecord Then ShrinkWindow()
        ' The workers start on this timer's tick, not here.
        TimerStartLeftClick.Start()
        TimerISRecording.Start()
        EventArrayAdd("1|evt|Recording started|evt|1", "info")
    End Sub

    ''' <summary>
    ''' Stops recording (PBStop, stop record menus, stop hotkey).
    ''' </summary>
    Public Sub StopRecording()
        ' Ends all three recorder worker loops and ends a running one-key capture.
        boolLClick_StopCatch = True
        boolLClickcatch = False
        TimerStartLeftClick.Stop()
        TimerISRecording.Stop()
        ' The blink timer may have left the button red.
        PBRecord.BackColor = PBStop.BackColor
        If boolRecordingNow Then
            boolRecordingNow = False
            If boolAutoOnRecord Then GrowWindow()
            EventArrayAdd("1|evt|Recording stopped|evt|1", "info")
        End If
    End Sub

    Private Sub TimerStartLeftClick_Tick(sender As Object, e As EventArgs) Handles TimerStartLeftClick.Tick
        ' The delay keeps the click on the record button out of the recording.
        TimerStartLeftClick.Stop()
        ' Recording was stopped before the delay ran out.
        If Not boolRecordingNow Then Exit Sub
        ' Measured from here, so the first line's delay does not include the wait after the record
        ' click.
        dtLastRecordEvent = Now
        If Not BWLeftClickCaptureEvents.IsBusy Then BWLeftClickCaptureEvents.RunWorkerAsync()
        If Not BWKeyCaptureEvents.IsBusy Then
            ' Must be set before RunWorkerAsync; the worker reads it once on start.
            boolKeyCaptureRecord = True
            BWKeyCaptureEvents.RunWorkerAsync()
        End If
        If boolRecordMouseMovements And Not BWMouseMove.IsBusy Then BWMouseMove.RunWorkerAsync()
    End Sub

    Private Sub TimerISRecording_Tick(sender As Object, e As EventArgs) Handles TimerISRecording.Tick
        rectMainBounds = Me.Bounds
        intRecordBlink += 1
        ' Each tick swaps the button between red and the stop button's color.
        If intRecordBlink Mod 2 = 0 Then PBRecord.BackColor = Color.Red Else PBRecord.BackColor = PBStop.BackColor
    End Sub

    ''' <summary>
    ''' Adds one recorded line in AddEntry's format, on the UI thread, and to the record file.
    ''' </summary>
    Private Sub AddRecordedLine(strAction As String, intX As Integer, intY As Integer, strStrictTime As String)
        ' Called from the worker threads; BeginInvoke posts the call without blocking the poll
        ' loop, and the delay is measured when the UI thread handles it.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New Action(Of String, Integer, Integer, String)(AddressOf AddRecordedLine), strAction, intX, intY, strStrictTime)
            Exit Sub
        End If
        ' Calls that arrive after recording stopped are dropped.
        If Not boolRecordingNow Then Exit Sub
        ' Example: 750 ms since the last line gives a delay field of 750.
        Dim intMs As Integer = CInt((Now - dtLastRecordEvent).TotalMilliseconds)
        dtLastRecordEvent = Now
        ' A numeric fixed-time option replaces the measured gap.
        If strStrictTime <> "" AndAlso IsNumeric(strStrictTime) Then intMs = CInt(strStrictTime)
        Dim strLine As String = lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intMs & " | " & strAction
        lstClick_Left.Items.Add(strLine)
        ' Scrolls the list to show the new line.
        lstClick_Left.TopIndex = lstClick_Left.Items.Count - 1
        boolMacroSaved = False
        If boolRecordtoFile Then
            Try
                IO.File.AppendAllText(strRecordtoFile_FilePath, strLine & vbCrLf)
            Catch ex As Exception
                EventArrayAdd("2|evt|Record to file - could not write " & strRecordtoFile_FilePath & ": " & ex.Message & "|evt|1", "war")
            End Try
        End If
        EventArrayAdd("1|evt|Recorded: " & strLine & "|evt|2", "record")
    End Sub

    ''' <summary>
    ''' Reports the polling failure once and stops recording; StopRecording is posted because this
    ''' runs on a worker thread.
    ''' </summary>
    Private Sub RecordingPollFailed(strWhat As String, ex As Exception)
        If Not boolKeyPollingFailed Then
            boolKeyPollingFailed = True
            EventArrayAdd("3|evt|" & strWhat & " - key and button polling (user32 GetAsyncKeyState) is not available on this system: " & ex.GetType.Name & " " & ex.Message & "|evt|1", "err")
        End If
        If boolRecordingNow AndAlso Me.IsHandleCreated Then
            Try
                Me.BeginInvoke(New MethodInvoker(AddressOf StopRecording))
            Catch ex2 As Exception
            End Try
        End If
    End Sub

    Private Function KeyIsDown(k As Keys) As Boolean
        ' The high bit of the returned Short is set while the key is down, which makes it
        ' negative.
        Return GetAsyncKeyState(k) < 0
    End Function

    ''' <summary>
    ''' Records a line only when a button goes from up to down, so holding a button records one
    ''' click.
    ''' </summary>
    Private Sub BWLeftClickCaptureEvents_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWLeftClickCaptureEvents.DoWork
        Dim boolL, boolR, boolM As Boolean
        Try
            Do Until boolLClick_StopCatch
                Dim bL As Boolean = KeyIsDown(Keys.LButton)
                Dim bR As Boolean = KeyIsDown(Keys.RButton)
                Dim bM As Boolean = KeyIsDown(Keys.MButton)
                Dim p As Point = Cursor.Position
                ' The state is still updated inside the window, so releasing there records nothing
                ' later.
                If Not boolDisableMouseClickCapture AndAlso Not rectMainBounds.Contains(p) Then
                    If bL And Not boolL Then AddRecordedLine("Left Click", p.X, p.Y, strDefaultRecordingTimeClick)
                    If bR And Not boolR Then AddRecordedLine("Right Click", p.X, p.Y, strDefaultRecordingTimeClick)
                    If bM And Not boolM Then AddRecordedLine("Middle Click", p.X, p.Y, strDefaultRecordingTimeClick)
                End If
                boolL = bL : boolR = bR : boolM = bM
                ' Polls about every 10 ms; a press and release shorter than that can be missed.
                Thread.Sleep(10)
            Loop
        Catch ex As Exception
            RecordingPollFailed("Recording mouse clicks", ex)
        End Try
    End Sub

    Private Sub BWMouseMove_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWMouseMove.DoWork
        Dim pLast As Point = Cursor.Position
        Dim intRatio As Integer = 10
        ' The capture ratio, when enabled and positive, sets the sleep between samples; otherwise
        ' 10 ms.
        If boolControlMouseCapture AndAlso intMouseCaptureRatio > 0 Then intRatio = intMouseCaptureRatio
        Try
            ' Ends on stop or when movement recording is switched off.
            Do Until boolLClick_StopCatch Or Not boolRecordMouseMovements
                Dim p As Point = Cursor.Position
                ' pLast changes only when a line is recorded, so moving out of the window records
                ' the new spot.
                If p <> pLast AndAlso Not rectMainBounds.Contains(p) Then
                    AddRecordedLine("Mouse Movement", p.X, p.Y, strDefaultRecordingTimeMouse)
                    pLast = p
                End If
                Thread.Sleep(intRatio)
            Loop
        Catch ex As Exception
            ' Logged directly, so a movement failure leaves click and key recording running.
            EventArrayAdd("3|evt|Recording mouse movement failed: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    ''' <summary>
    ''' Records keys while recording; otherwise captures one key (KEYBOARD KEYPRESS condition, the
    ''' condition editor and Keyboard Entry) into strPassValue as "Ctrl+c" and into
    ''' strCapturedKeyLine as the list form "Ctrl+ | c".
    ''' </summary>
    Private Sub BWKeyCaptureEvents_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWKeyCaptureEvents.DoWork
        ' Both flags are copied at start so later changes do not switch the mode of a running
        ' capture.
        Dim boolRecord As Boolean = boolKeyCaptureRecord
        boolKeyCaptureRecord = False
        Dim boolForCondition As Boolean = boolConditionalKeyboardKeypress
        Dim dtStart As DateTime = Now
        Dim lstDown As New List(Of Keys)
        Try
            If boolRecord Then
                Do Until boolLClick_StopCatch
                    Dim strMod As String = "", strKey As String = ""
                    ' PollKeys runs even while keyboard capture is off, so the held-key list stays
                    ' current and keys held when capture turns back on are not recorded.
                    If PollKeys(lstDown, strMod, strKey) AndAlso Not boolDisableKeyboardCapture Then
                        Dim p As Point = Cursor.Position
                        If strMod <> "" Then
                            ' " | " splits the modifier and key into two fields, which
                            ' PlayPlainLine reads as the action and the extra field.
                            AddRecordedLine("Keypress " & strMod & " | " & strKey, p.X, p.Y, strDefaultRecordingTime)
                        Else
                            AddRecordedLine("Keypress " & strKey, p.X, p.Y, strDefaultRecordingTime)
                        End If
                    End If
                    Thread.Sleep(10)
                Loop
            Else
                ' Keys already held when the capture starts are not reported.
                Dim strM0 As String = "", strK0 As String = ""
                ' The held-key list is filled with the first poll's result, whatever it found.
                PollKeys(lstDown, strM0, strK0)
                ' For a condition the capture ends with playback or a stop; otherwise it gives up
                ' after 30 seconds.
                Do
                    If boolLClick_StopCatch Then Exit Do
                    If boolForCondition Then
                        If boolStop Or Not BWRun.IsBusy Then Exit Do
                    ElseIf (Now - dtStart).TotalSeconds > 30 Then
                        Exit Do
                    End If
                    Dim strMod As String = "", strKey As String = ""
                    If PollKeys(lstDown, strMod, strKey) Then
                        If strMod <> "" Then strCapturedKeyLine = strMod & " | " & strKey Else strCapturedKeyLine = strKey
                        ' The joined form, e.g. "Ctrl+c", goes to strPassValue.
                        strPassValue = strMod & strKey
                        ' In the condition editor the key also fills the ELSE value or the main
                        ' value.
                        If boolFromEditAddConditional And Not boolForCondition Then
                            If boolElse Then str2Evalue = strPassValue Else str2value = strPassValue
                        End If
                        EventArrayAdd("1|evt|Key captured: " & strPassValue & "|evt|2", "info")
                        Exit Do
                    End If
                    Thread.Sleep(10)
                Loop
            End If
        Catch ex As Exception
            RecordingPollFailed("Key capture", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for a key that went down since the last poll, with its name as AddEntry writes
    ''' it ("a", "A", "ENTER", "F5", ")") and the modifier prefix ("Ctrl+", "Alt+", "Ctrl+Alt+").
    ''' </summary>
    Private Function PollKeys(lstDown As List(Of Keys), ByRef strMod As String, ByRef strKey As String) As Boolean
        ' Ignore options drop a modifier, so it neither names a key's case nor appears in the
        ' prefix.
        Dim boolShift As Boolean = KeyIsDown(Keys.ShiftKey) And Not boolIgnore_Shift
        Dim boolCtrl As Boolean = KeyIsDown(Keys.ControlKey) And Not boolIgnore_Ctrl
        Dim boolAlt As Boolean = KeyIsDown(Keys.Menu) And Not boolIgnore_Alt
        Dim boolFound As Boolean = False
        ' lstDown tracks held keys; only the first new key in list order is named per poll, but
        ' every new key is added, so others pressed at the same moment are never reported.
        For Each k As Keys In RecordKeyList
            Dim boolDown As Boolean = KeyIsDown(k)
            If boolDown And Not lstDown.Contains(k) Then
                lstDown.Add(k)
                If Not boolFound Then
                    strKey = KeyName(k, boolShift)
                    ' A key KeyName cannot name stays in lstDown and lets a later key in the list
                    ' be named.
                    boolFound = strKey <> ""
                End If
            ElseIf Not boolDown And lstDown.Contains(k) Then
                lstDown.Remove(k)
            End If
        Next
        If Not boolFound Then Return False
        strMod = ""
        If boolCtrl Then strMod &= "Ctrl+"
        If boolAlt Then strMod &= "Alt+"
        ' Single-character names already carry Shift ("A", "!"), so only names like "F5" get the
        ' prefix.
        If boolShift And strKey.Length > 1 Then strMod &= "Shift+"
        Return True
    End Function

    ''' <summary>
    ''' Built once and shared by every instance.
    ''' </summary>
    Private Shared ReadOnly RecordKeyList As Keys() = BuildRecordKeyList()

    Private Shared Function BuildRecordKeyList() As Keys()
        Dim l As New List(Of Keys) From {Keys.Space, Keys.Enter, Keys.Back, Keys.Tab, Keys.PageUp, Keys.PageDown, Keys.PrintScreen,
            Keys.Escape, Keys.Delete, Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Home, Keys.Insert, Keys.End,
            Keys.OemPeriod, Keys.Oemcomma, Keys.OemSemicolon, Keys.OemOpenBrackets, Keys.OemCloseBrackets, Keys.OemQuestion,
            Keys.OemPipe, Keys.OemMinus, Keys.Oemplus, Keys.OemQuotes, Keys.Oemtilde}
        ' A to Z, D0 to D9, NumPad0 to NumPad9 and F1 to F12 are each consecutive in the Keys
        ' enumeration.
        For k As Integer = Keys.A To Keys.Z : l.Add(CType(k, Keys)) : Next
        For k As Integer = Keys.D0 To Keys.D9 : l.Add(CType(k, Keys)) : Next
        For k As Integer = Keys.NumPad0 To Keys.NumPad9 : l.Add(CType(k, Keys)) : Next
        For k As Integer = Keys.F1 To Keys.F12 : l.Add(CType(k, Keys)) : Next
        Return l.ToArray
    End Function

    Private Function KeyName(k As Keys, boolShift As Boolean) As String
        Select Case k
            Case Keys.Space : Return "SPACE"
            Case Keys.Enter : Return "ENTER"
            Case Keys.Back : Return "BACKSPACE"
            Case Keys.Tab : Return "TAB"
            Case Keys.PageUp : Return "PGUP"
            Case Keys.PageDown : Return "PGDN"
            Case Keys.PrintScreen : Return "PRTSC"
            Case Keys.Escape : Return "ESCAPE"
            Case Keys.Delete : Return "DELETE"
            Case Keys.Left : Return "LEFT"
            Case Keys.Right : Return "RIGHT"
            Case Keys.Up : Return "UP"
            Case Keys.Down : Return "DOWN"
            Case Keys.Home : Return "HOME"
            Case Keys.Insert : Return "INSERT"
            Case Keys.End : Return "END"
        End Select
        If k >= Keys.A And k <= Keys.Z Then
            ' CapsLock flips Shift for letters: Shift with CapsLock on gives lowercase.
            Dim boolUpper As Boolean = boolShift Xor Control.IsKeyLocked(Keys.CapsLock)
            If boolUpper Then Return k.ToString.ToUpper Else Return k.ToString.ToLower
        End If
        If k >= Keys.F1 And k <= Keys.F12 Then Return k.ToString
        ' NumPad3 gives "3", with Shift ignored.
        If k >= Keys.NumPad0 And k <= Keys.NumPad9 Then Return CStr(CInt(k) - CInt(Keys.NumPad0))
        ' The two strings line up by index: digits at 0 to 9, then the OEM keys in the array's
        ' order at 10 onwards. D1 with Shift gives "!"; OemMinus sits at 17, giving "-" or "_".
        Dim strPlain As String = "0123456789.,;[]/\-='`"
        Dim strShifted As String = ")!@#$%^&*(><:{}?|_+""~"
        Dim intIdx As Integer = -1
        If k >= Keys.D0 And k <= Keys.D9 Then
            intIdx = CInt(k) - CInt(Keys.D0)
        Else
            Dim oem As Keys() = {Keys.OemPeriod, Keys.Oemcomma, Keys.OemSemicolon, Keys.OemOpenBrackets, Keys.OemCloseBrackets, Keys.OemQuestion, Keys.OemPipe, Keys.OemMinus, Keys.Oemplus, Keys.OemQuotes, Keys.Oemtilde}
            Dim j As Integer = Array.IndexOf(oem, k)
            If j >= 0 Then intIdx = 10 + j
        End If
        ' An empty name tells PollKeys the key is not reported.
        If intIdx < 0 Then Return ""
        If boolShift Then Return strShifted.Substring(intIdx, 1) Else Return strPlain.Substring(intIdx, 1)
    End Function

#End Region

#Region "Hotkeys"

    ''' <summary>
    ''' Global hotkeys registered by doRegisterActiveHotkeys / RegisterHotKeys arrive here.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' The hotkey id arrives in wParam; a failing job is logged and the message still goes on
        ' to the base handler.
        If m.Msg = WM_HOTKEY Then
            Try
                DoHotkey(m.WParam.ToInt32)
            Catch ex As Exception
                EventArrayAdd("3|evt|Hotkey " & m.WParam.ToInt32 & " failed: " & ex.Message & "|evt|1", "err")
            End Try
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Runs the job of a hotkey id (Settings.Hotkeys.vb:422-427; quick launch rows are 999 + slot).
    ''' </summary>
    Public Sub DoHotkey(intId As Integer)
        EventArrayAdd("1|evt|Hotkey " & intId & " pressed|evt|2", "info")
        ' Ids 100 to 700 step by 100 through the main jobs; 2 quits, 3 and 4 step speed.
        Select Case intId
            Case 100 : chkMouseMovementEnabledDisabled.Checked = Not chkMouseMovementEnabledDisabled.Checked
            Case 200 : StartRecording()
            Case 300 : StopRecording()
            Case 400 : ClearMacro()
            Case 500 : DoPause()
            Case 600 : DoPlay()
            Case 700 : DoStopPlay()
            Case 2
                ' Recording and playback are stopped before closing.
                StopRecording()
                DoStopPlay()
                Me.Close()
            Case 3 : SetPlaybackLevel(intPlayback + 1)
            Case 4 : SetPlaybackLevel(intPlayback - 1)
            ' Quick launch slots: id 1001 runs slot 2.
            Case Is >= 999 : RunQuickLaunchRow(intId - 999)
        End Select
    End Sub

    ''' <summary>
    ''' Sets the playback speed level (Main.StartAndHelpers.vb, intPlaybackSpeed): 0 reset, 1..3 faster x2..x4,
    ''' -1..-3 slower x2..x4; the custom items and DEBUG PLAYBACK SPEED may go further.
    ''' </summary>
    Public Sub SetPlaybackLevel(intLevel As Integer)
        intPlayback = intLevel
        ' PlaybackSpeed turns the level into the speed setting that PlaybackDelay uses.
        PlaybackSpeed(intPlayback)
        EventArrayAdd("1|evt|Playback speed level " & intPlayback & "|evt|1", "info")
    End Sub

    Private Sub RunQuickLaunchRow(intSlot As Integer)
        ' Out-of-range slots and empty rows do nothing.
        If strQL_Row Is Nothing OrElse intSlot < 0 OrElse intSlot > UBound(strQL_Row) Then Exit Sub
        If strQL_Row(intSlot) = "" Then Exit Sub
        ' Row fields used here: 2 path, 3 minimized, 4 exit at end, 5 and 6 loop on and count, 7
        ' and 8 delay on and milliseconds; fewer than nine fields does nothing.
        Dim f() As String = Split(strQL_Row(intSlot), "|")
        If f.Length < 9 Then Exit Sub
        Dim intLoop As Integer = -1
        ' The count goes through Long so a huge number is clamped to just under Integer.MaxValue
        ' instead of overflowing.
        If CBool(f(5)) AndAlso IsNumeric(f(6)) Then intLoop = CInt(Math.Min(CLng(f(6)), Integer.MaxValue - 1))
        Dim intDelay As Integer = 0
        If CBool(f(7)) AndAlso IsNumeric(f(8)) Then intDelay = CInt(f(8))
        ApplyRunOptions(f(2), intLoop, CBool(f(3)), CBool(f(4)), intDelay, True)
    End Sub

    ''' <summary>
    ''' Loads the next enabled Macro Queue row from intMQ_Next (name|on|location|min|loop|loop count|
    ''' delay|delay ms, as btnMQSave_Click writes it) and plays it with its options. After the last
    ''' row, queue loop starts the queue again, intMQ_Loop times. The free edition plays the first 5
    ''' rows. False when the queue is done.
    ''' </summary>
    Private Function PlayMacroQueueRow(boolPlay As Boolean) As Boolean
        ' -1 means no queue is playing.
        If intMQ_Next < 0 Or strMQ_Row Is Nothing Then Return False
        ' Rows that are off or have no location are skipped.
        For i As Integer = intMQ_Next To UBound(strMQ_Row)
            If boolIsFreeVersion = True And i > 4 Then Exit For
            Dim f() As String = Split(strMQ_Row(i), "|")
            If f.Length >= 8 AndAlso f(2) <> "" AndAlso CBool(f(1)) Then
                ' Advanced before playing so the completion handler continues after this row.
                intMQ_Next = i + 1
                Dim intLoop As Integer = -1
                ' Looping is turned off first, so a row without its own loop option plays once
                ' instead of keeping the previous row's setting.
                chkLoopMacro.Checked = False
                If CBool(f(4)) AndAlso IsNumeric(f(5)) Then intLoop = CInt(f(5))
                Dim intDelay As Integer = 0
                If CBool(f(6)) AndAlso IsNumeric(f(7)) Then intDelay = CInt(f(7))
                ' Queue rows never ask to exit at the end.
                ApplyRunOptions(f(2), intLoop, CBool(f(3)), False, intDelay, boolPlay)
                Return True
            End If
        Next
        ' Restarts only when a scan from a later row found nothing; a scan from row 0 that found
        ' nothing ends the queue. With intMQ_Loop 2 the queue runs three times.
        If boolMacroQueue_Loop And intMQ_Pass < intMQ_Loop And intMQ_Next > 0 Then
            intMQ_Pass += 1
            intMQ_Next = 0
            ' The restart always plays, whatever boolPlay was.
            Return PlayMacroQueueRow(True)
        End If
        intMQ_Next = -1
        Return False
    End Function

    ''' <summary>
    ''' Loads a macro and plays it with the quick launch / command-line options.
    ''' intLoop: -1 keep the loop setting, 0 loop without end, N loop N times.
    ''' </summary>
    Public Sub ApplyRunOptions(strPath As String, intLoop As Integer, boolMinimized As Boolean, boolExitAtEnd As Boolean, intDelay As Integer, boolPlay As Boolean)
        ' Options are not changed while a macro plays.
        If BWRun.IsBusy Then Exit Sub
        If boolMinimized Then Me.WindowState = FormWindowState.Minimized
        If strPath <> "" Then LoadMacroFile(strPath)
        ' 0 sets endless looping ("Loop" label); N shows N, which DoPlay reads as the pass count.
        If intLoop = 0 Then
            chkLoopMacro.Checked = True
            SetText_lblLoop("Loop")
        ElseIf intLoop > 0 Then
            chkLoopMacro.Checked = True
            SetText_lblLoop(CStr(intLoop))
        End If
        ' Kept for the completion handler, which closes the window after the run.
        boolArgExitOnEnd = boolExitAtEnd
        ' Without boolPlay the macro is only loaded and set up.
        If Not boolPlay Then Exit Sub
        If intDelay > 0 Then
            ' The delay runs on a background thread so the window stays responsive; IsBackground
            ' lets the program exit without waiting for it.
            Dim t As New Thread(Sub()
                                    Thread.Sleep(intDelay)
                                    Try
                                        Me.BeginInvoke(New MethodInvoker(AddressOf DoPlay))
                                    Catch ex As Exception
                                    End Try
                                End Sub)
            t.IsBackground = True
            t.Start()
        Else
            DoPlay()
        End If
    End Sub

#End Region

#Region "Command-line switches"

    ''' <summary>
    ''' Reads the switches: a macro path, /l:N (0 = loop without end), /m, /e, /d:MS, /?, /registry.
    ''' </summary>
    Public Sub ParseCommandLineArgs(strArgs() As String)
        ' Every switch is reset first, so a second parse starts from the defaults.
        strArgMacroPath = ""
        intArgLoop = -1
        boolArgMinimized = False
        boolArgExit = False
        intArgDelay = 0
        boolArgRegistry = False
        boolArgSwitches = False
        For Each strA As String In strArgs
            Dim s As String = strA.Trim
            Dim l As String = s.ToLower
            If l.StartsWith("/l:") Then
                ' "/l:5" gives 5; a non-numeric count keeps -1 but still counts as a switch.
                If IsNumeric(s.Substring(3)) Then intArgLoop = CInt(s.Substring(3))
                boolArgSwitches = True
            ElseIf l = "/l" Then
                intArgLoop = 0
                boolArgSwitches = True
            ElseIf l = "/m" Then
                boolArgMinimized = True
                boolArgSwitches = True
            ElseIf l = "/e" Then
                boolArgExit = True
                boolArgSwitches = True
            ElseIf l.StartsWith("/d:") Then
                ' Same for the delay: "/d:2000" waits two seconds before playing.
                If IsNumeric(s.Substring(3)) Then intArgDelay = CInt(s.Substring(3))
                boolArgSwitches = True
            ElseIf l = "/?" Or l = "-?" Or l = "/help" Then
                ' Help is not a run switch, so it leaves boolArgSwitches unset.
                boolArgHelp = True
            ElseIf l = "/registry" Then
                boolArgRegistry = True
            ElseIf s <> "" AndAlso (Not s.StartsWith("/") OrElse l.EndsWith(".mmmacro") OrElse IO.File.Exists(s)) Then
                ' A path (an absolute Unix path also starts with "/").
                strArgMacroPath = s.Trim(""""c)
            End If
        Next
    End Sub

    Private Sub BWArgs_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWArgs.DoWork
        ' Index 0 is the program itself and is skipped.
        Dim strArgs() As String = Environment.GetCommandLineArgs()
        Dim lst As New List(Of String)
        For i As Integer = 1 To strArgs.Length - 1
            lst.Add(strArgs(i))
        Next
        ParseCommandLineArgs(lst.ToArray)
        If lst.Count > 0 Then EventArrayAdd("1|evt|Command line: " & String.Join(" ", lst) & "|evt|1", "info")
    End Sub

    Private Sub BWArgs_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BWArgs.RunWorkerCompleted
        If boolArgHelp Then
            ' ShowDialog blocks until the help dialog closes.
            DialogHelp.ShowDialog()
            ' Launched only to show help: closing it ends the program. Main is disposed here, in the
            ' program's loop; disposed inside the dialog's loop (Mono) it posts no quit and the program stays.
            Me.Dispose()
            Exit Sub
        End If
        ' The registry switch only writes the file association and closes.
        If boolArgRegistry Then
            Try
                If FileAssociation() Then
                    EventArrayAdd("1|evt|File association written|evt|1", "info")
                Else
                    EventArrayAdd("2|evt|File association could not be written|evt|1", "war")
                End If
            Catch ex As Exception
                EventArrayAdd("3|evt|File association failed: " & ex.Message & "|evt|1", "err")
            End Try
            Me.Close()
            Exit Sub
        End If
        If strArgMacroPath = "" Then
            If boolArgMinimized Then Me.WindowState = FormWindowState.Minimized
            ' The Macro Queue loads its first row; 'auto start play' plays it.
            If boolMacroQueue Then
                intMQ_Next = 0
                ' The queue's startup option decides whether its first row plays or is only
                ' loaded.
                PlayMacroQueueRow(boolMacroQueue_Startup)
            End If
            Exit Sub
        End If
        If Not IO.File.Exists(strArgMacroPath) Then
            EventArrayAdd("2|evt|Command line macro not found: " & strArgMacroPath & "|evt|1", "war")
            ' With /e a missing macro still ends the program.
            If boolArgExit Then Me.Close()
            Exit Sub
        End If
        ' Switches run the macro; a bare path (file association) runs or opens it as chosen in the
        ' options.
        Dim boolPlay As Boolean = boolArgSwitches Or boolRunMacroonOpen
        ' Loop, minimized, exit and delay switches are passed on; the exit setting is kept even
        ' when the macro is only opened.
        ApplyRunOptions(strArgMacroPath, intArgLoop, boolArgMinimized, boolArgExit, intArgDelay, boolPlay)
    End Sub

#End Region

End Class
