<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogPixelCapture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogPixelCapture))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.PanelBotom = New System.Windows.Forms.Panel()
        Me.pbInfo = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pbPixelLocation = New System.Windows.Forms.PictureBox()
        Me.pbColor = New System.Windows.Forms.PictureBox()
        Me.GBMain = New System.Windows.Forms.GroupBox()
        Me.lblPixelColor = New System.Windows.Forms.Label()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.GBMiddle = New System.Windows.Forms.GroupBox()
        Me.txtVariable = New System.Windows.Forms.TextBox()
        Me.lblSavetovars = New System.Windows.Forms.Label()
        Me.PanelMouseEnter = New System.Windows.Forms.Panel()
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.TimerMouse = New System.Windows.Forms.Timer(Me.components)
        Me.TimerImage = New System.Windows.Forms.Timer(Me.components)
        Me.picHowTo = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelBotom.SuspendLayout()
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPixelLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBMain.SuspendLayout()
        Me.GBMiddle.SuspendLayout()
        Me.PanelMouseEnter.SuspendLayout()
        CType(Me.picHowTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(120, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 30)
        Me.TableLayoutPanel1.TabIndex = 0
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
        Me.PanelBotom.Controls.Add(Me.pbInfo)
        Me.PanelBotom.Controls.Add(Me.TableLayoutPanel1)
        Me.PanelBotom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotom.Location = New System.Drawing.Point(0, 163)
        Me.PanelBotom.Name = "PanelBotom"
        Me.PanelBotom.Size = New System.Drawing.Size(266, 30)
        Me.PanelBotom.TabIndex = 1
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
        Me.ToolTip1.SetToolTip(Me.pbInfo, "Help page")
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
        Me.ToolTip1.SetToolTip(Me.pbPixelLocation, "Select location")
        '
        'pbColor
        '
        Me.pbColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbColor.Location = New System.Drawing.Point(158, 54)
        Me.pbColor.Name = "pbColor"
        Me.pbColor.Size = New System.Drawing.Size(19, 20)
        Me.pbColor.TabIndex = 12
        Me.pbColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbColor, "Select location")
        '
        'GBMain
        '
        Me.GBMain.Controls.Add(Me.picHowTo)
        Me.GBMain.Controls.Add(Me.lblPixelColor)
        Me.GBMain.Controls.Add(Me.pbColor)
        Me.GBMain.Controls.Add(Me.txtY)
        Me.GBMain.Controls.Add(Me.txtX)
        Me.GBMain.Controls.Add(Me.lblY)
        Me.GBMain.Controls.Add(Me.lblX)
        Me.GBMain.Controls.Add(Me.pbPixelLocation)
        Me.GBMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBMain.Location = New System.Drawing.Point(0, 0)
        Me.GBMain.Name = "GBMain"
        Me.GBMain.Size = New System.Drawing.Size(266, 80)
        Me.GBMain.TabIndex = 2
        Me.GBMain.TabStop = False
        Me.GBMain.Text = "Pixel Location"
        '
        'lblPixelColor
        '
        Me.lblPixelColor.AutoSize = True
        Me.lblPixelColor.Location = New System.Drawing.Point(5, 57)
        Me.lblPixelColor.Name = "lblPixelColor"
        Me.lblPixelColor.Size = New System.Drawing.Size(147, 13)
        Me.lblPixelColor.TabIndex = 13
        Me.lblPixelColor.Text = "Color [R=255, G=255, B=255]"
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
        'GBMiddle
        '
        Me.GBMiddle.Controls.Add(Me.txtVariable)
        Me.GBMiddle.Controls.Add(Me.lblSavetovars)
        Me.GBMiddle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GBMiddle.Location = New System.Drawing.Point(0, 80)
        Me.GBMiddle.Name = "GBMiddle"
        Me.GBMiddle.Size = New System.Drawing.Size(266, 48)
        Me.GBMiddle.TabIndex = 3
        Me.GBMiddle.TabStop = False
        Me.GBMiddle.Text = "Options"
        '
        'txtVariable
        '
        Me.txtVariable.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtVariable.Location = New System.Drawing.Point(96, 16)
        Me.txtVariable.Name = "txtVariable"
        Me.txtVariable.Size = New System.Drawing.Size(107, 20)
        Me.txtVariable.TabIndex = 4
        Me.txtVariable.Text = "PIXEL"
        '
        'lblSavetovars
        '
        Me.lblSavetovars.AutoSize = True
        Me.lblSavetovars.Location = New System.Drawing.Point(3, 19)
        Me.lblSavetovars.Name = "lblSavetovars"
        Me.lblSavetovars.Size = New System.Drawing.Size(87, 13)
        Me.lblSavetovars.TabIndex = 5
        Me.lblSavetovars.Text = "Save to variable:"
        '
        'PanelMouseEnter
        '
        Me.PanelMouseEnter.Controls.Add(Me.rtxtOutput)
        Me.PanelMouseEnter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMouseEnter.Location = New System.Drawing.Point(0, 128)
        Me.PanelMouseEnter.Name = "PanelMouseEnter"
        Me.PanelMouseEnter.Size = New System.Drawing.Size(266, 35)
        Me.PanelMouseEnter.TabIndex = 4
        '
        'rtxtOutput
        '
        Me.rtxtOutput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOutput.ForeColor = System.Drawing.Color.DarkGreen
        Me.rtxtOutput.Location = New System.Drawing.Point(6, 10)
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtxtOutput.Size = New System.Drawing.Size(257, 19)
        Me.rtxtOutput.TabIndex = 4
        Me.rtxtOutput.TabStop = False
        Me.rtxtOutput.Text = "At Location [X:511 Y:511]::To variable PIXEL"
        '
        'TimerMouse
        '
        Me.TimerMouse.Interval = 50
        '
        'TimerImage
        '
        Me.TimerImage.Interval = 500
        '
        'picHowTo
        '
        Me.picHowTo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHowTo.Image = My.Resources.Resources.Help_24
        Me.picHowTo.Location = New System.Drawing.Point(250, 7)
        Me.picHowTo.Name = "picHowTo"
        Me.picHowTo.Size = New System.Drawing.Size(16, 27)
        Me.picHowTo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHowTo.TabIndex = 10
        Me.picHowTo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picHowTo, "Usage info")
        '
        'DialogPixelCapture
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(266, 193)
        Me.Controls.Add(Me.GBMiddle)
        Me.Controls.Add(Me.GBMain)
        Me.Controls.Add(Me.PanelMouseEnter)
        Me.Controls.Add(Me.PanelBotom)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogPixelCapture"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pixel Capture"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanelBotom.ResumeLayout(False)
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPixelLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBMain.ResumeLayout(False)
        Me.GBMain.PerformLayout()
        Me.GBMiddle.ResumeLayout(False)
        Me.GBMiddle.PerformLayout()
        Me.PanelMouseEnter.ResumeLayout(False)
        CType(Me.picHowTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents PanelBotom As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pbInfo As System.Windows.Forms.PictureBox
    Friend WithEvents GBMain As System.Windows.Forms.GroupBox
    Friend WithEvents pbPixelLocation As System.Windows.Forms.PictureBox
    Friend WithEvents GBMiddle As System.Windows.Forms.GroupBox
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents PanelMouseEnter As System.Windows.Forms.Panel
    Friend WithEvents txtVariable As System.Windows.Forms.TextBox
    Friend WithEvents lblSavetovars As System.Windows.Forms.Label
    Friend WithEvents rtxtOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents TimerMouse As System.Windows.Forms.Timer
    Friend WithEvents TimerImage As Timer
    Friend WithEvents pbColor As PictureBox
    Friend WithEvents lblPixelColor As Label
    Friend WithEvents picHowTo As PictureBox
End Class
