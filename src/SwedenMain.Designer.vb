Partial Class SwedenMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SwedenMain))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxbChosamei = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxbDate = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxbNumber = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxbPerson = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxbTenki = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxbSouchi = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxbKaiten = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxbTokki = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblCaution2 = New System.Windows.Forms.Label()
        Me.LblCaution1 = New System.Windows.Forms.Label()
        Me.RBtnHeiban = New System.Windows.Forms.RadioButton()
        Me.RBtnKokko = New System.Windows.Forms.RadioButton()
        Me.ChkShiji = New System.Windows.Forms.CheckBox()
        Me.ChkQu = New System.Windows.Forms.CheckBox()
        Me.ChkNchi = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnIns = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MsFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsNewdata = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MsOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MsQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsDatasheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsPSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsSeqPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ツールOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSDXF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MSCalcText = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsHowto = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TsbNewdata = New System.Windows.Forms.ToolStripButton()
        Me.TsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.TsbSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.TsbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbDatasheet = New System.Windows.Forms.ToolStripButton()
        Me.TsbPSetting = New System.Windows.Forms.ToolStripButton()
        Me.LblUser = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDataSheet1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxbTokkiFont = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SaveTextDialog = New System.Windows.Forms.SaveFileDialog()
        Me.BtnCombUp = New System.Windows.Forms.Button()
        Me.BtnCombLo = New System.Windows.Forms.Button()
        Me.BtnCombRet = New System.Windows.Forms.Button()
        Me.CustomDataGridView1 = New Sweden1.CustomDataGridView()
        Me.C1Wsw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C2Na = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C3D = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C4Soil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C5Memo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.CustomDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "調査件名(&C)"
        '
        'TxbChosamei
        '
        Me.TxbChosamei.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxbChosamei.Location = New System.Drawing.Point(121, 63)
        Me.TxbChosamei.Name = "TxbChosamei"
        Me.TxbChosamei.Size = New System.Drawing.Size(483, 20)
        Me.TxbChosamei.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "試験年月日(&D)"
        '
        'TxbDate
        '
        Me.TxbDate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxbDate.Location = New System.Drawing.Point(121, 132)
        Me.TxbDate.Name = "TxbDate"
        Me.TxbDate.Size = New System.Drawing.Size(108, 20)
        Me.TxbDate.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "地点番号（地盤高）(&B)"
        '
        'TxbNumber
        '
        Me.TxbNumber.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxbNumber.Location = New System.Drawing.Point(166, 96)
        Me.TxbNumber.Name = "TxbNumber"
        Me.TxbNumber.Size = New System.Drawing.Size(438, 20)
        Me.TxbNumber.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "試験者(&P)"
        '
        'TxbPerson
        '
        Me.TxbPerson.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxbPerson.Location = New System.Drawing.Point(121, 168)
        Me.TxbPerson.Name = "TxbPerson"
        Me.TxbPerson.Size = New System.Drawing.Size(108, 20)
        Me.TxbPerson.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(286, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "天候(&W)"
        '
        'TxbTenki
        '
        Me.TxbTenki.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxbTenki.Location = New System.Drawing.Point(342, 132)
        Me.TxbTenki.Name = "TxbTenki"
        Me.TxbTenki.Size = New System.Drawing.Size(108, 20)
        Me.TxbTenki.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 206)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "載荷装置の種類(&S)"
        '
        'TxbSouchi
        '
        Me.TxbSouchi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxbSouchi.Location = New System.Drawing.Point(146, 203)
        Me.TxbSouchi.Name = "TxbSouchi"
        Me.TxbSouchi.Size = New System.Drawing.Size(153, 20)
        Me.TxbSouchi.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(330, 206)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "回転装置の種類(&K)"
        '
        'TxbKaiten
        '
        Me.TxbKaiten.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxbKaiten.Location = New System.Drawing.Point(451, 203)
        Me.TxbKaiten.Name = "TxbKaiten"
        Me.TxbKaiten.Size = New System.Drawing.Size(153, 20)
        Me.TxbKaiten.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(630, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "特記事項(&J)"
        '
        'TxbTokki
        '
        Me.TxbTokki.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxbTokki.Location = New System.Drawing.Point(630, 83)
        Me.TxbTokki.Multiline = True
        Me.TxbTokki.Name = "TxbTokki"
        Me.TxbTokki.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxbTokki.Size = New System.Drawing.Size(274, 140)
        Me.TxbTokki.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(364, 251)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(145, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "(1:粘土 2:砂 3:礫 0:同上)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblCaution2)
        Me.GroupBox1.Controls.Add(Me.LblCaution1)
        Me.GroupBox1.Controls.Add(Me.RBtnHeiban)
        Me.GroupBox1.Controls.Add(Me.RBtnKokko)
        Me.GroupBox1.Controls.Add(Me.ChkShiji)
        Me.GroupBox1.Controls.Add(Me.ChkQu)
        Me.GroupBox1.Controls.Add(Me.ChkNchi)
        Me.GroupBox1.Location = New System.Drawing.Point(729, 251)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(175, 214)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "換算値の併記"
        '
        'LblCaution2
        '
        Me.LblCaution2.AutoSize = True
        Me.LblCaution2.ForeColor = System.Drawing.Color.Red
        Me.LblCaution2.Location = New System.Drawing.Point(32, 162)
        Me.LblCaution2.Name = "LblCaution2"
        Me.LblCaution2.Size = New System.Drawing.Size(110, 13)
        Me.LblCaution2.TabIndex = 5
        Me.LblCaution2.Text = "端数処理：切り捨て"
        '
        'LblCaution1
        '
        Me.LblCaution1.AutoSize = True
        Me.LblCaution1.ForeColor = System.Drawing.Color.Red
        Me.LblCaution1.Location = New System.Drawing.Point(32, 187)
        Me.LblCaution1.Name = "LblCaution1"
        Me.LblCaution1.Size = New System.Drawing.Size(105, 13)
        Me.LblCaution1.TabIndex = 5
        Me.LblCaution1.Text = "Nsw表示値で計算"
        '
        'RBtnHeiban
        '
        Me.RBtnHeiban.AutoSize = True
        Me.RBtnHeiban.Location = New System.Drawing.Point(26, 124)
        Me.RBtnHeiban.Name = "RBtnHeiban"
        Me.RBtnHeiban.Size = New System.Drawing.Size(119, 17)
        Me.RBtnHeiban.TabIndex = 4
        Me.RBtnHeiban.Text = "平板載荷試験(&H)"
        Me.RBtnHeiban.UseVisualStyleBackColor = True
        '
        'RBtnKokko
        '
        Me.RBtnKokko.AutoSize = True
        Me.RBtnKokko.Checked = True
        Me.RBtnKokko.Location = New System.Drawing.Point(26, 101)
        Me.RBtnKokko.Name = "RBtnKokko"
        Me.RBtnKokko.Size = New System.Drawing.Size(105, 17)
        Me.RBtnKokko.TabIndex = 3
        Me.RBtnKokko.TabStop = True
        Me.RBtnKokko.Text = "国交省告示(&L)"
        Me.RBtnKokko.UseVisualStyleBackColor = True
        '
        'ChkShiji
        '
        Me.ChkShiji.AutoSize = True
        Me.ChkShiji.Location = New System.Drawing.Point(14, 78)
        Me.ChkShiji.Name = "ChkShiji"
        Me.ChkShiji.Size = New System.Drawing.Size(81, 17)
        Me.ChkShiji.TabIndex = 2
        Me.ChkShiji.Text = "支持力(&A)"
        Me.ChkShiji.UseVisualStyleBackColor = True
        '
        'ChkQu
        '
        Me.ChkQu.AutoSize = True
        Me.ChkQu.Location = New System.Drawing.Point(14, 46)
        Me.ChkQu.Name = "ChkQu"
        Me.ChkQu.Size = New System.Drawing.Size(117, 17)
        Me.ChkQu.TabIndex = 1
        Me.ChkQu.Text = "一軸圧縮強さ(&Q)"
        Me.ChkQu.UseVisualStyleBackColor = True
        '
        'ChkNchi
        '
        Me.ChkNchi.AutoSize = True
        Me.ChkNchi.Location = New System.Drawing.Point(14, 23)
        Me.ChkNchi.Name = "ChkNchi"
        Me.ChkNchi.Size = New System.Drawing.Size(141, 17)
        Me.ChkNchi.TabIndex = 0
        Me.ChkNchi.Text = "標準貫入試験N値(&N)"
        Me.ChkNchi.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(32, 248)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "試験記録(&R)"
        '
        'BtnIns
        '
        Me.BtnIns.Location = New System.Drawing.Point(707, 500)
        Me.BtnIns.Name = "BtnIns"
        Me.BtnIns.Size = New System.Drawing.Size(78, 27)
        Me.BtnIns.TabIndex = 23
        Me.BtnIns.Text = "行挿入(&I)"
        Me.BtnIns.UseVisualStyleBackColor = True
        '
        'BtnDel
        '
        Me.BtnDel.Location = New System.Drawing.Point(707, 543)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(78, 27)
        Me.BtnDel.TabIndex = 24
        Me.BtnDel.Text = "行削除(&O)"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsFile, Me.MsPrint, Me.ツールOToolStripMenuItem, Me.MsHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(934, 24)
        Me.MenuStrip1.TabIndex = 25
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MsFile
        '
        Me.MsFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsNewdata, Me.ToolStripSeparator1, Me.MsOpen, Me.MsSaveAs, Me.MsSave, Me.ToolStripSeparator2, Me.MsQuit})
        Me.MsFile.Name = "MsFile"
        Me.MsFile.Size = New System.Drawing.Size(67, 20)
        Me.MsFile.Text = "ファイル(&F)"
        '
        'MsNewdata
        '
        Me.MsNewdata.Name = "MsNewdata"
        Me.MsNewdata.Size = New System.Drawing.Size(180, 22)
        Me.MsNewdata.Text = "新規作成(&N)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'MsOpen
        '
        Me.MsOpen.Name = "MsOpen"
        Me.MsOpen.Size = New System.Drawing.Size(180, 22)
        Me.MsOpen.Text = "開く(&O)"
        '
        'MsSaveAs
        '
        Me.MsSaveAs.Name = "MsSaveAs"
        Me.MsSaveAs.Size = New System.Drawing.Size(180, 22)
        Me.MsSaveAs.Text = "名前を付けて保存(&A)"
        '
        'MsSave
        '
        Me.MsSave.Name = "MsSave"
        Me.MsSave.Size = New System.Drawing.Size(180, 22)
        Me.MsSave.Text = "上書き保存(&S)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'MsQuit
        '
        Me.MsQuit.Name = "MsQuit"
        Me.MsQuit.Size = New System.Drawing.Size(180, 22)
        Me.MsQuit.Text = "終了(&Q)"
        '
        'MsPrint
        '
        Me.MsPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsDatasheet, Me.MsPSetting, Me.MsSeqPrint})
        Me.MsPrint.Name = "MsPrint"
        Me.MsPrint.Size = New System.Drawing.Size(58, 20)
        Me.MsPrint.Text = "印刷(&P)"
        '
        'MsDatasheet
        '
        Me.MsDatasheet.Name = "MsDatasheet"
        Me.MsDatasheet.Size = New System.Drawing.Size(180, 22)
        Me.MsDatasheet.Text = "データシート(&D)"
        '
        'MsPSetting
        '
        Me.MsPSetting.Name = "MsPSetting"
        Me.MsPSetting.Size = New System.Drawing.Size(180, 22)
        Me.MsPSetting.Text = "プリンタ設定(&S)"
        '
        'MsSeqPrint
        '
        Me.MsSeqPrint.Name = "MsSeqPrint"
        Me.MsSeqPrint.Size = New System.Drawing.Size(180, 22)
        Me.MsSeqPrint.Text = "連続印刷(&R)"
        '
        'ツールOToolStripMenuItem
        '
        Me.ツールOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsOption, Me.TSDXF, Me.MSCalcText})
        Me.ツールOToolStripMenuItem.Name = "ツールOToolStripMenuItem"
        Me.ツールOToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ツールOToolStripMenuItem.Text = "ツール(&T)"
        '
        'MsOption
        '
        Me.MsOption.Name = "MsOption"
        Me.MsOption.Size = New System.Drawing.Size(193, 22)
        Me.MsOption.Text = "オプション設定(&O)"
        '
        'TSDXF
        '
        Me.TSDXF.Name = "TSDXF"
        Me.TSDXF.Size = New System.Drawing.Size(193, 22)
        Me.TSDXF.Text = "DXFファイル作成(&D)"
        '
        'MSCalcText
        '
        Me.MSCalcText.Name = "MSCalcText"
        Me.MSCalcText.Size = New System.Drawing.Size(193, 22)
        Me.MSCalcText.Text = "計算表テキストファイル(&T)"
        '
        'MsHelp
        '
        Me.MsHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsHowto, Me.MsVersion})
        Me.MsHelp.Name = "MsHelp"
        Me.MsHelp.Size = New System.Drawing.Size(65, 20)
        Me.MsHelp.Text = "ヘルプ(&H)"
        '
        'MsHowto
        '
        Me.MsHowto.Name = "MsHowto"
        Me.MsHowto.Size = New System.Drawing.Size(180, 22)
        Me.MsHowto.Text = "使用方法(&R)"
        '
        'MsVersion
        '
        Me.MsVersion.Name = "MsVersion"
        Me.MsVersion.Size = New System.Drawing.Size(180, 22)
        Me.MsVersion.Text = "バージョン情報(&V)"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbNewdata, Me.TsbOpen, Me.TsbSaveAs, Me.TsbSave, Me.ToolStripSeparator3, Me.TsbDatasheet, Me.TsbPSetting})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(934, 25)
        Me.ToolStrip1.TabIndex = 26
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TsbNewdata
        '
        Me.TsbNewdata.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbNewdata.Image = CType(resources.GetObject("TsbNewdata.Image"), System.Drawing.Image)
        Me.TsbNewdata.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNewdata.Name = "TsbNewdata"
        Me.TsbNewdata.Size = New System.Drawing.Size(23, 22)
        Me.TsbNewdata.Text = "新規作成"
        '
        'TsbOpen
        '
        Me.TsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbOpen.Image = CType(resources.GetObject("TsbOpen.Image"), System.Drawing.Image)
        Me.TsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbOpen.Name = "TsbOpen"
        Me.TsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.TsbOpen.Text = "ファイルを開く"
        '
        'TsbSaveAs
        '
        Me.TsbSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbSaveAs.Image = CType(resources.GetObject("TsbSaveAs.Image"), System.Drawing.Image)
        Me.TsbSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbSaveAs.Name = "TsbSaveAs"
        Me.TsbSaveAs.Size = New System.Drawing.Size(23, 22)
        Me.TsbSaveAs.Text = "名前を付けて保存"
        '
        'TsbSave
        '
        Me.TsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbSave.Image = CType(resources.GetObject("TsbSave.Image"), System.Drawing.Image)
        Me.TsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbSave.Name = "TsbSave"
        Me.TsbSave.Size = New System.Drawing.Size(23, 22)
        Me.TsbSave.Text = "上書き保存"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TsbDatasheet
        '
        Me.TsbDatasheet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbDatasheet.Image = CType(resources.GetObject("TsbDatasheet.Image"), System.Drawing.Image)
        Me.TsbDatasheet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbDatasheet.Name = "TsbDatasheet"
        Me.TsbDatasheet.Size = New System.Drawing.Size(23, 22)
        Me.TsbDatasheet.Text = "データシート作成"
        '
        'TsbPSetting
        '
        Me.TsbPSetting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbPSetting.Image = CType(resources.GetObject("TsbPSetting.Image"), System.Drawing.Image)
        Me.TsbPSetting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbPSetting.Name = "TsbPSetting"
        Me.TsbPSetting.Size = New System.Drawing.Size(23, 22)
        Me.TsbPSetting.Text = "プリンタ設定"
        '
        'LblUser
        '
        Me.LblUser.AutoSize = True
        Me.LblUser.Location = New System.Drawing.Point(32, 610)
        Me.LblUser.Name = "LblUser"
        Me.LblUser.Size = New System.Drawing.Size(84, 13)
        Me.LblUser.TabIndex = 29
        Me.LblUser.Text = "Program User"
        '
        'PrintDataSheet1
        '
        Me.PrintDataSheet1.DocumentName = "データシートの印刷"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDataSheet1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.UseAntiAlias = True
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDataSheet1
        Me.PrintDialog1.UseEXDialog = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(66, 584)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "同上荷重は０または空白"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(493, 584)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "同上(〃)は""０"""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(761, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "文字サイズ(&M)"
        '
        'TxbTokkiFont
        '
        Me.TxbTokkiFont.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxbTokkiFont.Location = New System.Drawing.Point(849, 61)
        Me.TxbTokkiFont.Name = "TxbTokkiFont"
        Me.TxbTokkiFont.Size = New System.Drawing.Size(35, 20)
        Me.TxbTokkiFont.TabIndex = 17
        Me.TxbTokkiFont.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(888, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "pt."
        '
        'SaveTextDialog
        '
        Me.SaveTextDialog.Title = "テキストファイルの作成"
        '
        'BtnCombUp
        '
        Me.BtnCombUp.Location = New System.Drawing.Point(814, 500)
        Me.BtnCombUp.Name = "BtnCombUp"
        Me.BtnCombUp.Size = New System.Drawing.Size(95, 27)
        Me.BtnCombUp.TabIndex = 30
        Me.BtnCombUp.Text = "上と結合(&U)"
        Me.BtnCombUp.UseVisualStyleBackColor = True
        '
        'BtnCombLo
        '
        Me.BtnCombLo.Location = New System.Drawing.Point(814, 543)
        Me.BtnCombLo.Name = "BtnCombLo"
        Me.BtnCombLo.Size = New System.Drawing.Size(95, 27)
        Me.BtnCombLo.TabIndex = 30
        Me.BtnCombLo.Text = "下と結合(&T)"
        Me.BtnCombLo.UseVisualStyleBackColor = True
        '
        'BtnCombRet
        '
        Me.BtnCombRet.Location = New System.Drawing.Point(814, 586)
        Me.BtnCombRet.Name = "BtnCombRet"
        Me.BtnCombRet.Size = New System.Drawing.Size(95, 27)
        Me.BtnCombRet.TabIndex = 30
        Me.BtnCombRet.Text = "結合を戻す(&Z)"
        Me.BtnCombRet.UseVisualStyleBackColor = True
        '
        'CustomDataGridView1
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.CustomDataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CustomDataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C1Wsw, Me.C2Na, Me.C3D, Me.C4Soil, Me.C5Memo})
        Me.CustomDataGridView1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CustomDataGridView1.Location = New System.Drawing.Point(23, 267)
        Me.CustomDataGridView1.Name = "CustomDataGridView1"
        Me.CustomDataGridView1.RowTemplate.Height = 21
        Me.CustomDataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CustomDataGridView1.Size = New System.Drawing.Size(663, 305)
        Me.CustomDataGridView1.TabIndex = 21
        '
        'C1Wsw
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.Format = "N0"
        Me.C1Wsw.DefaultCellStyle = DataGridViewCellStyle1
        Me.C1Wsw.HeaderText = "荷重 Wsw(N)"
        Me.C1Wsw.Name = "C1Wsw"
        Me.C1Wsw.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'C2Na
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.Format = "N1"
        Me.C2Na.DefaultCellStyle = DataGridViewCellStyle2
        Me.C2Na.HeaderText = "半回転数 Na"
        Me.C2Na.Name = "C2Na"
        Me.C2Na.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'C3D
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.Format = "N2"
        Me.C3D.DefaultCellStyle = DataGridViewCellStyle3
        Me.C3D.HeaderText = "貫入深さ D(m)"
        Me.C3D.Name = "C3D"
        Me.C3D.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'C4Soil
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.Format = "N0"
        Me.C4Soil.DefaultCellStyle = DataGridViewCellStyle4
        Me.C4Soil.HeaderText = "土質(1,2,3)"
        Me.C4Soil.Name = "C4Soil"
        Me.C4Soil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'C5Memo
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.C5Memo.DefaultCellStyle = DataGridViewCellStyle5
        Me.C5Memo.HeaderText = "記　　事"
        Me.C5Memo.Name = "C5Memo"
        Me.C5Memo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C5Memo.Width = 200
        '
        'SwedenMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 632)
        Me.Controls.Add(Me.BtnCombRet)
        Me.Controls.Add(Me.BtnCombLo)
        Me.Controls.Add(Me.BtnCombUp)
        Me.Controls.Add(Me.TxbTokkiFont)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LblUser)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.BtnIns)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CustomDataGridView1)
        Me.Controls.Add(Me.TxbTokki)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxbKaiten)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxbSouchi)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxbPerson)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxbNumber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxbTenki)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxbDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxbChosamei)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "SwedenMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スクリューウエイト貫入試験"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.CustomDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
