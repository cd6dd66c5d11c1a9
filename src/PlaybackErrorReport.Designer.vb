<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlaybackErrorReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PlaybackErrorReport))
        Me.lstPlaybackErrs = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenEventLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstPlaybackErrs
        '
        Me.lstPlaybackErrs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstPlaybackErrs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPlaybackErrs.Font = New System.Drawing.Font("Palatino Linotype", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lstPlaybackErrs.ForeColor = System.Drawing.Color.ForestGreen
        Me.lstPlaybackErrs.FormattingEnabled = True
        Me.lstPlaybackErrs.HorizontalScrollbar = True
        Me.lstPlaybackErrs.ItemHeight = 18
        Me.lstPlaybackErrs.Location = New System.Drawing.Point(0, 24)
        Me.lstPlaybackErrs.Name = "lstPlaybackErrs"
        Me.lstPlaybackErrs.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstPlaybackErrs.Size = New System.Drawing.Size(684, 191)
        Me.lstPlaybackErrs.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.White
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem, Me.OpenEventLogToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(684, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.ForeColor = System.Drawing.Color.ForestGreen
        Me.CloseToolStripMenuItem.Image = My.Resources.Resources.closemenu
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'OpenEventLogToolStripMenuItem
        '
        Me.OpenEventLogToolStripMenuItem.ForeColor = System.Drawing.Color.ForestGreen
        Me.OpenEventLogToolStripMenuItem.Image = My.Resources.Resources.openlog
        Me.OpenEventLogToolStripMenuItem.Name = "OpenEventLogToolStripMenuItem"
        Me.OpenEventLogToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.OpenEventLogToolStripMenuItem.Text = "Event Log"
        '
        'PlaybackErrorReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 215)
        Me.Controls.Add(Me.lstPlaybackErrs)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(320, 181)
        Me.Name = "PlaybackErrorReport"
        Me.Text = "MMM - Playback Error Report"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstPlaybackErrs As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenEventLogToolStripMenuItem As ToolStripMenuItem
End Class
