' A Windows Forms dialog that builds a "::"-delimited file hash command from the user's choices of
' source, algorithm, result variable and optional file output. Every control event updates a
' private field and then calls ReturnCommandText, which rebuilds the whole command from those
' fields; SetText_lblCommand shows it in lblCommand as a live preview. The label text is the
' single source of truth for the result: OK validates the fields, strips the display line break
' and stores the command in strHashResultReturn, while btnHash runs the same text right away
' through Main.RunMacroAction.
Imports System.Windows.Forms
Public Class FileHashDialog
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    'Variables
    Public Property strHashResultReturn As String

    ''' <summary>
    ''' The field defaults must match the controls' initial states, because the first preview is
    ''' built from these values at Load, before any control event has fired.
    ''' </summary>
    Private strHashAlg As String = "SHA512"
    ''' <summary>
    ''' Holds the name of the variable that receives the hash. OK requires it to start and end with
    ''' '%'.
    ''' </summary>
    Private strHashVar As String = "%HASH%"
    Private strOutputPath As String
    Private strHashSource As String
    Private strWildCard As String = "*"

    ''' <summary>
    ''' Together with boolRecursive, this encodes the three source radios: file (True, False),
    ''' folder (False, False) and recursive folder (False, True).
    ''' </summary>
    Private boolHashSourceFile As Boolean = True  'If false, hash source is a folder
    Private boolHashtoFile As Boolean = False     'Default, output to variable
    Private boolNoOverwrite As Boolean = False
    Private boolNoCreate As Boolean = False
    Private boolRecursive As Boolean = False
    Private boolAppend As Boolean = False
    ''' <summary>
    ''' VB does not process escape sequences, so this default is the two literal characters
    ''' backslash and n, not a newline. It is emitted only after the APPEND flag.
    ''' </summary>
    Private strAppend As String = "\n"
    Private boolUI As Boolean = False


    'Functions & Routines
    Private Sub FileHashDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Builds the first preview from the field defaults, so the label is filled before the user
        ' changes anything.
        SetText_lblCommand(ReturnCommandText())
        ' This only enables the checkbox and does not check it. boolHashtoFile stays False, so the
        ' initial preview is the hash-to-variable form.
        chkHashtoFile.Enabled = True 'HashtoFile is Default
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        'Check required options are filled out

        If strHashSource = "" Then
            ' In VB, comparing Nothing to "" gives True, so a source that was never picked or
            ' typed also fails here.
            MsgBox("The hash source must be a file or folder.", vbExclamation, "File Hash - Hash Source")
            Exit Sub
        End If
        ' The non-short-circuit Or evaluates both tests. For example, "HASH%" fails the StartsWith
        ' test and "%HASH" fails the EndsWith test, and either one blocks OK.
        If Not strHashVar.StartsWith("%") Or Not strHashVar.EndsWith("%") Then
            MsgBox("The hash variable must start and end with '%' and be a valid variable of string type.", vbExclamation, "File Hash - Hash Variable")
            Exit Sub
        End If
        ' The output path is required only in file mode, because ReturnCommandText leaves it out
        ' entirely when hashing to a variable.
        If boolHashtoFile = True Then
            'If the hash is being saved to a file, then these optoins MUST be present
            If strOutputPath = "" Then
                MsgBox("The hash destination must be a file or folder.", vbExclamation, "File Hash - Hash Destination")
                Exit Sub
            End If
        End If

        'If all OK
        If lblCommand.Text.Length > 110 Then
            'Remove the CRLF from the file hash command
            strHashResultReturn = lblCommand.Text.Replace(vbCrLf, "")
        Else
            ' Reading back from the label, not rebuilding, means the returned command is exactly
            ' what the user last saw previewed.
            strHashResultReturn = lblCommand.Text
        End If

        ' The caller should read strHashResultReturn only when the dialog returns OK. On Cancel it
        ' is never assigned by this form.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Delegate matching SetText_lblCommand's signature, so that the method can marshal itself onto
    ''' the UI thread through Invoke.
    ''' </summary>
    Public Delegate Sub settextcallback(ByVal [text] As String)

    ' This method demonstrates a pattern for making thread-safe
    ' calls on a Windows Forms control. 
    ' If the calling thread is different than the GUI thread,
    ' this method invokes itself on the GUI thread.
    Public Sub SetText_lblCommand(ByVal [text] As String)
        ' InvokeRequired compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        Try
            If lblCommand.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_lblCommand)
                ' Re-enters this same method on the control's thread, where InvokeRequired is
                ' False and the else branch sets the text. Any exception is caught below and
                ' discarded, leaving the label as it was.
                Me.Invoke(d, New Object() {[text]})
            Else
                lblCommand.Text = [text]
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the command fresh from the fields on every call. Because nothing is cached, the order
    ''' of calls from the event handlers does not matter.
    ''' </summary>
    Private Function ReturnCommandText() As String
        Dim strCmd As String
        Dim strDelim As String = "::"

        ' File mode collects optional flags into a suffix in this fixed order: UI, RECURSIVE,
        ' WILDCARD, NOOVERWRITE, NOCREATE, APPEND followed by its text. The four required fields
        ' are then put in front of that suffix.
        If boolHashtoFile = True Then
            'If the hash is being saved to a file, then these optoins MUST be present

            'UI flag?
            If boolUI Then strCmd = strDelim + "UI"
            'Recursive flag?
            If boolRecursive Then strCmd = strCmd + strDelim + "RECURSIVE"

            ' A wildcard applies only to folder sources, whether recursive or not. A single-file
            ' source never emits it.
            If Not boolHashSourceFile Then
                'Wildcard
                strCmd = strCmd + strDelim + "WILDCARD=" + strWildCard
            End If
            'No Overwrite flag?
            If boolNoOverwrite Then strCmd = strCmd + strDelim + "NOOVERWRITE"
            'No Create flag?
            If boolNoCreate Then strCmd = strCmd + strDelim + "NOCREATE"
            'APPEND with flag?
            If boolAppend Then strCmd = strCmd + strDelim + "APPEND" + strDelim + strAppend

            ' For example, with source C:\a, SHA512, %HASH%, output C:\out.txt and only NOCREATE
            ' set, this gives C:\a::SHA512::%HASH%::C:\out.txt::NOCREATE.
            strCmd = strHashSource + strDelim + strHashAlg + strDelim + strHashVar + strDelim + strOutputPath + strCmd
        Else
            ' In variable mode only RECURSIVE and WILDCARD can follow the three required fields.
            ' The output path and the file-only flags are ignored even if they were set earlier.
            Dim boolIsArgument As Boolean

            'RECURSIVE flag?
            If boolRecursive Then
                strCmd = strDelim + "RECURSIVE"
                boolIsArgument = True
            End If
            If Not boolHashSourceFile Then
                'Wildcard
                strCmd = strCmd + strDelim + "WILDCARD=" + strWildCard
                boolIsArgument = True
            End If

            If boolIsArgument = True Then
                strCmd = strHashSource + strDelim + strHashAlg + strDelim + strHashVar + strCmd
            Else
                ' With no flag set, the command is just source::algorithm::variable, for example
                ' C:\a.txt::MD5::%HASH%.
                strCmd = strHashSource + strDelim + strHashAlg + strDelim + strHashVar
            End If
        End If

        ' Only the preview gets wrapped: a 130-character command has a CRLF inserted after
        ' character 110, making 132 characters over two lines. OK and btnHash remove every CRLF
        ' whenever the label is longer than 110 characters, restoring the original 130.
        If strCmd.Length > 110 Then
            strCmd = strCmd.Insert(110, vbCrLf)
        End If
        Return strCmd

    End Function

    'Pictureboxes + Panels
    Private Sub pbHashtoFile_Click(sender As Object, e As EventArgs) Handles pbHashtoFile.Click
        ' The output picker does nothing in variable mode; the click then only refreshes the
        ' preview.
        If boolHashtoFile = True Then       'If hash is being saved to a file, then open the SFD
            If radhashfileFile.Checked Then
                'Save To File
                SFDialog.Title = "Hash to File - Select destination file"

                ' SFDialog is shared with the hash source picker, so its title and overwrite
                ' prompt are reset on each use. Here the prompt is on because this is a
                ' destination.
                SFDialog.OverwritePrompt = True

                If SFDialog.ShowDialog() = DialogResult.OK AndAlso SFDialog.FileName <> "" Then
                    strOutputPath = SFDialog.FileName
                    ' Writing the textbox also fires txtOutputPath_TextChanged, which sets
                    ' strOutputPath again and refreshes the preview.
                    txtOutputPath.Text = strOutputPath
                End If

            Else
                'Save To Folder
                If OFolderDialog.ShowDialog = DialogResult.OK AndAlso OFolderDialog.SelectedPath <> "" Then
                    strOutputPath = OFolderDialog.SelectedPath
                    txtOutputPath.Text = strOutputPath
                End If
            End If

        End If

        SetText_lblCommand(ReturnCommandText())
    End Sub

    Private Sub PBhashsource_Click(sender As Object, e As EventArgs) Handles PBhashsource.Click
        ' The folder dialog is used for both folder modes. Recursion comes from boolRecursive, not
        ' from the choice made here.
        If boolHashSourceFile = True Then
            'Select a file hash source
            SFDialog.Title = "Hash Source - Select the file to hash"

            ' Turned off because the chosen source file is only read, so warning about replacing
            ' it would be misleading.
            SFDialog.OverwritePrompt = False

            If SFDialog.ShowDialog() = DialogResult.OK AndAlso SFDialog.FileName <> "" Then
                strHashSource = SFDialog.FileName
                txtHashSource.Text = strHashSource
            End If

        Else
            'Select a folder hash source (non/recursive)
            If OFolderDialog.ShowDialog = DialogResult.OK AndAlso OFolderDialog.SelectedPath <> "" Then
                strHashSource = OFolderDialog.SelectedPath
                txtHashSource.Text = strHashSource
            End If
        End If

        SetText_lblCommand(ReturnCommandText())
    End Sub

    Private Sub pbInfo_Click(sender As Object, e As EventArgs) Handles pbInfo.Click
        ' Opens a fixed web address through the shell's default handler.
        System.Diagnostics.Process.Start("https://www.vendor-site.example/conditions.html#filehash")
    End Sub

    'Change to Hash Alg
    Private Sub radMd5_CheckedChanged(sender As Object, e As EventArgs) Handles radMd5.CheckedChanged
        ' CheckedChanged fires on both the radio being unchecked and the one being checked, so the
        ' guard lets only the newly selected radio set the algorithm. The preview is still
        ' refreshed on both events.
        If radMd5.Checked = True Then strHashAlg = "MD5"

        SetText_lblCommand(ReturnCommandText())
    End Sub
    Private Sub radSha1_CheckedChanged(sender As Object, e As EventArgs) Handles radSha1.CheckedChanged
        If radSha1.Checked = True Then strHashAlg = "SHA1"

        SetText_lblCommand(ReturnCommandText())
    End Sub
    Private Sub radsha256_CheckedChanged(sender As Object, e As EventArgs) Handles radsha256.CheckedChanged
        If radsha256.Checked = True Then strHashAlg = "SHA256"

        SetText_lblCommand(ReturnCommandText())
    End Sub
    Private Sub radsha384_CheckedChanged(sender As Object, e As EventArgs) Handles radsha384.CheckedChanged
        If radsha384.Checked = True Then strHashAlg = "SHA384"

        SetText_lblCommand(ReturnCommandText())
    End Sub
    Private Sub radsha512_CheckedChanged(sender As Object, e As EventArgs) Handles radsha512.CheckedChanged
        If radsha512.Checked = True Then strHashAlg = "SHA512"

        SetText_lblCommand(ReturnCommandText())
    End Sub

    'Hash Source
    Private Sub radHashSourceFile_CheckedChanged(sender As Object, e As EventArgs) Handles radHashSourceFile.CheckedChanged
        If radHashSourceFile.Checked Then
            'File
            boolHashSourceFile = True
            ' Switching to a single file also clears recursion, so a RECURSIVE flag left from the
            ' recursive-folder radio cannot leak into the command.
            txtWildCard.Enabled = False
            lblWildcard.Enabled = False
            boolRecursive = False
        End If

        SetText_lblCommand(ReturnCommandText())
    End Sub

    Private Sub radHashSourceFolder_CheckedChanged(sender As Object, e As EventArgs) Handles radHashSourceFolder.CheckedChanged
        If radHashSourceFolder.Checked Then
            'Folder
            boolHashSourceFile = False
            ' Clearing recursion here matters because the radios can be switched directly from
            ' recursive to plain folder.
            boolRecursive = False
            txtWildCard.Enabled = True
            lblWildcard.Enabled = True
        End If

        SetText_lblCommand(ReturnCommandText())
    End Sub

    Private Sub radHashSourceFolderRecursive_CheckedChanged(sender As Object, e As EventArgs) Handles radHashSourceFolderRecursive.CheckedChanged
        If radHashSourceFolderRecursive.Checked Then
            'Folder - recursive
            boolHashSourceFile = False
            boolRecursive = True
            txtWildCard.Enabled = True
            lblWildcard.Enabled = True
        End If

        SetText_lblCommand(ReturnCommandText())
    End Sub

    'Hash to?
    Private Sub chkHashtoFile_CheckedChanged(sender As Object, e As EventArgs) Handles chkHashtoFile.CheckedChanged
        ' The output controls are only enabled or disabled, never cleared. Their values and flags
        ' survive a round trip, but ReturnCommandText ignores them in variable mode.
        If chkHashtoFile.CheckState = CheckState.Checked Then
            'Hash to file
            boolHashtoFile = True
            radhashfileFile.Enabled = True
            radhashfileFolder.Enabled = True
            chkNoOverwrite.Enabled = True
            chkNoCreate.Enabled = True
            chkAppend.Enabled = True
            txtAppend.Enabled = True
            chkUI.Enabled = True
            pbHashtoFile.Enabled = True
            txtOutputPath.Enabled = True
            lblHashtoFile.Enabled = True
        Else
            'Hash to variable
            boolHashtoFile = False
            boolHashtoFile = False
            radhashfileFile.Enabled = False
            radhashfileFolder.Enabled = False
            chkNoOverwrite.Enabled = False
            chkNoCreate.Enabled = False
            chkAppend.Enabled = False
            txtAppend.Enabled = False
            chkUI.Enabled = False
            pbHashtoFile.Enabled = False
            txtOutputPath.Enabled = False
            lblHashtoFile.Enabled = False
        End If

        SetText_lblCommand(ReturnCommandText())
    End Sub

    'Options
    Private Sub chkNoOverwrite_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoOverwrite.CheckedChanged
        ' Each option checkbox simply mirrors its state into a field. Whether the flag is emitted
        ' still depends on boolHashtoFile in ReturnCommandText.
        If chkNoOverwrite.CheckState = CheckState.Checked Then
            'Yes
            boolNoOverwrite = True
        Else
            boolNoOverwrite = False
        End If
        SetText_lblCommand(ReturnCommandText())
    End Sub
    Private Sub chkNoCreate_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoCreate.CheckedChanged
        If chkNoCreate.CheckState = CheckState.Checked Then
            'Yes
            boolNoCreate = True
        Else
            boolNoCreate = False
        End If
        SetText_lblCommand(ReturnCommandText())
    End Sub
    Private Sub chkAppend_CheckedChanged(sender As Object, e As EventArgs) Handles chkAppend.CheckedChanged
        If chkAppend.CheckState = CheckState.Checked Then
            'Yes
            boolAppend = True
        Else
            boolAppend = False
        End If
        SetText_lblCommand(ReturnCommandText())
    End Sub
    Private Sub chkUI_CheckedChanged(sender As Object, e As EventArgs) Handles chkUI.CheckedChanged
        If chkUI.CheckState = CheckState.Checked Then
            'Yes
            boolUI = True
        Else
            boolUI = False
        End If
        SetText_lblCommand(ReturnCommandText())
    End Sub

    'Text Changes
    Private Sub txtHashVariable_TextChanged(sender As Object, e As EventArgs) Handles txtHashVariable.TextChanged
        ' Typed text is taken as is. The '%' delimiters are checked only when OK is pressed, so
        ' the preview may show an invalid variable.
        strHashVar = txtHashVariable.text
        SetText_lblCommand(ReturnCommandText())
    End Sub

    Private Sub txtOutputPath_TextChanged(sender As Object, e As EventArgs) Handles txtOutputPath.TextChanged
        strOutputPath = txtOutputPath.Text
        SetText_lblCommand(ReturnCommandText())
    End Sub

    Private Sub txtAppend_TextChanged(sender As Object, e As EventArgs) Handles txtAppend.TextChanged
        strAppend = txtAppend.Text
        SetText_lblCommand(ReturnCommandText())
    End Sub

    Private Sub txtHashSource_TextChanged(sender As Object, e As EventArgs) Handles txtHashSource.TextChanged
        strHashSource = txtHashSource.Text
        SetText_lblCommand(ReturnCommandText())
    End Sub
    Private Sub txtWildCard_TextChanged(sender As Object, e As EventArgs) Handles txtWildCard.TextChanged
        ' Wildcard edits are ignored while the source is a single file, so strWildCard keeps its
        ' last folder-mode value, "*" by default.
        If Not boolHashSourceFile Then
            strWildCard = txtWildCard.Text
            SetText_lblCommand(ReturnCommandText())
        End If
    End Sub

    'Click to clear the text boxes
    Private Sub txtHashSource_Click(sender As Object, e As EventArgs) Handles txtHashSource.Click
        ' Clears the placeholder on the first click. The assignment also fires TextChanged, which
        ' sets strHashSource to "".
        If txtHashSource.Text = "Hash source path (file or folder)" Then
            txtHashSource.Text = ""
            SetText_lblCommand(ReturnCommandText())
        End If

    End Sub

    Private Sub txtOutputPath_Click(sender As Object, e As EventArgs) Handles txtOutputPath.Click
        If txtOutputPath.Text = "Hash to file path (file or folder)" Then
            ' No explicit refresh is needed here, because txtOutputPath_TextChanged rebuilds the
            ' preview when the text changes.
            txtOutputPath.Text = ""
        End If
    End Sub

    'Runs the Hash
    Private Sub btnHash_Click(sender As Object, e As EventArgs) Handles btnHash.Click
        Dim strCommand As String
        ' This uses the same unwrap rule as OK, so the confirmed command and the run command are
        ' the label text with the display CRLF removed.
        If lblCommand.Text.Length > 110 Then
            'Remove the CRLF from the file hash command
            strCommand = lblCommand.Text.Replace(vbCrLf, "")
        Else
            strCommand = lblCommand.Text
        End If
        Dim dialog As MsgBoxResult = MsgBox("Are you sure you want to run this hash?" + vbCrLf + vbCrLf + "FILE HASH" + strDelim + strCommand, MsgBoxStyle.YesNo, "File Hash - Run")

        ' Running happens only after an explicit Yes. The dialog stays open and
        ' strHashResultReturn is not set, so this path is independent of OK.
        If dialog = Microsoft.VisualBasic.MsgBoxResult.Yes Then
            'Run
            Main.RunMacroAction("X " + strDelim + "RUN ACTION" + strDelim + "FILE HASH" + strDelim + strCommand, False)
        End If
    End Sub
End Class
