''' <summary>
''' The notice chooser: lists the folders tsutatsu\name\ that hold name.xml, the shape that
''' TXMLShow reads and 一括登録 / 個別登録 import. OK puts the name into Form1.TextBox6.
''' </summary>
Public Class Form5

    Private Sub Form5_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        ListBox1.Items.Clear()
        For Each D As String In IO.Directory.GetDirectories(DataFolderPath & "tsutatsu")
            Dim N As String = IO.Path.GetFileName(D)
            If IO.File.Exists(D & "\" & N & ".xml") Then ListBox1.Items.Add(N)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Form1.TextBox6.Text = ListBox1.SelectedItem
    End Sub
End Class
