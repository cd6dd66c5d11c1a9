Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddEntry))
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.lblCaptureAction = New System.Windows.Forms.LinkLabel()
        Me.PBDown = New System.Windows.Forms.PictureBox()
        Me.PBUp = New System.Windows.Forms.PictureBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblTrackXY = New System.Windows.Forms.LinkLabel()
        Me.NumericTimeMS = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAction = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TimerSetXY = New System.Windows.Forms.Timer(Me.components)
        Me.BWClickcatch = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BWCaptureAction = New System.ComponentModel.BackgroundWorker()
        Me.TimerCaptureAction = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTrackMouse = New System.Windows.Forms.Timer(Me.components)
        Me.PanelMain.SuspendLayout()
        CType(Me.PBDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericTimeMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.lblCaptureAction)
        Me.PanelMain.Controls.Add(Me.PBDown)
        Me.PanelMain.Controls.Add(Me.PBUp)
        Me.PanelMain.Controls.Add(Me.btnAdd)
        Me.PanelMain.Controls.Add(Me.lblTrackXY)
        Me.PanelMain.Controls.Add(Me.NumericTimeMS)
        Me.PanelMain.Controls.Add(Me.Label5)
        Me.PanelMain.Controls.Add(Me.txtY)
        Me.PanelMain.Controls.Add(Me.txtX)
        Me.PanelMain.Controls.Add(Me.Label3)
        Me.PanelMain.Controls.Add(Me.Label2)
        Me.PanelMain.Controls.Add(Me.txtAction)
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(396, 62)
        Me.PanelMain.TabIndex = 0
        '
        'lblCaptureAction
        '
        Me.lblCaptureAction.AutoSize = True
        Me.lblCaptureAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptureAction.LinkColor = System.Drawing.Color.Green
        Me.lblCaptureAction.Location = New System.Drawing.Point(173, 44)
        Me.lblCaptureAction.Name = "lblCaptureAction"
        Me.lblCaptureAction.Size = New System.Drawing.Size(77, 13)
        Me.lblCaptureAction.TabIndex = 103
        Me.lblCaptureAction.TabStop = True
        Me.lblCaptureAction.Text = "Capture Action"
        Me.ToolTip1.SetToolTip(Me.lblCaptureAction, "Perform an action to capture it")
        '
        'PBDown
        '
        Me.PBDown.BackgroundImage = My.Resources.Resources.go_down_7
        Me.PBDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBDown.Location = New System.Drawing.Point(361, 35)
        Me.PBDown.Name = "PBDown"
        Me.PBDown.Size = New System.Drawing.Size(32, 22)
        Me.PBDown.TabIndex = 101
        Me.PBDown.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBDown, "Move the action down in the queue")
        '
        'PBUp
        '
        Me.PBUp.BackgroundImage = My.Resources.Resources.go_up_7
        Me.PBUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBUp.Location = New System.Drawing.Point(361, 4)
        Me.PBUp.Name = "PBUp"
        Me.PBUp.Size = New System.Drawing.Size(32, 24)
        Me.PBUp.TabIndex = 100
        Me.PBUp.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBUp, "Move the action up in the queue")
        '
        'btnAdd
        '
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(300, 19)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(55, 23)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add the action to the queue")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblTrackXY
        '
        Me.lblTrackXY.AutoSize = True
        Me.lblTrackXY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrackXY.LinkColor = System.Drawing.Color.Green
        Me.lblTrackXY.Location = New System.Drawing.Point(1, 44)
        Me.lblTrackXY.Name = "lblTrackXY"
        Me.lblTrackXY.Size = New System.Drawing.Size(70, 13)
        Me.lblTrackXY.TabIndex = 0
        Me.lblTrackXY.TabStop = True
        Me.lblTrackXY.Text = "Track Mouse"
        Me.ToolTip1.SetToolTip(Me.lblTrackXY, "Track your mouse X and Y pos")
        '
        'NumericTimeMS
        '
        Me.NumericTimeMS.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericTimeMS.Location = New System.Drawing.Point(99, 22)
        Me.NumericTimeMS.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.NumericTimeMS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericTimeMS.Name = "NumericTimeMS"
        Me.NumericTimeMS.Size = New System.Drawing.Size(74, 20)
        Me.NumericTimeMS.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.NumericTimeMS, "Time between previous action in m/s")
        Me.NumericTimeMS.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(49, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Y pos"
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(52, 21)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(41, 20)
        Me.txtY.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtY, "Mouse Y Pos")
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(5, 21)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(41, 20)
        Me.txtX.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtX, "Mouse X Pos")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(176, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Action"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(96, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Time (m/s)"
        '
        'txtAction
        '
        Me.txtAction.Location = New System.Drawing.Point(179, 21)
        Me.txtAction.Name = "txtAction"
        Me.txtAction.Size = New System.Drawing.Size(115, 20)
        Me.txtAction.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtAction, "The action to add")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "X pos"
        '
        'TimerSetXY
        '
        '
        'BWClickcatch
        '
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 200
        '
        'BWCaptureAction
        '
        '
        'TimerCaptureAction
        '
        Me.TimerCaptureAction.Interval = 500
        '
        'TimerTrackMouse
        '
        Me.TimerTrackMouse.Interval = 500
        '
        'AddEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(396, 62)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddEntry"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Entry"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        CType(Me.PBDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericTimeMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAction As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents NumericTimeMS As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTrackXY As System.Windows.Forms.LinkLabel
    Friend WithEvents TimerSetXY As System.Windows.Forms.Timer
    Friend WithEvents BWClickcatch As System.ComponentModel.BackgroundWorker
    Friend WithEvents PBDown As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PBUp As System.Windows.Forms.PictureBox
    Friend WithEvents lblCaptureAction As System.Windows.Forms.LinkLabel
    Friend WithEvents BWCaptureAction As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerCaptureAction As System.Windows.Forms.Timer
    Friend WithEvents TimerTrackMouse As System.Windows.Forms.Timer
End Class
