Partial Class Settings
    Inherits System.Windows.Forms.Form

    Friend WithEvents rtxtRecordOptions As RichTextBox
    Friend WithEvents PanelRecordOptionCheckboxes As Panel
    Friend WithEvents GBRecordtoFile As GroupBox
    Friend WithEvents lblRecordtoFile As Label
    Friend WithEvents chkAppend As CheckBox
    Friend WithEvents chkRecordtoFile As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents chkControlMouseCapture As CheckBox
    Friend WithEvents lblMouseCaptureRatio As Label
    Friend WithEvents TrackBarMouseCaptureRatio As TrackBar
    Friend WithEvents GBRecordOptions As GroupBox
    Friend WithEvents FlowLayoutPanel6 As FlowLayoutPanel
    Friend WithEvents chkDisableMouseCapture As CheckBox
    Friend WithEvents chkDisableDragAndDrop As CheckBox
    Friend WithEvents chkDisableKeyCapture As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lblLClickTrackSensitivity As Label
    Friend WithEvents TrackbarLClickSensitivity As TrackBar
    Friend WithEvents chkDisableKeyDuplicates As CheckBox
    Friend WithEvents GBRecordDelim As GroupBox
    Friend WithEvents lblOptionsDelOther As Label
    Friend WithEvents radOptionDelPipe As RadioButton
    Friend WithEvents radOptionDelComma As RadioButton
    Friend WithEvents radOptionDelOther As RadioButton
    Friend WithEvents GBOptionsMultiKey As GroupBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents radOptionsMultikeyOn As RadioButton
    Friend WithEvents radOptionsMultikeyOff As RadioButton
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents chkOptionsCapShift As CheckBox
    Friend WithEvents chkOptionsCapLShift As CheckBox
    Friend WithEvents chkOptionsCapRShift As CheckBox
    Friend WithEvents FlowLayoutPanel3 As FlowLayoutPanel
    Friend WithEvents chkOptionsCapCtrl As CheckBox
    Friend WithEvents chkOptionsCapLCtrl As CheckBox
    Friend WithEvents chkOptionsCapRCtrl As CheckBox
    Friend WithEvents FlowLayoutPanel4 As FlowLayoutPanel
    Friend WithEvents chkOptionsCapAlt As CheckBox
    Friend WithEvents chkOptionsCapLAlt As CheckBox
End Class
