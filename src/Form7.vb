' Displays HTML pages from the houritsu data folder in WebBrowser1 and builds a clickable outline
' of HTMTemp3.htm in TreeView1 beside them. Seikei3 reduces the page's named anchor lines to
' fixed-width records in temp.txt. NodeAdd reads those records into St, rewrites some titles and
' adds them to a three-level tree whose node Tags are indexes into St. Selecting a node rebuilds
' the anchor name from St and navigates to it. ToolStripButton2 runs the build once, guarded by
' M2, and ToolStripButton4 jumps into HTMTemp.htm to an anchor built from six text boxes.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Public Class Form7
    Private F2Name As String
    ''' <summary>
    ''' Parsed records; index 0 is the synthetic root and each TreeView node Tag holds an index into
    ''' this array, so it must stay in step with the tree.
    ''' </summary>
    Private St() As NodeData
    ''' <summary>
    ''' Count of records read by NodeAdd; reset to 0 when NodeAdd finishes so a later build refills
    ''' St from index 1.
    ''' </summary>
    Private N As Integer = 0
    Private F1Name As String
    ''' <summary>
    ''' Build-pending flag: set to 1 on load and cleared once the tree has been built, so the
    ''' outline is built on the first open of the pane only.
    ''' </summary>
    Public M2 As Byte = 0

    ''' <summary>
    ''' One anchor record; the first five fields concatenated in order give back the anchor name
    ''' used in the HTML page.
    ''' </summary>
    Private Structure NodeData
        Dim Kubun As String
        Dim Jou As String
        Dim Kou As String
        Dim Gou As String
        Dim ETC As String
        Dim Title As String
        Dim No As Integer
    End Structure

    ''' <summary>
    ''' Only writes temp.txt; NodeAdd must run after it, because NodeAdd reads that file.
    ''' </summary>
    Private Sub MakeData()
        Seikei3()
    End Sub

    Private Sub Seikei3()
        Dim mystreamreader As StreamReader
        Dim Buf As String = ""
        F1Name = DataFolderPath + "\houritsu\HTMTemp3.htm"
        F2Name = DataFolderPath + "\houritsu\temp.txt"
        Dim DirName1 As String = DataFolderPath + "\houritsu"
        ' Both the HTML source and temp.txt are read and written as Shift-JIS, so NodeAdd must
        ' decode temp.txt with the same encoding.
        Dim sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-JIS")
        mystreamreader = New StreamReader(F1Name, sjis)
        Dim buf2 As StringBuilder = New StringBuilder
        Do
            Buf = mystreamreader.ReadLine()
            ' Only lines holding an anchor whose name starts with a digit from 1 to 8 followed by
            ' six zeros are kept; all other lines are dropped.
            If Regex.IsMatch(Buf, "a name=[1-8]000000", RegexOptions.IgnoreCase) Then
                Buf = Regex.Replace(Buf, "<span class=""b"">", "<b>", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "<span class=b>", "<b>", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "<td.+?<a name=", "<a name=", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "<div.+?>", "", RegexOptions.IgnoreCase)
                ' An inyo link is reduced to its text followed by "<▲" (group 2 keeps the closing
                ' "<"), and the next line removes that pair, leaving only the link text.
                Buf = Regex.Replace(Buf, "(<A href=.+?inyo>)(.*?<)(/a>)", "$2▲", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "<▲", "", RegexOptions.IgnoreCase)

                ' Everything from the first "</a>" to the end of the line is removed, then leading
                ' markup up to the anchor is stripped in several passes.
                Buf = Regex.Replace(Buf, "</a>.*", "", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "</b>.*<a", "<a", RegexOptions.IgnoreCase)
                ' Greedy: from the first space to the last "<a name" is cut, so any text before
                ' the anchor disappears.
                Buf = Regex.Replace(Buf, " .*<a name", "<a name", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "<b>[1-9一二三四五六七八九十].*<a name", "<a name", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "<p.*<a name", "<a name", RegexOptions.IgnoreCase)
                ' Leading bold markup is stripped only on lines containing 附 followed later by 則.
                If Regex.IsMatch(Buf, "附.*則", RegexOptions.IgnoreCase) Then
                    Buf = Regex.Replace(Buf, "^<b.*<a name", "<a name", RegexOptions.IgnoreCase)
                End If
                Buf = Regex.Replace(Buf, "★", "", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "<span.*?>", "", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "</span>", "", RegexOptions.IgnoreCase)
                ' Swaps the bold text to after the anchor, so once the tags are stripped the line
                ' reads anchor name first, then title text, which is the layout NodeAdd slices by
                ' column.
                Buf = Regex.Replace(Buf, "(<b>.+<a name=)(.+)", "$2$1", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "<b>", "", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "<a name=", "", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, ">", "", RegexOptions.IgnoreCase)
                Buf = Regex.Replace(Buf, "</B", "", RegexOptions.IgnoreCase)

                buf2.AppendLine(Buf)

            End If
        Loop While mystreamreader.Peek() <> -1
        mystreamreader.Close()
        ' temp.txt is overwritten (append is False) on every build.
        My.Computer.FileSystem.WriteAllText(DirName1 & "\temp.txt", buf2.ToString, False, sjis)
    End Sub
    ''' <summary>
    ''' Record layout read from temp.txt by column: Kubun 1-10, Jou 11-56, Kou 57-64, Gou 65-73, ETC
    ''' 74-79, title from 80 on.
    ''' </summary>
    Private Sub NodeAdd()
        Dim sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-JIS")
        Dim L As Integer = 0
        Dim M As Integer = -1
        Dim S As Integer = -1
        Dim i As Integer = 0
        Dim Buf As String
        Dim V As Integer = 0
        Dim J As Integer = 0
        Dim K As Integer = 0
        Dim H As Integer = 0

        Dim Z As Integer = 0
        Dim mystreamreader As StreamReader
        Dim Top As String = ""
        ' ReDim without existing data beyond index 0 discards records from any earlier build; only
        ' the root record is kept.
        ReDim Preserve St(0)
        St(0).Kubun = "1000000000"
        St(0).Jou = "00000000000000000000000000000000000000000000000"
        St(0).Kou = "00000000"
        St(0).Gou = "000000000"
        St(0).ETC = "00000"

        ' The root node takes the page title, or 本則 when the browser has no title.
        If WebBrowser1.DocumentTitle = Nothing Then
            St(0).Title = "本則"
        Else
            St(0).Title = WebBrowser1.DocumentTitle
        End If
        St(0).No = 0
        TreeView1.Nodes.Add(St(0).Title)
        TreeView1.Nodes.Item(i).Tag = St(0).No

        mystreamreader = New StreamReader(DataFolderPath + "\houritsu\temp.txt", sjis)
        Buf = ""
        Do
            Buf = mystreamreader.ReadLine()
            ' Blank lines produce no record and no node.
            If Buf = "" Then
            Else
                N += 1
                ReDim Preserve St(N)
                St(N).Kubun = Mid(Buf, 1, 10)
                St(N).Jou = Mid(Buf, 11, 46)
                St(N).Kou = Mid(Buf, 57, 8)
                St(N).Gou = Mid(Buf, 65, 9)
                St(N).ETC = Mid(Buf, 74, 6)
                St(N).Title = Mid(Buf, 80)
                St(N).No = N
                ' Z is the first digit of Kubun; J, K and H come from columns 36-40, 41-43 and
                ' 44-46 of Jou; V from the first five columns of Kou.
                Z = Val(Microsoft.VisualBasic.Left(St(N).Kubun, 1))
                J = Val(Mid(St(N).Jou, 36, 5))
                K = Val(Mid(St(N).Jou, 41, 3))
                H = Val(Mid(St(N).Jou, 44, 3))
                V = Val(Microsoft.VisualBasic.Left(St(N).Kou, 5))

                Select Case Z
                    Case 1
                        ' With J = 0 the title is left as read; V = 1 replaces it with "1";
                        ' otherwise a 第...条 label is built from J, K and H.
                        If J = 0 Then
                        ElseIf V = 1 Then
                            St(N).Title = "1"
                        ElseIf V = 0 Then
                            If K = 0 Then
                                ' Example: Jou ending in 00012, 002, 000 gives J=12, K=2, H=0; a
                                ' title starting with 第 becomes "第12条の2 ", any other title is kept
                                ' after that prefix.
                                If Regex.IsMatch(St(N).Title, "^第") Then
                                    St(N).Title = "第" & J & "条"
                                Else
                                    St(N).Title = "第" & J & "条 " & St(N).Title
                                End If
                            Else
                                If H = 0 Then
                                    If Regex.IsMatch(St(N).Title, "^第") Then
                                        St(N).Title = "第" & J & "条の" & K & " "
                                    Else
                                        St(N).Title = "第" & J & "条の" & K & " " & St(N).Title
                                    End If
                                Else

                                    If Regex.IsMatch(St(N).Title, "^第") Then
                                        St(N).Title = "第" & J & "条の" & K & "の" & H & " "
                                    Else
                                        St(N).Title = "第" & J & "条の" & K & "の" & H & " " & St(N).Title
                                    End If
                                End If
                            End If
                        End If
                    ' Each kanji numeral is replaced digit by digit, so 二三 becomes 23.
                    Case 5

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
                End Select
                ' Nodes are placed by comparing with the previous record only: a new Kubun adds a
                ' top node, a new Jou a child under it, and a new Kou a grandchild; a record equal
                ' to the previous one in all three adds no node.
                If St(N).Kubun = St(N - 1).Kubun Then
                    If St(N).Jou = St(N - 1).Jou Then
                        If St(N).Kou = St(N - 1).Kou Then
                        Else
                            ' S is 0 right after a child is added, so the first grandchild is
                            ' added at index S-1 = 0 after this increment.
                            S += 1
                            TreeView1.Nodes(L).Nodes(M).Nodes.Add(St(N).Title)
                            TreeView1.Nodes(L).Nodes(M).Nodes(S - 1).Tag = N
                        End If
                    Else
                        M += 1
                        S = 0
                        TreeView1.Nodes(L).Nodes.Add(St(N).Title)
                        TreeView1.Nodes(L).Nodes(M).Tag = N
                    End If

                Else
                    ' L and i both count top-level nodes; M returns to -1 so the next new Jou
                    ' becomes child 0 of this node.
                    L += 1
                    i += 1
                    TreeView1.Nodes.Add(St(N).Title)
                    TreeView1.Nodes.Item(i).Tag = N
                    M = -1
                    S = 0
                End If

            End If

        Loop While mystreamreader.Peek() <> -1
        mystreamreader.Close()
        N = 0

    End Sub


    ''' <summary>
    ''' The selected node's Tag indexes St; concatenating the five fields rebuilds the anchor name,
    ''' and navigation goes to that fragment of HTMTemp3.htm.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim J As Integer = TreeView1.SelectedNode.Tag
        Dim url As String
        url = St(J).Kubun & St(J).Jou & St(J).Kou & St(J).Gou & St(J).ETC
        url = DataFolderPath + "\houritsu\HTMTemp3.htm#" & url
        WebBrowser1.Navigate(url)
    End Sub

    Private Sub Form7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Marks the outline as not yet built; ToolStripButton2 builds it on first use.
        M2 = 1
        ' Mono lays an empty ToolStripTextBox out as wide as its text; this keeps the designer's widths.
        ToolStripTextBox1.TextBox.MinimumSize = New Size(40, 0)
        For Each t As ToolStripTextBox In {ToolStripTextBox2, ToolStripTextBox3, ToolStripTextBox4, ToolStripTextBox5, ToolStripTextBox6}
            t.TextBox.MinimumSize = New Size(20, 0)
        Next

    End Sub



    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' The window caption follows the title of each page loaded.
        Me.Text = WebBrowser1.DocumentTitle
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The pane only toggles while HTMTemp3.htm is shown; on any other page the button is
        ' forced unchecked and nothing else happens.
        If Not Regex.IsMatch(WebBrowser1.Url.ToString, ".+HTMTemp3.htm", RegexOptions.IgnoreCase) Then
            ToolStripButton2.CheckOnClick = False
            ToolStripButton2.Checked = False
            ToolStripButton2.CheckState = CheckState.Unchecked


            Exit Sub
        End If

        ' A splitter distance of 0, which the container raises to its Panel1MinSize, marks a closed
        ' tree pane; the designer starts at 338, so the first click closes it.
        If SplitContainer1.SplitterDistance <= SplitContainer1.Panel1MinSize Then
            ' MakeData must run before NodeAdd; clearing M2 afterwards prevents the nodes from
            ' being added to the tree a second time.
            If M2 = 1 Then
                MakeData()
                NodeAdd()
                M2 = 0
            End If
            ' Opening sets the tree pane to 200 pixels.
            SplitContainer1.SplitterDistance = 200
            ToolStripButton2.CheckOnClick = True
            ToolStripButton2.Checked = True
            ToolStripButton2.CheckState = CheckState.Checked
            Me.Focus()
        Else
            ' Closing sets the distance to 0, which the check above treats as closed.
            SplitContainer1.SplitterDistance = 0
            ToolStripButton2.CheckOnClick = False
            ToolStripButton2.Checked = False
            ToolStripButton2.CheckState = CheckState.Unchecked
        End If

    End Sub

    ''' <summary>
    ''' Builds an anchor from the six boxes, each left-padded with zeros to a fixed width (4, 3, 3,
    ''' 5, 9, 3), and navigates to it in HTMTemp.htm; for example "12" in the first box becomes 0012
    ''' and "2" in the second becomes 002.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal ev As System.EventArgs) Handles ToolStripButton4.Click
        Dim url As String
        Dim A As String = ToolStripTextBox1.Text
        Dim B As String = ToolStripTextBox2.Text
        Dim C As String = ToolStripTextBox3.Text
        Dim D As String = ToolStripTextBox4.Text
        Dim E As String = ToolStripTextBox5.Text
        Dim F As String = ToolStripTextBox6.Text

        Dim A1, A2, A3, A4, A5, A6 As Byte
        ' Does nothing unless the current document title matches this pattern.
        If Not Regex.IsMatch(WebBrowser1.DocumentTitle, "[法|則]") Then Exit Sub
        A1 = Len(A)
        A2 = Len(B)
        A3 = Len(C)
        A4 = Len(D)
        A5 = Len(E)
        A6 = Len(F)

        ' The first box's value follows a fixed prefix beginning with 1, and six zeros are added
        ' at the end of the anchor.
        A = "1000000000000000000000000000000000000000000000" & StrDup(4 - A1, "0") & A
        B = StrDup(3 - A2, "0") & B
        C = StrDup(3 - A3, "0") & C
        D = StrDup(5 - A4, "0") & D
        E = StrDup(9 - A5, "0") & E
        F = StrDup(3 - A6, "0") & F

        url = DataFolderPath & "\houritsu\HTMTemp.htm#" & A & B & C & D & E & F & "000000"
        WebBrowser1.Navigate(url)

    End Sub

    ''' <summary>
    ''' Each text box selects all of its text on click, so typing replaces the old value.
    ''' </summary>
    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
        ToolStripTextBox1.SelectAll()
    End Sub

    Private Sub ToolStripTextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox2.Click
        ToolStripTextBox2.SelectAll()
    End Sub

    Private Sub ToolStripTextBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox3.Click
        ToolStripTextBox3.SelectAll()
    End Sub

    Private Sub ToolStripTextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox4.Click
        ToolStripTextBox4.SelectAll()
    End Sub

    Private Sub ToolStripTextBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox5.Click
        ToolStripTextBox5.SelectAll()
    End Sub

    Private Sub ToolStripTextBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox6.Click
        ToolStripTextBox6.SelectAll()
    End Sub

    ''' <summary>
    ''' Clears all six anchor boxes at once.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ToolStripTextBox1.Clear()
        ToolStripTextBox2.Clear()
        ToolStripTextBox3.Clear()
        ToolStripTextBox4.Clear()
        ToolStripTextBox5.Clear()
        ToolStripTextBox6.Clear()
    End Sub

End Class
