' Shows a side panel beside Form1 that lists the .htm files in the houritsu data folder related to
' the law open in TWebBrowser, and turns a chosen file into a page of links. Load sizes the panel
' and fills the combo box from TWebBrowser's document title. Picking an item reads that file as
' Shift-JIS, writes TempRel.htm with one link per matching item line, and shows it in WebBrowser1.
' Each link points into the chosen file by anchor, so the back button returns to the list.
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO

Public Class Form16
    ''' <summary>
    ''' Set together on each selection: HouName is the file name without extension, Fname its full
    ''' path.
    ''' </summary>
    Dim Fname As String
    Dim HouName As String
    Dim URL As Uri

    Private Sub Form16_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim W As Integer = Form1.ClientSize.Width
        Dim H As Integer = Form1.ClientSize.Height
        Dim X0 As Integer = Form1.Location.X
        Dim y0 As Integer = Form1.Location.Y
        Dim X As Integer
        ' The panel takes a quarter of Form1's client width, but never less than 730; e.g. a width
        ' of 2000 gives 500, raised to 730, so X = X0 + 2000 - 730 and the panel sits at Form1's
        ' right edge.
        Dim Width As Integer = Int(w * 0.25)
        If Width < 730 Then
            Width = 730
        End If
        X = X0 + W - Width
        ' Shifted 8 pixels right and down, with height equal to Form1's client height.
        Me.SetBounds(X + 8, y0 + 8, Width, H)

        Dim fn As String = TWebBrowser.DocumentTitle
        Dim name As String = ""
        Dim inFName As String = ""
        Dim ext As String = ""

        'コンボボックスにアイテムをセット
        ToolStripComboBox1.Items.Clear()
        ToolStripComboBox1.Text = ""
        For Each inFName In Directory.GetFiles(DataFolderPath & "houritsu")
            Dim fi As New FileInfo(inFName)
            Dim kaisetsuFN As String = ""
            name = Path.GetFileNameWithoutExtension(inFName)
            ext = Path.GetExtension(inFName)
            ' Strips the φ mark and the 施行令 and 施行規則 suffixes, so a regulation's title reduces to
            ' a name that also matches its parent law's files.
            fn = Replace(fn, "φ", "")
            fn = Replace(fn, "施行令", "")
            fn = Replace(fn, "施行規則", "")
            fn = Replace(fn, "施行令(", "(")
            fn = Replace(fn, "法律の施行に関する政令(", "法律(")
            fn = Replace(fn, "法律の施行に関する省令(", "法律(")
            ' Hidden files are never listed.
            If (fi.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
                '非表示であれば何もしない
            Else
                If ext = ".htm" Then
                    ' A file is listed when its name contains the reduced title; for 会社法, files
                    ' with 会社計算 in the name are added too.
                    If name.Contains(fn) Then
                        ToolStripComboBox1.Items.Add(name)
                    End If
                    If fn = "会社法" Then
                        If name.Contains("会社計算") Then
                            ToolStripComboBox1.Items.Add(name)
                        End If
                    End If
                End If
            End If
        Next

        ' Opens the list so the user can pick at once.
        ToolStripComboBox1.DroppedDown = True
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Returns from a followed link to the generated list.
        WebBrowser1.GoBack()
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        HouName = ToolStripComboBox1.SelectedItem
        Fname = DataFolderPath & "houritsu\" & HouName & ".htm"

        ' TempRel.htm is overwritten on every selection and written in the same Shift-JIS encoding
        ' as the source.
        Dim TmpF As String = DataFolderPath & "houritsu\TempRel.htm"
        Dim koumoku As String
        Dim myEnc As Encoding = Encoding.GetEncoding("Shift-JIS")
        Dim Instream As New System.IO.StreamReader(Fname, myEnc)
        Dim osr As System.IO.StreamWriter = New StreamWriter(TmpF, False, myEnc)
        Dim mystr As String
        Dim header As String
        Dim header2 As String = ""
        Dim htmlbody As String = ""
        Dim footer As String
        Dim m As String = ""
        Dim rtext As String = ""
        Dim Jo As Integer = 0
        Dim Ou As Integer = 0
        Dim Ko As Integer = 0
        Dim Go As String = ""
        Dim ruilei As String = ""
        ' The first three characters of the title serve as a second accepted prefix for item text.
        Dim rui As String = Strings.Left(TWebBrowser.DocumentTitle, 3)

        header = ""
        header2 = ""
        header = header & "<html><head><style type=" & Chr(34) & "text/css" & Chr(34) & "><!--BODY { line-height:1.6em; }</style>"
        header2 = "</head>" & "<body>"

        ' htmlbody is still empty here, so the footer is just the closing tags.
        footer = htmlbody & "</body></html>"
        osr.WriteLine(header & header2)

        Do
            mystr = Instream.ReadLine()

            ' Only lines containing class=item are examined; the rest jump to REC, the loop test.
            If Not System.Text.RegularExpressions.Regex.IsMatch(mystr, "class=item", RegexOptions.IgnoreCase) Then
                GoTo REC
            End If

            '▼koumokuをセット
            koumoku = System.Text.RegularExpressions.Regex.Match(mystr, "<A name=.+?>", RegexOptions.IgnoreCase).ToString
            ' The anchor name comes from the first <A name=...> tag, with the prefix and '>'
            ' stripped; lines without one are skipped.
            koumoku = System.Text.RegularExpressions.Regex.Replace(koumoku, "<a name=", "", RegexOptions.IgnoreCase)
            koumoku = System.Text.RegularExpressions.Regex.Replace(koumoku, ">", "", RegexOptions.IgnoreCase)
            If koumoku = "" Then GoTo REC

            ' Only anchor names whose first character equals 1 are treated as items.
            If Strings.Left(koumoku, 1) = 1 Then
                '項目毎に設定
                rtext = Mid(koumoku, 11, 46)
                ' Fixed positions in the anchor name: Jo is characters 46–50, Ou 51–53, Ko 54–56
                ' and Kou 57–61, each read with Val.
                ruilei = Mid(koumoku, 57, 8)
                Jo = Val(Mid(rtext, 36, 5))
                Ou = Val(Mid(rtext, 41, 3))
                Ko = Val(Mid(rtext, 44, 3))
                Dim Kou As Integer = Val(Strings.Left(ruilei, 5))

                ' E.g. Jo=12, Ou=0, Ko=0, Kou=3 gives 12条3項; Ou=2 gives 12条の2 3項; adding Ko=1
                ' gives 12条の2の1 3項.
                If Ko = 0 And Ou = 0 Then
                    Go = Jo & "条" & Kou & "項"
                ElseIf Ko = 0 And Ou > 0 Then
                    Go = Jo & "条の" & Ou & " " & Kou & "項"
                ElseIf Ko > 0 Then
                    Go = Jo & "条の" & Ou & "の" & Ko & " " & Kou & "項"
                End If

                '余分なタグ等の処理
                mystr = System.Text.RegularExpressions.Regex.Replace(mystr, "<a name.+?</a>", "", RegexOptions.IgnoreCase)
                ' Bold text and b-class spans are removed with their content, then every remaining
                ' tag, leaving plain item text.
                mystr = System.Text.RegularExpressions.Regex.Replace(mystr, "<b>.+?</b>", "", RegexOptions.IgnoreCase)
                mystr = System.Text.RegularExpressions.Regex.Replace(mystr, "<span class=b>.+?</span>", "", RegexOptions.IgnoreCase)
                mystr = System.Text.RegularExpressions.Regex.Replace(mystr, "<span class=" & Chr(34) & "b" & Chr(34) & ">.+?</span>", "", RegexOptions.IgnoreCase)
                mystr = System.Text.RegularExpressions.Regex.Replace(mystr, "<.+?>", "", RegexOptions.IgnoreCase)
                mystr = Trim(mystr)

                ' Kept only when the text starts with 施, 法, 令 or '|' (all in the character class),
                ' or with the title prefix rui.
                If System.Text.RegularExpressions.Regex.IsMatch(mystr, "^[施|法|令]") Or _
                    System.Text.RegularExpressions.Regex.IsMatch(mystr, "^" & Regex.Escape(rui) & "") Then
                    mystr = Strings.Left(mystr, 50)
                    ' The text, cut to 50 characters, goes to KSChange through KanSanOut, and the
                    ' result is read back from KanSanIn.
                    KanSanOut = mystr
                    KSChange()
                    mystr = KanSanIn
                    Dim Len As Byte = Strings.Len(mystr)
                    ' Text longer than 48 characters is cut to 48 and ends with "....".
                    If Len > 48 Then
                        mystr = Strings.Left(mystr, 48) & "...."
                    End If
                    ' Each link targets anchor koumoku in the chosen file, opens in the same
                    ' frame, and shows Go in parentheses.
                    osr.WriteLine("<a href=" & Chr(34) & "./" & HouName & ".htm#" & koumoku & Chr(34) & _
                            " target=" & Chr(34) & "_self" & Chr(34) & ">" & mystr & _
                                "</a>（" & Go & "）<br />")
                End If
            End If
REC:
        Loop While Instream.Peek() <> -1
        osr.WriteLine(footer)
        'TmpFを開きます

        Instream.Close()
        ' Both streams are closed before navigation, so the page is fully written when WebBrowser1
        ' loads it.
        osr.Close()

        WebBrowser1.Navigate(TmpF)
        WebBrowser1.Focus()
    End Sub

    Private Sub ToolStripButton2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton2.MouseDown
        ' While the button is held, the form drops to 10% opacity so what lies beneath shows;
        ' MouseUp restores it.
        Me.Opacity = 0.1
    End Sub

    Private Sub ToolStripButton2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton2.MouseUp
        Me.Opacity = 1
    End Sub

    Private Sub タブで開くToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles タブで開くToolStripMenuItem.Click

    End Sub
End Class
