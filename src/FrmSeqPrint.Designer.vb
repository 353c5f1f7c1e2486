<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSeqPrint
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PrintDataView1 = New System.Windows.Forms.DataGridView()
        Me.Clm1FileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblUnity = New System.Windows.Forms.Label()
        Me.RBtnHeiban = New System.Windows.Forms.RadioButton()
        Me.RBtnKokko = New System.Windows.Forms.RadioButton()
        Me.ChkShiji = New System.Windows.Forms.CheckBox()
        Me.ChkQu = New System.Windows.Forms.CheckBox()
        Me.ChkNchi = New System.Windows.Forms.CheckBox()
        Me.LblCaution2 = New System.Windows.Forms.Label()
        Me.LblCaution1 = New System.Windows.Forms.Label()
        Me.ChkShosiki = New System.Windows.Forms.CheckBox()
        Me.ChkPreView = New System.Windows.Forms.CheckBox()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.BtnFSelect = New System.Windows.Forms.Button()
        Me.MultiOpenDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LblFunou = New System.Windows.Forms.Label()
        Me.LblGraph = New System.Windows.Forms.Label()
        Me.LblHatchType = New System.Windows.Forms.Label()
        Me.LblKeta = New System.Windows.Forms.Label()
        Me.BtnSeqPrint = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnOption = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblFileN = New System.Windows.Forms.Label()
        Me.TxbInfo = New System.Windows.Forms.TextBox()
        Me.BtnPrinterSet = New System.Windows.Forms.Button()
        Me.PrintSetDialog1 = New System.Windows.Forms.PrintDialog()
        CType(Me.PrintDataView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDataView1
        '
        Me.PrintDataView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PrintDataView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Clm1FileName})
        Me.PrintDataView1.Location = New System.Drawing.Point(40, 12)
        Me.PrintDataView1.Name = "PrintDataView1"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PrintDataView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.PrintDataView1.RowHeadersWidth = 60
        Me.PrintDataView1.RowTemplate.Height = 21
        Me.PrintDataView1.Size = New System.Drawing.Size(563, 184)
        Me.PrintDataView1.TabIndex = 1
        '
        'Clm1FileName
        '
        Me.Clm1FileName.HeaderText = "　　　　　　　　　　　　　　　　　印刷するファイル"
        Me.Clm1FileName.Name = "Clm1FileName"
        Me.Clm1FileName.Width = 800
        '
        'BtnDel
        '
        Me.BtnDel.Location = New System.Drawing.Point(638, 133)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(78, 27)
        Me.BtnDel.TabIndex = 2
        Me.BtnDel.Text = "削除(&D)"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblUnity)
        Me.GroupBox1.Controls.Add(Me.RBtnHeiban)
        Me.GroupBox1.Controls.Add(Me.RBtnKokko)
        Me.GroupBox1.Controls.Add(Me.ChkShiji)
        Me.GroupBox1.Controls.Add(Me.ChkQu)
        Me.GroupBox1.Controls.Add(Me.ChkNchi)
        Me.GroupBox1.Location = New System.Drawing.Point(61, 245)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(175, 188)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "換算値の併記"
        '
        'LblUnity
        '
        Me.LblUnity.AutoSize = True
        Me.LblUnity.Location = New System.Drawing.Point(15, 161)
        Me.LblUnity.Name = "LblUnity"
        Me.LblUnity.Size = New System.Drawing.Size(69, 13)
        Me.LblUnity.TabIndex = 14
        Me.LblUnity.Text = "書式を統一"
        '
        'RBtnHeiban
        '
        Me.RBtnHeiban.AutoSize = True
        Me.RBtnHeiban.Location = New System.Drawing.Point(26, 126)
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
        Me.RBtnKokko.Location = New System.Drawing.Point(26, 103)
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
        Me.ChkShiji.Location = New System.Drawing.Point(14, 80)
        Me.ChkShiji.Name = "ChkShiji"
        Me.ChkShiji.Size = New System.Drawing.Size(81, 17)
        Me.ChkShiji.TabIndex = 2
        Me.ChkShiji.Text = "支持力(&A)"
        Me.ChkShiji.UseVisualStyleBackColor = True
        '
        'ChkQu
        '
        Me.ChkQu.AutoSize = True
        Me.ChkQu.Location = New System.Drawing.Point(14, 51)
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
        'LblCaution2
        '
        Me.LblCaution2.AutoSize = True
        Me.LblCaution2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCaution2.Location = New System.Drawing.Point(39, 50)
        Me.LblCaution2.Name = "LblCaution2"
        Me.LblCaution2.Size = New System.Drawing.Size(110, 13)
        Me.LblCaution2.TabIndex = 1
        Me.LblCaution2.Text = "端数処理：切り捨て"
        '
        'LblCaution1
        '
        Me.LblCaution1.AutoSize = True
        Me.LblCaution1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCaution1.Location = New System.Drawing.Point(39, 77)
        Me.LblCaution1.Name = "LblCaution1"
        Me.LblCaution1.Size = New System.Drawing.Size(105, 13)
        Me.LblCaution1.TabIndex = 2
        Me.LblCaution1.Text = "Nsw表示値で計算"
        '
        'ChkShosiki
        '
        Me.ChkShosiki.AutoSize = True
        Me.ChkShosiki.Location = New System.Drawing.Point(40, 222)
        Me.ChkShosiki.Name = "ChkShosiki"
        Me.ChkShosiki.Size = New System.Drawing.Size(125, 17)
        Me.ChkShosiki.TabIndex = 6
        Me.ChkShosiki.Text = "書式を統一する(&S)"
        Me.ChkShosiki.UseVisualStyleBackColor = True
        '
        'ChkPreView
        '
        Me.ChkPreView.AutoSize = True
        Me.ChkPreView.Checked = True
        Me.ChkPreView.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPreView.Location = New System.Drawing.Point(395, 507)
        Me.ChkPreView.Name = "ChkPreView"
        Me.ChkPreView.Size = New System.Drawing.Size(112, 17)
        Me.ChkPreView.TabIndex = 10
        Me.ChkPreView.Text = "プレビューする(&V)"
        Me.ChkPreView.UseVisualStyleBackColor = True
        '
        'BtnClear
        '
        Me.BtnClear.Location = New System.Drawing.Point(638, 169)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(78, 27)
        Me.BtnClear.TabIndex = 3
        Me.BtnClear.Text = "全クリア(&C)"
        Me.BtnClear.UseVisualStyleBackColor = True
        '
        'BtnFSelect
        '
        Me.BtnFSelect.Location = New System.Drawing.Point(638, 33)
        Me.BtnFSelect.Name = "BtnFSelect"
        Me.BtnFSelect.Size = New System.Drawing.Size(112, 27)
        Me.BtnFSelect.TabIndex = 0
        Me.BtnFSelect.Text = "ファイル選択(&F)"
        Me.BtnFSelect.UseVisualStyleBackColor = True
        '
        'MultiOpenDialog1
        '
        Me.MultiOpenDialog1.Multiselect = True
        Me.MultiOpenDialog1.Title = "複数のファイルを選択"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LblFunou)
        Me.GroupBox2.Controls.Add(Me.LblGraph)
        Me.GroupBox2.Controls.Add(Me.LblHatchType)
        Me.GroupBox2.Controls.Add(Me.LblCaution1)
        Me.GroupBox2.Controls.Add(Me.LblKeta)
        Me.GroupBox2.Controls.Add(Me.LblCaution2)
        Me.GroupBox2.Location = New System.Drawing.Point(280, 234)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(362, 199)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "その他の書式"
        '
        'LblFunou
        '
        Me.LblFunou.AutoSize = True
        Me.LblFunou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblFunou.Location = New System.Drawing.Point(39, 164)
        Me.LblFunou.Name = "LblFunou"
        Me.LblFunou.Size = New System.Drawing.Size(127, 13)
        Me.LblFunou.TabIndex = 5
        Me.LblFunou.Text = "貫入不能は描画しない"
        '
        'LblGraph
        '
        Me.LblGraph.AutoSize = True
        Me.LblGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGraph.Location = New System.Drawing.Point(39, 134)
        Me.LblGraph.Name = "LblGraph"
        Me.LblGraph.Size = New System.Drawing.Size(127, 13)
        Me.LblGraph.TabIndex = 4
        Me.LblGraph.Text = "震度グラフ：Sw、N併記"
        '
        'LblHatchType
        '
        Me.LblHatchType.AutoSize = True
        Me.LblHatchType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHatchType.Location = New System.Drawing.Point(39, 105)
        Me.LblHatchType.Name = "LblHatchType"
        Me.LblHatchType.Size = New System.Drawing.Size(129, 13)
        Me.LblHatchType.TabIndex = 3
        Me.LblHatchType.Text = "簡易柱状図：ハッチと色"
        '
        'LblKeta
        '
        Me.LblKeta.AutoSize = True
        Me.LblKeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblKeta.Location = New System.Drawing.Point(39, 24)
        Me.LblKeta.Name = "LblKeta"
        Me.LblKeta.Size = New System.Drawing.Size(87, 13)
        Me.LblKeta.TabIndex = 0
        Me.LblKeta.Text = "小数 2 桁表示"
        '
        'BtnSeqPrint
        '
        Me.BtnSeqPrint.Location = New System.Drawing.Point(526, 501)
        Me.BtnSeqPrint.Name = "BtnSeqPrint"
        Me.BtnSeqPrint.Size = New System.Drawing.Size(99, 27)
        Me.BtnSeqPrint.TabIndex = 11
        Me.BtnSeqPrint.Text = "連続印刷(&P)"
        Me.BtnSeqPrint.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(671, 501)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(79, 27)
        Me.BtnClose.TabIndex = 12
        Me.BtnClose.Text = "閉じる(&X)"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnOption
        '
        Me.BtnOption.Location = New System.Drawing.Point(40, 501)
        Me.BtnOption.Name = "BtnOption"
        Me.BtnOption.Size = New System.Drawing.Size(125, 27)
        Me.BtnOption.TabIndex = 8
        Me.BtnOption.Text = "オプション設定(&O)"
        Me.BtnOption.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(527, 206)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "ファイル"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFileN
        '
        Me.LblFileN.AutoSize = True
        Me.LblFileN.Location = New System.Drawing.Point(493, 206)
        Me.LblFileN.MinimumSize = New System.Drawing.Size(30, 0)
        Me.LblFileN.Name = "LblFileN"
        Me.LblFileN.Size = New System.Drawing.Size(30, 13)
        Me.LblFileN.TabIndex = 4
        Me.LblFileN.Text = "0"
        Me.LblFileN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxbInfo
        '
        Me.TxbInfo.Location = New System.Drawing.Point(61, 457)
        Me.TxbInfo.Name = "TxbInfo"
        Me.TxbInfo.ReadOnly = True
        Me.TxbInfo.Size = New System.Drawing.Size(581, 20)
        Me.TxbInfo.TabIndex = 14
        Me.TxbInfo.TabStop = False
        Me.TxbInfo.Text = "印刷中　ファイル 1:????????????????.SWD"
        '
        'BtnPrinterSet
        '
        Me.BtnPrinterSet.Location = New System.Drawing.Point(184, 501)
        Me.BtnPrinterSet.Name = "BtnPrinterSet"
        Me.BtnPrinterSet.Size = New System.Drawing.Size(103, 27)
        Me.BtnPrinterSet.TabIndex = 9
        Me.BtnPrinterSet.Text = "プリンタ設定(&R)"
        Me.BtnPrinterSet.UseVisualStyleBackColor = True
        '
        'PrintSetDialog1
        '
        Me.PrintSetDialog1.UseEXDialog = True
        '
        'FrmSeqPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 543)
        Me.Controls.Add(Me.BtnPrinterSet)
        Me.Controls.Add(Me.TxbInfo)
        Me.Controls.Add(Me.LblFileN)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ChkPreView)
        Me.Controls.Add(Me.ChkShosiki)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnFSelect)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnOption)
        Me.Controls.Add(Me.BtnSeqPrint)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.PrintDataView1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "FrmSeqPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "連続印刷"
        CType(Me.PrintDataView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintDataView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCaution2 As System.Windows.Forms.Label
    Friend WithEvents LblCaution1 As System.Windows.Forms.Label
    Friend WithEvents RBtnHeiban As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnKokko As System.Windows.Forms.RadioButton
    Friend WithEvents ChkShiji As System.Windows.Forms.CheckBox
    Friend WithEvents ChkQu As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNchi As System.Windows.Forms.CheckBox
    Friend WithEvents ChkShosiki As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPreView As System.Windows.Forms.CheckBox
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnFSelect As System.Windows.Forms.Button
    Friend WithEvents MultiOpenDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSeqPrint As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnOption As System.Windows.Forms.Button
    Friend WithEvents LblHatchType As System.Windows.Forms.Label
    Friend WithEvents LblKeta As System.Windows.Forms.Label
    Friend WithEvents LblFunou As System.Windows.Forms.Label
    Friend WithEvents LblGraph As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblFileN As System.Windows.Forms.Label
    Friend WithEvents Clm1FileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxbInfo As System.Windows.Forms.TextBox
    Friend WithEvents LblUnity As System.Windows.Forms.Label
    Friend WithEvents BtnPrinterSet As System.Windows.Forms.Button
    Friend WithEvents PrintSetDialog1 As PrintDialog
End Class
