' Sets up and drives the label-printing form: it initializes state, switches between the
' address-label and name-seal modes, and reacts to option, alignment, list and mouse events. The
' constructor assigns every field before InitializeComponent and opens the database connection
' last. setupForm builds the preview grid through setupPreviewLabels, then refreshes the preview
' and sample, and then applies the saved settings by driving the same handlers a user click would.
' ResetContent repeats the constructor's assignments, disposes the preview controls, reruns the
' Load handler and leaves the form in address mode. Printing pages through
' PrintDocument1_PrintPage, which stops once the last used entry of targetMemberInfo has been
' printed.
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports Utility

Imports CustomListView
Imports CustomListView.CustomListView

Partial Public Class frmLabelPrint
    Inherits frmChild

    ''' <summary>
    ''' Fields are assigned before InitializeComponent, so any handler that runs while the designer
    ''' code executes sees these values rather than type defaults.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        fUseDefaultSettingsForNameSear = True
        intFontSizeForNameSear = 80
        intFontSizeForAddressLabel = 12
        fNormalArrangeForNameSear = True

        mobjDBM = New DBManager
        mfrmSearchForAddress = New frmSearch
        mfrmSearchForGoods = New frmSearch
        dtBaseData = Nothing
        dtBaseGoods = Nothing

        mobjListData = New Generic.Dictionary(Of System.Windows.Forms.ListViewItem, System.Data.DataRow)
        mobjListGoods = New Generic.Dictionary(Of System.Windows.Forms.ListViewItem, System.Data.DataRow)

        mboolInitializing = True
        mMemberId = -1

        aiAddressInfo = Nothing

        mTempAndSaved = New List(Of Integer)
        fTempMemberSelected = False
        drTempMemberSelected = Nothing

        mTypeMode = mTypeLabel.TypeAddress
        mMemberInfo = Nothing

        targetMemberInfo = New List(Of InfoId)
        targetMemberIds = New List(Of Integer)

        ' Twelve matches the twelve designer preview labels alcLabel01 to alcLabel12.
        cntPageItem = 12
        cntPageCurrent = 0
        ' Both start at -1 as "none" markers. PrintDocument1_PrintPage reads cntPrintCurrent as
        ' the zero-based index of the page just printed.
        idxSelectLabel = -1
        cntPrintCurrent = -1
        mboolPrintForPreview = False

        ' 設定名
        strShowHyphenInPostCodeSettingName = "labelprint.postcode.showhyphen"
        ' These keys are read back in setupForm through getSettings, each with its own default.
        strSpaceNameSettingName = "labelprint.name.space"
        strSpacePostfixSettingName = "labelprint.postfix.space"
        strPrintDirectionSettingName = "labelprint.print.direction"
        strBothSideSameMarginSettingName = "labelprint.margin.bothsidesame"
        strFontNameSettingName = "labelprint.font.name"
        strFontSizeSettingName = "labelprint.font.size"
        strNormalArrangeSettingName = "labelprint.arrange.normal"
        strStringColorRSettingName = "labelprint.string.color.R"
        strStringColorGSettingName = "labelprint.string.color.G"
        strStringColorBSettingName = "labelprint.string.color.B"
        strStringAlignSettingName = "labelprint.align.horizontal"

        mboolHasLabelData = False
        mintTempInfoCount = 0

        mstrFontName = ""
        ' Negative size and empty font name are copied unchanged into every preview label by
        ' setupPreviewLabels.
        msingleFontSize = -1.0F
        malignHorizontal = AddressLabelControl.AlignTypes.Left
        malcSamples = Nothing

        ' ラベル印刷
        mPrintSpecName = PrintSpecName
        mPrintSheetType = PrintSheetType
        mPrintSheetName = PrintSheetName
        mPrintCurrentPaper = PrintCurrentPaper
        mPrintPaperSelected = PrintPaperSelected
        mPrintHorizontalCount = PrintHorizontalCount
        mPrintVerticalCount = PrintVerticalCount
        mPrintLeftMargin = PrintLeftMargin
        mPrintTopMargin = PrintTopMargin
        mPrintHorizontalSpace = PrintHorizontalSpace
        mPrintVerticalSpace = PrintVerticalSpace
        mPrintRightMargin = PrintRightMargin
        mPrintBottomMargin = PrintBottomMargin

        fShown = False
        fDeselecting = False

        '' スケール関連
        mSampleScale = -1.0F
        mSampleScaleMin = -1.0F
        mSampleScaleMax = 1.0F
        mSampleBaseWidth = 0.0F
        mSampleBaseHeight = 0.0F
        mSampleWidth = 0.0F
        mSampleHeight = 0.0F
        mSampleLeft = 0.0F
        mSampleTop = 0.0F
        mSampleCenterX = 0.0F
        mSampleCenterY = 0.0F
        mSampleScalable = False

        ' 位置調節関連
        sampleMoving = False
        sampleMoveStartTopLeft = Point.Empty
        sampleMoveStartMousePoint = Point.Empty
        sampleScaling = False
        sampleScaleStartTopLeft = Point.Empty
        sampleScaleStartMousePoint = Point.Empty

        firstLoad = True
        ' Incremented on each preview rebuild and used in control names, so names from different
        ' rebuilds do not collide.
        count = 1
        ' No form height equals -1, so the first setupPreviewLabels call never takes the "height
        ' unchanged" shortcut.
        heightLastSet = -1
        selectedFont = Nothing

        InitializeComponent()

        ' An empty array rather than Nothing. setupPreviewLabels still rebuilds, because it treats
        ' Count <= 0 the same as Nothing.
        malcSamples = New AddressLabelControl() {}
        mobjDBM.DBConnect(DBManager.ConType.Last, Nothing, False)
    End Sub

#Region "＜プロパティ＞"
    ''' <summary>
    ''' Product of the column and row counts. For example, 2 columns × 6 rows gives 12 labels per
    ''' page, which PrintPage uses as its page stride.
    ''' </summary>
    Public ReadOnly Property LabelCountInPage() As Integer
        Get
            Return mPrintHorizontalCount * mPrintVerticalCount
        End Get
    End Property

#End Region

#Region "＜メソッド＞"

    ''' <summary>
    ''' Writes to the shared Utilities properties first and then reads them back, so the form fields
    ''' hold whatever those properties keep. The preview grid is not rebuilt here, and
    ''' setupPreviewLabels skips rebuilding while the form height is unchanged and previews exist.
    ''' </summary>
    Public Sub SetLabelCount(ByVal h_cnt As Integer, ByVal v_cnt As Integer)
        ' 値を設定
        Utilities.PrintHorizontalCount = h_cnt
        Utilities.PrintVerticalCount = v_cnt

        ' 変数も設定
        mPrintHorizontalCount = Utilities.PrintHorizontalCount
        mPrintVerticalCount = Utilities.PrintVerticalCount
    End Sub

#End Region

#Region "＜ｲﾍﾞﾝﾄ＞"
    ''' <summary>
    ''' A non-Nothing e means a real click, which asks for confirmation. Calling the handler with
    ''' Nothing switches without asking. The order is: clear the targets, set the mode, drop the
    ''' goods-list selection, then reselect and refresh.
    ''' </summary>
    Private Sub btnModeAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModeAddress.Click
        If e IsNot Nothing AndAlso MessageBox.Show("宛名ラベル画面に切り換えますか？", SoftwareName, MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then Return
        ' Resets the other tab button to its inactive image.
        Me.btnModeGoods.NormalImage = My.Resources.btnTabNameSeal_i

        clearAllTargets()


        ' 宛て名シール担当者セレクト
        mTypeMode = mTypeLabel.TypeAddress

        Me.lsvGoodsAll.SelectedIndices.Clear()       '// 選択項目を全て解除
        Me.lsvGoodsAll.SelectedItems.Clear()       '// 選択項目を全て解除
        Me.lsvGoodsAll.LastSelectedItem = Nothing
        selectPerson(False)
        updateControlStatus()

        ' The two lists occupy the same place, so z-order decides which one is visible.
        Me.lsvMemberAll.BringToFront()

    End Sub
    ''' <summary>
    ''' Mirror of btnModeAddress_Click: it switches to name mode, clears the member-list selection
    ''' and shows the goods list.
    ''' </summary>
    Private Sub btnModeGoods_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModeGoods.Click
        If e IsNot Nothing AndAlso MessageBox.Show("名前シール画面に切り換えますか？", SoftwareName, MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then Return
        Me.btnModeAddress.NormalImage = My.Resources.btnTabLabel_i
        clearAllTargets()

        mTypeMode = mTypeLabel.TypeName
        Me.lsvMemberAll.SelectedIndices.Clear()       '// 選択項目を全て解除
        Me.lsvMemberAll.SelectedItems.Clear()       '// 選択項目を全て解除
        Me.lsvMemberAll.LastSelectedItem = Nothing
        selectPerson(False)
        updateControlStatus()


        Me.lsvGoodsAll.BringToFront()


    End Sub
    Private Sub btnSaveTargets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveTargets.Click

        savePrintTargets()

    End Sub
    Private Sub btnLoadTargets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadTargets.Click

        loadPrintTargets()

    End Sub
    ''' <summary>
    ''' The field is set before updateStringAlign runs. Only the matching indicator label is brought
    ''' to the front. setupForm also calls these three handlers directly to apply the saved
    ''' alignment.
    ''' </summary>
    Private Sub lblAlignLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAlignLeft.Click
        malignHorizontal = AddressLabelControl.AlignTypes.Left

        lblAlignLeft_Select.BringToFront()
        lblAlignCenter_Select.SendToBack()
        lblAlignRight_Select.SendToBack()
        updateStringAlign()
    End Sub
    Private Sub lblAlignCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAlignCenter.Click
        malignHorizontal = AddressLabelControl.AlignTypes.Center

        lblAlignLeft_Select.SendToBack()
        lblAlignCenter_Select.BringToFront()
        lblAlignRight_Select.SendToBack()
        updateStringAlign()
    End Sub
    Private Sub lblAlignRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAlignRight.Click
        malignHorizontal = AddressLabelControl.AlignTypes.Right

        lblAlignLeft_Select.SendToBack()
        lblAlignCenter_Select.SendToBack()
        lblAlignRight_Select.BringToFront()
        updateStringAlign()
    End Sub

    ''' <summary>
    ''' リストのダブルクリック
    ''' </summary>
    ''' <param name="sender">ListView</param>
    ''' <param name="e">ダブルクリックされたアイテム</param>
    Private Sub lsvInOrderDetails_DoubleClick(ByVal sender As Object, ByVal e As CustomListView.CustomListView.ItemDoubleClickedEventArgs) Handles lsvMemberAll.ItemDoubleClicked, lsvGoodsAll.ItemDoubleClicked
        ' Shared by both lists. It refuses to switch records while edits are pending, unless the
        ' user agrees to drop them.
        Dim i As ListViewItem = Nothing

        If e Is Nothing Then Exit Sub

        i = e.Item
        If i Is Nothing Then Exit Sub

        ' TextChangeFlg is set by TextBox_ModifiedChanged and TextModifiedSetting whenever a field
        ' has been edited.
        If TextChangeFlg Then
            If MessageBox.Show("宛先の編集中です。" & vbNewLine & _
                               "編集内容を保存しないまま操作を実行しますか？", SoftwareName, MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        End If
        TextChangeFlg = False
        fDeselecting = True
        ' The clicked item's index positions the cursor in lsvCurrent. Its Tag must convert to
        ' Integer, or CType throws and nothing here catches it.
        Me.lsvCurrent.CurrentCursor = i.Index
        Me.lsvCurrent.ListViewItemTag = CType(Me.lsvCurrent.Items(lsvCurrent.CurrentCursor).Tag, Integer)
        selectPerson(False)

        ' Modified flags and TextChangeFlg are cleared after selectPerson, so the newly shown
        ' record starts out as unedited.
        TextModifiedReset()
        TextChangeFlg = False
    End Sub

    ''' <summary>
    ''' Handles the twelve designer labels. setupPreviewLabels also attaches it with AddHandler to
    ''' every generated preview label.
    ''' </summary>
    Private Sub alcLabels_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles alcLabel01.DoubleClick, alcLabel02.DoubleClick, alcLabel03.DoubleClick, alcLabel04.DoubleClick, alcLabel05.DoubleClick, alcLabel06.DoubleClick, alcLabel07.DoubleClick, alcLabel08.DoubleClick, alcLabel09.DoubleClick, alcLabel10.DoubleClick, alcLabel11.DoubleClick, alcLabel12.DoubleClick
        ' ダブルクリックでも選択
        selectMemberFromPreview()

        ' Focus goes back to lsvCurrent after the preview selection.
        Me.ActiveControl = Me.lsvCurrent
    End Sub

    ''' <summary>
    ''' ListViewItemTag is set to -1 before sorting. Any exception is caught and ignored, so a
    ''' failing Sorter also skips the colour and status refresh.
    ''' </summary>
    Private Sub lsvMaterialDetails_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lsvMemberAll.ColumnClick, lsvGoodsAll.ColumnClick
        'ColumnHeaderのクリックによるソート
        Try
            lsvCurrent.ListViewItemTag = -1
            lsvCurrent.Sorter(e.Column, CustomListView.CustomListView.gTypeSortAction.gTypeSortNoDate)
            updateListViewItemColor()
            updateControlStatus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every keystroke in any of the five address fields redraws the sample label.
    ''' </summary>
    Private Sub txtAddressInfo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress1.TextChanged, txtAddress2.TextChanged, txtName1.TextChanged, txtName2.TextChanged, txtPostCode.TextChanged
        updateSampleLabel()
    End Sub

    Private Sub chkShowHyphenInPostCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowHyphenInPostCode.CheckedChanged
        updateHyphenInPostCode()
    End Sub

    Private Sub chkSpaceName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpaceName.CheckedChanged
        updateSpaceName()
        updateControlStatus()
    End Sub

    Private Sub chkSpacePostfix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpacePostfix.CheckedChanged
        updateSpacePostfix()
    End Sub

    Private Sub chkChangeDirection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChangeDirection.CheckedChanged
        updatePrintDirection()
    End Sub

    Private Sub chkNormalArrange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNormalArrange.CheckedChanged
        updateNormalArrange()
    End Sub

    ''' <summary>
    ''' This handler only ever sets HasMorePages to False, never to True. With 12 labels per page
    ''' and a last used entry of 20, page index 0 gives 20 &lt;= 12, which is false, so printing
    ''' continues. Page index 1 gives 20 &lt;= 24, which ends printing.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        printAddressLabelPage(e)

        If getMaxItemEntry() <= (LabelCountInPage * (cntPrintCurrent + 1)) Then
            e.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' 最終行（要素内容が入っている行）を取得するメソッド
    ''' </summary>
    ''' <returns>最終要素行</returns>
    Private Function getMaxItemEntry() As Integer
        Dim intCount As Integer = 0
        Dim idx As Integer

        For idx = 0 To targetMemberInfo.Count - 1
            If (targetMemberInfo(idx).ID >= 0) Then
                intCount = idx + 1
            End If
        Next
        Return intCount
    End Function

    ''' <summary>
    ''' sender is Object, so .Modified is resolved at run time. Any failure, such as a sender
    ''' without that member, is only written to the console.
    ''' </summary>
    Private Sub TextBox_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName1.ModifiedChanged, txtName2.ModifiedChanged, txtAddress1.ModifiedChanged, txtAddress2.ModifiedChanged, txtPostCode.ModifiedChanged
        Try
            ' The flag is only ever raised here, never lowered. TextModifiedReset and the
            ' double-click handler clear it.
            If CType(sender.Modified, Boolean) Then
                TextChangeFlg = True
            End If
        Catch ex As Exception
            Console.WriteLine("TextBox_ModifiedChanged:" & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The six mouse handlers below only forward to the Start, Do and Finish methods for moving the
    ''' sample or dragging the scale handle.
    ''' </summary>
    Private Sub samplePosition_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles alcSample.MouseDown
        StartSampleMovingMode(e)
    End Sub

    Private Sub samplePosition_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles alcSample.MouseMove
        DoSampleMoving(e)
    End Sub

    Private Sub samplePosition_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles alcSample.MouseUp
        FinishSampleMovingMode()
    End Sub

    Private Sub sampleScale_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSampleScaleChange.MouseDown
        StartSampleScalingMode(e)
    End Sub

    Private Sub sampleScale_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSampleScaleChange.MouseMove
        DoSampleScaling(e)
    End Sub

    Private Sub sampleScale_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSampleScaleChange.MouseUp
        FinishSampleScalingMode()
    End Sub

    ''' <summary>
    ''' Moves the handle so that its centre sits on the click. With bar Top 100, click Y 40 and
    ''' handle height 10, the new Top is 135. It then fakes a press at the handle's mid-height and
    ''' runs down, move and up in that order, so a single click performs a complete scale step.
    ''' </summary>
    Private Sub lblSampleScaleBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSampleScaleBar.MouseDown
        ' Click位置にサイズ調整ラインを移動後、操作ロジックに委譲する

        lblSampleScaleChange.Top = CInt(e.Y + lblSampleScaleBar.Top - lblSampleScaleChange.Height / 2)
        Dim et As New System.Windows.Forms.MouseEventArgs(e.Button, e.Clicks, e.X, CInt(lblSampleScaleChange.Height / 2), e.Delta)

        sampleScale_MouseDown(lblSampleScaleChange, et)

        sampleScale_MouseMove(lblSampleScaleChange, et)
        sampleScale_MouseUp(lblSampleScaleChange, et)
    End Sub
#End Region

#Region "＜関数＞"
    'テキストの変更
    Private Function TextModifiedSetting() As Boolean
        Dim retBool As Boolean = False
        Try
            If txtPostCode.Modified OrElse _
               txtAddress1.Modified OrElse _
               txtAddress2.Modified OrElse _
               txtName1.Modified OrElse _
               txtName2.Modified Then
                TextChangeFlg = True
                retBool = True
            End If
        Catch ex As Exception
            Console.WriteLine("★TextModifiedSetting:" & vbNewLine & ex.Message)
        End Try
        Return retBool
    End Function
    ''' <summary>
    ''' Clears only the TextBox Modified marks. TextChangeFlg is left for the caller.
    ''' </summary>
    Private Sub TextModifiedReset()
        txtPostCode.Modified = False
        txtAddress1.Modified = False
        txtAddress2.Modified = False
        txtName1.Modified = False
        txtName2.Modified = False
    End Sub

#End Region

#Region "＜ファンクション＞"

    ''' <summary>
    ''' Repeats the constructor's field assignments but leaves alone cntPageItem, the setting-name
    ''' keys, the alignment, heightLastSet, count, firstLoad, fShown, selectedFont and the database
    ''' connection. It returns True only when every step completes, and exceptions are logged and
    ''' give False.
    ''' </summary>
    Public Overrides Function ResetContent() As Boolean
        Dim boolReturn As Boolean = False

        Try
            ' 初期化リセット
            fUseDefaultSettingsForNameSear = True
            intFontSizeForNameSear = 80
            intFontSizeForAddressLabel = 12
            fNormalArrangeForNameSear = True

            mfrmSearchForAddress = New frmSearch
            mfrmSearchForGoods = New frmSearch
            dtBaseData = Nothing
            dtBaseGoods = Nothing

            mobjListData = New Generic.Dictionary(Of System.Windows.Forms.ListViewItem, System.Data.DataRow)
            mobjListGoods = New Generic.Dictionary(Of System.Windows.Forms.ListViewItem, System.Data.DataRow)

            mboolInitializing = True
            mMemberId = -1

            aiAddressInfo = Nothing

            mTempAndSaved = New List(Of Integer)
            fTempMemberSelected = False
            drTempMemberSelected = Nothing

            mTypeMode = mTypeLabel.TypeAddress
            mMemberInfo = Nothing

            ' 追加
            targetMemberInfo = New List(Of InfoId)
            targetMemberIds = New List(Of Integer)

            cntPageCurrent = 0
            idxSelectLabel = -1
            cntPrintCurrent = -1
            mboolPrintForPreview = False

            mboolHasLabelData = False
            mintTempInfoCount = 0

            mstrFontName = ""
            msingleFontSize = -1.0F

            fDeselecting = False

            ' サンプル
            alcSample.Width = 330
            alcSample.Height = 165

            '' スケール関連

            mSampleScale = -1.0F
            mSampleScaleMin = -1.0F
            mSampleScaleMax = 1.0F
            mSampleBaseWidth = 0.0F
            mSampleBaseHeight = 0.0F
            mSampleWidth = 0.0F
            mSampleHeight = 0.0F
            mSampleLeft = 0.0F
            mSampleTop = 0.0F
            mSampleCenterX = 0.0F
            mSampleCenterY = 0.0F
            mSampleScalable = False

            ' 位置調節関連
            sampleMoving = False
            sampleMoveStartTopLeft = Point.Empty
            sampleMoveStartMousePoint = Point.Empty
            sampleScaling = False
            sampleScaleStartTopLeft = Point.Empty
            sampleScaleStartMousePoint = Point.Empty

            ' ラベル印刷
            mPrintSpecName = PrintSpecName
            mPrintSheetType = PrintSheetType
            mPrintSheetName = PrintSheetName
            mPrintCurrentPaper = PrintCurrentPaper
            mPrintPaperSelected = PrintPaperSelected
            mPrintHorizontalCount = PrintHorizontalCount
            mPrintVerticalCount = PrintVerticalCount
            mPrintLeftMargin = PrintLeftMargin
            mPrintTopMargin = PrintTopMargin
            mPrintHorizontalSpace = PrintHorizontalSpace
            mPrintVerticalSpace = PrintVerticalSpace
            mPrintRightMargin = PrintRightMargin
            mPrintBottomMargin = PrintBottomMargin

            For Each ctrl As Control In Me.Panel2.Controls
                If TypeOf ctrl Is AddressLabelControl Then
                    Dim alc As AddressLabelControl = CType(ctrl, AddressLabelControl)

                    Me.Panel2.Controls.Remove(alc)
                    alc.Dispose()
                End If
            Next
            ' Preview controls held in malcSamples are removed from Panel2 and disposed, starting
            ' from the last index.
            If Me.malcSamples IsNot Nothing Then
                Dim idx As Integer
                Dim alc As AddressLabelControl

                For idx = Me.malcSamples.Count - 1 To 0 Step -1
                    alc = Me.malcSamples(idx)
                    Me.Panel2.Controls.Remove(alc)
                    alc.Dispose()
                Next
            End If
            ' Setting the array to Nothing forces the next setupPreviewLabels call to rebuild,
            ' whatever heightLastSet holds.
            Me.malcSamples = Nothing

            Me.dtBaseData = Nothing
            Me.dtBaseGoods = Nothing

            ' Calls the Load handler directly to rerun the load-time setup on the cleared state.
            frmLabelPrint_Load(Me, New EventArgs())

            ' 送り先選択モード
            mTypeMode = mTypeLabel.TypeAddress
            ' 一括チェックコマンド
            clearAllTargets()

            ' 担当者セレクト
            mTypeMode = mTypeLabel.TypeName

            Me.lsvMemberAll.SelectedIndices.Clear()       '// 選択項目を全て解除
            Me.lsvMemberAll.SelectedItems.Clear()       '// 選択項目を全て解除
            Me.lsvMemberAll.LastSelectedItem = Nothing
            selectPerson(False)
            updateControlStatus()

            ' 一括チェックコマンド
            clearAllTargets()

            ' 担当者セレクト
            mTypeMode = mTypeLabel.TypeAddress

            Me.lsvGoodsAll.SelectedIndices.Clear()       '// 選択項目を全て解除
            Me.lsvGoodsAll.SelectedItems.Clear()       '// 選択項目を全て解除
            Me.lsvGoodsAll.LastSelectedItem = Nothing
            selectPerson(False)
            updateControlStatus()


            lsvMemberAll.BringToFront()
            boolReturn = True

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: ResetContent (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: ResetContent (Exception) {0}", ex.StackTrace)

        End Try

        Return boolReturn
    End Function

    ''' <summary>
    ''' Preview and sample are built before the saved text settings are applied. Integer.Parse
    ''' throws on a stored value that is not numeric, and the catch then skips every step that
    ''' follows.
    ''' </summary>
    Private Sub setupForm()
        Dim intR As Integer = 0
        Dim intG As Integer = 0
        Dim intB As Integer = 0

        Try
            setupPreviewLabels()
            updatePreview()

            ' Samples
            updateSample()

            ' 文字設定

            malignHorizontal = CType(Integer.Parse(getSettings(strStringAlignSettingName, "0")), AddressLabelControl.AlignTypes)
            If malignHorizontal = AddressLabelControl.AlignTypes.Center Then
                lblAlignCenter_Click(lblAlignCenter, New EventArgs())
            ElseIf malignHorizontal = AddressLabelControl.AlignTypes.Right Then
                lblAlignRight_Click(lblAlignRight, New EventArgs())
            Else
                lblAlignLeft_Click(lblAlignLeft, New EventArgs())
            End If

            ' Colour components default to "0", which gives black. Color.FromArgb throws for a
            ' component outside 0 to 255.
            intR = Integer.Parse(getSettings(strStringColorRSettingName, "0"))
            intG = Integer.Parse(getSettings(strStringColorGSettingName, "0"))
            intB = Integer.Parse(getSettings(strStringColorBSettingName, "0"))

            lblForeColor.ForeColor = Color.FromArgb(intR, intG, intB)
            updateStringColor()

            chkShowHyphenInPostCode.Checked = getShowHyphenInPostCode()
            ' Only the exact text "0" unchecks a box. Name and postfix spacing default to checked,
            ' while direction and arrangement default to unchecked. Assigning Checked raises
            ' CheckedChanged only when the value changes.
            chkSpaceName.Checked = Not (getSettings(strSpaceNameSettingName, "1") = "0")
            chkSpacePostfix.Checked = Not (getSettings(strSpacePostfixSettingName, "1") = "0")
            chkChangeDirection.Checked = Not (getSettings(strPrintDirectionSettingName, "0") = "0")
            chkNormalArrange.Checked = Not (getSettings(strNormalArrangeSettingName, "0") = "0")

            alcSample.gAntiAlias = True
            alcSample.gNormalArrange = chkNormalArrange.Checked

            ' Called explicitly, because a restored Checked value equal to the current one raises
            ' no CheckedChanged.
            updateHyphenInPostCode()

            Exit Sub
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: setupForm (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: setupForm (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the grid of preview label controls inside a 345-pixel-wide area. The area's height is
    ''' 488 pixels, cut down to fit panel1, with the grid's origin at the designer's alcLabel01
    ''' position.
    ''' </summary>
    Private Sub setupPreviewLabels()
        Dim idx As Integer = -1
        Dim idxColumn As Integer
        Dim idxRow As Integer

        Dim alc As AddressLabelControl = Nothing

        Dim intHeight As Integer = 488

        Dim intLeft As Integer = alcLabel01.Left
        Dim intTop As Integer = alcLabel01.Top

        Dim intWidth As Integer = 345

        Dim intLabelHeight As Integer = -1
        Dim intLabelWidth As Integer = -1

        Dim intCurrentTop As Integer
        ' The 72-pixel top offset plus 24 and 2 more pixels are reserved inside panel1 when
        ' fitting the grid height.
        Dim intAdjustFirstLineTop As Integer = 72
        Dim intArrangement As Integer = 0

        ' 調整ダミー
        intArrangement = 0

        Me.SuspendLayout()

        Try
            count = count + 1

            ' Height only ever shrinks. With panel1.Height 550, the result is 550 - 72 - 24 - 2 -
            ' 488 = -36, so the height becomes 452. A taller panel keeps 488.
            intArrangement = ((panel1.Height) - intAdjustFirstLineTop - 24 - 2) - intHeight

            If intArrangement < 0 Then
                intHeight = intHeight + intArrangement
            End If

            ' プレビューラベルの消去
            alcLabel01.Visible = False
            alcLabel02.Visible = False
            alcLabel03.Visible = False
            alcLabel04.Visible = False
            alcLabel05.Visible = False
            alcLabel06.Visible = False
            alcLabel07.Visible = False
            alcLabel08.Visible = False
            alcLabel09.Visible = False
            alcLabel10.Visible = False
            alcLabel11.Visible = False
            alcLabel12.Visible = False

            ' With no paper selected or zero labels per page, it returns without building
            ' anything. Finally still resumes layout.
            If mPrintPaperSelected = False Then
                Return
            End If

            If LabelCountInPage < 1 Then
                Return
            End If

            ' The grid is only rebuilt when there are no previews yet or the form height has
            ' changed since the last build.
            If Not (malcSamples Is Nothing OrElse malcSamples.Count <= 0) Then
                If heightLastSet = Me.Height Then
                    Return
                End If
            End If

            ' Height is recorded before the rebuild, so a later failure still counts as built for
            ' that height.
            heightLastSet = Me.Height

            ' 今までに作成したプレビューの全消去
            For Each ctrl As Control In Me.Panel2.Controls
                If TypeOf ctrl Is AddressLabelControl Then
                    Dim prev As AddressLabelControl = CType(ctrl, AddressLabelControl)

                    Me.Panel2.Controls.Remove(prev)
                    prev.Dispose()
                End If
            Next
            If Me.malcSamples IsNot Nothing Then
                Dim idxP As Integer
                Dim alcp As AddressLabelControl

                For idxP = Me.malcSamples.Count - 1 To 0 Step -1
                    alcp = Me.malcSamples(idxP)
                    Me.Panel2.Controls.Remove(alcp)
                    alcp.Dispose()
                Next
            End If

            ' プレビュー用コントロール配列の作成
            ReDim malcSamples(LabelCountInPage - 1)

            ' Neighbours share a one-pixel border. With 2 columns, the width is CInt(344 / 2 + 1)
            ' = 173 and the step is 172, giving 172 + 173 = 345. With 4 rows of 452, the height is
            ' CInt(451 / 4 + 1) = 114.
            intLabelWidth = CInt(((intWidth - 1) / mPrintHorizontalCount) + 1)
            intLabelHeight = CInt(((intHeight - 1) / mPrintVerticalCount) + 1)

            ' プレビューの作成
            For idxColumn = 0 To mPrintHorizontalCount - 1
                For idxRow = 0 To mPrintVerticalCount - 1
                    ' Numbering runs down each column first. With 2 columns × 6 rows, column 1 row
                    ' 0 gets index 6, which is also stored in Tag.
                    idx = idxColumn * mPrintVerticalCount + idxRow

                    malcSamples(idx) = New AddressLabelControl
                    alc = malcSamples(idx)
                    AddHandler alc.Click, AddressOf alcLabels_Click
                    AddHandler alc.DoubleClick, AddressOf alcLabels_DoubleClick

                    ' The name combines the rebuild counter and the index, for example "3_6".
                    alc.Name = String.Format("{0}_{1}", count, idx)
                    alc.Tag = idx
                    alc.BackColor = Color.White
                    alc.BorderColor = Color.Black
                    alc.Size = New Size(intLabelWidth, intLabelHeight)
                    alc.Location = New Point(intLeft + (intLabelWidth - 1) * idxColumn, intTop + (intLabelHeight - 1) * idxRow)

                    ' ラベル
                    ' エミュレーション
                    ' ラベルデータ設定
                    alc.gFontName = mstrFontName
                    alc.gBaseFontSize = msingleFontSize

                    alc.gStringColor = lblForeColor.ForeColor
                    alc.gStringAlign = malignHorizontal

                    ' ラベル設定
                    alc.gShowHyphenInPostCode = chkShowHyphenInPostCode.Checked

                    alc.gSpaceName = chkSpaceName.Checked
                    alc.gSpacePostfix = chkSpacePostfix.Checked
                    alc.gRotate90D = chkChangeDirection.Checked
                    alc.gNormalArrange = chkNormalArrange.Checked

                    Me.Panel2.Controls.Add(alc)
                    alc.BringToFront()
                Next
            Next

            ' Page buttons sit one pixel below the grid. With label height 114, 4 rows and a first
            ' Top of T, they go to T + 453, and the page count label goes to T + 452.
            intCurrentTop = malcSamples(0).Top + ((intLabelHeight - 1) * mPrintVerticalCount) + 1
            lblPageCount.Top = intCurrentTop - 1
            btnPageFirst.Top = intCurrentTop
            btnPageNext.Top = intCurrentTop
            btnPagePrevious.Top = intCurrentTop
            btnPageLast.Top = intCurrentTop
            btnPageNew.Top = intCurrentTop

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: setupPreviewLabels (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: setupPreviewLabels (Exception) {0}", ex.StackTrace)
        Finally
            ' Pairs with the SuspendLayout above on every path, including the early returns.
            Me.ResumeLayout()
        End Try

    End Sub

#End Region
End Class
