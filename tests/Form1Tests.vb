Public Class Form1Tests

    <Fact>
    Public Sub ButtonTogglesStartAndStop()
        Using form As New Form1()
            form.Show()
            Dim button = CType(form.Controls("Button1"), Button)

            button.PerformClick()
            Assert.True(form.ST)
            Assert.Equal("stop", button.Text)

            button.PerformClick()
            Assert.False(form.ST)
            Assert.Equal("start", button.Text)
        End Using
    End Sub

End Class
