Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Microsoft.Win32

Partial Public Class frmSearch
    Inherits System.Windows.Forms.Form

#Region "Search SQL for each part"

    ''' <summary>
    ''' Each Set method here configures the form for one kind of search in the same order: the
    ''' title, the given control kept in gButtonControl, the SQL text with its placeholder in gSQL,
    ''' the three display lists, and then the filter conditions in the order they should appear. The
    ''' lists are only appended to, so a method expects them to be empty when it runs. In this query
    ''' the WHERE term io.in_order_id=oo.in_order_id pairs each contract with its own received
    ''' order. Work type is a left join, so an order with no work_type row still appears with a null
    ''' name.
    ''' </summary>
    Public Sub SetForOutsideOrder(ByVal positionBaseControl As System.Windows.Forms.Control)
        Me.Text = "外注契約選択"
        gButtonControl = positionBaseControl
        ' member is joined twice: im is the customer of the received order and om is the outside
        ' contractor. A deleted customer or contractor hides the contract, and so does a deleted
        ' received order.
        gSQL = "" & _
            "SELECT " & _
                "oo.os_order_id, " & _
                "io.work_type_id, " & _
                "wt.nm, " & _
                "io.in_order_id, io.in_order_nm, " & _
                "im.member_nm, om.member_nm, " & _
                "oo.os_order_dt, " & _
                "oo.person_nm, " & _
                "oo.deleted_flg, " & _
                "date(oo.register_time), " & _
                "oo.update_time, " & _
                "oo.remarks, " & _
                "io.in_order_display_no, " & _
                "im.member_nm_kn, " & _
                "io.person_nm, " & _
                "io.remarks " & _
            "FROM " & _
                "outside_order oo " & _
            "INNER JOIN " & _
                "in_order io " & _
            "on " & _
                "oo.in_order_id=oo.in_order_id and io.deleted_flg=0 " & _
            "INNER JOIN " & _
                "member om " & _
            "on " & _
                "oo.member_id=om.member_id and om.deleted_flg=0 " & _
            "INNER JOIN " & _
                "member im " & _
            "on " & _
                "io.member_id=im.member_id and im.deleted_flg=0 " & _
            "LEFT OUTER JOIN " & _
                "work_type wt ON io.work_type_id=wt.id " & _
            "WHERE " & _
                "io.in_order_id=oo.in_order_id and oo.deleted_flg = 0 %%__CONDITIONS__%% " & _
            "ORDER BY " & _
                "oo.os_order_dt desc"

        ' Names, widths and indices are parallel lists and must stay the same length and order.
        ' Each index is a position in the select list of gSQL.
        gDisplayRowNames.AddRange(New String() {
            "ID",
            "工事No",
            "工事名",
            "区分",
            "得意先",
            "外注先",
            "契約日",
            "担当者",
            "備考"})
        ' A width of 0 hides the ID column while its value stays in the row.
        gDisplayRowWidths.AddRange(New Integer() {
            0,
            60,
            140,
            50,
            100,
            100,
            110,
            80,
            100})
        ' The hidden ID column carries io.in_order_id (select position 3), not oo.os_order_id.
        gDisplayRowIndices.AddRange(New Integer() {
            3,
            13,
            4,
            2,
            5,
            6,
            7,
            8,
            12
            })

        ' The order number has a condition of its own because the free-word box below searches
        ' names and the person in charge, but not io.in_order_display_no.
        AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        ' The lookup query returns the id and nm of every work type in id order, and the condition
        ' is tied to io.work_type_id.
        AddCondition_ComboBox_with_SQL("区分", "io.work_type_id", "select id, nm from work_type order by id", Nothing)
        ' Contracts default to the last twelve months, while the other searches start from
        ' 1990-01-01.
        AddCondition_DateInterval("契約日", "oo.os_order_dt", Date.Today.AddMonths(-12), Date.Today)
        ' The free-word columns cover both member joins, so one word can match the customer name
        ' (im) or the contractor name (om). Kana readings are not searched here.
        AddCondition_FreeWords("フリーワード", New String() {
            "io.in_order_nm",
            "wt.nm",
            "im.member_nm",
            "om.member_nm",
            "oo.person_nm"
        }, Nothing)
    End Sub

    ''' <summary>
    ''' Lists members of every type. Unlike the three typed searches that follow, this query has no
    ''' option_int_n_01 filter, so members with that column set still appear. All three joins are
    ''' inner, so a member whose type, firm type or job type has no matching row is dropped.
    ''' </summary>
    Public Sub SetForMember(ByVal positionBaseControl As System.Windows.Forms.Control)
        Me.Text = "住所録選択"
        gButtonControl = positionBaseControl
        gSQL = "" & _
                "SELECT " & _
                "m.member_id, " & _
                "mt.nm, " & _
                "ft.nm, " & _
                "m.member_nm, " & _
                "m.member_nm_kn, " & _
                "jt.id, " & _
                "jt.nm job_type, " & _
                "m.deleted_flg, " & _
                "date(m.register_time), " & _
                "m.update_time " & _
            "FROM member m " & _
            "INNER JOIN member_type mt ON m.member_type_id=mt.id " & _
            "INNER JOIN firm_type ft ON m.firm_type_id=ft.id " & _
            "INNER JOIN job_type jt ON m.job_type_id=jt.id " & _
            "WHERE deleted_flg=0 %%__CONDITIONS__%% " & _
            "ORDER BY m.member_id"
        ' Index 6 is the job_type name and 8 is the registration date, skipping jt.id and
        ' deleted_flg.
        gDisplayRowNames.AddRange(New String() {"ID", "名前", "区分", "組織", "業種・職種", "登録日"})
        gDisplayRowWidths.AddRange(New Integer() {40, 140, 50, 50, 80, 110})
        gDisplayRowIndices.AddRange(New Integer() {0, 3, 1, 2, 6, 8})
        ' The name condition is built on m.member_nm_kn, the kana reading, not on m.member_nm.
        AddCondition_KanaFirst("名前", "m.member_nm_kn", Nothing)
        ' The member type box lists every member_type row, because this search fixes no type in
        ' its SQL.
        AddCondition_ComboBox_with_SQL("区分", "m.member_type_id", "select id, nm from member_type order by id", Nothing)
        AddCondition_ComboBox_with_SQL("組織", "m.firm_type_id", "select id, nm from firm_type order by id", Nothing)
        AddCondition_ComboBox_with_SQL("業種・職種", "m.job_type_id", "select id, nm from job_type order by id", Nothing)
        ' The column expression is date(m.register_time), so the time of day is stripped before
        ' the value is compared with the interval.
        AddCondition_DateInterval("登録日", "date(m.register_time)", New Date(1990, 1, 1), Date.Today)
        AddCondition_FreeWords("フリーワード", New String() {"m.member_nm", "m.member_nm_kn", " mt.nm", " ft.nm", "jt.nm"}, Nothing)
    End Sub

    ''' <summary>
    ''' Customer search: the member type is fixed in the SQL, so no type condition is registered,
    ''' and rows with option_int_n_01 set are left out. Member type is not joined, so neither the
    ''' select list nor the free words use mt.
    ''' </summary>
    Public Sub SetForMember_Tokuisaki(ByVal positionBaseControl As System.Windows.Forms.Control)
        Me.Text = "得意先選択"
        gButtonControl = positionBaseControl
        ' Only type 2 members are listed here, sorted by kana and then by id so that equal
        ' readings keep a fixed order.
        gSQL = "" & _
                "SELECT " & _
                "m.member_id, " & _
                "m.firm_type_id, ft.nm, m.member_nm, m.member_nm_kn, " & _
                "jt.id, jt.nm job_type, m.deleted_flg, date(m.register_time), m.update_time " & _
            "FROM member m " & _
            "INNER JOIN firm_type ft ON m.firm_type_id=ft.id " & _
            "INNER JOIN job_type jt ON m.job_type_id=jt.id " & _
            "WHERE m.member_type_id=2/*得意先*/ and deleted_flg=0 and m.option_int_n_01 is NULL %%__CONDITIONS__%% " & _
            "ORDER BY m.member_nm_kn, m.member_id"
        gDisplayRowNames.AddRange(New String() {"ID", "得意先名ふりがな", "得意先名", "組織区分", "業種・職種", "登録日"})
        gDisplayRowWidths.AddRange(New Integer() {0, 180, 240, 50, 80, 110})
        ' The kana reading (4) comes before the name (3), so the first visible column is the same
        ' key that the ORDER BY sorts on.
        gDisplayRowIndices.AddRange(New Integer() {0, 4, 3, 2, 6, 8})
        AddCondition_KanaFirst("得意先名", "m.member_nm_kn", Nothing)
        AddCondition_ComboBox_with_SQL("組織区分", "m.firm_type_id", "select id, nm from firm_type order by id", Nothing)
        AddCondition_ComboBox_with_SQL("業種・職種", "m.job_type_id", "select id, nm from job_type order by id", Nothing)
        AddCondition_DateInterval("登録日", "date(m.register_time)", New Date(1990, 1, 1), Date.Today)
        ' The free words cover the name, the reading, the firm type name and the job type name.
        AddCondition_FreeWords("フリーワード", New String() {"m.member_nm", "m.member_nm_kn", " ft.nm", "jt.nm"}, Nothing)
    End Sub

    ''' <summary>
    ''' Matches the customer search column for column. Only the fixed member_type_id of 3, the title
    ''' and the headings differ, so a change to one search usually needs the same change in the
    ''' other.
    ''' </summary>
    Public Sub SetForMember_Gaityusaki(ByVal positionBaseControl As System.Windows.Forms.Control)
        Me.Text = "外注先選択"
        gButtonControl = positionBaseControl
        ' Only type 3 members are listed here, with the same kana-then-id order as the customer
        ' search.
        gSQL = "" & _
                "SELECT " & _
                "m.member_id, " & _
                "m.firm_type_id, ft.nm, m.member_nm, m.member_nm_kn, " & _
                "jt.id, jt.nm job_type, m.deleted_flg, date(m.register_time), m.update_time " & _
            "FROM member m " & _
            "INNER JOIN firm_type ft ON m.firm_type_id=ft.id " & _
            "INNER JOIN job_type jt ON m.job_type_id=jt.id " & _
            "WHERE m.member_type_id=3/*外注先*/ and deleted_flg=0 and m.option_int_n_01 is NULL %%__CONDITIONS__%% " & _
            "ORDER BY m.member_nm_kn, m.member_id"
        gDisplayRowNames.AddRange(New String() {"ID", "外注先名ふりがな", "外注先名", "組織区分", "業種・職種", "登録日"})
        gDisplayRowWidths.AddRange(New Integer() {0, 180, 240, 50, 80, 110})
        gDisplayRowIndices.AddRange(New Integer() {0, 4, 3, 2, 6, 8})
        AddCondition_KanaFirst("外注先名", "m.member_nm_kn", Nothing)
        AddCondition_ComboBox_with_SQL("組織区分", "m.firm_type_id", "select id, nm from firm_type order by id", Nothing)
        AddCondition_ComboBox_with_SQL("業種・職種", "m.job_type_id", "select id, nm from job_type order by id", Nothing)
        AddCondition_DateInterval("登録日", "date(m.register_time)", New Date(1990, 1, 1), Date.Today)
        AddCondition_FreeWords("フリーワード", New String() {"m.member_nm", "m.member_nm_kn", " ft.nm", "jt.nm"}, Nothing)
    End Sub

    ''' <summary>
    ''' Worker search: member_type is joined here because its name fills the 区分 column and the free
    ''' words. day_pay (select position 5) appears only in this layout.
    ''' </summary>
    Public Sub SetForMember_Worker(ByVal positionBaseControl As System.Windows.Forms.Control)
        Me.Text = "作業員選択"
        gButtonControl = positionBaseControl
        ' The base query admits member types 1 and 3, and the radio list below offers exactly
        ' those two ids, so every choice can match rows.
        gSQL = "" & _
                "SELECT " & _
                "m.member_id, mt.nm, ft.nm, m.member_nm, m.member_nm_kn, m.day_pay, jt.id, jt.nm job_type_id, m.deleted_flg, date(m.register_time), m.update_time " & _
            "FROM member m " & _
            "INNER JOIN member_type mt ON m.member_type_id=mt.id " & _
            "INNER JOIN firm_type ft ON m.firm_type_id=ft.id " & _
            "INNER JOIN job_type jt ON m.job_type_id=jt.id " & _
            "WHERE m.member_type_id in (1/*従業員*/,3/*外注先*/) and deleted_flg=0 and m.option_int_n_01 is NULL %%__CONDITIONS__%% " & _
            "ORDER BY m.member_nm_kn, m.member_id"
        ' The headings begin with the job type rather than an ID, so member_id is selected first
        ' but shown in no column.
        gDisplayRowNames.AddRange(New String() {"業種・職種", "区分", "作業員名", "日給", "組織", "登録日"})
        gDisplayRowWidths.AddRange(New Integer() {80, 50, 140, 60, 50, 80})
        ' This layout has no ID column. Index 7 is jt.nm under the job heading and 9 is the
        ' registration date.
        gDisplayRowIndices.AddRange(New Integer() {7, 1, 3, 5, 2, 9})
        AddCondition_KanaFirst("作業員名", "m.member_nm_kn", Nothing)
        AddCondition_RadioButton_with_SQL("区分", "m.member_type_id", "select id, nm from member_type where id in (1/*従業員*/,3/*外注先*/) order by id", Nothing)
        AddCondition_ComboBox_with_SQL("組織", "m.firm_type_id", "select id, nm from firm_type order by id", Nothing)
        AddCondition_ComboBox_with_SQL("業種・職種", "m.job_type_id", "select id, nm from job_type order by id", Nothing)
        AddCondition_DateInterval("登録日", "date(m.register_time)", New Date(1990, 1, 1), Date.Today)
        AddCondition_FreeWords("フリーワード", New String() {"m.member_nm", "m.member_nm_kn", " mt.nm", " ft.nm", "jt.nm"}, Nothing)
    End Sub

    ''' <summary>
    ''' Material search with a left join on material_type, so a material whose type row is missing
    ''' still appears with a null type name. The inner join on unit drops any material without a
    ''' matching unit. Rows are sorted by type id and then by material id.
    ''' </summary>
    Public Sub _SetForMaterial(ByVal positionBaseControl As System.Windows.Forms.Control)
        Me.Text = "材料選択"
        gButtonControl = positionBaseControl
        gSQL = "" & _
                "SELECT " & _
                    "m.material_id, m.material_type_id, mat.nm, m.material_nm, m.material_unit_id, ut.nm, m.material_cost, m.deleted_flg, date(m.register_time), m.update_time " & _
                "FROM material m " & _
                "LEFT OUTER JOIN material_type mat ON m.material_type_id=mat.id " & _
                "INNER JOIN unit ut ON m.material_unit_id=ut.id " & _
                "WHERE deleted_flg=0 %%__CONDITIONS__%% " & _
                "ORDER BY mat.id, m.material_id"
        gDisplayRowNames.AddRange(New String() {"ID", "材料名", "材料区分", "単位", "原価", "登録日"})
        gDisplayRowWidths.AddRange(New Integer() {40, 140, 70, 50, 50, 110})
        ' The unit name at position 5 is shown, not the unit id at 4. Cost comes from
        ' material_cost at 6, and the date from position 8 skips deleted_flg at 7.
        gDisplayRowIndices.AddRange(New Integer() {0, 3, 2, 5, 6, 8})
        AddCondition_ComboBox_with_SQL("材料区分", "m.material_type_id", "select id, nm from material_type order by id", Nothing)
        ' Cost is limited to 0 to 9,999,999, passed as Long like the bounds of every other
        ' NumberInterval call.
        AddCondition_NumberInterval("原価", "m.material_cost", 0L, 9999999L)
        AddCondition_DateInterval("登録日", "date(m.register_time)", New Date(1990, 1, 1), Date.Today)
        AddCondition_FreeWords("フリーワード", New String() {"m.material_nm", "mat.nm"}, Nothing)
    End Sub

    ''' <summary>
    ''' Lists non-deleted received orders, with per-row money figures computed by correlated
    ''' subqueries: the total of live additions, the cash balance, the unallocated rest, and the
    ''' contractors on the order. Customer and status are inner joins, so an order whose customer is
    ''' deleted or whose status id has no row is left out. Work type is a left join.
    ''' </summary>
    Public Sub SetForInOrderFilter(ByVal positionBaseControl As System.Windows.Forms.Control)
        Me.Text = "受注工事検索"
        ' Among these Set methods, only this one sets gDisplayResult, and it sets it to False.
        gDisplayResult = False
        gButtonControl = positionBaseControl

        ' Conditions go in HAVING, not WHERE, so that they can use the select aliases such as
        ' sum_add_price, residual_amount, om_member_nm and construction_type. The 1=1 keeps HAVING
        ' valid when the placeholder is empty.
        gSQL = "" & _
            "SELECT " & _
                "io.in_order_id, " & _
                "io.work_type_id, " & _
                "wt.nm wt_nm, " & _
                "ost.id, ost.nm status_nm, " & _
                "io.in_order_nm, " & _
                "im.member_nm, im.member_nm_kn, " & _
                "io.in_order_dt, " & _
                "io.person_nm, " & _
                "io.option_int_01 io_option_int_01, " & _
                "coalesce(io.option_int_n_01,0) io_option_int_n_01, " & _
                " " & _
                "((select sum(ioaa.add_in_price) from in_order_add ioaa where io.in_order_id=ioaa.in_order_id and ioaa.deleted_flg=0) - io.option_int_01 - coalesce(io.option_int_n_01,0)) residual_amount, " & _
                "   (" & _
                    "        select group_concat(om.member_nm separator ',')" & _
                    "        from member om" & _
                    "        inner join outside_order oo on om.member_id=oo.member_id" & _
                    "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" & _
                "    ) om_member_nm, " & _
                "   (" & _
                    "        select group_concat(om.member_nm_kn separator ',')" & _
                    "        from member om" & _
                    "        inner join outside_order oo on om.member_id=oo.member_id" & _
                    "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" & _
                "    ) om_member_nm_kn, " & _
                vbTab & "coalesce((select sum(ioa.add_in_price) " & _
                    vbTab & vbTab & "from in_order_add ioa where ioa.in_order_id=io.in_order_id and ioa.deleted_flg=0),0) sum_add_price, " & _
                vbTab & vbTab & "coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " & _
                    vbTab & vbTab & "from in_cash_report icr where icr.in_order_id=io.in_order_id " & _
                    vbTab & vbTab & "and icr.deleted_flg=0),0) sum_cash, " & _
                "io.deleted_flg, date(io.register_time), io.update_time, io.remarks, " & _
                "io.in_order_display_no, " & _
                "(case when (io.option_int_01>0 and io.option_int_n_01>0) then ('3') " & _
                "when (io.option_int_01>0) then ('1') " & _
                "when (io.option_int_n_01>0) then ('2') else ('0') end) construction_type " & _
            "FROM in_order io " & _
            "INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0 " & _
            "INNER JOIN order_status_type ost on io.in_order_status_id=ost.id  " & _
            "LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id " & _
            "WHERE io.deleted_flg=0 " & _
            "HAVING 1=1 %%__CONDITIONS__%% " & _
            "ORDER BY io.in_order_dt desc"

        gDisplayRowNames.AddRange(New String() {
            "ID",
            "工事No",
            "契約日",
            "状態",
            "工事名",
            "得意先名",
            "受注合計",
            "入金合計"})
        gDisplayRowWidths.AddRange(New Integer() {
            0,
            60,
            80,
            80,
            140,
            100,
            90,
            90})
        gDisplayRowIndices.AddRange(New Integer() {
            0,
            12,
            7,
            4,
            5,
            6,
            10,
            11
            })

        AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        ' Worked construction_type values: allocations of 100 and 0 give '1', and 100 and 50 give
        ' '3'. When option_int_n_01 is null its comparison is not true, so 100 and null give '1'
        ' and 0 and null give '0'.
        AddCondition_ComboBox_with_SQL("区分", "io.work_type_id", "select id, nm from work_type order by id", Nothing)
        ' construction_type is '1' for main work only, '2' for outside work only, '3' for both and
        ' '0' for neither. Each value joins two codes with ',' so it reads as the list '1','3'
        ' once it is put between quotes. An order with both allocations shows under either choice.
        AddCondition_ComboBox_with_Array("外注区分", "construction_type", New String() {
            "本体工事",
            "外注工事"},
            New String() {
            "1','3",
            "2','3"}, Nothing)
        AddCondition_DateInterval("契約日", "io.in_order_dt", New Date(1990, 1, 1), Date.Today)
        ' These bounds exceed the Int32 range, so the interval takes Long values.
        AddCondition_NumberInterval("契約金額", "sum_add_price", 0L, 9999999999L)
        ' sum_cash is the sum of in_cash_in_price minus in_cash_out_price over the order's
        ' non-deleted cash reports, coalesced to 0. Receipts of 300,000 with payouts of 20,000
        ' give 280,000, and an order with no reports gives 0 rather than null.
        AddCondition_NumberInterval("入金金額", "sum_cash", 0L, 9999999999L)
        ' io_option_int_01 is the main-work allocation exactly as stored. The outside allocation
        ' next to it is coalesced to 0, so an order with no outside allocation filters as 0.
        AddCondition_NumberInterval("本体工事割当額", "io_option_int_01", 0L, 9999999999L)
        ' residual_amount subtracts both allocations from the total of live additions. Additions
        ' of 1,000,000 and 500,000 with allocations of 1,000,000 and null give 1,500,000 −
        ' 1,000,000 − 0 = 500,000. That sum is not coalesced, so an order with no live additions
        ' gets a null residual_amount, while sum_add_price shows 0.
        AddCondition_NumberInterval("外注工事割当額", "io_option_int_n_01", 0L, 9999999999L)
        ' The lower bound is negative because the allocations can exceed the contract total, which
        ' makes residual_amount below zero.
        AddCondition_NumberInterval("未割当額", "residual_amount", -9999999999L, 9999999999L)
        ' om_member_nm and om_member_nm_kn are comma-joined lists of the non-deleted contractors
        ' on the order's non-deleted outside orders, so a word that matches any one contractor
        ' finds the order. An order with no contractors has null in both and can match only
        ' through its other columns.
        AddCondition_FreeWords("フリーワード", New String() {
            "io.in_order_nm",
            "wt.nm",
            "im.member_nm",
            "im.member_nm_kn",
            "io.person_nm",
            "io.remarks",
            "om_member_nm",
            "om_member_nm_kn"
        }, Nothing)
    End Sub

    ''' <summary>
    ''' Cash ledger search. The derived table t unions customer cash reports, whose member comes
    ''' from the received order, with contractor cash reports, whose member comes from the outside
    ''' order. Both sides are renamed to the same eight columns, so one list shows the entries of
    ''' both. A UNION without ALL removes rows that are equal in all eight columns. The outer
    ''' work_type join is inner, so an order with no matching work type is left out here, unlike the
    ''' left joins in the other searches.
    ''' </summary>
    Public Sub SetForCashReport(ByVal positionBaseControl As System.Windows.Forms.Control)
        Me.Text = "工事出納帳検索"
        gButtonControl = positionBaseControl
        ' This query has no WHERE of its own, so this placeholder stands where the whole WHERE
        ' clause belongs, unlike %%__CONDITIONS__%%.
        gSQL = "" & _
        "select" & vbTab & _
            "t.cash_report_id, io.in_order_id, io.work_type_id, wt.nm, io.in_order_nm, " & _
            "m.member_id, m.member_nm, m.member_nm_kn, " & _
            "t.cash_dt, t.cash_in_price, t.cash_out_price, t.remarks, t.update_time, io.in_order_display_no " & _
        "from " & _
            "((select icr.in_cash_report_id cash_report_id, io.in_order_id, io.member_id, icr.in_cash_dt cash_dt, icr.in_cash_in_price cash_in_price, icr.in_cash_out_price cash_out_price, icr.remarks, icr.update_time " & _
            "from " & _
                "in_order io " & _
            "inner join in_cash_report icr on io.in_order_id=icr.in_order_id and icr.deleted_flg=0 " & _
            ") " & _
            "union" & _
            "(select ocr.os_cash_report_id cash_report_id, io.in_order_id, oo.member_id, ocr.os_cash_dt cash_dt, ocr.os_cash_in_price cash_in_price, ocr.os_cash_out_price cash_out_price, ocr.remarks, ocr.update_time " & _
            "from " & _
                "in_order io " & _
            "inner join outside_order oo on io.in_order_id=oo.in_order_id " & _
            "inner join outside_cash_report ocr on oo.os_order_id=ocr.os_order_id and ocr.deleted_flg=0 " & _
            ")" & _
            ") t " & _
        "inner join in_order io on t.in_order_id=io.in_order_id " & _
        "inner join member m on t.member_id=m.member_id " & _
        "inner join work_type wt on io.work_type_id=wt.id " & _
        "%%__WHERE_AND_CONDITIONS__%% " & _
        "order by t.cash_dt desc, t.update_time desc, t.cash_report_id desc "
        gDisplayRowNames.AddRange(New String() {
        "ID",
        "工事No",
        "工事名",
        "工事区分",
        "入出金先名",
        "入出金日",
        "入金額",
        "出金額",
        "備考"})
        gDisplayRowWidths.AddRange(New Integer() {
            0,
            60,
            140,
            50,
            100,
            80,
            80,
            80,
            100})
        ' The indices point into the outer select list, which picks t's columns again alongside
        ' io, m and wt. Index 13 is io.in_order_display_no, which comes last in that list.
        gDisplayRowIndices.AddRange(New Integer() {
            0,
            13,
            4,
            3,
            6,
            8,
            9,
            10,
            11
        })
        ' The order number is matched through io, the received order joined again outside t, so
        ' every entry of a matching order is listed.
        AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        AddCondition_ComboBox_with_SQL("工事区分", "io.work_type_id", "select id, nm from work_type order by id", Nothing)
        ' The expression yields the label text itself, so each value equals its label. Only
        ' outside orders that are not deleted make a job count as outside work.
        AddCondition_RadioButton_with_Array("外注区分", "(case when (select count(*) from outside_order oo where oo.in_order_id=t.in_order_id and oo.deleted_flg=0) >= 1 then '外注工事' else '本体工事' end)", New String() {"本体工事", "外注工事"}, New String() {"本体工事", "外注工事"}, Nothing)
        ' m is the customer for in-cash entries and the contractor for outside entries, so this
        ' reading filter narrows by whichever party an entry belongs to.
        AddCondition_KanaFirst("入出金先名", "m.member_nm_kn", Nothing)
        ' cash_dt is unqualified and resolves to t.cash_dt, the only source of that column.
        AddCondition_DateInterval("入出金日", "cash_dt", New Date(1990, 1, 1), Date.Today)
        ' t.remarks is the remark of the cash entry itself, not the remark of the received order.
        AddCondition_FreeWords("フリーワード", New String() {"io.in_order_nm", "wt.nm", "m.member_nm", "m.member_nm_kn", "t.remarks"}, Nothing)
    End Sub

    ''' <summary>
    ''' Material search with inner joins on type and unit, so a material appears only when both rows
    ''' exist, and rows with option_int_n_01 set are left out. The select list carries all ten price
    ''' columns and option_int_01 as display_order, which the ORDER BY uses but no column shows.
    ''' </summary>
    Public Sub SetForMaterial(ByVal positionBaseControl As System.Windows.Forms.Control)
        Me.Text = "材料選択"
        gButtonControl = positionBaseControl
        ' The rows are sorted by option_int_01 as display_order, and ties fall back to
        ' material_id.
        gSQL = "" & _
        "select m.material_id, m.material_nm, m.material_type_id, t.nm, m.material_unit_id, u.nm unit_name, m.material_cost, date(m.register_time), m.remarks, m.price_1, m.price_2, m.price_3, m.price_4, m.price_5, m.price_6, m.price_7, m.price_8, m.price_9, m.price_10, m.option_int_01 display_order from material m  inner join material_type t on m.material_type_id=t.id  inner join unit u on m.material_unit_id=u.id  where deleted_flg=0 and option_int_n_01 is NULL %%__CONDITIONS__%% order by display_order, m.material_id"
        gDisplayRowNames.AddRange(New String() {
            "材料区分",
            "材料名",
            "原価",
            "価格1",
            "価格2",
            "価格3",
            "価格4",
            "価格5",
            "価格6",
            "価格7",
            "価格8",
            "価格9",
            "価格10",
            "登録日",
            "備考"})
        ' Fifteen widths, one for each of the fifteen headings above. The price columns share one
        ' narrow width.
        gDisplayRowWidths.AddRange(New Integer() {
            70,
            170,
            50,
            50,
            50,
            50,
            50,
            50,
            50,
            50,
            50,
            50,
            50,
            80,
            100})
        ' Positions 9 to 18 are price_1 to price_10 in order. The registration date (7) and
        ' remarks (8) come after them on screen.
        gDisplayRowIndices.AddRange(New Integer() {
            3,
            1,
            6,
            9,
            10,
            11,
            12,
            13,
            14,
            15,
            16,
            17,
            18,
            7,
            8
        })
        AddCondition_ComboBox_with_SQL("材料区分", "m.material_type_id", "select id, nm from material_type order by id", Nothing)
        ' Cost accepts up to seven digits, while the money filters on orders go to ten.
        AddCondition_NumberInterval("原価", "m.material_cost", 0L, 9999999L)
        AddCondition_DateInterval("登録日", "date(m.register_time)", New Date(1990, 1, 1), Date.Today)
        ' The free words here include m.remarks, which the material search that uses a left join
        ' on material_type does not search.
        AddCondition_FreeWords("フリーワード", New String() {"m.material_nm", "t.nm", "m.remarks"}, Nothing)

    End Sub

#End Region

End Class
