''' <summary>
''' Checks how sheets opened from files are paged for the preview and the printer, and how sequence
''' printing goes through its list of files. Rows builds the data lines for SheetFile, and Opened
''' loads them through the Open menu. Pages attaches a PrintPage handler for one job and records
''' each page drawn as text, then detaches it. The asserts then compare these notes and the shared
''' page values (MaxPage, LpNO, TLpNO, SPi, pageCount).
''' </summary>
Public Class PrintTests

    ''' <summary>Rows every step metres deep, down to rows * step.</summary>
    Private Shared Function Rows(count As Integer, stepMetres As Single) As String()
        ' Row i gets Na (i Mod 7) * 4, depth i * stepMetres and soil 1 + i Mod 3; for example, i =
        ' 1 with a step of 0.25 gives 1000,4,0.25,"2","". InvariantCulture keeps the decimal point
        ' as a dot.
        Return Enumerable.Range(1, count).Select(Function(i) String.Format(Globalization.CultureInfo.InvariantCulture, "1000,{0},{1},""{2}"",""""", (i Mod 7) * 4, i * stepMetres, 1 + i Mod 3)).ToArray()
    End Function

    ''' <summary>
    ''' Runs the job and notes, page by page, the file, the N flag, whether more pages follow and
    ''' whether the page is drawn for the preview rather than for the printer.
    ''' </summary>
    Private Shared Function Pages(f As SwedenMain, job As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        ' OFName and flgNchi are read at the moment each page is drawn, so each note shows the
        ' file and flag of that page.
        Dim note As Printing.PrintPageEventHandler = Sub(s, e) seen.Add(Path.GetFileName(OFName) & " " & flgNchi & " " & e.HasMorePages & If(f.PrintDataSheet1.PrintController.IsPreview, " preview", ""))
        AddHandler f.PrintDataSheet1.PrintPage, note
        Try
            Answering(job, answers)
        Finally
            ' The handler is removed in every case, so later tests on the shared window record
            ' nothing extra.
            RemoveHandler f.PrintDataSheet1.PrintPage, note
        End Try
        Return seen
    End Function

    ''' <summary>Opens the sheet from ファイル > 開く.</summary>
    Private Shared Function Opened(sheet As String) As SwedenMain
        Dim f = Main()
        ' With HenkouFlg at 0, Open shows only the file dialog.
        HenkouFlg = 0
        Answering(Sub() f.MsOpen.PerformClick(), Choose(sheet))
        Return f
    End Function

    ''' <summary>
    ''' Closing the preview window ends the print job, so Answering can return.
    ''' </summary>
    Private Shared ReadOnly ClosePreview As Action(Of Form) = Sub(w) w.Close()

    <Fact>
    Public Sub DeepSheetIsPreviewedPageByPage()
        Dim f = Opened(SheetFile(Folder(), "D01.SWD", Rows(55, 0.25F)))
        f.ChkQu.Checked = True : f.ChkShiji.Checked = True : f.RBtnHeiban.Checked = True
        ' 55 rows at 0.25 m reach 13.75 m and give two pages. Both pages are drawn for the preview
        ' with flgNchi 1, and only the first has more pages after it.
        Dim seen = Pages(f, Sub() f.MsDatasheet.PerformClick(), ClosePreview)
        Assert.Equal(2, MaxPage)
        Assert.Equal({0, 39, 54}, {LpNO(0), LpNO(1), LpNO(2)})
        Assert.Equal({44, 88}, {TLpNO(1), TLpNO(2)})
        Assert.Equal({"D01.SWD 1 True preview", "D01.SWD 1 False preview"}, seen)
    End Sub

    <Fact>
    Public Sub ManyShallowRowsArePagedAsTheTableSteps()
        Dim f = Opened(SheetFile(Folder(), "S01.SWD", Rows(50, 0.2F)))
        f.ChkNchi.Checked = False : f.RBtnKokko.Checked = True
        Dim seen = Pages(f, Sub() f.TsbDatasheet.PerformClick(), ClosePreview)
        Assert.Equal(2, MaxPage)
        Assert.Equal(49, LpNO(2))
        Assert.Equal(2, seen.Count)
        ' 90 rows: pages list rows 0 to 44, 44 to 88 and 88 to 89.
        f = Opened(SheetFile(Folder(), "S02.SWD", Rows(90, 0.1F)))
        seen = Pages(f, Sub() f.TsbDatasheet.PerformClick(), ClosePreview)
        Assert.Equal(3, MaxPage)
        Assert.Equal(3, seen.Count)
    End Sub

    <Fact>
    Public Sub PrinterSettingsOkShowsThePreview()
        Dim f = Opened(SheetFile(Folder(), "P01.SWD", Rows(4, 0.25F)))
        Dim seen = Pages(f, Sub() f.MsPSetting.PerformClick(), Press("OK"), ClosePreview)
        Assert.Equal({"P01.SWD 1 False preview"}, seen)
    End Sub

    <Fact>
    Public Sub SequencePrintTakesEachFileInTurnWithTheSharedOptions()
        Dim f = Main()
        Dim dir = Folder()
        Dim deep = SheetFile(dir, "D01.SWD", Rows(55, 0.25F)), small = SheetFile(dir, "S02.SWD", Rows(4, 0.25F))
        ' The first file is deleted and chosen again, so it comes last.
        Dim seen = Pages(f, Sub() f.MsSeqPrint.PerformClick(),
                         Sub(w)
                             ' The first view of the sequence window opens the file chooser, which
                             ' Choose answers with both names, and then deletes the first entry.
                             CType(w, FrmSeqPrint).BtnFSelect.PerformClick()
                             CType(w, FrmSeqPrint).BtnDel.PerformClick()
                         End Sub, Choose("""" & small & """ """ & deep & """"),
                         Sub(w)
                             Dim s = CType(w, FrmSeqPrint)
                             s.BtnFSelect.PerformClick()
                             ' The first BtnSeqPrint run is a preview and the second goes to the
                             ' printer with the same options. With ChkNchi off, flgNchi is 0 on
                             ' every page.
                             s.ChkNchi.Checked = False : s.ChkPreView.Checked = True : s.ChkShosiki.Checked = True
                             s.BtnSeqPrint.PerformClick()
                             s.ChkPreView.Checked = False
                             s.BtnSeqPrint.PerformClick()
                             s.BtnClose.PerformClick()
                         End Sub, Choose(small), ClosePreview)
        ' Each run prints D01's two pages and then S02's one page, first as a preview and then for
        ' the printer, which follows from the order of the list after the delete and re-add.
        Assert.Equal({"D01.SWD 0 True preview", "D01.SWD 0 True preview", "S02.SWD 0 False preview",
                      "D01.SWD 0 True", "D01.SWD 0 True", "S02.SWD 0 False"}, seen)
        Assert.Equal(0, SPi)
        Assert.Equal(1, pageCount)
    End Sub

End Class
