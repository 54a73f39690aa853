Partial Public Class frmSearch
    Inherits Form

#Region "検索の設定"

    ''' <summary>
    ''' この検索ダイアログの設定（ダイアログごとに一つ）。gSQL などは Settings の値をそのまま読み書きする
    ''' </summary>
    Private ReadOnly Property Settings As New SearchSettings

    ''' <summary>
    ''' Every setting property reads and writes the one Settings object, so a SetFor method and the
    ''' query code see the same values.
    ''' </summary>
    Private Property gSQL As String
        Get
            Return Settings.gSQL
        End Get
        Set(ByVal value As String)
            Settings.gSQL = value
        End Set
    End Property
    Private Property gDisplayResult As Boolean
        Get
            Return Settings.gDisplayResult
        End Get
        Set(ByVal value As Boolean)
            Settings.gDisplayResult = value
        End Set
    End Property
    Private Property gMultiRowSelect As Boolean
        Get
            Return Settings.gMultiRowSelect
        End Get
        Set(ByVal value As Boolean)
            Settings.gMultiRowSelect = value
        End Set
    End Property
    ''' <summary>
    ''' Only the reference is read-only. Callers change the list in place, for example Clear before
    ''' adding conditions, and createSQLwithCondition walks it in order.
    ''' </summary>
    Private ReadOnly Property gConditions As List(Of ConditionItem)
        Get
            Return Settings.gConditions
        End Get
    End Property
    Private ReadOnly Property gDisplayRowNames As List(Of String)
        Get
            Return Settings.gDisplayRowNames
        End Get
    End Property
    Private ReadOnly Property gDisplayRowWidths As List(Of Integer)
        Get
            Return Settings.gDisplayRowWidths
        End Get
    End Property
    Private ReadOnly Property gDisplayRowIndices As List(Of Integer)
        Get
            Return Settings.gDisplayRowIndices
        End Get
    End Property
    Private ReadOnly Property gDisplayListHeight As Integer
        Get
            Return Settings.gDisplayListHeight
        End Get
    End Property

    ''' <summary>
    ''' 表示位置の基準とするコントロール（この右横に開く）
    ''' </summary>
    Public Property gButtonControl As Control = Nothing

    ''' <summary>
    ''' 基本条件（検索条件に常に加える「キー名 in (値...)」）
    ''' </summary>
    Private gBaseCondition_KeyName As String
    ''' <summary>
    ''' createSQLwithCondition adds the "key in (...)" clause only when the key name is non-empty
    ''' and this list holds at least one value, so Nothing or an empty list adds no filter.
    ''' </summary>
    Private gBaseCondition_Values As List(Of Object)

    ''' <summary>
    ''' gSQL の %%__CONDITIONS__%% を "AND " + 検索条件、%%__WHERE_AND_CONDITIONS__%% を "WHERE " + 検索条件に置き換えたSQL
    ''' </summary>
    Private ReadOnly Property gSQL_WithCondition As String
        Get
            ' The conditions are rebuilt from the current control values on each read, and the
            ' text starts with "true". For example, "true AND cash_dt between ... " becomes "AND
            ' true AND cash_dt between ... ".
            Dim conditions As String = createSQLwithCondition()
            ' Both markers are replaced, so a query may use either one. A query with neither
            ' marker comes back unchanged.
            Return gSQL.Replace("%%__CONDITIONS__%%", "AND " & conditions).Replace("%%__WHERE_AND_CONDITIONS__%%", "WHERE " & conditions)
        End Get
    End Property

    ''' <summary>
    ''' 検索・選択の結果（リセットで閉じたときは Nothing）
    ''' </summary>
    Public ReadOnly Property ResultDataTable As DataTable
        Get
            Return dtResult
        End Get
    End Property

    ''' <summary>
    ''' setupControls を済ませたか？
    ''' </summary>
    Private controlsReady As Boolean

#End Region

#Region "イベント関数"
    ''' <summary>
    ''' 表示のたびに呼ばれる。検索条件のコントロールは最初の表示で一度だけ作る
    ''' </summary>
    Private Sub frmSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A connection is opened on every Load and closed again in FormClosed, so each showing of
        ' the dialog has its own open and close.
        objDBManager.DBConnect(DBManager.ConType.Last, Nothing, False)
        ' The flag is set only after setupControls returns. Later loads reuse the built controls
        ' and only reset them through initSearch.
        If Not controlsReady Then
            setupControls()
            controlsReady = True
        End If
        initSearch()
    End Sub
    Private Sub frmSearch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        objDBManager.DBClose()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        searchData()
    End Sub
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        resetConditions()
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        selectData()
    End Sub

    Private Sub chkBoxAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' TryCast gives Nothing when sender is not a CheckBox, and that Nothing is passed on
        ' unchanged.
        checkBox_AllChecked(TryCast(sender, CheckBox))
    End Sub
    Private Sub chkBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        checkBox_OthersChecked(TryCast(sender, CheckBox))
    End Sub
    Private Sub EditControl_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender is passed on untyped, so one handler can serve every kind of edit control.
        setEditControl(sender)
    End Sub
#End Region

End Class
