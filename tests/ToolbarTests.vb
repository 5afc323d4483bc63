Imports System.IO
Imports System.Text
Imports meldarix

''' <summary>The main window's back/forward, highlight, save-as, warehouse and instructions controls.</summary>
Public Class ToolbarTests
    Private Shared ReadOnly SJis As Encoding = Encoding.GetEncoding("Shift_JIS")


    Private Shared Function LawFile(name As String) As String
        Return Path.Combine(Data, "houritsu", name & ".htm")
    End Function

    <Fact>
    Public Sub BackAndForwardBetweenTwoLaws()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("甲法")
               WriteLaw("乙法")
               OpenLaw(main, "甲法")
               OpenLaw(main, "乙法")
               Dim moveTo = Sub(button As ToolStripButton, url As String)
                                button.PerformClick()
                                Assert.True(WaitFor(Function() main.WebBrowser1.Url.ToString().EndsWith(url)))
                            End Sub
               ' Opening a law visits its page and then its first anchor: each law is two steps back.
               moveTo(main.ToolStripButton12, "乙法.htm")
               moveTo(main.ToolStripButton12, "甲法.htm#0")
               moveTo(main.ToolStripButton13, "乙法.htm")

           End Sub)
    End Sub

    <Fact>
    Public Sub HighlightMarksTheWordInTheLaw()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("甲法")
               main.ToolStripTextBox3.Text = "届出"
               main.ToolStripButton11.PerformClick()
               OpenLaw(main, "甲法")
               main.ToolStripTextBox3.Text = ""
               main.ToolStripButton11.PerformClick()
               Assert.DoesNotContain("sw1", File.ReadAllText(LawFile("甲法"), SJis))
               main.ToolStripTextBox3.Text = "届出"
               main.ToolStripButton11.PerformClick()
               Assert.Contains("<span class=""sw1"">★届出★</span>は、書面", File.ReadAllText(LawFile("甲法"), SJis))
               Assert.True(WaitFor(Function() main.WebBrowser1.DocumentText.Contains("★届出★")))
           End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsAfterAnEditWritesThePhiCopy()
        UI(Sub()
               Dim main = WithLaw("甲法")
               main.ToolStripTextBox11.Text = "書面"
               main.ToolStripButton30.PerformClick()
               main.ToolStripButton24.PerformClick()
               Assert.True(main.ToolStripButton23.Enabled)
               Answer(Sub(f) CType(f, Save).Button3.PerformClick())
               main.ToolStripButton23.PerformClick()
               Dim copy = File.ReadAllText(LawFile("φ甲法"), SJis)
               Assert.Contains("<title>φ甲法</title>", copy)
               Assert.Matches("<(b|strong)>書面</\1>", copy.ToLower())
               Assert.DoesNotContain("<b>", File.ReadAllText(LawFile("甲法"), SJis).ToLower())
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub WarehouseMovesALawInAndOutAndDeletesOne()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("甲法")
               WriteLaw("乙法")
               Dim souko = Path.Combine(Data, "souko")
               Answer(Sub(f)
                          Assert.Equal("倉庫へ入れる", f.Text)
                          Dim list = AllControls(f).OfType(Of ListBox)().Single()
                          list.SelectedItem = "甲法"
                          CType(f, Form6).Button1.PerformClick()
                          Assert.DoesNotContain("甲法", list.Items.Cast(Of String)())
                          f.Close()
                      End Sub)
               main.倉庫に入れるToolStripMenuItem.PerformClick()
               Assert.True(File.Exists(Path.Combine(souko, "甲法.htm")) AndAlso File.Exists(Path.Combine(souko, "甲法.xml")))
               Assert.False(File.Exists(LawFile("甲法")))
               Assert.True(main.Visible)
               Answer(Sub(f)
                          Dim list = AllControls(f).OfType(Of ListBox)().Single()
                          Assert.Equal({"甲法"}, list.Items.Cast(Of String)())
                          list.SelectedItem = "甲法"
                          CType(f, Form6).Button1.PerformClick()
                          f.Close()
                      End Sub)
               main.倉庫から出すToolStripMenuItem.PerformClick()
               Assert.True(File.Exists(LawFile("甲法")))
               Assert.False(File.Exists(Path.Combine(souko, "甲法.htm")))
               Answer(Sub(f)
                          AllControls(f).OfType(Of ListBox)().Single().SelectedItem = "乙法"
                          Answer(Press(DialogResult.Yes))
                          CType(f, Form6).Button2.PerformClick()
                          f.Close()
                      End Sub)
               main.倉庫に入れるToolStripMenuItem.PerformClick()
               Assert.Contains("乙法を削除しますか？", Messages)
               Assert.False(File.Exists(LawFile("乙法")))
               Assert.True(File.Exists(LawFile("甲法")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub InstructionsButtonShowsTheInstructionsPage()
        UI(Sub()
               Dim main = StartMain()
               main.ToolStripButton1.PerformClick()
               Assert.True(WaitFor(Function() main.WebBrowser1.Url IsNot Nothing AndAlso main.WebBrowser1.Url.ToString().EndsWith("sousa.htm")))
           End Sub)
    End Sub
End Class
