''' <summary>
''' 設定タブ（ライセンスとデータベースのバックアップ・復元）
''' </summary>
Public Class frmLicense
    Inherits frmChild

End Class
