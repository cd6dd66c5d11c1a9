' Builds an email-send command from the To, From, Subject, HTML and body controls and hands it to
' the caller through strEmailSendOutput. Each field edit copies the control's text into a private
' field and calls doValidate, which rewrites rtxtOutput with one SEND::TO=...::BODY=... line. OK
' then returns whatever rtxtOutput holds. In file mode, rtxtOutput instead holds a path picked on
' a background STA thread, and switching back to setup mode rebuilds the command. Saving runs on
' its own STA thread and writes the same fields as KEY=value lines.
Imports System.Threading

Public Class DialogEmailSend

    ''' <summary>
    ''' Set only by OK_Button_Click, from rtxtOutput's text, just before the dialog closes with OK,
    ''' so it is either the built command or a selected file path.
    ''' </summary>
    Public Property strEmailSendOutput As String

    Private strTo As String
    Private strFrom As String
    Private strSubject As String
    Private boolHtml As Boolean
    ''' <summary>
    ''' The body is kept with each line feed replaced by the four-character token '\n', quotes
    ''' included, so the command stays on one line; for example Hi, line feed, Bo is held as
    ''' Hi'\n'Bo.
    ''' </summary>
    Private strBody As String

    Private Sub DialogEmailSend_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When boolIsOnTop is set, the main form's handle and this dialog's handle are both passed
        ' to SetTopMostWindow with True; the returned values are not used.
        If boolIsOnTop = True Then
            Dim result As Long = SetTopMostWindow(Main.Handle, True)
            Dim resultDialog As Long = SetTopMostWindow(Me.Handle, True)
        End If

        ' The fields are seeded from the controls and doValidate runs, so rtxtOutput holds a
        ' command before any change handler fires.
        strTo = txtTo.Text
        strFrom = txtFrom.Text
        strSubject = txtSubject.Text
        strBody = rtxtBody.Text.Replace(vbLf, "'\n'")
        doValidate()
        gbEmailBody.Select()
    End Sub


    ' Thread for output
    Delegate Sub settextcallback(ByVal [text] As String)
    ''' <summary>
    ''' Background threads started by radFile_Click call this method. When InvokeRequired is true,
    ''' the call is re-sent through Me.Invoke, which reruns this method on the form's thread. Any
    ''' exception raised here is discarded.
    ''' </summary>
    Public Sub SetText_rtxtOutput(ByVal [text] As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        Try
            If Me.rtxtOutput.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_rtxtOutput)
                Me.Invoke(d, New Object() {[text]})
            Else
                Me.rtxtOutput.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Function doValidate() As Boolean
        ' Rebuilds the whole command from the fields on every call; boolHtml is joined with & and
        ' appears as True or False.
        SetText_rtxtOutput("SEND::TO=" + strTo + "::FROM=" + strFrom + "::SUBJECT=" + strSubject + "::HTML=" & boolHtml & "::BODY=" + strBody)
        Return True
    End Function

    Private Function doFinal() As String
        Dim strReturn As String = "OK"
        ' The checks run in order and each overwrites the last, so the last empty field wins. With
        ' To and From empty and Subject set, the result is FROM; with all three empty, it is
        ' SUBJECT. The body is not checked.
        If strTo = "" Then strReturn = "TO"
        If strFrom = "" Then strReturn = "FROM"
        If strSubject = "" Then strReturn = "SUBJECT"
        Return strReturn
    End Function

    Private Sub doSaveFile()
        Try
            If sfdSaveSetup.ShowDialog = DialogResult.OK Then
                EventArrayAdd("1|evt|Email Send Save to file|evt|2", "info")
                Dim writer As IO.StreamWriter
                ' False opens the file for overwrite rather than append.
                writer = My.Computer.FileSystem.OpenTextFileWriter(sfdSaveSetup.FileName, False)
                writer.WriteLine("TO=" + strTo)
                writer.WriteLine("FROM=" + strFrom)
                writer.WriteLine("SUBJECT=" + strSubject)
                writer.WriteLine("HTML=" & boolHtml)
                ' The stored token is turned back into real line feeds, so the body may span
                ' several lines at the end of the file.
                writer.WriteLine("BODY=" + strBody.Replace("'\n'", vbLf))
                writer.Close()
                EventArrayAdd("1|evt|Email Send saved to " + sfdSaveSetup.FileName + "|evt|2", "info")
                MsgBox("The email send file has been saved to " + sfdSaveSetup.FileName + ".", MsgBoxStyle.Information, "Save Successful")
            End If
        Catch ex As Exception
            MsgBox("An error occured trying to save the email send file." + vbCrLf + "Here is the error:" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Save Failed!")
        End Try
    End Sub

    Private Sub doSelectFile()
        Try
            If ofdLoadfromfile.ShowDialog = DialogResult.OK Then
                SetText_rtxtOutput(ofdLoadfromfile.FileName)
            Else
                ' Cancelling the open dialog clears rtxtOutput, so OK would then return an empty
                ' string.
                SetText_rtxtOutput("")
            End If
        Catch ex As Exception
            MsgBox("An error occured while trying to select the file. " + vbCrLf + "Here is the error: " + ex.Message, MsgBoxStyle.Critical, "Failed to select file")
        End Try
    End Sub

    Private Sub txtTo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTo.KeyDown
        ' Enter is swallowed here, and likewise in the From and Subject handlers, so it produces
        ' no key press in these single-line fields.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtFrom_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtSubject_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSubject.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtTo_TextChanged(sender As Object, e As EventArgs) Handles txtTo.TextChanged
        strTo = txtTo.Text
        doValidate()
    End Sub

    Private Sub txtFrom_TextChanged(sender As Object, e As EventArgs) Handles txtFrom.TextChanged
        strFrom = txtFrom.Text
        doValidate()
    End Sub

    Private Sub txtSubject_TextChanged(sender As Object, e As EventArgs) Handles txtSubject.TextChanged
        strSubject = txtSubject.Text
        doValidate()
    End Sub

    Private Sub rtxtBody_TextChanged(sender As Object, e As EventArgs) Handles rtxtBody.TextChanged
        strBody = rtxtBody.Text.Replace(vbLf, "'\n'")
        doValidate()
    End Sub

    Private Sub chkHTML_CheckedChanged(sender As Object, e As EventArgs) Handles chkHTML.CheckedChanged
        boolHtml = chkHTML.Checked
        doValidate()
    End Sub

    Private Sub pbSave_MouseEnter(sender As Object, e As EventArgs) Handles pbSave.MouseEnter
        ' Hovering swaps the save icon between its circled and plain images.
        pbSave.Image = My.Resources.savewithcircle
    End Sub

    Private Sub pbSave_MouseLeave(sender As Object, e As EventArgs) Handles pbSave.MouseLeave
        pbSave.Image = My.Resources.savenocircle
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If doFinal() <> "OK" Then
            ' doFinal is called again to name the field. Only Yes proceeds; No or Cancel leaves
            ' the dialog open.
            Dim result As MsgBoxResult = MsgBox("The field '" + doFinal() + "' is empty." + vbCrLf + "This may result in an incorrect command at runtime." + vbCrLf + vbCrLf + "Are you sure you want to proceed?", MsgBoxStyle.YesNoCancel, "Email field missing")
            If result <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        ' The output is taken from rtxtOutput rather than rebuilt, so in file mode it is the
        ' chosen path.
        strEmailSendOutput = rtxtOutput.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub pbInfo_Click(sender As Object, e As EventArgs) Handles pbInfo.Click
        System.Diagnostics.Process.Start("https://www.macrohelp.example/conditions.html#sendemailsend")
    End Sub

    Private Sub pbSave_Click(sender As Object, e As EventArgs) Handles pbSave.Click
        ' File mode blocks saving. Otherwise the fields are re-read from the controls here,
        ' because doSaveFile runs on another thread and reads only the fields.
        If radFile.Checked Then
            MsgBox("Saving to file is only allowed for macro runtime options.", MsgBoxStyle.Information, "Save - not possible")
            Exit Sub
        End If
        strTo = txtTo.Text
        strFrom = txtFrom.Text
        strSubject = txtSubject.Text
        strBody = rtxtBody.Text.Replace(vbLf, "'\n'")
        boolHtml = chkHTML.Checked
        Dim thrSaveFile As New Thread(Sub() doSaveFile())
        ' File dialogs need a single-threaded apartment, so the apartment state is set before
        ' Start.
        thrSaveFile.SetApartmentState(ApartmentState.STA)
        thrSaveFile.Start()
    End Sub

    Private Sub radFile_Click(sender As Object, e As EventArgs) Handles radFile.Click
        ' Body editing is disabled in file mode. The open dialog runs on an STA thread, and its
        ' result reaches rtxtOutput through SetText_rtxtOutput.
        gbEmailBody.Enabled = False
        Dim thrSaveFile As New Thread(Sub() doSelectFile())
        thrSaveFile.SetApartmentState(ApartmentState.STA)
        thrSaveFile.Start()
    End Sub

    Private Sub radSetup_Click(sender As Object, e As EventArgs) Handles radSetup.Click
        ' Switching back rebuilds the command, replacing any file path held in rtxtOutput.
        doValidate()
        gbEmailBody.Enabled = True
    End Sub
End Class
