Partial Class Settings
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label2 As Label
    Friend WithEvents cmbSuccess As System.Windows.Forms.ComboBox
    Friend WithEvents lblPlayback As System.Windows.Forms.Label
    Friend WithEvents GBSoundOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnableSoundNotificationforEveryPlaybackError As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableSoundNotificationOnPlaybackError As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableSoundNotificationAfterPlayback As System.Windows.Forms.CheckBox
    Friend WithEvents TBVariables As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rtxtOptionsVariables As System.Windows.Forms.RichTextBox
    Friend WithEvents picRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents PanelVars As System.Windows.Forms.Panel
    Friend WithEvents GBVariableOption As System.Windows.Forms.GroupBox
    Friend WithEvents chkClearVariablesonPlayback As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableVariableSaves As System.Windows.Forms.CheckBox
    Friend WithEvents GBVariables As System.Windows.Forms.GroupBox
    Friend WithEvents lblClipboard As Label
    Friend WithEvents lblTime As Label
    Friend WithEvents lblDate As Label
    Friend WithEvents lblRandom As Label
    Friend WithEvents lblInteger4 As Label
    Friend WithEvents lblInteger3 As Label
    Friend WithEvents lblInteger2 As Label
    Friend WithEvents lblInteger1 As Label
    Friend WithEvents lblInteger As Label
    Friend WithEvents txtInteger As TextBox
    Friend WithEvents txtInteger1 As TextBox
    Friend WithEvents txtInteger4 As TextBox
    Friend WithEvents txtInteger3 As TextBox
    Friend WithEvents txtInteger2 As TextBox
    Friend WithEvents lblString4 As Label
    Friend WithEvents lblString3 As Label
    Friend WithEvents lblString2 As Label
    Friend WithEvents lblString1 As Label
    Friend WithEvents lblString As Label
    Friend WithEvents txtString As TextBox
    Friend WithEvents txtString1 As TextBox
    Friend WithEvents txtString4 As TextBox
    Friend WithEvents txtString3 As TextBox
    Friend WithEvents txtString2 As TextBox
    Friend WithEvents TBMacro As TabPage
End Class
