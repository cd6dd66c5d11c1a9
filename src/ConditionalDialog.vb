''' <summary>
''' Lets the user pick a variable or value from preset radio buttons, from a combo box behind the
''' Other option (rad5), or from a custom name, and returns the choice through the shared
''' strConditionalDialogResult instead of through DialogResult. The caller sets the captions of rad0
''' and radi0 before showing the form, and the Load handler reads those captions to decide which
''' options are visible and what the combo box lists. OK copies the checked option's text into the
''' shared result and closes the form. Cancel closes the form without changing the shared result.
''' Clicking the combo box checks rad5, so OK then reads the combo box.
''' </summary>
Public Class ConditionalDialog
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' intReturn stays 0, which as a DialogResult is None, the same value Cancel sets, so
        ' callers can only tell the outcome apart through strConditionalDialogResult.
        Dim intReturn As Integer = 0
        ' The ElseIf chain uses only the first checked button, and if no button is checked the
        ' shared result keeps its previous value.
        If rad0.Checked Then
            strConditionalDialogResult = rad0.Text
        ElseIf rad1.Checked Then
            strConditionalDialogResult = rad1.Text
        ElseIf rad2.Checked Then
            strConditionalDialogResult = rad2.Text
        ElseIf rad3.Checked Then
            strConditionalDialogResult = rad3.Text
        ElseIf rad4.Checked Then
            strConditionalDialogResult = rad4.Text
        ElseIf rad5.Checked Then
            ' The comparison ignores case, so text that still reads Other, other or OTHER is
            ' refused, and Return keeps the dialog open for another try.
            If cmbOther.Text.ToString.ToUpper <> "OTHER" Then
                strConditionalDialogResult = cmbOther.Text.ToString
            Else
                MsgBox("You have selected 'Other' however have not made a selection.  Please continue after making a selection.", MsgBoxStyle.Information, "'Other'")
                Return
            End If
        ElseIf radi0.Checked Then
            strConditionalDialogResult = radi0.Text
        ElseIf radi1.Checked Then
            strConditionalDialogResult = radi1.Text
        ElseIf radi2.Checked Then
            strConditionalDialogResult = radi2.Text
        ElseIf radi3.Checked Then
            strConditionalDialogResult = radi3.Text
        ElseIf radi4.Checked Then
            strConditionalDialogResult = radi4.Text
        ElseIf radNamed.Checked Then
            ' And evaluates both tests, so the text is wrapped only when it has a percent sign at
            ' neither end: abc becomes %abc%, while %abc and %abc% stay as typed.
            If Not txtCustom.Text.StartsWith("%") And Not txtCustom.Text.EndsWith("%") Then
                txtCustom.Text = "%" & txtCustom.Text & "%"
            End If
            strConditionalDialogResult = txtCustom.Text
        End If
        Me.DialogResult = intReturn
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        ' The shared strConditionalDialogResult is left as it was.
        Me.DialogResult = DialogResult.None
        Me.Close()
    End Sub

    Private Sub ConditionalDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If boolIsOnTop Then
            ' When boolIsOnTop is set, SetTopMostWindow is applied to both the main form's handle
            ' and this dialog's handle, and nothing reads the returned values.
            Dim test As Long = SetTopMostWindow(Main.Handle, True)
            Dim test2 As Long = SetTopMostWindow(Me.Handle, True)
        End If
        ' The branches are tested in order, so the STRING and BOOLEAN captions on rad0 take
        ' precedence over any caption on radi0.
        If rad0.Text = "Store in a STRING" Then
            rad3.Visible = False
            rad4.Visible = False
            cmbOther.Visible = False
            rad5.Visible = False
        ElseIf rad0.Text.Contains("%BOOLEAN%") Then
            rad0.Visible = True
            rad1.Visible = True
            rad3.Visible = True
            rad4.Visible = True
            rad5.Visible = True
            cmbOther.Items.Clear()
            ' This loop adds six entries, %BOOLEAN5% through %BOOLEAN10%.
            For i = 5 To 10 Step 1
                cmbOther.Items.Add("%BOOLEAN" & i & "%")
            Next
        ElseIf radi0.Text = "%INTEGER%" Then
            radi0.Visible = True
            radi1.Visible = True
            radi2.Visible = True
            radi3.Visible = True
            radi4.Visible = True

        ElseIf radi0.Text = "%DECIMAL%" Then
            radi0.Visible = True
            radi1.Visible = True
            radi2.Visible = True
            radi3.Visible = True
            radi4.Visible = True

        Else
            cmbOther.Visible = True
            rad5.Visible = True
            rad3.Visible = True
            rad4.Visible = True

            ' A caption that contains STRING skips this list, and only an exact %STRING% falls
            ' through to the next branch. YES_NO on radi0 is reached only when rad0 contains
            ' STRING but is not exactly %STRING%.
            If Not rad0.Text.Contains("STRING") Then
                cmbOther.Items.Clear()
                'alpha order
                cmbOther.Items.Add("%CLIPBOARD%")
                cmbOther.Items.Add("%DECIMAL%")
                cmbOther.Items.Add("%DECIMAL1%")
                cmbOther.Items.Add("%DECIMAL2%")
                cmbOther.Items.Add("%DECIMAL3%")
                cmbOther.Items.Add("%DECIMAL4%")
                cmbOther.Items.Add("%HASH%")
                cmbOther.Items.Add("%I%")
                cmbOther.Items.Add("%LASTLOG%")
                cmbOther.Items.Add("%LASTLOGEVENT%")
                cmbOther.Items.Add("%LINE%")
                cmbOther.Items.Add("%MOUSE_X%")
                cmbOther.Items.Add("%MOUSE_Y%")
                cmbOther.Items.Add("%REMOTE%")
                cmbOther.Items.Add("%RETURN%")
                cmbOther.Items.Add("%TIME_MACRO%")
                ' This loop appends %BOOLEAN1% through %BOOLEAN5% after the sorted names.
                For i = 1 To 5
                    cmbOther.Items.Add("%BOOLEAN" & i & "%")
                Next

            ElseIf rad0.Text = "%STRING%" Then
                cmbOther.Items.Clear()
                'alpha order
                cmbOther.Items.Add("%CLIPBOARD%")
                cmbOther.Items.Add("%DECIMAL%")
                cmbOther.Items.Add("%DECIMAL1%")
                cmbOther.Items.Add("%DECIMAL2%")
                cmbOther.Items.Add("%DECIMAL3%")
                cmbOther.Items.Add("%DECIMAL4%")
                cmbOther.Items.Add("%HASH%")
                cmbOther.Items.Add("%I%")
                cmbOther.Items.Add("%LASTLOG%")
                cmbOther.Items.Add("%LASTLOGEVENT%")
                cmbOther.Items.Add("%LINE%")
                cmbOther.Items.Add("%MOUSE_X%")
                cmbOther.Items.Add("%MOUSE_Y%")
                cmbOther.Items.Add("%REMOTE%")
                cmbOther.Items.Add("%RETURN%")
                cmbOther.Items.Add("%TIME_MACRO%")
                For i = 1 To 5
                    cmbOther.Items.Add("%BOOLEAN" & i & "%")
                Next
            ElseIf radi0.Text = "YES_NO" Then
                cmbOther.Items.Clear()
                'alpha order
                cmbOther.Items.Add("%BOOLEAN%")
                ' With %BOOLEAN% added first, the list ends up with eleven entries.
                For i = 1 To 10
                    cmbOther.Items.Add("%BOOLEAN" & i & "%")
                Next
                ' The first item, %BOOLEAN%, is written into the combo box's edit text.
                cmbOther.SelectedText = cmbOther.Items(0)

            End If
        End If
    End Sub

    Private Sub cmbOther_Click(sender As Object, e As EventArgs) Handles cmbOther.Click
        ' Checking rad5 here makes OK read cmbOther, because otherwise a pick from the list would
        ' be ignored while another button stays checked.
        rad5.Checked = True
    End Sub

    Private Sub radi0_Click(sender As Object, e As EventArgs) Handles radi0.Click

    End Sub


End Class
