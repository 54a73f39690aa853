' Builds the filter part of the search dialog's SQL from the condition controls held in
' gConditions, plus an optional base key filter. It starts from the literal "true" and appends one
' " AND ..." term for each condition whose controls hold usable input. The form of each term
' depends on the condition's gType, and the column names come from gRowNames. Values from tags,
' dates and combo items go through getSQLValue; numbers are written directly, and free words have
' their single quotes doubled. On any exception it logs, shows a message box and returns an empty
' string.
Imports LabelPrintType12WithMember.Utilities

Partial Public Class frmSearch
    Inherits Form

    ''' <summary>
    ''' retSQL starts as an empty string and is only set after the whole buffer is built, so any
    ''' exception in the loop makes the method return "" rather than a partial clause.
    ''' </summary>
    Private Function createSQLwithCondition() As String
        Dim retSQL As String = ""
        Dim sqlBuf As Object
        Try

            ''使用するSQL文を作る -------------------------------------->
            sqlBuf = New System.Text.StringBuilder()
            ' Seeding with "true" lets every later term begin with " AND " whether or not earlier
            ' conditions added anything; with no active conditions the result is "true ".
            sqlBuf.Append("true")

            ' Terms are appended in gConditions order, and a gType matching none of the cases adds
            ' nothing.
            For i As Integer = 0 To gConditions.Count - 1
                Dim vCondition As ConditionItem = gConditions(i)
                Select Case vCondition.gType
                    Case CONDITION_TYPE.RadioButton

                        ' When the radio button at index 1 is checked, the condition adds no term;
                        ' otherwise the option buttons from index 2 to the end are scanned.
                        Dim ctrl As RadioButton = vCondition.Controls.Item(1)
                        If ctrl.Checked = False Then
                            For Each aControl As RadioButton In vCondition.Controls.GetRange(2, vCondition.Controls.Count - 2)
                                If aControl.Checked = True Then
                                    ' Only the first checked option's Tag is used, because Exit
                                    ' For stops the scan.
                                    sqlBuf.AppendFormat(" AND {0} in ({1})", vCondition.gRowNames(0), getSQLValue(aControl.Tag))
                                    Exit For
                                End If
                            Next
                        End If

                    Case CONDITION_TYPE.CheckBox
                        Dim ctrl As CheckBox = vCondition.Controls.Item(1)
                        ' When the check box at index 1 is checked, this condition is skipped;
                        ' otherwise the Tags of the checked boxes from index 2 onward are
                        ' collected into one IN list.
                        If ctrl.Checked = False Then
                            Dim values As New List(Of String)
                            For Each aControl As CheckBox In vCondition.Controls.GetRange(2, vCondition.Controls.Count - 2)
                                If aControl.Checked = True Then
                                    values.Add(getSQLValue(aControl.Tag))
                                End If
                            Next
                            ' If no option box is checked, values is empty and no term is added,
                            ' so the result is the same as having no filter.
                            If values.Count >= 1 Then
                                sqlBuf.AppendFormat(" AND {0} in ({1})", vCondition.gRowNames(0), String.Join(",", values))
                            End If
                        End If
                    Case CONDITION_TYPE.Number_Single
                        Dim ctrl As ComTextBox.CustomTextBox = vCondition.Controls.Item(1)
                        ' Blank text or text that Double.TryParse rejects adds no term.
                        If Not String.IsNullOrWhiteSpace(ctrl.Text) Then
                            Dim value As Double
                            If Double.TryParse(ctrl.Text, value) Then
                                ' A Modified box gives a strict match; an unmodified one also
                                ' keeps NULL rows, e.g. text "5" unmodified gives " AND (col is
                                ' null OR col=5)".
                                If ctrl.Modified Then
                                    sqlBuf.AppendFormat(" AND {0}={1}", vCondition.gRowNames(0), value)
                                Else 'NULL値を考慮
                                    sqlBuf.AppendFormat(" AND ({0} is null OR {0}={1})", vCondition.gRowNames(0), value)
                                End If
                            End If
                        End If
                    Case CONDITION_TYPE.Number_Interval
                        Dim ctrl1 As ComTextBox.CustomTextBox = vCondition.Controls.Item(1)
                        Dim ctrl2 As ComTextBox.CustomTextBox = vCondition.Controls.Item(2)
                        ' Both bounds must be non-blank and numeric; otherwise no term is added.
                        ' The bounds go into BETWEEN in the order of the two boxes.
                        If Not String.IsNullOrWhiteSpace(ctrl1.Text) AndAlso Not String.IsNullOrWhiteSpace(ctrl2.Text) Then
                            Dim value1 As Double
                            Dim value2 As Double
                            If Double.TryParse(ctrl1.Text, value1) AndAlso Double.TryParse(ctrl2.Text, value2) Then
                                ' If either box was edited, NULL rows are excluded; if neither
                                ' was, NULL rows also pass.
                                If ctrl1.Modified OrElse ctrl2.Modified Then
                                    sqlBuf.AppendFormat(" AND {0} between {1} and {2}", vCondition.gRowNames(0), value1, value2)
                                Else 'NULL値を考慮
                                    sqlBuf.AppendFormat(" AND ({0} is null OR {0} between {1} and {2})", vCondition.gRowNames(0), value1, value2)
                                End If

                            End If
                        End If

                    Case CONDITION_TYPE.Date_Single
                        Dim ctrl As DateTimePicker = vCondition.Controls.Item(1)
                        ' The date is formatted as yyyy-MM-dd before getSQLValue, so only the date
                        ' part of Value is used.
                        If Not String.IsNullOrWhiteSpace(ctrl.Text) Then
                            sqlBuf.AppendFormat(" AND {0}={1}", vCondition.gRowNames(0), getSQLValue(ctrl.Value.ToString("yyyy-MM-dd")))
                        End If

                    Case CONDITION_TYPE.Date_Interval
                        Dim ctrl1 As DateTimePicker = vCondition.Controls.Item(1)
                        Dim ctrl2 As DateTimePicker = vCondition.Controls.Item(2)
                        If Not String.IsNullOrWhiteSpace(ctrl1.Text) AndAlso Not String.IsNullOrWhiteSpace(ctrl2.Text) Then
                            sqlBuf.AppendFormat(" AND {0} between {1} and {2}", vCondition.gRowNames(0), getSQLValue(ctrl1.Value.ToString("yyyy-MM-dd")), getSQLValue(ctrl2.Value.ToString("yyyy-MM-dd")))
                        End If

                    Case CONDITION_TYPE.ComboBox_Single
                        Dim ctrl As CustomComboBox.CustomComboBox = vCondition.Controls.Item(1)
                        ' SelectedIndex 0 (the first item) and -1 (nothing selected) both add no
                        ' term.
                        If ctrl.SelectedIndex >= 1 Then

                            Dim nameSet = CType(ctrl.SelectedItem, ValueNameSet)
                            sqlBuf.AppendFormat(" AND {0} in ({1})", vCondition.gRowNames(0), getSQLValue(nameSet.Value))
                        End If

                    Case CONDITION_TYPE.ComboBox_Multi
                        Dim ctrl As CustomComboBox.CustomComboBox = vCondition.Controls.Item(1)
                        If ctrl.SelectedIndex >= 1 Then

                            Dim nameSet = CType(ctrl.SelectedItem, ValueNameSet)
                            ' Unlike ComboBox_Single, this compares with "=" instead of "in".
                            sqlBuf.AppendFormat(" AND {0}={1}", vCondition.gRowNames(0), getSQLValue(nameSet.Value))
                        End If

                    Case CONDITION_TYPE.Kana_First
                        Dim ctrl As CustomComboBox.CustomComboBox = vCondition.Controls.Item(1)
                        ' Index 0 is skipped, as for the other combo boxes; the selected item's
                        ' Value is then matched against a kana row head.
                        If ctrl.SelectedIndex >= 1 AndAlso ctrl.SelectedIndex <= ctrl.Items.Count - 1 Then
                            Dim value = CType(ctrl.SelectedItem, ValueNameSet).Value
                            ' Each row head expands to OR'ed LIKE prefix tests on the kana listed
                            ' for that row, e.g. "か" gives " AND (col like 'か%' or col like 'き%'
                            ' or ... col like 'こ%')". The "わ" case lists three kana, and any other
                            ' value adds nothing.
                            Select Case value
                                Case "あ"
                                    sqlBuf.AppendFormat(" AND ({0} like 'あ%' or {0} like 'い%' or {0} like 'う%' or {0} like 'え%' or {0} like 'お%')", vCondition.gRowNames(0), value)
                                Case "か"
                                    sqlBuf.AppendFormat(" AND ({0} like 'か%' or {0} like 'き%' or {0} like 'く%' or {0} like 'け%' or {0} like 'こ%')", vCondition.gRowNames(0), value)
                                Case "さ"
                                    sqlBuf.AppendFormat(" AND ({0} like 'さ%' or {0} like 'し%' or {0} like 'す%' or {0} like 'せ%' or {0} like 'そ%')", vCondition.gRowNames(0), value)
                                Case "た"
                                    sqlBuf.AppendFormat(" AND ({0} like 'た%' or {0} like 'ち%' or {0} like 'つ%' or {0} like 'て%' or {0} like 'と%')", vCondition.gRowNames(0), value)
                                Case "な"
                                    sqlBuf.AppendFormat(" AND ({0} like 'な%' or {0} like 'に%' or {0} like 'ぬ%' or {0} like 'ね%' or {0} like 'の%')", vCondition.gRowNames(0), value)
                                Case "は"
                                    sqlBuf.AppendFormat(" AND ({0} like 'は%' or {0} like 'ひ%' or {0} like 'ふ%' or {0} like 'へ%' or {0} like 'ほ%')", vCondition.gRowNames(0), value)
                                Case "ま"
                                    sqlBuf.AppendFormat(" AND ({0} like 'ま%' or {0} like 'み%' or {0} like 'む%' or {0} like 'め%' or {0} like 'も%')", vCondition.gRowNames(0), value)
                                Case "や"
                                    sqlBuf.AppendFormat(" AND ({0} like 'や%' or {0} like 'ゐ%' or {0} like 'ゆ%' or {0} like 'ゑ%' or {0} like 'よ%')", vCondition.gRowNames(0), value)
                                Case "ら"
                                    sqlBuf.AppendFormat(" AND ({0} like 'ら%' or {0} like 'り%' or {0} like 'る%' or {0} like 'れ%' or {0} like 'ろ%')", vCondition.gRowNames(0), value)
                                Case "わ"
                                    sqlBuf.AppendFormat(" AND ({0} like 'わ%' or {0} like 'を%' or {0} like 'ん%')", vCondition.gRowNames(0), value)
                                Case Else
                                    '最初の行は何もしない
                            End Select
                        End If

                    Case CONDITION_TYPE.FreeWords
                        Dim outBuf As New System.Text.StringBuilder

                        Dim ctrl As TextBox = vCondition.Controls.Item(1)

                        ' The text is split on both the ASCII space and the full-width space, and
                        ' empty pieces are dropped. Each lowercased word is tested against each
                        ' column through lcase.
                        For Each word In ctrl.Text.ToLower.Split(" 　".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
                            For Each colName In vCondition.gRowNames
                                outBuf.AppendFormat(" OR lcase({0}) like '%{1}%'", colName, word.Replace("'", "''"))
                            Next
                        Next

                        ' The same words, uppercased, are tested again through ucase. For example,
                        ' "ab" with columns A and B gives four terms: lcase A and B against
                        ' '%ab%', and ucase A and B against '%AB%'.
                        For Each word In ctrl.Text.ToUpper.Split(" 　".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
                            For Each colName In vCondition.gRowNames
                                outBuf.AppendFormat(" OR ucase({0}) like '%{1}%'", colName, word.Replace("'", "''"))
                            Next
                        Next
                        ' Blank or whitespace-only text leaves outBuf empty, so no term is added.
                        If outBuf.Length > 0 Then
                            ' Skipping the first 4 characters drops the leading " OR " of the
                            ' first term, so the group reads "(x OR y ...)".
                            sqlBuf.AppendFormat(" AND ({0})", outBuf.ToString(4, outBuf.Length - 4))
                        End If
                End Select
            Next

            ' The base filter applies only with a non-empty key name and at least one value. Each
            ' value passes through getSQLValue and the results are joined with commas into an IN
            ' list.
            If (Not String.IsNullOrEmpty(gBaseCondition_KeyName)) AndAlso gBaseCondition_Values IsNot Nothing AndAlso gBaseCondition_Values.Count >= 1 Then

                Dim values As New List(Of String)
                For Each aValue In gBaseCondition_Values
                    values.Add(getSQLValue(aValue))
                Next

                If values.Count >= 1 Then
                    sqlBuf.AppendFormat(" AND {0} in ({1})", gBaseCondition_KeyName, String.Join(",", values))
                End If

            End If


            ' A successfully built clause therefore always ends with a single space.
            sqlBuf.Append(" ")

            ''使用するSQL文を作る <--------------------------------------

            retSQL = sqlBuf.ToString

        Catch ex As Exception
            ' The message and the stack trace go to the console and the user sees only a generic
            ' dialog. retSQL is still "", so the caller receives an empty string.
            Console.WriteLine("frmSearch: createSQLwithCondition (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearch: createSQLwithCondition (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： SQL生成エラー(001)", SoftwareName)
        End Try
        ' Returns either the complete clause or "" after a failure, never a partial clause.
        Return retSQL
    End Function
End Class
