<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConditionalDialog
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GBSelection = New System.Windows.Forms.GroupBox()
        Me.radi4 = New System.Windows.Forms.RadioButton()
        Me.radi3 = New System.Windows.Forms.RadioButton()
        Me.radi2 = New System.Windows.Forms.RadioButton()
        Me.radi1 = New System.Windows.Forms.RadioButton()
        Me.radi0 = New System.Windows.Forms.RadioButton()
        Me.rad5 = New System.Windows.Forms.RadioButton()
        Me.cmbOther = New System.Windows.Forms.ComboBox()
        Me.rad4 = New System.Windows.Forms.RadioButton()
        Me.rad3 = New System.Windows.Forms.RadioButton()
        Me.rad1 = New System.Windows.Forms.RadioButton()
        Me.rad2 = New System.Windows.Forms.RadioButton()
        Me.rad0 = New System.Windows.Forms.RadioButton()
        Me.radNamed = New System.Windows.Forms.RadioButton()
        Me.txtCustom = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GBSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(50, 204)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "Cancel"
        '
        'GBSelection
        '
        Me.GBSelection.BackColor = System.Drawing.Color.White
        Me.GBSelection.Controls.Add(Me.txtCustom)
        Me.GBSelection.Controls.Add(Me.radNamed)
        Me.GBSelection.Controls.Add(Me.radi4)
        Me.GBSelection.Controls.Add(Me.radi3)
        Me.GBSelection.Controls.Add(Me.radi2)
        Me.GBSelection.Controls.Add(Me.radi1)
        Me.GBSelection.Controls.Add(Me.radi0)
        Me.GBSelection.Controls.Add(Me.rad5)
        Me.GBSelection.Controls.Add(Me.cmbOther)
        Me.GBSelection.Controls.Add(Me.rad4)
        Me.GBSelection.Controls.Add(Me.rad3)
        Me.GBSelection.Controls.Add(Me.rad1)
        Me.GBSelection.Controls.Add(Me.rad2)
        Me.GBSelection.Controls.Add(Me.rad0)
        Me.GBSelection.ForeColor = System.Drawing.Color.ForestGreen
        Me.GBSelection.Location = New System.Drawing.Point(3, 3)
        Me.GBSelection.Name = "GBSelection"
        Me.GBSelection.Size = New System.Drawing.Size(195, 193)
        Me.GBSelection.TabIndex = 1
        Me.GBSelection.TabStop = False
        Me.GBSelection.Text = "Variable ID"
        '
        'radi4
        '
        Me.radi4.AutoSize = True
        Me.radi4.Location = New System.Drawing.Point(96, 112)
        Me.radi4.Name = "radi4"
        Me.radi4.Size = New System.Drawing.Size(95, 17)
        Me.radi4.TabIndex = 11
        Me.radi4.Text = "%INTEGER4%"
        Me.radi4.UseVisualStyleBackColor = True
        Me.radi4.Visible = False
        '
        'radi3
        '
        Me.radi3.AutoSize = True
        Me.radi3.Location = New System.Drawing.Point(96, 89)
        Me.radi3.Name = "radi3"
        Me.radi3.Size = New System.Drawing.Size(95, 17)
        Me.radi3.TabIndex = 10
        Me.radi3.Text = "%INTEGER3%"
        Me.radi3.UseVisualStyleBackColor = True
        Me.radi3.Visible = False
        '
        'radi2
        '
        Me.radi2.AutoSize = True
        Me.radi2.Location = New System.Drawing.Point(96, 66)
        Me.radi2.Name = "radi2"
        Me.radi2.Size = New System.Drawing.Size(95, 17)
        Me.radi2.TabIndex = 9
        Me.radi2.Text = "%INTEGER2%"
        Me.radi2.UseVisualStyleBackColor = True
        Me.radi2.Visible = False
        '
        'radi1
        '
        Me.radi1.AutoSize = True
        Me.radi1.Location = New System.Drawing.Point(96, 43)
        Me.radi1.Name = "radi1"
        Me.radi1.Size = New System.Drawing.Size(95, 17)
        Me.radi1.TabIndex = 8
        Me.radi1.Text = "%INTEGER1%"
        Me.radi1.UseVisualStyleBackColor = True
        Me.radi1.Visible = False
        '
        'radi0
        '
        Me.radi0.AutoSize = True
        Me.radi0.Location = New System.Drawing.Point(96, 20)
        Me.radi0.Name = "radi0"
        Me.radi0.Size = New System.Drawing.Size(50, 17)
        Me.radi0.TabIndex = 7
        Me.radi0.Text = "%edit"
        Me.radi0.UseVisualStyleBackColor = True
        Me.radi0.Visible = False
        '
        'rad5
        '
        Me.rad5.AutoSize = True
        Me.rad5.Location = New System.Drawing.Point(6, 135)
        Me.rad5.Name = "rad5"
        Me.rad5.Size = New System.Drawing.Size(14, 13)
        Me.rad5.TabIndex = 6
        Me.rad5.UseVisualStyleBackColor = True
        '
        'cmbOther
        '
        Me.cmbOther.ForeColor = System.Drawing.Color.DarkGreen
        Me.cmbOther.FormattingEnabled = True
        Me.cmbOther.Items.AddRange(New Object() {"%DATE%", "%TIME%", "%RETURN%", "%MOUSE_X%", "%MOUSE_Y%", "%I%", "%LINE%", "%FOLDER%", "%FILE%", "%FILE.ACCESSTIME%", "%FILE.WRITETIME%", "%FILE.EXT%", "%FILE.PATH%", "%FILE.PATHROOT%", "%FILE.NAME%", "%FILE.CREATIONTIME%"})
        Me.cmbOther.Location = New System.Drawing.Point(23, 133)
        Me.cmbOther.Name = "cmbOther"
        Me.cmbOther.Size = New System.Drawing.Size(166, 21)
        Me.cmbOther.TabIndex = 5
        Me.cmbOther.Text = "Other"
        '
        'rad4
        '
        Me.rad4.AutoSize = True
        Me.rad4.Location = New System.Drawing.Point(6, 112)
        Me.rad4.Name = "rad4"
        Me.rad4.Size = New System.Drawing.Size(88, 17)
        Me.rad4.TabIndex = 4
        Me.rad4.Text = "%STRING4%"
        Me.rad4.UseVisualStyleBackColor = True
        '
        'rad3
        '
        Me.rad3.AutoSize = True
        Me.rad3.Location = New System.Drawing.Point(6, 89)
        Me.rad3.Name = "rad3"
        Me.rad3.Size = New System.Drawing.Size(88, 17)
        Me.rad3.TabIndex = 3
        Me.rad3.Text = "%STRING3%"
        Me.rad3.UseVisualStyleBackColor = True
        '
        'rad1
        '
        Me.rad1.AutoSize = True
        Me.rad1.Location = New System.Drawing.Point(7, 43)
        Me.rad1.Name = "rad1"
        Me.rad1.Size = New System.Drawing.Size(88, 17)
        Me.rad1.TabIndex = 1
        Me.rad1.Text = "%STRING1%"
        Me.rad1.UseVisualStyleBackColor = True
        '
        'rad2
        '
        Me.rad2.AutoSize = True
        Me.rad2.Location = New System.Drawing.Point(6, 66)
        Me.rad2.Name = "rad2"
        Me.rad2.Size = New System.Drawing.Size(88, 17)
        Me.rad2.TabIndex = 2
        Me.rad2.Text = "%STRING2%"
        Me.rad2.UseVisualStyleBackColor = True
        '
        'rad0
        '
        Me.rad0.AutoSize = True
        Me.rad0.Checked = True
        Me.rad0.Location = New System.Drawing.Point(7, 20)
        Me.rad0.Name = "rad0"
        Me.rad0.Size = New System.Drawing.Size(82, 17)
        Me.rad0.TabIndex = 0
        Me.rad0.TabStop = True
        Me.rad0.Text = "%STRING%"
        Me.rad0.UseVisualStyleBackColor = True
        '
        'radNamed
        '
        Me.radNamed.AutoSize = True
        Me.radNamed.Location = New System.Drawing.Point(6, 164)
        Me.radNamed.Name = "radNamed"
        Me.radNamed.Size = New System.Drawing.Size(14, 13)
        Me.radNamed.TabIndex = 12
        Me.radNamed.UseVisualStyleBackColor = True
        '
        'txtCustom
        '
        Me.txtCustom.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtCustom.Location = New System.Drawing.Point(23, 161)
        Me.txtCustom.Name = "txtCustom"
        Me.txtCustom.Size = New System.Drawing.Size(166, 20)
        Me.txtCustom.TabIndex = 13
        Me.txtCustom.Text = "%custom%"
        '
        'ConditionalDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(202, 243)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GBSelection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConditionalDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Please make your selection"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GBSelection.ResumeLayout(False)
        Me.GBSelection.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GBSelection As GroupBox
    Friend WithEvents rad4 As RadioButton
    Friend WithEvents rad3 As RadioButton
    Friend WithEvents rad1 As RadioButton
    Friend WithEvents rad2 As RadioButton
    Friend WithEvents rad0 As RadioButton
    Friend WithEvents cmbOther As ComboBox
    Friend WithEvents rad5 As RadioButton
    Friend WithEvents radi0 As RadioButton
    Friend WithEvents radi4 As RadioButton
    Friend WithEvents radi3 As RadioButton
    Friend WithEvents radi2 As RadioButton
    Friend WithEvents radi1 As RadioButton
    Friend WithEvents txtCustom As TextBox
    Friend WithEvents radNamed As RadioButton
End Class
