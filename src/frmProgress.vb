''' <summary>
''' データベースエンジンのインストール中に表示する進捗ダイアログ
''' </summary>
Public Class frmProgress

    ''' <summary>
    ''' 進捗を表示する
    ''' </summary>
    ''' <param name="value">現在値</param>
    ''' <param name="max">最大値</param>
    Public Sub Progress(value As Integer, max As Integer)
        ProgressBar1.Maximum = max
        ProgressBar1.Value = Math.Min(value, max)
    End Sub

End Class
