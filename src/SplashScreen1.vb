''' <summary>
''' Form with an empty Load handler, so loading runs no code.
''' </summary>
Public NotInheritable Class SplashScreen1
    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
