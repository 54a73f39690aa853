' Drives the label-sheet setup screen: choosing a sheet spec in cmbSpecList reloads every size,
' margin and count control, and fills them in one of four ways: new entry, nothing selected,
' preset, or custom. Shared flags coordinate events that re-raise one another. gUpdating blocks
' nested selection changes. gConfirmingNewMode silences chkNew while it is toggled from code.
' startEditNew routes a cleared selection into new-entry mode. TextChangeFlg marks unsaved edits.
' Applying and saving copy the text box values into Utilities print settings or pass them to
' saveSheetSpec, then reset the combo index so this handler reloads the form.
Imports ComTextBox

Partial Public Class frmSetupPaper
    Inherits frmChild

    ''' <summary>
    ''' Rebuilds the whole editor from the current combo item. It is also called directly by
    ''' btnReset_Click to throw away edits. The branch depends on startEditNew first, then on
    ''' whether a SheetSpec with a non-negative ID is selected, then on spec.Preset.
    ''' </summary>
    Private Sub cmbSpecList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSpecList.SelectedIndexChanged

        ' Created is false until the form's window exists, so early selection changes during setup
        ' return without touching controls.
        If Not Created Then Return
        ' Any selection change raised again while this handler is running returns here, so only
        ' the outer call fills the controls.
        If gUpdating = True Then Return  ' おかしいのでとりあえず処理を入れない

        gUpdating = True

        ' The flags are cleared here; only the branches below that allow editing set gEditting
        ' back to True, and only the empty branch sets gNotSelected.
        gNotSelected = False
        gEditting = False
        ' Picking a real entry (index above 0) while the New box is ticked unticks it.
        ' gConfirmingNewMode makes chkNew_CheckedChanged return at once, so it neither prompts nor
        ' resets the selection. Index 0 is left out because unticking chkNew selects index 0
        ' itself.
        If chkNew.Checked AndAlso Not startEditNew AndAlso cmbSpecList.SelectedIndex > 0 Then
            gConfirmingNewMode = True
            chkNew.Checked = False
            gConfirmingNewMode = False
            TextModifiedReset()
            TextChangeFlg = False
        End If

        ' Both are cleared first, so an empty selection or a non-SheetSpec item leaves spec
        ' Nothing and falls into the empty branch, unless startEditNew is set.
        specId = -1
        spec = Nothing
        If cmbSpecList.SelectedItem IsNot Nothing AndAlso TypeOf cmbSpecList.SelectedItem Is SheetSpec Then
            spec = cmbSpecList.SelectedItem
            specId = spec.ID

            ' Negative spacing and margins are clamped to zero before they reach the controls; for
            ' example, MarginLeft -1.5 is shown as 0.
            If spec.MarginHorizontal < 0 Then spec.MarginHorizontal = 0
            If spec.MarginVertical < 0 Then spec.MarginVertical = 0
            If spec.MarginLeft < 0 Then spec.MarginLeft = 0
            If spec.MarginTop < 0 Then spec.MarginTop = 0
        End If

        lblCurrentPaper.Text = cmbSpecList.Text


        ' These are the defaults for every branch: first count item, list-only combos, and no
        ' blank dimension fields. Only the empty branch below loosens them again.
        If cmbHorizontalCount.Items.Count > 0 Then
            cmbHorizontalCount.SelectedIndex = 0
        End If
        If cmbVerticalCount.Items.Count > 0 Then
            cmbVerticalCount.SelectedIndex = 0
        End If

        cmbHorizontalCount.DropDownStyle = ComboBoxStyle.DropDownList
        cmbVerticalCount.DropDownStyle = ComboBoxStyle.DropDownList

        txtLabelWidth.AllowBlank = False
        txtLabelHeight.AllowBlank = False
        txtLeftMargin.AllowBlank = False
        txtRightMargin.AllowBlank = False
        txtTopMargin.AllowBlank = False
        txtBottomMargin.AllowBlank = False
        txtHorizontalSpace.AllowBlank = False
        txtVerticalSpace.AllowBlank = False

        ' New-entry mode. TrackBar.Value must lie within Minimum..Maximum, so each Maximum is
        ' raised before a Value is assigned. updateTrackBarRange runs again at the end of the
        ' handler.
        If startEditNew Then
            gEditting = True
            PanelChange(True)
            txtSpecName.Text = "新規設定名"
            cmbHorizontalCount.Text = "1"
            cmbVerticalCount.Text = "1"

            trbLabelWidth.Maximum = Integer.MaxValue
            trbLabelHeight.Maximum = Integer.MaxValue
            trbHorizontalSpace.Maximum = Integer.MaxValue
            trbLeftMargin.Maximum = Integer.MaxValue
            trbRightMargin.Maximum = Integer.MaxValue
            trbVerticalSpace.Maximum = Integer.MaxValue
            trbTopMargin.Maximum = Integer.MaxValue
            trbBottomMargin.Maximum = Integer.MaxValue

            ' Trackbars hold tenths of the displayed unit, so 2100 and 2970 show as 210 and 297 in
            ' the text boxes (2100 / 10 = 210).
            trbLabelWidth.Value = 2100
            trbLabelHeight.Value = 2970
            trbLeftMargin.Value = 0
            trbRightMargin.Value = 0
            trbTopMargin.Value = 0
            trbBottomMargin.Value = 0
            trbHorizontalSpace.Value = 0
            trbVerticalSpace.Value = 0

            txtLabelWidth.Text = CStr(trbLabelWidth.Value / 10)
            txtLabelHeight.Text = CStr(trbLabelHeight.Value / 10)
            txtLeftMargin.Text = CStr(trbLeftMargin.Value / 10)
            txtRightMargin.Text = CStr(trbRightMargin.Value / 10)
            txtTopMargin.Text = CStr(trbTopMargin.Value / 10)
            txtBottomMargin.Text = CStr(trbBottomMargin.Value / 10)
            txtHorizontalSpace.Text = CStr(trbHorizontalSpace.Value / 10)
            txtVerticalSpace.Text = CStr(trbVerticalSpace.Value / 10)

            ' A new entry can be saved but not applied to printing or deleted until it exists in
            ' the list.
            btnApplyLabelSetting.Enabled = False
            btnChangeLabelSetting.Enabled = True
            btnDelete.Visible = True
            btnDelete.Enabled = False

            txtSpecName.Enabled = True
            cmbHorizontalCount.Enabled = True
            cmbVerticalCount.Enabled = True
            txtLabelWidth.Enabled = True
            txtLabelHeight.Enabled = True
            txtLeftMargin.Enabled = True
            txtTopMargin.Enabled = True
            txtHorizontalSpace.Enabled = True
            txtVerticalSpace.Enabled = True
            trbLabelWidth.Enabled = True
            trbLabelHeight.Enabled = True
            trbLeftMargin.Enabled = True
            trbTopMargin.Enabled = True
            trbHorizontalSpace.Enabled = True
            trbVerticalSpace.Enabled = True

        ElseIf spec Is Nothing OrElse spec.ID < 0 Then
            gNotSelected = True
            PanelChange(False)
            txtSpecName.Text = ""

            txtLabelWidth.AllowBlank = True
            txtLabelHeight.AllowBlank = True
            txtLeftMargin.AllowBlank = True
            txtRightMargin.AllowBlank = True
            txtTopMargin.AllowBlank = True
            txtBottomMargin.AllowBlank = True
            txtHorizontalSpace.AllowBlank = True
            txtVerticalSpace.AllowBlank = True

            ' The editable style lets the count combos show empty text instead of being tied to a
            ' list item.
            cmbHorizontalCount.DropDownStyle = ComboBoxStyle.DropDown
            cmbVerticalCount.DropDownStyle = ComboBoxStyle.DropDown
            cmbHorizontalCount.Text = ""
            cmbVerticalCount.Text = ""

            trbLabelWidth.Maximum = Integer.MaxValue
            trbLabelHeight.Maximum = Integer.MaxValue
            trbHorizontalSpace.Maximum = Integer.MaxValue
            trbLeftMargin.Maximum = Integer.MaxValue
            trbRightMargin.Maximum = Integer.MaxValue
            trbVerticalSpace.Maximum = Integer.MaxValue
            trbTopMargin.Maximum = Integer.MaxValue
            trbBottomMargin.Maximum = Integer.MaxValue

            trbLabelWidth.Value = 0
            trbLabelHeight.Value = 0
            trbLeftMargin.Value = 0
            trbRightMargin.Value = 0
            trbTopMargin.Value = 0
            trbBottomMargin.Value = 0
            trbHorizontalSpace.Value = 0
            trbVerticalSpace.Value = 0

            txtLabelWidth.Text = ""
            txtLabelHeight.Text = ""
            txtLeftMargin.Text = ""
            txtRightMargin.Text = ""
            txtTopMargin.Text = ""
            txtBottomMargin.Text = ""
            txtHorizontalSpace.Text = ""
            txtVerticalSpace.Text = ""

            btnApplyLabelSetting.Enabled = False
            btnChangeLabelSetting.Enabled = False
            btnDelete.Visible = True
            btnDelete.Enabled = False

            txtSpecName.Enabled = False
            cmbHorizontalCount.Enabled = False
            cmbVerticalCount.Enabled = False
            txtLabelWidth.Enabled = False
            txtLabelHeight.Enabled = False
            txtLeftMargin.Enabled = False
            txtTopMargin.Enabled = False
            txtHorizontalSpace.Enabled = False
            txtVerticalSpace.Enabled = False
            trbLabelWidth.Enabled = False
            trbLabelHeight.Enabled = False
            trbLeftMargin.Enabled = False
            trbTopMargin.Enabled = False
            trbHorizontalSpace.Enabled = False
            trbVerticalSpace.Enabled = False

        ElseIf spec.Preset Then
            txtSpecName.Text = spec.Name
            PanelChange(False)
            cmbHorizontalCount.Text = CStr(spec.CountHorizontal)
            cmbVerticalCount.Text = CStr(spec.CountVertical)

            trbLabelWidth.Maximum = Integer.MaxValue
            trbLabelHeight.Maximum = Integer.MaxValue
            trbHorizontalSpace.Maximum = Integer.MaxValue
            trbLeftMargin.Maximum = Integer.MaxValue
            trbRightMargin.Maximum = Integer.MaxValue
            trbVerticalSpace.Maximum = Integer.MaxValue
            trbTopMargin.Maximum = Integer.MaxValue
            trbBottomMargin.Maximum = Integer.MaxValue

            trbLabelWidth.Value = 0
            trbLabelHeight.Value = 0
            trbLeftMargin.Value = 0
            trbRightMargin.Value = 0
            trbTopMargin.Value = 0
            trbBottomMargin.Value = 0
            trbHorizontalSpace.Value = 0
            trbVerticalSpace.Value = 0

            txtLabelWidth.Text = CStr(spec.LabelWidth)
            txtLabelHeight.Text = CStr(spec.LabelHeight)
            txtLeftMargin.Text = CStr(spec.MarginLeft)
            txtRightMargin.Text = CStr(0)
            txtTopMargin.Text = CStr(spec.MarginTop)
            txtBottomMargin.Text = CStr(0)
            txtHorizontalSpace.Text = CStr(spec.MarginHorizontal)
            txtVerticalSpace.Text = CStr(spec.MarginVertical)

            btnApplyLabelSetting.Enabled = True
            btnChangeLabelSetting.Enabled = False
            btnDelete.Visible = True
            btnDelete.Enabled = False

            txtSpecName.Enabled = Not spec.Preset
            cmbHorizontalCount.Enabled = Not spec.Preset
            cmbVerticalCount.Enabled = Not spec.Preset
            txtLabelWidth.Enabled = Not spec.Preset
            txtLabelHeight.Enabled = Not spec.Preset
            txtLeftMargin.Enabled = Not spec.Preset
            txtTopMargin.Enabled = Not spec.Preset
            txtHorizontalSpace.Enabled = Not spec.Preset
            txtVerticalSpace.Enabled = Not spec.Preset
            trbLabelWidth.Enabled = Not spec.Preset
            trbLabelHeight.Enabled = Not spec.Preset
            trbLeftMargin.Enabled = Not spec.Preset
            trbTopMargin.Enabled = Not spec.Preset
            trbHorizontalSpace.Enabled = Not spec.Preset
            trbVerticalSpace.Enabled = Not spec.Preset

        Else
            '１．カスタム定型用紙：名称、横付数、縦付数、ラベル横幅、ラベル縦長、左余白、上余白、横間隔、縦間隔
            'スライダー、テキスト、ボタン編集可、設定変更ボタン「押下可」、「一覧から削除」活性
            gEditting = True
            PanelChange(True)
            txtSpecName.Text = spec.Name
            cmbHorizontalCount.Text = CStr(spec.CountHorizontal)
            cmbVerticalCount.Text = CStr(spec.CountVertical)

            ' Maximum is raised before Value for the same range reason as in the new-entry branch.
            trbLabelWidth.Maximum = Integer.MaxValue
            trbLabelHeight.Maximum = Integer.MaxValue
            trbHorizontalSpace.Maximum = Integer.MaxValue
            trbLeftMargin.Maximum = Integer.MaxValue
            trbRightMargin.Maximum = Integer.MaxValue
            trbVerticalSpace.Maximum = Integer.MaxValue
            trbTopMargin.Maximum = Integer.MaxValue
            trbBottomMargin.Maximum = Integer.MaxValue

            ' Values are scaled by ten into trackbar units; for example, a LabelWidth of 86.4
            ' becomes 864. The text boxes show the spec's own value.
            trbLabelWidth.Value = CInt(spec.LabelWidth * 10)
            trbLabelHeight.Value = CInt(spec.LabelHeight * 10)
            trbLeftMargin.Value = CInt(spec.MarginLeft * 10)
            trbRightMargin.Value = 0
            trbTopMargin.Value = CInt(spec.MarginTop * 10)
            trbBottomMargin.Value = 0
            trbHorizontalSpace.Value = CInt(spec.MarginHorizontal * 10)
            trbVerticalSpace.Value = CInt(spec.MarginVertical * 10)

            txtLabelWidth.Text = CStr(spec.LabelWidth)
            txtLabelHeight.Text = CStr(spec.LabelHeight)
            txtLeftMargin.Text = CStr(spec.MarginLeft)
            ' The right and bottom trackbars were just set to 0, so these boxes show "0" (0 / 10).
            txtRightMargin.Text = CStr(trbRightMargin.Value / 10)
            txtTopMargin.Text = CStr(spec.MarginTop)
            txtBottomMargin.Text = CStr(trbBottomMargin.Value / 10)
            txtHorizontalSpace.Text = CStr(spec.MarginHorizontal)
            txtVerticalSpace.Text = CStr(spec.MarginVertical)

            ' Custom mode is the only branch that enables delete. Not spec.Preset is True here, so
            ' every editor below is enabled.
            btnApplyLabelSetting.Enabled = True
            btnChangeLabelSetting.Enabled = True
            btnDelete.Visible = True
            btnDelete.Enabled = True

            txtSpecName.Enabled = Not spec.Preset
            cmbHorizontalCount.Enabled = Not spec.Preset
            cmbVerticalCount.Enabled = Not spec.Preset
            txtLabelWidth.Enabled = Not spec.Preset
            txtLabelHeight.Enabled = Not spec.Preset
            txtLeftMargin.Enabled = Not spec.Preset
            txtTopMargin.Enabled = Not spec.Preset
            txtHorizontalSpace.Enabled = Not spec.Preset
            txtVerticalSpace.Enabled = Not spec.Preset
            trbLabelWidth.Enabled = Not spec.Preset
            trbLabelHeight.Enabled = Not spec.Preset
            trbLeftMargin.Enabled = Not spec.Preset
            trbTopMargin.Enabled = Not spec.Preset
            trbHorizontalSpace.Enabled = Not spec.Preset
            trbVerticalSpace.Enabled = Not spec.Preset
        End If

        ' gUpdating is cleared before updateControls so anything it triggers is not blocked. The
        ' range update is skipped if updateControls leaves the flag set again.
        gUpdating = False
        updateControls(Nothing)
        If Not gUpdating Then updateTrackBarRange()
        ' Filling the fields is not a user edit, so modification tracking is reset. Otherwise
        ' chkNew_CheckedChanged would warn about unsaved changes.
        TextModifiedReset()
        TextChangeFlg = False
    End Sub  ' cmbSpecList_SelectedIndexChanged


    ''' <summary>
    ''' Has no Handles clause here. After a Yes answer it re-runs the selection handler, reloading
    ''' the selected spec's values over any edits.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MessageBox.Show("現在の設定変更をクリアしますか？", Utilities.SoftwareName, MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Return

        cmbSpecList_SelectedIndexChanged(Me.cmbSpecList, New EventArgs)
        Me.ActiveControl = cmbSpecList
    End Sub

    ''' <summary>
    ''' Acts only when a listed spec is loaded. No confirmation is asked when that spec is already
    ''' the current print paper.
    ''' </summary>
    Private Sub btnApplyLabelSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyLabelSetting.Click
        If specId >= 0 AndAlso spec IsNot Nothing Then
            If specId = Utilities.PrintCurrentPaper OrElse _
               MessageBox.Show("印刷用紙を「 " + spec.Name + " 」に設定します", Utilities.SoftwareName, MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then

                ' Cleared before selectCurrentPaper because that call re-selects the combo item,
                ' which reloads the fields.
                TextChangeFlg = False
                selectCurrentPaper()
                ResetForms()
            End If
        End If
        Me.ActiveControl = Me.cmbSpecList
    End Sub

    ''' <summary>
    ''' Saves only while gEditting is set, which the new-entry and custom branches do. A Nothing
    ''' spec means a new entry; otherwise only a custom spec with an ID above zero is saved.
    ''' </summary>
    Private Sub btnChangeLabelSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeLabelSetting.Click

        Dim ret As Boolean = False
        Dim idx As Integer = -1
        If gEditting Then
            If spec Is Nothing Then
                ret = saveSheetSpec(spec)
                ResetForms()
            ElseIf spec IsNot Nothing AndAlso spec.ID > 0 AndAlso spec.Preset = False Then  ' カスタム定形紙設定の場合
                ret = saveSheetSpec(spec)
                ResetForms()
            End If

            ' The success path runs only when saveSheetSpec returned True and specId is
            ' non-negative; otherwise the handler returns without a message.
            If ret AndAlso specId >= 0 Then
                ' If the saved spec is the one used for printing, its new values are pushed into
                ' the print settings straight away.
                If specId = Utilities.PrintCurrentPaper Then
                    selectCurrentPaper()
                End If
                MessageBox.Show("「 " + txtSpecName.Text + " 」を保存しました", Utilities.SoftwareName, MessageBoxButtons.OK)
                TextChangeFlg = False
                ' The index is kept because unticking chkNew moves the selection to index 0.
                ' Restoring it raises the selection handler again for the saved entry.
                idx = cmbSpecList.SelectedIndex
                Me.chkNew.Checked = False
                cmbSpecList.SelectedIndex = idx
            Else
                Return
            End If

        End If


    End Sub

    ''' <summary>
    ''' Copies the counts and margins from the controls into the Utilities print settings, with
    ''' "----" as placeholder names. These are then replaced by the selected spec's ID and names
    ''' when a SheetSpec is selected. Passing onlyPaperId True skips the parsing and updates only
    ''' the paper identity.
    ''' </summary>
    Private Sub selectCurrentPaper(Optional ByVal onlyPaperId As Boolean = False)
        If Not onlyPaperId Then
            ' Integer.Parse and Decimal.Parse throw FormatException on blank or non-numeric text,
            ' which the AllowBlank settings above are there to keep out.
            Utilities.PrintHorizontalCount = Integer.Parse(cmbHorizontalCount.Text)
            Utilities.PrintVerticalCount = Integer.Parse(cmbVerticalCount.Text)
            Utilities.PrintLeftMargin = Decimal.Parse(txtLeftMargin.Text)     ' 値左余白
            Utilities.PrintTopMargin = Decimal.Parse(txtTopMargin.Text)      ' 値上余白
            Utilities.PrintRightMargin = Decimal.Parse(txtRightMargin.Text)    ' 値右余白
            Utilities.PrintBottomMargin = Decimal.Parse(txtBottomMargin.Text)   ' 値下余白
            Utilities.PrintHorizontalSpace = Decimal.Parse(txtHorizontalSpace.Text)    ' 値横間隔
            Utilities.PrintVerticalSpace = Decimal.Parse(txtVerticalSpace.Text)    ' 値縦間隔
            Utilities.PrintSpecName = "----"
            Utilities.PrintSheetType = "----"
            Utilities.PrintSheetName = "----"
        End If

        Dim idx As Integer = -1
        Dim pSpec As SheetSpec = Nothing
        If cmbSpecList.SelectedItem IsNot Nothing AndAlso TypeOf cmbSpecList.SelectedItem Is SheetSpec Then
            pSpec = cmbSpecList.SelectedItem

            Utilities.PrintCurrentPaper = pSpec.ID
            Utilities.PrintSpecName = pSpec.ToString
            Utilities.PrintSheetType = pSpec.SheetType
            Utilities.PrintSheetName = pSpec.Name
            ' Setting the same index again raises no event, so it goes through -1 first. With
            ' index 3, the -1 change runs the empty branch and the change back to 3 reloads the
            ' spec from the list.
            idx = cmbSpecList.SelectedIndex
            cmbSpecList.SelectedIndex = -1
            cmbSpecList.SelectedIndex = idx
        End If

        ' The label is read after the re-selection, so it shows the item now selected.
        lblCurrentPaper.Text = cmbSpecList.Text
        pctPreview.Invalidate()
    End Sub

    ''' <summary>
    ''' Does the same work as selectCurrentPaper with onlyPaperId False, but always parses the
    ''' control values.
    ''' </summary>
    Private Sub selectCustomSettings()
        Utilities.PrintHorizontalCount = Integer.Parse(cmbHorizontalCount.Text)
        Utilities.PrintVerticalCount = Integer.Parse(cmbVerticalCount.Text)
        Utilities.PrintLeftMargin = Decimal.Parse(txtLeftMargin.Text)     ' 値左余白
        Utilities.PrintTopMargin = Decimal.Parse(txtTopMargin.Text)      ' 値上余白
        Utilities.PrintRightMargin = Decimal.Parse(txtRightMargin.Text)    ' 値右余白
        Utilities.PrintBottomMargin = Decimal.Parse(txtBottomMargin.Text)   ' 値下余白
        Utilities.PrintHorizontalSpace = Decimal.Parse(txtHorizontalSpace.Text)    ' 値横間隔
        Utilities.PrintVerticalSpace = Decimal.Parse(txtVerticalSpace.Text)    ' 値縦間隔
        Utilities.PrintSpecName = "----"
        Utilities.PrintSheetType = "----"
        Utilities.PrintSheetName = "----"

        Dim idx As Integer = -1
        Dim pSpec As SheetSpec = Nothing
        If cmbSpecList.SelectedItem IsNot Nothing AndAlso TypeOf cmbSpecList.SelectedItem Is SheetSpec Then
            pSpec = cmbSpecList.SelectedItem

            Utilities.PrintCurrentPaper = pSpec.ID
            Utilities.PrintSpecName = pSpec.ToString
            Utilities.PrintSheetType = pSpec.SheetType
            Utilities.PrintSheetName = pSpec.Name
            idx = cmbSpecList.SelectedIndex
            cmbSpecList.SelectedIndex = -1
            cmbSpecList.SelectedIndex = idx
        End If

        lblCurrentPaper.Text = cmbSpecList.Text
        pctPreview.Invalidate()
    End Sub


    ''' <summary>
    ''' Has no Handles clause here; it re-initialises the form through initForm.
    ''' </summary>
    Private Sub btnCurrentSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        initForm()
    End Sub

    ''' <summary>
    ''' Records which dimension has focus in typeVaring before the preview is invalidated. A text
    ''' box and its trackbar map to the same value. Combos, the name box and the buttons reset it to
    ''' TypeNone.
    ''' </summary>
    Private Sub txtLabelWidth_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLabelWidth.Enter, txtLabelHeight.Enter, txtLeftMargin.Enter, txtTopMargin.Enter, txtHorizontalSpace.Enter, txtVerticalSpace.Enter _
                                                                                               , trbLabelWidth.Enter, trbLabelHeight.Enter, trbLeftMargin.Enter, trbTopMargin.Enter, trbHorizontalSpace.Enter, trbVerticalSpace.Enter _
                                                                                               , cmbHorizontalCount.Enter, cmbVerticalCount.Enter, cmbSpecList.Enter, txtSpecName.Enter, btnDelete.Enter, btnChangeLabelSetting.Enter
        typeVaring = mTypeVariable.TypeNone
        If sender Is txtLabelWidth Then
            typeVaring = mTypeVariable.TypeWidth
        ElseIf sender Is txtLabelHeight Then
            typeVaring = mTypeVariable.TypeHeight
        ElseIf sender Is txtLeftMargin Then
            typeVaring = mTypeVariable.TypeLeft
        ElseIf sender Is txtTopMargin Then
            typeVaring = mTypeVariable.TypeTop
        ElseIf sender Is txtHorizontalSpace Then
            typeVaring = mTypeVariable.TypeHorizontal
        ElseIf sender Is txtVerticalSpace Then
            typeVaring = mTypeVariable.TypeVertical
        ElseIf sender Is trbLabelWidth Then
            typeVaring = mTypeVariable.TypeWidth
        ElseIf sender Is trbLabelHeight Then
            typeVaring = mTypeVariable.TypeHeight
        ElseIf sender Is trbLeftMargin Then
            typeVaring = mTypeVariable.TypeLeft
        ElseIf sender Is trbTopMargin Then
            typeVaring = mTypeVariable.TypeTop
        ElseIf sender Is trbHorizontalSpace Then
            typeVaring = mTypeVariable.TypeHorizontal
        ElseIf sender Is trbVerticalSpace Then
            typeVaring = mTypeVariable.TypeVertical
        End If
        Me.pctPreview.Invalidate()
    End Sub

    Private Sub chkNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNew.CheckedChanged
        ' Ticking or unticking from code while this flag is set is ignored.
        If gConfirmingNewMode Then Return

        ' Asks for confirmation only when ticking New with unsaved edits. Answering No unticks the
        ' box again under the guard, so this handler does not run for that change.
        If TextChangeFlg AndAlso chkNew.Checked() Then
            If MessageBox.Show("カスタム用紙設定の編集中です。" & vbCrLf & "編集内容を保存しないまま操作を実行しますか？", Utilities.SoftwareName, MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                gConfirmingNewMode = True
                Me.chkNew.Checked() = False
                Me.ActiveControl = Me.cmbSpecList
                gConfirmingNewMode = False
                Return
            End If
        End If
        ' startEditNew stays True only while the index is set to -1, so the selection handler
        ' takes the new-entry branch. If the index is already -1, no change event is raised.
        If chkNew.Checked Then
            startEditNew = True
            cmbSpecList.SelectedIndex = -1
            Me.ActiveControl = txtSpecName
            txtSpecName.SelectAll()

            startEditNew = False
        Else
            ' Going through -1 before 0 forces a selection event even when index 0 was already
            ' selected.
            cmbSpecList.SelectedIndex = -1
            cmbSpecList.SelectedIndex = 0
            Me.ActiveControl = cmbSpecList
        End If

        ' The reload above counts as no edit, so the unsaved-change tracking is reset.
        TextModifiedReset()
        TextChangeFlg = False
    End Sub

    ''' <summary>
    ''' Switches the four panel backgrounds between the editable set (True) and the read-only set
    ''' (False). Case flg compares mode with True, so it acts as If mode.
    ''' </summary>
    Private Sub PanelChange(ByVal mode As Boolean)
        ' パネル変更
        Dim flg As Boolean = True


        ' モード変更
        Select Case mode
            Case flg
                Panel1.BackgroundImage = My.Resources.panel02
                Panel2.BackgroundImage = My.Resources.panel03
                Panel3.BackgroundImage = My.Resources.panel04
                Panel4.BackgroundImage = My.Resources.panel06
            Case Else

                Panel1.BackgroundImage = My.Resources.panel07
                Panel2.BackgroundImage = My.Resources.panel07
                Panel3.BackgroundImage = My.Resources.panel07_01
                Panel4.BackgroundImage = My.Resources.panel07
        End Select

    End Sub

    ''' <summary>
    ''' While editing, a click on the bare form moves focus from the field being edited to the save
    ''' button.
    ''' </summary>
    Private Sub frmSetupPaper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If gEditting Then Me.ActiveControl = Me.btnChangeLabelSetting
    End Sub



    ''' <summary>
    ''' Receives Leave from all eight dimension text boxes, including the right and bottom margins,
    ''' and does nothing with it.
    ''' </summary>
    Private Sub txtLabels_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLabelWidth.Leave, txtLabelHeight.Leave, txtLeftMargin.Leave, txtTopMargin.Leave, txtHorizontalSpace.Leave, txtVerticalSpace.Leave, txtRightMargin.Leave, txtBottomMargin.Leave
    End Sub

End Class
