''' <summary>
''' Settings for the mobile conversion. frmconv2 reads them from frmconvm1, Module1 and CheckBox2,
''' so this form stays open while frmconv2 runs.
''' </summary>
Public Class frmconv1

    Private Sub frmconv1_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        TextBox1.Text = ToConvertPath
        If SaveFormat <> "" Then ComboBox1.Text = SaveFormat
        If CutSize > 0 Then NumericUpDown1.Value = CutSize
        RadioButton1.Checked = JWMFolderType = 0
        RadioButton2.Checked = JWMFolderType <> 0
        CheckBox1.Checked = Fusoku = 1
        If Not Color1.IsEmpty Then Button4.BackColor = Color1
        If Not Color2.IsEmpty Then Button5.BackColor = Color2
        If Not Color3.IsEmpty Then Button6.BackColor = Color3
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TextBox1.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub ColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click, Button5.Click, Button6.Click
        ColorDialog1.Color = sender.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then sender.BackColor = ColorDialog1.Color
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("出力先のフォルダを指定してください。", MsgBoxStyle.Exclamation, "条文調理師")
            Exit Sub
        End If
        ToConvertPath = TextBox1.Text
        SaveFormat = ComboBox1.Text
        CutSize = NumericUpDown1.Value
        JWMFolderType = If(RadioButton2.Checked, 1, 0)
        Fusoku = If(CheckBox1.Checked, 1, 0)
        Color1 = Button4.BackColor
        Color2 = Button5.BackColor
        Color3 = Button6.BackColor
        DataFPath = DataFolderPath.TrimEnd("\"c)
        ConvertType = 1
        frmconv2.ShowDialog()
        Me.Close()
    End Sub
End Class
