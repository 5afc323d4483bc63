Public Class Form12

    ''' <summary>
    ''' No pass can be checked, so none is accepted and the setting "pass" is never written; the
    ''' trial state read at start-up stays as it was.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CName = TextBox1.Text
        Pass = TextBox2.Text
        MsgBox("パスが正しくありません。", MsgBoxStyle.Exclamation, "ユーザー登録")
    End Sub
End Class
