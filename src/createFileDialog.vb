''' <summary>
''' Builds a file-create option string from the dialog's controls and returns it through strResult.
''' The checkbox and radio handlers copy control state into private fields as it changes, and the OK
''' handler reads those fields, not the controls, when it builds the result. Parts are joined with
''' "::" in a fixed order: NOOVERWRITE, NOCREATE, the size letter, then the text box content. Cancel
''' leaves strResult unchanged.
''' </summary>
Public Class createFileDialog
    Public Property strResult As String
    Dim boolOverwrite As Boolean
    Dim boolNoCreate As Boolean
    Dim charSize As Char
    Dim boolEmpty As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If radEmptyFile.Checked = True Then
            If IsNumeric(txtText.Text) = False Then
                ' Because both tests must hold, the text is rejected only when it neither starts
                ' nor ends with "%". "12K" is rejected, but "%x" or "x%" passes.
                If Not txtText.Text.StartsWith("%") And Not txtText.Text.EndsWith("%") Then
                    MsgBox("The size of the file must be numeric or a variable.", MsgBoxStyle.Exclamation, "File Create - File Size not numberic")
                    txtText.Select()
                    Exit Sub
                End If
            End If
        End If
        strResult = ""
        If boolOverwrite = True Then
            strResult += "::NOOVERWRITE"
        End If
        If boolNoCreate = True Then
            strResult += "::NOCREATE"
        End If
        ' The size letter is added only in empty-file mode. If no size radio was ever checked,
        ' charSize keeps its default Char value.
        If boolEmpty = True Then
            strResult += "::" & charSize
        End If
        ' Example: with no-overwrite checked, empty file chosen, K selected and text "10", the
        ' result is "::NOOVERWRITE::K::10".
        strResult += "::" & txtText.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub pbInfo_Click(sender As Object, e As EventArgs) Handles pbInfo.Click
        Process.Start("https://www.macrohelp.example/conditions.html#filecreate")
    End Sub

    ''' <summary>
    ''' This handler and RadTextFile_CheckedChanged mirror each other. Both set boolEmpty and the
    ''' enabled state of the size radios, so either one keeps them consistent.
    ''' </summary>
    Private Sub radEmptyFile_CheckedChanged(sender As Object, e As EventArgs) Handles radEmptyFile.CheckedChanged
        If radEmptyFile.Checked = True Then
            radB.Enabled = True
            radK.Enabled = True
            radM.Enabled = True
            boolEmpty = True
        Else
            radB.Enabled = False
            radK.Enabled = False
            radM.Enabled = False
            boolEmpty = False
        End If
    End Sub

    Private Sub chkNoOverwrite_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoOverwrite.CheckedChanged
        If chkNoOverwrite.CheckState = CheckState.Checked Then
            boolOverwrite = True
        Else
            boolOverwrite = False
        End If
    End Sub

    Private Sub RadTextFile_CheckedChanged(sender As Object, e As EventArgs) Handles RadTextFile.CheckedChanged
        If RadTextFile.Checked = True Then
            radB.Enabled = False
            radK.Enabled = False
            radM.Enabled = False
            boolEmpty = False
        Else
            radB.Enabled = True
            radK.Enabled = True
            radM.Enabled = True
            boolEmpty = True
        End If
    End Sub

    Private Sub chkNoCreate_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoCreate.CheckedChanged
        If chkNoCreate.CheckState = CheckState.Checked Then
            boolNoCreate = True
        Else
            boolNoCreate = False
        End If
    End Sub

    ''' <summary>
    ''' charSize is set only when a radio is checked and never cleared on uncheck, because checking
    ''' another size radio replaces it.
    ''' </summary>
    Private Sub radB_CheckedChanged(sender As Object, e As EventArgs) Handles radB.CheckedChanged
        If radB.Checked = True Then
            charSize = "B"c
        End If
    End Sub

    Private Sub radK_CheckedChanged(sender As Object, e As EventArgs) Handles radK.CheckedChanged
        If radK.Checked = True Then
            charSize = "K"c
        End If
    End Sub

    Private Sub radM_CheckedChanged(sender As Object, e As EventArgs) Handles radM.CheckedChanged
        If radM.Checked = True Then
            charSize = "M"c
        End If
    End Sub
End Class
