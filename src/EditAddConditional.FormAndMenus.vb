Partial Public Class EditAddConditional
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs each time the form loads and relies on shared fields already holding their values:
    ''' boolIsOnTop for the topmost state, intEditAddEntry_loop for the line number and
    ''' boolAddANDAction for the radio buttons. Example: intEditAddEntry_loop 4 gives intListNumber
    ''' 5, turning the zero-based loop index into a one-based line number.
    ''' </summary>
    Private Sub EditAddConditional_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'set to top if on top
        If boolIsOnTop Then
            ' Both the main window and this dialog are made topmost, so the dialog cannot end up
            ' behind a topmost main window. The returned values are not used.
            Dim GetTopMain = SetTopMostWindow(Main.Handle, True)
            ' Main here is the Main default instance, and Visual Basic keeps default instances per
            ' thread. When the dialog is opened from another thread, that handle can belong to a
            ' different form than the one on screen.
            Dim GetTopMe = SetTopMostWindow(Me.Handle, True)
        End If

        'allow conditional text to update after a specific delay
        TimerConditionalText.Start()

        'updating the label displaying what line we are about to edit
        'it becomes intListNumber
        intListNumber = intEditAddEntry_loop + 1
        ' Cleared on each load, so an object label left over from an earlier use of this form does
        ' not show on the next edit.
        lbl4Object.Text = ""

        'change radio option if last edit was AND action
        If boolAddANDAction Then
        Else
            ' Reached only when boolAddANDAction is False. The True branch is empty, so after an
            ' AND action the FOR, IF and NOT radios keep whatever enabled state they already had.
            ' This is the only place here that switches all three back on.
            radFor.Enabled = True
            radIF.Enabled = True
            radNOT.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Every close passes through here, whether it comes from OK, Cancel, the Close menu item, the
    ''' window's close button or the Add menu item. The warnings are tested in a fixed order. The
    ''' first match either asks Yes or No or, for THEN - ELSE, rewrites the stored text without
    ''' asking. A No answer cancels the close.
    ''' </summary>
    Private Sub EditAddConditional_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


        'allow dialog to stay open if error when click OK
        If DialogResult = DialogResult.OK Then

            ' Only one warning is shown per close, the first that matches. If the ELSE flag is set
            ' with a CONTINUE action, the RUN ACTION warnings below are never reached. Comparisons
            ' use ToUpper, so the field text matches in any case.
            If boolElse = True _
                    AndAlso (str4text.ToUpper = "CONTINUE") Then

                'warn that continue action will cancel else on first line
                Dim strSA As MsgBoxResult = MsgBox("Your first condition has a 'CONTINUE' action" & _
                                                   " before a following ELSE secondary condition." & vbNewLine & vbNewLine & _
                                                   "With the CONTINUE action first, the second ELSE condition will never run." & vbNewLine & _
                                                   "The first condition will always wait for the CONTINUE to be true before continuing and will skip the ELSE." & _
                                                   vbNewLine & vbNewLine & "Would you like to add this condition anyway?", _
                                                   MsgBoxStyle.YesNo, "CONTINUE action cancels ELSE")
                ' Yes falls through the empty branch to the cleanup at the end, and the condition
                ' closes as entered.
                If strSA = MsgBoxResult.Yes Then
                Else
                    ' Cancelling the close keeps the dialog open for editing. Return skips the
                    ' flag reset and timer stops below, so both timers keep running while the
                    ' dialog stays up.
                    e.Cancel = True
                    Return
                End If

            ElseIf boolElse = True _
                    AndAlso (str1text.ToUpper = "RUN ACTION") Then

                ' Matches only when the ELSE flag is set, str1text is RUN ACTION and str4text is
                ' not CONTINUE, since the CONTINUE combination is caught first.
                Dim strSA As MsgBoxResult = MsgBox("Your first condition is a 'RUN ACTION' before a " & _
                                                   "following ELSE secondary condition." & vbNewLine & vbNewLine & _
                                                   "With a RUN ACTION first, the second ELSE condition will never run." & vbNewLine & _
                                                   "The RUN ACTION will always run and will skip the ELSE." & vbNewLine & vbNewLine & "Would you like to add this condition anyway?", _
                                                   MsgBoxStyle.YesNo, "RUN ACTION cancels ELSE")
                ' As with the CONTINUE warning, Yes lets the close go ahead unchanged.
                If strSA = MsgBoxResult.Yes Then
                Else
                    ' No cancels the close. The Return again leaves both timers running while the
                    ' editor stays open.
                    e.Cancel = True
                    Return
                End If

            ElseIf (str1text.ToUpper = "RUN ACTION") And (strConditionStatement.ToUpper.EndsWith("THEN") Or _
                   strConditionStatement.ToUpper.EndsWith("THEN - ELSE")) Then

                ' Reached only with boolElse False, because a True flag with RUN ACTION is caught
                ' above. The plain And and Or evaluate every part, so strConditionStatement is
                ' upper-cased and tested even when str1text is not RUN ACTION.
                Dim strSA As MsgBoxResult = MsgBox("THEN or THEN - ELSE must be from called from an IF " & _
                                                   "condition if you wish to form an IF block." & vbNewLine & vbNewLine & _
                                                   "Calling THEN or THEN - ELSE from a RUN ACTION statement" & _
                                                   " will fail." & vbNewLine & vbNewLine & _
                                                   "Would you like to add this condition anyway?", _
                                                   MsgBoxStyle.YesNo, "RUN ACTION not compatible with THEN or ELSE")
                ' Yes closes without the THEN - ELSE rewrite below, because only one branch of
                ' this chain runs. A RUN ACTION statement ending in THEN - ELSE is therefore
                ' stored with that ending intact.
                If strSA = MsgBoxResult.Yes Then
                Else
                    e.Cancel = True
                    Return
                End If

            ElseIf strConditionStatement.ToUpper.EndsWith(strDelim & "THEN - ELSE") Then

                'if THEN - ELSE was selected then we need to remove this from the strConditionStatement string 
                'so this isnt over written when executing commands.vb
                strEditAddEntry_edit = strEditAddEntry_edit.Remove(strConditionStatement.Length - 11, 11)

                ' The Remove above cuts the last 11 characters, the length of "THEN - ELSE", at a
                ' start taken from strConditionStatement's length. So strEditAddEntry_edit must be
                ' at least as long and must end with the same text. Example: for a 40-character
                ' statement, characters 29 to 39 are removed and THEN is appended. Only a first
                ' field other than RUN ACTION gets here, and this branch asks nothing, so the
                ' close always goes ahead.
                strEditAddEntry_edit = strEditAddEntry_edit & "THEN"
                ' The stored text now ends in plain THEN, so this property is the only record that
                ' THEN - ELSE was chosen. The caller has to read it after the dialog closes.
                strEditAddConditional_pass = "THEN - ELSE"

            ElseIf (str2text.ToUpper = "LAST CONDITION") AndAlso _
                    (str4text.ToUpper = "CONTINUE") Then

                'warn that a false LAST CONDITION with CONTINUE will loop
                Dim strSA As MsgBoxResult = MsgBox("The LAST CONDITION has been set with a CONTINUE action." & _
                                                   vbNewLine & vbNewLine & _
                                                   "If LAST CONDITION evaluates false here the condition will loop until the macro is manually stopped." & _
                                                   vbNewLine & _
                                                   "CONTINUE to not recommended here." & _
                                                   vbNewLine & vbNewLine & "Would you like to add this condition anyway?", _
                                                   MsgBoxStyle.YesNo, "LAST CONDITION with CONTINUE action")
                ' Skipped when the statement ends in THEN - ELSE or when any earlier branch
                ' matched. So a LAST CONDITION with CONTINUE and the ELSE flag set gets the
                ' CONTINUE-before-ELSE warning instead. Yes lets it close as entered.
                If strSA = MsgBoxResult.Yes Then
                Else
                    ' No keeps the editor open so a different action can be chosen.
                    e.Cancel = True
                    Return
                End If

            End If

        End If

        ' These steps run only when the close goes ahead. They end the mouse movement mode and
        ' stop both timers so nothing keeps ticking after the dialog is gone.
        boolMouseMovementCondition = False
        TimerConditionalText.Stop()
        ' Load starts only TimerConditionalText. Stopping TimerProcessRunning when it is not
        ' running has no effect, so this line can run on every close.
        TimerProcessRunning.Stop()

    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click

        ' Only a successful doOk sets OK and closes, so the combination warnings in FormClosing
        ' apply to that path alone. A refused statement keeps the editor open for correction.
        If doOk() Then
            ' OK is set before Close so that FormClosing finds the OK result and runs its
            ' warnings.
            DialogResult = DialogResult.OK
            ' Close raises FormClosing, where a No answer to a warning cancels it and the editor
            ' stays open.
            Close()
        End If

    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel closes straight away, since FormClosing checks only an OK result.
        DialogResult = DialogResult.Cancel
        ' With a Cancel result, FormClosing skips every warning and only resets
        ' boolMouseMovementCondition and stops the timers.
        Close()
    End Sub

    Private Sub PBYing_Click(sender As Object, e As EventArgs) Handles PBYing.Click

        ' The image is set on every click. After the first click it is already this resource, so
        ' later clicks change nothing visible.
        PBYing.Image = My.Resources.Yin_Yang_24

    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseToolStripMenuItem.Click

        ' Goes through FormClosing like every other close, so the mouse movement flag and the
        ' timers are reset unless a warning cancels it.
        Me.Close()

    End Sub
    Private Sub CopyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem.Click

        Try
            ' When nothing is selected the whole text is copied. Clipboard.SetText throws when
            ' given an empty string, and also when another program holds the clipboard. The empty
            ' Catch turns both cases into a silent no-op.
            If rtxtConditionalText.SelectedText = "" Then
                My.Computer.Clipboard.SetText(rtxtConditionalText.Text)
            Else

                My.Computer.Clipboard.SetText(rtxtConditionalText.SelectedText)

            End If

        Catch ex As Exception
        End Try


    End Sub
    Private Sub PasteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        ' This replaces the whole box instead of inserting at the cursor. GetText returns an empty
        ' string when the clipboard holds no text, so pasting then clears the box.
        rtxtConditionalText.Text = My.Computer.Clipboard.GetText
    End Sub

    Private Sub ShowTipsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowTipsToolStripMenuItem.Click

        ' Each click flips the setting. The tips are shown only on the click that turns it on, and
        ' only while at least one of the three values is empty, since the tests are joined with
        ' Or. The click that turns it off does not hide tips already on screen.
        If boolShowHelpNotification = False Then

            ' Turned on before the empty-value test, so the setting flips even when no tip appears
            ' because all three values are filled.
            boolShowHelpNotification = True

            'only show if cmds are null
            If str2value = "" _
                Or str3value = "" _
                Or str4value = "" Then
                ' Each step has its own ToolTip component, so the four tips can stay on screen
                ' together. Each is anchored to the control it describes: radRun, then cmb_2,
                ' cmb_3 and cmb_4.
                ToolTipPop.ToolTipTitle = "1. Select Condition"
                ToolTipPop.Show("To start select the type of condition", Me.radRun)

                ToolTipPop2.ToolTipTitle = "2. Select Object"
                ToolTipPop2.Show("Select an object for your condition to evaluate", Me.cmb_2)

                ToolTipPop3.ToolTipTitle = "3. Select Operator"
                ToolTipPop3.Show("Choose an evaluation operator for your condition", Me.cmb_3)

                ToolTipPop4.ToolTipTitle = "4. Select Action"
                ToolTipPop4.Show("Choose the action to perform when your condition matches", Me.cmb_4)

            End If

        Else
            boolShowHelpNotification = False
        End If

    End Sub
    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click

        ' This runs when the help menu is clicked, so the tips item's caption always names the
        ' action its next click will take.
        If boolShowHelpNotification = False Then
            ' Example: with boolShowHelpNotification False the item reads "Turn on help info
            ' notification". Clicking it sets the flag to True, and the next time Help opens the
            ' caption becomes "Turn off help info notification".
            ShowTipsToolStripMenuItem.Text = "Turn on help info notification"
        Else
            ShowTipsToolStripMenuItem.Text = "Turn off help info notification"
        End If

    End Sub
    Private Sub ClearToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ClearToolStripMenuItem1.Click
        doClear(False) 'clear all text
    End Sub
    Private Sub AddToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddToolStripMenuItem.Click

        ' Setting DialogResult to something other than None closes a dialog shown with ShowDialog.
        ' Because the result is Yes and not OK, none of the combination warnings in FormClosing
        ' run on this path. If doOk fails, nothing changes and the dialog stays open.
        If Me.doOk Then DialogResult = DialogResult.Yes

    End Sub


    ''' <summary>
    ''' Each help item opens the section for one condition type through the shell, which hands the
    ''' web address to the default browser. Process.Start throws if no program is registered to open
    ''' it, and these handlers do not catch that.
    ''' </summary>
    Private Sub FToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FToolStripMenuItem.Click
        ' Opens the same section as StringVariableToolStripMenuItem_Click further down. The two
        ' items are separate entries that lead to one place.
        Process.Start("https://www.macrodocs.example/conditions.html#string_variable")
    End Sub

    Private Sub IntegerVariablesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles IntegerVariablesToolStripMenuItem1.Click
        ' Opens the same section as IntegerVariableToolStripMenuItem_Click further down.
        Process.Start("https://www.macrodocs.example/conditions.html#integer_variable")
    End Sub
    Private Sub RandomVariablesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RandomVariablesToolStripMenuItem1.Click
        ' Each handler passes one fixed address. Adding a topic to the help menu needs a new item,
        ' plus a handler with its own Handles clause and section name.
        Process.Start("https://www.macrodocs.example/conditions.html#random_integer_variable")
    End Sub
    Private Sub IFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFToolStripMenuItem.Click
        ' The condition-type items from here through FOR each open their own section.
        Process.Start("https://www.macrodocs.example/conditions.html#IF")
    End Sub
    Private Sub ELSEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ELSEToolStripMenuItem.Click
        ' ELSE has a section apart from the shared THEN - ELSE section below.
        Process.Start("https://www.macrodocs.example/conditions.html#else")
    End Sub
    Private Sub ANDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ANDToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#and")
    End Sub
    Private Sub IFNITToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFNITToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#IFNOT")
    End Sub
    Private Sub THENTHENELSEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles THENTHENELSEToolStripMenuItem.Click
        ' One section covers both THEN and THEN - ELSE, the two endings that FormClosing checks.
        Process.Start("https://www.macrodocs.example/conditions.html#thenelse")
    End Sub
    Private Sub RUNACTIONToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RUNACTIONToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#RUNACTION")
    End Sub
    Private Sub FORToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FORToolStripMenuItem.Click
        ' FOR has its own section. NEXT FOR, which ends the loop, has a separate one among the
        ' actions below.
        Process.Start("https://www.macrodocs.example/conditions.html#for")
    End Sub
    Private Sub FileFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileFolderToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#fileandfolder")
    End Sub
    Private Sub FileSizeAndFolderSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileSizeAndFolderSizeToolStripMenuItem.Click
        ' One section covers both file size and folder size.
        Process.Start("https://www.macrodocs.example/conditions.html#filesizeandfoldersize")
    End Sub
    Private Sub FileMD5HashToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileMD5HashToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#file_hash")
    End Sub
    Private Sub ToolStripMenuItemLastCondition_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemLastCondition.Click
        ' LAST CONDITION, the object FormClosing warns about when it is paired with CONTINUE, has
        ' its own section.
        Process.Start("https://www.macrodocs.example/conditions.html#lastcondition")
    End Sub
    Private Sub ProcessNameAndProcessIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProcessNameAndProcessIDToolStripMenuItem.Click
        ' One section covers both process name and process ID.
        Process.Start("https://www.macrodocs.example/conditions.html#processnameandprocessid")
    End Sub
    Private Sub FolderFileCountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FolderFileCountToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#folderfilecount")
    End Sub
    Private Sub TimeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TimeToolStripMenuItem.Click
        ' Time, date, and time and date are three separate sections rather than one shared
        ' section.
        Process.Start("https://www.macrodocs.example/conditions.html#time")
    End Sub
    Private Sub DateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#date")
    End Sub
    Private Sub TimeAndDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TimeAndDateToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#timeanddate")
    End Sub
    Private Sub KeyboardKeypressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KeyboardKeypressToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#keyboardkeypress")
    End Sub
    Private Sub ToolStripMenuItemIDLE_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemIDLE.Click
        Process.Start("https://www.macrodocs.example/conditions.html#idle")
    End Sub
    Private Sub MousePOSEqualsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePOSEqualsToolStripMenuItem.Click
        ' Mouse position equals and mouse position near open separate sections.
        Process.Start("https://www.macrodocs.example/conditions.html#mousepositionequals")
    End Sub
    Private Sub MousePOSNearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePOSNearToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#mousepositionnear")
    End Sub

    Private Sub ClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClipboardToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#clipboard")
    End Sub
    Private Sub ToolStripMenuDetectImage_Click(sender As Object, e As EventArgs) Handles ToolStripMenuDetectImage.Click
        ' DETECT IMAGE is the object whose image value DialogMouseToImage builds when
        ' boolDetectImage is True.
        Process.Start("https://www.macrodocs.example/conditions.html#detectimage")
    End Sub
    Private Sub ToolStripMenuItem2OCR_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2OCR.Click
        ' The OCR object's value comes from DialogOCR.
        Process.Start("https://www.macrodocs.example/conditions.html#ocr")
    End Sub
    Private Sub PixelColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PixelColorToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#pixelcolor")
    End Sub

    Private Sub PixelRangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PixelRangeToolStripMenuItem.Click
        ' PIXEL RANGE is the object whose area DialogPictureArea picks.
        Process.Start("https://www.macrodocs.example/conditions.html#pixelrange")
    End Sub
    Private Sub ToolStripMenuItemPixelVariable_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemPixelVariable.Click
        Process.Start("https://www.macrodocs.example/conditions.html#pixelvariable")
    End Sub
    Private Sub WindowTitleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WindowTitleToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#windowtitle")
    End Sub
    Private Sub NetworkHostPingReplyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NetworkHostPingReplyToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#networkhostpingreply")
    End Sub
    Private Sub NetworkPacketDetectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NetworkPacketDetectedToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#networkpacketdetected")
    End Sub
    Private Sub ReceiveUDPPacketStringToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReceiveUDPPacketStringToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#receiveudppacketstring")
    End Sub
    Private Sub TCPPortOpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TCPPortOpenToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#tcpportopen")
    End Sub

    Private Sub StringVariableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StringVariableToolStripMenuItem.Click
        ' Same target as FToolStripMenuItem_Click above.
        Process.Start("https://www.macrodocs.example/conditions.html#string_variable")
    End Sub
    Private Sub IntegerVariableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IntegerVariableToolStripMenuItem.Click
        ' Same target as IntegerVariablesToolStripMenuItem1_Click above.
        Process.Start("https://www.macrodocs.example/conditions.html#integer_variable")
    End Sub
    Private Sub DecimalVariableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DecimalVariableToolStripMenuItem.Click
        ' Decimal and boolean variables each have a single item, with no duplicate entry.
        Process.Start("https://www.macrodocs.example/conditions.html#decimal_variable")
    End Sub
    Private Sub booleanvariableToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles booleanvariableToolStripMenuItem1.Click
        Process.Start("https://www.macrodocs.example/conditions.html#booleanvariable")
    End Sub

    Private Sub ExistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExistToolStripMenuItem.Click
        ' From here the items cover the operators, one section each.
        Process.Start("https://www.macrodocs.example/conditions.html#exist")
    End Sub
    Private Sub NotExistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotExistToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#notexist")
    End Sub
    Private Sub IsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IsToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#is")
    End Sub
    Private Sub ToolStripMenuItemMatches_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemMatches.Click
        ' MATCHES has a section apart from IS.
        Process.Start("https://www.macrodocs.example/conditions.html#matches")
    End Sub
    Private Sub IsNotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IsNotToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#isnot")
    End Sub
    Private Sub ChangesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangesToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#changes")
    End Sub
    Private Sub FileContainsStringToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileContainsStringToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#filecontainsstring")
    End Sub
    Private Sub FileContainsStringRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileContainsStringRToolStripMenuItem.Click
        ' Opens a section separate from the one for the file contains string item above.
        Process.Start("https://www.macrodocs.example/conditions.html#filescontainsstring-r")
    End Sub

    Private Sub ContainsMenuItem1_Click(sender As Object, e As EventArgs) Handles ContainsMenuItem1.Click
        Process.Start("https://www.macrodocs.example/conditions.html#contains")
    End Sub
    Private Sub ContainsCMenuItem2_Click(sender As Object, e As EventArgs) Handles ContainsCMenuItem2.Click
        ' CONTAINS and this C variant open separate sections.
        Process.Start("https://www.macrodocs.example/conditions.html#containsc")
    End Sub

    Private Sub GreaterThanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GreaterThanToolStripMenuItem.Click
        ' One section covers both greater than and greater than or equal.
        Process.Start("https://www.macrodocs.example/conditions.html#greaterthanandgreaterthanequalto")
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' ToolStripMenuItem3 opens the section on less than and less than or equal, the
        ' counterpart of the item above.
        Process.Start("https://www.macrodocs.example/conditions.html#lessthanandlessthanequalto")
    End Sub

    Private Sub SourceAddressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SourceAddressToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#sourceaddress")
    End Sub
    Private Sub DestinationAddressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DestinationAddressToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#destinationaddress")
    End Sub
    Private Sub PacketContainsStringToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PacketContainsStringToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#packetcontainsstring")
    End Sub
    Private Sub PacktetTypeTCPAndPacketTypeUDPPacketTypeICMPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PacktetTypeTCPAndPacketTypeUDPPacketTypeICMPToolStripMenuItem.Click
        ' One section covers all packet-type checks under this single item.
        Process.Start("https://www.macrodocs.example/conditions.html#packettype")
    End Sub
    Private Sub PacketCountTCPUDPICMPAndPacketCountTotalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PacketCountTCPUDPICMPAndPacketCountTotalToolStripMenuItem.Click
        ' One section covers the per-type packet counts and the total count.
        Process.Start("https://www.macrodocs.example/conditions.html#packetcount")
    End Sub
    Private Sub PacketSourcePortNumberPacketDestPortNumberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PacketSourcePortNumberPacketDestPortNumberToolStripMenuItem.Click
        ' One section covers both the source and the destination port number.
        Process.Start("https://www.macrodocs.example/conditions.html#packetsourceportnumberandpacketdestportnumber")
    End Sub

    Private Sub StringFoundToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StringFoundToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#stringfound")
    End Sub

    Private Sub ContinueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContinueToolStripMenuItem.Click
        ' From here the items cover actions. CONTINUE is the action that FormClosing warns about
        ' before an ELSE or after LAST CONDITION.
        Process.Start("https://www.macrodocs.example/conditions.html#continue")
    End Sub

    Private Sub StopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#stop")
    End Sub

    Private Sub PauseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PauseToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#pause")
    End Sub
    Private Sub ClearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearToolStripMenuItem.Click
        ' Opens the CLEAR action's section. It has nothing to do with the Clear menu item, which
        ' calls doClear.
        Process.Start("https://www.macrodocs.example/conditions.html#clear")
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#exit")
    End Sub
    Private Sub ExitForStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitForStripMenuItem.Click
        ' EXIT FOR has a section apart from EXIT above.
        Process.Start("https://www.macrodocs.example/conditions.html#exitfor")
    End Sub
    Private Sub SetTitleMenuItem_Click(sender As Object, e As EventArgs) Handles SetTitleMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#settitle")
    End Sub
    Private Sub TexttoSpeechToolItem_Click(sender As Object, e As EventArgs) Handles TexttoSpeechToolItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#texttospeech")
    End Sub
    Private Sub PlaySystemSoundToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlaySystemSoundToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#playsystemsound")
    End Sub
    Private Sub DrawStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DrawStripMenuItem1.Click
        Process.Start("https://www.macrodocs.example/conditions.html#draw")
    End Sub
    Private Sub ToolStripMenuItemDefinePixelRangeVariable_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemDefinePixelRangeVariable.Click
        ' DEFINE PIXEL RANGE VARIABLE is the action whose area DialogPictureArea picks.
        Process.Start("https://www.macrodocs.example/conditions.html#definepixelrangevariable")
    End Sub
    Private Sub ToolStripMenuItemPixelRangeSave_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemPixelRangeSave.Click
        Process.Start("https://www.macrodocs.example/conditions.html#pixelrangesave")
    End Sub
    Private Sub PixelCaptureMenuItem2_Click(sender As Object, e As EventArgs) Handles PixelCaptureMenuItem2.Click
        Process.Start("https://www.macrodocs.example/conditions.html#pixelcapture")
    End Sub
    Private Sub ToolStripMenuItemMouseClick_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemMouseClick.Click
        Process.Start("https://www.macrodocs.example/conditions.html#mouseclick")
    End Sub
    Private Sub NextForMenuItem1_Click(sender As Object, e As EventArgs) Handles NextForMenuItem1.Click
        ' NEXT FOR has its own section, separate from the FOR condition type above.
        Process.Start("https://www.macrodocs.example/conditions.html#nextfor")
    End Sub
    Private Sub ToolStripMenuItemMousetoImage_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemMousetoImage.Click
        ' MOUSE TO IMAGE is the action whose value DialogMouseToImage builds when boolDetectImage
        ' is False.
        Process.Start("https://www.macrodocs.example/conditions.html#mousetoimage")
    End Sub
    Private Sub MouseMovementMenuItem2_Click(sender As Object, e As EventArgs) Handles MouseMovementMenuItem2.Click
        Process.Start("https://www.macrodocs.example/conditions.html#mousemovement")
    End Sub
    Private Sub keypressfromfilemenuitem_Click(sender As Object, e As EventArgs) Handles keypressfromfilemenuitem.Click
        ' Keypress from file opens a section separate from plain keypress below.
        Process.Start("https://www.macrodocs.example/conditions.html#keypressfromfile")
    End Sub
    Private Sub KeypressMenuItem_Click(sender As Object, e As EventArgs) Handles KeypressMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#keypress")
    End Sub
    Private Sub GotoMacroLineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GotoMacroLineToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#gotomacroline")
    End Sub

    Private Sub LoadMacroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadMacroToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#loadmacro")
    End Sub

    Private Sub AddMacroFromFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddMacroFromFileToolStripMenuItem.Click
        Process.Start("https://www.macrodocs.example/conditions.html#addmacrofromfile")
    End Sub

    Private Sub WaitSecondsMinutesHoursToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WaitSecondsMinutesHoursToolStripMenuItem.Click
        ' One section covers waits in seconds, minutes or hours.
        Process.Start("https://www.macrodocs.example/conditions.html#wait")
    End Sub

    Private Sub LogOffRestartShutdownComputerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogOffRestartShutdownComputerToolStripMenuItem.Click
        ' One section covers log off, restart and shutdown.
        Process.Start("https://www.macrodocs.example/conditions.html#logoff")
    End Sub
    Private Sub addmacrofromurluItem2_Click(sender As Object, e As EventArgs) Handles addmacrofromurluItem2.Click
        ' Add macro from URL has a section apart from add macro from file above.
        Process.Start("https://www.macrodocs.example/conditions.html#addmacrofromurl")
    End Sub
End Class
