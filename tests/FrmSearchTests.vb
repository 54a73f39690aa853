''' <summary>
''' The label screen's search dialog (frmSearch), set up by SetForLabelPrintEx_New and
''' SetForLabelPrintExForGoods_New on a copy of the template database, shown modally and used as a
''' user would: type into a condition, pick from a combo, press search or reset.
''' </summary>
Public Class FrmSearchTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own database file under a GUID name.
    ''' </summary>
    Private ReadOnly dbPath As String = Path.Combine(Path.GetTempPath(), "FrmSearchTests_" & Guid.NewGuid().ToString("N") & ".mdb")
    ''' <summary>
    ''' The shared strDBPath is put back in Dispose.
    ''' </summary>
    Private ReadOnly oldDBPath As String = DBManager.strDBPath
    ''' <summary>
    ''' The owner is placed manually at a fixed spot so that the dialog's position, which follows
    ''' the button's screen point, can be checked exactly.
    ''' </summary>
    Private ReadOnly owner As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(100, 300)}
    Private ReadOnly button As New Button With {.Location = New Point(22, 44), .Size = New Size(60, 24)}

    Public Sub New()
        File.WriteAllBytes(dbPath, Global.LabelPrintType12WithMember.My.Resources.MemberForLabel)
        DBManager.strDBPath = dbPath
        owner.Controls.Add(button)
        owner.Show()
        ' Two members in different cities and two seals with types 2 and 4 give each condition
        ' exactly one or two hits.
        FrmLabelPrintTests.AddRow("T_MEMBER", "MEMBER_NM", "山田太郎", "MEMBER_NM_KN", "やまだたろう", "POST_CD1_01", "100", "POST_CD1_02", "0001", "ADR_CITY1", "東京都千代田区", "ADR_NUMBER1", "1-1", "OPTION_INT_01", 0)
        FrmLabelPrintTests.AddRow("T_MEMBER", "MEMBER_NM", "鈴木花子", "MEMBER_NM_KN", "すずきはなこ", "POST_CD1_01", "530", "POST_CD1_02", "0001", "ADR_CITY1", "大阪府大阪市北区", "ADR_NUMBER1", "2-2", "OPTION_INT_01", 0)
        FrmLabelPrintTests.AddRow("T_NAME_SEAL", "NAME_SEAL_NM", "山田花子", "NAME_SEAL_KN", "やまだはなこ", "NAME_SEAL_TYPE", 2)
        FrmLabelPrintTests.AddRow("T_NAME_SEAL", "NAME_SEAL_NM", "山田商店", "NAME_SEAL_KN", "やまだしょうてん", "NAME_SEAL_TYPE", 4)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the owner also disposes the button, because it sits in the owner's Controls.
        owner.Dispose()
        DBManager.strDBPath = oldDBPath
        File.Delete(dbPath)
    End Sub

    ''' <summary>The input control on the row whose caption is name.</summary>
    Friend Shared Function Condition(f As frmSearch, name As String) As Control
        ' Each caption Label must come directly before its input in pnlSearch.Controls; Nothing is
        ' returned when no caption matches, which the last test relies on.
        Dim ctrls = f.pnlSearch.Controls
        For i As Integer = 0 To ctrls.Count - 1
            If TypeOf ctrls(i) Is Label AndAlso ctrls(i).Text = name Then Return ctrls(i + 1)
        Next
        Return Nothing
    End Function

    ''' <summary>Shows the dialog modally; once it is up, act runs in it and presses a button.</summary>
    Private Function Run(f As frmSearch, act As Action(Of frmSearch)) As DialogResult
        ' ShowDialog blocks, so act is scheduled on a WinForms timer that ticks inside the modal
        ' loop; Stop comes first so act runs only once, and act must press a button that ends the
        ' dialog or ShowDialog never returns.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               act(f)
                           End Sub
        t.Start()
        Dim dr As DialogResult = f.ShowDialog(owner)
        t.Dispose()
        Return dr
    End Function

    Private Function Names(dt As DataTable, column As String) As String()
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(column))).ToArray()
    End Function

    <Fact>
    Public Sub NameWordFindsTheMatchingMembersBesideTheButton()
        Dim f As New frmSearch
        f.SetForLabelPrintEx_New(button)
        Dim opened As Point

        Dim dr = Run(f, Sub(d)
                            opened = d.Location
                            Condition(d, "名前").Text = "やまだ"
                            d.btnSearch.PerformClick()
                        End Sub)

        Assert.Equal(DialogResult.OK, dr)
        ' "やまだ" matches the kana of 山田太郎 only; すずきはなこ does not contain it.
        Assert.Equal({"山田太郎"}, Names(f.ResultDataTable, "member_nm"))
        Dim b As Point = owner.PointToScreen(button.Location)
        ' The dialog opens one pixel right of the button's right edge (X = b.X + 60 + 1) and 100
        ' pixels above its top, never above screen row 0.
        Assert.Equal(New Point(b.X + button.Width + 1, Math.Max(0, b.Y - 100)), opened)
    End Sub

    <Fact>
    Public Sub AddressWordFindsByAddress()
        Dim f As New frmSearch
        f.SetForLabelPrintEx_New(button)

        Run(f, Sub(d)
                   ' The word matches part of ADR_CITY1 "大阪府大阪市北区".
                   Condition(d, "住所").Text = "大阪市"
                   d.btnSearch.PerformClick()
               End Sub)

        Assert.Equal({"鈴木花子"}, Names(f.ResultDataTable, "member_nm"))
    End Sub

    <Fact>
    Public Sub SealTypeComboNarrowsSealsToThatType()
        Dim f As New frmSearch
        f.SetForLabelPrintExForGoods_New(button)

        Dim dr = Run(f, Sub(d)
                            Dim cmb As ComboBox = Condition(d, "シール分類")
                            ' Choosing 会社 leaves only the seal stored with type 4.
                            cmb.SelectedIndex = cmb.FindStringExact("会社")
                            d.btnSearch.PerformClick()
                        End Sub)

        Assert.Equal(DialogResult.OK, dr)
        Assert.Equal({"山田商店"}, Names(f.ResultDataTable, "name_seal_nm"))
    End Sub

    <Fact>
    Public Sub ResetAfterASearchGivesAbortNoTableAndClearsTheWord()
        Dim f As New frmSearch
        f.SetForLabelPrintEx_New(button)
        Run(f, Sub(d)
                   Condition(d, "名前").Text = "やまだ"
                   ' This first run fills ResultDataTable, so the reset below has a result to
                   ' clear.
                   d.btnSearch.PerformClick()
               End Sub)
        Dim word As String = Nothing

        Dim dr = Run(f, Sub(d)
                            d.btnReset.PerformClick()
                            word = Condition(d, "名前").Text
                        End Sub)

        ' Reset ends the dialog with Abort, drops the table and empties the word, and it does not
        ' add a second 名前 row to the panel.
        Assert.Equal(DialogResult.Abort, dr)
        Assert.Null(f.ResultDataTable)
        Assert.Equal("", word)
        Assert.Single(f.pnlSearch.Controls.OfType(Of Label).Where(Function(l) l.Text = "名前"))
    End Sub

    <Fact>
    Public Sub TheTwoDialogsKeepTheirOwnConditions()
        Dim forAddress As New frmSearch
        Dim forGoods As New frmSearch
        ' Both dialogs are set up on the same button but each builds its own panel of conditions.
        forAddress.SetForLabelPrintEx_New(button)
        forGoods.SetForLabelPrintExForGoods_New(button)

        Run(forAddress, Sub(d)
                            Condition(d, "名前").Text = "山田"
                            d.btnSearch.PerformClick()
                        End Sub)
        Run(forGoods, Sub(d)
                          Condition(d, "名前").Text = "山田"
                          d.btnSearch.PerformClick()
                      End Sub)

        Assert.Equal({"山田太郎"}, Names(forAddress.ResultDataTable, "member_nm"))
        ' The same word in the goods dialog searches seals, so both 山田 seals are found and no
        ' member.
        Assert.Equal({"山田商店", "山田花子"}, Names(forGoods.ResultDataTable, "name_seal_nm"))
        ' The address dialog has no seal-type row.
        Assert.Null(Condition(forAddress, "シール分類"))
    End Sub
End Class
