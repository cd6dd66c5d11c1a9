Imports System.Drawing
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The settings window: options applied to the main window and kept over a restart,
''' defaults, the INI file, the macro editor, find/replace, the macro queue file and the hotkey
''' boxes. Module1 and the forms' controls are Friend in the program, so they are reached by name;
''' Module1's globals are put back after every test.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
    Private Const strRegKey As String = "SOFTWARE\Cybetor\MiniMouseMacroPro"
    Private Shared ReadOnly Mod1 As Type = GetType(Main).Assembly.GetType("MiniMouseMacro.Module1")
    Private ReadOnly saved As New Dictionary(Of FieldInfo, Object)
    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), "mmm_settings_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        For Each fi As FieldInfo In Mod1.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            If fi.IsInitOnly Or fi.IsLiteral Then Continue For
            Dim v As Object = fi.GetValue(Nothing)
            If TypeOf v Is Array Then v = CType(v, Array).Clone
            saved(fi) = v
        Next
        Directory.CreateDirectory(strDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        'the test's values must not be saved by a closing settings window
        G("boolDisableAutoSave") = True
        For Each f As Form In New Form() {DefaultForm("Settings"), DefaultForm("Main")}
            f.Dispose()
        Next
        For Each kv In saved
            kv.Key.SetValue(Nothing, kv.Value)
        Next
        Directory.Delete(strDir, True)
    End Sub

    Private Shared Property G(name As String) As Object
        Get
            Return Mod1.GetField(name, Flags).GetValue(Nothing)
        End Get
        Set(value As Object)
            Mod1.GetField(name, Flags).SetValue(Nothing, value)
        End Set
    End Property

    Private Shared Function M(name As String, ParamArray args() As Object) As Object
        Return Mod1.GetMethod(name, Flags).Invoke(Nothing, args)
    End Function

    'A form's control or component (WithEvents members are properties) and its routines, by name.
    Private Shared Function F(frm As Object, name As String) As Object
        Return frm.GetType().GetProperty(name, Flags).GetValue(frm)
    End Function

    Private Shared Function Run(frm As Object, name As String, ParamArray args() As Object) As Object
        Return frm.GetType().GetMethod(name, Flags).Invoke(frm, args)
    End Function

    'A user's click: the box toggles itself and raises Click, as on the screen.
    Private Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", Flags).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    'The program's default instance of a form on this thread (what its code means by "Settings").
    Private Shared Function DefaultForm(name As String) As Form
        Dim forms As Object = GetType(Main).Assembly.GetType("MiniMouseMacro.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing)
        Return forms.GetType().GetProperty(name, Flags).GetValue(forms)
    End Function

    Private Shared Sub WaitFor(cond As Func(Of Boolean))
        Dim dtEnd As DateTime = Now.AddSeconds(10)
        While Not cond() And Now < dtEnd
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Assert.True(cond(), "timed out")
    End Sub

    <Fact>
    Public Sub OptionsShowInTheMainWindowSurviveARestartAndDefaultsComeBack()
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree(strRegKey, False)
        G("boolDisableAutoSave") = False : G("boolNeverWritetoRegistry") = False
        M("LoadSettings")
        Dim frmMain As Form = DefaultForm("Main")
        Dim s As Form = DefaultForm("Settings")
        s.Show()
        Dim strVersion As String = " " & GetType(Main).Assembly.GetName.Version.ToString
        Assert.False(frmMain.Text.EndsWith(strVersion))

        CType(F(s, "chkHideTopPanel"), CheckBox).Checked = True
        Assert.True(G("boolHideTopPanel"))
        Click(F(s, "chkShowVersion"))
        Assert.True(frmMain.Text.EndsWith(strVersion))
        Click(F(s, "chkStopPlaybackOnError"))
        Assert.True(G("boolStopPlaybackOnError"))
        G("boolRelistOnPlay") = True : G("boolSaveSizeonExit") = True : G("boolMinimizeToSystemTrayGlobal") = True : G("boolClearVariablesonPlayback") = True
        'closing the window saves the options (auto save)
        s.Close()

        'a restart reads them back and shows them in a new settings window
        G("boolHideTopPanel") = False : G("boolShowVersion") = False : G("boolStopPlaybackOnError") = False
        M("LoadSettings")
        Assert.True(G("boolHideTopPanel"))
        Assert.True(G("boolShowVersion"))
        Assert.True(G("boolStopPlaybackOnError"))
        s = DefaultForm("Settings")
        Assert.True(CType(F(s, "chkHideTopPanel"), CheckBox).Checked)
        Assert.True(CType(F(s, "chkStopPlaybackOnError"), CheckBox).Checked)

        'restore defaults, as its Yes answer does: write the defaults, read them, apply them
        Assert.True(M("WriteDefaults_RegistrySetValue"))
        Assert.True(M("GetSettings_registryGetValue"))
        M("LoadActiveSettingResults")
        Assert.False(G("boolHideTopPanel"))
        Assert.False(G("boolStopPlaybackOnError"))
        'the defaults writer spells every name as the reader does (Mono's registry minds the case)
        For Each strName As String In {"boolRelistOnPlay", "boolSaveSizeonExit", "boolMinimizeToSystemTrayGlobal", "boolClearVariablesonPlayback"}
            Assert.False(G(strName), strName)
        Next
        Assert.False(CType(F(s, "chkHideTopPanel"), CheckBox).Checked)
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree(strRegKey, False)
    End Sub

    <Fact>
    Public Sub HotkeyBoxesTurnOnAndOffWithoutUser32()
        Dim s As Form = DefaultForm("Settings")
        s.Show()
        Dim chk As CheckBox = F(s, "chkHotMouseCapture")
        chk.Checked = False
        Click(chk)
        Assert.True(G("boolHotkey_MouseCapture_Enabled"))
        'unchecking unregisters the hotkey; without user32 that must not throw
        Click(chk)
        Assert.False(G("boolHotkey_MouseCapture_Enabled"))
        Click(F(s, "chkHotMasterKill"))
        Click(F(s, "chkHotMasterKill"))
        'the summary's Playback Slower line follows its own flag
        G("boolHotKey_PlaybackUp_Enabled") = True : G("boolHotkey_PlaybackDown_Enabled") = False
        Run(s, "TABHotkeysShow")
        Assert.Contains("Playback Slower Disabled", CType(F(s, "rtxtOptionsHotkeys"), Control).Text)
    End Sub

    <Fact>
    Public Sub IniSaveAndLoadRoundTrip()
        Dim strIni As String = Path.Combine(Path.GetDirectoryName(GetType(Main).Assembly.Location), "MMM_Settings.ini")
        Dim strBefore As String = If(File.Exists(strIni), File.ReadAllText(strIni), Nothing)
        Try
            G("fntFont") = New Font(FontFamily.GenericSansSerif, 10)
            G("boolHideBottomPanel") = True : G("boolSaveSizeonExit") = True
            G("keyHotKey_Play") = Keys.F2 : G("strLocalPort") = "41555" : G("intstrEvent_macro") = 777
            G("clrForeColor") = Color.FromArgb(1, 2, 3)
            Assert.True(M("Save_INI"))
            Assert.Contains("HideBottomPanel=True", File.ReadAllText(strIni))

            G("boolHideBottomPanel") = False : G("boolSaveSizeonExit") = False
            G("keyHotKey_Play") = Keys.None : G("strLocalPort") = "" : G("clrForeColor") = Color.Red
            Assert.True(M("Read_INI"))
            M("LoadActiveSettingResults")
            Assert.True(G("boolHideBottomPanel"))
            Assert.True(G("boolSaveSizeonExit"))
            Assert.Equal(Keys.F2, G("keyHotKey_Play"))
            Assert.Equal("41555", G("strLocalPort"))
            Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb, CType(G("clrForeColor"), Color).ToArgb)
            Dim s As Form = DefaultForm("Settings")
            Assert.True(CType(F(s, "chkHideBottomPanel"), CheckBox).Checked)
            Assert.Equal("F2", CType(F(s, "lblPlayMacro_Keys"), Control).Text)
            Assert.Equal("777", CType(F(s, "txtEventsMacro"), Control).Text)

            'no file: the reader says so and keeps the values
            File.Delete(strIni)
            Assert.False(M("Read_INI"))
            Assert.True(G("boolHideBottomPanel"))
        Finally
            If strBefore Is Nothing Then File.Delete(strIni) Else File.WriteAllText(strIni, strBefore)
        End Try
    End Sub

    <Fact>
    Public Sub EditorShowsTheListAndSavesItsLinesToTheList()
        Dim frmMain As Form = DefaultForm("Main")
        Dim lst As ListBox = F(frmMain, "lstClick_Left")
        lst.Items.Clear()
        lst.Items.AddRange(New Object() {"1 | 10 | 20 | 50 | Left Click", "2 | 30 | 40 | 50 | Right Click"})
        Run(frmMain, "OpenSettingsTab", "macro")
        Dim s As Form = DefaultForm("Settings")
        Dim rtxt As RichTextBox = F(s, "rtxtOptionsMacro")
        Dim bw As ComponentModel.BackgroundWorker = F(s, "BWMacro")
        WaitFor(Function() Not bw.IsBusy AndAlso rtxt.Lines.Length = 2)
        Assert.Equal(New String() {"1 | 10 | 20 | 50 | Left Click", "2 | 30 | 40 | 50 | Right Click"}, rtxt.Lines)

        rtxt.Text = "1 | 10 | 20 | 50 | Middle Click" & vbLf & vbLf & "2 | 30 | 40 | 50 | Right Click" & vbLf & "3 | 5 | 6 | 50 | Left Click"
        G("boolMacroSaved") = True
        Run(s, "MacroEdit_SaveToList")
        Assert.Equal(New String() {"1 | 10 | 20 | 50 | Middle Click", "2 | 30 | 40 | 50 | Right Click", "3 | 5 | 6 | 50 | Left Click"}, lst.Items.Cast(Of String).ToArray)
        Assert.False(G("boolMacroSaved"))
        lst.Items.Clear()

        'a .mmmacro file dropped on the box loads into it; the box must take drops
        Assert.True(rtxt.AllowDrop)
        Dim strDrop As String = Path.Combine(strDir, "drop.mmmacro")
        File.WriteAllText(strDrop, "1 | 7 | 8 | 50 | Left Click")
        Dim dea As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {strDrop}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        GetType(Control).GetMethod("OnDragDrop", Flags).Invoke(rtxt, New Object() {dea})
        Assert.Equal("1 | 7 | 8 | 50 | Left Click", rtxt.Text)
    End Sub

    <Fact>
    Public Sub FindNextReplaceAndReplaceAll()
        Using s As New Settings
            Dim rtxt As RichTextBox = F(s, "rtxtOptionsMacro")
            Dim txtFind As TextBox = F(s, "txtOptionsMacroFind")
            CType(F(s, "txtOptionsMacroEditReplace"), TextBox).Text = "Middle Click"
            rtxt.Text = "1 | Left Click" & vbLf & "2 | Right Click" & vbLf & "3 | LEFT CLICK"

            'find ignores case, goes on from the selection and wraps to the top
            txtFind.Text = "left click"
            Assert.True(Run(s, "MacroEdit_FindNext", True))
            Assert.Equal(4, rtxt.SelectionStart)
            'Enter in the find box finds the next one
            Run(s, "txtOptionsMacroFind_KeyDown", txtFind, New KeyEventArgs(Keys.Enter))
            Assert.Equal(rtxt.Text.LastIndexOf("LEFT CLICK"), rtxt.SelectionStart)
            Assert.True(Run(s, "MacroEdit_FindNext", False))
            Assert.Equal(4, rtxt.SelectionStart)

            'replace changes the selected match only and selects the next
            Assert.True(Run(s, "MacroEdit_Replace"))
            Assert.Equal("1 | Middle Click" & vbLf & "2 | Right Click" & vbLf & "3 | LEFT CLICK", rtxt.Text)
            Assert.Equal("LEFT CLICK", rtxt.SelectedText)

            'replace all counts its replacements; nothing left to find
            rtxt.Text &= vbLf & "4 | left click"
            Assert.Equal(2, Run(s, "MacroEdit_ReplaceAll"))
            Assert.DoesNotContain("left click", rtxt.Text.ToLower)
            Assert.Equal(0, Run(s, "MacroEdit_ReplaceAll"))
            Assert.False(Run(s, "MacroEdit_FindNext", True))
            Assert.False(Run(s, "MacroEdit_Replace"))
        End Using
    End Sub

    <Fact>
    Public Sub MacroQueueIsReadBackAtARestartAndPlaysItsRowsWithTheirOptions()
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree(strRegKey, False)
        G("boolDisableAutoSave") = False : G("boolNeverWritetoRegistry") = False
        M("LoadSettings")
        Dim strOut As String = Path.Combine(strDir, "out.txt")
        'rows as btnMQSave_Click writes them: name|on|location|min|loop|loop count|delay|delay ms
        Dim strRows() As String = {"A|True|{0}|False|True|2|False|0", "B|False|{0}|False|False|1|False|0", "C|True|{0}|False|False|1|True|300",
            "D|True|{0}|True|False|1|False|0", "E|True|{0}|False|False|1|False|0", "F|True|{0}|False|False|1|False|0", Nothing}
        For i As Integer = 0 To 5
            Dim strMacro As String = Path.Combine(strDir, i & ".mmmacro")
            File.WriteAllText(strMacro, "1 | RUN ACTION | OUTPUT TO FILE | " & strOut & "::APPEND_NEWLINE::" & strRows(i)(0))
            strRows(i) = String.Format(strRows(i), strMacro)
        Next
        G("strMQ_Row") = strRows : G("intMQ_Row") = 6
        G("boolMacroQueue") = True : G("boolMacroQueue_Startup") = False : G("boolMacroQueue_Loop") = True : G("intMQ_Loop") = 1
        Assert.True(M("WriteSettings_registrySetValue"))
        G("boolMacroQueue") = False : G("strMQ_Row") = Nothing
        M("LoadSettings")

        'at the start, without 'auto start play' the first row's macro is loaded, not played
        Dim frmMain As Form = DefaultForm("Main")
        frmMain.CreateControl()
        Dim bw As ComponentModel.BackgroundWorker = F(frmMain, "BWRun")
        Dim args As New ComponentModel.RunWorkerCompletedEventArgs(Nothing, Nothing, False)
        Run(frmMain, "BWArgs_RunWorkerCompleted", frmMain, args)
        Assert.Equal(File.ReadAllText(Path.Combine(strDir, "0.mmmacro")), CType(F(frmMain, "lstClick_Left"), ListBox).Items(0))
        Assert.False(bw.IsBusy Or File.Exists(strOut))
        'with it the enabled rows play in order (A twice), the free version's first five, then the queue once again
        G("boolMacroQueue_Startup") = True
        Run(frmMain, "BWArgs_RunWorkerCompleted", frmMain, args)
        Dim strWant As String = String.Concat(Enumerable.Repeat("A" & vbLf & "A" & vbLf & "C" & vbLf & "D" & vbLf & "E" & vbLf, 2))
        Dim strRead As Func(Of String) = Function() If(File.Exists(strOut), File.ReadAllText(strOut).Replace(vbCr, "").TrimStart(ChrW(&HFEFF)), "")
        'read only between plays: the running macro cannot append to a file that is open for reading
        WaitFor(Function() Not bw.IsBusy AndAlso strRead().Length >= strWant.Length)
        Assert.Equal(strWant, strRead())
        G("boolMacroQueue") = False
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree(strRegKey, False)
    End Sub

    <Fact>
    Public Sub QueueExportImportRoundTripKeepsTheFreeRowLimit()
        Using s As New Settings
            Dim dgv As DataGridView = F(s, "DataGridViewMacroQueue")
            dgv.Rows.Add("A", True, "/tmp/a.mmmacro", False, True, "3", False, "0")
            dgv.Rows.Add("B", False, "/tmp/b.mmmacro", True, False, "", True, "250")
            Dim strOut As String = Path.Combine(strDir, "queue.mmmacro")
            Run(s, "MacroQueue_ExportFile", strOut)
            Dim strLines() As String = File.ReadAllLines(strOut)
            Assert.Equal(New String() {"A,True,/tmp/a.mmmacro,False,True,3,False,0", "B,False,/tmp/b.mmmacro,True,False,,True,250"}, strLines)

            'import replaces the rows; check box columns come back as Booleans; short lines are skipped
            dgv.Rows.Clear()
            File.AppendAllText(strOut, "too,short" & vbLf)
            Assert.Equal(2, Run(s, "MacroQueue_ImportFile", strOut))
            Assert.Equal(True, dgv.Item(1, 0).Value)
            Assert.Equal(True, dgv.Item(6, 1).Value)
            Assert.Equal("250", dgv.Item(7, 1).Value)
            Run(s, "MacroQueue_ExportFile", strOut)
            Assert.Equal(strLines, File.ReadAllLines(strOut))

            'the free version takes five rows
            Assert.True(G("boolIsFreeVersion"))
            File.WriteAllLines(strOut, Enumerable.Range(1, 7).Select(Function(i) "M" & i & ",True,/tmp/m" & i & ".mmmacro,False,False,0,False,0"))
            Assert.Equal(5, Run(s, "MacroQueue_ImportFile", strOut))
            Assert.Equal(5, dgv.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        End Using
    End Sub
End Class
