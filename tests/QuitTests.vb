''' <summary>
''' Runs the built program as a separate process under mono in a fresh folder that holds a prepared
''' SWDSET.INI. The test hides its own windows, waits for the new window's title with xdotool, and
''' clicks the File menu and then its quit item. The INI written at exit must keep the values that
''' were read and also contain Dicimals=1.
''' </summary>
Public Class QuitTests

    Private Shared Function Run(file As String, args As String) As String
        Dim p = Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    ''' <summary>
    ''' The program as a person starts it, in a folder of its own: ファイル > 終了 writes SWDSET.INI
    ''' there, with what the start read from it.
    ''' </summary>
    <Fact>
    Public Sub QuitWritesSwdsetIniThatTheNextStartReads()
        Dim dir = Folder()
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll").Where(Function(n) Path.GetFileName(n).StartsWith("System.")).Append(GetType(SwedenMain).Assembly.Location)
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        File.WriteAllLines(Path.Combine(dir, "SWDSET.INI"), {"Survey=前回の調査", "ShowQu=1", "Rounding=1"})
        Dim mine = Application.OpenForms.Cast(Of Form)().Where(Function(w) w.Visible).ToList()
        mine.ForEach(Sub(w) w.Hide())
        ' Only the handle's bits above the lowest 21 are kept, which tells this test process's
        ' windows apart from those of the started program.
        Dim own = CLng(Main().Handle) And Not &H1FFFFFL
        Main().Hide()
        Dim start As New ProcessStartInfo("mono", "Sweden1.exe") With {.WorkingDirectory = dir, .UseShellExecute = False}
        ' MONO_IOMAP=all lets mono find files whose names differ only in letter case.
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim program = Process.Start(start)
        Try
            Dim window As String = Nothing
            For tries = 1 To 60
                Threading.Thread.Sleep(500)
                window = Run("xdotool", "search --name .").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(
                    Function(w) (CLng(w) And Not &H1FFFFFL) <> own AndAlso Run("xdotool", "getwindowname " & w).Trim() = "スクリューウエイト貫入試験 - 新規データ")
                If window IsNot Nothing Then Exit For
            Next
            Assert.NotNull(window)
            Threading.Thread.Sleep(1000)
            ' The clicks are at fixed positions in the window: first the menu, then the quit item.
            Run("xdotool", "mousemove --window " & window & " 54 16 click 1 sleep 1 mousemove --window " & window & " 75 146 click 1")
            Assert.True(program.WaitForExit(20000))
        Finally
            If Not program.HasExited Then program.Kill()
            mine.ForEach(Sub(w) w.Show())
        End Try
        Dim ini = File.ReadAllLines(Path.Combine(dir, "SWDSET.INI"))
        Assert.Contains("Survey=前回の調査", ini)
        Assert.Contains("ShowQu=1", ini)
        Assert.Contains("Rounding=1", ini)
        Assert.Contains("Dicimals=1", ini)
    End Sub

End Class
