' Builds and runs data-changing statements, and fills query results for the Database class across
' several providers. Update, InsertUpdate and UpdateInsert turn a column list and values into SQL
' text through PrepareUpdate and PrepareInsert. They then either return that text joined by line
' breaks or pass the statement array to ExecuteSqlCommand and return its string. SqlDataSet and
' SqlDataSetSchema run a query on the provider selected by nDatabaseType and fill dbDataSet or
' dbDataSetSchema under the table name sDataTableName, recording the row count in nLastRows and
' returning an empty string on success or an error message otherwise. Native Oracle and SQLite
' drivers are reached through reflection from the assembly paths in sOracle and sSQLite, and only
' SqlDataSet can keep one open connection in oConnection between calls when bHoldConnection is
' set.
Imports System.Reflection

Partial Public Class Database

    Implements IDisposable


#Region "Classe Update, InsertUpdate, UpdateInsert"

    ''' <summary>
    ''' Cria instrução SQL: Update Tabela set Algumas_Colunas = Valores_Correspondentes Where Coluna_Chave = aValues(n)
    ''' </summary>
    ''' <param name="sColumnNames">Lista de Colunas. Ex: @Field1, @Field2, @Field3</param>
    ''' <param name="asValues">Array de Valores para Inserir</param>
    ''' <param name="sWhere">Condição chave para atualização [Opcional]</param>
    ''' <param name="sOptional">Sql adicional [Opcional]</param>
    ''' <param name="bNoExecuteReturnScript">Não Executar Script, Retornar Script [Opcional]</param>
    ''' <returns>String. Instrução Sql. Caso erro ao abrir Schema, Retorna Mensagem do erro</returns>
    Public Function Update(sColumnNames As String, asValues() As String, Optional sWhere As String = "", Optional sOptional As String = "", Optional bNoExecuteReturnScript As Boolean = False) As String

        ' A one-element array is built because ExecuteSqlCommand takes a batch of statements; in
        ' script mode the single statement is returned as is, without the trailing line break the
        ' batch methods add.
        Dim aCommand(0) As String
        aCommand(0) = PrepareUpdate(sColumnNames, asValues, sWhere, sOptional)
        If bNoExecuteReturnScript Then
            Return aCommand(0)
        Else
            ' This method has no bShowStat option, so the second flag is fixed at False, and the
            ' caller receives whatever string ExecuteSqlCommand produces.
            Return ExecuteSqlCommand(aCommand, False, False)
        End If

    End Function

    ''' <summary>
    ''' Insert or Update. Insere se Where nada achar. Caso contrário atualiza
    ''' </summary>
    ''' <param name="sColumnNames">Lista de Colunas. Ex: @Field1, @Field2, @Field3</param>
    ''' <param name="sValues">Lista de Valores a Atualizar</param>
    ''' <param name="sWhere">Cláusula Where a verificar para decidir por insert</param>
    ''' <param name="sOptional">Optional. Sql Adicional para ser acionado antes da Cláusula Where / Insert</param>
    ''' <returns>String. Instrução Sql. Caso erro ao abrir Schema, Retorna Mensagem do erro</returns>
    Public Overloads Function InsertUpdate(sColumnNames As String, sValues As String, sWhere As String,
                                 Optional sOptional As String = "", Optional bNoExecuteReturnScript As Boolean = False) As String

        ' Slot 0 holds the insert and slot 1 the update, so the batch runs the insert first;
        ' UpdateInsert uses the opposite order. Both statements use the same column list and
        ' values, and only the update receives sWhere and sOptional.
        Dim aCommand(1) As String
        aCommand(0) = PrepareInsert(sColumnNames, sValues)
        aCommand(1) = PrepareUpdate(sColumnNames, sValues, sWhere, sOptional)
        If bNoExecuteReturnScript Then
            Dim sScript As String = ""
            ' In script mode each statement is followed by Environment.NewLine, so the returned
            ' text ends with a line break and lists the statements in the order they would run.
            For Each sStr As String In aCommand
                sScript &= sStr & Environment.NewLine
            Next
            Return sScript
        Else
            Return ExecuteSqlCommand(aCommand, False, False)
        End If

    End Function

    ''' <summary>
    ''' Insert or Update. Insere se Where nada achar. Caso contrário atualiza
    ''' </summary>
    ''' <param name="sColumnNames">Lista de Colunas. Ex: @Field1, @Field2, @Field3</param>
    ''' <param name="asValues">Array de Valores para Inserir</param>
    ''' <param name="sWhere">Cláusula Where a verificar para decidir por insert</param>
    ''' <param name="bShowStat">Optional. Exibe o resultado na exclusão e no Insert, se True (DB_ORACLE_NATIVE, SQLITE) [Opcional]</param>
    ''' <param name="sOptional">Optional. Sql Adicional para ser acionado antes da Cláusula Where / Insert</param>
    ''' <returns>String. Instrução Sql. Caso erro ao abrir Schema, Retorna Mensagem do erro</returns>
    Public Overloads Function InsertUpdate(sColumnNames As String, asValues() As String, sWhere As String,
                            Optional bShowStat As Boolean = False, Optional sOptional As String = "", Optional bNoExecuteReturnScript As Boolean = False) As String

        ' A null array returns an empty string without building or running anything; an empty
        ' array passes this check and gets an upper bound of -1, which gives a batch with no
        ' statements.
        If asValues Is Nothing Then Return ""

        ' Each element of asValues yields an insert and update pair, so the upper bound is 2n-1
        ' for n values; for 3 values it is 5, giving six slots.
        Dim aCommand((asValues.Length - 1) * 2 + 1) As String
        Dim nLen As Integer
        ' nPos is the next free slot and advances only for non-null values, while nLen tracks the
        ' current upper bound after any shrinking.
        Dim nPos As Integer = 0
        nLen = (asValues.Length - 1) * 2 + 1
        For i As Integer = 0 To asValues.Length - 1
            ' A null value is skipped and the array loses two trailing slots, keeping its length
            ' at twice the count of non-null values. Trace with {"a", Nothing, "b"}: slots 0 and 1
            ' get the pair for "a" and nPos becomes 2, the null shrinks the bound from 5 to 3, and
            ' "b" fills slots 2 and 3, leaving four statements with no empty entries.
            If asValues(i) Is Nothing Then
                nLen = nLen - 2
                ReDim Preserve aCommand(nLen)
            Else
                aCommand(nPos) = PrepareInsert(sColumnNames, asValues(i))
                ' The value is wrapped in a one-element array for PrepareUpdate, while
                ' PrepareInsert receives the string itself; sWhere and sOptional are the same for
                ' every pair.
                aCommand(nPos + 1) = PrepareUpdate(sColumnNames, {asValues(i)}, sWhere, sOptional)
                nPos = nPos + 2
            End If
        Next
        If bNoExecuteReturnScript Then
            Dim sScript As String = ""
            For Each sStr As String In aCommand
                sScript &= sStr & Environment.NewLine
            Next
            Return sScript
        Else
            ' bShowStat is forwarded as the second flag, and the whole batch of pairs is handed
            ' over in one call.
            Return ExecuteSqlCommand(aCommand, bShowStat, False)
        End If

    End Function

    ''' <summary>
    ''' Update or Insert. Atualiza se Where achar. Caso contrário insere
    ''' </summary>
    ''' <param name="sColumnNames">Lista de Colunas. Ex: @Field1, @Field2, @Field3</param>
    ''' <param name="sValues">Lista de Valores a Atualizar</param>
    ''' <param name="sWhere">Cláusula Where a verificar para decidir por update</param>
    ''' <param name="sOptional">Optional. Sql Adicional para ser acionado antes da Cláusula Where / Insert</param>
    ''' <returns>String. Instrução Sql. Caso erro ao abrir Schema, Retorna Mensagem do erro</returns>
    Public Overloads Function UpdateInsert(sColumnNames As String, sValues As String, sWhere As String,
                                 Optional sOptional As String = "", Optional bNoExecuteReturnScript As Boolean = False) As String

        ' Here the update is in slot 0 and the insert in slot 1, the reverse of InsertUpdate, so
        ' the update comes first in the batch.
        Dim aCommand(1) As String
        aCommand(0) = PrepareUpdate(sColumnNames, sValues, sWhere, sOptional)
        aCommand(1) = PrepareInsert(sColumnNames, sValues)
        If bNoExecuteReturnScript Then
            Dim sScript As String = ""
            For Each sStr As String In aCommand
                sScript &= sStr & Environment.NewLine
            Next
            Return sScript
        Else
            Return ExecuteSqlCommand(aCommand, False, False)
        End If

    End Function

    ''' <summary>
    ''' Update or Insert. Atualiza se Where achar. Caso contrário insere
    ''' </summary>
    ''' <param name="sColumnNames">Lista de Colunas. Ex: @Field1, @Field2, @Field3</param>
    ''' <param name="asValues">Array de Valores para Inserir</param>
    ''' <param name="sWhere">Cláusula Where a verificar para decidir por update</param>
    ''' <param name="bShowStat">Optional. Exibe o resultado na exclusão e no Insert, se True (DB_ORACLE_NATIVE, SQLITE) [Opcional]</param>
    ''' <param name="sOptional">Optional. Sql Adicional para ser acionado antes da Cláusula Where / Insert</param>
    ''' <returns>String. Instrução Sql. Caso erro ao abrir Schema, Retorna Mensagem do erro</returns>
    Public Overloads Function UpdateInsert(sColumnNames As String, asValues() As String, sWhere As String,
                            Optional bShowStat As Boolean = False, Optional sOptional As String = "", Optional bNoExecuteReturnScript As Boolean = False) As String

        If asValues Is Nothing Then Return ""

        ' Sizing and null skipping follow the InsertUpdate array overload exactly; only the order
        ' inside each pair differs, with the update at nPos and the insert at nPos + 1.
        Dim aCommand((asValues.Length - 1) * 2 + 1) As String
        Dim nLen As Integer
        Dim nPos As Integer = 0
        nLen = (asValues.Length - 1) * 2 + 1
        For i As Integer = 0 To asValues.Length - 1
            If asValues(i) Is Nothing Then
                nLen = nLen - 2
                ReDim Preserve aCommand(nLen)
            Else
                aCommand(nPos) = PrepareUpdate(sColumnNames, {asValues(i)}, sWhere, sOptional)
                aCommand(nPos + 1) = PrepareInsert(sColumnNames, asValues(i))
                nPos = nPos + 2
            End If
        Next
        If bNoExecuteReturnScript Then
            Dim sScript As String = ""
            For Each sStr As String In aCommand
                sScript &= sStr & Environment.NewLine
            Next
            Return sScript
        Else
            Return ExecuteSqlCommand(aCommand, bShowStat, False)
        End If

    End Function

#End Region

#Region "Classes SqlDataSet, SqlDataSetSchema"

    ''' <summary>
    ''' Obter um DataAdapter e preencher um dataTable
    ''' </summary>
    ''' <param name="sSqlCommand">Comando Sql para executar</param>
    ''' <returns>String</returns>
    Public Function SqlDataSet(sSqlCommand As String) As String
        ' sMessage collects errors from the inner Try blocks so that disposal still runs after a
        ' failed Open or Fill; it stays empty on success, and that empty string is the return
        ' value.
        Dim sMessage As String = ""
        ' nLastRows is reset first so that a failure leaves 0 rather than the count from a
        ' previous query.
        nLastRows = 0

        Try

            ' Each branch follows the same steps: create the connection, command and adapter; set
            ' the timeout; clear the target DataSet; open or reuse a connection; then call Fill.
            Select Case nDatabaseType
                Case eDatabaseType.DB_SQL_SERVER

                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    Dim sqlCommand As New SqlClient.SqlCommand(sSqlCommand, sqlConnection)
                    Dim sqlDataAdapter As New SqlClient.SqlDataAdapter(sqlCommand)

                    sqlCommand.CommandTimeout = nCommandTimeout
                    Try
                        ' Clear removes the rows from every table in dbDataSet, so earlier results
                        ' do not remain beside the new ones; the ?. operator skips the call when
                        ' dbDataSet is Nothing.
                        dbDataSet?.Clear()
                        ' There are three cases. Without bHoldConnection, a fresh connection is
                        ' opened and disposed at the end. With it and no cached connection, the
                        ' new connection is opened and stored in oConnection for later calls. With
                        ' a cached connection, the new one is disposed unopened and the command is
                        ' pointed at oConnection, which is assigned into this provider's
                        ' connection type and so must come from the same provider.
                        If Not bHoldConnection Then
                            sqlConnection.Open()
                        ElseIf bHoldConnection AndAlso oConnection Is Nothing Then
                            sqlConnection.Open()
                            oConnection = sqlConnection
                        Else
                            sqlConnection.Dispose()
                            sqlConnection = oConnection
                            sqlCommand.Connection = sqlConnection
                        End If
                        ' Fill adds the query rows to the table named sDataTableName, creating it
                        ' if needed, and returns the number of rows added or refreshed, which
                        ' becomes nLastRows.
                        nLastRows = sqlDataAdapter.Fill(dbDataSet, sDataTableName)
                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try

                    ' While connections are held, the command and adapter are left undisposed as
                    ' well as the connection, so the stored oConnection stays open for the next
                    ' call.
                    If Not bHoldConnection Then
                        sqlCommand.Dispose()
                        sqlDataAdapter.Dispose()
                        sqlConnection.Dispose()
                    End If


                ' All OLE DB based types share one branch; the actual driver comes from the
                ' provider named in ConnectionString, and the steps mirror the SQL Server branch.
                Case _
                    eDatabaseType.DB_ORACLE_OLEDB, eDatabaseType.DB_ACCESS, eDatabaseType.DB_OLEDB,
                    eDatabaseType.DB_EXCEL, eDatabaseType.DB_DBASE, eDatabaseType.DB_TEXT,
                    eDatabaseType.DB_HTML, eDatabaseType.DB_FOXPRO, eDatabaseType.DB_MSOLAP

                    Dim oleDbConnection As New OleDb.OleDbConnection(ConnectionString)
                    Dim oleDbCommand As New OleDb.OleDbCommand(sSqlCommand, oleDbConnection)
                    Dim oleDbDataAdapter As New OleDb.OleDbDataAdapter(oleDbCommand)

                    oleDbCommand.CommandTimeout = nCommandTimeout
                    Try
                        dbDataSet?.Clear()
                        If Not bHoldConnection Then
                            oleDbConnection.Open()
                        ElseIf bHoldConnection AndAlso oConnection Is Nothing Then
                            oleDbConnection.Open()
                            oConnection = oleDbConnection
                        Else
                            oleDbConnection.Dispose()
                            oleDbConnection = oConnection
                            oleDbCommand.Connection = oleDbConnection
                        End If
                        nLastRows = oleDbDataAdapter.Fill(dbDataSet, sDataTableName)
                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try

                    If Not bHoldConnection Then
                        oleDbCommand.Dispose()
                        oleDbDataAdapter.Dispose()
                        oleDbConnection.Dispose()
                    End If


                ' ODBC follows the same open, reuse and dispose rules using the Odbc classes.
                Case eDatabaseType.DB_ODBC

                    Dim odbcConnection As New Odbc.OdbcConnection(ConnectionString)
                    Dim odbcCommand As New Odbc.OdbcCommand(sSqlCommand, odbcConnection)
                    Dim odbcDataAdapter As New Odbc.OdbcDataAdapter(odbcCommand)

                    odbcCommand.CommandTimeout = nCommandTimeout
                    Try
                        dbDataSet?.Clear()
                        If Not bHoldConnection Then
                            odbcConnection.Open()
                        ElseIf bHoldConnection AndAlso oConnection Is Nothing Then
                            odbcConnection.Open()
                            oConnection = odbcConnection
                        Else
                            odbcConnection.Dispose()
                            odbcConnection = oConnection
                            odbcCommand.Connection = odbcConnection
                        End If
                        nLastRows = odbcDataAdapter.Fill(dbDataSet, sDataTableName)
                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try

                    If Not bHoldConnection Then
                        odbcCommand.Dispose()
                        odbcDataAdapter.Dispose()
                        odbcConnection.Dispose()
                    End If

                Case eDatabaseType.DB_ORACLE_NATIVE

                    ' The Oracle client types are not referenced at compile time; the assembly is
                    ' located by the file path in sOracle.
                    Dim assOracle As Assembly = Nothing

                    For Each oAssembly As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        ' Dynamic assemblies are skipped because reading Location on them throws.
                        ' Paths are compared lower-cased so that an assembly already loaded from
                        ' the same file is reused rather than loaded again.
                        If Not oAssembly.IsDynamic AndAlso oAssembly.Location.ToLower = sOracle.ToLower Then
                            assOracle = oAssembly
                            Exit For
                        End If
                    Next

                    If assOracle Is Nothing Then
                        ' LoadFrom is reached only when no loaded assembly has that path; a bad
                        ' path throws here, outside the inner Try, and goes to the outer Catch.
                        assOracle = Assembly.LoadFrom(sOracle)
                    End If

                    Dim connOracle = {assOracle.GetType("Oracle.DataAccess.Client.OracleConnection")}

                    ' CreateInstance passes ConnectionString as the single constructor argument,
                    ' so the connection type must have a constructor that takes a string.
                    Dim oracleConnection As Object =
                        Activator.CreateInstance(connOracle(0), ConnectionString)

                    Dim oraCommandType As Type = assOracle.GetType("Oracle.DataAccess.Client.OracleCommand")
                    ' This Object array supplies the command text and the connection as the two
                    ' constructor arguments, in that order.
                    Dim connCommandOra = {sSqlCommand, oracleConnection}

                    Dim oraCommand As Object = Activator.CreateInstance(oraCommandType, connCommandOra)
                    Dim oraDataAdapter As Object = _
                        Activator.CreateInstance(assOracle.GetType("Oracle.DataAccess.Client.OracleDataAdapter"), oraCommand)


                    ' Members of these late-bound objects are reached by name through
                    ' InvokeMember, so a wrong member name or argument type shows up only at run
                    ' time.
                    oraCommand.GetType().InvokeMember("CommandTimeout", BindingFlags.SetProperty, Nothing, oraCommand,
                                                      {nCommandTimeout})
                    Try
                        dbDataSet?.Clear()
                        If Not bHoldConnection Then
                            oracleConnection.GetType().InvokeMember("Open", BindingFlags.InvokeMethod, Nothing, oracleConnection, Nothing)
                        ElseIf bHoldConnection AndAlso oConnection Is Nothing Then
                            oracleConnection.GetType().InvokeMember("Open", BindingFlags.InvokeMethod, Nothing, oracleConnection, Nothing)
                            oConnection = oracleConnection
                        Else
                            ' On the reuse path, the unopened new connection is disposed and the
                            ' command's Connection property is set to the held oConnection.
                            oracleConnection.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, oracleConnection, Nothing)
                            oracleConnection = oConnection
                            oraCommand.GetType().InvokeMember("Connection", BindingFlags.SetProperty, Nothing, oraCommand, {oracleConnection})
                        End If
                        ' Fill is called by name with the DataSet and the table name, and its
                        ' boxed result is converted to Integer for nLastRows.
                        nLastRows = CType(oraDataAdapter.GetType.InvokeMember("Fill", BindingFlags.InvokeMethod, Nothing, oraDataAdapter, {dbDataSet, sDataTableName }), Integer)
                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try
                    If Not bHoldConnection Then
                        oraCommand.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, oraCommand, Nothing)
                        oraDataAdapter.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, oraDataAdapter, Nothing)
                        oracleConnection.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, oracleConnection, Nothing)
                    End If


                Case eDatabaseType.DB_SQLITE

                    ' SQLite follows the Oracle pattern: find or load the assembly at sSQLite,
                    ' create the connection, command and adapter by type name, then call their
                    ' members by name.
                    Dim assSqLite As Assembly = Nothing

                    For Each oAssembly As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        If Not oAssembly.IsDynamic AndAlso oAssembly.Location.ToLower = sSQLite.ToLower Then
                            assSqLite = oAssembly
                            Exit For
                        End If
                    Next

                    If assSqLite Is Nothing Then
                        assSqLite = Assembly.LoadFrom(sSQLite)
                    End If

                    Dim connSqlite = {assSqLite.GetType("System.Data.SQLite.SQLiteConnection")}

                    Dim sqliteConnection As Object =
                        Activator.CreateInstance(connSqlite(0), ConnectionString)

                    Dim sqlCommandType As Type = assSqLite.GetType("System.Data.SQLite.SQLiteCommand")
                    Dim connCommandSQL = {sSqlCommand, sqliteConnection}

                    Dim sqliteCommand As Object = Activator.CreateInstance(sqlCommandType, connCommandSQL)
                    Dim sqlDataAdapter As Object =
                        Activator.CreateInstance(assSqLite.GetType("System.Data.SQLite.SQLiteDataAdapter"),
                                                 sqliteCommand)

                    sqliteCommand.GetType().InvokeMember("CommandTimeout", BindingFlags.SetProperty, Nothing,
                                                         sqliteCommand,
                                                         {nCommandTimeout})
                    Try
                        dbDataSet?.Clear()
                        If Not bHoldConnection Then
                            sqliteConnection.GetType().InvokeMember("Open", BindingFlags.InvokeMethod, Nothing, sqliteConnection, Nothing)
                        ElseIf bHoldConnection AndAlso oConnection Is Nothing Then
                            sqliteConnection.GetType().InvokeMember("Open", BindingFlags.InvokeMethod, Nothing, sqliteConnection, Nothing)
                            oConnection = sqliteConnection
                        Else
                            sqliteConnection.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, sqliteConnection, Nothing)
                            sqliteConnection = oConnection
                            sqliteCommand.GetType().InvokeMember("Connection", BindingFlags.SetProperty, Nothing, sqliteCommand, {sqliteConnection})
                        End If
                        nLastRows = CType(sqlDataAdapter.GetType.InvokeMember("Fill", BindingFlags.InvokeMethod, Nothing, sqlDataAdapter, {dbDataSet, sDataTableName }), Integer)
                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try

                    If Not bHoldConnection Then
                        sqliteCommand.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, sqliteCommand, Nothing)
                        sqlDataAdapter.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, sqlDataAdapter, Nothing)
                        sqliteConnection.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, sqliteConnection, Nothing)
                    End If


                Case Else
                    ' An unrecognized nDatabaseType runs nothing; this message is returned, stored
                    ' in sLastError and logged like any other error.
                    sMessage = "No Database"
            End Select

        Catch ex2 As Exception

            ' Only failures outside the inner Try blocks land here, such as a constructor
            ' rejecting the connection string or a failed assembly load; the log entry includes
            ' the SQL text, and the method returns immediately with the message.
            If tConnection.bErrorLog Then
                Using oLog As New Log(LogFile, eExceptionType.Error, True)
                    oLog.WriteLog(sSqlCommand & Environment.NewLine & ex2.Message, eExceptionType.Error)
                End Using
            End If
            sLastError = ex2.Message
            Return ex2.Message

        End Try

        ' Errors caught by the inner blocks are logged with the message only, without the SQL
        ' text, and only when error logging is on; sLastError is overwritten on every call, so a
        ' successful call resets it to empty.
        If tConnection.bErrorLog AndAlso Not String.IsNullOrEmpty(sMessage) Then
            Using oLog As New Log(LogFile, eExceptionType.Error, True)
                oLog.WriteLog(sMessage, eExceptionType.Error)
            End Using
        End If
        sLastError = sMessage
        Return sMessage

    End Function

    ''' <summary>
    ''' Obter Schema de um DataAdapter
    ''' </summary>
    ''' <param name="sSqlCommand">Comando Sql para executar</param>
    ''' <returns>String</returns>
    Public Function SqlDataSetSchema(sSqlCommand As String) As String

        ' Works like SqlDataSet but fills dbDataSetSchema and ignores bHoldConnection: each branch
        ' opens its own connection and disposes the connection, command and adapter after Fill. It
        ' never writes sLastError, so that field keeps whatever value the last SqlDataSet call
        ' left.
        Dim sMessage As String = ""
        nLastRows = 0

        Try

            Select Case nDatabaseType
                Case eDatabaseType.DB_SQL_SERVER

                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    Dim sqlCommand As New SqlClient.SqlCommand(sSqlCommand, sqlConnection)
                    Dim sqlDataAdapter As New SqlClient.SqlDataAdapter(sqlCommand)

                    sqlCommand.CommandTimeout = nCommandTimeout
                    Try
                        ' Clearing dbDataSetSchema affects only that DataSet; the dbDataSet filled
                        ' by SqlDataSet is left as it is.
                        dbDataSetSchema?.Clear()
                        sqlConnection.Open()
                        nLastRows = sqlDataAdapter.Fill(dbDataSetSchema, sDataTableName)
                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try

                    ' Disposal runs whether or not Fill succeeded, because the inner Catch only
                    ' records the message.
                    sqlCommand.Dispose()
                    sqlDataAdapter.Dispose()
                    sqlConnection.Dispose()


                Case _
                    eDatabaseType.DB_ORACLE_OLEDB, eDatabaseType.DB_ACCESS, eDatabaseType.DB_OLEDB,
                    eDatabaseType.DB_EXCEL, eDatabaseType.DB_DBASE, eDatabaseType.DB_TEXT,
                    eDatabaseType.DB_HTML, eDatabaseType.DB_FOXPRO, eDatabaseType.DB_MSOLAP

                    Dim oleDbConnection As New OleDb.OleDbConnection(ConnectionString)
                    Dim oleDbCommand As New OleDb.OleDbCommand(sSqlCommand, oleDbConnection)
                    Dim oleDbDataAdapter As New OleDb.OleDbDataAdapter(oleDbCommand)

                    oleDbCommand.CommandTimeout = nCommandTimeout
                    Try
                        dbDataSetSchema?.Clear()
                        oleDbConnection.Open()
                        nLastRows = oleDbDataAdapter.Fill(dbDataSetSchema, sDataTableName)
                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try

                    oleDbCommand.Dispose()
                    oleDbDataAdapter.Dispose()
                    oleDbConnection.Dispose()


                Case eDatabaseType.DB_ODBC

                    Dim odbcConnection As New Odbc.OdbcConnection(ConnectionString)
                    Dim odbcCommand As New Odbc.OdbcCommand(sSqlCommand, odbcConnection)
                    Dim odbcDataAdapter As New Odbc.OdbcDataAdapter(odbcCommand)

                    odbcCommand.CommandTimeout = nCommandTimeout
                    Try
                        dbDataSetSchema?.Clear()
                        odbcConnection.Open()
                        nLastRows = odbcDataAdapter.Fill(dbDataSetSchema, sDataTableName)
                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try

                    odbcCommand.Dispose()
                    odbcDataAdapter.Dispose()
                    odbcConnection.Dispose()

                ' The native Oracle branch finds or loads the assembly at sOracle exactly as
                ' SqlDataSet does, but always opens and disposes its own connection.
                Case eDatabaseType.DB_ORACLE_NATIVE

                    Dim assOracle As Assembly = Nothing

                    For Each oAssembly As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        If Not oAssembly.IsDynamic AndAlso oAssembly.Location.ToLower = sOracle.ToLower Then
                            assOracle = oAssembly
                            Exit For
                        End If
                    Next

                    If assOracle Is Nothing Then
                        assOracle = Assembly.LoadFrom(sOracle)
                    End If

                    Dim connOracle = {assOracle.GetType("Oracle.DataAccess.Client.OracleConnection")}

                    Dim oracleConnection As Object =
                        Activator.CreateInstance(connOracle(0), ConnectionString)

                    Dim oraCommandType As Type = assOracle.GetType("Oracle.DataAccess.Client.OracleCommand")
                    Dim connCommandOra = {sSqlCommand, oracleConnection}

                    Dim oraCommand As Object = Activator.CreateInstance(oraCommandType, connCommandOra)
                    Dim oraDataAdapter As Object =
                        Activator.CreateInstance(assOracle.GetType("Oracle.DataAccess.Client.OracleDataAdapter"),
                                                 oraCommand)


                    oraCommand.GetType().InvokeMember("CommandTimeout", BindingFlags.SetProperty, Nothing, oraCommand,
                                                      {nCommandTimeout})
                    Try
                        dbDataSetSchema?.Clear()
                        oracleConnection.GetType().InvokeMember("Open", BindingFlags.InvokeMethod, Nothing, oracleConnection, Nothing)
                        nLastRows = CType(oraDataAdapter.GetType.InvokeMember("Fill", BindingFlags.InvokeMethod, Nothing, oraDataAdapter, { dbDataSetSchema, sDataTableName }), Integer)
                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try

                    oraCommand.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, oraCommand, Nothing)
                    oraDataAdapter.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, oraDataAdapter, Nothing)
                    oracleConnection.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, oracleConnection, Nothing)

                ' The SQLite branch resolves the assembly at sSQLite the same way, with no reuse
                ' of a held connection.
                Case eDatabaseType.DB_SQLITE

                    Dim assSqLite As Assembly = Nothing

                    For Each oAssembly As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        If Not oAssembly.IsDynamic AndAlso oAssembly.Location.ToLower = sSQLite.ToLower Then
                            assSqLite = oAssembly
                            Exit For
                        End If
                    Next

                    If assSqLite Is Nothing Then
                        assSqLite = Assembly.LoadFrom(sSQLite)
                    End If

                    Dim connSqlite = {assSqLite.GetType("System.Data.SQLite.SQLiteConnection")}

                    Dim sqliteConnection As Object =
                        Activator.CreateInstance(connSqlite(0), ConnectionString)

                    Dim sqlCommandType As Type = assSqLite.GetType("System.Data.SQLite.SQLiteCommand")
                    Dim connCommandSQL = {sSqlCommand, sqliteConnection}

                    Dim sqliteCommand As Object = Activator.CreateInstance(sqlCommandType, connCommandSQL)
                    Dim sqlDataAdapter As Object =
                        Activator.CreateInstance(assSqLite.GetType("System.Data.SQLite.SQLiteDataAdapter"),
                                                 sqliteCommand)

                    sqliteCommand.GetType().InvokeMember("CommandTimeout", BindingFlags.SetProperty, Nothing,
                                                         sqliteCommand,
                                                         {nCommandTimeout})
                    Try
                        dbDataSetSchema?.Clear()
                        sqliteConnection.GetType().InvokeMember("Open", BindingFlags.InvokeMethod, Nothing, sqliteConnection, Nothing)
                        nLastRows = CType(sqlDataAdapter.GetType.InvokeMember("Fill", BindingFlags.InvokeMethod, Nothing, sqlDataAdapter, { dbDataSetSchema, sDataTableName }), Integer)

                    Catch ex As Exception
                        sMessage = ex.Message
                    End Try

                    sqliteCommand.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, sqliteCommand, Nothing)
                    sqlDataAdapter.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, sqlDataAdapter, Nothing)
                    sqliteConnection.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, sqliteConnection, Nothing)


                Case Else
                    ' Unknown database types return this message, which is logged when bErrorLog
                    ' is set.
                    sMessage = "No Database"
            End Select

        Catch ex2 As Exception

            ' Outer failures are logged with the SQL text and returned, but unlike in SqlDataSet
            ' they are not saved in sLastError.
            If tConnection.bErrorLog Then
                Using oLog As New Log(LogFile, eExceptionType.Error, True)
                    oLog.WriteLog(sSqlCommand & Environment.NewLine & ex2.Message, eExceptionType.Error)
                End Using
            End If

            Return ex2.Message

        End Try

        If tConnection.bErrorLog AndAlso Not String.IsNullOrEmpty(sMessage) Then
            Using oLog As New Log(LogFile, eExceptionType.Error, True)
                oLog.WriteLog(sMessage, eExceptionType.Error)
            End Using
        End If
        ' An empty return means Fill succeeded, and nLastRows then holds its row count.
        Return sMessage

    End Function

#End Region

End Class
