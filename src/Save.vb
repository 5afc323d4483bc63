''' <summary>
''' A closing dialog that shows HoureiName and offers three exits: Button1 passes the browser page's
''' body HTML and title to OverWrite, Button3 passes them to NewWrite, and Button2 writes nothing.
''' Each exit first switches off in-page editing when EditEnable is 1. It then resets EditEnable and
''' Form1's edit-mode labels together and closes. All of this works through the shared EditFile,
''' EditEnable, HoureiName and TWebBrowser.
''' </summary>
Public Class Save

    Private Sub Save_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '法令を開いていたタブが既存の法令の場合は、別名保存ボタンの効能を無効にする。
        If EditFile = 1 Then Button3.Enabled = False

        TextBox1.Text = HoureiName

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Navigating to a javascript: URL runs the script in the loaded page, and the trailing
        ' void 0 keeps that page from being replaced by the script's result.
        If EditEnable = 1 Then TWebBrowser.Navigate("javascript:document.body.contentEditable='false'; document.designMode='off'; void 0")
        OverWrite(TWebBrowser.Document.Body.InnerHtml, TWebBrowser.DocumentTitle)
        EditEnable = 0
        Form1.ToolStripButton31.Text = "編集モード"
        Form1.編集モードにするToolStripMenuItem.Text = "編集モード"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes nothing; edit mode is left as on saving before closing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If EditEnable = 1 Then TWebBrowser.Navigate("javascript:document.body.contentEditable='false'; document.designMode='off'; void 0")
        EditEnable = 0
        Form1.ToolStripButton31.Text = "編集モード"
        Form1.編集モードにするToolStripMenuItem.Text = "編集モード"
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If EditEnable = 1 Then TWebBrowser.Navigate("javascript:document.body.contentEditable='false'; document.designMode='off'; void 0")
        ' This button is disabled on load when EditFile is 1, so NewWrite is only reached for
        ' other EditFile values.
        NewWrite(TWebBrowser.Document.Body.InnerHtml, TWebBrowser.DocumentTitle)
        EditEnable = 0
        Form1.ToolStripButton31.Text = "編集モード"
        Form1.編集モードにするToolStripMenuItem.Text = "編集モード"
        Me.Close()
    End Sub
End Class
