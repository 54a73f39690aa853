' Event handlers for a two-tab member form: one tab holds the address book and the other holds
' name seals, each with a list, an input panel and save, new and delete buttons. Load opens
' objDBM, fills the combo boxes and both lists, and moves the tab buttons and both panels into
' pnlMaster, which scrolls inside pnlMasterBack. A double-click on a list row sets mMode to 1 and
' stores mMemberID or mSealID, and the save and delete handlers use that ID; those handlers then
' call the matching New handler, which puts mMode back to 0. Both tabs share mMode and
' TextChangeFlg, while each tab has its own ID and edit flag. The postcode boxes move focus, clear
' the address and start the T_ADDRESS lookup from their key events.
Imports System.Runtime.InteropServices

Partial Public Class frmMember
    Inherits frmChild

#Region "変数"

#End Region

#Region "起動時、リサイズ時"

    ''' <summary>
    '''  起動時
    ''' </summary>
    Private Sub frmMember_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' DB接続
        objDBM = New DBManager
        ' objDBM is the connection that the postcode lookup in this class queries. It is opened
        ' before the lists are filled.
        objDBM.DBConnect(DBManager.ConType.Last, Nothing, False)

        ' 画面項目に値を設定
        Set_cmbTelTypeData()
        Set_cmbMailTypeData()
        Set_cmbSealTypeData()

        ' 一覧データ取得
        SetData_MemberDetailsAll(Nothing)
        SetData_SealDetailsAll(Nothing)

        '各リストビューのカラムヘッダセット
        lsvMember.Set_ListView()
        lsvSeal.Set_ListView()

        ' 項目クリア
        TextBoxClear(0)
        TextBoxClear(1)

        ' ユーザモードへ変更
        mMode = 0
        ' If rdoPrivate was not already checked, this raises Radio_CheckedChanged, which sets the
        ' personal-name labels and mMemberType = True.
        rdoPrivate.Checked = True
        radPrintAddress1.Checked = True

        ' タブ初期化
        btnAddress.Enabled = False
        btnSeal.Enabled = True

        ' The tab buttons and both panels are reparented into pnlMaster, which sits inside
        ' pnlMasterBack so the scroll bars can shift it. The Contains test limits the move to the
        ' case where pnlMaster is still a direct child of the form.
        If Me.Controls.Contains(pnlMaster) Then
            pnlMasterBack.Controls.Add(pnlMaster)
            pnlMaster.Controls.AddRange(New Control() {btnAddress, btnSeal, pnlAddress, pnlSeal})
            pnlMaster.Location = New System.Drawing.Point(0, 0)
            btnAddress.Location = New System.Drawing.Point(8, 4)
            btnSeal.Location = New System.Drawing.Point(416 - 100, 4)
            ' Both panels take the same position, so the one brought to the front is the visible
            ' tab.
            pnlAddress.Location = New System.Drawing.Point(8, 38)
            pnlSeal.Location = New System.Drawing.Point(8, 38)
        End If

        ' 入力モードを住所で保持する変数を初期化
        mAddressEditFlg = False
        mSealEditFlg = False

        btnSeal.NormalImage = My.Resources.btnTabSeal_i

        ' テキストの入力チェック
        TextChangeFlg = False

        ' The address panel is raised over the seal panel, and the tab buttons are raised after it
        ' so they stay above both panels.
        pnlAddress.BringToFront()
        btnAddress.BringToFront()
        btnSeal.BringToFront()

        '基本製品の場合、名前シールの機能は追加不可のため、タブを隠す
        If btnSeal.Parent IsNot Nothing Then
            ' With the button removed, btnSeal cannot be clicked, so nothing on screen raises
            ' pnlSeal above pnlAddress.
            If Utilities.ProductType = Utilities.ProductTypes.Basic Then
                btnSeal.Parent.Controls.Remove(btnSeal)
            End If
        End If

    End Sub

    ''' <summary>
    ''' 起動時に文字列入力・日付入力部分を判定するためのTagを設定
    ''' </summary>
    Private Sub frmMember_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' Shown runs after Load. The flag is cleared last so that any changes made while the tags
        ' and change checks are set up do not count as user edits.
        ControlTagSetting()
        ComboBoxTextChangeChack()
        DateTimePickerTextChangeChack()
        TextChangeFlg = False

    End Sub

    ''' <summary>
    ''' リサイズ時
    ''' </summary>
    Private Sub frmMember_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged

        'リサイズ時に作成画面の大きさをlsvMemberのサイズに合わせる
        pnlSeal.Size = pnlAddress.Size
        Panel5.Height = lsvMember.Height + 1

        'マスターパネルのスクロールバー処理
        Dim HeightVal As Integer = 876 - Me.Height
        ' HeightVal is how far the content overflows vertically. For a form height of 700 it is
        ' 176, so the bar runs 0..176. For a height of 900 it is -24, so there is no bar and the
        ' back panel is set to 800.
        If HeightVal > 0 Then
            vscrMaster.Minimum = 0
            vscrMaster.Maximum = HeightVal
        Else
            pnlMasterBack.Height = 800
        End If
        vscrMaster.Visible = (HeightVal > 0)

        ' The width range is measured against the back panel width derived from the form width.
        Dim WidthVal As Integer = 1004 - (Me.Width - 156)
        ' For a form width of 900, WidthVal = 1004 - 744 = 260, so the bar runs 0..260. For a
        ' width of 1200 it is -40, so the bar is hidden and the back panel is set to 1004 wide.
        If WidthVal > 0 Then
            hscrMaster.Minimum = 0
            hscrMaster.Maximum = WidthVal
        Else
            pnlMasterBack.Width = 1004
        End If
        hscrMaster.Visible = (WidthVal > 0)

        'スクロールバーが表示されている場合
        If hscrMaster.Visible Then
            '背面パネルとスクロールバーの高さをマスターパネルの高さに合わせる
            pnlMasterBack.Height = Me.Height - 101
            ' A visible horizontal bar takes height away, so the vertical range is worked out
            ' again against 781. For a form height of 800 the panel becomes 699 high and the range
            ' is 0..82.
            vscrMaster.Height = pnlMasterBack.Height
            HeightVal = 781 - vscrMaster.Height
            If HeightVal > 0 Then
                vscrMaster.Minimum = 0
                vscrMaster.Maximum = HeightVal
            End If
            vscrMaster.Visible = (HeightVal > 0)
        End If
        If vscrMaster.Visible Then
            '背面パネルとスクロールバーの幅をマスターパネルの幅に合わせる
            pnlMasterBack.Width = Me.Width - 156
            hscrMaster.Width = pnlMasterBack.Width
            WidthVal = 1004 - hscrMaster.Width
            If WidthVal > 0 Then
                hscrMaster.Minimum = 0
                hscrMaster.Maximum = WidthVal
            End If
            hscrMaster.Visible = (WidthVal > 0)
        End If

        ' A scroll bar can only reach Maximum - LargeChange + 1 by user input. With LargeChange at
        ' 1, the whole range 0..Maximum can be reached.
        vscrMaster.LargeChange = 1
        hscrMaster.LargeChange = 1

        '縦横のスクロールバーの座標とサイズ
        vscrMaster.Location = New System.Drawing.Point(pnlMasterBack.Right, pnlMasterBack.Top)
        vscrMaster.Height = pnlMasterBack.Height
        hscrMaster.Location = New System.Drawing.Point(pnlMasterBack.Left, pnlMasterBack.Bottom)

        hscrMaster.Width = pnlMasterBack.Width

        ' After every resize the bars go back to 0 and pnlMaster goes back to 0,0. The direct
        ' assignments below still apply when a Value was already 0 and no ValueChanged is raised.
        vscrMaster.Value = 0
        hscrMaster.Value = 0

        pnlMaster.Top = 0
        pnlMaster.Left = 0

    End Sub

    ''' <summary>
    ''' 縦スクロールバーの値が変わった時の処理
    ''' </summary>
    Private Sub vscrMaster_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vscrMaster.ValueChanged
        ' The offset is negative. A value of 50 puts pnlMaster at Top -50, so the content moves up
        ' inside the clipping back panel.
        pnlMaster.Top = -vscrMaster.Value
    End Sub
    ''' <summary>
    ''' 横スクロールバーの値が変わった時の処理
    ''' </summary>
    Private Sub hscrMaster_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hscrMaster.ValueChanged
        pnlMaster.Left = -hscrMaster.Value
    End Sub

#End Region

#Region "郵便番号検索ボタン"

    ''' <summary>
    ''' 郵便番号検索ボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnSearchPostCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSearchPostCode2.Click, btnSearchPostCode1.Click

        Dim strPostCode As String
        Dim strAddress As String = ""
        Dim dtbData As DataTable = Nothing

        ' Set_PostCode receives the clicked button's name, and both buttons share this handler.
        Try

            ' 郵便番号の値を取得
            strPostCode = Set_PostCode(sender.Name)

            ' With a half left empty, Set_PostCode has already asked for the code.
            If strPostCode = "" Then
                Exit Sub
            End If

            ' 住所の取得
            If objDBM.SelectData(String.Format( _
                "SELECT PREFECTURE, CITY, TOWN FROM T_ADDRESS WHERE POST_CODE='{0}'", Replace(strPostCode, "'", "''")), dtbData) AndAlso dtbData.Rows.Count > 0 Then
                ' When several rows share the code, only the first row's prefecture, city and town
                ' are joined. Single quotes in the code were doubled before it went into the
                ' query. If SelectData fails or returns no rows, the not-found message is shown.
                strAddress = dtbData.Rows(0).Item("PREFECTURE") & dtbData.Rows(0).Item("CITY") & dtbData.Rows(0).Item("TOWN")

                ' 住所表示1、住所表示2 へ値の設定
                Select Case sender.Name
                    ' The target address box is chosen by the sender's name. A sender with any
                    ' other name gets no text.
                    Case "btnSearchPostCode1"
                        txtAdd1_01.Text = strAddress
                    Case "btnSearchPostCode2"
                        txtAdd2_01.Text = strAddress
                End Select
            Else
                MsgBox("入力された郵便番号の住所データがありません", vbOKOnly, Utilities.SoftwareName)
            End If

        Catch ex As Exception
            ' Errors are written to the console and shown in a message box.
            Console.WriteLine(ex.Message & vbNewLine & "btnSearchPostCode_Click:")
            MsgBox("住所データの取得に失敗しました", vbOKOnly, Utilities.SoftwareName)

        Finally
            ' The table is disposed on every exit path: success, no rows, an exception, or the
            ' early Exit Sub.
            If Not IsNothing(dtbData) Then
                dtbData.Dispose()
                dtbData = Nothing
            End If
        End Try

    End Sub

#End Region

#Region "住所録の処理"

    ''' <summary>
    ''' 住所録の登録処理
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        ' 登録モードの場合
        If mMode = 0 Then
            ' Registration runs only when TextChecker on the name returns False.
            If Not Me.TextChecker(Me.txtName.Text) Then

                Me.Member_Register()
                TextModifiedReset()

            End If

            ' 編集モードの場合
        ElseIf mMode = 1 Then
            ' mMemberID comes from the last double-click on lsvMember.
            If Not Me.TextChecker(Me.txtName.Text) Then
                Me.Member_Update(mMemberID)
                TextModifiedReset()
            End If
        End If

        '住所録の一覧を更新する
        SetData_MemberDetailsAll(Nothing)
        ' The list reload and the btnNew_Click reset run whether or not a save happened. The form
        ' ends in add mode with mMemberID 0.
        btnNew_Click(btnNew, e)
        mMemberID = 0

    End Sub
    ''' <summary>
    ''' 名前シールの登録処理
    ''' </summary>
    Private Sub btnSave_Seal_Click(sender As System.Object, e As System.EventArgs) Handles btnSave_Seal.Click
        ' 登録モードの場合
        If mMode = 0 Then
            ' The seal path follows the address path but uses txtName_Seal and mSealID.
            If Not Me.TextChecker(Me.txtName_Seal.Text) Then
                Me.Seal_Register()
                TextModifiedReset()
            End If
            ' 編集モードの場合
        ElseIf mMode = 1 Then
            If Not Me.TextChecker(Me.txtName_Seal.Text) Then
                Me.Seal_Update(mSealID)
                TextModifiedReset()
            End If
        End If

        '名前シールの一覧を更新する
        SetData_SealDetailsAll(Nothing)
        btnNew_Seal_Click(btnNew_Seal, e)
        ' Clearing the selection means the next double-click has to pick a row again.
        lsvSeal.SelectedItems.Clear()
        mSealID = 0

    End Sub

    ''' <summary>
    ''' 新規作成
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

        TextBoxClear(0)
        ' mMode is shared by both tabs, so adding on one tab also takes the other tab out of edit
        ' mode.
        mMode = 0
        TextModifiedReset()
        TextChangeFlg = False
        pnlModeImage.BackgroundImage = My.Resources._new
        lblMode.Text = " 宛先の追加"

    End Sub
    ''' <summary>
    ''' 新規作成
    ''' </summary>
    Private Sub btnNew_Seal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew_Seal.Click

        TextBoxClear(1)
        mMode = 0
        TextModifiedReset()
        TextChangeFlg = False
        pnlModeImage_Seal.BackgroundImage = My.Resources._new
        lblSealMode.Text = " 名前シールの追加"

    End Sub

    ''' <summary>
    ''' 住所録の削除
    '''  [住所(MEMBER_ADDRESS)削除処理]　を呼び出す
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim msgret As System.Windows.Forms.DialogResult
        Dim tMsg() As String

        ' 選択なしの場合
        If mMemberID = Nothing Or mMemberID = 0 Then
            ' For an Integer, comparing with Nothing is the same as comparing with 0, so both
            ' tests catch the case where no row was picked.
            MsgBox("左のリストから削除する項目を" & vbNewLine & "ダブルクリックして選択して下さい。", MsgBoxStyle.OkOnly, Utilities.SoftwareName)
            Exit Sub
        End If

        ' 削除モード(選択時)の場合、メッセージを表示
        If mAddressEditFlg Then
            ' The prompt appears only when the last double-click loaded the record. For example,
            ' ID 12 with the name 山田 gives "ID 12：山田 を削除しますか？".
            ReDim tMsg(4)
            tMsg(0) = "ID "
            tMsg(1) = mMemberID
            tMsg(2) = "："
            tMsg(3) = txtName.Text
            tMsg(4) = " を削除しますか？"
            msgret = MessageBox.Show(String.Concat(tMsg), Utilities.SoftwareName, System.Windows.Forms.MessageBoxButtons.YesNo)
        End If

        ' 確認メッセージで 「YES」の場合、削除処理を実行
        If msgret = System.Windows.Forms.DialogResult.Yes Then
            ' Without the prompt, msgret keeps its default value, which is not Yes, so the Else
            ' branch leaves without deleting.
            Member_Delete(mMemberID)
        Else
            Exit Sub
        End If

        ' The ID is cleared before the list reload, so the form no longer points at the deleted
        ' row.
        mMemberID = 0

        ' 住所録の表示を更新
        SetData_MemberDetailsAll(Nothing)

        ' 入力項目を初期化
        btnNew_Click(btnNew, e)
        TextBoxClear(0)

    End Sub
    ''' <summary>
    ''' 名前シールの削除
    '''  [シール(M_MEMBER_SEAL)削除処理]　を呼び出す
    ''' </summary>
    Private Sub btnDelete_Seal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete_Seal.Click

        Dim msgret As System.Windows.Forms.DialogResult
        Dim tMsg() As String

        ' 選択なしの場合
        If mSealID = Nothing Or mSealID = 0 Then
            MsgBox("右のリストから削除する項目を" & vbNewLine & "ダブルクリックして選択して下さい。", MsgBoxStyle.OkOnly, Utilities.SoftwareName)
            Exit Sub
        End If

        ' 削除モード(選択時)の場合、メッセージを表示
        If mSealEditFlg Then
            ' This works the same as the address delete but uses mSealID, mSealEditFlg and
            ' txtName_Seal.
            ReDim tMsg(4)
            tMsg(0) = "ID "
            tMsg(1) = mSealID
            tMsg(2) = "："
            tMsg(3) = txtName_Seal.Text
            tMsg(4) = " を削除しますか？"
            msgret = MessageBox.Show(String.Concat(tMsg), Utilities.SoftwareName, System.Windows.Forms.MessageBoxButtons.YesNo)
        End If

        ' 確認メッセージで 「YES」の場合、削除処理を実行
        If msgret = System.Windows.Forms.DialogResult.Yes Then
            Seal_Delete(mSealID)
        Else
            Exit Sub
        End If

        mSealID = 0

        ' シール一覧を更新
        SetData_SealDetailsAll(Nothing)

        ' 入力項目を初期化
        btnNew_Seal_Click(btnNew_Seal, e)
        TextBoxClear(1)

    End Sub


    ''' <summary>
    ''' WindowsLiveメール内に存在するアドレス帳をインポートする
    ''' </summary>
    Private Sub btnImport_Click(sender As System.Object, e As System.EventArgs) Handles btnImport.Click

        '編集中のデータがあるか確認
        If TextChangeFlg Then
            ' TextChangeFlg marks unsaved edits. Any answer other than Yes cancels the import.
            If MsgBox("編集中のデータを保存しないでインポートしますか？", vbYesNo, Utilities.SoftwareName) <> vbYes Then
                Exit Sub
            End If
        End If

        ' 項目クリア
        TextBoxClear(0)

        ' ユーザモードへ変更
        mMode = 0

        'インポート
        Me.Import_AddressBookOfWindowsLiveMail()

        '住所録一覧を更新
        SetData_MemberDetailsAll(Nothing)

    End Sub

#End Region

#Region "マスター"

    ''' <summary>
    ''' 宛先指定ボタン
    ''' </summary>
    Private Sub btnSearch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch1.Click
        Dim ret As System.Windows.Forms.DialogResult
        Dim frmSA As frmSearchAddress
        Dim strPostCd As String = ""
        Dim strAdd As String = ""

        '子ウィンドウの表示
        frmSA = New frmSearchAddress()
        ' The dialog's results are read from its gPostCode, gPrefecture, gCity and gTown fields,
        ' and only after OK.
        ret = frmSA.ShowDialog()

        If ret = Windows.Forms.DialogResult.OK Then
            ' Hyphens are removed, the first three characters go to the first box and the rest to
            ' the second. For example, "123-4567" gives "123" and "4567", while three or fewer
            ' characters all go to the first box.
            strPostCd = frmSA.gPostCode.Replace("-", "")
            If strPostCd.Length <= 3 Then
                txtPostCD1_01.Text = strPostCd
                txtPostCD1_02.Text = ""
            Else
                txtPostCD1_01.Text = strPostCd.Substring(0, 3)
                txtPostCD1_02.Text = strPostCd.Substring(3)
            End If

            strAdd = frmSA.gPrefecture & frmSA.gCity & frmSA.gTown
            If strAdd.Length <= txtAdd1_01.MaxLength Then
                txtAdd1_01.Text = strAdd
                txtAdd1_02.Text = ""
            Else
                txtAdd1_01.Text = strAdd.Substring(0, txtAdd1_01.MaxLength)
                txtAdd1_02.Text = strAdd.Substring(txtAdd1_01.MaxLength)
            End If
        End If
    End Sub
    ''' <summary>
    ''' 宛先指定ボタン
    ''' </summary>
    Private Sub btnSearch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch2.Click
        Dim ret As System.Windows.Forms.DialogResult
        Dim frmSA As frmSearchAddress
        Dim strPostCd As String = ""
        Dim strAdd As String = ""

        '子ウィンドウの表示
        frmSA = New frmSearchAddress()
        ret = frmSA.ShowDialog()

        If ret = Windows.Forms.DialogResult.OK Then
            ' This matches btnSearch1_Click but fills the second set of postcode and address
            ' boxes.
            strPostCd = frmSA.gPostCode.Replace("-", "")
            If strPostCd.Length <= 3 Then
                txtPostCD2_01.Text = strPostCd
                txtPostCD2_02.Text = ""
            Else
                txtPostCD2_01.Text = strPostCd.Substring(0, 3)
                txtPostCD2_02.Text = strPostCd.Substring(3)
            End If

            strAdd = frmSA.gPrefecture & frmSA.gCity & frmSA.gTown
            If strAdd.Length <= txtAdd2_01.MaxLength Then
                txtAdd2_01.Text = strAdd
                txtAdd2_02.Text = ""
            Else
                txtAdd2_01.Text = strAdd.Substring(0, txtAdd2_01.MaxLength)
                txtAdd2_02.Text = strAdd.Substring(txtAdd2_01.MaxLength)
            End If
        End If
    End Sub
    ''' <summary>
    ''' 編集中かどうかを表示するためのtextbox、デバッグに使う
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        ' TextChangeFlg is shown as its Boolean text.
        MsgBox(TextChangeFlg, MsgBoxStyle.OkOnly, Utilities.SoftwareName)
    End Sub

#Region "宛先テータブ"

    ''' <summary>
    ''' 宛先タブクリック時
    ''' </summary>
    Private Sub btnAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddress.Click
        ' When e is Nothing, the prompt is skipped and the switch is made directly. Otherwise the
        ' switch is made only on Yes.
        If e Is Nothing OrElse MessageBox.Show("住所録モードに切り換えますか？", Utilities.SoftwareName, System.Windows.Forms.MessageBoxButtons.YesNo) = DialogResult.Yes Then
        Else
            Exit Sub
        End If

        btnAddress.Enabled = False
        btnSeal.Enabled = True

        ' The inactive tab gets its alternate image, and the panels are aligned again before the
        ' address panel is raised.
        btnSeal.NormalImage = My.Resources.btnTabSeal_i
        pnlSeal.Location = New Point(pnlAddress.Location.X, pnlAddress.Location.Y)
        pnlAddress.BringToFront()
        btnAddress.BringToFront()
        btnSeal.BringToFront()
    End Sub

    ''' <summary>
    ''' 住所録リスト ダブルクリック
    ''' </summary>
    Private Sub lsvMemberDetails_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvMember.DoubleClick
        Dim selctedItem As ListView.SelectedListViewItemCollection
        selctedItem = Me.lsvMember.SelectedItems

        ' 編集モードへ
        mMode = 1
        ' The ID is read as the text of the second column of the first selected row.
        mMemberID = Integer.Parse(selctedItem.Item(0).SubItems(1).Text)

        ' 項目クリア
        Call TextBoxClear(0)

        ' 住所録編集
        mAddressEditFlg = Member_Edit(mMemberID)

        'データ取得に成功した場合、編集・削除ボタンを有効化
        If mAddressEditFlg Then
            ' The buttons are enabled only when Member_Edit reports success. mAddressEditFlg also
            ' controls the confirmation prompt in btnDelete_Click.
            btnDelete.Enabled = True
            btnSave.Enabled = True
        End If
        pnlModeImage.BackgroundImage = My.Resources.edit
        lblMode.Text = " 宛先の編集"

        ' The resets come after the record is loaded, so the loaded values do not count as user
        ' edits.
        TextModifiedReset()

        TextChangeFlg = False

    End Sub
#End Region

#Region "シールタブ"

    ''' <summary>
    ''' シールタブクリック時
    ''' </summary>
    Private Sub btnSeal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeal.Click
        ' When e is Nothing, the prompt is skipped. Otherwise the seal panel is raised only on
        ' Yes, and both tab buttons stay above it.
        If e Is Nothing OrElse MessageBox.Show("名前リストモードに切り換えますか？", Utilities.SoftwareName, System.Windows.Forms.MessageBoxButtons.YesNo) = DialogResult.Yes Then
        Else
            Exit Sub
        End If

        btnAddress.Enabled = True
        btnSeal.Enabled = False

        btnAddress.NormalImage = My.Resources.btnTabAddress_i
        pnlSeal.Location = New Point(pnlAddress.Location.X, pnlAddress.Location.Y)
        pnlSeal.BringToFront()
        btnAddress.BringToFront()
        btnSeal.BringToFront()
    End Sub

    ''' <summary>
    ''' シールリスト ダブルクリック
    ''' </summary>
    Private Sub lsvSealDetails_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvSeal.DoubleClick
        Dim selctedItem As ListView.SelectedListViewItemCollection
        selctedItem = Me.lsvSeal.SelectedItems

        ' 編集モードへ
        mMode = 1
        ' The seal ID is read the same way as the address ID, from the second column of the first
        ' selected row in lsvSeal.
        mSealID = Integer.Parse(selctedItem.Item(0).SubItems(1).Text)

        ' 項目クリア
        Call TextBoxClear(1)

        ' シール編集
        mSealEditFlg = Seal_Edit(mSealID)

        'データ取得に成功した場合、編集・削除ボタンを有効化
        If mSealEditFlg Then
            ' The buttons are enabled only when Seal_Edit succeeds, and mSealEditFlg controls the
            ' delete prompt.
            btnDelete_Seal.Enabled = True
            btnSave_Seal.Enabled = True
        End If
        pnlModeImage_Seal.BackgroundImage = My.Resources.edit
        lblSealMode.Text = " 名前シールの編集"

        TextModifiedReset()

        TextChangeFlg = False

    End Sub

#End Region

#End Region

#Region "その他"

    ''' <summary>
    ''' 入力変更の設定
    ''' </summary>
    Protected Function TextModifiedSetting(ByVal bool As Boolean) As Boolean
        ' The argument is ignored and True is returned every time.
        Return True
    End Function

    ''' <summary>
    ''' ラジオボタン選択時
    ''' </summary>
    Private Sub Radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPrivate.CheckedChanged, rdoCorporation.CheckedChanged

        ' Both radios share this handler, so it can run once for the radio being unchecked and
        ' once for the one being checked. Both runs read rdoPrivate, so they give the same labels
        ' and mMemberType.
        If rdoPrivate.Checked Then
            lblName.Text = "名前"
            lblNameKana.Text = "名前 ふりがな"
            lblExample.Text = "※山田　太郎 "
            lblExampleKana.Text = "※やまだ　たろう"
            lblBD.Text = "誕生日 "
            mMemberType = True
        Else
            lblName.Text = "法人名"
            lblNameKana.Text = "法人名 ふりがな"
            lblExample.Text = "※(株)Labelコーポ "
            lblExampleKana.Text = "※かぶしきがいしゃ  らべるこーぽ"
            lblBD.Text = "設立日 "
            mMemberType = False
        End If

    End Sub

    ''' <summary>
    ''' カラムヘッダをクリックした時にソート
    ''' </summary>
    Private Sub lsvMemberAll_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lsvMember.ColumnClick
        ' The clicked column index is passed to the list's Sorter with the ALL action.
        lsvMember.Sorter(e.Column, CustomListView.CustomListView.gTypeSortAction.ALL)
    End Sub
    Private Sub lsvSealAll_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lsvSeal.ColumnClick
        lsvSeal.Sorter(e.Column, CustomListView.CustomListView.gTypeSortAction.ALL)
    End Sub

#End Region

#Region "タブキーの処理"

    ''' <summary>
    ''' TextBoxで半角2文字入力でTabKey
    ''' </summary>
    Private Sub txtPostCD1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostCD1_01.KeyPress, txtPostCD2_01.KeyPress
        Dim textObj As ComTextBox.CustomTextBox = DirectCast(sender, ComTextBox.CustomTextBox)
        Dim strName As String

        Try
            ' In KeyPress the length is read before the pressed key changes the text. With two
            ' characters already present, any key except char codes 8 and 46 moves focus to the
            ' next control.
            If textObj.TextLength = 2 AndAlso Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> 46 Then
                Me.SelectNextControl(textObj, True, True, True, True)
            End If

            '2010.10.05　郵便番号クリア時に住所もクリアする処理
            If Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                strName = textObj.Name
                If strName = "txtPostCD1_01" Then
                    txtAdd1_01.Text = ""
                ElseIf strName = "txtPostCD2_01" Then
                    txtAdd2_01.Text = ""
                End If
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message & vbNewLine & "txtPostCD1_KeyPress:")
        End Try

    End Sub
    ''' <summary>
    ''' TextBoxでTabKey
    ''' </summary>
    Private Sub txtPostCD2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostCD2_02.KeyPress, txtPostCD1_02.KeyPress
        Dim textObj As ComTextBox.CustomTextBox = DirectCast(sender, ComTextBox.CustomTextBox)
        Dim strName As String

        Try
            '2010.10.05　郵便番号クリア時に住所もクリアする処理
            If Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                ' The second postcode boxes only do the clearing step, and neither code moves
                ' focus here.
                strName = textObj.Name
                If strName = "txtPostCD1_02" Then
                    txtAdd1_01.Text = ""
                ElseIf strName = "txtPostCD2_02" Then
                    txtAdd2_01.Text = ""
                End If
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message & vbNewLine & "txtPostCD1_KeyPress:")
        End Try

    End Sub
    ''' <summary>
    ''' TextBoxで半角4文字入力で郵便番号検索ボタンを押す
    ''' </summary>
    Private Sub txtPostCD2_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' When a second postcode box reaches four characters, the lookup for its pair runs. The
        ' click handler is called with the matching button as sender because that handler chooses
        ' its target by sender name.
        Dim textObj As ComTextBox.CustomTextBox = DirectCast(sender, ComTextBox.CustomTextBox)
        Try
            If textObj.TextLength = 4 Then
                Select Case sender.name
                    Case "txtPostCD1_02"
                        btnSearchPostCode_Click(btnSearchPostCode1, e)
                    Case "txtPostCD2_02"
                        btnSearchPostCode_Click(btnSearchPostCode2, e)
                End Select
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message & vbNewLine & "txtPostCD2_KeyUp:")
        End Try
    End Sub

#End Region

End Class
