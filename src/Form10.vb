''' <summary>
''' Shows a citation (ChotoMi). With a law named (DataType 2) it lists the coloured laws whose
''' names contain CHouName, as Form16 lists related laws, and opens the chosen one at LocalAdd.
''' For DataType 1 the caller navigates and hides the combo box itself.
''' </summary>
Public Class Form10

    ''' <summary>
    ''' The text the listed law names must contain; Form19 overrides it to list every law.
    ''' </summary>
    Protected Overridable Function NamePart() As String
        Return CHouName
    End Function

    ''' <summary>
    ''' The list is refilled and shown each time the window is shown, also when it is already open.
    ''' </summary>
    Public Shadows Sub Show()
        ToolStripComboBox1.Items.Clear()
        ToolStripComboBox1.Items.AddRange(Form4.Laws(NamePart(), False))
        ToolStripComboBox1.Visible = True
        ToolStripComboBox1.Enabled = True
        MyBase.Show()
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        WebBrowser1.Navigate(DataFolderPath & "houritsu\" & ToolStripComboBox1.SelectedItem & ".htm#" & LocalAdd)
    End Sub
End Class
