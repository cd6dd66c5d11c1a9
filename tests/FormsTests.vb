Public Class FormsTests
    'Every form's designer reads its icons and images from the .resx beside it or from My.Resources.
    <Fact>
    Public Sub EveryFormOpensWithItsResources()
        Dim forms = GetType(Main).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract).ToList()
        Assert.True(forms.Count > 30)
        For Each t In forms
            Using f As Form = CType(Activator.CreateInstance(t), Form)
                Assert.True(f.Controls.Count > 0 OrElse f.Text <> "", t.Name)
            End Using
        Next
        Using f As New DialogUpdate()
            f.Show()
            Assert.NotNull(f.Icon)
        End Using
    End Sub
End Class
