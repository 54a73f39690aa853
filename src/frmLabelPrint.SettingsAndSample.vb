' Stores label-print options as name/value rows in the t_settings table, enables and shows the
' form's controls for the current mode and state, and sizes, moves and zooms the on-screen sample
' of one label. Reads take the top row for a name by descending value and fall back to a default.
' Writes select that row with an adapter, then update it or add a new one, and push the change
' through DB_Update. updateSample works out a fitting scale only when mSampleScale is out of
' range; otherwise it just reapplies the stored geometry. moveSample and scaleSample change the
' shared mSample* fields and then call updateSample. Mouse drags use a Start, Do, Finish sequence:
' Start sets a flag and records the start point, Do acts only while the flag is set, and Finish
' clears it.
Partial Public Class frmLabelPrint
    Inherits frmChild

#Region " 関数・サブルーチン・イベント "
#Region "   ショ－トカットキー"
#End Region
#Region "   デ－タアクセス"
    ''' <summary>
    ''' Returns True unless the stored value is exactly "0". A failed query (SelectData below zero),
    ''' no row, a null value or an exception all leave the default True. Because of "top 1 … order
    ''' by val desc", if a name has duplicate rows, the highest value wins, so a "1" row beats a "0"
    ''' row.
    ''' </summary>
    Private Function getShowHyphenInPostCode() As Boolean
        Dim objTable As DataTable = Nothing
        Dim bRet As Boolean = True

        Try
            Dim sqlstr As String
            ' Single quotes in the name are doubled so it can sit inside the SQL string literal.
            sqlstr = String.Format("select top 1 val from t_settings where nm='{0}' order by val desc", Me.strShowHyphenInPostCodeSettingName.Replace("'", "''"))

            If mobjDBM.SelectData(sqlstr, objTable) < 0 Then
                Exit Try
            End If

            If objTable.Rows.Count < 1 OrElse objTable.Rows(0).IsNull("val") Then
                Exit Try
            End If

            If objTable.Rows(0)("val") = "0" Then
                bRet = False
            End If

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: getShowHyphenInPostCode (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: getShowHyphenInPostCode (Exception) {0}", ex.StackTrace)
        End Try

        Return bRet
    End Function
    ''' <summary>
    ''' Writes "1" or "0" for the hyphen option and returns True only when DB_Update reports
    ''' success; a failed query or an exception returns False. The query selects every column and
    ''' gets an adapter back, so DB_Update can write the change through that same adapter. With
    ''' duplicate rows, only the highest-valued one is changed.
    ''' </summary>
    Private Function setShowHyphenInPostCode(ByVal fShow As Boolean) As Boolean
        Dim ret As Boolean = False
        Dim objTable As DataTable = Nothing
        Dim objAdapter As OleDb.OleDbDataAdapter = Nothing
        Dim objRow As DataRow = Nothing

        Try
            Dim sqlstr As String
            sqlstr = String.Format("select top 1 * from t_settings where nm='{0}' order by val desc", Me.strShowHyphenInPostCodeSettingName.Replace("'", "''"))

            If mobjDBM.SelectData(sqlstr, objTable, objAdapter) < 0 Then
                Exit Try
            End If

            If objTable.Rows.Count < 1 Then
                ' No row exists for this name yet, so a new one is added. Its value defaults to
                ' "0" and becomes "1" only when fShow is True.
                objRow = objTable.NewRow
                objRow("nm") = strShowHyphenInPostCodeSettingName
                objRow("val") = "0"
                If fShow = True Then objRow("val") = "1"
                objTable.Rows.Add(objRow)
                If mobjDBM.DB_Update(objTable, objAdapter) Then
                    ret = True
                End If
            Else
                objTable.Rows(0)("nm") = strShowHyphenInPostCodeSettingName
                If fShow = True Then
                    objTable.Rows(0)("val") = "1"
                Else
                    objTable.Rows(0)("val") = "0"
                End If
                If mobjDBM.DB_Update(objTable, objAdapter) Then
                    ret = True
                End If
            End If
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: setShowHyphenInPostCode (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: setShowHyphenInPostCode (Exception) {0}", ex.StackTrace)
        End Try

        setShowHyphenInPostCode = ret
    End Function

    ''' <summary>
    ''' Saves the colour of lblForeColor as three settings holding the decimal R, G and B, for
    ''' example 255 becomes "255". It then applies the colour to the sample, the twelve fixed label
    ''' controls and the dynamic samples. The results of setSettings are ignored, so the controls
    ''' change even if a write fails.
    ''' </summary>
    Private Sub updateStringColor()
        Dim cr As Color = Me.lblForeColor.ForeColor

        Try
            setSettings(Me.strStringColorRSettingName, CStr(cr.R))
            setSettings(Me.strStringColorGSettingName, CStr(cr.G))
            setSettings(Me.strStringColorBSettingName, CStr(cr.B))

            Me.alcSample.gStringColor = cr
            Me.alcLabel01.gStringColor = cr
            Me.alcLabel02.gStringColor = cr
            Me.alcLabel03.gStringColor = cr
            Me.alcLabel04.gStringColor = cr
            Me.alcLabel05.gStringColor = cr
            Me.alcLabel06.gStringColor = cr
            Me.alcLabel07.gStringColor = cr
            Me.alcLabel08.gStringColor = cr
            Me.alcLabel09.gStringColor = cr
            Me.alcLabel10.gStringColor = cr
            Me.alcLabel11.gStringColor = cr
            Me.alcLabel12.gStringColor = cr

            If malcSamples Is Nothing = False Then
                For Each alc As AddressLabelControl In malcSamples
                    ' The dynamic sample whose Tag equals idxSelectLabel is skipped and keeps its
                    ' current colour.
                    If alc.Tag = Me.idxSelectLabel Then
                        Continue For
                    End If

                    alc.gStringColor = cr
                Next
            End If
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: updateStringColor (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: updateStringColor (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Saves malignHorizontal as text through CStr and applies it to the sample, the fixed labels
    ''' and every dynamic sample, with no entry skipped.
    ''' </summary>
    Private Sub updateStringAlign()
        Dim cr As Color = Me.lblForeColor.ForeColor

        Try
            setSettings(Me.strStringAlignSettingName, CStr(malignHorizontal))

            Me.alcSample.gStringAlign = malignHorizontal
            Me.alcLabel01.gStringAlign = malignHorizontal
            Me.alcLabel02.gStringAlign = malignHorizontal
            Me.alcLabel03.gStringAlign = malignHorizontal
            Me.alcLabel04.gStringAlign = malignHorizontal
            Me.alcLabel05.gStringAlign = malignHorizontal
            Me.alcLabel06.gStringAlign = malignHorizontal
            Me.alcLabel07.gStringAlign = malignHorizontal
            Me.alcLabel08.gStringAlign = malignHorizontal
            Me.alcLabel09.gStringAlign = malignHorizontal
            Me.alcLabel10.gStringAlign = malignHorizontal
            Me.alcLabel11.gStringAlign = malignHorizontal
            Me.alcLabel12.gStringAlign = malignHorizontal

            If malcSamples Is Nothing = False Then
                For Each alc As AddressLabelControl In malcSamples
                    alc.gStringAlign = malignHorizontal
                Next
            End If
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: updateStringAlign (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: updateStringAlign (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Generic read: returns the stored text, or defVal (Nothing when omitted) on a failed query,
    ''' no row, a null value or an exception. Duplicate names follow the same top-1 / highest-value
    ''' rule as the other reads.
    ''' </summary>
    Private Function getSettings(ByVal name As String, Optional ByVal defVal As String = Nothing) As String
        Dim ret As String = defVal
        Dim objTable As DataTable = Nothing

        Try
            Dim sqlstr As String
            sqlstr = String.Format("select top 1 val from t_settings where nm='{0}' order by val desc", name.Replace("'", "''"))

            If mobjDBM.SelectData(sqlstr, objTable) < 0 Then
                Exit Try
            End If

            If objTable.Rows.Count < 1 OrElse objTable.Rows(0).IsNull("val") Then
                Exit Try
            End If

            ret = objTable.Rows(0)("val")

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: getSettings (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: getSettings (Exception) {0}", ex.StackTrace)
        End Try

        getSettings = ret
    End Function
    ''' <summary>
    ''' Generic insert-or-update of one name/value pair through the selected adapter. Returns True
    ''' only when DB_Update succeeds. With duplicate rows, only the highest-valued one is
    ''' overwritten.
    ''' </summary>
    Private Function setSettings(ByVal name As String, ByVal val As String) As Boolean
        Dim ret As Boolean = False
        Dim objTable As DataTable = Nothing
        Dim objAdapter As OleDb.OleDbDataAdapter = Nothing
        Dim objRow As DataRow = Nothing

        Try
            Dim sqlstr As String
            sqlstr = String.Format("select top 1 * from t_settings where nm='{0}' order by val desc", name.Replace("'", "''"))

            If mobjDBM.SelectData(sqlstr, objTable, objAdapter) < 0 Then
                Exit Try
            End If

            If objTable.Rows.Count < 1 Then
                objRow = objTable.NewRow
                objRow("nm") = name
                objRow("val") = val
                objTable.Rows.Add(objRow)
                If mobjDBM.DB_Update(objTable, objAdapter) Then
                    ret = True
                End If
            Else
                objTable.Rows(0)("nm") = name
                objTable.Rows(0)("val") = val
                If mobjDBM.DB_Update(objTable, objAdapter) Then
                    ret = True
                End If
            End If
        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: setSettings (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: setSettings (Exception) {0}", ex.StackTrace)
        End Try

        setSettings = ret
    End Function

    ''' <summary>
    ''' Recomputes the enabled and visible state of the form's controls from the mode, mMemberId,
    ''' the list selection, the page counters, the target list and mPrintPaperSelected. Later blocks
    ''' override earlier ones, so the order of the blocks matters.
    ''' </summary>
    Private Sub updateControlStatus()
        ' Editing fields and the register button depend on mMemberId being positive.
        Dim m As Boolean = Me.mMemberId > 0

        Dim idx As Integer = -1
        Dim lbltarg As Boolean = False

        ' Address mode shows the address and name fields and puts the record-navigation buttons at
        ' y=59. Goods mode hides those fields and moves the same buttons to x=803..896 at y=12.
        If mTypeMode = frmLabelPrint.mTypeLabel.TypeAddress Then
            Me.btnModeAddress.Enabled = False
            Me.btnModeGoods.Enabled = True
            Me.lblMemberAllCount.Visible = True
            Me.lblGoodsAllCount.Visible = False
            Me.lblName.Visible = True
            Me.Label5.Visible = True
            Me.Label6.Visible = True
            Me.Label7.Visible = True
            Me.Label9.Visible = True
            Me.Panel15.Visible = True
            Me.Panel16.Visible = True
            Me.Panel17.Visible = True
            Me.Panel18.Visible = True
            Me.lblPersonNm.Visible = True
            Me.txtPostCode.Visible = True
            Me.txtAddress1.Visible = True
            Me.txtAddress2.Visible = True
            Me.txtName1.Visible = True
            Me.txtName2.Visible = True
            Me.btnSearchPostCode.Visible = True

            Me.txtPostCode.Enabled = m
            Me.btnSearchPostCode.Enabled = m
            Me.txtAddress1.Enabled = m
            Me.txtAddress2.Enabled = m
            Me.txtName1.Enabled = m
            Me.txtName2.Enabled = m

            Me.btnFirst.Location = New Point(16, 59)
            Me.btnPrevious.Location = New Point(47, 59)
            Me.btnNext.Location = New Point(78, 59)
            Me.btnEnd.Location = New Point(109, 59)
        Else
            Me.btnModeAddress.Enabled = True
            Me.btnModeGoods.Enabled = False
            Me.lblMemberAllCount.Visible = False
            Me.lblGoodsAllCount.Visible = True
            Me.lblName.Visible = False
            Me.Label5.Visible = False
            Me.Label6.Visible = False
            Me.Label7.Visible = False
            Me.Label9.Visible = False

            Me.Panel15.Visible = False
            Me.Panel16.Visible = False
            Me.Panel17.Visible = False
            Me.Panel18.Visible = False
            Me.lblPersonNm.Visible = False
            Me.txtPostCode.Visible = False
            Me.btnSearchPostCode.Visible = False
            Me.txtAddress1.Visible = False
            Me.txtAddress2.Visible = False
            Me.txtName1.Visible = False
            Me.txtName2.Visible = False

            Me.btnFirst.Location = New Point(803, 12)
            Me.btnPrevious.Location = New Point(834, 12)
            Me.btnNext.Location = New Point(865, 12)
            Me.btnEnd.Location = New Point(896, 12)
        End If

        If mTypeMode = frmLabelPrint.mTypeLabel.TypeAddress Then
            Me.btnMainRegister.Enabled = m
            Me.btnMainNew.Enabled = True
            ' Delete needs both a positive mMemberId and mboolHasLabelData.
            Me.btnMainDelete.Enabled = If(m AndAlso Me.mboolHasLabelData, True, False)

            Me.btnMainRegister.Visible = True
            Me.btnMainNew.Visible = True
            Me.btnMainDelete.Visible = True
        Else
            Me.btnMainRegister.Enabled = False
            Me.btnMainNew.Enabled = False
            Me.btnMainDelete.Enabled = False

            Me.btnMainRegister.Visible = False
            Me.btnMainNew.Visible = False
            Me.btnMainDelete.Visible = False
        End If

        ' The postfix-space option can be changed only while the name-space option is checked.
        Me.chkSpacePostfix.Enabled = Me.chkSpaceName.Checked

        ' When the current record is found, First and Previous are disabled on the first row and
        ' Next and End on the last. With 5 rows and the current one at index 4, only First and
        ' Previous stay enabled. When the record is not found, only First and End are enabled.
        If lsvCurrent.Items.Count > 0 Then
            Dim item As ListViewItem = findListViewItem(mMemberId, mTypeMode)
            If item IsNot Nothing Then
                Me.btnNext.Enabled = item.Index < lsvCurrent.Items.Count - 1
                Me.btnEnd.Enabled = item.Index < lsvCurrent.Items.Count - 1
                Me.btnFirst.Enabled = item.Index > 0
                Me.btnPrevious.Enabled = item.Index > 0
            Else
                Me.btnNext.Enabled = False
                Me.btnEnd.Enabled = True
                Me.btnFirst.Enabled = True
                Me.btnPrevious.Enabled = False
            End If
        Else
            Me.btnNext.Enabled = False
            Me.btnEnd.Enabled = False
            Me.btnFirst.Enabled = False
            Me.btnPrevious.Enabled = False
        End If

        ' cntPageCurrent is zero-based. With cntPageAll = 3 and page 2 current, Next and Last are
        ' disabled (2 < 2 is false).
        Me.btnPageFirst.Enabled = cntPageCurrent > 0
        Me.btnPagePrevious.Enabled = cntPageCurrent > 0
        Me.btnPageLast.Enabled = cntPageCurrent < cntPageAll - 1
        Me.btnPageNext.Enabled = cntPageCurrent < cntPageAll - 1

        Me.btnTargetSelected.Enabled = Me.lsvCurrent.SelectedIndices.Count > 0
        Me.btnTargetClear.Enabled = Me.targetMemberInfo.Count > 0
        Me.btnTargetClear1.Enabled = idxSelectLabel >= 0

        Me.btnTargetReplace.Enabled = False
        If Me.lsvCurrent.SelectedItems.Count = 1 AndAlso idxSelectLabel >= 0 Then
            Me.btnTargetReplace.Enabled = True
        End If

        ' This decides the final state of btnTargetClear1 and overrides the assignment just above.
        ' The absolute slot is LabelCountInPage * cntPageCurrent + idxSelectLabel, for example 12
        ' * 2 + 3 = 27. It enables the button only if that slot exists in targetMemberInfo and is
        ' not Nothing.
        If idxSelectLabel >= 0 Then
            idx = Me.LabelCountInPage * cntPageCurrent + idxSelectLabel
            If idx < Me.targetMemberInfo.Count Then
                If targetMemberInfo(idx) Is Nothing = False Then
                    lbltarg = True
                End If
            End If
        End If

        btnTargetClear1.Enabled = lbltarg

        If mTypeMode = frmLabelPrint.mTypeLabel.TypeAddress Then
            chkNormalArrange.Visible = True
            chkShowHyphenInPostCode.Visible = True
            chkSpaceName.Visible = True
            chkSpacePostfix.Visible = True
        Else
            chkNormalArrange.Visible = False
            chkShowHyphenInPostCode.Visible = False
            chkSpaceName.Visible = False
            chkSpacePostfix.Visible = False
        End If

        ' Without a selected paper, the target, page and save/load controls are turned off
        ' whatever was computed above. This block must therefore stay after those assignments.
        ' btnTargetClear1 is not affected here.
        If mPrintPaperSelected = False Then
            Me.btnTargetSelected.Enabled = False
            Me.btnTargetReplace.Enabled = False
            Me.btnTargetClear.Enabled = False

            Me.btnPageFirst.Enabled = False
            Me.btnPagePrevious.Enabled = False
            Me.btnPageNext.Enabled = False
            Me.btnPageLast.Enabled = False
            Me.lblPageCount.Enabled = False
            Me.btnPageNew.Enabled = False

            Me.btnSaveTargets.Enabled = False
            Me.btnLoadTargets.Enabled = False
        Else
            Me.btnPageNew.Enabled = True

            Me.btnSaveTargets.Enabled = True
            Me.btnLoadTargets.Enabled = True
            Me.lblPageCount.Enabled = True
        End If

        ' Column 1 is blanked for every row and then marked "○" for each target of the current
        ' mode found in the list. BeginUpdate/EndUpdate hold off repainting while this happens.
        Me.lsvCurrent.BeginUpdate()

        For Each litm As ListViewItem In Me.lsvCurrent.Items
            litm.SubItems(1).Text = ""
        Next

        For Each target As InfoId In targetMemberInfo
            ' Targets of the other label type are kept in the list but not marked.
            If target.Type <> Me.mTypeMode Then
                Continue For
            End If

            Dim item As ListViewItem = findListViewItem(target)
            If item Is Nothing = False Then
                item.SubItems(1).Text = "○"
            End If
        Next

        Me.lsvCurrent.EndUpdate()
    End Sub

    ''' <summary>
    ''' Every row whose text, read as a number, equals mMemberId is selected, becomes the cursor and
    ''' tag, and triggers selectPerson(False). The loop does not stop at the first match.
    ''' </summary>
    Private Sub selectMemberInListView()
        For Each lvi As ListViewItem In Me.lsvCurrent.Items
            If CDbl(lvi.Text) = Me.mMemberId Then
                Me.lsvCurrent.SelectItem(lvi)
                Me.lsvCurrent.CurrentCursor = Me.lsvCurrent.LastSelectedItem.Index
                Me.lsvCurrent.ListViewItemTag = Me.lsvCurrent.Items(Me.lsvCurrent.CurrentCursor).Tag

                selectPerson(False)
            End If
        Next
    End Sub

#Region "   ラベル描画関連"
    ''' <summary>
    ''' When mSampleScale is NaN, 0 or less, or above 100, this computes the label size from the A4
    ''' page and fits it into alcSample. Example: margins of 10 mm each side, 2 columns and a 5 mm
    ''' gap give (210-10-10-5)/2 = 92.5 mm wide. This branch is the only place the base size, centre
    ''' and scale limits are set. Otherwise the method just reapplies the stored bounds.
    ''' </summary>
    Private Sub updateSample()
        Const LabelWidth As Double = 210.0# ' A4
        Const LabelHeight As Double = 297.0# ' A4
        Dim sampleWidthMM As Double = 86.4
        Dim sampleHeightMM As Double = 42.3
        Dim sampleRatioPreview As Double = -1
        Dim sampleWidth As Double = -1
        Dim sampleHeight As Double = -1
        Dim sampleRatio As Double = -1

        Dim changeScale As Boolean = False

        Try
            sampleWidth = alcSample.Width
            sampleHeight = alcSample.Height
            sampleRatio = sampleWidth / sampleHeight

            If Single.IsNaN(mSampleScale) OrElse _
                    mSampleScale <= 0 OrElse 100 < mSampleScale Then
                changeScale = True
            End If

            If changeScale Then
                sampleWidthMM = (LabelWidth - mPrintLeftMargin - mPrintRightMargin - (mPrintHorizontalCount - 1) * mPrintHorizontalSpace) / mPrintHorizontalCount
                sampleHeightMM = (LabelHeight - mPrintTopMargin - mPrintBottomMargin - (mPrintVerticalCount - 1) * mPrintVerticalSpace) / mPrintVerticalCount
                sampleRatioPreview = sampleWidthMM / sampleHeightMM
                ' Whichever side limits the fit uses the control size minus 6 px, and the other
                ' side follows the label's aspect ratio.
                If sampleRatioPreview >= sampleRatio Then
                    mSampleWidth = CSng(sampleWidth - 6)
                    mSampleHeight = CSng(mSampleWidth / sampleRatioPreview)
                Else
                    mSampleHeight = CSng(sampleHeight - 6)
                    mSampleWidth = CSng(mSampleHeight * sampleRatioPreview)
                End If

                ' Base size is the label's size at 100%, converted from mm to pixels: DPI * mm /
                ' 25.4. For example, 96 DPI and 92.5 mm give about 349.6 px.
                mSampleBaseWidth = CSng(Utilities.GetDisplayDPI(Me) * sampleWidthMM / 25.4)
                mSampleBaseHeight = CSng(Utilities.GetDisplayDPI(Me) * sampleHeightMM / 25.4)
                mSampleScale = mSampleWidth / mSampleBaseWidth

                ' The fitted scale is floored to one decimal and kept within 0.1 to 1.0. For
                ' example, 0.87 becomes 0.8, 0.05 becomes 0.1 and 1.4 becomes 1.0.
                mSampleScale = CSng(Math.Min(Math.Max(Math.Floor(mSampleScale * 10) / 10, 0.1), 1.0))

                ' Size is recomputed from the rounded scale, so the sample matches the displayed
                ' percentage exactly.
                mSampleWidth = mSampleBaseWidth * mSampleScale
                mSampleHeight = mSampleBaseHeight * mSampleScale

                mSampleCenterX = CSng(sampleWidth / 2)
                mSampleCenterY = CSng(sampleHeight / 2)

                mSampleLeft = mSampleCenterX - (mSampleWidth / 2)
                mSampleTop = mSampleCenterY - (mSampleHeight / 2)

                ' The fitted scale becomes the minimum, so zooming only enlarges, up to 100%.
                mSampleScaleMin = mSampleScale
                mSampleScaleMax = 1.0

                ' When the fit already reaches 1.0, min and max are both 1.0 and the zoom controls
                ' are hidden.
                mSampleScalable = Not (mSampleScaleMin = 1.0 AndAlso mSampleScaleMax = 1.0)

                Me.btnSampleScaleDownS.Visible = mSampleScalable
                Me.btnSampleScaleUpS.Visible = mSampleScalable
                Me.btnSampleScaleDown.Visible = mSampleScalable
                Me.btnSampleScaleUp.Visible = mSampleScalable
                Me.lblSampleScaleBar.Visible = mSampleScalable
                Me.lblSampleScaleChange.Visible = mSampleScalable
                Me.pnlSampleScale.Visible = mSampleScalable
            End If

            Me.alcSample.Bounds = New Rectangle(CInt(mSampleLeft), CInt(mSampleTop), CInt(mSampleWidth), CInt(mSampleHeight))
            Me.alcSample.Invalidate()

            updateSampleScalerStatus()

            ' For example, a scale of 0.8 shows as "80%".
            Me.lblSampleScale.Text = String.Format("{0}%", Math.Round(CDbl(mSampleScale * 100)))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shifts the top-left corner by the given delta and recomputes the centre from it, so later
    ''' zooms keep this new centre fixed.
    ''' </summary>
    Private Sub moveSample(ByVal x As Single, ByVal y As Single)
        Try
            mSampleLeft += x
            mSampleTop += y
            mSampleCenterX = mSampleLeft + (mSampleWidth / 2)
            mSampleCenterY = mSampleTop + (mSampleHeight / 2)

            updateSample()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clamps the requested scale to [mSampleScaleMin, mSampleScaleMax], resizes from the base size
    ''' and keeps the centre fixed. Example: centre (200,150), base 350x175 and scale 0.5 give
    ''' 175x87.5 at left 112.5 and top 106.25.
    ''' </summary>
    Private Sub scaleSample(ByVal scale As Single)
        Dim width As Single = -1
        Dim height As Single = -1
        Dim ldx As Single = -1
        Dim ldy As Single = -1

        Try
            mSampleScale = Math.Min(Math.Max(scale, mSampleScaleMin), mSampleScaleMax)

            width = mSampleBaseWidth * mSampleScale
            height = mSampleBaseHeight * mSampleScale

            mSampleWidth = width
            mSampleHeight = height

            mSampleLeft = mSampleCenterX - (mSampleWidth / 2)
            mSampleTop = mSampleCenterY - (mSampleHeight / 2)

            updateSample()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Disables the zoom-down and zoom-up buttons at the limits and places the slider thumb
    ''' linearly: at the bottom for the minimum, at the top for the maximum. Example: bar top 0,
    ''' height 100, thumb height 10 and a scale halfway between give a thumb top of 100-10-0.5*90 =
    ''' 45.
    ''' </summary>
    Private Sub updateSampleScalerStatus()
        Try
            Me.btnSampleScaleDown.Enabled = True
            Me.btnSampleScaleUp.Enabled = True

            If mSampleScale <= mSampleScaleMin Then
                Me.btnSampleScaleDown.Enabled = False
            End If

            If mSampleScale >= mSampleScaleMax Then
                Me.btnSampleScaleUp.Enabled = False
            End If

            Me.lblSampleScaleChange.Enabled = Me.btnSampleScaleDown.Enabled OrElse Me.btnSampleScaleUp.Enabled

            Me.lblSampleScaleChange.Top = CInt(Me.lblSampleScaleBar.Bottom - Me.lblSampleScaleChange.Height - ((mSampleScale - mSampleScaleMin) / (mSampleScaleMax - mSampleScaleMin)) * (Me.lblSampleScaleBar.Height - Me.lblSampleScaleChange.Height))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does nothing unless StartSampleMovingMode has set the flag. The delta is the current mouse
    ''' location minus the point recorded when the drag started; that recorded point is not changed
    ''' here.
    ''' </summary>
    Private Sub DoSampleMoving(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.sampleMoving = False Then
            Return
        End If

        Dim lft As Point = e.Location - CType(sampleMoveStartMousePoint, Size)
        moveSample(lft.X, lft.Y)
        Me.sampleMoveStartTopLeft = Me.alcSample.Location
    End Sub

    Private Sub StartSampleMovingMode(ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.sampleMoving = True
        Me.sampleMoveStartTopLeft = Me.alcSample.Location
        Me.sampleMoveStartMousePoint = e.Location
    End Sub

    Private Sub FinishSampleMovingMode()
        Me.sampleMoving = False
        Me.sampleMoveStartTopLeft = Point.Empty
        Me.sampleMoveStartMousePoint = Point.Empty
    End Sub

    ''' <summary>
    ''' Moves the slider thumb by the vertical mouse delta, kept inside the bar. It then turns the
    ''' thumb position back into a scale, the inverse of updateSampleScalerStatus.
    ''' </summary>
    Private Sub DoSampleScaling(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim topleft As New Point()
        Dim changeTop As Single = -1
        Dim scale As Single = -1

        If Me.sampleScaling = False Then
            Return
        End If

        topleft = e.Location - CType(sampleScaleStartMousePoint, Size)

        changeTop = Math.Max(Me.lblSampleScaleChange.Top + topleft.Y, Me.lblSampleScaleBar.Top)
        changeTop = Math.Min(changeTop, Me.lblSampleScaleBar.Bottom - Me.lblSampleScaleChange.Height)
        Me.lblSampleScaleChange.Top = CInt(changeTop)

        ' Top of the bar means the maximum and bottom means the minimum. Example: bar top 0,
        ' height 100, thumb 10, thumb top 45, min 0.1 and max 1.0 give 1.0 - 45/90 * 0.9 = 0.55.
        ' Through updateSample, scaleSample then places the thumb again from the clamped scale.
        scale = CSng(mSampleScaleMax - ((1.0 * (Me.lblSampleScaleChange.Top - Me.lblSampleScaleBar.Top)) / (Me.lblSampleScaleBar.Height - Me.lblSampleScaleChange.Height) * (mSampleScaleMax - mSampleScaleMin)))
        scaleSample(scale)

        Me.sampleScaleStartTopLeft = Me.lblSampleScaleChange.Location
    End Sub

    ''' <summary>
    ''' Must run before DoSampleScaling does anything; it records the thumb position and the mouse
    ''' point at the start of the drag.
    ''' </summary>
    Private Sub StartSampleScalingMode(ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.sampleScaling = True
        Me.sampleScaleStartTopLeft = Me.lblSampleScaleChange.Location
        Me.sampleScaleStartMousePoint = e.Location
    End Sub

    ''' <summary>
    ''' Clears the flag so further DoSampleScaling calls return at once, and resets the recorded
    ''' points to Point.Empty.
    ''' </summary>
    Private Sub FinishSampleScalingMode()
        Me.sampleScaling = False
        Me.sampleScaleStartTopLeft = Point.Empty
        Me.sampleScaleStartMousePoint = Point.Empty
    End Sub

#End Region

#End Region

#End Region

End Class
