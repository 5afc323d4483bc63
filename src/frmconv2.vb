' Converts colourised law HTML files, chosen from a list, into paged mobile HTML, a table of
' contents, an article index and a plain-text copy. The form lists files from the houritsu data
' folder, and the text box and ten preset radio buttons filter that list. Button1 asks whether to
' also build a cover page, then calls SetFile. SetFile walks the selected items and sets the
' per-law fields (source path, temporary file, output folder) that HtmlConvert and then HtmlCutter
' read, so those two must run in that order after SetFile fills them. HtmlConvert copies the
' source to a temporary file and writes the text version; HtmlCutter splits that temporary file
' into dataN.html pages, writes mokuji.html and midashi.html, and deletes the temporary file.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Public Class frmconv2

    Dim SelLaw As String
    ''' <summary>
    ''' Path of the temporary copy that HtmlConvert writes and HtmlCutter reads and then deletes; it
    ''' is the law name with frmconvm1.Keishiki appended.
    ''' </summary>
    Dim LawName As String
    Dim TextName As String
    Dim HtmlName As String
    ''' <summary>
    ''' Output folder for the law being converted; HtmlConvert creates it when missing and both
    ''' converters write into it.
    ''' </summary>
    Dim FolderName As String
    Dim LN As String
    Dim JWMFolderName As String
    ''' <summary>
    ''' Zero-based position of the law within the current batch, used for three-digit folder names
    ''' when JWMFolderType is not 0.
    ''' </summary>
    Dim LawNo As Integer = 0
    ''' <summary>
    ''' Holds the MsgBox result from Button1; SetFile writes list.html only when it equals Yes and
    ''' stops early on No.
    ''' </summary>
    Public MakeHtml As Byte
    Dim TitleChekcer As Byte = 0
    ''' <summary>
    ''' Builds the file list, clears the filter controls and labels the ten radio buttons from the
    ''' first ten lines of chouri.inf, read as Shift-JIS.
    ''' </summary>
    Private Sub frmconv2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListBox1.Items.Clear()
        ListHtm()
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        RadioButton7.Checked = False
        RadioButton8.Checked = False
        RadioButton9.Checked = False
        RadioButton10.Checked = False
        TextBox1.Text = ""
        ReDim Koumoku(9)
        Dim FilePath As String = frmconvm1.DataFPath + "\chouri.inf"
        Dim I As Byte
        Dim sr As New StreamReader(FilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
        Do Until sr.EndOfStream
            If I > 9 Then
                Exit Do
            Else
                Koumoku(I) = sr.ReadLine()
                I = I + 1
            End If
        Loop
        sr.Close()
        RadioButton1.Text = Koumoku(0)
        RadioButton2.Text = Koumoku(1)
        RadioButton3.Text = Koumoku(2)
        RadioButton4.Text = Koumoku(3)
        RadioButton5.Text = Koumoku(4)
        RadioButton6.Text = Koumoku(5)
        RadioButton7.Text = Koumoku(6)
        RadioButton8.Text = Koumoku(7)
        RadioButton9.Text = Koumoku(8)
        RadioButton10.Text = Koumoku(9)
    End Sub

    ''' <summary>
    ''' Fills ListBox1 with the base names of .htm files in the houritsu folder, skipping hidden
    ''' files and any name containing t, e, m, p, o or a vertical bar in either case, since the
    ''' character class matches each of those single characters.
    ''' </summary>
    Private Sub ListHtm()
        Dim FileExt As String
        Dim FileName As String
        Dim FileCount As Integer
        Dim fileEntry As String
        Dim attr As FileAttributes
        Dim finfo As System.IO.FileInfo

        FileCount = 0

        '存在しない場合は終了
        If Not Directory.Exists(frmconvm1.DataFPath & "\houritsu") Then
            Exit Sub
        End If

        ListBox1.Items.Clear()
        ListBox1.BeginUpdate()

        For Each fileEntry In Directory.GetFiles(frmconvm1.DataFPath & "\houritsu")
            FileName = Path.GetFileNameWithoutExtension(fileEntry)
            FileExt = Path.GetExtension(fileEntry)
            ' The extension test is case-sensitive, so a file ending in .HTM is not listed.
            If FileExt = ".htm" Then
                If Regex.IsMatch(FileName, "[t|e|m|p|o]", RegexOptions.IgnoreCase) Then
                Else
                    '隠し属性を持つフォルダ/ファイルを取得
                    finfo = New System.IO.FileInfo(fileEntry)
                    attr = File.GetAttributes(fileEntry)
                    If (finfo.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
                    Else
                        ListBox1.Items.Add(FileName)
                        FileCount = FileCount + 1
                    End If
                End If
            Else

            End If
        Next

        ListBox1.EndUpdate()
        ' When nothing qualified, the user is told to run the colour conversion first and the form
        ' closes; a missing folder exits earlier without that message.
        If FileCount = 0 Then
            MsgBox("カラー化されたデータがありません。" & vbCrLf & "カラー・データ化処理をしてください。", , "条文調理師")
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Runs the batch only when an item is selected and ConvertType is 1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If ListBox1.SelectedItem = Nothing Then
        Else

            If ConvertType = 1 Then
                ' OkCancel (1) plus AbortRetryIgnore (2) add up to YesNoCancel (3), so the box
                ' offers Yes, No and Cancel, with No as the default button; the result fits in the
                ' Byte field.
                MakeHtml = MsgBox(ListBox1.SelectedItems.Count & " 件を変換します。" & vbCrLf & "表紙も作成しますか。", MsgBoxStyle.OkCancel + MsgBoxStyle.Information + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.DefaultButton2, "条文調理師")
                ' Yes and No both convert; the choice only decides later, in SetFile, whether
                ' list.html is written.
                If MakeHtml = MsgBoxResult.Yes Then
                    'かなチェックへ進む
                    SetFile()

                ElseIf MakeHtml = MsgBoxResult.No Then
                    'かなチェックへ進む
                    SetFile()
                ElseIf MakeHtml = MsgBoxResult.Cancel Then
                    MsgBox("変換はキャンセルされました。", , "条文調理師")
                    Exit Sub
                End If

                ' After conversion the list and filter are cleared and the form is closed before
                ' the completion message appears.
                Cursor = Cursors.WaitCursor
                TextBox1.Text = ""
                ListBox1.Items.Clear()
                Me.Close()
                Cursor = Cursors.Default
                MsgBox("変換終了", , "条文調理師")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list with the same folder, extension, letter and hidden-file rules as ListHtm,
    ''' keeping only names that contain the text box value; an empty value keeps every name, and no
    ''' message or close follows when nothing matches.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim FileCount As Integer = 0
        ' As in ListHtm, without the folder the list stays empty.
        If Not Directory.Exists(frmconvm1.DataFPath & "\houritsu") Then Exit Sub

        ListBox1.Items.Clear()
        ListBox1.BeginUpdate()

        For Each FName As String In Directory.GetFiles(frmconvm1.DataFPath & "\houritsu")
            Dim FileL As Integer = FName.Length
            Dim FileP As Integer = FName.LastIndexOf(".")
            Dim FolderP As Integer = FName.LastIndexOf(Path.DirectorySeparatorChar)
            ' For D:\h\ab.htm the last dot is at 7 and the last separator at 4, so Mid from
            ' position 6 for 2 characters gives ab, and Mid from 9 for 3 characters gives htm.
            Dim FileN As Integer = FileP - FolderP
            Dim FileN2 As String = Mid(FName, FolderP + 2, FileN - 1)
            Dim FileExt As String = Mid(FName, FileP + 2, FileL - FileP - 1)
            ' The extension is compared without its dot and case-sensitively.
            If FileExt = "htm" Then
                If Regex.IsMatch(FileN2, "[t|e|m|p|o]", RegexOptions.IgnoreCase) Then
                Else
                    '隠し属性を持つフォルダを取得
                    Dim finfo As New System.IO.FileInfo(FName)
                    Dim attr As FileAttributes = File.GetAttributes(FName)
                    If (finfo.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
                    Else
                        If FileN2.Contains(TextBox1.Text) Then
                            ListBox1.Items.Add(FileN2)
                        End If
                    End If
                End If
            Else

            End If
        Next

        ListBox1.EndUpdate()
    End Sub

   
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frmconv2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Setting TextBox1.Text raises TextChanged, so choosing a preset refilters the list by that
    ''' label; the handler also runs when a button is unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TextBox1.Text = RadioButton1.Text
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TextBox1.Text = RadioButton2.Text
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TextBox1.Text = RadioButton3.Text
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TextBox1.Text = RadioButton4.Text
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TextBox1.Text = RadioButton5.Text
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        TextBox1.Text = RadioButton6.Text
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        TextBox1.Text = RadioButton7.Text
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        TextBox1.Text = RadioButton8.Text
    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        TextBox1.Text = RadioButton9.Text
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        TextBox1.Text = RadioButton10.Text
    End Sub

    ''' <summary>
    ''' Enables Button1 once something is selected; with no selection, focus returns to the list.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem = Nothing Then
            ListBox1.Focus()
        Else
            Button1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Converts every selected law in turn, advancing the progress bar by one per item, and
    ''' collects one table row per law for the optional cover page list.html.
    ''' </summary>
    Public Sub SetFile()
        Dim LawNews As String
        Dim FileN As String = ""
        ProgressBar1.Maximum = ListBox1.SelectedItems.Count
        ProgressBar1.Value = 0
        LawNo = 0
        For Each LawNews In ListBox1.SelectedItems
            ProgressBar1.Value = ProgressBar1.Value + 1
            LN = LawNews
            LawName = LN & frmconvm1.Keishiki
            TextName = LawNews & ".txt"
            SelLaw = frmconvm1.DataFPath & "\houritsu\" & LawNews & ".htm"
            ' Folder type 0 names the output folder after the law; any other value uses the batch
            ' position padded to three digits, so the third selected law goes to 002.
            Select Case frmconvm1.JWMFolderType
                Case 0
                    FolderName = frmconvm1.ToConvertPath & "\" & LN
                    JWMFolderName = LN
                Case Else
                    FolderName = frmconvm1.ToConvertPath & "\" & LawNo.ToString("d3")
                    JWMFolderName = LawNo.ToString("d3")
            End Select

            ' The row links to that folder's midashi.html, relative to list.html in ToConvertPath.
            FileN = FileN & "<tr><td border: 5px solid>" & LawNews & "</td>" & "<td bgcolor=""#FFFF80""><a href=""./" & JWMFolderName & "/midashi.html"">条文一覧</a></td><tr>"
            ' HtmlConvert must run first: it creates FolderName and the temporary LawName file
            ' that HtmlCutter reads and deletes.
            HtmlConvert(SelLaw)
            HtmlCutter()
            LawNo = LawNo + 1

        Next
        ' Clearing the filter raises TextChanged when the box held text, which rebuilds the list
        ' without the selection.
        TextBox1.Text = ""
        If MakeHtml = vbNo Then
            Exit Sub
        End If
        ' The cover page list.html is written, replacing any earlier one, only when Yes was
        ' chosen.
        If MakeHtml = vbYes Then
            Dim swl As StreamWriter
            swl = New StreamWriter(frmconvm1.ToConvertPath & "\list.html", False, System.Text.Encoding.GetEncoding(SaveFormat))
            swl.WriteLine("<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd""><meta name=""viewport"" content=""width=device-width,user-scalable=yes, initial-scale=1.0, maximum-scale=3.0"" /><html xmlns=""http://www.w3.org/1999/xhtml""><head><meta http-equiv=""Content-Type"" content=""text/html""; charset=""shift_jis"" /><title>条文調理師モバイル</title><style type=""text/css"">table {" & _
                                                                 vbTab & "border-collapse:separate;" & _
                                                                 vbTab & "font-size:small" & _
                                                                 vbTab & "width: 100%;" & _
                                                                 vbTab & "background-color: #EFEBDE;" & _
                                                                 vbTab & "border: 1px solid #b0c1e1;" & _
                                                                 vbTab & "border-spacing: 1px;" & _
                                                                 vbTab & "color: #0000FF;}" & _
                                                                 "td{" & _
                                                                 vbTab & "padding: 3px;" & _
                                                                 vbTab & "line-height: 2em;" & _
                                                                 vbTab & "border-right-width: 1px;" & _
                                                                 vbTab & "border-bottom-width: 1px;" & _
                                                                 vbTab & "border-top-style: none;" & _
                                                                 vbTab & "border-right-style: solid;" & _
                                                                 vbTab & "border-bottom-style: solid;" & _
                                                                 vbTab & "border-left-style: none;" & _
                                                                 vbTab & "border-right-color: #b0c1e1;" & _
                                                                 vbTab & "border-bottom-color: #b0c1e1;" & _
                                                                 "}</style></head><body><table >")
            swl.WriteLine(FileN)
            swl.WriteLine("</table></body></html>")
            swl.Close()
        End If

    End Sub

    ''' <summary>
    ''' Makes two outputs from one pass over the Shift_JIS source: an unchanged copy in the
    ''' temporary LawName file, and a plain-text rendering of the body in FolderName, encoded as
    ''' UTF-8 when frmconv1.CheckBox2 is ticked and as Shift_JIS otherwise.
    ''' </summary>
    Public Sub HtmlConvert(ByVal FName As String)
        Dim KanaFlag As Byte
        Dim JStaffEncode As String
        JStaffEncode = "Shift_JIS"
        If frmconv1.CheckBox2.Checked Then
            JStaffEncode = "UTF-8"
        End If

        If Not Directory.Exists(FolderName) Then
            System.IO.Directory.CreateDirectory(FolderName)
        End If

        Dim sr As New StreamReader(FName, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Dim sw As StreamWriter
        ' HtmlCutter later opens this file with Shift_JIS.
        sw = New StreamWriter(LawName, False, System.Text.Encoding.GetEncoding(SaveFormat))
        Dim sw2 As StreamWriter
        sw2 = New StreamWriter(FolderName & "\" & TextName, False, System.Text.Encoding.GetEncoding(JStaffEncode))
        Dim sb2 As New StringBuilder
        Dim sb3 As New StringBuilder
        Dim CheckStr = ""
        Do Until sr.EndOfStream
            Dim LineStr As String = sr.ReadLine()
            ' Every source line goes to the copy, whatever KanaFlag holds.
            sb2.AppendLine(LineStr)
            CheckStr = LineStr
            ' Lines are rendered as text only while KanaFlag is 1; the flag is updated after this
            ' step, so the line carrying <body> itself is never rendered.
            If KanaFlag = 1 Then
                '以下かな
                CheckStr = Regex.Replace(CheckStr, "<br>", vbCrLf, RegexOptions.IgnoreCase)
                ' Starts a new line before each <div that follows another character; the class
                ' [^\^] needs one preceding non-caret character, so a div at the very start of the
                ' line gets no break.
                CheckStr = Regex.Replace(CheckStr, "([^\^])<div", "$1" & vbCrLf & "<div", RegexOptions.IgnoreCase)
                ' Article-number divs become a diamond marker, and para1 to para7 become indents
                ' of two to eight spaces, one more per level; these run before the general tag
                ' strip, which would otherwise delete them.
                CheckStr = Regex.Replace(CheckStr, "<DIV class=number>", "◆ ", RegexOptions.IgnoreCase)
                CheckStr = Regex.Replace(CheckStr, "<DIV class=para1>", "  ", RegexOptions.IgnoreCase)
                CheckStr = Regex.Replace(CheckStr, "<DIV class=para2>", "   ", RegexOptions.IgnoreCase)
                CheckStr = Regex.Replace(CheckStr, "<DIV class=para3>", "    ", RegexOptions.IgnoreCase)
                CheckStr = Regex.Replace(CheckStr, "<DIV class=para4>", "     ", RegexOptions.IgnoreCase)
                CheckStr = Regex.Replace(CheckStr, "<DIV class=para5>", "      ", RegexOptions.IgnoreCase)
                CheckStr = Regex.Replace(CheckStr, "<DIV class=para6>", "       ", RegexOptions.IgnoreCase)
                CheckStr = Regex.Replace(CheckStr, "<DIV class=para7>", "        ", RegexOptions.IgnoreCase)
                ' Removes every remaining tag; the lazy .+? stops at the first >, so text between
                ' tags on the same line survives.
                CheckStr = Regex.Replace(CheckStr, "<.+?>", "", RegexOptions.IgnoreCase)
                ' Puts a line break before headings such as 第一章 wrapped in full-width spaces; the
                ' class also matches 節, 款, 目 and a vertical bar.
                CheckStr = Regex.Replace(CheckStr, "　(第.+?[章|節|款|目])　", vbCrLf & "　$1　", RegexOptions.IgnoreCase)
                ' Lines carrying the copy notice are left out of the text output.
                If Regex.IsMatch(CheckStr, "カラー化したデータのコピーはできません") Then
                Else
                    sb3.AppendLine(CheckStr)
                End If
            End If


            ' These tests see CheckStr, so within the body they run on the rendered text rather
            ' than on the raw line.
            If Regex.IsMatch(CheckStr, "</body>", RegexOptions.IgnoreCase) Then
                KanaFlag = 0
            ElseIf Regex.IsMatch(CheckStr, "<body>", RegexOptions.IgnoreCase) Then
                KanaFlag = 1
            End If
        Loop

        sr.Close()

        ' Both outputs are buffered and written only after the whole source has been read.
        sw.Write(sb2.ToString)
        sw2.Write(sb3.ToString)
        sw.Close()
        sw2.Close()
    End Sub

    ''' <summary>
    ''' Reads the temporary copy line by line, starting at the first article anchor, and cuts it
    ''' into pages data1.html, data2.html and so on in FolderName; each page is closed at the first
    ''' article heading after its buffer passes frmconvm1.CutSize characters. While cutting, it
    ''' builds mokuji.html, with one link per page giving its first and last article, and
    ''' midashi.html, with one link per article and a short caption, then deletes the temporary
    ''' file.
    ''' </summary>
    Public Sub HtmlCutter()
        ' The page stylesheet takes its three text colours from frmconvm1.Color1 to Color3,
        ' converted to HTML colour strings.
        Dim StrK_Color = "<style type=""text/css"">.t1 { font-size:small; font-family:ＭＳ ゴシック; color:" & System.Drawing.ColorTranslator.ToHtml(frmconvm1.Color1) & ";}.t2 { font-size:x-small; color:" & System.Drawing.ColorTranslator.ToHtml(frmconvm1.Color2) & ";}.t3 { font-size:x-small; font-style:italic; color:" & System.Drawing.ColorTranslator.ToHtml(frmconvm1.Color3) & ";}.u1 { font-size:small;#000000; background-color:#ffb366;}</style>"
        Dim StrK_HE As String = "<html><head><meta name=""viewport"" content=""width=device-width,user-scalable=yes, initial-scale=1.0, maximum-scale=3.0"" /><LINK rel=""stylesheet"" href=""../css/style1.css"" type=""text/css"" />" & StrK_Color & "<META http-equiv=""Content-Type"" content=""text/html""; charset=""" & SaveFormat & """><META http-equiv=""Content-Language"" content=""ja""></head><body>"
        Dim StrK_HF As String = "</body></html>"
        Dim sb As New StringBuilder
        Dim I As Byte = 0
        Dim TContent As Object = 0
        Dim SearchN As String = "" '検索結果を示すための変数
        ' StrName is the first article on the page being built and StrTitle3 the latest heading;
        ' together they form each page's range label.
        Dim StrName As String = "第1条" '
        Dim StrTitle As String = ""
        Dim StrTitle2 As String
        Dim StrTitle3 As String = ""
        Dim StrTitleData As String = ""
        Dim StrTitle3Val1 As Integer = 0
        Dim StrTitle3Val2 As Integer = 0
        Dim StrTitle3Val3 As Integer = 0
        ' Counter numbers the page being built; it is a Byte, so a count above 255 pages
        ' overflows.
        Dim Counter As Byte = 1
        Dim StrMokuji As New StringBuilder
        Dim StrMidashi As New StringBuilder
        ' StrMG2 and ZenG are the links that replace the ▲ and ▼ marks when a page is written.
        Dim StrMG2 As String = "" '前後次へのためのアドレス
        Dim ZenG As String = ""
        Dim StrMG As String = "" '前後次へのためのアドレス
        ' StrMG4 holds the anchor that ▲ targets; its starting value serves until the first cut
        ' replaces it.
        Dim StrMG4 As String = "1000000000000000000000000000000000000000000000000100000000000000000000000000000" '前後次へのためのアドレス
        Dim StrTContent As Byte = 0
        ' Both index files start with the law name and a link to each other.
        StrMokuji.AppendLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN""><html><head><meta name=""viewport"" content=""width=device-width,user-scalable=yes, initial-scale=1.0, maximum-scale=3.0"" /><LINK rel=""stylesheet"" href=""../css/style1.css"" type=""text/css"" /><META http-equiv=""Content-Type"" content=""text/html""; charset=""shift_jis""><META http-equiv=""Content-Language"" content=""ja""></head><body><p>" & LN & "</p>目 次<br />" & "→<a href=""midashi.html"" >●条文番号一覧</a><br />")
        StrMidashi.AppendLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN""><html><head><meta name=""viewport"" content=""width=device-width,user-scalable=yes, initial-scale=1.0, maximum-scale=3.0"" /><LINK rel=""stylesheet"" href=""../css/style1.css"" type=""text/css"" /><META http-equiv=""Content-Type"" content=""text/html""; charset=""" & SaveFormat & """><META http-equiv=""Content-Language"" content=""ja""></head><body><p>" & LN & "</p>条文番号一覧<br />→<a href=""mokuji.html"" >●目 次</a><br />")
        Dim sr As New StreamReader(LawName, System.Text.Encoding.GetEncoding("Shift_JIS"))

        ' The ★ in the page header is a placeholder, swapped for the article range label when the
        ' page is written.
        sb.AppendLine("<p>" & LN & "★</p>")
        ' Captions longer than this plus two, that is over 16 characters, are cut to 14 characters
        ' followed by an ellipsis.
        StrTContent = 14

        Do Until sr.EndOfStream
            StrTitle = sr.ReadLine '読み込みデータ

            ' StrTitle2 keeps the value derived from the previous line; after a cut it serves as
            ' the anchor of the 前へ link.
            StrTitle2 = SearchN
            ' Keeps the digits after the last name= up to the next >, with any text before the
            ' first < left in front; a line with no match comes back unchanged.
            SearchN = Regex.Replace(StrTitle, "(<.+name=)([0-9].+?)(>.+)", "$2", RegexOptions.IgnoreCase)

            ' The anchor digits hold the article number at positions 46-50, its branch at 51-53
            ' and sub-branch at 54-56. "00012", "003", "000" give 12, 3 and 0, shown below as
            ' 第12条の3.
            StrTitle3Val1 = Val(Mid(SearchN, 46, 5))
            StrTitle3Val2 = Val(Mid(SearchN, 51, 3))
            StrTitle3Val3 = Val(Mid(SearchN, 54, 3))

            ' Copying begins at the first line holding an anchor whose name starts with 100,
            ' matched in either case.
            If I = 0 Then
                If Regex.IsMatch(StrTitle, "<A name=100", RegexOptions.IgnoreCase) Then
                    I = 1
                ElseIf Regex.IsMatch(StrTitle, "arttitle><A name=100", RegexOptions.IgnoreCase) Then
                    I = 1
                End If
            Else
                ' From then on, a line containing the copy notice ends the cut, and that line is
                ' added to no page.
                If Regex.IsMatch(StrTitle, "カラー化したデータのコピー", RegexOptions.IgnoreCase) Then
                    I = 3
                End If

            End If

            If I = 1 Then
                ' Only article headings can start a new page or add an index entry; all other
                ' lines go straight into the current page.
                If Regex.IsMatch(StrTitle, "arttitle><A name", RegexOptions.IgnoreCase) Then
                    ' The greedy first group leaves the last full-width bracketed span that still
                    ' has text after it; brackets and tags are then removed, so （目的） ends as (目的).
                    StrTitleData = Regex.Replace(StrTitle, "(^.+)(（.+）)(.+$)", "$2")
                    StrTitleData = Replace(StrTitleData, "（", "")
                    StrTitleData = Replace(StrTitleData, "）", "")
                    StrTitleData = Trim(Regex.Replace(StrTitleData, "<.+?>", "", RegexOptions.IgnoreCase))
                    ' A 20-character caption becomes its first 14 characters plus ...; a caption
                    ' of 16 characters or fewer is kept whole.
                    If StrTitleData.Length > StrTContent + 2 Then
                        StrTitleData = " (" & Microsoft.VisualBasic.Left(StrTitleData, StrTContent) & "...)"
                    Else
                        StrTitleData = " (" & StrTitleData & ")"
                    End If

                    ' The cut is checked only at headings, and the buffer is measured in
                    ' characters including markup, so a page can run past CutSize by the length of
                    ' the article it is finishing.
                    If sb.Length > frmconvm1.CutSize Then
                        TContent = 1
                        '分割へ進む
                        Dim swocal As StreamWriter = New StreamWriter(FolderName & "\data" & Counter & ".html", False, System.Text.Encoding.GetEncoding(SaveFormat))
                        ' The label runs from the page's first article to the last heading placed
                        ' on it, for example 【第1条 － 第9条】.
                        StrMG = "【" & StrName & " － "
                        StrMG = StrMG & StrTitle3 & "】"
                        ' The ▲ added here and every ▲ and ▼ in the nav lines are replaced just
                        ' below, so all ▲ marks on one page get the same link, and so do all ▼
                        ' marks.
                        sb.AppendLine("</p>▲ <a href=""data" & Counter + 1 & ".html"">次へ</a>")
                        sb.Replace("★", StrMG)
                        sb.Replace("▲", StrMG2)
                        sb.Replace("▼", ZenG)
                        swocal.WriteLine(StrK_HE)
                        swocal.WriteLine(sb.ToString)
                        swocal.WriteLine("</p><a href=""data" & Counter + 1 & ".html"">次へ</a>")
                        swocal.WriteLine(StrK_HF)
                        swocal.Close()
                        ' One table-of-contents entry per finished page.
                        StrMokuji.Append("<a href=""data")
                        StrMokuji.Append(Counter)
                        StrMokuji.Append(".html""> ")
                        StrMokuji.Append(StrName & " － " & StrTitle3)
                        StrMokuji.AppendLine("</a><br />")
                        ' Numbers 7, 0, 0 give 第7条, and 7, 2, 1 give 第7条の2の1; the same choice is
                        ' repeated for StrName and in the non-cut branch.
                        If StrTitle3Val3 = 0 Then
                            If StrTitle3Val2 = 0 Then
                                StrTitle3 = "第" & StrTitle3Val1 & "条"
                            Else
                                StrTitle3 = "第" & StrTitle3Val1 & "条の" & StrTitle3Val2
                            End If
                        Else
                            StrTitle3 = "第" & StrTitle3Val1 & "条の" & StrTitle3Val2 & "の" & StrTitle3Val3
                        End If
                        ' The heading that caused the cut opens the next page, so its index entry
                        ' points to the new Counter.
                        Counter += 1
                        StrMidashi.AppendLine("<a href=""data" & Counter & ".html#" & SearchN & """>" & StrTitle3 & StrTitleData & "</a><br />")

                        ' Resetting StrMG2 lets the next heading on the new page rebuild the ▲
                        ' link; StrMG4 now targets this first heading.
                        StrMG2 = ""
                        StrMG4 = SearchN
                        sb.Remove(0, sb.Length)
                        sb.AppendLine("<p>" & LN & "★</p>")

                        ' The 前へ link returns to the previous page, at the anchor taken from the
                        ' line read before this heading.
                        sb.AppendLine("<a href=""data" & Counter - 1 & ".html#" & StrTitle2 & """>前へ</a>")
                        sb.AppendLine("<br /><font size=""xsmall"" ><a href=""mokuji.html"" >目 次</a>  <a href=""midashi.html"" >条文番号一覧</a> ▲ ▼</font>")
                        If StrTitle3Val3 = 0 Then
                            If StrTitle3Val2 = 0 Then
                                StrName = "第" & StrTitle3Val1 & "条"
                            Else
                                StrName = "第" & StrTitle3Val1 & "条の" & StrTitle3Val2
                            End If
                        Else
                            StrName = "第" & StrTitle3Val1 & "条の" & StrTitle3Val2 & "の" & StrTitle3Val3
                        End If

                        ' The heading line goes in after the new page header and the nav line.
                        sb.AppendLine(StrTitle) '最初の行を書き込む
                    Else
                        ' Each heading is preceded by a nav line with the index links and the ▲ ▼
                        ' marks.
                        sb.AppendLine("<br /><font size=""xsmall"" ><a href=""mokuji.html"" >目 次</a>  <a href=""midashi.html"" >条文番号一覧</a> ▲ ▼</font>")
                        sb.AppendLine(StrTitle) '最初の行を書き込む
                        ' ZenG is overwritten at each heading, so ▼ on a page links to the last
                        ' heading that passed through this branch.
                        ZenG = "<a href=""#" & SearchN & """>▼</a>"
                        If StrTitle3Val3 = 0 Then
                            If StrTitle3Val2 = 0 Then
                                StrTitle3 = "第" & StrTitle3Val1 & "条"
                            Else
                                StrTitle3 = "第" & StrTitle3Val1 & "条の" & StrTitle3Val2
                            End If
                        Else
                            StrTitle3 = "第" & StrTitle3Val1 & "条の" & StrTitle3Val2 & "の" & StrTitle3Val3
                        End If

                        ' Built once per page from StrMG4, pointing ▲ at that anchor in the
                        ' current data page.
                        If StrMG2 = "" Then
                            StrMG2 = "<a href=""#" & StrMG4 & """>▲</a>"
                            StrMG2 = "<a href=""data" & Counter & ".html#" & StrMG4 & """>▲</a>"
                        End If

                        ' StrMG keeps the opening of the range label, so the final page can finish
                        ' it with 最後】, giving for example 【第30条 － 最後】.
                        StrMG = "【" & StrTitle3 & " － "
                        '目次を書く

                        StrMidashi.AppendLine("<a href=""data" & Counter & ".html#" & SearchN & """>" & StrTitle3 & StrTitleData & "</a><br />")

                    End If

                Else
                    sb.AppendLine(StrTitle)
                End If

            ElseIf I = 3 Then

                ' Only this branch writes the last page and closes both index files, after which
                ' the loop ends.
                Dim swocal As StreamWriter = New StreamWriter(FolderName & "\data" & Counter & ".html", False, System.Text.Encoding.GetEncoding(SaveFormat))

                StrMG = StrMG & "最後】"
                sb.AppendLine("▲")
                sb.Replace("★", StrMG)
                sb.Replace("▲", StrMG2)
                sb.Replace("▼", ZenG)
                If TContent = 0 Then
                    swocal.WriteLine(StrK_HE)
                    swocal.WriteLine(sb.ToString)
                    swocal.WriteLine(StrK_HF)
                Else
                    swocal.WriteLine(StrK_HE)
                    swocal.WriteLine(sb.ToString)
                    swocal.WriteLine(StrK_HF)
                End If
                swocal.Close()
                StrMokuji.Append("<a href=""data")
                StrMokuji.Append(Counter)
                StrMokuji.Append(".html""> ")
                StrMokuji.Append(StrName & " － " & StrTitle3)
                ' The last contents entry is followed by a small footer with the Windows user
                ' domain, the user name, and the current date and time.
                StrMokuji.AppendLine("</a><br /><br /><font size=""1"">No221201" & SystemInformation.UserDomainName & "_" & SystemInformation.UserName & "<br />" & Date.Today & " " & TimeOfDay & "</font></body></html>")
                StrMidashi.AppendLine("</body></html>") '目次のエンド！
                Exit Do
            End If
            ' With frmconvm1.Fusoku set to 1, an anchor named with this prefix also ends the cut;
            ' the flag takes effect on the next pass, which reads one more line and writes the
            ' page without it.
            If frmconvm1.Fusoku = 1 Then
                If Regex.IsMatch(StrTitle, "A name=500000000", RegexOptions.IgnoreCase) Then
                    I = 3
                End If
            End If

        Loop

        sr.Close()

        ' The index files are written after the loop, replacing any earlier ones.
        Dim swm As StreamWriter = New StreamWriter(FolderName & "\mokuji.html", False, System.Text.Encoding.GetEncoding(SaveFormat))
        swm.Write(StrMokuji.ToString)
        swm.Close()

        Dim swmk As StreamWriter = New StreamWriter(FolderName & "\midashi.html", False, System.Text.Encoding.GetEncoding(SaveFormat))
        swmk.Write(StrMidashi.ToString)
        swmk.Close()

        '一時ファイル削除
        File.Delete(LawName)

    End Sub

    ''' <summary>
    ''' Clears the selection without touching the list or the filter.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ListBox1.SelectedItems.Clear()
    End Sub
End Class
