Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports netDumbster.smtp

''' <summary>
''' Statements are built through EditAddConditional's own handlers, much as a user would build them,
''' and are then run by Main.PlayLine; the effects are checked through files and a local SMTP
''' server.
''' </summary>
Public Class EditorTests
    ''' <summary>
    ''' Instance members only, because Ctl and Run act on form objects rather than on Module1.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    'The editor's controls and handlers are Friend/Private: reach them the way the form does.
    Private Shared Function Ctl(o As Object, name As String) As Object
        ' In VB a WithEvents control is exposed as a property, so a property is tried first and a
        ' plain field second.
        Dim p As PropertyInfo = o.GetType().GetProperty(name, Flags)
        If p IsNot Nothing Then Return p.GetValue(o)
        Return o.GetType().GetField(name, Flags).GetValue(o)
    End Function

    Private Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function

    'Module1 (the program's globals) is a Friend module.
    Private Shared ReadOnly Mod1 As Type = GetType(Main).Assembly.GetType("MiniMouseMacro.Module1")
    Private Shared Property G(name As String) As Object
        Get
            Return Mod1.GetField(name, BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Nothing)
        End Get
        Set(value As Object)
            Mod1.GetField(name, BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).SetValue(Nothing, value)
        End Set
    End Property

    Private Shared Sub Handler(o As Object, name As String)
        ' Calls an event handler with the object itself as sender and empty arguments.
        Run(o, name, o, EventArgs.Empty)
    End Sub

    'Answers the first modal window (dialog, file picker, message box) opened while it lives, from a
    'timer tick inside the modal loop; later ones, and anything left after 10 s, are dismissed.
    Private Class Answerer
        Implements IDisposable
        ''' <summary>
        ''' Holds the title of the one form that was answered, followed by the message of any
        ''' exception the answer threw.
        ''' </summary>
        Public ReadOnly Seen As New List(Of String)
        ''' <summary>
        ''' A WinForms timer ticks on the UI thread even inside the modal loop of ShowDialog or
        ''' MessageBox.Show, so it can act on the modal form while the test's own call is blocked.
        ''' </summary>
        Private ReadOnly t As New Timer With {.Interval = 100}
        Public Sub New(act As Action(Of Form))
            ' Forms already open are never touched; only windows that appear later are handled.
            Dim start As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
            Dim ticks As Integer = 0
            AddHandler t.Tick, Sub()
                                   ticks += 1
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If start.Contains(f) Or Not f.Visible Then Continue For
                                       ' At 100 ms per tick, 100 ticks is 10 s. After that, or
                                       ' once one form has been answered, any further window is
                                       ' dismissed.
                                       If ticks >= 100 Or Seen.Count > 0 Then
                                           Dismiss(f)
                                       Else
                                           ' Added to start, so the answered form is not handled
                                           ' again on a later tick while it is still open.
                                           start.Add(f)
                                           Seen.Add(f.Text)
                                           Try
                                               act(f)
                                           Catch ex As Exception
                                               ' When the answer fails, its message is recorded and
                                               ' the form is dismissed, so the modal call returns
                                               ' and the test cannot hang.
                                               Seen.Add(ex.Message)
                                               Dismiss(f)
                                           End Try
                                       End If
                                   Next
                               End Sub
            t.Start()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stops the timer, so windows opened after disposal are left alone.
            t.Dispose()
        End Sub
    End Class

    Private Shared Function Answer(act As Action(Of Form)) As Answerer
        Return New Answerer(act)
    End Function

    Private Shared Sub Dismiss(f As Form)
        ' Setting DialogResult closes a modal form. Message boxes get OK and any other window gets
        ' Cancel.
        f.DialogResult = If(f.GetType().Name = "MessageBoxForm", DialogResult.OK, DialogResult.Cancel)
    End Sub

    'Types the path into Mono's file picker and presses its Open/Save button, as a user does.
    Private Shared Function PickFile(path As String) As Action(Of Form)
        ' Collects the whole control tree; the editable combo box (DropDown style) takes the path,
        ' and the button whose text, without its & mnemonic, is Open or Save is clicked.
        Return Sub(f)
                   Dim all As New List(Of Control)
                   Dim walk As Action(Of Control) = Sub(c)
                                                        all.Add(c)
                                                        For Each k As Control In c.Controls : walk(k) : Next
                                                    End Sub
                   walk(f)
                   all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open" Or b.Text.Replace("&", "") = "Save").PerformClick()
               End Sub
    End Function

    Private Shared Function NewEditor() As EditAddConditional
        ' These globals are reset so that each editor opens blank for a new statement, with no
        ' loop, earlier edit, ELSE part or second values left over.
        G("intEditAddEntry_loop") = 0
        G("strEditAddEntry_edit") = ""
        G("boolElse") = False
        G("str2value") = ""
        G("str2Evalue") = ""
        Dim ed As New EditAddConditional()
        ed.Show()
        Return ed
    End Function

    Private Shared Sub Pick(ed As Object, combo As String, item As String)
        CType(Ctl(ed, combo), ComboBox).SelectedItem = item
    End Sub

    Private Shared Function Line(ed As Object) As String
        ' Runs doOk with message boxes dismissed, clears boolElse, asserts acceptance and puts the
        ' editor's statement text in any failure message, then closes the editor and returns the
        ' built line.
        Dim ok As Boolean
        Using Answer(AddressOf Dismiss) 'only a refusal would open a message
            ok = CBool(Run(ed, "doOk"))
        End Using
        G("boolElse") = False
        Assert.True(ok, "doOk refused: " & CType(Ctl(ed, "rtxtConditionalText"), Control).Text)
        CType(ed, Form).Close()
        Return CStr(G("strEditAddEntry_edit"))
    End Function

    Private Shared Sub SetText(ed As Object, ctlName As String, text As String)
        CType(Ctl(ed, ctlName), Control).Text = text
    End Sub

    Private Shared Function TempDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "t3-ed-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    'RUN ACTION … OUTPUT TO FILE … path::OVERWRITE::text, built through the editor.
    Private Shared Function OutputLine(outFile As String, text As String) As String
        ' Builds a RUN ACTION OUTPUT TO FILE line that overwrites outFile with the given text, for
        ' example "path::OVERWRITE::ran".
        Dim ed As EditAddConditional = NewEditor()
        CType(Ctl(ed, "radRun"), RadioButton).Checked = True
        Pick(ed, "cmb_4", "OUTPUT TO FILE")
        SetText(ed, "txtcmb4Value", outFile & "::OVERWRITE::" & text)
        Return Line(ed)
    End Function

    Private Shared Sub Play(ParamArray lines() As String)
        ' A new Main plays the lines in order, so the lines in one call form one script, such as
        ' an IF block with its END IF.
        Using m As New Main()
            For Each l As String In lines
                m.PlayLine(l)
            Next
        End Using
    End Sub

    'IF / IF NOT FILE … EXIST … THEN through OK, and RUN ACTION; the engine runs the block only when the file test holds.
    <Fact>
    Public Sub IfFileExistThenLineRunsItsBlock()
        Dim dir As String = TempDir()
        Dim probe As String = Path.Combine(dir, "probe.txt")
        File.WriteAllText(probe, "x")
        Try
            Dim lines As New List(Of String)
            ' The IF radio gives "IF" and the NOT radio gives "IF NOT" in the same line shape.
            For Each rad As String In {"radIF", "radNOT"}
                Dim ed As EditAddConditional = NewEditor()
                CType(Ctl(ed, rad), RadioButton).Checked = True
                ' Choosing FILE opens a file picker, which is answered with the probe path.
                Using Answer(PickFile(probe))
                    Pick(ed, "cmb_2", "FILE")
                End Using
                Pick(ed, "cmb_3", "EXIST")
                Pick(ed, "cmb_4", "THEN")
                Using Answer(AddressOf Dismiss) 'only a refusal would open a message
                    Handler(ed, "OK_Button_Click")
                End Using
                lines.Add(CStr(G("strEditAddEntry_edit")))
            Next
            ' The line shape is "1 | IF | FILE | path | EXIST | THEN".
            Assert.Equal("1 | IF | FILE | " & probe & " | EXIST | THEN", lines(0))
            Assert.Equal("1 | IF NOT | FILE | " & probe & " | EXIST | THEN", lines(1))
            Dim outIf As String = Path.Combine(dir, "if.txt"), outNot As String = Path.Combine(dir, "not.txt")
            Dim act As String = OutputLine(outIf, "ran")
            Assert.Equal("1 | RUN ACTION | OUTPUT TO FILE | " & outIf & "::OVERWRITE::ran", act)
            ' The probe exists, so the IF block writes "ran"; under IF NOT the block is skipped
            ' and not.txt is never created.
            Play(lines(0), act, "3 | IF | END IF")
            Play(lines(1), OutputLine(outNot, "ran"), "3 | IF | END IF")
            Assert.Equal("ran", File.ReadAllText(outIf).Trim)
            Assert.False(File.Exists(outNot))
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub

    'IF STRING VARIABLE … IS … with an ELSE RUN ACTION part: one line, and the engine takes the matching branch.
    <Fact>
    Public Sub IfStringVariableWithElseTakesOneBranch()
        Dim dir As String = TempDir()
        Dim outYes As String = Path.Combine(dir, "yes.txt"), outNo As String = Path.Combine(dir, "no.txt")
        Try
            Dim ed As EditAddConditional = NewEditor()
            ' Choosing STRING VARIABLE opens a dialog; selecting rad0 and pressing OK puts
            ' %STRING% into the line.
            Using Answer(Sub(f)
                             CType(Ctl(f, "rad0"), RadioButton).Checked = True
                             Handler(f, "OK_Button_Click")
                         End Sub)
                Pick(ed, "cmb_2", "STRING VARIABLE")
            End Using
            Pick(ed, "cmb_3", "IS")
            SetText(ed, "txtcmb3Value", "abc")
            Pick(ed, "cmb_4", "OUTPUT TO FILE")
            SetText(ed, "txtcmb4Value", outYes & "::OVERWRITE::yes")
            ' Calls the tick handler directly so the statement text reflects the choices above
            ' before the ELSE part starts.
            Handler(ed, "TimerConditionalText_Tick")
            CType(Ctl(ed, "chkIfElse"), CheckBox).Checked = True
            ' The ELSE part is started and RUN ACTION is chosen for it, so the next picks fill the
            ' ELSE action.
            Handler(ed, "chkIfElse_Click")
            CType(Ctl(ed, "radRun"), RadioButton).Checked = True
            Pick(ed, "cmb_4", "OUTPUT TO FILE")
            SetText(ed, "txtcmb4Value", outNo & "::OVERWRITE::no")
            Dim l As String = Line(ed)
            Assert.Equal("1 | IF | STRING VARIABLE | %STRING% | IS | abc | OUTPUT TO FILE | " & outYes & "::OVERWRITE::yes | ELSE | 1 | RUN ACTION | OUTPUT TO FILE | " & outNo & "::OVERWRITE::no", l)
            ' %STRING% is "zzz", which is not "abc", so only the ELSE branch writes; the second
            ' run with "abc" then writes yes.txt.
            Play("0 | RUN ACTION | DEFINE STRING VARIABLE | %STRING%::zzz", l)
            Assert.False(File.Exists(outYes))
            Assert.Equal("no", File.ReadAllText(outNo).Trim)
            Play("0 | RUN ACTION | DEFINE STRING VARIABLE | %STRING%::abc", l)
            Assert.Equal("yes", File.ReadAllText(outYes).Trim)
        Finally
            ' Clears %STRING% for later tests.
            Play("0 | RUN ACTION | DEFINE STRING VARIABLE | %STRING%::")
            Directory.Delete(dir, True)
        End Try
    End Sub

    'FOR EACH LINE IN file RUN: the line and, in the engine, %LINE% holds the file's first line.
    <Fact>
    Public Sub ForEachLineInLineSetsLine()
        Dim dir As String = TempDir()
        Dim list As String = Path.Combine(dir, "list.txt"), out As String = Path.Combine(dir, "out.txt")
        File.WriteAllLines(list, {"first", "second"})
        Try
            Dim ed As EditAddConditional = NewEditor()
            CType(Ctl(ed, "radFor"), RadioButton).Checked = True
            ' Choosing "LINE IN" afterwards opens the file picker, which is answered with the list
            ' path.
            Pick(ed, "cmb_2", "EACH")
            Using Answer(PickFile(list))
                Pick(ed, "cmb_3", "LINE IN")
            End Using
            Pick(ed, "cmb_4", "RUN")
            Dim l As String = Line(ed)
            Assert.Equal("1 | FOR | EACH | LINE IN | " & list & " | RUN", l)
            ' After playing, the output file holds "first", the file's first line.
            Play(l, OutputLine(out, "%LINE%"))
            Assert.Equal("first", File.ReadAllText(out).Trim)
        Finally
            ' Clears the line global the FOR EACH run left set.
            G("strFL_Line") = ""
            Directory.Delete(dir, True)
        End Try
    End Sub

    'RUN ACTION SEND EMAIL: the value comes from DialogEmailSend's own fields and OK; the engine sends it.
    <Fact>
    Public Sub SendEmailLineFromDialogEmailSendIsSent()
        Dim ed As EditAddConditional = NewEditor()
        CType(Ctl(ed, "radRun"), RadioButton).Checked = True
        ' The dialog's fields are filled and its OK handler is called; the two-line body appears
        ' in the built line with '\n' between the lines.
        Using Answer(Sub(f)
                         SetText(f, "txtTo", "to@example.com")
                         SetText(f, "txtFrom", "from@example.com")
                         SetText(f, "txtSubject", "Editor test")
                         SetText(f, "rtxtBody", "one" & vbLf & "two")
                         Handler(f, "OK_Button_Click")
                     End Sub)
            Pick(ed, "cmb_4", "SEND EMAIL")
        End Using
        Dim l As String = Line(ed)
        Assert.Equal("1 | RUN ACTION | SEND EMAIL | SEND::TO=to@example.com::FROM=from@example.com::SUBJECT=Editor test::HTML=False::BODY=one'\n'two", l)
        ' Binding port 0 picks a free port for the local SMTP server.
        Dim lsn As New TcpListener(IPAddress.Loopback, 0)
        lsn.Start()
        Dim port As Integer = CType(lsn.LocalEndpoint, IPEndPoint).Port
        lsn.Stop()
        Using server As SimpleSmtpServer = SimpleSmtpServer.Start(port)
            ' The SETUP line sets server, port, no SSL and empty credentials before the send line.
            ' The loop below polls for up to 50 × 100 ms = 5 s.
            Play("0 | RUN ACTION | SEND EMAIL | SETUP::SERVER=127.0.0.1::PORT=" & port & "::SSL=False::USER=::PASS=", l)
            Dim waited As Integer = 0
            While server.ReceivedEmailCount = 0 And waited < 50
                Threading.Thread.Sleep(100) : waited += 1
            End While
            Assert.Equal(1, server.ReceivedEmailCount)
            Assert.Equal("Editor test", server.ReceivedEmail(0).Subject)
        End Using
    End Sub

    'An incomplete statement is refused with a message and leaves strEditAddEntry_edit alone:
    'nothing chosen, an IF without its action, an ELSE part without its action, and an action without
    'its value.
    <Fact>
    Public Sub IncompleteStatementIsRefusedWithMessage()
        ' Stage 0 chooses nothing; stage 1 has a condition but no action; stage 2 adds an ELSE
        ' part without its action; stage 3 has an action whose value box was hidden.
        For Each stage As Integer In {0, 1, 2, 3}
            Dim ed As EditAddConditional = NewEditor()
            If stage > 0 Then
                Pick(ed, "cmb_2", "LAST CONDITION")
                Pick(ed, "cmb_3", "TRUE")
            End If
            If stage = 3 Then 'a later object choice hides the value box; the action stays
                Pick(ed, "cmb_4", "WAIT MILLISECONDS")
                SetText(ed, "txtcmb4Value", "1234")
                Pick(ed, "cmb_2", "TIME")
                Pick(ed, "cmb_3", "IS")
            End If
            If stage = 2 Then
                Pick(ed, "cmb_4", "STOP")
                Handler(ed, "TimerConditionalText_Tick")
                CType(Ctl(ed, "chkIfElse"), CheckBox).Checked = True
                Handler(ed, "chkIfElse_Click")
                CType(Ctl(ed, "radRun"), RadioButton).Checked = True
            End If
            Using a As Answerer = Answer(AddressOf Dismiss)
                Assert.False(CBool(Run(ed, "doOk")), "accepted: " & CType(Ctl(ed, "rtxtConditionalText"), Control).Text)
                ' Exactly one message, titled "Condition incomplete", is expected.
                Assert.Equal({"Condition incomplete"}, a.Seen)
            End Using
            Using Answer(AddressOf Dismiss)
                ' The OK button refuses as well: the editor stays open and the edit value stays
                ' empty.
                Handler(ed, "OK_Button_Click")
            End Using
            Assert.True(ed.Visible, "the editor closed on a refused statement")
            Assert.Equal("", CStr(G("strEditAddEntry_edit")))
            ed.Close()
        Next
        ' Reset as Line does, since stage 2 started an ELSE part through chkIfElse_Click.
        G("boolElse") = False
    End Sub

    'RECEIVE UDP PACKET STRING and PIXEL RANGE offer only the operators the engine evaluates for them.
    <Fact>
    Public Sub OperatorsAreThoseTheEngineEvaluates()
        For Each obj As String In {"RECEIVE UDP PACKET STRING", "PIXEL RANGE"}
            Dim ed As EditAddConditional = NewEditor()
            Using Answer(AddressOf Dismiss) 'the value's prompt or area picker
                Pick(ed, "cmb_2", obj)
            End Using
            Dim ops As String() = CType(Ctl(ed, "cmb_3"), ComboBox).Items.Cast(Of String).ToArray
            ' PIXEL RANGE offers only CHANGES, and RECEIVE UDP PACKET STRING offers only STRING
            ' FOUND.
            Assert.Equal(If(obj = "PIXEL RANGE", {"CHANGES"}, {"STRING FOUND"}), ops)
            ed.Close()
        Next
    End Sub
End Class
