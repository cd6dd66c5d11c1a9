''' <summary>
''' Shows update text with OK and Cancel buttons that set the dialog result and close, and opens
''' links in that text.
''' </summary>
Public Class DialogUpdate
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Link_Clicked(sender As Object, e As LinkClickedEventArgs)
        ' Process.Start opens the clicked link text with its system association.
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub

    Private Sub DialogUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Link clicks do nothing until Load has wired this handler.
        AddHandler rtxtUpdateText.LinkClicked, AddressOf Link_Clicked
    End Sub
End Class
