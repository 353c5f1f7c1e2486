''' <summary>
''' Drives the main window through its grid, buttons and menus, then checks the grid, the window
''' title and the shared module values that result. Sheet fills the grid, OnRow sets the current
''' cell before a button is clicked, and Cells reads a row back as text. Modal windows are answered
''' in order through Answering with Choose and Press. Every test uses the one window that Main
''' returns, so each test first sets the grid or shared state it relies on, such as HenkouFlg,
''' SVName or N1.
''' </summary>
Public Class MainWindowTests

    Private Shared Sub Key(c As Control, ch As Char)
        ' Calling the protected OnKeyPress runs the control's KeyPress handlers as a typed
        ' character would, without needing keyboard focus from the system.
        Raise(c, "OnKeyPress", New KeyPressEventArgs(ch))
    End Sub

    ''' <summary>Types the rows into the grid of the main window.</summary>
    Private Shared Function Sheet(ParamArray rows()() As Object) As SwedenMain
        Dim f = Main()
        ' Rows left on the shared window by an earlier test are removed first; the blank new-entry
        ' row remains, which is why two added rows count as three.
        f.CustomDataGridView1.Rows.Clear()
        For Each r In rows
            f.CustomDataGridView1.Rows.Add(r)
        Next
        Return f
    End Function

    ''' <summary>Puts the cursor on a row of the grid, then presses the button, as a click does.</summary>
    Private Shared Sub OnRow(f As SwedenMain, row As Integer, button As Button)
        ' The grid gets focus first and the button after it, with DoEvents between, so focus
        ' handlers run in the order a mouse click gives them; EnterMovesThroughTheHeaderToTheGrid
        ' shows that BtnIns.Enabled depends on where focus went.
        f.CustomDataGridView1.Focus()
        Application.DoEvents()
        f.CustomDataGridView1.CurrentCell = f.CustomDataGridView1.Rows(row).Cells(0)
        button.Focus()
        Application.DoEvents()
        button.PerformClick()
    End Sub

    Private Shared Function Cells(f As SwedenMain, row As Integer) As String
        ' CStr turns a Nothing cell into an empty string, so a blank five-cell row reads "||||",
        ' and 1000.0F with 0.25F read "1000" and "0.25".
        Return String.Join("|", f.CustomDataGridView1.Rows(row).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
    End Function

    <Fact>
    Public Sub NewSheetClearsTheSheetButKeepsThePersonAndTheDevices()
        Dim f = Sheet({1000.0F, 10.0F, 0.25F, "1", ""})
        f.TxbNumber.Text = "A01" : f.TxbDate.Text = "2026/12/01" : f.TxbTenki.Text = "晴" : f.TxbTokki.Text = "x"
        f.TxbPerson.Text = "山田" : f.TxbSouchi.Text = "手動"
        ' MsNewdata must empty the grid down to its new-entry row and reset the title and
        ' HenkouFlg, while the person and device boxes keep their text.
        f.MsNewdata.PerformClick()
        Assert.Equal("", f.TxbNumber.Text & f.TxbDate.Text & f.TxbTenki.Text & f.TxbTokki.Text)
        Assert.Equal(1, f.CustomDataGridView1.Rows.Count)
        Assert.Equal("山田", f.TxbPerson.Text)
        Assert.Equal("手動", f.TxbSouchi.Text)
        Assert.Equal("スクリューウエイト貫入試験 - 新規データ", f.Text)
        Assert.Equal(0, HenkouFlg)
    End Sub

    <Fact>
    Public Sub EnterMovesThroughTheHeaderToTheGrid()
        Dim f = Main()
        f.MsNewdata.PerformClick()
        f.TxbChosamei.Focus()
        Application.DoEvents()
        ' ChrW(13) is the character of the Enter key; pressing it in a header box moves focus to
        ' the next box, and from TxbKaiten it moves into the grid.
        Key(f.TxbChosamei, ChrW(13))
        Assert.True(f.TxbNumber.Focused)
        f.TxbKaiten.Focus()
        Key(f.TxbKaiten, ChrW(13))
        Assert.True(f.CustomDataGridView1.Focused)
        Assert.True(f.BtnIns.Enabled)
        f.TxbTokkiFont.Focus()
        Application.DoEvents()
        Assert.False(f.BtnIns.Enabled)
        f.TxbTokkiFont.Text = "大"
        ' Leaving the font box with text that is not a number puts "9.0" back.
        Raise(f.TxbTokkiFont, "OnLeave", EventArgs.Empty)
        Assert.Equal("9.0", f.TxbTokkiFont.Text)
    End Sub

    <Fact>
    Public Sub RowsAreInsertedAboveTheCursorAndDeleted()
        Dim f = Sheet({1000.0F, 10.0F, 0.25F, "1", "a"}, {1000.0F, 20.0F, 0.5F, "2", "b"})
        ' Inserting on row 1 adds a blank row at index 1 and pushes the old row 1 down to index 2.
        ' The two data rows plus the new-entry row give three rows, and the insert makes four.
        OnRow(f, 1, f.BtnIns)
        Assert.Equal(4, f.CustomDataGridView1.Rows.Count)
        Assert.Equal("||||", Cells(f, 1))
        Assert.Equal("1000|20|0.5|2|b", Cells(f, 2))
        ' Deleting row 0 takes out the first data row, so the inserted blank row moves up to index
        ' 0.
        OnRow(f, 0, f.BtnDel)
        Assert.Equal(3, f.CustomDataGridView1.Rows.Count)
        Assert.Equal("||||", Cells(f, 0))
        ' The blank new-entry row at the bottom stays.
        OnRow(f, 2, f.BtnDel)
        Assert.Equal(3, f.CustomDataGridView1.Rows.Count)
    End Sub

    <Fact>
    Public Sub MergesAddNaKeepTheLowerDepthAndJoinMemosAndUndoPutsBothRowsBack()
        Dim f = Sheet({1000.0F, 10.0F, 0.25F, "1", "a"}, {750.0F, 20.0F, 0.5F, "2", "b"}, {500.0F, 5.0F, 0.75F, "3", ""})
        ' CombUp on row 1 joins it with the row above. Na adds up, 10 + 20 = 30. Wsw, depth and
        ' soil come from row 1 (750, 0.5, "2"), and the memos join with a space as "a b".
        OnRow(f, 1, f.BtnCombUp)
        Assert.Equal(3, f.CustomDataGridView1.Rows.Count)
        Assert.Equal("750|30|0.5|2|a b", Cells(f, 0))
        ' CombRet restores both rows as they were before the merge, and the button is disabled
        ' afterwards.
        OnRow(f, 0, f.BtnCombRet)
        Assert.Equal("1000|10|0.25|1|a", Cells(f, 0))
        Assert.Equal("750|20|0.5|2|b", Cells(f, 1))
        Assert.False(f.BtnCombRet.Enabled)
        ' CombLo on row 1 joins it with the row below. Na adds up, 20 + 5 = 25, and depth 0.75
        ' comes from the lower row. Wsw 750 and soil "2" stay from row 1, and memo "b" joined with
        ' the empty memo gives "b ".
        OnRow(f, 1, f.BtnCombLo)
        Assert.Equal("750|25|0.75|2|b ", Cells(f, 1))
        Assert.Equal(3, f.CustomDataGridView1.Rows.Count)
        ' On the last row there is nothing below to merge with.
        OnRow(f, 1, f.BtnCombLo)
        ' The new-entry row below the last data row is not a merge partner, so nothing changes.
        Assert.Equal("750|25|0.75|2|b ", Cells(f, 1))
        Assert.Equal(3, f.CustomDataGridView1.Rows.Count)
    End Sub

    <Fact>
    Public Sub SheetToMemoryFillsBlanksAndSoilCodes()
        Dim f = Sheet({1000.0F, 10.0F, 0.25F, "2", "0"}, {Nothing, 20.0F, 0.5F, "0", ""}, {500.0F, 5.0F, 0.75F, "7", "x"}, {250.0F, 5.0F, 1.0F, "3", Nothing})
        f.TxbTokkiFont.Text = ""
        ' Save As copies the grid into the module arrays before anything else. A blank font
        ' becomes 9, and N1 counts the 4 data rows. The blank Wsw in row 1 takes 1000 from the row
        ' above.
        Answering(Sub() f.MsSaveAs.PerformClick(), Choose(Path.Combine(Folder(), "m.SWD")))
        Assert.Equal(9.0F, TokkiFont)
        Assert.Equal(4, N1)
        Assert.Equal(1000.0F, Swdata(0, 1))
        ' Swkiji is indexed as (kind, row), with soil in kind 0 and memo in kind 1. A memo of "0"
        ' becomes "〃", and soil "0" in row 1 takes "2" from row 0. Soil "7" is stored as "4" and
        ' is cleared in the grid.
        Assert.Equal("〃", Swkiji(1, 0))
        Assert.Equal("2", Swkiji(0, 1))
        Assert.Equal("4", Swkiji(0, 2))
        Assert.Equal("3", Swkiji(0, 3))
        Assert.Equal("", f.CustomDataGridView1.Rows(2).Cells(3).Value)
    End Sub

    <Fact>
    Public Sub SaveInTheTrialWritesNoFileButRecomputesAndNamesTheSheet()
        Dim dir = Folder()
        Dim f = Sheet({1000.0F, 10.0F, 0.25F, "1", ""})
        ' In the trial, Save As only sets the title from the chosen name and recomputes the sheet.
        ' Swdata(4, 0) is Na per metre of depth, so 10 / 0.25 = 40.
        Answering(Sub() f.TsbSaveAs.PerformClick(), Choose(Path.Combine(dir, "B07.SWD")))
        Assert.Equal("スクリューウエイト貫入試験 - B07.SWD", f.Text)
        Assert.Equal(40.0F, Swdata(4, 0))
        Assert.Equal(0, HenkouFlg)
        f.CustomDataGridView1.Rows(0).Cells(1).Value = 5.0F
        ' With no answers given, any window that MsSave opens fails the test. After Na is changed
        ' to 5, the value becomes 5 / 0.25 = 20.
        Answering(Sub() f.MsSave.PerformClick())
        Assert.Equal(20.0F, Swdata(4, 0))
        Assert.Empty(Directory.GetFiles(dir))
    End Sub

    <Fact>
    Public Sub TextTableIsWrittenAsTxtAndAsCsv()
        Dim dir = Folder()
        Dim f = Sheet({1000.0F, 40.0F, 1.0F, "1", "a"}, {1000.0F, 0.0F, 2.0F, "2", ""}, {1000.0F, 40.0F, 3.0F, "3", ""})
        f.RBtnKokko.Checked = True
        ' These shared values are set directly so that the digits and rounding of the expected
        ' lines are fixed.
        N1 = 3 : IntKeta = 1 : RoundMeth = 0 : HyojiCalc = 0
        Dim txt = Path.Combine(dir, "A01.TXT"), csv = Path.Combine(dir, "A01.CSV")
        Answering(Sub() f.MSCalcText.PerformClick(), Choose(txt), Press("OK"))
        Dim lines = File.ReadAllLines(txt)
        Assert.Equal("1000 40.0 1.00 100 40 a C 5.0 75.0 42.0*", lines(10))
        Assert.Equal("1000 0.0 2.00 100 0  S 2.0 45.0 42.0*", lines(11))
        Assert.Equal("1000 40.0 3.00 100 40  G 4.7 75.0 (54.0)", lines(12))
        ' The same job with a .CSV name writes the numbers without padding and puts text in
        ' quotes.
        Answering(Sub() f.MSCalcText.PerformClick(), Choose(csv), Press("OK"))
        lines = File.ReadAllLines(csv)
        Assert.Equal("""調査件名 "",""" & Kenmei & """", lines(0))
        Assert.Equal("1000,40,1,100,40,""a"",""C"",5,75,42", lines(10))
    End Sub

    <Fact>
    Public Sub AfterANewSheetTheDxfAndTheTextTableRefuseTheBlankSheet()
        Dim f = Main()
        ' With HenkouFlg at 0, Open shows only the file dialog that Choose answers.
        HenkouFlg = 0
        Answering(Sub() f.MsOpen.PerformClick(), Choose(SheetFile(Folder(), "A01.SWD", "1000,10,0.25,""1"",""""", "1000,20,0.5,""2"",""""")))
        f.MsNewdata.PerformClick()
        ' After MsNewdata the DXF job refuses the blank sheet with a message, and the title of
        ' that message is checked. The text table job then has to open no window at all.
        Answering(Sub() f.TSDXF.PerformClick(), Press("OK"))
        Assert.Equal("DXFファイル作成", Pressed.Last())
        Answering(Sub() f.MSCalcText.PerformClick())
    End Sub

    <Fact>
    Public Sub QuitWithChangesAsksAndCancelKeepsTheWindow()
        Dim f = Main()
        ' With HenkouFlg at 1, quitting asks first, and Cancel keeps the window open.
        HenkouFlg = 1
        Answering(Sub() f.MsQuit.PerformClick(), Press("Cancel"))
        Assert.Equal("スクリューウエイト貫入試験", Pressed.Last())
        Assert.True(f.Visible)
        ' Yes, then cancelling the save dialog, keeps the window too.
        SVName = ""
        Answering(Sub() f.MsQuit.PerformClick(), Press("Yes"), Press("Cancel"))
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Public Sub TheUserLabelOpensNothingInTheTrial()
        Dim f = Main()
        ' Answering with no answers fails if the click opens any window.
        Answering(Sub() Raise(f.LblUser, "OnClick", EventArgs.Empty))
        Assert.Equal("機能限定試用版", f.LblUser.Text)
    End Sub

End Class
