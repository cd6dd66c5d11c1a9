Partial Class Settings
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnQueueExport As Button
    Friend WithEvents btnQueueImport As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents lblI As Label
    Friend WithEvents cmbHKPlayBackDown As ComboBox
    Friend WithEvents lblPlayBackDown_Keys As Label
    Friend WithEvents chkHotPlayBackDown As CheckBox
    Friend WithEvents picPlayBackDown As PictureBox
    Friend WithEvents cmbHKPlayBackUp As ComboBox
    Friend WithEvents lblPlayBackUp_Keys As Label
    Friend WithEvents chkHotPlayBackUp As CheckBox
    Friend WithEvents picPlayBackUp As PictureBox
    Friend WithEvents lblFile As Label
    Friend WithEvents lblMouseX As Label
    Friend WithEvents lblMouseY As Label
    Friend WithEvents chkAutoRelistOnPlay As CheckBox
    Friend WithEvents btnQLExport As Button
    Friend WithEvents btnQLImport As Button
    Friend WithEvents lblOptions_TextFontColor As Label
    Friend WithEvents picFontColor As PictureBox
    Friend WithEvents UndoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblEditFind As Label
    Friend WithEvents txtOptionsMacroFind As TextBox
    Friend WithEvents PanelMacroEditBottom As Panel
    Friend WithEvents lblEditStats As Label
    Friend WithEvents FindCtrlFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CMSEditFind As ContextMenuStrip
    Friend WithEvents ShowHideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblEditFindNext As Label
    Friend WithEvents PanelMEBRight As Panel
    Friend WithEvents FLPMacroEditBottomRight As FlowLayoutPanel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents ReplaceCtrlHToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PanelMEBLeft As Panel
    Friend WithEvents FLPLeft As FlowLayoutPanel
    Friend WithEvents PanelLeftTopSeperator As Panel
    Friend WithEvents lblReplace As Label
    Friend WithEvents txtOptionsMacroEditReplace As TextBox
    Friend WithEvents ToolStripMETop As ToolStrip
    Friend WithEvents MESave As ToolStripButton
    Friend WithEvents MELoad As ToolStripButton

End Class
