''' <summary>
''' Clicks the main window's menu items and checks what each dialog leaves in the module settings,
''' the form and the files. Answering runs the click, then passes each window or prompt that opens
''' to the next handler in turn; Choose gives a file dialog a path and Press answers a message box.
''' The option tests cover OK, Cancel, defaults and SOD files, the DXF tests cover the output file
''' and SWDDXF.INI, and the last test covers help and version.
''' </summary>
Public Class DialogTests

    <Fact>
    Public Sub OptionsOkStoresTheControlsAndTheMainWindowFollows()
        Dim f = Main()
        Answering(Sub() f.MsOption.PerformClick(),
                  Sub(w)
                      Dim o = CType(w, FrmOption)
                      o.TxbKeta.Text = "2" : o.RBtnCut.Checked = True : o.ChkKeisan.Checked = True
                      o.RBtnColor.Checked = True : o.RBtnHeiki.Checked = True : o.RBtnHatch2.Checked = True : o.ChkFunoDraw.Checked = True
                      o.BtnOK.PerformClick()
                  End Sub)
        ' The expected values follow the order of the joined variables, and the two labels then
        ' show the caution texts for truncation and for calculating from shown Nsw values.
        Assert.Equal("2 1 1 2 3 1 1", String.Join(" ", IntKeta, RoundMeth, HyojiCalc, HatchFlg, GraphSel, HatchType, FunoDraw))
        Assert.Equal("端数処理：切り捨て", f.LblCaution2.Text)
        Assert.Equal("Nsw表示値で計算", f.LblCaution1.Text)
    End Sub

    <Fact>
    Public Sub OptionsCancelRollsBackTheDefaultsAndARead()
        Dim f = Main()
        Dim sod = Path.Combine(Folder(), "x.SOD")
        ' Six settings followed by sixty empty Memo lines; the later read shows Dicimals 0 in
        ' TxbKeta, Rounding 1 as RBtnCut, ColumnShow 3 as RBtnBoth and the clay colour 5, 6, 7 in
        ' PicClay.
        File.WriteAllLines(sod, {"Dicimals=0", "Rounding=1", "ColumnShow=3", "ClayR=5", "ClayG=6", "ClayB=7"}.Concat(Enumerable.Repeat("Memo=", 60)))
        Answering(Sub() f.MsOption.PerformClick(), Sub(w) CType(w, FrmOption).BtnOK.PerformClick())
        ' These values are set after the first OK and must still be in place once the second
        ' dialog is cancelled, even though BtnInitSet changes ClmRGB(1, 0) to 162 while that
        ' dialog is open.
        IntKeta = 2 : RoundMeth = 0 : HatchFlg = 1 : ClmRGB(1, 0) = 10 : ClmRGB(2, 0) = 20
        Dim o As FrmOption = Nothing
        Answering(Sub() f.MsOption.PerformClick(),
                  Sub(w)
                      o = CType(w, FrmOption)
                      o.BtnInitSet.PerformClick()
                      Assert.Equal("1", o.TxbKeta.Text)
                      Assert.Equal(162, ClmRGB(1, 0))
                      o.BtnOptRead.PerformClick()
                      o.BtnCancel.PerformClick()
                  End Sub, Choose(sod))
        Assert.Equal("0", o.TxbKeta.Text)
        Assert.True(o.RBtnCut.Checked)
        Assert.True(o.RBtnBoth.Checked)
        Assert.Equal(Color.FromArgb(5, 6, 7).ToArgb(), o.PicClay.BackColor.ToArgb())
        Assert.Equal("2 0 1 10 20", String.Join(" ", IntKeta, RoundMeth, HatchFlg, ClmRGB(1, 0), ClmRGB(2, 0)))
    End Sub

    <Fact>
    Public Sub OptionsAreSavedToASodFileAndReadBack()
        Dim f = Main()
        Dim sod = Path.Combine(Folder(), "OptionData.SOD")
        Dim o As FrmOption = Nothing
        Answering(Sub() f.MsOption.PerformClick(),
                  Sub(w)
                      o = CType(w, FrmOption)
                      ' The save and the read each open a file dialog, answered in order by the
                      ' two Choose(sod) arguments; the read overwrites the values typed between
                      ' them, so OK stores 2 and GraphSel 2.
                      o.TxbKeta.Text = "2" : o.RBtnEqN.Checked = True
                      o.BtnOptSave.PerformClick()
                      o.TxbKeta.Text = "0" : o.RBtnSWS.Checked = True
                      o.BtnOptRead.PerformClick()
                      o.BtnOK.PerformClick()
                  End Sub, Choose(sod), Choose(sod))
        Assert.Contains("Dicimals=2", File.ReadAllLines(sod))
        Assert.Equal(2, IntKeta)
        Assert.Equal(2, GraphSel)
    End Sub

    ''' <summary>The main window with a three-row sheet typed in, as DXFファイル作成 needs it.</summary>
    Private Shared Function DxfSheet() As SwedenMain
        Dim f = Main()
        f.CustomDataGridView1.Rows.Clear()
        f.CustomDataGridView1.Rows.Add(1000.0F, 10.0F, 0.25F, "1", "")
        f.CustomDataGridView1.Rows.Add(1000.0F, 20.0F, 0.5F, "2", "")
        f.CustomDataGridView1.Rows.Add(750.0F, 0.0F, 0.75F, "3", "")
        ' N1 is set by hand to match the three rows added.
        N1 = 3
        Return f
    End Function

    Private Shared Function Dxf(nchi As Short) As String
        Dim f = DxfSheet()
        f.ChkNchi.Checked = (nchi = 1)
        Dim name = Path.Combine(Folder(), "A01.DXF")
        ' A cancelled save dialog first, then the file.
        Answering(Sub() f.TSDXF.PerformClick(), Sub(w) CType(w, FrmSwdDXF).BtnMakeDXF.PerformClick(), Press("Cancel"),
                  Sub(w) CType(w, FrmSwdDXF).BtnMakeDXF.PerformClick(), Choose(name), Press("OK"), Sub(w) CType(w, FrmSwdDXF).BtnCancel.PerformClick())
        Return File.ReadAllText(name)
    End Function

    <Fact>
    Public Sub DxfHoldsTheColumnTheSwGraphAndTheNGraphWhenAsked()
        Dim text = Dxf(1)
        For Each part In {"HEADER", "TABLES", "BLOCKS", "ENTITIES", "EOF", "POLYLINE", "CIRCLE", "LINE", "TEXT", "換算Ｎ値"}
            Assert.Contains(vbCrLf & part & vbCrLf, text)
        Next
        ' Group code 8 carries an entity's layer name in DXF, so this collects every layer used;
        ' all of them must be Sweden, while ADD_LINE appears only as a layer table record.
        Dim layers = System.Text.RegularExpressions.Regex.Matches(text, "\r\n  8\r\n([^\r]*)\r\n").Cast(Of System.Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value).Distinct()
        Assert.Equal({"Sweden"}, layers)
        Assert.Contains("AcDbLayerTableRecord" & vbCrLf & "  2" & vbCrLf & "ADD_LINE", text)
        Assert.DoesNotContain("換算Ｎ値", Dxf(0))
    End Sub

    <Fact>
    Public Sub DxfSettingsSurviveSwddxfIniAndDefaultsComeBack()
        Dim f = DxfSheet()
        Dim ini = Path.Combine(Sweden1.My.MyProject.Application.Info.DirectoryPath, "SWDDXF.INI")
        Dim left As String = ""
        Try
            Answering(Sub() f.TSDXF.PerformClick(),
                      Sub(w)
                          Dim d = CType(w, FrmSwdDXF)
                          d.TxbKijunX.Text = "35" : d.TxbKijunY.Text = "12.5" : d.CmbScale.Text = "1/200" : d.ChkNvalue.Checked = True
                          ' Text that is no number falls back to each box's default when the box is left.
                          For Each box In {d.TxbHoseichi, d.TxbLwidClm, d.TxbDotPich, d.TxbTxtWid}
                              box.Text = "x"
                              Raise(box, "OnLeave", EventArgs.Empty)
                          Next
                          left = String.Join(" ", d.TxbHoseichi.Text, d.TxbLwidClm.Text, d.TxbDotPich.Text, d.TxbTxtWid.Text)
                          d.BtnSaveQ.PerformClick()
                      End Sub)
            Dim shown As String = ""
            ' The handlers after the first answer what follows each BtnCancel: Cancel the first
            ' time, then a second BtnCancel answered No.
            Answering(Sub() f.TSDXF.PerformClick(),
                      Sub(w)
                          Dim d = CType(w, FrmSwdDXF)
                          shown = String.Join(" ", d.TxbKijunX.Text, d.TxbKijunY.Text, d.CmbScale.Text, d.ChkNvalue.Checked)
                          d.BtnDefault.PerformClick()
                          shown &= " / " & String.Join(" ", d.TxbKijunX.Text, d.CmbScale.Text, d.ChkNvalue.Checked)
                          d.BtnCancel.PerformClick()
                      End Sub, Press("Cancel"), Sub(w) CType(w, FrmSwdDXF).BtnCancel.PerformClick(), Press("No"))
            ' The second opening shows the values saved by BtnSaveQ, and BtnDefault brings back
            ' 20.0, 1/100 and an unchecked N value box.
            Assert.Equal("1.000 0.20 1.000 1.00", left)
            Assert.Equal("35.0 12.5 1/200 True / 20.0 1/100 False", shown)
        Finally
            ' SWDDXF.INI lies in the program folder, so it is removed to keep these settings from
            ' reaching later runs.
            File.Delete(ini)
        End Try
    End Sub

    <Fact>
    Public Sub HelpShowsTheUsageAndTheVersion()
        Dim f = Main()
        Dim usage As String = "", version As String = ""
        Answering(Sub() f.MsHowto.PerformClick(), Sub(w)
                                                      usage = CType(w, FrmReadme).TxbReadme.Text
                                                      CType(w, FrmReadme).BtnClose.PerformClick()
                                                  End Sub)
        Answering(Sub() f.MsVersion.PerformClick(), Sub(w)
                                                        Dim a = CType(w, FrmAbout)
                                                        version = String.Join(" ", a.LblTestName.Text, a.LblVersion.Text, a.LblOwner.Text)
                                                        a.BtnOK.PerformClick()
                                                    End Sub)
        Assert.Contains("DXFファイル作成", usage)
        ' ProgOwner is the trial text, because the load handler sets the flag to 1.
        Assert.Equal("スクリューウエイト貫入試験 バージョン " & GetType(SwedenMain).Assembly.GetName().Version.ToString() & " 機能限定試用版", version)
    End Sub

End Class
