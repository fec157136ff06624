Imports Microsoft.Win32
Partial Public Class Database
    Implements IDisposable    'For dispose

#Region "Declarations"

    'For dispose

#End Region


    ''' <summary>
    ''' Execute Sql Command with SqlParam for binary data
    ''' </summary>
    ''' <param name="sSqlCommand">Sql Command</param>
    ''' <param name="sSqlParam">Sql parameter for binary data</param>
    ''' <param name="asSqlParamBinaryData">Binary data to be bound with the SQL command</param>
    ''' <returns>If command success return "", else return error</returns>
    ''' <remarks>Does not work with access database. Valid only if sSqlCommand is "update" or "insert into".</remarks>
    Public Function ExecuteSqlCommandBinaryData(ByVal sSqlCommand As String, _
                                                ByVal sSqlParam As String, _
                                                ByVal asSqlParamBinaryData() As Byte) As String

        Dim sError As String
        sError = ""
        nDatabaseType = tConnection.nDatabaseTypeIndex

        Try
            'the objects
            Select Case nDatabaseType 'select database type
                Case eDatabaseType.DB_SQL_SERVER  'DB_SQL_SERVER
                    Dim oConnSql As New SqlClient.SqlConnection(ConnectionString())         'create connection
                    Dim oCommSql As New SqlClient.SqlCommand          'create command
                    Dim oParamSql As New SqlClient.SqlParameter(sSqlParam, asSqlParamBinaryData)
                    'Add SqlParam
                    'Find asembly 
                    'AppDomain.CurrentDomain.GetAssemblies - get all assemblies loaded
                    'Search for the location of System.Data.SQLiteslot in them
                    'The existing assembly may be loaded with other version and this may create problem
                    'bHoldConnection
                    'bHoldConnection = True - Store the DB connectios and uses the same
                    For Each oAsm As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies
                        If Not oAsm.IsDynamic AndAlso oAsm.Location.ToLower = sSQLite.ToLower Then
                            Exit For
                        End If
                    Next
                    'Specify command timeout
                    oCommSql.CommandTimeout = nCommandTimeout
                    If Not dbDataSet Is Nothing Then
                        dbDataSet.Clear()     'clear the data
                    End If
                    If bHoldConnection = False Then
                        'Open connection each time (default)
                        oConnSql.Open()               'open connection
                    ElseIf bHoldConnection = True AndAlso oConnection Is Nothing Then
                        oConnSql.Open()
                        oConnection = oConnSql
                    Else   'bHoldConnection = True AndAlso not Nothing
                        oConnSql = oConnection
                    End If
                    oCommSql.Connection = oConnSql 'set the connection
                    oCommSql.CommandText = sSqlCommand 'set the command
                    oParamSql.DbType = DbType.Binary
                    oCommSql.Parameters.Add(oParamSql)
                    oCommSql.ExecuteNonQuery()    'execute the command
                    If bHoldConnection = False Then
                        oConnSql.Dispose()
                    End If
                Case eDatabaseType.DB_SQLITE 'DB_SQLITE
                    'Find asembly Or Create new one;
                    'If found then use the same. If Not created it for Each query...
                    Dim oAsm As Reflection.Assembly = Nothing
                    For Each asm As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies
                        If Not asm.IsDynamic AndAlso asm.Location.ToLower = sSQLite.ToLower Then
                            oAsm = asm
                            Exit For
                        End If
                    Next
                    If oAsm Is Nothing Then
                        oAsm = Reflection.Assembly.LoadFrom(sSQLite)
                    End If
                    'Find asembly 
                    'AppDomain.CurrentDomain.GetAssemblies - get all assemblies loaded
                    'Search for the location of System.Data.SQLiteslot in them
                    'The existing assembly may be loaded with other version and this may create problem
                    'bHoldConnection
                    'bHoldConnection = True - Store the DB connectios and uses the same
                    Dim oConnSqlite As Object = Activator.CreateInstance(oAsm.GetType("System.Data.SQLite.SQLiteConnection"), _
                                                                         New Object() {ConnectionString()})

                    Dim oCommSqlite As Object = Activator.CreateInstance(oAsm.GetType("System.Data.SQLite.SQLiteCommand"))
                    Dim oParamSql As Object = Activator.CreateInstance(oAsm.GetType("System.Data.SQLite.SQLiteParameter"), _
                                                                       New Object() {sSqlParam, asSqlParamBinaryData})

                    oCommSqlite.GetType().InvokeMember("CommandTimeout", Reflection.BindingFlags.SetProperty, _
                                                   Nothing, oCommSqlite, _
                                                   New Object() {nCommandTimeout})


                    If dbDataSet IsNot Nothing Then
                        dbDataSet.Clear()     'clear the data
                    End If

                    If bHoldConnection = False Then
                        'Open connection each time (default)
                        oConnSqlite.GetType().InvokeMember("Open", Reflection.BindingFlags.InvokeMethod, _
                                                           Nothing, oConnSqlite, Nothing)   'open connection


                    ElseIf bHoldConnection = True AndAlso oConnection Is Nothing Then
                        oConnSqlite.GetType().InvokeMember("Open", Reflection.BindingFlags.InvokeMethod, _
                                                           Nothing, oConnSqlite, Nothing)   'open connection
                        oConnection = oConnSqlite
                    Else   'bHoldConnection = True AndAlso not Nothing
                        oConnSqlite = oConnection
                    End If

                    oCommSqlite.GetType().InvokeMember("Connection", Reflection.BindingFlags.SetProperty, _
                                                       Nothing, oCommSqlite, _
                                                       New Object() {oConnSqlite}) 'set the connection
                    oCommSqlite.GetType().InvokeMember("CommandText", Reflection.BindingFlags.SetProperty, _
                                                       Nothing, oCommSqlite, _
                                                       New Object() {sSqlCommand}) 'set the command

                    oParamSql.GetType().InvokeMember("DbType", Reflection.BindingFlags.SetProperty, _
                                                     Nothing, oParamSql, _
                                                     New Object() {DbType.Binary}) 'set the parameter type


                    Dim oParam As Object = oCommSqlite.GetType().InvokeMember("Parameters", Reflection.BindingFlags.GetProperty, _
                                                     Nothing, oCommSqlite, Nothing)
                    oParam.GetType().InvokeMember("Add", Reflection.BindingFlags.InvokeMethod, _
                                                  Nothing, oParam, _
                                                  New Object() {oParamSql})

                    oCommSqlite.GetType().InvokeMember("ExecuteNonQuery", Reflection.BindingFlags.InvokeMethod, _
                                                       Nothing, oCommSqlite, Nothing)   'execute the command

                    If bHoldConnection = False Then
                        oConnSqlite.GetType().InvokeMember("Dispose", Reflection.BindingFlags.InvokeMethod, _
                                                       Nothing, oConnSqlite, Nothing)   'dispose the connection
                    End If

            End Select
        Catch ex As Exception
            If tConnection.bErrorLog Then
                Using oErrLog As New Log(LogFile, 1, True)
                    oErrLog.WriteLog(ex.Message, 1)
                End Using
            End If
            sLastError = ex.Message
            Return ex.Message
        End Try

        If tConnection.bErrorLog AndAlso Not String.IsNullOrEmpty(sError) Then
            Using oErrLog As New Log(LogFile, 1, True)
                oErrLog.WriteLog(sError, 1)
            End Using
        End If
        sLastError = sError
        Return sError
    End Function
    ''' <summary>
    ''' Execute Sql Command with SqlParam for binary data
    ''' </summary>
    ''' <param name="asSqlCommand">Sql Command</param>
    ''' <param name="sSqlParam">Sql parameter for binary data</param>
    ''' <param name="colSqlParamBinaryData">Binary data to be bound with the SQL command</param>
    ''' <returns>If command success return "", else return error</returns>
    ''' <remarks>Does not work with access database. Valid only if sSqlCommand is "update" or "insert into".</remarks>
    Public Function ExecuteSqlCommandBinaryData(ByVal asSqlCommand() As String, _
                                                ByVal sSqlParam As String, _
                                                ByVal colSqlParamBinaryData As List(Of Object)) As String

        Dim sError As String
        sError = ""
        nDatabaseType = tConnection.nDatabaseTypeIndex

        Try

            'the objects
            Select Case nDatabaseType 'select database type
                Case eDatabaseType.DB_SQL_SERVER  'DB_SQL_SERVER
                    Dim oConnSql As New SqlClient.SqlConnection(ConnectionString())         'create connection
                    Dim oCommSql As New SqlClient.SqlCommand          'create command
                    Dim oTransSql As SqlClient.SqlTransaction = Nothing 'create transaction
                    'bHoldConnection
                    'bHoldConnection = True - Store the DB connectios and uses the same

                    For i As Integer = 0 To asSqlCommand.Length - 1

                        Dim oParamSql As New SqlClient.SqlParameter(sSqlParam, CType(colSqlParamBinaryData(i), Byte()))

                        'Specify command timeout
                        oCommSql.CommandTimeout = nCommandTimeout
                        If dbDataSet IsNot Nothing Then
                            dbDataSet.Clear()     'clear the data
                        End If
                        If bHoldConnection = False Then
                            'Open connection once for the whole batch (default)
                            If i = 0 Then oConnSql.Open()               'open connection


                        ElseIf bHoldConnection = True AndAlso oConnection Is Nothing Then
                            oConnSql.Open()
                            oConnection = oConnSql
                        Else   'bHoldConnection = True AndAlso not Nothing
                            oConnSql = oConnection
                        End If

                        If i = 0 Then
                            oTransSql = oConnSql.BeginTransaction
                            oCommSql.Transaction = oTransSql
                        End If

                        oCommSql.Connection = oConnSql 'set the connection
                        oCommSql.CommandText = asSqlCommand(i) 'set the command
                        oParamSql.DbType = DbType.Binary
                        oCommSql.Parameters.Clear()   'only the parameter of this command
                        oCommSql.Parameters.Add(oParamSql)
                        Try
                            oCommSql.ExecuteNonQuery()    'execute the command
                        Catch
                            oTransSql.Rollback()    'no open transaction is left on the connection
                            Throw
                        End Try
                    Next

                    Try
                        oTransSql.Commit()
                    Catch ex As Exception
                        sError &= ex.Message
                    End Try
                    If bHoldConnection = False Then
                        oConnSql.Dispose()
                    End If
                Case eDatabaseType.DB_SQLITE 'DB_SQLITE
                    'Find asembly Or Create new one;
                    'If found then use the same. If Not created it for Each query...
                    Dim oAsm As Reflection.Assembly = Nothing
                    For Each asm As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies
                        If Not asm.IsDynamic AndAlso asm.Location.ToLower = sSQLite.ToLower Then
                            oAsm = asm
                            Exit For
                        End If
                    Next
                    If oAsm Is Nothing Then
                        oAsm = Reflection.Assembly.LoadFrom(sSQLite)
                    End If
                    'Find asembly 
                    'AppDomain.CurrentDomain.GetAssemblies - get all assemblies loaded
                    'Search for the location of System.Data.SQLiteslot in them
                    'The existing assembly may be loaded with other version and this may create problem
                    'bHoldConnection
                    'bHoldConnection = True - Store the DB connectios and uses the same
                    Dim oConnSqlite As Object = Activator.CreateInstance(oAsm.GetType("System.Data.SQLite.SQLiteConnection"), _
                                                                         New Object() {ConnectionString()})



                    Dim oCommSqlite As Object = Activator.CreateInstance(oAsm.GetType("System.Data.SQLite.SQLiteCommand"))
                    Dim oParamSql_args As Object() = New Object(1) {}
                    Dim oParamSql_type As Type = oAsm.GetType("System.Data.SQLite.SQLiteParameter")
                    'Transaction
                    Dim oTransSqlite As Object = Nothing
                    For i As Integer = 0 To asSqlCommand.Length - 1
                        oParamSql_args(0) = sSqlParam
                        oParamSql_args(1) = CType(colSqlParamBinaryData(i), Byte())
                        Dim oParamSql As Object = Activator.CreateInstance(oParamSql_type, oParamSql_args)

                        oCommSqlite.GetType().InvokeMember("CommandTimeout", Reflection.BindingFlags.SetProperty, _
                                                       Nothing, oCommSqlite, _
                                                       New Object() {nCommandTimeout})

                        If dbDataSet IsNot Nothing Then
                            dbDataSet.Clear()     'clear the data
                        End If

                        If bHoldConnection = False Then
                            'Open connection once for the whole batch (default)
                            If i = 0 Then oConnSqlite.GetType().InvokeMember("Open", Reflection.BindingFlags.InvokeMethod, _
                                                           Nothing, oConnSqlite, Nothing)   'open connection


                        ElseIf bHoldConnection = True AndAlso oConnection Is Nothing Then
                            oConnSqlite.GetType().InvokeMember("Open", Reflection.BindingFlags.InvokeMethod, _
                                                           Nothing, oConnSqlite, Nothing)   'open connection
                            oConnection = oConnSqlite
                        Else   'bHoldConnection = True AndAlso not Nothing
                            oConnSqlite = oConnection
                        End If

                        If i = 0 Then
                            oTransSqlite = oConnSqlite.GetType().InvokeMember("BeginTransaction", Reflection.BindingFlags.InvokeMethod, _
                                                           Nothing, oConnSqlite, Nothing)
                            oCommSqlite.GetType().InvokeMember("Transaction", Reflection.BindingFlags.SetProperty, _
                                                       Nothing, oCommSqlite, _
                                                       New Object() {oTransSqlite})
                        End If


                        oCommSqlite.GetType().InvokeMember("Connection", Reflection.BindingFlags.SetProperty, _
                                                           Nothing, oCommSqlite, _
                                                           New Object() {oConnSqlite}) 'set the connection
                        oCommSqlite.GetType().InvokeMember("CommandText", Reflection.BindingFlags.SetProperty, _
                                                           Nothing, oCommSqlite, _
                                                           New Object() {asSqlCommand(i)}) 'set the command

                        oParamSql.GetType().InvokeMember("DbType", Reflection.BindingFlags.SetProperty, _
                                                         Nothing, oParamSql, _
                                                         New Object() {DbType.Binary}) 'set the parameter type


                        Dim oParam As Object = oCommSqlite.GetType().InvokeMember("Parameters", Reflection.BindingFlags.GetProperty, _
                                                         Nothing, oCommSqlite, Nothing)
                        oParam.GetType().InvokeMember("Add", Reflection.BindingFlags.InvokeMethod, _
                                                      Nothing, oParam, _
                                                      New Object() {oParamSql})

                        Try
                            oCommSqlite.GetType().InvokeMember("ExecuteNonQuery", Reflection.BindingFlags.InvokeMethod, _
                                                               Nothing, oCommSqlite, Nothing)   'execute the command
                        Catch
                            oTransSqlite.GetType().InvokeMember("Rollback", Reflection.BindingFlags.InvokeMethod, _
                                                                Nothing, oTransSqlite, Nothing)   'no open transaction is left on the connection
                            Throw
                        End Try
                    Next
                    Try
                        oTransSqlite.GetType().InvokeMember("Commit", Reflection.BindingFlags.InvokeMethod, _
                                                           Nothing, oTransSqlite, Nothing)   'commit the transaction
                    Catch ex As Exception
                        sError &= ex.Message
                    End Try
                    If bHoldConnection = False Then
                        oConnSqlite.GetType().InvokeMember("Dispose", Reflection.BindingFlags.InvokeMethod, _
                                                       Nothing, oConnSqlite, Nothing)   'dispose the connection
                    End If


            End Select
        Catch ex As Exception

            If tConnection.bErrorLog Then
                Using oErrLog As New Log(LogFile, 1, True)
                    oErrLog.WriteLog(ex.Message, 1)
                End Using
            End If
            sLastError = ex.Message
            Return ex.Message
        End Try

        If tConnection.bErrorLog AndAlso Not String.IsNullOrEmpty(sError) Then
            Using oErrLog As New Log(LogFile, 1, True)
                oErrLog.WriteLog(sError, 1)
            End Using
        End If
        sLastError = sError
        Return sError
    End Function
    ''' <summary>
    ''' Add DataTable object to database DataSet
    ''' </summary>
    ''' <param name="oTable">A DataTable object</param>
    ''' <returns>If success, return "" else return error message</returns>
    ''' <remarks></remarks>
    Public Function AddDataTable(ByVal oTable As DataTable) As String
        Try
            dbDataSet.Tables.Add(oTable)
        Catch ex As Exception
            If tConnection.bErrorLog Then
                Using oErrLog As New Log(LogFile, 1, True)
                    oErrLog.WriteLog(ex.Message, 1)
                End Using
            End If
            sLastError = ex.Message
            Return ex.Message
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Remove table from database
    ''' </summary>
    ''' <param name="nIndex">Index of the table in the database</param>
    ''' <returns>If success, return "" else return error message</returns>
    ''' <remarks></remarks>
    Public Function RemoveTable(ByVal nIndex As Integer) As String
        Try
            dbDataSet.Tables.RemoveAt(nIndex)
        Catch ex As Exception
            If tConnection.bErrorLog Then
                Using oErrLog As New Log(LogFile, 1, True)
                    oErrLog.WriteLog(ex.Message, 1)
                End Using
            End If
            sLastError = ex.Message
            Return ex.Message
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Remove table from database.
    ''' </summary>
    ''' <param name="sTableName">Name of the table in the database</param>
    ''' <returns>If success, return "" else return error message</returns>
    ''' <remarks></remarks>
    Public Function RemoveTable(ByVal sTableName As String) As String
        Try
            dbDataSet.Tables.Remove(sTableName)
        Catch ex As Exception
            If tConnection.bErrorLog Then
                Using oErrLog As New Log(LogFile, 1, True)
                    oErrLog.WriteLog(ex.Message, 1)
                End Using
            End If
            sLastError = ex.Message
            Return ex.Message
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Return datatable copy
    ''' </summary>
    ''' <param name="nIndex">Index of the table in the database</param>
    ''' <returns>Return datatable</returns>
    ''' <remarks></remarks>
    Public Function GetTable(ByVal nIndex As Integer) As DataTable
        Try
            Return dbDataSet.Tables(nIndex).Copy
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Return datatable copy 
    ''' </summary>
    ''' <param name="sTableName">Name of the table in the database</param>
    ''' <returns>Return datatable</returns>
    ''' <remarks></remarks>
    Public Function GetTable(ByVal sTableName As String) As DataTable
        Try
            Return dbDataSet.Tables(sTableName).Copy
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Convert Array to DataTable
    ''' </summary>
    ''' <param name="asTable">A one dimension array of strings</param>
    ''' <param name="sName">Title of the output DataTable</param>
    ''' <param name="sColumnNames">List of column names separated by comma</param>
    ''' <returns>If success return DataTable object else return nothing</returns>
    ''' <remarks></remarks>
    Public Function ArrayToDataTable(ByVal asTable() As String, ByVal sName As String, ByVal sColumnNames As String) As DataTable
        If sColumnNames Is Nothing Then
            sColumnNames = ""
        End If

        If sName Is Nothing OrElse String.IsNullOrEmpty(sName.Trim) Then
            sName = "Table"
        End If

        If asTable Is Nothing Then
            Return Nothing
        End If

        'Get input data
        Using oDt As New DataTable(sName)

            Dim asColumns() As String
            If Not String.IsNullOrEmpty(sColumnNames.Trim) Then
                asColumns = sColumnNames.Split(",")
                If asTable.Length > asColumns.Length Then
                    Dim nColumns As Integer = asColumns.Length
                    ReDim Preserve asColumns(asTable.Length - 1)
                    For i As Integer = nColumns To asTable.Length - 1
                        asColumns(i) = "Column" & i.ToString
                    Next
                End If
            Else
                ReDim asColumns(asTable.Length - 1)
                For i As Integer = 0 To asTable.Length - 1
                    asColumns(i) = "Column" & i.ToString
                Next
            End If

            For i As Integer = 0 To asTable.Length - 1
                'generate columns
                Dim oCol As New DataColumn(asColumns(i))
                oDt.Columns.Add(oCol)
            Next

            Try
                Dim oRow As DataRow = oDt.NewRow
                oRow.ItemArray = asTable

                oDt.Rows.Add(oRow)
            Catch
                Return Nothing
            End Try

            Return oDt
        End Using
    End Function
    ''' <summary>
    ''' Convert DataGridView to DataTable
    ''' </summary>
    ''' <param name="tblDgv">Reference to DataGridView</param>
    ''' <param name="sName">Title for the output DataTable</param>
    ''' <returns>Return DataTable</returns>
    ''' <remarks></remarks>
    Public Function DgvToDataTable(ByRef tblDgv As DataGridView, ByVal sName As String) As DataTable
        If String.IsNullOrEmpty(sName) Then
            sName = "Table"
        End If

        Using oDt As New DataTable(sName)

            If tblDgv Is Nothing Then
                Return oDt
            End If

            For i As Integer = 0 To tblDgv.ColumnCount - 1
                'generate columns
                Dim oCol As New DataColumn(tblDgv.Columns(i).Name.ToString)
                oCol.DataType = tblDgv.Columns(i).ValueType
                oDt.Columns.Add(oCol)
            Next

            For i As Integer = 0 To tblDgv.RowCount - 1
                Dim oRow As DataRow = oDt.NewRow
                Dim oArray(tblDgv.ColumnCount - 1) As Object
                For j As Integer = 0 To tblDgv.ColumnCount - 1
                    oArray(j) = tblDgv.Item(j, i).Value
                Next
                oRow.ItemArray = oArray
                oDt.Rows.Add(oRow)
            Next

            Return oDt
        End Using
    End Function
    ''' <summary>
    ''' Get list of available procedures
    ''' </summary>
    ''' <param name="asProcedures">An array for the result</param>
    ''' <returns>If success, return true else return false. If array does not start, just specify asProcedures(0)</returns>
    ''' <remarks></remarks>
    Public Function GetAccessProcedures(ByRef asProcedures() As String) As Boolean
        Return GetAccessProcedures(asProcedures, Nothing)
    End Function
    ''' <summary>
    ''' Get list of available procedures and its description
    ''' </summary>
    ''' <param name="asProcedures">An array for the names of procedures</param>
    ''' <param name="asProceduresDescription">An array for the descriptipons of procedures</param>
    ''' <returns>If success, return true else return false. If array does not start, just specify asProcedures(0)</returns>
    ''' <remarks></remarks>
    Public Function GetAccessProcedures(ByRef asProcedures() As String, ByRef asProceduresDescription() As String) As Boolean

        If asProcedures Is Nothing Then
            ReDim asProcedures(0)
        End If

        If asProceduresDescription Is Nothing Then
            ReDim asProceduresDescription(asProcedures.Length - 1)
        End If

        Dim sPrevDataTableName As String = sDataTableName

        Try
            Dim oDt As DataTable
            Using oConn As New OleDb.OleDbConnection(ConnectionString())
                oConn.Open()
                oDt = oConn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Procedures, Nothing)
            End Using

            ReDim asProcedures(oDt.Rows.Count - 1)
            ReDim asProceduresDescription(oDt.Rows.Count - 1)

            For i As Integer = 0 To oDt.Rows.Count - 1
                asProcedures(i) = oDt.Rows(i).Item("PROCEDURE_NAME").ToString
                asProceduresDescription(i) = oDt.Rows(i).Item("PROCEDURE_DEFINITION").ToString
            Next

        Catch ex As Exception
            sDataTableName = sPrevDataTableName
            Return False
        End Try
        sDataTableName = sPrevDataTableName
        Return True
    End Function

#Region "IDisposable Support"
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal bDisposing As Boolean)
        If Not Me.bDisposed Then
            If bDisposing Then
                CloseConnection()
                If dbDataSet IsNot Nothing Then
                    dbDataSet.Dispose()
                End If
                If dbDataSetSchema IsNot Nothing Then
                    dbDataSetSchema.Dispose()
                End If
            End If
        End If
        Me.bDisposed = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub


#End Region

#Region "Database_interface"
    ''' <summary>
    ''' Execute multiply commands. Works for SELECT INSERT DELETE UPDATE. Executes UPDATE then if affectedrows=0 execute INSERT.
    ''' </summary>
    ''' <param name="sCsvString">PARAM_SUB will be replaced with the columns values from the line</param>
    ''' <param name="sColumnNames">System column names</param>
    ''' <param name="sColumnTypes">System column types</param>
    ''' <param name="sColumnNotEmptyOrNull">The columns usedin UPDATE must not be empty or null.</param>
    ''' <param name="sDelimiter">Delimiter</param>
    ''' <param name="bNull">Replaces the empty values with 'Null'</param>
    ''' <param name="sWhere">Additional WHERE clause for UPDATE</param>
    ''' <param name="sOptional">Optional parameter that will be appended to prepared command</param>
    ''' <param name="bNoExecuteReturnScript">If true do not execute, returns commands</param>
    ''' <returns>With bNoExecuteReturnScript=True the SQL commands, one a line; else the rows with missing data and the error texts ("" if all rows were written)</returns>
    ''' <remarks></remarks>
    Public Function CsvUpdateInsert(ByRef sCsvString As String, _
                                    ByVal sColumnNames As String, _
                              ByVal sColumnTypes As String, _
                              ByVal sColumnNotEmptyOrNull As String, _
                              ByVal sDelimiter As String, _
                              ByVal bNull As Boolean, _
                              ByVal sWhere As String, _
                              Optional ByVal sOptional As String = "", _
                              Optional ByVal bNoExecuteReturnScript As Boolean = False) As String

        If sCsvString Is Nothing Then
            sCsvString = ""
        End If

        'Replace 1310 with 10
        sCsvString = sCsvString.Replace(ControlChars.CrLf, ControlChars.Lf)
        'Replace 13 with 10
        sCsvString = sCsvString.Replace(ControlChars.Cr, ControlChars.Lf)

        'Get sql commands in array
        Dim asSqlCommand() As String = sCsvString.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)

        Dim sResult As String = ""
        Dim sReturnscript As String = ""

        'со всяка линия
        For Each sLine As String In asSqlCommand
            'Prepare commands
            Dim sCommand(1) As String
            Dim sMissingData As String = ""

            Dim sReplacedLine As String = ReplaceCsvLine(sLine, _
                                                         sColumnNames, _
                                                         sColumnTypes, _
                                                         sColumnNotEmptyOrNull, _
                                                         sDelimiter, _
                                                         bNull, _
                                                        sMissingData)

            If Not String.IsNullOrEmpty(sReplacedLine) Then

                sCommand(0) = PrepareUpdate(sColumnNames, _
                                            sReplacedLine, _
                                            sWhere, _
                                            sOptional)
                sCommand(1) = PrepareInsert(sColumnNames, _
                                            sReplacedLine)
                If Not String.IsNullOrEmpty(sMissingData) Then
                    If bNoExecuteReturnScript Then
                        For Each sCom As String In sCommand
                            'Do not execute just return script
                            sResult &= sCom & Environment.NewLine
                        Next
                    Else
                        sReturnscript &= sMissingData & Environment.NewLine & sColumnNames & Environment.NewLine & _
                        sReplacedLine & Environment.NewLine & Environment.NewLine
                    End If
                Else
                    If bNoExecuteReturnScript Then
                        'Do not execute just return script
                        For Each sCom As String In sCommand
                            'Do not execute just return script
                            sResult &= sCom & Environment.NewLine
                        Next
                    Else
                        sResult &= ExecuteSqlCommand(sCommand, False, False)
                    End If
                End If

            End If
        Next
        If Not String.IsNullOrEmpty(sReturnscript) Then
            sResult = sReturnscript & sResult
        End If
        Return sResult
    End Function
    ''' <summary>
    ''' Execute multiply commands. Works for SELECT INSERT DELETE UPDATE. Executes INSERT then if affected rows=0 execute UPDATE.
    ''' </summary>
    ''' <param name="sCsvString">PARAM_SUB will be replaced with the column's values from the line</param>
    ''' <param name="sColumnNames">System column names</param>
    ''' <param name="sColumnTypes">System column types</param>
    ''' <param name="sColumnNotEmptyOrNull">The columns used in UPDATE must not be empty or null.</param>
    ''' <param name="sDelimiter">Delimiter</param>
    ''' <param name="bNull">Replaces the empty values with 'Null'</param>
    ''' <param name="sWhere">Additional WHERE clause for UPDATE</param>
    ''' <param name="sOptional">Optional parameter that will be appended to prepared command</param>
    ''' <param name="bNoExecuteReturnScript">If true do not execute, returns commands</param>
    ''' <returns>With bNoExecuteReturnScript=True the SQL commands, one a line; else the rows with missing data and the error texts ("" if all rows were written)</returns>
    ''' <remarks></remarks>
    Public Function CsvInsertUpdate(ByRef sCsvString As String, _
                                    ByVal sColumnNames As String, _
                              ByVal sColumnTypes As String, _
                              ByVal sColumnNotEmptyOrNull As String, _
                              ByVal sDelimiter As String, _
                              ByVal bNull As Boolean, _
                              ByVal sWhere As String, _
                              Optional ByVal sOptional As String = "", _
                              Optional ByVal bNoExecuteReturnScript As Boolean = False) As String

        If sCsvString Is Nothing Then
            sCsvString = ""
        End If

        'Replace 1310 with 10
        sCsvString = sCsvString.Replace(ControlChars.CrLf, ControlChars.Lf)
        'Replace 13 with 10
        sCsvString = sCsvString.Replace(ControlChars.Cr, ControlChars.Lf)

        'Get sql commands in array
        Dim asSqlCommand() As String = sCsvString.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)

        Dim sResult As String = ""
        Dim sReturnscript As String = ""

        'со всяка линия
        For Each sLine As String In asSqlCommand
            'Prepare commands
            Dim sCommand(1) As String
            Dim sMissingData As String = ""

            Dim sReplacedLine As String = ReplaceCsvLine(sLine, _
                                                         sColumnNames, _
                                                         sColumnTypes, _
                                                         sColumnNotEmptyOrNull, _
                                                         sDelimiter, _
                                                         bNull, _
                                                        sMissingData)

            If Not String.IsNullOrEmpty(sReplacedLine) Then

                sCommand(0) = PrepareInsert(sColumnNames, _
                                            sReplacedLine)
                sCommand(1) = PrepareUpdate(sColumnNames, _
                                            sReplacedLine, _
                                            sWhere, _
                                            sOptional)
                If Not String.IsNullOrEmpty(sMissingData) Then
                    If bNoExecuteReturnScript Then
                        'Do not execute just return script
                        For Each sCom As String In sCommand
                            'Do not execute just return script
                            sResult &= sCom & Environment.NewLine
                        Next
                    Else
                        sReturnscript &= sMissingData & Environment.NewLine & sColumnNames & Environment.NewLine & _
                        sReplacedLine & Environment.NewLine & Environment.NewLine
                    End If
                Else
                    If bNoExecuteReturnScript Then
                        'Do not execute just return script
                        For Each sCom As String In sCommand
                            'Do not execute just return script
                            sResult &= sCom & Environment.NewLine
                        Next
                    Else
                        sResult &= ExecuteSqlCommand(sCommand, False, False)
                    End If
                End If

            End If
        Next
        If Not String.IsNullOrEmpty(sReturnscript) Then
            sResult = sReturnscript & sResult
        End If
        Return sResult
    End Function
    ''' <summary>
    ''' Execute multiply commands. Works for INSERT.
    ''' </summary>
    ''' <param name="sCsvString">PARAM_SUB will be replaced with the column's values from the line</param>
    ''' <param name="sColumnNames">System column names</param>
    ''' <param name="sColumnTypes">System column types</param>
    ''' <param name="sColumnNotEmptyOrNull">The columns used in UPDATE must not be empty or null.</param>
    ''' <param name="sDelimiter">Delimiter</param>
    ''' <param name="bNull">Replaces the empty values with 'Null'</param>
    ''' <param name="bNoExecuteReturnScript">If true do not execute, returns commands</param>
    ''' <returns>With bNoExecuteReturnScript=True the SQL commands, one a line; else the rows with missing data and the error texts ("" if all rows were written)</returns>
    ''' <remarks></remarks>
    Public Function CsvInsert(ByRef sCsvString As String, _
                              ByVal sColumnNames As String, _
                              ByVal sColumnTypes As String, _
                              ByVal sColumnNotEmptyOrNull As String, _
                              ByVal sDelimiter As String, _
                              ByVal bNull As Boolean, _
                              Optional ByVal bNoExecuteReturnScript As Boolean = False) As String

        If sCsvString Is Nothing Then
            sCsvString = ""
        End If

        'Replace 1310 with 10
        sCsvString = sCsvString.Replace(ControlChars.CrLf, ControlChars.Lf)
        'Replace 13 with 10
        sCsvString = sCsvString.Replace(ControlChars.Cr, ControlChars.Lf)

        'Get sql commands in array
        Dim asSqlCommand() As String = sCsvString.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)

        Dim sResult As String = ""
        Dim sReturnscript As String = ""

        'со всяка линия
        For Each sLine As String In asSqlCommand
            'Prepare commands
            Dim sCommand(0) As String
            Dim sMissingData As String = ""

            Dim sReplacedLine As String = ReplaceCsvLine(sLine, _
                                                         sColumnNames, _
                                                         sColumnTypes, _
                                                         sColumnNotEmptyOrNull, _
                                                         sDelimiter, _
                                                         bNull, _
                                                        sMissingData)

            If Not String.IsNullOrEmpty(sReplacedLine) Then
                sCommand(0) = PrepareInsert(sColumnNames, _
                                            sReplacedLine)
            End If

            If Not String.IsNullOrEmpty(sMissingData) Then
                If bNoExecuteReturnScript Then
                    'Do not execute just return script
                    sResult &= sCommand(0) & Environment.NewLine
                Else
                    sReturnscript &= sMissingData & Environment.NewLine & sColumnNames & Environment.NewLine & _
                    sReplacedLine & Environment.NewLine & Environment.NewLine
                End If
            Else
                If bNoExecuteReturnScript Then
                    'Do not execute just return script
                    sResult &= sCommand(0) & Environment.NewLine
                Else
                    sResult &= ExecuteSqlCommand(sCommand, False, False)
                End If
            End If


        Next
        If Not String.IsNullOrEmpty(sReturnscript) Then
            sResult = sReturnscript & sResult
        End If
        Return sResult
    End Function
    ''' <summary>
    ''' Execute multiply commands. Works for UPDATE.
    ''' </summary>
    ''' <param name="sCsvString">PARAM_SUB will be replaced with the column's values from the line</param>
    ''' <param name="sColumnNames">System column names</param>
    ''' <param name="sColumnTypes">System column types</param>
    ''' <param name="sColumnNotEmptyOrNull">The columns used in UPDATE must not be empty or null.</param>
    ''' <param name="sDelimiter">Delimiter</param>
    ''' <param name="bNull">Replaces the empty values with 'Null'</param>
    ''' <param name="sWhere">Additional WHERE clause for UPDATE</param>
    ''' <param name="sOptional">Optional parameter that will be appended to prepared command</param>
    ''' <param name="bNoExecuteReturnScript">If true do not execute, returns commands</param>
    ''' <returns>With bNoExecuteReturnScript=True the SQL commands, one a line; else the rows with missing data and the error texts ("" if all rows were written)</returns>
    ''' <remarks></remarks>
    Public Function CsvUpdate(ByRef sCsvString As String, _
                              ByVal sColumnNames As String, _
                              ByVal sColumnTypes As String, _
                              ByVal sColumnNotEmptyOrNull As String, _
                              ByVal sDelimiter As String, _
                              ByVal bNull As Boolean, _
                              Optional ByVal sWhere As String = "", _
                              Optional ByVal sOptional As String = "", _
                              Optional ByVal bNoExecuteReturnScript As Boolean = False) As String

        If sCsvString Is Nothing Then
            sCsvString = ""
        End If

        'Replace 1310 with 10
        sCsvString = sCsvString.Replace(ControlChars.CrLf, ControlChars.Lf)
        'Replace 13 with 10
        sCsvString = sCsvString.Replace(ControlChars.Cr, ControlChars.Lf)

        'Get sql commands in array
        Dim asSqlCommand() As String = sCsvString.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)

        Dim sResult As String = ""
        Dim sReturnscript As String = ""

        'со всяка линия
        For Each sLine As String In asSqlCommand
            'Prepare commands
            Dim sCommand(0) As String
            Dim sMissingData As String = ""

            Dim sReplacedLine As String = ReplaceCsvLine(sLine, _
                                                         sColumnNames, _
                                                         sColumnTypes, _
                                                         sColumnNotEmptyOrNull, _
                                                         sDelimiter, _
                                                         bNull, _
                                                        sMissingData)

            If Not String.IsNullOrEmpty(sReplacedLine) Then

                sCommand(0) = PrepareUpdate(sColumnNames, _
                                            sReplacedLine, _
                                            sWhere, _
                                            sOptional)

                If Not String.IsNullOrEmpty(sMissingData) Then
                    If bNoExecuteReturnScript Then
                        sResult &= sCommand(0) & Environment.NewLine
                    Else
                        sReturnscript &= sMissingData & Environment.NewLine & sColumnNames & Environment.NewLine & _
                        sReplacedLine & Environment.NewLine & Environment.NewLine
                    End If

                Else
                    If bNoExecuteReturnScript Then
                        'Do not execute just return script
                        sResult &= sCommand(0) & Environment.NewLine
                    Else
                        sResult &= ExecuteSqlCommand(sCommand, False, False)
                    End If
                End If

            End If
        Next
        If Not String.IsNullOrEmpty(sReturnscript) Then
            sResult = sReturnscript & sResult
        End If
        Return sResult
    End Function

#End Region

End Class
