' A Windows Forms window that shows captured network packets in a rich text box and a grid, starts
' and stops capture through Main, and can append each new grid row to a text file. Capture starts
' either from the on/off checkbox, by way of checknetadaptor, or by picking an adapter in the
' combo box. Both paths set the shared flags and start Main.TimerNetworkPacketsDisplay before
' calling Main.NetworkPacket, and roll them back if that call returns False. Stopping, by
' unchecking or closing, raises boolConditionTrue, pauses, then shuts down and closes
' Main.socketz, unless boolConditionalDisplay is set. Worker threads append text through
' SetText_rtxtOutput.
Imports System.Threading
Public Class NetworkPackets
    ''' <summary>
    ''' Signature matches SetText_rtxtOutput so that method can pass itself to Invoke.
    ''' </summary>
    Delegate Sub settextcallback(ByVal [text] As String)
    ''' <summary>
    ''' True only while fileStreamtoFileLoc is open. Every row write and close checks it first.
    ''' </summary>
    Dim boolStreamtoFile As Boolean = False
    ''' <summary>
    ''' Set after the admin prompts are accepted or an adapter list has been built. Together with a
    ''' non-empty strAdapter, it lets chkOnOff_Click skip the prompts.
    ''' </summary>
    Dim boolNotFirstRun As Boolean
    ''' <summary>
    ''' Append-mode writer opened from the Stream to Text File menu. It is closed when streaming is
    ''' disabled, when the box is unchecked, or when the form closes.
    ''' </summary>
    Dim fileStreamtoFileLoc As IO.StreamWriter

    Private Sub NetworkPackets_Closed(sender As Object, e As EventArgs) Handles Me.Closed

        boolShowNetworkPackets = False

        ' The flag is cleared before Close. If Close throws, DGV_RowsAdded still stops writing to
        ' this writer.
        Try
            If boolStreamtoFile = True Then
                boolStreamtoFile = False
                fileStreamtoFileLoc.Close()
            End If
        Catch ex As Exception

        End Try

        ' While boolConditionalDisplay is True, closing the window only hides packets and leaves
        ' the socket running.
        If boolConditionalDisplay = False Then
            Try
                If boolHasBuiltSocket = True Then
                    If boolStreamtoFile = True Then
                        fileStreamtoFileLoc.Close()
                    End If
                    ' The shared flag is raised, followed by a 500 ms pause, before the socket is
                    ' shut down. Code that polls boolConditionTrue gets a chance to react before
                    ' Main.socketz is closed. Errors from Shutdown or Close are swallowed.
                    boolConditionTrue = True
                    Thread.Sleep(500)
                    Main.socketz.Shutdown(Net.Sockets.SocketShutdown.Both)
                    Main.socketz.Close()
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Called from any thread. Off the UI thread, it re-enters itself through the synchronous
    ''' Invoke, so the second pass takes the Else branch. The caller blocks until the append
    ''' finishes. Errors, such as a form already disposed, are ignored.
    ''' </summary>
    Public Sub SetText_rtxtOutput(text As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        Try
            If rtxtOutput.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOutput)
                Me.Invoke(d, New Object() {text})
            Else
                rtxtOutput.AppendText(text)

                ' rtxtOutput_TextChanged also scrolls on this same append, so with auto-scroll on,
                ' the caret is scrolled to twice.
                If boolScrolltoendrtxt = True Then
                    rtxtOutput.ScrollToCaret()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When checked, there are three cases. If capture is already running, display just resumes. If
    ''' an adapter was chosen on an earlier run, capture starts without prompts. Otherwise two
    ''' Yes/No prompts run, and a No at either one unchecks the box again.
    ''' </summary>
    Private Sub chkOnOff_Click(sender As Object, e As EventArgs) Handles chkOnOff.Click
        If chkOnOff.CheckState = CheckState.Checked Then
            If boolNetworkPacket = False Then
                ' For example, on a second click after an adapter was chosen, boolNotFirstRun is
                ' True and strAdapter holds the name, so both prompts are skipped.
                If boolNotFirstRun = True And strAdapter <> "" Then
                    checknetadaptor()

                Else

                    Dim messagebox As MsgBoxResult = MsgBox("Network packets are available to be displayed when a 'Network Packet Condition' statement is running." & vbNewLine & vbNewLine &
                                                            "Would you like to display network traffic now?", MsgBoxStyle.YesNo, "Network Packets")


                    If messagebox = MsgBoxResult.Yes Then
                        messagebox = MsgBox("Mini Mouse Macro needs to create a raw socket to capture network packets.  This requires administrator level permission." & vbNewLine & vbNewLine &
                                            "Are you running as admin?", MsgBoxStyle.YesNo, "Network Packet - Permission")
                        If messagebox = MsgBoxResult.Yes Then


                            boolNotFirstRun = True
                            checknetadaptor()

                        Else

                            chkOnOff.CheckState = CheckState.Unchecked

                        End If
                    Else
                        chkOnOff.CheckState = CheckState.Unchecked
                    End If

                End If
            Else
                ' The socket is already capturing, so no new socket is made. Lowering
                ' boolConditionTrue and showing packets again is enough.
                boolConditionTrue = False
                boolShowNetworkPackets = True

            End If
        Else
            boolShowNetworkPackets = False
            boolNetworkPacket = False


            ' Unchecking always hides packets. The socket is torn down only when no conditional
            ' display is active, using a 1000 ms pause here against 500 ms on close.
            If boolConditionalDisplay = False Then
                boolConditionTrue = True
                Try
                    If boolStreamtoFile = True Then
                        boolStreamtoFile = False
                        fileStreamtoFileLoc.Close()
                    End If
                    Thread.Sleep(1000)
                    Main.socketz.Shutdown(Net.Sockets.SocketShutdown.Both)
                    Main.socketz.Close()

                Catch ex As Exception

                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' With no adapter chosen, it fills and shows the combo box. The user's pick then starts
    ''' capture through cmbNetAdapters_SelectedIndexChanged. With an adapter already set, it starts
    ''' capture directly using the same steps as that handler.
    ''' </summary>
    Private Sub checknetadaptor()
        'Check already set adaptor
        If strAdapter = "" Then

            cmbNetAdapters.Visible = True

            MsgBox("Please click ok and then select the network adaptor to read start reading packets.", MsgBoxStyle.Information, "Network Packets - Read Adaptor")

            Try
                mycomputerconnections = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces

                ' Names already in the list are skipped, so a later pass through here adds only
                ' new ones.
                For t = 0 To mycomputerconnections.Length - 1

                    If Not cmbNetAdapters.Items.Contains(mycomputerconnections(t).Name) Then
                        cmbNetAdapters.Items.Add(mycomputerconnections(t).Name)
                    End If

                Next

                cmbNetAdapters.Focus()
                cmbNetAdapters.Select()
                ' This is set before any adapter is picked. If the user never picks one,
                ' strAdapter stays empty, so the next check of the box still shows the prompts.
                boolNotFirstRun = True


            Catch ex As Exception
                ' The combo box stays visible after an error, so any names already listed can
                ' still be chosen.
                cmbNetAdapters.Visible = True
                MsgBox("There has been an error: " & ex.Message, MsgBoxStyle.Exclamation, "Network Packets - Error reading adaptor list")

            End Try
        Else
            ' Flags and the display timer are turned on before Main.NetworkPacket runs, so they
            ' are already in place when capture begins. A False result undoes every one of them.
            mycomputerconnections = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            Main.TimerNetworkPacketsDisplay.Start()
            boolNetworkPacket = True
            boolShowNetworkPackets = True
            boolStarted = True

            boolConditionTrue = False
            boolNotFirstRun = True

            'If error then boolNetworkPacket = False

            If Main.NetworkPacket(strAdapter) = False Then

                ' strErrorBack replaces the whole text box content rather than being appended.
                rtxtOutput.Text = strErrorBack
                boolNetworkPacket = False
                boolShowNetworkPackets = False
                boolStarted = False
                Main.TimerNetworkPacketsDisplay.Stop()
                ' Setting CheckState from code does not raise Click, so the stop branch of
                ' chkOnOff_Click does not run here.
                chkOnOff.CheckState = CheckState.Unchecked
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' boolScrolltoendrtxt is read by SetText_rtxtOutput and rtxtOutput_TextChanged.
    ''' </summary>
    Private Sub chkAutoScrollrtxt_Click(sender As Object, e As EventArgs) Handles chkAutoScrollrtxt.Click
        If chkAutoScrollrtxt.CheckState = CheckState.Checked Then
            boolScrolltoendrtxt = True
        Else
            boolScrolltoendrtxt = False

        End If
    End Sub

    Private Sub chkAutoScrollGrid_Click(sender As Object, e As EventArgs) Handles chkAutoScrollGrid.Click
        If chkAutoScrollGrid.CheckState = CheckState.Checked Then
            boolScrolltoendgrid = True
        Else
            boolScrolltoendgrid = False

        End If
    End Sub

    ''' <summary>
    ''' chkShowrTxt_Click also clears boolDisplayinrTxt and unchecks this box when the text box is
    ''' hidden.
    ''' </summary>
    Private Sub chkTextboxOnOff_Click(sender As Object, e As EventArgs) Handles chkTextboxOnOff.Click
        If chkTextboxOnOff.CheckState = CheckState.Checked Then

            boolDisplayinrTxt = True

        Else
            boolDisplayinrTxt = False
        End If
    End Sub

    ''' <summary>
    ''' chkShowDGV_Click also clears boolDisplayinGrid and unchecks this box when the grid is
    ''' hidden.
    ''' </summary>
    Private Sub chkGridOnOff_Click(sender As Object, e As EventArgs) Handles chkGridOnOff.Click
        If chkGridOnOff.CheckState = CheckState.Checked Then

            boolDisplayinGrid = True

        Else
            boolDisplayinGrid = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change, including appends and Clear, so the view follows new text whenever
    ''' auto-scroll is on.
    ''' </summary>
    Private Sub rtxtOutput_TextChanged(sender As Object, e As EventArgs) Handles rtxtOutput.TextChanged
        If boolScrolltoendrtxt = True Then
            rtxtOutput.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Selecting a name starts capture on that adapter right away, mirroring the Else branch of
    ''' checknetadaptor. It also ticks chkOnOff, because the selection can happen without the box
    ''' being checked.
    ''' </summary>
    Private Sub cmbNetAdapters_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNetAdapters.SelectedIndexChanged
        ' The text is an interface Name, as added to the list in checknetadaptor, and is passed
        ' unchanged to Main.NetworkPacket.
        strAdapter = cmbNetAdapters.Text
        mycomputerconnections = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        Main.TimerNetworkPacketsDisplay.Start()
        boolNetworkPacket = True
        boolShowNetworkPackets = True
        boolStarted = True

        chkOnOff.CheckState = CheckState.Checked

        'If error then boolNetworkPacket = False

        If Main.NetworkPacket(strAdapter) = False Then

            rtxtOutput.Text = strErrorBack
            boolNetworkPacket = False
            boolShowNetworkPackets = False
            boolStarted = False
            Main.TimerNetworkPacketsDisplay.Stop()
            chkOnOff.CheckState = CheckState.Unchecked
        End If
        ' Focus leaves the combo box, so arrow keys no longer change the selected adapter. Each
        ' such change would run this handler again.
        SplitterRtxtOut_DVG.Select()
    End Sub

    Private Sub NetworkPackets_Load(sender As Object, e As EventArgs) Handles Me.Load
        chkOnOff.Select()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub pbCls_Click(sender As Object, e As EventArgs) Handles pbCls.Click
        rtxtOutput.Clear()
    End Sub

    ''' <summary>
    ''' When both views are visible, the text box docks left, the grid fills the rest, and the
    ''' splitter is shown. When one view is visible, it fills the form. Hiding the text box also
    ''' turns off text display.
    ''' </summary>
    Private Sub chkShowrTxt_Click(sender As Object, e As EventArgs) Handles chkShowrTxt.Click
        If chkShowrTxt.CheckState = CheckState.Checked Then
            rtxtOutput.Visible = True


            If DGV.Visible = True Then
                rtxtOutput.Dock = DockStyle.Left
                DGV.Dock = DockStyle.Fill
            Else
                rtxtOutput.Dock = DockStyle.Fill
            End If

            If rtxtOutput.Visible = True And DGV.Visible = True Then
                SplitterRtxtOut_DVG.Visible = True
            End If


        Else
            rtxtOutput.Visible = False
            chkTextboxOnOff.CheckState = CheckState.Unchecked
            boolDisplayinrTxt = False
            DGV.Dock = DockStyle.Fill
            SplitterRtxtOut_DVG.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors chkShowrTxt_Click for the grid. Hiding it also turns off grid display and unchecks
    ''' chkGridOnOff.
    ''' </summary>
    Private Sub chkShowDGV_Click(sender As Object, e As EventArgs) Handles chkShowDGV.Click
        If chkShowDGV.CheckState = CheckState.Checked Then
            DGV.Visible = True
            If rtxtOutput.Visible = True Then
                rtxtOutput.Dock = DockStyle.Left
                DGV.Dock = DockStyle.Fill

            Else
                rtxtOutput.Dock = DockStyle.Fill
            End If

            If rtxtOutput.Visible = True And DGV.Visible = True Then
                SplitterRtxtOut_DVG.Visible = True
            End If

        Else
            DGV.Visible = False
            boolDisplayinGrid = False
            chkGridOnOff.CheckState = CheckState.Unchecked
            rtxtOutput.Dock = DockStyle.Fill
            SplitterRtxtOut_DVG.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the selection or, if nothing is selected, all text. Clipboard.SetText throws on an
    ''' empty string, for example with an empty box, and that error is ignored here.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        Try
            If rtxtOutput.SelectedText = "" Then
                My.Computer.Clipboard.SetText(rtxtOutput.Text)

            Else
                My.Computer.Clipboard.SetText(rtxtOutput.SelectedText)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ClearTextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearTextToolStripMenuItem.Click
        rtxtOutput.Clear()
    End Sub

    Private Sub ClearGridToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearGridToolStripMenuItem.Click
        DGV.Rows.Clear()
    End Sub

    Private Sub ExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToolStripMenuItem.Click
        Dim saveFile As New SaveFileDialog
        saveFile.DefaultExt = "*.txt"
        saveFile.Filter = "TXT Files|*.txt"

        ' And evaluates both sides. A cancelled dialog leaves FileName empty, so nothing is saved
        ' either way.
        If saveFile.ShowDialog = DialogResult.OK And saveFile.FileName.Length > 0 Then
            rtxtOutput.SaveFile(saveFile.FileName, RichTextBoxStreamType.PlainText)
        End If
    End Sub

    ''' <summary>
    ''' Writes the new row to the stream only while packets are shown and streaming is on. Only the
    ''' row at e.RowIndex is written, even when e.RowCount is larger.
    ''' </summary>
    Private Sub DGV_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGV.RowsAdded
        If boolShowNetworkPackets = True And boolStreamtoFile = True Then
            Try
                Dim strIPS, strPS, strIPD, strPD, strProto, strData As String
                strIPS = ""
                strPS = ""
                strIPD = ""
                strPD = ""
                strProto = ""
                strData = ""

                If DGV.Rows(e.RowIndex).Cells(0).Value IsNot Nothing Then
                    strIPS = DGV.Rows(e.RowIndex).Cells(0).Value.ToString
                End If

                If DGV.Rows(e.RowIndex).Cells(1).Value IsNot Nothing Then
                    strPS = DGV.Rows(e.RowIndex).Cells(1).Value.ToString
                End If

                If DGV.Rows(e.RowIndex).Cells(2).Value IsNot Nothing Then
                    strIPD = DGV.Rows(e.RowIndex).Cells(2).Value.ToString
                End If

                If DGV.Rows(e.RowIndex).Cells(3).Value IsNot Nothing Then
                    strPD = DGV.Rows(e.RowIndex).Cells(3).Value.ToString
                End If

                If DGV.Rows(e.RowIndex).Cells(4).Value IsNot Nothing Then
                    strProto = DGV.Rows(e.RowIndex).Cells(4).Value.ToString
                End If

                If DGV.Rows(e.RowIndex).Cells(5).Value IsNot Nothing Then
                    strData = DGV.Rows(e.RowIndex).Cells(5).Value.ToString
                End If
                ' A failed write, such as on a writer closed elsewhere, is swallowed so the grid
                ' keeps updating.
                fileStreamtoFileLoc.WriteLine(strIPS & " " & strPS & " " & strIPD & " " & strPD & " " & strProto & " " & strData)

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Toggles streaming after a Yes/No prompt that shows the current state. Enabling asks for a
    ''' file, and cancelling that dialog leaves streaming off.
    ''' </summary>
    Private Sub StreamToTextFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StreamToTextFileToolStripMenuItem.Click
        Dim messagebox As MsgBoxResult
        Dim enabled, message1 As String

        If boolStreamtoFile = True Then
            enabled = "enabled."
            message1 = "Would you like to disable it?"
        Else
            enabled = "disabled."
            message1 = "Would you like to enable it?"
        End If

        messagebox = MsgBox("Steaming to a file is currently " & enabled & vbNewLine & vbNewLine & message1, MsgBoxStyle.YesNo, "Network Packets - Stream to File")


        If messagebox = MsgBoxResult.Yes Then

            If boolStreamtoFile = True Then
                boolStreamtoFile = False
                fileStreamtoFileLoc.Close()
            Else
                Dim saveFile As New SaveFileDialog
                saveFile.DefaultExt = "*.txt"
                saveFile.Filter = "TXT Files|*.txt"

                If saveFile.ShowDialog = DialogResult.OK And saveFile.FileName.Length > 0 Then
                    ' The second argument True opens the file for appending, so content from
                    ' earlier sessions is kept.
                    fileStreamtoFileLoc = My.Computer.FileSystem.OpenTextFileWriter(saveFile.FileName, True)
                    boolStreamtoFile = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Writes every grid row, in display order, to a file, using the same space-joined format as
    ''' DGV_RowsAdded.
    ''' </summary>
    Private Sub SaveToTextFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToTextFileToolStripMenuItem.Click

        Dim saveFile As New SaveFileDialog
        saveFile.DefaultExt = "*.txt"
        saveFile.Filter = "TXT Files|*.txt"

        If saveFile.ShowDialog = DialogResult.OK And saveFile.FileName.Length > 0 Then
            ' False overwrites any existing file instead of appending.
            Dim fs As IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(saveFile.FileName, False)
            For Each row As DataGridViewRow In DGV.Rows
                Dim strIPS, strPS, strIPD, strPD, strProto, strData As String
                strIPS = ""
                strPS = ""
                strIPD = ""
                strPD = ""
                strProto = ""
                strData = ""

                If row.Cells(0).Value IsNot Nothing Then
                    strIPS = row.Cells(0).Value.ToString
                End If

                If row.Cells(1).Value IsNot Nothing Then
                    strPS = row.Cells(1).Value.ToString
                End If

                If row.Cells(2).Value IsNot Nothing Then
                    strIPD = row.Cells(2).Value.ToString
                End If

                If row.Cells(3).Value IsNot Nothing Then
                    strPD = row.Cells(3).Value.ToString
                End If

                If row.Cells(4).Value IsNot Nothing Then
                    strProto = row.Cells(4).Value.ToString
                End If

                If row.Cells(5).Value IsNot Nothing Then
                    strData = row.Cells(5).Value.ToString
                End If
                fs.WriteLine(strIPS & " " & strPS & " " & strIPD & " " & strPD & " " & strProto & " " & strData)

            Next
            ' The file is flushed and released only here. An exception inside the loop would leave
            ' it open.
            fs.Close()
        End If
    End Sub
End Class
