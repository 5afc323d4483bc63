' Handles the main form's toolbar and menu events around the embedded browser that shows the
' current law page. The events cover split-view and tree layout, anchor navigation, in-page
' search, rich-text edits through browser commands, importing notice folders, resetting a law from
' its master copy and loading its bookmark list. TWebBrowser, TTreeView and TTabPage are read as
' the active controls, and HoureiName and HoureiPath name the current law and its file. Editing,
' reset and the bookmark list do nothing useful until HoureiName is set. Every edit command sets
' the shared EditDone flag and enables ToolStripButton23, and bookmark state lives in BMID,
' BMCounter and the BM1 to BM3 arrays.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Keeps the splitter at least 200 pixels from the left. With M at 0 or 1 it always snaps back
    ''' to 200. With M at 2 the tree follows it, so a splitter at 350 gives TreeView1 a width of
    ''' 151.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        If SplitContainer1.SplitterDistance < 200 Then
            SplitContainer1.SplitterDistance = 200
        End If
        If M = 1 Or M = 0 Then
            SplitContainer1.SplitterDistance = 200
        ElseIf M = 2 Then
            TreeView1.Width = SplitContainer1.SplitterDistance - 199
        End If
    End Sub

    ''' <summary>
    ''' One handler serves six search boxes, so Enter in any of them runs the same search button.
    ''' </summary>
    Private Sub ToolStripTextBox5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox9.KeyPress, ToolStripTextBox10.KeyPress, ToolStripTextBox8.KeyPress, ToolStripTextBox7.KeyPress, ToolStripTextBox6.KeyPress, ToolStripTextBox5.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.ToolStripButton2.PerformClick()
            ' Marking the key handled stops the Enter character from reaching the text box.
            e.Handled = True

        End If
    End Sub

    Private Sub バージョン情報ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem2.Click
        ' Opens the page inside the embedded browser instead of an external window.
        TWebBrowser.Navigate("http://lawtool.example/index.htm")
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Stores the selected item object as it is, which is Nothing when the selection is
        ' cleared.
        SelLaw = ComboBox1.SelectedItem

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        SelLawX = ComboBox2.SelectedItem
    End Sub

    Private Sub 更新データのチェックToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更新データのチェックToolStripMenuItem.Click
        ' Process.Start with a URL hands it to the system's default handler, outside the
        ' application.
        Process.Start("http://lawtool.example/data/publish.htm")
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        ' Image 0 marks the browser context menu as enabled and image 1 as disabled, so the button
        ' face tracks the setting.
        If ToolStripButton5.Checked Then
            TWebBrowser.IsWebBrowserContextMenuEnabled = True
            ToolStripButton5.Image = ImageList1.Images(0)
        Else
            TWebBrowser.IsWebBrowserContextMenuEnabled = False
            ToolStripButton5.Image = ImageList1.Images(1)
        End If
    End Sub

    Private Sub 検索ウィンドウ表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 検索ウィンドウ表示ToolStripMenuItem.Click
        ' Spins until the page has loaded, pumping messages so the UI stays live; other handlers
        ' can run re-entrantly during this wait.
        Do While TWebBrowser.ReadyState <> WebBrowserReadyState.Complete
            Debug.Print(TWebBrowser.ReadyState)
            Application.DoEvents()
        Loop
        ' Writing the clipboard's text back over itself leaves only plain text there, so the later
        ' paste puts plain text into the find box.
        Clipboard.SetDataObject(Clipboard.GetText())
        If TWebBrowser.ReadyState = WebBrowserReadyState.Complete Then
            TWebBrowser.Focus()
            ' Ctrl+F goes to the focused browser to open its find dialog, and Ctrl+V then pastes
            ' the clipboard text into it. The DoEvents calls give the dialog a chance to open
            ' between the keystrokes.
            SendKeys.Send("^f")
        End If
        Application.DoEvents()
        SendKeys.Send("^v")
        Application.DoEvents()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Toggles the left panel; image 0 is shown while it is collapsed and image 1 while it is
        ' visible.
        If SplitContainer1.Panel1Collapsed = False Then

            SplitContainer1.Panel1Collapsed = True
            ToolStripButton10.Image = ImageList3.Images(0)
        Else
            SplitContainer1.Panel1Collapsed = False
            ToolStripButton10.Image = ImageList3.Images(1)
        End If
    End Sub


    Private Sub ToolStripButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton21.Click
        ' BeginUpdate and EndUpdate stop the tree from repainting once per expanded node.
        TTreeView.BeginUpdate()
        TTreeView.ExpandAll()
        TTreeView.EndUpdate()
    End Sub

    Private Sub ToolStripButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton22.Click
        TTreeView.BeginUpdate()
        TTreeView.CollapseAll()
        ' After collapsing everything, only the first root is reopened, leaving its direct
        ' children visible. Nodes(0) needs at least one root node and throws on an empty tree.
        TTreeView.Nodes(0).Expand()
        TTreeView.EndUpdate()
    End Sub

    ''' <summary>
    ''' Shared by five trees but reads TTreeView rather than sender, so it relies on TTreeView being
    ''' the tree that raised the event.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView2.AfterSelect, TreeView3.AfterSelect, TreeView4.AfterSelect, TreeView5.AfterSelect, TreeView1.AfterSelect
        Dim HID As String = TTreeView.SelectedNode.Tag
        ' The node's Tag is the anchor, and the tab caption names the file. A tab "民法" with Tag
        ' "a12" opens DataPath + "民法.htm#a12", and a Nothing Tag leaves the URL ending in "#".
        TWebBrowser.Navigate(DataPath + TTabPage.Text + ".htm#" + HID)
    End Sub

    Private Sub ToolStrip3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip3.DoubleClick


        ' The converted text replaces the law file itself, and only a reset from the master brings
        ' the kanji numerals back.
        Dim Q As Byte = MsgBox("漢数字を算用数字に変換しますか。" + vbCrLf + "変換すると一寸見の機能が一部制限されます。", MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
        ' MsgBox returns a small MsgBoxResult value that fits in a Byte. Only OK starts the
        ' rewrite.
        If Q = MsgBoxResult.Ok Then
            ' Reading and writing both use Shift-JIS, so characters the conversion leaves alone
            ' are written back unchanged.
            Dim sr As New System.IO.StreamReader(HoureiPath, System.Text.Encoding.GetEncoding("Shift-JIS"))
            ' False truncates any leftover temporary file from an earlier run.
            Dim sw As New System.IO.StreamWriter(DataFolderPath + "houritsu\HTMTemp5.htm", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            While sr.EndOfStream = False
                Dim line As String = sr.ReadLine( _
                    ) '1行ずつ読み込む 

                ' KSChange takes its input from KanSanOut and leaves its output in KanSanIn, one
                ' line at a time.
                KanSanOut = line
                KSChange()
                sw.WriteLine(KanSanIn)
            End While
            ' Both streams must be closed before the copy, or the temporary file could be
            ' incomplete or still locked.
            sr.Close()
            sw.Close()
            ' Overwrites the displayed law file with the converted text.
            System.IO.File.Copy(DataFolderPath + "houritsu\HTMTemp5.htm", HoureiPath, True)
            ' Reloads the browser from the law file, not from the temporary file, so deleting the
            ' temporary copy next is harmless.
            TWebBrowser.Navigate(HoureiPath)
            System.IO.File.Delete(DataFolderPath + "houritsu\HTMTemp5.htm")
        End If
    End Sub

    Private Sub カスタマイズToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles カスタマイズToolStripMenuItem.Click
        Form14.ShowDialog()
    End Sub

    Private Sub VUPCHK()

    End Sub
    Private Sub Three_to_Four()
    End Sub

    Private Sub 通達の登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通達の登録ToolStripMenuItem.Click
        ' Asks for the folder that contains the notices before opening the folder picker.
        MsgBox("取り込む通達が格納されているフォルダを指定してください。", MsgBoxStyle.OkOnly, "条文調理師")
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Rejects the application's own notice store as a source, comparing against the full path
        ' because DataFolderPath may be relative. The comparison is an exact string match.
        If FolderBrowserDialog1.SelectedPath = IO.Path.GetFullPath(DataFolderPath + "tsutatsu") Then
            MsgBox("フォルダの指定先が無効です。", MsgBoxStyle.Critical)
        Else
            GetTsuAll()
        End If
    End Sub

    Private Sub 通達の個別登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通達の個別登録ToolStripMenuItem.Click
        MsgBox("取り込む通達のフォルダを指定してください。", MsgBoxStyle.OkOnly, "条文調理師")
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The chosen folder itself is treated as a single notice.
        Gettsu()
    End Sub
    ''' <summary>
    ''' Imports every notice found under the chosen folder and counts each import in namex. The
    ''' count and a numbered list are shown at the end.
    ''' </summary>
    Private Sub GetTsuAll()
        Dim gpath As String = FolderBrowserDialog1.SelectedPath
        Dim instsupath As String = ""
        Dim foldername As String = ""
        Dim tname As String = ""
        Dim res As Byte = 0
        ' Starts at 1, so the number imported is namex - 1 and the list numbering starts at (1).
        Dim namex As Byte = 1
        Dim tsub As New System.Text.StringBuilder()
        ' Skips everything when no folder path was chosen.
        If gpath = vbNullString Then
        Else
            ' Searches all subfolders for XML files whose names end in ")".
            Dim files As String() = System.IO.Directory.GetFiles(gpath, "*).xml", System.IO.SearchOption.AllDirectories)

            For i As Integer = 0 To files.Length - 1
                instsupath = files(i)
                Dim fi As New System.IO.FileInfo(instsupath)
                tname = IO.Path.GetFileNameWithoutExtension(instsupath)
                ' A file counts only when it sits in a direct subfolder of the same name. With
                ' gpath C:\in, the file C:\in\abc(1)\abc(1).xml passes, while C:\in\x\abc(1).xml
                ' is skipped.
                If System.IO.File.Exists(gpath & "\" & tname & "\" & tname & ".xml") Then
                    Dim dpathin As String = fi.DirectoryName
                    Dim dpathout As String = DataFolderPath & "tsutatsu" & "\" & tname
                    ' An existing notice of the same name prompts for overwrite; answering No
                    ' skips it without counting.
                    If System.IO.Directory.Exists(DataFolderPath & "\tsutatsu\" & tname) Then
                        res = MsgBox(tname & "は既に存在します。上書きしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "上書きの確認")
                        If res = vbYes Then
                            ' Overwrite copies into the existing target, replacing files with the
                            ' same name, then deletes the source. Files only in the target stay,
                            ' and the import is a move in both branches.
                            My.Computer.FileSystem.CopyDirectory(dpathin, dpathout, True)
                            My.Computer.FileSystem.DeleteDirectory(dpathin, FileIO.DeleteDirectoryOption.DeleteAllContents)
                            tsub.AppendLine("(" & namex & ")" & tname & "(上書登録)")
                            namex = namex + 1
                        ElseIf res = vbNo Then

                        End If
                    Else
                        ' With no existing target the folder is moved whole. Directory.Move throws
                        ' when source and target are on different volumes.
                        System.IO.Directory.Move(dpathin, dpathout)
                        tsub.AppendLine("(" & namex & ")" & tname & "(新規登録)")
                        namex = namex + 1
                    End If
                Else

                End If
            Next i
            ' namex still at 1 means no folder was imported or overwritten.
            If namex = 1 Then
                MsgBox("通達データは取り込みませんでした。", MsgBoxStyle.Information, "通達データの一括取込み")
            Else
                ' Two imports leave namex at 3, so the message reports 2 items followed by the
                ' numbered list.
                MsgBox(namex - 1 & "件の通達データを取り込みました。" + vbCrLf + tsub.ToString(), MsgBoxStyle.Information, "通達データの一括取込み")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Imports one notice folder. Its name must match its XML file, so C:\in\abc needs
    ''' C:\in\abc\abc.xml, and unlike the bulk import no ")" is required.
    ''' </summary>
    Private Sub Gettsu()
        Dim gpath As String = FolderBrowserDialog1.SelectedPath
        Dim tname As String = System.IO.Path.GetFileName(gpath)
        Dim res As Byte = 0
        If System.IO.File.Exists(gpath & "\" & tname & ".xml") Then
            Dim dpathin As String = gpath
            Dim dpathout As String = DataFolderPath & "tsutatsu" & "\" & tname
            If System.IO.Directory.Exists(DataFolderPath & "\tsutatsu\" & tname) Then
                res = MsgBox(tname & "は既に存在します。上書きしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "上書きの確認")

                ' Yes merges into the existing folder and then deletes the source, as in the bulk
                ' import; No leaves both folders untouched.
                If res = vbYes Then
                    My.Computer.FileSystem.CopyDirectory(dpathin, dpathout, True)
                    My.Computer.FileSystem.DeleteDirectory(dpathin, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    MsgBox(tname & "を上書きしました。", MsgBoxStyle.Information, "通達データの一括取込み")
                ElseIf res = vbNo Then
                    MsgBox(tname & "の取込みは中止しました。", MsgBoxStyle.Information, "通達データの一括取込み")
                End If
            Else
                ' A new name is moved whole into the notice store.
                System.IO.Directory.Move(dpathin, dpathout)
                MsgBox(tname & "を取り込みました。", MsgBoxStyle.Information, "通達データの一括取込み")
            End If
        Else
            MsgBox("通達データが見つかりませんでした。", MsgBoxStyle.Information, "通達データの個別取込み")
        End If
    End Sub
    Private Sub WindowsMobile変換ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowsMobile変換ToolStripMenuItem.Click
        frmconv1.ShowDialog()
    End Sub

    Private Sub 編集モードにするToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集モードにするToolStripMenuItem.Click
        ToolStripButton31.PerformClick()
    End Sub

    ''' <summary>
    ''' Reapplies the last chosen text color to the current selection. Before any color item is
    ''' picked, Edit_Font_Color is empty and the button does nothing.
    ''' </summary>
    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        If Edit_Font_Color = vbNullString Then Return
        ' The browser applies the command to whatever is currently selected in the page.
        TWebBrowser.Document.ExecCommand("ForeColor", False, Edit_Font_Color)
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub


    ''' <summary>
    ''' Each color item stores its color for the split button, applies it at once and puts the color
    ''' name in the tooltip so the button shows what it will apply.
    ''' </summary>
    Private Sub 赤ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 赤ToolStripMenuItem.Click
        Edit_Font_Color = "red"
        TWebBrowser.Document.ExecCommand("ForeColor", False, Edit_Font_Color)
        ToolStripSplitButton1.ToolTipText = "赤"
        ToolStripButton23.Enabled = True
        EditDone = 1

    End Sub

    Private Sub 青ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 青ToolStripMenuItem.Click
        Edit_Font_Color = "blue"
        TWebBrowser.Document.ExecCommand("ForeColor", False, Edit_Font_Color)
        ToolStripSplitButton1.ToolTipText = "青"
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub

    Private Sub 緑ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 緑ToolStripMenuItem.Click
        Edit_Font_Color = "black"
        TWebBrowser.Document.ExecCommand("ForeColor", False, Edit_Font_Color)
        ToolStripSplitButton1.ToolTipText = "黒"
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub

    Private Sub 白ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 白ToolStripMenuItem.Click
        Edit_Font_Color = "white"
        TWebBrowser.Document.ExecCommand("ForeColor", False, Edit_Font_Color)
        ToolStripSplitButton1.ToolTipText = "白"
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub

    ''' <summary>
    ''' Same pattern as the text color button, for the background color remembered in
    ''' Edit_Back_Color.
    ''' </summary>
    Private Sub ToolStripSplitButton2_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton2.ButtonClick
        If Edit_Back_Color = vbNullString Then Return
        TWebBrowser.Document.ExecCommand("BackColor", False, Edit_Back_Color)
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub

    Private Sub 黄色ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 黄色ToolStripMenuItem.Click
        ' Color names are passed as strings that the browser's BackColor command interprets.
        Edit_Back_Color = "Yellow"
        TWebBrowser.Document.ExecCommand("BackColor", False, Edit_Back_Color)
        ToolStripSplitButton2.ToolTipText = "黄色"
        ToolStripButton23.Enabled = True
        EditDone = 1

    End Sub

    Private Sub ピンクToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ピンクToolStripMenuItem.Click
        Edit_Back_Color = "Pink"
        TWebBrowser.Document.ExecCommand("BackColor", False, Edit_Back_Color)
        ToolStripSplitButton2.ToolTipText = "ピンク"
        ToolStripButton23.Enabled = True
        EditDone = 1

    End Sub

    Private Sub 黄緑ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 黄緑ToolStripMenuItem.Click
        Edit_Back_Color = "GreenYellow"
        TWebBrowser.Document.ExecCommand("BackColor", False, Edit_Back_Color)
        ToolStripSplitButton2.ToolTipText = "黄緑"
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub

    Private Sub 水色ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 水色ToolStripMenuItem.Click
        Edit_Back_Color = "Cyan"
        TWebBrowser.Document.ExecCommand("BackColor", False, Edit_Back_Color)
        ToolStripSplitButton2.ToolTipText = "水色"
        ToolStripButton23.Enabled = True
        EditDone = 1

    End Sub

    Private Sub グレーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles グレーToolStripMenuItem.Click
        Edit_Back_Color = "Silver"
        TWebBrowser.Document.ExecCommand("BackColor", False, Edit_Back_Color)
        ToolStripSplitButton2.ToolTipText = "グレー"
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub

    Private Sub オレンジToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オレンジToolStripMenuItem.Click
        Edit_Back_Color = "DarkOrange"
        TWebBrowser.Document.ExecCommand("BackColor", False, Edit_Back_Color)
        ToolStripSplitButton2.ToolTipText = "オレンジ"
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub

    Private Sub 黒ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 黒ToolStripMenuItem.Click
        Edit_Back_Color = "Black"
        TWebBrowser.Document.ExecCommand("BackColor", False, Edit_Back_Color)
        ToolStripSplitButton2.ToolTipText = "黒"
        ToolStripButton23.Enabled = True
        EditDone = 1

    End Sub

    Private Sub ToolStripButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton24.Click
        ' Bold, Italic and Underline each toggle that style on the selection.
        TWebBrowser.Document.ExecCommand("Bold", False, Nothing)
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub

    Private Sub ToolStripButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton25.Click
        TWebBrowser.Document.ExecCommand("Italic", False, Nothing)
        ToolStripButton23.Enabled = True
        EditDone = 1
    End Sub

    Private Sub ToolStripButton26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton26.Click
        TWebBrowser.Document.ExecCommand("Underline", False, Nothing)
        ToolStripButton23.Enabled = True
        EditDone = 1

    End Sub

    Private Sub ToolStripButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton27.Click
        ' Strips inline formatting from the selection, including colors applied by the handlers
        ' above.
        TWebBrowser.Document.ExecCommand("removeformat", False, Nothing)
        ToolStripButton23.Enabled = True
        EditDone = 1

    End Sub

    Private Sub ToolStripButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton31.Click
        ' Does nothing until a law is loaded.
        If HoureiName = "" Then Return
        ToolStripButton23.Enabled = True
        ' EditEnable works as a 0/1 toggle; any other value leaves edit mode unchanged.
        If EditEnable = 0 Then
            EditEnable = 1
            ' Entering edit mode counts as an edit by itself, while leaving it does not clear
            ' EditDone.
            EditDone = 1
            ' A javascript: URL runs the script in the current page instead of loading a new one.
            ' The trailing void 0 keeps the page from being replaced by the script's result.
            TWebBrowser.Navigate("javascript:document.body.contentEditable='true'; document.designMode='on'; void 0")
            ToolStripButton31.Text = "編集終了"
            編集モードにするToolStripMenuItem.Text = "編集終了"

        ElseIf EditEnable = 1 Then
            EditEnable = 0
            TWebBrowser.Navigate("javascript:document.body.contentEditable='false'; document.designMode='off'; void 0")
            ToolStripButton31.Text = "編集モード"
            編集モードにするToolStripMenuItem.Text = "編集モード"
        End If

    End Sub

    Private Sub ToolStripButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton28.Click
        ' Copies the selection so it is on the clipboard while the bookmark dialog is open.
        TWebBrowser.Document.ExecCommand("Copy", False, Nothing)
        BookmarkSet.ShowDialog()
        EditDone = 1
    End Sub
    Public Sub CreateBM(ByVal ID As String, ByVal BMTitle As String)
        ' Inserts a named anchor at the current selection, using ID as the name.
        TWebBrowser.Document.ExecCommand("createbookmark", False, ID)
    End Sub

    Private Sub ToolStripButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton29.Click

        ' The bookmark list opens only when a law is loaded and BMCounter shows at least one
        ' bookmark.
        If HoureiName = "" Then
            MsgBox("法令が指定されていません", MsgBoxStyle.OkOnly)
        Else
            If BMCounter = 0 Then
                MsgBox("ブックマークリストがありません", MsgBoxStyle.OkOnly)
            Else
                bm.Show()
            End If
        End If
    End Sub

    Private Sub カラー条文ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles カラー条文ToolStripMenuItem1.Click
        filemanager.ShowDialog()
    End Sub

    ''' <summary>
    ''' Finds the next match of the search text after the current selection, or the previous one
    ''' while Shift is held. The match is then selected, so repeated clicks step through the page.
    ''' </summary>
    Private Sub ToolStripButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton30.Click
        Dim SearchText As String = ToolStripTextBox11.Text
        If SearchText = "" Then Return
        If Not (TWebBrowser.Document Is Nothing) Then
            ' HTMLの取得 
            ' DomDocument exposes the MSHTML document behind the managed wrapper. findText and
            ' createRange are only reachable through that interface.
            Dim W_DOMDoc2 As mshtml.IHTMLDocument2 = TryCast(TWebBrowser.Document.DomDocument, mshtml.IHTMLDocument2)
            Dim txtRange As mshtml.IHTMLTxtRange = CType(W_DOMDoc2.body, mshtml.IHTMLBodyElement).createTextRange()
            ' 選択範囲の取得 
            txtRange = TryCast(W_DOMDoc2.selection.createRange, mshtml.IHTMLTxtRange)

            ' From here txtRange is the current selection, which may be an empty caret.
            Dim result As Boolean
            If ((Control.ModifierKeys And Keys.Shift) = Keys.Shift) Then
                ' Backward search: the range is widened to run from the document start up to the
                ' selection. Trimming one character off the end stops the current match from being
                ' found again, and with no selection the range runs to the document end.
                txtRange.moveStart("textedit", -1)
                If Not (txtRange.text Is Nothing) Then
                    txtRange.moveEnd("character", -1)
                Else
                    txtRange.moveEnd("textedit", 1)
                End If
                ' A count of -1 makes findText search toward the start of the range.
                result = txtRange.findText(SearchText, -1, &H2)
            Else
                ' Forward search: moving the start one character past a selected match skips it,
                ' then the end is stretched to the document end. A match selected at positions 10
                ' to 11 is searched from 11 onward.
                If Not (txtRange.text Is Nothing) Then
                    txtRange.moveStart("character", 1)
                End If
                txtRange.moveEnd("textedit", 1)
                result = txtRange.findText(SearchText, 1, &H2)
            End If

            If result Then
                ' Selecting the hit makes it the starting point for the next search.
                txtRange.scrollIntoView(True)
                txtRange.select()
            Else

                MessageBox.Show("「" & SearchText & "」は見つかりませんでした。")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the law's bookmark file in Shift-JIS. The first line is parsed as BMID, and each later
    ''' line "a,b,c" fills one entry of BM1, BM2 and BM3. A file "5" followed by "id1,title,x" gives
    ''' BMID 5 and BMCounter 1.
    ''' </summary>
    Private Sub BMReader()
        Dim Flocation As String = DataFolderPath + "houritsu\" + HoureiName + ".txt"
        ' With no bookmark file the law has no bookmarks.
        If Not System.IO.File.Exists(Flocation) Then
            BMID = 0
            BMCounter = 0
        Else
            Dim temp As String
            Dim tempx As String()

            Dim filec As System.IO.StreamReader = New IO.StreamReader( _
                  Flocation, System.Text.Encoding.GetEncoding("Shift-JIS"))
            BMCounter = 0
            ' CInt throws when the first line is empty or not a number.
            BMID = CInt(filec.ReadLine( _
                    ))
            While filec.EndOfStream = False
                temp = filec.ReadLine( _
                    ) '1行ずつ読み込む 
                ' Lines with fewer than three fields throw on the index access, extra fields are
                ' ignored, and a comma inside a value splits it.
                tempx = temp.Split(","c)

                ' ReDim Preserve grows each array by one per line, copying the existing entries
                ' every time.
                ReDim Preserve BM1(BMCounter)
                ReDim Preserve BM2(BMCounter)
                ReDim Preserve BM3(BMCounter)

                BM1(BMCounter) = tempx(0)
                BM2(BMCounter) = tempx(1)
                BM3(BMCounter) = tempx(2)
                BMCounter = BMCounter + 1
            End While
            filec.Close()

        End If

    End Sub

    Private Sub BMRec()


    End Sub

    Private Sub ToolStripButton32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton32.Click
        ' Opens the browser's find dialog only after the page has finished loading.
        If TWebBrowser.ReadyState = WebBrowserReadyState.Complete Then
            TWebBrowser.Focus()
            SendKeys.Send("^f")
        End If
    End Sub

    Private Sub ToolStripButton33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton33.Click
        If HoureiName = "" Then Return
        Dim Q As Byte
        ' Reset is allowed only while EditOR is 0.
        If EditOR = 0 Then
            ' DefaultButton2 makes No the default answer, so pressing Enter does not wipe the law.
            Q = MsgBox("初期化すると、現在表示されている法令に記録されている" + vbCrLf + _
    "データ（ブックマーク・ラインマーカー等）もなくなります。" + vbCrLf + vbCrLf + HoureiName + vbCrLf + vbCrLf + "を初期化してもよろしいですか。", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "初期化の確認")
            Select Case Q
                Case MsgBoxResult.Yes

                    ' Without a master copy the file is left untouched.
                    If Not System.IO.File.Exists(DataFolderPath + "master\" + HoureiName + ".htm") Then
                        MsgBox("表示されている法令はマスターファイルがないため初期化できません。", MsgBoxStyle.Critical, "条文調理師")
                        Return
                    End If
                    ' Overwrites the law file with its master and deletes the bookmark file that
                    ' BMReader reads.
                    System.IO.File.Copy(DataFolderPath + "master\" + HoureiName + ".htm", HoureiPath, True)
                    If System.IO.File.Exists(DataFolderPath + "houritsu\" + HoureiName + ".txt") Then
                        System.IO.File.Delete(DataFolderPath + "houritsu\" + HoureiName + ".txt")
                    End If
                    TWebBrowser.Navigate(HoureiPath)
                    ' In-memory edit and bookmark state is reset to match the files just restored
                    ' and deleted.
                    EditDone = 0
                    BMID = 0
                    BMCounter = 0
                    bm.ListView1.Items.Clear()
                Case MsgBoxResult.No
                    Return
            End Select

        Else
            MsgBox("表示されている法令は初期化できません。", MsgBoxStyle.Critical, "条文調理師")
        End If
    End Sub

    Private Sub そのまま読み上げToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles そのまま読み上げToolStripMenuItem.Click
        ' Copies the selection first and then starts the external reader program at a fixed path.
        ' Process.Start throws when that program is absent.
        TWebBrowser.Document.ExecCommand("copy", False, Nothing)
        Process.Start("C:\Program Files\JustSystems\TaroPremium11\JspVReader.exe")

    End Sub

    Private Sub 括弧を飛ばして読み上げToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 括弧を飛ばして読み上げToolStripMenuItem.Click
        TWebBrowser.Document.ExecCommand("copy", False, Nothing)
        Dim bfr As String
        bfr = Clipboard.GetText()

        ' The lazy pattern removes each full-width parenthesized span, so "第一条（定義）及び（略）" becomes
        ' "第一条及び". With nesting, "（a（b）c）" loses "（a（b）" and keeps "c）", and spans that cross a
        ' line break stay because "." does not match newlines.
        bfr = System.Text.RegularExpressions.Regex.Replace(bfr, "（.+?）", "")

        Clipboard.SetText(bfr)
        Process.Start("C:\Program Files\JustSystems\TaroPremium11\JspVReader.exe")

    End Sub

    ''' <summary>
    ''' Same as the plain read-aloud item above, for the second menu.
    ''' </summary>
    Private Sub そのまま読み上げToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles そのまま読み上げToolStripMenuItem1.Click
        TWebBrowser.Document.ExecCommand("copy", False, Nothing)
        Process.Start("C:\Program Files\JustSystems\TaroPremium11\JspVReader.exe")

    End Sub

    ''' <summary>
    ''' Same bracket-stripping read-aloud as above, for the second menu; the cleaned text replaces
    ''' the clipboard before the reader starts.
    ''' </summary>
    Private Sub 括弧を飛ばして読み上げToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 括弧を飛ばして読み上げToolStripMenuItem1.Click
        TWebBrowser.Document.ExecCommand("copy", False, Nothing)
        Dim bfr As String
        bfr = Clipboard.GetText()

        bfr = System.Text.RegularExpressions.Regex.Replace(bfr, "（.+?）", "")

        Clipboard.SetText(bfr)
        Process.Start("C:\Program Files\JustSystems\TaroPremium11\JspVReader.exe")
    End Sub
End Class
