Public Class LookupTests
    <Fact>
    Public Sub CoordinateButtonPlacesThePointAndMeasuresFromIt()
        Using form As Form1 = Shown()
            Assert.Equal("緯度/経度を検索してください", MessageOf(Sub() Press(form.Button6)))
            form.緯度.Text = "35.0"
            form.経度.Text = "140.0"
            Press(form.Button6)
            Assert.Equal("381", form.TextBox1.Text)
            Assert.Equal("349", form.TextBox2.Text)
            Assert.Equal(Color.Red.ToArgb(), PixelAt(form, 353, 381).ToArgb())
            MoveTo(form, 349, 417)
            Assert.Equal("111 ㎞", form.lbl距離.Text)
        End Using
    End Sub
End Class
