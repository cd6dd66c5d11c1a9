Partial Class Settings
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkOptionsCapRAlt As System.Windows.Forms.CheckBox
    Friend WithEvents TBSettings As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rtxtOptionsMain As System.Windows.Forms.RichTextBox
    Friend WithEvents GBOptionsProgramSettings As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chkOnTopEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents chkOnTopRemoved As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents chkOptionsAutoOnPlay As System.Windows.Forms.CheckBox
    Friend WithEvents chkOptionsAutoOnRecord As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableMousePlayback As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableTaskTrayIcon As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableTaskTrayBaloonNotification As System.Windows.Forms.CheckBox
    Friend WithEvents chkExitAfterMacroEnds As System.Windows.Forms.CheckBox
    Friend WithEvents chkRunAtStartup As System.Windows.Forms.CheckBox
    Friend WithEvents chkOptionsDisableAutoSave As System.Windows.Forms.CheckBox
    Friend WithEvents GBOptionsDispalyOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkHideMenu As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideTopPanel As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideBottomPanel As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideBottomBar As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaveSizeonExit As System.Windows.Forms.CheckBox
    Friend WithEvents GBOptionsFileAssociation As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanelProgramSettingsFileAss As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chkmmmacrofileassociation As System.Windows.Forms.CheckBox
    Friend WithEvents radFileAss_Open As System.Windows.Forms.RadioButton
    Friend WithEvents radFileAss_Run As System.Windows.Forms.RadioButton
    Friend WithEvents GBOptionsSaveLoad As System.Windows.Forms.GroupBox
    Friend WithEvents btnOptionsSavetoFile As System.Windows.Forms.Button
    Friend WithEvents btnOptionsRestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents btnOptionsLoadfromFile As System.Windows.Forms.Button
    Friend WithEvents btnSettingsSave As Button
    Friend WithEvents TabOptions As TabControl
    Friend WithEvents lblReturn As Label
End Class
