' Implements the label-print form's member and goods selection, builds the address data shown on
' the sample label, merges incoming rows into the base tables and pushes checkbox settings to
' every label control. A list view item is mapped to its DataRow through the mobjListData or
' mobjListGoods dictionaries. selectPerson turns that row into an AddressLabelControl.AddressInfo
' with getAddressInfo, fills the edit boxes and hands the same object to alcSample. adjustBaseData
' and adjustBaseGoods keep dtBaseData and dtBaseGoods unique by member_id, and
' findTargetDataInternal searches those tables. The update* setting methods each save one checkbox
' state and copy it to alcSample, alcLabel01 to alcLabel12 and malcSamples.
Imports System.Text

Partial Public Class frmLabelPrint
    Inherits frmChild


#Region "Form Event"

#End Region


#Region "ListView Common Func"

    ''' <summary>
    ''' Gives the goods list alternating row colours: even-indexed rows get RGB 240,240,240 and odd
    ''' rows white, so row 0 is grey and row 1 is white. Nothing is repainted when mobjListGoods is
    ''' Nothing or empty, although the loop itself walks lsvGoodsAll.Items.
    ''' </summary>
    Private Sub updateListGoodsItemColor()
        ' For Goods List
        Dim flag As Integer
        If (mobjListGoods IsNot Nothing) AndAlso (mobjListGoods.Count > 0) Then
            flag = 0
        Else
            flag = 1
        End If

        Select Case flag
            Case 1  ' If its content is null or empty
            Case Else
                For idx As Integer = 0 To lsvGoodsAll.Items.Count - 1
                    If idx Mod 2 = 0 Then
                        lsvGoodsAll.Items(idx).BackColor = Color.FromArgb(CInt(CByte(240)), CInt(CByte(240)), CInt(CByte(240)))
                    Else
                        lsvGoodsAll.Items(idx).BackColor = Color.FromArgb(CInt(CByte(255)), CInt(CByte(255)), CInt(CByte(255)))
                    End If
                Next
        End Select
    End Sub

#End Region

#Region "ListView"

    ''' <summary>
    ''' Loads the selected row into the edit boxes and the sample label. With selectTemp False, the
    ''' temp label is deleted and the temp selection cleared first, so the row always comes from
    ''' lsvCurrent.LastSelectedItem. With selectTemp True, the row held in drTempMemberSelected is
    ''' shown instead. Any exception is logged and leaves mboolHasLabelData False.
    ''' </summary>
    Private Sub selectPerson(Optional ByVal selectTemp As Boolean = False)
        Dim strPersonNm As String = ""
        Dim strLabelAddressId As String = "--"
        Dim dtUpdateTime As DateTime = Nothing
        Try
            If Not selectTemp Then
                ' No temp member selected
                ' Delete old temp member value to create a new one.
                deleteTempAddressLabelInfo()

                ' And delete temp member data.
                fTempMemberSelected = False
                drTempMemberSelected = Nothing
            End If

            ' Reset before the row is read, so a row without label data or a failed read never
            ' keeps the previous selection's flag.
            mboolHasLabelData = False

            ' Get the datarow which has been selected.
            Dim dataRow As DataRow
            If fTempMemberSelected Then
                ' 編集中のデータを選択している場合
                dataRow = drTempMemberSelected
            Else
                ' 元からあるデータを選択している場合
                dataRow = findDataRowFromLvi(lsvCurrent.LastSelectedItem, mTypeMode)
            End If

            Dim addressInfo As AddressLabelControl.AddressInfo
            ' Called even when dataRow is Nothing; getAddressInfo then returns an empty
            ' AddressInfo, so the boxes below are cleared rather than left stale.
            addressInfo = getAddressInfo(dataRow, mTypeMode)
            ' -1 stays when no row is selected. A row whose member_id is null makes CInt throw,
            ' which the Catch below handles.
            mMemberId = -1
            If dataRow IsNot Nothing Then
                If mTypeMode = mTypeLabel.TypeAddress Then

                    If Not dataRow.IsNull("member_nm") Then
                        strPersonNm = CStr((dataRow("member_nm")))
                    End If
                    If Not dataRow.IsNull("label_address_id") Then
                        strLabelAddressId = CStr(dataRow("label_address_id"))
                    End If
                    If Not dataRow.IsNull("update_time") Then
                        dtUpdateTime = CDate(dataRow("update_time"))
                    End If
                    ' A DateTime set to Nothing is DateTime.MinValue. A null update_time therefore
                    ' leaves MinValue here and is treated as a row with no saved label data.
                    If dtUpdateTime <= Nothing Then
                        ' New data, has no label data
                    Else
                        mboolHasLabelData = True
                    End If
                Else
                    If Not dataRow.IsNull("name_seal_nm") Then
                        strPersonNm = CStr((dataRow("name_seal_nm")))
                    End If
                End If
                mMemberId = CInt((dataRow("member_id")))
            End If

            lblPersonNm.Text = strPersonNm
            txtPostCode.Text = addressInfo.gPostCode
            txtAddress1.Text = addressInfo.gAddress1
            txtAddress2.Text = addressInfo.gAddress2
            txtName1.Text = addressInfo.gName1
            txtName2.Text = addressInfo.gName2

            ' Address labels and name seals use different default font sizes, so the size is set
            ' before gAddressInfo to match the current mode.
            If mTypeMode = mTypeLabel.TypeAddress Then
                alcSample.gDefaultFontSize = intFontSizeForAddressLabel
            Else
                alcSample.gDefaultFontSize = intFontSizeForNameSear
            End If
            alcSample.gAddressInfo = addressInfo
            ' The same AddressInfo instance is shared by alcSample and aiAddressInfo, and
            ' updateControlStatus runs only after both are set.
            aiAddressInfo = addressInfo

            updateControlStatus()
        Catch ex As Exception
            mboolHasLabelData = False
            Console.WriteLine("frmLabelPrint: selectPerson (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: selectPerson (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Adjust the base data for address label
    ''' </summary>
    Private Sub adjustBaseData(ByVal datatable As DataTable)
        ' Queue rows are sorted into two groups before dtBaseData is changed: rows for new members
        ' and rows that replace an existing member_id. The lookups in the first loop therefore see
        ' only the old base rows.
        Dim drBase As DataRow
        Dim dictDataRowBase As New Dictionary(Of DataRow, DataRow)
        Dim listDataRowAdd As New List(Of DataRow)
        ' Adjust old base data by queue data
        If dtBaseData Is Nothing Then
            ' On the first call the incoming table itself becomes the base table, not a copy of
            ' it.
            dtBaseData = datatable
        Else
            For Each drQueue As DataRow In datatable.Rows
                ' Queue rows with a null member_id are skipped entirely.
                If Not drQueue.IsNull("member_id") Then
                    drBase = findTargetDataInternal(CInt(drQueue("member_id")), mTypeLabel.TypeAddress)
                    If drBase Is Nothing Then
                        listDataRowAdd.Add(drQueue)
                    Else
                        ' If two queue rows carry the member_id of the same base row, the second
                        ' Add throws ArgumentException. That exception is not caught in this
                        ' method.
                        dictDataRowBase.Add(drBase, drQueue)
                    End If
                End If
            Next

            For Each drQueue As DataRow In listDataRowAdd
                ' ImportRow copies the queue row into dtBaseData. Two queue rows with the same new
                ' member_id are both imported.
                dtBaseData.ImportRow(drQueue)
            Next

            For Each dataRowQueue As DataRow In dictDataRowBase.Keys
                ' A replaced member is removed and its new row is appended, so updated members
                ' move to the end of the table's row order.
                dtBaseData.Rows.Remove(dataRowQueue)
                dtBaseData.ImportRow(dictDataRowBase(dataRowQueue))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adjust the base data for goods (name sear.)
    ''' </summary>
    Private Sub adjustBaseGoods(ByVal datatable As DataTable)
        ' Same merge as adjustBaseData, for dtBaseGoods, with lookups done through the TypeName
        ' branch of findTargetDataInternal.
        Dim drBase As DataRow
        Dim dictDataRowBase As New Dictionary(Of DataRow, DataRow)
        Dim listDataRowAdd As New List(Of DataRow)
        ' Adjust old base data by queue data
        If dtBaseGoods Is Nothing Then
            ' The first call adopts the incoming table as dtBaseGoods; later calls merge into it
            ' by member_id.
            dtBaseGoods = datatable
        Else
            For Each drQueue As DataRow In datatable.Rows
                If Not drQueue.IsNull("member_id") Then
                    drBase = findTargetDataInternal(CInt(drQueue("member_id")), mTypeLabel.TypeName)
                    If drBase Is Nothing Then
                        listDataRowAdd.Add(drQueue)
                    Else
                        ' A second queue row matching the same goods base row makes this Add throw
                        ' ArgumentException.
                        dictDataRowBase.Add(drBase, drQueue)
                    End If
                End If
            Next

            For Each drQueue As DataRow In listDataRowAdd
                dtBaseGoods.ImportRow(drQueue)
            Next

            For Each dataRowQueue As DataRow In dictDataRowBase.Keys
                dtBaseGoods.Rows.Remove(dataRowQueue)
                ' Replacement rows are appended after removal, so their position in dtBaseGoods
                ' changes.
                dtBaseGoods.ImportRow(dictDataRowBase(dataRowQueue))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Find out temp or latest data from lvi.
    ''' </summary>
    Private Function findDataRowFromLvi(ByVal lvi As ListViewItem, ByVal type As mTypeLabel) As DataRow
        ' Returns Nothing for a Nothing item or for an item missing from the dictionary for the
        ' given type. The address type uses mobjListData and every other type uses mobjListGoods.
        Dim dR As DataRow = Nothing
        If lvi IsNot Nothing Then
            If type = mTypeLabel.TypeAddress Then
                If mobjListData.ContainsKey(lvi) Then
                    dR = mobjListData.Item(lvi)
                End If
            Else
                If mobjListGoods.ContainsKey(lvi) Then
                    dR = mobjListGoods.Item(lvi)
                End If
            End If
        End If

        Return dR
    End Function

    ''' <summary>
    ''' Null-safe wrapper: a Nothing InfoId yields Nothing instead of reaching the member_id search.
    ''' </summary>
    Private Function findListViewItem(ByVal info As InfoId) As ListViewItem
        Dim listViewItem As ListViewItem = Nothing
        If info IsNot Nothing Then
            listViewItem = findListViewItem(info.ID, info.Type)
        End If
        Return listViewItem
    End Function

    ''' <summary>
    ''' Scans lsvGoodsAll for TypeName and lsvMemberAll for any other type, and returns the first
    ''' item whose row has a matching member_id. The search is linear over all items, and Nothing
    ''' comes back when there is no match or an error is logged.
    ''' </summary>
    Private Function findListViewItem(ByVal member_id As Integer, _
                                      ByVal info_type As mTypeLabel) As ListViewItem
        Dim dataRow As DataRow
        Dim listView As ListView = Nothing
        Dim listViewItem As ListViewItem = Nothing
        Try
            listView = lsvMemberAll
            If info_type = mTypeLabel.TypeName Then
                listView = lsvGoodsAll
            End If

            For Each lvi As ListViewItem In listView.Items
                dataRow = findDataRowFromLvi(lvi, info_type)
                If dataRow IsNot Nothing AndAlso Not dataRow.IsNull("member_id") Then
                    ' Late-bound comparison of the boxed column value with the Integer argument.
                    If dataRow("member_id") = member_id Then
                        listViewItem = lvi
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: findListViewItem (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: findListViewItem (Exception) {0}", ex.StackTrace)
        End Try
        Return listViewItem
    End Function

    ''' <summary>
    ''' Wrapper that returns Nothing for a Nothing InfoId; otherwise it searches the base table for
    ''' that ID and type.
    ''' </summary>
    Private Function findTargetData(ByVal info As InfoId) As DataRow
        Dim dataRowTarget As DataRow = Nothing
        If info IsNot Nothing Then
            dataRowTarget = findTargetDataInternal(info.ID, info.Type)
        End If
        Return dataRowTarget
    End Function

    ''' <summary>
    ''' Linear search of dtBaseGoods for TypeName or dtBaseData otherwise, returning the first row
    ''' with the given member_id. If the chosen table is still Nothing, the resulting exception is
    ''' caught and logged, and the function returns Nothing.
    ''' </summary>
    Private Function findTargetDataInternal(ByVal member_id As Integer, _
                                            ByVal info_type As mTypeLabel) As DataRow
        Dim dataTable As DataTable = Nothing
        Dim dataRowTarget As DataRow = Nothing
        Try
            dataTable = dtBaseData
            If info_type = mTypeLabel.TypeName Then
                dataTable = dtBaseGoods
            End If
            For Each dataRow As DataRow In dataTable.Rows
                If (Not dataRow.IsNull("member_id")) Then
                    If dataRow("member_id") = member_id Then
                        dataRowTarget = dataRow
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: findTargetData (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: findTargetData (Exception) {0}", ex.StackTrace)
        End Try
        Return dataRowTarget
    End Function

    ''' <summary>
    ''' Dispatches on label type: the address type builds a postal label, and any other type builds
    ''' a name-seal label.
    ''' </summary>
    Private Function getAddressInfo(ByVal dataRow As DataRow, ByVal type As mTypeLabel) As AddressLabelControl.AddressInfo
        Dim addressInfo As AddressLabelControl.AddressInfo

        If type = mTypeLabel.TypeAddress Then
            addressInfo = getAddressInfoOfAddress(dataRow)
        Else
            addressInfo = getAddressInfoOfName(dataRow)
        End If

        Return addressInfo
    End Function

    ''' <summary>
    ''' Get address info from dataRow
    ''' </summary>
    Private Function getAddressInfoOfName(ByVal dataRow As DataRow) As AddressLabelControl.AddressInfo
        Dim addressInfo As AddressLabelControl.AddressInfo = Nothing

        Dim strNameSeal As String = ""

        ' Assign variables nessessary
        Try
            addressInfo = New AddressLabelControl.AddressInfo

            ' When can not get proper information from DataRow,
            ' AddressInfo is blank
            If dataRow Is Nothing _
                    OrElse dataRow.ItemArray.Count < 3 Then
                ' Rows with fewer than 3 columns are treated as not loaded, and the blank
                ' AddressInfo created above is returned.
                Return addressInfo
            End If

            ' Seal name
            If Not dataRow.IsNull("name_seal_nm") Then
                strNameSeal = CStr((dataRow("name_seal_nm")))
            End If

            addressInfo.gPostCode = ""
            addressInfo.gAddress1 = ""
            addressInfo.gAddress2 = strNameSeal
            addressInfo.gName1 = ""
            addressInfo.gName2 = ""

            ' Only when default name-seal settings are on is the arrangement forced, using
            ' fNormalArrangeForNameSear to pick normal or alternate layout.
            If fUseDefaultSettingsForNameSear Then
                addressInfo.gForceArrange = True
                addressInfo.gForceNormalArrange = fNormalArrangeForNameSear
            End If

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: getAddressInfoFromName (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: getAddressInfoFromName (Exception) {0}", ex.StackTrace)
        End Try

        Return addressInfo
    End Function

    ''' <summary>
    ''' Get address info from dataRow
    ''' </summary>
    Private Function getAddressInfoOfAddress(ByVal dataRow As DataRow) As AddressLabelControl.AddressInfo

        ' Builds a postal label from a member row. Saved label columns are used when
        ' label_address_id is set; otherwise the label is composed from the member's own address
        ' and name. On an exception, whatever fields were filled before the error are returned.
        Dim addressInfo As AddressLabelControl.AddressInfo = Nothing

        Dim str As String

        Dim strNameSeal As String = ""
        Dim boolMemberType As Boolean = False
        Dim strUseAddressSub As String = ""
        ' Post
        Dim strPostCode As String = ""
        Dim strAddressPref As String = ""
        Dim strAddressCity As String = ""
        Dim strAddressTown As String = ""
        Dim strAddressNumber As String = ""
        Dim strAddressBuilding As String = ""
        ' From other table
        Dim strPostCodeLabel As String = ""
        Dim strAddress1 As String = ""
        Dim strAddress2 As String = ""
        Dim strName1 As String = ""
        Dim strName2 As String = ""

        Dim strAddress As String
        Dim strAddressSub As String

        Dim intNameByte As Integer
        Dim intLength As Integer
        Dim intPerLength As Integer

        Dim sjis As Encoding

        ' Assign variables nessessary
        Try
            addressInfo = New AddressLabelControl.AddressInfo

            ' When can not get proper information from DataRow,
            ' AddressInfo is blank
            If dataRow Is Nothing _
                    OrElse dataRow.ItemArray.Count < 18 Then
                ' Rows with fewer than 18 columns are treated as incomplete, and an empty
                ' AddressInfo is returned.
                Return addressInfo
            End If

            ' Suffix for the member address columns. With use_adr_sub true the suffix is "2", so
            ' post_cd2, adr_city2 and adr_number2 are read instead of post_cd1, adr_city1 and
            ' adr_number1.
            strUseAddressSub = "1"

            If Not dataRow.IsNull("use_adr_sub") AndAlso CBool(dataRow("use_adr_sub")) Then
                strUseAddressSub = "2"
            End If

            If Not dataRow.IsNull("member_type") Then
                ' True selects the honorific 様 below and False selects 御中.
                boolMemberType = CBool(dataRow("member_type"))
            End If

            If Not dataRow.IsNull("member_nm") Then
                strNameSeal = CStr((dataRow("member_nm")))
            End If
            If Not dataRow.IsNull("post_cd" & strUseAddressSub) Then
                strPostCode = CStr((dataRow("post_cd" & strUseAddressSub)))
            End If
            If Not dataRow.IsNull("adr_city" & strUseAddressSub) Then
                strAddressCity = CStr((dataRow("adr_city" & strUseAddressSub)))
            End If
            If Not dataRow.IsNull("adr_number" & strUseAddressSub) Then
                strAddressNumber = CStr((dataRow("adr_number" & strUseAddressSub)))
            End If

            If Not dataRow.IsNull("l_post_cd") Then
                strPostCodeLabel = CStr(dataRow("l_post_cd"))
            End If
            If Not dataRow.IsNull("address1") Then
                strAddress1 = CStr(dataRow("address1"))
            End If
            If Not dataRow.IsNull("address2") Then
                strAddress2 = CStr(dataRow("address2"))
            End If
            If Not dataRow.IsNull("name1") Then
                strName1 = CStr(dataRow("name1"))
            End If
            If Not dataRow.IsNull("name2") Then
                strName2 = CStr(dataRow("name2"))
            End If

            ' A non-null label_address_id means a saved label exists, and its own fields win over
            ' the member address. Hyphens are stripped from the post code, so "123-4567" becomes
            ' "1234567".
            If Not dataRow.IsNull("label_address_id") Then
                addressInfo.gPostCode = strPostCodeLabel.Replace("-", "")
                addressInfo.gAddress1 = strAddress1
                addressInfo.gAddress2 = strAddress2
                addressInfo.gName1 = strName1
                addressInfo.gName2 = strName2
            Else
                ' Shift_JIS byte counts drive the line splitting below, so a full-width character
                ' counts as 2 bytes and an ASCII character as 1.
                sjis = Encoding.GetEncoding("sjis")


                ' Address 
                addressInfo.gPostCode = strPostCode.Replace("-", "")

                ' 住所
                ' adr_city1 -> 町
                ' adr_number1 -> 番地
                If True Then
                    ' Address 1
                    addressInfo.gAddress1 = strAddressPref + strAddressCity + strAddressTown
                    ' Address 2
                    addressInfo.gAddress2 = strAddressNumber + strAddressBuilding
                Else
                    strAddress = strAddressPref + strAddressCity + strAddressTown
                    strAddressSub = strAddressNumber + strAddressBuilding

                    ' (Address 1)
                    intLength = 0
                    intNameByte = 0
                    For intLength = 0 To strAddress.Length - 1
                        intNameByte += sjis.GetByteCount(CStr(strAddress.Chars(intLength)))
                        If intNameByte > 36 Then
                            Exit For
                        End If
                        intPerLength = intNameByte
                    Next
                    addressInfo.gAddress1 = strAddress.Substring(0, intLength)

                    If intNameByte > 36 Then
                        strAddressSub = strAddress.Substring(intLength) + strAddressSub
                    Else
                        strAddressSub = strAddressSub
                    End If

                    ' (Address 2)
                    intNameByte = 0
                    For intLength = 0 To strAddressSub.Length - 1
                        intPerLength = intPerLength + sjis.GetByteCount(CStr(strAddressSub.Chars(intLength)))
                        If intNameByte > 36 Then
                            Exit For
                        End If
                    Next
                    addressInfo.gAddress2 = strAddressSub.Substring(0, intLength)
                End If

                ' Name
                ' 敬称
                str = strNameSeal
                ' A full-width space separates the name from the honorific, so the honorific is
                ' always present and str is never empty.
                If boolMemberType Then
                    str = str & "　様"
                Else
                    str = str & "　御中"
                End If

                ' Name 1
                intLength = 0
                intNameByte = 0
                For intLength = 0 To str.Length - 1
                    intNameByte += sjis.GetByteCount(CStr(str.Chars(intLength)))
                    If intNameByte > 36 Then
                        Exit For
                    End If
                Next
                ' Name 1 takes the characters that fit in 36 bytes; in the example above that is
                ' the first 18 characters.
                addressInfo.gName1 = str.Substring(0, intLength)

                ' Name 2
                intNameByte = 0
                ' Counts another 36 bytes starting where name 1 ended. If name 1 already holds the
                ' whole string, the loop runs zero times and intLength stays at str.Length, so
                ' name 2 becomes empty.
                For intLength = addressInfo.gName1.Length To str.Length - 1 Step 1
                    intNameByte += sjis.GetByteCount(CStr(str.Chars(intLength)))
                    If intNameByte > 36 Then
                        Exit For
                    End If
                Next
                ' Continuing the example, intLength finishes at 22, so name 2 is Substring(18, 4).
                ' Text beyond the two 36-byte lines is dropped.
                addressInfo.gName2 = str.Substring(addressInfo.gName1.Length, intLength - addressInfo.gName1.Length)
            End If

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: getAddressInfoOfAddress (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: getAddressInfoOfAddress (Exception) {0}", ex.StackTrace)
        End Try
        Return addressInfo
    End Function

#End Region

#Region "Sample Label"

    ''' <summary>
    ''' Rebuilds the preview from the five edit boxes after the user changes them. Only these text
    ''' fields are set; every other AddressInfo field is left as a new instance has it.
    ''' </summary>
    Private Sub updateSampleLabel()
        Try
            Dim addressInfo As New AddressLabelControl.AddressInfo

            addressInfo.gPostCode = txtPostCode.Text
            addressInfo.gAddress1 = txtAddress1.Text
            addressInfo.gAddress2 = txtAddress2.Text
            addressInfo.gName1 = txtName1.Text
            addressInfo.gName2 = txtName2.Text

            alcSample.gAddressInfo = addressInfo

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: updateSampleLabel (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: updateSampleLabel (Exception) {0}", ex.StackTrace)
        End Try
    End Sub


#End Region

#Region "Control Status"

    ''' <summary>
    ''' Saves the hyphen setting through setShowHyphenInPostCode and applies it to the sample, the
    ''' twelve page labels and any controls in malcSamples.
    ''' </summary>
    Private Sub updateHyphenInPostCode()
        Try
            Dim boolNewSetting As Boolean
            boolNewSetting = chkShowHyphenInPostCode.Checked

            setShowHyphenInPostCode(boolNewSetting)

            alcSample.gShowHyphenInPostCode = boolNewSetting

            alcLabel01.gShowHyphenInPostCode = boolNewSetting
            alcLabel02.gShowHyphenInPostCode = boolNewSetting
            alcLabel03.gShowHyphenInPostCode = boolNewSetting
            alcLabel04.gShowHyphenInPostCode = boolNewSetting
            alcLabel05.gShowHyphenInPostCode = boolNewSetting
            alcLabel06.gShowHyphenInPostCode = boolNewSetting
            alcLabel07.gShowHyphenInPostCode = boolNewSetting
            alcLabel08.gShowHyphenInPostCode = boolNewSetting
            alcLabel09.gShowHyphenInPostCode = boolNewSetting
            alcLabel10.gShowHyphenInPostCode = boolNewSetting
            alcLabel11.gShowHyphenInPostCode = boolNewSetting
            alcLabel12.gShowHyphenInPostCode = boolNewSetting
            ' malcSamples may be Nothing here, and the check skips the loop in that case.
            If malcSamples IsNot Nothing Then
                For Each alc In malcSamples
                    alc.gShowHyphenInPostCode = boolNewSetting
                Next
            End If

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: updateHyphenInPostCode (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: updateHyphenInPostCode (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the space-in-name setting as "1" or "0" under strSpaceNameSettingName, then applies
    ''' it to the sample, the twelve labels and malcSamples if present.
    ''' </summary>
    Private Sub updateSpaceName()
        Try
            Dim boolNewSetting As Boolean
            boolNewSetting = chkSpaceName.Checked

            If boolNewSetting Then
                setSettings(strSpaceNameSettingName, "1")
            Else
                setSettings(strSpaceNameSettingName, "0")
            End If

            alcSample.gSpaceName = boolNewSetting

            alcLabel01.gSpaceName = boolNewSetting
            alcLabel02.gSpaceName = boolNewSetting
            alcLabel03.gSpaceName = boolNewSetting
            alcLabel04.gSpaceName = boolNewSetting
            alcLabel05.gSpaceName = boolNewSetting
            alcLabel06.gSpaceName = boolNewSetting
            alcLabel07.gSpaceName = boolNewSetting
            alcLabel08.gSpaceName = boolNewSetting
            alcLabel09.gSpaceName = boolNewSetting
            alcLabel10.gSpaceName = boolNewSetting
            alcLabel11.gSpaceName = boolNewSetting
            alcLabel12.gSpaceName = boolNewSetting
            If malcSamples IsNot Nothing Then
                For Each alc In malcSamples
                    alc.gSpaceName = boolNewSetting
                Next
            End If

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: updateSpaceName (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: updateSpaceName (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the postfix-spacing setting as "1" or "0" under strSpacePostfixSettingName and
    ''' applies it to the same set of label controls.
    ''' </summary>
    Private Sub updateSpacePostfix()
        Try
            Dim boolNewSetting As Boolean
            boolNewSetting = chkSpacePostfix.Checked

            If boolNewSetting Then
                setSettings(strSpacePostfixSettingName, "1")
            Else
                setSettings(strSpacePostfixSettingName, "0")
            End If

            alcSample.gSpacePostfix = boolNewSetting

            alcLabel01.gSpacePostfix = boolNewSetting
            alcLabel02.gSpacePostfix = boolNewSetting
            alcLabel03.gSpacePostfix = boolNewSetting
            alcLabel04.gSpacePostfix = boolNewSetting
            alcLabel05.gSpacePostfix = boolNewSetting
            alcLabel06.gSpacePostfix = boolNewSetting
            alcLabel07.gSpacePostfix = boolNewSetting
            alcLabel08.gSpacePostfix = boolNewSetting
            alcLabel09.gSpacePostfix = boolNewSetting
            alcLabel10.gSpacePostfix = boolNewSetting
            alcLabel11.gSpacePostfix = boolNewSetting
            alcLabel12.gSpacePostfix = boolNewSetting
            If malcSamples IsNot Nothing Then
                For Each alc In malcSamples
                    alc.gSpacePostfix = boolNewSetting
                Next
            End If

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: updateSpacePostfix (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: updateSpacePostfix (Exception) {0}", ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the print-direction setting as "1" or "0" under strPrintDirectionSettingName and
    ''' applies it as gRotate90D to every label control.
    ''' </summary>
    Private Sub updatePrintDirection()
        Try
            Dim boolNewSetting As Boolean
            boolNewSetting = chkChangeDirection.Checked

            If boolNewSetting Then
                setSettings(strPrintDirectionSettingName, "1")
            Else
                setSettings(strPrintDirectionSettingName, "0")
            End If

            alcSample.gRotate90D = boolNewSetting

            alcLabel01.gRotate90D = boolNewSetting
            alcLabel02.gRotate90D = boolNewSetting
            alcLabel03.gRotate90D = boolNewSetting
            alcLabel04.gRotate90D = boolNewSetting
            alcLabel05.gRotate90D = boolNewSetting
            alcLabel06.gRotate90D = boolNewSetting
            alcLabel07.gRotate90D = boolNewSetting
            alcLabel08.gRotate90D = boolNewSetting
            alcLabel09.gRotate90D = boolNewSetting
            alcLabel10.gRotate90D = boolNewSetting
            alcLabel11.gRotate90D = boolNewSetting
            alcLabel12.gRotate90D = boolNewSetting
            ' No Nothing check here: if malcSamples is Nothing, the exception is caught and logged
            ' after the sample and the twelve labels have already been updated.
            For Each alc In malcSamples
                alc.gRotate90D = boolNewSetting
            Next

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: updateSpacePostfix (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: updateSpacePostfix (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the normal-arrange setting as "1" or "0" under strNormalArrangeSettingName and
    ''' applies it as gNormalArrange to every label control.
    ''' </summary>
    Private Sub updateNormalArrange()
        Try
            Dim boolNewSetting As Boolean
            boolNewSetting = chkNormalArrange.Checked

            If boolNewSetting Then
                setSettings(strNormalArrangeSettingName, "1")
            Else
                setSettings(strNormalArrangeSettingName, "0")
            End If

            alcSample.gNormalArrange = boolNewSetting

            alcLabel01.gNormalArrange = boolNewSetting
            alcLabel02.gNormalArrange = boolNewSetting
            alcLabel03.gNormalArrange = boolNewSetting
            alcLabel04.gNormalArrange = boolNewSetting
            alcLabel05.gNormalArrange = boolNewSetting
            alcLabel06.gNormalArrange = boolNewSetting
            alcLabel07.gNormalArrange = boolNewSetting
            alcLabel08.gNormalArrange = boolNewSetting
            alcLabel09.gNormalArrange = boolNewSetting
            alcLabel10.gNormalArrange = boolNewSetting
            alcLabel11.gNormalArrange = boolNewSetting
            alcLabel12.gNormalArrange = boolNewSetting
            ' As in updatePrintDirection, a Nothing malcSamples raises an exception that the Catch
            ' logs. By then the sample and the twelve labels already hold the new value.
            For Each alc In malcSamples
                alc.gNormalArrange = boolNewSetting
            Next

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: updateSpacePostfix (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: updateSpacePostfix (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

#End Region
End Class
