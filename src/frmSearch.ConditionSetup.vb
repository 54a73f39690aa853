Partial Public Class frmSearch
    Inherits Form

#Region "設定用関数、変数"
    ''' <summary>
    ''' Replaces both parts of the base condition on every call. The list passed in is stored in
    ''' gBaseCondition_Values as the same object, not a copy, so later changes the caller makes to
    ''' that list are seen through the field.
    ''' </summary>
    Public Sub SetBaseCondition(keyName As String, values As List(Of Object))
        gBaseCondition_KeyName = keyName
        gBaseCondition_Values = values
    End Sub
    ''' <summary>
    ''' Builds the base condition values from one column of a table, chosen by zero-based position.
    ''' The key name is set and the value list is replaced by a new empty one before any check, so a
    ''' Nothing table or a bad index leaves the key set with no values instead of keeping the
    ''' earlier ones.
    ''' </summary>
    Public Sub SetBaseConditionByDataTable(keyName As String, dataTable As DataTable, columnIndex As Integer)
        gBaseCondition_KeyName = keyName
        gBaseCondition_Values = New List(Of Object)
        ' Bounds check: for a table with 3 columns, only 0, 1 and 2 pass. An index of -1 or 3
        ' skips the loop without raising an error.
        If dataTable IsNot Nothing AndAlso 0 <= columnIndex AndAlso columnIndex < dataTable.Columns.Count Then
            For Each row As DataRow In dataTable.Rows
                ' Adds one entry per row in table order, duplicates included. A null database cell
                ' is added as DBNull.Value, not Nothing.
                gBaseCondition_Values.Add(row.Item(columnIndex))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same as the index overload but finds the column by name. An unknown name still sets the key
    ''' name and leaves the value list empty.
    ''' </summary>
    Public Sub SetBaseConditionByDataTable(keyName As String, dataTable As DataTable, columnName As String)
        gBaseCondition_KeyName = keyName
        gBaseCondition_Values = New List(Of Object)
        If dataTable IsNot Nothing AndAlso dataTable.Columns.Contains(columnName) Then
            For Each row As DataRow In dataTable.Rows
                gBaseCondition_Values.Add(row.Item(columnName))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Registers a single-number condition on one column. Like every AddCondition_ method, it
    ''' appends the new item to the end of gConditions, so conditions keep the order of the calls.
    ''' Nothing checks whether a condition with the same name already exists.
    ''' </summary>
    Public Sub AddCondition_Number(conditionName As String, rowName As String, Optional defaultValue As Long? = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.Number_Single
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            ' Without a default nothing is added here, so an empty gDefaultValues means "no
            ' default". When given, the Long is stored boxed in the Object list.
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue.Value)
            End If
            ' Only the list-based condition types use these three fields. Number, date, kana and
            ' free-word conditions set all three to Nothing.
            condition.gListNames = Nothing
            condition.gListValues = Nothing
            condition.gListSQL = Nothing
            gConditions.Add(condition)
        Catch ex As Exception
            ' gConditions.Add is the last step in the Try. When this handler runs, the condition
            ' has therefore not been appended, and the caller gets no return value or exception
            ' telling it so. The numbered message (001 here, up to 012 further down) identifies
            ' which method failed.
            Console.WriteLine("frmSearch: AddCondition_Number (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_Number (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(001)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Registers a from–to number range on one column.
    ''' </summary>
    Public Sub AddCondition_NumberInterval(conditionName As String, rowName As String, Optional defaultValue1 As Long? = Nothing, Optional defaultValue2 As Long? = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.Number_Interval
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            ' Defaults are both-or-neither. Passing only defaultValue1, e.g. 10, stores no default
            ' at all. With both, gDefaultValues holds exactly two entries in the order given.
            If defaultValue1 IsNot Nothing AndAlso defaultValue2 IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue1.Value)
                condition.gDefaultValues.Add(defaultValue2.Value)
            End If
            condition.gListNames = Nothing
            condition.gListValues = Nothing
            condition.gListSQL = Nothing
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_NumberInterval (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_NumberInterval (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(002)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Single-date counterpart of AddCondition_Number. The default, if any, is stored as a Date.
    ''' </summary>
    Public Sub AddCondition_Date(conditionName As String, rowName As String, Optional defaultValue As Date? = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.Date_Single
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue.Value)
            End If
            condition.gListNames = Nothing
            condition.gListValues = Nothing
            condition.gListSQL = Nothing
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_Date (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_Date (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(003)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Date range condition. Defaults follow the same both-or-neither rule as the number interval,
    ''' so gDefaultValues ends with either zero or two entries.
    ''' </summary>
    Public Sub AddCondition_DateInterval(conditionName As String, rowName As String, Optional defaultValue1 As Date? = Nothing, Optional defaultValue2 As Date? = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.Date_Interval
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            If defaultValue1 IsNot Nothing AndAlso defaultValue2 IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue1.Value)
                condition.gDefaultValues.Add(defaultValue2.Value)
            End If
            condition.gListNames = Nothing
            condition.gListValues = Nothing
            condition.gListSQL = Nothing
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_DateInterval (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_DateInterval (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(004)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Radio-button condition whose options come from two caller-supplied arrays instead of a
    ''' query.
    ''' </summary>
    Public Sub AddCondition_RadioButton_with_Array(conditionName As String, rowName As String, valueList() As Object, displayNames() As String, Optional defaultValue As Object = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.RadioButton
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue)
            End If
            ' valueList goes into gListNames and displayNames into gListValues, each in array
            ' order, and their lengths are not compared. A Nothing array makes AddRange throw,
            ' which lands in the Catch below, and the condition is not added.
            condition.gListNames.AddRange(valueList)
            condition.gListValues.AddRange(displayNames)
            condition.gListSQL = Nothing
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_RadioButton_with_Array (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_RadioButton_with_Array (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(005)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Radio-button condition whose options are described by a SQL statement. The query text is
    ''' only stored here; nothing in this method runs or checks it.
    ''' </summary>
    Public Sub AddCondition_RadioButton_with_SQL(conditionName As String, rowName As String, sql As String, Optional defaultValue As Object = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.RadioButton
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue)
            End If
            condition.gListNames = Nothing
            condition.gListValues = Nothing
            ' For the SQL variants, gListSQL is the only option source set, and both option lists
            ' are Nothing.
            condition.gListSQL = sql
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_RadioButton_with_SQL (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_RadioButton_with_SQL (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(006)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Same layout as AddCondition_RadioButton_with_Array; only gType differs.
    ''' </summary>
    Public Sub AddCondition_CheckBox_with_Array(conditionName As String, rowName As String, valueList() As Object, displayNames() As String, Optional defaultValue As Object = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.CheckBox
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue)
            End If
            condition.gListNames.AddRange(valueList)
            condition.gListValues.AddRange(displayNames)
            condition.gListSQL = Nothing
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_CheckBox_with_Array (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_CheckBox_with_Array (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(007)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Same as AddCondition_RadioButton_with_SQL except for gType.
    ''' </summary>
    Public Sub AddCondition_CheckBox_with_SQL(conditionName As String, rowName As String, sql As String, Optional defaultValue As Object = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.CheckBox
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue)
            End If
            condition.gListNames = Nothing
            condition.gListValues = Nothing
            condition.gListSQL = sql
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_CheckBox_with_SQL (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_CheckBox_with_SQL (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(008)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Array-backed single-selection combo box. It differs from the radio-button and check-box
    ''' array methods only in gType.
    ''' </summary>
    Public Sub AddCondition_ComboBox_with_Array(conditionName As String, rowName As String, valueList() As Object, displayNames() As String, Optional defaultValue As Object = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.ComboBox_Single
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue)
            End If
            condition.gListNames.AddRange(valueList)
            condition.gListValues.AddRange(displayNames)
            condition.gListSQL = Nothing
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_ComboBox_with_Array (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_ComboBox_with_Array (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(009)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' SQL-backed single-selection combo box. The setups below pass a query returning id then nm
    ''' from work_type.
    ''' </summary>
    Public Sub AddCondition_ComboBox_with_SQL(conditionName As String, rowName As String, sql As String, Optional defaultValue As Object = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.ComboBox_Single
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue)
            End If
            condition.gListNames = Nothing
            condition.gListValues = Nothing
            condition.gListSQL = sql
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_ComboBox_with_SQL (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_ComboBox_with_SQL (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(010)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Kana-first condition on one column. Only Nothing counts as "no default"; any other string is
    ''' stored as given.
    ''' </summary>
    Public Sub AddCondition_KanaFirst(conditionName As String, rowName As String, Optional defaultValue As String = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.Kana_First
            condition.gName = conditionName
            condition.gRowNames.Add(rowName)
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue)
            End If
            condition.gListNames = Nothing
            condition.gListValues = Nothing
            condition.gListSQL = Nothing
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_KanaFirst (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_KanaFirst (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(011)", Utilities.SoftwareName)
        End Try
    End Sub
    ''' <summary>
    ''' Free-word condition that can span several columns. It is the only AddCondition_ method
    ''' taking more than one column name, and the names are stored in array order.
    ''' </summary>
    Public Sub AddCondition_FreeWords(conditionName As String, rowNames() As String, Optional defaultValue As String = Nothing)
        Try
            Dim condition As New ConditionItem
            condition.gType = CONDITION_TYPE.FreeWords
            condition.gName = conditionName
            ' A Nothing rowNames array makes AddRange throw, which is reported as error 012, and
            ' no condition is added.
            condition.gRowNames.AddRange(rowNames)
            If defaultValue IsNot Nothing Then
                condition.gDefaultValues.Add(defaultValue)
            End If
            condition.gListNames = Nothing
            condition.gListValues = Nothing
            condition.gListSQL = Nothing
            gConditions.Add(condition)
        Catch ex As Exception
            Console.WriteLine("frmSearch: AddCondition_FreeWords (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: AddCondition_FreeWords (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件追加エラー(012)", Utilities.SoftwareName)
        End Try
    End Sub

    ''' <summary>
    ''' Configures the dialog for choosing any active order: caption, anchor control, result query,
    ''' result columns and search conditions. It appends to the gDisplayRow lists and gConditions
    ''' rather than clearing them. Calling it twice, or together with one of the two setups below,
    ''' would therefore duplicate every column and condition.
    ''' </summary>
    Public Sub SetForInOrder(positionBaseControl As Control)
        Me.Text = "受注工事選択"
        ' 表示位置とするコントロール
        gButtonControl = positionBaseControl
        ' 検索結果として表示する内容のためのSQL文
        gSQL = "" &
            "SELECT io.in_order_id, io.work_type_id, wt.nm, io.in_order_nm, " &
                "im.member_nm, io.in_order_dt, io.person_nm, " &
                "(" &
                "        select group_concat(om.member_nm separator ',')" &
                "        from member om" &
                "        inner join outside_order oo on om.member_id=oo.member_id" &
                "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" &
                "    ) om_member_nm, " &
                "io.deleted_flg, date(io.register_time), io.update_time, io.remarks, io.in_order_display_no, im.member_nm_kn, " &
                "(case when (io.option_int_01>0 and io.option_int_n_01>0) then ('3') when (io.option_int_01>0) then ('1') when (io.option_int_n_01>0) then ('2') else ('0') end) construction_type, " &
                "(case when (io.option_int_01>0) then ('1') else ('0') end) construction_type_self " &
            "FROM in_order io " &
            "INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0 " &
            "LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id " &
            "WHERE io.deleted_flg=0 " &
                "HAVING 1=1 %%__CONDITIONS__%% " &
            "ORDER BY io.in_order_dt desc"
        ' 検索結果として表示する内容の項目名と幅
        gDisplayRowNames.AddRange({"ID", "工事No", "工事名", "区分", "得意先名", "外注先", "契約日", "担当者", "備考"})
        ' Names, widths and indices are parallel lists: entry i of each describes the same result
        ' column, so all three need nine entries here. The ID column is given width 0.
        gDisplayRowWidths.AddRange({0, 60, 140, 50, 100, 100, 110, 80, 100})
        ' Each index is a zero-based position in the SELECT list: 0 in_order_id, 12
        ' in_order_display_no, 3 in_order_nm, 2 wt.nm, 4 im.member_nm, 7 the outsourcer-name
        ' subquery, 5 in_order_dt, 6 person_nm, 11 remarks. Inserting a SELECT column before
        ' position 12 shifts these numbers.
        gDisplayRowIndices.AddRange({0, 12, 3, 2, 4, 7, 5, 6, 11})
        ' 検索時の条件として表示する内容
        AddCondition_FreeWords("工事No", {"io.in_order_display_no"})
        ' Filters on io.work_type_id, with options read from work_type ordered by id.
        AddCondition_ComboBox_with_SQL("区分", "io.work_type_id", "select id, nm from work_type order by id")
        ' The row name is a whole CASE expression rather than a column. It yields 外注工事 when the
        ' order has at least one non-deleted outside_order row and 本体工事 otherwise. The option
        ' values equal those same two labels.
        AddCondition_RadioButton_with_Array("外注区分", "(case when (select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) >= 1 then '外注工事' else '本体工事' end)", {"本体工事", "外注工事"}, {"本体工事", "外注工事"})
        ' construction_type is a SELECT alias. It is usable because the conditions placeholder in
        ' gSQL follows HAVING 1=1, where MySQL accepts aliases. The alias is 3 when both
        ' option_int_01 and option_int_n_01 are positive, 1 when only the first is, 2 when only
        ' the second is, and 0 otherwise. Each string in the second array contains 3 beside 1 or
        ' 2. This condition reuses the name of the radio-button condition above.
        AddCondition_ComboBox_with_Array("外注区分", "construction_type", {"本体工事", "外注工事"}, {"1','3", "2','3"})
        ' Default range runs from the fixed start date in the code to Today. Today is read when
        ' this setup method runs, not when a search executes.
        AddCondition_DateInterval("契約日", "io.in_order_dt", New Date(1990, 1, 1), Today)
        ' Free words are matched against five plain columns plus a subquery listing the names of
        ' non-deleted outsourcers for the order, the same list shown as display column 7.
        AddCondition_FreeWords("フリーワード", {
                               "io.in_order_nm", "wt.nm",
                               "im.member_nm", "io.person_nm", "io.remarks",
                               "(select group_concat(om.member_nm separator ',') from member om inner join outside_order oo on om.member_id=oo.member_id where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0 and io.deleted_flg=0)"
                               })
    End Sub

    ''' <summary>
    ''' Same setup, restricted to orders with at least one non-deleted outside_order row. Here the
    ''' placeholder follows "and io.deleted_flg=0" inside WHERE, not a HAVING, and the SELECT
    ''' defines no construction_type alias. Conditions on SELECT aliases therefore cannot be used
    ''' with this query.
    ''' </summary>
    Public Sub SetForInOrder_Outside(positionBaseControl As Control)
        Me.Text = "外注工事選択"
        ' 表示位置とするコントロール
        gButtonControl = positionBaseControl
        ' 検索結果として表示する内容のためのSQL文
        gSQL = "" &
            "SELECT io.in_order_id, io.work_type_id, wt.nm, io.in_order_nm, " &
                "im.member_nm, io.in_order_dt, io.person_nm, " &
                "(" &
                "        select group_concat(om.member_nm separator ',')" &
                "        from member om" &
                "        inner join outside_order oo on om.member_id=oo.member_id" &
                "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" &
                "    ), " &
                "io.deleted_flg, date(io.register_time), io.update_time, io.remarks, io.in_order_display_no " &
            "FROM in_order io " &
            "INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0 " &
            "LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id " &
            "WHERE " &
                "   (select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) >= 1 " &
                "   and io.deleted_flg=0 %%__CONDITIONS__%% " &
            "ORDER BY io.in_order_dt desc"
        ' 検索結果として表示する内容の項目名と幅
        gDisplayRowNames.AddRange({"ID", "工事No", "工事名", "区分", "得意先名", "外注先", "契約日", "担当者", "備考"})
        gDisplayRowWidths.AddRange({0, 60, 140, 50, 100, 100, 110, 80, 100})
        ' The SELECT keeps the same thirteen columns in the same positions as SetForInOrder, so
        ' this identical index list maps to the same fields.
        gDisplayRowIndices.AddRange({0, 12, 3, 2, 4, 7, 5, 6, 11})
        ' 検索時の条件として表示する内容
        AddCondition_FreeWords("工事No", {"io.in_order_display_no"})
        ' No outsourcing-category condition is registered, since the WHERE clause already fixes
        ' that split.
        AddCondition_ComboBox_with_SQL("区分", "io.work_type_id", "select id, nm from work_type order by id")
        ' Contract-date default covers the twelve months up to Today, instead of the fixed start
        ' used in SetForInOrder.
        AddCondition_DateInterval("契約日", "io.in_order_dt", Today.AddMonths(-12), Today)
        AddCondition_FreeWords("フリーワード", {
                               "io.in_order_nm", "wt.nm",
                               "im.member_nm", "io.person_nm", "io.remarks",
                               "(select group_concat(om.member_nm separator ',') from member om inner join outside_order oo on om.member_id=oo.member_id where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0 and io.deleted_flg=0)"
                               })
    End Sub

    ''' <summary>
    ''' Counterpart of the outside version for orders with no non-deleted outside_order row. The
    ''' count subquery must be &lt;= 0, which for a count means exactly zero.
    ''' </summary>
    Public Sub SetForInOrder_Self(positionBaseControl As Control)
        Me.Text = "本体工事選択"
        ' 表示位置とするコントロール
        gButtonControl = positionBaseControl
        ' 検索結果として表示する内容のためのSQL文
        gSQL = "" &
            "SELECT io.in_order_id, io.work_type_id, wt.nm, io.in_order_nm, " &
                "im.member_nm, io.in_order_dt, io.person_nm, " &
                "(" &
                "        select group_concat(om.member_nm separator ',')" &
                "        from member om" &
                "        inner join outside_order oo on om.member_id=oo.member_id" &
                "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" &
                "    ), " &
                "io.deleted_flg, date(io.register_time), io.update_time, io.remarks, io.in_order_display_no " &
            "FROM in_order io " &
            "INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0 " &
            "LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id " &
            "WHERE " &
                "   (select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) <= 0 " &
                "   and io.deleted_flg=0 %%__CONDITIONS__%% " &
            "ORDER BY io.in_order_dt desc"
        ' 検索結果として表示する内容の項目名と幅
        gDisplayRowNames.AddRange({"ID", "工事No", "工事名", "区分", "得意先名", "契約日", "担当者", "備考"})
        ' Each parallel list has eight entries because the outsourcer column is dropped. The
        ' subquery at SELECT position 7 is still computed, but no index refers to it.
        gDisplayRowWidths.AddRange({0, 60, 140, 50, 100, 110, 80, 100})
        gDisplayRowIndices.AddRange({0, 12, 3, 2, 4, 5, 6, 11})
        ' 検索時の条件として表示する内容
        AddCondition_FreeWords("工事No", {"io.in_order_display_no"})
        AddCondition_ComboBox_with_SQL("区分", "io.work_type_id", "select id, nm from work_type order by id")
        ' Uses the same twelve-month default as the outside setup, so both narrowed dialogs open
        ' on the same date window.
        AddCondition_DateInterval("契約日", "io.in_order_dt", Today.AddMonths(-12), Today)
        AddCondition_FreeWords("フリーワード", {
                               "io.in_order_nm", "wt.nm",
                               "im.member_nm", "io.person_nm", "io.remarks",
                               "(select group_concat(om.member_nm separator ',') from member om inner join outside_order oo on om.member_id=oo.member_id where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0 and io.deleted_flg=0)"
                               })
    End Sub

#End Region

End Class
