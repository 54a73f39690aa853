' Configures the search dialog for several report and label screens and looks up rows of the data
' the form already holds. Each SetFor method writes the form's shared settings in the same order:
' the title, multi-row selection on, gDisplayResult off, gButtonControl from the caller, then the
' query, then the conditions and the three display lists. Those lists are cleared and refilled, so
' a second call replaces the earlier setup instead of adding to it. Every query carries the
' literal token %%__CONDITIONS__%% at a point where further and-terms are still valid SQL.
' SearchSettings, CONDITION_TYPE and ConditionItem describe these settings and condition entries
' as data, and GetDataByKey filters dtDefault by one column.
Partial Public Class frmSearch
    Inherits Form


#Region "検索の設定"

    ''' <summary>
    ''' Holds the same kinds of setting that the SetFor methods write straight onto the form, plus
    ''' gDisplayListHeight; a new instance starts with an empty query, empty lists, results shown
    ''' and single selection.
    ''' </summary>
    Public Class SearchSettings
        Public Property gSQL As String = ""   'SQL
        Public Property gConditions As New List(Of ConditionItem)   '検索項目
        Public Property gDisplayResult As Boolean = True     '表示結果かどうか
        ''' <summary>
        ''' gDisplayRowIndices, gDisplayRowNames and gDisplayRowWidths are parallel: entry n of each
        ''' gives the select-list position, heading and width of one displayed column, so all three
        ''' must keep the same length and order.
        ''' </summary>
        Public Property gDisplayRowIndices As New List(Of Integer)   '表示項目の項目番号
        Public Property gDisplayRowNames As New List(Of String)    '表示項目の名前
        Public Property gDisplayRowWidths As New List(Of Integer)    '表示項目の幅
        Public Property gDisplayListHeight As Integer = 450   '検索候補の表示リストの高さ
        Public Property gMultiRowSelect As Boolean = False    '複数選択可能かどうか

    End Class

#End Region


#Region "列挙体"
    ''' <summary>
    ''' Unknown is 0 and the other members take 1 to 10 in declared order, so inserting a member
    ''' renumbers every member after it.
    ''' </summary>
    Public Enum CONDITION_TYPE
        Unknown = 0
        Number_Single
        Number_Interval
        Date_Single
        Date_Interval
        RadioButton                     'ラジオボタン
        CheckBox                        'チェックボタン
        ComboBox_Single
        ComboBox_Multi
        Kana_First
        FreeWords
    End Enum
#End Region


#Region "検索条件項目の設定"

    ''' <summary>
    ''' Describes one search condition; gRowNames can hold several SQL columns for one input, and
    ''' gListNames and gListValues are parallel lists of shown text and stored value for the
    ''' list-style types.
    ''' </summary>
    Public Class ConditionItem
        Public Property gType As CONDITION_TYPE = CONDITION_TYPE.Unknown       'タイプ
        Public Property gName As String = "(Unknown)"                          '項目名

        Public Property gRowNames As New List(Of String)                       'SQL項目
        Public Property gDefaultValues As New List(Of Object)                  'デフォルトの値

        Public Property gListNames As New List(Of Object)                      '表示リスト内の要素
        Public Property gListValues As New List(Of Object)                     '表示リスト内の要素の値
        Public Property gListSQL As String = ""                                '表示リスト生成SQL

        ''' <summary>
        ''' Controls and Defaults are Protected Friend, so code in this assembly and derived types
        ''' can reach them while they stay hidden from other assemblies.
        ''' </summary>
        Protected Friend Property Controls As New List(Of Control)             'コントロール
        Protected Friend Property Defaults As New List(Of Object)              '現在設定されているデフォルトの値
    End Class

#End Region

#Region "検索項目の設定"

    ''' <summary>
    ''' Sets up a search over cash-report entries from two sources merged by union: in-house
    ''' entries, where the io_ and tm_ name columns both come from the order's own member, and
    ''' outside-order entries, whose tm_ names come from the outside order's member. Wrapping the
    ''' union in derived table t lets the condition and the ordering use shared aliases such as
    ''' cash_dt whichever branch a row came from. Rows sort newest cash date first, then by update
    ''' time and id, and union drops rows identical in every column.
    ''' </summary>
    Public Sub SetForCashReportEx(ByVal positionBaseControl As Control)
        Me.Text = "工事出納帳検索"
        Me.gMultiRowSelect = True
        Me.gDisplayResult = False
        Me.gButtonControl = positionBaseControl

        'SQL
        Me.gSQL = String.Format( _
          "select * from (" & _
          "(select icr.in_cash_report_id cash_report_id, io.in_order_id, io.in_order_nm,   " & _
          " im.member_nm io_member_nm, im.member_nm_kn io_member_nm_kn, im.member_nm_s io_member_nm_s, im.member_nm_kn_s io_member_nm_kn_s,   " & _
          " im.member_nm tm_member_nm, im.member_nm_kn tm_member_nm_kn, im.member_nm_s tm_member_nm_s, im.member_nm_kn_s tm_member_nm_kn_s, " & _
          "	icr.in_cash_dt cash_dt, icr.in_cash_in_price cash_in_price, icr.in_cash_out_price cash_out_price, icr.remarks, icr.update_time  " & _
          " , io.in_order_display_no " & _
          "	from in_order io " & _
          "	inner join in_cash_report icr on io.in_order_id=icr.in_order_id and icr.deleted_flg=0 " & _
          "	inner join member im on io.member_id=im.member_id) " & _
          " union" & _
          "(select ocr.os_cash_report_id cash_report_id, io.in_order_id, io.in_order_nm,   " & _
          " im.member_nm io_member_nm, im.member_nm_kn io_member_nm_kn, im.member_nm_s io_member_nm_s, im.member_nm_kn_s io_member_nm_kn_s,   " & _
          " om.member_nm tm_member_nm, om.member_nm_kn tm_member_nm_kn, om.member_nm_s tm_member_nm_s, om.member_nm_kn_s tm_member_nm_kn_s, " & _
          "	ocr.os_cash_dt cash_dt, ocr.os_cash_in_price cash_in_price, ocr.os_cash_out_price cash_out_price, ocr.remarks, ocr.update_time  " & _
          " , io.in_order_display_no " & _
          "	from in_order io " & _
          "	inner join outside_order oo on io.in_order_id=oo.in_order_id " & _
          "	inner join outside_cash_report ocr on oo.os_order_id=ocr.os_order_id and ocr.deleted_flg=0 " & _
          "	inner join member im on io.member_id=im.member_id " & _
          "	inner join member om on oo.member_id=om.member_id)" & _
          ") t " & _
          "having 1=1 %%__CONDITIONS__%% order by cash_dt desc, update_time desc, cash_report_id desc" _
        )

        '検索項目をクリア
        Me.gConditions.Clear()

        '表示項目をクリア
        Me.gDisplayRowNames.Clear()
        ' Widths and indices are cleared together with the names so the three parallel lists stay
        ' aligned when refilled.
        Me.gDisplayRowWidths.Clear()
        Me.gDisplayRowIndices.Clear()
        Me.gDisplayRowNames.AddRange( _
            New String() {"入出金日付", "工事No", "工事名", "得意先名", "入出金先名", "入金額", "出金額", "備考"})
        Me.gDisplayRowWidths.AddRange( _
            New Integer() {70, 60, 80, 80, 80, 70, 70, 80})
        ' Positions in the select list: 11 is cash_dt, 16 in_order_display_no, 2 in_order_nm, 3
        ' io_member_nm, 7 tm_member_nm, 12 and 13 the in and out prices, 14 remarks, matching the
        ' headings above one for one.
        Me.gDisplayRowIndices.AddRange( _
            New Integer() {11, 16, 2, 3, 7, 12, 13, 14})

        '入出金日付
        Me.AddCondition_DateInterval("入出金日付", "cash_dt", New DateTime(1990, 1, 1), DateTime.Today)

        '工事No
        Me.AddCondition_FreeWords("工事No", New String() {"in_order_display_no"}, Nothing)

        '工事名
        Me.AddCondition_FreeWords("工事名", New String() {"in_order_nm"}, Nothing)

        '得意先名
        Me.AddCondition_FreeWords("得意先名", New String() {"io_member_nm", "io_member_nm_kn", "io_member_nm_s", "io_member_nm_kn_s"}, Nothing)
        '入出金先名
        Me.AddCondition_FreeWords("入出金先名", New String() {"tm_member_nm", "tm_member_nm_kn", "tm_member_nm_s", "tm_member_nm_kn_s"}, Nothing)

        '入金額
        Me.AddCondition_NumberInterval("入金額", "cash_in_price", -9999999999L, 9999999999L)

        '出金額
        Me.AddCondition_NumberInterval("出金額", "cash_out_price", -9999999999L, 9999999999L)

        '備考
        Me.AddCondition_FreeWords("備考", New String() {"remarks"}, Nothing)
    End Sub

    ''' <summary>
    ''' Sets up a per-worker cost summary of daily reports. The arguments fill {0} to {4} in the
    ''' SQL: an in_order_id or worker_id of 0 makes its (x=0 or ...) test true for every row, so 0
    ''' means all orders or all workers; the dates go in quoted, in their default string form.
    ''' Expense type 2 is excluded, type 1 is labour and types 3 and above are other costs. For
    ''' example, two type 1 rows priced 15000 with counts 1 and 0.5 give work_cost 22500, day_count
    ''' 2 and work_count 1.5.
    ''' </summary>
    Public Sub SetForWorkerReportEx(ByVal positionBaseControl As Control, ByVal in_order_id As Integer, ByVal worker_id As Integer, ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal group_by_clause As String)
        Me.Text = "作業員別集計表検索"
        Me.gMultiRowSelect = True
        Me.gDisplayResult = False
        Me.gButtonControl = positionBaseControl

        'SQL
        Me.gSQL = String.Format( _
           "select dr.dailyreport_dt, io.in_order_id, io.in_order_nm, dr.expense_type_id, dr.item_id, " &
           "   im.member_nm im_member_nm, im.member_nm_kn im_member_nm_kn, im.member_nm_s im_member_nm_s, im.member_nm_kn_s im_member_nm_kn_s, " & _
           "   wm.member_nm wm_member_nm, wm.member_nm_kn wm_member_nm_kn, wm.member_nm_s wm_member_nm_s, wm.member_nm_kn_s wm_member_nm_kn_s, " &
           "	(case when position('dailyreport_dt' in '{4}')>=1 then dr.dailyreport_dt else NULL end) dailyreport_date, " &
           "	sum(case when dr.expense_type_id=1  then (dr.item_price * dr.item_count) else 0 end) work_cost, " &
           "	sum(case when dr.expense_type_id>=3 then (dr.item_price * dr.item_count) else 0 end) other_cost, " &
           "	sum(case when dr.expense_type_id=1 then 1 else 0 end) day_count, " &
           "   sum(case when dr.expense_type_id=1 then dr.item_count else 0 end) work_count, " &
           "	sum(case when (dr.expense_type_id=1 or dr.expense_type_id>=3) then (dr.item_price * dr.item_count) else 0 end) work_and_other_cost, " &
           "io.in_order_display_no " & _
           "	from dailyreport dr " & _
           "	inner join in_order io on dr.in_order_id=io.in_order_id " & _
           "	inner join member im on im.member_id=io.member_id " & _
           "	inner join member wm on wm.member_id=dr.item_id " & _
           "	where dr.deleted_flg=0 " & _
           "	and dr.dailyreport_dt between '{2}' and '{3}' " & _
           "	and ({0}=0 or dr.in_order_id={0}) " & _
           "	and ({1}=0 or dr.item_id={1}) " &
           "	and dr.expense_type_id <> 2 " & _
           "	{4}   " & _
           " having 1=1 %%__CONDITIONS__%% " & _
           "	order by dailyreport_date, io.in_order_id, dr.item_id", _
           in_order_id, worker_id, start_date, end_date, group_by_clause _
        )

        '検索項目をクリア
        Me.gConditions.Clear()

        '表示項目をクリア
        Me.gDisplayRowNames.Clear()
        Me.gDisplayRowWidths.Clear()
        Me.gDisplayRowIndices.Clear()
        ' 作業日 shows dailyreport_date, which the SQL sets to dr.dailyreport_dt only when
        ' group_by_clause contains the text dailyreport_dt, and to NULL otherwise; with "group by
        ' io.in_order_id, dr.item_id", position() returns 0, so the column is empty and all dates
        ' fall into one row per order and worker.
        Me.gDisplayRowNames.AddRange( _
            New String() {"作業日", "工事No", "工事名", "得意先名", "作業員名", "作業数", "作業人工", "労務費", "経費", "合計"})
        Me.gDisplayRowWidths.AddRange( _
            New Integer() {70, 60, 80, 80, 80, 60, 60, 70, 70, 80})
        ' Positions in the select list. 13 is dailyreport_date, 19 is
        ' in_order_display_no, and 14 to 18 are the sums.
        Me.gDisplayRowIndices.AddRange( _
            New Integer() {13, 19, 2, 5, 9, 16, 17, 14, 15, 18})

        '作業日
        Me.AddCondition_DateInterval("作業日", "dr.dailyreport_dt", New DateTime(1990, 1, 1), DateTime.Today)

        '工事No
        Me.AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)

        '工事名
        Me.AddCondition_FreeWords("工事名", New String() {"io.in_order_nm"}, Nothing)

        '得意先名
        Me.AddCondition_FreeWords("得意先名", New String() {"im_member_nm", "im_member_nm_kn", "im_member_nm_s", "im_member_nm_kn_s"}, Nothing)
        '作業員名
        Me.AddCondition_FreeWords("作業員名", New String() {"wm_member_nm", "wm_member_nm_kn", "wm_member_nm_s", "wm_member_nm_kn_s"}, Nothing)

        '作業数
        Me.AddCondition_NumberInterval("作業数", "day_count", 0L, 9999999999L)
        ' This and the following cost ranges filter on sums that exist only after grouping, which
        ' is why the SQL puts its condition token after having 1=1 instead of in the where clause;
        ' the upper bound needs a Long literal because it exceeds the Integer range.
        Me.AddCondition_NumberInterval("作業人工", "work_count", 0L, 9999999999L)

        '労務費
        Me.AddCondition_NumberInterval("労務費", "work_cost", 0L, 9999999999L)

        '経費
        Me.AddCondition_NumberInterval("経費", "other_cost", 0L, 9999999999L)

        '合計
        Me.AddCondition_NumberInterval("合計", "work_and_other_cost", 0L, 9999999999L)
    End Sub

    ''' <summary>
    ''' Sets up an address-book search for label settings. The left outer join keeps members that
    ''' have no live label_address row, with every l_ column NULL for them. disp_group turns a NULL
    ''' option_int_n_01 into -1, and the where clause admits only NULL or 2. Sorting disp_group
    ''' descending therefore lists members with 2 before those with -1, each group ordered by kana
    ''' name.
    ''' </summary>
    Public Sub SetForLabelPrintEx(ByVal positionBaseControl As Control)
        Me.Text = "宛名ラベル設定用住所録検索"
        Me.gMultiRowSelect = True
        Me.gDisplayResult = False
        Me.gButtonControl = positionBaseControl

        'SQL
        Me.gSQL = "select m.member_id, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " & _
          "m.member_type_id, mt.nm type_nm, m.firm_type_id, ft.nm firm_nm, " & _
          "m.post_cd, m.adr_pref, m.adr_city, m.adr_town, m.adr_number, m.adr_other, " & _
          "l.label_address_id, l.post_cd l_post_cd, l.address1, l.address2, l.name1, l.name2, " & _
          "concat(m.post_cd, m.adr_pref, m.adr_city, m.adr_town, m.adr_number, m.adr_other) address, " &
          "l.deleted_flg l_deleted_flg, l.register_time, l.update_time, " & _
          "(case when m.option_int_n_01 is NULL then -1 else m.option_int_n_01 end) disp_group " & _
          "from member m " & _
          "inner join member_type mt on m.member_type_id=mt.id " & _
          "inner join firm_type ft on m.firm_type_id=ft.id " & _
          "left outer join label_address l on m.member_id=l.member_id and l.deleted_flg=0 " & _
          "where m.deleted_flg=0 and (m.option_int_n_01 is NULL or m.option_int_n_01=2) " & _
          "having 1=1 %%__CONDITIONS__%% " & _
          "order by disp_group desc, m.member_nm_kn, m.member_id, m.update_time desc"

        '検索項目をクリア
        Me.gConditions.Clear()

        '表示項目をクリア
        Me.gDisplayRowNames.Clear()
        Me.gDisplayRowWidths.Clear()
        Me.gDisplayRowIndices.Clear()
        Me.gDisplayRowNames.AddRange( _
            New String() {"名前", "区分", "組織", "住所"})
        Me.gDisplayRowWidths.AddRange( _
            New Integer() {160, 50, 50, 120})
        ' 1 is member_nm, 6 type_nm, 8 firm_nm and 21 the concatenated address column that the 住所
        ' condition also names.
        Me.gDisplayRowIndices.AddRange( _
            New Integer() {1, 6, 8, 21})

        '名前
        Me.AddCondition_FreeWords("名前", New String() {"m.member_nm", "m.member_nm_kn", "m.member_nm_s", "m.member_nm_kn_s"}, Nothing)

        '区分
        Me.AddCondition_ComboBox_with_SQL("区分", "m.member_type_id", _
          "select id, nm from member_type order by id", Nothing)
        '組織
        Me.AddCondition_ComboBox_with_SQL("組織", "m.firm_type_id", _
          "select id, nm from firm_type order by id", Nothing)
        '住所
        Me.AddCondition_FreeWords("住所", New String() {"address"}, Nothing)
    End Sub

    ''' <summary>
    ''' Label-printing variant over t_member and t_label_address. It joins the postal code parts and
    ''' address parts with + into m_address1 and m_address2. Here the condition token follows the
    ''' where clause directly, without having 1=1. The where clause admits option_int_01 values 0
    ''' and 2 only, and 2 sorts first. The 備考 condition names remarks1 and remarks2, which are not
    ''' in the select list.
    ''' </summary>
    Public Sub SetForLabelPrintEx_New(ByVal positionBaseControl As Control)
        Me.Text = "宛名ラベル印刷用住所録検索"
        Me.gMultiRowSelect = True
        Me.gDisplayResult = False
        Me.gButtonControl = positionBaseControl

        'SQL
        Me.gSQL = "select m.member_id, m.member_nm, m.member_nm_kn, " & _
          "(m.post_cd1_01 + m.post_cd1_02) as post_cd1, m.adr_city1, m.adr_number1, " & _
          "(m.post_cd2_01 + m.post_cd2_02) as post_cd2, m.adr_city2, m.adr_number2, " & _
          "l.label_address_id, l.post_cd as l_post_cd, l.address1, l.address2, l.name1, l.name2, " & _
          "(m.post_cd1_01 + m.post_cd1_02 + m.adr_city1 + m.adr_number1) as m_address1, " & _
          "(m.post_cd2_01 + m.post_cd2_02 + m.adr_city2 + m.adr_number2) as m_address2, " & _
          "l.deleted_flg as l_deleted_flg, l.register_time, l.update_time, " & _
          "m.option_int_01 as disp_group, m.member_type, m.use_adr_sub " & _
          "from t_member as m " & _
          "left join t_label_address as l on (m.member_id=l.member_id and l.deleted_flg=0) " & _
          "where m.deleted_flg=0 and (m.option_int_01=0 or m.option_int_01=2) " & _
          "%%__CONDITIONS__%% " & _
          "order by m.option_int_01 desc, m.member_nm_kn, m.member_id, m.update_time desc"

        '検索項目をクリア
        Me.gConditions.Clear()

        '表示項目をクリア
        Me.gDisplayRowNames.Clear()
        Me.gDisplayRowWidths.Clear()
        Me.gDisplayRowIndices.Clear()
        Me.gDisplayRowNames.AddRange( _
            New String() {"名前", "住所"})
        Me.gDisplayRowWidths.AddRange( _
            New Integer() {160, 120})
        ' 1 is member_nm and 16 is m_address2, which is built from the second postal code and
        ' address fields.
        Me.gDisplayRowIndices.AddRange( _
            New Integer() {1, 16})

        '名前
        Me.AddCondition_FreeWords("名前", New String() {"m.member_nm", "m.member_nm_kn"}, Nothing)

        '住所
        Me.AddCondition_FreeWords("住所", New String() {"m.post_cd1_01", "m.post_cd1_02", "m.adr_city1", "m.adr_number1", _
                                  "m.post_cd2_01", "m.post_cd2_02", "m.adr_city2", "m.adr_number2"}, Nothing)

        '備考
        Me.AddCondition_FreeWords("備考", New String() {"m.remarks1", "m.remarks2"}, Nothing)
    End Sub

    ''' <summary>
    ''' Search over name seals. name_seal_id is returned under the column name member_id, so code
    ''' that reads member_id from the result gets the seal id. The type join compares the str()
    ''' string forms of both id columns. The シール分類 list is loaded from T_NAME_SEAL_TYPE and filters
    ''' on t.id.
    ''' </summary>
    Public Sub SetForLabelPrintExForGoods_New(ByVal positionBaseControl As Control)
        Me.Text = "名前シール印刷用情報検索"
        Me.gMultiRowSelect = True
        Me.gDisplayResult = False
        Me.gButtonControl = positionBaseControl

        'SQL
        Me.gSQL = "select m.name_seal_id as member_id, m.name_seal_nm, m.name_seal_kn, " & _
          "t.nm as name_seal_type, m.remarks1, m.remarks2 " & _
          "from t_name_seal as m " & _
          "inner join t_name_seal_type t on str(m.name_seal_type)=str(t.id) " & _
          "where m.deleted_flg=0 %%__CONDITIONS__%% order by m.name_seal_nm, m.name_seal_id, m.update_time desc"

        '検索項目をクリア
        Me.gConditions.Clear()

        '表示項目をクリア
        Me.gDisplayRowNames.Clear()
        Me.gDisplayRowWidths.Clear()
        Me.gDisplayRowIndices.Clear()
        Me.gDisplayRowNames.AddRange( _
            New String() {"シール分類", "名前"})
        Me.gDisplayRowWidths.AddRange( _
            New Integer() {90, 300})
        ' 3 is name_seal_type, the type name taken from the join, and 1 is name_seal_nm, so the
        ' type column is shown first.
        Me.gDisplayRowIndices.AddRange( _
            New Integer() {3, 1})

        '名前
        Me.AddCondition_FreeWords("名前", New String() {"m.name_seal_nm", "m.name_seal_kn"}, Nothing)

        '区分
        Me.AddCondition_ComboBox_with_SQL("シール分類", "t.id", _
          "SELECT ID, NM FROM T_NAME_SEAL_TYPE", Nothing)
        '備考
        Me.AddCondition_FreeWords("備考", New String() {"m.remarks1", "m.remarks2"}, Nothing)
    End Sub
#End Region

#Region "キーによる検索"
    ''' <summary>
    ''' Pairs display text with a value; ToString returns Name, so a list control that shows items
    ''' by their ToString displays the name while Value stays with the item.
    ''' </summary>
    Private Class ValueNameSet
        Public Property Name As String
        Public Property Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            Me.Value = value
        End Sub

        Public Overrides Function ToString() As String
            Return Me.Name
        End Function
    End Class

    ''' <summary>
    ''' データ検索する
    ''' </summary>
    Public Function GetDataByKey(ByVal column As String, ByVal objKey As Object) As DataTable
        ' Returns a table with dtDefault's columns holding only the rows whose column equals
        ' objKey. It returns Nothing when dtDefault lacks the column or an exception occurs; an
        ' empty table means no row matched.
        Dim dtData As DataTable = Nothing
        Dim dtResult As DataTable = Nothing

        Try
            If Me.dtDefault.Columns.Contains(column) Then
                ' Clone copies the columns but no rows, so the loop below can ImportRow the
                ' matches into a table of the same shape.
                dtData = Me.dtDefault.Clone()

                'キーが一致するデータをコピーする
                For Each row As DataRow In Me.dtDefault.Rows
                    ' A Nothing key selects exactly the rows whose value is DBNull, and a non-null
                    ' key never matches a DBNull row.
                    If objKey Is Nothing AndAlso row.IsNull(column) Then
                        'どちらもNULLの場合
                        dtData.ImportRow(row)
                    ElseIf objKey IsNot Nothing AndAlso Not row.IsNull(column) AndAlso row.Item(column) = objKey Then
                        ' Both sides are non-null here, and = on Object is a late-bound
                        ' comparison, so a key of 5 matches a stored 5 of another numeric type.
                        dtData.ImportRow(row)
                    End If
                Next

                ' dtResult is assigned only after the loop completes, so an exception partway
                ' through leaves it Nothing instead of a partial table.
                dtResult = dtData
            End If
        Catch ex As Exception
            ' The error is written to the console and shown in a message box instead of being
            ' thrown, so callers learn of a failure only by receiving Nothing.
            Console.WriteLine("GetDataByKey: error (Exception) {0}", ex.Message)
            Console.WriteLine("GetDataByKey: error (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： キー検索エラー(001)", Utilities.SoftwareName)
        End Try

        Return dtResult
    End Function
#End Region

#Region "イベント関数"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
#End Region

End Class
