''' <summary>
''' Modal picker of a screen area for the PIXEL RANGE object and the DEFINE PIXEL RANGE VARIABLE
''' action. The area is typed in or taken from the pixelrangepage window, which is moved and sized
''' over the screen while this dialog follows it. OK hands back strPictureAreaRange as
''' "[X:x Y:y W:w H:h]", the bracket form the editor and the engine read.
''' </summary>
Public Class DialogPictureArea

    Public Property strPictureAreaRange As String

    Private frmArea As pixelrangepage

    Private Sub DialogPictureArea_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If boolIsOnTop Then
            Dim intRet As Long = SetTopMostWindow(Me.Handle, True)
        End If
    End Sub

    Private Sub btnSelectArea_Click(sender As Object, e As EventArgs) Handles btnSelectArea.Click
        If frmArea Is Nothing OrElse frmArea.IsDisposed Then
            frmArea = New pixelrangepage()
            frmArea.Text = "Area"
        End If
        frmArea.Show()
        TimerArea.Start()
    End Sub

    ''' <summary>
    ''' Copies the screen position and size of the picture inside pixelrangepage while it is open.
    ''' </summary>
    Private Sub TimerArea_Tick(sender As Object, e As EventArgs) Handles TimerArea.Tick
        If frmArea Is Nothing OrElse frmArea.IsDisposed OrElse Not frmArea.Visible Then
            TimerArea.Stop()
            Return
        End If
        Try
            Dim pntArea As Point = frmArea.picRange.PointToScreen(Point.Empty)
            txtX.Text = pntArea.X
            txtY.Text = pntArea.Y
            txtW.Text = frmArea.picRange.Width
            txtH.Text = frmArea.picRange.Height
        Catch ex As Exception
            EventArrayAdd("3|evt|Pixel Range - area could not be read: " & ex.Message & "|evt|2", "err")
            TimerArea.Stop()
        End Try
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim intValue As Integer
        For Each txtValue As TextBox In New TextBox() {txtX, txtY, txtW, txtH}
            If Not Integer.TryParse(txtValue.Text.Trim, intValue) Then
                MsgBox("X, Y, W and H must be whole numbers.", MsgBoxStyle.Exclamation, "Pixel Range - Area")
                txtValue.Select()
                Return
            End If
        Next
        If CInt(txtW.Text) < 1 Or CInt(txtH.Text) < 1 Then
            MsgBox("Width or Height cannot be 0.", MsgBoxStyle.Exclamation, "Pixel Range - Area")
            Return
        End If
        strPictureAreaRange = "[X:" & CInt(txtX.Text) & " Y:" & CInt(txtY.Text) & " W:" & CInt(txtW.Text) & " H:" & CInt(txtH.Text) & "]"
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogPictureArea_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TimerArea.Stop()
        If frmArea IsNot Nothing AndAlso Not frmArea.IsDisposed Then frmArea.Close()
    End Sub
End Class
