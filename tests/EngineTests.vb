Imports System.IO
Imports System.Text
Imports meldarix

''' <summary>The jobs that read or edit the shown page through the browser engine stand-in: start-up
''' page, in-page search, edit commands and saving, source copy, context menu, print, bracket styles
''' and zoom.</summary>
Public Class EngineTests

    ''' <summary>Opens 甲法 and selects the first hit of the word with the in-page search.</summary>
    Private Shared Function WithSelection(word As String) As Form1
        Dim main = WithLaw("甲法")
        main.ToolStripTextBox11.Text = word
        main.ToolStripButton30.PerformClick()
        Return main
    End Function

    Private Shared Function Body(main As Form1) As String
        ' The assertions below match upper-case tag names such as STRONG and FONT, as InnerHtml
        ' returns them here.
        Return main.WebBrowser1.Document.Body.InnerHtml
    End Function

    <Fact>
    Public Sub StartUpPageIsShown()
        UI(Sub()
               Dim main = StartMain()
               Assert.Equal("条文調理師", main.WebBrowser1.DocumentTitle)
               ' At start-up the page is top.htm from the houritsu folder, and its title is 条文調理師.
               Assert.EndsWith("houritsu/top.htm", main.WebBrowser1.Url.ToString())
           End Sub)
    End Sub

    <Fact>
    Public Sub InPageSearchGoesForwardAndBackwardAndSaysWhenThereIsNone()
        UI(Sub()
               Dim main = WithSelection("届出")
               ' A second search press moves to the next hit. ToolStripButton24 then makes the
               ' selection STRONG, so the bold text shows which occurrence is selected: the one
               ' followed by は、書面.
               main.ToolStripButton30.PerformClick()
               main.ToolStripButton24.PerformClick()
               Assert.Contains("<STRONG>届出</STRONG>は、書面", Body(main))
               ' Holding Shift makes the same button search backward, which lands on the earlier
               ' occurrence followed by について.
               WithShift(AddressOf main.ToolStripButton30.PerformClick)
               main.ToolStripButton24.PerformClick()
               Assert.Contains("<STRONG>届出</STRONG>について", Body(main))
               ' The answer is registered before the failing search, because the not-found message
               ' appears during the click.
               Answer(Press(DialogResult.OK))
               main.ToolStripTextBox11.Text = "罰則"
               main.ToolStripButton30.PerformClick()
               Assert.Equal("「罰則」は見つかりませんでした。", Messages.Last())
           End Sub)
    End Sub

    <Fact>
    Public Sub EditCommandsChangeTheSavedLaw()
        UI(Sub()
               Dim main = WithSelection("書面")
               ' saved opens the save prompt through Button5 and saves with Save.Button1. It then
               ' cancels the law chooser that follows and reads 甲法.htm from disk, so each check
               ' sees the written file.
               Dim saved = Function()
                               ' The save prompt comes when the user goes to choose another law.
                               Answer(Sub(f) DirectCast(f, Save).Button1.PerformClick(), Press(DialogResult.Cancel))
                               main.Button5.PerformClick()
                               Return File.ReadAllText(Path.Combine(Data, "houritsu", "甲法.htm"), Encoding.GetEncoding("Shift_JIS"))
                           End Function
               main.ToolStripButton24.PerformClick()
               ' Red and then yellow are applied to the selection inside the STRONG. The saved
               ' markup nests the red FONT outside the yellow one.
               main.赤ToolStripMenuItem.PerformClick()
               main.黄色ToolStripMenuItem.PerformClick()
               Assert.Contains("<STRONG><FONT color=red><FONT style=""BACKGROUND-COLOR: Yellow"">書面</FONT></FONT></STRONG>", saved())
               ' After ToolStripButton27, the saved text shows 書面 without the STRONG and FONT
               ' wrappers that were added above.
               main.ToolStripButton27.PerformClick()
               Assert.Contains("届出は、書面<span class=""t1"">", saved())
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub SourceCopyItemsAndTheContextMenuCopyTheSelection()
        UI(Sub()
               Dim main = WithSelection("書面（電子")
               main.選択部分のソース取得書式無ToolStripMenuItem.PerformClick()
               ' The selection crosses into a span, so the unformatted source copy keeps that
               ' span's opening tag.
               Assert.Equal("書面<span class=""t1"">（電子", Clipboard.GetText())
               main.選択部分のソースの取得ToolStripMenuItem.PerformClick()
               ' This item wraps the same fragment in a whole html document, with a LINK in the
               ' head.
               Assert.Matches("^<html><head><LINK .*<body>書面<span class=""t1"">（電子</body></html>$", Clipboard.GetText())
               ' Showing and closing the context menu over the browser is enough to put the
               ' selection's plain text on the clipboard.
               main.ContextMenuStrip1.Show(main.WebBrowser1, 0, 0)
               main.ContextMenuStrip1.Close()
               Assert.Equal("書面（電子", Clipboard.GetText())
           End Sub)
    End Sub

    <Fact>
    Public Sub SourceCopyWithNothingSelectedLeavesTheClipboard()
        UI(Sub()
               Dim main = WithLaw("甲法")
               ' A known value is set first, so that it shows whether the copy touched the
               ' clipboard.
               Clipboard.SetText("前")
               main.選択部分のソース取得書式無ToolStripMenuItem.PerformClick()
               Assert.Equal("前", Clipboard.GetText())
           End Sub)
    End Sub

    ''' <summary>Not saving at the save prompt also leaves edit mode, so the next 編集モード turns it on.</summary>
    <Fact>
    Public Sub DiscardingEditsLeavesEditMode()
        UI(Sub()
               Dim main = WithLaw("甲法")
               ' ToolStripButton31 turns edit mode on; while it is on, the button reads 編集終了.
               main.ToolStripButton31.PerformClick()
               ' Save.Button2 declines saving, and Cancel dismisses the chooser that Button5 opens
               ' next.
               Answer(Sub(f) DirectCast(f, Save).Button2.PerformClick(), Press(DialogResult.Cancel))
               main.Button5.PerformClick()
               Assert.Equal("編集モード", main.ToolStripButton31.Text)
               main.ToolStripButton31.PerformClick()
               Assert.Equal("編集終了", main.ToolStripButton31.Text)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub PrintSelectionWritesPrintHtmlAndOpensThePreview()
        UI(Sub()
               Dim main = WithSelection("書面")
               Dim preview As Form = Nothing
               Answer(Sub(f)
                          preview = f
                          f.Close()
                      End Sub)
               main.選択範囲の印刷ToolStripMenuItem.PerformClick()
               ' print.html holds the law's name as an h2, followed directly by the selected text.
               Assert.Contains("<h2>甲法</h2>書面</body>", File.ReadAllText(Path.Combine(Data, "print.html")))
               Assert.IsType(Of PrintPreviewDialog)(preview)
           End Sub)
    End Sub

    <Fact>
    Public Sub BracketStylesSwapThePagesStyleSheet()
        UI(Sub()
               ' WithSelection("") opens 甲法 after a search with an empty box; these checks need no
               ' real selection.
               Dim main = WithSelection("")
               For Each t In {(main.括弧内カッコの非表示ToolStripMenuItem, "css/style-x1.css"), (main.括弧内非表示ToolStripMenuItem, "css/style-x2.css"), (main.全て表示ToolStripMenuItem, "css/style1.css")}
                   t.Item1.PerformClick()
                   ' The regex takes the first css/ href in the document text, and each item must
                   ' leave its own sheet linked there.
                   Assert.Equal(t.Item2, RegularExpressions.Regex.Match(main.WebBrowser1.DocumentText, "href=""(css/[^""]+)""").Groups(1).Value)
               Next
           End Sub)
    End Sub

    <Fact>
    Public Sub ZoomStepsDownAndUpWithinItsLevels()
        UI(Sub()
               Dim main = WithSelection("")
               Dim level = Function(button As ToolStripButton, times As Integer)
                               Dim result As Object = Nothing
                               For i = 1 To times
                                   button.PerformClick()
                               Next
                               ' ExecWB reads the current zoom level into result, and level
                               ' returns it as an Integer after the presses.
                               main.WebBrowser1.ActiveXInstance.ExecWB(19, 2, DBNull.Value, result)
                               Return CInt(result)
                           End Function
               ' Working from the results: one press down gives 1, and two more give 0, so the
               ' second of them is held at 0. Five presses up from 0 stop at 4, so the levels run
               ' from 0 to 4.
               Assert.Equal(1, level(main.ToolStripButton14, 1))
               Assert.Equal(0, level(main.ToolStripButton14, 2))
               Assert.Equal(4, level(main.ToolStripButton15, 5))
           End Sub)
    End Sub
End Class
