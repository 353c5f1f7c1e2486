' Draws the printed data sheet for one sounding record, one page per call: a header block, a table
' of measured values per row, optional columns of converted values, a depth graph with a step
' curve and a soil strip. Each call reads shared state (Swdata, Swkiji, DDtxt, the 1-based
' pageCount and the row maps LpNO and TLpNO), draws one page, then advances pageCount and sets
' HasMorePages. In sequence printing, the first page of each file loads PrtFiles(SPi),
' recalculates and rebuilds the paging maps. The last page of each file moves SPi on, so the next
' file continues in the same print job. Layout positions are millimetres held in cx and cy and
' multiplied by DymX and DymY into printer units.
Imports System.IO

Partial Public Class SwedenMain

    ''' <summary>
    ''' One PrintPage event draws one page. pageCount picks the depth band through LpNO(pageCount -
    ''' 1) and LpNO(pageCount), and the table rows through TLpNO(pageCount - 1) and
    ''' TLpNO(pageCount). Both maps must hold entries for those two indices when the event fires.
    ''' The sequence-print block at the top fills them itself; otherwise they are used as they
    ''' stand.
    ''' </summary>
    Public Sub PrintDataSheet1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDataSheet1.PrintPage

        Dim FontScl As Single
        Dim i As Integer
        Dim j As Integer
        Dim DymX, DymY, DymHmX, DymHmY As Single
        Dim LinSpace As Single
        Dim DotPi As Single
        Dim Tntxt, Tntxt2 As String
        Dim OutType As Short
        ' Scale label values for the graph heading; only indices 0 to 6 and 11 to 14 are read
        ' below.
        Dim Dp(20) As Integer
        ' Text slots for one row: 0 to 5 are the measured table columns and soil name, and 6 to 9
        ' the converted-value sub-columns. The sub-column slots are filled left to right, and
        ' unused trailing slots are set to "".
        Dim qtext(10) As String
        Dim TbW1, TbW2 As Single
        Dim pgX1, pgX2, pgX3, pgY2, pgX3A, pgY2A, pgCm, gdcm, fw As Single
        Dim BackColSum As Integer
        ' DDtxt column numbers of the headings for each converted-value sub-column. The value 14
        ' ends the list, so a layout with fewer than four sub-columns stores 14 after its last
        ' heading.
        Dim Texth(5) As Integer
        ' Extra right gap in mm for converted values, chosen by IntKeta when they are drawn: 1.5,
        ' 0.5 and 0 for IntKeta 0, 1 and 2.
        Dim GapX(3) As Single
        Dim Qatext As String

        ' Trailing spaces are counted when measuring, so right-aligned text such as the ditto mark
        ' "〃 " ends one space width short of the column edge instead of the space being ignored.
        Dim sf As New StringFormat()
        sf.FormatFlags = StringFormatFlags.MeasureTrailingSpaces

        ' Runs only for the first page of a file during sequence printing. Outside sequence
        ' printing this block is skipped, and MaxPage, LpNO and TLpNO keep the values they already
        ' hold.
        If pageCount = 1 And flgSeqPri = 1 Then
            'シーケンス印刷で2ファイル目以降のページカウント１の場合
            'ファイル読込
            OFName = PrtFiles(SPi)
            ' When the file does not exist, nothing is read, and the record already in memory is
            ' paged and drawn again.
            If File.Exists(OFName) Then
                'ファイル名を表示
                FrmSeqPrint.TxbInfo.Text = "　印刷中　No." & (SPi + 1).ToString & "： " & OFName
                ReadFile(OFName)

                ' The sequence-print choices (the SP-prefixed values) are copied after ReadFile
                ' and before SWDcalc. That way every file in the run is calculated and printed
                ' with the same output options.
                If flgUnity = 1 Then
                    flgNchi = SPflgNchi
                    flgQu = SPflgQu
                    flgQa = SPflgQa
                    QaType = SPQaType
                    IntKeta = SPIntKeta
                    RoundMeth = SPRoundMeth
                    HyojiCalc = SPHyojiCalc
                End If

                '換算ＮＤに変換を行う
                SWDcalc()
            End If
            '最大ページ数を計算
            If DPT > 10.5 Then
                ' The graph body is 210 mm tall at 20 mm per depth unit, so one page holds 10.5
                ' units, and deeper records get one page per 10 units. Example: DPT = 25.3 gives
                ' Int(2.53) + 1 = 3 pages.
                MaxPage = Int(DPT / 10) + 1
            Else
                ' Shallow soundings are paged by row count instead, 44 new rows a page as the table
                ' steps. Example: N1 = 90 gives Int(88 / 44) + 1 = 3 pages.
                If N1 > 45 Then
                    MaxPage = Int((N1 - 2) / 44) + 1
                Else
                    MaxPage = 1
                End If
            End If

            If MaxPage > 1 Then
                ' The slot after the last band points at the final row, so the last page's loops
                ' have an end row.
                LpNO(Int(DPT / 10) + 1) = N1 - 1 'データなしの最後
                ' Walking down from the end means the smallest index wins in each slot, so LpNO(k)
                ' ends as the first row whose depth lies in [10k, 10k + 10). Example: rows 38, 39
                ' and 40 at depths 9.75, 10.00 and 10.25 set LpNO(1) = 39.
                For i = N1 - 2 To 0 Step -1
                    LpNO(Int(Swdata(2, i) / 10)) = i
                Next
                ' TLpNO(i) = 44 × i splits the table into 44-row steps independent of depth. Any
                ' LpNO entry past the last row is pulled back to N1 - 1.
                For i = 1 To MaxPage
                    TLpNO(i) = 44 * i
                    If LpNO(i) > N1 - 1 Then LpNO(i) = N1 - 1
                Next
            Else
                ' With a single page, both maps end at the last row.
                LpNO(1) = N1 - 1
                TLpNO(1) = N1 - 1
            End If
            flgCont = 0
        End If

        Dim g As Graphics = e.Graphics

        '図面スケールの設定
        '－－－－－－－－－（測定値、換算値のみの用紙）－－－－－－－－－－
        VwfnScl = 1 / 0.254 '倍率（固定値）
        ' 1/0.254 ≈ 3.937 converts millimetres to the hundredths of an inch that a print Graphics
        ' uses by default. Example: cx(6) = 178 mm becomes about 700.8 units, or 7.01 inches.
        DymX = 1 * VwfnScl '倍率（固定値）
        DymY = 1 * VwfnScl '倍率（固定値）

        'プリンタ補正
        ' 左上の丸の部分がマージンです。
        DymHmX = PrintDataSheet1.DefaultPageSettings.HardMarginX
        DymHmY = PrintDataSheet1.DefaultPageSettings.HardMarginY
        ' 印刷用紙の余白部分の分だけ移動します。
        If PrintDataSheet1.PrintController.IsPreview = False Then ' PrintControllerStandardPrintControllerより下に配置
            ' A printer's Graphics origin sits at the corner of the printable area. Subtracting
            ' the hard margin (also in hundredths of an inch) puts the drawing origin 18 mm right
            ' and 13 mm down from the paper edge. The preview's origin is the paper corner, so the
            ' offset is used unchanged there.
            g.TranslateTransform((18 * DymX) - DymHmX, (13 * DymY) - DymHmY)
        Else ' PrintPreviewControlの場合のみ
            g.TranslateTransform(18 * DymX, 13 * DymY)
        End If


        '表色の出力
        OutType = 0
        ' OutType is a bit set: 1 for flgNchi, 2 for flgQu and 4 for flgQa, giving 0 to 7. Each
        ' layout case below matches one combination; for example, 5 means flgNchi and flgQa.
        OutType = CShort((flgNchi * 1) + (flgQu * 2) + (flgQa * 4))

        '表１部分
        Jichin = 0
        '罫線

        cx(0) = 0   '0
        cy(0) = 0   '0

        ' cx(1) to cx(6) are header column edges in mm, and cx(7) to cx(11) the cell edges of the
        ' third header row. Every edge is an offset from cx(0), and every cy row an offset from
        ' cy(0).
        cx(1) = cx(0) + 18  '18
        cx(2) = cx(0) + 33  '33
        cx(3) = cx(0) + 106  '106
        cx(4) = cx(0) + 129  '129
        cx(5) = cx(0) + 145  '145
        cx(6) = cx(0) + 178

        cx(7) = cx(0) + 30
        cx(8) = cx(0) + 58
        cx(9) = cx(0) + 88
        cx(10) = cx(0) + 116
        cx(11) = cx(0) + 147

        ' cy(4) to cy(5) is the 9.34 mm heading band and cy(5) to cy(6) the 210 mm table and graph
        ' body. cy(6) to cy(7) is the notes band, and the footer text sits below cy(7).
        cy(1) = cy(0) + 10
        cy(2) = cy(0) + 20
        cy(3) = cy(0) + 30
        cy(4) = cy(0) + 34.66
        cy(5) = cy(0) + 44
        cy(6) = cy(0) + 254
        cy(7) = cy(0) + 269

        ' Any converted-value output widens the value cells of the first two header rows by moving
        ' cx(3) and cx(4) 16 mm right.
        If OutType > 0 Then
            cx(3) = cx(0) + 122
            cx(4) = cx(0) + 145
        End If

        'Ｎ値の目盛り
        Dp(0) = 0
        ' Dp(0) to Dp(3) label the quarters of the first graph section (0 to 1000), and Dp(4) to
        ' Dp(6) the second section (0 to 100). Dp(11) to Dp(14) are points on the log section,
        ' which runs from 100 to 800.
        Dp(1) = 250
        Dp(2) = 500
        Dp(3) = 750
        Dp(4) = 0
        Dp(5) = 50
        Dp(6) = 100
        Dp(11) = 200
        Dp(12) = 300
        Dp(13) = 400
        Dp(14) = 600


        'テキストのセット
        PrintTxtSet()

        Dim fnt7 As Font = New Font("ＭＳ ゴシック", 7)
        Dim fnt8 As Font = New Font("ＭＳ ゴシック", 8)
        Dim fnt9 As Font = New Font("ＭＳ ゴシック", 9)
        Dim fnt5 As Font = New Font("ＭＳ Ｐ明朝", 5)
        Dim fnt7P As Font = New Font("ＭＳ Ｐ明朝", 7)
        Dim fnt7Pi As Font = New Font("ＭＳ Ｐ明朝", 7, FontStyle.Italic)
        Dim fnt9N As Font = New Font("ＭＳ 明朝", 9)
        Dim fnt10N As Font = New Font("ＭＳ 明朝", 10.5)
        Dim fnt12P As Font = New Font("ＭＳ Ｐ明朝", 12)
        Dim fnt14 As Font = New Font("ＭＳ 明朝", 14)
        ' fntN is the scratch font for every auto-fit loop. Creating it here means each loop's
        ' first Dispose has an object, and each loop leaves a live font that the next loop
        ' disposes.
        Dim fntN As Font = New Font("ＭＳ ゴシック", 10.5)

        '[ペン作成]
        PLWid2(1) = 0.1 : PLWid2(2) = 0.15 : PLWid2(3) = 0.25 : PLWid2(4) = 0.35 : PLWid2(5) = 0.5
        GCol(1) = 9
        GCol(2) = 12
        GCol(3) = 12

        '罫線用
        Dim pn1t As Pen = New Pen(Color.Black, PLWid2(1) * DymX)
        ' Pen widths are PLWid2 millimetres scaled by DymX, so 0.35 mm becomes about 1.38 printer
        ' units.
        Dim pn2t As Pen = New Pen(Color.Black, PLWid2(2) * DymX)
        Dim pn3t As Pen = New Pen(Color.Black, PLWid2(3) * DymX)
        Dim pn4t As Pen = New Pen(Color.Black, PLWid2(4) * DymX)
        Dim pn1tG As Pen = New Pen(Color.Black, 0.1 * DymX)
        Dim pn2tG As Pen = New Pen(Color.Black, 0.2 * DymX)
        Dim pn1tRp As Pen = New Pen(Color.Red, 0.1 * DymX)
        Dim pn4 As Pen = New Pen(Color.Black, PLWid2(4) * DymX)


        ' Dash lengths are multiples of the pen width: 6 widths on and 4 off, about 0.6 mm and 0.4
        ' mm for the 0.1 mm pen.
        pn1t.DashPattern = {6.0F, 4.0F}
        pn1tG.Color = Color.FromArgb(128, 128, 128)
        pn2tG.Color = Color.FromArgb(128, 128, 128)

        ' These pens take colour rows 4 and 5 of ClmRGB, the same rows as WswBackBrush and
        ' NswBackBrush below, so the coloured grid matches the background fill.
        Dim pn1tWsw As Pen = New Pen(Color.FromArgb(ClmRGB(4, 0), ClmRGB(4, 1), ClmRGB(4, 2)), 0.1 * DymX)
        Dim pn2tWsw As Pen = New Pen(Color.FromArgb(ClmRGB(4, 0), ClmRGB(4, 1), ClmRGB(4, 2)), 0.2 * DymX)
        Dim pn1tNsw As Pen = New Pen(Color.FromArgb(ClmRGB(5, 0), ClmRGB(5, 1), ClmRGB(5, 2)), 0.1 * DymX)
        Dim pn2tNsw As Pen = New Pen(Color.FromArgb(ClmRGB(5, 0), ClmRGB(5, 1), ClmRGB(5, 2)), 0.2 * DymX)

        ' Every vertical placement subtracts LinSpace times the measured text height from a
        ' midpoint, putting the text top 0.4 of a line above that midpoint.
        LinSpace = 0.4

        Ntxt = DDtxt(0, 1)
        ' Both title texts are centred in their cells (cx(0) to cx(2) and cx(2) to cx(5)) by
        ' subtracting half the measured width from the cell centre.
        g.DrawString(Ntxt, fnt12P, Brushes.Black, ((cx(0) + cx(2)) * DymX / 2) - (g.MeasureString(Ntxt, fnt12P).Width / 2), ((cy(0) + cy(1)) * DymY / 2) - (g.MeasureString(Ntxt, fnt12P).Height * LinSpace))
        Ntxt = DDtxt(0, 2)
        g.DrawString(Ntxt, fnt14, Brushes.Black, ((cx(2) + cx(5)) * DymX / 2) - (g.MeasureString(Ntxt, fnt14).Width / 2), ((cy(0) + cy(1)) * DymY / 2) - (g.MeasureString(Ntxt, fnt14).Height * LinSpace))

        Ntxt = DDtxt(1, 1)
        g.DrawString(Ntxt, fnt10N, Brushes.Black, (cx(0) * DymX), ((cy(1) + cy(2)) * DymY / 2) - (g.MeasureString(Ntxt, fnt10N).Height * LinSpace))

        Ntxt = DDtxt(1, 2)
        ' Steps the font down by 0.1 pt from 10.5 to 4 until the text fits. If nothing fits, the
        ' last font tried stays in use and the text may run past the cell. Each step disposes the
        ' previous fntN before replacing it, and the later fit loops work the same way.
        For FontScl = 10.5 To 4 Step -0.1
            fntN.Dispose()
            fntN = New Font("ＭＳ ゴシック", FontScl)
            ' The allowance cx(3) - cx(1) - 6 matches the draw position cx(1) + 5, leaving 1 mm
            ' before cx(3).
            If g.MeasureString(Ntxt, fntN).Width <= ((cx(3) - cx(1) - 6) * DymX) Then Exit For
        Next
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(1) + 5) * DymX), ((cy(1) + cy(2)) * DymY / 2) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))

        Ntxt = DDtxt(1, 3)
        ' Right-aligned by subtracting the measured width, so the text ends exactly at cx(4).
        g.DrawString(Ntxt, fnt10N, Brushes.Black, ((cx(4) * DymX) - g.MeasureString(Ntxt, fnt10N).Width), ((cy(1) + cy(2)) * DymY / 2) - (g.MeasureString(Ntxt, fnt10N).Height * LinSpace))

        Ntxt = DDtxt(1, 4)
        For FontScl = 10 To 4 Step -0.1
            fntN.Dispose()
            fntN = New Font("ＭＳ ゴシック", FontScl)
            If g.MeasureString(Ntxt, fntN).Width <= ((cx(6) - cx(4) - 5) * DymX) Then Exit For
        Next
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(4) + 5) * DymX), ((cy(1) + cy(2)) * DymY / 2) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))

        '鑑事項(2)
        Ntxt = DDtxt(2, 1)
        g.DrawString(Ntxt, fnt10N, Brushes.Black, (cx(0) * DymX), ((cy(2) + cy(3)) * DymY / 2) - (g.MeasureString(Ntxt, fnt10N).Height * LinSpace))
        Ntxt = DDtxt(2, 2)
        For FontScl = 12 To 4 Step -0.1
            fntN.Dispose()
            fntN = New Font("ＭＳ ゴシック", FontScl)
            If g.MeasureString(Ntxt, fntN).Width <= ((cx(3) - cx(7) - 10) * DymX) Then Exit For
        Next
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(7) + 5) * DymX), ((cy(2) + cy(3)) * DymY / 2) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))

        If MaxPage > 1 Then
            ' The "(page/total)" marker appears only on multi-page output. It is right-aligned 1
            ' mm inside cx(6) and set just above cy(3).
            Ntxt = "(" & pageCount.ToString("0") & "/" & MaxPage.ToString("0") & ")"

            g.DrawString(Ntxt, fnt9, Brushes.Black, ((cx(6) - 1) * DymX) - g.MeasureString(Ntxt, fnt9).Width, (cy(3) * DymY) - (g.MeasureString(Ntxt, fnt9).Height * 1.1))
        End If
        '－－－－－（換算ＮＤ横）－－－－－－－－－

        Ntxt = DDtxt(2, 3)
        g.DrawString(Ntxt, fnt10N, Brushes.Black, ((cx(4) * DymX) - g.MeasureString(Ntxt, fnt10N).Width), ((cy(2) + cy(3)) * DymY / 2) - (g.MeasureString(Ntxt, fnt10N).Height * LinSpace))

        Ntxt = DDtxt(2, 4)
        For FontScl = 10 To 4 Step -0.1
            fntN.Dispose()
            fntN = New Font("ＭＳ ゴシック", FontScl)
            If g.MeasureString(Ntxt, fntN).Width <= ((cx(6) - cx(4) - 5) * DymX) Then Exit For
        Next
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(4) + 5) * DymX), ((cy(2) + cy(3)) * DymY / 2) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))

        '鑑事項(3)
        Ntxt = DDtxt(3, 1)
        ' Third header row: labels are centred in cx(0)–cx(7), cx(8)–cx(9) and cx(10)–cx(11). Each
        ' label is followed by a value fitted into the next cell, with a 1 mm margin on each side.
        g.DrawString(Ntxt, fnt9N, Brushes.Black, ((cx(0) + cx(7)) * DymX / 2) - (g.MeasureString(Ntxt, fnt9N).Width / 2), ((cy(3) + cy(4)) * DymY / 2) - (g.MeasureString(Ntxt, fnt9N).Height * LinSpace))
        Ntxt = DDtxt(3, 2)
        For FontScl = 9 To 4 Step -0.1
            fntN.Dispose()
            fntN = New Font("ＭＳ ゴシック", FontScl)
            If g.MeasureString(Ntxt, fntN).Width <= ((cx(8) - cx(7) - 2) * DymX) Then Exit For
        Next
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(7) + 1) * DymX), ((cy(3) + cy(4)) * DymY / 2) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))
        Ntxt = DDtxt(3, 3)
        g.DrawString(Ntxt, fnt9N, Brushes.Black, ((cx(8) + cx(9)) * DymX / 2) - (g.MeasureString(Ntxt, fnt9N).Width / 2), ((cy(3) + cy(4)) * DymY / 2) - (g.MeasureString(Ntxt, fnt9N).Height * LinSpace))
        Ntxt = DDtxt(3, 4)
        For FontScl = 9 To 4 Step -0.1
            fntN.Dispose()
            fntN = New Font("ＭＳ ゴシック", FontScl)
            If g.MeasureString(Ntxt, fntN).Width <= ((cx(10) - cx(9) - 2) * DymX) Then Exit For
        Next
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(9) + 1) * DymX), ((cy(3) + cy(4)) * DymY / 2) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))
        Ntxt = DDtxt(3, 5)
        g.DrawString(Ntxt, fnt9N, Brushes.Black, ((cx(10) + cx(11)) * DymX / 2) - (g.MeasureString(Ntxt, fnt9N).Width / 2), ((cy(3) + cy(4)) * DymY / 2) - (g.MeasureString(Ntxt, fnt9N).Height * LinSpace))
        Ntxt = DDtxt(3, 6)
        For FontScl = 9 To 4 Step -0.1
            fntN.Dispose()
            fntN = New Font("ＭＳ ゴシック", FontScl)
            If g.MeasureString(Ntxt, fntN).Width <= ((cx(6) - cx(11) - 2) * DymX) Then Exit For
        Next
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(11) + 1) * DymX), ((cy(3) + cy(4)) * DymY / 2) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))

        'ギャップ
        GapX(0) = 1.5 : GapX(1) = 0.5 : GapX(2) = 0
        ' Each case sets the table edges cx(21) to cx(26) and the graph columns cx(27) to cx(31).
        ' For OutType above 0 it also sets the sub-column edges cx(40) to cx(44), which run from
        ' cx(26) to cx(27) in every such case. Unused edges collapse onto cx(44), which lets the
        ' heading loop and the line loop stop at the first repeated edge. TbW1 and TbW2 are the
        ' right padding in mm for table numbers and converted values.
        Select Case OutType
            Case 0 '－－－－－－－－－－－－測定値－－－－－－－－－
                TbW1 = 2 : TbW2 = 1.5
                cx(21) = cx(0) + 12
                cx(22) = cx(21) + 13
                cx(23) = cx(22) + 15
                cx(24) = cx(23) + 13
                cx(25) = cx(24) + 13
                cx(26) = cx(25) + 22
                cx(27) = cx(0) + 88
                cx(28) = cx(27) + 13
                cx(29) = cx(28) + 20
                cx(30) = cx(29) + 20
                cx(31) = cx(30) + 37
            ' Two sub-columns in a 0.5 : 1 split. Example: cx(26) = 75 and cx(27) = 93 give cx(41)
            ' = 75 + 18 × 0.5 / 1.5 = 81.
            Case 1 '－－－－－－－－－－－－上位３層－－－－－－－－－
                TbW1 = 1.5 : TbW2 = 1
                cx(21) = cx(0) + 10
                cx(22) = cx(21) + 12
                cx(23) = cx(22) + 12
                cx(24) = cx(23) + 10
                cx(25) = cx(24) + 11
                cx(26) = cx(25) + 20
                cx(27) = cx(0) + 93
                cx(28) = cx(27) + 15
                cx(29) = cx(28) + 18
                cx(30) = cx(29) + 18
                cx(31) = cx(30) + 34
                'Qu Qa
                cx(40) = cx(26)
                cx(44) = cx(27)
                cx(41) = cx(40) + ((cx(44) - cx(40)) * 0.5 / 1.5)
                cx(42) = cx(44)
                cx(43) = cx(44)
                Texth(0) = 10 : Texth(1) = 11 : Texth(2) = 14 : Texth(3) = 14
            Case 2 '－－－－－－－－－－－－Ｑｕ－－－－－－－－－－－－－－
                TbW1 = 1.5 : TbW2 = 1.5
                cx(21) = cx(0) + 11
                cx(22) = cx(21) + 12
                cx(23) = cx(22) + 12
                cx(24) = cx(23) + 11
                cx(25) = cx(24) + 12
                cx(26) = cx(25) + 22
                cx(27) = cx(0) + 93
                cx(28) = cx(27) + 15
                cx(29) = cx(28) + 18
                cx(30) = cx(29) + 18
                cx(31) = cx(30) + 34
                'Qa
                cx(40) = cx(26)
                cx(44) = cx(27)
                cx(41) = cx(44)
                cx(42) = cx(44)
                cx(43) = cx(44)
                Texth(0) = 12 : Texth(1) = 14 : Texth(2) = 14 : Texth(3) = 14
            ' Three sub-columns in a 0.5 : 1 : 1 split. Example: cx(26) = 77 and cx(27) = 107 give
            ' cx(41) = 83 and cx(42) = 95.
            Case 3 '－－－－－－－－－－－－上位２層+Qu－－－－－－－－－
                TbW1 = 1.5 : TbW2 = 1
                cx(21) = cx(0) + 11
                cx(22) = cx(21) + 12
                cx(23) = cx(22) + 12
                cx(24) = cx(23) + 11
                cx(25) = cx(24) + 11
                cx(26) = cx(25) + 20
                cx(27) = cx(0) + 107
                cx(28) = cx(27) + 15
                cx(29) = cx(28) + 14
                cx(30) = cx(29) + 14
                cx(31) = cx(30) + 28
                'Qu Qa
                cx(40) = cx(26)
                cx(44) = cx(27)
                cx(41) = cx(40) + ((cx(44) - cx(40)) * 0.5 / 2.5)
                cx(42) = cx(40) + ((cx(44) - cx(40)) * 1.5 / 2.5)
                cx(43) = cx(44)
                Texth(0) = 10 : Texth(1) = 11 : Texth(2) = 12 : Texth(3) = 14
            Case 4 '－－－－－－－－－－－－上位２層+Qa－－－－－－－－－
                TbW1 = 1.5 : TbW2 = 2
                cx(21) = cx(0) + 10
                cx(22) = cx(21) + 12
                cx(23) = cx(22) + 12
                cx(24) = cx(23) + 11
                cx(25) = cx(24) + 12
                cx(26) = cx(25) + 22
                cx(27) = cx(0) + 93
                cx(28) = cx(27) + 15
                cx(29) = cx(28) + 18
                cx(30) = cx(29) + 18
                cx(31) = cx(30) + 34
                'Qa
                cx(40) = cx(26)
                cx(44) = cx(27)
                cx(41) = cx(44)
                cx(42) = cx(44)
                cx(43) = cx(44)
                Texth(0) = 13 : Texth(1) = 14 : Texth(2) = 14 : Texth(3) = 14
                ' Jichin is the 1-based sub-column that holds the Swdata(7) value, after which the
                ' marker flgJici(i) may follow. It is reset to 0 before this Select, so cases
                ' without a Swdata(7) column add no marker.
                Jichin = 1
            Case 5 '－－－－－－－－－－－－上位２層+Qu+Qa－－－－－－－－－
                TbW1 = 1 : TbW2 = 1.5
                cx(21) = cx(0) + 10
                cx(22) = cx(21) + 11.5
                cx(23) = cx(22) + 12
                cx(24) = cx(23) + 10
                cx(25) = cx(24) + 11
                cx(26) = cx(25) + 20
                cx(27) = cx(0) + 107
                cx(28) = cx(27) + 15
                cx(29) = cx(28) + 14
                cx(30) = cx(29) + 14
                cx(31) = cx(30) + 28
                'Qu Qa
                cx(40) = cx(26)
                cx(44) = cx(27)
                cx(41) = cx(40) + ((cx(44) - cx(40)) * 0.5 / 2.5)
                cx(42) = cx(40) + ((cx(44) - cx(40)) * 1.5 / 2.5)
                cx(43) = cx(44)
                Texth(0) = 10 : Texth(1) = 11 : Texth(2) = 13 : Texth(3) = 14
                ' Swdata(7) sits in the third sub-column here, after the soil name and Swdata(5).
                Jichin = 3
            Case 6 '－－－－－－－－－－－－上位２層+Qu+Qa－－－－－－－－－
                TbW1 = 1 : TbW2 = 1.5
                cx(21) = cx(0) + 11
                cx(22) = cx(21) + 12
                cx(23) = cx(22) + 11
                cx(24) = cx(23) + 10
                cx(25) = cx(24) + 12
                cx(26) = cx(25) + 20
                cx(27) = cx(0) + 102
                cx(28) = cx(27) + 15
                cx(29) = cx(28) + 16
                cx(30) = cx(29) + 16
                cx(31) = cx(30) + 29
                cx(40) = cx(26)
                cx(44) = cx(27)
                ' Two equal halves, holding Swdata(6) and Swdata(7).
                cx(41) = cx(40) + ((cx(44) - cx(40)) / 2)
                cx(42) = cx(44)
                cx(43) = cx(44)
                Texth(0) = 12 : Texth(1) = 13 : Texth(2) = 14 : Texth(3) = 14
                Jichin = 2
            ' Four sub-columns in a 0.5 : 1 : 1 : 1 split. Example: cx(26) = 67 and cx(27) = 109
            ' give inner edges at 73, 85 and 97.
            Case 7 '－－－－－－－－－－－－上位２層+Qu+Qa－－－－－－－－－
                TbW1 = 1 : TbW2 = 1
                cx(21) = cx(0) + 10
                cx(22) = cx(21) + 11
                cx(23) = cx(22) + 11
                cx(24) = cx(23) + 8
                cx(25) = cx(24) + 10
                cx(26) = cx(25) + 17
                cx(27) = cx(0) + 109
                cx(28) = cx(27) + 15
                cx(29) = cx(28) + 14
                cx(30) = cx(29) + 14
                cx(31) = cx(30) + 26
                'Qu,Qa
                cx(40) = cx(26)
                cx(44) = cx(27)
                cx(41) = cx(40) + ((cx(44) - cx(40)) * 0.5 / 3.5)
                cx(42) = cx(40) + ((cx(44) - cx(40)) * 1.5 / 3.5)
                cx(43) = cx(40) + ((cx(44) - cx(40)) * 2.5 / 3.5)
                Texth(0) = 10 : Texth(1) = 11 : Texth(2) = 12 : Texth(3) = 13
                Jichin = 4
        End Select

        ' The heading band is split into quarters. With OutType 0, each heading and its italic
        ' symbol share the first quarter line and are centred as one unit. Otherwise they stack on
        ' the first and second quarter lines, and the third line holds DDtxt row 6.
        If OutType = 0 Then
            '鑑事項（測定値）
            Ntxt = DDtxt(4, 1)
            Tntxt = DDtxt(4, 1) & DDtxt(5, 1)   '使用ペンシル
            ' The left part starts at the cell centre minus half the combined width of both parts.
            ' The combined width is measured in the upright font, so the italic part's true width
            ' can differ slightly.
            g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(0) + cx(21)) * DymX / 2) - (g.MeasureString(Tntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
            Ntxt = DDtxt(5, 1)
            ' The italic part is right-aligned to the end of that combined span, so the pair reads
            ' as one line.
            g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((((cx(0) + cx(21)) * DymX / 2) + (g.MeasureString(Tntxt, fnt7P).Width / 2)) - g.MeasureString(Ntxt, fnt7Pi).Width), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
        Else
            '鑑事項（測定値）
            Ntxt = DDtxt(4, 1)
            g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(0) + cx(21)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
            Ntxt = DDtxt(5, 1)
            g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((cx(0) + cx(21)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7Pi).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
        End If
        Ntxt = DDtxt(6, 1)
        g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(0) + cx(21)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 3 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))

        Ntxt = DDtxt(4, 2)
        For FontScl = 7 To 4 Step -0.1
            fntN.Dispose()
            fntN = New Font("ＭＳ 明朝", FontScl)
            If g.MeasureString(Ntxt, fntN).Width <= ((cx(22) - cx(21)) * DymX) Then Exit For
        Next
        ' Fitted to the full cell width with no margin, then centred.
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(21) + cx(22)) * DymX / 2) - (g.MeasureString(Ntxt, fntN).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))
        Ntxt = DDtxt(5, 2)
        g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((cx(21) + cx(22)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7Pi).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 3 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))

        If OutType = 0 Then
            Ntxt = DDtxt(4, 3)
            Tntxt = DDtxt(4, 3) & DDtxt(5, 3)
            g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(22) + cx(23)) * DymX / 2) - (g.MeasureString(Tntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
            Ntxt = DDtxt(5, 3)
            g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((((cx(22) + cx(23)) * DymX / 2) + (g.MeasureString(Tntxt, fnt7P).Width / 2)) - g.MeasureString(Ntxt, fnt7Pi).Width), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
        Else
            Ntxt = DDtxt(4, 3)
            g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(22) + cx(23)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
            Ntxt = DDtxt(5, 3)
            g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((cx(22) + cx(23)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7Pi).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
        End If
        Ntxt = DDtxt(6, 3)
        g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(22) + cx(23)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 3 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))

        If OutType = 0 Then
            Ntxt = DDtxt(4, 4)
            Tntxt = DDtxt(4, 4) & DDtxt(5, 4)
            g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(23) + cx(24)) * DymX / 2) - (g.MeasureString(Tntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
            Ntxt = DDtxt(5, 4)
            g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((((cx(23) + cx(24)) * DymX / 2) + (g.MeasureString(Tntxt, fnt7P).Width / 2)) - g.MeasureString(Ntxt, fnt7Pi).Width), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
        Else
            Ntxt = DDtxt(4, 4)
            g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(23) + cx(24)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
            Ntxt = DDtxt(5, 4)
            g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((cx(23) + cx(24)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7Pi).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
        End If
        Ntxt = DDtxt(6, 4)
        g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(23) + cx(24)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 3 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))

        Ntxt = DDtxt(4, 5)
        For FontScl = 7 To 4 Step -0.1
            fntN.Dispose()
            fntN = New Font("ＭＳ 明朝", FontScl)
            If g.MeasureString(Ntxt, fntN).Width <= ((cx(25) - cx(24)) * DymX) Then Exit For
        Next
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(24) + cx(25)) * DymX / 2) - (g.MeasureString(Ntxt, fntN).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))
        Ntxt = DDtxt(5, 5)
        ' This text uses the font left by the fit loop just above, not a fixed font.
        g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(24) + cx(25)) * DymX / 2) - (g.MeasureString(Ntxt, fntN).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))
        Ntxt = DDtxt(6, 5)
        g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((cx(24) + cx(25)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7Pi).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 3 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))

        Ntxt = DDtxt(5, 6)
        g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(25) + cx(26)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))

        'Qu欄の鑑事項
        If OutType <> 0 Then
            ' Draws one heading column per sub-column, reading its DDtxt column number from Texth.
            ' The loop ends at the 14 sentinel, or after four columns for OutType 7.
            For i = 0 To 3
                If Texth(i) = 14 Then Exit For
                j = Texth(i)
                Ntxt = DDtxt(4, j)
                g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(40 + i) + cx(41 + i)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
                Ntxt = DDtxt(5, j)
                g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((cx(40 + i) + cx(41 + i)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7Pi).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace * 1.3))
                Ntxt = DDtxt(6, j)
                g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(40 + i) + cx(41 + i)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 3 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
                ' For headings 12 and 13, a 4 pt "2" is drawn just past the right end of the third
                ' line's text, placed as an exponent.
                If j = 12 Or j = 13 Then
                    fntN.Dispose()
                    fntN = New Font("ＭＳ 明朝", 4)
                    g.DrawString("2", fntN, Brushes.Black, (((cx(40 + i) + cx(41 + i)) - 1.5) * DymX / 2) + (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 3 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
                End If
            Next
        End If
        Ntxt = DDtxt(4, 7)
        g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(27) + cx(28)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
        Ntxt = DDtxt(6, 7)
        g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(27) + cx(28)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 3 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))

        ' With GraphSel 1 or 3, the graph has two heading cells, cx(28)–cx(29) and cx(29)–cx(31).
        ' Otherwise a single centred heading spans the whole graph.
        If GraphSel = 1 Or GraphSel = 3 Then
            If OutType = 0 Then
                Ntxt = DDtxt(4, 8)
                Tntxt = DDtxt(4, 8) & DDtxt(5, 8) & DDtxt(6, 8)
                Tntxt2 = DDtxt(5, 8) & DDtxt(6, 8)
                g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(28) + cx(29)) * DymX / 2) - (g.MeasureString(Tntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
                Ntxt = DDtxt(5, 8)
                g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((((cx(28) + cx(29)) * DymX / 2) + (g.MeasureString(Tntxt, fnt7P).Width / 2)) - g.MeasureString(Tntxt2, fnt7Pi).Width), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
                Ntxt = DDtxt(6, 8)
                g.DrawString(Ntxt, fnt7P, Brushes.Black, ((((cx(28) + cx(29)) * DymX / 2) + (g.MeasureString(Tntxt, fnt7P).Width / 2)) - g.MeasureString(Ntxt, fnt7Pi).Width), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))

            Else
                Ntxt = DDtxt(4, 8)
                g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(28) + cx(29)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
                Ntxt = DDtxt(5, 8)
                Tntxt = DDtxt(5, 8) & DDtxt(6, 8)
                g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((cx(28) + cx(29)) * DymX / 2) - (g.MeasureString(Tntxt, fnt7Pi).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
                Ntxt = DDtxt(6, 8)
                g.DrawString(Ntxt, fnt7P, Brushes.Black, ((((cx(28) + cx(29)) * DymX / 2) + (g.MeasureString(Tntxt, fnt7P).Width / 2)) - g.MeasureString(Ntxt, fnt7Pi).Width), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
            End If

            If OutType = 0 Then
                Ntxt = DDtxt(4, 9)
                Tntxt = DDtxt(4, 9) & DDtxt(5, 9)
                g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(29) + cx(31)) * DymX / 2) - (g.MeasureString(Tntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
                Ntxt = DDtxt(5, 9)
                g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((((cx(29) + cx(31)) * DymX / 2) + (g.MeasureString(Tntxt, fnt7P).Width / 2)) - g.MeasureString(Ntxt, fnt7Pi).Width), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
            Else
                Ntxt = DDtxt(4, 9)
                g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(29) + cx(31)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
                Ntxt = DDtxt(5, 9)
                If GraphSel = 3 And flgNchi = 1 Then
                    ' With GraphSel 3 and flgNchi set, the black heading ends at the cell centre
                    ' and a red label starts there. This matches the red scale numbers printed for
                    ' the converted values.
                    g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((cx(29) + cx(31)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7Pi).Width), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
                    fntN.Dispose()
                    fntN = New Font("ＭＳ 明朝", 6)
                    Ntxt = "  換算Ｎ値"
                    g.DrawString(Ntxt, fntN, Brushes.Red, ((cx(29) + cx(31)) * DymX / 2), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))
                Else
                    g.DrawString(Ntxt, fnt7Pi, Brushes.Black, ((cx(29) + cx(31)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7Pi).Width / 2), ((cy(4) + ((cy(5) - cy(4)) * 2 / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7Pi).Height * LinSpace))
                End If
            End If
        Else
            Ntxt = "換　算　Ｎ　値"
            g.DrawString(Ntxt, fnt7P, Brushes.Black, ((cx(28) + cx(31)) * DymX / 2) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(4) + ((cy(5) - cy(4)) / 4)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height * LinSpace))
        End If

        ' Scale numbers sit just above cy(5): four at the quarters of the first section, three at
        ' the ends and middle of the second, and four on the log section.
        If GraphSel = 1 Or GraphSel = 3 Then
            For i = 0 To 3
                '目盛のＮ値位置
                FontScl = (cx(28) + ((cx(29) - cx(28)) * i / 4))
                Ntxt = Dp(i).ToString("0")
                g.DrawString(Ntxt, fnt5, Brushes.Black, (FontScl * DymX) - (g.MeasureString(Ntxt, fnt5).Width / 2), ((cy(5)) * DymY) - (g.MeasureString(Ntxt, fnt5).Height))
            Next

            For i = 0 To 2
                '目盛のＮ値位置
                FontScl = (cx(29) + ((cx(30) - cx(29)) * i / 2))
                Ntxt = Dp(i + 4).ToString("0")
                g.DrawString(Ntxt, fnt5, Brushes.Black, (FontScl * DymX) - (g.MeasureString(Ntxt, fnt5).Width / 2), ((cy(5)) * DymY) - (g.MeasureString(Ntxt, fnt5).Height))
            Next
            For i = 11 To 14
                ' Log position between 100 and 800. Example: 200 gives (log 200 − log 100) / (log
                ' 800 − log 100) = log 2 / log 8 = 1/3 of the section, and 400 gives 2/3.
                FontScl = (cx(30) + ((cx(31) - cx(30)) * (Math.Log10(Dp(i)) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))))
                Ntxt = Dp(i).ToString("0")
                g.DrawString(Ntxt, fnt5, Brushes.Black, (FontScl * DymX) - (g.MeasureString(Ntxt, fnt5).Width / 2), ((cy(5)) * DymY) - (g.MeasureString(Ntxt, fnt5).Height))
            Next
            ' Red numbers, one tenth of the black ones, are set slightly higher at the same
            ' positions. Each position thus also reads as the converted value plotted there (50
            ' and 5, 200 and 20).
            If GraphSel = 3 And flgNchi = 1 Then
                For i = 0 To 2
                    '目盛のＮ値位置
                    FontScl = (cx(29) + ((cx(30) - cx(29)) * i / 2))
                    Ntxt = (Dp(i + 4) / 10).ToString("0")
                    g.DrawString(Ntxt, fnt5, Brushes.Red, (FontScl * DymX) - (g.MeasureString(Ntxt, fnt5).Width / 2), ((cy(5)) * DymY) - (g.MeasureString(Ntxt, fnt5).Height * 1.7))
                Next
                For i = 11 To 14
                    FontScl = (cx(30) + ((cx(31) - cx(30)) * (Math.Log10(Dp(i)) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))))
                    Ntxt = (Dp(i) / 10).ToString("0")
                    g.DrawString(Ntxt, fnt5, Brushes.Red, (FontScl * DymX) - (g.MeasureString(Ntxt, fnt5).Width / 2), ((cy(5)) * DymY) - (g.MeasureString(Ntxt, fnt5).Height * 1.7))
                Next
            End If
        Else
            ' GraphSel 2 uses a single linear scale from 0 to 60 across cx(28) to cx(31), labelled
            ' every 10.
            For i = 0 To 60 Step 10
                FontScl = (cx(28) + ((cx(31) - cx(28)) * i / 60))
                Ntxt = i.ToString("0")
                g.DrawString(Ntxt, fnt7P, Brushes.Black, (FontScl * DymX) - (g.MeasureString(Ntxt, fnt7P).Width / 2), ((cy(5)) * DymY) - (g.MeasureString(Ntxt, fnt7P).Height))
            Next
        End If

        Ntxt = "特記事項"
        g.DrawString(Ntxt, fnt9N, Brushes.Black, (cx(0) * DymX), (cy(6) + 1) * DymY)
        ' The footer line changes wording depending on whether any converted output is on.
        If OutType = 0 Then
            Ntxt = "　地盤工学会 7641 準拠"
        Else
            Ntxt = "　地盤工学会 7641 に一部追加"
        End If

        g.DrawString(Ntxt, fnt9N, Brushes.Black, (cx(0) * DymX), (cy(7) + 1) * DymY)

        Ntxt = UserNum
        ' UserNum is right-aligned 5 mm inside cx(6) on the footer line.
        g.DrawString(Ntxt, fnt9N, Brushes.Black, ((cx(6) - 5) * DymX) - g.MeasureString(Ntxt, fnt9N).Width, (cy(7) + 1) * DymY)

        '罫線の描画
        g.DrawLine(pn4t, (cx(0)) * DymX, (cy(0)) * DymY, (cx(6)) * DymX, (cy(0)) * DymY)
        ' Outer and band rules of the frame. The rules at cy(5) and cy(6) stop at cx(28) because
        ' the graph gets its own border.
        g.DrawLine(pn4t, (cx(0)) * DymX, (cy(1)) * DymY, (cx(6)) * DymX, (cy(1)) * DymY)
        g.DrawLine(pn4t, (cx(0)) * DymX, (cy(7)) * DymY, (cx(6)) * DymX, (cy(7)) * DymY)
        g.DrawLine(pn3t, (cx(0)) * DymX, (cy(3)) * DymY, (cx(6)) * DymX, (cy(3)) * DymY)
        g.DrawLine(pn3t, (cx(0)) * DymX, (cy(6)) * DymY, (cx(28)) * DymX, (cy(6)) * DymY)
        g.DrawLine(pn2t, (cx(0)) * DymX, (cy(4)) * DymY, (cx(6)) * DymX, (cy(4)) * DymY)
        g.DrawLine(pn2t, (cx(0)) * DymX, (cy(5)) * DymY, (cx(28)) * DymX, (cy(5)) * DymY)

        g.DrawLine(pn1t, (cx(1)) * DymX, (cy(2)) * DymY, (cx(3)) * DymX, (cy(2)) * DymY)
        g.DrawLine(pn1t, (cx(4)) * DymX, (cy(2)) * DymY, (cx(6)) * DymX, (cy(2)) * DymY)

        ' Dotted row separators, GyoH apart, below each of the first 44 rows. Row positions in the
        ' table loop use the same GyoH.
        For i = 1 To 44
            DotPi = cy(5) + (GyoH * i)
            g.DrawLine(pn1t, (cx(0)) * DymX, (DotPi) * DymY, (cx(26)) * DymX, (DotPi) * DymY)
        Next
        g.DrawLine(pn2t, (cx(2)) * DymX, (cy(0)) * DymY, (cx(2)) * DymX, (cy(1)) * DymY)
        g.DrawLine(pn2t, (cx(5)) * DymX, (cy(0)) * DymY, (cx(5)) * DymX, (cy(1)) * DymY)

        g.DrawLine(pn2t, (cx(7)) * DymX, (cy(3)) * DymY, (cx(7)) * DymX, (cy(4)) * DymY)
        g.DrawLine(pn2t, (cx(8)) * DymX, (cy(3)) * DymY, (cx(8)) * DymX, (cy(4)) * DymY)
        g.DrawLine(pn2t, (cx(9)) * DymX, (cy(3)) * DymY, (cx(9)) * DymX, (cy(4)) * DymY)
        g.DrawLine(pn2t, (cx(10)) * DymX, (cy(3)) * DymY, (cx(10)) * DymX, (cy(4)) * DymY)
        g.DrawLine(pn2t, (cx(11)) * DymX, (cy(3)) * DymY, (cx(11)) * DymX, (cy(4)) * DymY)
        ' Column edges cx(21) to cx(26) run the full height, from the heading band to the bottom
        ' of the body.
        For i = 21 To 26
            g.DrawLine(pn2t, (cx(i)) * DymX, (cy(4)) * DymY, (cx(i)) * DymX, (cy(6)) * DymY)
        Next

        If OutType > 0 Then
            For i = 41 To 44
                ' Stops at the first collapsed edge. Example with OutType 1: cx(41) and cx(42)
                ' differ from their predecessors and are drawn, and cx(43) equals cx(42), ending
                ' the loop.
                If cx(i) = cx(i - 1) Then Exit For
                g.DrawLine(pn2t, (cx(i)) * DymX, (cy(4)) * DymY, (cx(i)) * DymX, (cy(6)) * DymY)
            Next

            For i = 1 To 44
                DotPi = cy(5) + (GyoH * i)
                g.DrawLine(pn1t, (cx(40)) * DymX, (DotPi) * DymY, (cx(44)) * DymX, (DotPi) * DymY)
            Next
        End If
        ' Short 6 mm separators at the top of the heading band, between the graph heading cells.
        g.DrawLine(pn2t, (cx(28)) * DymX, (cy(4)) * DymY, (cx(28)) * DymX, (cy(4) + 6) * DymY)
        If GraphSel = 1 Or GraphSel = 3 Then g.DrawLine(pn2t, (cx(29)) * DymX, (cy(4)) * DymY, (cx(29)) * DymX, (cy(4) + 6) * DymY)

        'ブラシの作成
        Dim WswBackBrush As SolidBrush = New SolidBrush(Color.FromArgb(ClmRGB(4, 0), ClmRGB(4, 1), ClmRGB(4, 2)))
        ' Fill brushes for the graph background, taken from the same ClmRGB rows 4 and 5 as the
        ' coloured grid pens.
        Dim NswBackBrush As SolidBrush = New SolidBrush(Color.FromArgb(ClmRGB(5, 0), ClmRGB(5, 1), ClmRGB(5, 2)))
        '色付けの設定
        BackColSum = ClmRGB(4, 0) + ClmRGB(4, 1) + ClmRGB(4, 2) + ClmRGB(5, 0) + ClmRGB(5, 1) + ClmRGB(5, 2)
        If pageCount = 1 Then
            pgCm = 0
        Else
            pgCm = (Swdata(2, TLpNO(pageCount - 1)) - (10 * (pageCount - 1))) * 20
        End If
        ' Table rows run from TLpNO(pageCount − 1) to TLpNO(pageCount) inclusive. The row at a
        ' page boundary therefore prints at the bottom of one page and again at the top of the
        ' next. Example: page 2 shows rows 44 to 88.
        For i = TLpNO(pageCount - 1) To N1 - 1
            If i > TLpNO(pageCount) Then Exit For
            ' A value equal to the row above prints as a ditto mark. A page's first row always
            ' shows the number.
            If i > TLpNO(pageCount - 1) Then
                If Swdata(0, i) = Swdata(0, i - 1) Then
                    qtext(0) = "〃 "
                Else
                    qtext(0) = Swdata(0, i).ToString("0")
                End If
            Else
                qtext(0) = Swdata(0, i).ToString("0")
            End If

            ' Zero in column 1 leaves the cell blank rather than printing 0.0.
            If Swdata(1, i) = 0 Then
                qtext(1) = ""
            Else
                qtext(1) = Swdata(1, i).ToString("0.0")
            End If
            qtext(2) = Swdata(2, i).ToString("0.00")
            qtext(3) = Swdata(3, i).ToString("0")
            If Swdata(4, i) = 0 Then
                qtext(4) = ""
            Else
                ' A row whose column 3 is zero prints FunoTxt in place of a column 4 value.
                If Swdata(3, i) = 0 Then
                    qtext(4) = FunoTxt
                Else
                    '四捨五入の選択
                    If RoundMeth = 1 Then
                        ' RoundMeth 1 truncates. Any other value rounds through the format string,
                        ' which rounds halves away from zero. Example: 12.7 prints as 12 when
                        ' truncated and 13 otherwise.
                        qtext(4) = Int(Swdata(4, i)).ToString("0")
                    Else    '単純に四捨五入
                        qtext(4) = Swdata(4, i).ToString("0")
                    End If
                End If
            End If
            qtext(5) = Swkiji(1, i)
            '－－－－－－－－－－－－（測定値）－－－－－－－－－－－－－－－－
            '数字
            DotPi = cy(5) + (GyoH * (i - TLpNO(pageCount - 1)))
            ' DotPi is the row's top in mm, counted from the page's first table row. Each number
            ' is right-aligned so it ends TbW1 mm inside its column's right edge, cx(21 + j).
            For j = 0 To 4
                Ntxt = qtext(j)
                g.DrawString(Ntxt, fnt9, Brushes.Black, ((cx(21 + j) - TbW1) * DymX) - g.MeasureString(Ntxt, fnt9, 100, sf).Width, ((DotPi + (GyoH / 2)) * DymY) - (g.MeasureString(Ntxt, fnt9).Height * LinSpace))

            Next
            '土質名
            Ntxt = qtext(5)
            For FontScl = 9 To 4 Step -0.1
                fntN.Dispose()
                fntN = New Font("ＭＳ ゴシック", FontScl)
                If g.MeasureString(Ntxt, fntN).Width <= ((cx(26) - cx(25)) * DymX) Then Exit For
            Next
            g.DrawString(Ntxt, fntN, Brushes.Black, ((cx(25) + cx(26)) * DymX / 2) - (g.MeasureString(Ntxt, fntN).Width / 2), ((DotPi + (GyoH / 2)) * DymY) - (g.MeasureString(Ntxt, fntN).Height * LinSpace))

            '－－－－－－－－－－－－（換算値）－－－－－－－－－－－－－－－－
            If OutType > 0 Then
                ' Fills qtext(6) onward for the sub-columns this OutType has. A soil name comes
                ' first when flgNchi is set, then Swdata(5), Swdata(6) and Swdata(7) for the flags
                ' that are set. Rows whose column 3 is zero show FunoTxt instead of Swdata(5) and
                ' Swdata(6).
                Select Case OutType
                    Case 1 '－－－－－－－－－－－－上位３層－－－－－－－－－
                        qtext(6) = Soil(Swkiji(0, i))
                        If Swdata(3, i) = 0 Then
                            qtext(7) = FunoTxt
                        Else
                            qtext(7) = RoundToText(Swdata(5, i))
                        End If
                        qtext(8) = ""
                        qtext(9) = ""
                    Case 2 '－－－－－－－－－－－－Ｑｕ－－－－－－－－－－－－－－
                        If Swdata(3, i) = 0 Then
                            qtext(6) = FunoTxt
                        Else
                            qtext(6) = RoundToText(Swdata(6, i))
                        End If
                        qtext(7) = ""
                        qtext(8) = ""
                        qtext(9) = ""
                    Case 3 '－－－－－－－－－－－－Ｑｕ+Ｑａ－－－－－－－－－－－－－－
                        qtext(6) = Soil(Swkiji(0, i))
                        If Swdata(3, i) = 0 Then
                            qtext(7) = FunoTxt
                            qtext(8) = FunoTxt
                        Else
                            qtext(7) = RoundToText(Swdata(5, i))
                            qtext(8) = RoundToText(Swdata(6, i))
                        End If
                        qtext(9) = ""
                    Case 4 '－－－－－－－－－－－－Ｑａ－－－－－－－－－－－－－－－
                        ' A Swdata(7) value gets a leading "(" when the depth left below the
                        ' interval top is shorter than SankoDp(QaType). The top is the previous
                        ' row's depth, or 0 for row 0. Example: DPT = 5.0 and Swdata(2, i − 1) =
                        ' 3.5 leave 1.5, which is marked if SankoDp(QaType) is 2.
                        If i = 0 Then
                            If DPT < SankoDp(QaType) Then
                                qtext(6) = "(" & RoundToText(Swdata(7, i))
                            Else
                                qtext(6) = RoundToText(Swdata(7, i))
                            End If
                        Else
                            If DPT - Swdata(2, i - 1) < SankoDp(QaType) Then
                                qtext(6) = "(" & RoundToText(Swdata(7, i))
                            Else
                                qtext(6) = RoundToText(Swdata(7, i))
                            End If
                        End If
                        qtext(7) = ""
                        qtext(8) = ""
                        qtext(9) = ""
                    Case 5 '－－－－－－－－－－－－上位２層+Qu+Qa－－－－－－－－－
                        qtext(6) = Soil(Swkiji(0, i))
                        If Swdata(3, i) = 0 Then
                            qtext(7) = FunoTxt
                        Else
                            qtext(7) = RoundToText(Swdata(5, i))
                        End If

                        If i = 0 Then
                            If DPT < SankoDp(QaType) Then
                                qtext(8) = "(" & RoundToText(Swdata(7, i))
                            Else
                                qtext(8) = RoundToText(Swdata(7, i))
                            End If
                        Else
                            If DPT - Swdata(2, i - 1) < SankoDp(QaType) Then
                                qtext(8) = "(" & RoundToText(Swdata(7, i))
                            Else
                                qtext(8) = RoundToText(Swdata(7, i))
                            End If
                        End If
                        qtext(9) = ""
                    Case 6 '－－－－－－－－－－－－上位２層+Qu+Qa－－－－－－－－－
                        If Swdata(3, i) = 0 Then
                            qtext(6) = FunoTxt
                        Else
                            qtext(6) = RoundToText(Swdata(6, i))
                        End If

                        If i = 0 Then
                            If DPT < SankoDp(QaType) Then
                                qtext(7) = "(" & RoundToText(Swdata(7, i))
                            Else
                                qtext(7) = RoundToText(Swdata(7, i))
                            End If
                        Else
                            If DPT - Swdata(2, i - 1) < SankoDp(QaType) Then
                                qtext(7) = "(" & RoundToText(Swdata(7, i))
                            Else
                                qtext(7) = RoundToText(Swdata(7, i))
                            End If
                        End If
                        qtext(8) = ""
                        qtext(9) = ""

                    Case 7 '－－－－－－－－－－－－上位２層+Qu+Qa－－－－－－－－－
                        qtext(6) = Soil(Swkiji(0, i))
                        If Swdata(3, i) = 0 Then
                            qtext(7) = FunoTxt
                            qtext(8) = FunoTxt
                        Else
                            qtext(7) = RoundToText(Swdata(5, i))
                            qtext(8) = RoundToText(Swdata(6, i))
                        End If
                        If i = 0 Then
                            If DPT < SankoDp(QaType) Then
                                qtext(9) = "(" & RoundToText(Swdata(7, i))
                            Else
                                qtext(9) = RoundToText(Swdata(7, i))
                            End If
                        Else
                            If DPT - Swdata(2, i - 1) < SankoDp(QaType) Then
                                qtext(9) = "(" & RoundToText(Swdata(7, i))
                            Else
                                qtext(9) = RoundToText(Swdata(7, i))
                            End If
                        End If
                    Case Else
                        qtext(6) = ""
                        qtext(7) = ""
                        qtext(8) = ""
                        qtext(9) = ""
                End Select
                '－－－－－－－－－－－－（値）－－－－－－－－－－－－－－－－
                For j = 0 To 3
                    ' The loop stops at the first empty slot, which marks the end of this layout's
                    ' sub-columns.
                    If qtext(6 + j) = "" Then Exit For
                    ' The marker flgJici(i) is added only in the sub-column holding Swdata(7), and
                    ' only when that value is nonzero.
                    If j = Jichin - 1 And Swdata(7, i) <> 0 Then
                        Qatext = flgJici(i)
                    Else
                        Qatext = ""
                    End If
                    Ntxt = qtext(6 + j)
                    Select Case OutType
                        Case 1, 3, 5, 7
                            If j = 0 Then
                                ' For layouts with flgNchi set, the first sub-column holds the
                                ' soil name and is centred instead of right-aligned.
                                g.DrawString(Ntxt, fnt8, Brushes.Black, ((cx(40) + cx(41)) * DymX / 2) - (g.MeasureString(Ntxt, fnt8).Width / 2), ((DotPi + (GyoH / 2)) * DymY) - (g.MeasureString(Ntxt, fnt8).Height * LinSpace))
                            Else
                                ' The position is measured from Ntxt alone, so any marker in
                                ' Qatext extends past the alignment point into the TbW2 and GapX
                                ' gap.
                                g.DrawString(Ntxt & Qatext, fnt8, Brushes.Black, ((cx(41 + j) - TbW2 - GapX(IntKeta)) * DymX) - g.MeasureString(Ntxt, fnt8, 100, sf).Width, ((DotPi + (GyoH / 2)) * DymY) - (g.MeasureString(Ntxt, fnt8).Height * LinSpace))
                            End If
                        Case Else
                            g.DrawString(Ntxt & Qatext, fnt8, Brushes.Black, ((cx(41 + j) - TbW2 - GapX(IntKeta)) * DymX) - g.MeasureString(Ntxt, fnt8, 100, sf).Width, ((DotPi + (GyoH / 2)) * DymY) - (g.MeasureString(Ntxt, fnt8).Height * LinSpace))

                    End Select
                Next
            End If

        Next


        '－－－－－－－－－－－グラフ－－－－－－－－－－－－－－－－－－－－－－
        If BackColSum < 1530 And GraphSel <> 2 Then

            ' BackColSum reaches 6 × 255 = 1530 only when both fill colours are white, and then
            ' no fill is drawn. BackColType 0 fills each interval across the whole graph by
            ' whether column 1 is zero. 1 fills two fixed bands, and 3 fills up to the curve. 2
            ' draws no fill and colours the grid instead.
            Select Case BackColType
                ' Each interval, from the previous row's depth down to this row's depth, is filled
                ' across the whole graph. The colour depends on whether the row's column 1 is
                ' zero.
                Case 0
                    ' On later pages the fill starts at the depth of the band's first row. The
                    ' first iteration then has zero height and only sets pgCm.
                    If pageCount = 1 Then
                        pgCm = 0
                    Else
                        pgCm = (Swdata(2, LpNO(pageCount - 1)) - (10 * (pageCount - 1))) * 20
                    End If

                    ' Rows run from the first row of this page's depth band to one past the first
                    ' row of the next band. That way the interval crossing the band's lower edge
                    ' is also drawn.
                    For i = LpNO(pageCount - 1) To N1 - 1
                        If i > LpNO(pageCount) + 1 Then Exit For
                        ' Converts depth to mm below cy(5) by subtracting the page's starting
                        ' depth and scaling by 20. Example: depth 12.25 on page 2 gives (12.25 −
                        ' 10) × 20 = 45 mm.
                        gdcm = (Swdata(2, i) - (10 * (pageCount - 1))) * 20
                        If Swdata(1, i) = 0 Then    '網点
                            g.FillRectangle(WswBackBrush, (cx(28) + 0.1F) * DymX, (cy(5) + pgCm) * DymY, ((cx(31) - cx(28)) - 0.2F) * DymX, (gdcm - pgCm) * DymY)
                        Else
                            g.FillRectangle(NswBackBrush, (cx(28) + 0.1F) * DymX, (cy(5) + pgCm) * DymY, ((cx(31) - cx(28)) - 0.2F) * DymX, (gdcm - pgCm) * DymY)
                        End If
                        pgCm = gdcm
                    Next
                Case 1
                    g.FillRectangle(WswBackBrush, (cx(28) + 0.1F) * DymX, (cy(5)) * DymY, ((cx(29) - cx(28)) - 0.2F) * DymX, ((cy(6)) - (cy(5))) * DymY)
                    g.FillRectangle(NswBackBrush, (cx(29) + 0.1F) * DymX, (cy(5)) * DymY, ((cx(31) - cx(29)) - 0.2F) * DymX, ((cy(6)) - (cy(5))) * DymY)
                Case 3
                    If pageCount = 1 Then
                        pgCm = 0
                    Else
                        pgCm = (Swdata(2, LpNO(pageCount - 1)) - (10 * (pageCount - 1))) * 20
                    End If
                    ' x of the curve at the band's first row, in mm from cx(28), using the same
                    ' piecewise scale as the curve.
                    Select Case Swdata(4, LpNO(pageCount - 1))
                        Case 0
                            pgX1 = ((cx(29) - cx(28)) * Swdata(0, LpNO(pageCount - 1))) / 1000
                        Case Is <= 100
                            pgX1 = (cx(29) - cx(28)) + ((cx(30) - cx(29)) * Swdata(4, LpNO(pageCount - 1))) / 100
                        Case Else
                            pgX1 = cx(30) - cx(28) + ((cx(31) - cx(30)) * (Math.Log10(Swdata(4, LpNO(pageCount - 1))) - Math.Log10(100))) / (Math.Log10(800) - Math.Log10(100))
                    End Select

                    For i = LpNO(pageCount - 1) To N1 - 1
                        If i > LpNO(pageCount) + 1 Then Exit For
                        gdcm = (Swdata(2, i) - (10 * (pageCount - 1))) * 20
                        If GraphSel = 1 Or GraphSel = 3 Then
                            ' Fills from the graph's left edge up to the curve. A zero value fills
                            ' only part of the first section. Otherwise the whole first section is
                            ' filled plus part of the next, up to pgX2. Example: Swdata(4, i) = 50
                            ' with a 20 mm second section reaches about 10 mm into it.
                            Select Case Swdata(4, i)
                                Case 0
                                    pgX2 = ((cx(29) - cx(28)) * Swdata(0, i)) / 1000
                                    g.FillRectangle(WswBackBrush, (cx(28) + 0.1F) * DymX, (cy(5) + pgCm) * DymY, (pgX2 - 0.2F) * DymX, (gdcm - pgCm) * DymY)
                                Case Is <= 100
                                    pgX2 = (cx(29) - cx(28)) + ((cx(30) - cx(29)) * Swdata(4, i)) / 100
                                    g.FillRectangle(WswBackBrush, (cx(28) + 0.1F) * DymX, (cy(5) + pgCm) * DymY, ((cx(29) - cx(28)) - 0.2F) * DymX, (gdcm - pgCm) * DymY)
                                    g.FillRectangle(NswBackBrush, (cx(29) + 0.1F) * DymX, (cy(5) + pgCm) * DymY, (pgX2 - (cx(29) - cx(28)) - 0.2F) * DymX, (gdcm - pgCm) * DymY)
                                Case Is > 800
                                    ' Values above 800 are clamped to the right edge plus 0.2 mm.
                                    pgX2 = (cx(30) - cx(28)) + (cx(31) - cx(30)) + 0.2
                                    g.FillRectangle(WswBackBrush, (cx(28) + 0.1F) * DymX, (cy(5) + pgCm) * DymY, ((cx(29) - cx(28)) - 0.2F) * DymX, (gdcm - pgCm) * DymY)
                                    g.FillRectangle(NswBackBrush, (cx(29) + 0.1F) * DymX, (cy(5) + pgCm) * DymY, (pgX2 - (cx(29) - cx(28)) - 0.2F) * DymX, (gdcm - pgCm) * DymY)
                                Case Else
                                    pgX2 = cx(30) - cx(28) + ((cx(31) - cx(30)) * (Math.Log10(Swdata(4, i)) - Math.Log10(100))) / (Math.Log10(800) - Math.Log10(100))
                                    g.FillRectangle(WswBackBrush, (cx(28) + 0.1F) * DymX, (cy(5) + pgCm) * DymY, ((cx(29) - cx(28)) - 0.2F) * DymX, (gdcm - pgCm) * DymY)
                                    g.FillRectangle(NswBackBrush, (cx(29) + 0.1F) * DymX, (cy(5) + pgCm) * DymY, (pgX2 - (cx(29) - cx(28)) - 0.2F) * DymX, (gdcm - pgCm) * DymY)
                            End Select
                        End If
                        pgX1 = pgX2
                        pgCm = gdcm
                    Next
            End Select
        End If

        '注書き
        Select Case OutType
            ' When flgQa is set, notes on the Swdata(7) values take the area from 115 mm. fw then
            ' narrows the free-text box to 110 mm, so it ends at 114 mm, left of the notes;
            ' otherwise the box is 170 mm wide.
            Case 4 To 7
                If QaType = 0 Then
                    Ntxt = "注）qaは国土交通省告示による支持力換算値"
                    g.DrawString(Ntxt, fnt8, Brushes.Black, (cx(0) + 115) * DymX, (cy(6) + 1) * DymY)
                    Ntxt = "　　支持力は区間上面から2mまでの平均"
                    g.DrawString(Ntxt, fnt8, Brushes.Black, (cx(0) + 115) * DymX, (cy(6) + 4.5) * DymY)
                    Ntxt = "　　*印を付記した値は2m以内に自沈層を含む"
                    g.DrawString(Ntxt, fnt8, Brushes.Black, (cx(0) + 115) * DymX, (cy(6) + 8) * DymY)
                    Ntxt = "　　( )内の値は下方が2mに満たない参考値"
                    g.DrawString(Ntxt, fnt8, Brushes.Black, (cx(0) + 115) * DymX, (cy(6) + 11.5) * DymY)
                Else
                    Ntxt = "注）qaは平板載荷試験による支持力換算値"
                    g.DrawString(Ntxt, fnt8, Brushes.Black, (cx(0) + 115) * DymX, (cy(6) + 1) * DymY)
                    Ntxt = "　　支持力は区間上面から75cmまでの平均"
                    g.DrawString(Ntxt, fnt8, Brushes.Black, (cx(0) + 115) * DymX, (cy(6) + 4.5) * DymY)
                    Ntxt = "　　( )内の値は下方が75cmに満たない参考値"
                    g.DrawString(Ntxt, fnt8, Brushes.Black, (cx(0) + 115) * DymX, (cy(6) + 8) * DymY)
                End If
                fw = 110
            Case Else
                fw = 170
        End Select

        Ntxt = "(C:粘性土 S:砂質土 G:礫質土)"
        Select Case OutType
            ' The soil key goes under the soil sub-column: at its left edge for OutType 1, 3 and
            ' 7, and centred on cx(41) for OutType 5.
            Case 1, 3, 7
                g.DrawString(Ntxt, fnt8, Brushes.Black, (cx(40)) * DymX, (cy(6) + 1) * DymY)
            Case 5
                g.DrawString(Ntxt, fnt8, Brushes.Black, (cx(41) * DymX) - (g.MeasureString(Ntxt, fnt8).Width / 2), (cy(6) + 1) * DymY)
        End Select

        '文書2009.4.13追加
        fntN.Dispose()
        ' Tokki is drawn into an fw × 10 mm rectangle that starts 4 mm right and 5 mm down from
        ' cy(6), so long text wraps inside it.
        fntN = New Font("ＭＳ ゴシック", TokkiFont)
        Dim rectf As New RectangleF((cx(0) + 4) * DymX, (cy(6) + 5) * DymY, fw * DymX, 10 * DymY)
        g.DrawString(Tokki, fntN, Brushes.Black, rectf)

        If GraphSel = 1 Or GraphSel = 3 Then
            If (BackColType <> 2) Then
                ' The grid is drawn after the background fills so the lines stay visible. Over the
                ' two linear sections there are 40 divisions from cx(28) to cx(30), bold every
                ' tenth, so bold lines fall at both section ends and middles.
                For i = 0 To 40
                    FontScl = (cx(28) + ((cx(30) - cx(28)) * i / 40))
                    Select Case i
                        Case 0, 10, 20, 30, 40
                            g.DrawLine(pn2tG, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                        Case Else
                            g.DrawLine(pn1tG, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                    End Select
                Next

                ' Log-section lines every 10 from 110 to 300 and every 20 from 320 to 800. They
                ' are bold at 150, 200, 250, 300 and at each hundred from 400.
                For i = 110 To 300 Step 10
                    FontScl = (cx(30) + ((cx(31) - cx(30)) * (Math.Log10(i) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))))
                    Select Case i
                        Case 150, 200, 250, 300
                            g.DrawLine(pn2tG, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                        Case Else
                            g.DrawLine(pn1tG, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                    End Select
                Next
                For i = 320 To 800 Step 20
                    FontScl = (cx(30) + ((cx(31) - cx(30)) * (Math.Log10(i) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))))
                    Select Case i
                        Case 400, 500, 600, 700, 800
                            g.DrawLine(pn2tG, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                        Case Else
                            g.DrawLine(pn1tG, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                    End Select
                Next
                ' With converted output, the section borders are drawn again as solid black rules
                ' over the grey grid.
                If OutType <> 0 Then
                    g.DrawLine(pn2t, (cx(31) * DymX), (cy(5) * DymY), (cx(31) * DymX), (cy(6) * DymY))
                    g.DrawLine(pn2t, (cx(28) * DymX), (cy(5) * DymY), (cx(28) * DymX), (cy(6) * DymY))
                    g.DrawLine(pn2t, (cx(29) * DymX), (cy(5) * DymY), (cx(29) * DymX), (cy(6) * DymY))
                End If
            Else
                ' BackColType 2 draws the grid in the fill colours: divisions 1 to 19 in the row 4
                ' colour, and 20 to 40 plus the log lines in the row 5 colour. Outer edges are
                ' left out here and drawn in grey afterwards.
                For i = 1 To 19
                    FontScl = (cx(28) + ((cx(30) - cx(28)) * i / 40))
                    Select Case i
                        Case 0, 10
                            g.DrawLine(pn2tWsw, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                        Case Else
                            g.DrawLine(pn1tWsw, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))

                    End Select
                Next
                For i = 20 To 40
                    FontScl = (cx(28) + ((cx(30) - cx(28)) * i / 40))
                    Select Case i
                        Case 20, 30, 40
                            g.DrawLine(pn2tNsw, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                        Case Else
                            g.DrawLine(pn1tNsw, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                    End Select
                Next

                '中位層の区切り
                For i = 110 To 300 Step 10
                    FontScl = (cx(30) + ((cx(31) - cx(30)) * (Math.Log10(i) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))))
                    Select Case i
                        Case 150, 200, 250, 300
                            g.DrawLine(pn2tNsw, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                        Case Else
                            g.DrawLine(pn1tNsw, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                    End Select
                Next
                ' Stops at 790 because the right edge at 800 belongs to the grey border drawn
                ' after the loop.
                For i = 320 To 790 Step 20
                    FontScl = (cx(30) + ((cx(31) - cx(30)) * (Math.Log10(i) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))))
                    Select Case i
                        Case 400, 500, 600, 700, 800
                            g.DrawLine(pn2tNsw, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                        Case Else
                            g.DrawLine(pn1tNsw, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                    End Select
                Next
            End If
        Else
            ' GraphSel 2 uses 60 divisions across the whole graph, bold every 10, matching the 0
            ' to 60 labels.
            For i = 0 To 60
                '目盛り線
                FontScl = (cx(28) + ((cx(31) - cx(28)) * i / 60))
                Select Case i
                    Case 0, 10, 20, 30, 40, 50, 60
                        g.DrawLine(pn2tG, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                    Case Else
                        g.DrawLine(pn1tG, (FontScl * DymX), (cy(5) * DymY), (FontScl * DymX), (cy(6) * DymY))
                End Select
            Next
        End If
        If BackColType <> 2 Then
            ' 210 horizontal lines, 1 mm apart across the 210 mm body. Every tenth is bold, so a
            ' bold line marks each half depth unit.
            For i = 0 To 210
                '目盛り線
                DotPi = cy(5) + ((cy(6) - cy(5)) * i / 210)
                If i Mod 10 = 0 Then
                    g.DrawLine(pn2tG, (cx(28) * DymX), (DotPi * DymY), (cx(31) * DymX), (DotPi * DymY))
                Else
                    g.DrawLine(pn1tG, (cx(28) * DymX), (DotPi * DymY), (cx(31) * DymX), (DotPi * DymY))
                End If
            Next
            If OutType <> 0 Then
                g.DrawLine(pn2t, (cx(28) * DymX), (cy(5) * DymY), (cx(31) * DymX), (cy(5) * DymY))
                g.DrawLine(pn2t, (cx(28) * DymX), (cy(6) * DymY), (cx(31) * DymX), (cy(6) * DymY))
            End If

        Else
            ' The coloured version splits each line at cx(29) between the two colours. It leaves
            ' the top and bottom edges to the grey border drawn after the loop.
            For i = 1 To 209
                '目盛り線
                DotPi = cy(5) + ((cy(6) - cy(5)) * i / 210)
                If i Mod 10 = 0 Then
                    g.DrawLine(pn2tWsw, (cx(28) * DymX), (DotPi * DymY), (cx(29) * DymX), (DotPi * DymY))
                    g.DrawLine(pn2tNsw, (cx(29) * DymX), (DotPi * DymY), (cx(31) * DymX), (DotPi * DymY))
                Else
                    g.DrawLine(pn1tWsw, (cx(28) * DymX), (DotPi * DymY), (cx(29) * DymX), (DotPi * DymY))
                    g.DrawLine(pn1tNsw, (cx(29) * DymX), (DotPi * DymY), (cx(31) * DymX), (DotPi * DymY))
                End If
            Next
            g.DrawLine(pn2tG, (cx(28) * DymX), (cy(5) * DymY), (cx(31) * DymX), (cy(5) * DymY))
            g.DrawLine(pn2tG, (cx(31) * DymX), (cy(5) * DymY), (cx(31) * DymX), (cy(6) * DymY))
            g.DrawLine(pn2tG, (cx(28) * DymX), (cy(5) * DymY), (cx(28) * DymX), (cy(6) * DymY))
            g.DrawLine(pn2tG, (cx(28) * DymX), (cy(6) * DymY), (cx(31) * DymX), (cy(6) * DymY))
        End If

        ' cx(50) is the left edge of the soil strip: 8 mm left of the graph when converted output
        ' is on, and equal to cx(28) for OutType 0.
        If OutType = 0 Then
            cx(50) = cx(28)
        Else
            cx(50) = cx(28) - 8
            g.DrawLine(pn2t, (cx(50) * DymX), (cy(5) * DymY), (cx(50) * DymX), (cy(6) * DymY))
        End If
        ' Depth labels every unit, 20 mm apart, right-aligned 1.5 mm left of cx(50) with a 1 mm
        ' tick. Only depths in this page's band are drawn, and any at or below cy(6) are dropped.
        ' Example: page 2 draws 11 to 20, because 21 would land at 220 mm, past 210.
        For i = 1 To (Swdata(2, N1 - 1) + 0.5)
            If i >= ((10 * (pageCount - 1)) + 1) And i <= (10 * pageCount) + 1 Then
                DotPi = cy(5) + ((cy(6) - cy(5)) * (i - (10 * (pageCount - 1))) * 20 / 210)
                If DotPi < cy(6) Then
                    Ntxt = i.ToString("0")
                    g.DrawString(Ntxt, fnt9, Brushes.Black, ((cx(50) - 1.5) * DymX) - g.MeasureString(Ntxt, fnt9).Width, (DotPi * DymY) - (g.MeasureString(Ntxt, fnt9).Height * LinSpace))
                    g.DrawLine(pn2tG, ((cx(50) - 1) * DymX), (DotPi * DymY), (cx(50) * DymX), (DotPi * DymY))
                End If
            End If
        Next

        Dim HatchBrush1 As _
            New System.Drawing.Drawing2D.HatchBrush( _
            System.Drawing.Drawing2D.HatchStyle.LightHorizontal, _
                Color.Black, Color.White)
        Dim HatchBrush2 As _
            New System.Drawing.Drawing2D.HatchBrush( _
            System.Drawing.Drawing2D.HatchStyle.Percent10, _
                Color.Black, Color.White)
        Dim HatchBrush3 As _
            New System.Drawing.Drawing2D.HatchBrush( _
            System.Drawing.Drawing2D.HatchStyle.SolidDiamond, _
                Color.Black, Color.White)
        Dim HatchBrush1d As _
                    New System.Drawing.Drawing2D.HatchBrush( _
                    System.Drawing.Drawing2D.HatchStyle.DashedHorizontal, _
                        Color.Black, Color.White)
        Dim HatchBrush2d As _
            New System.Drawing.Drawing2D.HatchBrush( _
            System.Drawing.Drawing2D.HatchStyle.Percent05, _
                Color.Black, Color.White)
        '色付き土質用　単色
        Dim GrnBrush As SolidBrush = New SolidBrush(Color.FromArgb(ClmRGB(1, 0), ClmRGB(1, 1), ClmRGB(1, 2)))
        Dim CyanBrush As SolidBrush = New SolidBrush(Color.FromArgb(ClmRGB(2, 0), ClmRGB(2, 1), ClmRGB(2, 2)))
        Dim NavyBrush As SolidBrush = New SolidBrush(Color.FromArgb(ClmRGB(3, 0), ClmRGB(3, 1), ClmRGB(3, 2)))

        '色付き土質用　交差線
        Dim HatchBrush1c As New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.LightHorizontal, Color.Black, Color.FromArgb(ClmRGB(1, 0), ClmRGB(1, 1), ClmRGB(1, 2)))
        Dim HatchBrush2c As New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent10, Color.Black, Color.FromArgb(ClmRGB(2, 0), ClmRGB(2, 1), ClmRGB(2, 2)))
        Dim HatchBrush3c As New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.SolidDiamond, Color.Black, Color.FromArgb(ClmRGB(3, 0), ClmRGB(3, 1), ClmRGB(3, 2)))
        Dim HatchBrush1dc As New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DashedHorizontal, Color.Black, Color.FromArgb(ClmRGB(1, 0), ClmRGB(1, 1), ClmRGB(1, 2)))
        Dim HatchBrush2dc As New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent05, Color.Black, Color.FromArgb(ClmRGB(2, 0), ClmRGB(2, 1), ClmRGB(2, 2)))

        ' HatchFlg 2 uses plain colours from ClmRGB rows 1 to 3, and 3 uses hatches over those
        ' colours. Any other value uses black hatches on white. HatchType 1 switches clay and sand
        ' to the dashed and 5 percent patterns.
        Select Case HatchFlg
            Case 2  '単色系
                'ブラシの作成
                ClayBrush = GrnBrush
                SandBrush = CyanBrush
                GravBrush = NavyBrush
            Case 3  '交差線
                If HatchType = 1 Then
                    ClayBrush = HatchBrush1dc
                    SandBrush = HatchBrush2dc
                    GravBrush = HatchBrush3c
                Else
                    ClayBrush = HatchBrush1c
                    SandBrush = HatchBrush2c
                    GravBrush = HatchBrush3c
                End If
            Case Else       '細密系
                If HatchType = 1 Then
                    ClayBrush = HatchBrush1d
                    SandBrush = HatchBrush2d
                    GravBrush = HatchBrush3
                Else
                    ClayBrush = HatchBrush1
                    SandBrush = HatchBrush2
                    GravBrush = HatchBrush3
                End If
        End Select

        '－－－－－－－－－－－土層断面－－－－－－－－－－－－－－－－－－－
        pgX3A = 0
        ' pgX3A and pgY2A hold the previous converted-value point. While either is zero no
        ' connecting line is drawn, so each page's first point stands alone.
        pgY2A = 0
        If pageCount = 1 Then
            pgCm = 0
        Else
            pgCm = (Swdata(2, LpNO(pageCount - 1)) - (10 * (pageCount - 1))) * 20
        End If
        ' Starting x of the step curve, from the band's first row. Zero in Swdata(4) maps
        ' Swdata(0) over 0 to 1000 on the first section, and values up to 100 map linearly on the
        ' second. Values over 800 clamp past the right edge, and the rest map onto the log
        ' section. Example: 200 with OutType 0 gives 40 + 37 / 3 ≈ 52.3 mm.
        Select Case Swdata(4, LpNO(pageCount - 1))
            Case 0     '０の場合は０にする2015.7.14
                pgX1 = ((cx(29) - cx(28)) * Swdata(0, LpNO(pageCount - 1))) / 1000
            Case Is <= 100
                pgX1 = (cx(29) - cx(28)) + ((cx(30) - cx(29)) * Swdata(4, LpNO(pageCount - 1))) / 100
            Case Is > 800
                pgX1 = (cx(30) - cx(28)) + (cx(31) - cx(30)) + 0.2
            Case Else
                pgX1 = cx(30) - cx(28) + ((cx(31) - cx(30)) * (Math.Log10(Swdata(4, LpNO(pageCount - 1))) - Math.Log10(100))) / (Math.Log10(800) - Math.Log10(100))
        End Select
        For i = LpNO(pageCount - 1) To N1 - 1
            If i > LpNO(pageCount) + 1 Then Exit For
            ' With FunoDraw 1, rows whose column 3 is zero are skipped entirely. They do not
            ' advance pgCm, so the next drawn interval starts at the last drawn depth.
            If Swdata(3, i) <> 0 Or FunoDraw <> 1 Then
                gdcm = (Swdata(2, i) - (10 * (pageCount - 1))) * 20
                If GraphSel = 1 Or GraphSel = 3 Then
                    Select Case Swdata(4, i)
                        Case 0     '０の場合は０にする2015.7.14
                            pgX2 = ((cx(29) - cx(28)) * Swdata(0, i)) / 1000
                        Case Is <= 100
                            pgX2 = (cx(29) - cx(28)) + ((cx(30) - cx(29)) * Swdata(4, i)) / 100
                        Case Is > 800
                            pgX2 = (cx(30) - cx(28)) + (cx(31) - cx(30)) + 0.2
                        Case Else
                            pgX2 = cx(30) - cx(28) + ((cx(31) - cx(30)) * (Math.Log10(Swdata(4, i)) - Math.Log10(100))) / (Math.Log10(800) - Math.Log10(100))
                    End Select
                    ' Step curve: a horizontal line at the interval top from the previous x to
                    ' this row's x, then a vertical line down to this row's depth.
                    g.DrawLine(pn4, ((cx(28)) + pgX1) * DymX, (cy(5) + pgCm) * DymY, ((cx(28)) + pgX2) * DymX, (cy(5) + pgCm) * DymY)
                    g.DrawLine(pn4, ((cx(28)) + pgX2) * DymX, (cy(5) + pgCm) * DymY, ((cx(28)) + pgX2) * DymX, (cy(5) + gdcm) * DymY)
                End If
                If GraphSel = 3 Then    '換算Ｎ値
                    Select Case OutType
                        Case 1, 3, 5, 7
                            ' Converted values are plotted where ten times the value sits on the
                            ' main scale. Values up to 10 go linearly on the second section,
                            ' values above 60 are pinned at the 600 position, and the rest go on
                            ' the log section. Example: 20 plots at the 200 position, one third
                            ' along the log section.
                            If Swdata(5, i) <= 10 Then
                                pgX3 = (cx(29) - cx(28)) + ((cx(30) - cx(29)) * Swdata(5, i)) / 10
                            ElseIf Swdata(5, i) > 60 Then
                                pgX3 = cx(30) - cx(28) + ((cx(31) - cx(30)) * (Math.Log10(600) - Math.Log10(100))) / (Math.Log10(800) - Math.Log10(100))
                            Else
                                pgX3 = cx(30) - cx(28) + ((cx(31) - cx(30)) * (Math.Log10(Swdata(5, i) * 10) - Math.Log10(100))) / (Math.Log10(800) - Math.Log10(100))
                            End If
                            ' Each point sits at the middle of its interval; a point whose
                            ' midpoint is at the very top (pgY2 of 0) is not drawn.
                            pgY2 = (pgCm + gdcm) / 2
                            If pgY2A <> 0 And pgX3A <> 0 Then
                                g.DrawLine(pn1tRp, (cx(28) + pgX3A) * DymX, (cy(5) + pgY2A) * DymY, (cx(28) + pgX3) * DymX, (cy(5) + pgY2) * DymY)
                            End If
                            If pgY2 > 0 Then
                                g.FillEllipse(Brushes.Red, ((cx(28) + pgX3) - 0.5F) * DymX, ((cy(5) + pgY2) - 0.5F) * DymY, 1 * DymX, 1 * DymY)
                                If Swdata(5, i) > 60 Then
                                    Ntxt = "<"
                                    ' A red "<" left of a pinned point shows that the value was
                                    ' above 60.
                                    g.DrawString(Ntxt, fnt7, Brushes.Red, ((cx(28) + pgX3) * DymX) - g.MeasureString(Ntxt, fnt7).Width, ((cy(5) + pgY2) * DymY) - (g.MeasureString(Ntxt, fnt7).Height * LinSpace))
                                End If
                            End If
                    End Select
                End If


                If GraphSel = 2 Then    '換算N値
                    Select Case OutType
                        Case 1, 3, 5, 7
                            ' GraphSel 2 plots on a linear 0 to 60 scale across the graph.
                            ' Anything above 60 is pinned at the right edge and marked with a
                            ' black "<".
                            If Swdata(5, i) <= 60 Then
                                pgX3 = ((cx(31) - cx(28)) * Swdata(5, i)) / 60
                            Else
                                pgX3 = cx(31) - cx(28)
                            End If
                            pgY2 = (pgCm + gdcm) / 2
                            If pgY2A <> 0 And pgX3A <> 0 Then
                                g.DrawLine(pn2t, (cx(28) + pgX3A) * DymX, (cy(5) + pgY2A) * DymY, (cx(28) + pgX3) * DymX, (cy(5) + pgY2) * DymY)
                            End If
                            g.FillEllipse(Brushes.Black, ((cx(28) + pgX3) - 0.5F) * DymX, ((cy(5) + pgY2) - 0.5F) * DymY, 1 * DymX, 1 * DymY)
                            If Swdata(5, i) > 60 Then
                                Ntxt = "<"
                                g.DrawString(Ntxt, fnt7, Brushes.Black, ((cx(28) + pgX3) * DymX) - g.MeasureString(Ntxt, fnt7).Width, ((cy(5) + pgY2) * DymY) - (g.MeasureString(Ntxt, fnt7).Height * LinSpace))

                            End If
                    End Select
                End If

                ' The soil strip is coloured by Swkiji(0, i): 1, 2 and 3 choose the clay, sand and
                ' gravel brushes, and other codes leave the interval blank. The strip spans cx(50)
                ' + 0.3 to cx(28) − 0.4 mm.
                Select Case Swkiji(0, i)
                    Case 1
                        g.FillRectangle(ClayBrush, (cx(50) + 0.3F) * DymX, (cy(5) + pgCm) * DymY, ((cx(28) - (cx(50) + 0.7F))) * DymX, (gdcm - pgCm) * DymY)
                    Case 2
                        g.FillRectangle(SandBrush, (cx(50) + 0.3F) * DymX, (cy(5) + pgCm) * DymY, ((cx(28) - (cx(50) + 0.7F))) * DymX, (gdcm - pgCm) * DymY)
                    Case 3
                        g.FillRectangle(GravBrush, (cx(50) + 0.3F) * DymX, (cy(5) + pgCm) * DymY, ((cx(28) - (cx(50) + 0.7F))) * DymX, (gdcm - pgCm) * DymY)
                End Select
                ' Carries this row's end depth, curve x and plotted point forward as the start of
                ' the next interval.
                pgX1 = pgX2
                pgCm = gdcm
                pgX3A = pgX3
                pgY2A = pgY2
            End If
        Next
        ' Closes the bottom of the soil strip at the last interval's depth.
        g.DrawLine(pn2t, (cx(50) * DymX), ((cy(5) + gdcm) * DymY), (cx(28) * DymX), ((cy(5) + gdcm) * DymY))

        fnt7.Dispose()
        fnt8.Dispose()
        fnt9.Dispose()
        fnt5.Dispose()
        fnt7P.Dispose()
        fnt7Pi.Dispose()
        fnt9N.Dispose()
        fnt10N.Dispose()
        fnt12P.Dispose()
        fnt14.Dispose()
        fntN.Dispose()
        pn1t.Dispose()
        pn2t.Dispose()
        pn3t.Dispose()
        pn4t.Dispose()
        pn1tG.Dispose()
        pn2tG.Dispose()
        pn1tRp.Dispose()
        pn4.Dispose()
        pn1tWsw.Dispose()
        pn2tWsw.Dispose()
        pn1tNsw.Dispose()
        pn2tNsw.Dispose()
        ' ClayBrush, SandBrush and GravBrush point at brushes created in this call. They are
        ' disposed here and bound again by the next page's brush selection.
        ClayBrush.Dispose()
        SandBrush.Dispose()
        GravBrush.Dispose()
        HatchBrush1.Dispose()
        HatchBrush2.Dispose()
        HatchBrush1d.Dispose()
        HatchBrush2d.Dispose()
        HatchBrush3.Dispose()
        GrnBrush.Dispose()
        CyanBrush.Dispose()
        NavyBrush.Dispose()
        HatchBrush1c.Dispose()
        HatchBrush2c.Dispose()
        HatchBrush1dc.Dispose()
        HatchBrush2dc.Dispose()
        HatchBrush3c.Dispose()
        WswBackBrush.Dispose()
        NswBackBrush.Dispose()

        g = Nothing

        ' pageCount goes back to 1 after the last page. This also makes the next call load the
        ' next file in sequence printing.
        If pageCount < MaxPage Then
            e.HasMorePages = True
            pageCount = pageCount + 1
        Else
            e.HasMorePages = False
            pageCount = 1
        End If

        ' In sequence printing, a file's last page keeps the job going while files remain, and SPi
        ' moves to the next file. The top block loads that file on the next call because pageCount
        ' is back at 1. After the final file, SPi returns to 0.
        If flgSeqPri = 1 And e.HasMorePages = False Then
            If SPi < (fileN - 1) Then
                e.HasMorePages = True
                SPi = SPi + 1
            Else
                e.HasMorePages = False
                SPi = 0
            End If

        End If

    End Sub

End Class
