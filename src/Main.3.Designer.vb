Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents LoadMacroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearMacroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PBStatusClicks As ToolStripProgressBar
    Friend WithEvents lblPerc As ToolStripStatusLabel
    Friend WithEvents AddEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddMacroEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkOnTop As CheckBox
    Friend WithEvents CMS_hide As ContextMenuStrip
    Friend WithEvents HideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkMouseMovementEnabledDisabled As CheckBox
    Friend WithEvents RecordMouseMovementsF7ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DonateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BWArgs As System.ComponentModel.BackgroundWorker
    Friend WithEvents NFI_Main As NotifyIcon
    Friend WithEvents CMS_NFI As ContextMenuStrip
    Friend WithEvents OpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MinimiseToTrayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CommandLineSwitchesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScriptBuilderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KeysToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PBNotification As PictureBox
    Friend WithEvents lblLoop As System.Windows.Forms.Label
    Friend WithEvents SortNumericToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BWMouseMove As System.ComponentModel.BackgroundWorker
    Friend WithEvents MiiniMouseMacroProToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BWLeftClickCaptureEvents As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWKeyCaptureEvents As System.ComponentModel.BackgroundWorker
    Friend WithEvents HotkeysToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuickLaunchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpdatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadedSettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UninstallToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProgramOptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecordOptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BWUpdateInfo As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWMMMcount As System.ComponentModel.BackgroundWorker
    Friend WithEvents MacroToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TimerRemoveUpdateNotification As Timer
    Friend WithEvents BWRemoveUpdateNotification As System.ComponentModel.BackgroundWorker
    Friend WithEvents PB_GrowShrink As ToolStripDropDownButton
    Friend WithEvents GB_UP As ToolStripMenuItem
End Class
