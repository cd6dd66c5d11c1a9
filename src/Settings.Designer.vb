Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.CMSOptionsMacroRClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RelistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindCtrlFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplaceCtrlHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageListTabs = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerActiveSystemSettings = New System.Windows.Forms.Timer(Me.components)
        Me.FBDStartupPath = New System.Windows.Forms.FolderBrowserDialog()
        Me.BWUpdateCheck = New System.ComponentModel.BackgroundWorker()
        Me.TimerUpdateCheck = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCheckforUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipOptions = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAutoRefresh_tabmacro = New System.Windows.Forms.CheckBox()
        Me.RADMQ_Off = New System.Windows.Forms.RadioButton()
        Me.radMQ_ON = New System.Windows.Forms.RadioButton()
        Me.radMQ_LoopOFF = New System.Windows.Forms.RadioButton()
        Me.radMQ_LoopON = New System.Windows.Forms.RadioButton()
        Me.radMQ_StartupOFF = New System.Windows.Forms.RadioButton()
        Me.radMQ_StartupON = New System.Windows.Forms.RadioButton()
        Me.lblReturn = New System.Windows.Forms.Label()
        Me.lblOptions_TextFontColor = New System.Windows.Forms.Label()
        Me.lblEditFind = New System.Windows.Forms.Label()
        Me.lblReplace = New System.Windows.Forms.Label()
        Me.btnOptionsRestoreDefaults = New System.Windows.Forms.Button()
        Me.btnOptionsSavetoFile = New System.Windows.Forms.Button()
        Me.btnOptionsLoadfromFile = New System.Windows.Forms.Button()
        Me.btnSettingsSave = New System.Windows.Forms.Button()
        Me.picFontColor = New System.Windows.Forms.PictureBox()
        Me.btnQLExport = New System.Windows.Forms.Button()
        Me.btnQLImport = New System.Windows.Forms.Button()
        Me.btnQLSave = New System.Windows.Forms.Button()
        Me.btnQueueExport = New System.Windows.Forms.Button()
        Me.btnQueueImport = New System.Windows.Forms.Button()
        Me.btnMQSave = New System.Windows.Forms.Button()
        Me.picRefresh = New System.Windows.Forms.PictureBox()
        Me.PBEnablewithprogramload = New System.Windows.Forms.PictureBox()
        Me.PBRemoteEnableDisable = New System.Windows.Forms.PictureBox()
        Me.PBEnablereceivingwithprogramload = New System.Windows.Forms.PictureBox()
        Me.PBipport = New System.Windows.Forms.PictureBox()
        Me.PBenablesendingwithprogramload = New System.Windows.Forms.PictureBox()
        Me.PBenablesendingfromthismmm = New System.Windows.Forms.PictureBox()
        Me.PBRemoteConnections = New System.Windows.Forms.PictureBox()
        Me.PBRemoteHelp = New System.Windows.Forms.PictureBox()
        Me.PBConnectionListEnable = New System.Windows.Forms.PictureBox()
        Me.picEventLogOpenLogFile = New System.Windows.Forms.PictureBox()
        Me.picToggleOnOff = New System.Windows.Forms.PictureBox()
        Me.PBEventLog_Record = New System.Windows.Forms.PictureBox()
        Me.PBEventLog_Macros = New System.Windows.Forms.PictureBox()
        Me.PBEventLog_error = New System.Windows.Forms.PictureBox()
        Me.PBEventLog_War = New System.Windows.Forms.PictureBox()
        Me.PBEventLog_Info = New System.Windows.Forms.PictureBox()
        Me.PBEventLog_All = New System.Windows.Forms.PictureBox()
        Me.PBVarShow = New System.Windows.Forms.PictureBox()
        Me.picOptionsBGColor = New System.Windows.Forms.PictureBox()
        Me.lblOptions_BackgroundColor = New System.Windows.Forms.Label()
        Me.lblI = New System.Windows.Forms.Label()
        Me.OpenFileDialogMacro = New System.Windows.Forms.OpenFileDialog()
        Me.BWMacro = New System.ComponentModel.BackgroundWorker()
        Me.FDOptionsMacro = New System.Windows.Forms.FontDialog()
        Me.TimerAutoRefreshMacro = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialogSounds = New System.Windows.Forms.OpenFileDialog()
        Me.SFDRecordtoFile = New System.Windows.Forms.SaveFileDialog()
        Me.TBUninstall = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtxtOptionsUninstallinfo = New System.Windows.Forms.RichTextBox()
        Me.GBUninstallOptions = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkDeleteRegOnExit = New System.Windows.Forms.CheckBox()
        Me.chkNeverWritetoRegistry = New System.Windows.Forms.CheckBox()
        Me.chkNeverWritetoINI = New System.Windows.Forms.CheckBox()
        Me.chkDeleteINIonExit = New System.Windows.Forms.CheckBox()
        Me.BGUninstall = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkUnReg = New System.Windows.Forms.CheckBox()
        Me.chkUnFilesFolders = New System.Windows.Forms.CheckBox()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.btnUn = New System.Windows.Forms.Button()
        Me.PanelUninstall = New System.Windows.Forms.Panel()
        Me.TBSounds = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtxtOptionsSounds = New System.Windows.Forms.RichTextBox()
        Me.PanelLeft = New System.Windows.Forms.Panel()
        Me.GBSoundFiles = New System.Windows.Forms.GroupBox()
        Me.lblEveryErrorCustom = New System.Windows.Forms.Label()
        Me.lblOnErrorCustom = New System.Windows.Forms.Label()
        Me.lblPlaybackCustom = New System.Windows.Forms.Label()
        Me.picError = New System.Windows.Forms.PictureBox()
        Me.picFail = New System.Windows.Forms.PictureBox()
        Me.picSuccess = New System.Windows.Forms.PictureBox()
        Me.cmbError = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbFail = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbSuccess = New System.Windows.Forms.ComboBox()
        Me.lblPlayback = New System.Windows.Forms.Label()
        Me.GBSoundOptions = New System.Windows.Forms.GroupBox()
        Me.chkEnableSoundNotificationforEveryPlaybackError = New System.Windows.Forms.CheckBox()
        Me.chkEnableSoundNotificationOnPlaybackError = New System.Windows.Forms.CheckBox()
        Me.chkEnableSoundNotificationAfterPlayback = New System.Windows.Forms.CheckBox()
        Me.TBVariables = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtxtOptionsVariables = New System.Windows.Forms.RichTextBox()
        Me.PanelVars = New System.Windows.Forms.Panel()
        Me.GBVariables_Constants_Bottom = New System.Windows.Forms.GroupBox()
        Me.FLPVariables_Bottom = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblRandom = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblClipboard = New System.Windows.Forms.Label()
        Me.lblMouseX = New System.Windows.Forms.Label()
        Me.lblMouseY = New System.Windows.Forms.Label()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.lblBoolean = New System.Windows.Forms.Label()
        Me.lblEnv = New System.Windows.Forms.Label()
        Me.lblLastLog = New System.Windows.Forms.Label()
        Me.lblHash = New System.Windows.Forms.Label()
        Me.lblRemote = New System.Windows.Forms.Label()
        Me.lblTimeMacro = New System.Windows.Forms.Label()
        Me.GBVariables = New System.Windows.Forms.GroupBox()
        Me.txtDecimal4 = New System.Windows.Forms.TextBox()
        Me.txtDecimal3 = New System.Windows.Forms.TextBox()
        Me.txtDecimal2 = New System.Windows.Forms.TextBox()
        Me.txtDecimal1 = New System.Windows.Forms.TextBox()
        Me.txtDecimal = New System.Windows.Forms.TextBox()
        Me.lblDecimal4 = New System.Windows.Forms.Label()
        Me.lblDecimal3 = New System.Windows.Forms.Label()
        Me.lblDecimal2 = New System.Windows.Forms.Label()
        Me.lblDecimal1 = New System.Windows.Forms.Label()
        Me.lblDecimal = New System.Windows.Forms.Label()
        Me.lblInteger4 = New System.Windows.Forms.Label()
        Me.lblInteger3 = New System.Windows.Forms.Label()
        Me.lblInteger2 = New System.Windows.Forms.Label()
        Me.lblInteger1 = New System.Windows.Forms.Label()
        Me.lblInteger = New System.Windows.Forms.Label()
        Me.txtInteger = New System.Windows.Forms.TextBox()
        Me.txtInteger1 = New System.Windows.Forms.TextBox()
        Me.txtInteger4 = New System.Windows.Forms.TextBox()
        Me.txtInteger3 = New System.Windows.Forms.TextBox()
        Me.txtInteger2 = New System.Windows.Forms.TextBox()
        Me.lblString4 = New System.Windows.Forms.Label()
        Me.lblString3 = New System.Windows.Forms.Label()
        Me.lblString2 = New System.Windows.Forms.Label()
        Me.lblString1 = New System.Windows.Forms.Label()
        Me.lblString = New System.Windows.Forms.Label()
        Me.txtString = New System.Windows.Forms.TextBox()
        Me.txtString1 = New System.Windows.Forms.TextBox()
        Me.txtString4 = New System.Windows.Forms.TextBox()
        Me.txtString3 = New System.Windows.Forms.TextBox()
        Me.txtString2 = New System.Windows.Forms.TextBox()
        Me.GBVariableOption = New System.Windows.Forms.GroupBox()
        Me.chkClearVariablesonPlayback = New System.Windows.Forms.CheckBox()
        Me.chkEnableVariableSaves = New System.Windows.Forms.CheckBox()
        Me.TBMacro = New System.Windows.Forms.TabPage()
        Me.rtxtOptionsMacro = New System.Windows.Forms.RichTextBox()
        Me.PanelMacroEditBottom = New System.Windows.Forms.Panel()
        Me.CMSEditFind = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowHideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelMEBRight = New System.Windows.Forms.Panel()
        Me.FLPMacroEditBottomRight = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblEditStats = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PanelMEBLeft = New System.Windows.Forms.Panel()
        Me.FLPLeft = New System.Windows.Forms.FlowLayoutPanel()
        Me.txtOptionsMacroFind = New System.Windows.Forms.TextBox()
        Me.txtOptionsMacroEditReplace = New System.Windows.Forms.TextBox()
        Me.lblEditFindNext = New System.Windows.Forms.Label()
        Me.lblReplaceAll = New System.Windows.Forms.Label()
        Me.PanelLeftTopSeperator = New System.Windows.Forms.Panel()
        Me.ToolStripMETop = New System.Windows.Forms.ToolStrip()
        Me.MESave = New System.Windows.Forms.ToolStripButton()
        Me.MELoad = New System.Windows.Forms.ToolStripButton()
        Me.MERefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MEFont = New System.Windows.Forms.ToolStripButton()
        Me.MEBackground = New System.Windows.Forms.ToolStripButton()
        Me.MEFind = New System.Windows.Forms.ToolStripButton()
        Me.MEReplace = New System.Windows.Forms.ToolStripButton()
        Me.MEUndo = New System.Windows.Forms.ToolStripButton()
        Me.MERedo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MERelist = New System.Windows.Forms.ToolStripButton()
        Me.MEHelp = New System.Windows.Forms.ToolStripButton()
        Me.PBOptionsMacro = New System.Windows.Forms.ToolStripProgressBar()
        Me.TBLoadedSettings = New System.Windows.Forms.TabPage()
        Me.rtxtSettingsRegIniDsiplay = New System.Windows.Forms.RichTextBox()
        Me.PanelLoadedSettingsTOP = New System.Windows.Forms.Panel()
        Me.RadActiveSettings = New System.Windows.Forms.RadioButton()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.RadRegistryOutput = New System.Windows.Forms.RadioButton()
        Me.RadIniOutput = New System.Windows.Forms.RadioButton()
        Me.radMemOutput = New System.Windows.Forms.RadioButton()
        Me.TBUpdates = New System.Windows.Forms.TabPage()
        Me.rtxtOptionsUpdateInfo = New System.Windows.Forms.RichTextBox()
        Me.GBOptionsUpdatesUpdateSettingsRight = New System.Windows.Forms.GroupBox()
        Me.lblCheckingUpdate = New System.Windows.Forms.Label()
        Me.lblIsCurrentVersion = New System.Windows.Forms.Label()
        Me.btnOptionsCheckforUpdate = New System.Windows.Forms.Button()
        Me.chkDisableUpdateNotification = New System.Windows.Forms.CheckBox()
        Me.PBOptionsCheckforUpdate = New System.Windows.Forms.ProgressBar()
        Me.chkDisableUpdateCheck = New System.Windows.Forms.CheckBox()
        Me.lblUpdatesVersionNumber = New System.Windows.Forms.Label()
        Me.TBMarcoQueue = New System.Windows.Forms.TabPage()
        Me.DataGridViewMacroQueue = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMSQueue = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SaveSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelMacroQueue = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GBMacroQueue_MQ_Startup = New System.Windows.Forms.GroupBox()
        Me.GBMacroQueue_MQ_Loop = New System.Windows.Forms.GroupBox()
        Me.numMQLoop = New System.Windows.Forms.NumericUpDown()
        Me.GBMacroQueue_MQ_ON_OFF = New System.Windows.Forms.GroupBox()
        Me.btnOptionsMacroQueueInfo = New System.Windows.Forms.Button()
        Me.TBQuickLaunch = New System.Windows.Forms.TabPage()
        Me.DataGridViewQuickLaunch = New System.Windows.Forms.DataGridView()
        Me.ColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnOn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FileLoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.paramsM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.columeend = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.COLUMLOOp = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Columnloopcound = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDelay = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnDelayCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnHKModifier = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnHotkey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelQuickLaunch = New System.Windows.Forms.Panel()
        Me.lblQL_Row = New System.Windows.Forms.Label()
        Me.btnOptionsQuickLaunchInfo = New System.Windows.Forms.Button()
        Me.TBHotkeys = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtxtOptionsHotkeys = New System.Windows.Forms.RichTextBox()
        Me.PanelHotkeys = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbHKPlayBackDown = New System.Windows.Forms.ComboBox()
        Me.lblPlayBackDown_Keys = New System.Windows.Forms.Label()
        Me.chkHotPlayBackDown = New System.Windows.Forms.CheckBox()
        Me.picPlayBackDown = New System.Windows.Forms.PictureBox()
        Me.cmbHKPlayBackUp = New System.Windows.Forms.ComboBox()
        Me.lblPlayBackUp_Keys = New System.Windows.Forms.Label()
        Me.chkHotPlayBackUp = New System.Windows.Forms.CheckBox()
        Me.picPlayBackUp = New System.Windows.Forms.PictureBox()
        Me.cmbHkMasterKill = New System.Windows.Forms.ComboBox()
        Me.lblMasterKill_Keys = New System.Windows.Forms.Label()
        Me.chkHotMasterKill = New System.Windows.Forms.CheckBox()
        Me.picMasterKill = New System.Windows.Forms.PictureBox()
        Me.cmbHkStopPlay = New System.Windows.Forms.ComboBox()
        Me.lblStopPlayMacro_Keys = New System.Windows.Forms.Label()
        Me.chkHotStopPlayMacro = New System.Windows.Forms.CheckBox()
        Me.picStopPlay = New System.Windows.Forms.PictureBox()
        Me.cmbHkPlay = New System.Windows.Forms.ComboBox()
        Me.lblPlayMacro_Keys = New System.Windows.Forms.Label()
        Me.lblRecordMacro_Keys = New System.Windows.Forms.Label()
        Me.lblClearMacro_Keys = New System.Windows.Forms.Label()
        Me.lblMouseCapture_Keys = New System.Windows.Forms.Label()
        Me.lblStopMacro_Keys = New System.Windows.Forms.Label()
        Me.chkHotPlayMacro = New System.Windows.Forms.CheckBox()
        Me.lblPauseMacro_Keys = New System.Windows.Forms.Label()
        Me.cmbHkPause = New System.Windows.Forms.ComboBox()
        Me.picMouseMovements = New System.Windows.Forms.PictureBox()
        Me.cmbHkClear = New System.Windows.Forms.ComboBox()
        Me.picPause = New System.Windows.Forms.PictureBox()
        Me.cmbHkStop = New System.Windows.Forms.ComboBox()
        Me.chkHotMouseCapture = New System.Windows.Forms.CheckBox()
        Me.cmbHkRecord = New System.Windows.Forms.ComboBox()
        Me.chkHotRecordMacro = New System.Windows.Forms.CheckBox()
        Me.cmbHKMouse = New System.Windows.Forms.ComboBox()
        Me.picClear = New System.Windows.Forms.PictureBox()
        Me.picPlay = New System.Windows.Forms.PictureBox()
        Me.chkHotStopMacro = New System.Windows.Forms.CheckBox()
        Me.picRecordMacro = New System.Windows.Forms.PictureBox()
        Me.chkHotClearMacro = New System.Windows.Forms.CheckBox()
        Me.picStop = New System.Windows.Forms.PictureBox()
        Me.chkHotPauseMacro = New System.Windows.Forms.CheckBox()
        Me.TBRecordOptions = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtxtRecordOptions = New System.Windows.Forms.RichTextBox()
        Me.PanelRecordOptionCheckboxes = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkEnableKeyDownCapture = New System.Windows.Forms.CheckBox()
        Me.lblLClickTrackSensitivity = New System.Windows.Forms.Label()
        Me.TrackbarLClickSensitivity = New System.Windows.Forms.TrackBar()
        Me.chkDisableKeyDuplicates = New System.Windows.Forms.CheckBox()
        Me.GBRecordtoFile = New System.Windows.Forms.GroupBox()
        Me.lblRecordtoFile = New System.Windows.Forms.Label()
        Me.chkAppend = New System.Windows.Forms.CheckBox()
        Me.chkRecordtoFile = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkControlMouseCapture = New System.Windows.Forms.CheckBox()
        Me.lblMouseCaptureRatio = New System.Windows.Forms.Label()
        Me.TrackBarMouseCaptureRatio = New System.Windows.Forms.TrackBar()
        Me.GBRecordOptions = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkDisableMouseCapture = New System.Windows.Forms.CheckBox()
        Me.chkDisableDragAndDrop = New System.Windows.Forms.CheckBox()
        Me.chkDisableKeyCapture = New System.Windows.Forms.CheckBox()
        Me.GBRecordDelim = New System.Windows.Forms.GroupBox()
        Me.lblOptionsDelOther = New System.Windows.Forms.Label()
        Me.radOptionDelPipe = New System.Windows.Forms.RadioButton()
        Me.radOptionDelComma = New System.Windows.Forms.RadioButton()
        Me.radOptionDelOther = New System.Windows.Forms.RadioButton()
        Me.GBOptionsMultiKey = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.radOptionsMultikeyOn = New System.Windows.Forms.RadioButton()
        Me.radOptionsMultikeyOff = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkOptionsCapShift = New System.Windows.Forms.CheckBox()
        Me.chkOptionsCapLShift = New System.Windows.Forms.CheckBox()
        Me.chkOptionsCapRShift = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkOptionsCapCtrl = New System.Windows.Forms.CheckBox()
        Me.chkOptionsCapLCtrl = New System.Windows.Forms.CheckBox()
        Me.chkOptionsCapRCtrl = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkOptionsCapAlt = New System.Windows.Forms.CheckBox()
        Me.chkOptionsCapLAlt = New System.Windows.Forms.CheckBox()
        Me.chkOptionsCapRAlt = New System.Windows.Forms.CheckBox()
        Me.TBSettings = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtxtOptionsMain = New System.Windows.Forms.RichTextBox()
        Me.GBOptionsSaveLoad = New System.Windows.Forms.GroupBox()
        Me.GBOptionsProgramSettings = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkOnTopEnabled = New System.Windows.Forms.CheckBox()
        Me.chkOnTopRemoved = New System.Windows.Forms.CheckBox()
        Me.chkStartMinimized = New System.Windows.Forms.CheckBox()
        Me.chkOptionsDisableAutoSave = New System.Windows.Forms.CheckBox()
        Me.chkOptionsAutoOnPlay = New System.Windows.Forms.CheckBox()
        Me.chkOptionsAutoOnRecord = New System.Windows.Forms.CheckBox()
        Me.chkAutoRelistOnPlay = New System.Windows.Forms.CheckBox()
        Me.chkDisableMousePlayback = New System.Windows.Forms.CheckBox()
        Me.chkDisableTaskTrayIcon = New System.Windows.Forms.CheckBox()
        Me.chkDisableTaskTrayBaloonNotification = New System.Windows.Forms.CheckBox()
        Me.chkExitAfterMacroEnds = New System.Windows.Forms.CheckBox()
        Me.chkRunAtStartup = New System.Windows.Forms.CheckBox()
        Me.chkLoadLastSavedMacro = New System.Windows.Forms.CheckBox()
        Me.chkStopPlaybackOnError = New System.Windows.Forms.CheckBox()
        Me.chkDisableEventLogging = New System.Windows.Forms.CheckBox()
        Me.GBOptionsDispalyOptions = New System.Windows.Forms.GroupBox()
        Me.chkShowVersion = New System.Windows.Forms.CheckBox()
        Me.chkHideMenu = New System.Windows.Forms.CheckBox()
        Me.chkHideTopPanel = New System.Windows.Forms.CheckBox()
        Me.chkHideBottomPanel = New System.Windows.Forms.CheckBox()
        Me.chkHideBottomBar = New System.Windows.Forms.CheckBox()
        Me.chkSaveSizeonExit = New System.Windows.Forms.CheckBox()
        Me.GBOptionsFileAssociation = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelProgramSettingsFileAss = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkmmmacrofileassociation = New System.Windows.Forms.CheckBox()
        Me.radFileAss_Open = New System.Windows.Forms.RadioButton()
        Me.radFileAss_Run = New System.Windows.Forms.RadioButton()
        Me.TabOptions = New System.Windows.Forms.TabControl()
        Me.TBRemote = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtxtRemote = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FLPRemote = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblEnablewithprogramload = New System.Windows.Forms.Label()
        Me.lblRemoteEnableDisable = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lbEnablereceivingwithprogramload = New System.Windows.Forms.Label()
        Me.txtServerIP = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbipoort = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lbenablesendingwithprogramload = New System.Windows.Forms.Label()
        Me.lbenablesendingfromthismmm = New System.Windows.Forms.Label()
        Me.GBRemoteHelp = New System.Windows.Forms.GroupBox()
        Me.lblRemoteconnectioninfo = New System.Windows.Forms.Label()
        Me.GBRemote_ConnectionList = New System.Windows.Forms.GroupBox()
        Me.rtxtRemoteConnectionList = New System.Windows.Forms.RichTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblConnectionlistenable = New System.Windows.Forms.Label()
        Me.TBEventLog = New System.Windows.Forms.TabPage()
        Me.TLPEventLog = New System.Windows.Forms.TableLayoutPanel()
        Me.rtxtOptionsEventLog = New System.Windows.Forms.RichTextBox()
        Me.PanelEventLog = New System.Windows.Forms.Panel()
        Me.GBEventsEventLogOutputToFile = New System.Windows.Forms.GroupBox()
        Me.lblEventLogOpenLogFile = New System.Windows.Forms.Label()
        Me.chkEventLogWriteOutOverwrite = New System.Windows.Forms.CheckBox()
        Me.chkEventLogWriteOut = New System.Windows.Forms.CheckBox()
        Me.GBEventLog = New System.Windows.Forms.GroupBox()
        Me.GBEventsEventLogLimit = New System.Windows.Forms.GroupBox()
        Me.txtEvent_LogEntryLimit = New System.Windows.Forms.TextBox()
        Me.GBEventLogLimits = New System.Windows.Forms.GroupBox()
        Me.txtEventsRecording = New System.Windows.Forms.TextBox()
        Me.txtEventsMacro = New System.Windows.Forms.TextBox()
        Me.txtEventsErr = New System.Windows.Forms.TextBox()
        Me.txtEventsWar = New System.Windows.Forms.TextBox()
        Me.txtEventsInfo = New System.Windows.Forms.TextBox()
        Me.txtEventsAll = New System.Windows.Forms.TextBox()
        Me.TBScreenRecord = New System.Windows.Forms.TabPage()
        Me.GBScreenRecMainWindow = New System.Windows.Forms.GroupBox()
        Me.PBSRMain = New System.Windows.Forms.PictureBox()
        Me.GBScreenRecMainBottom = New System.Windows.Forms.GroupBox()
        Me.lblSRFramesSec = New System.Windows.Forms.Label()
        Me.txtSRFramesSec = New System.Windows.Forms.TextBox()
        Me.chkSRContinuous = New System.Windows.Forms.CheckBox()
        Me.GBScreenRecLeftMain = New System.Windows.Forms.GroupBox()
        Me.FLPSRLeft = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnScreenGrab = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.btnSRPlay = New System.Windows.Forms.Button()
        Me.TimerSRDisplayContinious = New System.Windows.Forms.Timer(Me.components)
        Me.CMSOptionsMacroRClick.SuspendLayout()
        CType(Me.picFontColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBEnablewithprogramload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBRemoteEnableDisable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBEnablereceivingwithprogramload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBipport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBenablesendingwithprogramload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBenablesendingfromthismmm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBRemoteConnections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBRemoteHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBConnectionListEnable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEventLogOpenLogFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picToggleOnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBEventLog_Record, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBEventLog_Macros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBEventLog_error, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBEventLog_War, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBEventLog_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBEventLog_All, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBVarShow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOptionsBGColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBUninstall.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GBUninstallOptions.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.BGUninstall.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.TBSounds.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.PanelLeft.SuspendLayout()
        Me.GBSoundFiles.SuspendLayout()
        CType(Me.picError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSuccess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBSoundOptions.SuspendLayout()
        Me.TBVariables.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.PanelVars.SuspendLayout()
        Me.GBVariables_Constants_Bottom.SuspendLayout()
        Me.FLPVariables_Bottom.SuspendLayout()
        Me.GBVariables.SuspendLayout()
        Me.GBVariableOption.SuspendLayout()
        Me.TBMacro.SuspendLayout()
        Me.PanelMacroEditBottom.SuspendLayout()
        Me.CMSEditFind.SuspendLayout()
        Me.PanelMEBRight.SuspendLayout()
        Me.FLPMacroEditBottomRight.SuspendLayout()
        Me.PanelMEBLeft.SuspendLayout()
        Me.FLPLeft.SuspendLayout()
        Me.ToolStripMETop.SuspendLayout()
        Me.TBLoadedSettings.SuspendLayout()
        Me.PanelLoadedSettingsTOP.SuspendLayout()
        Me.TBUpdates.SuspendLayout()
        Me.GBOptionsUpdatesUpdateSettingsRight.SuspendLayout()
        Me.TBMarcoQueue.SuspendLayout()
        CType(Me.DataGridViewMacroQueue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSQueue.SuspendLayout()
        Me.PanelMacroQueue.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GBMacroQueue_MQ_Startup.SuspendLayout()
        Me.GBMacroQueue_MQ_Loop.SuspendLayout()
        CType(Me.numMQLoop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBMacroQueue_MQ_ON_OFF.SuspendLayout()
        Me.TBQuickLaunch.SuspendLayout()
        CType(Me.DataGridViewQuickLaunch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelQuickLaunch.SuspendLayout()
        Me.TBHotkeys.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.PanelHotkeys.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picPlayBackDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlayBackUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMasterKill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStopPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMouseMovements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRecordMacro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBRecordOptions.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.PanelRecordOptionCheckboxes.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackbarLClickSensitivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBRecordtoFile.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TrackBarMouseCaptureRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBRecordOptions.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        Me.GBRecordDelim.SuspendLayout()
        Me.GBOptionsMultiKey.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.TBSettings.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GBOptionsSaveLoad.SuspendLayout()
        Me.GBOptionsProgramSettings.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.GBOptionsDispalyOptions.SuspendLayout()
        Me.GBOptionsFileAssociation.SuspendLayout()
        Me.FlowLayoutPanelProgramSettingsFileAss.SuspendLayout()
        Me.TabOptions.SuspendLayout()
        Me.TBRemote.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FLPRemote.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GBRemoteHelp.SuspendLayout()
        Me.GBRemote_ConnectionList.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TBEventLog.SuspendLayout()
        Me.TLPEventLog.SuspendLayout()
        Me.PanelEventLog.SuspendLayout()
        Me.GBEventsEventLogOutputToFile.SuspendLayout()
        Me.GBEventLog.SuspendLayout()
        Me.GBEventsEventLogLimit.SuspendLayout()
        Me.GBEventLogLimits.SuspendLayout()
        Me.TBScreenRecord.SuspendLayout()
        Me.GBScreenRecMainWindow.SuspendLayout()
        CType(Me.PBSRMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBScreenRecMainBottom.SuspendLayout()
        Me.GBScreenRecLeftMain.SuspendLayout()
        Me.FLPSRLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMSOptionsMacroRClick
        '
        Me.CMSOptionsMacroRClick.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CMSOptionsMacroRClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RelistToolStripMenuItem, Me.RefreshToolStripMenuItem, Me.ClearToolStripMenuItem, Me.CopyToolStripMenuItem, Me.CutToolStripMenuItem, Me.PasteToolStripMenuItem, Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.FindCtrlFToolStripMenuItem, Me.ReplaceCtrlHToolStripMenuItem, Me.SaveToolStripMenuItem, Me.LoadMacroToolStripMenuItem})
        Me.CMSOptionsMacroRClick.Name = "CMSOptionsMacroRClick"
        Me.CMSOptionsMacroRClick.Size = New System.Drawing.Size(193, 364)
        '
        'RelistToolStripMenuItem
        '
        Me.RelistToolStripMenuItem.Image = My.Resources.Resources.numericfield
        Me.RelistToolStripMenuItem.Name = "RelistToolStripMenuItem"
        Me.RelistToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.RelistToolStripMenuItem.Text = "Relist"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Image = CType(resources.GetObject("RefreshToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.RefreshToolStripMenuItem.Text = "Refresh (Ctrl+Q)"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Image = CType(resources.GetObject("ClearToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.ClearToolStripMenuItem.Text = "Clear (Ctrl+L)"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.CopyToolStripMenuItem.Text = "Copy (Ctrl+C)"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.CutToolStripMenuItem.Text = "Cut (Ctrl+X)"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.PasteToolStripMenuItem.Text = "Paste (Ctrl+V)"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Image = My.Resources.Resources.undo
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.UndoToolStripMenuItem.Text = "Undo (Ctrl+Z)"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Image = My.Resources.Resources.redo
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.RedoToolStripMenuItem.Text = "Redo (Ctrl+Y)"
        '
        'FindCtrlFToolStripMenuItem
        '
        Me.FindCtrlFToolStripMenuItem.Image = My.Resources.Resources.find
        Me.FindCtrlFToolStripMenuItem.Name = "FindCtrlFToolStripMenuItem"
        Me.FindCtrlFToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.FindCtrlFToolStripMenuItem.Text = "Find (Ctrl+F)"
        '
        'ReplaceCtrlHToolStripMenuItem
        '
        Me.ReplaceCtrlHToolStripMenuItem.Image = My.Resources.Resources.findreplace
        Me.ReplaceCtrlHToolStripMenuItem.Name = "ReplaceCtrlHToolStripMenuItem"
        Me.ReplaceCtrlHToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.ReplaceCtrlHToolStripMenuItem.Text = "Replace (Ctrl+H)"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.SaveToolStripMenuItem.Text = "Save to list (Ctrl+S)"
        '
        'LoadMacroToolStripMenuItem
        '
        Me.LoadMacroToolStripMenuItem.Image = CType(resources.GetObject("LoadMacroToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LoadMacroToolStripMenuItem.Name = "LoadMacroToolStripMenuItem"
        Me.LoadMacroToolStripMenuItem.Size = New System.Drawing.Size(192, 30)
        Me.LoadMacroToolStripMenuItem.Text = "Load Macro (Ctrl+O)"
        '
        'ImageListTabs
        '
        Me.ImageListTabs.ImageStream = CType(resources.GetObject("ImageListTabs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListTabs.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListTabs.Images.SetKeyName(0, "programoptions.png")
        Me.ImageListTabs.Images.SetKeyName(1, "media-record-3.ico")
        Me.ImageListTabs.Images.SetKeyName(2, "vierge.png")
        Me.ImageListTabs.Images.SetKeyName(3, "quicklaunch.png")
        Me.ImageListTabs.Images.SetKeyName(4, "list.png")
        Me.ImageListTabs.Images.SetKeyName(5, "software-update-download.png")
        Me.ImageListTabs.Images.SetKeyName(6, "loadedsettings.png")
        Me.ImageListTabs.Images.SetKeyName(7, "edit.png")
        Me.ImageListTabs.Images.SetKeyName(8, "user-trash.png")
        Me.ImageListTabs.Images.SetKeyName(9, "Percentage-52.png")
        Me.ImageListTabs.Images.SetKeyName(10, "Speaker-48.png")
        Me.ImageListTabs.Images.SetKeyName(11, "videorecord.png")
        Me.ImageListTabs.Images.SetKeyName(12, "openlog.png")
        Me.ImageListTabs.Images.SetKeyName(13, "remote.png")
        '
        'TimerActiveSystemSettings
        '
        Me.TimerActiveSystemSettings.Interval = 500
        '
        'FBDStartupPath
        '
        Me.FBDStartupPath.Description = "Startup Directoy Path"
        Me.FBDStartupPath.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'TimerUpdateCheck
        '
        Me.TimerUpdateCheck.Interval = 250
        '
        'TimerCheckforUpdate
        '
        Me.TimerCheckforUpdate.Interval = 250
        '
        'chkAutoRefresh_tabmacro
        '
        Me.chkAutoRefresh_tabmacro.AutoSize = True
        Me.chkAutoRefresh_tabmacro.Location = New System.Drawing.Point(42, 16)
        Me.chkAutoRefresh_tabmacro.Name = "chkAutoRefresh_tabmacro"
        Me.chkAutoRefresh_tabmacro.Size = New System.Drawing.Size(88, 17)
        Me.chkAutoRefresh_tabmacro.TabIndex = 7
        Me.chkAutoRefresh_tabmacro.Text = "Auto Refresh"
        Me.ToolTipOptions.SetToolTip(Me.chkAutoRefresh_tabmacro, "Auto refresh the list")
        Me.chkAutoRefresh_tabmacro.UseVisualStyleBackColor = True
        '
        'RADMQ_Off
        '
        Me.RADMQ_Off.AutoSize = True
        Me.RADMQ_Off.Location = New System.Drawing.Point(4, 36)
        Me.RADMQ_Off.Name = "RADMQ_Off"
        Me.RADMQ_Off.Size = New System.Drawing.Size(113, 17)
        Me.RADMQ_Off.TabIndex = 15
        Me.RADMQ_Off.TabStop = True
        Me.RADMQ_Off.Text = "Macro Queue OFF"
        Me.ToolTipOptions.SetToolTip(Me.RADMQ_Off, "Disable the Macro Queue")
        Me.RADMQ_Off.UseVisualStyleBackColor = True
        '
        'radMQ_ON
        '
        Me.radMQ_ON.AutoSize = True
        Me.radMQ_ON.Location = New System.Drawing.Point(4, 11)
        Me.radMQ_ON.Name = "radMQ_ON"
        Me.radMQ_ON.Size = New System.Drawing.Size(109, 17)
        Me.radMQ_ON.TabIndex = 14
        Me.radMQ_ON.TabStop = True
        Me.radMQ_ON.Text = "Macro Queue ON"
        Me.ToolTipOptions.SetToolTip(Me.radMQ_ON, "Enable the Macro Queue")
        Me.radMQ_ON.UseVisualStyleBackColor = True
        '
        'radMQ_LoopOFF
        '
        Me.radMQ_LoopOFF.AutoSize = True
        Me.radMQ_LoopOFF.Location = New System.Drawing.Point(4, 36)
        Me.radMQ_LoopOFF.Name = "radMQ_LoopOFF"
        Me.radMQ_LoopOFF.Size = New System.Drawing.Size(107, 17)
        Me.radMQ_LoopOFF.TabIndex = 15
        Me.radMQ_LoopOFF.TabStop = True
        Me.radMQ_LoopOFF.Text = "Queue Loop OFF"
        Me.ToolTipOptions.SetToolTip(Me.radMQ_LoopOFF, "Loop the entire queue OFF")
        Me.radMQ_LoopOFF.UseVisualStyleBackColor = True
        '
        'radMQ_LoopON
        '
        Me.radMQ_LoopON.AutoSize = True
        Me.radMQ_LoopON.Location = New System.Drawing.Point(4, 11)
        Me.radMQ_LoopON.Name = "radMQ_LoopON"
        Me.radMQ_LoopON.Size = New System.Drawing.Size(103, 17)
        Me.radMQ_LoopON.TabIndex = 14
        Me.radMQ_LoopON.TabStop = True
        Me.radMQ_LoopON.Text = "Queue Loop ON"
        Me.ToolTipOptions.SetToolTip(Me.radMQ_LoopON, "Loop the entire queue ON")
        Me.radMQ_LoopON.UseVisualStyleBackColor = True
        '
        'radMQ_StartupOFF
        '
        Me.radMQ_StartupOFF.AutoSize = True
        Me.radMQ_StartupOFF.Location = New System.Drawing.Point(4, 36)
        Me.radMQ_StartupOFF.Name = "radMQ_StartupOFF"
        Me.radMQ_StartupOFF.Size = New System.Drawing.Size(118, 17)
        Me.radMQ_StartupOFF.TabIndex = 15
        Me.radMQ_StartupOFF.TabStop = True
        Me.radMQ_StartupOFF.Text = "Auto Start Play OFF"
        Me.ToolTipOptions.SetToolTip(Me.radMQ_StartupOFF, "Do not run the queue on startup")
        Me.radMQ_StartupOFF.UseVisualStyleBackColor = True
        '
        'radMQ_StartupON
        '
        Me.radMQ_StartupON.AutoSize = True
        Me.radMQ_StartupON.Location = New System.Drawing.Point(4, 11)
        Me.radMQ_StartupON.Name = "radMQ_StartupON"
        Me.radMQ_StartupON.Size = New System.Drawing.Size(114, 17)
        Me.radMQ_StartupON.TabIndex = 14
        Me.radMQ_StartupON.TabStop = True
        Me.radMQ_StartupON.Text = "Auto Start Play ON"
        Me.ToolTipOptions.SetToolTip(Me.radMQ_StartupON, "Run the queue on startup")
        Me.radMQ_StartupON.UseVisualStyleBackColor = True
        '
        'lblReturn
        '
        Me.lblReturn.AutoSize = True
        Me.lblReturn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.Location = New System.Drawing.Point(258, 0)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(60, 12)
        Me.lblReturn.TabIndex = 42
        Me.lblReturn.Text = "%RETURN%"
        Me.ToolTipOptions.SetToolTip(Me.lblReturn, "Set static variable for %RETURN%")
        '
        'lblOptions_TextFontColor
        '
        Me.lblOptions_TextFontColor.AutoSize = True
        Me.lblOptions_TextFontColor.Location = New System.Drawing.Point(22, 153)
        Me.lblOptions_TextFontColor.Name = "lblOptions_TextFontColor"
        Me.lblOptions_TextFontColor.Size = New System.Drawing.Size(100, 13)
        Me.lblOptions_TextFontColor.TabIndex = 38
        Me.lblOptions_TextFontColor.Text = "Text and Font Color"
        Me.ToolTipOptions.SetToolTip(Me.lblOptions_TextFontColor, "Set the text and font color")
        '
        'lblEditFind
        '
        Me.lblEditFind.AutoSize = True
        Me.lblEditFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditFind.Location = New System.Drawing.Point(3, 0)
        Me.lblEditFind.Name = "lblEditFind"
        Me.lblEditFind.Size = New System.Drawing.Size(27, 13)
        Me.lblEditFind.TabIndex = 9
        Me.lblEditFind.Text = "Find"
        Me.ToolTipOptions.SetToolTip(Me.lblEditFind, "Find text")
        '
        'lblReplace
        '
        Me.lblReplace.AutoSize = True
        Me.lblReplace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReplace.Location = New System.Drawing.Point(166, 0)
        Me.lblReplace.Name = "lblReplace"
        Me.lblReplace.Size = New System.Drawing.Size(47, 13)
        Me.lblReplace.TabIndex = 14
        Me.lblReplace.Text = "Replace" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTipOptions.SetToolTip(Me.lblReplace, "Replace Text")
        '
        'btnOptionsRestoreDefaults
        '
        Me.btnOptionsRestoreDefaults.BackColor = System.Drawing.Color.White
        Me.btnOptionsRestoreDefaults.Image = CType(resources.GetObject("btnOptionsRestoreDefaults.Image"), System.Drawing.Image)
        Me.btnOptionsRestoreDefaults.Location = New System.Drawing.Point(281, 19)
        Me.btnOptionsRestoreDefaults.Name = "btnOptionsRestoreDefaults"
        Me.btnOptionsRestoreDefaults.Size = New System.Drawing.Size(79, 54)
        Me.btnOptionsRestoreDefaults.TabIndex = 2
        Me.ToolTipOptions.SetToolTip(Me.btnOptionsRestoreDefaults, "Restore default settings")
        Me.btnOptionsRestoreDefaults.UseVisualStyleBackColor = False
        '
        'btnOptionsSavetoFile
        '
        Me.btnOptionsSavetoFile.BackColor = System.Drawing.Color.White
        Me.btnOptionsSavetoFile.Image = CType(resources.GetObject("btnOptionsSavetoFile.Image"), System.Drawing.Image)
        Me.btnOptionsSavetoFile.Location = New System.Drawing.Point(109, 19)
        Me.btnOptionsSavetoFile.Name = "btnOptionsSavetoFile"
        Me.btnOptionsSavetoFile.Size = New System.Drawing.Size(81, 54)
        Me.btnOptionsSavetoFile.TabIndex = 12
        Me.ToolTipOptions.SetToolTip(Me.btnOptionsSavetoFile, "Save settings to file")
        Me.btnOptionsSavetoFile.UseVisualStyleBackColor = False
        '
        'btnOptionsLoadfromFile
        '
        Me.btnOptionsLoadfromFile.BackColor = System.Drawing.Color.White
        Me.btnOptionsLoadfromFile.Image = CType(resources.GetObject("btnOptionsLoadfromFile.Image"), System.Drawing.Image)
        Me.btnOptionsLoadfromFile.Location = New System.Drawing.Point(196, 19)
        Me.btnOptionsLoadfromFile.Name = "btnOptionsLoadfromFile"
        Me.btnOptionsLoadfromFile.Size = New System.Drawing.Size(79, 54)
        Me.btnOptionsLoadfromFile.TabIndex = 11
        Me.ToolTipOptions.SetToolTip(Me.btnOptionsLoadfromFile, "Load settings from file")
        Me.btnOptionsLoadfromFile.UseVisualStyleBackColor = False
        '
        'btnSettingsSave
        '
        Me.btnSettingsSave.BackColor = System.Drawing.Color.White
        Me.btnSettingsSave.Image = CType(resources.GetObject("btnSettingsSave.Image"), System.Drawing.Image)
        Me.btnSettingsSave.Location = New System.Drawing.Point(23, 19)
        Me.btnSettingsSave.Name = "btnSettingsSave"
        Me.btnSettingsSave.Size = New System.Drawing.Size(80, 54)
        Me.btnSettingsSave.TabIndex = 10
        Me.ToolTipOptions.SetToolTip(Me.btnSettingsSave, "Save settings")
        Me.btnSettingsSave.UseVisualStyleBackColor = False
        '
        'picFontColor
        '
        Me.picFontColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFontColor.Image = My.Resources.Resources.textcolor
        Me.picFontColor.Location = New System.Drawing.Point(2, 148)
        Me.picFontColor.Name = "picFontColor"
        Me.picFontColor.Size = New System.Drawing.Size(20, 23)
        Me.picFontColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFontColor.TabIndex = 37
        Me.picFontColor.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.picFontColor, "Text and Font Color")
        '
        'btnQLExport
        '
        Me.btnQLExport.BackColor = System.Drawing.Color.White
        Me.btnQLExport.BackgroundImage = My.Resources.Resources.Export2
        Me.btnQLExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnQLExport.Location = New System.Drawing.Point(86, 10)
        Me.btnQLExport.Name = "btnQLExport"
        Me.btnQLExport.Size = New System.Drawing.Size(48, 44)
        Me.btnQLExport.TabIndex = 21
        Me.ToolTipOptions.SetToolTip(Me.btnQLExport, "Export Macro Queue")
        Me.btnQLExport.UseVisualStyleBackColor = False
        '
        'btnQLImport
        '
        Me.btnQLImport.BackColor = System.Drawing.Color.White
        Me.btnQLImport.BackgroundImage = My.Resources.Resources.Import1
        Me.btnQLImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnQLImport.Location = New System.Drawing.Point(140, 10)
        Me.btnQLImport.Name = "btnQLImport"
        Me.btnQLImport.Size = New System.Drawing.Size(46, 44)
        Me.btnQLImport.TabIndex = 20
        Me.ToolTipOptions.SetToolTip(Me.btnQLImport, "Import Macro Queue")
        Me.btnQLImport.UseVisualStyleBackColor = False
        '
        'btnQLSave
        '
        Me.btnQLSave.BackColor = System.Drawing.Color.White
        Me.btnQLSave.Image = CType(resources.GetObject("btnQLSave.Image"), System.Drawing.Image)
        Me.btnQLSave.Location = New System.Drawing.Point(0, 5)
        Me.btnQLSave.Name = "btnQLSave"
        Me.btnQLSave.Size = New System.Drawing.Size(80, 54)
        Me.btnQLSave.TabIndex = 12
        Me.ToolTipOptions.SetToolTip(Me.btnQLSave, "Save Quick Launch")
        Me.btnQLSave.UseVisualStyleBackColor = False
        '
        'btnQueueExport
        '
        Me.btnQueueExport.BackColor = System.Drawing.Color.White
        Me.btnQueueExport.BackgroundImage = My.Resources.Resources.Export2
        Me.btnQueueExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnQueueExport.Location = New System.Drawing.Point(6, 8)
        Me.btnQueueExport.Name = "btnQueueExport"
        Me.btnQueueExport.Size = New System.Drawing.Size(48, 44)
        Me.btnQueueExport.TabIndex = 19
        Me.ToolTipOptions.SetToolTip(Me.btnQueueExport, "Export Macro Queue")
        Me.btnQueueExport.UseVisualStyleBackColor = False
        '
        'btnQueueImport
        '
        Me.btnQueueImport.BackColor = System.Drawing.Color.White
        Me.btnQueueImport.BackgroundImage = My.Resources.Resources.Import1
        Me.btnQueueImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnQueueImport.Location = New System.Drawing.Point(60, 8)
        Me.btnQueueImport.Name = "btnQueueImport"
        Me.btnQueueImport.Size = New System.Drawing.Size(46, 44)
        Me.btnQueueImport.TabIndex = 18
        Me.ToolTipOptions.SetToolTip(Me.btnQueueImport, "Import Macro Queue")
        Me.btnQueueImport.UseVisualStyleBackColor = False
        '
        'btnMQSave
        '
        Me.btnMQSave.BackColor = System.Drawing.Color.White
        Me.btnMQSave.Image = CType(resources.GetObject("btnMQSave.Image"), System.Drawing.Image)
        Me.btnMQSave.Location = New System.Drawing.Point(0, 5)
        Me.btnMQSave.Name = "btnMQSave"
        Me.btnMQSave.Size = New System.Drawing.Size(80, 54)
        Me.btnMQSave.TabIndex = 12
        Me.ToolTipOptions.SetToolTip(Me.btnMQSave, "Save Macro Queue")
        Me.btnMQSave.UseVisualStyleBackColor = False
        '
        'picRefresh
        '
        Me.picRefresh.BackgroundImage = CType(resources.GetObject("picRefresh.BackgroundImage"), System.Drawing.Image)
        Me.picRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRefresh.Dock = System.Windows.Forms.DockStyle.Right
        Me.picRefresh.Location = New System.Drawing.Point(353, 3)
        Me.picRefresh.Name = "picRefresh"
        Me.picRefresh.Size = New System.Drawing.Size(32, 30)
        Me.picRefresh.TabIndex = 38
        Me.picRefresh.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.picRefresh, "Refresh variables")
        '
        'PBEnablewithprogramload
        '
        Me.PBEnablewithprogramload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBEnablewithprogramload.Image = My.Resources.Resources.toggleOff
        Me.PBEnablewithprogramload.Location = New System.Drawing.Point(206, 50)
        Me.PBEnablewithprogramload.Name = "PBEnablewithprogramload"
        Me.PBEnablewithprogramload.Size = New System.Drawing.Size(52, 32)
        Me.PBEnablewithprogramload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBEnablewithprogramload.TabIndex = 19
        Me.PBEnablewithprogramload.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBEnablewithprogramload, "Enable with program On/Off")
        '
        'PBRemoteEnableDisable
        '
        Me.PBRemoteEnableDisable.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBRemoteEnableDisable.Image = My.Resources.Resources.toggleOff
        Me.PBRemoteEnableDisable.Location = New System.Drawing.Point(206, 12)
        Me.PBRemoteEnableDisable.Name = "PBRemoteEnableDisable"
        Me.PBRemoteEnableDisable.Size = New System.Drawing.Size(52, 32)
        Me.PBRemoteEnableDisable.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBRemoteEnableDisable.TabIndex = 0
        Me.PBRemoteEnableDisable.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBRemoteEnableDisable, "Accept Remote Connections On/Off")
        '
        'PBEnablereceivingwithprogramload
        '
        Me.PBEnablereceivingwithprogramload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBEnablereceivingwithprogramload.Image = My.Resources.Resources.toggleOff
        Me.PBEnablereceivingwithprogramload.Location = New System.Drawing.Point(206, 50)
        Me.PBEnablereceivingwithprogramload.Name = "PBEnablereceivingwithprogramload"
        Me.PBEnablereceivingwithprogramload.Size = New System.Drawing.Size(52, 32)
        Me.PBEnablereceivingwithprogramload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBEnablereceivingwithprogramload.TabIndex = 17
        Me.PBEnablereceivingwithprogramload.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBEnablereceivingwithprogramload, "Enable receiving on program load on/off")
        '
        'PBipport
        '
        Me.PBipport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBipport.Image = My.Resources.Resources.toggleOff
        Me.PBipport.Location = New System.Drawing.Point(206, 12)
        Me.PBipport.Name = "PBipport"
        Me.PBipport.Size = New System.Drawing.Size(52, 32)
        Me.PBipport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBipport.TabIndex = 16
        Me.PBipport.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBipport, "Receive connection on/off")
        '
        'PBenablesendingwithprogramload
        '
        Me.PBenablesendingwithprogramload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBenablesendingwithprogramload.Image = My.Resources.Resources.toggleOff
        Me.PBenablesendingwithprogramload.Location = New System.Drawing.Point(206, 52)
        Me.PBenablesendingwithprogramload.Name = "PBenablesendingwithprogramload"
        Me.PBenablesendingwithprogramload.Size = New System.Drawing.Size(52, 32)
        Me.PBenablesendingwithprogramload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBenablesendingwithprogramload.TabIndex = 18
        Me.PBenablesendingwithprogramload.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBenablesendingwithprogramload, "Enable sending with program load On/Off")
        '
        'PBenablesendingfromthismmm
        '
        Me.PBenablesendingfromthismmm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBenablesendingfromthismmm.Image = My.Resources.Resources.toggleOff
        Me.PBenablesendingfromthismmm.Location = New System.Drawing.Point(206, 14)
        Me.PBenablesendingfromthismmm.Name = "PBenablesendingfromthismmm"
        Me.PBenablesendingfromthismmm.Size = New System.Drawing.Size(52, 32)
        Me.PBenablesendingfromthismmm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBenablesendingfromthismmm.TabIndex = 16
        Me.PBenablesendingfromthismmm.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBenablesendingfromthismmm, "Enable sending to others On/Off")
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
