Partial Class Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'FLPMacroEditBottomRight
        '
        Me.FLPMacroEditBottomRight.Name = "FLPMacroEditBottomRight"
        Me.FLPMacroEditBottomRight.Size = New System.Drawing.Size(133, 30)
        Me.FLPMacroEditBottomRight.TabIndex = 11
        '
        'lblEditStats
        '
        Me.lblEditStats.AutoSize = True
        Me.lblEditStats.Location = New System.Drawing.Point(92, 0)
        Me.lblEditStats.Name = "lblEditStats"
        Me.lblEditStats.Size = New System.Drawing.Size(38, 13)
        Me.lblEditStats.TabIndex = 10
        Me.lblEditStats.Text = "Lines: "
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(133, 7)
        Me.Panel3.TabIndex = 0
        '
        'PanelMEBLeft
        '
        Me.PanelMEBLeft.Controls.Add(Me.FLPLeft)
        Me.PanelMEBLeft.Controls.Add(Me.PanelLeftTopSeperator)
        Me.PanelMEBLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelMEBLeft.Location = New System.Drawing.Point(0, 0)
        Me.PanelMEBLeft.Name = "PanelMEBLeft"
        Me.PanelMEBLeft.Size = New System.Drawing.Size(533, 37)
        Me.PanelMEBLeft.TabIndex = 12
        '
        'FLPLeft
        '
        Me.FLPLeft.Controls.Add(Me.lblEditFind)
        Me.FLPLeft.Controls.Add(Me.txtOptionsMacroFind)
        Me.FLPLeft.Controls.Add(Me.lblReplace)
        Me.FLPLeft.Controls.Add(Me.txtOptionsMacroEditReplace)
        Me.FLPLeft.Controls.Add(Me.lblEditFindNext)
        Me.FLPLeft.Controls.Add(Me.lblReplaceAll)
        Me.FLPLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLPLeft.Location = New System.Drawing.Point(0, 10)
        Me.FLPLeft.Name = "FLPLeft"
        Me.FLPLeft.Size = New System.Drawing.Size(533, 27)
        Me.FLPLeft.TabIndex = 1
        '
        'txtOptionsMacroFind
        '
        Me.txtOptionsMacroFind.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtOptionsMacroFind.Location = New System.Drawing.Point(36, 3)
        Me.txtOptionsMacroFind.Name = "txtOptionsMacroFind"
        Me.txtOptionsMacroFind.Size = New System.Drawing.Size(124, 20)
        Me.txtOptionsMacroFind.TabIndex = 8
        '
        'txtOptionsMacroEditReplace
        '
        Me.txtOptionsMacroEditReplace.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtOptionsMacroEditReplace.Location = New System.Drawing.Point(219, 3)
        Me.txtOptionsMacroEditReplace.Name = "txtOptionsMacroEditReplace"
        Me.txtOptionsMacroEditReplace.Size = New System.Drawing.Size(124, 20)
        Me.txtOptionsMacroEditReplace.TabIndex = 9
        '
        'lblEditFindNext
        '
        Me.lblEditFindNext.AutoSize = True
        Me.lblEditFindNext.Location = New System.Drawing.Point(349, 0)
        Me.lblEditFindNext.Name = "lblEditFindNext"
        Me.lblEditFindNext.Size = New System.Drawing.Size(88, 26)
        Me.lblEditFindNext.TabIndex = 12
        Me.lblEditFindNext.Text = "Next (Ctrl+F)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Replace (Ctrl+H) "
        '
        'lblReplaceAll
        '
        Me.lblReplaceAll.AutoSize = True
        Me.lblReplaceAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReplaceAll.Location = New System.Drawing.Point(443, 0)
        Me.lblReplaceAll.Name = "lblReplaceAll"
        Me.lblReplaceAll.Size = New System.Drawing.Size(61, 13)
        Me.lblReplaceAll.TabIndex = 15
        Me.lblReplaceAll.Text = "Replace All"
        '
        'PanelLeftTopSeperator
        '
        Me.PanelLeftTopSeperator.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLeftTopSeperator.Location = New System.Drawing.Point(0, 0)
        Me.PanelLeftTopSeperator.Name = "PanelLeftTopSeperator"
        Me.PanelLeftTopSeperator.Size = New System.Drawing.Size(533, 10)
        Me.PanelLeftTopSeperator.TabIndex = 0
        '
        'ToolStripMETop
        '
        Me.ToolStripMETop.BackColor = System.Drawing.Color.White
        Me.ToolStripMETop.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMETop.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStripMETop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MESave, Me.MELoad, Me.MERefresh, Me.ToolStripSeparator1, Me.MEFont, Me.MEBackground, Me.MEFind, Me.MEReplace, Me.MEUndo, Me.MERedo, Me.ToolStripSeparator2, Me.MERelist, Me.MEHelp, Me.PBOptionsMacro})
        Me.ToolStripMETop.Location = New System.Drawing.Point(3, 3)
        Me.ToolStripMETop.Name = "ToolStripMETop"
        Me.ToolStripMETop.Size = New System.Drawing.Size(763, 31)
        Me.ToolStripMETop.TabIndex = 10
        '
        'MESave
        '
        Me.MESave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MESave.Image = Global.MiniMouseMacro.My.Resources.Resources.document_save_as_5
        Me.MESave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MESave.Name = "MESave"
        Me.MESave.Size = New System.Drawing.Size(28, 28)
        Me.MESave.Text = "ToolStripButton1"
        Me.MESave.ToolTipText = "Save to the macro list"
        '
        'MELoad
        '
        Me.MELoad.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MELoad.Image = Global.MiniMouseMacro.My.Resources.Resources.folder_old_1
        Me.MELoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MELoad.Name = "MELoad"
        Me.MELoad.Size = New System.Drawing.Size(28, 28)
        Me.MELoad.Text = "ToolStripButton2"
        Me.MELoad.ToolTipText = "Load a macro from file"
        '
        'MERefresh
        '
        Me.MERefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MERefresh.Image = Global.MiniMouseMacro.My.Resources.Resources.Refresh_50
        Me.MERefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MERefresh.Name = "MERefresh"
        Me.MERefresh.Size = New System.Drawing.Size(28, 28)
        Me.MERefresh.Text = "ToolStripButton3"
        Me.MERefresh.ToolTipText = "Refresh from macro list"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'MEFont
        '
        Me.MEFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MEFont.Image = Global.MiniMouseMacro.My.Resources.Resources.textcolor
        Me.MEFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MEFont.Name = "MEFont"
        Me.MEFont.Size = New System.Drawing.Size(28, 28)
        Me.MEFont.Text = "ToolStripButton4"
        Me.MEFont.ToolTipText = "Font style"
        '
        'MEBackground
        '
        Me.MEBackground.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MEBackground.Image = Global.MiniMouseMacro.My.Resources.Resources.color
        Me.MEBackground.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MEBackground.Name = "MEBackground"
        Me.MEBackground.Size = New System.Drawing.Size(28, 28)
        Me.MEBackground.ToolTipText = "Background color"
        '
        'MEFind
        '
        Me.MEFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MEFind.Image = Global.MiniMouseMacro.My.Resources.Resources.find
        Me.MEFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MEFind.Name = "MEFind"
        Me.MEFind.Size = New System.Drawing.Size(28, 28)
        Me.MEFind.Text = "ToolStripButton5"
        Me.MEFind.ToolTipText = "Find"
        '
        'MEReplace
        '
        Me.MEReplace.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MEReplace.Image = Global.MiniMouseMacro.My.Resources.Resources.findreplace
        Me.MEReplace.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MEReplace.Name = "MEReplace"
        Me.MEReplace.Size = New System.Drawing.Size(28, 28)
        Me.MEReplace.Text = "ToolStripButton6"
        Me.MEReplace.ToolTipText = "Replace"
        '
        'MEUndo
        '
        Me.MEUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MEUndo.Image = Global.MiniMouseMacro.My.Resources.Resources.undo
        Me.MEUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MEUndo.Name = "MEUndo"
        Me.MEUndo.Size = New System.Drawing.Size(28, 28)
        Me.MEUndo.Text = "ToolStripButton7"
        Me.MEUndo.ToolTipText = "Undo"
        '
        'MERedo
        '
        Me.MERedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MERedo.Image = Global.MiniMouseMacro.My.Resources.Resources.redo
        Me.MERedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MERedo.Name = "MERedo"
        Me.MERedo.Size = New System.Drawing.Size(28, 28)
        Me.MERedo.Text = "ToolStripButton8"
        Me.MERedo.ToolTipText = "Redo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'MERelist
        '
        Me.MERelist.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MERelist.Image = Global.MiniMouseMacro.My.Resources.Resources.numericfield
        Me.MERelist.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MERelist.Name = "MERelist"
        Me.MERelist.Size = New System.Drawing.Size(28, 28)
        Me.MERelist.Text = "ToolStripButton1"
        Me.MERelist.ToolTipText = "Relist the macro"
        '
        'MEHelp
        '
        Me.MEHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MEHelp.Image = Global.MiniMouseMacro.My.Resources.Resources.View
        Me.MEHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MEHelp.Name = "MEHelp"
        Me.MEHelp.Size = New System.Drawing.Size(28, 28)
        Me.MEHelp.ToolTipText = "Edit list"
        '
        'PBOptionsMacro
        '
        Me.PBOptionsMacro.Enabled = False
        Me.PBOptionsMacro.Name = "PBOptionsMacro"
        Me.PBOptionsMacro.Size = New System.Drawing.Size(100, 28)
        Me.PBOptionsMacro.Visible = False
        '
        'TBLoadedSettings
        '
        Me.TBLoadedSettings.Controls.Add(Me.rtxtSettingsRegIniDsiplay)
        Me.TBLoadedSettings.Controls.Add(Me.PanelLoadedSettingsTOP)
        Me.TBLoadedSettings.ImageIndex = 6
        Me.TBLoadedSettings.Location = New System.Drawing.Point(4, 23)
        Me.TBLoadedSettings.Name = "TBLoadedSettings"
        Me.TBLoadedSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.TBLoadedSettings.Size = New System.Drawing.Size(769, 374)
        Me.TBLoadedSettings.TabIndex = 4
        Me.TBLoadedSettings.Text = "Loaded Settings"
        Me.TBLoadedSettings.UseVisualStyleBackColor = True
        '
        'rtxtSettingsRegIniDsiplay
        '
        Me.rtxtSettingsRegIniDsiplay.BackColor = System.Drawing.Color.Black
        Me.rtxtSettingsRegIniDsiplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtSettingsRegIniDsiplay.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rtxtSettingsRegIniDsiplay.ForeColor = System.Drawing.Color.LimeGreen
        Me.rtxtSettingsRegIniDsiplay.Location = New System.Drawing.Point(3, 28)
        Me.rtxtSettingsRegIniDsiplay.Name = "rtxtSettingsRegIniDsiplay"
        Me.rtxtSettingsRegIniDsiplay.ReadOnly = True
        Me.rtxtSettingsRegIniDsiplay.Size = New System.Drawing.Size(763, 343)
        Me.rtxtSettingsRegIniDsiplay.TabIndex = 7
        Me.rtxtSettingsRegIniDsiplay.Text = ""
        Me.rtxtSettingsRegIniDsiplay.WordWrap = False
        '
        'PanelLoadedSettingsTOP
        '
        Me.PanelLoadedSettingsTOP.Controls.Add(Me.RadActiveSettings)
        Me.PanelLoadedSettingsTOP.Controls.Add(Me.lblTitle)
        Me.PanelLoadedSettingsTOP.Controls.Add(Me.RadRegistryOutput)
        Me.PanelLoadedSettingsTOP.Controls.Add(Me.RadIniOutput)
        Me.PanelLoadedSettingsTOP.Controls.Add(Me.radMemOutput)
        Me.PanelLoadedSettingsTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLoadedSettingsTOP.Location = New System.Drawing.Point(3, 3)
        Me.PanelLoadedSettingsTOP.Name = "PanelLoadedSettingsTOP"
        Me.PanelLoadedSettingsTOP.Size = New System.Drawing.Size(763, 25)
        Me.PanelLoadedSettingsTOP.TabIndex = 10
        '
        'RadActiveSettings
        '
        Me.RadActiveSettings.AutoSize = True
        Me.RadActiveSettings.Checked = True
        Me.RadActiveSettings.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadActiveSettings.Location = New System.Drawing.Point(433, 0)
        Me.RadActiveSettings.Name = "RadActiveSettings"
        Me.RadActiveSettings.Size = New System.Drawing.Size(96, 25)
        Me.RadActiveSettings.TabIndex = 26
        Me.RadActiveSettings.TabStop = True
        Me.RadActiveSettings.Text = "Active Settings"
        Me.RadActiveSettings.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTitle.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Crimson
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(159, 17)
        Me.lblTitle.TabIndex = 24
        Me.lblTitle.Text = "Active System Settings"
        '
        'RadRegistryOutput
        '
        Me.RadRegistryOutput.AutoSize = True
        Me.RadRegistryOutput.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadRegistryOutput.Location = New System.Drawing.Point(529, 0)
        Me.RadRegistryOutput.Name = "RadRegistryOutput"
        Me.RadRegistryOutput.Size = New System.Drawing.Size(98, 25)
        Me.RadRegistryOutput.TabIndex = 8
        Me.RadRegistryOutput.Text = "Registry Output"
        Me.RadRegistryOutput.UseVisualStyleBackColor = True
        '
        'RadIniOutput
        '
        Me.RadIniOutput.AutoSize = True
        Me.RadIniOutput.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadIniOutput.Location = New System.Drawing.Point(627, 0)
        Me.RadIniOutput.Name = "RadIniOutput"
        Me.RadIniOutput.Size = New System.Drawing.Size(73, 25)
        Me.RadIniOutput.TabIndex = 9
        Me.RadIniOutput.Text = ".ini Output"
        Me.RadIniOutput.UseVisualStyleBackColor = True
        '
        'radMemOutput
        '
        Me.radMemOutput.AutoSize = True
        Me.radMemOutput.Dock = System.Windows.Forms.DockStyle.Right
        Me.radMemOutput.Location = New System.Drawing.Point(700, 0)
        Me.radMemOutput.Name = "radMemOutput"
        Me.radMemOutput.Size = New System.Drawing.Size(63, 25)
        Me.radMemOutput.TabIndex = 25
        Me.radMemOutput.Text = "Process"
        Me.radMemOutput.UseVisualStyleBackColor = True
        '
        'TBUpdates
        '
        Me.TBUpdates.Controls.Add(Me.rtxtOptionsUpdateInfo)
        Me.TBUpdates.Controls.Add(Me.GBOptionsUpdatesUpdateSettingsRight)
        Me.TBUpdates.ImageIndex = 5
        Me.TBUpdates.Location = New System.Drawing.Point(4, 23)
        Me.TBUpdates.Name = "TBUpdates"
        Me.TBUpdates.Padding = New System.Windows.Forms.Padding(3)
        Me.TBUpdates.Size = New System.Drawing.Size(769, 374)
        Me.TBUpdates.TabIndex = 3
        Me.TBUpdates.Text = "Updates"
        Me.TBUpdates.UseVisualStyleBackColor = True
        '
        'rtxtOptionsUpdateInfo
        '
        Me.rtxtOptionsUpdateInfo.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtxtOptionsUpdateInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOptionsUpdateInfo.Location = New System.Drawing.Point(350, 3)
        Me.rtxtOptionsUpdateInfo.Name = "rtxtOptionsUpdateInfo"
        Me.rtxtOptionsUpdateInfo.ReadOnly = True
        Me.rtxtOptionsUpdateInfo.Size = New System.Drawing.Size(416, 368)
        Me.rtxtOptionsUpdateInfo.TabIndex = 6
        Me.rtxtOptionsUpdateInfo.Text = ""
        '
        'GBOptionsUpdatesUpdateSettingsRight
        '
        Me.GBOptionsUpdatesUpdateSettingsRight.Controls.Add(Me.lblCheckingUpdate)
        Me.GBOptionsUpdatesUpdateSettingsRight.Controls.Add(Me.lblIsCurrentVersion)
        Me.GBOptionsUpdatesUpdateSettingsRight.Controls.Add(Me.btnOptionsCheckforUpdate)
        Me.GBOptionsUpdatesUpdateSettingsRight.Controls.Add(Me.chkDisableUpdateNotification)
        Me.GBOptionsUpdatesUpdateSettingsRight.Controls.Add(Me.PBOptionsCheckforUpdate)
        Me.GBOptionsUpdatesUpdateSettingsRight.Controls.Add(Me.chkDisableUpdateCheck)
        Me.GBOptionsUpdatesUpdateSettingsRight.Controls.Add(Me.lblUpdatesVersionNumber)
        Me.GBOptionsUpdatesUpdateSettingsRight.Dock = System.Windows.Forms.DockStyle.Left
        Me.GBOptionsUpdatesUpdateSettingsRight.Location = New System.Drawing.Point(3, 3)
        Me.GBOptionsUpdatesUpdateSettingsRight.Name = "GBOptionsUpdatesUpdateSettingsRight"
        Me.GBOptionsUpdatesUpdateSettingsRight.Size = New System.Drawing.Size(347, 368)
        Me.GBOptionsUpdatesUpdateSettingsRight.TabIndex = 7
        Me.GBOptionsUpdatesUpdateSettingsRight.TabStop = False
        Me.GBOptionsUpdatesUpdateSettingsRight.Text = "Update Settings"
        '
        'lblCheckingUpdate
        '
        Me.lblCheckingUpdate.AutoSize = True
        Me.lblCheckingUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckingUpdate.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCheckingUpdate.Location = New System.Drawing.Point(3, 271)
        Me.lblCheckingUpdate.Name = "lblCheckingUpdate"
        Me.lblCheckingUpdate.Size = New System.Drawing.Size(88, 13)
        Me.lblCheckingUpdate.TabIndex = 6
        Me.lblCheckingUpdate.Text = "Checking update"
        Me.lblCheckingUpdate.Visible = False
        '
        'lblIsCurrentVersion
        '
        Me.lblIsCurrentVersion.AutoSize = True
        Me.lblIsCurrentVersion.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsCurrentVersion.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblIsCurrentVersion.Location = New System.Drawing.Point(6, 52)
        Me.lblIsCurrentVersion.Name = "lblIsCurrentVersion"
        Me.lblIsCurrentVersion.Size = New System.Drawing.Size(237, 16)
        Me.lblIsCurrentVersion.TabIndex = 5
        Me.lblIsCurrentVersion.Text = "This version is the current version"
        Me.lblIsCurrentVersion.Visible = False
        '
        'btnOptionsCheckforUpdate
        '
        Me.btnOptionsCheckforUpdate.BackColor = System.Drawing.Color.White
        Me.btnOptionsCheckforUpdate.Image = CType(resources.GetObject("btnOptionsCheckforUpdate.Image"), System.Drawing.Image)
        Me.btnOptionsCheckforUpdate.Location = New System.Drawing.Point(90, 181)
        Me.btnOptionsCheckforUpdate.Name = "btnOptionsCheckforUpdate"
        Me.btnOptionsCheckforUpdate.Size = New System.Drawing.Size(153, 62)
        Me.btnOptionsCheckforUpdate.TabIndex = 0
        Me.btnOptionsCheckforUpdate.Text = "Check for update"
        Me.btnOptionsCheckforUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnOptionsCheckforUpdate.UseVisualStyleBackColor = False
        '
        'chkDisableUpdateNotification
        '
        Me.chkDisableUpdateNotification.AutoSize = True
        Me.chkDisableUpdateNotification.Location = New System.Drawing.Point(9, 92)
        Me.chkDisableUpdateNotification.Name = "chkDisableUpdateNotification"
        Me.chkDisableUpdateNotification.Size = New System.Drawing.Size(183, 17)
        Me.chkDisableUpdateNotification.TabIndex = 1
        Me.chkDisableUpdateNotification.Text = "Do not display update notification"
        Me.chkDisableUpdateNotification.UseVisualStyleBackColor = True
        '
        'PBOptionsCheckforUpdate
        '
        Me.PBOptionsCheckforUpdate.BackColor = System.Drawing.Color.White
        Me.PBOptionsCheckforUpdate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBOptionsCheckforUpdate.Location = New System.Drawing.Point(3, 303)
        Me.PBOptionsCheckforUpdate.Name = "PBOptionsCheckforUpdate"
        Me.PBOptionsCheckforUpdate.Size = New System.Drawing.Size(341, 62)
        Me.PBOptionsCheckforUpdate.TabIndex = 4
        '
        'chkDisableUpdateCheck
        '
        Me.chkDisableUpdateCheck.AutoSize = True
        Me.chkDisableUpdateCheck.Location = New System.Drawing.Point(9, 125)
        Me.chkDisableUpdateCheck.Name = "chkDisableUpdateCheck"
        Me.chkDisableUpdateCheck.Size = New System.Drawing.Size(154, 17)
        Me.chkDisableUpdateCheck.TabIndex = 2
        Me.chkDisableUpdateCheck.Text = "Never check for an update"
        Me.chkDisableUpdateCheck.UseVisualStyleBackColor = True
        '
        'lblUpdatesVersionNumber
        '
        Me.lblUpdatesVersionNumber.AutoSize = True
        Me.lblUpdatesVersionNumber.Location = New System.Drawing.Point(6, 30)
        Me.lblUpdatesVersionNumber.Name = "lblUpdatesVersionNumber"
        Me.lblUpdatesVersionNumber.Size = New System.Drawing.Size(82, 13)
        Me.lblUpdatesVersionNumber.TabIndex = 3
        Me.lblUpdatesVersionNumber.Text = "Version #.#.#.#"
        '
        'TBMarcoQueue
        '
        Me.TBMarcoQueue.Controls.Add(Me.DataGridViewMacroQueue)
        Me.TBMarcoQueue.Controls.Add(Me.PanelMacroQueue)
        Me.TBMarcoQueue.ImageIndex = 4
        Me.TBMarcoQueue.Location = New System.Drawing.Point(4, 23)
        Me.TBMarcoQueue.Name = "TBMarcoQueue"
        Me.TBMarcoQueue.Size = New System.Drawing.Size(769, 374)
        Me.TBMarcoQueue.TabIndex = 9
        Me.TBMarcoQueue.Text = "Macro Queue"
        Me.TBMarcoQueue.UseVisualStyleBackColor = True
        '
        'DataGridViewMacroQueue
        '
        Me.DataGridViewMacroQueue.AllowDrop = True
        Me.DataGridViewMacroQueue.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewMacroQueue.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewMacroQueue.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridViewMacroQueue.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewCheckBoxColumn4, Me.DataGridViewTextBoxColumn3, Me.DataGridViewCheckBoxColumn5, Me.DataGridViewTextBoxColumn4})
        Me.DataGridViewMacroQueue.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridViewMacroQueue.ContextMenuStrip = Me.CMSQueue
        Me.DataGridViewMacroQueue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewMacroQueue.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewMacroQueue.Name = "DataGridViewMacroQueue"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.LimeGreen
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewMacroQueue.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewMacroQueue.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewMacroQueue.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewMacroQueue.Size = New System.Drawing.Size(769, 312)
        Me.DataGridViewMacroQueue.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn1.HeaderText = "Macro Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ToolTipText = "A name for your macro"
        Me.DataGridViewTextBoxColumn1.Width = 93
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "On"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ToolTipText = "Enable/Disable"
        Me.DataGridViewCheckBoxColumn1.Width = 27
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = "File Location"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.ToolTipText = "The locaton of the mmmacro save file"
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Min"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.ToolTipText = "Start minimized"
        Me.DataGridViewCheckBoxColumn2.Width = 30
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.HeaderText = "Loop"
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.ToolTipText = "On/Off"
        Me.DataGridViewCheckBoxColumn4.Width = 37
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = "Loop (n)"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.ToolTipText = "Loop count"
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewCheckBoxColumn5
        '
        Me.DataGridViewCheckBoxColumn5.HeaderText = "Delay"
        Me.DataGridViewCheckBoxColumn5.Name = "DataGridViewCheckBoxColumn5"
        Me.DataGridViewCheckBoxColumn5.ToolTipText = "On/Off"
        Me.DataGridViewCheckBoxColumn5.Width = 40
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.HeaderText = "Delay (ms)"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.ToolTipText = "Delay count"
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'CMSQueue
        '
        Me.CMSQueue.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CMSQueue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveSettingsToolStripMenuItem, Me.InportToolStripMenuItem, Me.ExportToolStripMenuItem})
        Me.CMSQueue.Name = "CMSQueue"
        Me.CMSQueue.Size = New System.Drawing.Size(119, 94)
        '
        'SaveSettingsToolStripMenuItem
        '
        Me.SaveSettingsToolStripMenuItem.Image = Global.MiniMouseMacro.My.Resources.Resources.Send_File_26
        Me.SaveSettingsToolStripMenuItem.Name = "SaveSettingsToolStripMenuItem"
        Me.SaveSettingsToolStripMenuItem.Size = New System.Drawing.Size(118, 30)
        Me.SaveSettingsToolStripMenuItem.Text = "Save"
        '
        'InportToolStripMenuItem
        '
        Me.InportToolStripMenuItem.Image = Global.MiniMouseMacro.My.Resources.Resources.Import2
        Me.InportToolStripMenuItem.Name = "InportToolStripMenuItem"
        Me.InportToolStripMenuItem.Size = New System.Drawing.Size(118, 30)
        Me.InportToolStripMenuItem.Text = "Import"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Image = Global.MiniMouseMacro.My.Resources.Resources.Export2
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(118, 30)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'PanelMacroQueue
        '
        Me.PanelMacroQueue.Controls.Add(Me.GroupBox4)
        Me.PanelMacroQueue.Controls.Add(Me.GBMacroQueue_MQ_Startup)
        Me.PanelMacroQueue.Controls.Add(Me.GBMacroQueue_MQ_Loop)
        Me.PanelMacroQueue.Controls.Add(Me.GBMacroQueue_MQ_ON_OFF)
        Me.PanelMacroQueue.Controls.Add(Me.btnOptionsMacroQueueInfo)
        Me.PanelMacroQueue.Controls.Add(Me.btnMQSave)
        Me.PanelMacroQueue.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMacroQueue.Location = New System.Drawing.Point(0, 312)
        Me.PanelMacroQueue.Name = "PanelMacroQueue"
        Me.PanelMacroQueue.Size = New System.Drawing.Size(769, 62)
        Me.PanelMacroQueue.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnQueueExport)
        Me.GroupBox4.Controls.Add(Me.btnQueueImport)
        Me.GroupBox4.Location = New System.Drawing.Point(86, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(113, 54)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        '
        'GBMacroQueue_MQ_Startup
        '
        Me.GBMacroQueue_MQ_Startup.Controls.Add(Me.radMQ_StartupON)
        Me.GBMacroQueue_MQ_Startup.Controls.Add(Me.radMQ_StartupOFF)
        Me.GBMacroQueue_MQ_Startup.Location = New System.Drawing.Point(328, 3)
        Me.GBMacroQueue_MQ_Startup.Name = "GBMacroQueue_MQ_Startup"
        Me.GBMacroQueue_MQ_Startup.Size = New System.Drawing.Size(119, 54)
        Me.GBMacroQueue_MQ_Startup.TabIndex = 17
        Me.GBMacroQueue_MQ_Startup.TabStop = False
        '
        'GBMacroQueue_MQ_Loop
        '
        Me.GBMacroQueue_MQ_Loop.Controls.Add(Me.numMQLoop)
        Me.GBMacroQueue_MQ_Loop.Controls.Add(Me.radMQ_LoopON)
        Me.GBMacroQueue_MQ_Loop.Controls.Add(Me.radMQ_LoopOFF)
        Me.GBMacroQueue_MQ_Loop.Location = New System.Drawing.Point(452, 4)
        Me.GBMacroQueue_MQ_Loop.Name = "GBMacroQueue_MQ_Loop"
        Me.GBMacroQueue_MQ_Loop.Size = New System.Drawing.Size(166, 54)
        Me.GBMacroQueue_MQ_Loop.TabIndex = 17
        Me.GBMacroQueue_MQ_Loop.TabStop = False
        '
        'numMQLoop
        '
        Me.numMQLoop.Location = New System.Drawing.Point(112, 11)
        Me.numMQLoop.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numMQLoop.Name = "numMQLoop"
        Me.numMQLoop.Size = New System.Drawing.Size(50, 20)
        Me.numMQLoop.TabIndex = 16
        '
        'GBMacroQueue_MQ_ON_OFF
        '
        Me.GBMacroQueue_MQ_ON_OFF.Controls.Add(Me.radMQ_ON)
        Me.GBMacroQueue_MQ_ON_OFF.Controls.Add(Me.RADMQ_Off)
        Me.GBMacroQueue_MQ_ON_OFF.Location = New System.Drawing.Point(205, 3)
        Me.GBMacroQueue_MQ_ON_OFF.Name = "GBMacroQueue_MQ_ON_OFF"
        Me.GBMacroQueue_MQ_ON_OFF.Size = New System.Drawing.Size(119, 54)
        Me.GBMacroQueue_MQ_ON_OFF.TabIndex = 16
        Me.GBMacroQueue_MQ_ON_OFF.TabStop = False
        '
        'btnOptionsMacroQueueInfo
        '
        Me.btnOptionsMacroQueueInfo.BackColor = System.Drawing.Color.White
        Me.btnOptionsMacroQueueInfo.Image = CType(resources.GetObject("btnOptionsMacroQueueInfo.Image"), System.Drawing.Image)
        Me.btnOptionsMacroQueueInfo.Location = New System.Drawing.Point(624, 19)
        Me.btnOptionsMacroQueueInfo.Name = "btnOptionsMacroQueueInfo"
        Me.btnOptionsMacroQueueInfo.Size = New System.Drawing.Size(37, 32)
        Me.btnOptionsMacroQueueInfo.TabIndex = 0
        Me.btnOptionsMacroQueueInfo.UseVisualStyleBackColor = False
        '
        'TBQuickLaunch
        '
        Me.TBQuickLaunch.Controls.Add(Me.DataGridViewQuickLaunch)
        Me.TBQuickLaunch.Controls.Add(Me.PanelQuickLaunch)
        Me.TBQuickLaunch.ImageIndex = 3
        Me.TBQuickLaunch.Location = New System.Drawing.Point(4, 23)
        Me.TBQuickLaunch.Name = "TBQuickLaunch"
        Me.TBQuickLaunch.Padding = New System.Windows.Forms.Padding(3)
        Me.TBQuickLaunch.Size = New System.Drawing.Size(769, 374)
        Me.TBQuickLaunch.TabIndex = 5
        Me.TBQuickLaunch.Text = "Quick Launch"
        Me.TBQuickLaunch.UseVisualStyleBackColor = True
        '
        'DataGridViewQuickLaunch
        '
        Me.DataGridViewQuickLaunch.AllowDrop = True
        Me.DataGridViewQuickLaunch.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewQuickLaunch.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewQuickLaunch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridViewQuickLaunch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnName, Me.ColumnOn, Me.FileLoc, Me.paramsM, Me.columeend, Me.COLUMLOOp, Me.Columnloopcound, Me.ColumnDelay, Me.ColumnDelayCount, Me.ColumnHKModifier, Me.ColumnHotkey})
        Me.DataGridViewQuickLaunch.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridViewQuickLaunch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewQuickLaunch.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewQuickLaunch.Name = "DataGridViewQuickLaunch"
        Me.DataGridViewQuickLaunch.Size = New System.Drawing.Size(763, 306)
        Me.DataGridViewQuickLaunch.TabIndex = 0
        '
        'ColumnName
        '
        Me.ColumnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColumnName.HeaderText = "Macro Name"
        Me.ColumnName.Name = "ColumnName"
        Me.ColumnName.ToolTipText = "A name for your macro"
        Me.ColumnName.Width = 93
        '
        'ColumnOn
        '
        Me.ColumnOn.HeaderText = "On"
        Me.ColumnOn.Name = "ColumnOn"
        Me.ColumnOn.ToolTipText = "Enable/Disable"
        Me.ColumnOn.Width = 27
        '
        'FileLoc
        '
        Me.FileLoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FileLoc.HeaderText = "File Location"
        Me.FileLoc.Name = "FileLoc"
        Me.FileLoc.ReadOnly = True
        Me.FileLoc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FileLoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FileLoc.ToolTipText = "The locaton of the mmmacro save file"
        '
        'paramsM
        '
        Me.paramsM.HeaderText = "Min"
        Me.paramsM.Name = "paramsM"
        Me.paramsM.ToolTipText = "Start minimized"
        Me.paramsM.Width = 30
        '
        'columeend
        '
        Me.columeend.HeaderText = "End"
        Me.columeend.Name = "columeend"
        Me.columeend.ToolTipText = "Exit program after macro ends"
        Me.columeend.Width = 32
        '
        'COLUMLOOp
        '
        Me.COLUMLOOp.HeaderText = "Loop"
        Me.COLUMLOOp.Name = "COLUMLOOp"
        Me.COLUMLOOp.ToolTipText = "On/Off"
        Me.COLUMLOOp.Width = 37
        '
        'Columnloopcound
        '
        Me.Columnloopcound.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Columnloopcound.HeaderText = "Loop (n)"
        Me.Columnloopcound.Name = "Columnloopcound"
        Me.Columnloopcound.ReadOnly = True
        Me.Columnloopcound.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Columnloopcound.ToolTipText = "Loop count"
        Me.Columnloopcound.Width = 70
        '
        'ColumnDelay
        '
        Me.ColumnDelay.HeaderText = "Delay"
        Me.ColumnDelay.Name = "ColumnDelay"
        Me.ColumnDelay.ToolTipText = "On/Off"
        Me.ColumnDelay.Width = 40
        '
        'ColumnDelayCount
        '
        Me.ColumnDelayCount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColumnDelayCount.HeaderText = "Delay (ms)"
        Me.ColumnDelayCount.Name = "ColumnDelayCount"
        Me.ColumnDelayCount.ReadOnly = True
        Me.ColumnDelayCount.ToolTipText = "Delay count"
        Me.ColumnDelayCount.Width = 70
        '
        'ColumnHKModifier
        '
        Me.ColumnHKModifier.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColumnHKModifier.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHKModifier.HeaderText = "Modifier Key"
        Me.ColumnHKModifier.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.ColumnHKModifier.Name = "ColumnHKModifier"
        Me.ColumnHKModifier.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnHKModifier.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnHKModifier.ToolTipText = "Hotkey modifier key"
        Me.ColumnHKModifier.Width = 90
        '
        'ColumnHotkey
        '
        Me.ColumnHotkey.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColumnHotkey.HeaderText = "Hotkey"
        Me.ColumnHotkey.Name = "ColumnHotkey"
        Me.ColumnHotkey.ReadOnly = True
        Me.ColumnHotkey.ToolTipText = "The hotkey value"
        Me.ColumnHotkey.Width = 80
        '
        'PanelQuickLaunch
        '
        Me.PanelQuickLaunch.Controls.Add(Me.btnQLExport)
        Me.PanelQuickLaunch.Controls.Add(Me.btnQLImport)
        Me.PanelQuickLaunch.Controls.Add(Me.lblQL_Row)
        Me.PanelQuickLaunch.Controls.Add(Me.btnOptionsQuickLaunchInfo)
        Me.PanelQuickLaunch.Controls.Add(Me.btnQLSave)
        Me.PanelQuickLaunch.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelQuickLaunch.Location = New System.Drawing.Point(3, 309)
        Me.PanelQuickLaunch.Name = "PanelQuickLaunch"
        Me.PanelQuickLaunch.Size = New System.Drawing.Size(763, 62)
        Me.PanelQuickLaunch.TabIndex = 1
        '
        'lblQL_Row
        '
        Me.lblQL_Row.AutoSize = True
        Me.lblQL_Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQL_Row.Location = New System.Drawing.Point(192, 27)
        Me.lblQL_Row.Name = "lblQL_Row"
        Me.lblQL_Row.Size = New System.Drawing.Size(387, 16)
        Me.lblQL_Row.TabIndex = 13
        Me.lblQL_Row.Text = "Macro Quick Launch - Load in saved macro files for quick launch"
        '
        'btnOptionsQuickLaunchInfo
        '
        Me.btnOptionsQuickLaunchInfo.BackColor = System.Drawing.Color.White
        Me.btnOptionsQuickLaunchInfo.Image = CType(resources.GetObject("btnOptionsQuickLaunchInfo.Image"), System.Drawing.Image)
        Me.btnOptionsQuickLaunchInfo.Location = New System.Drawing.Point(723, 27)
        Me.btnOptionsQuickLaunchInfo.Name = "btnOptionsQuickLaunchInfo"
        Me.btnOptionsQuickLaunchInfo.Size = New System.Drawing.Size(37, 32)
        Me.btnOptionsQuickLaunchInfo.TabIndex = 0
        Me.btnOptionsQuickLaunchInfo.UseVisualStyleBackColor = False
        '
        'TBHotkeys
        '
        Me.TBHotkeys.Controls.Add(Me.TableLayoutPanel6)
        Me.TBHotkeys.Controls.Add(Me.PanelHotkeys)
        Me.TBHotkeys.ImageIndex = 2
        Me.TBHotkeys.Location = New System.Drawing.Point(4, 23)
        Me.TBHotkeys.Name = "TBHotkeys"
        Me.TBHotkeys.Padding = New System.Windows.Forms.Padding(3)
        Me.TBHotkeys.Size = New System.Drawing.Size(769, 374)
        Me.TBHotkeys.TabIndex = 1
        Me.TBHotkeys.Text = "Hotkeys"
        Me.TBHotkeys.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.rtxtOptionsHotkeys, 0, 1)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(398, 3)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 3
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(368, 368)
        Me.TableLayoutPanel6.TabIndex = 167
        '
        'rtxtOptionsHotkeys
        '
        Me.rtxtOptionsHotkeys.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtxtOptionsHotkeys.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOptionsHotkeys.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtxtOptionsHotkeys.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOptionsHotkeys.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtOptionsHotkeys.ForeColor = System.Drawing.Color.LimeGreen
        Me.rtxtOptionsHotkeys.Location = New System.Drawing.Point(3, 39)
        Me.rtxtOptionsHotkeys.Name = "rtxtOptionsHotkeys"
        Me.rtxtOptionsHotkeys.ReadOnly = True
        Me.rtxtOptionsHotkeys.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxtOptionsHotkeys.Size = New System.Drawing.Size(351, 288)
        Me.rtxtOptionsHotkeys.TabIndex = 37
        Me.rtxtOptionsHotkeys.TabStop = False
        Me.rtxtOptionsHotkeys.Text = ""
        '
        'PanelHotkeys
        '
        Me.PanelHotkeys.Controls.Add(Me.GroupBox1)
        Me.PanelHotkeys.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelHotkeys.Location = New System.Drawing.Point(3, 3)
        Me.PanelHotkeys.Name = "PanelHotkeys"
        Me.PanelHotkeys.Size = New System.Drawing.Size(395, 368)
        Me.PanelHotkeys.TabIndex = 168
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbHKPlayBackDown)
        Me.GroupBox1.Controls.Add(Me.lblPlayBackDown_Keys)
        Me.GroupBox1.Controls.Add(Me.chkHotPlayBackDown)
        Me.GroupBox1.Controls.Add(Me.picPlayBackDown)
        Me.GroupBox1.Controls.Add(Me.cmbHKPlayBackUp)
        Me.GroupBox1.Controls.Add(Me.lblPlayBackUp_Keys)
        Me.GroupBox1.Controls.Add(Me.chkHotPlayBackUp)
        Me.GroupBox1.Controls.Add(Me.picPlayBackUp)
        Me.GroupBox1.Controls.Add(Me.cmbHkMasterKill)
        Me.GroupBox1.Controls.Add(Me.lblMasterKill_Keys)
        Me.GroupBox1.Controls.Add(Me.chkHotMasterKill)
        Me.GroupBox1.Controls.Add(Me.picMasterKill)
        Me.GroupBox1.Controls.Add(Me.cmbHkStopPlay)
        Me.GroupBox1.Controls.Add(Me.lblStopPlayMacro_Keys)
        Me.GroupBox1.Controls.Add(Me.chkHotStopPlayMacro)
        Me.GroupBox1.Controls.Add(Me.picStopPlay)
        Me.GroupBox1.Controls.Add(Me.cmbHkPlay)
        Me.GroupBox1.Controls.Add(Me.lblPlayMacro_Keys)
        Me.GroupBox1.Controls.Add(Me.lblRecordMacro_Keys)
        Me.GroupBox1.Controls.Add(Me.lblClearMacro_Keys)
        Me.GroupBox1.Controls.Add(Me.lblMouseCapture_Keys)
        Me.GroupBox1.Controls.Add(Me.lblStopMacro_Keys)
        Me.GroupBox1.Controls.Add(Me.chkHotPlayMacro)
        Me.GroupBox1.Controls.Add(Me.lblPauseMacro_Keys)
        Me.GroupBox1.Controls.Add(Me.cmbHkPause)
        Me.GroupBox1.Controls.Add(Me.picMouseMovements)
        Me.GroupBox1.Controls.Add(Me.cmbHkClear)
        Me.GroupBox1.Controls.Add(Me.picPause)
        Me.GroupBox1.Controls.Add(Me.cmbHkStop)
        Me.GroupBox1.Controls.Add(Me.chkHotMouseCapture)
        Me.GroupBox1.Controls.Add(Me.cmbHkRecord)
        Me.GroupBox1.Controls.Add(Me.chkHotRecordMacro)
        Me.GroupBox1.Controls.Add(Me.cmbHKMouse)
        Me.GroupBox1.Controls.Add(Me.picClear)
        Me.GroupBox1.Controls.Add(Me.picPlay)
        Me.GroupBox1.Controls.Add(Me.chkHotStopMacro)
        Me.GroupBox1.Controls.Add(Me.picRecordMacro)
        Me.GroupBox1.Controls.Add(Me.chkHotClearMacro)
        Me.GroupBox1.Controls.Add(Me.picStop)
        Me.GroupBox1.Controls.Add(Me.chkHotPauseMacro)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(395, 368)
        Me.GroupBox1.TabIndex = 166
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " "
        '
        'cmbHKPlayBackDown
        '
        Me.cmbHKPlayBackDown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHKPlayBackDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHKPlayBackDown.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHKPlayBackDown.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHKPlayBackDown.FormattingEnabled = True
        Me.cmbHKPlayBackDown.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHKPlayBackDown.Location = New System.Drawing.Point(182, 287)
        Me.cmbHKPlayBackDown.Name = "cmbHKPlayBackDown"
        Me.cmbHKPlayBackDown.Size = New System.Drawing.Size(82, 23)
        Me.cmbHKPlayBackDown.TabIndex = 189
        '
        'lblPlayBackDown_Keys
        '
        Me.lblPlayBackDown_Keys.AutoSize = True
        Me.lblPlayBackDown_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayBackDown_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlayBackDown_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPlayBackDown_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayBackDown_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblPlayBackDown_Keys.Location = New System.Drawing.Point(281, 287)
        Me.lblPlayBackDown_Keys.Name = "lblPlayBackDown_Keys"
        Me.lblPlayBackDown_Keys.Size = New System.Drawing.Size(24, 23)
        Me.lblPlayBackDown_Keys.TabIndex = 187
        Me.lblPlayBackDown_Keys.Text = "O"
        '
        'chkHotPlayBackDown
        '
        Me.chkHotPlayBackDown.AutoSize = True
        Me.chkHotPlayBackDown.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotPlayBackDown.Location = New System.Drawing.Point(78, 290)
        Me.chkHotPlayBackDown.Name = "chkHotPlayBackDown"
        Me.chkHotPlayBackDown.Size = New System.Drawing.Size(105, 17)
        Me.chkHotPlayBackDown.TabIndex = 188
        Me.chkHotPlayBackDown.Text = "Playback Slower"
        Me.chkHotPlayBackDown.UseVisualStyleBackColor = True
        '
        'picPlayBackDown
        '
        Me.picPlayBackDown.BackgroundImage = Global.MiniMouseMacro.My.Resources.Resources.swipedown
        Me.picPlayBackDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picPlayBackDown.Location = New System.Drawing.Point(35, 287)
        Me.picPlayBackDown.Name = "picPlayBackDown"
        Me.picPlayBackDown.Size = New System.Drawing.Size(31, 29)
        Me.picPlayBackDown.TabIndex = 186
        Me.picPlayBackDown.TabStop = False
        '
        'cmbHKPlayBackUp
        '
        Me.cmbHKPlayBackUp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHKPlayBackUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHKPlayBackUp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHKPlayBackUp.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHKPlayBackUp.FormattingEnabled = True
        Me.cmbHKPlayBackUp.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHKPlayBackUp.Location = New System.Drawing.Point(182, 252)
        Me.cmbHKPlayBackUp.Name = "cmbHKPlayBackUp"
        Me.cmbHKPlayBackUp.Size = New System.Drawing.Size(82, 23)
        Me.cmbHKPlayBackUp.TabIndex = 185
        '
        'lblPlayBackUp_Keys
        '
        Me.lblPlayBackUp_Keys.AutoSize = True
        Me.lblPlayBackUp_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayBackUp_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlayBackUp_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPlayBackUp_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayBackUp_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblPlayBackUp_Keys.Location = New System.Drawing.Point(281, 252)
        Me.lblPlayBackUp_Keys.Name = "lblPlayBackUp_Keys"
        Me.lblPlayBackUp_Keys.Size = New System.Drawing.Size(22, 23)
        Me.lblPlayBackUp_Keys.TabIndex = 183
        Me.lblPlayBackUp_Keys.Text = "P"
        '
        'chkHotPlayBackUp
        '
        Me.chkHotPlayBackUp.AutoSize = True
        Me.chkHotPlayBackUp.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotPlayBackUp.Location = New System.Drawing.Point(78, 255)
        Me.chkHotPlayBackUp.Name = "chkHotPlayBackUp"
        Me.chkHotPlayBackUp.Size = New System.Drawing.Size(102, 17)
        Me.chkHotPlayBackUp.TabIndex = 184
        Me.chkHotPlayBackUp.Text = "Playback Faster"
        Me.chkHotPlayBackUp.UseVisualStyleBackColor = True
        '
        'picPlayBackUp
        '
        Me.picPlayBackUp.BackgroundImage = Global.MiniMouseMacro.My.Resources.Resources.swipeup
        Me.picPlayBackUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picPlayBackUp.Location = New System.Drawing.Point(35, 252)
        Me.picPlayBackUp.Name = "picPlayBackUp"
        Me.picPlayBackUp.Size = New System.Drawing.Size(31, 29)
        Me.picPlayBackUp.TabIndex = 182
        Me.picPlayBackUp.TabStop = False
        '
        'cmbHkMasterKill
        '
        Me.cmbHkMasterKill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkMasterKill.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHkMasterKill.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHkMasterKill.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHkMasterKill.FormattingEnabled = True
        Me.cmbHkMasterKill.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHkMasterKill.Location = New System.Drawing.Point(182, 322)
        Me.cmbHkMasterKill.Name = "cmbHkMasterKill"
        Me.cmbHkMasterKill.Size = New System.Drawing.Size(82, 23)
        Me.cmbHkMasterKill.TabIndex = 173
        '
        'lblMasterKill_Keys
        '
        Me.lblMasterKill_Keys.AutoSize = True
        Me.lblMasterKill_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblMasterKill_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMasterKill_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMasterKill_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMasterKill_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMasterKill_Keys.Location = New System.Drawing.Point(281, 322)
        Me.lblMasterKill_Keys.Name = "lblMasterKill_Keys"
        Me.lblMasterKill_Keys.Size = New System.Drawing.Size(22, 23)
        Me.lblMasterKill_Keys.TabIndex = 171
        Me.lblMasterKill_Keys.Text = "K"
        '
        'chkHotMasterKill
        '
        Me.chkHotMasterKill.AutoSize = True
        Me.chkHotMasterKill.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotMasterKill.Location = New System.Drawing.Point(78, 325)
        Me.chkHotMasterKill.Name = "chkHotMasterKill"
        Me.chkHotMasterKill.Size = New System.Drawing.Size(74, 17)
        Me.chkHotMasterKill.TabIndex = 172
        Me.chkHotMasterKill.Text = "Master Kill"
        Me.chkHotMasterKill.UseVisualStyleBackColor = True
        '
        'picMasterKill
        '
        Me.picMasterKill.BackgroundImage = Global.MiniMouseMacro.My.Resources.Resources.masterkill
        Me.picMasterKill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picMasterKill.Location = New System.Drawing.Point(35, 322)
        Me.picMasterKill.Name = "picMasterKill"
        Me.picMasterKill.Size = New System.Drawing.Size(31, 29)
        Me.picMasterKill.TabIndex = 170
        Me.picMasterKill.TabStop = False
        '
        'cmbHkStopPlay
        '
        Me.cmbHkStopPlay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkStopPlay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHkStopPlay.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHkStopPlay.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHkStopPlay.FormattingEnabled = True
        Me.cmbHkStopPlay.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHkStopPlay.Location = New System.Drawing.Point(182, 218)
        Me.cmbHkStopPlay.Name = "cmbHkStopPlay"
        Me.cmbHkStopPlay.Size = New System.Drawing.Size(82, 23)
        Me.cmbHkStopPlay.TabIndex = 169
        '
        'lblStopPlayMacro_Keys
        '
        Me.lblStopPlayMacro_Keys.AutoSize = True
        Me.lblStopPlayMacro_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblStopPlayMacro_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStopPlayMacro_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStopPlayMacro_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopPlayMacro_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblStopPlayMacro_Keys.Location = New System.Drawing.Point(281, 218)
        Me.lblStopPlayMacro_Keys.Name = "lblStopPlayMacro_Keys"
        Me.lblStopPlayMacro_Keys.Size = New System.Drawing.Size(29, 23)
        Me.lblStopPlayMacro_Keys.TabIndex = 167
        Me.lblStopPlayMacro_Keys.Text = "F6"
        '
        'chkHotStopPlayMacro
        '
        Me.chkHotStopPlayMacro.AutoSize = True
        Me.chkHotStopPlayMacro.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotStopPlayMacro.Location = New System.Drawing.Point(78, 221)
        Me.chkHotStopPlayMacro.Name = "chkHotStopPlayMacro"
        Me.chkHotStopPlayMacro.Size = New System.Drawing.Size(95, 17)
        Me.chkHotStopPlayMacro.TabIndex = 168
        Me.chkHotStopPlayMacro.Text = "Stop Playback"
        Me.chkHotStopPlayMacro.UseVisualStyleBackColor = True
        '
        'picStopPlay
        '
        Me.picStopPlay.BackgroundImage = CType(resources.GetObject("picStopPlay.BackgroundImage"), System.Drawing.Image)
        Me.picStopPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picStopPlay.Location = New System.Drawing.Point(35, 218)
        Me.picStopPlay.Name = "picStopPlay"
        Me.picStopPlay.Size = New System.Drawing.Size(31, 29)
        Me.picStopPlay.TabIndex = 166
        Me.picStopPlay.TabStop = False
        '
        'cmbHkPlay
        '
        Me.cmbHkPlay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkPlay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHkPlay.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHkPlay.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHkPlay.FormattingEnabled = True
        Me.cmbHkPlay.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHkPlay.Location = New System.Drawing.Point(182, 183)
        Me.cmbHkPlay.Name = "cmbHkPlay"
        Me.cmbHkPlay.Size = New System.Drawing.Size(82, 23)
        Me.cmbHkPlay.TabIndex = 165
        '
        'lblPlayMacro_Keys
        '
        Me.lblPlayMacro_Keys.AutoSize = True
        Me.lblPlayMacro_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayMacro_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlayMacro_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPlayMacro_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayMacro_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblPlayMacro_Keys.Location = New System.Drawing.Point(281, 183)
        Me.lblPlayMacro_Keys.Name = "lblPlayMacro_Keys"
        Me.lblPlayMacro_Keys.Size = New System.Drawing.Size(38, 23)
        Me.lblPlayMacro_Keys.TabIndex = 163
        Me.lblPlayMacro_Keys.Text = "F11"
        '
        'lblRecordMacro_Keys
        '
        Me.lblRecordMacro_Keys.AutoSize = True
        Me.lblRecordMacro_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblRecordMacro_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecordMacro_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecordMacro_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecordMacro_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblRecordMacro_Keys.Location = New System.Drawing.Point(281, 48)
        Me.lblRecordMacro_Keys.Name = "lblRecordMacro_Keys"
        Me.lblRecordMacro_Keys.Size = New System.Drawing.Size(29, 23)
        Me.lblRecordMacro_Keys.TabIndex = 145
        Me.lblRecordMacro_Keys.Text = "F8"
        '
        'lblClearMacro_Keys
        '
        Me.lblClearMacro_Keys.AutoSize = True
        Me.lblClearMacro_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblClearMacro_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClearMacro_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClearMacro_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClearMacro_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblClearMacro_Keys.Location = New System.Drawing.Point(281, 114)
        Me.lblClearMacro_Keys.Name = "lblClearMacro_Keys"
        Me.lblClearMacro_Keys.Size = New System.Drawing.Size(38, 23)
        Me.lblClearMacro_Keys.TabIndex = 149
        Me.lblClearMacro_Keys.Text = "F12"
        '
        'lblMouseCapture_Keys
        '
        Me.lblMouseCapture_Keys.AutoSize = True
        Me.lblMouseCapture_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblMouseCapture_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMouseCapture_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMouseCapture_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMouseCapture_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMouseCapture_Keys.Location = New System.Drawing.Point(281, 14)
        Me.lblMouseCapture_Keys.Name = "lblMouseCapture_Keys"
        Me.lblMouseCapture_Keys.Size = New System.Drawing.Size(29, 23)
        Me.lblMouseCapture_Keys.TabIndex = 144
        Me.lblMouseCapture_Keys.Text = "F7"
        '
        'lblStopMacro_Keys
        '
        Me.lblStopMacro_Keys.AutoSize = True
        Me.lblStopMacro_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblStopMacro_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStopMacro_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStopMacro_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopMacro_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblStopMacro_Keys.Location = New System.Drawing.Point(281, 80)
        Me.lblStopMacro_Keys.Name = "lblStopMacro_Keys"
        Me.lblStopMacro_Keys.Size = New System.Drawing.Size(38, 23)
        Me.lblStopMacro_Keys.TabIndex = 147
    End Sub

End Class
