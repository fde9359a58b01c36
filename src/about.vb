''' <summary>
''' バージョン情報ダイアログ。プログラム名とアセンブリのバージョンを表示する。
''' </summary>
Public Class about

    Private Sub about_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The version comes from the running assembly's metadata, so it follows the build
        ' settings.
        lblVersion.Text = "バージョン " + GetType(about).Assembly.GetName().Version.ToString()
    End Sub

End Class
