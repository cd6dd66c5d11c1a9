Imports System.IO
Imports System.Security.Cryptography

Partial Public Class EditAddConditional
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Signature matches SetText_ObjectTEXT, so that method can pass itself to Invoke and rerun on
    ''' the form's thread with the same three arguments.
    ''' </summary>
    Private Delegate Sub setobjecttextcallback(ByVal [text] As String, ByVal ctl As Control, ByVal boolAppend As Boolean)

    ''' <summary>
    ''' The objects of step 2 outside a FOR statement, the same texts the engine selects on
    ''' (RunConditionAction) and cmb_2_SelectedIndexChanged handles.
    ''' </summary>
    Private ReadOnly strObjectChoices() As String = {"LAST CONDITION", "FILE", "FILE SIZE", "FILE HASH", "FOLDER", "FOLDER SIZE", "FOLDER FILE COUNT",
        "IDLE", "PROCESS NAME", "PROCESS ID", "TIME", "DATE", "TIME AND DATE", "KEYBOARD KEYPRESS", "MOUSE POSITION EQUALS", "MOUSE POSITION NEAR",
        "NETWORK HOST PING REPLY", "NETWORK PACKET DETECTED", "RECEIVE UDP PACKET STRING", "TCP PORT OPEN", "BOOLEAN VARIABLE", "STRING VARIABLE",
        "INTEGER VARIABLE", "DECIMAL VARIABLE", "DETECT IMAGE", "PIXEL COLOR", "PIXEL VARIABLE", "PIXEL RANGE", "CLIPBOARD", "WINDOW TITLE", "OCR"}

#Region "Statement"
    ''' <summary>
    ''' Takes the statement shown in the preview (rebuilt first while the preview timer runs) and
    ''' checks each part, the main one and the ELSE one: a known condition, enough fields for it,
    ''' no empty field and no action without its value. A complete statement goes to
    ''' strEditAddEntry_edit; an incomplete one is refused with a message.
    ''' </summary>
    Private Function doOk() As Boolean
        ' The handler is called directly instead of waiting for the next tick. This way the
        ' checked text reflects the latest combo and box changes even if OK is pressed within the
        ' timer interval.
        If TimerConditionalText.Enabled Then TimerConditionalText_Tick(Me, EventArgs.Empty)

        Dim strStatement As String = rtxtConditionalText.Text
        Dim strProblem As String = ""

        ' A preview that spans several lines, or has no strDelim at all, cannot be split into
        ' fields, so it is refused before any splitting. For example, a preview holding only a
        ' condition word and no delimiter ends here.
        If strStatement.Contains(vbLf) Or strStatement.Contains(vbCr) Or strStatement.Contains(strDelim) = False Then
            strProblem = "Select a condition, an object, an operator and an action first."
        Else
            ' The ELSE word splits only when strDelim is on both sides of it, so ELSE inside a
            ' typed value stays in its part. arrParts(0) is the main statement and every later
            ' element is an ELSE part.
            Dim arrParts() As String = Split(strStatement, strDelim & "ELSE" & strDelim)
            ' A part that ends with an action that takes a value (its value box hidden, e.g. by a
            ' later object choice) lacks its value.
            Dim strActions() As String = {str4text, str4Etext}
            For i As Integer = 0 To arrParts.Length - 1
                strProblem = CheckStatementPart(arrParts(i))
                ' Math.Min maps index 0 to the main action str4text and every later index to the
                ' ELSE action str4Etext.
                Dim strAction As String = strActions(Math.Min(i, 1))
                ' If the last field, trimmed, equals the action itself, nothing follows the
                ' action. For example, a part ending "<d>WAIT SECONDS" with str4text "WAIT
                ' SECONDS" is refused, while one ending "<d>WAIT SECONDS<d>5" has "5" last and
                ' passes. Actions listed in strNoValueActions skip this check.
                If strProblem = "" And Not strNoValueActions.Contains(strAction) And Split(arrParts(i), strDelim).Last.Trim = strAction Then
                    strProblem = "The action " & strAction & " needs a value."
                End If
                ' The first problem found is reported, and later parts are not checked.
                If strProblem <> "" Then Exit For
            Next
        End If

        If strProblem <> "" Then
            ' Line feeds are replaced so the logged statement stays on one line of the event
            ' entry.
            EventArrayAdd("2|evt|Add condition - statement refused (" & strStatement.Replace(vbLf, " ") & ") - " & strProblem & "|evt|2", "warning")
            MsgBox("The condition statement is not complete." & vbNewLine & vbNewLine & strProblem, MsgBoxStyle.Exclamation, "Condition incomplete")
            Return False
        End If

        ' Only a complete statement is stored, so a refusal leaves the previous
        ' strEditAddEntry_edit as it was.
        strEditAddEntry_edit = strStatement
        Return True
    End Function

    ''' <summary>
    ''' Returns "" when one statement (without its ELSE part) has the fields the engine reads,
    ''' otherwise what is missing.
    ''' </summary>
    Private Function CheckStatementPart(ByVal strPart As String) As String
        ' Splitting one part on strDelim gives its fields, and index 1 is read as the condition
        ' below.
        Dim arrFields() As String = Split(strPart, strDelim)
        ' A part must have at least three fields. For example, "x<d>IF" has only two and stops
        ' here.
        If arrFields.Length < 3 Then Return "The statement has too few parts."
        For i As Integer = 0 To arrFields.Length - 1
            ' Whitespace-only fields count as empty. The first empty field decides the message:
            ' index 1 is the condition, the last index is the action or its value, and any other
            ' index is reported one-based. For example, an empty index 2 gives "Part 3". Since at
            ' least three fields exist, index 1 is never also the last index.
            If arrFields(i).Trim = "" Then
                Select Case i
                    Case 1 : Return "Select a condition (IF, IF NOT, RUN ACTION or FOR)."
                    Case arrFields.Length - 1 : Return "The action or its value is empty."
                    Case Else : Return "Part " & i + 1 & " of the statement is empty (" & strPart & ")."
                End Select
            End If
        Next
        ' The condition is upper-cased, so "if not" is accepted. RUN ACTION needs only the three
        ' fields already checked.
        Select Case arrFields(1).ToUpper
            Case "IF", "IF NOT"
                ' IF and IF NOT need at least six fields. For example, a five-field IF part is
                ' refused even when no field is empty.
                If arrFields.Length < 6 Then Return "An IF statement needs an object, its value, an operator and an action."
            Case "FOR"
                If arrFields.Length < 6 Then Return "A FOR statement needs EACH or I, an operator, its value and an action."
            Case "RUN ACTION"
            Case Else
                Return "'" & arrFields(1) & "' is not a condition.  Use IF, IF NOT, RUN ACTION or FOR."
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Clears every choice and value. From the FOR radio (boolFromFor = True) the condition radio
    ''' and str1text stay; from the menu everything goes back to a new IF statement.
    ''' </summary>
    Private Sub doClear(ByVal boolFromFor As Boolean)
        ' Only the menu path resets the ELSE state and the condition radio. The FOR path keeps
        ' both, so the FOR statement being built is not undone.
        If Not boolFromFor Then
            ' Checked is set only when it differs, so the ELSE checkbox handler is not raised
            ' needlessly.
            If chkIfElse.Checked Then chkIfElse.Checked = False
            boolElse = False
            str1Etext = ""
            ' Leaving FOR refills the lists and runs doClear(True) through radFor_CheckChanged.
            radIF.Checked = True
        End If

        ' These flags belong to the previous action or operator (integer-only value, math
        ' operator, mouse capture), so they must not carry over into a new statement.
        bool4IntReq = False
        boolMathActive = False
        boolConditional_MousePos = False
        boolConditional_MouseMovement = False
        str4Value0 = ""
        str4Evalue0 = ""

        ' Setting SelectedIndex to -1 raises each combo's SelectedIndexChanged when a choice was
        ' made. That is why the stored texts are cleared again after the controls.
        cmb_2.SelectedIndex = -1
        cmb_3.SelectedIndex = -1
        cmb_4.SelectedIndex = -1
        ' Only cmb_3 is emptied, because its operators depend on the object. cmb_2 and cmb_4 keep
        ' their lists.
        cmb_3.Items.Clear()

        ' Every value control is hidden, so none left over from the previous object or action
        ' shows with the blank statement.
        DateTimePickerConditional2.Visible = False
        cmb_2_Processes.Visible = False
        cmbNetAdapters.Visible = False
        txtMousePos2.Visible = False
        txtMousePos2.Text = ""
        txtcmb3Value.Visible = False
        txtcmb3Value.Text = ""
        pbCurrentSize.Visible = False
        txtcmb4Value.Visible = False
        txtcmb4Value.Text = ""
        cmb4_Processes.Visible = False
        cmb4_Processes.Text = ""
        lbl4Object.Visible = False
        lbl4Object.Text = ""

        ' The handlers above may have stored empty texts in either part; both parts start empty.
        str2text = "" : str2value = "" : str3text = "" : str3value = "" : str3FindString = "" : str4text = "" : str4value = ""
        str2Etext = "" : str2Evalue = "" : str3Etext = "" : str3Evalue = "" : str3EFindString = "" : str4Etext = "" : str4Evalue = ""
        strConditionStatement = ""
        strElseConditionStatement = ""

        ' Restarting the timer redraws the preview from the now-empty fields.
        TimerConditionalText.Start()
    End Sub
#End Region

#Region "Combo fillers"
    ''' <summary>
    ''' Refills the objects of step 2: EACH and I for a FOR statement, the condition objects
    ''' otherwise.
    ''' </summary>
    Private Sub ComboObjectsChoices(ByVal boolFor As Boolean)
        cmb_2.Items.Clear()
        If boolFor Then
            cmb_2.Items.Add("EACH")
            cmb_2.Items.Add("I")
        Else
            ' The list comes from strObjectChoices, the same texts ComboAllowedChoices selects on.
            cmb_2.Items.AddRange(strObjectChoices)
        End If
    End Sub

    ''' <summary>
    ''' Refills the operators of step 3 with those the engine evaluates for the chosen object
    ''' (str2text, or str2Etext while the ELSE part is edited). The operator and its value are
    ''' cleared, since they belonged to the previous object.
    ''' </summary>
    Private Sub ComboAllowedChoices()
        ' The object of whichever part is being edited chooses the operators, so the main part and
        ' the ELSE part can have different lists.
        Dim strObject As String = If(boolElse, str2Etext, str2text)
        ' Every entry of strObjectChoices, plus EACH and I, has a case below. Any other text, such
        ' as "" after a clear, leaves the operator list empty.
        Dim strOperators() As String = {}

        Select Case strObject
            Case "EACH", "I"
                strOperators = {"LINE IN", "FILE IN", "FILE IN -R"}
            Case "LAST CONDITION"
                strOperators = {"SUCCESSFUL", "UNSUCCESSFUL", "TRUE", "FALSE"}
            Case "FILE"
                strOperators = {"EXIST", "NOT EXIST", "FILE CONTAINS STRING"}
            Case "FOLDER"
                strOperators = {"EXIST", "NOT EXIST", "FILES CONTAINS STRING", "FILES CONTAINS STRING -R"}
            Case "FILE SIZE", "FOLDER SIZE", "FOLDER FILE COUNT"
                strOperators = {"IS", "IS NOT", "GREATER THAN", "LESS THAN", "GREATER THAN EQUAL TO", "LESS THAN EQUAL TO"}
            Case "FILE HASH"
                strOperators = {"MD5 IS", "SHA1 IS", "SHA256 IS", "SHA384 IS", "SHA512 IS"}
            Case "PROCESS NAME", "PROCESS ID", "WINDOW TITLE"
                strOperators = {"EXIST", "NOT EXIST"}
            Case "IDLE", "BOOLEAN VARIABLE"
                strOperators = {"TRUE", "FALSE"}
            Case "TIME"
                strOperators = {"IS", "IS NOT", "IS BEFORE CURRENT TIME", "IS AFTER CURRENT TIME"}
            Case "DATE"
                strOperators = {"IS", "IS NOT", "IS BEFORE CURRENT DATE", "IS AFTER CURRENT DATE"}
            Case "TIME AND DATE"
                strOperators = {"IS", "IS NOT", "IS BEFORE CURRENT DATE & TIME", "IS AFTER CURRENT DATE & TIME"}
            Case "KEYBOARD KEYPRESS", "MOUSE POSITION NEAR"
                strOperators = {"IS", "IS NOT"}
            Case "MOUSE POSITION EQUALS"
                strOperators = {"IS", "IS NOT", "GREATER THAN", "LESS THAN", "GREATER THAN EQUAL TO", "LESS THAN EQUAL TO"}
            Case "NETWORK HOST PING REPLY"
                strOperators = {"SUCCESSFUL", "UNSUCCESSFUL"}
            Case "NETWORK PACKET DETECTED"
                strOperators = {"SOURCE ADDRESS", "DESTINATION ADDRESS", "PACKET CONTAINS STRING", "PACKET TYPE TCP", "PACKET TYPE UDP", "PACKET TYPE ICMP",
                    "PACKET COUNT TCP", "PACKET COUNT UDP", "PACKET COUNT ICMP", "PACKET COUNT TOTAL", "PACKET SOURCE PORT NUMBER", "PACKET DEST PORT NUMBER"}
            Case "RECEIVE UDP PACKET STRING"
                strOperators = {"STRING FOUND"}
            Case "TCP PORT OPEN"
                strOperators = {"IS OPEN"}
            Case "STRING VARIABLE"
                strOperators = {"IS", "IS NOT", "CONTAINS", "CONTAINS -C", "STARTS WITH", "ENDS WITH"}
            Case "INTEGER VARIABLE", "DECIMAL VARIABLE"
                ' Besides comparisons, numeric variables get the math symbols "+" through "%".
                ' cmb_3_SelectedIndexChanged marks these as math through boolMathActive.
                strOperators = {"IS", "IS NOT", "GREATER THAN", "LESS THAN", "GREATER THAN EQUAL TO", "LESS THAN EQUAL TO", "IS EVEN", "IS ODD",
                    "=", "!=", "<", "<=", ">", ">=", "+", "-", "*", "/", "^", "%"}
            Case "DETECT IMAGE"
                strOperators = {"IMAGE FOUND", "IMAGE NOT FOUND"}
            Case "PIXEL COLOR"
                strOperators = {"IS THE SAME", "IS NOT THE SAME", "CHANGES"}
            Case "PIXEL RANGE"
                strOperators = {"CHANGES"}
            Case "PIXEL VARIABLE"
                strOperators = {"MATCHES"}
            Case "CLIPBOARD"
                strOperators = {"TEXT IS", "TEXT CONTAINS", "FILE PATH IS", "FILE PATH CONTAINS", "CONTAINS A SINGLE FILE", "EXIST", "NOT EXIST"}
            Case "OCR"
                strOperators = {"TRUE", "FALSE", "SUCCESSFUL", "UNSUCCESSFUL", "TEXT IS", "TEXT IS -C", "TEXT CONTAINS", "TEXT CONTAINS -C",
                    "STARTS WITH", "STARTS WITH -C", "ENDS WITH", "ENDS WITH -C", "MATCH COUNT"}
        End Select

        ' The texts are upper case because cmb_3_SelectedIndexChanged upper-cases the selection
        ' before comparing it with OperatorTakesValue's lists.
        cmb_3.Items.Clear()
        cmb_3.Items.AddRange(strOperators)
        ' Only the edited part's operator is cleared. The other part keeps its own.
        If boolElse Then str3Etext = "" Else str3text = ""
        txtcmb3Value.Text = ""
        txtcmb3Value.Visible = False
        pbCurrentSize.Visible = False
        TimerConditionalText.Start()
    End Sub

    ''' <summary>
    ''' True when the operator is followed by a value in the statement: the same objects and
    ''' operators for which TimerConditionalText_Tick writes the operator value, and every FOR
    ''' operator.
    ''' </summary>
    Private Function OperatorTakesValue(ByVal strObject As String, ByVal strOperator As String) As Boolean
        ' An empty operator means none is chosen yet, so no value box is shown.
        If strOperator = "" Then Return False
        ' In the main part of a FOR statement every operator (LINE IN, FILE IN, FILE IN -R) takes
        ' the file or folder as its value. A FOR statement's ELSE part falls through to the object
        ' rules.
        If radFor.Checked And Not boolElse Then Return True
        Select Case strObject
            ' For these objects every operator takes a value. For example, INTEGER VARIABLE with
            ' IS EVEN still returns True.
            Case "FILE SIZE", "FOLDER SIZE", "FOLDER FILE COUNT", "FILE HASH", "NETWORK PACKET DETECTED", "RECEIVE UDP PACKET STRING",
                 "STRING VARIABLE", "INTEGER VARIABLE", "DECIMAL VARIABLE", "CLIPBOARD", "PIXEL VARIABLE"
                Return True
            Case "OCR"
                ' In the ELSE part every OCR operator takes a value. In the main part, the four
                ' result words do not.
                If boolElse Then Return True
                Select Case strOperator
                    Case "TRUE", "FALSE", "SUCCESSFUL", "UNSUCCESSFUL" : Return False
                    Case Else : Return True
                End Select
        End Select
        ' Objects not matched above reach here, mainly FILE and FOLDER. For example, FILE with
        ' EXIST gives False, and FOLDER with FILES CONTAINS STRING -R gives True. Objects such as
        ' TIME or IDLE fall through to False.
        Select Case strOperator
            Case "FILE CONTAINS STRING", "FILES CONTAINS STRING", "FILES CONTAINS STRING -R" : Return True
        End Select
        Return False
    End Function
#End Region

#Region "Step 3 - operator"
    Private Sub cmb_3_Click(sender As Object, e As EventArgs) Handles cmb_3.Click
        ' Hiding the step-3 tooltip on click stops it from covering the opened list.
        If ToolTipPop3.Active = True Then
            ToolTipPop3.Hide(cmb_3) 'Close tooltips manually
        End If
    End Sub

    ''' <summary>
    ''' Stores the operator and shows its value box where the statement carries a value after
    ''' the operator. FILE SIZE, FOLDER SIZE and FILE HASH also show pbCurrentSize, which fills in
    ''' the current size or hash. In a FOR statement the actions depend on the operator, and the
    ''' value is the file or folder to walk.
    ''' </summary>
    Private Sub cmb_3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_3.SelectedIndexChanged
        ' The selection is upper-cased so it matches the upper-case operator lists and
        ' OperatorTakesValue.
        Dim strOperator As String = cmb_3.Text.ToUpper
        Dim strObject As String = If(boolElse, str2Etext, str2text)
        If boolElse Then str3Etext = strOperator Else str3text = strOperator

        TimerConditionalText.Start()

        Select Case strOperator
            ' Only the six math symbols set boolMathActive. For example, "+" gives True, and "IS"
            ' or "<" gives False.
            Case "+", "-", "*", "/", "^", "%" : boolMathActive = True
            Case Else : boolMathActive = False
        End Select

        ' In a FOR main part the action list is refilled before any file or folder dialog opens,
        ' so it always matches the operator just chosen.
        If radFor.Checked And Not boolElse Then ComboActionChoices(True)

        If OperatorTakesValue(strObject, strOperator) Then
            ' AutoSize is turned off so the fixed width of 206 applies to the shown value box.
            txtcmb3Value.AutoSize = False
            txtcmb3Value.Width = 206
            txtcmb3Value.Visible = True
            ' The size or hash button appears only for FILE SIZE, FOLDER SIZE and FILE HASH.
            ' pbCurrentSize_Click reads the object's path and fills this same box.
            pbCurrentSize.Visible = (strObject = "FILE SIZE" Or strObject = "FOLDER SIZE" Or strObject = "FILE HASH")

            ' For FOR, the dialog opens at once: a file for LINE IN, a folder for FILE IN and FILE
            ' IN -R. If it is cancelled, the box keeps whatever text it had.
            If radFor.Checked And Not boolElse Then
                If strOperator = "LINE IN" Then
                    If OFDConditional.ShowDialog() = Windows.Forms.DialogResult.OK Then txtcmb3Value.Text = OFDConditional.FileName
                ElseIf strOperator = "FILE IN" Or strOperator = "FILE IN -R" Then
                    If FBDCondition.ShowDialog() = Windows.Forms.DialogResult.OK Then txtcmb3Value.Text = FBDCondition.SelectedPath
                End If
            End If
            txtcmb3Value.Select()
        Else
            ' Clearing the text raises txtcmb3Value_TextChanged, which empties the stored operator
            ' value of the edited part.
            txtcmb3Value.Visible = False
            pbCurrentSize.Visible = False
            txtcmb3Value.Text = ""
        End If

        ' With help notifications on, the step-4 tooltip is shown as the next hint.
        If boolShowHelpNotification Then
            ToolTipPop4.ToolTipTitle = "4. Select Action"
            ToolTipPop4.Show("Choose the action to perform when your condition matches", cmb_4)
        End If
    End Sub

    ''' <summary>
    ''' Each text change stores the value into the edited part. The preview timer is restarted first
    ''' so the preview follows typing.
    ''' </summary>
    Private Sub txtcmb3Value_TextChanged(sender As Object, e As EventArgs) Handles txtcmb3Value.TextChanged
        TimerConditionalText.Start()
        Dim strOperator As String = If(boolElse, str3Etext, str3text)
        ' For the three CONTAINS STRING operators the text is also kept as the find string. For
        ' example, FOLDER with FILES CONTAINS STRING and text "abc" stores "abc" in both str3value
        ' and str3FindString.
        Dim boolFind As Boolean = (strOperator = "FILE CONTAINS STRING" Or strOperator = "FILES CONTAINS STRING" Or strOperator = "FILES CONTAINS STRING -R")
        If boolElse Then
            str3Evalue = txtcmb3Value.Text
            If boolFind Then str3EFindString = txtcmb3Value.Text
        Else
            str3value = txtcmb3Value.Text
            If boolFind Then str3FindString = txtcmb3Value.Text
        End If
    End Sub
#End Region

#Region "Step 4 - action"
    ' The actions that take no value: no value box is shown for them, and doOk asks none.
    Private ReadOnly strNoValueActions() As String = {"CONTINUE", "STOP", "PAUSE", "CLEAR", "EXIT", "EXIT FOR", "NEXT FOR", "THEN", "THEN - ELSE", "RUN", "DO",
        "RESTART COMPUTER", "SHUTDOWN COMPUTER", "LOG OFF COMPUTER", "PASTE FROM CLIPBOARD"}

    ''' <summary>
    ''' Stores the action and builds its value: a plain value box, a process list, or the dialog
    ''' that writes the value the engine expects for this action. Actions that take no value show
    ''' no value control, so the statement ends with the action.
    ''' </summary>
    Private Sub cmb_4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_4.SelectedIndexChanged
        ' The action is upper-cased so it matches strNoValueActions and the case texts below.
        Dim strAction As String = cmb_4.Text.ToUpper

        ' The previous action's value and prefix go first, so nothing of it is carried over.
        bool4IntReq = False
        ' Only the edited part's DEFINE prefix is cleared, so a prefix in the other part stays.
        If boolElse Then str4Evalue0 = "" Else str4Value0 = ""
        txtcmb4Value.Visible = False
        cmb4_Processes.Visible = False
        lbl4Object.Visible = False
        lbl4Object.Text = ""
        ' These text resets raise the boxes' TextChanged handlers while the action is still being
        ' stored. The stored value of the edited part is then set to "" explicitly below.
        txtcmb4Value.Text = ""
        cmb4_Processes.Text = ""
        If boolElse Then
            str4Etext = strAction
            str4Evalue = ""
        Else
            str4text = strAction
            str4value = ""
        End If
        ' Restarting the timer makes the preview show the new action even when no value follows.
        TimerConditionalText.Start()

        ' A failing dialog or process listing is caught, logged as an error, and the box's current
        ' text is stored as the value.
        Try
            ' Every action in strNoValueActions maps to "", so they all share one empty case. For
            ' example, "STOP" becomes "" and no value control is shown.
            Select Case If(strNoValueActions.Contains(strAction), "", strAction)
                Case ""
                    'no value

                Case "WAIT HOURS", "WAIT MILLISECONDS", "WAIT MINUTES", "WAIT SECONDS", "GOTO MACRO LINE"
                    ' bool4IntReq marks that the typed value must be an integer, as for "WAIT
                    ' SECONDS".
                    bool4IntReq = True
                    ShowActionValue("")

                Case "LOAD MACRO", "ADD MACRO FROM FILE", "KEYPRESS FROM FILE", "RUN PROGRAM"
                    ' An empty Filter drops any filter an earlier use of OFDConditional may have
                    ' set.
                    OFDConditional.Filter = ""
                    ShowActionValue(If(OFDConditional.ShowDialog() = Windows.Forms.DialogResult.OK, OFDConditional.FileName, ""))

                Case "KILL PROCESS NAME", "KILL PROCESS ID"
                    ' Names are deduplicated, since several processes can share one name. Ids are
                    ' added directly, as Integer items.
                    cmb4_Processes.Items.Clear()
                    For Each proc As Process In Process.GetProcesses
                        If strAction = "KILL PROCESS NAME" Then
                            If Not cmb4_Processes.Items.Contains(proc.ProcessName) Then cmb4_Processes.Items.Add(proc.ProcessName)
                        Else
                            cmb4_Processes.Items.Add(proc.Id)
                        End If
                    Next
                    ' For kill actions, the process list takes the place of the value box, which
                    ' stays hidden.
                    cmb4_Processes.Visible = True
                    cmb4_Processes.Select()

                Case "SEND EMAIL"
                    ShowActionValue(If(DialogEmailSend.ShowDialog() = Windows.Forms.DialogResult.OK, DialogEmailSend.strEmailSendOutput, ""))

                Case "FILE HASH"
                    ShowActionValue(If(FileHashDialog.ShowDialog() = Windows.Forms.DialogResult.OK, FileHashDialog.strHashResultReturn, ""))

                Case "FILE CREATE"
                    Dim strFileCreate As String = ""
                    If SFDSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If createFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            ' Both dialogs must return OK. The save path and
                            ' createFileDialog.strResult are joined with no separator added here,
                            ' and a cancel in either leaves the value empty.
                            strFileCreate = SFDSaveFileDialog.FileName & createFileDialog.strResult
                        End If
                    End If
                    ShowActionValue(strFileCreate)

                Case "DRAW"
                    ' DrawDialog writes the value box itself when its output is added.
                    ShowActionValue("")
                    ' Show is modeless, so this handler returns at once with an empty box that
                    ' DrawDialog fills later.
                    DrawDialog.Show()

                Case "PLAY SYSTEM SOUND"
                    ' PlaySystemSound writes the value box itself when a sound is added.
                    ShowActionValue("")
                    PlaySystemSound.ShowDialog()

                Case "MOUSE CLICK"
                    ShowActionValue(If(DialogMouseClick.ShowDialog() = Windows.Forms.DialogResult.OK, DialogMouseClick.strMouseClick, ""))

                Case "MOUSE MOVEMENT"
                    ' TimerMouseXYConditional writes X-Y into the value box while the message is open.
                    ShowActionValue("")
                    ' Both mouse flags are set only while the modal message box blocks. After
                    ' Enter closes it, they are cleared again.
                    boolConditional_MouseMovement = True
                    boolConditional_MousePos = True
                    TimerMouseXYConditional.Start()
                    MsgBox("Move the mouse into position and hit 'Enter' when ready", MsgBoxStyle.Information, "Set Mouse Movement")
                    boolConditional_MousePos = False
                    boolConditional_MouseMovement = False

                Case "MOUSE TO IMAGE"
                    ' boolDetectImage is set to False before the dialog opens, so the dialog runs
                    ' for the MOUSE TO IMAGE action.
                    DialogMouseToImage.boolDetectImage = False
                    ShowActionValue(If(DialogMouseToImage.ShowDialog() = Windows.Forms.DialogResult.OK, DialogMouseToImage.strMouseToImage.Trim(), ""))

                Case "PIXEL CAPTURE"
                    ShowActionValue(If(DialogPixelCapture.ShowDialog() = Windows.Forms.DialogResult.OK, DialogPixelCapture.strPixelCapture, ""))

                Case "OCR"
                    ShowActionValue(If(DialogOCR.ShowDialog() = Windows.Forms.DialogResult.OK, DialogOCR.strOCR, ""))

                Case "REMOTE"
                    ' The add mode returns IP:PORT; the message to send follows it.
                    RemoteConnectionEditDialog.boolFromAddRemote = True
                    If RemoteConnectionEditDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' The value becomes "SEND " plus the returned address and a trailing
                        ' space.
                        ShowActionValue("SEND " & RemoteConnectionEditDialog.strRemoteConnectionEditDialogReturn & " ")
                        ' The caret goes to the end, so the message typed next is appended after
                        ' the address.
                        txtcmb4Value.SelectionStart = txtcmb4Value.Text.Length
                    Else
                        ShowActionValue("")
                    End If

                Case "INPUT FROM FILE"
                    ' variable::refresh::filepath; "variables" reads one variable per line.
                    DialogYesNo.ShowDialog()
                    ' DialogYesNo leaves its answers in strConditionalDialogResult as
                    ' comma-separated words. The first is read as "many variables" and the second
                    ' as "auto refresh".
                    Dim arrYesNo() As String = Split(strConditionalDialogResult, ",")
                    Dim boolMany As Boolean = (arrYesNo(0) = "True")
                    ' AndAlso guards a result with only one item, which leaves boolAuto False.
                    Dim boolAuto As Boolean = (arrYesNo.Length > 1 AndAlso arrYesNo(1) = "True")
                    Dim strInputFile As String = ""
                    If OFDConditional.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim strVariable As String = "variables"
                        ' For a single variable, ConditionalDialog offers %STRING% to %STRING4%,
                        ' and its choice replaces "variables".
                        If Not boolMany Then
                            ConditionalDialog.rad0.Text = "%STRING%"
                            ConditionalDialog.rad1.Text = "%STRING1%"
                            ConditionalDialog.rad2.Text = "%STRING2%"
                            ConditionalDialog.rad3.Text = "%STRING3%"
                            ConditionalDialog.rad4.Text = "%STRING4%"
                            ConditionalDialog.ShowDialog()
                            strVariable = strConditionalDialogResult
                        End If
                        ' For example, answers "True,True" and file F give
                        ' "variables::refresh::F", and "False,False" with %STRING2% gives
                        ' "%STRING2%::norefresh::F". A cancelled file dialog gives an empty value.
                        strInputFile = strVariable & "::" & If(boolAuto, "refresh", "norefresh") & "::" & OFDConditional.FileName
                    End If
                    ShowActionValue(strInputFile)

                Case "ENCRYPT FILE (AES)", "DECRYPT FILE (AES)", "ENCRYPT FOLDER (AES)", "DECRYPT FOLDER (AES)"
                    ' path::key, the key from PasswordDialog.
                    Dim strPath As String = ""
                    ' Both FOLDER actions use the folder browser, and both FILE actions use the
                    ' file dialog.
                    If strAction.Contains("FOLDER") Then
                        If FBDCondition.ShowDialog() = Windows.Forms.DialogResult.OK Then strPath = FBDCondition.SelectedPath
                    Else
                        If OFDConditional.ShowDialog() = Windows.Forms.DialogResult.OK Then strPath = OFDConditional.FileName
                    End If
                    ' The password dialog opens only after a path was chosen. A cancel or an empty
                    ' key leaves the bare path without "::".
                    If strPath <> "" AndAlso PasswordDialog.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso strPasswordKey <> "" Then
                        strPath = strPath & "::" & strPasswordKey
                    End If
                    ShowActionValue(strPath)

                Case "DEFINE BOOLEAN VARIABLE", "DEFINE STRING VARIABLE", "DEFINE INTEGER VARIABLE", "DEFINE DECIMAL VARIABLE"
                    ' %VARIABLE%::value; the variable comes from ConditionalDialog, the value is typed.
                    Dim strType As String = strAction.Split(" "c)(1)
                    ConditionalDialog.rad0.Text = "%" & strType & "%"
                    ConditionalDialog.rad1.Text = "%" & strType & "1%"
                    ConditionalDialog.rad2.Text = "%" & strType & "2%"
                    ConditionalDialog.rad3.Text = "%" & strType & "3%"
                    ConditionalDialog.rad4.Text = "%" & strType & "4%"
                    ConditionalDialog.ShowDialog()
                    ' The chosen variable plus "::" becomes the prefix shown in lbl4Object, and
                    ' the typed value follows it.
                    SetActionPrefix(strConditionalDialogResult & "::")
                    ShowActionValue("")

                Case "DEFINE PIXEL RANGE VARIABLE"
                    ' %VARIABLE%::At Location [X:x Y:y W:w H:h]
                    Dim strVariable As String = InputBox("Pixel range variable: ", "DEFINE PIXEL RANGE VARIABLE - Variable", "%PIXEL%")
                    SetActionPrefix(strVariable & "::")
                    ShowActionValue(If(DialogPictureArea.ShowDialog() = Windows.Forms.DialogResult.OK, "At Location " & DialogPictureArea.strPictureAreaRange, ""))

                Case "PIXEL RANGE SAVE"
                    ' FROM VARIABLE name::AS FORMAT PNG::path
                    Dim strVariable As String = InputBox("Pixel range variable to save: ", "PIXEL RANGE SAVE - Variable").Trim("%"c)
                    Dim strSave As String = ""
                    If SFDImage.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' The extension names the format. For example, "shot.png" gives "PNG", and
                        ' a name with no extension falls back to BMP.
                        Dim strFormat As String = Path.GetExtension(SFDImage.FileName).TrimStart("."c).ToUpper
                        If strFormat = "" Then strFormat = "BMP"
                        strSave = "FROM VARIABLE " & strVariable & "::AS FORMAT " & strFormat & "::" & SFDImage.FileName
                    End If
                    ShowActionValue(strSave)

                Case Else
                    ' Any other action gets an empty value box for typing.
                    ShowActionValue("")
            End Select
        Catch ex As Exception
            EventArrayAdd("3|evt|Add condition - action value for " & strAction & " failed: " & ex.Message & "|evt|2", "err")
            ' Storing the box's current text keeps the stored value in step with what is shown
            ' after a failure.
            ShowActionValue(txtcmb4Value.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the value box with the given value and stores it (the prefix of a DEFINE action
    ''' first), also when the text does not change.
    ''' </summary>
    Private Sub ShowActionValue(ByVal strValue As String)
        txtcmb4Value.Visible = True
        txtcmb4Value.Text = strValue
        txtcmb4Value_TextChanged(txtcmb4Value, EventArgs.Empty)
        ' Focus moves to the value box so the user can type or edit straight away.
        txtcmb4Value.Select()
    End Sub

    ''' <summary>
    ''' The prefix is stored for the edited part and shown in lbl4Object. The next action change in
    ''' cmb_4_SelectedIndexChanged clears both.
    ''' </summary>
    Private Sub SetActionPrefix(ByVal strPrefix As String)
        If boolElse Then str4Evalue0 = strPrefix Else str4Value0 = strPrefix
        lbl4Object.Text = strPrefix
        lbl4Object.Visible = True
    End Sub

    ''' <summary>
    ''' Thread-safe text of a value control; boolAppend adds to the text instead of replacing it.
    ''' </summary>
    Private Sub SetText_ObjectTEXT(ByVal [Text] As String, ByVal ctl As Control, ByVal boolAppend As Boolean)
        Try
            ' Called from another thread, the method re-invokes itself on the form's thread, where
            ' InvokeRequired is False and the text is set. With boolAppend True, "b" added to "a"
            ' gives "ab".
            If ctl.InvokeRequired Then
                Dim d As New setobjecttextcallback(AddressOf SetText_ObjectTEXT)
                Me.Invoke(d, New Object() {[Text], ctl, boolAppend})
            Else
                If boolAppend Then
                    ctl.Text = ctl.Text & [Text]
                Else
                    ctl.Text = [Text]
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Current size / hash (BWSize)"
    ''' <summary>
    ''' Fills the operator value with the current size of the FILE SIZE / FOLDER SIZE object, or
    ''' with the current hash of the FILE HASH object for the chosen algorithm. TimerProcessRunning
    ''' animates while BWSize works.
    ''' </summary>
    Private Sub pbCurrentSize_Click(sender As Object, e As EventArgs) Handles pbCurrentSize.Click
        ' Only one calculation runs at a time, so a click while BWSize is busy is ignored.
        If BWSize.IsBusy Then Return
        Dim strObject As String = If(boolElse, str2Etext, str2text)
        ' The path is the object's value from step 2 of the edited part. With no path, nothing
        ' starts.
        Dim strPath As String = If(boolElse, str2Evalue, str2value)
        Dim strOperator As String = If(boolElse, str3Etext, str3text)
        If strPath = "" Then Return
        If strObject = "FILE HASH" Then
            boolProcess_hash = True
            ' Removing " IS" turns the operator into an algorithm name. For example, "SHA256 IS"
            ' becomes "SHA256", which DoWork passes to HashAlgorithm.Create.
            BWSize.RunWorkerAsync(New String() {strPath, strOperator.Replace(" IS", "")})
        Else
            boolProcess_calculateSize = True
            ' An empty second argument tells DoWork to compute a size instead of a hash.
            BWSize.RunWorkerAsync(New String() {strPath, ""})
        End If
        ' TimerProcessRunning runs until RunWorkerCompleted clears the process flags.
        TimerProcessRunning.Start()
    End Sub

    ''' <summary>
    ''' This runs on a worker thread and touches no controls. Its result or exception goes back
    ''' through e to RunWorkerCompleted.
    ''' </summary>
    Private Sub BWSize_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWSize.DoWork
        Dim arrArgs() As String = CType(e.Argument, String())
        Dim strPath As String = arrArgs(0)
        If arrArgs(1) <> "" Then
            Using hashAlg As HashAlgorithm = HashAlgorithm.Create(arrArgs(1))
                Using fs As New FileStream(strPath, FileMode.Open, FileAccess.Read)
                    ' BitConverter writes bytes as hyphen-separated hex pairs. Removing the
                    ' hyphens turns bytes AB and 01 into "AB01", in upper case.
                    e.Result = BitConverter.ToString(hashAlg.ComputeHash(fs)).Replace("-", "")
                End Using
            End Using
        ElseIf File.Exists(strPath) Then
            ' A file's size is its length in bytes, stored as text.
            e.Result = CStr(New FileInfo(strPath).Length)
        Else
            ' The sum the engine's FOLDER SIZE condition takes (Condition_RUN_FileFolderSize).
            e.Result = CStr(Directory.GetFiles(strPath, "*", SearchOption.AllDirectories).Sum(Function(f) New FileInfo(f).Length))
        End If
    End Sub

    ''' <summary>
    ''' Completion is handled on the form's thread, where the operator value can be stored and
    ''' shown.
    ''' </summary>
    Private Sub BWSize_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWSize.RunWorkerCompleted
        ' Clearing both flags lets TimerProcessRunning stop itself on its next tick.
        boolProcess_calculateSize = False
        boolProcess_hash = False
        Dim strResult As String = ""
        ' On failure the result stays "", so the value box is cleared instead of keeping a stale
        ' size or hash.
        If e.Error Is Nothing Then
            strResult = CStr(e.Result)
        Else
            EventArrayAdd("3|evt|Add condition - size or hash calculation failed: " & e.Error.Message & "|evt|2", "err")
        End If
        ' The result goes to the part being edited when the work completes, which is decided by
        ' boolElse at that moment.
        If boolElse Then str3Evalue = strResult Else str3value = strResult
        SetText_txtcmb3Value(strResult)
        ' The preview is redrawn with the new operator value.
        TimerConditionalText.Start()
    End Sub
#End Region

#Region "Help menu - conditions documentation"
    ''' <summary>
    ''' The anchor is appended to a fixed page address. An empty anchor opens the page at its top,
    ''' and a failure to open is logged as a warning.
    ''' </summary>
    Private Sub OpenConditionsPage(ByVal strAnchor As String)
        Try
            Process.Start("https://www.macrodocs.example/conditions.html" & strAnchor)
        Catch ex As Exception
            EventArrayAdd("2|evt|Conditions help could not be opened: " & ex.Message & "|evt|2", "warning")
        End Try
    End Sub
    Private Sub DebugToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles DebugToolStripMenuItem2.Click
        OpenConditionsPage("#debug")
    End Sub
    Private Sub FileHashToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles FileHashToolStripMenuItem2.Click
        OpenConditionsPage("#filehash")
    End Sub
    Private Sub ToolStripMenuItemFileCreate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemFileCreate.Click
        OpenConditionsPage("#filecreate")
    End Sub
    Private Sub SendEmailToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles SendEmailToolStripMenuItem2.Click
        OpenConditionsPage("#sendemailsend")
    End Sub
    Private Sub DefineDecimalVarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefineDecimalVarToolStripMenuItem.Click
        OpenConditionsPage("")
    End Sub
    Private Sub definebooleanvarToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles definebooleanvarToolStripMenuItem1.Click
        OpenConditionsPage("")
    End Sub
    Private Sub InputFromFileToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InputFromFileToolStripMenuItem1.Click
        OpenConditionsPage("")
    End Sub
    Private Sub OutputToFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OutputToFileToolStripMenuItem.Click
        OpenConditionsPage("")
    End Sub
    Private Sub RemoteToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles RemoteToolStripMenuItem2.Click
        OpenConditionsPage("")
    End Sub
    Private Sub ToolStripMenuItemrunmacroinline_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemrunmacroinline.Click
        OpenConditionsPage("")
    End Sub
    Private Sub loadmacrofromurlToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles loadmacrofromurlToolStripMenuItem2.Click
        OpenConditionsPage("")
    End Sub
    Private Sub toolMenuFileCopyMoveDelete_Click(sender As Object, e As EventArgs) Handles toolMenuFileCopyMoveDelete.Click
        OpenConditionsPage("")
    End Sub
#End Region

End Class
