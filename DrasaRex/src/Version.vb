''' <summary>
''' Fills its two labels from the assembly information when the form loads, and closes itself from
''' its close button. The version is the assembly version as Version.ToString gives it, after the
''' word バージョン.
''' </summary>
Public Class Version

    ''' <summary>フォームの読み込み</summary>
    ''' <param name="sender">イベント元</param>
    ''' <param name="e">イベント情報</param>
    ''' <remarks>プログラムの名前とバージョンを表示する</remarks>
    Private Sub Version_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString
    End Sub

    ''' <summary>フォーム「閉じる」ボタン押下時処理</summary>
    ''' <param name="sender">イベント元</param>
    ''' <param name="e">イベント情報</param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
