<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Terminal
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
        Me.rtxtTerminal = New System.Windows.Forms.RichTextBox()
        Me.txtTerminal = New System.Windows.Forms.TextBox()
        Me.chkEventLog = New System.Windows.Forms.CheckBox()
        Me.TimerTerminal = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'rtxtTerminal
        '
        Me.rtxtTerminal.BackColor = System.Drawing.Color.Black
        Me.rtxtTerminal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtTerminal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtTerminal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtTerminal.ForeColor = System.Drawing.Color.Lime
        Me.rtxtTerminal.Location = New System.Drawing.Point(0, 17)
        Me.rtxtTerminal.Name = "rtxtTerminal"
        Me.rtxtTerminal.ReadOnly = True
        Me.rtxtTerminal.Size = New System.Drawing.Size(584, 273)
        Me.rtxtTerminal.TabIndex = 1
        Me.rtxtTerminal.Text = ""
        '
        'txtTerminal
        '
        Me.txtTerminal.BackColor = System.Drawing.Color.Black
        Me.txtTerminal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtTerminal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTerminal.ForeColor = System.Drawing.Color.Lime
        Me.txtTerminal.Location = New System.Drawing.Point(0, 290)
        Me.txtTerminal.Name = "txtTerminal"
        Me.txtTerminal.Size = New System.Drawing.Size(584, 21)
        Me.txtTerminal.TabIndex = 0
        '
        'chkEventLog
        '
        Me.chkEventLog.AutoSize = True
        Me.chkEventLog.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkEventLog.Location = New System.Drawing.Point(0, 0)
        Me.chkEventLog.Name = "chkEventLog"
        Me.chkEventLog.Size = New System.Drawing.Size(584, 17)
        Me.chkEventLog.TabIndex = 2
        Me.chkEventLog.Text = "Show event log"
        Me.chkEventLog.UseVisualStyleBackColor = True
        '
        'TimerTerminal
        '
        Me.TimerTerminal.Interval = 250
        '
        'Terminal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(584, 311)
        Me.Controls.Add(Me.rtxtTerminal)
        Me.Controls.Add(Me.chkEventLog)
        Me.Controls.Add(Me.txtTerminal)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.Name = "Terminal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Terminal"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rtxtTerminal As System.Windows.Forms.RichTextBox
    Friend WithEvents txtTerminal As System.Windows.Forms.TextBox
    Friend WithEvents chkEventLog As System.Windows.Forms.CheckBox
    Friend WithEvents TimerTerminal As System.Windows.Forms.Timer

End Class
