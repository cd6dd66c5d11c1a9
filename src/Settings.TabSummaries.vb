' Builds the read-only views of the current settings shown on the settings form, one method per
' tab. Each TAB...Show method reads shared setting flags and values, turns every flag into an "ON"
' or "OFF" line, and hands the finished block to a SetText_ method for that tab's rich text box.
' TABRemoteDisplay works differently: it sets the remote tab's toggle images, text boxes and
' enabled states. TABMacroShow copies Main's macro list and hands the rendering to a background
' worker. TABVariablesShow can instead return its text to a terminal caller. None of these methods
' changes a setting flag; they only reflect values set elsewhere.
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports System.Environment
Imports System.IO
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Net.Sockets
Imports System.Threading
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the remote tab's controls from the stored remote flags. Each toggle picture box
    ''' gets the ToggleOn or toggleOff image. Because a Boolean is either True or False, one branch
    ''' of each If/ElseIf pair always runs, so every control is set on each call.
    ''' </summary>
    Public Sub TABRemoteDisplay()
        '******REMOTE TAB
        'mm8.2.3.3

        If boolenablewithprogramload_remote = True Then
            PBEnablewithprogramload.Image = My.Resources.ToggleOn
        ElseIf boolenablewithprogramload_remote = False Then
            PBEnablewithprogramload.Image = My.Resources.toggleOff
        End If
        If boolipport_remote = True Then
            PBipport.Image = My.Resources.ToggleOn
        ElseIf boolipport_remote = False Then
            PBipport.Image = My.Resources.toggleOff
        End If
        If boolEnablereceivingwithprogramload_remote = True Then
            PBEnablereceivingwithprogramload.Image = My.Resources.ToggleOn
        ElseIf boolEnablereceivingwithprogramload_remote = False Then
            PBEnablereceivingwithprogramload.Image = My.Resources.toggleOff
        End If
        If boolenablesendingfromthismmm_remote = True Then
            PBenablesendingfromthismmm.Image = My.Resources.ToggleOn
        ElseIf boolenablesendingfromthismmm_remote = False Then
            PBenablesendingfromthismmm.Image = My.Resources.toggleOff
        End If
        If boolenablesendingwithprogramload_remote = True Then
            PBenablesendingwithprogramload.Image = My.Resources.ToggleOn
        ElseIf boolenablesendingwithprogramload_remote = False Then
            PBenablesendingwithprogramload.Image = My.Resources.toggleOff
        End If
        ' The connection list flag also enables or disables the list's text box, so the user can
        ' only edit the list while the option is on.
        If boolConnectionListEnable_remote = True Then
            rtxtRemoteConnectionList.Enabled = True
            PBConnectionListEnable.Image = My.Resources.ToggleOn
        ElseIf boolConnectionListEnable_remote = False Then
            rtxtRemoteConnectionList.Enabled = False
            PBConnectionListEnable.Image = My.Resources.toggleOff
        End If
        ' The master remote switch also gates the IP and port boxes. Both boxes are filled below
        ' whatever this flag is, so disabled boxes still show the stored address.
        If boolRemoteEnabled = True Then
            PBRemoteEnableDisable.Image = My.Resources.ToggleOn
            txtServerIP.Enabled = True
            txtPort.Enabled = True
        ElseIf boolRemoteEnabled = False Then
            PBRemoteEnableDisable.Image = My.Resources.toggleOff
            txtServerIP.Enabled = False
            txtPort.Enabled = False
        End If

        ' The boxes show the stored strLocalIP and strLocalPort, so edits made in them before this
        ' call are overwritten.
        txtServerIP.Text = strLocalIP
        txtPort.Text = strLocalPort

        ' The box is cleared first so repeated calls do not pile up lines. Any exception while
        ' filling it is swallowed, which leaves the box empty or part-filled rather than stopping
        ' the rest of the refresh.
        Try
            rtxtRemoteConnectionList.Text = ""
            ' An empty stored list leaves the box empty. A comma-separated list is shown one entry
            ' per line. For example, "a,b" becomes "a" and "b", each followed by a newline. A
            ' value with no comma is shown as is, with no newline added.
            If strConnectionList <> "" Then
                If strConnectionList.Contains(",") = True Then
                    Dim temp_ As String() = Split(strConnectionList, ",")
                    For Each item As String In temp_
                        rtxtRemoteConnectionList.AppendText(item & vbNewLine)
                    Next
                Else
                    rtxtRemoteConnectionList.Text = strConnectionList
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds the remote summary text. Each runtime switch is followed by its "on Load"
    ''' counterpart, and a blank line after each "on Load" entry splits the text into groups.
    ''' </summary>
    Private Sub TABRemoteShow()
        Dim strTempShow As String = "Remote Settings:" & vbNewLine & vbNewLine

        If boolRemoteEnabled = True Then
            strTempShow = strTempShow & "Remote Connections: ON" & vbNewLine
        ElseIf boolRemoteEnabled = False Then
            strTempShow = strTempShow & "Remote Connections: OFF" & vbNewLine
        End If
        If boolenablewithprogramload_remote = True Then
            strTempShow = strTempShow & "Remote Connections on Load: ON" & vbNewLine & vbNewLine
        ElseIf boolenablewithprogramload_remote = False Then
            strTempShow = strTempShow & "Remote Connections on Load: OFF" & vbNewLine & vbNewLine
        End If
        If boolipport_remote = True Then
            strTempShow = strTempShow & "Listening: ON" & vbNewLine
            strTempShow = strTempShow & "Listening at: " & strLocalIP & ":" & strLocalPort & vbNewLine
        ElseIf boolipport_remote = False Then
            strTempShow = strTempShow & "Listening: OFF" & vbNewLine
        End If

        If boolEnablereceivingwithprogramload_remote = True Then
            strTempShow = strTempShow & "Listening on Load: ON" & vbNewLine & vbNewLine
        ElseIf boolEnablereceivingwithprogramload_remote = False Then
            strTempShow = strTempShow & "Listening on Load: OFF" & vbNewLine & vbNewLine
        End If
        If boolenablesendingfromthismmm_remote = True Then
            strTempShow = strTempShow & "Sending from this MMM: ON" & vbNewLine
        ElseIf boolenablesendingfromthismmm_remote = False Then
            strTempShow = strTempShow & "Sending from this MMM: OFF" & vbNewLine
        End If
        If boolenablesendingwithprogramload_remote = True Then
            strTempShow = strTempShow & "Sending from this MMM on Load: ON" & vbNewLine & vbNewLine
        ElseIf boolenablesendingwithprogramload_remote = False Then
            strTempShow = strTempShow & "Sending from this MMM on Load: OFF" & vbNewLine & vbNewLine
        End If
        If boolConnectionListEnable_remote = True Then
            strTempShow = strTempShow & "Connection List: ON" & vbNewLine
        ElseIf boolConnectionListEnable_remote = False Then
            strTempShow = strTempShow & "Connection List: OFF" & vbNewLine
        End If
        ' The finished block replaces the remote summary box's contents through
        ' SetText_rtxtRemote.
        SetText_rtxtRemote(strTempShow)
    End Sub
    ''' <summary>
    ''' Builds the general program-options summary. Each flag gives exactly one line, except the
    ''' run/edit-on-open pair and the font lines, which may add nothing.
    ''' </summary>
    Private Sub TABOptionsShow()
        Dim strTempShow As String = "Program Settings: " & vbNewLine & vbNewLine
        If boolOnTopEnabled = True Then
            strTempShow = strTempShow & "On top at startup: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "On top at startup: OFF" & vbNewLine
        End If
        If boolOnTopCheckBoxRemoved = True Then
            strTempShow = strTempShow & "On top checkbox removed: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "On top checkbox removed: OFF" & vbNewLine
        End If

        If boolStartMinimized = True Then
            strTempShow = strTempShow & "Start minimized: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Start minimized: OFF" & vbNewLine
        End If
        If boolAutoOnPlay = True Then
            strTempShow = strTempShow & "Auto shrink on play: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Auto shrink on play: OFF" & vbNewLine
        End If
        If boolAutoOnRecord = True Then
            strTempShow = strTempShow & "Auto shrink on record: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Auto shrink on record: OFF" & vbNewLine
        End If
        If boolRelistOnPlay = True Then
            strTempShow = strTempShow & "Auto Relist on Play: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Auto Relist on Play: OFF" & vbNewLine
        End If
        If boolDisableMousePlayback = True Then
            strTempShow = strTempShow & "Disable mouse playback: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Disable mouse playback: OFF" & vbNewLine
        End If
        If boolDisableTrayIcon = True Then
            strTempShow = strTempShow & "Task tray icon disable: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Task tray icon disable: OFF" & vbNewLine
        End If
        If boolDisableTaskTrayBaloonNotification = True Then
            strTempShow = strTempShow & "Task tray notification disable: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Task tray notification disable: OFF" & vbNewLine
        End If
        If boolExitAfterMacro = True Then
            strTempShow = strTempShow & "Exit after macro ends: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Exit after macro ends: OFF" & vbNewLine
        End If
        If boolRunatSystemStartup = True Then
            strTempShow = strTempShow & "Run at startup: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Run at startup: OFF" & vbNewLine
        End If
        If boolLoadLastSavedMacro = True Then
            strTempShow = strTempShow & "Load last saved macro: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Load last saved macro: OFF" & vbNewLine
        End If
        ' This flag is inverted: boolDisableAutoSave True is shown as "Auto save settings: OFF",
        ' and False as ON.
        If boolDisableAutoSave = True Then
            strTempShow = strTempShow & "Auto save settings: OFF" & vbNewLine
        Else
            strTempShow = strTempShow & "Auto save settings: ON" & vbNewLine
        End If
        If boolmmmfileassociation = True Then
            strTempShow = strTempShow & ".mmmacro file association: ON" & vbNewLine
        Else
            strTempShow = strTempShow & ".mmmacro file association: OFF" & vbNewLine
        End If
        ' A run-or-edit line appears only when the file association is on and exactly one of the
        ' two flags is set. With association on and both flags True, or both False, neither line
        ' is written.
        If boolRunMacroonOpen = True And boolEditMacroonOpen = False And boolmmmfileassociation = True Then
            strTempShow = strTempShow & "Run Macro on Open: ON" & vbNewLine
        ElseIf boolEditMacroonOpen = True And boolRunMacroonOpen = False And boolmmmfileassociation = True Then
            strTempShow = strTempShow & "Edit Macro on Open: ON" & vbNewLine
        End If
        If boolHideMenu = True Then
            strTempShow = strTempShow & "Hide Menu: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Hide Menu: OFF" & vbNewLine
        End If
        If boolHideTopPanel = True Then
            strTempShow = strTempShow & "Hide Top Panel: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Hide Top Panel: OFF" & vbNewLine
        End If
        If boolHideBottomPanel = True Then
            strTempShow = strTempShow & "Hide Bottom Panel: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Hide Bottom Panel: OFF" & vbNewLine
        End If
        If boolHideBottomBar = True Then
            strTempShow = strTempShow & "Hide Bottom Bar: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Hide Bottom Bar: OFF" & vbNewLine
        End If
        ' The font lines are skipped while no font has been chosen. The font's string form goes
        ' through StringFont before display, and the colour uses the Color's own ToString.
        If IsNothing(fntFont) = False Then
            strTempShow = strTempShow & "Font Style: " & StringFont(fntFont.ToString) & vbNewLine
            strTempShow = strTempShow & "Font Color: " & clrForeColor.ToString() & vbNewLine
        End If


        If boolStopPlaybackOnError = True Then
            strTempShow = strTempShow & "Stop Playback on Error: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Stop Playback on Error: OFF" & vbNewLine
        End If
        If boolEventLoggingEnabled = True Then
            strTempShow = strTempShow & "Event Logging: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Event Logging: OFF" & vbNewLine
        End If

        ' The finished block replaces the options box's contents through SetText_rtxtOptionsMain.
        SetText_rtxtOptionsMain(strTempShow)
    End Sub
    ''' <summary>
    ''' Builds the hotkey summary. For each enabled hotkey, the line joins its modifier combo box
    ''' text and its key label text with " + ". A disabled hotkey gets a single "Disabled" line with
    ''' no key details.
    ''' </summary>
    Private Sub TABHotkeysShow()
        Dim strTempShow As String = "Active Hotkey Settings:" & vbNewLine & vbNewLine
        ' The key text is read live from the tab's controls rather than from stored values, so the
        ' summary shows whatever those controls hold at the time of the call.
        If boolHotkey_MouseCapture_Enabled = True Then
            strTempShow = strTempShow & "Mouse Capture Enabled: " & cmbHKMouse.Text.ToString & " + " & lblMouseCapture_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Mouse Capture Disabled" & vbNewLine
        End If
        If boolHotkey_RecordMacro_Enabled = True Then
            strTempShow = strTempShow & "Record Macro Enabled: " & cmbHkRecord.Text.ToString & " + " & lblRecordMacro_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Record Macro Disabled" & vbNewLine
        End If
        If boolHotkey_StopMacro_Enabled = True Then
            strTempShow = strTempShow & "Stop Recording Macro Enabled: " & cmbHkStop.Text.ToString & " + " & lblStopMacro_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Stop Recording Macro Disabled" & vbNewLine
        End If
        If boolHotkey_ClearMacro_Enabled = True Then
            strTempShow = strTempShow & "Clear Macro Enabled: " & cmbHkClear.Text.ToString & " + " & lblClearMacro_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Clear Macro Disabled" & vbNewLine
        End If
        If boolHotkey_PauseMacro_Enabled = True Then
            strTempShow = strTempShow & "Pause Macro Enabled: " & cmbHkPause.Text.ToString & " + " & lblPauseMacro_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Pause Macro Disabled" & vbNewLine
        End If
        If boolHotkey_PlayMacro_Enabled = True Then
            strTempShow = strTempShow & "Play Macro Enabled: " & cmbHkPlay.Text.ToString & " + " & lblPlayMacro_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Play Macro Disabled" & vbNewLine
        End If
        If boolHotkey_StopPlayback_Enabled = True Then
            strTempShow = strTempShow & "Stop Playback Enabled: " & cmbHkStopPlay.Text.ToString & " + " & lblStopPlayMacro_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Stop Playback Disabled" & vbNewLine
        End If
        If boolHotKey_PlaybackUp_Enabled = True Then
            strTempShow = strTempShow & "Playback Faster Enabled: " & cmbHKPlayBackUp.Text.ToString & " + " & lblPlayBackUp_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Playback Faster Disabled" & vbNewLine
        End If
        If boolHotkey_PlaybackDown_Enabled = True Then
            strTempShow = strTempShow & "Playback Slower Enabled: " & cmbHKPlayBackDown.Text.ToString & " + " & lblPlayBackDown_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Playback Slower Disabled" & vbNewLine
        End If
        If boolHotKey_MasterKill_Enabled = True Then
            strTempShow = strTempShow & "Master Kill Enabled: " & cmbHkMasterKill.Text.ToString & " + " & lblMasterKill_Keys.Text & vbNewLine
        Else
            strTempShow = strTempShow & "Master Kill Disabled" & vbNewLine
        End If
        ' The last line is fixed text, not read from settings, and has no trailing newline.
        strTempShow = strTempShow & "Recover from task tray: CTRL+ALT + UP ARROW"
        SetText_rtxtOptionsHotkeys(strTempShow)
    End Sub
    ''' <summary>
    ''' Builds the recording-options summary. Some entries add a detail line only in one state of
    ''' their flag.
    ''' </summary>
    Private Sub TABRecordShow()
        Dim strTempShow As String = "Active recording options: " & vbNewLine & vbNewLine

        ' These capture flags are stored as "Disable" settings, so a True value is reported as
        ' OFF.
        If boolDisableMouseClickCapture = True Then
            strTempShow = strTempShow & "Mouse click Capture: OFF" & vbNewLine
        Else
            strTempShow = strTempShow & "Mouse click capture: ON" & vbNewLine
        End If

        If boolDisableDragandDrop = True Then
            strTempShow = strTempShow & "Drag and drop: OFF" & vbNewLine
        Else
            strTempShow = strTempShow & "Drag and drop: ON" & vbNewLine
        End If

        If boolDisableKeyboardCapture = True Then
            strTempShow = strTempShow & "Keyboard capture: OFF" & vbNewLine
        Else
            strTempShow = strTempShow & "Keyboard capture: ON" & vbNewLine
        End If

        ' The key sensitivity value (intSleepLClick) is only listed when duplicate keys are
        ' allowed, that is, when boolDisableKeyDuplicates is False.
        If boolDisableKeyDuplicates = True Then
            strTempShow = strTempShow & "Disable key duplicates: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Disable key duplicates: OFF" & vbNewLine
            strTempShow = strTempShow & "Key sensitivity value: " & intSleepLClick & vbNewLine
        End If

        If boolEnableKeyDown = True Then
            strTempShow = strTempShow & "Enable Key Down: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Enable Key Down: OFF" & vbNewLine
        End If
        ' The capture ratio line appears only while control mouse capture is on.
        If boolControlMouseCapture = True Then
            strTempShow = strTempShow & "Control mouse capture: ON" & vbNewLine
            strTempShow = strTempShow & "Mouse capture ratio: " & intMouseCaptureRatio & vbNewLine
        Else
            strTempShow = strTempShow & "Control mouse capture: OFF" & vbNewLine
        End If
        ' The file path and the append state are only listed when recording to file is on;
        ' otherwise a single OFF line stands for all three.
        If boolRecordtoFile = True Then
            strTempShow = strTempShow & "Record to file: ON" & vbNewLine
            strTempShow = strTempShow & "Record to file path: " & strRecordtoFile_FilePath & vbNewLine
            If boolRecordtoFile_append = True Then
                strTempShow = strTempShow & "Append: ON" & vbNewLine
            Else
                strTempShow = strTempShow & "Append: OFF" & vbNewLine
            End If
        Else
            strTempShow = strTempShow & "Record to file: OFF" & vbNewLine
        End If
        If boolMultiKeyON = True Then
            strTempShow = strTempShow & "Multi-key: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Multi-key: OFF" & vbNewLine
        End If
        ' The delimiter comes last, with no trailing newline. An empty strDelim leaves the line as
        ' just "Delimiter: ".
        strTempShow = strTempShow & "Delimiter: " & strDelim

        SetText_rtxtRecordOptions(strTempShow)
    End Sub
    ''' <summary>
    ''' Builds the summary of the four registry and ini cleanup flags, one ON/OFF line each, in a
    ''' fixed order.
    ''' </summary>
    Private Sub TABUninstallShow()
        Dim strTempShow As String = "Active uninstall options: " & vbNewLine & vbNewLine
        If boolDeleteRegOnExit = True Then
            strTempShow = strTempShow & "Delete registry on exit: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Delete registry on exit: OFF" & vbNewLine
        End If
        If boolNeverWritetoRegistry = True Then
            strTempShow = strTempShow & "Never write to registry: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Never write to registry: OFF" & vbNewLine
        End If
        If boolNeverWritetoIni = True Then
            strTempShow = strTempShow & "Never write to ini: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Never write to ini: OFF" & vbNewLine
        End If
        If boolDeleteIniOnExit = True Then
            strTempShow = strTempShow & "Delete ini on exit: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Delete ini on exit: OFF" & vbNewLine
        End If
        SetText_rtxtOptionsUninstallInfo(strTempShow)
    End Sub
    ''' <summary>
    ''' Starts rendering the macro list on the background worker rather than building the text here.
    ''' The whole step is skipped while the worker is still busy. Calling RunWorkerAsync on a busy
    ''' BackgroundWorker throws InvalidOperationException, so this check also keeps rapid repeat
    ''' calls from failing.
    ''' </summary>
    Private Sub TABMacroShow()
        'this one needs to conserve its character limit due to its larger size
        'so instead of loading the whole listbox again, I think I'll thread it.

        Try
            If BWMacro.IsBusy = False Then
                ' The progress bar runs from 1 up to the item count plus one. For example, a macro
                ' of 10 lines gives Maximum 11 and starting Value 1, so even an empty macro has a
                ' valid range.
                PBOptionsMacro.Maximum = Main.lstClick_Left.Items.Count + 1
                PBOptionsMacro.Value = 1
                ' ReDim to Count gives Count + 1 slots, and CopyTo fills indices 0 to Count - 1,
                ' so the last slot stays Nothing. The array is filled here on the calling thread,
                ' and later changes to the list box's item collection do not change which items it
                ' holds.
                ReDim strArr(Main.lstClick_Left.Items.Count)
                Main.lstClick_Left.Items.CopyTo(strArr, 0)
                ' The macro box is cleared and the progress bar is shown before the worker starts,
                ' so the user sees an empty box filling up rather than the old text.
                rtxtOptionsMacro.Clear()

                PBOptionsMacro.Enabled = True
                PBOptionsMacro.Visible = True
                BWMacro.RunWorkerAsync()
            End If

        Catch ex As Exception

        End Try
        Exit Sub
    End Sub
    ''' <summary>
    ''' Builds the variables summary. With boolFromTerminal True, the text plus a trailing newline
    ''' is returned and the tab is not touched. Otherwise the text goes to the variables box, and
    ''' the unassigned strTermValue is returned, which for a String local is Nothing.
    ''' </summary>
    Public Function TABVariablesShow(Optional boolFromTerminal As Boolean = False) As String
        Dim strTermValue As String
        Dim strTempShow As String = "Variables: " & vbNewLine & vbNewLine
        If boolClearVariablesonPlayback = True Then
            strTempShow = strTempShow & "Clear variables on playback: ON" & vbNewLine
        Else
            strTempShow = strTempShow & "Clear variables on playback: OFF" & vbNewLine
        End If
        If boolEnableVariableSaves = True Then
            strTempShow = strTempShow & "Enable variable saves: ON" & vbNewLine & vbNewLine
        Else
            strTempShow = strTempShow & "Enable variable saves: OFF" & vbNewLine & vbNewLine
        End If
        Dim strVariables As String = ""
        ' Slot 0 of strMyBoolean is listed as "%BOOLEAN%" and only when it is not empty. It is
        ' collected into strVariables here and printed later, under the internal values heading.
        If strMyBoolean(0) <> "" Then
            Dim strTempString As String = "%BOOLEAN%" & ": "
            strTempString = strTempString & strMyBoolean(0)
            strVariables = strVariables & strTempString & vbNewLine
        End If
        ' The remaining slots are named by their index. For example, strMyBoolean(3) = "True"
        ' gives "%BOOLEAN3%: True". Only slots that are Nothing are skipped, so a slot holding an
        ' empty string still prints its name.
        For I As Integer = 1 To strMyBoolean.Count - 1
            Dim strTempString As String = "%BOOLEAN" & I & "%" & ": "
            If IsNothing(strMyBoolean(I)) = True Then

            Else
                strTempString = strTempString & strMyBoolean(I)
                strVariables = strVariables & strTempString & vbNewLine
            End If
        Next

        strTempShow = strTempShow & "Current Variable Values: " & vbNewLine & vbNewLine
        ' The string, integer and decimal lists are read at indices 0 to 4 without a bounds check,
        ' so each of these arrays must have at least five elements, or an IndexOutOfRangeException
        ' ends the method.
        strTempShow = strTempShow & "%STRING%: " & strMyVariable1(0) & vbNewLine
        strTempShow = strTempShow & "%STRING1%: " & strMyVariable1(1) & vbNewLine
        strTempShow = strTempShow & "%STRING2%: " & strMyVariable1(2) & vbNewLine
        strTempShow = strTempShow & "%STRING3%: " & strMyVariable1(3) & vbNewLine
        strTempShow = strTempShow & "%STRING4%: " & strMyVariable1(4) & vbNewLine
        strTempShow = strTempShow & "%INTEGER%: " & intMyVariable1(0) & vbNewLine
        strTempShow = strTempShow & "%INTEGER1%: " & intMyVariable1(1) & vbNewLine
        strTempShow = strTempShow & "%INTEGER2%: " & intMyVariable1(2) & vbNewLine
        strTempShow = strTempShow & "%INTEGER3%: " & intMyVariable1(3) & vbNewLine
        strTempShow = strTempShow & "%INTEGER4%: " & intMyVariable1(4) & vbNewLine
        strTempShow = strTempShow & "%DECIMAL%: " & decMyDecimal(0) & vbNewLine
        strTempShow = strTempShow & "%DECIMAL1%: " & decMyDecimal(1) & vbNewLine
        strTempShow = strTempShow & "%DECIMAL2%: " & decMyDecimal(2) & vbNewLine
        strTempShow = strTempShow & "%DECIMAL3%: " & decMyDecimal(3) & vbNewLine
        strTempShow = strTempShow & "%DECIMAL4%: " & decMyDecimal(4) & vbNewLine & vbNewLine
        strTempShow = strTempShow & "Internal Variable Values: " & vbNewLine & vbNewLine

        ' The boolean lines collected above go first under the internal heading, then the date
        ' values.
        If strVariables <> "" Then
            strTempShow = strTempShow & strVariables
        End If
        strTempShow = strTempShow & "%DATE%:" & strMyDate & vbNewLine
        ' %DATE_Y% reads the year straight from the local clock. Most of the other date tokens are
        ' resolved by passing the token to Main.Condition_ConvertVariables with an empty second
        ' argument, so they show what macro playback would substitute.
        strTempShow = strTempShow & "%DATE_Y%:" & My.Computer.Clock.LocalTime.Year & vbNewLine
        strTempShow = strTempShow & "%DATE_YYYY%:" & Main.Condition_ConvertVariables("%DATE_YYYY%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_YEAR%:" & Main.Condition_ConvertVariables("%DATE_YEAR%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_M%:" & Main.Condition_ConvertVariables("%DATE_M%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_MM%:" & Main.Condition_ConvertVariables("%DATE_MM%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_MMM%:" & Main.Condition_ConvertVariables("%DATE_MMM%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_MMMM%:" & Main.Condition_ConvertVariables("%DATE_MMMM%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_MONTH%:" & Main.Condition_ConvertVariables("%DATE_MONTH%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_D%:" & Main.Condition_ConvertVariables("%DATE_D%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_DD%:" & Main.Condition_ConvertVariables("%DATE_DD%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_DDD%:" & Main.Condition_ConvertVariables("%DATE_DDD%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_DDDD%:" & Main.Condition_ConvertVariables("%DATE_DDDD%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_MMMM%:" & Main.Condition_ConvertVariables("%DATE_MMMM%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_WEEKDAY%:" & Main.Condition_ConvertVariables("%DATE_WEEKDAY%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_WEEKOFMONTH%:" & Main.Condition_ConvertVariables("%DATE_WEEKOFMONTH%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_WEEKOFYEAR%:" & Main.Condition_ConvertVariables("%DATE_WEEKOFYEAR%", "") & vbNewLine
        strTempShow = strTempShow & "%DATE_QUARTER%:" & Main.Condition_ConvertVariables("%DATE_QUARTER%", "") & vbNewLine & vbNewLine

        ' The macro time is taken from Main's click-time label. If the label text begins with
        ' "LBL" in any letter case, it is treated as unset and shown as empty.
        Dim strPBTimeClick As String = Main.lblClickTime.Text
        If strPBTimeClick.ToUpper.StartsWith("LBL") = True Then
            strPBTimeClick = ""
        End If

        strTempShow = strTempShow & "%TIME%:" & strMyTime & vbNewLine
        ' Each time part reads the local clock again, so the millisecond, second, minute and hour
        ' values come from slightly different moments.
        strTempShow = strTempShow & "%TIME_MS%:" & My.Computer.Clock.LocalTime.Millisecond & vbNewLine
        strTempShow = strTempShow & "%TIME_S%:" & My.Computer.Clock.LocalTime.Second & vbNewLine
        strTempShow = strTempShow & "%TIME_M%:" & My.Computer.Clock.LocalTime.Minute & vbNewLine
        strTempShow = strTempShow & "%TIME_H%:" & My.Computer.Clock.LocalTime.Hour & vbNewLine
        strTempShow = strTempShow & "%TIME_MACRO%:" & strPBTimeClick & vbNewLine
        strTempShow = strTempShow & "%TIME_MACRO_H%:" & Main.Condition_ConvertVariables("%TIME_MACRO_H%", "") & vbNewLine
        strTempShow = strTempShow & "%TIME_MACRO_M%:" & Main.Condition_ConvertVariables("%TIME_MACRO_M%", "") & vbNewLine
        strTempShow = strTempShow & "%TIME_MACRO_S%:" & Main.Condition_ConvertVariables("%TIME_MACRO_S%", "") & vbNewLine
        strTempShow = strTempShow & "%TIME_MACRO_MS%:" & Main.Condition_ConvertVariables("%TIME_MACRO_MS%", "") & vbNewLine
        strTempShow = strTempShow & "%RETURN%:" & intReturn & vbNewLine
        strTempShow = strTempShow & "%HASH%:" & strHashCurrentValue & vbNewLine
        strTempShow = strTempShow & "%REMOTE%:" & strRemoteReceivedString & vbNewLine
        strTempShow = strTempShow & "%LASTLOG%:" & strLastLog & vbNewLine
        strTempShow = strTempShow & "%LASTLOGEVENT%:" & strLastLogEvent & vbNewLine
        strTempShow = strTempShow & "%MOUSE_X%:" & Main.Condition_ConvertVariables("%MOUSE_X%", "") & vbNewLine
        strTempShow = strTempShow & "%MOUSE_Y%:" & Main.Condition_ConvertVariables("%MOUSE_Y%", "") & vbNewLine & vbNewLine
        ' The loop and file values are also resolved through Main.Condition_ConvertVariables, so
        ' they show the values current at the time of the call.
        strTempShow = strTempShow & "For Loop Variable Value: " & vbNewLine & vbNewLine
        strTempShow = strTempShow & "%I%:" & Main.Condition_ConvertVariables("%I%", "") & vbNewLine
        strTempShow = strTempShow & "%LINE%:" & Main.Condition_ConvertVariables("%LINE%", "") & vbNewLine
        strTempShow = strTempShow & "%FILE%:" & Main.Condition_ConvertVariables("%FILE%", "") & vbNewLine
        strTempShow = strTempShow & "%FILE.NAME%:" & Main.Condition_ConvertVariables("%FILE.NAME%", "") & vbNewLine
        strTempShow = strTempShow & "%FILE.EXT%:" & Main.Condition_ConvertVariables("%FILE.EXT%", "") & vbNewLine
        strTempShow = strTempShow & "%FILE.PATHROOT%:" & Main.Condition_ConvertVariables("%FILE.PATHROOT%", "") & vbNewLine
        strTempShow = strTempShow & "%FILE.PATH%:" & Main.Condition_ConvertVariables("%FILE.PATH%", "") & vbNewLine
        strTempShow = strTempShow & "%FILE.ACCESSTIME%:" & Main.Condition_ConvertVariables("%FILE.ACCESSTIME%", "") & vbNewLine
        strTempShow = strTempShow & "%FILE.WRITETIME%:" & Main.Condition_ConvertVariables("%FILE.WRITETIME%", "") & vbNewLine
        strTempShow = strTempShow & "%FILE.CREATIONTIME%:" & Main.Condition_ConvertVariables("%FILE.CREATIONTIME%", "") & vbNewLine & vbNewLine

        ' The ENV values come from the stored strENV_ fields, not from a fresh environment lookup.
        ' %ENV_PATH% is last and has no newline of its own; the terminal branch adds one.
        strTempShow = strTempShow & "ENV (Environment) Variable Values: " & vbNewLine & vbNewLine
        strTempShow = strTempShow & "%ENV_SYSTEMDRIVE%: " & strENV_Systemdrive & vbNewLine
        strTempShow = strTempShow & "%ENV_USERPROFILE%: " & strENV_Userprofile & vbNewLine
        strTempShow = strTempShow & "%ENV_LOGONSERVER%: " & strENV_Logonserver & vbNewLine
        strTempShow = strTempShow & "%ENV_TEMP%: " & strENV_temp & vbNewLine
        strTempShow = strTempShow & "%ENV_USERNAME%: " & strENV_Username & vbNewLine
        strTempShow = strTempShow & "%ENV_SYSTEMROOT%: " & strENV_systemroot & vbNewLine
        strTempShow = strTempShow & "%ENV_ONEDRIVE%: " & strENV_Onedrive & vbNewLine
        strTempShow = strTempShow & "%ENV_HOMEPATH%: " & strENV_Homepath & vbNewLine
        strTempShow = strTempShow & "%ENV_COMPUTERNAME%: " & strENV_Computername & vbNewLine
        strTempShow = strTempShow & "%ENV_WINDIR%: " & strENV_Windir & vbNewLine
        strTempShow = strTempShow & "%ENV_PROGRAMFILES%: " & strENV_programfiles & vbNewLine
        strTempShow = strTempShow & "%ENV_COMSPEC%: " & strENV_Comspec & vbNewLine
        strTempShow = strTempShow & "%ENV_USERDOMAIN%: " & strENV_Userdomain & vbNewLine
        strTempShow = strTempShow & "%ENV_LOCALAPPDATA%: " & strENV_localappdata & vbNewLine
        strTempShow = strTempShow & "%ENV_APPDATA%: " & strENV_appdata & vbNewLine
        strTempShow = strTempShow & "%ENV_PUBLIC%: " & strENV_public & vbNewLine
        strTempShow = strTempShow & "%ENV_PATH%: " & strENV_Path
        If boolFromTerminal = True Then
            strTermValue = strTempShow & vbNewLine

        Else
            SetText_rtxtOptionsVariables(strTempShow)
        End If

        Return strTermValue
    End Function
    ''' <summary>
    ''' Builds the sound-notification summary. For each of the three events, an enabled sound adds
    ''' the selected sound's stored value on a second line. A blank line follows each event's entry
    ''' in both states.
    ''' </summary>
    Private Sub TABSoundsShow()
        Dim strTempShow As String = "Sound Options: " & vbNewLine & vbNewLine
        If boolEnableSoundSuccess = True Then
            strTempShow = strTempShow & "Sound notification after successful: ON" & vbNewLine
            strTempShow = strTempShow & "Selected sound: " & strSoundSuccess & vbNewLine & vbNewLine
        Else
            strTempShow = strTempShow & "Sound notification after successful playback: OFF" & vbNewLine & vbNewLine
        End If
        If boolEnableSoundFail = True Then
            strTempShow = strTempShow & "Sound notification on playback error: ON" & vbNewLine
            strTempShow = strTempShow & "Selected sound: " & strSoundFail & vbNewLine & vbNewLine
        Else
            strTempShow = strTempShow & "Sound notification on playback error: OFF" & vbNewLine & vbNewLine
        End If
        If boolEnableSoundError = True Then
            strTempShow = strTempShow & "Sound notification on every playback error: ON" & vbNewLine
            strTempShow = strTempShow & "Selected sound: " & strSoundError & vbNewLine & vbNewLine
        Else
            strTempShow = strTempShow & "Sound notification on every playback error: OFF" & vbNewLine & vbNewLine
        End If

        ' The finished block replaces the sounds box's contents through SetText_rtxtOptionsSounds.
        SetText_rtxtOptionsSounds(strTempShow)
    End Sub

End Class
