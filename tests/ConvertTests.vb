Imports System.IO
Imports System.Text
Imports meldarix

''' <summary>Mobile conversion: モバイル変換 → frmconv1 (settings) → frmconv2 (laws, converter).</summary>
Public Class ConvertTests

    ''' <summary>Two coloured laws ending, as HColor ends them, with the copy notice.</summary>
    Private Shared Function WithTwoLaws() As Form1
        ' Each law gets the copy notice before </body>, so the converter is tested on the ending
        ' it meets in real data.
        Dim main = StartMain()
        For Each name In {"甲法", "乙法"}
            WriteLaw(name)
            Dim file = Path.Combine(Data, "houritsu", name & ".htm")
            ' Read and written as Shift_JIS so the Japanese survives the replace.
            IO.File.WriteAllText(file, IO.File.ReadAllText(file, Encoding.GetEncoding("Shift_JIS")).Replace("</body>", "<br /><font color=""red"">カラー化したデータのコピーはできません。</font></body>"), Encoding.GetEncoding("Shift_JIS"))
        Next
        Return main
    End Function

    ''' <summary>Sets the output folder (and UTF-8 text) in frmconv1 and starts frmconv2.</summary>
    Private Shared Function Settings(output As String) As Action(Of Form)
        Return Sub(f)
                   Dim s = DirectCast(f, frmconv1)
                   s.TextBox1.Text = output
                   s.CheckBox2.Checked = True
                   ' The click is posted with BeginInvoke so it runs from the dialog's own message
                   ' loop rather than inside this handler.
                   s.BeginInvoke(Sub() s.Button1.PerformClick())
               End Sub
    End Function

    ''' <summary>Chooses laws in frmconv2 and presses 変換実行; it stays open when nothing converts.</summary>
    Private Shared Function Convert(ParamArray laws() As String) As Action(Of Form)
        Return Sub(f)
                   Dim c = DirectCast(f, frmconv2)
                   c.BeginInvoke(Sub()
                                     For Each law In laws
                                         c.ListBox1.SelectedItems.Add(law)
                                     Next
                                     c.Button1.PerformClick()
                                     ' When nothing converts, frmconv2 stays open, so it is closed
                                     ' here to let the menu click return.
                                     If c.Visible Then c.Close()
                                 End Sub)
               End Sub
    End Function

    <Fact>
    Public Sub ConvertingTwoLawsWritesTheirFoldersAndTheList()
        UI(Sub()
               Dim main = WithTwoLaws()
               Dim output = Path.Combine(Data, "mobile")
               Dim filtered As String() = Nothing, cleared As String() = Nothing
               Answer(Settings(output), Sub(f)
                                            Dim c = DirectCast(f, frmconv2)
                                            c.TextBox1.Text = "甲"
                                            filtered = ListItems(c)
                                            c.TextBox1.Text = ""
                                            cleared = ListItems(c)
                                            Convert("甲法", "乙法")(f)
                                        End Sub, Press(DialogResult.Yes), Press(DialogResult.OK))
               main.WindowsMobile変換ToolStripMenuItem.PerformClick()
               Assert.Equal({"甲法"}, filtered)
               ' Clearing the filter brings both laws back, sorted ordinally.
               Assert.Equal({"乙法", "甲法"}, cleared)
               Assert.Equal("変換終了", Messages.Last())
               For Each name In {"甲法", "乙法"}
                   Dim folder = Path.Combine(output, name)
                   Assert.Contains("書面", File.ReadAllText(Path.Combine(folder, "data1.html"), Encoding.GetEncoding("Shift_JIS")))
                   Assert.Contains("data1.html", File.ReadAllText(Path.Combine(folder, "mokuji.html"), Encoding.GetEncoding("Shift_JIS")))
                   Assert.True(File.Exists(Path.Combine(folder, "midashi.html")))
                   ' The text copy is read as UTF-8 because Settings checks the UTF-8 box.
                   Assert.Contains("届出について定める", File.ReadAllText(Path.Combine(folder, name & ".txt"), Encoding.UTF8))
               Next
               ' The list page links to each law's midashi page through a relative folder path.
               Assert.Contains("./乙法/midashi.html", File.ReadAllText(Path.Combine(output, "list.html"), Encoding.GetEncoding("Shift_JIS")))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    ''' <summary>A line without an anchor holding digits where a sub-branch number would stand, and text
    ''' in front of a div.</summary>
    <Fact>
    Public Sub OrdinaryLinesAndTextBeforeADivAreConverted()
        UI(Sub()
               Dim main = WithTwoLaws()
               Dim sjis = Encoding.GetEncoding("Shift_JIS")
               Dim law = Path.Combine(Data, "houritsu", "甲法.htm")
               ' A paragraph of 50 dashes then 999 puts digits where a sub-branch number would
               ' stand in an anchor line, and 前文 stands in front of a div.
               File.WriteAllText(law, File.ReadAllText(law, sjis).Replace("<br /><font", "<p>" & New String("-"c, 50) & "999</p>" & vbCrLf & "前文<DIV class=para1>本文</DIV>" & vbCrLf & "<br /><font"), sjis)
               Dim output = Path.Combine(Data, "mobile")
               Answer(Settings(output), Convert("甲法"), Press(DialogResult.Yes), Press(DialogResult.OK))
               main.WindowsMobile変換ToolStripMenuItem.PerformClick()
               Assert.Equal("変換終了", Messages.Last())
               Dim folder = Path.Combine(output, "甲法")
               Assert.Contains("書面", File.ReadAllText(Path.Combine(folder, "data1.html"), sjis))
               ' The div's text follows the text before it on a new line, indented by two spaces.
               Assert.Contains("前文" & vbCrLf & "  本文", File.ReadAllText(Path.Combine(folder, "甲法.txt"), Encoding.UTF8))
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    <Fact>
    Public Sub NothingIsConvertedWithNoLawChosenOrOnCancel()
        UI(Sub()
               Dim main = WithTwoLaws()
               Dim output = Path.Combine(Data, "mobile")
               ' With no law chosen nothing converts, and Convert closes the window.
               Answer(Settings(output), Convert())
               main.WindowsMobile変換ToolStripMenuItem.PerformClick()
               ' Mono's Yes/No/Cancel box gives its No button DialogResult Cancel, so it is closed with Cancel (Esc).
               Answer(Settings(output), Convert("甲法"), Sub(f) f.DialogResult = DialogResult.Cancel, Press(DialogResult.OK))
               main.WindowsMobile変換ToolStripMenuItem.PerformClick()
               Assert.Equal("変換はキャンセルされました。", Messages.Last())
               ' Neither the empty choice nor the cancel creates the output folder.
               Assert.False(Directory.Exists(output))
               ' Without the houritsu folder the list stays empty, also when a filter is typed.
               Directory.Delete(Path.Combine(Data, "houritsu"), True)
               Answer(Settings(output), Sub(f)
                                            DirectCast(f, frmconv2).TextBox1.Text = "甲"
                                            ' The filter is typed while the list is empty; the
                                            ' list must stay empty.
                                            Assert.Empty(ListItems(f))
                                            f.Close()
                                        End Sub)
               main.WindowsMobile変換ToolStripMenuItem.PerformClick()
               Assert.Empty(Unexpected)
           End Sub)
    End Sub
End Class
