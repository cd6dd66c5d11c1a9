<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EventLogRawViewer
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
        Me.rtxtEventLogReader = New System.Windows.Forms.RichTextBox()
        Me.MenuStripTop = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItemEventLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemOpenEventLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStripBottom = New System.Windows.Forms.StatusStrip()
        Me.ToolStripTextPos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStripRtxt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripTop.SuspendLayout()
        Me.StatusStripBottom.SuspendLayout()
        Me.ContextMenuStripRtxt.SuspendLayout()
        Me.SuspendLayout()
        '
        'rtxtEventLogReader
        '
        Me.rtxtEventLogReader.ContextMenuStrip = Me.ContextMenuStripRtxt
        Me.rtxtEventLogReader.DetectUrls = False
        Me.rtxtEventLogReader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtEventLogReader.Location = New System.Drawing.Point(0, 24)
        Me.rtxtEventLogReader.Name = "rtxtEventLogReader"
        Me.rtxtEventLogReader.Size = New System.Drawing.Size(466, 346)
        Me.rtxtEventLogReader.TabIndex = 0
        Me.rtxtEventLogReader.Text = ""
        Me.rtxtEventLogReader.WordWrap = False
        '
        'MenuStripTop
        '
        Me.MenuStripTop.BackColor = System.Drawing.Color.White
        Me.MenuStripTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemEventLog, Me.ToolStripMenuItemOpenEventLog})
        Me.MenuStripTop.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripTop.Name = "MenuStripTop"
        Me.MenuStripTop.Size = New System.Drawing.Size(466, 24)
        Me.MenuStripTop.TabIndex = 1
        Me.MenuStripTop.Text = "MenuStripTop"
        '
        'ToolStripMenuItemEventLog
        '
        Me.ToolStripMenuItemEventLog.Image = My.Resources.Resources.Refresh_50
        Me.ToolStripMenuItemEventLog.Name = "ToolStripMenuItemEventLog"
        Me.ToolStripMenuItemEventLog.Size = New System.Drawing.Size(28, 20)
        Me.ToolStripMenuItemEventLog.ToolTipText = "Refresh"
        '
        'ToolStripMenuItemOpenEventLog
        '
        Me.ToolStripMenuItemOpenEventLog.Image = My.Resources.Resources.openlog
        Me.ToolStripMenuItemOpenEventLog.Name = "ToolStripMenuItemOpenEventLog"
        Me.ToolStripMenuItemOpenEventLog.Size = New System.Drawing.Size(28, 20)
        Me.ToolStripMenuItemOpenEventLog.ToolTipText = "Open Main Event Log"
        '
        'StatusStripBottom
        '
        Me.StatusStripBottom.BackColor = System.Drawing.Color.White
        Me.StatusStripBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextPos})
        Me.StatusStripBottom.Location = New System.Drawing.Point(0, 370)
        Me.StatusStripBottom.Name = "StatusStripBottom"
        Me.StatusStripBottom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStripBottom.Size = New System.Drawing.Size(466, 22)
        Me.StatusStripBottom.SizingGrip = False
        Me.StatusStripBottom.TabIndex = 2
        '
        'ToolStripTextPos
        '
        Me.ToolStripTextPos.Font = New System.Drawing.Font("Bahnschrift SemiCondensed", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTextPos.ForeColor = System.Drawing.Color.DarkGreen
        Me.ToolStripTextPos.Name = "ToolStripTextPos"
        Me.ToolStripTextPos.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripTextPos.Text = "Line X/X"
        '
        'ContextMenuStripRtxt
        '
        Me.ContextMenuStripRtxt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.RefreshToolStripMenuItem, Me.OpenPathToolStripMenuItem})
        Me.ContextMenuStripRtxt.Name = "ContextMenuStripRtxt"
        Me.ContextMenuStripRtxt.Size = New System.Drawing.Size(163, 70)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = My.Resources.Resources.Copy_25
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Image = My.Resources.Resources.Refresh_50
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'OpenPathToolStripMenuItem
        '
        Me.OpenPathToolStripMenuItem.Image = My.Resources.Resources.folder_old_1
        Me.OpenPathToolStripMenuItem.Name = "OpenPathToolStripMenuItem"
        Me.OpenPathToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.OpenPathToolStripMenuItem.Text = "Open Log Folder"
        '
        'EventLogRawViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(466, 392)
        Me.Controls.Add(Me.rtxtEventLogReader)
        Me.Controls.Add(Me.StatusStripBottom)
        Me.Controls.Add(Me.MenuStripTop)
        Me.Name = "EventLogRawViewer"
        Me.Text = "Event Log Reader"
        Me.MenuStripTop.ResumeLayout(False)
        Me.MenuStripTop.PerformLayout()
        Me.StatusStripBottom.ResumeLayout(False)
        Me.StatusStripBottom.PerformLayout()
        Me.ContextMenuStripRtxt.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rtxtEventLogReader As RichTextBox
    Friend WithEvents MenuStripTop As MenuStrip
    Friend WithEvents ToolStripMenuItemEventLog As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemOpenEventLog As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents StatusStripBottom As StatusStrip
    Friend WithEvents ToolStripTextPos As ToolStripStatusLabel
    Friend WithEvents ContextMenuStripRtxt As ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenPathToolStripMenuItem As ToolStripMenuItem
End Class
