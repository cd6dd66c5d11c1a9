' Handles changes to the second-value controls of the conditional editor: the network adapter and
' process combo boxes, a date picker and a mouse-position text box. Each change copies the
' control's text into str2Evalue when boolElse is set, or into str2value otherwise, and restarts
' TimerConditionalText. The two combo boxes can also show an operator hint beside cmb_3.
Imports Tesseract

Partial Public Class EditAddConditional
    Inherits System.Windows.Forms.Form

    Private Sub cmbNetAdapters_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNetAdapters.SelectedIndexChanged
        TimerConditionalText.Start()

        ' Only one of str2Evalue and str2value changes per event, depending on boolElse at that
        ' moment.
        If boolElse = True Then
            str2Evalue = cmbNetAdapters.Text
        Else
            str2value = cmbNetAdapters.Text
        End If

        If boolShowHelpNotification = True Then
            ' The hint is shown only when help notifications are on, and ShowToolTipcmb3 further
            ' limits it.
            ShowToolTipcmb3()
        End If

    End Sub

    Private Sub cmb_2_Processes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_2_Processes.SelectedIndexChanged

        TimerConditionalText.Start()

        If boolElse = True Then
            str2Evalue = cmb_2_Processes.Text
        Else
            str2value = cmb_2_Processes.Text
        End If

        If boolShowHelpNotification = True Then
            ShowToolTipcmb3()
        End If

    End Sub
    Private Sub DateTimePickerConditional2_ValueChanged(sender As Object, e As EventArgs) _
        Handles DateTimePickerConditional2.ValueChanged

        TimerConditionalText.Start()

        If boolElse = True Then
            ' This stores the picker's formatted display text, so the stored value follows the
            ' control's format rather than being a Date.
            str2Evalue = DateTimePickerConditional2.Text
        Else
            str2value = DateTimePickerConditional2.Text
        End If

    End Sub

    Private Sub txtMousePos_TextChanged(sender As Object, e As EventArgs) Handles txtMousePos2.TextChanged

        ' TextChanged fires for typed and programmatic edits alike, so any update turns the text
        ' green.
        txtMousePos2.ForeColor = Color.LimeGreen

        TimerConditionalText.Start()

        If boolElse = True Then
            str2Evalue = txtMousePos2.Text
        Else
            str2value = txtMousePos2.Text
        End If

    End Sub
    Private Sub cmb_2_Click(sender As Object, e As EventArgs) Handles cmb_2.Click
        ' This hides the tip attached to cmbNetAdapters, whichever combo box was clicked.
        If ToolTipPop.Active = True Then
            ToolTipPop.Hide(cmbNetAdapters) 'Close tooltips manually
        End If
    End Sub

    Private Sub cmb_2_Processes_Click(sender As Object, e As EventArgs) Handles cmb_2_Processes.Click
        If ToolTipPop.Active = True Then
            ToolTipPop.Hide(cmbNetAdapters) 'Close tooltips manually
        End If
    End Sub

    Private Sub ShowToolTipcmb3()

        ' The operator hint appears only while str3value is still empty.
        If str3value = "" Then

            ToolTipPop3.ToolTipTitle = "3. Select Operator"
            ToolTipPop3.Show("Choose an evaluation operator for your condition", cmb_3)

        End If
    End Sub

End Class
