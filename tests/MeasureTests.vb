''' <summary>
''' Checks measuring on a shown Form1: a click fixes a point, cursor moves give the bearing and
''' distance from it, and Button10 gives the distance between the TextBox5/TextBox6 pair and the
''' 緯度/経度 pair.
''' </summary>
Public Class MeasureTests
    <Fact>
    Public Sub ClicksMeasureBearingAndDistance()
        Using form As Form1 = Shown()
            ClickAt(form, 300, 400)
            Assert.Equal("300", form.lbl固定X.Text)
            Assert.Equal("400", form.lbl固定Y.Text)
            Assert.Equal("34.4821092", form.lbl緯度固定.Text)
            Assert.Equal("138.2500000", form.lbl経度固定.Text)

            MoveTo(form, 336, 364)
            ' The cursor sits 36 pixels right of and 36 pixels above the fixed point, so the line
            ' to it passes (318, 382) and the bearing is 45°.
            Assert.Equal(Color.Black.ToArgb(), PixelAt(form, 318, 382).ToArgb())
            Assert.Equal("45°", form.lblM角度.Text)
            Assert.Equal("162 ㎞", form.lbl距離.Text)

            ClickAt(form, 300, 450)
            Assert.Equal("270°", form.lbl固定角度.Text)
            MoveTo(form, 264, 400)
            Assert.Equal("180°", form.lblM角度.Text)

            ' Clicking the same point again clears the angles and the distance.
            ClickAt(form, 300, 450)
            Assert.Equal("", form.lbl固定角度.Text)
            Assert.Equal("", form.lblM角度.Text)
            Assert.Equal("", form.lbl距離.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DistanceButtonGivesKilometresAndMetres()
        Using form As Form1 = Shown()
            form.TextBox5.Text = "35.6895"
            form.TextBox6.Text = "139.6917"
            form.緯度.Text = "34.6937"
            form.経度.Text = "135.5023"
            Press(form.Button10)
            Assert.Equal("397", form.距離.Text)
            Assert.Equal("397183", form.距離２.Text)
        End Using
    End Sub
End Class
