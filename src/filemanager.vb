''' <summary>
''' Lists the law files kept as .htm in the houritsu subfolder of DataFolderPath in ListView1, and
''' lets the user filter, hide, unhide, reset and delete them. Each row holds a running number, the
''' file name without extension, its creation time, and ○ for a visible file or × for a hidden one.
''' The action buttons later read the name column back to rebuild the paths of the files they act
''' on. Load fills ten preset keywords from chouri.inf into the radio buttons, whose handlers copy
''' their text into TextBox1, and a change there calls ListUp_Select. Each action on checked rows
''' ends by calling ListUp_Select with the current keyword and CheckBox1 state, then unchecking all
''' rows through ToolStripButton2.
''' </summary>
Public Class filemanager

    Private Sub filemanager_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only values 1, 3 and 5 change MultiSelect; any other FileManagerType leaves the designer
        ' setting in place.
        Select Case FileManagerType
            Case 1
                ListView1.MultiSelect = False
            Case 3
                ListView1.MultiSelect = False
            Case 5
                ListView1.MultiSelect = True

        End Select

        ' Starts with no preset chosen and an empty keyword; ListUp at the end of this method then
        ' lists every file, hidden ones included, regardless of CheckBox1.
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

        Dim Kn As Byte

        ' Ten slots, indices 0 to 9, one per radio button; ReDim discards any earlier contents.
        ReDim Koumoku(9)

        Dim strChouriFile As String
        strChouriFile = DataFolderPath & "\chouri.inf"

        Dim srMemo As System.IO.StreamReader

        Kn = 0

        ' Decodes with Shift-JIS, so chouri.inf is expected in that encoding; each line becomes
        ' one preset keyword.
        srMemo = New System.IO.StreamReader( _
                    strChouriFile, _
                    System.Text.Encoding.GetEncoding("Shift-JIS"))

        ' Reads at most ten lines: once Kn reaches 10 the loop exits and further lines are
        ' ignored. With fewer lines, e.g. 7, Koumoku(7) to Koumoku(9) stay Nothing and
        ' RadioButton8 to RadioButton10 get empty captions.
        Do Until srMemo.EndOfStream = True

            If Kn > 9 Then
                Exit Do
            End If

            Koumoku(Kn) = srMemo.ReadLine()
            Kn = Kn + 1

        Loop

        srMemo.Close()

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

        ListUp()

    End Sub

    ''' <summary>
    ''' Fills ListView1 with every eligible law file, hidden or not, without applying a keyword; it
    ''' is called only on load. If the folder is missing it returns before clearing, so earlier rows
    ''' stay.
    ''' </summary>
    Private Sub ListUp()

        If System.IO.Directory.Exists(DataFolderPath & "\houritsu") = False Then
            Exit Sub
        End If

        Dim strFilePath As String = _
            DataFolderPath & "\houritsu"

        ListView1.Items.Clear()

        ' ListView を更新中に保持する
        ListView1.BeginUpdate()

        ' No counts only rows actually added, so numbering runs 1, 2, 3 without gaps even when
        ' files are skipped.
        Dim No As Integer = 0

        Dim sTitle As String
        Dim fInfo As System.IO.FileInfo
        Dim str_hantei As String
        Dim strKekka As String

        ' GetFiles also returns hidden files, which is what lets × rows appear.
        Dim files() As String = _
                System.IO.Directory.GetFiles(strFilePath)

        For i As Integer = 0 To files.Length - 1

            ' ファイル名を 1 つずつ取得する
            Dim strFileName As String = _
                files(i)

            sTitle = _
                System.IO.Path.GetFileNameWithoutExtension(strFileName)


            str_hantei = System.IO.Path.GetExtension(strFileName)

            ' Only files whose extension is exactly .htm are listed; the comparison is
            ' case-sensitive, so .HTM and the companion .xml and .txt files are passed over. The
            ' character class below matches any single t, e, m, p, o or vertical bar, ignoring
            ' case, so any title containing one of those characters anywhere is left out.
            If str_hantei = ".htm" Then

                'template&erMemo&ol
                If (System.Text.RegularExpressions.Regex.IsMatch(sTitle, "[t|e|m|p|o]", System.Text.RegularExpressions.RegexOptions.IgnoreCase)) Then

                Else
                    fInfo = New System.IO.FileInfo(strFileName)

                    ' The Hidden attribute decides the mark: × for hidden, ○ otherwise;
                    ' ToolStripButton3 and ToolStripButton4 toggle this bit.
                    If (fInfo.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                        strKekka = "×"
                    Else
                        strKekka = "○"
                    End If

                    ' Four columns in order: number, title, creation time converted to text, mark.
                    ' The title column is SubItems(1), which the action buttons read back to build
                    ' file paths.
                    Dim sAryTemp As String() = _
                        New String(3) _
                        {(No + 1), sTitle, fInfo.CreationTime, strKekka}

                    ListView1.Items.Add(New System.Windows.Forms.ListViewItem(sAryTemp))
                    No = No + 1
                End If

            Else

            End If

        Next i

        ' ListView の更新の保持を解除して、更新を実行する
        ListView1.EndUpdate()

    End Sub

    ''' <summary>
    ''' Shows Form20 modally, so this handler waits until it closes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Form20.ShowDialog()

    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 with the files whose title contains KWord. HyoujiAll = 1 also lets hidden
    ''' files through, and any other value shows only visible ones. Callers pass
    ''' CheckBox1.CheckState, which converts to 1 when checked and 0 when unchecked.
    ''' </summary>
    Private Sub ListUp_Select(ByVal KWord As String, ByVal HyoujiAll As Byte)

        If System.IO.Directory.Exists(DataFolderPath & "\houritsu") = False Then
            Exit Sub
        End If

        Dim strFilePath As String = _
            DataFolderPath & "\houritsu"

        ListView1.Items.Clear()

        ' ListView を更新中に保持する
        ListView1.BeginUpdate()

        Dim sTitle As String
        Dim fInfo As System.IO.FileInfo
        Dim str_hantei As String
        Dim strKekka As String
        Dim strVal As String

        Dim files() As String = _
                System.IO.Directory.GetFiles(strFilePath)

        For i As Integer = 0 To files.Length - 1

            ' ファイル名を 1 つずつ取得する
            Dim strFileName As String = _
                files(i)

            sTitle = _
                System.IO.Path.GetFileNameWithoutExtension(strFileName)


            str_hantei = System.IO.Path.GetExtension(strFileName)

            If str_hantei = ".htm" Then

                'template&ol
                If (System.Text.RegularExpressions.Regex.IsMatch(sTitle, "[t|e|m|p|o]", System.Text.RegularExpressions.RegexOptions.IgnoreCase)) Then

                Else
                    ' KWord is matched as plain text, so "(" in a law's title can be typed. An empty
                    ' keyword matches every title.
                    If (System.Text.RegularExpressions.Regex.IsMatch(sTitle, System.Text.RegularExpressions.Regex.Escape(KWord), System.Text.RegularExpressions.RegexOptions.IgnoreCase)) Then
                        fInfo = New System.IO.FileInfo(strFileName)
                        strVal = ""

                        If (fInfo.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                            strKekka = "×"

                            ' A hidden file's row is built but added only when HyoujiAll is 1.
                            ' Numbers come from Items.Count + 1, so skipped rows leave no gaps:
                            ' visible, hidden, visible with HyoujiAll 0 gives rows 1 and 2.
                            Dim sAryTemp As String() = _
                              New String(3) _
                              {(ListView1.Items.Count + 1), sTitle, fInfo.CreationTime, strKekka}

                            If HyoujiAll = 1 Then

                                ListView1.Items.Add(New System.Windows.Forms.ListViewItem(sAryTemp))

                            End If

                        Else
                            strKekka = "○"
                            Dim sAryTemp As String() = _
                                New String(3) _
                                {(ListView1.Items.Count + 1), sTitle, fInfo.CreationTime, strKekka}

                            ListView1.Items.Add(New System.Windows.Forms.ListViewItem(sAryTemp))
                        End If
                    End If

                End If

            Else

            End If

        Next i

        ' ListView の更新の保持を解除して、更新を実行する
        ListView1.EndUpdate()

    End Sub

    Private Sub ListView1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView1.DoubleClick

    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

        Dim HyoujiAll As Byte

        ' Maps the check box to the 1/0 flag ListUp_Select expects; every keystroke refilters the
        ' whole folder.
        If CheckBox1.Checked = True Then
            HyoujiAll = 1
        ElseIf CheckBox1.Checked = False Then
            HyoujiAll = 0
        End If

        ListUp_Select(TextBox1.Text, HyoujiAll)

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on unchecking as well as checking, so these handlers run both when
    ''' their preset is chosen and when another one is. Each run sets TextBox1, which refilters
    ''' through TextChanged.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TextBox1.Text = RadioButton1.Text
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TextBox1.Text = RadioButton2.Text
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TextBox1.Text = RadioButton3.Text
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TextBox1.Text = RadioButton4.Text
    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TextBox1.Text = RadioButton5.Text
    End Sub

    Private Sub RadioButton6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton6.CheckedChanged
        TextBox1.Text = RadioButton6.Text
    End Sub

    Private Sub RadioButton7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton7.CheckedChanged
        TextBox1.Text = RadioButton7.Text
    End Sub

    Private Sub RadioButton8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton8.CheckedChanged
        TextBox1.Text = RadioButton8.Text
    End Sub

    Private Sub RadioButton9_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton9.CheckedChanged
        TextBox1.Text = RadioButton9.Text
    End Sub

    Private Sub RadioButton10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton10.CheckedChanged
        TextBox1.Text = RadioButton10.Text
    End Sub

    ''' <summary>
    ''' Checks every row; with no rows the loop runs zero times.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click

        For roop As Integer = 0 To (ListView1.Items.Count - 1)

            If ListView1.Items.Item(roop).Checked = True Then
                'nop
            Else
                ListView1.Items.Item(roop).Checked = True
            End If

        Next

    End Sub

    ''' <summary>
    ''' Unchecks every row; the other handlers call it through PerformClick after refreshing the
    ''' list.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click

        For roop As Integer = 0 To (ListView1.Items.Count - 1)

            If ListView1.Items.Item(roop).Checked = True Then
                ListView1.Items.Item(roop).Checked = False
            Else
                'nop
            End If

        Next

    End Sub

    ''' <summary>
    ''' Clears the Hidden bit on the .htm of each checked row, and on its .xml when that exists. A
    ''' row titled X maps to houritsu\X.htm and houritsu\X.xml.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click

        Dim objListViewItem As New ListViewItem

        ListView1.BeginUpdate()
        Dim SelectedFile1 As String
        Dim attrHtm As System.IO.FileAttributes
        Dim attrXml As System.IO.FileAttributes

        For Each objListViewItem In ListView1.CheckedItems

            SelectedFile1 = objListViewItem.SubItems(1).Text

            Dim strFileFullPath As String = _
                DataFolderPath & "\houritsu\" & SelectedFile1 & ".htm"

            Dim strFileFullPath2 As String = _
                DataFolderPath & "\houritsu\" & SelectedFile1 & ".xml"

            Dim fInfo As System.IO.FileInfo
            Dim fInfo2 As System.IO.FileInfo
            fInfo = New System.IO.FileInfo(strFileFullPath)
            fInfo2 = New System.IO.FileInfo(strFileFullPath2)

            ' The .htm is expected to exist because the row was listed from it; GetAttributes
            ' throws if it was removed after the list was built.
            attrHtm = System.IO.File.GetAttributes(strFileFullPath)

            If (fInfo.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                ' And Not Hidden clears only that bit and keeps ReadOnly, Archive and the rest;
                ' e.g. Hidden plus Archive becomes Archive.
                System.IO.File.SetAttributes(strFileFullPath, attrHtm And (Not System.IO.FileAttributes.Hidden))
            Else
                'nop
            End If

            ' A missing .xml is allowed and simply skipped.
            If System.IO.File.Exists(strFileFullPath2) Then

                attrXml = System.IO.File.GetAttributes(strFileFullPath2)

                If (fInfo2.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                    System.IO.File.SetAttributes(strFileFullPath2, attrXml And (Not System.IO.FileAttributes.Hidden))
                Else
                    'nop
                End If

            Else
                'ファイルが存在しない場合
            End If

        Next
        ' EndUpdate comes before ListUp_Select, which runs its own BeginUpdate and EndUpdate pair.
        ListView1.EndUpdate()

        ' Rebuilding with the current filter updates the ○/× marks of the rows just unhidden.
        ListUp_Select(TextBox1.Text, CheckBox1.CheckState)

        ToolStripButton2.PerformClick()

    End Sub

    ''' <summary>
    ''' Mirrors ToolStripButton3: sets the Hidden bit with Or on the .htm and any .xml of each
    ''' checked row, leaving the other attributes alone.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click

        Dim objListViewItem As New ListViewItem

        ListView1.BeginUpdate()
        Dim SelectedFile1 As String
        Dim attrHtm As System.IO.FileAttributes
        Dim attrXml As System.IO.FileAttributes

        For Each objListViewItem In ListView1.CheckedItems

            SelectedFile1 = objListViewItem.SubItems(1).Text

            Dim strFileFullPath As String = _
                DataFolderPath & "\houritsu\" & SelectedFile1 & ".htm"

            Dim strFileFullPath2 As String = _
                DataFolderPath & "\houritsu\" & SelectedFile1 & ".xml"

            Dim fInfo As System.IO.FileInfo
            Dim fInfo2 As System.IO.FileInfo
            fInfo = New System.IO.FileInfo(strFileFullPath)
            fInfo2 = New System.IO.FileInfo(strFileFullPath2)

            attrHtm = System.IO.File.GetAttributes(strFileFullPath)

            If (fInfo.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                'nop
            Else
                ' Or adds only Hidden, and an already hidden file is not touched.
                System.IO.File.SetAttributes(strFileFullPath, attrHtm Or System.IO.FileAttributes.Hidden)
            End If

            If System.IO.File.Exists(strFileFullPath2) Then

                attrXml = System.IO.File.GetAttributes(strFileFullPath2)

                If (fInfo2.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                    'nop
                Else
                    System.IO.File.SetAttributes(strFileFullPath2, attrXml Or System.IO.FileAttributes.Hidden)
                End If

            Else
                'ファイルが存在しない場合
            End If

        Next
        ListView1.EndUpdate()

        ' With CheckBox1 unchecked, the rows just hidden drop out of the rebuilt list.
        ListUp_Select(TextBox1.Text, CheckBox1.CheckState)

        ToolStripButton2.PerformClick()

    End Sub

    ''' <summary>
    ''' Toggling shows or drops hidden rows; the list is rebuilt with the current keyword and all
    ''' checks are cleared.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged

        ListUp_Select(TextBox1.Text, CheckBox1.CheckState)

        ToolStripButton2.PerformClick()

    End Sub

    ''' <summary>
    ''' Asks for confirmation with No as the default button. On Yes it sends up to five files per
    ''' checked row to the Recycle Bin: the .htm, .xml and .txt in houritsu, and the .htm and .xml
    ''' in master.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click

        Dim YesNo As Byte
        Dim Counter As Integer = 0

        YesNo = MsgBox("チェックされた法令データをコンピューターから削除します。" & vbCrLf & _
                        "実行しますか？", vbQuestion Or vbYesNo Or vbDefaultButton2, "確認！")

        If YesNo = vbYes Then

            Dim objListViewItem As New ListViewItem

            Dim itemText As String
            Dim SelectedFile As String
            Dim SelectedFile2 As String
            Dim SelectedFile3 As String
            Dim SelectedFile4 As String

            Dim SelectedFile_Memo As String

            For Each objListViewItem In ListView1.CheckedItems

                itemText = objListViewItem.SubItems(1).Text()

                ' Counter counts checked rows rather than files removed, so the reported total is
                ' the number of laws even when some of their files were absent.
                Counter = Counter + 1

                SelectedFile = DataFolderPath & "\houritsu\" & itemText & ".htm"
                SelectedFile4 = DataFolderPath & "\houritsu\" & itemText & ".xml"

                SelectedFile2 = DataFolderPath & "\master\" & itemText & ".htm"
                SelectedFile3 = DataFolderPath & "\master\" & itemText & ".xml"

                SelectedFile_Memo = DataFolderPath & "\houritsu\" & itemText & ".txt"

                If System.IO.File.Exists(SelectedFile) Then
                    ' Each delete is guarded by Exists, so absent files are skipped;
                    ' OnlyErrorDialogs suppresses progress dialogs but still shows errors.
                    FileIO.FileSystem.DeleteFile(SelectedFile, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                End If

                If System.IO.File.Exists(SelectedFile4) Then
                    FileIO.FileSystem.DeleteFile(SelectedFile4, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                End If

                If System.IO.File.Exists(SelectedFile2) Then
                    FileIO.FileSystem.DeleteFile(SelectedFile2, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                End If

                If System.IO.File.Exists(SelectedFile3) Then
                    FileIO.FileSystem.DeleteFile(SelectedFile3, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                End If

                If System.IO.File.Exists(SelectedFile_Memo) Then
                    FileIO.FileSystem.DeleteFile(SelectedFile_Memo, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                End If

            Next

            MsgBox(Counter & "件の法令を削除しました。", vbOKOnly, "条文調理師")

            ' The list is refreshed only after the loop, so CheckedItems is not changed while it
            ' is being enumerated.
            ListUp_Select(TextBox1.Text, CheckBox1.CheckState)

            ToolStripButton2.PerformClick()

        ElseIf YesNo = vbNo Then
            MsgBox("削除を中止しました。", vbOKOnly, "条文調理師")
        Else

        End If

    End Sub

    ''' <summary>
    ''' Resets each checked law by copying master\X.htm over houritsu\X.htm and deleting
    ''' houritsu\X.txt; the .xml files are left as they are.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click

        Dim YesNo As Byte

        YesNo = MsgBox("チェックされた法令データを初期化します。" & vbCrLf & _
                        "ハイライト、書き込んだデータ、ブックマークなどが削除されます。" & vbCrLf & _
                        "実行しますか？", vbQuestion Or vbYesNo Or vbDefaultButton2, "確認！")

        If YesNo = vbYes Then

            Dim objListViewItem As New ListViewItem

            Dim itemText As String
            Dim SelectedFile As String
            Dim SelectedFile2 As String
            Dim SelectedFile_memo As String


            For Each objListViewItem In ListView1.CheckedItems

                itemText = objListViewItem.SubItems(1).Text()

                SelectedFile = DataFolderPath & "\houritsu\" & itemText & ".htm"
                SelectedFile2 = DataFolderPath & "\master\" & itemText & ".htm"
                SelectedFile_memo = DataFolderPath & "\houritsu\" & itemText & ".txt"

                If System.IO.File.Exists(SelectedFile2) Then
                    ' Overwrites the working copy, so highlights and other edits stored in it are
                    ' lost. A hidden file can't be overwritten, so it is unhidden for the copy and
                    ' keeps its attributes.
                    Dim attr As System.IO.FileAttributes = System.IO.File.GetAttributes(SelectedFile)
                    System.IO.File.SetAttributes(SelectedFile, attr And Not System.IO.FileAttributes.Hidden)
                    System.IO.File.Copy(SelectedFile2, SelectedFile, True)
                    System.IO.File.SetAttributes(SelectedFile, attr)
                Else
                    ' A missing master gives one message for that row, and the loop continues with
                    ' the next row.
                    MsgBox(SelectedFile2 & "はマスターファイルがないため初期化できません。", vbCritical, "条文調理師")
                End If


                ' The .txt is deleted even when the master was missing and the .htm was not reset.
                If System.IO.File.Exists(SelectedFile_memo) Then
                    FileIO.FileSystem.DeleteFile(SelectedFile_memo, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                End If

            Next

            ListUp_Select(TextBox1.Text, CheckBox1.CheckState)

            ToolStripButton2.PerformClick()

        ElseIf YesNo = vbNo Then
            MsgBox("初期化を中止しました。", vbOKOnly, "条文調理師")
        Else

        End If

    End Sub
End Class
