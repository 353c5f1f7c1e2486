Partial Class FrmSwdDXF
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnMakeDXF = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbScale = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxbHoseichi = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxbKijunX = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxbKijunY = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxbClmWid = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxbWnsw2 = New System.Windows.Forms.TextBox()
        Me.TxbWnsw1 = New System.Windows.Forms.TextBox()
        Me.TxbWwsw = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ChkSWrev = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxbSwOfSet = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ChkNrev = New System.Windows.Forms.CheckBox()
        Me.TxbNOfSet = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxbFlgDeg = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxbDotPich = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CmbGradLine = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxbNPt = New System.Windows.Forms.TextBox()
        Me.TxbLwidNFig = New System.Windows.Forms.TextBox()
        Me.TxbLwidNTxt = New System.Windows.Forms.TextBox()
        Me.TxbLwidNWaku = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxbLwidSwFig = New System.Windows.Forms.TextBox()
        Me.TxbLwidSwTxt = New System.Windows.Forms.TextBox()
        Me.TxbLwidSwWaku = New System.Windows.Forms.TextBox()
        Me.TxbLwidGrav = New System.Windows.Forms.TextBox()
        Me.TxbLwidSand = New System.Windows.Forms.TextBox()
        Me.TxbLwidClay = New System.Windows.Forms.TextBox()
        Me.TxbLwidClm = New System.Windows.Forms.TextBox()
        Me.TxbLayNFig = New System.Windows.Forms.TextBox()
        Me.TxbLayNTxt = New System.Windows.Forms.TextBox()
        Me.TxbLayNWaku = New System.Windows.Forms.TextBox()
        Me.CmbLcolNFig = New System.Windows.Forms.ComboBox()
        Me.TxbLaySwFig = New System.Windows.Forms.TextBox()
        Me.CmbLcolNTxt = New System.Windows.Forms.ComboBox()
        Me.TxbLaySwTxt = New System.Windows.Forms.TextBox()
        Me.CmbLcolNWaku = New System.Windows.Forms.ComboBox()
        Me.TxbLaySwWaku = New System.Windows.Forms.TextBox()
        Me.CmbLcolSwFig = New System.Windows.Forms.ComboBox()
        Me.TxbLayGrav = New System.Windows.Forms.TextBox()
        Me.CmbLcolSwTxt = New System.Windows.Forms.ComboBox()
        Me.TxbLaySand = New System.Windows.Forms.TextBox()
        Me.CmbLtypNFig = New System.Windows.Forms.ComboBox()
        Me.CmbLcolSwWaku = New System.Windows.Forms.ComboBox()
        Me.CmbLtypNTxt = New System.Windows.Forms.ComboBox()
        Me.TxbLayClay = New System.Windows.Forms.TextBox()
        Me.CmbLtypNWaku = New System.Windows.Forms.ComboBox()
        Me.CmbLcolGrav = New System.Windows.Forms.ComboBox()
        Me.CmbLtypSwFig = New System.Windows.Forms.ComboBox()
        Me.TxbLayClm = New System.Windows.Forms.TextBox()
        Me.CmbLtypSwTxt = New System.Windows.Forms.ComboBox()
        Me.CmbLcolSand = New System.Windows.Forms.ComboBox()
        Me.CmbLtypSwWaku = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CmbLtypGrav = New System.Windows.Forms.ComboBox()
        Me.CmbLcolClay = New System.Windows.Forms.ComboBox()
        Me.CmbLtypSand = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CmbLtypClay = New System.Windows.Forms.ComboBox()
        Me.CmbLcolClm = New System.Windows.Forms.ComboBox()
        Me.CmbLtypClm = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxbTxtWid = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.SaveDxfDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.BtnSaveQ = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkNvalue = New System.Windows.Forms.CheckBox()
        Me.TxbNdiv = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TxbNwidth = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxbNmax = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxbMjSz5 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TxbMjSz4 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TxbMjSz3 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TxbMjSz2 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TxbMjSz1 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TxbMjSz0 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.BtnDefault = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.SuspendLayout
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(39, 574)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(96, 30)
        Me.BtnCancel.TabIndex = 20
        Me.BtnCancel.Text = "閉じる(&Q)"
        Me.BtnCancel.UseVisualStyleBackColor = true
        '
        'BtnMakeDXF
        '
        Me.BtnMakeDXF.Location = New System.Drawing.Point(191, 516)
        Me.BtnMakeDXF.Name = "BtnMakeDXF"
        Me.BtnMakeDXF.Size = New System.Drawing.Size(141, 44)
        Me.BtnMakeDXF.TabIndex = 18
        Me.BtnMakeDXF.Text = "DXF作成(&M)"
        Me.BtnMakeDXF.UseVisualStyleBackColor = true
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(41, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "作図スケール(&S)"
        '
        'CmbScale
        '
        Me.CmbScale.FormattingEnabled = true
        Me.CmbScale.Location = New System.Drawing.Point(151, 22)
        Me.CmbScale.Name = "CmbScale"
        Me.CmbScale.Size = New System.Drawing.Size(106, 21)
        Me.CmbScale.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(41, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "全体補正値(&H)"
        '
        'TxbHoseichi
        '
        Me.TxbHoseichi.Location = New System.Drawing.Point(151, 60)
        Me.TxbHoseichi.Name = "TxbHoseichi"
        Me.TxbHoseichi.Size = New System.Drawing.Size(75, 20)
        Me.TxbHoseichi.TabIndex = 3
        Me.TxbHoseichi.Text = "1.00"
        Me.TxbHoseichi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(44, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "基準点座標(&X)"
        '
        'TxbKijunX
        '
        Me.TxbKijunX.Location = New System.Drawing.Point(151, 98)
        Me.TxbKijunX.Name = "TxbKijunX"
        Me.TxbKijunX.Size = New System.Drawing.Size(75, 20)
        Me.TxbKijunX.TabIndex = 5
        Me.TxbKijunX.Text = "100"
        Me.TxbKijunX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(108, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "(&Y)"
        '
        'TxbKijunY
        '
        Me.TxbKijunY.Location = New System.Drawing.Point(151, 128)
        Me.TxbKijunY.Name = "TxbKijunY"
        Me.TxbKijunY.Size = New System.Drawing.Size(75, 20)
        Me.TxbKijunY.TabIndex = 7
        Me.TxbKijunY.Text = "100"
        Me.TxbKijunY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Location = New System.Drawing.Point(41, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "柱状図枠幅(&D)"
        '
        'TxbClmWid
        '
        Me.TxbClmWid.Location = New System.Drawing.Point(151, 167)
        Me.TxbClmWid.Name = "TxbClmWid"
        Me.TxbClmWid.Size = New System.Drawing.Size(44, 20)
        Me.TxbClmWid.TabIndex = 9
        Me.TxbClmWid.Text = "6"
        Me.TxbClmWid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(204, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "mm相当"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxbWnsw2)
        Me.GroupBox1.Controls.Add(Me.TxbWnsw1)
        Me.GroupBox1.Controls.Add(Me.TxbWwsw)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.ChkSWrev)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TxbSwOfSet)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 237)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 130)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Wsw,Nsw図(&W)"
        '
        'TxbWnsw2
        '
        Me.TxbWnsw2.Location = New System.Drawing.Point(196, 96)
        Me.TxbWnsw2.Name = "TxbWnsw2"
        Me.TxbWnsw2.Size = New System.Drawing.Size(45, 20)
        Me.TxbWnsw2.TabIndex = 8
        Me.TxbWnsw2.Text = "15"
        Me.TxbWnsw2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbWnsw1
        '
        Me.TxbWnsw1.Location = New System.Drawing.Point(119, 96)
        Me.TxbWnsw1.Name = "TxbWnsw1"
        Me.TxbWnsw1.Size = New System.Drawing.Size(45, 20)
        Me.TxbWnsw1.TabIndex = 7
        Me.TxbWnsw1.Text = "10"
        Me.TxbWnsw1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbWwsw
        '
        Me.TxbWwsw.Location = New System.Drawing.Point(42, 96)
        Me.TxbWwsw.Name = "TxbWwsw"
        Me.TxbWwsw.Size = New System.Drawing.Size(45, 20)
        Me.TxbWwsw.TabIndex = 6
        Me.TxbWwsw.Text = "10"
        Me.TxbWwsw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Location = New System.Drawing.Point(24, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(247, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "0          (1000)0             100              800"
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Location = New System.Drawing.Point(55, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(143, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Wsw       枠幅         Nsw"
        '
        'ChkSWrev
        '
        Me.ChkSWrev.AutoSize = true
        Me.ChkSWrev.Location = New System.Drawing.Point(236, 26)
        Me.ChkSWrev.Name = "ChkSWrev"
        Me.ChkSWrev.Size = New System.Drawing.Size(78, 17)
        Me.ChkSWrev.TabIndex = 3
        Me.ChkSWrev.Text = "左右反転"
        Me.ChkSWrev.UseVisualStyleBackColor = true
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Location = New System.Drawing.Point(13, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "X方向オフセット"
        '
        'TxbSwOfSet
        '
        Me.TxbSwOfSet.Location = New System.Drawing.Point(114, 24)
        Me.TxbSwOfSet.Name = "TxbSwOfSet"
        Me.TxbSwOfSet.Size = New System.Drawing.Size(47, 20)
        Me.TxbSwOfSet.TabIndex = 1
        Me.TxbSwOfSet.Text = "2"
        Me.TxbSwOfSet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Location = New System.Drawing.Point(257, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "mm相当"
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Location = New System.Drawing.Point(167, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "mm相当"
        '
        'ChkNrev
        '
        Me.ChkNrev.AutoSize = true
        Me.ChkNrev.Location = New System.Drawing.Point(236, 29)
        Me.ChkNrev.Name = "ChkNrev"
        Me.ChkNrev.Size = New System.Drawing.Size(78, 17)
        Me.ChkNrev.TabIndex = 3
        Me.ChkNrev.Text = "左右反転"
        Me.ChkNrev.UseVisualStyleBackColor = true
        '
        'TxbNOfSet
        '
        Me.TxbNOfSet.Location = New System.Drawing.Point(114, 26)
        Me.TxbNOfSet.Name = "TxbNOfSet"
        Me.TxbNOfSet.Size = New System.Drawing.Size(47, 20)
        Me.TxbNOfSet.TabIndex = 1
        Me.TxbNOfSet.Text = "29"
        Me.TxbNOfSet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Location = New System.Drawing.Point(167, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "mm相当"
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(41, 201)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "旗上げの角度(&F)"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(200, 201)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "°"
        '
        'TxbFlgDeg
        '
        Me.TxbFlgDeg.Location = New System.Drawing.Point(151, 198)
        Me.TxbFlgDeg.Name = "TxbFlgDeg"
        Me.TxbFlgDeg.Size = New System.Drawing.Size(44, 20)
        Me.TxbFlgDeg.TabIndex = 12
        Me.TxbFlgDeg.Text = "30"
        Me.TxbFlgDeg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TxbDotPich)
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.CmbGradLine)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.TxbNPt)
        Me.GroupBox2.Controls.Add(Me.TxbLwidNFig)
        Me.GroupBox2.Controls.Add(Me.TxbLwidNTxt)
        Me.GroupBox2.Controls.Add(Me.TxbLwidNWaku)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.TxbLwidSwFig)
        Me.GroupBox2.Controls.Add(Me.TxbLwidSwTxt)
        Me.GroupBox2.Controls.Add(Me.TxbLwidSwWaku)
        Me.GroupBox2.Controls.Add(Me.TxbLwidGrav)
        Me.GroupBox2.Controls.Add(Me.TxbLwidSand)
        Me.GroupBox2.Controls.Add(Me.TxbLwidClay)
        Me.GroupBox2.Controls.Add(Me.TxbLwidClm)
        Me.GroupBox2.Controls.Add(Me.TxbLayNFig)
        Me.GroupBox2.Controls.Add(Me.TxbLayNTxt)
        Me.GroupBox2.Controls.Add(Me.TxbLayNWaku)
        Me.GroupBox2.Controls.Add(Me.CmbLcolNFig)
        Me.GroupBox2.Controls.Add(Me.TxbLaySwFig)
        Me.GroupBox2.Controls.Add(Me.CmbLcolNTxt)
        Me.GroupBox2.Controls.Add(Me.TxbLaySwTxt)
        Me.GroupBox2.Controls.Add(Me.CmbLcolNWaku)
        Me.GroupBox2.Controls.Add(Me.TxbLaySwWaku)
        Me.GroupBox2.Controls.Add(Me.CmbLcolSwFig)
        Me.GroupBox2.Controls.Add(Me.TxbLayGrav)
        Me.GroupBox2.Controls.Add(Me.CmbLcolSwTxt)
        Me.GroupBox2.Controls.Add(Me.TxbLaySand)
        Me.GroupBox2.Controls.Add(Me.CmbLtypNFig)
        Me.GroupBox2.Controls.Add(Me.CmbLcolSwWaku)
        Me.GroupBox2.Controls.Add(Me.CmbLtypNTxt)
        Me.GroupBox2.Controls.Add(Me.TxbLayClay)
        Me.GroupBox2.Controls.Add(Me.CmbLtypNWaku)
        Me.GroupBox2.Controls.Add(Me.CmbLcolGrav)
        Me.GroupBox2.Controls.Add(Me.CmbLtypSwFig)
        Me.GroupBox2.Controls.Add(Me.TxbLayClm)
        Me.GroupBox2.Controls.Add(Me.CmbLtypSwTxt)
        Me.GroupBox2.Controls.Add(Me.CmbLcolSand)
        Me.GroupBox2.Controls.Add(Me.CmbLtypSwWaku)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.CmbLtypGrav)
        Me.GroupBox2.Controls.Add(Me.CmbLcolClay)
        Me.GroupBox2.Controls.Add(Me.CmbLtypSand)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.CmbLtypClay)
        Me.GroupBox2.Controls.Add(Me.CmbLcolClm)
        Me.GroupBox2.Controls.Add(Me.CmbLtypClm)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Location = New System.Drawing.Point(383, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(558, 410)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "レイヤと線種(&L)"
        '
        'TxbDotPich
        '
        Me.TxbDotPich.Location = New System.Drawing.Point(333, 376)
        Me.TxbDotPich.Name = "TxbDotPich"
        Me.TxbDotPich.Size = New System.Drawing.Size(66, 20)
        Me.TxbDotPich.TabIndex = 71
        Me.TxbDotPich.Text = "100.000"
        Me.TxbDotPich.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label61
        '
        Me.Label61.AutoSize = true
        Me.Label61.Location = New System.Drawing.Point(229, 379)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(98, 13)
        Me.Label61.TabIndex = 70
        Me.Label61.Text = "ドットピッチの調整"
        '
        'Label47
        '
        Me.Label47.AutoSize = true
        Me.Label47.Location = New System.Drawing.Point(444, 350)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(103, 13)
        Me.Label47.TabIndex = 69
        Me.Label47.Text = "現在線幅はDXFに"
        '
        'CmbGradLine
        '
        Me.CmbGradLine.FormattingEnabled = true
        Me.CmbGradLine.Location = New System.Drawing.Point(126, 376)
        Me.CmbGradLine.Name = "CmbGradLine"
        Me.CmbGradLine.Size = New System.Drawing.Size(84, 21)
        Me.CmbGradLine.TabIndex = 68
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Location = New System.Drawing.Point(17, 225)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 13)
        Me.Label24.TabIndex = 40
        Me.Label24.Text = "Wsw,Nsw図"
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.Location = New System.Drawing.Point(17, 196)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 13)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "Wsw,Nsw文字"
        '
        'Label30
        '
        Me.Label30.AutoSize = true
        Me.Label30.Location = New System.Drawing.Point(45, 346)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 64
        Me.Label30.Text = "点の大きさ"
        '
        'Label46
        '
        Me.Label46.AutoSize = true
        Me.Label46.Location = New System.Drawing.Point(18, 379)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(83, 13)
        Me.Label46.TabIndex = 67
        Me.Label46.Text = "目盛線の種類"
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.Location = New System.Drawing.Point(17, 319)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(69, 13)
        Me.Label27.TabIndex = 58
        Me.Label27.Text = "換算Ｎ値図"
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.Location = New System.Drawing.Point(17, 289)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 13)
        Me.Label26.TabIndex = 52
        Me.Label26.Text = "換算Ｎ値文字"
        '
        'TxbNPt
        '
        Me.TxbNPt.Location = New System.Drawing.Point(126, 343)
        Me.TxbNPt.Name = "TxbNPt"
        Me.TxbNPt.Size = New System.Drawing.Size(47, 20)
        Me.TxbNPt.TabIndex = 65
        Me.TxbNPt.Text = "0.2"
        Me.TxbNPt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLwidNFig
        '
        Me.TxbLwidNFig.Location = New System.Drawing.Point(447, 316)
        Me.TxbLwidNFig.Name = "TxbLwidNFig"
        Me.TxbLwidNFig.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidNFig.TabIndex = 62
        Me.TxbLwidNFig.Text = "0.2"
        Me.TxbLwidNFig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLwidNTxt
        '
        Me.TxbLwidNTxt.Location = New System.Drawing.Point(447, 286)
        Me.TxbLwidNTxt.Name = "TxbLwidNTxt"
        Me.TxbLwidNTxt.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidNTxt.TabIndex = 56
        Me.TxbLwidNTxt.Text = "0.2"
        Me.TxbLwidNTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLwidNWaku
        '
        Me.TxbLwidNWaku.Location = New System.Drawing.Point(447, 256)
        Me.TxbLwidNWaku.Name = "TxbLwidNWaku"
        Me.TxbLwidNWaku.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidNWaku.TabIndex = 50
        Me.TxbLwidNWaku.Text = "0.2"
        Me.TxbLwidNWaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = true
        Me.Label41.Location = New System.Drawing.Point(179, 346)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(53, 13)
        Me.Label41.TabIndex = 66
        Me.Label41.Text = "mm相当"
        '
        'Label40
        '
        Me.Label40.AutoSize = true
        Me.Label40.Location = New System.Drawing.Point(490, 319)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 13)
        Me.Label40.TabIndex = 63
        Me.Label40.Text = "mm相当"
        '
        'Label39
        '
        Me.Label39.AutoSize = true
        Me.Label39.Location = New System.Drawing.Point(490, 289)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 13)
        Me.Label39.TabIndex = 57
        Me.Label39.Text = "mm相当"
        '
        'Label38
        '
        Me.Label38.AutoSize = true
        Me.Label38.Location = New System.Drawing.Point(490, 259)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(53, 13)
        Me.Label38.TabIndex = 51
        Me.Label38.Text = "mm相当"
        '
        'Label37
        '
        Me.Label37.AutoSize = true
        Me.Label37.Location = New System.Drawing.Point(490, 225)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 13)
        Me.Label37.TabIndex = 45
        Me.Label37.Text = "mm相当"
        '
        'Label36
        '
        Me.Label36.AutoSize = true
        Me.Label36.Location = New System.Drawing.Point(490, 196)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 13)
        Me.Label36.TabIndex = 39
        Me.Label36.Text = "mm相当"
        '
        'Label35
        '
        Me.Label35.AutoSize = true
        Me.Label35.Location = New System.Drawing.Point(490, 167)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 13)
        Me.Label35.TabIndex = 33
        Me.Label35.Text = "mm相当"
        '
        'Label34
        '
        Me.Label34.AutoSize = true
        Me.Label34.Location = New System.Drawing.Point(490, 134)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 13)
        Me.Label34.TabIndex = 27
        Me.Label34.Text = "mm相当"
        '
        'Label33
        '
        Me.Label33.AutoSize = true
        Me.Label33.Location = New System.Drawing.Point(490, 106)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 13)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "mm相当"
        '
        'Label32
        '
        Me.Label32.AutoSize = true
        Me.Label32.Location = New System.Drawing.Point(490, 78)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 13)
        Me.Label32.TabIndex = 15
        Me.Label32.Text = "mm相当"
        '
        'Label31
        '
        Me.Label31.AutoSize = true
        Me.Label31.Location = New System.Drawing.Point(490, 46)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "mm相当"
        '
        'TxbLwidSwFig
        '
        Me.TxbLwidSwFig.Location = New System.Drawing.Point(447, 222)
        Me.TxbLwidSwFig.Name = "TxbLwidSwFig"
        Me.TxbLwidSwFig.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidSwFig.TabIndex = 44
        Me.TxbLwidSwFig.Text = "0.2"
        Me.TxbLwidSwFig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLwidSwTxt
        '
        Me.TxbLwidSwTxt.Location = New System.Drawing.Point(447, 193)
        Me.TxbLwidSwTxt.Name = "TxbLwidSwTxt"
        Me.TxbLwidSwTxt.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidSwTxt.TabIndex = 38
        Me.TxbLwidSwTxt.Text = "0.2"
        Me.TxbLwidSwTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLwidSwWaku
        '
        Me.TxbLwidSwWaku.Location = New System.Drawing.Point(447, 164)
        Me.TxbLwidSwWaku.Name = "TxbLwidSwWaku"
        Me.TxbLwidSwWaku.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidSwWaku.TabIndex = 32
        Me.TxbLwidSwWaku.Text = "0.2"
        Me.TxbLwidSwWaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLwidGrav
        '
        Me.TxbLwidGrav.Location = New System.Drawing.Point(447, 131)
        Me.TxbLwidGrav.Name = "TxbLwidGrav"
        Me.TxbLwidGrav.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidGrav.TabIndex = 26
        Me.TxbLwidGrav.Text = "0.2"
        Me.TxbLwidGrav.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLwidSand
        '
        Me.TxbLwidSand.Location = New System.Drawing.Point(447, 103)
        Me.TxbLwidSand.Name = "TxbLwidSand"
        Me.TxbLwidSand.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidSand.TabIndex = 20
        Me.TxbLwidSand.Text = "0.2"
        Me.TxbLwidSand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLwidClay
        '
        Me.TxbLwidClay.Location = New System.Drawing.Point(447, 75)
        Me.TxbLwidClay.Name = "TxbLwidClay"
        Me.TxbLwidClay.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidClay.TabIndex = 14
        Me.TxbLwidClay.Text = "0.2"
        Me.TxbLwidClay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLwidClm
        '
        Me.TxbLwidClm.Location = New System.Drawing.Point(447, 43)
        Me.TxbLwidClm.Name = "TxbLwidClm"
        Me.TxbLwidClm.Size = New System.Drawing.Size(37, 20)
        Me.TxbLwidClm.TabIndex = 8
        Me.TxbLwidClm.Text = "0.2"
        Me.TxbLwidClm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxbLayNFig
        '
        Me.TxbLayNFig.Location = New System.Drawing.Point(126, 316)
        Me.TxbLayNFig.Name = "TxbLayNFig"
        Me.TxbLayNFig.Size = New System.Drawing.Size(102, 20)
        Me.TxbLayNFig.TabIndex = 59
        Me.TxbLayNFig.Text = "0_1_waku"
        '
        'TxbLayNTxt
        '
        Me.TxbLayNTxt.Location = New System.Drawing.Point(126, 286)
        Me.TxbLayNTxt.Name = "TxbLayNTxt"
        Me.TxbLayNTxt.Size = New System.Drawing.Size(102, 20)
        Me.TxbLayNTxt.TabIndex = 53
        Me.TxbLayNTxt.Text = "0_1_waku"
        '
        'TxbLayNWaku
        '
        Me.TxbLayNWaku.Location = New System.Drawing.Point(126, 256)
        Me.TxbLayNWaku.Name = "TxbLayNWaku"
        Me.TxbLayNWaku.Size = New System.Drawing.Size(102, 20)
        Me.TxbLayNWaku.TabIndex = 47
        Me.TxbLayNWaku.Text = "0_1_waku"
        '
        'CmbLcolNFig
        '
        Me.CmbLcolNFig.FormattingEnabled = true
        Me.CmbLcolNFig.Location = New System.Drawing.Point(352, 316)
        Me.CmbLcolNFig.Name = "CmbLcolNFig"
        Me.CmbLcolNFig.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolNFig.TabIndex = 61
        '
        'TxbLaySwFig
        '
        Me.TxbLaySwFig.Location = New System.Drawing.Point(126, 222)
        Me.TxbLaySwFig.Name = "TxbLaySwFig"
        Me.TxbLaySwFig.Size = New System.Drawing.Size(102, 20)
        Me.TxbLaySwFig.TabIndex = 41
        Me.TxbLaySwFig.Text = "0_1_waku"
        '
        'CmbLcolNTxt
        '
        Me.CmbLcolNTxt.FormattingEnabled = true
        Me.CmbLcolNTxt.Location = New System.Drawing.Point(352, 286)
        Me.CmbLcolNTxt.Name = "CmbLcolNTxt"
        Me.CmbLcolNTxt.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolNTxt.TabIndex = 55
        '
        'TxbLaySwTxt
        '
        Me.TxbLaySwTxt.Location = New System.Drawing.Point(126, 193)
        Me.TxbLaySwTxt.Name = "TxbLaySwTxt"
        Me.TxbLaySwTxt.Size = New System.Drawing.Size(102, 20)
        Me.TxbLaySwTxt.TabIndex = 35
        Me.TxbLaySwTxt.Text = "0_1_waku"
        '
        'CmbLcolNWaku
        '
        Me.CmbLcolNWaku.FormattingEnabled = true
        Me.CmbLcolNWaku.Location = New System.Drawing.Point(352, 256)
        Me.CmbLcolNWaku.Name = "CmbLcolNWaku"
        Me.CmbLcolNWaku.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolNWaku.TabIndex = 49
        '
        'TxbLaySwWaku
        '
        Me.TxbLaySwWaku.Location = New System.Drawing.Point(126, 164)
        Me.TxbLaySwWaku.Name = "TxbLaySwWaku"
        Me.TxbLaySwWaku.Size = New System.Drawing.Size(102, 20)
        Me.TxbLaySwWaku.TabIndex = 29
        Me.TxbLaySwWaku.Text = "0_1_waku"
        '
        'CmbLcolSwFig
        '
        Me.CmbLcolSwFig.FormattingEnabled = true
        Me.CmbLcolSwFig.Location = New System.Drawing.Point(352, 222)
        Me.CmbLcolSwFig.Name = "CmbLcolSwFig"
        Me.CmbLcolSwFig.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolSwFig.TabIndex = 43
        '
        'TxbLayGrav
        '
        Me.TxbLayGrav.Location = New System.Drawing.Point(126, 131)
        Me.TxbLayGrav.Name = "TxbLayGrav"
        Me.TxbLayGrav.Size = New System.Drawing.Size(102, 20)
        Me.TxbLayGrav.TabIndex = 23
        Me.TxbLayGrav.Text = "0_1_waku"
        '
        'CmbLcolSwTxt
        '
        Me.CmbLcolSwTxt.FormattingEnabled = true
        Me.CmbLcolSwTxt.Location = New System.Drawing.Point(352, 193)
        Me.CmbLcolSwTxt.Name = "CmbLcolSwTxt"
        Me.CmbLcolSwTxt.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolSwTxt.TabIndex = 37
        '
        'TxbLaySand
        '
        Me.TxbLaySand.Location = New System.Drawing.Point(126, 103)
        Me.TxbLaySand.Name = "TxbLaySand"
        Me.TxbLaySand.Size = New System.Drawing.Size(102, 20)
        Me.TxbLaySand.TabIndex = 17
        Me.TxbLaySand.Text = "0_1_waku"
        '
        'CmbLtypNFig
        '
        Me.CmbLtypNFig.FormattingEnabled = true
        Me.CmbLtypNFig.Location = New System.Drawing.Point(246, 316)
        Me.CmbLtypNFig.Name = "CmbLtypNFig"
        Me.CmbLtypNFig.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypNFig.TabIndex = 60
        '
        'CmbLcolSwWaku
        '
        Me.CmbLcolSwWaku.FormattingEnabled = true
        Me.CmbLcolSwWaku.Location = New System.Drawing.Point(352, 164)
        Me.CmbLcolSwWaku.Name = "CmbLcolSwWaku"
        Me.CmbLcolSwWaku.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolSwWaku.TabIndex = 31
        '
        'CmbLtypNTxt
        '
        Me.CmbLtypNTxt.FormattingEnabled = true
        Me.CmbLtypNTxt.Location = New System.Drawing.Point(246, 286)
        Me.CmbLtypNTxt.Name = "CmbLtypNTxt"
        Me.CmbLtypNTxt.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypNTxt.TabIndex = 54
        '
        'TxbLayClay
        '
        Me.TxbLayClay.Location = New System.Drawing.Point(126, 75)
        Me.TxbLayClay.Name = "TxbLayClay"
        Me.TxbLayClay.Size = New System.Drawing.Size(102, 20)
        Me.TxbLayClay.TabIndex = 11
        Me.TxbLayClay.Text = "0_1_waku"
        '
        'CmbLtypNWaku
        '
        Me.CmbLtypNWaku.FormattingEnabled = true
        Me.CmbLtypNWaku.Location = New System.Drawing.Point(246, 256)
        Me.CmbLtypNWaku.Name = "CmbLtypNWaku"
        Me.CmbLtypNWaku.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypNWaku.TabIndex = 48
        '
        'CmbLcolGrav
        '
        Me.CmbLcolGrav.FormattingEnabled = true
        Me.CmbLcolGrav.Location = New System.Drawing.Point(352, 131)
        Me.CmbLcolGrav.Name = "CmbLcolGrav"
        Me.CmbLcolGrav.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolGrav.TabIndex = 25
        '
        'CmbLtypSwFig
        '
        Me.CmbLtypSwFig.FormattingEnabled = true
        Me.CmbLtypSwFig.Location = New System.Drawing.Point(246, 222)
        Me.CmbLtypSwFig.Name = "CmbLtypSwFig"
        Me.CmbLtypSwFig.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypSwFig.TabIndex = 42
        '
        'TxbLayClm
        '
        Me.TxbLayClm.Location = New System.Drawing.Point(126, 43)
        Me.TxbLayClm.Name = "TxbLayClm"
        Me.TxbLayClm.Size = New System.Drawing.Size(102, 20)
        Me.TxbLayClm.TabIndex = 5
        Me.TxbLayClm.Text = "0_1_waku"
        '
        'CmbLtypSwTxt
        '
        Me.CmbLtypSwTxt.FormattingEnabled = true
        Me.CmbLtypSwTxt.Location = New System.Drawing.Point(246, 193)
        Me.CmbLtypSwTxt.Name = "CmbLtypSwTxt"
        Me.CmbLtypSwTxt.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypSwTxt.TabIndex = 36
        '
        'CmbLcolSand
        '
        Me.CmbLcolSand.FormattingEnabled = true
        Me.CmbLcolSand.Location = New System.Drawing.Point(352, 103)
        Me.CmbLcolSand.Name = "CmbLcolSand"
        Me.CmbLcolSand.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolSand.TabIndex = 19
        '
        'CmbLtypSwWaku
        '
        Me.CmbLtypSwWaku.FormattingEnabled = true
        Me.CmbLtypSwWaku.Location = New System.Drawing.Point(246, 164)
        Me.CmbLtypSwWaku.Name = "CmbLtypSwWaku"
        Me.CmbLtypSwWaku.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypSwWaku.TabIndex = 30
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Location = New System.Drawing.Point(17, 259)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(69, 13)
        Me.Label25.TabIndex = 46
        Me.Label25.Text = "換算Ｎ値枠"
        '
        'CmbLtypGrav
        '
        Me.CmbLtypGrav.FormattingEnabled = true
        Me.CmbLtypGrav.Location = New System.Drawing.Point(246, 131)
        Me.CmbLtypGrav.Name = "CmbLtypGrav"
        Me.CmbLtypGrav.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypGrav.TabIndex = 24
        '
        'CmbLcolClay
        '
        Me.CmbLcolClay.FormattingEnabled = true
        Me.CmbLcolClay.Location = New System.Drawing.Point(352, 75)
        Me.CmbLcolClay.Name = "CmbLcolClay"
        Me.CmbLcolClay.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolClay.TabIndex = 13
        '
        'CmbLtypSand
        '
        Me.CmbLtypSand.FormattingEnabled = true
        Me.CmbLtypSand.Location = New System.Drawing.Point(246, 103)
        Me.CmbLtypSand.Name = "CmbLtypSand"
        Me.CmbLtypSand.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypSand.TabIndex = 18
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Location = New System.Drawing.Point(17, 167)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(69, 13)
        Me.Label22.TabIndex = 28
        Me.Label22.Text = "Wsw,Nsw枠"
        '
        'CmbLtypClay
        '
        Me.CmbLtypClay.FormattingEnabled = true
        Me.CmbLtypClay.Location = New System.Drawing.Point(246, 75)
        Me.CmbLtypClay.Name = "CmbLtypClay"
        Me.CmbLtypClay.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypClay.TabIndex = 12
        '
        'CmbLcolClm
        '
        Me.CmbLcolClm.FormattingEnabled = true
        Me.CmbLcolClm.Location = New System.Drawing.Point(352, 43)
        Me.CmbLcolClm.Name = "CmbLcolClm"
        Me.CmbLcolClm.Size = New System.Drawing.Size(79, 21)
        Me.CmbLcolClm.TabIndex = 7
        '
        'CmbLtypClm
        '
        Me.CmbLtypClm.FormattingEnabled = true
        Me.CmbLtypClm.Location = New System.Drawing.Point(246, 43)
        Me.CmbLtypClm.Name = "CmbLtypClm"
        Me.CmbLtypClm.Size = New System.Drawing.Size(91, 21)
        Me.CmbLtypClm.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.Location = New System.Drawing.Point(18, 134)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(58, 13)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = "ハッチ　礫"
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.Location = New System.Drawing.Point(17, 106)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 13)
        Me.Label28.TabIndex = 16
        Me.Label28.Text = "ハッチ　砂"
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.Location = New System.Drawing.Point(17, 78)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "ハッチ　粘土"
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Location = New System.Drawing.Point(17, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 13)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "柱状図枠"
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.Location = New System.Drawing.Point(443, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "線の幅"
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.Location = New System.Drawing.Point(370, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "線の色"
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Location = New System.Drawing.Point(275, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "線種"
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.Location = New System.Drawing.Point(155, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "レイヤ"
        '
        'TxbTxtWid
        '
        Me.TxbTxtWid.Location = New System.Drawing.Point(130, 128)
        Me.TxbTxtWid.Name = "TxbTxtWid"
        Me.TxbTxtWid.Size = New System.Drawing.Size(62, 20)
        Me.TxbTxtWid.TabIndex = 19
        Me.TxbTxtWid.Text = "1.00"
        Me.TxbTxtWid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.AutoSize = true
        Me.Label48.Location = New System.Drawing.Point(24, 131)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(83, 13)
        Me.Label48.TabIndex = 18
        Me.Label48.Text = "文字幅の調整"
        '
        'BtnSaveQ
        '
        Me.BtnSaveQ.Location = New System.Drawing.Point(162, 574)
        Me.BtnSaveQ.Name = "BtnSaveQ"
        Me.BtnSaveQ.Size = New System.Drawing.Size(170, 30)
        Me.BtnSaveQ.TabIndex = 19
        Me.BtnSaveQ.Text = "変更を保存して閉じる(&C)"
        Me.BtnSaveQ.UseVisualStyleBackColor = true
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkNvalue)
        Me.GroupBox3.Controls.Add(Me.TxbNdiv)
        Me.GroupBox3.Controls.Add(Me.Label43)
        Me.GroupBox3.Controls.Add(Me.TxbNwidth)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.TxbNmax)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.ChkNrev)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TxbNOfSet)
        Me.GroupBox3.Location = New System.Drawing.Point(28, 379)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(331, 126)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "換算N値図(&N)"
        '
        'ChkNvalue
        '
        Me.ChkNvalue.AutoSize = true
        Me.ChkNvalue.Location = New System.Drawing.Point(236, 94)
        Me.ChkNvalue.Name = "ChkNvalue"
        Me.ChkNvalue.Size = New System.Drawing.Size(76, 17)
        Me.ChkNvalue.TabIndex = 11
        Me.ChkNvalue.Text = "値の表示"
        Me.ChkNvalue.UseVisualStyleBackColor = true
        '
        'TxbNdiv
        '
        Me.TxbNdiv.Location = New System.Drawing.Point(225, 59)
        Me.TxbNdiv.Name = "TxbNdiv"
        Me.TxbNdiv.Size = New System.Drawing.Size(47, 20)
        Me.TxbNdiv.TabIndex = 7
        Me.TxbNdiv.Text = "10"
        Me.TxbNdiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.AutoSize = true
        Me.Label43.Location = New System.Drawing.Point(159, 62)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(59, 13)
        Me.Label43.TabIndex = 6
        Me.Label43.Text = "目盛間隔"
        '
        'TxbNwidth
        '
        Me.TxbNwidth.Location = New System.Drawing.Point(69, 92)
        Me.TxbNwidth.Name = "TxbNwidth"
        Me.TxbNwidth.Size = New System.Drawing.Size(47, 20)
        Me.TxbNwidth.TabIndex = 9
        Me.TxbNwidth.Text = "25"
        Me.TxbNwidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.AutoSize = true
        Me.Label44.Location = New System.Drawing.Point(16, 95)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(33, 13)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "枠幅"
        '
        'TxbNmax
        '
        Me.TxbNmax.Location = New System.Drawing.Point(69, 59)
        Me.TxbNmax.Name = "TxbNmax"
        Me.TxbNmax.Size = New System.Drawing.Size(47, 20)
        Me.TxbNmax.TabIndex = 5
        Me.TxbNmax.Text = "50"
        Me.TxbNmax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = true
        Me.Label42.Location = New System.Drawing.Point(16, 62)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(46, 13)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "最大値"
        '
        'Label45
        '
        Me.Label45.AutoSize = true
        Me.Label45.Location = New System.Drawing.Point(124, 95)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(53, 13)
        Me.Label45.TabIndex = 10
        Me.Label45.Text = "mm相当"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(13, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "X方向オフセット"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TxbTxtWid)
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.TxbMjSz5)
        Me.GroupBox4.Controls.Add(Me.Label59)
        Me.GroupBox4.Controls.Add(Me.TxbMjSz4)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.TxbMjSz3)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.TxbMjSz2)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.TxbMjSz1)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.TxbMjSz0)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Location = New System.Drawing.Point(383, 435)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(557, 161)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "文字サイズ(&T)"
        '
        'Label60
        '
        Me.Label60.AutoSize = true
        Me.Label60.Location = New System.Drawing.Point(463, 92)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(53, 13)
        Me.Label60.TabIndex = 17
        Me.Label60.Text = "mm相当"
        '
        'Label58
        '
        Me.Label58.AutoSize = true
        Me.Label58.Location = New System.Drawing.Point(463, 59)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(53, 13)
        Me.Label58.TabIndex = 14
        Me.Label58.Text = "mm相当"
        '
        'Label56
        '
        Me.Label56.AutoSize = true
        Me.Label56.Location = New System.Drawing.Point(463, 27)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(53, 13)
        Me.Label56.TabIndex = 11
        Me.Label56.Text = "mm相当"
        '
        'Label54
        '
        Me.Label54.AutoSize = true
        Me.Label54.Location = New System.Drawing.Point(185, 92)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(53, 13)
        Me.Label54.TabIndex = 8
        Me.Label54.Text = "mm相当"
        '
        'Label52
        '
        Me.Label52.AutoSize = true
        Me.Label52.Location = New System.Drawing.Point(186, 59)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(53, 13)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "mm相当"
        '
        'Label50
        '
        Me.Label50.AutoSize = true
        Me.Label50.Location = New System.Drawing.Point(186, 27)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(53, 13)
        Me.Label50.TabIndex = 2
        Me.Label50.Text = "mm相当"
        '
        'TxbMjSz5
        '
        Me.TxbMjSz5.Location = New System.Drawing.Point(408, 89)
        Me.TxbMjSz5.Name = "TxbMjSz5"
        Me.TxbMjSz5.Size = New System.Drawing.Size(47, 20)
        Me.TxbMjSz5.TabIndex = 16
        Me.TxbMjSz5.Text = "0.00"
        Me.TxbMjSz5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.AutoSize = true
        Me.Label59.Location = New System.Drawing.Point(314, 92)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(78, 13)
        Me.Label59.TabIndex = 15
        Me.Label59.Text = "換算N値の値"
        '
        'TxbMjSz4
        '
        Me.TxbMjSz4.Location = New System.Drawing.Point(408, 56)
        Me.TxbMjSz4.Name = "TxbMjSz4"
        Me.TxbMjSz4.Size = New System.Drawing.Size(47, 20)
        Me.TxbMjSz4.TabIndex = 13
        Me.TxbMjSz4.Text = "0.00"
        Me.TxbMjSz4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.AutoSize = true
        Me.Label57.Location = New System.Drawing.Point(314, 59)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(80, 13)
        Me.Label57.TabIndex = 12
        Me.Label57.Text = "換算N値目盛"
        '
        'TxbMjSz3
        '
        Me.TxbMjSz3.Location = New System.Drawing.Point(408, 24)
        Me.TxbMjSz3.Name = "TxbMjSz3"
        Me.TxbMjSz3.Size = New System.Drawing.Size(47, 20)
        Me.TxbMjSz3.TabIndex = 10
        Me.TxbMjSz3.Text = "0.00"
        Me.TxbMjSz3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label55
        '
        Me.Label55.AutoSize = true
        Me.Label55.Location = New System.Drawing.Point(314, 27)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(85, 13)
        Me.Label55.TabIndex = 9
        Me.Label55.Text = "換算N値ラベル"
        '
        'TxbMjSz2
        '
        Me.TxbMjSz2.Location = New System.Drawing.Point(130, 89)
        Me.TxbMjSz2.Name = "TxbMjSz2"
        Me.TxbMjSz2.Size = New System.Drawing.Size(47, 20)
        Me.TxbMjSz2.TabIndex = 7
        Me.TxbMjSz2.Text = "0.00"
        Me.TxbMjSz2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.AutoSize = true
        Me.Label53.Location = New System.Drawing.Point(23, 92)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(82, 13)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "Wsw,Nsw目盛"
        '
        'TxbMjSz1
        '
        Me.TxbMjSz1.Location = New System.Drawing.Point(131, 56)
        Me.TxbMjSz1.Name = "TxbMjSz1"
        Me.TxbMjSz1.Size = New System.Drawing.Size(47, 20)
        Me.TxbMjSz1.TabIndex = 4
        Me.TxbMjSz1.Text = "0.00"
        Me.TxbMjSz1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.AutoSize = true
        Me.Label51.Location = New System.Drawing.Point(24, 59)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(87, 13)
        Me.Label51.TabIndex = 3
        Me.Label51.Text = "Wsw,Nswラベル"
        '
        'TxbMjSz0
        '
        Me.TxbMjSz0.Location = New System.Drawing.Point(131, 24)
        Me.TxbMjSz0.Name = "TxbMjSz0"
        Me.TxbMjSz0.Size = New System.Drawing.Size(47, 20)
        Me.TxbMjSz0.TabIndex = 1
        Me.TxbMjSz0.Text = "0.00"
        Me.TxbMjSz0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label49
        '
        Me.Label49.AutoSize = true
        Me.Label49.Location = New System.Drawing.Point(24, 27)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(59, 13)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "地点番号"
        '
        'BtnDefault
        '
        Me.BtnDefault.Location = New System.Drawing.Point(39, 530)
        Me.BtnDefault.Name = "BtnDefault"
        Me.BtnDefault.Size = New System.Drawing.Size(96, 30)
        Me.BtnDefault.TabIndex = 21
        Me.BtnDefault.Text = "初期設定値(&I)"
        Me.BtnDefault.UseVisualStyleBackColor = true
        '
        'FrmSwdDXF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(971, 616)
        Me.Controls.Add(Me.BtnDefault)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TxbKijunY)
        Me.Controls.Add(Me.TxbFlgDeg)
        Me.Controls.Add(Me.TxbClmWid)
        Me.Controls.Add(Me.TxbKijunX)
        Me.Controls.Add(Me.TxbHoseichi)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbScale)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSaveQ)
        Me.Controls.Add(Me.BtnMakeDXF)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Name = "FrmSwdDXF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DXFファイル作成"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
