Imports System.Net

''' <summary>
''' Collects the SMTP settings and builds the SETUP:: line that the SEND EMAIL action passes to
''' Main.Condition_Run_Email_Setup:
''' SETUP::SERVER=host::PORT=n::SSL=True|False::USER=name::PASS=password
''' PASS is last so a password holding "::" stays whole. User and password come from
''' DialogCredential and are empty when none was entered. On OK the line is applied at once,
''' because SET::SEND EMAIL SETUP ignores the dialog result.
''' </summary>
Public Class DialogEmailSetup

    Private credEmailSetup As New NetworkCredential

    Private Sub DialogEmailSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = boolIsOnTop
        doValidate()
        txtServer.Select()
    End Sub

    Private Function doSetupLine(strPass As String) As String
        Return "SETUP::SERVER=" + txtServer.Text.Trim + "::PORT=" & CInt(NumericPort.Value) & "::SSL=" & chkSSL.Checked & "::USER=" + credEmailSetup.UserName + "::PASS=" + strPass
    End Function

    ''' <summary>
    ''' The preview hides the password; only the line applied on OK carries it.
    ''' </summary>
    Private Sub doValidate()
        If credEmailSetup.Password = "" Then
            rtxtOutput.Text = doSetupLine("")
        Else
            rtxtOutput.Text = doSetupLine("********")
        End If
    End Sub

    Private Sub txtServer_TextChanged(sender As Object, e As EventArgs) Handles txtServer.TextChanged
        doValidate()
    End Sub

    Private Sub NumericPort_ValueChanged(sender As Object, e As EventArgs) Handles NumericPort.ValueChanged
        doValidate()
    End Sub

    Private Sub chkSSL_CheckedChanged(sender As Object, e As EventArgs) Handles chkSSL.CheckedChanged
        doValidate()
    End Sub

    ''' <summary>
    ''' DialogCredential fills in the NetworkCredential it is handed; on Cancel the previous user
    ''' and password stay.
    ''' </summary>
    Private Sub btnCredential_Click(sender As Object, e As EventArgs) Handles btnCredential.Click
        DialogCredential.credDialogCredentialReturn = New NetworkCredential
        If DialogCredential.ShowDialog = DialogResult.OK Then
            credEmailSetup = DialogCredential.credDialogCredentialReturn
            lblUserName.Text = credEmailSetup.UserName
            doValidate()
        End If
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If txtServer.Text.Trim = "" Then
            MsgBox("The SMTP server cannot be empty.", MsgBoxStyle.Exclamation, "SMTP SERVER")
            txtServer.Select()
            Exit Sub
        End If
        Dim strEmailSetupOutput As String = doSetupLine(credEmailSetup.Password)

        ' Applied to the open main window the way the SEND EMAIL action applies a SETUP:: value.
        ' The dialog may run on the playback thread, where the Main default instance is another form.
        Try
            For Each frmOpen As Form In Application.OpenForms
                If TypeOf frmOpen Is Main Then
                    Dim frmMain As Main = CType(frmOpen, Main)
                    If frmMain.Condition_Run_Email_Setup(strEmailSetupOutput) = True Then
                        frmMain.boolServerSetup = True
                        EventArrayAdd("42|evt|SETUP EMAIL - Email setup successfully|evt|2", "macro")
                    Else
                        frmMain.boolServerSetup = False
                        EventArrayAdd("3|evt|SETUP EMAIL - Email setup failed|evt|1", "err")
                    End If
                    Exit For
                End If
            Next
        Catch ex As Exception
            EventArrayAdd("3|evt|SETUP EMAIL - Email setup failed with: " & ex.Message & "|evt|1", "err")
        End Try

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
