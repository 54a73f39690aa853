' Turns one imported contact row into a new T_MEMBER record, and backs up or restores the whole
' database file through file dialogs. The row import finds each field by searching the header list
' for a Japanese or English column title and reading the value at the same position in the data
' list. It starts from a row with every column defaulted and overwrites only the fields whose
' headers it finds. Backup and restore share objDBM and DBManager.strDBPath: the connection is
' closed before the file is copied and reopened afterwards, and restore always ends reconnected to
' the path it started with. A test button fills the form's controls with fixed sample values.
Option Explicit On
Option Infer Off

Imports System.Text.RegularExpressions
Imports System.Data.OleDb

Partial Public Class frmMember
    Inherits LabelPrintType12WithMember.frmChild

#Region " Controls "

#End Region

#Region " Enums "

    '///////////////////////////////////////////////////////////////////////////////////////
    ' 処理名 : 列挙型の定義
    '///////////////////////////////////////////////////////////////////////////////////////
    Private Enum mTypeControlTag
        ''' <summary>
        ''' The numeric values, not the declaration order, give each control's tag number: the
        ''' second postcode boxes are 6 and 7 even though they are listed before the first address
        ''' boxes, which are 4 and 5.
        ''' </summary>
        txtName = 0             '氏名テキストボックス
        txtNameKana = 1         '氏名フリガナテキストボックス
        txtPostCD1_01 = 2       'なし
        txtPostCD1_02 = 3       'なし
        txtPostCD2_01 = 6       '   なし
        txtPostCD2_02 = 7       '   なし
        txtAdd1_01 = 4          'なし
        txtAdd1_02 = 5          '       住所テキストボックス
        txtAdd2_01 = 8          'なし
        txtAdd2_02 = 9          '       住所テキストボックス
        txtTel1 = 10            '電話テキストボックス
        txtTel2 = 11            '電話テキストボックス
        txtTel3 = 12            '電話テキストボックス
        txtTel4 = 13            '電話テキストボックス
        txtMail1 = 14           'メールテキストボックス
        txtMail2 = 15           'メールテキストボックス
        txtMail3 = 16           'メールテキストボックス
        txtMail4 = 17           'メールテキストボックス
        txtMemo1 = 18           '備考テキストボックス
        txtMemo2 = 19           '備考テキストボックス
        cmbTelType1 = 20        '電話タイプコンボボックス
        cmbTelType2 = 21        '電話タイプコンボボックス
        cmbTelType3 = 22        '電話タイプコンボボックス
        cmbTelType4 = 23        '電話タイプコンボボックス
        cmbMailType1 = 24       'メールタイプコンボボックス
        cmbMailType2 = 25       'メールタイプコンボボックス
        cmbMailType3 = 26       'メールタイプコンボボックス
        cmbMailType4 = 27       'メールタイプコンボボックス
        dtpBD = 28              '誕生日DateTimePicker
        dtpMemorialDay = 29     '記念日DateTimePicker
        txtName_Seal = 30       '印鑑 個人名テキストボックス
        txtNameKana_Seal = 31   '印鑑 個人名フリガナテキストボックス
        cmbSealType = 32        '印鑑 印種類コンボボックス
        txtMemo1_Seal = 33      '印鑑  備考１コンボボックス
        txtMemo2_Seal = 34      '印鑑  備考２コンボボックス        
    End Enum

    ''' <summary>
    ''' 連絡先マスターフラグを示します
    ''' </summary>
    Public Enum mTypeMaster
        ''' <summary>
        ''' Hex values tell the address master (0) apart from the seal master (1).
        ''' </summary>
        TypeAddress = &H0           '住所所マスター
        TypeSeal = &H1              '印鑑マスター
    End Enum

    ''' <summary>
    ''' 削除の有無を示します。
    ''' </summary>
    Public Enum mTypeDelete
        ''' <summary>
        ''' TypeNotDelete is the value every newly imported row gets in DELETED_FLG.
        ''' </summary>
        TypeNotDelete = 0           '削除なし
        TypeDoDelete = 1            '削除あり
    End Enum

    Private Enum mTypeDisp
        TypeAddress = 0
        TypeSeal = 1
    End Enum

    Public Enum mTypeMenuButtonMode
        TypeInit = 0
        TypeSaveActive = 1
        TypeDeleteActive = 2
        TypeAllActive = 3
        TypeSaveDisabled = 4
        TypeDeleteDisabled = 5
        TypeAllDisabled = 6
    End Enum

    Private Enum mTypeMode
        TypeNew = 0
        TypeEdit = 1
    End Enum

    Private Enum mTypePostCode
        TypePostCode1 = 0
        TypePostCode2 = 1
    End Enum

#End Region

#Region " Member Variables "

#End Region


#Region " Methods (Public) "

    ''' <summary>
    ''' 行データから会員を登録します
    ''' </summary>
    ''' <param name="data">データ</param>
    Public Function Member_Register_From_Row_Data(ByVal data As List(Of String), ByVal headers As List(Of String)) As Boolean

        ' blnResult stays False unless the new row is written back by DB_Update, so an empty
        ' select, a failed update or any exception all return False to the caller.
        Dim blnResult As Boolean = False
        Dim index As Integer = -1
        Dim key As String = Nothing

        ' Byte type IDs for the four phone kinds and the home mail kind; each starts at 99, the
        ' same value the new row gives any unused TEL_TYPE or EMAIL_TYPE column.
        Dim tmpTelTypeID01, tmpTelTypeID02, tmpTelTypeID03, tmpTelTypeID04 As Byte
        Dim tmpMailTypeID01 As Byte

        ' The table and adapter are filled by SelectData, the adapter is reused by DB_Update to
        ' insert the new row, and both are disposed in Finally.
        Dim dtMEMBER As DataTable = Nothing
        Dim daMEMBER As OleDbDataAdapter = Nothing
        Dim drMEMBER As DataRow = Nothing

        Try

            '*********************************************************************************
            ' パラメータの初期化
            '*********************************************************************************
            tmpTelTypeID01 = 99
            tmpTelTypeID02 = 99
            tmpTelTypeID03 = 99
            tmpTelTypeID04 = 99
            ' Each query looks a type ID up by its Japanese type name (home phone, mobile phone,
            ' home fax, work phone), and the variable is passed along for the result; these IDs
            ' are applied only to phone columns that end up holding a number.
            Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='自宅電話番号'", tmpTelTypeID01)
            Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='携帯電話番号'", tmpTelTypeID02)
            Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='自宅FAX番号'", tmpTelTypeID03)
            Get_ComboBoxData("SELECT ID FROM T_TEL_TYPE WHERE NM='勤務先電話番号'", tmpTelTypeID04)

            tmpMailTypeID01 = 99
            Get_ComboBoxData("SELECT ID FROM T_mail_TYPE WHERE NM='自宅メールアドレス'", tmpMailTypeID01)

            '*********************************************************************************
            ' マスターデータの追加/更新用
            '*********************************************************************************
            If objDBM.SelectData("SELECT * FROM T_MEMBER", dtMEMBER, daMEMBER) >= 0 Then

                ' Every column is given a value before any import data is read, so a column with
                ' no matching header still holds an empty string, zero, 99 or the current time
                ' rather than being left unset.
                drMEMBER = dtMEMBER.NewRow

                ' True marks the member as an individual; the name check further down may switch
                ' it to False.
                drMEMBER("MEMBER_TYPE") = True
                drMEMBER("MEMBER_NM") = ""
                drMEMBER("MEMBER_NM_KN") = ""
                drMEMBER("POST_CD1_01") = ""
                drMEMBER("POST_CD1_02") = ""
                drMEMBER("POST_CD2_01") = ""
                drMEMBER("POST_CD2_02") = ""
                drMEMBER("ADR_CITY1") = ""
                drMEMBER("ADR_CITY2") = ""
                drMEMBER("ADR_NUMBER1") = ""
                drMEMBER("ADR_NUMBER2") = ""
                drMEMBER("TEL1") = ""
                drMEMBER("TEL2") = ""
                drMEMBER("TEL3") = ""
                drMEMBER("TEL4") = ""
                drMEMBER("TEL_TYPE1") = 99
                drMEMBER("TEL_TYPE2") = 99
                drMEMBER("TEL_TYPE3") = 99
                drMEMBER("TEL_TYPE4") = 99
                drMEMBER("EMAIL1") = ""
                drMEMBER("EMAIL2") = ""
                drMEMBER("EMAIL3") = ""
                drMEMBER("EMAIL4") = ""
                drMEMBER("EMAIL_TYPE1") = 99
                drMEMBER("EMAIL_TYPE2") = 99
                drMEMBER("EMAIL_TYPE3") = 99
                drMEMBER("EMAIL_TYPE4") = 99
                ' Birthday and memorial day are taken from the form's current picker text, not
                ' from the imported row.
                drMEMBER("BIRTHDAY") = dtpBD.Text
                drMEMBER("MEMORIALDAY") = dtpMemorialDay.Text

                'オプション行
                drMEMBER("OPTION_INT_01") = 0
                drMEMBER("OPTION_INT_02") = 0
                drMEMBER("OPTION_INT_03") = 0
                drMEMBER("OPTION_DBL_01") = 0.0
                drMEMBER("OPTION_DBL_02") = 0.0
                drMEMBER("OPTION_DBL_03") = 0.0
                drMEMBER("OPTION_FLT_01") = 0.0
                drMEMBER("OPTION_FLT_02") = 0.0
                drMEMBER("OPTION_FLT_03") = 0.0
                drMEMBER("OPTION_STR_01") = ""
                drMEMBER("OPTION_STR_02") = ""
                drMEMBER("OPTION_STR_03") = ""
                drMEMBER("OPTION_BLN_01") = 0
                drMEMBER("OPTION_BLN_02") = 0
                drMEMBER("OPTION_DT_01") = DateTime.Now
                drMEMBER("OPTION_DT_02") = DateTime.Now
                drMEMBER("REMARKS1") = ""
                drMEMBER("REMARKS2") = ""

                drMEMBER("DELETED_FLG") = mTypeDelete.TypeNotDelete

                drMEMBER("REGISTER_TIME") = DateTime.Now
                drMEMBER("UPDATE_TIME") = DateTime.Now

                '1カラム目は顧客名
                index = headers.FindIndex(Function(header As String) header = "名前" OrElse header = "Name")

                ' Every field uses this pattern: FindIndex returns the first header equal to
                ' either title, or -1 when none matches, and the data.Count check skips a column
                ' that a short row does not reach, so the default value stays in place.
                If index >= 0 AndAlso data.Count > index Then

                    drMEMBER("MEMBER_NM") = data(index)
                    ' key holds the name only when the name column exists; otherwise it stays
                    ' Nothing and the corporate check below is skipped.
                    key = CType(drMEMBER("MEMBER_NM"), String)

                End If


                '1カラム目でも法人の場合には個人名を入力しない
                If Not String.IsNullOrEmpty(key) Then

                    ' Any keyword anywhere in the name marks the entry as corporate, e.g. a name
                    ' containing 建設 gets MEMBER_TYPE False; single-character keywords such as 会, 組
                    ' or 県 also match when they appear inside longer words.
                    If Regex.IsMatch(key, "会社|事務所|組合|委員会|局|庁|学校|病院|医院|歯科|診療所|法人|学園|協会|団体|組|会|店|課|業|組織|基金|東京都|府|県|区|管理|役所|役場|建設|製造|開発|営業") = True Then

                        drMEMBER("MEMBER_TYPE") = False

                    End If

                End If

                '郵便番号
                index = headers.FindIndex(Function(header As String) header = "自宅の郵便番号" OrElse header = "Home Postal Code")

                ' Hyphens are removed before splitting: 123-4567 becomes 1234567 (length 7),
                ' stored as 123 and 4567. When the hyphen-free length is under 4, e.g. 12, the
                ' original text is stored unchanged in the first part and the second part is
                ' empty.
                If index >= 0 AndAlso data.Count > index Then

                    If data(index).Replace("-", "").Length >= 4 Then

                        drMEMBER("POST_CD1_01") = data(index).Replace("-", "").Substring(0, 3)
                        drMEMBER("POST_CD1_02") = data(index).Replace("-", "").Substring(3)

                    Else

                        drMEMBER("POST_CD1_01") = data(index)
                        drMEMBER("POST_CD1_02") = ""

                    End If

                End If

                '住所
                index = headers.FindIndex(Function(header As String) header = "国または地域" OrElse header = "Home Country/Region")

                ' The country is kept only when it is neither 日本 nor Japan, so a domestic address
                ' starts with an empty ADR_CITY1.
                If index >= 0 AndAlso data.Count > index AndAlso (data(index) <> "日本" AndAlso data(index) <> "Japan") Then

                    drMEMBER("ADR_CITY1") = data(index)

                End If

                index = headers.FindIndex(Function(header As String) header = "自宅の都道府県" OrElse header = "Home State")

                If index >= 0 AndAlso data.Count > index Then

                    ' State and then city are appended, each preceded by one space, onto whatever
                    ' ADR_CITY1 already holds.
                    drMEMBER("ADR_CITY1") = drMEMBER("ADR_CITY1") + " " + data(index)

                End If

                index = headers.FindIndex(Function(header As String) header = "自宅の市区町村" OrElse header = "Home City")

                If index >= 0 AndAlso data.Count > index Then

                    drMEMBER("ADR_CITY1") = drMEMBER("ADR_CITY1") + " " + data(index)

                End If

                ' Trim removes the leading space left when no country was kept: an empty country
                ' plus 東京都 and 千代田区 builds " 東京都 千代田区", which becomes "東京都 千代田区".
                drMEMBER("ADR_CITY1") = drMEMBER("ADR_CITY1").ToString.Trim

                index = headers.FindIndex(Function(header As String) header = "自宅の番地" OrElse header = "Home Street")

                If index >= 0 AndAlso data.Count > index Then

                    ' The street goes into its own column unchanged, separate from the prefecture
                    ' and city text.
                    drMEMBER("ADR_NUMBER1") = data(index)

                End If

                '勤務先郵便番号
                index = headers.FindIndex(Function(header As String) header = "勤務先の郵便番号" OrElse header = "Business Postal Code")

                ' Same hyphen-stripping split as the home postcode, applied to the business
                ' postcode columns.
                If index >= 0 AndAlso data.Count > index Then

                    If data(index).Replace("-", "").Length >= 4 Then

                        drMEMBER("POST_CD2_01") = data(index).Replace("-", "").Substring(0, 3)
                        drMEMBER("POST_CD2_02") = data(index).Replace("-", "").Substring(3)

                    Else

                        drMEMBER("POST_CD2_01") = data(index)
                        drMEMBER("POST_CD2_02") = ""

                    End If

                End If

                '勤務先住所
                index = headers.FindIndex(Function(header As String) header = "国または地域" OrElse header = "Business Country/Region")

                ' FindIndex returns the first matching header, so with Japanese headers this reads
                ' the same 国または地域 column the home address used; only the English titles have a
                ' separate business country column.
                If index >= 0 AndAlso data.Count > index AndAlso (data(index) <> "日本" AndAlso data(index) <> "Japan") Then

                    drMEMBER("ADR_CITY2") = data(index)

                End If

                index = headers.FindIndex(Function(header As String) header = "勤務先の都道府県" OrElse header = "Business State")

                If index >= 0 AndAlso data.Count > index Then

                    drMEMBER("ADR_CITY2") = drMEMBER("ADR_CITY2") + " " + data(index)

                End If

                index = headers.FindIndex(Function(header As String) header = "勤務先の市区町村" OrElse header = "Business City")

                If index >= 0 AndAlso data.Count > index Then

                    drMEMBER("ADR_CITY2") = drMEMBER("ADR_CITY2") + " " + data(index)

                End If

                ' Trim again drops the leading space left when no business country was kept.
                drMEMBER("ADR_CITY2") = drMEMBER("ADR_CITY2").ToString.Trim

                index = headers.FindIndex(Function(header As String) header = "勤務先の番地" OrElse header = "Business Street")

                If index >= 0 AndAlso data.Count > index Then

                    drMEMBER("ADR_NUMBER2") = data(index)

                End If


                '電話番号
                index = headers.FindIndex(Function(header As String) header = "自宅電話番号" OrElse header = "Home Phone")

                ' A phone is stored only when the cell is non-empty, and only then does its type
                ' column change from 99 to the looked-up ID, so an absent number never carries a
                ' type.
                If index >= 0 AndAlso data.Count > index AndAlso data(index).Length > 0 Then

                    drMEMBER("TEL1") = data(index)
                    drMEMBER("TEL_TYPE1") = tmpTelTypeID01

                End If

                index = headers.FindIndex(Function(header As String) header = "携帯電話" OrElse header = "Mobile Phone")

                If index >= 0 AndAlso data.Count > index AndAlso data(index).Length > 0 Then

                    drMEMBER("TEL2") = data(index)
                    drMEMBER("TEL_TYPE2") = tmpTelTypeID02

                End If

                index = headers.FindIndex(Function(header As String) header = "自宅ファックス" OrElse header = "Home Fax")

                If index >= 0 AndAlso data.Count > index AndAlso data(index).Length > 0 Then

                    drMEMBER("TEL3") = data(index)
                    drMEMBER("TEL_TYPE3") = tmpTelTypeID03

                End If

                index = headers.FindIndex(Function(header As String) header = "勤務先電話番号" OrElse header = "Business Phone")

                If index >= 0 AndAlso data.Count > index AndAlso data(index).Length > 0 Then

                    drMEMBER("TEL4") = data(index)
                    drMEMBER("TEL_TYPE4") = tmpTelTypeID04

                End If

                ' Only the first email slot is filled from the row; EMAIL2 to EMAIL4 keep their
                ' empty defaults and type 99.
                index = headers.FindIndex(Function(header As String) header = "電子メール アドレス" OrElse header = "Email Address")

                If index >= 0 AndAlso data.Count > index AndAlso data(index).Length > 0 Then

                    drMEMBER("EMAIL1") = data(index)
                    drMEMBER("EMAIL_TYPE1") = tmpMailTypeID01

                End If

                '備考
                index = headers.FindIndex(Function(header As String) header = "メモ" OrElse header = "Notes")

                If index >= 0 AndAlso data.Count > index Then

                    ' Notes go to REMARKS1 as they are, even when empty; REMARKS2 keeps its empty
                    ' default.
                    drMEMBER("REMARKS1") = data(index)

                End If

                ' The row has to be added to the table before DB_Update, because the adapter
                ' writes only rows the table holds as added.
                dtMEMBER.Rows.Add(drMEMBER)

                If objDBM.DB_Update(dtMEMBER, daMEMBER) = True Then

                    blnResult = True

                End If

            End If

        Catch ex As Exception

            ' The error goes only to the console; the caller sees nothing but the False return.
            Console.WriteLine(ex.Message & vbCrLf & "Member_Register_From_Row_Data:")

        Finally

            ' The IsNothing checks let this cleanup run on every path, whether or not SelectData
            ' assigned the table and adapter.
            If IsNothing(dtMEMBER) = False Then

                dtMEMBER.Dispose()
                dtMEMBER = Nothing

            End If

            If IsNothing(daMEMBER) = False Then

                daMEMBER.Dispose()
                daMEMBER = Nothing

            End If

            If IsNothing(drMEMBER) = False Then

                drMEMBER = Nothing

            End If

        End Try

        Return blnResult

    End Function

#End Region

#Region " Methods (Public) "
    'DB Backupルーチン
    Public Sub DB_Backup()

        ' blnResult becomes True only after the copy returns without throwing; any exception leads
        ' to the failure message instead.
        Dim blnResult As Boolean = False

        Try

            Dim objSAVE As New SaveFileDialog

            With objSAVE

                .AddExtension = True
                ' CheckFileExists is off so a new backup name can be typed; an existing file of
                ' that name is overwritten by the copy below.
                .CheckFileExists = False
                .CheckPathExists = True
                .Filter = "バックアップファイル(*.xdb)|*.xdb|すべてのファイル(*.*)|*.*"
                .FilterIndex = 1
                .Title = "バックアップファイルを指定してください"

                ' Cancelling returns before the connection is touched and shows no message.
                If .ShowDialog() <> Windows.Forms.DialogResult.OK Then

                    Exit Sub

                End If

                '*********************************************************************************
                ' いったん閉じる
                '*********************************************************************************
                objDBM.DBClose()

                '*********************************************************************************
                ' コピー実行
                '*********************************************************************************
                Try

                    ' The connection is closed first so the database file is not held open while
                    ' it is copied. Finally reconnects even when the copy throws, after which the
                    ' exception still reaches the outer Catch and blnResult stays False.
                    IO.File.Copy(DBManager.strDBPath, .FileName, True)

                Finally

                    '*********************************************************************************
                    ' 再接続
                    '*********************************************************************************
                    objDBM.DBConnect(DBManager.ConType.Last, Nothing, False)

                End Try

                ' Reached only when both the copy and the reconnect returned without an exception.
                blnResult = True

            End With

        Catch ex As Exception

            Console.WriteLine(ex.Message & vbCrLf & "DB_Backup:")

        End Try

        If blnResult = True Then

            MessageBox.Show("バックアップに成功しました", Utilities.SoftwareName)

        Else

            MessageBox.Show("バックアップに失敗しました", Utilities.SoftwareName)

        End If

    End Sub

    'DB restoreルーチン
    Public Sub DB_Restore()

        ' savedDBPath captures the live database path before anything changes; Finally puts it
        ' back, so the form always ends connected to its own database file rather than the chosen
        ' one.
        Dim savedDBPath As String = Nothing
        Dim blnResult As Boolean = False

        Try

            savedDBPath = DBManager.strDBPath

            Dim objLOAD As New OpenFileDialog

            With objLOAD

                .AddExtension = True
                ' The chosen file must already exist, and only one file can be picked.
                .CheckFileExists = True
                .CheckPathExists = True
                .Multiselect = False
                .Filter = "バックアップファイル(*.xdb)|*.xdb|すべてのファイル(*.*)|*.*"
                .FilterIndex = 1
                .Title = "復元するデータファイルを選択してください"

                If .ShowDialog() <> Windows.Forms.DialogResult.OK Then

                    ' Exiting here still runs Finally, which sets the saved path again and
                    ' reconnects, but the success or failure message after the Try is skipped.
                    Exit Sub

                End If

                '*********************************************************************************
                ' いったん閉じる
                '*********************************************************************************
                objDBM.DBClose()

                '*********************************************************************************
                ' 復元するファイルを選択
                '*********************************************************************************
                DBManager.strDBPath = .FileName

                '*********************************************************************************
                ' 再接続
                '*********************************************************************************
                objDBM.DBConnect(DBManager.ConType.Last, Nothing, False)

                ' The chosen file has already been connected when FullyLicensed is checked.
                ' Without a full license the connection is closed, the path goes back and the
                ' original file is reconnected with no copy made, so blnResult stays False and the
                ' failure message is shown.
                If Utilities.FullyLicensed = False Then

                    '*********************************************************************************
                    ' いったん閉じる
                    '*********************************************************************************
                    objDBM.DBClose()

                    '*********************************************************************************
                    ' もとに戻す
                    '*********************************************************************************
                    DBManager.strDBPath = savedDBPath

                    '*********************************************************************************
                    ' 再接続
                    '*********************************************************************************
                    objDBM.DBConnect(DBManager.ConType.Last, Nothing, False)

                Else

                    '*********************************************************************************
                    ' いったん閉じる
                    '*********************************************************************************
                    objDBM.DBClose()

                    '*********************************************************************************
                    ' もとに戻す
                    '*********************************************************************************
                    DBManager.strDBPath = savedDBPath

                    '*********************************************************************************
                    ' コピー実行
                    '*********************************************************************************
                    IO.File.Copy(.FileName, DBManager.strDBPath, True)

                    '*********************************************************************************
                    ' 再接続
                    '*********************************************************************************
                    objDBM.DBConnect(DBManager.ConType.Last, Nothing, False)

                    ' Licensed branch: after closing and restoring the path, the chosen file is
                    ' copied over the live database file with overwrite on and the connection is
                    ' reopened; this line is reached only if both returned without throwing.
                    blnResult = True

                End If

            End With

        Catch ex As Exception

            ' Any failure, including a copy error in the licensed branch, ends here with blnResult
            ' False; the error text goes only to the console.
            Console.WriteLine(ex.Message & vbCrLf & "restore_AddressBookOfWindowsLiveMail:")

        Finally

            ' Runs on every exit, so after a successful restore DBConnect is called a second time
            ' on the same path, and after a failure part-way through strDBPath is set back even if
            ' it still pointed at the chosen file.
            DBManager.strDBPath = savedDBPath
            objDBM.DBConnect(DBManager.ConType.Last, Nothing, False)

        End Try

        ' The message reports blnResult alone, so an unlicensed restore is reported the same way
        ' as an error.
        If blnResult = True Then

            MessageBox.Show("復元に成功しました", Utilities.SoftwareName)

        Else

            MessageBox.Show("復元に失敗しました", Utilities.SoftwareName)

        End If

    End Sub


    ''' <summary>
    ''' Fills the form's controls with fixed sample values; each combo box must hold at least four
    ''' items, because indexes 0 to 3 are selected.
    ''' </summary>
    Private Sub btnTest1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest1.Click
        txtName.Text = "山田　太郎"
        txtNameKana.Text = "やまだ　たろう"
        txtPostCD1_01.Text = "060"
        txtPostCD1_02.Text = "0001"

        txtPostCD2_01.Text = "501"
        txtPostCD2_02.Text = "2506"

        ' The first address boxes are cleared, leaving only the street lines filled.
        txtAdd1_01.Text = ""
        txtAdd2_01.Text = ""

        txtAdd1_02.Text = "9-9-99 テストハイツ1503号"
        txtAdd2_02.Text = "0-0-00 テストハイツ1001号"

        txtTel1.Text = "00-0000-0000"
        txtTel2.Text = "00-1111-13-234"
        txtTel3.Text = "090-9999-9999"
        txtTel4.Text = "080-8888-8888"
        cmbTelType1.SelectedIndex = 0
        cmbTelType2.SelectedIndex = 1
        cmbTelType3.SelectedIndex = 2
        cmbTelType4.SelectedIndex = 3


        txtMail1.Text = "aaaabbbb1@bb.cccc.com"
        txtMail2.Text = "aaaabbbb2@bb.cccc.com"
        txtMail3.Text = "aaaabbbb3@bb.cccc.com"
        txtMail4.Text = "aaaabbbb4@bb.cccc.com"
        ' Mail types are selected in the reverse order of the phone types, so each of the four
        ' slots gets a different index.
        cmbMailType1.SelectedIndex = 3
        cmbMailType2.SelectedIndex = 2
        cmbMailType3.SelectedIndex = 1
        cmbMailType4.SelectedIndex = 0

        txtMemo1.Text = "TEST備考ABC001　００ （*^_^*）"
        txtMemo2.Text = "TEST備考ABC002　０1　＿_％%?？"

    End Sub

#End Region

End Class
