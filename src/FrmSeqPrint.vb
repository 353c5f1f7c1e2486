''' <summary>
''' Collects the paths of sounding files into a grid and the shared PrtFiles array, shows the
''' current display and calculation options, and starts a batch print of every listed file. The
''' grid, PrtFiles and the shared count fileN are kept in step, and every count subtracts one from
''' Rows.Count because the grid's last row holds no file. Options chosen in FrmOption are copied
''' into the SP-prefixed values by SetValToSP, and OptDataSet then refreshes the labels. Printing
''' reloads PrtFiles from the grid, copies the checkbox states into the SP flags, and calls
''' SwedenMain.CmdDataSheet with flgSeqPri set to 1.
''' </summary>
Public Class FrmSeqPrint

    ''' <summary>
    ''' Slots 1 to 3 are indexed by HatchFlg and GraphSel; slot 0 is never filled.
    ''' </summary>
    Dim TxtHatchType(3) As String
    Dim TxtGraph(3) As String
    ''' <summary>
    ''' Indexed by FunoDraw, where 0 means draw the points where penetration stopped and 1 means
    ''' skip them.
    ''' </summary>
    Dim TxtFunou(2) As String

    ''' <summary>
    ''' Grid row saved when the grid loses focus, because clicking the delete button moves focus off
    ''' the grid before BtnDel_Click runs.
    ''' </summary>
    Dim Grid2NowRow As Integer


    Private Sub FrmSeqPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        fileN = 0
        LblFileN.Text = fileN.ToString("0")


        TxtHatchType(1) = "簡易柱状図：ハッチのみ"
        TxtHatchType(2) = "簡易柱状図：着色のみ"
        TxtHatchType(3) = "簡易柱状図：ハッチと色"

        TxtGraph(1) = "深度グラフ：Ｗsw,Ｎswのみ"
        TxtGraph(2) = "深度グラフ：換算Ｎ値のみ"
        TxtGraph(3) = "深度グラフ：Ｗsw,Ｎsw、Ｎ併記"

        TxtFunou(1) = "貫入不能は描画しない"
        TxtFunou(0) = "貫入不能も描画する"

        flgUnity = 1
        ChkShosiki.Checked = (flgUnity <> 0)

        ' This must run before the checkboxes below, because they are set from the SP flags it
        ' fills.
        SetValToSP()

        LblFileN.Text = (PrintDataView1.Rows.Count - 1).ToString("0")
        ChkNchi.Checked = (SPflgNchi <> 0)
        ChkQu.Checked = (SPflgQu <> 0)
        ChkShiji.Checked = (SPflgQa <> 0)
        ' A value of 1 selects RBtnHeiban, and any other value selects RBtnKokko.
        If SPQaType = 1 Then
            RBtnHeiban.Checked = True
        Else
            RBtnKokko.Checked = True
        End If

        OptDataSet()

        TxbInfo.Text = "　　　印刷待機中　ファイルを選択して、連続印刷ボタンを押してください。"

    End Sub

    ''' <summary>
    ''' With flgUnity = 1 the labels show the global IntKeta, RoundMeth and HyojiCalc. Otherwise
    ''' they say each file decides.
    ''' </summary>
    Private Sub OptDataSet()
        If flgUnity = 1 Then
            LblKeta.Text = "小数 " + IntKeta.ToString("0") + " 桁表示"
            LblCaution2.Text = CalCautTxt(1, RoundMeth)
            LblCaution1.Text = CalCautTxt(0, HyojiCalc)
            LblUnity.Text = "統一する"
        Else
            LblKeta.Text = "小数表示桁：個々のデータファイルに依存"
            LblCaution2.Text = "端数処理：個々のデータファイルに依存"
            LblCaution1.Text = "Ｎsw表示値で計算：個々のデータファイルに依存"
            LblUnity.Text = "個々のデータファイルに依存"
        End If
        ' A HatchFlg or GraphSel of 0 gives an empty label. A value above 3 throws
        ' IndexOutOfRangeException.
        LblHatchType.Text = TxtHatchType(HatchFlg)
        LblGraph.Text = TxtGraph(GraphSel)
        LblFunou.Text = TxtFunou(FunoDraw)
    End Sub


    ''' <summary>
    ''' Copies the global options into the values used for sequential printing.
    ''' </summary>
    Private Sub SetValToSP()
        SPflgNchi = flgNchi
        SPflgQu = flgQu
        SPflgQa = flgQa
        SPQaType = QaType
        SPIntKeta = IntKeta
        SPRoundMeth = RoundMeth
        SPHyojiCalc = HyojiCalc
    End Sub

    Private Sub ChkShosiki_CheckedChanged(sender As Object, e As EventArgs) Handles ChkShosiki.CheckedChanged
        If ChkShosiki.Checked Then
            flgUnity = 1
        Else
            flgUnity = 0
        End If
        OptDataSet()
    End Sub


    Private Sub BtnOption_Click(sender As Object, e As EventArgs) Handles BtnOption.Click

        FrmOption.ShowDialog()
        ' ShowDialog blocks until FrmOption closes, so the copy picks up whatever was changed
        ' there.
        SetValToSP()
        OptDataSet()

    End Sub

    Private Sub BtnFSelect_Click(sender As Object, e As EventArgs) Handles BtnFSelect.Click
        'ファイルダイアログ表示

        Dim DoNum As Integer = 0
        Dim ofd As OpenFileDialog = MultiOpenDialog1

        ofd.Multiselect = True
        ofd.FileName = ""

        '[ファイルの種類]に表示される選択肢を指定する
        ofd.Filter = "スウェーデン式サウンディング (*.SWD)|*.SWD|すべてのファイル (*.*)|*.*"
        '[ファイルの種類]ではじめに選択されるものを指定する
        ofd.FilterIndex = 1

        'ダイアログを表示する
        Dim dr As DialogResult = ofd.ShowDialog()

        ' New files are added after the existing entries. For example, with fileN = 2 and three
        ' files picked, they land in PrtFiles(2) to PrtFiles(4) and fileN becomes 5. Cancel
        ' returns without changing the grid.
        If dr = DialogResult.OK Then
            Dim mulFileNames() As String = ofd.FileNames
            For Each fileName As String In mulFileNames
                PrtFiles(DoNum + fileN) = fileName
                DoNum = DoNum + 1
            Next
            fileN = fileN + DoNum
        Else
            Return
        End If

        ofd = Nothing

        With PrintDataView1
            ' The grid is rebuilt from all of PrtFiles, not appended to, so its row headers count
            ' from 1 again.
            .Rows.Clear()
            For i = 0 To fileN - 1
                .Rows.Add()
                .Rows(i).Cells(0).Value = PrtFiles(i)
                .Rows(i).HeaderCell.Value = (i + 1).ToString()
            Next
            LblFileN.Text = (.Rows.Count - 1).ToString("0")
        End With

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        Close()

    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click

        'データグリッドビューの消去
        PrintDataView1.Rows.Clear()
        'PrtFiles[]の消去
        Array.Clear(PrtFiles, 0, PrtFiles.Length)
        fileN = 0
        LblFileN.Text = fileN.ToString("0")

    End Sub

    Private Sub PrintDataView1_Leave(sender As Object, e As EventArgs) Handles PrintDataView1.Leave

        With PrintDataView1
            Grid2NowRow = .CurrentCell.RowIndex
        End With

    End Sub

    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click

        With PrintDataView1
            ' Nothing is removed when the saved row is the grid's last row, which holds no file.
            If .Rows.Count > 1 AndAlso Grid2NowRow < .Rows.Count - 1 Then .Rows.RemoveAt(Grid2NowRow)
            fileN = .Rows.Count - 1
            ' Only rows from the deleted position onward need their header numbers and their
            ' PrtFiles entries shifted down by one.
            For i = Grid2NowRow To fileN - 1
                .Rows(i).HeaderCell.Value = (i + 1).ToString()
                PrtFiles(i) = .Rows(i).Cells(0).Value
            Next
        End With

        LblFileN.Text = fileN.ToString("0")
        ' Focus returns to the grid so the next Leave event records the row again.
        PrintDataView1.Focus()

    End Sub

    Private Sub BtnSeqPrint_Click(sender As Object, e As EventArgs) Handles BtnSeqPrint.Click

        SequentialPrint()

    End Sub

    Private Sub SequentialPrint()

        'データグリッドビューに表示されているファイルを変数に代入
        With PrintDataView1
            ' PrtFiles is reloaded from the grid, so it prints the rows as they stand.
            fileN = .Rows.Count - 1
            For SPi = 0 To fileN - 1
                PrtFiles(SPi) = .Rows(SPi).Cells(0).Value
            Next
        End With


        ' At print time the checkbox states override the SP flags copied from the options.
        If ChkNchi.Checked Then
            SPflgNchi = 1
        Else
            SPflgNchi = 0
        End If

        If ChkQu.Checked Then
            SPflgQu = 1
        Else
            SPflgQu = 0
        End If

        If ChkShiji.Checked Then
            SPflgQa = 1
        Else
            SPflgQa = 0
        End If

        If RBtnHeiban.Checked Then
            SPQaType = 1
        Else
            SPQaType = 0
        End If

        If ChkPreView.Checked Then
            SPflgPreview = 1
        Else
            SPflgPreview = 0
        End If


        'DataSheet描画処理のために、flgSeqPriをセットする必要がある。
        flgSeqPri = 1
        ' The loop above leaves SPi at fileN, so it is reset to 0 before CmdDataSheet runs.
        SPi = 0

        SwedenMain.CmdDataSheet()

        ' Cleared once CmdDataSheet returns, so the flag is 1 only during this call.
        flgSeqPri = 0
        TxbInfo.Text = "　　　印刷待機中　ファイルを選択して、連続印刷ボタンを押してください。"

    End Sub

    Private Sub BtnPrinterSet_Click(sender As Object, e As EventArgs) Handles BtnPrinterSet.Click

        Dim result As DialogResult = PrintSetDialog1.ShowDialog()

        ' Choosing OK in the printer dialog starts the print at once; cancelling does nothing.
        If result = DialogResult.OK Then
            SequentialPrint()
        End If


    End Sub
End Class
