' Writes audit rows into the TRANSACTION_LOG and USER_LOG tables through one connection. A blank
' result from Insert or ExecuteSql counts as success, and any other text counts as failure. Single
' quotes in logged values are doubled before they are embedded in the insert values. A failed
' single-statement log triggers CreateLogTables, which creates both tables for Access and ODBC
' connections.
Option Explicit On

Imports cynedex.Core


Public Class WadLogging

    Dim tConnection As DB_Connection

    ''' <summary>
    ''' Sets bLog on the passed connection object itself, so the flag holds for every other holder
    ''' of that connection.
    ''' </summary>
    Sub New(ByVal tConnection As DB_Connection)
        Me.tConnection = tConnection
        tConnection.bLog = True
    End Sub

    ''' <summary>
    ''' Uses "NN" as the old-values text when none is given.
    ''' </summary>
    Public Function WriteLog(ByRef sSql As String) As Boolean
        Return WriteLog(sSql, "NN")
    End Function

    ''' <summary>
    ''' Both parameters are ByRef: a Nothing argument becomes "" in the caller's variable, and a
    ''' blank sOldValues becomes "-" there too.
    ''' </summary>
    Public Function WriteLog(ByRef sSql As String, ByRef sOldValues As String) As Boolean
        If sSql Is Nothing Then sSql = ""
        If sOldValues Is Nothing Then sOldValues = ""
        Using dbTable As New Database(tConnection, "TRANSACTION_LOG")
            If String.IsNullOrWhiteSpace(sOldValues) Then sOldValues = "-"
            ' Quotes are doubled, so O'Neil is stored from 'O''Neil'. An empty return from Insert
            ' means success.
            Dim bSuccess As Boolean = String.IsNullOrWhiteSpace(dbTable.Insert("[SQL], OLD_VALUES", "'" & sSql.Replace("'", "''") & "','" & sOldValues.Replace("'", "''") & "'", False))
            If bSuccess = True Then
                Return True
            End If
        End Using
        ' Runs after dbTable is released. The failed row is not retried, so the caller gets False
        ' even when the tables are created here.
        CreateLogTables()
        Return False
    End Function

    ''' <summary>
    ''' Build InsertSql but don't execute but log
    ''' </summary>
    ''' <returns>Insert sql to be executed</returns>
    Public Function BuildLogSql(ByRef sSql As String, ByRef sOldValues As String) As String
        If sSql Is Nothing Then sSql = ""
        If sOldValues Is Nothing Then sOldValues = ""
        Dim sInsertSql As String = ""
        Using dbTable As New Database(tConnection, "TRANSACTION_LOG")
            If String.IsNullOrWhiteSpace(sOldValues) Then sOldValues = "-"
            sInsertSql = dbTable.Insert("[SQL], OLD_VALUES", "'" & sSql.Replace("'", "''") & "','" & sOldValues.Replace("'", "''") & "'", True)
        End Using
        Return sInsertSql
    End Function

    ''' <summary>
    ''' An empty array returns True. A Nothing element throws from Replace and is not caught here.
    ''' Results are concatenated, so one failed insert makes the whole call False, and no table
    ''' creation is attempted.
    ''' </summary>
    Public Function WriteLog(ByRef asSql() As String) As Boolean
        If asSql Is Nothing Then
            Return False
        End If
        Dim sRes As String = ""
        Using dbTable As New Database(tConnection, "TRANSACTION_LOG")
            For Each sSql As String In asSql
                sRes &= dbTable.Insert("[SQL]", "'" & sSql.Replace("'", "''") & "'", False)
            Next
        End Using
        If String.IsNullOrWhiteSpace(sRes) Then
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' Log user operations
    ''' </summary>
    Public Function WriteUserLog(ByVal sUser As String, ByVal nState As Integer) As Boolean
        Dim sRes As String = ""
        Dim sCols As String = "[USER_NAME], WIN_USER_NAME, COMPUTER_NAME, USER_ROLL"
        ' The computer name is embedded without quote doubling, and nState goes in as a bare
        ' number.
        Dim sVals As String = "'" & Replace(sUser, "'", "''") & "','" & Replace(SystemInformation.UserName, "'", "''") & "','" & SystemInformation.ComputerName & "'," & nState.ToString & " "
        Using dbTable As New Database(tConnection, "USER_LOG")
            ' The statement is first only built and logged to TRANSACTION_LOG with "NN" as old
            ' values, then executed. The log write's result does not affect the return value.
            Dim sInsSql As String = dbTable.Insert(sCols, sVals, True)
            WriteLog(sInsSql)
            sRes = dbTable.Insert(sCols, sVals, False)
        End Using
        If String.IsNullOrWhiteSpace(sRes) Then
            Return True
        Else
            Return False
        End If
    End Function


    Public Function CreateLogTables() As Boolean
        Using dbTable As New Database(tConnection, "TRANSACTION_LOG")
            ' Tables are created only for Access and ODBC; any other database type returns False
            ' without executing anything.
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Or tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC Then
                Dim sSql As String = "CREATE TABLE TRANSACTION_LOG( [SQL] memo NULL, OLD_VALUES memo NULL, DATE_ADDED datetime NULL, DATE_UPDATED datetime NULL, "
                sSql &= "USER_ADDED varchar(104) NULL, USER_UPDATED varchar(104) NULL, ROW_ID AUTOINCREMENT PRIMARY KEY); "
                Dim sRes As String = dbTable.ExecuteSql(sSql)
                sSql = "CREATE TABLE USER_LOG( USER_NAME varchar(104) NULL, WIN_USER_NAME varchar(104) NULL, COMPUTER_NAME varchar(104) NULL, "
                sSql &= "USER_ROLL integer NULL, DATE_ADDED datetime NULL, DATE_UPDATED datetime NULL, USER_ADDED varchar(104) NULL, "
                sSql &= "USER_UPDATED varchar(104) NULL, ROW_ID AUTOINCREMENT PRIMARY KEY ); "
                ' Both results are joined, so True needs both CREATE statements to succeed. One
                ' that fails, for instance because the table exists, makes the result False.
                sRes &= dbTable.ExecuteSql(sSql)
                If String.IsNullOrWhiteSpace(sRes) Then
                    Return True
                End If
            End If
        End Using
        Return False
    End Function
End Class
