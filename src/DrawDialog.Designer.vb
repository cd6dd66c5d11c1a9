<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrawDialog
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
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.radText = New System.Windows.Forms.RadioButton()
        Me.radCircle = New System.Windows.Forms.RadioButton()
        Me.radLine = New System.Windows.Forms.RadioButton()
        Me.radLines = New System.Windows.Forms.RadioButton()
        Me.radPicture = New System.Windows.Forms.RadioButton()
        Me.radRectangle = New System.Windows.Forms.RadioButton()
        Me.gbLocation = New System.Windows.Forms.GroupBox()
        Me.picLocation = New System.Windows.Forms.PictureBox()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.gbFont = New System.Windows.Forms.GroupBox()
        Me.picFontColor = New System.Windows.Forms.PictureBox()
        Me.txtFont = New System.Windows.Forms.TextBox()
        Me.gbTime = New System.Windows.Forms.GroupBox()
        Me.txtRefresh = New System.Windows.Forms.TextBox()
        Me.txtDisplay = New System.Windows.Forms.TextBox()
        Me.lblRefresh = New System.Windows.Forms.Label()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.gbWait = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.radWaitYes = New System.Windows.Forms.RadioButton()
        Me.radWaitNo = New System.Windows.Forms.RadioButton()
        Me.gbFill = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.radFillYes = New System.Windows.Forms.RadioButton()
        Me.radFillNo = New System.Windows.Forms.RadioButton()
        Me.gbString = New System.Windows.Forms.GroupBox()
        Me.flpMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.gbColor = New System.Windows.Forms.GroupBox()
        Me.cmbThickness = New System.Windows.Forms.ComboBox()
        Me.lblThickness = New System.Windows.Forms.Label()
        Me.pbColor = New System.Windows.Forms.PictureBox()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.gbPicture = New System.Windows.Forms.GroupBox()
        Me.picPic = New System.Windows.Forms.PictureBox()
        Me.txtPicture = New System.Windows.Forms.TextBox()
        Me.gbBuild = New System.Windows.Forms.GroupBox()
        Me.FDDraw = New System.Windows.Forms.FontDialog()
        Me.CDColor = New System.Windows.Forms.ColorDialog()
        Me.TimerOutput = New System.Windows.Forms.Timer(Me.components)
        Me.ofdPicture = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStripTop = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonTest = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtoncls = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonCancel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonAdd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.HowToUseThisFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DRAWActionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rtxtString = New System.Windows.Forms.TextBox()
        Me.ContextMenuStripOutput = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelBottom.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbType.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.gbLocation.SuspendLayout()
        CType(Me.picLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFont.SuspendLayout()
        CType(Me.picFontColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTime.SuspendLayout()
        Me.gbWait.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.gbFill.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.gbString.SuspendLayout()
        Me.flpMain.SuspendLayout()
        Me.gbColor.SuspendLayout()
        CType(Me.pbColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPicture.SuspendLayout()
        CType(Me.picPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbBuild.SuspendLayout()
        Me.ToolStripTop.SuspendLayout()
        Me.ContextMenuStripOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.GroupBox3)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Location = New System.Drawing.Point(0, 429)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(427, 79)
        Me.PanelBottom.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rtxtOutput)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(427, 79)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Output"
        '
        'rtxtOutput
        '
        Me.rtxtOutput.ContextMenuStrip = Me.ContextMenuStripOutput
        Me.rtxtOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOutput.ForeColor = System.Drawing.Color.DarkGreen
        Me.rtxtOutput.Location = New System.Drawing.Point(3, 16)
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.Size = New System.Drawing.Size(421, 60)
        Me.rtxtOutput.TabIndex = 0
        Me.rtxtOutput.Text = ""
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.FlowLayoutPanel1)
        Me.gbType.Location = New System.Drawing.Point(3, 3)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(412, 47)
        Me.gbType.TabIndex = 4
        Me.gbType.TabStop = False
        Me.gbType.Text = "Type"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.radText)
        Me.FlowLayoutPanel1.Controls.Add(Me.radCircle)
        Me.FlowLayoutPanel1.Controls.Add(Me.radLine)
        Me.FlowLayoutPanel1.Controls.Add(Me.radLines)
        Me.FlowLayoutPanel1.Controls.Add(Me.radPicture)
        Me.FlowLayoutPanel1.Controls.Add(Me.radRectangle)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(406, 28)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'radText
        '
        Me.radText.AutoSize = True
        Me.radText.Checked = True
        Me.radText.Location = New System.Drawing.Point(3, 3)
        Me.radText.Name = "radText"
        Me.radText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radText.Size = New System.Drawing.Size(50, 17)
        Me.radText.TabIndex = 4
        Me.radText.TabStop = True
        Me.radText.Text = "Text"
        Me.radText.UseVisualStyleBackColor = True
        '
        'radCircle
        '
        Me.radCircle.AutoSize = True
        Me.radCircle.Location = New System.Drawing.Point(59, 3)
        Me.radCircle.Name = "radCircle"
        Me.radCircle.Size = New System.Drawing.Size(57, 17)
        Me.radCircle.TabIndex = 0
        Me.radCircle.Text = "Circle"
        Me.radCircle.UseVisualStyleBackColor = True
        '
        'radLine
        '
        Me.radLine.AutoSize = True
        Me.radLine.Location = New System.Drawing.Point(122, 3)
        Me.radLine.Name = "radLine"
        Me.radLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radLine.Size = New System.Drawing.Size(49, 17)
        Me.radLine.TabIndex = 1
        Me.radLine.Text = "Line"
        Me.radLine.UseVisualStyleBackColor = True
        '
        'radLines
        '
        Me.radLines.AutoSize = True
        Me.radLines.Location = New System.Drawing.Point(177, 3)
        Me.radLines.Name = "radLines"
        Me.radLines.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radLines.Size = New System.Drawing.Size(55, 17)
        Me.radLines.TabIndex = 2
        Me.radLines.Text = "Lines"
        Me.radLines.UseVisualStyleBackColor = True
        '
        'radPicture
        '
        Me.radPicture.AutoSize = True
        Me.radPicture.Location = New System.Drawing.Point(238, 3)
        Me.radPicture.Name = "radPicture"
        Me.radPicture.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radPicture.Size = New System.Drawing.Size(65, 17)
        Me.radPicture.TabIndex = 3
        Me.radPicture.Text = "Picture"
        Me.radPicture.UseVisualStyleBackColor = True
        '
        'radRectangle
        '
        Me.radRectangle.AutoSize = True
        Me.radRectangle.Location = New System.Drawing.Point(309, 3)
        Me.radRectangle.Name = "radRectangle"
        Me.radRectangle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radRectangle.Size = New System.Drawing.Size(83, 17)
        Me.radRectangle.TabIndex = 5
        Me.radRectangle.Text = "Rectangle"
        Me.radRectangle.UseVisualStyleBackColor = True
        '
        'gbLocation
        '
        Me.gbLocation.Controls.Add(Me.picLocation)
        Me.gbLocation.Controls.Add(Me.txtLocation)
        Me.gbLocation.Location = New System.Drawing.Point(3, 56)
        Me.gbLocation.Name = "gbLocation"
        Me.gbLocation.Size = New System.Drawing.Size(412, 41)
        Me.gbLocation.TabIndex = 5
        Me.gbLocation.TabStop = False
        Me.gbLocation.Text = "Location"
        '
        'picLocation
        '
        Me.picLocation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLocation.Image = My.Resources.Resources.line48
        Me.picLocation.Location = New System.Drawing.Point(6, 12)
        Me.picLocation.Name = "picLocation"
        Me.picLocation.Size = New System.Drawing.Size(20, 23)
        Me.picLocation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLocation.TabIndex = 39
        Me.picLocation.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picLocation, "Set the location values")
        '
        'txtLocation
        '
        Me.txtLocation.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtLocation.Location = New System.Drawing.Point(32, 15)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(377, 20)
        Me.txtLocation.TabIndex = 3
        Me.txtLocation.Text = "0 100 200 300"
        '
        'gbFont
        '
        Me.gbFont.Controls.Add(Me.picFontColor)
        Me.gbFont.Controls.Add(Me.txtFont)
        Me.gbFont.Location = New System.Drawing.Point(3, 103)
        Me.gbFont.Name = "gbFont"
        Me.gbFont.Size = New System.Drawing.Size(412, 44)
        Me.gbFont.TabIndex = 6
        Me.gbFont.TabStop = False
        Me.gbFont.Text = "Font"
        '
        'picFontColor
        '
        Me.picFontColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFontColor.Image = My.Resources.Resources.textcolor
        Me.picFontColor.Location = New System.Drawing.Point(6, 15)
        Me.picFontColor.Name = "picFontColor"
        Me.picFontColor.Size = New System.Drawing.Size(20, 23)
        Me.picFontColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFontColor.TabIndex = 38
        Me.picFontColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picFontColor, "Set the font values")
        '
        'txtFont
        '
        Me.txtFont.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtFont.Location = New System.Drawing.Point(32, 16)
        Me.txtFont.Name = "txtFont"
        Me.txtFont.Size = New System.Drawing.Size(377, 20)
        Me.txtFont.TabIndex = 0
        Me.txtFont.Text = "Arial, 20, Regular"
        '
        'gbTime
        '
        Me.gbTime.Controls.Add(Me.txtRefresh)
        Me.gbTime.Controls.Add(Me.txtDisplay)
        Me.gbTime.Controls.Add(Me.lblRefresh)
        Me.gbTime.Controls.Add(Me.lblDisplay)
        Me.gbTime.Location = New System.Drawing.Point(421, 3)
        Me.gbTime.Name = "gbTime"
        Me.gbTime.Size = New System.Drawing.Size(412, 41)
        Me.gbTime.TabIndex = 7
        Me.gbTime.TabStop = False
        Me.gbTime.Text = "Time"
        '
        'txtRefresh
        '
        Me.txtRefresh.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtRefresh.Location = New System.Drawing.Point(237, 15)
        Me.txtRefresh.Name = "txtRefresh"
        Me.txtRefresh.Size = New System.Drawing.Size(43, 20)
        Me.txtRefresh.TabIndex = 3
        Me.txtRefresh.Text = "50"
        Me.ToolTip1.SetToolTip(Me.txtRefresh, "Refresh - Refresh the drawing every X ms")
        '
        'txtDisplay
        '
        Me.txtDisplay.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtDisplay.Location = New System.Drawing.Point(92, 15)
        Me.txtDisplay.Name = "txtDisplay"
        Me.txtDisplay.Size = New System.Drawing.Size(49, 20)
        Me.txtDisplay.TabIndex = 2
        Me.txtDisplay.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtDisplay, "Display - Keep the drawing refreshed for X seconds")
        '
        'lblRefresh
        '
        Me.lblRefresh.AutoSize = True
        Me.lblRefresh.Location = New System.Drawing.Point(151, 19)
        Me.lblRefresh.Name = "lblRefresh"
        Me.lblRefresh.Size = New System.Drawing.Size(82, 13)
        Me.lblRefresh.TabIndex = 1
        Me.lblRefresh.Text = "Refresh (ms):"
        Me.ToolTip1.SetToolTip(Me.lblRefresh, "Refresh - Refresh the drawing every X ms")
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoSize = True
        Me.lblDisplay.Location = New System.Drawing.Point(6, 19)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(84, 13)
        Me.lblDisplay.TabIndex = 0
        Me.lblDisplay.Text = "Display (sec):"
        Me.ToolTip1.SetToolTip(Me.lblDisplay, "Display - Keep the drawing refreshed for X seconds")
        '
        'gbWait
        '
        Me.gbWait.Controls.Add(Me.FlowLayoutPanel2)
        Me.gbWait.Location = New System.Drawing.Point(421, 50)
        Me.gbWait.Name = "gbWait"
        Me.gbWait.Size = New System.Drawing.Size(412, 41)
        Me.gbWait.TabIndex = 8
        Me.gbWait.TabStop = False
        Me.gbWait.Text = "Wait"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.radWaitYes)
        Me.FlowLayoutPanel2.Controls.Add(Me.radWaitNo)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(406, 22)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'radWaitYes
        '
        Me.radWaitYes.AutoSize = True
        Me.radWaitYes.Checked = True
        Me.radWaitYes.Location = New System.Drawing.Point(3, 3)
        Me.radWaitYes.Name = "radWaitYes"
        Me.radWaitYes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radWaitYes.Size = New System.Drawing.Size(49, 17)
        Me.radWaitYes.TabIndex = 6
        Me.radWaitYes.TabStop = True
        Me.radWaitYes.Text = "YES"
        Me.ToolTip1.SetToolTip(Me.radWaitYes, "Wait - Wait for the display time before continuing ")
        Me.radWaitYes.UseVisualStyleBackColor = True
        '
        'radWaitNo
        '
        Me.radWaitNo.AutoSize = True
        Me.radWaitNo.Location = New System.Drawing.Point(58, 3)
        Me.radWaitNo.Name = "radWaitNo"
        Me.radWaitNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radWaitNo.Size = New System.Drawing.Size(43, 17)
        Me.radWaitNo.TabIndex = 5
        Me.radWaitNo.Text = "NO"
        Me.ToolTip1.SetToolTip(Me.radWaitNo, "Wait - Wait for the display time before continuing ")
        Me.radWaitNo.UseVisualStyleBackColor = True
        '
        'gbFill
        '
        Me.gbFill.Controls.Add(Me.FlowLayoutPanel3)
        Me.gbFill.Location = New System.Drawing.Point(3, 203)
        Me.gbFill.Name = "gbFill"
        Me.gbFill.Size = New System.Drawing.Size(412, 46)
        Me.gbFill.TabIndex = 9
        Me.gbFill.TabStop = False
        Me.gbFill.Text = "Fill"
        Me.gbFill.Visible = False
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.radFillYes)
        Me.FlowLayoutPanel3.Controls.Add(Me.radFillNo)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(406, 27)
        Me.FlowLayoutPanel3.TabIndex = 0
        '
        'radFillYes
        '
        Me.radFillYes.AutoSize = True
        Me.radFillYes.Location = New System.Drawing.Point(3, 3)
        Me.radFillYes.Name = "radFillYes"
        Me.radFillYes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radFillYes.Size = New System.Drawing.Size(49, 17)
        Me.radFillYes.TabIndex = 6
        Me.radFillYes.Text = "YES"
        Me.ToolTip1.SetToolTip(Me.radFillYes, "Fill - Fill the rectangle or circle with the color")
        Me.radFillYes.UseVisualStyleBackColor = True
        '
        'radFillNo
        '
        Me.radFillNo.AutoSize = True
        Me.radFillNo.Checked = True
        Me.radFillNo.Location = New System.Drawing.Point(58, 3)
        Me.radFillNo.Name = "radFillNo"
        Me.radFillNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radFillNo.Size = New System.Drawing.Size(43, 17)
        Me.radFillNo.TabIndex = 5
        Me.radFillNo.TabStop = True
        Me.radFillNo.Text = "NO"
        Me.ToolTip1.SetToolTip(Me.radFillNo, "Fill - Fill the rectangle or circle with the color")
        Me.radFillNo.UseVisualStyleBackColor = True
        '
        'gbString
        '
        Me.gbString.Controls.Add(Me.rtxtString)
        Me.gbString.Location = New System.Drawing.Point(3, 305)
        Me.gbString.Name = "gbString"
        Me.gbString.Size = New System.Drawing.Size(412, 41)
        Me.gbString.TabIndex = 7
        Me.gbString.TabStop = False
        Me.gbString.Text = "String"
        '
        'flpMain
        '
        Me.flpMain.AutoScroll = True
        Me.flpMain.Controls.Add(Me.gbType)
        Me.flpMain.Controls.Add(Me.gbLocation)
        Me.flpMain.Controls.Add(Me.gbFont)
        Me.flpMain.Controls.Add(Me.gbColor)
        Me.flpMain.Controls.Add(Me.gbFill)
        Me.flpMain.Controls.Add(Me.gbPicture)
        Me.flpMain.Controls.Add(Me.gbString)
        Me.flpMain.Controls.Add(Me.gbTime)
        Me.flpMain.Controls.Add(Me.gbWait)
        Me.flpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpMain.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpMain.Location = New System.Drawing.Point(3, 16)
        Me.flpMain.Name = "flpMain"
        Me.flpMain.Size = New System.Drawing.Size(421, 371)
        Me.flpMain.TabIndex = 10
        '
        'gbColor
        '
        Me.gbColor.Controls.Add(Me.cmbThickness)
        Me.gbColor.Controls.Add(Me.lblThickness)
        Me.gbColor.Controls.Add(Me.pbColor)
        Me.gbColor.Controls.Add(Me.txtColor)
        Me.gbColor.Location = New System.Drawing.Point(3, 153)
        Me.gbColor.Name = "gbColor"
        Me.gbColor.Size = New System.Drawing.Size(412, 44)
        Me.gbColor.TabIndex = 39
        Me.gbColor.TabStop = False
        Me.gbColor.Text = "Color"
        '
        'cmbThickness
        '
        Me.cmbThickness.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbThickness.FormattingEnabled = True
        Me.cmbThickness.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbThickness.Location = New System.Drawing.Point(283, 15)
        Me.cmbThickness.Name = "cmbThickness"
        Me.cmbThickness.Size = New System.Drawing.Size(54, 21)
        Me.cmbThickness.TabIndex = 40
        Me.cmbThickness.Text = "1"
        '
        'lblThickness
        '
        Me.lblThickness.AutoSize = True
        Me.lblThickness.Location = New System.Drawing.Point(207, 19)
        Me.lblThickness.Name = "lblThickness"
        Me.lblThickness.Size = New System.Drawing.Size(69, 13)
        Me.lblThickness.TabIndex = 39
        Me.lblThickness.Text = "Thickness:"
        Me.ToolTip1.SetToolTip(Me.lblThickness, "Thickness - 1 (thin) / 10 (thick)")
        '
        'pbColor
        '
        Me.pbColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbColor.Image = My.Resources.Resources.color
        Me.pbColor.Location = New System.Drawing.Point(6, 15)
        Me.pbColor.Name = "pbColor"
        Me.pbColor.Size = New System.Drawing.Size(20, 23)
        Me.pbColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbColor.TabIndex = 38
        Me.pbColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbColor, "Set the color value")
        '
        'txtColor
        '
        Me.txtColor.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtColor.Location = New System.Drawing.Point(32, 16)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(170, 20)
        Me.txtColor.TabIndex = 0
        Me.txtColor.Text = "Black"
        '
        'gbPicture
        '
        Me.gbPicture.Controls.Add(Me.picPic)
        Me.gbPicture.Controls.Add(Me.txtPicture)
        Me.gbPicture.Location = New System.Drawing.Point(3, 255)
        Me.gbPicture.Name = "gbPicture"
        Me.gbPicture.Size = New System.Drawing.Size(412, 44)
        Me.gbPicture.TabIndex = 39
        Me.gbPicture.TabStop = False
        Me.gbPicture.Text = "Picture File"
        Me.gbPicture.Visible = False
        '
        'picPic
        '
        Me.picPic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPic.Image = My.Resources.Resources.addPicture
        Me.picPic.Location = New System.Drawing.Point(6, 15)
        Me.picPic.Name = "picPic"
        Me.picPic.Size = New System.Drawing.Size(20, 23)
        Me.picPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPic.TabIndex = 38
        Me.picPic.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPic, "Set the picture value")
        '
        'txtPicture
        '
        Me.txtPicture.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtPicture.Location = New System.Drawing.Point(32, 16)
        Me.txtPicture.Name = "txtPicture"
        Me.txtPicture.Size = New System.Drawing.Size(377, 20)
        Me.txtPicture.TabIndex = 0
        Me.txtPicture.Text = "D:\Path\to\file.jpg"
        '
        'gbBuild
        '
        Me.gbBuild.Controls.Add(Me.flpMain)
        Me.gbBuild.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBuild.Location = New System.Drawing.Point(0, 39)
        Me.gbBuild.Name = "gbBuild"
        Me.gbBuild.Size = New System.Drawing.Size(427, 390)
        Me.gbBuild.TabIndex = 14
        Me.gbBuild.TabStop = False
        Me.gbBuild.Text = "DRAW - Create"
        '
        'FDDraw
        '
        Me.FDDraw.ShowColor = True
        '
        'CDColor
        '
        Me.CDColor.AllowFullOpen = False
        Me.CDColor.SolidColorOnly = True
        '
        'TimerOutput
        '
        Me.TimerOutput.Enabled = True
        '
        'ofdPicture
        '
        Me.ofdPicture.Title = "Select a picture"
        '
        'ToolStripTop
        '
        Me.ToolStripTop.BackColor = System.Drawing.Color.White
        Me.ToolStripTop.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTop.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTest, Me.ToolStripButtoncls, Me.ToolStripButtonCancel, Me.ToolStripButtonAdd, Me.ToolStripDropDownButton1})
        Me.ToolStripTop.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTop.Name = "ToolStripTop"
        Me.ToolStripTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTop.Size = New System.Drawing.Size(427, 39)
        Me.ToolStripTop.TabIndex = 16
        Me.ToolStripTop.Text = "ToolStrip1"
        '
        'ToolStripButtonTest
        '
        Me.ToolStripButtonTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTest.Image = My.Resources.Resources.test
        Me.ToolStripButtonTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTest.Name = "ToolStripButtonTest"
        Me.ToolStripButtonTest.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonTest.Text = "ToolStripButton1"
        Me.ToolStripButtonTest.ToolTipText = "Test the DRAW"
        '
        'ToolStripButtoncls
        '
        Me.ToolStripButtoncls.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtoncls.Image = My.Resources.Resources.cls
        Me.ToolStripButtoncls.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtoncls.Name = "ToolStripButtoncls"
        Me.ToolStripButtoncls.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtoncls.ToolTipText = "Clear all"
        '
        'ToolStripButtonCancel
        '
        Me.ToolStripButtonCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCancel.Image = My.Resources.Resources.cancel
        Me.ToolStripButtonCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCancel.Name = "ToolStripButtonCancel"
        Me.ToolStripButtonCancel.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonCancel.Text = "ToolStripButton1"
        Me.ToolStripButtonCancel.ToolTipText = "Cancel and close"
        '
        'ToolStripButtonAdd
        '
        Me.ToolStripButtonAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAdd.Image = My.Resources.Resources.add
        Me.ToolStripButtonAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAdd.Name = "ToolStripButtonAdd"
        Me.ToolStripButtonAdd.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonAdd.Text = "ToolStripButton1"
        Me.ToolStripButtonAdd.ToolTipText = "Add "
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HowToUseThisFormToolStripMenuItem, Me.DRAWActionToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.help48
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(45, 36)
        Me.ToolStripDropDownButton1.ToolTipText = "Help and info"
        '
        'HowToUseThisFormToolStripMenuItem
        '
        Me.HowToUseThisFormToolStripMenuItem.Image = My.Resources.Resources.info48
        Me.HowToUseThisFormToolStripMenuItem.Name = "HowToUseThisFormToolStripMenuItem"
        Me.HowToUseThisFormToolStripMenuItem.Size = New System.Drawing.Size(201, 38)
        Me.HowToUseThisFormToolStripMenuItem.Text = "How to use this form"
        '
        'DRAWActionToolStripMenuItem
        '
        Me.DRAWActionToolStripMenuItem.Image = My.Resources.Resources.Earth_Element_26
        Me.DRAWActionToolStripMenuItem.Name = "DRAWActionToolStripMenuItem"
        Me.DRAWActionToolStripMenuItem.Size = New System.Drawing.Size(201, 38)
        Me.DRAWActionToolStripMenuItem.Text = "DRAW Action"
        '
        'rtxtString
        '
        Me.rtxtString.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtString.ForeColor = System.Drawing.Color.DarkGreen
        Me.rtxtString.Location = New System.Drawing.Point(3, 16)
        Me.rtxtString.Name = "rtxtString"
        Me.rtxtString.Size = New System.Drawing.Size(406, 20)
        Me.rtxtString.TabIndex = 1
        Me.rtxtString.Text = "Text to display"
        '
        'ContextMenuStripOutput
        '
        Me.ContextMenuStripOutput.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.TestToolStripMenuItem, Me.ClearToolStripMenuItem, Me.AddToolStripMenuItem})
        Me.ContextMenuStripOutput.Name = "ContextMenuStripOutput"
        Me.ContextMenuStripOutput.Size = New System.Drawing.Size(153, 114)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = My.Resources.Resources.Copy_25
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Image = My.Resources.Resources.Plus25
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AddToolStripMenuItem.Text = "Add"
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.Image = My.Resources.Resources.test
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        Me.TestToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TestToolStripMenuItem.Text = "Test"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Image = My.Resources.Resources.Clear25
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClearToolStripMenuItem.Text = "Clear"
        '
        'DrawDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(427, 508)
        Me.Controls.Add(Me.gbBuild)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.ToolStripTop)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.Name = "DrawDialog"
        Me.Text = "Add Action - DRAW"
        Me.PanelBottom.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.gbType.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.gbLocation.ResumeLayout(False)
        Me.gbLocation.PerformLayout()
        CType(Me.picLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFont.ResumeLayout(False)
        Me.gbFont.PerformLayout()
        CType(Me.picFontColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTime.ResumeLayout(False)
        Me.gbTime.PerformLayout()
        Me.gbWait.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.gbFill.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.gbString.ResumeLayout(False)
        Me.gbString.PerformLayout()
        Me.flpMain.ResumeLayout(False)
        Me.gbColor.ResumeLayout(False)
        Me.gbColor.PerformLayout()
        CType(Me.pbColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPicture.ResumeLayout(False)
        Me.gbPicture.PerformLayout()
        CType(Me.picPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBuild.ResumeLayout(False)
        Me.ToolStripTop.ResumeLayout(False)
        Me.ToolStripTop.PerformLayout()
        Me.ContextMenuStripOutput.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    Friend WithEvents radRectangle As System.Windows.Forms.RadioButton
    Friend WithEvents radText As System.Windows.Forms.RadioButton
    Friend WithEvents radPicture As System.Windows.Forms.RadioButton
    Friend WithEvents radLines As System.Windows.Forms.RadioButton
    Friend WithEvents radLine As System.Windows.Forms.RadioButton
    Friend WithEvents radCircle As System.Windows.Forms.RadioButton
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents gbLocation As System.Windows.Forms.GroupBox
    Friend WithEvents rtxtOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents gbFont As System.Windows.Forms.GroupBox
    Friend WithEvents gbTime As System.Windows.Forms.GroupBox
    Friend WithEvents gbWait As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents radWaitYes As System.Windows.Forms.RadioButton
    Friend WithEvents radWaitNo As System.Windows.Forms.RadioButton
    Friend WithEvents gbFill As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents radFillYes As System.Windows.Forms.RadioButton
    Friend WithEvents radFillNo As System.Windows.Forms.RadioButton
    Friend WithEvents gbString As System.Windows.Forms.GroupBox
    Friend WithEvents flpMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents gbBuild As System.Windows.Forms.GroupBox
    Friend WithEvents txtFont As System.Windows.Forms.TextBox
    Friend WithEvents picFontColor As System.Windows.Forms.PictureBox
    Friend WithEvents FDDraw As System.Windows.Forms.FontDialog
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtRefresh As System.Windows.Forms.TextBox
    Friend WithEvents txtDisplay As System.Windows.Forms.TextBox
    Friend WithEvents lblRefresh As System.Windows.Forms.Label
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents gbColor As System.Windows.Forms.GroupBox
    Friend WithEvents pbColor As System.Windows.Forms.PictureBox
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents lblThickness As System.Windows.Forms.Label
    Friend WithEvents CDColor As System.Windows.Forms.ColorDialog
    Friend WithEvents cmbThickness As System.Windows.Forms.ComboBox
    Friend WithEvents gbPicture As System.Windows.Forms.GroupBox
    Friend WithEvents picPic As System.Windows.Forms.PictureBox
    Friend WithEvents txtPicture As System.Windows.Forms.TextBox
    Friend WithEvents TimerOutput As System.Windows.Forms.Timer
    Friend WithEvents ofdPicture As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripTop As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtoncls As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents HowToUseThisFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DRAWActionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picLocation As System.Windows.Forms.PictureBox
    Friend WithEvents rtxtString As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStripOutput As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
