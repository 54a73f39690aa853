' Event handlers for the label-printing form. Load prepares the address and goods lists, the paper
' name, the fixed layout and the edition-specific controls, and it clears the initializing flag
' only near the end. mTypeMode selects which list and which search dialog the shared handlers act
' on. The handlers edit the target list and move through the preview pages by calling helper
' methods. They read the font, color and option controls when opening the print preview.
' SizeChanged and the two scrollbars together scroll a fixed-size content panel inside a smaller
' viewport.
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Math
Imports System.String
Imports System.ComponentModel

Partial Public Class frmLabelPrint
    Inherits frmChild

#Region " プロパティ定義 "

    ''' <summary>
    ''' 全ページ数を取得します。
    ''' </summary>
    Private ReadOnly Property cntPageAll() As Integer
        Get
            ' Max(1, ...) gives at least one page even with no targets, and "/" divides as
            ' floating point before Ceiling rounds up; e.g. 13 targets at 12 per page gives
            ' Ceiling(1.083) = 2, and 0 targets gives 1.
            Return CInt(Ceiling(Max(1, targetMemberInfo.Count) / LabelCountInPage))
        End Get
    End Property

    ''' <summary>
    ''' Returns the member list in address mode and the goods list in every other mode, so the move,
    ''' select and clear handlers work on whichever list the current mode shows.
    ''' </summary>
    Private ReadOnly Property lsvCurrent() As CustomListView.CustomListView
        Get
            Dim lsvTmp As CustomListView.CustomListView
            lsvTmp = lsvMemberAll
            If mTypeMode <> mTypeLabel.TypeAddress Then
                lsvTmp = lsvGoodsAll
            End If

            Return lsvTmp
        End Get
    End Property

#End Region

#Region " フォームイベント "

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    Private Sub frmLabelPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim blnPrintPaperSelected As Boolean = False
        Dim blnSampleScalable As Boolean = False
        Dim grLabel As Graphics = Nothing

        ' Paired with ResumeLayout at the end, so the many control moves and removals below are
        ' laid out once instead of after each change.
        Me.SuspendLayout()

        'システムで使用するテーブルのクリーンアップ
        cleanupNewMembers()
        'フォントコンボボックスの設定
        setupFontNameComboBox()

        '一覧の表示
        SetData_lsvMemberAll()
        SetData_lsvGoodsAll()

        '用紙情報の更新
        lblSheetType.Text = ""
        ' This placeholder stays when mPrintCurrentPaper is negative, meaning no paper has been
        ' chosen.
        lblSheetName.Text = "(用紙を選択してください)"
        If mPrintCurrentPaper >= 0 Then
            lblSheetType.Text = mPrintSheetType
            lblSheetName.Text = mPrintSheetName

            '用紙名を刻む
            grLabel = lblSheetName.CreateGraphics()
            Dim strName As String = mPrintSheetName
            Dim sizeName As SizeF = grLabel.MeasureString(strName, lblSheetName.Font)

            ' Drops one trailing character at a time until the text measures 200 pixels or less,
            ' or is empty; e.g. a name measuring 230 px is shortened until it fits, then shown
            ' with "..." appended.
            Do While sizeName.Width > 200 AndAlso strName.Length > 0
                strName = strName.Substring(0, strName.Length - 1)
                sizeName = grLabel.MeasureString(strName, lblSheetName.Font)
            Loop
            ' The ellipsis is added only when characters were actually removed; a name that
            ' already fits is left as set above.
            If strName IsNot Nothing AndAlso strName.Length < mPrintSheetName.Length Then
                lblSheetName.Text = strName & "..."
            End If
        End If

        ' The first load sets up the list view layouts; later loads of the same form only recolor
        ' the existing items, and clearing firstLoad makes the setup run once.
        If firstLoad Then
            lsvMemberAll.Set_ListView()
            lsvGoodsAll.Set_ListView()
            firstLoad = False
        Else
            ''再描画
            updateListViewItemColor()
            updateListGoodsItemColor()
        End If

        mfrmSearchForAddress.SetForLabelPrintEx_New(btnMainSearch)
        mfrmSearchForGoods.SetForLabelPrintExForGoods_New(btnMainSearch)

        ' The Tag of each cursor button holds its move type, so btnMove_Click can pass sender.Tag
        ' straight to StandardMoveRecord and serve all four buttons.
        btnEnd.Tag = CustomListView.CustomListView.gTypeMoveCursor.MoveTypeEnd
        btnFirst.Tag = CustomListView.CustomListView.gTypeMoveCursor.MoveTypeHome
        btnNext.Tag = CustomListView.CustomListView.gTypeMoveCursor.MoveTypeDown
        btnPrevious.Tag = CustomListView.CustomListView.gTypeMoveCursor.MoveTypeUp

        setupForm() '初期化

        Me.btnModeGoods.NormalImage = My.Resources.Resources.btnTabNameSeal_i
        Me.btnModeGoods.BringToFront()

        setupFontSizeComboBox()

        updateControlStatus()

        '初期フォーカス
        Me.ActiveControl = lsvMemberAll

        ' Cleared only after the lists, combo boxes and control states have been set up.
        mboolInitializing = False

        '個人情報更新
        lblPersonNm.Text = ""

        '用紙が選択されている場合は、サンプルと拡大縮小を表示
        blnPrintPaperSelected = mPrintPaperSelected
        ' The sample appears whenever a paper is selected, but the scale buttons and labels also
        ' need mSampleScalable.
        alcSample.Visible = blnPrintPaperSelected
        blnSampleScalable = blnPrintPaperSelected AndAlso mSampleScalable
        btnSampleScaleUp.Visible = blnSampleScalable
        btnSampleScaleDown.Visible = blnSampleScalable
        btnSampleScaleUpS.Visible = blnSampleScalable
        btnSampleScaleDownS.Visible = blnSampleScalable
        lblSampleScaleBar.Visible = blnSampleScalable
        lblSampleScaleChange.Visible = blnSampleScalable
        lblSampleScale.Visible = blnSampleScalable
        pnlSampleScale.Visible = blnSampleScalable

        ' Controls.Contains checks only direct children, and adding pnlBase to pnlBaseBack takes
        ' it out of the form's own collection, so this reparenting and button placement runs only
        ' on the first load. The mode and print buttons go inside pnlBase so they scroll with it.
        If Me.Controls.Contains(Me.pnlBase) = True Then
            pnlBaseBack.Controls.Add(Me.pnlBase)
            Me.pnlBase.Location = New Point(0, 0)
            Me.pnlBase.Controls.AddRange(New Control() {Me.btnModeAddress, Me.btnModeGoods, Me.Panel3, Me.btnPrint, Me.btnPreview, Me.btnSaveTargets, Me.btnLoadTargets})
            Me.Panel3.Location = New Point(0, 49)
            Me.btnModeAddress.Location = New Point(0, 15)
            Me.btnModeGoods.Location = New Point(308, 15)
            Me.btnPrint.Location = New Point(724, 2)
            Me.btnPreview.Location = New Point(788, 2)
            Me.btnSaveTargets.Location = New Point(852, 2)
            Me.btnLoadTargets.Location = New Point(916, 2)
        End If

        ' 基本版の処理
        If Not lblForeColor.Parent Is Nothing Then
            ' The Basic edition removes the color, goods-mode, arrangement, spacing and new-entry
            ' controls and three panels. It then forces black text, no normal arrangement and both
            ' spacing options on. The update calls make the label output follow these fixed values
            ' even though the controls are gone.
            If ProductType = ProductTypes.Basic Then
                lblForeColor.Parent.Controls.Remove(lblForeColor)

                lblForeColorFrame.Parent.Controls.Remove(lblForeColorFrame)

                btnModeGoods.Parent.Controls.Remove(btnModeGoods)

                chkNormalArrange.Parent.Controls.Remove(chkNormalArrange)
                chkSpaceName.Parent.Controls.Remove(chkSpaceName)
                chkSpacePostfix.Parent.Controls.Remove(chkSpacePostfix)

                btnMainNew.Parent.Controls.Remove(btnMainNew)
                Panel10.Left = 388
                Panel10.BringToFront()
                Panel16.Parent.Controls.Remove(Panel16)
                Panel17.Parent.Controls.Remove(Panel17)
                Panel18.Parent.Controls.Remove(Panel18)

                lblForeColor.ForeColor = Color.Black
                chkNormalArrange.Checked = False
                chkSpaceName.Checked = True
                chkSpacePostfix.Checked = True

                updateStringColor()
                updateNormalArrange()
                updateSpaceName()
                updateSpacePostfix()
            End If
        End If

        Me.ResumeLayout()
        ' Reset last so that check-box and text changes made during setup do not count as unsaved
        ' edits for the warning in btnMainNew_Click.
        TextChangeFlg = False
    End Sub

#End Region

#Region " プレビュー "

    Private Sub frmLabelPrint_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextChangeFlg = False
        fShown = True

        CheckPaperSelected()
        ' Windows raises Shown after the show, once frmMain's own CheckPaperSelected has passed;
        ' Mono raises it inside Show, before that call, so fShown waits for the message loop to
        ' keep that call from warning a second time.
        fShown = False
        ' BeginInvoke queues the lambda on the form's message loop, so fShown becomes True only
        ' after the code that raised Shown has returned.
        BeginInvoke(New MethodInvoker(Sub() fShown = True))
    End Sub

    ''' <summary>
    ''' フォームのサイズが変更されたとき、プレビューのレイアウトを再設定
    ''' </summary>
    Private Sub frmLabelPrint_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Dim heightDif As Integer
        Dim widthDif As Integer

        ' The layout works from a fixed content size of 995 x 812 inside pnlBaseBack and a form
        ' size of 1160 x 876. A scrollbar's range is how far the form falls short of that size.
        setupPreviewLabels()

        '縦スクロールバーの設定
        heightDif = 876 - Me.Height
        If heightDif > 0 Then
            vscrBase.Minimum = 0
            vscrBase.Maximum = heightDif
        Else
            pnlBaseBack.Height = 812
        End If
        vscrBase.Visible = heightDif > 0

        '横スクロールバーの設定
        widthDif = 1160 - Me.Width
        If widthDif > 0 Then
            hscrBase.Minimum = 0
            hscrBase.Maximum = widthDif
        Else
            pnlBaseBack.Width = 995
        End If
        hscrBase.Visible = widthDif > 0

        ' A visible horizontal bar takes height from the viewport, so vertical overflow is worked
        ' out again against the 812 content height. The vertical bar can become necessary even
        ' when the form height alone did not need it.
        If hscrBase.Visible Then
            pnlBaseBack.Height = Me.Height - 68 - hscrBase.Height
            vscrBase.Height = pnlBaseBack.Height
            heightDif = 812 - vscrBase.Height
            If heightDif > 0 Then
                vscrBase.Minimum = 0
                vscrBase.Maximum = heightDif
            End If
            vscrBase.Visible = heightDif > 0
        Else
            pnlBaseBack.Height = Me.Height - 68
        End If

        ' Likewise, a visible vertical bar narrows the viewport to Width - 165, and horizontal
        ' overflow is checked again against the 995 content width.
        If vscrBase.Visible Then
            pnlBaseBack.Width = Me.Width - 165
            hscrBase.Width = pnlBaseBack.Width
            widthDif = 995 - hscrBase.Width
            If widthDif > 0 Then
                hscrBase.Minimum = 0
                hscrBase.Maximum = widthDif
            End If
            hscrBase.Visible = widthDif > 0
        End If

        vscrBase.Height = pnlBaseBack.Height
        hscrBase.Width = pnlBaseBack.Width

        ' With LargeChange 1 the highest reachable Value equals Maximum, so scrolling to the end
        ' shows exactly the overflow amount and no more.
        vscrBase.LargeChange = 1
        hscrBase.LargeChange = 1

        vscrBase.Location = New Point(pnlBaseBack.Right, pnlBaseBack.Top)
        vscrBase.Height = pnlBaseBack.Height
        hscrBase.Location = New Point(pnlBaseBack.Left, pnlBaseBack.Bottom)
        hscrBase.Width = pnlBaseBack.Width
        ' Every resize returns both bars and the content panel to the origin, discarding the
        ' previous scroll position.
        vscrBase.Value = 0
        hscrBase.Value = 0
        pnlBase.Top = 0
        pnlBase.Left = 0
    End Sub

    Private Sub vscrBase_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vscrBase.ValueChanged
        ' Scrolling moves the content the opposite way; e.g. a value of 100 places pnlBase at Top
        ' -100, showing the part 100 pixels down.
        pnlBase.Top = 0 - vscrBase.Value
    End Sub

    Private Sub hscrBase_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hscrBase.ValueChanged
        pnlBase.Left = 0 - hscrBase.Value
    End Sub

#End Region

#Region " 検索ボタンイベント "

    ''' <summary>
    ''' 検索ボタンクリック時
    ''' </summary>
    Private Sub btnMainSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainSearch.Click
        ' Starts as Cancel so that any result other than OK or Abort leaves the list unchanged.
        Dim dr As DialogResult = Windows.Forms.DialogResult.Cancel

        '検索フォームの表示
        If mTypeMode = mTypeLabel.TypeAddress Then
            dr = mfrmSearchForAddress.ShowDialog()
        Else
            dr = mfrmSearchForGoods.ShowDialog()
        End If

        ' OK and Abort both reload the current list from the dialog's ResultDataTable, and any
        ' other result returns without touching the list or preview.
        Select Case dr
            'OK、または中止の時
            Case Windows.Forms.DialogResult.OK, Windows.Forms.DialogResult.Abort
                '以下の処理を行う
            Case Else
                Exit Sub
        End Select
        ' The cursor is moved to the top before reloading, and the preview and postcode hyphen
        ' display are refreshed to match the new list.
        If mTypeMode = mTypeLabel.TypeAddress Then
            '再表示
            lsvMemberAll.CurrentCursor = 0
            SetData_lsvMemberAll(, mfrmSearchForAddress.ResultDataTable)
        Else
            '再表示
            lsvGoodsAll.CurrentCursor = 0
            SetData_lsvGoodsAll(, mfrmSearchForGoods.ResultDataTable)
        End If
        updatePreview()
        updateHyphenInPostCode()
    End Sub
#End Region

#Region " ボタンイベント "

    ''' <summary>
    ''' リストビューのカーソルを移動する
    ''' </summary>
    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnNext.Click, btnEnd.Click, btnFirst.Click, btnPrevious.Click
        ' Does nothing on an empty list. Tag is read late-bound from sender, which must be one of
        ' the four cursor buttons wired below.
        If lsvCurrent.Items.Count <= 0 Then Exit Sub
        lsvCurrent.StandardMoveRecord(sender.tag)
        selectCursorPerson()
    End Sub

    ''' <summary>
    ''' アドレスラベル情報を保存します。
    ''' </summary>
    Private Sub btnMainSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainRegister.Click
        ' After saving, the modified flags are reset, so creating a new entry afterwards raises no
        ' unsaved-edit warning.
        saveAddressLabelInfo()
        Me.ActiveControl = lsvMemberAll

        ' 更新フラグのリセット
        TextModifiedReset()
        TextChangeFlg = False
    End Sub

    ''' <summary>
    ''' アドレスラベル情報を削除します。
    ''' </summary>
    Private Sub btnMainDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainDelete.Click
        deleteAddressLabelInfo()
        Me.ActiveControl = lsvMemberAll
    End Sub

    ''' <summary>
    ''' 一時アドレスラベル情報を登録します。
    ''' </summary>
    Private Sub btnMainNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainNew.Click
        ' Asks twice: first only when edits are pending, then always to confirm that the new entry
        ' is temporary. Declining either question changes nothing.
        If TextChangeFlg Then
            If MessageBox.Show("宛先の編集中です。" & System.Environment.NewLine & _
                                "編集内容を保存しないまま「宛先を作る」を実行しますか？", _
                    SoftwareName, MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If

        If MessageBox.Show("新規宛先を作成します。" & System.Environment.NewLine & _
                            "入力後、保存ボタンを実行すると住所リストに追加されますが、" & System.Environment.NewLine & _
                            "この操作は一時的な宛先作成であり、住所録には保存されません。" & System.Environment.NewLine & _
                            "別の画面へ移動したり、画面を閉じるとデータは消去されます。" & System.Environment.NewLine & _
                            "繰り返し使用する宛先は「住所録」に登録することをお勧めします。" _
                , SoftwareName, MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        ' The temporary entry is deleted before createTempAddressLabelInfo builds a new one, then
        ' item colors are refreshed and the edit flags are cleared.
        deleteTempAddressLabelInfo()

        createTempAddressLabelInfo()
        updateListViewItemColor()

        TextModifiedReset()
        TextChangeFlg = False
    End Sub

    ''' <summary>
    ''' 全てのメンバーをラベルシートに追加する。
    ''' </summary>
    Private Sub btnTargetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' After every member is added, the list selection is cleared.
        setAllMembersToTarget()
        lsvCurrent.SelectedIndices.Clear()
    End Sub

    ''' <summary>
    ''' 選択されているメンバーを末尾に追加する。
    ''' </summary>
    Private Sub btnTargetSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetSelected.Click
        addSelectedMembersToTarget()
        ' Shows the last preview page, where the newly appended members are placed.
        moveToLastPreviewPage()
    End Sub

    ''' <summary>
    ''' 選択されているメンバーを、現在の位置に置き換える。
    ''' </summary>
    Private Sub btnTargetReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetReplace.Click
        replaceMemberAtLabel()
    End Sub

    ''' <summary>
    ''' ラベルシートの全要素をクリアする。
    ''' </summary>
    Private Sub btnTargetClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetClear.Click
        ' The whole target list is cleared only after a Yes; the list selection is cleared too.
        If MessageBox.Show("ラベルシートの内容を全てクリアしますか？", SoftwareName, _
                            MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        clearAllTargets()
        lsvCurrent.SelectedIndices.Clear()
    End Sub

    ''' <summary>
    ''' プレビューの先頭ページへ移動。
    ''' </summary>
    Private Sub btnPageFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageFirst.Click
        moveToFirstPreviewPage()
    End Sub

    ''' <summary>
    ''' プレビューの次のページへ。
    ''' </summary>
    Private Sub btnPageNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageNext.Click
        moveToNextPreviewPage()
    End Sub

    ''' <summary>
    ''' プレビューの前のページへ。
    ''' </summary>
    Private Sub btnPagePrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagePrevious.Click
        moveToPreviousPreviewPage()
    End Sub

    ''' <summary>
    ''' プレビューの最後のページへ移動。
    ''' </summary>
    Private Sub btnPageLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageLast.Click
        moveToLastPreviewPage()
    End Sub

    ''' <summary>
    ''' プレビューの新規ページへ移動。
    ''' </summary>
    Private Sub btnPageNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageNew.Click
        createNewPreviewPage()
    End Sub

    ''' <summary>
    ''' ラベルの印刷。
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Printing needs a selected paper. mboolPrintForPreview is set False so printLabelSheet
        ' runs as a real print.
        If Not mPrintPaperSelected Then
            MessageBox.Show("用紙が設定されていません。" & System.Environment.NewLine & _
                "用紙設定画面で用紙を選択してください。", SoftwareName)
            Exit Sub
        End If
        mboolPrintForPreview = False
        printLabelSheet()
        Return
    End Sub

    ''' <summary>
    ''' プレビューを表示する
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim l_addresses As List(Of AddressLabelControl.AddressInfo)
        Dim l_frmPreview As frmPreview
        Dim l_intEntryMax As Integer
        Dim lngCnt As Integer

        '用紙が選択されていない場合はエラー
        If Not mPrintPaperSelected Then
            MessageBox.Show("用紙が設定されていません。" & System.Environment.NewLine & _
                "用紙設定画面で用紙を選択してください。", SoftwareName)
            Exit Sub
        End If

        '印刷されるアイテムの数には制限がある
        l_intEntryMax = getMaxItemEntry()

        'データの生成
        l_addresses = New List(Of AddressLabelControl.AddressInfo)
        ' The entry limit is checked only at page boundaries, so a page is never cut partway. With
        ' 12 per page and a limit of 24, 30 targets stop at index 24, giving 24 entries. With a
        ' limit of 20 the check at 12 passes and the loop stops at 24, so a whole page past the
        ' limit is still kept.
        For lngCnt = 0 To targetMemberInfo.Count - 1
            '上限を超える数のデータは追加しない。
            If lngCnt > 0 AndAlso lngCnt Mod LabelCountInPage = 0 Then
                If lngCnt >= l_intEntryMax Then
                    Exit For
                End If
            End If
            l_addresses.Add(getAddressInfo(findTargetData(targetMemberInfo(lngCnt)), targetMemberInfo(lngCnt).Type))
        Next lngCnt

        'プレビューフォームを表示する
        l_frmPreview = New frmPreview
        l_frmPreview.Addresses = l_addresses
        l_frmPreview.gFontName = mstrFontName
        l_frmPreview.gFontSize = msingleFontSize
        ' A font size of zero or less stands for the default, which depends on the mode: the
        ' address-label size or the name-seal size.
        If msingleFontSize <= 0 Then
            If mTypeMode = mTypeLabel.TypeAddress Then
                l_frmPreview.gFontSize = intFontSizeForAddressLabel
            Else
                l_frmPreview.gFontSize = intFontSizeForNameSear
            End If
        End If
        l_frmPreview.gShowHyphenInPostCode = chkShowHyphenInPostCode.Checked
        l_frmPreview.gSpaceName = chkSpaceName.Checked
        l_frmPreview.gSpacePostfix = chkSpacePostfix.Checked
        l_frmPreview.gPrintDirection = chkChangeDirection.Checked
        l_frmPreview.gNormalArrange = chkNormalArrange.Checked
        l_frmPreview.gStringColor = lblForeColor.ForeColor
        l_frmPreview.gStringAlign = malignHorizontal
        ' The preview is modal, so this handler returns only after the preview window closes.
        l_frmPreview.ShowDialog()
        Return
    End Sub

    ''' <summary>
    ''' プレビュー上の住所ラベルをクリックした場合に選択/非選択を反転する処理を行う
    ''' </summary>
    Private Sub alcLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        alcLabel01.Click, _
        alcLabel02.Click, _
        alcLabel03.Click, _
        alcLabel04.Click, _
        alcLabel05.Click, _
        alcLabel06.Click, _
        alcLabel07.Click, _
        alcLabel08.Click, _
        alcLabel09.Click, _
        alcLabel10.Click, _
        alcLabel11.Click, _
        alcLabel12.Click

        Dim cntl As Control
        ' TryCast yields Nothing when sender is not a Control, and that value is passed on as is.
        cntl = TryCast(sender, Control)
        selectAddressLabelInPreview(cntl)
    End Sub

#End Region

#Region " 郵便番号からの検索ボタンイベント "

    Private Sub btnSearchPostCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchPostCode.Click
        Dim strTmp As String = ""
        Dim dresTmp As DialogResult
        Dim frmWork As New frmSearchAddress()

        dresTmp = frmWork.ShowDialog()
        If dresTmp = Windows.Forms.DialogResult.OK Then
            ' Hyphens are stripped from the postcode. Prefecture, city and town are joined and
            ' split at the first box's MaxLength; e.g. with MaxLength 20 a 26-character address
            ' puts 20 characters in the first box and the remaining 6 in the second.
            txtPostCode.Text = frmWork.gPostCode.Replace("-", "")
            strTmp = frmWork.gPrefecture + frmWork.gCity + frmWork.gTown
            If strTmp.Length <= txtAddress1.MaxLength Then
                txtAddress1.Text = strTmp
                txtAddress2.Text = ""
            Else
                txtAddress1.Text = strTmp.Substring(0, txtAddress1.MaxLength)
                txtAddress2.Text = strTmp.Substring(txtAddress1.MaxLength)
            End If
        End If
    End Sub

#End Region

#Region " メニュー名称 "

    ''' <summary>
    ''' 一覧のすべてのアイテムを選択する
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim cnt As Integer

        ' BeginUpdate and EndUpdate hold repainting while every index is added, so the list
        ' redraws once instead of once per item.
        lsvCurrent.BeginUpdate()
        For cnt = 0 To lsvCurrent.Items.Count - 1
            lsvCurrent.SelectedIndices.Add(cnt)
        Next cnt
        lsvCurrent.EndUpdate()
        Me.ActiveControl = lsvCurrent
    End Sub

    ''' <summary>
    ''' 一覧のすべてのアイテムの選択を解除する
    ''' </summary>
    Private Sub btnDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeselectAll.Click
        ' Returns early when nothing is selected, so fDeselecting is raised only when Clear will
        ' actually change the selection.
        If lsvCurrent.SelectedIndices.Count <= 0 Then Exit Sub
        fDeselecting = True
        lsvCurrent.SelectedIndices.Clear()
        Me.ActiveControl = lsvCurrent
    End Sub

    ''' <summary>
    ''' 指定されたラベル対象をクリアする
    ''' </summary>
    Private Sub btnTargetClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetClear1.Click
        clearSpecifiedTarget(False)
    End Sub

    ''' <summary>
    ''' 文字色を決定する
    ''' </summary>
    Private Sub lblForeColor_Click(ByVal sender As System.Object, ByVal _
        e As System.EventArgs) Handles lblForeColor.Click
        Dim l_dclgDialog As ColorDialog = Nothing

        ' An exception from the dialog or from updateStringColor is caught and ignored, so the
        ' handler ends without a message. If the dialog itself fails, the color is left unchanged.
        Try
            '色を取得するダイアログボックス表示
            l_dclgDialog = New ColorDialog
            l_dclgDialog.Color = lblForeColor.ForeColor

            'ダイアログボックス表示中に色選択されたら処理
            If l_dclgDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                '選択された色をラベルに設定
                lblForeColor.ForeColor = l_dclgDialog.Color
                updateStringColor()
            End If
        Catch ex As Exception

        End Try

        Return

    End Sub

#End Region

#Region " サンプル1 "

    ''' <summary>
    ''' プレビューのサイズを小さくする
    ''' </summary>
    Private Sub btnSampleScaleDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSampleScaleDown.Click, btnSampleScaleDownS.Click
        '拡大率を変更する
        scaleSample(CSng(mSampleScale - 0.1))

        Return
    End Sub

    ''' <summary>
    ''' プレビューのサイズを大きくする
    ''' </summary>
    Private Sub btnSampleScaleUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSampleScaleUp.Click, btnSampleScaleUpS.Click
        '拡大率を更新する
        scaleSample(CSng(mSampleScale + 0.1))

        Return
    End Sub

#End Region

End Class
