Partial Public Class FrmSwdDXF

    ''' <summary>
    ''' Enter moves focus along a fixed chain: this box, then the check box, then the scale list.
    ''' </summary>
    Private Sub TxbNwidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxbNwidth.KeyPress
        If e.KeyChar = vbCr Then ChkNvalue.Focus()
    End Sub

    Private Sub ChkNvalue_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkNvalue.CheckedChanged
        DxfHenkou = 1
    End Sub

    Private Sub ChkNvalue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ChkNvalue.KeyPress
        If e.KeyChar = vbCr Then CmbScale.Focus()   '改行（キーボードから）
    End Sub

    Private Sub TxbDotPich_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxbDotPich.TextChanged
        DxfHenkou = 1
    End Sub

    ''' <summary>
    ''' Empty or non-numeric text becomes 1; a number is rewritten with three decimals, e.g. "1.5"
    ''' becomes "1.500". The rewrite fires TextChanged, so leaving the box marks a change even when
    ''' the value stays the same.
    ''' </summary>
    Private Sub TxbDotPich_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxbDotPich.Leave
        ' ドットピッチ のエラー処理
        Dim Dpich As Single
        If Not Single.TryParse(TxbDotPich.Text, Dpich) Then
            Dpich = 1
        End If
        TxbDotPich.Text = Format(Dpich, "0.000")
    End Sub

    Private Sub TxbDotPich_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxbDotPich.KeyPress
        If e.KeyChar = vbCr Then TxbMjSz0.Focus()   '改行（キーボードから）
    End Sub

    Private Sub TxbTxtWid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxbTxtWid.TextChanged
        DxfHenkou = 1
    End Sub

    ''' <summary>
    ''' Same as dot pitch but with two decimals: empty gives "1.00", and "0.8" gives "0.80".
    ''' </summary>
    Private Sub TxbTxtWid_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxbTxtWid.Leave
        ' 文字幅 のエラー処理
        Dim TxtWid As Single
        If Not Single.TryParse(TxbTxtWid.Text, TxtWid) Then
            TxtWid = 1
        End If
        TxbTxtWid.Text = Format(TxtWid, "0.00")
    End Sub

    Private Sub TxbTxtWid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxbTxtWid.KeyPress
        If e.KeyChar = vbCr Then TxbLayClm.Focus()   '改行（キーボードから）
    End Sub

End Class
