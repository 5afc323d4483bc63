Imports System.Text.RegularExpressions

''' <summary>
''' The law chooser. HorX True picks a coloured law for ComboBox1 (法令の表示), False one with its
''' search .xml for ComboBox2 (キーワード検索).
''' </summary>
Public Class Form4

    ''' <summary>
    ''' Coloured laws by frmconv2.ListHtm's rules (.htm in houritsu, none of the letters t e m p o,
    ''' not hidden) whose names contain Part; an empty Part keeps all. WithXml keeps only those with
    ''' their .xml.
    ''' </summary>
    Public Shared Function Laws(ByVal Part As String, ByVal WithXml As Boolean) As String()
        Return (From F In IO.Directory.GetFiles(DataFolderPath & "houritsu")
                Let N = IO.Path.GetFileNameWithoutExtension(F)
                Where IO.Path.GetExtension(F) = ".htm" AndAlso InStr(N, Part) > 0 AndAlso
                    Not Regex.IsMatch(N, "[t|e|m|p|o]", RegexOptions.IgnoreCase) AndAlso
                    (IO.File.GetAttributes(F) And IO.FileAttributes.Hidden) = 0 AndAlso
                    (Not WithXml OrElse IO.File.Exists(DataFolderPath & "houritsu\" & N & ".xml"))
                Select N).ToArray()
    End Function

    ''' <summary>
    ''' A dialog's default instance is only hidden between calls, so the list is rebuilt each time
    ''' it is shown, with an empty filter.
    ''' </summary>
    Private Sub Form4_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Text = If(HorX, "カラー法令の選択", "キーワード検索する法令の選択")
        TextBox1.Text = ""
        TextBox1_TextChanged(sender, e)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(Laws(TextBox1.Text, Not HorX))
    End Sub

    ''' <summary>
    ''' Adds the chosen law to Form1's combo box once and selects it, which sets SelLaw or SelLawX.
    ''' Items are appended, not inserted at the top: Mono keeps the selected index on Insert(0), so
    ''' selecting the new top item would raise no SelectedIndexChanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Law As String = ListBox1.SelectedItem
        If Law = "" Then Exit Sub
        Dim Combo As ComboBox = If(HorX, Form1.ComboBox1, Form1.ComboBox2)
        If HorX Then SelHtmName = Law Else SelXmlName = Law
        If Not Combo.Items.Contains(Law) Then Combo.Items.Add(Law)
        Combo.SelectedItem = Law
    End Sub
End Class
