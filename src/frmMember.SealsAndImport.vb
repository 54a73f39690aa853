' Reads, edits and soft-deletes member and seal records in T_MEMBER and T_NAME_SEAL, and imports a
' CSV address book as members. Each record method follows one pattern: objDBM.SelectData fills a
' DataTable (plus an OleDbDataAdapter when the row will be written back), the method reads or
' changes Rows(0), and objDBM.DB_Update sends the change through that same adapter. The edit
' methods copy a row into the form's controls, and Seal_Register and Seal_Update read those same
' controls back into a row, so the controls are the state these methods share. The import joins
' physical lines into records with IsInQuotedField, splits them with ParseCSVLine, keeps the first
' record as the header and passes every later record with it to Member_Register_From_Row_Data.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text

Partial Public Class frmMember
    Inherits frmChild

    'メンバーの削除。（引数：削除するID; 戻り値：True or False）
    Public Function Member_Delete(ByVal id As Integer) As Boolean
        Dim DT As System.Data.DataTable = Nothing
        Dim DA As OleDbDataAdapter = Nothing
        Dim bRet As Boolean = False

        Try
            ' The adapter is fetched with the table so DB_Update can write the changed row back;
            ' because of the DELETED_FLG=0 filter an already deleted member is not in the result,
            ' and if the table comes back with no rows, Rows(0) throws and the Catch returns
            ' False.
            If objDBM.SelectData(String.Format(
                    "SELECT MEMBER_ID, MEMBER_TYPE, MEMBER_NM, MEMBER_NM_KN, USE_ADR_SUB, POST_CD1_01, POST_CD1_02, POST_CD2_01, POST_CD2_02, ADR_CITY1, ADR_CITY2, ADR_NUMBER1, ADR_NUMBER2, TEL1, TEL2, TEL3, TEL4, TEL_TYPE1, TEL_TYPE2, TEL_TYPE3, TEL_TYPE4, EMAIL1, EMAIL2, EMAIL3, EMAIL4, EMAIL_TYPE1, EMAIL_TYPE2, EMAIL_TYPE3, EMAIL_TYPE4, BIRTHDAY, MEMORIALDAY, REMARKS1, REMARKS2, DELETED_FLG, REGISTER_TIME, UPDATE_TIME " _
                    & "FROM T_MEMBER WHERE DELETED_FLG=0 AND MEMBER_ID={0} ORDER BY MEMBER_NM_KN, MEMBER_NM, MEMBER_ID, UPDATE_TIME DESC",
                    id), DT, DA) Then
                '削除フラグの更新
                DT.Rows(0)("DELETED_FLG") = mTypeDelete.TypeDoDelete
                ' Deletion is only a flag change: the row stays in T_MEMBER, and the select
                ' queries of the edit, update and delete methods here filter on DELETED_FLG=0, so
                ' a flagged row drops out of them.
                DT.Rows(0)("UPDATE_TIME") = System.DateTime.Now
                '削除フラグの反映
                If objDBM.DB_Update(DT, DA) Then
                    ' The message appears only after DB_Update reports success; a failed update
                    ' leaves bRet False without any message from this method.
                    MsgBox("削除しました", vbOKOnly, Utilities.SoftwareName)
                    bRet = True
                End If
            End If

        Catch ex As Exception
            Console.WriteLine("Member_Delete:{0}" + ex.Message + vbCrLf)
            bRet = False

        Finally
            If Not IsNothing(DT) Then
                DT.Dispose()
                DT = Nothing
            End If
        End Try

        ' bRet stays False when the select fails, when the update fails, or when any step throws.
        Return bRet

    End Function

    'メンバーの編集。（引数：編集するID; 戻り値：True or False）
    Public Function Member_Edit(ByVal id As Integer) As Boolean
        Dim DT As System.Data.DataTable = Nothing
        Dim bRet As Boolean = False

        Try
            ' A negative id returns False at once without querying; the Finally still runs but
            ' finds DT still Nothing.
            If id < 0 Then Return bRet

            ' No adapter is requested because the row is only read into the controls; if the
            ' select does not succeed, the controls keep their current values.
            If objDBM.SelectData(String.Format(
                    "SELECT MEMBER_ID, MEMBER_TYPE, MEMBER_NM, MEMBER_NM_KN, USE_ADR_SUB, POST_CD1_01, POST_CD1_02, POST_CD2_01, POST_CD2_02, ADR_CITY1, ADR_CITY2, ADR_NUMBER1, ADR_NUMBER2, TEL1, TEL2, TEL3, TEL4, TEL_TYPE1, TEL_TYPE2, TEL_TYPE3, TEL_TYPE4, EMAIL1, EMAIL2, EMAIL3, EMAIL4, EMAIL_TYPE1, EMAIL_TYPE2, EMAIL_TYPE3, EMAIL_TYPE4, BIRTHDAY, MEMORIALDAY, REMARKS1, REMARKS2, DELETED_FLG, REGISTER_TIME, UPDATE_TIME " _
                    & "FROM T_MEMBER WHERE DELETED_FLG=0 AND MEMBER_ID={0} ORDER BY MEMBER_NM_KN, MEMBER_NM, MEMBER_ID, UPDATE_TIME DESC",
                    id), DT) Then
                ' MEMBER_TYPE and USE_ADR_SUB are used directly as conditions: a true value checks
                ' the private button and the second print address, a false one checks corporation
                ' and the first address.
                If (DT.Rows(0)("MEMBER_TYPE")) Then
                    rdoPrivate.Checked = True
                Else
                    rdoCorporation.Checked = True
                End If
                If (DT.Rows(0)("USE_ADR_SUB")) Then
                    radPrintAddress1.Checked = False
                    radPrintAddress2.Checked = True
                Else
                    radPrintAddress1.Checked = True
                    radPrintAddress2.Checked = False
                End If
                ' Values go straight from the row through implicit conversion; a DBNull field
                ' throws here, the Catch returns False, and the controls after it stay unfilled.
                txtName.Text = DT.Rows(0)("MEMBER_NM")
                txtNameKana.Text = DT.Rows(0)("MEMBER_NM_KN")
                txtPostCD1_01.Text = DT.Rows(0)("POST_CD1_01")
                txtPostCD1_02.Text = DT.Rows(0)("POST_CD1_02")
                txtPostCD2_01.Text = DT.Rows(0)("POST_CD2_01")
                txtPostCD2_02.Text = DT.Rows(0)("POST_CD2_02")
                txtAdd1_01.Text = DT.Rows(0)("ADR_CITY1")
                txtAdd2_01.Text = DT.Rows(0)("ADR_CITY2")
                txtAdd1_02.Text = DT.Rows(0)("ADR_NUMBER1")
                txtAdd2_02.Text = DT.Rows(0)("ADR_NUMBER2")
                txtTel1.Text = DT.Rows(0)("TEL1")
                txtTel2.Text = DT.Rows(0)("TEL2")
                txtTel3.Text = DT.Rows(0)("TEL3")
                txtTel4.Text = DT.Rows(0)("TEL4")
                ' Stored type values are treated as 1-based: with 4 items, a stored 2 selects
                ' index 1, a stored 7 fails the count test and selects the last item, index 3, and
                ' a stored 0 gives index -1, which clears the selection. Every phone and mail type
                ' below repeats this rule.
                If cmbTelType1.Items.Count > Decimal.Parse(DT.Rows(0)("TEL_TYPE1").ToString) Then
                    cmbTelType1.SelectedIndex = DT.Rows(0)("TEL_TYPE1") - 1
                Else
                    cmbTelType1.SelectedIndex = cmbTelType1.Items.Count - 1
                End If
                If cmbTelType2.Items.Count > Decimal.Parse(DT.Rows(0)("TEL_TYPE2").ToString) Then
                    cmbTelType2.SelectedIndex = DT.Rows(0)("TEL_TYPE2") - 1
                Else
                    cmbTelType2.SelectedIndex = cmbTelType2.Items.Count - 1
                End If
                If cmbTelType3.Items.Count > Decimal.Parse(DT.Rows(0)("TEL_TYPE3").ToString) Then
                    cmbTelType3.SelectedIndex = DT.Rows(0)("TEL_TYPE3") - 1
                Else
                    cmbTelType3.SelectedIndex = cmbTelType3.Items.Count - 1
                End If
                If cmbTelType4.Items.Count > Decimal.Parse(DT.Rows(0)("TEL_TYPE4").ToString) Then
                    cmbTelType4.SelectedIndex = DT.Rows(0)("TEL_TYPE4") - 1
                Else
                    cmbTelType4.SelectedIndex = cmbTelType4.Items.Count - 1
                End If
                txtMail1.Text = DT.Rows(0)("EMAIL1")
                txtMail2.Text = DT.Rows(0)("EMAIL2")
                txtMail3.Text = DT.Rows(0)("EMAIL3")
                txtMail4.Text = DT.Rows(0)("EMAIL4")
                If cmbMailType1.Items.Count > Decimal.Parse(DT.Rows(0)("EMAIL_TYPE1").ToString) Then
                    cmbMailType1.SelectedIndex = DT.Rows(0)("EMAIL_TYPE1") - 1
                Else
                    cmbMailType1.SelectedIndex = cmbMailType1.Items.Count - 1
                End If
                If cmbMailType2.Items.Count > Decimal.Parse(DT.Rows(0)("EMAIL_TYPE2").ToString) Then
                    cmbMailType2.SelectedIndex = DT.Rows(0)("EMAIL_TYPE2") - 1
                Else
                    cmbMailType2.SelectedIndex = cmbMailType2.Items.Count - 1
                End If
                If cmbMailType3.Items.Count > Decimal.Parse(DT.Rows(0)("EMAIL_TYPE3").ToString) Then
                    cmbMailType3.SelectedIndex = DT.Rows(0)("EMAIL_TYPE3") - 1
                Else
                    cmbMailType3.SelectedIndex = cmbMailType3.Items.Count - 1
                End If
                If cmbMailType4.Items.Count > Decimal.Parse(DT.Rows(0)("EMAIL_TYPE4").ToString) Then
                    cmbMailType4.SelectedIndex = DT.Rows(0)("EMAIL_TYPE4") - 1
                Else
                    cmbMailType4.SelectedIndex = cmbMailType4.Items.Count - 1
                End If
                ' The date pickers are set through Text, so the stored value is converted to a
                ' string that the picker must be able to parse.
                dtpBD.Text = DT.Rows(0)("BIRTHDAY")
                dtpMemorialDay.Text = DT.Rows(0)("MEMORIALDAY")
                txtMemo1.Text = DT.Rows(0)("REMARKS1")
                txtMemo2.Text = DT.Rows(0)("REMARKS2")
            End If
            ' bRet becomes True whenever nothing threw, including when no matching row was found.
            bRet = True

        Catch ex As Exception
            Console.WriteLine(ex.Message + vbCrLf + "Member_Edit:")
        Finally
            If Not IsNothing(DT) Then
                DT.Dispose()
                DT = Nothing
            End If
        End Try

        Return bRet

    End Function

    'テーブル：T_MEMBERの最大レコードＩＤの戻り値取得。（引数：なし; 戻り値：レコードＩＤの数値）
    Public Function GetMaxValue() As Integer
        Dim nRet As Integer = 0

        Try
            ' Exceptions are only logged, so a return of 0 can mean either a failed lookup or a
            ' real 0 from objDBM.
            nRet = objDBM.GetMaxValue("T_MEMBER", "MEMBER_ID", "")

        Catch ex As Exception
            Console.WriteLine("GetMaxValue:{0}" + ex.Message)
        End Try

        Return nRet
    End Function

    '印鑑の登録。（引数：なし; 戻り値：True or False）
    Public Function Seal_Register() As Boolean
        ' cst is a Byte, so a seal type ID has to fit in 0 to 255; it is set to 99 when no type
        ' text is entered.
        Dim cst As Byte
        Dim DT As System.Data.DataTable = Nothing
        Dim DA As OleDbDataAdapter = Nothing
        Dim DR As DataRow = Nothing
        Dim bRet As Boolean = False

        Try
            '印鑑種類の取得（値としてＩＤを取得）
            If cmbSealType.Text = "" Then
                cst = 99
            Else
                ' Single quotes in the typed name are doubled so it stays one SQL string literal,
                ' e.g. a'b is sent as 'a''b'.
                Me.Get_ComboBoxData("SELECT ID FROM T_NAME_SEAL_TYPE WHERE NM='" & cmbSealType.Text.Replace("'", "''") & "'", cst)
            End If

            '印鑑の登録
            If objDBM.SelectData("SELECT * FROM T_NAME_SEAL", DT, DA) >= 0 Then

                DR = DT.NewRow

                '各フィールド格納
                DR("NAME_SEAL_NM") = txtName_Seal.Text
                DR("NAME_SEAL_KN") = txtNameKana_Seal.Text
                DR("NAME_SEAL_TYPE") = cst
                ' The OPTION_ columns are not taken from the form; they receive zero, empty-string
                ' or current-time defaults.
                DR("OPTION_INT_01") = 0
                DR("OPTION_INT_02") = 0
                DR("OPTION_INT_03") = 0
                DR("OPTION_DBL_01") = 0.0
                DR("OPTION_DBL_02") = 0.0
                DR("OPTION_DBL_03") = 0.0
                DR("OPTION_FLT_01") = 0.0
                DR("OPTION_FLT_02") = 0.0
                DR("OPTION_FLT_03") = 0.0
                DR("OPTION_STR_01") = ""
                DR("OPTION_STR_02") = ""
                DR("OPTION_STR_03") = ""
                DR("OPTION_BLN_01") = 0
                DR("OPTION_BLN_02") = 0
                DR("OPTION_DT_01") = System.DateTime.Now
                DR("OPTION_DT_02") = System.DateTime.Now
                DR("REMARKS1") = txtMemo1_Seal.Text
                DR("REMARKS2") = txtMemo2_Seal.Text
                DR("DELETED_FLG") = mTypeDelete.TypeNotDelete
                DR("REGISTER_TIME") = System.DateTime.Now
                DR("UPDATE_TIME") = System.DateTime.Now

                ' The new row has to be in DT before DB_Update, since the adapter only sends rows
                ' that belong to the table.
                DT.Rows.Add(DR)
                '追加行反映
                If objDBM.DB_Update(DT, DA) Then
                    MsgBox("登録しました", vbOKOnly, Utilities.SoftwareName)
                    bRet = True
                End If
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message + vbCrLf + "Seal_Register:")
        Finally
            If Not IsNothing(DT) Then
                DT.Dispose()
                DT = Nothing
            End If
            If Not IsNothing(DA) Then
                DA.Dispose()
                DA = Nothing
            End If
            If Not IsNothing(DR) Then
                DR = Nothing
            End If
        End Try

        ' This check sits after the Finally, so the failure message appears for an exception, a
        ' select result below zero, or a failed DB_Update alike.
        If Not bRet Then MessageBox.Show("登録に失敗しました", Utilities.SoftwareName)
        Return bRet

    End Function

    '印鑑の更新。（引数：更新するID; 戻り値：True or False）
    Public Function Seal_Update(ByVal id As Integer) As Boolean
        Dim cst As Byte
        Dim DT As System.Data.DataTable = Nothing
        Dim DA As OleDbDataAdapter = Nothing
        Dim bRet As Boolean = False

        Try
            '印鑑種類の取得（値としてＩＤを取得）
            If cmbSealType.Text = "" Then
                ' Same type lookup as Seal_Register, so a type chosen in the form is saved
                ' together with the other edits.
                cst = 99
            Else
                Me.Get_ComboBoxData("SELECT ID FROM T_NAME_SEAL_TYPE WHERE NM='" & cmbSealType.Text.Replace("'", "''") & "'", cst)
            End If

            '印鑑の更新
            If objDBM.SelectData(String.Format(
                    "SELECT NAME_SEAL_ID, NAME_SEAL_NM, NAME_SEAL_KN, NAME_SEAL_TYPE, REMARKS1, REMARKS2, DELETED_FLG, REGISTER_TIME, UPDATE_TIME " _
                    & "FROM T_NAME_SEAL WHERE DELETED_FLG=0 AND NAME_SEAL_ID={0} ORDER BY NAME_SEAL_KN, NAME_SEAL_NM, NAME_SEAL_ID, UPDATE_TIME DESC",
                    id), DT, DA) Then
                ' Every editable seal column is overwritten from the form; REGISTER_TIME keeps its
                ' stored value and only UPDATE_TIME is refreshed.
                DT.Rows(0)("NAME_SEAL_NM") = txtName_Seal.Text
                DT.Rows(0)("NAME_SEAL_KN") = txtNameKana_Seal.Text
                DT.Rows(0)("NAME_SEAL_TYPE") = cst
                DT.Rows(0)("REMARKS1") = txtMemo1_Seal.Text
                DT.Rows(0)("REMARKS2") = txtMemo2_Seal.Text
                ' The row was selected with DELETED_FLG=0, so this assignment keeps it in the
                ' not-deleted state.
                DT.Rows(0)("DELETED_FLG") = mTypeDelete.TypeNotDelete
                DT.Rows(0)("UPDATE_TIME") = System.DateTime.Now
                If objDBM.DB_Update(DT, DA) Then
                    MsgBox("編集しました", vbOKOnly, Utilities.SoftwareName)
                    bRet = True
                End If
            End If

        Catch ex As Exception
            Console.WriteLine("Seal_Update:{0}" + ex.Message + vbCrLf)
            bRet = False
        Finally
            If Not IsNothing(DT) Then
                DT.Dispose()
                DT = Nothing
            End If
        End Try

        ' True only when the row was found and DB_Update succeeded.
        Return bRet

    End Function

    '印鑑の削除。（引数：削除するID; 戻り値：True or False）
    Public Function Seal_Delete(ByVal id As Integer) As Boolean
        Dim DT As System.Data.DataTable = Nothing
        Dim DA As OleDbDataAdapter = Nothing
        Dim bRet As Boolean = False

        Try
            ' Same soft delete as Member_Delete, applied to T_NAME_SEAL: load the row with an
            ' adapter, flag it with TypeDoDelete and write it back.
            If objDBM.SelectData(String.Format(
                    "SELECT NAME_SEAL_ID, NAME_SEAL_NM, NAME_SEAL_KN, NAME_SEAL_TYPE, REMARKS1, REMARKS2, DELETED_FLG, REGISTER_TIME, UPDATE_TIME " _
                    & "FROM T_NAME_SEAL WHERE DELETED_FLG=0 AND NAME_SEAL_ID={0} ORDER BY NAME_SEAL_KN, NAME_SEAL_NM, NAME_SEAL_ID, UPDATE_TIME DESC",
                    id), DT, DA) Then
                '削除フラグの更新
                DT.Rows(0)("DELETED_FLG") = mTypeDelete.TypeDoDelete
                DT.Rows(0)("UPDATE_TIME") = System.DateTime.Now
                '削除フラグの反映
                If objDBM.DB_Update(DT, DA) Then
                    MsgBox("削除しました", vbOKOnly, Utilities.SoftwareName)
                    bRet = True
                End If
            End If

        Catch ex As Exception
            Console.WriteLine("Seal_Delete:{0}" + ex.Message + vbCrLf)
            bRet = False
        Finally
            If Not IsNothing(DT) Then
                DT.Dispose()
                DT = Nothing
            End If
        End Try

        Return bRet

    End Function

    '印鑑の編集。（引数：編集するID; 戻り値：True or False）
    Public Function Seal_Edit(ByVal id As Integer) As Boolean
        Dim DT As System.Data.DataTable = Nothing
        Dim bRet As Boolean = False

        Try
            ' A negative id returns False without querying.
            If id < 0 Then Return bRet

            If objDBM.SelectData(String.Format(
                    "SELECT NAME_SEAL_ID, NAME_SEAL_NM, NAME_SEAL_KN, NAME_SEAL_TYPE, REMARKS1, REMARKS2, DELETED_FLG, REGISTER_TIME, UPDATE_TIME " _
                    & "FROM T_NAME_SEAL WHERE DELETED_FLG=0 AND NAME_SEAL_ID={0} ORDER BY NAME_SEAL_KN, NAME_SEAL_NM, NAME_SEAL_ID, UPDATE_TIME DESC",
                    id), DT) Then
                txtName_Seal.Text = DT.Rows(0)("NAME_SEAL_NM")
                txtNameKana_Seal.Text = DT.Rows(0)("NAME_SEAL_KN")
                ' Seal type uses the same 1-based mapping as the phone and mail types in
                ' Member_Edit, falling back to the last item when the stored value is not below
                ' the item count.
                If cmbSealType.Items.Count > Decimal.Parse(DT.Rows(0)("NAME_SEAL_TYPE").ToString) Then
                    cmbSealType.SelectedIndex = DT.Rows(0)("NAME_SEAL_TYPE") - 1
                Else
                    cmbSealType.SelectedIndex = cmbSealType.Items.Count - 1
                End If
                txtMemo1_Seal.Text = DT.Rows(0)("REMARKS1")
                txtMemo2_Seal.Text = DT.Rows(0)("REMARKS2")
            End If
            ' True whenever nothing threw, whether or not the seal was found.
            bRet = True

        Catch ex As Exception
            Console.WriteLine(ex.Message + vbCrLf + "Seal_Edit:")
        Finally
            If Not IsNothing(DT) Then
                DT.Dispose()
                DT = Nothing
            End If
        End Try

        Return bRet

    End Function

    ''CSVファイルのインポート（windows live mailからエクスポートした場合を想定）
    Public Sub Import_AddressBookOfWindowsLiveMail()
        ' bRet only records that reading and the loop finished without an exception; per-record
        ' failures go to bErrorTemp, which picks between the full and partial success messages.
        Dim bRet As Boolean = False

        Dim bErrorTemp As Boolean = False
        Dim lstRowDataTemp As List(Of String) = Nothing
        Dim lstSyntaxTemp As List(Of String) = Nothing
        Dim csvFileLines As String() = Nothing
        Dim pendingLine As String = Nothing

        Try
            ' Cancelling the dialog returns before bRet is checked, so no message is shown at all.
            Dim dlg As OpenFileDialog = New OpenFileDialog
            dlg.AddExtension = True             '既存のファイル名が指定されていない場合、ユーザーが入力した拡張子を自動的にファイル名に付加するかを指定します。
            dlg.CheckFileExists = True          '存在しないファイルが指定された場合に警告を表示するかを指定します。
            dlg.CheckPathExists = True          '存在しないパスが指定された場合に警告を表示するかを指定します。
            dlg.Multiselect = False             '複数選択不可
            dlg.Filter = "CSVファイル(*.csv)|*.csv|テキストファイル(*.txt)|*.txt|すべてのファイル(*.*)|*.*"
            dlg.FilterIndex = 1                 '最初に「CSVファイル」が選択されているようにする
            dlg.Title = "インポートするアドレス帳ファイルを選択してください"   'タイトル

            'ダイアログを表示し、OKをクリックした場合は処理を継続
            If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return

            'すべて読み込み
            csvFileLines = File.ReadAllLines(dlg.FileName)

            'サンプルではcsvファイルの１行目にカラム名があるものとして説明します。

            '１行ずつリストに変換
            For Each lineTemp In csvFileLines
                ' A quoted field may hold a line break, so lines are joined until its quote closes.
                If pendingLine IsNot Nothing Then lineTemp = pendingLine & vbCrLf & lineTemp
                ' pendingLine is cleared once merged and set again only if the merged text still
                ' ends inside a quote; a record whose quote never closes is still pending when the
                ' file ends and is not imported.
                pendingLine = Nothing
                If Me.IsInQuotedField(lineTemp) Then
                    pendingLine = lineTemp
                    Continue For
                End If
                ' The first complete record is parsed as the header and kept in lstSyntaxTemp;
                ' every later record is paired with it when registered.
                If lstSyntaxTemp Is Nothing Then
                    lstSyntaxTemp = Me.ParseCSVLine(lineTemp)
                    If lstSyntaxTemp Is Nothing Then Exit For
                    Continue For
                End If
                '念のため１カラム目の値をチェック（ダメなら次の行へ）
                lstRowDataTemp = Me.ParseCSVLine(lineTemp)
                ' Records with an empty or blank first field are skipped without counting as
                ' errors; a blank physical line parses to an empty list and is skipped here too.
                If lstRowDataTemp Is Nothing OrElse lstRowDataTemp.Count <= 0 OrElse lstRowDataTemp(0).Trim.Length <= 0 Then Continue For

                'データベースにインポートする関数を使用して登録します。
                If Me.Member_Register_From_Row_Data(lstRowDataTemp, lstSyntaxTemp) = False Then bErrorTemp = True

            Next lineTemp

            bRet = True

        Catch ex As Exception
            Console.WriteLine(ex.Message + vbCrLf + "Import_AddressBookOfWindowsLiveMail:")
        End Try

        ' A file read error or any other exception leaves bRet False and shows the failure
        ' message, even if some rows were already registered.
        If bRet Then
            If Not bErrorTemp Then
                MessageBox.Show("インポートに成功しました", Utilities.SoftwareName)
            Else
                MessageBox.Show("インポートを実施しましたが、一部のデータのインポートに失敗しました", Utilities.SoftwareName)
            End If
        Else
            MessageBox.Show("インポートに失敗しました", Utilities.SoftwareName)
        End If

    End Sub

    'カンマ区切り形式の１行を解析するための関数（RFC 4180のcsv形式を想定）
    Public Function ParseCSVLine(ByVal line As String) As List(Of String)
        ' If an exception is caught, the fields gathered so far are returned.
        Dim RowData As List(Of String) = Nothing
        Dim IsInDoubleQuote As Boolean = False
        Dim buffer As StringBuilder = Nothing
        ' IsAlreadyStartedData tells whether the current field's first character has been seen;
        ' IsQuoteJustClosed is True only for the character right after a closing quote.
        Dim IsAlreadyStartedData As Boolean = False
        Dim IsQuoteJustClosed As Boolean = False

        Try
            RowData = New List(Of String)
            buffer = New StringBuilder

            ' An empty line gives an empty list rather than one empty field.
            If String.IsNullOrEmpty(line) Then Return RowData 'nothing指定されるこたぁないと思いますが念のため

            ' Quoted fields are read by a small state machine: a quote that opens a field enters
            ' quoted mode, the next quote leaves it, and a comma ends a field only outside quotes.
            ' A quote right after a closing quote is kept as one quote and quoted mode resumes,
            ' so "a""b" gives a"b, and "x,y",z gives x,y and z.
            For Each c As Char In line.ToCharArray
                If Not IsAlreadyStartedData Then
                    IsAlreadyStartedData = True

                    ' A comma as the first character of a field closes it empty, so ",," gives three
                    ' empty fields.
                    If c = "," Then
                        IsAlreadyStartedData = False
                        RowData.Add(buffer.ToString)
                        buffer.Clear()
                    ElseIf c = """" Then
                        IsInDoubleQuote = True
                    Else
                        buffer.Append(c)
                    End If

                Else

                    If IsInDoubleQuote Then
                        'すでにデータの取得が始まってて、ダブルクォートの中にいる場合
                        If c = """" Then
                            ' A closing quote does not end the field; text after it up to the next
                            ' comma is appended, so "ab"c gives abc.
                            IsInDoubleQuote = False
                            IsQuoteJustClosed = True
                        Else
                            buffer.Append(c)
                        End If
                    Else
                        'すでにデータの取得が始まってて、ダブルクォートの外の場合
                        If c = """" AndAlso IsQuoteJustClosed Then
                            buffer.Append(c)
                            IsInDoubleQuote = True
                        ElseIf c = "," Then
                            IsAlreadyStartedData = False
                            RowData.Add(buffer.ToString)
                            buffer.Clear()
                        Else
                            buffer.Append(c)
                        End If
                        ' Cleared after every character outside quotes, so only the very next
                        ' character can form a doubled quote.
                        IsQuoteJustClosed = False
                    End If

                End If
            Next

            ' A started field or a trailing separator comma is flushed here, so "a," gives two
            ' items, as does "a,b".
            If IsAlreadyStartedData OrElse line.EndsWith(",") Then
                IsAlreadyStartedData = False
                RowData.Add(buffer.ToString)
                buffer.Clear()
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message + vbCrLf + "ParseCSVLine:")
        End Try

        Return RowData

    End Function

    'テキストの末尾がダブルクォートで囲まれたフィールドの途中かどうか
    Private Function IsInQuotedField(ByVal text As String) As Boolean
        ' Quotes count only in a field that starts with one: unquoted fields ignore quotes, and in
        ' a quoted field each quote flips inQuote, so a doubled quote flips twice and leaves it
        ' unchanged.
        Dim inQuote As Boolean = False
        Dim quoted As Boolean = False
        Dim atStart As Boolean = True

        For Each c As Char In text
            If atStart Then
                ' A comma at a field start is an empty field, so the next character is still a
                ' field start.
                atStart = (c = ","c)
                quoted = (c = """"c)
                inQuote = quoted
            ElseIf quoted AndAlso c = """"c Then
                inQuote = Not inQuote
            ElseIf c = ","c AndAlso Not inQuote Then
                atStart = True
            End If
        Next

        ' True means the text ends inside an open quoted field: "abc gives True, "a""b" gives
        ' False, and empty text gives False.
        Return inQuote
    End Function

End Class
