Imports System.IO
Imports System.Text
Imports meldarix

''' <summary>Related laws (Form16), the law data manager (filemanager) and the notice import.</summary>
Public Class DataManagementTests

    ''' <summary>Opens the folder browser's tree from My Computer's file system root down to dir, picks it and presses OK.</summary>
    Private Function ChooseFolder(dir As String) As Action(Of Form)
        ' The tree's first root holds My Computer, whose first child is the file system root; dir
        ' is then walked one folder name per level, so "/a/b" expands the root, then a, then picks
        ' b.
        Return Sub(f)
                   Dim node = AllControls(f).OfType(Of TreeView)().Single().Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "My Computer")
                   node.Expand()
                   node = node.Nodes(0)
                   For Each part In dir.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                       ' Each node is expanded before its children are searched; Single fails
                       ' unless the name is found exactly once.
                       node.Expand()
                       node = node.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = part)
                   Next
                   node.TreeView.SelectedNode = node
                   ' Selecting the node and pressing OK returns that folder to the dialog's
                   ' caller.
                   AllControls(f).OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
               End Sub
    End Function

    Private Function InData(ParamArray parts As String()) As String
        ' Data comes first, so InData("houritsu", "x.htm") is Data/houritsu/x.htm.
        Return Path.Combine({Data}.Concat(parts).ToArray())
    End Function

    ''' <summary>The data manager's rows as title and mark (○ shown, × hidden).</summary>
    Private Function Rows(f As filemanager) As String()
        ' Sub-item 1 is the title and sub-item 3 the mark, so a row reads "所得税法○"; sorted
        ' ordinally so the order is fixed.
        Return f.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text & i.SubItems(3).Text).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    Private Sub Check(f As filemanager, title As String)
        ' The title must match exactly one row.
        f.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = title).Checked = True
    End Sub

    <Fact>
    Public Sub RelatedLaws()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("試験法")
               WriteLaw("試験法施行令")
               WriteLaw("別表法")
               Dim sjis = Encoding.GetEncoding("Shift_JIS")
               Dim order = InData("houritsu", "試験法施行令.htm")
               ' The order's first article now cites 法第二条の, a reference back to the law that the
               ' related index should pick up.
               File.WriteAllText(order, File.ReadAllText(order, sjis).Replace("この法律は", "法第二条の"), sjis)
               Answer(Pick("試験法"))
               main.Button5.PerformClick()
               main.Button1.PerformClick()
               Assert.True(WaitFor(Function() main.TreeView1.Nodes.Count > 0 AndAlso main.WebBrowser1.ReadyState = WebBrowserReadyState.Complete))
               main.ToolStripButton4.PerformClick()
               Dim related = Forms().Form16
               ' The law and its order are offered; 別表法 is not.
               Assert.Equal({"試験法", "試験法施行令"}, related.ToolStripComboBox1.Items.Cast(Of String)().OrderBy(Function(s) s, StringComparer.Ordinal))
               related.ToolStripComboBox1.SelectedItem = "試験法施行令"
               ' Choosing the order writes the index to TempRel.htm in the houritsu folder before
               ' the browser shows it.
               Dim index = File.ReadAllText(InData("houritsu", "TempRel.htm"), sjis)
               ' The link goes to the order's article 1 paragraph 1, with the cited article in
               ' digits and the place as （1条1項）; the order's second article cites nothing, so its
               ' anchor is absent.
               Assert.Contains("<a href=""./試験法施行令.htm#" & Key(1, 1) & """ target=""_self"">法第2条の", index)
               Assert.Contains("（1条1項）", index)
               Assert.DoesNotContain(Key(2, 1), index)
               Assert.True(WaitFor(Function() related.WebBrowser1.Url IsNot Nothing AndAlso related.WebBrowser1.Url.ToString().EndsWith("TempRel.htm")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    ''' <summary>A law named, as HColor names it, with its date in brackets.</summary>
    <Fact>
    Public Sub RelatedLawsOfALawNamedWithItsDate()
        UI(Sub()
               ' The date in brackets is part of the name, so the chooser, page and related index
               ' all use it as it stands.
               Dim main = WithLaw("甲法(平成1年1月1日)")
               main.ToolStripButton4.PerformClick()
               Dim related = Forms().Form16
               related.ToolStripComboBox1.SelectedItem = "甲法(平成1年1月1日)"
               Assert.True(WaitFor(Function() related.WebBrowser1.Url IsNot Nothing AndAlso related.WebBrowser1.Url.ToString().EndsWith("TempRel.htm")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    ''' <summary>List, filters, the show-hidden box (a law whose name starts with "." is hidden on
    ''' Unix), reset from the master and delete with the master copies.</summary>
    <Fact>
    Public Sub ManageLawData()
        UI(Sub()
               Dim main = StartMain()
               ' Each law gets master copies of its .htm and .xml and a .txt memo; the name
               ' starting with "." is the hidden one.
               For Each n In {"所得税法", "法人税法", ".消費税法"}
                   WriteLaw(n)
                   File.Copy(InData("houritsu", n & ".htm"), InData("master", n & ".htm"))
                   File.Copy(InData("houritsu", n & ".xml"), InData("master", n & ".xml"))
                   File.WriteAllText(InData("houritsu", n & ".txt"), "memo")
               Next
               ' The edited page gives the reset something to restore.
               File.WriteAllText(InData("houritsu", "法人税法.htm"), "edited")
               Answer(Sub(x)
                          Dim f = DirectCast(x, filemanager)
                          ' With CheckBox1 checked, the hidden law is listed too, marked ×.
                          Assert.Equal({".消費税法×", "所得税法○", "法人税法○"}, Rows(f))
                          f.TextBox1.Text = "人"
                          Assert.Equal({"法人税法○"}, Rows(f))
                          ' A bracket in the filter gives an empty list rather than an error.
                          f.TextBox1.Text = "("
                          Assert.Empty(Rows(f))
                          ' RadioButton1 sets the filter text itself to 所得税.
                          f.RadioButton1.Checked = True
                          Assert.Equal("所得税", f.TextBox1.Text)
                          Assert.Equal({"所得税法○"}, Rows(f))
                          f.TextBox1.Text = "税"
                          ' Unchecking CheckBox1 drops the hidden law, leaving the two shown ones
                          ' matching 税.
                          f.CheckBox1.Checked = False
                          Assert.Equal({"所得税法○", "法人税法○"}, Rows(f))
                          Check(f, "法人税法")
                          Answer(Press(DialogResult.Yes))
                          ' ToolStripButton6 resets 法人税法 from the master after its question: the
                          ' page is restored and the memo removed while the .xml stays.
                          f.ToolStripButton6.PerformClick()
                          Check(f, "所得税法")
                          Answer(Press(DialogResult.Yes), Press(DialogResult.OK))
                          ' ToolStripButton5 deletes 所得税法 after its question, with the master
                          ' copies, and reports one law deleted.
                          f.ToolStripButton5.PerformClick()
                          Assert.Equal({"法人税法○"}, Rows(f))
                          ' Cancelling closes the manager so the menu click returns and the files
                          ' can be checked.
                          Press(DialogResult.Cancel)(f)
                      End Sub)
               main.カラー条文ToolStripMenuItem1.PerformClick()
               Assert.Equal("1件の法令を削除しました。", Messages.Last())
               Assert.Equal(File.ReadAllText(InData("master", "法人税法.htm")), File.ReadAllText(InData("houritsu", "法人税法.htm")))
               Assert.False(File.Exists(InData("houritsu", "法人税法.txt")))
               Assert.True(File.Exists(InData("houritsu", "法人税法.xml")))
               Assert.Empty({"houritsu", "master"}.SelectMany(Function(d) Directory.GetFiles(InData(d), "所得税法*")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact(Skip:="Mono on Unix ignores FileAttributes.Hidden in File.SetAttributes (hidden means a name starting with "".""), so 表示→非表示 cannot hide a law there")>
    Public Sub HideAndShowLaws()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("所得税法")
               Answer(Sub(x)
                          Dim f = DirectCast(x, filemanager)
                          Check(f, "所得税法")
                          f.ToolStripButton4.PerformClick()
                          Assert.Equal({"所得税法×"}, Rows(f))
                          f.CheckBox1.Checked = False
                          Assert.Empty(Rows(f))
                          f.CheckBox1.Checked = True
                          Check(f, "所得税法")
                          f.ToolStripButton3.PerformClick()
                          Assert.Equal({"所得税法○"}, Rows(f))
                          Press(DialogResult.Cancel)(f)
                      End Sub)
               main.カラー条文ToolStripMenuItem1.PerformClick()
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    ''' <summary>一括登録 moves new notices in and overwrites one already there after its question; an
    ''' emptied folder says nothing was taken; the notice store itself is refused.</summary>
    <Fact>
    Public Sub ImportNoticesFromAFolder()
        UI(Sub()
               Dim main = StartMain()
               Dim inbox = InData("inbox")
               WriteNotice("届出通達(H20)")
               ' A copy stays in the notice store, so importing this one overwrites after a
               ' question; the other notice is moved out entirely, so it is new.
               CopyTree(InData("tsutatsu", "届出通達(H20)"), Path.Combine(inbox, "届出通達(H20)"))
               WriteNotice("新通達(H21)")
               Directory.Move(InData("tsutatsu", "新通達(H21)"), Path.Combine(inbox, "新通達(H21)"))
               ' One answer per dialog in order: the first message, the folder chooser, Yes to
               ' overwrite and OK to the result.
               Answer(Press(DialogResult.OK), ChooseFolder(inbox), Press(DialogResult.Yes), Press(DialogResult.OK))
               main.通達の登録ToolStripMenuItem.PerformClick()
               Assert.StartsWith("2件の通達データを取り込みました。", Messages.Last())
               Assert.Contains("届出通達(H20)(上書登録)", Messages.Last())
               Assert.Contains("新通達(H21)(新規登録)", Messages.Last())
               Assert.True(File.Exists(InData("tsutatsu", "新通達(H21)", "新通達(H21).xml")))
               ' Importing moves the notices out of the inbox, leaving it empty.
               Assert.Empty(Directory.GetFileSystemEntries(inbox))
               ' The empty inbox asks no overwrite question, so only the chooser and the closing
               ' OK are answered.
               Answer(Press(DialogResult.OK), ChooseFolder(inbox), Press(DialogResult.OK))
               main.通達の登録ToolStripMenuItem.PerformClick()
               Assert.Equal("通達データは取り込みませんでした。", Messages.Last())
               ' Choosing the notice store itself is refused.
               Answer(Press(DialogResult.OK), ChooseFolder(InData("tsutatsu")), Press(DialogResult.OK))
               main.通達の登録ToolStripMenuItem.PerformClick()
               Assert.Equal("フォルダの指定先が無効です。", Messages.Last())
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub ImportOneNotice()
        UI(Sub()
               Dim main = StartMain()
               WriteNotice("新通達")
               ' The notice is moved out of the store so it is imported from outside.
               Directory.Move(InData("tsutatsu", "新通達"), InData("新通達"))
               Answer(Press(DialogResult.OK), ChooseFolder(InData("新通達")), Press(DialogResult.OK))
               main.通達の個別登録ToolStripMenuItem.PerformClick()
               Assert.Equal("新通達を取り込みました。", Messages.Last())
               Assert.True(File.Exists(InData("tsutatsu", "新通達", "新通達.xml")))
               CopyTree(InData("tsutatsu", "新通達"), InData("新通達"))
               ' The extra space tells the overwritten file from the one already in the store.
               File.AppendAllText(InData("新通達", "新通達.xml"), " ")
               Answer(Press(DialogResult.OK), ChooseFolder(InData("新通達")), Press(DialogResult.Yes), Press(DialogResult.OK))
               main.通達の個別登録ToolStripMenuItem.PerformClick()
               Assert.Equal("新通達を上書きしました。", Messages.Last())
               Assert.EndsWith(" ", File.ReadAllText(InData("tsutatsu", "新通達", "新通達.xml")))
               ' The source folder is removed after the overwrite.
               Assert.False(Directory.Exists(InData("新通達")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    ''' <summary>Form6, the warehouse dialog that no menu offers any more, opened as its ModeNo says.</summary>
    <Fact>
    Public Sub WarehouseMovesALawInAndOut()
        UI(Sub()
               StartMain()
               WriteLaw("甲法")
               ' ModeNo is set before ShowDialog because the dialog opens as the mode says: 1
               ' moves the law from houritsu to souko, 2 moves it back.
               Dim move = Sub(mode As Byte)
                              Answer(Sub(f)
                                         AllControls(f).OfType(Of ListBox)().Single().SelectedItem = "甲法"
                                         CType(f, Form6).Button1.PerformClick()
                                         ' Closing after Button1 lets ShowDialog return so the
                                         ' files can be checked.
                                         f.Close()
                                     End Sub)
                              Forms().Form6.ModeNo = mode
                              Forms().Form6.ShowDialog()
                          End Sub
               move(1)
               Assert.True(File.Exists(InData("souko", "甲法.htm")) AndAlso File.Exists(InData("souko", "甲法.xml")))
               Assert.False(File.Exists(InData("houritsu", "甲法.htm")))
               move(2)
               Assert.True(File.Exists(InData("houritsu", "甲法.htm")))
               Assert.False(File.Exists(InData("souko", "甲法.htm")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub
End Class
