<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogMouseToImage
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
        Me.lblImage = New System.Windows.Forms.Label()
        Me.txtImage = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.chkArea = New System.Windows.Forms.CheckBox()
        Me.btnArea = New System.Windows.Forms.Button()
        Me.lblX = New System.Windows.Forms.Label()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.lblW = New System.Windows.Forms.Label()
        Me.txtW = New System.Windows.Forms.TextBox()
        Me.lblH = New System.Windows.Forms.Label()
        Me.txtH = New System.Windows.Forms.TextBox()
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.OFDImage = New System.Windows.Forms.OpenFileDialog()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(296, 188)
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
        'lblImage
        '
        Me.lblImage.Name = "lblImage"
        Me.lblImage.AutoSize = True
        Me.lblImage.Location = New System.Drawing.Point(12, 15)
        Me.lblImage.Text = "Image file"
        Me.lblImage.TabIndex = 0
        '
        'txtImage
        '
        Me.txtImage.Name = "txtImage"
        Me.txtImage.Location = New System.Drawing.Point(80, 12)
        Me.txtImage.Size = New System.Drawing.Size(320, 20)
        Me.txtImage.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Location = New System.Drawing.Point(406, 10)
        Me.btnBrowse.Size = New System.Drawing.Size(30, 23)
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'chkArea
        '
        Me.chkArea.Name = "chkArea"
        Me.chkArea.AutoSize = True
        Me.chkArea.Location = New System.Drawing.Point(12, 44)
        Me.chkArea.Text = "Search only in this screen area"
        Me.chkArea.UseVisualStyleBackColor = True
        Me.chkArea.TabIndex = 2
        '
        'btnArea
        '
        Me.btnArea.Name = "btnArea"
        Me.btnArea.Location = New System.Drawing.Point(250, 40)
        Me.btnArea.Size = New System.Drawing.Size(150, 23)
        Me.btnArea.Text = "Select area on screen"
        Me.btnArea.UseVisualStyleBackColor = True
        '
        'lblX
        '
        Me.lblX.Name = "lblX"
        Me.lblX.AutoSize = True
        Me.lblX.Location = New System.Drawing.Point(12, 75)
        Me.lblX.Text = "X"
        Me.lblX.TabIndex = 3
        '
        'txtX
        '
        Me.txtX.Name = "txtX"
        Me.txtX.Location = New System.Drawing.Point(28, 72)
        Me.txtX.Size = New System.Drawing.Size(50, 20)
        Me.txtX.Text = "0"
        Me.txtX.TabIndex = 4
        '
        'lblY
        '
        Me.lblY.Name = "lblY"
        Me.lblY.AutoSize = True
        Me.lblY.Location = New System.Drawing.Point(90, 75)
        Me.lblY.Text = "Y"
        Me.lblY.TabIndex = 5
        '
        'txtY
        '
        Me.txtY.Name = "txtY"
        Me.txtY.Location = New System.Drawing.Point(106, 72)
        Me.txtY.Size = New System.Drawing.Size(50, 20)
        Me.txtY.Text = "0"
        Me.txtY.TabIndex = 6
        '
        'lblW
        '
        Me.lblW.Name = "lblW"
        Me.lblW.AutoSize = True
        Me.lblW.Location = New System.Drawing.Point(168, 75)
        Me.lblW.Text = "Width"
        Me.lblW.TabIndex = 7
        '
        'txtW
        '
        Me.txtW.Name = "txtW"
        Me.txtW.Location = New System.Drawing.Point(206, 72)
        Me.txtW.Size = New System.Drawing.Size(50, 20)
        Me.txtW.Text = "100"
        Me.txtW.TabIndex = 8
        '
        'lblH
        '
        Me.lblH.Name = "lblH"
        Me.lblH.AutoSize = True
        Me.lblH.Location = New System.Drawing.Point(268, 75)
        Me.lblH.Text = "Height"
        Me.lblH.TabIndex = 9
        '
        'txtH
        '
        Me.txtH.Name = "txtH"
        Me.txtH.Location = New System.Drawing.Point(310, 72)
        Me.txtH.Size = New System.Drawing.Size(50, 20)
        Me.txtH.Text = "100"
        Me.txtH.TabIndex = 10
        '
        'rtxtOutput
        '
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.Location = New System.Drawing.Point(12, 104)
        Me.rtxtOutput.ReadOnly = True
        Me.rtxtOutput.Size = New System.Drawing.Size(424, 74)
        Me.rtxtOutput.Text = ""
        Me.rtxtOutput.TabIndex = 11
        '
        'OFDImage
        '
        Me.OFDImage.Filter = "Images|*.png;*.jpg;*.jpeg;*.bmp;*.gif|All files|*.*"
        '
        'DialogMouseToImage
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(448, 229)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lblImage)
        Me.Controls.Add(Me.txtImage)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.chkArea)
        Me.Controls.Add(Me.btnArea)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.txtX)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.txtY)
        Me.Controls.Add(Me.lblW)
        Me.Controls.Add(Me.txtW)
        Me.Controls.Add(Me.lblH)
        Me.Controls.Add(Me.txtH)
        Me.Controls.Add(Me.rtxtOutput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogMouseToImage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MOUSE TO IMAGE"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblImage As System.Windows.Forms.Label
    Friend WithEvents txtImage As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents chkArea As System.Windows.Forms.CheckBox
    Friend WithEvents btnArea As System.Windows.Forms.Button
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents lblW As System.Windows.Forms.Label
    Friend WithEvents txtW As System.Windows.Forms.TextBox
    Friend WithEvents lblH As System.Windows.Forms.Label
    Friend WithEvents txtH As System.Windows.Forms.TextBox
    Friend WithEvents rtxtOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents OFDImage As System.Windows.Forms.OpenFileDialog

End Class
