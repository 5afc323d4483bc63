Public Class Form14

    Private Function CssPath() As String
        Return DataFolderPath & "houritsu\css\style1.css"
    End Function

    Private Sub Form14_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        TextBox1.Text = IO.File.ReadAllText(CssPath(), System.Text.Encoding.GetEncoding("Shift-JIS"))
        ' Without a caret set, the box selects the whole sheet on focus and the first key replaces it.
        TextBox1.Select(0, 0)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        IO.File.WriteAllText(CssPath(), TextBox1.Text, System.Text.Encoding.GetEncoding("Shift-JIS"))
        TWebBrowser.Refresh()
    End Sub
End Class
