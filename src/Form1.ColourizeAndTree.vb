' Implements toolbar actions for the law browser: zooming the page, showing or hiding the tree
' panel, searching for a law by name, colourizing a loaded page and opening a copy in Form7.
' Colourizing runs in a fixed order: ToolStripButton17_Click checks the page address, GetHtmlData
' saves the page body, DataCombert1 converts it, then MakeData and Seikei3 extract heading anchors
' into a temporary tree file that NodeAdd reads into TTreeView. Seikei3 and NodeAdd share that
' path through the field F2Name, and NodeAdd deletes the file, so NodeAdd must run after Seikei3.
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.IO
Imports System.Text


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click

        Dim Ans, Param
        ' Zoom levels run IEScaleSize.Smallest to Largest. The first call passes DBNull to read the
        ' current level into Ans, and the second sets one step smaller only while Ans is above Smallest.
        TWebBrowser.ActiveXInstance.ExecWB(OLECMDID.ZOOM, OLECMDEXECOPT.DONTPROMPTUSER, DBNull.Value, Ans)
        If Ans > IEScaleSize.Smallest Then TWebBrowser.ActiveXInstance.ExecWB(OLECMDID.ZOOM, OLECMDEXECOPT.DONTPROMPTUSER, Ans - 1, Param)

    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click

        Dim Ans, Param
        TWebBrowser.ActiveXInstance.ExecWB(OLECMDID.ZOOM, OLECMDEXECOPT.DONTPROMPTUSER, DBNull.Value, Ans)
        ' Steps the zoom up only while Ans is below the top level, IEScaleSize.Largest.
        If Ans < IEScaleSize.Largest Then TWebBrowser.ActiveXInstance.ExecWB(OLECMDID.ZOOM, OLECMDEXECOPT.DONTPROMPTUSER, Ans + 1, Param)

    End Sub

    ''' <summary>
    ''' Toggles the left panel of SplitContainer2. When the panel is reopened, ToolStripButton6 is
    ''' forced into its checked state first. Nothing happens while no law is loaded (HoureiName
    ''' empty).
    ''' </summary>
    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click

        If HoureiName = "" Then Exit Sub
        Cursor = Cursors.WaitCursor

        If SplitContainer2.Panel1Collapsed = False Then
            SplitContainer2.Panel1Collapsed = True
        Else
            ToolStripButton6.CheckOnClick = True
            ToolStripButton6.Checked = True
            ToolStripButton6.CheckState = CheckState.Checked
            Focus()
            SplitContainer2.Panel1Collapsed = False
        End If
        Cursor = Cursors.Default

    End Sub

    Private Sub MakeData()

        Call Seikei3()

    End Sub

    ''' <summary>
    ''' Reads the law file at HoureiPath as Shift-JIS and keeps only lines that contain an anchor of
    ''' the form "a name=" followed by a digit 1–8 and six zeros. Each kept line is cut down to its
    ''' anchor name followed by its heading text and appended to a tree file under
    ''' DataFolderPath\houritsu. The file is named after the browser control, and F2Name is left
    ''' pointing at it for NodeAdd.
    ''' </summary>
    Private Sub Seikei3()

        F1Name = HoureiPath
        F2Name = DataFolderPath & "\houritsu\" & TWebBrowser.Name & "tree.txt"
        Dim F1Enc As Encoding = Encoding.GetEncoding("Shift-JIS")
        Dim F1 As New StreamReader(F1Name, F1Enc), Ftext As String = "", ItemText As StringBuilder = New StringBuilder, Mtch As Boolean

        ' The first line is read before Peek is checked, so the loop assumes the file has at least
        ' one line.
        Do
            Ftext = F1.ReadLine

            ' Lazily removes each full-width parenthesised span, so "第一条（目的）" becomes "第一条".
            Ftext = Regex.Replace(Ftext, "（.+?）", "")
            If Regex.IsMatch(Ftext, "a name=[1-8]000000", RegexOptions.IgnoreCase) = True Then
                Ftext = Regex.Replace(Ftext, "^<p>.+?<b>", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<br.+?<a name=", "<a name=", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<span class=""b"">", "<b>", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<span class=b>", "<b>", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<span class=""line"" title.+?>", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<span class=line title.+?>", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<span class=""line"">", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<span class=line>", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<td.+?<a name=", "<a name=", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<div.+?>", "", RegexOptions.IgnoreCase)
                ' A link whose href ends in "inyo>" is replaced by its text. Group 2 keeps the
                ' trailing "<", so "text<" becomes "text<▲", and the next line strips the "<▲"
                ' marker.
                Ftext = Regex.Replace(Ftext, "(<A href=.+?inyo>)(.*?<)(/a>)", "$2▲", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<▲", "", RegexOptions.IgnoreCase)

                ' Everything after the first closing anchor tag is dropped, which keeps only the
                ' first heading on a line.
                Ftext = Regex.Replace(Ftext, "</a>.*", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "</b>.*<a", "<a", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, " .*<a name", "<a name", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<b>[1-9一二三四五六七八九十].*<a name", "<a name", RegexOptions.IgnoreCase)

                Ftext = Regex.Replace(Ftext, "<p.*<a name", "<a name", RegexOptions.IgnoreCase)
                ' Lines containing 附…則 get one more strip of a leading bold block, because those
                ' lines keep a bold prefix before the anchor.
                Mtch = Regex.IsMatch(Ftext, "附.*則", RegexOptions.IgnoreCase)
                If Mtch = True Then
                    Ftext = Regex.Replace(Ftext, "^<b.*<a name", "<a name", RegexOptions.IgnoreCase)
                End If
                Ftext = Regex.Replace(Ftext, "★", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<span.*?>", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "</span>", "", RegexOptions.IgnoreCase)

                ' Swaps the bold heading and the anchor name, so the name comes first. The tag
                ' removals below then leave "name heading", with the name's fixed width starting
                ' the line. NodeAdd relies on that fixed width.
                Ftext = Regex.Replace(Ftext, "(<b>.+<a name=)(.+)", "$2$1", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<b>", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "<a name=", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, ">", "", RegexOptions.IgnoreCase)
                Ftext = Regex.Replace(Ftext, "</B", "", RegexOptions.IgnoreCase)

                ItemText.AppendLine(Ftext)
            End If

            Mtch = F1.Peek <> -1
        Loop While Mtch = True

        F1.Close()
        ' Overwrites any earlier tree file, using the same Shift-JIS encoding that NodeAdd reads
        ' back.
        My.Computer.FileSystem.WriteAllText(F2Name, ItemText.ToString, False, F1Enc)

    End Sub

    ''' <summary>
    ''' Rebuilds TTreeView from the tree file. Each line is split into fixed-width fields: Kubun is
    ''' characters 1–10, Jou 11–56, Kou 57–64, Gou 65–73, ETC 74–79, and the title starts at
    ''' character 80. Each line is placed in the tree by comparing its fields with the previous
    ''' entry in St.
    ''' </summary>
    Private Sub NodeAdd()

        Dim F1Enc As Encoding = Encoding.GetEncoding("Shift-JIS")

        ' Hon and St1 always increase together, so both index the current root node. Kou2 indexes
        ' that root's current child, and Kou1 counts the grandchildren under it.
        Dim Hon As Integer = 0
        Dim Kou1 As Integer = -1
        Dim Kou2 As Integer = -1
        Dim St1 As Integer = 0
        Dim Fetext, ItemText As String

        Dim JoN As Integer = 0
        Dim KouN As Integer = 0
        Dim GouN As Integer = 0
        Dim Kubun As Integer = 0
        Dim Jou As Integer = 0
        Dim Dmy As String = ""
        Dim T As Integer = 0
        Dim F2 As StreamReader
        ' St(0) is seeded as the law-title root with Tag 0. The first file line whose Kubun is
        ' "1000000000" matches it and is placed under this root instead of opening a new one. The
        ' code assumes N is 0 on entry; the end of the method restores that.
        ReDim Preserve St(0)

        St(T).Kubun = "1000000000"
        St(T).Jou = "00000000000000000000000000000000000000000000000"
        St(T).Kou = "00000000"
        St(T).Gou = "000000000"
        St(T).ETC = "00000"
        St(T).Title = TTabPage.Text
        St(T).No = 0
        TTreeView.Nodes.Add(St(T).Title) '選択した法令名を第１節点とする
        TTreeView.Nodes(St1).Tag = St(T).No

        'バックデータの読み込み

        F2 = New StreamReader(F2Name, F1Enc)
        Do

            Fetext = F2.ReadLine
            ' Blank lines are skipped before N is incremented, so St stays dense.
            If Fetext = "" Then Continue Do

            N = N + 1
            ReDim Preserve St(N)

            St(N).Kubun = Mid(Fetext, 1, 10)
            St(N).Jou = Mid(Fetext, 11, 46)
            St(N).Kou = Mid(Fetext, 57, 8)
            St(N).Gou = Mid(Fetext, 65, 9)
            St(N).ETC = Mid(Fetext, 74, 6)
            St(N).Title = Mid(Fetext, 80)
            St(N).No = N

            Kubun = Val(Microsoft.VisualBasic.Left(St(N).Kubun, 1))
            ' Reads numbers from fixed positions inside the Jou field: the article number at
            ' 36–40, the branch number at 41–43 and the sub-branch number at 44–46.
            Jou = Val(Mid(St(N).Jou, 36, 5))
            JoN = Val(Mid(St(N).Jou, 41, 3))
            KouN = Val(Mid(St(N).Jou, 44, 3))
            GouN = Val(Microsoft.VisualBasic.Left(St(N).Kou, 5))

            If Kubun = 1 Then '本文

                If Jou = 0 Then '前文
                ElseIf GouN = 1 Then
                    St(N).Title = "1"
                ElseIf GouN = 0 Then

                    ' For example, Jou=12 with JoN=0 gives "第12条 " followed by the title. JoN=2
                    ' with KouN=0 gives "第12条の2 ". A title that already starts with 第 is replaced
                    ' rather than appended, which avoids doubling it.
                    If JoN = 0 Then '条
                        If Regex.IsMatch(St(N).Title, "^第") = True Then
                            St(N).Title = "第" & Jou & "条"
                        Else
                            St(N).Title = "第" & Jou & "条 " & St(N).Title
                        End If

                    ElseIf KouN = 0 Then '条の
                        If Regex.IsMatch(St(N).Title, "^第") = True Then
                            St(N).Title = "第" & Jou & "条の" & JoN & " "
                        Else
                            St(N).Title = "第" & Jou & "条の" & JoN & " " & St(N).Title
                        End If
                    Else
                        If Regex.IsMatch(St(N).Title, "^第") = True Then
                            St(N).Title = "第" & Jou & "条の" & JoN & "の" & KouN & " "
                        Else
                            St(N).Title = "第" & Jou & "条の" & JoN & "の" & KouN & " " & St(N).Title
                        End If
                    End If
                End If
            ElseIf Kubun = 5 Then '附則
                ' Only the single kanji digits 一 through 九 and 〇 are mapped to ASCII digits, so 十
                ' stays as written.
                St(N).Title = Replace(St(N).Title, "一", "1")
                St(N).Title = Replace(St(N).Title, "二", "2")
                St(N).Title = Replace(St(N).Title, "三", "3")
                St(N).Title = Replace(St(N).Title, "四", "4")
                St(N).Title = Replace(St(N).Title, "五", "5")
                St(N).Title = Replace(St(N).Title, "六", "6")
                St(N).Title = Replace(St(N).Title, "七", "7")
                St(N).Title = Replace(St(N).Title, "八", "8")
                St(N).Title = Replace(St(N).Title, "九", "9")
                St(N).Title = Replace(St(N).Title, "〇", "0")
            End If

            ' If Kubun, Jou and Kou all equal the previous entry, the line is skipped. If only Kou
            ' differs, the line becomes a grandchild under child Kou2. If Jou differs, it becomes
            ' a new child of root Hon. If Kubun differs, it opens a new root.
            If St(N).Kubun = St(N - 1).Kubun Then
                If St(N).Jou = St(N - 1).Jou Then
                    If St(N).Kou = St(N - 1).Kou Then
                        Continue Do
                    End If
                    ' Kou1 is incremented before the node is added, so the new node sits at index
                    ' Kou1 - 1. After a reset to 0, the first grandchild lands at index 0.
                    Kou1 = Kou1 + 1
                    TTreeView.Nodes(Hon).Nodes(Kou2).Nodes.Add(St(N).Title)
                    TTreeView.Nodes(Hon).Nodes(Kou2).Nodes(Kou1 - 1).Tag = St(N).Kubun & St(N).Jou & St(N).Kou & St(N).Gou & St(N).ETC
                Else
                    Kou2 = Kou2 + 1
                    Kou1 = 0
                    TTreeView.Nodes(Hon).Nodes.Add(St(N).Title)
                    TTreeView.Nodes(Hon).Nodes(Kou2).Tag = St(N).Kubun & St(N).Jou & St(N).Kou & St(N).Gou & St(N).ETC
                End If
            Else
                Hon = Hon + 1
                St1 = St1 + 1
                TTreeView.Nodes.Add(St(N).Title)
                TTreeView.Nodes(St1).Tag = St(N).Kubun & St(N).Jou & St(N).Kou & St(N).Gou & St(N).ETC

                ' Kou2 is set to -1 so that the next child under this new root lands at index 0.
                Kou2 = -1
                Kou1 = 0
            End If
        Loop While F2.Peek <> -1
        F2.Close()
        N = 0

        ' The tree file is deleted once the tree is built, so each run needs a fresh Seikei3.
        File.Delete(F2Name)

    End Sub

    ''' <summary>
    ''' Runs the whole colourize pipeline. HouType is set by the page address: 1 for the
    ''' index-select page, 2 for announced laws, 3 for repealed laws. Any other address is refused
    ''' and the button state is restored.
    ''' </summary>
    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click

        Cursor = Cursors.WaitCursor
        ToolStripButton18.Enabled = False
        ToolStripStatusLabel1.Text = ""
        ToolStripProgressBar2.Value = 0

        If Regex.IsMatch(TWebBrowser.Url.ToString, "^http://law.e-gov.go.jp/", RegexOptions.IgnoreCase) = False Then
            MsgBox("このページはカラー化できません。", , "条文調理師")
            ToolStripButton18.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        ElseIf Regex.IsMatch(TWebBrowser.Url.ToString, "^http://law.e-gov.go.jp/cgi-bin/idxselect", RegexOptions.IgnoreCase) = True Then
            HouType = 1
        ElseIf Regex.IsMatch(TWebBrowser.Url.ToString, "^http://law.e-gov.go.jp/announce/H", RegexOptions.IgnoreCase) = True Then
            HouType = 2
        ElseIf Regex.IsMatch(TWebBrowser.Url.ToString, "^http://law.e-gov.go.jp/haishi/", RegexOptions.IgnoreCase) = True Then
            HouType = 3
        Else
            MsgBox("このページはカラー化できません。", , "条文調理師")
            ToolStripButton18.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' When RegRec is 0, the run is refused if the master folder holds more than 10 files whose
        ' names contain ").htm". At 10 or fewer files, the user is told the count and the run
        ' continues.
        If RegRec = 0 Then
            Dim fileCount As Integer = 0
            Dim files() As String = System.IO.Directory.GetFiles(DataFolderPath & "\master")
            Dim file As String
            Dim fname As String

            For Each file In files
                fname = System.IO.Path.GetFileName(file)
                '条文ファイルのみをカウント
                If fname.Contains(").htm") Then
                    fileCount = fileCount + 1
                End If
            Next
            If fileCount > 10 Then
                MsgBox("データファイル数が10を超えていますので" & vbCrLf & "カラー・データ化できません。", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "フリー版の使用制限について")
                Cursor = Cursors.Default
                ToolStripButton18.Enabled = True
                Exit Sub
            Else
                MsgBox("現在のデータファイル数は" & fileCount & " です。" & vbCrLf & "フリー版はデータファイル数が10になるまでカラー・データ化できます。", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "フリー版の使用制限について")
            End If
        End If

        ToolStripProgressBar2.Visible = True

        'データファイルの作成
        If MsgBox("データ量の多い法令は数分時間がかかります。", MsgBoxStyle.OkCancel, "条文調理師") = MsgBoxResult.Cancel Then Cursor = Cursors.Default : ToolStripButton18.Enabled = True : Exit Sub

        TTreeView.Nodes.Clear()

        ToolStripStatusLabel1.Text = "処理を開始しました..."
        ColorSTime = Now
        ToolStripProgressBar2.Value = 15

        Call GetHtmlData()

        ToolStripProgressBar2.Value = 30
        ToolStripStatusLabel1.Text = "HTMLデータ取得中....."

        Call DataCombert1()

        ' FEAns of MsgBoxResult.No means the conversion was stopped. It is reset to 0 so the next
        ' run starts clear.
        If FEAns = MsgBoxResult.No Then
            FEAns = 0
            MsgBox("処理を中断しました。")
            ToolStripProgressBar2.Visible = False
            ToolStripButton18.Enabled = True
            ToolStripStatusLabel1.Text = ""
            ' Setting TopMost on and then off brings the form back to the front after the message
            ' box.
            TopMost = True
            TopMost = False
            ToolStripProgressBar2.Visible = False
            ToolStripButton18.Enabled = True
            Cursor = Cursors.Default
            TWebBrowser.DocumentText = Nothing
            Exit Sub
        End If

        ColorETime = Now

        ' The elapsed time is the difference of the two times of day, so a run that passes
        ' midnight gives a negative span.
        ToolStripStatusLabel1.Text = "カラー化終了 開始時間：" & ColorSTime.TimeOfDay.ToString & "　終了時間：" & ColorETime.TimeOfDay.ToString & "　所要時間：" & (ColorETime.TimeOfDay - ColorSTime.TimeOfDay).ToString
        Text = FTitle & " " & SelLaw
        Call ComboboxSize()

        EditOK = 1
        ToolStripButton23.Enabled = True
        ' Points HoureiPath at the converted law file. Seikei3 reads it through MakeData next.
        HoureiPath = DataFolderPath & "houritsu\" & HoureiName & ".htm"


        ToolStripProgressBar2.Visible = False
        ToolStripButton18.Enabled = True
        Cursor = Cursors.Default
        Call MakeData()
        Call NodeAdd()

    End Sub

    ''' <summary>
    ''' Saves the body HTML of the law page as Shift-JIS in houtemp.txt. For an index page (HouType
    ''' 1), the first link matching "/htmldata…html" has "_IDX" removed and the site prefix added.
    ''' That address is copied to the clipboard and then loaded. For the other page types, the
    ''' current address is reloaded.
    ''' </summary>
    Private Sub GetHtmlData()
        Dim DATA1 As String, DATA2 As String, TmpName As String, F2 As StreamWriter

        DATA1 = TWebBrowser.Document.Body.InnerHtml '一時データ

        HouritsuN = TWebBrowser.DocumentTitle

        ToolStripProgressBar2.Value = 5

        If HouType = 1 Then
            TmpName = Regex.Match(DATA1, "/htmldata.+?.html").ToString()
            TmpName = Replace(TmpName, "_IDX", "")
            TmpName = "http://law.e-gov.go.jp" & TmpName
            Clipboard.SetText(TmpName)
            ToolStripProgressBar2.Value = 10
        Else
            TmpName = TWebBrowser.Url.ToString
        End If

        TWebBrowser.Navigate(TmpName)
        ToolStripProgressBar1.Value = 15
        ' Blocks the handler until the page has finished loading. DoEvents keeps the UI processing
        ' messages while it waits.
        Do While TWebBrowser.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        Loop

        DATA2 = TWebBrowser.Document.Body.InnerHtml

        F2 = New StreamWriter(DataPath & "houtemp.txt", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
        F2.Write(DATA2)
        F2.Close()

        ToolStripProgressBar1.Value = 20

        ToolStripProgressBar1.Value = 25
        ToolStripStatusLabel1.Text = "画像ファイルの取得中"

    End Sub

    ''' <summary>
    ''' Runs a name search for a law. The typed name is percent-encoded using Shift-JIS bytes. After
    ''' navigating, the current law's name, path, tab path and tab text are cleared, so
    ''' ToolStripButton16 and ToolStripButton19 do nothing until a law is loaded again. TabNo is
    ''' 1-based here.
    ''' </summary>
    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        Dim Htext As String
        DataInitialize()
        ' Stops here if DataInitialize set CancelCode to 1.
        If CancelCode = 1 Then Exit Sub

        Htext = ToolStripTextBox4.Text
        If Htext = "" Then MsgBox("検索する法令名を入力してください。", MsgBoxStyle.Exclamation) : Exit Sub
        Dim sjis As Encoding = Encoding.GetEncoding("shift_jis")
        Dim EncHtext As String = HttpUtility.UrlEncode(Htext, sjis)
        ' The tree is cleared first: Mono raises AfterSelect while clearing, which navigates to an anchor.
        TTreeView.Nodes.Clear()
        TWebBrowser.Navigate("http://law.e-gov.go.jp/cgi-bin/idxsearch.cgi?&H_NAME_SUBMIT=%8C%9F%8D%F5&H_NAME_YOMI=%82%A0&H_NO_GENGO=H&H_NO_YEAR=0&H_NO_TYPE=2&H_NO_NO=&H_CTG=1&H_YOMI_GUN=1&H_CTG_GUN=1&H_RYAKU=1&H_NAME=" & EncHtext)
        HoureiName = ""
        HoureiPath = ""
        TabHouPath(TabNo - 1) = ""
        TTabPage.Text = ""
        DataInitialize()
    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click

        If HoureiPath = "" Then Exit Sub
        ' Both temporary copies are overwritten on each use. Form7 is pointed at HTMTemp3.htm.
        IO.File.Copy(HoureiPath, DataFolderPath & "houritsu\HTMTemp3.htm", True)
        IO.File.Copy(HoureiPath, DataFolderPath & "houritsu\HTMTemp.htm", True)
        Form7.Show()
        ' The tree of a law shown before is cleared, and M2 makes 目次表示 build it again from the new copy.
        Form7.TreeView1.Nodes.Clear()
        Form7.M2 = 1
        Form7.WebBrowser1.Navigate(DataFolderPath & "houritsu\HTMTemp3.htm")
        Form7.ToolStripTextBox1.Focus()

    End Sub

End Class
