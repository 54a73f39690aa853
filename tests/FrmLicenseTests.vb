''' <summary>
''' The 設定 tab (frmLicense) inside frmMain as the program creates it, on a copy of the template
''' database and a fresh licence database in the test's AppData. The file dialogs and message
''' boxes the tab opens are answered by Answering.
''' </summary>
Public Class FrmLicenseTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "FrmLicenseTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly dbPath As String = Utilities.LabelPrintDBFilePath
    Private ReadOnly main As frmMain
    Private ReadOnly license As frmLicense

    Public Sub New()
        Dim template As Byte() = Global.LabelPrintType12WithMember.My.Resources.MemberForLabel
        Directory.CreateDirectory(dir)
        Directory.CreateDirectory(Utilities.LabelPrintInfoPath)
        File.WriteAllBytes(dbPath, template)
        File.WriteAllBytes(Utilities.LabelPrintLicenseDBFilePath, template)
        ' What the start leaves behind on a first launch: the database path and the trial's start.
        DBManager.strDBPath = dbPath
        Utilities.FirstLaunchDateTime = DateTime.Now
        main = New frmMain
        ' A fresh database has no paper chosen: the label tab warns at the start.
        Answering(Sub() main.Show(), DialogResult.OK)
        license = main.MdiChildren.OfType(Of frmLicense)().Single()
        main.btnLicense.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
        main.Dispose()
        DBManager.DBCloseAll()
        DBManager.strDBPath = Nothing
        File.Delete(dbPath)
        File.Delete(Utilities.LabelPrintLicenseDBFilePath)
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub TabShowsTrialDaysOnFreshLicenceDatabase()
        Assert.Same(license, main.ActiveMdiChild)
        Assert.Equal("お試し期間は残り 1 日です。", license.lblLicenseState.Text)
    End Sub

    <Fact>
    Public Sub WrongKeyIsRefusedWithTheStartsMessage()
        license.txtLicenseKey.Text = "WRONG-KEY-0000"
        Dim messages = Answering(Sub() license.btnRegister.PerformClick(), DialogResult.OK)
        Assert.Equal({"製品ライセンスが正しく認証されませんでした。入力内容をご確認下さい。"}, messages)
        Assert.False(Utilities.FullyLicensed)
        Assert.Equal("", Utilities.FullLicenseKey)
    End Sub

    <Fact>
    Public Sub BackupWritesACopyOfTheDatabase()
        Dim target As String = Path.Combine(dir, "backup.xdb")
        Dim messages = Answering(Sub() license.btnBackUp.PerformClick(), target, DialogResult.OK)
        Assert.Equal({"バックアップに成功しました"}, messages)
        Assert.Equal(File.ReadAllBytes(dbPath), File.ReadAllBytes(target))
    End Sub

    ''' <summary>
    ''' On a trial, a backup whose own t_settings claims a full licence is refused: the licence is
    ''' read from the licence database, not from the chosen file.
    ''' </summary>
    <Fact>
    Public Sub RestoreOfABackupClaimingAFullLicenceIsRefusedOnATrial()
        ' The start's database check has run, so a connection type is known, as in the running program.
        Dim app As New Global.LabelPrintType12WithMember.My.MyApplication
        Assert.True(app.GetType().GetMethod("Check_DB_Connection", Flags).Invoke(app, Nothing))
        Dim source As String = Path.Combine(dir, "other.xdb")
        File.Copy(dbPath, source)
        Dim db As New DBManager
        Assert.True(db.DBConnect(DBManager.ConType.Last, source, True))
        Assert.Equal(1, db.ExecuteCommand("insert into t_settings (nm, val) values ('product.license.full." & Utilities.ProductCode & "', '1')"))
        db.DBClose()

        Assert.False(Utilities.FullyLicensed)
        Dim messages = Answering(Sub() license.btnRestore.PerformClick(), source, DialogResult.OK)
        Assert.Equal({"復元に失敗しました"}, messages)
        Assert.False(Utilities.FullyLicensed)
        Assert.Equal(dbPath, DBManager.strDBPath)
        Dim dt As DataTable = Nothing
        Assert.True(db.DBConnect(DBManager.ConType.Last, dbPath, True))
        Assert.Equal(0, db.SelectData("select * from t_settings where nm like 'product.license.%'", dt))
        db.DBClose()
    End Sub
End Class
