Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents TimerMouseXY As System.Windows.Forms.Timer
    Friend WithEvents lstClick_Left As ListBox
    Friend WithEvents BWRun As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerStartLeftClick As System.Windows.Forms.Timer
    Friend WithEvents BWCheckforUpdateStartup As System.ComponentModel.BackgroundWorker
    Friend WithEvents StatusStrip_MainBottom As StatusStrip
    Friend WithEvents lblClickTime As ToolStripStatusLabel
    Friend WithEvents MenuStrip_MainTOP As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkLoopMacro As CheckBox
    Friend WithEvents AboutToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents FAQToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContactToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CybetorHomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MiniMouseMacroHomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BWSensitive_LESS_MORE As System.ComponentModel.BackgroundWorker
    Friend WithEvents CMS_lstClick_Left As ContextMenuStrip
    Friend WithEvents RemoveEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RunEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblMouseXY As ToolStripStatusLabel
    Friend WithEvents CybetorFacebookToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CybetorTwitterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CybetorYoutubeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PBStopPlay As PictureBox
    Friend WithEvents PBPlay As PictureBox
    Friend WithEvents PBPause As PictureBox
    Friend WithEvents ToolTipMain As ToolTip
    Friend WithEvents TimerISRecording As Timer
    Friend WithEvents PBUpdateStatus As PictureBox
    Friend WithEvents TimerUpdateIcon As Timer
    Friend WithEvents PBSave As PictureBox
    Friend WithEvents PBLoad As PictureBox
    Friend WithEvents SaveFileDialogMacro As SaveFileDialog
    Friend WithEvents OpenFileDialogMacro As OpenFileDialog
    Friend WithEvents MacroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecordMacroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopRecordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayMacroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PauseMacroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopMacroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveMacroToolStripMenuItem As ToolStripMenuItem
End Class
