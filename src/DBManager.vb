' Wraps one OLE DB connection per instance to a database file and runs queries, commands and
' adapter updates over it. DBConnect builds the connection string from the startup folder, the
' shared strDBPath or a per-call path, and records the provider type in a shared field so later
' calls can reconnect with it. Each query method first calls GetDBState(True), which can reopen
' the connection on demand. Instances with a connection opened by DBConnect are kept in a shared
' list so DBCloseAll can reach them. Errors are written to the console and reported as -1, 0 or
' False instead of being thrown.
Imports System
Imports System.Data
Imports System.Data.OleDb

Public Class DBManager

    Public Shared Property strDBPath As String
    ''' <summary>
    ''' Shared by all instances and changed only inside DBConnect; while it is Unknown, GetDBState
    ''' never auto-connects.
    ''' </summary>
    Private Shared conTypeLast As ConType = ConType.Unknown
    ''' <summary>
    ''' Last means reuse the recorded type. Only ACE switches to the ACE 12.0 provider; Jet and
    ''' Unknown both produce the Jet 4.0 string.
    ''' </summary>
    Public Enum ConType
        Unknown = 0
        Last = 1
        Jet = 2
        ACE = 3
    End Enum
    ''' <summary>
    ''' Holds the instances whose connection DBConnect opened and DBClose has not yet closed, so
    ''' DBCloseAll can close them without the callers' references.
    ''' </summary>
    Private Shared lstDBManagers As List(Of DBManager) = New List(Of DBManager)
    Private mobjConnection As OleDbConnection
    ''' <summary>
    ''' The leading backslash lets it be appended straight to the startup folder, and the trailing
    ''' semicolon ends the Data Source part of the connection string.
    ''' </summary>
    Public Const cstrDbName As String = "\MemberForLabel.mdb;"

    Private Shared Sub addDBManager(ByVal dbManager As DBManager)
        If (dbManager Is Nothing) Then Exit Sub

        If (lstDBManagers Is Nothing) Then lstDBManagers = New List(Of DBManager)
        ' The Contains check keeps each instance in the list once, even when the same instance
        ' reconnects several times.
        If (lstDBManagers.Contains(dbManager) = False) Then lstDBManagers.Add(dbManager)
    End Sub
    Private Shared Sub delDBManager(ByVal dbManager As DBManager)
        If (dbManager Is Nothing) Then Exit Sub

        If (lstDBManagers Is Nothing) Then lstDBManagers = New List(Of DBManager)
        If (lstDBManagers.Contains(dbManager)) Then lstDBManagers.Remove(dbManager)
    End Sub

    Public Shared Function DBCloseAll() As Boolean
        DBCloseAll = True
        If (lstDBManagers Is Nothing) Then Exit Function
        ' Runs backwards because each successful DBClose removes its instance from the list. With
        ' three entries, removing index 2 leaves index 1 still valid for the next pass. The first
        ' instance whose DBClose returns False ends the loop, and entries before it stay open and
        ' listed.
        For i As Integer = (lstDBManagers.Count - 1) To 0 Step -1
            If (lstDBManagers(i) Is Nothing) Then Continue For
            If (lstDBManagers(i).DBClose = False) Then
                DBCloseAll = False
                Exit For
            End If
        Next i
    End Function

    ''' <summary>
    ''' Returns True only when the connection object exists and is Open. An object that exists but
    ''' is closed gives False without a reconnect. Auto-connect happens only when the object is
    ''' Nothing and DBConnect has recorded a type.
    ''' </summary>
    Public Function GetDBState(Optional ByVal autoConnect As Boolean = True) As Boolean
        Dim objEx As Exception
        GetDBState = False
        Try
            If (mobjConnection Is Nothing = False) Then
                If (mobjConnection.State = ConnectionState.Open) Then GetDBState = True
            ElseIf (autoConnect = True And conTypeLast <> ConType.Unknown) Then
                ' Passing force True makes DBConnect skip its own open check and go straight to
                ' opening.
                GetDBState = DBConnect(ConType.Last, Nothing, True)
            End If
        Catch objEx
            Console.WriteLine("DBManager.GetDBState: Get State Error. {0}", objEx.Message)
            GetDBState = False
        Finally
        End Try
    End Function
    Public Function DBConnect(Optional ByVal type As ConType = ConType.Last, Optional ByVal specDBPath As String = Nothing, Optional ByVal force As Boolean = False) As Boolean
        Dim strDB As String
        Dim strCon As String
        Dim objEx As Exception

        DBConnect = False
        Try
            ' With force False an already open connection is kept. With force True, AndAlso skips
            ' the check and a new connection is always opened.
            If (force = False AndAlso GetDBState(False) = True) = False Then
                ' Last resolves to the recorded type, and any other value, even Unknown,
                ' overwrites the record. Passing Unknown explicitly therefore turns auto-connect
                ' off.
                If (type = ConType.Last) Then
                    type = conTypeLast
                Else
                    conTypeLast = type
                End If

                ' specDBPath takes precedence over strDBPath, which takes precedence over the
                ' startup folder. Each path gets a trailing semicolon so the Data Source part is
                ' ended the same way.
                strDB = Application.StartupPath & cstrDbName
                If (String.IsNullOrEmpty(strDBPath) = False) Then strDB = strDBPath & ";"
                If (String.IsNullOrEmpty(specDBPath) = False) Then strDB = specDBPath & ";"
                strCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDB

                If (type = ConType.ACE) Then
                    strCon = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strDB
                End If

                ' Disposing the old object first means a forced reconnect does not leave the
                ' previous connection behind.
                If (mobjConnection Is Nothing = False) Then mobjConnection.Dispose()
                mobjConnection = New OleDbConnection(strCon)
                mobjConnection.Open()

                Console.WriteLine("DBManager.DBConnect: Connection Opened.")
                ' The instance is registered only after Open succeeds, so a failed open never
                ' enters the list.
                addDBManager(Me)
            End If

            ' The result is read from the connection state, so a connection that was kept open
            ' also returns True.
            DBConnect = GetDBState(False)
        Catch objEx
            ' Clearing the field resets the instance to the state in which GetDBState(True) will
            ' try to connect again.
            If (mobjConnection Is Nothing = False) Then
                mobjConnection.Close()
                mobjConnection.Close()
                mobjConnection.Dispose()
                mobjConnection = Nothing
            End If
            Console.WriteLine("DBManager.DBConnect: Connection Open Error. {0}", objEx.Message)
            DBConnect = False
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Returns True only if an open connection was closed; a connection that is Nothing or already
    ''' closed gives False and the instance stays in the list. The Finally disposes and clears any
    ''' connection object in every case, so a later GetDBState(True) can auto-connect.
    ''' </summary>
    Public Function DBClose() As Boolean
        Dim objEx As Exception

        DBClose = False
        Try
            If (mobjConnection Is Nothing) Then Exit Function
            If (mobjConnection.State = ConnectionState.Open) Then
                mobjConnection.Close()
                Console.WriteLine("DBManager.DBClose: Connection Closed.")
                delDBManager(Me)
                DBClose = True
            End If
        Catch objEx
            Console.WriteLine("DBManager.DBClose: Connection Close Error. {0}", objEx.Message)
            DBClose = False
        Finally
            If (mobjConnection Is Nothing = False) Then
                mobjConnection.Dispose()
                mobjConnection = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the query produced a reader with rows. A query with no rows still
    ''' hands back the open reader through the ByRef parameter but returns False, and the caller
    ''' must close that reader in both cases.
    ''' </summary>
    Public Function ExecuteDataReader(ByVal strSelectSQL As String, ByRef reader As OleDbDataReader) As Boolean
        Dim dbCmd As OleDbCommand = Nothing
        Dim objEx As Exception

        ExecuteDataReader = False
        Try
            If (GetDBState(True)) Then
                ExecuteDataReader = True
                dbCmd = New OleDbCommand(strSelectSQL, Me.mobjConnection)
                reader = dbCmd.ExecuteReader()
                If (reader.HasRows = False) Then ExecuteDataReader = False
            End If
        Catch objEx
            Console.WriteLine("ExecuteDataReader: {0}", objEx.Message)
            Console.WriteLine("ExecuteDataReader: {0}", objEx.StackTrace)
            Console.WriteLine("ExecuteDataReader: {0}", strSelectSQL)
        Finally
            If (IsNothing(dbCmd) = False) Then
                dbCmd.Dispose()
                dbCmd = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs one statement inside its own transaction and returns ExecuteNonQuery's affected-row
    ''' count. It returns -1 when no connection can be obtained, and it rolls back when an error
    ''' occurs. The statement arrives as an Object and is converted with CStr.
    ''' </summary>
    Public Function ExecuteCommand(ByVal strSQL As Object) As Integer
        Dim objEx As Exception
        Dim myCommand As OleDbCommand = Nothing
        Dim myTrans As OleDbTransaction = Nothing

        ExecuteCommand = -1
        Try
            If (GetDBState(True)) Then
                myCommand = New OleDbCommand(CStr(strSQL), mobjConnection)
                myTrans = mobjConnection.BeginTransaction
                myCommand.Transaction = myTrans
                myCommand.Connection = mobjConnection
                ExecuteCommand = myCommand.ExecuteNonQuery()

                myTrans.Commit()
            End If
        Catch objEx
            Console.WriteLine("ExecuteCommand: {0}", objEx.Message)
            Console.WriteLine("ExecuteCommand: {0}", objEx.StackTrace)
            Console.WriteLine("ExecuteCommand: {0}", strSQL)
            If (IsNothing(myTrans) = False) Then
                myTrans.Rollback()
                myTrans.Dispose()
                myTrans = Nothing
            End If
        Finally
            If (IsNothing(myCommand) = False) Then
                myCommand.Dispose()
                myCommand = Nothing
            End If
        End Try
        ExecuteCommand = ExecuteCommand
    End Function

    ''' <summary>
    ''' Replaces the caller's table only once a connection is available. It returns Fill's row
    ''' count, or -1 when it is not connected or an error occurs. The adapter is not kept.
    ''' </summary>
    Public Function SelectData(ByVal strSelectSQL As String, ByRef objDataTable As DataTable) As Integer
        Dim objDataAdapter As OleDbDataAdapter
        Dim objEx As Exception
        Dim objCmd As OleDbCommand

        SelectData = -1
        Try
            If (GetDBState(True) = True) Then
                objDataTable = New DataTable
                objCmd = New OleDbCommand(strSelectSQL, mobjConnection)
                objDataAdapter = New OleDbDataAdapter(objCmd)
                SelectData = objDataAdapter.Fill(objDataTable)
            End If
        Catch objEx
            Console.WriteLine("SelectData 1: {0}", objEx.Message)
            Console.WriteLine("SelectData 1: {0}", objEx.StackTrace)
            Console.WriteLine("SelectData 1: {0}", strSelectSQL)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Hands the adapter back so the caller can later pass it, together with the same table, to
    ''' DB_Update.
    ''' </summary>
    Public Function SelectData(ByVal strSelectSQL As String, ByRef objDataTable As DataTable, ByRef objDataAdapter As OleDbDataAdapter) As Integer
        Dim objEx As Exception
        Dim objCmd As OleDbCommand

        SelectData = -1
        Try
            If (GetDBState(True) = True) Then
                objDataTable = New DataTable
                objCmd = New OleDbCommand(strSelectSQL, mobjConnection)
                objDataAdapter = New OleDbDataAdapter(objCmd)
                SelectData = objDataAdapter.Fill(objDataTable)
            End If
        Catch objEx
            Console.WriteLine("SelectData 2: {0}", objEx.Message)
            Console.WriteLine("SelectData 2: {0}", objEx.StackTrace)
            Console.WriteLine("SelectData 2: {0}", strSelectSQL)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Fills a fresh DataSet under the given table name and hands back the adapter so the data can
    ''' be written back later.
    ''' </summary>
    Public Function SelectData(ByVal strSelectSQL As String, ByRef objDataSet As DataSet, ByVal tableNM As String, ByRef objDataAdapter As OleDbDataAdapter) As Integer
        Dim objEx As Exception
        Dim objCmd As OleDbCommand

        SelectData = -1
        Try
            If (GetDBState(True) = True) Then
                objDataSet = New DataSet
                objCmd = New OleDbCommand(strSelectSQL, mobjConnection)
                objDataAdapter = New OleDbDataAdapter(objCmd)
                SelectData = objDataAdapter.Fill(objDataSet, tableNM)
            End If
        Catch objEx
            Console.WriteLine("SelectData 3: {0}", objEx.Message)
            Console.WriteLine("SelectData 3: {0}", objEx.StackTrace)
            Console.WriteLine("SelectData 3: {0}", strSelectSQL)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' OleDbCommandBuilder derives the insert, update and delete commands from the adapter's select
    ''' command, and Update then writes the table's pending row changes. The Finally also runs after
    ''' the early Return False. It disposes the adapter and sets the caller's variable to Nothing,
    ''' so each adapter serves one call, and the caller must fill again with SelectData before the
    ''' next update.
    ''' </summary>
    Public Function DB_Update(ByRef objDataTable As DataTable, ByRef objDataAdapter As OleDbDataAdapter) As Boolean
        Dim objEx As Exception
        Dim objCmdBuilder As OleDbCommandBuilder = Nothing
        Try
            If (GetDBState(True) = False) Then Return False

            objCmdBuilder = New OleDbCommandBuilder(objDataAdapter)
            objDataAdapter.InsertCommand = objCmdBuilder.GetInsertCommand
            objDataAdapter.UpdateCommand = objCmdBuilder.GetUpdateCommand
            objDataAdapter.DeleteCommand = objCmdBuilder.GetDeleteCommand
            objDataAdapter.Update(objDataTable)

            Return True
        Catch objEx
            Console.WriteLine("DB_Update: {0}", objEx.Message)
            Console.WriteLine("DB_Update: {0}", objEx.StackTrace)
            Return False
        Finally
            If (IsNothing(objDataAdapter) = False) Then
                objDataAdapter.Dispose()
                objDataAdapter = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Uses mobjConnection as it is, without GetDBState, so nothing reconnects here. If the
    ''' connection is Nothing, Fill throws and the function returns the Integer default of 0. A
    ''' non-blank sql replaces the generated MAX query.
    ''' </summary>
    Public Function GetMaxValue(ByVal tblName As String, ByVal colName As String, Optional ByVal sql As String = "") As Integer
        Dim objCmd As OleDbCommand
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDT As DataTable
        Dim exm As Exception
        Dim strSql As String

        If (Trim(sql) <> "") Then
            strSql = sql
        Else
            strSql = "SELECT MAX(" & colName & ") FROM " & tblName
        End If

        objCmd = New OleDbCommand(strSql, mobjConnection)
        objDT = New DataTable()
        objDataAdapter = New OleDbDataAdapter(objCmd)
        Try
            objDataAdapter.Fill(objDT)
            If (objDT.Rows.Count = 1) Then
                ' MAX over an empty table yields one row holding NULL, so an empty table returns
                ' 1. Any row count other than 1 returns -1.
                If (objDT.Rows(0)(0) Is DBNull.Value) Then
                    GetMaxValue = 1
                Else
                    ' A value such as 42 passes through "42" and becomes 42. A value that cannot
                    ' be converted throws into the Catch, and the function returns 0.
                    GetMaxValue = CInt(objDT.Rows(0)(0).ToString)
                End If
            Else
                GetMaxValue = -1
            End If
        Catch exm
            Console.WriteLine("GetMaxValue: {0}", exm.Message)
            Console.WriteLine("GetMaxValue: {0}", exm.StackTrace)
        Finally
            If (IsNothing(objDataAdapter) = False) Then
                objDataAdapter.Dispose()
                objDataAdapter = Nothing
            End If
            If (IsNothing(objDT) = False) Then
                objDT.Dispose()
                objDT = Nothing
            End If
        End Try
    End Function
End Class
