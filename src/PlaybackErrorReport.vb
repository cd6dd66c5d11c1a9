Public Class PlaybackErrorReport
    'Handles error reporting from high-speed playback mode
#Region "Form Events"
    ''' <summary>
    ''' Load reads these back, so the next opening reuses this size.
    ''' </summary>
    Private Sub PlaybackErrorReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Record the width/height
        intPlaybackErrorReportHeight = Me.Height
        intPlaybackErrorReportWidth = Me.Width
    End Sub

    Private Sub PlaybackErrorReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Set to be always on top (if the user chose that option)
        If boolIsOnTop = True Then
            ' The main window is made topmost along with this report, not just the report itself.
            Dim ret As Long = SetTopMostWindow(Main.Handle, True)
            ret = SetTopMostWindow(Me.Handle, True)
        End If

        'Just to make sure
        Me.BringToFront()

        'Set the dimensions 
        Me.Width = intPlaybackErrorReportWidth
        ' MinimumSize clamps these, so a stored zero or small value opens at 320 by 181.
        Me.Height = intPlaybackErrorReportHeight
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub OpenEventLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenEventLogToolStripMenuItem.Click
        EventLog.Show()
    End Sub
#End Region
End Class
