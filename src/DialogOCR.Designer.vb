<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogOCR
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
        Me.radImage = New System.Windows.Forms.RadioButton()
        Me.radFolder = New System.Windows.Forms.RadioButton()
        Me.radLocation = New System.Windows.Forms.RadioButton()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.btnSource = New System.Windows.Forms.Button()
        Me.chkToString = New System.Windows.Forms.CheckBox()
        Me.txtToString = New System.Windows.Forms.TextBox()
        Me.chkToFile = New System.Windows.Forms.CheckBox()
        Me.txtToFile = New System.Windows.Forms.TextBox()
        Me.btnToFile = New System.Windows.Forms.Button()
        Me.chkAppend = New System.Windows.Forms.CheckBox()
        Me.lblLang = New System.Windows.Forms.Label()
        Me.txtLang = New System.Windows.Forms.TextBox()
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.OFDOCR = New System.Windows.Forms.OpenFileDialog()
        Me.FBDOCR = New System.Windows.Forms.FolderBrowserDialog()
        Me.SFDOCR = New System.Windows.Forms.SaveFileDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(296, 246)
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 90
        '
        'OK_Button
        '
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'radImage
        '
        Me.radImage.Name = "radImage"
        Me.radImage.AutoSize = True
        Me.radImage.Location = New System.Drawing.Point(12, 12)
        Me.radImage.Text = "From image"
        Me.radImage.UseVisualStyleBackColor = True
        Me.radImage.Checked = True
        Me.radImage.TabIndex = 0
        '
        'radFolder
        '
        Me.radFolder.Name = "radFolder"
        Me.radFolder.AutoSize = True
        Me.radFolder.Location = New System.Drawing.Point(110, 12)
        Me.radFolder.Text = "From folder"
        Me.radFolder.UseVisualStyleBackColor = True
        Me.radFolder.TabIndex = 1
        '
        'radLocation
        '
        Me.radLocation.Name = "radLocation"
        Me.radLocation.AutoSize = True
        Me.radLocation.Location = New System.Drawing.Point(210, 12)
        Me.radLocation.Text = "At screen location"
        Me.radLocation.UseVisualStyleBackColor = True
        Me.radLocation.TabIndex = 2
        '
        'txtSource
        '
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Location = New System.Drawing.Point(12, 38)
        Me.txtSource.Size = New System.Drawing.Size(388, 20)
        Me.txtSource.TabIndex = 3
        '
        'btnSource
        '
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Location = New System.Drawing.Point(406, 36)
        Me.btnSource.Size = New System.Drawing.Size(30, 23)
        Me.btnSource.Text = "..."
        Me.btnSource.UseVisualStyleBackColor = True
        '
        'chkToString
        '
        Me.chkToString.Name = "chkToString"
        Me.chkToString.AutoSize = True
        Me.chkToString.Location = New System.Drawing.Point(12, 72)
        Me.chkToString.Text = "To string variable"
        Me.chkToString.UseVisualStyleBackColor = True
        Me.chkToString.TabIndex = 4
        '
        'txtToString
        '
        Me.txtToString.Name = "txtToString"
        Me.txtToString.Location = New System.Drawing.Point(160, 70)
        Me.txtToString.Size = New System.Drawing.Size(240, 20)
        Me.txtToString.Text = "%STRING%"
        Me.txtToString.TabIndex = 5
        '
        'chkToFile
        '
        Me.chkToFile.Name = "chkToFile"
        Me.chkToFile.AutoSize = True
        Me.chkToFile.Location = New System.Drawing.Point(12, 100)
        Me.chkToFile.Text = "To file"
        Me.chkToFile.UseVisualStyleBackColor = True
        Me.chkToFile.TabIndex = 6
        '
        'txtToFile
        '
        Me.txtToFile.Name = "txtToFile"
        Me.txtToFile.Location = New System.Drawing.Point(160, 98)
        Me.txtToFile.Size = New System.Drawing.Size(240, 20)
        Me.txtToFile.TabIndex = 7
        '
        'btnToFile
        '
        Me.btnToFile.Name = "btnToFile"
        Me.btnToFile.Location = New System.Drawing.Point(406, 96)
        Me.btnToFile.Size = New System.Drawing.Size(30, 23)
        Me.btnToFile.Text = "..."
        Me.btnToFile.UseVisualStyleBackColor = True
        '
        'chkAppend
        '
        Me.chkAppend.Name = "chkAppend"
        Me.chkAppend.AutoSize = True
        Me.chkAppend.Location = New System.Drawing.Point(160, 124)
        Me.chkAppend.Text = "Append to the file"
        Me.chkAppend.UseVisualStyleBackColor = True
        Me.chkAppend.TabIndex = 8
        '
        'lblLang
        '
        Me.lblLang.Name = "lblLang"
        Me.lblLang.AutoSize = True
        Me.lblLang.Location = New System.Drawing.Point(12, 152)
        Me.lblLang.Text = "Language"
        Me.lblLang.TabIndex = 9
        '
        'txtLang
        '
        Me.txtLang.Name = "txtLang"
        Me.txtLang.Location = New System.Drawing.Point(160, 150)
        Me.txtLang.Size = New System.Drawing.Size(60, 20)
        Me.txtLang.Text = "eng"
        Me.txtLang.TabIndex = 10
        '
        'rtxtOutput
        '
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.Location = New System.Drawing.Point(12, 178)
        Me.rtxtOutput.ReadOnly = True
        Me.rtxtOutput.Size = New System.Drawing.Size(424, 60)
        Me.rtxtOutput.Text = ""
        Me.rtxtOutput.TabIndex = 11
        '
        'OFDOCR
        '
        Me.OFDOCR.Filter = "Images|*.png;*.jpg;*.jpeg;*.bmp;*.gif;*.tif;*.tiff|All files|*.*"
        '
        'FBDOCR
        '
        '
        'SFDOCR
        '
        Me.SFDOCR.OverwritePrompt = False
        '
        'DialogOCR
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(448, 287)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.radImage)
        Me.Controls.Add(Me.radFolder)
        Me.Controls.Add(Me.radLocation)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.btnSource)
        Me.Controls.Add(Me.btnToFile)
        Me.Controls.Add(Me.chkToString)
        Me.Controls.Add(Me.txtToString)
        Me.Controls.Add(Me.chkToFile)
        Me.Controls.Add(Me.txtToFile)
        Me.Controls.Add(Me.chkAppend)
        Me.Controls.Add(Me.lblLang)
        Me.Controls.Add(Me.txtLang)
        Me.Controls.Add(Me.rtxtOutput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogOCR"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "OCR"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents radImage As System.Windows.Forms.RadioButton
    Friend WithEvents radFolder As System.Windows.Forms.RadioButton
    Friend WithEvents radLocation As System.Windows.Forms.RadioButton
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents btnSource As System.Windows.Forms.Button
    Friend WithEvents chkToString As System.Windows.Forms.CheckBox
    Friend WithEvents txtToString As System.Windows.Forms.TextBox
    Friend WithEvents chkToFile As System.Windows.Forms.CheckBox
    Friend WithEvents txtToFile As System.Windows.Forms.TextBox
    Friend WithEvents btnToFile As System.Windows.Forms.Button
    Friend WithEvents chkAppend As System.Windows.Forms.CheckBox
    Friend WithEvents lblLang As System.Windows.Forms.Label
    Friend WithEvents txtLang As System.Windows.Forms.TextBox
    Friend WithEvents rtxtOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents OFDOCR As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FBDOCR As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SFDOCR As System.Windows.Forms.SaveFileDialog

End Class
