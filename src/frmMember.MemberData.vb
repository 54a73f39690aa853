' Keeps a member record and its lookup lists in step with the form's controls. Postcode halves are
' joined and looked up in T_ADDRESS to fill an address box, and type tables fill the phone, mail
' and seal combo boxes. When a member is inserted into or edited in T_MEMBER, the chosen combo
' names are turned back into type IDs. All database work goes through objDBM, and the member kind
' comes from mMemberType. The combo lists must be filled before saving, because a saved type ID is
' found by matching the combo text against the NM column of the same table. Exceptions are written
' to the console, not raised, so callers learn of failure only through return values or message
' boxes.
Partial Public Class frmMember
    Inherits frmChild

#Region "フィールド"

    '日付：2013.08.22
    '@Name:DB操作クラス


    '日付：2013.10.09
    '@Name:会員は法人なのか判定用フラグ

#End Region

#Region "プロパティ"

#End Region

#Region "メソッド"

    '日付：2013.08.27
    '@Name:郵便番号検索による自動住所入力

    Private Sub AutoAddress(ByRef button As System.Windows.Forms.Button)

        ' Filled by SelectData and disposed in the Finally block whether or not the lookup
        ' succeeds.
        Dim dtAddress As System.Data.DataTable = Nothing

        Dim Address As String = ""

        Try

            ' When either half is empty, Set_PostCode has already shown its own message and
            ' returns "". The lookup is skipped in that case.
            Dim Post_Code As String = Set_PostCode(button.Name)

            ' Set_PostCode also returns "" for an unknown button name, so the method ends silently
            ' for any button other than the two postcode search buttons.
            If Post_Code = "" Then
                Exit Sub
            End If

            ' Single quotes are doubled so a code containing one stays inside the string literal.
            ' An empty code from Set_PostCode never reaches this query.
            If objDBM.SelectData("SELECT PREFECTURE, CITY, TOWN " & _
                                    "FROM T_ADDRESS " & _
                                    "WHERE POST_CODE='" & Post_Code.Replace("'", "''") & "'", dtAddress) Then

                ' Only the first matching row is used, and its three parts are joined with no
                ' separator: prefecture "A", city "B" and town "C" give "ABC". If SelectData
                ' reports success with no rows, Rows(0) throws and the Catch only logs it, so the
                ' user sees no message.
                Address = dtAddress.Rows(0).Item("PREFECTURE") & dtAddress.Rows(0).Item("CITY") & dtAddress.Rows(0).Item("TOWN")

                ' The same button name that chose the postcode pair in Set_PostCode now picks
                ' which address box receives the text.
                Select Case button.Name

                    Case "btnSearchPostCode1"

                        txtAdd1_01.Text = Address

                    Case "btnSearchPostCode2"

                        txtAdd2_01.Text = Address

                End Select

            Else

                ' Shown when SelectData reports no result for the joined code.
                MsgBox("入力された郵便番号の住所データがありません", MsgBoxStyle.OkOnly, Utilities.SoftwareName)

            End If

        Catch ex As Exception
            ' The error is logged to the console only, and the address box keeps whatever it held.
            Console.WriteLine(ex.Message & vbCrLf & "AutoAddress:")
        Finally
            If Not IsNothing(dtAddress) Then
                dtAddress.Dispose()
                dtAddress = Nothing
            End If
        End Try

    End Sub

    '日付：2013.08.22
    '@Name:郵便番号の設定（Public）

    Public Function Set_PostCode(ByVal name As String) As String

        ' Stays "" for an unknown name or an incomplete postcode, and callers treat "" as no
        ' postcode.
        Dim ret As String = ""

        Try

            Select Case name

                Case "btnSearchPostCode1"

                    ' Both halves must be non-empty, but their contents are not checked. For
                    ' example, "123" and "4567" give "1234567".
                    If txtPostCD1_01.Text <> "" And txtPostCD1_02.Text <> "" Then

                        ret = txtPostCD1_01.Text & txtPostCD1_02.Text

                    Else

                        ' The message is shown here, so AutoAddress does not show a second one
                        ' when it gets "".
                        MsgBox("郵便番号を正式に入力して下さい", MsgBoxStyle.OkOnly, Utilities.SoftwareName)

                    End If

                Case "btnSearchPostCode2"

                    If txtPostCD2_01.Text <> "" And txtPostCD2_02.Text <> "" Then

                        ret = txtPostCD2_01.Text & txtPostCD2_02.Text

                    Else

                        MsgBox("郵便番号を正式に入力して下さい", MsgBoxStyle.OkOnly, Utilities.SoftwareName)

                    End If

            End Select

        Catch ex As Exception
            Console.WriteLine(ex.Message & vbCrLf & "Set_PostCode:")
        End Try

        Return ret

    End Function

    '日付：2013.09.06
    '@Name:郵便番号の設定（Public・オーバーロード）

    Public Function Set_PostCode(ByVal type As Integer) As String

        ' Joins the halves the same way as the string overload, but is keyed by an index (0 for
        ' the first postcode pair, 1 for the second) and shows no message. Any other index returns
        ' "".
        Dim ret As String = ""

        Try

            Select Case type

                Case 0

                    If txtPostCD1_01.Text <> "" And txtPostCD1_02.Text <> "" Then

                        ret = txtPostCD1_01.Text & txtPostCD1_02.Text

                    End If

                Case 1

                    If txtPostCD2_01.Text <> "" And txtPostCD2_02.Text <> "" Then

                        ret = txtPostCD2_01.Text & txtPostCD2_02.Text

                    End If

            End Select

        Catch ex As Exception
            Console.WriteLine(ex.Message & vbCrLf & "Set_PostCode:")
        End Try

        Return ret

    End Function

    '日付：2013.08.22
    '@Name:コンボボックスのデータを取得

    Private Sub Get_ComboBoxData(ByVal sql As String, ByRef id As Integer)

        ' Reads the first column of the first returned row into id. When the query yields nothing
        ' or throws, id keeps whatever value the caller passed in.
        Dim dt As System.Data.DataTable = Nothing

        Try

            '種別IDの取得

            If objDBM.SelectData(sql, dt) Then

                ' The register and update paths pass Byte variables here, so the Integer is copied
                ' back through a narrowing conversion. An ID above 255 raises an overflow in the
                ' calling method and lands in that method's Catch.
                id = dt.Rows(0).Item(0)

            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message & vbCrLf & "Get_ComboBoxData:")
        Finally
            If Not IsNothing(dt) Then
                dt.Dispose()
                dt = Nothing
            End If
        End Try

    End Sub

    '日付：2013.02.15
    '@Name:メールタイプのコンボボックスデータセット

    Private Sub Set_cmbMailTypeData()

        ' Disposed in Finally regardless of outcome.
        Dim dt As System.Data.DataTable = Nothing

        Try

            ' All four lists are cleared first so that calling this again does not append
            ' duplicate names.
            With cmbMailType1
                .Items.Clear()
            End With

            With cmbMailType2
                .Items.Clear()
            End With

            With cmbMailType3
                .Items.Clear()
            End With

            With cmbMailType4
                .Items.Clear()
            End With

            ' Each mail type name goes into all four combo boxes in the order the query returns
            ' them, so the four slots offer the same choices.
            If objDBM.SelectData("SELECT NM FROM T_MAIL_TYPE", dt) Then

                For i As Integer = 0 To dt.Rows.Count - 1

                    cmbMailType1.Items.Add(dt.Rows(i).Item(0).ToString())
                    cmbMailType2.Items.Add(dt.Rows(i).Item(0).ToString())
                    cmbMailType3.Items.Add(dt.Rows(i).Item(0).ToString())
                    cmbMailType4.Items.Add(dt.Rows(i).Item(0).ToString())

                Next

            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message & vbCrLf & "Set_cmbMailTypeData:")
        Finally
            If Not IsNothing(dt) Then
                dt.Dispose()
                dt = Nothing
            End If
        End Try

    End Sub

    '日付：2013.02.15
    '@Name:電話番号種別のコンボボックスデータセット

    Private Sub Set_cmbTelTypeData()

        ' Follows the same pattern as Set_cmbMailTypeData, reading T_TEL_TYPE into the four phone
        ' type combo boxes after clearing them.
        Dim dt As System.Data.DataTable = Nothing

        Try

            With cmbTelType1
                .Items.Clear()
            End With

            With cmbTelType2
                .Items.Clear()
            End With

            With cmbTelType3
                .Items.Clear()
            End With

            With cmbTelType4
                .Items.Clear()
            End With

            ' Only names are loaded. The matching ID is looked up again by name when a member is
            ' saved.
            If objDBM.SelectData("SELECT NM FROM T_TEL_TYPE", dt) Then

                For i As Integer = 0 To dt.Rows.Count - 1

                    cmbTelType1.Items.Add(dt.Rows(i).Item(0).ToString())
                    cmbTelType2.Items.Add(dt.Rows(i).Item(0).ToString())
                    cmbTelType3.Items.Add(dt.Rows(i).Item(0).ToString())
                    cmbTelType4.Items.Add(dt.Rows(i).Item(0).ToString())

                Next

            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message & vbCrLf & "Set_cmbTelTypeData:")
        Finally
            If Not IsNothing(dt) Then
                dt.Dispose()
                dt = Nothing
            End If
        End Try

    End Sub

    '日付：2013.02.15
    '@Name:印鑑の種類のコンボボックスデータセット

    Private Sub Set_cmbSealTypeData()

        ' Fills the single seal type combo from T_NAME_SEAL_TYPE after clearing it. Neither save
        ' method reads this combo.
        Dim dt As System.Data.DataTable = Nothing

        Try

            With cmbSealType
                .Items.Clear()
            End With

            If objDBM.SelectData("SELECT NM FROM T_NAME_SEAL_TYPE", dt) Then

                For i As Integer = 0 To dt.Rows.Count - 1

                    cmbSealType.Items.Add(dt.Rows(i).Item(0).ToString())

                Next

            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message & vbCrLf & "Set_cmbSealTypeData:")
        Finally
            If Not IsNothing(dt) Then
                dt.Dispose()
                dt = Nothing
            End If
        End Try

    End Sub

    '日付：2013.02.15
    '@Name:会員情報の登録処理

    Public Function Member_Register() As Boolean

        ' Inserts a new T_MEMBER row built from the form and returns True only when DB_Update
        ' succeeds. On any other outcome it shows a failure message after cleanup.
        Dim data As System.Data.DataTable = Nothing

        ' The adapter filled together with data is passed back to DB_Update, which writes the
        ' added row through it.
        Dim oda As System.Data.OleDb.OleDbDataAdapter = Nothing

        Dim dr As System.Data.DataRow = Nothing

        ' Becomes True only after the update succeeds. The check after the Try relies on this, so
        ' every earlier exit or exception counts as failure.
        Dim ret As Boolean = False

        Try

            '電話種別（１～４）の変数設定

            Dim Tel_Type1 As Byte
            ' Each type is 99 when its combo text is empty. Otherwise it is the ID whose NM equals
            ' the combo text. If no row matches, the variable keeps its Byte default of 0.
            Dim Tel_Type2 As Byte
            Dim Tel_Type3 As Byte
            Dim Tel_Type4 As Byte

            If cmbTelType1.Text = "" Then

                Tel_Type1 = 99

            Else

                ' Quotes in the combo text are doubled so the name stays within the SQL literal.
                Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='" & cmbTelType1.Text.Replace("'", "''") & "'", Tel_Type1)

            End If

            If cmbTelType2.Text = "" Then

                Tel_Type2 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='" & cmbTelType2.Text.Replace("'", "''") & "'", Tel_Type2)

            End If

            If cmbTelType3.Text = "" Then

                Tel_Type3 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='" & cmbTelType3.Text.Replace("'", "''") & "'", Tel_Type3)

            End If

            If cmbTelType4.Text = "" Then

                Tel_Type4 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='" & cmbTelType4.Text.Replace("'", "''") & "'", Tel_Type4)

            End If


            'メール種別（１～４）の変数設定

            Dim Mail_Type1 As Byte
            Dim Mail_Type2 As Byte
            Dim Mail_Type3 As Byte
            Dim Mail_Type4 As Byte

            ' Mail types follow the phone type rules: 99 for an empty combo, otherwise the ID
            ' looked up by name in T_MAIL_TYPE, or 0 when no name matches.
            If cmbMailType1.Text = "" Then

                Mail_Type1 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_MAIL_TYPE WHERE NM='" & cmbMailType1.Text.Replace("'", "''") & "'", Mail_Type1)

            End If

            If cmbMailType2.Text = "" Then

                Mail_Type2 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_MAIL_TYPE WHERE NM='" & cmbMailType2.Text.Replace("'", "''") & "'", Mail_Type2)

            End If

            If cmbMailType3.Text = "" Then

                Mail_Type3 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_MAIL_TYPE WHERE NM='" & cmbMailType3.Text.Replace("'", "''") & "'", Mail_Type3)

            End If

            If cmbMailType4.Text = "" Then

                Mail_Type4 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_MAIL_TYPE WHERE NM='" & cmbMailType4.Text.Replace("'", "''") & "'", Mail_Type4)

            End If

            ' The full table is read so that data carries T_MEMBER's columns for NewRow and oda
            ' can write the added row. The branch runs when SelectData's result is zero or more.
            If objDBM.SelectData("SELECT * FROM T_MEMBER", data, oda) >= 0 Then

                dr = data.NewRow

                dr("MEMBER_TYPE") = mMemberType
                dr("MEMBER_NM") = txtName.Text
                dr("MEMBER_NM_KN") = txtNameKana.Text
                ' Stores a Boolean telling whether the second address radio button is checked.
                dr("USE_ADR_SUB") = radPrintAddress2.Checked
                dr("POST_CD1_01") = txtPostCD1_01.Text
                dr("POST_CD1_02") = txtPostCD1_02.Text
                dr("POST_CD2_01") = txtPostCD2_01.Text
                dr("POST_CD2_02") = txtPostCD2_02.Text
                dr("ADR_CITY1") = txtAdd1_01.Text
                dr("ADR_CITY2") = txtAdd2_01.Text
                dr("ADR_NUMBER1") = txtAdd1_02.Text
                dr("ADR_NUMBER2") = txtAdd2_02.Text
                dr("TEL1") = txtTel1.Text
                dr("TEL2") = txtTel2.Text
                dr("TEL3") = txtTel3.Text
                dr("TEL4") = txtTel4.Text
                dr("TEL_TYPE1") = Tel_Type1
                dr("TEL_TYPE2") = Tel_Type2
                dr("TEL_TYPE3") = Tel_Type3
                dr("TEL_TYPE4") = Tel_Type4
                dr("EMAIL1") = txtMail1.Text
                dr("EMAIL2") = txtMail2.Text
                dr("EMAIL3") = txtMail3.Text
                dr("EMAIL4") = txtMail4.Text
                dr("EMAIL_TYPE1") = Mail_Type1
                dr("EMAIL_TYPE2") = Mail_Type2
                dr("EMAIL_TYPE3") = Mail_Type3
                dr("EMAIL_TYPE4") = Mail_Type4
                ' The pickers' displayed Text is stored, not their Value, so the saved string
                ' follows each picker's display format.
                dr("BIRTHDAY") = dtpBD.Text
                dr("MEMORIALDAY") = dtpMemorialDay.Text
                ' The option columns get fixed defaults: zeros, empty strings, and the current
                ' time for the two date columns.
                dr("OPTION_INT_01") = 0
                dr("OPTION_INT_02") = 0
                dr("OPTION_INT_03") = 0
                dr("OPTION_DBL_01") = 0.0
                dr("OPTION_DBL_02") = 0.0
                dr("OPTION_DBL_03") = 0.0
                dr("OPTION_FLT_01") = 0.0
                dr("OPTION_FLT_02") = 0.0
                dr("OPTION_FLT_03") = 0.0
                dr("OPTION_STR_01") = ""
                dr("OPTION_STR_02") = ""
                dr("OPTION_STR_03") = ""
                dr("OPTION_BLN_01") = 0
                dr("OPTION_BLN_02") = 0
                dr("OPTION_DT_01") = Date.Now
                dr("OPTION_DT_02") = Date.Now
                dr("REMARKS1") = txtMemo1.Text
                dr("REMARKS2") = txtMemo2.Text
                ' New rows start with the not-deleted value, so they match the deleted filter that
                ' Member_Update applies when reading a member.
                dr("DELETED_FLG") = frmMember.mTypeDelete.TypeNotDelete
                ' Date.Now is read separately for each column, so the two timestamps can differ
                ' slightly.
                dr("REGISTER_TIME") = Date.Now
                dr("UPDATE_TIME") = Date.Now

                ' The row exists only in memory until DB_Update writes it through oda.
                data.Rows.Add(dr)

                '会員テーブルの更新

                If objDBM.DB_Update(data, oda) Then

                    '成功

                    MsgBox("登録しました", MsgBoxStyle.OkOnly, Utilities.SoftwareName)

                    ret = True

                End If

            End If

        Catch ex As Exception
            ' The exception is only logged. ret stays False, so the failure message below is
            ' shown.
            Console.WriteLine(ex.Message & vbCrLf & "Member_Register:")
        Finally

            ' data and oda are disposed whatever the outcome. dr is only cleared, because DataRow
            ' has no Dispose method.
            If Not IsNothing(data) Then
                data.Dispose()
                data = Nothing
            End If

            If Not IsNothing(oda) Then
                oda.Dispose()
                oda = Nothing
            End If

            If Not IsNothing(dr) Then
                dr = Nothing
            End If

        End Try

        ' Shown on every path that did not reach ret = True, including a False from DB_Update and
        ' any caught exception.
        If Not ret Then

            MessageBox.Show("登録に失敗しました", Utilities.SoftwareName)

        End If

        Return ret

    End Function

    '日付：2013.08.19
    '@Name:会員情報の更新処理

    Public Function Member_Update(ByVal id As Integer) As Boolean

        ' Edits the existing T_MEMBER row whose MEMBER_ID is id and whose DELETED_FLG is 0.
        ' Returns True only when DB_Update succeeds, and unlike Member_Register it shows no
        ' failure message.
        Dim data As System.Data.DataTable = Nothing

        Dim oda As System.Data.OleDb.OleDbDataAdapter = Nothing

        Dim ret As Boolean = False

        Try

            '電話種別（１～４）の変数設定

            Dim Tel_Type1 As Byte
            ' Type IDs are resolved exactly as in Member_Register: 99 for an empty combo,
            ' otherwise the ID whose NM matches, or 0 when no name matches.
            Dim Tel_Type2 As Byte
            Dim Tel_Type3 As Byte
            Dim Tel_Type4 As Byte

            If cmbTelType1.Text = "" Then

                Tel_Type1 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='" & cmbTelType1.Text.Replace("'", "''") & "'", Tel_Type1)

            End If

            If cmbTelType2.Text = "" Then

                Tel_Type2 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='" & cmbTelType2.Text.Replace("'", "''") & "'", Tel_Type2)

            End If

            If cmbTelType3.Text = "" Then

                Tel_Type3 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='" & cmbTelType3.Text.Replace("'", "''") & "'", Tel_Type3)

            End If

            If cmbTelType4.Text = "" Then

                Tel_Type4 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='" & cmbTelType4.Text.Replace("'", "''") & "'", Tel_Type4)

            End If


            'メール種別（１～４）の変数設定

            Dim Mail_Type1 As Byte
            Dim Mail_Type2 As Byte
            Dim Mail_Type3 As Byte
            Dim Mail_Type4 As Byte

            If cmbMailType1.Text = "" Then

                Mail_Type1 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_MAIL_TYPE WHERE NM='" & cmbMailType1.Text.Replace("'", "''") & "'", Mail_Type1)

            End If

            If cmbMailType2.Text = "" Then

                Mail_Type2 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_MAIL_TYPE WHERE NM='" & cmbMailType2.Text.Replace("'", "''") & "'", Mail_Type2)

            End If

            If cmbMailType3.Text = "" Then

                Mail_Type3 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_MAIL_TYPE WHERE NM='" & cmbMailType3.Text.Replace("'", "''") & "'", Mail_Type3)

            End If

            If cmbMailType4.Text = "" Then

                Mail_Type4 = 99

            Else

                Get_ComboBoxData("SELECT ID FROM T_MAIL_TYPE WHERE NM='" & cmbMailType4.Text.Replace("'", "''") & "'", Mail_Type4)

            End If


            ' Only the listed columns are loaded, so the OPTION_ columns are not part of the table
            ' being edited. The Integer id is concatenated without quotes. If no row matches, the
            ' first Rows(0) access below throws and the method returns False.
            If objDBM.SelectData("SELECT MEMBER_ID, MEMBER_TYPE, MEMBER_NM, MEMBER_NM_KN, USE_ADR_SUB, POST_CD1_01, POST_CD1_02, POST_CD2_01, POST_CD2_02, ADR_CITY1, ADR_CITY2, ADR_NUMBER1, ADR_NUMBER2, TEL1, TEL2, TEL3, " & _
                                 "TEL4, TEL_TYPE1, TEL_TYPE2, TEL_TYPE3, TEL_TYPE4, EMAIL1, EMAIL2, EMAIL3, EMAIL4, EMAIL_TYPE1, EMAIL_TYPE2, EMAIL_TYPE3, EMAIL_TYPE4, BIRTHDAY, MEMORIALDAY, REMARKS1, REMARKS2, " & _
                            "DELETED_FLG, REGISTER_TIME, UPDATE_TIME FROM T_MEMBER WHERE DELETED_FLG=0 AND MEMBER_ID=" & id & " ORDER BY MEMBER_NM_KN, MEMBER_NM, MEMBER_ID, UPDATE_TIME DESC", data, oda) Then

                'データ書き換え

                data.Rows(0).Item("MEMBER_TYPE") = mMemberType
                data.Rows(0).Item("MEMBER_NM") = txtName.Text
                data.Rows(0).Item("MEMBER_NM_KN") = txtNameKana.Text
                ' As in Member_Register, this stores whether the second address radio button is
                ' checked.
                data.Rows(0).Item("USE_ADR_SUB") = radPrintAddress2.Checked
                data.Rows(0).Item("POST_CD1_01") = txtPostCD1_01.Text
                data.Rows(0).Item("POST_CD1_02") = txtPostCD1_02.Text
                data.Rows(0).Item("POST_CD2_01") = txtPostCD2_01.Text
                data.Rows(0).Item("POST_CD2_02") = txtPostCD2_02.Text
                data.Rows(0).Item("ADR_CITY1") = txtAdd1_01.Text
                data.Rows(0).Item("ADR_CITY2") = txtAdd2_01.Text
                data.Rows(0).Item("ADR_NUMBER1") = txtAdd1_02.Text
                data.Rows(0).Item("ADR_NUMBER2") = txtAdd2_02.Text
                data.Rows(0).Item("TEL1") = txtTel1.Text
                data.Rows(0).Item("TEL2") = txtTel2.Text
                data.Rows(0).Item("TEL3") = txtTel3.Text
                data.Rows(0).Item("TEL4") = txtTel4.Text
                data.Rows(0).Item("TEL_TYPE1") = Tel_Type1
                data.Rows(0).Item("TEL_TYPE2") = Tel_Type2
                data.Rows(0).Item("TEL_TYPE3") = Tel_Type3
                data.Rows(0).Item("TEL_TYPE4") = Tel_Type4
                data.Rows(0).Item("EMAIL1") = txtMail1.Text
                data.Rows(0).Item("EMAIL2") = txtMail2.Text
                data.Rows(0).Item("EMAIL3") = txtMail3.Text
                data.Rows(0).Item("EMAIL4") = txtMail4.Text
                data.Rows(0).Item("EMAIL_TYPE1") = Mail_Type1
                data.Rows(0).Item("EMAIL_TYPE2") = Mail_Type2
                data.Rows(0).Item("EMAIL_TYPE3") = Mail_Type3
                data.Rows(0).Item("EMAIL_TYPE4") = Mail_Type4
                data.Rows(0).Item("BIRTHDAY") = dtpBD.Text
                data.Rows(0).Item("MEMORIALDAY") = dtpMemorialDay.Text
                data.Rows(0).Item("REMARKS1") = txtMemo1.Text
                data.Rows(0).Item("REMARKS2") = txtMemo2.Text
                data.Rows(0).Item("DELETED_FLG") = frmMember.mTypeDelete.TypeNotDelete
                ' REGISTER_TIME keeps its stored value, and only UPDATE_TIME is refreshed.
                data.Rows(0).Item("UPDATE_TIME") = Date.Now

                '会員テーブルの更新

                If objDBM.DB_Update(data, oda) Then

                    MsgBox("編集しました", MsgBoxStyle.OkOnly, Utilities.SoftwareName)

                    ret = True

                End If

            End If

        Catch ex As Exception
            ' Logs the error. The caller is told of the failure only through the False return
            ' value.
            Console.WriteLine("Member_Update:{0}" & ex.Message & vbCrLf)
            ret = False
        Finally
            ' data and oda are disposed in Finally whatever the outcome.
            If Not IsNothing(data) Then
                data.Dispose()
                data = Nothing
            End If

            If Not IsNothing(oda) Then
                oda.Dispose()
                oda = Nothing
            End If
        End Try

        ' True only after DB_Update succeeded and the confirmation message was shown.
        Return ret

    End Function
#End Region

#Region "イベント"

#Region "クリック"

#End Region

#Region "DB接続・切断"

#End Region

#End Region

End Class
