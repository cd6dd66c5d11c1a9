<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class showImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(showImage))
        Me.PBImage = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.txtVar = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PBImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PBImage
        '
        Me.PBImage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PBImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBImage.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PBImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PBImage.Location = New System.Drawing.Point(218, 0)
        Me.PBImage.Name = "PBImage"
        Me.PBImage.Size = New System.Drawing.Size(340, 338)
        Me.PBImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PBImage.TabIndex = 0
        Me.PBImage.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(99, 26)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = My.Resources.Resources.document_save_51
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtxtOutput)
        Me.GroupBox1.Controls.Add(Me.txtVar)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(218, 338)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Variable"
        '
        'rtxtOutput
        '
        Me.rtxtOutput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtOutput.ForeColor = System.Drawing.Color.DarkGreen
        Me.rtxtOutput.Location = New System.Drawing.Point(3, 37)
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtxtOutput.Size = New System.Drawing.Size(212, 298)
        Me.rtxtOutput.TabIndex = 4
        Me.rtxtOutput.TabStop = False
        Me.rtxtOutput.Text = "image path %string%::on primary::match quick::move mouse yes"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "bmp"
        Me.SaveFileDialog1.Filter = "Bitmaps|*.bmp|AllFiles|*.*"
        Me.SaveFileDialog1.Title = "Save bitmap image"
        '
        'txtVar
        '
        Me.txtVar.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVar.ForeColor = System.Drawing.Color.ForestGreen
        Me.txtVar.Location = New System.Drawing.Point(3, 16)
        Me.txtVar.Name = "txtVar"
        Me.txtVar.Size = New System.Drawing.Size(212, 21)
        Me.txtVar.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtVar, "Pixel Range Variable")
        '
        'showImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(558, 338)
        Me.Controls.Add(Me.PBImage)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "showImage"
        Me.Text = "Mini Mouse Macro - Image"
        CType(Me.PBImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PBImage As PictureBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rtxtOutput As RichTextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents txtVar As TextBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
