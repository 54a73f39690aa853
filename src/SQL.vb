''' <summary>
''' Holds the application's SQL text as string constants: member and name-seal lookups, label
''' printing, paper sheet specs, search dialogs for orders, members, materials, sales, bills and
''' cash reports, id/name lookup lists and address search. Nothing here runs a query; each constant
''' is a template. Slots such as {0} and {1} are composite-format items, quoted where the value is
''' text and bare where it is a number. The marker %%__CONDITIONS__%% (or
''' %%__WHERE_AND_CONDITIONS__%%) is not valid SQL and must be replaced before execution. The t_
''' tables are queried with TOP and + concatenation, the rest with group_concat, interval and
''' last_day, so the two groups follow different SQL dialects.
''' </summary>
Public Class SQL
    Public Const Member_Address_All As String _
       = "SELECT " _
       & "PREFECTURE, " _
       & "CITY, " _
       & "TOWN " _
       & "FROM T_ADDRESS " _
       & "WHERE POST_CODE='{0}'"

    ''' <summary>
    ''' Loads one active member by id. {0} is inserted without quotes, so it must be the text of a
    ''' number; for example, 42 gives MEMBER_ID=42. A member whose DELETED_FLG is not 0 gives an
    ''' empty result, not the deleted record. Main and sub addresses come back as split postal-code
    ''' halves plus city and number columns, next to the USE_ADR_SUB flag. There are four phone and
    ''' four email slots, each paired with a type column. The ORDER BY only matters when several
    ''' rows match. Such rows sort by kana, name and id, and rows equal on those keys put the latest
    ''' UPDATE_TIME first.
    ''' </summary>
    Public Const Member_ID_SELECT As String _
       = "SELECT " _
       & "MEMBER_ID, MEMBER_TYPE, MEMBER_NM, MEMBER_NM_KN, " _
       & "USE_ADR_SUB, POST_CD1_01, POST_CD1_02, POST_CD2_01, POST_CD2_02, ADR_CITY1, ADR_CITY2, ADR_NUMBER1, ADR_NUMBER2, " _
       & "TEL1, TEL2, TEL3, TEL4, TEL_TYPE1, TEL_TYPE2, TEL_TYPE3, TEL_TYPE4, EMAIL1, EMAIL2, EMAIL3, EMAIL4, EMAIL_TYPE1, EMAIL_TYPE2, EMAIL_TYPE3, EMAIL_TYPE4, " _
       & "BIRTHDAY, MEMORIALDAY, " _
       & "REMARKS1, REMARKS2, DELETED_FLG, REGISTER_TIME, UPDATE_TIME " _
       & "FROM T_MEMBER " _
       & "WHERE DELETED_FLG=0 AND MEMBER_ID={0} " _
       & "ORDER BY MEMBER_NM_KN, MEMBER_NM, MEMBER_ID, UPDATE_TIME DESC"

    ''' <summary>
    ''' Follows the same pattern as the member lookup, applied to T_NAME_SEAL. {0} is an unquoted
    ''' numeric id, and rows with DELETED_FLG other than 0 are excluded, so a removed seal returns
    ''' no row. NAME_SEAL_TYPE comes back as the raw stored value. The goods report query resolves
    ''' that value to a name through t_name_seal_type. When several rows share the id, the ordering
    ''' falls through kana, name and id to the newest UPDATE_TIME.
    ''' </summary>
    Public Const Name_Seal_ID_SELECT As String _
   = "SELECT " _
   & "NAME_SEAL_ID, NAME_SEAL_NM, NAME_SEAL_KN, NAME_SEAL_TYPE, " _
   & "REMARKS1, REMARKS2, DELETED_FLG, REGISTER_TIME, UPDATE_TIME " _
   & "FROM T_NAME_SEAL " _
   & "WHERE DELETED_FLG=0 AND NAME_SEAL_ID={0} " _
   & "ORDER BY NAME_SEAL_KN, NAME_SEAL_NM, NAME_SEAL_ID, UPDATE_TIME DESC"

    ''' <summary>
    ''' Produces one row per active member and active label address for label printing. The filter
    ''' l.deleted_flg=0 sits inside the left join's ON clause, not in WHERE. That keeps members with
    ''' no active label address, with every l_ column NULL; the same test in WHERE would drop them.
    ''' A member with two active label rows appears twice. Postal halves are joined with +, so '123'
    ''' and '4567' give post_cd1 '1234567'. m_address1 then appends city and number. Only
    ''' option_int_01 values 0 and 2 pass. Sorting disp_group descending lists group 2 before group
    ''' 0.
    ''' </summary>
    Public Const LabelPrint_Report_Select_New As String _
       = "select " _
       & "m.member_id, " _
       & "m.member_nm, " _
       & "m.member_nm_kn, " _
       & "(m.post_cd1_01 + m.post_cd1_02) as post_cd1, " _
       & "m.adr_city1, " _
       & "m.adr_number1, " _
       & "(m.post_cd2_01 + m.post_cd2_02) as post_cd2, " _
       & "m.adr_city2, " _
       & "m.adr_number2, " _
       & "l.label_address_id, " _
       & "l.post_cd as l_post_cd, " _
       & "l.address1, " _
       & "l.address2, " _
       & "l.name1, " _
       & "l.name2, " _
       & "(m.post_cd1_01 + m.post_cd1_02 + m.adr_city1 + m.adr_number1) as m_address1, " _
       & "(m.post_cd2_01 + m.post_cd2_02 + m.adr_city2 + m.adr_number2) as m_address2, " _
       & "l.deleted_flg as l_deleted_flg, " _
       & "l.register_time, " _
       & "l.update_time, " _
       & "m.option_int_01 as disp_group, " _
       & "m.member_type, " _
       & "m.use_adr_sub " _
       & "from t_member as m " _
       & "left join t_label_address as l on (m.member_id=l.member_id and l.deleted_flg=0) " _
       & "where m.deleted_flg=0 and (m.option_int_01=0 or m.option_int_01=2) " _
       & "order by m.option_int_01 desc, m.member_nm_kn, m.member_nm, m.member_id, m.update_time desc"

    ''' <summary>
    ''' Lists active name seals for the label report, each with its type name. name_seal_id is
    ''' aliased member_id, so these rows carry the same key column name as the member label query.
    ''' The inner join drops any seal whose type has no matching t_name_seal_type row. str() on both
    ''' sides makes the join compare the two ids as text rather than as numbers. Rows are ordered by
    ''' seal name, then id, then newest update.
    ''' </summary>
    Public Const LabelPrint_Report_Select_Goods As String _
   = "select " _
   & "m.name_seal_id as member_id, " _
   & "m.name_seal_nm, " _
   & "t.nm as name_seal_type, " _
   & "m.remarks1, " _
   & "m.remarks2 " _
   & "from t_name_seal as m " _
   & "inner join t_name_seal_type t on str(m.name_seal_type)=str(t.id) " _
   & "where m.deleted_flg=0 " _
   & "order by m.name_seal_nm, m.name_seal_id, m.update_time desc"

    ''' <summary>
    ''' Returns every column and every row of t_name_seal, including rows whose DELETED_FLG is set.
    ''' There is no type join and no ORDER BY, so the database decides the row order. This differs
    ''' from the goods query above, which filters deleted rows and sorts by name.
    ''' </summary>
    Public Const LabelPrint_Report_Select_Goods1 As String _
   = "select " _
   & "* " _
   & "from t_name_seal"

    ''' <summary>
    ''' Picks the earliest-registered active label address of one member; {0} is the numeric member
    ''' id, unquoted. Ascending register_time with TOP 1 means the oldest row wins. When two rows
    ''' share the same register_time, this ordering does not decide which one is returned. A member
    ''' with no active label address gives an empty result, not a row of NULLs.
    ''' </summary>
    Public Const LabelPrint_Save_Select_01_New As String _
      = "select top 1 * from t_label_address where member_id={0} and deleted_flg=0 order by register_time"

    ''' <summary>
    ''' Returns every active label address of one member, oldest registration first; {0} is again
    ''' the unquoted member id. When register_time values differ, the first row here is the row the
    ''' TOP 1 query above returns. An empty result means the member has no active label address.
    ''' </summary>
    Public Const LabelPrint_Save_Select_New As String _
       = "select * from t_label_address where member_id={0} and deleted_flg=0 order by register_time"

    ''' <summary>
    ''' Reads one setting value by name. {0} sits inside quotes, so it is text; for example, a name
    ''' X gives nm='X'. If several rows share the name, ORDER BY val DESC with TOP 1 returns the
    ''' greatest val. That comparison follows val's column type: if val is text, '9' sorts above
    ''' '10'. A missing name returns no row. SearchAddress_Select_Setting at the end of the class
    ''' holds exactly the same text.
    ''' </summary>
    Public Const LabelPrint_Settings_Select_New As String _
   = "select top 1 val from t_settings where nm='{0}' order by val desc"

    ''' <summary>
    ''' Runs the same lookup as the settings value query but returns the whole row. The row's other
    ''' columns, including any key column, come back together with val. The largest-val rule still
    ''' picks among duplicate names, and a missing name yields an empty result.
    ''' </summary>
    Public Const LabelPrint_SaveSettings_Select_New As String _
    = "select top 1 * from t_settings where nm='{0}' order by val desc"


    ''' <summary>
    ''' Lists every active sheet specification. Sorting preset descending puts rows with a higher
    ''' preset value first: rows with preset 1 come before rows with preset 0. Within each preset
    ''' value, rows are ordered by maker, then type, then id, so the id makes the order complete.
    ''' </summary>
    Public Const PaperSetting_Select_All As String _
   = "select * from t_sheet_spec where deleted_flg=0 order by preset desc, maker, type, id"

    ''' <summary>
    ''' Fetches one active sheet spec by its unquoted numeric id, but only when preset=0. A preset
    ''' row or a soft-deleted row with that id returns nothing, so an empty result does not by
    ''' itself show that the id is unknown. The ORDER BY id has no effect when only one row matches.
    ''' </summary>
    Public Const PaperSetting_Save_Select_New As String _
    = "select * from t_sheet_spec where id={0} and preset=0 and deleted_flg=0 order by id"


    ''' <summary>
    ''' Returns the active sheet spec with the highest id, whatever its preset value. For example,
    ''' with active ids 3 and 7 and a deleted id 9, it returns 7. No row comes back when every spec
    ''' is deleted.
    ''' </summary>
    Public Const PaperSetting_Select_Latest As String _
       = "select top 1 * from t_sheet_spec where deleted_flg=0 order by id desc"

    'SearchDialog用//
    Public Const SearchDialog_Select_LabelPrint_Filter_New As String _
       = "select " _
       & "m.member_id, " _
       & "m.member_nm, " _
       & "m.member_nm_kn, " _
       & "(m.post_cd1_01 + m.post_cd1_02) as post_cd1, " _
       & "m.adr_city1, " _
       & "m.adr_number1, " _
       & "(m.post_cd2_01 + m.post_cd2_02) as post_cd2, " _
       & "m.adr_city2, " _
       & "m.adr_number2, " _
       & "l.label_address_id, " _
       & "l.post_cd as l_post_cd, " _
       & "l.address1, " _
       & "l.address2, " _
       & "l.name1, " _
       & "l.name2, " _
       & "(m.post_cd1_01 + m.post_cd1_02 + m.adr_city1 + m.adr_number1) as m_address1, " _
       & "(m.post_cd2_01 + m.post_cd2_02 + m.adr_city2 + m.adr_number2) as m_address2, " _
       & "l.deleted_flg as l_deleted_flg, " _
       & "l.register_time, " _
       & "l.update_time, " _
       & "m.option_int_01 as disp_group, " _
       & "m.member_type, " _
       & "m.use_adr_sub " _
       & "from t_member as m " _
       & "left join t_label_address as l on (m.member_id=l.member_id and l.deleted_flg=0) " _
       & "where m.deleted_flg=0 and (m.option_int_01=0 or m.option_int_01=2) %%__CONDITIONS__%% " _
       & "order by m.option_int_01 desc, m.member_nm_kn, m.member_id, m.update_time desc"

    ''' <summary>
    ''' Filter form of the goods query. It adds name_seal_kn to the columns and places
    ''' %%__CONDITIONS__%% right after m.deleted_flg=0 in WHERE. Replacement text must start with a
    ''' connective such as and, because it continues a complete predicate. An empty replacement
    ''' still leaves valid SQL that lists every active seal with a matching type. The marker sits in
    ''' WHERE, not HAVING, so the conditions must use table columns such as m.name_seal_kn rather
    ''' than select aliases like name_seal_type.
    ''' </summary>
    Public Const SearchDialog_Select_LabelPrint_Goods_Filter_New As String _
     = "select " _
     & "m.name_seal_id as member_id, " _
     & "m.name_seal_nm, " _
     & "m.name_seal_kn, " _
     & "t.nm as name_seal_type, " _
     & "m.remarks1, " _
     & "m.remarks2 " _
     & "from t_name_seal as m " _
     & "inner join t_name_seal_type t on str(m.name_seal_type)=str(t.id) " _
     & "where m.deleted_flg=0 %%__CONDITIONS__%% " _
     & "order by m.name_seal_nm, m.name_seal_id, m.update_time desc"

    '受注IF_INの検索：基本
    Public Const SearchDialog_Select_001 As String _
              = "SELECT io.in_order_id, io.work_type_id, wt.nm, io.in_order_nm, im.member_nm, io.in_order_dt, io.person_nm,  " _
              & "  (" _
              & "        select group_concat(om.member_nm separator ',')" _
              & "        from member om" _
              & "        inner join outside_order oo on om.member_id=oo.member_id" _
              & "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" _
              & "    )" _
              & " om_member_nm, io.deleted_flg, date(io.register_time), io.update_time, io.remarks, io.in_order_display_no, im.member_nm_kn," _
              & " (case when (io.option_int_01>0 and io.option_int_n_01>0) then ('3')" _
              & " when (io.option_int_01>0) then ('1')" _
              & " when (io.option_int_n_01>0) then ('2')" _
              & " else ('0') end) construction_type, (case when (io.option_int_01>0) then ('1') else ('0') end) construction_type_self" _
              & " FROM in_order io" _
              & " INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0" _
              & " LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id" _
              & " WHERE io.deleted_flg=0 HAVING 1=1 %%__CONDITIONS__%% ORDER BY io.in_order_dt desc"

    ''' <summary>
    ''' Lists active received orders whose customer member is active and that have at least one
    ''' active outside order. The correlated count in WHERE keeps io rows whose active outside_order
    ''' count is 1 or more. The group_concat subquery joins the outside members' names with commas,
    ''' giving text such as A,B. That column has no alias, so it is read by position, unlike
    ''' SearchDialog_Select_001, which names it om_member_nm. Here the marker follows a WHERE
    ''' predicate, so conditions start with and and use table columns. SearchDialog_Select_001 puts
    ''' its marker after HAVING 1=1, where aliases like construction_type are allowed.
    ''' </summary>
    Public Const SearchDialog_Select_002 As String _
              = "SELECT io.in_order_id, io.work_type_id, wt.nm, io.in_order_nm, im.member_nm, io.in_order_dt, io.person_nm,  " _
              & "  (" _
              & "        select group_concat(om.member_nm separator ',')" _
              & "        from member om" _
              & "        inner join outside_order oo on om.member_id=oo.member_id" _
              & "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" _
              & "    )" _
              & ", io.deleted_flg, date(io.register_time), io.update_time, io.remarks, io.in_order_display_no" _
              & " FROM in_order io" _
              & " INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0" _
              & " LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id" _
              & " WHERE    (select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) >= 1" _
              & "    and io.deleted_flg=0 %%__CONDITIONS__%% ORDER BY io.in_order_dt desc"

    ''' <summary>
    ''' Uses the same columns and joins as the previous query but keeps only orders with no active
    ''' outside order. The test is &lt;=0, which matches only 0 because a count is never negative.
    ''' So each active order with an active customer appears in exactly one of the two lists. The
    ''' same WHERE rules apply to the conditions marker, and results are listed newest in_order_dt
    ''' first.
    ''' </summary>
    Public Const SearchDialog_Select_003 As String _
              = "SELECT io.in_order_id, io.work_type_id, wt.nm, io.in_order_nm, im.member_nm, io.in_order_dt, io.person_nm,  " _
              & "  (" _
              & "        select group_concat(om.member_nm separator ',')" _
              & "        from member om" _
              & "        inner join outside_order oo on om.member_id=oo.member_id" _
              & "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" _
              & "    )" _
              & ", io.deleted_flg, date(io.register_time), io.update_time, io.remarks, io.in_order_display_no" _
              & " FROM in_order io" _
              & " INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0" _
              & " LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id" _
              & " WHERE    (select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) <= 0" _
              & "    and io.deleted_flg=0 %%__CONDITIONS__%% ORDER BY io.in_order_dt desc"

    'SearchDialog(004)OS_ORDER
    Public Const SearchDialog_Select_004 As String _
              = "SELECT oo.os_order_id, io.work_type_id, wt.nm, io.in_order_id, io.in_order_nm, im.member_nm, om.member_nm, oo.os_order_dt, oo.person_nm, oo.deleted_flg, date(oo.register_time), oo.update_time, oo.remarks, io.in_order_display_no, im.member_nm_kn, io.person_nm, io.remarks" _
              & " FROM outside_order oo" _
              & " INNER JOIN in_order io on oo.in_order_id=oo.in_order_id and io.deleted_flg=0" _
              & " INNER JOIN member om on oo.member_id=om.member_id and om.deleted_flg=0" _
              & " INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0" _
              & " LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id" _
              & " WHERE io.in_order_id=oo.in_order_id and oo.deleted_flg = 0 %%__CONDITIONS__%% ORDER BY oo.os_order_dt desc"

    'SearchDialog(005)MEMBER
    Public Const SearchDialog_Select_005 As String _
              = "SELECT m.member_id, mt.nm, ft.nm, m.member_nm, m.member_nm_kn, jt.id, jt.nm job_type, m.deleted_flg, date(m.register_time), m.update_time" _
              & " FROM member m" _
              & " INNER JOIN member_type mt ON m.member_type_id=mt.id" _
              & " INNER JOIN firm_type ft ON m.firm_type_id=ft.id" _
              & " INNER JOIN job_type jt ON m.job_type_id=jt.id" _
              & " WHERE deleted_flg=0 %%__CONDITIONS__%% ORDER BY m.member_id"

    'SearchDialog（006)MEMBER(得意先)
    Public Const SearchDialog_Select_006 As String _
             = "SELECT m.member_id, m.firm_type_id, ft.nm, m.member_nm, m.member_nm_kn, jt.id, jt.nm job_type, m.deleted_flg, date(m.register_time), m.update_time" _
             & " FROM member m" _
             & " INNER JOIN firm_type ft ON m.firm_type_id=ft.id" _
             & " INNER JOIN job_type jt ON m.job_type_id=jt.id" _
             & " WHERE m.member_type_id=2/*得意先*/ and deleted_flg=0 and m.option_int_n_01 is NULL %%__CONDITIONS__%% ORDER BY m.member_nm_kn, m.member_id"

    'SearchDialog（007)MEMBER(外注先)
    Public Const SearchDialog_Select_007 As String _
             = "SELECT m.member_id, m.firm_type_id, ft.nm, m.member_nm, m.member_nm_kn, jt.id, jt.nm job_type, m.deleted_flg, date(m.register_time), m.update_time" _
             & " FROM member m" _
             & " INNER JOIN firm_type ft ON m.firm_type_id=ft.id" _
             & " INNER JOIN job_type jt ON m.job_type_id=jt.id" _
             & " WHERE m.member_type_id=3/*外注先*/ and deleted_flg=0 and m.option_int_n_01 is NULL %%__CONDITIONS__%% ORDER BY m.member_nm_kn, m.member_id"

    'SearchDialog(008)MEMBER(従業員・外注先）
    Public Const SearchDialog_Select_008 As String _
              = "SELECT m.member_id, mt.nm, ft.nm, m.member_nm, m.member_nm_kn, m.day_pay, jt.id, jt.nm job_type_id, m.deleted_flg, date(m.register_time), m.update_time" _
              & " FROM member m" _
              & " INNER JOIN member_type mt ON m.member_type_id=mt.id" _
              & " INNER JOIN firm_type ft ON m.firm_type_id=ft.id" _
              & " INNER JOIN job_type jt ON m.job_type_id=jt.id" _
              & " WHERE m.member_type_id in (1/*従業員*/,3/*外注先*/) and deleted_flg=0 and m.option_int_n_01 is NULL %%__CONDITIONS__%% ORDER BY m.member_nm_kn, m.member_id"

    'SearchDialog(009)MATERIAL
    Public Const SearchDialog_Select_009 As String _
              = "SELECT m.material_id, m.material_type_id, mat.nm, m.material_nm, m.material_unit_id, ut.nm, m.material_cost, m.deleted_flg, date(m.register_time), m.update_time" _
              & " FROM material m" _
              & " LEFT OUTER JOIN material_type mat ON m.material_type_id=mat.id" _
              & " INNER JOIN unit ut ON m.material_unit_id=ut.id" _
              & " WHERE deleted_flg=0 ORDER BY mat.id, m.material_id"

    'SearchDialog(2002)InOrder-Filter用//
    Public Const SearchDialog_Select_InOrder_Filter As String _
              = "SELECT io.in_order_id, io.work_type_id, wt.nm wt_nm, ost.id, ost.nm status_nm, io.in_order_nm, im.member_nm, im.member_nm_kn, io.in_order_dt, io.person_nm," _
              & " io.option_int_01 io_option_int_01, coalesce(io.option_int_n_01,0) io_option_int_n_01, " _
              & " ((select sum(ioaa.add_in_price) from in_order_add ioaa where io.in_order_id=ioaa.in_order_id and ioaa.deleted_flg=0) - io.option_int_01 - coalesce(io.option_int_n_01,0)) residual_amount,  " _
              & "  (" _
              & "        select group_concat(om.member_nm separator ',')" _
              & "        from member om" _
              & "        inner join outside_order oo on om.member_id=oo.member_id" _
              & "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" _
              & "    ) om_member_nm,  " _
              & "  (" _
              & "        select group_concat(om.member_nm_kn separator ',')" _
              & "        from member om" _
              & "        inner join outside_order oo on om.member_id=oo.member_id" _
              & "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0" _
              & "    ) om_member_nm_kn, " _
              & "	coalesce((select sum(ioa.add_in_price) " _
              & "		from in_order_add ioa where ioa.in_order_id=io.in_order_id and ioa.deleted_flg=0),0) sum_add_price, " _
              & "		coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " _
              & "		from in_cash_report icr where icr.in_order_id=io.in_order_id " _
              & "		and icr.deleted_flg=0),0) sum_cash, io.deleted_flg, date(io.register_time), io.update_time, io.remarks, io.in_order_display_no," _
              & " (case when (io.option_int_01>0 and io.option_int_n_01>0) then ('3')" _
              & " when (io.option_int_01>0) then ('1')" _
              & " when (io.option_int_n_01>0) then ('2')" _
              & " else ('0') end) construction_type" _
              & " FROM in_order io" _
              & " INNER JOIN member im on io.member_id=im.member_id and im.deleted_flg=0" _
              & " INNER JOIN order_status_type ost on io.in_order_status_id=ost.id " _
              & " LEFT OUTER JOIN work_type wt ON io.work_type_id=wt.id" _
              & " WHERE io.deleted_flg=0 HAVING 1=1 %%__CONDITIONS__%% ORDER BY io.in_order_dt desc"

    'SearchDialog(Member-Filter）
    Public Const SearchDialog_Select_Member_Filter As String _
       = "select m.member_id, m.member_nm, t.id, t.nm type_nm, f.id, f.nm firm_nm, j.id, j.nm job_nm, " _
       & "m.register_time, coalesce(m.remarks,'') remarks, m.trading_halt, m.member_nm_kn, member_nm_s, member_nm_kn_s, " _
       & "post_cd, adr_pref, adr_city, adr_town, adr_number, adr_other, " _
       & "birthday, day_pay, closing_day, pay_day_type_id, p.nm pay_day_type_nm, workplace, president, " _
       & "tel1, tel2, tel3, tel4, tel_type1, tel_type2, tel_type3, tel_type4, " _
       & "email1, email2, email_type1, email_type2," _
       & "option_int_01, option_int_n_01, option_float_01, option_float_n_01, option_text, option_text_n_01, " _
       & "deleted_flg, update_time " _
       & "from member m " _
       & "inner join member_type t on t.id=m.member_type_id " _
       & "inner join firm_type f on f.id=m.firm_type_id " _
       & "inner join job_type j on j.id=m.job_type_id " _
       & "inner join pay_day_type p on p.id=m.pay_day_type_id " _
       & "where m.deleted_flg=0 and m.option_int_n_01 is NULL %%__CONDITIONS__%% order by m.member_nm_kn, m.member_id"

    'SearchDialog(Material-Filter）
    Public Const SearchDialog_Select_Material_Filter As String _
       = "select m.material_id, m.material_nm, m.material_type_id, t.nm type_nm, m.material_unit_id, u.nm unit_nm, " _
       & "m.material_cost, m.price_1, m.price_2, m.price_3, m.price_4, m.price_5, m.price_6, m.price_7, m.price_8, m.price_9, m.price_10, m.remarks, " _
       & "date(m.register_time) register_date, m.option_int_01 display_order " _
       & "from material m " _
       & "inner join material_type t on m.material_type_id=t.id " _
       & "inner join unit u on m.material_unit_id=u.id " _
       & "where deleted_flg=0 and option_int_n_01 is NULL %%__CONDITIONS__%% order by m.material_type_id, m.material_id"

    'SearchDialog(BillRegister-Filter）
    Public Const SearchDialog_Select_BillRegister_Filter As String _
       = "select s.sales_id, s.member_id, m.member_nm, s.in_order_id, io.in_order_nm, s.sales_dt, s.material_id, t.material_nm, " _
       & "	s.unit_cost, s.unit_price, s.count, t.material_unit_id, u.nm unit_nm, s.tax, s.remarks, " _
       & "   (s.unit_price*s.count) sales_without_tax, (s.unit_price*s.count+s.tax) sales_with_tax, " _
       & "   ((s.unit_price-s.unit_cost)*s.count) gross_profit, (100*(s.unit_price-s.unit_cost)/s.unit_price) gross_profit_rate, " _
       & "   m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, io.in_order_display_no " _
       & "	from sales s " _
       & "	inner join in_order io on s.in_order_id=io.in_order_id and io.deleted_flg=0 " _
       & "	inner join member m on io.member_id=m.member_id and m.deleted_flg=0  " _
       & "	inner join material t on s.material_id=t.material_id and t.deleted_flg=0 " _
       & "	inner join unit u on t.material_unit_id=u.id " _
       & "	where s.deleted_flg=0 and s.member_id={0}   " _
       & " having 1=1 %%__CONDITIONS__%% " _
       & "	order by s.sales_dt desc, io.in_order_id, t.material_type_id, s.register_time desc, t.material_id"

    'SearchDialog(Bill-Filter）
    Public Const SearchDialog_Select_Bill_Filter As String _
       = "select b.bill_id, b.member_id, m.member_nm, b.bill_dt, b.bill_no, " _
       & "   concat('20',substr(bill_no,1,2),'年',substr(bill_no,3,2),'月') target_ym, " _
       & "   b.pre_bill, b.pre_receive, b.sales, b.tax, b.issued_flg, b.remarks, " _
       & "   (b.pre_bill-b.pre_receive) pre_remain, (b.sales+b.tax) bill_amount " _
       & "	from bill b " _
       & "	inner join member m on b.member_id=m.member_id " _
       & "	where b.deleted_flg=0 and b.member_id={0}   " _
       & " having 1=1 %%__CONDITIONS__%% " _
       & "	order by b.issued_flg, b.bill_dt desc, b.bill_no, b.bill_id"

    'SearchDialog(SalesPlan01-Used-Filter）
    Public Const SearchDialog_Select_SalesPlan01_Used_Filter As String _
       = "select io.in_order_id, io.in_order_nm, s.sales_dt, s.material_id, m.material_nm, sum(s.count) sum_count, u.nm unit_nm, " _
       & "	(case when {1}<=day(last_day(s.sales_dt)) " _
       & "	 then (case when day(s.sales_dt)<={1} " _
       & "		then (s.sales_dt - interval (day(s.sales_dt)-{1}) day) " _
       & "		else (s.sales_dt - interval (day(s.sales_dt)-{1}) day + interval 1 month) " _
       & "		end) " _
       & "	 else (case when day(s.sales_dt)<={1} " _
       & "		then (s.sales_dt - interval day(s.sales_dt) day + interval 1 month) " _
       & "		else (s.sales_dt - interval day(s.sales_dt) day + interval 2 month) " _
       & "		end) " _
       & "	 end) settle_date, m.material_unit_id " _
       & "	from in_order io " _
       & "	inner join sales s on io.in_order_id=s.in_order_id and s.deleted_flg=0 " _
       & "	inner join material m on s.material_id=m.material_id " _
       & "	inner join unit u on m.material_unit_id=u.id " _
       & "	where io.deleted_flg=0 and io.in_order_id={0} " _
       & "	group by io.in_order_id, settle_date, m.material_id   " _
       & " having 1=1 %%__CONDITIONS__%% " _
       & "	order by io.in_order_id, settle_date, m.material_id"

    'SearchDialog(SalesPlan02-All-Filter）

    Public Const SearchDialog_Select_SalesPlan02_All_Filter As String _
      = "select io.in_order_id, io.in_order_nm, m.material_id, m.material_nm, u.nm unit_nm, sum(t.used_count) sum_used, sum(t.plan_count) sum_plan, " _
      & "	(sum(t.used_count) - sum(t.plan_count)) diff, 100*(sum(t.used_count) / sum(t.plan_count) -1) diff_rate, m.material_unit_id " _
      & "	from in_order io " _
      & "	inner join" _
      & "		((select in_order_id, material_id, sum(count) used_count, 0 plan_count from sales where in_order_id={0} and deleted_flg=0 group by material_id)" _
      & "			union all" _
      & "		(select in_order_id, material_id, 0 used_count, count plan_count from sales_plan where in_order_id={0} and deleted_flg=0)) t " _
      & "			on io.in_order_id=t.in_order_id " _
      & "	inner join material m on t.material_id=m.material_id " _
      & "	inner join unit u on m.material_unit_id=u.id " _
      & "	where io.deleted_flg=0 and io.in_order_id={0} " _
      & "	group by io.in_order_id, m.material_id   " _
      & " having 1=1 %%__CONDITIONS__%% " _
      & "	order by io.in_order_id, m.material_id"


    'SearchDialog(Construction-All-Filter-1905）
    Public Const SearchDialog_Select_ConstructionAll_Filter As String _
            = "select io.in_order_id, io.in_order_dt, io.in_order_display_no, io.in_order_nm, im.member_id im_member_id, im.member_nm im_member_nm, " _
            & "    coalesce(ios.sum_add_price_in,0) sum_add_price, coalesce(io.option_int_01,0) in_order_amount, " _
            & "    coalesce(dw.sum_worker,0) io_sum_worker, coalesce(io.option_int_01,0)/dw.sum_worker amount_a_worker, " _
            & "    coalesce(dw.sum_work_cost,0) io_sum_work_cost, coalesce(dm.sum_material_cost,0) io_sum_material_cost, coalesce(de.sum_expense,0) io_sum_expense, " _
            & "    (coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0)) io_sum_cost, " _
            & "    (coalesce(io.option_int_01,0)-(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))) io_profit, " _
            & "    (100*(1-(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))/io.option_int_01)) io_profit_ratio, " _
            & "    ( " _
            & "        select group_concat(om.member_nm separator ',') " _
            & "        from member om " _
            & "        inner join outside_order oo on om.member_id=oo.member_id " _
            & "        where oo.in_order_id=io.in_order_id and om.deleted_flg=0 and oo.deleted_flg=0 " _
            & "    ) om_member_nm, " _
            & "    coalesce(io.option_int_n_01,0) os_order_amount, coalesce(oos.sum_add_price_os,0) sum_add_price_os, " _
            & "    (coalesce(io.option_int_n_01,0) - coalesce(oos.sum_add_price_os,0)) oo_profit, " _
            & "    (100*((coalesce(io.option_int_n_01,0) - coalesce(oos.sum_add_price_os,0)) / coalesce(io.option_int_n_01,0))) os_profit_ratio, " _
            & "    coalesce(s.sum_profit,0) os_profit_mat, (coalesce(io.option_int_n_01,0) - coalesce(oos.sum_add_price_os,0) + coalesce(s.sum_profit,0)) os_profit_inc_mat, " _
            & "    (100*((coalesce(io.option_int_n_01,0) - coalesce(oos.sum_add_price_os,0) + coalesce(s.sum_profit,0)) / coalesce(io.option_int_n_01,0))) os_profit_ratio_inc_mat, " _
            & "    (coalesce(ios.sum_add_price_in,0) - coalesce(io.option_int_n_01,0) - coalesce(io.option_int_01,0)) residual_amount, " _
            & "    (coalesce(ios.sum_add_price_in,0) - coalesce(oos.sum_add_price_os,0) + coalesce(s.sum_profit,0) - (coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))) total_profit, " _
            & "    (100*((coalesce(ios.sum_add_price_in,0) - coalesce(oos.sum_add_price_os,0) + coalesce(s.sum_profit,0) - (coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0)))/ios.sum_add_price_in)) total_profit_ratio, " _
            & "    im.member_nm_kn, im.member_nm_s, im.member_nm_kn_s, " _
            & "    (case when (io.option_int_01>0 and io.option_int_n_01>0) then (3) " _
            & "when (io.option_int_n_01>0) then (2) " _
            & "else (1) end) construction_type, " _
            & "    (case when (io.option_int_01<=0 and io.option_int_n_01<=0) then ('-') " _
            & "when (io.option_int_01>0 and io.option_int_n_01>0) then ('本体＋外注') " _
            & "when (io.option_int_n_01>0) then ('外注工事') " _
            & "else ('本体工事') end) construction_type_nm, " _
            & "    (case when (io.option_int_01>0) then (1) else (0) end) construction_type_self, (case when (io.option_int_n_01>0) then (1) else (0) end) construction_type_out, " _
            & "    iost.nm io_status_nm " _
            & "    from in_order io " _
            & "    inner join member im on io.member_id=im.member_id and im.deleted_flg=0 " _
            & "    inner join order_status_type iost on io.in_order_status_id=iost.id " _
            & "    left outer join (select dr.in_order_id, sum(dr.work_rate) sum_worker, sum(dr.work_cost * dr.work_rate) sum_work_cost " _
            & "           from daily_report dr where dr.deleted_flg=0 and dr.member_id>0 group by dr.in_order_id) dw on io.in_order_id=dw.in_order_id " _
            & "    left outer join (select dr.in_order_id, sum(dr.material_cost*dr.material_count) sum_material_cost " _
            & "           from daily_report dr where dr.deleted_flg=0 and dr.material_id>0 group by dr.in_order_id) dm on io.in_order_id=dm.in_order_id " _
            & "    left outer join (select dr.in_order_id, sum(dr.expense) sum_expense " _
            & "           from daily_report dr where dr.deleted_flg=0 group by dr.in_order_id) de on io.in_order_id=de.in_order_id " _
            & "    left outer join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0 " _
            & "    left outer join order_status_type ost on io.in_order_status_id=ost.id " _
            & "    left outer join (select ioa.in_order_id, sum(ioa.add_in_price) sum_add_price_in " _
            & "            from in_order_add ioa " _
            & "            where ioa.deleted_flg=0 " _
            & "            group by ioa.in_order_id) ios on io.in_order_id=ios.in_order_id " _
            & "    left outer join (select oo.in_order_id, sum(ooa.add_os_price) sum_add_price_os " _
            & "            from outside_order oo " _
            & "            inner join outside_order_add ooa on oo.os_order_id=ooa.os_order_id and ooa.deleted_flg=0 " _
            & "            where oo.deleted_flg=0 " _
            & "            group by oo.in_order_id) oos on oos.in_order_id=io.in_order_id " _
            & "    left outer join (select in_order_id, sum((unit_price-unit_cost)*count) sum_profit " _
            & "            from sales sl " _
            & "            inner join member sm on sl.member_id=sm.member_id and sm.deleted_flg=0 " _
            & "            where sl.deleted_flg=0 " _
            & "            group by in_order_id) s on io.in_order_id=s.in_order_id " _
            & "    where io.deleted_flg=0 " _
            & "    group by io.in_order_id " _
            & "    having 1=1 %%__CONDITIONS__%% " _
            & "    order by io.in_order_dt desc, io.in_order_id desc "


    'SearchDialog(Construction-Filter）
    Public Const __SearchDialog_Select_Construction_Filter As String _
       = "select io.in_order_id, io.in_order_dt, io.in_order_nm, ost.nm status_nm, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " _
       & "	sum(ioa.add_in_price) sum_add_price, dw.sum_worker, dm.sum_material_cost, de.sum_expense, " _
       & "	sum(ioa.add_in_price)/dw.sum_worker price_a_worker, dw.sum_work_cost,  " _
       & "  (dw.sum_work_cost+de.sum_expense+dm.sum_material_cost) sum_cost, " _
       & "	(sum(ioa.add_in_price)-dm.sum_material_cost) gross_profit, " _
       & "	(100*(1-dm.sum_material_cost/sum(ioa.add_in_price))) gross_profit_ratio " _
       & "	from in_order io " _
       & "	inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " _
       & "	inner join order_status_type ost on io.in_order_status_id=ost.id " _
       & "	left outer join in_order_add ioa on io.in_order_id=ioa.in_order_id and ioa.deleted_flg=0 " _
       & "	left outer join (select dr.in_order_id, sum(dr.item_count) sum_worker, sum(dr.item_price*dr.item_count) sum_work_cost " _
       & "			 from dailyreport dr where dr.deleted_flg=0 and dr.expense_type_id=1 group by dr.in_order_id) dw on io.in_order_id=dw.in_order_id " _
       & "	left outer join (select dr.in_order_id, sum(dr.item_price*dr.item_count) sum_material_cost " _
       & "			 from dailyreport dr where dr.deleted_flg=0 and dr.expense_type_id=2 group by dr.in_order_id) dm on io.in_order_id=dm.in_order_id " _
       & "	left outer join (select dr.in_order_id, sum(dr.item_price*dr.item_count) sum_expense " _
       & "			 from dailyreport dr where dr.deleted_flg=0 and dr.expense_type_id>=3 group by dr.in_order_id) de on io.in_order_id=de.in_order_id " _
       & "	where io.deleted_flg=0 and " _
       & "		(select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) <= 0 " _
       & "	group by io.in_order_id   " _
       & " having 1=1 %%__CONDITIONS__%% " _
       & "	order by io.in_order_dt desc, io.in_order_id desc"

    'SearchDialog(Construction-Filter-1905）
    Public Const SearchDialog_Select_Construction_Filter As String _
      = "select io.in_order_id, io.in_order_dt, io.in_order_nm, ost.nm status_nm, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " _
      & "	sum(ioa.add_in_price) sum_add_price, dw.sum_worker, dm.sum_material_cost, de.sum_expense, " _
      & "	sum(ioa.add_in_price)/dw.sum_worker price_a_worker, dw.sum_work_cost, " _
      & "	(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0)) sum_cost,  " _
      & "	(sum(ioa.add_in_price)-(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))) gross_profit,  " _
      & "	(100*(1-(coalesce(dw.sum_work_cost,0) + coalesce(dm.sum_material_cost,0) + coalesce(de.sum_expense,0))/sum(ioa.add_in_price))) gross_profit_ratio, io.in_order_display_no " _
      & "	from in_order io " _
      & "	inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " _
      & "	inner join order_status_type ost on io.in_order_status_id=ost.id " _
      & "	left outer join in_order_add ioa on io.in_order_id=ioa.in_order_id and ioa.deleted_flg=0 " _
      & "   left outer join (select dr.in_order_id, sum(dr.work_rate) sum_worker, sum(dr.work_cost * dr.work_rate) sum_work_cost " _
      & "               from daily_report dr where dr.deleted_flg=0 and dr.member_id>0 group by dr.in_order_id) dw on io.in_order_id=dw.in_order_id " _
      & "   left outer join (select dr.in_order_id, sum(dr.material_cost*dr.material_count) sum_material_cost " _
      & "               from daily_report dr where dr.deleted_flg=0 and dr.material_id>0 group by dr.in_order_id) dm on io.in_order_id=dm.in_order_id " _
      & "   left outer join (select dr.in_order_id, sum(dr.expense) sum_expense " _
      & "               from daily_report dr where dr.deleted_flg=0 group by dr.in_order_id) de on io.in_order_id=de.in_order_id " _
      & "	where io.deleted_flg=0 and " _
      & "		(select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) <= 0 " _
      & "	group by io.in_order_id having 1=1 %%__CONDITIONS__%% " _
      & "	order by io.in_order_dt desc, io.in_order_id desc"

    'SearchDialog(SubContruct-Filter）
    Public Const SearchDialog_Select_SubContract_Filter As String _
       = "select io.in_order_id, io.in_order_dt, io.in_order_nm, ost.nm status_nm, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " _
       & "ios.sum_add_price_in, oos.sum_add_price_os, s.sum_profit, (ios.sum_add_price_in - oos.sum_add_price_os) gross_profit, " _
       & "(100*((ios.sum_add_price_in - oos.sum_add_price_os) / ios.sum_add_price_in)) gross_profit_ratio, s.sum_profit, " _
       & "(ios.sum_add_price_in - oos.sum_add_price_os + coalesce(s.sum_profit,0)) gross_profit_inc_mat, " _
       & "(100*((ios.sum_add_price_in - oos.sum_add_price_os + coalesce(s.sum_profit,0)) / ios.sum_add_price_in)) gross_profit_ratio_inc_mat, io.in_order_display_no " _
       & "from in_order io " _
       & "inner join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0 " _
       & "inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " _
       & "inner join order_status_type ost on io.in_order_status_id=ost.id " _
       & "left outer join (select ioa.in_order_id, sum(ioa.add_in_price) sum_add_price_in " _
       & "		from in_order_add ioa " _
       & "		where ioa.deleted_flg=0 " _
       & "		group by ioa.in_order_id) ios on io.in_order_id=ios.in_order_id " _
       & "left outer join (select oo.in_order_id, sum(ooa.add_os_price) sum_add_price_os " _
       & "		from outside_order oo " _
       & "		inner join outside_order_add ooa on oo.os_order_id=ooa.os_order_id and ooa.deleted_flg=0 " _
       & "		where oo.deleted_flg=0 " _
       & "		group by oo.in_order_id) oos on oos.in_order_id=io.in_order_id " _
       & " left outer join (select in_order_id, sum((unit_price-unit_cost)*count) sum_profit " _
       & "       from sales sl " _
       & "       inner join member sm on sl.member_id=sm.member_id and sm.deleted_flg=0 " _
       & "		where sl.deleted_flg=0 " _
       & "		group by in_order_id) s on io.in_order_id=s.in_order_id " _
       & "where io.deleted_flg=0 and " _
       & "	(select count(*) from outside_order oo where oo.in_order_id=io.in_order_id and oo.deleted_flg=0) >= 1 " _
       & "group by io.in_order_id having 1=1 %%__CONDITIONS__%% " _
       & "order by io.in_order_dt desc, io.in_order_id desc"

    'SearchDialog(CashReportAll-Filter）
    Public Const SearchDialog_Select_CashReportAll_Filter As String _
       = "select io.in_order_id, io.in_order_nm, io.in_order_dt, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " _
       & "	coalesce((select sum(ioa.add_in_price) " _
       & "		from in_order_add ioa where ioa.in_order_id=io.in_order_id and ioa.deleted_flg=0),0) sum_add_in_price, " _
       & "		coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " _
       & "		from in_cash_report icr where icr.in_order_id=io.in_order_id " _
       & "		and year(icr.in_cash_dt)={0} and month(icr.in_cash_dt)={1} and icr.deleted_flg=0),0) sum_in_cash_cur, " _
       & "	coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " _
       & "		from in_cash_report icr where icr.in_order_id=io.in_order_id " _
       & "		and icr.in_cash_dt<cast('{0}-{1}-01' as DATE) and icr.deleted_flg=0),0) sum_in_cash_past, " _
       & "	coalesce((select sum(ooa.add_os_price) " _
       & "		from outside_order_add ooa where ooa.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) and ooa.deleted_flg=0),0) sum_add_os_price, " _
       & "		coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " _
       & "		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " _
       & "		and year(ocr.os_cash_dt)={0} and month(ocr.os_cash_dt)={1} and ocr.deleted_flg=0),0) sum_os_cash_cur, " _
       & "	coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " _
       & "		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " _
       & "		and ocr.os_cash_dt<cast('{0}-{1}-01' as DATE) and ocr.deleted_flg=0),0) sum_os_cash_past   , io.in_order_display_no " _
       & "	from in_order io   " _
       & " inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " _
       & "	left outer join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0 " _
       & "	where io.deleted_flg=0 " _
       & "	group by io.in_order_id   " _
       & " having 1=1 %%__CONDITIONS__%% " _
       & "	order by io.in_order_dt desc, io.in_order_id desc"

    'SearchDialog(CashReportInOrder-Filter）
    Public Const SearchDialog_Select_CashReportInOrder_Filter As String _
       = "select io.in_order_id, io.in_order_nm, io.in_order_dt, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " _
       & "	coalesce((select sum(ioa.add_in_price) " _
       & "		from in_order_add ioa where ioa.in_order_id=io.in_order_id and ioa.deleted_flg=0),0) sum_add_in_price, " _
       & "		coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " _
       & "		from in_cash_report icr where icr.in_order_id=io.in_order_id " _
       & "		and year(icr.in_cash_dt)={0} and month(icr.in_cash_dt)={1} and icr.deleted_flg=0),0) sum_in_cash_cur, " _
       & "	coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " _
       & "		from in_cash_report icr where icr.in_order_id=io.in_order_id " _
       & "		and icr.in_cash_dt<cast('{0}-{1}-01' as DATE) and icr.deleted_flg=0),0) sum_in_cash_past, " _
       & "	coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " _
       & "		from in_cash_report icr where icr.in_order_id=io.in_order_id " _
       & "		and icr.in_cash_dt<date_add(cast('{0}-{1}-01' as DATE), interval 1 month) and icr.deleted_flg=0),0) sum_in_cash, " _
       & "	coalesce((select sum(ioa.add_in_price) " _
       & "		from in_order_add ioa where ioa.in_order_id=io.in_order_id and ioa.deleted_flg=0),0)   " _
       & " - " _
       & "	coalesce((select sum(icr.in_cash_in_price - icr.in_cash_out_price) " _
       & "		from in_cash_report icr where icr.in_order_id=io.in_order_id " _
       & "		and icr.in_cash_dt<date_add(cast('{0}-{1}-01' as DATE), interval 1 month) and icr.deleted_flg=0),0) rest_in_cash   , io.in_order_display_no " _
       & "	from in_order io   " _
       & " inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " _
       & "	left outer join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0 " _
       & "	where io.deleted_flg=0 " _
       & "	group by io.in_order_id   " _
       & " having 1=1 %%__CONDITIONS__%% " _
       & "	order by io.in_order_dt desc, io.in_order_id desc"

    'SearchDialog(CashReportOsOrder-Filter）
    Public Const SearchDialog_Select_CashReportOsOrder_Filter As String _
       = "select io.in_order_id, io.in_order_nm, io.in_order_dt, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, " _
       & "	coalesce((select sum(ooa.add_os_price) " _
       & "		from outside_order_add ooa where ooa.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) and ooa.deleted_flg=0),0) sum_add_os_price, " _
       & "		coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " _
       & "		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " _
       & "		and year(ocr.os_cash_dt)={0} and month(ocr.os_cash_dt)={1} and ocr.deleted_flg=0),0) sum_os_cash_cur, " _
       & "	coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " _
       & "		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " _
       & "		and ocr.os_cash_dt<cast('{0}-{1}-01' as DATE) and ocr.deleted_flg=0),0) sum_os_cash_past, " _
       & "	coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " _
       & "		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " _
       & "		and ocr.os_cash_dt<date_add(cast('{0}-{1}-01' as DATE), interval 1 month) and ocr.deleted_flg=0),0) sum_os_cash, " _
       & "	(coalesce((select sum(ooa.add_os_price) " _
       & "		from outside_order_add ooa where ooa.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) and ooa.deleted_flg=0),0)   " _
       & "   - " _
       & "	 coalesce((select sum(ocr.os_cash_out_price - ocr.os_cash_in_price) " _
       & "		from outside_cash_report ocr where ocr.os_order_id in (select oo2.os_order_id from outside_order oo2 where oo2.in_order_id=io.in_order_id and oo2.deleted_flg=0) " _
       & "		and ocr.os_cash_dt<date_add(cast('{0}-{1}-01' as DATE), interval 1 month) and ocr.deleted_flg=0),0)) rest_os_cash   , io.in_order_display_no " _
       & "	from in_order io   " _
       & " inner join member m on io.member_id=m.member_id and m.deleted_flg=0 " _
       & "	left outer join outside_order oo on io.in_order_id=oo.in_order_id and oo.deleted_flg=0 " _
       & "	where io.deleted_flg=0 " _
       & "	group by io.in_order_id   " _
       & " having 1=1 %%__CONDITIONS__%% " _
       & "	order by io.in_order_dt desc, io.in_order_id desc"

    'SearchDialog(CashReport-Filter)
    Public Const SearchDialog_Select_CashReport_Filter As String _
       = "select * from ((select icr.in_cash_report_id cash_report_id, io.in_order_id, io.in_order_nm, " _
       & "   im.member_nm io_member_nm, im.member_nm_kn io_member_nm_kn, im.member_nm_s io_member_nm_s, im.member_nm_kn_s io_member_nm_kn_s, " _
       & "   im.member_nm tm_member_nm, im.member_nm_kn tm_member_nm_kn, im.member_nm_s tm_member_nm_s, im.member_nm_kn_s tm_member_nm_kn_s, " _
       & "	icr.in_cash_dt cash_dt, icr.in_cash_in_price cash_in_price, icr.in_cash_out_price cash_out_price, icr.remarks, icr.update_time   , io.in_order_display_no " _
       & "	from in_order io " _
       & "	inner join in_cash_report icr on io.in_order_id=icr.in_order_id and icr.deleted_flg=0 " _
       & "	inner join member im on io.member_id=im.member_id)  " _
       & "union(select ocr.os_cash_report_id cash_report_id, io.in_order_id, io.in_order_nm, " _
       & "   im.member_nm io_member_nm, im.member_nm_kn io_member_nm_kn, im.member_nm_s io_member_nm_s, im.member_nm_kn_s io_member_nm_kn_s, " _
       & "   om.member_nm tm_member_nm, om.member_nm_kn tm_member_nm_kn, om.member_nm_s tm_member_nm_s, om.member_nm_kn_s tm_member_nm_kn_s, " _
       & "	ocr.os_cash_dt cash_dt, ocr.os_cash_in_price cash_in_price, ocr.os_cash_out_price cash_out_price, ocr.remarks, ocr.update_time   , io.in_order_display_no " _
       & "	from in_order io " _
       & "	inner join outside_order oo on io.in_order_id=oo.in_order_id " _
       & "	inner join outside_cash_report ocr on oo.os_order_id=ocr.os_order_id and ocr.deleted_flg=0 " _
       & "	inner join member im on io.member_id=im.member_id " _
       & "	inner join member om on oo.member_id=om.member_id)) t " _
       & "having 1=1 %%__CONDITIONS__%% " _
       & "order by cash_dt desc, update_time desc, cash_report_id desc"

    'SearchDialog(WorkerReport-Filter）2014.07.30
    Public Const SearchDialog_Select_WorkerReport_Filter As String _
   = "select dr.dailyreport_dt, io.in_order_id, io.in_order_nm, dr.expense_type_id, dr.item_id, " _
   & "   im.member_nm im_member_nm, im.member_nm_kn im_member_nm_kn, im.member_nm_s im_member_nm_s, im.member_nm_kn_s im_member_nm_kn_s, " _
   & "   wm.member_nm wm_member_nm, wm.member_nm_kn wm_member_nm_kn, wm.member_nm_s wm_member_nm_s, wm.member_nm_kn_s wm_member_nm_kn_s, " _
   & "	(case when position('dailyreport_dt' in '{4}')>=1 then dr.dailyreport_dt else NULL end) dailyreport_date, " _
   & "	sum(case when dr.expense_type_id=1  then (dr.item_price * dr.item_count) else 0 end) work_cost, " _
   & "	sum(case when dr.expense_type_id>=3 then (dr.item_price * dr.item_count) else 0 end) other_cost, " _
   & "	sum(case when dr.expense_type_id=1 then 1 else 0 end) day_count,   " _
   & " sum(case when dr.expense_type_id=1 then dr.item_count else 0 end) work_count, " _
   & "	sum(case when (dr.expense_type_id=1 or dr.expense_type_id>=3) then (dr.item_price * dr.item_count) else 0 end) work_and_other_cost, io.in_order_display_no " _
   & "	from dailyreport dr " _
   & "	inner join in_order io on dr.in_order_id=io.in_order_id " _
   & "	inner join member im on im.member_id=io.member_id " _
   & "	inner join member wm on wm.member_id=dr.item_id " _
   & "	where dr.deleted_flg=0 " _
   & "	and dr.dailyreport_dt between '{2}' and '{3}' " _
   & "	and ({0}=0 or dr.in_order_id={0}) " _
   & "	and ({1}=0 or dr.item_id={1}) " _
   & "	and dr.expense_type_id <> 2 " _
   & "	{4}   " _
   & " having 1=1 %%__CONDITIONS__%% " _
   & "	order by dailyreport_date, io.in_order_id, dr.item_id"

    'SearchDialog(LabelPrint-Filter）

    Public Const SearchDialog_Select_LabelPrint_Filter As String _
       = "select m.member_id, m.member_nm, m.member_nm_kn, m.member_nm_s, m.member_nm_kn_s, m.member_type_id, mt.nm type_nm, " _
       & "m.firm_type_id, ft.nm firm_nm, m.post_cd, m.adr_pref, m.adr_city, m.adr_town, m.adr_number, m.adr_other, " _
       & "l.label_address_id, l.post_cd l_post_cd, l.address1, l.address2, l.name1, l.name2, " _
       & "concat(m.post_cd, m.adr_pref, m.adr_city, m.adr_town, m.adr_number, m.adr_other) address, l.deleted_flg l_deleted_flg, " _
       & "l.register_time, l.update_time, (case when m.option_int_n_01 is NULL then -1 else m.option_int_n_01 end) disp_group " _
       & "from member m " _
       & "inner join member_type mt on m.member_type_id=mt.id " _
       & "inner join firm_type ft on m.firm_type_id=ft.id " _
       & "left outer join label_address l on m.member_id=l.member_id and l.deleted_flg=0 " _
       & "where m.deleted_flg=0 and (m.option_int_n_01 is NULL or m.option_int_n_01=2) " _
       & "having 1=1 %%__CONDITIONS__%% " _
       & "order by disp_group desc, m.member_nm_kn, m.member_id, m.update_time desc"

    'SearchDialog(CashReport)
    Public Const SearchDialog_Select_CashReport As String _
       = "select	t.cash_report_id, io.in_order_id, io.work_type_id, wt.nm, " _
       & "io.in_order_nm, m.member_id, m.member_nm, m.member_nm_kn, " _
       & "t.cash_dt, t.cash_in_price, t.cash_out_price, t.remarks, t.update_time, io.in_order_display_no " _
       & "from ((select icr.in_cash_report_id cash_report_id, io.in_order_id, io.member_id, icr.in_cash_dt cash_dt, " _
       & "icr.in_cash_in_price cash_in_price, icr.in_cash_out_price cash_out_price, icr.remarks, icr.update_time " _
       & "from in_order io inner join in_cash_report icr on io.in_order_id=icr.in_order_id and icr.deleted_flg=0 ) " _
       & "union(select ocr.os_cash_report_id cash_report_id, io.in_order_id, oo.member_id, ocr.os_cash_dt cash_dt, " _
       & "ocr.os_cash_in_price cash_in_price, ocr.os_cash_out_price cash_out_price, ocr.remarks, ocr.update_time " _
       & "from in_order io inner join outside_order oo on io.in_order_id=oo.in_order_id " _
       & "inner join outside_cash_report ocr on oo.os_order_id=ocr.os_order_id " _
       & "and ocr.deleted_flg=0 )) t " _
       & "inner join in_order io on t.in_order_id=io.in_order_id " _
       & "inner join member m on t.member_id=m.member_id " _
       & "inner join work_type wt on io.work_type_id=wt.id " _
       & "%%__WHERE_AND_CONDITIONS__%% " _
       & "order by t.cash_dt desc, t.update_time desc, t.cash_report_id desc "

    'SearchDialog(Material)//
    Public Const SearchDialog_Select_Material As String _
       = "select m.material_id, m.material_nm, m.material_type_id, t.nm, m.material_unit_id, u.nm unit_name, " _
       & "m.material_cost, date(m.register_time), m.remarks, " _
       & "m.price_1, m.price_2, m.price_3, m.price_4, m.price_5, m.price_6, m.price_7, m.price_8, m.price_9, m.price_10, " _
       & "m.option_int_01 display_order " _
       & "from material m " _
       & " inner join material_type t on m.material_type_id=t.id " _
       & " inner join unit u on m.material_unit_id=u.id " _
       & " where deleted_flg=0 and option_int_n_01 is NULL %%__CONDITIONS__%% " _
       & "order by display_order, m.material_id"

    'SearchDialog(Bill_Register)//
    Public Const SearchDialog_Select_BillRegister As String _
       = "select s.sales_id, io.in_order_id, io.in_order_nm, io.work_type_id, wt.nm, " _
       & "s.material_id, m.material_nm, mt.id, mt.nm, im.member_id, im.member_nm, im.member_nm_kn, " _
       & "sm.member_id, sm.member_nm, sm.member_nm_kn, s.sales_dt, s.unit_cost, " _
       & "s.unit_price, concat(cast(s.count as char), u.nm) count_u, (s.unit_price * s.count + (case when s.tax is null then 0 " _
       & "else s.tax end)) bill, s.remarks, io.in_order_display_no from sales s inner join in_order io on s.in_order_id=io.in_order_id " _
       & "inner join work_type wt on io.work_type_id=wt.id " _
       & "inner join member im on io.member_id=im.member_id " _
       & "inner join member sm on s.member_id=sm.member_id " _
       & "inner join material m on s.material_id=m.material_id " _
       & "inner join material_type mt on m.material_type_id=mt.id " _
       & "inner join unit u on m.material_unit_id=u.id " _
       & "where s.deleted_flg=0 " _
       & "%%__CONDITIONS__%% " _
       & "order by s.sales_dt desc, s.sales_id desc"

    'SearchDialog(Bill)
    Public Const SearchDialog_Select_Bill As String _
       = "select b.bill_id, b.member_id, m.member_nm, m.member_nm_kn, b.bill_close_dt, b.bill_dt, b.bill_no, " _
       & "b.pre_bill, b.pre_receive, (b.pre_bill - b.pre_receive) pre_left, b.sales, (case when b.tax is null then 0 " _
       & "else b.tax end), (b.pre_bill - b.pre_receive + b.sales + (case when b.tax is null then 0 else b.tax end)) bill, b.remarks from bill b " _
       & "inner join member m on b.member_id=m.member_id " _
       & "where b.deleted_flg=0 %%__CONDITIONS__%% order by b.bill_dt desc, b.bill_id desc"

    'SearchDialog(LabelPrint)//
    Public Const SearchDialog_Select_LabelPrint As String _
       = "select m.member_id, mt.nm, ft.nm, m.member_nm, m.member_nm_kn, m.job_type, m.deleted_flg, date(m.register_time), m.update_time, " _
       & "concat('(', l.name1, l.name2, ') 〒', l.post_cd, ' ', l.address1, l.address2) l_address " _
       & "from member m " _
       & "left outer join label_address l on m.member_id=l.member_id and l.deleted_flg=0 " _
       & "inner join member_type mt on m.member_type_id=mt.id " _
       & "inner join firm_type ft on m.firm_type_id=ft.id " _
       & "where m.deleted_flg=0 %%__CONDITIONS__%% order by m.member_id"

    ''' <summary>
    ''' Returns work type id and name pairs ordered by id, the shape shared by each lookup list
    ''' below. The order searches 001 to 004 left-join work_type, so an order whose work_type_id has
    ''' no row here keeps its row with a NULL name. SearchDialog_Select_CashReport and
    ''' SearchDialog_Select_BillRegister inner-join work_type, so there such an order disappears
    ''' instead.
    ''' </summary>
    Public Const SearchDialog_Select_010 As String _
          = "select id, nm from work_type order by id"

    ''' <summary>
    ''' Returns firm type pairs by id. Member searches 005 to 008, the member filter and the label
    ''' print filter inner-join firm_type on firm_type_id. A member whose firm type id is missing
    ''' from this table is therefore absent from all of those results.
    ''' </summary>
    Public Const SearchDialog_Select_011 As String _
          = "select id, nm from firm_type order by id"

    ''' <summary>
    ''' Returns job type pairs by id. Member searches 005 to 008 and the member filter inner-join
    ''' job_type on m.job_type_id, so only members whose job type id appears in this list can show
    ''' up there. In 008 the job type name is aliased job_type_id, while the list here returns it as
    ''' nm.
    ''' </summary>
    Public Const SearchDialog_Select_012 As String _
          = "select id, nm from job_type order by id"

    ''' <summary>
    ''' Returns all member types by id. In the member searches, ids 1, 2 and 3 carry inline labels
    ''' meaning employee, customer and subcontractor. SearchDialog_Select_006 keeps only type 2, 007
    ''' keeps only type 3, and 008 keeps types 1 and 3. SearchDialog_Select_005 and the member
    ''' filter accept any type id present in member_type.
    ''' </summary>
    Public Const SearchDialog_Select_013 As String _
          = "select id, nm from member_type order by id"

    ''' <summary>
    ''' Limits the type list to ids 1 (employee) and 3 (subcontractor), the same set
    ''' SearchDialog_Select_008 uses to filter members. Each type offered by this list is therefore
    ''' one that 008 can return. Adding an id here without changing the in (1,3) clause in 008 would
    ''' offer a choice that matches no rows.
    ''' </summary>
    Public Const SearchDialog_Select_014 As String _
          = "select id, nm from member_type where id in (1/*従業員*/,3/*外注先*/) order by id"

    ''' <summary>
    ''' Returns material type pairs by id. SearchDialog_Select_009 left-joins material_type, so a
    ''' material with an unknown type is kept with a NULL type name. The material filter and the
    ''' material search inner-join material_type and drop such materials. SearchDialog_Select_009
    ''' also sorts by mat.id, which is NULL for those rows.
    ''' </summary>
    Public Const SearchDialog_Select_015 As String _
          = "select id, nm from material_type order by id"

    ''' <summary>
    ''' Returns unit pairs by id. Every material query in this class inner-joins unit on
    ''' material_unit_id, including 009, the material filter, material search, sales plans and the
    ''' bill register queries. A material whose unit id is missing from this table therefore appears
    ''' in none of them.
    ''' </summary>
    Public Const SearchDialog_Select_016 As String _
          = "select id, nm from unit order by id"

    'Select address
    Public Const SearchAddress_Select_PrefName As String _
      = "select nm from t_prefecture order by id"

    ''' <summary>
    ''' Lists the distinct organization code, prefecture and city combinations for one prefecture.
    ''' The prefecture name goes into {0} inside quotes and must equal t_address.prefecture exactly.
    ''' DISTINCT applies to all three columns together, so one city listed under two organization
    ''' codes yields two rows. ORDER BY 1 sorts by the first selected column, organization_code, not
    ''' by city name.
    ''' </summary>
    Public Const SearchAddress_Select_Cities As String _
       = "select distinct organization_code, prefecture, city from t_address where prefecture='{0}' order by 1"

    ''' <summary>
    ''' Lists postal codes and town names for one prefecture and city, both passed as quoted text in
    ''' {0} and {1} and ordered by the table's id. Together with the city query above it steps from
    ''' prefecture to city to town. Member_Address_All at the top of the class goes the other way,
    ''' from a quoted post_code to prefecture, city and town. Rows are not made distinct, so one
    ''' town name with several postal codes appears once per code.
    ''' </summary>
    Public Const SearchAddress_Select_Towns As String _
       = "select post_code, town from t_address where prefecture='{0}' and city='{1}' order by id"

    Public Const SearchAddress_Select_Setting As String _
      = "select top 1 val from t_settings where nm='{0}' order by val desc"

End Class
