' Exercises the control library's text box and list view by calling their protected On* handlers
' through Dialogs.Raise, as a key press, focus change or click would, then checking what the
' control did. The list tests share NewList, which builds a shown three-row list with a numeric ID
' column and a text name column, and Column, which reads one column back as a comma-joined string.
' Each test keeps its box or form in a Using block, so the window is disposed when the test ends.
Imports CustomListView

''' <summary>
''' The control library's behaviour that users rely on: typing limits, blank refusal, list
''' sorting, cursor moves and selection.
''' </summary>
Public Class ControlLibraryTests

    <Fact>
    Public Sub NumberOnlyBoxRefusesLettersAndTakesDigitsAndPoint()
        Using box As New ComTextBox.CustomTextBox With {.NumberOnly = True}
            ' Handled True means the box swallowed the key: a letter, a minus sign and a
            ' half-width katakana are each refused.
            For Each c As Char In "a-ｱ"
                Dim e As New KeyPressEventArgs(c)
                Raise(box, "OnKeyPress", e)
                ' The character is the assertion message, so a failure names the key that got
                ' through.
                Assert.True(e.Handled, c)
            Next
            ' Digits, the point and ChrW(8), the backspace key, must pass through with Handled
            ' False.
            For Each c As Char In "09." & ChrW(8)
                Dim e As New KeyPressEventArgs(c)
                Raise(box, "OnKeyPress", e)
                Assert.False(e.Handled, c)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub BoxThatAllowsNoBlankKeepsItsValueWhenLeftEmpty()
        Using box As New ComTextBox.CustomTextBox With {.AllowBlank = False}
            box.Text = "2.5"
            ' The value present when focus arrives, "2.5", is the one put back when the box is
            ' left empty.
            Raise(box, "OnEnter", EventArgs.Empty)
            box.Text = ""
            Raise(box, "OnLeave", EventArgs.Empty)
            Assert.Equal("2.5", box.Text)
            ' Outside an Enter and Leave pair an empty Text is kept, so code can still clear the
            ' box.
            box.Text = ""
            Assert.Equal("", box.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The name header starts as "▲名前", so the sort test can see the arrow moved off a column that
    ''' is no longer sorted.
    ''' </summary>
    Private Shared Function NewList(form As Form) As CustomListView.CustomListView
        Dim list As New CustomListView.CustomListView With {.View = View.Details, .Dock = DockStyle.Fill}
        form.Controls.Add(list)
        ' Tag holds the sort type for the column; TypeNumber gives 9, 10, 100, where text order
        ' would give 10, 100, 9.
        list.Columns.Add("ID", 60).Tag = CustomListView.CustomListView.gTypeSortArrange.TypeNumber
        list.Columns.Add("▲名前", 100).Tag = CustomListView.CustomListView.gTypeSortArrange.String
        For Each row In {({"10", "い"}), ({"9", "あ"}), ({"100", "う"})}
            list.Items.Add(New ListViewItem(row))
        Next
        ' Showing the form gives the list a real layout, which the click test needs for item
        ' Bounds.
        form.Show()
        Return list
    End Function

    Private Shared Function Column(list As ListView, index As Integer) As String
        ' Cells are read in display order, so the string shows the current sort, e.g. "9,10,100".
        Return String.Join(",", list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(index).Text))
    End Function

    <Fact>
    Public Sub ListSortsNumbersAsNumbersTogglesAndKeepsOrderWhenReapplied()
        Using form As New Form
            Dim list = NewList(form)
            ' The first sort on column 0 is ascending and puts ▲ on its header while clearing the
            ' arrow from 名前.
            list.Sorter(0, CustomListView.CustomListView.gTypeSortAction.ALL)
            Assert.Equal("9,10,100", Column(list, 0))
            Assert.Equal("▲ID", list.Columns(0).Text)
            Assert.Equal("名前", list.Columns(1).Text)
            ' Sorting the same column again flips it to descending and the arrow to ▼.
            list.Sorter(0, CustomListView.CustomListView.gTypeSortAction.ALL)
            Assert.Equal("100,10,9", Column(list, 0))
            Assert.Equal("▼ID", list.Columns(0).Text)
            ' Passing the current column without an action reapplies the order instead of toggling
            ' it.
            list.Sorter(list.ListViewCurrentColumn)
            Assert.Equal("100,10,9", Column(list, 0))
            list.Sorter(1, CustomListView.CustomListView.gTypeSortAction.gTypeSortNoDate)
            Assert.Equal("あ,い,う", Column(list, 1))
        End Using
    End Sub

    <Fact>
    Public Sub MovesStayInRangeAndSelectItemSetsCursorAndLastSelected()
        Using form As New Form
            Dim list = NewList(form)
            ' Moving up from the first row stays on row 0: the cursor is kept within 0 to the last
            ' index.
            list.StandardMoveRecord(CustomListView.CustomListView.gTypeMoveCursor.MoveTypeUp)
            Assert.Equal(0, list.CurrentCursor)
            list.StandardMoveRecord(CustomListView.CustomListView.gTypeMoveCursor.MoveTypeDown)
            Assert.Equal(1, list.CurrentCursor)
            ' After End, Down stays on index 2, the last of three rows.
            list.StandardMoveRecord(CustomListView.CustomListView.gTypeMoveCursor.MoveTypeEnd)
            list.StandardMoveRecord(CustomListView.CustomListView.gTypeMoveCursor.MoveTypeDown)
            Assert.Equal(2, list.CurrentCursor)
            list.StandardMoveRecord(CustomListView.CustomListView.gTypeMoveCursor.MoveTypeHome)
            Assert.Equal(0, list.CurrentCursor)

            ' SelectItem moves the cursor, selects the row and records it as LastSelectedItem.
            list.SelectItem(list.Items(1))
            Assert.Same(list.Items(1), list.LastSelectedItem)
            Assert.Equal(1, list.CurrentCursor)
            Assert.True(list.Items(1).Selected)
            ' Nothing changes no record, so LastSelectedItem still holds row 1.
            list.SelectItem(Nothing)
            Assert.Same(list.Items(1), list.LastSelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub PlainClicksToggleSelectionWhenSelectWithoutControl()
        Using form As New Form
            Dim list = NewList(form)
            ' With this flag on and the list set up, a plain left click adds or removes one row
            ' from the selection, as a control-click would.
            list.SelectWithoutControl = True
            list.Set_ListView()
            Dim click = Sub(i As Integer)
                            Dim b = list.Items(i).Bounds
                            ' The point lies 5 and 2 pixels inside the row's bounds, so the
                            ' mouse-down lands on that row.
                            Raise(list, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, b.X + 5, b.Y + 2, 0))
                        End Sub
            click(0)
            click(2)
            Assert.Equal({0, 2}, list.SelectedIndices.Cast(Of Integer).ToArray())
            Assert.Same(list.Items(2), list.LastSelectedItem)
            ' Clicking row 0 a second time unselects it and leaves row 2 alone.
            click(0)
            Assert.Equal({2}, list.SelectedIndices.Cast(Of Integer).ToArray())
        End Using
    End Sub

End Class
