''' <summary>
''' Moves or deletes .htm/.xml file pairs between the houritsu and souko folders under
''' DataFolderPath, with ModeNo choosing the direction: 1 goes from houritsu to souko, 2 from souko
''' back. Load reads ModeNo, so it must be set before the form is shown; Load then sets the title,
''' hides Form1 and fills ListBox1 through ListUpDate. Typing in TextBox1 rebuilds the list with
''' only the names containing the typed text. Button1 moves and Button2 deletes the selected names'
''' files, and both rebuild the list afterwards. Closing the form shows Form1 again.
''' </summary>
Public Class Form6

    ''' <summary>
    ''' Any value other than 1 makes both list builders show souko, while Button1 and Button2 set no
    ''' folder segment for such a value.
    ''' </summary>
    Public ModeNo As Byte 'ModeNo=1は、倉庫へ入れる　ModeNo=2は、倉庫から出す

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ListItem As Object = Nothing
        Dim DataFolderPath1 As String = ""
        Dim DataFolderPath2 As String = ""
        Dim ListItemName As String
        Dim CheckResult As Byte = 0
        Dim CheckResult2 As Byte = 0
        'foreach構文で、セレクトされているアイテムをすべて取り出す。
        If ModeNo = 1 Then
            DataFolderPath1 = "\houritsu\"
            DataFolderPath2 = "\souko\"
        ElseIf ModeNo = 2 Then
            DataFolderPath1 = "\souko\"
            DataFolderPath2 = "\houritsu\"
        End If
        ' Each selected base name has its .htm and .xml handled independently, so a name whose
        ' .htm is missing can still have its .xml moved.
        For Each ListItem In ListBox1.SelectedItems
            Dim foldersource As String = ""
            Dim FolderDest As String = ""
            Dim sourceCreationTime As Date = Nothing
            Dim DestCreationTime As Date = Nothing
            ListItemName = ListItem.ToString
            foldersource = DataFolderPath & DataFolderPath1 & ListItemName
            FolderDest = DataFolderPath & DataFolderPath2 & ListItemName
            ' Both times are read before the existence checks; for a missing file GetCreationTime
            ' returns a fixed far-past default rather than throwing.
            sourceCreationTime = IO.File.GetCreationTime(foldersource & ".htm")
            DestCreationTime = IO.File.GetCreationTime(FolderDest & ".htm")
            If IO.File.Exists(foldersource & ".htm") Then
                If IO.File.Exists(FolderDest & ".htm") Then
                    ' When both copies exist, a source created later than the destination replaces
                    ' it, and otherwise the source is discarded. For example, source 10:05 and
                    ' destination 09:00 overwrites the destination, while source 09:00 and
                    ' destination 10:05 keeps the destination.
                    If sourceCreationTime > DestCreationTime Then
                        IO.File.Delete(FolderDest & ".htm")
                        IO.File.Move(foldersource & ".htm", FolderDest & ".htm")
                    End If
                    ' After a move the source is gone and File.Delete does nothing for a missing
                    ' file, so this only removes the source when it was not newer.
                    IO.File.Delete(foldersource & ".htm")
                Else
                    IO.File.Move(foldersource & ".htm", FolderDest & ".htm")
                End If
            Else
            End If
            sourceCreationTime = IO.File.GetCreationTime(foldersource & ".xml")
            DestCreationTime = IO.File.GetCreationTime(FolderDest & ".xml")
            If IO.File.Exists(foldersource & ".xml") Then
                If IO.File.Exists(FolderDest & ".xml") Then
                    If sourceCreationTime > DestCreationTime Then
                        IO.File.Delete(FolderDest & ".xml")
                        IO.File.Move(foldersource & ".xml", FolderDest & ".xml")
                    End If
                    IO.File.Delete(foldersource & ".xml")
                Else
                    IO.File.Move(foldersource & ".xml", FolderDest & ".xml")
                End If
            Else
            End If
        Next
        '関数ListUpdateに飛ばす
        ListUpDate()
        ' Clearing the text raises TextChanged only if it held text, and that handler then
        ' rebuilds the list using its own exact-name exclusions in place of ListUpDate's pattern.
        TextBox1.Text = ""
    End Sub

    Private Sub Form6_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Form1.Visible = True
    End Sub

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '分岐によるタイトル変更
        If ModeNo = 1 Then
            Me.Text = "倉庫へ入れる"
        ElseIf ModeNo = 2 Then
            Me.Text = "倉庫から出す"
        End If
        ' Form1 stays hidden until FormClosed makes it visible again.
        Form1.Visible = False
        '関数ListUpdateに飛ばす
        ListUpDate()
    End Sub

    Private Sub ListUpDate()
        ListBox1.Items.Clear()
        ' A missing houritsu folder hits the empty first branch and a missing souko folder exits,
        ' so either way the list stays empty.
        If IO.Directory.Exists(DataFolderPath & "\houritsu") = False Then
        ElseIf IO.Directory.Exists(DataFolderPath & "\souko") = False Then
            Exit Sub
        Else
            If ModeNo = 1 Then
                Button1.Text = "書庫へ入れる"
                For Each files As String In System.IO.Directory.GetFiles(DataFolderPath & "\houritsu")
                    Dim strFileName As String = System.IO.Path.GetFileNameWithoutExtension(files)
                    Dim Extension As String = System.IO.Path.GetExtension(files)
                    ' The comparison is case-sensitive, so a file ending in ".HTM" is not listed.
                    If Extension = ".htm" Then
                        ' The pattern is a character class, so a name is skipped if it contains
                        ' any one of these letters, in either case, or a vertical bar.
                        If System.Text.RegularExpressions.Regex.IsMatch(strFileName, "[t|e|m|p|o|r]", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                        Else
                            ListBox1.Items.Add(strFileName)
                        End If
                    End If
                Next
            Else
                Button1.Text = "書庫から出す"
                'テスト用ファイルを除いたおの！
                For Each files As String In System.IO.Directory.GetFiles(DataFolderPath & "\souko")
                    Dim strFileName As String = System.IO.Path.GetFileNameWithoutExtension(files)
                    Dim Extension As String = System.IO.Path.GetExtension(files)
                    If Extension = ".htm" Then
                        ' Same class without r, so in souko mode a name containing r can still be
                        ' listed.
                        If System.Text.RegularExpressions.Regex.IsMatch(strFileName, "[t|e|m|p|o]", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                        Else
                            ListBox1.Items.Add(strFileName)
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ListBox1.Items.Clear()
        ' As in ListUpDate, a missing houritsu or souko folder leaves the list empty.
        If IO.Directory.Exists(DataFolderPath & "\houritsu") = False Or IO.Directory.Exists(DataFolderPath & "\souko") = False Then Exit Sub
        If ModeNo = 1 Then
            ' The exclusions and the filter compare case-sensitively, and an empty filter matches
            ' every name.
            For Each files As String In System.IO.Directory.GetFiles(DataFolderPath & "\houritsu")
                ' The base name and extension are cut out by hand. For C:\d\souko\abc.htm, t3 is
                ' 10, t2 is 14 and t is 4, so Mid from position 12 for 3 characters yields "abc".
                Dim charcount As Integer = files.Length
                Dim t2 As Integer = files.LastIndexOf(".")
                Dim t3 As Integer = files.LastIndexOf("\")
                Dim t As Integer = t2 - t3
                Dim strFileName As String = Mid(files, t3 + 2, t - 1)
                ' The extension is taken without its dot, which is why it is compared with "htm"
                ' here.
                Dim Extension As String = Mid(files, t2 + 2, charcount - t2 - 1)
                If Extension = "htm" Then
                    ' Only these exact names are hidden, which differs from the character-class
                    ' test in ListUpDate.
                    If strFileName = "HTMTemp" Or strFileName = "HTMTemp2" Or strFileName = "CompA" Or strFileName = "CompB" Or strFileName = "top" Or strFileName = "HTMTempC" Or strFileName = "TempRel" Or strFileName = "tempsample" Or strFileName = "top2" Then
                        '除外ファイルは除外
                    Else
                        If strFileName.Contains(TextBox1.Text) Then ListBox1.Items.Add(strFileName)
                    End If
                End If
            Next
        Else
            'テスト用ファイルを除いたおの！
            For Each files As String In System.IO.Directory.GetFiles(DataFolderPath & "\souko")
                ' Same hand parsing as in the houritsu branch.
                Dim charcount As Integer = files.Length
                Dim t2 As Integer = files.LastIndexOf(".")
                Dim t3 As Integer = files.LastIndexOf("\")
                Dim t As Integer = t2 - t3
                Dim strFileName As String = Mid(files, t3 + 2, t - 1)
                Dim Extension As String = Mid(files, t2 + 2, charcount - t2 - 1)
                If Extension = "htm" Then
                    If strFileName = "HTMTemp" Or strFileName = "HTMTemp2" Or strFileName = "CompA" Or strFileName = "CompB" Or strFileName = "top" Or strFileName = "HTMTempC" Or strFileName = "TempRel" Or strFileName = "tempsample" Or strFileName = "top2" Then
                        '除外ファイルは除外
                    Else
                        If strFileName.Contains(TextBox1.Text) Then ListBox1.Items.Add(strFileName)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Foreach構文で、セレクトされたアイテムをすべて取り出し、それぞれを削除する
        Dim ListItem As Object = Nothing
        Dim DataFolderPath1 As String = ""
        Dim DataFolderPath2 As String = ""
        Dim ListItemName As String
        Dim CheckResult As Byte = 0
        Dim CheckResult2 As Byte = 0
        If ModeNo = 1 Then
            DataFolderPath1 = "\houritsu\"
            DataFolderPath2 = "\souko\"
        ElseIf ModeNo = 2 Then
            DataFolderPath1 = "\souko\"
            DataFolderPath2 = "\houritsu\"
        End If
        ' Deletion works only in the source folder of the current mode, so items listed from
        ' houritsu in mode 1 are removed from houritsu.
        For Each ListItem In ListBox1.SelectedItems
            Dim FileName As String = ""
            ListItemName = ListItem.ToString
            FileName = DataFolderPath & DataFolderPath1 & ListItemName
            ' A name whose .htm is missing is skipped without a prompt, even if its .xml exists.
            If IO.File.Exists(FileName & ".htm") Then
                ' The prompt shows the base name, and each selected item gets its own Yes, No or
                ' Cancel answer.
                CheckResult2 = MsgBox(System.IO.Path.GetFileNameWithoutExtension(FileName) & "を削除しますか？", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Information, "確認")
                If CheckResult2 = MsgBoxResult.Yes Then
                    My.Computer.FileSystem.DeleteFile(FileName & ".htm")
                    ' The .xml is removed only together with a confirmed .htm.
                    If IO.File.Exists(FileName & ".xml") Then My.Computer.FileSystem.DeleteFile(FileName & ".xml")
                ElseIf CheckResult2 = MsgBoxResult.No Then
                ElseIf CheckResult2 = MsgBoxResult.Cancel Then
                    ' Cancel ends the whole handler, so later selections are left alone and the
                    ' refresh below does not run.
                    Exit Sub
                End If
            Else
            End If
        Next
        '関数ListUpdateに飛ばす
        ListUpDate()
        ' As in Button1, this raises TextChanged only when the box held text.
        TextBox1.Text = ""
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Closing raises FormClosed, which shows Form1 again.
        Me.Close()
    End Sub
End Class
