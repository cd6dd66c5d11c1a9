<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileHashDialog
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
        Me.FLPHash = New System.Windows.Forms.FlowLayoutPanel()
        Me.radMd5 = New System.Windows.Forms.RadioButton()
        Me.radSha1 = New System.Windows.Forms.RadioButton()
        Me.radsha256 = New System.Windows.Forms.RadioButton()
        Me.radsha384 = New System.Windows.Forms.RadioButton()
        Me.radsha512 = New System.Windows.Forms.RadioButton()
        Me.PanelPB = New System.Windows.Forms.Panel()
        Me.pbInfo = New System.Windows.Forms.PictureBox()
        Me.chkNoCreate = New System.Windows.Forms.CheckBox()
        Me.chkNoOverwrite = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtHashVariable = New System.Windows.Forms.TextBox()
        Me.lblHashtoVar = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.pbHashtoFile = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.radhashfileFile = New System.Windows.Forms.RadioButton()
        Me.radhashfileFolder = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAppend = New System.Windows.Forms.TextBox()
        Me.chkAppend = New System.Windows.Forms.CheckBox()
        Me.chkUI = New System.Windows.Forms.CheckBox()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.chkHashtoFile = New System.Windows.Forms.CheckBox()
        Me.lblHashtoFile = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FLPhashsource = New System.Windows.Forms.FlowLayoutPanel()
        Me.radHashSourceFile = New System.Windows.Forms.RadioButton()
        Me.radHashSourceFolder = New System.Windows.Forms.RadioButton()
        Me.radHashSourceFolderRecursive = New System.Windows.Forms.RadioButton()
        Me.lblWildcard = New System.Windows.Forms.Label()
        Me.txtWildCard = New System.Windows.Forms.TextBox()
        Me.btnHash = New System.Windows.Forms.Button()
        Me.PBhashsource = New System.Windows.Forms.PictureBox()
        Me.GBCommand = New System.Windows.Forms.GroupBox()
        Me.lblCommand = New System.Windows.Forms.Label()
        Me.GBSource = New System.Windows.Forms.GroupBox()
        Me.txtHashSource = New System.Windows.Forms.TextBox()
        Me.lblHashSource = New System.Windows.Forms.Label()
        Me.PanelHashSource = New System.Windows.Forms.Panel()
        Me.OFolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SFDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FLPHash.SuspendLayout()
        Me.PanelPB.SuspendLayout()
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pbHashtoFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FLPhashsource.SuspendLayout()
        CType(Me.PBhashsource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBCommand.SuspendLayout()
        Me.GBSource.SuspendLayout()
        Me.PanelHashSource.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(465, 425)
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
        Me.OK_Button.TabIndex = 21
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 22
        Me.Cancel_Button.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FLPHash)
        Me.GroupBox1.Controls.Add(Me.PanelPB)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(623, 46)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Hash Alg"
        '
        'FLPHash
        '
        Me.FLPHash.Controls.Add(Me.radMd5)
        Me.FLPHash.Controls.Add(Me.radSha1)
        Me.FLPHash.Controls.Add(Me.radsha256)
        Me.FLPHash.Controls.Add(Me.radsha384)
        Me.FLPHash.Controls.Add(Me.radsha512)
        Me.FLPHash.Dock = System.Windows.Forms.DockStyle.Left
        Me.FLPHash.Location = New System.Drawing.Point(3, 16)
        Me.FLPHash.Name = "FLPHash"
        Me.FLPHash.Size = New System.Drawing.Size(326, 27)
        Me.FLPHash.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.FLPHash, "Select the hashing algorithm")
        '
        'radMd5
        '
        Me.radMd5.AutoSize = True
        Me.radMd5.Location = New System.Drawing.Point(3, 3)
        Me.radMd5.Name = "radMd5"
        Me.radMd5.Size = New System.Drawing.Size(48, 17)
        Me.radMd5.TabIndex = 0
        Me.radMd5.TabStop = True
        Me.radMd5.Text = "MD5"
        Me.radMd5.UseVisualStyleBackColor = True
        '
        'radSha1
        '
        Me.radSha1.AutoSize = True
        Me.radSha1.Location = New System.Drawing.Point(57, 3)
        Me.radSha1.Name = "radSha1"
        Me.radSha1.Size = New System.Drawing.Size(53, 17)
        Me.radSha1.TabIndex = 1
        Me.radSha1.TabStop = True
        Me.radSha1.Text = "SHA1"
        Me.radSha1.UseVisualStyleBackColor = True
        '
        'radsha256
        '
        Me.radsha256.AutoSize = True
        Me.radsha256.Location = New System.Drawing.Point(116, 3)
        Me.radsha256.Name = "radsha256"
        Me.radsha256.Size = New System.Drawing.Size(65, 17)
        Me.radsha256.TabIndex = 2
        Me.radsha256.TabStop = True
        Me.radsha256.Text = "SHA256"
        Me.radsha256.UseVisualStyleBackColor = True
        '
        'radsha384
        '
        Me.radsha384.AutoSize = True
        Me.radsha384.Location = New System.Drawing.Point(187, 3)
        Me.radsha384.Name = "radsha384"
        Me.radsha384.Size = New System.Drawing.Size(65, 17)
        Me.radsha384.TabIndex = 3
        Me.radsha384.TabStop = True
        Me.radsha384.Text = "SHA384"
        Me.radsha384.UseVisualStyleBackColor = True
        '
        'radsha512
        '
        Me.radsha512.AutoSize = True
        Me.radsha512.Checked = True
        Me.radsha512.Location = New System.Drawing.Point(258, 3)
        Me.radsha512.Name = "radsha512"
        Me.radsha512.Size = New System.Drawing.Size(65, 17)
        Me.radsha512.TabIndex = 4
        Me.radsha512.TabStop = True
        Me.radsha512.Text = "SHA512"
        Me.radsha512.UseVisualStyleBackColor = True
        '
        'PanelPB
        '
        Me.PanelPB.Controls.Add(Me.pbInfo)
        Me.PanelPB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelPB.Location = New System.Drawing.Point(585, 12)
        Me.PanelPB.Name = "PanelPB"
        Me.PanelPB.Size = New System.Drawing.Size(26, 24)
        Me.PanelPB.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.PanelPB, "File Hash - Help")
        '
        'pbInfo
        '
        Me.pbInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbInfo.Image = My.Resources.Resources.Info_24
        Me.pbInfo.Location = New System.Drawing.Point(0, 0)
        Me.pbInfo.Name = "pbInfo"
        Me.pbInfo.Size = New System.Drawing.Size(26, 24)
        Me.pbInfo.TabIndex = 0
        Me.pbInfo.TabStop = False
        '
        'chkNoCreate
        '
        Me.chkNoCreate.AutoSize = True
        Me.chkNoCreate.Enabled = False
        Me.chkNoCreate.Location = New System.Drawing.Point(10, 91)
        Me.chkNoCreate.Name = "chkNoCreate"
        Me.chkNoCreate.Size = New System.Drawing.Size(192, 17)
        Me.chkNoCreate.TabIndex = 16
        Me.chkNoCreate.Text = "No directory creation (NOCREATE)"
        Me.ToolTip1.SetToolTip(Me.chkNoCreate, "If the directory (or sub) does not exist, do not create it")
        Me.chkNoCreate.UseVisualStyleBackColor = True
        '
        'chkNoOverwrite
        '
        Me.chkNoOverwrite.AutoSize = True
        Me.chkNoOverwrite.Enabled = False
        Me.chkNoOverwrite.Location = New System.Drawing.Point(10, 68)
        Me.chkNoOverwrite.Name = "chkNoOverwrite"
        Me.chkNoOverwrite.Size = New System.Drawing.Size(193, 17)
        Me.chkNoOverwrite.TabIndex = 15
        Me.chkNoOverwrite.Text = "No file overwrite (NOOVERWRITE)"
        Me.ToolTip1.SetToolTip(Me.chkNoOverwrite, "If the file exists do not overwrite it")
        Me.chkNoOverwrite.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtHashVariable)
        Me.GroupBox2.Controls.Add(Me.lblHashtoVar)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 114)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(623, 46)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Hash Variable"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "The hash is saved to an internal variable, %HASH% by default")
        '
        'txtHashVariable
        '
        Me.txtHashVariable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHashVariable.ForeColor = System.Drawing.Color.Green
        Me.txtHashVariable.Location = New System.Drawing.Point(190, 16)
        Me.txtHashVariable.Name = "txtHashVariable"
        Me.txtHashVariable.Size = New System.Drawing.Size(100, 20)
        Me.txtHashVariable.TabIndex = 10
        Me.txtHashVariable.Text = "%HASH%"
        '
        'lblHashtoVar
        '
        Me.lblHashtoVar.AutoSize = True
        Me.lblHashtoVar.Location = New System.Drawing.Point(7, 18)
        Me.lblHashtoVar.Name = "lblHashtoVar"
        Me.lblHashtoVar.Size = New System.Drawing.Size(185, 13)
        Me.lblHashtoVar.TabIndex = 0
        Me.lblHashtoVar.Text = "The hash output is saved to variable: "
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.pbHashtoFile)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtAppend)
        Me.GroupBox3.Controls.Add(Me.chkAppend)
        Me.GroupBox3.Controls.Add(Me.chkUI)
        Me.GroupBox3.Controls.Add(Me.txtOutputPath)
        Me.GroupBox3.Controls.Add(Me.chkNoCreate)
        Me.GroupBox3.Controls.Add(Me.chkHashtoFile)
        Me.GroupBox3.Controls.Add(Me.chkNoOverwrite)
        Me.GroupBox3.Controls.Add(Me.lblHashtoFile)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(0, 160)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(623, 182)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hash to File"
        '
        'pbHashtoFile
        '
        Me.pbHashtoFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbHashtoFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbHashtoFile.Enabled = False
        Me.pbHashtoFile.Image = My.Resources.Resources.folder_old_1
        Me.pbHashtoFile.Location = New System.Drawing.Point(119, 39)
        Me.pbHashtoFile.Name = "pbHashtoFile"
        Me.pbHashtoFile.Size = New System.Drawing.Size(25, 23)
        Me.pbHashtoFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbHashtoFile.TabIndex = 3
        Me.pbHashtoFile.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbHashtoFile, "Select destination (file/folder)")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Location = New System.Drawing.Point(97, 15)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 26)
        Me.Panel1.TabIndex = 8
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.radhashfileFile)
        Me.FlowLayoutPanel1.Controls.Add(Me.radhashfileFolder)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(120, 26)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.FlowLayoutPanel1, "Save to a file or folder (folder will output the HASH as the filename)")
        '
        'radhashfileFile
        '
        Me.radhashfileFile.AutoSize = True
        Me.radhashfileFile.Checked = True
        Me.radhashfileFile.Enabled = False
        Me.radhashfileFile.Location = New System.Drawing.Point(3, 3)
        Me.radhashfileFile.Name = "radhashfileFile"
        Me.radhashfileFile.Size = New System.Drawing.Size(41, 17)
        Me.radhashfileFile.TabIndex = 12
        Me.radhashfileFile.TabStop = True
        Me.radhashfileFile.Text = "File"
        Me.radhashfileFile.UseVisualStyleBackColor = True
        '
        'radhashfileFolder
        '
        Me.radhashfileFolder.AutoSize = True
        Me.radhashfileFolder.Enabled = False
        Me.radhashfileFolder.Location = New System.Drawing.Point(50, 3)
        Me.radhashfileFolder.Name = "radhashfileFolder"
        Me.radhashfileFolder.Size = New System.Drawing.Size(54, 17)
        Me.radhashfileFolder.TabIndex = 13
        Me.radhashfileFolder.Text = "Folder"
        Me.radhashfileFolder.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(170, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Append with:"
        Me.ToolTip1.SetToolTip(Me.Label1, "Append to the hash:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\n = new line" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "f = filename")
        '
        'txtAppend
        '
        Me.txtAppend.Enabled = False
        Me.txtAppend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAppend.ForeColor = System.Drawing.Color.Green
        Me.txtAppend.Location = New System.Drawing.Point(240, 112)
        Me.txtAppend.Name = "txtAppend"
        Me.txtAppend.Size = New System.Drawing.Size(33, 20)
        Me.txtAppend.TabIndex = 18
        Me.txtAppend.Text = "\n"
        Me.ToolTip1.SetToolTip(Me.txtAppend, "Append to the hash:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\n = new line" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "f = filename")
        '
        'chkAppend
        '
        Me.chkAppend.AutoSize = True
        Me.chkAppend.Enabled = False
        Me.chkAppend.Location = New System.Drawing.Point(9, 114)
        Me.chkAppend.Name = "chkAppend"
        Me.chkAppend.Size = New System.Drawing.Size(144, 17)
        Me.chkAppend.TabIndex = 17
        Me.chkAppend.Text = "Append to file (APPEND)"
        Me.ToolTip1.SetToolTip(Me.chkAppend, "Append the HASH to the file")
        Me.chkAppend.UseVisualStyleBackColor = True
        '
        'chkUI
        '
        Me.chkUI.AutoSize = True
        Me.chkUI.Enabled = False
        Me.chkUI.Location = New System.Drawing.Point(9, 137)
        Me.chkUI.Name = "chkUI"
        Me.chkUI.Size = New System.Drawing.Size(142, 17)
        Me.chkUI.TabIndex = 19
        Me.chkUI.Text = "Use OS notifications (UI)"
        Me.ToolTip1.SetToolTip(Me.chkUI, "UI - All internal windows dialogs will display if required")
        Me.chkUI.UseVisualStyleBackColor = True
        '
        'txtOutputPath
        '
        Me.txtOutputPath.Enabled = False
        Me.txtOutputPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutputPath.ForeColor = System.Drawing.Color.Green
        Me.txtOutputPath.Location = New System.Drawing.Point(150, 41)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.Size = New System.Drawing.Size(461, 20)
        Me.txtOutputPath.TabIndex = 14
        Me.txtOutputPath.Text = "Hash to file path (file or folder)"
        Me.ToolTip1.SetToolTip(Me.txtOutputPath, "Enter the destination file or folder.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Folder will create a file wi" & _
                "th the name or the HASH.")
        '
        'chkHashtoFile
        '
        Me.chkHashtoFile.AutoSize = True
        Me.chkHashtoFile.Location = New System.Drawing.Point(9, 19)
        Me.chkHashtoFile.Name = "chkHashtoFile"
        Me.chkHashtoFile.Size = New System.Drawing.Size(82, 17)
        Me.chkHashtoFile.TabIndex = 11
        Me.chkHashtoFile.Text = "Save to File"
        Me.ToolTip1.SetToolTip(Me.chkHashtoFile, "Save the hash output to file")
        Me.chkHashtoFile.UseVisualStyleBackColor = True
        '
        'lblHashtoFile
        '
        Me.lblHashtoFile.AutoSize = True
        Me.lblHashtoFile.Enabled = False
        Me.lblHashtoFile.Location = New System.Drawing.Point(6, 45)
        Me.lblHashtoFile.Name = "lblHashtoFile"
        Me.lblHashtoFile.Size = New System.Drawing.Size(109, 13)
        Me.lblHashtoFile.TabIndex = 1
        Me.lblHashtoFile.Text = "The hash destination:"
        '
        'FLPhashsource
        '
        Me.FLPhashsource.Controls.Add(Me.radHashSourceFile)
        Me.FLPhashsource.Controls.Add(Me.radHashSourceFolder)
        Me.FLPhashsource.Controls.Add(Me.radHashSourceFolderRecursive)
        Me.FLPhashsource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLPhashsource.Location = New System.Drawing.Point(0, 0)
        Me.FLPhashsource.Name = "FLPhashsource"
        Me.FLPhashsource.Size = New System.Drawing.Size(228, 26)
        Me.FLPhashsource.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.FLPhashsource, "Select the source to hash - A file or the contents of a folder")
        '
        'radHashSourceFile
        '
        Me.radHashSourceFile.AutoSize = True
        Me.radHashSourceFile.Checked = True
        Me.radHashSourceFile.Location = New System.Drawing.Point(3, 3)
        Me.radHashSourceFile.Name = "radHashSourceFile"
        Me.radHashSourceFile.Size = New System.Drawing.Size(41, 17)
        Me.radHashSourceFile.TabIndex = 5
        Me.radHashSourceFile.TabStop = True
        Me.radHashSourceFile.Text = "File"
        Me.ToolTip1.SetToolTip(Me.radHashSourceFile, "The hash source is a file")
        Me.radHashSourceFile.UseVisualStyleBackColor = True
        '
        'radHashSourceFolder
        '
        Me.radHashSourceFolder.AutoSize = True
        Me.radHashSourceFolder.Location = New System.Drawing.Point(50, 3)
        Me.radHashSourceFolder.Name = "radHashSourceFolder"
        Me.radHashSourceFolder.Size = New System.Drawing.Size(54, 17)
        Me.radHashSourceFolder.TabIndex = 6
        Me.radHashSourceFolder.Text = "Folder"
        Me.ToolTip1.SetToolTip(Me.radHashSourceFolder, "Each file in a folder")
        Me.radHashSourceFolder.UseVisualStyleBackColor = True
        '
        'radHashSourceFolderRecursive
        '
        Me.radHashSourceFolderRecursive.AutoSize = True
        Me.radHashSourceFolderRecursive.Location = New System.Drawing.Point(110, 3)
        Me.radHashSourceFolderRecursive.Name = "radHashSourceFolderRecursive"
        Me.radHashSourceFolderRecursive.Size = New System.Drawing.Size(111, 17)
        Me.radHashSourceFolderRecursive.TabIndex = 7
        Me.radHashSourceFolderRecursive.Text = "Folder (Recursive)"
        Me.ToolTip1.SetToolTip(Me.radHashSourceFolderRecursive, "Each file in each folder")
        Me.radHashSourceFolderRecursive.UseVisualStyleBackColor = True
        '
        'lblWildcard
        '
        Me.lblWildcard.AutoSize = True
        Me.lblWildcard.Enabled = False
        Me.lblWildcard.Location = New System.Drawing.Point(227, 17)
        Me.lblWildcard.Name = "lblWildcard"
        Me.lblWildcard.Size = New System.Drawing.Size(52, 13)
        Me.lblWildcard.TabIndex = 9
        Me.lblWildcard.Text = "Wildcard:"
        Me.ToolTip1.SetToolTip(Me.lblWildcard, "The search string to match against the names of files in path." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The wildcard can be a c" & _
                "ombination of valid literal path and wildcard (* and ?) characters" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It doesn't support regula" & _
                "r expressions.")
        '
        'txtWildCard
        '
        Me.txtWildCard.Enabled = False
        Me.txtWildCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWildCard.ForeColor = System.Drawing.Color.Green
        Me.txtWildCard.Location = New System.Drawing.Point(285, 13)
        Me.txtWildCard.Name = "txtWildCard"
        Me.txtWildCard.Size = New System.Drawing.Size(54, 20)
        Me.txtWildCard.TabIndex = 8
        Me.txtWildCard.Text = "*"
        Me.ToolTip1.SetToolTip(Me.txtWildCard, "The search string to match against the names of files in path." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The wildcard can be a c" & _
                "ombination of valid literal path and wildcard (* and ?) characters" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It doesn't support regula" & _
                "r expressions.")
        '
        'btnHash
        '
        Me.btnHash.BackColor = System.Drawing.Color.White
        Me.btnHash.Image = My.Resources.Resources.hash
        Me.btnHash.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHash.Location = New System.Drawing.Point(6, 420)
        Me.btnHash.Name = "btnHash"
        Me.btnHash.Size = New System.Drawing.Size(72, 38)
        Me.btnHash.TabIndex = 20
        Me.btnHash.Text = "          Run!"
        Me.ToolTip1.SetToolTip(Me.btnHash, "Run the File Hash!")
        Me.btnHash.UseVisualStyleBackColor = False
        '
        'PBhashsource
        '
        Me.PBhashsource.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBhashsource.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBhashsource.Image = My.Resources.Resources.folder_old_1
        Me.PBhashsource.Location = New System.Drawing.Point(99, 40)
        Me.PBhashsource.Name = "PBhashsource"
        Me.PBhashsource.Size = New System.Drawing.Size(25, 23)
        Me.PBhashsource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBhashsource.TabIndex = 6
        Me.PBhashsource.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBhashsource, "Select source (file/folder)")
        '
        'GBCommand
        '
        Me.GBCommand.Controls.Add(Me.lblCommand)
        Me.GBCommand.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBCommand.Location = New System.Drawing.Point(0, 342)
        Me.GBCommand.Name = "GBCommand"
        Me.GBCommand.Size = New System.Drawing.Size(623, 69)
        Me.GBCommand.TabIndex = 7
        Me.GBCommand.TabStop = False
        Me.GBCommand.Text = "Command"
        '
        'lblCommand
        '
        Me.lblCommand.AutoSize = True
        Me.lblCommand.Location = New System.Drawing.Point(6, 26)
        Me.lblCommand.Name = "lblCommand"
        Me.lblCommand.Size = New System.Drawing.Size(199, 13)
        Me.lblCommand.TabIndex = 2
        Me.lblCommand.Text = "<source>::<hash>::<destination>::<args>"
        '
        'GBSource
        '
        Me.GBSource.Controls.Add(Me.lblWildcard)
        Me.GBSource.Controls.Add(Me.txtWildCard)
        Me.GBSource.Controls.Add(Me.PBhashsource)
        Me.GBSource.Controls.Add(Me.txtHashSource)
        Me.GBSource.Controls.Add(Me.lblHashSource)
        Me.GBSource.Controls.Add(Me.PanelHashSource)
        Me.GBSource.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBSource.Location = New System.Drawing.Point(0, 46)
        Me.GBSource.Name = "GBSource"
        Me.GBSource.Size = New System.Drawing.Size(623, 68)
        Me.GBSource.TabIndex = 8
        Me.GBSource.TabStop = False
        Me.GBSource.Text = "Hash Source"
        '
        'txtHashSource
        '
        Me.txtHashSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHashSource.ForeColor = System.Drawing.Color.Green
        Me.txtHashSource.Location = New System.Drawing.Point(130, 42)
        Me.txtHashSource.Name = "txtHashSource"
        Me.txtHashSource.Size = New System.Drawing.Size(481, 20)
        Me.txtHashSource.TabIndex = 9
        Me.txtHashSource.Text = "Hash source path (file or folder)"
        '
        'lblHashSource
        '
        Me.lblHashSource.AutoSize = True
        Me.lblHashSource.Location = New System.Drawing.Point(4, 45)
        Me.lblHashSource.Name = "lblHashSource"
        Me.lblHashSource.Size = New System.Drawing.Size(90, 13)
        Me.lblHashSource.TabIndex = 4
        Me.lblHashSource.Text = "The hash source:"
        '
        'PanelHashSource
        '
        Me.PanelHashSource.Controls.Add(Me.FLPhashsource)
        Me.PanelHashSource.Location = New System.Drawing.Point(0, 11)
        Me.PanelHashSource.Name = "PanelHashSource"
        Me.PanelHashSource.Size = New System.Drawing.Size(228, 26)
        Me.PanelHashSource.TabIndex = 0
        '
        'SFDialog
        '
        Me.SFDialog.OverwritePrompt = False
        Me.SFDialog.Title = "Hash Source - Select the file to hash"
        '
        'OFileDialog
        '
        Me.OFileDialog.Title = "Hash to File - Select destination"
        '
        'FileHashDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(623, 466)
        Me.Controls.Add(Me.btnHash)
        Me.Controls.Add(Me.GBCommand)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GBSource)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.ForestGreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileHashDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Hash - Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.FLPHash.ResumeLayout(False)
        Me.FLPHash.PerformLayout()
        Me.PanelPB.ResumeLayout(False)
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.pbHashtoFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FLPhashsource.ResumeLayout(False)
        Me.FLPhashsource.PerformLayout()
        CType(Me.PBhashsource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBCommand.ResumeLayout(False)
        Me.GBCommand.PerformLayout()
        Me.GBSource.ResumeLayout(False)
        Me.GBSource.PerformLayout()
        Me.PanelHashSource.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelPB As System.Windows.Forms.Panel
    Friend WithEvents pbInfo As System.Windows.Forms.PictureBox
    Friend WithEvents chkNoCreate As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents FLPHash As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents radMd5 As System.Windows.Forms.RadioButton
    Friend WithEvents radSha1 As System.Windows.Forms.RadioButton
    Friend WithEvents radsha256 As System.Windows.Forms.RadioButton
    Friend WithEvents radsha384 As System.Windows.Forms.RadioButton
    Friend WithEvents radsha512 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHashVariable As System.Windows.Forms.TextBox
    Friend WithEvents lblHashtoVar As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pbHashtoFile As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents chkHashtoFile As System.Windows.Forms.CheckBox
    Friend WithEvents lblHashtoFile As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAppend As System.Windows.Forms.TextBox
    Friend WithEvents chkAppend As System.Windows.Forms.CheckBox
    Friend WithEvents chkUI As System.Windows.Forms.CheckBox
    Friend WithEvents GBCommand As System.Windows.Forms.GroupBox
    Friend WithEvents lblCommand As System.Windows.Forms.Label
    Friend WithEvents GBSource As System.Windows.Forms.GroupBox
    Friend WithEvents PBhashsource As System.Windows.Forms.PictureBox
    Friend WithEvents txtHashSource As System.Windows.Forms.TextBox
    Friend WithEvents lblHashSource As System.Windows.Forms.Label
    Friend WithEvents PanelHashSource As System.Windows.Forms.Panel
    Friend WithEvents FLPhashsource As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents radHashSourceFile As System.Windows.Forms.RadioButton
    Friend WithEvents radHashSourceFolder As System.Windows.Forms.RadioButton
    Friend WithEvents OFolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents radhashfileFile As System.Windows.Forms.RadioButton
    Friend WithEvents radhashfileFolder As System.Windows.Forms.RadioButton
    Friend WithEvents SFDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents radHashSourceFolderRecursive As System.Windows.Forms.RadioButton
    Friend WithEvents lblWildcard As System.Windows.Forms.Label
    Friend WithEvents txtWildCard As System.Windows.Forms.TextBox
    Friend WithEvents btnHash As System.Windows.Forms.Button
End Class
