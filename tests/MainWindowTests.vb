Imports System.IO
Imports System.Reflection
Imports meldarix

''' <summary>The main window's own controls: TOP, themes, keywords from the clipboard, panes and
''' splitter, the article jump bar, the five tabs, resetting a law, the tray menu, closing, and the two screens the
''' program does not start itself.</summary>
Public Class MainWindowTests

    Private Shared Function Shown(browser As WebBrowser) As String
        ' The URL is unescaped, so that Japanese file names compare as plain text rather than
        ' percent codes.
        Return Uri.UnescapeDataString(browser.Url.ToString())
    End Function

    Private Shared Function Law(name As String) As String
        ' Law pages are read as Shift_JIS so that the text before and after can be compared.
        Return File.ReadAllText(Path.Combine(Data, "houritsu", name & ".htm"), Text.Encoding.GetEncoding("Shift_JIS"))
    End Function

    <Fact>
    Public Sub TopResetsAndShiftTopTogglesIconOnlyToolbars()
        UI(Sub()
               Dim main = WithLaw("試験法")
               ' TOP clears the open law and shows top.htm again.
               main.ToolStripButton20.PerformClick()
               Assert.True(WaitFor(Function() Shown(main.WebBrowser1).EndsWith("houritsu/top.htm")))
               Assert.Equal(0, main.TreeView1.Nodes.Count)
               Assert.Equal("", HoureiName)
               Assert.Equal(FTitle, main.Text)
               ' Shift with TOP switches the toolbar items between Image and ImageAndText, and a
               ' second press switches them back.
               WithShift(AddressOf main.ToolStripButton20.PerformClick)
               Assert.Equal(ToolStripItemDisplayStyle.Image, main.ToolStripButton16.DisplayStyle)
               Assert.Equal(ToolStripItemDisplayStyle.Image, main.ToolStripButton1.DisplayStyle)
               WithShift(AddressOf main.ToolStripButton20.PerformClick)
               Assert.Equal(ToolStripItemDisplayStyle.ImageAndText, main.ToolStripButton16.DisplayStyle)
               Assert.Equal(ToolStripItemDisplayStyle.ImageAndText, main.ToolStripButton1.DisplayStyle)
           End Sub)
    End Sub

    <Fact>
    Public Sub ColourThemesCopyTheirSheetOverStyle1()
        UI(Sub()
               Dim main = StartMain()
               Dim css = Path.Combine(Data, "houritsu", "css")
               For Each t In {(main.ブルー系ToolStripMenuItem1, "style-a"), (main.グリーン系ToolStripMenuItem1, "style-b"),
                              (main.イエロー系ToolStripMenuItem1, "style-c"), (main.ピンク系ToolStripMenuItem1, "style-d"),
                              (main.ブラック系ToolStripMenuItem1, "style-e"), (main.ダーク系ToolStripMenuItem1, "style-f"),
                              (main.ホワイト系ToolStripMenuItem1, "style")}
                   t.Item1.PerformClick()
                   ' Each theme item copies its own sheet over style1.css; ホワイト系 uses style.css.
                   ' None of the seven results contains the word display.
                   Assert.Equal(File.ReadAllText(Path.Combine(css, t.Item2 & ".css")), File.ReadAllText(Path.Combine(css, "style1.css")))
                   Assert.DoesNotContain("display", File.ReadAllText(Path.Combine(css, "style1.css")))
               Next
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub KeywordsFromTheClipboardFillBothBoxes()
        UI(Sub()
               Dim main = StartMain()
               For Each t In {(main.キーワード１ToolStripMenuItem1, main.TextBox1, main.TextBox7),
                              (main.キワード２ToolStripMenuItem, main.TextBox2, main.TextBox8),
                              (main.キーワード３ToolStripMenuItem, main.TextBox3, main.TextBox9)}
                   ' The box name is added to the clipboard text, so each pair of boxes gets a
                   ' different value.
                   Clipboard.SetText("届出" & t.Item2.Name)
                   t.Item1.PerformClick()
                   ' Each item fills one pair: TextBox1 and 7, 2 and 8, 3 and 9.
                   Assert.Equal({"届出" & t.Item2.Name, "届出" & t.Item2.Name}, {t.Item2.Text, t.Item3.Text})
               Next
               Answer(Press(DialogResult.OK))
               ' This text is twelve characters long, which is over the ten allowed by the
               ' message.
               Clipboard.SetText("十一文字の長いキーワード")
               main.キーワード１ToolStripMenuItem1.PerformClick()
               Assert.Equal("キーワードが長すぎます。" & vbCrLf & "10文字以内にしてください。", Messages.Single())
               ' A keyword that is too long leaves TextBox1 as it was set before.
               Assert.Equal("届出TextBox1", main.TextBox1.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub ContentsAndLeftPaneTogglesAndTheSplitterRule()
        UI(Sub()
               Dim main = WithLaw("試験法")
               ' With a law open, the contents pane starts out collapsed.
               Assert.True(main.SplitContainer2.Panel1Collapsed)
               main.ToolStripButton16.PerformClick()
               Assert.False(main.SplitContainer2.Panel1Collapsed)
               main.ToolStripButton16.PerformClick()
               Assert.True(main.SplitContainer2.Panel1Collapsed)
               main.ToolStripButton10.PerformClick()
               Assert.True(main.SplitContainer1.Panel1Collapsed)
               main.ToolStripButton10.PerformClick()
               Assert.False(main.SplitContainer1.Panel1Collapsed)
               ' Setting 150 and setting 400 both read back as 200, so the splitter stays at 200
               ' whichever way it is moved.
               main.SplitContainer1.SplitterDistance = 150
               Assert.Equal(200, main.SplitContainer1.SplitterDistance)
               main.SplitContainer1.SplitterDistance = 400
               Assert.Equal(200, main.SplitContainer1.SplitterDistance)
           End Sub)
    End Sub

    <Fact>
    Public Sub ArticleJumpBar()
        UI(Sub()
               Dim main = WithLaw("試験法")
               ' The first box is 30 wide and the other five are 20 wide.
               Assert.Equal({30, 20, 20, 20, 20, 20}, {main.ToolStripTextBox5, main.ToolStripTextBox6, main.ToolStripTextBox7, main.ToolStripTextBox8, main.ToolStripTextBox9, main.ToolStripTextBox10}.Select(Function(t) t.Width))
               ' Entering 2 in box 5 and 1 in box 8 leads to the anchor Key(2, 1).
               main.ToolStripTextBox5.Text = "2"
               main.ToolStripTextBox8.Text = "1"
               main.ToolStripButton2.PerformClick()
               Assert.True(WaitFor(Function() Shown(main.WebBrowser1).EndsWith("試験法.htm#" & Key(2, 1))))
               main.ToolStripTextBox5.Text = "1"
               ' Pressing Enter in box 5 jumps just as the button does. Box 8 still holds 1, so
               ' the anchor becomes Key(1, 1).
               Raise(main.ToolStripTextBox5.TextBox, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
               Assert.True(WaitFor(Function() Shown(main.WebBrowser1).EndsWith("試験法.htm#" & Key(1, 1))))
               main.ToolStripButton3.PerformClick()
               ' ToolStripButton3 clears both boxes that were filled.
               Assert.Equal("", main.ToolStripTextBox5.Text & main.ToolStripTextBox8.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub FiveTabsKeepTheirOwnLawAndAnEmptyTabOpensTheChooser()
        UI(Sub()
               Dim main = WithLaw("試験法", "別表法")
               main.ToolStripButton16.PerformClick()
               Answer(Pick("別表法"))
               ' Setting SelectedIndex does not raise Click, so Click is raised directly to run
               ' the tab handler.
               main.TabControl1.SelectedIndex = 1
               Raise(main.TabControl1, "OnClick", EventArgs.Empty)
               ' Clicking the empty tab opens the law chooser, and its caption is recorded.
               Assert.Equal("カラー法令の選択", Messages.Last())
               main.Button1.PerformClick()
               ' Button1 opens the picked law in the second tab, with its own tree and browser.
               Assert.True(WaitFor(Function() main.TreeView2.Nodes.Count > 0 AndAlso main.WebBrowser2.ReadyState = WebBrowserReadyState.Complete))
               Assert.Equal({"試験法", "別表法", ""}, {main.TabPage1.Text, main.TabPage2.Text, main.TabPage3.Text})
               Assert.Contains("別表法.htm", Shown(main.WebBrowser2))
               main.TabControl1.SelectedIndex = 0
               Raise(main.TabControl1, "OnClick", EventArgs.Empty)
               ' After switching back, TWebBrowser and TTreeView refer to the first tab's controls
               ' again.
               Assert.Same(main.WebBrowser1, TWebBrowser)
               Assert.Same(main.TreeView1, TTreeView)
               Assert.True(main.TreeView1.Visible)
               Assert.False(main.TreeView2.Visible)
               Assert.Contains("試験法.htm", Shown(main.WebBrowser1))
               Dim other = Law("別表法")
               Answer(Press(DialogResult.OK))
               ' Double-clicking ToolStrip3 rewrites the first tab's law, which gains article
               ' links, while 別表法 is left unchanged.
               Raise(main.ToolStrip3, "OnDoubleClick", EventArgs.Empty)
               Assert.Contains(">第2条</A>", Law("試験法"))
               Assert.Equal(other, Law("別表法"))
               main.TabControl1.SelectedIndex = 1
               Raise(main.TabControl1, "OnClick", EventArgs.Empty)
               Dim expanded = Function() main.TreeView2.Nodes(0).Nodes.Cast(Of TreeNode).Count(Function(t) t.Nodes.Count > 0 AndAlso t.IsExpanded)
               ' ToolStripButton21 expands the second tab's tree and ToolStripButton22 collapses
               ' it.
               main.ToolStripButton21.PerformClick()
               Assert.NotEqual(0, expanded())
               main.ToolStripButton22.PerformClick()
               Assert.Equal(0, expanded())
               ' TOP in the second tab clears only TreeView2.
               main.ToolStripButton20.PerformClick()
               Assert.Equal({True, False}, {main.TreeView1.Nodes.Count > 0, main.TreeView2.Nodes.Count > 0})
               main.TabControl1.SelectedIndex = 0
               Raise(main.TabControl1, "OnClick", EventArgs.Empty)
               main.TabControl1.SelectedIndex = 1
               Raise(main.TabControl1, "OnClick", EventArgs.Empty)
               ' Switching away and back again leaves HoureiPath empty for the tab that was reset.
               Assert.Equal("", HoureiPath)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    ''' <summary>Only the normal window state can be seen here: without a window manager, Xvfb keeps no
    ''' maximized or minimized state.</summary>
    <Fact>
    Public Sub TrayMenuOffersTheOtherWindowStatesAndExits()
        UI(Sub()
               Dim main = StartMain()
               ' A click on the tray icon shows ContextMenuStrip2, where the item for the current
               ' normal state is hidden.
               Raise(main.NotifyIcon1, "OnClick", EventArgs.Empty)
               Assert.True(main.ContextMenuStrip2.Visible)
               Assert.Equal({True, False, True}, {main.最大化ToolStripMenuItem.Available, main.通常のウィンドウToolStripMenuItem.Available, main.最小化ToolStripMenuItem.Available})
               ' The exit item disposes the main window and hides the tray icon.
               main.終了EToolStripMenuItem.PerformClick()
               Assert.True(main.IsDisposed)
               Assert.False(main.NotifyIcon1.Visible)
           End Sub)
    End Sub

    ''' <summary>With a law in each of two tabs, the edit made in tab 2 is saved into tab 2's law.</summary>
    <Fact>
    Public Sub ClosingWithUnsavedEditsAsksToSaveFirst()
        UI(Sub()
               Dim main = WithLaw("試験法", "別表法")
               Dim first = Law("試験法")
               Answer(Pick("別表法"))
               main.TabControl1.SelectedIndex = 1
               Raise(main.TabControl1, "OnClick", EventArgs.Empty)
               main.Button1.PerformClick()
               Assert.True(WaitFor(Function() main.TreeView2.Nodes.Count > 0 AndAlso main.WebBrowser2.ReadyState = WebBrowserReadyState.Complete))
               ' Edit mode is turned on in the second tab, and the found 書面 there is made red.
               main.ToolStripButton31.PerformClick()
               main.ToolStripTextBox11.Text = "書面"
               main.ToolStripButton30.PerformClick()
               main.赤ToolStripMenuItem.PerformClick()
               Dim asked As String = Nothing
               Answer(Sub(f)
                          ' The save dialog names the law of the tab that holds the edits.
                          asked = DirectCast(f, Save).TextBox1.Text
                          DirectCast(f, Save).Button1.PerformClick()
                      End Sub)
               ' Closing opens the save prompt, and Button1 saves before the window is disposed.
               main.Close()
               Assert.Equal("別表法", asked)
               Assert.True(main.IsDisposed)
               Assert.Contains("<FONT color=red>書面</FONT>", Law("別表法"))
               Assert.Equal(first, Law("試験法"))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub SplashScreenAndWaitNoticeOpen()
        UI(Sub()
               ' Neither window is opened by the program's own start-up, so each is shown and
               ' closed here.
               Dim splash = Forms().SplashScreen1
               splash.Show()
               Dim ver = GetType(Form1).Assembly.GetName().Version
               Assert.Equal("meldarix", splash.ApplicationTitle.Text)
               ' The version text contains the major number and the two-digit minor number, as in
               ' Form15.
               Assert.Contains(ver.Major & "." & ver.Minor.ToString("00"), splash.Version.Text)
               splash.Close()
               Forms().msgdlg.Show()
               Assert.Equal("データを移動しています。しばらくお待ちください。", Forms().msgdlg.Label1.Text)
               Forms().msgdlg.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub ResetCopiesTheMasterAndRefusesACopyWithoutOne()
        UI(Sub()
               Dim main = WithLaw("甲法")
               Dim file = Path.Combine(Data, "houritsu", "甲法.htm")
               Dim master = Path.Combine(Data, "master", "甲法.htm")
               ' The current page is copied into master and then overwritten, so the reset has
               ' something to restore.
               IO.File.Copy(file, master)
               IO.File.WriteAllText(file, "edited")
               Answer(Press(DialogResult.Yes))
               ' After Yes to the question, ToolStripButton33 copies the master back over the
               ' page.
               main.ToolStripButton33.PerformClick()
               Assert.Equal(IO.File.ReadAllText(master), IO.File.ReadAllText(file))
               WriteLaw("φ甲法")
               ' φ甲法 has no file under master, so the reset refuses, answered with Yes and then
               ' OK.
               OpenLaw(main, "φ甲法")
               Dim copy = Law("φ甲法")
               Answer(Press(DialogResult.Yes), Press(DialogResult.OK))
               main.ToolStripButton33.PerformClick()
               Assert.Equal("表示されている法令はマスターファイルがないため初期化できません。", Messages.Last())
               Assert.Equal(copy, Law("φ甲法"))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub
End Class
