' Sets up the shared search form for one of five construction ledger and cash reports per call.
' Each SetFor method sets the title, the selection flags and the button anchor. It then stores a
' MySQL query in gSQL that keeps a %%__CONDITIONS__%% marker in its HAVING clause. Next it
' rebuilds the parallel gDisplayRowNames, gDisplayRowWidths and gDisplayRowIndices lists and
' registers filters through the AddCondition_ helpers. All five methods write the same form
' fields, so the last one called decides what the form searches. Every query groups by
' io.in_order_id and sorts newest order date first, with ties broken by descending in_order_id.
Option Explicit On
Option Strict On

Partial Public Class frmSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the form up for ledgers of orders with no live outside order. SetForSubContractReportEx
    ''' takes orders with at least one, so an order lands in only one of the two lists. Labour,
    ''' material and expense totals come from daily_report subqueries grouped per order. Each of
    ''' these joins at most one row, so the sum over in_order_add is not multiplied. An order with
    ''' no matching daily_report rows gets NULL in those columns, which the cost and profit figures
    ''' built from them count as 0. Example: ordered 1,000,000 with costs of 750,000 gives gross_profit 250,000
    ''' and gross_profit_ratio 100*(1-0.75) = 25. The SQL passes through String.Format, so any
    ''' literal brace added to it must be doubled. The %%__CONDITIONS__%% marker sits in HAVING,
    ''' after the always-true 1=1, so conditions put there can name select aliases such as
    ''' sum_add_price and gross_profit.
    ''' </summary>
    Sub SetForConstructionReportEx(ByVal positionBaseControl As Control)
        ' Everything from here to the end of the method replaces whatever an earlier SetFor call
        ' left in these form fields; positionBaseControl is only stored, not inspected.
        Me.Text = "本体工事台帳検索"

        '複数行選択有
        gMultiRowSelect = True

        '一覧を表示しない
        gDisplayResult = False

        'ボタン設定
        gButtonControl = positionBaseControl

        'メインSQLの生成
        gSQL = String.Format("select io.in_order_id, io.in_order_dt, io.in_order_nm, ost.nm status_nm," & _
                " m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s," & _
                " 	sum(ioa.add_in_price) sum_add_price, dw.sum_worker, dm.sum_material_cost, de.sum_expense, " & _
                " 	sum(ioa.add_in_price)/dw.sum_worker price_a_worker, dw.sum_work_cost, " & _
                " 	(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0)) sum_cost,  " & _
                " 	(sum(ioa.add_in_price)-(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))) gross_profit,  " & _
                " 	(100*(1-(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))/sum(ioa.add_in_price))) gross_profit_ratio," & _
                " io.in_order_display_no " & _
                " 	from in_order io " & _
                " 	inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " & _
                " 	inner join order_status_type ost on io.in_order_status_id=ost.id " & _
                " 	left outer join in_order_add ioa on io.in_order_id=ioa.in_order_id and ioa.deleted_flg=0 " & _
                "   left outer join (select dr.in_order_id, sum(dr.work_rate) sum_worker, sum(dr.work_cost * dr.work_rate) sum_work_cost " & _
                "                from daily_report dr where dr.deleted_flg=0 and dr.member_id>0 group by dr.in_order_id) dw on io.in_order_id=dw.in_order_id " & _
                "   left outer join (select dr.in_order_id, sum(dr.material_cost*dr.material_count) sum_material_cost " & _
                "                from daily_report dr where dr.deleted_flg=0 and dr.material_id>0 group by dr.in_order_id) dm on io.in_order_id=dm.in_order_id " & _
                "   left outer join (select dr.in_order_id, sum(dr.expense) sum_expense " & _
                "                from daily_report dr where dr.deleted_flg=0 group by dr.in_order_id) de on io.in_order_id=de.in_order_id" & _
                " 	where io.deleted_flg=0 and " & _
                " 		(select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) <= 0 " & _
                " 	group by io.in_order_id having 1=1 %%__CONDITIONS__%% " & _
                " 	order by io.in_order_dt desc, io.in_order_id desc")

        ' These four lists are fields shared by every SetFor method, so they are emptied before
        ' refilling. Without this, a second setup on the same form would append its columns after
        ' the first's, and a filter could name an alias the new query does not select.
        gConditions.Clear()
        gDisplayRowNames.Clear()
        gDisplayRowWidths.Clear()
        gDisplayRowIndices.Clear()

        ' Names, widths and indices are parallel: entry n of each describes the nth displayed
        ' column, so all three lists must keep the same length (13 here) and the same order.
        gDisplayRowNames.AddRange(New String() {"工事No", "工事名", "得意先名", "受注日", "受注金額", _
            "人数", "一人当たり受注金額", "労務費", "材料費", "経費", "費用合計", "粗利金額", "粗利率"})

        ' One width per name above, matched by position; changing a name's place means moving its
        ' width too.
        gDisplayRowWidths.AddRange(New Integer() {60, 80, 80, 70, 70, _
            50, 70, 70, 70, 70, 70, 70, 70})

        ' Indices are zero-based positions in the select list, not names. 17 is
        ' in_order_display_no, the eighteenth selected expression, and 12 is price_a_worker.
        ' Inserting or moving a select column shifts every index after it.
        gDisplayRowIndices.AddRange(New Integer() {17, 2, 4, 1, 8, _
            9, 12, 13, 10, 11, 14, 15, 16})

        ' The 工事No filter searches the display number, which is also the first displayed column.
        AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        AddCondition_FreeWords("工事名", New String() {"io.in_order_nm"}, Nothing)
        ' One free-word condition spans all four member name columns, so a word can match any of
        ' them.
        AddCondition_FreeWords("得意先名", New String() {"m.member_nm", "m.member_nm_kn", "m.member_nm_s", "m.member_nm_kn_s"}, Nothing)

        ' DateTime.Today is read when this method runs, so the default upper bound is the setup
        ' day, while the lower bound is fixed.
        AddCondition_DateInterval("受注日", "io.in_order_dt", New DateTime(1990, 1, 1), DateTime.Today)

        ' Plain sums start their range at 0. Figures that subtract costs from the order total get
        ' a negative lower bound below, because costs above the total make them negative.
        ' 9999999999 is beyond Integer range, so VB types these literals as Long.
        AddCondition_NumberInterval("受注金額", "sum_add_price", 0, 9999999999)
        AddCondition_NumberInterval("人数", "sum_worker", 0, 9999999999)
        ' price_a_worker divides by dw.sum_worker, which is NULL for an order with no worker rows,
        ' so this figure is then NULL too.
        AddCondition_NumberInterval("一人当たり受注金額", "price_a_worker", 0, 9999999999)
        ' These three filters name the derived-table columns (dw., dm., de.) directly rather than
        ' a select alias; both forms appear in this list.
        AddCondition_NumberInterval("労務費", "dw.sum_work_cost", 0, 9999999999)
        AddCondition_NumberInterval("材料費", "dm.sum_material_cost", 0, 9999999999)
        AddCondition_NumberInterval("経費", "de.sum_expense", 0, 9999999999)
        AddCondition_NumberInterval("費用合計", "sum_cost", 0, 9999999999)
        ' gross_profit counts missing cost sums as 0, but it is NULL when the order has no
        ' in_order_add rows, because sum(ioa.add_in_price) is then NULL.
        AddCondition_NumberInterval("粗利金額", "gross_profit", -9999999999, 9999999999)
        ' The ratio divides by the same order sum, so it is NULL in the same case where
        ' gross_profit is.
        AddCondition_NumberInterval("粗利率", "gross_profit_ratio", -9999999999, 9999999999)

    End Sub

    ''' <summary>
    ''' Lists orders with at least one live outside order. Order, outside-order and material-profit
    ''' totals are each summed in a derived table grouped per order. The inner join to outside_order
    ''' yields one row per outside order and would otherwise multiply them before the final group
    ''' by. Example: ordered 2,000,000, subcontracted 1,500,000 and material profit 100,000 give
    ''' gross_profit 500,000, ratio 25, gross_profit_inc_mat 600,000 and ratio_inc_mat 30. With no
    ''' sales row, sum_profit is NULL, and both _inc_mat columns count it as 0.
    ''' </summary>
    Sub SetForSubContractReportEx(ByVal positionBaseControl As Control)
        ' Apart from the query and its columns, this setup runs the same steps in the same order
        ' as SetForConstructionReportEx.
        Me.Text = "下請工事台帳検索"

        '複数行選択有
        gMultiRowSelect = True

        '一覧を表示しない
        gDisplayResult = False

        'ボタン設定
        gButtonControl = positionBaseControl

        'メインSQLの生成
        gSQL = String.Format("select io.in_order_id, io.in_order_dt, io.in_order_nm, ost.nm status_nm," & _
                            " m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s," & _
                            " ios.sum_add_price_in, oos.sum_add_price_os, s.sum_profit, (ios.sum_add_price_in - oos.sum_add_price_os) gross_profit," & _
                            " (100*((ios.sum_add_price_in - oos.sum_add_price_os) / ios.sum_add_price_in)) gross_profit_ratio," & _
                            " (ios.sum_add_price_in - oos.sum_add_price_os + coalesce(s.sum_profit,0)) gross_profit_inc_mat," & _
                            " (100*((ios.sum_add_price_in - oos.sum_add_price_os + coalesce(s.sum_profit,0)) / ios.sum_add_price_in)) gross_profit_ratio_inc_mat," & _
                            " io.in_order_display_no " & _
                            " from in_order io" & _
                            " inner join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0" & _
                            " inner join member m on io.member_id=m.member_id and m.deleted_flg=0" & _
                            " inner join order_status_type ost on io.in_order_status_id=ost.id" & _
                            " left outer join (select ioa.in_order_id, sum(ioa.add_in_price) sum_add_price_in " & _
                            " 		from in_order_add ioa " & _
                            " 		where ioa.deleted_flg=0 " & _
                            " 		group by ioa.in_order_id) ios on io.in_order_id=ios.in_order_id" & _
                            " left outer join (select oo.in_order_id, sum(ooa.add_os_price) sum_add_price_os " & _
                            " 		from outside_order oo " & _
                            " 		inner join outside_order_add ooa on oo.os_order_id=ooa.os_order_id and ooa.deleted_flg=0 " & _
                            " 		where oo.deleted_flg=0 " & _
                            " 		group by oo.in_order_id) oos on oos.in_order_id=io.in_order_id " & _
                            " left outer join (select in_order_id, sum((unit_price-unit_cost)*count) sum_profit " & _
                            "        from sales sl" & _
                            "        inner join member sm on sl.member_id=sm.member_id and sm.deleted_flg=0" & _
                            " 		where sl.deleted_flg=0 " & _
                            " 		group by in_order_id) s on io.in_order_id=s.in_order_id" & _
                            " where io.deleted_flg=0 and " & _
                            " 	(select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) >= 1 " & _
                            " group by io.in_order_id having 1=1 %%__CONDITIONS__%% " & _
                            " order by io.in_order_dt desc, io.in_order_id desc")


        ' Clearing gConditions matters here: filters left by SetForConstructionReportEx name
        ' aliases such as sum_cost and price_a_worker, which this query does not select.
        gConditions.Clear()
        gDisplayRowNames.Clear()
        gDisplayRowWidths.Clear()
        gDisplayRowIndices.Clear()

        ' 粗利金額 and 粗利率 leave material profit out. The last two columns add sum_profit, so
        ' comparing the pairs shows how much material sales move the margin.
        gDisplayRowNames.AddRange(New String() {"工事No", "工事名", "得意先名", "受注日", "受注金額", _
            "外注金額", "粗利金額", "粗利率", "材料利益", "材料込粗利", "材料込粗利率"})
        gDisplayRowWidths.AddRange(New Integer() {60, 80, 80, 70, 70, _
            70, 70, 70, 70, 70, 70})
        ' 15 points at in_order_display_no and 10 at sum_profit. sum_profit is displayed after the
        ' two gross-profit columns even though it is selected before them.
        gDisplayRowIndices.AddRange(New Integer() {15, 2, 4, 1, 8, _
            9, 11, 12, 10, 13, 14})

        AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        AddCondition_FreeWords("工事名", New String() {"io.in_order_nm"}, Nothing)
        AddCondition_FreeWords("得意先名", New String() {"m.member_nm", "m.member_nm_kn", "m.member_nm_s", "m.member_nm_kn_s"}, Nothing)

        AddCondition_DateInterval("受注日", "io.in_order_dt", New DateTime(1990, 1, 1), DateTime.Today)

        ' sum_add_price_in comes from the ios table and sum_add_price_os from oos. Either is NULL
        ' when the order has no matching add rows. gross_profit and both ratios are then NULL,
        ' because only sum_profit is wrapped in coalesce.
        AddCondition_NumberInterval("受注金額", "sum_add_price_in", 0, 9999999999)
        AddCondition_NumberInterval("外注金額", "sum_add_price_os", 0, 9999999999)
        ' A subcontract total above the order total makes gross profit and its ratio negative,
        ' hence the negative lower bounds.
        AddCondition_NumberInterval("粗利金額", "gross_profit", -9999999999, 9999999999)
        AddCondition_NumberInterval("粗利率", "gross_profit_ratio", -9999999999, 9999999999)
        ' Material profit sums (unit_price-unit_cost)*count, which goes negative for items sold
        ' below cost, so its range admits negatives too.
        AddCondition_NumberInterval("材料利益", "sum_profit", -9999999999, 9999999999)
        AddCondition_NumberInterval("材料込粗利", "gross_profit_inc_mat", -9999999999, 9999999999)
        AddCondition_NumberInterval("材料込粗利率", "gross_profit_ratio_inc_mat", -9999999999, 9999999999)

    End Sub

    ''' <summary>
    ''' target_year and target_month go into {0} and {1}. For target_month 3, the _cur columns sum
    ''' rows dated in March of that year and the _past columns sum rows before the 1st of March, so
    ''' past plus cur is the total through March. Incoming cash is counted as in minus out and
    ''' outgoing cash as out minus in, so both are positive when money moves the usual way. The
    ''' outside-order columns sum over every live outside order of the order. For an order without
    ''' an outside order, nothing matches and coalesce yields 0. Every sum is wrapped in coalesce,
    ''' so orders with no rows show 0 rather than NULL.
    ''' </summary>
    Sub SetForCashReportAllEx(ByVal positionBaseControl As Control, ByVal target_year As Integer, ByVal target_month As Integer)
        ' target_year and target_month are used only inside gSQL; the columns and filters set
        ' below do not depend on them.
        Me.Text = "現場別入出金集計検索"

        '複数行選択有
        gMultiRowSelect = True

        '一覧を表示しない
        gDisplayResult = False

        'ボタン設定
        gButtonControl = positionBaseControl

        'メインSQLの生成
        gSQL = String.Format("select io.in_order_id, io.in_order_nm, io.in_order_dt, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " & _
                " 	coalesce((select sum(ioa.add_in_price) " & _
                " 		from in_order_add ioa where ioa.in_order_id=io.in_order_id and ioa.deleted_flg=0),0) sum_add_in_price, " & _
                " 		coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " & _
                " 		from in_cash_report icr where icr.in_order_id=io.in_order_id " & _
                " 		and year(icr.in_cash_dt)={0} and month(icr.in_cash_dt)={1} and icr.deleted_flg=0),0) sum_in_cash_cur, " & _
                " 	coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " & _
                " 		from in_cash_report icr where icr.in_order_id=io.in_order_id " & _
                " 		and icr.in_cash_dt<cast('{0}-{1}-01' as DATE) and icr.deleted_flg=0),0) sum_in_cash_past, " & _
                " 	coalesce((select sum(ooa.add_os_price) " & _
                " 		from outside_order_add ooa where ooa.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) and ooa.deleted_flg=0),0) sum_add_os_price, " & _
                " 		coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " & _
                " 		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " & _
                " 		and year(ocr.os_cash_dt)={0} and month(ocr.os_cash_dt)={1} and ocr.deleted_flg=0),0) sum_os_cash_cur, " & _
                " 	coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " & _
                " 		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " & _
                " 		and ocr.os_cash_dt<cast('{0}-{1}-01' as DATE) and ocr.deleted_flg=0),0) sum_os_cash_past   , io.in_order_display_no " & _
                " 	from in_order io    inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " & _
                " 	left outer join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0 " & _
                " 	where io.deleted_flg=0 " & _
                " 	group by io.in_order_id    having 1=1 %%__CONDITIONS__%% " & _
                " 	order by io.in_order_dt desc, io.in_order_id desc", _
                           target_year, target_month)

        ' Without this clear, ledger filters such as gross_profit_ratio would survive and refer to
        ' aliases this query does not select.
        gConditions.Clear()
        gDisplayRowNames.Clear()
        gDisplayRowWidths.Clear()
        gDisplayRowIndices.Clear()

        ' The first five columns match the ledgers. After them come the in-cash pair (current
        ' month, before it) and then the outside-order total with its out-cash pair.
        gDisplayRowNames.AddRange(New String() {"工事No", "工事名", "得意先名", "受注日", "受注金額", _
                                                "当月入金額", "前月迄入金額", "外注金額", "当月出金額", "前月迄出金額"})
        gDisplayRowWidths.AddRange(New Integer() {60, 80, 80, 70, 70, _
                                                  70, 70, 70, 70, 70})
        ' In the cash queries, in_order_nm is selected at position 1 and in_order_dt at 2, the
        ' reverse of the ledger queries. So here 工事名 maps to 1 and 受注日 to 2, and 13 is
        ' in_order_display_no.
        gDisplayRowIndices.AddRange(New Integer() {13, 1, 3, 2, 7, _
                                                   8, 9, 10, 11, 12})

        AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        AddCondition_FreeWords("工事名", New String() {"io.in_order_nm"}, Nothing)
        AddCondition_FreeWords("得意先名", New String() {"m.member_nm", "m.member_nm_kn", "m.member_nm_s", "m.member_nm_kn_s"}, Nothing)

        ' Filters on the order date only; the month passed as target_month limits the cash sums,
        ' not which orders are listed.
        AddCondition_DateInterval("受注日", "io.in_order_dt", New DateTime(1990, 1, 1), DateTime.Today)

        AddCondition_NumberInterval("受注金額", "sum_add_in_price", 0, 9999999999)
        ' Cash figures are net differences, so a month where in_cash_out_price exceeds
        ' in_cash_in_price yields a negative sum; the range allows that.
        AddCondition_NumberInterval("当月入金額", "sum_in_cash_cur", -9999999999, 9999999999)
        AddCondition_NumberInterval("前月迄入金額", "sum_in_cash_past", -9999999999, 9999999999)
        ' The outside-order total is a plain sum of add_os_price and starts at 0, unlike the net
        ' cash columns around it.
        AddCondition_NumberInterval("外注金額", "sum_add_os_price", 0, 9999999999)
        AddCondition_NumberInterval("当月出金額", "sum_os_cash_cur", -9999999999, 9999999999)
        AddCondition_NumberInterval("前月迄出金額", "sum_os_cash_past", -9999999999, 9999999999)

    End Sub

    ''' <summary>
    ''' Lists every live order with its incoming cash position for target_year and target_month.
    ''' sum_in_cash counts rows dated before the 1st of the following month, so it equals
    ''' sum_in_cash_past plus sum_in_cash_cur; date_add rolls month 12 into January of the next
    ''' year. rest_in_cash is the order total minus that cumulative sum: 1,000,000 ordered and
    ''' 600,000 received through the month leaves 400,000. Every figure is a correlated subquery
    ''' inside coalesce, so orders with no rows show 0, and the extra rows added by the
    ''' outside_order join collapse under group by without changing any sum.
    ''' </summary>
    Sub SetForCashReportInOrderEx(ByVal positionBaseControl As Control, ByVal target_year As Integer, ByVal target_month As Integer)
        Me.Text = "現場別入金集計検索"

        '複数行選択可
        gMultiRowSelect = True

        '一覧を表示しない
        gDisplayResult = False

        'ボタン設定
        gButtonControl = positionBaseControl

        'メインSQLの生成
        gSQL = String.Format("select io.in_order_id, io.in_order_nm, io.in_order_dt, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " & _
                " 	coalesce((select sum(ioa.add_in_price) " & _
                " 		from in_order_add ioa where ioa.in_order_id=io.in_order_id and ioa.deleted_flg=0),0) sum_add_in_price, " & _
                " 		coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " & _
                " 		from in_cash_report icr where icr.in_order_id=io.in_order_id " & _
                " 		and year(icr.in_cash_dt)={0} and month(icr.in_cash_dt)={1} and icr.deleted_flg=0),0) sum_in_cash_cur, " & _
                " 	coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " & _
                " 		from in_cash_report icr where icr.in_order_id=io.in_order_id " & _
                " 		and icr.in_cash_dt<cast('{0}-{1}-01' as DATE) and icr.deleted_flg=0),0) sum_in_cash_past, " & _
                " 	coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " & _
                " 		from in_cash_report icr where icr.in_order_id=io.in_order_id " & _
                " 		and icr.in_cash_dt<date_add(cast('{0}-{1}-01' as DATE), interval 1 month) and icr.deleted_flg=0),0) sum_in_cash, " & _
                " 	coalesce((select sum(ioa.add_in_price) " & _
                " 		from in_order_add ioa where ioa.in_order_id=io.in_order_id and ioa.deleted_flg=0),0) " & _
                "   - " & _
                " 	coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " & _
                " 		from in_cash_report icr where icr.in_order_id=io.in_order_id " & _
                " 		and icr.in_cash_dt<date_add(cast('{0}-{1}-01' as DATE), interval 1 month) and icr.deleted_flg=0),0) rest_in_cash   , io.in_order_display_no " & _
                " 	from in_order io    inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " & _
                " 	left outer join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0 " & _
                " 	where io.deleted_flg=0 " & _
                " 	group by io.in_order_id    having 1=1 %%__CONDITIONS__%% " & _
                " 	order by io.in_order_dt desc, io.in_order_id desc", _
                           target_year, target_month)

        ' Without this clear, outside-order filters left by SetForCashReportAllEx would refer to
        ' sum_add_os_price, which this query does not select.
        gConditions.Clear()
        gDisplayRowNames.Clear()
        gDisplayRowWidths.Clear()
        gDisplayRowIndices.Clear()

        ' The outside-order columns of SetForCashReportAllEx are absent here; the cumulative cash
        ' and remaining balance take their place.
        gDisplayRowNames.AddRange(New String() {"工事No", "工事名", "得意先名", "受注日", "受注金額", _
                                                "当月入金額", "前月迄入金額", "累積入金額", "入金残高"})
        gDisplayRowWidths.AddRange(New Integer() {60, 80, 80, 70, 70, _
                                                  70, 70, 70, 70})
        ' 12 is in_order_display_no, and 10 and 11 are sum_in_cash and rest_in_cash, the two
        ' columns this report adds.
        gDisplayRowIndices.AddRange(New Integer() {12, 1, 3, 2, 7, _
                                                   8, 9, 10, 11})

        AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        AddCondition_FreeWords("工事名", New String() {"io.in_order_nm"}, Nothing)
        AddCondition_FreeWords("得意先名", New String() {"m.member_nm", "m.member_nm_kn", "m.member_nm_s", "m.member_nm_kn_s"}, Nothing)

        AddCondition_DateInterval("受注日", "io.in_order_dt", New DateTime(1990, 1, 1), DateTime.Today)

        ' Only the order total is a plain sum; the four cash figures after it are net amounts and
        ' may be negative.
        AddCondition_NumberInterval("受注金額", "sum_add_in_price", 0, 9999999999)
        AddCondition_NumberInterval("当月入金額", "sum_in_cash_cur", -9999999999, 9999999999)
        AddCondition_NumberInterval("前月迄入金額", "sum_in_cash_past", -9999999999, 9999999999)
        AddCondition_NumberInterval("累積入金額", "sum_in_cash", -9999999999, 9999999999)
        ' rest_in_cash is negative when more has been received through the month than the order
        ' total, so the lower bound is negative.
        AddCondition_NumberInterval("入金残高", "rest_in_cash", -9999999999, 9999999999)

    End Sub

    ''' <summary>
    ''' Mirrors SetForCashReportInOrderEx for outside orders. rest_os_cash = sum_add_os_price -
    ''' sum_os_cash, so 800,000 contracted and 500,000 paid through the month leaves 300,000. Every
    ''' sum covers every live outside order of the order, so an order without an outside order shows 0
    ''' throughout.
    ''' </summary>
    Sub SetForCashReportOsOrderEx(ByVal positionBaseControl As Control, ByVal target_year As Integer, ByVal target_month As Integer)
        ' target_year and target_month drive the same three date windows as in
        ' SetForCashReportInOrderEx, applied to os_cash_dt instead of in_cash_dt.
        Me.Text = "現場別出金集計検索"

        '複数行選択可
        gMultiRowSelect = True

        '一覧を表示しない
        gDisplayResult = False

        'ボタン設定
        gButtonControl = positionBaseControl

        'メインSQLの生成
        gSQL = String.Format("select io.in_order_id, io.in_order_nm, io.in_order_dt, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " & _
                " 	coalesce((select sum(ooa.add_os_price) " & _
                " 		from outside_order_add ooa where ooa.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) and ooa.deleted_flg=0),0) sum_add_os_price, " & _
                " 		coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " & _
                " 		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " & _
                " 		and year(ocr.os_cash_dt)={0} and month(ocr.os_cash_dt)={1} and ocr.deleted_flg=0),0) sum_os_cash_cur, " & _
                " 	coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " & _
                " 		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " & _
                " 		and ocr.os_cash_dt<cast('{0}-{1}-01' as DATE) and ocr.deleted_flg=0),0) sum_os_cash_past, " & _
                " 	coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " & _
                " 		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " & _
                " 		and ocr.os_cash_dt<date_add(cast('{0}-{1}-01' as DATE), interval 1 month) and ocr.deleted_flg=0),0) sum_os_cash, " & _
                " 	(coalesce((select sum(ooa.add_os_price) " & _
                " 		from outside_order_add ooa where ooa.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) and ooa.deleted_flg=0),0) " & _
                "      - " & _
                " 	 coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " & _
                " 		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " & _
                " 		and ocr.os_cash_dt<date_add(cast('{0}-{1}-01' as DATE), interval 1 month) and ocr.deleted_flg=0),0)) rest_os_cash   , io.in_order_display_no " & _
                " 	from in_order io    inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " & _
                " 	left outer join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0 " & _
                " 	where io.deleted_flg=0 " & _
                " 	group by io.in_order_id    having 1=1 %%__CONDITIONS__%% " & _
                " 	order by io.in_order_dt desc, io.in_order_id desc",
                          target_year, target_month)

        ' Without this clear, in-cash filters such as rest_in_cash would survive and refer to
        ' aliases this query does not select.
        gConditions.Clear()
        gDisplayRowNames.Clear()
        gDisplayRowWidths.Clear()
        gDisplayRowIndices.Clear()

        ' The layout matches the in-cash report column for column, with the outside-order total
        ' and payments in place of the order total and receipts.
        gDisplayRowNames.AddRange(New String() {"工事No", "工事名", "得意先名", "受注日", "外注金額", _
                                                "当月出金額", "前月迄出金額", "累積出金額", "出金残高"})
        gDisplayRowWidths.AddRange(New Integer() {60, 80, 80, 70, 70, _
                                                  70, 70, 70, 70})
        ' Same positions as the in-cash report: 7 is sum_add_os_price, 10 sum_os_cash, 11
        ' rest_os_cash and 12 in_order_display_no.
        gDisplayRowIndices.AddRange(New Integer() {12, 1, 3, 2, 7, _
                                                   8, 9, 10, 11})

        AddCondition_FreeWords("工事No", New String() {"io.in_order_display_no"}, Nothing)
        AddCondition_FreeWords("工事名", New String() {"io.in_order_nm"}, Nothing)
        AddCondition_FreeWords("得意先名", New String() {"m.member_nm", "m.member_nm_kn", "m.member_nm_s", "m.member_nm_kn_s"}, Nothing)

        ' Orders are filtered by their own order date even though the figures come from their
        ' outside orders.
        AddCondition_DateInterval("受注日", "io.in_order_dt", New DateTime(1990, 1, 1), DateTime.Today)

        ' Only the contracted total starts at 0; the payment figures are out minus in and can be
        ' negative.
        AddCondition_NumberInterval("外注金額", "sum_add_os_price", 0, 9999999999)
        AddCondition_NumberInterval("当月出金額", "sum_os_cash_cur", -9999999999, 9999999999)
        AddCondition_NumberInterval("前月迄出金額", "sum_os_cash_past", -9999999999, 9999999999)
        AddCondition_NumberInterval("累積出金額", "sum_os_cash", -9999999999, 9999999999)
        ' rest_os_cash goes negative when payments through the month exceed the summed
        ' outside-order amounts, so the range admits negatives.
        AddCondition_NumberInterval("出金残高", "rest_os_cash", -9999999999, 9999999999)

    End Sub

End Class
