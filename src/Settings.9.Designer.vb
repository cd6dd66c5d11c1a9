Partial Class Settings
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBHotkeys As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rtxtOptionsHotkeys As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelHotkeys As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbHkStopPlay As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopPlayMacro_Keys As System.Windows.Forms.Label
    Friend WithEvents chkHotStopPlayMacro As System.Windows.Forms.CheckBox
    Friend WithEvents picStopPlay As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHkPlay As System.Windows.Forms.ComboBox
    Friend WithEvents lblPlayMacro_Keys As System.Windows.Forms.Label
    Friend WithEvents lblRecordMacro_Keys As System.Windows.Forms.Label
    Friend WithEvents lblClearMacro_Keys As System.Windows.Forms.Label
    Friend WithEvents lblMouseCapture_Keys As System.Windows.Forms.Label
    Friend WithEvents lblStopMacro_Keys As System.Windows.Forms.Label
    Friend WithEvents chkHotPlayMacro As System.Windows.Forms.CheckBox
    Friend WithEvents lblPauseMacro_Keys As System.Windows.Forms.Label
    Friend WithEvents cmbHkPause As System.Windows.Forms.ComboBox
    Friend WithEvents picMouseMovements As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHkClear As System.Windows.Forms.ComboBox
    Friend WithEvents picPause As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHkStop As System.Windows.Forms.ComboBox
    Friend WithEvents chkHotMouseCapture As System.Windows.Forms.CheckBox
    Friend WithEvents cmbHkRecord As System.Windows.Forms.ComboBox
    Friend WithEvents chkHotRecordMacro As System.Windows.Forms.CheckBox
    Friend WithEvents cmbHKMouse As System.Windows.Forms.ComboBox
    Friend WithEvents picClear As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay As System.Windows.Forms.PictureBox
    Friend WithEvents chkHotStopMacro As System.Windows.Forms.CheckBox
    Friend WithEvents picRecordMacro As System.Windows.Forms.PictureBox
    Friend WithEvents chkHotClearMacro As System.Windows.Forms.CheckBox
    Friend WithEvents picStop As System.Windows.Forms.PictureBox
    Friend WithEvents chkHotPauseMacro As System.Windows.Forms.CheckBox
    Friend WithEvents TBRecordOptions As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
End Class
