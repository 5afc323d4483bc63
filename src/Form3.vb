''' <summary>
''' Toolbar handlers that drive Form1 and edit RichTextBox1. The first three buttons each check
''' exactly one of Form1's three radio buttons, clear the other two, and only then call Form1.WOK,
''' so WOK always sees the new selection. The remaining buttons paste clipboard text, shrink or grow
''' the whole text's font by one point, and pass the text through KanSanOut, KSChange and KanSanIn.
''' </summary>
Public Class Form3

Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Form1.RadioButton1.Checked = True
        Form1.RadioButton2.Checked = False
        Form1.RadioButton3.Checked = False
        Form1.WOK()

End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Form1.RadioButton1.Checked = False
        Form1.RadioButton2.Checked = True
        Form1.RadioButton3.Checked = False
        Form1.WOK()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        Form1.RadioButton1.Checked = False
        Form1.RadioButton2.Checked = False
        Form1.RadioButton3.Checked = True
        Form1.WOK()

    End Sub

 

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' Replaces all existing text with a carriage return followed by the clipboard text.
        RichTextBox1.Text = Chr(13) + Clipboard.GetText()

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        RichTextBox1.SelectAll()
        Dim Fonto As Font
        Fonto = RichTextBox1.SelectionFont


            ' Floors at 5 points: a 6-point font becomes 5, and further clicks then do nothing.
            If RichTextBox1.SelectionFont.Size > 5 Then
                RichTextBox1.SelectionFont = New Font(Fonto.FontFamily, Fonto.Size - 1, FontStyle.Regular)
            End If


    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        RichTextBox1.SelectAll()
        Dim Fonto As Font
        Fonto = RichTextBox1.SelectionFont
        ' No upper limit: each click adds one point, so 12 becomes 13, and any bold or italic is
        ' reset to regular.
        RichTextBox1.SelectionFont = New Font(Fonto.FontFamily, Fonto.Size + 1, FontStyle.Regular)

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ' KanSanOut must be set before KSChange runs; the box then shows whatever KanSanIn holds
        ' afterwards.
        KanSanOut = RichTextBox1.Text
        KSChange()
        RichTextBox1.Text = KanSanIn

    End Sub
End Class
