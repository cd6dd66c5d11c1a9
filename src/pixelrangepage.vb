''' <summary>
''' Shows a live copy of the screen area under picRange. Move and resize events record picRange's
''' screen corner and raise boolChange, and the next timer tick captures that area once and clears
''' the flag. Events between ticks keep the first recorded point. The window stays topmost while
''' open.
''' </summary>
Public Class pixelrangepage

    Private boolChange As Boolean
    Private pnt As Point
    Private Sub pixelrangepage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = ConvertBitmapToIcon(My.Resources.cells)


        Dim intRet As Long = SetTopMostWindow(Me.Handle, True)


        ' There is no one-pixel offset here, and boolChange stays False, so nothing is captured
        ' until the window first moves or resizes.
        pnt.X = Me.PointToScreen(picRange.Location).X.ToString
        pnt.Y = Me.PointToScreen(picRange.Location).Y.ToString
        Timer1.Start()
    End Sub

    Private Sub pixelrangepage_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim intRet As Long = SetTopMostWindow(Me.Handle, False)


    End Sub
    Private Sub pixelrangepage_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Timer1.Start()
        If boolChange = False Then
            ' The ToString result converts back to a number for the subtraction. For example, a
            ' corner at screen (100,200) gives pnt (99,199).
            pnt.X = Me.PointToScreen(picRange.Location).X.ToString - 1
            pnt.Y = Me.PointToScreen(picRange.Location).Y.ToString - 1
            boolChange = True
        End If
    End Sub

#Region "Commands"
    Private Sub Screen2Pic(intWidth As Integer, intHeight As Integer, PntLoc As Point)
        ' Bitmap rejects sizes below 1. A 1-pixel picRange minus one would otherwise give 0.
        If intWidth < 1 Then intWidth = 1
        If intHeight < 1 Then intHeight = 1
        Dim bmp As New Bitmap(intWidth, intHeight)
        Using gr As Graphics = Graphics.FromImage(bmp)
            gr.CopyFromScreen(PntLoc, New Point(0, 0), New Size(intWidth, intHeight))
        End Using
        ' The old image is disposed only after it is replaced, so picRange never shows a disposed
        ' bitmap.
        Dim oldImage As Image = picRange.Image
        picRange.Image = bmp
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
#End Region

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        If boolChange = True Then

            Try
                Screen2Pic(picRange.Size.Width - 1, picRange.Size.Height - 1, pnt)
            Catch EX As Exception
                EventArrayAdd("3|evt|Pixel Range - Failure in range/size selection (unexpected internal error) - ERROR: " + EX.Message + "|evt|2", "err")
            End Try

            ' The flag clears even after a failed capture, so there is no retry until the next
            ' move or resize.
            boolChange = False
        End If
    End Sub

    Private Sub pixelrangepage_Move(sender As Object, e As EventArgs) Handles Me.Move
        Timer1.Start()
        If boolChange = False Then
            pnt.X = Me.PointToScreen(picRange.Location).X.ToString - 1
            pnt.Y = Me.PointToScreen(picRange.Location).Y.ToString - 1
            boolChange = True
        End If
    End Sub
End Class
