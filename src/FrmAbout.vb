''' <summary>
''' Shows the test name, the application's assembly version and the owner on load; OK closes the
''' dialog.
''' </summary>
Public Class FrmAbout
    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles Me.Load
        LblTestName.Text = TestName
        LblVersion.Text = "バージョン " & My.Application.Info.Version.ToString
        LblOwner.Text = ProgOwner
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
End Class
