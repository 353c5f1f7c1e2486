''' <summary>
''' Drives the sheet calculation directly: each test sets the module-level option flags, loads rows
''' into Swdata and Swkiji through Calc, runs SWDcalc and checks the result columns of Swdata and
''' the marks in flgJici. The constructor starts the program first, so the flags a test sets are the
''' ones SWDcalc reads.
''' </summary>
Public Class CalcTests

    ''' <summary>The program has started, so its start no longer resets the flags that a test sets.</summary>
    Public Sub New()
        Main()
    End Sub

    ''' <summary>Puts rows of Wsw, Na, D and soil class into the module and works the sheet out.</summary>
    Private Shared Sub Calc(ParamArray rows()() As Object)
        N1 = rows.Length
        For i = 0 To N1 - 1
            Swdata(0, i) = rows(i)(0) : Swdata(1, i) = rows(i)(1) : Swdata(2, i) = rows(i)(2) : Swkiji(0, i) = rows(i)(3)
        Next
        SWDcalc()
    End Sub

    <Fact>
    Public Sub SoilClassesGiveTheirFormulasAndZeroPenetrationGivesTheOverflowValue()
        HyojiCalc = 0 : flgQa = 0 : TxtWriteFlg = 0
        ' The third row has the same D as the second, so its penetration is zero and each derived
        ' column takes 9999, the overflow value set at start-up. The first row is expected to give
        ' 10 / 0.25 = 40, and the results match 3 × 1.0 + 0.05 × 40 = 5 for clay, 2 × 1.0 + 0.067
        ' × 40 = 4.68 for sand and 45 × 1.0 + 0.75 × 40 = 75.
        Calc({1000.0F, 10.0F, 0.25F, "1"}, {1000.0F, 10.0F, 0.5F, "2"}, {1000.0F, 3.0F, 0.5F, "3"})
        Assert.Equal(25.0F, Swdata(3, 0))
        Assert.Equal(40.0F, Swdata(4, 0))
        Assert.Equal(5.0F, Swdata(5, 0), 4)
        Assert.Equal(75.0F, Swdata(6, 0), 4)
        Assert.Equal(4.68F, Swdata(5, 1), 4)
        Assert.Equal(9999.0F, Swdata(4, 2))
        Assert.Equal(9999.0F, Swdata(5, 2))
        Assert.Equal(9999.0F, Swdata(6, 2))
    End Sub

    <Fact>
    Public Sub ShownNswIsTruncatedOrRounded()
        flgQa = 0 : TxtWriteFlg = 0 : HyojiCalc = 1
        RoundMeth = 1
        ' 7 / 0.15 gives 46.667; with HyojiCalc 1 the shown value is used, so truncation gives 46
        ' and rounding gives 47.
        Calc({1000.0F, 7.0F, 0.15F, "1"})
        Assert.Equal(46.0F, Swdata(4, 0))
        RoundMeth = 0
        Calc({1000.0F, 7.0F, 0.15F, "1"})
        Assert.Equal(47.0F, Swdata(4, 0))
        HyojiCalc = 0
        Calc({1000.0F, 7.0F, 0.15F, "1"})
        Assert.Equal(46.667F, Swdata(4, 0), 3)
    End Sub

    <Fact>
    Public Sub QaOfTheNoticeMarksZeroNswAndShallowBottoms()
        HyojiCalc = 0 : flgQa = 1 : QaType = 0
        Calc({1000.0F, 40.0F, 1.0F, "1"}, {1000.0F, 0.0F, 2.0F, "1"}, {1000.0F, 40.0F, 3.0F, "1"})
        Assert.Equal(42.0F, Swdata(7, 0), 3)
        Assert.Equal("*", flgJici(0))
        Assert.Equal(42.0F, Swdata(7, 1), 3)
        Assert.Equal(54.0F, Swdata(7, 2), 3)
        Assert.Equal(")", flgJici(2))
    End Sub

    <Fact>
    Public Sub QaOfThePlateLoadTestUsesThe75cmBelow()
        HyojiCalc = 0 : flgQa = 1 : QaType = 1
        Calc({1000.0F, 40.0F, 1.0F, "1"}, {500.0F, 40.0F, 2.0F, "1"}, {1000.0F, 40.0F, 2.5F, "1"})
        Assert.Equal(62.0F, Swdata(7, 0), 3)
        Assert.Equal(Nothing, flgJici(0))
        Assert.Equal(39.5F, Swdata(7, 1), 3)
        Assert.Equal(")", flgJici(2))
    End Sub

End Class
