<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Public Sub StartOpensTheMapWindow()
        ' Main runs the application's message loop and returns only when its form closes, so the
        ' timer ticks inside that loop after 200 ms, keeps the single open Form1 for the asserts
        ' below and closes it.
        Dim seen As Form1 = Nothing
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    timer.Stop()
                    seen = Application.OpenForms.OfType(Of Form1).Single()
                    seen.Close()
                End Sub
            timer.Start()
            Global.direction.My.MyApplication.Main(New String() {})
        End Using
        Assert.Equal("方位角度　V1.2", seen.Text)
        Assert.NotNull(seen.BackgroundImage)
        Assert.NotNull(seen.Icon)
    End Sub
End Class

Public Class MapTests
    <Fact>
    Public Sub CursorShowsItsLatitudeAndLongitude()
        Using form As Form1 = Shown()
            ' lblMX and lblMY echo the client point as given, and the latitude and longitude
            ' labels show it converted with seven decimals.
            MoveTo(form, 153, 96)
            Assert.Equal("153", form.lblMX.Text)
            Assert.Equal("96", form.lblMY.Text)
            Assert.Equal("42.9922233", form.lbl緯度.Text)
            Assert.Equal("133.0000000", form.lbl経度.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ProtractorTogglesAroundCursorThenFixedPoint()
        Using form As Form1 = Shown()
            MoveTo(form, 300, 400)
            ' The pixel 150 to the right of the cursor turns black once Button2 draws the
            ' protractor there; after the click fixes (300, 400), moving away leaves it black, so
            ' the protractor stays on the fixed point until the second press.
            Assert.Equal(Color.White.ToArgb(), PixelAt(form, 450, 400).ToArgb())
            Press(form.Button2)
            Assert.Equal(Color.Black.ToArgb(), PixelAt(form, 450, 400).ToArgb())
            ClickAt(form, 300, 400)
            MoveTo(form, 350, 500)
            Assert.Equal(Color.Black.ToArgb(), PixelAt(form, 450, 400).ToArgb())
            Press(form.Button2)
            Assert.Equal(Color.White.ToArgb(), PixelAt(form, 450, 400).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub GridTogglesWithCrosshair()
        Using form As Form1 = Shown()
            Press(form.Button7)
            ' One press of Button7 colours both pixels, and the second press returns both to
            ' white.
            Assert.Equal(Color.LightGray.ToArgb(), PixelAt(form, 293, 600).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), PixelAt(form, 0, 600).ToArgb())
            Press(form.Button7)
            Assert.Equal(Color.White.ToArgb(), PixelAt(form, 293, 600).ToArgb())
            Assert.Equal(Color.White.ToArgb(), PixelAt(form, 0, 600).ToArgb())
        End Using
    End Sub
End Class

Public Class PrintTests
    ''' <summary>.ci/run makes a cups-pdf queue the default printer; it writes each page to ~/PDF.</summary>
    <Fact>
    Public Sub PrintSendsTheWindowToTheDefaultPrinter()
        Dim folder As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim before As Integer = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder, "*.pdf").Length, 0)
        Using form As Form1 = Shown()
            Assert.Null(MessageOf(Sub() Press(form.Button4)))
        End Using
        Dim waited As Integer = 0
        ' The PDF appears after the print call returns, so the folder is polled every 500 ms for
        ' up to 60 s for more files than were counted before.
        Do While waited < 60000 AndAlso
            Not (IO.Directory.Exists(folder) AndAlso IO.Directory.GetFiles(folder, "*.pdf").Length > before)
            Threading.Thread.Sleep(500)
            waited += 500
        Loop
        Assert.True(waited < 60000, "no page came out in " & folder)
    End Sub
End Class
