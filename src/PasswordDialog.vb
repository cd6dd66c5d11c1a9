''' <summary>
''' Collects a key typed twice and, only when both boxes hold identical text, stores it in the
''' shared strPasswordKey and closes with OK. Cancel closes without touching the key. Two empty
''' boxes count as matching.
''' </summary>
Public Class PasswordDialog
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txt1.Text = txt2.Text Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            strPasswordKey = txt1.Text
            Me.Close()
        Else
            MsgBox("The key values do not match.  Please enter the same key in each text box.", MsgBoxStyle.Exclamation, "Keys not matching")
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PasswordDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failure to make the window topmost is swallowed, so the dialog still opens.
        Try
            Dim intRet As Long = SetTopMostWindow(Me.Handle, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
