' Drives the Uninstall, Event Log and Remote Connection option tabs of the Settings form through
' control event handlers that read and write shared fields of the partial class. Mouse-enter
' handlers put context help into a tab's info box via SetText_rtxtOptionsUninstallInfo or
' SetText_rtxtOptionsEventLog, and the matching mouse-leave handlers call TABUninstallShow or
' TABEventLogShow. Click handlers flip shared boolean flags and swap toggle images between
' ToggleOn and toggleOff. Limit text boxes pass through doeventtextcheck before their value is
' copied into an Integer field. Each remote toggle must get past CheckRemoteEnabled before it can
' turn on, and switching the master remote toggle off clears every dependent flag.
Imports System.IO
Imports System.Security
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient
Imports System.Speech
Imports System.Speech.Synthesis
Partial Public Class Settings
    Inherits Form

#Region "Tab Options|Uninstall"

    ''' <summary>
    ''' The INI check runs on every hover against the application directory, so the last sentence of
    ''' the help text tracks whether the file exists at that moment rather than when the form
    ''' opened.
    ''' </summary>
    Private Sub chkUnFilesFolders_MouseEnter(sender As Object, e As EventArgs) Handles chkUnFilesFolders.MouseEnter
        Dim strHasINI As String
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") Then
            strHasINI = "The file MMM_settings.ini does exist."
        Else
            strHasINI = "The file MMM_settings.ini does not exist."
        End If

        ' strStartupPath is a shared field set elsewhere. An empty string selects the "no startup
        ' home file path set" wording; any other value is echoed verbatim on its own line between
        ' blank lines.
        If strStartupPath <> "" Then
            SetText_rtxtOptionsUninstallInfo("Remove Files: " & vbCrLf & "Remove the file created when the option 'Run at startup' is selected, the home file for '.mmmacro file association', and MMM_settings.ini if the file exists." & vbCrLf & vbCrLf &
            "At the moment the current startup home file path setting is: " & vbCrLf & strStartupPath & vbCrLf & vbCrLf & strHasINI)
        Else
            SetText_rtxtOptionsUninstallInfo("Remove Files: " & vbCrLf & "Remove the file created when the option 'Run at startup' is selected, the home file for '.mmmacro file association', and MMM_settings.ini if the file exists." & vbCrLf & vbCrLf &
            "At the moment there is no startup home file path set." & vbCrLf & vbCrLf & strHasINI)
        End If
    End Sub

    ''' <summary>
    ''' Every mouse-enter handler in this region overwrites the info box, and its paired mouse-leave
    ''' handler hands control back to TABUninstallShow so the hover text does not persist.
    ''' </summary>
    Private Sub chkUnFilesFolders_MouseLeave(sender As Object, e As EventArgs) Handles chkUnFilesFolders.MouseLeave
        TABUninstallShow()
    End Sub

    Private Sub chkDeleteRegOnExit_MouseEnter(sender As Object, e As EventArgs) Handles chkDeleteRegOnExit.MouseEnter
        SetText_rtxtOptionsUninstallInfo("Delete Registry on Program Close: " & vbCrLf & "Each time Mini Mouse Macro closes with this option selected the registry keys created will be deleted.")
    End Sub
    Private Sub chkDeleteRegOnExit_MouseLeave(sender As Object, e As EventArgs) Handles chkDeleteRegOnExit.MouseLeave
        TABUninstallShow()
    End Sub

    Private Sub chkNeverWritetoRegistry_MouseEnter(sender As Object, e As EventArgs) Handles chkNeverWritetoRegistry.MouseEnter
        SetText_rtxtOptionsUninstallInfo("Never write to registry: " & vbCrLf & "With this option selected no values will be written to the registry." & vbCrLf & vbCrLf &
            "For this option to be enabled a settings ini file will be made.  This file must stay in the same directory as the running MiniMouseMacro.exe." & vbCrLf & vbCrLf &
            "The MMM_settings.ini file takes precedence over any registry settings.")
    End Sub
    Private Sub chkNeverWritetoRegistry_MouseLeave(sender As Object, e As EventArgs) Handles chkNeverWritetoRegistry.MouseLeave
        TABUninstallShow()
    End Sub

    ''' <summary>
    ''' The only difference between the two branches is the final sentence, chosen by the same
    ''' on-disk existence check used for the Remove Files hover text.
    ''' </summary>
    Private Sub chkNeverWritetoINI_MouseEnter(sender As Object, e As EventArgs) Handles chkNeverWritetoINI.MouseEnter
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") Then
            SetText_rtxtOptionsUninstallInfo("Never write to INI: " & vbCrLf & "With this option selected no values will be written to the MMM_settings.ini if the file exists." & vbCrLf & vbCrLf &
            "With this option selected and with the option 'Never write to Registry' also selected there will be no settings saved by Mini Mouse Macro." & vbCrLf & vbCrLf &
            "MMM_settings.ini does exist in the directory.")
        Else
            SetText_rtxtOptionsUninstallInfo("Never write to INI: " & vbCrLf & "With this option selected no values will be written to the MMM_settings.ini if the file exists." & vbCrLf & vbCrLf &
            "With this option selected and with the option 'Never write to Registry' also selected there will be no settings saved by Mini Mouse Macro." & vbCrLf & vbCrLf &
            "MMM_settings.ini does not exist in the directory.")
        End If

    End Sub
    Private Sub chkNeverWritetoINI_MouseLeave(sender As Object, e As EventArgs) Handles chkNeverWritetoINI.MouseLeave
        TABUninstallShow()
    End Sub

    Private Sub chkDeleteINIonExit_MouseEnter(sender As Object, e As EventArgs) Handles chkDeleteINIonExit.MouseEnter
        SetText_rtxtOptionsUninstallInfo("Delete INI on Program Close: " & vbCrLf & "Each time Mini Mouse Macro closes with this option selected if MMM_settings.ini exists in the same directory it will be deleted.")
    End Sub
    Private Sub chkDeleteINIonExit_MouseLeave(sender As Object, e As EventArgs) Handles chkDeleteINIonExit.MouseLeave
        TABUninstallShow()
    End Sub
#End Region
#Region "Tab Options|Event Log"
    ''' <summary>
    ''' Flips boolEventLoggingEnabled first, then derives the toggle image, the EventLog form's top
    ''' panel state and chkDisableEventLogging from the new value, so all three follow the flag. The
    ''' "disabled" event is queued only on the True to False transition, after the flag is already
    ''' False; nothing is queued when logging turns back on.
    ''' </summary>
    Private Sub picToggleOnOff_Click(sender As Object, e As EventArgs) Handles picToggleOnOff.Click
        If boolEventLoggingEnabled = True Then
            boolEventLoggingEnabled = False
            EventArrayAdd("1|evt|Loading settings - Event logging disabled in settings|evt|1", "info")
        ElseIf boolEventLoggingEnabled = False Then
            boolEventLoggingEnabled = True
        End If

        If boolEventLoggingEnabled = True Then
            picToggleOnOff.Image = My.Resources.ToggleOn
        Else
            picToggleOnOff.Image = My.Resources.toggleOff
        End If

        ' Any exception from touching the EventLog form's panel or the checkbox is discarded. The
        ' flag and image changes made above stay in place even if this block fails. Note that the
        ' checkbox ends up Checked when logging is enabled.
        Try
            If boolEventLoggingEnabled = True Then
                EventLog.FLPTop.Enabled = True
                chkDisableEventLogging.CheckState = CheckState.Checked
            Else
                EventLog.FLPTop.Enabled = False
                chkDisableEventLogging.CheckState = CheckState.Unchecked
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the All Events limit to 5000. Assigning txtEventsAll.Text raises TextChanged only
    ''' when the text actually changes, so changing from "300" runs txtEventsAll_TextChanged, which
    ''' re-validates and reassigns 5000 and calls TABEventLogShow before the explicit call below
    ''' runs it again.
    ''' </summary>
    Private Sub PBEventLog_All_Click(sender As Object, e As EventArgs) Handles PBEventLog_All.Click
        intstrEvent_All = 5000
        txtEventsAll.Text = "5000"
        TABEventLogShow()
    End Sub

    ''' <summary>
    ''' Same reset pattern as the All Events button, but with 1000. The Info, Warning, Error, Macro
    ''' and Recording buttons all use that value.
    ''' </summary>
    Private Sub PBEventLog_Info_Click(sender As Object, e As EventArgs) Handles PBEventLog_Info.Click
        intstrEvent_info = 1000
        txtEventsInfo.Text = "1000"
        TABEventLogShow()
    End Sub

    Private Sub PBEventLog_War_Click(sender As Object, e As EventArgs) Handles PBEventLog_War.Click
        intstrEvent_war = 1000
        txtEventsWar.Text = "1000"
        TABEventLogShow()
    End Sub

    Private Sub PBEventLog_error_Click(sender As Object, e As EventArgs) Handles PBEventLog_error.Click
        intstrEvent_err = 1000
        txtEventsErr.Text = "1000"
        TABEventLogShow()
    End Sub

    Private Sub PBEventLog_Macros_Click(sender As Object, e As EventArgs) Handles PBEventLog_Macros.Click
        intstrEvent_macro = 1000
        txtEventsMacro.Text = "1000"
        TABEventLogShow()
    End Sub

    Private Sub PBEventLog_Record_Click(sender As Object, e As EventArgs) Handles PBEventLog_Record.Click
        intstrEvent_record = 1000
        txtEventsRecording.Text = "1000"
        TABEventLogShow()
    End Sub

    ''' <summary>
    ''' The flag is set True before the save dialog opens. If the dialog is cancelled,
    ''' boolEventLogWriteOut stays True and strEventLogWriteOutFile keeps whatever it held before,
    ''' possibly an empty string. An Indeterminate state matches neither branch and changes nothing.
    ''' </summary>
    Private Sub chkEventLogWriteOut_Click(sender As Object, e As EventArgs) Handles chkEventLogWriteOut.Click
        If chkEventLogWriteOut.CheckState = CheckState.Checked Then
            boolEventLogWriteOut = True
            ' With OverwritePrompt off, picking an existing file gives no confirmation. Whether
            ' that file is appended to or cleared depends on boolEventLogWriteOutOverwrite, not on
            ' this dialog.
            SFDRecordtoFile.OverwritePrompt = False

            ' And, unlike AndAlso, evaluates both operands. ShowDialog still runs first, and
            ' FileName is read after it returns whatever the result.
            If SFDRecordtoFile.ShowDialog = DialogResult.OK And SFDRecordtoFile.FileName.Length > 0 Then
                strEventLogWriteOutFile = SFDRecordtoFile.FileName
                TABEventLogShow()
            End If
        ElseIf chkEventLogWriteOut.CheckState = CheckState.Unchecked Then
            boolEventLogWriteOut = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into boolEventLogWriteOutOverwrite. It only takes effect together with
    ''' boolEventLogWriteOut, as the overwrite hover text explains.
    ''' </summary>
    Private Sub chkEventLogWriteOutOverwrite_Click(sender As Object, e As EventArgs) Handles chkEventLogWriteOutOverwrite.Click
        If chkEventLogWriteOutOverwrite.CheckState = CheckState.Checked Then
            boolEventLogWriteOutOverwrite = True
        ElseIf chkEventLogWriteOutOverwrite.CheckState = CheckState.Unchecked Then
            boolEventLogWriteOutOverwrite = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the default form instance. Repeated clicks reuse the same EventLogRawViewer window and
    ''' raise it, rather than opening another.
    ''' </summary>
    Private Sub picEventLogOpenLogFile_Click(sender As Object, e As EventArgs) Handles picEventLogOpenLogFile.Click
        EventLogRawViewer.Show()
        EventLogRawViewer.BringToFront()
    End Sub

    ''' <summary>
    ''' The ON/OFF suffix is read from boolEventLoggingEnabled at hover time, so it reflects the
    ''' last click on picToggleOnOff.
    ''' </summary>
    Private Sub picToggleOnOff_MouseEnter(sender As Object, e As EventArgs) Handles picToggleOnOff.MouseEnter
        If boolEventLoggingEnabled = True Then
            SetText_rtxtOptionsEventLog("Event Logging On/Off" & vbCrLf & "Enable or disable the global logging of all events." & vbCrLf & vbCrLf & "Global logging is currently: ON")
        Else
            SetText_rtxtOptionsEventLog("Event Logging On/Off" & vbCrLf & "Enable or disable the global logging of all events." & vbCrLf & vbCrLf & "Global logging is currently: OFF")
        End If
    End Sub

    Private Sub picToggleOnOff_MouseLeave(sender As Object, e As EventArgs) Handles picToggleOnOff.MouseLeave
        TABEventLogShow()
    End Sub


    ''' <summary>
    ''' Each logging-limit help text appears twice, once for the reset button and once for its text
    ''' box, so a wording change must be made in both handlers.
    ''' </summary>
    Private Sub PBEventLog_All_MouseEnter(sender As Object, e As EventArgs) Handles PBEventLog_All.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: All Events" & vbCrLf & "The maximum value of the log for all events." & vbCrLf & vbCrLf & "'All Events' is the log that contains the complete history of all events that occure.")
    End Sub

    Private Sub PBEventLog_All_MouseLeave(sender As Object, e As EventArgs) Handles PBEventLog_All.MouseLeave
        TABEventLogShow()
    End Sub


    Private Sub PBEventLog_Info_MouseEnter(sender As Object, e As EventArgs) Handles PBEventLog_Info.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Information" & vbCrLf & "The maximum value of the log for Information events." & vbCrLf & vbCrLf & "'Information' events log basic system wide notifications.")
    End Sub

    Private Sub PBEventLog_Info_MouseLeave(sender As Object, e As EventArgs) Handles PBEventLog_Info.MouseLeave
        TABEventLogShow()
    End Sub

    Private Sub PBEventLog_War_MouseEnter(sender As Object, e As EventArgs) Handles PBEventLog_War.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Warning" & vbCrLf & "The maximum value of the log for Warning events." & vbCrLf & vbCrLf & "'Warning' events log all warnings thrown.")
    End Sub

    Private Sub PBEventLog_War_MouseLeave(sender As Object, e As EventArgs) Handles PBEventLog_War.MouseLeave
        TABEventLogShow()
    End Sub

    Private Sub PBEventLog_error_MouseEnter(sender As Object, e As EventArgs) Handles PBEventLog_error.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Error" & vbCrLf & "The maximum value of the log for Error events." & vbCrLf & vbCrLf & "'Error' events log all errors thrown.")
    End Sub

    Private Sub PBEventLog_error_MouseLeave(sender As Object, e As EventArgs) Handles PBEventLog_error.MouseLeave
        TABEventLogShow()
    End Sub


    Private Sub PBEventLog_Macros_MouseEnter(sender As Object, e As EventArgs) Handles PBEventLog_Macros.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Macro" & vbCrLf & "The maximum value of the log for Macro events." & vbCrLf & vbCrLf & "'Macro' events log those from running macros.  These include basic macro events, such as macro line execution, as well as conditional macro evaluation at runtime.")
    End Sub

    Private Sub PBEventLog_Macros_MouseLeave(sender As Object, e As EventArgs) Handles PBEventLog_Macros.MouseLeave
        TABEventLogShow()
    End Sub


    Private Sub PBEventLog_Record_MouseEnter(sender As Object, e As EventArgs) Handles PBEventLog_Record.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Recording" & vbCrLf & "The maximum value of the log for Recording events." & vbCrLf & vbCrLf & "'Recording' events log those from recording macros.")
    End Sub

    Private Sub PBEventLog_Record_MouseLeave(sender As Object, e As EventArgs) Handles PBEventLog_Record.MouseLeave
        TABEventLogShow()
    End Sub


    ''' <summary>
    ''' Same text as PBEventLog_All_MouseEnter so the box and its reset button describe the same
    ''' limit.
    ''' </summary>
    Private Sub txtEventsAll_MouseEnter(sender As Object, e As EventArgs) Handles txtEventsAll.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: All Events" & vbCrLf & "The maximum value of the log for all events." & vbCrLf & vbCrLf & "'All Events' is the log that contains the complete history of all events that occure.")
    End Sub

    Private Sub txtEventsAll_MouseLeave(sender As Object, e As EventArgs) Handles txtEventsAll.MouseLeave
        TABEventLogShow()
    End Sub

    Private Sub txtEventsInfo_MouseEnter(sender As Object, e As EventArgs) Handles txtEventsInfo.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Information" & vbCrLf & "The maximum value of the log for Information events." & vbCrLf & vbCrLf & "'Information' events log basic system wide notifications.")
    End Sub

    Private Sub txtEventsInfo_MouseLeave(sender As Object, e As EventArgs) Handles txtEventsInfo.MouseLeave
        TABEventLogShow()
    End Sub

    Private Sub txtEventsWar_MouseEnter(sender As Object, e As EventArgs) Handles txtEventsWar.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Warning" & vbCrLf & "The maximum value of the log for Warning events." & vbCrLf & vbCrLf & "'Warning' events log all warnings thrown.")
    End Sub

    Private Sub txtEventsWar_MouseLeave(sender As Object, e As EventArgs) Handles txtEventsWar.MouseLeave
        TABEventLogShow()
    End Sub

    Private Sub txtEventsErr_MouseEnter(sender As Object, e As EventArgs) Handles txtEventsErr.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Error" & vbCrLf & "The maximum value of the log for Error events." & vbCrLf & vbCrLf & "'Error' events log all errors thrown.")
    End Sub

    Private Sub txtEventsErr_MouseLeave(sender As Object, e As EventArgs) Handles txtEventsErr.MouseLeave
        TABEventLogShow()
    End Sub

    Private Sub txtEventsMacro_MouseEnter(sender As Object, e As EventArgs) Handles txtEventsMacro.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Macro" & vbCrLf & "The maximum value of the log for Macro events." & vbCrLf & vbCrLf & "'Macro' events log those from running macros.  These include basic macro events, such as macro line execution, as well as conditional macro evaluation at runtime.")
    End Sub

    Private Sub txtEventsMacro_MouseLeave(sender As Object, e As EventArgs) Handles txtEventsMacro.MouseLeave
        TABEventLogShow()
    End Sub

    Private Sub txtEventsRecording_MouseEnter(sender As Object, e As EventArgs) Handles txtEventsRecording.MouseEnter
        SetText_rtxtOptionsEventLog("Logging Limit: Recording" & vbCrLf & "The maximum value of the log for Recording events." & vbCrLf & vbCrLf & "'Recording' events log those from recording macros.")
    End Sub

    Private Sub txtEventsRecording_MouseLeave(sender As Object, e As EventArgs) Handles txtEventsRecording.MouseLeave
        TABEventLogShow()
    End Sub

    ''' <summary>
    ''' The 2500 figure in this text matches the wording of the warning prompt in doeventtextcheck.
    ''' The prompt itself triggers above 2000.
    ''' </summary>
    Private Sub txtEvent_LogEntryLimit_MouseEnter(sender As Object, e As EventArgs) Handles txtEvent_LogEntryLimit.MouseEnter
        SetText_rtxtOptionsEventLog("Log Entry Limit" & vbCrLf & "The maximum amount of entries displayed in the log.  When the maximum is reached events will roll over, removing the oldest event to make room for the newest." & vbCrLf & vbCrLf & "A value no greater than 2500 is recommended.")
    End Sub

    Private Sub txtEvent_LogEntryLimit_MouseLeave(sender As Object, e As EventArgs) Handles txtEvent_LogEntryLimit.MouseLeave
        TABEventLogShow()
    End Sub


    ''' <summary>
    ''' The output path is shown only while boolEventLogWriteOut is True. The path comes from the
    ''' last accepted save dialog.
    ''' </summary>
    Private Sub chkEventLogWriteOut_MouseEnter(sender As Object, e As EventArgs) Handles chkEventLogWriteOut.MouseEnter
        If boolEventLogWriteOut = True Then
            SetText_rtxtOptionsEventLog("Output to file" & vbCrLf & "When enabled the event log will output directly to a file." & vbCrLf & vbCrLf & "Output to file is Enabled" & vbCrLf & "Output path is " & strEventLogWriteOutFile)
        Else
            SetText_rtxtOptionsEventLog("Output to file" & vbCrLf & "When enabled the event log will output directly to a file." & vbCrLf & vbCrLf & "Output to file is disabled")
        End If
    End Sub

    Private Sub chkEventLogWriteOut_MouseLeave(sender As Object, e As EventArgs) Handles chkEventLogWriteOut.MouseLeave
        TABEventLogShow()
    End Sub


    ''' <summary>
    ''' Three outcomes. With overwrite on and output off, the text adds a note that output must be
    ''' enabled. With both on, it says only that overwrite is enabled. With overwrite off,
    ''' boolEventLogWriteOut is not consulted at all.
    ''' </summary>
    Private Sub chkEventLogWriteOutOverwrite_MouseEnter(sender As Object, e As EventArgs) Handles chkEventLogWriteOutOverwrite.MouseEnter
        If boolEventLogWriteOutOverwrite = True Then
            If boolEventLogWriteOut = False Then
                SetText_rtxtOptionsEventLog("Overwrite" & vbCrLf & "When enabled the event log output file will clear each time Mini Mouse Macro is started." & vbCrLf & vbCrLf & "Overwrite at startup is Enabled" & vbCrLf & vbCrLf & "Output to file is Disabled.  This must be enabled to clear the output file.")
            Else
                SetText_rtxtOptionsEventLog("Overwrite" & vbCrLf & "When enabled the event log output file will clear each time Mini Mouse Macro is started." & vbCrLf & vbCrLf & "Overwrite at startup is Enabled")
            End If
        Else
            SetText_rtxtOptionsEventLog("Overwrite" & vbCrLf & "When enabled the event log output file will clear each time Mini Mouse Macro is started." & vbCrLf & vbCrLf & "Overwrite at startup is Disabled")
        End If
    End Sub

    Private Sub chkEventLogWriteOutOverwrite_MouseLeave(sender As Object, e As EventArgs) Handles chkEventLogWriteOutOverwrite.MouseLeave
        TABEventLogShow()
    End Sub

    ''' <summary>
    ''' An empty strEventLogWriteOutFile selects the "no log file" wording; otherwise the stored
    ''' path is quoted in parentheses.
    ''' </summary>
    Private Sub picEventLogOpenLogFile_MouseEnter(sender As Object, e As EventArgs) Handles picEventLogOpenLogFile.MouseEnter
        If strEventLogWriteOutFile = "" Then
            SetText_rtxtOptionsEventLog("Open log file" & vbCrLf & "Open the log file for viewing.  There is currently no log file.")
        Else
            SetText_rtxtOptionsEventLog("Open log file" & vbCrLf & "Open the log file (" & strEventLogWriteOutFile & ") for viewing.")
        End If
    End Sub

    Private Sub picEventLogOpenLogFile_MouseLeave(sender As Object, e As EventArgs) Handles picEventLogOpenLogFile.MouseLeave
        TABEventLogShow()
    End Sub

    ''' <summary>
    ''' Identical to the picture's hover text so the label and the icon read the same.
    ''' </summary>
    Private Sub lblEventLogOpenLogFile_MouseEnter(sender As Object, e As EventArgs) Handles lblEventLogOpenLogFile.MouseEnter
        If strEventLogWriteOutFile = "" Then
            SetText_rtxtOptionsEventLog("Open log file" & vbCrLf & "Open the log file for viewing.  There is currently no log file.")
        Else
            SetText_rtxtOptionsEventLog("Open log file" & vbCrLf & "Open the log file (" & strEventLogWriteOutFile & ") for viewing.")
        End If
    End Sub

    Private Sub lblEventLogOpenLogFile_MouseLeave(sender As Object, e As EventArgs) Handles lblEventLogOpenLogFile.MouseLeave
        TABEventLogShow()
    End Sub
    ''' <summary>
    ''' Validates one limit box and reports whether its text may be copied into a field. The result
    ''' is True only when the text is numeric, converts to Integer and is at least 1. The colour is
    ''' crimson for non-numeric text and forest green otherwise. An empty box is not numeric, so the
    ''' field keeps its old value. CInt rounds decimal text, so "12.6" passes as 13.
    ''' </summary>
    Private Function doeventtextcheck(strText As String, txtbox As TextBox, Optional boolEventLogEntryLimit As Boolean = False) As Boolean
        If IsNumeric(strText) = False Then
            txtbox.ForeColor = Color.Crimson
            Return False
        Else
            txtbox.ForeColor = Color.ForestGreen
            Try
                Dim intText As Integer = CInt(strText)
                ' The over-2000 warning applies only when the caller passes True, which only the
                ' log entry limit box does. Typing "2500" fires TextChanged for "2", "25", "250"
                ' and "2500", and the prompt comes on the last keystroke only.
                If boolEventLogEntryLimit = True Then
                    If boolEventEntryLimitHigh = False Then
                        If intText > 2000 Then
                            If boolEventEntryLimitHigh = False Then
                                ' When strSelectedTabStartup has any other value, no prompt is
                                ' shown and boolEventEntryLimitHigh stays False, so the warning
                                ' can still appear on a later edit.
                                If strSelectedTabStartup = "eventlog" Then 'To prevent over prompting
                                    MsgBox("The logging limit entry is very high (over 2000)." & vbCrLf & vbCrLf & "A high entry limit may effect performance on some systems when new entries are added.  A value of no greater than 2500 is recommended for most systems.", MsgBoxStyle.Exclamation, "Large Event Log Limit")
                                    ' boolEventEntryLimitHigh is shared with the over-10,000
                                    ' prompt below. Once either prompt has been shown, neither
                                    ' shows again, e.g. after the 2000 prompt for 3000, typing
                                    ' 20000 into the All box stays silent.
                                    boolEventEntryLimitHigh = True
                                End If
                            End If
                        End If
                    End If
                End If

                ' Zero or negative values are clamped. Writing "1" back into the box raises
                ' TextChanged again: the nested check on "1" returns True and stores 1 in the
                ' field, while this outer call returns False so its own caller stores nothing.
                If intText < 1 Then
                    intText = 1
                    txtbox.Text = intText
                    Return False
                End If

                ' A value above 10,000 only triggers an advisory; it is not rejected and falls
                ' through to Return True, so e.g. 20000 is stored.
                If intText > 10000 Then
                    If strSelectedTabStartup = "eventlog" Then 'To prevent over prompting
                        If boolEventEntryLimitHigh = False Then
                            MsgBox("The logging limit entry is high (over 10,000)." & vbCrLf & vbCrLf & "A high logging entry can effect performance on some older systems (large array value, increased memory consumption).", MsgBoxStyle.Information, "Large Logging Value")
                            boolEventEntryLimitHigh = True
                        End If
                    End If
                End If
            Catch ex As OverflowException
                MsgBox("The value can not be greater than 2147483646.", MsgBoxStyle.Exclamation, "Value Error")
                txtbox.Text = "1000"
                txtbox.ForeColor = Color.ForestGreen
                Return False
            Catch ex As Exception
                txtbox.Text = "1000"
                txtbox.ForeColor = Color.ForestGreen
                Return False
            End Try
            Return True
        End If
    End Function

    Private Sub txtEventsAll_TextChanged(sender As Object, e As EventArgs) Handles txtEventsAll.TextChanged
        ' The field is assigned only after doeventtextcheck returns True, so CInt here cannot fail
        ' on the same text. Rejected text leaves intstrEvent_All at its previous value.
        If doeventtextcheck(txtEventsAll.Text, txtEventsAll) = True Then
            intstrEvent_All = CInt(txtEventsAll.Text)
            TABEventLogShow()
        End If
    End Sub

    Private Sub txtEventsInfo_TextChanged(sender As Object, e As EventArgs) Handles txtEventsInfo.TextChanged
        If doeventtextcheck(txtEventsInfo.Text, txtEventsInfo) = True Then
            intstrEvent_info = CInt(txtEventsInfo.Text)
            TABEventLogShow()
        End If
    End Sub

    Private Sub txtEventsWar_TextChanged(sender As Object, e As EventArgs) Handles txtEventsWar.TextChanged
        If doeventtextcheck(txtEventsWar.Text, txtEventsWar) = True Then
            intstrEvent_war = CInt(txtEventsWar.Text)
            TABEventLogShow()
        End If
    End Sub

    Private Sub txtEventsErr_TextChanged(sender As Object, e As EventArgs) Handles txtEventsErr.TextChanged
        If doeventtextcheck(txtEventsErr.Text, txtEventsErr) = True Then
            intstrEvent_err = CInt(txtEventsErr.Text)
            TABEventLogShow()
        End If
    End Sub

    Private Sub txtEventsMacro_TextChanged(sender As Object, e As EventArgs) Handles txtEventsMacro.TextChanged
        If doeventtextcheck(txtEventsMacro.Text, txtEventsMacro) = True Then
            intstrEvent_macro = CInt(txtEventsMacro.Text)
            TABEventLogShow()
        End If
    End Sub

    Private Sub txtEventsRecording_TextChanged(sender As Object, e As EventArgs) Handles txtEventsRecording.TextChanged
        If doeventtextcheck(txtEventsRecording.Text, txtEventsRecording) = True Then
            intstrEvent_record = CInt(txtEventsRecording.Text)
            TABEventLogShow()
        End If
    End Sub

    Private Sub txtEvent_LogEntryLimit_TextChanged(sender As Object, e As EventArgs) Handles txtEvent_LogEntryLimit.TextChanged
        ' Passing True enables the over-2000 prompt, which is reserved for the entry limit that
        ' caps how many lines the log displays.
        If doeventtextcheck(txtEvent_LogEntryLimit.Text, txtEvent_LogEntryLimit, True) = True Then
            intEventLogEntryLimit = CInt(txtEvent_LogEntryLimit.Text)
            TABEventLogShow()
        End If
    End Sub
#End Region


#Region "Tab Options | Remote Connection"
    ''' <summary>
    ''' pbobject is late bound, so .image is resolved at run time by name. Any failure, such as an
    ''' object with no such property, is discarded and leaves the object unchanged.
    ''' </summary>
    Private Sub PBEnable_Disable(boolEnable As Boolean, pbobject As Object)
        Try
            If boolEnable = True Then
                pbobject.image = My.Resources.ToggleOn
            Else
                pbobject.image = My.Resources.toggleOff
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Gate used only on the off-to-on path of each remote toggle. Switching a toggle off never
    ''' consults it, so dependent options can always be turned off even while the master switch is
    ''' off.
    ''' </summary>
    Private Function CheckRemoteEnabled() As Boolean
        If boolRemoteEnabled = False Then
            MsgBox("'Remote Connections' must be enabled to allow any remote setttings", MsgBoxStyle.Critical, "Remote Connections - Disabled")
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' sender is the clicked picture box, so its image is set late bound. When the gate refuses,
    ''' Exit Sub returns before TABRemoteShow, leaving both the flag and the image untouched.
    ''' </summary>
    Private Sub PBEnablewithprogramload_Click(sender As Object, e As EventArgs) Handles PBEnablewithprogramload.Click
        If boolenablewithprogramload_remote = True Then
            sender.Image = My.Resources.toggleOff
            boolenablewithprogramload_remote = False
        ElseIf boolenablewithprogramload_remote = False Then
            If CheckRemoteEnabled() = False Then
                Exit Sub
            End If
            sender.Image = My.Resources.ToggleOn
            boolenablewithprogramload_remote = True
        End If
        TABRemoteShow()
    End Sub

    Private Sub PBipport_Click(sender As Object, e As EventArgs) Handles PBipport.Click
        If boolipport_remote = True Then
            'IP Connection Enabled, so disable it
            boolipport_remote = False
            sender.Image = My.Resources.toggleOff
            ' Only an existing TCP connection is closed; with boolTCPConnection False, the toggle
            ' just turns off without calling Main.
            If boolTCPConnection = True Then
                Main.Condition_Run_Remote("close")
            End If
        ElseIf boolipport_remote = False Then
            If CheckRemoteEnabled() = False Then
                Exit Sub
            End If
            'IP Connection Disabled, so enable it
            If boolTCPConnection = False Then
                ' The connect happens only when no connection is flagged. CInt(strLocalPort) needs
                ' a numeric port string; non-numeric or empty text throws here, before
                ' boolipport_remote and the image change. After a normal return, the flag is set
                ' True whatever the connection attempt did.
                tcpsocketconnect(strLocalIP, CInt(strLocalPort))
            End If

            boolipport_remote = True
            sender.Image = My.Resources.ToggleOn
        End If
        TABRemoteShow()
    End Sub

    Private Sub PBEnablereceivingwithprogramload_Click(sender As Object, e As EventArgs) Handles PBEnablereceivingwithprogramload.Click
        If boolEnablereceivingwithprogramload_remote = True Then
            boolEnablereceivingwithprogramload_remote = False
            sender.Image = My.Resources.toggleOff
        ElseIf boolEnablereceivingwithprogramload_remote = False Then
            If CheckRemoteEnabled() = False Then
                Exit Sub
            End If
            boolEnablereceivingwithprogramload_remote = True
            sender.Image = My.Resources.ToggleOn
        End If

        TABRemoteShow()
    End Sub

    Private Sub PBenablesendingfromthismmm_Click(sender As Object, e As EventArgs) Handles PBenablesendingfromthismmm.Click
        If boolenablesendingfromthismmm_remote = True Then
            boolenablesendingfromthismmm_remote = False
            sender.Image = My.Resources.toggleOff
        ElseIf boolenablesendingfromthismmm_remote = False Then
            If CheckRemoteEnabled() = False Then
                Exit Sub
            End If
            boolenablesendingfromthismmm_remote = True
            sender.Image = My.Resources.ToggleOn
        End If
        TABRemoteShow()
    End Sub

    Private Sub PBenablesendingwithprogramload_Click(sender As Object, e As EventArgs) Handles PBenablesendingwithprogramload.Click
        If boolenablesendingwithprogramload_remote = True Then
            boolenablesendingwithprogramload_remote = False
            sender.Image = My.Resources.toggleOff
        ElseIf boolenablesendingwithprogramload_remote = False Then
            If CheckRemoteEnabled() = False Then
                Exit Sub
            End If
            boolenablesendingwithprogramload_remote = True
            sender.Image = My.Resources.ToggleOn
        End If
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Besides the flag and image, this toggle also enables or disables rtxtRemoteConnectionList,
    ''' keeping the box editable only while the list option is on.
    ''' </summary>
    Private Sub PBConnectionListEnable_Click(sender As Object, e As EventArgs) Handles PBConnectionListEnable.Click
        If boolConnectionListEnable_remote = True Then
            rtxtRemoteConnectionList.Enabled = False
            boolConnectionListEnable_remote = False
            sender.Image = My.Resources.toggleOff
        ElseIf boolConnectionListEnable_remote = False Then
            If CheckRemoteEnabled() = False Then
                Exit Sub
            End If

            rtxtRemoteConnectionList.Enabled = True
            boolConnectionListEnable_remote = True
            sender.Image = My.Resources.ToggleOn
        End If
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Turning the master switch off clears every dependent remote flag, disables the connection
    ''' list and the IP and port boxes, and resets all seven toggle images to off, the master
    ''' included, through PBEnable_Disable.
    ''' </summary>
    Private Sub PBRemoteEnableDisable_Click(sender As Object, e As EventArgs) Handles PBRemoteEnableDisable.Click
        If boolRemoteEnabled = True Then
            boolRemoteEnabled = False

            rtxtRemoteConnectionList.Enabled = False
            boolConnectionListEnable_remote = False
            boolenablesendingwithprogramload_remote = False
            boolenablesendingfromthismmm_remote = False
            boolEnablereceivingwithprogramload_remote = False
            boolenablewithprogramload_remote = False
            boolipport_remote = False
            boolenablewithprogramload_remote = False
            ' lstPBs is rebuilt from scratch on every switch-off, so it holds only these seven
            ' controls for the loop below.
            lstPBs = New List(Of Object)
            lstPBs.Add(PBConnectionListEnable)
            lstPBs.Add(PBEnablewithprogramload)
            lstPBs.Add(PBenablesendingwithprogramload)
            lstPBs.Add(PBenablesendingfromthismmm)
            lstPBs.Add(PBEnablereceivingwithprogramload)
            lstPBs.Add(PBipport)
            lstPBs.Add(PBRemoteEnableDisable)
            For Each pb In lstPBs
                PBEnable_Disable(False, pb)
            Next
            txtServerIP.Enabled = False
            txtPort.Enabled = False
            EventArrayAdd("1|evt|Loading settings - Remote connections disabled in settings|evt|1", "info")
        ElseIf boolRemoteEnabled = False Then
            boolRemoteEnabled = True
            PBRemoteEnableDisable.Image = My.Resources.ToggleOn
            txtServerIP.Enabled = True
            txtPort.Enabled = True
            EventArrayAdd("1|evt|Loading settings - Remote connections enabled in settings|evt|1", "info")
        End If
        TABRemoteShow()
    End Sub

    Private Sub lblRemoteconnectioninfo_Click(sender As Object, e As EventArgs) Handles lblRemoteconnectioninfo.Click
        ' Process.Start with an address hands it to the shell, which opens it in the default
        ' handler. The help picture box below does the same.
        System.Diagnostics.Process.Start("https://www.macrotool.example/remote.html")
    End Sub

    Private Sub PBRemoteHelp_Click(sender As Object, e As EventArgs) Handles PBRemoteHelp.Click
        System.Diagnostics.Process.Start("https://www.macrotool.example/remote.html")
    End Sub

    ''' <summary>
    ''' Uses the default RemoteDialog instance, so repeated clicks show the same form.
    ''' </summary>
    Private Sub PBRemoteConnections_Click(sender As Object, e As EventArgs) Handles PBRemoteConnections.Click
        RemoteDialog.Show()
    End Sub

    Private Sub txtServerIP_TextChanged(sender As Object, e As EventArgs) Handles txtServerIP.TextChanged
        ' Every keystroke copies the raw text into strLocalIP without validation. PBipport_Click
        ' later passes that value to tcpsocketconnect when connecting.
        strLocalIP = txtServerIP.Text
        TABRemoteShow()
    End Sub
#End Region
End Class
