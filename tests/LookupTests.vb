''' <summary>
''' Checks Button6, which places the 緯度/経度 point on the map and measures from it, and Button5, which
''' empties the lookup boxes and the measuring labels and erases the drawing.
''' </summary>
Public Class LookupTests
    <Fact>
    Public Sub CoordinateButtonPlacesThePointAndMeasuresFromIt()
        Using form As Form1 = Shown()
            ' With 緯度 and 経度 empty, Button6 only shows a message.
            Assert.Equal("緯度/経度を検索してください", MessageOf(Sub() Press(form.Button6)))
            form.緯度.Text = "35.0"
            form.経度.Text = "140.0"
            Press(form.Button6)
            ' 35.0, 140.0 lands at x 349, y 381, so TextBox1 holds the row and TextBox2 the
            ' column, and the red mark reaches x 353.
            Assert.Equal("381", form.TextBox1.Text)
            Assert.Equal("349", form.TextBox2.Text)
            Assert.Equal(Color.Red.ToArgb(), PixelAt(form, 353, 381).ToArgb())
            ' With the cursor 36 pixels below the placed point the reading is 111 km, so Button6's
            ' point serves as the fixed point for distance.
            MoveTo(form, 349, 417)
            Assert.Equal("111 ㎞", form.lbl距離.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesLookupAndMeasuring()
        Using form As Form1 = Shown()
            form.住所.Text = "東京都"
            form.緯度.Text = "35.0"
            form.経度.Text = "140.0"
            Press(form.Button6)
            ClickAt(form, 300, 450)
            MoveTo(form, 350, 450)
            Press(form.Button2)
            Assert.NotEqual("", form.lblM角度.Text)
            Assert.Equal(Color.Red.ToArgb(), PixelAt(form, 353, 381).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), PixelAt(form, 499, 381).ToArgb())
            Press(form.Button5)
            For Each box As TextBox In {form.住所, form.緯度, form.経度, form.dms緯度, form.dms経度, form.TextBox1, form.TextBox2}
                Assert.Equal("", box.Text)
            Next
            Assert.Equal("", form.lblM角度.Text)
            Assert.Equal("", form.lbl距離.Text)
            Assert.NotEqual(Color.Red.ToArgb(), PixelAt(form, 353, 381).ToArgb())
            Assert.Equal(Color.White.ToArgb(), PixelAt(form, 499, 381).ToArgb())
        End Using
    End Sub
End Class
