' A stand-in for the address server (itstudio.jp/latlon5/address2geo.php) that the 緯度経度 button
' asks; that server can't be had here. The program reaches it as a proxy: started with
' http_proxy=http://127.0.0.1:PORT, Mono's WebClient sends the request here with its full URL.
' The address in ?query= is looked up in places.tsv (name, latitude, longitude): the longest name
' that begins the address wins. The reply is "latitude/longitude" with seven decimals each, in code
' page 932, or "/" when no name matches.
'
' Usage: mono geocoder.exe PORT
Imports System.Globalization
Imports System.Net

Module Program
    Sub Main(args() As String)
        Dim places As New List(Of String())
        For Each line As String In IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "places.tsv")).Skip(1)
            places.Add(line.Split(ControlChars.Tab))
        Next

        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("geocoder: listening on port " & args(0))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            If context.Request.Url.AbsolutePath = "/latlon5/address2geo.php" Then
                Dim body As Byte() = Text.Encoding.GetEncoding(932).GetBytes(Lookup(places, context.Request.QueryString("query")))
                context.Response.ContentType = "text/plain; charset=Shift_JIS"
                context.Response.OutputStream.Write(body, 0, body.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub

    Function Lookup(places As List(Of String()), address As String) As String
        Dim found As String() = places.Where(Function(place) If(address, "").StartsWith(place(0), StringComparison.Ordinal)).
            OrderByDescending(Function(place) place(0).Length).FirstOrDefault()
        If found Is Nothing Then Return "/"
        Return Double.Parse(found(1), CultureInfo.InvariantCulture).ToString("0.0000000", CultureInfo.InvariantCulture) & "/" &
            Double.Parse(found(2), CultureInfo.InvariantCulture).ToString("0.0000000", CultureInfo.InvariantCulture)
    End Function
End Module
