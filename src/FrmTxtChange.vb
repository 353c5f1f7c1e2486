''' <summary>
''' Shows the shared ChangeTxt for editing; OK sets ChangeFlg to 1 and saves the edited text, Cancel
''' sets ChangeFlg to 0, and both close the form.
''' </summary>
Public Class FrmTxtChange
    Private Sub FrmTxtChange_Load(sender As Object, e As EventArgs) Handles Me.Load
        TxbText1.Text = ChangeTxt
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        ChangeFlg = 1
        ChangeTxt = TxbText1.Text
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ChangeFlg = 0
        Me.Close()
    End Sub
End Class
