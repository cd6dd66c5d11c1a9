' Turns a choice in the second condition combo box into the second operand of a conditional line.
' The upper-cased choice goes into str2text, or into str2Etext when boolElse is set, and each
' branch writes its operand into the matching str2value or str2Evalue field, so one handler serves
' both the IF and the ELSE side. Before branching it hides every optional editor and clears the
' mouse-capture flag, then gathers the operand from dialogs, input boxes, date pickers, running
' processes or network adapters. Compound operands are built from parts joined with '::'.
' ComboAllowedChoices runs at the end unless a branch has returned early.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Runtime.InteropServices
Partial Public Class EditAddConditional
    Inherits System.Windows.Forms.Form

    Private Sub cmb_2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_2.SelectedIndexChanged
        ' The text is stored upper-cased so that it matches the upper-case Case labels below
        ' however the item is cased. boolElse decides whether the IF side (str2text) or the ELSE
        ' side (str2Etext) receives it.
        If boolElse Then str2Etext = cmb_2.Text.ToUpper Else str2text = cmb_2.Text.ToUpper()


        ' This is the Select Case key. A choice that matches no Case sets no operand but still
        ' reaches ComboAllowedChoices.
        Dim input As String = cmb_2.Text.ToUpper()


        TimerConditionalText.Start()

        ' Every optional editor is hidden first so that controls shown for an earlier choice do
        ' not linger. Each Case shows only the ones it needs. The file dialog filter is also
        ' cleared, so the FILE choices open it without a filter set here.
        Me.DateTimePickerConditional2.Visible = False
        Me.cmb_2_Processes.Visible = False
        Me.cmbNetAdapters.Visible = False
        Me.txtMousePos2.Visible = False
        Me.boolConditional_MousePos = False
        Me.txtcmb3Value.Visible = False
        Me.pbCurrentSize.Visible = False
        Me.txtcmb4Value.Visible = False
        Me.lbl4Object.Visible = False
        Me.OFDConditional.Filter = ""

        Select Case input

            Case "LAST CONDITION"

                ' LAST CONDITION takes the fixed operand EVALUATION instead of a value from the
                ' user.
                If boolElse Then str2Evalue = "EVALUATION" Else str2value = "EVALUATION"
                If boolShowHelpNotification Then ShowToolTipcmb3()

            Case "EACH"

                If boolElse Then str2Evalue = "EACH" Else str2value = "EACH"

            Case "I"

                If boolElse Then str2Evalue = "I" Else str2value = "I"

            ' FILE, FILE SIZE and FILE HASH share one flow: the full chosen path becomes the
            ' operand. If the dialog is cancelled, the operand field keeps whatever value it
            ' already held.
            Case "FILE"

                If Me.OFDConditional.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    strLoadedPath = OFDConditional.FileName
                    strLoadedName = OFDConditional.SafeFileName

                    If boolElse Then str2Evalue = strLoadedPath Else str2value = strLoadedPath
                    If boolShowHelpNotification Then ShowToolTipcmb3()

                End If

            Case "FILE SIZE"

                If Me.OFDConditional.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    strLoadedPath = OFDConditional.FileName
                    strLoadedName = OFDConditional.SafeFileName

                    If boolElse Then str2Evalue = strLoadedPath Else str2value = strLoadedPath
                    If boolShowHelpNotification Then ShowToolTipcmb3()

                End If

            Case "FILE HASH"

                If Me.OFDConditional.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    strLoadedPath = OFDConditional.FileName
                    strLoadedName = OFDConditional.SafeFileName

                    If boolElse Then str2Evalue = strLoadedPath Else str2value = strLoadedPath
                    If boolShowHelpNotification Then ShowToolTipcmb3()

                End If

            ' FOLDER, FOLDER SIZE and FOLDER FILE COUNT store the selected folder path, and a
            ' cancel leaves the operand unchanged. strLoadedName is not updated in these branches,
            ' so it can still hold the name of an earlier file.
            Case "FOLDER"
                If FBDCondition.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    strLoadedPath = FBDCondition.SelectedPath

                    If boolElse Then str2Evalue = strLoadedPath Else str2value = strLoadedPath
                    If boolShowHelpNotification Then ShowToolTipcmb3()

                End If

            Case "FOLDER SIZE"
                If FBDCondition.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    strLoadedPath = FBDCondition.SelectedPath

                    If boolElse Then str2Evalue = strLoadedPath Else str2value = strLoadedPath
                    If boolShowHelpNotification Then ShowToolTipcmb3()

                End If

            Case "FOLDER FILE COUNT"
                If FBDCondition.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    strLoadedPath = FBDCondition.SelectedPath

                    If boolElse Then str2Evalue = strLoadedPath Else str2value = strLoadedPath
                    If boolShowHelpNotification Then ShowToolTipcmb3()

                End If

            ' IDLE builds seconds followed by optional ::BREAK, ::NOMOUSE and ::NOKEYS flags,
            ' always in that order. For example, 30 with Yes to BREAK and NOKEYS gives
            ' 30::BREAK::NOKEYS.
            Case "IDLE"
                ' InputBox returns a String, and an empty one when cancelled, whatever the
                ' variable name suggests.
                Dim intTimeSeconds = InputBox("Enter the time in seconds for the idle check: ", "IDLE Seconds", "1")
                ' The operand is cleared here and only copied from the text box at the end, so
                ' that it includes every flag appended in between.
                If boolElse Then str2Evalue = "" Else str2value = ""
                Me.txtMousePos2.Visible = True
                txtMousePos2.Text = intTimeSeconds
                Dim BreakMsgResults = MsgBox("BREAK on detection?" & vbCrLf & vbCrLf & "BREAK skips the time value early if non-idle activity is detected (default NO).", MsgBoxStyle.YesNo, "BREAK Y/N")
                If BreakMsgResults = vbYes Then
                    txtMousePos2.Text = txtMousePos2.Text & "::BREAK"
                End If
                Dim MouseIdleCheckResults = MsgBox("NO MOUSE detection?" & vbCrLf & vbCrLf & "NOMOUSE skips mouse idle detection (default NO).", MsgBoxStyle.YesNo, "NOMOUSE Y/N")
                If MouseIdleCheckResults = vbYes Then
                    txtMousePos2.Text = txtMousePos2.Text & "::NOMOUSE"
                End If
                Dim KeyboardIdleCheckResults = MsgBox("NO KEYS detection?" & vbCrLf & vbCrLf & "NOKEYS skips keypress idle detection (default NO).", MsgBoxStyle.YesNo, "NOMOUSE Y/N")
                If KeyboardIdleCheckResults = vbYes Then
                    txtMousePos2.Text = txtMousePos2.Text & "::NOKEYS"
                End If
                If boolShowHelpNotification Then
                    Me.ToolTipPop.ToolTipTitle = "IDLE:"
                    Me.ToolTipPop.Show("Evaluate IDLE time in seconds", txtMousePos2)
                End If
                ' An empty seconds value leaves the focus in txtMousePos2 so that the number can
                ' be typed by hand.
                If intTimeSeconds = "" Then
                    Me.txtMousePos2.Select()
                End If

                If boolElse Then str2Evalue = txtMousePos2.Text Else str2value = txtMousePos2.Text

            ' The list is refilled from the processes running at this moment. The operand is read
            ' from cmb_2_Processes.Text as it stands when this handler runs.
            Case "PROCESS NAME"
                Me.cmb_2_Processes.Visible = True
                cmb_2_Processes.Items.Clear()
                For Each proc As Process In Process.GetProcesses
                    cmb_2_Processes.Items.Add(proc.ProcessName)
                Next
                If boolShowHelpNotification Then
                    Me.ToolTipPop.ToolTipTitle = "Process: Name"
                    Me.ToolTipPop.Show("Select a local process name", Me.cmb_2_Processes)
                End If
                If boolElse Then str2Evalue = cmb_2_Processes.Text.ToUpper Else str2value = cmb_2_Processes.Text.ToUpper

            ' Process ids are added as Integer items. Upper-casing their text changes nothing
            ' because it holds only digits.
            Case "PROCESS ID"
                Me.cmb_2_Processes.Visible = True
                cmb_2_Processes.Items.Clear()
                For Each proc As Process In Process.GetProcesses
                    cmb_2_Processes.Items.Add(proc.Id)
                Next
                If boolShowHelpNotification Then
                    Me.ToolTipPop.ToolTipTitle = "Process: ID"
                    Me.ToolTipPop.Show("Select a local process ID", Me.cmb_2_Processes)
                End If

                If boolElse Then str2Evalue = cmb_2_Processes.Text.ToUpper Else str2value = cmb_2_Processes.Text.ToUpper

            ' TIME shows an up-down time picker, and the operand is the picker's text at this
            ' moment.
            Case "TIME"
                Me.DateTimePickerConditional2.CustomFormat = "HH:mm:ss"
                Me.DateTimePickerConditional2.Format = DateTimePickerFormat.Time
                Me.DateTimePickerConditional2.ShowUpDown = True
                Me.DateTimePickerConditional2.Visible = True

                If boolElse Then str2Evalue = DateTimePickerConditional2.Text Else str2value = DateTimePickerConditional2.Text

            ' DATE shows a drop-down picker in the Short date format, and the operand is its
            ' current text.
            Case "DATE"
                Me.DateTimePickerConditional2.CustomFormat = "ddd mm yy"
                Me.DateTimePickerConditional2.Format = DateTimePickerFormat.Short
                Me.DateTimePickerConditional2.ShowUpDown = False
                Me.DateTimePickerConditional2.Visible = True

                If boolElse Then str2Evalue = DateTimePickerConditional2.Text Else str2value = DateTimePickerConditional2.Text

            Case "TIME AND DATE"
                ' With the Custom format this pattern yields text like 14:05:09 followed by the
                ' two-digit day, the abbreviated month and the four-digit year, with no spaces
                ' between them.
                Me.DateTimePickerConditional2.CustomFormat = "HH:mm:ss ddMMMyyyy"
                Me.DateTimePickerConditional2.Format = DateTimePickerFormat.Custom
                Me.DateTimePickerConditional2.ShowUpDown = False
                Me.DateTimePickerConditional2.Visible = True

                If boolElse Then str2Evalue = DateTimePickerConditional2.Text Else str2value = DateTimePickerConditional2.Text

            ' KEYBOARD KEYPRESS leaves the operand empty. It raises boolFromEditAddConditional and
            ' moves focus to rtxtConditionalText before calling Main.ctrl_k.
            Case "KEYBOARD KEYPRESS"
                boolFromEditAddConditional = True
                If boolElse Then str2Evalue = "" Else str2value = ""
                Me.rtxtConditionalText.Select()
                Main.ctrl_k()

            ' While the modal message box is open, boolConditional_MousePos is true and
            ' TimerMouseXYConditional is running. The flag is cleared as soon as the box closes.
            ' The operand is copied from txtMousePos2 before this capture takes place.
            Case "MOUSE POSITION EQUALS"
                Me.txtMousePos2.Visible = True

                If boolElse Then str2Evalue = txtMousePos2.Text Else str2value = txtMousePos2.Text
                TimerMouseXYConditional.Start()
                Me.boolConditional_MousePos = True
                Dim myresults = MsgBox("Move the mouse into position And hit 'Enter' when ready", MsgBoxStyle.Information, "Set Mouse Postion")
                Me.boolConditional_MousePos = False
                If Me.boolShowHelpNotification Then ShowToolTipcmb3()

            ' NEAR captures the position the same way as EQUALS and then appends ::50::50 to the
            ' text box. These are the plus-or-minus 50 pixel margins for X and Y named in the
            ' message, and they can be edited afterwards.
            Case "MOUSE POSITION NEAR"
                Me.txtMousePos2.Visible = True
                If boolElse Then str2Evalue = txtMousePos2.Text Else str2value = txtMousePos2.Text
                Me.boolConditional_MousePos = True
                TimerMouseXYConditional.Start()
                Dim myresults = MsgBox("Move the mouse into position and hit 'Enter' on the keyboard." & vbCrLf & vbCrLf & "(NEAR = + or - 50 pixels around the X AND Y mouse cursor)" & vbCrLf &
                                       "The near X and Y value can be changed manually after the cursor position is chosen.", MsgBoxStyle.Information, "Set Mouse Postion")
                Me.boolConditional_MousePos = False
                SetText_txtMousePos(txtMousePos2.Text & "::50::50")
                If boolShowHelpNotification Then ShowToolTipcmb3()

            ' PING REPLY only shows txtMousePos2 and gives it focus. This branch assigns no
            ' operand.
            Case "NETWORK HOST PING REPLY"
                Me.txtMousePos2.Visible = True
                txtMousePos2.Focus()
                txtMousePos2.Select()

            ' Adapters are listed by their Name, and the array is kept in the form field
            ' mycomputerconnections. If enumeration throws, the exception is caught and the combo
            ' stays visible, possibly with a partial list and without the tooltip.
            Case "NETWORK PACKET DETECTED"
                Me.cmbNetAdapters.Visible = True
                Try
                    Me.cmbNetAdapters.Items.Clear()

                    mycomputerconnections = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                    Dim i As Integer
                    ' The loop runs from 0 to Length - 1, so an empty adapter array adds nothing.
                    For i = 0 To mycomputerconnections.Length - 1

                        Me.cmbNetAdapters.Items.Add(mycomputerconnections(i).Name)
                    Next i

                    Me.cmbNetAdapters.Focus()
                    Me.cmbNetAdapters.Select()

                    Me.ToolTipPop.ToolTipTitle = "Network Packet: Adaptor"
                    Me.ToolTipPop.Show("Select your network adaptor to read packets from", Me.cmbNetAdapters)
                Catch ex As Exception
                    Me.cmbNetAdapters.Visible = True
                End Try

                ' The operand is the adapter text present when the handler runs, which is empty
                ' until an item is chosen.
                If boolElse Then str2Evalue = cmbNetAdapters.Text Else str2value = cmbNetAdapters.Text

            ' UDP builds IP::port::text::timeout, for example ANY::41414::hello::0. An empty
            ' answer to the IP or port prompt (InputBox returns an empty string on cancel) stops
            ' the chain. The text and timeout parts are appended even when they are empty.
            Case "RECEIVE UDP PACKET STRING"
                Dim strFullStringIPorls As String = InputBox("Enter the source IP address or continue with the default ANY: ", "RECEIVE UDP PACKET STRING - Source IP", "ANY")
                If boolElse Then str2Evalue = "" Else str2value = ""
                Me.txtMousePos2.Visible = True
                ' If the IP is empty, the else branch copies txtMousePos2, which this branch has
                ' not set, into the operand.
                If strFullStringIPorls <> "" Then
                    If boolElse Then
                        str2Evalue &= strFullStringIPorls
                        txtMousePos2.Text = str2Evalue
                    Else
                        str2value &= strFullStringIPorls
                        txtMousePos2.Text = str2value
                    End If
                    strFullStringIPorls = ""

                    strFullStringIPorls = InputBox("Enter the source UDP port number or continue with the defaut 41414: ", "RECEIVE UDP PACKET STRING -  Source port number", "41414")
                    ' If the port is empty, the operand becomes the text box contents, which at
                    ' this point hold only the IP.
                    If strFullStringIPorls <> "" Then
                        If boolElse Then
                            str2Evalue &= "::" & strFullStringIPorls
                            txtMousePos2.Text = str2Evalue
                        Else
                            str2value &= "::" & strFullStringIPorls
                            txtMousePos2.Text = str2value
                        End If
                        strFullStringIPorls = ""

                        strFullStringIPorls = InputBox("Enter the packet text string: ", "RECEIVE UDP PACKET STRING -  Packet message text string")
                        If boolElse Then
                            str2Evalue &= "::" & strFullStringIPorls
                            txtMousePos2.Text = str2Evalue
                        Else
                            str2value &= "::" & strFullStringIPorls
                            txtMousePos2.Text = str2value
                        End If

                        strFullStringIPorls = ""

                        strFullStringIPorls = InputBox("Enter a timeout wait value in milliseconds or continue with the default 0 (default waits until a match): ", "RECEIVE UDP PACKET STRING -  Packet timeout value", "0")
                        If boolElse Then
                            str2Evalue &= "::" & strFullStringIPorls
                            txtMousePos2.Text = str2Evalue
                        Else
                            str2value &= "::" & strFullStringIPorls
                            txtMousePos2.Text = str2value
                        End If

                        ' An empty timeout leaves the focus in the text box for manual editing.
                        ' Otherwise the help tooltip may be shown.
                        If strFullStringIPorls = "" Then
                            txtMousePos2.Select()
                        Else
                            If boolShowHelpNotification Then ShowToolTipcmb3()
                        End If
                    Else
                        If boolElse Then str2Evalue = txtMousePos2.Text Else str2value = txtMousePos2.Text
                        txtMousePos2.Select()

                    End If
                Else
                    If boolElse Then str2Evalue = txtMousePos2.Text Else str2value = txtMousePos2.Text
                    Me.txtMousePos2.Select()
                End If

            Case "TCP PORT OPEN"
                Dim strFullStringIPorls As String = InputBox("Enter the IP address of the host to scan: ", "TCP PORT OPEN - Host IP", "127.0.0.1")
                If boolElse Then str2Evalue = "" Else str2value = ""
                Me.txtMousePos2.Visible = True
                If strFullStringIPorls <> "" Then
                    If boolElse Then
                        str2Evalue &= strFullStringIPorls
                        txtMousePos2.Text = str2Evalue
                    Else
                        str2value &= strFullStringIPorls
                        txtMousePos2.Text = str2value
                    End If
                    strFullStringIPorls = ""
                    strFullStringIPorls = InputBox("Enter the TCP port number to scan: ", "TCP PORT OPEN - Port Number", "41414")
                    If strFullStringIPorls <> "" Then
                        ' IsNumeric accepts forms such as 1e3 and 70000. CInt then gives 1000,
                        ' which passes the range check, or 70000, which fails it.
                        If Not IsNumeric(strFullStringIPorls) Then
                            Me.txtMousePos2.ForeColor = Color.Crimson
                            MsgBox("The value for the port is invalid.  Must be a number 1 through 65535.", MsgBoxStyle.Exclamation, "TCP PORT OPEN - Invalid Port")
                            Me.txtMousePos2.Select()
                            Return
                        Else
                            ' CInt throws on values too large for an Integer, such as 99999999999.
                            ' The catch treats that exception like an out-of-range port.
                            Try
                                Dim intport = CInt(strFullStringIPorls)
                                If intport <= 65535 And intport >= 1 Then
                                    ' Lime green marks a port that passed both checks. The colour
                                    ' stays until another check repaints it.
                                    Me.txtMousePos2.ForeColor = Color.LimeGreen
                                Else
                                    Me.txtMousePos2.ForeColor = Color.Crimson
                                    MsgBox("The value for the port is invalid.  A port is a value of 1 through 65535.", MsgBoxStyle.Exclamation, "TCP PORT OPEN - Invalid Port")
                                    Me.txtMousePos2.Select()
                                    Return
                                End If
                            Catch ex As Exception
                                Me.txtMousePos2.ForeColor = Color.Crimson
                                MsgBox("The value for the port is invalid.  A port is a value of 1 through 65535.", MsgBoxStyle.Exclamation, "TCP PORT OPEN - Invalid Port")
                                Me.txtMousePos2.Select()
                                Return
                            End Try
                        End If
                        ' The port is appended only after it has passed the numeric and 1 to 65535
                        ' checks.
                        If boolElse Then
                            str2Evalue &= "::" & strFullStringIPorls
                        Else
                            str2value &= "::" & strFullStringIPorls
                        End If
                        strFullStringIPorls = ""
                        strFullStringIPorls = InputBox("Enter a timeout value (ms) for return packets (default is 200 ms)", "TCP PORT OPEN - Timeout", "200")
                        If strFullStringIPorls <> "" Then
                            ' A non-numeric timeout returns after the port has already been
                            ' appended to the operand. The text box is not updated on that path
                            ' and still shows only the host.
                            If Not IsNumeric(strFullStringIPorls) Then
                                Me.txtMousePos2.ForeColor = Color.Crimson
                                MsgBox("The value for the timeout is not numeric.", MsgBoxStyle.Exclamation, "TCP PORT OPEN - Invalid Timeout")
                                Me.txtMousePos2.Select()
                                Return
                            End If
                        End If
                        If boolElse Then
                            str2Evalue &= "::" & strFullStringIPorls
                            txtMousePos2.Text = str2Evalue
                        Else
                            str2value &= "::" & strFullStringIPorls
                            txtMousePos2.Text = str2value
                        End If

                        ' As in the UDP branch, an empty timeout leaves the focus in the text box,
                        ' and a filled one may show the help tooltip.
                        If strFullStringIPorls = "" Then
                            txtMousePos2.Select()
                        Else
                            If boolShowHelpNotification Then ShowToolTipcmb3()
                        End If
                    Else
                        If boolElse Then str2Evalue = txtMousePos2.Text Else str2value = txtMousePos2.Text
                        txtMousePos2.Select()

                    End If
                Else
                    If boolElse Then str2Evalue = txtMousePos2.Text Else str2value = txtMousePos2.Text
                    txtMousePos2.Select()
                End If

            ' The four variable choices relabel ConditionalDialog's five radio buttons with a
            ' %NAME% placeholder and %NAME1% to %NAME4%, then show the dialog modally. The operand
            ' is strConditionalDialogResult after the dialog closes, which this handler does not
            ' assign.
            Case "BOOLEAN VARIABLE"

                ConditionalDialog.rad0.Text = "%BOOLEAN%"
                ConditionalDialog.rad1.Text = "%BOOLEAN1%"
                ConditionalDialog.rad2.Text = "%BOOLEAN2%"
                ConditionalDialog.rad3.Text = "%BOOLEAN3%"
                ConditionalDialog.rad4.Text = "%BOOLEAN4%"
                ConditionalDialog.ShowDialog()
                If boolElse Then str2Evalue = strConditionalDialogResult Else str2value = strConditionalDialogResult
                If boolShowHelpNotification Then
                    Me.ToolTipPop.ToolTipTitle = "Boolean variable"
                    Me.ToolTipPop.Show("Select which boolean variable to define", Me.cmb_2_Processes)
                End If

            Case "STRING VARIABLE"

                ConditionalDialog.rad0.Text = "%STRING%"
                ConditionalDialog.rad1.Text = "%STRING1%"
                ConditionalDialog.rad2.Text = "%STRING2%"
                ConditionalDialog.rad3.Text = "%STRING3%"
                ConditionalDialog.rad4.Text = "%STRING4%"
                ConditionalDialog.ShowDialog()
                If boolElse Then str2Evalue = strConditionalDialogResult Else str2value = strConditionalDialogResult
                If boolShowHelpNotification Then
                    Me.ToolTipPop.ToolTipTitle = "String variable"
                    Me.ToolTipPop.Show("Select which string variable to define", Me.cmb_2_Processes)
                End If

            Case "INTEGER VARIABLE"

                ConditionalDialog.rad0.Text = "%INTEGER%"
                ConditionalDialog.rad1.Text = "%INTEGER1%"
                ConditionalDialog.rad2.Text = "%INTEGER2%"
                ConditionalDialog.rad3.Text = "%INTEGER3%"
                ConditionalDialog.rad4.Text = "%INTEGER4%"
                ConditionalDialog.ShowDialog()
                If boolElse Then str2Evalue = strConditionalDialogResult Else str2value = strConditionalDialogResult
                If boolShowHelpNotification Then
                    Me.ToolTipPop.ToolTipTitle = "Integer variable"
                    Me.ToolTipPop.Show("Select which integer variable to define", Me.cmb_2_Processes)
                End If

            Case "DECIMAL VARIABLE"

                ConditionalDialog.rad0.Text = "%DECIMAL%"
                ConditionalDialog.rad1.Text = "%DECIMAL1%"
                ConditionalDialog.rad2.Text = "%DECIMAL2%"
                ConditionalDialog.rad3.Text = "%DECIMAL3%"
                ConditionalDialog.rad4.Text = "%DECIMAL4%"
                ConditionalDialog.ShowDialog()
                If boolElse Then str2Evalue = strConditionalDialogResult Else str2value = strConditionalDialogResult
                If boolShowHelpNotification Then
                    Me.ToolTipPop.ToolTipTitle = "Decimal variable"
                    Me.ToolTipPop.Show("Select which decimal variable to define", Me.cmb_2_Processes)
                End If

            ' boolDetectImage is set on the dialog before it is shown. Unlike the FILE choices,
            ' any result other than OK overwrites the operand with an empty string.
            Case "DETECT IMAGE"

                If boolShowHelpNotification Then
                    Me.ToolTipPop4.ToolTipTitle = "DETECT IMAGE"
                    Me.ToolTipPop4.Show("Use DETECT IMAGE to find an image on the screen and optionally move the mouse to that image", Me.txtcmb4Value)
                End If

                Dim ImageToDetect As String = ""
                DialogMouseToImage.boolDetectImage = True
                If DialogMouseToImage.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ImageToDetect = DialogMouseToImage.strMouseToImage
                    ImageToDetect = ImageToDetect.Trim() 'Always trim out that trailing empty line.
                End If

                If boolElse Then str2Evalue = ImageToDetect Else str2value = ImageToDetect

            Case "PIXEL COLOR"
                ' A cancel returns at once, so the operand is left untouched and
                ' ComboAllowedChoices is skipped.
                Dim results = DialogColorPicker.ShowDialog()

                If results = Windows.Forms.DialogResult.Cancel Then
                    results = Windows.Forms.DialogResult.None
                    Return
                End If

                ' strPixelColor is not assigned in this handler. The operand takes whatever value
                ' the field holds after the colour picker closes.
                If boolElse Then str2Evalue = strPixelColor Else str2value = strPixelColor

            Case "PIXEL VARIABLE"

                ' PIXEL VARIABLE stores the raw input text, which is empty if the box is
                ' cancelled.
                Dim strVariable1 = InputBox("Pixel range variable 1: ", "Pixel Range Variable - Variable 1")
                If boolElse Then str2Evalue = strVariable1 Else str2value = strVariable1

            ' PIXEL RANGE parses the area text by splitting on ':' and stripping any of [ X Y W H
            ' ] from both ends of each piece. Piece 0 is ignored and pieces 1 to 4 are X, Y, W and
            ' H. An input such as Area:[X10]:[Y20]:[W300]:[H40] gives At Location [X:10
            ' Y:20]::Size [W:300 H:40].
            Case "PIXEL RANGE"
                If DialogPictureArea.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim strPixelRangeFromDA As String = DialogPictureArea.strPictureAreaRange
                    Dim intSPixel_X1 As Integer
                    Dim intSPixel_Y1 As Integer
                    Dim intSPixel_W1 As Integer
                    Dim intSPixel_H1 As Integer

                    Try
                        Dim arrPictureArea() As String
                        ' Only upper-case letters are trimmed, so a lower-case x10 would reach
                        ' CInt unchanged and throw.
                        Dim arrTrim As Char() = ("[XYWH]").ToCharArray()
                        Dim intPictureAreaCount As Integer
                        arrPictureArea = Split(strPixelRangeFromDA, ":")
                        intPictureAreaCount = 0
                        For Each strPixelRangeLine As String In arrPictureArea
                            Dim strPixelRangeValue = strPixelRangeLine
                            strPixelRangeValue = strPixelRangeValue.Trim()
                            strPixelRangeValue = strPixelRangeValue.TrimStart(arrTrim)
                            strPixelRangeValue = strPixelRangeValue.TrimEnd(arrTrim)
                            If intPictureAreaCount = 1 Then
                                intSPixel_X1 = CInt(strPixelRangeValue)
                            ElseIf intPictureAreaCount = 2 Then
                                intSPixel_Y1 = CInt(strPixelRangeValue)
                            ElseIf intPictureAreaCount = 3 Then
                                intSPixel_W1 = CInt(strPixelRangeValue)
                            ElseIf intPictureAreaCount = 4 Then
                                intSPixel_H1 = CInt(strPixelRangeValue)
                            End If
                            ' The counter advances for every piece, including piece 0. Pieces past
                            ' index 4 are read but ignored.
                            intPictureAreaCount += 1
                        Next
                        ' If any CInt throws, the empty catch skips this line, so strPixelRange
                        ' keeps its earlier value. The same happens when the dialog is not
                        ' confirmed, and in both cases that earlier value becomes the operand.
                        strPixelRange = "At Location [X:" & intSPixel_X1 & " Y:" & intSPixel_Y1 & "]::Size [W:" & intSPixel_W1 & " H:" & intSPixel_H1 & "]"
                    Catch ex As Exception
                    End Try

                End If

                If boolElse Then str2Evalue = strPixelRange Else str2value = strPixelRange

            Case "CLIPBOARD"
                ' CLIPBOARD takes the fixed operand VALUE.
                If boolElse Then str2Evalue = "VALUE" Else str2value = "VALUE"

            ' The typed window title goes into the text box and then into the operand. An empty
            ' title leaves the focus in the box so that it can be typed by hand.
            Case "WINDOW TITLE"
                Dim full_dir = InputBox("Enter the window title to find: ", "Window Title")
                If boolElse Then str2Evalue = "" Else str2value = ""
                Me.txtMousePos2.Visible = True
                txtMousePos2.Text = full_dir
                If full_dir = "" Then
                    Me.txtMousePos2.Select()
                End If

                If boolElse Then str2Evalue = txtMousePos2.Text Else str2value = txtMousePos2.Text

            Case "OCR"
                If boolShowHelpNotification Then
                    Me.ToolTipPop4.ToolTipTitle = "OCR"
                    Me.ToolTipPop4.Show("Use OCR to detect and capture text on the screen or from images.", Me.txtcmb4Value)
                End If

                Dim strOCRto As String = ""
                ' Only on OK is the dialog's boolOCRIF cleared and strOCR read. Any other result
                ' makes the operand empty, and the text box is shown with the same value.
                If DialogOCR.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DialogOCR.boolOCRIF = False
                    strOCRto = DialogOCR.strOCR
                End If

                If boolElse Then str2Evalue = strOCRto Else str2value = strOCRto

                txtMousePos2.Visible = True
                txtMousePos2.Text = strOCRto

        End Select
        ' This call is reached after every Case, including a choice with no matching Case. Only
        ' the early Return paths in the TCP PORT OPEN and PIXEL COLOR branches skip it.
        ComboAllowedChoices()

    End Sub


End Class
