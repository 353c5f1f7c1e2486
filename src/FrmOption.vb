' Lets the user edit display options (decimal places, rounding, calculated values, graph choice,
' column hatching and colouring, FunoDraw) and five colours, all held in shared variables declared
' outside this form. On Load the form snapshots every shared setting and colour, shows them in the
' controls, and copies the colours into a working array that the colour buttons edit. OK runs
' SetToMem to write the controls and working colours to the shared values, then marks the close as
' confirmed. Any other close makes the Closing handler restore the snapshot. Resetting through
' SwedenMain.OptionInit, saving and loading a settings file all change shared values before OK, so
' that restore is what undoes them on Cancel.
Imports System.Drawing.Drawing2D

Public Class FrmOption

    ''' <summary>
    ''' Working colours edited by the buttons. Rows 1 to 5 are clay, sand, gravel, Wsw background
    ''' and Nsw background, and columns 0, 1 and 2 hold red, green and blue. They reach ClmRGB only
    ''' through SetToMem.
    ''' </summary>
    Dim tpRGB(5, 2) As Short
    ''' <summary>
    ''' Copy of ClmRGB taken on Load and never edited, so the Closing handler can put the colours
    ''' back when OK was not pressed.
    ''' </summary>
    Dim tpRGB2(5, 2) As Short
    ''' <summary>
    ''' Set to 1 only by the OK button, just before closing; Closing checks it to decide whether to
    ''' restore the snapshot.
    ''' </summary>
    Dim OkFlg As Short = 0
    ''' <summary>
    ''' Label captions indexed by (0 for Wsw or 1 for Nsw, BackColType); only columns 0 to 3 are
    ''' filled, on Load.
    ''' </summary>
    Dim BCtext(1, 5) As String
    ''' <summary>
    ''' Load-time copies of the eight shared settings declared here, written back by the Closing
    ''' handler unless OK was pressed.
    ''' </summary>
    Dim tpHatchFlg As Short
    Dim tpHatchType As Short
    Dim tpIntKeta As Short
    Dim tpRoundMeth As Short
    Dim tpHyojiCalc As Short
    Dim tpSankochi As Short
    Dim tpGraphSel As Short
    Dim tpFunoDraw As Short

    ''' <summary>
    ''' The snapshot must be taken here, before any button can change the shared values, because
    ''' Closing restores from it.
    ''' </summary>
    Private Sub FrmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '１．初期設定：
        Dim hBrush1 As New HatchBrush(HatchStyle.DashedHorizontal, Color.Black, Color.White)
        Dim hBrush2 As New HatchBrush(HatchStyle.LightHorizontal, Color.Black, Color.White)
        Dim hBrush3 As New HatchBrush(HatchStyle.Percent05, Color.Black, Color.White)
        Dim hBrush4 As New HatchBrush(HatchStyle.Percent10, Color.Black, Color.White)
        Dim hBrush5 As New HatchBrush(HatchStyle.SolidDiamond, Color.Black, Color.White)
        ' One Graphics object is reused for all six previews; each is disposed after its fill
        ' except the last, which is disposed at the end of Load.
        Dim pic As Graphics

        '色の表示
        PicClay.BackColor = Color.FromArgb(ClmRGB(1, 0), ClmRGB(1, 1), ClmRGB(1, 2))
        ' Color.FromArgb with three values needs each in 0 to 255, so a stored colour outside that
        ' range makes Load throw.
        PicSand.BackColor = Color.FromArgb(ClmRGB(2, 0), ClmRGB(2, 1), ClmRGB(2, 2))
        PicGravel.BackColor = Color.FromArgb(ClmRGB(3, 0), ClmRGB(3, 1), ClmRGB(3, 2))
        LblWswBC.BackColor = Color.FromArgb(ClmRGB(4, 0), ClmRGB(4, 1), ClmRGB(4, 2))
        LblNswBC.BackColor = Color.FromArgb(ClmRGB(5, 0), ClmRGB(5, 1), ClmRGB(5, 2))
        ' Each preview gets a bitmap the size of its picture box, filled with black-on-white
        ' hatching over a 46 by 26 area; gravel uses SolidDiamond in both rows while clay and sand
        ' use different patterns per row.
        With PicHatchC1
            .Image = New Bitmap(.Size.Width, .Size.Height)
            pic = Graphics.FromImage(.Image)
        End With
        pic.FillRectangle(hBrush2, 0, 0, 46, 26)
        pic.Dispose()
        With PicHatchS1
            .Image = New Bitmap(.Size.Width, .Size.Height)
            pic = Graphics.FromImage(.Image)
        End With
        pic.FillRectangle(hBrush4, 0, 0, 46, 26)
        pic.Dispose()
        With PicHatchG1
            .Image = New Bitmap(.Size.Width, .Size.Height)
            pic = Graphics.FromImage(.Image)
        End With
        pic.FillRectangle(hBrush5, 0, 0, 46, 26)
        pic.Dispose()
        With PicHatchC2
            .Image = New Bitmap(.Size.Width, .Size.Height)
            pic = Graphics.FromImage(.Image)
        End With
        pic.FillRectangle(hBrush1, 0, 0, 46, 26)
        pic.Dispose()
        With PicHatchS2
            .Image = New Bitmap(.Size.Width, .Size.Height)
            pic = Graphics.FromImage(.Image)
        End With
        pic.FillRectangle(hBrush3, 0, 0, 46, 26)
        pic.Dispose()
        With PicHatchG2
            .Image = New Bitmap(.Size.Width, .Size.Height)
            pic = Graphics.FromImage(.Image)
        End With
        pic.FillRectangle(hBrush5, 0, 0, 46, 26)

        ' BackColType values 0 and 1 share a caption, while 2 and 3 give the other two captions.
        BCtext(0, 0) = "Wsw背景色"
        BCtext(1, 0) = "Nsw背景色"
        BCtext(0, 1) = "Wsw背景色"
        BCtext(1, 1) = "Nsw背景色"
        BCtext(0, 2) = "Wsw方眼色"
        BCtext(1, 2) = "Nsw方眼色"
        BCtext(0, 3) = "Wsw内色"
        BCtext(1, 3) = "Nsw内色"

        LblWswBC.Text = BCtext(0, BackColType)
        LblNswBC.Text = BCtext(1, BackColType)

        ' The working copy and the restore snapshot both start equal to ClmRGB.
        For i = 1 To 5
            For j = 0 To 2
                tpRGB(i, j) = ClmRGB(i, j)
                tpRGB2(i, j) = ClmRGB(i, j)
            Next
        Next

        ' The same form is shown again after it closes, so an OK of an earlier showing is cleared.
        OkFlg = 0

        tpHatchFlg = HatchFlg
        tpHatchType = HatchType
        tpIntKeta = IntKeta
        tpRoundMeth = RoundMeth
        tpHyojiCalc = HyojiCalc
        tpSankochi = Sankochi
        tpGraphSel = GraphSel
        tpFunoDraw = FunoDraw

        ' SetToForm reads the shared values, not the tp copies; CustomColSet then seeds the colour
        ' dialog's custom swatches from tpRGB.
        Call SetToForm()

        '２．カスタムカラー設定
        Call CustomColSet()
        ' SetToForm never touches this box, so it is checked on every Load whatever Sankochi
        ' holds, and SetToMem stores 1 unless the user clears it.
        ChkBtmQa.Checked = True
        hBrush2.Dispose()
        hBrush1.Dispose()
        hBrush4.Dispose()
        hBrush3.Dispose()
        hBrush5.Dispose()
        ' This is the Graphics of the last preview, left open after its fill.
        pic.Dispose()

    End Sub

    Private Sub FrmOption_Closing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closing
        ' Runs for OK, Cancel and the window's close box alike; only after OK do the new shared
        ' values stay.
        If OkFlg <> 1 Then
            HatchFlg = tpHatchFlg
            HatchType = tpHatchType
            IntKeta = tpIntKeta
            RoundMeth = tpRoundMeth
            HyojiCalc = tpHyojiCalc
            Sankochi = tpSankochi
            GraphSel = tpGraphSel
            FunoDraw = tpFunoDraw
            For i = 1 To 5
                For j = 0 To 2
                    ' Colours come from tpRGB2, the untouched Load snapshot, since tpRGB may hold
                    ' edits.
                    ClmRGB(i, j) = tpRGB2(i, j)
                Next
            Next
        End If

    End Sub

#Region "カスタムカラー設定"
    ''' <summary>
    ''' Fills CustomCol(0) to CustomCol(4) from the five working colours so they appear as custom
    ''' colours in the colour dialog.
    ''' </summary>
    Private Sub CustomColSet()

        Dim i As Integer

        For i = 1 To 5
            ' The dialog's custom colours are integers with red in the low byte, so blue and red
            ' are swapped and alpha is 0: red 200, green 100, blue 50 gives 50*65536 + 100*256 +
            ' 200 = 3302600.
            CustomCol(i - 1) = Color.FromArgb(0, tpRGB(i, 2), tpRGB(i, 1), tpRGB(i, 0)).ToArgb
        Next

    End Sub
#End Region

#Region "カラー変更ボタン"
    ''' <summary>
    ''' The dialog opens with CustomCol as its swatches; on OK only row 1 of tpRGB and the swatch
    ''' change, while ClmRGB waits for SetToMem. Swatches edited in the dialog go back to CustomCol
    ''' for the next opening.
    ''' </summary>
    Private Sub BtnClayColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClayColor.Click

        Dim dlgRes As DialogResult

        ClmColDialog1.CustomColors = CustomCol
        dlgRes = ClmColDialog1.ShowDialog()
        If dlgRes = Windows.Forms.DialogResult.OK Then
            tpRGB(1, 0) = ClmColDialog1.Color.R
            tpRGB(1, 1) = ClmColDialog1.Color.G
            tpRGB(1, 2) = ClmColDialog1.Color.B
            CustomCol = ClmColDialog1.CustomColors
            '色の表示
            PicClay.BackColor = Color.FromArgb(tpRGB(1, 0), tpRGB(1, 1), tpRGB(1, 2))
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the clay button, for row 2.
    ''' </summary>
    Private Sub BtnSandColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSandColor.Click

        Dim dlgRes As DialogResult

        ClmColDialog1.CustomColors = CustomCol
        dlgRes = ClmColDialog1.ShowDialog()
        If dlgRes = Windows.Forms.DialogResult.OK Then
            tpRGB(2, 0) = ClmColDialog1.Color.R
            tpRGB(2, 1) = ClmColDialog1.Color.G
            tpRGB(2, 2) = ClmColDialog1.Color.B
            CustomCol = ClmColDialog1.CustomColors
            '色の表示
            PicSand.BackColor = Color.FromArgb(tpRGB(2, 0), tpRGB(2, 1), tpRGB(2, 2))
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the clay button, for row 3.
    ''' </summary>
    Private Sub BtnGravColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGravColor.Click

        Dim dlgRes As DialogResult

        ClmColDialog1.CustomColors = CustomCol
        dlgRes = ClmColDialog1.ShowDialog()
        If dlgRes = Windows.Forms.DialogResult.OK Then
            tpRGB(3, 0) = ClmColDialog1.Color.R
            tpRGB(3, 1) = ClmColDialog1.Color.G
            tpRGB(3, 2) = ClmColDialog1.Color.B
            CustomCol = ClmColDialog1.CustomColors
            '色の表示
            PicGravel.BackColor = Color.FromArgb(tpRGB(3, 0), tpRGB(3, 1), tpRGB(3, 2))
        End If

    End Sub

#End Region

#Region "ＢＣ変更ボタン"
    ''' <summary>
    ''' Same steps as the clay button, for row 4, shown as the label's background.
    ''' </summary>
    Private Sub BtnWswBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWswBC.Click

        Dim dlgRes As DialogResult

        ClmColDialog1.CustomColors = CustomCol
        dlgRes = ClmColDialog1.ShowDialog()
        If dlgRes = Windows.Forms.DialogResult.OK Then
            tpRGB(4, 0) = ClmColDialog1.Color.R
            tpRGB(4, 1) = ClmColDialog1.Color.G
            tpRGB(4, 2) = ClmColDialog1.Color.B
            CustomCol = ClmColDialog1.CustomColors
            '色の表示
            LblWswBC.BackColor = Color.FromArgb(tpRGB(4, 0), tpRGB(4, 1), tpRGB(4, 2))
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the clay button, for row 5.
    ''' </summary>
    Private Sub BtnNswBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNswBC.Click

        Dim dlgRes As DialogResult

        ClmColDialog1.CustomColors = CustomCol
        dlgRes = ClmColDialog1.ShowDialog()
        If dlgRes = Windows.Forms.DialogResult.OK Then
            tpRGB(5, 0) = ClmColDialog1.Color.R
            tpRGB(5, 1) = ClmColDialog1.Color.G
            tpRGB(5, 2) = ClmColDialog1.Color.B
            CustomCol = ClmColDialog1.CustomColors
            '色の表示
            LblNswBC.BackColor = Color.FromArgb(tpRGB(5, 0), tpRGB(5, 1), tpRGB(5, 2))

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Closes without setting OkFlg, so Closing restores the Load snapshot.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' SetToMem must run before OkFlg is set and Close is called, since Closing reads OkFlg during
    ''' Close.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        Call SetToMem()
        OkFlg = 1
        Me.Close()

    End Sub

#Region "初期設定値をセット"
    ''' <summary>
    ''' Shows whatever the shared settings and ClmRGB hold after SwedenMain.OptionInit and copies
    ''' the colours into tpRGB. The shared values change at once, so Cancel relies on Closing to
    ''' undo them. CustomColSet is not called, so the dialog's swatches keep their earlier colours.
    ''' </summary>
    Private Sub BtnInitSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInitSet.Click


        SwedenMain.OptionInit()

        Call SetToForm()

        PicClay.BackColor = Color.FromArgb(ClmRGB(1, 0), ClmRGB(1, 1), ClmRGB(1, 2))
        PicSand.BackColor = Color.FromArgb(ClmRGB(2, 0), ClmRGB(2, 1), ClmRGB(2, 2))
        PicGravel.BackColor = Color.FromArgb(ClmRGB(3, 0), ClmRGB(3, 1), ClmRGB(3, 2))
        LblWswBC.BackColor = Color.FromArgb(ClmRGB(4, 0), ClmRGB(4, 1), ClmRGB(4, 2))
        LblNswBC.BackColor = Color.FromArgb(ClmRGB(5, 0), ClmRGB(5, 1), ClmRGB(5, 2))


        For i = 1 To 5
            For j = 0 To 2
                tpRGB(i, j) = ClmRGB(i, j)
            Next
        Next

    End Sub
#End Region

#Region "表示にセット"
    ''' <summary>
    ''' Any RoundMeth other than 0 selects truncation and any HatchType other than 0 selects the
    ''' second pattern, but a HatchFlg or GraphSel outside 1 to 3 leaves those radio buttons as they
    ''' were.
    ''' </summary>
    Private Sub SetToForm()

        '小数点以下の表示桁を表示
        TxbKeta.Text = IntKeta.ToString("0")

        If RoundMeth = 0 Then
            RBtn5up.Checked = True
        Else
            RBtnCut.Checked = True
        End If

        If HyojiCalc = 1 Then
            ChkKeisan.Checked = True
        Else
            ChkKeisan.Checked = False
        End If

        Select Case HatchFlg
            Case 1
                RBtnHatch.Checked = True 'ハッチのみ(&H)
            Case 2
                RBtnColor.Checked = True '着色のみ(&I)
            Case 3
                RBtnBoth.Checked = True 'ハッチと着色(&B)
        End Select

        Select Case GraphSel
            Case 1
                RBtnSWS.Checked = True 'Wsw,Nswのみ(&A)
            Case 2
                RBtnEqN.Checked = True '換算N値のみ(&E)
            Case 3
                RBtnHeiki.Checked = True '併記(&W)
        End Select

        If HatchType = 0 Then
            RBtnHatch1.Checked = True
        Else
            RBtnHatch2.Checked = True
        End If

        If FunoDraw = 1 Then
            ChkFunoDraw.Checked = True
        Else
            ChkFunoDraw.Checked = False
        End If

    End Sub
#End Region

#Region "数値としてメモリにセット"
    ''' <summary>
    ''' Inverse of SetToForm, plus ChkBtmQa and the colours: it writes every control's state and
    ''' tpRGB into the shared values.
    ''' </summary>
    Private Sub SetToMem()

        '小数点以下の表示桁を取得
        IntKeta = CShort(TxbKeta.Text)
        ' CShort rounds first, then the result is limited to 0 to 2: "2.6" becomes 3 and is cut to
        ' 2, "-1" becomes 0. Text that is not a number makes CShort throw before this point.
        If IntKeta < 0 Then
            IntKeta = 0
        End If
        If IntKeta > 2 Then
            IntKeta = 2
        End If

        If RBtn5up.Checked = True Then
            RoundMeth = 0
        Else
            RoundMeth = 1
        End If
        If ChkKeisan.Checked = True Then
            HyojiCalc = 1
        Else
            HyojiCalc = 0
        End If

        If ChkBtmQa.Checked = True Then
            Sankochi = 1
        Else
            Sankochi = 0
        End If


        ' When neither of the first two buttons is checked the value falls to 3, so HatchFlg
        ' always ends as 1 to 3; GraphSel below works the same way.
        If RBtnHatch.Checked = True Then
            HatchFlg = 1
        ElseIf RBtnColor.Checked = True Then
            HatchFlg = 2
        Else
            HatchFlg = 3
        End If

        If RBtnSWS.Checked = True Then
            GraphSel = 1
        ElseIf RBtnEqN.Checked = True Then
            GraphSel = 2
        Else
            GraphSel = 3
        End If

        If RBtnHatch1.Checked = True Then
            HatchType = 0
        Else
            HatchType = 1
        End If

        If ChkFunoDraw.Checked = True Then
            FunoDraw = 1
        Else
            FunoDraw = 0
        End If

        ' Only here, on OK or on save, do the edited colours reach ClmRGB.
        For i = 1 To 5
            For j = 0 To 2
                ClmRGB(i, j) = tpRGB(i, j)
            Next
        Next

    End Sub
#End Region

#Region "小数点桁のテキストの処理"
    ''' <summary>
    ''' Any value other than 0 or 2 becomes 1, including blank, 1, 5, -1 and numbers beyond the Short
    ''' range. The value is rounded first, as CShort does, so "0.4" stays 0 and "2.4" stays 2.
    ''' </summary>
    Private Sub TxbKeta_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxbKeta.Leave

        Dim TmpKeta As Short

        ' AndAlso keeps CDbl away from text that is not numeric. Math.Round rounds halves to even,
        ' so "1.5" counts as 2 and is kept, while "0.5" counts as 0; CShort rounds the same way,
        ' giving 2 and 0.
        If IsNumeric(TxbKeta.Text) AndAlso (Math.Round(CDbl(TxbKeta.Text)) = 0 Or Math.Round(CDbl(TxbKeta.Text)) = 2) Then
            TmpKeta = CShort(TxbKeta.Text)
        Else
            TmpKeta = 1
        End If

        ' Writes the cleaned value back, so the box always shows 0, 1 or 2 after losing focus.
        TxbKeta.Text = Format(TmpKeta, "0")

    End Sub

    Private Sub TxbKeta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxbKeta.KeyPress

        ' Enter moves focus to the checked rounding button, which also fires Leave and cleans the
        ' digit count.
        If e.KeyChar = vbCr Then
            If RBtn5up.Checked = True Then
                RBtn5up.Focus()
            Else
                RBtnCut.Focus()
            End If
        End If

    End Sub
#End Region

#Region "設定値の保存・読込「ボタンを押した時」"
    ''' <summary>
    ''' Writes 22 name=value lines: seven settings and fifteen colour parts, without Sankochi.
    ''' SetToMem runs first so the file matches the controls, which also changes the shared values
    ''' before OK. A cancelled file dialog sets CancelFlg to 1; this method never sets it back to 0.
    ''' </summary>
    Private Sub OptionSave()

        With OptSaveDialog1
            .FileName = "OptionData.SOD"
            .Filter = "オプション設定ファイル (*.SOD)|*.SOD|すべてのファイル (*.*)|*.*"
            .FilterIndex = 1
            Dim dlgRes As DialogResult = .ShowDialog()
            If dlgRes = DialogResult.OK Then

                Call SetToMem() '表示を数値としてセット

                Dim fName As String = .FileName
                Dim iFile As Integer

                '書き込みファイルオープン
                iFile = FreeFile()
                ' Output mode replaces an existing file of that name.
                FileOpen(iFile, fName, OpenMode.Output)

                ' データ書込み
                PrintLine(iFile, "Dicimals=" & IntKeta.ToString("0"))
                PrintLine(iFile, "Rounding=" & RoundMeth.ToString("0"))
                PrintLine(iFile, "CalcValu=" & HyojiCalc.ToString("0"))
                PrintLine(iFile, "GraphSelect=" & GraphSel.ToString("0"))
                PrintLine(iFile, "ColumnShow=" & HatchFlg.ToString("0"))
                PrintLine(iFile, "HatchType=" & HatchType.ToString("0"))
                PrintLine(iFile, "FunoGraph=" & FunoDraw.ToString("0"))
                ' Colours come from tpRGB, which equals ClmRGB after SetToMem.
                PrintLine(iFile, "ClayR=" & tpRGB(1, 0).ToString("0"))
                PrintLine(iFile, "ClayG=" & tpRGB(1, 1).ToString("0"))
                PrintLine(iFile, "ClayB=" & tpRGB(1, 2).ToString("0"))
                PrintLine(iFile, "SandR=" & tpRGB(2, 0).ToString("0"))
                PrintLine(iFile, "SandG=" & tpRGB(2, 1).ToString("0"))
                PrintLine(iFile, "SandB=" & tpRGB(2, 2).ToString("0"))
                PrintLine(iFile, "GravelR=" & tpRGB(3, 0).ToString("0"))
                PrintLine(iFile, "GravelG=" & tpRGB(3, 1).ToString("0"))
                PrintLine(iFile, "GravelB=" & tpRGB(3, 2).ToString("0"))
                PrintLine(iFile, "WswBackR=" & tpRGB(4, 0).ToString("0"))
                PrintLine(iFile, "WswBackG=" & tpRGB(4, 1).ToString("0"))
                PrintLine(iFile, "WswBackB=" & tpRGB(4, 2).ToString("0"))
                PrintLine(iFile, "NswBackR=" & tpRGB(5, 0).ToString("0"))
                PrintLine(iFile, "NswBackG=" & tpRGB(5, 1).ToString("0"))
                PrintLine(iFile, "NswBackB=" & tpRGB(5, 2).ToString("0"))

                FileClose(iFile)
            Else
                CancelFlg = 1
            End If
        End With

    End Sub

    ''' <summary>
    ''' Each line is split at "=" and its name picks the target, so order does not matter, unknown
    ''' names are skipped and a repeated name keeps its last value. Settings go straight into the
    ''' shared values and colours into tpRGB.
    ''' </summary>
    Private Sub OptionRead()

        ' Holds 51 lines; the read stops there, past the 41 lines that are parsed.
        Dim oDat(50) As String
        Dim tDat() As String

        ' Reset so that a chosen file, read or missing, leaves 0; only a cancelled dialog sets 1.
        CancelFlg = 0

        With OptOpenDialog1

            'はじめのファイル名
            .FileName = "*.SOD"
            .Filter = "オプション設定ファイル (*.SOD)|*.SOD|すべてのファイル (*.*)|*.*"
            '[ファイルの種類]ではじめに選択されるものを指定する
            .FilterIndex = 1

            'ダイアログを表示する
            Dim dlgRes As DialogResult = .ShowDialog()
            If dlgRes = DialogResult.OK Then
                Dim fName As String = .FileName
                Dim fLen As Integer

                Dim iFile As Integer

                ' A missing file is ignored with no message and no change.
                If IO.File.Exists(fName) = True Then ' ファイルのチェック

                    iFile = FreeFile()

                    fLen = 0 ' ファイルのデータ長を取得

                    ' ファイルオープン
                    FileOpen(iFile, fName, OpenMode.Input)

                    ' データ読込み
                    Do Until EOF(iFile) OrElse fLen > UBound(oDat)
                        oDat(fLen) = LineInput(iFile)
                        fLen = fLen + 1
                    Loop

                    FileClose(iFile)


                    '  テキストファイルからの読み込み・展開（重要）

                    For i = 0 To 40

                        ' Slots past the last line read are Nothing, which VB treats as equal to
                        ' "", so parsing ends at the file's end as well as at a blank line.
                        If oDat(i) = "" Then

                            Exit For

                        Else

                            ' A known name with no "=" leaves tDat with one element, so tDat(1)
                            ' throws, and a value that is not a number makes CShort throw. Text
                            ' after a second "=" is dropped.
                            tDat = Split(oDat(i), "=")

                            Select Case tDat(0)

                                Case "Dicimals"
                                    IntKeta = CShort(tDat(1))
                                Case "Rounding"
                                    RoundMeth = CShort(tDat(1))
                                Case "CalcValu"
                                    HyojiCalc = CShort(tDat(1))
                                Case "GraphSelect"
                                    GraphSel = CShort(tDat(1))
                                Case "ColumnShow"
                                    HatchFlg = CShort(tDat(1))
                                Case "HatchType"
                                    HatchType = CShort(tDat(1))
                                Case "FunoGraph"
                                    FunoDraw = CShort(tDat(1))
                                Case "ClayR"
                                    tpRGB(1, 0) = CShort(tDat(1))
                                Case "ClayG"
                                    tpRGB(1, 1) = CShort(tDat(1))
                                Case "ClayB"
                                    tpRGB(1, 2) = CShort(tDat(1))
                                Case "SandR"
                                    tpRGB(2, 0) = CShort(tDat(1))
                                Case "SandG"
                                    tpRGB(2, 1) = CShort(tDat(1))
                                Case "SandB"
                                    tpRGB(2, 2) = CShort(tDat(1))
                                Case "GravelR"
                                    tpRGB(3, 0) = CShort(tDat(1))
                                Case "GravelG"
                                    tpRGB(3, 1) = CShort(tDat(1))
                                Case "GravelB"
                                    tpRGB(3, 2) = CShort(tDat(1))
                                Case "WswBackR"
                                    tpRGB(4, 0) = CShort(tDat(1))
                                Case "WswBackG"
                                    tpRGB(4, 1) = CShort(tDat(1))
                                Case "WswBackB"
                                    tpRGB(4, 2) = CShort(tDat(1))
                                Case "NswBackR"
                                    tpRGB(5, 0) = CShort(tDat(1))
                                Case "NswBackG"
                                    tpRGB(5, 1) = CShort(tDat(1))
                                Case "NswBackB"
                                    tpRGB(5, 2) = CShort(tDat(1))

                            End Select

                        End If

                    Next

                    ' SetToForm reads the shared values just loaded; CustomColSet and the swatches
                    ' use tpRGB, and a colour outside 0 to 255 makes Color.FromArgb throw here.
                    Call SetToForm()
                    Call CustomColSet()

                    PicClay.BackColor = Color.FromArgb(tpRGB(1, 0), tpRGB(1, 1), tpRGB(1, 2))
                    PicSand.BackColor = Color.FromArgb(tpRGB(2, 0), tpRGB(2, 1), tpRGB(2, 2))
                    PicGravel.BackColor = Color.FromArgb(tpRGB(3, 0), tpRGB(3, 1), tpRGB(3, 2))
                    LblWswBC.BackColor = Color.FromArgb(tpRGB(4, 0), tpRGB(4, 1), tpRGB(4, 2))
                    LblNswBC.BackColor = Color.FromArgb(tpRGB(5, 0), tpRGB(5, 1), tpRGB(5, 2))

                End If

            Else
                CancelFlg = 1
            End If

        End With

    End Sub
#End Region

    ''' <summary>
    ''' Loaded settings are in the shared values at once but are kept only if OK is pressed
    ''' afterwards.
    ''' </summary>
    Private Sub BtnOptRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOptRead.Click

        '◆設定値の読込ボタン

        OptionRead()

    End Sub

    ''' <summary>
    ''' Saving commits the controls to the shared values through SetToMem, yet Cancel afterwards
    ''' still restores the Load snapshot, while the file keeps the saved values.
    ''' </summary>
    Private Sub BtnOptSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOptSave.Click

        '●設定値の保存ボタン

        OptionSave()

    End Sub

End Class
