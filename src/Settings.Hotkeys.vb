Imports MiniMouseMacro.Module1

Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The _Keys labels get the Fixed3D border and Honeydew fill on hover, and MouseLeave puts back
    ''' FixedSingle and Transparent. Each Enter/Leave pair must set and restore the same two
    ''' properties, or the label stays highlighted.
    ''' </summary>
    Private Sub lblStopMacro_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblStopMacro_Keys.MouseEnter
        lblStopMacro_Keys.BorderStyle = BorderStyle.Fixed3D
        lblStopMacro_Keys.BackColor = Color.Honeydew
        ' The heading ends with a colon and a space, then vbCrLf puts the note on its own line.
        ' Modifier keys are explained only in the combo hover texts, not in this label text.
        SetText_rtxtOptionsHotkeys("Stop Macro: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    ''' <summary>
    ''' Every MouseLeave in this class ends with TABHotkeysShow, which replaces the hover text
    ''' written by SetText_rtxtOptionsHotkeys. A MouseEnter without its matching MouseLeave leaves
    ''' its text on screen.
    ''' </summary>
    Private Sub lblStopMacro_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblStopMacro_Keys.MouseLeave
        ' These two values are written as literals, not saved from MouseEnter. Whatever border and
        ' colour the designer gave the label are replaced by FixedSingle and Transparent after its
        ' first hover, so the designer defaults must match them.
        lblStopMacro_Keys.BorderStyle = BorderStyle.FixedSingle
        lblStopMacro_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' The Clear, Pause, Play, Stop Playback and Master Kill key labels repeat the Stop Macro pair
    ''' with only the label and heading changed. A change to the hover look has to be copied into
    ''' every pair, including the two playback labels further down.
    ''' </summary>
    Private Sub lblClearMacro_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblClearMacro_Keys.MouseEnter
        lblClearMacro_Keys.BorderStyle = BorderStyle.Fixed3D
        lblClearMacro_Keys.BackColor = Color.Honeydew
        SetText_rtxtOptionsHotkeys("Clear Macro: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    Private Sub lblClearMacro_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblClearMacro_Keys.MouseLeave
        lblClearMacro_Keys.BorderStyle = BorderStyle.FixedSingle
        lblClearMacro_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub

    Private Sub lblPauseMacro_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblPauseMacro_Keys.MouseEnter
        lblPauseMacro_Keys.BorderStyle = BorderStyle.Fixed3D
        lblPauseMacro_Keys.BackColor = Color.Honeydew
        SetText_rtxtOptionsHotkeys("Pause Macro: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    Private Sub lblPauseMacro_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblPauseMacro_Keys.MouseLeave
        lblPauseMacro_Keys.BorderStyle = BorderStyle.FixedSingle
        lblPauseMacro_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub

    Private Sub lblPlayMacro_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblPlayMacro_Keys.MouseEnter
        lblPlayMacro_Keys.BorderStyle = BorderStyle.Fixed3D
        lblPlayMacro_Keys.BackColor = Color.Honeydew
        SetText_rtxtOptionsHotkeys("Play Macro: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    Private Sub lblPlayMacro_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblPlayMacro_Keys.MouseLeave
        lblPlayMacro_Keys.BorderStyle = BorderStyle.FixedSingle
        lblPlayMacro_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' This heading says Stop Playback, while the picture and checkbox for the same hotkey say Stop
    ''' Macro Playback. The headings are free text and nothing in this class compares them, so they
    ''' can be reworded without side effects here.
    ''' </summary>
    Private Sub lblStopPlayMacro_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblStopPlayMacro_Keys.MouseEnter
        lblStopPlayMacro_Keys.BorderStyle = BorderStyle.Fixed3D
        lblStopPlayMacro_Keys.BackColor = Color.Honeydew
        SetText_rtxtOptionsHotkeys("Stop Playback: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    Private Sub lblStopPlayMacro_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblStopPlayMacro_Keys.MouseLeave
        lblStopPlayMacro_Keys.BorderStyle = BorderStyle.FixedSingle
        lblStopPlayMacro_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub

    Private Sub lblMasterKill_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblMasterKill_Keys.MouseEnter
        lblMasterKill_Keys.BorderStyle = BorderStyle.Fixed3D
        lblMasterKill_Keys.BackColor = Color.Honeydew
        SetText_rtxtOptionsHotkeys("Master Kill: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    Private Sub lblMasterKill_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblMasterKill_Keys.MouseLeave
        lblMasterKill_Keys.BorderStyle = BorderStyle.FixedSingle
        lblMasterKill_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' Each hotkey has a picture, a checkbox and a modifier combo, each with its own hover text.
    ''' The Master Kill and Playback Faster/Slower checkboxes repeat the picture's text.
    ''' </summary>
    Private Sub picMouseMovements_MouseEnter(sender As Object, e As EventArgs) Handles picMouseMovements.MouseEnter
        SetText_rtxtOptionsHotkeys("Mouse Capture:" & vbCrLf & "Captures the movement of the mouse whilst recording")
    End Sub

    ''' <summary>
    ''' The picture, checkbox and combo leave handlers have no appearance reset because their enter
    ''' handlers change only the help text. If a highlight is added to one of those enter handlers,
    ''' the matching restore has to be added to its leave handler as well.
    ''' </summary>
    Private Sub picMouseMovements_MouseLeave(sender As Object, e As EventArgs) Handles picMouseMovements.MouseLeave
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' The checkbox note explains only the switch. Toggling is handled further down, where checking
    ''' re-registers the active set and unchecking removes only this hotkey.
    ''' </summary>
    Private Sub chkHotMouseCapture_MouseEnter(sender As Object, e As EventArgs) Handles chkHotMouseCapture.MouseEnter
        SetText_rtxtOptionsHotkeys("Mouse Capture: " & vbCrLf & "Enable or Disable the mouse capture hotkey")
    End Sub

    Private Sub chkHotMouseCapture_MouseLeave(sender As Object, e As EventArgs) Handles chkHotMouseCapture.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub cmbHKMouse_MouseEnter(sender As Object, e As EventArgs) Handles cmbHKMouse.MouseEnter
        ' The five choices are listed here only as help text. What gets saved is the position of
        ' the chosen item, so reordering the combo's items changes which modifier an already saved
        ' index selects.
        SetText_rtxtOptionsHotkeys("Mouse Capture: " & vbCrLf & "Key modifier values registry the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHKMouse_MouseLeave(sender As Object, e As EventArgs) Handles cmbHKMouse.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub picRecordMacro_MouseEnter(sender As Object, e As EventArgs) Handles picRecordMacro.MouseEnter
        SetText_rtxtOptionsHotkeys("Record Macro:" & vbCrLf & "Start recording a macro")
    End Sub

    Private Sub picRecordMacro_MouseLeave(sender As Object, e As EventArgs) Handles picRecordMacro.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub chkHotRecordMacro_MouseEnter(sender As Object, e As EventArgs) Handles chkHotRecordMacro.MouseEnter
        SetText_rtxtOptionsHotkeys("Record Macro: " & vbCrLf & "Enable or Disable the Record macro hotkey")
    End Sub

    Private Sub chkHotRecordMacro_MouseLeave(sender As Object, e As EventArgs) Handles chkHotRecordMacro.MouseLeave
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' Each combo help string builds the same modifier list from the same pieces after its own
    ''' heading. There are ten such strings in this class, one per combo, so changing the list means
    ''' editing all ten.
    ''' </summary>
    Private Sub cmbHkRecord_MouseEnter(sender As Object, e As EventArgs) Handles cmbHkRecord.MouseEnter
        SetText_rtxtOptionsHotkeys("Record Macro: " & vbCrLf & "Key modifier values registry the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHkRecord_MouseLeave(sender As Object, e As EventArgs) Handles cmbHkRecord.MouseLeave
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' Stop here acts on a recording in progress and uses id 300. Stopping playback has its own
    ''' picture, checkbox and combo further down and uses id 700.
    ''' </summary>
    Private Sub picStop_MouseEnter(sender As Object, e As EventArgs) Handles picStop.MouseEnter
        SetText_rtxtOptionsHotkeys("Stop Recording Macro:" & vbCrLf & "Stop recording a macro")
    End Sub

    Private Sub picStop_MouseLeave(sender As Object, e As EventArgs) Handles picStop.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub chkHotStopMacro_MouseEnter(sender As Object, e As EventArgs) Handles chkHotStopMacro.MouseEnter
        SetText_rtxtOptionsHotkeys("Stop Recording Macro: " & vbCrLf & "Enable or Disable the Stop Recording macro hotkey")
    End Sub

    Private Sub chkHotStopMacro_MouseLeave(sender As Object, e As EventArgs) Handles chkHotStopMacro.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub cmbHkStop_MouseEnter(sender As Object, e As EventArgs) Handles cmbHkStop.MouseEnter
        SetText_rtxtOptionsHotkeys("Stop Recording Macro: " & vbCrLf & "Key modifier values registry the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHkStop_MouseLeave(sender As Object, e As EventArgs) Handles cmbHkStop.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub picClear_MouseEnter(sender As Object, e As EventArgs) Handles picClear.MouseEnter
        SetText_rtxtOptionsHotkeys("Clear Macro:" & vbCrLf & "Clear the recorded a macro")
    End Sub

    Private Sub picClear_MouseLeave(sender As Object, e As EventArgs) Handles picClear.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub chkHotClearMacro_MouseEnter(sender As Object, e As EventArgs) Handles chkHotClearMacro.MouseEnter
        SetText_rtxtOptionsHotkeys("Clear Macro: " & vbCrLf & "Enable or Disable the clear macro hotkey")
    End Sub

    Private Sub chkHotClearMacro_MouseLeave(sender As Object, e As EventArgs) Handles chkHotClearMacro.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub cmbHkClear_MouseEnter(sender As Object, e As EventArgs) Handles cmbHkClear.MouseEnter
        SetText_rtxtOptionsHotkeys("Clear Macro: " & vbCrLf & "Key modifier values registry the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHkClear_MouseLeave(sender As Object, e As EventArgs) Handles cmbHkClear.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub picPause_MouseEnter(sender As Object, e As EventArgs) Handles picPause.MouseEnter
        SetText_rtxtOptionsHotkeys("Pause Macro:" & vbCrLf & "Pause a playing macro")
    End Sub

    Private Sub picPause_MouseLeave(sender As Object, e As EventArgs) Handles picPause.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub chkHotPauseMacro_MouseEnter(sender As Object, e As EventArgs) Handles chkHotPauseMacro.MouseEnter
        SetText_rtxtOptionsHotkeys("Pause Macro: " & vbCrLf & "Enable or Disable the pause macro hotkey")
    End Sub

    Private Sub chkHotPauseMacro_MouseLeave(sender As Object, e As EventArgs) Handles chkHotPauseMacro.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub cmbHkPause_MouseEnter(sender As Object, e As EventArgs) Handles cmbHkPause.MouseEnter
        SetText_rtxtOptionsHotkeys("Pause Macro: " & vbCrLf & "Key modifier values registry the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHkPause_MouseLeave(sender As Object, e As EventArgs) Handles cmbHkPause.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub picPlay_MouseEnter(sender As Object, e As EventArgs) Handles picPlay.MouseEnter
        SetText_rtxtOptionsHotkeys("Play Macro:" & vbCrLf & "Play a recorded macro")
    End Sub

    Private Sub picPlay_MouseLeave(sender As Object, e As EventArgs) Handles picPlay.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub chkHotPlayMacro_MouseEnter(sender As Object, e As EventArgs) Handles chkHotPlayMacro.MouseEnter
        SetText_rtxtOptionsHotkeys("Play Macro: " & vbCrLf & "Enable or Disable the play macro hotkey")
    End Sub

    Private Sub chkHotPlayMacro_MouseLeave(sender As Object, e As EventArgs) Handles chkHotPlayMacro.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub cmbHkPlay_MouseEnter(sender As Object, e As EventArgs) Handles cmbHkPlay.MouseEnter
        SetText_rtxtOptionsHotkeys("Play Macro: " & vbCrLf & "Key modifier values register the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHkPlay_MouseLeave(sender As Object, e As EventArgs) Handles cmbHkPlay.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub picStopPlay_MouseEnter(sender As Object, e As EventArgs) Handles picStopPlay.MouseEnter
        SetText_rtxtOptionsHotkeys("Stop Macro Playback:" & vbCrLf & "Stop the currently running macro")
    End Sub

    Private Sub picStopPlay_MouseLeave(sender As Object, e As EventArgs) Handles picStopPlay.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub chkHotStopPlayMacro_MouseEnter(sender As Object, e As EventArgs) Handles chkHotStopPlayMacro.MouseEnter
        SetText_rtxtOptionsHotkeys("Stop Macro Playback: " & vbCrLf & "Enable or Disable the Stop Playback hotkey")
    End Sub

    Private Sub chkHotStopPlayMacro_MouseLeave(sender As Object, e As EventArgs) Handles chkHotStopPlayMacro.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub cmbHkStopPlay_MouseEnter(sender As Object, e As EventArgs) Handles cmbHkStopPlay.MouseEnter
        SetText_rtxtOptionsHotkeys("Stop Macro Playback: " & vbCrLf & "Key modifier values register the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHkStopPlay_MouseLeave(sender As Object, e As EventArgs) Handles cmbHkStopPlay.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub picMasterKill_MouseEnter(sender As Object, e As EventArgs) Handles picMasterKill.MouseEnter
        SetText_rtxtOptionsHotkeys("Master Kill:" & vbCrLf & "Kill ALL instanses of MiniMouseMacro.exe running as a process immediately")
    End Sub

    Private Sub picMasterKill_MouseLeave(sender As Object, e As EventArgs) Handles picMasterKill.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub chkHotMasterKill_MouseEnter(sender As Object, e As EventArgs) Handles chkHotMasterKill.MouseEnter
        SetText_rtxtOptionsHotkeys("Master Kill:" & vbCrLf & "Kill ALL instanses of MiniMouseMacro.exe running as a process immediately")
    End Sub

    Private Sub chkHotMasterKill_MouseLeave(sender As Object, e As EventArgs) Handles chkHotMasterKill.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub cmbHkMasterKill_MouseEnter(sender As Object, e As EventArgs) Handles cmbHkMasterKill.MouseEnter
        SetText_rtxtOptionsHotkeys("Master Kill: " & vbCrLf & "Key modifier values register the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHkMasterKill_MouseLeave(sender As Object, e As EventArgs) Handles cmbHkMasterKill.MouseLeave
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' The +1 and -1 in the Playback Faster and Slower texts are help text only. Nothing in this
    ''' class changes the playback speed.
    ''' </summary>
    Private Sub picPlayBackUp_MouseEnter(sender As Object, e As EventArgs) Handles picPlayBackUp.MouseEnter
        SetText_rtxtOptionsHotkeys("Playback Faster:" & vbCrLf & "Increase the playback speed of a macro +1")
    End Sub

    Private Sub picPlayBackUp_MouseLeave(sender As Object, e As EventArgs) Handles picPlayBackUp.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub chkHotPlayBackUp_MouseEnter(sender As Object, e As EventArgs) Handles chkHotPlayBackUp.MouseEnter
        SetText_rtxtOptionsHotkeys("Playback Faster:" & vbCrLf & "Increase the playback speed of a macro +1")
    End Sub

    Private Sub chkHotPlayBackUp_MouseLeave(sender As Object, e As EventArgs) Handles chkHotPlayBackUp.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub cmbHKPlayBackUp_MouseEnter(sender As Object, e As EventArgs) Handles cmbHKPlayBackUp.MouseEnter
        SetText_rtxtOptionsHotkeys("Playback Faster: " & vbCrLf & "Key modifier values register the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHKPlayBackUp_MouseLeave(sender As Object, e As EventArgs) Handles cmbHKPlayBackUp.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub lblPlayBackUp_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblPlayBackUp_Keys.MouseEnter
        lblPlayBackUp_Keys.BorderStyle = BorderStyle.Fixed3D
        lblPlayBackUp_Keys.BackColor = Color.Honeydew
        SetText_rtxtOptionsHotkeys("Playback Faster: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    Private Sub lblPlayBackUp_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblPlayBackUp_Keys.MouseLeave
        lblPlayBackUp_Keys.BorderStyle = BorderStyle.FixedSingle
        lblPlayBackUp_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' In this part, only the Playback Faster and Slower key labels open the edit dialog. Both
    ''' globals are assigned before ShowDialog so they hold this entry's values while the dialog is
    ''' open.
    ''' </summary>
    Private Sub lblPlayBackUp_Keys_Click(sender As Object, e As EventArgs) Handles lblPlayBackUp_Keys.Click
        ' ShowDialog takes no entry arguments, so the source tag and hotkey name travel through
        ' shared globals. Those globals stay set after the dialog closes and are overwritten only
        ' by the next handler that opens it.
        strEditAddEntry_from = "hotkey"
        ' The hotkey name is a plain string. The Slower handler writes "Playback Slower" into the
        ' same global, and that string is the only value here that tells the two playback edits
        ' apart.
        strEditAddEntry_hotkey = "Playback Faster"
        ' EditAddEntry is used through its default instance, so the text box keeps its last
        ' contents between calls. That is why it is seeded from the label every time.
        EditAddEntry.txtEditAddEntry.Text = lblPlayBackUp_Keys.Text '<- On Form Edit address
        Dim result As DialogResult
        ' ShowDialog is modal, so this handler waits here until the dialog closes. Only after that
        ' is the result compared with OK.
        result = EditAddEntry.ShowDialog
        ' The new key comes back through strEditAddEntry_edit, not the dialog's text box. On any
        ' result other than OK the label and the registered hotkeys stay as they were.
        If result = DialogResult.OK Then
            ' strEditAddEntry_edit is not cleared before the dialog opens. If the dialog returns
            ' OK without writing it, the label takes whatever text the previous edit left in that
            ' global.
            lblPlayBackUp_Keys.Text = strEditAddEntry_edit '<-Put text back in box
            ' Re-registering here makes the edited key take effect at once, without reopening
            ' settings.
            doRegisterActiveHotkeys()
        End If
    End Sub

    Private Sub picPlayBackDown_MouseEnter(sender As Object, e As EventArgs) Handles picPlayBackDown.MouseEnter
        SetText_rtxtOptionsHotkeys("Playback Slower:" & vbCrLf & "Decrease the playback speed of a macro -1")
    End Sub

    Private Sub picPlayBackDown_MouseLeave(sender As Object, e As EventArgs) Handles picPlayBackDown.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub chkHotPlayBackDown_MouseEnter(sender As Object, e As EventArgs) Handles chkHotPlayBackDown.MouseEnter
        SetText_rtxtOptionsHotkeys("Playback Slower:" & vbCrLf & "Decrease the playback speed of a macro -1")
    End Sub

    Private Sub chkHotPlayBackDown_MouseLeave(sender As Object, e As EventArgs) Handles chkHotPlayBackDown.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub cmbHKPlayBackDown_MouseEnter(sender As Object, e As EventArgs) Handles cmbHKPlayBackDown.MouseEnter
        SetText_rtxtOptionsHotkeys("Playback Slower: " & vbCrLf & "Key modifier values register the hotkey as a multi-key capture." & vbCrLf & vbCrLf & "Values can be: " & vbCrLf & "Alt+" & vbCrLf & "Ctrl+" & vbCrLf & "Ctrl+Alt+ " & vbCrLf & "Shift+" & vbCrLf & "[none] - No modifier value")
    End Sub

    Private Sub cmbHKPlayBackDown_MouseLeave(sender As Object, e As EventArgs) Handles cmbHKPlayBackDown.MouseLeave
        TABHotkeysShow()
    End Sub

    Private Sub lblPlayBackDown_Keys_MouseEnter(sender As Object, e As EventArgs) Handles lblPlayBackDown_Keys.MouseEnter
        lblPlayBackDown_Keys.BorderStyle = BorderStyle.Fixed3D
        lblPlayBackDown_Keys.BackColor = Color.Honeydew
        SetText_rtxtOptionsHotkeys("Playback Slower: " & vbCrLf & "The key value can be any keyboard entry")
    End Sub

    Private Sub lblPlayBackDown_Keys_MouseLeave(sender As Object, e As EventArgs) Handles lblPlayBackDown_Keys.MouseLeave
        lblPlayBackDown_Keys.BorderStyle = BorderStyle.FixedSingle
        lblPlayBackDown_Keys.BackColor = Color.Transparent
        TABHotkeysShow()
    End Sub

    ''' <summary>
    ''' Same flow as the Playback Faster label, with its own hotkey name and label.
    ''' </summary>
    Private Sub lblPlayBackDown_Keys_Click(sender As Object, e As EventArgs) Handles lblPlayBackDown_Keys.Click
        ' The source tag stays "hotkey" for both playback labels, so only the name global differs
        ' between the Faster and Slower edits.
        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Playback Slower"
        ' Seeding from the Slower label means that after editing Faster and then clicking Slower,
        ' the dialog opens with Slower's current key, not the Faster key still in its text box.
        EditAddEntry.txtEditAddEntry.Text = lblPlayBackDown_Keys.Text '<- On Form Edit address
        Dim result As DialogResult
        result = EditAddEntry.ShowDialog
        If result = DialogResult.OK Then
            lblPlayBackDown_Keys.Text = strEditAddEntry_edit '<-Put text back in box
            doRegisterActiveHotkeys()
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when code sets SelectedIndex, for example while settings are
    ''' filled in, so registration runs then too. If the selection is cleared, SelectedIndex is -1
    ''' and that value is stored as it is.
    ''' </summary>
    Private Sub cmbHKPlayBackUp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHKPlayBackUp.SelectedIndexChanged
        ' SelectedIndex counts from zero, so picking the third item in the list stores 2 in
        ' intHKPlaybackUp_cmb.
        intHKPlaybackUp_cmb = cmbHKPlayBackUp.SelectedIndex
        ' Each change re-registers every active hotkey, not only Playback Faster. A single combo
        ' change therefore also refreshes the registrations of all the other enabled hotkeys.
        doRegisterActiveHotkeys()
    End Sub

    ''' <summary>
    ''' The Slower combo keeps its own global, intHKPlaybackDown_cmb. If a handler is copied without
    ''' renaming both the combo and the global, one hotkey's modifier is saved into another hotkey's
    ''' slot.
    ''' </summary>
    Private Sub cmbHKPlayBackDown_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHKPlayBackDown.SelectedIndexChanged
        intHKPlaybackDown_cmb = cmbHKPlayBackDown.SelectedIndex
        doRegisterActiveHotkeys()
    End Sub

    ''' <summary>
    ''' Wired to Click despite the name. Click fires only on user input, so setting Checked from
    ''' code does not register or unregister anything. With AutoCheck the box has already toggled
    ''' when Click is raised, so CheckState is the new state.
    ''' </summary>
    Private Sub chkHotMouseCapture_CheckedChanged(sender As Object, e As EventArgs) Handles chkHotMouseCapture.Click
        ' CheckState is tested rather than Checked, so Indeterminate can be told apart. With a
        ' two-state box only Checked and Unchecked occur, and this ElseIf then behaves like the
        ' plain Else used by several handlers below.
        If chkHotMouseCapture.CheckState = CheckState.Checked Then
            ' The flag is written first so it already reads True when the registration pass runs.
            boolHotkey_MouseCapture_Enabled = True
            ' Enabling re-registers every active hotkey, not just this one. Disabling removes only
            ' this hotkey's id.
            doRegisterActiveHotkeys()
        ElseIf chkHotMouseCapture.CheckState = CheckState.Unchecked Then
            ' The flag is cleared before the hotkey is removed. A later doRegisterActiveHotkeys
            ' call, such as one from a combo change, then sees this hotkey as off.
            boolHotkey_MouseCapture_Enabled = False
            ' UnregisterHotKey finds the hotkey by window handle and id, so these must match the
            ' registration on Main's handle. The ids are 100 mouse capture, 200 record, 300 stop
            ' recording, 400 clear, 500 pause, 600 play, 700 stop playback, 2 master kill, 3
            ' playback faster and 4 playback slower. Reusing an id would remove a different
            ' hotkey.
            RegisterHotKeys(100, 0, keyHotKey_Mouse, False)
        End If
    End Sub

    Private Sub chkHotRecordMacro_CheckedChanged(sender As Object, e As EventArgs) Handles chkHotRecordMacro.Click
        If chkHotRecordMacro.CheckState = CheckState.Checked Then
            boolHotkey_RecordMacro_Enabled = True
            doRegisterActiveHotkeys()
        ElseIf chkHotRecordMacro.CheckState = CheckState.Unchecked Then
            boolHotkey_RecordMacro_Enabled = False
            ' Id 200 belongs to Record Macro.
            RegisterHotKeys(200, 0, keyHotKey_Record, False)
        End If
    End Sub

    ''' <summary>
    ''' The plain Else sends every state other than Checked, Indeterminate included, down the
    ''' disable path for id 300.
    ''' </summary>
    Private Sub chkHotStopMacro_CheckedChanged(sender As Object, e As EventArgs) Handles chkHotStopMacro.Click
        If chkHotStopMacro.CheckState = CheckState.Checked Then
            boolHotkey_StopMacro_Enabled = True
            doRegisterActiveHotkeys()
        Else
            boolHotkey_StopMacro_Enabled = False
            RegisterHotKeys(300, 0, keyHotKey_stop, False)
        End If
    End Sub

    ''' <summary>
    ''' Clear Macro keeps the ElseIf form, like Mouse Capture, Record and Pause. An Indeterminate
    ''' state in any of these four matches neither branch, so neither the flag nor the registration
    ''' changes.
    ''' </summary>
    Private Sub chkHotClearMacro_CheckedChanged(sender As Object, e As EventArgs) Handles chkHotClearMacro.Click
        If chkHotClearMacro.CheckState = CheckState.Checked Then
            boolHotkey_ClearMacro_Enabled = True
            doRegisterActiveHotkeys()
        ElseIf chkHotClearMacro.CheckState = CheckState.Unchecked Then
            boolHotkey_ClearMacro_Enabled = False
            ' Id 400 belongs to Clear Macro.
            RegisterHotKeys(400, 0, keyHotKey_clear, False)
        End If
    End Sub

    Private Sub chkHotPauseMacro_CheckedChanged(sender As Object, e As EventArgs) Handles chkHotPauseMacro.Click
        If chkHotPauseMacro.CheckState = CheckState.Checked Then
            boolHotkey_PauseMacro_Enabled = True
            doRegisterActiveHotkeys()
        ElseIf chkHotPauseMacro.CheckState = CheckState.Unchecked Then
            boolHotkey_PauseMacro_Enabled = False
            ' Id 500 belongs to Pause Macro.
            RegisterHotKeys(500, 0, keyHotKey_pause, False)
        End If
    End Sub

    ''' <summary>
    ''' Play, Stop Playback, Playback Faster, Playback Slower and Master Kill all use the plain Else
    ''' form, so each of them treats any state other than Checked as off.
    ''' </summary>
    Private Sub chkHotPlayMacro_CheckedChanged(sender As Object, e As EventArgs) Handles chkHotPlayMacro.Click
        If chkHotPlayMacro.CheckState = CheckState.Checked Then
            boolHotkey_PlayMacro_Enabled = True
            doRegisterActiveHotkeys()
        Else
            boolHotkey_PlayMacro_Enabled = False
            RegisterHotKeys(600, 0, keyHotKey_Play, False)
        End If
    End Sub

    ''' <summary>
    ''' Because only Click is handled, the enabled flag follows user clicks alone. Code that sets
    ''' Checked directly must also set boolHotkey_StopPlayback_Enabled itself, or the checkbox and
    ''' the flag disagree.
    ''' </summary>
    Private Sub chkHotStopPlayMacro_Click(sender As Object, e As EventArgs) Handles chkHotStopPlayMacro.Click
        If chkHotStopPlayMacro.CheckState = CheckState.Checked Then
            boolHotkey_StopPlayback_Enabled = True
            doRegisterActiveHotkeys()
        Else
            boolHotkey_StopPlayback_Enabled = False
            RegisterHotKeys(700, 0, keyHotKey_StopPlay, False)
        End If
    End Sub

    Private Sub chkHotPlayBackUp_Click(sender As Object, e As EventArgs) Handles chkHotPlayBackUp.Click
        If chkHotPlayBackUp.CheckState = CheckState.Checked Then
            boolHotKey_PlaybackUp_Enabled = True
            doRegisterActiveHotkeys()
        Else
            boolHotKey_PlaybackUp_Enabled = False
            RegisterHotKeys(3, 0, keyHotKey_PlaybackUp, False)
        End If
    End Sub

    ''' <summary>
    ''' The id, not the key argument, is what identifies the registration being dropped. Passing 4
    ''' with the wrong key variable would still address the Playback Slower slot, and passing 3
    ''' would drop Playback Faster instead.
    ''' </summary>
    Private Sub chkHotPlayBackDown_Click(sender As Object, e As EventArgs) Handles chkHotPlayBackDown.Click
        If chkHotPlayBackDown.CheckState = CheckState.Checked Then
            boolHotkey_PlaybackDown_Enabled = True
            doRegisterActiveHotkeys()
        Else
            boolHotkey_PlaybackDown_Enabled = False
            RegisterHotKeys(4, 0, keyHotKey_PlaybackDown, False)
        End If
    End Sub

    Private Sub chkHotMasterKill_Click(sender As Object, e As EventArgs) Handles chkHotMasterKill.Click
        If chkHotMasterKill.CheckState = CheckState.Checked Then
            boolHotKey_MasterKill_Enabled = True
            doRegisterActiveHotkeys()
        Else
            boolHotKey_MasterKill_Enabled = False
            RegisterHotKeys(2, 0, keyHotKey_MasterKill, False)
        End If
    End Sub

    ''' <summary>
    ''' The stored index is the modifier choice the registration reads, so it must be saved before
    ''' doRegisterActiveHotkeys runs.
    ''' </summary>
    Private Sub cmbHKMouse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHKMouse.SelectedIndexChanged
        intHKMouse_cmb = cmbHKMouse.SelectedIndex
        doRegisterActiveHotkeys()
    End Sub

    ''' <summary>
    ''' Each of these combo handlers pairs one combo with one integer global. The handler name, the
    ''' Handles clause and the global all have to refer to the same hotkey.
    ''' </summary>
    Private Sub cmbHkRecord_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHkRecord.SelectedIndexChanged
        intHKRecord_cmb = cmbHkRecord.SelectedIndex
        doRegisterActiveHotkeys()
    End Sub

    Private Sub cmbHkStop_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHkStop.SelectedIndexChanged
        intHKStop_cmb = cmbHkStop.SelectedIndex
        doRegisterActiveHotkeys()
    End Sub

    Private Sub cmbHkClear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHkClear.SelectedIndexChanged
        intHKClear_cmb = cmbHkClear.SelectedIndex
        doRegisterActiveHotkeys()
    End Sub

    Private Sub cmbHkPause_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHkPause.SelectedIndexChanged
        intHKPause_cmb = cmbHkPause.SelectedIndex
        doRegisterActiveHotkeys()
    End Sub

    Private Sub cmbHkPlay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHkPlay.SelectedIndexChanged
        intHKPlay_cmb = cmbHkPlay.SelectedIndex
        doRegisterActiveHotkeys()
    End Sub

    Private Sub cmbHkStopPlay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHkStopPlay.SelectedIndexChanged
        intHKStopPlay_cmb = cmbHkStopPlay.SelectedIndex
        doRegisterActiveHotkeys()
    End Sub

    Private Sub cmbHkMasterKill_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHkMasterKill.SelectedIndexChanged
        intHKMasterKill_cmb = cmbHkMasterKill.SelectedIndex
        doRegisterActiveHotkeys()
    End Sub

    ''' <summary>
    ''' Cell clicks in the quick-launch grid open a picker for the Macro, Loop, Delay and Hotkeys
    ''' columns and write the result into the clicked cell.
    ''' </summary>
    Private Sub DataGridViewQuickLaunch_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewQuickLaunch.CellMouseClick
        ' Any exception from the cell lookup, a picker or QuickLaunch_TextOut lands in the empty
        ' Catch below and is dropped without a message. Anything done before the throw, such as a
        ' cell already written, is kept.
        Try
            ' Column positions are fixed numbers. Inserting or reordering grid columns changes
            ' which picker runs for which column.
            If e.ColumnIndex = 2 Then '<-- Macro
                ' A header click reports RowIndex -1. For these columns Item then throws, and the
                ' Catch ends the handler before QuickLaunch_TextOut.
                DataGridViewQuickLaunch.Item(e.ColumnIndex, e.RowIndex).Value = QuickLaunch_SelectMacroFile()
            ElseIf e.ColumnIndex = 6 Then '<-- Loop
                ' A click on the Loop cell of data row 3 arrives with ColumnIndex 6 and RowIndex
                ' 3. The picker's return value replaces cell (6, 3), and QuickLaunch_TextOut(3)
                ' then rebuilds that row.
                DataGridViewQuickLaunch.Item(e.ColumnIndex, e.RowIndex).Value = QuickLaunch_SelectLoopCount()
            ElseIf e.ColumnIndex = 8 Then '<-- Delay MsPerStroke
                ' Column 8 holds the delay in milliseconds per stroke, as its tag says. The
                ' picker's result is stored exactly as returned.
                DataGridViewQuickLaunch.Item(e.ColumnIndex, e.RowIndex).Value = QuickLaunch_SelectDelayCount()
            ElseIf e.ColumnIndex = 10 Then '<-- Hotkeys
                ' A row header click reports ColumnIndex -1, which matches no branch, so only the
                ' row rebuild runs for that row. A header click on a column without a picker
                ' reaches QuickLaunch_TextOut with RowIndex -1.
                DataGridViewQuickLaunch.Item(e.ColumnIndex, e.RowIndex).Value = QuickLaunch_SelectHotKey()
            End If
            ' This runs after a click on any column of a data row, including columns with no
            ' picker, so the row's text is rebuilt even when no cell changed.
            QuickLaunch_TextOut(e.RowIndex)

        Catch ex As Exception

        End Try
    End Sub

End Class
