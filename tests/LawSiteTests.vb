Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports meldarix

''' <summary>Starts the law-data site stand-in (stubs/lawsite) as the start command does and points the
''' program's web requests at it, as http_proxy does.</summary>
Public Class LawSite
    Implements IDisposable
    ''' <summary>
    ''' This is the server process that the constructor starts; Dispose kills it.
    ''' </summary>
    Private ReadOnly Server As Process
    ''' <summary>
    ''' The proxy is captured at construction so that Dispose can put back the one in force before.
    ''' </summary>
    Private ReadOnly Before As IWebProxy = WebRequest.DefaultWebProxy

    Public Sub New()
        ' Random.Next excludes its upper bound, so the port lies between 20000 and 29999.
        Dim port = New Random().Next(20000, 30000).ToString()
        ' lawsite.exe runs under mono with the port as its only argument. Its path is resolved
        ' four folders up from the test output directory.
        Server = Process.Start(New ProcessStartInfo("mono", """" & Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory,
            "..\..\..\..\stubs\lawsite\bin\Debug\net48\lawsite.exe")) & """ " & port) With {.UseShellExecute = False})
        ' From here on, every request that uses the default proxy goes through the local server,
        ' including the program's own requests to the law site.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
        ' The constructor polls the site's search page until it returns a non-empty body. A
        ' WebException while the server is still starting counts as not ready yet.
        WaitFor(Function()
                    Try
                        Return New WebClient().DownloadString("http://law.e-gov.go.jp/cgi-bin/idxsearch.cgi?H_NAME=") <> ""
                    Catch ex As WebException
                        Return False
                    End Try
                End Function)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        WebRequest.DefaultWebProxy = Before
    End Sub
End Class

''' <summary>Colourizing from the law-data site (カラー･データ化), its name search, and TOP and the keyword
''' search with site laws.</summary>
Public Class LawSiteTests
    Implements IClassFixture(Of LawSite)

    ''' <summary>Searches the name in the search box, opens the first law found and colourizes it.</summary>
    Friend Shared Sub Colourize(main As Form1, name As String, ParamArray answers() As Action(Of Form))
        ' The name goes into ToolStripTextBox4, and ToolStripButton18 runs the site search, which
        ' shows its results in TWebBrowser.
        main.ToolStripTextBox4.Text = name
        main.ToolStripButton18.PerformClick()
        WaitFor(Function() TWebBrowser.ReadyState = WebBrowserReadyState.Complete)
        ' The first href on the result page is taken as the first law found, and navigating to it
        ' opens that law.
        TWebBrowser.Navigate(Regex.Match(TWebBrowser.Document.Body.InnerHtml, "href=""(.+?)""").Groups(1).Value)
        WaitFor(Function() TWebBrowser.ReadyState = WebBrowserReadyState.Complete)
        ' The handlers are registered before ToolStripButton17, because its dialogs appear while
        ' colouring runs.
        Answer(answers)
        main.ToolStripButton17.PerformClick()
        ' Colouring continues on BackgroundWorker2, so callers wait until it is no longer busy
        ' before checking any file or control.
        WaitFor(Function() Not main.BackgroundWorker2.IsBusy)
    End Sub

    <Theory>
    <InlineData("図書館資料保全法", "図書館資料保全法(平成23年6月24日)", "第4条の2 ")>
    <InlineData("地域文書館設置法", "地域文書館設置法(平成12年11月20日)", "第5条の2 ")>
    <InlineData("公文書電子保存促進法", "公文書電子保存促進法(平成26年4月25日★未施行法令)", "第3条 ")>
    <InlineData("古文書修補助成法", "古文書修補助成法(▲廃止法令)", "第2条 ")>
    <InlineData("記録媒体規格法", "記録媒体規格法(平成27年3月2日★未施行法令)", "第2条 ")>
    Public Sub SearchedLawIsColouredSavedAndShownWithItsTree(name As String, saved As String, article As String)
        UI(Sub()
               Dim main = StartMain()
               Colourize(main, name, Press(DialogResult.OK))
               ' The saved name adds a date or a mark in brackets to the law's name, and every
               ' file of the law is named after it.
               Dim page = Path.Combine(Data, "houritsu", saved & ".htm")
               ' XmlDocument.Load throws on a missing or malformed file, so this line checks that
               ' the XML beside the page can be read.
               Call New Xml.XmlDocument().Load(Path.ChangeExtension(page, ".xml"))
               ' Colouring also writes a copy of the page under master.
               Assert.True(File.Exists(Path.Combine(Data, "master\" & saved & ".htm")))
               Dim html = File.ReadAllText(page, Text.Encoding.GetEncoding("Shift_JIS"))
               Assert.Contains("<title>" & name & "</title>", html)
               ' Brackets in the text come out wrapped in t1 spans.
               Assert.Contains("<span class=""t1"">（", html)
               Assert.Equal(saved, main.ComboBox1.Text)
               Assert.Equal(saved, TTabPage.Text)
               ' TWebBrowser shows the saved page itself, not the site's page.
               Assert.Equal(page, Path.GetFullPath(TWebBrowser.Url.LocalPath))
               Dim root = main.TreeView1.Nodes(0)
               Assert.Equal(saved, root.Text)
               ' The law's name is the root node, and its children include the expected article
               ' heading, trailing space included.
               Assert.Contains(article, root.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
               ' The supplementary provisions form the second top-level node.
               Assert.Equal("附　則", main.TreeView1.Nodes(1).Text)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub SecondColouringAsksBeforeOverwritingTheMasterAndStopsOnNo()
        UI(Sub()
               Dim main = StartMain()
               Colourize(main, "地域文書館設置法", Press(DialogResult.OK))
               Dim master = Path.Combine(Data, "master\地域文書館設置法(平成12年11月20日).htm")
               ' An old write time is set on the master, so any overwrite would change it.
               File.SetLastWriteTime(master, New Date(2001, 1, 1))
               ' The answers are OK for the second run's first prompt, No for the overwrite
               ' question and OK for the notice. Messages counts across both runs, so these appear
               ' at indices 2 and 3.
               Colourize(main, "地域文書館設置法", Press(DialogResult.OK), Press(DialogResult.No), Press(DialogResult.OK))
               Assert.StartsWith("地域文書館設置法(平成12年11月20日)と同一のデータがあります。", Messages(2))
               Assert.Equal("処理を中断しました。", Messages(3))
               ' The unchanged write time shows that answering No left the master alone.
               Assert.Equal(New Date(2001, 1, 1), File.GetLastWriteTime(master))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub PageOfAnotherSiteCannotBeColoured()
        UI(Sub()
               Dim main = StartMain()
               Answer(Press(DialogResult.OK))
               ' With the start-up page shown, ToolStripButton17 refuses at once.
               main.ToolStripButton17.PerformClick()
               Assert.Equal({"このページはカラー化できません。"}, Messages)
           End Sub)
    End Sub

    <Fact>
    Public Sub FreeEditionStopsPastTenDataFiles()
        UI(Sub()
               ' sdate5 is set to 2000/01/01, and eleven empty files under master put the count at
               ' 11, which is over ten.
               Dim main = StartMain(New Dictionary(Of String, String) From {{"sdate5", "2000/01/01"}})
               For i = 1 To 11
                   File.WriteAllText(Path.Combine(Data, "master\法" & i & "(平成1年1月1日).htm"), "")
               Next
               Colourize(main, "地域文書館設置法", Press(DialogResult.OK))
               Assert.Equal({"データファイル数が10を超えていますので" & vbCrLf & "カラー・データ化できません。"}, Messages)
               Assert.False(File.Exists(Path.Combine(Data, "houritsu\地域文書館設置法(平成12年11月20日).htm")))
               ' After the refusal, the search button can be used again.
               Assert.True(main.ToolStripButton18.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub EmptyNameAsksForAName()
        UI(Sub()
               Dim main = StartMain()
               Answer(Press(DialogResult.OK))
               main.ToolStripTextBox4.Text = ""
               main.ToolStripButton18.PerformClick()
               Assert.Equal({"検索する法令名を入力してください。"}, Messages)
           End Sub)
    End Sub

    <Fact>
    Public Sub TopAndTheSiteSearchLeaveAnOpenLaw()
        UI(Sub()
               Dim main = StartMain()
               Colourize(main, "地域文書館設置法", Press(DialogResult.OK))
               OpenLaw(main, "地域文書館設置法(平成12年11月20日)")
               main.ToolStripButton20.PerformClick()
               ' Both navigations are given time to end.
               WaitFor(Function() False, 1000)
               Assert.EndsWith("houritsu/top.htm", TWebBrowser.Url.ToString())
               ' TOP clears the tree of the law that was open.
               Assert.Equal(0, main.TreeView1.Nodes.Count)
               OpenLaw(main, "地域文書館設置法(平成12年11月20日)")
               main.ToolStripTextBox4.Text = "文書館"
               main.ToolStripButton18.PerformClick()
               WaitFor(Function() False, 1000)
               ' A site search made while a law is open replaces the law with the search results
               ' in the same browser.
               Assert.Contains("idxsearch.cgi", TWebBrowser.Url.ToString())
               Assert.Contains("地域文書館設置法", TWebBrowser.Document.Body.InnerHtml)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub KeywordSearchOfTheLastColouredLaw()
        UI(Sub()
               Dim main = StartMain()
               Colourize(main, "地域文書館設置法", Press(DialogResult.OK))
               ' Its XML from an earlier session is there before the worker writes it again.
               File.WriteAllText(Path.Combine(Data, "houritsu", "図書館資料保全法(平成23年6月24日).xml"), "")
               Colourize(main, "図書館資料保全法", Press(DialogResult.OK))
               ' Pick chooses the law in the chooser that Button6 opens for the keyword search.
               Answer(Pick("図書館資料保全法(平成23年6月24日)"))
               main.Button6.PerformClick()
               main.TextBox1.Text = "保全計画"
               main.TextBox2.Text = "公表"
               ' Button2 searches the chosen law for the terms in TextBox1 and TextBox2.
               main.Button2.PerformClick()
               Assert.Equal("図書館資料保全法(平成23年6月24日) のキーワード検索", Forms().Form2.Text)
               ' XMLTmp.xml holds the XML of the law that was coloured last.
               Assert.Contains("<Joubun title=""図書館資料保全法(", File.ReadAllText(Path.Combine(Data, "houritsu", "XMLTmp.xml"), Text.Encoding.GetEncoding("Shift_JIS")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub ColouringIntoALongLawList()
        UI(Sub()
               Dim main = StartMain()
               ' With 256 entries in the list, the new law makes 257, so it is added once and then
               ' selected.
               For i = 1 To 256
                   main.ComboBox1.Items.Add("法" & i)
               Next
               Colourize(main, "地域文書館設置法", Press(DialogResult.OK))
               Assert.Equal(257, main.ComboBox1.Items.Count)
               Assert.Equal("地域文書館設置法(平成12年11月20日)", main.ComboBox1.Text)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    ''' <summary>The law list of 法令の表示 is still empty, while the keyword search's already holds a law.</summary>
    <Fact>
    Public Sub ColouringAsTheFirstLawOfTheSessionIsSearchedNext()
        UI(Sub()
               Dim main = StartMain()
               ' WriteLaw creates 試験法, which is picked in the keyword search's chooser before any
               ' colouring happens.
               WriteLaw("試験法")
               Answer(Pick("試験法"))
               main.Button6.PerformClick()
               ' Its XML from an earlier session is there before the worker writes it again.
               File.WriteAllText(Path.Combine(Data, "houritsu", "地域文書館設置法(平成12年11月20日).xml"), "")
               Colourize(main, "地域文書館設置法", Press(DialogResult.OK))
               ' After colouring, SelLawX names the coloured law, not the law picked before it.
               Assert.Equal("地域文書館設置法(平成12年11月20日)", SelLawX)
           End Sub)
    End Sub
End Class
