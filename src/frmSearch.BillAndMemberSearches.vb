' Sets up the shared search form for one kind of lookup per method. Each setup sets the window
' title, stores the calling control in gButtonControl, assigns a SELECT template to gSQL and
' registers search conditions through the AddCondition_ helpers. Each condition gets raw column
' expressions that must be valid under that query's table aliases. gDisplayRowNames,
' gDisplayRowWidths and gDisplayRowIndices are parallel lists with one entry per grid column, and
' each index picks a 0-based position in the SELECT list. Only SetForMemberEx and SetForMaterialEx
' clear those lists and gConditions before filling them, so calling any other setup twice on one
' instance appends a second set.
Partial Public Class frmSearch
    Inherits Form

#Region "請求情報検索(得意先)"
    Public Sub SetForBillRegister(ByVal positionBaseControl As Control)
        Me.Text = "請求情報検索"

        Me.gButtonControl = positionBaseControl
        ' The order of the select list matters because gDisplayRowIndices refers to its columns by
        ' position, so inserting or removing a column here shifts every later index. The bill
        ' column is unit_price times count plus tax, with a null tax counted as 0. For example,
        ' unit_price 1200 and count 3 with no tax gives 3600, and with tax 360 it gives 3960.
        ' count_u joins the quantity and the unit name into one text value.
        Me.gSQL = "select s.sales_id, io.in_order_id, io.in_order_nm, io.work_type_id, wt.nm, s.material_id, " &
                    "m.material_nm, mt.id, mt.nm, im.member_id, im.member_nm, im.member_nm_kn, " &
                    "sm.member_id, sm.member_nm, sm.member_nm_kn, " &
                    "s.sales_dt, s.unit_cost, s.unit_price, concat(cast(s.count as char), u.nm) count_u, " &
                    "(s.unit_price * s.count + (case when s.tax is null then 0 else s.tax end)) bill, " &
                    "s.remarks, " &
                    "io.in_order_display_no " &
                    "from sales s " &
                    "inner join in_order io on s.in_order_id=io.in_order_id " &
                    "inner join work_type wt on io.work_type_id=wt.id " &
                    "inner join member im on io.member_id=im.member_id " &
                    "inner join member sm on s.member_id=sm.member_id " &
                    "inner join material m on s.material_id=m.material_id " &
                    "inner join material_type mt on m.material_type_id=mt.id " &
                    "inner join unit u on m.material_unit_id=u.id " &
                    "where s.deleted_flg=0 %%__CONDITIONS__%% " &
                    "order by s.sales_dt desc, s.sales_id desc"
        Me.gDisplayRowNames.AddRange(
            New String() {
                "ID", "販売日", "工事No", "工事名", "工事区分", "得意先名", "請求先名", "材料名", "材料区分", "数量",
                "原単価", "売単価", "請求金額", "備考"
            })
        Me.gDisplayRowWidths.AddRange(New Int32() {0, 80, 60, 140, 50, 100, 100, 80, 60, 80, 60, 60, 100, 100})
        ' Each index maps the heading at the same position to a SELECT column: 15 is s.sales_dt
        ' under 販売日, 21 is io.in_order_display_no under 工事No and 19 is the computed bill under
        ' 請求金額. All three lists hold 14 entries and are kept the same length.
        Me.gDisplayRowIndices.AddRange(
            New Int32() {0, 15, 21, 2, 4, 10, 13, 6, 8, 18, 16, 17, 19, 20})

        Me.AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        Me.AddCondition_ComboBox_with_SQL("工事区分", "io.work_type_id", "select id, nm from work_type order by id", Nothing)
        ' The two kana conditions target different member aliases: im is the customer joined
        ' through the order, and sm is the member joined directly on the sales row.
        Me.AddCondition_KanaFirst("得意先名", "im.member_nm_kn", Nothing)
        Me.AddCondition_KanaFirst("請求先名", "sm.member_nm_kn", Nothing)
        Me.AddCondition_ComboBox_with_SQL("材料区分", "m.material_type_id", "select id, nm from material_type order by id", Nothing)

        ' The default range runs from the fixed 1990 start to Date.Today, as evaluated when this
        ' setup runs.
        Me.AddCondition_DateInterval("販売日", "s.sales_dt", New Date(1990, 1, 1), Date.Today)

        ' The full bill formula is repeated instead of the alias bill because SQL does not allow a
        ' select alias in a WHERE clause, so this text must change whenever the select-list
        ' formula changes. The upper bound 9999999999 exceeds Int32, hence the Long literals.
        Me.AddCondition_NumberInterval("請求金額", "(s.unit_price * s.count + (case when s.tax is null then 0 else s.tax end))", 0L, 9999999999L)

        Me.AddCondition_FreeWords("フリーワード",
                                  New String() {"io.in_order_nm", "wt.nm", "im.member_nm", "im.member_nm_kn",
                                                "sm.member_nm", "sm.member_nm_kn", "m.material_nm", "s.remarks"}, Nothing)
    End Sub
#End Region

#Region "請求書検請求書検索(得意先)"
    Public Sub SetForBill(ByVal positionBaseControl As Control)
        Me.Text = "請求書検索"
        Me.gButtonControl = positionBaseControl
        ' pre_left is the previous bill minus what was received, and bill adds this month's sales
        ' and tax, with a null tax counted as 0. For example, pre_bill 50000 and pre_receive 30000
        ' give pre_left 20000, and adding sales 10000 and tax 1000 makes bill 31000.
        Me.gSQL = "select b.bill_id, b.member_id, m.member_nm, m.member_nm_kn, b.bill_close_dt, b.bill_dt, " &
                  "b.bill_no, b.pre_bill, b.pre_receive, (b.pre_bill - b.pre_receive) pre_left, b.sales, " &
                  "(case when b.tax is null then 0 else b.tax end), " &
                  "(b.pre_bill - b.pre_receive + b.sales + (case when b.tax is null then 0 else b.tax end)) bill, " &
                  "b.remarks from bill b inner join member m on b.member_id=m.member_id " &
                  "where b.deleted_flg=0 %%__CONDITIONS__%% order by b.bill_dt desc, b.bill_id desc"
        Me.gDisplayRowNames.AddRange(
            New String() {
                "ID", "対象締日", "請求日", "請求書ＮＯ", "請求先名", "前月請求額", "前月入金額", "前月分繰越額",
                "当月売上額", "当月消費税", "当月請求額", "備考"
            })
        Me.gDisplayRowWidths.AddRange(New Int32() {40, 80, 80, 80, 100, 100, 100, 100, 100, 100, 100, 100})
        ' Index 4 (bill_close_dt) comes before 5 (bill_dt) to match the headings 対象締日 then 請求日,
        ' and 2 puts member_nm under 請求先名. Index 11 is the tax expression and 12 the computed
        ' bill.
        Me.gDisplayRowIndices.AddRange(New Int32() {0, 4, 5, 6, 2, 7, 8, 9, 10, 11, 12, 13})

        Me.AddCondition_KanaFirst("請求先名", "m.member_nm_kn", Nothing)
        Me.AddCondition_DateInterval("請求日", "b.bill_dt", New Date(1990, 1, 1), Date.Today)
        Me.AddCondition_DateInterval("対象締日", "b.bill_close_dt", New Date(1990, 1, 1), Date.Today)
        ' This repeats the select-list bill formula for the same alias reason as the sales search,
        ' so both copies must change together.
        Me.AddCondition_NumberInterval("請求金額", "(b.pre_bill - b.pre_receive + b.sales + (case when b.tax is null then 0 else b.tax end))", 0L, 9999999999L)
        Me.AddCondition_FreeWords("フリーワード",
                                  New String() {"m.member_nm", "m.member_nm_kn", "b.bill_no", "b.remarks"}, Nothing)
    End Sub
#End Region

#Region "使用材料数量表(登録)検索"
    Public Sub SetForSalesPlan01(ByVal positionBaseControl As Control)
        Me.Text = "使用材料数量表(登録)検索"
        Me.gButtonControl = positionBaseControl
        ' The query, headings, column map and conditions are the same as in SetForBill and only
        ' the window title differs, so an edit to one method does not carry over to the other.
        Me.gSQL = "select b.bill_id, b.member_id, m.member_nm, m.member_nm_kn, b.bill_close_dt, b.bill_dt, " &
                  "b.bill_no, b.pre_bill, b.pre_receive, (b.pre_bill - b.pre_receive) pre_left, b.sales, " &
                  "(case when b.tax is null then 0 else b.tax end), " &
                  "(b.pre_bill - b.pre_receive + b.sales + (case when b.tax is null then 0 else b.tax end)) bill, " &
                  "b.remarks from bill b inner join member m on b.member_id=m.member_id " &
                  "where b.deleted_flg=0 %%__CONDITIONS__%% order by b.bill_dt desc, b.bill_id desc"
        Me.gDisplayRowNames.AddRange(
            New String() {
                "ID", "対象締日", "請求日", "請求書ＮＯ", "請求先名", "前月請求額", "前月入金額", "前月分繰越額",
                "当月売上額", "当月消費税", "当月請求額", "備考"
            })
        Me.gDisplayRowWidths.AddRange(New Int32() {40, 80, 80, 80, 100, 100, 100, 100, 100, 100, 100, 100})
        Me.gDisplayRowIndices.AddRange(New Int32() {0, 4, 5, 6, 2, 7, 8, 9, 10, 11, 12, 13})

        Me.AddCondition_KanaFirst("請求先名", "m.member_nm_kn", Nothing)
        Me.AddCondition_DateInterval("請求日", "b.bill_dt", New Date(1990, 1, 1), Date.Today)
        Me.AddCondition_DateInterval("対象締日", "b.bill_close_dt", New Date(1990, 1, 1), Date.Today)
        Me.AddCondition_NumberInterval("請求金額", "(b.pre_bill - b.pre_receive + b.sales + (case when b.tax is null then 0 else b.tax end))", 0L, 9999999999L)
        Me.AddCondition_FreeWords("フリーワード",
                                  New String() {"m.member_nm", "m.member_nm_kn", "b.bill_no", "b.remarks"}, Nothing)
    End Sub
#End Region

#Region "ラベル宛名検索"
    Public Sub SetForLabelPrint(ByVal positionBaseControl As Control)
        Me.Text = "ラベル宛名検索"
        Me.gButtonControl = positionBaseControl
        ' label_address is left-joined with its deleted_flg test in the ON clause, so members
        ' without a live label row still appear; moving that test to WHERE would drop them. MySQL
        ' concat returns NULL when any argument is NULL, so l_address is NULL for such members and
        ' also whenever any single address part is NULL.
        Me.gSQL = "select m.member_id, mt.nm, ft.nm, m.member_nm, m.member_nm_kn, " &
                  "m.job_type, m.deleted_flg, date(m.register_time), m.update_time, " &
                  "concat('(', l.name1, l.name2, ') 〒', l.post_cd, ' ', l.address1, l.address2) l_address from member m " &
                  "left outer join label_address l on m.member_id=l.member_id and l.deleted_flg=0 " &
                  "inner join member_type mt on m.member_type_id=mt.id " &
                  "inner join firm_type ft on m.firm_type_id=ft.id " &
                  "where m.deleted_flg=0 %%__CONDITIONS__%% order by m.member_id"
        Me.gDisplayRowNames.AddRange(New String() {"ID", "名前", "区分", "組織", "業種・職種", "登録日", "宛名"})
        Me.gDisplayRowWidths.AddRange(New Int32() {40, 140, 50, 50, 80, 110, 400})
        ' Index 1 is the member_type name and 2 the firm_type name, matching 区分 and 組織, while 9 is
        ' the composed l_address under 宛名.
        Me.gDisplayRowIndices.AddRange(New Int32() {0, 3, 1, 2, 5, 7, 9})

        Me.AddCondition_KanaFirst("名前", "m.member_nm_kn", Nothing)
        Me.AddCondition_ComboBox_with_SQL("区分", "m.member_type_id", "select id, nm from member_type order by id", Nothing)
        Me.AddCondition_ComboBox_with_SQL("組織", "m.firm_type_id", "select id, nm from firm_type order by id", Nothing)
        Me.AddCondition_ComboBox_with_SQL("業種・職種", "m.job_type", "select id, nm from job_type order by id", Nothing)
        Me.AddCondition_DateInterval("登録日", "date(m.register_time)", New Date(1990, 1, 1), Date.Today)
        ' The label_address columns among these free words are NULL for members that have no live
        ' label row.
        Me.AddCondition_FreeWords("フリーワード",
                                  New String() {"m.member_nm", "m.member_nm_kn", " mt.nm", " ft.nm", "m.job_type",
                                                "l.post_cd", "l.address1", "l.address2", "l.name1", "l.name2"}, Nothing)
    End Sub
#End Region

#Region "受注工事選択(請求書発行用)"
    Public Sub SetForInOrderEx(ByVal positionBaseControl As Control)
        Me.Text = "受注工事選択"
        Me.gDisplayResult = False
        Me.gButtonControl = positionBaseControl
        ' Conditions follow HAVING 1=1 instead of WHERE. In MySQL, HAVING without GROUP BY filters
        ' result rows and may refer to select aliases, and 1=1 filters nothing by itself.
        ' residual_amount is the sum of live in_order_add prices minus option_int_01 and
        ' option_int_n_01, with a null option_int_n_01 counted as 0. A sum over no rows is NULL
        ' and is not coalesced here, so residual_amount is NULL for orders without additions,
        ' unlike sum_add_price. For example, additions of 500000 with option_int_01 200000 and no
        ' option_int_n_01 give 300000.
        Me.gSQL = "SELECT io.in_order_id, io.work_type_id, wt.nm wt_nm, ost.id, ost.nm status_nm, " &
                  "io.in_order_nm, im.member_nm, im.member_nm_kn, io.in_order_dt, io.person_nm, " &
                  "io.option_int_01 io_option_int_01, coalesce(io.option_int_n_01,0) io_option_int_n_01, " &
                  " ((select sum(ioaa.add_in_price) from in_order_add ioaa where io.in_order_id=ioaa.in_order_id " &
                  "and ioaa.deleted_flg=0) - io.option_int_01 - coalesce(io.option_int_n_01,0)) residual_amount, " &
                  "   (        select group_concat(om.member_nm separator ',')        " &
                  "from member om        inner join outside_order oo on om.member_id=oo.member_id        " &
                  "where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0    " &
                  ") om_member_nm,    (        select group_concat(om.member_nm_kn separator ',')        " &
                  "from member om        inner join outside_order oo on om.member_id=oo.member_id        " &
                  "where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0    " &
                  ") om_member_nm_kn, " & vbTab & "coalesce((select sum(ioa.add_in_price) " & vbTab & vbTab &
                  "from in_order_add ioa where ioa.in_order_id=io.in_order_id and ioa.deleted_flg=0),0) sum_add_price, " & vbTab & vbTab &
                  "coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " & vbTab & vbTab &
                  "from in_cash_report icr where icr.in_order_id=io.in_order_id " & vbTab & vbTab &
                  "and icr.deleted_flg=0),0) sum_cash, io.deleted_flg, date(io.register_time), io.update_time, " &
                  "io.remarks, io.in_order_display_no, (case when (io.option_int_01>0 and io.option_int_n_01>0) then " &
                  "('3') when (io.option_int_01>0) then ('1') when (io.option_int_n_01>0) then ('2') else ('0') end) construction_type " &
                  "FROM in_order io " &
                  "INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0 " &
                  "INNER JOIN order_status_type ost on io.in_order_status_id=ost.id " &
                  " LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id " &
                  "WHERE io.deleted_flg=0 HAVING 1=1 %%__CONDITIONS__%% " &
                  "ORDER BY io.in_order_dt desc"
        Me.gDisplayRowNames.AddRange(New String() {"ID", "工事No", "工事名", "区分", "得意先名", "外注先",
                                                   "契約日", "担当者", "備考"})
        Me.gDisplayRowWidths.AddRange(New Int32() {0, 60, 140, 50, 100, 100, 110, 80, 100})
        ' 21 is in_order_display_no and 13 the comma-joined outside-order member names under 外注先.
        ' construction_type at 22 is selected but not shown. It is '3' when option_int_01 and
        ' option_int_n_01 both exceed 0, '1' or '2' when only the first or second does, and '0'
        ' otherwise.
        Me.gDisplayRowIndices.AddRange(New Int32() {0, 21, 5, 2, 6, 13, 8, 9, 20})
        Me.AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        ' work_type is left-joined, so orders without a matching work type still appear, with a
        ' NULL 区分 cell.
        Me.AddCondition_ComboBox_with_SQL("区分", "io.work_type_id", "select id, nm from work_type order by id", Nothing)
        ' The CASE yields 外注工事 when the order has at least one live outside_order row and 本体工事
        ' otherwise. Both arrays hold exactly these two literals in the same order.
        Me.AddCondition_RadioButton_with_Array(
            "外注区分",
            "(case when (select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and " &
            "oo.deleted_flg=0) >= 1 then '外注工事' else '本体工事' end)",
            New String() {"本体工事", "外注工事"}, New String() {"本体工事", "外注工事"}, Nothing)
        Me.AddCondition_DateInterval("契約日", "io.in_order_dt", New Date(1990, 1, 1), Date.Today)
        ' The last free-word target is the comma-joined list of live outside-order member names,
        ' so a word can match an order through any of those members. The list is NULL when the
        ' order has none.
        Me.AddCondition_FreeWords("フリーワード",
                                  New String() _
                                      {
                                          "io.in_order_nm", "wt.nm", "im.member_nm", "io.person_nm", "io.remarks",
                                          "(select group_concat(om.member_nm separator ',') from member om " &
                                          "inner join outside_order oo on om.member_id=oo.member_id where " &
                                          "oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0 " &
                                          "and io.deleted_flg=0)"
                                      }, Nothing)
    End Sub
#End Region

#Region "住所録検索"
    Public Sub SetForMemberEx(ByVal positionBaseControl As Control)
        Me.Text = "住所録検索"
        ' Multi-row selection is turned on only here and in the material search.
        Me.gMultiRowSelect = True

        Me.gDisplayResult = False
        Me.gButtonControl = positionBaseControl
        ' Besides the deleted_flg filter, only members whose option_int_n_01 is NULL are listed.
        ' Ordering by member_nm_kn and then member_id keeps rows with the same reading in a fixed
        ' order. remarks is coalesced to an empty string, so the 備考 column never holds NULL.
        Me.gSQL = "select m.member_id, m.member_nm, t.id, t.nm type_nm, f.id, f.nm firm_nm, " &
                  "j.id, j.nm job_nm, m.register_time, coalesce(m.remarks,'') remarks, " &
                  "m.trading_halt, m.member_nm_kn, member_nm_s, member_nm_kn_s, post_cd, " &
                  "adr_pref, adr_city, adr_town, adr_number, adr_other, birthday, " &
                  "day_pay, closing_day, pay_day_type_id, p.nm pay_day_type_nm, " &
                  "workplace, president, tel1, tel2, tel3, tel4, tel_type1, tel_type2, " &
                  "tel_type3, tel_type4, email1, email2, email_type1, email_type2," &
                  "option_int_01, option_int_n_01, option_float_01, option_float_n_01, " &
                  "option_text, option_text_n_01, deleted_flg, update_time " &
                  "from member m " &
                  "inner join member_type t on t.id=m.member_type_id " &
                  "inner join firm_type f on f.id=m.firm_type_id " &
                  "inner join job_type j on j.id=m.job_type_id " &
                  "inner join pay_day_type p on p.id=m.pay_day_type_id " &
                  "where m.deleted_flg=0 and m.option_int_n_01 is NULL %%__CONDITIONS__%% " &
                  "order by m.member_nm_kn, m.member_id"
        ' Clearing the conditions and all three display lists first means a second call on the
        ' same instance replaces the earlier setup instead of appending to it, which keeps the
        ' lists the same length.
        Me.gConditions.Clear()
        Me.gDisplayRowNames.Clear()
        Me.gDisplayRowWidths.Clear()
        Me.gDisplayRowIndices.Clear()
        Me.gDisplayRowNames.AddRange(
            New String() {"ID", "名前ふりがな", "名前", "区分", "組織", "業種・職種", "登録日", "備考"})
        Me.gDisplayRowWidths.AddRange(New Int32() {0, 60, 140, 50, 50, 80, 110, 100})
        ' 11 is member_nm_kn under 名前ふりがな and 8 is the full register_time timestamp under 登録日,
        ' while the 登録日 condition filters on date(m.register_time).
        Me.gDisplayRowIndices.AddRange(New Int32() {0, 11, 1, 3, 5, 7, 8, 9})
        Me.AddCondition_KanaFirst("名前(頭文字)", "m.member_nm_kn", Nothing)
        ' The 名前 free words cover full and short names in both kanji and kana, separately from the
        ' first-letter kana condition above.
        Me.AddCondition_FreeWords("名前",
                                  New String() {"m.member_nm", "m.member_nm_kn", "m.member_nm_s", "m.member_nm_kn_s"}, Nothing)
        Me.AddCondition_ComboBox_with_SQL("区分", "m.member_type_id", "select id, nm from member_type order by id", Nothing)
        Me.AddCondition_ComboBox_with_SQL("組織", "m.firm_type_id", "select id, nm from firm_type order by id", Nothing)
        Me.AddCondition_ComboBox_with_SQL("業種・職種", "m.job_type_id", "select id, nm from job_type order by id", Nothing)
        Me.AddCondition_DateInterval("登録日", "date(m.register_time)", New Date(1990, 1, 1), Date.Today)
        Me.AddCondition_FreeWords("備考", New String() {"m.remarks"}, Nothing)
    End Sub
#End Region

#Region "材料検索"
    Public Sub SetForMaterialEx(ByVal positionBaseControl As Control)
        Me.Text = "材料検索"
        Me.gMultiRowSelect = True
        Me.gDisplayResult = False
        Me.gButtonControl = positionBaseControl
        ' Ten price columns and display_order are selected, but only material_cost is shown.
        ' register_date is date(register_time) at index 18.
        Me.gSQL = "select m.material_id, m.material_nm, m.material_type_id, t.nm type_nm, " &
                  "m.material_unit_id, u.nm unit_nm, m.material_cost, m.price_1, m.price_2, m.price_3, m.price_4, " &
                  "m.price_5, m.price_6, m.price_7, m.price_8, m.price_9, m.price_10, m.remarks, date(m.register_time) " &
                  "register_date, m.option_int_01 display_order from material m " &
                  "inner join material_type t on m.material_type_id=t.id " &
                  "inner join unit u on m.material_unit_id=u.id " &
                  "where deleted_flg=0 and option_int_n_01 is NULL %%__CONDITIONS__%% " &
                  "order by m.material_type_id, m.material_id"
        ' As in SetForMemberEx, clearing first lets this setup replace any earlier columns and
        ' conditions on the same instance.
        Me.gConditions.Clear()
        Me.gDisplayRowNames.Clear()
        Me.gDisplayRowWidths.Clear()
        Me.gDisplayRowIndices.Clear()
        Me.gDisplayRowNames.AddRange(New String() {"ID", "材料名", "登録日", "分類", "単位", "仕入単価", "備考"})
        Me.gDisplayRowWidths.AddRange(New Int32() {40, 120, 80, 70, 50, 50, 100})
        ' 18 is register_date, 3 the type name, 5 the unit name, 6 material_cost under 仕入単価 and 17
        ' remarks.
        Me.gDisplayRowIndices.AddRange(New Int32() {0, 1, 18, 3, 5, 6, 17})

        Me.AddCondition_FreeWords("材料名", New String() {"m.material_nm"}, Nothing)
        Me.AddCondition_DateInterval("登録日", "date(m.register_time)", New Date(1990, 1, 1), Date.Today)
        Me.AddCondition_ComboBox_with_SQL("分類", "m.material_type_id", "select id, nm from material_type order by id", Nothing)
        Me.AddCondition_ComboBox_with_SQL("単位", "m.material_unit_id", "select id, nm from unit order by id", Nothing)
        ' This uses the same 0 to 9999999999 Long range as the bill conditions, applied directly
        ' to material_cost.
        Me.AddCondition_NumberInterval("仕入単価", "m.material_cost", 0L, 9999999999L)
        Me.AddCondition_FreeWords("備考", New String() {"m.remarks"}, Nothing)
    End Sub
#End Region

End Class
