' Handles the main form's toolbar and menu commands. A title button either toggles the toolbar
' captions or returns the viewer to its start page, theme items swap the active stylesheet, and
' keyword items are filled from the clipboard. A jump bar turns article and paragraph numbers into
' an anchor inside the current law page, using the current tab's caption as the .htm file name
' under DataPath. The document-completed handler sets that caption from the page title. The reset
' clears HoureiName, which the reference button checks before opening its form, and Suji rewrites
' kanji numerals into digit strings through ordered regex rules.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Text.Encoding
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.ControlChars

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "  タイトルの部分を右クリックメニューの処理  "
    ''' <summary>
    ''' Shift-click toggles every listed toolbar button between icon-only and icon-plus-text, with
    ''' ButtonText holding the current state (0 means text is shown, 1 means icons only); a plain
    ''' click resets the viewer instead.
    ''' </summary>
    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click

        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            '  アイコンのみにする処理
            If ButtonText = 0 Then
                Me.ToolStripLabel2.Visible = False
                Me.ToolStripButton16.DisplayStyle = ToolStripItemDisplayStyle.Image
                Me.ToolStripButton19.DisplayStyle = ToolStripItemDisplayStyle.Image
                Me.ToolStripButton17.DisplayStyle = ToolStripItemDisplayStyle.Image
                Me.ToolStripButton18.DisplayStyle = ToolStripItemDisplayStyle.Image
                '  ツールバー２
                Me.ToolStripButton1.DisplayStyle = ToolStripItemDisplayStyle.Image
                Me.ToolStripButton2.DisplayStyle = ToolStripItemDisplayStyle.Image
                Me.ToolStripButton3.DisplayStyle = ToolStripItemDisplayStyle.Image
                Me.ToolStripButton4.DisplayStyle = ToolStripItemDisplayStyle.Image
                Me.ToolStripButton5.DisplayStyle = ToolStripItemDisplayStyle.Image
                ' The flag is flipped after the buttons change, so the next Shift-click takes the
                ' other branch.
                ButtonText = 1
            Else
                '  アイコン＋テキストにする処理
                Me.ToolStripLabel2.Visible = True
                Me.ToolStripButton16.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Me.ToolStripButton19.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Me.ToolStripButton17.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Me.ToolStripButton18.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                '  ツールバー２
                Me.ToolStripButton1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Me.ToolStripButton2.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Me.ToolStripButton3.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Me.ToolStripButton4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Me.ToolStripButton5.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                ButtonText = 0
            End If
        Else
            '  初期化の処理
            ' The tree is cleared first: Mono raises AfterSelect while clearing, which navigates to an anchor.
            TTreeView.Nodes.Clear()
            ' The start page, together with the resets of splitter, status text and title below,
            ' returns the window to its state with no law open.
            TWebBrowser.Navigate(DataPath & "top.htm")
            SplitContainer1.SplitterDistance = 200
            ToolStripButton16.Checked = False
            M = 1
            HTMNewWindow = 0
            ToolStripStatusLabel1.Text = ""
            Me.Text = FTitle
            HoureiName = ""
            HoureiPath = ""
            ' Only the current tab's entry is cleared; TabNo is used 1-based here, so tab 1 maps
            ' to index 0.
            TabHouPath(TabNo - 1) = ""
            ' All four edit flags are zeroed together, so no edit state carries into the next
            ' document.
            EditEnable = 0
            EditOR = 0
            EditOK = 0
            EditDone = 0
        End If

    End Sub
#End Region

#Region "CSS切替え"
    ''' <summary>
    ''' Each theme item copies its own source stylesheet over style1.css in the data folder and then
    ''' refreshes the browser; the items differ only in the source file name.
    ''' </summary>
    Private Sub ホワイト系ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ホワイト系ToolStripMenuItem1.Click

        Dim original, dist As String
        Dim cat, scat As String
        cat = "\houritsu\css\style1.css"
        scat = "\houritsu\css\style.css"

        original = DataFolderPath & scat
        dist = DataFolderPath & cat

        ' The third argument allows overwriting the existing style1.css; a missing source makes
        ' File.Copy throw, and nothing here catches it.
        System.IO.File.Copy(original, dist, True)

        ' Refresh reloads the open page, so the new style1.css takes effect without navigating.
        TWebBrowser.Refresh()

    End Sub

    Private Sub ブルー系ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ブルー系ToolStripMenuItem1.Click

        Dim original, dist As String
        Dim cat, scat As String
        cat = "\houritsu\css\style1.css"
        scat = "\houritsu\css\style-a.css"

        original = DataFolderPath & scat
        dist = DataFolderPath & cat

        System.IO.File.Copy(original, dist, True)

        TWebBrowser.Refresh()

    End Sub

    Private Sub グリーン系ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles グリーン系ToolStripMenuItem1.Click

        Dim original, dist As String
        Dim cat, scat As String
        cat = "\houritsu\css\style1.css"
        scat = "\houritsu\css\style-b.css"

        original = DataFolderPath & scat
        dist = DataFolderPath & cat

        System.IO.File.Copy(original, dist, True)

        TWebBrowser.Refresh()

    End Sub

    Private Sub イエロー系ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles イエロー系ToolStripMenuItem1.Click

        Dim original, dist As String
        Dim cat, scat As String
        cat = "\houritsu\css\style1.css"
        scat = "\houritsu\css\style-c.css"

        original = DataFolderPath & scat
        dist = DataFolderPath & cat

        System.IO.File.Copy(original, dist, True)

        TWebBrowser.Refresh()

    End Sub

    Private Sub ピンク系ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ピンク系ToolStripMenuItem1.Click

        Dim original, dist As String
        Dim cat, scat As String
        cat = "\houritsu\css\style1.css"
        scat = "\houritsu\css\style-d.css"

        original = DataFolderPath & scat
        dist = DataFolderPath & cat

        System.IO.File.Copy(original, dist, True)

        TWebBrowser.Refresh()

    End Sub


    ''' <summary>
    ''' This dark item copies style-f.css, while the black item below copies style-e.css.
    ''' </summary>
    Private Sub ダーク系ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ダーク系ToolStripMenuItem1.Click

        Dim original, dist As String
        Dim cat, scat As String
        cat = "\houritsu\css\style1.css"
        scat = "\houritsu\css\style-f.css"

        original = DataFolderPath & scat
        dist = DataFolderPath & cat

        System.IO.File.Copy(original, dist, True)

        TWebBrowser.Refresh()

    End Sub


    Private Sub ブラック系ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ブラック系ToolStripMenuItem1.Click

        Dim original, dist As String
        Dim cat, scat As String
        cat = "\houritsu\css\style1.css"
        scat = "\houritsu\css\style-e.css"

        original = DataFolderPath & scat
        dist = DataFolderPath & cat

        System.IO.File.Copy(original, dist, True)

        TWebBrowser.Refresh()

    End Sub
#End Region

#Region "キーワード選択"

    ''' <summary>
    ''' Clipboard text of at most ten characters goes into both keyword boxes of slot 1; Len counts
    ''' characters, so ten kanji pass. An empty clipboard gives an empty string, which clears both
    ''' boxes.
    ''' </summary>
    Private Sub キーワード１ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キーワード１ToolStripMenuItem1.Click

        Dim text1 As String = Clipboard.GetText()
        If Len(text1) > 10 Then
            MsgBox("キーワードが長すぎます。" & CRLF & _
            "10文字以内にしてください。")
        Else
            TextBox1.Text = text1
            TextBox7.Text = text1
        End If
        ' The clipboard is cleared whether or not the text was accepted, so a rejected keyword has
        ' to be copied again.
        Clipboard.Clear()

    End Sub

    ''' <summary>
    ''' Same as slot 1, but fills TextBox2 and TextBox8.
    ''' </summary>
    Private Sub キーワード２ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キワード２ToolStripMenuItem.Click

        Dim text2 As String = Clipboard.GetText()
        If Len(text2) > 10 Then
            MsgBox("キーワードが長すぎます。" & CRLF & _
            "10文字以内にしてください。")
        Else
            TextBox2.Text = text2
            TextBox8.Text = text2
        End If
        Clipboard.Clear()

    End Sub

    ''' <summary>
    ''' Same again for slot 3, filling TextBox3 and TextBox9.
    ''' </summary>
    Private Sub キーワード３ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キーワード３ToolStripMenuItem.Click

        Dim text3 As String = Clipboard.GetText()
        If Len(text3) > 10 Then
            MsgBox("キーワードが長すぎます。" & CRLF & _
            "10文字以内にしてください。")
        Else
            TextBox3.Text = text3
            TextBox9.Text = text3
        End If
        Clipboard.Clear()

    End Sub
#End Region

#Region "ToolStripのタブ処理"
    ''' <summary>
    ''' These buttons have no logic of their own; PerformClick runs the target button's Click
    ''' handlers, so both buttons always act alike.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ToolStripButton16.PerformClick()

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ToolStripButton17.PerformClick()

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        ToolStripButton19.PerformClick()

    End Sub
#End Region

    Private Sub バージョン情報ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem1.Click
        Form15.ShowDialog()
    End Sub

#Region "ユーザー登録"
    Private Sub ユーザー登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ユーザー登録ToolStripMenuItem.Click
        Form12.ShowDialog()

    End Sub
#End Region

#Region "条文調理師の使い方"
    Private Sub 条文調理師の使い方ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 条文調理師の使い方ToolStripMenuItem.Click
        WebBrowser1.Navigate(DataFolderPath & "sousa\sousa.htm")

    End Sub
#End Region

#Region "移動ボタン"
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Proceeds only when the displayed page's title contains a character from this class;
        ' other pages get no anchor.
        If System.Text.RegularExpressions.Regex.IsMatch(TWebBrowser.DocumentTitle, "[法|則|令]") = False Then
            Exit Sub
        End If

        Dim str1, str2, str3, str4, str5, csv, Ssp As String
        ' The lengths are held as Byte, so an entry longer than 255 characters fails the
        ' conversion.
        Dim clen1, clen2, clen3, clen5 As Byte

        str1 = ToolStripTextBox5.Text
        str2 = ToolStripTextBox6.Text
        str3 = ToolStripTextBox7.Text
        str4 = ToolStripTextBox8.Text
        str5 = ToolStripTextBox9.Text

        csv = ToolStripTextBox10.Text
        Ssp = ""

        clen1 = Len(str1)
        clen2 = Len(str2)
        clen3 = Len(str3)
        Dim clen4a As Byte = Len(str4)
        clen5 = Len(str5)

        ' Each field is left-padded with zeros to a fixed width (4, 3, 3, 5, 9, and 3 for the last
        ' box). A field longer than its width makes the StrDup count negative, which raises an
        ' exception. Article 12 with the other boxes empty gives the prefix followed by 0012, 000,
        ' 000, 00000, 000000000 and 000.
        str1 = "1000000000000000000000000000000000000000000000" & StrDup(4 - clen1, "0") & str1
        str2 = StrDup(3 - clen2, "0") & str2
        str3 = StrDup(3 - clen3, "0") & str3
        str4 = StrDup(5 - clen4a, "0") & str4
        str5 = StrDup(9 - clen5, "0") & str5
        Dim i As Byte = Len(csv)
        csv = StrDup(3 - i, "0") & csv


        ' The file name comes from the tab caption, which the document-completed handler sets to
        ' the page title; six trailing zeros end the anchor.
        Ssp = DataPath + TTabPage.Text & ".htm#" & str1 & str2 & str3 & str4 & str5 & csv & "000000"
        TWebBrowser.Navigate(Ssp)

        ' Selecting the article box's text lets the next number typed replace it.
        ToolStripTextBox5.SelectAll()

    End Sub
#End Region

#Region "法令名テキストボックス"
    Private Sub ToolStripTextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox4.Click
        ' Clicking removes the prompt only while it is still showing, so a name already typed is
        ' kept.
        If ToolStripTextBox4.Text = "ここに法令名を入力" Then ToolStripTextBox4.Text = ""

    End Sub

    Private Sub ToolStripTextBox4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox4.DoubleClick
        ToolStripTextBox4.SelectAll()

    End Sub

    Private Sub ToolStripTextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox4.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter in the law-name box acts exactly like clicking ToolStripButton18.
            ToolStripButton18.PerformClick()
            'イベント内で［Enter］キーが既に処理されているように見せる
            e.Handled = True
        End If

    End Sub

    Private Sub ToolStripTextBox4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox4.LostFocus
        ' Restores the prompt when the box is left empty, pairing with the Click handler that
        ' removes it.
        If ToolStripTextBox4.Text = "" Then
            ToolStripTextBox4.Text = "ここに法令名を入力"
        End If

    End Sub
#End Region

#Region "移動・条クリアボタン"
    Private Sub ToolStripTextBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox5.Click
        ' Selecting everything on click lets a new number overwrite the old one; the other jump
        ' fields below do the same.
        ToolStripTextBox5.SelectAll()

    End Sub

    Private Sub ToolStripTextBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox6.Click
        ToolStripTextBox6.SelectAll()

    End Sub
    Private Sub ToolStripTextBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox7.Click
        ToolStripTextBox7.SelectAll()

    End Sub
    Private Sub ToolStripTextBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox8.Click
        ToolStripTextBox8.SelectAll()

    End Sub
    Private Sub ToolStripTextBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox9.Click
        ToolStripTextBox9.SelectAll()

    End Sub
    Private Sub ToolStripTextBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox10.Click
        ToolStripTextBox10.SelectAll()

    End Sub

#End Region

#Region "クリアボタン"
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Clears all six jump fields and puts the caret back in the article field, where the
        ' anchor starts.
        ToolStripTextBox5.Clear()
        ToolStripTextBox6.Clear()
        ToolStripTextBox7.Clear()
        ToolStripTextBox8.Clear()
        ToolStripTextBox9.Clear()
        ToolStripTextBox10.Clear()
        ToolStripTextBox5.Focus()

    End Sub
#End Region

#Region "参照ボタン"
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' HoureiName is emptied by the title-button reset, so the reference form opens only if it
        ' has been set since then.
        If HoureiName = "" Then
            Exit Sub
        End If

        Form16.Show()

    End Sub
#End Region

#Region "漢数字変換"
    Private Sub 一寸見ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 一寸見ToolStripMenuItem.Click
        ' The two menu items differ only in the CBCheck value (0 or 1), which is set before
        ' ChotoMi runs.
        CBCheck = 0
        ChotoMi()
    End Sub

    Private Sub 一寸見ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 一寸見ToolStripMenuItem1.Click
        CBCheck = 1
        ChotoMi()
    End Sub
#End Region

    ''' <summary>
    ''' Converts kanji numerals to a digit string: 一 to 九 are mapped first, then 十, 百 and 千 are
    ''' handled by rules tested in order against the text as already rewritten. Nothing or an empty
    ''' string returns Integer 0, and any other input returns a String, hence Object.
    ''' </summary>
    Public Function Suji(ByVal SData As String) As Object
        Dim bMatch As Boolean = (SData = Nothing)
        If bMatch Then
            Return 0
        Else
            ' Only 一 through 九 are mapped; any other character passes through unchanged.
            SData = Replace(SData, "一", "1")
            SData = Replace(SData, "二", "2")
            SData = Replace(SData, "三", "3")
            SData = Replace(SData, "四", "4")
            SData = Replace(SData, "五", "5")
            SData = Replace(SData, "六", "6")
            SData = Replace(SData, "七", "7")
            SData = Replace(SData, "八", "8")
            SData = Replace(SData, "九", "9")
            SData = Trim(SData)

            ' Each Regex.Replace rewrites every 十 in the string, not just the matched one. So 二十三
            ' becomes 2十3 and then 23, 十五 becomes 十5 and then 15, 三十 becomes 30, and a lone 十
            ' becomes 10 at the last rule.
            bMatch = Regex.IsMatch(SData, "[2-9]十[1-9]")
            If bMatch Then SData = Regex.Replace(SData, "十", "")
            bMatch = Regex.IsMatch(SData, "十[1-9]")
            If bMatch Then SData = Regex.Replace(SData, "十", "1")
            bMatch = Regex.IsMatch(SData, "[2-9]十$")
            If bMatch Then SData = Regex.Replace(SData, "十", "0")
            SData = Regex.Replace(SData, "十$", "10")

            ' A 百 right after 千 is read as at the start: 千百 becomes 千100 and then 1100.
            bMatch = Regex.IsMatch(SData, "(^|千)百$")
            If bMatch Then SData = Regex.Replace(SData, "百", "100")
            ' The two-digit test must run before the one-digit test, because [0-9]{1} also matches
            ' the start of 百23. So 百二十三 reaches 百23 and becomes 123, while 百五 becomes 105.
            bMatch = Regex.IsMatch(SData, "(^|千)百[0-9]{2}")
            If bMatch Then SData = Regex.Replace(SData, "百", "1")
            bMatch = Regex.IsMatch(SData, "(^|千)百[0-9]{1}")
            If bMatch Then SData = Regex.Replace(SData, "百", "10")
            ' Worked cases for a leading digit: 三百二十 reaches 3百20 and becomes 320, 三百 becomes 300,
            ' and 三百五 becomes 305.
            bMatch = Regex.IsMatch(SData, "[2-9]百[0-9]{2}")
            If bMatch Then SData = Regex.Replace(SData, "百", "")
            bMatch = Regex.IsMatch(SData, "[2-9]百$")
            If bMatch Then SData = Regex.Replace(SData, "百", "00")
            bMatch = Regex.IsMatch(SData, "[2-9]百[0-9]{1}")
            If bMatch Then SData = Regex.Replace(SData, "百", "0")

            ' The 千 rules follow the same widest-first order. 千二百三十四 reaches 千234 and becomes
            ' 1234. 二千五 reaches 2千5, fails the three- and two-digit tests, and becomes 2005.
            bMatch = Regex.IsMatch(SData, "^千[0-9]{3}")
            If bMatch Then SData = Regex.Replace(SData, "千", "1")
            bMatch = Regex.IsMatch(SData, "^千[0-9]{2}")
            If bMatch Then SData = Regex.Replace(SData, "千", "10")
            bMatch = Regex.IsMatch(SData, "^千[0-9]{1}")
            If bMatch Then SData = Regex.Replace(SData, "千", "100")
            bMatch = Regex.IsMatch(SData, "[2-9]千[0-9]{3}")
            If bMatch Then SData = Regex.Replace(SData, "千", "")
            bMatch = Regex.IsMatch(SData, "[2-9]千[0-9]{2}")
            If bMatch Then SData = Regex.Replace(SData, "千", "0")
            bMatch = Regex.IsMatch(SData, "[2-9]千[0-9]{1}")
            If bMatch Then SData = Regex.Replace(SData, "千", "00")
            ' A lone 千 is 1000, and 2千 becomes 2000.
            bMatch = Regex.IsMatch(SData, "^千$")
            If bMatch Then SData = Regex.Replace(SData, "千", "1000")
            bMatch = Regex.IsMatch(SData, "[2-9]千$")
            If bMatch Then SData = Regex.Replace(SData, "千", "000")

            ' The result is text such as "1234", not a number, so callers must convert it
            ' themselves.
            Return SData
        End If
    End Function

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        ' The tab caption takes TWebBrowser's page title, not the sender's, and the jump button
        ' then uses it as the file name.
        TTabPage.Text = TWebBrowser.DocumentTitle
    End Sub

End Class
