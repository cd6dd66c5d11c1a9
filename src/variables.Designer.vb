<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class variables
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
        Me.lstVars = New System.Windows.Forms.ListBox()
        Me.rtxtVars = New System.Windows.Forms.RichTextBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstVars
        '
        Me.lstVars.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstVars.FormattingEnabled = True
        Me.lstVars.IntegralHeight = False
        Me.lstVars.Location = New System.Drawing.Point(0, 0)
        Me.lstVars.Name = "lstVars"
        Me.lstVars.Size = New System.Drawing.Size(200, 288)
        Me.lstVars.TabIndex = 0
        '
        'rtxtVars
        '
        Me.rtxtVars.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtVars.Location = New System.Drawing.Point(200, 0)
        Me.rtxtVars.Name = "rtxtVars"
        Me.rtxtVars.ReadOnly = True
        Me.rtxtVars.Size = New System.Drawing.Size(284, 288)
        Me.rtxtVars.TabIndex = 1
        Me.rtxtVars.Text = ""
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 288)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(484, 23)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'variables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 311)
        Me.Controls.Add(Me.rtxtVars)
        Me.Controls.Add(Me.lstVars)
        Me.Controls.Add(Me.btnRefresh)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.Name = "variables"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Variables"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstVars As System.Windows.Forms.ListBox
    Friend WithEvents rtxtVars As System.Windows.Forms.RichTextBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button

End Class
