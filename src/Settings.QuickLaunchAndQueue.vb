' Handles the Settings form's Quick Launch and Macro Queue grids. Saving a Quick Launch grid row
' turns it into an 11-field pipe-delimited string in strQL_Row, registers its hotkey under id 999
' plus its slot, and then calls Save; QuickLaunch_LoadRegQLRows does the reverse, splitting those
' strings back into the grid and registering the enabled hotkeys again. Export writes the grid to
' a comma-separated file and Import reads one back, then clicks the save button so the imported
' rows are stored and registered. The Macro Queue grid is packed the same way into 8-field strings
' in strMQ_Row, and its radio buttons set shared flags. boolIsFreeVersion caps how many rows
' either grid keeps.
Imports System.IO
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

#Region "Quick Launch"
    ''' <summary>
    ''' Rebuilds strQL_Row from scratch on every click, so rows deleted from the grid drop out of
    ''' the saved data once Save runs at the end.
    ''' </summary>
    Private Sub btnQLSave_Click(sender As Object, e As EventArgs) Handles btnQLSave.Click
        ' intQL_Row is both the next write slot in strQL_Row and the offset for the hotkey id, so
        ' stored rows fill slots 0, 1, 2… with no gaps.
        intQL_Row = 0
        If boolIsFreeVersion = True Then
            ReDim strQL_Row(1)
        Else
            ' ReDim to Rows.Count leaves one slot more than there are real rows, because the
            ' grid's new-row placeholder is counted too.
            ReDim strQL_Row(DataGridViewQuickLaunch.Rows.Count)
        End If
        'QuickLaunch Row
        For Each row As DataGridViewRow In DataGridViewQuickLaunch.Rows
            ' Skips the blank placeholder row that the grid shows for adding entries.
            If row.IsNewRow = False Then
                Dim qlM As String = "" 'Macro Name
                Dim qlC As Boolean = False 'On or Off
                Dim qlL As String = "" 'FileLocation
                Dim qlS As Boolean = False 'Start
                Dim qlE As Boolean = False 'Exit
                Dim qlO As Boolean = False 'OnLoop
                Dim qlN As Integer = 1 'numLoopCount
                Dim qlD As Boolean = False 'Delay on/off
                Dim qlY As Integer = 0 'Delay Time
                Dim qlF As String = "" 'HotKey (like F1 or A)
                Dim qlT As String = "" 'modifier (shift, ctrl, ctrl+alt, alt, [None])
                If row.Cells(0).Value IsNot Nothing Then qlM = row.Cells(0).Value.ToString
                ' An untouched checkbox cell holds Nothing, which compares as False, so it is
                ' saved as unchecked rather than raising an error.
                If Not row.Cells(1).Value = True Then
                    qlC = False
                Else
                    qlC = True
                End If
                If row.Cells(2).Value IsNot Nothing Then qlL = row.Cells(2).Value.ToString
                If Not row.Cells(3).Value = True Then
                    qlS = False
                Else
                    qlS = True
                End If
                If Not row.Cells(4).Value = True Then
                    qlE = False
                Else
                    qlE = True
                End If
                If Not row.Cells(5).Value = True Then
                    qlO = False
                Else
                    qlO = True
                End If
                ' Loop count defaults to 1 and delay to 0 when their cells are empty; a
                ' non-numeric value makes CInt throw.
                If row.Cells(6).Value IsNot Nothing Then qlN = CInt(row.Cells(6).Value)
                If Not row.Cells(7).Value = True Then
                    qlD = False
                Else
                    qlD = True
                End If
                If row.Cells(8).Value IsNot Nothing Then qlY = CInt(row.Cells(8).Value)
                If row.Cells(9).Value IsNot Nothing Then qlT = row.Cells(9).Value.ToString
                If row.Cells(10).Value IsNot Nothing Then qlF = row.Cells(10).Value.ToString

                ' File location, modifier and hotkey must all be set; for example a row with a
                ' file but no hotkey is rejected and gets no slot.
                If qlL <> "" And qlT <> "" And qlF <> "" Then
                    'HOTKEY CODE
                    Dim keyConv As New KeysConverter

                    Dim hotkeyModifier As Integer = 0
                    ' Field order is
                    ' name|on|location|min|end|loop|count|delay|delayms|modifier|hotkey, e.g.
                    ' "Test|True|path|False|False|True|3|False|0|CTRL|F1";
                    ' QuickLaunch_LoadRegQLRows reads str(1), str(2), str(9) and str(10) by these
                    ' positions.
                    strQL_Row(intQL_Row) = qlM & "|" & qlC & "|" & qlL & "|" & qlS & "|" & qlE & "|" & qlO & "|" & qlN & "|" & qlD & "|" & qlY & "|" & qlT & "|" & qlF
                    ' Maps the modifier text to the code RegisterHotKeys gets, ignoring case: ALT
                    ' 1, CTRL 2, CTRL+ALT 3, SHIFT 4, [NONE] 5; any other text leaves 0.
                    If qlT.ToUpper = "ALT" Then
                        hotkeyModifier = 1
                    ElseIf qlT.ToUpper = "CTRL" Then
                        hotkeyModifier = 2
                    ElseIf qlT.ToUpper = "CTRL+ALT" Then
                        hotkeyModifier = 3
                    ElseIf qlT.ToUpper = "SHIFT" Then
                        hotkeyModifier = 4
                    ElseIf qlT.ToUpper = "[NONE]" Then
                        hotkeyModifier = 5
                    End If
                    ' The row is saved either way, but only rows with On checked get a hotkey
                    ' registered.
                    If qlC = True Then
                        Dim qlHotkeyString As Keys = ConvertKeyStringToInt(qlF.ToUpper)
                        Dim qlHotkeyValue2 As Keys = ConvertKeyStringToInt(qlHotkeyString.ToString)
                        ' The id is 999 plus the row's slot, e.g. the third stored row gets 1001;
                        ' the loader builds the same id from the same slot.
                        RegisterHotKeys(intQL_Row + 999, hotkeyModifier, qlHotkeyValue2, True)
                    End If
                    ' Only stored rows advance the index; rejected rows leave no empty slot
                    ' behind.
                    intQL_Row += 1
                Else
                    ' Shows one message for each rejected row and keeps going, so the valid rows
                    ' are still saved.
                    Dim message = "Unable to save entry for quick launch row " & row.Index + 1 & vbNewLine & vbNewLine & "There must be a value for the macro file location, modifier key, and hotkey."
                    Dim title = "Quick Launch"
                    Dim style = MsgBoxStyle.Information
                    Dim response = MsgBox(message, style, title)
                End If
                ' On the free version the loop ends after the first real row, whether it was
                ' stored or rejected: it shows the upgrade notice, saves and returns.
                If boolIsFreeVersion = True Then
                    Dim message = "The first entry has been saved." & vbNewLine & vbNewLine & "Upgrade to Mini Mouse Macro Pro to unlock more Quick-Launch rows."
                    Dim title = "Mini Mouse Macro Pro"
                    Dim style = MsgBoxStyle.Information
                    Dim response = MsgBox(message, style, title)
                    Save()
                    Exit Sub
                End If
            End If
        Next
        Save()
    End Sub
    ''' <summary>
    ''' Only shows help text for the grid's columns; it changes no state.
    ''' </summary>
    Private Sub btnOptionsQuickLaunchInfo_Click(sender As Object, e As EventArgs) Handles btnOptionsQuickLaunchInfo.Click
        Dim message = "Macro Quick Launch - Load in Mini Mouse Macro save files for program Quick Launch" & vbNewLine & "Drag and drop .mmmacro files into the queue or individually add them." + vbNewLine + vbNewLine + "Macro Name: A name for the macro. " + vbNewLine + vbNewLine + "On: Enabled or Disabled - activiates the hotkey. " + vbNewLine + vbNewLine + "File Location: The location of the mmmacro save file. " + vbNewLine + vbNewLine + "Min: Start Minimized on or off. " + vbNewLine + vbNewLine + "End: Close Mini Mouse Macro after the macro has finished running. " + vbNewLine + vbNewLine + "Loop: Enable or disable looping. " + vbNewLine + vbNewLine +
            "Loop (n): The number of times to loop (0 for infinite). " + vbNewLine + vbNewLine + "Delay: Enable or disable a delay before the macro begins. " + vbNewLine + vbNewLine + "Delay (ms): The delay time in miliseconds to wait before the macro begins. " + vbNewLine + vbNewLine + "Modifier Key: The modifier to launch the macro - Alt, Ctrl, Ctrl+Alt, Shift, or [None] (no modifier). " + vbNewLine + vbNewLine + "Hotkey: The key to launch the macro - Pressed with the modifier key.  "
        Dim title = "Macro Quick Launch"
        Dim style = MsgBoxStyle.Information
        Dim response = MsgBox(message, style, title)
    End Sub
    Private Sub btnQLExport_Click(sender As Object, e As EventArgs) Handles btnQLExport.Click
        QuickLaunch_Export()
    End Sub
    Private Sub btnQLImport_Click(sender As Object, e As EventArgs) Handles btnQLImport.Click
        QuickLaunch_Import()
    End Sub
    Private Sub btnQLSave_MouseEnter(sender As Object, e As EventArgs) Handles btnQLSave.MouseEnter
        btnQLSave.Image = My.Resources.savewithcircle
    End Sub
    Private Sub btnQLSave_MouseLeave(sender As Object, e As EventArgs) Handles btnQLSave.MouseLeave
        btnQLSave.Image = My.Resources.savenocircle
    End Sub
    ''' <summary>
    ''' Returns the chosen macro path, or "" on cancel or error, and the caller writes that into the
    ''' cell as it is.
    ''' </summary>
    Private Function QuickLaunch_SelectMacroFile() As String
        Try
            'Open File Dialog
            If OpenFileDialogMacro.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Return OpenFileDialogMacro.FileName
            Else
                Return ""
            End If
        Catch ex As Exception
            MsgBox("There was an error.  Something went wrong trying to select the file. " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error opening file")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Sets the shared strings that tell EditAddEntry what to edit, pre-fills its text box from
    ''' lblStopPlayMacro_Keys, and reads the result from strEditAddEntry_edit after OK.
    ''' </summary>
    Private Function QuickLaunch_SelectHotKey() As String
        strEditAddEntry_from = "hotkey"
        strEditAddEntry_hotkey = "Quicklaunch"
        EditAddEntry.txtEditAddEntry.Text = lblStopPlayMacro_Keys.Text
        Dim l = EditAddEntry.ShowDialog()
        If l = Windows.Forms.DialogResult.OK Then
            Return strEditAddEntry_edit
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' strEditAddEntry_edit is set as an input before the dialog opens and read back as the result
    ''' after OK; cancel returns 0.
    ''' </summary>
    Private Function QuickLaunch_SelectLoopCount() As Long
        strEditAddEntry_from = "loop"

        strEditAddEntry_edit = "loop_quicklaunch"
        Dim y = EditAddEntry.ShowDialog()
        If y = Windows.Forms.DialogResult.OK Then
            ' Typing "loop" (any case) stands for looping without end and returns Int32.MaxValue -
            ' 1, which is 2147483646; any other text must convert to a number.
            If strEditAddEntry_edit.ToUpper = "LOOP" Then
                Return Int32.MaxValue - 1
            Else
                Return CLng(strEditAddEntry_edit)
            End If
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Uses the same dialog in "loop" mode with edit set to "delay"; cancel returns 0.
    ''' </summary>
    Private Function QuickLaunch_SelectDelayCount() As Long
        strEditAddEntry_edit = "delay"
        strEditAddEntry_from = "loop"
        Dim l = EditAddEntry.ShowDialog()
        If l = Windows.Forms.DialogResult.OK Then
            ' The returned text is converted to Long when it is returned, so text that is not a
            ' number throws; the cell-click handler catches that.
            Return strEditAddEntry_edit
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Fills the Quick Launch grid from strQL_Row and registers the hotkeys of enabled entries
    ''' again; any exception is swallowed, so the grid may be left partly filled.
    ''' </summary>
    Sub QuickLaunch_LoadRegQLRows()
        Try
            Dim keyConv As New KeysConverter
            Dim myrow = 0
            Dim intRegQLCount = 0
            Dim reg_qlCount = 0

            ' Resets the grid to one row, so the entries are reloaded rather than added to what is
            ' already there.
            DataGridViewQuickLaunch.RowCount = 1
            For Each l In strQL_Row
                ' Empty slots, such as the spare slot left over by the save ReDim, are skipped.
                If l <> "" Then
                    myrow = 0
                    Dim str = Split(l, "|")
                    ' An entry is only shown if its file location field is set.
                    If str(2) <> "" Then
                        DataGridViewQuickLaunch.RowCount += 1
                        For Each i In str
                            ' Copies the split fields in order into columns 0 to 10, the same
                            ' order the save handler joined them in.
                            DataGridViewQuickLaunch.Item(myrow, intRegQLCount).Value = i
                            myrow += 1
                        Next
                        Dim hotKeyString = str(9)
                        Dim hotKeyModifier As Integer = 0
                        ' str(1) holds "True" or "False", written when the save handler
                        ' concatenated a Boolean, and CBool parses it back.
                        Dim isHotKeyOn As Boolean = CBool(str(1))
                        If hotKeyString.ToUpper = "ALT" Then
                            hotKeyModifier = 1
                        ElseIf hotKeyString.ToUpper = "CTRL" Then
                            hotKeyModifier = 2
                        ElseIf hotKeyString.ToUpper = "CTRL+ALT" Then
                            hotKeyModifier = 3
                        ElseIf hotKeyString.ToUpper = "SHIFT" Then
                            hotKeyModifier = 4
                        ElseIf hotKeyString.ToUpper = "[NONE]" Then
                            hotKeyModifier = 5
                        End If
                        ' KeysConverter turns hotkey text such as "F1" into a Keys value; the id
                        ' is 999 plus the slot index, as when the row was saved.
                        If isHotKeyOn = True Then RegisterHotKeys(reg_qlCount + 999, hotKeyModifier, keyConv.ConvertFromString(str(10)), True)
                    End If
                    intRegQLCount += 1
                End If
                ' reg_qlCount counts every slot, including empty ones, so it equals the index in
                ' strQL_Row.
                reg_qlCount += 1
                ' The free version loads only the first slot.
                If boolIsFreeVersion = True Then Exit Sub
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds the command line for grid row intR and shows it with SetText_lblQL_Row; errors are
    ''' swallowed and the label is left as it was.
    ''' </summary>
    Private Sub QuickLaunch_TextOut(intR As Integer)
        Try
            Dim lblOutput As String = "MiniMouseMacro "
            Dim strInputHold As String = ""
            Dim strFileLocation As String = ""

            Dim boolFileLocation As Boolean = False
            Dim boolInputStop As Boolean = False

            Dim boolInputStartMinimized As Boolean = False

            Dim boolInputLoop As Boolean = False
            Dim intInputLoop As Integer = 1

            Dim boolInputDelay As Boolean = False
            Dim intInputDelay As Integer = 0

            Dim strInputHotKey As String = ""
            Dim strInputMod As String = ""

            If DataGridViewQuickLaunch.Item(2, intR).Value IsNot Nothing Then strFileLocation = DataGridViewQuickLaunch.Item(2, intR).Value.ToString()
            If DataGridViewQuickLaunch.Item(3, intR).Value IsNot Nothing Then boolInputStartMinimized = CBool(DataGridViewQuickLaunch.Item(3, intR).Value.ToString())
            If DataGridViewQuickLaunch.Item(4, intR).Value IsNot Nothing Then boolInputStop = CBool(DataGridViewQuickLaunch.Item(4, intR).Value.ToString())
            If DataGridViewQuickLaunch.Item(5, intR).Value IsNot Nothing Then boolInputLoop = CBool(DataGridViewQuickLaunch.Item(5, intR).Value.ToString())
            If DataGridViewQuickLaunch.Item(6, intR).Value IsNot Nothing Then intInputLoop = CInt(DataGridViewQuickLaunch.Item(6, intR).Value.ToString())
            If DataGridViewQuickLaunch.Item(7, intR).Value IsNot Nothing Then boolInputDelay = CBool(DataGridViewQuickLaunch.Item(7, intR).Value.ToString())
            If DataGridViewQuickLaunch.Item(8, intR).Value IsNot Nothing Then intInputDelay = CInt(DataGridViewQuickLaunch.Item(8, intR).Value.ToString())
            If DataGridViewQuickLaunch.Item(9, intR).Value IsNot Nothing Then strInputMod = DataGridViewQuickLaunch.Item(9, intR).Value.ToString
            If DataGridViewQuickLaunch.Item(10, intR).Value IsNot Nothing Then strInputHotKey = DataGridViewQuickLaunch.Item(10, intR).Value.ToString

            ' A row without a file location produces no output at all.
            If strFileLocation <> "" Then
                ' Switches are added in a fixed order; e.g. loop on with 3, minimized and a delay
                ' of 500 give: MiniMouseMacro /l:3 /m /d:500 "path".
                If boolInputLoop = True Then
                    lblOutput &= "/l:" & intInputLoop & " "
                End If
                If boolInputStartMinimized = True Then
                    lblOutput &= "/m "
                End If
                If boolInputStop = True Then
                    lblOutput &= "/e "
                End If
                If boolInputDelay = True Then
                    lblOutput &= "/d:" & intInputDelay & " "
                End If

                ' The path is quoted so that spaces in it do not split it into separate arguments.
                lblOutput &= """" & strFileLocation & """"
                SetText_lblQL_Row(lblOutput)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Writes each grid row as one comma-separated line in the same 11-field order as the save
    ''' handler; QuickLaunch_Import reads this format.
    ''' </summary>
    Private Sub QuickLaunch_Export()
        Try
            Dim dlg As New SaveFileDialog()
            dlg.DefaultExt = "*.mmmacro"
            dlg.Filter = "Macro Files|*.mmmacro"
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK And dlg.FileName.Length > 0 Then
                Dim writer As StreamWriter
                ' Passing False for append overwrites any file that already exists.
                writer = My.Computer.FileSystem.OpenTextFileWriter(dlg.FileName, False)

                For Each row As DataGridViewRow In DataGridViewQuickLaunch.Rows
                    If row.IsNewRow = True Then Continue For

                    Dim qlM As String = "" 'Macro Name
                    ' Checkbox fields default to "False" and numeric fields to empty, so every
                    ' line always has 11 fields even if cells were never touched.
                    Dim qlC As String = "False" 'On or Off
                    Dim qlL As String = "" 'FileLocation
                    Dim qlS As String = "False" 'Start
                    Dim qlE As String = "False" 'Exit
                    Dim qlO As String = "False" 'OnLoop
                    Dim qlN As String = "" 'numLoopCount
                    Dim qlD As String = "False" 'Delay on/off
                    Dim qlY As String = "" 'Delay Time
                    Dim qlT As String = "" 'modifier (shift, ctrl, ctrl+alt, alt, [None])
                    Dim qlF As String = "" 'HotKey (like F1 or A)
                    If row.Cells(0).Value IsNot Nothing Then qlM = row.Cells(0).Value.ToString
                    If row.Cells(1).Value IsNot Nothing Then qlC = row.Cells(1).Value.ToString
                    If row.Cells(2).Value IsNot Nothing Then qlL = row.Cells(2).Value.ToString
                    If row.Cells(3).Value IsNot Nothing Then qlS = row.Cells(3).Value.ToString
                    If row.Cells(4).Value IsNot Nothing Then qlE = row.Cells(4).Value.ToString
                    If row.Cells(5).Value IsNot Nothing Then qlO = row.Cells(5).Value.ToString
                    If row.Cells(6).Value IsNot Nothing Then qlN = row.Cells(6).Value.ToString
                    If row.Cells(7).Value IsNot Nothing Then qlD = row.Cells(7).Value.ToString
                    If row.Cells(8).Value IsNot Nothing Then qlY = row.Cells(8).Value.ToString
                    If row.Cells(9).Value IsNot Nothing Then qlT = row.Cells(9).Value.ToString
                    If row.Cells(10).Value IsNot Nothing Then qlF = row.Cells(10).Value.ToString

                    writer.WriteLine(qlM & "," & qlC & "," & qlL & "," & qlS & "," & qlE & "," & qlO & "," & qlN & "," & qlD & "," & qlY & "," & qlT & "," & qlF)
                Next
                ' Close flushes the writer; an exception earlier in the loop skips this line and
                ' goes to the error message.
                writer.Close()
            End If
        Catch ex As Exception
            MsgBox("An error occured when exporting the macro quick launch queue.  Here is the error: " & ex.Message, MsgBoxStyle.Exclamation, "Export Error")
        End Try


    End Sub
    ''' <summary>
    ''' Replaces the Quick Launch grid with the rows read from a comma-separated export, then
    ''' triggers the save handler.
    ''' </summary>
    Private Sub QuickLaunch_Import()
        Try
            Dim dlg As New OpenFileDialog()
            dlg.DefaultExt = "*.mmmacro"
            dlg.Filter = "Macro Files|*.mmmacro"
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK And dlg.FileName.Length > 0 Then
                Dim str As String()
                Dim count As Integer = 0
                Dim tempcount As Integer = 0
                Dim sectionHeading As Boolean = False
                Dim true_count As Integer = 0
                ' The grid is only cleared after the user confirms a file; cancel returns before
                ' anything changes.
                DataGridViewQuickLaunch.Rows.Clear()
                For Each line As String In File.ReadLines(dlg.FileName)

                    If line.Contains(",") = True Then
                        Try
                            str = Split(line, ",")
                            ' A line needs at least 11 comma-separated fields; lines with fewer,
                            ' or with no comma, are skipped without a message.
                            If str.Length > 10 Then

                                DataGridViewQuickLaunch.RowCount += 1
                                count = 0
                                For Each i In str
                                    ' Fields go into columns by position; tempcount is the grid
                                    ' row, advanced once for each accepted line.
                                    DataGridViewQuickLaunch.Item(count, tempcount).Value = i
                                    count += 1
                                Next
                                If sectionHeading = True Then
                                    sectionHeading = False
                                Else
                                    tempcount += 1
                                    true_count += 1
                                    If boolIsFreeVersion = True Then
                                        ' On the free version, once more than five rows have been
                                        ' read it returns at once, so the save click at the end is
                                        ' not reached.
                                        If true_count > 5 Then Exit Sub
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            ' A bad line is reported with its text and the loop goes on to the
                            ' next line.
                            MsgBox("There was an error importing a line.  This line:" & vbNewLine & vbNewLine & line, MsgBoxStyle.Exclamation, "Line Import Error")
                        End Try
                    End If
                Next
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("There was an error importing to the macro quick lauch queue.  Here is the error:" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Queue Import Error")
            Exit Sub
        End Try
        ' Runs the normal save handler, so the imported rows are checked, stored in strQL_Row,
        ' registered and saved.
        btnQLSave.PerformClick()
    End Sub
    ''' <summary>
    ''' Adds one row per dropped file ending in "mmmacro", setting its name, On = True and full
    ''' path; other files each get a message.
    ''' </summary>
    Private Sub DataGridViewQuickLaunch_DragDrop(sender As Object, e As DragEventArgs) Handles DataGridViewQuickLaunch.DragDrop
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        For Each File As String In files
            If File.EndsWith("mmmacro") Then
                ' index is read before the row count is raised, and the cells are written at index
                ' - 1.
                Dim index = DataGridViewQuickLaunch.RowCount
                With DataGridViewQuickLaunch
                    .RowCount += 1
                End With
                DataGridViewQuickLaunch.Item(0, index - 1).Value = Path.GetFileName(File)
                DataGridViewQuickLaunch.Item(1, index - 1).Value = True
                DataGridViewQuickLaunch.Item(2, index - 1).Value = Path.GetFullPath(File)
            Else
                MsgBox("File skipped: " & File & vbNewLine & " Only .mmmacro save files can be added.", MsgBoxStyle.Exclamation, "File not added")
            End If
        Next File
        ' Puts back the border that DragOver removed while the drag was over the grid.
        DataGridViewQuickLaunch.BorderStyle = BorderStyle.Fixed3D
    End Sub

    Private Sub DataGridViewQuickLaunch_DragOver(sender As Object, e As DragEventArgs) Handles DataGridViewQuickLaunch.DragOver
        ' Removing the border shows that a drag is over the grid; DragLeave and DragDrop restore
        ' it.
        DataGridViewQuickLaunch.BorderStyle = BorderStyle.None
    End Sub

    Private Sub DataGridViewQuickLaunch_DragLeave(sender As Object, e As EventArgs) Handles DataGridViewQuickLaunch.DragLeave
        DataGridViewQuickLaunch.BorderStyle = BorderStyle.Fixed3D
    End Sub

    Private Sub DataGridViewQuickLaunch_DragEnter(sender As Object, e As DragEventArgs) Handles DataGridViewQuickLaunch.DragEnter
        ' Only file drops get the Copy effect; for other data the effect stays None, so DragDrop
        ' is not raised.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then _
           e.Effect = DragDropEffects.Copy
    End Sub
#End Region
#Region "Macro Queue"
    Private Sub btnMQSave_MouseEnter(sender As Object, e As EventArgs) Handles btnMQSave.MouseEnter
        btnMQSave.Image = My.Resources.savewithcircle
    End Sub
    Private Sub btnMQSave_MouseLeave(sender As Object, e As EventArgs) Handles btnMQSave.MouseLeave
        btnMQSave.Image = My.Resources.savenocircle
    End Sub
    ''' <summary>
    ''' These radio handlers only set the shared Macro Queue flags; the flags are persisted when
    ''' Save runs.
    ''' </summary>
    Private Sub radMQ_StartupOFF_Click(sender As Object, e As EventArgs) Handles radMQ_StartupOFF.Click
        boolMacroQueue_Startup = False
    End Sub
    Private Sub radMQ_StartupON_Click(sender As Object, e As EventArgs) Handles radMQ_StartupON.Click
        boolMacroQueue_Startup = True
    End Sub
    Private Sub radMQ_ON_Click(sender As Object, e As EventArgs) Handles radMQ_ON.Click
        boolMacroQueue = True
    End Sub
    Private Sub RADMQ_Off_Click(sender As Object, e As EventArgs) Handles RADMQ_Off.Click
        boolMacroQueue = False
    End Sub
    Private Sub radMQ_LoopON_Click(sender As Object, e As EventArgs) Handles radMQ_LoopON.Click

        boolMacroQueue_Loop = True
    End Sub
    Private Sub radMQ_LoopOFF_Click(sender As Object, e As EventArgs) Handles radMQ_LoopOFF.Click

        boolMacroQueue_Loop = False
    End Sub
    ''' <summary>
    ''' Clicking the file, loop count or delay column opens a picker and writes its result into the
    ''' cell; cancel writes "" or 0 over the old value.
    ''' </summary>
    Private Sub DataGridViewMacroQueue_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewMacroQueue.CellMouseClick
        Try
            If e.ColumnIndex = 2 Then
                DataGridViewMacroQueue.Item(e.ColumnIndex, e.RowIndex).Value = QuickLaunch_SelectMacroFile()
            ElseIf e.ColumnIndex = 5 Then
                DataGridViewMacroQueue.Item(e.ColumnIndex, e.RowIndex).Value = QuickLaunch_SelectLoopCount()
            ElseIf e.ColumnIndex = 7 Then
                DataGridViewMacroQueue.Item(e.ColumnIndex, e.RowIndex).Value = QuickLaunch_SelectDelayCount()
            End If
            ' Shows the save-with-circle image after a click in any column, as a sign that the
            ' grid was edited.
            btnMQSave.Image = My.Resources.savewithcircle
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Packs each Macro Queue row into an 8-field pipe string in strMQ_Row, in the same way as the
    ''' Quick Launch save but with no hotkey fields.
    ''' </summary>
    Private Sub btnMQSave_Click(sender As Object, e As EventArgs) Handles btnMQSave.Click

        intMQ_Row = 0
        If boolIsFreeVersion = True Then
            If DataGridViewMacroQueue.RowCount >= 5 Then
                ' Six slots, indices 0 to 5, are enough because the loop stops once five rows are
                ' stored.
                ReDim strMQ_Row(5) 'one extra row
            Else
                ReDim strMQ_Row(DataGridViewMacroQueue.Rows.Count) '1 extra row
            End If
        Else
            ReDim strMQ_Row(DataGridViewMacroQueue.Rows.Count) 'reg save
        End If

        For Each row As DataGridViewRow In DataGridViewMacroQueue.Rows

            If row.IsNewRow = False Then
                Dim mqM As String = "" 'Macro Name
                Dim mqC As Boolean = False 'On or Off
                Dim mqL As String = "" 'FileLocation
                Dim mqS As Boolean = False 'Start
                Dim mqE As Boolean = False 'Exit
                Dim mqN As Integer = 1 'numLoopCount
                Dim mqD As Boolean = False 'Delay on/off
                Dim mqY As Integer = 0 'Delay Time

                If row.Cells(0).Value IsNot Nothing Then mqM = row.Cells(0).Value.ToString
                If Not row.Cells(1).Value = True Then
                    mqC = False
                Else
                    mqC = True
                End If
                If row.Cells(2).Value IsNot Nothing Then mqL = row.Cells(2).Value.ToString
                If Not row.Cells(3).Value = True Then
                    mqS = False
                Else
                    mqS = True
                End If
                If Not row.Cells(4).Value = True Then
                    mqE = False
                Else
                    mqE = True
                End If
                If row.Cells(5).Value IsNot Nothing Then mqN = CInt(row.Cells(5).Value)
                If Not row.Cells(6).Value = True Then
                    mqD = False
                Else
                    mqD = True
                End If
                If row.Cells(7).Value IsNot Nothing Then mqY = CInt(row.Cells(7).Value)

                ' Only the file location is required; rows without it are reported and not stored.
                If mqL <> "" Then

                    ' Field order is name|on|location|min|end|count|delay|delayms, e.g.
                    ' "Q|True|path|False|False|1|False|0".
                    strMQ_Row(intMQ_Row) = mqM & "|" & mqC & "|" & mqL & "|" & mqS & "|" & mqE & "|" & mqN & "|" & mqD & "|" & mqY
                    intMQ_Row += 1

                Else
                    Dim message = "Unable to save entry for Macro Queue row " & row.Index + 1 & vbNewLine & vbNewLine & "There must be a value for the file location."
                    Dim title = "Macro Queue"
                    Dim style = MsgBoxStyle.Information
                    Dim response = MsgBox(message, style, title)
                End If
                If boolIsFreeVersion = True Then
                    ' The check comes after the row is stored, so the fifth stored row makes
                    ' intMQ_Row 5 and ends the loop with a save.
                    If intMQ_Row > 4 Then
                        Dim message = "The first 5 entries has been saved." & vbNewLine & vbNewLine & "Upgrade to Mini Mouse Macro Pro to unlock unlimited Macro Queue rows."
                        Dim title = "Mini Mouse Macro Pro"
                        Dim style = MsgBoxStyle.Information
                        Dim response = MsgBox(message, style, title)
                        Save()
                        Exit Sub
                    End If
                End If
            End If
        Next
        ' Persists strMQ_Row along with the other settings once all rows are stored.
        Save()
    End Sub
#End Region
End Class
