' Samples the screen pixel under the mouse cursor on each timer tick. It shows the pixel's RGB
' values, hex code and cursor coordinates in labels, and paints the preview box and menu strip
' with that color. Two lock check boxes freeze the color and the location separately. Clicking the
' RGB or hex label lets the user type a value, which also sets the color lock so later ticks keep
' it, and the text is parsed back into a Color for the preview. The timer runs between Load and
' Closing, and each tick writes the color and location texts, joined by "::", to strPixelColor.
Imports System.ComponentModel
Imports System.Drawing.Imaging


Public Class DialogColorPicker

    Public Property strColorPicker As String

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each part is skipped while its lock is checked, so strPixelColor at the end combines
    ''' whatever the labels hold, whether sampled or typed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Not chkColorLock.CheckState = CheckState.Checked Then

            ' A 1 by 1 bitmap receives a copy of only the screen pixel at the cursor, which
            ' GetPixel then reads back.
            Dim bmp As New Bitmap(1, 1)

            Using g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(Cursor.Position, New Point(0, 0), New Size(1, 1))
            End Using

            Dim oColor1 As Color
            oColor1 = bmp.GetPixel(0, 0)
            bmp.Dispose()

            Dim Rgbstr As String

            Rgbstr = Hex(oColor1.ToArgb())
            ' ToArgb puts alpha first, and a copied screen pixel has alpha 255, so Hex gives eight
            ' digits; for R=200, G=100, B=50 it gives FFC86432, and removing two characters leaves
            ' C86432.
            Rgbstr = Rgbstr.Remove(0, 2)
            Label1.Text = "Color [R=" & oColor1.R & ", G=" & oColor1.G & ", B=" & oColor1.B & "]"
            Label2.Text = "HEX [" & Rgbstr & "]"
            PictureBox1.BackColor = oColor1

            MenuStrip1.BackColor = oColor1
        End If
        If Not chkLocationLock.CheckState = CheckState.Checked Then
            lblXY.Text = "At Location [X:" & Cursor.Position.X & " Y:" & Cursor.Position.Y & "]"
        End If
        strPixelColor = Label1.Text & "::" & lblXY.Text
        Me.Invalidate()
    End Sub

    Private Sub DialogColorPicker_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' SetTopMostWindow is called with True here and with False in the Closing handler; its
        ' return value is not used.
        Dim notimportant As Long = SetTopMostWindow(Me.Handle, True)

        Timer1.Start()
    End Sub

    Private Sub DialogColorPicker_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim notimportant As Long = SetTopMostWindow(Me.Handle, False)

        Timer1.Stop()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

        Dim strSetPixelColor As String = InputBox("Please change RBG values: " & vbNewLine &
                                                  "  Equal to (=)  'Color [R=200, G=200, B=200]'" & vbNewLine &
                                                  "  Greater than (>)  'Color [R>200, G>200, B>200]'" & vbNewLine &
                                                  "  Less than (<)  'Color [R<200, G<200, B<200]'" & vbNewLine &
                                                  "  Combination  'Color [R>200, G=200, B<200]'" & vbNewLine,
                                                  "Custom Color", Label1.Text)
        If strSetPixelColor = "" Then Exit Sub
        Try
            ' Checking the color lock stops the next tick from replacing the typed values.
            If Not chkColorLock.CheckState = CheckState.Checked Then
                chkColorLock.Checked = True
            End If
            ' The typed text is kept even if parsing fails; a Cancel returns before this point.
            Label1.Text = strSetPixelColor

            Dim bmp As New Bitmap(1, 1)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(Cursor.Position, New Point(0, 0), New Size(1, 1))
            End Using
            Dim oColor1 As Color
            oColor1 = bmp.GetPixel(0, 0)
            bmp.Dispose()

            Dim ColorAlpha As Integer = 255
            Dim ColorR, ColorG, ColorB As Integer
            ColorR = 0
            ColorG = 0
            ColorB = 0

            Dim strParseColor As String = Label1.Text
            ' Removing eight characters drops "Color [R", so "Color [R=200, G=100, B=50]" becomes
            ' "=200, G=100, B=50]"; splitting on commas and trimming spaces, letters, = and
            ' brackets yields 200, 100 and 50.
            strParseColor = strParseColor.Remove(0, 8)

            Dim arrDelimitChar As Char() = "ARGB=]["

            Dim words As String() = Split(strParseColor, ",")
            Dim intCount As Integer = 0

            For Each word In words
                Dim CleanWord As String = word.ToString()
                CleanWord = CleanWord.Trim()
                CleanWord = CleanWord.TrimStart(arrDelimitChar)
                CleanWord = CleanWord.TrimEnd(arrDelimitChar)
                If intCount = 0 Then
                    ' Each string is converted to Integer on assignment; text that does not
                    ' convert, or a value outside 0 to 255 at FromArgb, throws, and the empty
                    ' catch leaves the preview as it was.
                    ColorR = CleanWord
                ElseIf intCount = 1 Then
                    ColorG = CleanWord
                ElseIf intCount = 2 Then
                    ColorB = CleanWord
                End If


                ' Only the first three comma-separated parts set a channel; any further parts are
                ' counted and ignored.
                intCount = intCount + 1
            Next

            oColor1 = Color.FromArgb(ColorAlpha, ColorR, ColorG, ColorB)
            PictureBox1.BackColor = oColor1

        Catch ex As Exception
            'This is intentional
        End Try
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

        Try
            Dim strSetPixelColor As String = InputBox("Please change HEX values: " & vbNewLine & vbNewLine &
                                                      "HEX [XXXXXX]",
                                                      "Custom Color", Label2.Text)
            If strSetPixelColor = "" Then Exit Sub

            If Not chkColorLock.CheckState = CheckState.Checked Then
                chkColorLock.Checked = True
            End If
            Label2.Text = strSetPixelColor
            ' Removing five characters drops "HEX [", so "HEX [C86432]" becomes C86432 once the
            ' closing bracket is replaced.
            strSetPixelColor = strSetPixelColor.Remove(0, 5)
            strSetPixelColor = Replace(strSetPixelColor, "]", "")
            Dim oColor1 As Color
            Dim strHEXColor As String = "#" & strSetPixelColor
            oColor1 = ConvertToRbg(strHEXColor)
            Label1.Text = "Color [R=" & oColor1.R & ", G=" & oColor1.G & ", B=" & oColor1.B & "]"
            PictureBox1.BackColor = oColor1
        Catch ex As Exception
            'This is intentional
        End Try
    End Sub

    ''' <summary>
    ''' Reads the first three pairs of hex digits after any # as red, green and blue, with alpha
    ''' fixed at 255; "#C86432" gives 200, 100 and 50. Input shorter than six digits leaves the
    ''' missing channels at 0, because Mid$ returns empty text and Val("&amp;H") is 0.
    ''' </summary>
    Public Function ConvertToRbg(HexColor As String) As Color
        HexColor = Replace(HexColor, "#", "")
        Dim R As String = Val("&H" & Mid$(HexColor, 1, 2))
        Dim G As String = Val("&H" & Mid$(HexColor, 3, 2))
        Dim B As String = Val("&H" & Mid$(HexColor, 5, 2))
        Return Color.FromArgb("255", R, G, B)
    End Function

    Private Sub lblXY_Click(sender As Object, e As EventArgs) Handles lblXY.Click

        ' The location lock is set before the prompt, so it stays on even if the user cancels.
        ' Cancel returns an empty string and leaves the label unchanged, and the typed text is
        ' shown without being parsed.
        If Not chkLocationLock.CheckState = CheckState.Checked Then
            chkLocationLock.Checked = True
        End If

        Dim strSetPixelLoc As String = InputBox("Please change location X: & Y: values: ",
                                    "Custom Location", lblXY.Text)
        If strSetPixelLoc <> "" Then lblXY.Text = strSetPixelLoc
    End Sub

    Private Sub ColorChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ColorChartToolStripMenuItem.Click
        ' Process.Start passes the address to the shell, which opens it with the default handler
        ' for web links.
        System.Diagnostics.Process.Start("http://www.w3schools.com/colors/colors_picker.asp")
    End Sub

    Private Sub PixelColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PixelColorToolStripMenuItem.Click
        System.Diagnostics.Process.Start("https://www.cybetor.com/conditions.html#pixelcolor")
    End Sub
End Class
