''' <summary>
''' Lists files that failed processing in a grid and lets the user open one in MicroStation.
''' SetErrorFile appends one row per file, holding its name, layer, full path and the shared error
''' message. Clicking the open-button column starts a new visible MicroStation instance and opens
''' the full path stored in that row.
''' </summary>
Public Class ErrorResult

    ''' <summary>フォーム「閉じる」ボタン押下時処理</summary>
    ''' <param name="sender">イベント引数</param>
    ''' <param name="e">イベント情報</param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>エラーが発生したファイルの設定</summary>
    ''' <param name="fileName">エラーファイル名</param>
    ''' <param name="errLy">エラーレイヤ名</param>
    ''' <param name="errDescription">エラーメッセージ</param>
    ''' <remarks></remarks>
    Public Sub SetErrorFile(ByVal fileName As ArrayList, ByVal errLy As ArrayList, ByVal errDescription As String)
        Dim inc As Integer
        Dim ind As Integer
        Dim tmpFileName As String

        ind = 0
        inc = Me.dgError.RowCount
        tmpFileName = String.Empty

        ' RowCount is raised first so the new rows exist before they are written, and inc starts
        ' at the old count: with 3 existing rows and 2 files, rows 3 and 4 are filled. errLy must
        ' have at least as many entries as fileName, because it is read at the same index.
        Me.dgError.RowCount += fileName.Count
        For Each tmpFileName In fileName
            Me.dgError.Item("dgiFileName", inc).Value = System.IO.Path.GetFileName(tmpFileName)
            Me.dgError.Item("dgiLayer", inc).Value = errLy(ind)
            Me.dgError.Item("dgiFilePath", inc).Value = tmpFileName
            Me.dgError.Item("dgiCause", inc).Value = errDescription
            inc += 1
            ind += 1
        Next
    End Sub

    ''' <summary>データグリッド内ボタン押下時処理</summary>
    ''' <param name="sender">イベント元</param>
    ''' <param name="e">イベント情報</param>
    ''' <remarks></remarks>
    Private Sub dgError_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgError.CellContentClick
        'MicroStation関係の定義
        Dim MSApp As MicroStationDGN.Application

        If e.ColumnIndex = Me.dgiOpenDgn.Index Then
            'MicroStationインスタンス生成
            MSApp = New MicroStationDGN.Application
            MSApp.Visible = True
            ' This reads the full path that SetErrorFile stored in the same row, not the short
            ' file name that the grid displays.
            MSApp.OpenDesignFile(dgError.Item("dgiFilePath", e.RowIndex).Value.ToString)
        End If

    End Sub

    ''' <summary>フォームの読み込み</summary>
    ''' <param name="sender">イベント元</param>
    ''' <param name="e">イベント情報</param>
    ''' <remarks></remarks>
    Private Sub ErrorResult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
