' Stand-in for the Windows Script Host's WScript.Shell COM object, which does not exist here.
' It is compiled into the program (MiniMouseMacro.vbproj), and CreateObject("WScript.Shell")
' finds it by its ProgId. Only Popup is given: MESSAGE PROMPT with a timeout (Main.Actions.vb) calls it.
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell")>
Public Class WScriptShell

    ''' <summary>
    ''' Shows strText in a message window titled strTitle that closes itself after
    ''' nSecondsToWait seconds (0 = stays until OK). Returns 1 when OK closed it and -1 when the
    ''' time ran out, as the Windows Popup does.
    ''' </summary>
    Public Function Popup(strText As String, Optional nSecondsToWait As Integer = 0, Optional strTitle As String = "") As Integer
        Dim intResult As Integer = -1
        Using frm As New Form
            Dim lblText As New Label
            Dim btnOK As New Button
            Dim tmrClose As New Timer
            frm.Text = strTitle
            frm.FormBorderStyle = FormBorderStyle.FixedDialog
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.MinimizeBox = False
            frm.MaximizeBox = False
            frm.ShowInTaskbar = True
            frm.TopMost = True
            frm.AutoSize = True
            frm.AutoSizeMode = AutoSizeMode.GrowAndShrink
            frm.Padding = New Padding(12)
            lblText.Text = strText
            lblText.AutoSize = True
            lblText.MaximumSize = New Size(600, 0)
            lblText.Location = New Point(12, 12)
            btnOK.Text = "OK"
            btnOK.DialogResult = DialogResult.OK
            btnOK.Location = New Point(12, lblText.PreferredHeight + 24)
            frm.Controls.Add(lblText)
            frm.Controls.Add(btnOK)
            frm.AcceptButton = btnOK
            If nSecondsToWait > 0 Then
                tmrClose.Interval = nSecondsToWait * 1000
                AddHandler tmrClose.Tick, Sub()
                                              tmrClose.Stop()
                                              frm.DialogResult = DialogResult.Cancel
                                          End Sub
                AddHandler frm.Shown, Sub() tmrClose.Start()
            End If
            If frm.ShowDialog() = DialogResult.OK Then intResult = 1
            tmrClose.Dispose()
        End Using
        Return intResult
    End Function

End Class
