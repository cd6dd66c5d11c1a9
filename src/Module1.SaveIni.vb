' Writes the program's current settings to MMM_Settings.ini in the application folder as one
' "Key=Value" line per setting, reading module-level fields and the main form's size and position.
' Save_INI builds the whole file in a single pass, in a fixed key order, inside one Try block.
' Some lines are written only under conditions: the saved variable slots, the quick-launch rows
' and the macro-queue rows. The event log gets an entry when saving starts and another if it
' fails, and the caller gets True or False back.
Option Explicit On
Option Strict Off

Imports System.IO
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports Tesseract
Imports System.Speech.Synthesis
Imports Microsoft.Win32


Partial Module Module1

    ''' <summary>
    ''' Returns True after the whole file has been written, or False if any exception occurs while
    ''' opening or writing it; the return type is Object, but only Boolean values are returned.
    ''' </summary>
    Public Function Save_INI() As Object
        Try
            ' The event text is handed to EventArrayAdd as a delimited string with the "info"
            ' category; the failure path uses the same layout with "err".
            EventArrayAdd("1|evt|Saving settings - creating and saving MMM_Settings.ini|evt|2", "info")
            ' The append argument is False, so any existing file is truncated and rewritten from
            ' scratch on every save; no earlier contents survive.
            Using i As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(My.Application.Info.DirectoryPath & "\MMM_Settings.ini", False)
            ' Booleans and numbers joined with & are written as their string form, so Boolean
            ' settings appear as "True" or "False".
            i.WriteLine("Version=" & intVersion)
            i.WriteLine("OnTopEnabled=" & boolOnTopEnabled)
            i.WriteLine("SaveSizeOnExit=" & boolSaveSizeonExit)
            i.WriteLine("ShowVersion=" & boolShowVersion)
            ' The four window values come from the main form's bounds at the moment of saving, not
            ' from a stored copy, so they record wherever the form currently is.
            i.WriteLine("MainWindowHeight=" & My.Forms.Main.Height)
            i.WriteLine("MainWindowWidth=" & My.Forms.Main.Width)
            i.WriteLine("MainWindowX=" & My.Forms.Main.Location.X)
            i.WriteLine("MainWindowY=" & My.Forms.Main.Location.Y)
            i.WriteLine("MinimizetoSystemTray=" & boolMinimizeToSystemTrayGlobal)
            i.WriteLine("OnTopCheckboxRemoved=" & boolOnTopCheckBoxRemoved)
            i.WriteLine("ExitAfterMacroEnd=" & boolExitAfterMacro)
            i.WriteLine("StopPlaybackOnError=" & boolStopPlaybackOnError)
            i.WriteLine("DisableTrayBaloonNotification=" & boolDisableTaskTrayBaloonNotification)
            i.WriteLine("DisableTaskTrayIcon=" & boolDisableTrayIcon)
            i.WriteLine("RunAtSystemStartup=" & boolRunatSystemStartup)
            i.WriteLine("StartupPath=" & strStartupPath)
            i.WriteLine("StartMinimized=" & boolStartMinimized)
            i.WriteLine("LastSavedMacro=" & strLastSavedMacro)
            i.WriteLine("LoadLastSaveMacro=" & boolLoadLastSavedMacro)
            i.WriteLine("AutoShrinkPlay=" & boolAutoOnPlay)
            i.WriteLine("AutoShrinkRecord=" & boolAutoOnRecord)
            i.WriteLine("AutoRelistOnPlay=" & boolRelistOnPlay)
            i.WriteLine("DisableMousePlayback=" & boolDisableMousePlayback)
            i.WriteLine(".mmmacroFileAssociation=" & boolmmmfileassociation)
            i.WriteLine("RunMacroOnOpen=" & boolRunMacroonOpen)
            i.WriteLine("EditMacroOnOpen=" & boolEditMacroonOpen)
            i.WriteLine("HideMenu=" & boolHideMenu)
            i.WriteLine("EnableEventLogging=" & boolEventLoggingEnabled)
            i.WriteLine("RecordtoFile=" & boolRecordtoFile)
            i.WriteLine("RecordtoFileAppend=" & boolRecordtoFile_append)
            i.WriteLine("RecordtoFilePath=" & strRecordtoFile_FilePath)
            i.WriteLine("HideTopPanel=" & boolHideTopPanel)
            i.WriteLine("HideBottomPanel=" & boolHideBottomPanel)
            i.WriteLine("HideBottomBar=" & boolHideBottomBar)
            ' A " | " delimiter is written with [SPACE] tokens in place of its two spaces, so its
            ' surrounding spaces are stored as visible text rather than as bare whitespace at the
            ' value's edges; any other delimiter is written unchanged.
            If strDelim = " | " Then
                i.WriteLine("Delimiter=[SPACE]|[SPACE]")
            Else
                i.WriteLine("Delimiter=" & strDelim)
            End If
            i.WriteLine("DisableKeyboardCapture=" & boolDisableKeyboardCapture)
            i.WriteLine("EnableKeyDownCapture=" & boolEnableKeyDown)
            i.WriteLine("DisableKeyDuplicates=" & boolDisableKeyDuplicates)
            i.WriteLine("ControlMouseCapture=" & boolControlMouseCapture)
            i.WriteLine("KeyCaptureRate=" & intSleepLClick)
            i.WriteLine("MouseCaptureRate=" & intMouseCaptureRatio)
            i.WriteLine("EnableVariableSaves=" & boolEnableVariableSaves)
            ' The fifteen variable slots are written only when variable saves are enabled, so the
            ' file lacks these keys otherwise; each array must hold at least five elements
            ' (indexes 0 to 4), or the index error jumps to the Catch block.
            If boolEnableVariableSaves Then
                i.WriteLine("STRING=" & strMyVariable1(0))
                i.WriteLine("STRING1=" & strMyVariable1(1))
                i.WriteLine("STRING2=" & strMyVariable1(2))
                i.WriteLine("STRING3=" & strMyVariable1(3))
                i.WriteLine("STRING4=" & strMyVariable1(4))
                i.WriteLine("INTEGER=" & intMyVariable1(0))
                i.WriteLine("INTEGER1=" & intMyVariable1(1))
                i.WriteLine("INTEGER2=" & intMyVariable1(2))
                i.WriteLine("INTEGER3=" & intMyVariable1(3))
                i.WriteLine("INTEGER4=" & intMyVariable1(4))
                i.WriteLine("DECIMAL=" & decMyDecimal(0))
                i.WriteLine("DECIMAL1=" & decMyDecimal(1))
                i.WriteLine("DECIMAL2=" & decMyDecimal(2))
                i.WriteLine("DECIMAL3=" & decMyDecimal(3))
                i.WriteLine("DECIMAL4=" & decMyDecimal(4))
            End If
            i.WriteLine("ClearVariablesonPlayback=" & boolClearVariablesonPlayback)
            ' Several keys such as "Enable Sound Success" and ".mmmacroFileAssociation" contain
            ' spaces or a leading dot; the key text is written exactly as spelled, so renaming one
            ' changes the stored key.
            i.WriteLine("Enable Sound Success=" & boolEnableSoundSuccess)
            i.WriteLine("Enable Sound Failure=" & boolEnableSoundFail)
            i.WriteLine("Enable Sound Error=" & boolEnableSoundError)
            i.WriteLine("Sound Success=" & strSoundSuccess)
            i.WriteLine("Sound Error=" & strSoundError)
            i.WriteLine("Sound Fail=" & strSoundFail)
            i.WriteLine("DisableMouseClickCapture=" & boolDisableMouseClickCapture)
            i.WriteLine("DisableDragandDrop=" & boolDisableDragandDrop)
            i.WriteLine("MultikeyOn=" & boolMultiKeyON)
            i.WriteLine("IgnoreShift=" & boolIgnore_Shift)
            i.WriteLine("IgnoreShiftL=" & boolIgnore_ShiftL)
            i.WriteLine("IgnoreShiftR=" & boolIgnore_shiftR)
            i.WriteLine("IgnoreCtrl=" & boolIgnore_Ctrl)
            i.WriteLine("IgnoreCtrlL=" & boolIgnore_CtrlL)
            i.WriteLine("IgnoreCtrlR=" & boolIgnore_CtrlR)
            i.WriteLine("IgnoreAlt=" & boolIgnore_Alt)
            i.WriteLine("IgnoreAltL=" & boolIgnore_AltL)
            i.WriteLine("IgnoreAltR=" & boolIgnore_AltR)
            ' The modifier values for each hotkey are written as plain numbers, separately from
            ' the key values that follow, which are written through ToString.
            i.WriteLine("HotkeyMasterKillMod=" & intHKMasterKill_cmb)
            i.WriteLine("HotkeyMouseMod=" & intHKMouse_cmb)
            i.WriteLine("HotkeyRecordMod=" & intHKRecord_cmb)
            i.WriteLine("HotkeyStopMod=" & intHKStop_cmb)
            i.WriteLine("HotkeyStopPlaybackMod=" & intHKStopPlay_cmb)
            i.WriteLine("HotkeyPauseMod=" & intHKPause_cmb)
            i.WriteLine("HotkeyPlayMod=" & intHKPlay_cmb)
            i.WriteLine("HotkeyClearMod=" & intHKClear_cmb)
            i.WriteLine("HotkeyMasterKill=" & keyHotKey_MasterKill.ToString())
            i.WriteLine("HotkeyPlaybackFaster=" & keyHotKey_PlaybackUp.ToString())
            i.WriteLine("HotkeyPlaybackSlower=" & keyHotKey_PlaybackDown.ToString())
            i.WriteLine("HotkeyMouse=" & keyHotKey_Mouse.ToString())
            i.WriteLine("HotkeyRecord=" & keyHotKey_Record.ToString())
            i.WriteLine("HotkeyStop=" & keyHotKey_stop.ToString())
            i.WriteLine("HotkeyPause=" & keyHotKey_pause.ToString())
            i.WriteLine("HotkeyPlay=" & keyHotKey_Play.ToString())
            i.WriteLine("HotkeyStopPlayback=" & keyHotKey_StopPlay.ToString())
            i.WriteLine("HotkeyClear=" & keyHotKey_clear.ToString())
            ' Each hotkey's enabled flag is stored under its own key, separate from the key and
            ' modifier, so a hotkey can keep its binding while switched off.
            i.WriteLine("HotkeyMasterKillEnable=" & boolHotKey_MasterKill_Enabled)
            i.WriteLine("HotkeyPlaybackFasterEnable=" & boolHotKey_PlaybackUp_Enabled)
            i.WriteLine("HotkeyPlaybackSlowerEnable=" & boolHotkey_PlaybackDown_Enabled)
            i.WriteLine("HotkeyMouseEnable=" & boolHotkey_MouseCapture_Enabled)
            i.WriteLine("HotkeyRecordEnable=" & boolHotkey_RecordMacro_Enabled)
            i.WriteLine("HotkeyStopEnable=" & boolHotkey_StopMacro_Enabled)
            i.WriteLine("HotkeyPauseEnable=" & boolHotkey_PauseMacro_Enabled)
            i.WriteLine("HotkeyPlayEnable=" & boolHotkey_PlayMacro_Enabled)
            i.WriteLine("HotkeyStopPlaybackEnable=" & boolHotkey_StopPlayback_Enabled)
            i.WriteLine("HotkeyClearEnable=" & boolHotkey_ClearMacro_Enabled)
            i.WriteLine("QuickLaunchRows=" & intQL_Row)
            i.WriteLine("Enableremoteconnections=" & boolRemoteEnabled)
            i.WriteLine("Enablewithprogramload=" & boolenablewithprogramload_remote)
            i.WriteLine("Enablelistening=" & boolipport_remote)
            i.WriteLine("IP=" & strLocalIP)
            i.WriteLine("PORT=" & strLocalPort)
            i.WriteLine("Enablereceivingwithprogramload=" & boolEnablereceivingwithprogramload_remote)
            i.WriteLine("Enablesendingfromthismmm=" & boolenablesendingfromthismmm_remote)
            i.WriteLine("Enablesendingwithprogramload=" & boolenablesendingwithprogramload_remote)
            i.WriteLine("Connectionlistenable=" & boolConnectionListEnable_remote)
            ' The connection and node lists are written as single strings on one line each; the
            ' value must not contain a line break, or the extra text would land on a line of its
            ' own.
            i.WriteLine("Connectionlist=" & strConnectionList)
            i.WriteLine("Nodelist=" & strNodeList)
            i.WriteLine("Events All=" & intstrEvent_All)
            i.WriteLine("Events Info=" & intstrEvent_info)
            i.WriteLine("Events Warning=" & intstrEvent_war)
            i.WriteLine("Events Error=" & intstrEvent_err)
            i.WriteLine("Events Macro=" & intstrEvent_macro)
            i.WriteLine("Events Recording=" & intstrEvent_record)
            i.WriteLine("Events Log Entry Limit=" & intEventLogEntryLimit)
            i.WriteLine("EventLogOutputToFile=" & boolEventLogWriteOut)
            i.WriteLine("EventLogOverWrite=" & boolEventLogWriteOutOverwrite)
            i.WriteLine("EventLogOutputFile=" & strEventLogWriteOutFile)
            i.WriteLine("MacroFont=" & StringFont(fntFont.ToString()))
            i.WriteLine("MacroColor=" & clrForeColor.ToString())
            i.WriteLine("GlobalBackgroundColor=" & strGlobalBackgroundColor)
            ' Rows are written only when the stored row count is not negative; a count of 0 still
            ' walks the array.
            If Not intQL_Row < 0 Then
                Dim intQLIndex As Integer = 0
                For Each strRow As String In strQL_Row
                    ' Nothing entries are skipped, and the index counts only written rows, so the
                    ' keys stay consecutive; for example, {"a", Nothing, "b"} gives
                    ' QuickLaunchRow0=a and QuickLaunchRow1=b. The QuickLaunchRows value written
                    ' earlier is intQL_Row itself, not this count.
                    If strRow IsNot Nothing Then
                        i.WriteLine("QuickLaunchRow" & intQLIndex & "=" & strRow)
                        intQLIndex = intQLIndex + 1
                    End If
                Next
            End If
            i.WriteLine("MacroQueueEnabled=" & boolMacroQueue)
            i.WriteLine("MacroQueueStartupEnabled=" & boolMacroQueue_Startup)
            i.WriteLine("MacroQueueLoopEnabled=" & boolMacroQueue_Loop)
            i.WriteLine("MacroQueueLoopValue=" & intMQ_Loop)
            i.WriteLine("MacroQueueRows=" & intMQ_Row)
            ' The macro-queue rows follow the same rule as the quick-launch rows: the count must
            ' not be negative, Nothing entries are skipped, and MacroQueueRow numbering stays
            ' consecutive over the rows actually written.
            If Not intMQ_Row < 0 Then
                Dim intMQIndex As Integer = 0
                For Each strRow As String In strMQ_Row
                    If strRow IsNot Nothing Then
                        i.WriteLine("MacroQueueRow" & intMQIndex & "=" & strRow)
                        intMQIndex = intMQIndex + 1
                    End If
                Next
            End If
            ' The update, registry-cleanup and INI-cleanup flags are written last; like every
            ' other line here, they are written only if nothing before them threw an exception.
            i.WriteLine("DisableUpdateNotification=" & boolDisableUpdateNotification)
            i.WriteLine("DisableUpdateCheck=" & boolDisableUpdateCheck)
            i.WriteLine("DeleteRegOnExit=" & boolDeleteRegOnExit)
            i.WriteLine("DeleteINIonExit=" & boolDeleteIniOnExit)
            i.WriteLine("NeverWriteToReg=" & boolNeverWritetoRegistry)
            ' Close flushes the buffered lines to disk; End Using then disposes the writer as
            ' well, which also covers the exception path.
            i.Close()
            End Using
        Catch ex As Exception
            ' A failure part-way through leaves a file holding only the lines written before the
            ' exception, because the earlier truncation cannot be undone; the error message is
            ' logged and False is returned.
            EventArrayAdd("3|evt|Saving settings - creating and saving failed.  Error: " & ex.Message & "|evt|2", "err")
            Return False
        End Try
        ' Reached only when the Using block finished without an exception.
        Return True
    End Function


End Module
