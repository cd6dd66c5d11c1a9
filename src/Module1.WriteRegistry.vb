' Saves the program's current settings to the current user's registry so they can be read back on
' a later run. The one function first refreshes the ten hotkey strings from the Settings window's
' labels when that window exists, and turns each into a key code with ConvertKeyStringToInt. It
' then writes module-level globals, the main window's size and position, the Quick Launch and
' Macro Queue rows and five slots each of saved integer, string and decimal variables as named
' values under a single key. A last group of values goes through WriteSettings_registrySet. Any
' exception inside the Try ends the save with False, and the values already written stay in the
' registry.
Imports MiniMouseMacro.MacroModule
Imports System.Data.SqlClient
Imports System.IO
Imports Tesseract
Imports System.Runtime.InteropServices

Partial Module Module1

    ''' <summary>
    ''' No return type is declared, so the result comes back as an Object holding True or False.
    ''' False means a step inside the Try threw. In that case the rest of the direct writes and all
    ''' of the WriteSettings_registrySet calls at the end are skipped.
    ''' </summary>
    Function WriteSettings_registrySetValue()
        ' The Try covers the hotkey refresh and every direct SetValue call. The first failure,
        ' such as a denied registry write, a Nothing array or an index past the end of one, jumps
        ' straight to the Catch.
        Try
            ' The labels hold the hotkeys only while the Settings window is open (or closing); a
            ' Settings instance made after it was closed has the designer's key names instead.
            If Settings.Created Then
            ' Label text is copied into the strHotkey_* globals first, so that the conversion
            ' below and any later reader of those globals work from the same text the user last
            ' saw in Settings.
            strHotkey_MouseCapture = Settings.lblMouseCapture_Keys.Text
            strHotkey_RecordMacro = Settings.lblRecordMacro_Keys.Text
            strHotKey_StopMacro = Settings.lblStopMacro_Keys.Text
            strHotkey_ClearMacro = Settings.lblClearMacro_Keys.Text
            strHotkey_PauseMacro = Settings.lblPauseMacro_Keys.Text
            strHotKey_PlayMacro = Settings.lblPlayMacro_Keys.Text
            strHotkey_StopPlayback = Settings.lblStopPlayMacro_Keys.Text
            strHotkey_MasterKill = Settings.lblMasterKill_Keys.Text
            strHotkey_PlaybackUp = Settings.lblPlayBackUp_Keys.Text
            strHotkey_PlaybackDown = Settings.lblPlayBackDown_Keys.Text

            ' Each key code is stored in its keyHotKey_* global, which is later written as a
            ' "Hotkey ... Key" value. When Settings has not been created, this step is skipped and
            ' the codes already held in those globals are written unchanged.
            keyHotKey_Mouse = ConvertKeyStringToInt(strHotkey_MouseCapture)
            keyHotKey_Record = ConvertKeyStringToInt(strHotkey_RecordMacro)
            keyHotKey_stop = ConvertKeyStringToInt(strHotKey_StopMacro)
            keyHotKey_clear = ConvertKeyStringToInt(strHotkey_ClearMacro)
            keyHotKey_pause = ConvertKeyStringToInt(strHotkey_PauseMacro)
            keyHotKey_Play = ConvertKeyStringToInt(strHotKey_PlayMacro)
            keyHotKey_StopPlay = ConvertKeyStringToInt(strHotkey_StopPlayback)
            keyHotKey_MasterKill = ConvertKeyStringToInt(strHotkey_MasterKill)
            keyHotKey_PlaybackUp = ConvertKeyStringToInt(strHotkey_PlaybackUp)
            keyHotKey_PlaybackDown = ConvertKeyStringToInt(strHotkey_PlaybackDown)
            End If

            ' Registry.SetValue creates the key if it is missing and picks the value kind from the
            ' .NET type. An Integer becomes a DWORD, and a Boolean or any other non-integer type
            ' is stored as its ToString text, so flags appear as "True" or "False".
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Version", My.Application.Info.Version.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Minimize to System Tray", boolMinimizeToSystemTrayGlobal)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "On Top Enabled", boolOnTopEnabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "On Top Remove", boolOnTopCheckBoxRemoved)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Auto Shrink Play", boolAutoOnPlay)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Auto Shrink Record", boolAutoOnRecord)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Auto Relist on Play", boolRelistOnPlay)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Mouse Playback", boolDisableMousePlayback)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Exit After Macro", boolExitAfterMacro)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Tray Notification", boolDisableTaskTrayBaloonNotification)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Tray Icon", boolDisableTrayIcon)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Run at System Startup", boolRunatSystemStartup)
            ' The Windows Run entry is written only when startup is switched on and a path is
            ' known. An empty path leaves any existing Run entry as it is.
            If boolRunatSystemStartup = True Then
                If strStartupPath <> "" Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows\CurrentVersion\Run\", "MiniMouseMacro", strStartupPath)
                End If
            End If
            ' In VB a Nothing string compares equal to "". This branch therefore stores an empty
            ' string for a missing path instead of passing Nothing, which SetValue would reject
            ' with an exception.
            If strStartupPath = "" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Startup Path", "")
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Startup Path", strStartupPath)
            End If
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Start Minimized", boolStartMinimized)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", ".mmmacro File Association", boolmmmfileassociation)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Run Macro On Open", boolRunMacroonOpen)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Edit Macro On Open", boolEditMacroonOpen)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Menu", boolHideMenu)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Top Panel", boolHideTopPanel)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Bottom Panel", boolHideBottomPanel)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Bottom Bar", boolHideBottomBar)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Save Size on Exit", boolSaveSizeonExit)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Show Version", boolShowVersion)
            ' Width, height and screen position are read from the Main form at the moment of the
            ' call. They are written whether or not boolSaveSizeonExit is set.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window Width", Main.Width)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window Height", Main.Height)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window X", Main.Location.X)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window Y", Main.Location.Y)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Delimiter", strDelim)

            ' Each hotkey is stored as three values: the modifier choice from intHK*_cmb, the key
            ' code converted above, and its enabled flag. Any code that reads these values back
            ' has to use the same three names per hotkey.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Mouse Modifier", intHKMouse_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Mouse Key", keyHotKey_Mouse)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Mouse Enabled", boolHotkey_MouseCapture_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Record Modifier", intHKRecord_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Record Key", keyHotKey_Record)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Record Enabled", boolHotkey_RecordMacro_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Modifier", intHKStop_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Key", keyHotKey_stop)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Enabled", boolHotkey_StopMacro_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Clear Modifier", intHKClear_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Clear Key", keyHotKey_clear)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Clear Enabled", boolHotkey_ClearMacro_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Pause Modifier", intHKPause_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Pause Key", keyHotKey_pause)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Pause Enabled", boolHotkey_PauseMacro_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Play Modifier", intHKPlay_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Play Key", keyHotKey_Play)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Play Enabled", boolHotkey_PlayMacro_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Playback Modifier", intHKStopPlay_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Playback Key", keyHotKey_StopPlay)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Playback Enabled", boolHotkey_StopPlayback_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Master Kill Modifier", intHKMasterKill_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Master Kill Key", keyHotKey_MasterKill)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Master Kill Enabled", boolHotKey_MasterKill_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Faster Modifier", intHKPlaybackUp_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Faster Key", keyHotKey_PlaybackUp)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Faster Enabled", boolHotKey_PlaybackUp_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Slower Modifier", intHKPlaybackDown_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Slower Key", keyHotKey_PlaybackDown)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Slower Enabled", boolHotkey_PlaybackDown_Enabled)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Keyboard Capture", boolDisableKeyboardCapture)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Key Duplicates", boolDisableKeyDuplicates)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Control Mouse Capture", boolControlMouseCapture)
            ' The value names here differ from the globals that feed them: "Key Capture Rate" is
            ' taken from intSleepLClick and "Mouse Capture Rate" from intMouseCaptureRatio.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Key Capture Rate", intSleepLClick)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Mouse Capture Rate", intMouseCaptureRatio)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Variable Saves", boolEnableVariableSaves)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Clear Variables on Playback", boolClearVariablesonPlayback)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Sound Success", boolEnableSoundSuccess)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Sound Fail", boolEnableSoundFail)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Sound Error", boolEnableSoundError)
            ' The three sound paths are passed as they are. A Nothing in any of them would make
            ' SetValue throw, and the function would end with False.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Sound Success", strSoundSuccess)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Sound Fail", strSoundFail)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Sound Error", strSoundError)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Mouse Click Capture", boolDisableMouseClickCapture)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Drag And Drop", boolDisableDragandDrop)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Multi-key Capture", boolMultiKeyON)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Shift", boolIgnore_Shift)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Left Shift", boolIgnore_ShiftL)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Right Shift", boolIgnore_shiftR)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Ctrl", boolIgnore_Ctrl)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Left Ctrl", boolIgnore_CtrlL)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Right Ctrl", boolIgnore_CtrlR)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Alt", boolIgnore_Alt)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Left Alt", boolIgnore_AltL)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Right Alt", boolIgnore_AltR)
            ' The row count is written from intQL_Row before the rows themselves, so it is stored
            ' even when the loop below writes nothing.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Quick Launch Row Count", intQL_Row)
            ' Only entries of strQL_Row that are not Nothing are written, and j counts just those,
            ' so the numbering has no gaps. For example, {"a", Nothing, "c"} is saved as Row 0 =
            ' "a" and Row 1 = "c". If strQL_Row itself is Nothing, For Each throws and the save
            ' returns False.
            If intQL_Row >= 0 Then
                Dim j As Integer = 0
                For Each strQL As String In strQL_Row
                    If strQL IsNot Nothing Then
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Quick Launch Row " & j, strQL)
                        j = j + 1
                    End If
                Next
            End If

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Enabled", boolMacroQueue)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Startup Enabled", boolMacroQueue_Startup)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Loop Enabled", boolMacroQueue_Loop)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Loop Value", intMQ_Loop)
            ' As with Quick Launch, the stored count comes from intMQ_Row and not from the number
            ' of rows the loop actually writes.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Row Count", intMQ_Row)
            ' Same compaction as the Quick Launch rows: entries that are Nothing in strMQ_Row are
            ' skipped, and the written rows are numbered from 0 with no gaps.
            If intMQ_Row >= 0 Then
                Dim j As Integer = 0
                For Each strMQ As String In strMQ_Row
                    If strMQ IsNot Nothing Then
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Row " & j, strMQ)
                        j = j + 1
                    End If
                Next
            End If

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Update Check", boolDisableUpdateCheck)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Update Notification", boolDisableUpdateNotification)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Delete Registry On Exit", boolDeleteRegOnExit)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Delete INI On Exit", boolDeleteIniOnExit)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Never Write To INI", boolNeverWritetoIni)
            ' Slots 0 to 4 are read by fixed index. An intMyVariable1 array with fewer than five
            ' elements throws IndexOutOfRangeException here, which ends the save with False. The
            ' value names run INTEGER, INTEGER1 to INTEGER4, so slot 0 has no number suffix.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER", intMyVariable1(0))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER1", intMyVariable1(1))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER2", intMyVariable1(2))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER3", intMyVariable1(3))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER4", intMyVariable1(4))
            ' Each empty slot is replaced with "" inside the global array itself, not in a copy.
            ' This lets SetValue accept the value, and later readers of strMyVariable1 see ""
            ' instead of Nothing.
            If strMyVariable1(0) Is Nothing Then
                strMyVariable1(0) = ""
            End If
            If strMyVariable1(1) Is Nothing Then
                strMyVariable1(1) = ""
            End If
            If strMyVariable1(2) Is Nothing Then
                strMyVariable1(2) = ""
            End If
            If strMyVariable1(3) Is Nothing Then
                strMyVariable1(3) = ""
            End If
            If strMyVariable1(4) Is Nothing Then
                strMyVariable1(4) = ""
            End If
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING", strMyVariable1(0))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING1", strMyVariable1(1))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING2", strMyVariable1(2))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING3", strMyVariable1(3))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING4", strMyVariable1(4))
            ' A Decimal is not an integer type, so each one is stored as its ToString text. That
            ' text follows the current culture's decimal separator, for example "1.5" or "1,5".
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL", decMyDecimal(0))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL1", decMyDecimal(1))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL2", decMyDecimal(2))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL3", decMyDecimal(3))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL4", decMyDecimal(4))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Record to File", boolRecordtoFile)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Record to File Append", boolRecordtoFile_append)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Record to File Path", strRecordtoFile_FilePath)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Event Logging", boolEventLoggingEnabled)
            ' The five event-type values and the entry limit are written from the intstrEvent_*
            ' and intEventLogEntryLimit globals as they stand. Nothing here checks their range.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events All", intstrEvent_All)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Info", intstrEvent_info)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Warning", intstrEvent_war)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Error", intstrEvent_err)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Macro", intstrEvent_macro)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Recording", intstrEvent_record)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Log Entry Limit", intEventLogEntryLimit)

        Catch ex As Exception
            Return False
        End Try

        ' These calls sit after the Try, so they run only when every write above succeeded. Any
        ' exception they raise reaches the caller instead of becoming False. Every value is turned
        ' into text first: CStr on a Boolean gives "True" or "False", and Color.ToString gives
        ' text such as "Color [Red]".
        WriteSettings_registrySet("Macro Font", StringFont(fntFont.ToString), "")
        WriteSettings_registrySet("Macro Color", clrForeColor.ToString, "")
        WriteSettings_registrySet("Global Background Color", strGlobalBackgroundColor, "")
        WriteSettings_registrySet("Enable Key Down Capture", CStr(boolEnableKeyDown), "")
        WriteSettings_registrySet("Stop Playback on Error", CStr(boolStopPlaybackOnError), "")
        WriteSettings_registrySet("Event Log Output To File", CStr(boolEventLogWriteOut), "")
        WriteSettings_registrySet("Event Log Overwrite", CStr(boolEventLogWriteOutOverwrite), "")
        WriteSettings_registrySet("Event Log Output File", strEventLogWriteOutFile, "")
        WriteSettings_registrySet("Dialog Range Picker Help", CStr(boolDialogRangePickerHelp), "")
        ' The remote-connection settings follow, with the IP address and port kept as the strings
        ' held in strLocalIP and strLocalPort.
        WriteSettings_registrySet("Enable remote connections", CStr(boolRemoteEnabled), "")
        WriteSettings_registrySet("Enable with program load", CStr(boolenablewithprogramload_remote), "")
        WriteSettings_registrySet("Enable listening", CStr(boolipport_remote), "")
        WriteSettings_registrySet("IP", strLocalIP, "")
        WriteSettings_registrySet("PORT", strLocalPort, "")
        WriteSettings_registrySet("Enable receiving with program load", CStr(boolEnablereceivingwithprogramload_remote), "")
        WriteSettings_registrySet("Enable sending from this mmm", CStr(boolenablesendingfromthismmm_remote), "")
        WriteSettings_registrySet("Enable sending with program load", CStr(boolenablesendingwithprogramload_remote), "")
        WriteSettings_registrySet("Connection list enable", CStr(boolConnectionListEnable_remote), "")
        ' The connection and node lists are each passed as one string, in whatever format
        ' strConnectionList and strNodeList already hold.
        WriteSettings_registrySet("Connection list", strConnectionList, "")
        WriteSettings_registrySet("Node list", strNodeList, "")
        ' The load flag and the path of the last saved macro are stored together, so the macro can
        ' be reopened when the flag is set.
        WriteSettings_registrySet("Load Last Saved Macro", CStr(boolLoadLastSavedMacro), "")
        WriteSettings_registrySet("Last Saved Macro", strLastSavedMacro, "")

        ' True is reached only when the Try block completed and every WriteSettings_registrySet
        ' call returned without throwing.
        Return True
    End Function

End Module
