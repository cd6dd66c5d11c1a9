''' <summary>
''' Modal builder of the image value used by the DETECT IMAGE object (boolDetectImage = True) and
''' the MOUSE TO IMAGE action (boolDetectImage = False): "image path" optionally followed by the
''' screen area to search, "image path::X:x Y:y Width:w Height:h". OK hands the value back in
''' strMouseToImage.
''' </summary>
Public Class DialogMouseToImage

    ''' <summary>
    ''' Written only by OK, as the text built by doOutput. Cancel leaves whatever value it already
    ''' held, so callers read it after an OK result.
    ''' </summary>
    Public Property strMouseToImage As String
    ''' <summary>
    ''' Read only in Load, to choose the window title. The value built has the same form for both
    ''' uses.
    ''' </summary>
    Public Property boolDetectImage As Boolean

    Private Sub DialogMouseToImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If boolIsOnTop Then
            Dim intRet As Long = SetTopMostWindow(Me.Handle, True)
        End If
        If boolDetectImage Then
            Me.Text = "DETECT IMAGE"
        Else
            Me.Text = "MOUSE TO IMAGE"
        End If
        ' Builds the preview once on load, so it shows the current fields before any change event
        ' fires.
        doOutput()
    End Sub

    Private Sub doOutput()
        Dim strOut As String = txtImage.Text.Trim
        If chkArea.Checked Then
            ' Example: image C:\a.png with X 10, Y 20, Width 300 and Height 200 gives
            ' "C:\a.png::X:10 Y:20 Width:300 Height:200".
            strOut = strOut & "::X:" & txtX.Text.Trim & " Y:" & txtY.Text.Trim & " Width:" & txtW.Text.Trim & " Height:" & txtH.Text.Trim
        End If
        rtxtOutput.Text = strOut
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        If OFDImage.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtImage.Text = OFDImage.FileName
        End If
    End Sub

    Private Sub btnArea_Click(sender As Object, e As EventArgs) Handles btnArea.Click
        If DialogPictureArea.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Copies the four boxes rather than strPictureAreaRange, because this value uses Width
            ' and Height labels without brackets.
            txtX.Text = DialogPictureArea.txtX.Text.Trim
            txtY.Text = DialogPictureArea.txtY.Text.Trim
            txtW.Text = DialogPictureArea.txtW.Text.Trim
            txtH.Text = DialogPictureArea.txtH.Text.Trim
            ' Checking the box fires Inputs_Changed, so the preview takes in the area at once.
            chkArea.Checked = True
        End If
    End Sub

    Private Sub Inputs_Changed(sender As Object, e As EventArgs) Handles txtImage.TextChanged, txtX.TextChanged, txtY.TextChanged, txtW.TextChanged, txtH.TextChanged, chkArea.CheckedChanged
        doOutput()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtImage.Text.Trim = "" Then
            MsgBox("Select the image to find on the screen.", MsgBoxStyle.Exclamation, Me.Text & " - Image")
            txtImage.Select()
            Return
        End If
        If chkArea.Checked Then
            Dim intValue As Integer
            ' Stops at the first box that is not a whole number and selects it. Zero or negative
            ' sizes are not refused here.
            For Each txtValue As TextBox In New TextBox() {txtX, txtY, txtW, txtH}
                If Not Integer.TryParse(txtValue.Text.Trim, intValue) Then
                    MsgBox("X, Y, Width and Height must be whole numbers.", MsgBoxStyle.Exclamation, Me.Text & " - Area")
                    txtValue.Select()
                    Return
                End If
            Next
        End If
        doOutput()
        strMouseToImage = rtxtOutput.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
