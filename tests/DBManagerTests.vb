''' <summary>
''' DBManager on a copy of the template database (the MemberForLabel resource), with the SQL the
''' screens send. Adapters are held As Object: off Windows the name OleDbDataAdapter is ambiguous
''' outside the main project (its stand-in and System.Data's).
''' </summary>
Public Class DBManagerTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID-named file gives each test instance its own database, which Dispose deletes.
    ''' </summary>
    Private ReadOnly dbPath As String = Path.Combine(Path.GetTempPath(), "DBManagerTests_" & Guid.NewGuid().ToString("N") & ".mdb")
    Private ReadOnly db As New DBManager

    Public Sub New()
        ' The template's bytes are written fresh, so each test starts from the template's
        ' contents.
        File.WriteAllBytes(dbPath, Global.LabelPrintType12WithMember.My.Resources.MemberForLabel)
        Assert.True(db.DBConnect(DBManager.ConType.Jet, dbPath, True))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The connection is closed first so that File.Delete can remove a file no longer in use.
        db.DBClose()
        File.Delete(dbPath)
    End Sub

    ''' <summary>Saves a setting the way Utilities.setSettingsInGeneralDB does.</summary>
    Private Function SaveSetting(name As String, val As String) As Boolean
        Dim dt As DataTable = Nothing
        Dim da As Object = Nothing
        ' A negative count means the query failed; da comes back as the adapter DB_Update uses to
        ' write dt.
        If db.SelectData(String.Format(SQL.LabelPrint_SaveSettings_Select_New, name), dt, da) < 0 Then Return False
        ' With no row for the name a new one is added, so one call inserts the first time and
        ' updates after.
        If dt.Rows.Count = 0 Then dt.Rows.Add(dt.NewRow)
        dt.Rows(0)("nm") = name
        dt.Rows(0)("val") = val
        Return db.DB_Update(dt, da)
    End Function

    Private Function ReadSetting(name As String) As String
        Dim dt As DataTable = Nothing
        ' Exactly one row is expected per setting name.
        Assert.Equal(1, db.SelectData(String.Format(SQL.LabelPrint_Settings_Select_New, name), dt))
        Return dt.Rows(0)("val")
    End Function

    ''' <summary>Registers a member the way frmMember.Member_Register does.</summary>
    Private Sub AddMember(name As String, postCode1 As String, postCode2 As String, city As String, number As String, Optional optionInt01 As Integer = 0)
        Dim dt As DataTable = Nothing
        Dim da As Object = Nothing
        ' SELECT * returns the table's columns and an adapter, so the new row can carry every
        ' field.
        Assert.True(db.SelectData("SELECT * FROM T_MEMBER", dt, da) >= 0)
        Dim dr As DataRow = dt.NewRow
        dr("MEMBER_TYPE") = True
        dr("MEMBER_NM") = name
        dr("MEMBER_NM_KN") = name
        dr("USE_ADR_SUB") = False
        dr("POST_CD1_01") = postCode1
        dr("POST_CD1_02") = postCode2
        dr("ADR_CITY1") = city
        dr("ADR_NUMBER1") = number
        dr("TEL_TYPE1") = CByte(99)
        dr("BIRTHDAY") = "2000/01/01"
        ' The default 0 marks a normal member; the soft-delete test passes 2 for its temporary
        ' one.
        dr("OPTION_INT_01") = optionInt01
        dr("OPTION_DBL_01") = 0.5
        dr("DELETED_FLG") = 0
        dr("REGISTER_TIME") = Date.Now
        dr("UPDATE_TIME") = Date.Now
        dt.Rows.Add(dr)
        Assert.True(db.DB_Update(dt, da))
    End Sub

    <Fact>
    Public Sub SettingIsSavedThenChanged()
        Assert.True(SaveSetting("labelprint.count.horizontal", "3"))
        Assert.Equal("3", ReadSetting("labelprint.count.horizontal"))

        Assert.True(SaveSetting("labelprint.count.horizontal", "4"))
        Assert.Equal("4", ReadSetting("labelprint.count.horizontal"))
        Dim dt As DataTable = Nothing
        ' Two saves still leave one row for the name: the second was an update, not an insert.
        Assert.Equal(1, db.SelectData("select * from t_settings where nm='labelprint.count.horizontal'", dt))
    End Sub

    <Fact>
    Public Sub MemberIsInsertedThenUpdated()
        AddMember("山田太郎", "100", "0001", "東京都千代田区千代田", "1-1")
        Dim dt As DataTable = Nothing
        Dim da As Object = Nothing
        ' The first member in the fresh copy is expected to get MEMBER_ID 1.
        Assert.Equal(1, db.SelectData("SELECT * FROM T_MEMBER WHERE DELETED_FLG=0 AND MEMBER_ID=1", dt, da))

        Dim updated As New DateTime(2024, 5, 6, 7, 8, 9)
        dt.Rows(0)("MEMBER_NM") = "山田花子"
        dt.Rows(0)("UPDATE_TIME") = updated
        Assert.True(db.DB_Update(dt, da))

        Assert.Equal(1, db.SelectData(String.Format(SQL.Member_ID_SELECT, 1), dt))
        Assert.Equal("山田花子", dt.Rows(0)("MEMBER_NM"))
        ' The update time comes back equal to the second, and BIRTHDAY, untouched by the update,
        ' keeps its text.
        Assert.Equal(updated, dt.Rows(0)("UPDATE_TIME"))
        Assert.Equal("2000/01/01", dt.Rows(0)("BIRTHDAY"))
    End Sub

    <Fact>
    Public Sub TemporaryMembersAreSoftDeletedAndCommitted()
        AddMember("山田太郎", "100", "0001", "東京都千代田区千代田", "1-1")
        AddMember("新規宛名 1", "", "", "", "", 2)

        ' Only the member added with 2 matches; deleted_flg<>1 keeps rows already deleted out of
        ' the count.
        Assert.Equal(1, db.ExecuteCommand("update t_member set deleted_flg=1 where option_int_01=2 and deleted_flg<>1"))

        ' A separate DBManager on the same file sees the deletion, so the change was committed and
        ' not held open on db.
        Dim other As New DBManager
        Dim dt As DataTable = Nothing
        Assert.True(other.DBConnect(DBManager.ConType.Jet, dbPath, True))
        Assert.Equal(1, other.SelectData(SQL.LabelPrint_Report_Select_New, dt))
        other.DBClose()
        Assert.Equal("山田太郎", dt.Rows(0)("member_nm"))
    End Sub

    <Fact>
    Public Sub AddressListJoinsPostCodesAndAddresses()
        AddMember("山田太郎", "100", "0001", "東京都千代田区千代田", "1-1")
        Dim dt As DataTable = Nothing

        Assert.Equal(1, db.SelectData(SQL.LabelPrint_Report_Select_New, dt))

        Dim row As DataRow = dt.Rows(0)
        ' The two code parts are joined, "100" and "0001" giving "1000001", and m_address1 appends
        ' city and number to it.
        Assert.Equal("1000001", row("post_cd1"))
        Assert.Equal("1000001東京都千代田区千代田1-1", row("m_address1"))
        ' No second address was given, so its fields come back null.
        Assert.True(row.IsNull("post_cd2"))
        Assert.True(row.IsNull("label_address_id"))
    End Sub

    <Fact>
    Public Sub NameSealListShowsTheSealTypeName()
        Dim dt As DataTable = Nothing
        Dim da As Object = Nothing
        Assert.True(db.SelectData("SELECT * FROM T_NAME_SEAL", dt, da) >= 0)
        Dim dr As DataRow = dt.NewRow
        dr("NAME_SEAL_NM") = "山田花子"
        dr("NAME_SEAL_KN") = "やまだはなこ"
        ' Type 2 is stored as a Byte; the report query turns it into the name 家族.
        dr("NAME_SEAL_TYPE") = CByte(2)
        dr("DELETED_FLG") = 0
        dr("REGISTER_TIME") = Date.Now
        dr("UPDATE_TIME") = Date.Now
        dt.Rows.Add(dr)
        Assert.True(db.DB_Update(dt, da))

        Assert.Equal(1, db.SelectData(SQL.LabelPrint_Report_Select_Goods, dt))
        Assert.Equal("家族", dt.Rows(0)("name_seal_type"))
    End Sub

    <Fact>
    Public Sub ConnectingToAMissingFileFails()
        Dim missing As String = dbPath & ".missing"

        ' Connecting to a missing path fails and creates no file, leaving the disk unchanged.
        Assert.False(New DBManager().DBConnect(DBManager.ConType.Jet, missing, True))
        Assert.False(File.Exists(missing))
    End Sub
End Class
