' Part of the conditional-statement editor form: it fills the action list, writes text into
' controls from any thread, and turns the user's condition choices into a delimited statement. The
' IF, IF NOT, RUN ACTION and FOR radio handlers and the ELSE checkbox record the chosen parts in
' the form's shared str1text…str4value fields, or in their str…Etext/str…Evalue counterparts while
' boolElse is set. They also start TimerConditionalText, whose every tick rebuilds the statement
' from those fields and shows it in rtxtConditionalText. A second timer copies the cursor position
' into a text box while mouse capture is on, and stops itself when the capture flag is cleared.
Imports System.Threading
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Partial Public Class EditAddConditional
    Inherits System.Windows.Forms.Form

#Region "Cross thread text settings from form variables"
    ''' <summary>
    ''' Refills cmb_4 with the actions allowed for the current mode. In FOR mode the list depends on
    ''' cmb_3's current text: "LINE IN" offers RUN and DO, "FILE IN" and "FILE IN -R" offer only DO,
    ''' and any other text leaves the list empty. Outside FOR mode the full action set is added
    ''' regardless of cmb_3.
    ''' </summary>
    Private Sub ComboActionChoices(ByVal boolFor As Boolean)
        ' The list is cleared first so that switching modes replaces the items rather than
        ' appending to them.
        cmb_4.Items.Clear()
        If boolFor Then

            ' The comparison is upper-cased, so "line in" and "LINE IN" pick the same choices.
            Select Case cmb_3.Text.ToUpper
                Case Is = "LINE IN"
                    cmb_4.Items.Add("RUN")
                    cmb_4.Items.Add("DO")
                Case Is = "FILE IN"
                    cmb_4.Items.Add("DO")
                Case Is = "FILE IN -R"
                    cmb_4.Items.Add("DO")
                Case Else
            End Select
        Else
            ' The full action list is always added in this fixed order, so an item's position in
            ' cmb_4 depends on this sequence.
            cmb_4.Items.Add("ADD MACRO FROM FILE")
            cmb_4.Items.Add("ADD MACRO FROM URL")
            cmb_4.Items.Add("CLEAR")
            cmb_4.Items.Add("CONTINUE")

            cmb_4.Items.Add("COPY TO CLIPBOARD")
            cmb_4.Items.Add("DECRYPT FILE (AES)")
            cmb_4.Items.Add("DECRYPT FOLDER (AES)")

            cmb_4.Items.Add("DEBUG")
            cmb_4.Items.Add("DEFINE BOOLEAN VARIABLE")
            cmb_4.Items.Add("DEFINE DECIMAL VARIABLE")
            cmb_4.Items.Add("DEFINE INTEGER VARIABLE")
            cmb_4.Items.Add("DEFINE PIXEL RANGE VARIABLE")
            cmb_4.Items.Add("DEFINE STRING VARIABLE")

            cmb_4.Items.Add("DOWNLOAD FROM URI")
            cmb_4.Items.Add("DRAW")

            cmb_4.Items.Add("ENCRYPT FILE (AES)")
            cmb_4.Items.Add("ENCRYPT FOLDER (AES)")
            cmb_4.Items.Add("EXIT FOR")
            cmb_4.Items.Add("EXIT")

            cmb_4.Items.Add("FILE COPY")
            cmb_4.Items.Add("FILE CREATE")
            cmb_4.Items.Add("FILE DELETE")
            cmb_4.Items.Add("FILE HASH")
            cmb_4.Items.Add("FILE MOVE")

            cmb_4.Items.Add("GOTO MACRO LINE")

            cmb_4.Items.Add("INPUT BOX")
            cmb_4.Items.Add("INPUT FROM FILE")

            cmb_4.Items.Add("KEYPRESS")
            cmb_4.Items.Add("KEYPRESS FROM FILE")
            cmb_4.Items.Add("KILL PROCESS ID")
            cmb_4.Items.Add("KILL PROCESS NAME")

            cmb_4.Items.Add("LOAD MACRO")
            cmb_4.Items.Add("LOAD MACRO FROM URL")
            cmb_4.Items.Add("LOG OFF COMPUTER")

            cmb_4.Items.Add("MESSAGE PROMPT")
            cmb_4.Items.Add("MOUSE CLICK")
            cmb_4.Items.Add("MOUSE MOVEMENT")
            cmb_4.Items.Add("MOUSE TO IMAGE")
            cmb_4.Items.Add("MYSQL")

            cmb_4.Items.Add("NEXT FOR")

            cmb_4.Items.Add("OCR")
            cmb_4.Items.Add("OUTPUT TO FILE")

            cmb_4.Items.Add("PASTE FROM CLIPBOARD")
            cmb_4.Items.Add("PAUSE")
            cmb_4.Items.Add("PIXEL CAPTURE")
            cmb_4.Items.Add("PIXEL RANGE SAVE")
            cmb_4.Items.Add("PLAY SYSTEM SOUND")
            cmb_4.Items.Add("REMOTE")
            cmb_4.Items.Add("RESTART COMPUTER")
            cmb_4.Items.Add("RUN MACRO INLINE")
            cmb_4.Items.Add("RUN PROGRAM")
            cmb_4.Items.Add("RUN VIA CMD /C")
            cmb_4.Items.Add("RUN VIA CMD /K")

            cmb_4.Items.Add("SELECT WINDOW BY NAME")
            cmb_4.Items.Add("SELECT WINDOW BY PROCESS ID")
            cmb_4.Items.Add("SEND UDP PACKET STRING")
            cmb_4.Items.Add("SEND EMAIL")
            cmb_4.Items.Add("SET TITLE")
            cmb_4.Items.Add("SHUTDOWN COMPUTER")
            cmb_4.Items.Add("STOP")
            cmb_4.Items.Add("TEXT TO SPEECH")

            cmb_4.Items.Add("THEN")
            cmb_4.Items.Add("THEN - ELSE")


            cmb_4.Items.Add("WAIT HOURS")
            cmb_4.Items.Add("WAIT MILLISECONDS")
            cmb_4.Items.Add("WAIT MINUTES")
            cmb_4.Items.Add("WAIT SECONDS")
        End If
    End Sub
    ' This thread-safe method will set the text of the control
    Private Sub SetText_txtMousePos(ByVal [Text] As String)
        ' Determine if the calling thread is different than the control's thread.
        ' If TRUE, InvokeRequired = TRUE.
        Try
            ' When called off the UI thread, the method re-enters itself through Invoke so that
            ' the assignment below runs on the thread that owns the control. Any exception is
            ' swallowed, so a failed update just leaves the old text in place.
            If (Me.txtMousePos2.InvokeRequired) Then
                Dim d As New settextcallback(AddressOf SetText_txtMousePos)
                Me.Invoke(d, New Object() {[Text]})
            Else
                txtMousePos2.Text = [Text]
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same marshalling pattern as SetText_txtMousePos; TimerConditionalText_Tick calls this with
    ''' the finished statement text.
    ''' </summary>
    Private Sub SetText_rtxtConditionaltext(ByVal [Text] As String)
        ' Determine if the calling thread is different than the control's thread.
        ' If TRUE, InvokeRequired = TRUE.
        Try
            If (Me.rtxtConditionalText.InvokeRequired) Then
                Dim d As New settextcallback(AddressOf SetText_rtxtConditionaltext)
                Me.Invoke(d, New Object() {[Text]})
            Else
                rtxtConditionalText.Text = [Text]
            End If
        Catch ex As Exception
        End Try
    End Sub
    ' This thread-safe method will set the text of the control
    Private Sub SetText_txtcmb3Value(ByVal [Text] As String)
        ' Determine if the calling thread is different than the control's thread.
        ' If TRUE, InvokeRequired = TRUE.
        Try
            ' Same marshalling pattern, for the operator value box; exceptions are likewise
            ' discarded.
            If (Me.txtcmb3Value.InvokeRequired) Then
                Dim d As New settextcallback(AddressOf SetText_txtcmb3Value)
                Me.Invoke(d, New Object() {[Text]})
            Else
                txtcmb3Value.Text = [Text]
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' On each tick while boolConditional_MousePos is set, copies the live cursor position into one
    ''' of two boxes. Clearing that flag, as radRun_CheckedChanged does, makes the next tick stop
    ''' the timer.
    ''' </summary>
    Private Sub TimerMouseXYConditional_Tick(sender As System.Object, e As System.EventArgs) Handles TimerMouseXYConditional.Tick
        If boolConditional_MousePos Then
            If boolConditional_MouseMovement Then
                ' Action-side capture uses a bare "X-Y" form; for example, a cursor at (640, 480)
                ' becomes "640-480".
                Dim str As String = Cursor.Position.X & "-" & Cursor.Position.Y
                SetText_ObjectTEXT(str, txtcmb4Value, False)
            Else
                ' Condition-side capture uses Point.ToString, which gives the framework's
                ' "{X=640,Y=480}" form instead of the dash form above.
                SetText_txtMousePos(Cursor.Position.ToString)
            End If
        Else
            ' The interval is reset to 100 ms before stopping, so whatever interval was set
            ' elsewhere does not carry over to the next start.
            TimerMouseXYConditional.Interval = 100
            TimerMouseXYConditional.Stop()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the statement preview from the shared part fields on every tick. The parts are
    ''' joined with strDelim in the order list number, mode, object, object value, operator,
    ''' operator value, action, action value, and some parts are left out depending on the object
    ''' type and which action-value control is visible.
    ''' </summary>
    Private Sub TimerConditionalText_Tick(sender As System.Object, e As System.EventArgs) Handles TimerConditionalText.Tick
        ' In ELSE mode the main statement in strConditionStatement is left as it is, and an
        ' "ELSE"-prefixed second statement is built from the E fields and appended to it.
        If boolElse Then
            ' These object or operator types take an operator value, so str3Evalue is kept. In
            ' this ELSE list, OCR always keeps it, unlike the main branch below.
            If str2Etext = "FILE SIZE" Or str2Etext = "FOLDER SIZE" Or str2Etext = "FOLDER FILE COUNT" Or
                str3Etext = "FILE CONTAINS STRING" Or str3Etext = "FILES CONTAINS STRING" Or str3Etext = "FILES CONTAINS STRING -R" Or
                str2Etext = "FILE HASH" Or str2Etext = "NETWORK PACKET DETECTED" Or str2Etext = "RECEIVE UDP PACKET STRING" Or
                str2Etext = "STRING VARIABLE" Or str2Etext = "DECIMAL VARIABLE" Or str2Etext = "INTEGER VARIABLE" Or
                str2Etext = "TCP PORT NUMBER" Or str2Etext = "CLIPBOARD" Or str2Etext = "PIXEL VARIABLE" Or str2Etext = "OCR" Then
                ' An action value is appended only when one of the three action-value controls is
                ' showing; otherwise the statement ends at the action name.
                If txtcmb4Value.Visible Or cmb4_Processes.Visible Or lbl4Object.Visible Then
                    strElseConditionStatement = strDelim & "ELSE" & strDelim & intListNumber & strDelim & str1Etext & strDelim & str2Etext & strDelim & str2Evalue & strDelim & str3Etext & strDelim & str3Evalue & strDelim & str4Etext & strDelim & str4Evalue
                Else
                    strElseConditionStatement = strDelim & "ELSE" & strDelim & intListNumber & strDelim & str1Etext & strDelim & str2Etext & strDelim & str2Evalue & strDelim & str3Etext & strDelim & str3Evalue & strDelim & str4Etext
                End If
            Else
                If lbl4Object.Visible Or txtcmb4Value.Visible Or cmb4_Processes.Visible Then
                    ' RUN ACTION has no condition, so only the mode, action and action value
                    ' follow the list number.
                    If str1Etext.ToUpper = "RUN ACTION" Then
                        strElseConditionStatement = strDelim & "ELSE" & strDelim & intListNumber & strDelim & str1Etext & strDelim & str4Etext & strDelim & str4Evalue
                    Else
                        strElseConditionStatement = strDelim & "ELSE" & strDelim & intListNumber & strDelim & str1Etext & strDelim & str2Etext & strDelim & str2Evalue & strDelim & str3Etext & strDelim & str4Etext & strDelim & str4Evalue
                    End If
                Else
                    If str2value = "" And str3value = "" And str4value = "" And str1text <> "RUN ACTION" And boolElse = False Then
                        strElseConditionStatement = "1. Select a condition" & vbNewLine & "2. Select an object to evaluate" & vbNewLine & "3. Select the evaluation operator" & vbNewLine & "4. Select the action to perform"
                    Else
                        strElseConditionStatement = strDelim & "ELSE" & strDelim & intListNumber & strDelim & str1Etext & strDelim & str2Etext & strDelim & str2Evalue & strDelim & str3Etext & strDelim & str4Etext
                    End If
                End If
            End If
            ' The ELSE statement is concatenated directly after the main one with no separator
            ' between them, apart from the leading strDelim in strElseConditionStatement.
            SetText_rtxtConditionaltext(strConditionStatement & strElseConditionStatement)
        Else
            ' Worked example: with list number 3, IF, FILE SIZE, value "a.txt", operator ">",
            ' value "10", action STOP and no action-value control visible, the result is 3, IF,
            ' FILE SIZE, a.txt, >, 10, STOP joined by strDelim.
            If str2text = "FILE SIZE" Or str2text = "FOLDER SIZE" Or str2text = "FOLDER FILE COUNT" Or
                str3text = "FILE CONTAINS STRING" Or str3text = "FILES CONTAINS STRING" Or str3text = "FILES CONTAINS STRING -R" Or
                str2text = "FILE HASH" Or str2text = "NETWORK PACKET DETECTED" Or str2text = "RECEIVE UDP PACKET STRING" Or
                str2text = "STRING VARIABLE" Or str2text = "INTEGER VARIABLE" Or str2text = "DECIMAL VARIABLE" Or
                str2text = "TCP PORT NUMBER" Or str2text = "CLIPBOARD" Or str2text = "PIXEL VARIABLE" Then
                If txtcmb4Value.Visible Or cmb4_Processes.Visible Or lbl4Object.Visible Then
                    strConditionStatement = intListNumber & strDelim & str1text & strDelim & str2text & strDelim & str2value & strDelim & str3text & strDelim & str3value & strDelim & str4text & strDelim & str4value
                Else
                    strConditionStatement = intListNumber & strDelim & str1text & strDelim & str2text & strDelim & str2value & strDelim & str3text & strDelim & str3value & strDelim & str4text
                End If
            ElseIf str2text = "OCR" Then
                Select Case str3text.ToUpper
                    Case Is = "TRUE", "FALSE", "SUCCESSFUL", "UNSUCCESSFUL"
                        If txtcmb4Value.Visible Or cmb4_Processes.Visible Or lbl4Object.Visible Then
                            strConditionStatement = intListNumber & strDelim & str1text & strDelim & str2text & strDelim & str2value & strDelim & str3text & strDelim & str4text & strDelim & str4value
                        Else
                            strConditionStatement = intListNumber & strDelim & str1text & strDelim & str2text & strDelim & str2value & strDelim & str3text & strDelim & str4text
                        End If
                    Case Else
                        If txtcmb4Value.Visible Or cmb4_Processes.Visible Or lbl4Object.Visible Then
                            strConditionStatement = intListNumber & strDelim & str1text & strDelim & str2text & strDelim & str2value & strDelim & str3text & strDelim & str3value & strDelim & str4text & strDelim & str4value
                        Else
                            strConditionStatement = intListNumber & strDelim & str1text & strDelim & str2text & strDelim & str2value & strDelim & str3text & strDelim & str3value & strDelim & str4text
                        End If
                End Select
            Else
                ' Other object types omit the operator value, so the layout is number, mode,
                ' object, object value, operator, action, with the action value added when shown.
                If lbl4Object.Visible Or txtcmb4Value.Visible Or cmb4_Processes.Visible Then
                    If str1text.ToUpper = "RUN ACTION" Then
                        strConditionStatement = intListNumber & strDelim & str1text & strDelim & str4text & strDelim & str4value
                    Else
                        strConditionStatement = intListNumber & strDelim & str1text & strDelim & str2text & strDelim & str2value & strDelim & str3text & strDelim & str4text & strDelim & str4value
                    End If
                Else
                    ' When no values have been entered and the mode is not RUN ACTION, numbered
                    ' instructions are shown in place of a statement.
                    If str2value = "" And str3value = "" And str4value = "" And str1text <> "RUN ACTION" And boolElse = False Then
                        strConditionStatement = "1. Select a condition" & vbNewLine & "2. Select an object to evaluate" & vbNewLine & "3. Select the evaluation operator" & vbNewLine & "4. Select the action to perform"
                    Else
                        ' A FOR statement skips the object name and goes straight from "FOR" to
                        ' its value, then the operator, operator value and action.
                        If str1text = "FOR" Then
                            strConditionStatement = intListNumber & strDelim & str1text & strDelim & str2value & strDelim & str3text & strDelim & str3value & strDelim & str4text
                        Else
                            If str1text.ToUpper = "RUN ACTION" Then
                                strConditionStatement = intListNumber & strDelim & str1text & strDelim & str4text
                            Else
                                strConditionStatement = intListNumber & strDelim & str1text & strDelim & str2text & strDelim & str2value & strDelim & str3text & strDelim & str4text
                            End If
                        End If
                    End If
                End If
            End If
            SetText_rtxtConditionaltext(strConditionStatement)
        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires when the radio is unchecked, so the mode text is written only on
    ''' check. Starting the preview timer on every change keeps the statement text current.
    ''' </summary>
    Private Sub radIF_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radIF.CheckedChanged
        TimerConditionalText.Start()
        If radIF.Checked Then
            ' The mode goes into the main or the ELSE field depending on whether the ELSE part is
            ' currently being edited.
            If boolElse = False Then
                str1text = "IF"
            Else
                str1Etext = "IF"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches the shared part fields between the main statement and the ELSE statement.
    ''' Unchecking only clears boolElse; the E fields keep their values.
    ''' </summary>
    Private Sub chkIfElse_Click(sender As System.Object, e As System.EventArgs) Handles chkIfElse.Click
        If chkIfElse.CheckState = CheckState.Checked Then
            boolElse = True
            ' The ELSE part starts with no choices, so picking the main part's item again still stores it.
            cmb_2.SelectedIndex = -1
            cmb_3.SelectedIndex = -1
            cmb_4.SelectedIndex = -1
            ' The ELSE part's mode is copied from whichever radio is already checked, because the
            ' radio handlers do not fire again when no radio changes.
            If radIF.Checked Then
                str1Etext = "IF"
            ElseIf radNOT.Checked Then
                str1Etext = "IF NOT"
            ElseIf radRun.Checked Then
                ' RUN ACTION has no object or operator, so those ELSE fields are emptied. The ELSE
                ' value fields are not reset on this path.
                str1Etext = "RUN ACTION"
                str2Etext = ""
                str3Etext = ""
            End If
        ElseIf chkIfElse.CheckState = CheckState.Unchecked Then
            boolElse = False
        End If
    End Sub
    ''' <summary>
    ''' Entering FOR mode clears the editor, turns off and disables the ELSE part, and reloads both
    ''' combo lists with their FOR variants. Leaving FOR mode restores the normal lists and clears
    ''' the editor again.
    ''' </summary>
    Private Sub radFor_CheckChanged(sender As System.Object, e As System.EventArgs) Handles radFor.CheckedChanged
        TimerConditionalText.Start()
        If radFor.Checked Then
            doClear(True)
            ' Setting Checked in code does not raise the Click handler, so boolElse is also reset
            ' directly on the next line.
            chkIfElse.Checked = False
            boolElse = False
            chkIfElse.Enabled = False
            str1text = "FOR"
            ComboObjectsChoices(True)
            ' The FOR action list is taken from cmb_3's text at this moment; unless that text is
            ' one of the three FOR operators, cmb_4 is left empty.
            ComboActionChoices(True)
        ElseIf radFor.Checked = False Then
            chkIfElse.Enabled = True
            ComboObjectsChoices(False)
            ComboActionChoices(False)
            doClear(True)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors radIF_CheckedChanged for "IF NOT": it acts only on check, writes to the main or ELSE
    ''' mode field, and restarts the preview timer.
    ''' </summary>
    Private Sub radNOT_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radNOT.CheckedChanged
        TimerConditionalText.Start()
        If radNOT.Checked Then
            If Not boolElse Then
                str1text = "IF NOT"
            Else
                str1Etext = "IF NOT"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selecting RUN ACTION clears the object and operator parts of whichever statement is being
    ''' edited. It then disables their combos and hides every condition-side input.
    ''' </summary>
    Private Sub radRun_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radRun.CheckedChanged
        TimerConditionalText.Start()
        If radRun.Checked Then
            If boolElse Then
                str1Etext = "RUN ACTION"
                str2Etext = ""
                str3Etext = ""
                str2Evalue = ""
                str3Evalue = ""
                str3EFindString = ""
            Else
                str1text = "RUN ACTION"
                str2text = ""
                str3text = ""
                str2value = ""
                str3value = ""
                str3FindString = ""
            End If

            ' Emptying the combo text and the part fields together stops TimerConditionalText from
            ' showing stale object or operator values in the preview.
            cmb_2.Text = ""
            cmb_3.Text = ""
            cmb_2.Enabled = False
            cmb_3.Enabled = False
            DateTimePickerConditional2.Visible = False
            cmb_2_Processes.Visible = False
            cmbNetAdapters.Visible = False
            txtMousePos2.Visible = False
            txtMousePos2.Text = ""
            ' Clearing this flag makes TimerMouseXYConditional stop itself on its next tick.
            boolConditional_MousePos = False
            txtcmb3Value.Visible = False
            pbCurrentSize.Visible = False
            txtcmb4Value.Visible = False
            lbl4Object.Visible = False
            OFDConditional.Filter = ""
            ' The operator value box is returned to a fixed 206-pixel width with AutoSize off,
            ' then hidden and emptied.
            txtcmb3Value.AutoSize = False
            txtcmb3Value.Width = 206
            txtcmb3Value.Visible = False
            txtcmb3Value.Text = ""
        Else
            ' Unchecking RUN ACTION only re-enables the two combos; the controls hidden above stay
            ' hidden until other handlers show them.
            cmb_2.Enabled = True
            cmb_3.Enabled = True
        End If
    End Sub
End Class
