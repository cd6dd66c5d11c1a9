''' <summary>
''' Live view of the events kept by EventArrayAdd. The arrays are read under their lock on a timer,
''' so EventArrayAdd never touches this form. FLPTop is disabled while event logging is off.
''' </summary>
Public Class EventLog
    Private intShownEvent As Integer = -1
    Private intShownCategory As Integer = -1

    Private Sub EventLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If boolIsOnTop = True Then
            Dim boolRet As Long = SetTopMostWindow(Handle, True)
        End If
        BringToFront()

        FLPTop.Enabled = boolEventLoggingEnabled
        chkEventScroll.Checked = boolEventScroll
        If fntFont IsNot Nothing Then rtxtEventLog.Font = fntFont
        If clrForeColor <> Color.Empty Then rtxtEventLog.ForeColor = clrForeColor
        If cmbEventType.SelectedIndex < 0 Then cmbEventType.SelectedIndex = 0

        RefreshEvents(True)
        TimerEventLog.Start()
    End Sub

    Private Sub EventLog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TimerEventLog.Stop()
    End Sub

    Private Sub TimerEventLog_Tick(sender As Object, e As EventArgs) Handles TimerEventLog.Tick
        FLPTop.Enabled = boolEventLoggingEnabled
        RefreshEvents(False)
    End Sub

    Private Sub cmbEventType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEventType.SelectedIndexChanged
        RefreshEvents(True)
    End Sub

    Private Sub chkEventScroll_CheckedChanged(sender As Object, e As EventArgs) Handles chkEventScroll.CheckedChanged
        boolEventScroll = chkEventScroll.Checked
    End Sub

    ''' <summary>
    ''' Shows the newest events of the chosen category, at most intEventLogEntryLimit of them.
    ''' Without boolForce the text is only rebuilt when a new event has been added.
    ''' </summary>
    Private Sub RefreshEvents(boolForce As Boolean)
        Try
            Dim intCategory As Integer = cmbEventType.SelectedIndex
            If intCategory < 0 Then intCategory = 0
            If boolForce = False And intShownEvent = intIEvent And intShownCategory = intCategory Then Exit Sub
            intShownEvent = intIEvent
            intShownCategory = intCategory

            Dim strShow() As String = EventArrayGet(intCategory)
            Dim intFirst As Integer = 0
            If intEventLogEntryLimit > 0 And strShow.Length > intEventLogEntryLimit Then
                intFirst = strShow.Length - intEventLogEntryLimit
            End If
            Dim sb As New System.Text.StringBuilder
            For i As Integer = intFirst To strShow.Length - 1
                sb.Append(strShow(i)).Append(vbLf)
            Next
            rtxtEventLog.Text = sb.ToString
            ToolStripEventCount.Text = "Events: " & (strShow.Length - intFirst)
            If boolEventScroll = True Then
                rtxtEventLog.SelectionStart = rtxtEventLog.TextLength
                rtxtEventLog.ScrollToCaret()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
