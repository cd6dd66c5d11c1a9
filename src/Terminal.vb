Imports System.Threading

''' <summary>
''' Remote terminal. doSend runs a CONNECT command (SET, SEND ...) through
''' Main.Condition_Run_Remote_do and writes the command and its result to the terminal. doSend
''' touches no control: the macro engine calls it on the playback thread, where the Terminal default
''' instance is a hidden one, so output goes to a shared buffer that the open terminal window shows
''' on its timer. While the event log box is checked (boolTerminalEventLogActive) each new event
''' (intIEvent, strEventText) is shown too.
''' </summary>
Public Class Terminal

    Private Shared strPending As String = ""
    Private Shared objPendingLock As New Object
    Private intLastEvent As Integer

    Private Sub Terminal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        boolTerminalIsActive = True
        chkEventLog.Checked = boolTerminalEventLogActive
        intLastEvent = intIEvent
        TimerTerminal.Start()
        txtTerminal.Select()
    End Sub

    Private Sub Terminal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TimerTerminal.Stop()
        boolTerminalIsActive = False
        boolTerminalEventLogActive = False
    End Sub

    ''' <summary>
    ''' Lines are kept only while a terminal window is open, so macro sends do not pile up unseen.
    ''' </summary>
    Private Shared Sub doWrite(strText As String)
        If boolTerminalIsActive = False Then Exit Sub
        SyncLock objPendingLock
            strPending &= strText & vbNewLine
        End SyncLock
    End Sub

    Public Sub doSend(strCommand As String)
        ' A command typed without the CONNECT keyword gets it, as the remote action does.
        If Not strCommand.ToUpper.StartsWith("CONNECT") Then strCommand = "connect " & strCommand
        doWrite("> " & strCommand)
        Try
            ' The open main window runs the command; on the playback thread the Main default
            ' instance would be another, hidden form.
            Dim frmMain As Main = Nothing
            For Each frmOpen As Form In Application.OpenForms
                If TypeOf frmOpen Is Main Then
                    frmMain = CType(frmOpen, Main)
                    Exit For
                End If
            Next
            If frmMain Is Nothing Then frmMain = Main
            If frmMain.Condition_Run_Remote_do(strCommand) = True Then
                boolTerminalError = False
                doWrite("OK")
            Else
                boolTerminalError = True
                strTerminalError = "Command failed or not recognised: " & strCommand
                doWrite(strTerminalError)
            End If
        Catch ex As Exception
            boolTerminalError = True
            strTerminalError = ex.Message
            doWrite("Error: " & ex.Message)
            EventArrayAdd("3|evt|Terminal - Send failed with: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    ''' <summary>
    ''' Enter sends the line on its own thread, like the remote action, so a slow host does not
    ''' hold up the window.
    ''' </summary>
    Private Sub txtTerminal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTerminal.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
            Dim strLine As String = txtTerminal.Text.Trim
            txtTerminal.Text = ""
            If strLine = "" Then Exit Sub
            Dim thrSend As New Thread(Sub() doSend(strLine))
            thrSend.Start()
        End If
    End Sub

    Private Sub chkEventLog_CheckedChanged(sender As Object, e As EventArgs) Handles chkEventLog.CheckedChanged
        boolTerminalEventLogActive = chkEventLog.Checked
        intLastEvent = intIEvent
    End Sub

    Private Sub TimerTerminal_Tick(sender As Object, e As EventArgs) Handles TimerTerminal.Tick
        Dim strOut As String
        SyncLock objPendingLock
            strOut = strPending
            strPending = ""
        End SyncLock
        If boolTerminalEventLogActive = True And intIEvent <> intLastEvent Then
            intLastEvent = intIEvent
            strOut &= strEventText & vbNewLine
        End If
        If strOut <> "" Then
            rtxtTerminal.AppendText(strOut)
            rtxtTerminal.ScrollToCaret()
        End If
    End Sub

End Class
