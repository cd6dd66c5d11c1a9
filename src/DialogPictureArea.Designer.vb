<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogPictureArea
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnSelectArea = New System.Windows.Forms.Button()
        Me.lblX = New System.Windows.Forms.Label()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.lblW = New System.Windows.Forms.Label()
        Me.txtW = New System.Windows.Forms.TextBox()
        Me.lblH = New System.Windows.Forms.Label()
        Me.txtH = New System.Windows.Forms.TextBox()
        Me.TimerArea = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(160, 118)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(294, 30)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Type the screen area, or select it: move and size the area window over the screen, then click OK."
        '
        'btnSelectArea
        '
        Me.btnSelectArea.Location = New System.Drawing.Point(12, 42)
        Me.btnSelectArea.Name = "btnSelectArea"
        Me.btnSelectArea.Size = New System.Drawing.Size(140, 23)
        Me.btnSelectArea.TabIndex = 1
        Me.btnSelectArea.Text = "Select area on screen"
        Me.btnSelectArea.UseVisualStyleBackColor = True
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Location = New System.Drawing.Point(12, 80)
        Me.lblX.Name = "lblX"
        Me.lblX.TabIndex = 2
        Me.lblX.Text = "X"
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(28, 77)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(45, 20)
        Me.txtX.TabIndex = 3
        Me.txtX.Text = "0"
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Location = New System.Drawing.Point(86, 80)
        Me.lblY.Name = "lblY"
        Me.lblY.TabIndex = 4
        Me.lblY.Text = "Y"
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(102, 77)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(45, 20)
        Me.txtY.TabIndex = 5
        Me.txtY.Text = "0"
        '
        'lblW
        '
        Me.lblW.AutoSize = True
        Me.lblW.Location = New System.Drawing.Point(160, 80)
        Me.lblW.Name = "lblW"
        Me.lblW.TabIndex = 6
        Me.lblW.Text = "W"
        '
        'txtW
        '
        Me.txtW.Location = New System.Drawing.Point(180, 77)
        Me.txtW.Name = "txtW"
        Me.txtW.Size = New System.Drawing.Size(45, 20)
        Me.txtW.TabIndex = 7
        Me.txtW.Text = "100"
        '
        'lblH
        '
        Me.lblH.AutoSize = True
        Me.lblH.Location = New System.Drawing.Point(238, 80)
        Me.lblH.Name = "lblH"
        Me.lblH.TabIndex = 8
        Me.lblH.Text = "H"
        '
        'txtH
        '
        Me.txtH.Location = New System.Drawing.Point(256, 77)
        Me.txtH.Name = "txtH"
        Me.txtH.Size = New System.Drawing.Size(45, 20)
        Me.txtH.TabIndex = 10
        Me.txtH.Text = "100"
        '
        'TimerArea
        '
        Me.TimerArea.Interval = 200
        '
        'DialogPictureArea
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(318, 159)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnSelectArea)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.txtX)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.txtY)
        Me.Controls.Add(Me.lblW)
        Me.Controls.Add(Me.txtW)
        Me.Controls.Add(Me.lblH)
        Me.Controls.Add(Me.txtH)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogPictureArea"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pixel Range - Area"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnSelectArea As System.Windows.Forms.Button
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents lblW As System.Windows.Forms.Label
    Friend WithEvents txtW As System.Windows.Forms.TextBox
    Friend WithEvents lblH As System.Windows.Forms.Label
    Friend WithEvents txtH As System.Windows.Forms.TextBox
    Friend WithEvents TimerArea As System.Windows.Forms.Timer

End Class
