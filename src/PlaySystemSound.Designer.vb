<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlaySystemSound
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
        Me.lblPlaybackCustom = New System.Windows.Forms.Label()
        Me.cmbSuccess = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadSync = New System.Windows.Forms.RadioButton()
        Me.RadAsync = New System.Windows.Forms.RadioButton()
        Me.picSuccess = New System.Windows.Forms.PictureBox()
        Me.PBAdd = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialogSounds = New System.Windows.Forms.OpenFileDialog()
        Me.TimerSound = New System.Windows.Forms.Timer(Me.components)
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PBSync = New System.Windows.Forms.PictureBox()
        Me.PBSound = New System.Windows.Forms.PictureBox()
        CType(Me.picSuccess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PBSync, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBSound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPlaybackCustom
        '
        Me.lblPlaybackCustom.AutoSize = True
        Me.lblPlaybackCustom.Location = New System.Drawing.Point(12, 44)
        Me.lblPlaybackCustom.Name = "lblPlaybackCustom"
        Me.lblPlaybackCustom.Size = New System.Drawing.Size(96, 13)
        Me.lblPlaybackCustom.TabIndex = 12
        Me.lblPlaybackCustom.Text = "lblPlaybackCustom"
        Me.lblPlaybackCustom.Visible = False
        '
        'cmbSuccess
        '
        Me.cmbSuccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSuccess.ForeColor = System.Drawing.Color.ForestGreen
        Me.cmbSuccess.FormattingEnabled = True
        Me.cmbSuccess.Items.AddRange(New Object() {"Beep", "Question", "Success high", "Success low", "Fail high", "Fail low", "Error high", "Error low", "Custom..."})
        Me.cmbSuccess.Location = New System.Drawing.Point(66, 9)
        Me.cmbSuccess.Name = "cmbSuccess"
        Me.cmbSuccess.Size = New System.Drawing.Size(190, 23)
        Me.cmbSuccess.TabIndex = 4
        '
        'RadSync
        '
        Me.RadSync.AutoSize = True
        Me.RadSync.Checked = True
        Me.RadSync.Location = New System.Drawing.Point(3, 3)
        Me.RadSync.Name = "RadSync"
        Me.RadSync.Size = New System.Drawing.Size(87, 17)
        Me.RadSync.TabIndex = 0
        Me.RadSync.TabStop = True
        Me.RadSync.Text = "Synchronous"
        Me.ToolTip1.SetToolTip(Me.RadSync, "Sync - Wait for the sound")
        Me.RadSync.UseVisualStyleBackColor = True
        '
        'RadAsync
        '
        Me.RadAsync.AutoSize = True
        Me.RadAsync.Location = New System.Drawing.Point(96, 3)
        Me.RadAsync.Name = "RadAsync"
        Me.RadAsync.Size = New System.Drawing.Size(92, 17)
        Me.RadAsync.TabIndex = 1
        Me.RadAsync.Text = "Asynchronous"
        Me.ToolTip1.SetToolTip(Me.RadAsync, "Async - Do not wait")
        Me.RadAsync.UseVisualStyleBackColor = True
        '
        'picSuccess
        '
        Me.picSuccess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSuccess.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSuccess.Image = Global.MiniMouseMacro.My.Resources.Resources.audiowav
        Me.picSuccess.Location = New System.Drawing.Point(11, 110)
        Me.picSuccess.Name = "picSuccess"
        Me.picSuccess.Size = New System.Drawing.Size(50, 42)
        Me.picSuccess.TabIndex = 9
        Me.picSuccess.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSuccess, "Play the sound")
        '
        'PBAdd
        '
        Me.PBAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBAdd.Image = Global.MiniMouseMacro.My.Resources.Resources.submit_fail
        Me.PBAdd.Location = New System.Drawing.Point(212, 113)
        Me.PBAdd.Name = "PBAdd"
        Me.PBAdd.Size = New System.Drawing.Size(44, 42)
        Me.PBAdd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBAdd.TabIndex = 2
        Me.PBAdd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBAdd, "Add to macro")
        '
        'OpenFileDialogSounds
        '
        Me.OpenFileDialogSounds.Filter = "Wave Files|*.wav"
        Me.OpenFileDialogSounds.Title = "Select your custom sound file"
        '
        'TimerSound
        '
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.RadSync)
        Me.FlowLayoutPanel2.Controls.Add(Me.RadAsync)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(64, 68)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(199, 24)
        Me.FlowLayoutPanel2.TabIndex = 14
        '
        'PBSync
        '
        Me.PBSync.Image = Global.MiniMouseMacro.My.Resources.Resources.onetoone
        Me.PBSync.Location = New System.Drawing.Point(10, 64)
        Me.PBSync.Name = "PBSync"
        Me.PBSync.Size = New System.Drawing.Size(46, 34)
        Me.PBSync.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBSync.TabIndex = 13
        Me.PBSync.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBSync, "Select Mode")
        '
        'PBSound
        '
        Me.PBSound.Image = Global.MiniMouseMacro.My.Resources.Resources.Speaker_48
        Me.PBSound.Location = New System.Drawing.Point(12, 6)
        Me.PBSound.Name = "PBSound"
        Me.PBSound.Size = New System.Drawing.Size(48, 34)
        Me.PBSound.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBSound.TabIndex = 15
        Me.PBSound.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBSound, "Select Sound")
        '
        'PlaySystemSound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(264, 164)
        Me.Controls.Add(Me.PBSound)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.PBAdd)
        Me.Controls.Add(Me.PBSync)
        Me.Controls.Add(Me.lblPlaybackCustom)
        Me.Controls.Add(Me.picSuccess)
        Me.Controls.Add(Me.cmbSuccess)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(280, 203)
        Me.MinimumSize = New System.Drawing.Size(280, 203)
        Me.Name = "PlaySystemSound"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "System Sound"
        CType(Me.picSuccess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PBSync, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBSound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPlaybackCustom As System.Windows.Forms.Label
    Friend WithEvents picSuccess As System.Windows.Forms.PictureBox
    Friend WithEvents cmbSuccess As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialogSounds As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TimerSound As System.Windows.Forms.Timer
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents RadSync As RadioButton
    Friend WithEvents RadAsync As RadioButton
    Friend WithEvents PBSync As PictureBox
    Friend WithEvents PBAdd As PictureBox
    Friend WithEvents PBSound As PictureBox
End Class
