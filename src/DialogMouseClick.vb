Public Class DialogMouseClick

    ''' <summary>
    ''' This signature is shared by the SetText_ methods, so each one can hand itself back to the UI
    ''' thread.
    ''' </summary>
    Delegate Sub settextcallback(ByVal [text] As String)

    Private boolStopMouseRecord As Boolean
    Private boolFlipFlop As Boolean
    ''' <summary>
    ''' Cursor.Position.X is an Integer and is stored here as its decimal text, so 123 becomes
    ''' "123". This is the position at construction and is replaced by the first tick.
    ''' </summary>
    Private strXOut As String = Cursor.Position.X
    Private strYOut As String = Cursor.Position.Y
    Private strClick As String = "Left click"
    ''' <summary>
    ''' Assigned as text, so the summary starts with "1" until the run count box changes.
    ''' </summary>
    Private strTimes As String = 1
    Private strDelay As String = 0
    ''' <summary>
    ''' Only doOutput fills this, and it holds the last summary built, which is the value left for
    ''' whoever reads it after the dialog closes.
    ''' </summary>
    Public Property strMouseClick As String

    Private Sub DialogMouseClick_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'start mouse X and Y timer
        TimerMouse.Enabled = True
        ' Live tracking runs from load. boolStopMouseRecord starts False, so every 50 ms tick
        ' copies the pointer position into X and Y until a capture ends or a coordinate box is
        ' clicked.
        TimerMouse.Start()
    End Sub

    ''' <summary>
    ''' Show timers ("live" output)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TimerMouse_Tick(sender As System.Object, e As System.EventArgs) Handles TimerMouse.Tick
        'live mouse X and Y
        If boolStopMouseRecord = False Then
            ' While live, this is the only place strXOut and strYOut change. txtX_TextChanged
            ' ignores the box updates below because the flag is False, so the fields are set here
            ' first.
            strXOut = Cursor.Position.X
            strYOut = Cursor.Position.Y
            Call SetText_txtX(strXOut)
            Call SetText_txtY(strYOut)
            ' doOutput runs on every tick, so strMouseClick follows the live pointer until
            ' recording stops.
            Call doOutput()
        Else
            ' Once recording is stopped, the mouse-leave handlers still restart this timer. Ticks
            ' then only reach this branch, so the captured or typed X and Y are kept and the icon
            ' stays on its idle image.
            pbPixelLocation.Image = My.Resources.pixel_location_start
        End If
    End Sub

    ''' <summary>
    ''' Flash image
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TimerImage_Tick(sender As System.Object, e As System.EventArgs) Handles TimerImage.Tick
        ' Alternates the two images every 500 ms, a full blink each second, only while docapture
        ' has this timer running.
        If boolFlipFlop = True Then
            pbPixelLocation.Image = My.Resources.pixel_location_start
            boolFlipFlop = False
        Else
            pbPixelLocation.Image = My.Resources.pixel_location
            boolFlipFlop = True
        End If
    End Sub

    ''' <summary>
    ''' Display output text
    ''' </summary>
    Public Sub SetText_rtxtOutput(ByVal [text] As String)
        ' Any exception during the update is caught and dropped, and the box keeps its previous
        ' text.
        Try
            'InvokeRequired required compares the thread ID of the
            'calling thread to the thread ID of the creating thread.
            'If these threads are different, it returns true.
            If rtxtOutput.InvokeRequired Then
                ' The delegate re-enters this same method on the UI thread, where InvokeRequired
                ' is False and the text is set directly.
                Dim d As New settextcallback(AddressOf SetText_rtxtOutput)
                Me.Invoke(d, New Object() {[text]})
            Else
                rtxtOutput.Text = [text]
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Display output text
    ''' </summary>
    ''' <param name="text"></param>
    ''' <remarks></remarks>
    Public Sub SetText_txtX(ByVal [text] As String)
        Try
            'InvokeRequired required compares the thread ID of the
            'calling thread to the thread ID of the creating thread.
            'If these threads are different, it returns true.
            If txtX.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_txtX)
                Me.Invoke(d, New Object() {[text]})
            Else
                txtX.Text = [text]
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Display output text
    ''' </summary>
    ''' <param name="text"></param>
    ''' <remarks></remarks>
    Public Sub SetText_txtY(ByVal [text] As String)
        Try
            'InvokeRequired required compares the thread ID of the
            'calling thread to the thread ID of the creating thread.
            'If these threads are different, it returns true.
            If txtY.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_txtY)
                Me.Invoke(d, New Object() {[text]})
            Else
                txtY.Text = [text]
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Set the textbox output
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub doOutput()
        'mouse button
        If radLeft.Checked = True Then
            strClick = "Left click"
        ElseIf radRight.Checked = True Then
            strClick = "Right click"
        Else
            ' Middle click is the fallback whenever neither Left nor Right is checked.
            strClick = "Middle click"
        End If
        ' With the delay box enabled, 5 runs, 10 ms and both boxes ticked, "Left click at 123 123"
        ' grows to "Left click at 123 123 5 times with 10 ms delay and lock the mouse show debug
        ' output".
        Dim strOut As String = strClick & " at " & strXOut & " " & strYOut

        'run delay/times
        If txtDelay.Enabled = True Then
            'has selection
            strOut = strOut & " " & strTimes & " times with " & strDelay & " ms delay"
        End If

        'lock
        If chkLock.CheckState = CheckState.Checked Then
            strOut &= " and lock the mouse"
        End If

        'debug output
        If chkDebug.CheckState = CheckState.Checked Then
            strOut &= " show debug output"
        End If

        'set forms public string
        strMouseClick = strOut
        'display output for user
        Call SetText_rtxtOutput(strOut)

    End Sub

    ''' <summary>
    ''' capture the mouse X and Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub docapture()
        'start mouse X and Y timer
        boolStopMouseRecord = False
        ' Clearing the flag lets ticks write the position again, even after an earlier capture or
        ' a click in a coordinate box froze it. The MsgBox below is modal, but its message loop
        ' still runs WinForms timers, so X and Y keep following the pointer while the box is open.
        ' Pressing Enter closes it, and the following lines freeze the last sampled position,
        ' which is at most one 50 ms tick old.
        TimerMouse.Start()
        'start image timer
        TimerImage.Start()
        'wait here for enter key and get current X Y
        MsgBox("Move the mouse to the desired click location then press ENTER to save.", MsgBoxStyle.Information, "Mouse Click Location")
        'got X Y stop mouse timer
        TimerMouse.Stop()
        'stop the image flash
        pbPixelLocation.Image = My.Resources.pixel_location_start
        'stop the image timer
        TimerImage.Stop()
        'stop the mouse recording
        boolStopMouseRecord = True
    End Sub

    ''' <summary>
    ''' Run now - pbRun_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>pbRun_MouseEnter</remarks>
    Private Sub pbRun_MouseEnter(sender As System.Object, e As System.EventArgs) Handles pbRun.MouseEnter
        pbRun.Image = My.Resources.test_tube_animated
        ' Each mouse-enter handler stops the timer so its help text is not replaced by the summary
        ' on the next 50 ms tick. The matching leave handler restarts the timer and calls doOutput
        ' to bring the summary back.
        TimerMouse.Stop()
        ' The preview uses the same string that pbRun_Click passes to Main.RunMacroAction.
        Call SetText_rtxtOutput("Run:" & vbCrLf & "Run the mouse click action now: " & vbCrLf & "X " & strDelim & "RUN ACTION" & strDelim & "MOUSE CLICK" & strDelim & strMouseClick)
    End Sub

    ''' <summary>
    ''' Run now - pbRun_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>pbRun_MouseLeave</remarks>
    Private Sub pbRun_MouseLeave(sender As System.Object, e As System.EventArgs) Handles pbRun.MouseLeave
        pbRun.Image = My.Resources.test_tube
        ' Restarting is safe after a capture, because ticks then keep the frozen X and Y.
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Capture mouse X Y - pbPixelLocation_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>pbPixelLocation_MouseEnter</remarks>
    Private Sub pbPixelLocation_MouseEnter(sender As System.Object, e As System.EventArgs) Handles pbPixelLocation.MouseEnter
        pbPixelLocation.Image = My.Resources.pixel_location
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Mouse click location:" & vbCrLf & "Start the capture of mouse X and Y position for the mouse click event.")
    End Sub
    ''' <summary>
    ''' Capture mouse X Y -pbPixelLocation_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>pbPixelLocation_MouseLeave</remarks>
    Private Sub pbPixelLocation_MouseLeave(sender As System.Object, e As System.EventArgs) Handles pbPixelLocation.MouseLeave
        pbPixelLocation.Image = My.Resources.pixel_location_start
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Mouse X pos - lblX_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblX_MouseEnter</remarks>
    Private Sub lblX_MouseEnter(sender As System.Object, e As System.EventArgs) Handles lblX.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Mouse X:" & vbCrLf & "Capture the mouse X and Y position.")
    End Sub

    ''' <summary>
    ''' Mouse X pos - lblX_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblX_MouseLeave</remarks>
    Private Sub lblX_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lblX.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Mouse X textbox entry enter - txtX_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtX_MouseEnter</remarks>
    Private Sub txtX_MouseEnter(sender As System.Object, e As System.EventArgs) Handles txtX.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Mouse X:" & vbCrLf & "Enter the mouse X position.")
    End Sub

    ''' <summary>
    ''' Mouse X textbox entry leave - txtX_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtX_MouseLeave</remarks>
    Private Sub txtX_MouseLeave(sender As System.Object, e As System.EventArgs) Handles txtX.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Mouse Y textbox entry enter - txtY_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtY_MouseEnter</remarks>
    Private Sub txtY_MouseEnter(sender As System.Object, e As System.EventArgs) Handles txtY.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Mouse Y:" & vbCrLf & "Enter the mouse Y position.")
    End Sub

    ''' <summary>
    ''' Mouse Y textbox entry leave - txtY_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtY_MouseLeave</remarks>
    Private Sub txtY_MouseLeave(sender As System.Object, e As System.EventArgs) Handles txtY.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Left click - radLeft_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>radLeft_MouseEnter</remarks>
    Private Sub radLeft_MouseEnter(sender As System.Object, e As System.EventArgs) Handles radLeft.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Left click:" & vbCrLf & "Select to perform a left mouse click.")
    End Sub

    ''' <summary>
    ''' Left click - radLeft_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>radLeft_MouseLeave</remarks>
    Private Sub radLeft_MouseLeave(sender As System.Object, e As System.EventArgs) Handles radLeft.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Right click - radRight_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>radRight_MouseEnter</remarks>
    Private Sub radRight_MouseEnter(sender As System.Object, e As System.EventArgs) Handles radRight.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Right click:" & vbCrLf & "Select to perform a right mouse click.")
    End Sub

    ''' <summary>
    ''' Right click - radRight_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>radRight_MouseLeave</remarks>
    Private Sub radRight_MouseLeave(sender As System.Object, e As System.EventArgs) Handles radRight.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Middle click - radMiddle_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>radMiddle_MouseEnter</remarks>
    Private Sub radMiddle_MouseEnter(sender As System.Object, e As System.EventArgs) Handles radMiddle.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Middle click:" & vbCrLf & "Select to perform a middle mouse click.")
    End Sub

    ''' <summary>
    ''' Middle click - radMiddle_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>radMiddle_MouseLeave</remarks>
    Private Sub radMiddle_MouseLeave(sender As System.Object, e As System.EventArgs) Handles radMiddle.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Run count - lblSavetovars_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblSavetovars_MouseEnter</remarks>
    Private Sub lblSavetovars_MouseEnter(sender As System.Object, e As System.EventArgs) Handles lblSavetovars.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Run count:" & vbCrLf & "The amount of clicks to run." & vbCrLf & "A run count greater than one requires a delay value.")
    End Sub

    ''' <summary>
    ''' Run count - lblSavetovars_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblSavetovars_MouseLeave</remarks>
    Private Sub lblSavetovars_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lblSavetovars.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Run count - txtRunCount_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtRunCount_MouseEnter</remarks>
    Private Sub txtRunCount_MouseEnter(sender As System.Object, e As System.EventArgs) Handles txtRunCount.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Run count:" & vbCrLf & "Enter the amount of clicks to run." & vbCrLf & "A run count greater than one requires a delay value.")
    End Sub

    ''' <summary>
    ''' Run count - txtRunCount_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtRunCount_MouseLeave</remarks>
    Private Sub txtRunCount_MouseLeave(sender As System.Object, e As System.EventArgs) Handles txtRunCount.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Delay in ms - lblDelay_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblDelay_MouseEnter</remarks>
    Private Sub lblDelay_MouseEnter(sender As System.Object, e As System.EventArgs) Handles lblDelay.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Delay between run (ms):" & vbCrLf & "The delay between clicks in milliseconds.")
    End Sub

    ''' <summary>
    ''' Delay in ms - lblDelay_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblDelay_MouseLeave</remarks>
    Private Sub lblDelay_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lblDelay.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Delay in ms - txtDelay_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtDelay_MouseEnter</remarks>
    Private Sub txtDelay_MouseEnter(sender As System.Object, e As System.EventArgs) Handles txtDelay.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Delay between run (ms):" & vbCrLf & "Enter the delay between clicks in milliseconds." & vbCrLf & "Valid for run counts greater than 1.")
    End Sub

    ''' <summary>
    ''' Delay in ms - txtDelay_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtDelay_MouseLeave</remarks>
    Private Sub txtDelay_MouseLeave(sender As System.Object, e As System.EventArgs) Handles txtDelay.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Lock mouse - chkLock_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>chkLock_MouseEnter</remarks>
    Private Sub chkLock_MouseEnter(sender As System.Object, e As System.EventArgs) Handles chkLock.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Lock the mouse:" & vbCrLf & "Move the mouse to the X and Y pos for each click run." & vbCrLf & "Valid for run counts greater than 1.")
    End Sub

    ''' <summary>
    ''' Lock mouse - chkLock_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>chkLock_MouseLeave</remarks>
    Private Sub chkLock_MouseLeave(sender As System.Object, e As System.EventArgs) Handles chkLock.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Debug output - chkDebug_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>chkDebug_MouseEnter</remarks>
    Private Sub chkDebug_MouseEnter(sender As System.Object, e As System.EventArgs) Handles chkDebug.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Show debug output:" & vbCrLf & "Enable verbose MMM internal event log output for this action.")
    End Sub

    ''' <summary>
    ''' Debug output - chkDebug_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>chkDebug_MouseLeave</remarks>
    Private Sub chkDebug_MouseLeave(sender As System.Object, e As System.EventArgs) Handles chkDebug.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Mouse click info - pbInfo_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>pbInfo_MouseEnter</remarks>
    Private Sub pbInfo_MouseEnter(sender As System.Object, e As System.EventArgs) Handles pbInfo.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        SetText_rtxtOutput("Info:" & vbCrLf & "Launch detailed information on the MOUSE CLICK action at https://www.cybetor.com/conditions.html#mouseclick")
    End Sub

    ''' <summary>
    ''' Mouse click info - pbInfo_MouseLeave 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>pbInfo_MouseLeave</remarks>
    Private Sub pbInfo_MouseLeave(sender As System.Object, e As System.EventArgs) Handles pbInfo.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Mouse Y pos - lblY_MouseEnter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblY_MouseEnter</remarks>
    Private Sub lblY_MouseEnter(sender As System.Object, e As System.EventArgs) Handles lblY.MouseEnter
        TimerMouse.Stop()
        'output in the textbox if required
        Call SetText_rtxtOutput("Mouse Y:" & vbCrLf & "Capture mouse X and Y position.")
    End Sub

    ''' <summary>
    ''' Mouse Y pos - lblY_MouseLeave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblY_MouseLeave</remarks>
    Private Sub lblY_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lblY.MouseLeave
        TimerMouse.Start()
        Call doOutput()
    End Sub


    ''' <summary>
    ''' OK button click - OK_Button_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>OK_Button_Click</remarks>
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' Close form
        DialogResult = System.Windows.Forms.DialogResult.OK
        ' Setting DialogResult lets a ShowDialog caller tell OK from Cancel, and strMouseClick
        ' still holds the summary built last.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel button click - Cancel_Button_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Cancel_Button_Click</remarks>
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        ' close form
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Info - pbInfo_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>pbInfo_Click</remarks>
    Private Sub pbInfo_Click(sender As System.Object, e As System.EventArgs) Handles pbInfo.Click
        ' Process.Start with a URL hands it to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("https://www.cybetor.com/conditions.html#mouseclick")
    End Sub

    ''' <summary>
    ''' Mouse X Y capture - pbPixelLocation_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>pbPixelLocation_Click</remarks>
    Private Sub pbPixelLocation_Click(sender As System.Object, e As System.EventArgs) Handles pbPixelLocation.Click
        ' The icon, both labels and the capture routine share one path, so changes to capture
        ' belong in docapture.
        Call docapture()
    End Sub

    ''' <summary>
    ''' Left clicl - radLeft_CheckedChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>radLeft_CheckedChanged</remarks>
    Private Sub radLeft_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radLeft.Click
        ' Wired to Click, not CheckedChanged, so the summary refreshes only on user clicks.
        ' Setting Checked in code leaves it stale until the next refresh.
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Right click - radRight_CheckedChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>radRight_CheckedChanged</remarks>
    Private Sub radRight_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radRight.Click
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Middle click - radMiddle_CheckedChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>radMiddle_CheckedChanged</remarks>
    Private Sub radMiddle_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radMiddle.Click
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Lock mouse - chkLock_CheckedChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>chkLock_CheckedChanged</remarks>
    Private Sub chkLock_CheckedChanged(sender As Object, e As EventArgs) Handles chkLock.Click
        ' Also wired to Click only, as with the radio buttons.
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Debug output - chkDebug_CheckedChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>chkDebug_CheckedChanged</remarks>
    Private Sub chkDebug_CheckedChanged(sender As Object, e As EventArgs) Handles chkDebug.Click
        ' Also wired to Click only, so only a user click refreshes the summary here.
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Run count - txtRunCount_TextChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtRunCount_TextChanged</remarks>
    Private Sub txtRunCount_TextChanged(sender As Object, e As EventArgs) Handles txtRunCount.TextChanged
        ' The delay box is enabled by the first run count change. Nothing here disables it again,
        ' so from then on doOutput always adds the times and delay part.
        If txtDelay.Enabled = False Then
            txtDelay.Enabled = True
        End If
        ' The text is kept as typed, with no numeric check, and an empty box counts as 1 in the
        ' summary.
        strTimes = txtRunCount.Text
        If strTimes = "" Then
            strTimes = 1
        End If
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Delay in ms - txtDelay_TextChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtDelay_TextChanged</remarks>
    Private Sub txtDelay_TextChanged(sender As Object, e As EventArgs) Handles txtDelay.TextChanged
        ' Kept as typed, with an empty box counting as 0 ms.
        strDelay = txtDelay.Text
        If strDelay = "" Then
            strDelay = 0
        End If
        Call doOutput()
    End Sub

    ''' <summary>
    ''' Run now - pbRun_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>pbRun_Click</remarks>
    Private Sub pbRun_Click(sender As Object, e As EventArgs) Handles pbRun.Click
        ' strMouseClick is used as it stands. Unless a capture or a click in a coordinate box
        ' froze the position, its X and Y come from the last tick before the pointer reached this
        ' icon and stopped the timer.
        Dim strAction As String = "X " & strDelim & "RUN ACTION" & strDelim & "MOUSE CLICK" & strDelim & strMouseClick
        Call Main.RunMacroAction(strAction, False)
    End Sub

    ''' <summary>
    ''' Mouse X Y capture - lblX_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblX_Click</remarks>
    Private Sub lblX_Click(sender As Object, e As EventArgs) Handles lblX.Click
        ' Clicking the X label starts the same capture as the location icon.
        Call docapture()
    End Sub

    ''' <summary>
    ''' Mouse X Y capture - lblY_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>lblY_Click</remarks>
    Private Sub lblY_Click(sender As Object, e As EventArgs) Handles lblY.Click
        ' Clicking the Y label starts the same capture as the location icon.
        Call docapture()
    End Sub

    ''' <summary>
    ''' Mouse X Y capture - txtX_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtX_Click</remarks>
    Private Sub txtX_Click(sender As Object, e As EventArgs) Handles txtX.Click
        'stop the mouse timer
        TimerMouse.Stop()
        'stop the image flash
        pbPixelLocation.Image = My.Resources.pixel_location_start
        'stop the image timer
        TimerImage.Stop()
        'stop the mouse recording
        boolStopMouseRecord = True
    End Sub

    ''' <summary>
    ''' Mouse X Y capture - txtY_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtY_Click</remarks>
    Private Sub txtY_Click(sender As Object, e As EventArgs) Handles txtY.Click
        'stop the mouse timer
        TimerMouse.Stop()
        'stop the image flash
        pbPixelLocation.Image = My.Resources.pixel_location_start
        'stop the image timer
        TimerImage.Stop()
        'stop the mouse recording
        boolStopMouseRecord = True
    End Sub

    ''' <summary>
    ''' Mouse X textbox edit - txtX_TextChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtX_TextChanged</remarks>
    Private Sub txtX_TextChanged(sender As Object, e As EventArgs) Handles txtX.TextChanged
        ' Typed values count only after live recording is stopped. While it runs, the timer sets
        ' strXOut itself and overwrites the box every 50 ms.
        If boolStopMouseRecord = True Then
            strXOut = txtX.Text
            Call doOutput()
        End If
    End Sub

    ''' <summary>
    ''' Mouse Y textbox edit - txtY_TextChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>txtY_TextChanged</remarks>
    Private Sub txtY_TextChanged(sender As Object, e As EventArgs) Handles txtY.TextChanged
        ' Same rule as txtX_TextChanged: typed Y counts only once live recording is stopped.
        If boolStopMouseRecord = True Then
            strYOut = txtY.Text
            Call doOutput()
        End If
    End Sub


End Class
