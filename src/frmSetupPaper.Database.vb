' Loads label sheet layouts from t_sheet_spec into _specList and the cmbSpecList combo box, saves
' or soft-deletes custom layouts, and reads and writes name/value pairs in t_settings.
' LoadSheetSpecsInner uses its own DBManager, while save, delete and the settings methods share
' the form's mobjDBM connection. After a save or a successful delete, the shared connection is
' closed and reopened. The form is then refreshed through loadSheetSpecs, updateControls(Nothing)
' and updateTrackBarRange, in that order. Deletion never removes rows: it sets deleted_flg, and
' every spec query filters on deleted_flg=0.
Imports System.Data.OleDb

Partial Public Class frmSetupPaper
    Inherits frmChild

    '■データベース処理
    ''' <summary>
    ''' プリンタ設定情報を取得します.
    ''' </summary>
    ''' <returns>True：成功、False：失敗</returns>
    ''' <remarks>プラリンタ設定情報を取得します.</remarks>
    Private Function LoadSheetSpecsInner() As Boolean
        ' Becomes True once the query and copy finish without an exception, even when the table
        ' returned no rows.
        Dim result As Boolean = False
        Dim specList As List(Of SheetSpec) = Nothing
        Dim db As DBManager = Nothing
        Dim dt As DataTable = Nothing

        Try
            ' 様式設定情報をすべて取得します.
            specList = New List(Of SheetSpec)()

            '■データベース処理
            db = New DBManager
            ' A private DBManager is opened here instead of the shared mobjDBM, and the Finally
            ' block always closes it.
            db.DBConnect(DBManager.ConType.[Last], Nothing, False)

            ' 様式設定情報を取得します.
            Dim sql As String = "select * from t_sheet_spec where deleted_flg=0 order by preset desc, maker, type, id"
            ' When the query returns no rows, _specList is not replaced and keeps whatever it held
            ' before.
            If db.SelectData(sql, dt) > 0 AndAlso Not dt Is Nothing Then

                For Each dr As DataRow In dt.Rows

                    ' Every column is converted with CInt, CBool, CStr or CDbl, so a DBNull in any
                    ' field throws. The Catch below then handles it, the method returns False and
                    ' _specList is left unchanged.
                    specList.Add(New SheetSpec(CInt(dr("id")), _
                        CBool(dr("preset")), _
                        CStr(dr("maker")), _
                        CStr(dr("type")), _
                        CInt(dr("count_horizontal")), _
                        CInt(dr("count_vertical")), _
                        CDbl(dr("margin_left")), _
                        CDbl(dr("margin_top")), _
                        CDbl(dr("margin_horizontal")), _
                        CDbl(dr("margin_vertical")), _
                        CDbl(dr("label_width")), _
                        CDbl(dr("label_height"))))

                Next dr
                ' Rows are copied in the query's sort order, which becomes the combo box order.
                Me._specList = specList.ToArray()
            End If
            result = True

        Catch ex As Exception
            ' Failures are only written to the console; callers see just the False result.
            Console.WriteLine(ex.StackTrace)
            Console.WriteLine(ex.Message)
        Finally
            ' db is still Nothing if the DBManager constructor threw, so DBClose is skipped.
            If Not db Is Nothing Then
                db.DBClose()
            End If
        End Try

        Return result
    End Function

    ''' <summary>
    ''' プリンタ設定情報をDBから取得し、コントロールに設定します.
    ''' </summary>
    ''' <returns>True：成功、False：失敗</returns>
    ''' <remarks>プラリンタ設定情報をDBから取得し、コントロールに設定します.</remarks>
    Private Function loadSheetSpecs() As Boolean
        Dim result As Boolean = False
        Dim specEmpty As SheetSpec = Nothing

        Try
            ' The return value is ignored, so even after a failed load the combo box is filled
            ' with the placeholder plus whatever Me.SpecList holds.
            LoadSheetSpecsInner()

            ' 様式設定未設定
            specEmpty = New SheetSpec("用紙設定を選択してください")
            ' The placeholder carries usable layout numbers: 2 columns × 86.4 wide from left
            ' margin 18.6 spans 18.6 + 172.8 = 191.4, and 6 rows × 42.4 from top 21.2 spans 21.2 +
            ' 254.4 = 275.6.
            specEmpty.CountHorizontal = 2
            specEmpty.CountVertical = 6
            specEmpty.LabelWidth = 86.4
            specEmpty.LabelHeight = 42.4
            specEmpty.MarginLeft = 18.6
            specEmpty.MarginTop = 21.2
            specEmpty.MarginHorizontal = 0.0
            specEmpty.MarginVertical = 0.0

            ' 様式設定をコントロールに設定します.
            cmbSpecList.Items.Clear()
            ' The placeholder is added first at index 0, so database specs start at index 1.
            cmbSpecList.Items.Add(specEmpty)
            cmbSpecList.Items.AddRange(Me.SpecList)
            ' DropDownList lets the user pick only listed items, with no free text entry.
            cmbSpecList.DropDownStyle = ComboBoxStyle.DropDownList

            result = True
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
            Console.WriteLine(ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' プリンタ設定情報をDBから取得し、データベースに保存します.
    ''' </summary>
    ''' <returns>True：成功、False：失敗</returns>
    ''' <remarks>プラリンタ設定情報をDBから取得し、データベースに保存します.</remarks>
    Private Function saveSheetSpec(ByVal spec As SheetSpec) As Boolean
        Dim daSpec As OleDbDataAdapter = Nothing
        Dim dtSpec As DataTable = Nothing
        Dim drSpec As DataRow = Nothing
        Dim commandDel As OleDbCommand = Nothing

        ' The function name doubles as the result variable, so each early Return hands back its
        ' current value, initially False.
        saveSheetSpec = False
        ' Nothing is written unless gEditting is True. The row is looked up by the form field
        ' specId, and every value comes from the form's text and combo boxes.
        Try
            '■データベース処理
            '表示中の内容でDB内容を更新する。
            If gEditting = False Then Return saveSheetSpec

            '現在の選択内容があるかチェックする。
            Dim sql As String = String.Format("select * from t_sheet_spec where id={0} and preset=0 and deleted_flg=0 order by id",
                specId)
            ' A negative count means the query failed. Zero rows falls through to an insert, which
            ' is also what happens when specId names a preset, because of the preset=0 filter.
            If mobjDBM.SelectData(sql, dtSpec, daSpec) < 0 Then
                Return saveSheetSpec
            End If

            ' 様式設定情報DB更新
            If dtSpec.Rows.Count <= 0 Then
                ''新規レコード追加
                drSpec = dtSpec.NewRow
                ' Text values go straight into the row; a value the column cannot convert throws
                ' and ends in the Catch with False.
                drSpec("MAKER") = "カスタム"
                drSpec("PRESET") = False
                drSpec("TYPE") = Me.txtSpecName.Text
                drSpec("COUNT_HORIZONTAL") = Me.cmbHorizontalCount.Text
                drSpec("COUNT_VERTICAL") = Me.cmbVerticalCount.Text
                drSpec("MARGIN_LEFT") = Me.txtLeftMargin.Text
                drSpec("MARGIN_TOP") = Me.txtTopMargin.Text
                drSpec("MARGIN_HORIZONTAL") = Me.txtHorizontalSpace.Text
                drSpec("MARGIN_VERTICAL") = Me.txtVerticalSpace.Text
                drSpec("LABEL_WIDTH") = Me.txtLabelWidth.Text
                drSpec("LABEL_HEIGHT") = Me.txtLabelHeight.Text
                drSpec("DELETED_FLG") = mTypeDelete.TypeNotDelete
                dtSpec.Rows.Add(drSpec)

                ' The adapter returned by SelectData writes the added row back to t_sheet_spec.
                If mobjDBM.DB_Update(dtSpec, daSpec) Then
                    '追加したレコードのキーを取得。
                    sql = String.Format("select top 1 * from t_sheet_spec where deleted_flg=0 order by id desc")
                    If mobjDBM.SelectData(sql, dtSpec, daSpec) >= 1 Then
                        ' Storing the new id makes the next save update this row instead of
                        ' inserting another one.
                        Me.specId = CInt(dtSpec.Rows(0)("ID"))
                        saveSheetSpec = True
                    End If
                End If
            Else
                ''レコード更新
                drSpec = dtSpec.Rows(0)
                drSpec("MAKER") = "カスタム"
                drSpec("PRESET") = False
                drSpec("TYPE") = Me.txtSpecName.Text
                drSpec("COUNT_HORIZONTAL") = Me.cmbHorizontalCount.Text
                drSpec("COUNT_VERTICAL") = Me.cmbVerticalCount.Text
                drSpec("MARGIN_LEFT") = Me.txtLeftMargin.Text
                drSpec("MARGIN_TOP") = Me.txtTopMargin.Text
                drSpec("MARGIN_HORIZONTAL") = Me.txtHorizontalSpace.Text
                drSpec("MARGIN_VERTICAL") = Me.txtVerticalSpace.Text
                drSpec("LABEL_WIDTH") = Me.txtLabelWidth.Text
                drSpec("LABEL_HEIGHT") = Me.txtLabelHeight.Text
                drSpec("DELETED_FLG") = mTypeDelete.TypeNotDelete
                If mobjDBM.DB_Update(dtSpec, daSpec) Then
                    saveSheetSpec = True
                End If

            End If
            '■データベース処理
            mobjDBM.DBClose()
            ' The shared connection is reopened with the same arguments LoadSheetSpecsInner uses
            ' for its own.
            mobjDBM.DBConnect(DBManager.ConType.[Last], Nothing, False)

            ' The refresh runs whether or not the update succeeded, so the form always reflects
            ' the database.
            loadSheetSpecs()
            updateControls(Nothing)
            updateTrackBarRange()

        Catch ex As Exception
            ' Any exception, including a conversion failure from the text boxes, yields False
            ' after logging.
            saveSheetSpec = False
            Console.WriteLine(
                "frmSeupPaper: saveAddressLabelInfo (Exception) {0}", ex.Message)
            Console.WriteLine(
                "frmSeupPaper: saveAddressLabelInfo (Exception) {0}", ex.StackTrace)
        End Try
        Return saveSheetSpec
    End Function

    ''' <summary>
    ''' プリンタ設定情報をDBから削除します.
    ''' </summary>
    ''' <param name="spec">用紙設定情報</param>
    ''' <remarks>プラリンタ設定情報をDBから取得し、データベースから削除します.</remarks>
    Private Sub deleteSheetSpec(ByVal spec As SheetSpec)
        Dim resultn As Boolean = False
        Dim daSpec As OleDbDataAdapter = Nothing
        Dim dtSpec As DataTable = Nothing
        Dim drSpec As DataRow = Nothing
        Dim commandDel As OleDbCommand = Nothing

        ' Returns at once when spec is Nothing or has a negative ID.
        Try
            '■データベース処理
            If spec Is Nothing OrElse spec.ID < 0 Then Return

            ' The preset=0 filter means a preset spec matches no rows, so it is never flagged and
            ' only the refresh below runs.
            Dim sql As String = String.Format("select * from t_sheet_spec where id={0} and preset=0 and deleted_flg=0 order by id",
                spec.ID)
            If mobjDBM.SelectData(sql, dtSpec, daSpec) < 0 Then
                Return
            End If

            'カレントレコード削除
            If dtSpec.Rows.Count >= 1 Then
                ' Rows are flagged rather than removed; the deleted_flg=0 filters in the load and
                ' save queries then hide them.
                For Each dr As DataRow In dtSpec.Rows
                    ' 様式情報削除
                    dr("deleted_flg") = mTypeDelete.TypeDoDelete
                Next dr
                If mobjDBM.DB_Update(dtSpec, daSpec) Then
                    ' The connection is reopened only after a successful update.
                    mobjDBM.DBClose()
                    mobjDBM.DBConnect(DBManager.ConType.[Last], Nothing, False)
                    resultn = True
                End If
            End If

            '画面更新
            loadSheetSpecs()
            ' The screen is refreshed even when no row matched or the update failed.
            updateControls(Nothing)
            updateTrackBarRange()

        Catch ex As Exception
            resultn = False
            Console.WriteLine(
                "frmSeupPaper: deleteAddressLabelInfo (Exception) {0}", ex.Message)
            Console.WriteLine(
                "frmSeupPaper: deleteAddressLabelInfo (Exception) {0}", ex.StackTrace)
        End Try

        If resultn Then
            '削除に成功した場合
        Else
            '削除に失敗した場合
        End If

    End Sub

    Private Function funcSome() As Boolean
        Dim result As Boolean = False

        Try

            result = True
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
            Console.WriteLine(ex.Message)
        End Try

        Return result
    End Function

    '■t_settings操作
    ''' <summary>
    ''' プリンタ設定情報を取得します.
    ''' </summary>
    ''' <param name="name"></param>
    ''' <param name="defVal"></param>
    ''' <returns></returns>
    ''' <remarks>プラリンタ設定情報を取得します.</remarks>
    Private Function getSettings(ByVal name As String, Optional ByVal defVal As String = Nothing) As String

        Dim dt As DataTable = Nothing
        ' defVal, which is Nothing by default, is returned when the query fails, finds no row, or
        ' finds a null val.
        Dim result As String = defVal

        ' Nothing becomes an empty name, and single quotes are doubled for the SQL literal, so a'b
        ' is sent as a''b.
        Try
            '文字列型設定取得処理
            Dim sql As String = String.Format("select top 1 val from t_settings where nm='{0}' order by val desc", If(name, String.Empty).Replace("'", "''"))
            ' Zero or more rows passes this check; the row count is tested separately below.
            If mobjDBM.SelectData(sql, dt) >= 0 Then
                If dt.Rows.Count >= 1 AndAlso Not dt.Rows(0).IsNull("val") Then
                    result = CStr(dt.Rows(0)("val"))
                End If
            End If

        Catch ex As Exception
            Console.WriteLine(
                "frmSeupPaper: getSettings (Exception) {0}", ex.Message)
            Console.WriteLine(
                "frmSeupPaper: getSettings (Exception) {0}", ex.StackTrace)
        End Try

        result = result
        Return result
    End Function

    ''' <summary>
    ''' プリンタ設定情報を保存します.
    ''' </summary>
    ''' <param name="name"></param>
    ''' <param name="val"></param>
    ''' <returns></returns>
    ''' <remarks>プラリンタ設定情報をデータベースに保存します.</remarks>
    Private Function setSettings(ByVal name As String, ByVal val As String) As Boolean
        Dim daSettings As OleDbDataAdapter = Nothing
        Dim dtSettings As DataTable = Nothing
        Dim drSettings As DataRow = Nothing
        Dim result As Boolean = False

        Try
            ' This is the same top 1 / order by val desc lookup as getSettings, so with duplicate
            ' names the row overwritten is the one getSettings reads.
            Dim sql As String = String.Format("select top 1 * from t_settings where nm='{0}' order by val desc", If(name, String.Empty).Replace("'", "''"))
            If mobjDBM.SelectData(sql, dtSettings, daSettings) >= 0 Then
                If dtSettings.Rows.Count >= 1 Then
                    ' An existing row is updated in place; without one, a new row is added below,
                    ' so repeated calls do not create duplicates.
                    dtSettings.Rows(0)("nm") = name
                    dtSettings.Rows(0)("val") = val
                    If mobjDBM.DB_Update(dtSettings, daSettings) Then
                        result = True
                    End If
                Else
                    ' The adapter from SelectData inserts the new row on DB_Update.
                    drSettings = dtSettings.NewRow
                    drSettings("nm") = name
                    drSettings("val") = val
                    dtSettings.Rows.Add(drSettings)
                    If mobjDBM.DB_Update(dtSettings, daSettings) Then
                        result = True
                    End If
                End If
            End If

        Catch ex As Exception
            Console.WriteLine(
                "frmSeupPaper: setSettings (Exception) {0}", ex.Message)
            Console.WriteLine(
                "frmSeupPaper: setSettings (Exception) {0}", ex.StackTrace)
        End Try

        result = result
        Return result
    End Function

    '用紙定義情報

    '編集モード

End Class
