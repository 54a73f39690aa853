''' <summary>
''' The 用紙設定 jobs through frmSetupPaper as frmMain creates it (New, ResetContent, Show), on a
''' copy of the template database where the program keeps it: Utilities.LabelPrintDBFilePath,
''' which Utilities.Print* read and write, with DBManager pointed at it as at the start.
''' </summary>
Public Class FrmSetupPaperTests
    Implements IDisposable

    ''' <summary>
    ''' Set only by Open; Dispose skips it while it is Nothing.
    ''' </summary>
    Private paper As frmSetupPaper

    Public Sub New()
        ' Each test starts from a database made by FrmLabelPrintTests.NewDatabase, here with
        ' noPaper:=True.
        FrmLabelPrintTests.NewDatabase(0, noPaper:=True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If paper IsNot Nothing Then paper.Dispose()
        DBManager.DBCloseAll()
        ' Connections are closed before the database file is deleted.
        File.Delete(Utilities.LabelPrintDBFilePath)
    End Sub

    Private Sub Open()
        paper = New frmSetupPaper
        ' The combo and text boxes are read right after Open, so Open must leave them filled the
        ' way frmMain's sequence does.
        paper.ResetContent()
        paper.Show()
    End Sub

    Private Function Catalogue() As String()
        Return paper.cmbSpecList.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray()
    End Function

    Private Shared Function SheetRow(type As String) As DataRow
        Dim db As New DBManager
        Dim dt As DataTable = Nothing
        ' Reads the whole t_sheet_spec, soft-deleted rows included, and picks a row by type; First
        ' throws when no row has that type.
        db.DBConnect(DBManager.ConType.Last, Nothing, True)
        db.SelectData("select * from t_sheet_spec", dt)
        db.DBClose()
        Return dt.Rows.Cast(Of DataRow).First(Function(r) r("type").ToString = type)
    End Function

    <Fact>
    Public Sub NewCustomSheetIsSavedAndListed()
        Open()
        paper.chkNew.Checked = True
        paper.txtSpecName.Text = "はがき"
        ' Index 1 gives 2 across and index 4 gives 5 down, which appear as （2×5面） and as count 2
        ' and 5.
        paper.cmbHorizontalCount.SelectedIndex = 1
        paper.cmbVerticalCount.SelectedIndex = 4
        paper.txtLabelWidth.Text = "90"
        paper.txtLabelHeight.Text = "50"
        paper.txtLeftMargin.Text = "15"
        paper.txtTopMargin.Text = "20"
        paper.txtHorizontalSpace.Text = "2.5"
        Answering(Sub() paper.btnChangeLabelSetting.PerformClick(), DialogResult.OK)

        Assert.Contains("【カスタム】 はがき （2×5面）", Catalogue())
        Assert.Equal("【カスタム】 はがき （2×5面）", paper.cmbSpecList.Text)
        ' After saving, the new sheet is selected in the list and the new-entry box is unchecked.
        Assert.False(paper.chkNew.Checked)
        Dim row = SheetRow("はがき")
        Assert.Equal({"カスタム", "False", "2", "5", "15", "20", "2.5", "0", "90", "50", "0"},
                     {"maker", "preset", "count_horizontal", "count_vertical", "margin_left", "margin_top", "margin_horizontal", "margin_vertical", "label_width", "label_height", "deleted_flg"}.Select(Function(c) row(c).ToString).ToArray())
    End Sub

    <Fact>
    Public Sub AppliedSheetBecomesThePrintingPaper()
        Open()
        ' Index 1 is the general A4 12面 sheet with 86.4 mm labels.
        paper.cmbSpecList.SelectedIndex = 1
        Assert.Equal("86.4", paper.txtLabelWidth.Text)
        Answering(Sub() paper.btnApplyLabelSetting.PerformClick(), DialogResult.OK)

        Assert.Equal(1, Utilities.PrintCurrentPaper)
        Assert.Equal({2, 6}, {Utilities.PrintHorizontalCount, Utilities.PrintVerticalCount})
        ' Across the sheet, 18.6 + 2 × 86.4 + 18.6 = 210, the width of A4.
        Assert.Equal({18.6D, 21.2D, 18.6D, 22D, 0D, 0D}, {Utilities.PrintLeftMargin, Utilities.PrintTopMargin, Utilities.PrintRightMargin, Utilities.PrintBottomMargin, Utilities.PrintHorizontalSpace, Utilities.PrintVerticalSpace})
        Assert.Equal({"【汎用】 A4 12面 （2×6面）", "【汎用】（2×6面）", "A4 12面"}, {Utilities.PrintSpecName, Utilities.PrintSheetType, Utilities.PrintSheetName})
    End Sub

    <Fact>
    Public Sub DeletedCurrentCustomSheetLeavesCatalogueAndPrintingPaper()
        Dim db As New DBManager
        Dim dt As DataTable = Nothing
        Dim da As Object = Nothing
        db.DBConnect(DBManager.ConType.Last, Nothing, True)
        ' id<0 gives an empty table with the schema and an adapter, so a row can be added and
        ' written back with DB_Update.
        db.SelectData("select * from t_sheet_spec where id<0", dt, da)
        dt.Rows.Add(Nothing, False, "カスタム", "封筒", 1, 2, 10, 10, 0, 5, 100, 80, 0)
        Assert.True(db.DB_Update(dt, da))
        db.DBClose()
        ' The custom sheet is made the current paper before the form opens, so that deleting it
        ' has to clear that setting.
        Utilities.PrintCurrentPaper = CInt(SheetRow("封筒")("id"))
        Open()
        Assert.Equal("【カスタム】 封筒 （1×2面）", paper.cmbSpecList.Text)

        Answering(Sub() paper.btnDelete.PerformClick(), DialogResult.Yes)

        Assert.Equal("1", SheetRow("封筒")("deleted_flg").ToString)
        Assert.DoesNotContain("【カスタム】 封筒 （1×2面）", Catalogue())
        Assert.Equal(0, paper.cmbSpecList.SelectedIndex)
        ' Deleting the current sheet selects the list's first entry and sets the current paper to
        ' -1.
        Assert.Equal(-1, Utilities.PrintCurrentPaper)
    End Sub

    <Fact>
    Public Sub LabelWidthThatOverrunsTheSheetIsCutToFit()
        Open()
        paper.chkNew.Checked = True
        paper.cmbHorizontalCount.SelectedIndex = 1
        paper.txtLabelWidth.Text = "80"
        paper.txtLeftMargin.Text = "10"
        ' With 2 across and a left margin of 10, 150 is cut to 100, so 10 + 2 × 100 + 0 = 210.
        paper.txtLabelWidth.Text = "150"
        Assert.Equal("100", paper.txtLabelWidth.Text)
        Assert.Equal("10", paper.txtLeftMargin.Text)
        Assert.Equal("0", paper.txtRightMargin.Text)
    End Sub

    <Fact>
    Public Sub SizeThatIsNoNumberOrNotPositiveFallsBack()
        Open()
        paper.chkNew.Checked = True
        paper.txtLabelWidth.Text = "0"
        paper.txtLeftMargin.Text = "1.2.3"
        ' A width of 0 falls back to 1, and the unparsable margin falls back to 0.
        Assert.Equal("1", paper.txtLabelWidth.Text)
        Assert.Equal("0", paper.txtLeftMargin.Text)
        ' A margin below 1 typed key by key passes through "0" and "0.", which stay.
        paper.txtLeftMargin.Text = "0"
        paper.txtLeftMargin.Text &= "."
        paper.txtLeftMargin.Text &= "5"
        Assert.Equal("0.5", paper.txtLeftMargin.Text)
    End Sub

    <Fact>
    Public Sub PreviewHighlightsTheMarginBeingEdited()
        Open()
        paper.chkNew.Checked = True
        paper.txtLabelWidth.Text = "150"
        paper.txtLeftMargin.Text = "20"
        Dim highlight = Color.FromArgb(248, 202, 1).ToArgb
        Dim shot = Function()
                       Dim bmp As New Bitmap(paper.pctPreview.Width, paper.pctPreview.Height)
                       paper.pctPreview.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
                       ' Samples the pixel 5 from the left, halfway down, which lies in the drawn
                       ' left margin.
                       Return bmp.GetPixel(5, bmp.Height \ 2).ToArgb
                   End Function
        Assert.NotEqual(highlight, shot())
        ' Moving focus to the margin box is all it takes to redraw the preview with the highlight.
        paper.ActiveControl = paper.txtLeftMargin
        Assert.Equal(highlight, shot())
    End Sub

End Class
