''' <summary>
''' Reads GTD, GGD and G25 files, through the open buttons or by calling ReadGTD and ReadGGD
''' directly, and checks the sheet they leave. Each data line holds two numbers, a code and a value,
''' and in GGD files a soil name as a fifth field. Reading starts after a line beginning with $T(,
''' in either case, and stops at the closing ). Write puts the lines into a file in the test folder
''' and returns its path.
''' </summary>
Public Class ImportTests

    Private Shared Function Write(name As String, ParamArray lines() As String) As String
        Dim p = Path.Combine(Folder(), name)
        File.WriteAllLines(p, lines)
        Return p
    End Function

    <Fact>
    Public Sub GtdFileIsImportedUnderItsOwnNumber()
        Dim f = Main()
        HenkouFlg = 0
        ' The sixth to eighth header fields give the date 2026/11/30, and the number and the .SWD
        ' save name come from the file name A07. The 75 on the second line becomes 750 in the
        ' first column.
        Dim gtd = Write("A07.GTD", "$T(", "0 0 0 0 0 2026 11 30 0 0", "100 25 P06 4", "75 50 J00 JTN", ")")
        Answering(Sub() f.TsbOpen.PerformClick(), Choose(gtd))
        Assert.Equal("A07", f.TxbNumber.Text)
        Assert.Equal("2026/11/30", f.TxbDate.Text)
        Assert.Equal(2, N1)
        Assert.Equal("粘性土", f.CustomDataGridView1.Rows(0).Cells(4).Value)
        Assert.Equal(750.0F, f.CustomDataGridView1.Rows(1).Cells(0).Value)
        Assert.Equal("A07.SWD", SVName)
        Assert.Equal("スクリューウエイト貫入試験 - A07.GTD", f.Text)
    End Sub

    <Fact>
    Public Sub GgdAndG25FilesAreImportedUnderTheirOwnNumber()
        Dim f = Main()
        For Each name In {"B03.ggd", "C04.g25"}
            HenkouFlg = 0
            Dim ggd = Write(name, "$T(", "100 25 P06 4 粘性土", "100 50 P05 10 砂質土", ")")
            Answering(Sub() f.MsOpen.PerformClick(), Choose(ggd))
            Assert.Equal(name.Substring(0, 3), f.TxbNumber.Text)
            Assert.Equal("2", f.CustomDataGridView1.Rows(1).Cells(3).Value)
            Assert.Equal(name.Substring(0, 3) & ".SWD", SVName)
        Next
    End Sub

    <Fact>
    Public Sub GtdCodesGiveTheMemoAndTheSoilClass()
        ' The line after ) is not read, so five of the six data lines count. D05 gives column 1
        ' the value 0 with the memo 打撃5回, 75 becomes 0.75, and X11 leaves the memo empty.
        ReadGTD(Write("x.GTD", "$t(", "0 0 0 0 0 2026 12 01 0 0", "100 25 P02 4", "100 50 P09 8", "100 75 D05 JTN", "100 100 X11 2", "100 125 J04 2", ")", "100 150 P06 2"))
        Assert.Equal("2026/12/01", Gappi)
        Assert.Equal(5, N1)
        Assert.Equal("2|ジャリジャリ", Swkiji(0, 0) & "|" & Swkiji(1, 0))
        Assert.Equal("1|無音", Swkiji(0, 1) & "|" & Swkiji(1, 1))
        Assert.Equal("1|打撃5回", Swkiji(0, 2) & "|" & Swkiji(1, 2))
        Assert.Equal(0.0F, Swdata(1, 2))
        Assert.Equal(0.75F, Swdata(2, 2))
        Assert.Equal("1|", Swkiji(0, 3) & "|" & Swkiji(1, 3))
        Assert.Equal("モーターストール", Swkiji(1, 4))
    End Sub

    <Fact>
    Public Sub GgdSoilComesFromTheFifthField()
        ReadGGD(Write("x.ggd", "$T(", "100 25 P02 4 粘性土", "100 50 P06 8 砂質土", "100 75 D12 JTN 粘性土", ")"))
        Assert.Equal(3, N1)
        Assert.Equal("1|ジャリジャリ", Swkiji(0, 0) & "|" & Swkiji(1, 0))
        Assert.Equal("2|粘性土", Swkiji(0, 1) & "|" & Swkiji(1, 1))
        Assert.Equal("打撃12回", Swkiji(1, 2))
    End Sub

    <Fact>
    Public Sub FilesWithoutTheTagAreLeftUnread()
        ReadGTD(Write("x.GTD", "$T(", "100 25 P02 4", "100 50 P06 8", ")"))
        ReadGTD(Write("y.GTD", "T(", "100 25 P02 4", ")"))
        ' Neither file begins with $T(, so N1 and the rows read from x.GTD stay as they were.
        ReadGGD(Write("y.ggd", "#", "100 25 P02 4 粘性土", ")"))
        Assert.Equal(2, N1)
        Assert.Equal(0.5F, Swdata(2, 1))
    End Sub

End Class
