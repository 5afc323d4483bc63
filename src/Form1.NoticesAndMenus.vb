' Runs the main form's keyword searches over law and notice XML files, reformats clipboard text by
' its parentheses, resizes the layout and handles the tray and context menus. A search first
' checks up to three keywords from TextBox7–9 and packs them into KW1–KW3. A failed check sets KWF
' to 1, which tells the caller to stop. Otherwise the source XML is copied line by line to a
' temporary file, with each keyword wrapped in kw1/kw2/kw3 elements from the fourth line on, and a
' browser form is pointed at that copy. For notices, TXslSet rewrites the stylesheet before the
' copy is made, and WOK turns clipboard text into a bracket-aware view in Form3.
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rejects any keyword found inside Hourei, compared case-insensitively, and names every
    ''' offending keyword in one message. Valid keywords are shifted left so that the non-empty ones
    ''' fill KW1 first. For example, boxes "", "A", "B" become "A", "B", "". Callers must test KWF
    ''' right after this call, since 1 means abort.
    ''' </summary>
    Public Sub KWCheck2()

        Dim txt1 As String = Trim(TextBox7.Text)
        Dim txt2 As String = Trim(TextBox8.Text)
        Dim txt3 As String = Trim(TextBox9.Text)
        Dim MSS As String = ""
        Dim MSF As Integer = 0

        ' Cleared first so a failure left over from an earlier call cannot block this one.
        KWF = 0

        If txt1 = "" Then

        Else

            ' InStr returns a 1-based position, or 0 when absent, and CompareMethod.Text makes the
            ' test ignore case.
            If InStr(Hourei, txt1, CompareMethod.Text) > 0 Then
                MSS = "キーワード１の" & txt1 & "、　"
                MSF = 1

            End If

        End If

        If txt2 = "" Then

        Else
            If InStr(Hourei, txt2, CompareMethod.Text) = 0 Then

            ElseIf InStr(Hourei, txt2, CompareMethod.Text) > 0 Then
                MSS = MSS & "キーワード２の" & txt2 & "、　"
                ' MSF keeps the lowest-numbered offending box, so focus goes to the first bad
                ' keyword and not the last.
                If MSF = 0 Then
                    MSF = 2
                Else
                End If
            End If
        End If

        If txt3 = "" Then

        Else
            If InStr(Hourei, txt3, CompareMethod.Text) = 0 Then

            ElseIf InStr(Hourei, txt3, CompareMethod.Text) > 0 Then
                MSS = MSS & "キーワード３の" & txt3 & "、　"
                If MSF = 0 Then
                    MSF = 3
                Else
                End If
            End If
        End If

        If MSS = "" Then
        Else

            MsgBox(MSS & vbCrLf & "は法令名に含まれるため、キーワードとして使えません。", vbCritical + vbOKOnly, "キーワードエラーです。")

            ' If keywords 2 and 3 both occur in the name, MSF is 2 and TextBox8 receives focus.
            If MSF = 1 Then
                TextBox7.Focus()
            ElseIf MSF = 2 Then
                TextBox8.Focus()
            ElseIf MSF = 3 Then
                TextBox9.Focus()
            End If

            KWF = 1

            Exit Sub

        End If

        ' With no keyword at all the search cannot run, so TextBox7 is highlighted and KWF is set
        ' to 1.
        If txt1 = "" And txt2 = "" And txt3 = "" Then
            TextBox7.BackColor = Color.Yellow
            TextBox7.Focus()
            KWF = 1
            Exit Sub

        ElseIf txt1 = "" And txt2 = "" Then
            txt1 = txt3
            txt3 = ""
            TextBox7.Text = TextBox9.Text
            TextBox9.Text = ""

        ElseIf txt1 = "" And txt3 = "" Then
            txt1 = txt2
            txt2 = ""
            TextBox7.Text = TextBox8.Text
            TextBox8.Text = ""

        ElseIf txt1 = "" Then
            txt1 = txt2
            txt2 = txt3
            txt3 = ""
            TextBox7.Text = TextBox8.Text
            TextBox8.Text = TextBox9.Text
            TextBox9.Text = ""

        ElseIf txt2 = "" Then
            txt2 = txt3
            txt3 = ""
            TextBox8.Text = TextBox9.Text
            TextBox9.Text = ""
        End If

        ' After the shifting, an empty KW2 implies an empty KW3. The nested Nothing tests in the
        ' replacement loops depend on this.
        KW1 = txt1
        KW2 = txt2
        KW3 = txt3

    End Sub

    ''' <summary>
    ''' Searches the law named in SelLawX. The file DataPath &amp; name &amp; ".xml" is copied to
    ''' XMLTmp.xml with the keywords tagged, and the copy opens in Form2 or Form9 as XMLNewWindow
    ''' selects.
    ''' </summary>
    Public Sub XmlShow()

        Dim XmlOldPath As String
        Dim StRead As StreamReader
        Dim StWrite As StreamWriter
        Dim XmlNewPath As String = ""

        Dim InW As String
        Dim DstInW As String
        Dim DstInW2 As String
        Dim DstInW3 As String
        Dim ReadNum As Integer = 0

        ' Hourei is assigned before the keyword check, so it already holds the selected law when
        ' that check runs.
        Hourei = SelLawX

        If SelLawX = "" Then
            MsgBox("法令を選択してください。")
        Else
            KWCheck()

            If KWF = 1 Then
                Exit Sub
            End If

            XmlOldPath = DataPath & Hourei & ".xml"
            XmlNewPath = DataPath & "XMLTmp.xml"

            Try
                ' Both streams use Shift-JIS so the copy keeps the source encoding. The writer
                ' overwrites any previous XMLTmp.xml.
                StRead = New StreamReader(XmlOldPath, System.Text.Encoding.GetEncoding("Shift-JIS"))
                StWrite = New StreamWriter(XmlNewPath, False, System.Text.Encoding.GetEncoding("Shift-JIS"))

                ' Runs only after both files opened. If opening fails, the Catch shows the error
                ' and returns before this call.
                XslSet()

                Do While StRead.EndOfStream = False
                    DstInW = ""
                    DstInW2 = ""
                    DstInW3 = ""
                    ReadNum = ReadNum + 1
                    InW = StRead.ReadLine

                    ' The first three lines are copied verbatim, so keyword tags are never
                    ' inserted into them.
                    If ReadNum > 3 Then
                        ' A String compared to Nothing with = is True for "", so empty keywords
                        ' count as absent here.
                        If KW3 = Nothing Then
                            If KW2 = Nothing Then
                                DstInW = InW.Replace(KW1, "<kw1>" & KW1 & "</kw1>")
                            Else
                                ' Replacement goes from the highest-numbered keyword to KW1 and is
                                ' case-sensitive, unlike the InStr check. For example, with KW1
                                ' "A" and KW2 "AB", the text "AB" becomes
                                ' <kw2><kw1>A</kw1>B</kw2>.
                                DstInW2 = InW.Replace(KW2, "<kw2>" & KW2 & "</kw2>")
                                DstInW = DstInW2.Replace(KW1, "<kw1>" & KW1 & "</kw1>")

                            End If

                        Else
                            DstInW3 = InW.Replace(KW3, "<kw3>" & KW3 & "</kw3>")
                            DstInW2 = DstInW3.Replace(KW2, "<kw2>" & KW2 & "</kw2>")
                            DstInW = DstInW2.Replace(KW1, "<kw1>" & KW1 & "</kw1>")

                        End If

                        StWrite.WriteLine(DstInW)

                    Else
                        StWrite.WriteLine(InW)

                    End If

                Loop
                StWrite.Close()
                StRead.Close()
            Catch ex As Exception
                MsgBox(ex.Message, , "条文調理師")
                Exit Sub

            End Try

            ' XMLNewWindow is set by the search-result menu item: 1 when Shift is held, which
            ' opens Form9 instead of Form2.
            If XMLNewWindow = 0 Then
                Form2.Show()
                Form2.WebBrowser1.Navigate(XmlNewPath)
                Form2.Focus()
                Form2.Text = Hourei & " のキーワード検索"
                Form2.Activate()

            ElseIf XMLNewWindow = 1 Then
                Form9.Show()
                Form9.WebBrowser1.Navigate(XmlNewPath)
                Form9.Focus()
                Form9.Text = Hourei & " のキーワード検索"
                Form9.Activate()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Sizes both drop-downs from ComboBox1's items at 11 pixels per character, with a floor of
    ''' 188. For example, a 20-character item gives 220.
    ''' </summary>
    Public Sub ComboboxSize()

        Dim t As Integer = ComboBox1.Items.Count
        Dim ct As Integer = 188
        Dim n As Integer

        For n = 1 To t
            If ct < Len(ComboBox1.Items(n - 1)) * 11 Then
                ct = Len(ComboBox1.Items(n - 1)) * 11
            End If
        Next n
        If ct < 188 Then
            ct = 188
        End If
        ComboBox1.DropDownWidth = ct
        ComboBox2.DropDownWidth = ct

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        WOK()

    End Sub

    ''' <summary>
    ''' Rewrites clipboard text by parenthesis depth and shows it in Form3. RadioButton1 drops
    ''' brackets and their contents. RadioButton2 keeps full-width brackets and turns each enclosed
    ''' character into ＿. Otherwise brackets are kept and their contents dropped. With RadioButton2,
    ''' "第1条（定義）。" becomes a leading CR, then "第1条（＿＿）。", then CRLF.
    ''' </summary>
    Public Sub WOK()

        Dim bodys As String = ""
        Dim bodygo As String
        Dim Bodylen As Integer
        Dim kakko As Integer = 0
        Dim node As String
        Dim j As Integer
        Dim sn As Integer

        ' The output starts with a carriage return before any converted text.
        bodygo = vbCr
        bodys = Clipboard.GetText()
        Bodylen = Len(bodys)

        ' GetText returns "" when the clipboard holds no text.
        If bodys = "" Then
            MsgBox("クリップボードにテキストデータがありません。", vbOKOnly + vbCritical, "確認")
            Exit Sub
        ElseIf Bodylen > 2000 Then
            MsgBox("クリップボードの文字数を2,000以下にしてください。" & vbCrLf & _
                    "現在の文字数は、" & Bodylen & "です。", vbOKOnly + vbCritical)
            Exit Sub
        End If

        j = bodys.Length()

        For sn = 0 To j - 1

            node = bodys.Substring(sn, 1)

            ' Half- and full-width brackets both change the depth, and nested brackets are written
            ' as full-width.
            If node = "（" Or node = "(" Then

                kakko = kakko + 1
                If kakko > 0 Then
                    If RadioButton1.Checked = True Then
                    Else
                        bodygo = bodygo & "（"

                    End If
                Else
                    bodygo = bodygo & node
                End If
            ElseIf node = "）" Or node = ")" Then

                ' The depth is tested before the decrement, so the closing bracket of a depth-1
                ' group still counts as inside. An unmatched closing bracket at depth 0 is copied
                ' as-is and takes the depth to -1.
                If kakko > 0 Then
                    If RadioButton1.Checked = True Then
                    Else
                        bodygo = bodygo & "）"

                    End If
                Else
                    bodygo = bodygo & node

                End If
                kakko = kakko - 1
            ElseIf node = "。" Then
                If kakko > 0 Then
                    If RadioButton1.Checked = True Then
                    ElseIf RadioButton2.Checked = True Then
                        bodygo = bodygo & "＿"
                    Else
                        bodygo = bodygo
                    End If
                Else
                    bodygo = bodygo & "。" & vbCrLf
                End If
            ElseIf node = vbCr Then
                bodygo = bodygo & vbCrLf
                kakko = 0
            Else
                If kakko > 0 Then
                    If RadioButton1.Checked = True Then
                        bodygo = bodygo
                    ElseIf RadioButton2.Checked = True Then
                        bodygo = bodygo & "＿"
                    Else
                        bodygo = bodygo
                    End If
                Else
                    bodygo = bodygo & node
                End If
            End If
        Next

        Form3.Show()
        Form3.Focus()
        Form3.RichTextBox1.Text = bodygo

        bodys = ""
        node = ""
        bodygo = ""

    End Sub

    ''' <summary>
    ''' The browser is left 210 pixels of width for the 200-wide tree view and 30 of height. The
    ''' tree is given the form height minus 118.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim FWidth As Integer = Me.Size.Width
        Dim FHeight As Integer = Me.Size.Height

        WebBrowser1.Size = New Size((FWidth - 210), (FHeight - 30))
        TreeView1.Size = New Size(200, (FHeight - 118))
        If Me.WindowState = FormWindowState.Minimized Then
        Else

        End If

    End Sub

    Private Sub Form1_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' Stores the size at the start of a drag in the shared FormWSize/FormHSize fields.
        FormWSize = Me.Size.Width
        FormHSize = Me.Size.Height

        WebBrowser1.Size = New Size(FormWSize - 210, FormHSize - 30)

    End Sub

    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim FWidth As Integer = Me.Size.Width
        Dim FHeight As Integer = Me.Size.Height

        WebBrowser1.Size = New Size((FWidth - 210), (FHeight - 30))

    End Sub

    ''' <summary>
    ''' Opens the tray menu at the cursor's screen position.
    ''' </summary>
    Private Sub NotifyIcon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click

        Dim PosX As Integer = System.Windows.Forms.Cursor.Position.X
        Dim PosY As Integer = System.Windows.Forms.Cursor.Position.Y

        ContextMenuStrip2.Show(PosX, PosY)

    End Sub

    ''' <summary>
    ''' Resets data through DataInitialize, then sets HorX to True before showing Form4 modally.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        DataInitialize()
        HorX = True
        Form4.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sets HorX to False without calling DataInitialize.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        HorX = False
        Form4.ShowDialog()

    End Sub

    ''' <summary>
    ''' Forwards to Button5, so clicking the box acts like the button.
    ''' </summary>
    Private Sub TextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button5.PerformClick()
    End Sub

    Private Sub TextBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button6.PerformClick()
    End Sub

    ''' <summary>
    ''' Double-click and focus both select the whole text, so typing replaces it.
    ''' </summary>
    Private Sub TextBox1_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.DoubleClick
        TextBox1.SelectAll()

    End Sub

    Private Sub TextBox1_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        TextBox1.SelectAll()

    End Sub

    Private Sub TextBox2_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.DoubleClick
        TextBox2.SelectAll()

    End Sub

    Private Sub TextBox2_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        TextBox2.SelectAll()

    End Sub

    Private Sub TextBox3_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.DoubleClick
        TextBox3.SelectAll()

    End Sub

    Private Sub TextBox3_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        TextBox3.SelectAll()

    End Sub

    ''' <summary>
    ''' Rewrites the file at HoureiPath with SearchWord marked in sw1 spans between ★ signs. When
    ''' Seiki is 1, SearchWord is a case-insensitive regex. The greedy first group means only the
    ''' last match on each line is marked, and the match is wrapped in literal parentheses. For
    ''' example, searching "b" in "abab" gives "aba" followed by the span containing ★(b)★. Plain
    ''' mode marks every occurrence, case-sensitively, without parentheses.
    ''' </summary>
    Private Sub HtmSearch()

        Dim InW As String
        Dim DstInW As String

        Dim StRead As New StreamReader(HoureiPath, System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim StWrite As New StreamWriter(DataPath & "HTMTempC.htm", False, System.Text.Encoding.GetEncoding("Shift-JIS"))

        Do While StRead.EndOfStream = False
            InW = StRead.ReadLine

            If Seiki = 1 Then
                DstInW = Regex.Replace(InW, "(.*)(" & SearchWord & ")(.*$)", "$1<span class=""sw1"">★($2)★</span>$3", RegexOptions.IgnoreCase)

            Else
                DstInW = InW.Replace(SearchWord, "<span class=""sw1"">★" & SearchWord & "★</span>")

            End If

            StWrite.WriteLine(DstInW)

        Loop
        ' Both streams are closed before the copy, because the copy overwrites the file that was
        ' just read.
        StRead.Close()
        StWrite.Close()

        File.Copy(DataPath & "HTMTempC.htm", HoureiPath, True)

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Clears any warning colour once the user edits the box.
        TextBox1.BackColor = Color.White

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        ' Resets the notice box colours before the notice picker opens modally.
        TextBox6.BackColor = Color.AliceBlue
        TextBox6.ForeColor = Color.Black

        Form5.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rewrites tsutatsu.xsl on every call. The XPath keeps only Honbun elements that contain every
    ''' given keyword. The text boxes are read trimmed, as KWCheck2 reads them, and the method
    ''' relies on KWCheck2 having already shifted their contents.
    ''' </summary>
    Private Sub TXslSet()

        ' The pieces are written in a fixed order further down: header, root template, heading,
        ' filter, then the remaining templates.
        Dim xsl As String
        Dim XslSL1 As String
        Dim XslSL2 As String
        Dim XslSL3 As String
        Dim XslSL4 As String
        Dim XslSL5 As String
        Dim XslSL6 As String
        Dim XslSL7 As String
        Dim XslST As String
        Dim XslED As String
        Dim XslKWST As String
        Dim XslEnd As String
        Dim Esd As Encoding = Encoding.GetEncoding("Shift-JIS")

        Dim sw1 As StreamWriter

        KW1 = Trim(TextBox7.Text)
        KW2 = Trim(TextBox8.Text)
        KW3 = Trim(TextBox9.Text)

        xsl = ""

        ' With KW1 empty, only a message is shown. The stylesheet is still written, with an empty
        ' filter line.
        If KW1 = "" Then
            MsgBox("検索キーワードを入れてください。")
        Else
            If KW2 = "" Then
                ' Keywords are placed inside single-quoted XPath literals. For example, KW1 "A"
                ' and KW2 "B" give Honbun[contains(.,'A') and contains(.,'B')].
                xsl = "<xsl:apply-templates select=""Joubun/Jou/Honbun[contains(.,'" & KW1 & "')]"" />"
            Else
                If KW3 = "" Then
                    xsl = "<xsl:apply-templates select=""Joubun/Jou/Honbun[contains(.,'" & KW1 & "') and contains(.,'" & KW2 & "')]"" />"

                Else
                    xsl = "<xsl:apply-templates select=""Joubun/Jou/Honbun[contains(.,'" & KW1 & "') and contains(.,'" & KW2 & "')and contains(.,'" & KW3 & "')]"" />"
                End If

            End If
        End If

        '■XSLファイルのスタイル
        Dim XslPath As String = DataFolderPath & "tsutatsu\tsutatsu.xsl"

        XslST = "<?xml version=""1.0"" encoding=""Shift_JIS"" ?>"
        XslSL1 = "<xsl:stylesheet version=""1.0"" xmlns:xsl=""http://www.w3.org/1999/XSL/Transform"">"

        XslSL4 = "<xsl:output method=""html"" version=""4.01"" encoding=""Shift_JIS"" indent=""yes"" />"
        XslSL6 = "<xsl:template match=""/"">"
        XslSL2 = "<html><head><link rel=""stylesheet"" type=""text/css"" href=""../css/style-t.css"" />"
        XslSL3 = "<title><xsl:value-of select=""Joubun/@title"" /></title></head><body>"

        ' All three keywords are shown, separated by full-width spaces, so empty ones appear as
        ' blank gaps.
        XslKWST = "<h4><xsl:value-of select=""Joubun/@title"" />の検索結果</h4>キーワードは<br><p>" & KW1 & "　　" & KW2 & "　　" & KW3 & "</p>です。</br>"
        ' XslED first closes body, html and the root template, and only then opens the element
        ' templates. It must therefore be written after the filter line.
        XslED = "</body></html></xsl:template><xsl:template match=""ttl""><p><xsl:apply-templates /></p></xsl:template>" & _
          "<xsl:template match=""pp1""><div class=""para1""><b><xsl:apply-templates /></b></div></xsl:template>" & _
          "<xsl:template match=""pp2""><div class=""para2""><xsl:apply-templates /></div></xsl:template>" & _
          "<xsl:template match=""pp3""><div class=""para3""><xsl:apply-templates /></div></xsl:template>" & _
          "<xsl:template match=""pp4""><div class=""para4""><xsl:apply-templates /></div></xsl:template>" & _
          "<xsl:template match=""pp5""><div class=""para5""><xsl:apply-templates /></div></xsl:template>" & _
            "<xsl:template match=""pp6""><div class=""para6""><xsl:apply-templates /></div></xsl:template>" & _
            "<xsl:template match=""pp7""><div class=""para7""><xsl:apply-templates /></div></xsl:template>" & _
          "<xsl:template match=""表""><div class=""para2"">■<xsl:apply-templates /></div></xsl:template>" & _
        "<xsl:template match=""見出""><div class=""para3""><xsl:apply-templates /></div></xsl:template>" & _
        "<xsl:template match=""列""><div class=""para3""><xsl:apply-templates /></div></xsl:template>" & _
        "<xsl:template match=""行""><div class=""para4"">　<xsl:apply-templates /></div></xsl:template>" & _
          "<xsl:template match=""改行""><div class=""para2"">　<xsl:apply-templates /></div></xsl:template>" & _
          "<xsl:template match=""kw1""><span class=""kw1""><xsl:apply-templates /></span></xsl:template>" & _
          "<xsl:template match=""kw2""><span class=""kw2""><xsl:apply-templates /></span></xsl:template>" & _
          "<xsl:template match=""kw3""><span class=""kw3""><xsl:apply-templates /></span></xsl:template>" & _
            "<xsl:template match=""強調""><span class=""str""><xsl:apply-templates /></span></xsl:template>"
        ' 参照 becomes a link and 画像 an image with a border of 1, both taking their target from the
        ' url attribute.
        XslSL5 = "<xsl:template match=""参照""><xsl:element name=""a""><xsl:attribute name=""href""><xsl:value-of select=""@url"" /></xsl:attribute><xsl:value-of select=""."" /></xsl:element></xsl:template>"
        XslSL7 = "<xsl:template match=""画像""><xsl:element name=""img""><xsl:attribute name=""src""><xsl:value-of select=""@url"" /></xsl:attribute><xsl:attribute name=""border"">1</xsl:attribute></xsl:element></xsl:template>"
        XslEnd = "</xsl:stylesheet>"
        sw1 = New StreamWriter(XslPath, False, Esd)
        sw1.WriteLine(XslST)
        sw1.WriteLine(XslSL1)
        sw1.WriteLine(XslSL4)
        sw1.WriteLine(XslSL6)
        sw1.WriteLine(XslSL2)

        sw1.WriteLine(XslSL3)
        sw1.WriteLine(XslKWST)
        sw1.WriteLine(xsl)

        sw1.WriteLine(XslED)
        sw1.WriteLine(XslSL5)
        sw1.WriteLine(XslSL7)
        sw1.WriteLine(XslEnd)
        sw1.Close()

    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        TXMLShow()

    End Sub

    ''' <summary>
    ''' Checks that TextBox6 holds a real notice and not its placeholder prompt, then runs KWCheck2.
    ''' It tags the keywords into TXMLTmp.xml beside the notice's own XML and shows the result in
    ''' Form8.
    ''' </summary>
    Public Sub TXMLShow()

        Dim XmlOldPath As String
        Dim StRead As StreamReader
        Dim StWrite As StreamWriter
        Dim InW As String
        Dim DstInW As String
        Dim DstInW2 As String
        Dim DstInW3 As String
        Dim ReadNum As Integer = 0

        Dim WData7 As String

        DstInW2 = ""
        DstInW3 = ""

        DstInW = ""
        If TextBox6.Text = "" Or TextBox6.Text = "通達を選択してください" Then
            MsgBox("通達を選択してください。")
            Exit Sub
        Else

            WData7 = TextBox6.Text
        End If

        KWCheck2()

        If KWF = 1 Then
            Exit Sub
        End If

        XmlOldPath = DataFolderPath & "tsutatsu\" & WData7 & "\" & WData7 & ".xml"
        ' TXMLPath is a shared field, so it keeps the last output path after this method returns.
        TXMLPath = DataFolderPath & "tsutatsu\" & WData7 & "\TXMLTmp.xml"

        StRead = New StreamReader(XmlOldPath, System.Text.Encoding.GetEncoding("Shift-JIS"))
        StWrite = New StreamWriter(TXMLPath, False, System.Text.Encoding.GetEncoding("Shift-JIS"))

        ' The stylesheet is rewritten before the copy, with the keywords as KWCheck2 left them in
        ' the boxes.
        TXslSet()

        Do While StRead.EndOfStream = False
            ReadNum = ReadNum + 1

            InW = StRead.ReadLine


            ' The first three lines pass through unchanged.
            If ReadNum < 4 Then
                DstInW = InW

            Else
                If KW3 = Nothing Then
                    If KW2 = Nothing Then
                        DstInW = InW.Replace(KW1, "<kw1>" & KW1 & "</kw1>")

                    Else
                        DstInW2 = InW.Replace(KW2, "<kw2>" & KW2 & "</kw2>")
                        DstInW = DstInW2.Replace(KW1, "<kw1>" & KW1 & "</kw1>")

                    End If

                Else

                    DstInW3 = InW.Replace(KW3, "<kw3>" & KW3 & "</kw3>")
                    DstInW2 = DstInW3.Replace(KW2, "<kw2>" & KW2 & "</kw2>")
                    DstInW = DstInW2.Replace(KW1, "<kw1>" & KW1 & "</kw1>")

                End If
            End If

            ' Lines containing 参照 or 画像 lose every kw tag. These elements render through value-of
            ' and url attributes, and a tag inserted into an attribute value would make the XML
            ' invalid.
            If System.Text.RegularExpressions.Regex.IsMatch(DstInW, "参照", _
           RegexOptions.IgnoreCase) Or _
           System.Text.RegularExpressions.Regex.IsMatch(DstInW, "画像", _
           RegexOptions.IgnoreCase) Then
                DstInW = System.Text.RegularExpressions.Regex.Replace(DstInW, "<kw1>", "")
                DstInW = System.Text.RegularExpressions.Regex.Replace(DstInW, "<kw2>", "")
                DstInW = System.Text.RegularExpressions.Regex.Replace(DstInW, "<kw3>", "")
                DstInW = System.Text.RegularExpressions.Regex.Replace(DstInW, "</kw1>", "")
                DstInW = System.Text.RegularExpressions.Regex.Replace(DstInW, "</kw2>", "")
                DstInW = System.Text.RegularExpressions.Regex.Replace(DstInW, "</kw3>", "")

            End If

            StWrite.WriteLine(DstInW)

        Loop
        StWrite.Close()
        StRead.Close()
        Form8.Show()
        Form8.Text = WData7 & " のキーワード検索"
        ' The status bar lists the keywords that were used.
        Form8.ToolStripStatusLabel1.Text = "検索キーワードは、 " & KW1 & "  " & KW2 & "  " & KW3 & "です。"
        Form8.WebBrowser1.Navigate(TXMLPath)
        Form8.Focus()

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

        ' Copies the browser's current selection as the menu opens, so the WOK items below read
        ' fresh clipboard text.
        TWebBrowser.Document.ExecCommand("Copy", False, Nothing)

    End Sub

#Region "WOK"

    Private Sub 括弧位置を表示しないToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 括弧位置を表示しないToolStripMenuItem.Click

        ' Each bracket item selects its mode radio button, then reruns WOK.
        RadioButton1.Checked = True
        WOK()
    End Sub

    Private Sub 括弧内の文字をで示すToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 括弧内の文字をで示すToolStripMenuItem.Click

        RadioButton2.Checked = True
        WOK()

    End Sub

    Private Sub 括弧の位置表示だけするToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 括弧の位置表示だけするToolStripMenuItem.Click

        RadioButton3.Checked = True
        WOK()
    End Sub

    ''' <summary>
    ''' Shows the clipboard text without conversion.
    ''' </summary>
    Private Sub そのまま表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles そのまま表示ToolStripMenuItem.Click
        Form3.Show()
        Form3.Focus()
        Form3.RichTextBox1.Text = Clipboard.GetText

    End Sub

#End Region

#Region "ContextMenuStrip2"

    Private Sub 最大化ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最大化ToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Maximized


    End Sub

    Private Sub 通常のウィンドウToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通常のウィンドウToolStripMenuItem.Click

        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub 最小化ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最小化ToolStripMenuItem.Click

        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub 終了EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了EToolStripMenuItem.Click

        ' Hides the tray icon before closing the form.
        NotifyIcon1.Visible = False
        Me.Close()

    End Sub

    Private Sub 通常のメニュー表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通常のメニュー表示ToolStripMenuItem.Click

        ' Delegates to ToolStripButton5's click handler.
        ToolStripButton5.PerformClick()


    End Sub

    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening

        ' Only the entries that change the current window state are shown.
        If Me.WindowState = FormWindowState.Normal Then
            最大化ToolStripMenuItem.Visible = True
            通常のウィンドウToolStripMenuItem.Visible = False
            最小化ToolStripMenuItem.Visible = True

        ElseIf Me.WindowState = FormWindowState.Maximized Then
            最大化ToolStripMenuItem.Visible = False
            通常のウィンドウToolStripMenuItem.Visible = True
            最小化ToolStripMenuItem.Visible = True

        ElseIf Me.WindowState = FormWindowState.Minimized Then
            最大化ToolStripMenuItem.Visible = True
            通常のウィンドウToolStripMenuItem.Visible = True
            最小化ToolStripMenuItem.Visible = False

        End If

    End Sub


#End Region


#Region "WebBrowser1"


    Private Sub カラー法令選択ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles カラー法令選択ToolStripMenuItem.Click

        ' HorX is True for the colour law picker and False for the plain one.
        HorX = True

        Form4.ShowDialog()

    End Sub

    Private Sub 法令の選択ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 法令の選択ToolStripMenuItem.Click

        HorX = False
        Form4.ShowDialog()

    End Sub

    Private Sub 検索結果表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 検索結果表示ToolStripMenuItem.Click

        ' Holding Shift while choosing the item sends the result to the second window.
        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            XMLNewWindow = 1
        Else
            XMLNewWindow = 0
        End If

        XmlShow()

    End Sub

    ''' <summary>
    ''' These handlers forward clicks to Button5 or Button6.
    ''' </summary>
    Private Sub TextBox4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button5.PerformClick()
    End Sub

    Private Sub TextBox5_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button6.PerformClick()
    End Sub

    Private Sub TextBox4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Button5.PerformClick()
    End Sub
#End Region

End Class
