''' <summary>
''' Checks keyboard handling on a shown Form1 with the crosshair turned on by Button7: Control with
''' an arrow moves the 座標 point by 5, a plain arrow moves it by 1, and neither takes it below 0,
''' while Tab shows a message box.
''' </summary>
Public Class KeyTests
    <Fact>
    Public Sub ArrowKeysMoveTheCrosshairInsideTheWindow()
        Using form As Form1 = Shown()
            Press(form.Button7)
            ' Control+Up from the start leaves 0,0, so the point stays inside the window.
            Dim steps As New List(Of Tuple(Of Keys, String, String)) From {
                Tuple.Create(Keys.Control Or Keys.Up, "0", "0"),
                Tuple.Create(Keys.Control Or Keys.Down, "0", "5"),
                Tuple.Create(Keys.Control Or Keys.Right, "5", "5"),
                Tuple.Create(Keys.Control Or Keys.Left, "0", "5"),
                Tuple.Create(Keys.Control Or Keys.Up, "0", "0"),
                Tuple.Create(Keys.Right, "1", "0")}
            For Each [step] In steps
                Key(form, [step].Item1)
                Assert.Equal([step].Item2 & "," & [step].Item3, form.座標X.Text & "," & form.座標Y.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TabKeyShowsItsMessage()
        Using form As Form1 = Shown()
            Assert.Equal("Tabキーが押されました。", MessageOf(Sub() Key(form, Keys.Tab)))
        End Using
    End Sub
End Class
