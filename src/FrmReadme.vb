''' <summary>
''' Shows fixed usage instructions, with a title built from TestName, when the form loads; the Close
''' button closes it.
''' </summary>
Public Class FrmReadme
    Private Sub FrmReadme_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = TestName & " - 使用方法"
        ' The text is one string joined with vbCrLf breaks, with a blank line after each of the
        ' first three numbered sections.
        TxbReadme.Text = "１．試験データの入力" & vbCrLf _
            & "　調査件名、地点番号などの見出しを入力し、Enter で次の欄へ進みます。" & vbCrLf _
            & "　表には荷重 Wsw、半回転数 Na、貫入深さ D、土質 (1:粘性土 2:砂質土 3:礫質土 0:上と同じ)、記事を入力します。" & vbCrLf _
            & "　行挿入・行削除、上と結合・下と結合、結合を戻すで行を編集できます。" & vbCrLf & vbCrLf _
            & "２．ファイル" & vbCrLf _
            & "　新規作成、開く (SWD / GTD / ggd / g25)、上書き保存、名前を付けて保存、終了。" & vbCrLf & vbCrLf _
            & "３．印刷" & vbCrLf _
            & "　データシートのプレビューと印刷、プリンタ設定、複数ファイルの連続印刷。" & vbCrLf _
            & "　換算Ｎ値、換算ｑu、換算ｑa はチェックボックスで出力を選びます。" & vbCrLf & vbCrLf _
            & "４．ツール" & vbCrLf _
            & "　オプション設定、DXFファイル作成、計算表テキストファイル (TXT / CSV)。"
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
