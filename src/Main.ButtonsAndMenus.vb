Imports System.ComponentModel

''' <summary>
''' Main window, part 20: buttons and menus that start the jobs, screens opened from the menus,
''' the window (on top, tray, grow/shrink), the status timers and the update check.
''' </summary>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Height saved by ShrinkWindow for GrowWindow to restore; GrowWindow sets it back to 0, so 0
    ''' means no height is saved.
    ''' </summary>
    Private intHeightBeforeShrink As Integer
    ''' <summary>
    ''' Filled by BWUpdateInfo on a worker thread and copied into DialogUpdate when the notification
    ''' icon is clicked. It stays empty until that worker has finished.
    ''' </summary>
    Private strUpdateInfoText As String = ""
    ''' <summary>
    ''' Last cursor position written to lblMouseXY. It starts at (-1, -1) so that the first tick
    ''' usually sees a change and fills the label.
    ''' </summary>
    Private pntLastMouseXY As Point = New Point(-1, -1)
    ''' <summary>
    ''' Counts TimerUpdateIcon ticks across all runs of the timer and is never reset. Only its
    ''' remainder mod 8 matters.
    ''' </summary>
    Private intUpdateIconTick As Integer

    ''' <summary>
    ''' Where the update check reads its info text (application setting UpdateUri). The first line
    ''' of that text is the newest version; the whole text is shown in DialogUpdate.
    ''' </summary>
    Public ReadOnly Property strUpdateUri As String
        Get
            ' The setting is read on every use and nothing is cached, so each check uses the value
            ' the setting has at that moment.
            Return My.Settings.UpdateUri
        End Get
    End Property

#Region "Play, pause, stop, record"

    ''' <summary>
    ''' The button and three menu items share this handler, so play behaves the same wherever it is
    ''' started. The pause, stop and record handlers below follow the same pattern.
    ''' </summary>
    Private Sub PBPlay_Click(sender As Object, e As EventArgs) Handles PBPlay.Click, PlayMacroToolStripMenuItem.Click, PlayMacroToolStripMenuItem1.Click, PlayToolStripMenuItem1.Click
        DoPlay()
    End Sub

    Private Sub PBPause_Click(sender As Object, e As EventArgs) Handles PBPause.Click, PauseMacroToolStripMenuItem.Click, PauseMacroToolStripMenuItem1.Click
        DoPause()
    End Sub

    Private Sub PBStopPlay_Click(sender As Object, e As EventArgs) Handles PBStopPlay.Click, StopMacroToolStripMenuItem.Click, StopMacroToolStripMenuItem2.Click
        DoStopPlay()
    End Sub

    Private Sub PBRecord_Click(sender As Object, e As EventArgs) Handles PBRecord.Click, RecordMacroToolStripMenuItem.Click, RecordMacroToolStripMenuItem1.Click
        StartRecording()
    End Sub

    Private Sub PBStop_Click(sender As Object, e As EventArgs) Handles PBStop.Click, StopRecordToolStripMenuItem.Click, StopMacroToolStripMenuItem1.Click
        StopRecording()
    End Sub

    Private Sub chkMouseMovementEnabledDisabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkMouseMovementEnabledDisabled.CheckedChanged
        ' Copies the check box into the recording flag and both menu ticks, so all three controls
        ' show the same state.
        boolRecordMouseMovements = chkMouseMovementEnabledDisabled.Checked
        RecordMouseMovementsF7ToolStripMenuItem.Checked = boolRecordMouseMovements
        RecordMouseMovementsToolStripMenuItem.Checked = boolRecordMouseMovements
        ' Turning the option on while a recording is running starts the movement worker at once.
        ' The IsBusy test is needed because BackgroundWorker.RunWorkerAsync throws
        ' InvalidOperationException when the worker is already running.
        If boolRecordMouseMovements And boolRecordingNow And Not BWMouseMove.IsBusy Then BWMouseMove.RunWorkerAsync()
    End Sub

    Private Sub RecordMouseMovementsF7ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecordMouseMovementsF7ToolStripMenuItem.Click, RecordMouseMovementsToolStripMenuItem.Click
        ' The menu items flip the check box instead of the flag.
        ' chkMouseMovementEnabledDisabled_CheckedChanged then updates the flag and both menu ticks
        ' in one place.
        chkMouseMovementEnabledDisabled.Checked = Not chkMouseMovementEnabledDisabled.Checked
    End Sub

    Private Sub chkLoopMacro_CheckedChanged(sender As Object, e As EventArgs) Handles chkLoopMacro.CheckedChanged
        ' boolLoop and boolStopLoop are always set as opposites from the same check box.
        boolLoop = chkLoopMacro.Checked
        boolStopLoop = Not chkLoopMacro.Checked
        ' The inequality tests here and in LoopToolStripMenuItem_CheckedChanged end the check
        ' box/menu sync after one round. Once both match, neither handler writes to the other.
        If LoopToolStripMenuItem.Checked <> chkLoopMacro.Checked Then LoopToolStripMenuItem.Checked = chkLoopMacro.Checked
    End Sub

    Private Sub LoopToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles LoopToolStripMenuItem.CheckedChanged, LoopToolStripMenuItem.Click
        ' Runs on both Click and CheckedChanged; whichever fires second finds the check box
        ' already matching and does nothing.
        If chkLoopMacro.Checked <> LoopToolStripMenuItem.Checked Then chkLoopMacro.Checked = LoopToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' The loop count: a number of loops, or LOOP to loop without end.
    ''' </summary>
    Private Sub lblLoop_Click(sender As Object, e As EventArgs) Handles lblLoop.Click
        ' EditAddEntry is driven through these shared fields. Both are set before the dialog
        ' opens, and after OK _edit holds the value the user entered.
        strEditAddEntry_from = "loop"
        strEditAddEntry_edit = "loop_quicklaunch"
        If EditAddEntry.ShowDialog() = DialogResult.OK Then
            ' "LOOP" in any letter case, or "0", shows "Loop". Any other text, for example "5", is
            ' shown as typed.
            If strEditAddEntry_edit.ToUpper = "LOOP" Or strEditAddEntry_edit = "0" Then
                SetText_lblLoop("Loop")
            Else
                SetText_lblLoop(strEditAddEntry_edit)
            End If
            ' Accepting a value also turns looping on. Through chkLoopMacro_CheckedChanged this
            ' sets boolLoop and the menu tick.
            chkLoopMacro.Checked = True
        End If
    End Sub

    Private Sub lblLoop_MouseEnter(sender As Object, e As EventArgs) Handles lblLoop.MouseEnter
        ' A new Font is built from the current one. Or adds only the underline bit and keeps other
        ' style bits such as bold.
        lblLoop.Font = New Font(lblLoop.Font, lblLoop.Font.Style Or FontStyle.Underline)
        lblLoop.Cursor = Cursors.Hand
    End Sub

    Private Sub lblLoop_MouseLeave(sender As Object, e As EventArgs) Handles lblLoop.MouseLeave
        ' And Not clears only the underline bit, so the label returns to the style it had before
        ' MouseEnter.
        lblLoop.Font = New Font(lblLoop.Font, lblLoop.Font.Style And Not FontStyle.Underline)
        lblLoop.Cursor = Cursors.Default
    End Sub

    ' Playback speed menus (levels as in Main.StartAndHelpers.vb: Faster x2 = 1 … Slower x4 = -3).
    Private Sub fffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles fffToolStripMenuItem.Click, fffToolStripMenuItem3.Click
        ' Positive levels play faster, 0 resets and negative levels play slower; each fixed menu
        ' passes one level from 3 down to -3.
        SetPlaybackLevel(3)
    End Sub

    Private Sub ffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ffToolStripMenuItem.Click, ffToolStripMenuItem4.Click
        SetPlaybackLevel(2)
    End Sub

    Private Sub fToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles fToolStripMenuItem.Click, fToolStripMenuItem5.Click
        SetPlaybackLevel(1)
    End Sub

    Private Sub resetToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles resetToolStripMenuItem2.Click, RToolStripMenuItem6.Click
        SetPlaybackLevel(0)
    End Sub

    Private Sub sToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles sToolStripMenuItem.Click, sToolStripMenuItem7.Click
        SetPlaybackLevel(-1)
    End Sub

    Private Sub ssToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ssToolStripMenuItem.Click, ssToolStripMenuItem8.Click
        SetPlaybackLevel(-2)
    End Sub

    Private Sub sssToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles sssToolStripMenuItem.Click, sssToolStripMenuItem9.Click
        SetPlaybackLevel(-3)
    End Sub

    Private Sub FasterCustomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FasterCustomToolStripMenuItem.Click, FCToolStripMenuItem2.Click
        Dim s As String = InputBox("Play faster by how many times (2 or more)?", "Faster Custom", "2")
        ' A factor of n times maps to level n - 1. For example, 2 gives 1 (the same as the single
        ' faster item), 4 gives 3, and 1 gives 0 (normal speed). Cancelled or non-numeric input
        ' changes nothing.
        If IsNumeric(s) AndAlso CInt(s) >= 1 Then SetPlaybackLevel(CInt(s) - 1)
    End Sub

    Private Sub SlowerCustomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SlowerCustomToolStripMenuItem.Click, SCToolStripMenuItem10.Click
        Dim s As String = InputBox("Play slower by how many times (2 or more)?", "Slower Custom", "2")
        ' Mirrors the faster case with level 1 - n. For example, 2 gives -1 and 4 gives -3, the
        ' same as the slowest fixed item.
        If IsNumeric(s) AndAlso CInt(s) >= 1 Then SetPlaybackLevel(1 - CInt(s))
    End Sub

    Private Sub PBMacroErr_Click(sender As Object, e As EventArgs) Handles PBMacroErr.Click
        ' Show followed by BringToFront reuses the default form instance, so an error report that
        ' is already open is raised rather than opened twice.
        PlaybackErrorReport.Show()
        PlaybackErrorReport.BringToFront()
    End Sub

#End Region

#Region "Screens"

    ''' <summary>
    ''' Opens the Settings window on the tab named by key (Settings.LoadAndTexts.vb reads strSelectedTabStartup).
    ''' </summary>
    Public Sub OpenSettingsTab(strKey As String)
        ' The key must be stored before the Settings window loads. It uses the lower-case tab
        ' names passed by the menu handlers below.
        strSelectedTabStartup = strKey
        ' A Settings window that is already open is closed first, so the following Show loads it
        ' again and it reads the new key instead of staying on its current tab.
        If Settings.Visible Then Settings.Close()
        ' The handle is made before Show: Mono raises Load while it makes a shown window's handle, so
        ' workers started by Load (the macro listing) would not see InvokeRequired and draw off-thread.
        Dim hSettings As IntPtr = Settings.Handle
        ' Shown modeless, so the main window stays usable while Settings is open.
        Settings.Show()
        Settings.BringToFront()
    End Sub

    Private Sub ProgramOptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProgramOptionsToolStripMenuItem.Click, ProgramOptionsToolStripMenuItem1.Click, OptionsToolStripMenuItem1.Click
        ' Each Settings menu route only picks a tab key; one key can be reached from several menu
        ' items.
        OpenSettingsTab("options")
    End Sub

    Private Sub RecordOptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecordOptionsToolStripMenuItem.Click, RecordOptionsToolStripMenuItem1.Click
        OpenSettingsTab("recordoptions")
    End Sub

    Private Sub HotkeysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HotkeysToolStripMenuItem.Click, HotkeysToolStripMenuItem1.Click, KeysToolStripMenuItem.Click
        OpenSettingsTab("hotkeys")
    End Sub

    Private Sub QuickLaunchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuickLaunchToolStripMenuItem.Click, QuickLaunchToolStripMenuItem1.Click
        OpenSettingsTab("quicklaunch")
    End Sub

    Private Sub MacroQueueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MacroQueueToolStripMenuItem.Click, MacroQueueToolStripMenuItem1.Click
        OpenSettingsTab("macroqueue")
    End Sub

    Private Sub UpdatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdatesToolStripMenuItem.Click, UpdatesToolStripMenuItem1.Click, PBUpdateStatus.Click
        OpenSettingsTab("updates")
    End Sub

    Private Sub LoadedSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadedSettingsToolStripMenuItem.Click, LoadedSettingsToolStripMenuItem1.Click
        OpenSettingsTab("loadedsettings")
    End Sub

    Private Sub UninstallToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UninstallToolStripMenuItem.Click, UninstallToolStripMenuItem1.Click
        OpenSettingsTab("uninstall")
    End Sub

    Private Sub MacroToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MacroToolStripMenuItem1.Click, MacroToolStripMenuItem2.Click, ScriptBuilderToolStripMenuItem.Click
        OpenSettingsTab("macro")
    End Sub

    Private Sub VariablesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VariablesToolStripMenuItem.Click, VariablesToolStripMenuItem1.Click
        OpenSettingsTab("variables")
    End Sub

    Private Sub SoundsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SoundsToolStripMenuItem.Click, SoundsToolStripMenuItem1.Click
        OpenSettingsTab("sounds")
    End Sub

    Private Sub EventLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EventLogToolStripMenuItem.Click
        OpenSettingsTab("eventlog")
    End Sub

    Private Sub RemoteConnectionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoteConnectionsToolStripMenuItem.Click
        OpenSettingsTab("remote")
    End Sub

    Private Sub ScreenRecordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScreenRecordToolStripMenuItem.Click
        OpenSettingsTab("screenrecord")
    End Sub

    Private Sub EventLogToolStrinpMenuItem_Click(sender As Object, e As EventArgs) Handles EventLogToolStrinpMenuItem.Click
        ' The tool windows here open modeless through their default instances. Show plus
        ' BringToFront raises a window that is already open instead of creating a second one.
        EventLog.Show()
        EventLog.BringToFront()
    End Sub

    Private Sub RemoteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoteToolStripMenuItem.Click
        RemoteDialog.Show()
        RemoteDialog.BringToFront()
    End Sub

    Private Sub hashtoolstripmenu_Click(sender As Object, e As EventArgs) Handles hashtoolstripmenu.Click
        FileHashDialog.Show()
        FileHashDialog.BringToFront()
    End Sub

    Private Sub ToolStripMenuItemMouseClicker_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemMouseClicker.Click
        DialogMouseClick.Show()
        DialogMouseClick.BringToFront()
    End Sub

    Private Sub ConsoleStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ConsoleStripMenuItem2.Click
        Terminal.Show()
        Terminal.BringToFront()
    End Sub

    Private Sub PluginsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginsToolStripMenuItem.Click
        plugins.Show()
        plugins.BringToFront()
    End Sub

    Private Sub ToolStripMenuItemVariables_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemVariables.Click
        variables.Show()
        variables.BringToFront()
    End Sub

    Private Sub CommandLineSwitchesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CommandLineSwitchesToolStripMenuItem.Click
        ' The flag is cleared before the help dialog opens modally; the main window waits until
        ' the dialog closes.
        boolArgHelp = False
        DialogHelp.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem1.Click
        MsgBox(Me.Text & vbNewLine & "Version " & My.Application.Info.Version.ToString & vbNewLine & My.Application.Info.Copyright, MsgBoxStyle.Information, "About")
    End Sub

    Private Sub OpenLink(strUrl As String)
        Try
            ' Process.Start with a web address hands it to the shell's default handler.
            Process.Start(strUrl)
        Catch ex As Exception
            ' A failure, such as no registered handler, is logged as a warning in the event list
            ' instead of surfacing as an unhandled error in a menu click.
            EventArrayAdd("2|evt|Could not open " & strUrl & ": " & ex.Message & "|evt|1", "war")
        End Try
    End Sub

    Private Sub MiiniMouseMacroProToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MiiniMouseMacroProToolStripMenuItem.Click
        OpenLink("https://www.cybetor.example/mini-mouse-macro-pro.html")
    End Sub

    Private Sub ConditionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConditionsToolStripMenuItem.Click
        OpenLink("https://www.cybetor.com/conditions.html")
    End Sub

    ''' <summary>
    ''' Seven help menu items share this handler and all open the same home page.
    ''' </summary>
    Private Sub MiniMouseMacroHomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MiniMouseMacroHomeToolStripMenuItem.Click, ForumToolStripMenuItem.Click, FAQToolStripMenuItem.Click, BugTrackToolStripMenuItem.Click, ContactToolStripMenuItem.Click, DonateToolStripMenuItem.Click, MembershipToolStripMenuItem.Click
        OpenLink("https://www.cybetor.com")
    End Sub

#End Region

#Region "Window"

    Private Sub chkOnTop_Click(sender As Object, e As EventArgs) Handles chkOnTop.Click
        ' Checked is read in Click, after the box has already toggled, so the window is made
        ' top-most exactly when the box shows ticked.
        boolIsOnTop = chkOnTop.Checked
        Dim lngRet As Long = SetTopMostWindow(Me.Handle, boolIsOnTop)
    End Sub

    Private Sub HideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideToolStripMenuItem.Click
        chkOnTop.Visible = False
        ' Only the check box is hidden; the current top-most state of the window is left as it is.
        boolOnTopCheckBoxRemoved = True
    End Sub

    Private Sub MinimiseToTrayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimiseToTrayToolStripMenuItem.Click
        ' Copies the menu tick into the global flag that Main_Resize tests.
        boolMinimizeToSystemTrayGlobal = MinimiseToTrayToolStripMenuItem.Checked
    End Sub

    ' 'Minimize to tray': a minimised window is restored, then hidden once it is active again (under X
    ' a window hidden while minimised stays in the task bar); the tray icon's Open brings it back.
    Private boolToTray As Boolean
    Private Sub Main_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Minimise, then restore, then activate, then hide. Setting WindowState here raises Resize
        ' again, but the state is then Normal, so the test fails and there is no loop.
        If boolMinimizeToSystemTrayGlobal = True And Me.WindowState = FormWindowState.Minimized Then
            boolToTray = True
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub Main_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If boolToTray = True Then
            ' The flag is cleared before Hide so that later activations, such as from the tray's
            ' Open, do not hide the window again.
            boolToTray = False
            Me.Hide()
        End If
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        ' The hidden window is shown first, restored if still minimised, and only then activated,
        ' so it comes forward as a normal window.
        Me.Show()
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click, ExitToolStripMenuItem.Click
        ' Close goes through the normal form closing path, the same as closing from the title bar.
        Me.Close()
    End Sub

    Public Sub ShrinkWindow()
        ' Only a window taller than its minimum is shrunk. For example, with height 400 and
        ' minimum 200, it saves 400 and sets 200. A second call at 200 does nothing, so the saved
        ' 400 is kept.
        If Me.Height > Me.MinimumSize.Height Then
            intHeightBeforeShrink = Me.Height
            Me.Height = Me.MinimumSize.Height
        End If
    End Sub

    Public Sub GrowWindow()
        ' It restores the saved height when that is taller than the window now. Otherwise it adds
        ' 100: with nothing saved (0), or after the user has resized the window taller. Example:
        ' 400 was saved and the height is 200, so it becomes 400; a second call, with 0 saved,
        ' gives 500.
        If intHeightBeforeShrink > Me.Height Then
            Me.Height = intHeightBeforeShrink
        Else
            Me.Height += 100
        End If
        intHeightBeforeShrink = 0
    End Sub

    Private Sub GB_UP_Click(sender As Object, e As EventArgs) Handles GB_UP.Click
        GrowWindow()
    End Sub

    Private Sub GB_Down_Click(sender As Object, e As EventArgs) Handles GB_Down.Click
        ShrinkWindow()
    End Sub

    Private Sub TimerMouseXY_Tick(sender As Object, e As EventArgs) Handles TimerMouseXY.Tick
        Dim p As Point = Cursor.Position
        ' The label is written only when the cursor has moved, so a still mouse causes no redraw
        ' on each tick.
        If p = pntLastMouseXY Then Exit Sub
        pntLastMouseXY = p
        ' intMouseX and intMouseY are shared with other code, which reads the latest cursor
        ' position from them.
        intMouseX = p.X
        intMouseY = p.Y
        lblMouseXY.Text = p.ToString
    End Sub

    ''' <summary>
    ''' While a macro plays: the condition status text, the download started by DOWNLOAD FROM URI
    ''' ("dest::uri[::name][::WAIT]") and its progress, and the elapsed time (%TIME_MACRO%).
    ''' </summary>
    Private Sub TimerConditionalDisplay_Tick(sender As Object, e As EventArgs) Handles TimerConditionalDisplay.Tick
        If boolConditionalStartDownload Then
            ' The request flag is cleared before the download starts, so each request starts
            ' exactly one download even though the timer keeps ticking.
            boolConditionalStartDownload = False
            Dim p() As String = Split(strConditionalDisplay, "::")
            If p.Length >= 2 Then
                Dim strName As String = ""
                ' With "dest::uri::report.txt" the name is "report.txt". With "dest::uri::WAIT" or
                ' "NO_WAIT" (any letter case), or with only two parts, the name stays empty. With
                ' fewer than two parts nothing starts.
                If p.Length >= 3 AndAlso p(2).ToUpper <> "WAIT" AndAlso p(2).ToUpper <> "NO_WAIT" Then strName = p(2)
                ' The address is passed first and the destination second, the reverse of their
                ' order in the text.
                DownLoadFileInBackground2(p(1), p(0), strName)
            End If
        End If
        lblConditionProgress.Text = strConditionalDisplay
        ' The value is clamped to 0 to 100, the default ProgressBar range, because setting Value
        ' outside Minimum to Maximum throws.
        If boolConditionalDownloadingNow Then PBStatusClicks.Value = Math.Max(0, Math.Min(100, intConditionDownloadProgress))
        ' A TimeSpan custom format needs its separators escaped. For example, 65.25 seconds since
        ' dtPlayStart is shown as 00:01:05.250.
        lblClickTime.Text = (Now - dtPlayStart).ToString("hh\:mm\:ss\.fff")
    End Sub

    ''' <summary>
    ''' "Click to skip the condition": a waiting condition (CONTINUE) is taken as met.
    ''' </summary>
    Private Sub lblConditionProgress_Click(sender As Object, e As EventArgs) Handles lblConditionProgress.Click
        ' The flag is set only while BWRun is busy, so a click when nothing is playing changes
        ' nothing and logs nothing.
        If BWRun.IsBusy Then
            boolConditionTrue = True
            EventArrayAdd("1|evt|Condition skipped by the user|evt|1", "info")
        End If
    End Sub

#End Region

#Region "Updates"

    Private Sub BWCheckforUpdateStartup_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWCheckforUpdateStartup.DoWork
        ' The result is preset to False, so every early exit reports that no update is available.
        e.Result = False
        If boolDisableUpdateCheck Then Exit Sub
        ' Checks run in order: the option is tested first, then the address is tested with
        ' UpdateCheck, and only then is the text fetched. Exceptions from this worker arrive as
        ' e.Error in the completed handler.
        If UpdateCheck(strUpdateUri) = False Then Exit Sub
        Dim strInfo As String = NextUpdateInfo(strUpdateUri)
        ' Carriage returns are removed so that CRLF and LF text both give a clean first line; "
        ' 2.1.0\r\nNotes" gives "2.1.0". Split always returns at least one element, so index 0
        ' exists even for blank text, which then fails TryParse.
        Dim strFirst As String = strInfo.Trim.Replace(vbCr, "").Split(CChar(vbLf))(0).Trim
        Dim v As Version = Nothing
        If Version.TryParse(strFirst, v) Then
            e.Result = v > My.Application.Info.Version
            EventArrayAdd("1|evt|Update check - newest version " & v.ToString & ", this version " & My.Application.Info.Version.ToString & "|evt|1", "info")
        Else
            EventArrayAdd("2|evt|Update check - no version found at " & strUpdateUri & "|evt|1", "war")
        End If
    End Sub

    Private Sub BWCheckforUpdateStartup_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BWCheckforUpdateStartup.RunWorkerCompleted
        ' An error, a missing result or False ends here silently. Only a newer version goes on to
        ' fetch the full text and show the icon.
        If e.Error IsNot Nothing OrElse e.Result Is Nothing OrElse CBool(e.Result) = False Then Exit Sub
        EventArrayAdd("1|evt|Update available|evt|1", "info")
        ' The text is fetched again on a second worker for DialogUpdate. The IsBusy test avoids
        ' starting a worker that is already running.
        If Not BWUpdateInfo.IsBusy Then BWUpdateInfo.RunWorkerAsync()
        If Not boolDisableUpdateNotification Then PBNotification.Visible = True
    End Sub

    Private Sub BWUpdateInfo_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWUpdateInfo.DoWork
        strUpdateInfoText = NextUpdateInfo(strUpdateUri)
    End Sub

    Private Sub TimerUpdateIcon_Tick(sender As Object, e As EventArgs) Handles TimerUpdateIcon.Tick
        ' The timer stops itself once neither update worker is busy, so it only animates while a
        ' check is in progress.
        If Not (BWCheckforUpdateStartup.IsBusy Or BWUpdateInfo.IsBusy) Then
            TimerUpdateIcon.Stop()
            Exit Sub
        End If
        intUpdateIconTick += 1
        ' Every eighth tick turns the icon a quarter turn. RotateFlip changes the bitmap itself,
        ' so four turns bring it back to the start. Errors from the image are ignored.
        If intUpdateIconTick Mod 8 = 0 AndAlso PBUpdateStatus.BackgroundImage IsNot Nothing Then
            Try
                PBUpdateStatus.BackgroundImage.RotateFlip(RotateFlipType.Rotate90FlipNone)
                PBUpdateStatus.Invalidate()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub PBNotification_Click(sender As Object, e As EventArgs) Handles PBNotification.Click
        ' The text is copied when the icon is clicked; if BWUpdateInfo has not finished yet, the
        ' dialog shows whatever the field holds at that moment.
        DialogUpdate.rtxtUpdateText.Text = strUpdateInfoText
        ' Choosing OK opens the update address. The icon is removed after the dialog closes,
        ' whichever button was chosen.
        If DialogUpdate.ShowDialog() = DialogResult.OK Then OpenLink(strUpdateUri)
        If Not BWRemoveUpdateNotification.IsBusy Then BWRemoveUpdateNotification.RunWorkerAsync()
    End Sub

    Private Sub BWRemoveUpdateNotification_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWRemoveUpdateNotification.DoWork
        ' Let the dialog close before the icon goes.
        Threading.Thread.Sleep(500)
    End Sub

    Private Sub BWRemoveUpdateNotification_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BWRemoveUpdateNotification.RunWorkerCompleted
        ' RunWorkerCompleted is raised on the thread that started the worker, here the UI thread,
        ' so the picture box is changed from the thread that owns it.
        PBNotification.Visible = False
    End Sub

#End Region

End Class
