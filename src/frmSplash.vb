''' <summary>
''' 起動時に表示するスプラッシュ画面（アプリケーション名とバージョン）
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The name shown is the appName setting, not the assembly's product name.
        lblAppName.Text = My.Settings.appName
        lblVersion.Text = "Ver." & My.Application.Info.Version.ToString
    End Sub

End Class
