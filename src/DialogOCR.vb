''' <summary>
''' Modal builder of the OCR value used by the OCR object and the OCR action: the source
''' ("from image path", "from folder path" or "at location [X:x Y:y W:w H:h]"), the optional
''' outputs ("to string %VAR%", "to file path", "to file append path") and the language
''' ("lang eng"), joined by "::" as Condition_Run_OCR reads them. OK hands the value back in
''' strOCR.
''' </summary>
Public Class DialogOCR

    Public Property strOCR As String
    ''' <summary>
    ''' The condition editor clears it after OK on the OCR object; the dialog does not read it.
    ''' </summary>
    Public Property boolOCRIF As Boolean

    Private Sub DialogOCR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If boolIsOnTop Then
            Dim intRet As Long = SetTopMostWindow(Me.Handle, True)
        End If
        doOutput()
    End Sub

    Private Sub doOutput()
        Dim lstItems As New List(Of String)
        If radImage.Checked Then
            lstItems.Add("from image " & txtSource.Text.Trim)
        ElseIf radFolder.Checked Then
            lstItems.Add("from folder " & txtSource.Text.Trim)
        Else
            lstItems.Add("at location " & txtSource.Text.Trim)
        End If
        If chkToString.Checked Then lstItems.Add("to string " & txtToString.Text.Trim)
        If chkToFile.Checked Then
            If chkAppend.Checked Then
                lstItems.Add("to file append " & txtToFile.Text.Trim)
            Else
                lstItems.Add("to file " & txtToFile.Text.Trim)
            End If
        End If
        ' The language item is always written, so the value always holds "::" and is read as a
        ' command rather than as a bare image path.
        lstItems.Add("lang " & If(txtLang.Text.Trim = "", "eng", txtLang.Text.Trim))
        rtxtOutput.Text = String.Join("::", lstItems)
    End Sub

    Private Sub Inputs_Changed(sender As Object, e As EventArgs) Handles radImage.CheckedChanged, radFolder.CheckedChanged, radLocation.CheckedChanged,
            txtSource.TextChanged, chkToString.CheckedChanged, txtToString.TextChanged, chkToFile.CheckedChanged, txtToFile.TextChanged,
            chkAppend.CheckedChanged, txtLang.TextChanged
        doOutput()
    End Sub

    ''' <summary>
    ''' Picks the source: an image file, a folder, or a screen area through DialogPictureArea.
    ''' </summary>
    Private Sub btnSource_Click(sender As Object, e As EventArgs) Handles btnSource.Click
        If radImage.Checked Then
            If OFDOCR.ShowDialog() = System.Windows.Forms.DialogResult.OK Then txtSource.Text = OFDOCR.FileName
        ElseIf radFolder.Checked Then
            If FBDOCR.ShowDialog() = System.Windows.Forms.DialogResult.OK Then txtSource.Text = FBDOCR.SelectedPath
        Else
            If DialogPictureArea.ShowDialog() = System.Windows.Forms.DialogResult.OK Then txtSource.Text = DialogPictureArea.strPictureAreaRange
        End If
    End Sub

    Private Sub btnToFile_Click(sender As Object, e As EventArgs) Handles btnToFile.Click
        If SFDOCR.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtToFile.Text = SFDOCR.FileName
            chkToFile.Checked = True
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtSource.Text.Trim = "" Then
            MsgBox("Select the image, folder or screen area to read.", MsgBoxStyle.Exclamation, "OCR - Source")
            txtSource.Select()
            Return
        End If
        If (chkToString.Checked And txtToString.Text.Trim = "") Or (chkToFile.Checked And txtToFile.Text.Trim = "") Then
            MsgBox("Enter the variable or the file the text goes to.", MsgBoxStyle.Exclamation, "OCR - Output")
            Return
        End If
        doOutput()
        strOCR = rtxtOutput.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
