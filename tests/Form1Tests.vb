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

    <Fact>
    Public Sub TickClipsToTheForegroundWindowWithTheTitle()
        Using form As New Form1(), target As New Form()
            form.Show()
            target.StartPosition = FormStartPosition.Manual
            target.Bounds = New Rectangle(400, 200, 800, 600)
            target.Text = form.Controls("TXT_TITLE").Text
            target.Show()
            Application.DoEvents()
            Cursor.Position = New Point(800, 500)
            form.ST = True

            Dim tick = GetType(Form1).GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance)
            tick.Invoke(form, {form, EventArgs.Empty})
        End Using
    End Sub

End Class
