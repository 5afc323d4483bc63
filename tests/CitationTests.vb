Imports System.IO
Imports meldarix

''' <summary>Citation look-up from the clipboard (一寸見A / 一寸見B → Form10, Form19) and the law
''' keyword search in a second window (Shift → Form9).</summary>
Public Class CitationTests


    ''' <summary>
    ''' The URL is unescaped so the Japanese file name and anchor can be compared as written.
    ''' </summary>
    Private Shared Function Shown(f As Form10) As String
        WaitFor(Function() f.WebBrowser1.Url IsNot Nothing)
        Return Uri.UnescapeDataString(f.WebBrowser1.Url.ToString())
    End Function

    ''' <summary>An anchor with every part of a citation: article, の branches, paragraph and item.</summary>
    Private Shared Function Anchor(article As Integer, branch As Integer, [sub] As Integer, paragraph As Integer, item As Integer) As String
        ' Like Key but with the branch and sub-branch in 3 digits each and the item in 9, so
        ' Key(a, p) equals Anchor(a, 0, 0, p, 0); Anchor(2, 2, 0, 1, 1) is "1", 45 zeros, "0002",
        ' "002", "000", "00001", "000000001" and 9 zeros.
        Return "1" & New String("0"c, 45) & article.ToString("0000") & branch.ToString("000") & [sub].ToString("000") & paragraph.ToString("00000") & item.ToString("000000000") & New String("0"c, 9)
    End Function

    ''' <summary>Numerals with 千 through the main window's 一寸見A; an item cited without its paragraph
    ''' after の branches and full-width digits through it and through the keyword search window's, which
    ''' also takes digits without a paragraph.</summary>
    <Fact>
    Public Sub CitationFormsGiveTheirAnchors()
        UI(Sub()
               Dim main = WithLaw("試験法")
               ' 第千百条 gives article 1100 and 第二千条 2000; an item cited after の branches without its
               ' paragraph gets paragraph 1; a second の fills the sub-branch; full-width １０ is
               ' read as 10.
               Dim cases = {("第千百条", Anchor(1100, 0, 0, 0, 0)), ("第二千条", Anchor(2000, 0, 0, 0, 0)), ("第二条の二第一号", Anchor(2, 2, 0, 1, 1)),
                            ("第二条の二の三第一号", Anchor(2, 2, 3, 1, 1)), ("第１０条", Anchor(10, 0, 0, 0, 0))}
               For Each c In cases
                   Clipboard.SetText(c.Item1)
                   main.一寸見ToolStripMenuItem.PerformClick()
                   Assert.True(WaitFor(Function() Shown(Forms().Form10).EndsWith("試験法.htm#" & c.Item2)), c.Item1)
               Next
               ' The search window's 一寸見A resolves citations against the page it shows, so the law
               ' is copied to HTMTemp.htm and shown there.
               Dim temp = Path.Combine(Data, "houritsu", "HTMTemp.htm")
               File.Copy(Path.Combine(Data, "houritsu", "試験法.htm"), temp)
               Dim search = Forms().Form2
               search.Show()
               search.WebBrowser1.Navigate(temp)
               WaitFor(Function() search.WebBrowser1.Url IsNot Nothing)
               ' The two 千 cases are skipped here and half-width digits without a paragraph are
               ' added, giving Anchor(2, 0, 0, 0, 0).
               For Each c In cases.Skip(2).Concat({("第2条", Anchor(2, 0, 0, 0, 0))})
                   Clipboard.SetText(c.Item1)
                   search.一寸見AToolStripMenuItem.PerformClick()
                   Assert.True(WaitFor(Function() Shown(Forms().Form10).EndsWith("HTMTemp.htm#" & c.Item2)), c.Item1)
               Next
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub CitationWithoutLawNameShowsTheOpenLaw()
        UI(Sub()
               Dim main = WithLaw("試験法", "別表法")
               Clipboard.SetText("第二条第一項")
               main.一寸見ToolStripMenuItem.PerformClick()
               Dim f = Forms().Form10
               Assert.True(f.Visible)
               Assert.False(f.ToolStripComboBox1.Visible)
               ' With no law named, the open law is shown and the law list stays hidden.
               Assert.EndsWith("試験法.htm#" & Key(2, 1), Shown(f))
           End Sub)
    End Sub

    <Fact>
    Public Sub CitationNamingALawListsItAndOpensTheArticle()
        UI(Sub()
               Dim main = WithLaw("試験法", "別表法")
               Clipboard.SetText("試験法第二条")
               main.一寸見ToolStripMenuItem.PerformClick()
               Dim f = Forms().Form10
               Assert.True(f.Visible)
               Assert.Equal({"試験法"}, f.ToolStripComboBox1.Items.Cast(Of String)())
               f.ToolStripComboBox1.SelectedIndex = 0
               ' The citation names no paragraph, so the anchor is Key(2) with paragraph 0.
               Assert.EndsWith("試験法.htm#" & Key(2), Shown(f))
               ' A citation of the open law hides the list; a law named next, with Form10 still open,
               ' shows it again, refilled.
               Clipboard.SetText("第一条第一項")
               main.一寸見ToolStripMenuItem.PerformClick()
               Assert.False(f.ToolStripComboBox1.Visible)
               WaitFor(Function() Shown(f).EndsWith("試験法.htm#" & Key(1, 1)))
               Clipboard.SetText("別表法第二条第一項")
               main.一寸見ToolStripMenuItem.PerformClick()
               ' The window already open is reused rather than a new one made.
               Assert.Same(f, Forms().Form10)
               Assert.True(f.ToolStripComboBox1.Visible AndAlso f.ToolStripComboBox1.Enabled)
               Assert.Equal({"別表法"}, f.ToolStripComboBox1.Items.Cast(Of String)())
               f.ToolStripComboBox1.SelectedIndex = 0
               Assert.True(WaitFor(Function() Shown(f).EndsWith("別表法.htm#" & Key(2, 1))))
           End Sub)
    End Sub

    <Fact>
    Public Sub SameLawCitationAndChotoMiBListEveryLaw()
        UI(Sub()
               Dim main = WithLaw("試験法", "別表法")
               Clipboard.SetText("同法第一条")
               main.一寸見ToolStripMenuItem.PerformClick()
               ' 同法 names no law, so a window listing both laws opens and the article is shown in
               ' whichever is chosen.
               Dim f As Form10 = Forms().Form19
               Assert.True(f.Visible)
               Assert.Equal(2, f.ToolStripComboBox1.Items.Count)
               f.ToolStripComboBox1.SelectedItem = "別表法"
               Assert.EndsWith("別表法.htm#" & Key(1), Shown(f))
               f.Close()
               Clipboard.SetText("試験法第一条")
               ' The second menu item also lists every law, even when the citation names one.
               main.一寸見ToolStripMenuItem1.PerformClick()
               Assert.True(Forms().Form19.Visible)
               Assert.Equal(2, Forms().Form19.ToolStripComboBox1.Items.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub EmptyClipboardAndNoCitationGiveTheMessages()
        UI(Sub()
               Dim main = StartMain()
               ' One OK answer for each of the two message boxes, in the order they appear.
               Answer(Press(DialogResult.OK), Press(DialogResult.OK))
               Clipboard.Clear()
               main.一寸見ToolStripMenuItem.PerformClick()
               Clipboard.SetText("届出をする")
               main.一寸見ToolStripMenuItem.PerformClick()
               Assert.Equal({"クリップボードが空かテキスト以外のデータです。", "選択した文字列が検索の要件を満たしていません。" & vbCrLf & "選択文字列：届出をする"}, Messages)
           End Sub)
    End Sub

    <Fact>
    Public Sub ShiftShowsTheLawSearchInASecondWindow()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("試験法")
               Answer(Pick("試験法"))
               main.Button6.PerformClick()
               main.TextBox1.Text = "届出"
               ' Holding Shift sends the search to Form9 and leaves Form2 hidden.
               WithShift(Sub() main.Button2.PerformClick())
               Assert.True(Forms().Form9.Visible)
               Assert.False(Forms().Form2.Visible)
               Assert.Equal("試験法 のキーワード検索", Forms().Form9.Text)
               WaitFor(Function() Forms().Form9.WebBrowser1.Url IsNot Nothing)
               Assert.EndsWith("XMLTmp.xml", Forms().Form9.WebBrowser1.Url.ToString())
           End Sub)
    End Sub
End Class
