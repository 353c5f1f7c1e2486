' Loads sounding records from three text formats into the shared Swdata and Swkiji arrays and
' fills in their row count, N1. SWDcalc then derives penetration, Nsw, converted N, qu and qa for
' each row from those arrays. PrintTxtSet fills the DDtxt heading grid from the header strings.
' SaveFile writes the raw rows and settings in the format ReadFile reads back. Every routine talks
' through the module-level fields, so a reader must run and set N1 before SWDcalc, SaveFile or
' printing use the rows.
Option Strict Off
Option Explicit On

Module SweModule1

    '■■■GTDファイルの読み込み
    Public Sub ReadGTD(ByRef OFName As String)
        Dim buf() As String
        ' IJ starts at -1 so the first data row lands at index 0 and N1 = IJ + 1 is the row count;
        ' a block with no data rows sets N1 to 0.
        Dim IJ As Integer = -1
        If System.IO.File.Exists(OFName) Then
            '開く
            Dim nf As Integer
            nf = FreeFile()
            FileOpen(nf, OFName, OpenMode.Input)
            '種類判定
            Input(nf, FileVer)
            ' The tag is uppercased before the test, so "$t(" also passes; any other tag skips all
            ' reading and leaves N1 and the arrays as they were.
            FileVer = StrConv(FileVer, vbUpperCase)
            If FileVer = "$T(" Then
                While Not EOF(nf)
                    Dim A1 As String = LineInput(nf)
                    ' A line holding only ")" ends the block, and lines not starting with a digit
                    ' are passed over.
                    If A1 = ")" Then Exit While
                    If Mid(A1, 1, 1) >= "0" And Mid(A1, 1, 1) <= "9" Then
                        ' Field positions count single spaces, so each field must be separated by
                        ' exactly one space.
                        buf = Split(A1, " ")
                        '■■■GTFシートから読みこむ場合
                        If UBound(buf) >= 9 Then
                            ' A line with ten or more fields is a header line; fields 5, 6 and 7
                            ' are joined with "/" into the test date, and no row is added.
                            Gappi = buf(5) & "/" & buf(6) & "/" & buf(7)
                        Else
                            '■■■GTDシートから読みこむ場合
                            IJ = IJ + 1
                            ' Data row layout: field 0 times ten is the load, field 1 divided by
                            ' 100 is the depth in metres, field 2 is a code and field 3 the
                            ' half-rotations. For example, "75 25 P06 12" gives load 750, depth
                            ' 0.25, Na 12, class "1" and remark 粘性土.
                            Swdata(0, IJ) = CSng(buf(0)) * 10
                            ' "JTN" in the half-rotation field is stored as zero half-rotations.
                            If buf(3) = "JTN" Then
                                Swdata(1, IJ) = 0
                            Else
                                Swdata(1, IJ) = CSng(buf(3))
                            End If
                            Swdata(2, IJ) = CSng(buf(1)) / 100
                            ' The code sets both the class in Swkiji row 0 and the remark. Class
                            ' "2" is given only for P02, P03 and P05, and it selects the
                            ' sandy-soil formula in SWDcalc.
                            Select Case buf(2)
                                Case "P02"  'ジャリジャリ
                                    Swkiji(0, IJ) = "2"
                                    Swkiji(1, IJ) = "ジャリジャリ"
                                Case "P03"  'ガリガリ
                                    Swkiji(0, IJ) = "2"
                                    Swkiji(1, IJ) = "ガリガリ"
                                Case "P05"  '"ザラザラ"
                                    Swkiji(0, IJ) = "2"
                                    Swkiji(1, IJ) = "砂質土"
                                Case "P06"  'ネバネバ
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "粘性土"
                                Case "P07"  '"ゴリゴリ（他）
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "他種"
                                Case "P08"  'サラサラ
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "サラサラ"
                                Case "P09"  '"無音（他種）
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "無音"
                                Case "J00"  '"はやい
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "はやい"
                                Case "J01"  '"おそい
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "おそい"
                                Case "J02"  '"はやいロッド回転"
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "はやいロッド回転"
                                Case "J03"  '"おそいロッド回転"
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "おそいロッド回転"
                                Case "J04"  '"モ－タ－ストール"
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "モーターストール"
                                Case "J05"  '"空転（止り小）"
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "空転"
                                Case "J06"  '"ロッド回転"
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = "ロッド回転"
                                Case "J99"  'blank
                                    Swkiji(0, IJ) = "1"
                                    Swkiji(1, IJ) = ""
                                Case Else
                                    If Mid(buf(2), 1, 1) = "D" Then     'Ｄですか？
                                        Swkiji(0, IJ) = "1"
                                        ' The two characters after "D" are read as a count, so
                                        ' "D05" becomes "打撃5回"; CInt throws if they are not
                                        ' numeric.
                                        Swkiji(1, IJ) = "打撃" & CInt(Mid(buf(2), 2, 2)).ToString("0") & "回"
                                    Else
                                        '規時記号
                                        Swkiji(0, IJ) = "1"
                                        Swkiji(1, IJ) = ""
                                    End If
                            End Select
                        End If
                    End If
                End While
                '測定行数
                N1 = IJ + 1
            End If

            FileClose(nf)
        End If
    End Sub

    '■■■SWDファイルの読み込み
    ''' <summary>
    ''' Reads back what SaveFile writes, field by field in the same order. A file that does not
    ''' begin with the SWD001 tag is left unread, and the values keep their previous contents.
    ''' </summary>
    Public Sub ReadFile(ByRef OFName As String)
        Dim Z As Integer
        Dim Reserve As String = ""
        ' The file's user number is read past; UserNum stays the program's own.
        Dim FileUser As String = ""
        If System.IO.File.Exists(OFName) Then
            Dim nf As Integer
            nf = FreeFile()
            FileOpen(nf, OFName, OpenMode.Input)
            Input(nf, FileVer)
            ' The tag is matched exactly, without the uppercasing used by the other readers.
            If FileVer = "SWD001" Then
                Input(nf, Kenmei)
                Input(nf, Bangou)
                Input(nf, Gappi) : Input(nf, Tenko) : Input(nf, SikenP)
                Input(nf, Saika) : Input(nf, Kaiten)
                ' N1 is read before the row loop and decides how many row records follow.
                Input(nf, flgNchi) : Input(nf, flgQu) : Input(nf, flgQa) : Input(nf, QaType) : Input(nf, N1) : Input(nf, TokkiFont)
                Input(nf, IntKeta) : Input(nf, RoundMeth) : Input(nf, HyojiCalc)
                For Z = 0 To 3
                    ' These are the four placeholder fields SaveFile writes; they are read only to
                    ' move past them.
                    Input(nf, Reserve)
                Next Z
                Input(nf, Tokki)
                ' Only the raw columns 0 to 2 and both Swkiji rows come from the file; columns 3
                ' onward are left for SWDcalc to recompute.
                For Z = 0 To N1 - 1
                    Input(nf, Swdata(0, Z)) : Input(nf, Swdata(1, Z)) : Input(nf, Swdata(2, Z))
                    Input(nf, Swkiji(0, Z)) : Input(nf, Swkiji(1, Z))
                Next Z
                Input(nf, FileUser)
            End If
            FileClose(nf)
        End If
    End Sub

    '■■■GGDファイルの読み込み
    Public Sub ReadGGD(ByRef OFName As String)
        Dim bufF() As String
        ' As in ReadGTD, IJ starts at -1 so the first row is index 0 and N1 = IJ + 1.
        Dim IJ As Integer = -1
        If System.IO.File.Exists(OFName) Then
            '開く
            Dim nf As Integer
            nf = FreeFile()
            FileOpen(nf, OFName, OpenMode.Input)
            '種類判定
            Input(nf, FileVer)
            ' The tag test and block handling match ReadGTD; an unknown tag leaves N1 and the
            ' arrays unchanged.
            FileVer = StrConv(FileVer, vbUpperCase)
            If FileVer = "$T(" Then
                While Not EOF(nf)
                    Dim A1 As String = LineInput(nf)
                    If A1 = ")" Then Exit While
                    If Mid(A1, 1, 1) >= "0" And Mid(A1, 1, 1) <= "9" Then
                        bufF = Split(A1, " ")
                        '■■■GTFシートから読みこむ場合
                        If UBound(bufF) >= 9 Then
                            Gappi = bufF(5) & "/" & bufF(6) & "/" & bufF(7)
                        Else
                            '■■■GTDシートから読みこむ場合
                            IJ = IJ + 1
                            Swdata(0, IJ) = CSng(bufF(0)) * 10
                            If bufF(3) = "JTN" Then
                                Swdata(1, IJ) = 0
                            Else
                                Swdata(1, IJ) = CSng(bufF(3))
                            End If
                            Swdata(2, IJ) = CSng(bufF(1)) / 100
                            ' Here the class comes from the text in field 4 rather than from the
                            ' code, so each GGD data row needs at least five fields. Only 砂質土
                            ' gives class "2".
                            If bufF(4) = "砂質土" Then
                                Swkiji(0, IJ) = "2"
                            Else
                                Swkiji(0, IJ) = "1"
                            End If

                            ' In this format the code sets only the remark; it does not change the
                            ' class chosen above.
                            Select Case bufF(2)
                                Case "P02"  'ジャリジャリ
                                    Swkiji(1, IJ) = "ジャリジャリ"
                                Case "P03"  'ガリガリ
                                    Swkiji(1, IJ) = "ガリガリ"
                                Case "P05"  '"ザラザラ"
                                    Swkiji(1, IJ) = "砂質土"
                                Case "P06"  'ネバネバ
                                    Swkiji(1, IJ) = "粘性土"
                                Case "P07"  '"ゴリゴリ（他）
                                    Swkiji(1, IJ) = "他種"
                                Case "P08"  'サラサラ
                                    Swkiji(1, IJ) = "サラサラ"
                                Case "P09"  '"無音（他種）
                                    Swkiji(1, IJ) = "無音"
                                Case "J00"  '"はやい
                                    Swkiji(1, IJ) = "はやい"
                                Case "J01"  '"おそい
                                    Swkiji(1, IJ) = "おそい"
                                Case "J02"  '"はやいロッド回転"
                                    Swkiji(1, IJ) = "はやいロッド回転"
                                Case "J03"  '"おそいロッド回転"
                                    Swkiji(1, IJ) = "おそいロッド回転"
                                Case "J04"  '"モ－タ－ストール"
                                    Swkiji(1, IJ) = "モーターストール"
                                Case "J05"  '"空転（止り小）"
                                    Swkiji(1, IJ) = "空転"
                                Case "J06"  '"ロッド回転"
                                    Swkiji(1, IJ) = "ロッド回転"
                                Case "J99"  'blank
                                    Swkiji(1, IJ) = ""
                                Case Else
                                    '規時記号
                                    If Mid(bufF(2), 1, 1) = "D" Then     'Ｄですか？
                                        ' "D" codes become a blow-count remark as in ReadGTD; for
                                        ' example, "D12" gives "打撃12回".
                                        Swkiji(1, IJ) = "打撃" & CInt(Mid(bufF(2), 2, 2)).ToString("0") & "回"
                                    Else
                                        Swkiji(1, IJ) = ""
                                    End If
                            End Select
                        End If
                    End If
                End While
                '測定行数
                N1 = IJ + 1
            End If

            FileClose(nf)
        End If
    End Sub
    '■■■プリントテキスト
    Sub PrintTxtSet()
        ' Rows 0 to 3 pair a label cell with the value cell beside it. Rows 4, 5 and 6 form
        ' stacked three-line column headings read top to bottom; for example, column 1 reads 荷重 /
        ' Ｗsw / Ｎ.
        DDtxt(0, 1) = "ＪＩＳ Ａ １２２１"
        DDtxt(0, 2) = TestName
        DDtxt(1, 1) = "調査件名"
        DDtxt(1, 2) = Kenmei
        DDtxt(1, 3) = "試験年月日"
        DDtxt(1, 4) = Gappi
        '試験場所
        DDtxt(2, 1) = "地点番号(地盤高)"
        DDtxt(2, 2) = Bangou
        DDtxt(2, 3) = "試　験　者"
        DDtxt(2, 4) = SikenP

        ' With SiyoubanFlg = 1 the project name and point number cells show ProgOwner and a fixed
        ' mask instead of the loaded values; the same flag stops SaveFile from writing.
        If SiyoubanFlg = 1 Then
            DDtxt(1, 2) = ProgOwner
            DDtxt(2, 2) = "No.*** (*********)"
        End If

        '機器
        DDtxt(3, 1) = "載荷装置の種類"
        DDtxt(3, 2) = Saika
        DDtxt(3, 3) = "回転装置の種類"
        DDtxt(3, 4) = Kaiten
        DDtxt(3, 5) = "天　　　候"
        DDtxt(3, 6) = Tenko
        DDtxt(4, 1) = "荷重"
        DDtxt(4, 2) = "半回転数"
        DDtxt(4, 3) = "貫入深さ"
        DDtxt(4, 4) = "貫入量"
        DDtxt(4, 5) = "1m当たりの"
        DDtxt(4, 6) = ""
        DDtxt(4, 7) = "深　さ"
        DDtxt(4, 8) = "荷重"
        DDtxt(4, 9) = "貫入量1m当たりの半回転数"
        DDtxt(5, 1) = "Ｗsw"
        DDtxt(5, 2) = "Ｎa"
        DDtxt(5, 3) = "Ｄ"
        DDtxt(5, 4) = "Ｌ"
        DDtxt(5, 5) = "半回転数"
        DDtxt(5, 6) = "記　　事"
        DDtxt(5, 7) = ""
        DDtxt(5, 8) = "Ｗsw"
        DDtxt(5, 9) = "Ｎsw"
        DDtxt(6, 1) = "Ｎ"
        DDtxt(6, 2) = ""
        DDtxt(6, 3) = "ｍ"
        DDtxt(6, 4) = "cm"
        DDtxt(6, 5) = "Ｎsw"
        DDtxt(6, 6) = ""
        DDtxt(6, 7) = "ｍ"
        DDtxt(6, 8) = " Ｎ"
        DDtxt(6, 9) = ""

        ' Columns 10 to 13 head soil type, converted N, qu and qa, and column 14 is left blank.
        DDtxt(4, 10) = "土"
        DDtxt(4, 11) = "換算"
        DDtxt(4, 12) = "換算"
        DDtxt(4, 13) = "換算"
        DDtxt(5, 10) = ""
        DDtxt(5, 11) = ""
        DDtxt(5, 12) = "ｑｕ"
        DDtxt(5, 13) = "ｑａ"
        DDtxt(6, 10) = "質"
        DDtxt(6, 11) = "Ｎ値"
        DDtxt(6, 12) = "kN/m"
        DDtxt(6, 13) = "kN/m"
        DDtxt(4, 14) = ""
        DDtxt(5, 14) = ""
        DDtxt(6, 14) = ""
    End Sub
    '■■■Ndp
    Sub SWDcalc()

        '「*」初期化
        Array.Clear(flgJici, 0, flgJici.Length)

        ' DPT is the depth of the last row, so N1 must be at least 1 here.
        DPT = Swdata(2, N1 - 1)
        Dim A As Integer

        '貫入ds,貫入量して、Ncal
        For A = 0 To N1 - 1
            If A = 0 Then
                ' Swdata(3) is the penetration in cm for the row, rounded to one decimal through
                ' Format. For example, depths 0.25 then 0.50 give 25.0 for the second row.
                Swdata(3, A) = Format(Swdata(2, A) * 100, "0.0")
            Else
                Swdata(3, A) = Format((Swdata(2, A) - Swdata(2, A - 1)) * 100, "0.0")
            End If

            ' Zero penetration happens when two rows share a depth; OvFlVal then stands in for
            ' Nsw, and later for converted N and qu, instead of dividing by zero.
            If Swdata(3, A) = 0 Then
                Swdata(4, A) = OvFlVal
            Else
                ' Nsw = Na × 100 / L. When HyojiCalc = 1 it is made whole: RoundMeth 1 truncates
                ' and any other value rounds half up. For example, Na 5 and L 30 give 16.67, which
                ' becomes 16 or 17.
                If HyojiCalc = 1 Then
                    If RoundMeth = 1 Then   '切り捨て
                        Swdata(4, A) = Int(Swdata(1, A) * 100 / Swdata(3, A))
                    Else
                        Swdata(4, A) = Int(Swdata(1, A) * 100 / Swdata(3, A) + 0.5)
                    End If
                Else
                    Swdata(4, A) = Swdata(1, A) * 100 / Swdata(3, A)
                End If
            End If

            ' The converted N depends on the class. With Wsw 750 and Nsw 48, class "1" gives 2.25
            ' + 2.4 = 4.65 and class "2" or "3" gives 1.5 + 3.216 = 4.716; any other class gives
            ' 0.
            Select Case Swkiji(0, A)
                Case "1"
                    Swdata(5, A) = 0.003 * Swdata(0, A) + 0.05 * Swdata(4, A)
                Case "2", "3"
                    Swdata(5, A) = 0.002 * Swdata(0, A) + 0.067 * Swdata(4, A)
                Case Else
                    Swdata(5, A) = 0
            End Select

            ' This overwrites the value just computed, because the formula above ran with the
            ' OvFlVal placeholder as Nsw.
            If Swdata(3, A) = 0 Then
                Swdata(5, A) = OvFlVal
            End If

            If Swdata(3, A) = 0 Then
                Swdata(6, A) = OvFlVal
            Else
                ' qu with Wsw 750 and Nsw 48 is 33.75 + 36 = 69.75.
                Swdata(6, A) = 0.045 * Swdata(0, A) + 0.75 * Swdata(4, A)
            End If

        Next A

        ' qa is computed when either the qa display flag or TxtWriteFlg is 1; otherwise Swdata(7)
        ' keeps its previous contents.
        If flgQa = 1 Or TxtWriteFlg = 1 Then
            Select Case QaType
                Case 1
                    ' These arrays hold one value per centimetre of depth, indexed by depth in cm,
                    ' so 50001 entries reach 500 m.
                    Dim QaN(50000) As Single
                    Dim QaW(50000) As Single
                    Dim QaWn As Single
                    Dim QaNn As Single
                    Dim B As Integer
                    Dim N As Integer

                    ' The first row's values cover every centimetre from the surface to its own
                    ' depth.
                    For N = 0 To Swdata(2, 0) * 100
                        QaW(N) = 0.00003 * Swdata(0, 0) * Swdata(0, 0) / 100
                        QaN(N) = 0.8F * Swdata(4, 0) / 100
                    Next N

                    For A = 1 To N1 - 1
                        ' Each later row fills the centimetres from just below the previous depth
                        ' down to its own depth.
                        B = CInt(Swdata(2, A - 1) * 100 + 1)
                        N = CInt(Swdata(2, A) * 100)

                        For N = B To N
                            QaW(N) = 0.00003 * Swdata(0, A) * Swdata(0, A) / 100
                            QaN(N) = 0.8 * Swdata(4, A) / 100
                        Next N
                    Next A
                    QaWn = 0.00003 * Swdata(0, N1 - 1) * Swdata(0, N1 - 1) / 100
                    QaNn = 0.8 * Swdata(4, N1 - 1) / 100

                    ' The last row's values are carried 75 cm below the final depth, so the window
                    ' of the deepest rows still has data.
                    For N = CInt(Swdata(2, N1 - 1) * 100) To CInt(Swdata(2, N1 - 1) * 100) + 75
                        QaW(N) = QaWn
                        QaN(N) = QaNn
                    Next N

                    QaNn = 0
                    QaWn = 0
                    ' Each centimetre holds a value divided by 100, so the 75 cm sum divided by
                    ' 0.75 is the average of 0.00003·Wsw² + 0.8·Nsw over the window. For example,
                    ' a uniform Wsw of 1000 and Nsw of 20 gives (22.5 + 12) / 0.75 = 46.
                    For N = 1 To 75
                        QaWn = QaWn + QaW(N)
                        QaNn = QaNn + QaN(N)
                    Next N
                    ' ")" marks a row whose depth from the window top to the final depth is less
                    ' than SankoDp(QaType).
                    If DPT < SankoDp(QaType) Then
                        flgJici(0) = ")"
                    End If
                    Swdata(7, 0) = (QaWn + QaNn) / 0.75

                    For A = 1 To N1 - 1
                        QaNn = 0
                        QaWn = 0
                        ' For row A the 75 cm window starts at the top of its layer, one
                        ' centimetre below the previous row's depth.
                        For N = CInt(Swdata(2, A - 1) * 100 + 1) To CInt(Swdata(2, A - 1) * 100 + 75)
                            QaWn = QaWn + QaW(N)
                            QaNn = QaNn + QaN(N)
                        Next N
                        If DPT - Swdata(2, A - 1) < SankoDp(QaType) Then
                            flgJici(A) = ")"
                        End If
                        ' The result goes through a three-decimal string, so it is stored rounded
                        ' to 0.001.
                        Swdata(7, A) = CSng(((QaWn + QaNn) / 0.75).ToString("0.000"))
                    Next A

                Case 0
                    ' QaType 0 uses one per-centimetre array of Nsw / 100 and a 2 m window.
                    Dim QaNs(50000) As Single
                    Dim QaNsn As Single
                    Dim B As Integer
                    Dim N As Integer

                    For N = 0 To Swdata(2, 0) * 100
                        QaNs(N) = Swdata(4, 0) / 100
                    Next N

                    For A = 1 To N1 - 1
                        B = Swdata(2, A - 1) * 100 + 1
                        N = Swdata(2, A) * 100

                        For N = B To N
                            QaNs(N) = Swdata(4, A) / 100
                        Next N
                    Next A

                    ' The last row's Nsw is carried 200 cm below the final depth so the deepest
                    ' windows stay filled.
                    For N = CInt(Swdata(2, N1 - 1) * 100) + 1 To CInt(Swdata(2, N1 - 1) * 100) + 200
                        QaNs(N) = Swdata(4, N1 - 1) / 100
                    Next N

                    QaNsn = 0
                    ' The 200 cm sum of Nsw / 100 is twice the average Nsw, which is why it is
                    ' halved below. A zero anywhere in the window marks the row "*".
                    For N = 1 To 200
                        QaNsn = QaNsn + QaNs(N)
                        If QaNs(N) = 0 Then
                            flgJici(0) = "*"
                        End If
                    Next
                    If DPT < SankoDp(QaType) Then
                        flgJici(0) = ")"
                    End If
                    ' For example, a uniform Nsw of 20 gives a sum of 40 and qa = 30 + 0.6 × 40 /
                    ' 2 = 42.
                    Swdata(7, 0) = 30 + 0.6F * QaNsn / 2

                    For A = 1 To N1 - 1
                        QaNsn = 0
                        For N = CInt(Swdata(2, A - 1) * 100 + 1) To CInt(Swdata(2, A - 1) * 100 + 200)
                            QaNsn = QaNsn + QaNs(N)
                            If QaNs(N) = 0 Then
                                flgJici(A) = "*"
                            End If
                        Next N
                        ' This check runs after the "*" check, so ")" replaces "*" on the same
                        ' row.
                        If DPT - Swdata(2, A - 1) < SankoDp(QaType) Then
                            flgJici(A) = ")"
                        End If
                        Swdata(7, A) = CSng((30 + 0.6 * QaNsn / 2).ToString("0.000"))
                    Next A
            End Select
        End If
    End Sub
    '■■■名前を付けてファイル保存
    Public Sub SaveFile(ByRef SVName As String)
        ' When SiyoubanFlg = 1 nothing is written and no file is created.
        If SiyoubanFlg = 1 Then Exit Sub

        Dim Z As Integer

        Dim nf As Integer
        nf = FreeFile()
        ' Output mode replaces any existing file with the same name.
        FileOpen(nf, SVName, OpenMode.Output)
        ' WriteLine quotes strings and separates values with commas, and its order must match the
        ' Input calls in ReadFile exactly, or every later field shifts.
        WriteLine(nf, "SWD001")
        WriteLine(nf, Kenmei)
        WriteLine(nf, Bangou)
        WriteLine(nf, Gappi, Tenko, SikenP)
        WriteLine(nf, Saika, Kaiten)
        WriteLine(nf, flgNchi, flgQu, flgQa, QaType, N1, TokkiFont)
        WriteLine(nf, IntKeta, RoundMeth, HyojiCalc)
        ' These four placeholders keep the field count that ReadFile skips.
        WriteLine(nf, "re", "se", "r", "ve")
        WriteLine(nf, Tokki)
        For Z = 0 To N1 - 1
            ' Only the raw inputs are saved; the derived columns are recomputed after loading.
            WriteLine(nf, Swdata(0, Z), Swdata(1, Z), Swdata(2, Z), Swkiji(0, Z), Swkiji(1, Z))
        Next Z
        WriteLine(nf, UserNum)
        FileClose(nf)

    End Sub

    Public PrtFiles(500) As String

    Public FMT00(5) As String
    ''' <summary>
    ''' Per-row qa mark set by SWDcalc: "*" when the window holds a zero Nsw, ")" when the remaining
    ''' depth is short.
    ''' </summary>
    Public flgJici(500) As String
    Public pageCount As Integer
    Public MaxPage As Integer
    Public PGyosu As Integer
    Public DefDirTxt As String
    Public CancelFlg As Short
    Public VwfnScl As Single
    Public flgCont As Short
    Public HatchFlg As Short
    Public HatchType As Short

    Public SPflgPreview As Short
    Public fileN As Integer
    Public SPi As Integer
    Public SPflgNchi As Short
    Public SPflgQu As Short
    Public SPflgQa As Short
    Public SPQaType As Short
    Public flgUnity As Short
    Public SPIntKeta As Short
    Public SPRoundMeth As Short
    Public SPHyojiCalc As Short

    Public TestName As String
    ''' <summary>
    ''' Holds the first field of the last file read and is tested by each reader.
    ''' </summary>
    Public FileVer As String

    Public HenkouFlg As Short
    Public SiyoubanFlg As Short
    Public Siyouban As Short
    Public SVName As String
    Public OFName As String
    Public ProgOwner As String
    Public WLFname As String
    Public UserNum As String

    Public Kenmei As String
    Public Bangou As String
    Public Gappi As String
    Public Tenko As String
    Public SikenP As String
    Public Saika As String
    Public Kaiten As String
    Public Tokki As String
    ''' <summary>
    ''' Rows hold, per record: 0 load, 1 half-rotations, 2 depth in m, 3 penetration in cm, 4 Nsw, 5
    ''' converted N, 6 qu and 7 qa.
    ''' </summary>
    Public Swdata(8, 500) As Single
    ''' <summary>
    ''' Row 0 is the class string that picks the converted-N formula; row 1 is the remark text.
    ''' </summary>
    Public Swkiji(2, 500) As String
    Public inidata(50) As String
    Public TokkiFont As Single

    ''' <summary>
    ''' Number of loaded rows; every loop over Swdata and Swkiji runs from 0 to N1 - 1.
    ''' </summary>
    Public N1 As Integer
    ''' <summary>
    ''' Depth of the last row, set by SWDcalc and used for the short-depth ")" marks.
    ''' </summary>
    Public DPT As Single
    Public LpNO(10) As Integer
    Public TLpNO(10) As Integer
    Public cx(60) As Single
    Public cy(20) As Single

    Public flgSeqPri As Short
    Public flgNchi As Short
    Public flgQu As Short
    Public flgQa As Short
    ''' <summary>
    ''' 1 selects the 75 cm load-and-Nsw qa method and 0 the 2 m Nsw method; any other value leaves
    ''' qa uncomputed.
    ''' </summary>
    Public QaType As Short
    Public ChangeTxt As String
    Public ChangeFlg As Short
    Public CalCautTxt(1, 2) As String

    Public IntKeta As Short
    Public RoundMeth As Short
    Public HyojiCalc As Short
    Public Sankochi As Short
    ''' <summary>
    ''' Indexed by QaType; a window top closer to the final depth than this value gets the ")" mark.
    ''' </summary>
    Public SankoDp(2) As Single

    Public ClmRGB(5, 2) As Short
    Public GCol(5) As Short
    Public GraphSel As Short
    Public PLWid2(5) As Single
    Public CustomCol(15) As Integer
    Public BackColType As Short
    Public FunoDraw As Short
    ''' <summary>
    ''' Stored in Nsw, converted N and qu for rows with zero penetration.
    ''' </summary>
    Public OvFlVal As Single
    Public ex10(5) As Decimal
    Public TxtWriteFlg As Short
    ''' <summary>
    ''' Heading grid filled by PrintTxtSet, with rows 0 to 6 used there.
    ''' </summary>
    Public DDtxt(10, 20) As String


End Module
