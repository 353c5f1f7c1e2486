' Manages the record-entry side of the form. It merges the current grid row with the one below it
' and can undo that merge, clears the form for a new record, resets shared state and display
' defaults, and writes and reads key=value settings in SWDSET.INI under DefDirTxt. BtnCombLo_Click
' saves both rows into tpData and tpKiji before merging, and BtnCombRet_Click rebuilds them from
' those same arrays. The undo button is enabled only by a merge and is disabled by an undo or by
' entering a header box. The header text boxes set HenkouFlg to 1 whenever their text changes, and
' pressing Enter moves focus along a fixed chain of boxes. InitRead overwrites only the keys it
' finds, so any setting missing from the file keeps the value it held before the call.
Partial Public Class SwedenMain

#Region "  Functions  "

    Private Sub BtnCombLo_Click(sender As Object, e As EventArgs) Handles BtnCombLo.Click
        ' For example, with Rows.Count 4 (three data rows plus the new-entry row), Grid1NowRow 1
        ' passes because 3 > 2, while Grid1NowRow 2 stops because 3 > 3 is false.
        With CustomDataGridView1
            ' A merge needs a row below the current one, not counting the blank new-entry row, so on
            ' the last row nothing happens.
            If Not .Rows.Count - 1 > Grid1NowRow + 1 Then Exit Sub

            Dim i As Integer

            ' Snapshots the current row (i = 0) and the row below it (i = 1) into tpData(column,
            ' i) and tpKiji(0 or 1, i) before any cell is overwritten; BtnCombRet_Click restores
            ' the rows from exactly this snapshot.
            For i = 0 To 1
                Dim k As Integer

                For k = 0 To 2
                    ' Nothing and empty cells are stored as 0 so that CSng never sees them, but a
                    ' cell holding non-numeric text makes CSng raise an exception.
                    If .Rows(Grid1NowRow + i).Cells(k).Value Is Nothing Then
                        tpData(k, i) = 0
                    ElseIf .Rows(Grid1NowRow + i).Cells(k).Value.ToString = "" Then
                        tpData(k, i) = 0.0
                    Else
                        tpData(k, i) = CSng(.Rows(Grid1NowRow + i).Cells(k).Value)
                    End If
                Next

                ' Missing text becomes "" so the emptiness test and the concatenation of column 4
                ' below always get a string.
                If .Rows(Grid1NowRow + i).Cells(3).Value Is Nothing Then
                    tpKiji(0, i) = ""
                Else
                    tpKiji(0, i) = CStr(.Rows(Grid1NowRow + i).Cells(3).Value)
                End If

                If .Rows(Grid1NowRow + i).Cells(4).Value Is Nothing Then
                    tpKiji(1, i) = ""
                Else
                    tpKiji(1, i) = CStr(.Rows(Grid1NowRow + i).Cells(4).Value)
                End If
            Next

            ' The merged row keeps column 0 from the upper row, adds the two column 1 values, and
            ' takes column 2 from the lower row; e.g. (1.0, 0.5, 1.5) over (1.5, 0.5, 2.0) gives
            ' (1.0, 1.0, 2.0).
            .Rows(Grid1NowRow).Cells(0).Value = tpData(0, 0)
            .Rows(Grid1NowRow).Cells(1).Value = tpData(1, 0) + tpData(1, 1)
            .Rows(Grid1NowRow).Cells(2).Value = tpData(2, 1)
            .Rows(Grid1NowRow).Cells(3).Value = tpKiji(0, 0)

            ' An empty upper text takes the lower text alone, which avoids a leading space;
            ' otherwise the two are joined with a space even when the lower one is empty, so "x"
            ' and "" give "x ".
            If tpKiji(1, 0) = "" Then
                .Rows(Grid1NowRow).Cells(4).Value = tpKiji(1, 1)
            Else
                .Rows(Grid1NowRow).Cells(4).Value = tpKiji(1, 0) + " " + tpKiji(1, 1)
            End If

            ' The lower row is removed only after every read and write, because removing it shifts
            ' the indices of all later rows.
            .Rows.RemoveAt(Grid1NowRow + 1)
        End With

        ' Enables undo for this merge only; the snapshot is overwritten by the next merge.
        BtnCombRet.Enabled = True

        CustomDataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Inserting a blank row at Grid1NowRow pushes the merged row down, and the increment keeps
    ''' Grid1NowRow pointing at it; the loop then writes snapshot row 0 into the new row above and
    ''' snapshot row 1 over the merged row. This assumes Grid1NowRow has not moved since the merge.
    ''' Cells that were blank come back as 0, not as blank.
    ''' </summary>
    Private Sub BtnCombRet_Click(sender As Object, e As EventArgs) Handles BtnCombRet.Click
        With CustomDataGridView1
            Dim i As Integer

            .Rows.Insert(Grid1NowRow, 1)
            Grid1NowRow += 1

            For i = 0 To 1
                Dim k As Integer

                For k = 0 To 2
                    .Rows(Grid1NowRow - 1 + i).Cells(k).Value = tpData(k, i)
                Next
                .Rows(Grid1NowRow - 1 + i).Cells(3).Value = tpKiji(0, i)
                .Rows(Grid1NowRow - 1 + i).Cells(4).Value = tpKiji(1, i)
            Next
        End With

        ' Disabling itself stops one snapshot from being inserted twice.
        BtnCombRet.Enabled = False

        CustomDataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Clears the four header boxes and the grid, and sets N1 back to 1. Clearing the boxes can
    ''' raise their TextChanged handlers, which set HenkouFlg to 1, so HenkouFlg is reset only
    ''' afterwards.
    ''' </summary>
    Private Sub SinkiData()
        TxbNumber.Text = ""
        TxbDate.Text = ""
        TxbTenki.Text = ""
        TxbTokki.Text = ""
        CustomDataGridView1.Rows.Clear()
        N1 = 1

        HenkouFlg = 0

        ' The title becomes TestName followed by the new-data suffix.
        Me.Text = TestName + " - 新規データ"
    End Sub

    ''' <summary>
    ''' Resets the header strings, display flags, N1 and TokkiFont. Array.Clear zeroes Swdata and
    ''' Swkiji in place without resizing them; numeric elements become 0 and string elements become
    ''' Nothing rather than "".
    ''' </summary>
    Public Sub InitSet()
        Kenmei = ""
        Gappi = ""
        SikenP = ""
        Saika = ""
        Kaiten = ""

        flgNchi = 0
        flgQu = 0
        flgQa = 0
        QaType = 0

        N1 = 1

        TokkiFont = 9.0
        HenkouFlg = 0

        Array.Clear(Swdata, 0, Swdata.Length)
        Array.Clear(Swkiji, 0, Swkiji.Length)
    End Sub

    ''' <summary>
    ''' Sets the default options and the row 1 to 3 colour components in ClmRGB; index 0 of the
    ''' first dimension is not touched. BackColType must already hold its final value, because it
    ''' chooses the row 4 and 5 colours.
    ''' </summary>
    Public Sub OptionInit()
        IntKeta = 1
        RoundMeth = 0
        HyojiCalc = 0
        Sankochi = 1
        GraphSel = 1
        HatchFlg = 1
        HatchType = 0
        FunoDraw = 0

        ClmRGB(1, 0) = 162   'クレー背景RGB
        ClmRGB(1, 1) = 255   'クレー背景RGB
        ClmRGB(1, 2) = 162   'クレー背景RGB

        ClmRGB(2, 0) = 255   '砂　背景RGB
        ClmRGB(2, 1) = 255   '砂　背景RGB
        ClmRGB(2, 2) = 164   '砂　背景RGB

        ClmRGB(3, 0) = 198   '砂礫背景RGB
        ClmRGB(3, 1) = 140   '砂礫背景RGB
        ClmRGB(3, 2) = 140   '砂礫背景RGB

        ' A BackColType of 2 makes both line backgrounds grey (128, 128, 128); any other value
        ' makes them white (255, 255, 255).
        If BackColType = 2 Then
            ClmRGB(4, 0) = 128         '横線背景RGB
            ClmRGB(4, 1) = 128         '横線背景RGB
            ClmRGB(4, 2) = 128 '横線背景RGB

            ClmRGB(5, 0) = 128         '縦線背景RGB
            ClmRGB(5, 1) = 128         '縦線背景RGB
            ClmRGB(5, 2) = 128  '縦線背景RGB
        Else
            ClmRGB(4, 0) = 255         '横線背景RGB
            ClmRGB(4, 1) = 255         '横線背景RGB
            ClmRGB(4, 2) = 255  '横線背景RGB

            ClmRGB(5, 0) = 255         '縦線背景RGB
            ClmRGB(5, 1) = 255         '縦線背景RGB
            ClmRGB(5, 2) = 255   '縦線背景RGB
        End If
    End Sub

    ''' <summary>
    ''' Output mode replaces the whole file, with one key=value line per setting. Numbers are
    ''' written with the "0" format, so no decimals are stored. Gappi is not written, although
    ''' InitRead accepts a Date key.
    ''' </summary>
    Private Sub InitWrite()
        Dim wtFileNum As Integer

        ' FreeFile returns an unused file number, which FileClose releases at the end.
        wtFileNum = FreeFile()
        FileOpen(wtFileNum, DefDirTxt + "SWDSET.INI", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        PrintLine(wtFileNum, "Survey=" + Kenmei)
        PrintLine(wtFileNum, "Person=" + SikenP)
        PrintLine(wtFileNum, "Loader=" + Saika)
        PrintLine(wtFileNum, "Rotator=" + Kaiten)
        PrintLine(wtFileNum, "ShowN=" + flgNchi.ToString("0"))
        PrintLine(wtFileNum, "ShowQu=" + flgQu.ToString("0"))
        PrintLine(wtFileNum, "ShowQa=" + flgQa.ToString("0"))
        PrintLine(wtFileNum, "QaMethod=" + QaType.ToString("0"))
        PrintLine(wtFileNum, "Dicimals=" + IntKeta.ToString("0"))
        PrintLine(wtFileNum, "Rounding=" + RoundMeth.ToString("0"))
        PrintLine(wtFileNum, "CalcValu=" + HyojiCalc.ToString("0"))
        PrintLine(wtFileNum, "ReferenceValu=" + Sankochi.ToString("0"))
        PrintLine(wtFileNum, "GraphSelect=" + GraphSel.ToString("0"))
        PrintLine(wtFileNum, "ColumnShow=" + HatchFlg.ToString("0"))
        PrintLine(wtFileNum, "HatchType=" + HatchType.ToString("0"))
        PrintLine(wtFileNum, "FunoGraph=" + FunoDraw.ToString("0"))
        PrintLine(wtFileNum, "ClayR=" + ClmRGB(1, 0).ToString("0"))
        PrintLine(wtFileNum, "ClayG=" + ClmRGB(1, 1).ToString("0"))
        PrintLine(wtFileNum, "ClayB=" + ClmRGB(1, 2).ToString("0"))
        PrintLine(wtFileNum, "SandR=" + ClmRGB(2, 0).ToString("0"))
        PrintLine(wtFileNum, "SandG=" + ClmRGB(2, 1).ToString("0"))
        PrintLine(wtFileNum, "SandB=" + ClmRGB(2, 2).ToString("0"))
        PrintLine(wtFileNum, "GravelR=" + ClmRGB(3, 0).ToString("0"))
        PrintLine(wtFileNum, "GravelG=" + ClmRGB(3, 1).ToString("0"))
        PrintLine(wtFileNum, "GravelB=" + ClmRGB(3, 2).ToString("0"))
        PrintLine(wtFileNum, "WswBackR=" + ClmRGB(4, 0).ToString("0"))
        PrintLine(wtFileNum, "WswBackG=" + ClmRGB(4, 1).ToString("0"))
        PrintLine(wtFileNum, "WswBackB=" + ClmRGB(4, 2).ToString("0"))
        PrintLine(wtFileNum, "NswBackR=" + ClmRGB(5, 0).ToString("0"))
        PrintLine(wtFileNum, "NswBackG=" + ClmRGB(5, 1).ToString("0"))
        PrintLine(wtFileNum, "NswBackB=" + ClmRGB(5, 2).ToString("0"))

        FileClose(wtFileNum)
    End Sub

    ''' <summary>
    ''' Runs only when the file exists. It reads every line into inidata first and then parses them,
    ''' so the file is closed before any value is converted.
    ''' </summary>
    Private Sub InitRead()
        'SWDSET.INIの読み込み
        If System.IO.File.Exists(DefDirTxt + "SWDSET.INI") = True Then

            Dim rdINI_FileNum As Integer
            Dim i As Integer
            Dim cData As String()

            rdINI_FileNum = FreeFile()
            i = 0
            FileOpen(rdINI_FileNum, DefDirTxt + "SWDSET.INI", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            While EOF(rdINI_FileNum) = False
                inidata(i) = LineInput(rdINI_FileNum)
                i += 1
            End While
            FileClose(rdINI_FileNum)

            ' Parses at most the first 41 entries (indices 0 to 40) and stops at the first empty
            ' line, so keys after a blank line are ignored.
            i = 0
            While i <= 40
                If inidata(i) = "" Then Exit While
                ' "ClayR=162" splits into "ClayR" and "162". A value that contains "=" keeps only
                ' the text before the second "=". A line with no "=" yields one element, so a
                ' matching key then has no cData(1).
                cData = Split(inidata(i), "=")

                ' Keys must match exactly, including case, and unknown keys are skipped. CShort
                ' raises an exception on a non-numeric value.
                Select Case cData(0)
                    Case "Survey"
                        Kenmei = cData(1)

                    Case "Date"
                        Gappi = cData(1)

                    Case "Person"
                        SikenP = cData(1)

                    Case "Loader"
                        Saika = cData(1)

                    Case "Rotator"
                        Kaiten = cData(1)

                    Case "ShowN"
                        flgNchi = CShort(cData(1))

                    Case "ShowQu"
                        flgQu = CShort(cData(1))

                    Case "ShowQa"
                        flgQa = CShort(cData(1))

                    Case "QaMethod"
                        QaType = CShort(cData(1))

                    Case "Dicimals"
                        IntKeta = CShort(cData(1))

                    Case "Rounding"
                        RoundMeth = CShort(cData(1))

                    Case "CalcValu"
                        HyojiCalc = CShort(cData(1))

                    Case "ReferenceValu"
                        Sankochi = CShort(cData(1))

                    Case "GraphSelect"
                        GraphSel = CShort(cData(1))

                    Case "ColumnShow"
                        HatchFlg = CShort(cData(1))

                    Case "HatchType"
                        HatchType = CShort(cData(1))

                    Case "FunoGraph"
                        FunoDraw = CShort(cData(1))

                    Case "ClayR"
                        ClmRGB(1, 0) = CShort(cData(1))

                    Case "ClayG"
                        ClmRGB(1, 1) = CShort(cData(1))

                    Case "ClayB"
                        ClmRGB(1, 2) = CShort(cData(1))

                    Case "SandR"
                        ClmRGB(2, 0) = CShort(cData(1))

                    Case "SandG"
                        ClmRGB(2, 1) = CShort(cData(1))

                    Case "SandB"
                        ClmRGB(2, 2) = CShort(cData(1))

                    Case "GravelR"
                        ClmRGB(3, 0) = CShort(cData(1))

                    Case "GravelG"
                        ClmRGB(3, 1) = CShort(cData(1))

                    Case "GravelB"
                        ClmRGB(3, 2) = CShort(cData(1))

                    Case "WswBackR"
                        ClmRGB(4, 0) = CShort(cData(1))

                    Case "WswBackG"
                        ClmRGB(4, 1) = CShort(cData(1))

                    Case "WswBackB"
                        ClmRGB(4, 2) = CShort(cData(1))

                    Case "NswBackR"
                        ClmRGB(5, 0) = CShort(cData(1))

                    Case "NswBackG"
                        ClmRGB(5, 1) = CShort(cData(1))

                    Case "NswBackB"
                        ClmRGB(5, 2) = CShort(cData(1))

                End Select

                i += 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' Also disables BtnCombRet, so entering any header box ends the chance to undo the last merge.
    ''' </summary>
    Private Sub DisableRowButtons()
        BtnIns.Enabled = False
        BtnDel.Enabled = False
        BtnCombUp.Enabled = False
        BtnCombLo.Enabled = False
        BtnCombRet.Enabled = False
    End Sub

#End Region

#Region " メニューコントロール関連のイベント "

    ''' <summary>
    ''' The menu item and the toolbar button both run SinkiData.
    ''' </summary>
    Private Sub MsNewdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsNewdata.Click
        SinkiData()
    End Sub

#End Region

#Region "  ツールバー関連のイベント"
    Private Sub TsbNewdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNewdata.Click
        SinkiData()
    End Sub

#End Region

    ''' <summary>
    ''' Every header TextChanged handler sets HenkouFlg to 1, including for changes made by code,
    ''' such as the reformatting in TxbTokkiFont_Leave.
    ''' </summary>
    Private Sub TxbChosamei_TextChanged(sender As Object, e As EventArgs) Handles TxbChosamei.TextChanged
        HenkouFlg = 1
    End Sub

    ''' <summary>
    ''' Enter moves focus along the chain TxbChosamei, TxbNumber, TxbDate, TxbTenki, TxbPerson,
    ''' TxbSouchi, TxbKaiten and then the grid. Setting Handled keeps the box from processing the
    ''' carriage return itself.
    ''' </summary>
    Private Sub TxbChosamei_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbChosamei.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxbNumber.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each header box disables the row buttons when it is entered, because those buttons act on
    ''' Grid1NowRow in the grid.
    ''' </summary>
    Private Sub TxbChosamei_Enter(sender As Object, e As EventArgs) Handles TxbChosamei.Enter
        DisableRowButtons()
    End Sub

    Private Sub TxbNumber_TextChanged(sender As Object, e As EventArgs) Handles TxbNumber.TextChanged
        HenkouFlg = 1
    End Sub

    Private Sub TxbNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbNumber.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxbDate.Focus()
        End If
    End Sub

    Private Sub TxbNumber_Enter(sender As Object, e As EventArgs) Handles TxbNumber.Enter
        DisableRowButtons()
    End Sub

    Private Sub TxbDate_TextChanged(sender As Object, e As EventArgs) Handles TxbDate.TextChanged
        HenkouFlg = 1
    End Sub

    Private Sub TxbDate_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbDate.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxbTenki.Focus()
        End If
    End Sub

    Private Sub TxbDate_Enter(sender As Object, e As EventArgs) Handles TxbDate.Enter
        DisableRowButtons()
    End Sub

    Private Sub TxbTenki_TextChanged(sender As Object, e As EventArgs) Handles TxbTenki.TextChanged
        HenkouFlg = 1
    End Sub

    Private Sub TxbTenki_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbTenki.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxbPerson.Focus()
        End If
    End Sub

    Private Sub TxbTenki_Enter(sender As Object, e As EventArgs) Handles TxbTenki.Enter
        DisableRowButtons()
    End Sub

    Private Sub TxbPerson_TextChanged(sender As Object, e As EventArgs) Handles TxbPerson.TextChanged
        HenkouFlg = 1
    End Sub

    Private Sub TxbPerson_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbPerson.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxbSouchi.Focus()
        End If
    End Sub

    Private Sub TxbPerson_Enter(sender As Object, e As EventArgs) Handles TxbPerson.Enter
        DisableRowButtons()
    End Sub

    Private Sub TxbSouchi_TextChanged(sender As Object, e As EventArgs) Handles TxbSouchi.TextChanged
        HenkouFlg = 1
    End Sub

    Private Sub TxbSouchi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbSouchi.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxbKaiten.Focus()
        End If
    End Sub

    Private Sub TxbSouchi_Enter(sender As Object, e As EventArgs) Handles TxbSouchi.Enter
        DisableRowButtons()
    End Sub

    Private Sub TxbKaiten_TextChanged(sender As Object, e As EventArgs) Handles TxbKaiten.TextChanged
        HenkouFlg = 1
    End Sub

    Private Sub TxbKaiten_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbKaiten.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            CustomDataGridView1.Focus()
        End If
    End Sub

    Private Sub TxbKaiten_Enter(sender As Object, e As EventArgs) Handles TxbKaiten.Enter
        DisableRowButtons()
    End Sub

    Private Sub TxbTokki_TextChanged(sender As Object, e As EventArgs) Handles TxbTokki.TextChanged
        HenkouFlg = 1
    End Sub

    Private Sub TxbTokki_Enter(sender As Object, e As EventArgs) Handles TxbTokki.Enter
        DisableRowButtons()
    End Sub

    Private Sub TxbTokkiFont_TextChanged(sender As Object, e As EventArgs) Handles TxbTokkiFont.TextChanged
        HenkouFlg = 1
    End Sub

    Private Sub TxbTokkiFont_Enter(sender As Object, e As EventArgs) Handles TxbTokkiFont.Enter
        DisableRowButtons()
    End Sub

    ''' <summary>
    ''' Enter here moves to TxbTokki, which is outside the main chain and has no KeyPress handler.
    ''' </summary>
    Private Sub TxbTokkiFont_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbTokkiFont.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxbTokki.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Normalises the text to one decimal place, e.g. "10" becomes "10.0" and "abc" becomes "9.0".
    ''' A changed text raises TextChanged, which sets HenkouFlg; "10.0" is left as it was and does
    ''' not set the flag.
    ''' </summary>
    Private Sub TxbTokkiFont_Leave(sender As Object, e As EventArgs) Handles TxbTokkiFont.Leave
        Dim cln1 As Single

        ' An empty or non-numeric box falls back to 9.
        If Not Single.TryParse(Me.TxbTokkiFont.Text, cln1) Then
            cln1 = 9.0
        End If
        TxbTokkiFont.Text = Format(cln1, "0.0")
    End Sub

End Class
