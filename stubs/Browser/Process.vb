' Stand-in for the web browser off Windows: Mono's Process.Start cannot open a URL here (it throws
' Win32Exception, "Cannot find the specified file", even with xdg-utils) and this machine has no
' browser. A web address given to Process.Start is written to the console and the log instead of
' shown; nothing is fetched. Anything else goes on to System.Diagnostics.Process. The class sits in
' the project's root namespace, so the project's unqualified "Process" finds it before the imported
' System.Diagnostics one. Only the members the program calls are here.
Friend Class Process
    Private ReadOnly mProcess As Global.System.Diagnostics.Process

    Private Sub New(process As Global.System.Diagnostics.Process)
        mProcess = process
    End Sub

    ''' <summary>
    ''' A web address gives Nothing, as Process.Start does when no new process was started.
    ''' </summary>
    Public Shared Function Start(fileName As String) As Process
        If fileName.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse fileName.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
            Console.WriteLine("Process.Start: no web browser here, page not shown: [{0}]", fileName)
            Utilities.Logging.WriteLine("Process.Start: no web browser here, page not shown: [{0}]", fileName)
            Return Nothing
        End If
        Return New Process(Global.System.Diagnostics.Process.Start(fileName))
    End Function

    Public Shared Function Start(fileName As String, arguments As String) As Process
        Return New Process(Global.System.Diagnostics.Process.Start(fileName, arguments))
    End Function

    Public Sub WaitForExit()
        mProcess.WaitForExit()
    End Sub

    Public Sub Dispose()
        mProcess.Dispose()
    End Sub
End Class
