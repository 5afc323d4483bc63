' Turns a law citation copied to the clipboard into an anchor inside the current tab's statute
' page and opens a viewer form. The clipboard text is cleaned, split into a law-name prefix and a
' citation body, and the body is parsed by an ordered cascade of regular expressions into article,
' branch, sub-branch, paragraph, item and sub-item numbers. The numbers are zero-padded to fixed
' widths and joined into one code. The method shares state with the rest of the form through
' DataType, CBDataF, CHouName, LocalAdd and CBAD, which it writes, and CBCheck, TabHouPath and
' TabNo, which it reads.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each citation part is kept as a string in a Local…N variable until the padding step, so the
    ''' kanji and digit paths can share the same padding code.
    ''' </summary>
    Private Sub ChotoMi()
        'ChotoMiツール的な条文表示

        Dim CBDataN As String
        Dim CBData As String = ""
        Dim LocalGMJ As String
        ' These Byte variables receive the character counts of the parsed parts, which set how
        ' many zeros each part needs.
        Dim LocalDan As Byte
        Dim LocalDanN As String
        Dim LocalC As Byte
        Dim LocalCN As String
        Dim LocalK As Byte
        Dim LocalKN As String
        Dim LocalGO As Byte
        Dim LocalGON As String
        Dim LocalM As Byte
        Dim LocalMN As String
        Dim LocalGM As Byte
        ' Set to 1 only by the Arabic-numeral branch, which already yields ASCII digits, so the
        ' Suji pass below is skipped for it.
        Dim DigitCitation As Byte = 0

        CBData = ""

        ' Clipboard.GetText returns an empty string when the clipboard holds no text.
        CBData = Clipboard.GetText()

        ' In VB, comparing a String with Nothing is also true for an empty string, so both an
        ' empty clipboard and non-text data stop here.
        If CBData = Nothing Then
            MsgBox("クリップボードが空かテキスト以外のデータです。", , "条文調理師")
            Exit Sub
        End If

        '括弧処理
        CBData = Regex.Replace(CBData, "\(.+?\)", "")
        ' Full-width parentheses and double angle brackets use .*?, so empty pairs are removed
        ' too, while the half-width pattern above needs at least one character inside. Each lazy
        ' match removes one pair at a time.
        CBData = Regex.Replace(CBData, "（.*?）", "")
        CBData = Regex.Replace(CBData, "《.*?》", "")
        ' Trim only affects the ends, so the two replacements below remove the half-width and
        ' full-width spaces inside the citation.
        CBData = Trim(CBData)
        CBData = Regex.Replace(CBData, " ", "", RegexOptions.IgnoreCase)
        CBData = Regex.Replace(CBData, "　", "", RegexOptions.IgnoreCase)
        ' Dropping 各号 lets a citation ending in it parse as the bare article or paragraph in front
        ' of it.
        CBData = Regex.Replace(CBData, "各号", "", RegexOptions.IgnoreCase)

        ' Gate for every later branch: some text must sit between a 第 and a later 条, otherwise
        ' nothing is parsed.
        If Not (Regex.IsMatch(CBData, "第.+条")) Then
            MsgBox("選択した文字列が検索の要件を満たしていません。" & vbCrLf & "選択文字列：" & CBData, , "条文調理師")
            Exit Sub
        End If

        ' DataType records which prefix form was found: 1 for a bare citation, 2 for a named law,
        ' 3 for 同法. It is read again when choosing which form to show.
        If Regex.IsMatch(CBData, "^第") Then

            CBDataN = CBData
            DataType = 1

        ElseIf Regex.IsMatch(CBData, "^法第") Or Regex.IsMatch(CBData, "^令第") Or Regex.IsMatch(CBData, "^令第") Then

            ' A single-character prefix 法 or 令 becomes the law name, and the body starts at the
            ' second character with its 第.
            DataType = 2
            CBDataF = Microsoft.VisualBasic.Left(CBData, 1)
            CBDataN = Mid(CBData, 2)
            CHouName = CBDataF

        ElseIf Regex.IsMatch(CBData, "^同法第") Then

            ' The two-character prefix 同法 is split off the same way, with the body starting at the
            ' third character.
            DataType = 3
            CBDataF = Microsoft.VisualBasic.Left(CBData, 2)
            CBDataN = Mid(CBData, 3)
            CHouName = CBDataF

        Else
            DataType = 2
            ' The greedy ^.+ makes the split fall at the last law-type character that is directly
            ' followed by 第. For example, 所得税法施行令第十条 gives CBDataF 所得税法施行令 and CBDataN 第十条, not a
            ' split after the earlier 法.
            CBDataN = Regex.Replace(CBData, "(^.+[法|令|則|抄|律])(第.+$)", "$2")
            CBDataF = Regex.Replace(CBData, "(^.+[法|令|則|抄|律])(第.+$)", "$1")
            CHouName = CBDataF
        End If

        ' Every part starts as "0", so a part a branch does not fill is padded to all zeros later.
        ' The paragraph's "0" is also what the paragraph default below tests for.
        LocalGMJ = 0
        LocalDanN = 0
        LocalCN = 0
        LocalKN = 0
        LocalGON = 0

        LocalMN = 0

        ' The branches run from the longest form to the shortest, so a citation is caught by the
        ' first pattern that lists all of its parts. Paragraph and item groups accept only 一 to 十
        ' (for example 二十三), while article and branch groups also allow 百 and 千. Each Replace
        ' keeps any text before 第 and drops the rest through the trailing .*.
        If Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
            LocalCN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
            LocalKN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$5")
            LocalMN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$6")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*") Then
            ' The test pattern includes 号, but the extraction patterns stop at the item group and
            ' let .* swallow 号, so the captured groups are the same.
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$2")
            LocalCN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$3")
            LocalKN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$4")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+).*", "$5")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*", "$2")
            LocalCN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*", "$3")
            LocalKN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項.*", "$4")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*") And Not Regex.IsMatch(CBDataN, "号") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$2")
            LocalCN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$3")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
            LocalKN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")
            LocalMN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$5")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$2")
            LocalKN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$3")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$4")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十]+)第([一二三四五六七八九十]+)項.*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十]+)第([一二三四五六七八九十]+)項.*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十]+)第([一二三四五六七八九十]+)項.*", "$2")
            LocalKN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十]+)第([一二三四五六七八九十]+)項.*", "$3")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*") And Not Regex.IsMatch(CBDataN, "号") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*", "$2")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
            LocalKN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
            LocalMN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")


        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$1")
            LocalKN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$2")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項第([一二三四五六七八九十]+)号.*", "$3")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項.*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項.*", "$1")
            LocalKN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)項.*", "$2")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
            LocalCN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")
            LocalMN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$5")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$2")
            LocalCN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$3")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$4")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$2")
            LocalCN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)の([一二三四五六七八九十百千]+).*", "$3")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")
            LocalMN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$4")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$2")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+)第([一二三四五六七八九十]+)号.*", "$3")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*", "$1")
            LocalDanN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条の([一二三四五六七八九十百千]+).*", "$2")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$1")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$2")
            LocalMN = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号の([一二三四五六七八九十百千]+).*", "$3")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号.*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号.*", "$1")
            LocalGON = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条第([一二三四五六七八九十]+)号.*", "$2")

        ElseIf Regex.IsMatch(CBDataN, "第([一二三四五六七八九十百千]+)条.*") Then
            LocalGMJ = Regex.Replace(CBDataN, "第([一二三四五六七八九十百千]+)条.*", "$1")


        ElseIf Regex.IsMatch(CBDataN, "第[0-9０-９]+条") Then
            'アラビア数字で条文表記されている場合の処理

            DigitCitation = 1

            ' Full-width digits are mapped to ASCII, so every captured part is ASCII digits and
            ' can go straight to padding. For example, 第１２条第３項 becomes 第12条第3項, which the
            ' 第(\d+)条第(\d+)項 branch splits into article 12 and paragraph 3.
            CBDataN = Replace(CBDataN, "１", "1")
            CBDataN = Replace(CBDataN, "２", "2")
            CBDataN = Replace(CBDataN, "３", "3")
            CBDataN = Replace(CBDataN, "４", "4")
            CBDataN = Replace(CBDataN, "５", "5")
            CBDataN = Replace(CBDataN, "６", "6")
            CBDataN = Replace(CBDataN, "７", "7")
            CBDataN = Replace(CBDataN, "８", "8")
            CBDataN = Replace(CBDataN, "９", "9")
            CBDataN = Replace(CBDataN, "０", "0")

            ' This uses the same longest-first order as the kanji cascade, with \d+ groups in
            ' place of the numeral classes.
            If Regex.IsMatch(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+)") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$1")
                LocalDanN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$2")
                LocalCN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$3")
                LocalKN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$4")
                LocalGON = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$5")
                LocalMN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$6")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$1")
                LocalDanN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$2")
                LocalCN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$3")
                LocalKN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$4")
                LocalGON = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項第(\d+)号.*", "$5")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項.*", "$1")
                LocalDanN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項.*", "$2")
                LocalCN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項.*", "$3")
                LocalKN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+)第(\d+)項.*", "$4")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条の(\d+)の(\d+)") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+).*", "$1")
                LocalDanN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+).*", "$2")
                LocalCN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)の(\d+).*", "$3")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+)") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$1")
                LocalDanN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$2")
                LocalKN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$3")
                LocalGON = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$4")
                LocalMN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号の(\d+).*", "$5")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号.*", "$1")
                LocalDanN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号.*", "$2")
                LocalKN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号.*", "$3")
                LocalGON = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項第(\d+)号.*", "$4")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条の(\d+)第(\d+)項") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項.*", "$1")
                LocalDanN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項.*", "$2")
                LocalKN = Regex.Replace(CBDataN, "第(\d+)条の(\d+)第(\d+)項.*", "$3")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条の(\d+)") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条の(\d+).*", "$1")
                LocalDanN = Regex.Replace(CBDataN, "第(\d+)条の(\d+).*", "$2")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条第(\d+)項第(\d+)号の(\d+)") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条第(\d+)項第(\d+)号の(\d+).*", "$1")
                LocalKN = Regex.Replace(CBDataN, "第(\d+)条第(\d+)項第(\d+)号の(\d+).*", "$2")
                LocalGON = Regex.Replace(CBDataN, "第(\d+)条第(\d+)項第(\d+)号の(\d+).*", "$3")
                LocalMN = Regex.Replace(CBDataN, "第(\d+)条第(\d+)項第(\d+)号の(\d+).*", "$4")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条第(\d+)項第(\d+)号") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条第(\d+)項第(\d+)号.*", "$1")
                LocalKN = Regex.Replace(CBDataN, "第(\d+)条第(\d+)項第(\d+)号.*", "$2")
                LocalGON = Regex.Replace(CBDataN, "第(\d+)条第(\d+)項第(\d+)号.*", "$3")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条第(\d+)項") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)条第(\d+)項.*", "$1")
                LocalKN = Regex.Replace(CBDataN, "第(\d+)条第(\d+)項.*", "$2")

            ElseIf Regex.IsMatch(CBDataN, "第(\d+)条") Then
                LocalGMJ = Regex.Replace(CBDataN, "第(\d+)?条.*", "$1")

            End If

        Else
            ' No pattern matched, for example when the text between 第 and 条 is neither kanji
            ' numerals nor digits. The message shows the body text and parsing stops.
            MsgBox("「 " & CBDataN & " 」" & vbCrLf & "は、表示できません。")
            Exit Sub
        End If

        'アラビア数字で条文表記がされていない場合の処理
        If DigitCitation = 0 Then

            ' Every part, including the untouched "0" values, goes through Suji. Its results must
            ' be numeric text for the CDbl checks below to succeed.
            LocalGMJ = Suji(LocalGMJ)
            LocalDanN = Suji(LocalDanN)
            LocalCN = Suji(LocalCN)
            LocalKN = Suji(LocalKN)
            LocalGON = Suji(LocalGON)
            LocalMN = Suji(LocalMN)

        End If

        Try

            ' A citation with an article and an item but no paragraph gets paragraph 1; for
            ' example, 第五条第三号 is treated as 第五条第一項第三号. VB's And does not short-circuit, so all
            ' three CDbl calls run, and any non-numeric part raises the exception handled below.
            If CDbl(LocalKN) = 0 And CDbl(LocalGMJ) > 0 And CDbl(LocalGON) > 0 Then
                LocalKN = 1
            End If
        Catch ex As Exception
            MsgBox("法律名・条文番号の指定が不正です。")
            Exit Sub
        End Try

        ' The lengths are taken after the paragraph default, so a defaulted "1" counts as one
        ' digit.
        LocalGM = Len(LocalGMJ)
        LocalDan = Len(LocalDanN)
        LocalC = Len(LocalCN)
        LocalK = Len(LocalKN)
        LocalGO = Len(LocalGON)
        LocalM = Len(LocalMN)

        ' Each part is left-padded to a fixed width: article 4, branch 3, sub-branch 3, paragraph
        ' 5, item 9, sub-item 3. A part must have no more digits than its width, because StrDup
        ' rejects a negative count. For example, article "12" becomes the fixed prefix followed by
        ' 0012.
        LocalGMJ = "1000000000000000000000000000000000000000000000" & StrDup(4 - LocalGM, "0") & LocalGMJ
        LocalDanN = StrDup(3 - LocalDan, "0") & LocalDanN
        LocalCN = StrDup(3 - LocalC, "0") & LocalCN
        LocalKN = StrDup(5 - LocalK, "0") & LocalKN
        LocalGON = StrDup(9 - LocalGO, "0") & LocalGON
        LocalMN = StrDup(3 - LocalM, "0") & LocalMN


        ' Six zeros close the code. For 第12条第3項 the part after the article is 000 000 00003
        ' 000000000 000 000000, with no spaces.
        LocalAdd = LocalGMJ & LocalDanN & LocalCN & LocalKN & LocalGON & LocalMN & "000000"

        ' The same code is appended after # to the path of the active tab's entry in TabHouPath
        ' (index TabNo - 1), forming a URL with a fragment.
        CBAD = TabHouPath(TabNo - 1) & "#" & LocalGMJ & LocalDanN & LocalCN & LocalKN & LocalGON & LocalMN & "000000"


        'フォーム枚数の指定
        If CBCheck = 0 Then


            ' With CBCheck at 0, DataType picks the target. A bare citation has no law name, so it
            ' is resolved against the page of the current tab.
            If DataType = 1 Then

                Form10.Show()
                Form10.TopLevel = True
                Form10.Activate()
                ' Navigating to CBAD moves the browser to the fragment built above. The combo box
                ' is then hidden and disabled for this view.
                Form10.WebBrowser1.Navigate(CBAD)
                Form10.ToolStripComboBox1.Visible = False
                Form10.ToolStripComboBox1.Enabled = False

            ElseIf DataType = 2 Then

                ' The Nothing comparison is also true when CBDataF is an empty string, so an empty
                ' prefix stops here with a message.
                If CBDataF = Nothing Then
                    MsgBox("法令名が適正に取得されていません。", , "条文調理師")
                    Exit Sub
                Else

                    ' For a named law, Form10 is shown and brought to top level, but no navigation
                    ' is made here.
                    Form10.Show()
                    Form10.TopLevel = True

                End If

            ElseIf DataType = 3 Then
                ' A 同法 citation opens Form19.
                Form19.Show()
            End If

        ElseIf CBCheck = 1 Then

            ' With CBCheck at 1, Form19 opens whatever the DataType.
            Form19.Show()

        End If

        ' The clipboard is emptied only on paths that reach this line. A later run with nothing
        ' newly copied then stops at the empty-clipboard check.
        Clipboard.SetDataObject("")

    End Sub

End Class
