<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogMouseClick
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogMouseClick))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.PanelBotom = New System.Windows.Forms.Panel()
        Me.pbRun = New System.Windows.Forms.PictureBox()
        Me.pbInfo = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelMouseEnter = New System.Windows.Forms.Panel()
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.GBMain = New System.Windows.Forms.GroupBox()
        Me.radMiddle = New System.Windows.Forms.RadioButton()
        Me.radLeft = New System.Windows.Forms.RadioButton()
        Me.radRight = New System.Windows.Forms.RadioButton()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.pbPixelLocation = New System.Windows.Forms.PictureBox()
        Me.GBMiddle = New System.Windows.Forms.GroupBox()
        Me.chkDebug = New System.Windows.Forms.CheckBox()
        Me.chkLock = New System.Windows.Forms.CheckBox()
        Me.txtDelay = New System.Windows.Forms.TextBox()
        Me.lblDelay = New System.Windows.Forms.Label()
        Me.txtRunCount = New System.Windows.Forms.TextBox()
        Me.lblSavetovars = New System.Windows.Forms.Label()
        Me.TimerMouse = New System.Windows.Forms.Timer(Me.components)
        Me.TimerImage = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelBotom.SuspendLayout()
        CType(Me.pbRun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.PanelMouseEnter.SuspendLayout()
        Me.GBMain.SuspendLayout()
        CType(Me.pbPixelLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBMiddle.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'PanelBotom
        '
        Me.PanelBotom.Controls.Add(Me.pbRun)
        Me.PanelBotom.Controls.Add(Me.pbInfo)
        Me.PanelBotom.Controls.Add(Me.TableLayoutPanel2)
        Me.PanelBotom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotom.Location = New System.Drawing.Point(0, 229)
        Me.PanelBotom.Name = "PanelBotom"
        Me.PanelBotom.Size = New System.Drawing.Size(482, 30)
        Me.PanelBotom.TabIndex = 2
        '
        'pbRun
        '
        Me.pbRun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbRun.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbRun.Image = My.Resources.Resources.test_tube
        Me.pbRun.Location = New System.Drawing.Point(33, 0)
        Me.pbRun.Name = "pbRun"
        Me.pbRun.Size = New System.Drawing.Size(33, 30)
        Me.pbRun.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbRun.TabIndex = 3
        Me.pbRun.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbRun, "Run this now")
        '
        'pbInfo
        '
        Me.pbInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbInfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbInfo.Image = My.Resources.Resources.Info_24
        Me.pbInfo.Location = New System.Drawing.Point(0, 0)
        Me.pbInfo.Name = "pbInfo"
        Me.pbInfo.Size = New System.Drawing.Size(33, 30)
        Me.pbInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbInfo.TabIndex = 2
        Me.pbInfo.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(336, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(146, 30)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'PanelMouseEnter
        '
        Me.PanelMouseEnter.Controls.Add(Me.rtxtOutput)
        Me.PanelMouseEnter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMouseEnter.Location = New System.Drawing.Point(0, 150)
        Me.PanelMouseEnter.Name = "PanelMouseEnter"
        Me.PanelMouseEnter.Size = New System.Drawing.Size(482, 79)
        Me.PanelMouseEnter.TabIndex = 5
        '
        'rtxtOutput
        '
        Me.rtxtOutput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOutput.ForeColor = System.Drawing.Color.DarkGreen
        Me.rtxtOutput.Location = New System.Drawing.Point(6, 10)
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtxtOutput.Size = New System.Drawing.Size(471, 61)
        Me.rtxtOutput.TabIndex = 4
        Me.rtxtOutput.TabStop = False
        Me.rtxtOutput.Text = "Left click at 123 123 5 times with 10 ms delay and lock the mouse show debug outp" &
    "ut"
        '
        'GBMain
        '
        Me.GBMain.Controls.Add(Me.radMiddle)
        Me.GBMain.Controls.Add(Me.radLeft)
        Me.GBMain.Controls.Add(Me.radRight)
        Me.GBMain.Controls.Add(Me.txtY)
        Me.GBMain.Controls.Add(Me.txtX)
        Me.GBMain.Controls.Add(Me.lblY)
        Me.GBMain.Controls.Add(Me.lblX)
        Me.GBMain.Controls.Add(Me.pbPixelLocation)
        Me.GBMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBMain.Location = New System.Drawing.Point(0, 0)
        Me.GBMain.Name = "GBMain"
        Me.GBMain.Size = New System.Drawing.Size(482, 84)
        Me.GBMain.TabIndex = 6
        Me.GBMain.TabStop = False
        Me.GBMain.Text = "Click Location and Button"
        '
        'radMiddle
        '
        Me.radMiddle.AutoSize = True
        Me.radMiddle.Location = New System.Drawing.Point(158, 58)
        Me.radMiddle.Name = "radMiddle"
        Me.radMiddle.Size = New System.Drawing.Size(81, 17)
        Me.radMiddle.TabIndex = 14
        Me.radMiddle.Text = "Middle click"
        Me.radMiddle.UseVisualStyleBackColor = True
        '
        'radLeft
        '
        Me.radLeft.AutoSize = True
        Me.radLeft.Checked = True
        Me.radLeft.Location = New System.Drawing.Point(12, 58)
        Me.radLeft.Name = "radLeft"
        Me.radLeft.Size = New System.Drawing.Size(68, 17)
        Me.radLeft.TabIndex = 13
        Me.radLeft.TabStop = True
        Me.radLeft.Text = "Left click"
        Me.radLeft.UseVisualStyleBackColor = True
        '
        'radRight
        '
        Me.radRight.AutoSize = True
        Me.radRight.Location = New System.Drawing.Point(80, 58)
        Me.radRight.Name = "radRight"
        Me.radRight.Size = New System.Drawing.Size(75, 17)
        Me.radRight.TabIndex = 12
        Me.radRight.Text = "Right click"
        Me.radRight.UseVisualStyleBackColor = True
        '
        'txtY
        '
        Me.txtY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtY.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtY.Location = New System.Drawing.Point(121, 38)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(40, 13)
        Me.txtY.TabIndex = 11
        Me.txtY.Tag = ""
        Me.txtY.Text = "0"
        Me.txtY.WordWrap = False
        '
        'txtX
        '
        Me.txtX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtX.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtX.Location = New System.Drawing.Point(121, 19)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(40, 13)
        Me.txtX.TabIndex = 10
        Me.txtX.Text = "0"
        Me.txtX.WordWrap = False
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblY.Location = New System.Drawing.Point(63, 37)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(52, 13)
        Me.lblY.TabIndex = 9
        Me.lblY.Text = "Mouse Y:"
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblX.Location = New System.Drawing.Point(63, 19)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(52, 13)
        Me.lblX.TabIndex = 8
        Me.lblX.Text = "Mouse X:"
        '
        'pbPixelLocation
        '
        Me.pbPixelLocation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPixelLocation.Image = My.Resources.Resources.pixel_location_start
        Me.pbPixelLocation.Location = New System.Drawing.Point(6, 20)
        Me.pbPixelLocation.Name = "pbPixelLocation"
        Me.pbPixelLocation.Size = New System.Drawing.Size(51, 31)
        Me.pbPixelLocation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPixelLocation.TabIndex = 0
        Me.pbPixelLocation.TabStop = False
        '
        'GBMiddle
        '
        Me.GBMiddle.Controls.Add(Me.chkDebug)
        Me.GBMiddle.Controls.Add(Me.chkLock)
        Me.GBMiddle.Controls.Add(Me.txtDelay)
        Me.GBMiddle.Controls.Add(Me.lblDelay)
        Me.GBMiddle.Controls.Add(Me.txtRunCount)
        Me.GBMiddle.Controls.Add(Me.lblSavetovars)
        Me.GBMiddle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GBMiddle.Location = New System.Drawing.Point(0, 84)
        Me.GBMiddle.Name = "GBMiddle"
        Me.GBMiddle.Size = New System.Drawing.Size(482, 66)
        Me.GBMiddle.TabIndex = 7
        Me.GBMiddle.TabStop = False
        Me.GBMiddle.Text = "Click Options"
        '
        'chkDebug
        '
        Me.chkDebug.AutoSize = True
        Me.chkDebug.Location = New System.Drawing.Point(120, 43)
        Me.chkDebug.Name = "chkDebug"
        Me.chkDebug.Size = New System.Drawing.Size(119, 17)
        Me.chkDebug.TabIndex = 9
        Me.chkDebug.Text = "Show debug output"
        Me.chkDebug.UseVisualStyleBackColor = True
        '
        'chkLock
        '
        Me.chkLock.AutoSize = True
        Me.chkLock.Location = New System.Drawing.Point(12, 43)
        Me.chkLock.Name = "chkLock"
        Me.chkLock.Size = New System.Drawing.Size(102, 17)
        Me.chkLock.TabIndex = 8
        Me.chkLock.Text = "Lock the mouse"
        Me.chkLock.UseVisualStyleBackColor = True
        '
        'txtDelay
        '
        Me.txtDelay.Enabled = False
        Me.txtDelay.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtDelay.Location = New System.Drawing.Point(248, 17)
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Size = New System.Drawing.Size(45, 20)
        Me.txtDelay.TabIndex = 6
        '
        'lblDelay
        '
        Me.lblDelay.AutoSize = True
        Me.lblDelay.Location = New System.Drawing.Point(121, 20)
        Me.lblDelay.Name = "lblDelay"
        Me.lblDelay.Size = New System.Drawing.Size(121, 13)
        Me.lblDelay.TabIndex = 7
        Me.lblDelay.Text = "Delay between run (ms):"
        '
        'txtRunCount
        '
        Me.txtRunCount.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtRunCount.Location = New System.Drawing.Point(76, 17)
        Me.txtRunCount.Name = "txtRunCount"
        Me.txtRunCount.Size = New System.Drawing.Size(39, 20)
        Me.txtRunCount.TabIndex = 4
        Me.txtRunCount.Text = "1"
        '
        'lblSavetovars
        '
        Me.lblSavetovars.AutoSize = True
        Me.lblSavetovars.Location = New System.Drawing.Point(10, 20)
        Me.lblSavetovars.Name = "lblSavetovars"
        Me.lblSavetovars.Size = New System.Drawing.Size(60, 13)
        Me.lblSavetovars.TabIndex = 5
        Me.lblSavetovars.Text = "Run count:"
        '
        'TimerMouse
        '
        Me.TimerMouse.Interval = 50
        '
        'TimerImage
        '
        Me.TimerImage.Interval = 500
        '
        'DialogMouseClick
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(482, 259)
        Me.Controls.Add(Me.GBMiddle)
        Me.Controls.Add(Me.GBMain)
        Me.Controls.Add(Me.PanelMouseEnter)
        Me.Controls.Add(Me.PanelBotom)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogMouseClick"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mouse Click - Configure"
        Me.PanelBotom.ResumeLayout(False)
        CType(Me.pbRun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.PanelMouseEnter.ResumeLayout(False)
        Me.GBMain.ResumeLayout(False)
        Me.GBMain.PerformLayout()
        CType(Me.pbPixelLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBMiddle.ResumeLayout(False)
        Me.GBMiddle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents PanelBotom As System.Windows.Forms.Panel
    Friend WithEvents pbInfo As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelMouseEnter As Panel
    Friend WithEvents rtxtOutput As RichTextBox
    Friend WithEvents GBMain As GroupBox
    Friend WithEvents txtY As TextBox
    Friend WithEvents txtX As TextBox
    Friend WithEvents lblY As Label
    Friend WithEvents lblX As Label
    Friend WithEvents pbPixelLocation As PictureBox
    Friend WithEvents GBMiddle As GroupBox
    Friend WithEvents txtDelay As TextBox
    Friend WithEvents lblDelay As Label
    Friend WithEvents txtRunCount As TextBox
    Friend WithEvents lblSavetovars As Label
    Friend WithEvents radMiddle As RadioButton
    Friend WithEvents radLeft As RadioButton
    Friend WithEvents radRight As RadioButton
    Friend WithEvents chkDebug As CheckBox
    Friend WithEvents chkLock As CheckBox
    Friend WithEvents TimerMouse As Timer
    Friend WithEvents TimerImage As Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pbRun As PictureBox
End Class
