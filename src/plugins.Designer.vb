<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class plugins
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
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'rtxtOutput
        '
        Me.rtxtOutput.BackColor = System.Drawing.Color.White
        Me.rtxtOutput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOutput.Location = New System.Drawing.Point(0, 0)
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.ReadOnly = True
        Me.rtxtOutput.Size = New System.Drawing.Size(434, 211)
        Me.rtxtOutput.TabIndex = 0
        Me.rtxtOutput.Text = ""
        '
        'plugins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(434, 211)
        Me.Controls.Add(Me.rtxtOutput)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.Name = "plugins"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Plugins"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rtxtOutput As System.Windows.Forms.RichTextBox

End Class
