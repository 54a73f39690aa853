Imports System.IO
Imports System.Windows.Forms
Imports System.Text

Imports System.Runtime.InteropServices

Imports System.Drawing

''' <summary>
''' Shared helpers for the label program: writing embedded resources to disk, per-user settings and
''' license values kept in two .mdb files through DBManager, product-key checks, master-table
''' lookups and inserts, a log writer and a single-instance lock. Most of the file and database
''' methods catch their own exceptions, write them to the console and return False, 0 or a default
''' instead of throwing, so callers must check the returned value.
''' </summary>
Public Class Utilities

    ''' <summary>
    ''' File name with a leading backslash, appended directly to LabelPrintInfoPath to form the
    ''' general settings database path.
    ''' </summary>
    Public Const cstrDbName As String = "\MemberForLabel.mdb"

    Public Shared Property Authorized As Boolean = False

    Public Shared ReadOnly SoftwareName As String = "ラベルクリエイター"

    ''' <summary>
    ''' Backing value for ProductType, initialised to Professional; it selects ProductCode and
    ''' ProductCodeS and so which license settings are used and which key prefix is accepted.
    ''' </summary>
    Private Shared mProductType As ProductTypes = ProductTypes.Professional

    Public Enum ProductTypes
        Basic = 0
        Professional = 1
    End Enum


    ''' <summary>
    ''' Like cstrDbName, but for the separate database that holds license settings, read and written
    ''' only through the LicenseDB helpers.
    ''' </summary>
    Public Const cstrLicenseDbName As String = "\MemberForLabel2.mdb"

    ''' <summary>
    ''' FirstLaunchDateTime is the start point for TimeSpanFromFirstLaunch; while it still holds
    ''' Nothing (DateTime.MinValue) the elapsed span is huge and the trial span is strongly
    ''' negative.
    ''' </summary>
    Public Shared Property FirstLaunch As Boolean = False
    Public Shared Property FirstLaunchDateTime As DateTime = Nothing
    ''' <summary>
    ''' Setting names for the license flag and the stored key; every use appends "." plus
    ''' ProductCode, so Basic and Professional keep separate rows in t_settings.
    ''' </summary>
    Private Shared strFullyLicensedSettingName As String = "product.license.full"
    Private Shared strFullLicenseKeySettingName As String = "product.license.key"

    ''' <summary>
    ''' Per-table maps from Tables to id column, name column and table name, filled in the shared
    ''' constructor; Tables.Types has no entry, so a lookup with it throws KeyNotFoundException.
    ''' </summary>
    Private Shared idNameList As Dictionary(Of Tables, String) = New Dictionary(Of Tables, String)
    Private Shared keyNameList As Dictionary(Of Tables, String) = New Dictionary(Of Tables, String)
    Private Shared tableNameList As Dictionary(Of Tables, String) = New Dictionary(Of Tables, String)

    ''' <summary>
    ''' Instance fields caching the lazily built paths of RootDataDirectory and RootReportDirectory;
    ''' each Utilities instance builds its own copy.
    ''' </summary>
    Dim mstrRootDataDirectory As String = Nothing
    Dim mstrRootReportDirectory As String = Nothing

    ''' <summary>
    ''' Values of the nm column in t_settings of the general database, one row per print layout
    ''' setting read and written by the Print* properties below.
    ''' </summary>
    Private Shared strCurrentPaperSettingName As String = "labelprint.paper.current"
    Private Shared strHorizontalCountSettingName As String = "labelprint.count.horizontal"
    Private Shared strVerticalCountSettingName As String = "labelprint.count.vertical"
    Private Shared strLeftMarginSettingName As String = "labelprint.margin.left"
    Private Shared strRightMarginSettingName As String = "labelprint.margin.right"
    Private Shared strTopMarginSettingName As String = "labelprint.margin.top"
    Private Shared strBottomMarginSettingName As String = "labelprint.margin.bottom"
    Private Shared strHorizontalSpaceSettingName As String = "labelprint.space.horizontal"
    Private Shared strVerticalSpaceSettingName As String = "labelprint.space.vertical"
    Private Shared strSpecNameSettingName As String = "labelprint.spec.name"
    Private Shared strSheetTypeSettingName As String = "labelprint.sheet.type"
    Private Shared strSheetNameSettingName As String = "labelprint.sheet.name"


    ''' <summary>
    ''' Chooses the encoder used by the Bitmap overload of UnzipResource.
    ''' </summary>
    Public Enum gTypeImageFormal
        TypePng
        TypeGif
        TypeJPEG
    End Enum

    ''' <summary>
    ''' Built on each read from the roaming application data folder; both database paths are built
    ''' from it.
    ''' </summary>
    Public Shared ReadOnly Property LabelPrintInfoPath() As String
        Get
            Return String.Format("{0}\LabelPrintInfo", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
        End Get
    End Property
    Public Shared ReadOnly Property LabelPrintDBFilePath() As String
        Get
            Return LabelPrintInfoPath + cstrDbName
        End Get
    End Property

    ''' <summary>
    ''' Writes source text to path + filename after making sure path exists; no separator is
    ''' inserted, so path must end with one. File.WriteAllText replaces an existing file. Returns
    ''' False if the directory step fails or writing throws; source is only read although it is
    ''' passed ByRef.
    ''' </summary>
    Public Shared Function UnzipResource(path As String, filename As String, ByRef source As String) As Boolean
        Dim bolReturn As Boolean = False
        Try
            If CreateDirectory(path) = False Then
                Console.WriteLine("UnzipResource(String型): CreateDirectory処理エラー:" + path)
                Return bolReturn
            End If
            System.IO.File.WriteAllText(path + filename, source)
            bolReturn = True
        Catch ex As Exception
            Console.WriteLine("Utilities: UnzipResource(String型)" + path + filename + "(Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: UnzipResource(String型)" + path + filename + " (Exception) {0}", ex.StackTrace)
            bolReturn = False
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Object overload: source must hold a Byte array, since any other type makes the CType throw,
    ''' which is caught and gives False. The bytes replace any existing file at path + filename.
    ''' </summary>
    Public Shared Function UnzipResource(path As String, filename As String, ByRef source As Object) As Boolean
        Dim bolReturn As Boolean = False
        Dim bingo_bytes() As Byte
        Try
            If CreateDirectory(path) = False Then
                Console.WriteLine("UnzipResource(Byte型): CreateDirectory処理エラー" + path)
                Return bolReturn
            End If
            bingo_bytes = CType(source, Byte())
            System.IO.File.WriteAllBytes(path + filename, bingo_bytes)
            bolReturn = True
        Catch ex As Exception
            Console.WriteLine("Utilities: UnzipResource(Byte型) (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: UnzipResource(Byte型) (Exception) {0}", ex.StackTrace)
            bolReturn = False
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Bitmap overload: encodes source as PNG by default, or as GIF or JPEG per formal, into a file
    ''' created or truncated by FileMode.Create. After a successful save the bitmap is disposed, so
    ''' the caller must not use source afterwards.
    ''' </summary>
    Public Shared Function UnzipResource(path As String, filename As String, ByRef source As System.Drawing.Bitmap, Optional ByVal formal As Utilities.gTypeImageFormal = gTypeImageFormal.TypePng) As Boolean
        Dim bolReturn As Boolean = False
        Dim bitmap As System.Drawing.Bitmap

        Try
            If CreateDirectory(path) = False Then
                Console.WriteLine("UnzipResource(Bitmap型): CreateDirectory処理エラー" + path)
                Return bolReturn
            End If
            bitmap = source
            ' Written through a FileStream: Save with a file name hands the path to native GDI+,
            ' which under Mono does not see MONO_IOMAP's backslash mapping.
            Using file As New System.IO.FileStream(path + filename, System.IO.FileMode.Create)
                If formal = gTypeImageFormal.TypePng Then
                    bitmap.Save(file, System.Drawing.Imaging.ImageFormat.Png)
                ElseIf formal = gTypeImageFormal.TypeGif Then
                    bitmap.Save(file, System.Drawing.Imaging.ImageFormat.Gif)
                ElseIf formal = gTypeImageFormal.TypeJPEG Then
                    bitmap.Save(file, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
            End Using
            bitmap.Dispose()
            bolReturn = True
        Catch ex As Exception
            Console.WriteLine("Utilities: UnzipResource(Bitmap型) (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: UnzipResource(Bitmap型) (Exception) {0}", ex.StackTrace)
            bolReturn = False
        End Try
        Return bolReturn
    End Function

    ''' <summary>
    ''' Creates path if missing, then clears its ReadOnly attribute; returns True when both steps
    ''' succeed, including when the folder already existed, and False on any exception.
    ''' </summary>
    Public Shared Function CreateDirectory(path As String) As Boolean
        Dim bolReturn As Boolean = False
        Dim dirInfo As System.IO.DirectoryInfo
        Dim dirAttr As System.IO.FileAttributes
        Try
            dirInfo = New System.IO.DirectoryInfo(path)
            If dirInfo.Exists = False Then
                dirInfo.Create()
            End If
            dirAttr = System.IO.File.GetAttributes(path)
            ' The mask test guarantees the bit is set, so the Xor here can only clear it; all
            ' other attributes are kept as they were.
            If (dirAttr And System.IO.FileAttributes.ReadOnly) > 0 Then
                System.IO.File.SetAttributes(path, dirAttr Xor System.IO.FileAttributes.ReadOnly)
            End If
            bolReturn = True
        Catch ex As Exception
            Console.WriteLine("Utilities: CreateDirectory (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: CreateDirectory (Exception) {0}", ex.StackTrace)
            bolReturn = False
        End Try
        Return bolReturn
    End Function

    ''' <summary>
    ''' Runs sql and copies the first column of the first row into id; if the query reports nothing,
    ''' id keeps the caller's value. An empty result makes Rows(0) throw, which is logged and also
    ''' leaves id unchanged.
    ''' </summary>
    Public Shared Sub Get_ComboBoxData(sql As String, ByRef objDBM As DBManager, ByRef id As Integer)
        Dim dt As DataTable = Nothing
        Try
            If objDBM.SelectData(sql, dt) Then
                id = dt.Rows(0).Item(0)
            End If
        Catch ex As Exception
            Logging.WriteLine(ex.Message)
            Console.WriteLine(ex.Message)
        Finally
            If Not IsNothing(dt) Then
                dt.Dispose()
                dt = Nothing
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same as the Integer overload but fills nm, and writes errors only to the console.
    ''' </summary>
    Public Shared Sub Get_ComboBoxData(sql As String, ByRef objDBM As DBManager, ByRef nm As String)
        Dim dt As DataTable = Nothing
        Try
            If objDBM.SelectData(sql, dt) Then
                nm = dt.Rows(0).Item(0)
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        Finally
            If Not IsNothing(dt) Then
                dt.Dispose()
                dt = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' True when word occurs in target. An empty word returns False here, though IndexOf would
    ''' match it at 0. If target is Nothing, the exception is caught and the function returns the
    ''' Boolean default False set on the first line. IndexOf(String) compares using the current
    ''' culture.
    ''' </summary>
    Public Shared Function HasString(target As String, word As String) As Boolean
        HasString = Nothing
        Try
            If word = "" Then
                Return False
            End If
            If target.IndexOf(word) >= 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Shows and activates a new frmTransparent and closes it within the same call; each call uses
    ''' a fresh form instance.
    ''' </summary>
    Public Shared Sub BringToFront()
        Dim frmT As New frmTransparent

        frmT.Show()
        frmT.Activate()

        frmT.Close()
    End Sub

    Public Shared ReadOnly Property ProductType As ProductTypes
        Get
            Return mProductType
        End Get
    End Property
    ''' <summary>
    ''' Four-character code compared with the first four characters of a product key in
    ''' CheckProductKey and appended to the license setting names; Professional gives LP00, any
    ''' other type LS00.
    ''' </summary>
    Public Shared ReadOnly Property ProductCode As String
        Get
            If ProductType = ProductTypes.Professional Then
                Return "LP00"
            Else
                Return "LS00"
            End If
        End Get
    End Property
    ''' <summary>
    ''' Lower-case two-letter code chosen by ProductType the same way as ProductCode.
    ''' </summary>
    Public Shared ReadOnly Property ProductCodeS As String
        Get
            If ProductType = ProductTypes.Professional Then
                Return "lp"
            Else
                Return "ls"
            End If
        End Get
    End Property

    Public Shared ReadOnly Property LabelPrintLicenseDBFilePath() As String
        Get
            Return LabelPrintInfoPath + cstrLicenseDbName
        End Get
    End Property
    ''' <summary>
    ''' Time since FirstLaunchDateTime, taken from the local clock on every read.
    ''' </summary>
    Public Shared ReadOnly Property TimeSpanFromFirstLaunch As TimeSpan
        Get
            Return DateTime.Now - FirstLaunchDateTime
        End Get
    End Property
    ''' <summary>
    ''' One day minus the elapsed time; zero or negative means the one-day span has been used up.
    ''' For example, six hours after first launch it gives eighteen hours.
    ''' </summary>
    Public Shared ReadOnly Property TimeSpanAvailableTrialLicense As TimeSpan
        Get
            Dim ts As TimeSpan = New TimeSpan(1, 0, 0, 0)
            Return ts - TimeSpanFromFirstLaunch
        End Get
    End Property
    ''' <summary>
    ''' Accepts a key only if parseProductKey succeeds and every check below passes in order: prefix
    ''' equals ProductCode, a number derived from ProductCode's characters matches, the id matches
    ''' its check digits, issue date plus day count equals the limit date, and the limit date is not
    ''' before today. The first failing check returns False.
    ''' </summary>
    Public Shared Function CheckProductKey(key As String) As Boolean
        Dim productName As String = Nothing
        Dim productName_check As Long = -1
        Dim id As Long = -1
        Dim id_check As Long = -1
        Dim issueDate As DateTime = Nothing
        Dim limitDate As DateTime = Nothing
        Dim limitDays As Integer = -1
        Dim key_check_val As Long = -1

        If parseProductKey(key, productName, productName_check, id, id_check, issueDate, limitDate, limitDays) = False Then
            Return False
        End If

        If productName <> ProductCode OrElse
            ProductCode.Length <> 4 Then
            Return False
        End If

        ' Sum of the character codes of the first three ProductCode characters, times the code of
        ' the fourth; the length test above guarantees the four indexes exist.
        key_check_val = (Asc(ProductCode(0)) + Asc(ProductCode(1)) + Asc(ProductCode(2))) * Asc(ProductCode(3))
        ' The remainder is compared with the two digits parsed from positions 28-29 of the key.
        If (92893 - key_check_val) Mod 87 <> productName_check Then
            Return False
        End If

        ' id has at most six digit characters, so 999999 - id is never negative and the remainder
        ' lies between 0 and 734; it must equal the three digits parsed from positions 21-23.
        If (999999 - id) Mod 735 <> id_check Then
            Return False
        End If

        ' Both dates are whole-day offsets from a midnight base, so this exact DateTime equality
        ' is a comparison of days.
        If issueDate.AddDays(limitDays) <> limitDate Then
            Return False
        End If

        ' A key whose limit date is today still passes; it is rejected from the next day on.
        If limitDate < Date.Today Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Reads fields from fixed character positions of a 32-character key: the product name from
    ''' 0-3, numeric fields from split digit groups, and three fixed marker characters. Outputs are
    ''' reset first, so after a parse failure the ByRef values are only partly filled and the result
    ''' is False.
    ''' </summary>
    Private Shared Function parseProductKey(key As String, ByRef productName As String, ByRef productName_check As Long,
                                ByRef id As Long, ByRef id_check As Long,
                                ByRef issueDate As DateTime, ByRef limitDate As DateTime,
                                ByRef limitDays As Integer) As Boolean
        Dim bolReturn As Boolean = False
        Dim intNum As Integer = -1

        Try
            productName = "XXX"
            productName_check = -1
            id = -1
            id_check = 999
            issueDate = Nothing
            limitDate = Nothing
            limitDays = 1

            ' Substrings are taken before the length test, so a key shorter than 32 characters
            ' throws here and the catch returns False; a longer key parses but then fails the
            ' length test below.
            productName = key.Substring(0, 4)
            productName_check = Integer.Parse(key.Substring(28, 2))
            id = Integer.Parse(key.Substring(18, 3) + key.Substring(5, 3))
            id_check = Integer.Parse(key.Substring(21, 3))

            ' Each date joins two digit groups into a five-digit number, subtracts it from 123456
            ' and adds the result minus 2 as days to the base date. For example, digits 80000 give
            ' 43456, so the date is 43454 days after the base.
            intNum = Integer.Parse(key.Substring(30, 2) + key.Substring(8, 3))
            intNum = 123456 - intNum
            issueDate = New DateTime(1900, 1, 1).AddDays(intNum - 1 - 1)
            intNum = Integer.Parse(key.Substring(16, 2) + key.Substring(24, 3))
            intNum = 123456 - intNum
            limitDate = New DateTime(1900, 1, 1).AddDays(intNum - 1 - 1)
            ' limitDays is 8765 minus the four digits at positions 11-14; CheckProductKey requires
            ' issueDate plus this many days to equal limitDate.
            limitDays = 8765 - Integer.Parse(key.Substring(11, 4))

            ' The markers at positions 4, 15 and 27 sit between the parsed digit groups; together
            ' with those groups they cover all 32 positions.
            If key.Length = 32 AndAlso
                key(4) = "7" AndAlso
                key(15) = "2" AndAlso
                key(27) = "5" Then
                bolReturn = True
            End If

        Catch ex As Exception
            bolReturn = False
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Stores the key and then the flag "1", both under names suffixed with ProductCode; the flag
    ''' is written only if storing the key succeeded, so a failed key write leaves the flag
    ''' unchanged and False is returned.
    ''' </summary>
    Public Shared Function FullLicensed(key As String) As Boolean
        Dim bolReturn As Boolean = False

        Try
            bolReturn = setSettingsInLicenseDB(strFullLicenseKeySettingName + "." + ProductCode, key)
            If bolReturn = True Then
                bolReturn = setSettingsInLicenseDB(strFullyLicensedSettingName + "." + ProductCode, "1")
            End If
        Catch ex As Exception
            bolReturn = False
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Blanks the stored key and sets the flag to "0"; the returned value is the result of the flag
    ''' write.
    ''' </summary>
    Public Shared Function ClearFullLicense() As Boolean
        Dim bolReturn As Boolean = False

        Try
            bolReturn = setSettingsInLicenseDB(strFullLicenseKeySettingName + "." + ProductCode, "")
            bolReturn = setSettingsInLicenseDB(strFullyLicensedSettingName + "." + ProductCode, "0")
        Catch ex As Exception
            bolReturn = False
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Any stored flag other than "0" counts as licensed; a missing row, a Null value or a database
    ''' error falls back to "0" and gives False.
    ''' </summary>
    Public Shared ReadOnly Property FullyLicensed As Boolean
        Get
            Dim strTmp As String = getSettingsInLicenseDB(strFullyLicensedSettingName + "." + ProductCode, "0")
            Return strTmp <> "0"
        End Get
    End Property
    ''' <summary>
    ''' The stored key for the current ProductCode, or an empty string when none is stored or
    ''' reading fails.
    ''' </summary>
    Public Shared ReadOnly Property FullLicenseKey As String
        Get
            Return getSettingsInLicenseDB(strFullLicenseKeySettingName + "." + ProductCode, "")
        End Get
    End Property

    ''' <summary>
    ''' Opens a fresh DBManager on the general database for each call and returns val from the row
    ''' whose nm equals name. If several rows share the name, order by val desc picks the greatest
    ''' val. A missing row, a Null val or any exception returns defVal; the connection is closed in
    ''' Finally.
    ''' </summary>
    Private Shared Function getSettingsInGeneralDB(name As String, Optional defVal As String = Nothing) As String
        Dim db As DBManager = Nothing
        Dim dt As DataTable = Nothing
        Dim strReturn As String = defVal
        Dim sql As String
        Try
            db = New DBManager
            db.DBConnect(DBManager.ConType.Last, LabelPrintDBFilePath, False)

            sql = String.Format("select top 1 val from t_settings where nm='{0}' order by val desc", name)
            ' Any non-negative SelectData result is taken as success here; whether a row came back
            ' is checked separately through dt.
            If db.SelectData(sql, dt) >= 0 Then
                If dt.Rows.Count >= 1 AndAlso Not dt.Rows(0).IsNull("val") Then
                    strReturn = dt.Rows(0)("val")
                End If
            End If
        Catch ex As Exception
            Console.WriteLine("Utilities: getSettingsInGeneralDB (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: getSettingsInGeneralDB (Exception) {0}", ex.StackTrace)
        Finally
            If db IsNot Nothing Then
                db.DBClose()
                db = Nothing
            End If
        End Try
        Return strReturn
    End Function
    ''' <summary>
    ''' Upsert: loads the row chosen the same way as getSettingsInGeneralDB, together with its
    ''' adapter, then either changes val (rewriting nm too) or adds a new row, and writes back
    ''' through DB_Update with that adapter. Returns True only when DB_Update reports success; other
    ''' rows with the same name stay unchanged.
    ''' </summary>
    Private Shared Function setSettingsInGeneralDB(name As String, val As String) As Boolean
        Dim db As DBManager = Nothing
        Dim dt As DataTable = Nothing
        Dim da As OleDb.OleDbDataAdapter = Nothing
        Dim dr As DataRow = Nothing
        Dim bolReturn As Boolean = False
        Dim sql As String

        Try
            db = New DBManager
            db.DBConnect(DBManager.ConType.Last, LabelPrintDBFilePath, False)
            sql = String.Format("select top 1 * from t_settings where nm='{0}' order by val desc", name)
            If db.SelectData(sql, dt, da) >= 0 Then
                If dt.Rows.Count >= 1 Then
                    dt.Rows(0)("nm") = name
                    dt.Rows(0)("val") = val
                    If db.DB_Update(dt, da) Then
                        bolReturn = True
                    End If
                Else
                    dr = dt.NewRow
                    dr("nm") = name
                    dr("val") = val
                    dt.Rows.Add(dr)
                    If db.DB_Update(dt, da) Then
                        bolReturn = True
                    End If
                End If
            End If
            ' Setting db to Nothing after closing keeps the Finally block from closing it a second
            ' time on the normal path.
            db.DBClose()
            db = Nothing
        Catch ex As Exception
            Console.WriteLine("Utilities: setSettingsInGeneralDB (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: setSettingsInGeneralDB (Exception) {0}", ex.StackTrace)
        Finally
            If Not db Is Nothing Then
                db.DBClose()
                db = Nothing
            End If
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Same lookup as getSettingsInGeneralDB but against the license database, opened with True
    ''' instead of False as the third DBConnect argument. Friend scope lets other code in the
    ''' assembly read license settings directly.
    ''' </summary>
    Friend Shared Function getSettingsInLicenseDB(name As String, Optional defVal As String = Nothing) As String
        Dim db As DBManager = Nothing
        Dim dt As DataTable = Nothing
        Dim strReturn As String = defVal
        Dim sql As String
        Try
            db = New DBManager
            db.DBConnect(DBManager.ConType.Last, LabelPrintLicenseDBFilePath, True)

            sql = String.Format("select top 1 val from t_settings where nm='{0}' order by val desc", name)
            If db.SelectData(sql, dt) >= 0 Then
                If dt.Rows.Count >= 1 AndAlso Not dt.Rows(0).IsNull("val") Then
                    strReturn = dt.Rows(0)("val")
                End If
            End If
            db.DBClose()
            db = Nothing
        Catch ex As Exception
            Console.WriteLine("Utilities: getSettings (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: getSettings (Exception) {0}", ex.StackTrace)
        Finally
            If db IsNot Nothing Then
                db.DBClose()
                db = Nothing
            End If
        End Try
        Return strReturn
    End Function
    ''' <summary>
    ''' Same upsert as setSettingsInGeneralDB against the license database; FullLicensed and
    ''' ClearFullLicense write through it.
    ''' </summary>
    Friend Shared Function setSettingsInLicenseDB(name As String, val As String) As Boolean
        Dim db As DBManager = Nothing
        Dim dt As DataTable = Nothing
        Dim da As OleDb.OleDbDataAdapter = Nothing
        Dim dr As DataRow = Nothing
        Dim bolReturn As Boolean = False
        Dim sql As String

        Try
            db = New DBManager
            db.DBConnect(DBManager.ConType.Last, LabelPrintLicenseDBFilePath, True)
            sql = String.Format("select top 1 * from t_settings where nm='{0}' order by val desc", name)
            If db.SelectData(sql, dt, da) >= 0 Then
                If dt.Rows.Count >= 1 Then
                    dt.Rows(0)("nm") = name
                    dt.Rows(0)("val") = val
                    If db.DB_Update(dt, da) Then
                        bolReturn = True
                    End If
                Else
                    dr = dt.NewRow
                    dr("nm") = name
                    dr("val") = val
                    dt.Rows.Add(dr)
                    If db.DB_Update(dt, da) Then
                        bolReturn = True
                    End If
                End If
            End If
            db.DBClose()
            db = Nothing
        Catch ex As Exception
            Console.WriteLine("Utilities: setSettings (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: setSettings (Exception) {0}", ex.StackTrace)
        Finally
            If Not db Is Nothing Then
                db.DBClose()
                db = Nothing
            End If
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Fills the three lookup maps once, before any shared member is first used. Member and
    ''' Material use their own id and name columns, while the type tables share id and nm;
    ''' Tables.Types gets no entry.
    ''' </summary>
    Shared Sub New()
        idNameList.Add(Tables.Member, "member_id")
        idNameList.Add(Tables.Material, "material_id")
        idNameList.Add(Tables.BankType, "id")
        idNameList.Add(Tables.ExpenseType, "id")
        idNameList.Add(Tables.FirmType, "id")
        idNameList.Add(Tables.JobType, "id")
        idNameList.Add(Tables.MaterialType, "id")
        idNameList.Add(Tables.PayDayType, "id")
        idNameList.Add(Tables.Unit, "id")
        idNameList.Add(Tables.WorkType, "id")

        keyNameList.Add(Tables.Member, "member_nm")
        keyNameList.Add(Tables.Material, "material_nm")
        keyNameList.Add(Tables.BankType, "nm")
        keyNameList.Add(Tables.ExpenseType, "nm")
        keyNameList.Add(Tables.FirmType, "nm")
        keyNameList.Add(Tables.JobType, "nm")
        keyNameList.Add(Tables.MaterialType, "nm")
        keyNameList.Add(Tables.PayDayType, "nm")
        keyNameList.Add(Tables.Unit, "nm")
        keyNameList.Add(Tables.WorkType, "nm")

        tableNameList.Add(Tables.Member, "t_member")
        tableNameList.Add(Tables.Material, "material")
        tableNameList.Add(Tables.BankType, "bank_type")
        tableNameList.Add(Tables.ExpenseType, "expense_type")
        tableNameList.Add(Tables.FirmType, "firm_type")
        tableNameList.Add(Tables.JobType, "job_type")
        tableNameList.Add(Tables.MaterialType, "material_type")
        tableNameList.Add(Tables.PayDayType, "pay_day_type")
        tableNameList.Add(Tables.Unit, "unit")
        tableNameList.Add(Tables.WorkType, "work_type")

    End Sub

    ''' <summary>
    ''' Types (2) divides the values used by AddNewItem: values below it are full record tables
    ''' inserted through a DataRow, values above it are id/name type tables inserted with an INSERT
    ''' statement. Renumbering would move tables between these paths.
    ''' </summary>
    Public Enum Tables
        Member = 0
        Material = 1
        Types = 2
        BankType = 3
        ExpenseType = 4
        FirmType = 5
        JobType = 6
        MaterialType = 7
        PayDayType = 8
        Unit = 9
        WorkType = 10
    End Enum

    ''' <summary>
    ''' Numeric values stored in member_type_id; the CheckItemExisiting_* and AddNewMember_*
    ''' wrappers set them.
    ''' </summary>
    Public Enum MemberTypes
        Employee = 1
        Customer = 2
        Subcontracter = 3
        Vendor = 4
        Other = 9999
    End Enum

    Public Enum ReportType
        DailyReport = 0
        WorkerReport = 1
        InOrder = 2
        OsOrder = 3
        CashReport = 4
        ConstrucstionReport = 5
        SubcontractReport = 6
        CashReportAll = 7
        CashReportInOrder = 8
        CasReportOsOrder = 9
        Material = 10
        SalesPlan01 = 11
        SalesPlan02 = 12
        BillRegister = 13
        Bill = 14
    End Enum

    ''' <summary>
    ''' Selects Floor, Ceiling or no change in Round.
    ''' </summary>
    Public Enum mTypeRound
        TypeNone = 0
        TypeFloor = 1
        TypeCeil = 2
    End Enum

    Public Enum mTypeDelete
        TypeNotDelete = 0
        TypeDoDelete = 1
    End Enum

    ''' <summary>
    ''' Looks for rows whose name column equals name, with an extra " and column=value" condition
    ''' for each option. Option values are inserted unquoted, so string values must carry their own
    ''' quotes. dataTable is set to Nothing first and receives the result only when at least one row
    ''' matches. Example: Member, name X, options {member_type_id: "1"} runs select * from t_member
    ''' where member_nm='X'  and member_type_id=1.
    ''' </summary>
    Public Shared Function CheckItemExisiting(objDBM As DBManager, table As Tables, name As String, ByRef dataTable As DataTable, Optional options As Dictionary(Of String, String) = Nothing) As Boolean
        Dim bolReturn As Boolean = False
        Dim dt As DataTable = Nothing
        Dim sbTmp As StringBuilder = Nothing

        dataTable = Nothing

        Try
            sbTmp = New StringBuilder
            If options IsNot Nothing Then
                Dim key As String
                For Each key In options.Keys
                    sbTmp.AppendFormat(" and {0}={1}", key, options(key))
                Next
            End If
            ' Single quotes in name are doubled, so O'Neil is sent as 'O''Neil'. This caller needs
            ' SelectData to return more than 0, while the settings helpers accept 0.
            If objDBM.SelectData(String.Format("select * from {0} where {1}='{2}' {3}", tableNameList(table), keyNameList(table), Replace(name, "'", "''"), sbTmp.ToString), dt) > 0 Then
                If dt IsNot Nothing AndAlso dt.Rows.Count >= 1 Then
                    dataTable = dt
                    bolReturn = True
                End If
            End If
        Catch ex As Exception
            Console.WriteLine("Utilities: CheckItemExisiting (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: CheckItemExisiting (Exception) {0}", ex.StackTrace)
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Inserts a row named name and returns its new id, or 0 on failure. Tables below Types go
    ''' through a DataRow with a default for each listed column, which options may override; tables
    ''' above Types get a plain INSERT with the next id below 9999. Tables.Types takes neither path
    ''' and returns 0.
    ''' </summary>
    Public Shared Function AddNewItem(objDBM As DBManager, table As Tables, name As String, Optional options As Dictionary(Of String, Object) = Nothing) As Integer
        Dim intReturn As Integer = 0
        Dim dt As DataTable = Nothing
        Dim dr As DataRow = Nothing
        Dim iMax As Integer = -1
        Dim iId As Integer = -1
        Dim sql As String = Nothing
        Dim subSql As String = ""
        Dim da As OleDb.OleDbDataAdapter = Nothing


        Try
            If table < Tables.Types Then
                ' Next id is max+1, or 1 for an empty table or a Null max; if this query fails iId
                ' stays -1. Example: a highest member_id of 41 gives 42. iId is the value returned
                ' on success.
                If objDBM.SelectData(String.Format("SELECT max({1}) FROM {0}", tableNameList(table), idNameList(table)), dt, da) >= 0 Then
                    If dt.Rows.Count <= 0 OrElse dt.Rows(0).IsNull(0) Then
                        iId = 1
                    Else
                        iId = dt.Rows(0)(0) + 1
                    End If
                End If
                ' The id<0 filter gives the table's columns and an adapter for this query without
                ' loading rows with non-negative ids; NewRow then has the full schema and
                ' DB_Update inserts it through that adapter.
                If objDBM.SelectData(String.Format("SELECT * FROM {0} where {1}<0", tableNameList(table), idNameList(table)), dt, da) >= 0 Then
                    dr = dt.NewRow
                    dt.Rows.Add(dr)
                    Select Case table
                        Case Tables.Member
                            dr("MEMBER_NM") = name
                            dr("MEMBER_NM_KN") = ""
                            dr("POST_CD1_01") = ""
                            dr("POST_CD1_02") = ""
                            dr("POST_CD2_01") = ""
                            dr("POST_CD2_02") = ""
                            dr("ADR_CITY1") = ""
                            dr("ADR_CITY2") = ""
                            dr("ADR_NUMBER1") = ""
                            dr("ADR_NUMBER2") = ""
                            dr("TEL1") = ""
                            dr("TEL2") = ""
                            dr("TEL3") = ""
                            dr("TEL4") = ""
                            dr("TEL_TYPE1") = 9
                            dr("TEL_TYPE2") = 9
                            dr("TEL_TYPE3") = 9
                            dr("TEL_TYPE4") = 9
                            dr("EMAIL1") = ""
                            dr("EMAIL2") = ""
                            dr("EMAIL3") = ""
                            dr("EMAIL4") = ""
                            dr("EMAIL_TYPE1") = 6
                            dr("EMAIL_TYPE2") = 6
                            dr("EMAIL_TYPE3") = 6
                            dr("EMAIL_TYPE4") = 6
                            dr("BIRTHDAY") = DBNull.Value
                            dr("MEMORIALDAY") = DBNull.Value
                            dr("OPTION_INT_01") = 0
                            dr("OPTION_INT_02") = 0
                            dr("OPTION_INT_03") = 0
                            dr("OPTION_DBL_01") = 0
                            dr("OPTION_DBL_02") = 0
                            dr("OPTION_DBL_03") = 0
                            dr("OPTION_FLT_01") = 0
                            dr("OPTION_FLT_02") = 0
                            dr("OPTION_FLT_03") = 0
                            dr("OPTION_STR_01") = ""
                            dr("OPTION_STR_02") = ""
                            dr("OPTION_STR_03") = ""
                            dr("OPTION_BLN_01") = DBNull.Value
                            dr("OPTION_BLN_02") = DBNull.Value
                            dr("OPTION_DT_01") = DBNull.Value
                            dr("OPTION_DT_02") = DBNull.Value
                            dr("REMARKS1") = ""
                            dr("REMARKS2") = ""
                            dr("DELETED_FLG") = False
                            dr("REGISTER_TIME") = DateTime.Now
                            dr("UPDATE_TIME") = DateTime.Now
                        Case Tables.Material
                            ' 9999 is the id kept out of the type-table sequence by the id<9999
                            ' rule below; it is used here as the default type and unit.
                            dr("MATERIAL_TYPE_ID") = 9999
                            dr("MATERIAL_NM") = name
                            dr("MATERIAL_UNIT_ID") = 9999
                            dr("MATERIAL_COST") = 0
                            dr("PRICE_1") = 0
                            dr("PRICE_2") = 0
                            dr("PRICE_3") = 0
                            dr("PRICE_4") = 0
                            dr("PRICE_5") = 0
                            dr("PRICE_6") = 0
                            dr("PRICE_7") = 0
                            dr("PRICE_8") = 0
                            dr("PRICE_9") = 0
                            dr("PRICE_10") = 0
                            dr("OPTION_INT_01") = 0
                            dr("OPTION_INT_N_01") = DBNull.Value
                            dr("OPTION_FLOAT_01") = 0
                            dr("OPTION_FLOAT_N_01") = DBNull.Value
                            dr("OPTION_TEXT") = ""
                            dr("OPTION_TEXT_N_01") = DBNull.Value
                            dr("REMARKS") = ""
                            dr("DELETED_FLG") = 0
                            dr("REGISTER_TIME") = DateTime.Now
                            dr("UPDATE_TIME") = DateTime.Now
                    End Select
                    ' Options are applied after the defaults, so a caller value replaces any
                    ' default above; a key that is not a column of the table throws and the
                    ' function returns 0.
                    If options IsNot Nothing Then
                        Dim k As String
                        For Each k In options.Keys
                            dr(k) = options(k)
                        Next
                    End If
                    If objDBM.DB_Update(dt, da) Then
                        intReturn = iId
                    End If
                End If
            End If

            If table > Tables.Types Then
                ' 9999 is excluded from the max, so ids run from 1 to 9998. Examples: an empty
                ' table gives 1 and a max of 57 gives 58, while a max of 9998 would give 9999,
                ' fails the test and leaves iMax at -1, so nothing is inserted and 0 is returned.
                If objDBM.SelectData(String.Format("SELECT max(id) FROM {0} where id<9999", tableNameList(table)), dt, da) >= 0 Then
                    If dt.Rows.Count = 0 OrElse dt.Rows(0).IsNull(0) Then
                        iMax = 1
                    Else
                        iId = dt.Rows(0)(0)

                        If iId + 1 < 9999 Then
                            iMax = iId + 1
                        End If
                    End If
                End If
                If iMax <= 0 Then
                    GoTo FUNC_END
                End If
                ' expense_type rows also get an empty remarks column.
                If table = Tables.ExpenseType Then
                    subSql = ", remarks"
                End If

                ' For WorkType with id 3 and name A the statement is insert into work_type (id,nm)
                ' values (3,'A'); ExpenseType adds ,remarks to the column list and ,'' to the
                ' values.
                sql = String.Format("insert into {0} (id,nm{3}) values ({1},'{2}'{4})", tableNameList(table), iMax, Replace(name, "'", "''"), subSql, If(subSql.Length > 0, ",''", ""))
                If objDBM.ExecuteCommand(sql) >= 1 Then
                    intReturn = iMax
                End If
            End If
' Reached both normally and through the GoTo when no id is available; disposes the table and
' adapter from the last query.
FUNC_END:
            If Not IsNothing(dt) Then
                dt.Dispose()
                dt = Nothing
            End If
            If Not IsNothing(da) Then
                da.Dispose()
                da = Nothing
            End If
            If Not IsNothing(dr) Then
                dr = Nothing
            End If

        Catch ex As Exception
            Console.WriteLine("Utilities: AddNewItem (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: AddNewItem (Exception) {0}", ex.StackTrace)
        End Try
        Return intReturn
    End Function
    ''' <summary>
    ''' True when a Member row with this name and the Employee member_type_id exists; the matched
    ''' table is discarded. Stored into the String dictionary, the enum becomes its number, so the
    ''' condition reads member_type_id=1.
    ''' </summary>
    Public Shared Function CheckItemExisiting_Employee(objDBM As DBManager, name As String) As Boolean
        Dim bolReturn As Boolean = False
        Dim dt As DataTable = Nothing
        Dim options As Dictionary(Of String, String) = Nothing

        Try
            options = New Dictionary(Of String, String)
            options("member_type_id") = MemberTypes.Employee
            bolReturn = CheckItemExisiting(objDBM, Tables.Member, name, dt, options)
        Catch ex As Exception
            Console.WriteLine("Utilities: CheckItemExisiting_Employee (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: CheckItemExisiting_Employee (Exception) {0}", ex.StackTrace)
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Same check for Subcontracter, which gives the condition member_type_id=3.
    ''' </summary>
    Public Shared Function CheckItemExisiting_Subcontracter(objDBM As DBManager, name As String) As Boolean
        Dim bolReturn As Boolean = False
        Dim dt As DataTable = Nothing
        Dim options As Dictionary(Of String, String) = Nothing

        Try
            options = New Dictionary(Of String, String)
            options("member_type_id") = MemberTypes.Subcontracter
            bolReturn = CheckItemExisiting(objDBM, Tables.Member, name, dt, options)
        Catch ex As Exception
            Console.WriteLine("Utilities: CheckItemExisiting_Subcontracter (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: CheckItemExisiting_Subcontracter (Exception) {0}", ex.StackTrace)
        End Try
        Return bolReturn
    End Function
    ''' <summary>
    ''' Adds a Member row with member_type_id forced to Employee. The loop overwrites a differently
    ''' cased member_type_id key from the caller, and the assignment after it sets the lower-case
    ''' key, so no caller value can change the type. Keys is copied with ToList so assignments
    ''' inside the loop do not disturb the enumeration. Returns the id from AddNewItem or 0.
    ''' </summary>
    Public Shared Function AddNewMember_Employee(objDBM As DBManager, name As String, Optional options As Dictionary(Of String, Object) = Nothing) As Integer
        Dim intReturn As Integer = 0
        Dim key As String

        Try
            If options Is Nothing Then
                options = New Dictionary(Of String, Object)
            End If
            For Each key In options.Keys.ToList()
                If key.ToLower = "member_type_id" Then
                    options(key) = MemberTypes.Employee
                End If
            Next
            options("member_type_id") = MemberTypes.Employee
            intReturn = AddNewItem(objDBM, Tables.Member, name, options)
        Catch ex As Exception
            Console.WriteLine("Utilities: AddNewMember_Employee (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: AddNewMember_Employee (Exception) {0}", ex.StackTrace)
        End Try
        Return intReturn
    End Function
    ''' <summary>
    ''' Same as AddNewMember_Employee, with Subcontracter as the forced type.
    ''' </summary>
    Public Shared Function AddNewMember_Subcontracter(objDBM As DBManager, name As String, Optional options As Dictionary(Of String, Object) = Nothing) As Integer
        Dim intReturn As Integer = 0
        Dim key As String

        Try
            If options Is Nothing Then
                options = New Dictionary(Of String, Object)
            End If
            For Each key In options.Keys.ToList()
                If key.ToLower = "member_type_id" Then
                    options(key) = MemberTypes.Subcontracter
                End If
            Next
            options("member_type_id") = MemberTypes.Subcontracter
            intReturn = AddNewItem(objDBM, Tables.Member, name, options)
        Catch ex As Exception
            Console.WriteLine("Utilities: AddNewMember_Subcontracter (Exception) {0}", ex.Message)
            Console.WriteLine("Utilities: AddNewMember_Subcontracter (Exception) {0}", ex.StackTrace)
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Built once per instance under the user's Personal folder, with backslashes turned into
    ''' forward slashes and any trailing slash removed.
    ''' </summary>
    Private ReadOnly Property RootDataDirectory() As String
        Get
            If String.IsNullOrEmpty(mstrRootDataDirectory) Then
                mstrRootDataDirectory = String.Format("{0}/工事管理データ", Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)).Replace("\", "/").TrimEnd("/".ToCharArray)
            End If
            Return mstrRootDataDirectory
        End Get
    End Property
    ''' <summary>
    ''' Report subfolder of RootDataDirectory, cached the same way.
    ''' </summary>
    Private ReadOnly Property RootReportDirectory() As String
        Get
            If String.IsNullOrEmpty(mstrRootReportDirectory) Then
                mstrRootReportDirectory = String.Format("{0}/Report", RootDataDirectory)
            End If
            Return mstrRootReportDirectory
        End Get
    End Property
    ''' <summary>
    ''' Reads the database on every access; the default -1 from PrintCurrentPaper means no paper has
    ''' been chosen.
    ''' </summary>
    Public Shared ReadOnly Property PrintPaperSelected As Boolean
        Get
            Return PrintCurrentPaper >= 0
        End Get
    End Property
    ''' <summary>
    ''' Each get and set opens the general database; values are stored as strings and parsed back,
    ''' so a non-numeric stored value makes Integer.Parse throw out of the getter.
    ''' </summary>
    Public Shared Property PrintCurrentPaper As Integer
        Get
            Return Integer.Parse(getSettingsInGeneralDB(strCurrentPaperSettingName, "-1"))
        End Get
        Set(value As Integer)
            setSettingsInGeneralDB(strCurrentPaperSettingName, value.ToString)
        End Set
    End Property
    ''' <summary>
    ''' Counts are clamped to at least 1, so a stored 0 or negative reads as 1; the defaults give 2
    ''' labels across and 6 down.
    ''' </summary>
    Public Shared Property PrintHorizontalCount As Integer
        Get
            Return Math.Max(1, Integer.Parse(getSettingsInGeneralDB(strHorizontalCountSettingName, "2")))
        End Get
        Set(value As Integer)
            setSettingsInGeneralDB(strHorizontalCountSettingName, value.ToString)
        End Set
    End Property
    Public Shared Property PrintVerticalCount As Integer
        Get
            Return Math.Max(1, Integer.Parse(getSettingsInGeneralDB(strVerticalCountSettingName, "6")))
        End Get
        Set(value As Integer)
            setSettingsInGeneralDB(strVerticalCountSettingName, value.ToString)
        End Set
    End Property
    ''' <summary>
    ''' Margins and spaces are Decimal strings written with value.ToString and read with
    ''' Decimal.Parse, both using the current culture; negative values read back as 0.
    ''' </summary>
    Public Shared Property PrintLeftMargin As Decimal
        Get
            Return Math.Max(0, Decimal.Parse(getSettingsInGeneralDB(strLeftMarginSettingName, "18.6")))
        End Get
        Set(value As Decimal)
            setSettingsInGeneralDB(strLeftMarginSettingName, value.ToString)
        End Set
    End Property
    Public Shared Property PrintTopMargin As Decimal
        Get
            Return Math.Max(0, Decimal.Parse(getSettingsInGeneralDB(strTopMarginSettingName, "21.2")))
        End Get
        Set(value As Decimal)
            setSettingsInGeneralDB(strTopMarginSettingName, value.ToString)
        End Set
    End Property
    Public Shared Property PrintRightMargin As Decimal
        Get
            Return Math.Max(0, Decimal.Parse(getSettingsInGeneralDB(strRightMarginSettingName, "18.6")))
        End Get
        Set(value As Decimal)
            setSettingsInGeneralDB(strRightMarginSettingName, value.ToString)
        End Set
    End Property
    Public Shared Property PrintBottomMargin As Decimal
        Get
            Return Math.Max(0, Decimal.Parse(getSettingsInGeneralDB(strBottomMarginSettingName, "21.4")))
        End Get
        Set(value As Decimal)
            setSettingsInGeneralDB(strBottomMarginSettingName, value.ToString)
        End Set
    End Property
    Public Shared Property PrintHorizontalSpace As Decimal
        Get
            Return Math.Max(0, Decimal.Parse(getSettingsInGeneralDB(strHorizontalSpaceSettingName, "0")))
        End Get
        Set(value As Decimal)
            setSettingsInGeneralDB(strHorizontalSpaceSettingName, value.ToString)
        End Set
    End Property
    Public Shared Property PrintVerticalSpace As Decimal
        Get
            Return Math.Max(0, Decimal.Parse(getSettingsInGeneralDB(strVerticalSpaceSettingName, "0")))
        End Get
        Set(value As Decimal)
            setSettingsInGeneralDB(strVerticalSpaceSettingName, value.ToString)
        End Set
    End Property
    ''' <summary>
    ''' The three text properties fall back to the same placeholder text when no value is stored.
    ''' </summary>
    Public Shared Property PrintSpecName As String
        Get
            Return getSettingsInGeneralDB(strSpecNameSettingName, "（未設定）")
        End Get
        Set(value As String)
            setSettingsInGeneralDB(strSpecNameSettingName, value.ToString)
        End Set
    End Property
    Public Shared Property PrintSheetType As String
        Get
            Return getSettingsInGeneralDB(strSheetTypeSettingName, "（未設定）")
        End Get
        Set(value As String)
            setSettingsInGeneralDB(strSheetTypeSettingName, value.ToString)
        End Set
    End Property
    Public Shared Property PrintSheetName As String
        Get
            Return getSettingsInGeneralDB(strSheetNameSettingName, "（未設定）")
        End Get
        Set(value As String)
            setSettingsInGeneralDB(strSheetNameSettingName, value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Writes each instance field of obj's runtime type, public and non-public, with its value to
    ''' the log file and the console; Nothing is ignored and shared fields are left out.
    ''' </summary>
    Public Shared Sub Dump(obj As Object)
        If obj Is Nothing Then
            Return
        End If
        Dim bindAttr As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim fds As Reflection.FieldInfo() = obj.GetType.GetFields(bindAttr)
        Dim fd As Reflection.FieldInfo

        Logging.WriteLine("Utilities::Dump() start")
        Console.WriteLine("Utilities::Dump() start")

        For Each fd In fds
            ' Name and value are passed as format arguments, so braces inside a field value do not
            ' affect the formatting.
            Logging.WriteLine("Name : {0}, Value : {1}", fd.Name, fd.GetValue(obj))
            Console.WriteLine("Name : {0}, Value : {1}", fd.Name, fd.GetValue(obj))
        Next
        Logging.WriteLine("Utilities::Dump() end")
        Console.WriteLine("Utilities::Dump() end")

    End Sub

    ''' <summary>
    ''' TypeFloor rounds toward negative infinity and TypeCeil toward positive infinity, so -2.5
    ''' gives -3 and -2; TypeNone returns val unchanged.
    ''' </summary>
    Public Shared Function Round(val As Decimal, roundType As mTypeRound) As Decimal
        If roundType = mTypeRound.TypeFloor Then
            Return System.Math.Floor(val)
        ElseIf roundType = mTypeRound.TypeCeil Then
            Return System.Math.Ceiling(val)
        End If
        Return val
    End Function


    <DllImportAttribute("user32.dll")> _
    Private Shared Function GetDC(ByVal hwnd As IntPtr) As IntPtr
    End Function
    <DllImportAttribute("user32.dll")> _
    Private Shared Function ReleaseDC(ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As Boolean
    End Function
    <DllImportAttribute("gdi32.dll")> _
    Private Shared Function GetDeviceCaps(ByVal hdc As IntPtr, ByVal nIndex As Integer) As Integer
    End Function
    ''' <summary>
    ''' Index values for GetDeviceCaps: screen width and height in pixels, and logical pixels per
    ''' inch across and down.
    ''' </summary>
    Private Const HORZRES As Integer = 8
    Private Const VERTRES As Integer = 10

    Private Const LOGPIXELSX As Integer = 88
    Private Const LOGPIXELSY As Integer = 90

    ''' <summary>
    ''' Returns the horizontal logical DPI of the device context for the form's window; reading
    ''' Handle creates the window if needed. The DC is released with the same window handle it came
    ''' from.
    ''' </summary>
    Public Shared Function GetDisplayDPI(targetForm As Form) As Integer
        Dim dc As IntPtr = GetDC(targetForm.Handle)
        Dim wscr As Integer = GetDeviceCaps(dc, HORZRES)
        Dim hscr As Integer = GetDeviceCaps(dc, VERTRES)
        Dim dpix As Integer = GetDeviceCaps(dc, LOGPIXELSX)
        Dim dpiy As Integer = GetDeviceCaps(dc, LOGPIXELSY)

        ReleaseDC(targetForm.Handle, dc)

        Return dpix
    End Function

    ''' <summary>
    ''' File logger used by the class; the path is chosen on the first write unless FilePath was
    ''' assigned before.
    ''' </summary>
    Public Class Logging
        Private Shared mFilePath As String = Nothing
        Public Shared Property FilePath As String
            Get
                Return mFilePath
            End Get
            Set(value As String)
                mFilePath = value
            End Set
        End Property
        ''' <summary>
        ''' Appends one timestamped line. message is first wrapped as "[time] message" and that text
        ''' is then the format string for args, so {0}-style placeholders in message take the args.
        ''' If writing fails, the line goes to the console tagged #LOGERR# together with the log
        ''' path.
        ''' </summary>
        Public Shared Sub WriteLine(message As String, ByVal ParamArray args As Object())
            Try
                If FilePath Is Nothing Then
                    ' Relative to the process's current directory at the time of the first write.
                    FilePath = String.Format("{0}/{1}", IO.Directory.GetCurrentDirectory(), "system.log")
                End If
                Using writer As New System.IO.StreamWriter(mFilePath, True)
                    writer.WriteLine(String.Format("[{0}] {1}", DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss.fffffff"), message), args)
                    writer.Close()
                End Using
            Catch ex As Exception
                Console.WriteLine(String.Format(String.Format("#LOGERR# [{0}] {1}, {2}", DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss.fffffff"), message, mFilePath), args))
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' Mutex held for single-instance detection; set only when this process created it.
    ''' </summary>
    Private Shared mutexForOnlyOneApp As Threading.Mutex = Nothing
    ''' <summary>
    ''' Releases any lock this process holds, then tries to create and own the named mutex. If
    ''' another process already holds the name, bCreatedNew is False, nothing is stored and the
    ''' method returns False; True means this call created and owns it.
    ''' </summary>
    Public Shared Function GetLockForOnlyOneApp() As Boolean
        Dim m As Threading.Mutex = Nothing
        Dim bCreatedNew As Boolean = False

        FreeLockForOnlyOneApp()

        m = New Threading.Mutex(True, "DravanexLabelCreator", bCreatedNew)
        If m IsNot Nothing AndAlso bCreatedNew Then
            mutexForOnlyOneApp = m
        End If
        Return mutexForOnlyOneApp IsNot Nothing
    End Function

    ''' <summary>
    ''' ReleaseMutex must run on the thread that acquired the mutex in GetLockForOnlyOneApp;
    ''' clearing the field makes a second call do nothing.
    ''' </summary>
    Public Shared Sub FreeLockForOnlyOneApp()
        If mutexForOnlyOneApp IsNot Nothing Then
            mutexForOnlyOneApp.ReleaseMutex()
            mutexForOnlyOneApp = Nothing
        End If
    End Sub
End Class
