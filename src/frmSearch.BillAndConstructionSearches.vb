Imports ComTextBox.clsTextBox
Imports CustomComboBox
Imports System.Data.OleDb
Imports System.Text.RegularExpressions


Partial Public Class frmSearch
	Inherits Form

	'######################################################################################
	'### 事前設定（請求登録用）

	'請求登録用の初期設定
	Public Overloads Sub SetForBillRegisterEx(ByVal positionBaseControl As Control, member_id As Integer)

		' Every preset in this class writes the same shared fields (title, selection mode, SQL,
		' columns and conditions), so whichever preset runs last before the search decides what
		' the form shows.
		Me.Text = "材料請求情報検索"
		Me.gMultiRowSelect = True	'複数選択
		Me.gDisplayResult = False	'決定ボタンを表示

		' member_id is an Integer, so String.Format writes it into the query as a plain number.
		' Any literal brace added to this query text must be doubled, or String.Format will throw.
		Me.gButtonControl = positionBaseControl

		'取得するSQL
		Me.gSQL = String.Format("select s.sales_id, s.member_id, m.member_nm, s.in_order_id, io.in_order_nm, s.sales_dt, s.material_id, t.material_nm, " & vbTab & _
 "s.unit_cost, s.unit_price, s.count, t.material_unit_id, u.nm unit_nm, s.tax, s.remarks,   " & _
 " (s.unit_price*s.count) sales_without_tax, (s.unit_price*s.count+s.tax) sales_with_tax,   " & _
 " ((s.unit_price-s.unit_cost)*s.count) gross_profit, (100*(s.unit_price-s.unit_cost)/s.unit_price) gross_profit_rate,   " & _
 " m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, io.in_order_display_no " & vbTab & _
 "from sales s " & vbTab & _
 "inner join in_order io on s.in_order_id=io.in_order_id and io.deleted_flg=0 " & vbTab & _
 "inner join member m on io.member_id=m.member_id and m.deleted_flg=0  " & vbTab & _
 "inner join material t on s.material_id=t.material_id and t.deleted_flg=0 " & vbTab & _
 "inner join unit u on t.material_unit_id=u.id " & vbTab & _
 "where s.deleted_flg=0 and s.member_id={0}   " & _
 " having 1=1 %%__CONDITIONS__%% " & vbTab & _
 "order by s.sales_dt desc, io.in_order_id, t.material_type_id, s.register_time desc, t.material_id", member_id)

		'追加検索条件の設定
		Me.gConditions.Clear()

		'検索結果表示用コラムの設定
		Me.gDisplayRowNames.Clear()
		' All three column lists are cleared before refilling, so calling another preset on the
		' same form does not leave old columns behind.
		Me.gDisplayRowWidths.Clear()
		Me.gDisplayRowIndices.Clear()
		' Names, widths and indices are parallel lists and must keep the same length and order.
		' Each index is a position in the select list: 5 is sales_dt and 22 is
		' in_order_display_no. Adding a column to the select shifts every index after it.
		Me.gDisplayRowNames.AddRange({ _
		 "日付", "工事No", "工事名", "得意先名", "材料名", "数量", "単位", "原単価", "売単価", _
		 "税抜合計", "税込合計", "粗利金額", "粗利率"})
		' The 13 widths line up with the 13 names above, so 日付 gets 70 and 工事No gets 60.
		Me.gDisplayRowWidths.AddRange({ _
		  70, 60, 100, 100, 100, 70, 50, 70, 70, _
		  80, 80, 80, 70})
		' Tracing the rest: 4 is in_order_nm, 2 member_nm, 7 material_nm, 10 count, 12 unit_nm, 8
		' unit_cost, 9 unit_price and 15 to 18 the four computed totals; tax (13) and remarks (14)
		' are fetched but not shown.
		Me.gDisplayRowIndices.AddRange({ _
			5, 22, 4, 2, 7, 10, 12, 8, 9, _
		  15, 16, 17, 18})

		'追加検索条件の設定
		AddCondition_DateInterval("日付", "sales_dt", #1/1/1990#, Date.Today)
		' The end of the date range comes from Date.Today, which is read when this preset runs,
		' not when the search runs.
		AddCondition_FreeWords("工事No", {"io.in_order_display_no"}, Nothing)
		AddCondition_FreeWords("工事名", {"io.in_order_nm"}, Nothing)
		' One free-word condition covers four member name columns, all of which appear in the
		' select list so the HAVING clause can see them.
		AddCondition_FreeWords("得意先名", {"m.member_nm", "m.member_nm_kn", "m.member_nm_s", "m.member_nm_kn_s"}, Nothing)
		AddCondition_FreeWords("材料名", {"t.material_nm"}, Nothing)
		' 9999999999 is past the Integer range, so VB types this literal as Long.
		AddCondition_NumberInterval("数量", "s.count", 0, 9999999999)
		' The combo box is filled from the unit table by id and matches on t.material_unit_id,
		' which is column 11 of the select list.
		AddCondition_ComboBox_with_SQL("単位", "t.material_unit_id", "select id, nm from unit order by id", Nothing)
		AddCondition_NumberInterval("原単価", "s.unit_cost", 0, 9999999999)
		AddCondition_NumberInterval("売単価", "s.unit_price", 0, 9999999999)

		' This filters on a computed alias, which only works because the conditions land in the
		' HAVING clause.
		AddCondition_NumberInterval("税抜合計", "sales_without_tax", 0, 9999999999)

		' sales_with_tax adds s.tax on top of sales_without_tax: a count of 10 at unit_price 100
		' with tax 100 gives 1000 and 1100.
		AddCondition_NumberInterval("税込合計", "sales_with_tax", 0, 9999999999)

		' Profit and rate can go below zero when unit_cost exceeds unit_price, so these ranges
		' start negative.
		AddCondition_NumberInterval("粗利金額", "gross_profit", -9999999999, 9999999999)

		' With unit_cost 80 and unit_price 100, gross_profit_rate is 100*(100-80)/100 = 20; with
		' unit_cost 120 it is -20.
		AddCondition_NumberInterval("粗利率(%)", "gross_profit_rate", -9999999999, 9999999999)

	End Sub

	'請求書発行用の初期設定
	Public Overloads Sub SetForBillEx(ByVal positionBaseControl As Control, member_id As Integer)

		' Builds a bill search for one member, using the same shared fields and the same
		' %%__CONDITIONS__%% placeholder after having 1=1.
		Me.Text = "請求書発行情報検索"
		Me.gMultiRowSelect = True	'複数選択
		Me.gDisplayResult = False	'決定ボタンを表示

		' target_ym is built from the first four characters of bill_no. For example, bill_no
		' "2403…" gives "2024年03月".
		Me.gButtonControl = positionBaseControl

		'取得するSQL
		Me.gSQL = String.Format("select b.bill_id, b.member_id, m.member_nm, b.bill_dt, b.bill_no,   " & _
 " concat('20',substr(bill_no,1,2),'年',substr(bill_no,3,2),'月') target_ym,   " & _
 " b.pre_bill, b.pre_receive, b.sales, b.tax, b.issued_flg, b.remarks,   " & _
 " (b.pre_bill-b.pre_receive) pre_remain, (b.sales+b.tax) bill_amount " & vbTab & _
 "from bill b " & vbTab & _
 "inner join member m on b.member_id=m.member_id " & vbTab & _
 "where b.deleted_flg=0 and b.member_id={0}   " & _
 " having 1=1 %%__CONDITIONS__%% " & vbTab & _
 "order by b.issued_flg, b.bill_dt desc, b.bill_no, b.bill_id", member_id)

		'追加検索条件の設定
		Me.gConditions.Clear()

		'検索結果表示用コラムの設定
		Me.gDisplayRowNames.Clear()
		Me.gDisplayRowWidths.Clear()
		Me.gDisplayRowIndices.Clear()
		Me.gDisplayRowNames.AddRange({ _
  "請求日", "請求書NO", "対象年月", "前月請求額", "前月入金額", "前月繰越額", "当月売上額", "当月消費税", "当月請求額", _
  "備考"})
		Me.gDisplayRowWidths.AddRange({ _
 70, 70, 70, 70, 70, 70, 70, 70, 70, _
 80 })
		' Each list holds ten entries. Select positions are 3 bill_dt, 4 bill_no, 5 target_ym, 6
		' pre_bill, 7 pre_receive, 8 sales, 9 tax, 11 remarks, 12 pre_remain and 13 bill_amount,
		' so 前月繰越額 reads the computed 12 and 当月請求額 the computed 13; issued_flg (10) is not shown
		' and serves as the first sort key.
		Me.gDisplayRowIndices.AddRange({ _
 3, 4, 5, 6, 7, 12, 8, 9, 13, _
 11})

		'追加検索条件の設定
		AddCondition_DateInterval("請求日", "bill_dt", #1/1/1990#, Date.Today)
		AddCondition_FreeWords("請求書NO", {"b.bill_no"}, Nothing)
		' target_ym is text built from bill_no, not a stored column; as a select alias it is
		' reachable here through the HAVING clause.
		AddCondition_FreeWords("対象年月", {"target_ym"}, Nothing)
		AddCondition_NumberInterval("前月請求額", "b.pre_bill", 0, 9999999999)
		AddCondition_NumberInterval("前月入金額", "b.pre_receive", 0, 9999999999)
		' pre_remain is pre_bill minus pre_receive, e.g. 50000 billed and 30000 received gives
		' 20000; this range starts at 0, so a negative carry-over lies below it.
		AddCondition_NumberInterval("前月繰越額", "pre_remain", 0, 9999999999)
		' sales and tax are written without the b. prefix; the HAVING clause resolves them through
		' the select list, where they are b.sales and b.tax.
		AddCondition_NumberInterval("当月売上額", "sales", 0, 9999999999)
		AddCondition_NumberInterval("当月消費税", "tax", 0, 9999999999)
		' bill_amount is sales plus tax, e.g. 100000 and 10000 give 110000.
		AddCondition_NumberInterval("当月請求額", "bill_amount", 0, 9999999999)

		' The remarks text is selected as column 11, which keeps it visible to the HAVING clause
		' for this free-word search.
		AddCondition_FreeWords("備考", {"b.remarks"}, Nothing)

	End Sub

	'現場の使用済み材料表（工事別）
	Public Overloads Sub SetForSalesPlan01UsedEx(ByVal positionBaseControl As Control, in_order_id As Integer, settle_day As Integer)

		' Rows are grouped by job, settle_date and material, so counts of one material sold on
		' different days in the same settlement period add up into one sum_count.
		Me.Text = "使用済材料検索"
		Me.gMultiRowSelect = True	'複数選択
		Me.gDisplayResult = False	'決定ボタンを表示

		' settle_date is the first settle_day on or after sales_dt. With settle_day 20, a sale on
		' 2024-03-15 settles on 2024-03-20, and a sale on 2024-03-25 settles on 2024-04-20. When
		' settle_day is past the last day of the sale's month, that month-end date is used
		' instead.
		Me.gButtonControl = positionBaseControl

		'取得するSQL
		Me.gSQL = String.Format("select io.in_order_id, io.in_order_nm, s.sales_dt, s.material_id, m.material_nm, sum(s.count) sum_count, u.nm unit_nm, " & vbTab & _
	"(case when {1}<=day(last_day(s.sales_dt)) " & vbTab & _
	" then (case when day(s.sales_dt)<={1} " & vbTab & vbTab & _
	"then (s.sales_dt - interval (day(s.sales_dt)-{1}) day) " & vbTab & vbTab & _
	"else (s.sales_dt - interval (day(s.sales_dt)-{1}) day + interval 1 month) " & vbTab & vbTab & _
	"end) " & vbTab & _
	" else (case when day(s.sales_dt)<={1} " & vbTab & vbTab & _
	"then (s.sales_dt - interval day(s.sales_dt) day + interval 1 month) " & vbTab & vbTab & _
	"else (s.sales_dt - interval day(s.sales_dt) day + interval 2 month) " & vbTab & vbTab & _
	"end) " & vbTab & _
	" end) settle_date, m.material_unit_id " & vbTab & _
	"from in_order io " & vbTab & _
	"inner join sales s on io.in_order_id=s.in_order_id and s.deleted_flg=0 " & vbTab & _
	"inner join material m on s.material_id=m.material_id " & vbTab & _
	"inner join unit u on m.material_unit_id=u.id " & vbTab & _
	"where io.deleted_flg=0 and io.in_order_id={0} " & vbTab & _
	"group by io.in_order_id, settle_date, m.material_id   " & _
	" having 1=1 %%__CONDITIONS__%% " & vbTab & _
	"order by io.in_order_id, settle_date, m.material_id", in_order_id, settle_day)

		'追加検索条件の設定
		Me.gConditions.Clear()

		'検索結果表示用コラムの設定
		Me.gDisplayRowNames.Clear()
		' Tracing the month-end branch: settle_day 31 and a sale on the 10th of a 29-day February;
		' 31 is past day 29 and the sale day 10 is not past 31, so the date goes back 10 days to
		' the last day of January and forward one month, which MySQL clamps to 29 February.
		Me.gDisplayRowWidths.Clear()
		Me.gDisplayRowIndices.Clear()
		' The "登録日" column reads index 7, which is settle_date, not sales_dt.
		Me.gDisplayRowNames.AddRange({ _
		 "登録日", "材料名", "数量", "単位"})
		Me.gDisplayRowWidths.AddRange({ _
		  80, 120, 50, 50})
		' Select positions are 4 material_nm, 5 sum_count, 6 unit_nm and 7 settle_date;
		' material_unit_id at 8 is selected for the 単位 condition but not shown.
		Me.gDisplayRowIndices.AddRange({ _
			7, 4, 5, 6})

		'追加検索条件の設定
		AddCondition_DateInterval("締日", "settle_date", #1/1/1990#, Date.Today)
		AddCondition_FreeWords("材料名", {"m.material_nm"}, Nothing)
		' sum_count is an aggregate, so this condition can only work in HAVING, not in WHERE.
		AddCondition_NumberInterval("数量", "sum_count", 0, 9999999999)
		AddCondition_ComboBox_with_SQL("単位", "m.material_unit_id", "select id, nm from unit order by id", Nothing)

	End Sub

	'現場の材料使用・予定数量一覧表
	Public Overloads Sub SetForSalesPlan02AllEx(ByVal positionBaseControl As Control, in_order_id As Integer)

		' Compares used against planned quantities of every material for one job, with in_order_id
		' formatted in as {0} in three places.
		Me.Text = "使用材料数量表検索"
		Me.gMultiRowSelect = True	'複数選択
		Me.gDisplayResult = False	'決定ボタンを表示

		' Used quantities are summed per material and planned rows are taken one by one. The two
		' sets are combined with UNION ALL, which keeps identical rows, so plan rows with the same
		' material and count are each counted.
		Me.gButtonControl = positionBaseControl

		'取得するSQL
		Me.gSQL = String.Format("select io.in_order_id, io.in_order_nm, m.material_id, m.material_nm, u.nm unit_nm, sum(t.used_count) sum_used, sum(t.plan_count) sum_plan, " & vbTab & _
	"(sum(t.used_count) - sum(t.plan_count)) diff, 100*(sum(t.used_count) / sum(t.plan_count) -1) diff_rate, m.material_unit_id " & vbTab & _
	"from in_order io " & vbTab & _
	"inner join" & vbTab & vbTab & _
	"((select in_order_id, material_id, sum(count) used_count, 0 plan_count from sales where in_order_id={0} and deleted_flg=0 group by material_id)" & vbTab & vbTab & vbTab & _
	"union all" & vbTab & vbTab & _
	"(select in_order_id, material_id, 0 used_count, count plan_count from sales_plan where in_order_id={0} and deleted_flg=0)) t " & vbTab & vbTab & vbTab & _
	"on io.in_order_id=t.in_order_id " & vbTab & _
	"inner join material m on t.material_id=m.material_id " & vbTab & _
	"inner join unit u on m.material_unit_id=u.id " & vbTab & _
	"where io.deleted_flg=0 and io.in_order_id={0} " & vbTab & _
	"group by io.in_order_id, m.material_id   " & _
	" having 1=1 %%__CONDITIONS__%% " & vbTab & _
	"order by io.in_order_id, m.material_id", in_order_id)

		'追加検索条件の設定
		Me.gConditions.Clear()

		'検索結果表示用コラムの設定
		Me.gDisplayRowNames.Clear()
		Me.gDisplayRowWidths.Clear()
		Me.gDisplayRowIndices.Clear()
		Me.gDisplayRowNames.AddRange({ _
		 "材料名", "使用済み数量", "使用予定数量", "増減数", "単位", "増減率"})
		Me.gDisplayRowWidths.AddRange({ _
		  110, 70, 70, 70, 50, 70})
		' Positions are 3 material_nm, 4 unit_nm, 5 sum_used, 6 sum_plan, 7 diff and 8 diff_rate;
		' the display puts 単位 (4) after 増減数 (7) rather than in select order.
		Me.gDisplayRowIndices.AddRange({ _
			3, 5, 6, 7, 4, 8})

		'追加検索条件の設定
		AddCondition_FreeWords("材料名", {"m.material_nm"}, Nothing)
		' Each material has at most one used row, since the sales subquery groups by material_id
		' and its WHERE fixes in_order_id.
		AddCondition_NumberInterval("使用済み数量", "sum_used", 0, 9999999999)
		AddCondition_NumberInterval("使用予定数量", "sum_plan", 0, 9999999999)
		' With 120 used and 100 planned, diff is 20 and diff_rate is 100*(120/100-1) = 20; with 80
		' used both are -20, which is why these ranges start negative.
		AddCondition_NumberInterval("増減数", "diff", -9999999999, 9999999999)
		AddCondition_ComboBox_with_SQL("単位", "m.material_unit_id", "select id, nm from unit order by id", Nothing)
		AddCondition_NumberInterval("増減率(%)", "diff_rate", -9999999999, 9999999999)

	End Sub

	'工事台帳一覧
	Public Overloads Sub SetForConstructionReportAllEx(ByVal positionBaseControl As Control, Optional construction_type As Integer = 0)

		' This query takes no format arguments, but it still passes through String.Format, so any
		' literal brace added to it must be doubled.
		Me.Text = "本体工事台帳検索"
		' Labor cost sums work_cost*work_rate over daily_report rows with member_id > 0, material
		' cost sums material_cost*material_count over rows with material_id > 0, and expense sums
		' every non-deleted row, so one report row can count toward more than one total.
		Me.gMultiRowSelect = True	'複数選択
		' om_member_nm joins the names of the job's non-deleted outside-order members into one
		' comma-separated text.
		Me.gDisplayResult = False	'決定ボタンを表示

		' Costs come from pre-grouped daily_report subqueries and are coalesced to 0, so a job
		' with no reports shows zero cost instead of NULL.
		Me.gButtonControl = positionBaseControl

		'取得するSQL
		Me.gSQL = String.Format("select io.in_order_id, io.in_order_dt, io.in_order_display_no, io.in_order_nm, im.member_id im_member_id, im.member_nm im_member_nm, " & _
 "    coalesce(ios.sum_add_price_in,0) sum_add_price, coalesce(io.option_int_01,0) in_order_amount,    " & _
 " coalesce(dw.sum_worker,0) io_sum_worker, coalesce(io.option_int_01,0)/dw.sum_worker amount_a_worker,    " & _
 " coalesce(dw.sum_work_cost,0) io_sum_work_cost, coalesce(dm.sum_material_cost,0) io_sum_material_cost, coalesce(de.sum_expense,0) io_sum_expense,    " & _
 " (coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0)) io_sum_cost,    " & _
 " (coalesce(io.option_int_01,0)-(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))) io_profit,    " & _
 " (100*(1-(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))/io.option_int_01)) io_profit_ratio,    " & _
 " (         select group_concat(om.member_nm separator ',')         from member om         inner join outside_order oo on om.member_id=oo.member_id         where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0     ) om_member_nm,    " & _
 " coalesce(io.option_int_n_01,0) os_order_amount, coalesce(oos.sum_add_price_os,0) sum_add_price_os,    " & _
 " (coalesce(io.option_int_n_01,0) - coalesce(oos.sum_add_price_os,0)) oo_profit,    " & _
 " (100*((coalesce(io.option_int_n_01,0) - coalesce(oos.sum_add_price_os,0)) / coalesce(io.option_int_n_01,0))) os_profit_ratio,    " & _
 " coalesce(s.sum_profit,0) os_profit_mat, (coalesce(io.option_int_n_01,0) - coalesce(oos.sum_add_price_os,0) + coalesce(s.sum_profit,0)) os_profit_inc_mat,    " & _
 " (100*((coalesce(io.option_int_n_01,0) - coalesce(oos.sum_add_price_os,0) + coalesce(s.sum_profit,0)) / coalesce(io.option_int_n_01,0))) os_profit_ratio_inc_mat,    " & _
 " (coalesce(ios.sum_add_price_in,0) - coalesce(io.option_int_n_01,0) - coalesce(io.option_int_01,0)) residual_amount,    " & _
 " (coalesce(ios.sum_add_price_in,0) - coalesce(oos.sum_add_price_os,0) + coalesce(s.sum_profit,0) - (coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))) total_profit,    " & _
 " (100*((coalesce(ios.sum_add_price_in,0) - coalesce(oos.sum_add_price_os,0) + coalesce(s.sum_profit,0) - (coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0)))/ios.sum_add_price_in)) total_profit_ratio,    " & _
 " im.member_nm_kn, im.member_nm_s, im.member_nm_kn_s,    " & _
 " (case when (io.option_int_01>0 and io.option_int_n_01>0) then (3) when (io.option_int_n_01>0) then (2) else (1) end) construction_type,    " & _
 " (case when (io.option_int_01<=0 and io.option_int_n_01<=0) then ('-') when (io.option_int_01>0 and io.option_int_n_01>0) then ('本体＋外注') when (io.option_int_n_01>0) then ('外注工事') else ('本体工事') end) construction_type_nm,    " & _
 " (case when (io.option_int_01>0) then (1) else (0) end) construction_type_self, (case when (io.option_int_n_01>0) then (1) else (0) end) construction_type_out,    " & _
 " iost.nm io_status_nm    " & _
 " from in_order io    " & _
 " inner join member im on io.member_id=im.member_id and im.deleted_flg=0    " & _
 " inner join order_status_type iost on io.in_order_status_id=iost.id    " & _
 " left outer join (select dr.in_order_id, sum(dr.work_rate) sum_worker, sum(dr.work_cost * dr.work_rate) sum_work_cost  " & _
 "          from daily_report dr where dr.deleted_flg=0 and dr.member_id>0 group by dr.in_order_id) dw on io.in_order_id=dw.in_order_id    " & _
 " left outer join (select dr.in_order_id, sum(dr.material_cost*dr.material_count) sum_material_cost  " & _
 "          from daily_report dr where dr.deleted_flg=0 and dr.material_id>0 group by dr.in_order_id) dm on io.in_order_id=dm.in_order_id    " & _
 " left outer join (select dr.in_order_id, sum(dr.expense) sum_expense  " & _
 "          from daily_report dr where dr.deleted_flg=0 group by dr.in_order_id) de on io.in_order_id=de.in_order_id    " & _
 " left outer join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0    " & _
 " left outer join order_status_type ost on io.in_order_status_id=ost.id    " & _
 " left outer join (select ioa.in_order_id, sum(ioa.add_in_price) sum_add_price_in  " & _
 "           from in_order_add ioa  " & _
 "           where ioa.deleted_flg=0  " & _
 "           group by ioa.in_order_id) ios on io.in_order_id=ios.in_order_id    " & _
 " left outer join (select oo.in_order_id, sum(ooa.add_os_price) sum_add_price_os  " & _
 "           from outside_order oo  " & _
 "           inner join outside_order_add ooa on oo.os_order_id=ooa.os_order_id and ooa.deleted_flg=0  " & _
 "           where oo.deleted_flg=0  " & _
 "           group by oo.in_order_id) oos on oos.in_order_id=io.in_order_id    " & _
 " left outer join (select in_order_id, sum((unit_price-unit_cost)*count) sum_profit  " & _
 "           from sales sl  " & _
 "           inner join member sm on sl.member_id=sm.member_id and sm.deleted_flg=0  " & _
 "           where sl.deleted_flg=0  " & _
 "           group by in_order_id) s on io.in_order_id=s.in_order_id    " & _
 " where io.deleted_flg=0    " & _
 " group by io.in_order_id    " & _
 " having 1=1 %%__CONDITIONS__%%    " & _
 " order by io.in_order_dt desc, io.in_order_id desc ")

		'追加検索条件の設定
		Me.gConditions.Clear()

		'検索結果表示用コラムの設定
		Me.gDisplayRowNames.Clear()
		' Worked profit: costs of 300000 labor, 200000 material and 100000 expense give
		' io_sum_cost 600000; with option_int_01 at 1000000, io_profit is 400000 and
		' io_profit_ratio is 100*(1-600000/1000000) = 40.
		Me.gDisplayRowWidths.Clear()
		' residual_amount is the in_order_add total minus both allocated amounts, e.g. 1500000 -
		' 300000 (option_int_n_01) - 1000000 (option_int_01) = 200000.
		Me.gDisplayRowIndices.Clear()
		' Names, widths and indices each hold 26 entries here.
		Me.gDisplayRowNames.AddRange({ _
		 "受注ID", "工事No", "契約日", "工事名", "得意先名", "受注金額", "本体工事割当額", "人数", "一人当本体工事割当額", "労務費", "材料費", "経費", "費用合計", "本体工事利益", "本体工事利益率", _
		 "外注先名", "外注工事割当額", "外注金額", "外注粗利", "外注粗利率", _
		 "材料利益", "材込外注粗利", "材込外注粗利率", "未割当額", "合計粗利", "合計粗利率"})
		' 受注ID gets width 0, while its in_order_id value is still carried in column 0.
		Me.gDisplayRowWidths.AddRange({ _
		  0, 54, 80, 100, 100, 74, 74, 40, 74, 70, 70, 70, 70, 70, 60, _
		  70, 74, 86, 74, 60, 74, 74, 84, 74, 74, 84})
		' After the first five, indices run 6 to 26 in select order; 2 (in_order_display_no) comes
		' before 1 (in_order_dt), and 4 (im_member_id) is skipped. 受注金額 reads sum_add_price and
		' 本体工事割当額 reads option_int_01.
		Me.gDisplayRowIndices.AddRange({ _
			0, 2, 1, 3, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, _
			16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26})

		'追加検索条件の設定
		AddCondition_FreeWords("工事No", {"in_order_display_no"}, Nothing)
		' 工事No above uses unqualified in_order_display_no while this one uses io.; both are
		' select-list columns the HAVING clause can resolve.
		AddCondition_FreeWords("工事名", {"io.in_order_nm"}, Nothing)
		' construction_type_self and construction_type_out are 1 when option_int_01 or
		' option_int_n_01 is above 0, so a job with 500000 and 0 gets self 1, out 0,
		' construction_type 1 and the name 本体工事.
		AddCondition_FreeWords("得意先名", {"im.member_nm", "im.member_nm_kn", "im.member_nm_s", "im.member_nm_kn_s"}, Nothing)
		' "契約金額" filters on sum_add_price, the coalesced total of in_order_add.add_in_price.
		AddCondition_NumberInterval("契約金額", "sum_add_price", 0, 9999999999)

		' A construction_type of 1 keeps rows with option_int_01 > 0, and 2 keeps rows with
		' option_int_n_01 > 0. Any other value, including the default 0, adds no base condition
		' and lists all jobs.
		If construction_type = 1 Then
			'本体工事
			SetBaseCondition("construction_type_self", New System.Collections.Generic.List(Of Object) From {1})
		ElseIf construction_type = 2 Then
			'外注工事
			SetBaseCondition("construction_type_out", New System.Collections.Generic.List(Of Object) From {1})
		End If

	End Sub

End Class
