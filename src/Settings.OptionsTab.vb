Imports System.IO
Imports Microsoft.Win32

Partial Public Class Settings
    Inherits System.Windows.Forms.Form

#Region "TAB -> Options"
    ''' <summary>
    ''' The shared Save routine does the work. Unlike the save-to-file button below, this handler
    ''' shows no message and does not test the never-write-to-INI flag itself.
    ''' </summary>
    Private Sub btnSettingsSave_Click(sender As Object, e As EventArgs) Handles btnSettingsSave.Click
        Save()
    End Sub

    Private Sub btnOptionsRestoreDefaults_Click(sender As Object, e As EventArgs) Handles btnOptionsRestoreDefaults.Click
        ' Defaults are loaded into the shared setting variables first. Only then does
        ' TABOptionsShow redraw the tab, so the boxes show the new values and not the old ones.
        LoadDefaults()
        TABOptionsShow()
    End Sub

    Private Sub btnOptionsSavetoFile_Click(sender As Object, e As EventArgs) Handles btnOptionsSavetoFile.Click
        ' The never-write-to-INI flag is tested before anything else, so Save_INI is not called at
        ' all while it is set. In this file the event text's leading number goes with the second
        ' argument: 1 with info, 2 with war, 3 with err.
        If boolNeverWritetoIni = True Then
            EventArrayAdd("2|evt|Settings not saved|evt|1", "war")
            MsgBox("The option 'Never write to INI' is selected." & vbNewLine & "No settings can be saved to MMM_Settings.ini.", vbExclamation, "Can not save")
        ElseIf Save_INI() = True Then
            EventArrayAdd("1|evt|Settings saved|evt|1", "info")
            MsgBox("Settings saved to MMM_Settings.ini", vbInformation, "Save Settings to INI")
        Else
            EventArrayAdd("2|evt|Settings not saved|evt|1", "war")
            MsgBox("Settings were not saved", vbExclamation, "Save Settings")
        End If
    End Sub

    Private Sub btnOptionsLoadfromFile_Click(sender As Object, e As EventArgs) Handles btnOptionsLoadfromFile.Click
        ' The settings file is looked for only in the application's own directory, not the working
        ' directory. A missing file ends the handler here, before Read_INI runs.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") = False Then
            MsgBox("The MMM_Settings.ini file does not exist.", vbInformation, "Load from file")
            Exit Sub
        End If
        ' LoadActiveSettingResults and TABOptionsShow run only after Read_INI reports success, so
        ' a failed read leaves both the active settings and the tab as they were.
        If Read_INI() = True Then
            LoadActiveSettingResults()
            TABOptionsShow()
            EventArrayAdd("1|evt|Settings loaded from MMM_Settings.ini|evt|1", "info")
            MsgBox("Settings loaded from MMM_Settings.ini", vbInformation, "Load from file")
        Else
            EventArrayAdd("2|evt|Settings not loaded from MMM_Settings.ini|evt|1", "war")
            MsgBox("Settings were not loaded from MMM_Settings.ini", vbExclamation, "Load from file")
        End If
    End Sub

    ''' <summary>
    ''' The free edition forces these options off at load (Module1.ActiveSettings.vb), so checking one there
    ''' shows the Pro message, as radOptionDelComma does, and unchecks the box again.
    ''' </summary>
    Private Function FreeVersionOption(chk As CheckBox) As Boolean
        ' Returns True only when the free edition is running and the box has just been checked.
        ' Callers then exit before copying the box into its flag, so the flag keeps its forced-off
        ' value. Unchecking in the free edition returns False and is handled as usual.
        If boolIsFreeVersion = True And chk.CheckState = CheckState.Checked Then
            Dim result As MsgBoxResult = MsgBox("Changing this value is only available for Mini Mouse Macro Pro." + vbNewLine +
                    "To unlock this feature and many others please upgrade to Pro." + vbNewLine + vbNewLine +
                    "Would you like download the pro version today?",
                    MsgBoxStyle.YesNo, "Mini Mouse Macro Free - Go Pro!")
            ' Whatever the answer, the box is unchecked and True is returned. A failure to open
            ' the page is only logged, so it never reaches the caller.
            If result = MsgBoxResult.Yes Then
                Try
                    Process.Start("https://www.cybetor.example/mini-mouse-macro-pro.html")
                Catch ex As Exception
                    EventArrayAdd("2|evt|Unable to open the link: " & ex.Message & "|evt|1", "war")
                End Try
            End If
            chk.CheckState = CheckState.Unchecked
            Return True
        End If
        Return False
    End Function

    Private Sub chkOnTopEnabled_Click(sender As Object, e As EventArgs) Handles chkOnTopEnabled.Click
        ' Click, unlike CheckedChanged, is not raised when code sets CheckState. Filling this tab
        ' from the settings therefore does not run this handler again.
        boolOnTopEnabled = (chkOnTopEnabled.CheckState = CheckState.Checked)
        ' As LoadActiveSettingResults does, the main window's on top box follows this option.
        Main.chkOnTop.CheckState = chkOnTopEnabled.CheckState
        ' The current on-top state follows the option at once, and SetTopMostWindow applies it to
        ' the main window's handle. If that call throws, the failure is logged and both flags stay
        ' set.
        boolIsOnTop = boolOnTopEnabled
        Try
            Dim lngRet As Long = SetTopMostWindow(Main.Handle, boolIsOnTop)
        Catch ex As Exception
            EventArrayAdd("2|evt|On top not applied: " & ex.Message & "|evt|1", "war")
        End Try
    End Sub

    Private Sub chkOnTopRemoved_Click(sender As Object, e As EventArgs) Handles chkOnTopRemoved.Click
        boolOnTopCheckBoxRemoved = (chkOnTopRemoved.CheckState = CheckState.Checked)
        ' Only the visibility of the main window's on-top box changes here; the on-top state
        ' itself is left alone.
        Main.chkOnTop.Visible = Not boolOnTopCheckBoxRemoved
    End Sub

    Private Sub chkHideMenu_CheckedChanged(sender As Object, e As EventArgs) Handles chkHideMenu.CheckedChanged
        ' CheckedChanged is also raised when code sets the box, so filling the tab from the
        ' settings re-applies this visibility to the main window. A checked box means the part is
        ' hidden, which is why the flag is negated.
        boolHideMenu = chkHideMenu.Checked
        Main.MenuStrip_MainTOP.Visible = Not boolHideMenu
    End Sub

    Private Sub chkHideTopPanel_CheckedChanged(sender As Object, e As EventArgs) Handles chkHideTopPanel.CheckedChanged
        boolHideTopPanel = chkHideTopPanel.Checked
        ' The same pattern applies: the flag stores the box, and the main window part is shown
        ' only while the flag is False.
        Main.PanelTop.Visible = Not boolHideTopPanel
    End Sub

    Private Sub chkHideBottomPanel_CheckedChanged(sender As Object, e As EventArgs) Handles chkHideBottomPanel.CheckedChanged
        boolHideBottomPanel = chkHideBottomPanel.Checked
        Main.PanelBottom.Visible = Not boolHideBottomPanel
    End Sub

    Private Sub chkHideBottomBar_CheckedChanged(sender As Object, e As EventArgs) Handles chkHideBottomBar.CheckedChanged
        boolHideBottomBar = chkHideBottomBar.Checked
        Main.StatusStrip_MainBottom.Visible = Not boolHideBottomBar
    End Sub

    ''' <summary>
    ''' The version is added to, or taken from, the end of the main window's title.
    ''' </summary>
    Private Sub chkShowVersion_Click(sender As Object, e As EventArgs) Handles chkShowVersion.Click
        boolShowVersion = (chkShowVersion.CheckState = CheckState.Checked)
        Dim strVersion As String = " " & My.Application.Info.Version.ToString
        Dim strTitle As String = Main.Text.Replace(strVersion, "")
        If boolShowVersion = True Then
            Main.Text = strTitle & strVersion
        Else
            Main.Text = strTitle
        End If
    End Sub

    Private Sub chkDisableEventLogging_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisableEventLogging.CheckedChanged
        ' The box reads "Enable Event Logging", so checked means logging is on. The toggle picture
        ' flips the same flag and sets this box to match, so it does not run again.
        If chkDisableEventLogging.Checked <> boolEventLoggingEnabled Then picToggleOnOff_Click(picToggleOnOff, EventArgs.Empty)
    End Sub

    Private Sub chkDisableTaskTrayIcon_Click(sender As Object, e As EventArgs) Handles chkDisableTaskTrayIcon.Click
        ' The free edition check runs first. When it returns True, the box has already been
        ' unchecked, and the tray icon is left as it was.
        If FreeVersionOption(chkDisableTaskTrayIcon) = True Then Exit Sub
        boolDisableTrayIcon = (chkDisableTaskTrayIcon.CheckState = CheckState.Checked)
        DisableTrayIcon(boolDisableTrayIcon)
    End Sub

    Private Sub chkDisableTaskTrayBaloonNotification_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisableTaskTrayBaloonNotification.CheckedChanged
        ' This handler and the ones after it, up to the update-check option, only store the box in
        ' a shared flag and apply nothing at once. Because they use CheckedChanged, filling the
        ' tab writes the same values back.
        boolDisableTaskTrayBaloonNotification = chkDisableTaskTrayBaloonNotification.Checked
    End Sub

    Private Sub chkDisableMousePlayback_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisableMousePlayback.CheckedChanged
        boolDisableMousePlayback = chkDisableMousePlayback.Checked
    End Sub

    Private Sub chkAutoRelistOnPlay_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoRelistOnPlay.CheckedChanged
        boolRelistOnPlay = chkAutoRelistOnPlay.Checked
    End Sub

    Private Sub chkStartMinimized_CheckedChanged(sender As Object, e As EventArgs) Handles chkStartMinimized.CheckedChanged
        boolStartMinimized = chkStartMinimized.Checked
    End Sub

    Private Sub chkDisableUpdateCheck_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisableUpdateCheck.CheckedChanged
        boolDisableUpdateCheck = chkDisableUpdateCheck.Checked
    End Sub

    Private Sub chkDisableUpdateNotification_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisableUpdateNotification.CheckedChanged
        boolDisableUpdateNotification = chkDisableUpdateNotification.Checked
        ' The main window's update notice goes away at once; it is shown again only by a new check.
        If boolDisableUpdateNotification = True Then Main.PBNotification.Visible = False
    End Sub

    Private Sub chkExitAfterMacroEnds_Click(sender As Object, e As EventArgs) Handles chkExitAfterMacroEnds.Click
        ' As with the tray icon, the flag is written only after the free edition check lets the
        ' click through. The same holds for the two auto options below.
        If FreeVersionOption(chkExitAfterMacroEnds) = True Then Exit Sub
        boolExitAfterMacro = (chkExitAfterMacroEnds.CheckState = CheckState.Checked)
    End Sub

    Private Sub chkOptionsAutoOnPlay_Click(sender As Object, e As EventArgs) Handles chkOptionsAutoOnPlay.Click
        If FreeVersionOption(chkOptionsAutoOnPlay) = True Then Exit Sub
        boolAutoOnPlay = (chkOptionsAutoOnPlay.CheckState = CheckState.Checked)
    End Sub

    Private Sub chkOptionsAutoOnRecord_Click(sender As Object, e As EventArgs) Handles chkOptionsAutoOnRecord.Click
        If FreeVersionOption(chkOptionsAutoOnRecord) = True Then Exit Sub
        boolAutoOnRecord = (chkOptionsAutoOnRecord.CheckState = CheckState.Checked)
    End Sub

    Private Sub chkLoadLastSavedMacro_Click(sender As Object, e As EventArgs) Handles chkLoadLastSavedMacro.Click
        ' These four options only store the box in their flag; nothing is applied to the main
        ' window from here.
        boolLoadLastSavedMacro = (chkLoadLastSavedMacro.CheckState = CheckState.Checked)
    End Sub

    Private Sub chkOptionsDisableAutoSave_Click(sender As Object, e As EventArgs) Handles chkOptionsDisableAutoSave.Click
        boolDisableAutoSave = (chkOptionsDisableAutoSave.CheckState = CheckState.Checked)
    End Sub

    Private Sub chkSaveSizeonExit_Click(sender As Object, e As EventArgs) Handles chkSaveSizeonExit.Click
        boolSaveSizeonExit = (chkSaveSizeonExit.CheckState = CheckState.Checked)
    End Sub

    Private Sub chkStopPlaybackOnError_Click(sender As Object, e As EventArgs) Handles chkStopPlaybackOnError.Click
        boolStopPlaybackOnError = (chkStopPlaybackOnError.CheckState = CheckState.Checked)
    End Sub

    ''' <summary>
    ''' SetBackground and the INI/registry store colours by name (Color.FromName), so a picked
    ''' colour is turned into the nearest named colour.
    ''' </summary>
    Private Function ColorToName(clr As Color) As String
        ' A known, non-system colour already has a name that Color.FromName turns back into the
        ' same colour, so it is returned as is. System colours are not taken, because their names
        ' stand for a theme entry rather than fixed RGB values.
        If clr.IsKnownColor = True And clr.IsSystemColor = False Then Return clr.Name
        ' The loop always replaces this fallback, since any opaque non-system known colour has a
        ' distance below Double.MaxValue.
        Dim strName As String = "Black"
        Dim dblBest As Double = Double.MaxValue
        For Each k As KnownColor In [Enum].GetValues(GetType(KnownColor))
            Dim c As Color = Color.FromKnownColor(k)
            ' The A = 255 test drops Transparent, and system colours are dropped as well. The
            ' picked colour's alpha is never compared; only red, green and blue count.
            If c.IsSystemColor = False And c.A = 255 Then
                ' This is the squared RGB distance; the square root is not needed only to compare.
                ' The bytes are widened to Integer so a negative difference does not overflow Byte
                ' arithmetic. Example: picking (250, 128, 114) gives 0 against Salmon, which wins;
                ' against Tomato (255, 99, 71) it gives 25 + 841 + 1849 = 2715.
                Dim dblDist As Double = (CInt(c.R) - CInt(clr.R)) ^ 2 + (CInt(c.G) - CInt(clr.G)) ^ 2 + (CInt(c.B) - CInt(clr.B)) ^ 2
                ' Strict less-than keeps the first colour found when two named colours tie. Aqua
                ' and Cyan share the same RGB, so the one earlier in the KnownColor order is
                ' returned.
                If dblDist < dblBest Then
                    dblBest = dblDist
                    strName = c.Name
                End If
            End If
        Next
        Return strName
    End Function

    Private Sub lblOptions_TextFontColor_Click(sender As Object, e As EventArgs) Handles lblOptions_TextFontColor.Click, picFontColor.Click
        ' The font dialog also offers a colour. After OK, that colour goes through ColorToName and
        ' back through Color.FromName, so clrForeColor ends up as a named colour, matching how
        ' colours are stored by name.
        Dim fdFont As New FontDialog
        fdFont.ShowColor = True
        ' A Nothing font is not passed in, and the dialog then opens with its own default font.
        If IsNothing(fntFont) = False Then fdFont.Font = fntFont
        fdFont.Color = clrForeColor
        If fdFont.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fntFont = fdFont.Font
            clrForeColor = Color.FromName(ColorToName(fdFont.Color))
            ' SetFont applies the new font and colour before TABOptionsShow redraws this tab from
            ' them.
            SetFont()
            TABOptionsShow()
        End If
    End Sub

    Private Sub lblOptions_BackgroundColor_Click(sender As Object, e As EventArgs) Handles lblOptions_BackgroundColor.Click, picOptionsBGColor.Click
        Dim cdBackground As New ColorDialog
        ' The dialog starts on the background of the main window's left click list, which stands
        ' in for the current global background.
        cdBackground.Color = Main.lstClick_Left.BackColor
        If cdBackground.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The name, not the colour, is stored and passed on. A colour outside the named set is
            ' saved as its nearest named colour, so reopening the dialog can show a slightly
            ' different shade from the one picked.
            strGlobalBackgroundColor = ColorToName(cdBackground.Color)
            SetBackground(strGlobalBackgroundColor)
            TABOptionsShow()
        End If
    End Sub
#End Region

#Region "TAB -> Options -> Startup"
    Private Sub chkRunAtStartup_Click(sender As Object, e As EventArgs) Handles chkRunAtStartup.Click
        ' An Indeterminate box matches neither branch below, and then the flag is left as it was.
        If chkRunAtStartup.CheckState = CheckState.Checked Then
            ' RunatStartCheck clears the flag again on every failure or cancel.
            boolRunatSystemStartup = True
            RunatStartCheck()
        ElseIf chkRunAtStartup.CheckState = CheckState.Unchecked Then
            boolRunatSystemStartup = False
            ' The settings save only adds the Run entry, so it is removed here.
            Try
                ' The Run key is opened writable under the current user only. A missing key
                ' returns Nothing and is skipped. DeleteValue with False does not throw when the
                ' value is already gone, so unchecking twice is not an error.
                Using rkRun As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                    If rkRun IsNot Nothing Then rkRun.DeleteValue("MiniMouseMacro", False)
                End Using
            Catch ex As Exception
                ' Any registry failure, such as denied access, is only logged, and the flag stays
                ' False.
                EventArrayAdd("2|evt|Run at startup entry not removed: " & ex.Message & "|evt|1", "war")
            End Try
        End If
    End Sub

    Private Sub chkmmmacrofileassociation_Click(sender As Object, e As EventArgs) Handles chkmmmacrofileassociation.Click
        If chkmmmacrofileassociation.CheckState = CheckState.Checked Then
            ' RunatStartCheck(True) clears the flag again on every failure or cancel.
            boolmmmfileassociation = True
            RunatStartCheck(True)
        ElseIf chkmmmacrofileassociation.CheckState = CheckState.Unchecked Then
            ' Unchecking only clears the flag; this handler removes no file association.
            boolmmmfileassociation = False
        End If
    End Sub

    ''' <summary>
    ''' Open and Run are exclusive (see TABOptionsShow).
    ''' </summary>
    Private Sub radFileAss_Open_Click(sender As Object, e As EventArgs) Handles radFileAss_Open.Click
        ' Both flags are written on each click, so exactly one of the pair is True afterwards,
        ' whichever button was used.
        boolEditMacroonOpen = True
        boolRunMacroonOpen = False
    End Sub

    Private Sub radFileAss_Run_Click(sender As Object, e As EventArgs) Handles radFileAss_Run.Click
        boolRunMacroonOpen = True
        boolEditMacroonOpen = False
    End Sub
#End Region

#Region "TAB -> Uninstall"
    Private Sub chkDeleteRegOnExit_Click(sender As Object, e As EventArgs) Handles chkDeleteRegOnExit.Click
        ' Each uninstall option stores its flag, and then TABUninstallShow redraws the tab from
        ' the new flags.
        boolDeleteRegOnExit = (chkDeleteRegOnExit.CheckState = CheckState.Checked)
        TABUninstallShow()
    End Sub

    Private Sub chkDeleteINIonExit_Click(sender As Object, e As EventArgs) Handles chkDeleteINIonExit.Click
        boolDeleteIniOnExit = (chkDeleteINIonExit.CheckState = CheckState.Checked)
        TABUninstallShow()
    End Sub

    Private Sub chkNeverWritetoINI_Click(sender As Object, e As EventArgs) Handles chkNeverWritetoINI.Click
        ' This is the flag that the save-to-file button tests before calling Save_INI.
        boolNeverWritetoIni = (chkNeverWritetoINI.CheckState = CheckState.Checked)
        TABUninstallShow()
    End Sub

    ''' <summary>
    ''' As the option's help text says, the settings then live in MMM_Settings.ini, so the file is
    ''' made when it does not exist yet.
    ''' </summary>
    Private Sub chkNeverWritetoRegistry_Click(sender As Object, e As EventArgs) Handles chkNeverWritetoRegistry.Click
        boolNeverWritetoRegistry = (chkNeverWritetoRegistry.CheckState = CheckState.Checked)
        ' The file is written only when registry writes are now off, INI writes are allowed and no
        ' settings file exists yet, so an existing file is not overwritten here.
        If boolNeverWritetoRegistry = True And boolNeverWritetoIni = False Then
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") = False Then
                Save_INI()
            End If
        End If
        TABUninstallShow()
    End Sub

    ''' <summary>
    ''' A checked box is marked red: that item is removed by the uninstall button.
    ''' </summary>
    Private Sub chkUnReg_Click(sender As Object, e As EventArgs) Handles chkUnReg.Click, chkUnFilesFolders.Click
        ' Both uninstall boxes share this handler, so the sender is cast to find which one was
        ' clicked. An unchecked item is shown green.
        Dim chk As CheckBox = CType(sender, CheckBox)
        If chk.CheckState = CheckState.Checked Then
            chk.ForeColor = Color.Red
        Else
            chk.ForeColor = Color.LimeGreen
        End If
    End Sub

    Private Sub chkUnReg_MouseEnter(sender As Object, e As EventArgs) Handles chkUnReg.MouseEnter, chkUnReg.DragEnter
        ' Hovering or dragging over the box replaces the info text; leaving it brings back the
        ' tab's own text through TABUninstallShow.
        SetText_rtxtOptionsUninstallInfo("Remove Registry Entries: " & vbCrLf & "Remove the registry entries created by Mini Mouse Macro (HKCU\SOFTWARE\Cybetor\MiniMouseMacroPro) and the 'Run at startup' entry." & vbCrLf & vbCrLf &
            "Settings are no longer saved automatically when this window closes after the entries are removed.")
    End Sub

    Private Sub chkUnReg_MouseLeave(sender As Object, e As EventArgs) Handles chkUnReg.MouseLeave, chkUnReg.DragLeave
        TABUninstallShow()
    End Sub

    ''' <summary>
    ''' Removes what the two check boxes select. Auto save is turned off afterwards, so closing
    ''' this window does not write the removed entries back.
    ''' </summary>
    Private Sub btnUn_Click(sender As Object, e As EventArgs) Handles btnUn.Click
        ' Nothing is removed unless at least one box is checked and the user answers Yes; any
        ' other answer exits here.
        If chkUnReg.Checked = False And chkUnFilesFolders.Checked = False Then
            MsgBox("Select 'Remove Registry Entries' and/or 'Remove Files' first.", MsgBoxStyle.Information, "Uninstall")
            Exit Sub
        End If
        If MsgBox("The selected Mini Mouse Macro entries will be removed." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNo, "Uninstall") <> MsgBoxResult.Yes Then Exit Sub

        ' Each part appends its own outcome line to strResult, so a failure in one part does not
        ' hide the result of the other.
        Dim strResult As String = "Uninstall: " & vbCrLf & vbCrLf
        If chkUnReg.Checked = True Then
            Try
                ' DeleteSubKeyTree with False does not throw when the key is missing. The Run
                ' value is removed as well, in the same way as in the startup option.
                Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Cybetor\MiniMouseMacroPro", False)
                Using rkRun As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                    If rkRun IsNot Nothing Then rkRun.DeleteValue("MiniMouseMacro", False)
                End Using
                ' Auto save is switched off only when both removals succeeded, because an
                ' exception jumps past these lines to the Catch. The box is set from code, which
                ' does not raise its Click handler, so the flag is set directly as well.
                boolDisableAutoSave = True
                chkOptionsDisableAutoSave.CheckState = CheckState.Checked
                strResult &= "Registry: The Mini Mouse Macro registry entries are removed" & vbCrLf
                EventArrayAdd("1|evt|Uninstall - registry entries removed|evt|1", "info")
            Catch ex As Exception
                strResult &= "Registry: " & ex.Message & vbCrLf
                EventArrayAdd("3|evt|Uninstall - registry entries not removed: " & ex.Message & "|evt|1", "err")
            End Try
        End If
        If chkUnFilesFolders.Checked = True Then
            Try
                ' An empty strStartupPath means no startup file is known. This step is then
                ' skipped, and the startup option stays as it is.
                If strStartupPath <> "" Then
                    If File.Exists(strStartupPath) Then File.Delete(strStartupPath)
                    strResult &= "Run at Startup Path: " & strStartupPath & " is removed" & vbCrLf
                    strStartupPath = ""
                    ' Once the file is gone, the path, the flag and the box are cleared together,
                    ' so they stay in step.
                    boolRunatSystemStartup = False
                    chkRunAtStartup.CheckState = CheckState.Unchecked
                End If
                Dim strIni As String = My.Application.Info.DirectoryPath & "\MMM_Settings.ini"
                ' The settings file is reported only when it existed; a missing file adds no line.
                If File.Exists(strIni) Then
                    File.Delete(strIni)
                    strResult &= "INI File: MMM_settings.ini is removed" & vbCrLf
                End If
                ' A failure at the startup file also skips the settings file delete, because both
                ' share one Try.
                EventArrayAdd("1|evt|Uninstall - files removed|evt|1", "info")
            Catch ex As Exception
                strResult &= "Files: " & ex.Message & vbCrLf
                EventArrayAdd("3|evt|Uninstall - files not removed: " & ex.Message & "|evt|1", "err")
            End Try
        End If
        ' The collected lines replace the uninstall info text. When the selected part found
        ' nothing to remove, only the heading is shown.
        SetText_rtxtOptionsUninstallInfo(strResult)
    End Sub
#End Region

#Region "TAB -> Loaded Settings"
    Private Sub RadActiveSettings_CheckedChanged(sender As Object, e As EventArgs) Handles RadActiveSettings.CheckedChanged
        ' The designer checks this button, so this also runs while the form is built.
        If RadActiveSettings.Checked = False Or Me.IsHandleCreated = False Then Exit Sub
        ' Each view button stops the process timer first, so a later tick cannot overwrite the
        ' text just shown.
        TimerActiveSystemSettings.Stop()
        Try
            ' If building the active settings text fails, the error is logged and the display
            ' keeps its old text.
            SetText_rtxtSettingsRegIniDisplay(DisplayActiveSettings())
        Catch ex As Exception
            EventArrayAdd("2|evt|Active settings not shown: " & ex.Message & "|evt|1", "war")
        End Try
    End Sub

    Private Sub RadRegistryOutput_CheckedChanged(sender As Object, e As EventArgs) Handles RadRegistryOutput.CheckedChanged
        ' CheckedChanged is also raised for the button that loses its check, so that call returns
        ' at once.
        If RadRegistryOutput.Checked = False Then Exit Sub
        TimerActiveSystemSettings.Stop()
        SetText_rtxtSettingsRegIniDisplay(DisplayRegistrySettings())
    End Sub

    Private Sub RadIniOutput_Click(sender As Object, e As EventArgs) Handles RadIniOutput.Click
        TimerActiveSystemSettings.Stop()
        ' The file is read from the application directory, as the load and save buttons do, and
        ' the whole file is shown as plain text.
        Dim strIni As String = My.Application.Info.DirectoryPath & "\MMM_Settings.ini"
        Try
            If My.Computer.FileSystem.FileExists(strIni) Then
                SetText_rtxtSettingsRegIniDisplay(My.Computer.FileSystem.ReadAllText(strIni))
            Else
                SetText_rtxtSettingsRegIniDisplay("INI File: There is no MMM_settings.ini in the current directory")
            End If
        Catch ex As Exception
            SetText_rtxtSettingsRegIniDisplay("INI File: " & ex.Message)
        End Try
    End Sub

    Private Sub radMemOutput_CheckedChanged(sender As Object, e As EventArgs) Handles radMemOutput.CheckedChanged
        If radMemOutput.Checked = True Then
            ' One tick runs straight away so the process view appears without waiting for the
            ' first interval. The timer then refreshes it until another view is chosen.
            TimerActiveSystemSettings_Tick(Nothing, Nothing)
            TimerActiveSystemSettings.Start()
        Else
            TimerActiveSystemSettings.Stop()
        End If
    End Sub

    ''' <summary>
    ''' The process view: this program's process, with the processor load from PerfCounter when
    ''' that counter could be made at load.
    ''' </summary>
    Private Sub TimerActiveSystemSettings_Tick(sender As Object, e As EventArgs) Handles TimerActiveSystemSettings.Tick
        Try
            Dim strCPU As String = "n/a"
            Try
                ' NextValue can throw when PerfCounter could not be made; the error is swallowed
                ' and the line shows n/a. The value is rounded to one place, so 12.3456 gives
                ' 12.3.
                strCPU = CStr(Math.Round(CSng(PerfCounter.NextValue()), 1)) & " %"
            Catch ex As Exception
            End Try
            ' The Process object is disposed after each tick. Memory is shown in KB by integer
            ' division, so 52,428,800 bytes gives 51,200 KB.
            Using p As Process = Process.GetCurrentProcess()
                SetText_rtxtSettingsRegIniDisplay("Process, " & p.ProcessName & vbCrLf &
                    "Process ID, " & p.Id & vbCrLf &
                    "Processor (total), " & strCPU & vbCrLf &
                    "Working set, " & (p.WorkingSet64 \ 1024) & " KB" & vbCrLf &
                    "Private memory, " & (p.PrivateMemorySize64 \ 1024) & " KB" & vbCrLf &
                    "Threads, " & p.Threads.Count & vbCrLf &
                    "Start time, " & p.StartTime.ToString)
            End Using
        Catch ex As Exception
            ' Any other failure stops the timer, so the error message stays on screen instead of
            ' being rewritten on every tick.
            TimerActiveSystemSettings.Stop()
            SetText_rtxtSettingsRegIniDisplay("Process: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "TAB -> Updates"
    Private Sub btnOptionsCheckforUpdate_Click(sender As Object, e As EventArgs) Handles btnOptionsCheckforUpdate.Click
        ' A second click while the worker runs is ignored, as RunWorkerAsync throws on a busy
        ' worker.
        If BWUpdateCheck.IsBusy = True Then Exit Sub
        SetText_rtxtOptionsUpdateInfo("Getting update info from " & Main.strUpdateUri)
        ' The bar starts at zero, and the two timers animate the bar and the label until
        ' RunWorkerCompleted stops them.
        PBOptionsCheckforUpdate.Value = 0
        TimerCheckforUpdate.Start()
        TimerUpdateCheck.Start()
        BWUpdateCheck.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Main is a default instance, which is per thread, so the real main window is fetched on the UI
    ''' thread; its update routines do no UI work and are then called from here.
    ''' </summary>
    Private Sub BWUpdateCheck_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWUpdateCheck.DoWork
        Try
            ' Both Invoke calls block the worker until the UI thread hands back the values.
            Dim frmMain As Main = CType(Me.Invoke(New Func(Of Main)(Function() Main)), Main)
            Dim strUri As String = CStr(Me.Invoke(New Func(Of String)(Function() Main.strUpdateUri)))
            ' The info is read only after UpdateCheck succeeds. In every other case e.Result stays
            ' Nothing, which the completion handler treats as not current.
            If frmMain.UpdateCheck(strUri) = True Then
                Dim strInfo As String = frmMain.NextUpdateInfo(strUri)
                SetText_rtxtOptionsUpdateInfo(strInfo)
                EventArrayAdd("1|evt|Update info received from " & strUri & "|evt|1", "info")
                ' As in the main window's check, the first line of the info is the newest version.
                Dim strFirst As String = strInfo.Trim.Replace(vbCr, "").Split(CChar(vbLf))(0).Trim
                Dim verNewest As Version = Nothing
                If Version.TryParse(strFirst, verNewest) Then e.Result = (verNewest <= My.Application.Info.Version)
            Else
                SetText_rtxtOptionsUpdateInfo("Unable to get update info from " & strUri)
                EventArrayAdd("2|evt|Update info not reachable at " & strUri & "|evt|1", "war")
            End If
        Catch ex As Exception
            SetText_rtxtOptionsUpdateInfo("Unable to get update info: " & ex.Message)
            EventArrayAdd("2|evt|Update check failed: " & ex.Message & "|evt|1", "war")
        End Try
    End Sub

    Private Sub BWUpdateCheck_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWUpdateCheck.RunWorkerCompleted
        ' This runs on the UI thread after DoWork ends, whether it succeeded or not. The timers
        ' stop, the label is reset and hidden, and the bar jumps to full.
        TimerUpdateCheck.Stop()
        TimerCheckforUpdate.Stop()
        SetText_lblCheckforUpdate("Checking update")
        lblCheckingUpdate.Visible = False
        PBOptionsCheckforUpdate.Value = PBOptionsCheckforUpdate.Maximum
        ' The current-version label is shown only when DoWork raised no error and set a Boolean
        ' True result; Nothing or False hides it.
        lblIsCurrentVersion.Visible = (e.Error Is Nothing AndAlso TypeOf e.Result Is Boolean AndAlso CBool(e.Result) = True)
    End Sub

    ''' <summary>
    ''' Animates the "Checking update" label with up to three dots while the worker runs.
    ''' </summary>
    Private Sub TimerUpdateCheck_Tick(sender As Object, e As EventArgs) Handles TimerUpdateCheck.Tick
        ' Example: "Checking update" becomes "Checking update.", then ".." and "...", and the next
        ' tick goes back to no dots.
        lblCheckingUpdate.Visible = True
        If lblCheckingUpdate.Text.EndsWith("...") Then
            SetText_lblCheckforUpdate("Checking update")
        Else
            SetText_lblCheckforUpdate(lblCheckingUpdate.Text & ".")
        End If
    End Sub

    Private Sub TimerCheckforUpdate_Tick(sender As Object, e As EventArgs) Handles TimerCheckforUpdate.Tick
        ' The bar steps by 10 and wraps to Minimum rather than passing Maximum. With a range of 0
        ' to 100, it goes 0, 10, up to 100, and then back to 0.
        If PBOptionsCheckforUpdate.Value + 10 > PBOptionsCheckforUpdate.Maximum Then
            PBOptionsCheckforUpdate.Value = PBOptionsCheckforUpdate.Minimum
        Else
            PBOptionsCheckforUpdate.Value += 10
        End If
    End Sub

    Private Sub rtxtOptionsUpdateInfo_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles rtxtOptionsUpdateInfo.LinkClicked
        Try
            ' The link text is passed to Process.Start as it is, and a failure to open it is
            ' logged rather than shown.
            Process.Start(e.LinkText)
        Catch ex As Exception
            EventArrayAdd("2|evt|Unable to open the link " & e.LinkText & ": " & ex.Message & "|evt|1", "war")
        End Try
    End Sub
#End Region

#Region "TAB -> Variables"
    Private Sub lblBoolean_MouseEnter(sender As Object, e As EventArgs) Handles lblBoolean.MouseEnter
        Dim strValues As String = ""
        ' Empty slots are skipped. Slot 0 is shown as %BOOLEAN% with no number and slot n as
        ' %BOOLEANn%, so slot 5 holding True gives "%BOOLEAN5%: True".
        For I As Integer = 0 To strMyBoolean.Count - 1
            If IsNothing(strMyBoolean(I)) = False Then
                strValues &= "%BOOLEAN" & If(I = 0, "", CStr(I)) & "%: " & strMyBoolean(I) & vbNewLine
            End If
        Next
        SetText_rtxtOptionsVariables("Booleans: " & vbNewLine & "Boolean variables are represented within MMM as the keywords %BOOLEAN% or %BOOLEAN1% through %BOOLEAN99%." & vbNewLine & "Boolean variables hold a TRUE or FALSE value that can be used as both output and input within MMM conditional statements." & vbNewLine & vbNewLine & "Current values: " & vbNewLine & strValues)
    End Sub

    Private Sub lblEnv_MouseEnter(sender As Object, e As EventArgs) Handles lblEnv.MouseEnter
        SetText_rtxtOptionsVariables("ENV (Environment) Variables: " & vbNewLine & "ENV variables hold the values of the system environment." & vbNewLine & vbNewLine &
            "%ENV_SYSTEMDRIVE%: " & strENV_Systemdrive & vbNewLine & "%ENV_USERPROFILE%: " & strENV_Userprofile & vbNewLine & "%ENV_LOGONSERVER%: " & strENV_Logonserver & vbNewLine &
            "%ENV_TEMP%: " & strENV_temp & vbNewLine & "%ENV_USERNAME%: " & strENV_Username & vbNewLine & "%ENV_SYSTEMROOT%: " & strENV_systemroot & vbNewLine &
            "%ENV_ONEDRIVE%: " & strENV_Onedrive & vbNewLine & "%ENV_HOMEPATH%: " & strENV_Homepath & vbNewLine & "%ENV_COMPUTERNAME%: " & strENV_Computername & vbNewLine &
            "%ENV_WINDIR%: " & strENV_Windir & vbNewLine & "%ENV_PROGRAMFILES%: " & strENV_programfiles & vbNewLine & "%ENV_COMSPEC%: " & strENV_Comspec & vbNewLine &
            "%ENV_USERDOMAIN%: " & strENV_Userdomain & vbNewLine & "%ENV_LOCALAPPDATA%: " & strENV_localappdata & vbNewLine & "%ENV_APPDATA%: " & strENV_appdata & vbNewLine &
            "%ENV_PUBLIC%: " & strENV_public & vbNewLine & "%ENV_PATH%: " & strENV_Path)
    End Sub

    Private Sub lblFile_MouseEnter(sender As Object, e As EventArgs) Handles lblFile.MouseEnter
        ' Each value comes from Main.Condition_ConvertVariables on the bare keyword, so the text
        ' shows what a macro would get for that keyword at this moment.
        SetText_rtxtOptionsVariables("File Variable: " & vbNewLine & "The %FILE% variable holds the current file of a FOR loop over files." & vbNewLine & vbNewLine &
            "%FILE%: " & Main.Condition_ConvertVariables("%FILE%", "") & vbNewLine & "%FILE.NAME%: " & Main.Condition_ConvertVariables("%FILE.NAME%", "") & vbNewLine &
            "%FILE.EXT%: " & Main.Condition_ConvertVariables("%FILE.EXT%", "") & vbNewLine & "%FILE.PATHROOT%: " & Main.Condition_ConvertVariables("%FILE.PATHROOT%", "") & vbNewLine &
            "%FILE.PATH%: " & Main.Condition_ConvertVariables("%FILE.PATH%", "") & vbNewLine & "%FILE.ACCESSTIME%: " & Main.Condition_ConvertVariables("%FILE.ACCESSTIME%", "") & vbNewLine &
            "%FILE.WRITETIME%: " & Main.Condition_ConvertVariables("%FILE.WRITETIME%", "") & vbNewLine & "%FILE.CREATIONTIME%: " & Main.Condition_ConvertVariables("%FILE.CREATIONTIME%", ""))
    End Sub

    Private Sub lblHash_MouseEnter(sender As Object, e As EventArgs) Handles lblHash.MouseEnter
        SetText_rtxtOptionsVariables("Hash Variable: " & vbNewLine & "The %HASH% variable holds the last file hash value." & vbNewLine & vbNewLine & "The current %HASH% variable value is: " & strHashCurrentValue)
    End Sub

    Private Sub lblI_MouseEnter(sender As Object, e As EventArgs) Handles lblI.MouseEnter
        SetText_rtxtOptionsVariables("For Loop Variables: " & vbNewLine & "%I% holds the count of the running FOR loop and %LINE% its current line." & vbNewLine & vbNewLine &
            "%I%: " & Main.Condition_ConvertVariables("%I%", "") & vbNewLine & "%LINE%: " & Main.Condition_ConvertVariables("%LINE%", ""))
    End Sub

    Private Sub lblLastLog_MouseEnter(sender As Object, e As EventArgs) Handles lblLastLog.MouseEnter
        SetText_rtxtOptionsVariables("Last Log Variables: " & vbNewLine & "%LASTLOG% holds the last event log entry and %LASTLOGEVENT% its event." & vbNewLine & vbNewLine &
            "%LASTLOG%: " & strLastLog & vbNewLine & "%LASTLOGEVENT%: " & strLastLogEvent)
    End Sub

    Private Sub lblMouseX_MouseEnter(sender As Object, e As EventArgs) Handles lblMouseX.MouseEnter, lblMouseY.MouseEnter
        ' Both mouse labels share this text. The values are read when the pointer enters, so they
        ' do not update while it stays over the label.
        SetText_rtxtOptionsVariables("Mouse Variables: " & vbNewLine & "%MOUSE_X% and %MOUSE_Y% hold the current mouse position." & vbNewLine & vbNewLine &
            "%MOUSE_X%: " & Main.Condition_ConvertVariables("%MOUSE_X%", "") & vbNewLine & "%MOUSE_Y%: " & Main.Condition_ConvertVariables("%MOUSE_Y%", ""))
    End Sub

    Private Sub lblRemote_MouseEnter(sender As Object, e As EventArgs) Handles lblRemote.MouseEnter
        SetText_rtxtOptionsVariables("Remote Variable: " & vbNewLine & "The %REMOTE% variable holds the last text received from a remote connection." & vbNewLine & vbNewLine & "The current %REMOTE% variable value is: " & strRemoteReceivedString)
    End Sub

    Private Sub lblReturn_MouseEnter(sender As Object, e As EventArgs) Handles lblReturn.MouseEnter
        SetText_rtxtOptionsVariables("Return Variable: " & vbNewLine & "The %RETURN% variable holds a numerical value that is reset to 0 at the start of each macro." & vbNewLine & "Click to set a custom value." & vbNewLine & vbNewLine & "The current %RETURN% variable value is: " & intReturn)
    End Sub

    Private Sub lblTimeMacro_MouseEnter(sender As Object, e As EventArgs) Handles lblTimeMacro.MouseEnter
        Dim strClickTimeHelper As String = Main.lblClickTime.Text
        ' A label text starting with LBL, in any letter case, is taken as not yet set and shown as
        ' empty.
        If strClickTimeHelper.ToUpper.StartsWith("LBL") Then
            strClickTimeHelper = ""
        End If
        SetText_rtxtOptionsVariables("Macro Time Variables: " & vbNewLine & "The %TIME_MACRO% variable holds the running time of the current macro." & vbNewLine & vbNewLine &
            "%TIME_MACRO%: " & strClickTimeHelper & vbNewLine & "%TIME_MACRO_H%: " & Main.Condition_ConvertVariables("%TIME_MACRO_H%", "") & vbNewLine &
            "%TIME_MACRO_M%: " & Main.Condition_ConvertVariables("%TIME_MACRO_M%", "") & vbNewLine & "%TIME_MACRO_S%: " & Main.Condition_ConvertVariables("%TIME_MACRO_S%", "") & vbNewLine &
            "%TIME_MACRO_MS%: " & Main.Condition_ConvertVariables("%TIME_MACRO_MS%", ""))
    End Sub

    Private Sub lblVariables_MouseLeave(sender As Object, e As EventArgs) Handles lblBoolean.MouseLeave, lblEnv.MouseLeave, lblFile.MouseLeave, lblHash.MouseLeave,
            lblI.MouseLeave, lblLastLog.MouseLeave, lblMouseX.MouseLeave, lblMouseY.MouseLeave, lblRemote.MouseLeave, lblReturn.MouseLeave, lblTimeMacro.MouseLeave
        ' Leaving any of the variable labels brings back the tab's text through
        ' TABVariablesShow(False).
        TABVariablesShow(False)
    End Sub
#End Region

End Class
