<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NetworkPackets
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NetworkPackets))
        Me.StatusStripBottom = New System.Windows.Forms.StatusStrip()
        Me.MenuStripTop = New System.Windows.Forms.MenuStrip()
        Me.FiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.colIPSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSourcePort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMSGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ClearGridToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreamToTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.CMSrTxt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ClearTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitterRtxtOut_DVG = New System.Windows.Forms.Splitter()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkOnOff = New System.Windows.Forms.CheckBox()
        Me.chkTextboxOnOff = New System.Windows.Forms.CheckBox()
        Me.chkGridOnOff = New System.Windows.Forms.CheckBox()
        Me.chkAutoScrollrtxt = New System.Windows.Forms.CheckBox()
        Me.chkAutoScrollGrid = New System.Windows.Forms.CheckBox()
        Me.cmbNetAdapters = New System.Windows.Forms.ComboBox()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanelBottom = New System.Windows.Forms.FlowLayoutPanel()
        Me.pbCls = New System.Windows.Forms.PictureBox()
        Me.chkShowrTxt = New System.Windows.Forms.CheckBox()
        Me.chkShowDGV = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialogRtxt = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStripTop.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSGrid.SuspendLayout()
        Me.CMSrTxt.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.FlowLayoutPanelBottom.SuspendLayout()
        CType(Me.pbCls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStripBottom
        '
        Me.StatusStripBottom.Location = New System.Drawing.Point(0, 494)
        Me.StatusStripBottom.Name = "StatusStripBottom"
        Me.StatusStripBottom.Size = New System.Drawing.Size(739, 22)
        Me.StatusStripBottom.TabIndex = 0
        Me.StatusStripBottom.Text = "StatusStrip1"
        '
        'MenuStripTop
        '
        Me.MenuStripTop.AllowDrop = True
        Me.MenuStripTop.BackColor = System.Drawing.Color.White
        Me.MenuStripTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiToolStripMenuItem})
        Me.MenuStripTop.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripTop.Name = "MenuStripTop"
        Me.MenuStripTop.Size = New System.Drawing.Size(739, 24)
        Me.MenuStripTop.TabIndex = 14
        Me.MenuStripTop.Text = "MenuStrip1"
        '
        'FiToolStripMenuItem
        '
        Me.FiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem})
        Me.FiToolStripMenuItem.Image = My.Resources.Resources.user_home
        Me.FiToolStripMenuItem.Name = "FiToolStripMenuItem"
        Me.FiToolStripMenuItem.Size = New System.Drawing.Size(28, 20)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Image = My.Resources.Resources.closemenu
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.CloseToolStripMenuItem.Text = "&Close"
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIPSource, Me.colSourcePort, Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.DGV.ContextMenuStrip = Me.CMSGrid
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(214, 51)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(525, 419)
        Me.DGV.TabIndex = 6
        '
        'colIPSource
        '
        Me.colIPSource.HeaderText = "IP Source"
        Me.colIPSource.Name = "colIPSource"
        '
        'colSourcePort
        '
        Me.colSourcePort.HeaderText = "Port"
        Me.colSourcePort.Name = "colSourcePort"
        Me.colSourcePort.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "IP Destination"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Port"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 50
        '
        'Column3
        '
        Me.Column3.HeaderText = "Proto"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 50
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column4.HeaderText = "Data"
        Me.Column4.Name = "Column4"
        '
        'CMSGrid
        '
        Me.CMSGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearGridToolStripMenuItem, Me.ExportToolStripMenuItem1})
        Me.CMSGrid.Name = "CMSGrid"
        Me.CMSGrid.Size = New System.Drawing.Size(127, 48)
        '
        'ClearGridToolStripMenuItem
        '
        Me.ClearGridToolStripMenuItem.Image = My.Resources.Resources.CLS_26
        Me.ClearGridToolStripMenuItem.Name = "ClearGridToolStripMenuItem"
        Me.ClearGridToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ClearGridToolStripMenuItem.Text = "Clear Grid"
        '
        'ExportToolStripMenuItem1
        '
        Me.ExportToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToTextFileToolStripMenuItem, Me.StreamToTextFileToolStripMenuItem})
        Me.ExportToolStripMenuItem1.Image = My.Resources.Resources.Export_25
        Me.ExportToolStripMenuItem1.Name = "ExportToolStripMenuItem1"
        Me.ExportToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.ExportToolStripMenuItem1.Text = "&Export"
        '
        'SaveToTextFileToolStripMenuItem
        '
        Me.SaveToTextFileToolStripMenuItem.Image = My.Resources.Resources.document_save_51
        Me.SaveToTextFileToolStripMenuItem.Name = "SaveToTextFileToolStripMenuItem"
        Me.SaveToTextFileToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.SaveToTextFileToolStripMenuItem.Text = "&Save to text file"
        '
        'StreamToTextFileToolStripMenuItem
        '
        Me.StreamToTextFileToolStripMenuItem.Image = My.Resources.Resources.Send_File_26
        Me.StreamToTextFileToolStripMenuItem.Name = "StreamToTextFileToolStripMenuItem"
        Me.StreamToTextFileToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.StreamToTextFileToolStripMenuItem.Text = "&Stream to text file"
        '
        'rtxtOutput
        '
        Me.rtxtOutput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOutput.ContextMenuStrip = Me.CMSrTxt
        Me.rtxtOutput.Dock = System.Windows.Forms.DockStyle.Left
        Me.rtxtOutput.EnableAutoDragDrop = True
        Me.rtxtOutput.Location = New System.Drawing.Point(0, 51)
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.Size = New System.Drawing.Size(214, 419)
        Me.rtxtOutput.TabIndex = 5
        Me.rtxtOutput.Text = ""
        Me.rtxtOutput.WordWrap = False
        '
        'CMSrTxt
        '
        Me.CMSrTxt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearTextToolStripMenuItem, Me.CopyToolStripMenuItem, Me.ExportToolStripMenuItem})
        Me.CMSrTxt.Name = "CMSrTxt"
        Me.CMSrTxt.Size = New System.Drawing.Size(126, 70)
        '
        'ClearTextToolStripMenuItem
        '
        Me.ClearTextToolStripMenuItem.Image = My.Resources.Resources.CLS_26
        Me.ClearTextToolStripMenuItem.Name = "ClearTextToolStripMenuItem"
        Me.ClearTextToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ClearTextToolStripMenuItem.Text = "Clear Text"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = My.Resources.Resources.Copy_25
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Image = My.Resources.Resources.Export_25
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ExportToolStripMenuItem.Text = "&Export"
        '
        'SplitterRtxtOut_DVG
        '
        Me.SplitterRtxtOut_DVG.Location = New System.Drawing.Point(214, 51)
        Me.SplitterRtxtOut_DVG.Name = "SplitterRtxtOut_DVG"
        Me.SplitterRtxtOut_DVG.Size = New System.Drawing.Size(10, 419)
        Me.SplitterRtxtOut_DVG.TabIndex = 21
        Me.SplitterRtxtOut_DVG.TabStop = False
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 24)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(739, 27)
        Me.PanelTop.TabIndex = 22
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.chkOnOff)
        Me.FlowLayoutPanel1.Controls.Add(Me.chkTextboxOnOff)
        Me.FlowLayoutPanel1.Controls.Add(Me.chkGridOnOff)
        Me.FlowLayoutPanel1.Controls.Add(Me.chkAutoScrollrtxt)
        Me.FlowLayoutPanel1.Controls.Add(Me.chkAutoScrollGrid)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbNetAdapters)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(739, 27)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'chkOnOff
        '
        Me.chkOnOff.AutoSize = True
        Me.chkOnOff.Location = New System.Drawing.Point(3, 3)
        Me.chkOnOff.Name = "chkOnOff"
        Me.chkOnOff.Size = New System.Drawing.Size(102, 17)
        Me.chkOnOff.TabIndex = 0
        Me.chkOnOff.Text = "Display Packets"
        Me.chkOnOff.UseVisualStyleBackColor = True
        '
        'chkTextboxOnOff
        '
        Me.chkTextboxOnOff.AutoSize = True
        Me.chkTextboxOnOff.Checked = True
        Me.chkTextboxOnOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTextboxOnOff.Location = New System.Drawing.Point(111, 3)
        Me.chkTextboxOnOff.Name = "chkTextboxOnOff"
        Me.chkTextboxOnOff.Size = New System.Drawing.Size(115, 17)
        Me.chkTextboxOnOff.TabIndex = 1
        Me.chkTextboxOnOff.Text = "Dispaly in Text box"
        Me.chkTextboxOnOff.UseVisualStyleBackColor = True
        '
        'chkGridOnOff
        '
        Me.chkGridOnOff.AutoSize = True
        Me.chkGridOnOff.Checked = True
        Me.chkGridOnOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGridOnOff.Location = New System.Drawing.Point(232, 3)
        Me.chkGridOnOff.Name = "chkGridOnOff"
        Me.chkGridOnOff.Size = New System.Drawing.Size(93, 17)
        Me.chkGridOnOff.TabIndex = 2
        Me.chkGridOnOff.Text = "Display in Grid"
        Me.chkGridOnOff.UseVisualStyleBackColor = True
        '
        'chkAutoScrollrtxt
        '
        Me.chkAutoScrollrtxt.AutoSize = True
        Me.chkAutoScrollrtxt.Checked = True
        Me.chkAutoScrollrtxt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoScrollrtxt.Location = New System.Drawing.Point(331, 3)
        Me.chkAutoScrollrtxt.Name = "chkAutoScrollrtxt"
        Me.chkAutoScrollrtxt.Size = New System.Drawing.Size(101, 17)
        Me.chkAutoScrollrtxt.TabIndex = 3
        Me.chkAutoScrollrtxt.Text = "Auto Scroll Text"
        Me.chkAutoScrollrtxt.UseVisualStyleBackColor = True
        '
        'chkAutoScrollGrid
        '
        Me.chkAutoScrollGrid.AutoSize = True
        Me.chkAutoScrollGrid.Checked = True
        Me.chkAutoScrollGrid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoScrollGrid.Location = New System.Drawing.Point(438, 3)
        Me.chkAutoScrollGrid.Name = "chkAutoScrollGrid"
        Me.chkAutoScrollGrid.Size = New System.Drawing.Size(99, 17)
        Me.chkAutoScrollGrid.TabIndex = 4
        Me.chkAutoScrollGrid.Text = "Auto Scroll Grid"
        Me.chkAutoScrollGrid.UseVisualStyleBackColor = True
        '
        'cmbNetAdapters
        '
        Me.cmbNetAdapters.BackColor = System.Drawing.Color.PaleGreen
        Me.cmbNetAdapters.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmbNetAdapters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNetAdapters.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbNetAdapters.FormattingEnabled = True
        Me.cmbNetAdapters.Location = New System.Drawing.Point(543, 3)
        Me.cmbNetAdapters.Name = "cmbNetAdapters"
        Me.cmbNetAdapters.Size = New System.Drawing.Size(193, 21)
        Me.cmbNetAdapters.TabIndex = 41
        Me.cmbNetAdapters.Visible = False
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.FlowLayoutPanelBottom)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Location = New System.Drawing.Point(0, 470)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(739, 24)
        Me.PanelBottom.TabIndex = 42
        '
        'FlowLayoutPanelBottom
        '
        Me.FlowLayoutPanelBottom.Controls.Add(Me.pbCls)
        Me.FlowLayoutPanelBottom.Controls.Add(Me.chkShowrTxt)
        Me.FlowLayoutPanelBottom.Controls.Add(Me.chkShowDGV)
        Me.FlowLayoutPanelBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelBottom.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanelBottom.Name = "FlowLayoutPanelBottom"
        Me.FlowLayoutPanelBottom.Size = New System.Drawing.Size(739, 24)
        Me.FlowLayoutPanelBottom.TabIndex = 0
        '
        'pbCls
        '
        Me.pbCls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbCls.Image = My.Resources.Resources.CLS_26
        Me.pbCls.Location = New System.Drawing.Point(3, 3)
        Me.pbCls.Name = "pbCls"
        Me.pbCls.Size = New System.Drawing.Size(27, 17)
        Me.pbCls.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbCls.TabIndex = 1
        Me.pbCls.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbCls, "Clear text output")
        '
        'chkShowrTxt
        '
        Me.chkShowrTxt.AutoSize = True
        Me.chkShowrTxt.Checked = True
        Me.chkShowrTxt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowrTxt.Location = New System.Drawing.Point(36, 3)
        Me.chkShowrTxt.Name = "chkShowrTxt"
        Me.chkShowrTxt.Size = New System.Drawing.Size(77, 17)
        Me.chkShowrTxt.TabIndex = 2
        Me.chkShowrTxt.Text = "Show Text"
        Me.chkShowrTxt.UseVisualStyleBackColor = True
        '
        'chkShowDGV
        '
        Me.chkShowDGV.AutoSize = True
        Me.chkShowDGV.Checked = True
        Me.chkShowDGV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowDGV.Location = New System.Drawing.Point(119, 3)
        Me.chkShowDGV.Name = "chkShowDGV"
        Me.chkShowDGV.Size = New System.Drawing.Size(75, 17)
        Me.chkShowDGV.TabIndex = 3
        Me.chkShowDGV.Text = "Show Grid"
        Me.chkShowDGV.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'SaveFileDialogRtxt
        '
        Me.SaveFileDialogRtxt.DefaultExt = "rtxt"
        '
        'NetworkPackets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(739, 516)
        Me.Controls.Add(Me.SplitterRtxtOut_DVG)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.rtxtOutput)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.MenuStripTop)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.StatusStripBottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "NetworkPackets"
        Me.Text = "Network Packets"
        Me.MenuStripTop.ResumeLayout(False)
        Me.MenuStripTop.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSGrid.ResumeLayout(False)
        Me.CMSrTxt.ResumeLayout(False)
        Me.PanelTop.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.PanelBottom.ResumeLayout(False)
        Me.FlowLayoutPanelBottom.ResumeLayout(False)
        Me.FlowLayoutPanelBottom.PerformLayout()
        CType(Me.pbCls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStripBottom As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStripTop As System.Windows.Forms.MenuStrip
    Friend WithEvents FiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents rtxtOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents SplitterRtxtOut_DVG As System.Windows.Forms.Splitter
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chkOnOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkTextboxOnOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkGridOnOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoScrollrtxt As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoScrollGrid As System.Windows.Forms.CheckBox
    Friend WithEvents cmbNetAdapters As System.Windows.Forms.ComboBox
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanelBottom As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pbCls As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkShowrTxt As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowDGV As System.Windows.Forms.CheckBox
    Friend WithEvents CMSrTxt As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClearTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClearGridToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialogRtxt As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveToTextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StreamToTextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colIPSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSourcePort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
