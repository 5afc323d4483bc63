Imports meldarix

''' <summary>Bracket-stripped display of clipboard text (WOK, Form3) and the kanji numeral conversion.</summary>
Public Class TextToolTests
    ''' <summary>
    ''' Nested full-width brackets, a half-width pair and a 。 before 次 test the modes: each
    ''' bracketed character becomes ＿, half-width brackets come out full-width, and a line break
    ''' follows that 。.
    ''' </summary>
    Private Const Sample As String = "本文（注。（内）あ）と(半)です。次"

    Private Shared Function Shown() As String
        ' CR is dropped and LF becomes "|", so the line breaks can be checked within one expected
        ' string.
        Return Forms().Form3.RichTextBox1.Text.Replace(vbCr, "").Replace(vbLf, "|")
    End Function

    <Fact>
    Public Sub ThreeBracketModesAndPlainDisplay()
        UI(Sub()
               Dim main = StartMain()
               Clipboard.SetText(Sample)
               main.括弧位置を表示しないToolStripMenuItem.PerformClick()
               Assert.Equal("本文とです。|次", Shown())
               main.括弧内の文字をで示すToolStripMenuItem.PerformClick()
               Assert.Equal("本文（＿＿（＿）＿）と（＿）です。|次", Shown())
               main.括弧の位置表示だけするToolStripMenuItem.PerformClick()
               Assert.Equal("本文（（））と（）です。|次", Shown())
               main.そのまま表示ToolStripMenuItem.PerformClick()
               ' The plain mode shows the clipboard text unchanged.
               Assert.Equal(Sample, Shown())
           End Sub)
    End Sub

    <Fact>
    Public Sub EmptyOrLongClipboardIsRefused()
        UI(Sub()
               Dim main = StartMain()
               Clipboard.Clear()
               ' One OK is queued for each refusal message.
               Answer(Press(DialogResult.OK), Press(DialogResult.OK))
               main.Button3.PerformClick()
               ' 2001 characters is one more than the 2,000 limit, and the message states the
               ' actual count.
               Clipboard.SetText(New String("あ"c, 2001))
               main.Button3.PerformClick()
               Assert.Equal({"クリップボードにテキストデータがありません。", "クリップボードの文字数を2,000以下にしてください。" & vbCrLf & "現在の文字数は、2001です。"}, Messages)
               ' Neither refusal may show Form3.
               Assert.False(Forms().Form3.Visible)
           End Sub)
    End Sub

    <Fact>
    Public Sub Form3ReloadsTheClipboardAndConvertsKanjiNumerals()
        UI(Sub()
               StartMain()
               Dim f = Forms().Form3
               f.Show()
               Clipboard.SetText("第十二条 千二百円 一万二千円 一時所得 第三条の十、十一")
               f.ToolStripButton4.PerformClick()
               f.ToolStripButton7.PerformClick()
               ' 千二百 becomes 1,200 and 一万二千 becomes 1万2,000, 一時所得 is left alone, and in 十、十一 the 、
               ' becomes a comma.
               Assert.Equal("第12条 1,200円 1万2,000円 一時所得 第3条の10,11", Shown())
           End Sub)
    End Sub
End Class
