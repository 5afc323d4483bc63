''' <summary>
''' Converts a law text saved as houritsu\houtemp.txt under the data folder into a color-marked HTML
''' page and, through B2, a simplified XML outline. DataCombert1 reads the head of the file to build
''' a dated working name in the module field WFname and asks before overwriting an existing copy
''' under master. It then runs DivDel, CSS, Treat1, Treat2 and Color in that order, each reading the
''' file the one before it wrote, and copies the result to master, opens it in the browser and adds
''' the law to the combo boxes. B2 reuses FName and WFname, which only DataCombert1 assigns, so it
''' has to run afterwards; it chains XML1, XML2 and XML3 through temp.xml and temp2.xml and finally
''' deletes houtemp.txt. All files are read and written as Shift-JIS.
''' </summary>
Module HColor
    ''' <summary>
    ''' Selects how the output is named and styled: 2 puts a date and the not-yet-in-force marker
    ''' into the file name, 3 puts the repealed marker into the file name and makes Color link the
    ''' repealed-law stylesheet, and any other value names the file by the dates found in the text.
    ''' </summary>
    Public HouType As Byte
    ''' <summary>
    ''' Holds the overwrite answer from DataCombert1: 0 when no master copy exists, otherwise the
    ''' MsgBoxResult the user chose.
    ''' </summary>
    Public FEAns As Integer
    Dim DataPath As String
    Dim FileName As String
    ''' <summary>
    ''' Input text file; DataCombert1 sets it to houritsu\houtemp.txt under the data folder, and
    ''' DivDel and XML1 read it.
    ''' </summary>
    Dim FName As String
    ''' <summary>
    ''' Path of the file DivDel writes and CSS reads, which is FName with x appended; DataCombert1
    ''' deletes it after Color.
    ''' </summary>
    Dim F2Name As String '加工中
    Dim F3Name As String '加工中
    Dim WorkFile As String = ""

    Dim ComFileName As String
    ''' <summary>
    ''' Base path of the working files, ending in .h; the pipeline appends t, s and tm to it, so the
    ''' last file ends in .htm and is the same path as Module1.HoureiPath.
    ''' </summary>
    Dim WFname As String
    Dim Etime As Object
    ''' <summary>
    ''' Law name used as the stem of WFname and as the HTML title that Color writes; it is only read
    ''' in this module, so it has to hold the name before DataCombert1 runs.
    ''' </summary>
    Public HouritsuN As String
    Dim FilePos As String
    Dim DName As String
    Dim Stime As Object
    Dim Pos As String
    Dim Kaisei As String
    ''' <summary>
    ''' Folder that B2 sets for the XML steps; temp.xml, temp2.xml and the final XML are all written
    ''' there.
    ''' </summary>
    Dim BasePath As String = ""
    Dim LKaisei As String

    '施行日中の数字を漢数字から半角数字に変換
    Public Function SekouDateToSuji(Moto As String)

        ' Converts the kanji numerals of a date into digits. Single kanji digits are mapped first
        ' and the 十 forms are resolved afterwards: digit十digit drops the 十 (2十3 gives 23), a digit
        ' followed by 十 with no digit after it becomes digit0 (3十 gives 30), and a 十 before a
        ' digit becomes 1 (十1 gives 11). Example: 平成二十三年六月三十日 yields 平成23年6月30日. A lone 十 with no
        ' digit on either side, as in 十年, is left as it is.
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "一", "1")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "二", "2")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "三", "3")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "四", "4")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "五", "5")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "六", "6")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "七", "7")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "八", "8")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "九", "9")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "〇", "0")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "([2])(百)([0-9])", "2$3")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "([^1-9])(百)([0-9])", "1$3")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "([1-9])十([1-9])", "$1$2")
        ' The ★ separates the group reference from the literal 0, so the replacement is not read
        ' as $10; the next line removes the mark again.
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "([1-9])十", "$1★0")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "★", "")
        Moto = System.Text.RegularExpressions.Regex.Replace(Moto, "十([0-9])", "1$1")

        Return Moto
    End Function

    ''' <summary>
    ''' Runs the whole HTML conversion of houtemp.txt. It scans the head of the file for dates to
    ''' name the output and, unless the user declines to overwrite an existing master copy, runs the
    ''' file pipeline. It then copies the page into master, opens it in Module1.TWebBrowser and
    ''' lists the law name in ComboBox1, and also in ComboBox2 when its XML already exists.
    ''' </summary>
    Public Sub DataCombert1()

        Dim i As Integer '施行日文字検索スイッチ・改　制用
        Dim FilePos As String '処理対象ファイルのパス
        Dim EditLoop As Byte '処理が完了した等、編集処理を行うかどうかのスイッチ
        Dim LoadLoop As Byte '既にカラー化が行われているかどうかのスイッチ
        Dim SearchControll As Byte
        Dim ComboTamp As String
        Dim i2 As Integer
        Dim Count As Integer 'カウンター 行を読み込むが、読み込む内容が見つからない場合に使用
        Dim Kaisei As String 'ファイル書き込み用-改正日
        Dim Kousin As System.Text.RegularExpressions.Match
        Dim Sekou As System.Text.RegularExpressions.Match
        Dim PNewCombo As Byte
        ' i records what the scan found: 0 before any line has been read, 1 for a line holding
        ' 最終改正…日, 2 when the first line read contains 平成 or 昭和, and 3 when that line contains
        ' neither. Only the first line can set 2 or 3, because those branches need i to be 0;
        ' later lines can only move it to 1.
        i = 0
        LoadLoop = 0
        Count = 0
        Kousin = Nothing
        Sekou = Nothing

        Dim MasterPath As String = Module1.DataFolderPath & "master\" '漢字照合データを置くフォルダ
        FName = Module1.DataFolderPath & "houritsu\houtemp.txt" '処理対象ファイル
        Dim FName1 As String = ""

        Dim fileReader As System.IO.StreamReader

        ' houtemp.txt must exist, because the StreamReader constructor throws otherwise; the
        ' reader stays open until the naming below is finished.
        fileReader = New System.IO.StreamReader(FName, System.Text.Encoding.GetEncoding("Shift-JIS"))

        Form1.ToolStripStatusLabel1.Text = "最終施行日確認中....."
        Do While Not fileReader.EndOfStream
            Count = Count + 1 '空行カウント
            ' Count is raised before each read and the loop leaves when it reaches 200, so at most
            ' 199 lines are read, blank or not.
            If Count = 200 Then
                Exit Do
            End If
            FName1 = fileReader.ReadLine() '対象テキストファイル一行読み込み


            ' The scan stops at the first 最終改正…日 line even after a first-line date has been
            ' stored, and in the default naming that line's date takes precedence.
            If System.Text.RegularExpressions.Regex.IsMatch(FName1, "最終改正.+日", System.Text.RegularExpressions.RegexOptions.Multiline) Then
                i = 1
                ' A 平成 date is taken from this line, else a 昭和 one. If none follows, Kousin has an
                ' empty Value.
                Kousin = System.Text.RegularExpressions.Regex.Match(FName1, "平成.+?日", System.Text.RegularExpressions.RegexOptions.Multiline)
                If Not Kousin.Success Then Kousin = System.Text.RegularExpressions.Regex.Match(FName1, "昭和.+?日", System.Text.RegularExpressions.RegexOptions.Multiline)
                Exit Do
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(FName1, "平成", System.Text.RegularExpressions.RegexOptions.Multiline) And i = 0 Then
                i = 2
                Sekou = System.Text.RegularExpressions.Regex.Match(FName1, "平成.+?日", System.Text.RegularExpressions.RegexOptions.Multiline)
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(FName1, "昭和", System.Text.RegularExpressions.RegexOptions.Multiline) And i = 0 Then
                i = 2
                Sekou = System.Text.RegularExpressions.Regex.Match(FName1, "昭和.+?日", System.Text.RegularExpressions.RegexOptions.Multiline)

            ElseIf i = 0 Then
                i = 3
            End If

        Loop
        Form1.ToolStripProgressBar1.Value = 40

        ' HouType 2 and 3 name the file whatever the scan found; only other values use i.
        If HouType = 2 Then
            ' Without an era date on the first line, the last-amendment date (or none) is taken.
            If Sekou Is Nothing Then Sekou = If(Kousin, System.Text.RegularExpressions.Match.Empty)
            LKaisei = Sekou.Value
            LKaisei = SekouDateToSuji(LKaisei)
            ' The .h extension makes WFname & "tm" in Color end in .htm, while
            ' GetFileNameWithoutExtension(WFname) gives the law name with its date, which is later
            ' used for the master copy, HoureiName and the combo entries.
            WFname = System.IO.Path.GetDirectoryName(FName) & "\" & HouritsuN & "(" & LKaisei & "★未施行法令)" & ".h"
        ElseIf HouType = 3 Then
            WFname = System.IO.Path.GetDirectoryName(FName) & "\" & HouritsuN & "(▲廃止法令)" & ".h"
        Else
            ' Example of the default naming: HouritsuN 所得税法 and a 最終改正 line dated 平成二十三年六月三十日 give
            ' houritsu\所得税法(平成23年6月30日).h.
            If i = 1 Then
                LKaisei = Kousin.Value
                LKaisei = SekouDateToSuji(LKaisei)
                WFname = System.IO.Path.GetDirectoryName(FName) & "\" & HouritsuN & "(" & LKaisei & ")" & ".h"
            ElseIf i = 2 Then
                LKaisei = Sekou.Value
                LKaisei = SekouDateToSuji(LKaisei)
                WFname = System.IO.Path.GetDirectoryName(FName) & "\" & HouritsuN & "(" & LKaisei & ")" & ".h"

            ElseIf i = 3 Then '最終改正日等が見つからない場合
                ' LKaisei still takes the first-line match when one exists, but the file name uses
                ' the fixed unknown-date marker.
                If Sekou IsNot Nothing Then LKaisei = Sekou.Value
                WFname = System.IO.Path.GetDirectoryName(FName) & "\" & HouritsuN & "(最終改正日等不明)" & ".h"
            Else
                ' Reached only while i is still 0, that is, when houtemp.txt had no lines; WFname
                ' is then the input path itself.
                LKaisei = System.IO.Path.GetFileNameWithoutExtension(FName)
                WFname = FName
            End If
        End If

        fileReader.Close() '閉じるのを忘れないよう
        ' The master copy shares the name stem of WFname, so converting the same law with the same
        ' date again finds it and brings up the prompt.
        MasterPath = MasterPath & System.IO.Path.GetFileNameWithoutExtension(WFname) & ".htm"
        FEAns = 0
        If System.IO.File.Exists(MasterPath) Then
            FEAns = MsgBox(System.IO.Path.GetFileNameWithoutExtension(MasterPath) & "と同一のデータがあります。" & vbCrLf &
                "このデータの作成日時は、" & System.IO.File.GetLastWriteTime(MasterPath) & "です。" & vbCrLf &
                "上書きしてよろしいですか。", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "確認")
        End If

        ' MsgBoxResult.No abandons the conversion. FEAns stays 0 when no master exists and is
        ' MsgBoxResult.Yes on Yes, and both go on.
        If FEAns = MsgBoxResult.No Then
            ' No pipeline step has written to WFname yet at this point, and File.Delete does not
            ' fail when the file is missing.
            System.IO.File.Delete(WFname)
        Else

            ' HoureiPath is the same path as WFname & "tm", the file that Color writes, which is
            ' why it can later be copied to master and opened.
            Module1.HoureiName = System.IO.Path.GetFileNameWithoutExtension(WFname) '現在作業中の法令名を表す
            Module1.HoureiPath = Module1.DataFolderPath & "houritsu\" & Module1.HoureiName & ".htm" '現在作業中の法令ファイルのフルパス

            Form1.ToolStripStatusLabel1.Text = "カラー化処理中......."
            ' The order is fixed: each step opens the file the previous step wrote, so no step can
            ' be skipped or moved.
            DivDel() '文末の</diverg>削除
            Form1.ToolStripProgressBar2.Value = 45
            CSS()

            Form1.ToolStripProgressBar2.Value = 50
            Treat1() 'CSS参照ファイル変更
            Form1.ToolStripProgressBar2.Value = 58
            Treat2() '空行削除、網掛け処理、不要文字削除、条文・項目番号へのタグ付け
            Form1.ToolStripProgressBar2.Value = 60
            Color() 'カラー処理
            Form1.ToolStripProgressBar2.Value = 70
            ' Intermediate files are removed once Color is done; the .htm written by Color is
            ' kept, because it is the page that is shown and copied.
            System.IO.File.Delete(F2Name)
            System.IO.File.Delete(WFname)
            System.IO.File.Delete(WFname & "t")
            System.IO.File.Delete(WFname & "tx")
            System.IO.File.Delete(WFname & "s")
            ' RunWorkerAsync throws if BackgroundWorker2 is still busy with an earlier call.
            Form1.BackgroundWorker2.RunWorkerAsync()

            Kousin = Nothing
            Sekou = Nothing
            i = 0
            ' Overwriting is allowed here because the user either answered Yes at the prompt or no
            ' master copy existed.
            System.IO.File.Copy(Module1.HoureiPath, MasterPath, True)
            Module1.TWebBrowser.Navigate(HoureiPath) '開く
            Form1.ToolStripProgressBar2.Value = 100
            Module1.SelLaw = System.IO.Path.GetFileNameWithoutExtension(WFname)
            Module1.TTabPage.Text = HoureiName
            Dim CCount As Integer
            PNewCombo = 1
            ' ComboTamp is the path that XML3 writes for the same name, so ComboBox2 only gets the
            ' law once B2 has already produced its XML.
            ComboTamp = Module1.DataFolderPath & "houritsu\" & SelLaw & ".xml"
            ' i is reused from here on as the item count of ComboBox1.
            i = Form1.ComboBox1.Items.Count
            If i = 0 Then
                Form1.ComboBox1.Items.Insert(0, SelLaw)
                Form1.ComboBox1.SelectedIndex = 0
                If IO.File.Exists(ComboTamp) Then
                    Form1.ComboBox2.Items.Insert(0, SelLaw)
                    Form1.ComboBox2.SelectedIndex = 0
                    ' Mono keeps index 0 selected through the Insert, so no SelectedIndexChanged sets it.
                    Module1.SelLawX = SelLaw
                End If
            Else

                ' When several items match, the last one is selected.
                For CCount = 0 To i - 1
                    If Form1.ComboBox1.Items(CCount) = SelLaw Then
                        i2 = CCount
                        PNewCombo = 0
                    End If
                Next
                ' A new law goes to the top of ComboBox1; a known law is only reselected, and
                ' ComboBox2 is then left unchanged.
                If PNewCombo = 1 Then
                    Form1.ComboBox1.Items.Insert(0, SelLaw)
                    Form1.ComboBox1.SelectedIndex = 0
                    If IO.File.Exists(ComboTamp) Then
                        Form1.ComboBox2.Items.Insert(0, SelLaw)
                        Form1.ComboBox2.SelectedIndex = 0
                        ' Mono keeps index 0 selected through the Insert, so no SelectedIndexChanged sets it.
                        Module1.SelLawX = SelLaw
                    End If
                Else
                    Form1.ComboBox1.SelectedIndex = i2
                End If
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------------------
    '文末の</diverg/>削除
    Private Sub DivDel()
        ' Copies FName to F2Name line by line and splits any line that starts with </div><div,
        ' ignoring case. Example: </div><div class=item>… is written as three lines, </div>, <div>
        ' and <div class=item>…, because Mid from position 7 skips the six characters of </div>.
        Dim fileReader As System.IO.StreamReader
        Dim fileWriter As System.IO.StreamWriter
        Dim Tamp As String

        fileReader = New System.IO.StreamReader(FName, System.Text.Encoding.GetEncoding("Shift-JIS"))
        ' F2Name is assigned only here, so CSS and the cleanup in DataCombert1 depend on DivDel
        ' having run first.
        F2Name = FName & "x" 'text形式ファイル
        fileWriter = New System.IO.StreamWriter(F2Name, False, System.Text.Encoding.GetEncoding("Shift-JIS"))

        Tamp = ""
        Do While Not fileReader.EndOfStream
            Tamp = fileReader.ReadLine
            If System.Text.RegularExpressions.Regex.IsMatch(Tamp, "^</div><div", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                fileWriter.WriteLine("</div>" & vbCrLf & "<div>")
                fileWriter.WriteLine(Microsoft.VisualBasic.Mid(Tamp, 7))
            Else
                fileWriter.WriteLine(Tamp)
            End If

        Loop

        fileReader.Close()            'こまめに閉じましょう。
        fileWriter.Close()

    End Sub
    '------------------------------------------------------------------------------------------
    'CSS処理
    '表示するCSSを変更するケース

    Private Sub CSS()

        Dim fileReader As System.IO.StreamReader
        Dim fileWriter As System.IO.StreamWriter
        Dim LineNo As Integer
        fileReader = New System.IO.StreamReader(F2Name, System.Text.Encoding.GetEncoding("Shift-JIS"))
        fileWriter = New System.IO.StreamWriter(WFname, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
        LineNo = 0
        Do While Not fileReader.EndOfStream
            Dim Kumiai As String = ""
            Dim BTamp As String = ""
            Kumiai = fileReader.ReadLine()
            LineNo = LineNo + 1
            If LineNo = 4 Then
                BTamp = BTamp & vbCrLf & Kumiai
                fileWriter.WriteLine(BTamp)
            ElseIf LineNo < 32 Then
                BTamp = BTamp & Kumiai   'CSS該当行読み込み
                fileWriter.WriteLine(BTamp)
            Else

                ' For a String, = Nothing is also true for an empty line, so empty lines are
                ' written empty and skip the replacements.
                If Kumiai = Nothing Then
                Else
                    Kumiai = Microsoft.VisualBasic.Replace(Kumiai, "{０,１,２,３,４,５,６,７,８,９}", "{0,1,2,3,4,5,6,7,8,9}", , , CompareMethod.Text)
                    Kumiai = Microsoft.VisualBasic.Replace(Kumiai, "，", ",", , , CompareMethod.Text)
                    Kumiai = System.Text.RegularExpressions.Regex.Replace(Kumiai, "http://law.e-gov.go.jp/htmldata/.+?html", "./HTMTemp.htm", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    BTamp = BTamp & Kumiai
                End If
                fileWriter.WriteLine(BTamp)
            End If
        Loop
        fileReader.Close()            'こまめに閉じましょう。
        fileWriter.Close()

    End Sub

    '適用外処理
    Private Sub Treat1()

        ' Copies WFname to WFname & "t", joining lines, dropping blank ones and rewriting links. A
        ' line that ends in a space is held back and written as the start of the next non-blank
        ' line, so abc followed by def becomes abc def with the space kept; several such lines in
        ' a row are all joined onto the next one.
        Dim fileReader As System.IO.StreamReader
        Dim fileWriter As System.IO.StreamWriter
        Dim Kumiai As String = ""
        Dim BTamp As String = ""
        Dim HeldText As String = ""
        Dim html As String = ""
        Dim i2Count As Integer = 0
        fileReader = New System.IO.StreamReader(WFname, System.Text.Encoding.GetEncoding("Shift-JIS"))
        fileWriter = New System.IO.StreamWriter(WFname & "t", False, System.Text.Encoding.GetEncoding("Shift-JIS"))

        Do While Not fileReader.EndOfStream
            i2Count = i2Count + 1
            BTamp = ""
            Kumiai = fileReader.ReadLine()   'CSS該当行読み込み
            If System.Text.RegularExpressions.Regex.IsMatch(Kumiai, " $") Then
                HeldText = HeldText & Kumiai
            ElseIf Kumiai = "" Then

            Else
                BTamp = BTamp & HeldText & Kumiai
                HeldText = ""
                If i2Count > 0 Then
                    ' Makes e-Gov data links and image paths relative, opens targets in the same
                    ' frame, and makes /cgi-bin/ links absolute on e-Gov.
                    BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "http://law.e-gov.go.jp/htmldata/.+?html", "./HTMTemp.htm", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "/image", "./image", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "TARGET=""data""", "TARGET=""_self""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "TARGET=data", "TARGET=""_self""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "/cgi-bin/", "http://law.e-gov.go.jp/cgi-bin/", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    ' The inserted line break turns one written line into two, so an anchor that
                    ' follows a full-width space starts its own line in the next file.
                    BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "　<a name=", vbCrLf & "<a name=", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    ' A line that is only <p> becomes empty here and is then not written.
                    BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "^<p>$", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                End If
                If BTamp = "" Then
                Else
                    fileWriter.WriteLine(BTamp)
                End If
            End If

        Loop
        ' Text still held at the end has no line to join and is written as it is.
        If HeldText <> "" Then fileWriter.WriteLine(HeldText)
        fileReader.Close()            'こまめに閉じましょう。
        fileWriter.Close()

    End Sub

    ''' <summary>
    ''' Copies WFname &amp; "t" to WFname &amp; "s" and starts a new line before every &lt;a name=3
    ''' anchor that follows &lt;br&gt;. Each &lt;br&gt;&lt;a name=3 is first swapped for ★, then the
    ''' line is written one character at a time and every ★ is written back as &lt;br&gt;, a line
    ''' break and &lt;a name=3. Example: text&lt;br&gt;&lt;a name=3…&gt; becomes the two lines
    ''' text&lt;br&gt; and &lt;a name=3…&gt;.
    ''' </summary>
    Private Sub Treat2()
        ComFileName = WFname & "tm"
        Dim fileReader As System.IO.StreamReader
        Dim fileWriter As System.IO.StreamWriter
        Dim Tamp As String
        Dim Last As Long 'データの最終位置
        Dim Xi As Long
        Dim XTemp As String
        Dim PTemp As String '処理済みフラグ
        fileReader = New System.IO.StreamReader(WFname & "t", System.Text.Encoding.GetEncoding("Shift-JIS"))
        fileWriter = New System.IO.StreamWriter(WFname & "s", False, System.Text.Encoding.GetEncoding("Shift-JIS"))

        Do While Not fileReader.EndOfStream
            Tamp = fileReader.ReadLine
            If System.Text.RegularExpressions.Regex.IsMatch(Tamp, "<br><a name=3", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                Tamp = System.Text.RegularExpressions.Regex.Replace(Tamp, "<br><a name=3", "★", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Last = Microsoft.VisualBasic.Len(Tamp)
                Xi = 0
                XTemp = ""
                PTemp = ""
                Do Until Xi = Last
                    XTemp = Tamp.Substring(Xi, 1)
                    If XTemp = "★" Then
                        fileWriter.WriteLine("<br>")
                        fileWriter.Write("<a name=3")
                    Else
                        fileWriter.Write(XTemp)
                    End If

                    Xi = Xi + 1
                Loop
                fileWriter.WriteLine()

            Else
                fileWriter.WriteLine(Tamp)
            End If
        Loop

        fileReader.Close()            'こまめに閉じましょう。
        fileWriter.Close()


    End Sub

    'カラー化＋空行削除
    Private Sub Color()
        ' Writes the final page WFname & "tm" from WFname & "s": an HTML head with the stylesheet
        ' chosen by HouType and HouritsuN as the title, one body line for each input line with
        ' bracket, quote, bold and date markup added, and a footer. Bracket and quote counters
        ' start fresh on every line, so a parenthesis opened on a line is closed on that same
        ' line.
        ComFileName = WFname & "tm"
        Dim fileReader As System.IO.StreamReader
        Dim fileWriter As System.IO.StreamWriter
        Dim BTamp As String
        Dim CCount As Integer
        Dim DCount As Integer
        Dim HTML As String
        Dim XCount As Integer
        Dim ICount As Integer
        Dim ParenInQuoteCount As Integer
        Dim QuoteCount As Integer
        Dim SCount As Integer
        Dim KumiaiX As String
        Dim RikeichiTitle As String
        Dim CSSFile As String

        ' HouType 3 links css/style-haishi.css and any other value links css/style1.css, both
        ' relative to the page's folder.
        If HouType = 3 Then
            CSSFile = "<LINK rel=""stylesheet"" href=""css/style-haishi.css"" type=""text/css"" id=""mystyle"" />"
        Else
            CSSFile = "<LINK rel=""stylesheet"" href=""css/style1.css"" type=""text/css"" id=""mystyle"" />"
        End If

        fileReader = New System.IO.StreamReader(WFname & "s", System.Text.Encoding.GetEncoding("Shift-JIS")) '読み込み用
        fileWriter = New System.IO.StreamWriter(WFname & "tm", False, System.Text.Encoding.GetEncoding("Shift-JIS")) 'text形式ファイル
        fileWriter.WriteLine("<html><head>" & CSSFile & "<title>" & HouritsuN & "</title></head><body>")

        Do While Not fileReader.EndOfStream

            CCount = 0
            QuoteCount = 0
            ParenInQuoteCount = 0
            DCount = 0
            XCount = 0
            ICount = 0
            SCount = 0
            BTamp = ""
            Dim Kumiai As String = ""
            Dim BTamp1 As String = ""
            Dim HTML1 As New System.Text.StringBuilder
            Kumiai = fileReader.ReadLine()   'CSS該当行読み込み
            Dim X As Integer
            ' For an empty line X is -1 and the loop does not run, so the line is written empty.
            X = Kumiai.Length - 1

            '1文字ずつ処理
            For i As Integer = 0 To X
                KumiaiX = ""
                KumiaiX = Kumiai.Substring(i, 1)
                If KumiaiX = "（" Then
                    ' ParenInQuoteCount counts every （ opened while a quote is open. At the next 」,
                    ' that many extra </span> are written and the count is reset, while CCount is
                    ' left unchanged.
                    If QuoteCount > 0 Then
                        ParenInQuoteCount = ParenInQuoteCount + 1
                    End If
                    ' CCount is the parenthesis depth: depth 1 gets class t1, depth 2 gets t2, and
                    ' every deeper level gets t3. Example: in 甲（乙（丙）） the first （ opens a t1 span
                    ' and the second opens a t2 span.
                    CCount = CCount + 1
                    If CCount = 1 Then
                        HTML1.Append("<span class=""t1"">" & KumiaiX)
                    ElseIf CCount = 2 Then
                        HTML1.Append("<span class=""t2"">" & KumiaiX)
                    ElseIf CCount > 2 Then
                        HTML1.Append("<span class=""t3"">" & KumiaiX)
                    End If
                ElseIf KumiaiX = "）" Then
                    ' Each ） closes the innermost open span and lowers the depth.
                    HTML1.Append(KumiaiX & "</span>")
                    CCount = CCount - 1
                ElseIf KumiaiX = "「" Then
                    HTML1.Append("<span class=""u1"">" & KumiaiX)
                    QuoteCount = QuoteCount + 1
                ElseIf KumiaiX = "」" Then
                    HTML1.Append(KumiaiX & "</span>")
                    QuoteCount = QuoteCount - 1
                    If ParenInQuoteCount > 0 Then
                        For i5 As Integer = 1 To ParenInQuoteCount
                            HTML1.Append("</span>")
                        Next i5
                        ParenInQuoteCount = 0
                    End If

                Else
                    HTML1.Append(KumiaiX)
                End If
            Next i
            Dim RPP As Integer
            ' Parentheses still open at the end of the line are closed here. Each time, every
            ' </div></span> on the line becomes </span></div>, so the added closing tags end up
            ' inside a closing </div>. Example: <div>甲（乙</div> becomes <div>甲<span
            ' class="t1">（乙</span></div>.
            If CCount > 0 Then
                For RPP = 1 To CCount
                    HTML1.Append("</span>")
                    HTML1.Replace("</div></span>", "</span></div>")
                Next RPP
            ElseIf DCount < 0 Then
            End If

            ' Quotes still open at the end of the line are closed in the same way.
            If QuoteCount > 0 Then
                For RPP = 1 To QuoteCount
                    HTML1.Append("</span>")
                    HTML1.Replace("</div></span>", "</span></div>")
                Next RPP
            ElseIf DCount < 0 Then
            End If
            BTamp = HTML1.ToString
            ' Article title lines get no bracket or quote markup: every span added above is
            ' stripped again, as is any other </span> on the line.
            If System.Text.RegularExpressions.Regex.IsMatch(BTamp, "class=arttitle", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                BTamp = Replace(BTamp, "<span class=""t1"">", "")
                BTamp = Replace(BTamp, "<span class=""t2"">", "")
                BTamp = Replace(BTamp, "<span class=""t3"">", "")
                BTamp = Replace(BTamp, "<span class=""u1"">", "")
                BTamp = Replace(BTamp, "</span>", "")
                BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "> <", "><", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            End If
            If System.Text.RegularExpressions.Regex.IsMatch(BTamp, "<A name=", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                ' Only the first <a name=…> on the line is used. Its name, without the tag, is
                ' read at fixed offsets as digit fields: 5 characters from 45 for JoNum, 3 from 50
                ' for YouNum2, 3 from 53 for YouNum3 and 4 from 57 for KouNum; the character at 56
                ' is not read. The name must be at least 61 characters long and those fields must
                ' be numeric, or Substring or the Integer conversion throws.
                Dim AAnchor As String = System.Text.RegularExpressions.Regex.Match(BTamp, "<a name=.+?>", System.Text.RegularExpressions.RegexOptions.IgnoreCase).ToString
                Dim ATemp As String = System.Text.RegularExpressions.Regex.Replace(AAnchor, "<a name=", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim STemp As String = System.Text.RegularExpressions.Regex.Replace(ATemp, ">", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim JoNum As Integer = STemp.Substring(45, 5)
                Dim YouNum2 As Integer = STemp.Substring(50, 3)
                Dim YouNum3 As Integer = STemp.Substring(53, 3)

                '項に関するタイトル情報
                Dim KouNum As Integer = STemp.Substring(57, 4)
                Dim RikeichiTitle1 As String
                ' Example: fields 00012, 002, 000 and 0003 give 第12条の2第3項; with YouNum2, YouNum3
                ' and KouNum all zero only 第12条 remains.
                If YouNum3 > 0 Then
                    RikeichiTitle1 = "第" & JoNum & "条の" & YouNum2 & "の" & YouNum3
                ElseIf YouNum2 > 0 Then
                    RikeichiTitle1 = "第" & JoNum & "条の" & YouNum2
                Else
                    RikeichiTitle1 = "第" & JoNum & "条"
                End If
                If KouNum > 0 Then
                    RikeichiTitle1 = RikeichiTitle1 & "第" & KouNum & "項"
                End If

                ' Every <DIV class=item on the line gets that text as its title attribute.
                BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "<DIV class=item", "<DIV class=item title=""" & RikeichiTitle1 & """", System.Text.RegularExpressions.RegexOptions.IgnoreCase)

                BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "<b>", "<span class=""b"">", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "</b>", "</span>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "<B>", "<span class=""b"">", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "</B>", "</span>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)

            End If

            ' Bold tags on every line become spans of class b.
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "<b>", "<span class=""b"">", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "</b>", "</span>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "<B>", "<span class=""b"">", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "</B>", "</span>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' Dates and 施行日 phrases are marked by direction: class date1 for phrases ending in 以前,
            ' 前 or まで, and class date2 for those ending in 以後, 後 or から. Each pattern runs once
            ' over the whole line and wraps every occurrence.
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(施行日以前)", "<span class=""date1"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(施行日前)", "<span class=""date1"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(施行日まで)", "<span class=""date1"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(施行日以後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(施行日後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(施行日から)", "<span class=""date2"">$1</span>")
            ' Year-only forms such as 平成二十年分以後 must use one to three kanji numerals; dates already
            ' written in digits are not matched.
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年分以前)", "<span class=""date1"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年分前)", "<span class=""date1"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年分まで)", "<span class=""date1"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年分以後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年分後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年分から)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(昭和[一二三四五六七八九十]{1,3}年分以後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(昭和[一二三四五六七八九十]{1,3}年分後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(昭和[一二三四五六七八九十]{1,3}年分から)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日以前)", "<span class=""date1"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日前)", "<span class=""date1"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日まで)", "<span class=""date1"">$1</span>")
            ' 同年 covers a day given without its year.
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(同年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日まで)", "<span class=""date1"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日以後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日から)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(昭和[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日以後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(昭和[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日後)", "<span class=""date2"">$1</span>")
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(昭和[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日から)", "<span class=""date2"">$1</span>")
            ' Remaining full 平成 dates get class date. The next character must not be 以, ま, か, 」,
            ' 前, 後 or |, which keeps the dates wrapped above from being wrapped twice, since each
            ' of them is followed by one of those characters. A date at the very end of a line has
            ' no next character and is not marked.
            BTamp = System.Text.RegularExpressions.Regex.Replace(BTamp, "(平成[一二三四五六七八九十]{1,3}年[一二三四五六七八九十]{1,3}月[一二三四五六七八九十]{1,3}日)([^以|ま|か|」|前|後])", "<span class=""date"">$1</span>$2")


            fileWriter.WriteLine(BTamp)
            HTML1.Remove(0, HTML1.Length)
        Loop

        ' A fixed footer follows the last line: a notice in red, the Windows user domain and user
        ' name, and the current date and time.
        fileWriter.WriteLine("<br /><font color=""red"">build-110201  カラー化したデータのコピーはできません。</font><br />" & System.Windows.Forms.SystemInformation.UserDomainName & "_" & System.Windows.Forms.SystemInformation.UserName & " " & Today & " " & TimeOfDay & " (C)Hanako Sato</body></html>")
        fileReader.Close()            'こまめに閉じましょう。
        fileWriter.Close()

    End Sub

    ''' <summary>
    ''' Builds houritsu\&lt;law name&gt;.xml from FName in three passes. FName and WFname come from
    ''' the last DataCombert1 run, so B2 must follow it. B2 deletes FName at the end, so a second
    ''' call without a new houtemp.txt fails when XML1 tries to open the file.
    ''' </summary>
    Public Sub B2()


        WorkFile = FName
        BasePath = Module1.DataFolderPath & "houritsu"

        XML1() 'データの前処理
        XML2() 'XML作成
        XML3() 'XML作成
        System.IO.File.Delete(FName)
    End Sub

    ''' <summary>
    ''' Reflows the HTML in FName into one element per line in BasePath\temp.xml. Each cleaned line
    ''' is written with Write, not WriteLine, so source lines run together and only the breaks added
    ''' here remain: before each &lt;div class, after each &lt;/div&gt;, and at each &lt;br&gt;
    ''' except a leading one. Example: &lt;div class=item&gt;第一条 and 本文&lt;/div&gt; on two input
    ''' lines come out as one line, &lt;div class=item&gt;第一条本文&lt;/div&gt;. Bold tags become
    ''' &lt;強&gt; elements.
    ''' </summary>
    Private Sub XML1()

        Dim fileReader As System.IO.StreamReader
        Dim fileWriter As System.IO.StreamWriter
        fileReader = New System.IO.StreamReader(FName, System.Text.Encoding.GetEncoding("Shift-JIS"))
        fileWriter = New System.IO.StreamWriter(BasePath & "\temp.xml", False, System.Text.Encoding.GetEncoding("Shift-JIS")) 'text形式ファイル

        Dim Tamp As String = Nothing
        Dim Tamp1 As String = Nothing
        Dim Tamp2 As String = Nothing

        Do While Not fileReader.EndOfStream
            Tamp = fileReader.ReadLine()
            Tamp = System.Text.RegularExpressions.Regex.Replace(Tamp, "\t", "")
            Tamp = Microsoft.VisualBasic.LTrim(Tamp)
            Tamp = System.Text.RegularExpressions.Regex.Replace(Tamp, "^<p>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase) 'ヘッダー部分削除
            Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp, vbCrLf, "")
            Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<div class", vbCrLf & "<div class", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "</div>", "</div>" & vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "^<br>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "<br>", vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "<b>", "<強>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "</b>", "</強>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' Only a doubled break within the same input line is collapsed; a </div> ending one
            ' line followed by a <div class starting the next still leaves an empty line between
            ' them.
            Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, vbCrLf & vbCrLf, vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "/cgi-bin/", "http://law.e-gov.go.jp/cgi-bin/", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            fileWriter.Write(Tamp2)
        Loop

        fileReader.Close()            'こまめに閉じましょう。
        fileWriter.Close()


    End Sub

    ''' <summary>
    ''' Copies temp.xml to temp2.xml with leading spaces removed, dropping every line that starts
    ''' with &lt;a href.
    ''' </summary>
    Private Sub XML2()
        Dim fileReader As System.IO.StreamReader
        Dim fileWriter As System.IO.StreamWriter
        Dim Tamp As String
        Dim Hyoudai As String
        Dim YB1, YB2 As String
        Dim END1 As String
        Dim TampA As String
        Dim TampB As String
        Dim TampC As String
        Dim i As Integer
        Dim TampA2 As String
        Dim TampB2 As String
        Dim Hyoudai2 As String
        Dim i2 As Byte
        Dim i3 As Integer
        fileReader = New System.IO.StreamReader(BasePath & "\temp.xml", System.Text.Encoding.GetEncoding("Shift-JIS"))
        fileWriter = New System.IO.StreamWriter(BasePath & "\temp2.xml", False, System.Text.Encoding.GetEncoding("Shift-JIS")) 'text形式ファイル

        Dim Tamp1 As String = Nothing
        Dim Tamp2 As String = Nothing
        Dim Tamp3 As String = Nothing
        Hyoudai = ""
        Hyoudai2 = ""
        TampC = ""
        i = 0
        i2 = 0
        TampA2 = ""
        TampB2 = ""
        Do While Not fileReader.EndOfStream
            Tamp1 = fileReader.ReadLine()
            Tamp1 = Microsoft.VisualBasic.LTrim(Tamp1)
            If System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "^<a href", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            Else
                fileWriter.WriteLine(Tamp1)
            End If
        Loop
        fileReader.Close()            'こまめに閉じましょう。
        fileWriter.Close()

    End Sub

    ''' <summary>
    ''' Turns each line of temp2.xml into an element of BasePath\&lt;law name&gt;.xml, under a
    ''' Joubun root titled with the name from WFname. The first test the line passes picks the
    ''' element: arttitle gives pp1, item pp2, number pp3, para1 pp4, para2 to para5 pp5 to pp8,
    ''' para6 to para9 pp9, and a leading katakana pp4. Each test looks for its text anywhere in the
    ''' line, ignoring case, so a line containing para12 passes the para1 test. STemp holds the
    ''' opening tags and is cleared after each line, while ETemp carries over into the next line.
    ''' </summary>
    Private Sub XML3()
        '章・節抽出

        Dim HouName As String = System.IO.Path.GetFileNameWithoutExtension(WFname)
        Dim fileReader As System.IO.StreamReader
        fileReader = New System.IO.StreamReader(BasePath & "\temp2.xml", System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim fileWriter As System.IO.StreamWriter
        fileWriter = New System.IO.StreamWriter(BasePath & "\" & HouName & ".xml", False, System.Text.Encoding.GetEncoding("Shift-JIS")) 'text形式ファイル

        Dim Tamp1 As String = Nothing
        Dim Tamp2 As String = Nothing
        Dim Tamp3 As String = Nothing

        Dim STemp As String
        Dim ETemp As String

        ' FInt becomes 1 once the first Jou element is open; after that, each new article closes
        ' the open Jou first. FlagArt becomes 1 at the first arttitle line and stays 1, and from
        ' then on item lines never start a Jou.
        Dim FInt As Byte = 0

        Dim FlagArt As Byte = 0
        Dim FlagItem As Byte = 0
        Dim YbFlag1 As Byte = 0
        Dim YbFlag2 As Byte = 0

        STemp = ""
        ETemp = ""

        fileWriter.WriteLine("<?xml version=""1.0"" encoding=""Shift_JIS"" ?>")
        fileWriter.WriteLine("<?xml-stylesheet type=""text/xsl"" href=""kensaku.xsl"" ?>")
        fileWriter.WriteLine("<Joubun title=""" & HouName & """>")

        Do While Not fileReader.EndOfStream
            Tamp1 = fileReader.ReadLine()
            YbFlag1 = 0
            YbFlag2 = 0

            If System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "arttitle", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                FlagArt = 1
                ' Before any Jou is open, an arttitle line that does not start with <div leaves
                ' STemp empty and is skipped.
                If FInt = 0 Then
                    If System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "^<div", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                        STemp = "<Jou><Honbun><pp1>"
                        ETemp = "</pp1>"
                        FInt = 1
                    End If
                Else
                    If FInt = 1 Then
                        STemp = "</Honbun></Jou>" & vbCrLf & "<Jou><Honbun><pp1>"
                        ETemp = "</pp1>"
                    End If

                End If

            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "item", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                If FlagArt = 0 Then
                    ' Until an article title has been seen, an item line that names an article
                    ' (第…条) starts a new Jou by itself.
                    If System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "第[一二三四五六七八九〇十百].*条") Then
                        If FInt = 0 Then
                            STemp = "<Jou><Honbun><pp2>"
                            ETemp = "</pp2>"
                            FInt = 1
                        ElseIf FInt = 1 Then
                            STemp = "</Honbun></Jou>" & vbCrLf & "<Jou><Honbun><pp2>"
                            ETemp = "</pp2>"
                        End If
                    Else
                        STemp = "<pp2>"
                        ETemp = "</pp2>"
                    End If
                Else
                    STemp = "<pp2>"
                    ETemp = "</pp2>"
                End If
                ' Table markup is flattened to text: a table becomes 【表】 followed by a line-break
                ' element, each cell starts with ┃ and ends with ｜, and each row ends with ┃ and
                ' an empty pp5 element.
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<table.*?>", "【表】<改行 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "｜", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "number", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                STemp = "<pp3>"
                ETemp = "</pp3>"
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<table.*?>", "【表】<改行 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "｜", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "para1", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                STemp = "<pp4>"
                ETemp = "</pp4>"
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<table.*?>", "【表】<改行 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "｜", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "para2", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                STemp = "<pp5>"
                ETemp = "</pp5>"
                ' From para2 on, and for the lines below, a full-width space follows each ｜ and no
                ' 【表】 marker is added.
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "｜　", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "para3", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                STemp = "<pp6>"
                ETemp = "</pp6>"
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "｜　", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "para4", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                STemp = "<pp7>"
                ETemp = "</pp7>"
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "｜　", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "para5", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                STemp = "<pp8>"
                ETemp = "</pp8>"
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "｜　", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "para[6-9]", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                STemp = "<pp9>"
                ETemp = "</pp9>"
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "｜　", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ElseIf (System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "^[ア-ヶ]", System.Text.RegularExpressions.RegexOptions.IgnoreCase)) Then
                STemp = "<pp4>"
                ETemp = "</pp4>"
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "｜", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "｜　", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "td.*?>", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "■", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "★", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<.+?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "■", "｜", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "★", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                STemp = Replace(ETemp, "/", "")
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(Tamp1, "tr.*?>", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "■", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "★", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<.+?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "■", "｜ ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "★", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                STemp = Replace(ETemp, "/", "")
            Else
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<td.*?>", "┃", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<tr.*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</td>", "■", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</tr>", "★", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<.+?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "■", "｜ ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "★", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                STemp = Replace(ETemp, "/", "")
            End If

            ' An empty STemp means the line is not written at all.
            If STemp = "" Then
            Else
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<div.+?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase) 'ヘッダー部分削除
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</div>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase) 'ヘッダー部分削除
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<b>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase) 'ヘッダー部分削除
                ' Named anchors are removed and only their text is kept; links become <参照 url=…>
                ' elements, and inyo targets open in a new window.
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "(<a name.+?>)(.*?)(</a>)", "$2", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "<a href", "<参照 url", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</a>", "</参照>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "target=""inyo""", "target=""_blank""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "target=inyo", "target=""_blank""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, " 　", "　", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "</diverg>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ' Example: the row <tr><td>A</td><td>B</td></tr> arrives here as ┃A｜┃B｜┃<pp5 />.
                ' The first replacement drops the ｜ before the row end and the second merges ｜┃
                ' into ｜, which gives ┃A｜B┃<pp5 />.
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "｜┃<pp5 />", "┃<pp5 />", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp1 = System.Text.RegularExpressions.Regex.Replace(Tamp1, "｜┃", "｜", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp2 = STemp & Tamp1 & ETemp
                '条頭の不要タグ削除処理
                Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "^<pp[12345]></pp[12345]>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                'テーブル部分不要タグ削除
                Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "<TBODY>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "</TBODY>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tamp2 = System.Text.RegularExpressions.Regex.Replace(Tamp2, "</TABLE>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ' Chapter, section and subsection headings, such as 第三章 and 第十一章, are not written.
                If (System.Text.RegularExpressions.Regex.IsMatch(Tamp2, "^<pp2>第[一二三四五六七八九十百千]+[章節款]")) Then
                Else
                    fileWriter.WriteLine(Tamp2)
                End If
            End If
            STemp = ""
        Loop
        ' The last Jou is closed after the loop, together with the root element.
        fileWriter.WriteLine("</Honbun></Jou></Joubun>")
        fileWriter.Close()            'こまめに閉じましょう。
        fileReader.Close()            'こまめに閉じましょう。

        ' The two intermediate files are removed; the XML stays in the houritsu folder next to the
        ' HTML page.
        System.IO.File.Delete(BasePath & "\temp.xml")
        System.IO.File.Delete(BasePath & "\temp2.xml")

    End Sub
End Module
