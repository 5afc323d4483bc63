Imports System.IO
Imports System.Text
Imports meldarix

''' <summary>並列表示 (Form7) and the open law's kanji numeral conversion.</summary>
Public Class ParallelTests

    <Fact>
    Public Sub ParallelDisplayShowsTheOpenLawWithItsTreeAndJump()
        UI(Sub()
               Dim main = StartMain()
               main.ToolStripButton19.PerformClick()
               Assert.False(Forms().Form7.Visible)
               WriteLaw("試験法")
               OpenLaw(main, "試験法")
               main.ToolStripButton19.PerformClick()
               Dim f = Forms().Form7
               Assert.True(WaitFor(Function() f.Text = "試験法"))
               Assert.Equal({40, 20, 20, 20, 20, 20}, {f.ToolStripTextBox1, f.ToolStripTextBox2, f.ToolStripTextBox3, f.ToolStripTextBox4, f.ToolStripTextBox5, f.ToolStripTextBox6}.Select(Function(t) t.Width))
               f.ToolStripButton2.PerformClick()
               f.ToolStripButton2.PerformClick()
               Assert.True(f.TreeView1.Nodes.Count > 0)
               f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0)
               Assert.True(WaitFor(Function() f.WebBrowser1.Url.ToString().EndsWith("HTMTemp3.htm#" & Key(1))))
               f.ToolStripTextBox1.Text = "2"
               f.ToolStripButton4.PerformClick()
               Assert.True(WaitFor(Function() f.WebBrowser1.Url.ToString().EndsWith("HTMTemp.htm#" & Key(2))))
           End Sub)
    End Sub

    <Fact>
    Public Sub KanjiConversionRewritesTheLawAfterItsQuestion()
        UI(Sub()
               Dim main = WithLaw("試験法")
               Dim law = Path.Combine(Data, "houritsu", "試験法.htm")
               Dim before = File.ReadAllText(law, Encoding.GetEncoding("Shift_JIS"))
               Answer(Press(DialogResult.Cancel), Press(DialogResult.OK))
               Raise(main.ToolStrip3, "OnDoubleClick", EventArgs.Empty)
               Assert.Equal(before, File.ReadAllText(law, Encoding.GetEncoding("Shift_JIS")))
               Raise(main.ToolStrip3, "OnDoubleClick", EventArgs.Empty)
               Assert.Contains(">第2条</A>", File.ReadAllText(law, Encoding.GetEncoding("Shift_JIS")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub
End Class
