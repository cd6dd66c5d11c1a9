' Backs three parts of the Settings form's options tab: the event log summary, the sound
' notification choices and the variables panel, all of which read and write shared fields rather
' than passing values between methods. TABEventLogShow gathers the logging settings into one text
' block and hands it to SetText_rtxtOptionsEventLog. The sound handlers turn a combo pick into a
' SoundPlayer plus a stored name, and SoundComboChange maps those names back to combo text. The
' variable text boxes write into strMyVariable1 and intMyVariable1, while GetVarsinTextBox copies
' the arrays back into the boxes. It does this once on the UI thread, or in a loop on a background
' thread while boolVariableAutoRefresh stays True.
Imports System.Threading

Partial Public Class Settings
    Inherits System.Windows.Forms.Form
#Region "TAB -> Options"
    ''' <summary>
    ''' Builds the whole summary in a local string and calls the setter once at the end, so the text
    ''' box never shows a half-built report.
    ''' </summary>
    Private Sub TABEventLogShow() 'used to fill in the rtxtOptionsEventLog Text Field with information from the event log (Subroutine)
        Dim strTextEventLogOut As String = ""
        strTextEventLogOut &= "Event Log: " & ControlChars.CrLf & ControlChars.CrLf
        If boolEventLoggingEnabled = True Then
            strTextEventLogOut &= "Event Logging: Enabled" & ControlChars.CrLf & ControlChars.CrLf
        Else
            strTextEventLogOut &= "Event Logging: Disabled" & ControlChars.CrLf & ControlChars.CrLf
        End If
        strTextEventLogOut &= "Logging Limits:" & ControlChars.CrLf
        strTextEventLogOut &= "All History     - " & intstrEvent_All & ControlChars.CrLf
        strTextEventLogOut &= "Information   - " & intstrEvent_info & ControlChars.CrLf
        strTextEventLogOut &= "Warnings     - " & intstrEvent_war & ControlChars.CrLf
        strTextEventLogOut &= "Errors          - " & intstrEvent_err & ControlChars.CrLf
        strTextEventLogOut &= "Macro         - " & intstrEvent_macro & ControlChars.CrLf
        strTextEventLogOut &= "Recording   - " & intstrEvent_record & ControlChars.CrLf & ControlChars.CrLf
        strTextEventLogOut &= "Event Entry Limit: " & intEventLogEntryLimit & ControlChars.CrLf & ControlChars.CrLf
        ' The file path and overwrite lines appear only when write-out is on. When it is off, only
        ' the single "Disabled" line is written.
        If boolEventLogWriteOut = True Then
            strTextEventLogOut &= "Output To File: Enabled" & ControlChars.CrLf
            strTextEventLogOut &= "Output To File Path: " & strEventLogWriteOutFile & ControlChars.CrLf
            If boolEventLogWriteOutOverwrite = True Then
                strTextEventLogOut &= "Overwrite: Enabled" & ControlChars.CrLf & ControlChars.CrLf
            Else
                strTextEventLogOut &= "Overwrite: Disabled" & ControlChars.CrLf & ControlChars.CrLf
            End If
        Else
            strTextEventLogOut &= "Output To File: Disabled" & ControlChars.CrLf & ControlChars.CrLf
        End If
        ' The "Last Event" section appears only when strEvents is set. Any exception while
        ' appending strEventText is swallowed, so the settings part of the summary is still shown.
        If Not strEvents Is Nothing Then
            Try
                strTextEventLogOut &= "Last Event: " & ControlChars.CrLf
                strTextEventLogOut &= strEventText & ControlChars.CrLf
            Catch ex As Exception
            End Try
        End If
        SetText_rtxtOptionsEventLog(strTextEventLogOut) 'Actually sets the rtxtOptionsEventLog Textbox
    End Sub

#Region "TAB -> Options -> Sounds"
    ''' <summary>
    ''' Plays whichever player the success combo last set up, built from an embedded resource or
    ''' pointing at a custom file. Any exception Play raises, such as a missing or unreadable file,
    ''' is shown in a message box titled for that sound instead of being thrown.
    ''' </summary>
    Private Sub picSuccess_Click(sender As Object, e As EventArgs) Handles picSuccess.Click  'Subroutine used to test the selected sounds
        Try
            WAVSuccess.Play()
        Catch ex As Exception
            MsgBox("An error occured trying to playback the sound." & vbNewLine & "Here is the error:" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "After Playback - Sound")
        End Try
    End Sub
    ''' <summary>
    ''' Same test playback as picSuccess_Click, for the failure player; the message box title names
    ''' the "On Error" sound.
    ''' </summary>
    Private Sub picFail_Click(sender As Object, e As EventArgs) Handles picFail.Click
        Try
            WAVFail.Play()
        Catch ex As Exception
            MsgBox("An error occured trying to playback the sound." & vbNewLine & "Here is the error:" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "After On Error - Sound")
        End Try
    End Sub
    ''' <summary>
    ''' Same test playback for the every-error player.
    ''' </summary>
    Private Sub picError_Click(sender As Object, e As EventArgs) Handles picError.Click
        Try
            WAVError.Play()
        Catch ex As Exception
            MsgBox("An error occured trying to playback the sound." & vbNewLine & "Here is the error:" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "After Every Error - Sound")
        End Try
    End Sub
    ''' <summary>
    ''' Only Checked and Unchecked are mapped. An Indeterminate state leaves boolEnableSoundSuccess
    ''' as it was.
    ''' </summary>
    Private Sub chkEnableSoundNotificationAfterPlayback_Click(sender As Object, e As EventArgs) Handles chkEnableSoundNotificationAfterPlayback.Click 'HANDLES the checkbox for the enable sound notifications "after"
        If chkEnableSoundNotificationAfterPlayback.CheckState = CheckState.Checked Then
            boolEnableSoundSuccess = True
        ElseIf chkEnableSoundNotificationAfterPlayback.CheckState = CheckState.Unchecked Then
            boolEnableSoundSuccess = False
        End If
    End Sub
    ''' <summary>
    ''' Same mapping for boolEnableSoundFail.
    ''' </summary>
    Private Sub chkEnableSoundNotificationOnPlaybackError_Click(sender As Object, e As EventArgs) Handles chkEnableSoundNotificationOnPlaybackError.Click 'HANDLES the checkbox for the enable sound notifications "on error"
        If chkEnableSoundNotificationOnPlaybackError.CheckState = CheckState.Checked Then
            boolEnableSoundFail = True
        ElseIf chkEnableSoundNotificationOnPlaybackError.CheckState = CheckState.Unchecked Then
            boolEnableSoundFail = False
        End If
    End Sub
    ''' <summary>
    ''' Same mapping for boolEnableSoundError.
    ''' </summary>
    Private Sub chkEnableSoundNotificationforEveryPlaybackError_Click(sender As Object, e As EventArgs) Handles chkEnableSoundNotificationforEveryPlaybackError.Click 'HANDLES the checkbox for the enable sound notifications "every error"
        If chkEnableSoundNotificationforEveryPlaybackError.CheckState = CheckState.Checked Then
            boolEnableSoundError = True
        ElseIf chkEnableSoundNotificationforEveryPlaybackError.CheckState = CheckState.Unchecked Then
            boolEnableSoundError = False
        End If
    End Sub
    ''' <summary>
    ''' A stored name is shown as-is only if it contains "high" or "low" in any letter case,
    ''' otherwise the combo reads "Custom...". For example, "Success low" is shown unchanged and
    ''' "C:\sounds\beep.wav" becomes "Custom...". A custom path that happens to contain "low", such
    ''' as "C:\slow\beep.wav", is shown as the path itself.
    ''' </summary>
    Private Sub SoundComboChange() 'IF not sounds selected does not come up with the default options for the comboboxes then Default

        If strSoundSuccess.ToLower.Contains("high") = False And strSoundSuccess.ToLower.Contains("low") = False Then
            cmbSuccess.Text = "Custom..."
        Else
            cmbSuccess.Text = strSoundSuccess
        End If
        If strSoundFail.ToLower.Contains("high") = False And strSoundFail.ToLower.Contains("low") = False Then
            cmbFail.Text = "Custom..."
        Else
            cmbFail.Text = strSoundFail
        End If
        If strSoundError.ToLower.Contains("high") = False And strSoundError.ToLower.Contains("low") = False Then
            cmbError.Text = "Custom..."
        Else
            cmbError.Text = strSoundError
        End If
    End Sub
    ''' <summary>
    ''' Hides the custom label first, so it is visible only after a .wav has just been accepted.
    ''' Built-in picks replace WAVSuccess with a new player on the embedded resource and store the
    ''' item text as the sound name.
    ''' </summary>
    Private Sub cmbSuccess_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbSuccess.SelectionChangeCommitted 'HANDLES the combobox's selection change for the "after" combobox
        lblPlaybackCustom.Visible = False
        If cmbSuccess.SelectedItem.ToString = "Success high" Then 'Selects the high sound and hides the text
            WAVSuccess = New System.Media.SoundPlayer(My.Resources.success_high)
            strSoundSuccess = cmbSuccess.SelectedItem.ToString
            picSuccess.Focus()
        ElseIf cmbSuccess.SelectedItem.ToString = "Success low" Then 'Selects the low sound and hides the text
            WAVSuccess = New System.Media.SoundPlayer(My.Resources.success_low)
            strSoundSuccess = cmbSuccess.SelectedItem.ToString
            picSuccess.Focus()
        ElseIf cmbSuccess.SelectedItem.ToString = "Custom..." Then 'Prompts the user to pick a sound file and displays it
            If OpenFileDialogSounds.ShowDialog = DialogResult.OK Then
                Dim file_path As String = OpenFileDialogSounds.FileName
                Dim file_name As String = OpenFileDialogSounds.SafeFileName
                ' GetExtension returns the extension with its dot, and lowering it lets ".WAV"
                ' pass the same test as ".wav".
                Dim file_extention As String = System.IO.Path.GetExtension(file_path)
                If file_extention.ToLower = ".wav" Then
                    WAVSuccess.SoundLocation = file_path
                    lblPlaybackCustom.Visible = True
                    ' The label shows the full path when it is 55 characters or fewer, and only
                    ' the file name when it is longer. For example, a 60-character path ending in
                    ' beep.wav shows just "beep.wav".
                    If file_path.Length > 55 Then
                        lblPlaybackCustom.Text = file_name
                    Else
                        lblPlaybackCustom.Text = file_path
                    End If
                    ' Storing the full path means SoundComboChange later shows "Custom..." for
                    ' this choice, unless the path contains "high" or "low".
                    strSoundSuccess = file_path
                    picSuccess.Focus()
                Else
                    ' A non-.wav choice changes neither WAVSuccess nor strSoundSuccess, and the
                    ' custom label stays hidden from the start of the handler.
                    MsgBox("Your selected sound value is not a .wav.  Only .wav is supported.", MsgBoxStyle.Information, "Sound Value - Must be wav")
                End If
            End If
        End If
        TABSoundsShow() 'Needed for when it grays out the enable checkbox when the disable checkbox is checked
    End Sub
    ''' <summary>
    ''' Same flow as the success combo, using the fail resources, WAVFail, strSoundFail and
    ''' lblOnErrorCustom. Focus goes to picFail through Select.
    ''' </summary>
    Private Sub cmbFail_Selectedchangecommited(sender As Object, e As EventArgs) Handles cmbFail.SelectionChangeCommitted 'HANDLES the combobox's selection change for the "on error" combobox
        lblOnErrorCustom.Visible = False
        If cmbFail.SelectedItem.ToString = "Failure high" Then
            WAVFail = New System.Media.SoundPlayer(My.Resources.fail_high)
            strSoundFail = cmbFail.SelectedItem.ToString
            picFail.Select()
        ElseIf cmbFail.SelectedItem.ToString = "Failure low" Then
            WAVFail = New System.Media.SoundPlayer(My.Resources.fail_low)
            strSoundFail = cmbFail.SelectedItem.ToString
            picFail.Select()
        ElseIf cmbFail.SelectedItem.ToString = "Custom..." Then
            If OpenFileDialogSounds.ShowDialog = DialogResult.OK Then
                Dim file_path As String = OpenFileDialogSounds.FileName
                Dim file_name As String = OpenFileDialogSounds.SafeFileName
                Dim file_extention As String = System.IO.Path.GetExtension(file_path)
                If file_extention.ToLower = ".wav" Then
                    WAVFail.SoundLocation = file_path
                    lblOnErrorCustom.Visible = True
                    If file_path.Length > 55 Then
                        lblOnErrorCustom.Text = file_name
                    Else
                        lblOnErrorCustom.Text = file_path
                    End If
                    strSoundFail = file_path
                    picFail.Select()
                Else
                    MsgBox("Your selected sound value is not a .wav.  Only .wav is supported.", MsgBoxStyle.Information, "Sound Value - Must be wav")
                End If
            End If
        End If
        TABSoundsShow() 'Needed for when it grays out the enable checkbox when the disable checkbox is checked
    End Sub
    ''' <summary>
    ''' Same flow again, for the every-error combo with WAVError, strSoundError and
    ''' lblEveryErrorCustom. Here the name is stored before the player is built; the two steps do
    ''' not depend on each other.
    ''' </summary>
    Private Sub cmbError_SelectedChangeCommited(sender As Object, e As EventArgs) Handles cmbError.SelectionChangeCommitted 'HANDLES the combobox's selection change for the "every error" combobox
        lblEveryErrorCustom.Visible = False
        If cmbError.SelectedItem.ToString = "Error high" Then
            strSoundError = cmbError.SelectedItem.ToString
            WAVError = New System.Media.SoundPlayer(My.Resources.error_high)
            picError.Select()
        ElseIf cmbError.SelectedItem.ToString = "Error low" Then
            strSoundError = cmbError.SelectedItem.ToString
            WAVError = New System.Media.SoundPlayer(My.Resources.error_low)
            picError.Select()
        ElseIf cmbError.SelectedItem.ToString = "Custom..." Then
            ' As with the other two combos, a cancelled dialog leaves WAVError and strSoundError
            ' as they were.
            If OpenFileDialogSounds.ShowDialog = DialogResult.OK Then
                Dim file_path As String = OpenFileDialogSounds.FileName
                Dim file_name As String = OpenFileDialogSounds.SafeFileName
                Dim file_extention As String = System.IO.Path.GetExtension(file_path)
                If file_extention.ToLower = ".wav" Then
                    WAVError.SoundLocation = file_path
                    lblEveryErrorCustom.Visible = True
                    If file_path.Length > 55 Then
                        lblEveryErrorCustom.Text = file_name
                    Else
                        lblEveryErrorCustom.Text = file_path
                    End If
                    strSoundError = file_path
                    picError.Select()
                Else
                    MsgBox("Your selected sound value is not a .wav.  Only .wav is supported.", MsgBoxStyle.Information, "Sound Value - Must be wav")
                End If
            End If
        End If
        TABSoundsShow() 'Needed for when it grays out the enable checkbox when the disable checkbox is checked
    End Sub
    ''' <summary>
    ''' The mouse-enter handlers write a help text for the hovered checkbox into rtxtOptionsSounds.
    ''' </summary>
    Private Sub chkEnableSoundNotificationAfterPlayback_MouseEnter(sender As Object, e As EventArgs) Handles chkEnableSoundNotificationAfterPlayback.MouseEnter 'HANDLES the mouse hover of the "after" sound checkbox
        SetText_rtxtOptionsSounds("Enable sound notification on successful playback: " & ControlChars.CrLf & "Enable a sound notification when the running macro finishes without any errors")
    End Sub
    ''' <summary>
    ''' The mouse-leave handlers hand the text box back to TABSoundsShow.
    ''' </summary>
    Private Sub chkEnableSoundNotificationAfterPlayback_MouseLeave(sender As Object, e As EventArgs) Handles chkEnableSoundNotificationAfterPlayback.MouseLeave 'HANDLES the mouse hover of the "after" sound checkbox
        TABSoundsShow()
    End Sub
    Private Sub chkEnableSoundNotificationOnPlaybackError_MouseEnter(sender As Object, e As EventArgs) Handles chkEnableSoundNotificationOnPlaybackError.MouseEnter 'HANDLES the mouse hover of the "on error" sound checkbox
        SetText_rtxtOptionsSounds("Enable sound notification on a playback error: " & ControlChars.CrLf & "Enable a sound notification when the macro finishes with an error")
    End Sub
    Private Sub chkEnableSoundNotificationOnPlaybackError_MouseLeave(sender As Object, e As EventArgs) Handles chkEnableSoundNotificationOnPlaybackError.MouseLeave 'HANDLES the mouse hover of the "on error" sound checkbox
        TABSoundsShow()
    End Sub
    Private Sub chkEnableSoundNotificationforEveryPlaybackError_MouseEnter(sender As Object, e As EventArgs) Handles chkEnableSoundNotificationforEveryPlaybackError.MouseEnter 'HANDLES the mouse hover of the "every error" sound checkbox
        SetText_rtxtOptionsSounds("Enable sound notification for every error during playback: " & ControlChars.CrLf & "Enable a sound nofitication whenever an error occures during playback")
    End Sub
    Private Sub chkEnableSoundNotificationforEveryPlaybackError_MouseLeave(sender As Object, e As EventArgs) Handles chkEnableSoundNotificationforEveryPlaybackError.MouseLeave 'HANDLES the mouse hover of the "every error" sound checkbox
        TABSoundsShow()
    End Sub
#End Region

#Region "TAB -> Options -> Variables"
    ''' <summary>
    ''' picRefresh_Click calls this after setting boolVariableAutoRefresh to True, so the new thread
    ''' keeps looping. The apartment state has to be set before Start, because a thread's apartment
    ''' cannot change once it is running.
    ''' </summary>
    Private Sub GetVarsinTextBox_ThreadHandler()
        Thread_GetVarsRefreshText = New Thread(AddressOf GetVarsinTextBox)
        Thread_GetVarsRefreshText.SetApartmentState(System.Threading.ApartmentState.STA)
        ' The test reads the thread object created just above, which has not started yet, so Start
        ' runs on each call.
        If Thread_GetVarsRefreshText.IsAlive = False Then
            Thread_GetVarsRefreshText.Start()
        End If
    End Sub
    ''' <summary>
    ''' Worker-thread body, also called directly on the UI thread by the mouse-enter, mouse-leave
    ''' and text-change handlers. A call made while boolVariableAutoRefresh is False runs a
    ''' single pass of the loop.
    ''' </summary>
    Private Sub GetVarsinTextBox() 'thread callback SUB
        ' The local flag starts False, so the loop body always runs at least once.
        Dim boolVariableAutoRefreshFinished As Boolean
        Do Until boolVariableAutoRefreshFinished = True
            ' The argument is ignored: SetText_txtVars reloads all fifteen boxes from the variable
            ' arrays.
            SetText_txtVars("")
            ' Turns the refresh icon a quarter turn each pass. During auto-refresh this gives a
            ' visible spin about every 100 ms plus the time the pass takes.
            RotateRefreshImage()
            TABVariablesShow(False)
            SetObj_picRefresh(picRefresh)
            If boolVariableAutoRefresh = False Then ' if picRefresh is clicked again the thread will exit when boolVariableAutoRefresh becomes false
                boolVariableAutoRefreshFinished = True
            Else
                ' The flag is read again on each pass, so clearing it from picRefresh_Click or a
                ' text box click ends the thread after at most one more pass.
                Thread.Sleep(100)
            End If
        Loop
    End Sub
    ''' <summary>
    ''' When called from the worker thread, it re-invokes itself on the UI thread through Invoke.
    ''' Any exception is swallowed so the refresh loop keeps running.
    ''' </summary>
    Private Sub RotateRefreshImage()
        Try
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf RotateRefreshImage))
            Else
                Dim imageRotate As Image = picRefresh.BackgroundImage
                ' RotateFlip turns the bitmap in place, so four calls bring it back to its
                ' starting orientation.
                imageRotate.RotateFlip(RotateFlipType.Rotate90FlipNone)
                picRefresh.BackgroundImage = imageRotate
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The text argument is only forwarded through Invoke; the UI-thread branch ignores it. It
    ''' copies indexes 0 to 4 of strMyVariable1, intMyVariable1 and decMyDecimal into the matching
    ''' boxes. If an array has fewer than five entries, the exception is swallowed and the boxes
    ''' after the failing one keep their old text.
    ''' </summary>
    Public Sub SetText_txtVars(ByVal text As String) 'thread CALLB FUNCTIONACK
        Try
            If Me.txtString.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_txtVars)
                Me.Invoke(d, New Object() {text})
            Else
                txtString.Text = strMyVariable1(0) 'updates txtString with strMyVariable1_0
                txtString1.Text = strMyVariable1(1) 'same as above for rest except its for the rest of the items in the variable lists
                txtString2.Text = strMyVariable1(2)
                txtString3.Text = strMyVariable1(3)
                txtString4.Text = strMyVariable1(4)
                ' Integer and decimal values are assigned to Text through implicit conversion to
                ' string.
                txtInteger.Text = intMyVariable1(0)
                txtInteger1.Text = intMyVariable1(1)
                txtInteger2.Text = intMyVariable1(2)
                txtInteger3.Text = intMyVariable1(3)
                txtInteger4.Text = intMyVariable1(4)
                txtDecimal.Text = decMyDecimal(0)
                txtDecimal1.Text = decMyDecimal(1)
                txtDecimal2.Text = decMyDecimal(2)
                txtDecimal3.Text = decMyDecimal(3)
                txtDecimal4.Text = decMyDecimal(4)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only Checked and Unchecked are mapped; any other state leaves boolClearVariablesonPlayback
    ''' unchanged.
    ''' </summary>
    Private Sub chkClearVariablesonPlayback_Click(sender As Object, e As EventArgs) Handles chkClearVariablesonPlayback.Click
        If chkClearVariablesonPlayback.CheckState = CheckState.Checked Then
            boolClearVariablesonPlayback = True
        ElseIf chkClearVariablesonPlayback.CheckState = CheckState.Unchecked Then
            boolClearVariablesonPlayback = False
        End If
    End Sub
    ''' <summary>
    ''' Same two-state mapping for boolEnableVariableSaves.
    ''' </summary>
    Private Sub chkEnableVariableSaves_Click(sender As Object, e As EventArgs) Handles chkEnableVariableSaves.Click
        If chkEnableVariableSaves.CheckState = CheckState.Checked Then
            boolEnableVariableSaves = True
        ElseIf chkEnableVariableSaves.CheckState = CheckState.Unchecked Then
            boolEnableVariableSaves = False
        End If
    End Sub
    Private Sub PBVarShow_Click(sender As Object, e As EventArgs) Handles PBVarShow.Click
        variables.Show()
    End Sub
    ''' <summary>
    ''' Hovering swaps the button image and shows a help text. The matching mouse-leave handler
    ''' swaps the image back and calls TABVariablesShow(False).
    ''' </summary>
    Private Sub PBVarShow_MouseEnter(sender As Object, e As EventArgs) Handles PBVarShow.MouseEnter
        PBVarShow.Image = My.Resources.xY
        SetText_rtxtOptionsVariables("Launch the Variables interface" & ControlChars.CrLf & ControlChars.CrLf & "From the variables interface current variables can be displayed and defined.")
    End Sub
    Private Sub PBVarShow_MouseLeave(sender As Object, e As EventArgs) Handles PBVarShow.MouseLeave
        PBVarShow.Image = My.Resources.X
        TABVariablesShow(False)
    End Sub
    ''' <summary>
    ''' Toggles auto-refresh. The first click starts the background loop, and the next click only
    ''' clears the flag, so the running loop stops on its own after its current pass.
    ''' </summary>
    Private Sub picRefresh_Click(sender As Object, e As EventArgs) Handles picRefresh.Click
        If boolVariableAutoRefresh = False Then
            boolVariableAutoRefresh = True
            GetVarsinTextBox_ThreadHandler()
        Else
            boolVariableAutoRefresh = False
        End If
    End Sub
    ''' <summary>
    ''' A hover refresh runs only while auto-refresh is off, so the UI thread never runs
    ''' GetVarsinTextBox alongside the worker. With the flag False, the call makes one pass and
    ''' returns without sleeping.
    ''' </summary>
    Private Sub picRefresh_MouseEnter(sender As Object, e As EventArgs) Handles picRefresh.MouseEnter
        If boolVariableAutoRefresh = False Then
            GetVarsinTextBox()
        End If
    End Sub
    Private Sub picRefresh_MouseLeave(sender As Object, e As EventArgs) Handles picRefresh.MouseLeave
        If boolVariableAutoRefresh = False Then
            GetVarsinTextBox()
        End If
    End Sub
    ''' <summary>
    ''' Clicking any of the fifteen variable boxes turns auto-refresh off, so the worker stops
    ''' rewriting the boxes every pass while the user edits one.
    ''' </summary>
    Private Sub txtString_Click(sender As Object, e As EventArgs) Handles txtString.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtString1_Click(sender As Object, e As EventArgs) Handles txtString1.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtString2_Click(sender As Object, e As EventArgs) Handles txtString2.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtString3_Click(sender As Object, e As EventArgs) Handles txtString3.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtString4_Click(sender As Object, e As EventArgs) Handles txtString4.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtInteger_Click(sender As Object, e As EventArgs) Handles txtInteger.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtDecimal_Click(sender As Object, e As EventArgs) Handles txtDecimal.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtDecimal1_Click(sender As Object, e As EventArgs) Handles txtDecimal1.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtDecimal2_Click(sender As Object, e As EventArgs) Handles txtDecimal2.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtDecimal3_Click(sender As Object, e As EventArgs) Handles txtDecimal3.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtDecimal4_Click(sender As Object, e As EventArgs) Handles txtDecimal4.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtInteger1_Click(sender As Object, e As EventArgs) Handles txtInteger1.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtInteger2_Click(sender As Object, e As EventArgs) Handles txtInteger2.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtInteger3_Click(sender As Object, e As EventArgs) Handles txtInteger3.Click
        boolVariableAutoRefresh = False
    End Sub
    Private Sub txtInteger4_Click(sender As Object, e As EventArgs) Handles txtInteger4.Click
        boolVariableAutoRefresh = False
    End Sub
    ''' <summary>
    ''' The typed text is stored in slot 0 first. The single refresh that follows then writes that
    ''' same value back into this box, along with the others.
    ''' </summary>
    Private Sub txtString_TextChanged(sender As Object, e As EventArgs) Handles txtString.TextChanged
        strMyVariable1(0) = txtString.Text
        If boolVariableAutoRefresh = False Then
            GetVarsinTextBox()
        End If
    End Sub
    Private Sub txtString1_TextChanged(sender As Object, e As EventArgs) Handles txtString1.TextChanged
        strMyVariable1(1) = txtString1.Text
        If boolVariableAutoRefresh = False Then
            GetVarsinTextBox()
        End If
    End Sub
    Private Sub txtString2_TextChanged(sender As Object, e As EventArgs) Handles txtString2.TextChanged
        strMyVariable1(2) = txtString2.Text
        If boolVariableAutoRefresh = False Then
            GetVarsinTextBox()
        End If
    End Sub
    Private Sub txtString3_TextChanged(sender As Object, e As EventArgs) Handles txtString3.TextChanged
        strMyVariable1(3) = txtString3.Text
        If boolVariableAutoRefresh = False Then
            GetVarsinTextBox()
        End If
    End Sub
    Private Sub txtString4_TextChanged(sender As Object, e As EventArgs) Handles txtString4.TextChanged
        strMyVariable1(4) = txtString4.Text
        If boolVariableAutoRefresh = False Then
            GetVarsinTextBox()
        End If
    End Sub
    ''' <summary>
    ''' For numeric text, CInt rounds half to even: "2.5" stores 2 and "3.5" stores 4, and "1e3"
    ''' passes IsNumeric and stores 1000. Text too large for Integer, such as "9999999999", makes
    ''' CInt throw OverflowException, which is caught below and resets the box to 0.
    ''' </summary>
    Private Sub txtInteger_TextChanged(sender As Object, e As EventArgs) Handles txtInteger.TextChanged
        Try
            If IsNumeric(txtInteger.Text) = True Then
                intMyVariable1(0) = CInt(txtInteger.Text)
                If boolVariableAutoRefresh = False Then
                    GetVarsinTextBox()
                End If
            Else
                ' Empty text makes Substring throw, and the general catch swallows it, so clearing
                ' the box leaves intMyVariable1(0) unchanged.
                Dim strinttest As Char = CChar(txtInteger.Text.Substring(0, 1))
                If strinttest = "-" Then
                    ' This repeats the outer test on the same text, which has already failed. So
                    ' text starting with a minus that is not yet a number, such as "-" or "-x",
                    ' stays in the box without being stored, letting the user go on to type "-5".
                    If IsNumeric(txtInteger.Text) = True Then
                        intMyVariable1(0) = CInt(txtInteger.Text)
                        If boolVariableAutoRefresh = False Then
                            GetVarsinTextBox()
                        End If
                    End If
                Else
                    ' Any other non-numeric text, such as "abc", is replaced with "0". That raises
                    ' TextChanged again, and the numeric branch then stores 0.
                    txtInteger.Text = 0
                End If
            End If
        Catch exp As ArithmeticException
            ' OverflowException derives from ArithmeticException, so out-of-range numbers end up
            ' here and are reset to "0", which then stores 0.
            txtInteger.Text = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same parsing rules as txtInteger_TextChanged, writing slot 1 of intMyVariable1.
    ''' </summary>
    Private Sub txtInteger1_TextChanged(sender As Object, e As EventArgs) Handles txtInteger1.TextChanged
        Try
            If IsNumeric(txtInteger1.Text) = True Then
                intMyVariable1(1) = CInt(txtInteger1.Text)
                If boolVariableAutoRefresh = False Then
                    GetVarsinTextBox()
                End If
            Else
                Dim strinttest As Char = CChar(txtInteger1.Text.Substring(0, 1))
                If strinttest = "-" Then
                    If IsNumeric(txtInteger1.Text) = True Then
                        intMyVariable1(1) = CInt(txtInteger1.Text)
                        If boolVariableAutoRefresh = False Then
                            GetVarsinTextBox()
                        End If
                    End If
                Else
                    txtInteger1.Text = 0
                End If
            End If
        Catch exp As ArithmeticException
            txtInteger1.Text = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same parsing rules, for slot 2.
    ''' </summary>
    Private Sub txtInteger2_TextChanged(sender As Object, e As EventArgs) Handles txtInteger2.TextChanged
        Try
            If IsNumeric(txtInteger2.Text) = True Then
                intMyVariable1(2) = CInt(txtInteger2.Text)
                If boolVariableAutoRefresh = False Then
                    GetVarsinTextBox()
                End If
            Else
                Dim strinttest As Char = CChar(txtInteger2.Text.Substring(0, 1))
                If strinttest = "-" Then
                    If IsNumeric(txtInteger2.Text) = True Then
                        intMyVariable1(2) = CInt(txtInteger2.Text)
                        If boolVariableAutoRefresh = False Then
                            GetVarsinTextBox()
                        End If
                    End If
                Else
                    txtInteger2.Text = 0
                End If
            End If
        Catch exp As ArithmeticException
            txtInteger2.Text = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same parsing rules, for slot 3.
    ''' </summary>
    Private Sub txtInteger3_TextChanged3(sender As Object, e As EventArgs) Handles txtInteger3.TextChanged
        Try
            If IsNumeric(txtInteger3.Text) = True Then
                intMyVariable1(3) = CInt(txtInteger3.Text)
                If boolVariableAutoRefresh = False Then
                    GetVarsinTextBox()
                End If
            Else
                Dim strinttest As Char = CChar(txtInteger3.Text.Substring(0, 1))
                If strinttest = "-" Then
                    If IsNumeric(txtInteger3.Text) = True Then
                        intMyVariable1(3) = CInt(txtInteger3.Text)
                        If boolVariableAutoRefresh = False Then
                            GetVarsinTextBox()
                        End If
                    End If
                Else
                    txtInteger3.Text = 0
                End If
            End If
        Catch exp As ArithmeticException
            txtInteger3.Text = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same parsing rules, for slot 4: empty text leaves the slot unchanged, a lone "-" is kept,
    ''' other text resets to "0", and overflow resets to "0".
    ''' </summary>
    Private Sub txtInteger4_TextChanged(sender As Object, e As EventArgs) Handles txtInteger4.TextChanged
        Try
            If IsNumeric(txtInteger4.Text) = True Then
                intMyVariable1(4) = CInt(txtInteger4.Text)
                If boolVariableAutoRefresh = False Then
                    GetVarsinTextBox()
                End If
            Else
                Dim strinttest As Char = CChar(txtInteger4.Text.Substring(0, 1))
                If strinttest = "-" Then
                    If IsNumeric(txtInteger4.Text) = True Then
                        intMyVariable1(4) = CInt(txtInteger4.Text)
                        If boolVariableAutoRefresh = False Then
                            GetVarsinTextBox()
                        End If
                    End If
                Else
                    txtInteger4.Text = 0
                End If
            End If
        Catch exp As ArithmeticException
            txtInteger4.Text = 0
        Catch ex As Exception

        End Try
    End Sub
#End Region


#End Region

End Class
