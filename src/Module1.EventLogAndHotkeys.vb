Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices

Partial Module Module1

    ''' <summary>
    ''' AddEntry's hotkey mode: set before the dialog opens, and the dialog writes the action text
    ''' back into strHotkeyEventTransfer.
    ''' </summary>
    Public boolFromSettings As Boolean
    Public strHotkeyEventTransfer As String

    ''' <summary>
    ''' With a Nothing class name the title alone is matched. The result is a window handle, zero
    ''' when no window has that title.
    ''' </summary>
    Public Declare Auto Function FindWindow Lib "user32" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr

#Region "Event log"
    ''' <summary>
    ''' Guards the event arrays and the write-out file. EventArrayAdd is called from worker threads
    ''' and socket callbacks; the EventLog form reads the arrays under the same lock.
    ''' </summary>
    Friend ReadOnly objEventArrayLock As New Object
    Private hashEventsOnce As New HashSet(Of String)
    ' Set on the thread that forwards an event to the remote event viewer, so that the failure
    ' entries written by that send are not forwarded again.
    <ThreadStatic> Private boolEventForwarding As Boolean

    ''' <summary>
    ''' Adds an event. strEvent is "type|evt|message|evt|verbosity": type 1 information, 2 warning,
    ''' 3 error, 41 macro logger, 42 macro action, 43 macro condition; verbosity 1 normal,
    ''' 2 verbose, 3 once. strCategory is info, war/warning, err, macro or record. Nothing is kept
    ''' while event logging is disabled. Never throws.
    ''' </summary>
    Public Sub EventArrayAdd(strEvent As String, strCategory As String)
        ' The whole body sits in one Try with an empty Catch, so a failure anywhere, including in
        ' the forwarding set-up after the lock, is swallowed and the caller carries on.
        Try
            ' Both checks run before any parsing, so a disabled log or a Nothing event costs
            ' nothing and takes no lock.
            If boolEventLoggingEnabled = False Then Exit Sub
            If strEvent Is Nothing Then Exit Sub

            ' Example: "2|evt|Disk full|evt|3" splits into "2", "Disk full" and "3", giving type
            ' 2, message "Disk full" and verbosity 3.
            Dim strParts() As String = Split(strEvent, "|evt|")
            Dim intType As Integer = 1
            ' Without any "|evt|" separator the whole string becomes the message, with type 1 and
            ' verbosity 1.
            Dim strMessage As String = strEvent
            Dim intVerbosity As Integer = 1
            If strParts.Length >= 2 Then
                ' A non-numeric type part keeps the default 1, and the message still comes from
                ' the second part.
                If IsNumeric(strParts(0)) Then intType = CInt(strParts(0))
                strMessage = strParts(1)
            End If
            If strParts.Length >= 3 Then
                ' A missing or non-numeric verbosity part leaves it at 1 (normal), which no
                ' verbosity check below filters out.
                If IsNumeric(strParts(2)) Then intVerbosity = CInt(strParts(2))
            End If

            ' Appending "" turns a Nothing category into an empty string. An empty or unknown
            ' category matches no Case here, so it passes every category filter and, further down,
            ' goes only into the all-events array.
            Dim strCat As String = LCase(strCategory & "")
            Select Case strCat
                Case "info"
                    If boolEventsInfo = False Then Exit Sub
                Case "war", "warning"
                    If boolEventsWar = False Then Exit Sub
                Case "err", "error"
                    If boolEventsError = False Then Exit Sub
                Case "macro"
                    If boolEventsMacro = False Then Exit Sub
                    ' These two checks apply on top of the general macro switch. Type 41 and any
                    ' other macro type is filtered only by boolEventsMacro.
                    If intType = 42 And boolEventsMacro_events = False Then Exit Sub
                    If intType = 43 And boolEventsMacro_conditions = False Then Exit Sub
                Case "record", "recording"
                    If boolEventsrecording = False Then Exit Sub
            End Select
            ' Verbose entries need the regular or very verbose level.
            If intVerbosity = 2 And boolEventVerboseV = False And boolEventVerboseVV = False Then Exit Sub

            Dim strEntry As String
            ' Numbering, the array appends, the last-event globals and the file write all happen
            ' under one lock. This keeps the event numbers unique and keeps the file lines in the
            ' same order as the arrays.
            SyncLock objEventArrayLock
                ' "Once" entries are kept the first time only, unless very verbose logging is on.
                If intVerbosity = 3 And boolEventVerboseVV = False Then
                    ' HashSet.Add returns False for a key it already holds. The key joins the type
                    ' and the message, so the same text with another type counts as new. Exit Sub
                    ' inside the SyncLock still releases the lock. With very verbose logging on,
                    ' once-entries are neither checked nor recorded.
                    If hashEventsOnce.Add(intType & "|" & strMessage) = False Then Exit Sub
                End If

                ' The counter only grows for entries that passed every filter, so the kept entries
                ' carry consecutive numbers.
                intIEvent += 1
                intEventNum = intIEvent
                ' Each entry is the number, the local time to the second, the type name and the
                ' message, joined by " | ".
                strEntry = intIEvent & " | " & Now.ToString("yyyy-MM-dd HH:mm:ss") & " | " & EventTypeName(intType) & " | " & strMessage

                ' Every kept entry goes into the all-events array, capped by intstrEvent_All, and
                ' then into at most one category array with that category's own cap.
                EventArrayAppend(strEvents, strEntry, intstrEvent_All, blDimensioned)
                Select Case strCat
                    Case "info"
                        EventArrayAppend(strInfo, strEntry, intstrEvent_info, blDimensionedI)
                    Case "war", "warning"
                        EventArrayAppend(strWar, strEntry, intstrEvent_war, blDimensionedW)
                    Case "err", "error"
                        EventArrayAppend(strErr, strEntry, intstrEvent_err, blDimensionedE)
                    Case "macro"
                        EventArrayAppend(strMacro, strEntry, intstrEvent_macro, blDimensionedM)
                    Case "record", "recording"
                        EventArrayAppend(strRecording, strEntry, intstrEvent_record, blDimensionedR)
                End Select

                ' These last-event globals change only for kept entries, so a filtered event
                ' leaves the previous values in place.
                strLastLog = strMessage
                strLastLogEvent = strEntry
                strEventText = strEntry
                boolEventHasBeenAdded = True

                If boolEventLogWriteOut = True And strEventLogWriteOutFile <> "" Then
                    Try
                        ' With overwrite on, the first written entry replaces the file's contents
                        ' and sets the completion flag. Later entries append for as long as that
                        ' flag stays set.
                        If boolEventLogWriteOutOverwrite = True And boolEventLogWriteOutOverWriteComplete = False Then
                            File.WriteAllText(strEventLogWriteOutFile, strEntry & vbCrLf)
                            boolEventLogWriteOutOverWriteComplete = True
                        Else
                            File.AppendAllText(strEventLogWriteOutFile, strEntry & vbCrLf)
                        End If
                        ' The flag reflects only the most recent write attempt: one success after
                        ' a failure clears it.
                        boolEventLogWriteOutException = False
                    Catch ex As Exception
                        boolEventLogWriteOutException = True
                    End Try
                End If
            End SyncLock

            ' Live forwarding to the remote event viewer that asked for it with EVENTVIEWER::port.
            If boolTCPSendLiveEvents = True And boolRemoteEventViewer = True And boolEventForwarding = False Then
                If strRemoteEventViewerSendSocket <> "" Then
                    Dim strSocket() As String = Split(strRemoteEventViewerSendSocket, ":")
                    If strSocket.Length = 2 AndAlso IsNumeric(strSocket(1)) Then
                        Dim strIP As String = strSocket(0)
                        Dim intPort As Integer = CInt(strSocket(1))
                        ' Each entry gets its own thread, which captures the finished entry text.
                        ' Nothing here orders the sends of different threads against one another.
                        Dim thrForward As New Thread(Sub()
                                                         ' This sets the new thread's own copy of the
                                                         ' ThreadStatic flag. Any event logged during the
                                                         ' send, such as sendTCPData's failure entry, is
                                                         ' therefore kept locally but not forwarded again.
                                                         boolEventForwarding = True
                                                         Try
                                                             sendTCPData(strEntry, strIP, intPort)
                                                         Catch ex As Exception
                                                         End Try
                                                     End Sub)
                        ' As a background thread it cannot keep the process alive at exit.
                        thrForward.IsBackground = True
                        thrForward.Start()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Type 41 and any number not listed, for example 7, fall to "Macro".
    ''' </summary>
    Private Function EventTypeName(intType As Integer) As String
        Select Case intType
            Case 1
                Return "Information"
            Case 2
                Return "Warning"
            Case 3
                Return "Error"
            Case 42
                Return "Macro Action"
            Case 43
                Return "Macro Condition"
            Case Else
                Return "Macro"
        End Select
    End Function

    ''' <summary>
    ''' Appends to one event array. Once the array holds intCap entries the oldest is dropped.
    ''' </summary>
    Private Sub EventArrayAppend(ByRef strArray() As String, strEntry As String, intCap As Integer, ByRef blDim As Boolean)
        ' A cap of 0 or below is treated as 1, so the array then holds only the newest entry.
        If intCap < 1 Then intCap = 1
        ' This is the first use of the array, or the array was never created: start a one-element
        ' array and mark it as dimensioned through the ByRef flag.
        If blDim = False Or strArray Is Nothing Then
            ReDim strArray(0)
            strArray(0) = strEntry
            blDim = True
        ElseIf strArray.Length < intCap Then
            ' Growing by one works because the new upper bound equals the old length. Example: a
            ' length of 3 gives bounds 0 to 3, and the entry lands at index 3.
            ReDim Preserve strArray(strArray.Length)
            strArray(strArray.Length - 1) = strEntry
        ElseIf strArray.Length = intCap Then
            ' When the array is full, everything shifts left by one, dropping index 0. Example
            ' with cap 3: [a,b,c] plus d becomes [b,c,d].
            Array.Copy(strArray, 1, strArray, 0, intCap - 1)
            strArray(intCap - 1) = strEntry
        Else
            ' The cap was lowered: keep only the newest entries.
            Dim strNew(intCap - 1) As String
            ' Only the newest cap-1 entries are copied, then the new one is added. Example:
            ' [a,b,c,d,e] with cap 3 copies from index 5-2=3 (d,e) and appends f, giving [d,e,f].
            Array.Copy(strArray, strArray.Length - (intCap - 1), strNew, 0, intCap - 1)
            strNew(intCap - 1) = strEntry
            strArray = strNew
        End If
    End Sub

    ''' <summary>
    ''' A copy of the events of one category (0 all, 1 information, 2 warning, 3 error, 4 macro,
    ''' 5 recording), oldest first. Used by the EventLog form.
    ''' </summary>
    Friend Function EventArrayGet(intCategory As Integer) As String()
        ' Taking the same lock as EventArrayAdd stops the copy from interleaving with an append
        ' that replaces or shifts the array.
        SyncLock objEventArrayLock
            Dim strSource() As String
            ' Any number outside 1 to 5, not only 0, returns the all-events array.
            Select Case intCategory
                Case 1
                    strSource = strInfo
                Case 2
                    strSource = strWar
                Case 3
                    strSource = strErr
                Case 4
                    strSource = strMacro
                Case 5
                    strSource = strRecording
                Case Else
                    strSource = strEvents
            End Select
            ' A category that has never had an entry has a Nothing array, and the caller gets an
            ' empty array instead.
            If strSource Is Nothing Then Return New String() {}
            ' Clone gives the caller its own array. Later appends, which shift or replace the
            ' module's arrays, do not change what the form already holds.
            Return CType(strSource.Clone, String())
        End SyncLock
    End Function
#End Region

#Region "Window helpers"
    ''' <summary>
    ''' Puts a window of this program on top (or back) through its Form's TopMost, which works on
    ''' every platform. A handle that is no form of this program goes to SetWindowPos. Returns
    ''' non-zero on success, 0 on failure; never throws.
    ''' </summary>
    Public Function SetTopMostWindow(hWnd As IntPtr, boolTopMost As Boolean) As Long
        Try
            ' Control.FromHandle returns Nothing for a handle that belongs to no Windows Forms
            ' control in this process. That case skips to the SetWindowPos path below.
            Dim ctlWindow As Control = Control.FromHandle(hWnd)
            If ctlWindow IsNot Nothing Then
                Dim frmWindow As Form = TryCast(ctlWindow, Form)
                ' A handle of a child control resolves to the form that contains it.
                If frmWindow Is Nothing Then frmWindow = ctlWindow.FindForm
                If frmWindow IsNot Nothing Then
                    ' Invoke runs the assignment on the form's UI thread and waits for it, because
                    ' TopMost may only be changed there.
                    If frmWindow.InvokeRequired Then
                        frmWindow.Invoke(Sub() frmWindow.TopMost = boolTopMost)
                    Else
                        frmWindow.TopMost = boolTopMost
                    End If
                    ' The form path reports success once the property is set, without checking the
                    ' result.
                    Return 1
                End If
            End If
            If boolTopMost = True Then
                ' The return value of SetWindowPos is passed straight back: non-zero on success, 0
                ' on failure.
                Return SetWindowPos(hWnd, New IntPtr(HWND_TOPMOST), 0, 0, 0, 0, FLAGS)
            Else
                Return SetWindowPos(hWnd, New IntPtr(HWND_NOTOPMOST), 0, 0, 0, 0, FLAGS)
            End If
        Catch ex As Exception
            ' Verbosity 3 ("once") means the same failure message is kept only the first time
            ' unless very verbose logging is on.
            EventArrayAdd("2|evt|Window - Set on top failed: " & ex.Message & "|evt|3", "war")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Makes a form icon from a bitmap resource. Returns Nothing for a Nothing bitmap or a failure.
    ''' </summary>
    Public Function ConvertBitmapToIcon(bmp As Bitmap) As Icon
        If bmp Is Nothing Then Return Nothing
        Try
            ' GetHicon creates an icon handle from the bitmap, and Icon.FromHandle wraps that
            ' handle as an Icon.
            Return Icon.FromHandle(bmp.GetHicon())
        Catch ex As Exception
            EventArrayAdd("2|evt|Window - Icon conversion failed: " & ex.Message & "|evt|3", "war")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Applies the macro font (fntFont) and colour (clrForeColor) to the macro list and the macro
    ''' text display in Settings.
    ''' </summary>
    Public Sub SetFont()
        Try
            ' The font and the colour are applied independently, so one can be set while the other
            ' is left alone. Color.Empty means "no colour chosen".
            If fntFont IsNot Nothing Then
                Main.lstClick_Left.Font = fntFont
                Settings.rtxtOptionsMacro.Font = fntFont
            End If
            If clrForeColor <> Color.Empty Then
                Main.lstClick_Left.ForeColor = clrForeColor
                Settings.rtxtOptionsMacro.ForeColor = clrForeColor
            End If
        Catch ex As Exception
            ' Verbosity 2 means this warning is kept only with the verbose or very verbose level
            ' on.
            EventArrayAdd("2|evt|Loading settings - Setting the macro font failed: " & ex.Message & "|evt|2", "war")
        End Try
    End Sub

    ''' <summary>
    ''' Applies a colour name (strGlobalBackgroundColor) to the same controls as DEBUG BACKGROUND
    ''' COLOR.
    ''' </summary>
    Public Sub SetBackground(strColor As String)
        Try
            ' A name that Color does not know produces a colour with zero alpha, which some
            ' controls refuse as a BackColor. Such an exception skips every assignment after it in
            ' this block and is logged.
            Dim bgColor As Color = Color.FromName(strColor)
            Main.lstClick_Left.BackColor = bgColor
            Main.MenuStrip_MainTOP.BackColor = bgColor
            Main.PanelTop.BackColor = bgColor
            Main.PanelErrorReporting.BackColor = bgColor
            Main.Panel1.BackColor = bgColor
            Main.PanelTopRight.BackColor = bgColor
            Main.PanelBLeft.BackColor = bgColor
            Main.PBRecord.BackColor = bgColor
            Main.PBStop.BackColor = bgColor
            Main.PBClear.BackColor = bgColor
            Main.PBStopPlay.BackColor = bgColor
            Main.PBPause.BackColor = bgColor
            Main.PBPlay.BackColor = bgColor
            Main.PBSaveas.BackColor = bgColor
            Main.PBSave.BackColor = bgColor
            Main.PBLoad.BackColor = bgColor
            Main.chkMouseMovementEnabledDisabled.BackColor = bgColor
            Main.lblLoop.BackColor = bgColor
            Main.chkOnTop.BackColor = bgColor
            ' The Settings macro text box is passed the name string rather than the Color, so it
            ' does its own conversion.
            Settings.SetText_rtxtOptionsMacro_color(strColor)
        Catch ex As Exception
            EventArrayAdd("2|evt|Loading settings - Setting the background color failed: " & ex.Message & "|evt|2", "war")
        End Try
        ' The status strip rejects some colours; that is ignored.
        Try
            ' This sits in its own Try, so it still runs when the block above failed part-way.
            Main.StatusStrip_MainBottom.BackColor = Color.FromName(strColor)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub DisableTrayIcon(boolDisable As Boolean)
        Try
            ' True hides the notification-area icon and False shows it.
            Main.NFI_Main.Visible = Not boolDisable
        Catch ex As Exception
            EventArrayAdd("2|evt|Loading settings - Tray icon change failed: " & ex.Message & "|evt|2", "war")
        End Try
    End Sub
#End Region

#Region "Hotkeys"
    ''' <summary>
    ''' Turns a key name such as "F7" or "D0" into a Keys value. Keys.None when it is no key name.
    ''' </summary>
    Public Function ConvertKeyStringToInt(strKey As String) As Keys
        ' A Nothing name returns Keys.None at once. Trim would otherwise throw before either
        ' parser is tried.
        If strKey Is Nothing Then Return Keys.None
        Try
            ' KeysConverter is tried first. If it throws, the empty Catch falls through to the
            ' enum parse below.
            Dim keyConv As New KeysConverter
            Return CType(keyConv.ConvertFromString(strKey.Trim), Keys)
        Catch ex As Exception
        End Try
        Try
            ' The fallback is case-insensitive. Enum.Parse also accepts a number in text, for
            ' example "118", and comma-joined names. Anything it rejects ends as Keys.None.
            Return CType([Enum].Parse(GetType(Keys), strKey.Trim, True), Keys)
        Catch ex As Exception
            Return Keys.None
        End Try
    End Function

    ''' <summary>
    ''' Registers (or with boolRegister False only unregisters) a hotkey on Main's window. The
    ''' modifier codes are 1 Alt, 2 Ctrl, 3 Ctrl+Alt, 4 Shift, 5 [None]. Failures are logged.
    ''' </summary>
    Public Sub RegisterHotKeys(intId As Integer, intModifier As Integer, key As Keys, boolRegister As Boolean)
        Try
            ' Main.Handle is the window that receives the hotkey messages. Reading it creates the
            ' window if it does not exist yet.
            Dim hWndMain As IntPtr = Main.Handle
            ' Unregistering first lets a changed key or modifier replace the old binding under the
            ' same id. An id that was never registered just makes this call fail, and its result
            ' is ignored.
            UnregisterHotKey(hWndMain, intId)
            If boolRegister = True Then
                ' MOD_ALT 1, MOD_CONTROL 2, MOD_SHIFT 4; [None] is 0.
                Dim intMod As Integer = intModifier
                ' Worked through with the combo index plus one: ALT (0) gives 1, CTRL (1) gives 2,
                ' CTRL+ALT (2) gives 3 = MOD_ALT|MOD_CONTROL, SHIFT (3) gives 4, and [None] (4)
                ' gives 5, which becomes 0. Values above 5 are passed on unchanged.
                If intModifier = 5 Or intModifier < 0 Then intMod = 0
                ' RegisterHotKey returns 0 when the combination cannot be taken, for example when
                ' another registration already holds it. The Keys value is passed as the
                ' virtual-key code.
                If RegisterHotKey(hWndMain, intId, intMod, CInt(key)) = 0 Then
                    EventArrayAdd("2|evt|Hotkeys - Hotkey " & key.ToString & " (id " & intId & ") could not be registered.  It may be in use|evt|2", "war")
                End If
            End If
        Catch ex As Exception
            EventArrayAdd("2|evt|Hotkeys - Hotkey " & key.ToString & " (id " & intId & ") registration failed: " & ex.Message & "|evt|3", "war")
        End Try
    End Sub

    ''' <summary>
    ''' Registers every enabled hotkey and unregisters the disabled ones. The modifier is the
    ''' combo index (ALT, CTRL, CTRL+ALT, SHIFT, [None]) plus one.
    ''' </summary>
    Public Sub doRegisterActiveHotkeys()
        ' Each call first unregisters its id, then registers it again only if the hotkey is
        ' enabled. Example: intHKMouse_cmb = 1 (CTRL) registers id 100 with modifier 2. The ten
        ' ids (100 to 700 and 2 to 4) must match what the window's hotkey handling expects.
        RegisterHotKeys(100, intHKMouse_cmb + 1, keyHotKey_Mouse, boolHotkey_MouseCapture_Enabled)
        RegisterHotKeys(200, intHKRecord_cmb + 1, keyHotKey_Record, boolHotkey_RecordMacro_Enabled)
        RegisterHotKeys(300, intHKStop_cmb + 1, keyHotKey_stop, boolHotkey_StopMacro_Enabled)
        RegisterHotKeys(400, intHKClear_cmb + 1, keyHotKey_clear, boolHotkey_ClearMacro_Enabled)
        RegisterHotKeys(500, intHKPause_cmb + 1, keyHotKey_pause, boolHotkey_PauseMacro_Enabled)
        RegisterHotKeys(600, intHKPlay_cmb + 1, keyHotKey_Play, boolHotkey_PlayMacro_Enabled)
        RegisterHotKeys(700, intHKStopPlay_cmb + 1, keyHotKey_StopPlay, boolHotkey_StopPlayback_Enabled)
        RegisterHotKeys(2, intHKMasterKill_cmb + 1, keyHotKey_MasterKill, boolHotKey_MasterKill_Enabled)
        RegisterHotKeys(3, intHKPlaybackUp_cmb + 1, keyHotKey_PlaybackUp, boolHotKey_PlaybackUp_Enabled)
        RegisterHotKeys(4, intHKPlaybackDown_cmb + 1, keyHotKey_PlaybackDown, boolHotkey_PlaybackDown_Enabled)
    End Sub
#End Region

#Region "Settings"
    ''' <summary>
    ''' The path in the log text at the start of GetSettings_registryGetValue is typed out
    ''' separately, so changing this constant does not change that message.
    ''' </summary>
    Private Const strRegSettingsKey As String = "SOFTWARE\Cybetor\MiniMouseMacroPro"

    ''' <summary>
    ''' Reads back every value WriteSettings_registrySetValue writes, into the globals Read_INI
    ''' fills. Returns False when the settings key or its Version value is missing, so that the
    ''' defaults get written. A single value that is missing or unreadable keeps its current
    ''' global.
    ''' </summary>
    Public Function GetSettings_registryGetValue() As Boolean
        Try
            EventArrayAdd("1|evt|Loading settings - pulling variables from HKCU\Software\Cybetor\MiniMouseMacroPro\|evt|2", "info")
            ' The key is opened read-only, and Using disposes it on every Return inside the block
            ' as well as at its end.
            Using regKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(strRegSettingsKey, False)
                If regKey Is Nothing Then Return False
                ' A key without a Version value is treated as absent, so the caller's
                ' default-writing path runs.
                If regKey.GetValue("Version") Is Nothing Then Return False

                RegReadString(regKey, "Version", intVersion)
                RegReadBool(regKey, "Minimize to System Tray", boolMinimizeToSystemTrayGlobal)
                RegReadBool(regKey, "On Top Enabled", boolOnTopEnabled)
                RegReadBool(regKey, "On Top Remove", boolOnTopCheckBoxRemoved)
                RegReadBool(regKey, "Auto Shrink Play", boolAutoOnPlay)
                RegReadBool(regKey, "Auto Shrink Record", boolAutoOnRecord)
                RegReadBool(regKey, "Auto Relist on Play", boolRelistOnPlay)
                RegReadBool(regKey, "Disable Mouse Playback", boolDisableMousePlayback)
                RegReadBool(regKey, "Exit After Macro", boolExitAfterMacro)
                RegReadBool(regKey, "Disable Tray Notification", boolDisableTaskTrayBaloonNotification)
                RegReadBool(regKey, "Disable Tray Icon", boolDisableTrayIcon)
                RegReadBool(regKey, "Run at System Startup", boolRunatSystemStartup)
                RegReadString(regKey, "Startup Path", strStartupPath)
                RegReadBool(regKey, "Start Minimized", boolStartMinimized)
                RegReadBool(regKey, ".mmmacro File Association", boolmmmfileassociation)
                RegReadBool(regKey, "Run Macro On Open", boolRunMacroonOpen)
                RegReadBool(regKey, "Edit Macro On Open", boolEditMacroonOpen)
                RegReadBool(regKey, "Hide Menu", boolHideMenu)
                RegReadBool(regKey, "Hide Top Panel", boolHideTopPanel)
                RegReadBool(regKey, "Hide Bottom Panel", boolHideBottomPanel)
                RegReadBool(regKey, "Hide Bottom Bar", boolHideBottomBar)
                RegReadBool(regKey, "Save Size on Exit", boolSaveSizeonExit)
                RegReadBool(regKey, "Show Version", boolShowVersion)
                ' These are the stored window geometry. DisplayActiveSettings reports the live
                ' form size and position instead of these globals.
                RegReadInt(regKey, "Main Window Width", intMainW)
                RegReadInt(regKey, "Main Window Height", intMainH)
                RegReadInt(regKey, "Main Window X", intMainX)
                RegReadInt(regKey, "Main Window Y", intMainY)
                RegReadString(regKey, "Delimiter", strDelim)

                ' The modifier is stored as the combo index, not the Win32 flag.
                ' doRegisterActiveHotkeys adds one before calling RegisterHotKeys.
                RegReadInt(regKey, "Hotkey Mouse Modifier", intHKMouse_cmb)
                ' Hotkey keys may be stored either as a number or as a key name such as "F7".
                ' RegReadKey accepts both.
                RegReadKey(regKey, "Hotkey Mouse Key", keyHotKey_Mouse)
                RegReadBool(regKey, "Hotkey Mouse Enabled", boolHotkey_MouseCapture_Enabled)
                RegReadInt(regKey, "Hotkey Record Modifier", intHKRecord_cmb)
                RegReadKey(regKey, "Hotkey Record Key", keyHotKey_Record)
                RegReadBool(regKey, "Hotkey Record Enabled", boolHotkey_RecordMacro_Enabled)
                RegReadInt(regKey, "Hotkey Stop Modifier", intHKStop_cmb)
                RegReadKey(regKey, "Hotkey Stop Key", keyHotKey_stop)
                RegReadBool(regKey, "Hotkey Stop Enabled", boolHotkey_StopMacro_Enabled)
                RegReadInt(regKey, "Hotkey Clear Modifier", intHKClear_cmb)
                RegReadKey(regKey, "Hotkey Clear Key", keyHotKey_clear)
                RegReadBool(regKey, "Hotkey Clear Enabled", boolHotkey_ClearMacro_Enabled)
                RegReadInt(regKey, "Hotkey Pause Modifier", intHKPause_cmb)
                RegReadKey(regKey, "Hotkey Pause Key", keyHotKey_pause)
                RegReadBool(regKey, "Hotkey Pause Enabled", boolHotkey_PauseMacro_Enabled)
                RegReadInt(regKey, "Hotkey Play Modifier", intHKPlay_cmb)
                RegReadKey(regKey, "Hotkey Play Key", keyHotKey_Play)
                RegReadBool(regKey, "Hotkey Play Enabled", boolHotkey_PlayMacro_Enabled)
                RegReadInt(regKey, "Hotkey Stop Playback Modifier", intHKStopPlay_cmb)
                RegReadKey(regKey, "Hotkey Stop Playback Key", keyHotKey_StopPlay)
                RegReadBool(regKey, "Hotkey Stop Playback Enabled", boolHotkey_StopPlayback_Enabled)
                RegReadInt(regKey, "Hotkey Master Kill Modifier", intHKMasterKill_cmb)
                RegReadKey(regKey, "Hotkey Master Kill Key", keyHotKey_MasterKill)
                RegReadBool(regKey, "Hotkey Master Kill Enabled", boolHotKey_MasterKill_Enabled)
                RegReadInt(regKey, "Hotkey Playback Faster Modifier", intHKPlaybackUp_cmb)
                RegReadKey(regKey, "Hotkey Playback Faster Key", keyHotKey_PlaybackUp)
                RegReadBool(regKey, "Hotkey Playback Faster Enabled", boolHotKey_PlaybackUp_Enabled)
                RegReadInt(regKey, "Hotkey Playback Slower Modifier", intHKPlaybackDown_cmb)
                RegReadKey(regKey, "Hotkey Playback Slower Key", keyHotKey_PlaybackDown)
                RegReadBool(regKey, "Hotkey Playback Slower Enabled", boolHotkey_PlaybackDown_Enabled)

                RegReadBool(regKey, "Disable Keyboard Capture", boolDisableKeyboardCapture)
                RegReadBool(regKey, "Disable Key Duplicates", boolDisableKeyDuplicates)
                RegReadBool(regKey, "Control Mouse Capture", boolControlMouseCapture)
                ' The registry names here do not follow the global names ("Key Capture Rate" fills
                ' intSleepLClick). These lines are the only place the two are paired.
                RegReadInt(regKey, "Key Capture Rate", intSleepLClick)
                RegReadInt(regKey, "Mouse Capture Rate", intMouseCaptureRatio)
                RegReadBool(regKey, "Enable Variable Saves", boolEnableVariableSaves)
                RegReadBool(regKey, "Clear Variables on Playback", boolClearVariablesonPlayback)
                RegReadBool(regKey, "Enable Sound Success", boolEnableSoundSuccess)
                RegReadBool(regKey, "Enable Sound Fail", boolEnableSoundFail)
                RegReadBool(regKey, "Enable Sound Error", boolEnableSoundError)
                RegReadString(regKey, "Sound Success", strSoundSuccess)
                RegReadString(regKey, "Sound Fail", strSoundFail)
                RegReadString(regKey, "Sound Error", strSoundError)
                RegReadBool(regKey, "Disable Mouse Click Capture", boolDisableMouseClickCapture)
                RegReadBool(regKey, "Disable Drag And Drop", boolDisableDragandDrop)
                RegReadBool(regKey, "Multi-key Capture", boolMultiKeyON)
                RegReadBool(regKey, "Ignore Shift", boolIgnore_Shift)
                RegReadBool(regKey, "Ignore Left Shift", boolIgnore_ShiftL)
                RegReadBool(regKey, "Ignore Right Shift", boolIgnore_shiftR)
                RegReadBool(regKey, "Ignore Ctrl", boolIgnore_Ctrl)
                RegReadBool(regKey, "Ignore Left Ctrl", boolIgnore_CtrlL)
                RegReadBool(regKey, "Ignore Right Ctrl", boolIgnore_CtrlR)
                RegReadBool(regKey, "Ignore Alt", boolIgnore_Alt)
                RegReadBool(regKey, "Ignore Left Alt", boolIgnore_AltL)
                RegReadBool(regKey, "Ignore Right Alt", boolIgnore_AltR)

                ' Rows are written as "... Row 0" up to the count minus one. The array gets one
                ' spare slot, as Read_INI allocates it.
                Dim intRowCount As Integer = -1
                ' Example: a count of 3 gives strQL_Row(0 To 3); rows 0, 1 and 2 are read and slot
                ' 3 stays Nothing. A row that is missing also stays Nothing, since the array was
                ' just reallocated. A negative count sets intQL_Row but leaves the array as it
                ' was. A missing count changes neither.
                If RegReadInt(regKey, "Quick Launch Row Count", intRowCount) Then
                    intQL_Row = intRowCount
                    If intRowCount >= 0 Then
                        ReDim strQL_Row(intRowCount)
                        For i As Integer = 0 To intRowCount - 1
                            RegReadString(regKey, "Quick Launch Row " & i, strQL_Row(i))
                        Next
                    End If
                End If
                RegReadBool(regKey, "Macro Queue Enabled", boolMacroQueue)
                RegReadBool(regKey, "Macro Queue Startup Enabled", boolMacroQueue_Startup)
                RegReadBool(regKey, "Macro Queue Loop Enabled", boolMacroQueue_Loop)
                RegReadInt(regKey, "Macro Queue Loop Value", intMQ_Loop)
                ' This resets to the same starting value before the macro queue count is read.
                ' RegReadInt only writes on success, so the If still guards against a missing
                ' count.
                intRowCount = -1
                If RegReadInt(regKey, "Macro Queue Row Count", intRowCount) Then
                    intMQ_Row = intRowCount
                    If intRowCount >= 0 Then
                        ReDim strMQ_Row(intRowCount)
                        For i As Integer = 0 To intRowCount - 1
                            RegReadString(regKey, "Macro Queue Row " & i, strMQ_Row(i))
                        Next
                    End If
                End If

                RegReadBool(regKey, "Disable Update Check", boolDisableUpdateCheck)
                RegReadBool(regKey, "Disable Update Notification", boolDisableUpdateNotification)
                RegReadBool(regKey, "Delete Registry On Exit", boolDeleteRegOnExit)
                RegReadBool(regKey, "Delete INI On Exit", boolDeleteIniOnExit)
                RegReadBool(regKey, "Never Write To INI", boolNeverWritetoIni)

                ' These lines read fixed indexes 0 to 4. If an array is shorter, the out-of-range
                ' exception reaches the outer Catch, and the load returns False with the remaining
                ' values unread.
                RegReadInt(regKey, "INTEGER", intMyVariable1(0))
                RegReadInt(regKey, "INTEGER1", intMyVariable1(1))
                RegReadInt(regKey, "INTEGER2", intMyVariable1(2))
                RegReadInt(regKey, "INTEGER3", intMyVariable1(3))
                RegReadInt(regKey, "INTEGER4", intMyVariable1(4))
                RegReadString(regKey, "STRING", strMyVariable1(0))
                RegReadString(regKey, "STRING1", strMyVariable1(1))
                RegReadString(regKey, "STRING2", strMyVariable1(2))
                RegReadString(regKey, "STRING3", strMyVariable1(3))
                RegReadString(regKey, "STRING4", strMyVariable1(4))
                ' Decimal.TryParse uses the current culture's number format. A value it cannot
                ' parse leaves the current global in place.
                RegReadDecimal(regKey, "DECIMAL", decMyDecimal(0))
                RegReadDecimal(regKey, "DECIMAL1", decMyDecimal(1))
                RegReadDecimal(regKey, "DECIMAL2", decMyDecimal(2))
                RegReadDecimal(regKey, "DECIMAL3", decMyDecimal(3))
                RegReadDecimal(regKey, "DECIMAL4", decMyDecimal(4))

                RegReadBool(regKey, "Record to File", boolRecordtoFile)
                RegReadBool(regKey, "Record to File Append", boolRecordtoFile_append)
                RegReadString(regKey, "Record to File Path", strRecordtoFile_FilePath)
                RegReadBool(regKey, "Enable Event Logging", boolEventLoggingEnabled)
                ' These caps take effect on the next EventArrayAppend. A lowered cap trims an
                ' existing array to its newest entries at that point.
                RegReadInt(regKey, "Events All", intstrEvent_All)
                RegReadInt(regKey, "Events Info", intstrEvent_info)
                RegReadInt(regKey, "Events Warning", intstrEvent_war)
                RegReadInt(regKey, "Events Error", intstrEvent_err)
                RegReadInt(regKey, "Events Macro", intstrEvent_macro)
                RegReadInt(regKey, "Events Recording", intstrEvent_record)
                RegReadInt(regKey, "Events Log Entry Limit", intEventLogEntryLimit)

                Dim strValue As String = Nothing
                ' A font string that GetFont cannot turn into a Font leaves the current fntFont
                ' unchanged.
                If RegReadString(regKey, "Macro Font", strValue) Then
                    Dim fntRead As Font = GetFont(strValue)
                    If fntRead IsNot Nothing Then fntFont = fntRead
                End If
                strValue = Nothing
                If RegReadString(regKey, "Macro Color", strValue) Then
                    ' Stored as Color.ToString, e.g. "Color [ForestGreen]" or
                    ' "Color [A=255, R=1, G=2, B=3]".
                    strValue = strValue.Replace("Color [", "").Replace("]", "").Trim
                    ' Example: "A=255, R=1, G=2, B=3" splits into four "name=value" parts, and the
                    ' values 255, 1, 2 and 3 feed Color.FromArgb in that order. A part without "="
                    ' or with a non-numeric value throws into the outer Catch. The load then
                    ' returns False and skips every value after this one.
                    If strValue.StartsWith("A=") Then
                        Dim intArgb() As Integer = New Integer(3) {}
                        Dim strArgb() As String = Split(strValue, ",")
                        If strArgb.Length = 4 Then
                            For i As Integer = 0 To 3
                                intArgb(i) = CInt(Split(strArgb(i), "=")(1))
                            Next
                            clrForeColor = Color.FromArgb(intArgb(0), intArgb(1), intArgb(2), intArgb(3))
                        End If
                    ElseIf strValue <> "" Then
                        ' A named colour such as "Color [ForestGreen]" arrives here as
                        ' "ForestGreen" after the bracket removal above.
                        clrForeColor = Color.FromName(strValue)
                    End If
                End If
                RegReadString(regKey, "Global Background Color", strGlobalBackgroundColor)
                RegReadBool(regKey, "Enable Key Down Capture", boolEnableKeyDown)
                RegReadBool(regKey, "Stop Playback on Error", boolStopPlaybackOnError)
                RegReadBool(regKey, "Event Log Output To File", boolEventLogWriteOut)
                RegReadBool(regKey, "Event Log Overwrite", boolEventLogWriteOutOverwrite)
                RegReadString(regKey, "Event Log Output File", strEventLogWriteOutFile)
                RegReadBool(regKey, "Dialog Range Picker Help", boolDialogRangePickerHelp)
                RegReadBool(regKey, "Enable remote connections", boolRemoteEnabled)
                RegReadBool(regKey, "Enable with program load", boolenablewithprogramload_remote)
                RegReadBool(regKey, "Enable listening", boolipport_remote)
                RegReadString(regKey, "IP", strLocalIP)
                RegReadString(regKey, "PORT", strLocalPort)
                RegReadBool(regKey, "Enable receiving with program load", boolEnablereceivingwithprogramload_remote)
                RegReadBool(regKey, "Enable sending from this mmm", boolenablesendingfromthismmm_remote)
                RegReadBool(regKey, "Enable sending with program load", boolenablesendingwithprogramload_remote)
                RegReadBool(regKey, "Connection list enable", boolConnectionListEnable_remote)
                RegReadString(regKey, "Connection list", strConnectionList)
                RegReadString(regKey, "Node list", strNodeList)
                RegReadBool(regKey, "Load Last Saved Macro", boolLoadLastSavedMacro)
                RegReadString(regKey, "Last Saved Macro", strLastSavedMacro)
            End Using

            ' As in Read_INI: stored variables are dropped when variable saves are off.
            If boolEnableVariableSaves = False Then
                Array.Clear(strMyVariable1, 0, strMyVariable1.Length)
                Array.Clear(intMyVariable1, 0, intMyVariable1.Length)
                Array.Clear(strMyBoolean, 0, strMyBoolean.Length)
                Array.Clear(decMyDecimal, 0, decMyDecimal.Length)
            End If
        Catch ex As Exception
            ' Any exception that escapes the individual readers ends the load here. Values read
            ' before it keep their new globals.
            EventArrayAdd("3|evt|Loading settings - pulling variables from the registry failed.  An error occured: " & ex.Message & "|evt|2", "err")
            Return False
        End Try
        Return True
    End Function

    ' Each reader sets the target only when the value exists and converts, and returns whether
    ' it did.
    Private Function RegReadString(regKey As Microsoft.Win32.RegistryKey, strName As String, ByRef strTarget As String) As Boolean
        Try
            ' GetValue returns Nothing for a value that does not exist. A DWORD value comes back
            ' as a number whose ToString the typed readers below can parse.
            Dim objValue As Object = regKey.GetValue(strName)
            If objValue Is Nothing Then Return False
            strTarget = objValue.ToString
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function RegReadBool(regKey As Microsoft.Win32.RegistryKey, strName As String, ByRef boolTarget As Boolean) As Boolean
        Dim strValue As String = Nothing
        If RegReadString(regKey, strName, strValue) = False Then Return False
        Dim boolValue As Boolean
        ' Boolean.TryParse accepts "True" or "false" in any case. Otherwise a numeric string
        ' converts with CBool, so "0" gives False and any other number, such as "1" or "-1", gives
        ' True. Other text returns False and leaves the target unchanged.
        If Boolean.TryParse(strValue.Trim, boolValue) Then
            boolTarget = boolValue
            Return True
        ElseIf IsNumeric(strValue) Then
            boolTarget = CBool(strValue)
            Return True
        End If
        Return False
    End Function

    Private Function RegReadInt(regKey As Microsoft.Win32.RegistryKey, strName As String, ByRef intTarget As Integer) As Boolean
        Dim strValue As String = Nothing
        If RegReadString(regKey, strName, strValue) = False Then Return False
        Dim intValue As Integer
        ' Integer.TryParse rejects fractions such as "2.5" and values outside the Int32 range.
        ' Both leave the target unchanged.
        If Integer.TryParse(strValue.Trim, intValue) = False Then Return False
        intTarget = intValue
        Return True
    End Function

    Private Function RegReadDecimal(regKey As Microsoft.Win32.RegistryKey, strName As String, ByRef decTarget As Decimal) As Boolean
        Dim strValue As String = Nothing
        If RegReadString(regKey, strName, strValue) = False Then Return False
        Dim decValue As Decimal
        If Decimal.TryParse(strValue.Trim, decValue) = False Then Return False
        decTarget = decValue
        Return True
    End Function

    Private Function RegReadKey(regKey As Microsoft.Win32.RegistryKey, strName As String, ByRef keyTarget As Keys) As Boolean
        Dim strValue As String = Nothing
        If RegReadString(regKey, strName, strValue) = False Then Return False
        Try
            strValue = strValue.Trim
            Dim keyValue As Keys
            ' A numeric string is cast straight to Keys, so "118" gives the key whose code is 118.
            If IsNumeric(strValue) Then
                keyValue = CType(CInt(strValue), Keys)
            Else
                keyValue = ConvertKeyStringToInt(strValue)
                ' ConvertKeyStringToInt returns Keys.None both for unreadable text and for the
                ' name "None". Only the literal "none", in any case, is accepted as clearing the
                ' key, while a name such as "Nonsense" is rejected.
                If keyValue = Keys.None And strValue.ToLower <> "none" Then Return False
            End If
            keyTarget = keyValue
            Return True
        Catch ex As Exception
            ' A numeric string too large for CInt lands here, and the target keeps its value.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists the settings held in memory, one "name, value" line each, under the value names the
    ''' registry uses.
    ''' </summary>
    Public Function DisplayActiveSettings() As String
        Try
            Dim sb As New System.Text.StringBuilder
            ' The lambda appends to the shared StringBuilder. A Nothing value prints as empty
            ' text, and everything else uses ToString. Booleans print as "True"/"False" and Keys
            ' as names such as "F7", which the registry readers can read back.
            Dim addLine = Sub(strName As String, objValue As Object)
                              sb.Append(strName & ", " & If(objValue Is Nothing, "", objValue.ToString) & vbCrLf)
                          End Sub
            ' This is the running assembly's version, not the Version value stored in the
            ' registry.
            addLine("Version", My.Application.Info.Version.ToString)
            addLine("On Top Enabled", boolOnTopEnabled)
            addLine("On Top Remove", boolOnTopCheckBoxRemoved)
            addLine("Minimize to System Tray", boolMinimizeToSystemTrayGlobal)
            addLine("Exit After Macro", boolExitAfterMacro)
            addLine("Auto Shrink Play", boolAutoOnPlay)
            addLine("Auto Shrink Record", boolAutoOnRecord)
            addLine("Auto Relist on Play", boolRelistOnPlay)
            addLine("Disable Mouse Playback", boolDisableMousePlayback)
            addLine("Disable Tray Notification", boolDisableTaskTrayBaloonNotification)
            addLine("Disable Tray Icon", boolDisableTrayIcon)
            addLine("Run at System Startup", boolRunatSystemStartup)
            addLine("Load Last Saved Macro", boolLoadLastSavedMacro)
            addLine("Last Saved Macro", strLastSavedMacro)
            addLine("Startup Path", strStartupPath)
            addLine("Start Minimized", boolStartMinimized)
            addLine(".mmmacro File Association", boolmmmfileassociation)
            addLine("Run Macro On Open", boolRunMacroonOpen)
            addLine("Edit Macro On Open", boolEditMacroonOpen)
            addLine("Stop Playback on Error", boolStopPlaybackOnError)
            addLine("Hide Menu", boolHideMenu)
            addLine("Hide Top Panel", boolHideTopPanel)
            addLine("Hide Bottom Panel", boolHideBottomPanel)
            addLine("Hide Bottom Bar", boolHideBottomBar)
            addLine("Save Size on Exit", boolSaveSizeonExit)
            addLine("Dialog Range Picker Help", boolDialogRangePickerHelp)
            addLine("Show Version", boolShowVersion)
            ' The size and position come from the live Main form, not from intMainW, intMainH,
            ' intMainX and intMainY.
            addLine("Main Window Height", Main.Height)
            addLine("Main Window Width", Main.Width)
            addLine("Main Window X", Main.Location.X)
            addLine("Main Window Y", Main.Location.Y)
            addLine("Disable Keyboard Capture", boolDisableKeyboardCapture)
            addLine("Disable Mouse Click Capture", boolDisableMouseClickCapture)
            addLine("Enable Key Down Capture", boolEnableKeyDown)
            addLine("Disable Key Duplicates", boolDisableKeyDuplicates)
            addLine("Key Capture Rate", intSleepLClick)
            addLine("Control Mouse Capture", boolControlMouseCapture)
            addLine("Mouse Capture Rate", intMouseCaptureRatio)
            addLine("Enable Variable Saves", boolEnableVariableSaves)
            addLine("STRING", strMyVariable1(0))
            addLine("STRING1", strMyVariable1(1))
            addLine("STRING2", strMyVariable1(2))
            addLine("STRING3", strMyVariable1(3))
            addLine("STRING4", strMyVariable1(4))
            addLine("INTEGER", intMyVariable1(0))
            addLine("INTEGER1", intMyVariable1(1))
            addLine("INTEGER2", intMyVariable1(2))
            addLine("INTEGER3", intMyVariable1(3))
            addLine("INTEGER4", intMyVariable1(4))
            addLine("DECIMAL", decMyDecimal(0))
            addLine("DECIMAL1", decMyDecimal(1))
            addLine("DECIMAL2", decMyDecimal(2))
            addLine("DECIMAL3", decMyDecimal(3))
            addLine("DECIMAL4", decMyDecimal(4))
            addLine("Clear Variables on Playback", boolClearVariablesonPlayback)
            addLine("Enable Sound Success", boolEnableSoundSuccess)
            addLine("Enable Sound Fail", boolEnableSoundFail)
            addLine("Enable Sound Error", boolEnableSoundError)
            addLine("Sound Success", strSoundSuccess)
            addLine("Sound Fail", strSoundFail)
            addLine("Sound Error", strSoundError)
            addLine("Disable Drag And Drop", boolDisableDragandDrop)
            addLine("Delimiter", strDelim)
            addLine("Record to File", boolRecordtoFile)
            addLine("Record to File Append", boolRecordtoFile_append)
            addLine("Record to File Path", strRecordtoFile_FilePath)
            addLine("Multi-key Capture", boolMultiKeyON)
            addLine("Ignore Shift", boolIgnore_Shift)
            addLine("Ignore Left Shift", boolIgnore_ShiftL)
            addLine("Ignore Right Shift", boolIgnore_shiftR)
            addLine("Ignore Ctrl", boolIgnore_Ctrl)
            addLine("Ignore Left Ctrl", boolIgnore_CtrlL)
            addLine("Ignore Right Ctrl", boolIgnore_CtrlR)
            addLine("Ignore Alt", boolIgnore_Alt)
            addLine("Ignore Left Alt", boolIgnore_AltL)
            addLine("Ignore Right Alt", boolIgnore_AltR)
            addLine("Hotkey Mouse Modifier", intHKMouse_cmb)
            addLine("Hotkey Mouse Key", keyHotKey_Mouse)
            addLine("Hotkey Mouse Enabled", boolHotkey_MouseCapture_Enabled)
            addLine("Hotkey Record Modifier", intHKRecord_cmb)
            addLine("Hotkey Record Key", keyHotKey_Record)
            addLine("Hotkey Record Enabled", boolHotkey_RecordMacro_Enabled)
            addLine("Hotkey Stop Modifier", intHKStop_cmb)
            addLine("Hotkey Stop Key", keyHotKey_stop)
            addLine("Hotkey Stop Enabled", boolHotkey_StopMacro_Enabled)
            addLine("Hotkey Clear Modifier", intHKClear_cmb)
            addLine("Hotkey Clear Key", keyHotKey_clear)
            addLine("Hotkey Clear Enabled", boolHotkey_ClearMacro_Enabled)
            addLine("Hotkey Pause Modifier", intHKPause_cmb)
            addLine("Hotkey Pause Key", keyHotKey_pause)
            addLine("Hotkey Pause Enabled", boolHotkey_PauseMacro_Enabled)
            addLine("Hotkey Play Modifier", intHKPlay_cmb)
            addLine("Hotkey Play Key", keyHotKey_Play)
            addLine("Hotkey Play Enabled", boolHotkey_PlayMacro_Enabled)
            addLine("Hotkey Stop Playback Modifier", intHKStopPlay_cmb)
            addLine("Hotkey Stop Playback Key", keyHotKey_StopPlay)
            addLine("Hotkey Stop Playback Enabled", boolHotkey_StopPlayback_Enabled)
            addLine("Hotkey Master Kill Modifier", intHKMasterKill_cmb)
            addLine("Hotkey Master Kill Key", keyHotKey_MasterKill)
            addLine("Hotkey Master Kill Enabled", boolHotKey_MasterKill_Enabled)
            addLine("Hotkey Playback Faster Modifier", intHKPlaybackUp_cmb)
            addLine("Hotkey Playback Faster Key", keyHotKey_PlaybackUp)
            addLine("Hotkey Playback Faster Enabled", boolHotKey_PlaybackUp_Enabled)
            addLine("Hotkey Playback Slower Modifier", intHKPlaybackDown_cmb)
            addLine("Hotkey Playback Slower Key", keyHotKey_PlaybackDown)
            addLine("Hotkey Playback Slower Enabled", boolHotkey_PlaybackDown_Enabled)
            addLine("Disable Update Notification", boolDisableUpdateNotification)
            addLine("Disable Update Check", boolDisableUpdateCheck)
            addLine("Delete Registry On Exit", boolDeleteRegOnExit)
            addLine("Delete INI On Exit", boolDeleteIniOnExit)
            addLine("Never Write To INI", boolNeverWritetoIni)
            addLine("Never Write To Registry", boolNeverWritetoRegistry)
            addLine("Enable Event Logging", boolEventLoggingEnabled)
            addLine("Event Log Output To File", boolEventLogWriteOut)
            addLine("Event Log Overwrite", boolEventLogWriteOutOverwrite)
            addLine("Event Log Output File", strEventLogWriteOutFile)
            addLine("Events All", intstrEvent_All)
            addLine("Events Info", intstrEvent_info)
            addLine("Events Warning", intstrEvent_war)
            addLine("Events Error", intstrEvent_err)
            addLine("Events Macro", intstrEvent_macro)
            addLine("Events Recording", intstrEvent_record)
            addLine("Events Log Entry Limit", intEventLogEntryLimit)
            addLine("Enable remote connections", boolRemoteEnabled)
            addLine("Enable with program load", boolenablewithprogramload_remote)
            addLine("Enable listening", boolipport_remote)
            addLine("IP", strLocalIP)
            addLine("PORT", strLocalPort)
            addLine("Enable receiving with program load", boolEnablereceivingwithprogramload_remote)
            addLine("Enable sending from this mmm", boolenablesendingfromthismmm_remote)
            addLine("Enable sending with program load", boolenablesendingwithprogramload_remote)
            addLine("Connection list enable", boolConnectionListEnable_remote)
            addLine("Connection list", strConnectionList)
            addLine("Node list", strNodeList)
            If fntFont IsNot Nothing Then
                ' The font is passed through StringFont before listing. A Nothing font prints as
                ' an empty value.
                addLine("Macro Font", StringFont(fntFont.ToString))
            Else
                addLine("Macro Font", "")
            End If
            ' Color.ToString gives the "Color [...]" form that GetSettings_registryGetValue takes
            ' apart when reading "Macro Color".
            addLine("Macro Color", clrForeColor.ToString)
            addLine("Global Background Color", strGlobalBackgroundColor)
            ' Rows are listed up to the stored count and stop early at the end of the array.
            ' Example: a count of 4 with a three-element array lists rows 0 to 2 only.
            addLine("Quick Launch Row Count", intQL_Row)
            If strQL_Row IsNot Nothing Then
                For i As Integer = 0 To intQL_Row - 1
                    If i > strQL_Row.Length - 1 Then Exit For
                    addLine("Quick Launch Row " & i, strQL_Row(i))
                Next
            End If
            addLine("Macro Queue Enabled", boolMacroQueue)
            addLine("Macro Queue Startup Enabled", boolMacroQueue_Startup)
            addLine("Macro Queue Loop Enabled", boolMacroQueue_Loop)
            addLine("Macro Queue Loop Value", intMQ_Loop)
            addLine("Macro Queue Row Count", intMQ_Row)
            If strMQ_Row IsNot Nothing Then
                For i As Integer = 0 To intMQ_Row - 1
                    If i > strMQ_Row.Length - 1 Then Exit For
                    addLine("Macro Queue Row " & i, strMQ_Row(i))
                Next
            End If
            ' The text is also kept in strDisplaySettings. On failure that global keeps its
            ' previous value, and the caller gets "".
            strDisplaySettings = sb.ToString
            Return strDisplaySettings
        Catch ex As Exception
            EventArrayAdd("3|evt|Settings - Listing the active settings failed: " & ex.Message & "|evt|2", "err")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Associates .mmmacro files with the program under HKCR: .mmmacro -> MiniMouseMacro.mmmacro
    ''' -> shell\open\command "exe" "%1". Needs write access to HKCR; returns False on any error.
    ''' </summary>
    Public Function FileAssociation() As Boolean
        Try
            ' A stored startup path takes precedence. The running executable's path is used only
            ' when strStartupPath is empty.
            Dim strExe As String = strStartupPath
            If strExe = "" Then strExe = Application.ExecutablePath
            ' CreateSubKey opens the key or creates it. Writing the default value (empty name)
            ' points .mmmacro at the MiniMouseMacro.mmmacro ProgID.
            Using regExt As Microsoft.Win32.RegistryKey = My.Computer.Registry.ClassesRoot.CreateSubKey(".mmmacro")
                regExt.SetValue("", "MiniMouseMacro.mmmacro")
            End Using
            Using regCommand As Microsoft.Win32.RegistryKey = My.Computer.Registry.ClassesRoot.CreateSubKey("MiniMouseMacro.mmmacro\shell\open\command")
                ' The doubled quotes put both the executable path and %1 in double quotes, so
                ' paths with spaces arrive as single arguments.
                regCommand.SetValue("", """" & strExe & """ ""%1""")
            End Using
            EventArrayAdd("1|evt|Settings - .mmmacro file association written for '" & strExe & "'|evt|1", "info")
            Return True
        Catch ex As Exception
            EventArrayAdd("3|evt|Settings - .mmmacro file association failed: " & ex.Message & "|evt|1", "err")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the three sound players from strSoundSuccess, strSoundFail and strSoundError:
    ''' the high/low names map to the built-in sounds, anything else is a .wav path.
    ''' </summary>
    Public Sub WAVESoundSet()
        Try
            ' Appending "" turns a Nothing setting into "", which selects the high built-in sound.
            ' Each of the three sounds has its own Try, so one failure leaves the others to be
            ' set.
            Select Case LCase(strSoundSuccess & "")
                Case "success low"
                    WAVSuccess = New System.Media.SoundPlayer(My.Resources.success_low)
                Case "success high", ""
                    WAVSuccess = New System.Media.SoundPlayer(My.Resources.success_high)
                Case Else
                    ' Any other text is taken as a file location. Setting SoundLocation does not
                    ' load the file, so a missing or unreadable file only shows up when the sound
                    ' is loaded or played.
                    WAVSuccess = New System.Media.SoundPlayer With {.SoundLocation = strSoundSuccess}
            End Select
        Catch ex As Exception
            EventArrayAdd("2|evt|Loading settings - Success sound could not be set: " & ex.Message & "|evt|2", "war")
        End Try
        Try
            Select Case LCase(strSoundFail & "")
                ' Both the "failure" and the "fail" spellings are accepted for the fail sound, and
                ' only one spelling for the other two.
                Case "failure low", "fail low"
                    WAVFail = New System.Media.SoundPlayer(My.Resources.fail_low)
                Case "failure high", "fail high", ""
                    WAVFail = New System.Media.SoundPlayer(My.Resources.fail_high)
                Case Else
                    WAVFail = New System.Media.SoundPlayer With {.SoundLocation = strSoundFail}
            End Select
        Catch ex As Exception
            EventArrayAdd("2|evt|Loading settings - Failure sound could not be set: " & ex.Message & "|evt|2", "war")
        End Try
        Try
            Select Case LCase(strSoundError & "")
                Case "error low"
                    WAVError = New System.Media.SoundPlayer(My.Resources.error_low)
                Case "error high", ""
                    WAVError = New System.Media.SoundPlayer(My.Resources.error_high)
                Case Else
                    WAVError = New System.Media.SoundPlayer With {.SoundLocation = strSoundError}
            End Select
        Catch ex As Exception
            EventArrayAdd("2|evt|Loading settings - Error sound could not be set: " & ex.Message & "|evt|2", "war")
        End Try
    End Sub
#End Region

#Region "TCP remote"
    ''' <summary>
    ''' Sends one message to ip:port and returns when the send is done (REMOTE SEND WAIT relies on
    ''' that; the other REMOTE commands already run on their own thread). Failures are logged by
    ''' TCPServices.SendData.
    ''' </summary>
    Public Sub sendTCPData(strData As String, strIP As String, intPort As Integer)
        Try
            ' The call is synchronous, so the caller's thread waits for the send. When the caller
            ' is a forwarding thread from EventArrayAdd, the failure entry below is kept but not
            ' forwarded.
            tcpsession.SendData(strData, strIP, intPort)
        Catch ex As Exception
            EventArrayAdd("3|evt|TCP Connect - Send to " & strIP & ":" & intPort & " failed: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    ''' <summary>
    ''' Starts the remote listener on ip:port. Call it on the UI thread: received data is handed
    ''' back through the thread's SynchronizationContext.
    ''' </summary>
    Public Sub tcpsocketconnect(strIP As String, intPort As Integer)
        Try
            tcpsession.connect(strIP, intPort)
            ' Success is logged only when the session reports it is connected. A start that
            ' neither throws nor connects logs nothing.
            If tcpsession.isConnected = True Then
                EventArrayAdd("1|evt|TCP Listener - Listening on " & strIP & ":" & intPort & "|evt|1", "info")
            End If
        Catch ex As Exception
            EventArrayAdd("3|evt|TCP Listener - Listener start on " & strIP & ":" & intPort & " failed: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    Public Sub tcpDisconnect()
        Try
            ' The "closed" entry is written once disconnect returns without throwing.
            tcpsession.disconnect()
            EventArrayAdd("1|evt|TCP Listener - Listener closed|evt|1", "info")
        Catch ex As Exception
            EventArrayAdd("3|evt|TCP Listener - Listener close failed: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    Private Sub tcpsession_connection(cStatus As Boolean) Handles tcpsession.connection
        ' The listener state comes only from the session's connection event, not from the connect
        ' and disconnect calls above.
        boolListenerStarted = cStatus
    End Sub

    ''' <summary>
    ''' Text received by the listener (raised on the thread that started it). The text becomes
    ''' %REMOTE%. "CONNECTIONCHECK::port" is answered to the sender on that port, and
    ''' "EVENTVIEWER::port" makes this program forward its events live to the sender on that port.
    ''' </summary>
    Private Sub tcpsession_Datareceived(txt As String) Handles tcpsession.Datareceived
        Try
            ' The text is stored first, so it is available as %REMOTE% even if the handling below
            ' fails.
            strRemoteReceivedString = txt
            Dim strSenderIP As String = ""
            Try
                ' MapToIPv4 turns an IPv4-mapped IPv6 address into dotted IPv4 form, so the reply
                ' address fits the single "ip:port" split in EventArrayAdd. If this fails, the
                ' sender stays "" and no command below is answered.
                Dim ipRemote As Net.IPEndPoint = TryCast(tcpsession.Remote, Net.IPEndPoint)
                If ipRemote IsNot Nothing Then strSenderIP = ipRemote.Address.MapToIPv4.ToString
            Catch ex As Exception
            End Try
            EventArrayAdd("1|evt|TCP Listener - Received from '" & strSenderIP & "': " & txt & "|evt|1", "info")

            ' Example: "EVENTVIEWER::9001" splits into "EVENTVIEWER" and "9001". Text with no
            ' "::", or with more than one, has a part count other than 2 and is only logged. The
            ' command name is trimmed and upper-cased, so it matches in any case.
            Dim strCommandSplit() As String = Split(txt.Trim, "::")
            If strCommandSplit.Length = 2 AndAlso IsNumeric(strCommandSplit(1)) AndAlso strSenderIP <> "" Then
                Dim intPort As Integer = CInt(strCommandSplit(1))
                Select Case strCommandSplit(0).Trim.ToUpper
                    Case "CONNECTIONCHECK"
                        ' The reply goes out on a background thread, so the listener's thread is
                        ' not held up by the connect and send.
                        Dim thrReply As New Thread(Sub() sendTCPData("CONNECTIONCHECK", strSenderIP, intPort))
                        thrReply.IsBackground = True
                        thrReply.Start()
                    Case "EVENTVIEWER"
                        ' Only one viewer is kept: a later EVENTVIEWER request replaces the
                        ' earlier socket. Live sending also needs boolTCPSendLiveEvents, which
                        ' EventArrayAdd checks.
                        strRemoteEventViewerSendSocket = strSenderIP & ":" & intPort
                        boolRemoteEventViewer = True
                        ' The viewer flag is already set here, so with live sending on, this entry
                        ' is itself the first one forwarded to the new viewer.
                        EventArrayAdd("1|evt|TCP Listener - Sending live events to " & strRemoteEventViewerSendSocket & "|evt|1", "info")
                End Select
            End If
        Catch ex As Exception
            EventArrayAdd("3|evt|TCP Listener - Handling received data failed: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub
#End Region

End Module
