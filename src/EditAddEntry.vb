''' <summary>
''' Small value entry dialog used by the settings window. The caller sets strEditAddEntry_from
''' ("hotkey", "loop", "delimiter", "track" or "mousecaptureratio") before ShowDialog, plus
''' strEditAddEntry_hotkey in hotkey mode and strEditAddEntry_edit ("loop_quicklaunch" or "delay")
''' in loop mode. On OK the entered text comes back in strEditAddEntry_edit.
''' </summary>
Public Class EditAddEntry

    Private Sub EditAddEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case strEditAddEntry_from
            Case "hotkey"
                ' The caller seeds txtEditAddEntry with the current key, so it is not cleared here.
                Me.Text = "Hotkey: " & strEditAddEntry_hotkey
                lblEditAddEntry.Text = "Press the key for " & strEditAddEntry_hotkey & ":"
            Case "loop"
                txtEditAddEntry.Text = ""
                If strEditAddEntry_edit = "loop_quicklaunch" Then
                    Me.Text = "Loop (n)"
                    lblEditAddEntry.Text = "Number of loops, or LOOP to loop without end:"
                Else
                    Me.Text = "Delay (ms)"
                    lblEditAddEntry.Text = "Delay in milliseconds:"
                End If
            Case "delimiter"
                Me.Text = "Delimiter"
                lblEditAddEntry.Text = "Delimiter:"
                txtEditAddEntry.Text = strDelim
            Case "track"
                Me.Text = "Left Click Sensitivity"
                lblEditAddEntry.Text = "Left click delay in milliseconds:"
                txtEditAddEntry.Text = CStr(intSleepLClick)
            Case "mousecaptureratio"
                Me.Text = "Mouse Capture Ratio"
                lblEditAddEntry.Text = "Mouse capture ratio in milliseconds:"
                txtEditAddEntry.Text = CStr(intMouseCaptureRatio)
        End Select
        txtEditAddEntry.Select()
        txtEditAddEntry.SelectAll()
    End Sub

    ''' <summary>
    ''' Callers convert the result without checking it (CLng, CInt, an Integer or Long assignment, or
    ''' a TrackBar value that must not be negative), so only values they can take are let through.
    ''' </summary>
    Private Function doOK() As Boolean
        Dim strValue As String = txtEditAddEntry.Text
        Select Case strEditAddEntry_from
            Case "hotkey"
                strValue = strValue.Trim
                If strValue = "" Then
                    MsgBox("Press a key for the hotkey.", MsgBoxStyle.Exclamation, "Hotkey")
                    Return False
                End If
            Case "loop"
                strValue = strValue.Trim
                If strEditAddEntry_edit = "loop_quicklaunch" And strValue.ToUpper = "LOOP" Then
                    strValue = "LOOP"
                ElseIf Not Long.TryParse(strValue, Nothing) OrElse CLng(strValue) < 0 Then
                    MsgBox("Enter a whole number of 0 or more.", MsgBoxStyle.Exclamation, Me.Text)
                    Return False
                End If
            Case "delimiter"
                ' Spaces are kept: the pipe delimiter itself is " | ".
                If strValue = "" Then
                    MsgBox("The delimiter cannot be empty.", MsgBoxStyle.Exclamation, Me.Text)
                    Return False
                End If
            Case "track", "mousecaptureratio"
                strValue = strValue.Trim
                If Not Integer.TryParse(strValue, Nothing) OrElse CInt(strValue) < 0 Then
                    MsgBox("Enter a whole number of 0 or more.", MsgBoxStyle.Exclamation, Me.Text)
                    Return False
                End If
        End Select
        strEditAddEntry_edit = strValue
        Return True
    End Function

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If doOK() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            txtEditAddEntry.Select()
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' In hotkey mode the pressed key's Keys name (e.g. "F7", "K") replaces the text, the same names
    ''' the hotkey labels hold and ConvertKeyStringToInt reads. Modifiers are chosen separately in
    ''' the settings window, so a lone Shift, Ctrl or Alt is ignored. Enter and Escape still reach
    ''' the OK and Cancel buttons.
    ''' </summary>
    Private Sub txtEditAddEntry_KeyDown(sender As Object, e As KeyEventArgs) Handles txtEditAddEntry.KeyDown
        If strEditAddEntry_from <> "hotkey" Then Exit Sub
        Select Case e.KeyCode
            Case Keys.ShiftKey, Keys.ControlKey, Keys.Menu, Keys.Enter, Keys.Escape
            Case Else
                txtEditAddEntry.Text = e.KeyCode.ToString
                e.Handled = True
                e.SuppressKeyPress = True
        End Select
    End Sub

End Class
