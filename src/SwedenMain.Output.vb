' Produces the test result sheet and a text export of the same results. CmdDataSheet refreshes the
' data through DataSetToMem, works out the page count and per-page row limits in LpNO and TLpNO
' from depth DPT and row count N1, and then either prints directly or shows a preview. SaveText
' runs the same refresh with TxtWriteFlg raised, then writes a space-separated or CSV file chosen
' by the file extension. RoundToText formats values using the shared RoundMeth and IntKeta
' settings. LblUser_Click lets the owner label be edited through a separate dialog.
Partial Public Class SwedenMain

    ''' <summary>
    ''' Layout constants are set on every call. The data and page tables are rebuilt only when
    ''' flgSeqPri is 0, so sequential printing reuses the tables left by an earlier run.
    ''' </summary>
    Sub CmdDataSheet()
        Siyouban = 0   ' 試験成果シートに試験機番号を入れない。0=なし 1=入れる
        GyoH = 4.66    ' 印刷時の１行の行高さ(mm)
        PGyosu = 45    ' 1ページの行数

        ' 「試験機番号を印刷する」チェック値
        If SiyoubanFlg = 1 Then Siyouban = 1 Else Siyouban = 0
        ' 「成果シートを印刷する」チェック値
        If flgSeqPri = 0 Then

            ' Must run before the page count, because DPT, N1 and Swdata are read right after it.
            DataSetToMem()

            ' ページ数
            If DPT > 10.5 Then
                ' One page per 10 m of depth, e.g. DPT = 25 gives Int(2.5)+1 = 3 pages; depths up
                ' to 10.5 m stay on one page unless the rows overflow.
                MaxPage = Int(DPT / 10) + 1
            ElseIf N1 > 45 Then
                ' Shallow tests still spill over by row count, 44 new rows a page as the table
                ' steps, e.g. N1 = 90 gives Int(88/44)+1 = 3 pages.
                MaxPage = Int((N1 - 2) / 44) + 1
            Else
                MaxPage = 1
            End If

            ' LpNO の末尾の設定
            If MaxPage > 1 Then
                ' The band after the last full 10 m block ends at the last row.
                LpNO(Int(DPT / 10) + 1) = N1 - 1

                ' Walking rows downward, lower indices overwrite higher ones, so each LpNO(k) ends
                ' holding the first row whose depth is at least 10k m; a depth of exactly 10.0
                ' falls in band 1.
                For I1 As Integer = N1 - 2 To 0 Step -1
                    LpNO(Int(Swdata(2, I1) / 10)) = I1
                Next I1

                For I As Integer = 1 To MaxPage
                    ' Row cap per page is cumulative, e.g. page 2 stops at row 88; LpNO is clamped
                    ' so it never passes the last row.
                    TLpNO(I) = 44 * I
                    If LpNO(I) > N1 - 1 Then LpNO(I) = N1 - 1
                Next I
            Else
                ' A single page takes every row, from first to last.
                LpNO(1) = N1 - 1
                TLpNO(1) = N1 - 1
            End If
        End If

        ' Reset before every print or preview run.
        flgCont = 0
        pageCount = 1   'ページ数の初期値
        ' Printing goes straight to the printer only for sequential printing with preview off.
        ' Every other case previews. The printer dialog and the preview may leave their own
        ' controller in the document, so each run starts from the standard one.
        PrintDataSheet1.PrintController = New System.Drawing.Printing.StandardPrintController
        If flgSeqPri = 1 And SPflgPreview = 0 Then
            'プリンタを起動し印刷を開始
            PrintDataSheet1.Print()
        Else
            ' プレビュー画面を表示
            PrintPreviewDialog1.Height = Screen.PrimaryScreen.Bounds.Height * 0.9
            ' Width is 70/99 of height, near the 1:√2 proportion of a portrait sheet.
            PrintPreviewDialog1.Width = PrintPreviewDialog1.Height * 0.7070707070707071
            PrintPreviewDialog1.StartPosition = FormStartPosition.CenterScreen
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub  ' Sub CmdDataSheet() 試験成果表示


    Private Sub PrinterSetup()
        'プリンタ　ダイアログを表示
        Dim ret As DialogResult = PrintDialog1.ShowDialog()
        ' Only OK proceeds; CStr of the enum stores its numeric text in ans.
        If ret = DialogResult.OK Then
            ans = CStr(ret)
            CmdDataSheet()  '試験成果を表示する
        End If

    End Sub


    Private Sub MSCalcText_Click(sender As Object, e As EventArgs) Handles MSCalcText.Click
        '----------------テキスト出力----
        If N1 < 2 Then Exit Sub     ' 計算前は中止

        ' Cleared first so a later cancel is the only way CancelFlg becomes 1.
        CancelFlg = 0   ' 次の動作を実効ありとする

        Dim ret As DialogResult
        With SaveTextDialog
            ' The point number is offered as the default name, and the TXT filter is selected.
            .FileName = Bangou

            .Filter = "スペース区切りテキスト(*.TXT)|*.TXT|カンマ区切りテキスト(*.CSV)|*.CSV|すべてのファイル (*.*)|*.*"
            .FilterIndex = 1

            ret = .ShowDialog()

            If ret = DialogResult.OK Then
                TxtFname = .FileName
                ' An empty name writes nothing, and no message is shown.
                If Not TxtFname = "" Then SaveText()
            Else
                CancelFlg = 1 'キャンセルボタンを押した
            End If
        End With
    End Sub


    Private Sub SaveText()

        ' 指定されている地点データを読み込み、試験成果データをテキストに書き込む。
        Dim tbuf(10) As String
        Dim fext() As String
        Dim EnKey As String
        Dim i As Integer
        Dim fn As Integer

        ' 試験成果表示用の全てのデータ更新
        TxtWriteFlg = 1
        ' The flag is raised only for the duration of this refresh.
        DataSetToMem()
        TxtWriteFlg = 0

        ' 拡張子で出力形式を決める
        fext = Split(TxtFname, ".")
        ' First three letters of the last dot-separated part, uppercased: "a.csv" gives "CSV"; a
        ' name with no dot uses its own first letters, e.g. "report" gives "REP" and exits.
        EnKey = StrConv(Mid(fext(UBound(fext)), 1, 3), vbUpperCase)
        ' Any other extension has no format, so no file is made.
        If EnKey <> "TXT" And EnKey <> "CSV" Then Exit Sub
        ' Output mode replaces any existing file of that name.
        fn = FreeFile()
        FileOpen(fn, TxtFname, OpenMode.Output)

        Select Case EnKey
            Case "TXT"
                PrintLine(fn, "調査件名 " & Kenmei)
                PrintLine(fn, "試験年月日 " & Gappi)
                PrintLine(fn, "地点番号 " & Bangou)
                PrintLine(fn, "試験者 " & SikenP)
                PrintLine(fn, "載荷装置の種類 " & Saika)
                PrintLine(fn, "回転装置の種類 " & Kaiten)
                PrintLine(fn, "天候 " & Tenko)

                ' 貫入試験データ欄作成
                PrintLine(fn, "荷重 半回転数 貫入深さ 貫入量 1m当たりの半回転数 記事 土質 換算Ｎ値 換算ｑu 換算ｑa")
                PrintLine(fn, "Ｗsw Ｎa Ｄ Ｌ Ｎsw")
                PrintLine(fn, "N 　 m cm 　 　 　 　 kN/m2 kN/m2")

                For i = 0 To N1 - 1

                    tbuf(0) = Swdata(0, i).ToString("0")   'Wsw
                    tbuf(1) = Swdata(1, i).ToString("0.0") 'Na
                    tbuf(2) = Swdata(2, i).ToString("0.00")
                    tbuf(3) = Swdata(3, i).ToString("0")

                    ' Zero penetration has no per-metre count, so FunoTxt stands in for Nsw, N and
                    ' qu.
                    If Swdata(3, i) = 0 Then
                        tbuf(4) = FunoTxt
                    Else
                        ' RoundMeth 1 truncates Nsw to a whole number; otherwise the "0" format
                        ' rounds it.
                        If RoundMeth = 1 Then
                            tbuf(4) = Int(Swdata(4, i)).ToString("0")
                        Else
                            tbuf(4) = Swdata(4, i).ToString("0")
                        End If
                    End If
                    tbuf(5) = Swkiji(1, i)  '記事
                    ' 土質
                    tbuf(6) = Soil(Swkiji(0, i))

                    ' 換算N値、換算qu
                    If Swdata(3, i) = 0 Then
                        tbuf(7) = FunoTxt
                        tbuf(8) = FunoTxt
                    Else
                        tbuf(7) = RoundToText(Swdata(5, i))
                        tbuf(8) = RoundToText(Swdata(6, i))
                    End If

                    ' 換算qa
                    If i = 0 Then
                        If DPT < SankoDp(QaType) Then

                            If flgJici(i) = "*" Then
                                tpflgJici = ")*"
                            Else
                                tpflgJici = ")"
                            End If

                            tbuf(9) = "(" & RoundToText(CDec(Swdata(7, i))) & tpflgJici
                        Else
                            tbuf(9) = RoundToText(CDec(Swdata(7, i))) & flgJici(i)
                        End If
                    Else

                        If (DPT - Swdata(2, i - 1)) < SankoDp(QaType) Then
                            If flgJici(i) = "*" Then
                                tpflgJici = ")*"
                            Else
                                tpflgJici = ")"
                            End If
                            tbuf(9) = "(" & RoundToText(CDec(Swdata(7, i))) & tpflgJici
                        Else

                            tbuf(9) = RoundToText(CDec(Swdata(7, i))) & flgJici(i)
                        End If
                    End If

                    ' Fields are joined by single spaces with no quoting.
                    PrintLine(fn, tbuf(0) & " " & tbuf(1) & " " & tbuf(2) & " " & tbuf(3) & " " & tbuf(4) & " " & tbuf(5) & " " & tbuf(6) & " " & tbuf(7) & " " & tbuf(8) & " " & tbuf(9))

                Next i
                ' Remarks form the last line.
                PrintLine(fn, Tokki)

            Case "CSV"

                ' WriteLine quotes strings and separates items with commas; each header line is a
                ' label and its value.
                WriteLine(fn, "調査件名 ", Kenmei)
                WriteLine(fn, "試験年月日 ", Gappi)
                WriteLine(fn, "地点番号 ", Bangou)
                WriteLine(fn, "試験者 ", SikenP)
                WriteLine(fn, "載荷装置の種類 ", Saika)
                WriteLine(fn, "回転装置の種類 ", Kaiten)
                WriteLine(fn, "天候 ", Tenko)
                WriteLine(fn, "荷重", "半回転数", "貫入深さ", "貫入量", "1m当たりの半回転数", "記事", "土質", "換算Ｎ値", "換算ｑu", "換算ｑa")
                WriteLine(fn, "Ｗsw", "Ｎa", "Ｄ", "Ｌ", "Ｎsw")
                WriteLine(fn, "N", "", "m", "cm", "", "", "", "", "kN/m2", "kN/m2")
                For i = 0 To N1 - 1
                    ' Numbers go out unformatted except qa, which is rounded to three decimals
                    ' through text and then converted back with CSng.
                    WriteLine(fn, Swdata(0, i), Swdata(1, i), Swdata(2, i), Swdata(3, i), Swdata(4, i), Swkiji(1, i), Soil(Swkiji(0, i)), Swdata(5, i), Swdata(6, i), CSng(Swdata(7, i).ToString("0.000")))
                Next i

                WriteLine(fn, Tokki)

        End Select

        FileClose(fn)

        MessageBox.Show(TxtFname & " を作成しました。" & vbCrLf & vbCrLf & "          　", "テキストファイル出力")

    End Sub   '  SaveText()


    Private Sub LblUser_Click(sender As Object, e As EventArgs) Handles LblUser.Click
        ' Editing is allowed only when the owner equals that fixed string. ChangeFlg 1 means the
        ' dialog was accepted, and it is reset after the copy.
        If ProgOwner = "Example Tool Works" Then
            ChangeTxt = ProgOwner '共通変数にコピー
            FrmTxtChange.ShowDialog()
            If ChangeFlg = 1 Then
                ProgOwner = ChangeTxt '共通変数の変更を普通変数へコピー (OK で有効)
                LblUser.Text = ProgOwner
                UserNum = ProgOwner
                ChangeFlg = 0
            End If
        End If
    End Sub   'LblUser_Click


    ''' <summary>
    ''' Returns the count of integer digits minus one, e.g. 250 gives Int(2.39) = 2; values below 1,
    ''' including zero and negatives, give 0, which avoids Log10 there.
    ''' </summary>
    Private Function FmtClc(Swv As Double) As Integer
        If Swv < 1 Then
            FmtClc = 0
        Else
            FmtClc = Int(Math.Log10(Swv))
        End If
    End Function  ' Function FmtClc

    ''' <summary>
    ''' RoundMeth 1 scales by ex10(IntKeta), drops the fraction with Fix (toward zero, also for
    ''' negatives) and scales back; otherwise the FMT00 format string does the rounding.
    ''' </summary>
    Private Function RoundToText(Swv As Decimal) As String
        '========== 指定した桁数の文字列へ変換
        If RoundMeth = 1 Then
            ' 指定桁より下を切り捨て
            RoundToText = (Fix(Swv * ex10(IntKeta)) / ex10(IntKeta)).ToString(FMT00(IntKeta))
        Else
            ' 四捨五入
            RoundToText = Swv.ToString(FMT00(IntKeta))
        End If

    End Function  ' RoundToText(Swv as decimal)
End Class
