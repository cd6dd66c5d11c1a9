' Copies the program's global settings into the Main and Settings form controls, so the UI shows
' the values that are currently in effect. A single routine runs top to bottom. It logs that it
' has started, forces a few options off in the free version, and mirrors each flag onto its
' checkbox or radio button. It then shows the hotkey choices, settles on a delimiter, and restores
' pending quick-launch and macro-queue row positions before reloading those lists. It finishes by
' applying the sound, font, background, hotkey and tray-icon settings. It also writes some globals
' back, so it is more than a view refresh.
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Math
Imports Microsoft.Win32
Imports MiniMouseMacro.MainMenu.BuildHelp
Imports MiniMouseMacro.GlobalVariables
Imports MiniMouseMacro.Control_Functions
Imports Tesseract

Imports System.Runtime.InteropServices.ComTypes
Imports MiniMouseMacro.Macro_Functions

Partial Module Module1
    ''' <summary>
    ''' Reads only globals that must already hold their loaded values. Each If/Else block sets the
    ''' control explicitly in both branches, so calling it again after a settings change brings the
    ''' UI back in line. The exceptions are a few blocks noted below that only touch one side.
    ''' </summary>
    Sub LoadActiveSettingResults()
        EventArrayAdd("1|evt|Loading settings - applying live settings to MMM|evt|2", "info")
        ' Free-version overrides are applied before any control is set, so the four checkboxes
        ' below always show unchecked in that edition. Resetting strDelim to " | " here also means
        ' the delimiter block further down always selects the pipe radio button.
        If boolIsFreeVersion = True Then
            boolAutoOnPlay = False
            boolAutoOnRecord = False
            boolDisableTrayIcon = False
            boolExitAfterMacro = False
            strDelim = " | "
        End If
        ' The on-top flag drives two checkboxes, one on each form, so both forms agree whichever
        ' one the user later changes.
        If boolOnTopEnabled = True Then
            Main.chkOnTop.CheckState = CheckState.Checked
            Settings.chkOnTopEnabled.CheckState = CheckState.Checked
        Else
            Main.chkOnTop.CheckState = CheckState.Unchecked
            Settings.chkOnTopEnabled.CheckState = CheckState.Unchecked
        End If
        If boolStopPlaybackOnError = True Then
            Settings.chkStopPlaybackOnError.CheckState = CheckState.Checked
        Else
            Settings.chkStopPlaybackOnError.CheckState = CheckState.Unchecked
        End If
        If boolLoadLastSavedMacro = True Then
            Settings.chkLoadLastSavedMacro.CheckState = CheckState.Checked
        Else
            Settings.chkLoadLastSavedMacro.CheckState = CheckState.Unchecked
        End If

        If boolMinimizeToSystemTrayGlobal = True Then
            Main.MinimiseToTrayToolStripMenuItem.CheckState = CheckState.Checked
        Else
            Main.MinimiseToTrayToolStripMenuItem.CheckState = CheckState.Unchecked
        End If

        ' Hiding the Main checkbox does not change its checked state; that was already set from
        ' boolOnTopEnabled above.
        If boolOnTopCheckBoxRemoved = True Then
            Main.chkOnTop.Visible = False
            Settings.chkOnTopRemoved.CheckState = CheckState.Checked
        Else
            Main.chkOnTop.Visible = True
            Settings.chkOnTopRemoved.CheckState = CheckState.Unchecked
        End If
        If boolDisableMousePlayback = True Then
            Settings.chkDisableMousePlayback.CheckState = CheckState.Checked
        Else
            Settings.chkDisableMousePlayback.CheckState = CheckState.Unchecked
        End If
        ' With duplicate keys disabled, the left-click sensitivity label and trackbar are greyed
        ' out, since the trackbar only applies when duplicates are allowed.
        If boolDisableKeyDuplicates = True Then
            Settings.chkDisableKeyDuplicates.CheckState = CheckState.Checked
            Settings.lblLClickTrackSensitivity.Enabled = False
            Settings.TrackbarLClickSensitivity.Enabled = False
        Else
            Settings.chkDisableKeyDuplicates.CheckState = CheckState.Unchecked
            Settings.lblLClickTrackSensitivity.Enabled = True
            Settings.TrackbarLClickSensitivity.Enabled = True
        End If
        ' Key-down capture forces the duplicates checkbox to show checked and locks it. Only the
        ' checkbox changes here; the boolDisableKeyDuplicates global itself is left as loaded.
        If boolEnableKeyDown = True Then
            Settings.chkDisableKeyDuplicates.CheckState = CheckState.Checked
            Settings.chkEnableKeyDownCapture.CheckState = CheckState.Checked
            Settings.lblLClickTrackSensitivity.Enabled = False
            Settings.TrackbarLClickSensitivity.Enabled = False
            Settings.chkDisableKeyDuplicates.Enabled = False
        Else
            Settings.chkDisableKeyDuplicates.Enabled = True
            Settings.lblLClickTrackSensitivity.Enabled = True
            Settings.TrackbarLClickSensitivity.Enabled = True
        End If

        ' The capture-ratio label and trackbar are usable only while mouse capture control is on.
        If boolControlMouseCapture = True Then
            Settings.chkControlMouseCapture.CheckState = CheckState.Checked
            Settings.lblMouseCaptureRatio.Enabled = True
            Settings.TrackBarMouseCaptureRatio.Enabled = True
        Else
            Settings.chkControlMouseCapture.CheckState = CheckState.Unchecked
            Settings.lblMouseCaptureRatio.Enabled = False
            Settings.TrackBarMouseCaptureRatio.Enabled = False
        End If
        If boolEnableVariableSaves = True Then
            Settings.chkEnableVariableSaves.CheckState = CheckState.Checked
        Else
            Settings.chkEnableVariableSaves.CheckState = CheckState.Unchecked
        End If
        If boolClearVariablesonPlayback = True Then
            Settings.chkClearVariablesonPlayback.CheckState = CheckState.Checked
        Else
            Settings.chkClearVariablesonPlayback.CheckState = CheckState.Unchecked
        End If
        If boolExitAfterMacro = True Then
            Settings.chkExitAfterMacroEnds.CheckState = CheckState.Checked
        Else
            Settings.chkExitAfterMacroEnds.CheckState = CheckState.Unchecked
        End If
        If boolDisableTaskTrayBaloonNotification = True Then
            Settings.chkDisableTaskTrayBaloonNotification.CheckState = CheckState.Checked
        Else
            settings.chkDisableTaskTrayBaloonNotification.CheckState = CheckState.Unchecked
        End If
        If boolDisableTrayIcon = True Then
            Settings.chkDisableTaskTrayIcon.CheckState = CheckState.Checked
        Else
            Settings.chkDisableTaskTrayIcon.CheckState = CheckState.Unchecked
        End If
        If boolRunatSystemStartup = True Then
            Settings.chkRunAtStartup.CheckState = CheckState.Checked
        Else
            Settings.chkRunAtStartup.CheckState = CheckState.Unchecked
        End If
        If boolStartMinimized = True Then
            Settings.chkStartMinimized.CheckState = CheckState.Checked
        Else
            Settings.chkStartMinimized.CheckState = CheckState.Unchecked
        End If
        If boolAutoOnPlay = True Then
            Settings.chkOptionsAutoOnPlay.CheckState = CheckState.Checked
        Else
            Settings.chkOptionsAutoOnPlay.CheckState = CheckState.Unchecked
        End If
        If boolAutoOnRecord = True Then
            Settings.chkOptionsAutoOnRecord.CheckState = CheckState.Checked
        Else
            Settings.chkOptionsAutoOnRecord.CheckState = CheckState.Unchecked
        End If
        If boolRelistOnPlay = True Then
            Settings.chkAutoRelistOnPlay.CheckState = CheckState.Checked
        Else
            Settings.chkAutoRelistOnPlay.CheckState = CheckState.Unchecked
        End If
        If boolmmmfileassociation = True Then
            Settings.chkmmmacrofileassociation.CheckState = CheckState.Checked
        Else
            Settings.chkmmmacrofileassociation.CheckState = CheckState.Unchecked
        End If
        ' The two file-association radio buttons are set from separate flags, each in its own
        ' block.
        If boolRunMacroonOpen = True Then
            Settings.radFileAss_Run.Checked = True
        Else
            Settings.radFileAss_Run.Checked = False
        End If
        If boolEditMacroonOpen = True Then
            Settings.radFileAss_Open.Checked = True
        Else
            Settings.radFileAss_Open.Checked = False
        End If

        If boolHideMenu = True Then
            Settings.chkHideMenu.CheckState = CheckState.Checked
        Else
            Settings.chkHideMenu.CheckState = CheckState.Unchecked
        End If
        If boolHideTopPanel = True Then
            Settings.chkHideTopPanel.CheckState = CheckState.Checked
        Else
            Settings.chkHideTopPanel.CheckState = CheckState.Unchecked
        End If
        If boolHideBottomPanel = True Then
            Settings.chkHideBottomPanel.CheckState = CheckState.Checked
        Else
            Settings.chkHideBottomPanel.CheckState = CheckState.Unchecked
        End If
        If boolHideBottomBar = True Then
            Settings.chkHideBottomBar.CheckState = CheckState.Checked
        Else
            Settings.chkHideBottomBar.CheckState = CheckState.Unchecked
        End If
        If boolSaveSizeonExit = True Then
            Settings.chkSaveSizeonExit.CheckState = CheckState.Checked
        Else
            Settings.chkSaveSizeonExit.CheckState = CheckState.Unchecked
        End If
        If boolShowVersion = True Then
            Settings.chkShowVersion.CheckState = CheckState.Checked
        Else
            Settings.chkShowVersion.CheckState = CheckState.Unchecked
        End If
        ' The checkbox is checked when boolEventLoggingEnabled is true. The same flag picks the
        ' on/off toggle image further down, so the two always match.
        If boolEventLoggingEnabled = True Then
            Settings.chkDisableEventLogging.CheckState = CheckState.Checked
        Else
            Settings.chkDisableEventLogging.CheckState = CheckState.Unchecked
        End If
        ' Only the true branch makes the file label visible and fills it. When recording to file
        ' is off, the label keeps whatever visibility and text it already had.
        If boolRecordtoFile = True Then
            Settings.chkRecordtoFile.CheckState = CheckState.Checked

            Settings.lblRecordtoFile.Visible = True
            ' The path is cut to its first 55 characters before the file name is taken. For a long
            ' path, the label shows the leading part of the last name that survives the cut, plus
            ' "...". If the cut lands just after a backslash, GetFileName returns an empty string
            ' and the label reads only "...". The path must not be Nothing here, or .Length
            ' throws.
            If strRecordtoFile_FilePath.Length > 55 Then
                Settings.lblRecordtoFile.Text = Path.GetFileName(strRecordtoFile_FilePath.Remove(55)) & "..."
            Else
                Settings.lblRecordtoFile.Text = Path.GetFileName(strRecordtoFile_FilePath)
            End If
        Else
            Settings.chkRecordtoFile.CheckState = CheckState.Unchecked
        End If
        If boolRecordtoFile_append = True Then
            Settings.chkAppend.CheckState = CheckState.Checked
        Else
            Settings.chkAppend.CheckState = CheckState.Unchecked
        End If
        ' Each stored index must be -1 or within the combo box's item count; otherwise the
        ' SelectedIndex assignment throws ArgumentOutOfRangeException.
        Settings.cmbHKMouse.SelectedIndex = intHKMouse_cmb
        Settings.cmbHkRecord.SelectedIndex = intHKRecord_cmb
        Settings.cmbHkStop.SelectedIndex = intHKStop_cmb
        Settings.cmbHkStopPlay.SelectedIndex = intHKStopPlay_cmb
        Settings.cmbHkClear.SelectedIndex = intHKClear_cmb
        Settings.cmbHkPause.SelectedIndex = intHKPause_cmb
        Settings.cmbHkPlay.SelectedIndex = intHKPlay_cmb
        Settings.cmbHkMasterKill.SelectedIndex = intHKMasterKill_cmb
        Settings.cmbHKPlayBackUp.SelectedIndex = intHKPlaybackUp_cmb
        Settings.cmbHKPlayBackDown.SelectedIndex = intHKPlaybackDown_cmb
        ' The key labels show each hotkey value's ToString text, next to the combo boxes set
        ' above.
        Settings.lblMouseCapture_Keys.Text = keyHotKey_Mouse.ToString
        Settings.lblRecordMacro_Keys.Text = keyHotKey_Record.ToString
        Settings.lblStopMacro_Keys.Text = keyHotKey_stop.ToString
        Settings.lblClearMacro_Keys.Text = keyHotKey_clear.ToString
        Settings.lblPauseMacro_Keys.Text = keyHotKey_pause.ToString
        Settings.lblPlayMacro_Keys.Text = keyHotKey_Play.ToString
        Settings.lblStopPlayMacro_Keys.Text = keyHotKey_StopPlay.ToString
        Settings.lblMasterKill_Keys.Text = keyHotKey_MasterKill.ToString
        Settings.lblPlayBackUp_Keys.Text = keyHotKey_PlaybackUp.ToString
        Settings.lblPlayBackDown_Keys.Text = keyHotKey_PlaybackDown.ToString

        If boolDisableMouseClickCapture = True Then
            Settings.chkDisableMouseCapture.CheckState = CheckState.Checked
        Else
            Settings.chkDisableMouseCapture.CheckState = CheckState.Unchecked
        End If
        If boolDisableKeyboardCapture = True Then
            Settings.chkDisableKeyCapture.CheckState = CheckState.Checked
        Else
            Settings.chkDisableKeyCapture.CheckState = CheckState.Unchecked
        End If
        If boolDisableDragandDrop = True Then
            Settings.chkDisableDragAndDrop.CheckState = CheckState.Checked
        Else
            Settings.chkDisableDragAndDrop.CheckState = CheckState.Unchecked
        End If
        ' Multi-key mode disables all nine modifier checkboxes and sets every ignore flag to true.
        ' The blocks that follow therefore show all of them unchecked, and the global flags stay
        ' true after this routine returns. With multi-key off, the flags keep their loaded values.
        If boolMultiKeyON = True Then
            Settings.radOptionsMultikeyOn.Checked = True

            Settings.chkOptionsCapShift.Enabled = False
            Settings.chkOptionsCapLShift.Enabled = False
            Settings.chkOptionsCapRShift.Enabled = False
            Settings.chkOptionsCapCtrl.Enabled = False
            Settings.chkOptionsCapLCtrl.Enabled = False
            Settings.chkOptionsCapRCtrl.Enabled = False
            Settings.chkOptionsCapAlt.Enabled = False
            Settings.chkOptionsCapLAlt.Enabled = False
            Settings.chkOptionsCapRAlt.Enabled = False
            boolIgnore_Shift = True
            boolIgnore_ShiftL = True
            boolIgnore_shiftR = True
            boolIgnore_Ctrl = True
            boolIgnore_CtrlL = True
            boolIgnore_CtrlR = True
            boolIgnore_Alt = True
            boolIgnore_AltL = True
            boolIgnore_AltR = True
        Else
            Settings.radOptionsMultikeyOff.Checked = True
        End If
        ' The mapping is inverted here: a checked box means the modifier is captured, so it is
        ' checked only when the matching ignore flag is false.
        If boolIgnore_Shift = True Then
            Settings.chkOptionsCapShift.CheckState = CheckState.Unchecked
        Else
            Settings.chkOptionsCapShift.CheckState = CheckState.Checked
        End If
        ' VB identifiers are case-insensitive, so boolIgnore_shiftL is the same flag as
        ' boolIgnore_ShiftL set in the multi-key block.
        If boolIgnore_shiftL = True Then
            Settings.chkOptionsCapLShift.CheckState = CheckState.Unchecked
        Else
            Settings.chkOptionsCapLShift.CheckState = CheckState.Checked
        End If
        If boolIgnore_ShiftR = True Then
            Settings.chkOptionsCapRShift.CheckState = CheckState.Unchecked
        Else
            Settings.chkOptionsCapRShift.CheckState = CheckState.Checked
        End If
        If boolIgnore_Ctrl = True Then
            Settings.chkOptionsCapCtrl.CheckState = CheckState.Unchecked
        Else
            Settings.chkOptionsCapCtrl.CheckState = CheckState.Checked
        End If
        If boolIgnore_CtrlL = True Then
            Settings.chkOptionsCapLCtrl.CheckState = CheckState.Unchecked
        Else
            Settings.chkOptionsCapLCtrl.CheckState = CheckState.Checked
        End If
        If boolIgnore_CtrlR = True Then
            Settings.chkOptionsCapRCtrl.CheckState = CheckState.Unchecked
        Else
            Settings.chkOptionsCapRCtrl.CheckState = CheckState.Checked
        End If
        If boolIgnore_Alt = True Then
            Settings.chkOptionsCapAlt.CheckState = CheckState.Unchecked
        Else
            Settings.chkOptionsCapAlt.CheckState = CheckState.Checked
        End If
        If boolIgnore_AltL = True Then
            Settings.chkOptionsCapLAlt.CheckState = CheckState.Unchecked
        Else
            Settings.chkOptionsCapLAlt.CheckState = CheckState.Checked
        End If
        If boolIgnore_AltR = True Then
            Settings.chkOptionsCapRAlt.CheckState = CheckState.Unchecked
        Else
            Settings.chkOptionsCapRAlt.CheckState = CheckState.Checked
        End If

        ' Normalises the stored delimiter. "( | )", " | " and an empty value all become " | " with
        ' the pipe radio selected. "(,)" and "," become ",". Any other value is kept as is and
        ' shown wrapped in parentheses, so ";" displays as "(;)".
        If strDelim = "( | )" Or strDelim = " | " Or strDelim = "" Then
            strDelim = " | "
            Settings.radOptionDelPipe.Checked = True
        ElseIf strDelim = "(,)" Or strDelim = "," Then
            strDelim = ","
            Settings.radOptionDelComma.Checked = True
        Else
            Settings.radOptionDelOther.Checked = True
            Settings.lblOptionsDelOther.Text = "(" & strDelim & ")"
        End If

        ' The value 12345 marks "no pending row"; when intQ_temp holds anything else it is copied
        ' into intQL_Row and the marker is restored. For example, intQ_temp = 3 gives intQL_Row =
        ' 3 and intQ_temp = 12345, so a second call does not apply the row again. This runs before
        ' the rows are loaded, so the load sees the restored position.
        If intQ_temp = 12345 Then
        Else
            intQL_Row = intQ_temp
            intQ_temp = 12345
        End If
        ' Any exception from loading the quick-launch rows is swallowed, so a failure there still
        ' leaves the remaining settings applied.
        Try
            Settings.QuickLaunch_LoadRegQLRows()
        Catch ex As Exception

        End Try

        ' Each macro-queue radio pair sets only the button that matches the flag.
        If boolMacroQueue = True Then
            Settings.radMQ_ON.Checked = True
        Else
            Settings.RADMQ_Off.Checked = True
        End If

        If boolMacroQueue_Startup = True Then
            Settings.radMQ_StartupON.Checked = True
        Else
            Settings.radMQ_StartupOFF.Checked = True
        End If

        If boolMacroQueue_Loop = True Then
            Settings.radMQ_LoopON.Checked = True
        Else
            Settings.radMQ_LoopOFF.Checked = True
        End If
        ' NumericUpDown.Value throws ArgumentOutOfRangeException if intMQ_Loop lies outside the
        ' control's Minimum to Maximum range.
        If IsNumeric(intMQ_Loop) = True Then
            Settings.numMQLoop.Value = intMQ_Loop
        End If
        ' The pending macro-queue row, using the same 12345 marker as above, is applied only when
        ' MMM_Settings.ini exists in the application folder. Without that file, intMQ_Row is left
        ' alone and intMQ_temp keeps its pending value.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") = True Then
            If intMQ_temp = 12345 Then
            Else
                intMQ_Row = intMQ_temp
                intMQ_temp = 12345
            End If
        End If

        ' Loading the macro-queue rows is also wrapped so that a failure does not stop the rest of
        ' the settings from being applied.
        Try
            settings.MacroQueue_LoadRegMQRows(False)
        Catch ex As Exception

        End Try

        ' Shows the assembly's four-part version number with a "Version " prefix.
        Settings.lblUpdatesVersionNumber.Text = "Version " & My.Application.Info.Version.ToString

        If boolDisableUpdateNotification = True Then
            Settings.chkDisableUpdateNotification.CheckState = CheckState.Checked
        Else
            Settings.chkDisableUpdateNotification.CheckState = CheckState.Unchecked
        End If
        If boolDisableUpdateCheck = True Then
            Settings.chkDisableUpdateCheck.CheckState = CheckState.Checked
        Else
            Settings.chkDisableUpdateCheck.CheckState = CheckState.Unchecked
        End If

        If boolEnableSoundSuccess = True Then
            Settings.chkEnableSoundNotificationAfterPlayback.CheckState = CheckState.Checked
        Else
            Settings.chkEnableSoundNotificationAfterPlayback.CheckState = CheckState.Unchecked
        End If
        If boolEnableSoundFail = True Then
            Settings.chkEnableSoundNotificationOnPlaybackError.CheckState = CheckState.Checked
        Else
            Settings.chkEnableSoundNotificationOnPlaybackError.CheckState = CheckState.Unchecked
        End If
        If boolEnableSoundError = True Then
            Settings.chkEnableSoundNotificationforEveryPlaybackError.CheckState = CheckState.Checked
        Else
            Settings.chkEnableSoundNotificationforEveryPlaybackError.CheckState = CheckState.Unchecked
        End If
        ' Called only after all three sound checkboxes are set, so it runs with the sound flags
        ' already shown.
        WAVESoundSet()

        ' These four blocks cover whether the registry or INI settings are deleted on exit or
        ' never written.
        If boolDeleteRegOnExit = True Then
            Settings.chkDeleteRegOnExit.CheckState = CheckState.Checked
        Else
            Settings.chkDeleteRegOnExit.CheckState = CheckState.Unchecked
        End If

        If boolDeleteIniOnExit = True Then
            Settings.chkDeleteINIonExit.CheckState = CheckState.Checked
        Else
            Settings.chkDeleteINIonExit.CheckState = CheckState.Unchecked
        End If
        If boolNeverWritetoIni = True Then
            Settings.chkNeverWritetoINI.CheckState = CheckState.Checked
        Else
            Settings.chkNeverWritetoINI.CheckState = CheckState.Unchecked
        End If

        If boolNeverWritetoRegistry = True Then
            Settings.chkNeverWritetoRegistry.CheckState = CheckState.Checked
        Else
            Settings.chkNeverWritetoRegistry.CheckState = CheckState.Unchecked
        End If

        'toggle (ToggleOn vs toggleOff)
        If boolEventLoggingEnabled = True Then
            ' Uses the same flag as the chkDisableEventLogging block above, so the image and the
            ' checkbox never disagree.
            Settings.picToggleOnOff.Image = My.Resources.ToggleOn
        Else
            Settings.picToggleOnOff.Image = My.Resources.toggleOff
        End If

        'write out
        If boolEventLogWriteOut = True Then
            Settings.chkEventLogWriteOut.CheckState = CheckState.Checked
        Else
            Settings.chkEventLogWriteOut.CheckState = CheckState.Unchecked
        End If

        'overwrite
        If boolEventLogWriteOutOverwrite = True Then
            Settings.chkEventLogWriteOutOverwrite.CheckState = CheckState.Checked
        Else
            Settings.chkEventLogWriteOutOverwrite.CheckState = CheckState.Unchecked
        End If

        ' The event counters and the log entry limit are written straight into the text boxes
        ' without checking their range.
        Settings.txtEventsAll.Text = intstrEvent_All
        Settings.txtEventsInfo.Text = intstrEvent_info
        Settings.txtEventsWar.Text = intstrEvent_war
        Settings.txtEventsErr.Text = intstrEvent_err
        Settings.txtEventsMacro.Text = intstrEvent_macro
        Settings.txtEventsRecording.Text = intstrEvent_record
        Settings.txtEvent_LogEntryLimit.Text = intEventLogEntryLimit

        ' The font is always reapplied. The background is changed only when a colour string is
        ' stored; otherwise the current background stays as it is.
        SetFont()
        If strGlobalBackgroundColor <> "" Then
            SetBackground(strGlobalBackgroundColor)
        End If

        ' Hotkeys are registered last, after the combo boxes and key labels already show the
        ' values being registered. The tray-icon call uses boolDisableTrayIcon, which the free
        ' version forced to False at the top.
        doRegisterActiveHotkeys()
        DisableTrayIcon(boolDisableTrayIcon)
    End Sub

End Module
