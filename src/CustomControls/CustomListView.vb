Imports System.Globalization

Namespace Global.CustomListView

    ''' <summary>
    ''' カーソル移動・選択・列ソートを持つリストビュー
    ''' </summary>
    Public Class CustomListView
        Inherits ListView

        Public Enum CursorTypes
            Control = 0
        End Enum

        ''' <summary>列の並べ方（列ヘッダーの Tag に設定）</summary>
        Public Enum gTypeSortArrange
            ''' <summary>
            ''' ItemComparer treats only TypeNumber and Kana specially; every other value, and a
            ''' header Tag of Nothing, sorts by current-culture string order.
            ''' </summary>
            TypeString = 0
            TypeNumber = 1
            [String] = 2
            Kana = 3
        End Enum

        ''' <summary>ソートの操作。0 は直前の並びを再適用</summary>
        Public Enum gTypeSortAction
            ''' <summary>
            ''' Sorter checks only whether action is zero, so any nonzero value acts as a header
            ''' click.
            ''' </summary>
            ALL = 1
            gTypeSortNoDate = 2
        End Enum

        Public Enum gTypeMoveCursor
            MoveTypeHome
            MoveTypeUp
            MoveTypeDown
            MoveTypeEnd
        End Enum

        ''' <summary>
        ''' Carries the item found under the mouse to ItemDoubleClicked handlers.
        ''' </summary>
        Public Class ItemDoubleClickedEventArgs
            Inherits EventArgs
            Public Property Item As ListViewItem
            Public Sub New(item As ListViewItem)
                Me.Item = item
            End Sub
        End Class

        Public Event ItemDoubleClicked(sender As Object, e As ItemDoubleClickedEventArgs)

        ''' <summary>
        ''' Direction of the last sort; it is kept between calls, so an action of 0 reapplies the
        ''' same direction.
        ''' </summary>
        Private mSortDescending As Boolean = False
        ''' <summary>
        ''' Snapshot of the selection outside mouse clicks; it is the base that a Ctrl-free click
        ''' toggles against.
        ''' </summary>
        Private mSelection As New List(Of ListViewItem)
        ''' <summary>
        ''' Toggled selection waiting to be reapplied in OnMouseUp; Nothing when no click-toggle is
        ''' pending.
        ''' </summary>
        Private mPending As List(Of ListViewItem)

        ''' <summary>カーソル位置（行番号）</summary>
        Public Property CurrentCursor As Integer = 0
        ''' <summary>最後にソートした列。未ソートは Nothing</summary>
        Public Property ListViewCurrentColumn As Object = Nothing
        Public Property ListViewItemTag As Integer = 0
        Public Property SelectedRecord_ID As Integer = 0
        ''' <summary>True: Ctrl なしのクリックで項目の選択を切り替える</summary>
        Public Property SelectWithoutControl As Boolean = False
        ''' <summary>ユーザーまたは SelectItem が最後に選んだ項目</summary>
        Public Property LastSelectedItem As ListViewItem = Nothing

        ''' <summary>
        ''' 初回のデータ設定後の準備。行の背景色を選択表示で隠さない
        ''' </summary>
        Public Sub Set_ListView()
            FullRowSelect = True
            HideSelection = False
            MultiSelect = True
        End Sub

        ''' <summary>
        ''' 項目を選択してカーソルをそこに置き、表示する
        ''' </summary>
        Public Sub SelectItem(item As ListViewItem)
            ' Items that are Nothing or belong to another list are ignored. Selected = True adds
            ' the item to the selection and leaves other selected items as they are.
            If item Is Nothing OrElse item.ListView IsNot Me Then Return
            item.Selected = True
            item.Focused = True
            LastSelectedItem = item
            CurrentCursor = item.Index
            item.EnsureVisible()
        End Sub

        ''' <summary>
        ''' カーソルを先頭・前・次・最後へ動かす（範囲内）
        ''' </summary>
        Public Sub StandardMoveRecord(move As gTypeMoveCursor)
            ' An empty list leaves CurrentCursor unchanged.
            If Items.Count = 0 Then Return
            Select Case move
                Case gTypeMoveCursor.MoveTypeHome
                    CurrentCursor = 0
                Case gTypeMoveCursor.MoveTypeUp
                    CurrentCursor = CurrentCursor - 1
                Case gTypeMoveCursor.MoveTypeDown
                    CurrentCursor = CurrentCursor + 1
                Case gTypeMoveCursor.MoveTypeEnd
                    CurrentCursor = Items.Count - 1
            End Select
            ' Only CurrentCursor moves, not the selection, and it is clamped to the list. With 5
            ' items, Down from 4 gives 5, which becomes 4; Up from 0 gives -1, which becomes 0.
            CurrentCursor = Math.Max(0, Math.Min(Items.Count - 1, CurrentCursor))
        End Sub

        ''' <summary>
        ''' 列で並べ替える。ヘッダーのクリック（action あり）は同じ列なら昇順・降順を切り替え、
        ''' action 0 は直前の並びを再適用する
        ''' </summary>
        Public Sub Sorter(column As Integer, Optional action As gTypeSortAction = 0)
            ' A column outside the header range is ignored, with no change to direction or
            ' markers.
            If column < 0 OrElse column >= Columns.Count Then Return
            If action <> 0 Then
                ' Clicking column 2 twice sorts it ascending and then descending; clicking column
                ' 3 afterwards starts ascending again.
                If ListViewCurrentColumn IsNot Nothing AndAlso CInt(ListViewCurrentColumn) = column Then
                    mSortDescending = Not mSortDescending
                Else
                    mSortDescending = False
                End If
            End If
            ListViewCurrentColumn = column

            For Each header As ColumnHeader In Columns
                ' Markers are stripped from every header before this column gets its own, so they
                ' never pile up or stay on a column that was sorted earlier.
                header.Text = header.Text.TrimStart("▲"c, "▼"c)
            Next
            Columns(column).Text = If(mSortDescending, "▼", "▲") & Columns(column).Text

            ' A new comparer captures the column, its header Tag and the direction; assigning it
            ' and calling Sort reorders the items.
            ListViewItemSorter = New ItemComparer(column, Columns(column).Tag, mSortDescending)
            Sort()
        End Sub

        Private Class ItemComparer
            Implements IComparer

            Private ReadOnly mColumn As Integer
            Private ReadOnly mArrange As Object
            Private ReadOnly mDescending As Boolean

            Public Sub New(column As Integer, arrange As Object, descending As Boolean)
                mColumn = column
                mArrange = arrange
                mDescending = descending
            End Sub

            Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
                Dim a As String = CellText(CType(x, ListViewItem))
                Dim b As String = CellText(CType(y, ListViewItem))
                Dim result As Integer
                Dim na As Decimal, nb As Decimal

                If mArrange IsNot Nothing AndAlso CInt(mArrange) = gTypeSortArrange.TypeNumber Then
                    ' Text that does not parse counts as Decimal.MinValue, so blanks and
                    ' non-numbers come before every number when ascending, and they tie with each
                    ' other.
                    If Not Decimal.TryParse(a, na) Then na = Decimal.MinValue
                    If Not Decimal.TryParse(b, nb) Then nb = Decimal.MinValue
                    result = na.CompareTo(nb)
                ElseIf mArrange IsNot Nothing AndAlso CInt(mArrange) = gTypeSortArrange.Kana Then
                    ' Kana ignores the hiragana/katakana and full/half-width differences, so "カ"
                    ' and "か" compare equal and fall through to the index tie-break.
                    result = CultureInfo.GetCultureInfo("ja-JP").CompareInfo.Compare(a, b, CompareOptions.IgnoreKanaType Or CompareOptions.IgnoreWidth)
                Else
                    result = String.Compare(a, b, StringComparison.CurrentCulture)
                End If

                ' 同じ値は元の並び順を保つ
                If result = 0 Then result = CType(x, ListViewItem).Index.CompareTo(CType(y, ListViewItem).Index)
                ' Negation also flips the index tie-break, so in descending order, equal values
                ' come out in reverse of their order before the sort.
                Return If(mDescending, -result, result)
            End Function

            Private Function CellText(item As ListViewItem) As String
                ' A row with fewer subitems than the column compares as "".
                If mColumn < item.SubItems.Count Then Return item.SubItems(mColumn).Text
                Return ""
            End Function
        End Class

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            ' マウス操作以外（コードからの選択）は現在の選択を覚えておく
            If Control.MouseButtons = MouseButtons.None Then
                ' The snapshot is replaced only when no mouse button is down; during a click, the
                ' selection from before the click is kept for the toggle logic in OnMouseDown and
                ' OnMouseUp.
                mSelection = SelectedItems.Cast(Of ListViewItem)().ToList()
            End If
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim item As ListViewItem = GetItemAt(e.X, e.Y)

            If item IsNot Nothing AndAlso e.Button = MouseButtons.Left Then
                ' With any modifier key held, or SelectWithoutControl off, the else branch only
                ' records the current selection and leaves selection to the base behaviour.
                If SelectWithoutControl AndAlso Control.ModifierKeys = Keys.None Then
                    ' クリック前の選択に対して、クリックした項目だけを切り替える
                    Dim wanted As New List(Of ListViewItem)(mSelection)
                    ' Remove returns False when the item was not selected, which makes it an add:
                    ' from {A, B}, clicking B gives {A}, and clicking C gives {A, B, C}.
                    If Not wanted.Remove(item) Then wanted.Add(item)
                    For Each i As ListViewItem In Items
                        i.Selected = wanted.Contains(i)
                    Next
                    mSelection = wanted
                    ' Kept so that OnMouseUp can apply the same set again after the base control
                    ' changes the selection.
                    mPending = wanted
                Else
                    mSelection = SelectedItems.Cast(Of ListViewItem)().ToList()
                End If
                ' The cursor and LastSelectedItem follow the clicked item in both branches; clicks
                ' on empty space or with other buttons change neither.
                LastSelectedItem = item
                CurrentCursor = item.Index
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            ' Mono の ListView は OnMouseDown の後でクリックした項目だけを選び直すので、切り替えた選択に戻す
            If mPending IsNot Nothing Then
                For Each i As ListViewItem In Items
                    ' Every item is set from the pending list, so an item that the base selected
                    ' alone is deselected again.
                    i.Selected = mPending.Contains(i)
                Next
                mSelection = mPending
                ' Cleared so that only the mouse-up belonging to this click reapplies the list.
                mPending = Nothing
            End If
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            Dim item As ListViewItem = GetItemAt(e.X, e.Y)

            ' A double-click on empty space raises no ItemDoubleClicked.
            If item IsNot Nothing Then
                LastSelectedItem = item
                RaiseEvent ItemDoubleClicked(Me, New ItemDoubleClickedEventArgs(item))
            End If
            MyBase.OnMouseDoubleClick(e)
        End Sub

    End Class

End Namespace
