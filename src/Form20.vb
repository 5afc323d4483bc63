Public Class Form20

    ''' <summary>
    ''' The first ten lines of chouri.inf are the quick-pick terms; any later lines are kept.
    ''' </summary>
    Private Function InfPath() As String
        Return DataFolderPath & "chouri.inf"
    End Function

    Private Function Boxes() As TextBox()
        Return New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10}
    End Function

    Private Sub Form20_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        Dim Lines As String() = IO.File.ReadAllLines(InfPath(), System.Text.Encoding.GetEncoding("Shift-JIS"))
        For i As Integer = 0 To Math.Min(9, Lines.Length - 1)
            Boxes()(i).Text = Lines(i)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-JIS")
        Dim Lines As New List(Of String)(Boxes().Select(Function(b) b.Text))
        Lines.AddRange(IO.File.ReadAllLines(InfPath(), Enc).Skip(10))
        IO.File.WriteAllLines(InfPath(), Lines, Enc)
    End Sub
End Class
