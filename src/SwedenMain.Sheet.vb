' Code-behind for the screw weight penetration test form: it sets defaults on load, moves header
' fields and the depth/Nsw/R/remark grid between controls and shared arrays, and edits grid rows.
' DataSetToMem reads the controls into Swdata/Swkiji and then calls SWDcalc, while DataSetToForm
' rebuilds the controls from those arrays. Grid edits set HenkouFlg. HenkouMsgBox reads that flag
' on close to ask whether to save. Row buttons act on Grid1NowRow, which the grid's Leave handler
' records before a button click runs.
Imports System.ComponentModel

Partial Public Class SwedenMain

    ''' <summary>
    ''' Soil-type labels indexed 0 to 4; index 5 is never set here.
    ''' </summary>
    Private Soil(5) As String
    Private KaiPage(10) As Integer
    ''' <summary>
    ''' Scratch space for BtnCombUp: depth, Nsw and R (first index) for the upper and current rows
    ''' (second index).
    ''' </summary>
    Private tpData(3, 1) As Single
    Private tpKiji(2, 1) As String

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        CustomDataGridView1.Columns(0).ValueType = GetType(Single)
        CustomDataGridView1.Columns(1).ValueType = GetType(Single)
        CustomDataGridView1.Columns(2).ValueType = GetType(Single)
    End Sub

    Private Sub SwedenMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The flag is set to 1 just before the Select, so the Case 1 branch sets the owner text.
        SiyoubanFlg = 1
        Dim StartDate As String
        Dim EndDate As String = "2022/11/30"
        StartDate = "2022/11/8"
        Dim Res As String
        Select Case SiyoubanFlg
            Case 1
                ProgOwner = "機能限定試用版"
                UserNum = ProgOwner
            Case 2
                ProgOwner = "(有)サンプル工業"
                UserNum = "U/N00000000000000"
                If Now >= CDate(EndDate) Or Now < CDate(StartDate) Then
                    Res = MsgBox("使用期限を過ぎました。正常に動作しません。", MsgBoxStyle.OkOnly, "期限切れメッセージ")
                    Close()
                End If
            Case Else
                ProgOwner = "Example Code Studio"
                UserNum = ProgOwner
        End Select
        DefDirTxt = My.Application.Info.DirectoryPath
        ' A trailing backslash is added so file names can be joined directly onto the program
        ' directory.
        If Strings.Right(DefDirTxt, 1) <> "\" Then DefDirTxt &= "\"
        InitSet()
        OptionInit()
        InitRead()
        FMT00(0) = "0"
        FMT00(1) = "0.0"
        FMT00(2) = "0.00"
        FMT00(3) = "0.00"
        FMT00(4) = "0.00"
        SankoDp(0) = 2
        SankoDp(1) = 0.75
        BackColType = 3
        CalCautTxt(0, 0) = "Nsw実数で計算"
        CalCautTxt(0, 1) = "Nsw表示値で計算"
        CalCautTxt(1, 0) = "端数処理：四捨五入"
        CalCautTxt(1, 1) = "端数処理：切り捨て"
        Soil(0) = "-"
        Soil(1) = "C"
        Soil(2) = "S"
        Soil(3) = "G"
        Soil(4) = "-"
        FunoTxt = "－"
        OvFlVal = 9999
        TxtWriteFlg = 0
        ' Powers of ten from 10^0 to 10^5, indexed by exponent.
        ex10(0) = 1
        ex10(1) = 10
        ex10(2) = 100
        ex10(3) = 1000
        ex10(4) = 10000
        ex10(5) = 100000
        TestName = "スクリューウエイト貫入試験"
        Me.Text = TestName & " - 新規データ"
        pageCount = 1
        flgSeqPri = 0

        TxbChosamei.Text = Kenmei
        TxbPerson.Text = SikenP
        TxbSouchi.Text = Saika
        TxbKaiten.Text = Kaiten
        TxbTokkiFont.Text = TokkiFont.ToString("0.0")
        ' HyojiCalc and RoundMeth pick the column of CalCautTxt, so 0 shows the first caption and
        ' 1 the second.
        LblCaution1.Text = CalCautTxt(0, HyojiCalc)
        LblCaution2.Text = CalCautTxt(1, RoundMeth)
        LblUser.Text = ProgOwner
        ChkNchi.Checked = flgNchi
        ChkQu.Checked = flgQu
        ChkShiji.Checked = flgQa
        If QaType = 1 Then RBtnHeiban.Checked = True Else RBtnKokko.Checked = True
        ' All 16 entries get white with alpha 0, as an ARGB integer.
        For i = 0 To 15
            CustomCol(i) = Color.FromArgb(0, 255, 255, 255).ToArgb
        Next

        TxbChosamei.Focus()
        ' Cleared last, so the control values set above do not count as unsaved edits.
        HenkouFlg = 0
    End Sub
    Private Sub SwedenMain_Closing(sender As Object, e As CancelEventArgs) Handles MyClass.Closing

        ' HenkouMsgBox leaves the choice in ans.
        Call HenkouMsgBox()
        Select Case ans
            Case vbYes
                ' With no saved name yet, a new-file save runs and its name is kept in WLFname.
                If SVName = "" Then
                    Call FileNewsave()
                    WLFname = SVName
                Else
                    Call SaveFile(SVName)
                End If
                ' ans is checked again after saving, so a save step that leaves it at vbCancel
                ' keeps the form open.
                If ans = vbCancel Then
                    e.Cancel = True
                    Return
                End If
            ' No, or no changes (vbOK), closes without saving; anything else, such as Cancel,
            ' keeps the form open.
            Case vbOK, vbNo
            Case Else
                e.Cancel = True
                Return
        End Select
        ' Settings are written before End terminates the application.
        Call InitWrite()

        End
        e.Cancel = True

    End Sub

    ''' <summary>
    ''' Sets ans to the user's answer when HenkouFlg is 1, and to vbOK otherwise. DialogResult
    ''' Yes/No/Cancel (6/7/2) equal vbYes/vbNo/vbCancel, so Closing can compare ans against them.
    ''' </summary>
    Private Sub HenkouMsgBox()
        If HenkouFlg = 1 Then
            Dim MsgTxt = "ファイル " & OFName & " の内容が変更されています。" & vbCrLf _
            & vbCrLf & "変更を保存しますか。"
            Dim YN1 As DialogResult = MessageBox.Show(MsgTxt, TestName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
            ans = YN1
        Else
            ans = vbOK
        End If
    End Sub
    Private Sub DataSetToMem()

        Dim n As Integer
        Dim sw As Object
        Kenmei = TxbChosamei.Text
        Bangou = TxbNumber.Text
        Gappi = TxbDate.Text
        Tenko = TxbTenki.Text
        SikenP = TxbPerson.Text
        Saika = TxbSouchi.Text
        Kaiten = TxbKaiten.Text
        Tokki = TxbTokki.Text
        ' An empty or non-numeric font size falls back to 9, as leaving the box does.
        If Not Single.TryParse(TxbTokkiFont.Text, TokkiFont) Then TokkiFont = 9.0
        ' Checkbox and radio states become 0/1 flags that DataSetToForm turns back into checks.
        If ChkNchi.Checked = True Then flgNchi = 1 Else flgNchi = 0
        If ChkQu.Checked = True Then flgQu = 1 Else flgQu = 0
        If ChkShiji.Checked = True Then flgQa = 1 Else flgQa = 0
        If RBtnHeiban.Checked = True Then QaType = 1 Else QaType = 0
        With CustomDataGridView1
            'データグリッドをメモリへ移す
            N1 = .Rows.Count - 1
            For n = 0 To N1 - 1
                ' An empty depth repeats the previous row's depth; on row 0 it becomes 0. For
                ' example, depths 0.25 then blank store 0.25 twice.
                If .Rows(n).Cells(0).Value Is Nothing Then
                    Swdata(0, n) = 0
                    If n > 0 Then Swdata(0, n) = Swdata(0, n - 1)
                Else
                    If .Rows(n).Cells(0).Value.ToString = "" Then
                        Swdata(0, n) = 0
                        If n > 0 Then Swdata(0, n) = Swdata(0, n - 1)
                    Else
                        Swdata(0, n) = .Rows(n).Cells(0).Value
                    End If
                End If
                'Nsw
                If .Rows(n).Cells(1).Value Is Nothing Then
                    Swdata(1, n) = 0
                Else
                    If .Rows(n).Cells(1).Value.ToString = "" Then
                        Swdata(1, n) = 0
                    Else
                        Swdata(1, n) = .Rows(n).Cells(1).Value
                    End If
                End If
                'R
                If .Rows(n).Cells(2).Value Is Nothing Then
                    Swdata(2, n) = 0
                Else
                    If .Rows(n).Cells(2).Value.ToString = "" Then
                        Swdata(2, n) = 0
                    Else
                        Swdata(2, n) = .Rows(n).Cells(2).Value
                    End If
                End If
                '記事
                sw = .Rows(n).Cells(3).Value
                ' Codes "0" to "4" are kept. Any other value, including an empty cell, becomes
                ' "4", which DataSetToForm shows as blank.
                If Not (sw <> "0" And sw <> "1" And sw <> "2" And sw <> "3") Or sw = "4" Then
                    Swkiji(0, n) = CStr(.Rows(n).Cells(3).Value())
                Else
                    Swkiji(0, n) = "4"
                End If
                ' Code "0" repeats the previous row's code, so "2","0","0" stores "2","2","2".
                If n > 0 And Swkiji(0, n) = "0" Then Swkiji(0, n) = Swkiji(0, n - 1)
                If .Rows(n).Cells(4).Value Is Nothing Then
                    Swkiji(1, n) = ""
                Else
                    Swkiji(1, n) = .Rows(n).Cells(4).Value
                End If
                ' A remark of "0" is stored as the ditto mark.
                If Swkiji(1, n) = "0" Then Swkiji(1, n) = "〃"
            Next
        End With
        ' SWDcalc runs only after both arrays hold the grid's current contents.
        Call SWDcalc()
    End Sub
    ''' <summary>
    ''' Rebuilds the form from memory. The grid is cleared and N1 rows are added, and a stored code
    ''' "4" appears as an empty cell, reversing the mapping in DataSetToMem.
    ''' </summary>
    Private Sub DataSetToForm()

        Dim n As Integer
        TxbChosamei.Text = Kenmei
        TxbNumber.Text = Bangou
        TxbDate.Text = Gappi
        TxbTenki.Text = Tenko
        TxbPerson.Text = SikenP
        TxbSouchi.Text = Saika
        TxbKaiten.Text = Kaiten
        TxbTokki.Text = Tokki
        TxbTokkiFont.Text = TokkiFont.ToString("0.0")
        ' The integer flags convert to Boolean, so any nonzero value checks the box.
        ChkNchi.Checked = flgNchi
        ChkQu.Checked = flgQu
        ChkShiji.Checked = flgQa
        If QaType = 1 Then RBtnHeiban.Checked = True Else RBtnKokko.Checked = True
        With CustomDataGridView1
            'メモリをデータグリッドへ移す
            .Rows.Clear()
            For n = 0 To N1 - 1
                .Rows.Add()

                .Rows(n).Cells(0).Value = Swdata(0, n)
                .Rows(n).Cells(1).Value = Swdata(1, n)
                .Rows(n).Cells(2).Value = Swdata(2, n)
                If Swkiji(0, n) = "4" Then .Rows(n).Cells(3).Value = "" Else .Rows(n).Cells(3).Value = Swkiji(0, n)
                .Rows(n).Cells(4).Value = Swkiji(1, n)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Both handlers mark the data as changed for the save prompt on close.
    ''' </summary>
    Private Sub CustomDataGridView1_TextChanged(sender As Object, e As EventArgs) Handles CustomDataGridView1.TextChanged
        HenkouFlg = 1
    End Sub

    Private Sub CustomDataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles CustomDataGridView1.CellValueChanged
        HenkouFlg = 1
    End Sub
    Private Sub CustomDataGridView1_Leave(sender As System.Object, e As System.EventArgs) Handles CustomDataGridView1.Leave
        With CustomDataGridView1
            ' Clicking a row button moves focus out of the grid, so the row is recorded here and
            ' the button handlers use it.
            Grid1NowRow = .CurrentCell.RowIndex
        End With
    End Sub

    Private Sub CustomDataGridView1_Enter(sender As Object, e As EventArgs) Handles CustomDataGridView1.Enter
        BtnIns.Enabled = True
        BtnDel.Enabled = True
        BtnCombUp.Enabled = True
        BtnCombLo.Enabled = True
    End Sub
    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click
        With CustomDataGridView1
            ' At least one row always remains, and the blank new-entry row is not removed.
            If .Rows.Count > 1 AndAlso Grid1NowRow < .Rows.Count - 1 Then .Rows.RemoveAt(Grid1NowRow)
        End With
        CustomDataGridView1.Focus()
    End Sub
    Private Sub BtnIns_Click(sender As Object, e As EventArgs) Handles BtnIns.Click
        With CustomDataGridView1
            ' Insertion stops once the grid has more than 500 rows.
            If .Rows.Count > 500 Then Exit Sub
            ' A blank row is inserted at the recorded position, pushing the current row down.
            .Rows.Insert(Grid1NowRow, 1)
        End With
        CustomDataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Merges the current row into the row above it. Depth, R and code come from the current row,
    ''' and Nsw is summed: 25 above and 50 current give 75. The upper remark is put before the
    ''' current one with a space between them. The upper row is then removed.
    ''' </summary>
    Private Sub BtnCombUp_Click(sender As Object, e As EventArgs) Handles BtnCombUp.Click

        Dim i, j As Integer
        ' Row 0 has no row above to merge with.
        If Grid1NowRow = 0 Then Exit Sub
        With CustomDataGridView1
            ' i = 0 reads the upper row and i = 1 the current row. Empty numeric cells count as 0.
            For i = 0 To 1
                For j = 0 To 2
                    If .Rows(Grid1NowRow - 1 + i).Cells(j).Value Is Nothing Then
                        tpData(j, i) = 0
                    Else
                        If .Rows(Grid1NowRow - 1 + i).Cells(j).Value.ToString = "" Then
                            tpData(j, i) = 0
                        Else
                            tpData(j, i) = .Rows(Grid1NowRow - 1 + i).Cells(j).Value
                        End If
                    End If
                Next
                If .Rows(Grid1NowRow - 1 + i).Cells(3).Value Is Nothing Then
                    tpKiji(0, i) = ""
                Else
                    tpKiji(0, i) = .Rows(Grid1NowRow - 1 + i).Cells(3).Value
                End If
                If .Rows(Grid1NowRow - 1 + i).Cells(4).Value Is Nothing Then
                    tpKiji(1, i) = ""
                Else
                    tpKiji(1, i) = .Rows(Grid1NowRow - 1 + i).Cells(4).Value
                End If
            Next i
            .Rows(Grid1NowRow).Cells(0).Value = tpData(0, 1)
            .Rows(Grid1NowRow).Cells(1).Value = tpData(1, 0) + tpData(1, 1)
            .Rows(Grid1NowRow).Cells(2).Value = tpData(2, 1)
            .Rows(Grid1NowRow).Cells(3).Value = tpKiji(0, 1)
            If tpKiji(1, 0) = "" Then
                .Rows(Grid1NowRow).Cells(4).Value = tpKiji(1, 1)
            Else
                .Rows(Grid1NowRow).Cells(4).Value = tpKiji(1, 0) & " " & tpKiji(1, 1)
            End If
            ' After removal, the merged row sits at Grid1NowRow - 1.
            .Rows.RemoveAt(Grid1NowRow - 1)
        End With
        BtnCombRet.Enabled = True
        CustomDataGridView1.Focus()

    End Sub

End Class
