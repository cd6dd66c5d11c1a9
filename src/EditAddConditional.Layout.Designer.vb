Partial Public Class EditAddConditional
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BWSize = New System.ComponentModel.BackgroundWorker()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.chkIfElse = New System.Windows.Forms.CheckBox()
        Me.cmb3_Math = New System.Windows.Forms.ComboBox()
        Me.cmb4_Processes = New System.Windows.Forms.ComboBox()
        Me.cmbNetAdapters = New System.Windows.Forms.ComboBox()
        Me.cmb_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_2_Processes = New System.Windows.Forms.ComboBox()
        Me.cmb_3 = New System.Windows.Forms.ComboBox()
        Me.cmb_4 = New System.Windows.Forms.ComboBox()
        Me.CMSOutput = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DateTimePickerConditional2 = New System.Windows.Forms.DateTimePicker()
        Me.FBDCondition = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lbl4Object = New System.Windows.Forms.Label()
        Me.MenuStripTop = New System.Windows.Forms.MenuStrip()
        Me.OFDConditional = New System.Windows.Forms.OpenFileDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PanelPicBott = New System.Windows.Forms.Panel()
        Me.PBYing = New System.Windows.Forms.PictureBox()
        Me.pbCurrentSize = New System.Windows.Forms.PictureBox()
        Me.radFor = New System.Windows.Forms.RadioButton()
        Me.radIF = New System.Windows.Forms.RadioButton()
        Me.radNOT = New System.Windows.Forms.RadioButton()
        Me.radRun = New System.Windows.Forms.RadioButton()
        Me.rtxtConditionalText = New System.Windows.Forms.RichTextBox()
        Me.SFDImage = New System.Windows.Forms.SaveFileDialog()
        Me.SFDSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanelOkCan = New System.Windows.Forms.TableLayoutPanel()
        Me.txtMousePos2 = New System.Windows.Forms.TextBox()
        Me.txtcmb3Value = New System.Windows.Forms.TextBox()
        Me.txtcmb3_math_val = New System.Windows.Forms.TextBox()
        Me.txtcmb4Value = New System.Windows.Forms.TextBox()
        Me.TimerConditionalText = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMouseXYConditional = New System.Windows.Forms.Timer(Me.components)
        Me.TimerProcessRunning = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipPop = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipPop2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipPop3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipPop4 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ANDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddMacroFromFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConditionStatementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContainsCMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContainsMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContinueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToClipboardAndPasteFromClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DecimalVariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefineDecimalVarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefineIntegerVariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefineStringVariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DestinationAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadFromURIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrawStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ELSEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EncryptFileFolderAndDecryptFileFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitForStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FORToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileContainsStringRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileContainsStringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileHashToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileMD5HashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSizeAndFolderSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderFileCountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GotoMacroLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreaterThanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFNITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputFromFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntegerVariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntegerVariablesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IsNotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeyboardKeypressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeypressMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KillProcessIDAndKillProcessNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogOffRestartShutdownComputerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MessagePromptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseMovementMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MousePOSEqualsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MousePOSNearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NetworkHostPingReplyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NetworkPacketDetectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextForMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotExistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObjectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperatorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PacketContainsStringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PacketCountTCPUDPICMPAndPacketCountTotalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PacketSourcePortNumberPacketDestPortNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PacktetTypeTCPAndPacketTypeUDPPacketTypeICMPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteFromClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PauseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PixelCaptureMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PixelColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PixelRangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaySystemSoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessNameAndProcessIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RUNACTIONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RandomVariablesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiveUDPPacketStringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunViaCMDCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunViaCMDKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectWindowByNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectWindowByProcessIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendEmailToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendUDPPacketStringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowTipsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SourceAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StringFoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StringVariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCPPortOpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.THENTHENELSEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TexttoSpeechToolItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeAndDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuDetectImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2OCR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemDefinePixelRangeVariable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFileCreate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemIDLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemLastCondition = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemMatches = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemMouseClick = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemMousetoImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemPixelRangeSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemPixelVariable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemrunmacroinline = New System.Windows.Forms.ToolStripMenuItem()
        Me.VariablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WaitSecondsMinutesHoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowTitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YouTubeDemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.addmacrofromurluItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.booleanvariableToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.definebooleanvarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.keypressfromfilemenuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.loadmacrofromurlToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolMenuFileCopyMoveDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStripTop.SuspendLayout()
        Me.CMSOutput.SuspendLayout()
        Me.PanelPicBott.SuspendLayout()
        Me.TableLayoutPanelOkCan.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PBYing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCurrentSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menu items (name and caption of each; the tree is built below)
        '
        Me.InitMenuItem(Me.HomeToolStripMenuItem, "HomeToolStripMenuItem", "Home")
        Me.InitMenuItem(Me.CloseToolStripMenuItem, "CloseToolStripMenuItem", "Close")
        Me.InitMenuItem(Me.CToolStripMenuItem, "CToolStripMenuItem", "Condition")
        Me.InitMenuItem(Me.AddToolStripMenuItem, "AddToolStripMenuItem", "Add and continue")
        Me.InitMenuItem(Me.ClearToolStripMenuItem1, "ClearToolStripMenuItem1", "Clear")
        Me.InitMenuItem(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem", "Help")
        Me.InitMenuItem(Me.ShowTipsToolStripMenuItem, "ShowTipsToolStripMenuItem", "Turn on help info notification")
        Me.InitMenuItem(Me.YouTubeDemoToolStripMenuItem, "YouTubeDemoToolStripMenuItem", "YouTube Demo")
        Me.InitMenuItem(Me.ConditionStatementsToolStripMenuItem, "ConditionStatementsToolStripMenuItem", "Conditions")
        Me.InitMenuItem(Me.IFToolStripMenuItem, "IFToolStripMenuItem", "IF")
        Me.InitMenuItem(Me.IFNITToolStripMenuItem, "IFNITToolStripMenuItem", "IF NOT")
        Me.InitMenuItem(Me.RUNACTIONToolStripMenuItem, "RUNACTIONToolStripMenuItem", "RUN ACTION")
        Me.InitMenuItem(Me.FORToolStripMenuItem, "FORToolStripMenuItem", "FOR")
        Me.InitMenuItem(Me.ANDToolStripMenuItem, "ANDToolStripMenuItem", "AND")
        Me.InitMenuItem(Me.ELSEToolStripMenuItem, "ELSEToolStripMenuItem", "ELSE")
        Me.InitMenuItem(Me.THENTHENELSEToolStripMenuItem, "THENTHENELSEToolStripMenuItem", "THEN / THEN - ELSE")
        Me.InitMenuItem(Me.ObjectsToolStripMenuItem, "ObjectsToolStripMenuItem", "Objects")
        Me.InitMenuItem(Me.ToolStripMenuItemLastCondition, "ToolStripMenuItemLastCondition", "LAST CONDITION")
        Me.InitMenuItem(Me.FileFolderToolStripMenuItem, "FileFolderToolStripMenuItem", "FILE / FOLDER")
        Me.InitMenuItem(Me.FileSizeAndFolderSizeToolStripMenuItem, "FileSizeAndFolderSizeToolStripMenuItem", "FILE SIZE / FOLDER SIZE")
        Me.InitMenuItem(Me.FileMD5HashToolStripMenuItem, "FileMD5HashToolStripMenuItem", "FILE HASH")
        Me.InitMenuItem(Me.FolderFileCountToolStripMenuItem, "FolderFileCountToolStripMenuItem", "FOLDER FILE COUNT")
        Me.InitMenuItem(Me.ToolStripMenuItemIDLE, "ToolStripMenuItemIDLE", "IDLE")
        Me.InitMenuItem(Me.ProcessNameAndProcessIDToolStripMenuItem, "ProcessNameAndProcessIDToolStripMenuItem", "PROCESS NAME / PROCESS ID")
        Me.InitMenuItem(Me.TimeToolStripMenuItem, "TimeToolStripMenuItem", "TIME")
        Me.InitMenuItem(Me.DateToolStripMenuItem, "DateToolStripMenuItem", "DATE")
        Me.InitMenuItem(Me.TimeAndDateToolStripMenuItem, "TimeAndDateToolStripMenuItem", "TIME AND DATE")
        Me.InitMenuItem(Me.KeyboardKeypressToolStripMenuItem, "KeyboardKeypressToolStripMenuItem", "KEYBOARD KEYPRESS")
        Me.InitMenuItem(Me.MousePOSEqualsToolStripMenuItem, "MousePOSEqualsToolStripMenuItem", "MOUSE POSITION EQUALS")
        Me.InitMenuItem(Me.MousePOSNearToolStripMenuItem, "MousePOSNearToolStripMenuItem", "MOUSE POSITION NEAR")
        Me.InitMenuItem(Me.NetworkHostPingReplyToolStripMenuItem, "NetworkHostPingReplyToolStripMenuItem", "NETWORK HOST PING REPLY")
        Me.InitMenuItem(Me.NetworkPacketDetectedToolStripMenuItem, "NetworkPacketDetectedToolStripMenuItem", "NETWORK PACKET DETECTED")
        Me.InitMenuItem(Me.ReceiveUDPPacketStringToolStripMenuItem, "ReceiveUDPPacketStringToolStripMenuItem", "RECEIVE UDP PACKET STRING")
        Me.InitMenuItem(Me.TCPPortOpenToolStripMenuItem, "TCPPortOpenToolStripMenuItem", "TCP PORT OPEN")
        Me.InitMenuItem(Me.booleanvariableToolStripMenuItem1, "booleanvariableToolStripMenuItem1", "BOOLEAN VARIABLE")
        Me.InitMenuItem(Me.StringVariableToolStripMenuItem, "StringVariableToolStripMenuItem", "STRING VARIABLE")
        Me.InitMenuItem(Me.IntegerVariableToolStripMenuItem, "IntegerVariableToolStripMenuItem", "INTEGER VARIABLE")
        Me.InitMenuItem(Me.DecimalVariableToolStripMenuItem, "DecimalVariableToolStripMenuItem", "DECIMAL VARIABLE")
        Me.InitMenuItem(Me.ToolStripMenuDetectImage, "ToolStripMenuDetectImage", "DETECT IMAGE")
        Me.InitMenuItem(Me.PixelColorToolStripMenuItem, "PixelColorToolStripMenuItem", "PIXEL COLOR")
        Me.InitMenuItem(Me.ToolStripMenuItemPixelVariable, "ToolStripMenuItemPixelVariable", "PIXEL VARIABLE")
        Me.InitMenuItem(Me.PixelRangeToolStripMenuItem, "PixelRangeToolStripMenuItem", "PIXEL RANGE")
        Me.InitMenuItem(Me.ClipboardToolStripMenuItem, "ClipboardToolStripMenuItem", "CLIPBOARD")
        Me.InitMenuItem(Me.WindowTitleToolStripMenuItem, "WindowTitleToolStripMenuItem", "WINDOW TITLE")
        Me.InitMenuItem(Me.ToolStripMenuItem2OCR, "ToolStripMenuItem2OCR", "OCR")
        Me.InitMenuItem(Me.OperatorsToolStripMenuItem, "OperatorsToolStripMenuItem", "Operators")
        Me.InitMenuItem(Me.ExistToolStripMenuItem, "ExistToolStripMenuItem", "EXIST")
        Me.InitMenuItem(Me.NotExistToolStripMenuItem, "NotExistToolStripMenuItem", "NOT EXIST")
        Me.InitMenuItem(Me.IsToolStripMenuItem, "IsToolStripMenuItem", "IS")
        Me.InitMenuItem(Me.IsNotToolStripMenuItem, "IsNotToolStripMenuItem", "IS NOT")
        Me.InitMenuItem(Me.GreaterThanToolStripMenuItem, "GreaterThanToolStripMenuItem", "GREATER THAN / GREATER THAN EQUAL TO")
        Me.InitMenuItem(Me.ToolStripMenuItem3, "ToolStripMenuItem3", "LESS THAN / LESS THAN EQUAL TO")
        Me.InitMenuItem(Me.ToolStripMenuItemMatches, "ToolStripMenuItemMatches", "MATCHES")
        Me.InitMenuItem(Me.ChangesToolStripMenuItem, "ChangesToolStripMenuItem", "CHANGES")
        Me.InitMenuItem(Me.ContainsMenuItem1, "ContainsMenuItem1", "CONTAINS")
        Me.InitMenuItem(Me.ContainsCMenuItem2, "ContainsCMenuItem2", "CONTAINS -C")
        Me.InitMenuItem(Me.FileContainsStringToolStripMenuItem, "FileContainsStringToolStripMenuItem", "FILE CONTAINS STRING")
        Me.InitMenuItem(Me.FileContainsStringRToolStripMenuItem, "FileContainsStringRToolStripMenuItem", "FILES CONTAINS STRING -R")
        Me.InitMenuItem(Me.StringFoundToolStripMenuItem, "StringFoundToolStripMenuItem", "STRING FOUND")
        Me.InitMenuItem(Me.SourceAddressToolStripMenuItem, "SourceAddressToolStripMenuItem", "SOURCE ADDRESS")
        Me.InitMenuItem(Me.DestinationAddressToolStripMenuItem, "DestinationAddressToolStripMenuItem", "DESTINATION ADDRESS")
        Me.InitMenuItem(Me.PacketContainsStringToolStripMenuItem, "PacketContainsStringToolStripMenuItem", "PACKET CONTAINS STRING")
        Me.InitMenuItem(Me.PacktetTypeTCPAndPacketTypeUDPPacketTypeICMPToolStripMenuItem, "PacktetTypeTCPAndPacketTypeUDPPacketTypeICMPToolStripMenuItem", "PACKET TYPE TCP / UDP / ICMP")
        Me.InitMenuItem(Me.PacketCountTCPUDPICMPAndPacketCountTotalToolStripMenuItem, "PacketCountTCPUDPICMPAndPacketCountTotalToolStripMenuItem", "PACKET COUNT TCP / UDP / ICMP / TOTAL")
        Me.InitMenuItem(Me.PacketSourcePortNumberPacketDestPortNumberToolStripMenuItem, "PacketSourcePortNumberPacketDestPortNumberToolStripMenuItem", "PACKET SOURCE / DEST PORT NUMBER")
        Me.InitMenuItem(Me.ActionsToolStripMenuItem, "ActionsToolStripMenuItem", "Actions")
        Me.InitMenuItem(Me.ContinueToolStripMenuItem, "ContinueToolStripMenuItem", "CONTINUE")
        Me.InitMenuItem(Me.StopToolStripMenuItem, "StopToolStripMenuItem", "STOP")
        Me.InitMenuItem(Me.PauseToolStripMenuItem, "PauseToolStripMenuItem", "PAUSE")
        Me.InitMenuItem(Me.ClearToolStripMenuItem, "ClearToolStripMenuItem", "CLEAR")
        Me.InitMenuItem(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem", "EXIT")
        Me.InitMenuItem(Me.ExitForStripMenuItem, "ExitForStripMenuItem", "EXIT FOR")
        Me.InitMenuItem(Me.NextForMenuItem1, "NextForMenuItem1", "NEXT FOR")
        Me.InitMenuItem(Me.GotoMacroLineToolStripMenuItem, "GotoMacroLineToolStripMenuItem", "GOTO MACRO LINE")
        Me.InitMenuItem(Me.WaitSecondsMinutesHoursToolStripMenuItem, "WaitSecondsMinutesHoursToolStripMenuItem", "WAIT MILLISECONDS / SECONDS / MINUTES / HOURS")
        Me.InitMenuItem(Me.LoadMacroToolStripMenuItem, "LoadMacroToolStripMenuItem", "LOAD MACRO")
        Me.InitMenuItem(Me.loadmacrofromurlToolStripMenuItem2, "loadmacrofromurlToolStripMenuItem2", "LOAD MACRO FROM URL")
        Me.InitMenuItem(Me.AddMacroFromFileToolStripMenuItem, "AddMacroFromFileToolStripMenuItem", "ADD MACRO FROM FILE")
        Me.InitMenuItem(Me.addmacrofromurluItem2, "addmacrofromurluItem2", "ADD MACRO FROM URL")
        Me.InitMenuItem(Me.ToolStripMenuItemrunmacroinline, "ToolStripMenuItemrunmacroinline", "RUN MACRO INLINE")
        Me.InitMenuItem(Me.toolMenuFileCopyMoveDelete, "toolMenuFileCopyMoveDelete", "FILE COPY / MOVE / DELETE")
        Me.InitMenuItem(Me.ToolStripMenuItemFileCreate, "ToolStripMenuItemFileCreate", "FILE CREATE")
        Me.InitMenuItem(Me.FileHashToolStripMenuItem2, "FileHashToolStripMenuItem2", "FILE HASH")
        Me.InitMenuItem(Me.EncryptFileFolderAndDecryptFileFolderToolStripMenuItem, "EncryptFileFolderAndDecryptFileFolderToolStripMenuItem", "ENCRYPT / DECRYPT FILE / FOLDER (AES)")
        Me.InitMenuItem(Me.InputFromFileToolStripMenuItem1, "InputFromFileToolStripMenuItem1", "INPUT FROM FILE")
        Me.InitMenuItem(Me.OutputToFileToolStripMenuItem, "OutputToFileToolStripMenuItem", "OUTPUT TO FILE")
        Me.InitMenuItem(Me.RunProgramToolStripMenuItem, "RunProgramToolStripMenuItem", "RUN PROGRAM")
        Me.InitMenuItem(Me.RunViaCMDCToolStripMenuItem, "RunViaCMDCToolStripMenuItem", "RUN VIA CMD /C")
        Me.InitMenuItem(Me.RunViaCMDKToolStripMenuItem, "RunViaCMDKToolStripMenuItem", "RUN VIA CMD /K")
        Me.InitMenuItem(Me.KillProcessIDAndKillProcessNameToolStripMenuItem, "KillProcessIDAndKillProcessNameToolStripMenuItem", "KILL PROCESS ID / KILL PROCESS NAME")
        Me.InitMenuItem(Me.SelectWindowByNameToolStripMenuItem, "SelectWindowByNameToolStripMenuItem", "SELECT WINDOW BY NAME")
        Me.InitMenuItem(Me.SelectWindowByProcessIDToolStripMenuItem, "SelectWindowByProcessIDToolStripMenuItem", "SELECT WINDOW BY PROCESS ID")
        Me.InitMenuItem(Me.LogOffRestartShutdownComputerToolStripMenuItem, "LogOffRestartShutdownComputerToolStripMenuItem", "LOG OFF / RESTART / SHUTDOWN COMPUTER")
        Me.InitMenuItem(Me.SetTitleMenuItem, "SetTitleMenuItem", "SET TITLE")
        Me.InitMenuItem(Me.DownloadFromURIToolStripMenuItem, "DownloadFromURIToolStripMenuItem", "DOWNLOAD FROM URI")
        Me.InitMenuItem(Me.SendUDPPacketStringToolStripMenuItem, "SendUDPPacketStringToolStripMenuItem", "SEND UDP PACKET STRING")
        Me.InitMenuItem(Me.SendEmailToolStripMenuItem2, "SendEmailToolStripMenuItem2", "SEND EMAIL")
        Me.InitMenuItem(Me.RemoteToolStripMenuItem2, "RemoteToolStripMenuItem2", "REMOTE")
        Me.InitMenuItem(Me.DebugToolStripMenuItem2, "DebugToolStripMenuItem2", "DEBUG")
        Me.InitMenuItem(Me.definebooleanvarToolStripMenuItem1, "definebooleanvarToolStripMenuItem1", "DEFINE BOOLEAN VARIABLE")
        Me.InitMenuItem(Me.DefineDecimalVarToolStripMenuItem, "DefineDecimalVarToolStripMenuItem", "DEFINE DECIMAL VARIABLE")
        Me.InitMenuItem(Me.DefineIntegerVariableToolStripMenuItem, "DefineIntegerVariableToolStripMenuItem", "DEFINE INTEGER VARIABLE")
        Me.InitMenuItem(Me.DefineStringVariableToolStripMenuItem, "DefineStringVariableToolStripMenuItem", "DEFINE STRING VARIABLE")
        Me.InitMenuItem(Me.ToolStripMenuItemDefinePixelRangeVariable, "ToolStripMenuItemDefinePixelRangeVariable", "DEFINE PIXEL RANGE VARIABLE")
        Me.InitMenuItem(Me.MessagePromptToolStripMenuItem, "MessagePromptToolStripMenuItem", "MESSAGE PROMPT")
        Me.InitMenuItem(Me.InputBoxToolStripMenuItem, "InputBoxToolStripMenuItem", "INPUT BOX")
        Me.InitMenuItem(Me.CopyToClipboardAndPasteFromClipboardToolStripMenuItem, "CopyToClipboardAndPasteFromClipboardToolStripMenuItem", "COPY TO CLIPBOARD")
        Me.InitMenuItem(Me.PasteFromClipboardToolStripMenuItem, "PasteFromClipboardToolStripMenuItem", "PASTE FROM CLIPBOARD")
        Me.InitMenuItem(Me.KeypressMenuItem, "KeypressMenuItem", "KEYPRESS")
        Me.InitMenuItem(Me.keypressfromfilemenuitem, "keypressfromfilemenuitem", "KEYPRESS FROM FILE")
        Me.InitMenuItem(Me.ToolStripMenuItemMouseClick, "ToolStripMenuItemMouseClick", "MOUSE CLICK")
        Me.InitMenuItem(Me.MouseMovementMenuItem2, "MouseMovementMenuItem2", "MOUSE MOVEMENT")
        Me.InitMenuItem(Me.ToolStripMenuItemMousetoImage, "ToolStripMenuItemMousetoImage", "MOUSE TO IMAGE")
        Me.InitMenuItem(Me.PixelCaptureMenuItem2, "PixelCaptureMenuItem2", "PIXEL CAPTURE")
        Me.InitMenuItem(Me.ToolStripMenuItemPixelRangeSave, "ToolStripMenuItemPixelRangeSave", "PIXEL RANGE SAVE")
        Me.InitMenuItem(Me.DrawStripMenuItem1, "DrawStripMenuItem1", "DRAW")
        Me.InitMenuItem(Me.PlaySystemSoundToolStripMenuItem, "PlaySystemSoundToolStripMenuItem", "PLAY SYSTEM SOUND")
        Me.InitMenuItem(Me.TexttoSpeechToolItem, "TexttoSpeechToolItem", "TEXT TO SPEECH")
        Me.InitMenuItem(Me.VariablesToolStripMenuItem, "VariablesToolStripMenuItem", "Variables")
        Me.InitMenuItem(Me.FToolStripMenuItem, "FToolStripMenuItem", "String variables")
        Me.InitMenuItem(Me.IntegerVariablesToolStripMenuItem1, "IntegerVariablesToolStripMenuItem1", "Integer variables")
        Me.InitMenuItem(Me.RandomVariablesToolStripMenuItem1, "RandomVariablesToolStripMenuItem1", "Random variables")
        Me.InitMenuItem(Me.ToolStripMenuItem1, "ToolStripMenuItem1", "ToolStripMenuItem1")
        Me.InitMenuItem(Me.CopyToolStripMenuItem, "CopyToolStripMenuItem", "Copy")
        Me.InitMenuItem(Me.PasteToolStripMenuItem, "PasteToolStripMenuItem", "Paste")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.YouTubeDemoToolStripMenuItem.Visible = False
        Me.ToolStripMenuItem1.Visible = False
        Me.MenuStripTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeToolStripMenuItem, Me.CToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.HomeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem})
        Me.CToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.ClearToolStripMenuItem1})
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowTipsToolStripMenuItem, Me.YouTubeDemoToolStripMenuItem, Me.ToolStripSeparator1, _
            Me.ConditionStatementsToolStripMenuItem, Me.ObjectsToolStripMenuItem, Me.OperatorsToolStripMenuItem, _
            Me.ActionsToolStripMenuItem, Me.VariablesToolStripMenuItem})
        Me.ConditionStatementsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IFToolStripMenuItem, Me.IFNITToolStripMenuItem, Me.RUNACTIONToolStripMenuItem, Me.FORToolStripMenuItem, _
            Me.ToolStripSeparator2, Me.ANDToolStripMenuItem, Me.ELSEToolStripMenuItem, Me.THENTHENELSEToolStripMenuItem})
        Me.ObjectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemLastCondition, Me.ToolStripSeparator3, Me.FileFolderToolStripMenuItem, _
            Me.FileSizeAndFolderSizeToolStripMenuItem, Me.FileMD5HashToolStripMenuItem, _
            Me.FolderFileCountToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItemIDLE, _
            Me.ProcessNameAndProcessIDToolStripMenuItem, Me.TimeToolStripMenuItem, Me.DateToolStripMenuItem, _
            Me.TimeAndDateToolStripMenuItem, Me.KeyboardKeypressToolStripMenuItem, Me.MousePOSEqualsToolStripMenuItem, _
            Me.MousePOSNearToolStripMenuItem, Me.ToolStripSeparator5, Me.NetworkHostPingReplyToolStripMenuItem, _
            Me.NetworkPacketDetectedToolStripMenuItem, Me.ReceiveUDPPacketStringToolStripMenuItem, _
            Me.TCPPortOpenToolStripMenuItem, Me.ToolStripSeparator6, Me.booleanvariableToolStripMenuItem1, _
            Me.StringVariableToolStripMenuItem, Me.IntegerVariableToolStripMenuItem, Me.DecimalVariableToolStripMenuItem, _
            Me.ToolStripSeparator7, Me.ToolStripMenuDetectImage, Me.PixelColorToolStripMenuItem, _
            Me.ToolStripMenuItemPixelVariable, Me.PixelRangeToolStripMenuItem, Me.ClipboardToolStripMenuItem, _
            Me.WindowTitleToolStripMenuItem, Me.ToolStripMenuItem2OCR})
        Me.OperatorsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExistToolStripMenuItem, Me.NotExistToolStripMenuItem, Me.IsToolStripMenuItem, Me.IsNotToolStripMenuItem, _
            Me.GreaterThanToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripSeparator8, Me.ToolStripMenuItemMatches, _
            Me.ChangesToolStripMenuItem, Me.ContainsMenuItem1, Me.ContainsCMenuItem2, _
            Me.FileContainsStringToolStripMenuItem, Me.FileContainsStringRToolStripMenuItem, _
            Me.StringFoundToolStripMenuItem, Me.ToolStripSeparator9, Me.SourceAddressToolStripMenuItem, _
            Me.DestinationAddressToolStripMenuItem, Me.PacketContainsStringToolStripMenuItem, _
            Me.PacktetTypeTCPAndPacketTypeUDPPacketTypeICMPToolStripMenuItem, _
            Me.PacketCountTCPUDPICMPAndPacketCountTotalToolStripMenuItem, _
            Me.PacketSourcePortNumberPacketDestPortNumberToolStripMenuItem})
        Me.ActionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContinueToolStripMenuItem, Me.StopToolStripMenuItem, Me.PauseToolStripMenuItem, Me.ClearToolStripMenuItem, _
            Me.ExitToolStripMenuItem, Me.ExitForStripMenuItem, Me.NextForMenuItem1, Me.GotoMacroLineToolStripMenuItem, _
            Me.WaitSecondsMinutesHoursToolStripMenuItem, Me.ToolStripSeparator10, Me.LoadMacroToolStripMenuItem, _
            Me.loadmacrofromurlToolStripMenuItem2, Me.AddMacroFromFileToolStripMenuItem, Me.addmacrofromurluItem2, _
            Me.ToolStripMenuItemrunmacroinline, Me.ToolStripSeparator11, Me.toolMenuFileCopyMoveDelete, _
            Me.ToolStripMenuItemFileCreate, Me.FileHashToolStripMenuItem2, _
            Me.EncryptFileFolderAndDecryptFileFolderToolStripMenuItem, Me.InputFromFileToolStripMenuItem1, _
            Me.OutputToFileToolStripMenuItem, Me.ToolStripSeparator12, Me.RunProgramToolStripMenuItem, _
            Me.RunViaCMDCToolStripMenuItem, Me.RunViaCMDKToolStripMenuItem, _
            Me.KillProcessIDAndKillProcessNameToolStripMenuItem, Me.SelectWindowByNameToolStripMenuItem, _
            Me.SelectWindowByProcessIDToolStripMenuItem, Me.LogOffRestartShutdownComputerToolStripMenuItem, _
            Me.SetTitleMenuItem, Me.ToolStripSeparator13, Me.DownloadFromURIToolStripMenuItem, _
            Me.SendUDPPacketStringToolStripMenuItem, Me.SendEmailToolStripMenuItem2, Me.RemoteToolStripMenuItem2, _
            Me.DebugToolStripMenuItem2, Me.ToolStripSeparator14, Me.definebooleanvarToolStripMenuItem1, _
            Me.DefineDecimalVarToolStripMenuItem, Me.DefineIntegerVariableToolStripMenuItem, _
            Me.DefineStringVariableToolStripMenuItem, Me.ToolStripMenuItemDefinePixelRangeVariable, _
            Me.MessagePromptToolStripMenuItem, Me.InputBoxToolStripMenuItem, _
            Me.CopyToClipboardAndPasteFromClipboardToolStripMenuItem, Me.PasteFromClipboardToolStripMenuItem, _
            Me.ToolStripSeparator15, Me.KeypressMenuItem, Me.keypressfromfilemenuitem, Me.ToolStripMenuItemMouseClick, _
            Me.MouseMovementMenuItem2, Me.ToolStripMenuItemMousetoImage, Me.PixelCaptureMenuItem2, _
            Me.ToolStripMenuItemPixelRangeSave, Me.ToolStripSeparator16, Me.DrawStripMenuItem1, _
            Me.PlaySystemSoundToolStripMenuItem, Me.TexttoSpeechToolItem})
        Me.VariablesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FToolStripMenuItem, Me.IntegerVariablesToolStripMenuItem1, Me.RandomVariablesToolStripMenuItem1})
        '
        'MenuStripTop
        '
        Me.MenuStripTop.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripTop.Name = "MenuStripTop"
        Me.MenuStripTop.Size = New System.Drawing.Size(640, 24)
        Me.MenuStripTop.TabIndex = 0
        Me.MenuStripTop.Text = "MenuStripTop"
        '
        'CMSOutput
        '
        Me.CMSOutput.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem})
        Me.CMSOutput.Name = "CMSOutput"
        Me.CMSOutput.Size = New System.Drawing.Size(103, 48)
        '
        'TimerMouseXYConditional
        '
        Me.TimerMouseXYConditional.Interval = 100
        '
        'TimerConditionalText
        '
        Me.TimerConditionalText.Interval = 250
        '
        'TimerProcessRunning
        '
        Me.TimerProcessRunning.Interval = 250
        '
        'BWSize
        '
        Me.BWSize.WorkerSupportsCancellation = True
        '
        'OFDConditional
        '
        Me.OFDConditional.Title = "Select a file"
        '
        'FBDCondition
        '
        Me.FBDCondition.Description = "Select a folder"
        '
        'SFDImage
        '
        Me.SFDImage.Filter = "PNG|*.png|JPEG|*.jpg|BMP|*.bmp|GIF|*.gif"
        '
        'SFDSaveFileDialog
        '
        Me.SFDSaveFileDialog.OverwritePrompt = False
        Me.SFDSaveFileDialog.Title = "FILE CREATE - file to create"
        '
        'ToolTipPop, ToolTipPop2, ToolTipPop3, ToolTipPop4
        '
        Me.ToolTipPop.IsBalloon = True
        Me.ToolTipPop2.IsBalloon = True
        Me.ToolTipPop3.IsBalloon = True
        Me.ToolTipPop4.IsBalloon = True
        '
        'PanelPicBott
        '
        Me.PanelPicBott.Controls.Add(Me.PBYing)
        Me.PanelPicBott.Controls.Add(Me.TableLayoutPanelOkCan)
        Me.PanelPicBott.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelPicBott.Location = New System.Drawing.Point(0, 521)
        Me.PanelPicBott.Name = "PanelPicBott"
        Me.PanelPicBott.Size = New System.Drawing.Size(640, 40)
        Me.PanelPicBott.TabIndex = 2
        '
        'PBYing
        '
        Me.PBYing.Image = My.Resources.Yin_Yang_24
        Me.PBYing.Location = New System.Drawing.Point(10, 8)
        Me.PBYing.Name = "PBYing"
        Me.PBYing.Size = New System.Drawing.Size(24, 24)
        Me.PBYing.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBYing.TabIndex = 1
        Me.PBYing.TabStop = False
        '
        'TableLayoutPanelOkCan
        '
        Me.TableLayoutPanelOkCan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanelOkCan.ColumnCount = 2
        Me.TableLayoutPanelOkCan.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelOkCan.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelOkCan.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanelOkCan.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanelOkCan.Location = New System.Drawing.Point(474, 5)
        Me.TableLayoutPanelOkCan.Name = "TableLayoutPanelOkCan"
        Me.TableLayoutPanelOkCan.RowCount = 1
        Me.TableLayoutPanelOkCan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelOkCan.Size = New System.Drawing.Size(156, 29)
        Me.TableLayoutPanelOkCan.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(4, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(70, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(82, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(70, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(640, 497)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(640, 497)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox4, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox5, 0, 4)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(634, 478)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radIF)
        Me.GroupBox1.Controls.Add(Me.radNOT)
        Me.GroupBox1.Controls.Add(Me.radRun)
        Me.GroupBox1.Controls.Add(Me.radFor)
        Me.GroupBox1.Controls.Add(Me.chkIfElse)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1. Condition"
        '
        'radIF
        '
        Me.radIF.Location = New System.Drawing.Point(12, 19)
        Me.radIF.Name = "radIF"
        Me.radIF.Size = New System.Drawing.Size(60, 20)
        Me.radIF.TabIndex = 0
        Me.radIF.Text = "IF"
        Me.radIF.UseVisualStyleBackColor = True
        '
        'radNOT
        '
        Me.radNOT.Location = New System.Drawing.Point(90, 19)
        Me.radNOT.Name = "radNOT"
        Me.radNOT.Size = New System.Drawing.Size(80, 20)
        Me.radNOT.TabIndex = 1
        Me.radNOT.Text = "IF NOT"
        Me.radNOT.UseVisualStyleBackColor = True
        '
        'radRun
        '
        Me.radRun.Location = New System.Drawing.Point(190, 19)
        Me.radRun.Name = "radRun"
        Me.radRun.Size = New System.Drawing.Size(110, 20)
        Me.radRun.TabIndex = 2
        Me.radRun.Text = "RUN ACTION"
        Me.radRun.UseVisualStyleBackColor = True
        '
        'radFor
        '
        Me.radFor.Location = New System.Drawing.Point(320, 19)
        Me.radFor.Name = "radFor"
        Me.radFor.Size = New System.Drawing.Size(60, 20)
        Me.radFor.TabIndex = 3
        Me.radFor.Text = "FOR"
        Me.radFor.UseVisualStyleBackColor = True
        '
        'chkIfElse
        '
        Me.chkIfElse.Location = New System.Drawing.Point(420, 19)
        Me.chkIfElse.Name = "chkIfElse"
        Me.chkIfElse.Size = New System.Drawing.Size(70, 20)
        Me.chkIfElse.TabIndex = 4
        Me.chkIfElse.Text = "ELSE"
        Me.chkIfElse.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmb_2)
        Me.GroupBox2.Controls.Add(Me.cmb_2_Processes)
        Me.GroupBox2.Controls.Add(Me.cmbNetAdapters)
        Me.GroupBox2.Controls.Add(Me.txtMousePos2)
        Me.GroupBox2.Controls.Add(Me.DateTimePickerConditional2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "2. Object"
        '
        'cmb_2
        '
        Me.cmb_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_2.FormattingEnabled = True
        Me.cmb_2.Items.AddRange(New Object() {"LAST CONDITION", "FILE", "FILE SIZE", "FILE HASH", "FOLDER", "FOLDER SIZE", "FOLDER FILE COUNT", _
            "IDLE", "PROCESS NAME", "PROCESS ID", "TIME", "DATE", "TIME AND DATE", "KEYBOARD KEYPRESS", _
            "MOUSE POSITION EQUALS", "MOUSE POSITION NEAR", "NETWORK HOST PING REPLY", "NETWORK PACKET DETECTED", _
            "RECEIVE UDP PACKET STRING", "TCP PORT OPEN", "BOOLEAN VARIABLE", "STRING VARIABLE", _
            "INTEGER VARIABLE", "DECIMAL VARIABLE", "DETECT IMAGE", "PIXEL COLOR", "PIXEL VARIABLE", _
            "PIXEL RANGE", "CLIPBOARD", "WINDOW TITLE", "OCR"})
        Me.cmb_2.Location = New System.Drawing.Point(12, 19)
        Me.cmb_2.MaxDropDownItems = 16
        Me.cmb_2.Name = "cmb_2"
        Me.cmb_2.Size = New System.Drawing.Size(300, 21)
        Me.cmb_2.TabIndex = 0
        '
        'cmb_2_Processes
        '
        Me.cmb_2_Processes.FormattingEnabled = True
        Me.cmb_2_Processes.Location = New System.Drawing.Point(12, 48)
        Me.cmb_2_Processes.Name = "cmb_2_Processes"
        Me.cmb_2_Processes.Size = New System.Drawing.Size(300, 21)
        Me.cmb_2_Processes.Sorted = True
        Me.cmb_2_Processes.TabIndex = 1
        Me.cmb_2_Processes.Visible = False
        '
        'cmbNetAdapters
        '
        Me.cmbNetAdapters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNetAdapters.FormattingEnabled = True
        Me.cmbNetAdapters.Location = New System.Drawing.Point(12, 48)
        Me.cmbNetAdapters.Name = "cmbNetAdapters"
        Me.cmbNetAdapters.Size = New System.Drawing.Size(300, 21)
        Me.cmbNetAdapters.TabIndex = 2
        Me.cmbNetAdapters.Visible = False
        '
        'txtMousePos2
        '
        Me.txtMousePos2.Location = New System.Drawing.Point(12, 48)
        Me.txtMousePos2.Name = "txtMousePos2"
        Me.txtMousePos2.Size = New System.Drawing.Size(600, 20)
        Me.txtMousePos2.TabIndex = 3
        Me.txtMousePos2.Visible = False
        '
        'DateTimePickerConditional2
        '
        Me.DateTimePickerConditional2.Location = New System.Drawing.Point(12, 48)
        Me.DateTimePickerConditional2.Name = "DateTimePickerConditional2"
        Me.DateTimePickerConditional2.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePickerConditional2.TabIndex = 4
        Me.DateTimePickerConditional2.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmb_3)
        Me.GroupBox3.Controls.Add(Me.cmb3_Math)
        Me.GroupBox3.Controls.Add(Me.txtcmb3_math_val)
        Me.GroupBox3.Controls.Add(Me.txtcmb3Value)
        Me.GroupBox3.Controls.Add(Me.pbCurrentSize)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "3. Operator"
        '
        'cmb_3
        '
        Me.cmb_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_3.FormattingEnabled = True
        Me.cmb_3.Location = New System.Drawing.Point(12, 19)
        Me.cmb_3.MaxDropDownItems = 16
        Me.cmb_3.Name = "cmb_3"
        Me.cmb_3.Size = New System.Drawing.Size(300, 21)
        Me.cmb_3.TabIndex = 0
        '
        'cmb3_Math
        '
        Me.cmb3_Math.FormattingEnabled = True
        Me.cmb3_Math.Location = New System.Drawing.Point(320, 19)
        Me.cmb3_Math.Name = "cmb3_Math"
        Me.cmb3_Math.Size = New System.Drawing.Size(60, 21)
        Me.cmb3_Math.TabIndex = 3
        Me.cmb3_Math.Visible = False
        '
        'txtcmb3_math_val
        '
        Me.txtcmb3_math_val.Location = New System.Drawing.Point(388, 19)
        Me.txtcmb3_math_val.Name = "txtcmb3_math_val"
        Me.txtcmb3_math_val.Size = New System.Drawing.Size(100, 20)
        Me.txtcmb3_math_val.TabIndex = 4
        Me.txtcmb3_math_val.Visible = False
        '
        'txtcmb3Value
        '
        Me.txtcmb3Value.Location = New System.Drawing.Point(12, 48)
        Me.txtcmb3Value.Name = "txtcmb3Value"
        Me.txtcmb3Value.Size = New System.Drawing.Size(206, 20)
        Me.txtcmb3Value.TabIndex = 1
        Me.txtcmb3Value.Visible = False
        '
        'pbCurrentSize
        '
        Me.pbCurrentSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbCurrentSize.Image = My.Resources.Collect_24
        Me.pbCurrentSize.Location = New System.Drawing.Point(224, 46)
        Me.pbCurrentSize.Name = "pbCurrentSize"
        Me.pbCurrentSize.Size = New System.Drawing.Size(24, 24)
        Me.pbCurrentSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbCurrentSize.TabIndex = 2
        Me.pbCurrentSize.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbCurrentSize, "Calculate the current size")
        Me.pbCurrentSize.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmb_4)
        Me.GroupBox4.Controls.Add(Me.lbl4Object)
        Me.GroupBox4.Controls.Add(Me.txtcmb4Value)
        Me.GroupBox4.Controls.Add(Me.cmb4_Processes)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "4. Action"
        '
        'cmb_4
        '
        Me.cmb_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_4.FormattingEnabled = True
        Me.cmb_4.Items.AddRange(New Object() {"ADD MACRO FROM FILE", "ADD MACRO FROM URL", "CLEAR", "CONTINUE", "COPY TO CLIPBOARD", _
            "DECRYPT FILE (AES)", "DECRYPT FOLDER (AES)", "DEBUG", "DEFINE BOOLEAN VARIABLE", _
            "DEFINE DECIMAL VARIABLE", "DEFINE INTEGER VARIABLE", "DEFINE PIXEL RANGE VARIABLE", _
            "DEFINE STRING VARIABLE", "DOWNLOAD FROM URI", "DRAW", "ENCRYPT FILE (AES)", "ENCRYPT FOLDER (AES)", _
            "EXIT FOR", "EXIT", "FILE COPY", "FILE CREATE", "FILE DELETE", "FILE HASH", "FILE MOVE", _
            "GOTO MACRO LINE", "INPUT BOX", "INPUT FROM FILE", "KEYPRESS", "KEYPRESS FROM FILE", _
            "KILL PROCESS ID", "KILL PROCESS NAME", "LOAD MACRO", "LOAD MACRO FROM URL", "LOG OFF COMPUTER", _
            "MESSAGE PROMPT", "MOUSE CLICK", "MOUSE MOVEMENT", "MOUSE TO IMAGE", "MYSQL", "NEXT FOR", "OCR", _
            "OUTPUT TO FILE", "PASTE FROM CLIPBOARD", "PAUSE", "PIXEL CAPTURE", "PIXEL RANGE SAVE", _
            "PLAY SYSTEM SOUND", "REMOTE", "RESTART COMPUTER", "RUN MACRO INLINE", "RUN PROGRAM", _
            "RUN VIA CMD /C", "RUN VIA CMD /K", "SELECT WINDOW BY NAME", "SELECT WINDOW BY PROCESS ID", _
            "SEND UDP PACKET STRING", "SEND EMAIL", "SET TITLE", "SHUTDOWN COMPUTER", "STOP", "TEXT TO SPEECH", _
            "THEN", "THEN - ELSE", "WAIT HOURS", "WAIT MILLISECONDS", "WAIT MINUTES", "WAIT SECONDS"})
        Me.cmb_4.Location = New System.Drawing.Point(12, 19)
        Me.cmb_4.MaxDropDownItems = 16
        Me.cmb_4.Name = "cmb_4"
        Me.cmb_4.Size = New System.Drawing.Size(300, 21)
        Me.cmb_4.TabIndex = 0
        '
        'lbl4Object
        '
        Me.lbl4Object.AutoSize = True
        Me.lbl4Object.Location = New System.Drawing.Point(320, 22)
        Me.lbl4Object.Name = "lbl4Object"
        Me.lbl4Object.TabIndex = 3
        Me.lbl4Object.Visible = False
        '
        'txtcmb4Value
        '
        Me.txtcmb4Value.Location = New System.Drawing.Point(12, 48)
        Me.txtcmb4Value.Name = "txtcmb4Value"
        Me.txtcmb4Value.Size = New System.Drawing.Size(600, 20)
        Me.txtcmb4Value.TabIndex = 1
        Me.txtcmb4Value.Visible = False
        '
        'cmb4_Processes
        '
        Me.cmb4_Processes.FormattingEnabled = True
        Me.cmb4_Processes.Location = New System.Drawing.Point(12, 48)
        Me.cmb4_Processes.Name = "cmb4_Processes"
        Me.cmb4_Processes.Size = New System.Drawing.Size(300, 21)
        Me.cmb4_Processes.Sorted = True
        Me.cmb4_Processes.TabIndex = 2
        Me.cmb4_Processes.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rtxtConditionalText)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Statement"
        '
        'rtxtConditionalText
        '
        Me.rtxtConditionalText.ContextMenuStrip = Me.CMSOutput
        Me.rtxtConditionalText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtConditionalText.Name = "rtxtConditionalText"
        Me.rtxtConditionalText.TabIndex = 0
        Me.rtxtConditionalText.Text = ""
        '
        'EditAddConditional
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(640, 561)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanelPicBott)
        Me.Controls.Add(Me.MenuStripTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStripTop
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditAddConditional"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Condition"
        '
        'initial condition (the timers exist by now, CheckedChanged starts the preview timer)
        '
        Me.radIF.Checked = True
        Me.MenuStripTop.ResumeLayout(False)
        Me.MenuStripTop.PerformLayout()
        Me.CMSOutput.ResumeLayout(False)
        Me.TableLayoutPanelOkCan.ResumeLayout(False)
        Me.PanelPicBott.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PBYing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCurrentSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Sets the name and caption of one help or context menu item; the menu tree itself is built
    ''' with DropDownItems.AddRange in InitializeComponent.
    ''' </summary>
    Private Sub InitMenuItem(ByVal item As System.Windows.Forms.ToolStripMenuItem, ByVal strName As String, ByVal strText As String)
        item.Name = strName
        item.Text = strText
    End Sub

End Class
