' A window that shows the text of the event log output file named by strEventLogWriteOutFile in a
' rich text box, with a status label giving the caret's line position. Loading the form reads the
' file through GetText, and both refresh menu items reread it through RefreshText. Both readers
' write either the file's text, a notice about the output setting, or an error message into the
' same box. The file path, output flag, font, colour and on-top flag come from shared settings, so
' this form only reads them.
Imports System.IO

Public Class EventLogRawViewer
    Private Sub EventLogRawViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = ConvertBitmapToIcon(My.Resources.openlogfile)
        Text = "Event Log Reader - " & strEventLogWriteOutFile


        ' With the on-top setting, both the Main form and this viewer are made topmost. The call
        ' results are not checked.
        If boolIsOnTop = True Then
            Dim boolRet As Long = SetTopMostWindow(Main.Handle, True)
            boolRet = SetTopMostWindow(Handle, True)

        End If

        BringToFront()

        ' Font and colour are set before the text is loaded, so the loaded text appears in them.
        rtxtEventLogReader.Font = fntFont
        rtxtEventLogReader.ForeColor = clrForeColor
        GetText()

        ' Puts the caret after the last character so the newest entries are in view. The move
        ' raises SelectionChanged, which updates the status label.
        rtxtEventLogReader.SelectionStart = rtxtEventLogReader.TextLength
    End Sub

    Private Sub rtxtEventLogReader_SelectionChanged(sender As Object, e As EventArgs) Handles rtxtEventLogReader.SelectionChanged
        ToolStripTextPos.Text = "Line " & (rtxtEventLogReader.GetLineFromCharIndex(rtxtEventLogReader.SelectionStart) + 1) & " of " & rtxtEventLogReader.Lines.Count
    End Sub

    Private Sub OpenPathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenPathToolStripMenuItem.Click
        ' Opens only the folder that holds the log, not the file. When the file is missing, the
        ' message says whether the path is empty or only absent.
        If My.Computer.FileSystem.FileExists(strEventLogWriteOutFile) = True Then
            Dim file As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(strEventLogWriteOutFile)
            If My.Computer.FileSystem.DirectoryExists(file.DirectoryName) = True Then
                Process.Start(file.DirectoryName)
            End If
        Else
            If strEventLogWriteOutFile = "" Then
                MsgBox("The output file '" & strEventLogWriteOutFile & "' is not defined. " & " Define the output file from the Event Log Settings.", MsgBoxStyle.Information, "Open Log Folder")
            Else
                MsgBox("The output file '" & strEventLogWriteOutFile & "' does not exist.", MsgBoxStyle.Information, "Open Log Folder")
            End If


        End If
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem.Click
        RefreshText()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        Try
            If rtxtEventLogReader.SelectedText = "" Then
                ' An empty selection copies the whole log. Clipboard.SetText throws on an empty
                ' string or a busy clipboard, and the catch reports that to the user.
                My.Computer.Clipboard.SetText(rtxtEventLogReader.Text)
            Else
                My.Computer.Clipboard.SetText(rtxtEventLogReader.SelectedText)
            End If
        Catch ex As Exception
            MsgBox("The log text could not be copied to the clipboard: " & ex.Message, MsgBoxStyle.Exclamation, "Copy")
        End Try
    End Sub

    Private Sub ToolStripMenuItemOpenEventLog_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemOpenEventLog.Click
        EventLog.Show()
        EventLog.BringToFront()
    End Sub

    Private Sub ToolStripMenuItemEventLog_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemEventLog.Click
        RefreshText()
    End Sub

    ''' <summary>
    ''' Used by both refresh menu items. Moving the caret to the end lets SelectionChanged update
    ''' the status label, so this method does not set it itself.
    ''' </summary>
    Private Sub RefreshText()
        Try
            If My.Computer.FileSystem.FileExists(strEventLogWriteOutFile) = True Then
                rtxtEventLogReader.Text = My.Computer.FileSystem.ReadAllText(strEventLogWriteOutFile)
                rtxtEventLogReader.SelectionStart = rtxtEventLogReader.TextLength
            Else
                If boolEventLogWriteOut = True Then
                    rtxtEventLogReader.Text = "Event log output is enabled.  No log file exists at '" & strEventLogWriteOutFile & "'"
                Else
                    rtxtEventLogReader.Text = "Event log output is disabled.  It can be enabled from 'Options - Event Log - Output Log'"
                End If
            End If

        Catch ex As Exception
            rtxtEventLogReader.Text = "There has been an error loading the log file: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Used only when the form loads. It sets the status label right after loading, because the
    ''' caret is not moved until Load continues.
    ''' </summary>
    Private Sub GetText()
        Try
            If My.Computer.FileSystem.FileExists(strEventLogWriteOutFile) = True Then
                rtxtEventLogReader.Text = My.Computer.FileSystem.ReadAllText(strEventLogWriteOutFile)
                ToolStripTextPos.Text = "Line " & (rtxtEventLogReader.GetLineFromCharIndex(rtxtEventLogReader.SelectionStart) + 1) & " of " & rtxtEventLogReader.Lines.Count
            Else
                If boolEventLogWriteOut = True Then
                    rtxtEventLogReader.Text = "Event log output is enabled.  No log file exists at '" & strEventLogWriteOutFile & "'"
                Else
                    rtxtEventLogReader.Text = "Event log output is disabled.  It can be enabled from 'Settings - Event Log - Output Log'"
                End If
            End If

        Catch ex As Exception
            rtxtEventLogReader.Text = "There has been an error loading the log file: " & ex.Message
        End Try
    End Sub
End Class
