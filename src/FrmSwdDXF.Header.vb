' Builds a DXF drawing as arrays of group-code and value strings and writes them out. DXFHeader
' fills the fixed parts into separate arrays and records each array's last index: the HEADER
' section, the LTYPE, STYLE and LAYER tables, an empty BLOCKS section, and the opening and closing
' of ENTITIES. dxText appends one TEXT entity to Entity1, and DXFOutput prints every array in
' section order. The arrays, their end indices, the shared cursor DXi and the handle counter
' HandleNum are form state. Because DXFHeader reuses DXi, entities are added after it and
' DXFOutput comes last. The remaining handlers flag DXF settings as changed, normalise numeric
' input on leaving a field, and move focus on Enter.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class FrmSwdDXF
#Region " DXF出力 "
    ''' <summary>
    ''' Appends one TEXT entity to Entity1 as consecutive code/value pairs, starting at DXi + 1 and
    ''' leaving DXi on the text string, so DXFOutput's 0 To DXi loop includes it. Layer, colour,
    ''' position, height, width factor, rotation and text are read from the form fields dxLay,
    ''' dxLCol, dxX(0), dxY(0), dxCSz, dxMojiSz(6), dxRot and dxMoji, so these must be set before
    ''' each call.
    ''' </summary>
    Private Sub dxText()
        '[ DXF 出力：TEXT ]
        On Error GoTo dxTextEx
        DXi = DXi + 1 : Entity1(DXi) = "  0"
        DXi = DXi + 1 : Entity1(DXi) = "TEXT"
        ' Each entity takes the next handle, written in group 5 as uppercase hexadecimal;
        ' HandleNum 255 becomes "FF". The counter is shared with DXFHeader's table records, so
        ' table and entity handles come from one rising sequence.
        HandleNum += 1
        DXi = DXi + 1 : Entity1(DXi) = "  5"
        DXi = DXi + 1 : Entity1(DXi) = Convert.ToString(HandleNum, 16).ToUpper
        DXi = DXi + 1 : Entity1(DXi) = "  8"
        DXi = DXi + 1 : Entity1(DXi) = dxLay
        DXi = DXi + 1 : Entity1(DXi) = " 62"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxLCol, "0")
        DXi = DXi + 1 : Entity1(DXi) = " 10"
        ' The point and the height are multiplied by dxfHoseichi and given three decimals; dxX(0)
        ' = 12.5 with dxfHoseichi = 1.2 gives "15.000".
        DXi = DXi + 1 : Entity1(DXi) = Format(dxX(0) * dxfHoseichi, "0.000")
        DXi = DXi + 1 : Entity1(DXi) = " 20"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxY(0) * dxfHoseichi, "0.000")
        DXi = DXi + 1 : Entity1(DXi) = " 40"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxCSz * dxfHoseichi, "0.000")
        DXi = DXi + 1 : Entity1(DXi) = " 41"
        ' Unlike the point and height above, the width factor (group 41) and rotation (group 50)
        ' are not multiplied by dxfHoseichi.
        DXi = DXi + 1 : Entity1(DXi) = Format(dxMojiSz(6), "0.00")
        DXi = DXi + 1 : Entity1(DXi) = " 50"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxRot, "0.0")
        DXi = DXi + 1 : Entity1(DXi) = "  1"
        DXi = DXi + 1 : Entity1(DXi) = dxMoji
        On Error GoTo 0
        Exit Sub
dxTextEx:
        ' Error 9 is subscript out of range. When DXi has passed the end of Entity1, the array
        ' grows by 10000 slots, keeping its contents, and Resume reruns the assignment that
        ' failed. The increment before the colon is a separate statement that already ran, so DXi
        ' is not advanced twice. Any other error falls through to End Sub with the pairs already
        ' written kept.
        If Err.Number = 9 And DXi > MaxEntt Then
            MaxEntt += 10000
            ReDim Preserve Entity1(MaxEntt)
            Resume
        End If
    End Sub
    '
    Private Sub DXFHeader()
        '[ DXF 出力：ヘッダー ]
        Dim dxLO(20) As String '線分名レイヤー用
        ' dxL holds the configured layer names and dxLO the de-duplicated list that becomes the
        ' LAYER table; dxLw holds width strings stored beside them.
        Dim dxL(20) As String
        Dim dxLw(20) As String '線分名線幅
        '
        'Header
        DXi = 0 : Header0(DXi) = "999"
        ' Group 999 is a DXF comment line, which readers skip.
        DXi = DXi + 1 : Header0(DXi) = "Sweden1 by DorteNor"
        DXi = DXi + 1 : Header0(DXi) = "  0"
        DXi = DXi + 1 : Header0(DXi) = "SECTION"
        DXi = DXi + 1 : Header0(DXi) = "  2"
        DXi = DXi + 1 : Header0(DXi) = "HEADER"
        DXi = DXi + 1 : Header0(DXi) = "  9"
        DXi = DXi + 1 : Header0(DXi) = "$ACADVER"
        DXi = DXi + 1 : Header0(DXi) = "  1"
        DXi = DXi + 1 : Header0(DXi) = "AC1009"
        DXi = DXi + 1 : Header0(DXi) = "  9"
        DXi = DXi + 1 : Header0(DXi) = "$INSBASE"
        DXi = DXi + 1 : Header0(DXi) = " 10"
        DXi = DXi + 1 : Header0(DXi) = "0"
        DXi = DXi + 1 : Header0(DXi) = " 20"
        DXi = DXi + 1 : Header0(DXi) = "0"
        DXi = DXi + 1 : Header0(DXi) = " 30"
        DXi = DXi + 1 : Header0(DXi) = "0"
        DXi = DXi + 1 : Header0(DXi) = "  9"
        DXi = DXi + 1 : Header0(DXi) = "$EXTMIN"
        DXi = DXi + 1 : Header0(DXi) = " 10"
        DXi = DXi + 1 : Header0(DXi) = "0"
        DXi = DXi + 1 : Header0(DXi) = " 20"
        DXi = DXi + 1 : Header0(DXi) = "0"
        DXi = DXi + 1 : Header0(DXi) = "  9"
        DXi = DXi + 1 : Header0(DXi) = "$EXTMAX"
        DXi = DXi + 1 : Header0(DXi) = " 10"
        ' Extents and limits are 420 by 297 times DxfScl, rounded to whole units; DxfScl = 2 gives
        ' "840" and "594".
        DXi = DXi + 1 : Header0(DXi) = Format(420 * DxfScl, "0")
        DXi = DXi + 1 : Header0(DXi) = " 20"
        DXi = DXi + 1 : Header0(DXi) = Format(297 * DxfScl, "0")
        DXi = DXi + 1 : Header0(DXi) = "  9"
        DXi = DXi + 1 : Header0(DXi) = "$LIMMIN"
        DXi = DXi + 1 : Header0(DXi) = " 10"
        DXi = DXi + 1 : Header0(DXi) = "0"
        DXi = DXi + 1 : Header0(DXi) = " 20"
        DXi = DXi + 1 : Header0(DXi) = "0"
        DXi = DXi + 1 : Header0(DXi) = "  9"
        DXi = DXi + 1 : Header0(DXi) = "$LIMMAX"
        DXi = DXi + 1 : Header0(DXi) = " 10"
        DXi = DXi + 1 : Header0(DXi) = Format(420 * DxfScl, "0")
        DXi = DXi + 1 : Header0(DXi) = " 20"
        DXi = DXi + 1 : Header0(DXi) = Format(297 * DxfScl, "0")
        DXi = DXi + 1 : Header0(DXi) = "  9"
        DXi = DXi + 1 : Header0(DXi) = "$LTSCALE"
        DXi = DXi + 1 : Header0(DXi) = " 40"
        DXi = DXi + 1 : Header0(DXi) = "1"
        DXi = DXi + 1 : Header0(DXi) = "  0"
        DXi = DXi + 1 : Header0(DXi) = "ENDSEC"
        Hdr0 = DXi
        '
        'Tables_LTYPE
        '
        'LTYPE Define
        DXi = -1
        ' Tables0 opens the TABLES section. The section stays open through Tables1 and closes only
        ' at the ENDSEC near the end of Tables2, so the three arrays must be printed back to back.
        DXi = DXi + 1 : Tables0(DXi) = "  0"
        DXi = DXi + 1 : Tables0(DXi) = "SECTION"
        DXi = DXi + 1 : Tables0(DXi) = "  2"
        DXi = DXi + 1 : Tables0(DXi) = "TABLES"
        DXi = DXi + 1 : Tables0(DXi) = "  0"
        DXi = DXi + 1 : Tables0(DXi) = "TABLE"
        DXi = DXi + 1 : Tables0(DXi) = "  2"
        DXi = DXi + 1 : Tables0(DXi) = "LTYPE"
        HandleNum += 1
        DXi = DXi + 1 : Tables0(DXi) = "  5"
        ' The LTYPE table record takes a handle before its entries, so handles rise in the order
        ' records appear in the file.
        DXi = DXi + 1 : Tables0(DXi) = Convert.ToString(HandleNum, 16).ToUpper
        DXi = DXi + 1 : Tables0(DXi) = " 70"
        ' Group 70 is the table's entry count: the one fixed entry below plus the four written by
        ' the Enj loop. It has to follow that loop's range.
        DXi = DXi + 1 : Tables0(DXi) = "     5"
        DXi = DXi + 1 : Tables0(DXi) = "  0"
        DXi = DXi + 1 : Tables0(DXi) = "LTYPE"
        HandleNum += 1
        DXi = DXi + 1 : Tables0(DXi) = "  5"
        DXi = DXi + 1 : Tables0(DXi) = Convert.ToString(HandleNum, 16).ToUpper
        DXi = DXi + 1 : Tables0(DXi) = "  2"
        ' Entry 0 has no dash pattern: 73 gives 0 elements and 40 a zero total length, so it draws
        ' as a solid line.
        DXi = DXi + 1 : Tables0(DXi) = LTypeTxt(0)
        DXi = DXi + 1 : Tables0(DXi) = " 70"
        DXi = DXi + 1 : Tables0(DXi) = "    64"
        DXi = DXi + 1 : Tables0(DXi) = "  3"
        DXi = DXi + 1 : Tables0(DXi) = LTypeName(0)
        DXi = DXi + 1 : Tables0(DXi) = " 72"
        DXi = DXi + 1 : Tables0(DXi) = "    65"
        DXi = DXi + 1 : Tables0(DXi) = " 73"
        DXi = DXi + 1 : Tables0(DXi) = "     0"
        DXi = DXi + 1 : Tables0(DXi) = " 40"
        DXi = DXi + 1 : Tables0(DXi) = "0.0"
        '
        For Enj = 1 To 4
            'LTYPE ラインパターン情報 Standard.shxバージョン
            Dim strWk() As String : Dim dbs1 As Single : dbs1 = 0.0#
            ' Each pattern is a space-separated list of signed dash lengths in dots. Two spaces in
            ' a row yield an empty element, which Val reads as 0, adding a zero-length element to
            ' the count.
            strWk = VB.Split(dxfLinePat(Enj), " ")
            For Eni = 0 To UBound(strWk)
                ' Group 40 needs the total pattern length, so the absolute values are summed
                ' before the entry is written; dbs1 is reset on each pass.
                dbs1 = dbs1 + Math.Abs(Val(strWk(Eni))) ' ドット数の累計
            Next
            'LTYPE Define
            DXi = DXi + 1 : Tables0(DXi) = "  0"
            DXi = DXi + 1 : Tables0(DXi) = "LTYPE"
            HandleNum += 1
            DXi = DXi + 1 : Tables0(DXi) = "  5"
            DXi = DXi + 1 : Tables0(DXi) = Convert.ToString(HandleNum, 16).ToUpper
            DXi = DXi + 1 : Tables0(DXi) = "  2"
            DXi = DXi + 1 : Tables0(DXi) = LTypeTxt(Enj)
            DXi = DXi + 1 : Tables0(DXi) = " 70"
            DXi = DXi + 1 : Tables0(DXi) = "    64"
            DXi = DXi + 1 : Tables0(DXi) = "  3"
            DXi = DXi + 1 : Tables0(DXi) = LTypeName(Enj)
            DXi = DXi + 1 : Tables0(DXi) = " 72"
            DXi = DXi + 1 : Tables0(DXi) = "    65"
            DXi = DXi + 1 : Tables0(DXi) = " 73"
            ' Worked case: pattern "4 -2" with dxfHoseichi = 1 and dxDotPich = 0.5 gives 73 = "2",
            ' 40 = (4 + 2) × 0.5 = "3.0000", then 49 = "2.0000" and "-1.0000". Each 49 keeps its
            ' sign, and only the 40 total uses absolute values.
            DXi = DXi + 1 : Tables0(DXi) = Format(UBound(strWk) + 1, "0")
            DXi = DXi + 1 : Tables0(DXi) = " 40"
            DXi = DXi + 1 : Tables0(DXi) = Format(dbs1 * dxfHoseichi * dxDotPich, "0.0000")
            For Eni = 0 To UBound(strWk)
                DXi = DXi + 1 : Tables0(DXi) = " 49"
                DXi = DXi + 1 : Tables0(DXi) = Format(Val(strWk(Eni)) * dxfHoseichi * dxDotPich, "0.0000")
            Next
        Next
        DXi = DXi + 1 : Tables0(DXi) = "  0"
        DXi = DXi + 1 : Tables0(DXi) = "ENDTAB"
        ' Tables0 ends with ENDTAB only; Tbls(0) saves its last index for DXFOutput.
        Tbls(0) = DXi
        '
        'Tables_STYLE
        Tables1(0) = "  0" : Tables1(1) = "TABLE"
        ' The STYLE table has a fixed 38 entries, indices 0 to 37, and Tbls(1) is set to that
        ' literal 37, so adding or removing pairs here means changing it as well.
        Tables1(2) = "  2" : Tables1(3) = "STYLE"
        HandleNum += 1
        Tables1(4) = "  5" : Tables1(5) = Convert.ToString(HandleNum, 16).ToUpper
        Tables1(6) = "100" : Tables1(7) = "AcDbSymbolTable"
        Tables1(8) = " 70" : Tables1(9) = "     1"
        Tables1(10) = "  0" : Tables1(11) = "STYLE"
        HandleNum += 1
        Tables1(12) = "  5" : Tables1(13) = Convert.ToString(HandleNum, 16).ToUpper
        Tables1(14) = "100" : Tables1(15) = "AcDbSymbolTableRecord"
        Tables1(16) = "100" : Tables1(17) = "AcDbTextStyleTableRecord"
        Tables1(18) = "  2" : Tables1(19) = "STANDARD"
        Tables1(20) = " 70" : Tables1(21) = "     0"
        Tables1(22) = " 40" : Tables1(23) = "0.0"
        Tables1(24) = " 41" : Tables1(25) = "1.0"
        Tables1(26) = " 50" : Tables1(27) = "0.0"
        Tables1(28) = " 71" : Tables1(29) = "     0"
        Tables1(30) = " 42" : Tables1(31) = "0.2"
        ' Height 0.0 in group 40 above leaves text height to each TEXT entity's own group 40.
        ' Fonts are txt with bigfont.shx as the big font.
        Tables1(32) = "  3" : Tables1(33) = "txt"
        Tables1(34) = "  4" : Tables1(35) = "bigfont.shx"
        Tables1(36) = "  0" : Tables1(37) = "ENDTAB"
        Tbls(1) = 37
        '
        'Tables_LAYER
        For Eni = 0 To 9
            ' Only dxfLayer(0) to dxfLayer(9) are copied.
            dxL(Eni) = dxfLayer(Eni) : dxLw(Eni) = CStr(dxfWidth(Eni))
        Next
        Dim KNum As Single : KNum = 0.0#
        Dim Jmx, Kmx As Short
        ' With flgNchi = 0 only layers 0 to 6 are used; any other value adds layers 7 to 9.
        If flgNchi = 0 Then
            Jmx = 6
        Else
            Jmx = 9
        End If
        ' Finds the first non-empty name in range and seeds dxLO(0) with it. If all are empty,
        ' dxLO(0) stays empty and Kmx stays 0, so the next loop starts at index 1 and finds
        ' nothing to add.
        For Eni = 0 To Jmx
            If Not dxL(Eni) = "" Then
                dxLO(0) = dxL(Eni) : Kmx = Eni : dxLw(0) = CStr(dxfWidth(Eni))
                Exit For
            End If
        Next
        For Eni = Kmx + 1 To Jmx
            If Not dxL(Eni) = "" Then
                ' Linear search of the names kept so far. A For loop that runs to completion
                ' leaves Enj at KNum + 1, so Enj > KNum means no match and the name is appended. A
                ' match exits early with Enj ≤ KNum, and the duplicate is dropped.
                For Enj = 0 To KNum
                    If dxLO(Enj) = dxL(Eni) Then Exit For
                Next
                If Enj > KNum Then
                    KNum = KNum + 1 : dxLO(KNum) = dxL(Eni) : dxLw(KNum) = CStr(dxfWidth(Eni))
                End If
            End If
        Next
        ' ADD_LINE is always placed after the kept names. Example: names A, "", B, A, C in range
        ' give dxLO = A, B, C, ADD_LINE with KNum = 2, and group 70 below becomes KNum + 2 = "4".
        dxLO(KNum + 1) = "ADD_LINE"
        'LAYER Define
        Tables2(0) = "  0" : Tables2(1) = "TABLE"
        Tables2(2) = "  2" : Tables2(3) = "LAYER"
        HandleNum += 1
        Tables2(4) = "  5" : Tables2(5) = Convert.ToString(HandleNum, 16).ToUpper
        Tables2(6) = " 70" : Tables2(7) = Format(KNum + 2, "0")
        ' LNum starts at 7, the last index filled above, and each layer record appends 16 entries
        ' after it.
        Dim LNum As Short : LNum = 7
        For lyNo As Integer = 0 To CInt(KNum + 1)
            ' The check can skip only dxLO(0), when no configured name was found, since later
            ' slots are filled by construction. Every layer gets flag 64, colour 7 and the
            ' CONTINUOUS linetype.
            If Not dxLO(lyNo) = "" Then
                LNum = LNum + 1 : Tables2(LNum) = "  0"
                LNum = LNum + 1 : Tables2(LNum) = "LAYER"
                HandleNum += 1
                LNum = LNum + 1 : Tables2(LNum) = "  5"
                LNum = LNum + 1 : Tables2(LNum) = Convert.ToString(HandleNum, 16).ToUpper
                LNum = LNum + 1 : Tables2(LNum) = "100"
                LNum = LNum + 1 : Tables2(LNum) = "AcDbSymbolTableRecord"
                LNum = LNum + 1 : Tables2(LNum) = "100"
                LNum = LNum + 1 : Tables2(LNum) = "AcDbLayerTableRecord"
                LNum = LNum + 1 : Tables2(LNum) = "  2"
                LNum = LNum + 1 : Tables2(LNum) = dxLO(lyNo)
                LNum = LNum + 1 : Tables2(LNum) = " 70"
                LNum = LNum + 1 : Tables2(LNum) = "   64"
                LNum = LNum + 1 : Tables2(LNum) = " 62"
                LNum = LNum + 1 : Tables2(LNum) = "    7"
                LNum = LNum + 1 : Tables2(LNum) = "  6"
                LNum = LNum + 1 : Tables2(LNum) = "CONTINUOUS"
            End If
        Next
        LNum = LNum + 1 : Tables2(LNum) = "  0"
        LNum = LNum + 1 : Tables2(LNum) = "ENDTAB"
        ' This ENDSEC closes the TABLES section opened in Tables0.
        LNum = LNum + 1 : Tables2(LNum) = "  0"
        LNum = LNum + 1 : Tables2(LNum) = "ENDSEC"
        Tbls(2) = LNum
        '
        'Blocks
        Blocks0(0) = "  0"
        ' BLOCKS is written as an empty section, and Blks0 = 5 is its last index.
        Blocks0(1) = "SECTION"
        Blocks0(2) = "  2"
        Blocks0(3) = "BLOCKS"
        Blocks0(4) = "  0"
        Blocks0(5) = "ENDSEC"
        Blks0 = 5
        'Entities
        Entity0(0) = "  0"
        ' Entity0 opens ENTITIES and Entity9 closes it and ends the file. The entities themselves
        ' sit in Entity1, which DXFOutput prints between the two.
        Entity0(1) = "SECTION"
        Entity0(2) = "  2"
        Entity0(3) = "ENTITIES"
        Etty(0) = 3
        '
        Entity9(0) = "  0"
        Entity9(1) = "ENDSEC"
        Entity9(2) = "  0"
        Entity9(3) = "EOF"
        Etty(9) = 3
    End Sub
    '
    Private Sub DXFOutput()
        '[ DXF 出力 ]
        Dim lnNo As Integer
        ' OpenMode.Output creates the file at DxfName or overwrites an existing one. Each array is
        ' then printed from index 0 to its recorded last index, one string per line, giving the
        ' alternating code and value lines of DXF.
        Dim intFr As Integer : intFr = FreeFile()
        FileOpen(intFr, DxfName, OpenMode.Output)
        For lnNo = 0 To Hdr0 : PrintLine(intFr, Header0(lnNo)) : Next
        For lnNo = 0 To Tbls(0) : PrintLine(intFr, Tables0(lnNo)) : Next
        For lnNo = 0 To Tbls(1) : PrintLine(intFr, Tables1(lnNo)) : Next
        For lnNo = 0 To Tbls(2) : PrintLine(intFr, Tables2(lnNo)) : Next
        For lnNo = 0 To Blks0 : PrintLine(intFr, Blocks0(lnNo)) : Next
        For lnNo = 0 To Etty(0) : PrintLine(intFr, Entity0(lnNo)) : Next
        ' Entity1 is bounded by DXi, so DXi must hold the last entity index when this runs; right
        ' after DXFHeader it holds the last Tables0 index instead.
        For lnNo = 0 To DXi : PrintLine(intFr, Entity1(lnNo)) : Next
        For lnNo = 0 To Etty(9) : PrintLine(intFr, Entity9(lnNo)) : Next
        FileClose(intFr)
    End Sub
#End Region
    '
    Private Sub CmbScale_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbScale.SelectedIndexChanged
        '[ DXF:倍率 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Enter moves focus along a fixed chain: CmbScale, TxbHoseichi, TxbKijunX, TxbKijunY,
    ''' TxbClmWid, TxbFlgDeg, TxbSwOfSet, ChkSWrev, TxbWwsw, TxbWnsw1, TxbWnsw2, TxbNOfSet, ChkNrev,
    ''' TxbNmax, TxbNdiv, TxbNwidth. Each TextChanged, CheckedChanged or SelectedIndexChanged
    ''' handler sets DxfHenkou = 1 to flag that DXF settings changed.
    ''' </summary>
    Private Sub CmbScale_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CmbScale.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbHoseichi.Focus()
    End Sub
    '
    Private Sub TxbHoseichi_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbHoseichi.TextChanged
        '[ DXF:補正値 ]
        DxfHenkou = 1
    End Sub
    Private Sub TxbHoseichi_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbHoseichi.Leave
        Dim numWk As Single
        ' An empty or non-numeric field falls back to 1.0; numbers are read in the current
        ' culture. Reformatting, for example "1" to "1.000", changes the text and so raises
        ' TextChanged, which sets DxfHenkou again.
        If Not Single.TryParse(TxbHoseichi.Text, numWk) Then numWk = 1.0#
        TxbHoseichi.Text = Format(numWk, "0.000")
    End Sub
    Private Sub TxbHoseichi_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbHoseichi.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbKijunX.Focus()
    End Sub
    '
    Private Sub TxbKijunX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbKijunX.TextChanged
        '[ DXF:製造基準位置X ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Same rule as TxbHoseichi_Leave, with a fallback of 20 and one decimal: "abc" becomes "20.0"
    ''' and "12.34" becomes "12.3".
    ''' </summary>
    Private Sub TxbKijunX_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbKijunX.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbKijunX.Text, numWk) Then numWk = 20.0#
        TxbKijunX.Text = Format(numWk, "0.0")
    End Sub
    Private Sub TxbKijunX_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbKijunX.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbKijunY.Focus()
    End Sub
    '
    Private Sub TxbKijunY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbKijunY.TextChanged
        '[ DXF:製造基準位置Y ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Fallback 20 and one decimal, as for TxbKijunX.
    ''' </summary>
    Private Sub TxbKijunY_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbKijunY.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbKijunY.Text, numWk) Then numWk = 20.0#
        TxbKijunY.Text = Format(numWk, "0.0")
    End Sub
    Private Sub TxbKijunY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbKijunY.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbClmWid.Focus()
    End Sub
    '
    Private Sub TxbClmWid_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbClmWid.TextChanged
        '[ DXF:コラム幅 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Fallback 6 and one decimal, so an empty field becomes "6.0".
    ''' </summary>
    Private Sub TxbClmWid_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbClmWid.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbClmWid.Text, numWk) Then numWk = 6.0#
        TxbClmWid.Text = Format(numWk, "0.0")
    End Sub
    Private Sub TxbClmWid_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbClmWid.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbFlgDeg.Focus()
    End Sub
    '
    Private Sub TxbFlgDeg_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbFlgDeg.TextChanged
        '[ DXF:フランジ角 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Fallback 20 and one decimal, so an entry of "30" becomes "30.0".
    ''' </summary>
    Private Sub TxbFlgDeg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbFlgDeg.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbFlgDeg.Text, numWk) Then numWk = 20.0#
        TxbFlgDeg.Text = Format(numWk, "0.0")
    End Sub
    Private Sub TxbFlgDeg_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbFlgDeg.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbSwOfSet.Focus()
    End Sub
    '
    Private Sub TxbSwOfSet_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbSwOfSet.TextChanged
        '[ DXF:スイングぶれイン量 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Fallback 20 and one decimal; negative entries parse and are kept.
    ''' </summary>
    Private Sub TxbSwOfSet_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbSwOfSet.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbSwOfSet.Text, numWk) Then numWk = 20.0#
        TxbSwOfSet.Text = Format(numWk, "0.0")
    End Sub
    Private Sub TxbSwOfSet_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbSwOfSet.KeyPress
        If eventArgs.KeyChar = vbCr Then ChkSWrev.Focus()
    End Sub
    '
    Private Sub ChkSWrev_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkSWrev.CheckedChanged
        '[ DXF:スイングぶれ反転 ]
        DxfHenkou = 1
    End Sub
    Private Sub ChkSWrev_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles ChkSWrev.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbWwsw.Focus()
    End Sub
    '
    Private Sub TxbWwsw_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbWwsw.TextChanged
        '[ DXF:ぶれ幅 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Fallback 10 and one decimal.
    ''' </summary>
    Private Sub TxbWwsw_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbWwsw.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbWwsw.Text, numWk) Then numWk = 10.0#
        TxbWwsw.Text = Format(numWk, "0.0")
    End Sub
    Private Sub TxbWwsw_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbWwsw.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbWnsw1.Focus()
    End Sub
    '
    Private Sub TxbWnsw1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbWnsw1.TextChanged
        '[ DXF:ぶれ幅上 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Fallback 10 and one decimal.
    ''' </summary>
    Private Sub TxbWnsw1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbWnsw1.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbWnsw1.Text, numWk) Then numWk = 10.0#
        TxbWnsw1.Text = Format(numWk, "0.0")
    End Sub
    Private Sub TxbWnsw1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbWnsw1.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbWnsw2.Focus()
    End Sub
    '
    Private Sub TxbWnsw2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbWnsw2.TextChanged
        '[ DXF:ぶれ幅下 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Fallback 15 and one decimal, unlike the 10 used for TxbWnsw1.
    ''' </summary>
    Private Sub TxbWnsw2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbWnsw2.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbWnsw2.Text, numWk) Then numWk = 15.0#
        TxbWnsw2.Text = Format(numWk, "0.0")
    End Sub
    Private Sub TxbWnsw2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbWnsw2.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbNOfSet.Focus()
    End Sub
    '
    Private Sub TxbNOfSet_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbNOfSet.TextChanged
        '[ DXF:N組幅等間隔ずれ量 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Fallback 20 and one decimal.
    ''' </summary>
    Private Sub TxbNOfSet_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbNOfSet.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbNOfSet.Text, numWk) Then numWk = 20.0#
        TxbNOfSet.Text = Format(numWk, "0.0")
    End Sub
    Private Sub TxbNOfSet_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbNOfSet.KeyPress
        If eventArgs.KeyChar = vbCr Then ChkNrev.Focus()
    End Sub
    '
    Private Sub ChkNrev_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkNrev.CheckedChanged
        '[ DXF:N組幅等間隔反転 ]
        DxfHenkou = 1
    End Sub
    Private Sub ChkNrev_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles ChkNrev.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbNmax.Focus()
    End Sub
    '
    Private Sub TxbNmax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbNmax.TextChanged
        '[ DXF:最大数 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' The value is parsed as Single but shown with no decimals, so a fractional entry is rounded
    ''' in the text: "12.6" becomes "13". The fallback is 50.
    ''' </summary>
    Private Sub TxbNmax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbNmax.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbNmax.Text, numWk) Then numWk = 50.0#
        TxbNmax.Text = Format(numWk, "0")
    End Sub
    Private Sub TxbNmax_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbNmax.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbNdiv.Focus()
    End Sub
    '
    Private Sub TxbNdiv_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbNdiv.TextChanged
        '[ DXF:区分数 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Same whole-number display as TxbNmax, with a fallback of 10.
    ''' </summary>
    Private Sub TxbNdiv_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbNdiv.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbNdiv.Text, numWk) Then numWk = 10.0#
        TxbNdiv.Text = Format(numWk, "0")
    End Sub
    Private Sub TxbNdiv_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxbNdiv.KeyPress
        If eventArgs.KeyChar = vbCr Then TxbNwidth.Focus()
    End Sub
    '
    Private Sub TxbNwidth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbNwidth.TextChanged
        '[ DXF:NY幅 ]
        DxfHenkou = 1
    End Sub
    ''' <summary>
    ''' Fallback 25 and one decimal.
    ''' </summary>
    Private Sub TxbNwidth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxbNwidth.Leave
        Dim numWk As Single
        If Not Single.TryParse(TxbNwidth.Text, numWk) Then numWk = 25.0#
        TxbNwidth.Text = Format(numWk, "0.0")
    End Sub
End Class
