' Drives the settings window: loading and closing it, saving or restoring settings, reacting to
' tab changes, and updating its controls from other threads. On load it restores the saved size
' and position, fills the controls through LoadActiveSettingResults, and opens the tab named by
' strSelectedTabStartup. Closing the window and Save choose between the registry and the INI file
' in the same way: the INI file is used only if MMM_Settings.ini already exists in the application
' directory, and otherwise the registry is tried. Each tab change runs that tab's Show or refresh
' routine. The SetText_ and SetObj_ helpers use Invoke to move control writes onto the UI thread,
' so background workers can call them.
Imports System.Threading
Imports System.IO.Compression
Imports Microsoft.Win32
Imports System.IO

Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The variables auto-refresh flag is cleared and the active-settings timer stopped before
    ''' saving, so neither keeps running against a closed form. Every branch ends in Exit Sub
    ''' whatever the writers return, so a failed save on close is never reported, unlike in Save.
    ''' </summary>
    Private Sub Settings_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        boolVariableAutoRefresh = False
        TimerActiveSystemSettings.Stop()
        GC.Collect()

        If boolDisableAutoSave = False Then
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") Then
                ' Both stores are written only when neither "never write" flag is set. VB's And
                ' does not short-circuit, so Save_INI runs even when the registry write returns
                ' False.
                If boolNeverWritetoRegistry = False And boolNeverWritetoIni = False Then
                    If WriteSettings_registrySetValue() = True And Save_INI() = True Then
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                ElseIf boolNeverWritetoIni = False Then
                    If Save_INI() = True Then
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                End If
            End If
            ' Reached when no INI file exists, or when it exists but INI writing is blocked. If
            ' the registry is also blocked, nothing is written.
            If boolNeverWritetoRegistry = False Then
                If WriteSettings_registrySetValue() = True Then
                    Exit Sub
                Else
                    Exit Sub
                End If
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A failure creating the performance counters is swallowed. They are then left unset and
        ' the form still loads.
        Try
            PerfCounter = New PerformanceCounter("Processor", "% Processor Time", "_Total")
            pcMemory = New PerformanceCounter()
        Catch ex As Exception

        End Try

        ' The screen-record page is removed from the tab control on every load, and nothing in
        ' this method adds it back.
        TabOptions.TabPages.Remove(TBScreenRecord)

        Try
            ' Saved geometry is applied only when both dimensions are non-zero and a location was
            ' stored. For example, width 800 with height 0 leaves size and location at their
            ' designer values. Comparing a Point with Nothing compares it with Point.Empty, so a
            ' stored location of (0,0) counts as absent.
            If intSettingsPageHeight <> 0 And intSettingsPageWidth <> 0 Then
                If pntSettingsPageXposYpos <> Nothing Then
                    Me.Width = intSettingsPageWidth
                    Me.Height = intSettingsPageHeight
                    Me.Location = pntSettingsPageXposYpos
                End If
            End If
        Catch ex As Exception
        End Try
        ' The controls are filled from the current settings before a tab is picked, so the tab
        ' routines see loaded values.
        LoadActiveSettingResults()

        ' Keys match exactly and are case-sensitive. An empty or unknown value opens TBSettings.
        ' Only the "options" case calls a Show routine directly here.
        If strSelectedTabStartup = "options" Then
            TabOptions.SelectedTab = TBSettings
            TABOptionsShow()
        ElseIf strSelectedTabStartup = "recordoptions" Then
            TabOptions.SelectedTab = TBRecordOptions
        ElseIf strSelectedTabStartup = "hotkeys" Then
            TabOptions.SelectedTab = TBHotkeys
        ElseIf strSelectedTabStartup = "quicklaunch" Then
            TabOptions.SelectedTab = TBQuickLaunch
        ElseIf strSelectedTabStartup = "macroqueue" Then
            TabOptions.SelectedTab = TBMarcoQueue
        ElseIf strSelectedTabStartup = "updates" Then
            TabOptions.SelectedTab = TBUpdates
        ElseIf strSelectedTabStartup = "loadedsettings" Then
            TabOptions.SelectedTab = TBLoadedSettings
        ElseIf strSelectedTabStartup = "uninstall" Then
            TabOptions.SelectedTab = TBUninstall
        ElseIf strSelectedTabStartup = "macro" Then
            TabOptions.SelectedTab = TBMacro
        ElseIf strSelectedTabStartup = "variables" Then
            TabOptions.SelectedTab = TBVariables
        ElseIf strSelectedTabStartup = "screenrecord" Then
            TabOptions.SelectedTab = TBScreenRecord
        ElseIf strSelectedTabStartup = "sounds" Then
            TabOptions.SelectedTab = TBSounds
        ElseIf strSelectedTabStartup = "eventlog" Then
            TabOptions.SelectedTab = TBEventLog
        ElseIf strSelectedTabStartup = "remote" Then
            TabOptions.SelectedTab = TBRemote
        Else
            TabOptions.SelectedTab = TBSettings
        End If

        ' When always-on-top is set, both the main form and this window are made topmost. The
        ' returned values are not used.
        If boolIsOnTop = True Then
            Dim lngRetFor_v1_8_0_2 As Long = SetTopMostWindow(Main.Handle, True)
            Dim lngSRRetFor_v1_8_0_2 As Long = SetTopMostWindow(Me.Handle, True)
        End If

        ' Stored values above 1000 put the slider at 1000, but the label still shows the stored
        ' number. For example, 1500 gives a full slider and the text "1500 ms".
        If intSleepLClick <= 1000 Then
            TrackbarLClickSensitivity.Value = intSleepLClick
        Else
            TrackbarLClickSensitivity.Value = 1000
        End If
        lblLClickTrackSensitivity.Text = CStr(intSleepLClick) & " ms"

        ' Same clamping with a ceiling of 500. For example, 750 puts the slider at 500 and the
        ' label reads "750 ms".
        If intMouseCaptureRatio <= 500 Then
            TrackBarMouseCaptureRatio.Value = intMouseCaptureRatio
        Else
            TrackBarMouseCaptureRatio.Value = 500
        End If
        lblMouseCaptureRatio.Text = CStr(intMouseCaptureRatio) & " ms"

        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Each SetText_ helper works the same way. If InvokeRequired is true on its control, it calls
    ''' itself again through settextcallback on the form's thread, and Invoke blocks the caller
    ''' until that runs. On the UI thread it replaces the control's whole Text. Any exception is
    ''' swallowed, so a call that fails is silently dropped.
    ''' </summary>
    Public Sub SetText_rtxtOptionsMain(ByVal [text] As String)
        Try
            If Me.rtxtOptionsMain.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOptionsMain)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtOptionsMain.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same marshalling pattern, used for the remote tab's text box.
    ''' </summary>
    Public Sub SetText_rtxtRemote(ByVal [text] As String)
        Try
            If Me.rtxtRemote.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtRemote)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtRemote.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern, applied to a label rather than a text box.
    ''' </summary>
    Public Sub SetText_lblQL_Row(ByVal [text] As String)
        Try
            If Me.lblQL_Row.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_lblQL_Row)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.lblQL_Row.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetText_rtxtRecordOptions(ByVal [text] As String)
        Try
            If Me.rtxtRecordOptions.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtRecordOptions)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtRecordOptions.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Receives the DisplayActiveSettings output when the loaded-settings tab opens. The control's
    ''' name is spelled as shown, which differs from the method's name.
    ''' </summary>
    Public Sub SetText_rtxtSettingsRegIniDisplay(ByVal [text] As String)
        Try
            If Me.rtxtSettingsRegIniDsiplay.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtSettingsRegIniDisplay)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtSettingsRegIniDsiplay.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Called from the Updates branch of the tab handler, before the background check starts or
    ''' when update checking is disabled.
    ''' </summary>
    Public Sub SetText_rtxtOptionsUpdateInfo(ByVal [text] As String)
        Try
            If Me.rtxtOptionsUpdateInfo.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOptionsUpdateInfo)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtOptionsUpdateInfo.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetText_rtxtOptionsHotkeys(ByVal [text] As String)
        Try
            If Me.rtxtOptionsHotkeys.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOptionsHotkeys)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtOptionsHotkeys.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetText_rtxtOptionsEventLog(ByVal [text] As String)
        Try
            If Me.rtxtOptionsEventLog.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOptionsEventLog)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtOptionsEventLog.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetText_rtxtOptionsVariables(ByVal [text] As String)
        Try
            If Me.rtxtOptionsVariables.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOptionsVariables)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtOptionsVariables.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Receives the multi-line summary built in the Uninstall branch of the tab handler.
    ''' </summary>
    Public Sub SetText_rtxtOptionsUninstallInfo(ByVal [text] As String)
        Try
            If Me.rtxtOptionsUninstallinfo.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOptionsUninstallInfo)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtOptionsUninstallinfo.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetText_rtxtOptionsSounds(ByVal [text] As String)
        Try
            If Me.rtxtOptionsSounds.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOptionsSounds)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtOptionsSounds.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other helpers, this one checks InvokeRequired on the form, not the control, and
    ''' appends instead of replacing. After appending it moves the caret to the end and scrolls, so
    ''' the newest text stays in view. An empty string is ignored.
    ''' </summary>
    Public Sub SetText_rtxtOptionsMacro(ByVal [text] As String)
        Try
            If Me.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOptionsMacro)
                Me.Invoke(d, New Object() {[text]})
            Else
                If [text] <> "" Then
                    Me.rtxtOptionsMacro.AppendText([text])
                    Me.rtxtOptionsMacro.SelectionStart = Me.rtxtOptionsMacro.TextLength
                    Me.rtxtOptionsMacro.ScrollToCaret()

                End If

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The text is a color name resolved by Color.FromName, such as "Red", and that color becomes
    ''' the macro box background. An empty string leaves the background unchanged, and any exception
    ''' from setting the color is swallowed.
    ''' </summary>
    Public Sub SetText_rtxtOptionsMacro_color(ByVal [text] As String)
        Try
            If Me.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOptionsMacro_color)
                Me.Invoke(d, New Object() {[text]})
            Else
                If [text] <> "" Then
                    Dim setColor As Color = System.Drawing.Color.FromName([text])
                    Me.rtxtOptionsMacro.BackColor = setColor
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The obj argument only fits the setobjcallBack signature and is not read. The call just
    ''' repaints picRefresh on the UI thread.
    ''' </summary>
    Private Sub SetObj_picRefresh(ByVal obj As Object)
        Try
            If Me.picRefresh.InvokeRequired Then
                Dim d As New setobjcallBack(AddressOf SetObj_picRefresh)
                Me.Invoke(d, New Object() {obj})
            Else
                Me.picRefresh.Refresh()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Late-bound: obj is typed Object, so InvokeRequired and text are looked up at run time. An
    ''' object without them raises an exception, which is swallowed. The marshalling goes through
    ''' the form's Invoke, not through obj.
    ''' </summary>
    Private Sub SetObj_objText(ByVal obj As Object, ByVal [text] As String)
        Try
            If obj.InvokeRequired Then
                Dim d As New setobjtextcallBack(AddressOf SetObj_objText)
                Me.Invoke(d, New Object() {obj, [text]})
            Else
                obj.text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes to lblCheckingUpdate, using the same marshalling as the other helpers.
    ''' </summary>
    Public Sub SetText_lblCheckforUpdate(ByVal [text] As String)
        Try
            If Me.lblCheckingUpdate.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_lblCheckforUpdate)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.lblCheckingUpdate.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Manual save that uses the same registry/INI choice as closing the form, but reports every
    ''' outcome. Each result is logged through EventArrayAdd with an "info" or "war" level and also
    ''' shown in a message box.
    ''' </summary>
    Sub Save()
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") Then
            If boolNeverWritetoRegistry = False And boolNeverWritetoIni = False Then
                ' And evaluates both writers, so both stores are always attempted, and success is
                ' reported only if both return True.
                If WriteSettings_registrySetValue() = True And Save_INI() = True Then
                    EventArrayAdd("1|evt|Settings saved|evt|1", "info")
                    MsgBox("Settings saved", vbInformation, "Save Settings")
                Else
                    EventArrayAdd("2|evt|Settings not saved|evt|1", "war")
                    MsgBox("Settings were not saved", vbExclamation, "Save Settings")
                End If
                Exit Sub
            ElseIf boolNeverWritetoIni = False Then
                If Save_INI() = True Then
                    EventArrayAdd("1|evt|Settings saved|evt|1", "info")
                    MsgBox("Settings saved to MMM_Settings.ini", vbInformation, "Save Settings to INI")
                Else
                    EventArrayAdd("2|evt|Settings not saved|evt|1", "war")
                    MsgBox("Settings were not saved", vbExclamation, "Save Settings")
                End If
                Exit Sub
            End If
        End If
        ' Here the INI file is absent, or it exists but INI writing is blocked, so only the
        ' registry can be written.
        If boolNeverWritetoRegistry = False Then
            If WriteSettings_registrySetValue() = True Then
                EventArrayAdd("1|evt|Settings saved|evt|1", "info")
                MsgBox("Settings saved", vbInformation, "Save Settings")
            Else
                EventArrayAdd("2|evt|Settings not saved|evt|1", "war")
                MsgBox("Settings were not saved", vbExclamation, "Save Settings")
            End If
        ElseIf boolNeverWritetoIni = True And boolNeverWritetoRegistry = True Then
            EventArrayAdd("2|evt|Settings not saved|evt|1", "war")
            MsgBox("Both options 'Never write to Registry' & 'Never write to INI' are selected." & vbNewLine + "No settings can be saved.", vbExclamation, "Can not save")
        Else
            EventArrayAdd("2|evt|Settings not saved|evt|1", "war")
            MsgBox("Settings were not saved", vbExclamation, "Save Settings")
        End If
    End Sub

    ''' <summary>
    ''' Restores defaults through the registry only. It writes the defaults, reads them back into
    ''' the settings, and then refreshes the controls with LoadActiveSettingResults. It stops at the
    ''' first step that fails, so later steps are skipped. The INI file is not touched.
    ''' </summary>
    Private Sub LoadDefaults()
        Dim LoadDefaults As MsgBoxResult
        '########## LOAD Defaults
        LoadDefaults = MsgBox("All the default settings will be restored." & vbNewLine + vbNewLine + "Are you sure?", vbYesNo, "Restore Defaults")
        Select Case LoadDefaults
            ' The dialog offers only Yes and No, so these two cases cover every answer.
            Case vbNo
                Exit Sub
            Case vbYes
                ' With registry writes blocked, defaults cannot be restored at all, because no
                ' other store is used here.
                If boolNeverWritetoRegistry = False Then
                    If WriteDefaults_RegistrySetValue() = False Then
                        EventArrayAdd("2|evt|Default settings not applied|evt|1", "war")
                        MsgBox("There was an error writing in the default values to the registry." & vbNewLine & "To restore defaults uninstall the registry values and reload.", vbInformation, "Restore Defaults")
                        'End Of LoadDefaults
                        Exit Sub
                    End If
                    If GetSettings_registryGetValue() = False Then
                        EventArrayAdd("2|evt|Default settings not applied|evt|1", "war")
                        MsgBox("There was an error reading in the default values from the registry." & vbNewLine & "To restore defaults uninstall the registry values and reload.", vbInformation, "Restore Defaults")
                        'End Of LoadDefaults
                        Exit Sub
                    End If
                    LoadActiveSettingResults()
                    EventArrayAdd("1|evt|Default settings applied|evt|1", "info")
                    MsgBox("All defaults restored", vbInformation, "Restore Defaults")
                Else
                    EventArrayAdd("2|evt|Default settings not applied|evt|1", "war")
                    MsgBox("Unable to restore defaults with 'Never write to Registry' enabled." & vbNewLine & "To restore defaults uninstall the registry entries, delete the ini file and reload.", vbInformation, "Restore Defaults")
                End If
        End Select
    End Sub

    Private Sub TabOptions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabOptions.SelectedIndexChanged
        ' Variables auto-refresh is turned off on every tab change. The Variables branch below
        ' reloads its text box when this flag is clear.
        boolVariableAutoRefresh = False
        ' Leaving the screen-record tab stops the continuous display timer when continuous display
        ' is on. The screen-record branch further down starts it again on return.
        If TabOptions.SelectedTab.Name.ToString <> TBScreenRecord.Name.ToString Then
            If boolScreenRecDisplayContinuous = True Then
                TimerSRDisplayContinious.Stop()
                GC.Collect()
            End If
        End If

        ' The selected page is identified by comparing its Name string with each page's Name.
        If TabOptions.SelectedTab.Name.ToString = TBLoadedSettings.Name.ToString Then
            RadActiveSettings.Checked = True
            SetText_rtxtSettingsRegIniDisplay(DisplayActiveSettings())
        ElseIf TabOptions.SelectedTab.Name.ToString = TBUpdates.Name.ToString Then
            If boolDisableUpdateCheck = False Then
                ' IsBusy guards the worker, because RunWorkerAsync throws
                ' InvalidOperationException if the BackgroundWorker is already running.
                ' TimerUpdateCheck is started alongside the worker.
                If BWUpdateCheck.IsBusy <> True Then
                    SetText_rtxtOptionsUpdateInfo("Getting update info from https://updates.example")
                    TimerUpdateCheck.Start()
                    BWUpdateCheck.RunWorkerAsync()
                End If
            Else
                SetText_rtxtOptionsUpdateInfo("Update checking is disabled.  Checkout the update information at https://www.vendor.example/update-log2.html")
            End If
        ElseIf CStr(TabOptions.SelectedTab.Name.ToArray) = TBRemote.Name.ToString Then
            TABRemoteDisplay()
            TABRemoteShow()
        ElseIf TabOptions.SelectedTab.Name.ToString = TBRecordOptions.Name.ToString Then
            TABRecordShow()
        ElseIf TabOptions.SelectedTab.Name.ToString = TBHotkeys.Name.ToString Then
            TABHotkeysShow()
        ElseIf TabOptions.SelectedTab.Name.ToString = TBMacro.Name.ToString Then
            TABMacroShow()
        ElseIf TabOptions.SelectedTab.Name.ToString = TBSettings.Name.ToString Then
            TABOptionsShow()
        ElseIf TabOptions.SelectedTab.Name.ToString = TBQuickLaunch.Name.ToString Then
            QuickLaunch_LoadRegQLRows()
        ElseIf TabOptions.SelectedTab.Name.ToString = TBVariables.Name.ToString Then
            ' GetVarsinTextBox is called only when the auto-refresh flag is clear.
            ' TABVariablesShow runs in either case.
            If boolVariableAutoRefresh = False Then
                GetVarsinTextBox()
            End If
            TABVariablesShow(False)
        ElseIf TabOptions.SelectedTab.Name.ToString = TBSounds.Name.ToString Then
            TABSoundsShow()
            SoundComboChange()
        ElseIf TabOptions.SelectedTab.Name.ToString = TBEventLog.Name.ToString Then
            TABEventLogShow()
        ElseIf TabOptions.SelectedTab.Name.ToString = TBScreenRecord.Name.ToString Then
            ' When continuous display is enabled, the checkbox is forced on before the timer
            ' starts, so the control matches the running display.
            If boolScreenRecDisplayContinuous = True Then
                If chkSRContinuous.CheckState <> CheckState.Checked Then
                    chkSRContinuous.Checked = True
                End If
                TimerSRDisplayContinious.Start()
            End If
        ElseIf TabOptions.SelectedTab.Name.ToString = TBUninstall.Name.ToString Then
            ' Builds a text summary of the registry entries, the run-at-startup path and the INI
            ' file, for the uninstall page.
            Dim strUninstallText As String
            Dim regRunAtStartup As String
            Dim strIniFile As String
            Dim strrunAtStartupPath As String

            Try
                Dim strRegValueOK As String
                ' A single value, "On Top Enabled", is read as the marker for existing registry
                ' entries.
                strRegValueOK = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "On Top Enabled", ""))
                ' GetValue returns Nothing when the key is missing, which selects the "no entries"
                ' text. If the read throws, the text becomes the string form of False.
                If strRegValueOK IsNot Nothing Then
                    regRunAtStartup = "Registry: There are Mini Mouse Macro registry entries"
                Else
                    regRunAtStartup = "Registry: There are no Mini Mouse Macro registry entries"
                End If
            Catch ex As Exception
                'value not found
                regRunAtStartup = CStr(False)
            End Try

            ' This is the same MMM_Settings.ini that Save writes, spelled alike for file systems
            ' that tell case apart. It looks in the application directory.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") Then
                strIniFile = "INI File: The file MMM_settings.ini does exist in the current directory"
            Else
                strIniFile = "INI File: There is no MMM_settings.ini in the current directory"
            End If

            ' An empty strStartupPath is reported as having no run-at-startup value.
            If strStartupPath <> "" Then
                strrunAtStartupPath = "Run at Startup Path: The value is " & strStartupPath
            Else
                strrunAtStartupPath = "Run at Startup Path: There is no run at startup value."
            End If

            ' The three sections are separated by blank lines, in this order: registry,
            ' run-at-startup path, INI file.
            strUninstallText = "Uninstall Values: " & vbNewLine + vbNewLine + regRunAtStartup + vbNewLine + vbNewLine + strrunAtStartupPath + vbNewLine + vbNewLine + strIniFile
            SetText_rtxtOptionsUninstallInfo(strUninstallText)
        End If
    End Sub

End Class
