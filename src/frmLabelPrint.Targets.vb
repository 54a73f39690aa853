Partial Public Class frmLabelPrint
    Inherits frmChild

#Region "フィールド定義"

#End Region

#Region "宛先管理変数"
    ' 宛先に関する情報

    ' 印刷中のプレビューのページ（0オリジン）

    ' 選択中の住所ラベル（0オリジン、負数の場合は「選択されていない」状態を表す）

#End Region

#Region "プレビューコントロール"
    ' プレビューにおいて、1枚のシールに対応する。
    ' シールの数だけコントロールを持つ。

#End Region

#Region "コントロール"

#End Region

#Region "プレビューの更新処理"

    ' プレビューを更新する
    Private Sub updatePreview()
        Dim target As DataRow = Nothing
        Dim idxCurrent As Integer = -1
        Dim idxStart, idxCount As Integer
        Dim memberType As mTypeLabel

        Try
            ' 初期設定前であればすぐに処理を抜ける
            If malcSamples Is Nothing Then
                ' The sample controls do not exist before setup, so there is nothing to draw.
                Return
            End If

            ' プレビューに表示すべきラベルの範囲を求める。
            idxStart = LabelCountInPage * cntPageCurrent
            ' idxCount is inclusive. With 12 labels per page, page 1 covers indices 12 through 23.
            idxCount = idxStart + LabelCountInPage - 1

            ' ページ数の表示内容を更新する
            lblPageCount.Text = String.Format("{0} / {1} ページ",
                                               cntPageCurrent + 1,
                                               Math.Max(1, cntPageAll))

            ' プレビューするラベルのそれぞれに対してループ
            For idxCurrent = idxStart To idxCount

                ' 対象となる「会員ID」と「会員区分」を探す
                target = Nothing
                ' This is reset every pass so a slot past the list end does not inherit the
                ' previous slot's member.
                memberType = mTypeLabel.TypeUnknown

                ' Slots past the end of the list get a Nothing row and TypeUnknown, so they render
                ' blank instead of keeping the previous page's text.
                If targetMemberInfo.Count > idxCurrent Then
                    ' findTargetData turns the stored InfoId into the DataRow that getAddressInfo
                    ' formats, and the type is read from the same entry so the row and its type
                    ' always match.
                    target = findTargetData(targetMemberInfo(idxCurrent))
                    memberType = targetMemberInfo(idxCurrent).Type
                End If

                ' フォントサイズを決定する
                If mTypeMode = mTypeLabel.TypeAddress Then
                    ' The absolute index is mapped to a slot on this page. With 12 labels per
                    ' page, index 27 on page 2 goes to slot 3.
                    malcSamples(idxCurrent Mod LabelCountInPage).gDefaultFontSize = _
                        intFontSizeForAddressLabel

                Else
                    ' Any mode other than TypeAddress takes the name-seal font size.
                    malcSamples(idxCurrent Mod LabelCountInPage).gDefaultFontSize = _
                        intFontSizeForNameSear
                End If

                ' 設定する
                malcSamples(idxCurrent Mod LabelCountInPage).gAddressInfo = getAddressInfo(target, memberType)
            Next idxCurrent

        Catch exp As System.Exception
            ' An exception stops the loop, and the remaining slots keep whatever they showed
            ' before.
            Console.WriteLine("frmLabelPrint: updatePreview (Exception) {0}", exp.Message)
            ' Only the message and stack trace go to the console; the caller gets no error and the
            ' preview is not redrawn again.
            Console.WriteLine("frmLabelPrint: updatePreview (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

#End Region

#Region "宛先処理"
    ' 管理する宛先を全員にする
    Private Sub setAllMembersToTarget()
        Dim lvi As ListViewItem

        Try
            ' 宛先リストをクリアする
            targetMemberInfo.Clear()

            ' プレビューは先頭ページに戻す
            cntPageCurrent = 0

            ' 選択中のラベルも解除する
            selectAddressLabelInPreview(Nothing)

            ' 「宛先」にするラベルに対してループ
            For Each lvi In lsvCurrent.Items
                ' findDataRowFromLvi gives the data row behind each list item for the current
                ' mode, so the rebuilt list follows lsvCurrent's display order: the Nth row shown
                ' becomes label N.
                With findDataRowFromLvi(lvi, mTypeMode)
                    ' Each entry stores the mode that was current when it was added, and
                    ' updatePreview later reads that stored type, not the current mode.
                    targetMemberInfo.Add(New InfoId(.Item("member_id"), mTypeMode))
                End With
            Next

            ' プレビュー更新
            updatePreview()

            ' 制御状態も更新
            updateControlStatus()

        Catch exp As System.Exception
            ' An exception part-way through the loop leaves targetMemberInfo cleared and only
            ' partly refilled, and neither the preview nor the control state is refreshed.
            Console.WriteLine("frmLabelPrint: setAllMembersToTarget (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: setAllMembersToTarget (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' 管理する宛先を選択したものにする
    Private Sub addSelectedMembersToTarget()
        Dim lvi As ListViewItem
        Dim iIndex As Integer

        Try
            ' 末尾の空白ラベルを宛先リストから取り除く
            For iIndex = targetMemberInfo.Count - 1 To 0 Step -1

                ' 「空白の住所ラベル」であれば取り除く
                If targetMemberInfo(iIndex).ID < 0 Then
                    ' Trailing blanks are dropped so the selected members go right after the last
                    ' real recipient. With entries [A, B, blank, blank], A and B stay and the new
                    ' members are added from index 2 onward.
                    targetMemberInfo.RemoveAt(iIndex)
                Else
                    ' The scan stops at the first real entry from the end, so blanks that sit
                    ' between recipients keep their place.
                    Exit For
                End If
            Next

            ' 「宛先」にするラベルに対してループ
            For Each lvi In lsvCurrent.SelectedItems
                ' Selected items are appended in SelectedItems order. The current page and the
                ' label selection are not reset here, unlike setAllMembersToTarget.
                With findDataRowFromLvi(lvi, mTypeMode)
                    targetMemberInfo.Add(New InfoId(.Item("member_id"), mTypeMode))
                End With
            Next

            ' プレビュー更新
            updatePreview()

            ' 制御状態も更新
            updateControlStatus()

        Catch exp As System.Exception
            ' A failed row lookup leaves the members added so far in the list, without a preview
            ' refresh.
            Console.WriteLine("frmLabelPrint: setSelectedMembersToTarget (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: setSelectedMembersToTarget (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' 選択した会員をラベルに上書きする
    Private Sub replaceMemberAtLabel()
        ' drTarget comes from the list's last selected item, so with several items selected only
        ' that one member is placed on the label.
        Dim drTarget As DataRow
        Dim idxSetTarget, iIndex As Integer

        Try
            ' 宛先リストから何も選択されていない場合にはすぐに処理を抜ける
            If lsvCurrent.SelectedItems.Count <= 0 Then
                ' With nothing chosen in the list there is no member to place, so the preview is
                ' left as it is.
                Return
            End If

            ' ラベルが選択されていない場合にはすぐに処理を抜ける
            If idxSelectLabel < 0 Then
                Return
            End If

            ' 選択したラベルに設定すべきメンバのインデックスを求める
            idxSetTarget = LabelCountInPage * cntPageCurrent + idxSelectLabel

            ' 空白のラベルまでを埋める
            For iIndex = targetMemberInfo.Count To idxSetTarget
                ' With 5 entries, 12 labels per page, page 1 and slot 2, idxSetTarget is 14:
                ' blanks are added for indices 5 through 14 and the assignment below overwrites
                ' index 14. When idxSetTarget is already below Count the loop does not run and the
                ' existing entry is replaced.
                targetMemberInfo.Add(New InfoId())
            Next

            ' データレコードを取得
            drTarget = findDataRowFromLvi(lsvCurrent.LastSelectedItem, mTypeMode)

            ' 該当する場所にコピーする
            targetMemberInfo(idxSetTarget) = New InfoId(drTarget.Item("member_id"), mTypeMode)

            ' プレビュー更新
            updatePreview()

        Catch exp As System.Exception
            ' A failure after padding leaves the added blanks in the list.
            Console.WriteLine("frmLabelPrint: replaceMemberAtLabel (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: replaceMemberAtLabel (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' 選択中のラベルに設定された宛先を削除します。
    Private Sub clearSpecifiedTarget(ByVal removeLabel As Boolean)
        Dim idxSetTarget As Integer
        Try

            ' ラベルが選択されていない場合にはすぐに処理を抜ける
            If idxSelectLabel < 0 Then
                Return
            End If

            ' 選択したラベルからメンバのインデックスを求める
            idxSetTarget = LabelCountInPage * cntPageCurrent + idxSelectLabel

            ' 選択中のアドレスラベルを解除する
            If idxSetTarget >= targetMemberInfo.Count Then
                ' A slot past the list end is already shown blank, so nothing changes and no
                ' redraw is done.
                Return
            Else
                ' idxSelectLabel is left unchanged, so after the redraw the same slot stays
                ' selected and shows either the next recipient (remove) or a blank label.
                If removeLabel Then
                    ' Removing shifts every later recipient forward one slot. Blanking keeps all
                    ' later positions unchanged.
                    targetMemberInfo.RemoveAt(idxSetTarget)
                Else
                    ' Blanking uses the same empty InfoId as the padding in replaceMemberAtLabel
                    ' and createNewPreviewPage.
                    targetMemberInfo(idxSetTarget) = New InfoId()
                End If
            End If

            ' プレビュー更新
            updatePreview()

            ' 制御状態を更新します。
            updateControlStatus()

        Catch exp As System.Exception
            Console.WriteLine("frmLabelPrint: replaceMemberAtLabel (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: replaceMemberAtLabel (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' 宛先を全て消去する
    Private Sub clearAllTargets()
        Try
            ' すべての宛先を消す
            targetMemberInfo.Clear()
            ' Page 0 is the only page of an empty list, so the preview returns there before
            ' redrawing.
            cntPageCurrent = 0

            ' 選択中のアドレスラベルを解除する
            selectAddressLabelInPreview(Nothing)

            ' プレビュー更新
            updatePreview()

            ' 制御状態を更新します。
            updateControlStatus()

        Catch exp As System.Exception
            Console.WriteLine("frmLabelPrint: clearAllTargets (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: clearAllTargets (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

#End Region

#Region "ページ送り処理"

    ' プレビューの最初のページへ移動する
    Private Sub moveToFirstPreviewPage()

        ' 移動できない場合にはすぐに処理を戻す
        If cntPageCurrent <= 0 Then
            ' On page 0 nothing changes, so the label selection is kept and no redraw is done.
            Exit Sub
        End If

        ' プレビューの最初のページへ移動する。
        cntPageCurrent = 0

        ' 選択中のアドレスラベルを解除する
        selectAddressLabelInPreview(Nothing)

        ' プレビューを更新する。
        updatePreview()

        ' 制御状態も更新
        updateControlStatus()
    End Sub

    ' 1ページ先のプレビューを表示する
    Private Sub moveToNextPreviewPage()
        Dim idxOnePageHead As Integer

        ' ラベル数の指定が異常な場合は遷移を行わない
        If LabelCountInPage <= 0 Then
            ' The page arithmetic below multiplies and divides by LabelCountInPage; with zero or
            ' less the page stays where it is.
            Exit Sub
        End If

        ' 次がないページであれば、シールを用意する
        If cntPageCurrent + 1 = cntPageAll Then
            ' Padding runs only when the current page is the last one counted by cntPageAll. On
            ' other pages the clamp below limits the move to the last page that holds an entry, or
            ' page 0 for an empty list.
            With targetMemberInfo
                ' The upper bound is inclusive, so the list grows to LabelCountInPage * cntPageAll
                ' + 1 entries. With 12 per page, cntPageAll at 2 and 20 entries, indices 20
                ' through 24 are added, Count becomes 25 and Ceiling(25 / 12) - 1 gives page 2.
                For idxOnePageHead = .Count To (LabelCountInPage * (cntPageAll))
                    .Add(New InfoId())
                Next
            End With
        End If

        ' プレビューの次ページを表示する。
        cntPageCurrent = Math.Max(Math.Min(cntPageCurrent + 1, _
                                  Math.Ceiling(targetMemberInfo.Count / LabelCountInPage) - 1), _
                                  0)

        ' 選択中のアドレスラベルを解除する
        selectAddressLabelInPreview(Nothing)

        ' プレビューを更新する。
        updatePreview()

        ' 制御状態も更新
        updateControlStatus()
    End Sub

    ' 1ページ前のプレビューを表示する
    Private Sub moveToPreviousPreviewPage()

        ' プレビューの前ページを表示する。
        cntPageCurrent = Math.Max(cntPageCurrent - 1, 0)

        ' 選択中のアドレスラベルを解除する
        selectAddressLabelInPreview(Nothing)

        ' プレビューを更新する。
        updatePreview()

        ' 制御状態も更新
        updateControlStatus()
    End Sub

    ' 最終ページのプレビューを表示する
    Private Sub moveToLastPreviewPage()

        ' 印刷可能ラベル数が 0 の場合には、移動処理を実施しない。
        If LabelCountInPage <= 0 Then
            ' Ceiling(Count / LabelCountInPage) - 1 is the last page holding an entry: 25 entries
            ' at 12 per page give page 2, 24 give page 1, and an empty list gives -1, which
            ' Math.Max raises to 0.
            Exit Sub
        End If

        ' プレビューの最終ページを表示する。
        cntPageCurrent = Math.Max(Math.Ceiling(targetMemberInfo.Count / LabelCountInPage) - 1, 0)

        ' 選択中のアドレスラベルを解除する
        selectAddressLabelInPreview(Nothing)

        ' プレビューを更新する。
        updatePreview()

        ' 制御状態も更新
        updateControlStatus()
    End Sub

#End Region

#Region "ラベルの追加"

    ' 新しいページを追加する
    Private Sub createNewPreviewPage()

        ' 印刷可能ラベル数が 0 の場合には、ラベルを追加せずに処理を抜ける。
        If LabelCountInPage <= 0 Then
            Exit Sub
        End If

        ' 追加（空白）する。
        With targetMemberInfo
            ' The list is padded with blanks to the last slot of page cntPageAll. With 12 per
            ' page, cntPageAll at 2 and 20 entries, indices 20 through 35 are added. The current
            ' page does not change.
            For idxCurrent As Integer = .Count To LabelCountInPage * (cntPageAll + 1) - 1
                ' When the list already reaches the last slot of page cntPageAll, nothing is added
                ' and only the redraw and control update run.
                .Add(New InfoId())
            Next
        End With

        ' プレビューを更新する。
        updatePreview()

        ' 制御状態も更新
        updateControlStatus()
    End Sub

#End Region

#Region "選択処理"

    ' プレビュー画面中で選択された住所のラベルを選択する
    ' 「Nothing」を指定した場合には選択を解除する
    Private Sub selectAddressLabelInPreview(selectedLabel As AddressLabelControl)
        Try
            ' プレビューのすべてのラベルに対して順に処理を行う。
            If Not malcSamples Is Nothing Then
                ' Every preview control is reset to white with the normal text colour before the
                ' new selection is applied, so at most one label ends up highlighted.
                For Each alcCurrent As AddressLabelControl In malcSamples
                    ' The normal text colour is taken from lblForeColor's ForeColor.
                    alcCurrent.BackColor = Color.White
                    alcCurrent.gStringColor = lblForeColor.ForeColor
                Next
            End If

            ' １行目
            alcLabel01.BackColor = Color.White
            ' The twelve named labels, two per row, are reset too; this part runs even when
            ' malcSamples is Nothing.
            alcLabel07.BackColor = Color.White

            ' ２行目
            alcLabel02.BackColor = Color.White
            alcLabel08.BackColor = Color.White

            ' ３行目
            alcLabel03.BackColor = Color.White
            alcLabel09.BackColor = Color.White

            ' ４行目
            alcLabel04.BackColor = Color.White
            alcLabel10.BackColor = Color.White

            ' ５行目
            alcLabel05.BackColor = Color.White
            alcLabel11.BackColor = Color.White

            ' ６行目
            alcLabel06.BackColor = Color.White
            alcLabel12.BackColor = Color.White

            ' パラメータ検査
            If selectedLabel Is Nothing Then
                ' Clearing exits here without calling updateControlStatus. The page-move and clear
                ' callers call it themselves afterwards.
                idxSelectLabel = -1
                Exit Sub
            End If

            ' 選択状態の遷移を行う
            If idxSelectLabel = CInt(selectedLabel.Tag) Then
                ' 選択中のアドレスラベルを選択した場合には、選択を解除。
                idxSelectLabel = -1
            Else
                ' 選択したアドレスラベルを選択状態にする。
                selectedLabel.BackColor = Color.FromArgb(51, 153, 255)
                ' Selected text is white on the blue highlight. Clicking the already selected
                ' label takes the other branch, so after the reset above no label stays
                ' highlighted.
                selectedLabel.gStringColor = Color.White
                ' idxSelectLabel is the page-relative slot, not an index into targetMemberInfo.
                idxSelectLabel = selectedLabel.Tag
            End If

            ' 制御状態の設定
            updateControlStatus()

        Catch exp As System.Exception
            Console.WriteLine("frmLabelPrint: selectAddressLabelInPreview (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: selectAddressLabelInPreview (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' プレビューで選択したラベルに対する情報の内容を一覧でも選択する
    Private Sub selectMemberFromPreview()
        Dim idxLabel As Integer
        Dim drSelectMember As DataRow
        ' lviSelectMember is the lsvCurrent item for the label's member; the list selection is
        ' cleared and set to this item alone before selectPerson runs.
        Dim lviSelectMember As ListViewItem

        Try
            ' ラベルが未選択の場合には現時点で取り組み中の処理を終える。
            If idxSelectLabel < 0 Then
                Return
            End If

            ' 要求されたラベルの位置を求める
            idxLabel = LabelCountInPage * cntPageCurrent + idxSelectLabel

            ' ラベルが空白の場合には処理を抜ける
            If idxLabel >= targetMemberInfo.Count Then
                Return
            End If

            ' 宛先の内容が変更されている可能性がある場合には対応の可否を確認する。
            If TextChangeFlg AndAlso MessageBox.Show("宛先の編集中です。" & vbCrLf & "編集内容を保存しないまま操作を実行しますか？", Utilities.SoftwareName, _
                                                     MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then
                ' Any answer but Yes leaves the edits, TextChangeFlg and the list selection
                ' untouched.
                Return
            End If
            ' The flag is cleared only after the user has agreed to discard the edits.
            TextChangeFlg = False

            ' 選択する対象の「会員ID」を求める。
            drSelectMember = findTargetData(targetMemberInfo(idxLabel))

            ' 対応するメンバの ListViewItem オブジェクトを取得する。
            lviSelectMember = findListViewItem(drSelectMember.Item("member_id"), mTypeMode)

            ' マスコミ全員の選択状態をクリア
            lsvCurrent.SelectedItems.Clear()

            ' マスコミ全員を選択する。
            lsvCurrent.SelectItem(lviSelectMember)

            ' ラベルが選択された際の処理を実施
            Call selectPerson(False)

        Catch exp As System.Exception
            ' A failure after the prompt ends here with TextChangeFlg already cleared.
            Console.WriteLine("frmLabelPrint: selectMemberFromPreview (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: selectMemberFromPreview (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' 「先頭」のメンバーを選択する
    Private Sub selectFirstPerson()
        Dim lsvSource As CustomListView.CustomListView = Nothing

        Try
            ' Stepping uses the full source list for the mode, not lsvCurrent.
            If mTypeMode = mTypeLabel.TypeAddress Then
                lsvSource = lsvMemberAll
            Else
                ' Any mode other than TypeAddress uses lsvGoodsAll.
                lsvSource = lsvGoodsAll
            End If

            ' マスコミ全員の選択状態をクリア
            lsvSource.SelectedItems.Clear()

            ' 先頭のものを選択する。
            If lsvSource.Items.Count >= 1 Then
                ' With an empty list nothing is selected, but selectPerson still runs.
                lsvSource.SelectItem(lsvSource.Items(0))
            End If

            ' ラベルが選択された際の処理を実施
            Call selectPerson(False)

        Catch exp As System.Exception
            Console.WriteLine("frmLabelPrint: selectFirstPerson (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: selectFirstPerson (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' 「１つ前」のメンバーを選択する
    Private Sub selectPreviousPerson()
        Dim lsvSource As CustomListView.CustomListView = Nothing
        Dim lviSelect As ListViewItem

        Try
            If mTypeMode = mTypeLabel.TypeAddress Then
                lsvSource = lsvMemberAll
                ' The current item is found through mMemberId, not through the list's own
                ' selection.
                lviSelect = findListViewItem(mMemberId, mTypeLabel.TypeAddress)

            Else
                lsvSource = lsvGoodsAll
                ' In this branch the lookup always uses TypeName, whatever other value mTypeMode
                ' holds.
                lviSelect = findListViewItem(mMemberId, mTypeLabel.TypeName)
            End If

            ' マスコミ全員の選択状態をクリア
            lsvSource.SelectedItems.Clear()

            ' １つ前のものを選択する。
            If Not lviSelect Is Nothing AndAlso lviSelect.Index >= 1 Then
                ' With the current item at index 1, item 0 is selected. At index 0, or when
                ' lviSelect is Nothing, the selection stays cleared and selectPerson runs with
                ' nothing selected.
                lsvSource.SelectItem(lsvSource.Items(lviSelect.Index - 1))
            End If

            ' ラベルが選択された際の処理を実施
            Call selectPerson(False)

        Catch exp As System.Exception
            Console.WriteLine("frmLabelPrint: selectPreviousPerson (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: selectPreviousPerson (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' 「１つ後」のメンバーを選択する
    Private Sub selectNextPerson()
        Dim lsvSource As CustomListView.CustomListView = Nothing
        Dim lviSelect As ListViewItem
        ' -1 means no item is to be selected.
        Dim idxNext As Integer = -1

        Try
            If mTypeMode = mTypeLabel.TypeAddress Then
                lsvSource = lsvMemberAll
                lviSelect = findListViewItem(mMemberId, mTypeLabel.TypeAddress)
            Else
                lsvSource = lsvGoodsAll
                lviSelect = findListViewItem(mMemberId, mTypeLabel.TypeName)
            End If

            ' マスコミ全員の選択状態をクリア
            lsvSource.SelectedItems.Clear()

            ' 「１つ後」のものを選択する。
            If mMemberId < 0 AndAlso lsvSource.Items.Count >= 1 Then
                ' 全員がアイテムに登録されていない状況で、最初から選択中（他の画面から住所録へ画面遷移してきた状態）の場合
                idxNext = 0

            ElseIf Not lviSelect Is Nothing AndAlso lviSelect.Index < (lsvSource.Items.Count - 1) Then
                ' 現在選択中のアイテムが存在しており、かつ、そのインデックスが末尾でない場合
                idxNext = lviSelect.Index + 1
            End If

            ' With 5 items and the current one at index 4, neither branch sets idxNext, so the
            ' list is left with no selection. A negative mMemberId always starts from item 0, even
            ' when lviSelect was found.
            If idxNext >= 0 Then
                lsvSource.SelectItem(lsvSource.Items(idxNext))
            End If

            ' ラベルが選択された際の処理を実施する。
            Call selectPerson(False)

        Catch exp As System.Exception
            Console.WriteLine("frmLabelPrint: selectNextPerson (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: selectNextPerson (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' 「末尾」を選択する
    Private Sub selectEndPerson()
        Dim lsvSource As CustomListView.CustomListView = Nothing
        Dim lviSelect As ListViewItem

        Try
            If mTypeMode = mTypeLabel.TypeAddress Then
                lsvSource = lsvMemberAll
                lviSelect = findListViewItem(mMemberId, mTypeLabel.TypeAddress)
            Else
                lsvSource = lsvGoodsAll
                lviSelect = findListViewItem(mMemberId, mTypeLabel.TypeName)
            End If

            ' マスコミ全員の選択状態をクリア
            lsvSource.SelectedItems.Clear()

            ' 末尾のものを選択する。
            If lsvSource.Items.Count >= 1 Then
                ' The last item is selected whatever the current member is.
                lsvSource.SelectItem(lsvSource.Items(lsvSource.Items.Count - 1))
            End If

            ' ラベルが選択された際の処理を実施
            Call selectPerson(False)

        Catch exp As System.Exception
            Console.WriteLine("frmLabelPrint: selectEndPerson (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: selectEndPerson (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

    ' カーソル位置のメンバーを選択する
    Private Sub selectCursorPerson()
        ' CurrentCursor is used as an index into lsvCurrent.Items; an index out of range throws,
        ' the catch below logs it, and selectPerson is not called.
        Try
            ' カーソル位置と同じものを選択する。
            lsvCurrent.SelectItem(lsvCurrent.Items(lsvCurrent.CurrentCursor))

            ' ラベルが選択された際の処理を実施
            Call selectPerson(False)

        Catch exp As System.Exception
            Console.WriteLine("frmLabelPrint: selectCursorPerson (Exception) {0}", exp.Message)
            Console.WriteLine("frmLabelPrint: selectCursorPerson (Exception) {0}", exp.StackTrace)
        End Try
    End Sub

#End Region

End Class
