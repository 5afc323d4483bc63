Imports System.IO
Imports System.Text
Imports meldarix

''' <summary>The small dialogs: version information (Form15), user registration (Form12),
''' カスタマイズ (Form14), the quick-pick terms (Form20) and the instructions page.</summary>
Public Class DialogTests
    ''' <summary>
    ''' Shift_JIS decodes style1.css and chouri.inf here, so the text compared with the dialogs'
    ''' contents and the before and after file reads are decoded the same way.
    ''' </summary>
    Private Shared ReadOnly SJis As Encoding = Encoding.GetEncoding("Shift_JIS")

    <Fact>
    Public Sub VersionInformationShowsTheProgramsVersion()
        UI(Sub()
               Dim main = StartMain()
               Dim shown As String = Nothing
               Answer(Sub(f)
                          Dim v = DirectCast(f, Form15)
                          ' The title and version labels are joined with one space, so that
                          ' together they can be checked against the single expected string built
                          ' below.
                          shown = v.ApplicationTitle.Text & " " & v.Version.Text
                          ' The handler closes the dialog itself with OK, and only then does the
                          ' menu item's PerformClick below return.
                          Press(DialogResult.OK)(f)
                      End Sub)
               main.バージョン情報ToolStripMenuItem1.PerformClick()
               Dim ver = GetType(Form1).Assembly.GetName().Version
               ' The expected text uses the assembly's major number and its minor number padded to
               ' two digits. For example, version 3.5 gives "meldarix バージョン 3.05".
               Assert.Equal("meldarix バージョン " & ver.Major & "." & ver.Minor.ToString("00"), shown)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Theory>
    <InlineData("山田太郎", "1234-5678-9012", "")>
    <InlineData("", "", "2000/01/01")>
    Public Sub RegistrationAcceptsNoPass(name As String, pass As String, started As String)
        UI(Sub()
               ' Only the second case passes sdate5 to StartMain; the first case starts with no
               ' such setting.
               Dim main = StartMain(If(started = "", Nothing, New Dictionary(Of String, String) From {{"sdate5", started}}))
               Dim title = FTitle
               Answer(Sub(f)
                          Dim r = DirectCast(f, Form12)
                          r.TextBox1.Text = name
                          r.TextBox2.Text = pass
                          ' The click on Button1 and the Close are posted with BeginInvoke, so
                          ' they run on Form12's message loop after this handler returns. The
                          ' second handler, Press(OK), then answers the box that the click opens.
                          r.BeginInvoke(Sub()
                                            r.Button1.PerformClick()
                                            r.Close()
                                        End Sub)
                      End Sub, Press(DialogResult.OK))
               main.ユーザー登録ToolStripMenuItem.PerformClick()
               ' Both cases record the same two entries, so a filled-in name and pass are refused
               ' just as the empty ones are.
               Assert.Equal({"ユーザー登録", "パスが正しくありません。"}, Messages)
               ' A refused pass leaves the registry value under chouri/reg/pass empty.
               Assert.Equal("", GetSetting("chouri", "reg", "pass", ""))
               ' RegRec is 1 when sdate5 is missing and 0 when it is 2000/01/01. The start date,
               ' not the pass, decides this value.
               Assert.Equal(If(started = "", 1, 0), CInt(RegRec))
               ' The window title is left as it was before the refused registration.
               Assert.Equal(title, FTitle)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub CustomizeChangesStyle1()
        UI(Sub()
               Dim main = StartMain()
               Dim css = Path.Combine(Data, "houritsu", "css", "style1.css")
               Dim before = File.ReadAllText(css, SJis)
               Answer(Sub(f)
                          ' The first round appends a rule and then cancels, so the file must
                          ' still equal its earlier text.
                          DirectCast(f, Form14).TextBox1.Text &= ".t1 { color: #ff0000; }"
                          Press(DialogResult.Cancel)(f)
                      End Sub)
               main.カスタマイズToolStripMenuItem.PerformClick()
               Assert.Equal(before, File.ReadAllText(css, SJis))
               Dim shown As String = Nothing
               Answer(Sub(f)
                          Dim c = DirectCast(f, Form14)
                          shown = c.TextBox1.Text
                          ' The second round records what the dialog loaded, which shows that it
                          ' displays style1.css unchanged. It then appends a comment and a rule
                          ' and confirms with OK.
                          c.TextBox1.Text &= "/* 独自の配色 */ .t1 { color: #ff0000; }"
                          Press(DialogResult.OK)(f)
                      End Sub)
               main.カスタマイズToolStripMenuItem.PerformClick()
               Assert.Equal(before, shown)
               ' With OK, the file holds exactly the old text followed by the appended part, with
               ' nothing trimmed or added.
               Assert.Equal(before & "/* 独自の配色 */ .t1 { color: #ff0000; }", File.ReadAllText(css, SJis))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub QuickPicksChangedInForm20ShowInFilemanager()
        UI(Sub()
               Dim main = StartMain()
               Dim inf = Path.Combine(Data, "chouri.inf")
               Dim terms = File.ReadAllLines(inf, SJis)
               Dim shown As String = Nothing
               ' The two handlers take the two windows in turn. The filemanager comes first, and
               ' its Button1 opens Form20. The click and Close are posted, so they run after the
               ' handler has returned.
               Answer(Sub(f) f.BeginInvoke(Sub()
                                               DirectCast(f, filemanager).Button1.PerformClick()
                                               f.Close()
                                           End Sub),
                      Sub(f)
                          Dim q = DirectCast(f, Form20)
                          shown = q.TextBox3.Text
                          q.TextBox3.Text = "労働"
                          Press(DialogResult.OK)(f)
                      End Sub)
               main.カラー条文ToolStripMenuItem1.PerformClick()
               ' Form20's TextBox3 shows the third line of chouri.inf, at index 2.
               Assert.Equal(terms(2), shown)
               terms(2) = "労働"
               ' After OK, only that line of chouri.inf differs; every other line matches the
               ' earlier read.
               Assert.Equal(terms, File.ReadAllLines(inf, SJis))
               Dim picks As String = Nothing
               ' Opening the filemanager again shows the new term as RadioButton3's text.
               Answer(Sub(f)
                          picks = DirectCast(f, filemanager).RadioButton3.Text
                          Press(DialogResult.Cancel)(f)
                      End Sub)
               main.カラー条文ToolStripMenuItem1.PerformClick()
               Assert.Equal("労働", picks)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub InstructionsItemShowsTheInstructionsPage()
        UI(Sub()
               Dim main = StartMain()
               main.条文調理師の使い方ToolStripMenuItem.PerformClick()
               ' Navigation does not finish within the click, so the URL is polled until it ends
               ' with sousa.htm.
               Assert.True(WaitFor(Function() main.WebBrowser1.Url.ToString().EndsWith("sousa.htm")))
           End Sub)
    End Sub
End Class
