Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports meldarix

''' <summary>並列表示 (Form7) and the open law's kanji numeral conversion.</summary>
Public Class ParallelTests
    Implements IClassFixture(Of LawSite)

    ''' <summary>A tree's nodes in order, each before its children.</summary>
    Private Shared Function Flat(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        ' Walks the tree depth first, yielding each node and then all of its descendants, so a
        ' root A with children B (which holds C) and D gives A, B, C, D.
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(Flat(n.Nodes)))
    End Function

    ''' <summary>A tree's texts, one a line, indented by depth.</summary>
    Private Shared Function Outline(tree As TreeView) As String
        ' Each node is indented by one space per Level, so a node at Level 2 with text X becomes "
        ' X" and a line feed, which lets two trees be compared as a single string.
        Return String.Concat(Flat(tree.Nodes).Select(Function(n) New String(" "c, n.Level) & n.Text & vbLf))
    End Function

    <Fact>
    Public Sub ParallelDisplayShowsTheOpenLawWithItsTreeAndJump()
        UI(Sub()
               Dim main = StartMain()
               main.ToolStripButton19.PerformClick()
               ' With no law opened yet, the parallel display button leaves Form7 hidden.
               Assert.False(Forms().Form7.Visible)
               ' The second law is shown while Form7 is still open with the first one's tree.
               For Each law In {"地域文書館設置法", "図書館資料保全法"}
                   ' Press returns an action that clicks the OK button of whichever modal form it
                   ' is given, and Colourize is handed it to answer such a form.
                   LawSiteTests.Colourize(main, law, Press(DialogResult.OK))
                   main.ToolStripButton19.PerformClick()
                   Dim f = Forms().Form7
                   ' WaitFor pumps messages for up to 5000 ms until Form7's caption has become the
                   ' law's name.
                   Assert.True(WaitFor(Function() f.Text = law))
                   ' The first jump box is expected at width 40 and the other five at width 20.
                   Assert.Equal({40, 20, 20, 20, 20, 20}, {f.ToolStripTextBox1, f.ToolStripTextBox2, f.ToolStripTextBox3, f.ToolStripTextBox4, f.ToolStripTextBox5, f.ToolStripTextBox6}.Select(Function(t) t.Width))
                   f.ToolStripButton2.PerformClick()
                   f.ToolStripButton2.PerformClick()
                   ' Form7's root is the page's title, and its articles keep their captions in brackets.
                   Assert.Equal(Outline(main.TreeView1).Replace(TTabPage.Text, law), Regex.Replace(Outline(f.TreeView1), "（.+?）", ""))
                   ' Both trees are flattened in the same order and paired by position, and
                   ' Skip(1) leaves out the roots, which differ by title; selecting each Form7
                   ' node must move the browser to the anchor held in the matching main-tree
                   ' node's Tag.
                   For Each pair In Flat(main.TreeView1.Nodes).Zip(Flat(f.TreeView1.Nodes), Function(m, n) (m, n)).Skip(1)
                       f.TreeView1.SelectedNode = pair.n
                       Assert.True(WaitFor(Function() f.WebBrowser1.Url.ToString().EndsWith("HTMTemp3.htm#" & CStr(pair.m.Tag))), pair.n.Text)
                   Next
                   f.ToolStripTextBox1.Text = "2"
                   f.ToolStripButton4.PerformClick()
                   ' After "2" is typed and ToolStripButton4 is pressed, the browser must end at
                   ' HTMTemp.htm with the anchor Key(2).
                   Assert.True(WaitFor(Function() f.WebBrowser1.Url.ToString().EndsWith("HTMTemp.htm#" & Key(2))))
               Next
               ' Unexpected stays empty only if every modal form had a queued answer and none
               ' stayed open for more than 20 seconds.
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub KanjiConversionRewritesTheLawAfterItsQuestion()
        UI(Sub()
               Dim main = WithLaw("試験法")
               Dim law = Path.Combine(Data, "houritsu", "試験法.htm")
               Dim before = File.ReadAllText(law, Encoding.GetEncoding("Shift_JIS"))
               ' Answers are used in queue order, so the first double-click's question gets Cancel
               ' and the second one's gets OK.
               Answer(Press(DialogResult.Cancel), Press(DialogResult.OK))
               ' ToolStrip3 has no PerformClick for double-clicks, so its protected OnDoubleClick
               ' is invoked through reflection.
               Raise(main.ToolStrip3, "OnDoubleClick", EventArgs.Empty)
               ' A Cancel answer must leave the Shift_JIS text of the law file exactly as it was.
               Assert.Equal(before, File.ReadAllText(law, Encoding.GetEncoding("Shift_JIS")))
               Raise(main.ToolStrip3, "OnDoubleClick", EventArgs.Empty)
               ' Once the answer is OK, the file's link text holds an Arabic numeral.
               Assert.Contains(">第2条</A>", File.ReadAllText(law, Encoding.GetEncoding("Shift_JIS")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub
End Class
