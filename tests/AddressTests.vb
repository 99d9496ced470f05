Imports System.Net

Public Class AddressTests
    ''' <summary>
    ''' The address server is reached as the program reaches it through http_proxy: the test points
    ''' the default proxy at a listener of its own on loopback, which answers as that server does.
    ''' </summary>
    <Fact>
    Public Sub AddressLookupFillsLatitudeAndLongitude()
        Dim port As Integer
        ' Binding to port 0 lets the system pick a free port; the probe is stopped at once so the
        ' HttpListener can take that port.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' The default proxy is shared by the whole process, so it is put back in the Finally block
        ' before later tests run.
        Dim saved As IWebProxy = WebRequest.DefaultWebProxy
        Using listener As New HttpListener
            listener.Prefixes.Add("http://*:" & port & "/")
            listener.Start()
            listener.BeginGetContext(AddressOf Answer, listener)
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
            Try
                Using form As Form1 = Shown()
                    ' The test types no address first, so this press relies on the form's initial
                    ' 住所 text being the one address Answer gives coordinates for.
                    Press(form.idokeido)
                    Assert.Equal("35.6575726", form.緯度.Text)
                    Assert.Equal("139.7157774", form.経度.Text)
                    ' 0.6575726×60 = 39.454356 gives 39 minutes, and 0.454356×60 = 27.26136 gives
                    ' the seconds, so 35.6575726 shows as 353927.26136.
                    Assert.StartsWith("353927.26136", form.dms緯度.Text)
                    Assert.StartsWith("1394256.79864", form.dms経度.Text)

                    form.住所.Text = "どこにもない町"
                    Assert.Equal("緯度/経度が見つかりませんでした", MessageOf(Sub() Press(form.idokeido)))
                    ' Answer replies without a slash for this query, and the form must report that
                    ' reply the same way it reports "/".
                    form.住所.Text = "斜線のない返事"
                    Assert.Equal("緯度/経度が見つかりませんでした", MessageOf(Sub() Press(form.idokeido)))
                    form.住所.Text = ""
                    Assert.Equal("住所を入力してください", MessageOf(Sub() Press(form.idokeido)))
                End Using
            Finally
                WebRequest.DefaultWebProxy = saved
            End Try
        End Using
    End Sub

    Private Sub Answer(result As IAsyncResult)
        Dim listener As HttpListener = result.AsyncState
        If Not listener.IsListening Then Return
        Dim context As HttpListenerContext = listener.EndGetContext(result)
        ' Waiting again before answering lets every press in the test be served.
        listener.BeginGetContext(AddressOf Answer, listener)
        Dim reply As String = If(context.Request.Url.AbsolutePath = "/latlon5/address2geo.php" AndAlso
                                 context.Request.QueryString("query") = "東京都千代田区永田町1-7-1", "35.6575726/139.7157774", "/")
        If context.Request.QueryString("query") = "斜線のない返事" Then reply = "not found"
        Dim body As Byte() = Text.Encoding.GetEncoding(932).GetBytes(reply)
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
    End Sub
End Class
