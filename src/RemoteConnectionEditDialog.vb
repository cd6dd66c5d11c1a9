' A dialog that collects a name, IP and port, either to edit a remote node's shared strRemoteNode
' values or, in add mode, to build an "IP:PORT" string. Load fills the boxes from those shared
' values and hides the name field in add mode. OK runs doOK, which validates and writes the
' results, then closes with DialogResult.OK.
Imports System.Windows.Forms

Public Class RemoteConnectionEditDialog
    Public Property strRemoteConnectionEditDialogReturn As String
    Public Property boolFromAddRemote As Boolean
    ''' <summary>
    ''' Returns False and writes nothing when validation fails. On success it also resets
    ''' boolFromAddRemote, so callers must set it again before each add-mode use.
    ''' </summary>
    Private Function doOK() As Boolean

        'check for the name, ip and port length...
        If (txtName.Text = "" And Not boolFromAddRemote) Or txtIP.Text = "" Or txtPort.Text = "" Then
            MsgBox("Name, IP, and Port must have values", MsgBoxStyle.Exclamation, "Can not save")
            Return False
        End If
        'check to see if name contains parens
        If txtName.Text.Contains("(") Or txtName.Text.Contains(")") Or txtName.Text.Contains("|") Then
            MsgBox("The name cannot have '(' or ')' or '|' charactors.  Remove them and try again.", MsgBoxStyle.Exclamation, "Failed to save")
            Return False
        End If

        If boolFromAddRemote Then
            boolFromAddRemote = False
            strRemoteConnectionEditDialogReturn = txtIP.Text & ":" & txtPort.Text
        Else
            strRemoteNodeName = txtName.Text
            strRemoteNodeIP = txtIP.Text
            strRemoteNodePort = txtPort.Text
        End If


        Return True

    End Function
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        If doOK() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' The dialog stays open so the user can correct the fields.
            txtName.Focus()
        End If

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        ' Cleared so that a cancelled add leaves an empty return string.
        strRemoteConnectionEditDialogReturn = ""
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub RemoteConnectionEditDialog_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Keeps the dialog above other windows until FormClosing clears the flag.
        Dim i As Long = SetTopMostWindow(CLng(Me.Handle), True)
        Me.Text = strRemoteConnectionEditDialogTitle
        txtName.Text = strRemoteNodeName
        txtIP.Text = strRemoteNodeIP
        txtPort.Text = strRemoteNodePort
        If boolFromAddRemote Then
            Me.Text = "Remote: SEND <IP:PORT>"
            txtName.Visible = False
            Label2.Visible = False
        Else
            txtName.Visible = True
            Label2.Visible = True
        End If
        txtName.Focus()

    End Sub

    Private Sub RemoteConnectionEditDialog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Long = SetTopMostWindow(CLng(Me.Handle), False)
    End Sub
End Class
