' Handles the startup and appearance part of the settings form. The form has three kinds of code
' here. RunatStartCheck copies the running executable into a folder the user picks, then either
' reports run-at-startup as ready or sets up the .mmmacro file association. It sets up the
' association directly or through an elevated second copy of the program. The MouseEnter handlers
' write help text for the hovered control into the options text box through
' SetText_rtxtOptionsMain, and each matching MouseLeave handler puts the default text back by
' calling TABOptionsShow. The Click handlers copy checkbox and radio states into shared flags such
' as boolDisableDragandDrop and strDelim, which other code reads. Some of them also enable or
' disable related controls so that options which depend on each other stay consistent.
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

#Region "Startup at Boot Tab"

    ''' <summary>
    ''' boolFileAss selects the mode: True sets up the .mmmacro file association, and the default
    ''' False sets up run at startup. Both modes share one flow: confirm with the user, choose and
    ''' copy to a startup path, then finish the mode-specific work. Any exit before the end undoes
    ''' the checkbox and flag that started the call, so the UI does not show an option as on when it
    ''' was not set up.
    ''' </summary>
    Private Sub RunatStartCheck(Optional boolFileAss As Boolean = False)
        Try
            Dim strNothing As String
            ' File association is the only mode that needs HKCR, so it is refused outright when
            ' registry writes are turned off. Without this check, the user would pick a folder and
            ' copy the executable before hitting a wall.
            If boolFileAss = True Then
                If boolNeverWritetoRegistry = True Then
                    MsgBox("To enable .mmmacro file association the registry must edited." & vbNewLine & "You can not enable this without unselecting 'Never write to Registry' under the 'Uninstall' tab.", MsgBoxStyle.Information, "Requires Registry")
                    Exit Sub
                End If

                ' An association needs an open action, so if neither the flag nor the Open radio
                ' is set, Run is chosen as the default. If Open is already checked, the user's
                ' choice is kept.
                If boolRunMacroonOpen = False And radFileAss_Open.Checked = False Then
                    radFileAss_Run.Checked = True
                    boolRunMacroonOpen = True
                End If
            End If

            ' The value is reset before the read so that a failed read still leaves a known value.
            ' Registry.GetValue returns Nothing when the key is missing and "" (the given default)
            ' when only the value is missing. In VB, a Nothing string compares equal to "", so
            ' both cases take the first-time branch below.
            strNothing = ""
            ' A read error is swallowed on purpose, because it only means no path has been
            ' recorded yet.
            Try
                strNothing = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Startup Path", "")
            Catch ex As Exception
                'nothing
            End Try
            ' With no recorded path, this is the first setup: explain what will happen, let the
            ' user pick a folder, and copy the executable there.
            If strNothing = "" Then
                Dim result As MsgBoxResult
                If boolFileAss = True Then
                    result = MsgBox("Enabling .mmmacro file association creates a copy of minimousemacro.exe to a 'startup' path on the disk." + vbNewLine + vbNewLine + "Select 'Ok' to continue and select the 'startup' path.", MsgBoxStyle.OkCancel, "File Association - Startup Path")
                Else
                    result = MsgBox("Enabling 'Run at Startup' creates a copy of minimousemacro.exe to a 'startup' path on the disk." + vbNewLine + vbNewLine + "Select 'Ok' to continue and select the 'startup' path.", MsgBoxStyle.OkCancel, "File Association - Startup Path")
                End If
                ' Cancel undoes only the control that started this call. Startup mode also clears
                ' strStartupPath, because that path would otherwise point at a copy that was never
                ' made.
                If result = MsgBoxResult.Cancel Then
                    If boolFileAss = True Then
                        chkmmmacrofileassociation.CheckState = CheckState.Unchecked
                        boolmmmfileassociation = False
                    Else
                        chkRunAtStartup.CheckState = CheckState.Unchecked
                        boolRunatSystemStartup = False
                        strStartupPath = ""
                    End If
                    Exit Sub
                ElseIf result = MsgBoxResult.Ok Then
                    ' The copy always gets the fixed file name MiniMouseMacro.exe inside the
                    ' chosen folder and overwrites an earlier copy. For example, choosing D:\Apps
                    ' gives strStartupPath = "D:\Apps\MiniMouseMacro.exe".
                    If FBDStartupPath.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        strNothing = FBDStartupPath.SelectedPath.ToString
                        ' Assembly.Location is the path of the running executable, so the copy is
                        ' of the program itself.
                        Dim pathSource As String = System.Reflection.Assembly.GetExecutingAssembly().Location
                        My.Computer.FileSystem.CopyFile(pathSource, strNothing + "\MiniMouseMacro.exe", True)
                        strStartupPath = strNothing + "\MiniMouseMacro.exe"
                        ' The same Run default is applied here in both modes, so the association
                        ' radios are never left both unchecked once a path exists.
                        If radFileAss_Open.Checked = False And radFileAss_Run.Checked = False Then
                            radFileAss_Run.Checked = True
                            boolRunMacroonOpen = True
                        End If
                    Else
                        ' Closing the folder dialog without OK is treated the same as Cancel: the
                        ' starting control is unchecked and its flag cleared.
                        If boolFileAss = True Then
                            chkmmmacrofileassociation.CheckState = CheckState.Unchecked
                            boolmmmfileassociation = False
                        Else
                            boolRunatSystemStartup = False
                            strStartupPath = ""
                            chkRunAtStartup.CheckState = CheckState.Unchecked
                        End If
                        Exit Sub
                    End If
                End If
            Else
                ' A recorded path exists, so the copy at strStartupPath is refreshed instead of
                ' asking again. The registry value only chooses this branch; the target comes from
                ' the strStartupPath field.
                Dim pathSource As String = System.Reflection.Assembly.GetExecutingAssembly().Location
                ' The copy is refreshed only if the folder of strStartupPath still exists. A
                ' failed copy is ignored and setup goes on with the existing file.
                If My.Computer.FileSystem.DirectoryExists(IO.Path.GetDirectoryName(strStartupPath)) Then
                    Try
                        My.Computer.FileSystem.CopyFile(pathSource, strStartupPath, True)
                    Catch ex As Exception
                        'do nothing
                    End Try
                Else
                    ' When the folder is gone, the method exits without unchecking anything. The
                    ' message points the user at the uninstall tab or the Startup Path registry
                    ' value to recover.
                    MsgBox("There has been a problem." + vbNewLine + "The previously selected home directory is not found." + vbNewLine + "Clear the registry entries for MMM 'Uninstall Tab' or manually edit the 'Startup Path' value in the registry.", MsgBoxStyle.Critical, "This process has failed.")
                    Exit Sub
                End If
            End If

            ' Final step: startup mode only reports success, while file association must write
            ' registry entries.
            If boolFileAss = True Then
                ' On Windows, major version 6 and above covers Vista and later. On those systems
                ' HKCR writes need an elevated process, so the association is handed to a new copy
                ' of the program. Other platforms report their kernel version here and have no UAC.
                If Environment.OSVersion.Platform = PlatformID.Win32NT And Environment.OSVersion.Version.Major >= 6 Then
                    ' The user is told about the admin prompt before it appears, because the
                    ' elevated copy starts right after this message closes.
                    MsgBox("File association add's registry entries to the HKCR tree.  This requires admin level permissions." + vbNewLine + vbNewLine + "Click 'OK' now to allow Mini Mouse Macro to write to the registry as admin.",
                           MsgBoxStyle.Information, "File Association - Admin Needed")

                    ' The path is stored under HKCU before the elevated copy starts. The copy only
                    ' gets the /registry argument, so the path is not passed on the command line.
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Startup Path", strStartupPath)
                    ' The association is handed to a new elevated copy of the executable. This
                    ' process does not set boolmmmfileassociation and does not wait for that copy
                    ' to finish.
                    Dim procElevated As New Process
                    procElevated.StartInfo.FileName = System.Reflection.Assembly.GetExecutingAssembly().Location
                    ' Shell execution must be on for the "runas" verb to show the elevation
                    ' prompt. If the user declines, Process.Start throws a Win32Exception, which
                    ' the general Catch at the end handles by unchecking the association.
                    procElevated.StartInfo.UseShellExecute = True
                    procElevated.StartInfo.Verb = "runas"
                    procElevated.StartInfo.Arguments = "/registry"
                    procElevated.Start()
                    ' Dispose frees only this Process object; the elevated copy it started keeps
                    ' running.
                    procElevated.Dispose()

                Else
                    ' Before version 6, or off Windows, there is no UAC, so the registry is written directly from
                    ' this process.
                    If FileAssociation() = True Then
                        ' The association flag is set only after FileAssociation reports success.
                        boolmmmfileassociation = True

                        MsgBox("File association has been enabled successfully.", MsgBoxStyle.Information, "File Association Ok")
                    Else
                        MsgBox("There was an error trying to write to the registry." + vbNewLine + vbNewLine + "To enable this feature the HKCR tree within the registry is required to be edited.  This area of the registry requires administrator level permission to do so." + vbNewLine + vbNewLine + "Run Mini Mouse Macro again as administrator and try again.",
                               MsgBoxStyle.Information, "File Association Failed")
                        ' On failure the checkbox and flag are cleared so that saved settings do
                        ' not claim an association that was never written.
                        chkmmmacrofileassociation.CheckState = CheckState.Unchecked
                        boolmmmfileassociation = False
                        Exit Sub
                    End If
                End If
            Else
                ' In startup mode this method writes no registry entry. Its work ends with the
                ' copy being made and strStartupPath being set.
                MsgBox("Run at startup set up successfully", MsgBoxStyle.Information, "Startup Ok")
            End If
        Catch ex As Security.SecurityException
            ' Every catch block rolls back in the same way. For file association they also clear
            ' both Open and Run radios, which the Cancel paths above leave alone.
            If boolFileAss = True Then
                chkmmmacrofileassociation.CheckState = CheckState.Unchecked
                boolmmmfileassociation = False
                radFileAss_Open.Checked = False
                radFileAss_Run.Checked = False
            Else
                boolRunatSystemStartup = False
                strStartupPath = ""
                chkRunAtStartup.CheckState = CheckState.Unchecked
            End If
            MsgBox("Error:  There is a problem related to creating the folder or copying the file to the selected path." + vbNewLine + vbNewLine + "Here is the security error: " + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "Security Error")
        Catch ex As UnauthorizedAccessException
            ' This is mainly reached when CopyFile targets a folder the current user cannot write
            ' to, so the message suggests running as administrator or choosing another folder.
            If boolFileAss = True Then
                chkmmmacrofileassociation.CheckState = CheckState.Unchecked
                boolmmmfileassociation = False
                radFileAss_Open.Checked = False
                radFileAss_Run.Checked = False
            Else
                boolRunatSystemStartup = False
                strStartupPath = ""
                chkRunAtStartup.CheckState = CheckState.Unchecked
            End If
            MsgBox("Error:  There is a problem related to creating the folder or copying the file MiniMouseMacro.exe to the selected path due to your system permissions." + vbNewLine + vbNewLine + "Here is the permission error: " + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Please try agian as administrator or select a different directory.", MsgBoxStyle.Exclamation, "Security Permission Error")
        Catch ex As Exception
            ' This catch-all also covers a declined elevation prompt and any other failure. In
            ' each case it uses the same rollback as the two handlers above.
            If boolFileAss = True Then
                chkmmmacrofileassociation.CheckState = CheckState.Unchecked
                boolmmmfileassociation = False
                radFileAss_Open.Checked = False
                radFileAss_Run.Checked = False
            Else
                boolRunatSystemStartup = False
                strStartupPath = ""
                chkRunAtStartup.CheckState = CheckState.Unchecked
            End If
            MsgBox("Error:  Something has gone wrong trying to create this path or copy the file MiniMouseMacro.exe to the selected path. " + vbNewLine + vbNewLine + "Here is the error: " + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "Error Creating Startup Path")
        End Try
    End Sub
    ''' <summary>
    ''' The last saved macro is added to the help text only when one is known, so an empty path is
    ''' never shown.
    ''' </summary>
    Private Sub chkLoadLastSavedMacro_MouseEnter(sender As Object, e As EventArgs) Handles chkLoadLastSavedMacro.MouseEnter
        If strLastSavedMacro = "" Then
            SetText_rtxtOptionsMain("Load last saved macro: " + vbNewLine +
                        "When Mini Mouse Macro loads it will also load the last saved macro into the macro list.")
        Else
            SetText_rtxtOptionsMain("Load last saved macro: " + vbNewLine +
                        "When Mini Mouse Macro loads it will also load the last saved macro into the macro list." + vbNewLine + vbNewLine +
                        "Last saved macro: " + vbNewLine + strLastSavedMacro)
        End If
    End Sub
    ''' <summary>
    ''' Every MouseLeave handler in this file calls TABOptionsShow, so the help box shows
    ''' control-specific text only while the pointer is over that control.
    ''' </summary>
    Private Sub chkLoadLastSavedMacro_MouseLeave(sender As Object, e As EventArgs) Handles chkLoadLastSavedMacro.MouseLeave
        TABOptionsShow()
    End Sub

    ''' <summary>
    ''' This shows the same text as the text-and-font-color label, so hovering the picture or the
    ''' label gives the same description. StringFont turns fntFont's ToString output into the
    ''' displayed style text.
    ''' </summary>
    Private Sub picFontColor_MouseEnter(sender As Object, e As EventArgs) Handles picFontColor.MouseEnter
        SetText_rtxtOptionsMain("Text and Font Color: " + vbNewLine +
                    "Change the main global text style and font color." + vbNewLine + vbNewLine +
                    "Current Font Style: " + StringFont(fntFont.ToString) + vbNewLine +
                    "Current Color: " + clrForeColor.ToString)
    End Sub
    Private Sub picFontColor_MouseLeave(sender As Object, e As EventArgs) Handles picFontColor.MouseLeave
        TABOptionsShow()
    End Sub


    ''' <summary>
    ''' The current color is read from the live Main.lstClick_Left control, not from a stored field,
    ''' so it shows the color actually applied on the main form.
    ''' </summary>
    Private Sub lblOptions_BackgroundColor_MouseEnter(sender As Object, e As EventArgs) Handles lblOptions_BackgroundColor.MouseEnter
        SetText_rtxtOptionsMain("Background Color: " + vbNewLine +
                    "Change the main global background color." + vbNewLine + vbNewLine +
                    "Current background color: Color: " + Main.lstClick_Left.BackColor.ToString)
    End Sub
    Private Sub lblOptions_BackgroundColor_MouseLeave(sender As Object, e As EventArgs) Handles lblOptions_BackgroundColor.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub lblOptions_TextFontColor_MouseEnter(sender As Object, e As EventArgs) Handles lblOptions_TextFontColor.MouseEnter
        SetText_rtxtOptionsMain("Text and Font Color: " + vbNewLine +
                    "Change the main global text style and font color." + vbNewLine + vbNewLine +
                    "Current Font Style: " + StringFont(fntFont.ToString) + vbNewLine +
                    "Current Color: " + clrForeColor.ToString)
    End Sub
    Private Sub lblOptions_TextFontColor_MouseLeave(sender As Object, e As EventArgs) Handles lblOptions_TextFontColor.MouseLeave
        TABOptionsShow()
    End Sub


    ''' <summary>
    ''' The text is static, because this option has no current value worth showing.
    ''' </summary>
    Private Sub chkSaveSizeonExit_MouseEnter(sender As Object, e As EventArgs) Handles chkSaveSizeonExit.MouseEnter
        SetText_rtxtOptionsMain("Save Size on Exit: " + vbNewLine +
                    "Save the size and location of the macro window on exit." + vbNewLine + vbNewLine +
                    "With this enabled, the size and the location of the main macro start window at the time of exit will be saved.")
    End Sub
    Private Sub chkSaveSizeonExit_MouseLeave(sender As Object, e As EventArgs) Handles chkSaveSizeonExit.MouseLeave
        TABOptionsShow()
    End Sub


    ''' <summary>
    ''' The two association radios show the difference between opening a file for editing and
    ''' playing it.
    ''' </summary>
    Private Sub radFileAss_Open_MouseEnter(sender As Object, e As EventArgs) Handles radFileAss_Open.MouseEnter
        SetText_rtxtOptionsMain("Edit Macro on Open: " + vbNewLine +
                    "Open the macro with MMM for editing." + vbNewLine + vbNewLine +
                    "When the .mmmacro file is double clicked, 'Enter' is pressed on the file, or when 'open' is selected from the " +
                    "right click menu, the macro open for editing.")
    End Sub
    Private Sub radFileAss_Open_MouseLeave(sender As Object, e As EventArgs) Handles radFileAss_Open.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub radFileAss_Run_MouseEnter(sender As Object, e As EventArgs) Handles radFileAss_Run.MouseEnter
        SetText_rtxtOptionsMain("Run Macro on Open: " + vbNewLine +
                   "Start the macro when the file is executed." + vbNewLine + vbNewLine +
                   "When the .mmmacro file is double clicked, 'Enter' is pressed on the file, or when 'open' is selected from the " +
                   "right click menu, the macro will play.")
    End Sub
    Private Sub radFileAss_Run_MouseLeave(sender As Object, e As EventArgs) Handles radFileAss_Run.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkmmmacrofileassociation_MouseLeave(sender As Object, e As EventArgs) Handles chkmmmacrofileassociation.MouseLeave
        TABOptionsShow()
    End Sub
    ''' <summary>
    ''' strStartupPath is shared with run at startup, because RunatStartCheck sets it in both modes.
    ''' The association therefore points at the same copied executable.
    ''' </summary>
    Private Sub chkmmmacrofileassociation_MouseEnter(sender As Object, e As EventArgs) Handles chkmmmacrofileassociation.MouseEnter
        If strStartupPath <> "" Then
            SetText_rtxtOptionsMain(".mmmacro File Association: " + vbNewLine +
                    "Associate .mmmacro file extention with Mini Mouse Macro." + vbNewLine + vbNewLine +
                    "This allows for .mmmacro files to launch into Mini Mouse Macro and also for right click context menu options on .mmmacro files." + vbNewLine + vbNewLine +
                    "The current selected home path value is: " + strStartupPath)
        Else
            SetText_rtxtOptionsMain(".mmmacro File Association: " + vbNewLine +
                    "Associate .mmmacro file extention with Mini Mouse Macro." + vbNewLine + vbNewLine +
                    "This allows for .mmmacro files to launch into Mini Mouse Macro and also for right click context menu options on .mmmacro files." + vbNewLine + vbNewLine +
                    "There is no current home path value.")
        End If
    End Sub

    ''' <summary>
    ''' The circle image marks the hover, and MouseLeave restores the plain one. The ini file is
    ''' looked for in the running executable's folder, and the file system is checked again on each
    ''' hover, so the text reflects whether the file exists right now.
    ''' </summary>
    Private Sub btnOptionsSavetoFile_MouseEnter(sender As Object, e As EventArgs) Handles btnOptionsSavetoFile.MouseEnter
        btnOptionsSavetoFile.Image = My.Resources.downloadCircle
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\MMM_Settings.ini") Then
            SetText_rtxtOptionsMain("Save to ini file: Save the settings to MMM_Settings.ini in the local folder." + vbNewLine + vbNewLine +
                "If MMM_Settings.ini exists in the directory where MiniMouseMacro.exe is started those settings are loaded over any " +
                "settings in the registry." + vbNewLine + vbNewLine + "MMM_Settings.ini exists in the current directory.")
        Else
            SetText_rtxtOptionsMain("Save to ini file: Save the settings to MMM_Settings.ini in the local folder." + vbNewLine + vbNewLine +
               "If MMM_Settings.ini exists in the directory where MiniMouseMacro.exe is started those settings are loaded over any " +
               "settings in the registry." + vbNewLine + vbNewLine + "MMM_Settings.ini does not exist in the current directory.")
        End If
    End Sub
    Private Sub btnOptionsSavetoFile_MouseLeave(sender As Object, e As EventArgs) Handles btnOptionsSavetoFile.MouseLeave
        btnOptionsSavetoFile.Image = My.Resources.download
        TABOptionsShow()
    End Sub

    ''' <summary>
    ''' Each save target is reported as Disabled when its "never write" flag is set and Enabled
    ''' otherwise. The ini state is mentioned only if the file is present.
    ''' </summary>
    Private Sub btnSettingsSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSettingsSave.MouseEnter
        btnSettingsSave.Image = My.Resources.savewithcircle
        Dim strReg, strini As String
        If boolNeverWritetoIni = True Then
            strini = "Disabled"
        Else
            strini = "Enabled"
        End If
        If boolNeverWritetoRegistry = True Then
            strReg = "Disabled"
        Else
            strReg = "Enabled"
        End If
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\MMM_Settings.ini") Then
            SetText_rtxtOptionsMain("Save: Save the settings to the registry or to MMM_Settings.ini if the file exists." + vbNewLine + vbNewLine +
                 "Saving to the registry is: " + strReg + vbNewLine +
                "The ini file exists and saving is: " + strini)
        Else
            SetText_rtxtOptionsMain("Save: Save the settings to the registry or to MMM_Settings.ini if the file exists." + vbNewLine + vbNewLine +
                 "Saving to the registry is: " + strReg + vbNewLine +
                "The ini file does not exist.")
        End If
    End Sub
    Private Sub btnSettingsSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSettingsSave.MouseLeave
        btnSettingsSave.Image = My.Resources.savenocircle
        TABOptionsShow()
    End Sub

    ''' <summary>
    ''' This checks the same ini location as the save buttons, so all three buttons agree on whether
    ''' the file exists.
    ''' </summary>
    Private Sub btnOptionsLoadfromFile_MouseEnter(sender As Object, e As EventArgs) Handles btnOptionsLoadfromFile.MouseEnter
        btnOptionsLoadfromFile.Image = My.Resources.uploadcircle
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\MMM_Settings.ini") Then
            SetText_rtxtOptionsMain("Load from file: Load the settings saved in MMM_Settings.ini if the file exists." + vbNewLine + vbNewLine +
                 "The MMM_Settings.ini file exists.")
        Else
            SetText_rtxtOptionsMain("Load from file: Load the settings saved in MMM_Settings.ini if the file exists.." + vbNewLine + vbNewLine +
                  "The MMM_Settings.ini file does not exist.")
        End If
    End Sub
    Private Sub btnOptionsLoadfromFile_MouseLeave(sender As Object, e As EventArgs) Handles btnOptionsLoadfromFile.MouseLeave
        btnOptionsLoadfromFile.Image = My.Resources.upload1
        TABOptionsShow()
    End Sub

    ''' <summary>
    ''' The refresh image swap follows the same enter and leave pattern as the other image buttons.
    ''' </summary>
    Private Sub btnOptionsRestoreDefaults_MouseEnter(sender As Object, e As EventArgs) Handles btnOptionsRestoreDefaults.MouseEnter
        btnOptionsRestoreDefaults.Image = My.Resources.refreshcircle
        SetText_rtxtOptionsMain("Restore defaults: Restores the default settings.")
    End Sub
    Private Sub btnOptionsRestoreDefaults_MouseLeave(sender As Object, e As EventArgs) Handles btnOptionsRestoreDefaults.MouseLeave
        btnOptionsRestoreDefaults.Image = My.Resources.refresh
        TABOptionsShow()
    End Sub


    ''' <summary>
    ''' The help text says clicks and key presses still run at the current pointer position when
    ''' playback does not move the mouse.
    ''' </summary>
    Private Sub chkDisableMousePlayback_MouseEnter(sender As Object, e As EventArgs) Handles chkDisableMousePlayback.MouseEnter
        SetText_rtxtOptionsMain("Disable Mouse Playback: " + vbNewLine +
                    "Disable mouse movement with macro playback.  When the macro plays the mouse will not move." + vbNewLine + vbNewLine +
                        "Mini Mouse Macro will not move the mouse for click or key press but will still carry out the action at the current set X & Y for the mouse." + vbNewLine +
                        "Good for full screen gaming.")
    End Sub
    Private Sub chkDisableMousePlayback_MouseLeave(sender As Object, e As EventArgs) Handles chkDisableMousePlayback.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkOnTopEnabled_MouseEnter(sender As Object, e As EventArgs) Handles chkOnTopEnabled.MouseEnter
        SetText_rtxtOptionsMain("On Top enabled at startup: " + vbNewLine +
                    "With this option enabled when Mini Mouse Macro starts it will remain on top of all other windows and dialog options.")
    End Sub
    Private Sub chkOnTopEnabled_MouseLeave(sender As Object, e As EventArgs) Handles chkOnTopEnabled.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkStartMinimized_MouseEnter(sender As Object, e As EventArgs) Handles chkStartMinimized.MouseEnter
        SetText_rtxtOptionsMain("Start minimized:" + vbNewLine +
                    "Select this option to start Mini Mouse Macro minimized")
    End Sub
    Private Sub chkStartMinimized_MouseLeave(sender As Object, e As EventArgs) Handles chkStartMinimized.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkOnTopRemoved_MouseEnter(sender As Object, e As EventArgs) Handles chkOnTopRemoved.MouseEnter
        SetText_rtxtOptionsMain("On top checkbox removed:" + vbNewLine +
                    "Hide the on top checkbox from the main window")
    End Sub
    Private Sub chkOnTopRemoved_MouseLeave(sender As Object, e As EventArgs) Handles chkOnTopRemoved.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkDisableTaskTrayIcon_MouseEnter(sender As Object, e As EventArgs) Handles chkDisableTaskTrayIcon.MouseEnter
        SetText_rtxtOptionsMain("Disable task tray icon: " + vbNewLine +
                    "Remove the Mini Mouse Macro icon from the task tray")
    End Sub
    Private Sub chkDisableTaskTrayIcon_MouseLeave(sender As Object, e As EventArgs) Handles chkDisableTaskTrayIcon.MouseLeave
        TABOptionsShow()
    End Sub

    Private Sub chkDisableTaskTrayBaloonNotification_MouseEnter(sender As Object, e As EventArgs) Handles chkDisableTaskTrayBaloonNotification.MouseEnter
        SetText_rtxtOptionsMain("Disable task tray baloon notification:" + vbNewLine +
                    "Do not show any baloon pop up notification from the task tray")
    End Sub
    Private Sub chkDisableTaskTrayBaloonNotification_MouseLeave(sender As Object, e As EventArgs) Handles chkDisableTaskTrayBaloonNotification.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkExitAfterMacroEnds_MouseEnter(sender As Object, e As EventArgs) Handles chkExitAfterMacroEnds.MouseEnter
        SetText_rtxtOptionsMain("Exit after macro ends: " + vbNewLine +
                    "With this option enabled when a macro has finished running the program will close")
    End Sub
    Private Sub chkExitAfterMacroEnds_MouseLeave(sender As Object, e As EventArgs) Handles chkExitAfterMacroEnds.MouseLeave
        TABOptionsShow()
    End Sub


    ''' <summary>
    ''' The help text shows strStartupPath only when it is set. The same field is cleared by the
    ''' rollbacks in RunatStartCheck, so after a cancelled setup the text says no path exists.
    ''' </summary>
    Private Sub chkRunAtStartup_MouseEnter(sender As Object, e As EventArgs) Handles chkRunAtStartup.MouseEnter
        If strStartupPath <> "" Then
            SetText_rtxtOptionsMain("Run at windows startup: " + vbNewLine +
                    "To enable Mini Mouse Macro to start when you log into windows, select this option." + vbNewLine + vbNewLine +
                    "When enabled a copy of Mini Mouse Macro is made in a selected startup directory and a registry entry is added." + vbNewLine + vbNewLine +
                    "The current selected startup path value is: " + strStartupPath)
        Else
            SetText_rtxtOptionsMain("Run at windows startup: " + vbNewLine +
                    "To enable Mini Mouse Macro to start when you log into windows, select this option." + vbNewLine + vbNewLine +
                    "When enabled a copy of Mini Mouse Macro is made in a selected startup directory and a registry entry is added." + vbNewLine + vbNewLine +
                    "There is no current startup path value")
        End If
    End Sub
    Private Sub chkStopPlaybackOnError_MouseEnter(sender As Object, e As EventArgs) Handles chkStopPlaybackOnError.MouseEnter
        SetText_rtxtOptionsMain("Stop playback on error: " + vbNewLine +
                    "With this option enabled when an error occures during playback the macro will stop.")
    End Sub
    Private Sub chkStopPlaybackOnError_MouseLeave(sender As Object, e As EventArgs) Handles chkStopPlaybackOnError.MouseLeave
        TABOptionsShow()
    End Sub
    Private Sub chkRunAtStartup_MouseLeave(sender As Object, e As EventArgs) Handles chkRunAtStartup.MouseLeave
        TABOptionsShow()
    End Sub


    ''' <summary>
    ''' This help text explains that closing the options window normally saves the settings, and
    ''' that checking this box stops that save.
    ''' </summary>
    Private Sub chkOptionsDisableAutoSave_MouseEnter(sender As Object, e As EventArgs) Handles chkOptionsDisableAutoSave.MouseEnter
        SetText_rtxtOptionsMain("Disable auto save:" + vbNewLine +
                    "When the options page closes the settings are saved to either the registry or MMM_settings.ini." + vbNewLine + vbNewLine +
                    "With this option checked no settings will be saved to these locations when this window closes.")
    End Sub
    Private Sub chkOptionsDisableAutoSave_MouseLeave(sender As Object, e As EventArgs) Handles chkOptionsDisableAutoSave.MouseLeave
        TABOptionsShow()
    End Sub

    Private Sub chkOptionsAutoOnRecord_MouseEnter(sender As Object, e As EventArgs) Handles chkOptionsAutoOnRecord.MouseEnter
        SetText_rtxtOptionsMain("Auto shrink on record: " + vbNewLine +
                    "When auto shrink on record is enabled the main window is shrunk when recording is started.")
    End Sub
    Private Sub chkOptionsAutoOnRecord_MouseLeave(sender As Object, e As EventArgs) Handles chkOptionsAutoOnRecord.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkOptionsAutoOnPlay_MouseEnter(sender As Object, e As EventArgs) Handles chkOptionsAutoOnPlay.MouseEnter
        SetText_rtxtOptionsMain("Auto shrink on play: " + vbNewLine +
                    "When auto shrink on play is enabled the main window is shrunk when a macro is played.")
    End Sub
    Private Sub chkOptionsAutoOnPlay_MouseLeave(sender As Object, e As EventArgs) Handles chkOptionsAutoOnPlay.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkHideTopPanel_MouseEnter(sender As Object, e As EventArgs) Handles chkHideTopPanel.MouseEnter
        SetText_rtxtOptionsMain("Hide Top Panel: " + vbNewLine +
                    "Hides the top panel from the main window")
    End Sub
    Private Sub chkHideTopPanel_MouseLeave(sender As Object, e As EventArgs) Handles chkHideTopPanel.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkHideBottomPanel_MouseEnter(sender As Object, e As EventArgs) Handles chkHideBottomPanel.MouseEnter
        SetText_rtxtOptionsMain("Hide Bottom Panel: " + vbNewLine +
                    "Hides the bottom panel from the main window")
    End Sub
    Private Sub chkHideBottomPanel_MouseLeave(sender As Object, e As EventArgs) Handles chkHideBottomPanel.MouseLeave
        TABOptionsShow()
    End Sub


    Private Sub chkHideMenu_MouseEnter(sender As Object, e As EventArgs) Handles chkHideMenu.MouseEnter
        SetText_rtxtOptionsMain("Hide Menu: " + vbNewLine +
                    "Hides the top File menu from the main window")
    End Sub
    Private Sub chkHideMenu_MouseLeave(sender As Object, e As EventArgs) Handles chkHideMenu.MouseLeave
        TABOptionsShow()
    End Sub

    Private Sub chkHideBottomBar_MouseEnter(sender As Object, e As EventArgs) Handles chkHideBottomBar.MouseEnter
        SetText_rtxtOptionsMain("Hide Bottom Bar: " + vbNewLine +
                    "Hides the bottom bar from the main window")
    End Sub
    Private Sub chkHideBottomBar_MouseLeave(sender As Object, e As EventArgs) Handles chkHideBottomBar.MouseLeave
        TABOptionsShow()
    End Sub

    ''' <summary>
    ''' The help text describes event logging in its enabled form, as the text states.
    ''' </summary>
    Private Sub chkDisableEventLogging_MouseEnter(sender As Object, e As EventArgs) Handles chkDisableEventLogging.MouseEnter
        SetText_rtxtOptionsMain("Enable Event Logging: " + vbNewLine +
                    "When event logging is enabled all event data will be collected within the event log.")
    End Sub
    Private Sub chkDisableEventLogging_MouseLeave(sender As Object, e As EventArgs) Handles chkDisableEventLogging.MouseLeave
        TABOptionsShow()
    End Sub

    Private Sub chkAutoRelistOnPlay_MouseEnter(sender As Object, e As EventArgs) Handles chkAutoRelistOnPlay.MouseEnter
        SetText_rtxtOptionsMain("Auto Relist on Play: " + vbNewLine +
                    "When enabled the macro will automatically relist rows prior to macro playback.")
    End Sub
    Private Sub chkAutoRelistOnPlay_MouseLeave(sender As Object, e As EventArgs) Handles chkAutoRelistOnPlay.MouseLeave
        TABOptionsShow()
    End Sub

    ''' <summary>
    ''' Only the Checked and Unchecked states change the flag, so an indeterminate state leaves
    ''' boolDisableDragandDrop as it was.
    ''' </summary>
    Private Sub chkDisableDragAndDrop_Click(sender As Object, e As EventArgs) Handles chkDisableDragAndDrop.Click
        If chkDisableDragAndDrop.CheckState = CheckState.Checked Then
            boolDisableDragandDrop = True
        ElseIf chkDisableDragAndDrop.CheckState = CheckState.Unchecked Then
            boolDisableDragandDrop = False
        End If
    End Sub

    ''' <summary>
    ''' Turning off mouse click capture also forces drag and drop off and locks its checkbox.
    ''' Setting CheckState from code does not raise that checkbox's Click handler, so the flag is
    ''' set directly.
    ''' </summary>
    Private Sub chkDisableMouseCapture_MouseClick(sender As Object, e As MouseEventArgs) Handles chkDisableMouseCapture.Click
        If chkDisableMouseCapture.CheckState = CheckState.Checked Then
            boolDisableMouseClickCapture = True
            chkDisableDragAndDrop.CheckState = CheckState.Checked
            chkDisableDragAndDrop.Enabled = False
            boolDisableDragandDrop = True
        ElseIf chkDisableMouseCapture.CheckState = CheckState.Unchecked Then
            ' Unchecking only unlocks the drag-and-drop checkbox; it stays checked and its flag
            ' stays True until the user changes it.
            boolDisableMouseClickCapture = False
            chkDisableDragAndDrop.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The flag follows the checkbox after each click, and indeterminate states are ignored as they
    ''' are for drag and drop.
    ''' </summary>
    Private Sub chkDisableKeyCapture_Click(sender As Object, e As EventArgs) Handles chkDisableKeyCapture.Click
        If chkDisableKeyCapture.CheckState = CheckState.Checked Then
            boolDisableKeyboardCapture = True
        ElseIf chkDisableKeyCapture.CheckState = CheckState.Unchecked Then
            boolDisableKeyboardCapture = False
        End If
    End Sub

    ''' <summary>
    ''' When duplicate keys are turned off, the left-click sensitivity controls are locked and
    ''' key-down capture becomes available. The two settings are never editable at the same time.
    ''' </summary>
    Private Sub chkDisableKeyDuplicates_Click(sender As Object, e As EventArgs) Handles chkDisableKeyDuplicates.Click
        If chkDisableKeyDuplicates.CheckState = CheckState.Checked Then
            boolDisableKeyDuplicates = True
            lblLClickTrackSensitivity.Enabled = False
            TrackbarLClickSensitivity.Enabled = False
            chkEnableKeyDownCapture.Enabled = True
        ElseIf chkDisableKeyDuplicates.CheckState = CheckState.Unchecked Then
            ' Allowing duplicates turns off key-down capture and clears boolEnableKeyDown, so that
            ' flag cannot stay True while its checkbox is disabled. The checkbox's own check state
            ' is not changed here.
            boolDisableKeyDuplicates = False
            chkEnableKeyDownCapture.Enabled = False
            boolEnableKeyDown = False
            lblLClickTrackSensitivity.Enabled = True
            TrackbarLClickSensitivity.Enabled = True
        End If
    End Sub

    Private Sub radOptionDelOther_Click(sender As Object, e As EventArgs) Handles radOptionDelOther.Click
        ' In the free build, choosing this delimiter only shows the upgrade prompt and puts the
        ' check mark back on the pipe radio. strDelim is not assigned in this branch.
        If boolIsFreeVersion = True Then
            Dim result As MsgBoxResult = MsgBox("Changing this value is only available for Mini Mouse Macro Pro." + vbNewLine +
                    "To unlock this feature and many others please upgrade to Pro." + vbNewLine + vbNewLine +
                    "Would you like download the pro version today?",
                    MsgBoxStyle.YesNo, "Mini Mouse Macro Free - Go Pro!")
            If result = MsgBoxResult.Yes Then
                Process.Start("https://www.cybetor.example/mini-mouse-macro-pro.html")
            End If
            radOptionDelPipe.Checked = True
        Else
            ' EditAddEntry is a shared dialog; strEditAddEntry_from tells it which value is being
            ' edited. Its result comes back through strEditAddEntry_edit.
            strEditAddEntry_from = "delimiter"
            Dim result As DialogResult = EditAddEntry.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                ' The delimiter and its label change only on OK, so cancelling keeps the previous
                ' delimiter. For example, entering ";" sets strDelim to ";" and shows "(;)".
                strDelim = strEditAddEntry_edit
                lblOptionsDelOther.Text = "(" + strDelim + ")"
            End If
        End If
    End Sub

    Private Sub radOptionDelPipe_Click(sender As Object, e As EventArgs) Handles radOptionDelPipe.Click
        ' The pipe delimiter includes a space on each side, so joined fields read "a | b".
        strDelim = " | "
    End Sub

    Private Sub radOptionDelComma_Click(sender As Object, e As EventArgs) Handles radOptionDelComma.Click
        ' The comma delimiter is limited to the paid build in the same way as the custom
        ' delimiter. In the free build strDelim is not changed here.
        If boolIsFreeVersion = True Then
            Dim result As MsgBoxResult = MsgBox("Changing this value is only available for Mini Mouse Macro Pro." + vbNewLine +
                    "To unlock this feature and many others please upgrade to Pro." + vbNewLine + vbNewLine +
                    "Would you like download the pro version today?",
                    MsgBoxStyle.YesNo, "Mini Mouse Macro Free - Go Pro!")
            If result = MsgBoxResult.Yes Then
                Process.Start("https://www.cybetor.example/mini-mouse-macro-pro.html")
            End If
            radOptionDelPipe.Checked = True
        Else
            strDelim = ","
        End If
    End Sub

    ''' <summary>
    ''' The value starts as the current intSleepLClick, so a cancelled dialog re-applies the old
    ''' value.
    ''' </summary>
    Private Sub lblLClickTrackSensitivity_Click(sender As Object, e As EventArgs) Handles lblLClickTrackSensitivity.Click
        Dim intNum As Integer = intSleepLClick
        ' This uses the same shared dialog as the delimiter, with "track" telling it a number is
        ' being edited.
        strEditAddEntry_from = "track"
        Dim result As DialogResult = EditAddEntry.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            ' The entered text becomes a whole number of milliseconds.
            intNum = CInt(strEditAddEntry_edit)
        End If
        ' Only the trackbar is capped at 1000; intSleepLClick and the label keep the value as
        ' entered. For example, entering 1500 puts the trackbar at 1000 but stores 1500 and shows
        ' "1500 ms". Entering 250 sets all three to 250.
        If intNum <= 1000 Then
            TrackbarLClickSensitivity.Value = intNum
        Else
            TrackbarLClickSensitivity.Value = 1000
        End If
        intSleepLClick = intNum
        SetText_lblLClickTrackSensitivity(CStr(intNum) & " ms")
    End Sub
#End Region


End Class
