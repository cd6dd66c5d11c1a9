Partial Class Settings
    Inherits System.Windows.Forms.Form

    Friend WithEvents rtxtOptionsMacro As System.Windows.Forms.RichTextBox
    Friend WithEvents chkAutoRefresh_tabmacro As System.Windows.Forms.CheckBox
    Friend WithEvents TBLoadedSettings As System.Windows.Forms.TabPage
    Friend WithEvents rtxtSettingsRegIniDsiplay As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelLoadedSettingsTOP As System.Windows.Forms.Panel
    Friend WithEvents RadActiveSettings As System.Windows.Forms.RadioButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents RadRegistryOutput As System.Windows.Forms.RadioButton
    Friend WithEvents RadIniOutput As System.Windows.Forms.RadioButton
    Friend WithEvents radMemOutput As System.Windows.Forms.RadioButton
    Friend WithEvents TBUpdates As System.Windows.Forms.TabPage
    Friend WithEvents rtxtOptionsUpdateInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents GBOptionsUpdatesUpdateSettingsRight As System.Windows.Forms.GroupBox
    Friend WithEvents lblCheckingUpdate As System.Windows.Forms.Label
    Friend WithEvents lblIsCurrentVersion As System.Windows.Forms.Label
    Friend WithEvents btnOptionsCheckforUpdate As System.Windows.Forms.Button
    Friend WithEvents chkDisableUpdateNotification As System.Windows.Forms.CheckBox
    Friend WithEvents PBOptionsCheckforUpdate As System.Windows.Forms.ProgressBar
    Friend WithEvents chkDisableUpdateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents lblUpdatesVersionNumber As System.Windows.Forms.Label
    Friend WithEvents TBMarcoQueue As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewMacroQueue As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelMacroQueue As System.Windows.Forms.Panel
    Friend WithEvents GBMacroQueue_MQ_Startup As System.Windows.Forms.GroupBox
    Friend WithEvents radMQ_StartupON As System.Windows.Forms.RadioButton
    Friend WithEvents radMQ_StartupOFF As System.Windows.Forms.RadioButton
    Friend WithEvents GBMacroQueue_MQ_Loop As System.Windows.Forms.GroupBox
    Friend WithEvents numMQLoop As System.Windows.Forms.NumericUpDown
    Friend WithEvents radMQ_LoopON As System.Windows.Forms.RadioButton
    Friend WithEvents radMQ_LoopOFF As System.Windows.Forms.RadioButton
    Friend WithEvents GBMacroQueue_MQ_ON_OFF As System.Windows.Forms.GroupBox
    Friend WithEvents radMQ_ON As System.Windows.Forms.RadioButton
    Friend WithEvents RADMQ_Off As System.Windows.Forms.RadioButton
    Friend WithEvents btnOptionsMacroQueueInfo As System.Windows.Forms.Button
    Friend WithEvents btnMQSave As System.Windows.Forms.Button
    Friend WithEvents TBQuickLaunch As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewQuickLaunch As System.Windows.Forms.DataGridView
    Friend WithEvents PanelQuickLaunch As System.Windows.Forms.Panel
    Friend WithEvents lblQL_Row As System.Windows.Forms.Label
    Friend WithEvents btnOptionsQuickLaunchInfo As System.Windows.Forms.Button
    Friend WithEvents btnQLSave As System.Windows.Forms.Button

End Class
