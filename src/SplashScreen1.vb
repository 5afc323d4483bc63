' Fills the splash labels from assembly info, using the file-name part of the assembly name when
' the title is empty.
Partial Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' System でバージョン情報を自動書式設定の文字列を組み立てます。
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        ' 著作権情報をアセンブリ対応情報から取得します。
        Copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
