' Turns the form's client area into a linear latitude/longitude chart. Pixel (13, 60) maps to
' longitude 128 and latitude 44, with 28 px per degree east and about 35.72 px per degree south.
' Every mouse move and arrow key invalidates the form, and OnPaint redraws the optional grid, the
' optional protractor and the position readout, parsing the label texts as it goes, so those
' labels are shared state between the event handlers and the painting code. Left clicks step a
' three-state fixed/end-point cycle whose bearings and distance the readout shows. A typed address
' can be geocoded through a web request and placed on the chart, and the form can be printed from
' a screen capture.
Imports System.Runtime.InteropServices


Public Class Form1


    ''' <summary>
    ''' Point cycle driven by left mouse-up: 0 means no fixed point, 1 means a fixed point is set
    ''' and a line follows the mouse, 2 means both fixed and end points are set. The search-result
    ''' button also sets it to 1, and the clear button resets it to 0.
    ''' </summary>
    Private 固定flg As Integer = 0
    ''' <summary>
    ''' Non-zero shows the protractor; toggled by Button2.
    ''' </summary>
    Private 分度器flg As Integer = 0
    ''' <summary>
    ''' Non-zero shows the grid and crosshair and lets the arrow keys refresh the crosshair's
    ''' latitude/longitude boxes; toggled by Button7.
    ''' </summary>
    Private 座標flg As Integer = 0
    ''' <summary>
    ''' Crosshair position in client pixels, changed only by the arrow keys and kept within 0 to the
    ''' client width/height.
    ''' </summary>
    Private X座標 As Integer = 0
    Private Y座標 As Integer = 0
    ''' <summary>
    ''' Pixel position of the searched place. The red marker is drawn only while both are non-zero,
    ''' so 0 doubles as "no place".
    ''' </summary>
    Private 場所X As Integer = 0
    Private 場所Y As Integer = 0
    ''' <summary>
    ''' Screen capture handed from PrintForm to the PrintPage handler.
    ''' </summary>
    Private memoryImage As Bitmap

    ''' <summary>
    ''' Win32 block transfer used by CaptureControl to copy pixels from the form's device context
    ''' into a bitmap's.
    ''' </summary>
    <DllImport("gdi32.dll")> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, _
                                   ByVal nXDest As Integer, _
                                   ByVal nYDest As Integer, _
                                   ByVal nWidth As Integer, _
                                   ByVal nHeight As Integer, _
                                   ByVal hdcSrc As IntPtr, _
                                   ByVal nXSrc As Integer, _
                                   ByVal nYSrc As Integer, _
                                   ByVal dwRop As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Raster operation that copies the source pixels unchanged.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' Geocodes the typed address, checks and tidies the returned latitude/longitude, and writes
    ''' them in decimal form. It then passes each value through deg2dms for the DMS boxes. Button6
    ''' and Button10 read the decimal boxes this handler fills.
    ''' </summary>
    Private Sub idokeido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles idokeido.Click
        Dim client As New System.Net.WebClient
        Dim bgetbyte() As Byte
        Dim bgetstring As String
        Dim buriwakestring() As String
        Dim urlstring As String
        Dim baseSecond As Double
        Dim adumm As String = ""

        Dim x点 As Double
        Dim Y点 As Double
        Dim xx As Long
        Dim buf As String

        Dim C As Double
        Dim D As Int16
        Dim AM As Int16

        ' Stops before any request is made when the address box is empty.
        If 住所.Text = "" Then
            MsgBox("住所を入力してください")
            Exit Sub
        End If

        '緯度経度の自動生成'

        urlstring = "http://itstudio.jp/latlon5/address2geo.php?query=" & 住所.Text   '緯度経度取得先URL 
        ' Synchronous download: the UI thread waits here until the reply arrives.
        bgetbyte = client.DownloadData(urlstring)                                          '取得した内容を（バイト型）代入
        bgetstring = System.Text.Encoding.GetEncoding(932).GetString(bgetbyte)     '取得した内容を（文字列型）（shift-jis）で
        bgetstring = Trim(bgetstring)

        '（/）分割
        ' The reply is expected as "latitude/longitude" in Shift-JIS (code page 932). The checks
        ' below want a longitude of three digits, one separator and seven digits, and a latitude
        ' with two leading digits, e.g. 139.7157774 and 35.6575726.
        buriwakestring = Split(bgetstring, "/")
        ' A reply without a slash, or with an empty part on either side, stops here before either
        ' coordinate box is touched.
        If buriwakestring.Length < 2 OrElse (buriwakestring(0) = "" Or buriwakestring(1) = "") Then
            MsgBox("緯度/経度が見つかりませんでした")
            Exit Sub
        End If
        緯度.Text = Replace(buriwakestring(0), " ", "")
        経度.Text = Replace(buriwakestring(1), " ", "")

        '入力チェック'
        If System.Text.RegularExpressions.Regex.IsMatch(経度.Text, "^\d\d\d.\d\d\d\d\d\d\d$", _
        System.Text.RegularExpressions.RegexOptions.ECMAScript) Then
        Else
            ' Both coordinate boxes have already been overwritten at this point, so a failed
            ' format check leaves the reply text in them.
            MsgBox("正しい住所入力してください")
            Exit Sub
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(緯度.Text, "^\d\d.\d\d\d\d\d\d\d$", _
        System.Text.RegularExpressions.RegexOptions.ECMAScript) Then
        Else
            MsgBox("正しい住所入力してください")
            Exit Sub
        End If

        ' 経度の整理 
        xx = fGetCStrig(経度.Text, "-")
        ' If the longitude holds a hyphen, everything from the last hyphen onward is dropped.
        If xx > 0 Then
            buf = Microsoft.VisualBasic.Left(経度.Text, InStrRev(経度.Text, "-") - 1)
            経度.Text = buf
        End If
        ' Counts dots. Only with two or more is the text cut before the last dot, so a normal
        ' "139.7157774" (count 1) is kept whole.
        xx = fGetCStrig(経度.Text, ".")
        If xx >= 2 Then
            buf = Microsoft.VisualBasic.Left(経度.Text, InStrRev(経度.Text, ".") - 1)
            経度.Text = buf
        End If
        ' Round-tripping through Double and back into the boxes normalises the text, e.g.
        ' "35.6570000" becomes "35.657".
        Y点 = CDbl(緯度.Text)
        x点 = CDbl(経度.Text)
        緯度.Text = Y点
        経度.Text = x点

        'DMS変換
        '緯度

        C = CDbl(緯度.Text)
        ' deg2dms fills D, AM and baseSecond by reference, and the three parts are joined with no
        ' separator in the DMS box.
        deg2dms(C, D, AM, baseSecond, adumm)
        dms緯度.Text = CStr(D) & CStr(AM) & baseSecond
        '経度
        C = CDbl(経度.Text)
        deg2dms(C, D, AM, baseSecond, adumm)
        dms経度.Text = CStr(D) & CStr(AM) & baseSecond

    End Sub

    ''' <summary>
    ''' Clears the search boxes, the place marker, the point cycle and the protractor flag, then
    ''' repaints. The grid flag and crosshair position are left as they are.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        緯度.Text = ""
        経度.Text = ""
        dms緯度.Text = ""
        dms経度.Text = ""
        住所.Text = ""
        場所X = 0
        場所Y = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        分度器flg = 0
        固定flg = 0
        Me.Invalidate()
    End Sub


    ''' <summary>
    ''' Draws the crosshair at (X座標, Y座標) and a fixed labelled grid. The grid spacing matches the
    ''' chart scale: 72 px per 2° of latitude and 56 px per 2° of longitude.
    ''' </summary>
    Private Sub 座標(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim aSize As System.Drawing.Size = Me.ClientSize
        Dim u緯度 As Integer = 44
        Dim u経度 As Integer = 128

        Dim x最大 As Integer = aSize.Width
        Dim y最大 As Integer = aSize.Height

        Dim fnt_cnt As New System.Drawing.Font("MS UI Gothic", 10)
        'Y軸中心線
        e.Graphics.DrawLine( _
                 New System.Drawing.Pen(System.Drawing.Color.Black, 1), 0, _
                  Y座標, x最大, Y座標)
        'X軸中心線
        e.Graphics.DrawLine( _
                 New System.Drawing.Pen(System.Drawing.Color.Black, 1), X座標, _
                  0, X座標, y最大)

        '緯度
        For 線y As Integer = 60 To 685 Step 72

            ' Horizontal lines at y = 60, 132, …, 636 (nine lines), labelled 44 down to 28 at the
            ' right edge, where 30 px are kept free for the labels.
            e.Graphics.DrawLine( _
                    New System.Drawing.Pen(System.Drawing.Color.LightGray, 1), 0, _
                                           線y, x最大 - 30, 線y)

            e.Graphics.DrawString(u緯度, fnt_cnt, System.Drawing.Brushes.Black, x最大 - 30, 線y - 7)
            u緯度 = u緯度 - 2
        Next 線y

        '経度
        For 線x As Integer = 13 To 850 Step 56
            ' Vertical lines at x = 13, 69, …, 797 (fifteen lines), labelled 128 up to 156 along
            ' the top and starting at y = 20, below the label row.
            e.Graphics.DrawLine( _
                   New System.Drawing.Pen(System.Drawing.Color.LightGray, 1), 線x, 20, 線x, y最大)

            e.Graphics.DrawString(u経度, fnt_cnt, System.Drawing.Brushes.Black, 線x - 8, 5)
            u経度 = u経度 + 2
        Next 線x
    End Sub

    ''' <summary>
    ''' Draws a protractor centred on the mouse while 固定flg is 0, otherwise on the fixed point.
    ''' Screen angles grow clockwise because the y axis points down, so the printed bearings run
    ''' counter-clockwise from east. The south spoke (screen 90°) is labelled 270 and the north
    ''' spoke (screen 270°) is labelled 90, the same convention 情報表示 uses for its angles.
    ''' </summary>
    Private Sub 分度器(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Radianx As Double
        Dim baseX As Integer
        Dim baseY As Integer
        ' Outer ring radius; the inner ring is half of it and all tick lengths are measured from
        ' it.
        Dim aRadius As Double = 200
        Dim sX1 As Double
        Dim sY1 As Double
        Dim sX2 As Double
        Dim sY2 As Double
        Dim 目盛り As Double = 10

        If 固定flg = 0 Then
            baseX = CInt(CDbl(lblMX.Text))
            baseY = CInt(CDbl(lblMY.Text))
        Else
            baseX = CInt(CDbl(lbl固定X.Text))
            baseY = CInt(CDbl(lbl固定Y.Text))
        End If

        e.Graphics.DrawEllipse( _
           System.Drawing.Pens.Black, _
           CSng(baseX - aRadius), CSng(baseY - aRadius), _
           CSng(aRadius * 2), CSng(aRadius * 2))

        e.Graphics.DrawEllipse( _
           System.Drawing.Pens.Black, _
           CSng(baseX - aRadius / 2), CSng(baseY - aRadius / 2), _
           CSng(aRadius / 2 * 2), CSng(aRadius / 2 * 2))


        ' 座標を計算して目盛を描く
        Dim aFnt As New System.Drawing.Font("MS UI Gothic", 14)

        ' Sixteen blue spokes, one every 22.5°, from the inner ring (radius 100) to 60 px beyond
        ' the outer ring (radius 260).
        For digit As Double = 22.5 To 360.0 Step 22.5
            Radianx = ToRadian(digit)

            sX1 = (aRadius - aRadius / 2) * Math.Cos(Radianx)
            sY1 = (aRadius - aRadius / 2) * Math.Sin(Radianx)

            sX2 = (aRadius + 60) * Math.Cos(Radianx)
            sY2 = (aRadius + 60) * Math.Sin(Radianx)

            e.Graphics.DrawLine( _
                   System.Drawing.Pens.Blue, _
                   CSng(baseX + sX1), CSng(baseY + sY1), _
                   CSng(baseX + sX2), CSng(baseY + sY2))

        Next digit

        ' Per-degree ticks. The tests run from coarsest to finest, so 90 and 180 are caught by the
        ' Mod 90 branch before Mod 45 or Mod 10 could match.
        For digit As Double = 1 To 360.0 '度数
            Radianx = ToRadian(digit)  ' ラジアンに変換する
            '1度単位
            If digit Mod 90 = 0 Then
                sX1 = (aRadius - aRadius / 2) * Math.Cos(Radianx)
                sY1 = (aRadius - aRadius / 2) * Math.Sin(Radianx)

                sX2 = (aRadius + 60) * Math.Cos(Radianx)
                sY2 = (aRadius + 60) * Math.Sin(Radianx)

                ' Long black cardinal spokes; each gets a compass letter at its outer end and its
                ' bearing number near the inner ring.
                e.Graphics.DrawLine( _
                       System.Drawing.Pens.Black, _
                       CSng(baseX + sX1), CSng(baseY + sY1), _
                       CSng(baseX + sX2), CSng(baseY + sY2))

                If digit = 90 Then
                    e.Graphics.DrawString("南", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX2 - 10), CInt(baseY + sY2 + 3))
                    e.Graphics.DrawString("270", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX1 - 15), CInt(baseY + sY1 - 20))

                ElseIf digit = 180 Then
                    e.Graphics.DrawString("西", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX2 - 23), CInt(baseY + sY2 - 10))
                    e.Graphics.DrawString("180", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX1), CInt(baseY + sY1 - 10))

                ElseIf digit = 270 Then
                    e.Graphics.DrawString("北", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX2 - 10), CInt(baseY + sY2 - 20))
                    e.Graphics.DrawString("90", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX1 - 10), CInt(baseY + sY1))

                ElseIf digit = 360 Then
                    e.Graphics.DrawString("東", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX2), CInt(baseY + sY2 - 10))
                    e.Graphics.DrawString("0", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX1) - 12, CInt(baseY + sY1 - 10))

                End If

            ElseIf digit Mod 45 = 0 Then
                sX1 = (aRadius - aRadius / 2) * Math.Cos(Radianx)
                sY1 = (aRadius - aRadius / 2) * Math.Sin(Radianx)

                sX2 = (aRadius + 60) * Math.Cos(Radianx)
                sY2 = (aRadius + 60) * Math.Sin(Radianx)

                ' Red diagonal spokes carry intercardinal names but no bearing number.
                e.Graphics.DrawLine( _
                       System.Drawing.Pens.Red, _
                       CSng(baseX + sX1), CSng(baseY + sY1), _
                       CSng(baseX + sX2), CSng(baseY + sY2))

                If digit = 45 Then
                    e.Graphics.DrawString("南東", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX2 - 10), CInt(baseY + sY2 + 3))
                ElseIf digit = 135 Then
                    e.Graphics.DrawString("南西", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX2 - 23), CInt(baseY + sY2 - 10))
                ElseIf digit = 225 Then
                    e.Graphics.DrawString("北西", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX2 - 10), CInt(baseY + sY2 - 20))
                ElseIf digit = 315 Then
                    e.Graphics.DrawString("北東", aFnt, System.Drawing.Brushes.Blue, CInt(baseX + sX2), CInt(baseY + sY2 - 10))

                End If

            Else

                ' Tens span the whole band between the rings. Fives reach 15 px and single degrees
                ' 10 px inward from the outer ring.
                If digit Mod 10 = 0 Then
                    sX1 = (aRadius - aRadius / 2) * Math.Cos(Radianx)
                    sY1 = (aRadius - aRadius / 2) * Math.Sin(Radianx)

                    sX2 = (aRadius + 0) * Math.Cos(Radianx)
                    sY2 = (aRadius + 0) * Math.Sin(Radianx)

                    e.Graphics.DrawLine( _
                           System.Drawing.Pens.Black, _
                           CSng(baseX + sX1), CSng(baseY + sY1), _
                           CSng(baseX + sX2), CSng(baseY + sY2))
                ElseIf digit Mod 5 = 0 Then
                    sX1 = (aRadius - 目盛り - 5) * Math.Cos(Radianx)
                    sY1 = (aRadius - 目盛り - 5) * Math.Sin(Radianx)
                    sX2 = (aRadius + 0) * Math.Cos(Radianx)
                    sY2 = (aRadius + 0) * Math.Sin(Radianx)
                    e.Graphics.DrawLine( _
                           System.Drawing.Pens.Black, _
                           CSng(baseX + sX1), CSng(baseY + sY1), _
                           CSng(baseX + sX2), CSng(baseY + sY2))

                Else
                    sX1 = (aRadius - 目盛り) * Math.Cos(Radianx)
                    sY1 = (aRadius - 目盛り) * Math.Sin(Radianx)
                    sX2 = (aRadius + 0) * Math.Cos(Radianx)
                    sY2 = (aRadius + 0) * Math.Sin(Radianx)
                    e.Graphics.DrawLine( _
                           System.Drawing.Pens.Black, _
                           CSng(baseX + sX1), CSng(baseY + sY1), _
                           CSng(baseX + sX2), CSng(baseY + sY2))
                End If

            End If

        Next digit
        ' Only this font is disposed here; the pens used above are the shared system ones.
        aFnt.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the cursor marker and the fixed-point marker, converts the mouse pixel to
    ''' latitude/longitude, and, depending on 固定flg, shows the line, its bearing and the distance.
    ''' The readout it writes (lbl緯度, lbl経度) is what MouseUp copies into the fixed-point labels.
    ''' </summary>
    Private Sub 情報表示(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' ベースの再描画
        MyBase.OnPaint(e)

        '表示処理
        e.Graphics.DrawEllipse( _
                New System.Drawing.Pen(System.Drawing.Color.Black, 1), _
                CInt(lblMX.Text) - 4, CInt(lblMY.Text) - 4, _
                 8, 8)
        e.Graphics.DrawEllipse( _
             New System.Drawing.Pen(System.Drawing.Color.Black, 1), _
             CInt(lblMX.Text) - 6, CInt(lblMY.Text) - 6, _
               12, 12)

        ' The fixed marker is skipped only when the label is empty. main_Load puts a value there,
        ' so it normally shows.
        If lbl固定X.Text <> "" Then
            e.Graphics.DrawEllipse( _
                 New System.Drawing.Pen(System.Drawing.Color.Black, 1), _
                CInt(lbl固定X.Text) - 4, CInt(lbl固定Y.Text) - 4, _
                   8, 8)
            e.Graphics.DrawEllipse( _
                 New System.Drawing.Pen(System.Drawing.Color.Black, 1), _
                CInt(lbl固定X.Text) - 6, CInt(lbl固定Y.Text) - 6, _
                  12, 12)

        End If


        '計算処理
        '定数
        '460 1708 22℃ 1738 43
        '460 1735 24℃ 1764 43
        '500 1762 26℃ 1789 42

        '120/3385 35.4833
        Dim yy As Double = CDbl(lblMY.Text)
        ' Inverse of Button6's mapping: y = 60 is latitude 44, and each 0.0357222 px is 0.001°.
        ' For the initial y = 386: (386 − 60) / 0.0357222 ≈ 9126, and /1000 ≈ 9.126, so latitude ≈
        ' 34.874.
        Dim mm As Double = (yy - 60) / 0.0357222
        Dim m44 As Double = mm / 1000
        Dim yido As Double = 44 - m44
        lbl緯度.Text = Format(yido, "##.0000000")

        ''120/3110 38.6451 49.7739
        ''150/3895 38.5040 49.7596 13 
        Dim xx As Double = CDbl(lblMX.Text)
        ' Same for longitude: x = 13 is 128, and each 0.028 px is 0.001°. For x = 358: 345 / 0.028
        ' ≈ 12321, so longitude ≈ 140.3214.
        Dim kk As Double = (xx - 13) / 0.028
        Dim k128 As Double = kk / 1000
        Dim keido As Double = 128 + k128
        lbl経度.Text = Format(keido, "###.0000000")

        ' 情報表示

        If 固定flg = 1 Then '線を描く
            ' Fixed point set but no end point yet, so the line follows the mouse.
            e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 1), CInt(lbl固定X.Text), CInt(lbl固定Y.Text), CInt(lblMX.Text), CInt(lblMY.Text))


            Dim plus As Double
            Dim setstr As String
            Dim Radian As Double
            Dim sX As Double = 0
            Dim sY As Double = 0
            Dim 緯度1 As Double
            Dim 経度1 As Double
            Dim 緯度2 As Double
            Dim 経度2 As Double

            '固定から
            sX = CDbl(lblMX.Text) - CDbl(lbl固定X.Text)
            ' Differences are in pixels, with y growing downward.
            sY = CDbl(lblMY.Text) - CDbl(lbl固定Y.Text)
            lbl長さX.Text = CStr(sX)
            lbl長さY.Text = CStr(sY)

            ' Atan(sX / sY) only spans −90…90°, so the sign of sY picks the half-plane offset. The
            ' result runs counter-clockwise from east. Straight below (sX 0, sY > 0) gives 0 + 270
            ' = 270, down-right (1, 1) gives 45 + 270 = 315, and up-right (1, −1) gives −45 + 90 =
            ' 45.
            Radian = System.Math.Atan(sX / sY)

            '南北
            If sY > 0 Then
                plus = ToDegree(Radian) + 270

            ElseIf sY < 0 Then
                plus = ToDegree(Radian) + 90

            Else
                ' With sY = 0 the Atan result is not used. The bearing is set directly to 0 (east,
                ' or the same point) or 180 (west).
                If sY = 0 And sX >= 0 Then
                    plus = 0

                ElseIf sY = 0 And sX < 0 Then
                    plus = 180

                End If

            End If

            setstr = Format(plus, "##0")

            lblM角度.Text = setstr & "°"

            '距離
            緯度1 = CDbl(lbl緯度固定.Text)
            経度1 = CDbl(lbl経度固定.Text)
            緯度2 = CDbl(lbl緯度.Text)
            経度2 = CDbl(lbl経度.Text)
            ' Great-circle distance in whole kilometres, from the latitude/longitude captured at
            ' the fixed point to the current mouse position. Getdistance takes longitude before
            ' latitude.
            lbl距離.Text = CStr(Getdistance(経度1, 緯度1, 経度2, 緯度2)) & " ㎞"


        ElseIf 固定flg = 2 Then '線を描く
            ' Both points set. The fixed-to-end bearing goes to lbl固定角度 and the fixed-to-mouse
            ' bearing goes to lblM角度. No distance is computed in this state.
            Dim plus As Double
            Dim setstr As String
            Dim Radian As Double
            Dim sX As Double = 0
            Dim sY As Double = 0

            '固定と終点
            sX = CDbl(lbl終点X.Text) - CDbl(lbl固定X.Text)
            sY = CDbl(lbl終点Y.Text) - CDbl(lbl固定Y.Text)
            lbl長さX.Text = CStr(sX)
            lbl長さY.Text = CStr(sY)

            Radian = System.Math.Atan(sX / sY)

            '南北
            If sY > 0 Then
                plus = ToDegree(Radian) + 270

            ElseIf sY < 0 Then
                plus = ToDegree(Radian) + 90

            Else
                If sY = 0 And sX >= 0 Then
                    plus = 0

                ElseIf sY = 0 And sX < 0 Then
                    plus = 180

                End If

            End If

            setstr = Format(plus, "##0")

            lbl固定角度.Text = setstr & "°"

            ''''''''''''''''''''''''''''''''''''''
            'MからＸ軸角度に
            sX = CDbl(lblMX.Text) - CDbl(lbl固定X.Text)
            sY = CDbl(lblMY.Text) - CDbl(lbl固定Y.Text)

            Radian = System.Math.Atan(sX / sY)


            '南北
            If sY > 0 Then
                plus = ToDegree(Radian) + 270

            ElseIf sY < 0 Then
                plus = ToDegree(Radian) + 90

            Else
                If sY = 0 And sX >= 0 Then
                    plus = 0

                ElseIf sY = 0 And sX < 0 Then
                    plus = 180

                End If
            End If


            setstr = Format(plus, "##0")

            lblM角度.Text = setstr & "°"

            ' The fixed-to-end segment is drawn red and 2 px wide.
            e.Graphics.DrawLine( _
                       New System.Drawing.Pen(System.Drawing.Color.Red, 2), _
                        CInt(lbl固定X.Text), CInt(lbl固定Y.Text), CInt(lbl終点X.Text), CInt(lbl終点Y.Text))


        Else
            ' State 0: all angle and distance readouts are blanked.
            lbl固定角度.Text = ""
            lblM角度.Text = ""
            lbl距離.Text = ""

        End If
        '場所指定
        If 場所X <> 0 And 場所Y <> 0 Then
            ' Drawn only when both are non-zero, so a place exactly on pixel row or column 0 gets
            ' no marker.
            e.Graphics.DrawEllipse( _
                  New System.Drawing.Pen(System.Drawing.Color.Red, 2), _
                  場所X - 4, 場所Y - 4, 8, 8)
        End If

    End Sub

    ''' <summary>
    ''' The labels are seeded with numbers because the paint code parses them with CInt/CDbl on the
    ''' very first paint.
    ''' </summary>
    Private Sub main_Load(ByVal sender As Object, _
                             ByVal e As System.EventArgs) Handles MyBase.Load

        ' フォームのDoubleBufferをTrueにする。
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        ' Double buffering with user painting done only in WM_PAINT keeps the full redraw on every
        ' mouse move from flickering. ResizeRedraw repaints everything when the size changes.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)


        lblMX.Text = 358
        lblMY.Text = 386

        lbl固定X.Text = 358
        lbl固定Y.Text = 386

        ' The end point is only read while 固定flg is 2, after a click has set it.
        lbl終点X.Text = 0
        lbl終点Y.Text = 0


    End Sub

    Private Shared Function ToRadian(ByVal Degrees As Double) As Double
        ' ラジアンへの変換
        Return Degrees * (Math.PI / 180.0)
    End Function

    Private Shared Function ToDegree(ByVal Radian As Double) As Double
        ' 度への変換
        Return Radian * (180.0 / Math.PI)
    End Function

    ''' <summary>
    ''' Any click on the form surface, whatever the button, pulls focus away from the text boxes.
    ''' </summary>
    Private Sub main_MouseClick(ByVal sender As System.Object, _
                                 ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Me.Focus()  ' フォームにフォーカスを強制的に移す 
    End Sub

    Private Sub main_MouseMove(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        'スクリーンからクライアント座標に変換する
        Dim p As System.Drawing.Point = _
            Me.PointToClient(System.Windows.Forms.Cursor.Position)

        ' These labels hold the pointer position in client pixels. 情報表示 reads them back during the
        ' repaint triggered below.
        lblMX.Text = p.X
        lblMY.Text = p.Y

        座標X.Text = X座標
        座標Y.Text = Y座標

        ' 再描画
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' A left-button release advances the point cycle 0 → 1 → 2 → 0; other buttons only repaint.
    ''' </summary>
    Private Sub main_MouseUp(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.MouseEventArgs) _
                                Handles Me.MouseUp


        'スクリーンからクライアント座標に変換する
        Dim p As System.Drawing.Point = _
            Me.PointToClient(System.Windows.Forms.Cursor.Position)

        Dim curX As Integer = p.X
        Dim curY As Integer = p.Y

        If e.Button = Windows.Forms.MouseButtons.Left Then
            '左マウスが押されたか調べる
            If 固定flg = 0 Then
                lbl固定X.Text = curX
                lbl固定Y.Text = curY

                ' The fixed point's latitude/longitude is copied from the readout computed at the
                ' last repaint.
                lbl緯度固定.Text = lbl緯度.Text
                lbl経度固定.Text = lbl経度.Text
                '最初の点を指定


                固定flg = 1

            ElseIf 固定flg = 1 Then
                '次の点を指定


                lbl終点X.Text = curX
                lbl終点Y.Text = curY
                固定flg = 2

            ElseIf 固定flg = 2 Then
                固定flg = 0

            End If

        End If

        Me.Invalidate()


    End Sub

    ''' <summary>
    ''' Order matters: grid first, then protractor, then markers and lines, so each later layer
    ''' draws on top.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        MyBase.OnPaint(e)


        If 座標flg <> 0 Then
            座標(e)
        End If

        If 分度器flg <> 0 Then
            分度器(e)
        End If


        情報表示(e)

    End Sub

    ''' <summary>
    ''' Counts non-overlapping occurrences of String2 in String1 by cutting the text just after each
    ''' match. E.g. "139.71.5" with ".": the match at 4 leaves "71.5", the match at 3 leaves "5",
    ''' then there is no match, so the result is 2. An empty String1 returns 0.
    ''' </summary>
    Function fGetCStrig(ByVal String1 As String, ByVal String2 As String) As Long
        Dim M_buf As String
        Dim n As Long
        Dim xm As Long
        M_buf = String1
        n = 0
        xm = Len(String2)
        Do While Len(M_buf)
            If InStr(M_buf, String2) > 0 Then
                n = n + 1
                ' Unqualified Right resolves to this class's Shared Right, not the VB runtime one.
                M_buf = Right(M_buf, Len(M_buf) - (InStr(M_buf, String2) + xm) + 1)
            Else
                M_buf = ""
            End If
        Loop
        fGetCStrig = n
    End Function

    ''' <summary>
    ''' Returns the last iLength characters, or the whole string when iLength exceeds its length.
    ''' </summary>
    Shared Function Right(stTarget As String, iLength As Integer) As String
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(stTarget.Length - iLength)
        Else
            Return stTarget
        End If
    End Function

    ''' <summary>
    ''' Behaves the same as Right.
    ''' </summary>
    Shared Function Rightstr(ByVal stTarget As String, iLength As Integer) As String
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(stTarget.Length - iLength)
        Else
            Return stTarget
        End If
    End Function

    ''' <summary>
    ''' Selects the whole address when the box gets focus, so typing replaces it.
    ''' </summary>
    Private Sub 住所_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 住所.GotFocus
        住所.SelectionStart = 0 '選択されたテキストの開始位置
        住所.SelectionLength = Len(住所.Text) '選択されたテキストの長さ
    End Sub
    ''' <summary>
    ''' Enter moves focus to the search button and is swallowed so the box does not act on it. The
    ''' search itself still needs that button to be pressed.
    ''' </summary>
    Private Sub 住所_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 住所.KeyPress
        Dim a_key As Int16
        a_key = Asc(e.KeyChar)

        If a_key = 13 Then '改行
            '--- フォーカスの移動
            a_key = 0
            idokeido.Focus()
        End If
        If a_key = 0 Then
            '--- キーイベントの無効化
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Prints the form as it currently appears on screen, as one page drawn at the page origin.
    ''' </summary>
    Public Sub PrintForm(ByVal frm As Form)
        ' memoryImage must be set before Print because the PrintPage handler draws it; it is
        ' disposed once Print returns or fails.
        memoryImage = CaptureControl(frm)

        Dim pd As New Printing.PrintDocument
        AddHandler pd.PrintPage, _
          New Printing.PrintPageEventHandler( _
                  AddressOf PrintDocument1_PrintPage)
        Try
            pd.Print()
        Finally
            memoryImage.Dispose()
            pd.Dispose()
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage( _
        ByVal sender As System.Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

    ''' <summary>
    ''' Copies the control's client area from its on-screen device context, so anything covering the
    ''' window at that moment is captured too. The caller owns and disposes the returned bitmap.
    ''' </summary>
    Public Function CaptureControl(ByVal ctrl As Control) As Bitmap
        Dim canvasGraphics As Graphics = ctrl.CreateGraphics
        ' The bitmap is created from the window's Graphics so it takes that resolution.
        Dim canvasImage As New Bitmap(ctrl.ClientRectangle.Width, ctrl.ClientRectangle.Height, canvasGraphics)
        Dim imageGraphics As Graphics = Graphics.FromImage(canvasImage)

        Dim canvasDC As IntPtr = canvasGraphics.GetHdc
        Dim imageDC As IntPtr = imageGraphics.GetHdc

        BitBlt(imageDC, 0, 0, canvasImage.Width, canvasImage.Height, canvasDC, 0, 0, SRCCOPY)

        ' Each GetHdc is paired with ReleaseHdc before its Graphics is disposed.
        canvasGraphics.ReleaseHdc(canvasDC)
        imageGraphics.ReleaseHdc(imageDC)

        imageGraphics.Dispose()
        canvasGraphics.Dispose()

        Return canvasImage
    End Function

    ''' <summary>
    ''' Moves the crosshair with the arrow keys: 1 px per press, or 5 px with Ctrl. A step that
    ''' would leave 0 to the client width/height is skipped rather than clamped, e.g. at X座標 = 3,
    ''' Ctrl+Left does nothing.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean

        Dim x最大 As Integer = Me.ClientSize.Width
        Dim y最大 As Integer = Me.ClientSize.Height

        'Control keys
        Dim kankaku_arrow As Integer = 1
        Dim kankaku_ctrl As Integer = 5

        'Ctrl+arrow keys
        If (keyData And (Keys.Control)) = (Keys.Control) Then

            If (keyData And Keys.KeyCode) = Keys.Up Then
                If Y座標 - kankaku_ctrl >= 0 And Y座標 - kankaku_ctrl <= y最大 Then
                    Y座標 = Y座標 - kankaku_ctrl
                End If

            ElseIf (keyData And Keys.KeyCode) = Keys.Left Then
                If X座標 - kankaku_ctrl >= 0 And X座標 - kankaku_ctrl <= x最大 Then
                    X座標 = X座標 - kankaku_ctrl
                End If

            ElseIf (keyData And Keys.KeyCode) = Keys.Right Then
                If X座標 + kankaku_ctrl >= 0 And X座標 + kankaku_ctrl <= x最大 Then
                    X座標 = X座標 + kankaku_ctrl
                End If

            ElseIf (keyData And Keys.KeyCode) = Keys.Down Then
                If Y座標 + kankaku_ctrl >= 0 And Y座標 + kankaku_ctrl <= y最大 Then
                    Y座標 = Y座標 + kankaku_ctrl
                End If

            End If

        Else
            ' Modifier bits are masked off, so Shift+arrow or Alt+arrow moves by 1 like a plain
            ' arrow.
            Select Case keyData And Not Keys.Modifiers
                Case Keys.Up
                    If Y座標 - kankaku_arrow >= 0 And Y座標 - kankaku_arrow <= y最大 Then
                        Y座標 = Y座標 - kankaku_arrow
                    End If
                Case Keys.Left
                    If X座標 - kankaku_arrow >= 0 And X座標 - kankaku_arrow <= x最大 Then
                        X座標 = X座標 - kankaku_arrow
                    End If
                Case Keys.Right
                    If X座標 + kankaku_arrow >= 0 And X座標 + kankaku_arrow <= x最大 Then
                        X座標 = X座標 + kankaku_arrow
                    End If
                Case Keys.Down
                    If Y座標 + kankaku_arrow >= 0 And Y座標 + kankaku_arrow <= y最大 Then
                        Y座標 = Y座標 + kankaku_arrow
                    End If
            End Select
        End If

        ' With the grid on, the crosshair pixel is converted with the same formulas as 情報表示. For
        ' example, Y座標 60 gives latitude 44 and X座標 13 gives longitude 128.
        If 座標flg = 1 Then
            座標X.Text = X座標
            座標Y.Text = Y座標

            'トラッカーに座標を表示します
            Dim yy As Double = Y座標
            Dim mm As Double = (yy - 60) / 0.0357222
            Dim m44 As Double = mm / 1000
            Dim yido As Double = 44 - m44


            TextBox4.Text = yido

            Dim xx As Double = X座標
            Dim kk As Double = (xx - 13) / 0.028
            Dim k128 As Double = kk / 1000
            Dim keido As Double = 128 + k128


            TextBox3.Text = keido

        End If

        ' Every key triggers a repaint, and the key is still passed to the base class so normal
        ' dialog-key handling is kept.
        Me.Invalidate()
        Return MyBase.ProcessDialogKey(keyData)

    End Function

    ''' <summary>
    ''' Tab never moves focus between controls on this form; it shows a message and returns True to
    ''' mark the key handled.
    ''' </summary>
    Protected Overrides Function ProcessTabKey(ByVal forward As Boolean) As Boolean
        MessageBox.Show("Tabキーが押されました。")
        Return True
    End Function

    ''' <summary>
    ''' Places the searched coordinates on the chart by inverting 情報表示's mapping, and makes them the
    ''' fixed point with 固定flg 1, so the next left click sets the end point. Latitude 35.6575726
    ''' gives (44 − 35.6575726) × 1000 × 0.0357222 + 60 ≈ 358. Longitude 139.7157774 gives 11715.78
    ''' × 0.028 + 13 ≈ 341.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If 緯度.Text = "" Or 経度.Text = "" Then
            MsgBox("緯度/経度を検索してください")
            Exit Sub
        End If


        Dim yido As Double = CDbl(緯度.Text)
        Dim y As Double = (44 - yido) * 1000
        Dim m060 As Double = 60 + y * 0.0357222
        場所Y = CInt(m060)
        TextBox1.Text = CStr(CInt(m060))
        lbl固定Y.Text = CInt(m060)

        Dim keido As Double = CDbl(経度.Text)
        Dim x As Double = (keido - 128) * 1000
        Dim m013 As Double = x * 0.028 + 13
        場所X = CInt(m013)
        TextBox2.Text = CStr(CInt(m013))
        lbl固定X.Text = CInt(m013)
        lbl緯度固定.Text = 緯度.Text
        lbl経度固定.Text = 経度.Text
        固定flg = 1

        Me.Invalidate() '再描画ルーチンを呼ぶ
    End Sub

    ''' <summary>
    ''' Spherical law of cosines on a sphere of the equatorial radius, giving kilometres rounded to
    ''' a whole number. It takes longitude before latitude, unlike Getdistance2.
    ''' </summary>
    Public Overloads Function Getdistance( _
         ByVal longitudeFrom As Double, ByVal latitudeFrom As Double, _
         ByVal longitudeTo As Double, ByVal latitudeTo As Double _
     ) As Double
        Dim radianLonFrom As Double
        Dim radianLatFrom As Double
        Dim radianLonTo As Double
        Dim radianLatTo As Double

        radianLonFrom = longitudeFrom * Math.PI / 180
        radianLatFrom = latitudeFrom * Math.PI / 180
        radianLonTo = longitudeTo * Math.PI / 180
        radianLatTo = latitudeTo * Math.PI / 180

        Dim a As Double
        Dim distance As Double
        Dim centralAngle As Double
        Dim ERAD As Double

        a = Math.Sin(radianLatFrom) * Math.Sin(radianLatTo) + _
            Math.Cos(radianLatFrom) * Math.Cos(radianLatTo) * _
            Math.Cos(radianLonTo - radianLonFrom)

        ERAD = 6378140 ' 赤道半径
        ' Atan(−a/√(1 − a²)) + π/2 equals Acos(a). When a is exactly 1, the division gives
        ' −Infinity, Atan gives −π/2, and the central angle comes out 0.
        centralAngle = Math.Atan(-a / Math.Sqrt(-a * a + 1)) + Math.PI / 2
        distance = ERAD * centralAngle / 1000
        distance = Math.Round(distance)
        Return distance
    End Function
    ''' <summary>
    ''' Adds an ellipsoidal correction, built from the flattening of the two radii, to the central
    ''' angle between the parametric latitudes. Returns metres rounded to a whole number and takes
    ''' latitude before longitude.
    ''' </summary>
    Public Overloads Function Getdistance2( _
     ByVal latitudeFrom As Double, ByVal longitudeFrom As Double, _
     ByVal latitudeTo As Double, ByVal longitudeTo As Double) As Double

        Dim r As Double
        Dim rr As Double
        Dim exF As Double
        Dim d As Double
        Dim f As Double
        Dim Red As Double

        Dim Radianlat1 As Double
        Dim Radianlat2 As Double
        Dim Radianlon1 As Double
        Dim Radianlon2 As Double

        Radianlat1 = latitudeFrom * Math.PI / 180
        Radianlon1 = longitudeFrom * Math.PI / 180
        Radianlat2 = latitudeTo * Math.PI / 180
        Radianlon2 = longitudeTo * Math.PI / 180

        ' 赤道半径
        r = 6378140
        ' 極半径
        rr = 6356755
        ' 扁平率
        f = (r - rr) / r

        Dim rLat1 As Double
        Dim rLat2 As Double
        Dim rCos As Double


        ' Parametric latitudes; the longitudes enter only as a difference.
        rLat1 = Math.Atan(rr / r * Math.Tan(Radianlat1))
        rLat2 = Math.Atan(rr / r * Math.Tan(Radianlat2))

        rCos = Math.Sin(rLat1) * Math.Sin(rLat2) + Math.Cos(rLat1) * Math.Cos(rLat2) * Math.Cos(Radianlon1 - Radianlon2)
        exF = Math.Acos(rCos)

        ' 大圏距離（単位:m）
        d = f / 8 * ((Math.Sin(exF) - exF) * ((Math.Sin(rLat1) + Math.Sin(rLat2)) ^ 2) / (Math.Cos(exF / 2) ^ 2) - (Math.Sin(exF) + exF) * ((Math.Sin(rLat1) - Math.Sin(rLat2)) ^ 2) / (Math.Sin(exF / 2) ^ 2))
        ' The correction d is in radians like exF, so their sum times the equatorial radius gives
        ' metres.
        Red = r * (exF + d)
        Red = Math.Round(Red)
        Return Red
    End Function

    ''' <summary>
    ''' Toggles the protractor on or off.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If 分度器flg = 0 Then
            分度器flg = 1
        Else
            分度器flg = 0
        End If
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Toggles the grid and crosshair.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If 座標flg = 0 Then
            座標flg = 1
        Else
            座標flg = 0
        End If

        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Distance from the coordinates typed into TextBox5/TextBox6 to the searched ones. It is shown
    ''' once in kilometres (spherical) and once in metres (ellipsoidal), and the two calls take
    ''' their arguments in different orders.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim Max緯度 As Double
        Dim Max経度 As Double
        Dim MY緯度 As Double
        Dim MY経度 As Double
        Max緯度 = CDbl(TextBox5.Text)
        Max経度 = CDbl(TextBox6.Text)
        MY緯度 = CDbl(緯度.Text)
        MY経度 = CDbl(経度.Text)

        距離.Text = Getdistance(Max経度, Max緯度, MY経度, MY緯度)
        距離２.Text = Getdistance2(Max緯度, Max経度, MY緯度, MY経度)

    End Sub

    ''' <summary>
    ''' Any failure inside PrintForm shows the message. Resume Next then continues after the failing
    ''' statement and reaches Exit Sub.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '印刷開始
        On Error GoTo L0
        PrintForm(Me)
        On Error GoTo 0
        Exit Sub
L0:
        MsgBox("フォームの印刷ができません。「通常使うﾌﾟﾘﾝﾀ」を確認して下さい。")
        Resume Next
    End Sub
End Class
