' Builds a DRAW command string from the dialog's controls, shows it in rtxtOutput, lets the user
' test it, and hands it to EditAddConditional. Most control changes start TimerOutput. Each tick
' rebuilds the text with getOutput and writes it through the thread-checking setters. Clicking the
' output box stops the timer, so hand edits there are kept. Location picking runs through
' doLocation and getLocation, which fill shared fields that the tick reads to follow the mouse and
' launch preview draws while modal message boxes are open. Closing only hides the form, so the
' entered values stay on the same instance between uses.
Imports System.ComponentModel
Imports System.Threading

Public Class DrawDialog
    ''' <summary>
    ''' Matches the one-string signature of SetText_Output and SetText_txtLocation, so each can hand
    ''' itself to Me.Invoke when called off the UI thread.
    ''' </summary>
    Delegate Sub settextcallback(ByVal [text] As String)

    Private Sub DrawDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = ConvertBitmapToIcon(My.Resources.draw)
        Dim r As Long = SetTopMostWindow(Me.Handle, True)
        ' With no thickness shown, the first item is selected and the text forced to "1".
        ' Thickness is read from cmbThickness.Text into COLOR [color thickness], so black at 1
        ' gives "COLOR [Black 1]".
        If cmbThickness.Text = "" Then
            cmbThickness.SelectedItem = cmbThickness.Items(0)
            cmbThickness.Text = "1"
        End If
    End Sub
    ''' <summary>
    ''' Cancelling the close and hiding keeps this instance and all its control values alive, so
    ''' Close in the Add handlers hides the form rather than disposing it.
    ''' </summary>
    Private Sub DrawDialog_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Dim r As Long = SetTopMostWindow(Me.Handle, False)
        e.Cancel = True
        Me.Hide()
    End Sub
#Region "CONTEXT MENU OUTPUT"
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        Try
            ' With no selection the whole output text is copied; otherwise only the selected part
            ' is copied.
            If rtxtOutput.SelectedText = "" Then
                My.Computer.Clipboard.SetText(rtxtOutput.Text)
            Else
                My.Computer.Clipboard.SetText(rtxtOutput.SelectedText)
            End If
        Catch ex As Exception
            'the new Clipboard class is throwing a random error every once in a while - even though it copies 
            'the strange part is the text is copied to the clipboard - so, just ingore the error
        End Try
    End Sub
    Private Sub TestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestToolStripMenuItem.Click
        ' The output text is passed through Condition_ConvertVariables with an empty second
        ' argument, and the result is drawn on a new thread so the dialog keeps handling input
        ' while it runs. SetApartmentState must be called before Start, which is why it sits
        ' between construction and Start.
        Dim DoString As String = Main.Condition_ConvertVariables(rtxtOutput.Text, "")
        Dim th As Thread = New Thread(Sub() Main.Condition_RUN_Draw(DoString)) : th.SetApartmentState(ApartmentState.STA) : th.Start()
    End Sub
    Private Sub ClearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearToolStripMenuItem.Click
        doCls()
    End Sub
    Private Sub AddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToolStripMenuItem.Click
        ' The current output is stored in strDrawString and copied into EditAddConditional's value
        ' box. Me.Close is then turned into a hide by the Closing handler.
        strDrawString = rtxtOutput.Text
        EditAddConditional.txtcmb4Value.Text = strDrawString
        Me.Close()
    End Sub
#End Region
#Region "TOP TOOLBAR BUTTONS"
    Private Sub ToolStripButtonAdd_Click(sender As Object, e As EventArgs) Handles ToolStripButtonAdd.Click
        ' Same transfer as the context menu Add: output text to strDrawString and
        ' EditAddConditional, then hide through Close.
        strDrawString = rtxtOutput.Text
        EditAddConditional.txtcmb4Value.Text = strDrawString
        Me.Close()
    End Sub
    Private Sub HowToUseThisFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HowToUseThisFormToolStripMenuItem.Click
        Dim strHelp As String =
        "Draw Action" & vbCrLf & vbCrLf &
        "DRAW creates temporary drawings on the screen." & vbCrLf & vbCrLf &
        "1. Select the TYPE of drawing to create." & vbCrLf & vbCrLf &
        "2. Set the location of the drawing by clicking on the 'location image' or enter the location manually." & vbCrLf & vbCrLf &
        "3. If your drawing is TEXT set the font by clicking on the 'font image' or enter the font manually." & vbCrLf & vbCrLf &
        "4. Set the color by clicking on the 'color image' and the thickness of the lines.  1 is the thinnest." & vbCrLf & vbCrLf &
        "5. If your drawing is a CIRCLE or a RECTANGLE choose to FILL the drawing with color." & vbCrLf & vbCrLf &
        "6. If your drawing is a PICTURE set the picture file by clicking on the 'picture image' or enter the file location manually." & vbCrLf & vbCrLf &
        "7. If your drawing is TEXT set the STRING to display." & vbCrLf & vbCrLf &
        "8. Set the TIME DISPLAY value.  A value of 0 will not hold the graphic for a refresh period." & vbCrLf & vbCrLf &
        "9. Set the TIME REFRESH value.  The refresh value indicates how often to refresh the drawing during the DISPLAY period." & vbCrLf & vbCrLf &
        "10. Set the WAIT value.  A value of YES will wait for the DISPLAY time before continuing the macro." & vbCrLf & vbCrLf &
        "11. TEST the drawing with the TEST beaker button and ADD to the macro list with the ADD button."
        MsgBox(strHelp, MsgBoxStyle.Information, "DRAW - Info")
    End Sub
    Private Sub DRAWActionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DRAWActionToolStripMenuItem.Click
        Process.Start("http://www.macrohelp.example/conditions.html#draw")
    End Sub
    Private Sub ToolStripButtonTest_Click(sender As Object, e As EventArgs) Handles ToolStripButtonTest.Click
        ' Same conversion and STA thread launch as the context menu Test, so both routes draw
        ' exactly what the output box holds.
        Dim DoString As String = Main.Condition_ConvertVariables(rtxtOutput.Text, "")
        Dim th As Thread = New Thread(Sub() Main.Condition_RUN_Draw(DoString)) : th.SetApartmentState(ApartmentState.STA) : th.Start()
    End Sub
    Private Sub ToolStripButtoncls_Click(sender As Object, e As EventArgs) Handles ToolStripButtoncls.Click
        doCls()
    End Sub
    Private Sub ToolStripButtonCancel_Click(sender As Object, e As EventArgs) Handles ToolStripButtonCancel.Click
        ' Hides without copying anything to EditAddConditional; the typed values stay for the next
        ' time the form is shown.
        Dim r As Long = SetTopMostWindow(Me.Handle, False)
        Me.Hide()
    End Sub
#End Region
#Region "PIC CLICKS"
    Private Sub picLocation_Click(sender As Object, e As EventArgs) Handles picLocation.Click
        ' getLocation passes False to SetTopMostWindow before showing its prompts, so True is
        ' passed again here once picking is finished.
        doLocation()
        Dim r As Long
        r = SetTopMostWindow(Me.Handle, True)
    End Sub
    ''' <summary>
    ''' Side output of setFont: it holds the color chosen in the same font dialog and is read by
    ''' picFontColor_Click right after setFont returns.
    ''' </summary>
    Private strColor As String = "" 'used to pass the color from the font selection - to be added from clicking in the font list
    Private Sub picFontColor_Click(sender As Object, e As EventArgs) Handles picFontColor.Click
        Dim r As String = setFont()
        ' setFont returns "" when the dialog is cancelled, so both text boxes keep their previous
        ' values in that case.
        If r <> "" Then
            txtFont.Text = r
            txtColor.Text = strColor
        End If
    End Sub
    Private Sub pbColor_Click(sender As Object, e As EventArgs) Handles pbColor.Click
        Dim r As String = getColor()
        If r <> "" Then txtColor.Text = r
    End Sub
    Private Sub picPic_Click(sender As Object, e As EventArgs) Handles picPic.Click
        ' Cancelling the file dialog leaves the earlier picture path untouched.
        If ofdPicture.ShowDialog() = DialogResult.Cancel Then Exit Sub
        txtPicture.Text = ofdPicture.FileName
    End Sub
#End Region
#Region "CONTROL CLICKS - HANDLES"
    Private Sub rtxtOutput_Click(sender As Object, e As EventArgs) Handles rtxtOutput.Click
        ' Stops the refresh so the next tick does not overwrite what the user types into the
        ' output box. Any later change to another wired control restarts the timer and rebuilds
        ' the text.
        TimerOutput.Stop()
    End Sub
    Private Sub cmbThickness_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbThickness.SelectedIndexChanged
        ' getOutput reads cmbThickness.Text, not the selection, so the selected item's display
        ' text is copied into Text to keep the two equal.
        TimerOutput.Start()
        If cmbThickness.SelectedIndex >= 0 Then cmbThickness.Text = cmbThickness.GetItemText(cmbThickness.SelectedItem)
    End Sub
    Private Sub radText_CheckedChanged(sender As Object, e As EventArgs) Handles radText.CheckedChanged
        ' Radio buttons in a group raise CheckedChanged both when checked and when unchecked; each
        ' handler restarts the timer but only the newly checked one changes which group boxes
        ' show.
        TimerOutput.Start()
        If radText.Checked = True Then
            ' TEXT uses location, font, color, string, time and wait; fill and picture are hidden,
            ' matching the fields getOutput joins for TEXT.
            gbLocation.Visible = True
            gbFont.Visible = True
            gbColor.Visible = True
            gbString.Visible = True
            gbTime.Visible = True
            gbWait.Visible = True
            gbFill.Visible = False
            gbPicture.Visible = False
        Else
        End If
    End Sub
    Private Sub radCircle_CheckedChanged(sender As Object, e As EventArgs) Handles radCircle.CheckedChanged
        TimerOutput.Start()
        If radCircle.Checked = True Then
            ' CIRCLE shows fill along with location, color, time and wait, since getOutput adds
            ' FILL for circles.
            gbLocation.Visible = True
            gbFont.Visible = False
            gbColor.Visible = True
            gbString.Visible = False
            gbTime.Visible = True
            gbWait.Visible = True
            gbFill.Visible = True
            gbPicture.Visible = False
        Else
        End If
    End Sub
    Private Sub radLine_CheckedChanged(sender As Object, e As EventArgs) Handles radLine.CheckedChanged
        TimerOutput.Start()
        If radLine.Checked = True Then
            ' LINE shows only location, color, time and wait, the fields its output line carries.
            gbLocation.Visible = True
            gbFont.Visible = False
            gbColor.Visible = True
            gbString.Visible = False
            gbTime.Visible = True
            gbWait.Visible = True
            gbFill.Visible = False
            gbPicture.Visible = False
        Else
        End If
    End Sub
    Private Sub radLines_CheckedChanged(sender As Object, e As EventArgs) Handles radLines.CheckedChanged
        TimerOutput.Start()
        If radLines.Checked = True Then
            ' LINES shows the same groups as LINE; only the location label differs in the output,
            ' POINTS instead of AT LOCATION.
            gbLocation.Visible = True
            gbFont.Visible = False
            gbColor.Visible = True
            gbString.Visible = False
            gbTime.Visible = True
            gbWait.Visible = True
            gbFill.Visible = False
            gbPicture.Visible = False
        Else
        End If
    End Sub
    Private Sub radPicture_CheckedChanged(sender As Object, e As EventArgs) Handles radPicture.CheckedChanged
        TimerOutput.Start()
        If radPicture.Checked = True Then
            ' PICTURE hides color and shows the picture file, since its output has FILE in place
            ' of COLOR.
            gbLocation.Visible = True
            gbFont.Visible = False
            gbColor.Visible = False
            gbString.Visible = False
            gbTime.Visible = True
            gbWait.Visible = True
            gbFill.Visible = False
            gbPicture.Visible = True
        Else
        End If
    End Sub
    Private Sub radRectangle_CheckedChanged(sender As Object, e As EventArgs) Handles radRectangle.CheckedChanged
        TimerOutput.Start()
        If radRectangle.Checked = True Then
            ' RECTANGLE shows the same groups as CIRCLE, including fill.
            gbLocation.Visible = True
            gbFont.Visible = False
            gbColor.Visible = True
            gbString.Visible = False
            gbTime.Visible = True
            gbWait.Visible = True
            gbFill.Visible = True
            gbPicture.Visible = False
        Else
        End If
    End Sub
    Private Sub txtLocation_TextChanged(sender As Object, e As EventArgs) Handles txtLocation.TextChanged
        TimerOutput.Start()
    End Sub
    Private Sub txtFont_TextChanged(sender As Object, e As EventArgs) Handles txtFont.TextChanged
        TimerOutput.Start()
    End Sub
    Private Sub txtColor_TextChanged(sender As Object, e As EventArgs) Handles txtColor.TextChanged
        TimerOutput.Start()
    End Sub
    Private Sub radFillYes_CheckedChanged(sender As Object, e As EventArgs) Handles radFillYes.CheckedChanged
        TimerOutput.Start()
    End Sub
    Private Sub txtPicture_TextChanged(sender As Object, e As EventArgs) Handles txtPicture.TextChanged
        TimerOutput.Start()
    End Sub
    Private Sub rtxtString_TextChanged(sender As Object, e As EventArgs)
        TimerOutput.Start()
    End Sub
    Private Sub txtDisplay_TextChanged(sender As Object, e As EventArgs) Handles txtDisplay.TextChanged
        TimerOutput.Start()
    End Sub
    Private Sub txtRefresh_TextChanged(sender As Object, e As EventArgs) Handles txtRefresh.TextChanged
        TimerOutput.Start()
    End Sub
    Private Sub radWaitYes_CheckedChanged(sender As Object, e As EventArgs) Handles radWaitYes.CheckedChanged
        TimerOutput.Start()
    End Sub
    Private Sub radWaitNo_CheckedChanged(sender As Object, e As EventArgs) Handles radWaitNo.CheckedChanged
        TimerOutput.Start()
    End Sub
    Private Sub radFillNo_CheckedChanged(sender As Object, e As EventArgs) Handles radFillNo.CheckedChanged
        TimerOutput.Start()
    End Sub
#End Region
#Region "TIMER"
    ''' <summary>
    ''' True only while getLocation waits on a prompt; it lets each tick follow the mouse.
    ''' </summary>
    Private boolLocationTimer As Boolean
    ''' <summary>
    ''' 2 makes the tick copy the cursor point into txtLocation; 4 makes it build and preview a line
    ''' from the fixed points to the cursor.
    ''' </summary>
    Private intLocationValue As Integer
    ''' <summary>
    ''' Drawing type (LINE or LINES) used as the first field of the preview string.
    ''' </summary>
    Private strLocationValue As String
    ''' <summary>
    ''' Points already fixed by the user; the cursor point is appended to this on each tick, so the
    ''' fixed part is not rebuilt from txtLocation.
    ''' </summary>
    Private strLocationTimerTemp As String
    ''' <summary>
    ''' Ticks since the last preview draw; reset to 0 by getLocation and after each launched
    ''' preview.
    ''' </summary>
    Private intLocationCount As Integer
    ''' <summary>
    ''' Set when a LINES point is accepted so the next tick draws a preview at once instead of
    ''' waiting for the counter.
    ''' </summary>
    Private boolLocationLinesAdd As Boolean
    ''' <summary>
    ''' Runs on the form's thread. Each tick first refreshes the output box, then, only while
    ''' location picking is active, tracks the cursor.
    ''' </summary>
    Private Sub TimerOutput_Tick(sender As Object, e As EventArgs) Handles TimerOutput.Tick
        'set what is in the output txt
        SetText_Output(getOutput())
        'check if setting the location values against the mouse location
        Dim startValue As String
        Dim endValue As String
        Dim locationValue As String
        Dim resolutionValue As String
        Dim colorValue As String
        Dim stringValue As String
        Dim fontValue As String
        Dim timeValue As String
        Dim fillValue As String
        If boolLocationTimer = True Then
            ' Single point mode: the interval drops to 50 ms and txtLocation follows the cursor,
            ' e.g. "640 360".
            If intLocationValue = 2 Then
                TimerOutput.Interval = 50
                SetText_txtLocation(CStr(Cursor.Position.X) & " " & CStr(Cursor.Position.Y))
            ElseIf intLocationValue = 4 Then
                ' End point mode ticks every 150 ms. The preview uses TIME [0 0] and WAIT NO, so
                ' each preview is a momentary draw and the tick does not wait on it.
                TimerOutput.Interval = 150
                startValue = strLocationValue
                colorValue = "COLOR [" & txtColor.Text & " " & cmbThickness.Text & "]"
                stringValue = "STRING [" & rtxtString.Text & "]"
                fontValue = "FONT [" & txtFont.Text & "]"
                timeValue = "TIME [0 0]"
                resolutionValue = "WAIT NO"
                Dim fillValue0 As String
                Dim strSeperator As String = "::"
                If radFillYes.Checked = True Then
                    fillValue0 = "FILL [YES]"
                Else
                    fillValue0 = "FILL [NO]"
                End If
                ' For LINE the fixed start and the cursor give four numbers, e.g. start "100 200"
                ' and cursor 300,400 give AT LOCATION [100 200 300 400].
                If strLocationValue = "LINE" Then
                    endValue = strLocationTimerTemp & " " & CStr(Cursor.Position.X) & " " & CStr(Cursor.Position.Y)
                    locationValue = "AT LOCATION [" & endValue & "]"
                    Dim draw100 As String = startValue & strSeperator & locationValue & strSeperator & _
                                      colorValue & strSeperator & timeValue & strSeperator & resolutionValue
                    SetText_txtLocation(endValue)
                    ' Throttles previews. The counter goes 1 to 11 between draws, so after the
                    ' first one a preview thread starts every 11th tick, about 1.65 s at 150 ms.
                    If intLocationCount > 10 Then
                        Dim t100 As Thread = New Thread(Sub() Main.Condition_RUN_Draw(draw100)) : t100.SetApartmentState(ApartmentState.STA) : t100.Start()
                        intLocationCount = 0
                    End If
                    intLocationCount += 1
                ElseIf strLocationValue = "LINES" Then
                    ' For LINES the cursor is added as one more comma-separated point, e.g. "100
                    ' 200, 300 400" plus cursor 500,600 gives POINTS [100 200, 300 400, 500 600].
                    endValue = strLocationTimerTemp & ", " & CStr(Cursor.Position.X) & " " & CStr(Cursor.Position.Y)
                    locationValue = "POINTS [" & endValue & "]"
                    Dim draw101 As String = startValue & strSeperator & locationValue & strSeperator & _
                                      colorValue & strSeperator & timeValue & strSeperator & resolutionValue
                    SetText_txtLocation(endValue)
                    ' A point was just accepted: draw at once, reset the counter and clear the
                    ' flag so this happens once per accepted point.
                    If boolLocationLinesAdd = True Then
                        Dim t101 As Thread = New Thread(Sub() Main.Condition_RUN_Draw(draw101)) : t101.SetApartmentState(ApartmentState.STA) : t101.Start()
                        intLocationCount = 0
                        boolLocationLinesAdd = False
                    End If
                    ' Between accepted points, LINES previews use the same 11-tick throttle as
                    ' LINE.
                    If intLocationCount > 10 Then
                        Dim t101 As Thread = New Thread(Sub() Main.Condition_RUN_Draw(draw101)) : t101.SetApartmentState(ApartmentState.STA) : t101.Start()
                        intLocationCount = 0
                    End If
                    intLocationCount += 1
                End If
            End If
        End If
    End Sub
    Private Sub SetText_Output(ByVal [text] As String)
        Try
            ' A call from another thread is re-sent through Me.Invoke, which blocks until the UI
            ' thread has run this same method with the same text.
            If Me.rtxtOutput.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_Output)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtOutput.Text = [text]
            End If
        Catch ex As Exception
            'can throw an error - just ignore it andit will be updated next
        End Try
    End Sub
    Private Sub SetText_txtLocation(ByVal [text] As String)
        Try
            ' Same pattern as SetText_Output, but the thread check uses rtxtOutput and the write
            ' goes to txtLocation.
            If Me.rtxtOutput.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_txtLocation)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.txtLocation.Text = [text]
            End If
        Catch ex As Exception
            'can throw an error - just ignore it andit will be updated next
        End Try
    End Sub
#End Region
#Region "GET OUTPUT - WRITE OUTPUT - CLS"
    ''' <summary>
    ''' Every field is built first from the controls. Then the checked type radio picks which fields
    ''' are joined with "::". With doCls defaults the result is "TEXT::AT LOCATION [0 100 200 300
    ''' 400]::COLOR [Black 1]::STRING [Text to display]::FONT [Arial, 20, Regular]::TIME [0
    ''' 50]::WAIT YES".
    ''' </summary>
    Private Function getOutput() As String
        ' Returned unchanged when no type radio is checked, so the output box is then set to
        ' Nothing.
        getOutput = Nothing
        Try
            Dim strCondition As String
            Dim strSeperator As String = "::"
            Dim locationValue As String
            Dim colorValue As String
            Dim stringValue As String
            Dim fontValue As String
            Dim timeValue As String
            Dim pictureValue As String
            Dim fillValue As String
            Dim resolutionValue As String
            ' Only LINES labels its coordinates POINTS; every other type uses AT LOCATION.
            If radLines.Checked = True Then
                locationValue = "POINTS [" & txtLocation.Text & "]"
            Else
                locationValue = "AT LOCATION [" & txtLocation.Text & "]"
            End If
            colorValue = "COLOR [" & txtColor.Text & " " & cmbThickness.Text & "]"
            stringValue = "STRING [" & rtxtString.Text & "]"
            fontValue = "FONT [" & txtFont.Text & "]"
            timeValue = "TIME [" & txtDisplay.Text & " " & txtRefresh.Text & "]"
            pictureValue = "FILE [" & txtPicture.Text & "]"
            If radFillYes.Checked = True Then
                fillValue = "FILL [YES]"
            Else
                fillValue = "FILL [NO]"
            End If
            If radWaitYes.Checked = True Then
                resolutionValue = "WAIT YES"
            Else
                resolutionValue = "WAIT NO"
            End If
            ' Each type joins its own subset in a fixed order: type, location, then color or file,
            ' then string and font or fill where used, then time and wait.
            If radText.Checked = True Then
                strCondition = "TEXT"
                getOutput = strCondition & strSeperator & locationValue & strSeperator & colorValue & strSeperator & stringValue & strSeperator & _
                fontValue & strSeperator & timeValue & strSeperator & resolutionValue
            ElseIf radLine.Checked = True Then
                strCondition = "LINE"
                getOutput = strCondition & strSeperator & locationValue & strSeperator & colorValue & strSeperator & _
                timeValue & strSeperator & resolutionValue
            ElseIf radLines.Checked = True Then
                strCondition = "LINES"
                getOutput = strCondition & strSeperator & locationValue & strSeperator & colorValue & strSeperator & _
                timeValue & strSeperator & resolutionValue
            ElseIf radRectangle.Checked = True Then
                strCondition = "RECTANGLE"
                getOutput = strCondition & strSeperator & locationValue & strSeperator & colorValue & strSeperator & fillValue & strSeperator & _
                timeValue & strSeperator & resolutionValue
            ElseIf radCircle.Checked = True Then
                strCondition = "CIRCLE"
                getOutput = strCondition & strSeperator & locationValue & strSeperator & colorValue & strSeperator & fillValue & strSeperator & _
                timeValue & strSeperator & resolutionValue
            ElseIf radPicture.Checked = True Then
                strCondition = "PICTURE"
                getOutput = strCondition & strSeperator & locationValue & strSeperator & pictureValue & strSeperator & _
                timeValue & strSeperator & resolutionValue
            End If
        Catch ex As Exception
            ' A failure while building is shown in the output box in place of the command.
            SetText_Output(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Resets every input to its default. Each assignment raises that control's change handler,
    ''' which restarts the timer so the output is rebuilt.
    ''' </summary>
    Private Sub doCls()
        radText.Checked = True
        txtLocation.Text = "0 100 200 300 400"
        txtFont.Text = "Arial, 20, Regular"
        txtColor.Text = "Black"
        cmbThickness.SelectedItem = cmbThickness.Items(0)
        cmbThickness.Text = "1"
        radFillNo.Checked = True
        txtPicture.Text = "D:\Path\to\file.jpg"
        rtxtString.Text = "Text to display"
        txtDisplay.Text = "0"
        txtRefresh.Text = "50"
        radWaitYes.Checked = True
    End Sub
#End Region
#Region "CONVERT DIALOG OUTPUTS"
    ''' <summary>
    ''' Returns "name, size, style" for txtFont and puts the dialog's color into strColor. Returns
    ''' "" if the dialog is cancelled.
    ''' </summary>
    Private Function setFont() As String
        setFont = ""
        Dim strStyle As String = "Regular"
        If Not FDDraw.ShowDialog() = DialogResult.Cancel Then
            setFont = FDDraw.Font.ToString
            ' Only one style word is kept, chosen in the order Bold, Italic, Strikeout, Underline,
            ' so a bold italic font gives "Bold".
            If FDDraw.Font.Bold = True Then
                strStyle = "Bold"
            ElseIf FDDraw.Font.Italic = True Then
                strStyle = "Italic"
            ElseIf FDDraw.Font.Strikeout = True Then
                strStyle = "Strikeout"
            ElseIf FDDraw.Font.Underline = True Then
                strStyle = "Underline"
            End If
            ' Color.ToString gives "Color [Name]"; dropping the first 7 characters and the last
            ' one leaves the name, e.g. "Color [Red]" becomes "Red".
            strColor = FDDraw.Color.ToString()
            strColor = strColor.Remove(0, 7)
            strColor = strColor.Remove(strColor.Count() - 1)
        End If
        ' Cancelled dialog: leave before parsing so an empty result is returned.
        If setFont = "" Then Exit Function
        setFont = StringFont(setFont)
        setFont = setFont.Replace("Name=", "")
        setFont = setFont.Replace("Size=", "")
        ' After StringFont and removal of the "Name=" and "Size=" labels, the first comma field is
        ' taken as the name and the second as the size. Int truncates it, so a size of 20.25
        ' becomes 20, giving e.g. "Arial, 20, Bold".
        Dim values() As String = Split(Trim(setFont), ",")
        setFont = values(0) & ", " & Int(values(1)) & ", " & strStyle
    End Function
    ''' <summary>
    ''' Uses the same FDDraw dialog as setFont but keeps only its color, trimmed from "Color [Blue]"
    ''' to "Blue"; returns "" on cancel.
    ''' </summary>
    Private Function getColor() As String
        getColor = ""
        If FDDraw.ShowDialog() = DialogResult.Cancel Then Exit Function
        getColor = FDDraw.Color.ToString
        getColor = getColor.Remove(0, 7)
        getColor = getColor.Remove(getColor.Count() - 1)
    End Function
#End Region
#Region "SET STARTING LOCATION - Used mouse click / keyboard enter to determine location"
    ''' <summary>
    ''' Picks how many numbers the checked type needs (2 for TEXT and PICTURE, 4 for LINE, RECTANGLE
    ''' and CIRCLE, 5 for LINES) and passes it with the type name to getLocation. Its result
    ''' replaces txtLocation.
    ''' </summary>
    Private Sub doLocation()
        Dim strCondition As String
        Dim strValues As String
        'check the condition and set the locations required (2 for a point - 4 for a start end rectangle points)
        If radText.Checked = True Then
            strCondition = "TEXT"
            strValues = 2
        ElseIf radLine.Checked = True Then
            strCondition = "LINE"
            strValues = 4
        ElseIf radLines.Checked = True Then
            strCondition = "LINES"
            ' 5 matches neither numeric branch in getLocation, so LINES reaches the branch that
            ' tests the type name.
            strValues = 5
        ElseIf radRectangle.Checked = True Then
            strCondition = "RECTANGLE"
            strValues = 4
        ElseIf radCircle.Checked = True Then
            strCondition = "CIRCLE"
            strValues = 4
        ElseIf radPicture.Checked = True Then
            strCondition = "PICTURE"
            strValues = 2
        End If
        txtLocation.Text = getLocation(strCondition, CInt(strValues))
        ' Ends mouse tracking in the tick after picking; getLocation also clears it on its normal
        ' path.
        boolLocationTimer = False
    End Sub
    ''' <summary>
    ''' Seeds the shared tracking fields, then collects points through modal prompts while the tick
    ''' follows the mouse. The cursor position is read when each prompt is dismissed, so pressing
    ''' Enter fixes the point under the mouse. Returns the space-separated coordinates, or "" after
    ''' an error.
    ''' </summary>
    Private Function getLocation(ByVal strType As String, ByVal intValues As Integer) As String
        getLocation = Nothing
        Dim strLocation As String
        Dim intStartX As Integer = 0
        Dim intStartY As Integer = 0
        Dim intEndX As Integer = 0
        Dim intEndY As Integer = 0
        ' SetTopMostWindow is passed False before the prompts appear, so they are not held under
        ' this form.
        Dim r As Long = SetTopMostWindow(Me.Handle, False)
        Try
            intLocationValue = intValues
            strLocationValue = strType
            ' Resetting the counter makes the first preview in end point mode wait the full
            ' throttle.
            intLocationCount = 0
            If intValues = "2" Then 'location only - START - TEXT - PICTURE
                boolLocationTimer = True
                MsgBox("Move the mouse to where you would like the " & strType.ToLower & " to be drawn." & vbCrLf & vbCrLf &
                   "Hit 'Enter' on the keyboard and the X and Y coord will be added.", _
                   MsgBoxStyle.OkOnly, "Select the Location for the " & strType.ToLower)
                ' Read after MsgBox returns, so this is where the mouse was when the prompt was
                ' closed.
                intStartX = Cursor.Position.X
                intStartY = Cursor.Position.Y
                strLocation = CStr(intStartX) & " " & CStr(intStartY)
            ElseIf intValues = 4 Then
                'location only - START-END - COL
                If strType = "LINE" Then
                    ' Start point first in single point mode, then the mode switches to 4 so the
                    ' tick previews the line toward the cursor while the end prompt is open.
                    intLocationValue = 2 'do the start location
                    boolLocationTimer = True
                    MsgBox("Move the mouse to where you would like the start of the " & strType.ToLower & " to be drawn." & vbCrLf & vbCrLf &
                       "Hit 'Enter' on the keyboard and the X and Y coord will be added.", _
                       MsgBoxStyle.OkOnly, "Select the START Location for the " & strType.ToLower)
                    intStartX = Cursor.Position.X
                    intStartY = Cursor.Position.Y
                    strLocation = CStr(intStartX) & " " & CStr(intStartY)
                    ' The fixed start is copied here for the tick to build on; it is not taken
                    ' from txtLocation, which the tick itself writes.
                    strLocationTimerTemp = strLocation 'used to set the txt location - so it does not keep updating the output
                    intLocationValue = 4 'set the end location
                    MsgBox("Move the mouse to where you would like the end of the " & strType.ToLower & " to be drawn." & vbCrLf & vbCrLf &
                       "Hit 'Enter' on the keyboard and the X and Y coord will be added.", _
                       MsgBoxStyle.OkOnly, "Select the END Location for the " & strType.ToLower)
                    intEndX = Cursor.Position.X
                    intEndY = Cursor.Position.Y
                    strLocation = CStr(intStartX) & " " & CStr(intStartY) & " " & CStr(intEndX) & " " & CStr(intEndY)
                ElseIf strType = "RECTANGLE" Then
                    intLocationValue = 2 'do the start location
                    boolLocationTimer = True
                    MsgBox("Move the mouse to where you would like the top left most point of the " & strType.ToLower & " to be drawn." & vbCrLf & vbCrLf &
                       "Hit 'Enter' on the keyboard and the X and Y coord will be added.", _
                       MsgBoxStyle.OkOnly, "Select the TOP LEFT Location for the " & strType.ToLower)
                    intStartX = Cursor.Position.X
                    intStartY = Cursor.Position.Y
                    strLocation = CStr(intStartX) & " " & CStr(intStartY)
                    ' Tracking stops before the size prompts, so txtLocation keeps the chosen
                    ' corner while width and height are typed.
                    boolLocationTimer = False
                    Dim strRX As String = InputBox("Enter a value for the rectangle width: ", "Rectangle - Width", "50")
                    ' Non-numeric or empty input, including a cancelled InputBox, becomes 50, and
                    ' a negative number also becomes 50. For example "abc" gives 50, "-5" gives 50
                    ' and "120" gives 120; CInt rounds decimals, so "12.7" gives 13.
                    If Not IsNumeric(strRX) Then
                        strRX = CStr(50)
                        intEndX = 50
                    Else
                        If CInt(strRX) < 0 Then strRX = "50"
                        intEndX = CInt(strRX)
                    End If
                    strLocation = CStr(intStartX) & " " & CStr(intStartY) & " " & CStr(intEndX)
                    Dim strRY As String = InputBox("Enter a value for the rectangle height: ", "Rectangle - height", "50")
                    ' Height follows the same rule as width; the final text is "x y width height",
                    ' e.g. "300 200 120 50".
                    If Not IsNumeric(strRY) Then
                        strRY = CStr(50)
                        intEndY = 50
                    Else
                        If CInt(strRY) < 0 Then strRY = "50"
                        intEndY = CInt(strRY)
                    End If
                    strLocation = CStr(intStartX) & " " & CStr(intStartY) & " " & CStr(intEndX) & " " & CStr(intEndY)
                ElseIf strType = "CIRCLE" Then
                    intLocationValue = 2 'do the start location
                    boolLocationTimer = True
                    MsgBox("Move the mouse to where you would like the top left most point of the " & strType.ToLower & " to be drawn." & vbCrLf & vbCrLf &
                       "Hit 'Enter' on the keyboard and the X and Y coord will be added.", _
                       MsgBoxStyle.OkOnly, "Select the TOP LEFT Location for the " & strType.ToLower)
                    intStartX = Cursor.Position.X
                    intStartY = Cursor.Position.Y
                    strLocation = CStr(intStartX) & " " & CStr(intStartY)
                    boolLocationTimer = False
                    ' A circle is set by the same corner, width and height as a rectangle, with
                    ' the same fallback to 50.
                    Dim strRX As String = InputBox("Enter a value for the rectangle width: ", "Circle - Width", "50")
                    If Not IsNumeric(strRX) Then
                        strRX = CStr(50) : intEndX = 50
                    Else
                        If CInt(strRX) < 0 Then strRX = "50"
                        intEndX = CInt(strRX)
                    End If
                    strLocation = CStr(intStartX) & " " & CStr(intStartY) & " " & CStr(intEndX)
                    Dim strRY As String = InputBox("Enter a value for the rectangle height: ", "Circle - height", "50")
                    If Not IsNumeric(strRY) Then
                        strRY = CStr(50) : intEndY = 50
                    Else
                        If CInt(strRY) < 0 Then strRY = "50"
                        intEndY = CInt(strRY)
                    End If
                    strLocation = CStr(intStartX) & " " & CStr(intStartY) & " " & CStr(intEndX) & " " & CStr(intEndY)
                End If
            ElseIf strType = "LINES" Then 'location options - multiple set of START-END - COL
                intLocationValue = 2 'do the start location
                boolLocationTimer = True
                MsgBox("Move the mouse to where you would like the start of the " & strType.ToLower & " to be drawn." & vbCrLf & vbCrLf &
                   "Hit 'Enter' on the keyboard and the X and Y coord will be added.", _
                   MsgBoxStyle.OkOnly, "Select the START Location for the " & strType.ToLower)
                intStartX = Cursor.Position.X
                intStartY = Cursor.Position.Y
                strLocation = CStr(intStartX) & " " & CStr(intStartY)
                strLocationTimerTemp = strLocation 'used to set the txt location - so it does not keep updating the output
                intLocationValue = 4 'set the end location
                Dim bReturn As Boolean = True
                Dim strReturn As String = strLocation
                Dim msgResult As MsgBoxResult
                ' Each OK adds the point under the mouse and sets the flag for an immediate
                ' preview. Cancel ends the loop without adding a point, so the result holds the
                ' start plus every accepted point.
                While bReturn = True
                    msgResult = MsgBox("Move the mouse to where you would like the next point of the " & strType.ToLower & " to be drawn." & vbCrLf & vbCrLf &
                                       "Hit 'Enter' on the keyboard and NEXT POINT will be added.  Hit 'Cancel' to stop adding points.", _
                                       MsgBoxStyle.OkCancel, "Select the END Location for the " & strType.ToLower)
                    If msgResult = MsgBoxResult.Ok Then
                        intEndX = Cursor.Position.X : intEndY = Cursor.Position.Y : boolLocationLinesAdd = True
                    Else
                        bReturn = False
                        Exit While
                    End If
                    ' Points are joined by ", " with a space inside each pair, e.g. "100 200, 300
                    ' 400".
                    strLocation = strLocation & ", " & CStr(intEndX) & " " & CStr(intEndY)
                    ' The tick's fixed base is updated so later previews include the new point.
                    strLocationTimerTemp = strLocation
                End While
                strLocationTimerTemp = strLocation
            End If
            ' Tracking stops on the normal path before the result is returned.
            boolLocationTimer = False
        Catch ex As Exception
            ' On any error the user is told and "" is returned, which doLocation then writes into
            ' txtLocation.
            MsgBox("There has been an error: " & ex.Message, MsgBoxStyle.Critical, "Failed to get location")
            getLocation = ""
            Exit Function
        End Try
        getLocation = strLocation
    End Function
#End Region
End Class
