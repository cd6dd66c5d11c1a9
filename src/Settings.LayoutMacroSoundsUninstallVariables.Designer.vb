Partial Class Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.PBRemoteConnections.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBRemoteConnections.Image = Global.MiniMouseMacro.My.Resources.Resources.Remote_Network_Color
        Me.PBRemoteConnections.Location = New System.Drawing.Point(196, 13)
        Me.PBRemoteConnections.Name = "PBRemoteConnections"
        Me.PBRemoteConnections.Size = New System.Drawing.Size(28, 28)
        Me.PBRemoteConnections.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBRemoteConnections.TabIndex = 39
        Me.PBRemoteConnections.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBRemoteConnections, "Remote Connections")
        '
        'PBRemoteHelp
        '
        Me.PBRemoteHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBRemoteHelp.Image = Global.MiniMouseMacro.My.Resources.Resources.help48
        Me.PBRemoteHelp.Location = New System.Drawing.Point(230, 13)
        Me.PBRemoteHelp.Name = "PBRemoteHelp"
        Me.PBRemoteHelp.Size = New System.Drawing.Size(28, 28)
        Me.PBRemoteHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBRemoteHelp.TabIndex = 38
        Me.PBRemoteHelp.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBRemoteHelp, "https://www.vendor.example/remote")
        '
        'PBConnectionListEnable
        '
        Me.PBConnectionListEnable.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBConnectionListEnable.Image = Global.MiniMouseMacro.My.Resources.Resources.toggleOff
        Me.PBConnectionListEnable.Location = New System.Drawing.Point(64, 6)
        Me.PBConnectionListEnable.Name = "PBConnectionListEnable"
        Me.PBConnectionListEnable.Size = New System.Drawing.Size(52, 32)
        Me.PBConnectionListEnable.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBConnectionListEnable.TabIndex = 19
        Me.PBConnectionListEnable.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBConnectionListEnable, "Enforce the connection list On/Off")
        '
        'picEventLogOpenLogFile
        '
        Me.picEventLogOpenLogFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEventLogOpenLogFile.Image = Global.MiniMouseMacro.My.Resources.Resources.openlogfile
        Me.picEventLogOpenLogFile.Location = New System.Drawing.Point(6, 69)
        Me.picEventLogOpenLogFile.Name = "picEventLogOpenLogFile"
        Me.picEventLogOpenLogFile.Size = New System.Drawing.Size(26, 23)
        Me.picEventLogOpenLogFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEventLogOpenLogFile.TabIndex = 2
        Me.picEventLogOpenLogFile.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.picEventLogOpenLogFile, "Open Log File")
        '
        'picToggleOnOff
        '
        Me.picToggleOnOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picToggleOnOff.Image = Global.MiniMouseMacro.My.Resources.Resources.toggleOff
        Me.picToggleOnOff.Location = New System.Drawing.Point(24, 17)
        Me.picToggleOnOff.Name = "picToggleOnOff"
        Me.picToggleOnOff.Size = New System.Drawing.Size(52, 42)
        Me.picToggleOnOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picToggleOnOff.TabIndex = 0
        Me.picToggleOnOff.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.picToggleOnOff, "Event Logging On/Off")
        '
        'PBEventLog_Record
        '
        Me.PBEventLog_Record.Image = CType(resources.GetObject("PBEventLog_Record.Image"), System.Drawing.Image)
        Me.PBEventLog_Record.Location = New System.Drawing.Point(6, 179)
        Me.PBEventLog_Record.Name = "PBEventLog_Record"
        Me.PBEventLog_Record.Size = New System.Drawing.Size(32, 26)
        Me.PBEventLog_Record.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBEventLog_Record.TabIndex = 5
        Me.PBEventLog_Record.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBEventLog_Record, "Recording Events")
        '
        'PBEventLog_Macros
        '
        Me.PBEventLog_Macros.Image = CType(resources.GetObject("PBEventLog_Macros.Image"), System.Drawing.Image)
        Me.PBEventLog_Macros.Location = New System.Drawing.Point(6, 147)
        Me.PBEventLog_Macros.Name = "PBEventLog_Macros"
        Me.PBEventLog_Macros.Size = New System.Drawing.Size(32, 26)
        Me.PBEventLog_Macros.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBEventLog_Macros.TabIndex = 4
        Me.PBEventLog_Macros.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBEventLog_Macros, "Macro Events")
        '
        'PBEventLog_error
        '
        Me.PBEventLog_error.Image = CType(resources.GetObject("PBEventLog_error.Image"), System.Drawing.Image)
        Me.PBEventLog_error.Location = New System.Drawing.Point(6, 115)
        Me.PBEventLog_error.Name = "PBEventLog_error"
        Me.PBEventLog_error.Size = New System.Drawing.Size(32, 26)
        Me.PBEventLog_error.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBEventLog_error.TabIndex = 3
        Me.PBEventLog_error.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBEventLog_error, "Error Events")
        '
        'PBEventLog_War
        '
        Me.PBEventLog_War.Image = CType(resources.GetObject("PBEventLog_War.Image"), System.Drawing.Image)
        Me.PBEventLog_War.Location = New System.Drawing.Point(6, 83)
        Me.PBEventLog_War.Name = "PBEventLog_War"
        Me.PBEventLog_War.Size = New System.Drawing.Size(32, 26)
        Me.PBEventLog_War.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBEventLog_War.TabIndex = 2
        Me.PBEventLog_War.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBEventLog_War, "Warning Events")
        '
        'PBEventLog_Info
        '
        Me.PBEventLog_Info.Image = CType(resources.GetObject("PBEventLog_Info.Image"), System.Drawing.Image)
        Me.PBEventLog_Info.Location = New System.Drawing.Point(6, 51)
        Me.PBEventLog_Info.Name = "PBEventLog_Info"
        Me.PBEventLog_Info.Size = New System.Drawing.Size(32, 26)
        Me.PBEventLog_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBEventLog_Info.TabIndex = 1
        Me.PBEventLog_Info.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBEventLog_Info, "Information Events")
        '
        'PBEventLog_All
        '
        Me.PBEventLog_All.Image = Global.MiniMouseMacro.My.Resources.Resources.eventsall
        Me.PBEventLog_All.Location = New System.Drawing.Point(6, 19)
        Me.PBEventLog_All.Name = "PBEventLog_All"
        Me.PBEventLog_All.Size = New System.Drawing.Size(32, 26)
        Me.PBEventLog_All.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBEventLog_All.TabIndex = 0
        Me.PBEventLog_All.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBEventLog_All, "All (Global History)")
        '
        'PBVarShow
        '
        Me.PBVarShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBVarShow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBVarShow.Dock = System.Windows.Forms.DockStyle.Right
        Me.PBVarShow.Image = Global.MiniMouseMacro.My.Resources.Resources.X
        Me.PBVarShow.Location = New System.Drawing.Point(353, 333)
        Me.PBVarShow.Name = "PBVarShow"
        Me.PBVarShow.Size = New System.Drawing.Size(32, 32)
        Me.PBVarShow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PBVarShow.TabIndex = 39
        Me.PBVarShow.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.PBVarShow, "Show and Configure Variables")
        '
        'picOptionsBGColor
        '
        Me.picOptionsBGColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOptionsBGColor.Image = Global.MiniMouseMacro.My.Resources.Resources.color
        Me.picOptionsBGColor.Location = New System.Drawing.Point(2, 173)
        Me.picOptionsBGColor.Name = "picOptionsBGColor"
        Me.picOptionsBGColor.Size = New System.Drawing.Size(20, 23)
        Me.picOptionsBGColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOptionsBGColor.TabIndex = 40
        Me.picOptionsBGColor.TabStop = False
        Me.ToolTipOptions.SetToolTip(Me.picOptionsBGColor, "Text and Font Color")
        '
        'lblOptions_BackgroundColor
        '
        Me.lblOptions_BackgroundColor.AutoSize = True
        Me.lblOptions_BackgroundColor.Location = New System.Drawing.Point(22, 178)
        Me.lblOptions_BackgroundColor.Name = "lblOptions_BackgroundColor"
        Me.lblOptions_BackgroundColor.Size = New System.Drawing.Size(92, 13)
        Me.lblOptions_BackgroundColor.TabIndex = 41
        Me.lblOptions_BackgroundColor.Text = "Background Color"
        Me.ToolTipOptions.SetToolTip(Me.lblOptions_BackgroundColor, "Set the text and font color")
        '
        'lblI
        '
        Me.lblI.AutoSize = True
        Me.lblI.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblI.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI.Location = New System.Drawing.Point(148, 12)
        Me.lblI.Name = "lblI"
        Me.lblI.Size = New System.Drawing.Size(24, 12)
        Me.lblI.TabIndex = 43
        Me.lblI.Text = "%I%"
        '
        'OpenFileDialogMacro
        '
        Me.OpenFileDialogMacro.Filter = """Macro Files (*.mmmacro)|*.mmmacro|All files (*.*)|*.*"""
        Me.OpenFileDialogMacro.ShowHelp = True
        Me.OpenFileDialogMacro.Title = "Select a macro file"
        '
        'FDOptionsMacro
        '
        Me.FDOptionsMacro.ShowColor = True
        '
        'TimerAutoRefreshMacro
        '
        Me.TimerAutoRefreshMacro.Interval = 1000
        '
        'OpenFileDialogSounds
        '
        Me.OpenFileDialogSounds.Filter = "Wave Files|*.wav"
        Me.OpenFileDialogSounds.Title = "Select your custom sound file"
        '
        'SFDRecordtoFile
        '
        Me.SFDRecordtoFile.AddExtension = False
        Me.SFDRecordtoFile.Title = "Record to file: Outfile"
        '
        'TBUninstall
        '
        Me.TBUninstall.Controls.Add(Me.TableLayoutPanel3)
        Me.TBUninstall.Controls.Add(Me.GBUninstallOptions)
        Me.TBUninstall.Controls.Add(Me.BGUninstall)
        Me.TBUninstall.Controls.Add(Me.PanelUninstall)
        Me.TBUninstall.ImageIndex = 8
        Me.TBUninstall.Location = New System.Drawing.Point(4, 23)
        Me.TBUninstall.Name = "TBUninstall"
        Me.TBUninstall.Padding = New System.Windows.Forms.Padding(3)
        Me.TBUninstall.Size = New System.Drawing.Size(769, 374)
        Me.TBUninstall.TabIndex = 6
        Me.TBUninstall.Text = "Uninstall"
        Me.TBUninstall.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.rtxtOptionsUninstallinfo, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(351, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(415, 368)
        Me.TableLayoutPanel3.TabIndex = 38
        '
        'rtxtOptionsUninstallinfo
        '
        Me.rtxtOptionsUninstallinfo.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtxtOptionsUninstallinfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOptionsUninstallinfo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtxtOptionsUninstallinfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOptionsUninstallinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtOptionsUninstallinfo.ForeColor = System.Drawing.Color.LimeGreen
        Me.rtxtOptionsUninstallinfo.Location = New System.Drawing.Point(3, 76)
        Me.rtxtOptionsUninstallinfo.Name = "rtxtOptionsUninstallinfo"
        Me.rtxtOptionsUninstallinfo.ReadOnly = True
        Me.rtxtOptionsUninstallinfo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxtOptionsUninstallinfo.Size = New System.Drawing.Size(397, 214)
        Me.rtxtOptionsUninstallinfo.TabIndex = 37
        Me.rtxtOptionsUninstallinfo.TabStop = False
        Me.rtxtOptionsUninstallinfo.Text = ""
        '
        'GBUninstallOptions
        '
        Me.GBUninstallOptions.Controls.Add(Me.FlowLayoutPanel5)
        Me.GBUninstallOptions.Location = New System.Drawing.Point(59, 172)
        Me.GBUninstallOptions.Name = "GBUninstallOptions"
        Me.GBUninstallOptions.Size = New System.Drawing.Size(218, 113)
        Me.GBUninstallOptions.TabIndex = 36
        Me.GBUninstallOptions.TabStop = False
        Me.GBUninstallOptions.Text = "Options"
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.Controls.Add(Me.chkDeleteRegOnExit)
        Me.FlowLayoutPanel5.Controls.Add(Me.chkNeverWritetoRegistry)
        Me.FlowLayoutPanel5.Controls.Add(Me.chkNeverWritetoINI)
        Me.FlowLayoutPanel5.Controls.Add(Me.chkDeleteINIonExit)
        Me.FlowLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel5.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(212, 94)
        Me.FlowLayoutPanel5.TabIndex = 0
        '
        'chkDeleteRegOnExit
        '
        Me.chkDeleteRegOnExit.AutoSize = True
        Me.chkDeleteRegOnExit.Location = New System.Drawing.Point(3, 3)
        Me.chkDeleteRegOnExit.Name = "chkDeleteRegOnExit"
        Me.chkDeleteRegOnExit.Size = New System.Drawing.Size(202, 17)
        Me.chkDeleteRegOnExit.TabIndex = 34
        Me.chkDeleteRegOnExit.Text = "Delete program registry keys on close"
        Me.chkDeleteRegOnExit.UseVisualStyleBackColor = True
        '
        'chkNeverWritetoRegistry
        '
        Me.chkNeverWritetoRegistry.AutoSize = True
        Me.chkNeverWritetoRegistry.Location = New System.Drawing.Point(3, 26)
        Me.chkNeverWritetoRegistry.Name = "chkNeverWritetoRegistry"
        Me.chkNeverWritetoRegistry.Size = New System.Drawing.Size(133, 17)
        Me.chkNeverWritetoRegistry.TabIndex = 32
        Me.chkNeverWritetoRegistry.Text = "Never write to Registry"
        Me.chkNeverWritetoRegistry.UseVisualStyleBackColor = True
        '
        'chkNeverWritetoINI
        '
        Me.chkNeverWritetoINI.AutoSize = True
        Me.chkNeverWritetoINI.Location = New System.Drawing.Point(3, 49)
        Me.chkNeverWritetoINI.Name = "chkNeverWritetoINI"
        Me.chkNeverWritetoINI.Size = New System.Drawing.Size(109, 17)
        Me.chkNeverWritetoINI.TabIndex = 33
        Me.chkNeverWritetoINI.Text = "Never write to INI"
        Me.chkNeverWritetoINI.UseVisualStyleBackColor = True
        '
        'chkDeleteINIonExit
        '
        Me.chkDeleteINIonExit.AutoSize = True
        Me.chkDeleteINIonExit.Location = New System.Drawing.Point(3, 72)
        Me.chkDeleteINIonExit.Name = "chkDeleteINIonExit"
        Me.chkDeleteINIonExit.Size = New System.Drawing.Size(158, 17)
        Me.chkDeleteINIonExit.TabIndex = 35
        Me.chkDeleteINIonExit.Text = "Delete program INI on close"
        Me.chkDeleteINIonExit.UseVisualStyleBackColor = True
        '
        'BGUninstall
        '
        Me.BGUninstall.AutoSize = True
        Me.BGUninstall.Controls.Add(Me.TableLayoutPanel2)
        Me.BGUninstall.Controls.Add(Me.Panel29)
        Me.BGUninstall.Location = New System.Drawing.Point(59, 38)
        Me.BGUninstall.Name = "BGUninstall"
        Me.BGUninstall.Size = New System.Drawing.Size(276, 121)
        Me.BGUninstall.TabIndex = 25
        Me.BGUninstall.TabStop = False
        Me.BGUninstall.Text = "Uninstall"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.chkUnReg, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.chkUnFilesFolders, 0, 4)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(216, 102)
        Me.TableLayoutPanel2.TabIndex = 8
        '
        'chkUnReg
        '
        Me.chkUnReg.AutoSize = True
        Me.chkUnReg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.chkUnReg.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkUnReg.Location = New System.Drawing.Point(3, 3)
        Me.chkUnReg.Name = "chkUnReg"
        Me.chkUnReg.Size = New System.Drawing.Size(142, 17)
        Me.chkUnReg.TabIndex = 5
        Me.chkUnReg.Text = "Remove Registry Entries"
        Me.chkUnReg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkUnReg.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.chkUnReg.UseVisualStyleBackColor = True
        '
        'chkUnFilesFolders
        '
        Me.chkUnFilesFolders.AutoSize = True
        Me.chkUnFilesFolders.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkUnFilesFolders.Location = New System.Drawing.Point(3, 26)
        Me.chkUnFilesFolders.Name = "chkUnFilesFolders"
        Me.chkUnFilesFolders.Size = New System.Drawing.Size(93, 17)
        Me.chkUnFilesFolders.TabIndex = 6
        Me.chkUnFilesFolders.Text = "Remove Files "
        Me.chkUnFilesFolders.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkUnFilesFolders.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.chkUnFilesFolders.UseVisualStyleBackColor = True
        '
        'Panel29
        '
        Me.Panel29.Controls.Add(Me.btnUn)
        Me.Panel29.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel29.Location = New System.Drawing.Point(219, 16)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(54, 102)
        Me.Panel29.TabIndex = 9
        '
        'btnUn
        '
        Me.btnUn.BackColor = System.Drawing.Color.White
        Me.btnUn.BackgroundImage = CType(resources.GetObject("btnUn.BackgroundImage"), System.Drawing.Image)
        Me.btnUn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnUn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUn.Location = New System.Drawing.Point(0, 0)
        Me.btnUn.Name = "btnUn"
        Me.btnUn.Size = New System.Drawing.Size(54, 102)
        Me.btnUn.TabIndex = 7
        Me.btnUn.UseVisualStyleBackColor = False
        '
        'PanelUninstall
        '
        Me.PanelUninstall.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelUninstall.Location = New System.Drawing.Point(3, 3)
        Me.PanelUninstall.Name = "PanelUninstall"
        Me.PanelUninstall.Size = New System.Drawing.Size(348, 368)
        Me.PanelUninstall.TabIndex = 39
        '
        'TBSounds
        '
        Me.TBSounds.Controls.Add(Me.TableLayoutPanel8)
        Me.TBSounds.Controls.Add(Me.PanelLeft)
        Me.TBSounds.ImageIndex = 10
        Me.TBSounds.Location = New System.Drawing.Point(4, 23)
        Me.TBSounds.Name = "TBSounds"
        Me.TBSounds.Padding = New System.Windows.Forms.Padding(3)
        Me.TBSounds.Size = New System.Drawing.Size(769, 374)
        Me.TBSounds.TabIndex = 11
        Me.TBSounds.Text = "Sounds"
        Me.TBSounds.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.rtxtOptionsSounds, 0, 1)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(381, 3)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 3
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(385, 368)
        Me.TableLayoutPanel8.TabIndex = 41
        '
        'rtxtOptionsSounds
        '
        Me.rtxtOptionsSounds.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtxtOptionsSounds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOptionsSounds.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtxtOptionsSounds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOptionsSounds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtOptionsSounds.ForeColor = System.Drawing.Color.LimeGreen
        Me.rtxtOptionsSounds.Location = New System.Drawing.Point(3, 39)
        Me.rtxtOptionsSounds.Name = "rtxtOptionsSounds"
        Me.rtxtOptionsSounds.ReadOnly = True
        Me.rtxtOptionsSounds.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxtOptionsSounds.Size = New System.Drawing.Size(367, 288)
        Me.rtxtOptionsSounds.TabIndex = 37
        Me.rtxtOptionsSounds.TabStop = False
        Me.rtxtOptionsSounds.Text = ""
        '
        'PanelLeft
        '
        Me.PanelLeft.Controls.Add(Me.GBSoundFiles)
        Me.PanelLeft.Controls.Add(Me.GBSoundOptions)
        Me.PanelLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelLeft.Location = New System.Drawing.Point(3, 3)
        Me.PanelLeft.Name = "PanelLeft"
        Me.PanelLeft.Size = New System.Drawing.Size(378, 368)
        Me.PanelLeft.TabIndex = 0
        '
        'GBSoundFiles
        '
        Me.GBSoundFiles.Controls.Add(Me.lblEveryErrorCustom)
        Me.GBSoundFiles.Controls.Add(Me.lblOnErrorCustom)
        Me.GBSoundFiles.Controls.Add(Me.lblPlaybackCustom)
        Me.GBSoundFiles.Controls.Add(Me.picError)
        Me.GBSoundFiles.Controls.Add(Me.picFail)
        Me.GBSoundFiles.Controls.Add(Me.picSuccess)
        Me.GBSoundFiles.Controls.Add(Me.cmbError)
        Me.GBSoundFiles.Controls.Add(Me.Label3)
        Me.GBSoundFiles.Controls.Add(Me.cmbFail)
        Me.GBSoundFiles.Controls.Add(Me.Label2)
        Me.GBSoundFiles.Controls.Add(Me.cmbSuccess)
        Me.GBSoundFiles.Controls.Add(Me.lblPlayback)
        Me.GBSoundFiles.Location = New System.Drawing.Point(17, 163)
        Me.GBSoundFiles.Name = "GBSoundFiles"
        Me.GBSoundFiles.Size = New System.Drawing.Size(324, 173)
        Me.GBSoundFiles.TabIndex = 4
        Me.GBSoundFiles.TabStop = False
        Me.GBSoundFiles.Text = "Sound Selection"
        '
        'lblEveryErrorCustom
        '
        Me.lblEveryErrorCustom.AutoSize = True
        Me.lblEveryErrorCustom.Location = New System.Drawing.Point(18, 150)
        Me.lblEveryErrorCustom.Name = "lblEveryErrorCustom"
        Me.lblEveryErrorCustom.Size = New System.Drawing.Size(101, 13)
        Me.lblEveryErrorCustom.TabIndex = 14
        Me.lblEveryErrorCustom.Text = "lblEveryErrorCustom"
        Me.lblEveryErrorCustom.Visible = False
        '
        'lblOnErrorCustom
        '
        Me.lblOnErrorCustom.AutoSize = True
        Me.lblOnErrorCustom.Location = New System.Drawing.Point(18, 103)
        Me.lblOnErrorCustom.Name = "lblOnErrorCustom"
        Me.lblOnErrorCustom.Size = New System.Drawing.Size(88, 13)
        Me.lblOnErrorCustom.TabIndex = 13
        Me.lblOnErrorCustom.Text = "lblOnErrorCustom"
        Me.lblOnErrorCustom.Visible = False
        '
        'lblPlaybackCustom
        '
        Me.lblPlaybackCustom.AutoSize = True
        Me.lblPlaybackCustom.Location = New System.Drawing.Point(18, 51)
        Me.lblPlaybackCustom.Name = "lblPlaybackCustom"
        Me.lblPlaybackCustom.Size = New System.Drawing.Size(96, 13)
        Me.lblPlaybackCustom.TabIndex = 12
        Me.lblPlaybackCustom.Text = "lblPlaybackCustom"
        Me.lblPlaybackCustom.Visible = False
        '
        'picError
        '
        Me.picError.BackgroundImage = CType(resources.GetObject("picError.BackgroundImage"), System.Drawing.Image)
        Me.picError.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picError.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picError.Location = New System.Drawing.Point(264, 119)
        Me.picError.Name = "picError"
        Me.picError.Size = New System.Drawing.Size(42, 30)
        Me.picError.TabIndex = 11
        Me.picError.TabStop = False
        '
        'picFail
        '
        Me.picFail.BackgroundImage = CType(resources.GetObject("picFail.BackgroundImage"), System.Drawing.Image)
        Me.picFail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picFail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFail.Location = New System.Drawing.Point(264, 72)
        Me.picFail.Name = "picFail"
        Me.picFail.Size = New System.Drawing.Size(42, 30)
        Me.picFail.TabIndex = 10
        Me.picFail.TabStop = False
        '
        'picSuccess
        '
        Me.picSuccess.BackgroundImage = CType(resources.GetObject("picSuccess.BackgroundImage"), System.Drawing.Image)
        Me.picSuccess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSuccess.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSuccess.Location = New System.Drawing.Point(264, 18)
        Me.picSuccess.Name = "picSuccess"
        Me.picSuccess.Size = New System.Drawing.Size(42, 30)
        Me.picSuccess.TabIndex = 9
        Me.picSuccess.TabStop = False
        '
        'cmbError
        '
        Me.cmbError.FormattingEnabled = True
        Me.cmbError.Items.AddRange(New Object() {"Error high", "Error low", "Custom..."})
        Me.cmbError.Location = New System.Drawing.Point(97, 123)
        Me.cmbError.Name = "cmbError"
        Me.cmbError.Size = New System.Drawing.Size(121, 21)
        Me.cmbError.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Every Error"
        '
        'cmbFail
        '
        Me.cmbFail.FormattingEnabled = True
        Me.cmbFail.Items.AddRange(New Object() {"Failure high", "Failure low", "Custom..."})
        Me.cmbFail.Location = New System.Drawing.Point(97, 76)
        Me.cmbFail.Name = "cmbFail"
        Me.cmbFail.Size = New System.Drawing.Size(121, 21)
        Me.cmbFail.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "On Error"
        '
        'cmbSuccess
        '
        Me.cmbSuccess.FormattingEnabled = True
        Me.cmbSuccess.Items.AddRange(New Object() {"Success high", "Success low", "Custom..."})
        Me.cmbSuccess.Location = New System.Drawing.Point(97, 22)
        Me.cmbSuccess.Name = "cmbSuccess"
        Me.cmbSuccess.Size = New System.Drawing.Size(121, 21)
        Me.cmbSuccess.TabIndex = 4
        '
        'lblPlayback
        '
        Me.lblPlayback.AutoSize = True
        Me.lblPlayback.Location = New System.Drawing.Point(15, 25)
        Me.lblPlayback.Name = "lblPlayback"
        Me.lblPlayback.Size = New System.Drawing.Size(76, 13)
        Me.lblPlayback.TabIndex = 3
        Me.lblPlayback.Text = "After Playback"
        '
        'GBSoundOptions
        '
        Me.GBSoundOptions.Controls.Add(Me.chkEnableSoundNotificationforEveryPlaybackError)
        Me.GBSoundOptions.Controls.Add(Me.chkEnableSoundNotificationOnPlaybackError)
        Me.GBSoundOptions.Controls.Add(Me.chkEnableSoundNotificationAfterPlayback)
        Me.GBSoundOptions.Location = New System.Drawing.Point(17, 20)
        Me.GBSoundOptions.Name = "GBSoundOptions"
        Me.GBSoundOptions.Size = New System.Drawing.Size(324, 124)
        Me.GBSoundOptions.TabIndex = 0
        Me.GBSoundOptions.TabStop = False
        Me.GBSoundOptions.Text = "Sound Options"
        '
        'chkEnableSoundNotificationforEveryPlaybackError
        '
        Me.chkEnableSoundNotificationforEveryPlaybackError.AutoSize = True
        Me.chkEnableSoundNotificationforEveryPlaybackError.Location = New System.Drawing.Point(28, 86)
        Me.chkEnableSoundNotificationforEveryPlaybackError.Name = "chkEnableSoundNotificationforEveryPlaybackError"
        Me.chkEnableSoundNotificationforEveryPlaybackError.Size = New System.Drawing.Size(259, 17)
        Me.chkEnableSoundNotificationforEveryPlaybackError.TabIndex = 2
        Me.chkEnableSoundNotificationforEveryPlaybackError.Text = "Enable sound notification for every playback error"
        Me.chkEnableSoundNotificationforEveryPlaybackError.UseVisualStyleBackColor = True
        '
        'chkEnableSoundNotificationOnPlaybackError
        '
        Me.chkEnableSoundNotificationOnPlaybackError.AutoSize = True
        Me.chkEnableSoundNotificationOnPlaybackError.Location = New System.Drawing.Point(28, 62)
        Me.chkEnableSoundNotificationOnPlaybackError.Name = "chkEnableSoundNotificationOnPlaybackError"
        Me.chkEnableSoundNotificationOnPlaybackError.Size = New System.Drawing.Size(230, 17)
        Me.chkEnableSoundNotificationOnPlaybackError.TabIndex = 1
        Me.chkEnableSoundNotificationOnPlaybackError.Text = "Enable sound notification on playback error"
        Me.chkEnableSoundNotificationOnPlaybackError.UseVisualStyleBackColor = True
        '
        'chkEnableSoundNotificationAfterPlayback
        '
        Me.chkEnableSoundNotificationAfterPlayback.AutoSize = True
        Me.chkEnableSoundNotificationAfterPlayback.Location = New System.Drawing.Point(28, 38)
        Me.chkEnableSoundNotificationAfterPlayback.Name = "chkEnableSoundNotificationAfterPlayback"
        Me.chkEnableSoundNotificationAfterPlayback.Size = New System.Drawing.Size(257, 17)
        Me.chkEnableSoundNotificationAfterPlayback.TabIndex = 0
        Me.chkEnableSoundNotificationAfterPlayback.Text = "Enable sound notification after playback success"
        Me.chkEnableSoundNotificationAfterPlayback.UseVisualStyleBackColor = True
        '
        'TBVariables
        '
        Me.TBVariables.Controls.Add(Me.TableLayoutPanel7)
        Me.TBVariables.Controls.Add(Me.PanelVars)
        Me.TBVariables.ImageIndex = 9
        Me.TBVariables.Location = New System.Drawing.Point(4, 23)
        Me.TBVariables.Name = "TBVariables"
        Me.TBVariables.Padding = New System.Windows.Forms.Padding(3)
        Me.TBVariables.Size = New System.Drawing.Size(769, 374)
        Me.TBVariables.TabIndex = 10
        Me.TBVariables.Text = "Variables"
        Me.TBVariables.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.PBVarShow, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.rtxtOptionsVariables, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.picRefresh, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(366, 3)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(400, 368)
        Me.TableLayoutPanel7.TabIndex = 40
        '
        'rtxtOptionsVariables
        '
        Me.rtxtOptionsVariables.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtxtOptionsVariables.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOptionsVariables.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtxtOptionsVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOptionsVariables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtOptionsVariables.ForeColor = System.Drawing.Color.LimeGreen
        Me.rtxtOptionsVariables.Location = New System.Drawing.Point(3, 39)
        Me.rtxtOptionsVariables.Name = "rtxtOptionsVariables"
        Me.rtxtOptionsVariables.ReadOnly = True
        Me.rtxtOptionsVariables.Size = New System.Drawing.Size(382, 288)
        Me.rtxtOptionsVariables.TabIndex = 37
        Me.rtxtOptionsVariables.TabStop = False
        Me.rtxtOptionsVariables.Text = ""
        '
        'PanelVars
        '
        Me.PanelVars.Controls.Add(Me.GBVariables_Constants_Bottom)
        Me.PanelVars.Controls.Add(Me.GBVariables)
        Me.PanelVars.Controls.Add(Me.GBVariableOption)
        Me.PanelVars.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelVars.Location = New System.Drawing.Point(3, 3)
        Me.PanelVars.Name = "PanelVars"
        Me.PanelVars.Size = New System.Drawing.Size(363, 368)
        Me.PanelVars.TabIndex = 42
        '
        'GBVariables_Constants_Bottom
        '
        Me.GBVariables_Constants_Bottom.Controls.Add(Me.FLPVariables_Bottom)
        Me.GBVariables_Constants_Bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GBVariables_Constants_Bottom.Location = New System.Drawing.Point(0, 308)
        Me.GBVariables_Constants_Bottom.Name = "GBVariables_Constants_Bottom"
        Me.GBVariables_Constants_Bottom.Size = New System.Drawing.Size(363, 60)
        Me.GBVariables_Constants_Bottom.TabIndex = 13
        Me.GBVariables_Constants_Bottom.TabStop = False
        Me.GBVariables_Constants_Bottom.Text = "Internal Variables"
        '
        'FLPVariables_Bottom
        '
        Me.FLPVariables_Bottom.Controls.Add(Me.lblRandom)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblDate)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblTime)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblClipboard)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblReturn)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblMouseX)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblMouseY)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblI)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblFile)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblBoolean)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblEnv)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblLastLog)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblHash)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblRemote)
        Me.FLPVariables_Bottom.Controls.Add(Me.lblTimeMacro)
        Me.FLPVariables_Bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLPVariables_Bottom.Location = New System.Drawing.Point(3, 16)
        Me.FLPVariables_Bottom.Name = "FLPVariables_Bottom"
        Me.FLPVariables_Bottom.Size = New System.Drawing.Size(357, 41)
        Me.FLPVariables_Bottom.TabIndex = 43
        '
        'lblRandom
        '
        Me.lblRandom.AutoSize = True
        Me.lblRandom.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRandom.Location = New System.Drawing.Point(3, 0)
        Me.lblRandom.Name = "lblRandom"
        Me.lblRandom.Size = New System.Drawing.Size(65, 12)
        Me.lblRandom.TabIndex = 38
        Me.lblRandom.Text = "%RANDOM%"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(74, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(46, 12)
        Me.lblDate.TabIndex = 39
        Me.lblDate.Text = "%DATE%"
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(126, 0)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(44, 12)
        Me.lblTime.TabIndex = 40
        Me.lblTime.Text = "%TIME%"
        '
        'lblClipboard
        '
        Me.lblClipboard.AutoSize = True
        Me.lblClipboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClipboard.Location = New System.Drawing.Point(176, 0)
        Me.lblClipboard.Name = "lblClipboard"
        Me.lblClipboard.Size = New System.Drawing.Size(76, 12)
        Me.lblClipboard.TabIndex = 41
        Me.lblClipboard.Text = "%CLIPBOARD%"
        '
        'lblMouseX
        '
        Me.lblMouseX.AutoSize = True
        Me.lblMouseX.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblMouseX.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMouseX.Location = New System.Drawing.Point(3, 12)
        Me.lblMouseX.Name = "lblMouseX"
        Me.lblMouseX.Size = New System.Drawing.Size(67, 12)
        Me.lblMouseX.TabIndex = 45
        Me.lblMouseX.Text = "%MOUSE_X%"
        '
        'lblMouseY
        '
        Me.lblMouseY.AutoSize = True
        Me.lblMouseY.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblMouseY.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMouseY.Location = New System.Drawing.Point(76, 12)
        Me.lblMouseY.Name = "lblMouseY"
        Me.lblMouseY.Size = New System.Drawing.Size(66, 12)
        Me.lblMouseY.TabIndex = 46
        Me.lblMouseY.Text = "%MOUSE_Y%"
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.Location = New System.Drawing.Point(178, 12)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(41, 12)
        Me.lblFile.TabIndex = 44
        Me.lblFile.Text = "%FILE%"
        '
        'lblBoolean
        '
        Me.lblBoolean.AutoSize = True
        Me.lblBoolean.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblBoolean.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoolean.Location = New System.Drawing.Point(225, 12)
        Me.lblBoolean.Name = "lblBoolean"
        Me.lblBoolean.Size = New System.Drawing.Size(66, 12)
        Me.lblBoolean.TabIndex = 47
        Me.lblBoolean.Text = "%BOOLEAN%"
        '
        'lblEnv
        '
        Me.lblEnv.AutoSize = True
        Me.lblEnv.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblEnv.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnv.Location = New System.Drawing.Point(297, 12)
        Me.lblEnv.Name = "lblEnv"
        Me.lblEnv.Size = New System.Drawing.Size(41, 12)
        Me.lblEnv.TabIndex = 48
        Me.lblEnv.Text = "%ENV%"
        '
        'lblLastLog
        '
        Me.lblLastLog.AutoSize = True
        Me.lblLastLog.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblLastLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastLog.Location = New System.Drawing.Point(3, 24)
        Me.lblLastLog.Name = "lblLastLog"
        Me.lblLastLog.Size = New System.Drawing.Size(63, 12)
        Me.lblLastLog.TabIndex = 49
        Me.lblLastLog.Text = "%LASTLOG%"
        '
        'lblHash
        '
        Me.lblHash.AutoSize = True
        Me.lblHash.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblHash.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHash.Location = New System.Drawing.Point(72, 24)
        Me.lblHash.Name = "lblHash"
        Me.lblHash.Size = New System.Drawing.Size(48, 12)
        Me.lblHash.TabIndex = 50
        Me.lblHash.Text = "%HASH%"
        '
        'lblRemote
        '
        Me.lblRemote.AutoSize = True
        Me.lblRemote.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblRemote.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemote.Location = New System.Drawing.Point(126, 24)
        Me.lblRemote.Name = "lblRemote"
        Me.lblRemote.Size = New System.Drawing.Size(61, 12)
        Me.lblRemote.TabIndex = 51
        Me.lblRemote.Text = "%REMOTE%"
        '
        'lblTimeMacro
        '
        Me.lblTimeMacro.AutoSize = True
        Me.lblTimeMacro.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblTimeMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeMacro.Location = New System.Drawing.Point(193, 24)
        Me.lblTimeMacro.Name = "lblTimeMacro"
        Me.lblTimeMacro.Size = New System.Drawing.Size(86, 12)
        Me.lblTimeMacro.TabIndex = 52
        Me.lblTimeMacro.Text = "%TIME_MACRO%"
        '
        'GBVariables
        '
        Me.GBVariables.Controls.Add(Me.txtDecimal4)
        Me.GBVariables.Controls.Add(Me.txtDecimal3)
        Me.GBVariables.Controls.Add(Me.txtDecimal2)
        Me.GBVariables.Controls.Add(Me.txtDecimal1)
        Me.GBVariables.Controls.Add(Me.txtDecimal)
        Me.GBVariables.Controls.Add(Me.lblDecimal4)
        Me.GBVariables.Controls.Add(Me.lblDecimal3)
        Me.GBVariables.Controls.Add(Me.lblDecimal2)
        Me.GBVariables.Controls.Add(Me.lblDecimal1)
        Me.GBVariables.Controls.Add(Me.lblDecimal)
        Me.GBVariables.Controls.Add(Me.lblInteger4)
        Me.GBVariables.Controls.Add(Me.lblInteger3)
        Me.GBVariables.Controls.Add(Me.lblInteger2)
        Me.GBVariables.Controls.Add(Me.lblInteger1)
        Me.GBVariables.Controls.Add(Me.lblInteger)
        Me.GBVariables.Controls.Add(Me.txtInteger)
        Me.GBVariables.Controls.Add(Me.txtInteger1)
        Me.GBVariables.Controls.Add(Me.txtInteger4)
        Me.GBVariables.Controls.Add(Me.txtInteger3)
        Me.GBVariables.Controls.Add(Me.txtInteger2)
        Me.GBVariables.Controls.Add(Me.lblString4)
        Me.GBVariables.Controls.Add(Me.lblString3)
        Me.GBVariables.Controls.Add(Me.lblString2)
        Me.GBVariables.Controls.Add(Me.lblString1)
        Me.GBVariables.Controls.Add(Me.lblString)
        Me.GBVariables.Controls.Add(Me.txtString)
        Me.GBVariables.Controls.Add(Me.txtString1)
        Me.GBVariables.Controls.Add(Me.txtString4)
        Me.GBVariables.Controls.Add(Me.txtString3)
        Me.GBVariables.Controls.Add(Me.txtString2)
        Me.GBVariables.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBVariables.Location = New System.Drawing.Point(0, 36)
        Me.GBVariables.Name = "GBVariables"
        Me.GBVariables.Size = New System.Drawing.Size(363, 272)
        Me.GBVariables.TabIndex = 12
        Me.GBVariables.TabStop = False
        Me.GBVariables.Text = "Variables"
        '
        'txtDecimal4
        '
        Me.txtDecimal4.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtDecimal4.Location = New System.Drawing.Point(260, 247)
        Me.txtDecimal4.Name = "txtDecimal4"
        Me.txtDecimal4.Size = New System.Drawing.Size(97, 20)
        Me.txtDecimal4.TabIndex = 47
        '
        'txtDecimal3
        '
        Me.txtDecimal3.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtDecimal3.Location = New System.Drawing.Point(260, 221)
        Me.txtDecimal3.Name = "txtDecimal3"
        Me.txtDecimal3.Size = New System.Drawing.Size(97, 20)
        Me.txtDecimal3.TabIndex = 46
        '
        'txtDecimal2
        '
        Me.txtDecimal2.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtDecimal2.Location = New System.Drawing.Point(260, 195)
        Me.txtDecimal2.Name = "txtDecimal2"
        Me.txtDecimal2.Size = New System.Drawing.Size(97, 20)
        Me.txtDecimal2.TabIndex = 45
        '
        'txtDecimal1
        '
        Me.txtDecimal1.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtDecimal1.Location = New System.Drawing.Point(260, 169)
        Me.txtDecimal1.Name = "txtDecimal1"
        Me.txtDecimal1.Size = New System.Drawing.Size(97, 20)
        Me.txtDecimal1.TabIndex = 44
        '
        'txtDecimal
        '
        Me.txtDecimal.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtDecimal.Location = New System.Drawing.Point(260, 143)
        Me.txtDecimal.Name = "txtDecimal"
        Me.txtDecimal.Size = New System.Drawing.Size(97, 20)
        Me.txtDecimal.TabIndex = 43
        '
        'lblDecimal4
        '
        Me.lblDecimal4.AutoSize = True
        Me.lblDecimal4.Location = New System.Drawing.Point(183, 250)
        Me.lblDecimal4.Name = "lblDecimal4"
        Me.lblDecimal4.Size = New System.Drawing.Size(76, 13)
        Me.lblDecimal4.TabIndex = 42
        Me.lblDecimal4.Text = "%DECIMAL4%"
        '
        'lblDecimal3
        '
        Me.lblDecimal3.AutoSize = True
        Me.lblDecimal3.Location = New System.Drawing.Point(183, 224)
        Me.lblDecimal3.Name = "lblDecimal3"
        Me.lblDecimal3.Size = New System.Drawing.Size(76, 13)
        Me.lblDecimal3.TabIndex = 41
        Me.lblDecimal3.Text = "%DECIMAL3%"
        '
        'lblDecimal2
        '
        Me.lblDecimal2.AutoSize = True
        Me.lblDecimal2.Location = New System.Drawing.Point(183, 198)
        Me.lblDecimal2.Name = "lblDecimal2"
        Me.lblDecimal2.Size = New System.Drawing.Size(76, 13)
        Me.lblDecimal2.TabIndex = 40
        Me.lblDecimal2.Text = "%DECIMAL2%"
        '
        'lblDecimal1
        '
        Me.lblDecimal1.AutoSize = True
        Me.lblDecimal1.Location = New System.Drawing.Point(183, 172)
        Me.lblDecimal1.Name = "lblDecimal1"
        Me.lblDecimal1.Size = New System.Drawing.Size(76, 13)
        Me.lblDecimal1.TabIndex = 39
        Me.lblDecimal1.Text = "%DECIMAL1%"
        '
        'lblDecimal
        '
        Me.lblDecimal.AutoSize = True
        Me.lblDecimal.Location = New System.Drawing.Point(183, 146)
        Me.lblDecimal.Name = "lblDecimal"
        Me.lblDecimal.Size = New System.Drawing.Size(70, 13)
        Me.lblDecimal.TabIndex = 38
        Me.lblDecimal.Text = "%DECIMAL%"
        '
        'lblInteger4
        '
        Me.lblInteger4.AutoSize = True
        Me.lblInteger4.Location = New System.Drawing.Point(5, 250)
        Me.lblInteger4.Name = "lblInteger4"
        Me.lblInteger4.Size = New System.Drawing.Size(77, 13)
        Me.lblInteger4.TabIndex = 37
        Me.lblInteger4.Text = "%INTEGER4%"
        '
        'lblInteger3
        '
        Me.lblInteger3.AutoSize = True
        Me.lblInteger3.Location = New System.Drawing.Point(5, 224)
        Me.lblInteger3.Name = "lblInteger3"
        Me.lblInteger3.Size = New System.Drawing.Size(77, 13)
        Me.lblInteger3.TabIndex = 36
        Me.lblInteger3.Text = "%INTEGER3%"
        '
        'lblInteger2
        '
        Me.lblInteger2.AutoSize = True
        Me.lblInteger2.Location = New System.Drawing.Point(5, 198)
        Me.lblInteger2.Name = "lblInteger2"
        Me.lblInteger2.Size = New System.Drawing.Size(77, 13)
        Me.lblInteger2.TabIndex = 35
        Me.lblInteger2.Text = "%INTEGER2%"
        '
        'lblInteger1
        '
        Me.lblInteger1.AutoSize = True
        Me.lblInteger1.Location = New System.Drawing.Point(5, 172)
        Me.lblInteger1.Name = "lblInteger1"
        Me.lblInteger1.Size = New System.Drawing.Size(77, 13)
        Me.lblInteger1.TabIndex = 34
        Me.lblInteger1.Text = "%INTEGER1%"
        '
        'lblInteger
        '
        Me.lblInteger.AutoSize = True
        Me.lblInteger.Location = New System.Drawing.Point(6, 146)
        Me.lblInteger.Name = "lblInteger"
        Me.lblInteger.Size = New System.Drawing.Size(71, 13)
        Me.lblInteger.TabIndex = 28
        Me.lblInteger.Text = "%INTEGER%"
        '
        'txtInteger
        '
        Me.txtInteger.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtInteger.Location = New System.Drawing.Point(85, 143)
        Me.txtInteger.Name = "txtInteger"
        Me.txtInteger.Size = New System.Drawing.Size(97, 20)
        Me.txtInteger.TabIndex = 7
        '
        'txtInteger1
        '
        Me.txtInteger1.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtInteger1.Location = New System.Drawing.Point(85, 169)
        Me.txtInteger1.Name = "txtInteger1"
        Me.txtInteger1.Size = New System.Drawing.Size(97, 20)
        Me.txtInteger1.TabIndex = 8
        '
        'txtInteger4
        '
        Me.txtInteger4.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtInteger4.Location = New System.Drawing.Point(85, 247)
        Me.txtInteger4.Name = "txtInteger4"
        Me.txtInteger4.Size = New System.Drawing.Size(97, 20)
        Me.txtInteger4.TabIndex = 11
        '
        'txtInteger3
        '
        Me.txtInteger3.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtInteger3.Location = New System.Drawing.Point(85, 221)
        Me.txtInteger3.Name = "txtInteger3"
        Me.txtInteger3.Size = New System.Drawing.Size(97, 20)
        Me.txtInteger3.TabIndex = 10
        '
        'txtInteger2
        '
        Me.txtInteger2.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtInteger2.Location = New System.Drawing.Point(85, 195)
        Me.txtInteger2.Name = "txtInteger2"
        Me.txtInteger2.Size = New System.Drawing.Size(97, 20)
        Me.txtInteger2.TabIndex = 9
        '
        'lblString4
        '
        Me.lblString4.AutoSize = True
        Me.lblString4.Location = New System.Drawing.Point(5, 120)
        Me.lblString4.Name = "lblString4"
        Me.lblString4.Size = New System.Drawing.Size(70, 13)
        Me.lblString4.TabIndex = 27
        Me.lblString4.Text = "%STRING4%"
        '
        'lblString3
        '
        Me.lblString3.AutoSize = True
        Me.lblString3.Location = New System.Drawing.Point(5, 94)
        Me.lblString3.Name = "lblString3"
        Me.lblString3.Size = New System.Drawing.Size(70, 13)
        Me.lblString3.TabIndex = 26
        Me.lblString3.Text = "%STRING3%"
        '
        'lblString2
        '
        Me.lblString2.AutoSize = True
        Me.lblString2.Location = New System.Drawing.Point(5, 68)
        Me.lblString2.Name = "lblString2"
        Me.lblString2.Size = New System.Drawing.Size(70, 13)
        Me.lblString2.TabIndex = 25
        Me.lblString2.Text = "%STRING2%"
        '
        'lblString1
        '
        Me.lblString1.AutoSize = True
        Me.lblString1.Location = New System.Drawing.Point(5, 42)
        Me.lblString1.Name = "lblString1"
        Me.lblString1.Size = New System.Drawing.Size(70, 13)
        Me.lblString1.TabIndex = 24
        Me.lblString1.Text = "%STRING1%"
        '
        'lblString
        '
        Me.lblString.AutoSize = True
        Me.lblString.Location = New System.Drawing.Point(6, 16)
        Me.lblString.Name = "lblString"
        Me.lblString.Size = New System.Drawing.Size(64, 13)
        Me.lblString.TabIndex = 18
        Me.lblString.Text = "%STRING%"
        '
        'txtString
        '
        Me.txtString.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtString.Location = New System.Drawing.Point(85, 13)
        Me.txtString.Name = "txtString"
        Me.txtString.Size = New System.Drawing.Size(272, 20)
        Me.txtString.TabIndex = 2
        '
        'txtString1
        '
        Me.txtString1.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtString1.Location = New System.Drawing.Point(85, 39)
        Me.txtString1.Name = "txtString1"
        Me.txtString1.Size = New System.Drawing.Size(272, 20)
        Me.txtString1.TabIndex = 3
        '
        'txtString4
        '
        Me.txtString4.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtString4.Location = New System.Drawing.Point(85, 117)
        Me.txtString4.Name = "txtString4"
        Me.txtString4.Size = New System.Drawing.Size(272, 20)
        Me.txtString4.TabIndex = 6
        '
        'txtString3
        '
        Me.txtString3.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtString3.Location = New System.Drawing.Point(85, 91)
        Me.txtString3.Name = "txtString3"
        Me.txtString3.Size = New System.Drawing.Size(272, 20)
        Me.txtString3.TabIndex = 5
        '
        'txtString2
        '
        Me.txtString2.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtString2.Location = New System.Drawing.Point(85, 65)
        Me.txtString2.Name = "txtString2"
        Me.txtString2.Size = New System.Drawing.Size(272, 20)
        Me.txtString2.TabIndex = 4
        '
        'GBVariableOption
        '
        Me.GBVariableOption.Controls.Add(Me.chkClearVariablesonPlayback)
        Me.GBVariableOption.Controls.Add(Me.chkEnableVariableSaves)
        Me.GBVariableOption.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBVariableOption.Location = New System.Drawing.Point(0, 0)
        Me.GBVariableOption.Name = "GBVariableOption"
        Me.GBVariableOption.Size = New System.Drawing.Size(363, 36)
        Me.GBVariableOption.TabIndex = 0
        Me.GBVariableOption.TabStop = False
        Me.GBVariableOption.Text = "Variable Options"
        '
        'chkClearVariablesonPlayback
        '
        Me.chkClearVariablesonPlayback.AutoSize = True
        Me.chkClearVariablesonPlayback.Location = New System.Drawing.Point(6, 15)
        Me.chkClearVariablesonPlayback.Name = "chkClearVariablesonPlayback"
        Me.chkClearVariablesonPlayback.Size = New System.Drawing.Size(156, 17)
        Me.chkClearVariablesonPlayback.TabIndex = 0
        Me.chkClearVariablesonPlayback.Text = "Clear variables on playback"
        Me.chkClearVariablesonPlayback.UseVisualStyleBackColor = True
        '
        'chkEnableVariableSaves
        '
        Me.chkEnableVariableSaves.AutoSize = True
        Me.chkEnableVariableSaves.Location = New System.Drawing.Point(168, 15)
        Me.chkEnableVariableSaves.Name = "chkEnableVariableSaves"
        Me.chkEnableVariableSaves.Size = New System.Drawing.Size(130, 17)
        Me.chkEnableVariableSaves.TabIndex = 1
        Me.chkEnableVariableSaves.Text = "Enable variable saves"
        Me.chkEnableVariableSaves.UseVisualStyleBackColor = True
        '
        'TBMacro
        '
        Me.TBMacro.Controls.Add(Me.rtxtOptionsMacro)
        Me.TBMacro.Controls.Add(Me.PanelMacroEditBottom)
        Me.TBMacro.Controls.Add(Me.ToolStripMETop)
        Me.TBMacro.ImageIndex = 7
        Me.TBMacro.Location = New System.Drawing.Point(4, 23)
        Me.TBMacro.Name = "TBMacro"
        Me.TBMacro.Padding = New System.Windows.Forms.Padding(3)
        Me.TBMacro.Size = New System.Drawing.Size(769, 374)
        Me.TBMacro.TabIndex = 8
        Me.TBMacro.Text = "Macro"
        Me.TBMacro.UseVisualStyleBackColor = True
        '
        'rtxtOptionsMacro
        '
        Me.rtxtOptionsMacro.AllowDrop = True
        Me.rtxtOptionsMacro.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.rtxtOptionsMacro.ContextMenuStrip = Me.CMSOptionsMacroRClick
        Me.rtxtOptionsMacro.DetectUrls = False
        Me.rtxtOptionsMacro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOptionsMacro.EnableAutoDragDrop = True
        Me.rtxtOptionsMacro.Font = New System.Drawing.Font("Palatino Linotype", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtOptionsMacro.ForeColor = System.Drawing.Color.ForestGreen
        Me.rtxtOptionsMacro.Location = New System.Drawing.Point(3, 34)
        Me.rtxtOptionsMacro.Name = "rtxtOptionsMacro"
        Me.rtxtOptionsMacro.Size = New System.Drawing.Size(763, 300)
        Me.rtxtOptionsMacro.TabIndex = 1
        Me.rtxtOptionsMacro.Text = ""
        Me.rtxtOptionsMacro.WordWrap = False
        '
        'PanelMacroEditBottom
        '
        Me.PanelMacroEditBottom.ContextMenuStrip = Me.CMSEditFind
        Me.PanelMacroEditBottom.Controls.Add(Me.PanelMEBRight)
        Me.PanelMacroEditBottom.Controls.Add(Me.PanelMEBLeft)
        Me.PanelMacroEditBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMacroEditBottom.Location = New System.Drawing.Point(3, 334)
        Me.PanelMacroEditBottom.Name = "PanelMacroEditBottom"
        Me.PanelMacroEditBottom.Size = New System.Drawing.Size(763, 37)
        Me.PanelMacroEditBottom.TabIndex = 2
        '
        'CMSEditFind
        '
        Me.CMSEditFind.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CMSEditFind.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowHideToolStripMenuItem})
        Me.CMSEditFind.Name = "CMSEditFind"
        Me.CMSEditFind.Size = New System.Drawing.Size(108, 34)
        '
        'ShowHideToolStripMenuItem
        '
        Me.ShowHideToolStripMenuItem.Image = Global.MiniMouseMacro.My.Resources.Resources.up
        Me.ShowHideToolStripMenuItem.Name = "ShowHideToolStripMenuItem"
        Me.ShowHideToolStripMenuItem.Size = New System.Drawing.Size(107, 30)
        Me.ShowHideToolStripMenuItem.Text = "Hide"
        '
        'PanelMEBRight
        '
        Me.PanelMEBRight.Controls.Add(Me.FLPMacroEditBottomRight)
        Me.PanelMEBRight.Controls.Add(Me.Panel3)
        Me.PanelMEBRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelMEBRight.Location = New System.Drawing.Point(630, 0)
        Me.PanelMEBRight.Name = "PanelMEBRight"
        Me.PanelMEBRight.Size = New System.Drawing.Size(133, 37)
        Me.PanelMEBRight.TabIndex = 0
        '
        'FLPMacroEditBottomRight
        '
        Me.FLPMacroEditBottomRight.Controls.Add(Me.lblEditStats)
        Me.FLPMacroEditBottomRight.Controls.Add(Me.chkAutoRefresh_tabmacro)
        Me.FLPMacroEditBottomRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLPMacroEditBottomRight.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FLPMacroEditBottomRight.Location = New System.Drawing.Point(0, 7)
    End Sub
End Class
