' Runs a search popup: it places itself beside a triggering button, loads a starting row set into
' lsvDefault, reruns the query into lsvResult and builds a table of the rows the user picks.
' initSearch fills dtDefault and searchData fills dtSearched. boolSearched tells selectData which
' table and list pair to read, and selectData leaves the picked rows in dtResult. Both list
' fillers lay out columns from Settings and store each DataRow in its item's Tag, so selectData
' can copy rows back without searching. Checkbox groups pair an "all" box at Controls(1) with
' individual boxes from index 2, and two handlers keep them mutually exclusive.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.OleDb

Partial Public Class frmSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the condition controls; initSearch and searchData disable it while the query runs and
    ''' re-enable it only after SelectData succeeds.
    ''' </summary>
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    ''' <summary>
    ''' Only one of lsvResult and lsvDefault is visible at a time; initSearch and resetConditions
    ''' show lsvDefault, and searchData shows lsvResult.
    ''' </summary>
    Friend WithEvents lsvResult As System.Windows.Forms.ListView
    Friend WithEvents lsvDefault As System.Windows.Forms.ListView
    ''' <summary>
    ''' Shows the row count of whichever table was loaded or restored last.
    ''' </summary>
    Friend WithEvents lblCount As System.Windows.Forms.Label

    ''' <summary>
    ''' DBマネージャインスタンス
    ''' </summary>
    ''' <remarks></remarks>
    Private objDBManager As Object = New DBManager

    ''' <summary>
    ''' 検索されたか？
    ''' </summary>
    ''' <remarks></remarks>
    Private boolSearched As Boolean
    ''' <summary>
    ''' フォーム表示時のデータテーブル
    ''' </summary>
    ''' <remarks></remarks>
    Private dtDefault As DataTable
    ''' <summary>
    ''' 検索後のデータテーブル
    ''' </summary>
    ''' <remarks></remarks>
    Private dtSearched As DataTable
    ''' <summary>
    ''' 選択結果のデータテーブル
    ''' </summary>
    ''' <remarks></remarks>
    Private dtResult As DataTable

    ''' <summary>
    ''' ポップアップしたもしくは参照ボタンで呼び出されたエディットコントロール
    ''' </summary>
    ''' <remarks></remarks>
    Private editControl As Control

    ''' <summary>
    ''' フォームの位置を更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setFormPosition()
        ' Receives the button's top-left corner in screen coordinates, which is also the point
        ' used to pick the screen.
        Dim location As Point
        ' Without a button on a parent control the form keeps its current position.
        If Not gButtonControl Is Nothing AndAlso Not gButtonControl.Parent Is Nothing Then
            With gButtonControl.Parent
                ' The button's Left and Top are relative to its parent, so the parent's
                ' PointToScreen converts them to screen coordinates.
                location = .PointToScreen(New Point(gButtonControl.Left, gButtonControl.Top))
                ' The form's left edge is 1 pixel right of the button, and its top is 100 pixels
                ' above the button's top.
                Me.Left = location.X + gButtonControl.Width + 1
                Me.Top = location.Y - 100
                ' Uses the working area of the screen that holds the button's corner, which
                ' excludes areas such as the taskbar.
                Dim rec As Rectangle = Screen.GetWorkingArea(location)
                ' First the form is shifted up so its bottom fits the working area, then its top
                ' is pinned at the working area's top. Only after that is the height shrunk, if
                ' the form is still too tall.
                If Me.Bottom > rec.Bottom Then
                    Me.Top = Me.Top - (Me.Bottom - rec.Bottom)
                End If
                If Me.Top < rec.Top Then
                    Me.Top = rec.Top
                End If
                If Me.Bottom > rec.Bottom Then
                    ' Example: working area top 0 and bottom 1000, and a form of height 1200
                    ' placed at top 300 has bottom 1500; it moves up 500 to top -200, is pinned to
                    ' top 0, and is then shrunk to height 1000.
                    Me.Height = Me.Height - (Me.Bottom - rec.Bottom)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' 検索フォームを初期状態にする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initSearch()
        Try
            ' The panel stays disabled if SelectData fails or an exception is thrown, because only
            ' the success path re-enables it.
            pnlSearch.Enabled = False
            ' This local hides the dtResult field, so initSearch never changes the selection
            ' result.
            Dim dtResult As System.Data.DataTable = Nothing
            Dim oleAdapter As System.Data.OleDb.OleDbDataAdapter = Nothing
            ' A negative return from SelectData is treated as failure; the code then relies on
            ' SelectData having filled the passed table variable.
            If objDBManager.SelectData(gSQL_WithCondition, dtResult, oleAdapter) < 0 Then
                MessageBox.Show("検索ダイアログ： 失敗しました", Utilities.SoftwareName)
                Exit Sub
            End If

            pnlSearch.Enabled = True
            ' Kept so that selectData can read from it while no search has been run.
            dtDefault = dtResult

            lblCount.Text = $"表示件数： {dtResult.Rows.Count}件"

            ' 結果リストに反映する
            Dim item As ListViewItem
            ' When this setting is off, the list is left unfilled but is still made visible below.
            If Settings.gDisplayResult Then
                lsvDefault.BeginUpdate()
                ' Clear removes columns as well as items, so the columns are rebuilt from Settings
                ' on every call.
                lsvDefault.Clear()
                ' gDisplayRowNames, gDisplayRowWidths and gDisplayRowIndices are read as parallel
                ' lists: header text, pixel width and the table column shown.
                For i As Integer = 0 To Settings.gDisplayRowNames.Count - 1
                    lsvDefault.Columns.Add(Settings.gDisplayRowNames(i), Settings.gDisplayRowWidths(i))
                Next
                For Each row As DataRow In dtResult.Rows
                    Dim data(lsvDefault.Columns.Count) As String
                    For indexCell As Integer = 0 To lsvDefault.Columns.Count - 1
                        ' Maps the list column position to the DataTable column index.
                        Dim i As Integer = Settings.gDisplayRowIndices(indexCell)
                        data(indexCell) = ""
                        ' DBNull cells stay as the empty string.
                        If Not row.IsNull(i) Then
                            Dim value = row(i)
                            ' Integer, Long and Decimal values are grouped with thousands
                            ' separators unless the column name ends in "_id"; for example,
                            ' 1234567 shows as "1,234,567", but as "1234567" in an "_id" column.
                            If dtResult.Columns(i).ColumnName.EndsWith("_id") = False AndAlso (TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Decimal) Then
                                data(indexCell) = String.Format("{0:N0}", value)
                            Else
                                ' Other types reach the String array through implicit conversion,
                                ' which Option Strict Off allows.
                                data(indexCell) = row(i)
                            End If
                        End If
                    Next
                    item = New ListViewItem(data)
                    ' The DataRow in Tag is what selectData imports when the item is selected.
                    item.Tag = row
                    ' Items.Count is read before Add, so the 1st, 3rd, 5th and later odd-numbered
                    ' rows get the light green background.
                    If lsvDefault.Items.Count Mod 2 = 0 Then
                        item.BackColor = Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
                    End If
                    lsvDefault.Items.Add(item)
                Next

                For indexCell As Integer = 0 To lsvDefault.Columns.Count - 1
                    Dim i As Integer = Settings.gDisplayRowIndices(indexCell)
                    Dim colType As Type = dtResult.Columns(i).DataType
                    ' Same rule as the cell formatting, but applied to the column's declared type:
                    ' 0, 0L and 0D give the Integer, Long and Decimal types, and those columns are
                    ' right-aligned.
                    If dtResult.Columns(i).ColumnName.EndsWith("_id") = False AndAlso (colType Is 0.GetType OrElse colType Is 0L.GetType OrElse colType Is 0D.GetType) Then
                        lsvDefault.Columns(indexCell).TextAlign = HorizontalAlignment.Right
                    End If
                Next
                lsvDefault.EndUpdate()
            End If
            lsvDefault.Visible = True
            lsvResult.Visible = False
        Catch ex As Exception
            ' Any exception is written to the console with its stack trace and then reported to
            ' the user.
            System.Console.WriteLine("frmSearch: initSearch (Exception) {0}", ex.Message)
            System.Console.WriteLine("frmSearch: initSearch (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 初期化エラー(002)", Utilities.SoftwareName)
        End Try
    End Sub

    ''' <summary>
    ''' 検索条件を初期状態の値にする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub resetConditions()
        Try
            ' When results are not displayed here, the form closes with Abort and leaves no
            ' selection.
            If Not gDisplayResult Then
                ' 結果表示はFormResultに任せるため閉じる
                dtResult = Nothing
                DialogResult = Windows.Forms.DialogResult.Abort
                Close()
            End If

            ' Restores the count of the starting table, because a search may have changed the
            ' label.
            lblCount.Text = $"表示件数： {dtDefault.Rows.Count}件"

            ' Each condition keeps its editable controls from Controls(1) onward and its restore
            ' values in Defaults; a Nothing or short Defaults list leaves the controls as they
            ' are.
            For Each item As ConditionItem In Settings.gConditions
                Select Case item.gType
                    Case CONDITION_TYPE.RadioButton
                        If Not item.Defaults Is Nothing AndAlso item.Defaults.Count >= 1 Then
                            ' For radio groups, Defaults(0) is the radio button itself, and it is
                            ' checked directly.
                            CType(item.Defaults(0), RadioButton).Checked = True
                        End If
                    Case CONDITION_TYPE.CheckBox
                        If Not item.Defaults Is Nothing Then
                            ' For checkbox groups, Defaults holds the checkbox controls that start
                            ' checked. Every box from index 1 on, including the "all" box, is set
                            ' to whether it appears there.
                            For Each chk As CheckBox In item.Controls.GetRange(1, item.Controls.Count - 1)
                                chk.Checked = item.Defaults.Contains(chk)
                            Next
                        End If
                    Case CONDITION_TYPE.Number_Single
                        If Not item.Defaults Is Nothing AndAlso item.Defaults.Count >= 1 Then
                            item.Controls(1).Text = item.Defaults(0)
                            ' Clearing Modified makes the restored default read as not edited by
                            ' the user.
                            CType(item.Controls(1), TextBox).Modified = False
                        End If
                    Case CONDITION_TYPE.Number_Interval
                        If Not item.Defaults Is Nothing AndAlso item.Defaults.Count >= 2 Then
                            item.Controls(1).Text = item.Defaults(0)
                            item.Controls(2).Text = item.Defaults(1)
                            CType(item.Controls(1), TextBox).Modified = False
                            CType(item.Controls(2), TextBox).Modified = False
                        End If
                    Case CONDITION_TYPE.Date_Single
                        If Not item.Defaults Is Nothing AndAlso item.Defaults.Count >= 1 Then
                            ' Defaults(0) is converted late-bound to the picker's Date value.
                            CType(item.Controls(1), DateTimePicker).Value = item.Defaults(0)
                        End If
                    Case CONDITION_TYPE.Date_Interval
                        If Not item.Defaults Is Nothing AndAlso item.Defaults.Count >= 2 Then
                            CType(item.Controls(1), DateTimePicker).Value = item.Defaults(0)
                            CType(item.Controls(2), DateTimePicker).Value = item.Defaults(1)
                        End If
                    Case CONDITION_TYPE.Kana_First
                        If Not item.Defaults Is Nothing AndAlso item.Defaults.Count >= 1 Then
                            ' For combo-based conditions, the default is used as a list index, not
                            ' as text.
                            CType(item.Controls(1), CustomComboBox.CustomComboBox).SelectedIndex = item.Defaults(0)
                        End If
                    Case CONDITION_TYPE.ComboBox_Single
                        If Not item.Defaults Is Nothing AndAlso item.Defaults.Count >= 1 Then
                            CType(item.Controls(1), CustomComboBox.CustomComboBox).SelectedIndex = item.Defaults(0)
                        End If
                    Case CONDITION_TYPE.ComboBox_Multi
                        If Not item.Defaults Is Nothing AndAlso item.Defaults.Count >= 1 Then
                            CType(item.Controls(1), CustomComboBox.CustomComboBox).SelectedIndex = item.Defaults(0)
                        End If
                    Case CONDITION_TYPE.FreeWords       ' コンボ＋テキスト
                        If Not item.Defaults Is Nothing AndAlso item.Defaults.Count >= 1 Then
                            item.Controls(1).Text = item.Defaults(0)
                        End If
                End Select
            Next
            ' Returns to the starting list, and clearing boolSearched makes selectData read
            ' dtDefault again.
            lsvDefault.Visible = True
            lsvResult.Visible = False
            boolSearched = False
        Catch ex As Exception
            System.Console.WriteLine("frmSearch: resetConditions (Exception) {0}", ex.Message)
            System.Console.WriteLine("frmSearch: resetConditions (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 条件リセットエラー(001)", Utilities.SoftwareName)
        End Try
    End Sub

    ''' <summary>
    ''' 検索を実行する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub searchData()
        Try
            ' Blocks further condition input while the query runs; on failure the panel stays
            ' disabled.
            pnlSearch.Enabled = False
            Dim dtResult As System.Data.DataTable = Nothing
            Dim oleAdapter As System.Data.OleDb.OleDbDataAdapter = Nothing
            If objDBManager.SelectData(gSQL_WithCondition, dtResult, oleAdapter) < 0 Then
                MessageBox.Show("検索ダイアログ： 検索に失敗しました(000)", Utilities.SoftwareName)
                Exit Sub
            End If

            pnlSearch.Enabled = True
            ' Kept for selectData, which uses it once boolSearched is set below.
            dtSearched = dtResult

            lblCount.Text = $"表示件数： {dtResult.Rows.Count}件"

            ' 検索結果画面にすぐに選択結果が表示された場合、画面の挙動がおかしくなるため
            ' あえて検索結果を描画してから表示する
            Dim item As ListViewItem

            ' Builds the list with the same column, formatting and row-shading rules as
            ' initSearch, but into lsvResult.
            If Settings.gDisplayResult Then
                lsvResult.BeginUpdate()
                lsvResult.Clear()
                For i As Integer = 0 To Settings.gDisplayRowNames.Count - 1
                    lsvResult.Columns.Add(Settings.gDisplayRowNames(i), Settings.gDisplayRowWidths(i))
                Next
                ' obj is untyped, so isNull and the indexer are resolved late-bound at run time.
                For Each obj In dtResult.Rows
                    Dim data(lsvResult.Columns.Count) As String
                    For indexCell As Integer = 0 To lsvResult.Columns.Count - 1
                        Dim i As Integer = Settings.gDisplayRowIndices(indexCell)
                        data(indexCell) = ""
                        If Not obj.isNull(i) Then
                            Dim value = obj(i)
                            If dtResult.Columns(i).ColumnName.EndsWith("_id") = False AndAlso (TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Decimal) Then
                                data(indexCell) = String.Format("{0:N0}", value) '※ 結果表示時は3桁区切りで表示
                            Else
                                data(indexCell) = obj(i)
                            End If
                        End If
                    Next
                    item = New ListViewItem(data)
                    item.Tag = obj
                    If lsvResult.Items.Count Mod 2 = 0 Then
                        item.BackColor = Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
                    End If
                    lsvResult.Items.Add(item)
                Next
                For indexCell As Integer = 0 To lsvResult.Columns.Count - 1
                    Dim i As Integer = Settings.gDisplayRowIndices(indexCell)
                    Dim colType As Type = dtResult.Columns(i).DataType
                    If dtResult.Columns(i).ColumnName.EndsWith("_id") = False AndAlso (colType Is 0.GetType OrElse colType Is 0L.GetType OrElse colType Is 0D.GetType) Then
                        lsvResult.Columns(indexCell).TextAlign = HorizontalAlignment.Right
                    End If
                Next
                lsvResult.EndUpdate()
            End If
            lsvResult.Visible = True
            lsvDefault.Visible = False
            ' From here on, selectData takes rows from dtSearched and lsvResult.
            boolSearched = True

            ' 選択用のエディットコントロールにフォーカスを設定します
            If editControl IsNot Nothing Then
                ' Returns focus to the control recorded by setEditControl so that the user can
                ' keep editing after a search.
                editControl.Focus()
            End If

            ' Without result display, the whole search table becomes the result, and the form
            ' closes with OK.
            If Not gDisplayResult Then
                ' 結果表示はFormResultに任せるため閉じる
                Me.dtResult = dtResult
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If
        Catch ex As Exception
            System.Console.WriteLine("frmSearch: searchData (Exception) {0}", ex.Message)
            System.Console.WriteLine("frmSearch: searchData (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 検索エラー(001)", Utilities.SoftwareName)
        End Try
    End Sub

    ''' <summary>
    ''' データを確定選択する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub selectData()
        Try
            Dim dtResult As DataTable = Nothing
            Dim dtTarget As DataTable = dtDefault
            Dim lsvTarget As ListView = lsvDefault
            ' Chooses the table and list of the last view shown: the search results after
            ' searchData, otherwise the starting rows.
            If boolSearched Then
                dtTarget = dtSearched
                lsvTarget = lsvResult
            End If
            ' Clone copies only the schema, so the new table starts empty but with matching
            ' columns for ImportRow.
            dtResult = dtTarget.Clone

            Dim item As ListViewItem
            For Each item In lsvTarget.SelectedItems
                ' Rows are copied in SelectedItems order; with nothing selected, the result is an
                ' empty table that still has the columns.
                dtResult.ImportRow(CType(item.Tag, DataRow))
            Next
            ' Replaces any earlier result, including one stored by searchData.
            Me.dtResult = dtResult
        Catch ex As Exception
            System.Console.WriteLine("frmSearch: selectData (Exception) {0}", ex.Message)
            System.Console.WriteLine("frmSearch: selectData (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： 選択エラー(001)", Utilities.SoftwareName)
        End Try
    End Sub

    ''' <summary>
    ''' 「すべて」チェックボックスの値に従って他チェックボックスも操作する
    ''' </summary>
    ''' <param name="chkBoxAll"></param>
    ''' <remarks></remarks>
    Private Sub checkBox_AllChecked(ByVal chkBoxAll As CheckBox)
        Try
            ' Only acts when the "all" box becomes checked; unchecking it changes nothing.
            If chkBoxAll IsNot Nothing AndAlso chkBoxAll.Checked Then
                For Each condition As ConditionItem In Settings.gConditions
                    If condition.gType = CONDITION_TYPE.CheckBox Then
                        ' The group is found by identity: the box must be the group's Controls(1).
                        If chkBoxAll Is condition.Controls(1) Then
                            ' Count-2 items from index 2 cover the individual boxes; for example,
                            ' 5 controls give indices 2, 3 and 4.
                            For Each chk As CheckBox In condition.Controls.GetRange(2, condition.Controls.Count - 2)
                                If chk IsNot chkBoxAll Then
                                    chk.Checked = False
                                End If
                            Next
                            ' Stops after the owning group, since a box belongs to one group.
                            Exit Sub
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            System.Console.WriteLine("frmSearch: checkBox_AllChecked (Exception) {0}", ex.Message)
            System.Console.WriteLine("frmSearch: checkBox_AllChecked (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： チェックボックス調整エラー(001)", Utilities.SoftwareName)
        End Try
    End Sub

    ''' <summary>
    ''' 個別チェックボックスの値に従って「すべて」チェックボックスを操作する
    ''' </summary>
    ''' <param name="chkBox"></param>
    ''' <remarks></remarks>
    Private Sub checkBox_OthersChecked(ByVal chkBox As CheckBox)
        Try
            Dim flg As Boolean = False
            ' Only acts when an individual box becomes checked, so unchecking one never rechecks
            ' "all".
            If chkBox IsNot Nothing AndAlso chkBox.Checked Then
                For Each condition As ConditionItem In Settings.gConditions
                    If condition.gType = CONDITION_TYPE.CheckBox Then
                        flg = False
                        ' Looks only at the individual boxes from index 2, so the "all" box at
                        ' index 1 never matches here.
                        For Each chk As CheckBox In condition.Controls.GetRange(2, condition.Controls.Count - 2)
                            If chkBox Is chk Then
                                flg = True
                            End If
                        Next
                        If flg Then
                            ' Unchecks the owning group's "all" box, which is Controls(1).
                            DirectCast(condition.Controls(1), CheckBox).Checked = False
                            Exit For
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            System.Console.WriteLine("frmSearch: checkBox_OthersChecked (Exception) {0}", ex.Message)
            System.Console.WriteLine("frmSearch: checkBox_OthersChecked (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： チェックボックス調整エラー(002)", Utilities.SoftwareName)
        End Try
    End Sub

    ''' <summary>
    ''' 操作されたエディットコントロールを記録し、後で値が設定されるようにフォーカスを保持します
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks></remarks>
    Private Sub setEditControl(ByVal sender As Object)
        ' A sender that is not a Control gives Nothing, so searchData then skips refocusing.
        editControl = TryCast(sender, Control)
    End Sub

    ''' <summary>
    ''' フォームの移動処理
    ''' </summary>
    ''' <remarks></remarks>
    Private formMoving As Boolean

    ''' <summary>
    ''' フォームの移動処理用の変数
    ''' </summary>
    ''' <remarks></remarks>
    Private formMoveStartTopLeft As Point

    ''' <summary>
    ''' フォームの移動処理用の変数
    ''' </summary>
    ''' <remarks></remarks>
    Private formMoveStartMousePoint As Point
    ''' <summary>
    ''' Does nothing until StartFormMovingMode sets formMoving. The form moves by the cursor's
    ''' offset from the starting point; for example, a start at (10,10) and a move to (15,12) shift
    ''' the form by (5,2).
    ''' </summary>
    Private Sub DoFormMoving(ByVal e As System.Windows.Forms.MouseEventArgs)
        If formMoving Then
            Me.Location = Me.Location + (e.Location - formMoveStartMousePoint)
            formMoveStartTopLeft = Me.Location
        End If
    End Sub
    ''' <summary>
    ''' Records where the drag began; it must run before DoFormMoving has any effect.
    ''' </summary>
    Private Sub StartFormMovingMode(ByVal e As System.Windows.Forms.MouseEventArgs)
        formMoving = True
        formMoveStartTopLeft = Me.Location
        formMoveStartMousePoint = e.Location
    End Sub
    ''' <summary>
    ''' Ends the drag and resets the stored points, so later mouse moves no longer move the form.
    ''' </summary>
    Private Sub FinishFormMovingMode()
        formMoving = False
        formMoveStartTopLeft = Point.Empty
        formMoveStartMousePoint = Point.Empty
    End Sub

    ''' <summary>
    ''' 値からSQL書式を取得する
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getSQLValue(ByVal value As Object) As String
        Dim SQLValue As String = Nothing
        Try
            ' Integer, Long, Double and Single values go into SQL unquoted as their ToString text;
            ' Decimal and all other types take the quoted branch.
            If TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Double OrElse TypeOf value Is Single Then
                SQLValue = value.ToString
            Else
                ' Wraps the value in single quotes and doubles any embedded quote, so it's becomes
                ' 'it''s'.
                SQLValue = "'" & value.ToString.Replace("'", "''") & "'"
            End If
        Catch ex As Exception
            System.Console.WriteLine("frmSearch: getSQLValue (Exception) {0}", ex.Message)
            System.Console.WriteLine("frmSearch: getSQLValue (Exception) {0}", ex.StackTrace)
            MessageBox.Show("検索ダイアログ： SQL式取得エラー(001)", Utilities.SoftwareName)
        End Try
        ' A Nothing value makes ToString throw, so the caller gets Nothing back after the error
        ' message.
        Return SQLValue
    End Function

End Class
