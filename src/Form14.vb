Public Class Form14

    Private Function CssPath() As String
        Return DataFolderPath & "houritsu\css\style1.css"
    End Function

    Private Sub Form14_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Visible Then TextBox1.Text = IO.File.ReadAllText(CssPath(), System.Text.Encoding.GetEncoding("Shift-JIS"))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        IO.File.WriteAllText(CssPath(), TextBox1.Text, System.Text.Encoding.GetEncoding("Shift-JIS"))
        TWebBrowser.Refresh()
    End Sub
End Class
