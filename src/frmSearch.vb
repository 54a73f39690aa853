' Builds the search dialog's condition area at runtime from Settings.gConditions, adding one
' caption label and a type-specific input row per condition to pnlSearch. List-based rows take
' their items either from a SQL query run through objDBManager.SelectData or from the paired
' gListNames/gListValues lists. Each ConditionItem gathers the controls made for it in Controls
' and its starting state in Defaults. Checkbox rows are wired to chkBoxAll_CheckedChanged and
' chkBox_CheckedChanged, and input controls of the listed types to EditControl_Enter. Once every
' row exists, the panel, both list views and the form are resized from the row count and
' gDisplayListHeight before setFormPosition runs and the form is shown.
Imports System.Windows.Forms
Imports System.Drawing

Imports CustomComboBox
Imports ComTextBox
Imports CustomImageButton

Partial Public Class frmSearch
    Inherits Form

#Region "内部関数"

    ''' <summary>
    ''' Builds one row per configured condition, row i at y = 32 + 23 * i, and fills each
    ''' condition's Controls list with every control it creates, a radio row's panel aside. For row 3
    ''' that gives y = 101.
    ''' Defaults gets the initial state so it can be restored later: a control, a value or a
    ''' selected index, depending on the condition type.
    ''' </summary>
    Private Sub setupControls()

        ' Running x offset for the next item in a radio or checkbox row; each of those rows resets
        ' it from its own first control, so an earlier row's width never carries over.
        Dim ctrlWidth As Integer
        ' Pixel layout values: every input control starts at DATA_LEFT_POS = 120, leaving the
        ' space to its left for the caption labels placed at x = 15.
        Dim DATA_TOP_POS As Integer = 32
        Dim DATA_LEFT_POS As Integer = 120
        Dim DATA_HEIGHT As Integer = 23
        ' Checkboxes are drawn 2 px lower than text boxes and pickers on the same row, matching
        ' the +2 used for the caption label.
        Dim CHECK_TOP_MARGIN As Integer = 2

        Try
            ' The form stays hidden while controls are added and sizes change, so partial layouts
            ' are not drawn; it is made visible again as the last step of the Try block.
            Me.Visible = False

            ' The loop index is also the row number, so the order of gConditions is the order of
            ' rows on screen; an empty list adds no rows and leaves the panel 36 px high.
            For i As Integer = 0 To Settings.gConditions.Count - 1
                Dim cond As ConditionItem = Settings.gConditions(i)

                '-------------------------------------------------------------------------------
                ' 識別名を表示
                '-------------------------------------------------------------------------------
                Dim nameLabel As New Label
                nameLabel.Text = cond.gName
                ' The extra 2 px lowers the caption so its text lines up with the text of the
                ' input control on the same row.
                nameLabel.Location = New Point(15, DATA_TOP_POS + DATA_HEIGHT * i + 2)
                nameLabel.AutoSize = True
                pnlSearch.Controls.Add(nameLabel)
                ' The caption joins the condition's Controls list too, although the Enter wiring
                ' further down never matches a Label.
                cond.Controls.Add(nameLabel)

                '-------------------------------------------------------------------------------
                ' 検索条件に基づくコントロールを生成
                '-------------------------------------------------------------------------------
                Select Case cond.gType
                    Case CONDITION_TYPE.RadioButton
                        ' Each row's buttons sit in a panel of their own, so that each row is a
                        ' group of its own and checking one row leaves the other rows as they are.
                        Dim radGroup As New Panel
                        radGroup.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i)
                        radGroup.AutoSize = True
                        radGroup.AutoSizeMode = AutoSizeMode.GrowAndShrink
                        pnlSearch.Controls.Add(radGroup)
                        ' The leading button is checked and becomes the first Defaults entry; it
                        ' remains the default unless a list item matches the configured default
                        ' value.
                        Dim rad As New RadioButton
                        ' Only the leading button is a tab stop; every list button below sets
                        ' TabStop to False, so Tab stops once in each radio row.
                        rad.TabStop = True
                        rad.Text = "すべて"
                        rad.Checked = True
                        cond.Defaults.Add(rad)
                        rad.Location = New Point(0, 0)
                        rad.AutoSize = True
                        radGroup.Controls.Add(rad)
                        cond.Controls.Add(rad)
                        ' Worked example: if the leading button auto-sizes to 50 px, ctrlWidth
                        ' becomes 55 and the first list button is placed at x = 55 inside the
                        ' panel.
                        ctrlWidth = rad.Width + 5

                        If Not String.IsNullOrEmpty(cond.gListSQL) Then
                            'if to query predefined items for the control
                            '---------------------------------------------------------------
                            'SQLでリストアイテムを取得
                            Dim dt As DataTable = Nothing
                            ' SelectData fills dt; column 0 becomes the button's Tag value and
                            ' column 1 its caption. A negative result adds nothing, leaving only
                            ' the leading button in the row.
                            If objDBManager.SelectData(cond.gListSQL, dt) >= 0 Then
                                For j As Integer = 0 To dt.Rows.Count - 1
                                    Dim rad2 As New RadioButton
                                    rad2.TabStop = False
                                    rad2.Tag = dt.Rows(j)(0)
                                    rad2.Text = dt.Rows(j)(1)
                                    rad2.Checked = False
                                    ' The x here is relative to radGroup, so DATA_LEFT_POS is not
                                    ' added, unlike checkbox rows that sit directly on pnlSearch.
                                    rad2.Location = New Point(ctrlWidth, 0)
                                    rad2.AutoSize = True
                                    radGroup.Controls.Add(rad2)
                                    cond.Controls.Add(rad2)

                                    If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                                        ' Only gDefaultValues(0) is compared. Checking rad2
                                        ' unchecks the other buttons in the same panel, the
                                        ' leading one included, and rad2 replaces Defaults(0); if
                                        ' several rows match, the last one stays checked.
                                        If cond.gDefaultValues(0) = dt.Rows(j)(0) Then
                                            rad2.Checked = True
                                            cond.Defaults(0) = rad2
                                        End If
                                    End If

                                    ' Continuing the example: a 60 px button placed at x = 55
                                    ' moves ctrlWidth to 55 + 60 + 5 = 120 for the next button.
                                    ctrlWidth += (rad2.Width + 5)
                                Next
                            End If
                        Else
                            'if adding specified static declarative item(s) to the control
                            '---------------------------------------------------------------
                            'GUIでのリストアイテムを追加
                            If cond.gListNames IsNot Nothing AndAlso cond.gListValues IsNot Nothing Then
                                ' Taking the smaller count pairs names with values by index and
                                ' drops the surplus of the longer list; 4 names and 3 values give
                                ' 3 buttons.
                                For j As Integer = 0 To Math.Min(cond.gListNames.Count, cond.gListValues.Count) - 1
                                    Dim rad2 As New RadioButton
                                    rad2.TabStop = False
                                    rad2.Tag = cond.gListValues(j)
                                    rad2.Text = cond.gListNames(j)
                                    rad2.Checked = False
                                    rad2.Location = New Point(ctrlWidth, 0)
                                    rad2.AutoSize = True
                                    radGroup.Controls.Add(rad2)
                                    cond.Controls.Add(rad2)

                                    If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                                        If cond.gDefaultValues(0) = cond.gListValues(j) Then
                                            rad2.Checked = True
                                            cond.Defaults(0) = rad2
                                        End If
                                    End If

                                    ctrlWidth += (rad2.Width + 5)
                                Next
                            End If
                        End If

                    Case CONDITION_TYPE.CheckBox
                        Dim chk As New CheckBox
                        chk.TabStop = True
                        chk.Text = "すべて"
                        ' The leading checkbox starts checked and is recorded as a default only
                        ' when no default values are configured; otherwise Defaults holds only the
                        ' list checkboxes that match, which can be none.
                        If cond.gDefaultValues Is Nothing OrElse cond.gDefaultValues.Count <= 0 Then
                            chk.Checked = True
                            cond.Defaults.Add(chk)
                        End If
                        chk.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i + CHECK_TOP_MARGIN)
                        chk.AutoSize = True
                        pnlSearch.Controls.Add(chk)
                        cond.Controls.Add(chk)
                        ctrlWidth = chk.Width + 5
                        ' The handler is attached after the initial Checked value is set, so
                        ' building the row does not raise CheckedChanged.
                        AddHandler chk.CheckedChanged, AddressOf chkBoxAll_CheckedChanged

                        If Not String.IsNullOrEmpty(cond.gListSQL) Then
                            'if to query predefined items for the control
                            '---------------------------------------------------------------
                            'SQLでリストアイテムを取得
                            Dim dt As DataTable = Nothing
                            If objDBManager.SelectData(cond.gListSQL, dt) >= 0 Then
                                For j As Integer = 0 To dt.Rows.Count - 1
                                    Dim chk2 As New CheckBox
                                    chk2.TabStop = False
                                    chk2.Tag = dt.Rows(j)(0)
                                    chk2.Text = dt.Rows(j)(1)
                                    chk2.Checked = False
                                    ' Checkboxes are added straight to pnlSearch, so the position
                                    ' includes DATA_LEFT_POS and the row's y offset, with the same
                                    ' running ctrlWidth spacing as radio rows.
                                    chk2.Location = New Point(DATA_LEFT_POS + ctrlWidth, DATA_TOP_POS + DATA_HEIGHT * i + CHECK_TOP_MARGIN)
                                    chk2.AutoSize = True
                                    pnlSearch.Controls.Add(chk2)
                                    cond.Controls.Add(chk2)

                                    If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                                        ' Unlike radio rows, each match is appended to Defaults,
                                        ' so several list rows equal to gDefaultValues(0) leave
                                        ' several boxes checked and several Defaults entries.
                                        If cond.gDefaultValues(0) = dt.Rows(j)(0) Then
                                            chk2.Checked = True
                                            cond.Defaults.Add(chk2)
                                        End If
                                    End If

                                    ctrlWidth += (chk2.Width + 5)
                                    ' Attached after the initial Checked value, for the same
                                    ' reason as the leading checkbox's handler.
                                    AddHandler chk2.CheckedChanged, AddressOf chkBox_CheckedChanged
                                Next
                            End If
                        Else
                            'if adding specified static declarative item(s) to the control
                            '---------------------------------------------------------------
                            'GUIでのリストアイテムを追加
                            If cond.gListNames IsNot Nothing AndAlso cond.gListValues IsNot Nothing Then
                                For j As Integer = 0 To Math.Min(cond.gListNames.Count, cond.gListValues.Count) - 1
                                    Dim chk2 As New CheckBox
                                    chk2.TabStop = False
                                    chk2.Tag = cond.gListValues(j)
                                    chk2.Text = cond.gListNames(j)
                                    chk2.Checked = False
                                    chk2.Location = New Point(DATA_LEFT_POS + ctrlWidth, DATA_TOP_POS + DATA_HEIGHT * i + CHECK_TOP_MARGIN)
                                    chk2.AutoSize = True
                                    pnlSearch.Controls.Add(chk2)
                                    cond.Controls.Add(chk2)

                                    If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                                        If cond.gDefaultValues(0) = cond.gListValues(j) Then
                                            chk2.Checked = True
                                            cond.Defaults.Add(chk2)
                                        End If
                                    End If

                                    ctrlWidth += (chk2.Width + 5)
                                    AddHandler chk2.CheckedChanged, AddressOf chkBox_CheckedChanged
                                Next
                            End If
                        End If

                    Case CONDITION_TYPE.Number_Single
                        Dim tb As New CustomTextBox
                        ' Defaults(0) starts as an empty string and is replaced with the raw
                        ' configured value, not the converted text shown in the box.
                        cond.Defaults.Add("")
                        If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                            tb.Text = CType(cond.gDefaultValues(0), String)
                            cond.Defaults(0) = cond.gDefaultValues(0)
                        End If
                        tb.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i)
                        tb.Width = 130
                        tb.TextAlign = HorizontalAlignment.Left
                        tb.NumberOnly = True
                        tb.BorderColor = SystemColors.Window
                        pnlSearch.Controls.Add(tb)
                        cond.Controls.Add(tb)


                    Case CONDITION_TYPE.Number_Interval
                        Dim ftb As New CustomTextBox
                        ' The from-box owns Defaults(0), filled the same way as a single number
                        ' row.
                        cond.Defaults.Add("")
                        If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                            ftb.Text = CType(cond.gDefaultValues(0), String)
                            cond.Defaults(0) = cond.gDefaultValues(0)
                        End If
                        ftb.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i)
                        ftb.Width = 130
                        ftb.TextAlign = HorizontalAlignment.Left
                        ftb.NumberOnly = True
                        ftb.BorderColor = SystemColors.Window
                        pnlSearch.Controls.Add(ftb)
                        cond.Controls.Add(ftb)

                        Dim ttb As New CustomTextBox
                        cond.Defaults.Add("")
                        ' The to-box reads gDefaultValues(1) only when two values are configured;
                        ' with one value only the from-box is pre-filled and Defaults(1) stays an
                        ' empty string.
                        If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 2 Then
                            ttb.Text = CType(cond.gDefaultValues(1), String)
                            cond.Defaults(1) = cond.gDefaultValues(1)
                        End If
                        ' Worked layout: the from-box spans x 120 to 250, the separator label
                        ' fills 250 to 270, and the to-box starts at 270.
                        ttb.Location = New Point(DATA_LEFT_POS + ftb.Width + 20, DATA_TOP_POS + DATA_HEIGHT * i)
                        ttb.Width = 130
                        ttb.TextAlign = HorizontalAlignment.Left
                        ttb.NumberOnly = True
                        ttb.BorderColor = SystemColors.Window
                        pnlSearch.Controls.Add(ttb)
                        cond.Controls.Add(ttb)

                        Dim lbl As New Label
                        lbl.Text = "～"
                        lbl.Location = New Point(DATA_LEFT_POS + ftb.Width, DATA_TOP_POS + DATA_HEIGHT * i)
                        lbl.Width = 20
                        lbl.TextAlign = ContentAlignment.MiddleCenter
                        pnlSearch.Controls.Add(lbl)
                        cond.Controls.Add(lbl)

                    Case CONDITION_TYPE.Date_Single
                        Dim dt As New DateTimePicker
                        ' Without a configured default the picker, and so Defaults(0), holds the
                        ' date on which the form was built.
                        dt.Value = Date.Today
                        cond.Defaults.Add(dt.Value)
                        If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                            ' The configured value is converted implicitly to Date; a value that
                            ' cannot be converted throws, which ends the whole build in the Catch
                            ' block.
                            dt.Value = cond.gDefaultValues(0)
                            ' Defaults records the picker's Value after the assignment rather than
                            ' the raw configured object.
                            cond.Defaults(0) = dt.Value
                        End If
                        dt.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i)
                        dt.Width = 130
                        pnlSearch.Controls.Add(dt)
                        cond.Controls.Add(dt)

                    Case CONDITION_TYPE.Date_Interval
                        Dim fdt As New DateTimePicker
                        ' The range starts six months before today; AddMonths clamps to the last
                        ' day of the target month when the day does not exist there, so the 31st
                        ' of one month can become the 30th.
                        fdt.Value = Date.Today.AddMonths(-6)
                        cond.Defaults.Add(fdt.Value)
                        If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                            fdt.Value = cond.gDefaultValues(0)
                            cond.Defaults(0) = fdt.Value
                        End If
                        fdt.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i)
                        fdt.Width = 130
                        pnlSearch.Controls.Add(fdt)
                        cond.Controls.Add(fdt)

                        Dim tdt As New DateTimePicker
                        tdt.Value = Date.Today
                        cond.Defaults.Add(tdt.Value)
                        If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 2 Then
                            ' As with the from-picker, gDefaultValues(1) is used only when at
                            ' least two values are configured.
                            tdt.Value = cond.gDefaultValues(1)
                            cond.Defaults(1) = tdt.Value
                        End If
                        tdt.Location = New Point(DATA_LEFT_POS + fdt.Width + 20, DATA_TOP_POS + DATA_HEIGHT * i)
                        tdt.Width = 130
                        pnlSearch.Controls.Add(tdt)
                        cond.Controls.Add(tdt)

                        Dim lbl As New Label
                        lbl.Text = "～"
                        lbl.Location = New Point(DATA_LEFT_POS + fdt.Width, DATA_TOP_POS + DATA_HEIGHT * i)
                        lbl.Width = 20
                        lbl.TextAlign = ContentAlignment.MiddleCenter
                        pnlSearch.Controls.Add(lbl)
                        cond.Controls.Add(lbl)

                    Case CONDITION_TYPE.ComboBox_Single
                        Dim cmb As New CustomComboBox.CustomComboBox
                        ' DropDownList allows choosing only the listed items, with no typed text.
                        cmb.DropDownStyle = ComboBoxStyle.DropDownList
                        cmb.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i)
                        cmb.Width = 130
                        pnlSearch.Controls.Add(cmb)
                        cond.Controls.Add(cmb)

                        ' Index 0 is the leading item with a Nothing value, so list item j always
                        ' sits at index j + 1, which is why a match selects j + 1.
                        cmb.Items.Add(New ValueNameSet("すべて", Nothing))
                        cmb.SelectedIndex = 0

                        If Not String.IsNullOrEmpty(cond.gListSQL) Then
                            'if to query predefined items for the control
                            '---------------------------------------------------------------
                            'SQLでリストアイテムを取得
                            Dim dt As DataTable = Nothing
                            If objDBManager.SelectData(cond.gListSQL, dt) >= 0 Then
                                For j As Integer = 0 To dt.Rows.Count - 1
                                    cmb.Items.Add(New ValueNameSet(dt.Rows(j)(1), dt.Rows(j)(0)))

                                    If cond.gDefaultValues IsNot Nothing Then
                                        For Each obj As Object In cond.gDefaultValues
                                            ' Equals compares as Object, so types must match: a
                                            ' boxed Integer 3 does not equal a Long 3, unlike the
                                            ' = used in radio and checkbox rows. Every default
                                            ' value is tried against every row, and the last match
                                            ' wins.
                                            If dt.Rows(j)(0).Equals(obj) Then
                                                cmb.SelectedIndex = j + 1
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                        Else
                            'if adding specified static declarative item(s) to the control
                            '---------------------------------------------------------------
                            For j As Integer = 0 To Math.Min(cond.gListNames.Count, cond.gListValues.Count) - 1
                                cmb.Items.Add(New ValueNameSet(CType(cond.gListNames(j), String), cond.gListValues(j)))

                                If cond.gDefaultValues IsNot Nothing Then
                                    For Each obj As Object In cond.gDefaultValues
                                        If cond.gListValues(j).Equals(obj) Then
                                            cmb.SelectedIndex = j + 1
                                        End If
                                    Next
                                End If
                            Next
                        End If
                        ' Defaults keeps the selected index, taken only after every item has been
                        ' added.
                        cond.Defaults.Add(cmb.SelectedIndex)

                    Case CONDITION_TYPE.ComboBox_Multi
                        Dim cmb As New CustomComboBox.CustomComboBox
                        cmb.DropDownStyle = ComboBoxStyle.DropDownList
                        cmb.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i)
                        cmb.Width = 130
                        pnlSearch.Controls.Add(cmb)
                        cond.Controls.Add(cmb)

                        cmb.Items.Add(New ValueNameSet("すべて", Nothing))
                        cmb.SelectedIndex = 0

                        If Not String.IsNullOrEmpty(cond.gListSQL) Then
                            'if to query predefined items for the control
                            '---------------------------------------------------------------
                            'SQLでリストアイテムを取得
                            Dim dt As DataTable = Nothing
                            If objDBManager.SelectData(cond.gListSQL, dt) >= 0 Then
                                For j As Integer = 0 To dt.Rows.Count - 1
                                    ' Caption comes from column 1 and the stored value from column
                                    ' 0, as in the single-selection combo.
                                    cmb.Items.Add(New ValueNameSet(dt.Rows(j)(1), dt.Rows(j)(0)))

                                    If cond.gDefaultValues IsNot Nothing Then
                                        For Each obj As Object In cond.gDefaultValues
                                            If dt.Rows(j)(1).Equals(obj) Then
                                                cmb.SelectedIndex = j + 1
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                        Else
                            'if adding specified static declarative item(s) to the control
                            '---------------------------------------------------------------
                            If cond.gListNames IsNot Nothing AndAlso cond.gListValues IsNot Nothing Then
                                For j As Integer = 0 To Math.Min(cond.gListNames.Count, cond.gListValues.Count) - 1
                                    cmb.Items.Add(New ValueNameSet(CType(cond.gListNames(j), String), cond.gListValues(j)))

                                    If cond.gDefaultValues IsNot Nothing Then
                                        For Each obj As Object In cond.gDefaultValues
                                            If cond.gListValues(j).Equals(obj) Then
                                                cmb.SelectedIndex = j + 1
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                        End If
                        ' As in the single-selection combo, the index is stored once the list is
                        ' complete.
                        cond.Defaults.Add(cmb.SelectedIndex)


                    Case CONDITION_TYPE.Kana_First
                        Dim cmb As New CustomComboBox.CustomComboBox
                        cmb.DropDownStyle = ComboBoxStyle.DropDownList
                        cmb.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i)
                        cmb.Width = 130
                        pnlSearch.Controls.Add(cmb)
                        cond.Controls.Add(cmb)

                        cmb.Items.Add(New ValueNameSet("すべて", Nothing))
                        cmb.SelectedIndex = 0

                        ' Ten fixed items follow the leading one, one per kana row, each holding
                        ' its first kana as the value; this row takes no items from SQL or
                        ' configured lists.
                        cmb.Items.Add(New ValueNameSet("あ行", "あ"))
                        cmb.Items.Add(New ValueNameSet("か行", "か"))
                        cmb.Items.Add(New ValueNameSet("さ行", "さ"))
                        cmb.Items.Add(New ValueNameSet("た行", "た"))
                        cmb.Items.Add(New ValueNameSet("な行", "な"))
                        cmb.Items.Add(New ValueNameSet("は行", "は"))
                        cmb.Items.Add(New ValueNameSet("ま行", "ま"))
                        cmb.Items.Add(New ValueNameSet("や行", "や"))
                        cmb.Items.Add(New ValueNameSet("ら行", "ら"))
                        cmb.Items.Add(New ValueNameSet("わ行", "わ"))


                        If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                            ' FindStringExact matches the item text the combo box displays, so the
                            ' default must equal a caption such as "か行", not a value such as "か";
                            ' no match returns -1 and the leading item stays selected.
                            Dim idx As Integer = cmb.FindStringExact(CStr(cond.gDefaultValues(0)))
                            If idx >= 0 Then
                                cmb.SelectedIndex = idx
                            End If
                        End If
                        cond.Defaults.Add(cmb.SelectedIndex)

                    Case CONDITION_TYPE.FreeWords
                        Dim tmpTextBox As New TextBox
                        ' Same pattern as a number row: an empty string first, replaced by the
                        ' configured value when one is given.
                        cond.Defaults.Add("")
                        If cond.gDefaultValues IsNot Nothing AndAlso cond.gDefaultValues.Count >= 1 Then
                            tmpTextBox.Text = CType(cond.gDefaultValues(0), String)
                            cond.Defaults(0) = cond.gDefaultValues(0)
                        End If
                        tmpTextBox.Location = New Point(DATA_LEFT_POS, DATA_TOP_POS + DATA_HEIGHT * i)
                        tmpTextBox.Width = 280
                        tmpTextBox.TextAlign = HorizontalAlignment.Left
                        ' Or-ing Right into the existing anchor keeps Left and Top, so the box
                        ' widens when its container widens.
                        tmpTextBox.Anchor = tmpTextBox.Anchor Or AnchorStyles.Right
                        pnlSearch.Controls.Add(tmpTextBox)
                        cond.Controls.Add(tmpTextBox)

                End Select
            Next

            '-------------------------------------------------------------------------------
            ' Enterイベントのハンドラを登録
            '-------------------------------------------------------------------------------
            Dim tContols() As Type = {GetType(CustomTextBox), GetType(TextBox), GetType(DateTimePicker), _
                                      GetType(ComboBox), GetType(CheckBox), GetType(RadioButton)}
            ' The wiring runs after all rows exist, so it covers every condition's controls in one
            ' pass.
            For Each cond As ConditionItem In Settings.gConditions
                For Each ctrl As Control In cond.Controls
                    Dim ctrlType As Type = ctrl.GetType
                    For Each tempControlType As Type In tContols
                        ' Types are compared for exact equality rather than with TypeOf…Is, so a
                        ' subclass of a listed type is not matched, and Labels and panels get no
                        ' Enter handler.
                        If ctrlType = tempControlType Then
                            AddHandler ctrl.Enter, AddressOf EditControl_Enter
                        End If
                    Next
                Next
            Next

            '-------------------------------------------------------------------------------
            ' 検索条件に応じてフォーム高さを拡張
            '-------------------------------------------------------------------------------
            Dim condHeight As Integer = pnlSearch.Height
            ' Example: 3 conditions give 32 + 23 * 3 + 4 = 105 px; 0 conditions give 36 px.
            pnlSearch.Height = DATA_TOP_POS + DATA_HEIGHT * Settings.gConditions.Count + 4
            ' The difference from the designer height is negative when fewer rows are needed than
            ' the designer allowed, which then shrinks the form and moves the lists up.
            Dim condDiffHeight As Integer = pnlSearch.Height - condHeight

            ' The Double result is converted implicitly to Integer with rounding; it is how far
            ' lsvDefault's current height is from the configured list height.
            Dim resultHeight As Integer = CDbl(gDisplayListHeight) - lsvDefault.Height
            ' The form grows by both amounts; for example a panel that grows by 25 px and a list
            ' that needs 40 px more make the form 65 px taller.
            Me.Height += (condDiffHeight + resultHeight)

            ' Both list views move down by the panel's growth and lose the same height, so their
            ' bottom edges stay where they were before the form height changed.
            lsvDefault.Top += condDiffHeight
            lsvResult.Top += condDiffHeight
            lsvDefault.Height -= condDiffHeight
            lsvResult.Height -= condDiffHeight

            '検索結果を表示しない場合はフォームの高さを変更して、ボタンの位置を移動する
            If gDisplayResult = False Then
                ' This uses lsvDefault.Height after the adjustment above, so the order of these
                ' steps matters; the extra 8 px removes the gap along with the list.
                Me.Height -= (lsvDefault.Height + 8)
                btnSearch.Left += 71
                btnReset.Left += 71
                btnSelect.Visible = False
            End If

            ' Called after every size change, so positioning uses the final form height.
            setFormPosition()

            lsvDefault.MultiSelect = Settings.gMultiRowSelect
            lsvResult.MultiSelect = Settings.gMultiRowSelect

            ' Initial focus goes to the search button rather than the first condition control.
            Me.ActiveControl = btnSearch

            Me.Visible = True

        Catch ex As Exception
            ' Any exception from any step above ends the build here; message and stack trace go to
            ' the console, and the user sees a fixed message titled with Utilities.SoftwareName.
            Console.WriteLine("frmSearch: setupControls (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: setupControls (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 初期化エラー(001)", Utilities.SoftwareName)
        End Try

    End Sub


#End Region

End Class
