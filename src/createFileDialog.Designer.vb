Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class createFileDialog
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkNoOverwrite = New System.Windows.Forms.CheckBox()
        Me.chkNoCreate = New System.Windows.Forms.CheckBox()
        Me.PanelEmtpyFile = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.radEmptyFile = New System.Windows.Forms.RadioButton()
        Me.RadTextFile = New System.Windows.Forms.RadioButton()
        Me.PanelSize = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.radB = New System.Windows.Forms.RadioButton()
        Me.radK = New System.Windows.Forms.RadioButton()
        Me.radM = New System.Windows.Forms.RadioButton()
        Me.PanelPB = New System.Windows.Forms.Panel()
        Me.pbInfo = New System.Windows.Forms.PictureBox()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelEmtpyFile.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelSize.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.PanelPB.SuspendLayout()
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(83, 155)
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
        Me.OK_Button.TabIndex = 8
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 9
        Me.Cancel_Button.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PanelPB)
        Me.GroupBox1.Controls.Add(Me.PanelSize)
        Me.GroupBox1.Controls.Add(Me.PanelEmtpyFile)
        Me.GroupBox1.Controls.Add(Me.chkNoCreate)
        Me.GroupBox1.Controls.Add(Me.chkNoOverwrite)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(241, 144)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'chkNoOverwrite
        '
        Me.chkNoOverwrite.AutoSize = True
        Me.chkNoOverwrite.Location = New System.Drawing.Point(6, 16)
        Me.chkNoOverwrite.Name = "chkNoOverwrite"
        Me.chkNoOverwrite.Size = New System.Drawing.Size(193, 17)
        Me.chkNoOverwrite.TabIndex = 0
        Me.chkNoOverwrite.Text = "No file overwrite (NOOVERWRITE)"
        Me.ToolTip1.SetToolTip(Me.chkNoOverwrite, "NOOVERWRITE")
        Me.chkNoOverwrite.UseVisualStyleBackColor = True
        '
        'chkNoCreate
        '
        Me.chkNoCreate.AutoSize = True
        Me.chkNoCreate.Location = New System.Drawing.Point(6, 39)
        Me.chkNoCreate.Name = "chkNoCreate"
        Me.chkNoCreate.Size = New System.Drawing.Size(192, 17)
        Me.chkNoCreate.TabIndex = 1
        Me.chkNoCreate.Text = "No directory creation (NOCREATE)"
        Me.ToolTip1.SetToolTip(Me.chkNoCreate, "NOCREATE")
        Me.chkNoCreate.UseVisualStyleBackColor = True
        '
        'PanelEmtpyFile
        '
        Me.PanelEmtpyFile.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelEmtpyFile.Location = New System.Drawing.Point(6, 61)
        Me.PanelEmtpyFile.Name = "PanelEmtpyFile"
        Me.PanelEmtpyFile.Size = New System.Drawing.Size(222, 24)
        Me.PanelEmtpyFile.TabIndex = 2
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.radEmptyFile)
        Me.FlowLayoutPanel1.Controls.Add(Me.RadTextFile)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(222, 24)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'radEmptyFile
        '
        Me.radEmptyFile.AutoSize = True
        Me.radEmptyFile.Checked = True
        Me.radEmptyFile.Location = New System.Drawing.Point(3, 3)
        Me.radEmptyFile.Name = "radEmptyFile"
        Me.radEmptyFile.Size = New System.Drawing.Size(70, 17)
        Me.radEmptyFile.TabIndex = 2
        Me.radEmptyFile.TabStop = True
        Me.radEmptyFile.Text = "Empty file"
        Me.ToolTip1.SetToolTip(Me.radEmptyFile, "Create an empty file of size (B/K/M)")
        Me.radEmptyFile.UseVisualStyleBackColor = True
        '
        'RadTextFile
        '
        Me.RadTextFile.AutoSize = True
        Me.RadTextFile.Location = New System.Drawing.Point(79, 3)
        Me.RadTextFile.Name = "RadTextFile"
        Me.RadTextFile.Size = New System.Drawing.Size(62, 17)
        Me.RadTextFile.TabIndex = 3
        Me.RadTextFile.TabStop = True
        Me.RadTextFile.Text = "Text file"
        Me.ToolTip1.SetToolTip(Me.RadTextFile, "Create a text file")
        Me.RadTextFile.UseVisualStyleBackColor = True
        '
        'PanelSize
        '
        Me.PanelSize.Controls.Add(Me.FlowLayoutPanel2)
        Me.PanelSize.Location = New System.Drawing.Point(6, 90)
        Me.PanelSize.Name = "PanelSize"
        Me.PanelSize.Size = New System.Drawing.Size(222, 58)
        Me.PanelSize.TabIndex = 3
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.radB)
        Me.FlowLayoutPanel2.Controls.Add(Me.radK)
        Me.FlowLayoutPanel2.Controls.Add(Me.radM)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtText)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(222, 58)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'radB
        '
        Me.radB.AutoSize = True
        Me.radB.Checked = True
        Me.radB.Location = New System.Drawing.Point(3, 3)
        Me.radB.Name = "radB"
        Me.radB.Size = New System.Drawing.Size(51, 17)
        Me.radB.TabIndex = 4
        Me.radB.TabStop = True
        Me.radB.Text = "Bytes"
        Me.ToolTip1.SetToolTip(Me.radB, "of size bytes")
        Me.radB.UseVisualStyleBackColor = True
        '
        'radK
        '
        Me.radK.AutoSize = True
        Me.radK.Location = New System.Drawing.Point(60, 3)
        Me.radK.Name = "radK"
        Me.radK.Size = New System.Drawing.Size(67, 17)
        Me.radK.TabIndex = 5
        Me.radK.Text = "Kilobytes"
        Me.ToolTip1.SetToolTip(Me.radK, "of size kilobytes")
        Me.radK.UseVisualStyleBackColor = True
        '
        'radM
        '
        Me.radM.AutoSize = True
        Me.radM.Location = New System.Drawing.Point(133, 3)
        Me.radM.Name = "radM"
        Me.radM.Size = New System.Drawing.Size(77, 17)
        Me.radM.TabIndex = 6
        Me.radM.Text = "Megabytes"
        Me.ToolTip1.SetToolTip(Me.radM, "of size megabytes")
        Me.radM.UseVisualStyleBackColor = True
        '
        'PanelPB
        '
        Me.PanelPB.Controls.Add(Me.pbInfo)
        Me.PanelPB.Location = New System.Drawing.Point(202, 11)
        Me.PanelPB.Name = "PanelPB"
        Me.PanelPB.Size = New System.Drawing.Size(26, 24)
        Me.PanelPB.TabIndex = 4
        '
        'pbInfo
        '
        Me.pbInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbInfo.Image = Global.MiniMouseMacro.My.Resources.Resources.Info_24
        Me.pbInfo.Location = New System.Drawing.Point(0, 0)
        Me.pbInfo.Name = "pbInfo"
        Me.pbInfo.Size = New System.Drawing.Size(26, 24)
        Me.pbInfo.TabIndex = 0
        Me.pbInfo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbInfo, "File Create - Help")
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(3, 26)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(216, 20)
        Me.txtText.TabIndex = 7
        Me.txtText.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtText, "Size (empty file) or text (text file)")
        '
        'createFileDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(241, 196)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "createFileDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Create - Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelEmtpyFile.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.PanelSize.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.PanelPB.ResumeLayout(False)
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents PanelPB As Panel
    Friend WithEvents pbInfo As PictureBox
    Friend WithEvents PanelSize As Panel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents radB As RadioButton
    Friend WithEvents radK As RadioButton
    Friend WithEvents radM As RadioButton
    Friend WithEvents PanelEmtpyFile As Panel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents radEmptyFile As RadioButton
    Friend WithEvents RadTextFile As RadioButton
    Friend WithEvents chkNoCreate As CheckBox
    Friend WithEvents chkNoOverwrite As CheckBox
    Friend WithEvents txtText As TextBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
