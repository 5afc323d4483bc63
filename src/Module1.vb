''' <summary>
''' Holds the program's shared state as public module fields, and provides helpers that turn kanji
''' numerals into Arabic digits, write law text as Shift-JIS HTML pages, and prompt to save pending
''' edits. KSChange reads KanSanOut, rewrites numerals in four regex passes that each hand one match
''' at a time to conv2num, and leaves the result in KanSanIn. OverWrite replaces the page at
''' HoureiPath, while NewWrite builds a φ-prefixed copy from DataFolderPath and HoureiName.
''' DataInitialize depends on EditDone and HoureiName being set by callers before it shows the Save
''' dialog.
''' </summary>
Module Module1

    Public SelHtmName As String = ""
    Public SelXmlName As String = ""
    Public DataType As Byte = 0
    Public RegRec As Byte = 0
    Public EditOK As Byte = 0
    Public EditOR As Byte = 0
    Public CancelCode As Byte = 0
    Public HTMNewWindow As Byte = 0

    Public CDirectory, DataFolderPath As String
    Public HoureiPath, HoureiName, ExePath, TXMLPath As String
    Public HorX As Boolean
    Public CBAD, CHouName, CBDataF, LocalAdd, Submit As String
    Public CName As String
    Public CNameLen As Byte
    Public CName1L As String
    Public Pass As String
    Public Pass4L As Integer
    Public Pass6R As String
    Public RegData, FTitle As String
    Public Koumoku As String()
    Public SelLaw As String
    Public SelLawX As String
    ''' <summary>
    ''' KSChange reads KanSanOut and writes its converted text to KanSanIn, so callers set the first
    ''' and read the second.
    ''' </summary>
    Public KanSanOut As String
    Public KanSanIn As String

    ''' <summary>
    ''' DataInitialize reads and clears EditDone and EditFile; a nonzero EditDone is what triggers
    ''' its save prompt.
    ''' </summary>
    Public EditDone As Byte
    Public EditFile As Byte
    Public EditEnable As Byte
    Public EditMode As Byte
    Public ConvertType As Byte
    Public SaveFormat As String
    Public FileManagerType As Byte

    Public BMID As Integer
    Public BMCounter As Integer
    Public BM1(), BM2(), BM3() As String
    Public SpanT1 As String
    Public SpanT2 As String
    Public SpanT3 As String
    Public SpanU As String

    ''' <summary>
    ''' Declared with upper bound 4, so each array holds five entries, indices 0 through 4.
    ''' </summary>
    Public TabHouName(4) As String
    Public TabHouPath(4) As String
    Public TWebBrowser As System.Windows.Forms.WebBrowser
    Public TTabPage As System.Windows.Forms.TabPage
    Public TTreeView As System.Windows.Forms.TreeView
    Public TabNo As Byte

    Sub KSChange()
        Dim KanSan As String = KanSanOut
        Dim M, Kan, Left2 As Object
        Dim Name As String
        M = CreateObject("VBScript.RegExp")
        ' With Global False, Execute yields at most the first match and Replace rewrites only that
        ' one, so each loop converts one match per iteration until none is found.
        M.Global = False
        M.Pattern = "(条|分|号|款|編|章|節|目)の[〇○一二三四五六七八九十百千、・]+"
        Do
            Kan = M.Execute(KanSan)
            If Kan.Count = 0 Then Exit Do
            ' Skips the unit and の: 条の二 has length 3, so Left2 = 1, Mid from position 3 gives 二,
            ' and Name becomes 条の2.
            Left2 = Kan(0).Length - 2
            Name = conv2num(Mid(Kan(0).Value, 3, Left2), Left2, 0)
            Name = Mid(Kan(0).Value, 1, 2) & Name
            KanSan = M.Replace(KanSan, Name)
        Loop

        M.Pattern = "第[一二三四五六七八九十百千]+(条|項|号|款|編|章|節|目)"
        Do
            Kan = M.Execute(KanSan)
            If Kan.Count = 0 Then Exit Do
            ' 第十二条 gives Left2 = 2, conv2num(十二) returns 12, and position Left2 + 2 = 4 picks 条,
            ' producing 第12条.
            Left2 = Kan(0).Length - 2
            Name = conv2num(Mid(Kan(0).Value, 2, Left2), Left2, 0)
            Name = "第" & Name & Mid(Kan(0).Value, Left2 + 2, 1)
            KanSan = M.Replace(KanSan, Name)
        Loop

        M.Pattern = "[〇○一二三四五六七八九十百千]([〇○一二三四五六七八九十百千、・]*)(人|円|年|月|日|時|分|歳|番|番地|号|ー|回|第)"
        Do
            Kan = M.Execute(KanSan)
            If Kan.Count = 0 Then Exit Do
            Left2 = Kan(0).Length - 1
            ' op = 1 adds a thousands comma, so 千二百円 becomes 1,200円, with the last unit character
            ' re-appended.
            Name = conv2num(Left(Kan(0).Value, Left2), Left2, 1)
            Name = Name & Mid(Kan(0).Value, Left2 + 1, 1)
            KanSan = M.Replace(KanSan, Name)
        Loop

        ' Only the part before 兆, 億 or 万 is converted, since conv2num builds at most four places;
        ' 五万 becomes 5万.
        M.Pattern = "[一二三四五六七八九十百千]+(兆|億|万)"
        Do
            Kan = M.Execute(KanSan)
            If Kan.Count = 0 Then Exit Do
            Left2 = Kan(0).Length - 1
            Name = conv2num(Left(Kan(0).Value, Left2), Left2, 1)
            Name = Name & Mid(Kan(0).Value, Left2 + 1, 1)
            KanSan = M.Replace(KanSan, Name)
        Loop
        M = Nothing
        Kan = Nothing

        KanSanIn = KanSan
        ' The third pass also turns the 一 of 一時所得 into 1, so the term is restored here.
        KanSanIn = Replace(KanSanIn, "1時所得", "一時所得")
    End Sub

    Function conv2num(ByVal skan As String, ByVal ileng As Integer, ByVal op As Integer) As String
        Dim i As Object
        Dim KanKazu As String
        Dim Arabic As Integer
        Dim Kan As String
        Dim keta As Integer

        KanKazu = ""
        ' keta is only tested against zero; it stays 0 when no 十, 百 or 千 appears, so the numeral
        ' is read digit by digit.
        For i = 1 To ileng
            keta += InStr("十百千", Mid(skan, i, 1))
        Next
        If keta = 0 Then
            For i = 1 To ileng
                Kan = Mid(skan, i, 1)
                ' Each character maps by position into the digit string, so 〇 and ○ both give 0, 、
                ' a comma and ・ a period; 二〇二 becomes 202.
                KanKazu = KanKazu & Mid("00123456789,.", InStr("〇○一二三四五六七八九、・", Kan), 1)
            Next
            Return KanKazu
        End If
        ' A list such as 十、十一 is converted number by number, the separator as above.
        For i = ileng To 1 Step -1
            If InStr("、・", Mid(skan, i, 1)) > 0 Then Return conv2num(Left(skan, i - 1), i - 1, op) & Mid(",.", InStr("、・", Mid(skan, i, 1)), 1) & conv2num(Mid(skan, i + 1, ileng - i), ileng - i, op)
        Next

        Dim keta2 As Integer
        Dim pos As Integer

        ' Positional pass from the right: pos is the place (1 ones to 4 thousands) and Keta2 the
        ' next character to read.
        Keta2 = ileng
        pos = 1
        Do
            Arabic = 0
            Kan = Mid(skan, Keta2, 1)
            i = InStr("一二三四五六七八九", Kan)
            ' Place 4 is the thousands digit; with op = 1 a comma is put before it, giving 1,200
            ' instead of 1200.
            If pos = 4 And op = 1 Then KanKazu = "," & KanKazu
            If pos > 1 Then
                ' A 十/百/千 marker for this place is consumed; if it was the first character, its
                ' implied multiplier is 1, so 十二 gives 12.
                If Kan = Mid("十百千", pos - 1, 1) Then
                    Keta2 = Keta2 - 1
                    If Keta2 < 1 Then
                        KanKazu = "1" & KanKazu
                        Exit Do
                    End If
                    Kan = Mid(skan, Keta2, 1)
                    i = InStr("一二三四五六七八九", Kan)
                Else
                    ' No marker for this place, so a 0 is filled in without consuming a character;
                    ' in 千二百 this gives the tens 0 of 1200.
                    KanKazu = "0" & KanKazu
                    pos = pos + 1
                    Arabic = 1
                End If
            End If
            If Arabic = 0 Then
                ' i = 0 means a marker with no digit: at the ones place it gives 0, higher up a
                ' bare marker means 1, and since Keta2 is not decreased the marker is read again
                ' for the next place, so 百十 yields 110.
                If i = 0 Then
                    If pos = 1 Then
                        KanKazu = "0"
                    Else
                        KanKazu = "1" & KanKazu
                    End If
                    pos = pos + 1
                Else
                    KanKazu = i & KanKazu
                    pos = pos + 1
                    Keta2 = Keta2 - 1
                End If
            End If
        Loop Until pos > 4 Or Keta2 <= 0
        Return KanKazu
    End Function

    Sub OverWrite(ByVal HtmlBody As String, ByVal Title As String)
        Dim header As String = "<html><head><LINK rel=""stylesheet"" href=""css/style1.css"" type=""text/css"" /><title>"
        Dim headerEnd As String = Title & "</title></head><body>"
        Dim writer As System.IO.StreamWriter
        ' False overwrites any existing file; the title is split between header and headerEnd.
        writer = New IO.StreamWriter(HoureiPath, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
        writer.Write(header)
        writer.WriteLine(headerEnd)
        writer.WriteLine(HtmlBody)
        writer.WriteLine("</body></html>")
        writer.Close()
    End Sub

    ''' <summary>
    ''' Writes to a separate φ-prefixed file in the houritsu folder, leaving the page at HoureiPath
    ''' untouched; the title gets the same prefix and the body opens with a notice that the law was
    ''' saved under another name.
    ''' </summary>
    Sub NewWrite(ByVal HtmlBody As String, ByVal Title As String)
        Dim header As String = "<html><head><LINK rel=""stylesheet"" href=""css/style1.css"" type=""text/css"" /><title>"
        Dim headerEnd As String = "φ" & Title & "</title></head><body>これは別名で保存された法令です。"
        Dim writer As System.IO.StreamWriter
        writer = New IO.StreamWriter(DataFolderPath & "\houritsu\φ" & HoureiName & ".htm", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
        writer.Write(header)
        writer.WriteLine(headerEnd)
        writer.WriteLine(HtmlBody)
        writer.WriteLine("</body></html>")
        writer.Close()
    End Sub

    Sub DataInitialize()
        If EditDone = 0 Then Exit Sub
        If HoureiName = "" Then Exit Sub
        ' ShowDialog blocks until the Save form closes, and both flags are cleared whatever it
        ' returns, so a second call does not prompt again.
        Save.ShowDialog()
        EditDone = 0
        EditFile = 0
    End Sub
End Module
