' Sets up the main window and handles opening a law and keyword searching. Form1_Load sets a
' licence state from per-user registry settings (trial, free or registered) and fixes
' DataFolderPath and DataPath. On its first run with a stored "ver" other than "5", it copies data
' files from souko to houritsu and then to master. It then starts a CPU-sampling worker and shows
' the start page. HtmShow, XslSet and KWCheck all depend on the paths that Form1_Load sets, so
' Form1_Load must run first. KWCheck rewrites the keyword boxes that XslSet reads, so it should
' run before XslSet.
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.ComponentModel.BackgroundWorker
Imports System.ComponentModel
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private XMLNewWindow As Byte = 0
    Private Seiki As Byte = 0
    Public M As Byte = 0
    Public CBCheck As Byte = 0
    Private CMenu As Boolean = False
    Private ButtonText As Byte = 0
    Private Edit_Font_Color As String = "red"
    Private Edit_Back_Color As String = "yellow"
    Public BMNo As Integer = 0

    ''' <summary>
    ''' Auto-property that defaults to False; in this code it is only read at the end of
    ''' Convert4to5.
    ''' </summary>
    Private Property IsInternetConnected As Boolean

    ''' <summary>
    ''' Runs from Form1_Load only after DataFolderPath has been fixed and the master folder created,
    ''' because it copies into both houritsu and master.
    ''' </summary>
    Private Sub Convert4to5()
        Dim fn, fnp, ext As String         'ファイル名
        Dim attributes As FileAttributes
        Dim F As Boolean
        '-----------------------------------------------------------------------
        'sourceフォルダの存在を確認。
        '-----------------------------------------------------------------------

        If System.IO.Directory.Exists(DataFolderPath + "\souko") = True Then    'sourceフォルダが存在したら
            ' Copies souko's .htm and .xml files into houritsu; a missing souko folder skips this
            ' whole step.
            Dim paths As String() = Directory.GetFiles(DataFolderPath + "\souko")
            For cnt As Integer = 0 To paths.Length - 1
                'ファイルをコピーし、隠しにする
                fnp = paths(cnt)
                fn = Path.GetFileNameWithoutExtension(fnp)
                ext = Path.GetExtension(fnp)
                If ext = ".htm" Then
                    ' The pattern is a character class, so it matches any name containing t, e, m,
                    ' p, o (any case) or a pipe. A name made only of kanji is copied, while a name
                    ' like "top" or "Temp" is skipped.
                    F = System.Text.RegularExpressions.Regex.IsMatch(fn, "[t|e|m|p|o]", RegexOptions.IgnoreCase)
                    If F = True Then
                    Else
                        System.IO.File.Copy(fnp, DataFolderPath + "\houritsu\" + fn + ".htm", True)
                        ' attributes is never assigned, so it is zero and this sets Hidden alone,
                        ' replacing whatever attributes the copy had.
                        System.IO.File.SetAttributes(DataFolderPath + "\houritsu\" + fn + ".htm", attributes Or FileAttributes.Hidden)
                    End If
                Else
                End If
                F = ext = ".xml"
                If F = True Then
                    F = System.Text.RegularExpressions.Regex.IsMatch(fn, "[t|e|m|p|o]", RegexOptions.IgnoreCase)
                    If F = True Then
                    Else
                        System.IO.File.Copy(fnp, DataFolderPath + "\houritsu\" + fn + ".xml", True)
                        System.IO.File.SetAttributes(DataFolderPath + "\houritsu\" + fn + ".xml", attributes Or FileAttributes.Hidden)
                    End If
                Else
                End If
            Next
        End If

        ' Unlike souko, houritsu is not checked for existence; GetFiles throws
        ' DirectoryNotFoundException if it is missing.
        Dim paths2 As String() = Directory.GetFiles(DataFolderPath + "\houritsu")
        For cnt As Integer = 0 To paths2.Length - 1
            fnp = paths2(cnt)
            fn = Path.GetFileNameWithoutExtension(fnp)
            ext = Path.GetExtension(fnp)
            If ext = ".htm" Then
                F = System.Text.RegularExpressions.Regex.IsMatch(fn, "[t|e|m|p|o]", RegexOptions.IgnoreCase)
                If F = True Then
                Else
                    ' The same letter filter applies here; only .htm files are copied into master,
                    ' overwriting any earlier copy, and they are not marked hidden.
                    System.IO.File.Copy(fnp, DataFolderPath + "\master\" + fn + ".htm", True)
                End If
            Else
            End If
        Next
        If IsInternetConnected = True Then Exit Sub

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MSetting, Version As String                      'レジストリキー用
        Dim date1 As Date          'レジストリのスタート日付
        Dim date2 As Date          'コンピューターの日付
        Dim DateLimit As Date      '期限（更新すべき）日付
        Dim o As Object

        ' Mono lays an empty ToolStripTextBox out as wide as its text; this keeps the designer's widths.
        ToolStripTextBox5.TextBox.MinimumSize = New Size(30, 0)
        For Each t As ToolStripTextBox In {ToolStripTextBox6, ToolStripTextBox7, ToolStripTextBox8, ToolStripTextBox9, ToolStripTextBox10}
            t.TextBox.MinimumSize = New Size(20, 0)
        Next
        CDirectory = IO.Directory.GetCurrentDirectory()     'カレントフォルダ
        ' A non-empty "pass" setting means a serial has been entered and skips the trial check
        ' entirely (RegRec = 2).
        RegData = GetSetting("chouri", "reg", "pass", "")
        If RegData = "" Then
            ' GetSetting returns "" when the key is absent, so an empty value marks the very first
            ' start, which records today as the trial start.
            MSetting = GetSetting("chouri", "reg", "sdate5")
            If MSetting = "" Then
                SaveSetting("chouri", "reg", "sdate5", Now.ToString("yyyy/MM/dd"))
                SaveSetting("chouri", "reg", "cd", CDirectory)
                RegRec = 1              '１＝未シリアル、２＝シリアル入力済み
            Else
                date1 = Date.Parse(MSetting)  '初日付
                ' The trial lasts one calendar month from the stored start; AddMonths clamps to
                ' the last day of a shorter month.
                DateLimit = date1.AddMonths(1)   '期限の設定：１ヶ月後
                date2 = Now()                '本日の日付
                If date2 > DateLimit Then      '期限切れ
                    RegRec = 0
                Else
                    ' A clock earlier than the stored start date is refused, so the trial cannot
                    ' be extended by setting the date back.
                    If date2 < CDate(MSetting) Then
                        MsgBox("コンピューターの日付が不正です。")
                        ' Close is queued with BeginInvoke so the form closes after Load returns
                        ' rather than from inside the Load handler.
                        BeginInvoke(New MethodInvoker(AddressOf Close))
                        Exit Sub
                    Else
                        RegRec = 1
                    End If
                End If
            End If
        Else
            RegRec = 2
        End If
        '-----------------------------------------------------------------------
        'データーフォルダ
        '-----------------------------------------------------------------------
        DataFolderPath = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\条文調理師データ"
        ExePath = CDirectory

        ' GetSetting gives "" for a missing key, and VB compares "" as equal to Nothing, so an
        ' unset "cd" gets the current folder.
        o = GetSetting("chouri", "reg", "cd", "")
        If o = Nothing Then SaveSetting("chouri", "reg", "cd", CDirectory)


        o = GetSetting("chouri", "reg", "data", "")
        ' The data folder can be redirected through the "data" setting; when it is unset, the
        ' common application data default is stored and used.
        If o = Nothing Then
            'o=アップデート情報を収録する（たとえば出版社や出張所などの）フォルダーのパス。
            o = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\条文調理師データ"
            SaveSetting("chouri", "reg", "data", o)
        End If

        ' The trailing backslash matters: later paths such as DataFolderPath & "houritsu\top.htm"
        ' append directly without a separator.
        DataFolderPath = o & "\"
        DataPath = o & "\houritsu\"

        If System.IO.Directory.Exists(DataFolderPath & "\master") = False Then
            System.IO.Directory.CreateDirectory(DataFolderPath & "\master")
        End If
        '----------------
        'ver5 へのコンバット
        '----------------
        Version = GetSetting("chouri", "reg", "ver", CDirectory)
        If Version = "5" Then
        Else
            ' The marker is saved before converting, so if Convert4to5 throws, the conversion is
            ' not retried on the next start.
            SaveSetting("chouri", "reg", "ver", "5")
            Convert4to5()
        End If

        '-----------------------------------------------------------------------
        'タイトル
        '-----------------------------------------------------------------------
        If RegRec = 0 Then
            FTitle = "条文調理師 FreeEdition"
            ' RegRec 0 (trial expired) disables GroupBox4 as well as changing the title.
            GroupBox4.Enabled = False
        ElseIf RegRec = 1 Then
            FTitle = "条文調理師 SuperEdition [試用版]"
        Else
            FTitle = "条文調理師 SuperEdition"
        End If

        ' These T* references point at the first tab's controls; HtmShow and the rest of the form
        ' act on whichever controls they reference, with TabNo naming the tab.
        TWebBrowser = WebBrowser1
        TTreeView = TreeView1
        TTabPage = TabPage1
        TabNo = 1
        SplitContainer1.SplitterDistance = 200
        SearchMode = False
        Activate()

        ' Starts the endless CPU-sampling loop in BackgroundWorker1_DoWork; its reports arrive in
        ' BackgroundWorker1_ProgressChanged.
        BackgroundWorker1.RunWorkerAsync()

        ' The read-aloud menu item is enabled only when the external reader exists at this fixed
        ' path.
        If System.IO.File.Exists("C:\Program Files\JustSystems\TaroPremium11\JspVReader.exe") Then
            詠太で読み上げToolStripMenuItem.Enabled = True
        End If

        TWebBrowser.Navigate(DataFolderPath & "houritsu\top.htm")

        DataInitialize()

    End Sub

    ''' <summary>
    ''' Writes kensaku.xsl in DataPath: an XSLT stylesheet that renders a law's XML, keeping only
    ''' Joubun/Jou/Honbun nodes that match the keyword conditions, with a heading that states the
    ''' conditions.
    ''' </summary>
    Private Sub XslSet()

        Dim SearchSet, file, KW5 As String
        Dim sjisEncoding As System.Text.Encoding
        Dim sw As IO.StreamWriter
        Dim t, t1, t2, t3, ka As String
        Dim t4 As String
        Dim forejyou, forejyou0 As String
        Dim t5, t6, t7, t8, t9 As String

        SearchSet = ""
        forejyou = ""
        KW5 = ""
        forejyou0 = ""

        sjisEncoding = System.Text.Encoding.GetEncoding("Shift-JIS")

        KW1 = TextBox1.Text
        KW2 = TextBox2.Text
        KW3 = TextBox3.Text

        SearchSet = ""
        ' SearchSet becomes one apply-templates line whose predicate combines all conditions. For
        ' example, KW1 "民法", KW2 "－罰則" and an empty KW3 give
        ' select="Joubun/Jou/Honbun[contains(.,'民法')and not(contains(.,'罰則'))]".
        SearchSet = "<xsl:apply-templates select=""Joubun/Jou/Honbun"
        forejyou = "検索キーワードは、"

        ' A leading -, －, ー, △ or ▲ (or a pipe) marks a keyword to exclude; the mark is stripped
        ' and the keyword is wrapped in not().
        If Regex.IsMatch(KW1, "^[-|－|ー|△|▲]") Then
            KW1 = KW1.Substring(1)
            SearchSet = SearchSet & "[not(contains(.,'" & KW1 & "'))"
            forejyou0 = forejyou0 & "、" & KW1
        Else
            ' KW1 always opens the predicate, even when empty, while KW2 and KW3 are skipped when
            ' empty. KWCheck shifts words into TextBox1 first, so calling it beforehand keeps this
            ' slot filled.
            SearchSet = SearchSet & "[contains(.,'" & KW1 & "')"
            KW5 = KW5 & "、" & KW1
        End If


        If KW2 = "" Then
        Else
            If Regex.IsMatch(KW2, "^[-|－|ー|△|▲]") Then
                KW2 = KW2.Substring(1)
                SearchSet = SearchSet & "and not(contains(.,'" & KW2 & "'))"
                forejyou0 = forejyou0 & "、" & KW2
            Else
                SearchSet = SearchSet & "and contains(.,'" & KW2 & "')"
                KW5 = KW5 & "、" & KW2
            End If
        End If

        If KW3 = "" Then
        Else
            If Regex.IsMatch(KW3, "^[-|－|ー|△|▲]") Then
                KW3 = KW3.Substring(1)
                SearchSet = SearchSet & "and not(contains(.,'" & KW3 & "'))"
                forejyou0 = forejyou0 & "、" & KW3
            Else
                SearchSet = SearchSet & "and contains(.,'" & KW3 & "')"
                KW5 = KW5 & "、" & KW3
            End If
        End If

        SearchSet = SearchSet & "]"" />"

        ' KW5 collects included words and forejyou0 excluded ones, each prefixed with "、". The
        ' three cases produce "only excluded", "only included" or mixed wording for the heading.
        If KW5 = "" Then
            forejyou = "キーワードは" & forejyou0 & "を含まないです。"
        Else
            If forejyou0 = "" Then
                forejyou = "キーワードは" & KW5 & "です。"
            Else
                forejyou = "キーワードは" & KW5 & "で" & forejyou0 & "を含まない、です。"
            End If
        End If


        file = DataPath & "\kensaku.xsl"

        '宣言
        t = "<?xml version=""1.0"" encoding=""Shift_JIS"" ?>"
        t1 = "<xsl:stylesheet version=""1.0"" xmlns:xsl=""http://www.w3.org/1999/XSL/Transform"">"

        '出力に関する指定
        t2 = "<xsl:output method=""html"" version=""4.01"" encoding=""Shift_JIS"" indent=""yes"" />"

        '要素の抜き出し
        t3 = "<xsl:template match=""/"">"
        t4 = "<html><head><link rel=""stylesheet"" type=""text/css"" href=""css/stylexml.css"" />"
        ka = "<title><xsl:value-of select=""Joubun/@title"" /></title></head><body>"
        t9 = "<h4><xsl:value-of select=""Joubun/@title"" />の検索結果</h4>" & forejyou & "<br />"
        Form2.ToolStripStatusLabel1.Text = "キーワード   " & KW1 & "  " & KW2 & "  " & KW3
        ' forejyou replaces the keyword list set on the line above, so the status bar on Form2
        ' ends up showing the sentence form.
        Form2.ToolStripStatusLabel1.Text = forejyou

        ' t5 first closes the root template's body, so SearchSet must be written before it. The
        ' rest maps elements to HTML: pp1–pp8 become div classes para1–para8 (pp1 in bold), and
        ' kw1–kw3 become highlight spans.
        t5 = "<p aline=""right""><a href=""mailto:info@mail.example?Subject=%8f%f0%95%b6%92%b2%97%9d%8e%74%82%c9%82%c2%82%a2%82%c4"">(c)Hanako Sato</a>    build 1.0002</p> </body></html></xsl:template><xsl:template match=""ttl""><p><xsl:apply-templates /></p></xsl:template><xsl:template match=""pp1""><div class=""para1""><b><xsl:apply-templates /></b></div></xsl:template><xsl:template match=""pp2""><div class=""para2""><xsl:apply-templates /></div></xsl:template><xsl:template match=""pp3""><div class=""para3""><xsl:apply-templates /></div></xsl:template><xsl:template match=""pp4""><div class=""para4""><xsl:apply-templates /></div></xsl:template><xsl:template match=""pp5""><div class=""para5""><xsl:apply-templates /></div></xsl:template><xsl:template match=""pp6""><div class=""para6""><xsl:apply-templates /></div></xsl:template><xsl:template match=""pp7""><div class=""para7""><xsl:apply-templates /></div></xsl:template><xsl:template match=""pp8""><div class=""para8""><xsl:apply-templates /></div></xsl:template><xsl:template match=""表""><div class=""para3"">【表】<xsl:apply-templates /></div></xsl:template><xsl:template match=""見出""><div class=""para3""><xsl:apply-templates /></div></xsl:template><xsl:template match=""列""><div class=""para3""><xsl:apply-templates /></div></xsl:template><xsl:template match=""行""><div class=""para4"">　<xsl:apply-templates /></div></xsl:template><xsl:template match=""改行""><div class=""para0"">　<xsl:apply-templates /></div></xsl:template><xsl:template match=""kw1""><span class=""kw1""><xsl:apply-templates /></span></xsl:template><xsl:template match=""kw2""><span class=""kw2""><xsl:apply-templates /></span></xsl:template><xsl:template match=""kw3""><span class=""kw3""><xsl:apply-templates /></span></xsl:template><xsl:template match=""強""><span class=""b""><xsl:apply-templates /></span></xsl:template>"
        ' A 参照 element becomes a link whose href is its url attribute and whose text is the
        ' element's own text.
        t6 = "<xsl:template match=""参照""><xsl:element name=""a""><xsl:attribute name=""href""><xsl:value-of select=""@url"" /></xsl:attribute><xsl:value-of select=""."" /></xsl:element></xsl:template>"
        ' Renders each child under tt as a table row with cells from its t1, t2 and t3 children.
        t7 = "<xsl:template match=""Joubun/Jou/Honbun/tt""><table border=""1""><xsl:for-each select=""tt/*""><tr><td><xsl:value-of select=""t1"" /></td><td><xsl:value-of select=""t2"" /></td><td><xsl:value-of select=""t3"" /></td></tr></xsl:for-each></table></xsl:template>"
        t8 = "</xsl:stylesheet>"

        ' 書き込むファイルが既に存在している場合は、上書きする
        sw = New IO.StreamWriter(file, False, sjisEncoding)

        ' Write order is the stylesheet's structure: declaration, stylesheet and output, root
        ' template with head and heading, filter, footer with element templates, then the closing
        ' tag.
        sw.WriteLine(t)
        sw.WriteLine(t1)
        sw.WriteLine(t2)
        sw.WriteLine(t3)
        sw.WriteLine(t4)
        sw.WriteLine(ka)
        sw.WriteLine(t9)
        sw.WriteLine(SearchSet)
        sw.WriteLine(t5)
        sw.WriteLine(t6)
        sw.WriteLine(t7)
        sw.WriteLine(t8)

        sw.Close()

    End Sub

    Public Sub New()
        InitializeComponent()
        ' Bounds rather than WorkingArea means a maximized window covers the whole primary screen,
        ' including the taskbar area.
        Me.MaximizedBounds = Screen.PrimaryScreen.Bounds
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        DataInitialize()

    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Hiding the tray icon on close stops it lingering in the notification area after the
        ' process ends.
        NotifyIcon1.Visible = False
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        '--------------------------------------------------------------------
        '実行中
        '--------------------------------------------------------------------
        Label12.Text = e.ProgressPercentage.ToString()
        '--------------------------------------------------------------------
        ' ProgressBar の 値を反映する
        '--------------------------------------------------------------------
        If e.ProgressPercentage > 100 Then
            ' ProgressBar.Value throws when set above Maximum, so readings over 100 are clamped to
            ' the bar's default maximum.
            ProgressBar1.Value = 100
        Else
            ProgressBar1.Value = e.ProgressPercentage
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and never leaves the loop, so BackgroundWorker1 stays busy for the
    ''' life of the process. It reports a fresh counter reading every 500 ms.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim CPU As Double = 0
        Const waitTime As Integer = 500
        While (True)
            System.Threading.Thread.Sleep(waitTime)
            ' NextValue returns a Single; it is turned into a string and parsed back, and CPU
            ' keeps 0 only if parsing fails.
            Double.TryParse(PerformanceCounter1.NextValue(), CPU)
            ' The Double is converted implicitly to the Integer percentage parameter, which VB
            ' rounds to the nearest even integer on .5.
            BackgroundWorker1.ReportProgress(CPU)
        End While
    End Sub

    ''' <summary>
    ''' These DoubleClick and GotFocus handlers have no Handles clause; attached with AddHandler,
    ''' they select the whole box so typing replaces the old keyword.
    ''' </summary>
    Private Sub TextBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox1.SelectAll()
    End Sub
    Private Sub TextBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox3.SelectAll()
    End Sub

    Private Sub TextBox7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox7.SelectAll()
    End Sub
    Private Sub TextBox8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox8.SelectAll()
    End Sub

    Private Sub TextBox9_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox9.SelectAll()
    End Sub
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox3.SelectAll()
    End Sub

    Private Sub TextBox7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox7.SelectAll()
    End Sub

    Private Sub TextBox8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox8.SelectAll()
    End Sub

    Private Sub TextBox9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox9.SelectAll()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If HoureiName = "" Then
        Else
        End If
        ' HTMNewWindow is reset so the law opens in the current tab rather than a new window.
        HTMNewWindow = 0
        HtmShow()

    End Sub

    Public Sub HtmShow()
        Dim err As Exception

        MokujiPath = ""       '目次のパス

        ' SelLaw must be set before a law can be opened; an empty selection only shows a prompt.
        If SelLaw = "" Then
            MsgBox("法令を選択してください。")
            Exit Sub
        End If

        HoureiPath = DataPath & Hourei & ".htm"
        HoureiName = SelLaw

        ' This rebuilds HoureiPath from the selected name under DataFolderPath, relying on its
        ' trailing backslash.
        HoureiPath = DataFolderPath & "houritsu\" & HoureiName & ".htm"
        ' TabHouPath is zero-based while TabNo starts at 1, so tab 1 records its path in slot 0.
        TabHouPath(TabNo - 1) = HoureiPath
        BMReader()

        MakeData()
        ' A law name containing φ turns editing on; this code only sets EditEnable and never
        ' clears it.
        If System.Text.RegularExpressions.Regex.IsMatch(HoureiName, "φ") Then
            EditEnable = 1
        End If

        Try
            TWebBrowser.Navigate(HoureiPath)
            HTMNewWindow = 0
            ' Only tabs 1 to 5 are relabelled; any other TabNo leaves every tab caption unchanged.
            If TabNo = 1 Then
                TabPage1.Text = HoureiName
            ElseIf TabNo = 2 Then
                TabPage2.Text = HoureiName
            ElseIf TabNo = 3 Then
                TabPage3.Text = HoureiName
            ElseIf TabNo = 4 Then
                TabPage4.Text = HoureiName
            ElseIf TabNo = 5 Then
                TabPage5.Text = HoureiName
            End If

            TTreeView.Nodes.Clear()

        Catch err
            MsgBox(err.ToString, , "条文調理師")
        End Try

        ' A worker still busy from an earlier call has not built the tree yet; it builds it from this
        ' law's data.
        If Not BackgroundWorker3.IsBusy Then BackgroundWorker3.RunWorkerAsync()

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Holding Shift while clicking sets XMLNewWindow to 1 before XmlShow runs.
        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            XMLNewWindow = 1
        Else
            XMLNewWindow = 0
        End If

        XmlShow()
    End Sub

    ''' <summary>
    ''' Trims the three keyword boxes and compacts them upward so filled boxes come first; it then
    ''' copies the words to KW1–KW3. For example, "", "A", "B" becomes "A", "B", "". When all three
    ''' are empty, KWF is 1, focus moves to TextBox1 and KW1–KW3 keep their old values.
    ''' </summary>
    Public Sub KWCheck()
        Dim c, word1, word2, word3 As String
        Dim e As Integer

        word1 = Trim(TextBox1.Text)
        word2 = Trim(TextBox2.Text)
        word3 = Trim(TextBox3.Text)
        c = ""
        e = 0
        KWF = 0

        If word1 = "" Then
        Else
            ' InStr with CompareMethod.Text looks for the keyword inside the law name Hourei
            ' without regard to case. It returns 0 when the keyword is not found, so only words
            ' found there are collected into c.
            If InStr(Hourei, word1, CompareMethod.Text) > 0 Then
                c = "キーワード１の" & word1 & "、　"
                e = 1
            End If
        End If

        If word2 = "" Then
        Else
            If InStr(Hourei, word2, CompareMethod.Text) = 0 Then GoTo K1
            If InStr(Hourei, word2, CompareMethod.Text) > 0 Then
                c = c & "キーワード２の" & word2 & "、　"
                ' e keeps the number of the first box whose word occurs in Hourei; later matches
                ' do not change it.
                If e = 0 Then e = 2
            End If
        End If
K1:

        If word3 = "" Then
        Else
            If InStr(Hourei, word3, CompareMethod.Text) = 0 Then GoTo K2
            If InStr(Hourei, word3, CompareMethod.Text) > 0 Then
                c = c & "キーワード３の" & word3 & "、　"
                If e = 0 Then e = 3
            End If
        End If
K2:

        If c = "" Then
        Else
        End If

        If word1 = "" And word2 = "" And word3 = "" Then
            TextBox1.Focus()
            KWF = 1
        Else
            If word1 = "" And word2 = "" Then
                word1 = word3
                word3 = ""
                TextBox1.Text = Trim(TextBox3.Text)
                TextBox3.Text = ""
            Else

                If word1 = "" And word3 = "" Then
                    word1 = word2
                    word2 = ""
                    TextBox1.Text = Trim(TextBox2.Text)
                    TextBox2.Text = ""
                Else

                    If word1 = "" Then
                        word1 = word2
                        word2 = word3
                        word3 = ""
                        TextBox1.Text = Trim(TextBox2.Text)
                        TextBox2.Text = Trim(TextBox3.Text)
                        TextBox3.Text = ""
                    Else
                        ' With box 1 filled and box 2 empty, box 3 moves up, so "A", "", "B"
                        ' becomes "A", "B", "".
                        If word2 = "" Then
                            word2 = word3
                            word3 = ""
                            TextBox1.Text = Trim(TextBox1.Text)
                            TextBox2.Text = Trim(TextBox3.Text)
                            TextBox3.Text = ""
                        Else
                            TextBox1.Text = Trim(TextBox1.Text)
                            TextBox2.Text = Trim(TextBox2.Text)
                            TextBox3.Text = Trim(TextBox3.Text)
                        End If
                    End If
                End If
            End If
            ' KW1–KW3 receive the compacted words, so empty keywords are always at the end.
            KW1 = Trim(word1)
            KW2 = Trim(word2)
            KW3 = Trim(word3)
        End If

    End Sub

End Class
