''' <summary>
''' Shows a bitmap together with a text summary in a form, and lets outside code replace both later.
''' Other code sets bmp1 and strOut and raises boolLoadIt; the timer then copies them into the
''' picture box and text box. Typing a %name% variable into txtVar resolves it through
''' Main.Condition_ConvertVariables, rebuilds strOut from its sub-fields and shows the bitmap it
''' indexes in bmpCustomBmpVariables. The mouse wheel steps through display size modes, and the Save
''' menu writes the shown image to a file.
''' </summary>
Public Class showImage
    Property bmp1 As Bitmap
    Property boolLoadIt As Boolean
    Property strOut As String
    Property strVarName As String
    ''' <summary>
    ''' Steps 0 to 4 each set one size mode and advance, while step 5 only resets to 0, so one full
    ''' cycle takes six wheel notches.
    ''' </summary>
    Private intRotate As Integer = 0

    Private Sub showImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PBImage.Image = bmp1
        Timer1.Enabled = True
        Timer1.Start()
        rtxtOutput.Text = strOut
        txtVar.Text = strVarName
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The flag is cleared only after the image is assigned, so if that assignment throws, the
        ' load is retried on the next tick.
        If boolLoadIt = True Then
            Try
                PBImage.Image = bmp1
                boolLoadIt = False
                rtxtOutput.Text = strOut
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' When no image is shown, Image is Nothing and the call throws, which lands in the
                ' failure message.
                PBImage.Image.Save(SaveFileDialog1.FileName)
                MsgBox("Save successful", MsgBoxStyle.Information, "Image Saved")
            Catch ex As Exception
                MsgBox("Save failed with:" & ex.Message, MsgBoxStyle.Exclamation, "Image failed Save")
            End Try
        End If
    End Sub

    Private Sub PBImage_Click(sender As Object, e As EventArgs) Handles PBImage.Click
        ' intRotate is left unchanged, so the wheel cycle carries on from its previous step.
        PBImage.SizeMode = PictureBoxSizeMode.CenterImage
    End Sub

    Private Sub PictureBox_MouseWheel(sender As Object, e As MouseEventArgs) Handles PBImage.MouseWheel
        If intRotate = 0 Then
            PBImage.SizeMode = PictureBoxSizeMode.CenterImage
            intRotate += 1
        ElseIf intRotate = 1 Then
            PBImage.SizeMode = PictureBoxSizeMode.AutoSize
            intRotate += 1
        ElseIf intRotate = 2 Then
            PBImage.SizeMode = PictureBoxSizeMode.Normal
            intRotate += 1
        ElseIf intRotate = 3 Then
            PBImage.SizeMode = PictureBoxSizeMode.StretchImage
            intRotate += 1
        ElseIf intRotate = 4 Then
            PBImage.SizeMode = PictureBoxSizeMode.Zoom
            intRotate += 1
        Else
            intRotate = 0
        End If
    End Sub

    Private Sub txtVar_TextChanged(sender As Object, e As EventArgs) Handles txtVar.TextChanged
        ' A name such as "%PIC%" qualifies, and its resolved value must be numeric because
        ' dopicout uses it as an index.
        If txtVar.Text.StartsWith("%") And txtVar.Text.EndsWith("%") Then
            If IsNumeric(Main.Condition_ConvertVariables(txtVar.Text, "")) Then
                Try
                    PBImage.Image = dopicout(txtVar.Text)
                    ' Clearing the flag stops a pending timer reload from replacing the image just
                    ' chosen.
                    boolLoadIt = False
                    rtxtOutput.Text = strOut
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub


    Private Function dopicout(strNewVar As String) As Bitmap
        'populate the text output
        Dim strVarName As String = strNewVar.Replace("%", "")
        ' Stripping every % and adding one back turns "%PIC%" into "%PIC", so the next lines build
        ' names such as "%PIC.XPOS%".
        strVarName = "%" & strVarName
        Dim numberofpicture = Main.Condition_ConvertVariables(strNewVar, "")
        Dim picxpos = Main.Condition_ConvertVariables(strVarName & ".XPOS%", "")
        Dim picypos = Main.Condition_ConvertVariables(strVarName & ".YPOS%", "")
        Dim picwidth = Main.Condition_ConvertVariables(strVarName & ".WIDTH%", "")
        Dim picheight = Main.Condition_ConvertVariables(strVarName & ".HEIGHT%", "")
        Dim pictime = Main.Condition_ConvertVariables(strVarName & ".TIME%", "")
        Dim picdate = Main.Condition_ConvertVariables(strVarName & ".DATE%", "")
        strOut = strNewVar & ": " & numberofpicture & vbNewLine &
                              strVarName & ".XPOS%: " & picxpos & vbNewLine &
                              strVarName & ".YPOS%: " & picypos & vbNewLine &
                              strVarName & ".WIDTH%: " & picwidth & vbNewLine &
                              strVarName & ".HEIGHT%: " & picheight & vbNewLine &
                              strVarName & ".TIME%: " & pictime & vbNewLine &
                              strVarName & ".DATE%: " & picdate
        ' CInt rounds half to even, so "2.5" gives 2; an index out of range throws, and
        ' txtVar_TextChanged swallows the exception.
        Return bmpCustomBmpVariables(CInt(numberofpicture))
    End Function
End Class
