''' <summary>
''' The start (My/MyApplication.vb Check_Startup) on a fresh AppData: each test points
''' XDG_CONFIG_HOME, Mono's ApplicationData, at a folder of its own.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Private ReadOnly appData As String = Path.Combine(Path.GetTempPath(), "StartTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly oldAppData As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
    Private ReadOnly oldDBPath As String = DBManager.strDBPath
    Private ReadOnly app As New Global.LabelPrintType12WithMember.My.MyApplication

    Public Sub New()
        Directory.CreateDirectory(appData)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", appData)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", oldAppData)
        DBManager.strDBPath = oldDBPath
        Directory.Delete(appData, True)
    End Sub

    ''' <summary>Calls one of Check_Startup's private steps.</summary>
    Private Function RunStep(name As String) As Boolean
        Return app.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(app, Nothing)
    End Function

    <Fact>
    Public Sub EnsureDBFileExistingMakesBothDatabasesOnceAndPointsDBManagerAtTheFirst()
        Assert.True(RunStep("EnsureDBFileExisting"))
        Dim template As Byte() = Global.LabelPrintType12WithMember.My.Resources.MemberForLabel
        Assert.Equal(template, File.ReadAllBytes(Utilities.LabelPrintDBFilePath))
        Assert.Equal(template, File.ReadAllBytes(Utilities.LabelPrintLicenseDBFilePath))
        Assert.Equal(Utilities.LabelPrintDBFilePath, DBManager.strDBPath)
        ' The forms' connection opens that file.
        Dim db As New DBManager
        Assert.True(db.DBConnect(DBManager.ConType.Last, Nothing, False))
        db.DBClose()

        ' A database that already exists is kept as it is.
        File.WriteAllBytes(Utilities.LabelPrintDBFilePath, {1, 2, 3})
        Assert.True(RunStep("EnsureDBFileExisting"))
        Assert.Equal(New Byte() {1, 2, 3}, File.ReadAllBytes(Utilities.LabelPrintDBFilePath))
    End Sub

    ''' <summary>The product.license.* names stored in a database file's t_settings.</summary>
    Private Shared Function LicenceRows(file As String) As String()
        Dim db As New DBManager
        Dim dt As DataTable = Nothing
        Assert.True(db.DBConnect(DBManager.ConType.Last, file, True))
        db.SelectData("select nm from t_settings where nm like 'product.license.%' order by nm", dt)
        db.DBClose()
        Return dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray()
    End Function

    ''' <summary>
    ''' After the start's database check (a connection type known, as in the running program) the
    ''' first launch and the licence rows go to the licence database, not the address database.
    ''' </summary>
    <Fact>
    Public Sub FirstStartRecordsTheFirstLaunchInTheLicenceDatabaseAndLaterStartsReadItBack()
        Assert.True(RunStep("EnsureDBFileExisting"))
        Assert.True(RunStep("Check_DB_Connection"))
        Assert.True(RunStep("Check_TrialLicense"))
        Assert.True(Utilities.FirstLaunch)
        Assert.InRange(Utilities.TimeSpanAvailableTrialLicense, TimeSpan.FromHours(23.9), TimeSpan.FromDays(1))
        Dim first As DateTime = Utilities.FirstLaunchDateTime
        Assert.True(Utilities.ClearFullLicense())

        Dim code As String = Utilities.ProductCode
        Assert.Equal({"product.license.firstlaunch." & code, "product.license.full." & code, "product.license.key." & code}, LicenceRows(Utilities.LabelPrintLicenseDBFilePath))
        Assert.Empty(LicenceRows(Utilities.LabelPrintDBFilePath))
        Assert.True(RunStep("Check_TrialLicense"))
        Assert.False(Utilities.FirstLaunch)
        Assert.Equal(first, Utilities.FirstLaunchDateTime, TimeSpan.FromSeconds(1))
    End Sub

    ''' <summary>
    ''' A first launch more than a day ago ends the trial; so does one later than now (the clock
    ''' turned back), which would otherwise leave more than a day.
    ''' </summary>
    <Theory>
    <InlineData(-25.0)>
    <InlineData(1.0)>
    Public Sub RecordedFirstLaunchOutsideTheTrialDayEndsTheTrial(hoursFromNow As Double)
        Assert.True(RunStep("EnsureDBFileExisting"))
        Dim recorded As String = DateTime.Now.AddHours(hoursFromNow).ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        Assert.True(Utilities.setSettingsInLicenseDB("product.license.firstlaunch." & Utilities.ProductCode, recorded))
        Assert.False(RunStep("Check_TrialLicense"))
        Assert.False(Utilities.FirstLaunch)
    End Sub

    ''' <summary>
    ''' The program itself, started as a user starts it, holds the single-instance lock; this
    ''' process, a second copy, is refused until that one ends.
    ''' </summary>
    <Fact>
    Public Sub SecondProcessIsRefusedTheLockWhileTheFirstHoldsIt()
        Dim info As New Diagnostics.ProcessStartInfo("mono", """" & GetType(Utilities).Assembly.Location & """")
        info.UseShellExecute = False
        info.WorkingDirectory = appData
        info.EnvironmentVariables("XDG_CONFIG_HOME") = appData
        Dim first As Diagnostics.Process = Diagnostics.Process.Start(info)
        Try
            ' Logged right after the lock is taken; the program then waits at its trial message.
            Dim log As String = Path.Combine(appData, "system.log")
            Dim deadline As DateTime = DateTime.Now.AddSeconds(60)
            While Not (File.Exists(log) AndAlso File.ReadAllText(log).Contains("call EnsureDBFileExisting()"))
                Assert.True(DateTime.Now < deadline AndAlso Not first.HasExited, "the program did not take the lock")
                Threading.Thread.Sleep(200)
            End While

            Assert.False(Utilities.GetLockForOnlyOneApp())
        Finally
            first.Kill()
            first.WaitForExit()
        End Try

        Assert.True(Utilities.GetLockForOnlyOneApp())
        Utilities.FreeLockForOnlyOneApp()
    End Sub

End Class
