' Tracks unsaved edits on the member and seal editing panels and rebuilds the two list views of
' members and seals. ControlTagSetting tags the controls so that the shared combo and date
' handlers can tell their senders apart. The snapshot methods (TextModifiedReset,
' ComboBoxTextChangeChack, DateTimePickerTextChangeChack) record the current values as the
' baseline. The change handlers then compare against that baseline and raise the shared
' TextChangeFlg. The list fillers either take a DataTable or query one themselves, and always
' dispose it when they finish.
Option Explicit On

Imports CustomImageButton.CustomImageButton

Partial Public Class frmMember
    Inherits frmChild

#Region "Private Method"

    ''' <summary>
    ''' One handler covers every text box on both panels. It sets TextChangeFlg only when Modified
    ''' turns True and never clears it, so setting Modified back to False (as TextModifiedReset
    ''' does) raises this event harmlessly. sender is late-bound, so a sender without a Modified
    ''' property ends in the Catch instead of a compile error.
    ''' </summary>
    Private Sub TextBox_ModifiedChanged(sender As Object, e As EventArgs) _
                                        Handles txtName.ModifiedChanged, _
                                                txtNameKana.ModifiedChanged, _
                                                txtPostCD1_01.ModifiedChanged, _
                                                txtPostCD1_02.ModifiedChanged, _
                                                txtAdd1_01.ModifiedChanged, _
                                                txtAdd1_02.ModifiedChanged, _
                                                txtPostCD2_01.ModifiedChanged, _
                                                txtPostCD2_02.ModifiedChanged, _
                                                txtAdd2_01.ModifiedChanged, _
                                                txtAdd2_02.ModifiedChanged, _
                                                txtTel1.ModifiedChanged, _
                                                txtTel2.ModifiedChanged, _
                                                txtTel3.ModifiedChanged, _
                                                txtTel4.ModifiedChanged, _
                                                txtMail1.ModifiedChanged, _
                                                txtMail2.ModifiedChanged, _
                                                txtMail3.ModifiedChanged, _
                                                txtMail4.ModifiedChanged, _
                                                txtMemo1.ModifiedChanged, _
                                                txtMemo2.ModifiedChanged, _
                                                txtName_Seal.ModifiedChanged, _
                                                txtNameKana_Seal.ModifiedChanged, _
                                                txtMemo1_Seal.ModifiedChanged, _
                                                txtMemo2_Seal.ModifiedChanged

        Try
            If sender.Modified Then
                TextChangeFlg = True
            End If
        Catch ex As Exception
            ' Errors are only written to the console, so the flag simply stays as it was.
            Console.WriteLine("TextBox_ModifiedChanged:" & vbCrLf & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Senders are told apart by their Tag values, which ControlTagSetting assigns, not by
    ''' reference. Setting SelectedIndex in code, as TextBoxClear does, also raises this event and
    ''' sets the flag whenever the new index differs from the cached baseline.
    ''' </summary>
    Private Sub ComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) _
                                        Handles cmbTelType1.SelectedIndexChanged, _
                                                cmbTelType2.SelectedIndexChanged, _
                                                cmbTelType3.SelectedIndexChanged, _
                                                cmbTelType4.SelectedIndexChanged, _
                                                cmbMailType1.SelectedIndexChanged, _
                                                cmbMailType2.SelectedIndexChanged, _
                                                cmbMailType3.SelectedIndexChanged, _
                                                cmbMailType4.SelectedIndexChanged, _
                                                cmbSealType.SelectedIndexChanged

        Try
            ' A sender whose Tag matches none of these cases passes through without effect.
            Select Case sender.tag
                Case frmMember.mTypeControlTag.cmbTelType1
                    ' Updating the cache right after flagging means that changing the index back
                    ' to its original value will not clear the flag; only a new snapshot resets
                    ' the comparison.
                    If mComboBoxValueTel1 <> cmbTelType1.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueTel1 = cmbTelType1.SelectedIndex
                    End If
                Case frmMember.mTypeControlTag.cmbTelType2
                    If mComboBoxValueTel2 <> cmbTelType2.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueTel2 = cmbTelType2.SelectedIndex
                    End If
                Case frmMember.mTypeControlTag.cmbTelType3
                    If mComboBoxValueTel3 <> cmbTelType3.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueTel3 = cmbTelType3.SelectedIndex
                    End If
                Case frmMember.mTypeControlTag.cmbTelType4
                    If mComboBoxValueTel4 <> cmbTelType4.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueTel4 = cmbTelType4.SelectedIndex
                    End If

                Case frmMember.mTypeControlTag.cmbMailType1
                    If mComboBoxValueMail1 <> cmbMailType1.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueMail1 = cmbMailType1.SelectedIndex
                    End If
                Case frmMember.mTypeControlTag.cmbMailType2
                    If mComboBoxValueMail2 <> cmbMailType2.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueMail2 = cmbMailType2.SelectedIndex
                    End If
                Case frmMember.mTypeControlTag.cmbMailType3
                    If mComboBoxValueMail3 <> cmbMailType3.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueMail3 = cmbMailType3.SelectedIndex
                    End If
                Case frmMember.mTypeControlTag.cmbMailType4
                    If mComboBoxValueMail4 <> cmbMailType4.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueMail4 = cmbMailType4.SelectedIndex
                    End If

                Case frmMember.mTypeControlTag.cmbSealType
                    If mComboBoxValueSeal <> cmbSealType.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueSeal = cmbSealType.SelectedIndex
                    End If

            End Select
        Catch ex As Exception
            Console.WriteLine("ComboBox_SelectedIndexChanged:" & vbCrLf & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Changes are detected only when the drop-down calendar closes. A date edited with the
    ''' keyboard without opening the calendar is not seen here.
    ''' </summary>
    Private Sub DateTimePicker_CloseUp(sender As Object, e As EventArgs) _
                                        Handles dtpBD.CloseUp,
                                                dtpMemorialDay.CloseUp
        Try
            Select Case sender.tag
                Case frmMember.mTypeControlTag.dtpBD
                    ' Only the date part is compared, so a value on the same day with a different
                    ' time of day does not count as a change.
                    If mDateTimePickerBD.Date <> dtpBD.Value.Date Then
                        TextChangeFlg = True
                        mDateTimePickerBD = dtpBD.Value
                    End If
                Case frmMember.mTypeControlTag.dtpMemorialDay
                    If mDateTimePickerMemory.Date <> dtpMemorialDay.Value.Date Then
                        TextChangeFlg = True
                        mDateTimePickerMemory = dtpMemorialDay.Value
                    End If
            End Select
        Catch ex As Exception
            Console.WriteLine("DateTimePicker_CloseUp:" & vbCrLf & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' When a table is passed, it is shown as given; otherwise the member list is queried here. In
    ''' both cases the table is disposed in Finally. The parameter is ByVal, but DataTable is a
    ''' reference type, so a caller's table is disposed too and must not be used afterwards.
    ''' </summary>
    Private Sub SetData_MemberDetailsAll(Optional ByVal objDataTable As DataTable = Nothing)
        Try
            'ﾃﾞｰﾀｸﾘｱ
            lsvMember.CurrentCursor = 0
            With lsvMember
                ' Clear removes the columns as well as the items, which is why the headers are
                ' added again below on every call.
                .Clear()
                .FullRowSelect = True            'カーソルが乗っている列をカラー表示
                .GridLines = True                'セル毎に罫線
                .View = View.Details             '表示形式
                .Scrollable = True               'スクロールバーの表示
                .Font = CustomParentButton.ChildDefaultFont
                .ForeColor = CustomParentButton.ChildDefaultFontColorGrayDark
                ' Drawing stays suspended until EndUpdate below. The built-in sorter is detached
                ' so that items are not reordered while they are being added.
                .BeginUpdate()                   '描画を止める
                .ListViewItemSorter = Nothing    '自動ソートを止める
            End With
            'ﾍｯﾀﾞｰの設定
            With lsvMember
                ' The zero-width first column takes the item's own text, so the visible data sits
                ' in the subitems: ID in column 1 and name in column 2.
                .Columns.Add("empty", 0, HorizontalAlignment.Left)
                .Columns.Add("ID", 50, HorizontalAlignment.Center)
                .Columns.Add("▲名前", 289, HorizontalAlignment.Left)
            End With

            With lsvMember
                'ｿｰﾄ設定
                .Columns(0).Tag = CustomListView.CustomListView.gTypeSortArrange.String
                .Columns(1).Tag = CustomListView.CustomListView.gTypeSortArrange.String
                .Columns(2).Tag = CustomListView.CustomListView.gTypeSortArrange.Kana

            End With
            'データの取得
            If objDataTable Is Nothing Then
                ' Only rows with OPTION_INT_01=0 that are not logically deleted are listed,
                ' ordered by kana reading first. A negative return from SelectData is treated as
                ' failure, and Exit Try jumps straight to Finally.
                If objDBM.SelectData("SELECT MEMBER_ID, MEMBER_NM FROM T_MEMBER WHERE OPTION_INT_01=0 AND DELETED_FLG=0 " &
                                     "ORDER BY MEMBER_NM_KN, MEMBER_NM, MEMBER_ID, UPDATE_TIME DESC", objDataTable) < 0 Then Exit Try 'データの取得
            End If

            ' A row count used as a condition is True for any non-zero count, so an empty table
            ' adds nothing.
            If objDataTable.Rows.Count Then

                'ﾘｽﾄに追加
                For i = 0 To objDataTable.Rows.Count - 1
                    ' The cells are converted to String when the array is built. A null ID or name
                    ' would raise a conversion error, which the Catch below handles, leaving the
                    ' rows added before it in the list.
                    Dim strItems() As String = New String(2) {"", objDataTable.Rows(i).Item("MEMBER_ID"), objDataTable.Rows(i).Item("MEMBER_NM")}
                    lsvMember.Items.Add(New ListViewItem(strItems))
                    'ﾃﾞｰﾀを保存 
                    lsvMember.Items(i).Tag = i
                    'ﾗｲﾝｶｰﾄﾞ表示
                    If i Mod 2 = 0 Then lsvMember.Items(i).BackColor = CustomParentButton.ChildBackColorSubOddRowsLightBlue

                Next
            End If

            ' Re-applies the column the user last sorted by, so a reload keeps that sort order.
            If lsvMember.ListViewCurrentColumn IsNot Nothing Then
                lsvMember.Sorter(lsvMember.ListViewCurrentColumn)
            End If

            lsvMember.EndUpdate()
            lsvMember.Focus()

            'ｶｰｿﾙがあればフォーカス設定
            If lsvMember.CurrentCursor <> Nothing Then
                lsvMember.Items(lsvMember.CurrentCursor).Selected = True 'アイテムをセレクト状態にする
                lsvMember.EnsureVisible(lsvMember.CurrentCursor)         'アイテムの表示
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message & vbCrLf & "SetData_MemberDetailsAll:")
        Finally
            'メモリ開放
            If IsNothing(objDataTable) = False Then
                objDataTable.Dispose()
                objDataTable = Nothing
            End If
            ' Any selection made above is removed again in this method only; the seal list filler
            ' below leaves its selection as is.
            lsvMember.SelectedItems.Clear()
            lsvMember.SelectedIndices.Clear()
        End Try
    End Sub


    ''' <summary>
    ''' Builds the seal list the same way as the member list. The query takes all seals that are not
    ''' logically deleted, ordered by name rather than kana. NAME_SEAL_KN is fetched but not
    ''' displayed.
    ''' </summary>
    Private Sub SetData_SealDetailsAll(Optional ByVal objDataTable As DataTable = Nothing)
        Try
            'ﾃﾞｰﾀｸﾘｱ
            lsvSeal.CurrentCursor = 0
            With lsvSeal
                .Clear()
                .FullRowSelect = True            'カーソルが乗っている列をカラー表示
                .GridLines = True                'セル毎に罫線
                .View = View.Details             '表示形式
                .Scrollable = True               'スクロールバーの表示
                .Font = CustomParentButton.ChildDefaultFont
                .ForeColor = CustomParentButton.ChildDefaultFontColorGrayDark
                .BeginUpdate()                   '描画を止める
                .ListViewItemSorter = Nothing    '自動ソートを止める
            End With
            'ﾍｯﾀﾞｰの設定
            With lsvSeal
                .Columns.Add("empty", 0, HorizontalAlignment.Left)
                .Columns.Add("ID", 50, HorizontalAlignment.Center)
                .Columns.Add("▲名前", 289, HorizontalAlignment.Left)
            End With

            With lsvSeal
                'ｿｰﾄ設定
                .Columns(0).Tag = CustomListView.CustomListView.gTypeSortArrange.String
                .Columns(1).Tag = CustomListView.CustomListView.gTypeSortArrange.String
                .Columns(2).Tag = CustomListView.CustomListView.gTypeSortArrange.Kana
            End With
            'データの取得
            If objDataTable Is Nothing Then
                ' As with members, a negative result from SelectData skips to Finally, and the
                ' table built here is disposed there.
                If objDBM.SelectData("SELECT NAME_SEAL_ID, NAME_SEAL_NM, NAME_SEAL_KN FROM T_NAME_SEAL WHERE  DELETED_FLG=0 " &
                                     "ORDER BY NAME_SEAL_NM, NAME_SEAL_KN, NAME_SEAL_ID, UPDATE_TIME DESC", objDataTable) < 0 Then Exit Try 'データの取得
            End If

            If objDataTable.Rows.Count Then

                'ﾘｽﾄに追加

                For i = 0 To objDataTable.Rows.Count - 1
                    Dim strItems() As String = New String(2) {"", objDataTable.Rows(i).Item("NAME_SEAL_ID"), objDataTable.Rows(i).Item("NAME_SEAL_NM")}
                    lsvSeal.Items.Add(New ListViewItem(strItems))

                    'ﾃﾞｰﾀを保存
                    lsvSeal.Items(i).Tag = i

                    'ﾗｲﾝｶｰﾄﾞ表示
                    If i Mod 2 = 0 Then lsvSeal.Items(i).BackColor = CustomParentButton.ChildBackColorSubOddRowsLightBlue

                Next
            End If

            If lsvSeal.ListViewCurrentColumn IsNot Nothing Then
                lsvSeal.Sorter(lsvSeal.ListViewCurrentColumn)
            End If

            lsvSeal.EndUpdate()
            lsvSeal.Focus()

            'ｶｰｿﾙがあればフォーカス設定
            If lsvSeal.CurrentCursor <> Nothing Then
                lsvSeal.Items(lsvSeal.CurrentCursor).Selected = True 'アイテムをセレクト状態にする
                lsvSeal.EnsureVisible(lsvSeal.CurrentCursor)         'アイテムの表示
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message & vbCrLf & "SetData_SealDetailsAll:")
        Finally
            'メモリ開放
            If IsNothing(objDataTable) = False Then
                objDataTable.Dispose()
                objDataTable = Nothing
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Resets the edit-tracking baseline for text boxes. Once Modified is False again, the next
    ''' keystroke raises ModifiedChanged and sets TextChangeFlg. Call this after filling the boxes
    ''' from data, otherwise the load itself may count as an edit.
    ''' </summary>
    Private Sub TextModifiedReset()
        txtName.Modified = False
        txtNameKana.Modified = False
        txtPostCD1_01.Modified = False
        txtPostCD1_02.Modified = False
        txtAdd1_01.Modified = False
        txtAdd1_02.Modified = False
        txtPostCD2_01.Modified = False
        txtPostCD2_02.Modified = False
        txtAdd2_01.Modified = False
        txtAdd2_02.Modified = False
        txtTel1.Modified = False
        txtTel2.Modified = False
        txtTel3.Modified = False
        txtTel4.Modified = False
        txtMail1.Modified = False
        txtMail2.Modified = False
        txtMail3.Modified = False
        txtMail4.Modified = False
        txtMemo1.Modified = False
        txtMemo2.Modified = False
        txtName_Seal.Modified = False
        txtNameKana_Seal.Modified = False
        txtMemo1_Seal.Modified = False
        txtMemo2_Seal.Modified = False
    End Sub


    ''' <summary>
    ''' Records the current combo indexes as the baseline for ComboBox_SelectedIndexChanged. It
    ''' should follow any code that sets SelectedIndex, or later comparisons will be made against
    ''' stale values.
    ''' </summary>
    Private Sub ComboBoxTextChangeChack()
        mComboBoxValueTel1 = cmbTelType1.SelectedIndex
        mComboBoxValueTel2 = cmbTelType2.SelectedIndex
        mComboBoxValueTel3 = cmbTelType3.SelectedIndex
        mComboBoxValueTel4 = cmbTelType4.SelectedIndex
        mComboBoxValueMail1 = cmbMailType1.SelectedIndex
        mComboBoxValueMail2 = cmbMailType2.SelectedIndex
        mComboBoxValueMail3 = cmbMailType3.SelectedIndex
        mComboBoxValueMail4 = cmbMailType4.SelectedIndex
        mComboBoxValueSeal = cmbSealType.SelectedIndex
    End Sub


    ''' <summary>
    ''' Records the picker values as the baseline for DateTimePicker_CloseUp. The full value is
    ''' stored, but only its date part is compared.
    ''' </summary>
    Private Sub DateTimePickerTextChangeChack()
        mDateTimePickerBD = dtpBD.Value
        mDateTimePickerMemory = dtpMemorialDay.Value
    End Sub


    ''' <summary>
    ''' Must run before the combo and date handlers fire, because they choose their case from these
    ''' Tag values. The text boxes are tagged as well, although TextBox_ModifiedChanged does not
    ''' read them.
    ''' </summary>
    Private Sub ControlTagSetting()
        txtName.Tag = frmMember.mTypeControlTag.txtName
        txtNameKana.Tag = frmMember.mTypeControlTag.txtNameKana
        txtPostCD1_01.Tag = frmMember.mTypeControlTag.txtPostCD1_01
        txtPostCD1_02.Tag = frmMember.mTypeControlTag.txtPostCD1_02
        txtAdd1_01.Tag = frmMember.mTypeControlTag.txtAdd1_01
        txtAdd1_02.Tag = frmMember.mTypeControlTag.txtAdd1_02
        txtPostCD2_01.Tag = frmMember.mTypeControlTag.txtPostCD2_01
        txtPostCD2_02.Tag = frmMember.mTypeControlTag.txtPostCD2_02
        txtAdd2_01.Tag = frmMember.mTypeControlTag.txtAdd2_01
        txtAdd2_02.Tag = frmMember.mTypeControlTag.txtAdd2_02
        txtTel1.Tag = frmMember.mTypeControlTag.txtTel1
        txtTel2.Tag = frmMember.mTypeControlTag.txtTel2
        txtTel3.Tag = frmMember.mTypeControlTag.txtTel3
        txtTel4.Tag = frmMember.mTypeControlTag.txtTel4
        txtMail1.Tag = frmMember.mTypeControlTag.txtMail1
        txtMail2.Tag = frmMember.mTypeControlTag.txtMail2
        txtMail3.Tag = frmMember.mTypeControlTag.txtMail3
        txtMail4.Tag = frmMember.mTypeControlTag.txtMail4
        txtMemo1.Tag = frmMember.mTypeControlTag.txtMemo1
        txtMemo2.Tag = frmMember.mTypeControlTag.txtMemo2

        cmbTelType1.Tag = frmMember.mTypeControlTag.cmbTelType1
        cmbTelType2.Tag = frmMember.mTypeControlTag.cmbTelType2
        cmbTelType3.Tag = frmMember.mTypeControlTag.cmbTelType3
        cmbTelType4.Tag = frmMember.mTypeControlTag.cmbTelType4
        cmbMailType1.Tag = frmMember.mTypeControlTag.cmbMailType1
        cmbMailType2.Tag = frmMember.mTypeControlTag.cmbMailType2
        cmbMailType3.Tag = frmMember.mTypeControlTag.cmbMailType3
        cmbMailType4.Tag = frmMember.mTypeControlTag.cmbMailType4
        dtpBD.Tag = frmMember.mTypeControlTag.dtpBD
        dtpMemorialDay.Tag = frmMember.mTypeControlTag.dtpMemorialDay

        txtName_Seal.Tag = frmMember.mTypeControlTag.txtName_Seal
        txtNameKana_Seal.Tag = frmMember.mTypeControlTag.txtNameKana_Seal
        cmbSealType.Tag = frmMember.mTypeControlTag.cmbSealType
        txtMemo1_Seal.Tag = frmMember.mTypeControlTag.txtMemo1_Seal
        txtMemo2_Seal.Tag = frmMember.mTypeControlTag.txtMemo2_Seal
    End Sub


    ''' <summary>
    ''' The returned DialogResult is converted to Boolean: None (0) gives False, and OK, returned
    ''' after the message is dismissed, gives True. So True means the name was blank. Trim also
    ''' treats a name made only of spaces, or Nothing, as blank.
    ''' </summary>
    Private Function TextChecker(ByVal strText As String) As Boolean
        Dim intRet As DialogResult = DialogResult.None
        If Trim(strText) = "" Then intRet = MessageBox.Show("名前欄が空白です", Utilities.SoftwareName, MessageBoxButtons.OK)
        Return intRet
    End Function


    ''' <summary>
    ''' Mode 0 clears the member panel, mode 1 clears the seal panel, and any other value does
    ''' nothing.
    ''' </summary>
    Private Sub TextBoxClear(ByVal mode As Integer)

        If mode = 0 Then


            rdoPrivate.Checked = True
            radPrintAddress1.Checked = True

            txtName.Text = ""
            txtNameKana.Text = ""
            txtPostCD1_01.Text = ""
            txtPostCD1_02.Text = ""
            txtPostCD2_01.Text = ""
            txtPostCD2_02.Text = ""
            txtAdd1_01.Text = ""
            txtAdd2_01.Text = ""
            txtAdd1_02.Text = ""
            txtAdd2_02.Text = ""
            txtTel1.Text = ""
            txtTel2.Text = ""
            txtTel3.Text = ""
            txtTel4.Text = ""
            ' These fixed indexes must exist in the combo's item list, or setting them throws.
            ' Because these assignments raise SelectedIndexChanged, they can set TextChangeFlg
            ' unless the baseline is refreshed afterwards.
            cmbTelType1.SelectedIndex = 8
            cmbTelType2.SelectedIndex = 8
            cmbTelType3.SelectedIndex = 8
            cmbTelType4.SelectedIndex = 8
            txtMail1.Text = ""
            txtMail2.Text = ""
            txtMail3.Text = ""
            txtMail4.Text = ""
            cmbMailType1.SelectedIndex = 5
            cmbMailType2.SelectedIndex = 5
            cmbMailType3.SelectedIndex = 5
            cmbMailType4.SelectedIndex = 5
            dtpBD.Text = ""
            dtpMemorialDay.Text = ""
            txtMemo1.Text = ""
            txtMemo2.Text = ""
        End If

        If mode = 1 Then

            txtName_Seal.Text = ""
            txtNameKana_Seal.Text = ""
            cmbSealType.SelectedIndex = 5
            txtMemo1_Seal.Text = ""
            txtMemo2_Seal.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Only the address master is handled; the TypeSeal case has no statements.
    ''' </summary>
    Private Sub Set_MenuButtonEnabled(ByVal ButtonmMode As mTypeMenuButtonMode, ByVal masterType As mTypeMaster)

        Select Case masterType
            Case frmMember.mTypeMaster.TypeAddress
                Select Case ButtonmMode
                    ' Initial mode disables both save and delete buttons on both panels. The other
                    ' modes each switch one member-panel button.
                    Case frmMember.mTypeMenuButtonMode.TypeInit
                        btnSave.Enabled = False
                        btnSave_Seal.Enabled = False
                        btnDelete.Enabled = False
                        btnDelete_Seal.Enabled = False

                    Case frmMember.mTypeMenuButtonMode.TypeSaveActive
                        btnSave.Enabled = True
                    Case frmMember.mTypeMenuButtonMode.TypeDeleteActive
                        btnDelete.Enabled = True
                    Case frmMember.mTypeMenuButtonMode.TypeSaveDisabled
                        btnSave.Enabled = False
                    Case frmMember.mTypeMenuButtonMode.TypeDeleteDisabled
                        btnDelete.Enabled = False
                End Select
            Case frmMember.mTypeMaster.TypeSeal

        End Select
    End Sub

    ''' <summary>
    ''' Closes and drops the database manager, then runs the form's Load handler again to rebuild
    ''' the form. It returns True only if that reload finishes. Any exception is swallowed, and the
    ''' result stays False.
    ''' </summary>
    Public Overrides Function ResetContent() As Boolean
        ResetContent = False
        Try
            '初期化
            If objDBM IsNot Nothing Then
                objDBM.DBClose()
                objDBM = Nothing
            End If
            frmMember_Load(Me, New System.EventArgs)
            ResetContent = True
        Catch ex As Exception

        End Try


    End Function

#End Region

End Class
