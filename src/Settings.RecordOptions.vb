' Handles the record-options and hotkey tabs of the Settings form. Trackbars, option labels and
' checkboxes copy what the user picks into shared fields such as intSleepLClick,
' intMouseCaptureRatio and the boolIgnore_* flags, and they enable or disable the controls that
' depend on each choice. Each MouseEnter handler writes help text into the options text box, and
' the matching MouseLeave handler calls TABRecordShow or TABHotkeysShow to restore that panel.
' Editing a value or a hotkey goes through the modal EditAddEntry dialog, which uses the shared
' fields strEditAddEntry_from, strEditAddEntry_hotkey and strEditAddEntry_edit. Those fields must
' be set before ShowDialog, and strEditAddEntry_edit is read only after the dialog returns OK.
Imports System.Runtime.InteropServices
Imports System.CodeDom
Imports System.IO

Partial Public Class Settings
    Inherits Form

    ''' <summary>
    ''' Handles the key timer bar. It saves the bar's position into intSleepLClick, then shows that
    ''' value both in the label and in the help panel.
    ''' </summary>
    Private Sub TrackbarLClickSensitivity_Scroll(sender As Object, e As EventArgs) Handles TrackbarLClickSensitivity.Scroll

        ' A scroll that lands on 1000 is ignored while intSleepLClick is above 1000, so a typed
        ' value beyond the bar is kept. Any other position, including 1000 from below, is stored.
        If TrackbarLClickSensitivity.Value = 1000 Then
            If intSleepLClick > 1000 Then
                Exit Sub
            End If
        End If
        ' The label and help text are updated only after this assignment, so the help sentence at
        ' the end reports the value that was just stored.
        intSleepLClick = TrackbarLClickSensitivity.Value
        SetText_lblLClickTrackSensitivity(TrackbarLClickSensitivity.Value & " ms")
        SetText_rtxtRecordOptions("Key Timer Sensitivity Value: " & vbCrLf & "The key timer value controlls the manual key capture rate.  The smaller the value the higher the recording key sensitivity.  The minimum value is 0." & vbCrLf & vbCrLf & "A value of between 100 and 200 is optimal for keyboard typing." & vbCrLf & vbCrLf & "Disable key duplicates is the optional choice, this is currently DISABLED." & vbCrLf & "The current timer sensitivity value is: " & intSleepLClick)
    End Sub

    ''' <summary>
    ''' Lets the user type a mouse capture ratio that the bar cannot reach. The typed value is kept
    ''' in full in intMouseCaptureRatio, but the bar is clamped to its Maximum.
    ''' </summary>
    Private Sub lblMouseCaptureRatio_Click(sender As Object, e As EventArgs) Handles lblMouseCaptureRatio.Click

        ' intTemp starts from the current ratio, so Cancel writes the same value back to the bar,
        ' the field and the label.
        Dim intTemp As Integer
        intTemp = intMouseCaptureRatio
        ' Tells EditAddEntry which value it is editing. It has to be set before ShowDialog.
        strEditAddEntry_from = "mousecaptureratio"
        Dim result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            ' The dialog's result is converted to Integer on this assignment, so the dialog's text
            ' has to be numeric.
            intTemp = strEditAddEntry_edit
        End If
        ' Only the upper bound is clamped. For example, if Maximum is 500 and the user enters 800,
        ' the bar sits at 500 while intMouseCaptureRatio and the label hold 800.
        If intTemp <= TrackBarMouseCaptureRatio.Maximum Then
            TrackBarMouseCaptureRatio.Value = intTemp
        Else
            TrackBarMouseCaptureRatio.Value = TrackBarMouseCaptureRatio.Maximum
        End If
        ' The stored value is the unclamped intTemp, not the bar position. The Scroll handler
        ' below depends on this when it keeps a value above the bar.
        intMouseCaptureRatio = intTemp
        SetText_lblMouseCaptureRatio(intTemp & " ms")

    End Sub

    Private Sub TrackBarMouseCaptureRatio_Scroll(sender As Object, e As EventArgs) Handles TrackBarMouseCaptureRatio.Scroll

        ' Landing on 500 changes nothing while intMouseCaptureRatio is above 500, so a typed value
        ' beyond the bar is kept. Any other position, including 500 from below, is stored.
        ' lblMouseCaptureRatio_Click can store a value above the bar's Maximum.
        If TrackBarMouseCaptureRatio.Value = 500 Then
            If intMouseCaptureRatio > 500 Then
                Exit Sub
            End If
        End If
        intMouseCaptureRatio = TrackBarMouseCaptureRatio.Value
        SetText_lblMouseCaptureRatio(TrackBarMouseCaptureRatio.Value & " ms")
        ' The help text reads intMouseCaptureRatio after it has been updated, so it shows the new
        ' bar value.
        SetText_rtxtRecordOptions("Mouse Capture Ratio Sensitivity Value: The mouse timer value controls the manual mouse capture rate.  The smaller the value the higher the recording key sensitivity." & vbCrLf & vbCrLf & "The minimum value is 0 and will provide a slightly faster mouse movement during playback.  A value of between 10 and 50 is optimal for a smooth real time mouse recording capture.  The value of 10 is the default value." & vbCrLf & vbCrLf & "The current mouse capture ratio sensitivity value is: " & intMouseCaptureRatio)

    End Sub

    ''' <summary>
    ''' Click fires after the checkbox has toggled, so CheckState already holds the new state.
    ''' boolControlMouseCapture follows it, and the ratio label and bar are usable only while it is
    ''' checked. An Indeterminate state matches neither branch and changes nothing.
    ''' </summary>
    Private Sub chkControlMouseCapture_Click(sender As Object, e As EventArgs) Handles chkControlMouseCapture.Click
        If chkControlMouseCapture.CheckState = CheckState.Checked Then
            boolControlMouseCapture = True
            lblMouseCaptureRatio.Enabled = True
            TrackBarMouseCaptureRatio.Enabled = True
        ElseIf chkControlMouseCapture.CheckState = CheckState.Unchecked Then
            boolControlMouseCapture = False
            lblMouseCaptureRatio.Enabled = False
            TrackBarMouseCaptureRatio.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turning Record to File on sets boolRecordtoFile, enables Append and shows the path label.
    ''' The flag is set even when the saved path's folder is missing; the label then only warns.
    ''' </summary>
    Private Sub chkRecordtoFile_Click(sender As Object, e As EventArgs) Handles chkRecordtoFile.Click
        If chkRecordtoFile.CheckState = CheckState.Checked Then
            chkAppend.Enabled = True
            lblRecordtoFile.Visible = True
            boolRecordtoFile = True
            Try
                ' Only the folder is checked for existence, not the file itself, so a new output
                ' file name still shows its name here.
                If My.Computer.FileSystem.DirectoryExists(IO.Path.GetDirectoryName(strRecordtoFile_FilePath)) Then
                    lblRecordtoFile.Text = IO.Path.GetFileName(strRecordtoFile_FilePath)
                Else
                    lblRecordtoFile.Text = "...path can not be found"
                End If
            Catch ex As Exception
                lblRecordtoFile.Text = "failed to get the path"
            End Try
        ElseIf chkRecordtoFile.CheckState = CheckState.Unchecked Then
            boolRecordtoFile = False
            chkAppend.Enabled = False
            lblRecordtoFile.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Append implies recording to a file. Checking Append while Record to File is off checks that
    ''' box as well.
    ''' </summary>
    Private Sub chkAppend_Click(sender As Object, e As EventArgs) Handles chkAppend.Click
        If chkAppend.CheckState = CheckState.Checked Then
            boolRecordtoFile_append = True
            If chkRecordtoFile.CheckState = CheckState.Unchecked Then
                chkRecordtoFile.CheckState = CheckState.Checked
                ' The flag is set here directly because assigning CheckState raises
                ' CheckStateChanged, not Click, so chkRecordtoFile_Click does not run. The Append
                ' enable state and the path label's visibility stay as they were.
                boolRecordtoFile = True
            End If
        ElseIf chkAppend.CheckState = CheckState.Unchecked Then
            boolRecordtoFile_append = False
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the output file. The path is stored only when the dialog returns OK with
    ''' a non-empty name, and then the help panel is refreshed through TABRecordShow.
    ''' </summary>
    Private Sub lblRecordtoFile_Click(sender As Object, e As EventArgs) Handles lblRecordtoFile.Click

        ' VB's And does not short-circuit, so FileName is read even when the dialog is cancelled.
        ' The path changes only if both conditions are true.
        If SFDRecordtoFile.ShowDialog = DialogResult.OK And SFDRecordtoFile.FileName.Length > 0 Then
            strRecordtoFile_FilePath = SFDRecordtoFile.FileName
            ' A long path is cut to its first 55 characters before the file name is taken. For
            ' example, with a 70-character path whose last backslash is at index 40, characters 41
            ' to 54 are shown followed by "...". If the last backslash is past index 54, the part
            ' shown comes from an earlier folder name.
            If SFDRecordtoFile.FileName.Length > 55 Then
                lblRecordtoFile.Text = IO.Path.GetFileName(strRecordtoFile_FilePath.Remove(55)) & "..."
            Else
                lblRecordtoFile.Text = IO.Path.GetFileName(strRecordtoFile_FilePath)
            End If
            TABRecordShow()
        End If

    End Sub

    ''' <summary>
    ''' Key-down capture and the key timer exclude each other. Checking it forces duplicate
    ''' suppression on, both the flag and its checkbox, and locks the timer and the duplicates
    ''' checkbox.
    ''' </summary>
    Private Sub chkEnableKeyDownCapture_Click(sender As Object, e As EventArgs) Handles chkEnableKeyDownCapture.Click
        If chkEnableKeyDownCapture.CheckState = CheckState.Checked Then
            boolEnableKeyDown = True
            boolDisableKeyDuplicates = True
            ' Setting Checked here keeps the duplicates checkbox in step with
            ' boolDisableKeyDuplicates while the box is disabled.
            chkDisableKeyDuplicates.Checked = True
            lblLClickTrackSensitivity.Enabled = False
            TrackbarLClickSensitivity.Enabled = False
            chkEnableKeyDownCapture.Enabled = True
            chkDisableKeyDuplicates.Enabled = False
        ElseIf chkEnableKeyDownCapture.CheckState = CheckState.Unchecked Then
            ' Unchecking clears the key-down state, strKeyStatus and boolKeyDownCatch, and unlocks
            ' the timer and duplicates controls. Duplicate suppression stays on until the user
            ' changes it.
            strKeyStatus = ""
            boolEnableKeyDown = False
            boolKeyDownCatch = False
            chkDisableKeyDuplicates.Enabled = True
            lblLClickTrackSensitivity.Enabled = True
            TrackbarLClickSensitivity.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each modifier checkbox means "capture this key", so its ignore flag is the inverse: checked
    ''' gives False, unchecked gives True. CheckedChanged also fires when Checked is set in code, so
    ''' loading settings into these boxes updates the flags too. The eight handlers that follow use
    ''' the same pattern for the left/right Shift, Ctrl and Alt variants.
    ''' </summary>
    Private Sub chkOptionsCapShift_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionsCapShift.CheckedChanged
        If chkOptionsCapShift.CheckState = CheckState.Checked Then
            boolIgnore_Shift = False
        ElseIf chkOptionsCapShift.CheckState = CheckState.Unchecked Then
            boolIgnore_Shift = True
        End If
    End Sub
    Private Sub chkOptionsCapLShift_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionsCapLShift.CheckedChanged
        If chkOptionsCapLShift.CheckState = CheckState.Checked Then
            boolIgnore_ShiftL = False
        ElseIf chkOptionsCapLShift.CheckState = CheckState.Unchecked Then
            boolIgnore_ShiftL = True
        End If
    End Sub
    Private Sub chkOptionsCapRShift_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionsCapRShift.CheckedChanged
        If chkOptionsCapRShift.CheckState = CheckState.Checked Then
            boolIgnore_shiftR = False
        ElseIf chkOptionsCapRShift.CheckState = CheckState.Unchecked Then
            boolIgnore_shiftR = True
        End If
    End Sub
    Private Sub chkOptionsCapCtrl_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionsCapCtrl.CheckedChanged
        If chkOptionsCapCtrl.CheckState = CheckState.Checked Then
            boolIgnore_Ctrl = False
        ElseIf chkOptionsCapCtrl.CheckState = CheckState.Unchecked Then
            boolIgnore_Ctrl = True
        End If
    End Sub
    Private Sub chkOptionsCapLCtrl_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionsCapLCtrl.CheckedChanged
        If chkOptionsCapLCtrl.CheckState = CheckState.Checked Then
            boolIgnore_CtrlL = False
        ElseIf chkOptionsCapLCtrl.CheckState = CheckState.Unchecked Then
            boolIgnore_CtrlL = True
        End If
    End Sub
    Private Sub chkOptionsCapRCtrl_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionsCapRCtrl.CheckedChanged
        If chkOptionsCapRCtrl.CheckState = CheckState.Checked Then
            boolIgnore_CtrlR = False
        ElseIf chkOptionsCapRCtrl.CheckState = CheckState.Unchecked Then
            boolIgnore_CtrlR = True
        End If
    End Sub
    Private Sub chkOptionsCapAlt_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionsCapAlt.CheckedChanged
        If chkOptionsCapAlt.CheckState = CheckState.Checked Then
            boolIgnore_Alt = False
        ElseIf chkOptionsCapAlt.CheckState = CheckState.Unchecked Then
            boolIgnore_Alt = True
        End If
    End Sub
    Private Sub chkOptionsCapLAlt_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionsCapLAlt.CheckedChanged
        If chkOptionsCapLAlt.CheckState = CheckState.Checked Then
            boolIgnore_AltL = False
        ElseIf chkOptionsCapLAlt.CheckState = CheckState.Unchecked Then
            boolIgnore_AltL = True
        End If
    End Sub
    Private Sub chkOptionsCapRAlt_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionsCapRAlt.CheckedChanged
        If chkOptionsCapRAlt.CheckState = CheckState.Checked Then
            boolIgnore_AltR = False
        ElseIf chkOptionsCapRAlt.CheckState = CheckState.Unchecked Then
            boolIgnore_AltR = True
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both radio buttons when the choice switches, so the If makes this
    ''' run only for the button being turned on. Turning multi-key off unlocks the nine modifier
    ''' checkboxes and restores their flags.
    ''' </summary>
    Private Sub radOptionsMultikeyOff_CheckedChanged(sender As Object, e As EventArgs) Handles radOptionsMultikeyOff.CheckedChanged
        If radOptionsMultikeyOff.Checked Then
            boolMultiKeyON = False
            chkOptionsCapShift.Enabled = True
            chkOptionsCapLShift.Enabled = True
            chkOptionsCapRShift.Enabled = True
            chkOptionsCapCtrl.Enabled = True
            chkOptionsCapLCtrl.Enabled = True
            chkOptionsCapRCtrl.Enabled = True
            chkOptionsCapAlt.Enabled = True
            chkOptionsCapLAlt.Enabled = True
            chkOptionsCapRAlt.Enabled = True
            ' Only checked boxes have their flag cleared. Unchecked ones keep the True left by
            ' multi-key on, which matches what their own CheckedChanged handlers would give. For
            ' example, with Shift checked and LShift unchecked, Off gives boolIgnore_Shift False
            ' and leaves boolIgnore_ShiftL True. Changing Enabled does not raise CheckedChanged,
            ' so this restore has to happen here.
            If chkOptionsCapShift.Checked Then
                boolIgnore_Shift = False
            End If
            If chkOptionsCapLShift.Checked Then
                boolIgnore_ShiftL = False
            End If
            If chkOptionsCapRShift.Checked Then
                boolIgnore_shiftR = False
            End If
            If chkOptionsCapCtrl.Checked Then
                boolIgnore_Ctrl = False
            End If
            If chkOptionsCapLCtrl.Checked Then
                boolIgnore_CtrlL = False
            End If
            If chkOptionsCapRCtrl.Checked Then
                boolIgnore_CtrlR = False
            End If
            If chkOptionsCapAlt.Checked Then
                boolIgnore_Alt = False
            End If
            If chkOptionsCapLAlt.Checked Then
                boolIgnore_AltL = False
            End If
            If chkOptionsCapRAlt.Checked Then
                boolIgnore_AltR = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Multi-key on ignores all nine individual modifier flags, whatever the boxes show, and locks
    ''' the boxes. Their Checked values are left alone so that turning multi-key off can rebuild the
    ''' flags from them.
    ''' </summary>
    Private Sub radOptionsMultikeyOn_CheckedChanged(sender As Object, e As EventArgs) Handles radOptionsMultikeyOn.CheckedChanged
        If radOptionsMultikeyOn.Checked Then
            boolMultiKeyON = True
            chkOptionsCapShift.Enabled = False
            chkOptionsCapLShift.Enabled = False
            chkOptionsCapRShift.Enabled = False
            chkOptionsCapCtrl.Enabled = False
            chkOptionsCapLCtrl.Enabled = False
            chkOptionsCapRCtrl.Enabled = False
            chkOptionsCapAlt.Enabled = False
            chkOptionsCapLAlt.Enabled = False
            chkOptionsCapRAlt.Enabled = False
            boolIgnore_Shift = True
            boolIgnore_ShiftL = True
            boolIgnore_shiftR = True
            boolIgnore_Ctrl = True
            boolIgnore_CtrlL = True
            boolIgnore_CtrlR = True
            boolIgnore_Alt = True
            boolIgnore_AltL = True
            boolIgnore_AltR = True
        End If
    End Sub

    ''' <summary>
    ''' Each hover pair follows the same pattern: MouseEnter puts topic help into rtxtRecordOptions
    ''' and MouseLeave calls TABRecordShow to restore the tab's panel.
    ''' </summary>
    Private Sub chkDisableMouseCapture_MouseEnter(sender As Object, e As EventArgs) Handles chkDisableMouseCapture.MouseEnter
        SetText_rtxtRecordOptions("Disable mouse click capture: " & vbCrLf & "With disable mouse click capture checked no mouse click's will be captured whilst recording a macro")
    End Sub
    Private Sub chkDisableMouseCapture_MouseLeave(sender As Object, e As EventArgs) Handles chkDisableMouseCapture.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub chkDisableDragAndDrop_MouseEnter(sender As Object, e As EventArgs) Handles chkDisableDragAndDrop.MouseEnter
        SetText_rtxtRecordOptions("Disable drag and drop: " & vbCrLf & "No drag and drop events will be captured." & vbCrLf & vbCrLf & "'Left Click', 'Right Click', and 'Middle Click' mouse actions will still be recorded.")
    End Sub
    Private Sub chkDisableDragAndDrop_MouseLeave(sender As Object, e As EventArgs) Handles chkDisableDragAndDrop.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub chkDisableKeyCapture_MouseEnter(sender As Object, e As EventArgs) Handles chkDisableKeyCapture.MouseEnter
        SetText_rtxtRecordOptions("Disable keyboard capture: " & vbCrLf & "With keyboard capture disabled no keyboard keys will be captured when recording a macro.")
    End Sub
    Private Sub chkDisableKeyCapture_MouseLeave(sender As Object, e As EventArgs) Handles chkDisableKeyCapture.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub chkDisableKeyDuplicates_MouseEnter(sender As Object, e As EventArgs) Handles chkDisableKeyDuplicates.MouseEnter
        SetText_rtxtRecordOptions("Disable Key Duplicates: " & vbCrLf & "With key duplicates disabled the macro will not capture the same key during a single keypress." & vbCrLf & vbCrLf & "This is optimal when recording typing and is the preferred option." & vbCrLf & vbCrLf & "When 'Disable key duplicates' is not enabled the static timer is used to manually control the sensitivity of your keypress." & vbCrLf & "The timer default value is 150 ms.")
    End Sub
    Private Sub chkDisableKeyDuplicates_MouseLeave(sender As Object, e As EventArgs) Handles chkDisableKeyDuplicates.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub TrackbarLClickSensitivity_MouseEnter(sender As Object, e As EventArgs) Handles TrackbarLClickSensitivity.MouseEnter
        ' The text includes intSleepLClick as it is at hover time, so it reflects the latest
        ' scroll or edit.
        SetText_rtxtRecordOptions("Key Timer Scale: " & vbCrLf & "The key timer allows for manual key capture sensitivity control.  The smaller the value the higher the recording key sensitivity." & vbCrLf & vbCrLf & "A value of between 100 and 200 is optimal for keyboard typing." & vbCrLf & vbCrLf & "Disable key duplicates is the optional choice, this is currently DISABLED." & vbCrLf & "The current timer sensitivity value is: " & intSleepLClick)
    End Sub
    Private Sub TrackbarLClickSensitivity_MouseLeave(sender As Object, e As EventArgs) Handles TrackbarLClickSensitivity.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub lblLClickTrackSensitivity_MouseEnter(sender As Object, e As EventArgs) Handles lblLClickTrackSensitivity.MouseEnter
        SetText_rtxtRecordOptions("Key Timer Sensitivity Value: " & vbCrLf & "The key timer value controls the manual key capture rate.  The smaller the value the higher the recording key sensitivity.  The minimum value is 0." & vbCrLf & vbCrLf & "A value of between 100 and 200 is optimal for keyboard typing." & vbCrLf & vbCrLf & "Disable key duplicates is the optional choice, this is currently DISABLED." & vbCrLf & "The current timer sensitivity value is: " & intSleepLClick)
    End Sub
    Private Sub lblLClickTrackSensitivity_MouseLeave(sender As Object, e As EventArgs) Handles lblLClickTrackSensitivity.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub lblMouseCaptureRatio_MouseEnter(sender As Object, e As EventArgs) Handles lblMouseCaptureRatio.MouseEnter
        ' Reports intMouseCaptureRatio, which may be above the bar's Maximum when it was typed
        ' through the label.
        SetText_rtxtRecordOptions("Mouse Ratio Sensitivity Value: " & vbCrLf & "The mouse ratio value allows for manual control over the mouse recording sensitivity.  When a mouse movement is recorded in succession, this sensitivity value will limit the minimum time allowed between recorded movement." & vbCrLf & vbCrLf & "The smaller the value the higher the recording mouse sensitivity.  The minimum value is 0 and will provide a slightly faster mouse movement during playback. A value of between 10 and 50 is optimal.  The value of 10 is the default." & vbCrLf & vbCrLf & "The current mouse sensitivity value is: " & intMouseCaptureRatio)
    End Sub
    Private Sub lblMouseCaptureRatio_MouseLeave(sender As Object, e As EventArgs) Handles lblMouseCaptureRatio.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub TrackBarMouseCaptureRatio_MouseEnter(sender As Object, e As EventArgs) Handles TrackBarMouseCaptureRatio.MouseEnter
        SetText_rtxtRecordOptions("Mouse Capture Ratio Sensitivity Value: " & vbCrLf & "The mouse timer value controls the manual mouse capture rate.  The smaller the value the higher the recording key sensitivity." & vbCrLf & vbCrLf & "The minimum value is 0 and will provide a slightly faster mouse movement during playback.  A value of between 10 and 50 is optimal for a smooth real time mouse recording capture.  The value of 10 is the default value." & vbCrLf & vbCrLf & "The current mouse capture ratio sensitivity value is: " & intMouseCaptureRatio)
    End Sub
    Private Sub TrackBarMouseCaptureRatio_MouseLeave(sender As Object, e As EventArgs) Handles TrackBarMouseCaptureRatio.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub chkControlMouseCapture_MouseEnter(sender As Object, e As EventArgs) Handles chkControlMouseCapture.MouseEnter
        SetText_rtxtRecordOptions("Control Mouse Capture: " & vbCrLf & "When control mouse capture is enabled it allows manual adjustment to the capture of mouse movements in succession.  This limit provides a smooth mouse capture playback." & vbCrLf & vbCrLf & "When control mouse capture is disabled no limit is placed on mouse capture resulting in a slightly faster mouse playback.")
    End Sub
    Private Sub chkControlMouseCapture_MouseLeave(sender As Object, e As EventArgs) Handles chkControlMouseCapture.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub radOptionsMultikeyOn_MouseEnter(sender As Object, e As EventArgs) Handles radOptionsMultikeyOn.MouseEnter
        SetText_rtxtRecordOptions("Multi-key on: " & vbCrLf & "Multi-key on allows the capture of multiple keys at one time." & vbCrLf & vbCrLf & "For example:" & vbCrLf & "Ctrl+[key], Alt+[key], Shift+[key] and combinations.")
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is wired to MouseLeave and restores the panel like the other
    ''' leave handlers.
    ''' </summary>
    Private Sub radOptionsMultikeyOn_MouseMove(sender As Object, e As EventArgs) Handles radOptionsMultikeyOn.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub radOptionsMultikeyOff_MouseEnter(sender As Object, e As EventArgs) Handles radOptionsMultikeyOff.MouseEnter
        SetText_rtxtRecordOptions("Multi-key off:" & vbCrLf & "Multi-key off prevents the capture of multiple keys." & vbCrLf & vbCrLf & "With multi-key off enabled individual modifiers (ctrl, alt, shift) can be enabled.")
    End Sub

    Private Sub radOptionsMultikeyOff_MouseLeave(sender As Object, e As EventArgs) Handles radOptionsMultikeyOff.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub radOptionDelOther_MouseEnter(sender As Object, e As EventArgs) Handles radOptionDelOther.MouseEnter
        SetText_rtxtRecordOptions("Delimiter Other:  Add in a charactor used to seperated entries while recording a macro and to add entries in from a saved macro.")
    End Sub
    Private Sub radOptionDelOther_MouseLeave(sender As Object, e As EventArgs) Handles radOptionDelOther.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub radOptionDelPipe_MouseEnter(sender As Object, e As EventArgs) Handles radOptionDelPipe.MouseEnter
        SetText_rtxtRecordOptions("Delimiter Pipe | : The charactor used to seperated entries while recording a macro and to add entries in from a saved macro.")
    End Sub
    Private Sub radOptionDelPipe_MouseLeave(sender As Object, e As EventArgs) Handles radOptionDelPipe.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub radOptionDelComma_MouseEnter(sender As Object, e As EventArgs) Handles radOptionDelComma.MouseEnter
        SetText_rtxtRecordOptions("Delimiter Comma , : The charactor used to seperated entries while recording a macro and to add entries in from a saved macro.")
    End Sub
    Private Sub radOptionDelComma_MouseLeave(sender As Object, e As EventArgs) Handles radOptionDelComma.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub chkRecordtoFile_MouseEnter(sender As Object, e As EventArgs) Handles chkRecordtoFile.MouseEnter
        ' This is an exact string comparison with the default path built from the application
        ' folder. Any other value, including the same path written differently, takes the "current
        ' output file" text.
        If strRecordtoFile_FilePath = My.Application.Info.DirectoryPath & "\MMM_out.mmmacro" Then
            SetText_rtxtRecordOptions("Record to File: " & vbCrLf & "With record to file enabled, when recording all recorded events are written to a file in real time as well as to the macro list window." & vbCrLf & vbCrLf & "The file can be of any file type and carries the option to 'Append' or overwrite on every fresh macro record session." & vbCrLf & vbCrLf & "To set the output file path and name click the path link name below once enabled.  The output path is currently the default: " & strRecordtoFile_FilePath)
        Else
            SetText_rtxtRecordOptions("Record to File: " & vbCrLf & "With record to file enabled, when recording all recorded events are written to a file in real time as well as to the macro list window." & vbCrLf & vbCrLf & "The file can be of any file type and carries the option to 'Append' or overwrite on every fresh macro record session." & vbCrLf & vbCrLf & "The current output file is:" & vbCrLf & strRecordtoFile_FilePath & vbCrLf & "To change the path click the path link name below.")
        End If
    End Sub
    Private Sub chkRecordtoFile_MouseLeave(sender As Object, e As EventArgs) Handles chkRecordtoFile.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub chkAppend_MouseEnter(sender As Object, e As EventArgs) Handles chkAppend.MouseEnter
        SetText_rtxtRecordOptions("Append: " & vbCrLf & "When enabled the append option will append new recording data to the end of the output file when recording to a file." & vbCrLf & vbCrLf & "When this is not enabled, the file will be cleared for each recording session.")
    End Sub
    Private Sub chkAppend_MouseLeave(sender As Object, e As EventArgs) Handles chkAppend.MouseLeave
        TABRecordShow()
    End Sub
    Private Sub lblRecordtoFile_MouseEnter(sender As Object, e As EventArgs) Handles lblRecordtoFile.MouseEnter
        ' The path shown is strTemp, the result of Main.Condition_ConvertVariables, while the
        ' default-path test below still compares the raw strRecordtoFile_FilePath.
        Dim strTemp = Main.Condition_ConvertVariables(strRecordtoFile_FilePath, "")
        If strRecordtoFile_FilePath = My.Application.Info.DirectoryPath & "\MMM_out.mmmacro" Then
            SetText_rtxtRecordOptions("File Name and Path: " & vbCrLf & "The output file name and file path chosen for recording to file." & vbCrLf & vbCrLf & "The file name can contain all variables such as %string%, %integer%, and %random%." & vbCrLf & "Chosing to have a file name containing variables will allow for a unique output file name for each session." & vbCrLf & vbCrLf & "The default output file path is: " & vbCrLf & strTemp)
        Else
            SetText_rtxtRecordOptions("File Name and Path: " & vbCrLf & "The output file name and file path chosen for recording to file." & vbCrLf & vbCrLf & "The file name can contain all variables such as %string%, %integer%, and %random%." & vbCrLf & "Chosing to have a file name containing variables will allow for a unique output file name for each session." & vbCrLf & vbCrLf & "The current output file path is: " & vbCrLf & strTemp)
        End If
        ' Bright green acts as a link hover effect. The MouseLeave handler sets it back to
        ' ForestGreen.
        lblRecordtoFile.ForeColor = Color.LimeGreen
    End Sub
    Private Sub lblRecordtoFile_MouseLeave(sender As Object, e As EventArgs) Handles lblRecordtoFile.MouseLeave
        TABRecordShow()
        ' The color is restored after TABRecordShow has reset the help panel.
        lblRecordtoFile.ForeColor = Color.ForestGreen
    End Sub
    Private Sub chkEnableKeyDownCapture_MouseEnter(sender As Object, e As EventArgs) Handles chkEnableKeyDownCapture.MouseEnter
        SetText_rtxtRecordOptions("Enable Key Down Capture: " & vbCrLf & "With Key Down Capture enabled key press Down and Release events are recorded." & vbCrLf & vbCrLf & "These events are captured when the key is held down and released to make a full keypress." & vbCrLf & vbCrLf & "This is not the preferred option for capturing typing and should not be enabled for general desktop recording. Generally this option is enabled for specific applications or gaming.")
    End Sub
    Private Sub chkEnableKeyDownCapture_MouseLeave(sender As Object, e As EventArgs) Handles chkEnableKeyDownCapture.MouseLeave
        TABRecordShow()
    End Sub

    ''' <summary>
    ''' Can be called from any thread. Off the UI thread it calls itself again through the
    ''' settextcallback delegate with Me.Invoke. Invoke waits, and in that second call
    ''' InvokeRequired is False, so the label is set directly.
    ''' </summary>
    Private Sub SetText_lblLClickTrackSensitivity(ByVal text As String)
        'Change a contorl on the form using a thread
        If Me.lblLClickTrackSensitivity.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lblLClickTrackSensitivity)
            Me.Invoke(d, New Object() {text})
        Else
            Me.lblLClickTrackSensitivity.Text = text
        End If
    End Sub
    ''' <summary>
    ''' The same thread marshalling as SetText_lblLClickTrackSensitivity, applied to the mouse
    ''' capture ratio label.
    ''' </summary>
    Private Sub SetText_lblMouseCaptureRatio(ByVal text As String)
        'Change a contorl on the form using a thread
        If Me.lblMouseCaptureRatio.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lblMouseCaptureRatio)
            Me.Invoke(d, New Object() {text})
        Else
            Me.lblMouseCaptureRatio.Text = text
        End If
    End Sub

    ''' <summary>
    ''' Opens EditAddEntry in hotkey mode for the Mouse Capture action. The dialog's text box is
    ''' pre-filled with the current key text, and the hotkey name tells the dialog which action is
    ''' being edited. On OK the label takes the new text and the active hotkeys are registered
    ''' again. On Cancel the label and the registrations are left unchanged.
    ''' </summary>
    Private Sub lblMouseCapture_Keys_Click(sender As Object, e As EventArgs) Handles lblMouseCapture_Keys.Click

        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Mouse Capture"
        EditAddEntry.txtEditAddEntry.Text = lblMouseCapture_Keys.Text
        Dim result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            lblMouseCapture_Keys.Text = strEditAddEntry_edit
            ' Registration runs only after a confirmed edit, once the label already holds the new
            ' key text.
            doRegisterActiveHotkeys()
        End If

    End Sub

    ''' <summary>
    ''' The same flow as lblMouseCapture_Keys_Click, with the hotkey name "Record Macro".
    ''' </summary>
    Private Sub lblRecordMacro_Keys_Click(sender As Object, e As EventArgs) Handles lblRecordMacro_Keys.Click

        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Record Macro"
        EditAddEntry.txtEditAddEntry.Text = lblRecordMacro_Keys.Text
        Dim result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            lblRecordMacro_Keys.Text = strEditAddEntry_edit
            doRegisterActiveHotkeys()
        End If
    End Sub

    ''' <summary>
    ''' The same edit-then-re-register flow, with the name "Stop Macro".
    ''' </summary>
    Private Sub lblStopMacro_Keys_Click(sender As Object, e As EventArgs) Handles lblStopMacro_Keys.Click

        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Stop Macro"
        EditAddEntry.txtEditAddEntry.Text = lblStopMacro_Keys.Text
        Dim result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            lblStopMacro_Keys.Text = strEditAddEntry_edit
            doRegisterActiveHotkeys()
        End If
    End Sub

    ''' <summary>
    ''' The same edit-then-re-register flow, with the name "Clear Macro".
    ''' </summary>
    Private Sub lblClearMacro_Keys_Click(sender As Object, e As EventArgs) Handles lblClearMacro_Keys.Click

        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Clear Macro"
        EditAddEntry.txtEditAddEntry.Text = lblClearMacro_Keys.Text
        Dim result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            lblClearMacro_Keys.Text = strEditAddEntry_edit
            doRegisterActiveHotkeys()
        End If
    End Sub

    ''' <summary>
    ''' The same edit-then-re-register flow, with the name "Pause Macro".
    ''' </summary>
    Private Sub lblPauseMacro_Keys_Click(sender As Object, e As EventArgs) Handles lblPauseMacro_Keys.Click

        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Pause Macro"
        EditAddEntry.txtEditAddEntry.Text = lblPauseMacro_Keys.Text
        Dim result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            lblPauseMacro_Keys.Text = strEditAddEntry_edit
            doRegisterActiveHotkeys()
        End If
    End Sub

    ''' <summary>
    ''' The same edit-then-re-register flow, with the name "Play Macro".
    ''' </summary>
    Private Sub lblPlayMacro_Keys_Click(sender As Object, e As EventArgs) Handles lblPlayMacro_Keys.Click

        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Play Macro"
        EditAddEntry.txtEditAddEntry.Text = lblPlayMacro_Keys.Text
        Dim result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            lblPlayMacro_Keys.Text = strEditAddEntry_edit
            doRegisterActiveHotkeys()
        End If
    End Sub

    ''' <summary>
    ''' The same edit-then-re-register flow. Note that the name passed here is "Stop Playback", not
    ''' the label's name.
    ''' </summary>
    Private Sub lblStopPlayMacro_Keys_Click(sender As Object, e As EventArgs) Handles lblStopPlayMacro_Keys.Click

        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Stop Playback"
        EditAddEntry.txtEditAddEntry.Text = lblStopPlayMacro_Keys.Text
        Dim result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            lblStopPlayMacro_Keys.Text = strEditAddEntry_edit
            doRegisterActiveHotkeys()
        End If
    End Sub

    ''' <summary>
    ''' The same edit-then-re-register flow, with the name "Master Kill".
    ''' </summary>
    Private Sub lblMasterKill_Keys_Click(sender As Object, e As EventArgs) Handles lblMasterKill_Keys.Click

        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Master Kill"
        EditAddEntry.txtEditAddEntry.Text = lblMasterKill_Keys.Text
        Dim result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            lblMasterKill_Keys.Text = strEditAddEntry_edit
            doRegisterActiveHotkeys()
        End If
    End Sub

    ''' <summary>
    ''' The hover style on a hotkey label is a sunken border and a Honeydew background, and the help
    ''' goes to rtxtOptionsHotkeys instead of the record options box.
    ''' </summary>
    Private Sub lblRecordMacro_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblRecordMacro_Keys.MouseEnter
        lblRecordMacro_Keys.BorderStyle = BorderStyle.Fixed3D
        lblRecordMacro_Keys.BackColor = Color.Honeydew
        SetText_rtxtOptionsHotkeys("Record Macro: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    ''' <summary>
    ''' Undoes the hover style and restores the hotkeys panel with TABHotkeysShow.
    ''' </summary>
    Private Sub lblRecordMacro_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblRecordMacro_Keys.MouseLeave
        lblRecordMacro_Keys.BorderStyle = BorderStyle.FixedSingle
        lblRecordMacro_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' The same hover style and help text pattern as the Record Macro label.
    ''' </summary>
    Private Sub lblMouseCapture_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblMouseCapture_Keys.MouseEnter
        lblMouseCapture_Keys.BorderStyle = BorderStyle.Fixed3D
        lblMouseCapture_Keys.BackColor = Color.Honeydew
        SetText_rtxtOptionsHotkeys("Mouse Capture: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    ''' <summary>
    ''' Restores the flat border, the transparent background and the hotkeys panel.
    ''' </summary>
    Private Sub lblMouseCapture_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblMouseCapture_Keys.MouseLeave
        lblMouseCapture_Keys.BorderStyle = BorderStyle.FixedSingle
        lblMouseCapture_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub
End Class
