' Modal dialog that collects a username and password, refuses OK while either box is empty, and
' writes both into the caller's credential before returning OK.
Imports System.Net

Public Class DialogCredential

    ''' <summary>
    ''' Only written into, never created, so the caller must assign a NetworkCredential before
    ''' showing the dialog.
    ''' </summary>
    Public Property credDialogCredentialReturn As NetworkCredential

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' Only an empty string is rejected; spaces pass.
        If txtUsername.Text = "" Then
            MsgBox("Username cannot be empty.", vbExclamation, "USERNAME")
            txtUsername.Select()
            Exit Sub
        End If

        If txt1.Text = "" Then
            MsgBox("Password cannot be empty.", vbExclamation, "PASSWORD")
            txt1.Select()
            Exit Sub
        End If

        credDialogCredentialReturn.UserName = txtUsername.Text
        credDialogCredentialReturn.Password = txt1.Text

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub DialogCredential_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtUsername.Select()
        txtUsername.Focus()
        ' Clearing on every load keeps a reused form from showing earlier entries.
        txt1.Text = ""
        txtUsername.Text = ""
    End Sub

End Class
