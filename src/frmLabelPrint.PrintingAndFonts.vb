' Prints address labels page by page onto a grid laid out in millimetres, saves and reloads the
' target list with the form's label options as a key:value text file, and runs the font-name and
' font-size pickers. Each print page call advances cntPrintCurrent and renders that page's targets
' through one reused AddressLabelControl into a bitmap scaled into each cell. It then asks for
' another page while pages remain. savePrintTargets writes the lines loadPrintTargets parses, so
' key names and value formats must stay in step. The owner-drawn font list builds selectedFont,
' which the selection handler hands to the combo box.
Imports System.Text
Imports System.Text.RegularExpressions

Partial Class frmLabelPrint
    Inherits frmChild


    ''' <summary>
    ''' Draws one page of labels for a PrintPage event, working slot positions out in millimetres
    ''' and scaling them to page units. Errors are only logged; a failure before HasMorePages is set
    ''' leaves it false, which ends the print job.
    ''' </summary>
    Private Sub printAddressLabelPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Const A4_PAPER_WIDTH As Double = 210
        Const A4_PAPER_HEIGHT As Double = 297
        Const ADDRESS_LABEL_LEFT_HAGAKI As Double = 18.6
        Const ADDRESS_LABEL_TOP_HAGAKI As Double = 21.2
        Const ADDRESS_LABEL_WIDTH_HAGAKI As Double = 86.4
        Const ADDRESS_LABEL_HEIGHT_HAGAKI As Double = 42.3

        Const ADDRESS_LABEL_HORIZONTAL_COUNT As Integer = 2 ' 横方向の配置個数 
        Const ADDRESS_LABEL_VERTICAL_COUNT As Integer = 6    ' 縦方向の配置個数 


        Const ADDRESS_LABEL_HORIZONTAL_SPACE As Double = 0
        Const ADDRESS_LABEL_VERTICAL_SPACE As Double = 0

        Try
            ' 用紙サイズや余白、ラベルの大きさから、レイアウトを計算
            Dim mPaperWidth As Double = A4_PAPER_WIDTH
            Dim mPaperHeight As Double = A4_PAPER_HEIGHT
            Dim mLeftMargin As Double = ADDRESS_LABEL_LEFT_HAGAKI
            Dim mTopMargin As Double = ADDRESS_LABEL_TOP_HAGAKI
            Dim mLabelWidth As Double = ADDRESS_LABEL_WIDTH_HAGAKI
            Dim mLabelHeigt As Double = ADDRESS_LABEL_HEIGHT_HAGAKI
            Dim mHorizontalSpace As Double = ADDRESS_LABEL_HORIZONTAL_SPACE
            Dim mVerticalSpace As Double = ADDRESS_LABEL_VERTICAL_SPACE
            Dim mHorizontalCount As Integer = ADDRESS_LABEL_HORIZONTAL_COUNT
            Dim mVerticalCount As Integer = ADDRESS_LABEL_VERTICAL_COUNT


            mLeftMargin = Convert.ToDouble(mPrintLeftMargin)
            mTopMargin = Convert.ToDouble(mPrintTopMargin)
            mHorizontalSpace = Convert.ToDouble(mPrintHorizontalSpace)
            mVerticalSpace = Convert.ToDouble(mPrintVerticalSpace)
            mHorizontalCount = mPrintHorizontalCount
            mVerticalCount = mPrintVerticalCount

            ' Label size is the paper left after both margins and the gaps between labels, shared
            ' among the labels across or down. With margins 18.6 and 18.6, no gap and 2 across:
            ' (210 - 37.2) / 2 = 86.4 mm; with margins 21.2 and 21.2 and 6 down: (297 - 42.4) / 6
            ' ≈ 42.43 mm.
            mLabelWidth = (mPaperWidth - Convert.ToDouble(mPrintLeftMargin) - Convert.ToDouble(mPrintRightMargin) - Convert.ToDouble(mPrintHorizontalSpace * (mPrintHorizontalCount - 1))) / mPrintHorizontalCount
            mLabelHeigt = (mPaperHeight - Convert.ToDouble(mPrintTopMargin) - Convert.ToDouble(mPrintBottomMargin) - Convert.ToDouble(mPrintVerticalSpace * (mPrintVerticalCount - 1))) / mPrintVerticalCount

            ' HardMarginX/Y are in hundredths of an inch, so * 2.54 * 10 / 100 gives millimetres
            ' (25 becomes 6.35). Subtracting them shifts positions measured from the paper edge to
            ' the printable area's corner, where the printer's drawing origin sits.
            mLeftMargin -= e.PageSettings.HardMarginX * 2.54 * 10 / 100
            mTopMargin -= e.PageSettings.HardMarginY * 2.54 * 10 / 100

            ' The counter is advanced before mStartIndex is taken from it, so the new value names
            ' the page being drawn; with 12 labels per page and the counter now 1, targets 12 to
            ' 23 are drawn.
            cntPrintCurrent += 1
            Dim mConvertWidth As Double = e.PageBounds.Width
            Dim mConvertHeight As Double = e.PageBounds.Height
            ' Page units per millimetre on each axis; PageBounds is in hundredths of an inch, so
            ' an A4 width of about 827 gives about 3.94. The two ratios are applied separately to
            ' x and y values.
            Dim mWidthPerHeight As Double = mConvertWidth / A4_PAPER_WIDTH
            Dim mHeightPerWidth As Double = mConvertHeight / A4_PAPER_HEIGHT
            Dim mConvertPerMM As Double
            If (mHeightPerWidth < mWidthPerHeight) Then
                mConvertPerMM = mHeightPerWidth
            Else
                mConvertPerMM = mWidthPerHeight
            End If


            Dim mCountInPage As Integer = mHorizontalCount * mVerticalCount
            ' The label is rendered into a bitmap this many times larger than its drawn size and
            ' shrunk by DrawImage for finer output; a 340-unit-wide cell becomes a 1020-pixel
            ' bitmap when printing, 340 in preview.
            Dim mResolutionRateX As Double = 3
            If (mboolPrintForPreview = True) Then
                mResolutionRateX = 1    ' プレビューの場合は少し低めでいいや
            End If

            Dim mWidth4Draw As Double = mLabelWidth * mWidthPerHeight
            Dim mHeight4Draw As Double = mLabelHeigt * mHeightPerWidth

            Dim mXBitmap As Integer = mWidth4Draw * mResolutionRateX
            Dim mYBitmap As Integer = mHeight4Draw * mResolutionRateX


            ' One bitmap and one label control serve every slot: each target redraws the whole
            ' bitmap before it is placed, and both are disposed when the page is done.
            Dim mCanvasBmp As Bitmap = New Bitmap(mXBitmap, mYBitmap)
            Dim mAddressLabel As AddressLabelControl = New AddressLabelControl()

            mAddressLabel.gFontName = mstrFontName
            mAddressLabel.gBaseFontSize = msingleFontSize
            ' A size of zero or below means automatic, and the default for the current label type
            ' is used.
            If (mAddressLabel.gBaseFontSize <= 0) Then
                If (mTypeMode = mTypeLabel.TypeAddress) Then
                    mAddressLabel.gBaseFontSize = intFontSizeForAddressLabel
                Else
                    mAddressLabel.gBaseFontSize = intFontSizeForNameSear
                End If
            End If
            mAddressLabel.BackColor = Color.White
            mAddressLabel.Size = New Size(mXBitmap, mYBitmap)

            mAddressLabel.gShowHyphenInPostCode = chkShowHyphenInPostCode.Checked
            mAddressLabel.gSpaceName = chkSpaceName.Checked
            mAddressLabel.gSpacePostfix = chkSpacePostfix.Checked
            mAddressLabel.gRotate90D = chkChangeDirection.Checked
            mAddressLabel.gNormalArrange = chkNormalArrange.Checked

            mAddressLabel.gStringColor = Me.lblForeColor.ForeColor
            mAddressLabel.gStringAlign = malignHorizontal

            Dim mStartIndex As Integer = LabelCountInPage * cntPrintCurrent
            Dim mLast As Integer = mStartIndex + LabelCountInPage - 1

            Dim i As Integer = 0


            ' y walks the columns and x the rows, with i growing in the inner loop, so consecutive
            ' targets fill the first column top to bottom before the next begins. Both loops stop
            ' once targets run out, leaving the remaining slots empty.
            For y As Integer = 1 To mHorizontalCount
                For x As Integer = 1 To mVerticalCount
                    If ((mStartIndex + i) >= targetMemberInfo.Count) Then
                        Exit For
                    End If

                    ' Offset in millimetres is the margin plus (column - 1) gaps and label widths;
                    ' for the second column with margin 12.25, no gap and width 86.4 that is 98.65
                    ' mm.
                    Dim labelLeft As Double = (mLeftMargin + (mHorizontalSpace * (y - 1)) + (mLabelWidth * (y - 1)))
                    Dim labelTop As Double = (mTopMargin + (mVerticalSpace * (x - 1)) + (mLabelHeigt * (x - 1)))

                    labelLeft = labelLeft * mWidthPerHeight
                    labelTop = labelTop * mHeightPerWidth

                    mAddressLabel.gAddressInfo = getAddressInfo(findTargetData(targetMemberInfo(mStartIndex + i)), targetMemberInfo(mStartIndex + i).Type)
                    mAddressLabel.DrawToBitmap(mCanvasBmp, New Rectangle(0, 0, mCanvasBmp.Width, mCanvasBmp.Height))
                    e.Graphics.DrawImage(mCanvasBmp, CSng(labelLeft), CSng(labelTop), CSng(mWidth4Draw), CSng(mHeight4Draw))
                    i += 1
                Next
                If ((mStartIndex + i) >= targetMemberInfo.Count) Then
                    Exit For
                End If
            Next
            mCanvasBmp.Dispose()
            mAddressLabel.Dispose()
            ' Another page is requested while the next counter value is below cntPageAll; with
            ' cntPageAll 3 this holds after pages 0 and 1 but not after page 2.
            If (cntPrintCurrent + 1) < cntPageAll Then
                e.HasMorePages = True
            End If
            ' In preview, outlines of every slot, filled or not, are drawn over the labels and the
            ' layout values are logged for checking alignment.
            If (mboolPrintForPreview = True) Then

                Console.WriteLine(">>>>>")
                For y As Integer = 1 To mHorizontalCount
                    For x As Integer = 1 To mVerticalCount
                        Dim labelLeft As Single = (mLeftMargin + (mHorizontalSpace * (y - 1)) + (mLabelWidth * (y - 1)))
                        Dim labelTop As Single = (mTopMargin + (mVerticalSpace * (x - 1)) + (mLabelHeigt * (x - 1)))
                        e.Graphics.DrawRectangle(Pens.Black,
                            CInt(labelLeft * mWidthPerHeight),
                            CInt(labelTop * mHeightPerWidth),
                            CInt(mLabelWidth * mWidthPerHeight),
                            CInt(mLabelHeigt * mHeightPerWidth))
                        Console.WriteLine("x: {0}, y: {1}, leftMargin: {2}, topMargin: {3}, labelWidth: {4}, labelHeight: {5}, ratioWidth: {12}, ratioHeight: {13}, gleft: {6}, gtop: {7}, dx: {8}, dy: {9}, dw: {10}, dh: {11}, dxo: {14}, dyo: {15}", y, x, mLeftMargin, mTopMargin, mLabelWidth, mLabelHeigt, labelLeft, labelTop, CInt(labelLeft * mWidthPerHeight - (y - 1)), CInt(labelTop * mHeightPerWidth - (x - 1)), CInt(mLabelWidth * mWidthPerHeight), CInt(mLabelHeigt * mHeightPerWidth), mWidthPerHeight, mHeightPerWidth, mWidthPerHeight, labelTop * mHeightPerWidth)
                    Next
                Next
                Console.WriteLine("<<<<<")
            End If

        Catch ex As Exception
            Console.WriteLine("frmLabelPrint: printAddressLabelPage (Exception) {0}", ex.Message)
            Console.WriteLine("frmLabelPrint: printAddressLabelPage (Exception) {0}", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the label options and target IDs to a chosen file, one key:value line each.
    ''' Cancelling returns silently; any failure is logged and reported as a failed save.
    ''' </summary>
    Public Sub savePrintTargets()
        Dim bResult As Boolean = False
        Dim mSettingString As System.Text.StringBuilder = Nothing
        Dim mDlg As System.Windows.Forms.SaveFileDialog
        Try
            mDlg = New System.Windows.Forms.SaveFileDialog()
            mDlg.AddExtension = True
            mDlg.CheckFileExists = False
            mDlg.CheckPathExists = True
            mDlg.Filter = "印刷対象情報(*.lpt)|*.lpt|すべてのファイル(*.*)|*.*"
            mDlg.FilterIndex = 1
            mDlg.Title = "印刷対象情報ファイルを指定してください"
            If (mDlg.ShowDialog() <> DialogResult.OK) Then
                Exit Sub
            End If

            mSettingString = New System.Text.StringBuilder
            ' Arguments are newline first and value second, hence {1}{0}. Booleans come out as
            ' True or False, which the loader compares with Boolean.TrueString, and the mode as
            ' its enum name.
            mSettingString.AppendFormat("mode:{1}{0}", vbCrLf, mTypeMode)
            mSettingString.AppendFormat("fontName:{1}{0}", vbCrLf, mstrFontName)
            mSettingString.AppendFormat("fontSize:{1}{0}", vbCrLf, msingleFontSize)
            mSettingString.AppendFormat("showHyphen:{1}{0}", vbCrLf, chkShowHyphenInPostCode.Checked)
            mSettingString.AppendFormat("spaceName:{1}{0}", vbCrLf, chkSpaceName.Checked)
            mSettingString.AppendFormat("spacePostfix:{1}{0}", vbCrLf, chkSpacePostfix.Checked)
            mSettingString.AppendFormat("direction:{1}{0}", vbCrLf, chkChangeDirection.Checked)
            mSettingString.AppendFormat("normalArrange:{1}{0}", vbCrLf, chkNormalArrange.Checked)
            ' Only red, green and blue are stored, so the loader rebuilds the colour fully opaque.
            mSettingString.AppendFormat("colorR:{1}{0}", vbCrLf, Me.lblForeColor.ForeColor.R)
            mSettingString.AppendFormat("colorG:{1}{0}", vbCrLf, Me.lblForeColor.ForeColor.G)
            mSettingString.AppendFormat("colorB:{1}{0}", vbCrLf, Me.lblForeColor.ForeColor.B)
            mSettingString.AppendFormat("alignHorizontal:{1}{0}", vbCrLf, CInt(malignHorizontal))


            ' Only IDs are written, not their type, so on load every ID takes the mode then in
            ' effect.
            For iItem As Integer = 0 To targetMemberInfo.Count - 1
                mSettingString.AppendFormat("id:{0}{1}", targetMemberInfo(iItem).ID, vbCrLf)
            Next

            System.IO.File.WriteAllText(mDlg.FileName, mSettingString.ToString())

            bResult = True

        Catch ex As Exception
            Console.WriteLine(ex.Message & vbCrLf & "DB_Backup:")
        End Try
        If bResult Then
            System.Windows.Forms.MessageBox.Show("印刷データファイルを保存しました", Utilities.SoftwareName)
        Else
            System.Windows.Forms.MessageBox.Show("印刷データファイルの保存に失敗しました", Utilities.SoftwareName)
        End If
    End Sub

    ''' <summary>
    ''' Applies each recognised line of a saved file in file order, then appends the listed IDs and
    ''' refreshes the form. Unknown keys are ignored; a parse error stops the loop, keeps settings
    ''' already applied and shows the failure message.
    ''' </summary>
    Public Sub loadPrintTargets()
        Dim bStatus As Boolean = False
        Dim mDlg As System.Windows.Forms.OpenFileDialog
        Dim mStrType As String = Nothing
        Dim mSettingString As System.Text.StringBuilder = Nothing
        Dim mLines() As String = Nothing
        Dim mColorR As Integer = 0
        Dim mColorG As Integer = 0
        Dim mColorB As Integer = 0
        Dim mIdList As List(Of Integer) = New List(Of Integer)
        Dim mId As Integer = -1
        Try
            mDlg = New System.Windows.Forms.OpenFileDialog()
            mDlg.AddExtension = True
            mDlg.CheckFileExists = True
            mDlg.CheckPathExists = True
            mDlg.Multiselect = False
            mDlg.Filter = "印刷対象情報(*.lpt)|*.lpt|すべてのファイル(*.*)|*.*"
            mDlg.FilterIndex = 1
            mDlg.Title = "印刷対象情報ファイルを選択してください"
            If (mDlg.ShowDialog() <> DialogResult.OK) Then
                Exit Sub
            End If

            mLines = System.IO.File.ReadAllLines(mDlg.FileName)

            For iLine As Integer = 0 To mLines.Length - 1
                Dim strCurrentLine As String = mLines(iLine)
                ' The greedy pattern removes everything up to the last colon, so "fontName:Meiryo"
                ' gives "Meiryo", and a value containing a colon keeps only its final part.
                Dim strSetting As String = Regex.Replace(strCurrentLine, "^.*:", "")
                If strCurrentLine.StartsWith("mode:") Then
                    ' Any mode text other than the address type's name selects goods mode; the
                    ' handlers are called directly with no sender or arguments.
                    If strSetting = mTypeLabel.TypeAddress.ToString Then
                        btnModeAddress_Click(Nothing, Nothing)
                    Else
                        btnModeGoods_Click(Nothing, Nothing)
                    End If
                ElseIf strCurrentLine.StartsWith("fontName:") Then
                    Me.cmbFontName.Text = strSetting
                ElseIf strCurrentLine.StartsWith("fontSize:") Then
                    ' A negative saved size, the automatic size, selects index 0; other text goes
                    ' into the box as is.
                    If (strSetting.StartsWith("-")) Then
                        Me.cmbFontSize.SelectedIndex = 0
                    Else
                        Me.cmbFontSize.Text = strSetting
                    End If
                ElseIf strCurrentLine.StartsWith("showHyphen:") Then
                    chkShowHyphenInPostCode.Checked = strSetting = Boolean.TrueString
                ElseIf strCurrentLine.StartsWith("spaceName:") Then
                    chkSpaceName.Checked = strSetting = Boolean.TrueString
                ElseIf strCurrentLine.StartsWith("spacePostfix:") Then
                    chkSpacePostfix.Checked = strSetting = Boolean.TrueString
                ElseIf strCurrentLine.StartsWith("direction:") Then
                    chkChangeDirection.Checked = strSetting = Boolean.TrueString
                ElseIf strCurrentLine.StartsWith("normalArrange:") Then
                    chkNormalArrange.Checked = strSetting = Boolean.TrueString
                ElseIf strCurrentLine.StartsWith("colorR:") Then
                    ' Integer.Parse throws on non-numeric text, ending the load as a failure;
                    ' missing colour lines leave 0, so a file with none gives black.
                    mColorR = Integer.Parse(strSetting)
                ElseIf strCurrentLine.StartsWith("colorG:") Then
                    mColorG = Integer.Parse(strSetting)
                ElseIf strCurrentLine.StartsWith("colorB:") Then
                    mColorB = Integer.Parse(strSetting)
                ElseIf strCurrentLine.StartsWith("alignHorizontal:") Then
                    malignHorizontal = CType(Integer.Parse(strSetting), AddressLabelControl.AlignTypes)
                ElseIf strCurrentLine.StartsWith("id:") Then
                    If Integer.TryParse(strSetting, mId) Then
                        mIdList.Add(mId)
                    End If
                End If
            Next

            Me.lblForeColor.ForeColor = Color.FromArgb(mColorR, mColorG, mColorB)
            ' Running the matching click handler makes the alignment controls show the loaded
            ' value; anything other than Center or Right counts as Left.
            If malignHorizontal = AddressLabelControl.AlignTypes.Center Then
                lblAlignCenter_Click(lblAlignCenter, New EventArgs())
            ElseIf malignHorizontal = AddressLabelControl.AlignTypes.Right Then
                lblAlignRight_Click(lblAlignRight, New EventArgs())
            Else
                lblAlignLeft_Click(lblAlignLeft, New EventArgs())
            End If

            ' IDs are appended to the existing list without clearing it, each with the mode in
            ' mTypeMode after all lines were applied; IDs that failed TryParse were already
            ' skipped.
            For Each mId In mIdList
                targetMemberInfo.Add(New InfoId(mId, mTypeMode))
            Next

            updatePreview()
            updateControlStatus()
            updateStringColor()
            updateStringAlign()

            bStatus = True
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
            Console.WriteLine(ex.Message)
            Console.WriteLine(ex.Message & vbCrLf & "restore_AddressBookOfWindowsLiveMail:")
        End Try

        If bStatus Then
        Else
            System.Windows.Forms.MessageBox.Show("印刷データファイルの読込に失敗しました", Utilities.SoftwareName)
        End If
    End Sub

    ''' <summary>
    ''' Draws one list entry in its own typeface at the combo box's size; index -1 means no item, so
    ''' the box's text is drawn.
    ''' </summary>
    Private Sub cmbFontName_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        e.DrawBackground()
        Dim senderComboBox As ComboBox = CType(sender, System.Windows.Forms.ComboBox)

        Dim fontName As String = If(e.Index > -1, senderComboBox.Items.Item(e.Index).ToString, senderComboBox.Text)
        Dim itemFont As Font = New Font(fontName, senderComboBox.Font.Size)
        Dim itemBrush As SolidBrush = New SolidBrush(e.ForeColor)

        ' The spare height is floored before halving: an item 17 high with text measuring 13.3
        ' gives floor(3.7) / 2 = 1.5.
        Dim offsetY As Single = CSng(Math.Floor(e.Bounds.Height - e.Graphics.MeasureString(fontName, itemFont).Height) / 2.0)
        e.Graphics.DrawString(fontName, itemFont, itemBrush, e.Bounds.X - 1, e.Bounds.Y + offsetY)

        itemFont.Dispose()
        itemBrush.Dispose()
        e.DrawFocusRectangle()
        ' The previous copy is disposed unless the combo box is using it as its own font;
        ' selectedFont is then rebuilt from the item just drawn for
        ' cmbFontName_SelectedIndexChanged to assign.
        If (selectedFont IsNot Nothing AndAlso selectedFont IsNot senderComboBox.Font) Then selectedFont.Dispose()
        selectedFont = New Font(itemFont.FontFamily, itemFont.Size)
    End Sub
    Private Sub setupFontNameComboBox()
        ' With DropDownList, setting Text to a name not in the list leaves SelectedIndex at -1,
        ' which each fallback below checks.
        Me.cmbFontName.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbFontName.DrawMode = DrawMode.OwnerDrawFixed
        Me.cmbFontName.ItemHeight = 17
        AddHandler cmbFontName.DrawItem, AddressOf cmbFontName_DrawItem

        Dim ifc As System.Drawing.Text.InstalledFontCollection = New System.Drawing.Text.InstalledFontCollection
        Dim arrT As FontFamily() = ifc.Families
        Me.cmbFontName.Items.Clear()
        For Each ff As FontFamily In arrT
            If (ff.IsStyleAvailable(FontStyle.Regular) = False OrElse ff.IsStyleAvailable(FontStyle.Bold) = False) Then Continue For
            Me.cmbFontName.Items.Add(ff.Name)
        Next ' ff


        ' With nothing saved the default text normally matches no family, so Meiryo, MS Gothic and
        ' MS Mincho are tried in Japanese then English spelling, and finally the first listed
        ' family.
        Me.cmbFontName.Text = getSettings(strFontNameSettingName, "[Unknown]")

        If (Me.cmbFontName.SelectedIndex < 0) Then Me.cmbFontName.Text = "メイリオ"
        If (Me.cmbFontName.SelectedIndex < 0) Then Me.cmbFontName.Text = "Meiryo"
        If (Me.cmbFontName.SelectedIndex < 0) Then Me.cmbFontName.Text = "ＭＳ ゴシック"
        If (Me.cmbFontName.SelectedIndex < 0) Then Me.cmbFontName.Text = "MS Gothic"
        If (Me.cmbFontName.SelectedIndex < 0) Then Me.cmbFontName.Text = "ＭＳ 明朝"
        If (Me.cmbFontName.SelectedIndex < 0) Then Me.cmbFontName.Text = "MS Mincho"
        If (Me.cmbFontName.SelectedIndex < 0) Then Me.cmbFontName.SelectedIndex = 0

    End Sub
    Private Sub setupFontSizeComboBox()
        Dim txtWk As Single = -1
        Me.cmbFontSize.Items.Clear()
        Me.cmbFontSize.Items.Add("自動")
        ' Index 0 is the automatic entry, which the loader selects for a negative saved size.
        Me.cmbFontSize.Items.AddRange(New Object() {9, 10.5, 12, 15, 18, 21, 24, 27, 30, 36, 45, 60, 80, 100})

        Me.cmbFontSize.Text = getSettings(strFontSizeSettingName, Nothing)
        ' A saved size such as 10.5 is kept; the saved automatic size (-1), nothing saved or text
        ' that is not a number falls back to index 0, the automatic size.
        If (Single.TryParse(Me.cmbFontSize.Text, txtWk) AndAlso txtWk >= 0) Then
        Else
            Me.cmbFontSize.SelectedIndex = 0
        End If

        ' Pushes the current font name into mstrFontName and the preview labels; the handler
        ' ignores its sender.
        cmbFontName_SelectedIndexChanged(Me.cmbFontSize, New EventArgs())   ' 一応
    End Sub
    ''' <summary>
    ''' Gives the combo box the font built while drawing and stores the name. Before a paper is
    ''' selected it stops there: previews are not updated and nothing is saved, though printing
    ''' still uses mstrFontName.
    ''' </summary>
    Private Sub cmbFontName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFontName.SelectedIndexChanged
        cmbFontName.Font = selectedFont
        mstrFontName = cmbFontName.Text


        If (mPrintPaperSelected = False) Then ' 用紙未選択の場合はイベントトリガーされても何もしない
            Exit Sub
        End If

        Me.alcSample.gFontName = mstrFontName
        Me.alcLabel01.gFontName = mstrFontName
        Me.alcLabel02.gFontName = mstrFontName
        Me.alcLabel03.gFontName = mstrFontName
        Me.alcLabel04.gFontName = mstrFontName
        Me.alcLabel05.gFontName = mstrFontName
        Me.alcLabel06.gFontName = mstrFontName
        Me.alcLabel07.gFontName = mstrFontName
        Me.alcLabel08.gFontName = mstrFontName
        Me.alcLabel09.gFontName = mstrFontName
        Me.alcLabel10.gFontName = mstrFontName
        Me.alcLabel11.gFontName = mstrFontName
        Me.alcLabel12.gFontName = mstrFontName

        Me.alcSample.Invalidate()
        Me.alcLabel01.Invalidate()
        Me.alcLabel02.Invalidate()
        Me.alcLabel03.Invalidate()
        Me.alcLabel04.Invalidate()
        Me.alcLabel05.Invalidate()
        Me.alcLabel06.Invalidate()
        Me.alcLabel07.Invalidate()
        Me.alcLabel08.Invalidate()
        Me.alcLabel09.Invalidate()
        Me.alcLabel10.Invalidate()
        Me.alcLabel11.Invalidate()
        Me.alcLabel12.Invalidate()

        ' malcSamples may be Nothing; when set, its labels get the same font and repaint.
        If (Me.malcSamples IsNot Nothing) Then
            For Each mAddressLabel As AddressLabelControl In Me.malcSamples
                mAddressLabel.gFontName = mstrFontName
                mAddressLabel.Invalidate()
            Next
        End If

        setSettings(strFontNameSettingName, mstrFontName)
    End Sub

End Class
