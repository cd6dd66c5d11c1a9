Imports System.IO
Imports System.Text

Partial Public Class Settings
    Inherits System.Windows.Forms.Form

#Region "TAB -> Macro (editor)"
    ''' <summary>
    ''' Steps PBOptionsMacro from any thread: 1 adds one, 2 fills the bar. The bar is a
    ''' ToolStripProgressBar, so its tool strip does the Invoke check.
    ''' </summary>
    Public Sub Step_PBOptionsMacro(ByVal i As Integer)
        Try
            ' The form's InvokeRequired is checked rather than the bar's, because a
            ' ToolStripProgressBar is a ToolStripItem, not a Control, and has no InvokeRequired of
            ' its own. The form and its tool strip share the UI thread. Any value of i other than
            ' 1 or 2 does nothing, and any exception, for example after the form is disposed, is
            ' swallowed so a worker is never stopped by a progress update.
            If Me.InvokeRequired Then
                Dim d As New setintcallback(AddressOf Step_PBOptionsMacro)
                ' Invoke blocks the worker until the UI thread has applied the step, so steps land
                ' in the order they were sent.
                Me.Invoke(d, New Object() {i})
            Else
                If i = 1 Then
                    ' Setting Value above Maximum throws, so once the bar is full, further steps
                    ' leave it full instead of failing.
                    If PBOptionsMacro.Value < PBOptionsMacro.Maximum Then PBOptionsMacro.Value += 1
                ElseIf i = 2 Then
                    ' Filling the bar at the end covers the steps skipped for Nothing entries and
                    ' any rounding between the bar's range and the line count.
                    PBOptionsMacro.Value = PBOptionsMacro.Maximum
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the editor from strArr, the copy of the main list taken by TABMacroShow. Its last slot
    ''' is always Nothing. Lines are sent in blocks so the text box is not redrawn per line.
    ''' </summary>
    Private Sub BWMacro_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWMacro.DoWork
        Dim sbBlock As New StringBuilder
        ' The last slot is always Nothing, so it is excluded. For example, strArr = {"a", "b",
        ' "c", Nothing} gives intLast = 2 and reads indexes 0 to 2. An array of length 1 gives -1
        ' and the loop does not run.
        Dim intLast As Integer = strArr.Length - 2
        For i As Integer = 0 To intLast
            ' A Nothing entry adds no text, no separator and no progress step.
            If strArr(i) Is Nothing Then Continue For
            sbBlock.Append(strArr(i))
            ' The separator goes between lines but not after the last one, so the editor does not
            ' end with an empty line.
            If i < intLast Then sbBlock.Append(vbCrLf)
            ' Blocks of just over 4000 characters are flushed. Because SetText_rtxtOptionsMacro
            ' appends, and each separator is added before the flush, the flushed blocks join into
            ' the same text the whole list would give.
            If sbBlock.Length > 4000 Then
                SetText_rtxtOptionsMacro(sbBlock.ToString)
                sbBlock.Clear()
            End If
            Step_PBOptionsMacro(1)
        Next
        ' This sends whatever is left after the last flush. An empty remainder, as with an empty
        ' list, is ignored by the setter.
        SetText_rtxtOptionsMacro(sbBlock.ToString)
        Step_PBOptionsMacro(2)
    End Sub

    ''' <summary>
    ''' RunWorkerCompleted runs on the UI thread, so the controls are set directly. The appends left
    ''' the caret at the end, so it is moved back to the top before the line count is shown.
    ''' </summary>
    Private Sub BWMacro_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWMacro.RunWorkerCompleted
        PBOptionsMacro.Enabled = False
        PBOptionsMacro.Visible = False
        rtxtOptionsMacro.SelectionStart = 0
        rtxtOptionsMacro.ScrollToCaret()
        MacroEdit_Stats()
    End Sub

    ''' <summary>
    ''' The main list as one string, used by auto refresh to see whether the list has changed.
    ''' </summary>
    Private Function MacroEdit_ListText() As String
        ' For example, items "a" and "b" give "a" & vbLf & "b", and an empty list gives "". Only
        ' this joined text is compared, not the item objects.
        Return String.Join(vbLf, Main.lstClick_Left.Items.Cast(Of Object).Select(Function(o) CStr(o)))
    End Function

    Private Sub chkAutoRefresh_tabmacro_Click(sender As Object, e As EventArgs) Handles chkAutoRefresh_tabmacro.Click
        ' Taking the snapshot when auto refresh is switched on means the first tick reloads only
        ' if the list changes after that moment. An Indeterminate check state changes neither the
        ' flag nor the timer.
        If chkAutoRefresh_tabmacro.CheckState = CheckState.Checked Then
            boolAutoRefresh = True
            strAutoRefreshNewString = MacroEdit_ListText()
            TimerAutoRefreshMacro.Start()
        ElseIf chkAutoRefresh_tabmacro.CheckState = CheckState.Unchecked Then
            boolAutoRefresh = False
            TimerAutoRefreshMacro.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the editor only when the main list differs from the last time it was loaded.
    ''' </summary>
    Private Sub TimerAutoRefreshMacro_Tick(sender As Object, e As EventArgs) Handles TimerAutoRefreshMacro.Tick
        ' A reload is not started while the previous fill is still running. The snapshot is left
        ' alone, so the change is picked up on a later tick.
        If boolAutoRefresh = False Or BWMacro.IsBusy = True Then Exit Sub
        ' Ticks while another tab is shown do nothing and keep the old snapshot, so a change made
        ' meanwhile is loaded on the first tick after returning to this tab.
        If TabOptions.SelectedTab IsNot TBMacro Then Exit Sub
        Dim strNow As String = MacroEdit_ListText()
        If strNow <> strAutoRefreshNewString Then
            ' The snapshot is updated before reloading, so each change triggers exactly one
            ' reload.
            strAutoRefreshNewString = strNow
            TABMacroShow()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the main macro list with the editor's lines. Blank lines are left out.
    ''' </summary>
    Sub MacroEdit_SaveToList()
        ' The list is cleared first, so the editor becomes the only source of its lines. For
        ' example, lines "a", "  " and "b" give a list of "a" and "b". Kept lines are added
        ' untrimmed.
        Main.lstClick_Left.Items.Clear()
        For Each strLine As String In rtxtOptionsMacro.Lines
            If strLine.Trim <> "" Then Main.lstClick_Left.Items.Add(strLine)
        Next
        boolMacroSaved = False
        ' The snapshot is refreshed here so that auto refresh does not treat this write as an
        ' outside change and reload the editor from the list it just filled.
        strAutoRefreshNewString = MacroEdit_ListText()
        EventArrayAdd("1|evt|Macro edit - saved to the macro list|evt|1", "info")
    End Sub

    ''' <summary>
    ''' Loads a macro file into the editor only; MacroEdit_SaveToList puts it in the main list.
    ''' </summary>
    Private Sub MacroEdit_LoadFile(strFileName As String)
        Try
            ' The whole editor text is replaced. On a read error the catch runs and the editor
            ' keeps its previous text.
            rtxtOptionsMacro.Text = My.Computer.FileSystem.ReadAllText(strFileName)
            EventArrayAdd("1|evt|Macro edit - loaded " & strFileName & "|evt|1", "info")
        Catch ex As Exception
            MsgBox("There was an error.  Something went wrong trying to open the file. " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error opening file")
        End Try
    End Sub

    Private Sub MESave_Click(sender As Object, e As EventArgs) Handles MESave.Click, SaveToolStripMenuItem.Click
        MacroEdit_SaveToList()
    End Sub

    Private Sub MELoad_Click(sender As Object, e As EventArgs) Handles MELoad.Click, LoadMacroToolStripMenuItem.Click
        ' A cancelled dialog leaves the editor unchanged.
        If OpenFileDialogMacro.ShowDialog() = Windows.Forms.DialogResult.OK Then MacroEdit_LoadFile(OpenFileDialogMacro.FileName)
    End Sub

    Private Sub MERefresh_Click(sender As Object, e As EventArgs) Handles MERefresh.Click, RefreshToolStripMenuItem.Click
        ' This reloads the editor from the main list through TABMacroShow and BWMacro.
        TABMacroShow()
    End Sub

    Private Sub MERelist_Click(sender As Object, e As EventArgs) Handles MERelist.Click, RelistToolStripMenuItem.Click
        Main.ReNumber(True)
        ' The line statistics are recomputed after the call.
        MacroEdit_Stats()
    End Sub

    Private Sub MEFont_Click(sender As Object, e As EventArgs) Handles MEFont.Click
        ' The dialog opens on the editor's current font and color, so pressing OK without changes
        ' keeps the present look.
        FDOptionsMacro.Font = rtxtOptionsMacro.Font
        FDOptionsMacro.Color = rtxtOptionsMacro.ForeColor
        If FDOptionsMacro.ShowDialog() = Windows.Forms.DialogResult.OK Then
            rtxtOptionsMacro.Font = FDOptionsMacro.Font
            rtxtOptionsMacro.ForeColor = FDOptionsMacro.Color
        End If
    End Sub

    Private Sub MEBackground_Click(sender As Object, e As EventArgs) Handles MEBackground.Click
        Dim cdBackground As New ColorDialog
        cdBackground.Color = rtxtOptionsMacro.BackColor
        If cdBackground.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The color is applied by name through the same setter used from other threads, which
            ' calls Color.FromName. Only what ColorToName returns for the chosen color reaches the
            ' box.
            SetText_rtxtOptionsMacro_color(ColorToName(cdBackground.Color))
        End If
    End Sub

    Private Sub MEHelp_Click(sender As Object, e As EventArgs) Handles MEHelp.Click
        ' The Ctrl+S, O, Q, L, F and H shortcuts listed here are handled in
        ' rtxtOptionsMacro_KeyDown. The others are the text box's own.
        MsgBox("Edit the macro list: change the lines here and save them to the macro list." & vbNewLine & vbNewLine &
               "Save to list (Ctrl+S)" & vbNewLine & "Load Macro (Ctrl+O)" & vbNewLine & "Refresh (Ctrl+Q)" & vbNewLine & "Clear (Ctrl+L)" & vbNewLine &
               "Find (Ctrl+F)" & vbNewLine & "Replace (Ctrl+H)" & vbNewLine & "Copy (Ctrl+C)" & vbNewLine & "Cut (Ctrl+X)" & vbNewLine & "Paste (Ctrl+V)" & vbNewLine &
               "Undo (Ctrl+Z)" & vbNewLine & "Redo (Ctrl+Y)", MsgBoxStyle.Information, "Edit list")
    End Sub

    Private Sub MEUndo_Click(sender As Object, e As EventArgs) Handles MEUndo.Click, UndoToolStripMenuItem.Click
        rtxtOptionsMacro.Undo()
    End Sub

    Private Sub MERedo_Click(sender As Object, e As EventArgs) Handles MERedo.Click, RedoToolStripMenuItem.Click
        rtxtOptionsMacro.Redo()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        rtxtOptionsMacro.Copy()
    End Sub

    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        rtxtOptionsMacro.Cut()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        rtxtOptionsMacro.Paste()
    End Sub

    Private Sub ClearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearToolStripMenuItem.Click
        ' Clearing empties only the editor. The main list changes only when MacroEdit_SaveToList
        ' runs.
        rtxtOptionsMacro.Clear()
    End Sub

    Private Sub MacroEdit_Stats()
        ' GetLineFromCharIndex is zero-based, hence the + 1. With the caret on the third of five
        ' lines the label reads "Lines: 3/5", and an empty box reads "Lines: 1/0".
        Dim intLine As Integer = rtxtOptionsMacro.GetLineFromCharIndex(rtxtOptionsMacro.SelectionStart) + 1
        lblEditStats.Text = "Lines: " & intLine & "/" & rtxtOptionsMacro.Lines.Length
    End Sub

    Private Sub rtxtOptionsMacro_SelectionChanged(sender As Object, e As EventArgs) Handles rtxtOptionsMacro.SelectionChanged
        ' This event also fires as the worker's blocks are appended, so the count follows the
        ' fill.
        MacroEdit_Stats()
    End Sub

    ''' <summary>
    ''' The Ctrl shortcuts named in the editor's menu. Copy, cut, paste, undo and redo are left to
    ''' the text box itself.
    ''' </summary>
    Private Sub rtxtOptionsMacro_KeyDown(sender As Object, e As KeyEventArgs) Handles rtxtOptionsMacro.KeyDown
        ' Keys pressed without Ctrl always go to the text box unchanged.
        If e.Control = False Then Exit Sub
        Select Case e.KeyCode
            Case Keys.S
                MacroEdit_SaveToList()
            Case Keys.O
                ' The KeyEventArgs are passed on as the handlers' EventArgs. Those handlers do not
                ' read them.
                MELoad_Click(sender, e)
            Case Keys.Q
                TABMacroShow()
            Case Keys.L
                rtxtOptionsMacro.Clear()
            Case Keys.F
                lblEditFindNext_Click(sender, e)
            Case Keys.H
                lblReplace_Click(sender, e)
            ' Other Ctrl keys leave before the suppression below, so copy, paste, undo and similar
            ' keys still reach the text box.
            Case Else
                Exit Sub
        End Select
        ' Suppressing the key stops the text box from also acting on a shortcut that was handled
        ' here.
        e.SuppressKeyPress = True
    End Sub

    Private Sub rtxtOptionsMacro_DragOver(sender As Object, e As DragEventArgs) Handles rtxtOptionsMacro.DragOver
        ' For anything other than a file list the effect stays None, so DragDrop is not raised for
        ' it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub rtxtOptionsMacro_DragDrop(sender As Object, e As DragEventArgs) Handles rtxtOptionsMacro.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) = False Then Exit Sub
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' Only the first .mmmacro file is loaded, and the loop then ends. For example, dropping
        ' {a.txt, b.mmmacro, c.txt} shows a message for a.txt, loads b.mmmacro, and ignores c.txt
        ' without a message. ToLower makes the extension test ignore case.
        For Each strFile As String In files
            If strFile.ToLower.EndsWith(".mmmacro") Then
                MacroEdit_LoadFile(strFile)
                Exit Sub
            Else
                MsgBox("File skipped: " & strFile & vbNewLine & " Only .mmmacro save files can be added.", MsgBoxStyle.Exclamation, "File not added")
            End If
        Next
    End Sub
#End Region

#Region "TAB -> Macro (find and replace)"
    ''' <summary>
    ''' Selects the next match of the find box, ignoring case, from the start or after the current
    ''' selection, wrapping to the top. False when there is no match.
    ''' </summary>
    Function MacroEdit_FindNext(Optional boolFromStart As Boolean = False) As Boolean
        Dim strFind As String = txtOptionsMacroFind.Text
        If strFind = "" Then Return False
        Dim strText As String = rtxtOptionsMacro.Text
        Dim intStart As Integer = 0
        ' Starting after the current selection makes repeated calls step forward. For example, in
        ' "abcab" with "AB" selected at 0, intStart is 2 and the next match is found at 3.
        If boolFromStart = False Then intStart = rtxtOptionsMacro.SelectionStart + rtxtOptionsMacro.SelectionLength
        Dim intPos As Integer = -1
        ' When the selection ends at the end of the text, the forward search is skipped. In the
        ' "abcab" example, the next call starts at 5 and wraps to find the match at 0.
        If intStart < strText.Length Then intPos = strText.IndexOf(strFind, intStart, StringComparison.OrdinalIgnoreCase)
        If intPos = -1 Then intPos = strText.IndexOf(strFind, StringComparison.OrdinalIgnoreCase)
        ' Without a match anywhere, the selection is left as it was.
        If intPos = -1 Then Return False
        rtxtOptionsMacro.Select(intPos, strFind.Length)
        rtxtOptionsMacro.ScrollToCaret()
        Return True
    End Function

    ''' <summary>
    ''' Replaces the selected match (finding one first when none is selected) and selects the next.
    ''' False when there is nothing to replace.
    ''' </summary>
    Function MacroEdit_Replace() As Boolean
        Dim strFind As String = txtOptionsMacroFind.Text
        If strFind = "" Then Return False
        ' A selection that already equals the find text, ignoring case, is replaced at once.
        ' Otherwise the next match is selected first and then replaced in the same call. For
        ' example, with nothing selected in "x ab" and "ab" to find, "ab" at 2 is replaced.
        If String.Equals(rtxtOptionsMacro.SelectedText, strFind, StringComparison.OrdinalIgnoreCase) = False Then
            If MacroEdit_FindNext() = False Then Return False
        End If
        ' Assigning SelectedText leaves the caret after the inserted text with no selection. The
        ' following search therefore starts after the replacement and does not match inside it.
        rtxtOptionsMacro.SelectedText = txtOptionsMacroEditReplace.Text
        ' Its result is ignored, so True is returned even when no further match exists.
        MacroEdit_FindNext()
        Return True
    End Function

    ''' <summary>
    ''' Replaces every match, ignoring case, and returns how many were replaced.
    ''' </summary>
    Function MacroEdit_ReplaceAll() As Integer
        Dim strFind As String = txtOptionsMacroFind.Text
        If strFind = "" Then Return 0
        Dim strText As String = rtxtOptionsMacro.Text
        Dim sbText As New StringBuilder
        Dim intCount As Integer = 0
        Dim intFrom As Integer = 0
        ' Each search resumes after the previous match, so matches never overlap. For example,
        ' "aaa" with "aa" replaced by "X" gives "Xa". The replacement text is never searched,
        ' because the loop reads the original string.
        Do
            Dim intPos As Integer = strText.IndexOf(strFind, intFrom, StringComparison.OrdinalIgnoreCase)
            If intPos = -1 Then Exit Do
            ' This copies the unmatched gap before the match and then adds the replacement.
            sbText.Append(strText, intFrom, intPos - intFrom).Append(txtOptionsMacroEditReplace.Text)
            intFrom = intPos + strFind.Length
            intCount += 1
        Loop
        ' The editor text is replaced only when something matched, so with no match the text and
        ' selection are untouched.
        If intCount > 0 Then
            sbText.Append(strText.Substring(intFrom))
            rtxtOptionsMacro.Text = sbText.ToString
        End If
        Return intCount
    End Function

    Private Sub MacroEdit_ShowFind(txtBox As TextBox)
        FLPLeft.Visible = True
        ShowHideToolStripMenuItem.Text = "Hide"
        ShowHideToolStripMenuItem.Image = My.Resources.up
        ' Only the find box is pre-filled, and only from a non-empty selection. For example,
        ' selecting "Click" and pressing Ctrl+F puts "Click" in the box.
        If rtxtOptionsMacro.SelectionLength > 0 And txtBox Is txtOptionsMacroFind Then txtOptionsMacroFind.Text = rtxtOptionsMacro.SelectedText
        txtBox.Focus()
        txtBox.SelectAll()
    End Sub

    Private Sub MEFind_Click(sender As Object, e As EventArgs) Handles MEFind.Click, FindCtrlFToolStripMenuItem.Click
        MacroEdit_ShowFind(txtOptionsMacroFind)
    End Sub

    Private Sub MEReplace_Click(sender As Object, e As EventArgs) Handles MEReplace.Click, ReplaceCtrlHToolStripMenuItem.Click
        MacroEdit_ShowFind(txtOptionsMacroEditReplace)
    End Sub

    Private Sub ShowHideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowHideToolStripMenuItem.Click
        ' The label and image then follow the panel's new visibility.
        FLPLeft.Visible = Not FLPLeft.Visible
        If FLPLeft.Visible = True Then
            ShowHideToolStripMenuItem.Text = "Hide"
            ShowHideToolStripMenuItem.Image = My.Resources.up
        Else
            ShowHideToolStripMenuItem.Text = "Show"
            ShowHideToolStripMenuItem.Image = My.Resources.down
        End If
    End Sub

    Private Sub MacroEdit_NotFound()
        MsgBox("'" & txtOptionsMacroFind.Text & "' was not found.", MsgBoxStyle.Information, "Find")
    End Sub

    Private Sub lblEditFind_Click(sender As Object, e As EventArgs) Handles lblEditFind.Click
        ' With an empty find box each button opens the panel instead of searching. Find searches
        ' from the top, while Find Next continues after the selection.
        If txtOptionsMacroFind.Text = "" Then
            MacroEdit_ShowFind(txtOptionsMacroFind)
        ElseIf MacroEdit_FindNext(True) = False Then
            MacroEdit_NotFound()
        End If
    End Sub

    Private Sub lblEditFindNext_Click(sender As Object, e As EventArgs) Handles lblEditFindNext.Click
        If txtOptionsMacroFind.Text = "" Then
            MacroEdit_ShowFind(txtOptionsMacroFind)
        ElseIf MacroEdit_FindNext() = False Then
            MacroEdit_NotFound()
        End If
    End Sub

    Private Sub lblReplace_Click(sender As Object, e As EventArgs) Handles lblReplace.Click
        If txtOptionsMacroFind.Text = "" Then
            MacroEdit_ShowFind(txtOptionsMacroFind)
        ElseIf MacroEdit_Replace() = False Then
            MacroEdit_NotFound()
        End If
    End Sub

    Private Sub lblReplaceAll_Click(sender As Object, e As EventArgs) Handles lblReplaceAll.Click
        If txtOptionsMacroFind.Text = "" Then
            MacroEdit_ShowFind(txtOptionsMacroFind)
            Exit Sub
        End If
        Dim intCount As Integer = MacroEdit_ReplaceAll()
        ' Empty find text was handled above, so a count of 0 means no match.
        If intCount = 0 Then
            MacroEdit_NotFound()
        Else
            MsgBox(intCount & " replaced.", MsgBoxStyle.Information, "Replace All")
        End If
    End Sub

    Private Sub txtOptionsMacroFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOptionsMacroFind.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is kept from reaching the text box and runs Find Next.
            e.SuppressKeyPress = True
            lblEditFindNext_Click(sender, e)
        End If
    End Sub

    Private Sub txtOptionsMacroEditReplace_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOptionsMacroEditReplace.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the replace box replaces a single match, like the Replace button.
            e.SuppressKeyPress = True
            lblReplace_Click(sender, e)
        End If
    End Sub
#End Region

#Region "Macro Queue"
    ''' <summary>
    ''' Grid columns 1, 3, 4 and 6 are check boxes; their text fields become Booleans.
    ''' </summary>
    Private Function MacroQueue_CellValue(intColumn As Integer, strValue As String) As Object
        ' TryParse ignores case and leaves False on failure. For example, " true " gives True,
        ' while "yes" or "" gives False.
        If intColumn = 1 Or intColumn = 3 Or intColumn = 4 Or intColumn = 6 Then
            Dim boolValue As Boolean = False
            Boolean.TryParse(strValue.Trim, boolValue)
            Return boolValue
        End If
        ' The other columns keep their text as it is.
        Return strValue
    End Function

    ''' <summary>
    ''' Fills DataGridViewMacroQueue from strMQ_Row, whose entries hold the eight "|" fields that
    ''' btnMQSave_Click writes. The free edition shows 5 rows. The one caller passes False; the flag
    ''' takes no part in loading.
    ''' </summary>
    Sub MacroQueue_LoadRegMQRows(boolMQ_Load As Boolean)
        Try
            Dim intRow As Integer = 0
            ' As in QuickLaunch_LoadRegQLRows, only the new-entry row is kept before filling.
            DataGridViewMacroQueue.RowCount = 1
            ' Empty entries, and entries whose field 2, the file location column, is empty, add no
            ' row. An entry with fewer than three fields throws at str(2), and the outer catch
            ' then ends the load at that entry.
            For Each l In strMQ_Row
                If l <> "" Then
                    Dim str = Split(l, "|")
                    If str(2) <> "" Then
                        ' The row is added ahead of the new-entry row, so it sits at index intRow.
                        DataGridViewMacroQueue.RowCount += 1
                        ' Math.Min matches fields to columns. With fewer fields the later cells
                        ' stay empty, and with more the extra fields are ignored.
                        For intCol As Integer = 0 To Math.Min(str.Length, DataGridViewMacroQueue.ColumnCount) - 1
                            DataGridViewMacroQueue.Item(intCol, intRow).Value = MacroQueue_CellValue(intCol, str(intCol))
                        Next
                        intRow += 1
                        ' In the free edition, loading stops once the fifth row is filled.
                        If boolIsFreeVersion = True And intRow >= 5 Then Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the queue rows as lines of eight comma-separated fields, as QuickLaunch_Export does.
    ''' </summary>
    Sub MacroQueue_ExportFile(strFileName As String)
        ' Append is False, so an existing file is overwritten. Using closes the writer even when a
        ' write throws.
        Using writer As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(strFileName, False)
            For Each row As DataGridViewRow In DataGridViewMacroQueue.Rows
                ' The new-entry row is left out.
                If row.IsNewRow = False Then
                    Dim strFields(7) As String
                    For intCol As Integer = 0 To 7
                        If row.Cells(intCol).Value IsNot Nothing Then
                            strFields(intCol) = row.Cells(intCol).Value.ToString
                        ElseIf intCol = 1 Or intCol = 3 Or intCol = 4 Or intCol = 6 Then
                            strFields(intCol) = "False"
                        Else
                            strFields(intCol) = ""
                        End If
                    Next
                    ' Every line has exactly eight fields, columns 0 to 7, whatever the grid's
                    ' column count.
                    writer.WriteLine(String.Join(",", strFields))
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Reads lines of at least eight comma-separated fields into the grid, replacing its rows.
    ''' The free edition stops after 5 rows. Returns the number of rows read.
    ''' </summary>
    Function MacroQueue_ImportFile(strFileName As String) As Integer
        Dim intRow As Integer = 0
        ' The grid is emptied before the file is read. If reading fails, the caller's catch runs
        ' with the grid already cleared.
        DataGridViewMacroQueue.Rows.Clear()
        For Each line As String In File.ReadLines(strFileName)
            Dim str As String() = Split(line, ",")
            ' Lines with fewer than eight fields are skipped without a message, and fields after
            ' the eighth are ignored.
            If str.Length > 7 Then
                Try
                    DataGridViewMacroQueue.RowCount += 1
                    For intCol As Integer = 0 To 7
                        DataGridViewMacroQueue.Item(intCol, intRow).Value = MacroQueue_CellValue(intCol, str(intCol))
                    Next
                    intRow += 1
                Catch ex As Exception
                    MsgBox("There was an error importing a line.  This line:" & vbNewLine & vbNewLine & line, MsgBoxStyle.Exclamation, "Line Import Error")
                End Try
                ' In the free edition, reading stops after the fifth accepted row.
                If boolIsFreeVersion = True And intRow >= 5 Then Exit For
            End If
        Next
        Return intRow
    End Function

    Private Sub MacroQueue_Export()
        Try
            Dim dlg As New SaveFileDialog()
            dlg.DefaultExt = "*.mmmacro"
            dlg.Filter = "Macro Files|*.mmmacro"
            ' A cancelled dialog gives OK = False, and And evaluates both sides, so nothing is
            ' written. Exports use the .mmmacro extension, the same one the editor and the drop
            ' handlers accept.
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK And dlg.FileName.Length > 0 Then
                ' Write errors, such as a denied path, reach the catch below.
                MacroQueue_ExportFile(dlg.FileName)
            End If
        Catch ex As Exception
            MsgBox("An error occured when exporting the macro queue.  Here is the error: " & ex.Message, MsgBoxStyle.Exclamation, "Export Error")
        End Try
    End Sub

    ''' <summary>
    ''' As QuickLaunch_Import does, the imported rows are saved through the save button's handler.
    ''' </summary>
    Private Sub MacroQueue_Import()
        Try
            Dim dlg As New OpenFileDialog()
            dlg.DefaultExt = "*.mmmacro"
            dlg.Filter = "Macro Files|*.mmmacro"
            ' Cancelling leaves the grid untouched. The returned row count is not used.
            If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Or dlg.FileName.Length = 0 Then Exit Sub
            MacroQueue_ImportFile(dlg.FileName)
        Catch ex As Exception
            MsgBox("There was an error importing to the macro queue.  Here is the error:" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Queue Import Error")
            ' A failed import skips the save below, so the stored queue is not replaced.
            Exit Sub
        End Try
        ' Saving through the button's handler stores the imported rows. btnMQSave is passed as the
        ' sender, as a real click would pass it.
        btnMQSave_Click(btnMQSave, EventArgs.Empty)
    End Sub

    Private Sub btnQueueExport_Click(sender As Object, e As EventArgs) Handles btnQueueExport.Click, ExportToolStripMenuItem.Click
        MacroQueue_Export()
    End Sub

    Private Sub btnQueueImport_Click(sender As Object, e As EventArgs) Handles btnQueueImport.Click, InportToolStripMenuItem.Click
        MacroQueue_Import()
    End Sub

    Private Sub SaveSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveSettingsToolStripMenuItem.Click
        ' The menu item shares the save button's handler.
        btnMQSave_Click(btnMQSave, EventArgs.Empty)
    End Sub

    Private Sub btnQueueExport_MouseEnter(sender As Object, e As EventArgs) Handles btnQueueExport.MouseEnter
        btnQueueExport.BackgroundImage = My.Resources.Export_25
    End Sub
    Private Sub btnQueueExport_MouseLeave(sender As Object, e As EventArgs) Handles btnQueueExport.MouseLeave
        btnQueueExport.BackgroundImage = My.Resources.Export2
    End Sub
    Private Sub btnQueueImport_MouseEnter(sender As Object, e As EventArgs) Handles btnQueueImport.MouseEnter
        btnQueueImport.BackgroundImage = My.Resources.Import2
    End Sub
    Private Sub btnQueueImport_MouseLeave(sender As Object, e As EventArgs) Handles btnQueueImport.MouseLeave
        btnQueueImport.BackgroundImage = My.Resources.Import1
    End Sub

    Private Sub btnOptionsMacroQueueInfo_Click(sender As Object, e As EventArgs) Handles btnOptionsMacroQueueInfo.Click
        Dim message = "Macro Queue - Load in Mini Mouse Macro save files to play them in order" & vbNewLine & "Drag and drop .mmmacro files into the queue or individually add them." + vbNewLine + vbNewLine + "Macro Name: A name for the macro. " + vbNewLine + vbNewLine + "On: Enabled or Disabled - the macro is played with the queue. " + vbNewLine + vbNewLine + "File Location: The location of the mmmacro save file. " + vbNewLine + vbNewLine + "Min: Start Minimized on or off. " + vbNewLine + vbNewLine + "Loop: Enable or disable looping. " + vbNewLine + vbNewLine +
            "Loop (n): The number of times to loop (0 for infinite). " + vbNewLine + vbNewLine + "Delay: Enable or disable a delay before the macro begins. " + vbNewLine + vbNewLine + "Delay (ms): The delay time in miliseconds to wait before the macro begins. "
        Dim title = "Macro Queue"
        Dim style = MsgBoxStyle.Information
        Dim response = MsgBox(message, style, title)
    End Sub

    Private Sub numMQLoop_ValueChanged(sender As Object, e As EventArgs) Handles numMQLoop.ValueChanged
        ' intMQ_Loop follows every change of the numeric box, not only a save.
        intMQ_Loop = CInt(numMQLoop.Value)
    End Sub

    Private Sub DataGridViewMacroQueue_DragDrop(sender As Object, e As DragEventArgs) Handles DataGridViewMacroQueue.DragDrop
        ' DragEnter sets Copy only for file drops, so this handler runs only with a file list.
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        For Each File As String In files
            ' The test is case-sensitive and has no dot. "a.mmmacro" passes, while "a.MMMACRO" is
            ' skipped with a message.
            If File.EndsWith("mmmacro") Then
                ' As in the quick launch grid, the new row lands just before the new-entry row.
                Dim index = DataGridViewMacroQueue.RowCount
                DataGridViewMacroQueue.RowCount += 1
                DataGridViewMacroQueue.Item(0, index - 1).Value = Path.GetFileName(File)
                DataGridViewMacroQueue.Item(1, index - 1).Value = True
                ' Only the name, On and location cells are set. The rest stay empty, and an export
                ' writes them as "False" or "".
                DataGridViewMacroQueue.Item(2, index - 1).Value = Path.GetFullPath(File)
            Else
                MsgBox("File skipped: " & File & vbNewLine & " Only .mmmacro save files can be added.", MsgBoxStyle.Exclamation, "File not added")
            End If
        Next File
        ' The border that DragOver removed is restored. The save button's image changes even when
        ' every file was skipped, and nothing here saves the rows.
        DataGridViewMacroQueue.BorderStyle = BorderStyle.Fixed3D
        btnMQSave.Image = My.Resources.savewithcircle
    End Sub

    Private Sub DataGridViewMacroQueue_DragOver(sender As Object, e As DragEventArgs) Handles DataGridViewMacroQueue.DragOver
        ' Removing the border marks the grid while a drag is over it. DragLeave and DragDrop
        ' restore it.
        DataGridViewMacroQueue.BorderStyle = BorderStyle.None
    End Sub

    Private Sub DataGridViewMacroQueue_DragLeave(sender As Object, e As EventArgs) Handles DataGridViewMacroQueue.DragLeave
        DataGridViewMacroQueue.BorderStyle = BorderStyle.Fixed3D
    End Sub

    Private Sub DataGridViewMacroQueue_DragEnter(sender As Object, e As DragEventArgs) Handles DataGridViewMacroQueue.DragEnter
        ' Without the Copy effect, the grid's DragDrop is never raised.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub
#End Region

End Class
