Partial Class Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.lblStopMacro_Keys.Text = "F10"
        Me.chkHotPlayMacro.AutoSize = True
        Me.chkHotPlayMacro.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotPlayMacro.Location = New System.Drawing.Point(78, 186)
        Me.chkHotPlayMacro.Name = "chkHotPlayMacro"
        Me.chkHotPlayMacro.Size = New System.Drawing.Size(79, 17)
        Me.chkHotPlayMacro.TabIndex = 164
        Me.chkHotPlayMacro.Text = "Play Macro"
        Me.chkHotPlayMacro.UseVisualStyleBackColor = True
        Me.lblPauseMacro_Keys.AutoSize = True
        Me.lblPauseMacro_Keys.BackColor = System.Drawing.Color.Transparent
        Me.lblPauseMacro_Keys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPauseMacro_Keys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPauseMacro_Keys.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPauseMacro_Keys.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblPauseMacro_Keys.Location = New System.Drawing.Point(281, 149)
        Me.lblPauseMacro_Keys.Name = "lblPauseMacro_Keys"
        Me.lblPauseMacro_Keys.Size = New System.Drawing.Size(29, 23)
        Me.lblPauseMacro_Keys.TabIndex = 151
        Me.lblPauseMacro_Keys.Text = "F9"
        Me.cmbHkPause.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkPause.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHkPause.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHkPause.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHkPause.FormattingEnabled = True
        Me.cmbHkPause.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHkPause.Location = New System.Drawing.Point(182, 149)
        Me.cmbHkPause.Name = "cmbHkPause"
        Me.cmbHkPause.Size = New System.Drawing.Size(82, 23)
        Me.cmbHkPause.TabIndex = 161
        Me.picMouseMovements.BackgroundImage = CType(resources.GetObject("picMouseMovements.BackgroundImage"), System.Drawing.Image)
        Me.picMouseMovements.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picMouseMovements.Location = New System.Drawing.Point(35, 7)
        Me.picMouseMovements.Name = "picMouseMovements"
        Me.picMouseMovements.Size = New System.Drawing.Size(31, 29)
        Me.picMouseMovements.TabIndex = 143
        Me.picMouseMovements.TabStop = False
        Me.cmbHkClear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHkClear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHkClear.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHkClear.FormattingEnabled = True
        Me.cmbHkClear.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHkClear.Location = New System.Drawing.Point(182, 114)
        Me.cmbHkClear.Name = "cmbHkClear"
        Me.cmbHkClear.Size = New System.Drawing.Size(82, 23)
        Me.cmbHkClear.TabIndex = 160
        Me.picPause.BackgroundImage = CType(resources.GetObject("picPause.BackgroundImage"), System.Drawing.Image)
        Me.picPause.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picPause.Location = New System.Drawing.Point(35, 148)
        Me.picPause.Name = "picPause"
        Me.picPause.Size = New System.Drawing.Size(31, 29)
        Me.picPause.TabIndex = 150
        Me.picPause.TabStop = False
        Me.cmbHkStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkStop.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHkStop.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHkStop.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHkStop.FormattingEnabled = True
        Me.cmbHkStop.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHkStop.Location = New System.Drawing.Point(182, 80)
        Me.cmbHkStop.Name = "cmbHkStop"
        Me.cmbHkStop.Size = New System.Drawing.Size(82, 23)
        Me.cmbHkStop.TabIndex = 159
        Me.chkHotMouseCapture.AutoSize = True
        Me.chkHotMouseCapture.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotMouseCapture.Location = New System.Drawing.Point(78, 17)
        Me.chkHotMouseCapture.Name = "chkHotMouseCapture"
        Me.chkHotMouseCapture.Size = New System.Drawing.Size(98, 17)
        Me.chkHotMouseCapture.TabIndex = 152
        Me.chkHotMouseCapture.Text = "Mouse Capture"
        Me.chkHotMouseCapture.UseVisualStyleBackColor = True
        Me.cmbHkRecord.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkRecord.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHkRecord.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHkRecord.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHkRecord.FormattingEnabled = True
        Me.cmbHkRecord.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHkRecord.Location = New System.Drawing.Point(182, 48)
        Me.cmbHkRecord.Name = "cmbHkRecord"
        Me.cmbHkRecord.Size = New System.Drawing.Size(82, 23)
        Me.cmbHkRecord.TabIndex = 158
        Me.chkHotRecordMacro.AutoSize = True
        Me.chkHotRecordMacro.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotRecordMacro.Location = New System.Drawing.Point(78, 51)
        Me.chkHotRecordMacro.Name = "chkHotRecordMacro"
        Me.chkHotRecordMacro.Size = New System.Drawing.Size(94, 17)
        Me.chkHotRecordMacro.TabIndex = 153
        Me.chkHotRecordMacro.Text = "Record Macro"
        Me.chkHotRecordMacro.UseVisualStyleBackColor = True
        Me.cmbHKMouse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHKMouse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHKMouse.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHKMouse.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbHKMouse.FormattingEnabled = True
        Me.cmbHKMouse.Items.AddRange(New Object() {"ALT", "CTRL", "CTRL+ALT", "SHIFT", "[None]"})
        Me.cmbHKMouse.Location = New System.Drawing.Point(182, 14)
        Me.cmbHKMouse.Name = "cmbHKMouse"
        Me.cmbHKMouse.Size = New System.Drawing.Size(82, 23)
        Me.cmbHKMouse.TabIndex = 157
        Me.picClear.BackgroundImage = CType(resources.GetObject("picClear.BackgroundImage"), System.Drawing.Image)
        Me.picClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picClear.Location = New System.Drawing.Point(35, 113)
        Me.picClear.Name = "picClear"
        Me.picClear.Size = New System.Drawing.Size(31, 29)
        Me.picClear.TabIndex = 148
        Me.picClear.TabStop = False
        Me.picPlay.BackgroundImage = CType(resources.GetObject("picPlay.BackgroundImage"), System.Drawing.Image)
        Me.picPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picPlay.Location = New System.Drawing.Point(35, 183)
        Me.picPlay.Name = "picPlay"
        Me.picPlay.Size = New System.Drawing.Size(31, 29)
        Me.picPlay.TabIndex = 162
        Me.picPlay.TabStop = False
        Me.chkHotStopMacro.AutoSize = True
        Me.chkHotStopMacro.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotStopMacro.Location = New System.Drawing.Point(78, 83)
        Me.chkHotStopMacro.Name = "chkHotStopMacro"
        Me.chkHotStopMacro.Size = New System.Drawing.Size(81, 17)
        Me.chkHotStopMacro.TabIndex = 154
        Me.chkHotStopMacro.Text = "Stop Macro"
        Me.chkHotStopMacro.UseVisualStyleBackColor = True
        Me.picRecordMacro.BackgroundImage = CType(resources.GetObject("picRecordMacro.BackgroundImage"), System.Drawing.Image)
        Me.picRecordMacro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRecordMacro.Location = New System.Drawing.Point(35, 43)
        Me.picRecordMacro.Name = "picRecordMacro"
        Me.picRecordMacro.Size = New System.Drawing.Size(31, 29)
        Me.picRecordMacro.TabIndex = 142
        Me.picRecordMacro.TabStop = False
        Me.chkHotClearMacro.AutoSize = True
        Me.chkHotClearMacro.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotClearMacro.Location = New System.Drawing.Point(78, 118)
        Me.chkHotClearMacro.Name = "chkHotClearMacro"
        Me.chkHotClearMacro.Size = New System.Drawing.Size(83, 17)
        Me.chkHotClearMacro.TabIndex = 155
        Me.chkHotClearMacro.Text = "Clear Macro"
        Me.chkHotClearMacro.UseVisualStyleBackColor = True
        Me.picStop.BackgroundImage = CType(resources.GetObject("picStop.BackgroundImage"), System.Drawing.Image)
        Me.picStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picStop.Location = New System.Drawing.Point(35, 78)
        Me.picStop.Name = "picStop"
        Me.picStop.Size = New System.Drawing.Size(31, 29)
        Me.picStop.TabIndex = 146
        Me.picStop.TabStop = False
        Me.chkHotPauseMacro.AutoSize = True
        Me.chkHotPauseMacro.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkHotPauseMacro.Location = New System.Drawing.Point(78, 152)
        Me.chkHotPauseMacro.Name = "chkHotPauseMacro"
        Me.chkHotPauseMacro.Size = New System.Drawing.Size(89, 17)
        Me.chkHotPauseMacro.TabIndex = 156
        Me.chkHotPauseMacro.Text = "Pause Macro"
        Me.chkHotPauseMacro.UseVisualStyleBackColor = True
        '
        'TBRecordOptions
        '
        Me.TBRecordOptions.Controls.Add(Me.TableLayoutPanel4)
        Me.TBRecordOptions.Controls.Add(Me.PanelRecordOptionCheckboxes)
        Me.TBRecordOptions.ImageIndex = 1
        Me.TBRecordOptions.Location = New System.Drawing.Point(4, 23)
        Me.TBRecordOptions.Name = "TBRecordOptions"
        Me.TBRecordOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.TBRecordOptions.Size = New System.Drawing.Size(769, 374)
        Me.TBRecordOptions.TabIndex = 7
        Me.TBRecordOptions.Text = "Record Options"
        Me.TBRecordOptions.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.rtxtRecordOptions, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(392, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(374, 368)
        Me.TableLayoutPanel4.TabIndex = 39
        '
        'rtxtRecordOptions
        '
        Me.rtxtRecordOptions.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtxtRecordOptions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtRecordOptions.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtxtRecordOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtRecordOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtRecordOptions.ForeColor = System.Drawing.Color.LimeGreen
        Me.rtxtRecordOptions.Location = New System.Drawing.Point(3, 21)
        Me.rtxtRecordOptions.Name = "rtxtRecordOptions"
        Me.rtxtRecordOptions.ReadOnly = True
        Me.rtxtRecordOptions.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxtRecordOptions.Size = New System.Drawing.Size(356, 325)
        Me.rtxtRecordOptions.TabIndex = 37
        Me.rtxtRecordOptions.TabStop = False
        Me.rtxtRecordOptions.Text = ""
        '
        'PanelRecordOptionCheckboxes
        '
        Me.PanelRecordOptionCheckboxes.Controls.Add(Me.GroupBox2)
        Me.PanelRecordOptionCheckboxes.Controls.Add(Me.GBRecordtoFile)
        Me.PanelRecordOptionCheckboxes.Controls.Add(Me.GroupBox3)
        Me.PanelRecordOptionCheckboxes.Controls.Add(Me.GBRecordOptions)
        Me.PanelRecordOptionCheckboxes.Controls.Add(Me.GBRecordDelim)
        Me.PanelRecordOptionCheckboxes.Controls.Add(Me.GBOptionsMultiKey)
        Me.PanelRecordOptionCheckboxes.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelRecordOptionCheckboxes.Location = New System.Drawing.Point(3, 3)
        Me.PanelRecordOptionCheckboxes.Name = "PanelRecordOptionCheckboxes"
        Me.PanelRecordOptionCheckboxes.Size = New System.Drawing.Size(389, 368)
        Me.PanelRecordOptionCheckboxes.TabIndex = 41
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkEnableKeyDownCapture)
        Me.GroupBox2.Controls.Add(Me.lblLClickTrackSensitivity)
        Me.GroupBox2.Controls.Add(Me.TrackbarLClickSensitivity)
        Me.GroupBox2.Controls.Add(Me.chkDisableKeyDuplicates)
        Me.GroupBox2.Location = New System.Drawing.Point(209, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(177, 123)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Key Capture"
        '
        'chkEnableKeyDownCapture
        '
        Me.chkEnableKeyDownCapture.AutoSize = True
        Me.chkEnableKeyDownCapture.Location = New System.Drawing.Point(7, 15)
        Me.chkEnableKeyDownCapture.Name = "chkEnableKeyDownCapture"
        Me.chkEnableKeyDownCapture.Size = New System.Drawing.Size(147, 17)
        Me.chkEnableKeyDownCapture.TabIndex = 100
        Me.chkEnableKeyDownCapture.Text = "Enable key down capture"
        Me.chkEnableKeyDownCapture.UseVisualStyleBackColor = True
        '
        'lblLClickTrackSensitivity
        '
        Me.lblLClickTrackSensitivity.AutoSize = True
        Me.lblLClickTrackSensitivity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblLClickTrackSensitivity.Enabled = False
        Me.lblLClickTrackSensitivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLClickTrackSensitivity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLClickTrackSensitivity.Location = New System.Drawing.Point(68, 58)
        Me.lblLClickTrackSensitivity.Name = "lblLClickTrackSensitivity"
        Me.lblLClickTrackSensitivity.Size = New System.Drawing.Size(41, 13)
        Me.lblLClickTrackSensitivity.TabIndex = 99
        Me.lblLClickTrackSensitivity.Text = "150 ms"
        '
        'TrackbarLClickSensitivity
        '
        Me.TrackbarLClickSensitivity.BackColor = System.Drawing.Color.White
        Me.TrackbarLClickSensitivity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackbarLClickSensitivity.Enabled = False
        Me.TrackbarLClickSensitivity.Location = New System.Drawing.Point(6, 73)
        Me.TrackbarLClickSensitivity.Maximum = 1000
        Me.TrackbarLClickSensitivity.Name = "TrackbarLClickSensitivity"
        Me.TrackbarLClickSensitivity.Size = New System.Drawing.Size(166, 45)
        Me.TrackbarLClickSensitivity.TabIndex = 98
        Me.TrackbarLClickSensitivity.TabStop = False
        Me.TrackbarLClickSensitivity.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackbarLClickSensitivity.Value = 2
        '
        'chkDisableKeyDuplicates
        '
        Me.chkDisableKeyDuplicates.AutoSize = True
        Me.chkDisableKeyDuplicates.Checked = True
        Me.chkDisableKeyDuplicates.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDisableKeyDuplicates.Location = New System.Drawing.Point(7, 34)
        Me.chkDisableKeyDuplicates.Name = "chkDisableKeyDuplicates"
        Me.chkDisableKeyDuplicates.Size = New System.Drawing.Size(132, 17)
        Me.chkDisableKeyDuplicates.TabIndex = 34
        Me.chkDisableKeyDuplicates.Text = "Disable key duplicates"
        Me.chkDisableKeyDuplicates.UseVisualStyleBackColor = True
        '
        'GBRecordtoFile
        '
        Me.GBRecordtoFile.Controls.Add(Me.lblRecordtoFile)
        Me.GBRecordtoFile.Controls.Add(Me.chkAppend)
        Me.GBRecordtoFile.Controls.Add(Me.chkRecordtoFile)
        Me.GBRecordtoFile.Location = New System.Drawing.Point(6, 170)
        Me.GBRecordtoFile.Name = "GBRecordtoFile"
        Me.GBRecordtoFile.Size = New System.Drawing.Size(189, 59)
        Me.GBRecordtoFile.TabIndex = 45
        Me.GBRecordtoFile.TabStop = False
        Me.GBRecordtoFile.Text = "Record to File"
        '
        'lblRecordtoFile
        '
        Me.lblRecordtoFile.AutoSize = True
        Me.lblRecordtoFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecordtoFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecordtoFile.Location = New System.Drawing.Point(-1, 39)
        Me.lblRecordtoFile.Name = "lblRecordtoFile"
        Me.lblRecordtoFile.Size = New System.Drawing.Size(54, 13)
        Me.lblRecordtoFile.TabIndex = 2
        Me.lblRecordtoFile.Text = "File Name"
        Me.lblRecordtoFile.Visible = False
        '
        'chkAppend
        '
        Me.chkAppend.AutoSize = True
        Me.chkAppend.Location = New System.Drawing.Point(104, 20)
        Me.chkAppend.Name = "chkAppend"
        Me.chkAppend.Size = New System.Drawing.Size(63, 17)
        Me.chkAppend.TabIndex = 1
        Me.chkAppend.Text = "Append"
        Me.chkAppend.UseVisualStyleBackColor = True
        '
        'chkRecordtoFile
        '
        Me.chkRecordtoFile.AutoSize = True
        Me.chkRecordtoFile.Location = New System.Drawing.Point(9, 20)
        Me.chkRecordtoFile.Name = "chkRecordtoFile"
        Me.chkRecordtoFile.Size = New System.Drawing.Size(89, 17)
        Me.chkRecordtoFile.TabIndex = 0
        Me.chkRecordtoFile.Text = "Record to file"
        Me.chkRecordtoFile.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkControlMouseCapture)
        Me.GroupBox3.Controls.Add(Me.lblMouseCaptureRatio)
        Me.GroupBox3.Controls.Add(Me.TrackBarMouseCaptureRatio)
        Me.GroupBox3.Location = New System.Drawing.Point(209, 131)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(177, 105)
        Me.GroupBox3.TabIndex = 100
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Mouse Capture Ratio"
        '
        'chkControlMouseCapture
        '
        Me.chkControlMouseCapture.AutoSize = True
        Me.chkControlMouseCapture.Checked = True
        Me.chkControlMouseCapture.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkControlMouseCapture.Location = New System.Drawing.Point(6, 19)
        Me.chkControlMouseCapture.Name = "chkControlMouseCapture"
        Me.chkControlMouseCapture.Size = New System.Drawing.Size(132, 17)
        Me.chkControlMouseCapture.TabIndex = 100
        Me.chkControlMouseCapture.Text = "Control mouse capture"
        Me.chkControlMouseCapture.UseVisualStyleBackColor = True
        '
        'lblMouseCaptureRatio
        '
        Me.lblMouseCaptureRatio.AutoSize = True
        Me.lblMouseCaptureRatio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblMouseCaptureRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMouseCaptureRatio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMouseCaptureRatio.Location = New System.Drawing.Point(68, 41)
        Me.lblMouseCaptureRatio.Name = "lblMouseCaptureRatio"
        Me.lblMouseCaptureRatio.Size = New System.Drawing.Size(35, 13)
        Me.lblMouseCaptureRatio.TabIndex = 99
        Me.lblMouseCaptureRatio.Text = "10 ms"
        '
        'TrackBarMouseCaptureRatio
        '
        Me.TrackBarMouseCaptureRatio.BackColor = System.Drawing.Color.White
        Me.TrackBarMouseCaptureRatio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBarMouseCaptureRatio.Location = New System.Drawing.Point(6, 55)
        Me.TrackBarMouseCaptureRatio.Maximum = 500
        Me.TrackBarMouseCaptureRatio.Name = "TrackBarMouseCaptureRatio"
        Me.TrackBarMouseCaptureRatio.Size = New System.Drawing.Size(166, 45)
        Me.TrackBarMouseCaptureRatio.TabIndex = 98
        Me.TrackBarMouseCaptureRatio.TabStop = False
        Me.TrackBarMouseCaptureRatio.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBarMouseCaptureRatio.Value = 10
        '
        'GBRecordOptions
        '
        Me.GBRecordOptions.Controls.Add(Me.FlowLayoutPanel6)
        Me.GBRecordOptions.Location = New System.Drawing.Point(6, 3)
        Me.GBRecordOptions.Name = "GBRecordOptions"
        Me.GBRecordOptions.Size = New System.Drawing.Size(189, 90)
        Me.GBRecordOptions.TabIndex = 34
        Me.GBRecordOptions.TabStop = False
        Me.GBRecordOptions.Text = "Mouse && Keyboard"
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.Controls.Add(Me.chkDisableMouseCapture)
        Me.FlowLayoutPanel6.Controls.Add(Me.chkDisableDragAndDrop)
        Me.FlowLayoutPanel6.Controls.Add(Me.chkDisableKeyCapture)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(183, 71)
        Me.FlowLayoutPanel6.TabIndex = 0
        '
        'chkDisableMouseCapture
        '
        Me.chkDisableMouseCapture.AutoSize = True
        Me.chkDisableMouseCapture.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDisableMouseCapture.Location = New System.Drawing.Point(3, 3)
        Me.chkDisableMouseCapture.Name = "chkDisableMouseCapture"
        Me.chkDisableMouseCapture.Size = New System.Drawing.Size(192, 17)
        Me.chkDisableMouseCapture.TabIndex = 32
        Me.chkDisableMouseCapture.Text = "Disable mouse click capture           "
        Me.chkDisableMouseCapture.UseVisualStyleBackColor = True
        '
        'chkDisableDragAndDrop
        '
        Me.chkDisableDragAndDrop.AutoSize = True
        Me.chkDisableDragAndDrop.Location = New System.Drawing.Point(3, 26)
        Me.chkDisableDragAndDrop.Name = "chkDisableDragAndDrop"
        Me.chkDisableDragAndDrop.Size = New System.Drawing.Size(130, 17)
        Me.chkDisableDragAndDrop.TabIndex = 31
        Me.chkDisableDragAndDrop.Text = "Disable drag and drop"
        Me.chkDisableDragAndDrop.UseVisualStyleBackColor = True
        '
        'chkDisableKeyCapture
        '
        Me.chkDisableKeyCapture.AutoSize = True
        Me.chkDisableKeyCapture.Location = New System.Drawing.Point(3, 49)
        Me.chkDisableKeyCapture.Name = "chkDisableKeyCapture"
        Me.chkDisableKeyCapture.Size = New System.Drawing.Size(147, 17)
        Me.chkDisableKeyCapture.TabIndex = 33
        Me.chkDisableKeyCapture.Text = "Disable keyboard capture"
        Me.chkDisableKeyCapture.UseVisualStyleBackColor = True
        '
        'GBRecordDelim
        '
        Me.GBRecordDelim.Controls.Add(Me.lblOptionsDelOther)
        Me.GBRecordDelim.Controls.Add(Me.radOptionDelPipe)
        Me.GBRecordDelim.Controls.Add(Me.radOptionDelComma)
        Me.GBRecordDelim.Controls.Add(Me.radOptionDelOther)
        Me.GBRecordDelim.Location = New System.Drawing.Point(5, 96)
        Me.GBRecordDelim.Name = "GBRecordDelim"
        Me.GBRecordDelim.Size = New System.Drawing.Size(190, 71)
        Me.GBRecordDelim.TabIndex = 40
        Me.GBRecordDelim.TabStop = False
        Me.GBRecordDelim.Text = "Delimiter"
        '
        'lblOptionsDelOther
        '
        Me.lblOptionsDelOther.AutoSize = True
        Me.lblOptionsDelOther.Location = New System.Drawing.Point(79, 50)
        Me.lblOptionsDelOther.Name = "lblOptionsDelOther"
        Me.lblOptionsDelOther.Size = New System.Drawing.Size(0, 13)
        Me.lblOptionsDelOther.TabIndex = 44
        '
        'radOptionDelPipe
        '
        Me.radOptionDelPipe.AutoSize = True
        Me.radOptionDelPipe.Location = New System.Drawing.Point(6, 19)
        Me.radOptionDelPipe.Name = "radOptionDelPipe"
        Me.radOptionDelPipe.Size = New System.Drawing.Size(63, 17)
        Me.radOptionDelPipe.TabIndex = 41
        Me.radOptionDelPipe.TabStop = True
        Me.radOptionDelPipe.Text = "Pipe ( | )"
        Me.radOptionDelPipe.UseVisualStyleBackColor = True
        '
        'radOptionDelComma
        '
        Me.radOptionDelComma.AutoSize = True
        Me.radOptionDelComma.Location = New System.Drawing.Point(75, 19)
        Me.radOptionDelComma.Name = "radOptionDelComma"
        Me.radOptionDelComma.Size = New System.Drawing.Size(72, 17)
        Me.radOptionDelComma.TabIndex = 42
        Me.radOptionDelComma.TabStop = True
        Me.radOptionDelComma.Text = "Comma (,)"
        Me.radOptionDelComma.UseVisualStyleBackColor = True
        '
        'radOptionDelOther
        '
        Me.radOptionDelOther.AutoSize = True
        Me.radOptionDelOther.Location = New System.Drawing.Point(6, 48)
        Me.radOptionDelOther.Name = "radOptionDelOther"
        Me.radOptionDelOther.Size = New System.Drawing.Size(77, 17)
        Me.radOptionDelOther.TabIndex = 43
        Me.radOptionDelOther.TabStop = True
        Me.radOptionDelOther.Text = "New Value"
        Me.radOptionDelOther.UseVisualStyleBackColor = True
        '
        'GBOptionsMultiKey
        '
        Me.GBOptionsMultiKey.Controls.Add(Me.FlowLayoutPanel1)
        Me.GBOptionsMultiKey.Location = New System.Drawing.Point(3, 231)
        Me.GBOptionsMultiKey.Name = "GBOptionsMultiKey"
        Me.GBOptionsMultiKey.Size = New System.Drawing.Size(383, 117)
        Me.GBOptionsMultiKey.TabIndex = 25
        Me.GBOptionsMultiKey.TabStop = False
        Me.GBOptionsMultiKey.Text = "Multi-Key Capture "
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.radOptionsMultikeyOn)
        Me.FlowLayoutPanel1.Controls.Add(Me.radOptionsMultikeyOff)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(377, 98)
        Me.FlowLayoutPanel1.TabIndex = 25
        '
        'radOptionsMultikeyOn
        '
        Me.radOptionsMultikeyOn.AutoSize = True
        Me.radOptionsMultikeyOn.Location = New System.Drawing.Point(3, 3)
        Me.radOptionsMultikeyOn.Name = "radOptionsMultikeyOn"
        Me.radOptionsMultikeyOn.Size = New System.Drawing.Size(84, 17)
        Me.radOptionsMultikeyOn.TabIndex = 22
        Me.radOptionsMultikeyOn.Text = "Multi-key On"
        Me.radOptionsMultikeyOn.UseVisualStyleBackColor = True
        '
        'radOptionsMultikeyOff
        '
        Me.radOptionsMultikeyOff.AutoSize = True
        Me.radOptionsMultikeyOff.Location = New System.Drawing.Point(93, 3)
        Me.radOptionsMultikeyOff.Name = "radOptionsMultikeyOff"
        Me.radOptionsMultikeyOff.Size = New System.Drawing.Size(84, 17)
        Me.radOptionsMultikeyOff.TabIndex = 23
        Me.radOptionsMultikeyOff.Text = "Multi-key Off"
        Me.radOptionsMultikeyOff.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel4, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 26)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(372, 80)
        Me.TableLayoutPanel1.TabIndex = 24
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.chkOptionsCapShift)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkOptionsCapLShift)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkOptionsCapRShift)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(118, 204)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'chkOptionsCapShift
        '
        Me.chkOptionsCapShift.AutoSize = True
        Me.chkOptionsCapShift.Location = New System.Drawing.Point(3, 3)
        Me.chkOptionsCapShift.Name = "chkOptionsCapShift"
        Me.chkOptionsCapShift.Size = New System.Drawing.Size(87, 17)
        Me.chkOptionsCapShift.TabIndex = 13
        Me.chkOptionsCapShift.Text = "Capture Shift"
        Me.chkOptionsCapShift.UseVisualStyleBackColor = True
        '
        'chkOptionsCapLShift
        '
        Me.chkOptionsCapLShift.AutoSize = True
        Me.chkOptionsCapLShift.Location = New System.Drawing.Point(3, 26)
        Me.chkOptionsCapLShift.Name = "chkOptionsCapLShift"
        Me.chkOptionsCapLShift.Size = New System.Drawing.Size(108, 17)
        Me.chkOptionsCapLShift.TabIndex = 14
        Me.chkOptionsCapLShift.Text = "Capture Left Shift"
        Me.chkOptionsCapLShift.UseVisualStyleBackColor = True
        '
        'chkOptionsCapRShift
        '
        Me.chkOptionsCapRShift.AutoSize = True
        Me.chkOptionsCapRShift.Location = New System.Drawing.Point(3, 49)
        Me.chkOptionsCapRShift.Name = "chkOptionsCapRShift"
        Me.chkOptionsCapRShift.Size = New System.Drawing.Size(115, 17)
        Me.chkOptionsCapRShift.TabIndex = 15
        Me.chkOptionsCapRShift.Text = "Capture Right Shift"
        Me.chkOptionsCapRShift.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.chkOptionsCapCtrl)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkOptionsCapLCtrl)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkOptionsCapRCtrl)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(127, 3)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(118, 204)
        Me.FlowLayoutPanel3.TabIndex = 1
        '
        'chkOptionsCapCtrl
        '
        Me.chkOptionsCapCtrl.AutoSize = True
        Me.chkOptionsCapCtrl.Location = New System.Drawing.Point(3, 3)
        Me.chkOptionsCapCtrl.Name = "chkOptionsCapCtrl"
        Me.chkOptionsCapCtrl.Size = New System.Drawing.Size(81, 17)
        Me.chkOptionsCapCtrl.TabIndex = 16
        Me.chkOptionsCapCtrl.Text = "Caputre Ctrl"
        Me.chkOptionsCapCtrl.UseVisualStyleBackColor = True
        '
        'chkOptionsCapLCtrl
        '
        Me.chkOptionsCapLCtrl.AutoSize = True
        Me.chkOptionsCapLCtrl.Location = New System.Drawing.Point(3, 26)
        Me.chkOptionsCapLCtrl.Name = "chkOptionsCapLCtrl"
        Me.chkOptionsCapLCtrl.Size = New System.Drawing.Size(102, 17)
        Me.chkOptionsCapLCtrl.TabIndex = 17
        Me.chkOptionsCapLCtrl.Text = "Capture Left Ctrl"
        Me.chkOptionsCapLCtrl.UseVisualStyleBackColor = True
        '
        'chkOptionsCapRCtrl
        '
        Me.chkOptionsCapRCtrl.AutoSize = True
        Me.chkOptionsCapRCtrl.Location = New System.Drawing.Point(3, 49)
        Me.chkOptionsCapRCtrl.Name = "chkOptionsCapRCtrl"
        Me.chkOptionsCapRCtrl.Size = New System.Drawing.Size(109, 17)
        Me.chkOptionsCapRCtrl.TabIndex = 18
        Me.chkOptionsCapRCtrl.Text = "Capture Right Ctrl"
        Me.chkOptionsCapRCtrl.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.chkOptionsCapAlt)
        Me.FlowLayoutPanel4.Controls.Add(Me.chkOptionsCapLAlt)
        Me.FlowLayoutPanel4.Controls.Add(Me.chkOptionsCapRAlt)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(251, 3)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(118, 204)
        Me.FlowLayoutPanel4.TabIndex = 2
        '
        'chkOptionsCapAlt
        '
        Me.chkOptionsCapAlt.AutoSize = True
        Me.chkOptionsCapAlt.Location = New System.Drawing.Point(3, 3)
        Me.chkOptionsCapAlt.Name = "chkOptionsCapAlt"
        Me.chkOptionsCapAlt.Size = New System.Drawing.Size(78, 17)
        Me.chkOptionsCapAlt.TabIndex = 19
        Me.chkOptionsCapAlt.Text = "Capture Alt"
        Me.chkOptionsCapAlt.UseVisualStyleBackColor = True
        '
        'chkOptionsCapLAlt
        '
        Me.chkOptionsCapLAlt.AutoSize = True
        Me.chkOptionsCapLAlt.Location = New System.Drawing.Point(3, 26)
        Me.chkOptionsCapLAlt.Name = "chkOptionsCapLAlt"
        Me.chkOptionsCapLAlt.Size = New System.Drawing.Size(99, 17)
        Me.chkOptionsCapLAlt.TabIndex = 20
        Me.chkOptionsCapLAlt.Text = "Capture Left Alt"
        Me.chkOptionsCapLAlt.UseVisualStyleBackColor = True
        '
        'chkOptionsCapRAlt
        '
        Me.chkOptionsCapRAlt.AutoSize = True
        Me.chkOptionsCapRAlt.Location = New System.Drawing.Point(3, 49)
        Me.chkOptionsCapRAlt.Name = "chkOptionsCapRAlt"
        Me.chkOptionsCapRAlt.Size = New System.Drawing.Size(106, 17)
        Me.chkOptionsCapRAlt.TabIndex = 21
        Me.chkOptionsCapRAlt.Text = "Capture Right Alt"
        Me.chkOptionsCapRAlt.UseVisualStyleBackColor = True
        '
        'TBSettings
        '
        Me.TBSettings.Controls.Add(Me.TableLayoutPanel5)
        Me.TBSettings.Controls.Add(Me.GBOptionsSaveLoad)
        Me.TBSettings.Controls.Add(Me.GBOptionsProgramSettings)
        Me.TBSettings.ImageIndex = 0
        Me.TBSettings.Location = New System.Drawing.Point(4, 23)
        Me.TBSettings.Name = "TBSettings"
        Me.TBSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.TBSettings.Size = New System.Drawing.Size(769, 374)
        Me.TBSettings.TabIndex = 2
        Me.TBSettings.Text = "Options"
        Me.TBSettings.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.rtxtOptionsMain, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(382, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.5!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 95.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.5!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(384, 291)
        Me.TableLayoutPanel5.TabIndex = 40
        '
        'rtxtOptionsMain
        '
        Me.rtxtOptionsMain.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtxtOptionsMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOptionsMain.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtxtOptionsMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOptionsMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtOptionsMain.ForeColor = System.Drawing.Color.LimeGreen
        Me.rtxtOptionsMain.Location = New System.Drawing.Point(3, 10)
        Me.rtxtOptionsMain.Name = "rtxtOptionsMain"
        Me.rtxtOptionsMain.ReadOnly = True
        Me.rtxtOptionsMain.Size = New System.Drawing.Size(367, 270)
        Me.rtxtOptionsMain.TabIndex = 37
        Me.rtxtOptionsMain.TabStop = False
        Me.rtxtOptionsMain.Text = ""
        '
        'GBOptionsSaveLoad
        '
        Me.GBOptionsSaveLoad.Controls.Add(Me.btnOptionsRestoreDefaults)
        Me.GBOptionsSaveLoad.Controls.Add(Me.btnOptionsSavetoFile)
        Me.GBOptionsSaveLoad.Controls.Add(Me.btnOptionsLoadfromFile)
        Me.GBOptionsSaveLoad.Controls.Add(Me.btnSettingsSave)
        Me.GBOptionsSaveLoad.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GBOptionsSaveLoad.Location = New System.Drawing.Point(382, 294)
        Me.GBOptionsSaveLoad.Name = "GBOptionsSaveLoad"
        Me.GBOptionsSaveLoad.Size = New System.Drawing.Size(384, 77)
        Me.GBOptionsSaveLoad.TabIndex = 25
        Me.GBOptionsSaveLoad.TabStop = False
        Me.GBOptionsSaveLoad.Text = "Save and Load"
        '
        'GBOptionsProgramSettings
        '
        Me.GBOptionsProgramSettings.Controls.Add(Me.FlowLayoutPanel7)
        Me.GBOptionsProgramSettings.Dock = System.Windows.Forms.DockStyle.Left
        Me.GBOptionsProgramSettings.Location = New System.Drawing.Point(3, 3)
        Me.GBOptionsProgramSettings.Name = "GBOptionsProgramSettings"
        Me.GBOptionsProgramSettings.Size = New System.Drawing.Size(379, 368)
        Me.GBOptionsProgramSettings.TabIndex = 41
        Me.GBOptionsProgramSettings.TabStop = False
        Me.GBOptionsProgramSettings.Text = "Program Settings"
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.Controls.Add(Me.chkOnTopEnabled)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkOnTopRemoved)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkStartMinimized)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkOptionsDisableAutoSave)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkOptionsAutoOnPlay)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkOptionsAutoOnRecord)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkAutoRelistOnPlay)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkDisableMousePlayback)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkDisableTaskTrayIcon)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkDisableTaskTrayBaloonNotification)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkExitAfterMacroEnds)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkRunAtStartup)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkLoadLastSavedMacro)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkStopPlaybackOnError)
        Me.FlowLayoutPanel7.Controls.Add(Me.chkDisableEventLogging)
        Me.FlowLayoutPanel7.Controls.Add(Me.GBOptionsDispalyOptions)
        Me.FlowLayoutPanel7.Controls.Add(Me.GBOptionsFileAssociation)
        Me.FlowLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel7.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(373, 349)
        Me.FlowLayoutPanel7.TabIndex = 0
        '
        'chkOnTopEnabled
        '
        Me.chkOnTopEnabled.AutoSize = True
        Me.chkOnTopEnabled.Location = New System.Drawing.Point(3, 3)
        Me.chkOnTopEnabled.Name = "chkOnTopEnabled"
        Me.chkOnTopEnabled.Size = New System.Drawing.Size(154, 17)
        Me.chkOnTopEnabled.TabIndex = 0
        Me.chkOnTopEnabled.Text = "'On Top' enabled at startup"
        Me.chkOnTopEnabled.UseVisualStyleBackColor = True
        '
        'chkOnTopRemoved
        '
        Me.chkOnTopRemoved.AutoSize = True
        Me.chkOnTopRemoved.Location = New System.Drawing.Point(3, 26)
        Me.chkOnTopRemoved.Name = "chkOnTopRemoved"
        Me.chkOnTopRemoved.Size = New System.Drawing.Size(163, 17)
        Me.chkOnTopRemoved.TabIndex = 7
        Me.chkOnTopRemoved.Text = "'On Top' check box removed"
        Me.chkOnTopRemoved.UseVisualStyleBackColor = True
        '
        'chkStartMinimized
        '
        Me.chkStartMinimized.AutoSize = True
        Me.chkStartMinimized.Location = New System.Drawing.Point(3, 49)
        Me.chkStartMinimized.Name = "chkStartMinimized"
        Me.chkStartMinimized.Size = New System.Drawing.Size(97, 17)
        Me.chkStartMinimized.TabIndex = 27
        Me.chkStartMinimized.Text = "Start Minimized"
        Me.chkStartMinimized.UseVisualStyleBackColor = True
        '
        'chkOptionsDisableAutoSave
        '
        Me.chkOptionsDisableAutoSave.AutoSize = True
        Me.chkOptionsDisableAutoSave.Location = New System.Drawing.Point(3, 72)
        Me.chkOptionsDisableAutoSave.Name = "chkOptionsDisableAutoSave"
        Me.chkOptionsDisableAutoSave.Size = New System.Drawing.Size(155, 17)
        Me.chkOptionsDisableAutoSave.TabIndex = 28
        Me.chkOptionsDisableAutoSave.Text = "Disable Settings Auto Save"
        Me.chkOptionsDisableAutoSave.UseVisualStyleBackColor = True
        '
        'chkOptionsAutoOnPlay
        '
        Me.chkOptionsAutoOnPlay.AutoSize = True
        Me.chkOptionsAutoOnPlay.Location = New System.Drawing.Point(3, 95)
        Me.chkOptionsAutoOnPlay.Name = "chkOptionsAutoOnPlay"
        Me.chkOptionsAutoOnPlay.Size = New System.Drawing.Size(119, 17)
        Me.chkOptionsAutoOnPlay.TabIndex = 29
        Me.chkOptionsAutoOnPlay.Text = "Auto Shrink on Play"
        Me.chkOptionsAutoOnPlay.UseVisualStyleBackColor = True
        '
        'chkOptionsAutoOnRecord
        '
        Me.chkOptionsAutoOnRecord.AutoSize = True
        Me.chkOptionsAutoOnRecord.Location = New System.Drawing.Point(3, 118)
        Me.chkOptionsAutoOnRecord.Name = "chkOptionsAutoOnRecord"
        Me.chkOptionsAutoOnRecord.Size = New System.Drawing.Size(134, 17)
        Me.chkOptionsAutoOnRecord.TabIndex = 30
        Me.chkOptionsAutoOnRecord.Text = "Auto Shrink on Record"
        Me.chkOptionsAutoOnRecord.UseVisualStyleBackColor = True
        '
        'chkAutoRelistOnPlay
        '
        Me.chkAutoRelistOnPlay.AutoSize = True
        Me.chkAutoRelistOnPlay.Location = New System.Drawing.Point(3, 141)
        Me.chkAutoRelistOnPlay.Name = "chkAutoRelistOnPlay"
        Me.chkAutoRelistOnPlay.Size = New System.Drawing.Size(115, 17)
        Me.chkAutoRelistOnPlay.TabIndex = 39
        Me.chkAutoRelistOnPlay.Text = "Auto Relist on Play"
        Me.chkAutoRelistOnPlay.UseVisualStyleBackColor = True
        '
        'chkDisableMousePlayback
        '
        Me.chkDisableMousePlayback.AutoSize = True
        Me.chkDisableMousePlayback.Location = New System.Drawing.Point(3, 164)
        Me.chkDisableMousePlayback.Name = "chkDisableMousePlayback"
        Me.chkDisableMousePlayback.Size = New System.Drawing.Size(143, 17)
        Me.chkDisableMousePlayback.TabIndex = 31
        Me.chkDisableMousePlayback.Text = "Disable Mouse Playback"
        Me.chkDisableMousePlayback.UseVisualStyleBackColor = True
        '
        'chkDisableTaskTrayIcon
        '
        Me.chkDisableTaskTrayIcon.AutoSize = True
        Me.chkDisableTaskTrayIcon.Location = New System.Drawing.Point(3, 187)
        Me.chkDisableTaskTrayIcon.Name = "chkDisableTaskTrayIcon"
        Me.chkDisableTaskTrayIcon.Size = New System.Drawing.Size(136, 17)
        Me.chkDisableTaskTrayIcon.TabIndex = 9
        Me.chkDisableTaskTrayIcon.Text = "Disable Task Tray Icon"
        Me.chkDisableTaskTrayIcon.UseVisualStyleBackColor = True
        '
        'chkDisableTaskTrayBaloonNotification
        '
        Me.chkDisableTaskTrayBaloonNotification.AutoSize = True
        Me.chkDisableTaskTrayBaloonNotification.Location = New System.Drawing.Point(3, 210)
        Me.chkDisableTaskTrayBaloonNotification.Name = "chkDisableTaskTrayBaloonNotification"
        Me.chkDisableTaskTrayBaloonNotification.Size = New System.Drawing.Size(206, 17)
        Me.chkDisableTaskTrayBaloonNotification.TabIndex = 8
        Me.chkDisableTaskTrayBaloonNotification.Text = "Disable Task Tray Balloon Notification"
        Me.chkDisableTaskTrayBaloonNotification.UseVisualStyleBackColor = True
        '
        'chkExitAfterMacroEnds
        '
        Me.chkExitAfterMacroEnds.AutoSize = True
        Me.chkExitAfterMacroEnds.Location = New System.Drawing.Point(3, 233)
        Me.chkExitAfterMacroEnds.Name = "chkExitAfterMacroEnds"
        Me.chkExitAfterMacroEnds.Size = New System.Drawing.Size(170, 17)
        Me.chkExitAfterMacroEnds.TabIndex = 1
        Me.chkExitAfterMacroEnds.Text = "Exit and close after Macro end"
        Me.chkExitAfterMacroEnds.UseVisualStyleBackColor = True
        '
        'chkRunAtStartup
        '
        Me.chkRunAtStartup.AutoSize = True
        Me.chkRunAtStartup.Location = New System.Drawing.Point(3, 256)
        Me.chkRunAtStartup.Name = "chkRunAtStartup"
        Me.chkRunAtStartup.Size = New System.Drawing.Size(140, 17)
        Me.chkRunAtStartup.TabIndex = 26
        Me.chkRunAtStartup.Text = "Run at Windows startup"
        Me.chkRunAtStartup.UseVisualStyleBackColor = True
        '
        'chkLoadLastSavedMacro
        '
        Me.chkLoadLastSavedMacro.AutoSize = True
        Me.chkLoadLastSavedMacro.Location = New System.Drawing.Point(3, 279)
        Me.chkLoadLastSavedMacro.Name = "chkLoadLastSavedMacro"
        Me.chkLoadLastSavedMacro.Size = New System.Drawing.Size(140, 17)
        Me.chkLoadLastSavedMacro.TabIndex = 41
        Me.chkLoadLastSavedMacro.Text = "Load Last Saved Macro"
        Me.chkLoadLastSavedMacro.UseVisualStyleBackColor = True
        '
        'chkStopPlaybackOnError
        '
        Me.chkStopPlaybackOnError.AutoSize = True
        Me.chkStopPlaybackOnError.Location = New System.Drawing.Point(3, 302)
        Me.chkStopPlaybackOnError.Name = "chkStopPlaybackOnError"
        Me.chkStopPlaybackOnError.Size = New System.Drawing.Size(135, 17)
        Me.chkStopPlaybackOnError.TabIndex = 40
        Me.chkStopPlaybackOnError.Text = "Stop Playback on Error"
        Me.chkStopPlaybackOnError.UseVisualStyleBackColor = True
        '
        'chkDisableEventLogging
        '
        Me.chkDisableEventLogging.AutoSize = True
        Me.chkDisableEventLogging.Location = New System.Drawing.Point(3, 325)
        Me.chkDisableEventLogging.Name = "chkDisableEventLogging"
        Me.chkDisableEventLogging.Size = New System.Drawing.Size(131, 17)
        Me.chkDisableEventLogging.TabIndex = 38
        Me.chkDisableEventLogging.Text = "Enable Event Logging"
        Me.chkDisableEventLogging.UseVisualStyleBackColor = True
        '
        'GBOptionsDispalyOptions
        '
        Me.GBOptionsDispalyOptions.Controls.Add(Me.picOptionsBGColor)
        Me.GBOptionsDispalyOptions.Controls.Add(Me.lblOptions_BackgroundColor)
        Me.GBOptionsDispalyOptions.Controls.Add(Me.chkShowVersion)
        Me.GBOptionsDispalyOptions.Controls.Add(Me.picFontColor)
        Me.GBOptionsDispalyOptions.Controls.Add(Me.lblOptions_TextFontColor)
        Me.GBOptionsDispalyOptions.Controls.Add(Me.chkHideMenu)
        Me.GBOptionsDispalyOptions.Controls.Add(Me.chkHideTopPanel)
        Me.GBOptionsDispalyOptions.Controls.Add(Me.chkHideBottomPanel)
        Me.GBOptionsDispalyOptions.Controls.Add(Me.chkHideBottomBar)
        Me.GBOptionsDispalyOptions.Controls.Add(Me.chkSaveSizeonExit)
        Me.GBOptionsDispalyOptions.Location = New System.Drawing.Point(215, 3)
        Me.GBOptionsDispalyOptions.Name = "GBOptionsDispalyOptions"
        Me.GBOptionsDispalyOptions.Size = New System.Drawing.Size(156, 201)
        Me.GBOptionsDispalyOptions.TabIndex = 35
        Me.GBOptionsDispalyOptions.TabStop = False
        Me.GBOptionsDispalyOptions.Text = "Display Customization"
        '
        'chkShowVersion
        '
        Me.chkShowVersion.AutoSize = True
        Me.chkShowVersion.Location = New System.Drawing.Point(6, 129)
        Me.chkShowVersion.Name = "chkShowVersion"
        Me.chkShowVersion.Size = New System.Drawing.Size(131, 17)
        Me.chkShowVersion.TabIndex = 39
        Me.chkShowVersion.Text = "Show Version Number"
        Me.chkShowVersion.UseVisualStyleBackColor = True
        '
        'chkHideMenu
        '
        Me.chkHideMenu.AutoSize = True
        Me.chkHideMenu.Location = New System.Drawing.Point(6, 19)
        Me.chkHideMenu.Name = "chkHideMenu"
        Me.chkHideMenu.Size = New System.Drawing.Size(78, 17)
        Me.chkHideMenu.TabIndex = 34
        Me.chkHideMenu.Text = "Hide Menu"
        Me.chkHideMenu.UseVisualStyleBackColor = True
        '
        'chkHideTopPanel
        '
        Me.chkHideTopPanel.AutoSize = True
        Me.chkHideTopPanel.Location = New System.Drawing.Point(6, 65)
        Me.chkHideTopPanel.Name = "chkHideTopPanel"
        Me.chkHideTopPanel.Size = New System.Drawing.Size(100, 17)
        Me.chkHideTopPanel.TabIndex = 32
        Me.chkHideTopPanel.Text = "Hide Top Panel"
        Me.chkHideTopPanel.UseVisualStyleBackColor = True
        '
        'chkHideBottomPanel
        '
        Me.chkHideBottomPanel.AutoSize = True
        Me.chkHideBottomPanel.Location = New System.Drawing.Point(6, 42)
        Me.chkHideBottomPanel.Name = "chkHideBottomPanel"
        Me.chkHideBottomPanel.Size = New System.Drawing.Size(114, 17)
        Me.chkHideBottomPanel.TabIndex = 33
        Me.chkHideBottomPanel.Text = "Hide Bottom Panel"
        Me.chkHideBottomPanel.UseVisualStyleBackColor = True
        '
        'chkHideBottomBar
        '
        Me.chkHideBottomBar.AutoSize = True
        Me.chkHideBottomBar.Location = New System.Drawing.Point(6, 88)
        Me.chkHideBottomBar.Name = "chkHideBottomBar"
        Me.chkHideBottomBar.Size = New System.Drawing.Size(103, 17)
        Me.chkHideBottomBar.TabIndex = 35
        Me.chkHideBottomBar.Text = "Hide Bottom Bar"
        Me.chkHideBottomBar.UseVisualStyleBackColor = True
        '
        'chkSaveSizeonExit
        '
        Me.chkSaveSizeonExit.AutoSize = True
        Me.chkSaveSizeonExit.Location = New System.Drawing.Point(6, 109)
        Me.chkSaveSizeonExit.Name = "chkSaveSizeonExit"
        Me.chkSaveSizeonExit.Size = New System.Drawing.Size(109, 17)
        Me.chkSaveSizeonExit.TabIndex = 36
        Me.chkSaveSizeonExit.Text = "Save Size on Exit"
        Me.chkSaveSizeonExit.UseVisualStyleBackColor = True
        '
        'GBOptionsFileAssociation
        '
        Me.GBOptionsFileAssociation.Controls.Add(Me.FlowLayoutPanelProgramSettingsFileAss)
        Me.GBOptionsFileAssociation.Location = New System.Drawing.Point(215, 210)
        Me.GBOptionsFileAssociation.Name = "GBOptionsFileAssociation"
        Me.GBOptionsFileAssociation.Size = New System.Drawing.Size(155, 89)
        Me.GBOptionsFileAssociation.TabIndex = 37
        Me.GBOptionsFileAssociation.TabStop = False
        Me.GBOptionsFileAssociation.Text = "File Association"
        '
        'FlowLayoutPanelProgramSettingsFileAss
        '
        Me.FlowLayoutPanelProgramSettingsFileAss.Controls.Add(Me.chkmmmacrofileassociation)
        Me.FlowLayoutPanelProgramSettingsFileAss.Controls.Add(Me.radFileAss_Open)
        Me.FlowLayoutPanelProgramSettingsFileAss.Controls.Add(Me.radFileAss_Run)
        Me.FlowLayoutPanelProgramSettingsFileAss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelProgramSettingsFileAss.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanelProgramSettingsFileAss.Name = "FlowLayoutPanelProgramSettingsFileAss"
        Me.FlowLayoutPanelProgramSettingsFileAss.Size = New System.Drawing.Size(149, 70)
        Me.FlowLayoutPanelProgramSettingsFileAss.TabIndex = 0
        '
        'chkmmmacrofileassociation
        '
        Me.chkmmmacrofileassociation.AutoSize = True
        Me.chkmmmacrofileassociation.Location = New System.Drawing.Point(3, 3)
        Me.chkmmmacrofileassociation.Name = "chkmmmacrofileassociation"
        Me.chkmmmacrofileassociation.Size = New System.Drawing.Size(150, 17)
        Me.chkmmmacrofileassociation.TabIndex = 36
        Me.chkmmmacrofileassociation.Text = ".mmmacro File Association"
        Me.chkmmmacrofileassociation.UseVisualStyleBackColor = True
        '
        'radFileAss_Open
        '
        Me.radFileAss_Open.AutoSize = True
        Me.radFileAss_Open.Location = New System.Drawing.Point(3, 26)
        Me.radFileAss_Open.Name = "radFileAss_Open"
        Me.radFileAss_Open.Size = New System.Drawing.Size(120, 17)
        Me.radFileAss_Open.TabIndex = 38
        Me.radFileAss_Open.Text = "Edit Macro on Open"
        Me.radFileAss_Open.UseVisualStyleBackColor = True
        '
        'radFileAss_Run
        '
        Me.radFileAss_Run.AutoSize = True
        Me.radFileAss_Run.Checked = True
        Me.radFileAss_Run.Location = New System.Drawing.Point(3, 49)
        Me.radFileAss_Run.Name = "radFileAss_Run"
        Me.radFileAss_Run.Size = New System.Drawing.Size(122, 17)
        Me.radFileAss_Run.TabIndex = 37
        Me.radFileAss_Run.TabStop = True
        Me.radFileAss_Run.Text = "Run Macro on Open"
        Me.radFileAss_Run.UseVisualStyleBackColor = True
        '
        'TabOptions
        '
        Me.TabOptions.Controls.Add(Me.TBSettings)
        Me.TabOptions.Controls.Add(Me.TBRecordOptions)
        Me.TabOptions.Controls.Add(Me.TBHotkeys)
        Me.TabOptions.Controls.Add(Me.TBQuickLaunch)
        Me.TabOptions.Controls.Add(Me.TBMarcoQueue)
        Me.TabOptions.Controls.Add(Me.TBUpdates)
        Me.TabOptions.Controls.Add(Me.TBMacro)
        Me.TabOptions.Controls.Add(Me.TBVariables)
        Me.TabOptions.Controls.Add(Me.TBRemote)
        Me.TabOptions.Controls.Add(Me.TBEventLog)
        Me.TabOptions.Controls.Add(Me.TBSounds)
        Me.TabOptions.Controls.Add(Me.TBLoadedSettings)
        Me.TabOptions.Controls.Add(Me.TBUninstall)
        Me.TabOptions.Controls.Add(Me.TBScreenRecord)
        Me.TabOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOptions.ImageList = Me.ImageListTabs
        Me.TabOptions.Location = New System.Drawing.Point(0, 0)
        Me.TabOptions.Name = "TabOptions"
        Me.TabOptions.SelectedIndex = 0
        Me.TabOptions.Size = New System.Drawing.Size(777, 401)
        Me.TabOptions.TabIndex = 5
        '
        'TBRemote
        '
        Me.TBRemote.Controls.Add(Me.TableLayoutPanel9)
        Me.TBRemote.Controls.Add(Me.Panel1)
        Me.TBRemote.ImageIndex = 13
        Me.TBRemote.Location = New System.Drawing.Point(4, 23)
        Me.TBRemote.Name = "TBRemote"
        Me.TBRemote.Padding = New System.Windows.Forms.Padding(3)
        Me.TBRemote.Size = New System.Drawing.Size(769, 374)
        Me.TBRemote.TabIndex = 14
        Me.TBRemote.Text = "Remote"
        Me.TBRemote.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.rtxtRemote, 0, 1)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(415, 3)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 3
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.266289!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 95.18414!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.266289!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(351, 368)
        Me.TableLayoutPanel9.TabIndex = 45
        '
        'rtxtRemote
        '
        Me.rtxtRemote.BackColor = System.Drawing.Color.White
        Me.rtxtRemote.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtRemote.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtxtRemote.DetectUrls = False
        Me.rtxtRemote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtRemote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtRemote.ForeColor = System.Drawing.Color.LimeGreen
        Me.rtxtRemote.Location = New System.Drawing.Point(3, 11)
        Me.rtxtRemote.Name = "rtxtRemote"
        Me.rtxtRemote.ReadOnly = True
        Me.rtxtRemote.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxtRemote.Size = New System.Drawing.Size(333, 345)
        Me.rtxtRemote.TabIndex = 37
        Me.rtxtRemote.TabStop = False
        Me.rtxtRemote.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FLPRemote)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(412, 368)
        Me.Panel1.TabIndex = 46
        '
        'FLPRemote
        '
        Me.FLPRemote.Controls.Add(Me.GroupBox6)
        Me.FLPRemote.Controls.Add(Me.GroupBox7)
        Me.FLPRemote.Controls.Add(Me.GroupBox5)
        Me.FLPRemote.Controls.Add(Me.GBRemoteHelp)
        Me.FLPRemote.Controls.Add(Me.GBRemote_ConnectionList)
        Me.FLPRemote.Dock = System.Windows.Forms.DockStyle.Left
        Me.FLPRemote.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FLPRemote.Location = New System.Drawing.Point(0, 0)
        Me.FLPRemote.Name = "FLPRemote"
        Me.FLPRemote.Size = New System.Drawing.Size(406, 368)
        Me.FLPRemote.TabIndex = 45
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.PBEnablewithprogramload)
        Me.GroupBox6.Controls.Add(Me.PBRemoteEnableDisable)
        Me.GroupBox6.Controls.Add(Me.lblEnablewithprogramload)
        Me.GroupBox6.Controls.Add(Me.lblRemoteEnableDisable)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(267, 88)
        Me.GroupBox6.TabIndex = 41
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Enable Connections"
        '
        'lblEnablewithprogramload
        '
        Me.lblEnablewithprogramload.AutoSize = True
        Me.lblEnablewithprogramload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblEnablewithprogramload.Location = New System.Drawing.Point(6, 60)
    End Sub

End Class
