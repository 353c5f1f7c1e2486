''' <summary>
''' Writes SWDSET.INI beside the program, opens a new main window, and checks that the title, the
''' trial label, the header boxes, the N check and the rounding caption match the file. The file is
''' deleted at the end even if a check fails.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheTrialWindowWithTheSettingsOfSwdsetIni()
        Dim ini = Path.Combine(Sweden1.My.MyProject.Application.Info.DirectoryPath, "SWDSET.INI")
        File.WriteAllLines(ini, {"Survey=宅地調査", "Person=鈴木", "Loader=手動", "Rotator=自動", "ShowN=1", "Rounding=1"})
        Try
            Dim f As New SwedenMain()
            f.Show()
            Application.DoEvents()
            Assert.Equal("スクリューウエイト貫入試験 - 新規データ", f.Text)
            Assert.Equal("機能限定試用版", f.LblUser.Text)
            Assert.Equal("宅地調査", f.TxbChosamei.Text)
            Assert.Equal("鈴木", f.TxbPerson.Text)
            Assert.Equal("自動", f.TxbKaiten.Text)
            Assert.True(f.ChkNchi.Checked)
            Assert.Equal("端数処理：切り捨て", f.LblCaution2.Text)
            f.Hide()
        Finally
            File.Delete(ini)
        End Try
    End Sub

End Class
