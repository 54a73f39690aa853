' Decides at startup whether the application may run, and releases its one-instance lock at
' shutdown. Check_Startup handles the Startup event and runs its checks in a fixed order: the
' one-instance lock, the database files, a test connection, and then the licence. Any failure sets
' e.Cancel, so the main form is never created. EnsureDBFileExisting sets DBManager.strDBPath
' before Check_DB_Connection tries Jet, then ACE, and finally runs the ACE installer. During that
' install a progress form runs on its own thread, and the shared fields threadProgress and
' frmProgress link that thread to the startup thread.
Imports System.Threading
Imports System.IO

Namespace My
    Partial Friend Class MyApplication
        Public Sub New()
            ' Windows authentication mode makes the framework set the current principal from the
            ' Windows account that runs the process.
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' The framework's single-instance handling is turned off because Check_Startup
            ' enforces one instance with Utilities.GetLockForOnlyOneApp, and Application_Shutdown
            ' releases that lock.
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            ' The application ends when frmMain closes, even if other forms are still open.
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            ' frmMain is created only if Check_Startup left e.Cancel unset.
            Me.MainForm = My.Forms.frmMain
        End Sub

        Private ReadOnly Property BaseLabelHTMLPath As String
            Get
                Dim s As String = (System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData))
                Return String.Format("{0}\LabelPrintInfo\LabelHelp", s)
            End Get
        End Property

        ''' <summary>
        ''' The startup thread writes these fields and the progress thread reads them, so they are
        ''' Shared.
        ''' </summary>
        Private Shared threadProgress As Thread = Nothing
        Private Shared frmProgress As frmProgress = Nothing

        Private Sub Application_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            ' Releases the lock that Check_Startup took through Utilities.GetLockForOnlyOneApp.
            Utilities.FreeLockForOnlyOneApp()
        End Sub

        Private Sub Check_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim s As String = Nothing
            Dim t As Thread = Nothing
            Dim u As String = Nothing


            ' The format places two CRLF pairs as a visible gap in the log before each new run.
            Utilities.Logging.WriteLine("{0}{0}", vbCrLf, vbCrLf)
            Utilities.Logging.WriteLine("MyApplication.Check_Startup: starts...")
            Try
                ' When another instance already holds the lock, this one brings that instance
                ' forward, shows a message and cancels its own startup.
                If Not Utilities.GetLockForOnlyOneApp() Then
                    Utilities.BringToFront()
                    MessageBox.Show("既に起動しています。", Utilities.SoftwareName)
                    e.Cancel = True
                    Return
                End If

                Utilities.Logging.WriteLine("MyApplication.Check_Startup: call EnsureDBFileExisting()")
                ' This must run first because it creates the database files and sets
                ' DBManager.strDBPath, which the connection test below relies on.
                If Not EnsureDBFileExisting() Then
                    Utilities.Logging.WriteLine("MyApplication.Check_Startup: failed to EnsureDBFileExisting()")
                    Utilities.BringToFront()
                    MessageBox.Show("利用できない環境です", Utilities.SoftwareName)
                    e.Cancel = True
                    Return
                End If
                Utilities.Logging.WriteLine("MyApplication.Check_Startup: succeeded to EnsureDBFileExisting()")

                Utilities.Logging.WriteLine("MyApplication.Check_Startup: call Check_DB_Connection()")
                ' A false result means no provider could open the database, even after the ACE
                ' install attempt.
                If Not Check_DB_Connection() Then
                    Utilities.Logging.WriteLine("MyApplication.Check_Startup: failed to Check_DB_Connection()")
                    Utilities.BringToFront()
                    MessageBox.Show("この環境ではご利用頂けません", Utilities.SoftwareName)
                    e.Cancel = True
                    Return
                End If
                Utilities.Logging.WriteLine("MyApplication.Check_Startup: succeeded to Check_DB_Connection()")

                Utilities.BringToFront()
                Utilities.Logging.WriteLine("MyApplication.Check_Startup: check if FullyCreated or not.")
                ' A full licence skips every trial and key check, and the main form opens.
                If Utilities.FullyLicensed Then
                    Utilities.Logging.WriteLine("MyApplication.Check_Startup: FullyCreated.")
                    Return
                End If
                Utilities.Logging.WriteLine("MyApplication.Check_Startup: Not FullyCreated.")
                Utilities.Logging.WriteLine("MyApplication.Check_Startup: check if available TrialLicense or not.")
                If Check_TrialLicense() Then
                    Utilities.Logging.WriteLine("MyApplication.Check_Startup: TrialLicense is available.")
                    ' The product page opens on a separate thread, so the message box below does
                    ' not wait for Process.Start to finish.
                    t = New Thread(Sub()
                                       Process.Start("http://www.vendor.example/label/products2.html")
                                   End Sub)
                    t.Start()
                    ' u is the note added to every trial message saying that the product page
                    ' opens at each start until the licence is activated.
                    u = vbCrLf & vbCrLf & "お試し期間中は、起動時に製品情報ページを表示しています。" & vbCrLf & _
                        "ライセンス認証後は表示されません。"
                    ' Utilities.FirstLaunch was set by Check_TrialLicense just before this point.
                    ' On a first launch with no help folder yet, the message also mentions the
                    ' initial setup.
                    If Utilities.FirstLaunch Then
                        If Not Directory.Exists(BaseLabelHTMLPath) Then
                            ' The remaining days are rounded up, so 2.1 days left shows as 3 and
                            ' 0.2 days shows as 1.
                            MessageBox.Show(String.Format("初めてのご利用ありがとうございます。お試し期間は残り {0} 日です。" & vbCrLf & vbCrLf & _
                                                          "初期設定の後 ラベルクリエイターが起動します。" & u, Math.Ceiling(Utilities.TimeSpanAvailableTrialLicense.TotalDays)), _
                                            Utilities.SoftwareName)
                        Else
                            MessageBox.Show(String.Format("初めてのご利用ありがとうございます。お試し期間は残り {0} 日です。" & u, Math.Ceiling(Utilities.TimeSpanAvailableTrialLicense.TotalDays)), _
                                            Utilities.SoftwareName)
                        End If
                    Else
                        MessageBox.Show(String.Format("ご利用ありがとうございます。お試し期間は残り {0} 日です。" & u, Math.Ceiling(Utilities.TimeSpanAvailableTrialLicense.TotalDays)), _
                                        Utilities.SoftwareName)
                    End If
                    ' During the trial, startup continues to the main form.
                    Return
                End If

                Utilities.Logging.WriteLine("MyApplication.Check_Startup: TrialLicense is NOT available.")
                ' The trial is over, so startup continues only if the entered key passes both
                ' checks.
                s = InputBox("ご利用ありがとうございます。試用期間を過ぎました。" & vbCrLf & vbCrLf & _
                             "継続してご利用頂ける場合は、ライセンスキーをご購入ください。" & vbCrLf & vbCrLf & _
                             "ライセンスキーを入力してください", " ")
                ' AndAlso means FullLicensed is called only for a key that CheckProductKey
                ' accepted.
                If Utilities.CheckProductKey(s) AndAlso Utilities.FullLicensed(s) Then
                    MessageBox.Show("製品ライセンスが認証されました。ご利用ありがとうございます。" & vbCrLf & vbCrLf & Utilities.FullLicenseKey, Utilities.SoftwareName)
                Else
                    MessageBox.Show("製品ライセンスが正しく認証されませんでした。入力内容をご確認下さい。", Utilities.SoftwareName)
                    ' A rejected key ends the application. The user can enter a key again at the
                    ' next launch.
                    e.Cancel = True
                End If

            Catch ex As Exception
                Utilities.Logging.WriteLine("MyApplication.Check_Startup: ended. exception: message: [{0}]", ex.Message)
                Utilities.Logging.WriteLine("MyApplication.Check_Startup: ended. exception: trace: [{0}]", ex.StackTrace)
                ' Any unexpected error during the checks cancels startup, and the cause appears
                ' only in the log.
                e.Cancel = True
                Return
            End Try
            ' Reached only after the key-entry branch, whether or not the key was accepted; every
            ' other path returns earlier.
            Utilities.Logging.WriteLine("MyApplication.Check_Startup: finished. start LabelPrint application.")
        End Sub

#Region "Startup Ensure DB File"
        'make database files from the template if they are missing, and point DBManager at the database.
        Private Function EnsureDBFileExisting() As Boolean
            ' Returns True only when both database files exist and the database path is set.
            Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: starts...")
            Dim reti As Boolean = False

            Try
                ' The licence database is made from the same template (it holds t_settings). An
                ' existing file is never overwritten. UnzipResource creates LabelPrintInfoPath.
                For Each dbName As String In {Utilities.cstrDbName, Utilities.cstrLicenseDbName}
                    If Not File.Exists(Utilities.LabelPrintInfoPath & dbName) Then
                        Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: create [{0}] from the template.", Utilities.LabelPrintInfoPath & dbName)
                        If Not Utilities.UnzipResource(Utilities.LabelPrintInfoPath, dbName, My.Resources.MemberForLabel) Then
                            ' Exit Try leaves reti False, so startup is cancelled. The Finally
                            ' block still logs.
                            Exit Try
                        End If
                    End If
                Next

                ' Every DBConnect(Last, Nothing, ...) of the forms opens this file.
                DBManager.strDBPath = Utilities.LabelPrintDBFilePath
                ' Set last, so an exception anywhere above leaves the result False.
                reti = True
            Catch ex As Exception
                Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: ended. exception: message: [{0}]", ex.Message)
                Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: ended. exception: trace: [{0}]", ex.StackTrace)
                Console.WriteLine("MyApplication.Startup: {0}", ex.Message)
                Console.WriteLine("MyApplication.Startup: {0}", ex.StackTrace)
            Finally
                Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: try-finally.")
            End Try

            Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: ended, ret: [{0}].", reti)
            Return reti
        End Function
#End Region

#Region "Startup Check Trial License"
        ''' <summary>
        ''' The full setting name adds the product code, so each product keeps its own first-launch
        ''' record in the shared licence database.
        ''' </summary>
        Private Shared strFirstLaunchSettingName As String = "product.license.firstlaunch"
        ''' <summary>
        ''' Stored and parsed with InvariantCulture, so "/" and ":" stay literal and the text
        ''' round-trips whatever the user's regional settings are.
        ''' </summary>
        Private Const cstrFirstLaunchFormat As String = "yyyy/MM/dd HH:mm:ss"

        'record the first launch in the licence database, and check the trial period from it.
        Private Function Check_TrialLicense() As Boolean
            Utilities.Logging.WriteLine("MyApplication.Check_TrialLicense: starts...")
            Dim reti As Boolean = False
            ' For a ProductCode of "X" the key is "product.license.firstlaunch.X".
            Dim name As String = strFirstLaunchSettingName + "." + Utilities.ProductCode
            Dim strFirstLaunch As String = Nothing

            Try
                ' An empty string, the default passed here, means no first launch has been
                ' recorded yet.
                strFirstLaunch = Utilities.getSettingsInLicenseDB(name, "")
                If strFirstLaunch = "" Then
                    ' First launch: the trial runs from now. A start whose date cannot be
                    ' recorded gets no trial.
                    Utilities.FirstLaunch = True
                    ' This value is what later trial-period calculations measure from.
                    Utilities.FirstLaunchDateTime = DateTime.Now
                    If Not Utilities.setSettingsInLicenseDB(name, Utilities.FirstLaunchDateTime.ToString(cstrFirstLaunchFormat, Globalization.CultureInfo.InvariantCulture)) Then
                        Exit Try
                    End If
                Else
                    ' A value that is not a date throws, and the Catch leaves the trial over.
                    Utilities.FirstLaunch = False
                    Utilities.FirstLaunchDateTime = DateTime.ParseExact(strFirstLaunch, cstrFirstLaunchFormat, Globalization.CultureInfo.InvariantCulture)
                End If
                ' The stored or new first-launch time is logged before the trial test.
                Utilities.Logging.WriteLine("MyApplication.Check_TrialLicense: first launch [{0}].", Utilities.FirstLaunchDateTime)

                ' A first launch later than now (clock turned back) leaves no trial either.
                reti = Utilities.TimeSpanFromFirstLaunch >= TimeSpan.Zero AndAlso Utilities.TimeSpanAvailableTrialLicense > TimeSpan.Zero
            Catch ex As Exception
                ' Errors are only logged, and reti stays False, which Check_Startup treats as an
                ' expired trial.
                Utilities.Logging.WriteLine("MyApplication.Check_TrialLicense: ended. exception: message: [{0}]", ex.Message)
                Utilities.Logging.WriteLine("MyApplication.Check_TrialLicense: ended. exception: trace: [{0}]", ex.StackTrace)
            End Try

            Utilities.Logging.WriteLine("MyApplication.Check_TrialLicense: ended, ret: [{0}].", reti)
            Return reti
        End Function
#End Region

#Region "Startup Check DB Connection"
        'make database connection and create ACE component if necessary.
        Private Function Check_DB_Connection() As Boolean
            ' Returns True as soon as any provider connects. The connection is only a probe, and
            ' Finally closes it.
            Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: starts...")
            Dim mngdb As DBManager = Nothing
            Dim reti As Boolean = False
            Dim thisasm As Reflection.Assembly = Nothing
            Dim thisfi As System.IO.FileInfo = Nothing
            ' The installer is looked for next to the entry assembly, not on the path.
            Dim acecom As String = "AccessDatabaseEngine_X64.exe"
            Dim acepath As String = Nothing
            Dim proc As Process = Nothing

            Try
                Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: starts(2)...")
                'try to make database connection
                Console.WriteLine("MyApplication.Startup: Check DB Connection.")

                mngdb = New DBManager
                Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: try to connect to mdb by Jet.")
                ' The Nothing argument and the provider type tell DBConnect which engine to try.
                ' Jet is tried first, and ACE only when Jet fails.
                If mngdb.DBConnect(DBManager.ConType.Jet, Nothing, False) Then
                    Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: succeeded to connect to mdb by Jet.")
                    Console.WriteLine("MyApplication.Startup: Use Jet Connection.")
                    ' Return inside Try still runs Finally, so the progress form is closed and the
                    ' probe connection is released.
                    Return True
                Else
                    Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: failed to connect to mdb by Jet.")
                    Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: try to connect to mdb by ACE.")
                    If mngdb.DBConnect(DBManager.ConType.ACE, Nothing, False) Then
                        Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: succeeded to connect to mdb by ACE.")
                        Console.WriteLine("MyApplication.Startup: Use ACE Connection.")
                        Return True
                    Else
                        Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: failed to connect to mdb by ACE.")
                        'copy ace engine component and execute it.
                        startProgressDialog()
                        'try to install ace component
                        Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: prepare to install ACE component.")
                        Console.WriteLine("MyApplication.Startup: Prepare to Install ACE Component.")
                        thisasm = Reflection.Assembly.GetEntryAssembly
                        thisfi = New System.IO.FileInfo(thisasm.Location)
                        acepath = thisfi.Directory.FullName & "\" & acecom
                        Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: check ACE component existing [{0}].", File.Exists(acepath))
                        Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: start to install ACE component path [{0}].", acepath)
                        Console.WriteLine("MyApplication.Startup: Install ACE Component [{0}].", acepath)
                        ' The "/passive" switch is passed to the installer. A missing file makes
                        ' Process.Start throw, and the Catch block gives False.
                        proc = Process.Start(acepath, "/passive")
                        proc.WaitForExit()
                        proc.Dispose()
                        Console.WriteLine("MyApplication.Startup: Installed ACE Component.")
                        ' Sets the bar to full before the pause and retry.
                        progressDialogComplete()
                        ' The retry waits 3 seconds after the installer exits.
                        Thread.Sleep(3000)

                        'retry to make database connection
                        Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: retry to connect to mdb by ACE.")
                        ' ACE is retried only once. A second failure falls through to Return
                        ' False.
                        If mngdb.DBConnect(DBManager.ConType.ACE, Nothing, False) Then
                            Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: succeeded to connect to mdb by ACE.")
                            Console.WriteLine("MyApplication.Startup: Use ACE Connection.")
                            Return True
                        End If
                        Utilities.Logging.WriteLine("MyApplication.Check_DB_Connection: failed to connect to mdb by ACE.")
                    End If
                End If
            Catch ex As Exception
                Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: ended. exception: message: [{0}]", ex.Message)
                Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: ended. exception: trace: [{0}]", ex.StackTrace)
                Console.WriteLine("MyApplication.Startup: {0}", ex.Message)
                Console.WriteLine("MyApplication.Startup: {0}", ex.StackTrace)
            Finally
                Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: try-finally.")
                ' Safe to call even when the progress form was never started, because it does
                ' nothing while frmProgress is Nothing.
                progressDialogClose()

                If mngdb IsNot Nothing Then
                    mngdb.DBClose()
                    mngdb = Nothing
                End If
            End Try

            Utilities.Logging.WriteLine("MyApplication.EnsureDBFileExisting: ended, ret: [{0}].", False)
            ' Reached only when no connection succeeded or an exception was caught.
            Return False
        End Function
#End Region

#Region "ProgressDialog"
        Private Shared Sub startProgressDialog()
            ' Only the first call starts the thread, because threadProgress is never reset.
            If threadProgress Is Nothing Then
                threadProgress = New Thread(New ThreadStart(AddressOf progressDialogStart))
                threadProgress.Start()

                ' The calling thread waits, checking every 500 ms, until the form's handle exists;
                ' Invoke on the form needs that handle. DoEvents keeps this thread's messages
                ' flowing meanwhile.
                While frmProgress Is Nothing OrElse Not frmProgress.IsHandleCreated
                    Thread.Sleep(500)
                    My.Application.DoEvents()
                End While
            End If
        End Sub

        ''' <summary>
        ''' Runs on the progress thread, which owns frmProgress. That is why other threads reach the
        ''' form only through Invoke.
        ''' </summary>
        Private Shared Sub progressDialogStart()
            If frmProgress Is Nothing Then
                Try
                    frmProgress = New frmProgress
                    frmProgress.Show()

                    ' The loop has no exit of its own; only an exception leaves it. Each pass sets
                    ' 5 of 100, then pumps messages 60 times at 50 ms, about 3 seconds.
                    While True
                        frmProgress.Progress(5, 100)
                        For i As Integer = 1 To 60
                            My.Application.DoEvents()
                            Thread.Sleep(50)
                        Next
                    End While
                Catch ex As Exception
                    Console.WriteLine("MyApplication.progressDialogStart: {0}", ex.StackTrace)
                    Console.WriteLine("MyApplication.progressDialogStart: {0}", ex.Message)
                End Try
            End If
        End Sub

        Private Shared Sub progressDialogComplete()
            ' Invoke moves the update onto the thread that created the form. Any exception is
            ' logged there, not raised to the installer code.
            If frmProgress IsNot Nothing AndAlso frmProgress.Created Then
                frmProgress.Invoke(New System.Action(Sub()
                                                         Try
                                                             frmProgress.Progress(100, 100)
                                                             My.Application.DoEvents()
                                                         Catch ex As Exception
                                                             Console.WriteLine("MyApplication.progressDialogClose: {0}", ex.StackTrace)
                                                             Console.WriteLine("MyApplication.progressDialogClose: {0}", ex.Message)
                                                         End Try
                                                     End Sub))
            End If
        End Sub

        Private Shared Sub progressDialogClose()
            My.Application.DoEvents()
            ' When the form exists but is not yet created, this thread waits for its handle so
            ' that the Invoke below can reach it.
            If frmProgress IsNot Nothing AndAlso Not frmProgress.Created Then
                While frmProgress Is Nothing OrElse Not frmProgress.IsHandleCreated
                    Thread.Sleep(500)
                End While
            End If

            ' Close runs on the form's own thread. Clearing frmProgress then lets a later
            ' progressDialogComplete or progressDialogClose skip the form.
            If frmProgress IsNot Nothing AndAlso frmProgress.Created Then
                frmProgress.Invoke(New System.Action(Sub()
                                                         Try
                                                             frmProgress.Close()
                                                         Catch ex As Exception
                                                             Console.WriteLine("MyApplication.progressDialogClose: {0}", ex.StackTrace)
                                                             Console.WriteLine("MyApplication.progressDialogClose: {0}", ex.Message)
                                                         End Try
                                                     End Sub))
                frmProgress = Nothing
            End If
        End Sub
#End Region
    End Class
End Namespace
