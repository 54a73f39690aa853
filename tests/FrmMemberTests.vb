''' <summary>
''' The 住所録 tab (frmMember) and the address picker it opens (frmSearchAddress), created and shown
''' as frmMain does, on a copy of the template database. Clicks are PerformClick or the control's
''' own On* raiser. Message boxes, the file dialog and the picker are answered by Answering.
''' </summary>
Public Class FrmMemberTests
    Implements IDisposable

    ''' <summary>
    ''' The file name carries a fresh GUID for each test instance, so every test works on its own
    ''' copy of the template and sees no rows left by another test.
    ''' </summary>
    Private ReadOnly dbPath As String = Path.Combine(Path.GetTempPath(), "FrmMemberTests_" & Guid.NewGuid().ToString("N") & ".mdb")
    ''' <summary>
    ''' DBManager.strDBPath is shared static state; the value from before this fixture is kept here
    ''' and put back in Dispose, so tests in other classes still find the path they set.
    ''' </summary>
    Private ReadOnly oldDBPath As String = DBManager.strDBPath
    Private ReadOnly f As frmMember

    Public Sub New()
        ' The copy is written and strDBPath is pointed at it before frmMember is created, so
        ' whatever the form reads from the database comes from this copy.
        File.WriteAllBytes(dbPath, Global.LabelPrintType12WithMember.My.Resources.MemberForLabel)
        DBManager.strDBPath = dbPath
        f = New frmMember
        f.Show()
        ' Pumps the window messages queued by Show before a test starts acting on the form's
        ' controls.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        f.Dispose()
        ' All connections are closed before the file is deleted, so no connection still holds the
        ' .mdb open when File.Delete runs.
        DBManager.DBCloseAll()
        DBManager.strDBPath = oldDBPath
        File.Delete(dbPath)
    End Sub

    Private Shared Function Names(list As ListView) As String()
        ' SubItems(2) is the name column in both lsvMember and lsvSeal; the result keeps the
        ' ListView's current item order, which the column-sort test relies on.
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text).ToArray()
    End Function

    ''' <summary>
    ''' Opens its own Jet connection on dbPath rather than going through the form, so the asserts
    ''' see what really reached the database; the connection is closed again before returning.
    ''' </summary>
    Private Function Rows(sql As String) As DataTable
        Dim db As New DBManager
        Dim dt As DataTable = Nothing
        Assert.True(db.DBConnect(DBManager.ConType.Jet, dbPath, True))
        db.SelectData(sql, dt)
        db.DBClose()
        Return dt
    End Function

    ''' <summary>Fills the name and saves, as the user does on the add screen.</summary>
    Private Function AddMember(name As String) As List(Of String)
        f.txtName.Text = name
        ' Returns the text of each message box that Answering met during the save, in the order
        ' the boxes appeared.
        Return Answering(Sub() f.btnSave.PerformClick(), DialogResult.OK)
    End Function

    ''' <summary>Double-clicks the list row holding name.</summary>
    Private Sub Open(list As ListView, name As String)
        ' Clearing first leaves exactly one row selected; Single throws if the name is missing or
        ' listed twice, so a duplicate fails here instead of opening the wrong member.
        list.SelectedItems.Clear()
        list.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(2).Text = name).Selected = True
        ' ListView has no PerformClick, so the double-click goes through its protected raiser.
        Raise(list, "OnDoubleClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub MemberIsRegisteredThenOpenedWithItsFields()
        Dim birthday As New Date(1980, 5, 6)
        f.txtNameKana.Text = "やまだたろう"
        f.txtTel1.Text = "090-1111-2222"
        ' Index 1 is stored as TEL_TYPE1 = 2, one more than the index; the untouched second phone
        ' type is stored as 9.
        f.cmbTelType1.SelectedIndex = 1
        ' The picker is set through its Text with the long date string, and only the date part is
        ' compared after reopening.
        f.dtpBD.Text = birthday.ToLongDateString()
        f.txtMemo1.Text = "友人"

        Assert.Equal({"登録しました"}, AddMember("山田太郎"))

        Assert.Equal({"山田太郎"}, Names(f.lsvMember))
        Dim row As DataRow = Rows("SELECT * FROM T_MEMBER").Rows(0)
        Assert.Equal("090-1111-2222", row("TEL1"))
        Assert.Equal(2L, row("TEL_TYPE1"))
        Assert.Equal(9L, row("TEL_TYPE2"))
        Assert.Equal(0L, row("DELETED_FLG"))

        ' Reopening brings the stored type 2 back to the combo as index 1.
        Open(f.lsvMember, "山田太郎")
        Assert.Equal("山田太郎", f.txtName.Text)
        Assert.Equal(1, f.cmbTelType1.SelectedIndex)
        Assert.Equal(birthday, f.dtpBD.Value.Date)
        Assert.Equal("友人", f.txtMemo1.Text)
    End Sub

    <Fact>
    Public Sub EmptyNameIsRefused()
        ' A name made of one space is refused like an empty one, and no row is written.
        Assert.Equal({"名前欄が空白です"}, AddMember(" "))

        Assert.Equal(0, Rows("SELECT * FROM T_MEMBER").Rows.Count)
    End Sub

    <Fact>
    Public Sub OpenedMemberIsChangedAndSaved()
        AddMember("山田太郎")
        ' The registration time is read before the edit so that the end of the test can show an
        ' edit keeps it unchanged.
        Dim registered As Date = Rows("SELECT REGISTER_TIME FROM T_MEMBER").Rows(0)(0)
        Open(f.lsvMember, "山田太郎")
        f.txtName.Text = "山田花子"

        ' Saving an opened member reports 編集 rather than 登録 and updates the same row: there is
        ' still exactly one name in the table afterwards.
        Assert.Equal({"編集しました"}, Answering(Sub() f.btnSave.PerformClick(), DialogResult.OK))

        Assert.Equal({"山田花子"}, Names(f.lsvMember))
        Assert.Equal({"山田花子"}, Rows("SELECT MEMBER_NM FROM T_MEMBER").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        Assert.Equal(registered, Rows("SELECT REGISTER_TIME FROM T_MEMBER").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DeletedMemberLeavesTheListButStaysFlagged()
        AddMember("山田太郎")
        Open(f.lsvMember, "山田太郎")

        ' Delete asks first (answered Yes) and then confirms (OK); the prompt names ID 1, the
        ' first member on the fresh copy.
        Assert.Equal({"ID 1：山田太郎 を削除しますか？", "削除しました"}, Answering(Sub() f.btnDelete.PerformClick(), DialogResult.Yes, DialogResult.OK))

        Assert.Empty(Names(f.lsvMember))
        ' Deletion only sets DELETED_FLG to 1; the row stays, and the list hides flagged members.
        Assert.Equal(1L, Rows("SELECT DELETED_FLG FROM T_MEMBER").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub PostCodeFillsTheAddressOrSaysItIsUnknown()
        ' 100-0001 is in the template's postcode data and 999-9999 is not.
        f.txtPostCD1_01.Text = "100"
        f.txtPostCD1_02.Text = "0001"
        f.txtPostCD2_01.Text = "999"
        f.txtPostCD2_02.Text = "9999"

        ' A known code fills the address with no message box; an unknown code shows one and leaves
        ' its address box empty.
        Assert.Empty(Answering(Sub() f.btnSearchPostCode1.PerformClick()))
        Assert.Equal({"入力された郵便番号の住所データがありません"}, Answering(Sub() f.btnSearchPostCode2.PerformClick(), DialogResult.OK))

        Assert.Equal("東京都千代田区千代田", f.txtAdd1_01.Text)
        Assert.Equal("", f.txtAdd2_01.Text)
    End Sub

    <Fact>
    Public Sub PickerFillsPostCodeAndAddressFromPrefectureCityAndTown()
        ' The city list is captured inside the answer, while the picker is still open.
        Dim cities As String() = Nothing
        Answering(Sub() f.btnSearch2.PerformClick(),
                  CType(Sub(d As Form)
                            Dim p = DirectCast(d, frmSearchAddress)
                            p.cmbPrefecture.SelectedIndex = p.cmbPrefecture.FindStringExact("東京都")
                            cities = p.cmbCity.Items.Cast(Of String)().ToArray()
                            p.cmbCity.SelectedIndex = p.cmbCity.FindStringExact("中央区")
                            p.lsvResult.Items(0).Selected = True
                            p.btnSelect1.PerformClick()
                        End Sub, Action(Of Form)))

        Assert.Equal({"千代田区", "中央区", "新宿区", "渋谷区"}, cities)
        Assert.Equal("104", f.txtPostCD2_01.Text)
        Assert.Equal("0061", f.txtPostCD2_02.Text)
        Assert.Equal("東京都中央区銀座", f.txtAdd2_01.Text)
    End Sub

    <Fact>
    Public Sub ImportRegistersOneMemberPerRowWithPhoneAndMailTypes()
        ' The CSV gets its own GUID name and is deleted in Finally even when the import assert
        ' fails.
        Dim csv As String = Path.Combine(Path.GetTempPath(), "FrmMemberTests_" & Guid.NewGuid().ToString("N") & ".csv")
        ' The second row quotes a name holding a comma; the third doubles quotes inside a quoted
        ' name and has a quoted memo that spans two written lines.
        File.WriteAllLines(csv, {"名前,電子メール アドレス,自宅の郵便番号,自宅の都道府県,自宅の市区町村,自宅の番地,国または地域,自宅電話番号,携帯電話,メモ",
                                 "鈴木一郎,ichiro@example.jp,100-0001,東京都,千代田区,1-2-3,日本,03-1111-2222,,同僚",
                                 """佐藤, 花子"",,060-0001,北海道,札幌市,4-5,日本,,080-3333-4444,",
                                 """山本 """"ヤマ"""", 次郎"",,,,,,,,,""一行目", "二行目"""})
        Try
            Assert.Equal({"インポートに成功しました"}, Answering(Sub() f.btnImport.PerformClick(), csv, DialogResult.OK))
        Finally
            File.Delete(csv)
        End Try

        ' The names are sorted because list order is not what this test checks.
        Assert.Equal({"佐藤, 花子", "山本 ""ヤマ"", 次郎", "鈴木一郎"}, Names(f.lsvMember).OrderBy(Function(n) n))
        ' ORDER BY MEMBER_ID gives the import order: 鈴木, then 佐藤, then 山本.
        Dim members = Rows("SELECT * FROM T_MEMBER ORDER BY MEMBER_ID").Rows
        ' "100-0001" is split at the hyphen into two columns, and prefecture and city are joined
        ' with a space into ADR_CITY1.
        Assert.Equal({"100", "0001", "東京都 千代田区", "1-2-3", "03-1111-2222", "ichiro@example.jp", "同僚"}, {"POST_CD1_01", "POST_CD1_02", "ADR_CITY1", "ADR_NUMBER1", "TEL1", "EMAIL1", "REMARKS1"}.Select(Function(c) CStr(members(0)(c))))
        ' For 鈴木 the home phone gives type 1, the empty mobile column gives 99 and the mail gives
        ' type 1; for 佐藤 the mobile lands in TEL2 with type 2 and the empty ones get 99.
        Assert.Equal({1L, 99L, 1L}, {"TEL_TYPE1", "TEL_TYPE2", "EMAIL_TYPE1"}.Select(Function(c) CLng(members(0)(c))))
        Assert.Equal({99L, 2L, 99L}, {"TEL_TYPE1", "TEL_TYPE2", "EMAIL_TYPE1"}.Select(Function(c) CLng(members(1)(c))))
        Assert.Equal("080-3333-4444", members(1)("TEL2"))
        ' The memo's line break is stored as CRLF.
        Assert.Equal("一行目" & vbCrLf & "二行目", members(2)("REMARKS1"))
    End Sub

    <Fact>
    Public Sub SealIsRegisteredWithItsType()
        f.txtName_Seal.Text = "山田花子"
        ' Index 1 is stored as NAME_SEAL_TYPE 2 and is shown as 家族 when the seal is reopened.
        f.cmbSealType.SelectedIndex = 1

        Assert.Equal({"登録しました"}, Answering(Sub() f.btnSave_Seal.PerformClick(), DialogResult.OK))

        Assert.Equal({"山田花子"}, Names(f.lsvSeal))
        Dim row As DataRow = Rows("SELECT * FROM T_NAME_SEAL").Rows(0)
        Assert.Equal("山田花子", row("NAME_SEAL_NM"))
        Assert.Equal(2L, row("NAME_SEAL_TYPE"))
        Open(f.lsvSeal, "山田花子")
        Assert.Equal("家族", f.cmbSealType.Text)
    End Sub

    <Fact>
    Public Sub ColumnClickSortsTheListAndASecondClickReverses()
        ' Listed by name (鈴 before 阿), registered the other way round.
        AddMember("阿部花子")
        AddMember("鈴木一郎")
        Assert.Equal({"鈴木一郎", "阿部花子"}, Names(f.lsvMember))

        ' Column index 1; the first click puts 阿部花子 first, and the second click brings back the
        ' reverse order.
        Raise(f.lsvMember, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal({"阿部花子", "鈴木一郎"}, Names(f.lsvMember))
        Raise(f.lsvMember, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal({"鈴木一郎", "阿部花子"}, Names(f.lsvMember))
    End Sub

    ''' <summary>
    ''' Typed into the name box in frmMain as the program creates it: leaving the tab asks, Yes drops
    ''' the edit, and a new edit in the same box after coming back is asked about again.
    ''' </summary>
    <Fact>
    Public Sub EditAfterADiscardedEditIsAskedAboutAgain()
        FrmLabelPrintTests.NewDatabase(0)
        Using main As New frmMain
            main.Show()
            main.btnMember.PerformClick()
            Dim member As frmMember = main.MdiChildren.OfType(Of frmMember)().Single()
            For Each name As String In {"佐藤 花子", "鈴木 一郎"}
                For Each c As Char In name
                    ' &H102 is WM_CHAR: each character goes through the text box's own WndProc as
                    ' typed input rather than as a Text assignment.
                    Dim m As Message = Message.Create(member.txtName.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
                    member.txtName.GetType().GetMethod("WndProc", Flags).Invoke(member.txtName, {m})
                Next
                Assert.Equal(name, member.txtName.Text)
                ' TextChangeFlg is what marks the unsaved edit that leaving the tab asks about.
                Assert.True(member.TextChangeFlg)
                Assert.Equal({"編集中のデータを保存しないでフォームを閉じますか？"}, Answering(Sub() main.btnSetPaper.PerformClick(), DialogResult.Yes))
                main.btnMember.PerformClick()
                ' The discarded edit leaves the box empty on return, so the next pass starts from
                ' a clean box and must set the flag again by typing.
                Assert.Equal("", member.txtName.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ChangingTheSealTypeMarksAnUnsavedEdit()
        ' Only the combo selection changes here; no text is typed.
        f.cmbSealType.SelectedIndex = 0

        Assert.True(f.TextChangeFlg)
    End Sub
End Class
