Imports System.IO
Imports System.Text
Imports meldarix

''' <summary>Tiny coloured laws and notices written into the test's data folder, in the shapes that
''' HColor and the notice import leave there (Shift_JIS), and the answers for the choosers.</summary>
Public Module Samples
    ''' <summary>
    ''' Every sample is written in this encoding so that the Japanese names and text come back
    ''' unchanged when read as Shift_JIS.
    ''' </summary>
    Private ReadOnly SJis As Encoding = Encoding.GetEncoding("Shift_JIS")

    ''' <summary>An article's anchor as HColor names it and ChotoMi builds it.</summary>
    Public Function Key(article As Integer, Optional paragraph As Integer = 0) As String
        ' The anchor has 79 digits: "1", 45 zeros, the article in 4 digits, 6 zeros, the paragraph
        ' in 5 digits and 18 zeros, so Key(2, 1) ends in "0002" & "000000" & "00001" & 18 zeros,
        ' and Key(2) has "00000" for the paragraph.
        Return "1" & New String("0"c, 45) & article.ToString("0000") & "000000" & paragraph.ToString("00000") & New String("0"c, 18)
    End Function

    Public Sub WriteLaw(name As String, Optional withXml As Boolean = True)
        Dim dir = Path.Combine(Data, "houritsu")
        ' Each article gets an anchor from Key; the second article carries 書面 and the bracketed 電子
        ' phrase that the search, bookmark and conversion tests look for.
        File.WriteAllText(Path.Combine(dir, name & ".htm"),
            "<html><head><LINK rel=""stylesheet"" href=""css/style1.css"" type=""text/css"" id=""mystyle"" /><title>" & name & "</title></head><body>" & vbCrLf &
            "<DIV class=arttitle><A name=" & Key(1) & ">（趣旨）</A></DIV>" & vbCrLf &
            "<DIV class=item title=""第1条第1項""><span class=""b""><A name=" & Key(1, 1) & ">第一条</A></span>　この法律は、届出について定める。</DIV>" & vbCrLf &
            "<DIV class=item title=""第2条第1項""><span class=""b""><A name=" & Key(2, 1) & ">第二条</A></span>　届出は、書面<span class=""t1"">（電子を含む。）</span>でする。</DIV>" & vbCrLf &
            "</body></html>", SJis)
        ' Without the .xml a law is still listed by the law chooser but not by the keyword search
        ' chooser, as LawKeywordSearch checks.
        If withXml Then WriteXml(Path.Combine(dir, name & ".xml"), name)
    End Sub

    ''' <summary>A notice as 一括登録 / 個別登録 import it: tsutatsu\name\name.xml.</summary>
    Public Sub WriteNotice(name As String)
        ' Each notice gets its own folder under tsutatsu named after it, holding a file of the
        ' same name.
        Dim dir = Path.Combine(Data, "tsutatsu", name)
        Directory.CreateDirectory(dir)
        WriteXml(Path.Combine(dir, name & ".xml"), name)
    End Sub

    Private Sub WriteXml(file As String, title As String)
        ' Laws and notices share this XML shape; the pp1 text is what the keyword searches match
        ' against.
        IO.File.WriteAllText(file, "<?xml version=""1.0"" encoding=""Shift_JIS"" ?>" & vbCrLf &
            "<?xml-stylesheet type=""text/xsl"" href=""kensaku.xsl"" ?>" & vbCrLf &
            "<Joubun title=""" & title & """>" & vbCrLf &
            "<Jou><Honbun><pp1>第一条　届出について定める。</pp1>" & vbCrLf & "</Honbun></Jou>" & vbCrLf &
            "<Jou><Honbun><pp1>第二条　届出は、書面でする。</pp1>" & vbCrLf & "</Honbun></Jou></Joubun>", SJis)
    End Sub

    ''' <summary>Starts the main window with these coloured laws and opens the first in tab 1, as a user
    ''' does, with 法令の選択 and 法令の表示.</summary>
    Public Function WithLaw(ParamArray names() As String) As Form1
        Dim main = StartMain()
        For Each n In names
            WriteLaw(n)
        Next
        ' Only the first name is opened; the others are just written, so choosers and citations
        ' can find them.
        OpenLaw(main, names(0))
        Return main
    End Function

    Public Sub OpenLaw(main As Form1, name As String)
        ' The pick is queued before the click because the chooser is modal and Button5's click
        ' returns only once it closes; Button1 then displays the chosen law.
        Answer(Pick(name))
        main.Button5.PerformClick()
        main.Button1.PerformClick()
        ' Display runs in the background, so this waits until the tree is built, the worker is
        ' idle, the page is complete and the URL is the law's page.
        Assert.True(WaitFor(Function() main.TreeView1.Nodes.Count > 0 AndAlso Not main.BackgroundWorker3.IsBusy AndAlso main.WebBrowser1.ReadyState = WebBrowserReadyState.Complete AndAlso main.WebBrowser1.Url.ToString().Contains(name & ".htm"), 15000))
    End Sub

    Public Function ListItems(f As Form) As String()
        ' Sorting ordinally makes the assertions independent of the list's own order; Single fails
        ' unless the form has exactly one ListBox.
        Return AllControls(f).OfType(Of ListBox)().Single().Items.Cast(Of String)().OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>Chooses an item of a chooser's list and presses OK.</summary>
    Public Function Pick(item As String) As Action(Of Form)
        Return Sub(f)
                   AllControls(f).OfType(Of ListBox)().Single().SelectedItem = item
                   Press(DialogResult.OK)(f)
               End Sub
    End Function
End Module

''' <summary>The law chooser (Form4) and notice chooser (Form5) and the jobs they start.</summary>
Public Class ChooserTests

    <Fact>
    Public Sub OpenAColouredLaw()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("試験法")
               ' This law has no .xml, so only the law chooser lists it.
               WriteLaw("別表法", withXml:=False)
               Dim listed As String() = Nothing, filtered As String() = Nothing
               Answer(Sub(f)
                          listed = ListItems(f)
                          ' Typing 別 into the filter leaves only 別表法; the first read shows both,
                          ' sorted.
                          AllControls(f).OfType(Of TextBox)().Single().Text = "別"
                          filtered = ListItems(f)
                          Press(DialogResult.Cancel)(f)
                      End Sub)
               main.Button5.PerformClick()
               Assert.Equal({"別表法", "試験法"}, listed)
               Assert.Equal({"別表法"}, filtered)
               ' Cancelling the chooser adds nothing to ComboBox1.
               Assert.Equal(0, main.ComboBox1.Items.Count)
               ' One pick for Button5 and one for the menu item: the same law chosen twice appears
               ' once in ComboBox1.
               Answer(Pick("試験法"), Pick("試験法"))
               main.Button5.PerformClick()
               main.カラー法令選択ToolStripMenuItem.PerformClick()
               Assert.Equal({"試験法"}, main.ComboBox1.Items.Cast(Of String)())
               Assert.Equal("試験法", SelLaw)
               Assert.Equal("試験法", SelHtmName)
               ' A second click comes before the first has built the tree.
               main.Button1.PerformClick()
               main.Button1.PerformClick()
               Assert.True(WaitFor(Function() main.TreeView1.Nodes.Count > 0 AndAlso main.WebBrowser1.ReadyState = WebBrowserReadyState.Complete))
               Assert.Equal("試験法", main.TabPage1.Text)
               ' The URL holds the Japanese name percent-encoded, so it is unescaped before
               ' comparing.
               Assert.Contains("/houritsu/試験法.htm", Uri.UnescapeDataString(main.WebBrowser1.Url.ToString()))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub LawKeywordSearch()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("試験法")
               WriteLaw("別表法", withXml:=False)
               Dim listed As String() = Nothing
               Answer(Sub(f)
                          listed = ListItems(f)
                          Pick("試験法")(f)
                      End Sub)
               main.Button6.PerformClick()
               ' Only 試験法 is offered, since 別表法 has no .xml.
               Assert.Equal({"試験法"}, listed)
               Assert.Equal("試験法", SelLawX)
               ' With no keyword typed, the search opens no result window.
               main.Button2.PerformClick()
               Assert.False(Forms().Form2.Visible)
               main.TextBox1.Text = "届出"
               ' A leading "-" makes the word an exclusion: the status line reads it as not
               ' containing, and kensaku.xsl gets a not(contains(...)) test.
               main.TextBox2.Text = "-電子"
               main.Button2.PerformClick()
               Dim result = Forms().Form2
               Assert.True(result.Visible)
               Assert.Equal("試験法 のキーワード検索", result.Text)
               Assert.Equal("キーワードは、届出で、電子を含まない、です。", result.ToolStripStatusLabel1.Text)
               ' The keyword is written into XMLTmp.xml as a kw1 element, the file the result
               ' window then shows.
               Assert.Contains("<kw1>届出</kw1>", File.ReadAllText(Path.Combine(Data, "houritsu", "XMLTmp.xml"), Encoding.GetEncoding("Shift_JIS")))
               Assert.Contains("not(contains(.,'電子'))", File.ReadAllText(Path.Combine(Data, "houritsu", "kensaku.xsl"), Encoding.GetEncoding("Shift_JIS")))
               Assert.True(WaitFor(Function() result.WebBrowser1.Url IsNot Nothing))
               Assert.EndsWith("XMLTmp.xml", result.WebBrowser1.Url.ToString())
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub NoticeKeywordSearch()
        UI(Sub()
               Dim main = StartMain()
               WriteLaw("試験法")
               WriteNotice("届出通達")
               Answer(Pick("試験法"))
               main.Button6.PerformClick()
               main.TextBox1.Text = "届出"
               main.Button2.PerformClick()
               Dim listed As String() = Nothing
               ' The first answer cancels the notice chooser, which leaves the prompt in TextBox6;
               ' the second, for the next click, picks the notice.
               Answer(Press(DialogResult.Cancel), Sub(f)
                                                      listed = ListItems(f)
                                                      Pick("届出通達")(f)
                                                  End Sub)
               main.Button8.PerformClick()
               Assert.Equal("通達を選択してください", main.TextBox6.Text)
               main.Button8.PerformClick()
               Assert.Equal({"届出通達"}, listed)
               Assert.Equal("届出通達", main.TextBox6.Text)
               Answer(Press(DialogResult.OK))
               ' 試験 is part of the law's name 試験法, so it is refused with a message instead of
               ' searched.
               main.TextBox7.Text = "試験"
               main.Button9.PerformClick()
               Assert.Contains("は法令名に含まれるため、キーワードとして使えません。", Messages.Last())
               main.TextBox7.Text = "書面"
               main.Button9.PerformClick()
               Dim result = Forms().Form8
               Assert.True(result.Visible)
               Assert.Equal("届出通達 のキーワード検索", result.Text)
               ' The notice search reports its keywords with this fixed spacing.
               Assert.Equal("検索キーワードは、 書面    です。", result.ToolStripStatusLabel1.Text)
               Assert.True(WaitFor(Function() result.WebBrowser1.Url IsNot Nothing))
               Assert.EndsWith("TXMLTmp.xml", result.WebBrowser1.Url.ToString())
               Assert.Empty(Unexpected)
           End Sub)
    End Sub
End Class
