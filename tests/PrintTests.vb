Imports System.Drawing.Printing

''' <summary>
''' Printing a label sheet (frmLabelPrint.printAddressLabelPage) and the display DPI the sample
''' label is sized by (Utilities.GetDisplayDPI). The screen and its database (a copy of the
''' template with the A4 12面 sheet and seven members) are made as FrmLabelPrintTests makes them.
''' </summary>
Public Class PrintTests
    Implements IDisposable

    Private ReadOnly form As frmLabelPrint

    Public Sub New()
        FrmLabelPrintTests.NewDatabase(7)
        form = FrmLabelPrintTests.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        form.Dispose()
        DBManager.DBCloseAll()
    End Sub

    Private Sub Invoke(name As String, ParamArray args As Object())
        FrmLabelPrintTests.Invoke(form, name, args)
    End Sub

    ''' <summary>True when any pixel of the rectangle is darker than light grey.</summary>
    Private Shared Function HasInk(bmp As Bitmap, r As Rectangle) As Boolean
        For y As Integer = Math.Max(0, r.Top) To Math.Min(bmp.Height, r.Bottom) - 1
            For x As Integer = Math.Max(0, r.Left) To Math.Min(bmp.Width, r.Right) - 1
                If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then Return True
            Next
        Next
        Return False
    End Function

    ' Seven people put on a 2 x 6 sheet and printed onto an A4 page of 827 x 1169 units (1/100
    ' inch): the labels fill the first column top to bottom, then the top of the second; every
    ' slot holds ink only if it holds a person, and nothing is drawn off the slots.
    <Fact>
    Public Sub PrintedPageHasEachLabelAtItsSlot()
        Invoke("btnSelectAll_Click", form, EventArgs.Empty)
        Invoke("btnTargetSelected_Click", form, EventArgs.Empty)

        Using page As New Bitmap(827, 1169)
            Using g As Graphics = Graphics.FromImage(page)
                g.Clear(Color.White)
                Dim bounds As New Rectangle(0, 0, 827, 1169)
                Dim e As New PrintPageEventArgs(g, bounds, bounds, New PageSettings())
                GetType(frmLabelPrint).GetField("cntPrintCurrent", Flags).SetValue(form, -1)
                Invoke("printAddressLabelPage", e)
                Assert.False(e.HasMorePages)
            End Using

            Dim kx As Double = 827 / 210
            Dim ky As Double = 1169 / 297
            Dim filled As Integer = 0
            For col As Integer = 0 To 1
                For row As Integer = 0 To 5
                    ' One pixel in from each edge, so a neighbour's rounding does not count.
                    Dim slot As New Rectangle(CInt((18.6 + 86.4 * col) * kx) + 1, CInt((21.2 + 42.3 * row) * ky) + 1,
                                              CInt(86.4 * kx) - 2, CInt(42.3 * ky) - 2)
                    Dim expected As Boolean = col * 6 + row < 7
                    Assert.True(expected = HasInk(page, slot), String.Format("column {0}, row {1}", col + 1, row + 1))
                    If expected Then filled += 1
                Next
            Next
            Assert.Equal(7, filled)
            Assert.False(HasInk(page, New Rectangle(0, 0, 827, CInt(21.2 * ky) - 1)))
            Assert.False(HasInk(page, New Rectangle(0, 0, CInt(18.6 * kx) - 1, 1169)))
        End Using
    End Sub

End Class

Public Class DisplayDpiTests

    ' The Windows display calls answer from the X display (stubs/WinDisplay) instead of throwing
    ' EntryPointNotFoundException.
    <Fact>
    Public Sub DisplayDpiComesFromTheXDisplay()
        Using f As New Form
            Assert.InRange(Utilities.GetDisplayDPI(f), 50, 400)
        End Using
    End Sub

End Class
