' Shared helpers and state for a program that works with a table of mesh codes and their latitude
' and longitude shifts. The helpers convert angles between packed degree-minute-second numbers and
' decimal degrees, and take Shift_JIS byte-based substrings. Module-level parallel arrays hold the
' mesh codes with their dB1/dL1 shifts, and Ncoef holds how many entries are filled.
Imports System.Text

Module modTky2jgd

    Structure MeshCode
        Dim MC1 As Short '１次メッシュコード
        Dim MC2 As Short '２次メッシュコード
        Dim MC3 As Short '３次メッシュコード
        Dim MC123 As Integer '３次メッシュコード（６桁表示）
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Dim MCs As Char() '文字列表示用（使用せず？）

        Dim ModLat As Double    '基準緯度（3次メッシュ南西隅（緯度），度表示）
        Dim ModLon As Double    '基準経度（3次メッシュ南西隅（経度），度表示）
    End Structure

    Public Const Hairetsu1 As Integer = 500000


    ''' <summary>
    ''' DMS is packed as degrees*10000 + minutes*100 + seconds. For 1234530, tmp becomes 123.453,
    ''' giving D=123, AM=45 and S=30, so deg = 123 + 45.5/60 = 123.758333. The tiny added epsilon
    ''' keeps a value such as 45.3 from truncating to 44 minutes through binary rounding. A zero
    ''' input gives SN=0, so deg is 0.
    ''' </summary>
    Public Sub dms2deg(ByRef DMS As Double, ByRef deg As Double, _
                ByRef SN As Short, ByRef D As Short, ByRef AM As Short, ByRef S As Double)
        'dms2deg
        '度分秒 → 度（10進小数）変換
        Dim tmp As Double
        SN = Math.Sign(DMS)
        tmp = Math.Abs(DMS / 10000) + 0.0000000000001
        D = Int(tmp)
        tmp = (tmp - D) * 100
        AM = Int(tmp)

        S = (tmp - AM) * 100
        deg = (D + (AM + S / 60) / 60) * SN    '正負の符号が必要
    End Sub

    ''' <summary>
    ''' The sign is returned as text because a value such as -0.5 gives D=0, which cannot carry the
    ''' minus. For 35.5, D=35, AM=30 and S is about 0.
    ''' </summary>
    Public Sub deg2dms(ByRef deg As Double, _
        ByRef D As Short, ByRef AM As Short, _
        ByRef S As Double, ByRef SNS As String)
        'deg2dms
        '度（10進小数） → 度分秒 変換
        'SNS: +-の符号を文字列で(整数とすると、-0等の場合がある)
        Dim SN As Short
        Dim tmp As Double
        SN = Math.Sign(deg)
        If (SN < 0) Then
            SNS = "-"
        Else
            SNS = " "
        End If
        tmp = Math.Abs(deg) + 0.00000000001
        D = Int(tmp)

        tmp = (tmp - D) * 60
        AM = Int(tmp)
        S = (tmp - AM) * 60
        '秒の表示が60となる場合の処理
        If (Left(Format(S, "00.00000"), 2) = "60") Then
            S = 0
            AM = AM + 1
            If (AM = 60) Then
                AM = 0
                D = D + 1
            End If
        End If

    End Sub


    ''' <summary>
    ''' Same as deg2dms except for the rounding width used in the seconds carry.
    ''' </summary>
    Public Sub deg2dms3(ByRef deg As Double, _
        ByRef D As Short, ByRef AM As Short, _
        ByRef S As Double, ByRef SNS As String)
        'deg2dms3
        '度（10進小数） → 度分秒 変換
        'SNS: +-の符号を文字列で(整数とすると、-0等の場合がある)
        Dim SN As Short
        Dim tmp As Double
        SN = Math.Sign(deg)
        If (SN < 0) Then
            SNS = "-"
        Else
            SNS = " "
        End If
        tmp = Math.Abs(deg) + 0.00000000001
        D = Int(tmp)

        tmp = (tmp - D) * 60
        AM = Int(tmp)
        S = (tmp - AM) * 60
        ' 秒の表示が60となる場合の処理

        If (Left(Format(S, "00.000"), 2) = "60") Then
            S = 0
            AM = AM + 1
            If (AM = 60) Then
                AM = 0
                D = D + 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Length in Shift_JIS bytes (code page 932), so each double-byte character counts as 2.
    ''' </summary>
    Private Function LenB(ByVal str As String) As Integer
        Return System.Text.Encoding.GetEncoding(932).GetByteCount(str)
    End Function

    ''' <summary>
    ''' Start is a 1-based byte position. A Length of 0, or one past the remaining bytes, takes the
    ''' rest of the string. For "ABC" with Start 2, the remaining length is 3-2+1=2, giving "BC".
    ''' </summary>
    Function MidB(ByVal str As String, ByVal Start As Integer, Optional ByVal Length As Integer = 0) As String
        If str = "" Then Return ""

        Dim lenPt1 As Integer = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(str) - Start + 1
        If Length = 0 OrElse Length > lenPt1 Then
            Length = lenPt1
        End If

        Dim sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-JIS")
        Dim ret As String
        Dim buf2(Length - 1) As Byte
        Array.Copy(sjis.GetBytes(str), Start - 1, buf2, 0, Length)
        ret = sjis.GetString(buf2)

        Dim lenPt2 As Integer = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(ret)

        ' Drops a trailing NUL character, or a last character whose re-encoding makes the result
        ' one byte longer than requested, as when a slice splits a double-byte character.
        If Asc(Right(ret, 1)) = 0 Then
            Return ret.Substring(0, ret.Length - 1)
        ElseIf Length = lenPt2 - 1 Then
            Return ret.Substring(0, ret.Length - 1)
        Else
            Return ret
        End If
    End Function

    Structure EllipPar
        Dim a As Double '長半径
        Dim f1 As Double   '偏平率の逆数
        Dim f As Double    '偏平率
        Dim e As Double    '第１離心率
        Dim namec As String  '楕円体名
    End Structure

    Public SelectInFileYN As Boolean

    Public SelectOutFileYN As Boolean

    Structure TranPara
        Dim dB As Double    '（B方向の）ずれ
        Dim dL As Double '（L方向の）ずれ
    End Structure

    Public fout As Short

    ''' <summary>
    ''' Used as the count of filled entries in MC, dB1 and dL1.
    ''' </summary>
    Public Ncoef As Integer 'テーブルの個数

    ''' <summary>
    ''' MC, dB1 and dL1 are parallel arrays with indices 0 to Hairetsu1 (500000),
    ''' and Ncoef holds how many entries are filled.
    ''' </summary>
    Public MC(Hairetsu1) As Integer

    Public dB1(Hairetsu1) As Single
    Public dL1(Hairetsu1) As Single

    Public infilename As String
    Public outfilename As String

    Public parfilename As String

    Public parVersion As String

    Public indir As String

    Public infileonly As String

    '-------------------

    '数学定数
    Public Const PI As Double = 3.14159265358979
    Public Const TWO_PI As Double = 6.28318530717959
    Public Const HAF_PI As Double = 1.5707963267949
    Public Const rad2deg As Double = 57.2957795130823       'ラジアン→度変換係数（＝57.29577951308）
    Public Const deg2rad As Double = 0.0174532925199433     '度→ラジアン変換係数（=0.0174532925199433）
    ''' <summary>
    ''' Arcseconds per radian, so dividing seconds by it gives radians.
    ''' </summary>
    Public Const ROBYO As Double = 206264.806247            '秒の単位をラジアンにする変換係数（=206264.806247）
    'mod_angle定数
    '-------------------



End Module
