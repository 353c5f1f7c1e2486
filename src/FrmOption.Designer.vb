<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOption
    Inherits System.Windows.Forms.Form

    'Form は、コンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkBtmQa = New System.Windows.Forms.CheckBox
        Me.ChkKeisan = New System.Windows.Forms.CheckBox
        Me.RBtnCut = New System.Windows.Forms.RadioButton
        Me.RBtn5up = New System.Windows.Forms.RadioButton
        Me.TxbKeta = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RBtnBoth = New System.Windows.Forms.RadioButton
        Me.RBtnColor = New System.Windows.Forms.RadioButton
        Me.RBtnHatch = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ChkFunoDraw = New System.Windows.Forms.CheckBox
        Me.BtnNswBC = New System.Windows.Forms.Button
        Me.BtnWswBC = New System.Windows.Forms.Button
        Me.LblNswBC = New System.Windows.Forms.Label
        Me.LblWswBC = New System.Windows.Forms.Label
        Me.RBtnHeiki = New System.Windows.Forms.RadioButton
        Me.RBtnEqN = New System.Windows.Forms.RadioButton
        Me.RBtnSWS = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.BtnGravColor = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.BtnSandColor = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.PicGravel = New System.Windows.Forms.PictureBox
        Me.BtnClayColor = New System.Windows.Forms.Button
        Me.PicSand = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PicClay = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.RBtnHatch2 = New System.Windows.Forms.RadioButton
        Me.RBtnHatch1 = New System.Windows.Forms.RadioButton
        Me.PicHatchG2 = New System.Windows.Forms.PictureBox
        Me.PicHatchG1 = New System.Windows.Forms.PictureBox
        Me.PicHatchS2 = New System.Windows.Forms.PictureBox
        Me.PicHatchS1 = New System.Windows.Forms.PictureBox
        Me.PicHatchC2 = New System.Windows.Forms.PictureBox
        Me.PicHatchC1 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ClmColDialog1 = New System.Windows.Forms.ColorDialog
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnInitSet = New System.Windows.Forms.Button
        Me.OptOpenDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.OptSaveDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.BtnOptRead = New System.Windows.Forms.Button
        Me.BtnOptSave = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PicGravel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicClay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PicHatchG2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHatchG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHatchS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHatchS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHatchC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHatchC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkBtmQa)
        Me.GroupBox1.Controls.Add(Me.ChkKeisan)
        Me.GroupBox1.Controls.Add(Me.RBtnCut)
        Me.GroupBox1.Controls.Add(Me.RBtn5up)
        Me.GroupBox1.Controls.Add(Me.TxbKeta)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(39, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(439, 178)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "換算値の処理　（測定値ファイルにも保存されます）"
        '
        'ChkBtmQa
        '
        Me.ChkBtmQa.AutoSize = True
        Me.ChkBtmQa.Checked = True
        Me.ChkBtmQa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBtmQa.Enabled = False
        Me.ChkBtmQa.Location = New System.Drawing.Point(27, 141)
        Me.ChkBtmQa.Name = "ChkBtmQa"
        Me.ChkBtmQa.Size = New System.Drawing.Size(285, 17)
        Me.ChkBtmQa.TabIndex = 7
        Me.ChkBtmQa.Text = "ｑa：下方に規定の深さがないとき参考値を表示(&Q)"
        Me.ChkBtmQa.UseVisualStyleBackColor = True
        '
        'ChkKeisan
        '
        Me.ChkKeisan.AutoSize = True
        Me.ChkKeisan.Location = New System.Drawing.Point(27, 104)
        Me.ChkKeisan.Name = "ChkKeisan"
        Me.ChkKeisan.Size = New System.Drawing.Size(185, 17)
        Me.ChkKeisan.TabIndex = 6
        Me.ChkKeisan.Text = "Nswの表示値(整数)で計算(&K)"
        Me.ChkKeisan.UseVisualStyleBackColor = True
        '
        'RBtnCut
        '
        Me.RBtnCut.AutoSize = True
        Me.RBtnCut.Location = New System.Drawing.Point(307, 64)
        Me.RBtnCut.Name = "RBtnCut"
        Me.RBtnCut.Size = New System.Drawing.Size(85, 17)
        Me.RBtnCut.TabIndex = 5
        Me.RBtnCut.Text = "切り捨て(&D)"
        Me.RBtnCut.UseVisualStyleBackColor = True
        '
        'RBtn5up
        '
        Me.RBtn5up.AutoSize = True
        Me.RBtn5up.Checked = True
        Me.RBtn5up.Location = New System.Drawing.Point(186, 64)
        Me.RBtn5up.Name = "RBtn5up"
        Me.RBtn5up.Size = New System.Drawing.Size(93, 17)
        Me.RBtn5up.TabIndex = 4
        Me.RBtn5up.TabStop = True
        Me.RBtn5up.Text = "四捨五入(&U)"
        Me.RBtn5up.UseVisualStyleBackColor = True
        '
        'TxbKeta
        '
        Me.TxbKeta.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxbKeta.Location = New System.Drawing.Point(186, 25)
        Me.TxbKeta.Name = "TxbKeta"
        Me.TxbKeta.Size = New System.Drawing.Size(37, 20)
        Me.TxbKeta.TabIndex = 1
        Me.TxbKeta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(229, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "( 0 ～ 2 )"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "端数処理（桁丸め）"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "小数点以下表示桁数(&P)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RBtnBoth)
        Me.GroupBox2.Controls.Add(Me.RBtnColor)
        Me.GroupBox2.Controls.Add(Me.RBtnHatch)
        Me.GroupBox2.Location = New System.Drawing.Point(39, 217)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(439, 60)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "簡易柱状図"
        '
        'RBtnBoth
        '
        Me.RBtnBoth.AutoSize = True
        Me.RBtnBoth.Location = New System.Drawing.Point(287, 27)
        Me.RBtnBoth.Name = "RBtnBoth"
        Me.RBtnBoth.Size = New System.Drawing.Size(104, 17)
        Me.RBtnBoth.TabIndex = 2
        Me.RBtnBoth.Text = "ハッチと着色(&B)"
        Me.RBtnBoth.UseVisualStyleBackColor = True
        '
        'RBtnColor
        '
        Me.RBtnColor.AutoSize = True
        Me.RBtnColor.Location = New System.Drawing.Point(164, 27)
        Me.RBtnColor.Name = "RBtnColor"
        Me.RBtnColor.Size = New System.Drawing.Size(85, 17)
        Me.RBtnColor.TabIndex = 1
        Me.RBtnColor.Text = "着色のみ(&I)"
        Me.RBtnColor.UseVisualStyleBackColor = True
        '
        'RBtnHatch
        '
        Me.RBtnHatch.AutoSize = True
        Me.RBtnHatch.Checked = True
        Me.RBtnHatch.Location = New System.Drawing.Point(27, 27)
        Me.RBtnHatch.Name = "RBtnHatch"
        Me.RBtnHatch.Size = New System.Drawing.Size(93, 17)
        Me.RBtnHatch.TabIndex = 0
        Me.RBtnHatch.TabStop = True
        Me.RBtnHatch.Text = "ハッチのみ(&H)"
        Me.RBtnHatch.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkFunoDraw)
        Me.GroupBox3.Controls.Add(Me.BtnNswBC)
        Me.GroupBox3.Controls.Add(Me.BtnWswBC)
        Me.GroupBox3.Controls.Add(Me.LblNswBC)
        Me.GroupBox3.Controls.Add(Me.LblWswBC)
        Me.GroupBox3.Controls.Add(Me.RBtnHeiki)
        Me.GroupBox3.Controls.Add(Me.RBtnEqN)
        Me.GroupBox3.Controls.Add(Me.RBtnSWS)
        Me.GroupBox3.Location = New System.Drawing.Point(39, 292)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(439, 146)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "深度グラフ"
        '
        'ChkFunoDraw
        '
        Me.ChkFunoDraw.AutoSize = True
        Me.ChkFunoDraw.Location = New System.Drawing.Point(27, 112)
        Me.ChkFunoDraw.Name = "ChkFunoDraw"
        Me.ChkFunoDraw.Size = New System.Drawing.Size(161, 17)
        Me.ChkFunoDraw.TabIndex = 7
        Me.ChkFunoDraw.Text = "貫入不能は描画しない(&F)"
        Me.ChkFunoDraw.UseVisualStyleBackColor = True
        '
        'BtnNswBC
        '
        Me.BtnNswBC.Location = New System.Drawing.Point(293, 64)
        Me.BtnNswBC.Name = "BtnNswBC"
        Me.BtnNswBC.Size = New System.Drawing.Size(61, 27)
        Me.BtnNswBC.TabIndex = 6
        Me.BtnNswBC.Text = "変更(&L)"
        Me.BtnNswBC.UseVisualStyleBackColor = True
        '
        'BtnWswBC
        '
        Me.BtnWswBC.Location = New System.Drawing.Point(113, 64)
        Me.BtnWswBC.Name = "BtnWswBC"
        Me.BtnWswBC.Size = New System.Drawing.Size(61, 27)
        Me.BtnWswBC.TabIndex = 4
        Me.BtnWswBC.Text = "変更(&J)"
        Me.BtnWswBC.UseVisualStyleBackColor = True
        '
        'LblNswBC
        '
        Me.LblNswBC.AutoSize = True
        Me.LblNswBC.BackColor = System.Drawing.Color.White
        Me.LblNswBC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNswBC.Location = New System.Drawing.Point(207, 62)
        Me.LblNswBC.MinimumSize = New System.Drawing.Size(80, 30)
        Me.LblNswBC.Name = "LblNswBC"
        Me.LblNswBC.Size = New System.Drawing.Size(80, 30)
        Me.LblNswBC.TabIndex = 5
        Me.LblNswBC.Text = "Nsw方眼色"
        Me.LblNswBC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblWswBC
        '
        Me.LblWswBC.AutoSize = True
        Me.LblWswBC.BackColor = System.Drawing.Color.White
        Me.LblWswBC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblWswBC.Location = New System.Drawing.Point(27, 62)
        Me.LblWswBC.MinimumSize = New System.Drawing.Size(80, 30)
        Me.LblWswBC.Name = "LblWswBC"
        Me.LblWswBC.Size = New System.Drawing.Size(80, 30)
        Me.LblWswBC.TabIndex = 3
        Me.LblWswBC.Text = "Wsw方眼色"
        Me.LblWswBC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RBtnHeiki
        '
        Me.RBtnHeiki.AutoSize = True
        Me.RBtnHeiki.Location = New System.Drawing.Point(318, 27)
        Me.RBtnHeiki.Name = "RBtnHeiki"
        Me.RBtnHeiki.Size = New System.Drawing.Size(69, 17)
        Me.RBtnHeiki.TabIndex = 2
        Me.RBtnHeiki.Text = "併記(&W)"
        Me.RBtnHeiki.UseVisualStyleBackColor = True
        '
        'RBtnEqN
        '
        Me.RBtnEqN.AutoSize = True
        Me.RBtnEqN.Location = New System.Drawing.Point(172, 27)
        Me.RBtnEqN.Name = "RBtnEqN"
        Me.RBtnEqN.Size = New System.Drawing.Size(110, 17)
        Me.RBtnEqN.TabIndex = 1
        Me.RBtnEqN.Text = "換算N値のみ(&E)"
        Me.RBtnEqN.UseVisualStyleBackColor = True
        '
        'RBtnSWS
        '
        Me.RBtnSWS.AutoSize = True
        Me.RBtnSWS.Checked = True
        Me.RBtnSWS.Location = New System.Drawing.Point(27, 27)
        Me.RBtnSWS.Name = "RBtnSWS"
        Me.RBtnSWS.Size = New System.Drawing.Size(113, 17)
        Me.RBtnSWS.TabIndex = 0
        Me.RBtnSWS.TabStop = True
        Me.RBtnSWS.Text = "Wsw,Nswのみ(&A)"
        Me.RBtnSWS.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BtnGravColor)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.BtnSandColor)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.PicGravel)
        Me.GroupBox4.Controls.Add(Me.BtnClayColor)
        Me.GroupBox4.Controls.Add(Me.PicSand)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.PicClay)
        Me.GroupBox4.Location = New System.Drawing.Point(505, 26)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(299, 203)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "簡易柱状図の着色設定"
        '
        'BtnGravColor
        '
        Me.BtnGravColor.Location = New System.Drawing.Point(193, 150)
        Me.BtnGravColor.Name = "BtnGravColor"
        Me.BtnGravColor.Size = New System.Drawing.Size(69, 29)
        Me.BtnGravColor.TabIndex = 5
        Me.BtnGravColor.Text = "変更(&G)"
        Me.BtnGravColor.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(42, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "礫質土"
        '
        'BtnSandColor
        '
        Me.BtnSandColor.Location = New System.Drawing.Point(193, 96)
        Me.BtnSandColor.Name = "BtnSandColor"
        Me.BtnSandColor.Size = New System.Drawing.Size(69, 29)
        Me.BtnSandColor.TabIndex = 3
        Me.BtnSandColor.Text = "変更(&S)"
        Me.BtnSandColor.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "砂質土"
        '
        'PicGravel
        '
        Me.PicGravel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PicGravel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGravel.Location = New System.Drawing.Point(119, 150)
        Me.PicGravel.Name = "PicGravel"
        Me.PicGravel.Size = New System.Drawing.Size(51, 30)
        Me.PicGravel.TabIndex = 0
        Me.PicGravel.TabStop = False
        '
        'BtnClayColor
        '
        Me.BtnClayColor.Location = New System.Drawing.Point(193, 43)
        Me.BtnClayColor.Name = "BtnClayColor"
        Me.BtnClayColor.Size = New System.Drawing.Size(69, 29)
        Me.BtnClayColor.TabIndex = 1
        Me.BtnClayColor.Text = "変更(&N)"
        Me.BtnClayColor.UseVisualStyleBackColor = True
        '
        'PicSand
        '
        Me.PicSand.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PicSand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicSand.Location = New System.Drawing.Point(119, 96)
        Me.PicSand.Name = "PicSand"
        Me.PicSand.Size = New System.Drawing.Size(51, 30)
        Me.PicSand.TabIndex = 0
        Me.PicSand.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "粘性土"
        '
        'PicClay
        '
        Me.PicClay.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PicClay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicClay.Location = New System.Drawing.Point(119, 43)
        Me.PicClay.Name = "PicClay"
        Me.PicClay.Size = New System.Drawing.Size(51, 30)
        Me.PicClay.TabIndex = 0
        Me.PicClay.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RBtnHatch2)
        Me.GroupBox5.Controls.Add(Me.RBtnHatch1)
        Me.GroupBox5.Controls.Add(Me.PicHatchG2)
        Me.GroupBox5.Controls.Add(Me.PicHatchG1)
        Me.GroupBox5.Controls.Add(Me.PicHatchS2)
        Me.GroupBox5.Controls.Add(Me.PicHatchS1)
        Me.GroupBox5.Controls.Add(Me.PicHatchC2)
        Me.GroupBox5.Controls.Add(Me.PicHatchC1)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Location = New System.Drawing.Point(506, 252)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(298, 186)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "簡易柱状図のハッチ"
        '
        'RBtnHatch2
        '
        Me.RBtnHatch2.AutoSize = True
        Me.RBtnHatch2.Location = New System.Drawing.Point(220, 32)
        Me.RBtnHatch2.Name = "RBtnHatch2"
        Me.RBtnHatch2.Size = New System.Drawing.Size(40, 17)
        Me.RBtnHatch2.TabIndex = 1
        Me.RBtnHatch2.Text = "(&2)"
        Me.RBtnHatch2.UseVisualStyleBackColor = True
        '
        'RBtnHatch1
        '
        Me.RBtnHatch1.AutoSize = True
        Me.RBtnHatch1.Checked = True
        Me.RBtnHatch1.Location = New System.Drawing.Point(130, 32)
        Me.RBtnHatch1.Name = "RBtnHatch1"
        Me.RBtnHatch1.Size = New System.Drawing.Size(40, 17)
        Me.RBtnHatch1.TabIndex = 0
        Me.RBtnHatch1.TabStop = True
        Me.RBtnHatch1.Text = "(&1)"
        Me.RBtnHatch1.UseVisualStyleBackColor = True
        '
        'PicHatchG2
        '
        Me.PicHatchG2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHatchG2.Location = New System.Drawing.Point(213, 145)
        Me.PicHatchG2.Name = "PicHatchG2"
        Me.PicHatchG2.Size = New System.Drawing.Size(46, 26)
        Me.PicHatchG2.TabIndex = 2
        Me.PicHatchG2.TabStop = False
        '
        'PicHatchG1
        '
        Me.PicHatchG1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHatchG1.Location = New System.Drawing.Point(123, 145)
        Me.PicHatchG1.Name = "PicHatchG1"
        Me.PicHatchG1.Size = New System.Drawing.Size(46, 26)
        Me.PicHatchG1.TabIndex = 2
        Me.PicHatchG1.TabStop = False
        '
        'PicHatchS2
        '
        Me.PicHatchS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHatchS2.Location = New System.Drawing.Point(213, 105)
        Me.PicHatchS2.Name = "PicHatchS2"
        Me.PicHatchS2.Size = New System.Drawing.Size(46, 26)
        Me.PicHatchS2.TabIndex = 2
        Me.PicHatchS2.TabStop = False
        '
        'PicHatchS1
        '
        Me.PicHatchS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHatchS1.Location = New System.Drawing.Point(123, 105)
        Me.PicHatchS1.Name = "PicHatchS1"
        Me.PicHatchS1.Size = New System.Drawing.Size(46, 26)
        Me.PicHatchS1.TabIndex = 2
        Me.PicHatchS1.TabStop = False
        '
        'PicHatchC2
        '
        Me.PicHatchC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHatchC2.Location = New System.Drawing.Point(213, 65)
        Me.PicHatchC2.Name = "PicHatchC2"
        Me.PicHatchC2.Size = New System.Drawing.Size(46, 26)
        Me.PicHatchC2.TabIndex = 2
        Me.PicHatchC2.TabStop = False
        '
        'PicHatchC1
        '
        Me.PicHatchC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHatchC1.Location = New System.Drawing.Point(123, 65)
        Me.PicHatchC1.Name = "PicHatchC1"
        Me.PicHatchC1.Size = New System.Drawing.Size(46, 26)
        Me.PicHatchC1.TabIndex = 2
        Me.PicHatchC1.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "礫質土"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(42, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "粘性土"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(42, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "砂質土"
        '
        'ClmColDialog1
        '
        Me.ClmColDialog1.FullOpen = True
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(612, 460)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(64, 33)
        Me.BtnOK.TabIndex = 6
        Me.BtnOK.Text = "OK(&O)"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(728, 460)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 33)
        Me.BtnCancel.TabIndex = 0
        Me.BtnCancel.Text = "Cancel(&C)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnInitSet
        '
        Me.BtnInitSet.Location = New System.Drawing.Point(37, 460)
        Me.BtnInitSet.Name = "BtnInitSet"
        Me.BtnInitSet.Size = New System.Drawing.Size(119, 33)
        Me.BtnInitSet.TabIndex = 9
        Me.BtnInitSet.Text = "初期設定値(&V)"
        Me.BtnInitSet.UseVisualStyleBackColor = True
        '
        'OptOpenDialog1
        '
        Me.OptOpenDialog1.FileName = "OpenFileDialog1"
        Me.OptOpenDialog1.Title = "設定値ファイルを開く"
        '
        'OptSaveDialog1
        '
        Me.OptSaveDialog1.Title = "名前を付けて設定値を保存"
        '
        'BtnOptRead
        '
        Me.BtnOptRead.Location = New System.Drawing.Point(223, 460)
        Me.BtnOptRead.Name = "BtnOptRead"
        Me.BtnOptRead.Size = New System.Drawing.Size(115, 33)
        Me.BtnOptRead.TabIndex = 8
        Me.BtnOptRead.Text = "設定値読込(&R)"
        Me.BtnOptRead.UseVisualStyleBackColor = True
        '
        'BtnOptSave
        '
        Me.BtnOptSave.Location = New System.Drawing.Point(363, 460)
        Me.BtnOptSave.Name = "BtnOptSave"
        Me.BtnOptSave.Size = New System.Drawing.Size(115, 33)
        Me.BtnOptSave.TabIndex = 7
        Me.BtnOptSave.Text = "設定を保存(&M)"
        Me.BtnOptSave.UseVisualStyleBackColor = True
        '
        'FrmOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(839, 505)
        Me.Controls.Add(Me.BtnOptSave)
        Me.Controls.Add(Me.BtnOptRead)
        Me.Controls.Add(Me.BtnInitSet)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "FrmOption"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "オプション設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PicGravel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicClay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PicHatchG2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHatchG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHatchS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHatchS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHatchC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHatchC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkKeisan As System.Windows.Forms.CheckBox
    Friend WithEvents RBtnCut As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn5up As System.Windows.Forms.RadioButton
    Friend WithEvents TxbKeta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBtnBoth As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnColor As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnHatch As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RBtnHeiki As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnEqN As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnSWS As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnGravColor As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnSandColor As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PicGravel As System.Windows.Forms.PictureBox
    Friend WithEvents BtnClayColor As System.Windows.Forms.Button
    Friend WithEvents PicSand As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PicClay As System.Windows.Forms.PictureBox
    Friend WithEvents ChkBtmQa As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PicHatchG2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicHatchG1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicHatchS2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicHatchS1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicHatchC2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicHatchC1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RBtnHatch2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnHatch1 As System.Windows.Forms.RadioButton
    Friend WithEvents ClmColDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnInitSet As System.Windows.Forms.Button
    Friend WithEvents BtnNswBC As System.Windows.Forms.Button
    Friend WithEvents BtnWswBC As System.Windows.Forms.Button
    Friend WithEvents LblNswBC As System.Windows.Forms.Label
    Friend WithEvents LblWswBC As System.Windows.Forms.Label
    Friend WithEvents ChkFunoDraw As System.Windows.Forms.CheckBox
    Friend WithEvents OptOpenDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OptSaveDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BtnOptRead As System.Windows.Forms.Button
    Friend WithEvents BtnOptSave As System.Windows.Forms.Button
End Class
