<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl経度固定 = New System.Windows.Forms.Label()
        Me.lbl緯度固定 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.座標X = New System.Windows.Forms.Label()
        Me.座標Y = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl終点Y = New System.Windows.Forms.Label()
        Me.lbl終点X = New System.Windows.Forms.Label()
        Me.lbl長さY = New System.Windows.Forms.Label()
        Me.lbl長さX = New System.Windows.Forms.Label()
        Me.lbl固定Y = New System.Windows.Forms.Label()
        Me.lbl固定X = New System.Windows.Forms.Label()
        Me.lblMY = New System.Windows.Forms.Label()
        Me.lblMX = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.dms緯度 = New System.Windows.Forms.TextBox()
        Me.dms経度 = New System.Windows.Forms.TextBox()
        Me.経度 = New System.Windows.Forms.TextBox()
        Me.緯度 = New System.Windows.Forms.TextBox()
        Me.idokeido = New System.Windows.Forms.Button()
        Me.住所 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.label25 = New System.Windows.Forms.Label()
        Me.lbl距離 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl経度 = New System.Windows.Forms.Label()
        Me.lbl緯度 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl固定角度 = New System.Windows.Forms.Label()
        Me.lblM角度 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.距離２ = New System.Windows.Forms.TextBox()
        Me.距離 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.lbl経度固定)
        Me.GroupBox1.Controls.Add(Me.lbl緯度固定)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.座標X)
        Me.GroupBox1.Controls.Add(Me.座標Y)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.label1)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lbl終点Y)
        Me.GroupBox1.Controls.Add(Me.lbl終点X)
        Me.GroupBox1.Controls.Add(Me.lbl長さY)
        Me.GroupBox1.Controls.Add(Me.lbl長さX)
        Me.GroupBox1.Controls.Add(Me.lbl固定Y)
        Me.GroupBox1.Controls.Add(Me.lbl固定X)
        Me.GroupBox1.Controls.Add(Me.lblMY)
        Me.GroupBox1.Controls.Add(Me.lblMX)
        Me.GroupBox1.Location = New System.Drawing.Point(418, 173)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(172, 216)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "マウス位置"
        Me.GroupBox1.Visible = False
        '
        'lbl経度固定
        '
        Me.lbl経度固定.BackColor = System.Drawing.Color.White
        Me.lbl経度固定.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl経度固定.Location = New System.Drawing.Point(62, 113)
        Me.lbl経度固定.Name = "lbl経度固定"
        Me.lbl経度固定.Size = New System.Drawing.Size(100, 15)
        Me.lbl経度固定.TabIndex = 40
        Me.lbl経度固定.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl緯度固定
        '
        Me.lbl緯度固定.BackColor = System.Drawing.Color.White
        Me.lbl緯度固定.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl緯度固定.Location = New System.Drawing.Point(62, 99)
        Me.lbl緯度固定.Name = "lbl緯度固定"
        Me.lbl緯度固定.Size = New System.Drawing.Size(100, 15)
        Me.lbl緯度固定.TabIndex = 39
        Me.lbl緯度固定.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 168)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 12)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "座標-X"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 156)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 12)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = "座標-Y"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '座標X
        '
        Me.座標X.BackColor = System.Drawing.Color.White
        Me.座標X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.座標X.Location = New System.Drawing.Point(62, 169)
        Me.座標X.Name = "座標X"
        Me.座標X.Size = New System.Drawing.Size(100, 15)
        Me.座標X.TabIndex = 36
        Me.座標X.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '座標Y
        '
        Me.座標Y.BackColor = System.Drawing.Color.White
        Me.座標Y.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.座標Y.Location = New System.Drawing.Point(62, 155)
        Me.座標Y.Name = "座標Y"
        Me.座標Y.Size = New System.Drawing.Size(100, 15)
        Me.座標Y.TabIndex = 35
        Me.座標Y.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 12)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "終点-Y"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(15, 132)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(42, 12)
        Me.label1.TabIndex = 30
        Me.label1.Text = "終点-X"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(20, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 12)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "長さ-X"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 12)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "長さ-Y"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 12)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "固定-Y"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 12)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "固定-X"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(31, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 12)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "M-Y"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(31, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 12)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "M-X"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl終点Y
        '
        Me.lbl終点Y.BackColor = System.Drawing.Color.White
        Me.lbl終点Y.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl終点Y.Location = New System.Drawing.Point(62, 141)
        Me.lbl終点Y.Name = "lbl終点Y"
        Me.lbl終点Y.Size = New System.Drawing.Size(100, 15)
        Me.lbl終点Y.TabIndex = 22
        Me.lbl終点Y.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl終点X
        '
        Me.lbl終点X.BackColor = System.Drawing.Color.White
        Me.lbl終点X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl終点X.Location = New System.Drawing.Point(62, 127)
        Me.lbl終点X.Name = "lbl終点X"
        Me.lbl終点X.Size = New System.Drawing.Size(100, 15)
        Me.lbl終点X.TabIndex = 21
        Me.lbl終点X.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl長さY
        '
        Me.lbl長さY.BackColor = System.Drawing.Color.White
        Me.lbl長さY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl長さY.Location = New System.Drawing.Point(62, 85)
        Me.lbl長さY.Name = "lbl長さY"
        Me.lbl長さY.Size = New System.Drawing.Size(100, 15)
        Me.lbl長さY.TabIndex = 18
        Me.lbl長さY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl長さX
        '
        Me.lbl長さX.BackColor = System.Drawing.Color.White
        Me.lbl長さX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl長さX.Location = New System.Drawing.Point(62, 71)
        Me.lbl長さX.Name = "lbl長さX"
        Me.lbl長さX.Size = New System.Drawing.Size(100, 15)
        Me.lbl長さX.TabIndex = 17
        Me.lbl長さX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl固定Y
        '
        Me.lbl固定Y.BackColor = System.Drawing.Color.White
        Me.lbl固定Y.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl固定Y.Location = New System.Drawing.Point(62, 57)
        Me.lbl固定Y.Name = "lbl固定Y"
        Me.lbl固定Y.Size = New System.Drawing.Size(100, 15)
        Me.lbl固定Y.TabIndex = 16
        Me.lbl固定Y.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl固定X
        '
        Me.lbl固定X.BackColor = System.Drawing.Color.White
        Me.lbl固定X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl固定X.Location = New System.Drawing.Point(62, 43)
        Me.lbl固定X.Name = "lbl固定X"
        Me.lbl固定X.Size = New System.Drawing.Size(100, 15)
        Me.lbl固定X.TabIndex = 15
        Me.lbl固定X.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMY
        '
        Me.lblMY.BackColor = System.Drawing.Color.White
        Me.lblMY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMY.Location = New System.Drawing.Point(62, 29)
        Me.lblMY.Name = "lblMY"
        Me.lblMY.Size = New System.Drawing.Size(100, 15)
        Me.lblMY.TabIndex = 14
        Me.lblMY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMX
        '
        Me.lblMX.BackColor = System.Drawing.Color.White
        Me.lblMX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMX.Location = New System.Drawing.Point(62, 15)
        Me.lblMX.Name = "lblMX"
        Me.lblMX.Size = New System.Drawing.Size(100, 15)
        Me.lblMX.TabIndex = 13
        Me.lblMX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Location = New System.Drawing.Point(118, 124)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(55, 26)
        Me.Button7.TabIndex = 34
        Me.Button7.TabStop = False
        Me.Button7.Text = "座標"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.dms緯度)
        Me.GroupBox2.Controls.Add(Me.dms経度)
        Me.GroupBox2.Controls.Add(Me.経度)
        Me.GroupBox2.Controls.Add(Me.緯度)
        Me.GroupBox2.Controls.Add(Me.idokeido)
        Me.GroupBox2.Controls.Add(Me.住所)
        Me.GroupBox2.Location = New System.Drawing.Point(378, 419)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(179, 265)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "住所→緯度経度"
        Me.GroupBox2.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 243)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 12)
        Me.Label19.TabIndex = 116
        Me.Label19.Text = "経度"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(14, 225)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 12)
        Me.Label20.TabIndex = 115
        Me.Label20.Text = "緯度"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(43, 240)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(130, 19)
        Me.TextBox3.TabIndex = 114
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(43, 222)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(130, 19)
        Me.TextBox4.TabIndex = 113
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 209)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 12)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "X点"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 12)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "Y点"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(2, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "緯DMS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(2, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 108
        Me.Label8.Text = "経DMS"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "経度"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "緯度"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(43, 206)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(130, 19)
        Me.TextBox2.TabIndex = 104
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(43, 188)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(130, 19)
        Me.TextBox1.TabIndex = 103
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Location = New System.Drawing.Point(18, 158)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(69, 24)
        Me.Button6.TabIndex = 101
        Me.Button6.TabStop = False
        Me.Button6.Text = "座標変換"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(78, 43)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(22, 25)
        Me.Button5.TabIndex = 35
        Me.Button5.Text = "Ｃ"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(103, 42)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(59, 26)
        Me.Button3.TabIndex = 34
        Me.Button3.Text = "値セット"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'dms緯度
        '
        Me.dms緯度.Location = New System.Drawing.Point(43, 115)
        Me.dms緯度.Name = "dms緯度"
        Me.dms緯度.Size = New System.Drawing.Size(130, 19)
        Me.dms緯度.TabIndex = 29
        Me.dms緯度.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dms経度
        '
        Me.dms経度.Location = New System.Drawing.Point(43, 133)
        Me.dms経度.Name = "dms経度"
        Me.dms経度.Size = New System.Drawing.Size(130, 19)
        Me.dms経度.TabIndex = 28
        Me.dms経度.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '経度
        '
        Me.経度.Location = New System.Drawing.Point(43, 90)
        Me.経度.Name = "経度"
        Me.経度.Size = New System.Drawing.Size(130, 19)
        Me.経度.TabIndex = 27
        Me.経度.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '緯度
        '
        Me.緯度.Location = New System.Drawing.Point(43, 72)
        Me.緯度.Name = "緯度"
        Me.緯度.Size = New System.Drawing.Size(130, 19)
        Me.緯度.TabIndex = 26
        Me.緯度.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'idokeido
        '
        Me.idokeido.Location = New System.Drawing.Point(10, 43)
        Me.idokeido.Name = "idokeido"
        Me.idokeido.Size = New System.Drawing.Size(66, 26)
        Me.idokeido.TabIndex = 25
        Me.idokeido.Text = "緯度経度"
        Me.idokeido.UseVisualStyleBackColor = True
        '
        '住所
        '
        Me.住所.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.住所.Location = New System.Drawing.Point(6, 18)
        Me.住所.Name = "住所"
        Me.住所.Size = New System.Drawing.Size(167, 19)
        Me.住所.TabIndex = 24
        Me.住所.Text = "東京都千代田区永田町1-7-1"
        Me.住所.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.label25)
        Me.GroupBox3.Controls.Add(Me.lbl距離)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.lbl経度)
        Me.GroupBox3.Controls.Add(Me.lbl緯度)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.lbl固定角度)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.lblM角度)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 29)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(181, 155)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "情報"
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(65, 124)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(52, 26)
        Me.Button4.TabIndex = 111
        Me.Button4.TabStop = False
        Me.Button4.Text = "印刷"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'label25
        '
        Me.label25.AutoSize = True
        Me.label25.Location = New System.Drawing.Point(22, 93)
        Me.label25.Name = "label25"
        Me.label25.Size = New System.Drawing.Size(49, 12)
        Me.label25.TabIndex = 110
        Me.label25.Text = "距離(約)"
        Me.label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl距離
        '
        Me.lbl距離.BackColor = System.Drawing.Color.PowderBlue
        Me.lbl距離.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl距離.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl距離.Location = New System.Drawing.Point(72, 88)
        Me.lbl距離.Name = "lbl距離"
        Me.lbl距離.Size = New System.Drawing.Size(100, 20)
        Me.lbl距離.TabIndex = 109
        Me.lbl距離.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 108
        Me.Label5.Text = "経度"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 107
        Me.Label6.Text = "緯度"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl経度
        '
        Me.lbl経度.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.lbl経度.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl経度.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl経度.Location = New System.Drawing.Point(72, 31)
        Me.lbl経度.Name = "lbl経度"
        Me.lbl経度.Size = New System.Drawing.Size(100, 20)
        Me.lbl経度.TabIndex = 36
        Me.lbl経度.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl緯度
        '
        Me.lbl緯度.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.lbl緯度.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl緯度.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl緯度.Location = New System.Drawing.Point(72, 12)
        Me.lbl緯度.Name = "lbl緯度"
        Me.lbl緯度.Size = New System.Drawing.Size(100, 20)
        Me.lbl緯度.TabIndex = 35
        Me.lbl緯度.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(7, 124)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(57, 26)
        Me.Button2.TabIndex = 34
        Me.Button2.TabStop = False
        Me.Button2.Text = "分度器"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 12)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "固定-角度"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(26, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 12)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "M-角度"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl固定角度
        '
        Me.lbl固定角度.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl固定角度.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl固定角度.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl固定角度.Location = New System.Drawing.Point(72, 69)
        Me.lbl固定角度.Name = "lbl固定角度"
        Me.lbl固定角度.Size = New System.Drawing.Size(100, 20)
        Me.lbl固定角度.TabIndex = 31
        Me.lbl固定角度.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblM角度
        '
        Me.lblM角度.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblM角度.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblM角度.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblM角度.Location = New System.Drawing.Point(72, 50)
        Me.lblM角度.Name = "lblM角度"
        Me.lblM角度.Size = New System.Drawing.Size(100, 20)
        Me.lblM角度.TabIndex = 30
        Me.lblM角度.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.距離２)
        Me.GroupBox4.Controls.Add(Me.距離)
        Me.GroupBox4.Controls.Add(Me.TextBox6)
        Me.GroupBox4.Controls.Add(Me.TextBox5)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Location = New System.Drawing.Point(211, 534)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(161, 150)
        Me.GroupBox4.TabIndex = 41
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        Me.GroupBox4.Visible = False
        '
        '距離２
        '
        Me.距離２.Location = New System.Drawing.Point(16, 118)
        Me.距離２.Name = "距離２"
        Me.距離２.Size = New System.Drawing.Size(118, 19)
        Me.距離２.TabIndex = 45
        Me.距離２.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '距離
        '
        Me.距離.Location = New System.Drawing.Point(16, 93)
        Me.距離.Name = "距離"
        Me.距離.Size = New System.Drawing.Size(118, 19)
        Me.距離.TabIndex = 44
        Me.距離.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(16, 68)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(118, 19)
        Me.TextBox6.TabIndex = 42
        Me.TextBox6.Text = "139.7157774"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(16, 43)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(118, 19)
        Me.TextBox5.TabIndex = 41
        Me.TextBox5.Text = "35.6575726"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(77, 15)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(40, 22)
        Me.Button10.TabIndex = 40
        Me.Button10.Text = "距離"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(607, 700)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(615, 734)
        Me.MinimumSize = New System.Drawing.Size(615, 734)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "方位角度　V1.2"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents 座標X As System.Windows.Forms.Label
    Friend WithEvents 座標Y As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl終点Y As System.Windows.Forms.Label
    Friend WithEvents lbl終点X As System.Windows.Forms.Label
    Friend WithEvents lbl長さY As System.Windows.Forms.Label
    Friend WithEvents lbl長さX As System.Windows.Forms.Label
    Friend WithEvents lbl固定Y As System.Windows.Forms.Label
    Friend WithEvents lbl固定X As System.Windows.Forms.Label
    Friend WithEvents lblMY As System.Windows.Forms.Label
    Friend WithEvents lblMX As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents dms緯度 As System.Windows.Forms.TextBox
    Friend WithEvents dms経度 As System.Windows.Forms.TextBox
    Friend WithEvents 経度 As System.Windows.Forms.TextBox
    Friend WithEvents 緯度 As System.Windows.Forms.TextBox
    Friend WithEvents idokeido As System.Windows.Forms.Button
    Friend WithEvents 住所 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl固定角度 As System.Windows.Forms.Label
    Friend WithEvents lblM角度 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lbl経度 As System.Windows.Forms.Label
    Friend WithEvents lbl緯度 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl経度固定 As System.Windows.Forms.Label
    Friend WithEvents lbl緯度固定 As System.Windows.Forms.Label
    Friend WithEvents label25 As System.Windows.Forms.Label
    Friend WithEvents lbl距離 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents 距離２ As System.Windows.Forms.TextBox
    Friend WithEvents 距離 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button

End Class
