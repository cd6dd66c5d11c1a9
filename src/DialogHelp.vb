''' <summary>
''' Dialog that closes reporting OK and copies the rtxtUsage selection to the clipboard, or all of
''' its text when nothing is selected.
''' </summary>
Public Class DialogHelp

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Setting DialogResult first lets a ShowDialog caller read OK after Close.
        DialogResult = DialogResult.OK

        Me.Close()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        Try
            ' An empty selection falls back to copying the whole text.
            If rtxtUsage.SelectedText = "" Then
                My.Computer.Clipboard.SetText(rtxtUsage.Text)
            Else
                My.Computer.Clipboard.SetText(rtxtUsage.SelectedText)
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
