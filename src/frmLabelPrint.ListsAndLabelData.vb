' Fills two list views on the label printing form from database queries, one of members with their
' addresses and one of name seals, and maps each list item to its source DataRow so other code can
' read the row behind a selection. Its other methods save and soft-delete a member's label
' address, add or remove placeholder members (option_int_01 = 2) for one-off labels, and drive
' printing and preview through PrintDocument1. While a placeholder is current (fTempMemberSelected
' with mMemberId), its row is withheld from the member list and kept in drTempMemberSelected;
' saving its label or deleting it clears that state. Each save or delete rebuilds the list, which
' reapplies colors and the current sort, then selects mMemberId again and refreshes the preview.
' Most methods catch exceptions and write them to the console instead of raising them.
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math

Partial Public Class frmLabelPrint
    Inherits frmChild

#Region "一覧データ設定"

    '= 住所録データの設定
    Private Sub SetData_lsvMemberAll(Optional ByVal record_no As Integer? = Nothing, Optional ByVal objDataTable As DataTable = Nothing)
        '　1行分のデータ
        Dim iCntMemberSelected As Integer = 0
        ' Rebuilds the member list from scratch. When objDataTable is Nothing it queries the
        ' members itself, then adds one item per row and maps each item to its DataRow in
        ' mobjListData. It then colors the items, reapplies the last sort and updates the count
        ' label. Callers pass Nothing after writing to the database so the list shows the stored
        ' state.
        Dim rowdata(lsvMemberAll.Columns.Count - 1) As String

        Dim bFoundGroup As Boolean = False
        Dim index As Integer = -1

        With lsvMemberAll
            .Clear()
            .FullRowSelect = True
            .GridLines = True
            .View = View.Details
            .Scrollable = True

            .Font = New Font("メイリオ", 9, FontStyle.Regular)
            .ForeColor = Color.FromArgb(64, 64, 64)
            ' BeginUpdate stops repainting until the EndUpdate after the Try block. That EndUpdate
            ' runs even when filling fails, so the two calls stay paired. Clearing the sorter
            ' keeps items in insertion order while they are added.
            .BeginUpdate()
            .ListViewItemSorter = Nothing
        End With

        With lsvMemberAll
            .Columns.Add("ID", 40, HorizontalAlignment.Right)
            .Columns.Add("印刷する", 70, HorizontalAlignment.Center)
            .Columns.Add("▲名前", 200, HorizontalAlignment.Left)
            .Columns.Add("住所", 750, HorizontalAlignment.Left)
        End With

        With lsvMemberAll
            ' Each column's Tag tells the custom list view's Sorter whether to compare that column
            ' as a number or as text, so the ID column puts 10 after 9.
            .Columns(0).Tag = CustomListView.CustomListView.gTypeSortArrange.TypeNumber
            .Columns(1).Tag = CustomListView.CustomListView.gTypeSortArrange.TypeString
            .Columns(2).Tag = CustomListView.CustomListView.gTypeSortArrange.TypeString
            .Columns(3).Tag = CustomListView.CustomListView.gTypeSortArrange.TypeString
        End With

        ReDim rowdata(lsvMemberAll.Columns.Count - 1)

        ' The items this map was keyed on were removed by Clear, so it is emptied and refilled
        ' along with the new items.
        mobjListData.Clear()
        Try

            If objDataTable Is Nothing Then
                ' Only non-deleted members with option_int_01 of 0 or 2 are read. The left join
                ' adds the member's non-deleted label address rows, if any, so label columns such
                ' as update_time are null for members without one. Sorting option_int_01
                ' descending lists placeholders (2) first. The return code of SelectData is not
                ' checked; only objDataTable afterwards decides whether rows are listed.
                If mobjDBM.SelectData(String.Format("select m.member_id, m.member_nm, m.member_nm_kn, (m.post_cd1_01 + m.post_cd1_02) as post_cd1, m.adr_city1, m.adr_number1, (m.post_cd2_01 + m.post_cd2_02) as post_cd2, m.adr_city2, m.adr_number2, l.label_address_id, l.post_cd as l_post_cd, l.address1, l.address2, l.name1, l.name2, (m.post_cd1_01 + m.post_cd1_02 + m.adr_city1 + m.adr_number1) as m_address1, (m.post_cd2_01 + m.post_cd2_02 + m.adr_city2 + m.adr_number2) as m_address2, l.deleted_flg as l_deleted_flg, l.register_time, l.update_time, m.option_int_01 as disp_group, m.member_type, m.use_adr_sub from t_member as m left join t_label_address as l on (m.member_id=l.member_id and l.deleted_flg=0) where m.deleted_flg=0 and (m.option_int_01=0 or m.option_int_01=2) order by m.option_int_01 desc, m.member_nm_kn, m.member_nm, m.member_id, m.update_time desc"), objDataTable) <> 0 Then
                End If
            End If

            If objDataTable IsNot Nothing Then
                For i As Integer = 0 To objDataTable.Rows.Count - 1
                    ' While a placeholder member is being edited, its row is left out of the list
                    ' and kept in drTempMemberSelected. iCntMemberSelected counts such rows so the
                    ' count label can exclude them.
                    If (objDataTable.Rows(i).Item("member_id") = mMemberId) AndAlso (fTempMemberSelected) Then
                        drTempMemberSelected = objDataTable.Rows(i)
                        iCntMemberSelected = iCntMemberSelected + 1
                        Continue For
                    End If

                    Dim bHasAddressInfo As Boolean = False

                    Dim sAddress As String = ""
                    Dim sAddress1 As String = "", sAddress2 As String = ""

                    '　郵便番号 (住所の最初に表示)
                    Dim sPostCode As String = ""
                    ' use_adr_sub chooses the secondary address columns (suffix 2). A null or
                    ' false value keeps the primary set (suffix 1).
                    Dim addr_suffix As String = "1"
                    If (Not objDataTable.Rows(i).IsNull("use_adr_sub")) Then
                        If CBool(objDataTable.Rows(i).Item("use_adr_sub")) Then
                            addr_suffix = "2"
                        End If
                    End If
                    If (Not objDataTable.Rows(i).IsNull("post_cd" + addr_suffix)) Then
                        sPostCode = CType(objDataTable.Rows(i).Item("post_cd" + addr_suffix), String)
                        ' The pattern is not anchored at the start, so a code ending in a
                        ' digit-led run of digits and hyphens, such as "1000001" or "100-0001",
                        ' gets the 〒 mark. Other text is shown as it is. The mark is put in front
                        ' of the untrimmed value.
                        If Regex.IsMatch(sPostCode.Trim(), "[0-9][0-9-]*$") Then
                            sAddress = "〒" + sPostCode
                        Else
                            sAddress = sPostCode
                        End If
                    End If
                    If (Not objDataTable.Rows(i).IsNull("adr_city" + addr_suffix)) Then
                        sAddress1 = CType(objDataTable.Rows(i).Item("adr_city" + addr_suffix), String)
                    End If
                    If (Not objDataTable.Rows(i).IsNull("adr_number" + addr_suffix)) Then
                        sAddress2 = CType(objDataTable.Rows(i).Item("adr_number" + addr_suffix), String)
                    End If

                    bFoundGroup = False
                    If (objDataTable.Columns.Contains("disp_group")) AndAlso (Not objDataTable.Rows(i).IsNull("disp_group")) Then
                        If (objDataTable.Rows(i).Item("disp_group") = 2) Then
                            bFoundGroup = True
                        End If
                    End If

                    If (Not objDataTable.Rows(i).IsNull("update_time")) Then
                        If objDataTable.Rows(i).Item("update_time") > DateTime.MinValue Then
                            bHasAddressInfo = True
                        End If
                    End If

                    ' Example: postal code "1000001", city "A町" and number "1-1" give "〒1000001
                    ' A町1-1". With no postal code, the address starts with a space.
                    sAddress = sAddress + " " + sAddress1 + sAddress2
                    ' The second column, for the print mark, starts empty.
                    rowdata = New String() _
                    { _
                        CType(objDataTable.Rows(i).Item("member_id"), String), _
                        "", _
                        CType(objDataTable.Rows(i).Item("member_nm"), String), _
                        sAddress _
                    }
                    lsvMemberAll.Items.Add(New ListViewItem(rowdata))
                    index = lsvMemberAll.Items.Count - 1
                    ' Tag keeps the row's position in objDataTable, and the map links the item to
                    ' the row itself, so both stay valid after the list is re-sorted.
                    lsvMemberAll.Items(index).Tag = i
                    mobjListData(lsvMemberAll.Items(index)) = objDataTable.Rows(i)
                Next
            Else
            End If

            '　色付け
            Call updateListViewItemColor()
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: " & "SetData_lsvMemberAll (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: " & "SetData_lsvMemberAll (Exception) {0}", ex.StackTrace)
        End Try

        ' The previously sorted column, if any, is sorted again so a rebuild keeps the user's
        ' chosen order. Coloring has already run on the insertion order.
        If lsvMemberAll.ListViewCurrentColumn IsNot Nothing Then
            lsvMemberAll.Sorter(CType(lsvMemberAll.ListViewCurrentColumn, Integer), 0)
        End If

        lsvMemberAll.EndUpdate()

        If (objDataTable IsNot Nothing) Then
            ' Example: 25 rows with one withheld placeholder row shows 24.
            lblMemberAllCount.Text = (objDataTable.Rows.Count - iCntMemberSelected).ToString()
        Else
            lblMemberAllCount.Text = "---"
        End If

        ' adjustBaseData receives the same table, or Nothing when none was loaded.
        Call adjustBaseData(objDataTable)
    End Sub

    '= 商品印鑑リスト
    Private Sub SetData_lsvGoodsAll(Optional ByVal record_no As Integer? = Nothing, Optional ByVal objDataTable As DataTable = Nothing)
        '　1行分のデータ
        Dim rowdata(lsvGoodsAll.Columns.Count - 1) As String

        ' Builds the name seal list in the same steps as the member list, mapping items to rows in
        ' mobjListGoods. No rows are withheld here, so the count label shows every row.
        Dim index As Integer = -1

        With lsvGoodsAll
            .Clear()
            .FullRowSelect = True
            .GridLines = True
            .View = View.Details
            .Scrollable = True

            .Font = New Font("メイリオ", 9, FontStyle.Regular)
            .ForeColor = Color.FromArgb(64, 64, 64)
            .BeginUpdate()
            .ListViewItemSorter = Nothing
        End With

        With lsvGoodsAll
            .Columns.Add("ID", 40, HorizontalAlignment.Right)
            .Columns.Add("印刷する", 70, HorizontalAlignment.Center)
            .Columns.Add("シール分類", 90, HorizontalAlignment.Left)
            .Columns.Add("▲名前", 380, HorizontalAlignment.Left)
        End With

        With lsvGoodsAll
            .Columns(0).Tag = CustomListView.CustomListView.gTypeSortArrange.TypeNumber
            .Columns(1).Tag = CustomListView.CustomListView.gTypeSortArrange.TypeString
            .Columns(2).Tag = CustomListView.CustomListView.gTypeSortArrange.TypeString
            .Columns(3).Tag = CustomListView.CustomListView.gTypeSortArrange.TypeString
        End With

        ReDim rowdata(lsvGoodsAll.Columns.Count - 1)

        mobjListGoods.Clear()
        Try

            If objDataTable Is Nothing Then
                ' name_seal_id is read under the alias member_id, the name the row loop reads.
                ' Seal types are joined by comparing str() of both ids, so seals without a
                ' matching type are not listed.
                If mobjDBM.SelectData(String.Format("select m.name_seal_id as member_id, m.name_seal_nm, t.nm as name_seal_type, m.remarks1, m.remarks2 from t_name_seal as m" + _
                                                    " inner join " + _
                                                    "t_name_seal_type t " + _
                                                    "on str(m.name_seal_type)=str(t.id) " + _
                                                    "where m.deleted_flg=0 order by m.name_seal_nm, m.name_seal_id, m.update_time desc"), objDataTable) <> 0 Then
                End If
            End If

            If objDataTable IsNot Nothing Then
                For i As Integer = 0 To objDataTable.Rows.Count - 1
                    rowdata = New String() _
                    { _
                        CType(objDataTable.Rows(i).Item("member_id"), String), _
                        "", _
                        CType(objDataTable.Rows(i).Item("name_seal_type"), String), _
                        CType(objDataTable.Rows(i).Item("name_seal_nm"), String) _
                    }

                    lsvGoodsAll.Items.Add(New ListViewItem(rowdata))
                    index = lsvGoodsAll.Items.Count - 1
                    ' As in the member list, Tag holds the row index and mobjListGoods maps the
                    ' item to its row.
                    lsvGoodsAll.Items(index).Tag = i
                    mobjListGoods(lsvGoodsAll.Items(index)) = objDataTable.Rows(i)
                Next
            Else
            End If

            '　色付け
            Call updateListGoodsItemColor()
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: " & "SetData_lsvGoodsAll (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: " & "SetData_lsvGoodsAll (Exception) {0}", ex.StackTrace)
        End Try

        If lsvGoodsAll.ListViewCurrentColumn IsNot Nothing Then
            lsvGoodsAll.Sorter(CType(lsvGoodsAll.ListViewCurrentColumn, Integer), 0)
        End If

        lsvGoodsAll.EndUpdate()

        If (objDataTable IsNot Nothing) Then
            lblGoodsAllCount.Text = objDataTable.Rows.Count.ToString()
        Else
            lblGoodsAllCount.Text = "---"
        End If

        ' adjustBaseGoods receives the loaded table, or Nothing.
        Call adjustBaseGoods(objDataTable)
    End Sub

#End Region

#Region "住所録本体"

    ''' <summary>
    ''' Stores the label address typed into the edit boxes for mMemberId. The oldest live
    ''' t_label_address row is updated, or a new row is inserted if none exists. The list is then
    ''' rebuilt with the member selected again and the scroll position kept. Nothing happens while
    ''' aiAddressInfo is Nothing.
    ''' </summary>
    Private Sub saveAddressLabelInfo()
        Dim bUpdated As Boolean = False
        Dim objDataTable As DataTable = Nothing
        Dim objDataAdapter As OleDb.OleDbDataAdapter = Nothing
        Dim dr As DataRow = Nothing
        Dim command As OleDb.OleDbCommand = Nothing
        Dim lviMember As ListViewItem = Nothing
        Dim item_index As Integer = -1

        Try
            If (aiAddressInfo Is Nothing) Then
                Exit Sub
            End If

            ' top 1 ordered by register_time picks the oldest live row when several exist, and
            ' only that row is written.
            Dim sSql As String = String.Format("select top 1 * from t_label_address where member_id={0} and deleted_flg=0 order by register_time", mMemberId)
            ' A negative result from SelectData ends the save silently, with no message.
            If (0 > mobjDBM.SelectData(sSql, objDataTable, objDataAdapter)) Then
                Exit Sub
            End If
            If objDataTable.Rows.Count <= 0 Then
                dr = objDataTable.NewRow

                dr("member_id") = mMemberId
                dr("post_cd") = txtPostCode.Text
                dr("address1") = txtAddress1.Text
                dr("address2") = txtAddress2.Text
                dr("name1") = txtName1.Text
                dr("name2") = txtName2.Text
                ' Every optional column is given a zero or empty value so the new row carries no
                ' nulls in them.
                dr("OPTION_INT_01") = 0
                dr("OPTION_INT_02") = 0
                dr("OPTION_INT_03") = 0
                dr("OPTION_DBL_01") = 0.0#
                dr("OPTION_DBL_02") = 0.0#
                dr("OPTION_DBL_03") = 0.0#
                dr("OPTION_FLT_01") = 0.0#
                dr("OPTION_FLT_02") = 0.0#
                dr("OPTION_FLT_03") = 0.0#
                dr("OPTION_STR_01") = ""
                dr("OPTION_STR_02") = ""
                dr("OPTION_STR_03") = ""
                dr("OPTION_BLN_01") = 0
                dr("OPTION_BLN_02") = 0
                dr("DELETED_FLG") = mTypeDelete.TypeNotDelete
                ' REGISTER_TIME is set only when inserting; the update branch keeps the original
                ' value and changes only UPDATE_TIME.
                dr("REGISTER_TIME") = DateTime.Now
                dr("UPDATE_TIME") = DateTime.Now

                objDataTable.Rows.Add(dr)

                ' DB_Update writes through the adapter that filled the table, so the added row is
                ' sent as an insert and an edited row as an update.
                If (mobjDBM.DB_Update(objDataTable, objDataAdapter)) Then
                    bUpdated = True
                End If
            Else
                dr = objDataTable.Rows(0)
                dr("post_cd") = txtPostCode.Text
                dr("address1") = txtAddress1.Text
                dr("address2") = txtAddress2.Text
                dr("name1") = txtName1.Text
                dr("name2") = txtName2.Text
                dr("OPTION_INT_01") = 0
                dr("OPTION_INT_02") = 0
                dr("OPTION_INT_03") = 0
                dr("OPTION_DBL_01") = 0.0#
                dr("OPTION_DBL_02") = 0.0#
                dr("OPTION_DBL_03") = 0.0#
                dr("OPTION_FLT_01") = 0.0#
                dr("OPTION_FLT_02") = 0.0#
                dr("OPTION_FLT_03") = 0.0#
                dr("OPTION_STR_01") = ""
                dr("OPTION_STR_02") = ""
                dr("OPTION_STR_03") = ""
                dr("OPTION_BLN_01") = 0
                dr("OPTION_BLN_02") = 0
                dr("DELETED_FLG") = mTypeDelete.TypeNotDelete
                dr("UPDATE_TIME") = DateTime.Now

                If (mobjDBM.DB_Update(objDataTable, objDataAdapter)) Then
                    bUpdated = True
                End If
            End If

            ' After the write, the placeholder state is cleared before the rebuild so that
            ' SetData_lsvMemberAll stops withholding the member's row and lists it like any other.
            If (bUpdated) AndAlso (fTempMemberSelected) Then
                fTempMemberSelected = False
                drTempMemberSelected = Nothing
            End If

            '　TopItem の ID を次行選択のために控えておく
            lviMember = lsvMemberAll.TopItem
            If (Not lviMember Is Nothing) Then
                ' SubItems(0) is the ID column, so item_index gets the member ID of the top
                ' visible row. If parsing fails, TryParse leaves 0, which the later check skips.
                Integer.TryParse(lviMember.SubItems(0).Text, item_index)
            End If

            Call SetData_lsvMemberAll(Nothing)
            Call setupForm()

            ' The saved member is looked up in the rebuilt list so it can be selected again.
            lviMember = findListViewItem(mMemberId, mTypeLabel.TypeAddress)

            '　画面再表示
            lsvMemberAll.SelectedItems.Clear()
            lsvMemberAll.SelectItem(lviMember)

            ' Example: if the top row before saving had ID 57 and is at index 10 after the
            ' rebuild, index 9 becomes the top item, leaving one row above it. At index 0 it
            ' becomes the top item itself.
            If item_index > 0 Then
                lviMember = findListViewItem(item_index, mTypeLabel.TypeAddress)
                If Not lviMember Is Nothing Then
                    If (lviMember.Index > 0) Then
                        lsvMemberAll.TopItem = lsvMemberAll.Items(lviMember.Index - 1)
                    Else
                        lsvMemberAll.TopItem = lviMember
                    End If
                End If
            End If

            ' selectPerson and updatePreview run after the selection is restored, so they work on
            ' the rebuilt list.
            Call selectPerson(False)
            Call updatePreview()
        Catch ex As Exception
            bUpdated = False
            Console.WriteLine("frmLabelPrint: " & "saveAddressLabelInfo (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: " & "saveAddressLabelInfo (Exception) {0}", ex.StackTrace)
        End Try

        ' The message appears only after a successful write. An exception anywhere, even after the
        ' write, resets bUpdated and suppresses it.
        If bUpdated Then
            System.Windows.Forms.MessageBox.Show("編集内容を保存しました", Utilities.SoftwareName)
        Else

        End If
    End Sub

    ''' <summary>
    ''' Soft-deletes every live label address row of mMemberId by setting deleted_flg and
    ''' update_time, then rebuilds and reselects as a save does. The member query joins only rows
    ''' with deleted_flg=0, so the member is then listed without label data and loses its yellow
    ''' color.
    ''' </summary>
    Private Sub deleteAddressLabelInfo()
        Dim bDeleted As Boolean = False
        Dim objDataTable As DataTable = Nothing
        Dim objDataAdapter As OleDb.OleDbDataAdapter = Nothing
        Dim command As OleDb.OleDbCommand = Nothing
        Dim lviMember As ListViewItem = Nothing

        Try
            If (aiAddressInfo Is Nothing) Then
                Exit Sub
            End If

            Dim sSql As String = String.Format("select * from t_label_address where member_id={0} and deleted_flg=0 order by register_time", mMemberId)
            If (0 > mobjDBM.SelectData(sSql, objDataTable, objDataAdapter)) Then
                Exit Sub
            End If

            If objDataTable.Rows.Count >= 1 Then
                Dim dr As DataRow
                For Each dr In objDataTable.Rows
                    dr("deleted_flg") = mTypeDelete.TypeDoDelete
                    dr("update_time") = Date.Now
                Next

                If (mobjDBM.DB_Update(objDataTable, objDataAdapter)) Then
                    bDeleted = True
                End If
            End If

            ' The list is rebuilt even when the member had no label rows to delete.
            Call SetData_lsvMemberAll(Nothing)
            Call setupForm()

            lviMember = findListViewItem(mMemberId, mTypeLabel.TypeAddress)

            '　画面再表示
            lsvMemberAll.SelectedItems.Clear()
            lsvMemberAll.SelectItem(lviMember)

            Call selectPerson(False)
            Call updatePreview()
        Catch ex As Exception
            bDeleted = False
            Console.WriteLine("frmLabelPrint: " & "deleteAddressLabelInfo (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: " & "deleteAddressLabelInfo (Exception) {0}", ex.StackTrace)
        End Try

        If bDeleted Then
        Else

        End If
    End Sub

    ''' <summary>
    ''' Writes nothing to the database. It selects mMemberId's item in the list again and calls
    ''' selectPerson(False), the same way a save or delete ends.
    ''' </summary>
    Private Sub resetAddressLabelInfo()
        Dim lviMember As ListViewItem
        Dim bReset As Boolean = False

        Try
            lviMember = findListViewItem(mMemberId, mTypeLabel.TypeAddress)

            '　画面再表示
            lsvMemberAll.SelectedItems.Clear()
            lsvMemberAll.SelectItem(lviMember)

            Call selectPerson(False)

            bReset = True
        Catch ex As Exception
            bReset = False
            Console.WriteLine("frmLabelPrint: " & "resetAddressLabelInfo (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: " & "resetAddressLabelInfo (Exception) {0}", ex.StackTrace)
        End Try

        If bReset Then
        Else

        End If
    End Sub

    ''' <summary>
    ''' Adds a placeholder row to t_member for a one-off label and makes it the current member.
    ''' </summary>
    Private Sub createTempAddressLabelInfo()
        Dim lviMember As ListViewItem
        Dim item_new As Integer
        Dim temp_member_nm As String
        Dim item_values As Dictionary(Of String, Object) = Nothing

        Dim bCreated As Boolean = False

        Try
            item_values = New Dictionary(Of String, Object)()
            ' Example: with mintTempInfoCount at 0 the name is "新規宛名 1". The counter grows only
            ' after a successful insert, so a failed insert leaves the next name unchanged.
            temp_member_nm = String.Format("新規宛名 {0}", mintTempInfoCount + 1)
            ' option_int_01 = 2 marks a placeholder. The member query includes it,
            ' updateListViewItemColor colors it orange, and cleanupNewMembers soft-deletes it.
            item_values("option_int_01") = 2
            item_values("member_nm") = temp_member_nm

            item_new = Utilities.AddNewItem(mobjDBM, Utilities.Tables.Member, "", item_values)
            ' The result of AddNewItem is used as the new member ID. A value of zero or less is
            ' treated as failure and changes nothing.
            If (item_new > 0) Then
                mMemberId = item_new

                ' The flag is set before the rebuild, so the list withholds the new row and keeps
                ' it in drTempMemberSelected.
                fTempMemberSelected = True
                mintTempInfoCount = mintTempInfoCount + 1

                Call SetData_lsvMemberAll(Nothing)
                If (Not fTempMemberSelected) Then
                    '　画面再表示
                    lviMember = findListViewItem(mMemberId, mTypeLabel.TypeAddress)
                    lsvMemberAll.SelectedItems.Clear()
                    lsvMemberAll.SelectItem(lviMember)
                End If
                Call selectPerson(True)

                bCreated = True
            End If
        Catch ex As Exception
            bCreated = False
            Console.WriteLine("frmLabelPrint: " & "createTempAddressLabelInfo (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: " & "createTempAddressLabelInfo (Exception) {0}", ex.StackTrace)
        End Try

        If bCreated Then
        Else

        End If
    End Sub

    ''' <summary>
    ''' Soft-deletes the current placeholder member, but only while fTempMemberSelected is set and
    ''' mMemberId is positive. The placeholder state is cleared only when the update reports at
    ''' least one affected row. Exceptions are swallowed without logging, and the list is not
    ''' rebuilt here.
    ''' </summary>
    Private Sub deleteTempAddressLabelInfo()
        Dim bDeleted As Boolean = False
        Dim sSql As String = Nothing

        Try
            If fTempMemberSelected AndAlso (mMemberId > 0) Then
                sSql = String.Format("update t_member set deleted_flg=1 where member_id={0}", mMemberId)
                If (1 <= mobjDBM.ExecuteCommand(sSql)) Then
                    fTempMemberSelected = False
                    drTempMemberSelected = Nothing

                    bDeleted = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Soft-deletes every live member with option_int_01 = 2, including placeholders whose label
    ''' address was saved. A result of zero affected rows still counts as success.
    ''' </summary>
    Private Sub cleanupNewMembers()
        Dim bCleanup As Boolean = False
        Dim sSql As String = "update t_member set deleted_flg=1 where option_int_01=2 and deleted_flg<>1"

        Try
            If (0 <= mobjDBM.ExecuteCommand(sSql)) Then
                bCleanup = True
            End If
        Catch ex As Exception
            bCleanup = False
            Console.WriteLine("frmLabelPrint: " & "cleanupNewMembers (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: " & "cleanupNewMembers (Exception) {0}", ex.StackTrace)
        End Try

        If Not bCleanup Then
        End If
    End Sub

    Private Sub printLabelSheet()
        Try
            ' Resetting cntPrintCurrent to -1 before each run gives the page events of every print
            ' or preview the same starting value.
            cntPrintCurrent = -1
            PrintDocument1.DefaultPageSettings.Landscape = False
            ' Print raises the document's page events on this thread and returns when printing has
            ' finished, so exceptions from those events reach the Catch below.
            PrintDocument1.Print()
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: " & "printLabelSheet (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: " & "printLabelSheet (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

    Private Sub previewLabelSheet()
        Try
            cntPrintCurrent = -1
            PrintDocument1.DefaultPageSettings.Landscape = False
            ' The preview dialog renders PrintDocument1 through the same page events in a
            ' maximized window. Using disposes the dialog once it closes.
            Using print_preview_dlg As New PrintPreviewDialog()
                print_preview_dlg.WindowState = FormWindowState.Maximized
                print_preview_dlg.Document = PrintDocument1

                print_preview_dlg.ShowDialog()
            End Using
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: " & "printLabelSheet (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: " & "printLabelSheet (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "一覧色付け"

    ''' <summary>
    ''' Colors each member item from its mapped DataRow, with two alternating shades by position.
    ''' Placeholders (disp_group 2) are orange, members with a stored label address yellow, and all
    ''' others gray and white. Nothing is colored when mobjListData is empty.
    ''' </summary>
    Private Sub updateListViewItemColor()
        Dim dr As DataRow = Nothing
        Dim bHasAddressInfo As Boolean = False
        Dim bIsInherit As Boolean = False

        If mobjListData Is Nothing OrElse mobjListData.Count <= 0 Then
        Else
            For i As Integer = 0 To lsvMemberAll.Items.Count - 1
                ' Every list item needs an entry in mobjListData; SetData_lsvMemberAll adds the
                ' item and its entry together.
                dr = mobjListData(lsvMemberAll.Items(i))
                bIsInherit = False
                If (dr.Table.Columns.Contains("disp_group")) AndAlso (Not dr.IsNull("disp_group")) Then
                    If (dr.Item("disp_group") = 2) Then
                        bIsInherit = True
                    End If
                End If

                bHasAddressInfo = False
                ' update_time comes from the joined label row, so it is null exactly when the
                ' member has no live label address. Any non-null date counts as having one.
                If (Not dr.IsNull("update_time")) Then
                    If dr.Item("update_time") > DateTime.MinValue Then
                        bHasAddressInfo = True
                    End If
                End If
                ' The placeholder check comes first, so a placeholder with a saved label address
                ' is still orange, not yellow.
                If bIsInherit Then
                    '　背景色を設定してみる
                    If (i Mod 2 = 0) Then
                        ' Even positions (0, 2, 4) take the first shade and odd positions the
                        ' second, giving striped rows within each color group.
                        lsvMemberAll.Items(i).BackColor = Color.FromArgb(255, 162, 100)
                    Else
                        lsvMemberAll.Items(i).BackColor = Color.FromArgb(255, 176, 110)
                    End If
                ElseIf bHasAddressInfo Then
                    '　背景色を設定してみる
                    If (i Mod 2 = 0) Then
                        lsvMemberAll.Items(i).BackColor = Color.FromArgb(255, 245, 170)
                    Else
                        lsvMemberAll.Items(i).BackColor = Color.FromArgb(255, 255, 190)
                    End If
                Else
                    '　背景色を設定してみる
                    If (i Mod 2 = 0) Then
                        lsvMemberAll.Items(i).BackColor = Color.FromArgb(240, 240, 240)
                    Else
                        lsvMemberAll.Items(i).BackColor = Color.FromArgb(255, 255, 255)
                    End If
                End If
            Next
        End If
    End Sub


#End Region

End Class
