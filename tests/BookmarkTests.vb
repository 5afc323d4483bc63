Imports System.IO
Imports System.Text
Imports meldarix

''' <summary>Bookmarks: ブックマーク (BookmarkSet), ブックマークリストの表示 (bm) and the list read back
''' when the law is opened again (BMReader).</summary>
Public Class BookmarkTests

    <Fact>
    Public Sub BookmarkIsRecordedListedAndKept()
        UI(Sub()
               Dim main = WithLaw("甲法")
               ' Searching for the word first makes it the current selection, which the bookmark
               ' dialog then shows in TextBox2 and the mark wraps in an anchor named bm1.
               main.ToolStripTextBox11.Text = "書面"
               main.ToolStripButton30.PerformClick()
               Dim selection As String = Nothing
               Answer(Sub(f)
                          Dim s = DirectCast(f, BookmarkSet)
                          selection = s.TextBox2.Text
                          s.TextBox1.Text = "書面の条"
                          Press(DialogResult.OK)(f)
                      End Sub)
               main.ToolStripButton28.PerformClick()
               Assert.Equal("書面", selection)
               ' One edit is counted for the marked page, which is why opening the law again later
               ' brings up the Save dialog.
               Assert.Equal(1, CInt(EditDone))
               Assert.Contains("<a name=bm1>書面</a>", main.WebBrowser1.Document.Body.InnerHtml.ToLower())
               Dim marks = Path.Combine(Data, "houritsu", "甲法.txt")
               ' The marks file keeps the count on its first line, then one line per mark: anchor
               ' name, the title given in TextBox1 and the marked text.
               Assert.Equal({"1", "BM1,書面の条,書面"}, File.ReadAllLines(marks, Encoding.GetEncoding("Shift_JIS")))

               ' Opened again (saving the mark) with nothing left in memory, as after a restart.
               BMCounter = 0
               Answer(Sub(f) DirectCast(f, Save).Button1.PerformClick())
               ' The Save answer is queued first because reopening the edited page asks about it
               ' before the new page loads.
               OpenLaw(main, "甲法")
               main.ToolStripButton29.PerformClick()
               Dim list = Forms().bm.ListView1
               Assert.Equal({"書面の条"}, list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
               list.Items(0).Selected = True
               ' Selecting the listed title navigates the main browser to the saved anchor BM1 of
               ' the reopened page.
               Assert.True(WaitFor(Function() main.WebBrowser1.Url.ToString().EndsWith("甲法.htm#BM1")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub ListIsRefusedWithNoLawOrNoBookmark()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("甲法")
               Answer(Press(DialogResult.OK))
               main.ToolStripButton29.PerformClick()
               Assert.Equal({"法令が指定されていません"}, Messages)
               OpenLaw(main, "甲法")
               Answer(Press(DialogResult.OK))
               main.ToolStripButton29.PerformClick()
               Assert.Equal("ブックマークリストがありません", Messages.Last())
               ' Both refusals leave the list window hidden.
               Assert.False(Forms().bm.Visible)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub
End Class
