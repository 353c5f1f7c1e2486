' Code-behind for a settings dialog that edits DXF export options and writes a DXF file from them.
' On load it groups the per-layer controls into parallel ten-element arrays and fills the pick
' lists. It then fills the shared settings with defaults, overlays them from SWDDXF.INI when that
' file exists, and copies them onto the form. DxfDataToMem copies the form back into the shared
' variables, and both saving the INI file and building a DXF read from those variables. DxfHenkou
' records unsaved edits, so Cancel can offer to save them.
Option Explicit On
Imports System.IO

Partial Public Class FrmSwdDXF

    Private Sub FrmSwdDXF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        ' Each array holds one control per layer row. Index k names the same row in LayerBox,
        ' LwidBox, LtypBox, LcolBox and in the dxfLayer/dxfLType/dxfLineCol/dxfWidth settings.
        ReDim LayerBox(9)
        ReDim LwidBox(9)
        ReDim LtypBox(9)
        ReDim LcolBox(9)
        ReDim MojiSzBox(5)
        LayerBox(0) = TxbLayClm
        LayerBox(1) = TxbLayClay
        LayerBox(2) = TxbLaySand
        LayerBox(3) = TxbLayGrav
        LayerBox(4) = TxbLaySwWaku
        LayerBox(5) = TxbLaySwTxt
        LayerBox(6) = TxbLaySwFig
        LayerBox(7) = TxbLayNWaku
        LayerBox(8) = TxbLayNTxt
        LayerBox(9) = TxbLayNFig
        LtypBox(0) = CmbLtypClm
        LtypBox(1) = CmbLtypClay
        LtypBox(2) = CmbLtypSand
        LtypBox(3) = CmbLtypGrav
        LtypBox(4) = CmbLtypSwWaku
        LtypBox(5) = CmbLtypSwTxt
        LtypBox(6) = CmbLtypSwFig
        LtypBox(7) = CmbLtypNWaku
        LtypBox(8) = CmbLtypNTxt
        LtypBox(9) = CmbLtypNFig
        LcolBox(0) = CmbLcolClm
        LcolBox(1) = CmbLcolClay
        LcolBox(2) = CmbLcolSand
        LcolBox(3) = CmbLcolGrav
        LcolBox(4) = CmbLcolSwWaku
        LcolBox(5) = CmbLcolSwTxt
        LcolBox(6) = CmbLcolSwFig
        LcolBox(7) = CmbLcolNWaku
        LcolBox(8) = CmbLcolNTxt
        LcolBox(9) = CmbLcolNFig
        LwidBox(0) = TxbLwidClm
        LwidBox(1) = TxbLwidClay
        LwidBox(2) = TxbLwidSand
        LwidBox(3) = TxbLwidGrav
        LwidBox(4) = TxbLwidSwWaku
        LwidBox(5) = TxbLwidSwTxt
        LwidBox(6) = TxbLwidSwFig
        LwidBox(7) = TxbLwidNWaku
        LwidBox(8) = TxbLwidNTxt
        LwidBox(9) = TxbLwidNFig
        MojiSzBox(0) = TxbMjSz0
        MojiSzBox(1) = TxbMjSz1
        MojiSzBox(2) = TxbMjSz2
        MojiSzBox(3) = TxbMjSz3
        MojiSzBox(4) = TxbMjSz4
        MojiSzBox(5) = TxbMjSz5

        ' The handlers find their row by searching these arrays for the sender. That is why the
        ' arrays must be filled before any handler is attached.
        For i = 0 To LayerBox.Length - 1
            AddHandler LayerBox(i).KeyPress, AddressOf LayerBox_KeyPress
            AddHandler LtypBox(i).KeyPress, AddressOf LtypBox_KeyPress
            AddHandler LcolBox(i).KeyPress, AddressOf LcolBox_KeyPress
            AddHandler LwidBox(i).KeyPress, AddressOf LwidBox_KeyPress
            AddHandler LwidBox(i).Leave, AddressOf LwidBox_Leave
        Next i
        For i = 0 To MojiSzBox.Length - 1
            AddHandler MojiSzBox(i).KeyPress, AddressOf MojiSzBox_KeyPress
            AddHandler MojiSzBox(i).Leave, AddressOf MojiSzBox_Leave
        Next i

        ' The number at the front of each entry is the DXF color index, and the entry is stored at
        ' that same index (1 to 7). DxfDataToMem reads the color back as the entry's first
        ' character, for example "3緑" gives 3.
        dxfColor(1) = "1赤"
        dxfColor(2) = "2黄"
        dxfColor(3) = "3緑"
        dxfColor(4) = "4水色"
        dxfColor(5) = "5青"
        dxfColor(6) = "6紫"
        dxfColor(7) = "7白"

        ' LTypeTxt holds the DXF linetype names and LTypeName holds the labels shown in the lists.
        ' They share an index, and the leading digit of each label is that index, which
        ' DxfDataToMem reads back into dxfLType.
        LTypeTxt(0) = "CONTINUOUS"
        LTypeTxt(1) = "DASHED1"
        LTypeTxt(2) = "DOT"
        LTypeTxt(3) = "CENTER1"
        LTypeTxt(4) = "PHANTOM1"
        LTypeName(0) = "0実線"
        LTypeName(1) = "1破線"
        LTypeName(2) = "2点線"
        LTypeName(3) = "3一点鎖線"
        LTypeName(4) = "4二点鎖線"

        ' DxfDataToMem keeps the text after "1/" as the scale, so "1/200" is stored as DxfScl =
        ' 200.
        With CmbScale
            .Items.Clear()
            .Items.Add("1/1")
            .Items.Add("1/10")
            .Items.Add("1/20")
            .Items.Add("1/50")
            .Items.Add("1/100")
            .Items.Add("1/200")
            .Items.Add("1/500")
            .Items.Add("1/1000")
            .Items.Add("1/2000")
        End With
        For i = 0 To LayerBox.Length - 1
            With LtypBox(i)
                .Items.Clear()
                For j = 0 To 4
                    .Items.Add(LTypeName(j))
                Next
            End With
            With LcolBox(i)
                .Items.Clear()
                For j = 1 To 7
                    .Items.Add(dxfColor(j))
                Next
            End With
        Next i
        ' The grid line list offers only the first three line types, so GradLtype is picked from 0
        ' to 2 here.
        With CmbGradLine
            .Items.Clear()
            For j = 0 To 2
                .Items.Add(LTypeName(j))
            Next
        End With

        Label47.Text = "現在線幅はDXFに" & vbCrLf & "反映されません"

        ' The order matters: defaults first, then any values from the INI file on top of them,
        ' then the merged result onto the form. A missing or mismatched INI file leaves the
        ' defaults in place.
        DxfInitdata()
        DxfIniRead()
        DxfDataToForm()

        ' These flags are cleared after the form has been filled, so the dialog opens with no
        ' pending changes and no DXF made yet.
        dxfUSE = 0
        DxfHenkou = 0
        HandleNum = 0

    End Sub
    ''' <summary>
    ''' When Enter is pressed in a layer name box, focus moves to the line type list in the same
    ''' row. Other keys pass through untouched.
    ''' </summary>
    Private Sub LayerBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim k As Integer
        Dim selectBox As Integer = -1
        If e.KeyChar <> vbCr Then Exit Sub
        For k = 0 To LayerBox.Length - 1
            If LayerBox(k).Equals(sender) Then selectBox = k : Exit For
        Next
        e.Handled = True
        LtypBox(selectBox).Focus()
    End Sub
    ''' <summary>
    ''' Enter in a line type list moves focus to the color list of the same row.
    ''' </summary>
    Private Sub LtypBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim k As Integer
        Dim selectBox As Integer = -1
        If e.KeyChar <> vbCr Then Exit Sub
        For k = 0 To LtypBox.Length - 1
            If LtypBox(k).Equals(sender) Then selectBox = k : Exit For
        Next
        e.Handled = True
        LcolBox(selectBox).Focus()
    End Sub
    ''' <summary>
    ''' Enter in a color list moves focus to the line width box of the same row.
    ''' </summary>
    Private Sub LcolBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim k As Integer
        Dim selectBox As Integer = -1
        If e.KeyChar <> vbCr Then Exit Sub
        For k = 0 To LcolBox.Length - 1
            If LcolBox(k).Equals(sender) Then selectBox = k : Exit For
        Next
        e.Handled = True
        LwidBox(selectBox).Focus()
    End Sub
    ''' <summary>
    ''' Enter in a width box moves focus to the next row's layer name. From the last row (index 9)
    ''' it leaves the grid and goes to TxbNPt.
    ''' </summary>
    Private Sub LwidBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim k As Integer
        Dim selectBox As Integer = -1
        If e.KeyChar <> vbCr Then Exit Sub
        For k = 0 To LwidBox.Length - 1
            If LwidBox(k).Equals(sender) Then selectBox = k : Exit For
        Next
        e.Handled = True
        If selectBox = 9 Then
            TxbNPt.Focus()
        Else
            LayerBox((selectBox + 1) Mod 10).Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rewrites the width box in a fixed two-decimal form when it loses focus, so "0.2" becomes
    ''' "0.20". This keeps the text convertible when DxfDataToMem reads it.
    ''' </summary>
    Private Sub LwidBox_Leave(sender As Object, e As EventArgs)
        Dim k As Integer
        Dim selectBox As Integer = -1
        Dim Slw As Single
        For k = 0 To LwidBox.Length - 1
            If LwidBox(k).Equals(sender) Then selectBox = k : Exit For
        Next
        ' An empty or non-numeric box falls back to 0.2.
        If Not Single.TryParse(LwidBox(selectBox).Text, Slw) Then Slw = 0.2
        LwidBox(selectBox).Text = Format(Slw, "0.00")
    End Sub
    ''' <summary>
    ''' Enter moves focus through the six text size boxes in order. After the last one (index 5) it
    ''' goes to TxbTxtWid.
    ''' </summary>
    Private Sub MojiSzBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim k As Integer
        Dim selectBox As Integer = -1
        If e.KeyChar <> vbCr Then Exit Sub
        For k = 0 To MojiSzBox.Length - 1
            If MojiSzBox(k).Equals(sender) Then selectBox = k : Exit For
        Next
        e.Handled = True
        If selectBox = 5 Then
            TxbTxtWid.Focus()
        Else
            MojiSzBox((selectBox + 1) Mod 6).Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rewrites the text size box in two-decimal form on leaving, so "2.5" becomes "2.50".
    ''' </summary>
    Private Sub MojiSzBox_Leave(sender As Object, e As EventArgs)
        Dim k As Integer
        Dim selectBox As Integer = -1
        Dim Slw As Single
        For k = 0 To MojiSzBox.Length - 1
            If MojiSzBox(k).Equals(sender) Then selectBox = k : Exit For
        Next
        ' An empty or non-numeric box falls back to 1.
        If Not Single.TryParse(MojiSzBox(selectBox).Text, Slw) Then Slw = 1
        MojiSzBox(selectBox).Text = Format(Slw, "0.00")
    End Sub

    ''' <summary>
    ''' Marks the settings as changed, so Cancel will ask whether to save.
    ''' </summary>
    Private Sub TxbNPt_TextChanged(sender As Object, e As EventArgs) Handles TxbNPt.TextChanged
        DxfHenkou = 1
    End Sub
    Private Sub TxbNPt_Leave(sender As Object, e As EventArgs) Handles TxbNPt.Leave
        Dim Slw As Single
        ' An empty or non-numeric box falls back to 1.
        If Not Single.TryParse(TxbNPt.Text, Slw) Then Slw = 1
        TxbNPt.Text = Format(Slw, "0.00")
    End Sub
    ''' <summary>
    ''' Continues the Enter-key chain: TxbNPt, then CmbGradLine, then TxbDotPich.
    ''' </summary>
    Private Sub TxbNPt_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxbNPt.KeyPress
        If e.KeyChar = vbCr Then
            CmbGradLine.Focus()
        End If
    End Sub
    Private Sub CmbGradLine_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGradLine.SelectedIndexChanged
        DxfHenkou = 1
    End Sub
    Private Sub CmbGradLine_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbGradLine.KeyPress
        If e.KeyChar = vbCr Then
            TxbDotPich.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Asks for a file name, proposing Bangou as the default. If the dialog is dismissed, it
    ''' returns before any settings are read or written.
    ''' </summary>
    Private Sub BtnMakeDXF_Click(sender As Object, e As EventArgs) Handles BtnMakeDXF.Click
        Dim msgTxt As String
        Dim dlgRes As DialogResult
        CancelFlg = 0   ' 次の動作を実効ありとする
        With SaveDxfDialog1
            .FileName = Bangou
            .Filter = "DXFファイル(* .DXF)|*.DXF|すべてのファイル (*.*)|*.*"
            .FilterIndex = 1
            dlgRes = .ShowDialog()
            If dlgRes = DialogResult.OK Then DxfName = .FileName Else CancelFlg = 1
        End With
        If CancelFlg = 1 Then Exit Sub

        If DxfName = "" Then Exit Sub
        ' The form is copied into the shared settings first, because the header, entity and output
        ' steps read from those variables. Hscl takes the chosen scale before the header is built.
        ' dxfUSE = 1 then records that a DXF was produced.
        DxfDataToMem()
        Hscl = DxfScl
        DXFHeader()
        DXFCreate()
        DXFOutput()
        dxfUSE = 1
        msgTxt = DxfName & " が作成されました。"
        ans = MsgBox(msgTxt, vbOKOnly, "ＤＸＦ作成")
    End Sub

    ''' <summary>
    ''' With unsaved changes, Yes saves and closes, No closes without saving, and Cancel keeps the
    ''' dialog open. Yes saves the values now held in the shared variables; it does not call
    ''' DxfDataToMem first, so the form's current text is not read here.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Dim msgTxt As String
        If DxfHenkou = 1 Then
            msgTxt = "設定値が変更されています。" & vbCrLf & vbCrLf & "変更を保存しますか。"
            Select Case MessageBox.Show(msgTxt, "スウェーデンＤＸＦ作成", MessageBoxButtons.YesNoCancel,
                                        MessageBoxIcon.Warning)
                Case DialogResult.Yes
                    DxfIniSave()
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Puts the built-in defaults back on the form only. Nothing is written to SWDDXF.INI until the
    ''' user saves.
    ''' </summary>
    Private Sub BtnDefault_Click(sender As Object, e As EventArgs) Handles BtnDefault.Click
        DxfInitdata()
        DxfDataToForm()
    End Sub
    ''' <summary>
    ''' Reads the form into the shared settings, writes them to SWDDXF.INI and closes the dialog.
    ''' </summary>
    Private Sub BtnSaveQ_Click(sender As Object, e As EventArgs) Handles BtnSaveQ.Click
        DxfDataToMem()
        DxfIniSave()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes SWDDXF.INI as comma-separated records led by the tag SWDDXF000. DxfIniRead reads the
    ''' values back one by one in exactly this order, so any field added, removed or reordered here
    ''' must be changed there too.
    ''' </summary>
    Private Sub DxfIniSave()

        Dim fileNum As Integer
        Dim k As Integer
        fileNum = FreeFile()
        FileOpen(fileNum, DefDirTxt & "SWDDXF.INI", OpenMode.Output)
        WriteLine(fileNum, "SWDDXF000")
        WriteLine(fileNum, DxfScl, dxfHoseichi, GLx1, GLy1)
        WriteLine(fileNum, ClmWidth, FlagAng)
        WriteLine(fileNum, SwOffset, SwRev, Wwsw, Wnsw1, Wnsw2)
        WriteLine(fileNum, NOffset, NRev, Nwid, Nmax, Ndiv, NvalEnt)
        WriteLine(fileNum, NdotW, GradLtype)
        ' Each of the ten layer rows is written as four values: name, line type index, color index
        ' and width.
        For k = 0 To 9
            WriteLine(fileNum, dxfLayer(k), dxfLType(k), dxfLineCol(k), dxfWidth(k))
        Next
        ' Only patterns 1 to 4 are stored. Line type 0 is CONTINUOUS, which has no dash pattern.
        For k = 1 To 4
            WriteLine(fileNum, dxfLinePat(k))
        Next
        WriteLine(fileNum, dxMojiSz(0), dxMojiSz(1), dxMojiSz(2), dxMojiSz(3), dxMojiSz(4), dxMojiSz(5))
        WriteLine(fileNum, dxMojiSz(6), dxDotPich)

        FileClose(fileNum)
        ' Once the settings are saved, they no longer count as changed.
        DxfHenkou = 0

    End Sub
    Private Sub DxfIniRead()
        Dim retstr As String
        Dim fileNumR As Integer
        Dim k As Integer

        ' With no INI file, the defaults already loaded stay as they are.
        If File.Exists(DefDirTxt & "SWDDXF.INI") = False Then Exit Sub

        retstr = ""
        Try
            fileNumR = FreeFile()
            FileOpen(fileNumR, DefDirTxt & "SWDDXF.INI", OpenMode.Input)
            Input(fileNumR, retstr)
            ' A file whose first value is not the expected tag is ignored as a whole, and every
            ' setting keeps its default.
            If retstr = "SWDDXF000" Then
                Input(fileNumR, DxfScl)
                Input(fileNumR, dxfHoseichi)
                Input(fileNumR, GLx1)
                Input(fileNumR, GLy1)
                Input(fileNumR, ClmWidth)
                Input(fileNumR, FlagAng)
                Input(fileNumR, SwOffset)
                Input(fileNumR, SwRev)
                Input(fileNumR, Wwsw)
                Input(fileNumR, Wnsw1)
                Input(fileNumR, Wnsw2)
                Input(fileNumR, NOffset)
                Input(fileNumR, NRev)
                Input(fileNumR, Nwid)
                Input(fileNumR, Nmax)
                Input(fileNumR, Ndiv)
                Input(fileNumR, NvalEnt)
                Input(fileNumR, NdotW)
                Input(fileNumR, GradLtype)
                For k = 0 To 9
                    Input(fileNumR, dxfLayer(k))
                    Input(fileNumR, dxfLType(k))
                    Input(fileNumR, dxfLineCol(k))
                    Input(fileNumR, dxfWidth(k))
                Next
                For k = 1 To 4
                    Input(fileNumR, dxfLinePat(k))
                Next
                ' The seven text sizes come first, then the dot pitch. On the writing side, sizes
                ' 0 to 5 share one line and size 6 shares the next line with dxDotPich, but Input
                ' reads value by value, so the line breaks do not matter.
                For k = 0 To 6
                    Input(fileNumR, dxMojiSz(k))
                Next
                Input(fileNumR, dxDotPich)
            End If
        Catch ex As Exception
            ' A read error is reported and then ignored. Values read before the failure keep their
            ' new contents, and the rest keep their defaults.
            MessageBox.Show("SWDDXF.INI Read Error" & vbCrLf & "エラー：" & ex.Message & vbCrLf & "動作に支障はありません。OKボタンを押してください。" & vbCrLf & "設定値が異常な場合はSWDDXF.INIファイルを削除してください。", "DXF設定値の初期化")
        End Try
        FileClose(fileNumR)

    End Sub
    ''' <summary>
    ''' Loads the built-in defaults into the shared settings and clears the changed flag. Here GLx0
    ''' and GLy0 are set equal to GLx1 and GLy1 (20). DxfDataToMem instead sets them to 1000 times
    ''' those values.
    ''' </summary>
    Private Sub DxfInitdata()

        DxfScl = 100

        dxfHoseichi = 1
        GLx1 = 20.0
        GLy1 = 20.0
        GLx0 = GLx1
        GLy0 = GLy1

        ClmWidth = 6.0
        FlagAng = 20.0
        SwOffset = 2.0
        SwRev = 0
        NOffset = 41.0
        NRev = 0
        Wwsw = 10.0
        Wnsw1 = 10.0
        Wnsw2 = 15.0
        Nwid = 25.0
        Nmax = 50.0
        Ndiv = 10.0
        NvalEnt = 0

        dxfLayer(0) = "Column"
        dxfLayer(1) = "Hatch_C"
        dxfLayer(2) = "Hatch_S"
        dxfLayer(3) = "Hatch_G"
        dxfLayer(4) = "Sw_Frame"
        dxfLayer(5) = "Sw_Text"
        dxfLayer(6) = "Sw_Fig"
        dxfLayer(7) = "N_Frame"
        dxfLayer(8) = "N_Text"
        dxfLayer(9) = "N_Fig"

        ' Every layer starts with line type 0, the first entry in LTypeName and LTypeTxt.
        dxfLType(0) = 0
        dxfLType(1) = 0
        dxfLType(2) = 0
        dxfLType(3) = 0
        dxfLType(4) = 0
        dxfLType(5) = 0
        dxfLType(6) = 0
        dxfLType(7) = 0
        dxfLType(8) = 0
        dxfLType(9) = 0

        ' Colors use the DXF index numbers shown in dxfColor, for example 7 for layer 0 and 1 for
        ' layers 6 and 9.
        dxfLineCol(0) = 7
        dxfLineCol(1) = 3
        dxfLineCol(2) = 2
        dxfLineCol(3) = 6
        dxfLineCol(4) = 7
        dxfLineCol(5) = 7
        dxfLineCol(6) = 1
        dxfLineCol(7) = 7
        dxfLineCol(8) = 7
        dxfLineCol(9) = 1

        dxfWidth(0) = 0.2
        dxfWidth(1) = 0.15
        dxfWidth(2) = 0.1
        dxfWidth(3) = 0.1
        dxfWidth(4) = 0.2
        dxfWidth(5) = 0.2
        dxfWidth(6) = 0.4
        dxfWidth(7) = 0.2
        dxfWidth(8) = 0.2
        dxfWidth(9) = 0.3

        dxMojiSz(0) = 3.0
        dxMojiSz(1) = 2.5
        dxMojiSz(2) = 2.0
        dxMojiSz(3) = 2.5
        dxMojiSz(4) = 2.0
        dxMojiSz(5) = 2.0
        dxMojiSz(6) = 1.0
        NdotW = 1.0
        GradLtype = 1

        ' In each pattern, positive numbers are dash lengths and negative numbers are gaps. For
        ' example, "1.3 -0.7" draws 1.3 units of line and then leaves 0.7 units blank. Index k
        ' belongs to LTypeTxt(k).
        dxfLinePat(1) = "1.3 -0.7"
        dxfLinePat(2) = "0.2 -0.3"
        dxfLinePat(3) = "5.5 -1 0.5 -1"
        dxfLinePat(4) = "4 -1 0.5 -1 0.5 -1"


        dxDotPich = 1

        DxfHenkou = 0

    End Sub
    ''' <summary>
    ''' Gives all ten layers the same name, overwriting whatever names the user entered.
    ''' </summary>
    Private Sub IniForTrial()
        Dim k As Integer
        For k = 0 To 9
            dxfLayer(k) = "Sweden"
        Next
    End Sub
    ''' <summary>
    ''' Copies every form field into the shared settings. Fields that are not normalised when they
    ''' lose focus are converted with CType, which raises an exception on non-numeric text.
    ''' </summary>
    Private Sub DxfDataToMem()
        Dim i As Integer

        DxfScl = CType(CmbScale.Text.Substring(2), Single)
        dxfHoseichi = CType(TxbHoseichi.Text, Single)
        GLx1 = CType(TxbKijunX.Text, Single)
        GLy1 = CType(TxbKijunY.Text, Single)
        ' The reference point is kept both as entered and multiplied by 1000, so an entry of 20
        ' gives GLx0 = 20000.
        GLx0 = GLx1 * 1000.0
        GLy0 = GLy1 * 1000.0

        ClmWidth = CType(TxbClmWid.Text, Single)
        FlagAng = CType(TxbFlgDeg.Text, Single)
        SwOffset = CType(TxbSwOfSet.Text, Single)
        If ChkSWrev.Checked = True Then
            SwRev = 1
        Else
            SwRev = 0
        End If
        Wwsw = CType(TxbWwsw.Text, Single)
        Wnsw1 = CType(TxbWnsw1.Text, Single)
        Wnsw2 = CType(TxbWnsw2.Text, Single)
        NOffset = CType(TxbNOfSet.Text, Single)
        If ChkNrev.Checked = True Then
            NRev = 1
        Else
            NRev = 0
        End If
        Nwid = CType(TxbNwidth.Text, Single)
        Nmax = CType(TxbNmax.Text, Single)
        Ndiv = CType(TxbNdiv.Text, Single)
        If ChkNvalue.Checked = True Then
            NvalEnt = 1
        Else
            NvalEnt = 0
        End If
        For i = 0 To 9
            dxfLayer(i) = LayerBox(i).Text
            ' Line type and color come from the first character of the selected label. This works
            ' because every label starts with a single digit equal to its index.
            dxfLType(i) = CType(LtypBox(i).Text.Substring(0, 1), Int16)
            dxfLineCol(i) = CType(LcolBox(i).Text.Substring(0, 1), Int16)
            dxfWidth(i) = CType(LwidBox(i).Text, Single)
        Next i
        ' This runs after the layer loop, so when SiyoubanFlg = 1 the layer names read from the
        ' form are replaced.
        If SiyoubanFlg = 1 Then IniForTrial()
        NdotW = CType(TxbNPt.Text, Single)
        GradLtype = CType(CmbGradLine.Text.Substring(0, 1), Int16)
        dxDotPich = CType(TxbDotPich.Text, Single)
        ' Boxes 0 to 5 fill text sizes 0 to 5, and index 6 comes from TxbTxtWid, matching the
        ' seven sizes stored in the INI file.
        For i = 0 To 5
            dxMojiSz(i) = CType(MojiSzBox(i).Text, Single)
        Next
        dxMojiSz(6) = CType(TxbTxtWid.Text, Single)

    End Sub


End Class
