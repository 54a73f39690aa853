' Stand-in for System.Threading.Mutex off Windows, where Mono keeps a named mutex inside one
' process (a second process is told createdNew = True): the named mutex is a lock on the file
' <temp folder>/<name>.<user>.lock, which every process sees (FileStream.Lock, a record lock that
' the system drops when the process ends). Only the members the program calls are here.
Namespace Global.System.Threading
    Public Class Mutex
        ' Names held in this process: a second lock on the same file from one process would not fail.
        Private Shared ReadOnly heldNames As New Collections.Generic.HashSet(Of String)
        Private ReadOnly mName As String
        Private mLockFile As IO.FileStream

        ''' <summary>
        ''' The program asks with initiallyOwned True: createdNew True means this process now owns it.
        ''' </summary>
        Public Sub New(initiallyOwned As Boolean, name As String, ByRef createdNew As Boolean)
            mName = name
            createdNew = False
            SyncLock heldNames
                If heldNames.Contains(name) Then Return
                Dim fs As New IO.FileStream(IO.Path.Combine(IO.Path.GetTempPath(), name & "." & Environment.UserName & ".lock"), IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
                Try
                    fs.Lock(0, 1)
                Catch ex As IO.IOException
                    ' Held by another process.
                    fs.Dispose()
                    Return
                End Try
                mLockFile = fs
                heldNames.Add(name)
                createdNew = True
            End SyncLock
        End Sub

        Public Sub ReleaseMutex()
            SyncLock heldNames
                mLockFile.Dispose()
                mLockFile = Nothing
                heldNames.Remove(mName)
            End SyncLock
        End Sub
    End Class
End Namespace
