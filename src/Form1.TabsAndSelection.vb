' Copies, prints and restyles the selection in the active embedded browser, and switches the
' form's shared "current" references when the user changes tab. TabControl1_Click and the browser
' focus handlers set TWebBrowser, TTreeView, TTabPage and TabNo. Every selection, print and
' stylesheet handler below acts on whichever browser TWebBrowser holds at that moment, so those
' assignments must happen first. Tree building runs on background workers that post the tree
' update back to the UI thread. Printing writes the selection to print.html in the data folder and
' previews it in WebBrowser6.
Imports meldarix.HColor

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "ExecWB"
    ''' <summary>
    ''' Zoom levels from smallest to largest, in steps of one from 0 to 4.
    ''' </summary>
    Private Enum IEScaleSize As Integer
        Smallest = 0
        Small = 1
        Medium = 2
        Large = 3
        Largest = 4
    End Enum

    ''' <summary>
    ''' Value 2 matches the OLE execution option of the same name, which runs a command without
    ''' showing any user prompt.
    ''' </summary>
    Private Enum OLECMDEXECOPT As Integer
        DONTPROMPTUSER = 2
    End Enum

    ''' <summary>
    ''' Value 19 matches the OLE command identifier of the same name, the command that sets the
    ''' browser's zoom.
    ''' </summary>
    Private Enum OLECMDID As Integer
        ZOOM = 19
    End Enum


#End Region

#Region "選択部分のソース取得"
    ''' <summary>
    ''' Wraps the selection's HTML in a complete document with an inline style block and puts it on
    ''' the clipboard as text, so pasted fragments keep the classes used on screen.
    ''' </summary>
    Private Sub 選択部分のソースの取得ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選択部分のソースの取得ToolStripMenuItem.Click
        Dim pDoc2 As mshtml.IHTMLDocument2
        pDoc2 = TWebBrowser.Document.DomDocument
        Dim pSel As mshtml.IHTMLSelectionObject
        Dim pTxtRange As mshtml.IHTMLTxtRange
        pSel = pDoc2.selection
        pTxtRange = pSel.createRange()
        ' The same style block appears again in the print handler below, so any rule changed here
        ' must also be changed there to keep copied and printed output alike. The linked
        ' css/style1.css is relative and resolves against wherever the pasted HTML ends up.
        Dim HeaderL As String = "<html><head><LINK rel=""stylesheet"" href=""css/style1.css"" type=""text/css"" /><style type=""text/css"">" & _
".t1 {" & vbTab & "font-size:small;" & vbTab & "color:#4FA7F2;" & vbTab & "font-family: ""ヒラギノ角ゴ Pro W3"", ""Hiragino Kaku Gothic Pro"", ""メイリオ"", Meiryo, Osaka, ""ＭＳ Ｐゴシック"", ""MS PGothic"", sans-serif;" & "}" & _
".t2 {" & vbTab & "font-size:small;" & vbTab & "color:#090;" & vbTab & "font-family: ""ＭＳ Ｐ明朝"", ""MS PMincho"", ""ヒラギノ明朝 Pro W3"", ""Hiragino Mincho Pro"", serif;" & "}" & _
".t3 {" & vbTab & "font-size:small;" & vbTab & "color:#C3F;" & vbTab & "font-family: ""ヒラギノ角ゴ Pro W3"", ""Hiragino Kaku Gothic Pro"", ""メイリオ"", Meiryo, Osaka, ""ＭＳ Ｐゴシック"", ""MS PGothic"", sans-serif;" & "}" & _
".u1 {" & vbTab & "font-size:small;" & _
vbTab & "color:#000000;" & _
vbTab & "background-color:#ffb366;" & _
vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
"}" & _
".rd {" & vbTab & "color: #F00;" & "}" & _
"p { font-size:medium; color:#3300FF; font-family:ＭＳ ゴシック;}" & _
".b {" & vbTab & "font-size:small;" & vbTab & "font-weight: bold;" & vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & "}" & _
".date{" & _
vbTab & "font-weight:bold;" & _
vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
vbTab & "background-color: #CCC;" & _
vbTab & "}" & _
".date1 {" & _
vbTab & "font-weight:bold;" & _
vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
vbTab & "background-color: #62DFFF;" & _
vbTab & "}" & _
".date2 {" & _
vbTab & "font-weight:bold;" & _
vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
vbTab & "background-color: #FCF;" & _
vbTab & "}" & _
".line{" & _
vbTab & "text-decoration:underline;" & _
vbTab & "}" & _
"h1 { font-size:xx-large; font-style:italic; layout-flow:horizontal; color:#0000FF;}" & _
"BODY {" & _
vbTab & "font-size:small;" & _
vbTab & "font-family:ＭＳ 明朝;" & _
vbTab & "font:ＭＳ 明朝;" & _
vbTab & "background-color:#FFFFFF;" & _
vbTab & "line-height:1.6em;" & _
vbTab & "margin-left:1cm;" & _
vbTab & "margin-right:1cm;" & _
"}" & _
"TD {" & vbTab & "TEXT-INDENT: 2em;" & "}" & _
"DIV {" & vbTab & "margin-top:0.5em;" & "}" & _
".arttitle {" & _
vbTab & "MARGIN-LEFT: 0em;" & _
vbTab & "background-color:#FFFFCA;" & _
vbTab & "border-style:double;" & _
vbTab & "border-width:thin;" & _
vbTab & "border-color:#0000FB;" & _
vbTab & "font-size:medium;" & _
vbTab & "font-family:""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
vbTab & "color:#0000F4;" & _
vbTab & "margin-top:1cm;" & _
vbTab & "margin-bottom:0.3cm;" & _
vbTab & "line-height:150%;" & _
vbTab & "font-weight: bold;" & _
"}" & _
".item { MARGIN-LEFT: 1em; TEXT-INDENT: -1em;}" & _
".number { MARGIN-LEFT: 2em; TEXT-INDENT: -1em}" & _
".para1 { MARGIN-LEFT: 3em; TEXT-INDENT: -1em;}" & _
".para2 {" & _
vbTab & "MARGIN-LEFT: 4em; TEXT-INDENT: -1em}" & _
".para3 {" & _
vbTab & "MARGIN-LEFT: 5em; TEXT-INDENT: -1em}" & _
".para4 {" & _
vbTab & "MARGIN-LEFT: 6em; TEXT-INDENT: -1em}" & _
".para5 {" & _
vbTab & "MARGIN-LEFT: 7em; TEXT-INDENT: -3em}" & _
".para6 {" & _
vbTab & "MARGIN-LEFT: 8em; TEXT-INDENT: -1em}" & _
".para7 {" & _
vbTab & "MARGIN-LEFT: 9em; TEXT-INDENT: -1em}" & _
".para8 {" & _
vbTab & "MARGIN-LEFT: 10em; TEXT-INDENT: -1em}" & _
".para9 {" & _
vbTab & "MARGIN-LEFT: 11em; TEXT-INDENT: -1em}" & _
".para10 {" & _
vbTab & "MARGIN-LEFT: 12em; TEXT-INDENT: -1em}" & _
"</style></head><body>"

        ' With an empty selection the text is still non-empty, because the header and closing tags
        ' are always added, so the clipboard receives an empty document.
        Clipboard.SetText(HeaderL & pTxtRange.htmlText & "</body></html>")

    End Sub

    ''' <summary>
    ''' Same selection lookup as the handler above, but it copies the fragment alone.
    ''' </summary>
    Private Sub 選択部分のソース取得書式無ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選択部分のソース取得書式無ToolStripMenuItem.Click

        Dim pDoc2 As mshtml.IHTMLDocument2
        pDoc2 = TWebBrowser.Document.DomDocument
        Dim pSel As mshtml.IHTMLSelectionObject
        Dim pTxtRange As mshtml.IHTMLTxtRange
        pSel = pDoc2.selection
        pTxtRange = pSel.createRange()
        ' Copies the raw fragment only, without html, head or style wrappers; with nothing selected
        ' the clipboard is left as it is.
        If pTxtRange.htmlText() <> "" Then Clipboard.SetText(pTxtRange.htmlText())
    End Sub
#End Region

#Region "TabControl1"
    ''' <summary>
    ''' Hides every TreeView in the left panel, then shows only the one paired with the selected
    ''' tab. For example, SelectedIndex 2 gives WebBrowser3, TreeView3, TabNo 3 and TabHouPath(2).
    ''' </summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click

        ' Only TreeView controls are hidden; any other control in the panel keeps its visibility.
        For Each c As Control In SplitContainer2.Panel1.Controls

            If TypeOf (c) Is TreeView Then
                c.Visible = False
            End If

        Next c


        ' TabNo is always SelectedIndex + 1. An index above 4 matches no case, so all trees stay
        ' hidden and the previous references remain.
        Select Case TabControl1.SelectedIndex
            Case 0
                TWebBrowser = WebBrowser1

                TTreeView = TreeView1

                TreeView1.Visible = True

                TabNo = 1
                TTabPage = TabPage1

            Case 1
                TWebBrowser = WebBrowser2

                TTreeView = TreeView2

                TreeView2.Visible = True

                TabNo = 2
                TTabPage = TabPage2
            Case 2
                TWebBrowser = WebBrowser3

                TTreeView = TreeView3

                TreeView3.Visible = True
                TabNo = 3
                TTabPage = TabPage3
            Case 3
                TWebBrowser = WebBrowser4

                TTreeView = TreeView4

                TreeView4.Visible = True
                TabNo = 4
                TTabPage = TabPage4
            Case 4
                TWebBrowser = WebBrowser5

                TTreeView = TreeView5

                TreeView5.Visible = True
                TabNo = 5
                TTabPage = TabPage5
        End Select

        ' The chosen tab's law becomes the one worked on, named as HtmShow names it.
        HoureiPath = TabHouPath(TabNo - 1)
        ' A path ending in "abc.htm" gives the name "abc".
        HoureiName = System.IO.Path.GetFileNameWithoutExtension(HoureiPath)

        ' A tab with no caption runs Button5's click handler synchronously, after the new
        ' references and law path are already set.
        If TTabPage.Text = "" Then
            Button5.PerformClick()
        End If
    End Sub
#End Region

#Region "起動トップ原典選択を表示"
    ''' <summary>
    ''' DataInitialize runs first and HorX is already True before the modal Form4 opens. ShowDialog
    ''' blocks, so this handler returns only after Form4 closes.
    ''' </summary>
    Private Sub TabControl1_DoubleClick(sender As Object, e As EventArgs) Handles TabControl1.DoubleClick
        DataInitialize()
        HorX = True
        Form4.ShowDialog()
    End Sub
#End Region

#Region "TreeView作成及びデータロード"

#Region "スレッド"
    ''' <summary>
    ''' B2 runs on the worker's background thread, so it must not touch controls directly.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        B2()
    End Sub

    ''' <summary>
    ''' Value type: each assignment copies all seven fields. The strings start as Nothing and No
    ''' starts at 0.
    ''' </summary>
    Private Structure NodeData
        Public Kubun As String
        Public Jou As String
        Public Kou As String
        Public Gou As String
        Public ETC As String
        Public Title As String
        Public No As Integer
    End Structure

    Public Delegate Sub InvokeDelegate()

    ''' <summary>
    ''' Runs on the UI thread. Nodes(0) requires NodeAdd to have added at least one root node,
    ''' otherwise the indexing throws.
    ''' </summary>
    Public Sub InvokeMethod()
        NodeAdd()
        TTreeView.SelectedNode = TTreeView.Nodes(0)
        TTreeView.SelectedNode.Expand()
    End Sub

    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' Posts InvokeMethod to the thread that owns TTreeView and returns at once. The worker
        ' therefore completes before the tree is filled, and TTreeView's handle must already
        ' exist.
        TTreeView.BeginInvoke(New InvokeDelegate(AddressOf InvokeMethod))
    End Sub

#End Region

#End Region

#Region "WebBrowsr Focus"
    ''' <summary>
    ''' Each focus handler points TWebBrowser at the browser the user last clicked into, so the
    ''' selection commands act on it even without a tab change.
    ''' </summary>
    Private Sub WebBrowser1_GotFocus(sender As Object, e As EventArgs) Handles WebBrowser1.GotFocus
        TWebBrowser = WebBrowser1
    End Sub

    Private Sub WebBrowser2_GotFocus(sender As Object, e As EventArgs) Handles WebBrowser2.GotFocus
        TWebBrowser = WebBrowser2
    End Sub

    Private Sub WebBrowser3_GotFocus(sender As Object, e As EventArgs) Handles WebBrowser3.GotFocus
        TWebBrowser = WebBrowser3
    End Sub

    Private Sub WebBrowser4_GotFocus(sender As Object, e As EventArgs) Handles WebBrowser4.GotFocus
        TWebBrowser = WebBrowser4
    End Sub

    Private Sub WebBrowser5_GotFocus(sender As Object, e As EventArgs) Handles WebBrowser5.GotFocus
        TWebBrowser = WebBrowser5
    End Sub
#End Region

    Private Sub データフォルダを開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles データフォルダを開くToolStripMenuItem.Click
        ' Starting a folder path opens it with the shell's default handler. DataFolderPath is used
        ' as a folder here.
        Process.Start(DataFolderPath)

    End Sub

#Region "選択部分の印刷"
    ''' <summary>
    ''' Builds the same document as the copy handler, adds the tab caption as an h2 heading, saves
    ''' it, and shows a print preview in WebBrowser6.
    ''' </summary>
    Private Sub 選択範囲の印刷ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選択範囲の印刷ToolStripMenuItem.Click
        Dim pDoc2 As mshtml.IHTMLDocument2
        pDoc2 = TWebBrowser.Document.DomDocument
        Dim pSel As mshtml.IHTMLSelectionObject
        Dim pTxtRange As mshtml.IHTMLTxtRange
        pSel = pDoc2.selection
        pTxtRange = pSel.createRange()

        Dim t0 As String
        t0 = "<h2>" + TTabPage.Text + "</h2>"
        Dim HeaderL As String = "<html><head><LINK rel=""stylesheet"" href=""css/style1.css"" type=""text/css"" /><style type=""text/css"">" & _
".t1 {" & vbTab & "font-size:small;" & vbTab & "color:#4FA7F2;" & vbTab & "font-family: ""ヒラギノ角ゴ Pro W3"", ""Hiragino Kaku Gothic Pro"", ""メイリオ"", Meiryo, Osaka, ""ＭＳ Ｐゴシック"", ""MS PGothic"", sans-serif;" & "}" & _
".t2 {" & vbTab & "font-size:small;" & vbTab & "color:#090;" & vbTab & "font-family: ""ＭＳ Ｐ明朝"", ""MS PMincho"", ""ヒラギノ明朝 Pro W3"", ""Hiragino Mincho Pro"", serif;" & "}" & _
".t3 {" & vbTab & "font-size:small;" & vbTab & "color:#C3F;" & vbTab & "font-family: ""ヒラギノ角ゴ Pro W3"", ""Hiragino Kaku Gothic Pro"", ""メイリオ"", Meiryo, Osaka, ""ＭＳ Ｐゴシック"", ""MS PGothic"", sans-serif;" & "}" & _
".u1 {" & vbTab & "font-size:small;" & _
vbTab & "color:#000000;" & _
vbTab & "background-color:#ffb366;" & _
vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
"}" & _
".rd {" & vbTab & "color: #F00;" & "}" & _
"p { font-size:medium; color:#3300FF; font-family:ＭＳ ゴシック;}" & _
".b {" & vbTab & "font-size:small;" & vbTab & "font-weight: bold;" & vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & "}" & _
".date{" & _
vbTab & "font-weight:bold;" & _
vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
vbTab & "background-color: #CCC;" & _
vbTab & "}" & _
".date1 {" & _
vbTab & "font-weight:bold;" & _
vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
vbTab & "background-color: #62DFFF;" & _
vbTab & "}" & _
".date2 {" & _
vbTab & "font-weight:bold;" & _
vbTab & "font-family: ""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
vbTab & "background-color: #FCF;" & _
vbTab & "}" & _
".line{" & _
vbTab & "text-decoration:underline;" & _
vbTab & "}" & _
"h1 { font-size:xx-large; font-style:italic; layout-flow:horizontal; color:#0000FF;}" & _
"BODY {" & _
vbTab & "font-size:small;" & _
vbTab & "font-family:ＭＳ 明朝;" & _
vbTab & "font:ＭＳ 明朝;" & _
vbTab & "background-color:#FFFFFF;" & _
vbTab & "line-height:1.6em;" & _
vbTab & "margin-left:1cm;" & _
vbTab & "margin-right:1cm;" & _
"}" & _
"TD {" & vbTab & "TEXT-INDENT: 2em;" & "}" & _
"DIV {" & vbTab & "margin-top:0.5em;" & "}" & _
".arttitle {" & _
vbTab & "MARGIN-LEFT: 0em;" & _
vbTab & "background-color:#FFFFCA;" & _
vbTab & "border-style:double;" & _
vbTab & "border-width:thin;" & _
vbTab & "border-color:#0000FB;" & _
vbTab & "font-size:medium;" & _
vbTab & "font-family:""ＭＳ ゴシック"", ""MS Gothic"", ""Osaka－等幅"", Osaka-mono, monospace;" & _
vbTab & "color:#0000F4;" & _
vbTab & "margin-top:1cm;" & _
vbTab & "margin-bottom:0.3cm;" & _
vbTab & "line-height:150%;" & _
vbTab & "font-weight: bold;" & _
"}" & _
".item { MARGIN-LEFT: 1em; TEXT-INDENT: -1em;}" & _
".number { MARGIN-LEFT: 2em; TEXT-INDENT: -1em}" & _
".para1 { MARGIN-LEFT: 3em; TEXT-INDENT: -1em;}" & _
".para2 {" & _
vbTab & "MARGIN-LEFT: 4em; TEXT-INDENT: -1em}" & _
".para3 {" & _
vbTab & "MARGIN-LEFT: 5em; TEXT-INDENT: -1em}" & _
".para4 {" & _
vbTab & "MARGIN-LEFT: 6em; TEXT-INDENT: -1em}" & _
".para5 {" & _
vbTab & "MARGIN-LEFT: 7em; TEXT-INDENT: -3em}" & _
".para6 {" & _
vbTab & "MARGIN-LEFT: 8em; TEXT-INDENT: -1em}" & _
".para7 {" & _
vbTab & "MARGIN-LEFT: 9em; TEXT-INDENT: -1em}" & _
".para8 {" & _
vbTab & "MARGIN-LEFT: 10em; TEXT-INDENT: -1em}" & _
".para9 {" & _
vbTab & "MARGIN-LEFT: 11em; TEXT-INDENT: -1em}" & _
".para10 {" & _
vbTab & "MARGIN-LEFT: 12em; TEXT-INDENT: -1em}" & _
"</style></head><body>"

        ' Printing also replaces the clipboard contents with this document.
        Clipboard.SetText(HeaderL & t0 & pTxtRange.htmlText & "</body></html>")

        ' Plain concatenation, so DataFolderPath must end with a path separator. Each print
        ' overwrites the same print.html file.
        Dim savePath As String = DataFolderPath & "print.html"
        ' The file content is read back from the clipboard rather than built again.
        My.Computer.FileSystem.WriteAllText(savePath, Clipboard.GetText(), False)
        ' 静答印刷ブラウザにナビゲートする。
        WebBrowser6.Navigate(DataFolderPath & "print.html")


        ' ナビゲートプロセスが完了するのを待つ。
        Do Until WebBrowser6.ReadyState = WebBrowserReadyState.Complete
            ' DoEvents pumps the message loop so the navigation can progress. Other UI events,
            ' including another print click, can run during this wait.
            Application.DoEvents()
        Loop


        ' The preview opens only after the document has finished loading, so it shows the full
        ' page.
        WebBrowser6.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Changing the href of the page's first link element makes the browser restyle the document in
    ''' place without a reload. Returns quietly if the page has no link element.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Dim pDoc2 As mshtml.IHTMLDocument2
        pDoc2 = TWebBrowser.Document.DomDocument
        Dim b As mshtml.IHTMLElement2
        b = pDoc2.getElementsBytagname("link")(0)
        If b Is Nothing Then
            Return
        End If
        b.SetAttribute("href", "css/style-x.css")
    End Sub

    ''' <summary>
    ''' Same swap as Button4, using css/style-x1.css.
    ''' </summary>
    Private Sub 括弧内カッコの非表示ToolStripMenuItem_Click() Handles 括弧内カッコの非表示ToolStripMenuItem.Click
        Dim pDoc2 As mshtml.IHTMLDocument2
        pDoc2 = TWebBrowser.Document.DomDocument
        Dim b As mshtml.IHTMLElement2
        b = pDoc2.getElementsBytagname("link")(0)
        If b Is Nothing Then
            Return
        End If
        b.SetAttribute("href", "css/style-x1.css")
    End Sub

    ''' <summary>
    ''' Same swap as Button4, using css/style-x2.css.
    ''' </summary>
    Private Sub 括弧内非表示ToolStripMenuItem_Click() Handles 括弧内非表示ToolStripMenuItem.Click
        Dim pDoc2 As mshtml.IHTMLDocument2
        pDoc2 = TWebBrowser.Document.DomDocument
        Dim b As mshtml.IHTMLElement2
        b = pDoc2.getElementsBytagname("link")(0)
        If b Is Nothing Then
            Return
        End If
        b.SetAttribute("href", "css/style-x2.css")
    End Sub

    ''' <summary>
    ''' Restores css/style1.css, the sheet that the copied and printed documents link to.
    ''' </summary>
    Private Sub 全て表示ToolStripMenuItem_Click() Handles 全て表示ToolStripMenuItem.Click
        Dim pDoc2 As mshtml.IHTMLDocument2
        pDoc2 = TWebBrowser.Document.DomDocument
        Dim b As mshtml.IHTMLElement2
        b = pDoc2.getElementsBytagname("link")(0)
        If b Is Nothing Then
            Return
        End If
        b.SetAttribute("href", "css/style1.css")
    End Sub
#End Region

End Class
