Imports System.IO

''' <summary>
''' Main window, part 19: macro files (load, save, save as, recent, clear, drag and drop) and the
''' list editing commands (context menu and keys, add entry / condition / remark).
''' </summary>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set when Keyboard Entry starts waiting for a key and cleared by the first timer tick. A tick
    ''' that finds it already False does nothing.
    ''' </summary>
    Private boolMassChangeKeyWait As Boolean
    ''' <summary>
    ''' Seven spaces, the same width GetLogic puts in front of lines inside an open FOR loop.
    ''' SetIndent adds or removes exactly this string per level.
    ''' </summary>
    Private strIndent As String = "       "

#Region "Files"

    ''' <summary>
    ''' Loads a plain-text .mmmacro file, one list line per file line, and remembers it as the
    ''' loaded macro and in the recent list.
    ''' </summary>
    Public Sub LoadMacroFile(strPath As String)
        ' The file is read in full before the list is cleared. If the read fails, the current list
        ' and the loaded path stay as they were.
        Try
            Dim strLines() As String = File.ReadAllLines(strPath)
            lstClick_Left.Items.Clear()
            For Each strLine As String In strLines
                ' Empty and whitespace-only lines are dropped, so a file with 12 lines, 2 of them
                ' blank, gives 10 list entries.
                If strLine.Trim <> "" Then lstClick_Left.Items.Add(strLine)
            Next
            ' The path and name are set only after the list is filled, so DoSave writes back to
            ' this file from now on.
            strLoadedMacroPath = strPath
            strLoadedMacroName = Path.GetFileName(strPath)
            ' The list now matches the file on disk, so it counts as saved until the next edit
            ' sets this back to False.
            boolMacroSaved = True
            AddRecentMacro(strPath)
            EventArrayAdd("1|evt|Macro loaded (" & strPath & ") " & lstClick_Left.Items.Count & " lines|evt|1", "info")
        Catch ex As Exception
            EventArrayAdd("3|evt|Macro load failed (" & strPath & "): " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the list to strPath, one line per list line. True on success.
    ''' </summary>
    Public Function SaveMacroFile(strPath As String) As Boolean
        Try
            ' WriteAllLines creates the file or overwrites it. The state below changes only if
            ' this write does not throw.
            File.WriteAllLines(strPath, GetListLines())
            strLoadedMacroPath = strPath
            strLoadedMacroName = Path.GetFileName(strPath)
            strLastSavedMacro = strPath
            boolMacroSaved = True
            AddRecentMacro(strPath)
            EventArrayAdd("1|evt|Macro saved (" & strPath & ")|evt|1", "info")
            Return True
        Catch ex As Exception
            EventArrayAdd("3|evt|Macro save failed (" & strPath & "): " & ex.Message & "|evt|1", "err")
            ' On failure the loaded path and name keep their old values. A later DoSave still
            ' targets the previous file.
            MsgBox("The macro could not be saved." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Save Macro")
            Return False
        End Try
    End Function

    Public Sub DoSave()
        ' An empty path means nothing has been loaded or saved since start or since ClearMacro, so
        ' the user is asked for a file name instead.
        If strLoadedMacroPath = "" Then
            DoSaveAs()
        Else
            SaveMacroFile(strLoadedMacroPath)
        End If
    End Sub

    Public Sub DoSaveAs()
        Try
            ' The dialog is pre-filled with the current file name so Save As defaults to it. The
            ' dialog keeps its last name when none is loaded.
            If strLoadedMacroName <> "" Then SaveFileDialogMacro.FileName = strLoadedMacroName
            ' Cancelling the dialog saves nothing and leaves the loaded path alone.
            If SaveFileDialogMacro.ShowDialog() = DialogResult.OK Then SaveMacroFile(SaveFileDialogMacro.FileName)
        Catch ex As Exception
            EventArrayAdd("3|evt|Save as failed: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    Public Sub DoLoad()
        Try
            If OpenFileDialogMacro.ShowDialog() = DialogResult.OK Then LoadMacroFile(OpenFileDialogMacro.FileName)
        Catch ex As Exception
            EventArrayAdd("3|evt|Load failed: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    ''' <summary>
    ''' Puts strPath first in "Recent Macro 0".."Recent Macro 9" (registry).
    ''' </summary>
    Private Sub AddRecentMacro(strPath As String)
        ' With registry writing turned off, the recent list is never changed. Loads and saves
        ' still work.
        If boolNeverWritetoRegistry Then Exit Sub
        Try
            Dim lst As List(Of String) = GetRecentMacros()
            ' The path is removed case-insensitively before it is put first, so it is listed only
            ' once. For example, with A, B, C stored, saving B gives B, A, C.
            lst.RemoveAll(Function(s) String.Equals(s, strPath, StringComparison.OrdinalIgnoreCase))
            lst.Insert(0, strPath)
            ' All ten slots are written every time. Slots past the end of the list are blanked,
            ' and an eleventh entry, which appears when a new path goes on a full list, is
            ' dropped.
            For i As Integer = 0 To 9
                If i < lst.Count Then WriteSettings_registrySet("Recent Macro " & i, lst(i), "") Else WriteSettings_registrySet("Recent Macro " & i, "", "")
            Next
        Catch ex As Exception
            EventArrayAdd("2|evt|Recent macro list not written: " & ex.Message & "|evt|2", "war")
        End Try
    End Sub

    Private Function GetRecentMacros() As List(Of String)
        Dim lst As New List(Of String)
        For i As Integer = 0 To 9
            ' Only non-empty string values are kept. A blank slot is skipped, so the returned list
            ' has no gaps.
            Dim o As Object = GetSettings_registryGet("Recent Macro " & i)
            If TypeOf o Is String AndAlso CStr(o) <> "" Then lst.Add(CStr(o))
        Next
        Return lst
    End Function

    Private Sub RecentMacroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecentMacroToolStripMenuItem.Click
        ' The submenu is rebuilt on every click, so it always reflects the registry as it is at
        ' that moment.
        RecentMacroToolStripMenuItem.DropDownItems.Clear()
        For Each strPath As String In GetRecentMacros()
            Dim item As New ToolStripMenuItem(strPath)
            ' The clicked item's own text is the path to load, so the closure does not depend on
            ' the loop variable.
            AddHandler item.Click, Sub(s As Object, ev As EventArgs) LoadMacroFile(CType(s, ToolStripMenuItem).Text)
            RecentMacroToolStripMenuItem.DropDownItems.Add(item)
        Next
        ' The dropdown is opened only when there is at least one recent macro to show.
        If RecentMacroToolStripMenuItem.DropDownItems.Count > 0 Then RecentMacroToolStripMenuItem.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Empties the list, as the CLEAR action does.
    ''' </summary>
    Public Sub ClearMacro()
        ' Clearing is refused while a macro is running, so the running code never sees its list
        ' emptied.
        If BWRun.IsBusy Then Exit Sub
        lstClick_Left.Items.Clear()
        PBStatusClicks.Value = 0
        SetText_lblPerc("")
        ' Forgetting the path makes the next DoSave ask for a file name instead of overwriting the
        ' old file.
        strLoadedMacroPath = ""
        strLoadedMacroName = ""
        boolMacroSaved = False
        EventArrayAdd("1|evt|Macro list cleared|evt|1", "info")
    End Sub

    Private Sub PBSave_Click(sender As Object, e As EventArgs) Handles PBSave.Click, SaveMacroToolStripMenuItem.Click, SaveMacroToolStripMenuItem1.Click, SaveMacroToolStripMenuItem2.Click, SaveToolStripMenuItem.Click
        DoSave()
    End Sub

    Private Sub PBSaveas_Click(sender As Object, e As EventArgs) Handles PBSaveas.Click, SaveAsToolStripMenuItem.Click, SaveAsToolStripMenuItem1.Click, SaveasToolStripMenuItem2.Click
        DoSaveAs()
    End Sub

    Private Sub PBLoad_Click(sender As Object, e As EventArgs) Handles PBLoad.Click, LoadMacroToolStripMenuItem.Click, LoadMacroToolStripMenuItem1.Click, LoadMacroToolStripMenuItem2.Click, LoadToolStripMenuItem.Click, LoadTreeToolStripMenuItem.Click
        DoLoad()
    End Sub

    Private Sub PBClear_Click(sender As Object, e As EventArgs) Handles PBClear.Click, ClearMacroToolStripMenuItem.Click, ClearMacroToolStripMenuItem1.Click, ClearListToolStripMenuItem.Click
        ClearMacro()
    End Sub

    ''' <summary>
    ''' This handles both DragEnter and DragOver. Only file drops are accepted. Removing the border
    ''' is the visual cue for a drop, and DragLeave and DragDrop put the border back.
    ''' </summary>
    Private Sub lstClick_Left_DragEnter(sender As Object, e As DragEventArgs) Handles lstClick_Left.DragEnter, lstClick_Left.DragOver
        If Not boolDisableDragandDrop AndAlso e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
            lstClick_Left.BorderStyle = BorderStyle.None
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lstClick_Left_DragLeave(sender As Object, e As EventArgs) Handles lstClick_Left.DragLeave
        lstClick_Left.BorderStyle = BorderStyle.Fixed3D
    End Sub

    Private Sub lstClick_Left_DragDrop(sender As Object, e As DragEventArgs) Handles lstClick_Left.DragDrop
        ' The border is restored before the checks below, so it comes back even when the drop is
        ' refused.
        lstClick_Left.BorderStyle = BorderStyle.Fixed3D
        If boolDisableDragandDrop Or BWRun.IsBusy Then Exit Sub
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        If files Is Nothing Then Exit Sub
        ' The first file ending in .mmmacro, in any letter case, is loaded and the rest are
        ' ignored. The message appears only when no dropped file matches.
        For Each strFile As String In files
            If strFile.ToLower.EndsWith(".mmmacro") Then
                LoadMacroFile(strFile)
                Exit Sub
            End If
        Next
        MsgBox("Only .mmmacro save files can be loaded.", MsgBoxStyle.Exclamation, "File not loaded")
    End Sub

#End Region

#Region "List editing"

    ''' <summary>
    ''' Descending order lets callers use RemoveAt from the highest index down without shifting the
    ''' indexes still to come. For example, with 2 and 5 selected, 5 is removed first and 2 still
    ''' points at the right line.
    ''' </summary>
    Private Function SelectedIndexesDescending() As List(Of Integer)
        Dim l As New List(Of Integer)
        For Each i As Integer In lstClick_Left.SelectedIndices
            l.Add(i)
        Next
        l.Sort()
        l.Reverse()
        Return l
    End Function

    ''' <summary>
    ''' Where a new line goes: at the selection, or at the end.
    ''' </summary>
    Private Function InsertIndex() As Integer
        ' New lines go in at the selected index and push the selected line down. With no selection
        ' they go at the end.
        If lstClick_Left.SelectedIndex >= 0 Then Return lstClick_Left.SelectedIndex
        Return lstClick_Left.Items.Count
    End Function

    Private Sub RemoveEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveEntryToolStripMenuItem.Click
        If BWRun.IsBusy Then Exit Sub
        Dim l As List(Of Integer) = SelectedIndexesDescending()
        If l.Count = 0 Then Exit Sub
        ' Each index stays valid because removal runs from the bottom up.
        For Each i As Integer In l
            lstClick_Left.Items.RemoveAt(i)
        Next
        ReNumber()
        boolMacroSaved = False
    End Sub

    Private Sub RunEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RunEntryToolStripMenuItem.Click
        ' Lines that IsPlainLine rejects, such as logic or action lines, are passed to
        ' RunMacroAction instead of being played.
        If lstClick_Left.SelectedIndex < 0 Or BWRun.IsBusy Then Exit Sub
        Dim strLine As String = CStr(lstClick_Left.SelectedItem)
        Dim f() As String = Split(strLine.Trim, strDelim)
        If Not IsPlainLine(f) Then
            RunMacroAction(strLine.Trim, False)
            Exit Sub
        End If
        ' A plain line is played on its own thread so the form stays responsive. The stop and
        ' error flags are reset first, so errors from an earlier run are not reported again.
        Dim t As New Threading.Thread(Sub()
                                          boolStop = False
                                          boolRunErrors = False
                                          strErrorBack = ""
                                          PlayLine(strLine)
                                          If boolRunErrors Then EventArrayAdd("3|evt|Run entry error" & strErrorBack & "|evt|1", "err")
                                      End Sub)
        ' As a background thread it does not keep the process alive if the form closes mid-play.
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub GoToToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GoToToolStripMenuItem.Click
        ' The default is the current 1-based line number, or "0" when nothing is selected.
        Dim strLine As String = InputBox("Go to macro line number:", "Go to", CStr(lstClick_Left.SelectedIndex + 1))
        ' Only whole numbers from 1 to Items.Count are accepted, so with 20 lines an entry of 5
        ' selects index 4. Anything else, including Cancel, does nothing.
        If IsNumeric(strLine) AndAlso CInt(strLine) >= 1 AndAlso CInt(strLine) <= lstClick_Left.Items.Count Then
            lstClick_Left.ClearSelected()
            lstClick_Left.SelectedIndex = CInt(strLine) - 1
        End If
    End Sub

    ''' <summary>
    ''' Inserts the DEBUG PAINT PATH command line at the selection.
    ''' </summary>
    Private Sub PaintPathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PaintPathToolStripMenuItem.Click
        ' The line holds four fields: 0, RUN ACTION, DEBUG, PAINT PATH. The leading 0 is the line
        ' number.
        InsertLines(InsertIndex(), New String() {"0" & strDelim & "RUN ACTION" & strDelim & "DEBUG" & strDelim & "PAINT PATH"})
    End Sub

    Private Sub InsertLines(intAt As Integer, strLines() As String)
        If BWRun.IsBusy Then Exit Sub
        ' An index past the end is clamped to Items.Count, which appends the lines.
        If intAt > lstClick_Left.Items.Count Then intAt = lstClick_Left.Items.Count
        For Each s As String In strLines
            ' intAt moves on after each insert, so the lines keep their order. For example, two
            ' lines at 3 land at 3 and 4.
            lstClick_Left.Items.Insert(intAt, s)
            intAt += 1
        Next
        ReNumber()
        lstClick_Left.ClearSelected()
        ' intAt is now one past the last inserted line, so this selects that line, index 4 in the
        ' example above.
        lstClick_Left.SelectedIndex = intAt - 1
        boolMacroSaved = False
    End Sub

    Private Sub SortNumericToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SortNumericToolStripMenuItem.Click
        ' The menu item renumbers the lines; it does not reorder them.
        If Not BWRun.IsBusy Then ReNumber()
    End Sub

    Private Sub MoveSelection(intStep As Integer)
        If BWRun.IsBusy Then Exit Sub
        Dim l As New List(Of Integer)
        For Each i As Integer In lstClick_Left.SelectedIndices
            l.Add(i)
        Next
        If l.Count = 0 Then Exit Sub
        l.Sort()
        If intStep > 0 Then l.Reverse()
        ' l(0) is the selected line closest to the edge it moves toward. If it is already at the
        ' top or bottom, the whole selection stays put, so the block never breaks apart.
        If (intStep < 0 And l(0) = 0) Or (intStep > 0 And l(0) = lstClick_Left.Items.Count - 1) Then Exit Sub
        For Each i As Integer In l
            Dim o As Object = lstClick_Left.Items(i)
            lstClick_Left.Items.RemoveAt(i)
            lstClick_Left.Items.Insert(i + intStep, o)
        Next
        ReNumber()
        lstClick_Left.ClearSelected()
        For Each i As Integer In l
            ' The same lines are selected again at their new positions.
            lstClick_Left.SetSelected(i + intStep, True)
        Next
        boolMacroSaved = False
    End Sub

    Private Sub MoveUpCTRLUPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveUpCTRLUPToolStripMenuItem.Click
        MoveSelection(-1)
    End Sub

    Private Sub MoveDownctrlDownToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveDownctrlDownToolStripMenuItem.Click
        MoveSelection(1)
    End Sub

    Private Sub CopySelection()
        Dim l As New List(Of String)
        For Each i As Integer In lstClick_Left.SelectedIndices
            l.Add(CStr(lstClick_Left.Items(i)))
        Next
        If l.Count = 0 Then Exit Sub
        Try
            ' Lines are joined with CRLF, which Paste splits apart again. A clipboard failure is
            ' only logged as a warning.
            Clipboard.SetText(String.Join(vbCrLf, l))
        Catch ex As Exception
            EventArrayAdd("2|evt|Copy to clipboard failed: " & ex.Message & "|evt|2", "war")
        End Try
    End Sub

    Private Sub CopyCTRLCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyCTRLCToolStripMenuItem.Click
        CopySelection()
    End Sub

    Private Sub CutCTRLXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutCTRLXToolStripMenuItem.Click
        If BWRun.IsBusy Then Exit Sub
        ' The text is copied before the lines are removed, so the clipboard holds the cut lines.
        ' The running check above is repeated here so nothing is copied during a run.
        CopySelection()
        RemoveEntryToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub PasteCTRLVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteCTRLVToolStripMenuItem.Click
        Dim strText As String = ""
        Try
            ' A clipboard read error is treated as an empty clipboard, and nothing is pasted.
            strText = Clipboard.GetText()
        Catch ex As Exception
        End Try
        If strText = "" Then Exit Sub
        Dim l As New List(Of String)
        ' CR is removed and the text split on LF, so CRLF and bare LF both separate lines. Blank
        ' lines are skipped, so "a", "", "b" pastes two lines.
        For Each s As String In strText.Replace(vbCr, "").Split(CChar(vbLf))
            If s.Trim <> "" Then l.Add(s)
        Next
        InsertLines(InsertIndex(), l.ToArray)
    End Sub

    ''' <summary>
    ''' Loop Line: a GOTO line back to the first selected line goes after the selection.
    ''' </summary>
    Private Sub AddToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AddToolStripMenuItem1.Click
        If lstClick_Left.SelectedIndices.Count = 0 Then Exit Sub
        ' The first and last entries of SelectedIndices bound the block that the new GOTO loops
        ' over.
        Dim intFirst As Integer = lstClick_Left.SelectedIndices(0)
        Dim intLast As Integer = lstClick_Left.SelectedIndices(lstClick_Left.SelectedIndices.Count - 1)
        InsertLines(intLast + 1, New String() {"0" & strDelim & "RUN ACTION" & strDelim & "GOTO MACRO LINE" & strDelim & (intFirst + 1)})
    End Sub

    Private Sub RemoveToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RemoveToolStripMenuItem1.Click
        If BWRun.IsBusy Then Exit Sub
        Dim boolRemoved As Boolean = False
        For Each i As Integer In SelectedIndexesDescending()
            ' Only selected lines that hold GOTO MACRO LINE as a whole field, in any letter case,
            ' are removed. Descending order keeps the remaining indexes valid.
            If CStr(lstClick_Left.Items(i)).ToUpper.Contains(strDelim & "GOTO MACRO LINE" & strDelim) Then
                lstClick_Left.Items.RemoveAt(i)
                boolRemoved = True
            End If
        Next
        If boolRemoved Then ReNumber()
    End Sub

    ''' <summary>
    ''' Sets field n (1 X, 2 Y, 3 time, 4 action) of the selected plain lines.
    ''' </summary>
    Private Sub SetSelectedField(intField As Integer, strValue As String)
        If BWRun.IsBusy Then Exit Sub
        Dim l As New List(Of Integer)
        For Each i As Integer In lstClick_Left.SelectedIndices
            l.Add(i)
        Next
        For Each i As Integer In l
            Dim strLine As String = CStr(lstClick_Left.Items(i))
            ' Leading whitespace is kept apart and put back, so indented lines keep their indent.
            Dim strLead As String = strLine.Substring(0, strLine.Length - strLine.TrimStart.Length)
            Dim f() As String = Split(strLine.Trim, strDelim)
            ' Lines that IsPlainLine rejects, such as comments, logic or remarks, are left
            ' unchanged.
            If Not IsPlainLine(f) Then Continue For
            f(intField) = strValue
            ' A new action replaces everything after field 4. A line with seven fields is cut to
            ' five, so old extra parts such as a second keypress field do not stay attached to the
            ' new action.
            If intField = 4 And f.Length > 5 Then ReDim Preserve f(4)
            lstClick_Left.Items(i) = strLead & String.Join(strDelim, f)
        Next
        For Each i As Integer In l
            lstClick_Left.SetSelected(i, True)
        Next
        boolMacroSaved = False
    End Sub

    Private Function AskNumber(strPrompt As String, strTitle As String) As String
        Dim s As String = InputBox(strPrompt, strTitle)
        ' CInt rounds, so "12.6" gives "13". Input that is not numeric, or a cancelled box,
        ' returns "", and the callers then change nothing.
        If IsNumeric(s) Then Return CStr(CInt(s))
        Return ""
    End Function

    Private Sub XToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles XToolStripMenuItem1.Click
        Dim s As String = AskNumber("New X position for the selected lines:", "X Position")
        If s <> "" Then SetSelectedField(1, s)
    End Sub

    Private Sub YToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles YToolStripMenuItem1.Click
        Dim s As String = AskNumber("New Y position for the selected lines:", "Y Position")
        If s <> "" Then SetSelectedField(2, s)
    End Sub

    Private Sub XYToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles XYToolStripMenuItem1.Click
        Dim p As Point = Cursor.Position
        ' The prompt defaults to the current cursor position, as "X,Y".
        Dim s As String = InputBox("New X and Y position for the selected lines (X,Y):", "X & Y Position", p.X & "," & p.Y)
        Dim f() As String = s.Split(","c)
        ' Both parts must be numeric, or nothing changes. For example, "344,562" sets X to 344 and
        ' Y to 562 in two passes.
        If f.Length = 2 AndAlso IsNumeric(f(0)) AndAlso IsNumeric(f(1)) Then
            SetSelectedField(1, CStr(CInt(f(0))))
            SetSelectedField(2, CStr(CInt(f(1))))
        End If
    End Sub

    Private Sub SkipMouseXYToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SkipMouseXYToolStripMenuItem.Click
        ' "x" is the marker GetLogic reads as "axis not given", so the mouse position is left out
        ' of the sentence.
        SetSelectedField(1, "x")
        SetSelectedField(2, "x")
    End Sub

    Private Sub TimeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TimeToolStripMenuItem.Click
        Dim s As String = AskNumber("New time (ms) for the selected lines:", "Time")
        If s <> "" Then SetSelectedField(3, s)
    End Sub

    Private Sub MassChangeAction_Click(sender As Object, e As EventArgs) Handles MouseToolStripMenuItem.Click, MouseScrollUPToolStripMenuItem.Click, MouseScrollDownToolStripMenuItem.Click,
        LeftClickToolStripMenuItem.Click, LeftClickDownToolStripMenuItem.Click, LeftClickUpToolStripMenuItem.Click,
        RightClickToolStripMenuItem.Click, RightClickDownToolStripMenuItem.Click, RightClickUpToolStripMenuItem.Click,
        MiddleClickToolStripMenuItem.Click, MiddleClickDownToolStripMenuItem.Click, MiddleClickUpToolStripMenuItem.Click
        ' The menu text itself becomes the action. The & mnemonic markers are removed, and any
        ' suffix from " (" onward is cut, so "Left &Click (hint)" gives "Left Click".
        Dim strText As String = CType(sender, ToolStripMenuItem).Text.Replace("&", "")
        If strText.Contains(" (") Then strText = strText.Substring(0, strText.IndexOf(" ("))
        SetSelectedField(4, strText)
    End Sub

    ''' <summary>
    ''' Keyboard Entry: the next key pressed within 3 seconds becomes the action of the selected
    ''' lines.
    ''' </summary>
    Private Sub KeyboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KeyboardToolStripMenuItem.Click
        ' This needs a selection and an idle key-capture worker. Otherwise the key capture is not
        ' started.
        If lstClick_Left.SelectedIndices.Count = 0 Or BWKeyCaptureEvents.IsBusy Then Exit Sub
        ' The captured key is cleared first so a key from an earlier capture is not applied.
        strCapturedKeyLine = ""
        boolFromEditAddConditional = False
        boolMassChangeKeyWait = True
        ctrl_k()
        TimerMassChangeWait.Start()
        SetText_lblConditionProgress("Press a key")
    End Sub

    Private Sub TimerMassChangeWait_Tick(sender As Object, e As EventArgs) Handles TimerMassChangeWait.Tick
        ' The timer is stopped at once, so each wait produces a single tick.
        TimerMassChangeWait.Stop()
        ' If the wait was already cleared, the tick does nothing.
        If Not boolMassChangeKeyWait Then Exit Sub
        boolMassChangeKeyWait = False
        boolLClick_StopCatch = True
        SetText_lblConditionProgress("")
        If strCapturedKeyLine <> "" Then
            ' The "Keypress " prefix is the one ManualToolStripMenuItem_Click strips with
            ' Substring(9) when editing.
            SetSelectedField(4, "Keypress " & strCapturedKeyLine)
        Else
            EventArrayAdd("2|evt|Keyboard entry - no key captured|evt|1", "war")
        End If
    End Sub

    ''' <summary>
    ''' Comment Add: the selected lines take "*" as their number and are skipped in playback.
    ''' Comment Remove: they are numbered again.
    ''' </summary>
    Private Sub SetComment(boolComment As Boolean)
        If BWRun.IsBusy Then Exit Sub
        For Each i As Integer In SelectedIndexesDescending()
            Dim strLine As String = CStr(lstClick_Left.Items(i))
            Dim strLead As String = strLine.Substring(0, strLine.Length - strLine.TrimStart.Length)
            ' A limit of 2 splits off only the number field and leaves the rest of the line
            ' untouched. Lines without the delimiter are skipped.
            Dim f() As String = Split(strLine.Trim, strDelim, 2)
            If f.Length < 2 Then Continue For
            ' Adding sets the number to "*". Removing turns only a "*" back into "0", and ReNumber
            ' then gives it a real number. Other lines keep their number.
            If boolComment Then f(0) = "*" Else If f(0).Trim = "*" Then f(0) = "0"
            lstClick_Left.Items(i) = strLead & f(0) & strDelim & f(1)
        Next
        ReNumber()
        boolMacroSaved = False
    End Sub

    Private Sub AddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToolStripMenuItem.Click
        SetComment(True)
    End Sub

    Private Sub RemoveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveToolStripMenuItem.Click
        SetComment(False)
    End Sub

    Private Sub AddRemarkToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddRemarkToolStripMenuItem.Click, AddRemarkToolStripMenuItem1.Click
        Dim s As String = InputBox("Remark:", "Add Remark")
        ' An empty or cancelled remark adds nothing.
        If s.Trim = "" Then Exit Sub
        ' A remark is a "*" line, which GetLogic returns unchanged and which has no line number.
        InsertLines(InsertIndex(), New String() {"*" & strDelim & s})
    End Sub

    Private Sub SetIndent(boolIndent As Boolean)
        If BWRun.IsBusy Then Exit Sub
        Dim l As New List(Of Integer)
        For Each i As Integer In lstClick_Left.SelectedIndices
            l.Add(i)
        Next
        For Each i As Integer In l
            Dim strLine As String = CStr(lstClick_Left.Items(i))
            ' Indenting always adds one level. Unindenting removes one level when present, and
            ' otherwise strips all leading whitespace, so "   0…" becomes "0…".
            If boolIndent Then
                strLine = strIndent & strLine
            ElseIf strLine.StartsWith(strIndent) Then
                strLine = strLine.Substring(strIndent.Length)
            Else
                strLine = strLine.TrimStart
            End If
            lstClick_Left.Items(i) = strLine
        Next
        For Each i As Integer In l
            lstClick_Left.SetSelected(i, True)
        Next
        boolMacroSaved = False
    End Sub

    Private Sub IndentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IndentToolStripMenuItem.Click
        SetIndent(True)
    End Sub

    Private Sub UnindentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnindentToolStripMenuItem.Click
        SetIndent(False)
    End Sub

    ''' <summary>
    ''' Manual (Enter): a plain line is edited in AddEntry ("Edit"), any other line as text.
    ''' </summary>
    Private Sub ManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManualToolStripMenuItem.Click
        If lstClick_Left.SelectedIndex < 0 Or BWRun.IsBusy Then Exit Sub
        Dim intSel As Integer = lstClick_Left.SelectedIndex
        Dim strLine As String = CStr(lstClick_Left.Items(intSel))
        Dim f() As String = Split(strLine.Trim, strDelim)
        ' Only a plain line with numeric X and Y opens AddEntry. A line with an "x" axis is edited
        ' as text below.
        If IsPlainLine(f) AndAlso IsNumeric(f(1)) AndAlso IsNumeric(f(2)) Then
            lstClick_Left.ClearSelected()
            ' The selection is narrowed to this one line so AddEntry edits only it.
            lstClick_Left.SelectedIndex = intSel
            AddEntry.txtX.Text = f(1).Trim
            AddEntry.txtY.Text = f(2).Trim
            ' The time is clamped to the control's Minimum and Maximum, because setting Value
            ' outside them would throw.
            AddEntry.NumericTimeMS.Value = Math.Max(AddEntry.NumericTimeMS.Minimum, Math.Min(AddEntry.NumericTimeMS.Maximum, CDec(f(3))))
            Dim strAct As String = f(4).Trim
            If strAct.StartsWith("Keypress ") Then
                ' Nine is the length of "Keypress ", so only the key is shown. A sixth field is
                ' added back after the delimiter.
                strAct = strAct.Substring(9)
                If f.Length > 5 Then strAct &= strDelim & f(5).Trim
            End If
            AddEntry.txtAction.Text = strAct
            AddEntry.btnAdd.Text = "Edit"
            AddEntry.ShowDialog()
            ReNumber()
        Else
            ' A cancelled or empty edit leaves the line as it is.
            Dim s As String = InputBox("Edit macro line:", "Manual", strLine)
            If s.Trim = "" Then Exit Sub
            lstClick_Left.Items(intSel) = s
            boolMacroSaved = False
        End If
    End Sub

    Private Sub AddEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddEntryToolStripMenuItem.Click, AddMacroEntryToolStripMenuItem.Click, AddMacroEntryToolStripMenuItem1.Click
        If BWRun.IsBusy Then Exit Sub
        Module1.boolFromSettings = False
        AddEntry.btnAdd.Text = "Add"
        ' The list is renumbered and marked unsaved after the dialog closes, whether or not an
        ' entry was added.
        AddEntry.ShowDialog()
        ReNumber()
        boolMacroSaved = False
    End Sub

    ''' <summary>
    ''' Add Condition: EditAddConditional builds the line; on OK or Yes it goes in at the selection,
    ''' with ELSE / END IF lines after an IF…THEN block.
    ''' </summary>
    Private Sub AddConditionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddConditionToolStripMenuItem.Click, AddConditionToolStripMenuItem1.Click, AddConditionToolStripMenuItem2.Click
        If BWRun.IsBusy Then Exit Sub
        Dim intAt As Integer = InsertIndex()
        ' Both values are set before the dialog opens. Clearing strEditAddEntry_edit means only a
        ' line built in this dialog session is inserted.
        intEditAddEntry_loop = intAt
        boolAddANDAction = False
        strEditAddEntry_edit = ""
        EditAddConditional.strEditAddConditional_pass = ""
        Dim r As DialogResult = EditAddConditional.ShowDialog()
        If (r = DialogResult.OK Or r = DialogResult.Yes) AndAlso strEditAddEntry_edit <> "" Then
            Dim l As New List(Of String) From {strEditAddEntry_edit}
            ' "THEN - ELSE" adds ELSE and END IF lines, and a line ending with THEN as its last
            ' field adds END IF. All of them are inserted as one block after the condition.
            If EditAddConditional.strEditAddConditional_pass = "THEN - ELSE" Then
                l.Add("0" & strDelim & "IF" & strDelim & "ELSE")
                l.Add("0" & strDelim & "IF" & strDelim & "END IF")
            ElseIf strEditAddEntry_edit.ToUpper.EndsWith(strDelim & "THEN") Then
                l.Add("0" & strDelim & "IF" & strDelim & "END IF")
            End If
            InsertLines(intAt, l.ToArray)
        End If
    End Sub

    ''' <summary>
    ''' Add AND Action: the action built by EditAddConditional is chained to the selected line.
    ''' </summary>
    Private Sub AddANDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddANDToolStripMenuItem.Click
        If lstClick_Left.SelectedIndex < 0 Or BWRun.IsBusy Then Exit Sub
        Dim intSel As Integer = lstClick_Left.SelectedIndex
        intEditAddEntry_loop = intSel
        ' The AND mode is on only while the dialog is open, and it is switched off again straight
        ' after.
        boolAddANDAction = True
        strEditAddEntry_edit = ""
        Dim r As DialogResult = EditAddConditional.ShowDialog()
        boolAddANDAction = False
        If (r = DialogResult.OK Or r = DialogResult.Yes) AndAlso strEditAddEntry_edit <> "" Then
            Dim strAnd As String = strEditAddEntry_edit.Trim
            If Not strAnd.ToUpper.StartsWith("AND" & strDelim) Then
                Dim f() As String = Split(strAnd, strDelim)
                ' A RUN ACTION line loses its number and keyword. For example, the fields 0, RUN
                ' ACTION, DEBUG, PAINT PATH become AND, DEBUG, PAINT PATH.
                If f.Length > 2 AndAlso f(1).Trim.ToUpper = "RUN ACTION" Then strAnd = String.Join(strDelim, f, 2, f.Length - 2)
                strAnd = "AND" & strDelim & strAnd
            End If
            ' Trailing whitespace is trimmed before the AND part is appended, so the new fields
            ' follow the last one directly.
            lstClick_Left.Items(intSel) = CStr(lstClick_Left.Items(intSel)).TrimEnd & strDelim & strAnd
            boolMacroSaved = False
        End If
    End Sub

    Private Sub CMS_lstClick_Left_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CMS_lstClick_Left.Opening
        Dim boolSel As Boolean = lstClick_Left.SelectedIndices.Count > 0
        Dim boolIdle As Boolean = Not BWRun.IsBusy
        ' Entries that need a selection, or that change the list, are greyed out when there is no
        ' selection or a macro is running.
        RemoveEntryToolStripMenuItem.Enabled = boolSel And boolIdle
        RunEntryToolStripMenuItem.Enabled = boolSel And boolIdle
        MassChangeToolStripMenuItem.Enabled = boolSel And boolIdle
        AddANDToolStripMenuItem.Enabled = boolSel And boolIdle
        AddEntryToolStripMenuItem.Enabled = boolIdle
        AddConditionToolStripMenuItem.Enabled = boolIdle
        ClearListToolStripMenuItem.Enabled = boolIdle
    End Sub

    Private Sub lstClick_Left_KeyDown(sender As Object, e As KeyEventArgs) Handles lstClick_Left.KeyDown
        Dim boolDone As Boolean = True
        ' Ctrl+Shift+M is tested first. The Control branch would otherwise take it as Ctrl+M and
        ' indent.
        If e.Control And e.Shift And e.KeyCode = Keys.M Then
            SetIndent(False)
        ElseIf e.Control Then
            Select Case e.KeyCode
                Case Keys.Up : MoveSelection(-1)
                Case Keys.Down : MoveSelection(1)
                Case Keys.X : CutCTRLXToolStripMenuItem_Click(sender, e)
                Case Keys.C : CopySelection()
                Case Keys.V : PasteCTRLVToolStripMenuItem_Click(sender, e)
                Case Keys.S : DoSave()
                Case Keys.L : DoLoad()
                Case Keys.T : TimeToolStripMenuItem_Click(sender, e)
                Case Keys.K : KeyboardToolStripMenuItem_Click(sender, e)
                Case Keys.M : SetIndent(True)
                Case Keys.Right : SetComment(True)
                Case Keys.Left : SetComment(False)
                Case Keys.OemMinus, Keys.Subtract : SkipMouseXYToolStripMenuItem_Click(sender, e)
                Case Keys.A
                    For i As Integer = 0 To lstClick_Left.Items.Count - 1
                        lstClick_Left.SetSelected(i, True)
                    Next
                Case Else : boolDone = False
            End Select
        ElseIf e.KeyCode = Keys.Delete Then
            RemoveEntryToolStripMenuItem_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            ManualToolStripMenuItem_Click(sender, e)
        Else
            boolDone = False
        End If
        If boolDone Then
            ' Handled keys are suppressed so the list box does not also act on them, for example
            ' moving the selection on Ctrl+Up.
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

#End Region

End Class
