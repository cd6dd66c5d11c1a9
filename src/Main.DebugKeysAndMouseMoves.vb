' Interprets macro debug and settings commands, types text or file contents as keystrokes, and
' moves the cursor through a list of coordinates. Condition_Run_Debug matches an option against
' fixed phrases and prefixes. Depending on the option it flips the form's shared flags, recolors
' controls, stores paint-path and strict-timing values, or passes CONNECT and HTTP commands to
' other routines. Results are logged through EventArrayAdd in the form
' 'type|evt|message|evt|verbosity'. Failures are reported by setting strErrorBack and
' boolRunErrors rather than by throwing, so callers must inspect those fields after each call. The
' values set here stay in fields across calls.
Option Strict Off
Option Explicit On
Imports Tesseract
Imports System.Math
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System
Imports System.IO.Compression
Imports System.Runtime.InteropServices


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used below as the log type number for LOGGER entries marked MACRO, in place of the 1, 2 or 3
    ''' used for info, warning and error.
    ''' </summary>
    Public Const VK_SELECT As Integer = &H29

    ''' <summary>
    ''' GLOBAL LOOP STOP sets this and clears boolLoop, and GLOBAL LOOP START does the reverse, so
    ''' after either command the two flags hold opposite values.
    ''' </summary>
    Private boolStopLoop As Boolean
    Private boolPause As Boolean
    Private boolLoop As Boolean
    ''' <summary>
    ''' This flag, intGoto and strGoto are set together by GLOBAL LOOP START: an empty label and an
    ''' index one past intReturn.
    ''' </summary>
    Private boolGotoEntry As Boolean
    Private intGoto As Integer
    Private strGoto As String

    ''' <summary>
    ''' Holds the last PLAYBACK SPEED value that passed the numeric check. When a new value fails
    ''' the check, this keeps its old value and that old value is applied again.
    ''' </summary>
    Private intPlayback As Integer
    ''' <summary>
    ''' The PP fields hold the last PAINT PATH options as raw option text, so a 'COLOR…' item keeps
    ''' its prefix. A later command that omits an option leaves the earlier value in place.
    ''' </summary>
    Private PPcolor As String
    Private PPfill As String
    Private PPtime As String
    Private PPwait As String
    Private PPtype As String

    ''' <summary>
    ''' Recomputed from condition_Run_Debug_Playback_Var_OFF after every debug option that reaches
    ''' the end of the Select without returning early.
    ''' </summary>
    Private boolDebugPlayback As Boolean
    ''' <summary>
    ''' Each of these OFF flags is True when that kind of playback action is switched off, so the
    ''' matching 'ON' command clears it.
    ''' </summary>
    Private boolDebugClickLOFF As Boolean
    Private boolDebugClickROFF As Boolean
    Private boolDebugClickMOFF As Boolean
    Private boolDebugKeypressOFF As Boolean
    Private boolDebugActionOFF As Boolean
    ''' <summary>
    ''' These are also off-switches: PLAYBACK IF ON sets boolDebugIf to False and PLAYBACK IF OFF
    ''' sets it to True. The IF NOT and FOR flags follow the same pattern.
    ''' </summary>
    Private boolDebugIf As Boolean
    Private boolDebugifnot As Boolean
    Private booldebugfor As Boolean
    ''' <summary>
    ''' Toggled by each STEP PLAYBACK command rather than set to a fixed value.
    ''' </summary>
    Private boolDebugStepPause As Boolean

    ''' <summary>
    ''' Strict timing strings for keys, mouse movement and clicks. They are filled by the
    ''' SET::STRICT TIME VALUE commands after variable conversion.
    ''' </summary>
    Private strDefaultRecordingTime As String
    Private strDefaultRecordingTimeMouse As String
    Private strDefaultRecordingTimeClick As String


    ''' <summary>
    ''' Exact phrases are matched case-insensitively; anything else falls to prefix checks, where
    ''' '::' separates the parts. Returns False after setting strErrorBack and boolRunErrors for an
    ''' unrecognized option or Paint Path part. It also returns False, with no message, when any
    ''' exception escapes, because the outer Catch swallows it.
    ''' </summary>
    Function Condition_Run_Debug(strValue As String) As Boolean
        'Standalone debug option such as DEBUG STRICT TIMING ON
        Try
            ' Uppercasing is used only for matching. The Case Else branches work from the original
            ' strValue, and each calls ToUpper again where it needs to.
            Dim strDebugType As String = strValue.ToUpper
            Select Case strDebugType
                Case "RECORD NUMBERPAD"
                    ' Each call toggles the setting, so sending the same command twice restores
                    ' the original state.
                    If boolNumlockRecording Then
                        boolNumlockRecording = False
                        EventArrayAdd("1|evt|Debug - Numberpad recording disabled (functional numpad recording enabled)|evt|1", "info")
                    ElseIf Not boolNumlockRecording Then
                        boolNumlockRecording = True
                        EventArrayAdd("1|evt|Debug - Numberpad recording enabled (functional numpad recording disabled)|evt|1", "info")
                    End If
               
                Case "STEP PLAYBACK"
                    If boolDebugStepPause Then
                        boolDebugStepPause = False
                        EventArrayAdd("1|evt|Debug - Stepping playback disabled|evt|1", "info")
                    Else
                        boolDebugStepPause = True
                        EventArrayAdd("1|evt|Debug - Stepping playback enabled|evt|1", "info")
                    End If
                Case "SHOW CUSTOM VARIABLES"
                    'write out the custom variable list to the log
                    If boolstrCustomVariablesIsDefined = True Then
                        For Each strName In strCustomVariables
                            Dim strSplit() As String
                            strSplit = Split(strName, "::")
                            EventArrayAdd("1|evt|Debug - " & strSplit(0) & " = " & strSplit(1) & "|evt|1", "info")
                        Next
                    Else
                        EventArrayAdd("1|evt|Debug - No custom string variables are declared|evt|1", "info")
                    End If
                    ' Pixel range variables use the same 'name::value' layout and are listed after
                    ' the string variables.
                    If boolbmpCustomBmpVariablesIsDefined = True Then
                        For Each strName In strCustomBmpVariables
                            Dim strSplit() As String
                            strSplit = Split(strName, "::")
                            EventArrayAdd("1|evt|Debug - " & strSplit(0) & " = " & strSplit(1) & "|evt|1", "info")
                        Next
                    Else
                        EventArrayAdd("1|evt|Debug - No custom pixel range variables are declared|evt|1", "info")
                    End If
                Case "CLEAR CUSTOM VARIABLES"
                    'clear out the custom variable list
                    Call ClearAllArrays("customvariables")
                    EventArrayAdd("1|evt|Debug - All custom variables have been cleared|evt|1", "info")
                Case "CLEAR ALL ARRAYS"
                    ' Custom variables are cleared first, then ClearAllArrays is called again with
                    ' an empty selector for the remaining arrays.
                    Call ClearAllArrays("customvariables")
                    Call ClearAllArrays("")
                    EventArrayAdd("1|evt|Debug - All arrays have been cleared|evt|1", "info")
                Case "PLAYBACK IF ON"
                    boolDebugIf = False
                Case "PLAYBACK IF OFF"
                    boolDebugIf = True
                Case "PLAYBACK IF NOT ON"
                    boolDebugifnot = False
                Case "PLAYBACK IF NOT OFF"
                    boolDebugifnot = True
                Case "PLAYBACK FOR ON"
                    booldebugfor = False
                Case "PLAYBACK FOR OFF"
                    booldebugfor = True
                Case "PLAYBACK ACTION OFF"
                    boolDebugActionOFF = True
                Case "PLAYBACK ACTION ON"
                    boolDebugActionOFF = False
                Case "PLAYBACK MOUSE MOVEMENT OFF"
                    boolDisableMousePlayback = True
                    EventArrayAdd("1|evt|Settings - Mouse movement off|evt|1", "info")
                Case "PLAYBACK MOUSE MOVEMENT ON"
                    boolDisableMousePlayback = False
                    EventArrayAdd("1|evt|Settings - Mouse movement on|evt|1", "info")
                Case "PLAYBACK LEFT CLICK ON"
                    boolDebugClickLOFF = False
                    EventArrayAdd("1|evt|Settings - Left click on|evt|1", "info")
                Case "PLAYBACK LEFT CLICK OFF"
                    boolDebugClickLOFF = True
                    EventArrayAdd("1|evt|Settings - Left click off|evt|1", "info")
                Case "PLAYBACK RIGHT CLICK ON"
                    boolDebugClickROFF = False
                    EventArrayAdd("1|evt|Settings - Right click on|evt|1", "info")
                Case "PLAYBACK RIGHT CLICK OFF"
                    boolDebugClickROFF = True
                    EventArrayAdd("1|evt|Settings - Right click off|evt|1", "info")
                Case "PLAYBACK MIDDLE CLICK ON"
                    boolDebugClickMOFF = False
                    EventArrayAdd("1|evt|Settings - Middle click on|evt|1", "info")
                Case "PLAYBACK MIDDLE CLICK OFF"
                    boolDebugClickMOFF = True
                    EventArrayAdd("1|evt|Settings - Middle click off|evt|1", "info")
                Case "PLAYBACK KEYPRESS ON"
                    boolDebugKeypressOFF = False
                    EventArrayAdd("1|evt|Settings - Keypress on|evt|1", "info")
                Case "PLAYBACK KEYPRESS OFF"
                    boolDebugKeypressOFF = True
                    EventArrayAdd("1|evt|Settings - Keypress off|evt|1", "info")
                Case "EVENT LOG ON"
                    boolEventLoggingEnabled = True
                    EventArrayAdd("1|evt|Settings - Event logging enabled|evt|1", "info")
                Case "EVENT LOG OFF"
                    ' The message is logged before logging is disabled, so the switch itself still
                    ' appears in the log.
                    EventArrayAdd("1|evt|Settings - Event logging disabled|evt|1", "info")
                    boolEventLoggingEnabled = False
                Case "GLOBAL LOOP STOP"
                    boolStopLoop = True
                    boolLoop = False
                    ' Check_Chkloop keeps the loop checkbox in step with the flags just changed.
                    Call Check_Chkloop(False)
                    EventArrayAdd("1|evt|Settings - Global loop stop|evt|1", "info")
                Case "GLOBAL LOOP START"
                    boolStopLoop = False
                    boolLoop = True
                    Call Check_Chkloop(True)
                    Call SetText_lblLoop("Loop")
                    strGoto = ""
                    boolGotoEntry = True
                    ' Arms a jump to the entry after intReturn, with no label, so playback can
                    ' continue its loop from there.
                    intGoto = intReturn + 1
                    EventArrayAdd("1|evt|Settings - Global loop start|evt|1", "info")
                Case Else
                    ' Parts after 'PAINT PATH' are read in any order. CIRCLE or RECTANGLE picks
                    ' the type, and items starting with COLOR, FILL, TIME or WAIT are stored
                    ' whole.
                    If strValue.ToUpper.StartsWith("PAINT PATH") Then
                        Dim strSplit() As String
                        ' The split uses the original text, so every item comparison below is
                        ' case-sensitive and expects uppercase keywords.
                        strSplit = Split(strValue, "::")
                        ' With no '::' the loop is skipped, and the five previous PP values are
                        ' copied into strPathPaint again unchanged.
                        If strSplit.Count > 1 Then
                            For Each strItem As String In strSplit
                                If strItem = "CIRCLE" Then
                                    PPtype = "CIRCLE"
                                ElseIf strItem = "RECTANGLE" Then
                                    PPtype = "RECTANGLE"
                                ElseIf strItem.StartsWith("COLOR") Then
                                    PPcolor = strItem
                                ElseIf strItem.StartsWith("FILL") Then
                                    PPfill = strItem
                                ElseIf strItem.StartsWith("TIME") Then
                                    PPtime = strItem
                                ElseIf strItem.StartsWith("WAIT") Then
                                    PPwait = strItem
                                ElseIf strItem = "PAINT PATH" Then

                                Else
                                    ' Stops at the first unknown part. Parts before it have
                                    ' already updated the PP fields, but strPathPaint is not
                                    ' rewritten.
                                    strErrorBack = " - Paint Path option '" & strItem & "' is not recognized"
                                    boolRunErrors = True
                                    Return False
                                End If
                            Next strItem
                        End If
                        ' strPathPaint slots are ordered type, color, fill, time, wait.
                        strPathPaint(0) = PPtype
                        strPathPaint(1) = PPcolor
                        strPathPaint(2) = PPfill
                        strPathPaint(3) = PPtime
                        strPathPaint(4) = PPwait
                        EventArrayAdd("1|evt|Settings - Paint path values set|evt|1", "info")
                    ElseIf strValue.ToUpper.StartsWith("PLAYBACK SPEED") Then
                        Dim strNUMResult As String
                        ' For example, 'playback speed 5' becomes '5', which is stored in the
                        ' Integer field by implicit conversion because Option Strict is off.
                        strNUMResult = strValue.ToUpper.Trim.Replace("PLAYBACK SPEED ", "")
                        If Not IsNumeric(strNUMResult) Then
                            ' Text that fails IsNumeric is accepted only if it starts with '-' and
                            ' the rest is numeric. Anything else leaves intPlayback at its
                            ' previous value.
                            If strNUMResult.StartsWith("-") Then
                                If IsNumeric(strNUMResult.Replace("-", "")) Then
                                    intPlayback = strNUMResult
                                End If
                            End If
                        Else
                            intPlayback = strNUMResult
                        End If
                        ' PlaybackSpeed runs even when no new value was accepted, so it reapplies
                        ' the previous speed.
                        PlaybackSpeed(intPlayback)
                        EventArrayAdd("1|evt|Playback Speed Adjusted (PlaybackSpeed " & CStr(intPlayback) & ") |evt|1", "info")
                    ElseIf strValue.ToUpper.StartsWith("BACKGROUND COLOR") Then
                        'this changes the background color of the interface
                        Dim strSplit() As String = Split(strValue.ToUpper, "::")
                        ' BLACK is used when no '::' part follows the command.
                        Dim strColor As String = "BLACK"
                        If strSplit.Count > 1 Then
                            strColor = strSplit(1)
                        End If
                        Dim bgColor As New System.Drawing.Color
                        ' Color.FromName does not throw on an unknown name, so a bad name only
                        ' shows up if a control rejects the resulting color below.
                        bgColor = bgColor.FromName(strColor)
                        ' All controls share one Try, so the first one that throws skips the rest.
                        ' The error flags are set, but the function still returns True.
                        Try
                            'change the color of the main program
                            lstClick_Left.BackColor = bgColor
                            MenuStrip_MainTOP.BackColor = bgColor
                            PanelTop.BackColor = bgColor
                            PanelErrorReporting.BackColor = bgColor
                            Panel1.BackColor = bgColor
                            PanelTopRight.BackColor = bgColor
                            PanelBLeft.BackColor = bgColor
                            PBRecord.BackColor = bgColor
                            PBStop.BackColor = bgColor
                            PBClear.BackColor = bgColor
                            PBStopPlay.BackColor = bgColor
                            PBPause.BackColor = bgColor
                            PBPlay.BackColor = bgColor
                            PBSaveas.BackColor = bgColor
                            PBSave.BackColor = bgColor
                            PBLoad.BackColor = bgColor
                            chkMouseMovementEnabledDisabled.BackColor = bgColor
                            lblLoop.BackColor = bgColor
                            chkOnTop.BackColor = bgColor
                            'variables forms
                            variables.BackColor = bgColor
                            variables.lstVars.BackColor = bgColor
                            variables.rtxtVars.BackColor = bgColor
                            'plugins forms
                            plugins.rtxtOutput.BackColor = bgColor
                            'settings forms
                            [Settings].SetText_rtxtOptionsMacro_color(strColor)
                        Catch ex As Exception
                            strErrorBack = " - error with backgound color change: " & ex.Message
                            boolRunErrors = True
                        End Try
                        ' This is kept in its own Try so a rejected color here sets no error flag
                        ' and does not block the assignments above.
                        Try
                            StatusStrip_MainBottom.BackColor = bgColor
                        Catch ex As Exception
                            'this is added since it can throw an invalid color error
                        End Try
                    ElseIf strValue.ToUpper.StartsWith("FOREGROUND COLOR") Then
                        'this changes the font colors of the interface
                        Dim strSplit() As String = Split(strValue.ToUpper, "::")
                        ' As with the background, BLACK is used when no color part is given.
                        Dim strColor As String = "BLACK"
                        If strSplit.Count > 1 Then
                            strColor = strSplit(1)
                        End If
                        Try
                            Dim txColor As New System.Drawing.Color
                            txColor = txColor.FromName(strColor)
                            'change the color of the main program
                            lstClick_Left.ForeColor = txColor
                            MenuStrip_MainTOP.ForeColor = txColor
                            chkMouseMovementEnabledDisabled.ForeColor = txColor
                            lblLoop.ForeColor = txColor
                            chkOnTop.ForeColor = txColor
                            'plugins forms
                            plugins.rtxtOutput.ForeColor = txColor
                            'variables forms
                            variables.rtxtVars.ForeColor = txColor
                            variables.lstVars.ForeColor = txColor

                        Catch ex As Exception
                            strErrorBack = " - error with foreground color change: " & ex.Message
                            boolRunErrors = True
                        End Try
                    ElseIf strValue.ToUpper.StartsWith("LOGGER") Then
                        'insert a log event from a macro
                        Dim strSplit() As String = Split(strValue.ToUpper, "::")
                        ' Defaults give an info entry (type 1) at verbosity 1 when no keyword
                        ' parts are present.
                        Dim strLogInfoType As String = "info"
                        Dim strLogType As Integer = 1
                        Dim strVerbosityLevel As Integer
                        strVerbosityLevel = 1
                        ' With no '::', the whole original text is logged. Otherwise any part that
                        ' is not a keyword replaces the message, so the last such part wins.
                        ' Because the split was uppercased, the message is uppercase.
                        Dim strMessage As String = strValue
                        If strSplit.Count > 1 Then
                            ' Example: 'logger::warning::disk full' splits into LOGGER, WARNING
                            ' and DISK FULL. LOGGER becomes the message, WARNING sets 'war' and
                            ' type 2, and DISK FULL replaces the message, producing '2|evt|DISK
                            ' FULL|evt|1'.
                            For Each strPart In strSplit
                                If strPart = "INFO" Then
                                    strLogInfoType = "info"
                                    strLogType = 1
                                ElseIf strPart = "WARNING" Then
                                    strLogInfoType = "war"
                                    strLogType = 2
                                ElseIf strPart = "ERROR" Then
                                    strLogInfoType = "err"
                                    strLogType = 3
                                ElseIf strPart = "MACRO" Then
                                    strLogInfoType = "macro"
                                    strLogType = VK_SELECT
                                ElseIf strPart = "VERBOSE" Then
                                    ' The string "2" is converted to the Integer 2 on assignment.
                                    strVerbosityLevel = CStr("2")
                                Else
                                    strMessage = strPart
                                End If
                            Next
                        End If
                        EventArrayAdd(strLogType & "|evt|" & strMessage & "|evt|" & strVerbosityLevel & "", strLogInfoType)
                    ElseIf strValue.ToUpper.StartsWith("SET") Then
                        Dim strSplit() As String
                        ' The subcommand sits at index 1 and its value at index 2. Both are
                        ' already uppercase because the whole text was uppercased before
                        ' splitting.
                        strSplit = Split(strValue.ToUpper, "::")
                        If strSplit.Count < 1 Then
                            Return False
                        End If

                        If strSplit(1).ToUpper = "STRICT TIME VALUE" Then
                            If strSplit.Count > 2 Then
                                ' The same value is converted and stored three times, once each
                                ' for keys, mouse movement and clicks, with a log entry for each.
                                strDefaultRecordingTime = Condition_ConvertVariables(strSplit(2), "")
                                EventArrayAdd("1|evt|Record time value '" & strDefaultRecordingTime & "' set for keys|evt|1", "info")
                                strDefaultRecordingTimeMouse = Condition_ConvertVariables(strSplit(2), "")
                                EventArrayAdd("1|evt|Record time value '" & strDefaultRecordingTimeMouse & "' set for mouse movement|evt|1", "info")
                                strDefaultRecordingTimeClick = Condition_ConvertVariables(strSplit(2), "")
                                EventArrayAdd("1|evt|Record time value '" & strDefaultRecordingTimeClick & "' set for clicks|evt|1", "info")
                            End If
                        ElseIf strSplit(1).ToUpper = "STRICT TIME VALUE KEYS" Then
                            If strSplit.Count > 2 Then
                                strDefaultRecordingTime = Condition_ConvertVariables(strSplit(2), "")
                                EventArrayAdd("1|evt|Record time value '" & strDefaultRecordingTime & "' set for keys|evt|1", "info")
                            End If
                        ElseIf strSplit(1).ToUpper = "STRICT TIME VALUE MOUSE" Then
                            If strSplit.Count > 2 Then
                                strDefaultRecordingTimeMouse = Condition_ConvertVariables(strSplit(2), "")
                                EventArrayAdd("1|evt|Record time value '" & strDefaultRecordingTimeMouse & "' set for mouse movement|evt|1", "info")
                            End If
                        ElseIf strSplit(1).ToUpper = "STRICT TIME VALUE CLICKS" Then
                            If strSplit.Count > 2 Then
                                strDefaultRecordingTimeClick = Condition_ConvertVariables(strSplit(2), "")
                                EventArrayAdd("1|evt|Record time value '" & strDefaultRecordingTimeClick & "' set for clicks|evt|1", "info")
                            End If
                        ElseIf strSplit(1).ToUpper = "SEND EMAIL SETUP" Then
                            ' Opens the dialog modally, so this call blocks until the user closes
                            ' it.
                            DialogEmailSetup.ShowDialog()
                        Else
                            strErrorBack = " - Debug option '" & strValue & "' is not recognized.  See https://www.macro-docs.example/conditions.html#debug"
                            boolRunErrors = True
                            Return False
                        End If
                    ElseIf strValue.ToUpper.StartsWith("CONNECT") Then
                        'transitioning let network options stand along from debug
                        condition_run_debug_network(strValue)
                    ElseIf strValue.ToUpper.StartsWith("HTTP") Then
                        Dim strKeyPost As String = strValue
                        ' The first six characters are removed, so 'HTTP::data' posts 'data'. Text
                        ' shorter than six characters throws, which the outer Catch turns into
                        ' False.
                        strKeyPost = strKeyPost.Remove(0, 6)
                        dopost(strKeyPost)
                    Else
                        strErrorBack = " - Debug option '" & strValue & "' is not recognized.  See https://www.macro-docs.example/conditions.html#debug"
                        boolRunErrors = True
                        Return False
                    End If

            End Select

            ' Runs only when no branch above returned early.
            boolDebugPlayback = condition_Run_Debug_Playback_Var_OFF()
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sends strValue as keystrokes. When strFile is non-empty, the file's contents replace
    ''' strValue first. SendKeys treats characters such as +, ^, %, ~ and braces as key codes, so
    ''' text containing them is not typed literally.
    ''' </summary>
    Public Sub Condition_Run_Keypress(strValue As String, strFile As String)
        If strFile <> "" Then
            'try to read the file 
            Try
                If My.Computer.FileSystem.FileExists(strFile) Then
                    'the file exists, read it in and record the contents as the value
                    strValue = My.Computer.FileSystem.ReadAllText(strFile)
                    ' Only files ending in .txt have CRLF pairs reduced to LF, so each line break
                    ' is sent as one character.
                    If strFile.EndsWith(".txt") Then 'just to be safe, see if the file ends with .txt (should always be)
                        If strValue.Contains(vbCrLf) Then
                            strValue = strValue.Replace(vbCrLf, vbLf)
                        End If
                    End If
                Else
                    'the filename wasn't correct or file doesn't exist, throw an error
                    Throw New System.IO.FileNotFoundException(strFile & " not found")
                End If
            Catch ex As Exception
                'write out the error logs
                strErrorBack = "- ERROR: Failed to write out the file.  Here is the error: " & ex.Message
                boolRunErrors = True
                ' Leaves before SendWait, so nothing is typed when the file could not be read.
                Exit Sub 'stop processing everything
            End Try
        End If
        Try
            ' SendWait blocks until the keystrokes have been processed. A failure here is recorded
            ' in the error fields instead of being thrown.
            Windows.Forms.SendKeys.SendWait(strValue)
        Catch x As Exception
            strErrorBack = " - ERROR: Failed to output the text.  Here is the error: " & x.Message
            boolRunErrors = True
        End Try
    End Sub

    ''' <summary>
    ''' Takes comma-separated entries of the form 'x-y' or 'x-y:wait', moving the cursor to each
    ''' point and then sleeping for wait milliseconds. Returns True on every path that completes.
    ''' Bad entries are reported only through strErrorBack and boolRunErrors, and they do not stop
    ''' the remaining entries.
    ''' </summary>
    Public Function Condition_RUN_MouseMovement(strValue As String) As Boolean
        Dim strWaitTime As String = "0"
        Dim strVariableA As String
        Dim strVariableB As String
        Dim strSplitmsv As String()
        Dim strSplitw As String()

        strSplitmsv = Split(strValue, ",")
        For Each msv As String In strSplitmsv
            ' Checked before each entry, so a stop request ends the run early but still returns
            ' True.
            If boolStop Then
                Return True
            End If

            ' Reset for each entry so one entry's delay does not carry over to the next.
            strWaitTime = "0"

            'see if extra time is defined
            If msv.Contains(":") Then
                ' Only the first two colon-separated parts are used: the point and the delay.
                strSplitw = Split(msv, ":")
                If strSplitw.Count < 2 Then
                Else
                    strWaitTime = strSplitw(1)
                    msv = strSplitw(0)
                End If
            End If

            ' A leading '-' marks a negative X. For example, '-100-200:50' becomes '100-200',
            ' giving X = -100 and Y = 200, followed by a 50 ms sleep.
            If msv.StartsWith("-") Then
                msv = msv.Remove(0, 1)
                Dim strSplitm As String()
                strSplitm = Split(msv, "-")
                ' An entry with no "-" has no index 1; its Y is left empty so the numeric check
                ' below reports it.
                strVariableA = strSplitm(0)
                strVariableB = If(strSplitm.Count > 1, strSplitm(1), "")
                'see if the requested values are numerics
                If IsNumeric(strVariableA) And IsNumeric(strVariableB) And IsNumeric(strWaitTime) Then
                    ' CInt on A is multiplied by -1 to restore the sign removed above. The wait
                    ' string converts implicitly to milliseconds for Sleep.
                    Windows.Forms.Cursor.Position = New Point With {.X = (CInt(strVariableA) * -1), .Y = CInt(strVariableB)}
                    System.Threading.Thread.Sleep(strWaitTime)
                Else
                    'error out if not
                    strErrorBack = " - '" & msv & ":" & strWaitTime & "' one or more values are not numeric."
                    ' The loop continues after this, so a later bad entry overwrites strErrorBack
                    ' with its own message.
                    boolRunErrors = True
                End If
            Else
                Dim strSplitm As String()
                strSplitm = Split(msv, "-")
                strVariableA = strSplitm(0)
                strVariableB = If(strSplitm.Count > 1, strSplitm(1), "")
                'see if the requested values are numerics
                If IsNumeric(strVariableA) And IsNumeric(strVariableB) And IsNumeric(strWaitTime) Then
                    ' X and Y are assigned from the strings by implicit conversion because Option
                    ' Strict is off.
                    Windows.Forms.Cursor.Position = New Point With {.X = ((strVariableA)), .Y = (strVariableB)}
                    System.Threading.Thread.Sleep(strWaitTime)
                Else
                    'error out if not
                    strErrorBack = " - '" & msv & ":" & strWaitTime & "' one or more values are not numeric."
                    boolRunErrors = True
                End If
            End If

            ' A pause is checked only after an entry finishes, so the current move and its delay
            ' always complete before the loop exits.
            If boolPause = True Then
                Exit For
            End If

        Next
        ' Reached after all entries or a pause. Callers must check boolRunErrors to learn whether
        ' any entry failed.
        Return True
    End Function
End Class
