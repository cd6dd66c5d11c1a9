<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EventLog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FLPTop = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblEventType = New System.Windows.Forms.Label()
        Me.cmbEventType = New System.Windows.Forms.ComboBox()
        Me.chkEventScroll = New System.Windows.Forms.CheckBox()
        Me.rtxtEventLog = New System.Windows.Forms.RichTextBox()
        Me.StatusStripBottom = New System.Windows.Forms.StatusStrip()
        Me.ToolStripEventCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerEventLog = New System.Windows.Forms.Timer(Me.components)
        Me.FLPTop.SuspendLayout()
        Me.StatusStripBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'FLPTop
        '
        Me.FLPTop.AutoSize = True
        Me.FLPTop.BackColor = System.Drawing.Color.White
        Me.FLPTop.Controls.Add(Me.lblEventType)
        Me.FLPTop.Controls.Add(Me.cmbEventType)
        Me.FLPTop.Controls.Add(Me.chkEventScroll)
        Me.FLPTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLPTop.Location = New System.Drawing.Point(0, 0)
        Me.FLPTop.Name = "FLPTop"
        Me.FLPTop.Size = New System.Drawing.Size(584, 29)
        Me.FLPTop.TabIndex = 0
        '
        'lblEventType
        '
        Me.lblEventType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEventType.AutoSize = True
        Me.lblEventType.Location = New System.Drawing.Point(3, 8)
        Me.lblEventType.Name = "lblEventType"
        Me.lblEventType.Size = New System.Drawing.Size(37, 13)
        Me.lblEventType.TabIndex = 0
        Me.lblEventType.Text = "Show:"
        '
        'cmbEventType
        '
        Me.cmbEventType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEventType.FormattingEnabled = True
        Me.cmbEventType.Items.AddRange(New Object() {"All Events", "Information", "Warning", "Error", "Macro", "Recording"})
        Me.cmbEventType.Location = New System.Drawing.Point(46, 3)
        Me.cmbEventType.Name = "cmbEventType"
        Me.cmbEventType.Size = New System.Drawing.Size(121, 21)
        Me.cmbEventType.TabIndex = 1
        '
        'chkEventScroll
        '
        Me.chkEventScroll.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkEventScroll.AutoSize = True
        Me.chkEventScroll.Checked = True
        Me.chkEventScroll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEventScroll.Location = New System.Drawing.Point(173, 6)
        Me.chkEventScroll.Name = "chkEventScroll"
        Me.chkEventScroll.Size = New System.Drawing.Size(77, 17)
        Me.chkEventScroll.TabIndex = 2
        Me.chkEventScroll.Text = "Auto Scroll"
        Me.chkEventScroll.UseVisualStyleBackColor = True
        '
        'rtxtEventLog
        '
        Me.rtxtEventLog.BackColor = System.Drawing.Color.White
        Me.rtxtEventLog.DetectUrls = False
        Me.rtxtEventLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtEventLog.Location = New System.Drawing.Point(0, 29)
        Me.rtxtEventLog.Name = "rtxtEventLog"
        Me.rtxtEventLog.ReadOnly = True
        Me.rtxtEventLog.Size = New System.Drawing.Size(584, 310)
        Me.rtxtEventLog.TabIndex = 1
        Me.rtxtEventLog.Text = ""
        Me.rtxtEventLog.WordWrap = False
        '
        'StatusStripBottom
        '
        Me.StatusStripBottom.BackColor = System.Drawing.Color.White
        Me.StatusStripBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripEventCount})
        Me.StatusStripBottom.Location = New System.Drawing.Point(0, 339)
        Me.StatusStripBottom.Name = "StatusStripBottom"
        Me.StatusStripBottom.Size = New System.Drawing.Size(584, 22)
        Me.StatusStripBottom.SizingGrip = False
        Me.StatusStripBottom.TabIndex = 2
        '
        'ToolStripEventCount
        '
        Me.ToolStripEventCount.ForeColor = System.Drawing.Color.DarkGreen
        Me.ToolStripEventCount.Name = "ToolStripEventCount"
        Me.ToolStripEventCount.Size = New System.Drawing.Size(52, 17)
        Me.ToolStripEventCount.Text = "Events: 0"
        '
        'TimerEventLog
        '
        Me.TimerEventLog.Interval = 500
        '
        'EventLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.rtxtEventLog)
        Me.Controls.Add(Me.StatusStripBottom)
        Me.Controls.Add(Me.FLPTop)
        Me.MinimumSize = New System.Drawing.Size(360, 200)
        Me.Name = "EventLog"
        Me.Text = "Event Log"
        Me.FLPTop.ResumeLayout(False)
        Me.FLPTop.PerformLayout()
        Me.StatusStripBottom.ResumeLayout(False)
        Me.StatusStripBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FLPTop As FlowLayoutPanel
    Friend WithEvents lblEventType As Label
    Friend WithEvents cmbEventType As ComboBox
    Friend WithEvents chkEventScroll As CheckBox
    Friend WithEvents rtxtEventLog As RichTextBox
    Friend WithEvents StatusStripBottom As StatusStrip
    Friend WithEvents ToolStripEventCount As ToolStripStatusLabel
    Friend WithEvents TimerEventLog As Timer
End Class
