<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.TimerMouseXY = New System.Windows.Forms.Timer(Me.components)
        Me.lstClick_Left = New System.Windows.Forms.ListBox()
        Me.CMS_lstClick_Left = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToMainMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaintPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddConditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddRemarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MassChangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveUpCTRLUPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveDownctrlDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutCTRLXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyCTRLCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteCTRLVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoopToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CoordinatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.YToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.XYToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkipMouseXYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseScrollToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseScrollUPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseScrollDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseClickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftClickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftClickDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftClickUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightClickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightClickDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightClickUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiddleClickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiddleClickDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiddleClickUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeyboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddANDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnindentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortNumericToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BWRun = New System.ComponentModel.BackgroundWorker()
        Me.TimerStartLeftClick = New System.Windows.Forms.Timer(Me.components)
        Me.BWCheckforUpdateStartup = New System.ComponentModel.BackgroundWorker()
        Me.StatusStrip_MainBottom = New System.Windows.Forms.StatusStrip()
        Me.PB_GrowShrink = New System.Windows.Forms.ToolStripDropDownButton()
        Me.GB_UP = New System.Windows.Forms.ToolStripMenuItem()
        Me.GB_Down = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblMouseXY = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblClickTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PBStatusClicks = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblPerc = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblConditionProgress = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip_MainTOP = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NetworkPacketsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScriptBuilderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.hashtoolstripmenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemMouseClicker = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsoleStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PluginsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMacroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadMacroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadTreeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MinimiseToTrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HotkeysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickLaunchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MacroQueueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MacroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VariablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteConnectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadedSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoundsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UninstallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScreenRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddMacroEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddConditionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddRemarkToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemVariables = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecordMouseMovementsF7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PlayMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PauseMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaybackSpeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FasterCustomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.resetToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ssToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sssToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlowerCustomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadMacroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventLogToolStrinpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiiniMouseMacroProToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MembershipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FAQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConditionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommandLineSwitchesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CybetorHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiniMouseMacroHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BugTrackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CybetorYoutubeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CybetorFacebookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CybetorTwitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkLoopMacro = New System.Windows.Forms.CheckBox()
        Me.BWSensitive_LESS_MORE = New System.ComponentModel.BackgroundWorker()
        Me.ToolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkOnTop = New System.Windows.Forms.CheckBox()
        Me.CMS_hide = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblLoop = New System.Windows.Forms.Label()
        Me.PBMacroErr = New System.Windows.Forms.PictureBox()
        Me.PBNotification = New System.Windows.Forms.PictureBox()
        Me.PBUpdateStatus = New System.Windows.Forms.PictureBox()
        Me.PBSaveas = New System.Windows.Forms.PictureBox()
        Me.PBSave = New System.Windows.Forms.PictureBox()
        Me.PBLoad = New System.Windows.Forms.PictureBox()
        Me.PBRecord = New System.Windows.Forms.PictureBox()
        Me.PBClear = New System.Windows.Forms.PictureBox()
        Me.PBStop = New System.Windows.Forms.PictureBox()
        Me.PBStopPlay = New System.Windows.Forms.PictureBox()
        Me.PBPlay = New System.Windows.Forms.PictureBox()
        Me.PBPause = New System.Windows.Forms.PictureBox()
        Me.chkMouseMovementEnabledDisabled = New System.Windows.Forms.CheckBox()
        Me.CMS_NFI = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MacroToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddMacroEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddConditionToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecordMouseMovementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordMacroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopMacroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearMacroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.PlayMacroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PauseMacroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopMacroToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FCToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fffToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ffToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ssToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sssToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SCToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMacroToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadMacroToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramOptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordOptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HotkeysToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickLaunchToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MacroQueueToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadedSettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MacroToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VariablesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoundsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UninstallToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.PanelTopRight = New System.Windows.Forms.Panel()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelBLeft = New System.Windows.Forms.Panel()
        Me.PanelCentre = New System.Windows.Forms.Panel()
        Me.PanelErrorReporting = New System.Windows.Forms.TableLayoutPanel()
        Me.TimerISRecording = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUpdateIcon = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialogMacro = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialogMacro = New System.Windows.Forms.OpenFileDialog()
        Me.BWArgs = New System.ComponentModel.BackgroundWorker()
        Me.NFI_Main = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BWMouseMove = New System.ComponentModel.BackgroundWorker()
        Me.BWLeftClickCaptureEvents = New System.ComponentModel.BackgroundWorker()
        Me.BWKeyCaptureEvents = New System.ComponentModel.BackgroundWorker()
        Me.BWUpdateInfo = New System.ComponentModel.BackgroundWorker()
        Me.BWMMMcount = New System.ComponentModel.BackgroundWorker()
        Me.TimerRemoveUpdateNotification = New System.Windows.Forms.Timer(Me.components)
        Me.BWRemoveUpdateNotification = New System.ComponentModel.BackgroundWorker()
        Me.TimerMassChangeWait = New System.Windows.Forms.Timer(Me.components)
        Me.TimerNetworkPacketsDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerConditionalDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerListner = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipPopCondition = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerScreenRecord = New System.Windows.Forms.Timer(Me.components)
        Me.CMS_lstClick_Left.SuspendLayout()
        Me.StatusStrip_MainBottom.SuspendLayout()
        Me.MenuStrip_MainTOP.SuspendLayout()
        Me.CMS_hide.SuspendLayout()
        CType(Me.PBMacroErr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBNotification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBUpdateStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBSaveas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBStopPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBPause, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_NFI.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.PanelTopRight.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.PanelBLeft.SuspendLayout()
        Me.PanelCentre.SuspendLayout()
        Me.PanelErrorReporting.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerMouseXY
        '
        Me.TimerMouseXY.Enabled = True
        Me.TimerMouseXY.Interval = 1
        '
        'lstClick_Left
        '
        Me.lstClick_Left.AllowDrop = True
        Me.lstClick_Left.ContextMenuStrip = Me.CMS_lstClick_Left
        Me.lstClick_Left.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstClick_Left.Font = New System.Drawing.Font("Palatino Linotype", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lstClick_Left.ForeColor = System.Drawing.Color.ForestGreen
        Me.lstClick_Left.FormattingEnabled = True
        Me.lstClick_Left.ItemHeight = 18
        Me.lstClick_Left.Location = New System.Drawing.Point(0, 0)
        Me.lstClick_Left.Name = "lstClick_Left"
        Me.lstClick_Left.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstClick_Left.Size = New System.Drawing.Size(347, 210)
        Me.lstClick_Left.TabIndex = 96
        Me.lstClick_Left.TabStop = False
        '
        'CMS_lstClick_Left
        '
        Me.CMS_lstClick_Left.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveEntryToolStripMenuItem, Me.GoToMainMenuItem, Me.RunEntryToolStripMenuItem, Me.AddEntryToolStripMenuItem, Me.AddConditionToolStripMenuItem, Me.AddRemarkToolStripMenuItem, Me.MassChangeToolStripMenuItem, Me.SortNumericToolStripMenuItem, Me.ClearListToolStripMenuItem, Me.PlayToolStripMenuItem, Me.SaveToolStripMenuItem, Me.LoadToolStripMenuItem, Me.OptionsToolStripMenuItem1})
        Me.CMS_lstClick_Left.Name = "CMS_lstClick_Left"
        Me.CMS_lstClick_Left.Size = New System.Drawing.Size(153, 290)
        '
        'RemoveEntryToolStripMenuItem
        '
        Me.RemoveEntryToolStripMenuItem.Image = CType(resources.GetObject("RemoveEntryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveEntryToolStripMenuItem.Name = "RemoveEntryToolStripMenuItem"
        Me.RemoveEntryToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RemoveEntryToolStripMenuItem.Text = "Remo&ve Entry"
        '
        'GoToMainMenuItem
        '
        Me.GoToMainMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoToToolStripMenuItem, Me.PaintPathToolStripMenuItem})
        Me.GoToMainMenuItem.Image = My.Resources.Resources.rightarrow
        Me.GoToMainMenuItem.Name = "GoToMainMenuItem"
        Me.GoToMainMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.GoToMainMenuItem.Text = "&Go to"
        '
        'GoToToolStripMenuItem
        '
        Me.GoToToolStripMenuItem.Image = CType(resources.GetObject("GoToToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GoToToolStripMenuItem.Name = "GoToToolStripMenuItem"
        Me.GoToToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.GoToToolStripMenuItem.Text = "&Go to"
        '
        'PaintPathToolStripMenuItem
        '
        Me.PaintPathToolStripMenuItem.Image = My.Resources.Resources.circlespath
        Me.PaintPathToolStripMenuItem.Name = "PaintPathToolStripMenuItem"
        Me.PaintPathToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.PaintPathToolStripMenuItem.Text = "&Paint path"
        '
        'RunEntryToolStripMenuItem
        '
        Me.RunEntryToolStripMenuItem.Image = CType(resources.GetObject("RunEntryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RunEntryToolStripMenuItem.Name = "RunEntryToolStripMenuItem"
        Me.RunEntryToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RunEntryToolStripMenuItem.Text = "&Run Entry"
        '
        'AddEntryToolStripMenuItem
        '
        Me.AddEntryToolStripMenuItem.Image = CType(resources.GetObject("AddEntryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddEntryToolStripMenuItem.Name = "AddEntryToolStripMenuItem"
        Me.AddEntryToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AddEntryToolStripMenuItem.Text = "&Add Entry"
        '
        'AddConditionToolStripMenuItem
        '
        Me.AddConditionToolStripMenuItem.Image = CType(resources.GetObject("AddConditionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddConditionToolStripMenuItem.Name = "AddConditionToolStripMenuItem"
        Me.AddConditionToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AddConditionToolStripMenuItem.Text = "Add &Condition"
        '
        'AddRemarkToolStripMenuItem
        '
        Me.AddRemarkToolStripMenuItem.Image = CType(resources.GetObject("AddRemarkToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddRemarkToolStripMenuItem.Name = "AddRemarkToolStripMenuItem"
        Me.AddRemarkToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AddRemarkToolStripMenuItem.Text = "Add &Remark"
        '
        'MassChangeToolStripMenuItem
        '
        Me.MassChangeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoveUpCTRLUPToolStripMenuItem, Me.MoveDownctrlDownToolStripMenuItem, Me.CutCTRLXToolStripMenuItem, Me.CopyCTRLCToolStripMenuItem, Me.PasteCTRLVToolStripMenuItem, Me.LoopToolStripMenuItem1, Me.CoordinatesToolStripMenuItem, Me.TimeToolStripMenuItem, Me.ValueToolStripMenuItem, Me.CommentToolStripMenuItem, Me.ManualToolStripMenuItem, Me.IndentToolStripMenuItem, Me.UnindentToolStripMenuItem})
        Me.MassChangeToolStripMenuItem.Image = CType(resources.GetObject("MassChangeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MassChangeToolStripMenuItem.Name = "MassChangeToolStripMenuItem"
        Me.MassChangeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.MassChangeToolStripMenuItem.Text = "&Mass Change"
        '
        'MoveUpCTRLUPToolStripMenuItem
        '
        Me.MoveUpCTRLUPToolStripMenuItem.Image = CType(resources.GetObject("MoveUpCTRLUPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MoveUpCTRLUPToolStripMenuItem.Name = "MoveUpCTRLUPToolStripMenuItem"
        Me.MoveUpCTRLUPToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.MoveUpCTRLUPToolStripMenuItem.Text = "Move Up (Ctrl+Up)"
        '
        'MoveDownctrlDownToolStripMenuItem
        '
        Me.MoveDownctrlDownToolStripMenuItem.Image = CType(resources.GetObject("MoveDownctrlDownToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MoveDownctrlDownToolStripMenuItem.Name = "MoveDownctrlDownToolStripMenuItem"
        Me.MoveDownctrlDownToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.MoveDownctrlDownToolStripMenuItem.Text = "Move Down (Ctrl+Down)"
        '
        'CutCTRLXToolStripMenuItem
        '
        Me.CutCTRLXToolStripMenuItem.Image = CType(resources.GetObject("CutCTRLXToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutCTRLXToolStripMenuItem.Name = "CutCTRLXToolStripMenuItem"
        Me.CutCTRLXToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.CutCTRLXToolStripMenuItem.Text = "Cut (Ctrl+X)"
        '
        'CopyCTRLCToolStripMenuItem
        '
        Me.CopyCTRLCToolStripMenuItem.Image = CType(resources.GetObject("CopyCTRLCToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyCTRLCToolStripMenuItem.Name = "CopyCTRLCToolStripMenuItem"
        Me.CopyCTRLCToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.CopyCTRLCToolStripMenuItem.Text = "Copy (Ctrl+C)"
        '
        'PasteCTRLVToolStripMenuItem
        '
        Me.PasteCTRLVToolStripMenuItem.Image = CType(resources.GetObject("PasteCTRLVToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteCTRLVToolStripMenuItem.Name = "PasteCTRLVToolStripMenuItem"
        Me.PasteCTRLVToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.PasteCTRLVToolStripMenuItem.Text = "Paste (Ctrl+V)"
        '
        'LoopToolStripMenuItem1
        '
        Me.LoopToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem1, Me.RemoveToolStripMenuItem1})
        Me.LoopToolStripMenuItem1.Image = My.Resources.Resources.loop_icon
        Me.LoopToolStripMenuItem1.Name = "LoopToolStripMenuItem1"
        Me.LoopToolStripMenuItem1.Size = New System.Drawing.Size(207, 22)
        Me.LoopToolStripMenuItem1.Text = "&Loop Line (Ctrl+L)"
        '
        'AddToolStripMenuItem1
        '
        Me.AddToolStripMenuItem1.Image = My.Resources.Resources.arrowcright
        Me.AddToolStripMenuItem1.Name = "AddToolStripMenuItem1"
        Me.AddToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.AddToolStripMenuItem1.Text = "&Add"
        '
        'RemoveToolStripMenuItem1
        '
        Me.RemoveToolStripMenuItem1.Image = My.Resources.Resources.arrowcleft
        Me.RemoveToolStripMenuItem1.Name = "RemoveToolStripMenuItem1"
        Me.RemoveToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.RemoveToolStripMenuItem1.Text = "&Remove"
        '
        'CoordinatesToolStripMenuItem
        '
        Me.CoordinatesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XToolStripMenuItem1, Me.YToolStripMenuItem1, Me.XYToolStripMenuItem1, Me.SkipMouseXYToolStripMenuItem})
        Me.CoordinatesToolStripMenuItem.Image = CType(resources.GetObject("CoordinatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CoordinatesToolStripMenuItem.Name = "CoordinatesToolStripMenuItem"
        Me.CoordinatesToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.CoordinatesToolStripMenuItem.Text = "X && Y &Position"
        '
        'XToolStripMenuItem1
        '
        Me.XToolStripMenuItem1.Image = CType(resources.GetObject("XToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.XToolStripMenuItem1.Name = "XToolStripMenuItem1"
        Me.XToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.XToolStripMenuItem1.Text = "&X"
        '
        'YToolStripMenuItem1
        '
        Me.YToolStripMenuItem1.Image = CType(resources.GetObject("YToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.YToolStripMenuItem1.Name = "YToolStripMenuItem1"
        Me.YToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.YToolStripMenuItem1.Text = "&Y"
        '
        'XYToolStripMenuItem1
        '
        Me.XYToolStripMenuItem1.Image = CType(resources.GetObject("XYToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.XYToolStripMenuItem1.Name = "XYToolStripMenuItem1"
        Me.XYToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.XYToolStripMenuItem1.Text = "X && Y"
        '
        'SkipMouseXYToolStripMenuItem
        '
        Me.SkipMouseXYToolStripMenuItem.Image = CType(resources.GetObject("SkipMouseXYToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SkipMouseXYToolStripMenuItem.Name = "SkipMouseXYToolStripMenuItem"
        Me.SkipMouseXYToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.SkipMouseXYToolStripMenuItem.Text = "&Skip Mouse X && Y  (Ctrl+-)"
        '
        'TimeToolStripMenuItem
        '
        Me.TimeToolStripMenuItem.Image = CType(resources.GetObject("TimeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TimeToolStripMenuItem.Name = "TimeToolStripMenuItem"
        Me.TimeToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.TimeToolStripMenuItem.Text = "&Time (Ctrl+T)"
        '
        'ValueToolStripMenuItem
        '
        Me.ValueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MouseToolStripMenuItem, Me.MouseScrollToolStripMenuItem, Me.MouseClickToolStripMenuItem, Me.KeyboardToolStripMenuItem, Me.AddANDToolStripMenuItem})
        Me.ValueToolStripMenuItem.Image = CType(resources.GetObject("ValueToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ValueToolStripMenuItem.Name = "ValueToolStripMenuItem"
        Me.ValueToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ValueToolStripMenuItem.Text = "&Action"
        '
        'MouseToolStripMenuItem
        '
        Me.MouseToolStripMenuItem.Image = CType(resources.GetObject("MouseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MouseToolStripMenuItem.Name = "MouseToolStripMenuItem"
        Me.MouseToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.MouseToolStripMenuItem.Text = "&Mouse Movement (Ctrl+M)"
        '
        'MouseScrollToolStripMenuItem
        '
        Me.MouseScrollToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MouseScrollUPToolStripMenuItem, Me.MouseScrollDownToolStripMenuItem})
        Me.MouseScrollToolStripMenuItem.Image = My.Resources.Resources.mousescroll
        Me.MouseScrollToolStripMenuItem.Name = "MouseScrollToolStripMenuItem"
        Me.MouseScrollToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.MouseScrollToolStripMenuItem.Text = "Mouse Wheel &Scroll"
        '
        'MouseScrollUPToolStripMenuItem
        '
        Me.MouseScrollUPToolStripMenuItem.Image = My.Resources.Resources.scrollup
        Me.MouseScrollUPToolStripMenuItem.Name = "MouseScrollUPToolStripMenuItem"
        Me.MouseScrollUPToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.MouseScrollUPToolStripMenuItem.Text = "Mouse Wheel Scroll &UP"
        '
        'MouseScrollDownToolStripMenuItem
        '
        Me.MouseScrollDownToolStripMenuItem.Image = My.Resources.Resources.scrolldown
        Me.MouseScrollDownToolStripMenuItem.Name = "MouseScrollDownToolStripMenuItem"
        Me.MouseScrollDownToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.MouseScrollDownToolStripMenuItem.Text = "Mouse Wheel Scroll &Down"
        '
        'MouseClickToolStripMenuItem
        '
        Me.MouseClickToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeftClickToolStripMenuItem, Me.LeftClickDownToolStripMenuItem, Me.LeftClickUpToolStripMenuItem, Me.RightClickToolStripMenuItem, Me.RightClickDownToolStripMenuItem, Me.RightClickUpToolStripMenuItem, Me.MiddleClickToolStripMenuItem, Me.MiddleClickDownToolStripMenuItem, Me.MiddleClickUpToolStripMenuItem})
        Me.MouseClickToolStripMenuItem.Image = CType(resources.GetObject("MouseClickToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MouseClickToolStripMenuItem.Name = "MouseClickToolStripMenuItem"
        Me.MouseClickToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.MouseClickToolStripMenuItem.Text = "Mouse &Click"
        '
        'LeftClickToolStripMenuItem
        '
        Me.LeftClickToolStripMenuItem.Image = CType(resources.GetObject("LeftClickToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LeftClickToolStripMenuItem.Name = "LeftClickToolStripMenuItem"
        Me.LeftClickToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.LeftClickToolStripMenuItem.Text = "&Left Click"
        '
        'LeftClickDownToolStripMenuItem
        '
        Me.LeftClickDownToolStripMenuItem.Image = CType(resources.GetObject("LeftClickDownToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LeftClickDownToolStripMenuItem.Name = "LeftClickDownToolStripMenuItem"
        Me.LeftClickDownToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.LeftClickDownToolStripMenuItem.Text = "Left Click Down"
        '
        'LeftClickUpToolStripMenuItem
        '
        Me.LeftClickUpToolStripMenuItem.Image = CType(resources.GetObject("LeftClickUpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LeftClickUpToolStripMenuItem.Name = "LeftClickUpToolStripMenuItem"
        Me.LeftClickUpToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.LeftClickUpToolStripMenuItem.Text = "Left Click Release"
        '
        'RightClickToolStripMenuItem
        '
        Me.RightClickToolStripMenuItem.Image = CType(resources.GetObject("RightClickToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RightClickToolStripMenuItem.Name = "RightClickToolStripMenuItem"
        Me.RightClickToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.RightClickToolStripMenuItem.Text = "Right Click"
        '
        'RightClickDownToolStripMenuItem
        '
        Me.RightClickDownToolStripMenuItem.Image = CType(resources.GetObject("RightClickDownToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RightClickDownToolStripMenuItem.Name = "RightClickDownToolStripMenuItem"
        Me.RightClickDownToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.RightClickDownToolStripMenuItem.Text = "Right Click Down"
        '
        'RightClickUpToolStripMenuItem
        '
        Me.RightClickUpToolStripMenuItem.Image = CType(resources.GetObject("RightClickUpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RightClickUpToolStripMenuItem.Name = "RightClickUpToolStripMenuItem"
        Me.RightClickUpToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.RightClickUpToolStripMenuItem.Text = "Right Click Release"
        '
        'MiddleClickToolStripMenuItem
        '
        Me.MiddleClickToolStripMenuItem.Image = CType(resources.GetObject("MiddleClickToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MiddleClickToolStripMenuItem.Name = "MiddleClickToolStripMenuItem"
        Me.MiddleClickToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.MiddleClickToolStripMenuItem.Text = "Middle Click"
        '
        'MiddleClickDownToolStripMenuItem
        '
        Me.MiddleClickDownToolStripMenuItem.Image = CType(resources.GetObject("MiddleClickDownToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MiddleClickDownToolStripMenuItem.Name = "MiddleClickDownToolStripMenuItem"
        Me.MiddleClickDownToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.MiddleClickDownToolStripMenuItem.Text = "Middle Click Down"
        '
        'MiddleClickUpToolStripMenuItem
        '
        Me.MiddleClickUpToolStripMenuItem.Image = CType(resources.GetObject("MiddleClickUpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MiddleClickUpToolStripMenuItem.Name = "MiddleClickUpToolStripMenuItem"
        Me.MiddleClickUpToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.MiddleClickUpToolStripMenuItem.Text = "Middle Click Release"
        '
        'KeyboardToolStripMenuItem
        '
        Me.KeyboardToolStripMenuItem.Image = CType(resources.GetObject("KeyboardToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KeyboardToolStripMenuItem.Name = "KeyboardToolStripMenuItem"
        Me.KeyboardToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.KeyboardToolStripMenuItem.Text = "&Keyboard Entry (Ctrl+K)"
        '
        'AddANDToolStripMenuItem
        '
        Me.AddANDToolStripMenuItem.Image = My.Resources.Resources.addAND
        Me.AddANDToolStripMenuItem.Name = "AddANDToolStripMenuItem"
        Me.AddANDToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AddANDToolStripMenuItem.Text = "&Add AND Action"
        '
        'CommentToolStripMenuItem
        '
        Me.CommentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.RemoveToolStripMenuItem})
        Me.CommentToolStripMenuItem.Image = My.Resources.Resources.comment
        Me.CommentToolStripMenuItem.Name = "CommentToolStripMenuItem"
        Me.CommentToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.CommentToolStripMenuItem.Text = "&Comment (Ctrl+Right)"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Image = My.Resources.Resources.arrowcright
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.AddToolStripMenuItem.Text = "&Add"
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Image = My.Resources.Resources.arrowcleft
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.RemoveToolStripMenuItem.Text = "&Remove"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.Image = CType(resources.GetObject("ManualToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ManualToolStripMenuItem.Text = "&Manual (Enter)"
        '
        'IndentToolStripMenuItem
        '
        Me.IndentToolStripMenuItem.Image = My.Resources.Resources.Unindent
        Me.IndentToolStripMenuItem.Name = "IndentToolStripMenuItem"
        Me.IndentToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.IndentToolStripMenuItem.Text = "&Indent (Ctrl+M)"
        '
        'UnindentToolStripMenuItem
        '
        Me.UnindentToolStripMenuItem.Image = My.Resources.Resources.indent
        Me.UnindentToolStripMenuItem.Name = "UnindentToolStripMenuItem"
        Me.UnindentToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.UnindentToolStripMenuItem.Text = "&Unindent (Ctrl+Shift+M)"
        '
        'SortNumericToolStripMenuItem
        '
        Me.SortNumericToolStripMenuItem.Image = CType(resources.GetObject("SortNumericToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SortNumericToolStripMenuItem.Name = "SortNumericToolStripMenuItem"
        Me.SortNumericToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SortNumericToolStripMenuItem.Text = "Re&list Rows"
        '
        'ClearListToolStripMenuItem
        '
        Me.ClearListToolStripMenuItem.Image = CType(resources.GetObject("ClearListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearListToolStripMenuItem.Name = "ClearListToolStripMenuItem"
        Me.ClearListToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClearListToolStripMenuItem.Text = "&Clear List"
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayToolStripMenuItem1, Me.LoopToolStripMenuItem})
        Me.PlayToolStripMenuItem.Image = CType(resources.GetObject("PlayToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PlayToolStripMenuItem.Text = "&Play Macro"
        '
        'PlayToolStripMenuItem1
        '
        Me.PlayToolStripMenuItem1.Image = CType(resources.GetObject("PlayToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PlayToolStripMenuItem1.Name = "PlayToolStripMenuItem1"
        Me.PlayToolStripMenuItem1.Size = New System.Drawing.Size(101, 22)
        Me.PlayToolStripMenuItem1.Text = "Play"
        '
        'LoopToolStripMenuItem
        '
        Me.LoopToolStripMenuItem.CheckOnClick = True
        Me.LoopToolStripMenuItem.Image = CType(resources.GetObject("LoopToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LoopToolStripMenuItem.Name = "LoopToolStripMenuItem"
        Me.LoopToolStripMenuItem.Size = New System.Drawing.Size(101, 22)
        Me.LoopToolStripMenuItem.Text = "Loop"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveToolStripMenuItem.Text = "&Save (Ctrl+S)"
        '
        'LoadToolStripMenuItem
        '
        Me.LoadToolStripMenuItem.Image = CType(resources.GetObject("LoadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LoadToolStripMenuItem.Text = "&Load (Ctrl+L)"
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.Image = CType(resources.GetObject("OptionsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.OptionsToolStripMenuItem1.Text = "&Options"
        '
        'BWRun
        '
        Me.BWRun.WorkerSupportsCancellation = True
        '
        'TimerStartLeftClick
        '
        Me.TimerStartLeftClick.Interval = 500
        '
        'StatusStrip_MainBottom
        '
        Me.StatusStrip_MainBottom.AllowMerge = False
        Me.StatusStrip_MainBottom.BackColor = System.Drawing.Color.White
        Me.StatusStrip_MainBottom.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.StatusStrip_MainBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PB_GrowShrink, Me.lblMouseXY, Me.lblClickTime, Me.PBStatusClicks, Me.lblPerc, Me.lblConditionProgress})
        Me.StatusStrip_MainBottom.Location = New System.Drawing.Point(0, 320)
        Me.StatusStrip_MainBottom.Name = "StatusStrip_MainBottom"
        Me.StatusStrip_MainBottom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip_MainBottom.Size = New System.Drawing.Size(347, 22)
        Me.StatusStrip_MainBottom.SizingGrip = False
        Me.StatusStrip_MainBottom.TabIndex = 105
        Me.ToolTipMain.SetToolTip(Me.StatusStrip_MainBottom, "Click to skip the condition")
        Me.ToolTipPopCondition.SetToolTip(Me.StatusStrip_MainBottom, "Click to skip the condition")
        '
        'PB_GrowShrink
        '
        Me.PB_GrowShrink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PB_GrowShrink.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GB_UP, Me.GB_Down})
        Me.PB_GrowShrink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PB_GrowShrink.Name = "PB_GrowShrink"
        Me.PB_GrowShrink.Size = New System.Drawing.Size(13, 20)
        Me.PB_GrowShrink.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'GB_UP
        '
        Me.GB_UP.BackgroundImage = My.Resources.Resources.up
        Me.GB_UP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GB_UP.Name = "GB_UP"
        Me.GB_UP.Size = New System.Drawing.Size(67, 22)
        '
        'GB_Down
        '
        Me.GB_Down.BackgroundImage = My.Resources.Resources.down
        Me.GB_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GB_Down.Name = "GB_Down"
        Me.GB_Down.Size = New System.Drawing.Size(67, 22)
        '
        'lblMouseXY
        '
        Me.lblMouseXY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMouseXY.Name = "lblMouseXY"
        Me.lblMouseXY.Size = New System.Drawing.Size(70, 17)
        Me.lblMouseXY.Text = "lblMouseXY"
        '
        'lblClickTime
        '
        Me.lblClickTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblClickTime.Name = "lblClickTime"
        Me.lblClickTime.Size = New System.Drawing.Size(72, 17)
        Me.lblClickTime.Text = "lblClickTime"
        '
        'PBStatusClicks
        '
        Me.PBStatusClicks.Name = "PBStatusClicks"
        Me.PBStatusClicks.Size = New System.Drawing.Size(113, 24)
        Me.PBStatusClicks.Step = 1
        Me.PBStatusClicks.Visible = False
        '
        'lblPerc
        '
        Me.lblPerc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPerc.Name = "lblPerc"
        Me.lblPerc.Size = New System.Drawing.Size(43, 17)
        Me.lblPerc.Text = "lblPerc"
        '
        'lblConditionProgress
        '
        Me.lblConditionProgress.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblConditionProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblConditionProgress.IsLink = True
        Me.lblConditionProgress.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblConditionProgress.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblConditionProgress.Name = "lblConditionProgress"
        Me.lblConditionProgress.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblConditionProgress.Size = New System.Drawing.Size(113, 17)
        Me.lblConditionProgress.Text = "lblConditionProgres"
        Me.lblConditionProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblConditionProgress.ToolTipText = "Click to skip the condition"
        Me.lblConditionProgress.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'MenuStrip_MainTOP
        '
        Me.MenuStrip_MainTOP.AutoSize = False
        Me.MenuStrip_MainTOP.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip_MainTOP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.MacroToolStripMenuItem, Me.EventLogToolStrinpMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip_MainTOP.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip_MainTOP.Name = "MenuStrip_MainTOP"
        Me.MenuStrip_MainTOP.Size = New System.Drawing.Size(347, 24)
        Me.MenuStrip_MainTOP.Stretch = False
        Me.MenuStrip_MainTOP.TabIndex = 107
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NetworkPacketsToolStripMenuItem, Me.RemoteToolStripMenuItem, Me.ScriptBuilderToolStripMenuItem, Me.hashtoolstripmenu, Me.ToolStripMenuItemMouseClicker, Me.ConsoleStripMenuItem2, Me.PluginsToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveMacroToolStripMenuItem1, Me.SaveAsToolStripMenuItem, Me.LoadMacroToolStripMenuItem1, Me.LoadTreeToolStripMenuItem, Me.RecentMacroToolStripMenuItem, Me.ToolStripSeparator4, Me.MinimiseToTrayToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Image = My.Resources.Resources.user_home
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(28, 20)
        Me.FileToolStripMenuItem.ToolTipText = "File"
        '
        'NetworkPacketsToolStripMenuItem
        '
        Me.NetworkPacketsToolStripMenuItem.Image = CType(resources.GetObject("NetworkPacketsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NetworkPacketsToolStripMenuItem.Name = "NetworkPacketsToolStripMenuItem"
        Me.NetworkPacketsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.NetworkPacketsToolStripMenuItem.Text = "&Network Packets"
        '
        'RemoteToolStripMenuItem
        '
        Me.RemoteToolStripMenuItem.Image = My.Resources.Resources.Remote_Network
        Me.RemoteToolStripMenuItem.Name = "RemoteToolStripMenuItem"
        Me.RemoteToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RemoteToolStripMenuItem.Text = "&Remote"
        '
        'ScriptBuilderToolStripMenuItem
        '
        Me.ScriptBuilderToolStripMenuItem.Image = CType(resources.GetObject("ScriptBuilderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ScriptBuilderToolStripMenuItem.Name = "ScriptBuilderToolStripMenuItem"
        Me.ScriptBuilderToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ScriptBuilderToolStripMenuItem.Text = "Script Builder"
        '
        'hashtoolstripmenu
        '
        Me.hashtoolstripmenu.Image = My.Resources.Resources.hash
        Me.hashtoolstripmenu.Name = "hashtoolstripmenu"
        Me.hashtoolstripmenu.Size = New System.Drawing.Size(162, 22)
        Me.hashtoolstripmenu.Text = "&Hash"
        '
        'ToolStripMenuItemMouseClicker
        '
        Me.ToolStripMenuItemMouseClicker.Image = My.Resources.Resources.mouse_ico1
        Me.ToolStripMenuItemMouseClicker.Name = "ToolStripMenuItemMouseClicker"
        Me.ToolStripMenuItemMouseClicker.Size = New System.Drawing.Size(162, 22)
        Me.ToolStripMenuItemMouseClicker.Text = "&Mouse Clicker"
        '
        'ConsoleStripMenuItem2
        '
        Me.ConsoleStripMenuItem2.Image = My.Resources.Resources.console
        Me.ConsoleStripMenuItem2.Name = "ConsoleStripMenuItem2"
        Me.ConsoleStripMenuItem2.Size = New System.Drawing.Size(162, 22)
        Me.ConsoleStripMenuItem2.Text = "&Terminal"
        '
        'PluginsToolStripMenuItem
        '
        Me.PluginsToolStripMenuItem.Image = My.Resources.Resources.plugicon
        Me.PluginsToolStripMenuItem.Name = "PluginsToolStripMenuItem"
        Me.PluginsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PluginsToolStripMenuItem.Text = "&Plugins"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(159, 6)
        '
        'SaveMacroToolStripMenuItem1
        '
        Me.SaveMacroToolStripMenuItem1.Image = CType(resources.GetObject("SaveMacroToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SaveMacroToolStripMenuItem1.Name = "SaveMacroToolStripMenuItem1"
        Me.SaveMacroToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.SaveMacroToolStripMenuItem1.Text = "&Save Macro"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Image = CType(resources.GetObject("SaveAsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &as"
        '
        'LoadMacroToolStripMenuItem1
        '
        Me.LoadMacroToolStripMenuItem1.Image = CType(resources.GetObject("LoadMacroToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.LoadMacroToolStripMenuItem1.Name = "LoadMacroToolStripMenuItem1"
        Me.LoadMacroToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.LoadMacroToolStripMenuItem1.Text = "&Load Macro"
        '
        'LoadTreeToolStripMenuItem
        '
        Me.LoadTreeToolStripMenuItem.Image = My.Resources.Resources.foldertree
        Me.LoadTreeToolStripMenuItem.Name = "LoadTreeToolStripMenuItem"
        Me.LoadTreeToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.LoadTreeToolStripMenuItem.Text = "Load Tree"
        '
        'RecentMacroToolStripMenuItem
        '
        Me.RecentMacroToolStripMenuItem.Image = My.Resources.Resources.recentfileload
        Me.RecentMacroToolStripMenuItem.Name = "RecentMacroToolStripMenuItem"
        Me.RecentMacroToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RecentMacroToolStripMenuItem.Text = "&Recent Macro"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(159, 6)
        '
        'MinimiseToTrayToolStripMenuItem
        '
        Me.MinimiseToTrayToolStripMenuItem.Checked = True
        Me.MinimiseToTrayToolStripMenuItem.CheckOnClick = True
        Me.MinimiseToTrayToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MinimiseToTrayToolStripMenuItem.Name = "MinimiseToTrayToolStripMenuItem"
        Me.MinimiseToTrayToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.MinimiseToTrayToolStripMenuItem.Text = "Minimize to tray"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Image = CType(resources.GetObject("CloseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CloseToolStripMenuItem.Text = "&Close"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramOptionsToolStripMenuItem, Me.RecordOptionsToolStripMenuItem, Me.HotkeysToolStripMenuItem, Me.QuickLaunchToolStripMenuItem, Me.MacroQueueToolStripMenuItem, Me.UpdatesToolStripMenuItem, Me.MacroToolStripMenuItem1, Me.VariablesToolStripMenuItem, Me.RemoteConnectionsToolStripMenuItem, Me.LoadedSettingsToolStripMenuItem, Me.EventLogToolStripMenuItem, Me.SoundsToolStripMenuItem, Me.UninstallToolStripMenuItem, Me.ScreenRecordToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Image = My.Resources.Resources.settings_5
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(28, 20)
        Me.OptionsToolStripMenuItem.ToolTipText = "Options"
        '
        'ProgramOptionsToolStripMenuItem
        '
        Me.ProgramOptionsToolStripMenuItem.Image = CType(resources.GetObject("ProgramOptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProgramOptionsToolStripMenuItem.Name = "ProgramOptionsToolStripMenuItem"
        Me.ProgramOptionsToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ProgramOptionsToolStripMenuItem.Text = "&Program Options"
        '
        'RecordOptionsToolStripMenuItem
        '
        Me.RecordOptionsToolStripMenuItem.Image = CType(resources.GetObject("RecordOptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecordOptionsToolStripMenuItem.Name = "RecordOptionsToolStripMenuItem"
        Me.RecordOptionsToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.RecordOptionsToolStripMenuItem.Text = "&Record Options"
        '
        'HotkeysToolStripMenuItem
        '
        Me.HotkeysToolStripMenuItem.Image = CType(resources.GetObject("HotkeysToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HotkeysToolStripMenuItem.Name = "HotkeysToolStripMenuItem"
        Me.HotkeysToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.HotkeysToolStripMenuItem.Text = "&Hotkeys"
        '
        'QuickLaunchToolStripMenuItem
        '
        Me.QuickLaunchToolStripMenuItem.Image = CType(resources.GetObject("QuickLaunchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuickLaunchToolStripMenuItem.Name = "QuickLaunchToolStripMenuItem"
        Me.QuickLaunchToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.QuickLaunchToolStripMenuItem.Text = "&Quick Launch"
        '
        'MacroQueueToolStripMenuItem
        '
        Me.MacroQueueToolStripMenuItem.Image = CType(resources.GetObject("MacroQueueToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MacroQueueToolStripMenuItem.Name = "MacroQueueToolStripMenuItem"
        Me.MacroQueueToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.MacroQueueToolStripMenuItem.Text = "Macro Q&ueue"
        '
        'UpdatesToolStripMenuItem
        '
        Me.UpdatesToolStripMenuItem.Image = CType(resources.GetObject("UpdatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UpdatesToolStripMenuItem.Name = "UpdatesToolStripMenuItem"
        Me.UpdatesToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.UpdatesToolStripMenuItem.Text = "&Updates"
        '
        'MacroToolStripMenuItem1
        '
        Me.MacroToolStripMenuItem1.Image = CType(resources.GetObject("MacroToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.MacroToolStripMenuItem1.Name = "MacroToolStripMenuItem1"
        Me.MacroToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.MacroToolStripMenuItem1.Text = "&Macro"
        '
        'VariablesToolStripMenuItem
        '
        Me.VariablesToolStripMenuItem.Image = CType(resources.GetObject("VariablesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VariablesToolStripMenuItem.Name = "VariablesToolStripMenuItem"
        Me.VariablesToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.VariablesToolStripMenuItem.Text = "&Variables"
        '
        'RemoteConnectionsToolStripMenuItem
        '
        Me.RemoteConnectionsToolStripMenuItem.Image = My.Resources.Resources.remote
        Me.RemoteConnectionsToolStripMenuItem.Name = "RemoteConnectionsToolStripMenuItem"
        Me.RemoteConnectionsToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.RemoteConnectionsToolStripMenuItem.Text = "&Remote &Connections"
        '
        'LoadedSettingsToolStripMenuItem
        '
        Me.LoadedSettingsToolStripMenuItem.Image = CType(resources.GetObject("LoadedSettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LoadedSettingsToolStripMenuItem.Name = "LoadedSettingsToolStripMenuItem"
        Me.LoadedSettingsToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.LoadedSettingsToolStripMenuItem.Text = "&Loaded Settings"
        '
        'EventLogToolStripMenuItem
        '
        Me.EventLogToolStripMenuItem.Image = My.Resources.Resources.openlog
        Me.EventLogToolStripMenuItem.Name = "EventLogToolStripMenuItem"
        Me.EventLogToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.EventLogToolStripMenuItem.Text = "&Event Log"
        '
        'SoundsToolStripMenuItem
        '
        Me.SoundsToolStripMenuItem.Image = CType(resources.GetObject("SoundsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SoundsToolStripMenuItem.Name = "SoundsToolStripMenuItem"
        Me.SoundsToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SoundsToolStripMenuItem.Text = "&Sounds"
        '
        'UninstallToolStripMenuItem
        '
        Me.UninstallToolStripMenuItem.Image = CType(resources.GetObject("UninstallToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UninstallToolStripMenuItem.Name = "UninstallToolStripMenuItem"
        Me.UninstallToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.UninstallToolStripMenuItem.Text = "&Uninstall"
        '
        'ScreenRecordToolStripMenuItem
        '
        Me.ScreenRecordToolStripMenuItem.Image = CType(resources.GetObject("ScreenRecordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ScreenRecordToolStripMenuItem.Name = "ScreenRecordToolStripMenuItem"
        Me.ScreenRecordToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ScreenRecordToolStripMenuItem.Text = "Screen Record"
        Me.ScreenRecordToolStripMenuItem.Visible = False
        '
        'MacroToolStripMenuItem
        '
        Me.MacroToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddMacroEntryToolStripMenuItem, Me.AddConditionToolStripMenuItem1, Me.AddRemarkToolStripMenuItem1, Me.ToolStripMenuItemVariables, Me.ToolStripSeparator2, Me.RecordMouseMovementsF7ToolStripMenuItem, Me.RecordMacroToolStripMenuItem, Me.StopRecordToolStripMenuItem, Me.ClearMacroToolStripMenuItem, Me.ToolStripSeparator1, Me.PlayMacroToolStripMenuItem, Me.PauseMacroToolStripMenuItem, Me.StopMacroToolStripMenuItem, Me.PlaybackSpeedToolStripMenuItem, Me.toolStripSeparator, Me.SaveMacroToolStripMenuItem, Me.SaveasToolStripMenuItem2, Me.LoadMacroToolStripMenuItem})
        Me.MacroToolStripMenuItem.Image = My.Resources.Resources.animals_mouse_on_top_of_a_cheese
        Me.MacroToolStripMenuItem.Name = "MacroToolStripMenuItem"
        Me.MacroToolStripMenuItem.Size = New System.Drawing.Size(28, 20)
        Me.MacroToolStripMenuItem.ToolTipText = "Macro"
        '
        'AddMacroEntryToolStripMenuItem
        '
        Me.AddMacroEntryToolStripMenuItem.Image = CType(resources.GetObject("AddMacroEntryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddMacroEntryToolStripMenuItem.Name = "AddMacroEntryToolStripMenuItem"
        Me.AddMacroEntryToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.AddMacroEntryToolStripMenuItem.Text = "&Add Macro Entry"
        '
        'AddConditionToolStripMenuItem1
        '
        Me.AddConditionToolStripMenuItem1.Image = CType(resources.GetObject("AddConditionToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AddConditionToolStripMenuItem1.Name = "AddConditionToolStripMenuItem1"
        Me.AddConditionToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.AddConditionToolStripMenuItem1.Text = "Add &Condition"
        '
        'AddRemarkToolStripMenuItem1
        '
        Me.AddRemarkToolStripMenuItem1.Image = CType(resources.GetObject("AddRemarkToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AddRemarkToolStripMenuItem1.Name = "AddRemarkToolStripMenuItem1"
        Me.AddRemarkToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.AddRemarkToolStripMenuItem1.Text = "Add &Remark"
        '
        'ToolStripMenuItemVariables
        '
        Me.ToolStripMenuItemVariables.Image = My.Resources.Resources.X
        Me.ToolStripMenuItemVariables.Name = "ToolStripMenuItemVariables"
        Me.ToolStripMenuItemVariables.Size = New System.Drawing.Size(216, 22)
        Me.ToolStripMenuItemVariables.Text = "&Variables List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(213, 6)
        '
        'RecordMouseMovementsF7ToolStripMenuItem
        '
        Me.RecordMouseMovementsF7ToolStripMenuItem.Image = CType(resources.GetObject("RecordMouseMovementsF7ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecordMouseMovementsF7ToolStripMenuItem.Name = "RecordMouseMovementsF7ToolStripMenuItem"
        Me.RecordMouseMovementsF7ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RecordMouseMovementsF7ToolStripMenuItem.Text = "Record Mouse Movements"
        '
        'RecordMacroToolStripMenuItem
        '
        Me.RecordMacroToolStripMenuItem.Image = CType(resources.GetObject("RecordMacroToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecordMacroToolStripMenuItem.Name = "RecordMacroToolStripMenuItem"
        Me.RecordMacroToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RecordMacroToolStripMenuItem.Text = "&Record Macro "
        '
        'StopRecordToolStripMenuItem
        '
        Me.StopRecordToolStripMenuItem.Image = CType(resources.GetObject("StopRecordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StopRecordToolStripMenuItem.Name = "StopRecordToolStripMenuItem"
        Me.StopRecordToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.StopRecordToolStripMenuItem.Text = "&Stop Record "
        '
        'ClearMacroToolStripMenuItem
        '
        Me.ClearMacroToolStripMenuItem.Image = CType(resources.GetObject("ClearMacroToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearMacroToolStripMenuItem.Name = "ClearMacroToolStripMenuItem"
        Me.ClearMacroToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ClearMacroToolStripMenuItem.Text = "&Clear Macro"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(213, 6)
        '
        'PlayMacroToolStripMenuItem
        '
        Me.PlayMacroToolStripMenuItem.Image = CType(resources.GetObject("PlayMacroToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PlayMacroToolStripMenuItem.Name = "PlayMacroToolStripMenuItem"
        Me.PlayMacroToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.PlayMacroToolStripMenuItem.Text = "&Play Macro"
        '
        'PauseMacroToolStripMenuItem
        '
        Me.PauseMacroToolStripMenuItem.Image = CType(resources.GetObject("PauseMacroToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PauseMacroToolStripMenuItem.Name = "PauseMacroToolStripMenuItem"
        Me.PauseMacroToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.PauseMacroToolStripMenuItem.Text = "&Pause Macro"
        '
        'StopMacroToolStripMenuItem
        '
        Me.StopMacroToolStripMenuItem.Image = CType(resources.GetObject("StopMacroToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StopMacroToolStripMenuItem.Name = "StopMacroToolStripMenuItem"
        Me.StopMacroToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.StopMacroToolStripMenuItem.Text = "&Stop Macro"
        '
        'PlaybackSpeedToolStripMenuItem
        '
        Me.PlaybackSpeedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FasterCustomToolStripMenuItem, Me.fffToolStripMenuItem, Me.ffToolStripMenuItem, Me.fToolStripMenuItem, Me.resetToolStripMenuItem2, Me.sToolStripMenuItem, Me.ssToolStripMenuItem, Me.sssToolStripMenuItem, Me.SlowerCustomToolStripMenuItem})
        Me.PlaybackSpeedToolStripMenuItem.Image = My.Resources.Resources.PlaybackSpeed
        Me.PlaybackSpeedToolStripMenuItem.Name = "PlaybackSpeedToolStripMenuItem"
        Me.PlaybackSpeedToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.PlaybackSpeedToolStripMenuItem.Text = "Playback Speed"
        '
        'FasterCustomToolStripMenuItem
        '
        Me.FasterCustomToolStripMenuItem.Image = My.Resources.Resources.swipeup
        Me.FasterCustomToolStripMenuItem.Name = "FasterCustomToolStripMenuItem"
        Me.FasterCustomToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.FasterCustomToolStripMenuItem.Text = "Faster Custom"
        '
        'fffToolStripMenuItem
        '
        Me.fffToolStripMenuItem.Image = My.Resources.Resources._4_circ
        Me.fffToolStripMenuItem.Name = "fffToolStripMenuItem"
        Me.fffToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.fffToolStripMenuItem.Text = "Faster x4"
        Me.fffToolStripMenuItem.ToolTipText = "Faster x3"
        '
        'ffToolStripMenuItem
        '
        Me.ffToolStripMenuItem.Image = My.Resources.Resources._3_circ
        Me.ffToolStripMenuItem.Name = "ffToolStripMenuItem"
        Me.ffToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ffToolStripMenuItem.Text = "Faster x3"
        Me.ffToolStripMenuItem.ToolTipText = "Faster x2"
        '
        'fToolStripMenuItem
        '
        Me.fToolStripMenuItem.Image = My.Resources.Resources._2_circ
        Me.fToolStripMenuItem.Name = "fToolStripMenuItem"
        Me.fToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.fToolStripMenuItem.Text = "Faster x2"
        Me.fToolStripMenuItem.ToolTipText = "Faster x1"
        '
        'resetToolStripMenuItem2
        '
        Me.resetToolStripMenuItem2.Image = My.Resources.Resources._0_circ
        Me.resetToolStripMenuItem2.Name = "resetToolStripMenuItem2"
        Me.resetToolStripMenuItem2.Size = New System.Drawing.Size(154, 22)
        Me.resetToolStripMenuItem2.Text = "Reset"
        Me.resetToolStripMenuItem2.ToolTipText = "Reset"
        '
        'sToolStripMenuItem
        '
        Me.sToolStripMenuItem.Image = My.Resources.Resources._2_circ
        Me.sToolStripMenuItem.Name = "sToolStripMenuItem"
        Me.sToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.sToolStripMenuItem.Text = "Slower x2"
        Me.sToolStripMenuItem.ToolTipText = "Slower x1"
        '
        'ssToolStripMenuItem
        '
        Me.ssToolStripMenuItem.Image = My.Resources.Resources._3_circ
        Me.ssToolStripMenuItem.Name = "ssToolStripMenuItem"
        Me.ssToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ssToolStripMenuItem.Text = "Slower x3"
        Me.ssToolStripMenuItem.ToolTipText = "Slower x2"
        '
        'sssToolStripMenuItem
        '
        Me.sssToolStripMenuItem.Image = My.Resources.Resources._4_circ
        Me.sssToolStripMenuItem.Name = "sssToolStripMenuItem"
        Me.sssToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.sssToolStripMenuItem.Text = "Slower x4"
        Me.sssToolStripMenuItem.ToolTipText = "Slower x3"
        '
        'SlowerCustomToolStripMenuItem
        '
        Me.SlowerCustomToolStripMenuItem.Image = My.Resources.Resources.swipedown
        Me.SlowerCustomToolStripMenuItem.Name = "SlowerCustomToolStripMenuItem"
        Me.SlowerCustomToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SlowerCustomToolStripMenuItem.Text = "Slower Custom"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(213, 6)
        '
        'SaveMacroToolStripMenuItem
        '
        Me.SaveMacroToolStripMenuItem.Image = CType(resources.GetObject("SaveMacroToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveMacroToolStripMenuItem.Name = "SaveMacroToolStripMenuItem"
        Me.SaveMacroToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.SaveMacroToolStripMenuItem.Text = "Sa&ve Macro (Ctrl+S)"
        '
        'SaveasToolStripMenuItem2
        '
        Me.SaveasToolStripMenuItem2.Image = CType(resources.GetObject("SaveasToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.SaveasToolStripMenuItem2.Name = "SaveasToolStripMenuItem2"
        Me.SaveasToolStripMenuItem2.Size = New System.Drawing.Size(216, 22)
        Me.SaveasToolStripMenuItem2.Text = "Save &as"
        '
        'LoadMacroToolStripMenuItem
        '
        Me.LoadMacroToolStripMenuItem.Image = CType(resources.GetObject("LoadMacroToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LoadMacroToolStripMenuItem.Name = "LoadMacroToolStripMenuItem"
        Me.LoadMacroToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.LoadMacroToolStripMenuItem.Text = "&Load Macro (Ctrl+L)"
        '
        'EventLogToolStrinpMenuItem
        '
        Me.EventLogToolStrinpMenuItem.Image = My.Resources.Resources.openlog
        Me.EventLogToolStrinpMenuItem.Name = "EventLogToolStrinpMenuItem"
        Me.EventLogToolStrinpMenuItem.Size = New System.Drawing.Size(28, 20)
        Me.EventLogToolStrinpMenuItem.ToolTipText = "Event Log"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MiiniMouseMacroProToolStripMenuItem, Me.MembershipToolStripMenuItem, Me.ForumToolStripMenuItem, Me.FAQToolStripMenuItem, Me.ConditionsToolStripMenuItem, Me.KeysToolStripMenuItem, Me.CommandLineSwitchesToolStripMenuItem, Me.CybetorHomeToolStripMenuItem, Me.MiniMouseMacroHomeToolStripMenuItem, Me.BugTrackToolStripMenuItem, Me.ContactToolStripMenuItem, Me.CybetorYoutubeToolStripMenuItem, Me.CybetorFacebookToolStripMenuItem, Me.CybetorTwitterToolStripMenuItem, Me.ToolStripSeparator5, Me.DonateToolStripMenuItem, Me.AboutToolStripMenuItem1})
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.system_help_3
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(28, 20)
        Me.AboutToolStripMenuItem.ToolTipText = "About"
        '
        'MiiniMouseMacroProToolStripMenuItem
        '
        Me.MiiniMouseMacroProToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.MiiniMouseMacroProToolStripMenuItem.Image = CType(resources.GetObject("MiiniMouseMacroProToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MiiniMouseMacroProToolStripMenuItem.Name = "MiiniMouseMacroProToolStripMenuItem"
        Me.MiiniMouseMacroProToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.MiiniMouseMacroProToolStripMenuItem.Text = "&Mini Mouse Macro Pro"
        '
        'MembershipToolStripMenuItem
        '
        Me.MembershipToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MembershipToolStripMenuItem.Image = My.Resources.Resources.Digital_Patreon_Logo_FieryCoral
        Me.MembershipToolStripMenuItem.Name = "MembershipToolStripMenuItem"
        Me.MembershipToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.MembershipToolStripMenuItem.Text = "Patron"
        '
        'ForumToolStripMenuItem
        '
        Me.ForumToolStripMenuItem.Image = My.Resources.Resources.forum
        Me.ForumToolStripMenuItem.Name = "ForumToolStripMenuItem"
        Me.ForumToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ForumToolStripMenuItem.Text = "&Forum"
        '
        'FAQToolStripMenuItem
        '
        Me.FAQToolStripMenuItem.Image = My.Resources.Resources.questionmark
        Me.FAQToolStripMenuItem.Name = "FAQToolStripMenuItem"
        Me.FAQToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.FAQToolStripMenuItem.Text = "&FAQ"
        '
        'ConditionsToolStripMenuItem
        '
        Me.ConditionsToolStripMenuItem.Image = CType(resources.GetObject("ConditionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConditionsToolStripMenuItem.Name = "ConditionsToolStripMenuItem"
        Me.ConditionsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ConditionsToolStripMenuItem.Text = "Condition statements"
        '
        'KeysToolStripMenuItem
        '
        Me.KeysToolStripMenuItem.Image = CType(resources.GetObject("KeysToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KeysToolStripMenuItem.Name = "KeysToolStripMenuItem"
        Me.KeysToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.KeysToolStripMenuItem.Text = "&HotKeys"
        '
        'CommandLineSwitchesToolStripMenuItem
        '
        Me.CommandLineSwitchesToolStripMenuItem.Image = CType(resources.GetObject("CommandLineSwitchesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CommandLineSwitchesToolStripMenuItem.Name = "CommandLineSwitchesToolStripMenuItem"
        Me.CommandLineSwitchesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CommandLineSwitchesToolStripMenuItem.Text = "Command line switches"
        '
        'CybetorHomeToolStripMenuItem
        '
        Me.CybetorHomeToolStripMenuItem.Image = CType(resources.GetObject("CybetorHomeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CybetorHomeToolStripMenuItem.Name = "CybetorHomeToolStripMenuItem"
        Me.CybetorHomeToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CybetorHomeToolStripMenuItem.Text = "&Cybetor Home"
        '
        'MiniMouseMacroHomeToolStripMenuItem
        '
        Me.MiniMouseMacroHomeToolStripMenuItem.Image = CType(resources.GetObject("MiniMouseMacroHomeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MiniMouseMacroHomeToolStripMenuItem.Name = "MiniMouseMacroHomeToolStripMenuItem"
        Me.MiniMouseMacroHomeToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.MiniMouseMacroHomeToolStripMenuItem.Text = "&Mini Mouse Macro Home"
        '
        'BugTrackToolStripMenuItem
        '
        Me.BugTrackToolStripMenuItem.Image = My.Resources.Resources.bug
        Me.BugTrackToolStripMenuItem.Name = "BugTrackToolStripMenuItem"
        Me.BugTrackToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.BugTrackToolStripMenuItem.Text = "&Bug Track"
        '
        'ContactToolStripMenuItem
        '
        Me.ContactToolStripMenuItem.Image = CType(resources.GetObject("ContactToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContactToolStripMenuItem.Name = "ContactToolStripMenuItem"
        Me.ContactToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ContactToolStripMenuItem.Text = "&Contact"
        '
        'CybetorYoutubeToolStripMenuItem
        '
        Me.CybetorYoutubeToolStripMenuItem.Image = CType(resources.GetObject("CybetorYoutubeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CybetorYoutubeToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CybetorYoutubeToolStripMenuItem.Name = "CybetorYoutubeToolStripMenuItem"
        Me.CybetorYoutubeToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CybetorYoutubeToolStripMenuItem.Text = "Cybetor @ Youtube"
        '
        'CybetorFacebookToolStripMenuItem
        '
        Me.CybetorFacebookToolStripMenuItem.Image = CType(resources.GetObject("CybetorFacebookToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CybetorFacebookToolStripMenuItem.Name = "CybetorFacebookToolStripMenuItem"
        Me.CybetorFacebookToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CybetorFacebookToolStripMenuItem.Text = "Cybetor @ Facebook"
        '
        'CybetorTwitterToolStripMenuItem
        '
        Me.CybetorTwitterToolStripMenuItem.Image = CType(resources.GetObject("CybetorTwitterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CybetorTwitterToolStripMenuItem.Name = "CybetorTwitterToolStripMenuItem"
        Me.CybetorTwitterToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CybetorTwitterToolStripMenuItem.Text = "Cybetor @ Twitter"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(207, 6)
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.Image = CType(resources.GetObject("DonateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DonateToolStripMenuItem.Text = "&Donate"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Image = CType(resources.GetObject("AboutToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.AboutToolStripMenuItem1.Text = "&About"
        '
        'chkLoopMacro
        '
        Me.chkLoopMacro.AutoSize = True
        Me.chkLoopMacro.Location = New System.Drawing.Point(109, 6)
        Me.chkLoopMacro.Name = "chkLoopMacro"
        Me.chkLoopMacro.Size = New System.Drawing.Size(38, 17)
        Me.chkLoopMacro.TabIndex = 5
        Me.chkLoopMacro.Text = "    "
        Me.chkLoopMacro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTipMain.SetToolTip(Me.chkLoopMacro, "Loop Macro")
        Me.chkLoopMacro.UseVisualStyleBackColor = True
        '
        'BWSensitive_LESS_MORE
        '
        '
        'chkOnTop
        '
        Me.chkOnTop.AutoSize = True
        Me.chkOnTop.BackColor = System.Drawing.Color.White
        Me.chkOnTop.ContextMenuStrip = Me.CMS_hide
        Me.chkOnTop.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkOnTop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkOnTop.Location = New System.Drawing.Point(3, 3)
        Me.chkOnTop.Name = "chkOnTop"
        Me.chkOnTop.Size = New System.Drawing.Size(64, 19)
        Me.chkOnTop.TabIndex = 125
        Me.chkOnTop.Text = "On Top"
        Me.ToolTipMain.SetToolTip(Me.chkOnTop, "Enable to keep the window on top of all other windows.")
        Me.chkOnTop.UseVisualStyleBackColor = False
        '
        'CMS_hide
        '
        Me.CMS_hide.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.CMS_hide.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideToolStripMenuItem})
        Me.CMS_hide.Name = "CMS_hide"
        Me.CMS_hide.Size = New System.Drawing.Size(100, 26)
        '
        'HideToolStripMenuItem
        '
        Me.HideToolStripMenuItem.Name = "HideToolStripMenuItem"
        Me.HideToolStripMenuItem.Size = New System.Drawing.Size(99, 22)
        Me.HideToolStripMenuItem.Text = "Hide"
        '
        'lblLoop
        '
        Me.lblLoop.AutoSize = True
        Me.lblLoop.BackColor = System.Drawing.Color.White
        Me.lblLoop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLoop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLoop.Location = New System.Drawing.Point(122, 7)
        Me.lblLoop.Name = "lblLoop"
        Me.lblLoop.Size = New System.Drawing.Size(31, 13)
        Me.lblLoop.TabIndex = 128
        Me.lblLoop.Text = "Loop"
        Me.ToolTipMain.SetToolTip(Me.lblLoop, "Custom Loop Count")
        '
        'PBMacroErr
        '
        Me.PBMacroErr.BackColor = System.Drawing.Color.White
        Me.PBMacroErr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PBMacroErr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBMacroErr.Image = CType(resources.GetObject("PBMacroErr.Image"), System.Drawing.Image)
        Me.PBMacroErr.Location = New System.Drawing.Point(167, 3)
        Me.PBMacroErr.Name = "PBMacroErr"
        Me.PBMacroErr.Size = New System.Drawing.Size(15, 11)
        Me.PBMacroErr.TabIndex = 129
        Me.PBMacroErr.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBMacroErr, "Playback Error Report")
        Me.PBMacroErr.Visible = False
        '
        'PBNotification
        '
        Me.PBNotification.BackColor = System.Drawing.Color.White
        Me.PBNotification.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PBNotification.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBNotification.Image = CType(resources.GetObject("PBNotification.Image"), System.Drawing.Image)
        Me.PBNotification.Location = New System.Drawing.Point(142, 27)
        Me.PBNotification.Name = "PBNotification"
        Me.PBNotification.Size = New System.Drawing.Size(15, 15)
        Me.PBNotification.TabIndex = 127
        Me.PBNotification.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBNotification, "There is an Update Available")
        Me.PBNotification.Visible = False
        '
        'PBUpdateStatus
        '
        Me.PBUpdateStatus.BackColor = System.Drawing.Color.White
        Me.PBUpdateStatus.BackgroundImage = CType(resources.GetObject("PBUpdateStatus.BackgroundImage"), System.Drawing.Image)
        Me.PBUpdateStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBUpdateStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBUpdateStatus.Location = New System.Drawing.Point(0, 21)
        Me.PBUpdateStatus.Name = "PBUpdateStatus"
        Me.PBUpdateStatus.Size = New System.Drawing.Size(23, 21)
        Me.PBUpdateStatus.TabIndex = 119
        Me.PBUpdateStatus.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBUpdateStatus, "Update Status")
        '
        'PBSaveas
        '
        Me.PBSaveas.BackColor = System.Drawing.Color.White
        Me.PBSaveas.BackgroundImage = CType(resources.GetObject("PBSaveas.BackgroundImage"), System.Drawing.Image)
        Me.PBSaveas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBSaveas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBSaveas.Location = New System.Drawing.Point(6, 11)
        Me.PBSaveas.Name = "PBSaveas"
        Me.PBSaveas.Size = New System.Drawing.Size(23, 21)
        Me.PBSaveas.TabIndex = 122
        Me.PBSaveas.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBSaveas, "Save as")
        '
        'PBSave
        '
        Me.PBSave.BackColor = System.Drawing.Color.White
        Me.PBSave.BackgroundImage = CType(resources.GetObject("PBSave.BackgroundImage"), System.Drawing.Image)
        Me.PBSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBSave.Location = New System.Drawing.Point(33, 11)
        Me.PBSave.Name = "PBSave"
        Me.PBSave.Size = New System.Drawing.Size(23, 21)
        Me.PBSave.TabIndex = 120
        Me.PBSave.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBSave, "Save Macro")
        '
        'PBLoad
        '
        Me.PBLoad.BackColor = System.Drawing.Color.White
        Me.PBLoad.BackgroundImage = CType(resources.GetObject("PBLoad.BackgroundImage"), System.Drawing.Image)
        Me.PBLoad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBLoad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBLoad.Location = New System.Drawing.Point(60, 11)
        Me.PBLoad.Name = "PBLoad"
        Me.PBLoad.Size = New System.Drawing.Size(23, 21)
        Me.PBLoad.TabIndex = 121
        Me.PBLoad.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBLoad, "Load Macro from folder")
        '
        'PBRecord
        '
        Me.PBRecord.BackColor = System.Drawing.Color.White
        Me.PBRecord.BackgroundImage = My.Resources.Resources.media_record
        Me.PBRecord.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBRecord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBRecord.Location = New System.Drawing.Point(12, 3)
        Me.PBRecord.Name = "PBRecord"
        Me.PBRecord.Size = New System.Drawing.Size(23, 21)
        Me.PBRecord.TabIndex = 113
        Me.PBRecord.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBRecord, "Record")
        '
        'PBClear
        '
        Me.PBClear.BackColor = System.Drawing.Color.White
        Me.PBClear.BackgroundImage = CType(resources.GetObject("PBClear.BackgroundImage"), System.Drawing.Image)
        Me.PBClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBClear.Location = New System.Drawing.Point(70, 3)
        Me.PBClear.Name = "PBClear"
        Me.PBClear.Size = New System.Drawing.Size(23, 21)
        Me.PBClear.TabIndex = 117
        Me.PBClear.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBClear, "Clear Macro List")
        '
        'PBStop
        '
        Me.PBStop.BackColor = System.Drawing.Color.White
        Me.PBStop.BackgroundImage = CType(resources.GetObject("PBStop.BackgroundImage"), System.Drawing.Image)
        Me.PBStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBStop.Location = New System.Drawing.Point(41, 3)
        Me.PBStop.Name = "PBStop"
        Me.PBStop.Size = New System.Drawing.Size(23, 21)
        Me.PBStop.TabIndex = 118
        Me.PBStop.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBStop, "Stop Recording")
        '
        'PBStopPlay
        '
        Me.PBStopPlay.BackColor = System.Drawing.Color.White
        Me.PBStopPlay.BackgroundImage = CType(resources.GetObject("PBStopPlay.BackgroundImage"), System.Drawing.Image)
        Me.PBStopPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBStopPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBStopPlay.Location = New System.Drawing.Point(23, 3)
        Me.PBStopPlay.Name = "PBStopPlay"
        Me.PBStopPlay.Size = New System.Drawing.Size(23, 21)
        Me.PBStopPlay.TabIndex = 114
        Me.PBStopPlay.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBStopPlay, "Stop Macro")
        '
        'PBPlay
        '
        Me.PBPlay.BackColor = System.Drawing.Color.White
        Me.PBPlay.BackgroundImage = CType(resources.GetObject("PBPlay.BackgroundImage"), System.Drawing.Image)
        Me.PBPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBPlay.Location = New System.Drawing.Point(51, 3)
        Me.PBPlay.Name = "PBPlay"
        Me.PBPlay.Size = New System.Drawing.Size(23, 21)
        Me.PBPlay.TabIndex = 115
        Me.PBPlay.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBPlay, "Play Macro")
        '
        'PBPause
        '
        Me.PBPause.BackColor = System.Drawing.Color.White
        Me.PBPause.BackgroundImage = CType(resources.GetObject("PBPause.BackgroundImage"), System.Drawing.Image)
        Me.PBPause.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBPause.Location = New System.Drawing.Point(79, 3)
        Me.PBPause.Name = "PBPause"
        Me.PBPause.Size = New System.Drawing.Size(23, 21)
        Me.PBPause.TabIndex = 116
        Me.PBPause.TabStop = False
        Me.ToolTipMain.SetToolTip(Me.PBPause, "Pause Macro")
        '
        'chkMouseMovementEnabledDisabled
        '
        Me.chkMouseMovementEnabledDisabled.AutoSize = True
        Me.chkMouseMovementEnabledDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkMouseMovementEnabledDisabled.Location = New System.Drawing.Point(98, 7)
        Me.chkMouseMovementEnabledDisabled.Name = "chkMouseMovementEnabledDisabled"
        Me.chkMouseMovementEnabledDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMouseMovementEnabledDisabled.Size = New System.Drawing.Size(58, 17)
        Me.chkMouseMovementEnabledDisabled.TabIndex = 126
        Me.chkMouseMovementEnabledDisabled.Text = "Mouse"
        Me.chkMouseMovementEnabledDisabled.UseVisualStyleBackColor = True
        '
        'CMS_NFI
        '
        Me.CMS_NFI.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.MacroToolStripMenuItem3, Me.OptionsToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.CMS_NFI.Name = "CMS_NFI"
        Me.CMS_NFI.Size = New System.Drawing.Size(117, 92)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'MacroToolStripMenuItem3
        '
        Me.MacroToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddMacroEntryToolStripMenuItem1, Me.AddConditionToolStripMenuItem2, Me.ToolStripSeparator8, Me.RecordMouseMovementsToolStripMenuItem, Me.RecordMacroToolStripMenuItem1, Me.StopMacroToolStripMenuItem1, Me.ClearMacroToolStripMenuItem1, Me.ToolStripSeparator6, Me.PlayMacroToolStripMenuItem1, Me.PauseMacroToolStripMenuItem1, Me.StopMacroToolStripMenuItem2, Me.ToolStripMenuItem1, Me.ToolStripSeparator7, Me.SaveMacroToolStripMenuItem2, Me.SaveAsToolStripMenuItem1, Me.LoadMacroToolStripMenuItem2})
        Me.MacroToolStripMenuItem3.Image = CType(resources.GetObject("MacroToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.MacroToolStripMenuItem3.Name = "MacroToolStripMenuItem3"
        Me.MacroToolStripMenuItem3.Size = New System.Drawing.Size(116, 22)
        Me.MacroToolStripMenuItem3.Text = "&Macro"
        '
        'AddMacroEntryToolStripMenuItem1
        '
        Me.AddMacroEntryToolStripMenuItem1.Image = CType(resources.GetObject("AddMacroEntryToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AddMacroEntryToolStripMenuItem1.Name = "AddMacroEntryToolStripMenuItem1"
        Me.AddMacroEntryToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.AddMacroEntryToolStripMenuItem1.Text = "Add Macro Entry"
        '
        'AddConditionToolStripMenuItem2
        '
        Me.AddConditionToolStripMenuItem2.Image = CType(resources.GetObject("AddConditionToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.AddConditionToolStripMenuItem2.Name = "AddConditionToolStripMenuItem2"
        Me.AddConditionToolStripMenuItem2.Size = New System.Drawing.Size(216, 22)
        Me.AddConditionToolStripMenuItem2.Text = "Add Condition"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(213, 6)
        '
        'RecordMouseMovementsToolStripMenuItem
        '
        Me.RecordMouseMovementsToolStripMenuItem.Image = CType(resources.GetObject("RecordMouseMovementsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecordMouseMovementsToolStripMenuItem.Name = "RecordMouseMovementsToolStripMenuItem"
        Me.RecordMouseMovementsToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RecordMouseMovementsToolStripMenuItem.Text = "Record Mouse Movements"
        '
        'RecordMacroToolStripMenuItem1
        '
        Me.RecordMacroToolStripMenuItem1.Image = CType(resources.GetObject("RecordMacroToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.RecordMacroToolStripMenuItem1.Name = "RecordMacroToolStripMenuItem1"
        Me.RecordMacroToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.RecordMacroToolStripMenuItem1.Text = "Record Macro"
        '
        'StopMacroToolStripMenuItem1
        '
        Me.StopMacroToolStripMenuItem1.Image = CType(resources.GetObject("StopMacroToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.StopMacroToolStripMenuItem1.Name = "StopMacroToolStripMenuItem1"
        Me.StopMacroToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.StopMacroToolStripMenuItem1.Text = "Stop Macro"
        '
        'ClearMacroToolStripMenuItem1
        '
        Me.ClearMacroToolStripMenuItem1.Image = CType(resources.GetObject("ClearMacroToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ClearMacroToolStripMenuItem1.Name = "ClearMacroToolStripMenuItem1"
        Me.ClearMacroToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.ClearMacroToolStripMenuItem1.Text = "Clear Macro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(213, 6)
        '
        'PlayMacroToolStripMenuItem1
        '
        Me.PlayMacroToolStripMenuItem1.Image = CType(resources.GetObject("PlayMacroToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PlayMacroToolStripMenuItem1.Name = "PlayMacroToolStripMenuItem1"
        Me.PlayMacroToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.PlayMacroToolStripMenuItem1.Text = "Play Macro"
        '
        'PauseMacroToolStripMenuItem1
        '
        Me.PauseMacroToolStripMenuItem1.Image = CType(resources.GetObject("PauseMacroToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PauseMacroToolStripMenuItem1.Name = "PauseMacroToolStripMenuItem1"
        Me.PauseMacroToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.PauseMacroToolStripMenuItem1.Text = "Pause Macro"
        '
        'StopMacroToolStripMenuItem2
        '
        Me.StopMacroToolStripMenuItem2.Image = CType(resources.GetObject("StopMacroToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.StopMacroToolStripMenuItem2.Name = "StopMacroToolStripMenuItem2"
        Me.StopMacroToolStripMenuItem2.Size = New System.Drawing.Size(216, 22)
        Me.StopMacroToolStripMenuItem2.Text = "Stop Macro"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FCToolStripMenuItem2, Me.fffToolStripMenuItem3, Me.ffToolStripMenuItem4, Me.fToolStripMenuItem5, Me.RToolStripMenuItem6, Me.sToolStripMenuItem7, Me.ssToolStripMenuItem8, Me.sssToolStripMenuItem9, Me.SCToolStripMenuItem10})
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.PlaybackSpeed
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.ToolStripMenuItem1.Text = "Playback Speed"
        '
        'FCToolStripMenuItem2
        '
        Me.FCToolStripMenuItem2.Image = My.Resources.Resources.swipeup
        Me.FCToolStripMenuItem2.Name = "FCToolStripMenuItem2"
        Me.FCToolStripMenuItem2.Size = New System.Drawing.Size(154, 22)
        Me.FCToolStripMenuItem2.Text = "Faster Custom"
        '
        'fffToolStripMenuItem3
        '
        Me.fffToolStripMenuItem3.Image = My.Resources.Resources._4_circ
        Me.fffToolStripMenuItem3.Name = "fffToolStripMenuItem3"
        Me.fffToolStripMenuItem3.Size = New System.Drawing.Size(154, 22)
        Me.fffToolStripMenuItem3.Text = "Faster x4"
        Me.fffToolStripMenuItem3.ToolTipText = "Faster x3"
        '
        'ffToolStripMenuItem4
        '
        Me.ffToolStripMenuItem4.Image = My.Resources.Resources._3_circ
        Me.ffToolStripMenuItem4.Name = "ffToolStripMenuItem4"
        Me.ffToolStripMenuItem4.Size = New System.Drawing.Size(154, 22)
        Me.ffToolStripMenuItem4.Text = "Faster x3"
        Me.ffToolStripMenuItem4.ToolTipText = "Faster x2"
        '
        'fToolStripMenuItem5
        '
        Me.fToolStripMenuItem5.Image = My.Resources.Resources._2_circ
        Me.fToolStripMenuItem5.Name = "fToolStripMenuItem5"
        Me.fToolStripMenuItem5.Size = New System.Drawing.Size(154, 22)
        Me.fToolStripMenuItem5.Text = "Faster x2"
        Me.fToolStripMenuItem5.ToolTipText = "Faster x1"
        '
        'RToolStripMenuItem6
        '
        Me.RToolStripMenuItem6.Image = My.Resources.Resources._0_circ
        Me.RToolStripMenuItem6.Name = "RToolStripMenuItem6"
        Me.RToolStripMenuItem6.Size = New System.Drawing.Size(154, 22)
        Me.RToolStripMenuItem6.Text = "Reset"
        Me.RToolStripMenuItem6.ToolTipText = "Reset"
        '
        'sToolStripMenuItem7
        '
        Me.sToolStripMenuItem7.Image = My.Resources.Resources._2_circ
        Me.sToolStripMenuItem7.Name = "sToolStripMenuItem7"
        Me.sToolStripMenuItem7.Size = New System.Drawing.Size(154, 22)
        Me.sToolStripMenuItem7.Text = "Slower x2"
        Me.sToolStripMenuItem7.ToolTipText = "Slower x1"
        '
        'ssToolStripMenuItem8
        '
        Me.ssToolStripMenuItem8.Image = My.Resources.Resources._3_circ
        Me.ssToolStripMenuItem8.Name = "ssToolStripMenuItem8"
        Me.ssToolStripMenuItem8.Size = New System.Drawing.Size(154, 22)
        Me.ssToolStripMenuItem8.Text = "Slower x3"
        Me.ssToolStripMenuItem8.ToolTipText = "Slower x2"
        '
        'sssToolStripMenuItem9
        '
        Me.sssToolStripMenuItem9.Image = My.Resources.Resources._4_circ
        Me.sssToolStripMenuItem9.Name = "sssToolStripMenuItem9"
        Me.sssToolStripMenuItem9.Size = New System.Drawing.Size(154, 22)
        Me.sssToolStripMenuItem9.Text = "Slower x4"
        Me.sssToolStripMenuItem9.ToolTipText = "Slower x3"
        '
        'SCToolStripMenuItem10
        '
        Me.SCToolStripMenuItem10.Image = My.Resources.Resources.swipedown
        Me.SCToolStripMenuItem10.Name = "SCToolStripMenuItem10"
        Me.SCToolStripMenuItem10.Size = New System.Drawing.Size(154, 22)
        Me.SCToolStripMenuItem10.Text = "Slower Custom"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(213, 6)
        '
        'SaveMacroToolStripMenuItem2
        '
        Me.SaveMacroToolStripMenuItem2.Image = CType(resources.GetObject("SaveMacroToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.SaveMacroToolStripMenuItem2.Name = "SaveMacroToolStripMenuItem2"
        Me.SaveMacroToolStripMenuItem2.Size = New System.Drawing.Size(216, 22)
        Me.SaveMacroToolStripMenuItem2.Text = "Save Macro"
        '
        'SaveAsToolStripMenuItem1
        '
        Me.SaveAsToolStripMenuItem1.Image = CType(resources.GetObject("SaveAsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SaveAsToolStripMenuItem1.Name = "SaveAsToolStripMenuItem1"
        Me.SaveAsToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.SaveAsToolStripMenuItem1.Text = "Save as"
        '
        'LoadMacroToolStripMenuItem2
        '
        Me.LoadMacroToolStripMenuItem2.Image = CType(resources.GetObject("LoadMacroToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.LoadMacroToolStripMenuItem2.Name = "LoadMacroToolStripMenuItem2"
        Me.LoadMacroToolStripMenuItem2.Size = New System.Drawing.Size(216, 22)
        Me.LoadMacroToolStripMenuItem2.Text = "Load Macro"
        '
        'OptionsToolStripMenuItem2
        '
        Me.OptionsToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramOptionsToolStripMenuItem1, Me.RecordOptionsToolStripMenuItem1, Me.HotkeysToolStripMenuItem1, Me.QuickLaunchToolStripMenuItem1, Me.MacroQueueToolStripMenuItem1, Me.UpdatesToolStripMenuItem1, Me.LoadedSettingsToolStripMenuItem1, Me.MacroToolStripMenuItem2, Me.VariablesToolStripMenuItem1, Me.SoundsToolStripMenuItem1, Me.UninstallToolStripMenuItem1})
        Me.OptionsToolStripMenuItem2.Image = CType(resources.GetObject("OptionsToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.OptionsToolStripMenuItem2.Name = "OptionsToolStripMenuItem2"
        Me.OptionsToolStripMenuItem2.Size = New System.Drawing.Size(116, 22)
        Me.OptionsToolStripMenuItem2.Text = "&Options"
        '
        'ProgramOptionsToolStripMenuItem1
        '
        Me.ProgramOptionsToolStripMenuItem1.Image = CType(resources.GetObject("ProgramOptionsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ProgramOptionsToolStripMenuItem1.Name = "ProgramOptionsToolStripMenuItem1"
        Me.ProgramOptionsToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.ProgramOptionsToolStripMenuItem1.Text = "Program Options"
        '
        'RecordOptionsToolStripMenuItem1
        '
        Me.RecordOptionsToolStripMenuItem1.Image = CType(resources.GetObject("RecordOptionsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.RecordOptionsToolStripMenuItem1.Name = "RecordOptionsToolStripMenuItem1"
        Me.RecordOptionsToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.RecordOptionsToolStripMenuItem1.Text = "Record Options"
        '
        'HotkeysToolStripMenuItem1
        '
        Me.HotkeysToolStripMenuItem1.Image = CType(resources.GetObject("HotkeysToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.HotkeysToolStripMenuItem1.Name = "HotkeysToolStripMenuItem1"
        Me.HotkeysToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.HotkeysToolStripMenuItem1.Text = "Hotkeys"
        '
        'QuickLaunchToolStripMenuItem1
        '
        Me.QuickLaunchToolStripMenuItem1.Image = CType(resources.GetObject("QuickLaunchToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.QuickLaunchToolStripMenuItem1.Name = "QuickLaunchToolStripMenuItem1"
        Me.QuickLaunchToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.QuickLaunchToolStripMenuItem1.Text = "Quick Launch"
        '
        'MacroQueueToolStripMenuItem1
        '
        Me.MacroQueueToolStripMenuItem1.Image = CType(resources.GetObject("MacroQueueToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.MacroQueueToolStripMenuItem1.Name = "MacroQueueToolStripMenuItem1"
        Me.MacroQueueToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.MacroQueueToolStripMenuItem1.Text = "Macro Queue"
        '
        'UpdatesToolStripMenuItem1
        '
        Me.UpdatesToolStripMenuItem1.Image = CType(resources.GetObject("UpdatesToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.UpdatesToolStripMenuItem1.Name = "UpdatesToolStripMenuItem1"
        Me.UpdatesToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.UpdatesToolStripMenuItem1.Text = "Updates"
        '
        'LoadedSettingsToolStripMenuItem1
        '
        Me.LoadedSettingsToolStripMenuItem1.Image = CType(resources.GetObject("LoadedSettingsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.LoadedSettingsToolStripMenuItem1.Name = "LoadedSettingsToolStripMenuItem1"
        Me.LoadedSettingsToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.LoadedSettingsToolStripMenuItem1.Text = "Loaded Settings"
        '
        'MacroToolStripMenuItem2
        '
        Me.MacroToolStripMenuItem2.Image = CType(resources.GetObject("MacroToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.MacroToolStripMenuItem2.Name = "MacroToolStripMenuItem2"
        Me.MacroToolStripMenuItem2.Size = New System.Drawing.Size(165, 22)
        Me.MacroToolStripMenuItem2.Text = "Macro"
        '
        'VariablesToolStripMenuItem1
        '
        Me.VariablesToolStripMenuItem1.Image = CType(resources.GetObject("VariablesToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.VariablesToolStripMenuItem1.Name = "VariablesToolStripMenuItem1"
        Me.VariablesToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.VariablesToolStripMenuItem1.Text = "Variables"
        '
        'SoundsToolStripMenuItem1
        '
        Me.SoundsToolStripMenuItem1.Image = CType(resources.GetObject("SoundsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SoundsToolStripMenuItem1.Name = "SoundsToolStripMenuItem1"
        Me.SoundsToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.SoundsToolStripMenuItem1.Text = "Sounds"
        '
        'UninstallToolStripMenuItem1
        '
        Me.UninstallToolStripMenuItem1.Image = CType(resources.GetObject("UninstallToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.UninstallToolStripMenuItem1.Name = "UninstallToolStripMenuItem1"
        Me.UninstallToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.UninstallToolStripMenuItem1.Text = "Uninstall"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.White
        Me.PanelTop.Controls.Add(Me.PBRecord)
        Me.PanelTop.Controls.Add(Me.PBClear)
        Me.PanelTop.Controls.Add(Me.chkMouseMovementEnabledDisabled)
        Me.PanelTop.Controls.Add(Me.PBStop)
        Me.PanelTop.Controls.Add(Me.PanelTopRight)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 24)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(347, 26)
        Me.PanelTop.TabIndex = 129
        '
        'PanelTopRight
        '
        Me.PanelTopRight.BackColor = System.Drawing.Color.White
        Me.PanelTopRight.Controls.Add(Me.PBStopPlay)
        Me.PanelTopRight.Controls.Add(Me.lblLoop)
        Me.PanelTopRight.Controls.Add(Me.PBPlay)
        Me.PanelTopRight.Controls.Add(Me.PBPause)
        Me.PanelTopRight.Controls.Add(Me.chkLoopMacro)
        Me.PanelTopRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelTopRight.Location = New System.Drawing.Point(187, 0)
        Me.PanelTopRight.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelTopRight.Name = "PanelTopRight"
        Me.PanelTopRight.Size = New System.Drawing.Size(160, 26)
        Me.PanelTopRight.TabIndex = 130
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.chkOnTop)
        Me.PanelBottom.Controls.Add(Me.PBNotification)
        Me.PanelBottom.Controls.Add(Me.PBUpdateStatus)
        Me.PanelBottom.Controls.Add(Me.Panel1)
        Me.PanelBottom.Controls.Add(Me.PanelBLeft)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Location = New System.Drawing.Point(0, 277)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(347, 43)
        Me.PanelBottom.TabIndex = 130
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(260, 43)
        Me.Panel1.TabIndex = 129
        '
        'PanelBLeft
        '
        Me.PanelBLeft.BackColor = System.Drawing.Color.White
        Me.PanelBLeft.Controls.Add(Me.PBSaveas)
        Me.PanelBLeft.Controls.Add(Me.PBSave)
        Me.PanelBLeft.Controls.Add(Me.PBLoad)
        Me.PanelBLeft.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelBLeft.Location = New System.Drawing.Point(260, 0)
        Me.PanelBLeft.Name = "PanelBLeft"
        Me.PanelBLeft.Size = New System.Drawing.Size(87, 43)
        Me.PanelBLeft.TabIndex = 128
        '
        'PanelCentre
        '
        Me.PanelCentre.Controls.Add(Me.lstClick_Left)
        Me.PanelCentre.Controls.Add(Me.PanelErrorReporting)
        Me.PanelCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCentre.Location = New System.Drawing.Point(0, 50)
        Me.PanelCentre.Name = "PanelCentre"
        Me.PanelCentre.Size = New System.Drawing.Size(347, 227)
        Me.PanelCentre.TabIndex = 130
        '
        'PanelErrorReporting
        '
        Me.PanelErrorReporting.BackColor = System.Drawing.Color.White
        Me.PanelErrorReporting.ColumnCount = 3
        Me.PanelErrorReporting.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.47475!))
        Me.PanelErrorReporting.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.070707!))
        Me.PanelErrorReporting.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.45454!))
        Me.PanelErrorReporting.Controls.Add(Me.PBMacroErr, 1, 0)
        Me.PanelErrorReporting.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelErrorReporting.Location = New System.Drawing.Point(0, 210)
        Me.PanelErrorReporting.Name = "PanelErrorReporting"
        Me.PanelErrorReporting.RowCount = 1
        Me.PanelErrorReporting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.PanelErrorReporting.Size = New System.Drawing.Size(347, 17)
        Me.PanelErrorReporting.TabIndex = 133
        Me.PanelErrorReporting.Visible = False
        '
        'TimerISRecording
        '
        Me.TimerISRecording.Interval = 150
        '
        'TimerUpdateIcon
        '
        Me.TimerUpdateIcon.Enabled = True
        Me.TimerUpdateIcon.Interval = 25
        '
        'SaveFileDialogMacro
        '
        Me.SaveFileDialogMacro.Filter = """Macro Files (*.mmmacro)|*.mmmacro|All files (*.*)|*.*"""
        Me.SaveFileDialogMacro.ShowHelp = True
        Me.SaveFileDialogMacro.Title = "Save Macro"
        '
        'OpenFileDialogMacro
        '
        Me.OpenFileDialogMacro.Filter = """Macro Files (*.mmmacro)|*.mmmacro|All files (*.*)|*.*"""
        Me.OpenFileDialogMacro.ShowHelp = True
        Me.OpenFileDialogMacro.Title = "Select a macro file"
        '
        'BWArgs
        '
        '
        'NFI_Main
        '
        Me.NFI_Main.ContextMenuStrip = Me.CMS_NFI
        Me.NFI_Main.Icon = CType(resources.GetObject("NFI_Main.Icon"), System.Drawing.Icon)
        Me.NFI_Main.Text = "Mini Mouse Macro"
        Me.NFI_Main.Visible = True
        '
        'BWMouseMove
        '
        '
        'BWLeftClickCaptureEvents
        '
        '
        'BWKeyCaptureEvents
        '
        '
        'BWMMMcount
        '
        '
        'TimerRemoveUpdateNotification
        '
        '
        'BWRemoveUpdateNotification
        '
        '
        'TimerMassChangeWait
        '
        Me.TimerMassChangeWait.Interval = 3000
        '
        'TimerNetworkPacketsDisplay
        '
        Me.TimerNetworkPacketsDisplay.Interval = 1000
        '
        'TimerConditionalDisplay
        '
        Me.TimerConditionalDisplay.Interval = 300
        '
        'TimerListner
        '
        '
        'ToolTipPopCondition
        '
        Me.ToolTipPopCondition.AutoPopDelay = 2000
        Me.ToolTipPopCondition.InitialDelay = 500
        Me.ToolTipPopCondition.ReshowDelay = 100
        Me.ToolTipPopCondition.ShowAlways = True
        '
        'TimerScreenRecord
        '
        '
        'Main
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(347, 342)
        Me.Controls.Add(Me.PanelCentre)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.StatusStrip_MainBottom)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.MenuStrip_MainTOP)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip_MainTOP
        Me.MinimumSize = New System.Drawing.Size(353, 187)
        Me.Name = "Main"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Mini Mouse Macro Pro"
        Me.CMS_lstClick_Left.ResumeLayout(False)
        Me.StatusStrip_MainBottom.ResumeLayout(False)
        Me.StatusStrip_MainBottom.PerformLayout()
        Me.MenuStrip_MainTOP.ResumeLayout(False)
        Me.MenuStrip_MainTOP.PerformLayout()
        Me.CMS_hide.ResumeLayout(False)
        CType(Me.PBMacroErr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBNotification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBUpdateStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBSaveas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBRecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBStopPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBPause, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_NFI.ResumeLayout(False)
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.PanelTopRight.ResumeLayout(False)
        Me.PanelTopRight.PerformLayout()
        Me.PanelBottom.ResumeLayout(False)
        Me.PanelBottom.PerformLayout()
        Me.PanelBLeft.ResumeLayout(False)
        Me.PanelCentre.ResumeLayout(False)
        Me.PanelErrorReporting.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
