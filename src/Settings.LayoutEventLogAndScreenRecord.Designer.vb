Partial Class Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.lblEnablewithprogramload.Name = "lblEnablewithprogramload"
        Me.lblEnablewithprogramload.Size = New System.Drawing.Size(129, 13)
        Me.lblEnablewithprogramload.TabIndex = 19
        Me.lblEnablewithprogramload.Text = "Enable with program load:"
        '
        'lblRemoteEnableDisable
        '
        Me.lblRemoteEnableDisable.AutoSize = True
        Me.lblRemoteEnableDisable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRemoteEnableDisable.Location = New System.Drawing.Point(6, 25)
        Me.lblRemoteEnableDisable.Name = "lblRemoteEnableDisable"
        Me.lblRemoteEnableDisable.Size = New System.Drawing.Size(145, 13)
        Me.lblRemoteEnableDisable.TabIndex = 17
        Me.lblRemoteEnableDisable.Text = "Enable Remote Connections:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lbEnablereceivingwithprogramload)
        Me.GroupBox7.Controls.Add(Me.PBEnablereceivingwithprogramload)
        Me.GroupBox7.Controls.Add(Me.txtServerIP)
        Me.GroupBox7.Controls.Add(Me.PBipport)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.lbipoort)
        Me.GroupBox7.Controls.Add(Me.txtPort)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 97)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(267, 94)
        Me.GroupBox7.TabIndex = 43
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Listening - Receiving commands from others"
        '
        'lbEnablereceivingwithprogramload
        '
        Me.lbEnablereceivingwithprogramload.AutoSize = True
        Me.lbEnablereceivingwithprogramload.Location = New System.Drawing.Point(6, 59)
        Me.lbEnablereceivingwithprogramload.Name = "lbEnablereceivingwithprogramload"
        Me.lbEnablereceivingwithprogramload.Size = New System.Drawing.Size(175, 13)
        Me.lbEnablereceivingwithprogramload.TabIndex = 18
        Me.lbEnablereceivingwithprogramload.Text = "Enable receiving with program load:"
        '
        'txtServerIP
        '
        Me.txtServerIP.Enabled = False
        Me.txtServerIP.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtServerIP.Location = New System.Drawing.Point(61, 19)
        Me.txtServerIP.Name = "txtServerIP"
        Me.txtServerIP.Size = New System.Drawing.Size(86, 20)
        Me.txtServerIP.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(147, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = ":"
        '
        'lbipoort
        '
        Me.lbipoort.AutoSize = True
        Me.lbipoort.Location = New System.Drawing.Point(6, 22)
        Me.lbipoort.Name = "lbipoort"
        Me.lbipoort.Size = New System.Drawing.Size(56, 13)
        Me.lbipoort.TabIndex = 13
        Me.lbipoort.Text = "IP : PORT"
        '
        'txtPort
        '
        Me.txtPort.Enabled = False
        Me.txtPort.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtPort.Location = New System.Drawing.Point(158, 19)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(40, 20)
        Me.txtPort.TabIndex = 6
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lbenablesendingwithprogramload)
        Me.GroupBox5.Controls.Add(Me.PBenablesendingwithprogramload)
        Me.GroupBox5.Controls.Add(Me.lbenablesendingfromthismmm)
        Me.GroupBox5.Controls.Add(Me.PBenablesendingfromthismmm)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 197)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(267, 95)
        Me.GroupBox5.TabIndex = 44
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Sending - Sending commands to others"
        '
        'lbenablesendingwithprogramload
        '
        Me.lbenablesendingwithprogramload.AutoSize = True
        Me.lbenablesendingwithprogramload.Location = New System.Drawing.Point(6, 61)
        Me.lbenablesendingwithprogramload.Name = "lbenablesendingwithprogramload"
        Me.lbenablesendingwithprogramload.Size = New System.Drawing.Size(169, 13)
        Me.lbenablesendingwithprogramload.TabIndex = 17
        Me.lbenablesendingwithprogramload.Text = "Enable sending with program load:"
        '
        'lbenablesendingfromthismmm
        '
        Me.lbenablesendingfromthismmm.AutoSize = True
        Me.lbenablesendingfromthismmm.Location = New System.Drawing.Point(6, 24)
        Me.lbenablesendingfromthismmm.Name = "lbenablesendingfromthismmm"
        Me.lbenablesendingfromthismmm.Size = New System.Drawing.Size(155, 13)
        Me.lbenablesendingfromthismmm.TabIndex = 13
        Me.lbenablesendingfromthismmm.Text = "Enable sending from this MMM:"
        '
        'GBRemoteHelp
        '
        Me.GBRemoteHelp.Controls.Add(Me.PBRemoteConnections)
        Me.GBRemoteHelp.Controls.Add(Me.lblRemoteconnectioninfo)
        Me.GBRemoteHelp.Controls.Add(Me.PBRemoteHelp)
        Me.GBRemoteHelp.Location = New System.Drawing.Point(3, 298)
        Me.GBRemoteHelp.Name = "GBRemoteHelp"
        Me.GBRemoteHelp.Size = New System.Drawing.Size(267, 47)
        Me.GBRemoteHelp.TabIndex = 45
        Me.GBRemoteHelp.TabStop = False
        Me.GBRemoteHelp.Text = "Remote Connection Info"
        '
        'lblRemoteconnectioninfo
        '
        Me.lblRemoteconnectioninfo.AutoSize = True
        Me.lblRemoteconnectioninfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRemoteconnectioninfo.Location = New System.Drawing.Point(6, 21)
        Me.lblRemoteconnectioninfo.Name = "lblRemoteconnectioninfo"
        Me.lblRemoteconnectioninfo.Size = New System.Drawing.Size(170, 13)
        Me.lblRemoteconnectioninfo.TabIndex = 19
        Me.lblRemoteconnectioninfo.Text = "https://www.cybetor.com/remote"
        '
        'GBRemote_ConnectionList
        '
        Me.GBRemote_ConnectionList.Controls.Add(Me.rtxtRemoteConnectionList)
        Me.GBRemote_ConnectionList.Controls.Add(Me.Panel2)
        Me.GBRemote_ConnectionList.Location = New System.Drawing.Point(276, 3)
        Me.GBRemote_ConnectionList.Name = "GBRemote_ConnectionList"
        Me.GBRemote_ConnectionList.Size = New System.Drawing.Size(125, 342)
        Me.GBRemote_ConnectionList.TabIndex = 0
        Me.GBRemote_ConnectionList.TabStop = False
        Me.GBRemote_ConnectionList.Text = "Connection List"
        '
        'rtxtRemoteConnectionList
        '
        Me.rtxtRemoteConnectionList.DetectUrls = False
        Me.rtxtRemoteConnectionList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtRemoteConnectionList.Enabled = False
        Me.rtxtRemoteConnectionList.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtRemoteConnectionList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtxtRemoteConnectionList.Location = New System.Drawing.Point(3, 60)
        Me.rtxtRemoteConnectionList.Name = "rtxtRemoteConnectionList"
        Me.rtxtRemoteConnectionList.Size = New System.Drawing.Size(119, 279)
        Me.rtxtRemoteConnectionList.TabIndex = 21
        Me.rtxtRemoteConnectionList.Text = ""
        Me.rtxtRemoteConnectionList.WordWrap = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblConnectionlistenable)
        Me.Panel2.Controls.Add(Me.PBConnectionListEnable)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(119, 44)
        Me.Panel2.TabIndex = 22
        '
        'lblConnectionlistenable
        '
        Me.lblConnectionlistenable.AutoSize = True
        Me.lblConnectionlistenable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblConnectionlistenable.Location = New System.Drawing.Point(7, 14)
        Me.lblConnectionlistenable.Name = "lblConnectionlistenable"
        Me.lblConnectionlistenable.Size = New System.Drawing.Size(43, 13)
        Me.lblConnectionlistenable.TabIndex = 20
        Me.lblConnectionlistenable.Text = "Enable:"
        '
        'TBEventLog
        '
        Me.TBEventLog.Controls.Add(Me.TLPEventLog)
        Me.TBEventLog.Controls.Add(Me.PanelEventLog)
        Me.TBEventLog.ImageKey = "openlog.png"
        Me.TBEventLog.Location = New System.Drawing.Point(4, 23)
        Me.TBEventLog.Name = "TBEventLog"
        Me.TBEventLog.Padding = New System.Windows.Forms.Padding(3)
        Me.TBEventLog.Size = New System.Drawing.Size(769, 374)
        Me.TBEventLog.TabIndex = 13
        Me.TBEventLog.Text = "Event Log"
        Me.TBEventLog.UseVisualStyleBackColor = True
        '
        'TLPEventLog
        '
        Me.TLPEventLog.ColumnCount = 2
        Me.TLPEventLog.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLPEventLog.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TLPEventLog.Controls.Add(Me.rtxtOptionsEventLog, 0, 1)
        Me.TLPEventLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLPEventLog.Location = New System.Drawing.Point(336, 3)
        Me.TLPEventLog.Name = "TLPEventLog"
        Me.TLPEventLog.RowCount = 3
        Me.TLPEventLog.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TLPEventLog.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TLPEventLog.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TLPEventLog.Size = New System.Drawing.Size(430, 368)
        Me.TLPEventLog.TabIndex = 40
        '
        'rtxtOptionsEventLog
        '
        Me.rtxtOptionsEventLog.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtxtOptionsEventLog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOptionsEventLog.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtxtOptionsEventLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOptionsEventLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtOptionsEventLog.ForeColor = System.Drawing.Color.LimeGreen
        Me.rtxtOptionsEventLog.Location = New System.Drawing.Point(3, 21)
        Me.rtxtOptionsEventLog.Name = "rtxtOptionsEventLog"
        Me.rtxtOptionsEventLog.ReadOnly = True
        Me.rtxtOptionsEventLog.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxtOptionsEventLog.Size = New System.Drawing.Size(412, 325)
        Me.rtxtOptionsEventLog.TabIndex = 37
        Me.rtxtOptionsEventLog.TabStop = False
        Me.rtxtOptionsEventLog.Text = ""
        '
        'PanelEventLog
        '
        Me.PanelEventLog.Controls.Add(Me.GBEventsEventLogOutputToFile)
        Me.PanelEventLog.Controls.Add(Me.GBEventLog)
        Me.PanelEventLog.Controls.Add(Me.GBEventsEventLogLimit)
        Me.PanelEventLog.Controls.Add(Me.GBEventLogLimits)
        Me.PanelEventLog.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEventLog.Location = New System.Drawing.Point(3, 3)
        Me.PanelEventLog.Name = "PanelEventLog"
        Me.PanelEventLog.Size = New System.Drawing.Size(333, 368)
        Me.PanelEventLog.TabIndex = 44
        '
        'GBEventsEventLogOutputToFile
        '
        Me.GBEventsEventLogOutputToFile.Controls.Add(Me.lblEventLogOpenLogFile)
        Me.GBEventsEventLogOutputToFile.Controls.Add(Me.picEventLogOpenLogFile)
        Me.GBEventsEventLogOutputToFile.Controls.Add(Me.chkEventLogWriteOutOverwrite)
        Me.GBEventsEventLogOutputToFile.Controls.Add(Me.chkEventLogWriteOut)
        Me.GBEventsEventLogOutputToFile.Location = New System.Drawing.Point(181, 203)
        Me.GBEventsEventLogOutputToFile.Name = "GBEventsEventLogOutputToFile"
        Me.GBEventsEventLogOutputToFile.Size = New System.Drawing.Size(103, 100)
        Me.GBEventsEventLogOutputToFile.TabIndex = 44
        Me.GBEventsEventLogOutputToFile.TabStop = False
        Me.GBEventsEventLogOutputToFile.Text = "Output Log"
        '
        'lblEventLogOpenLogFile
        '
        Me.lblEventLogOpenLogFile.AutoSize = True
        Me.lblEventLogOpenLogFile.Location = New System.Drawing.Point(34, 75)
        Me.lblEventLogOpenLogFile.Name = "lblEventLogOpenLogFile"
        Me.lblEventLogOpenLogFile.Size = New System.Drawing.Size(66, 13)
        Me.lblEventLogOpenLogFile.TabIndex = 3
        Me.lblEventLogOpenLogFile.Text = "Open log file"
        '
        'chkEventLogWriteOutOverwrite
        '
        Me.chkEventLogWriteOutOverwrite.AutoSize = True
        Me.chkEventLogWriteOutOverwrite.Location = New System.Drawing.Point(7, 46)
        Me.chkEventLogWriteOutOverwrite.Name = "chkEventLogWriteOutOverwrite"
        Me.chkEventLogWriteOutOverwrite.Size = New System.Drawing.Size(71, 17)
        Me.chkEventLogWriteOutOverwrite.TabIndex = 1
        Me.chkEventLogWriteOutOverwrite.Text = "Overwrite"
        Me.chkEventLogWriteOutOverwrite.UseVisualStyleBackColor = True
        '
        'chkEventLogWriteOut
        '
        Me.chkEventLogWriteOut.AutoSize = True
        Me.chkEventLogWriteOut.Location = New System.Drawing.Point(7, 22)
        Me.chkEventLogWriteOut.Name = "chkEventLogWriteOut"
        Me.chkEventLogWriteOut.Size = New System.Drawing.Size(86, 17)
        Me.chkEventLogWriteOut.TabIndex = 0
        Me.chkEventLogWriteOut.Text = "Output to file"
        Me.chkEventLogWriteOut.UseVisualStyleBackColor = True
        '
        'GBEventLog
        '
        Me.GBEventLog.Controls.Add(Me.picToggleOnOff)
        Me.GBEventLog.Location = New System.Drawing.Point(104, 20)
        Me.GBEventLog.Name = "GBEventLog"
        Me.GBEventLog.Size = New System.Drawing.Size(108, 65)
        Me.GBEventLog.TabIndex = 41
        Me.GBEventLog.TabStop = False
        Me.GBEventLog.Text = "Enable/Disable"
        '
        'GBEventsEventLogLimit
        '
        Me.GBEventsEventLogLimit.Controls.Add(Me.txtEvent_LogEntryLimit)
        Me.GBEventsEventLogLimit.Location = New System.Drawing.Point(181, 120)
        Me.GBEventsEventLogLimit.Name = "GBEventsEventLogLimit"
        Me.GBEventsEventLogLimit.Size = New System.Drawing.Size(93, 57)
        Me.GBEventsEventLogLimit.TabIndex = 43
        Me.GBEventsEventLogLimit.TabStop = False
        Me.GBEventsEventLogLimit.Text = "Log Entry Limit"
        '
        'txtEvent_LogEntryLimit
        '
        Me.txtEvent_LogEntryLimit.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtEvent_LogEntryLimit.Location = New System.Drawing.Point(22, 24)
        Me.txtEvent_LogEntryLimit.Name = "txtEvent_LogEntryLimit"
        Me.txtEvent_LogEntryLimit.Size = New System.Drawing.Size(48, 20)
        Me.txtEvent_LogEntryLimit.TabIndex = 12
        '
        'GBEventLogLimits
        '
        Me.GBEventLogLimits.Controls.Add(Me.txtEventsRecording)
        Me.GBEventLogLimits.Controls.Add(Me.txtEventsMacro)
        Me.GBEventLogLimits.Controls.Add(Me.txtEventsErr)
        Me.GBEventLogLimits.Controls.Add(Me.txtEventsWar)
        Me.GBEventLogLimits.Controls.Add(Me.txtEventsInfo)
        Me.GBEventLogLimits.Controls.Add(Me.txtEventsAll)
        Me.GBEventLogLimits.Controls.Add(Me.PBEventLog_Record)
        Me.GBEventLogLimits.Controls.Add(Me.PBEventLog_Macros)
        Me.GBEventLogLimits.Controls.Add(Me.PBEventLog_error)
        Me.GBEventLogLimits.Controls.Add(Me.PBEventLog_War)
        Me.GBEventLogLimits.Controls.Add(Me.PBEventLog_Info)
        Me.GBEventLogLimits.Controls.Add(Me.PBEventLog_All)
        Me.GBEventLogLimits.Location = New System.Drawing.Point(57, 120)
        Me.GBEventLogLimits.Name = "GBEventLogLimits"
        Me.GBEventLogLimits.Size = New System.Drawing.Size(99, 211)
        Me.GBEventLogLimits.TabIndex = 42
        Me.GBEventLogLimits.TabStop = False
        Me.GBEventLogLimits.Text = "Logging Limits"
        '
        'txtEventsRecording
        '
        Me.txtEventsRecording.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtEventsRecording.Location = New System.Drawing.Point(44, 182)
        Me.txtEventsRecording.Name = "txtEventsRecording"
        Me.txtEventsRecording.Size = New System.Drawing.Size(48, 20)
        Me.txtEventsRecording.TabIndex = 11
        '
        'txtEventsMacro
        '
        Me.txtEventsMacro.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtEventsMacro.Location = New System.Drawing.Point(44, 150)
        Me.txtEventsMacro.Name = "txtEventsMacro"
        Me.txtEventsMacro.Size = New System.Drawing.Size(48, 20)
        Me.txtEventsMacro.TabIndex = 10
        '
        'txtEventsErr
        '
        Me.txtEventsErr.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtEventsErr.Location = New System.Drawing.Point(44, 118)
        Me.txtEventsErr.Name = "txtEventsErr"
        Me.txtEventsErr.Size = New System.Drawing.Size(48, 20)
        Me.txtEventsErr.TabIndex = 9
        '
        'txtEventsWar
        '
        Me.txtEventsWar.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtEventsWar.Location = New System.Drawing.Point(44, 86)
        Me.txtEventsWar.Name = "txtEventsWar"
        Me.txtEventsWar.Size = New System.Drawing.Size(48, 20)
        Me.txtEventsWar.TabIndex = 8
        '
        'txtEventsInfo
        '
        Me.txtEventsInfo.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtEventsInfo.Location = New System.Drawing.Point(44, 54)
        Me.txtEventsInfo.Name = "txtEventsInfo"
        Me.txtEventsInfo.Size = New System.Drawing.Size(48, 20)
        Me.txtEventsInfo.TabIndex = 7
        '
        'txtEventsAll
        '
        Me.txtEventsAll.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtEventsAll.Location = New System.Drawing.Point(44, 22)
        Me.txtEventsAll.Name = "txtEventsAll"
        Me.txtEventsAll.Size = New System.Drawing.Size(48, 20)
        Me.txtEventsAll.TabIndex = 6
        '
        'TBScreenRecord
        '
        Me.TBScreenRecord.Controls.Add(Me.GBScreenRecMainWindow)
        Me.TBScreenRecord.Controls.Add(Me.GBScreenRecLeftMain)
        Me.TBScreenRecord.ImageIndex = 11
        Me.TBScreenRecord.Location = New System.Drawing.Point(4, 23)
        Me.TBScreenRecord.Name = "TBScreenRecord"
        Me.TBScreenRecord.Padding = New System.Windows.Forms.Padding(3)
        Me.TBScreenRecord.Size = New System.Drawing.Size(769, 374)
        Me.TBScreenRecord.TabIndex = 12
        Me.TBScreenRecord.Text = "Screen Rec"
        Me.TBScreenRecord.UseVisualStyleBackColor = True
        '
        'GBScreenRecMainWindow
        '
        Me.GBScreenRecMainWindow.Controls.Add(Me.PBSRMain)
        Me.GBScreenRecMainWindow.Controls.Add(Me.GBScreenRecMainBottom)
        Me.GBScreenRecMainWindow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GBScreenRecMainWindow.Location = New System.Drawing.Point(167, 3)
        Me.GBScreenRecMainWindow.Name = "GBScreenRecMainWindow"
        Me.GBScreenRecMainWindow.Size = New System.Drawing.Size(599, 368)
        Me.GBScreenRecMainWindow.TabIndex = 1
        Me.GBScreenRecMainWindow.TabStop = False
        Me.GBScreenRecMainWindow.Text = "GBScreenRecMainWindow"
        '
        'PBSRMain
        '
        Me.PBSRMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PBSRMain.Location = New System.Drawing.Point(3, 16)
        Me.PBSRMain.Name = "PBSRMain"
        Me.PBSRMain.Size = New System.Drawing.Size(593, 299)
        Me.PBSRMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBSRMain.TabIndex = 1
        Me.PBSRMain.TabStop = False
        '
        'GBScreenRecMainBottom
        '
        Me.GBScreenRecMainBottom.Controls.Add(Me.lblSRFramesSec)
        Me.GBScreenRecMainBottom.Controls.Add(Me.txtSRFramesSec)
        Me.GBScreenRecMainBottom.Controls.Add(Me.chkSRContinuous)
        Me.GBScreenRecMainBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GBScreenRecMainBottom.Location = New System.Drawing.Point(3, 315)
        Me.GBScreenRecMainBottom.Name = "GBScreenRecMainBottom"
        Me.GBScreenRecMainBottom.Size = New System.Drawing.Size(593, 50)
        Me.GBScreenRecMainBottom.TabIndex = 0
        Me.GBScreenRecMainBottom.TabStop = False
        Me.GBScreenRecMainBottom.Text = "GBScreenRecMainBottom"
        '
        'lblSRFramesSec
        '
        Me.lblSRFramesSec.AutoSize = True
        Me.lblSRFramesSec.Location = New System.Drawing.Point(125, 21)
        Me.lblSRFramesSec.Name = "lblSRFramesSec"
        Me.lblSRFramesSec.Size = New System.Drawing.Size(66, 13)
        Me.lblSRFramesSec.TabIndex = 2
        Me.lblSRFramesSec.Text = "Frames Sec:"
        '
        'txtSRFramesSec
        '
        Me.txtSRFramesSec.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtSRFramesSec.Location = New System.Drawing.Point(546, 18)
        Me.txtSRFramesSec.Name = "txtSRFramesSec"
        Me.txtSRFramesSec.Size = New System.Drawing.Size(41, 20)
        Me.txtSRFramesSec.TabIndex = 1
        Me.txtSRFramesSec.Text = "30"
        '
        'chkSRContinuous
        '
        Me.chkSRContinuous.AutoSize = True
        Me.chkSRContinuous.Location = New System.Drawing.Point(7, 20)
        Me.chkSRContinuous.Name = "chkSRContinuous"
        Me.chkSRContinuous.Size = New System.Drawing.Size(112, 17)
        Me.chkSRContinuous.TabIndex = 0
        Me.chkSRContinuous.Text = "chkSRContinuous"
        Me.chkSRContinuous.UseVisualStyleBackColor = True
        '
        'GBScreenRecLeftMain
        '
        Me.GBScreenRecLeftMain.Controls.Add(Me.FLPSRLeft)
        Me.GBScreenRecLeftMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.GBScreenRecLeftMain.Location = New System.Drawing.Point(3, 3)
        Me.GBScreenRecLeftMain.Name = "GBScreenRecLeftMain"
        Me.GBScreenRecLeftMain.Size = New System.Drawing.Size(164, 368)
        Me.GBScreenRecLeftMain.TabIndex = 0
        Me.GBScreenRecLeftMain.TabStop = False
        Me.GBScreenRecLeftMain.Text = "GBScreenRecLeftMain"
        '
        'FLPSRLeft
        '
        Me.FLPSRLeft.Controls.Add(Me.btnScreenGrab)
        Me.FLPSRLeft.Controls.Add(Me.btnStart)
        Me.FLPSRLeft.Controls.Add(Me.btnStop)
        Me.FLPSRLeft.Controls.Add(Me.btnSRPlay)
        Me.FLPSRLeft.Location = New System.Drawing.Point(6, 19)
        Me.FLPSRLeft.Name = "FLPSRLeft"
        Me.FLPSRLeft.Size = New System.Drawing.Size(119, 295)
        Me.FLPSRLeft.TabIndex = 0
        '
        'btnScreenGrab
        '
        Me.btnScreenGrab.Location = New System.Drawing.Point(3, 3)
        Me.btnScreenGrab.Name = "btnScreenGrab"
        Me.btnScreenGrab.Size = New System.Drawing.Size(109, 23)
        Me.btnScreenGrab.TabIndex = 2
        Me.btnScreenGrab.Text = "btnScreenGrab"
        Me.btnScreenGrab.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(3, 32)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(109, 23)
        Me.btnStart.TabIndex = 3
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(3, 61)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(109, 23)
        Me.btnStop.TabIndex = 4
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'btnSRPlay
        '
        Me.btnSRPlay.Location = New System.Drawing.Point(3, 90)
        Me.btnSRPlay.Name = "btnSRPlay"
        Me.btnSRPlay.Size = New System.Drawing.Size(109, 23)
        Me.btnSRPlay.TabIndex = 5
        Me.btnSRPlay.Text = "Play"
        Me.btnSRPlay.UseVisualStyleBackColor = True
        '
        'TimerSRDisplayContinious
        '
        Me.TimerSRDisplayContinious.Interval = 33
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 401)
        Me.Controls.Add(Me.TabOptions)
        Me.ForeColor = System.Drawing.Color.DarkGreen
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(684, 389)
        Me.Name = "Settings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Mini Mouse Macro - Options"
        Me.CMSOptionsMacroRClick.ResumeLayout(False)
        CType(Me.picFontColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBEnablewithprogramload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBRemoteEnableDisable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBEnablereceivingwithprogramload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBipport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBenablesendingwithprogramload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBenablesendingfromthismmm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBRemoteConnections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBRemoteHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBConnectionListEnable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEventLogOpenLogFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picToggleOnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBEventLog_Record, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBEventLog_Macros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBEventLog_error, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBEventLog_War, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBEventLog_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBEventLog_All, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBVarShow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOptionsBGColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBUninstall.ResumeLayout(False)
        Me.TBUninstall.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GBUninstallOptions.ResumeLayout(False)
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel5.PerformLayout()
        Me.BGUninstall.ResumeLayout(False)
        Me.BGUninstall.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.TBSounds.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.PanelLeft.ResumeLayout(False)
        Me.GBSoundFiles.ResumeLayout(False)
        Me.GBSoundFiles.PerformLayout()
        CType(Me.picError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSuccess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBSoundOptions.ResumeLayout(False)
        Me.GBSoundOptions.PerformLayout()
        Me.TBVariables.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.PanelVars.ResumeLayout(False)
        Me.GBVariables_Constants_Bottom.ResumeLayout(False)
        Me.FLPVariables_Bottom.ResumeLayout(False)
        Me.FLPVariables_Bottom.PerformLayout()
        Me.GBVariables.ResumeLayout(False)
        Me.GBVariables.PerformLayout()
        Me.GBVariableOption.ResumeLayout(False)
        Me.GBVariableOption.PerformLayout()
        Me.TBMacro.ResumeLayout(False)
        Me.TBMacro.PerformLayout()
        Me.PanelMacroEditBottom.ResumeLayout(False)
        Me.CMSEditFind.ResumeLayout(False)
        Me.PanelMEBRight.ResumeLayout(False)
        Me.FLPMacroEditBottomRight.ResumeLayout(False)
        Me.FLPMacroEditBottomRight.PerformLayout()
        Me.PanelMEBLeft.ResumeLayout(False)
        Me.FLPLeft.ResumeLayout(False)
        Me.FLPLeft.PerformLayout()
        Me.ToolStripMETop.ResumeLayout(False)
        Me.ToolStripMETop.PerformLayout()
        Me.TBLoadedSettings.ResumeLayout(False)
        Me.PanelLoadedSettingsTOP.ResumeLayout(False)
        Me.PanelLoadedSettingsTOP.PerformLayout()
        Me.TBUpdates.ResumeLayout(False)
        Me.GBOptionsUpdatesUpdateSettingsRight.ResumeLayout(False)
        Me.GBOptionsUpdatesUpdateSettingsRight.PerformLayout()
        Me.TBMarcoQueue.ResumeLayout(False)
        CType(Me.DataGridViewMacroQueue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSQueue.ResumeLayout(False)
        Me.PanelMacroQueue.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GBMacroQueue_MQ_Startup.ResumeLayout(False)
        Me.GBMacroQueue_MQ_Startup.PerformLayout()
        Me.GBMacroQueue_MQ_Loop.ResumeLayout(False)
        Me.GBMacroQueue_MQ_Loop.PerformLayout()
        CType(Me.numMQLoop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBMacroQueue_MQ_ON_OFF.ResumeLayout(False)
        Me.GBMacroQueue_MQ_ON_OFF.PerformLayout()
        Me.TBQuickLaunch.ResumeLayout(False)
        CType(Me.DataGridViewQuickLaunch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelQuickLaunch.ResumeLayout(False)
        Me.PanelQuickLaunch.PerformLayout()
        Me.TBHotkeys.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.PanelHotkeys.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picPlayBackDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlayBackUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMasterKill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStopPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMouseMovements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRecordMacro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBRecordOptions.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.PanelRecordOptionCheckboxes.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TrackbarLClickSensitivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBRecordtoFile.ResumeLayout(False)
        Me.GBRecordtoFile.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.TrackBarMouseCaptureRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBRecordOptions.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        Me.GBRecordDelim.ResumeLayout(False)
        Me.GBRecordDelim.PerformLayout()
        Me.GBOptionsMultiKey.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.TBSettings.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.GBOptionsSaveLoad.ResumeLayout(False)
        Me.GBOptionsProgramSettings.ResumeLayout(False)
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel7.PerformLayout()
        Me.GBOptionsDispalyOptions.ResumeLayout(False)
        Me.GBOptionsDispalyOptions.PerformLayout()
        Me.GBOptionsFileAssociation.ResumeLayout(False)
        Me.FlowLayoutPanelProgramSettingsFileAss.ResumeLayout(False)
        Me.FlowLayoutPanelProgramSettingsFileAss.PerformLayout()
        Me.TabOptions.ResumeLayout(False)
        Me.TBRemote.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.FLPRemote.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GBRemoteHelp.ResumeLayout(False)
        Me.GBRemoteHelp.PerformLayout()
        Me.GBRemote_ConnectionList.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TBEventLog.ResumeLayout(False)
        Me.TLPEventLog.ResumeLayout(False)
        Me.PanelEventLog.ResumeLayout(False)
        Me.GBEventsEventLogOutputToFile.ResumeLayout(False)
        Me.GBEventsEventLogOutputToFile.PerformLayout()
        Me.GBEventLog.ResumeLayout(False)
        Me.GBEventsEventLogLimit.ResumeLayout(False)
        Me.GBEventsEventLogLimit.PerformLayout()
        Me.GBEventLogLimits.ResumeLayout(False)
        Me.GBEventLogLimits.PerformLayout()
        Me.TBScreenRecord.ResumeLayout(False)
        Me.GBScreenRecMainWindow.ResumeLayout(False)
        CType(Me.PBSRMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBScreenRecMainBottom.ResumeLayout(False)
        Me.GBScreenRecMainBottom.PerformLayout()
        Me.GBScreenRecLeftMain.ResumeLayout(False)
        Me.FLPSRLeft.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
