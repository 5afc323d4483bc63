' Turns a Japanese statute citation copied to the clipboard into a numeric anchor and opens it in
' another form, but only while WebBrowser1's URL contains "temp". The menu handler sets CBCheck
' and calls ChotoMi. ChotoMi cleans the clipboard text, splits off any law-name prefix, and
' matches article, branch, paragraph, item and item-branch numbers through a cascade of patterns.
' It then converts kanji numerals with Suji, pads each number to a fixed width, and joins the
' numbers into LocalAdd and CBAD. DataType is set during the prefix split; it and CBCheck decide
' whether Form10 navigates to CBAD or Form19 is shown.
Imports System.Text.RegularExpressions
''' <summary>
''' Besides the citation lookup, the form has two toolbar buttons: one makes the form nearly
''' transparent while pressed, the other switches the embedded browser's own context menu on or off.
''' </summary>
Public Class Form2
    ''' <summary>
    ''' Read at the end of ChotoMi. 0, which the menu handler sets, dispatches on DataType; 1 goes
    ''' straight to Form19; any other value opens nothing after the anchor is built.
    ''' </summary>
    Public CBCheck As Byte = 0
    ''' <summary>
    ''' The mouse-down and mouse-up handlers pair up: the form drops to 10% opacity while the button
    ''' is held, so the window behind it can be seen, and returns to fully opaque on release.
    ''' </summary>
    Private Sub ToolStripButton1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton1.MouseDown
        Me.Opacity = 0.1
    End Sub

    Private Sub ToolStripButton1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton1.MouseUp
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Resets CBCheck to 0 before each lookup, so the DataType dispatch in ChotoMi is used even if
    ''' CBCheck was left at another value.
    ''' </summary>
    Private Sub 一寸見AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 一寸見AToolStripMenuItem.Click
        CBCheck = 0
        Call ChotoMi()
    End Sub
    ''' <summary>
    ''' Reads a citation such as 第三十二条の二第一項第三号 from the clipboard and sets DataType, CBDataF,
    ''' CHouName, LocalAdd and CBAD from it. Every rejected input shows a message box and leaves
    ''' through Exit Sub before any form is opened. The numbers are split into six slots: article
    ''' (1), first branch after 条の (2), second branch (3), paragraph 項 (4), item 号 (5) and branch
    ''' after 号の (6).
    ''' </summary>
    Private Sub ChotoMi()
        Dim str As String = ""
        Dim cbData As String
        Dim cbData1, cbData2, cbData3, cbData4, cbData5, cbData6 As String
        ' These hold the digit counts used for zero padding; as Byte they cannot hold a length
        ' above 255.
        Dim cbLen1, cbLen2, cbLen3, cbLen4, cbLen5, cbLen6 As Byte
        ' Becomes 1 only when the citation is written in Arabic digits. The slots are then already
        ' numeric, so the Suji conversion is skipped.
        Dim DigitCitation As Byte
        DigitCitation = 0
        ' The True branch is empty, so nothing happens at all unless the current page's URL
        ' contains "temp", ignoring case.
        If System.Text.RegularExpressions.Regex.IsMatch(WebBrowser1.Url.ToString, "temp", System.Text.RegularExpressions.RegexOptions.IgnoreCase) = False Then
        Else
            str = ""
            str = Clipboard.GetText()
            ' GetText returns "" when the clipboard holds no text, which VB's = treats as Nothing.
            If str = Nothing Then
                MsgBox("クリップボードが空かテキスト以外のデータです。")
                Exit Sub
            End If
            ' The half-width pattern needs at least one character inside the parentheses, while
            ' the full-width 「（）」 and 《》 patterns also remove empty pairs. Lazy matching removes
            ' each pair on its own, so 第五条（定義）第二項 becomes 第五条第二項 without eating the text between
            ' two pairs.
            str = System.Text.RegularExpressions.Regex.Replace(str, "\(.+?\)", "")
            str = System.Text.RegularExpressions.Regex.Replace(str, "（.*?）", "")
            str = System.Text.RegularExpressions.Regex.Replace(str, "《.*?》", "")
            ' Spaces are removed everywhere, not just at the ends, so 第 五 条 still matches the
            ' patterns below. The second replace handles the full-width space.
            str = Trim(str)
            str = System.Text.RegularExpressions.Regex.Replace(str, " ", "", RegexOptions.IgnoreCase)
            str = System.Text.RegularExpressions.Regex.Replace(str, "　", "", RegexOptions.IgnoreCase)
            ' Dropping 各号 lets a citation such as 第二条各号 fall through to the plain article pattern.
            str = System.Text.RegularExpressions.Regex.Replace(str, "各号", "", RegexOptions.IgnoreCase)
            ' Any string with 第, one or more characters and then 条 passes, even if that text is
            ' not numeric. Such input is rejected later by the final Else of the cascade.
            If System.Text.RegularExpressions.Regex.IsMatch(str, "第.+条") = False Then
                MsgBox("選択した文字列が検索の要件を満たしていません。" & ControlChars.CrLf & "選択文字列：" & str)
                Exit Sub
            End If
            ' The prefix check sorts the citation into three forms. Bare 第 gives DataType 1, a
            ' one-character 法 or 令 prefix gives 2, and 同法 gives 3. Anything else is split by
            ' pattern and also gets 2.
            If System.Text.RegularExpressions.Regex.IsMatch(str, "^第") Then
                cbData = str
                DataType = 1
            Else
                If System.Text.RegularExpressions.Regex.IsMatch(str, "^法第") = True Or _
                System.Text.RegularExpressions.Regex.IsMatch(str, "^令第") = True Or _
                System.Text.RegularExpressions.Regex.IsMatch(str, "^令第") = True Then
                    DataType = 2
                    ' The single prefix character is kept in CBDataF and CHouName, and cbData
                    ' keeps the rest, starting at 第.
                    CBDataF = Strings.Left(str, 1)
                    cbData = Strings.Mid(str, 2)
                    CHouName = CBDataF
                Else
                    If System.Text.RegularExpressions.Regex.IsMatch(str, "^同法第") = True Then
                        DataType = 3
                        ' 同法 is two characters, so the citation proper starts at the third
                        ' character.
                        CBDataF = Strings.Left(str, 2)
                        cbData = Strings.Mid(str, 3)
                        CHouName = CBDataF
                    Else
                        DataType = 2
                        ' The greedy ^.+ backtracks to the last character from the class that is
                        ' directly followed by 第, so XX法第九条 splits into XX法 and 第九条. If nothing
                        ' matches, Replace returns the input unchanged, so both cbData and CBDataF
                        ' get the whole string.
                        cbData = System.Text.RegularExpressions.Regex.Replace(str, "(^.+[法|令|則|抄|律])(第.+$)", "$2")
                        CBDataF = System.Text.RegularExpressions.Regex.Replace(str, "(^.+[法|令|則|抄|律])(第.+$)", "$1")
                        CHouName = CBDataF
                    End If
                End If
            End If
            ' The slots are reset because each branch below fills only the slots its pattern
            ' contains. Unused slots must stay empty so that Suji turns them into 0.
            cbData1 = "" : cbData2 = "" : cbData3 = "" : cbData4 = "" : cbData5 = "" : cbData6 = ""
            ' The branches go from most specific to least, and each shorter pattern is a prefix of
            ' a longer one before it. For example, 第一条の二第三項 would also match 第X条の Y, so it must be
            ' caught at the 項 branch first. Branch numbers after 条 and 号 accept 百 and 千, while 項
            ' and 号 numbers accept only characters up to 十.
            If System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
                ' Replace rewrites the whole match, from 第 to the end via .*, with one group. Text
                ' before the first 第 is left in place, so each slot is a bare number only when
                ' cbData starts at 第, as all the prefix splits above arrange.
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
                cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
                cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$5")
                cbData6 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$6")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$2")
                cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$3")
                cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$4")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$5")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*", "$2")
                cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*", "$3")
                cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*", "$4")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*") And Not System.Text.RegularExpressions.Regex.IsMatch(cbData, "号") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$2")
                cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$3")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then

                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
                cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")
                cbData6 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$5")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$2")
                cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$3")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$4")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十]+)第([一二三四五六七八九十]+)項.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十]+)第([一二三四五六七八九十]+)項.*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十]+)第([一二三四五六七八九十]+)項.*", "$2")
                cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十]+)第([一二三四五六七八九十]+)項.*", "$3")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*") And Not System.Text.RegularExpressions.Regex.IsMatch(cbData, "号") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*", "$2")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
                cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
                cbData6 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$1")
                cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$2")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$3")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項.*", "$1")
                cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項.*", "$2")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
                cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")
                cbData6 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$5")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$2")
                cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$3")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$4")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$2")
                cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$3")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
                cbData6 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$2")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$3")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*", "$1")
                cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*", "$2")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
                cbData6 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号.*", "$1")
                cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号.*", "$2")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第([一二三四五六七八九十百千]+)条.*") Then
                cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第([一二三四五六七八九十百千]+)条.*", "$1")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第[0-9０-９]+条") Then
                DigitCitation = 1
                cbData = Replace(cbData, "１", "1")
                cbData = Replace(cbData, "２", "2")
                cbData = Replace(cbData, "３", "3")
                cbData = Replace(cbData, "４", "4")
                cbData = Replace(cbData, "５", "5")
                cbData = Replace(cbData, "６", "6")
                cbData = Replace(cbData, "７", "7")
                cbData = Replace(cbData, "８", "8")
                cbData = Replace(cbData, "９", "9")
                cbData = Replace(cbData, "０", "0")
                ' This nested cascade repeats the kanji ordering with \d+. It fills the same six
                ' slots with digit strings, so later steps treat both notations alike.
                If System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+)") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$1")
                    cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$2")
                    cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$3")
                    cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$4")
                    cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$5")
                    cbData6 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$6")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$1")
                    cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$2")
                    cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$3")
                    cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$4")
                    cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$5")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項.*", "$1")
                    cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項.*", "$2")
                    cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項.*", "$3")
                    cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+)第(\d+)項.*", "$4")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条の(\d+)の(\d+)") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+).*", "$1")
                    cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+).*", "$2")
                    cbData3 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)の(\d+).*", "$3")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+)") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$1")
                    cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$2")
                    cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$3")
                    cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$4")
                    cbData6 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$5")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号.*", "$1")
                    cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号.*", "$2")
                    cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号.*", "$3")
                    cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項第(\d+)号.*", "$4")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条の(\d+)第(\d+)項") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項.*", "$1")
                    cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項.*", "$2")
                    cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+)第(\d+)項.*", "$3")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条の(\d+)") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+).*", "$1")
                    cbData2 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条の(\d+).*", "$2")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条第(\d+)項第(\d+)号の(\d+)") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条第(\d+)項第(\d+)号の(\d+).*", "$1")
                    cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条第(\d+)項第(\d+)号の(\d+).*", "$2")
                    cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条第(\d+)項第(\d+)号の(\d+).*", "$3")
                    cbData6 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条第(\d+)項第(\d+)号の(\d+).*", "$4")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条第(\d+)項第(\d+)号") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条第(\d+)項第(\d+)号.*", "$1")
                    cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条第(\d+)項第(\d+)号.*", "$2")
                    cbData5 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条第(\d+)項第(\d+)号.*", "$3")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条第(\d+)項") Then
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条第(\d+)項.*", "$1")
                    cbData4 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)条第(\d+)項.*", "$2")
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(cbData, "第(\d+)条") Then
                    ' The optional group is always present in practice, because the IsMatch just
                    ' before requires at least one digit between 第 and 条.
                    cbData1 = System.Text.RegularExpressions.Regex.Replace(cbData, "第(\d+)?条.*", "$1")
                End If
            Else
                ' Reached when cbData has 第…条 but the text between them is neither kanji numerals
                ' nor digits, for example 第某条.
                MsgBox("「 " & cbData & " 」" & ControlChars.CrLf & "は、表示できません。")
                Exit Sub
            End If
            If DigitCitation = 0 Then
                ' Suji turns an empty slot into 0, so every slot leaves this block holding digits.
                ' With DigitCitation = 1 the empty slots stay "", which the padding below turns
                ' into the same all-zero field.
                cbData1 = Suji(cbData1)
                cbData2 = Suji(cbData2)
                cbData3 = Suji(cbData3)
                cbData4 = Suji(cbData4)
                cbData5 = Suji(cbData5)
                cbData6 = Suji(cbData6)
            End If
            ' An item cited without a paragraph is placed under paragraph 1. For 第五条第二号, slot 4 is
            ' "0", slot 1 is "5" and slot 5 is "2", so slot 4 becomes "1", stored as the string
            ' "1".
            If Val(cbData4) = 0 And Val(cbData1) > 0 And Val(cbData5) > 0 Then
                cbData4 = 1
            End If
            ' The lengths are taken before padding because each slot is left-filled with zeros to
            ' a fixed width: 4, 3, 3, 5, 9 and 3 digits. A number longer than its width makes the
            ' StrDup count negative, and StrDup rejects that with an exception.
            cbLen1 = Len(cbData1)
            cbLen2 = Len(cbData2)
            cbLen3 = Len(cbData3)
            cbLen4 = Len(cbData4)
            cbLen5 = Len(cbData5)
            cbLen6 = Len(cbData6)
            ' Worked example for 第三十二条の二第一項第三号: the slots are 32, 2, 0, 1, 3, 0. They pad to 0032,
            ' 002, 000, 00001, 000000003 and 000. The article field also gets the fixed leading
            ' prefix shown here.
            cbData1 = "1000000000000000000000000000000000000000000000" & StrDup(4 - cbLen1, "0") & cbData1
            cbData2 = StrDup(3 - cbLen2, "0") & cbData2
            cbData3 = StrDup(3 - cbLen3, "0") & cbData3
            cbData4 = StrDup(5 - cbLen4, "0") & cbData4
            cbData5 = StrDup(9 - cbLen5, "0") & cbData5
            cbData6 = StrDup(3 - cbLen6, "0") & cbData6
            ' LocalAdd and the fragment of CBAD are the same digit string. CBAD adds it as a #
            ' anchor to the HTMTemp.htm page under DataFolderPath.
            LocalAdd = cbData1 & cbData2 & cbData3 & cbData4 & cbData5 & cbData6 & "000000"
            CBAD = DataFolderPath & "\houritsu\HTMTemp.htm#" & cbData1 & cbData2 & cbData3 & cbData4 & cbData5 & cbData6 & "000000"
            ' Only DataType 1 makes Form10 navigate to CBAD and hides its combo box. DataType 2
            ' shows Form10 without navigating, and DataType 3 or CBCheck = 1 shows Form19.
            If CBCheck = 0 Then
                If DataType = 1 Then
                    Form10.Show()
                    Form10.TopLevel = True
                    Form10.Activate()
                    Form10.WebBrowser1.Navigate(CBAD)
                    Form10.ToolStripComboBox1.Visible = False
                    Form10.ToolStripComboBox1.Enabled = False
                ElseIf DataType = 2 Then
                    ' VB's = compares Nothing as an empty string, so this also stops on an empty
                    ' law name.
                    If CBDataF = Nothing Then
                        MsgBox("法令名が適正に取得されていません。")
                        Exit Sub
                    End If
                    Form10.Show()
                    Form10.TopLevel = True
                ElseIf DataType = 3 Then
                    Form19.Show()
                End If
            ElseIf CBCheck = 1 Then
                Form19.Show()

            End If

        End If

    End Sub
#Region "漢数字をアラビア数字に変換するFunctionプロシージャ"
    ''' <summary>
    ''' Converts a kanji numeral up to four digits into Arabic digits through ordered text rewrites,
    ''' and returns a String. Empty or Nothing input returns the Integer 0 instead; since the return
    ''' type is not declared, callers get either one. The digits 一 to 九 are replaced first. Then 十,
    ''' 百 and 千 are removed or widened to zeros depending on what stands on each side of them.
    ''' </summary>
    Public Function Suji(ByVal SData As String)
        If SData = Nothing Then
            Suji = 0
            Exit Function
        End If
        ' After these replaces only 十, 百 and 千 remain as kanji, so every later pattern looks for a
        ' unit character between ASCII digits.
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
        ' 3十2 loses its 十 and becomes 32. Regex.Replace removes every 十 in the string, which is
        ' only correct because a numeral holds at most one of each unit.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "[2-9]十[1-9]") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "十", "")
        End If
        ' A 十 with no digit before it stands for 1 and becomes that digit, so 十5 becomes 15.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "十[1-9]") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "十", "1")
        End If
        ' A trailing 十 after a digit becomes 0, so 3十 becomes 30.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "[2-9]十$") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "十", "0")
        End If
        ' A 十 left at the end has no digit before it, so it stands alone or follows 百 or 千. For
        ' example, 2百十 becomes 2百10 and then 210 at the 百 rules.
        SData = System.Text.RegularExpressions.Regex.Replace(SData, "十$", "10")
        ' A 百 right after 千 is read as at the start: 千百 becomes 千100 and then 1100.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "(^|千)百$") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "百", "100")
        End If
        ' The two-digit test must come before the one-digit test, because [0-9]{1} would also
        ' match 百25. After 百25 becomes 125, no 百 is left and the next test fails.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "(^|千)百[0-9]{2}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "百", "1")
        End If
        ' 百5 becomes 105, and 千百5 becomes 千105 and later 1105.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "(^|千)百[0-9]{1}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "百", "10")
        End If
        ' The rules for a digit before 百 follow the same order. 3百25 drops the 百, 3百 becomes 300
        ' and 3百5 becomes 305.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "[2-9]百[0-9]{2}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "百", "")
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "[2-9]百$") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "百", "00")
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "[2-9]百[0-9]{1}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "百", "0")
        End If
        ' 千 at the start is tested with the longest digit run first. Tested the other way round,
        ' ^千[0-9]{1} would fire on 千234 and give 1000234.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "^千[0-9]{3}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "千", "1")
        End If
        ' 千25 becomes 1025. Earlier rules have already expanded any 百 and 十, so the count of
        ' digits after 千 is exact.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "^千[0-9]{2}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "千", "10")
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "^千[0-9]{1}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "千", "100")
        End If
        ' With a digit before 千, the same three widths apply. Example: 千2百3十4 becomes 千234 after
        ' the 十 and 百 rules, then 1234 at the ^千[0-9]{3} test.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "[2-9]千[0-9]{3}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "千", "")
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "[2-9]千[0-9]{2}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "千", "0")
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "[2-9]千[0-9]{1}") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "千", "00")
        End If
        ' A lone 千 is 1000, and 2千 becomes 2000.
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "^千$") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "千", "1000")
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(SData, "[2-9]千$") Then
            SData = System.Text.RegularExpressions.Regex.Replace(SData, "千", "000")
        End If


        Return SData
    End Function
#End Region
#Region "コンテクストメニューのイベントハンドラーを追加・削除する"
    ''' <summary>
    ''' Enables WebBrowser1's own context menu when the button is checked and disables it when
    ''' unchecked. The button image changes to match: image 0 when enabled, image 1 when disabled.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If ToolStripButton2.Checked Then
            WebBrowser1.IsWebBrowserContextMenuEnabled = True
            ToolStripButton2.Image = ImageList1.Images(0)
        Else
            WebBrowser1.IsWebBrowserContextMenuEnabled = False
            ToolStripButton2.Image = ImageList1.Images(1)
        End If
    End Sub
#End Region

End Class
