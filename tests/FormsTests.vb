Public Class FormsTests
    'The forms' designers read their icons and images from the .resx files beside them.
    <Fact>
    Public Sub FormsOpenWithTheirResources()
        Using f As New DialogUpdate()
            f.Show()
            Assert.NotNull(f.Icon)
        End Using
        Using f As New SplashScreen1()
            Assert.NotNull(f.Icon)
        End Using
    End Sub
End Class
