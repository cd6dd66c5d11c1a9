<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogEmailSend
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogEmailSend))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.gbTop = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pbInfo = New System.Windows.Forms.PictureBox()
        Me.flpSetupOptions = New System.Windows.Forms.FlowLayoutPanel()
        Me.radSetup = New System.Windows.Forms.RadioButton()
        Me.radFile = New System.Windows.Forms.RadioButton()
        Me.gbEmailBody = New System.Windows.Forms.GroupBox()
        Me.rtxtBody = New System.Windows.Forms.RichTextBox()
        Me.panelLeftMargin = New System.Windows.Forms.Panel()
        Me.panelBodyHeader = New System.Windows.Forms.Panel()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.panelBodyTop = New System.Windows.Forms.Panel()
        Me.chkHTML = New System.Windows.Forms.CheckBox()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pbSave = New System.Windows.Forms.PictureBox()
        Me.gbOutput = New System.Windows.Forms.GroupBox()
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.ToolTipEmail = New System.Windows.Forms.ToolTip(Me.components)
        Me.sfdSaveSetup = New System.Windows.Forms.SaveFileDialog()
        Me.ofdLoadfromfile = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbTop.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpSetupOptions.SuspendLayout()
        Me.gbEmailBody.SuspendLayout()
        Me.panelBodyHeader.SuspendLayout()
        Me.panelBodyTop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pbSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOutput.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(539, 410)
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
        'gbTop
        '
        Me.gbTop.Controls.Add(Me.FlowLayoutPanel1)
        Me.gbTop.Controls.Add(Me.flpSetupOptions)
        Me.gbTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbTop.Location = New System.Drawing.Point(0, 0)
        Me.gbTop.Name = "gbTop"
        Me.gbTop.Size = New System.Drawing.Size(697, 48)
        Me.gbTop.TabIndex = 1
        Me.gbTop.TabStop = False
        Me.gbTop.Text = "Setup Input"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.pbInfo)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(664, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(30, 29)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'pbInfo
        '
        Me.pbInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbInfo.Image = My.Resources.Resources.Info_24
        Me.pbInfo.Location = New System.Drawing.Point(3, 3)
        Me.pbInfo.Name = "pbInfo"
        Me.pbInfo.Size = New System.Drawing.Size(26, 24)
        Me.pbInfo.TabIndex = 1
        Me.pbInfo.TabStop = False
        '
        'flpSetupOptions
        '
        Me.flpSetupOptions.Controls.Add(Me.radSetup)
        Me.flpSetupOptions.Controls.Add(Me.radFile)
        Me.flpSetupOptions.Dock = System.Windows.Forms.DockStyle.Left
        Me.flpSetupOptions.Location = New System.Drawing.Point(3, 16)
        Me.flpSetupOptions.Name = "flpSetupOptions"
        Me.flpSetupOptions.Size = New System.Drawing.Size(383, 29)
        Me.flpSetupOptions.TabIndex = 0
        '
        'radSetup
        '
        Me.radSetup.AutoSize = True
        Me.radSetup.Checked = True
        Me.radSetup.Location = New System.Drawing.Point(3, 3)
        Me.radSetup.Name = "radSetup"
        Me.radSetup.Size = New System.Drawing.Size(186, 17)
        Me.radSetup.TabIndex = 0
        Me.radSetup.TabStop = True
        Me.radSetup.Text = "Provide macro runtime line options"
        Me.radSetup.UseVisualStyleBackColor = True
        '
        'radFile
        '
        Me.radFile.AutoSize = True
        Me.radFile.Location = New System.Drawing.Point(195, 3)
        Me.radFile.Name = "radFile"
        Me.radFile.Size = New System.Drawing.Size(174, 17)
        Me.radFile.TabIndex = 0
        Me.radFile.Text = "Read in from a file during macro"
        Me.radFile.UseVisualStyleBackColor = True
        '
        'gbEmailBody
        '
        Me.gbEmailBody.Controls.Add(Me.rtxtBody)
        Me.gbEmailBody.Controls.Add(Me.panelLeftMargin)
        Me.gbEmailBody.Controls.Add(Me.panelBodyHeader)
        Me.gbEmailBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbEmailBody.Location = New System.Drawing.Point(0, 48)
        Me.gbEmailBody.Name = "gbEmailBody"
        Me.gbEmailBody.Size = New System.Drawing.Size(697, 291)
        Me.gbEmailBody.TabIndex = 4
        Me.gbEmailBody.TabStop = False
        Me.gbEmailBody.Text = "Email Body"
        '
        'rtxtBody
        '
        Me.rtxtBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxtBody.DetectUrls = False
        Me.rtxtBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtBody.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtBody.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rtxtBody.Location = New System.Drawing.Point(13, 103)
        Me.rtxtBody.Name = "rtxtBody"
        Me.rtxtBody.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.rtxtBody.Size = New System.Drawing.Size(681, 185)
        Me.rtxtBody.TabIndex = 4
        Me.rtxtBody.Text = ""
        Me.rtxtBody.WordWrap = False
        '
        'panelLeftMargin
        '
        Me.panelLeftMargin.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelLeftMargin.Location = New System.Drawing.Point(3, 103)
        Me.panelLeftMargin.Name = "panelLeftMargin"
        Me.panelLeftMargin.Size = New System.Drawing.Size(10, 185)
        Me.panelLeftMargin.TabIndex = 0
        '
        'panelBodyHeader
        '
        Me.panelBodyHeader.Controls.Add(Me.lblTo)
        Me.panelBodyHeader.Controls.Add(Me.txtTo)
        Me.panelBodyHeader.Controls.Add(Me.panelBodyTop)
        Me.panelBodyHeader.Controls.Add(Me.txtFrom)
        Me.panelBodyHeader.Controls.Add(Me.txtSubject)
        Me.panelBodyHeader.Controls.Add(Me.lblFrom)
        Me.panelBodyHeader.Controls.Add(Me.lblSubject)
        Me.panelBodyHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelBodyHeader.Location = New System.Drawing.Point(3, 16)
        Me.panelBodyHeader.Name = "panelBodyHeader"
        Me.panelBodyHeader.Size = New System.Drawing.Size(691, 87)
        Me.panelBodyHeader.TabIndex = 31
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblTo.Location = New System.Drawing.Point(3, 9)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(26, 13)
        Me.lblTo.TabIndex = 0
        Me.lblTo.Text = "To: "
        '
        'txtTo
        '
        Me.txtTo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTo.ForeColor = System.Drawing.Color.Green
        Me.txtTo.Location = New System.Drawing.Point(49, 7)
        Me.txtTo.MaxLength = 100
        Me.txtTo.Multiline = True
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(576, 20)
        Me.txtTo.TabIndex = 0
        Me.txtTo.Text = "Recipicant@gmail.com"
        Me.txtTo.WordWrap = False
        '
        'panelBodyTop
        '
        Me.panelBodyTop.Controls.Add(Me.chkHTML)
        Me.panelBodyTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelBodyTop.Location = New System.Drawing.Point(0, 0)
        Me.panelBodyTop.Name = "panelBodyTop"
        Me.panelBodyTop.Size = New System.Drawing.Size(691, 24)
        Me.panelBodyTop.TabIndex = 1
        '
        'chkHTML
        '
        Me.chkHTML.AutoSize = True
        Me.chkHTML.Dock = System.Windows.Forms.DockStyle.Right
        Me.chkHTML.Location = New System.Drawing.Point(635, 0)
        Me.chkHTML.Name = "chkHTML"
        Me.chkHTML.Size = New System.Drawing.Size(56, 24)
        Me.chkHTML.TabIndex = 3
        Me.chkHTML.Text = "HTML"
        Me.chkHTML.UseVisualStyleBackColor = True
        '
        'txtFrom
        '
        Me.txtFrom.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrom.ForeColor = System.Drawing.Color.Green
        Me.txtFrom.Location = New System.Drawing.Point(49, 34)
        Me.txtFrom.MaxLength = 100
        Me.txtFrom.Multiline = True
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(637, 20)
        Me.txtFrom.TabIndex = 1
        Me.txtFrom.Text = "MyEmail@gmail.com"
        Me.txtFrom.WordWrap = False
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubject.ForeColor = System.Drawing.Color.Green
        Me.txtSubject.Location = New System.Drawing.Point(49, 61)
        Me.txtSubject.MaxLength = 100
        Me.txtSubject.Multiline = True
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(637, 20)
        Me.txtSubject.TabIndex = 2
        Me.txtSubject.Text = "Email from Mini Mouse Macro"
        Me.txtSubject.WordWrap = False
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblFrom.Location = New System.Drawing.Point(3, 36)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(33, 13)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From:"
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubject.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblSubject.Location = New System.Drawing.Point(3, 63)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(46, 13)
        Me.lblSubject.TabIndex = 0
        Me.lblSubject.Text = "Subject:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pbSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 401)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(697, 50)
        Me.Panel1.TabIndex = 0
        '
        'pbSave
        '
        Me.pbSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbSave.Image = My.Resources.Resources.savenocircle
        Me.pbSave.Location = New System.Drawing.Point(6, 12)
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Size = New System.Drawing.Size(36, 26)
        Me.pbSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbSave.TabIndex = 17
        Me.pbSave.TabStop = False
        Me.ToolTipEmail.SetToolTip(Me.pbSave, "Save email to file")
        '
        'gbOutput
        '
        Me.gbOutput.Controls.Add(Me.rtxtOutput)
        Me.gbOutput.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbOutput.Location = New System.Drawing.Point(0, 339)
        Me.gbOutput.Name = "gbOutput"
        Me.gbOutput.Size = New System.Drawing.Size(697, 62)
        Me.gbOutput.TabIndex = 0
        Me.gbOutput.TabStop = False
        Me.gbOutput.Text = "Output"
        '
        'rtxtOutput
        '
        Me.rtxtOutput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOutput.ForeColor = System.Drawing.Color.DarkGreen
        Me.rtxtOutput.Location = New System.Drawing.Point(3, 16)
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtxtOutput.Size = New System.Drawing.Size(691, 43)
        Me.rtxtOutput.TabIndex = 0
        Me.rtxtOutput.TabStop = False
        Me.rtxtOutput.Text = "SEND::TO=to@gmail.com::FROM=from@gmail.com::SUBJECT=subject text::HTML=FALSE::BOD" &
    "Y=This is the body"
        '
        'sfdSaveSetup
        '
        Me.sfdSaveSetup.Title = "Save the email send file"
        '
        'ofdLoadfromfile
        '
        Me.ofdLoadfromfile.Title = "Select send email file"
        '
        'DialogEmailSend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(697, 451)
        Me.Controls.Add(Me.gbEmailBody)
        Me.Controls.Add(Me.gbOutput)
        Me.Controls.Add(Me.gbTop)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DialogEmailSend"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Email - Send"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbTop.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpSetupOptions.ResumeLayout(False)
        Me.flpSetupOptions.PerformLayout()
        Me.gbEmailBody.ResumeLayout(False)
        Me.panelBodyHeader.ResumeLayout(False)
        Me.panelBodyHeader.PerformLayout()
        Me.panelBodyTop.ResumeLayout(False)
        Me.panelBodyTop.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pbSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOutput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents gbTop As GroupBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents pbInfo As PictureBox
    Friend WithEvents flpSetupOptions As FlowLayoutPanel
    Friend WithEvents radSetup As RadioButton
    Friend WithEvents radFile As RadioButton
    Friend WithEvents gbEmailBody As GroupBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents gbOutput As GroupBox
    Friend WithEvents rtxtOutput As RichTextBox
    Friend WithEvents txtSubject As TextBox
    Friend WithEvents lblSubject As Label
    Friend WithEvents txtTo As TextBox
    Friend WithEvents txtFrom As TextBox
    Friend WithEvents lblFrom As Label
    Friend WithEvents lblTo As Label
    Friend WithEvents chkHTML As CheckBox
    Friend WithEvents rtxtBody As RichTextBox
    Friend WithEvents panelBodyTop As Panel
    Friend WithEvents panelLeftMargin As Panel
    Friend WithEvents panelBodyHeader As Panel
    Friend WithEvents pbSave As PictureBox
    Friend WithEvents ToolTipEmail As ToolTip
    Friend WithEvents sfdSaveSetup As SaveFileDialog
    Friend WithEvents ofdLoadfromfile As OpenFileDialog
End Class
