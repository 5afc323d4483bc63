''' <summary>
''' When the form is shown, its text boxes are filled from the clipboard. Button1 then takes the
''' next bookmark number, appends the entry to the parallel BM1 to BM3 arrays and rewrites the law's
''' whole bookmark file from them.
''' </summary>
Public Class BookmarkSet

    ''' <summary>
    ''' Commas and line breaks would split a line of the bookmark file that BMReader reads.
    ''' </summary>
    Private Function Flat(ByVal s As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(s, "[,\r\n]+", " ").Trim()
    End Function

    Private Sub BookmarkSet_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        ' ToolStripButton28 has just copied the selection.
        TextBox2.Text = Flat(Clipboard.GetText())
        ' The title defaults to the first 30 characters of the flattened text.
        TextBox1.Text = Microsoft.VisualBasic.Left(TextBox2.Text, 30)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If HoureiName = "" Then
            MsgBox("法令が指定されていません", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        BMID = BMID + 1
        Dim ID As String = "BM" & BMID
        Form1.CreateBM(ID, TextBox1.Text)
        ' BMCounter is the entry count, so with 2 entries each array is resized to indices 0 to 2
        ' and the new entry goes at index 2.
        ReDim Preserve BM1(BMCounter)
        ReDim Preserve BM2(BMCounter)
        ReDim Preserve BM3(BMCounter)
        BM1(BMCounter) = ID
        ' The title is flattened again because the user may have typed commas or line breaks into
        ' it.
        BM2(BMCounter) = Flat(TextBox1.Text)
        BM3(BMCounter) = TextBox2.Text
        BMCounter = BMCounter + 1

        ' False overwrites the file, so the first line holds the latest BMID and each later line
        ' holds one entry as ID,title,text.
        Dim sw As New IO.StreamWriter(DataFolderPath & "houritsu\" & HoureiName & ".txt", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
        sw.WriteLine(BMID)
        For i As Integer = 0 To BMCounter - 1
            sw.WriteLine(BM1(i) & "," & BM2(i) & "," & BM3(i))
        Next
        sw.Close()
    End Sub
End Class
