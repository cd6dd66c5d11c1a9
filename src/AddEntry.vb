' Builds one entry for the ordered list `Main.lstClick_Left`, or, when `Module1.boolFromSettings`
' is set, returns a single action string through `Module1.strHotkeyEventTransfer`. The user types
' or captures X, Y, a delay and an action. `btnAdd_Click` then has `CalculateEntry` check and
' format those fields into `strEntry` and places it at the selected position of the main list. Two
' BackgroundWorkers poll input state through `GetAsyncKeyState`. One waits for a left click while
' UI timers copy the live cursor position into X and Y. The other loops every 100 ms, and
' `KeyboardPreCatch`/`KeyboardCatch` turn the held keys into `strAction` and set `boolStopCatch`.
' Those fields and the modifier flags are written on the worker thread and read on the UI thread
' only in the RunWorkerCompleted handlers, after the loop has ended.
Imports System.ComponentModel

Public Class AddEntry
    ' ==================== VARIABLES AND OTHER FORMS ==================== 
    Dim strEntry, strAction, strCalcEntERR As String
    ''' <summary>
    ''' Ends the capture loop in `BWCaptureAction_DoWork`. It is cleared when a capture starts and
    ''' again when one completes, so each capture begins with the loop running.
    ''' </summary>
    Dim boolStopCatch As Boolean
    ''' <summary>
    ''' Animation counters for the two link labels; each cycles 0, 1, 2, 3 and wraps back to 0.
    ''' </summary>
    Dim intCaptureActionTick, intTrackMouseTick As Integer
    ''' <summary>
    ''' Modifier flags are set by the capture loop from `Control.ModifierKeys` and read by
    ''' `KeyboardCatch` to choose the prefix of the captured action. They are all cleared together
    ''' only in the Caps Lock branch and the no-modifier branch of that loop.
    ''' </summary>
    Dim boolCtrlDown As Boolean = False
    Dim boolAltDown As Boolean = False
    Dim boolCtrlAltDown As Boolean = False
    Dim boolCtrlShiftDown As Boolean = False
    Dim boolCtrlAltShiftDown As Boolean = False
    Dim boolShiftDown As Boolean = False
    
    ' ==================== CONTROL DLLIMPORTS ==================== 
    Public Declare Auto Function GetAsyncKeyState Lib "user32.dll" (ByVal vKey As System.Windows.Forms.Keys) As Short
    
    ''' <summary>
    ''' Resets the settings-mode flag on every close, so the next opening of this form is a custom
    ''' entry unless the caller sets the flag again before showing it.
    ''' </summary>
    Private Sub AddEntry_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Module1.boolFromSettings = True Then Module1.boolFromSettings = False
    End Sub
    
    ''' <summary>
    ''' The mode is fixed at load time from `Module1.boolFromSettings`, so the caller must set that
    ''' flag before the form loads.
    ''' </summary>
    Private Sub AddEntry_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' ==================== FIRST LOADS IF SETTINGS VIEW ==================== 
        If Module1.boolFromSettings Then
            ' In settings mode only the action text is returned. X and Y are forced to 0 so that
            ' `CalculateEntry` still passes its numeric checks on them.
            Me.Text = "Hotkey: " & Module1.strHotkeyEventTransfer
            txtX.Enabled = False
            txtX.Text = 0
            txtY.Enabled = False
            txtY.Text = 0
            NumericTimeMS.Enabled = False
            PBUp.Enabled = False
            PBDown.Enabled = False
            lblTrackXY.Enabled = False
        Else
            Me.Text = "Custom Entry"
            txtX.Enabled = True
            txtY.Enabled = True
            PBUp.Enabled = True
            PBUp.Enabled = True
            lblTrackXY.Enabled = True
            NumericTimeMS.Enabled = True
        End If
    End Sub
    
    ' ==================== BUTTON CLICKS ==================== 
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        ' ==================== ALL BELOW WORKS ON ENTRIES AND MOVING THINGS UP AND DOWN AND SO ON ==================== 
        If CalculateEntry() = True Then
            ' ==================== IF SETTINGS VIEW ==================== 
            If Module1.boolFromSettings = True Then
                ' Settings mode hands back `txtAction.Text` instead of `strEntry`.
                ' `CalculateEntry` may already have rewritten a single space to "SPACE", so the
                ' caller receives the normalised text. `Exit Sub` skips the caption reset below
                ' because the form is closing.
                Module1.strHotkeyEventTransfer = txtAction.Text
                Me.Close()
                Exit Sub
            Else
                ' ==================== IF EDIT VIEW ==================== 
                If btnAdd.Text = "Edit" Then
                    ' Edit mode appends the rebuilt entry and then swaps it into the selected
                    ' slot. Example: [A,B,C] with B selected (index 1); append D gives [A,B,C,D].
                    ' Removing index 3 gives [A,B,C], removing index 1 gives [A,C], and inserting
                    ' at 1 gives [A,D,C]. The appended item is removed first so that
                    ' `intSelectedIndex` still points at the item being replaced.
                    Main.lstClick_Left.Items.Add(strEntry)
                    Try
                        Dim intNewItem As Integer = Main.lstClick_Left.Items.Count - 1
                        Dim objNewItem = Main.lstClick_Left.Items(intNewItem)
                        If Not objNewItem Is Nothing Then
                            Dim intSelectedIndex As Integer = Main.lstClick_Left.SelectedIndex
                            ' With no selection, `SelectedIndex` is -1. The appended entry then
                            ' stays at the end and nothing is replaced.
                            If intSelectedIndex >= 0 Then
                                Main.lstClick_Left.Items.RemoveAt(intNewItem)
                                Main.lstClick_Left.Items.RemoveAt(intSelectedIndex)
                                Main.lstClick_Left.Items.Insert(intSelectedIndex, objNewItem)
                                Main.lstClick_Left.SelectedIndex = intSelectedIndex
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Else
                    ' ==================== IF NORMAL ADD ==================== 
                    Main.lstClick_Left.Items.Add(strEntry)
                    ' Normal add inserts before the selected item. Example: [A,B,C] with B
                    ' selected; append D gives [A,B,C,D]. Removing index 3 and inserting at 1
                    ' gives [A,D,B,C], with D selected. With no selection, the new entry stays
                    ' last.
                    Try
                        Dim intNewItem As Integer = Main.lstClick_Left.Items.Count - 1
                        Dim objNewItem = Main.lstClick_Left.Items(intNewItem)
                        If Not objNewItem Is Nothing Then
                            Dim intSelectedIndex As Integer = Main.lstClick_Left.SelectedIndex
                            If intSelectedIndex >= 0 Then
                                Main.lstClick_Left.Items.RemoveAt(intNewItem)
                                Main.lstClick_Left.Items.Insert(intSelectedIndex, objNewItem)
                                Main.lstClick_Left.SelectedIndex = intSelectedIndex
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
        Else
            ' `strCalcEntERR` names the first field that failed, in the order X, Y, Action.
            MsgBox("Error: " & strCalcEntERR, MsgBoxStyle.Critical, "Unable to add entry")
        End If
        ' Edit behaviour is chosen only by the button caption. Resetting it after every attempt,
        ' failed or not, means the next click adds unless the caption is set to "Edit" again.
        btnAdd.Text = "Add"
    End Sub
    
    ''' <summary>
    ''' The timers copy the cursor into X/Y and animate the label until the worker sees a left
    ''' click. Its completion handler then stops both timers, so X/Y keep the last ticked position.
    ''' </summary>
    Private Sub lblTrackXY_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTrackXY.LinkClicked
        lblTrackXY.Text = "Left click to set"
        intTrackMouseTick = 0
        TimerSetXY.Enabled = True
        TimerTrackMouse.Enabled = True
        ' When the worker is already running, the timers have already been restarted above, and
        ' only a second worker start is avoided.
        If BWClickcatch.IsBusy Then Exit Sub
        BWClickcatch.RunWorkerAsync()
    End Sub
    
    ''' <summary>
    ''' `boolStopCatch` is cleared before the busy check. A click during a running capture therefore
    ''' returns without a restart and leaves the loop running.
    ''' </summary>
    Private Sub lblCaptureAction_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCaptureAction.LinkClicked
        boolStopCatch = False
        If BWCaptureAction.IsBusy Then Exit Sub
        TimerCaptureAction.Enabled = True
        intCaptureActionTick = 0
        txtAction.Text = ""
        ' `txtAction` stays empty while capturing and is filled from `strAction` in
        ' `BWCaptureAction_RunWorkerCompleted`.
        BWCaptureAction.RunWorkerAsync()
    End Sub
    
    ' ==================== PICTURE BOXES ==================== 
    Private Sub PBUp_Click(sender As System.Object, e As System.EventArgs) Handles PBUp.Click
        ' Moves the selected main-list item one place up by removing it and reinserting it.
        ' Example: [A,B,C] with C at index 2 becomes [A,C,B], with index 1 selected. The first
        ' item (index 0) is left in place.
        If Main.lstClick_Left.SelectedItem Is Nothing Then Exit Sub
        Dim objItem = Main.lstClick_Left.SelectedItem
        If Not objItem Is Nothing Then
            Try
                Dim intSelIndex As Integer = Main.lstClick_Left.SelectedIndex
                If intSelIndex > 0 Then
                    Main.lstClick_Left.Items.RemoveAt(intSelIndex)
                    intSelIndex -= 1
                    Main.lstClick_Left.Items.Insert(intSelIndex, objItem)
                    Main.lstClick_Left.SelectedIndex = intSelIndex
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    
    ''' <summary>
    ''' Mirror of `PBUp_Click`. Example: [A,B,C] with A at index 0 becomes [B,A,C], with index 1
    ''' selected. The last item (index Count - 1) is left in place.
    ''' </summary>
    Private Sub PBDown_Click(sender As System.Object, e As System.EventArgs) Handles PBDown.Click
        If Main.lstClick_Left.SelectedItem Is Nothing Then Exit Sub
        Dim objItem = Main.lstClick_Left.SelectedItem
        If Not objItem Is Nothing Then
            Try
                Dim intSelIndex As Integer = Main.lstClick_Left.SelectedIndex
                If intSelIndex < Main.lstClick_Left.Items.Count - 1 Then
                    Main.lstClick_Left.Items.RemoveAt(intSelIndex)
                    intSelIndex += 1
                    Main.lstClick_Left.Items.Insert(intSelIndex, objItem)
                    Main.lstClick_Left.SelectedIndex = intSelIndex
                End If
            Catch ex As Exception
            End Try
        End If
        
    End Sub
    
    ' ==================== TO CAPTURE MOUSE CLICK UP ==================== 
    Private Sub BWClickcatch_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWClickcatch.DoWork
        ' Polls the left button with no pause until it counts as pressed. `GetAsyncKeyState`
        ' returns a Short, and any nonzero value converts to True, whether the key is held now or
        ' was pressed since the previous call.
        Dim boolMouseDown, boolSkip3 As Boolean
        boolMouseDown = False
        ' The first nonzero reading is discarded and the second one ends the loop. The first can
        ' come from the click on the link label that started tracking.
        boolSkip3 = True
        Do Until boolMouseDown
            ' In this single-line nested If, the Else belongs to the inner `If boolSkip3`.
            If GetAsyncKeyState(Keys.LButton) Then If boolSkip3 Then boolSkip3 = False Else boolMouseDown = True
        Loop
    End Sub
    
    ''' <summary>
    ''' Runs on the UI thread once the click is seen. Stopping `TimerSetXY` freezes X/Y at the
    ''' position from its last tick.
    ''' </summary>
    Private Sub BWClickcatch_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWClickcatch.RunWorkerCompleted
        TimerSetXY.Stop()
        TimerTrackMouse.Stop()
        lblTrackXY.Text = "Track Mouse"
    End Sub
    
    ' ==================== TO CAPTURE MOUSE CLICK DOWN AND UP ==================== 
    Private Sub BWCaptureAction_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWCaptureAction.DoWork
        ' `intClickCount` counts loop passes. Mouse buttons are accepted only from the fourth
        ' pass, roughly 300 ms after start because of the 100 ms sleep at the end of each pass, so
        ' the click that began the capture is not recorded.
        Dim intClickCount As Integer = 0
        Do Until boolStopCatch
            intClickCount += 1
            
            ' ==================== MOUSEDOWN ==================== 
            If Main.GetAsyncKeyState(Keys.RButton) Then
                ' A mouse hit sets `strAction` but the keyboard section below still runs in the
                ' same pass. A key read as pressed in that pass overwrites the mouse action before
                ' the loop condition is checked again.
                If intClickCount > 3 Then
                    strAction = "Right Click"
                    boolStopCatch = True
                End If
            ElseIf GetAsyncKeyState(Keys.LButton) Then
                If intClickCount > 3 Then
                    strAction = "Left Click"
                    boolStopCatch = True
                End If
            ElseIf GetAsyncKeyState(Keys.MButton) Then
                If intClickCount > 3 Then
                    strAction = "Middle Click"
                    boolStopCatch = True
                End If
            End If
            
            ' ==================== KEYBOARD PRESS ==================== 
            ' ====================== MODIFIER KEY DOWN ==================== 
            If Control.ModifierKeys = (Keys.Shift) Then
                boolShiftDown = True
                ' Shift alone selects the shifted symbol set for digit and punctuation keys and
                ' passes uppercase letters.
                KeyboardPreCatch(True, True)
                ' ==================== CAPS TURNED ON? ==================== 
            ElseIf Control.IsKeyLocked(Keys.CapsLock) AndAlso Control.ModifierKeys = Keys.None Then
                boolCtrlAltDown = False
                boolCtrlDown = False
                boolAltDown = False
                boolShiftDown = False
                boolCtrlShiftDown = False
                boolCtrlAltShiftDown = False
                KeyboardPreCatch(False, True)
                ' ==================== ONE KEY DOWN ==================== 
            ElseIf Control.ModifierKeys = Keys.RWin Then
            ElseIf Control.ModifierKeys = (Keys.Alt Or Keys.Control) Then
                boolCtrlAltDown = True
                KeyboardPreCatch(False, False)
            ElseIf Control.ModifierKeys = (Keys.Alt Or Keys.Control Or Keys.Shift) Then
                boolCtrlAltShiftDown = True
                KeyboardPreCatch(False, False)
            ElseIf Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then
                boolCtrlShiftDown = True
                KeyboardPreCatch(False, False)
            ElseIf Control.ModifierKeys = (Keys.Alt) Then
                boolAltDown = True
                KeyboardPreCatch(False, False)
            ElseIf Control.ModifierKeys = (Keys.Control) Then
                boolCtrlDown = True
                KeyboardPreCatch(False, False)
            Else
                boolCtrlAltDown = False
                boolCtrlDown = False
                boolAltDown = False
                boolShiftDown = False
                boolCtrlShiftDown = False
                boolCtrlAltShiftDown = False
                KeyboardPreCatch(False, False)
            End If
            
            ' ==================== THIS ACTS LIKE A DOEVENTS (BUT NO REAL VALUE) ==================== 
            System.Threading.Thread.Sleep(100)
        Loop
    End Sub
    
    ''' <summary>
    ''' Runs on the UI thread after the loop has ended, so reading `strAction` here does not race
    ''' the worker. Every exit from the loop sets `strAction` before setting `boolStopCatch`.
    ''' </summary>
    Private Sub BWCaptureAction_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWCaptureAction.RunWorkerCompleted
        boolStopCatch = False
        TimerCaptureAction.Stop()
        ' This fills the field that `CalculateEntry` later reads. A captured key such as "Ctrl+ |
        ' a" is shown exactly as `KeyboardCatch` built it.
        txtAction.Text = strAction
        lblCaptureAction.Text = "Capture Action"
    End Sub
    
    ' ==================== SET THE TEXTS SO THAT THREADS CAN DO THEIR THING ==================== 
    Private Sub SetText_txtX(ByVal [text] As String)
        ' If called off the UI thread, re-invokes itself on the form's thread through the
        ' `Main.settextcallback` delegate, which takes the text as its only argument. Exceptions,
        ' for example from a disposed form, are discarded. The three helpers below follow the same
        ' pattern.
        Try
            If Me.txtX.InvokeRequired Then
                Dim d As New Main.settextcallback(AddressOf SetText_txtX)
                Me.Invoke(d, New [Object]() {[text]})
            Else
                Me.txtX.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub
    
    ''' <summary>
    ''' Same marshalling pattern as `SetText_txtX`, for the Y box.
    ''' </summary>
    Private Sub SetText_txtY(ByVal [text] As String)
        Try
            If Me.txtY.InvokeRequired Then
                Dim d As New Main.settextcallback(AddressOf SetText_txtY)
                Me.Invoke(d, New [Object]() {[text]})
            Else
                Me.txtY.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub
    
    ''' <summary>
    ''' Same marshalling pattern, for the capture link label during its animation.
    ''' </summary>
    Private Sub SetText_lblCaptureAction(ByVal [text] As String)
        Try
            If Me.lblCaptureAction.InvokeRequired Then
                Dim d As New Main.settextcallback(AddressOf SetText_lblCaptureAction)
                Me.Invoke(d, New [Object]() {[text]})
            Else
                Me.lblCaptureAction.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub
    
    ''' <summary>
    ''' Same marshalling pattern, for the track link label during its animation.
    ''' </summary>
    Private Sub SetText_lblTrackXY(ByVal [text] As String)
        Try
            If Me.lblTrackXY.InvokeRequired Then
                Dim d As New Main.settextcallback(AddressOf SetText_lblTrackXY)
                Me.Invoke(d, New [Object]() {[text]})
            Else
                Me.lblTrackXY.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub
    
    ' ==================== UPDATE THE XY LIVE ==================== 
    Private Sub TimerSetXY_Tick(sender As Object, e As System.EventArgs) Handles TimerSetXY.Tick
        ' `Cursor.Position` is in screen coordinates, so the stored X/Y are screen positions
        ' rather than positions within any window.
        Dim intX As Integer = Windows.Forms.Cursor.Position.X
        Dim intY As Integer = Windows.Forms.Cursor.Position.Y
        ' The Integer arguments convert implicitly to the String parameter, so 640 is shown as
        ' "640".
        SetText_txtX(intX)
        SetText_txtY(intY)
    End Sub
    
    ' ==================== ANIMATION RUNNING NOW LOOK ALIVE!!! ==================== 
    Private Sub TimerCaptureAction_Tick(sender As Object, e As System.EventArgs) Handles TimerCaptureAction.Tick
        ' Each tick shows 1 to 4 dots. Ticks 0, 1, 2, 3 give "." to "...." and then the counter
        ' wraps.
        If intCaptureActionTick = 0 Then
            SetText_lblCaptureAction("Waiting for capture.")
        ElseIf intCaptureActionTick = 1 Then
            SetText_lblCaptureAction("Waiting for capture..")
        ElseIf intCaptureActionTick = 2 Then
            SetText_lblCaptureAction("Waiting for capture...")
        ElseIf intCaptureActionTick = 3 Then
            SetText_lblCaptureAction("Waiting for capture....")
        End If
        intCaptureActionTick += 1
        ' Resetting at 4 keeps the counter inside the four cases handled above.
        If intCaptureActionTick >= 4 Then intCaptureActionTick = 0
    End Sub
    
    ''' <summary>
    ''' Same four-step dot animation as `TimerCaptureAction_Tick`, for the track label.
    ''' </summary>
    Private Sub TimerTrackMouse_Tick(sender As Object, e As System.EventArgs) Handles TimerTrackMouse.Tick
        If intTrackMouseTick = 0 Then
            SetText_lblTrackXY("Left click to set.")
        ElseIf intTrackMouseTick = 1 Then
            SetText_lblTrackXY("Left click to set..")
        ElseIf intTrackMouseTick = 2 Then
            SetText_lblTrackXY("Left click to set...")
        ElseIf intTrackMouseTick = 3 Then
            SetText_lblTrackXY("Left click to set....")
        End If
        intTrackMouseTick += 1
        If intTrackMouseTick >= 4 Then intTrackMouseTick = 0
    End Sub
    
    ''' <summary>
    ''' Returns True with `strEntry` and `strAction` set, or False with `strCalcEntERR` set. It is
    ''' declared without a return type, so the Boolean comes back as Object and is compared with
    ''' True by the caller.
    ''' </summary>
    Private Function CalculateEntry()
        ' ====================== TRY TO CONVERT XY PARSE TO INT ====================
        If Not IsNumeric(txtX.Text) Then
            ' Checks stop at the first failure, so an invalid X hides any problem with Y or
            ' Action.
            strCalcEntERR = "X pos entry is invalid"
            Return False
        End If
        ' IsNumeric accepts decimals, so "12.7" converts to 13. Numeric text outside the Integer
        ' range passes the check and is rejected here.
        Dim intX As Integer
        Try
            intX = CType(txtX.Text, Integer)
        Catch ex As OverflowException
            strCalcEntERR = "X pos entry is invalid"
            Return False
        End Try
        If Not IsNumeric(txtY.Text) Then
            strCalcEntERR = "Y pos entry is invalid"
            Return False
        End If
        Dim intY As Integer
        Try
            intY = CType(txtY.Text, Integer)
        Catch ex As OverflowException
            strCalcEntERR = "Y pos entry is invalid"
            Return False
        End Try
        ' The NumericUpDown value is a Decimal; `Convert.ToInt32` rounds it to a whole number of
        ' milliseconds.
        Dim intTime As Integer = Convert.ToInt32(NumericTimeMS.Value)
        
        ' ==================== SET STRENTRY TO NEW ENTRY ==================== 
        If Not txtAction.Text = "" Then
            ' The format is "n | X | Y | ms | action", where n is the current list count plus one.
            ' Example: 3 items, X=100, Y=200, 50 ms, "Left Click" gives "4 | 100 | 200 | 50 | Left
            ' Click". In edit mode n still comes from the count, not from the position of the item
            ' being replaced.
            If txtAction.Text = "Left Click" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & strAction
            ElseIf txtAction.Text = "Left Click Down" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & strAction
            ElseIf txtAction.Text = "Left Click Release" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & strAction
            ElseIf txtAction.Text = "Right Click" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & strAction
            ElseIf txtAction.Text = "Middle Click" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & strAction
            ElseIf txtAction.Text = "Mouse Movement" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & strAction
            ElseIf {"Right Click Down", "Right Click Release", "Middle Click Down", "Middle Click Release", "Mouse Wheel Scroll UP", "Mouse Wheel Scroll Down"}.Contains(txtAction.Text) Then
                ' The other mouse actions that the list's Mass Change menu writes.
                strAction = txtAction.Text
                ' The mouse actions in these branches are stored as-is, with no "Keypress "
                ' prefix.
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & strAction
            ElseIf txtAction.Text = "SPACE" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & "Keypress " & strAction
            ElseIf txtAction.Text = "ENTER" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & "Keypress " & strAction
            ElseIf txtAction.Text = "BACKSPACE" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & "Keypress " & strAction
            ElseIf txtAction.Text = "TAB" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & "Keypress " & strAction
            ElseIf txtAction.Text = "PGDN" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & "Keypress " & strAction
            ElseIf txtAction.Text = "PGUP" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & "Keypress " & strAction
            ElseIf txtAction.Text = "PRTSC" Then
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & "Keypress " & strAction
            ElseIf txtAction.Text = " " Then
                ' A single typed space is rewritten to "SPACE" in the text box too, so settings
                ' mode returns "SPACE" and the entry ends in "Keypress SPACE".
                txtAction.Text = "SPACE"
                strAction = txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & "Keypress " & strAction
            Else
                ' Any other non-empty text counts as a keypress, including captured combinations
                ' and named keys such as "ESCAPE". Example: "Ctrl+ | a" gives "4 | 100 | 200 | 50
                ' | Keypress Ctrl+ | a". The explicit SPACE, ENTER and similar branches above
                ' produce the same shape.
                strAction = "Keypress " & txtAction.Text
                strEntry = Main.lstClick_Left.Items.Count + 1 & " | " & intX & " | " & intY & " | " & intTime & " | " & strAction
            End If
        Else
            ' Only the empty string is rejected. Text of two or more spaces reaches the keypress
            ' branch.
            strCalcEntERR = "No entry for Action"
            Return False
        End If
        ' `strAction` is left in its normalised form, for example "Keypress X" for a typed "X".
        Return True
    End Function
    
    ' ==================== LETTER CATCH ==================== 
    Private Sub KeyboardPreCatch(ByVal boolSpecial As Boolean, ByVal boolUppercase As Boolean)
        ' Every listed key is tested on each call, and each hit calls `KeyboardCatch`, which
        ' overwrites `strAction`. When several keys read as pressed, the last one tested wins, so
        ' letters and function keys take precedence over the keys tested before them. The named
        ' keys here are tested in every modifier state.
        If GetAsyncKeyState(Keys.Space) Then KeyboardCatch("SPACE", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Enter) Then KeyboardCatch("ENTER", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Back) Then KeyboardCatch("BACKSPACE", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Tab) Then KeyboardCatch("TAB", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.PageUp) Then KeyboardCatch("PGUP", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.PageDown) Then KeyboardCatch("PGDN", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.PrintScreen) Then KeyboardCatch("PRTSC", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Escape) Then KeyboardCatch("ESCAPE", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Delete) Then KeyboardCatch("DELETE", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Left) Then KeyboardCatch("LEFT", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Right) Then KeyboardCatch("RIGHT", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Up) Then KeyboardCatch("UP", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Down) Then KeyboardCatch("DOWN", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Home) Then KeyboardCatch("HOME", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.Insert) Then KeyboardCatch("INSERT", "SPECIALCHAR", False)
        If GetAsyncKeyState(Keys.End) Then KeyboardCatch("END", "SPECIALCHAR", False)
        ' `boolSpecial` picks the symbol each digit and punctuation key produces: shifted symbols
        ' here, plain characters and digits in the other branch.
        If boolSpecial Then ' SHIFT KEY DOWN
            If GetAsyncKeyState(Keys.D0) Then KeyboardCatch(")", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.D1) Then KeyboardCatch("!", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.D2) Then KeyboardCatch("@", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.D3) Then KeyboardCatch("#", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.D4) Then KeyboardCatch("$", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.D5) Then KeyboardCatch("%", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.D6) Then KeyboardCatch("^", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.D7) Then KeyboardCatch("&", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.D8) Then KeyboardCatch("*", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.D9) Then KeyboardCatch("(", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemPeriod) Then KeyboardCatch(">", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.Oemcomma) Then KeyboardCatch("<", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemSemicolon) Then KeyboardCatch(":", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemOpenBrackets) Then KeyboardCatch("{", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemCloseBrackets) Then KeyboardCatch("}", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemQuestion) Then KeyboardCatch("?", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemPipe) Then KeyboardCatch("|", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemMinus) Then KeyboardCatch("_", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.Oemplus) Then KeyboardCatch("+", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemQuotes) Then KeyboardCatch("""", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.Oemtilde) Then KeyboardCatch("~", "SPECIALCHAR", False)
        Else ' SHIFT NOT PRESSED
            ' Unshifted punctuation is tagged "SPECIALCHAR". `KeyboardCatch` adds "Shift+" to that
            ' type only when `boolShiftDown` is set.
            If GetAsyncKeyState(Keys.OemPeriod) Then KeyboardCatch(".", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.Oemcomma) Then KeyboardCatch(",", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemSemicolon) Then KeyboardCatch(";", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemOpenBrackets) Then KeyboardCatch("[", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemCloseBrackets) Then KeyboardCatch("]", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemQuestion) Then KeyboardCatch("/", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemPipe) Then KeyboardCatch("\", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemMinus) Then KeyboardCatch("-", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.Oemplus) Then KeyboardCatch("=", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.OemQuotes) Then KeyboardCatch("'", "SPECIALCHAR", False)
            If GetAsyncKeyState(Keys.Oemtilde) Then KeyboardCatch("`", "SPECIALCHAR", False)
            ' Top-row digits and numpad digits map to the same digit text, so the two keys cannot
            ' be told apart in the captured action.
            If GetAsyncKeyState(Keys.D0) Then KeyboardCatch("0", "NUMBER", False)
            If GetAsyncKeyState(Keys.D1) Then KeyboardCatch("1", "NUMBER", False)
            If GetAsyncKeyState(Keys.D2) Then KeyboardCatch("2", "NUMBER", False)
            If GetAsyncKeyState(Keys.D3) Then KeyboardCatch("3", "NUMBER", False)
            If GetAsyncKeyState(Keys.D4) Then KeyboardCatch("4", "NUMBER", False)
            If GetAsyncKeyState(Keys.D5) Then KeyboardCatch("5", "NUMBER", False)
            If GetAsyncKeyState(Keys.D6) Then KeyboardCatch("6", "NUMBER", False)
            If GetAsyncKeyState(Keys.D7) Then KeyboardCatch("7", "NUMBER", False)
            If GetAsyncKeyState(Keys.D8) Then KeyboardCatch("8", "NUMBER", False)
            If GetAsyncKeyState(Keys.D9) Then KeyboardCatch("9", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad0) Then KeyboardCatch("0", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad1) Then KeyboardCatch("1", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad2) Then KeyboardCatch("2", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad3) Then KeyboardCatch("3", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad4) Then KeyboardCatch("4", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad5) Then KeyboardCatch("5", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad6) Then KeyboardCatch("6", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad7) Then KeyboardCatch("7", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad8) Then KeyboardCatch("8", "NUMBER", False)
            If GetAsyncKeyState(Keys.NumPad9) Then KeyboardCatch("9", "NUMBER", False)
        End If
        ' `boolUppercase` is only passed on: the letter constants are already uppercase, and
        ' `KeyboardCatch` lowercases them when the flag is False.
        If boolUppercase Then
            If GetAsyncKeyState(Keys.A) Then KeyboardCatch("A", "LETTER", True)
            If GetAsyncKeyState(Keys.B) Then KeyboardCatch("B", "LETTER", True)
            If GetAsyncKeyState(Keys.C) Then KeyboardCatch("C", "LETTER", True)
            If GetAsyncKeyState(Keys.D) Then KeyboardCatch("D", "LETTER", True)
            If GetAsyncKeyState(Keys.E) Then KeyboardCatch("E", "LETTER", True)
            If GetAsyncKeyState(Keys.F) Then KeyboardCatch("F", "LETTER", True)
            If GetAsyncKeyState(Keys.G) Then KeyboardCatch("G", "LETTER", True)
            If GetAsyncKeyState(Keys.H) Then KeyboardCatch("H", "LETTER", True)
            If GetAsyncKeyState(Keys.I) Then KeyboardCatch("I", "LETTER", True)
            If GetAsyncKeyState(Keys.J) Then KeyboardCatch("J", "LETTER", True)
            If GetAsyncKeyState(Keys.K) Then KeyboardCatch("K", "LETTER", True)
            If GetAsyncKeyState(Keys.L) Then KeyboardCatch("L", "LETTER", True)
            If GetAsyncKeyState(Keys.M) Then KeyboardCatch("M", "LETTER", True)
            If GetAsyncKeyState(Keys.N) Then KeyboardCatch("N", "LETTER", True)
            If GetAsyncKeyState(Keys.O) Then KeyboardCatch("O", "LETTER", True)
            If GetAsyncKeyState(Keys.P) Then KeyboardCatch("P", "LETTER", True)
            If GetAsyncKeyState(Keys.Q) Then KeyboardCatch("Q", "LETTER", True)
            If GetAsyncKeyState(Keys.R) Then KeyboardCatch("R", "LETTER", True)
            If GetAsyncKeyState(Keys.S) Then KeyboardCatch("S", "LETTER", True)
            If GetAsyncKeyState(Keys.T) Then KeyboardCatch("T", "LETTER", True)
            If GetAsyncKeyState(Keys.U) Then KeyboardCatch("U", "LETTER", True)
            If GetAsyncKeyState(Keys.V) Then KeyboardCatch("V", "LETTER", True)
            If GetAsyncKeyState(Keys.W) Then KeyboardCatch("W", "LETTER", True)
            If GetAsyncKeyState(Keys.X) Then KeyboardCatch("X", "LETTER", True)
            If GetAsyncKeyState(Keys.Y) Then KeyboardCatch("Y", "LETTER", True)
            If GetAsyncKeyState(Keys.Z) Then KeyboardCatch("Z", "LETTER", True)
            ' Function keys are tagged "FUNCTION", which `KeyboardCatch` leaves unchanged, so the
            ' case flag has no effect on them.
            If GetAsyncKeyState(Keys.F1) Then KeyboardCatch("F1", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F2) Then KeyboardCatch("F2", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F3) Then KeyboardCatch("F3", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F4) Then KeyboardCatch("F4", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F5) Then KeyboardCatch("F5", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F6) Then KeyboardCatch("F6", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F7) Then KeyboardCatch("F7", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F8) Then KeyboardCatch("F8", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F9) Then KeyboardCatch("F9", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F11) Then KeyboardCatch("F11", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F12) Then KeyboardCatch("F12", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F13) Then KeyboardCatch("F13", "FUNCTION", True)
            If GetAsyncKeyState(Keys.F14) Then KeyboardCatch("F14", "FUNCTION", True)
        Else
            ' Lowercase path, used for no modifier, Caps Lock off, and any combination that
            ' includes Ctrl or Alt.
            If GetAsyncKeyState(Keys.A) Then KeyboardCatch("A", "LETTER", False)
            If GetAsyncKeyState(Keys.B) Then KeyboardCatch("B", "LETTER", False)
            If GetAsyncKeyState(Keys.C) Then KeyboardCatch("C", "LETTER", False)
            If GetAsyncKeyState(Keys.D) Then KeyboardCatch("D", "LETTER", False)
            If GetAsyncKeyState(Keys.E) Then KeyboardCatch("E", "LETTER", False)
            If GetAsyncKeyState(Keys.F) Then KeyboardCatch("F", "LETTER", False)
            If GetAsyncKeyState(Keys.G) Then KeyboardCatch("G", "LETTER", False)
            If GetAsyncKeyState(Keys.H) Then KeyboardCatch("H", "LETTER", False)
            If GetAsyncKeyState(Keys.I) Then KeyboardCatch("I", "LETTER", False)
            If GetAsyncKeyState(Keys.J) Then KeyboardCatch("J", "LETTER", False)
            If GetAsyncKeyState(Keys.K) Then KeyboardCatch("K", "LETTER", False)
            If GetAsyncKeyState(Keys.L) Then KeyboardCatch("L", "LETTER", False)
            If GetAsyncKeyState(Keys.M) Then KeyboardCatch("M", "LETTER", False)
            If GetAsyncKeyState(Keys.N) Then KeyboardCatch("N", "LETTER", False)
            If GetAsyncKeyState(Keys.O) Then KeyboardCatch("O", "LETTER", False)
            If GetAsyncKeyState(Keys.P) Then KeyboardCatch("P", "LETTER", False)
            If GetAsyncKeyState(Keys.Q) Then KeyboardCatch("Q", "LETTER", False)
            If GetAsyncKeyState(Keys.R) Then KeyboardCatch("R", "LETTER", False)
            If GetAsyncKeyState(Keys.S) Then KeyboardCatch("S", "LETTER", False)
            If GetAsyncKeyState(Keys.T) Then KeyboardCatch("T", "LETTER", False)
            If GetAsyncKeyState(Keys.U) Then KeyboardCatch("U", "LETTER", False)
            If GetAsyncKeyState(Keys.V) Then KeyboardCatch("V", "LETTER", False)
            If GetAsyncKeyState(Keys.W) Then KeyboardCatch("W", "LETTER", False)
            If GetAsyncKeyState(Keys.X) Then KeyboardCatch("X", "LETTER", False)
            If GetAsyncKeyState(Keys.Y) Then KeyboardCatch("Y", "LETTER", False)
            If GetAsyncKeyState(Keys.Z) Then KeyboardCatch("Z", "LETTER", False)
            If GetAsyncKeyState(Keys.F1) Then KeyboardCatch("F1", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F2) Then KeyboardCatch("F2", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F3) Then KeyboardCatch("F3", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F4) Then KeyboardCatch("F4", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F5) Then KeyboardCatch("F5", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F6) Then KeyboardCatch("F6", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F7) Then KeyboardCatch("F7", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F8) Then KeyboardCatch("F8", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F9) Then KeyboardCatch("F9", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F11) Then KeyboardCatch("F11", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F12) Then KeyboardCatch("F12", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F13) Then KeyboardCatch("F13", "FUNCTION", False)
            If GetAsyncKeyState(Keys.F14) Then KeyboardCatch("F14", "FUNCTION", False)
        End If
    End Sub
    
    ' ==================== CATCH AND TYPE DOWN KEYS ==================== 
    Private Sub KeyboardCatch(ByVal strKey As String, ByVal strType As String, ByVal boolUppercase As Boolean)
        ' This local `boolSpecial` is unrelated to the parameter of the same name in
        ' `KeyboardPreCatch`. It becomes True only for "SPECIALCHAR" keys while Shift alone is
        ' held.
        Dim boolSpecial As Boolean
        ' ==================== SPECIFIAC TASKS ==================== 
        If strType = "LETTER" Then
            ' Example: with Shift alone, A arrives with `boolUppercase` True and becomes "A" with
            ' no "Shift+" prefix, because letters never set `boolSpecial`.
            If boolUppercase Then
                strKey = strKey.ToUpper
            Else
                strKey = strKey.ToLower
            End If
        ElseIf strType = "SPECIALCHAR" Then
            ' Example: Shift+1 arrives as "!" of type "SPECIALCHAR", which leads to "Shift+ | !".
            If boolShiftDown Then
                boolSpecial = True
            End If
        ElseIf strType = "NUMBER" Then
        End If
        ' ====================== TYPE THE KEYS ====================
        If boolCtrlAltShiftDown Then
            ' The prefixes are tried from the widest combination down. Any stale flag from an
            ' earlier pass can still select a prefix here.
            strAction = "Ctrl+Alt+Shift+ | " & strKey
            boolStopCatch = True
        ElseIf boolCtrlAltDown Then
            strAction = "Ctrl+Alt+ | " & strKey
            boolStopCatch = True
        ElseIf boolCtrlShiftDown Then
            strAction = "Ctrl+Shift+ | " & strKey
            boolStopCatch = True
        ElseIf boolCtrlDown Then
            strAction = "Ctrl+ | " & strKey
            boolStopCatch = True
        ElseIf boolAltDown Then
            strAction = "Alt+ | " & strKey
            boolStopCatch = True
        ElseIf boolSpecial Then
            strAction = "Shift+ | " & strKey
            boolStopCatch = True
        Else
            ' Every branch sets `boolStopCatch`, so any recognised key ends the capture loop after
            ' the current pass.
            strAction = strKey
            boolStopCatch = True
        End If
    End Sub
    
    
End Class
