Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text

''' <summary>
''' Core of the data layer: connection per provider, statement execution, the value list for
''' Insert/Update (AddValue), reading rows and columns, schema lists, scripts, dumps and XML/HTML
''' files. SqlClient, OleDb and Odbc are compiled in; SQLite and Oracle (native) are created by
''' reflection from the DLL paths (sSQLite, sOracle) like the branches of SqlDataSet.
''' </summary>
Partial Public Class Database

#Region "Enums"
    ''' <summary>
    ''' Log levels passed to Log; the instances write with level 1, so Error is always logged.
    ''' </summary>
    Public Enum eExceptionType
        ''' <summary>
        ''' The members run 1 to 3 with the smallest number for the most severe entry; WriteErrorLog
        ''' passes Error both as the Log's level and as the entry's type.
        ''' </summary>
        [Error] = 1
        Warning = 2
        Information = 3
    End Enum

    ''' <summary>
    ''' Carries the same numbers 1 to 3 as eExceptionType, so a value of one enum converts to the
    ''' other by its number.
    ''' </summary>
    Public Enum LogType
        TYP_ERROR = 1
        TYP_WARNING = 2
        TYP_INFO = 3
    End Enum
#End Region

#Region "Properties"
    ''' <summary>
    ''' Table that SqlDataSet fills and the row/column readers use. The DataSet carries the same
    ''' name, so a file written by WriteXml reads back (Restore) as a table named like the DataSet.
    ''' </summary>
    Public Property DataTableName() As String
        Get
            Return sDataTableName
        End Get
        Set(ByVal value As String)
            ' The table name changes whatever value is passed, Nothing and "" included.
            sDataTableName = value
            ' The DataSet is renamed only when it exists and the name is not empty, so setting ""
            ' leaves the DataSet named as before.
            If dbDataSet IsNot Nothing AndAlso Not String.IsNullOrEmpty(value) Then dbDataSet.DataSetName = value
        End Set
    End Property

    ''' <summary>
    ''' Path handed to the Log writer in WriteErrorLog, which uses it only while
    ''' tConnection.bErrorLog is set.
    ''' </summary>
    Public Property LogFile() As String
        Get
            Return _LogFile
        End Get
        Set(ByVal value As String)
            _LogFile = value
        End Set
    End Property

    ''' <summary>
    ''' True keeps one open connection for all calls until CloseConnection or False.
    ''' </summary>
    Public Property HoldConnection() As Boolean
        Get
            Return bHoldConnection
        End Get
        Set(ByVal value As Boolean)
            bHoldConnection = value
            ' Turning the hold off closes any held connection at once; turning it on opens
            ' nothing, because the next OpenConnection call keeps the connection it opens.
            If Not value Then CloseConnection()
        End Set
    End Property

    ''' <summary>
    ''' ExecuteStatements overwrites this on every run that has at least one command, with "" on
    ''' success, while the readers and schema methods set it only when they fail.
    ''' </summary>
    Public Function GetLastError() As String
        Return sLastError
    End Function

    ''' <summary>
    ''' Rows changed by the last ExecuteStatements run, summed over statements that reported a
    ''' positive count; the count is reset to 0 at the start of each run, even an empty one.
    ''' </summary>
    Public Function GetLastRows() As Integer
        Return nLastRows
    End Function
#End Region

#Region "Connection"
    ''' <summary>
    ''' Provider DLL paths: the folder sExternDllPath, else the program folder.
    ''' </summary>
    Private Sub SetDllPaths()
        Dim sFolder As String = tConnection.sExternDllPath
        ' A blank or missing sExternDllPath falls back to the program folder given by
        ' Directorys.GetBaseDirectory.
        If String.IsNullOrWhiteSpace(sFolder) Then sFolder = Directorys.GetBaseDirectory()
        ' Every provider path is built in the same folder; NewConnection reads only sSQLite and
        ' sOracle of them.
        sSQLite = Path.Combine(sFolder, "System.Data.SQLite.DLL")
        sPostgreSQL = Path.Combine(sFolder, "Npgsql.dll")
        sMySql = Path.Combine(sFolder, "MySql.Data.dll")
        sOracle = Path.Combine(sFolder, "Oracle.DataAccess.dll")
        sDB2 = Path.Combine(sFolder, "IBM.Data.DB2.dll")
        sFirebird = Path.Combine(sFolder, "FirebirdSql.Data.FirebirdClient.dll")
        sSQLServerCE20 = Path.Combine(sFolder, "System.Data.SqlServerCe 2.0.dll")
        sSQLServerCE30 = Path.Combine(sFolder, "System.Data.SqlServerCe 3.0.dll")
        sSQLServerCE35 = Path.Combine(sFolder, "System.Data.SqlServerCe 3.5.dll")
        sVistaDB = Path.Combine(sFolder, "VistaDB.NET20.dll")
        sADOMD = Path.Combine(sFolder, "Microsoft.AnalysisServices.AdomdClient.dll")
    End Sub

    ''' <summary>
    ''' A provider assembly already loaded from the same path is reused, otherwise it is loaded.
    ''' </summary>
    Private Shared Function LoadProviderAssembly(ByVal sDll As String) As Assembly
        For Each oAssembly As Assembly In AppDomain.CurrentDomain.GetAssemblies()
            ' Dynamic assemblies are passed over first, since reading Location on them throws; the
            ' path test ignores case by lower-casing both sides.
            If Not oAssembly.IsDynamic AndAlso oAssembly.Location.ToLower = sDll.ToLower Then Return oAssembly
        Next
        ' LoadFrom throws when the DLL is missing or cannot be loaded, and NewConnection hands
        ' that exception on to its caller.
        Return Assembly.LoadFrom(sDll)
    End Function

    Private Function NewConnection() As DbConnection
        ' Each call builds a new, unopened connection from ConnectionString(); the class is chosen
        ' by nDatabaseType, which SetDBConnection sets.
        Select Case nDatabaseType
            Case eDatabaseType.DB_SQL_SERVER
                Return New SqlClient.SqlConnection(ConnectionString())
            ' All of these types share the OleDbConnection class, so what tells them apart must
            ' come from ConnectionString().
            Case eDatabaseType.DB_ORACLE_OLEDB, eDatabaseType.DB_ACCESS, eDatabaseType.DB_OLEDB,
                 eDatabaseType.DB_EXCEL, eDatabaseType.DB_DBASE, eDatabaseType.DB_TEXT,
                 eDatabaseType.DB_HTML, eDatabaseType.DB_FOXPRO, eDatabaseType.DB_MSOLAP
                Return New OleDb.OleDbConnection(ConnectionString())
            Case eDatabaseType.DB_ODBC
                Return New Odbc.OdbcConnection(ConnectionString())
            Case eDatabaseType.DB_ORACLE_NATIVE
                ' The Oracle and SQLite classes are looked up by full type name in their loaded
                ' assembly and built through the constructor that takes the connection string; a
                ' name that is not found gives Nothing, and CreateInstance then throws.
                Return CType(Activator.CreateInstance(LoadProviderAssembly(sOracle).GetType("Oracle.DataAccess.Client.OracleConnection"), ConnectionString()), DbConnection)
            Case eDatabaseType.DB_SQLITE
                Return CType(Activator.CreateInstance(LoadProviderAssembly(sSQLite).GetType("System.Data.SQLite.SQLiteConnection"), ConnectionString()), DbConnection)
            Case Else
                ' Every type not listed above ends here, DB_ORACLE, DB_MYSQL and DB_DB2 among
                ' them, so every method that opens a connection fails with this message for those
                ' types.
                Throw New NotSupportedException("No Database")
        End Select
    End Function

    ''' <summary>
    ''' Opens a connection, or hands back the held one (HoldConnection).
    ''' </summary>
    Private Function OpenConnection() As DbConnection
        ' With the hold on, later calls return the stored object as it is, so every command then
        ' shares that one connection.
        If bHoldConnection AndAlso oConnection IsNot Nothing Then Return CType(oConnection, DbConnection)
        Dim oConn As DbConnection = NewConnection()
        ' Open runs before the connection is stored, so a failing Open leaves oConnection empty
        ' and the next call tries again.
        oConn.Open()
        If bHoldConnection Then oConnection = oConn
        Return oConn
    End Function

    Private Sub ReleaseConnection(ByVal oConn As DbConnection)
        ' Counterpart of OpenConnection: every connection is disposed except the held one, which
        ' stays open for the next call; Nothing is accepted, so Finally blocks may call this even
        ' when opening failed.
        If oConn IsNot Nothing AndAlso Not (bHoldConnection AndAlso oConn Is oConnection) Then oConn.Dispose()
    End Sub

    Public Sub CloseConnection()
        If oConnection IsNot Nothing Then
            Try
                ' Errors from Dispose are swallowed so that the field is always cleared and the
                ' next OpenConnection builds a new connection.
                CType(oConnection, IDisposable).Dispose()
            Catch
            End Try
            oConnection = Nothing
        End If
    End Sub

    Public Sub SetDBConnection(ByVal mtConnection As DB_Connection)
        ' The old connection is closed first so that a held connection never outlives the settings
        ' it was built from.
        CloseConnection()
        tConnection = mtConnection
        ' The stored sConnectionString is emptied on every call, whatever the caller put in it.
        tConnection.sConnectionString = ""
        ' The indexes are cast straight to eDatabaseType; an index with no matching member reaches
        ' the NotSupportedException in NewConnection.
        nDatabaseType = CType(tConnection.nDatabaseTypeIndex, eDatabaseType)
        nODBCDatabaseType = CType(tConnection.nODBCDatabaseTypeIndex, eDatabaseType)
        bTransaction = tConnection.bTransaction
        ' The paths are built last because they depend on the sExternDllPath of the new settings.
        SetDllPaths()
    End Sub

    ''' <summary>
    ''' Server version as the provider reports it; "" when no connection can be opened.
    ''' </summary>
    Public Function GetDBVersion() As String
        Dim oConn As DbConnection = Nothing
        Try
            oConn = OpenConnection()
            ' The return value is fixed before Finally runs, so releasing the connection
            ' afterwards does not change the text.
            Return oConn.ServerVersion
        Catch ex As Exception
            sLastError = ex.Message
            Return ""
        Finally
            ReleaseConnection(oConn)
        End Try
    End Function

    ''' <summary>
    ''' Version of the provider assembly in use.
    ''' </summary>
    Public Function GetProviderVersion() As String
        Try
            ' The connection is only constructed, never opened, so the server is not contacted;
            ' the version comes from the assembly that defines the provider's connection class.
            Using oConn As DbConnection = NewConnection()
                Return oConn.GetType().Assembly.GetName().Version.ToString
            End Using
        Catch ex As Exception
            sLastError = ex.Message
            Return ""
        End Try
    End Function

    Private Sub WriteErrorLog(ByVal sText As String)
        If tConnection.bErrorLog Then
            ' Each call opens and disposes its own Log on LogFile, so no writer stays open between
            ' errors.
            Using oLog As New Log(LogFile, eExceptionType.Error, True)
                oLog.WriteLog(sText, eExceptionType.Error)
            End Using
        End If
    End Sub
#End Region

#Region "Execute"
    Public Function ExecuteSql(ByVal sSql As String) As String
        ' Runs one statement with no pairing and no progress window; because there is a single
        ' command, no transaction is begun even when bTransaction is set.
        Return ExecuteStatements({sSql}, False, False, False)
    End Function

    ''' <summary>
    ''' Runs the commands built by Insert/Update/InsertUpdate/UpdateInsert. An INSERT and an UPDATE
    ''' of the same table that follow each other form a pair: the second runs only when the first
    ''' changed no row (a failing INSERT of an existing key counts as no row).
    ''' </summary>
    Private Function ExecuteSqlCommand(ByVal aCommand() As String, ByVal bShowStat As Boolean, ByVal bContinueOnError As Boolean) As String
        ' The last argument switches the INSERT/UPDATE pairing on; errors end the run unless
        ' bContinueOnError is set.
        Return ExecuteStatements(aCommand, bShowStat, bContinueOnError, True)
    End Function

    ''' <summary>
    ''' Runs the statements over one connection; with more than one statement and bTransaction in
    ''' one transaction (committed when no error is left, otherwise rolled back unless
    ''' bContinueOnError). Returns "" or the error texts.
    ''' </summary>
    Private Function ExecuteStatements(ByVal aCommand() As String, ByVal bShowStat As Boolean, ByVal bContinueOnError As Boolean, ByVal bPairs As Boolean) As String
        Dim sError As String = ""
        Dim oConn As DbConnection = Nothing
        Dim oTrans As DbTransaction = Nothing
        Dim oStat As ShowStat = Nothing
        nLastRows = 0
        ' An empty or missing array returns before any window or connection is made, and
        ' sLastError then keeps its earlier value.
        If aCommand Is Nothing OrElse aCommand.Length = 0 Then Return ""

        Try
            ' The progress window is shown before the connection opens, so it is visible while
            ' connecting; Finally disposes it on every path.
            If bShowStat Then
                oStat = New ShowStat
                oStat.Show()
            End If
            oConn = OpenConnection()
            ' A single statement runs without a transaction even when bTransaction is set.
            If bTransaction AndAlso aCommand.Length > 1 Then oTrans = oConn.BeginTransaction()

            Dim i As Integer = 0
            ' A Do loop instead of For, because a successful pair skips its partner by advancing i
            ' one extra step.
            Do While i < aCommand.Length
                ' Blank entries are skipped but still count toward the progress percentage.
                If Not String.IsNullOrWhiteSpace(aCommand(i)) Then
                    ' Pairing is judged before running, from this statement and the next; a
                    ' partner that does run can in turn pair with the statement after it, because
                    ' each index is tested afresh.
                    Dim bPair As Boolean = bPairs AndAlso IsInsertUpdatePair(aCommand, i)
                    Try
                        Dim nRows As Integer = RunNonQuery(oConn, oTrans, aCommand(i))
                        ' Negative counts, which ExecuteNonQuery returns for statements without a
                        ' row count, are not added to nLastRows.
                        If nRows > 0 Then nLastRows += nRows
                        ' For example, INSERT INTO T then UPDATE T: if the INSERT reports 1 row, i
                        ' moves past the UPDATE. With 0 rows, such as an UPDATE that matched
                        ' nothing, the loop falls through and the partner runs next.
                        If bPair AndAlso nRows > 0 Then i += 1
                    Catch ex As Exception
                        ' A failing INSERT that opens a pair is passed over without a log entry or
                        ' a message, so its UPDATE partner runs next; this is how an existing key
                        ' turns into an update.
                        If Not (bPair AndAlso SqlKind(aCommand(i)) = "INSERT") Then
                            WriteErrorLog(aCommand(i) & Environment.NewLine & ex.Message)
                            ' Several messages are joined by line breaks, one for each failed
                            ' statement.
                            If Not String.IsNullOrEmpty(sError) Then sError &= Environment.NewLine
                            sError &= ex.Message
                            ' Without bContinueOnError the first recorded error ends the loop;
                            ' with it, every message is collected.
                            If Not bContinueOnError Then Exit Do
                        End If
                    End Try
                End If
                i += 1
                ' Progress after i statements: 3 of 12 gives CInt(3 * 100 / 12) = 25. A skipped
                ' partner makes the value jump two steps at once.
                If oStat IsNot Nothing Then oStat.SetStatValue(CInt(i * 100 / aCommand.Length))
            Loop

            If oTrans IsNot Nothing Then
                ' With bContinueOnError the transaction is committed even after failures, which
                ' keeps the statements that succeeded; otherwise any recorded error rolls back the
                ' whole run.
                If String.IsNullOrEmpty(sError) OrElse bContinueOnError Then
                    oTrans.Commit()
                Else
                    oTrans.Rollback()
                End If
            End If
        Catch ex As Exception
            ' Failures outside the per-statement catch land here (opening, BeginTransaction,
            ' Commit, Rollback) and are appended to the messages gathered so far.
            WriteErrorLog(ex.Message)
            If Not String.IsNullOrEmpty(sError) Then sError &= Environment.NewLine
            sError &= ex.Message
        Finally
            ' Transaction, connection and window are released in that order, each checked for
            ' Nothing because any of them may not exist yet when an exception strikes.
            If oTrans IsNot Nothing Then oTrans.Dispose()
            ReleaseConnection(oConn)
            If oStat IsNot Nothing Then oStat.Dispose()
        End Try

        ' sLastError mirrors the returned text, so "" here also clears an older error.
        sLastError = sError
        Return sError
    End Function

    Private Function RunNonQuery(ByVal oConn As DbConnection, ByVal oTrans As DbTransaction, ByVal sSql As String) As Integer
        Using oCommand As DbCommand = oConn.CreateCommand()
            oCommand.CommandText = sSql
            oCommand.CommandTimeout = nCommandTimeout
            ' The transaction has to be set on each command; SqlClient, for one, rejects a command
            ' on a connection with an open transaction when Transaction is left unset.
            If oTrans IsNot Nothing Then oCommand.Transaction = oTrans
            Return oCommand.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' "INSERT", "UPDATE" or "" for a statement, and the table it writes in sTable.
    ''' </summary>
    Private Shared Function SqlKind(ByVal sSql As String, Optional ByRef sTable As String = "") As String
        ' Splitting on spaces, "(", line breaks and tabs turns "INSERT INTO Orders(Id) VALUES (1)"
        ' into INSERT, INTO, Orders, …, so the table name ends at the first "(" even without a
        ' space before it.
        Dim asWords() As String = sSql.Trim.Split(New Char() {" "c, "("c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        If asWords.Length >= 3 AndAlso asWords(0).ToUpper = "INSERT" AndAlso asWords(1).ToUpper = "INTO" Then
            ' Names are upper-cased so the pair test ignores case; quoted or schema-qualified
            ' names stay as written, so [T] and T count as different tables.
            sTable = asWords(2).ToUpper
            Return "INSERT"
        ElseIf asWords.Length >= 2 AndAlso asWords(0).ToUpper = "UPDATE" Then
            sTable = asWords(1).ToUpper
            Return "UPDATE"
        End If
        ' Anything else gives "" and cannot pair, including INSERT without INTO and text that
        ' starts with a comment.
        Return ""
    End Function

    Private Shared Function IsInsertUpdatePair(ByVal aCommand() As String, ByVal i As Integer) As Boolean
        ' The last statement, or one followed by a blank entry, never pairs.
        If i + 1 >= aCommand.Length OrElse String.IsNullOrWhiteSpace(aCommand(i + 1)) Then Return False
        Dim sTable1 As String = "", sTable2 As String = ""
        Dim sKind1 As String = SqlKind(aCommand(i), sTable1)
        Dim sKind2 As String = SqlKind(aCommand(i + 1), sTable2)
        ' Both kinds must be known, differ, and write the same table, so UPDATE T followed by
        ' INSERT T pairs too, and the INSERT then runs only when the UPDATE matched no row.
        Return sKind1 <> "" AndAlso sKind2 <> "" AndAlso sKind1 <> sKind2 AndAlso sTable1 = sTable2
    End Function

    ''' <summary>
    ''' Runs a script (text or one statement per element) with the pairing of ExecuteSqlCommand;
    ''' stops at the first error.
    ''' </summary>
    Public Function ExecuteSqlScript(ByVal sScript As String, Optional ByVal bShowStat As Boolean = False) As String
        ' With bTransaction and more than one statement, the first error rolls back everything
        ' that ran before it.
        Return ExecuteStatements(SplitSqlScript(sScript), bShowStat, False, True)
    End Function

    Public Function ExecuteSqlScript(ByVal asScript() As String, Optional ByVal bShowStat As Boolean = False) As String
        If asScript Is Nothing Then Return ""
        ' Each element gets exactly one closing ";", after its trailing ones are trimmed: {"SELECT
        ' 1", "SELECT 2;;"} gives two statements. A Nothing element becomes a lone ";", which the
        ' splitter drops as empty.
        Return ExecuteStatements(SplitSqlScript(String.Join(Environment.NewLine, asScript.Select(Function(s) If(s, "").TrimEnd.TrimEnd(";"c) & ";"))), bShowStat, False, True)
    End Function

    ''' <summary>
    ''' Runs a schema/update script statement by statement; a failing statement is reported and
    ''' the rest still runs. Returns the error texts ("" when all ran).
    ''' </summary>
    Public Function UpdateDatabaseScript(ByVal sScript As String, Optional ByVal bShowStat As Boolean = False) As String
        ' Pairing is off here, so a failing INSERT is reported like any other statement;
        ' bTransaction from the settings still decides whether a transaction wraps the run.
        Return ExecuteStatements(SplitSqlScript(sScript), bShowStat, True, False)
    End Function

    ''' <summary>
    ''' As UpdateDatabaseScript, always in one transaction.
    ''' </summary>
    Public Function UpdateDatabaseScriptFast(ByVal sScript As String, Optional ByVal bShowStat As Boolean = False) As String
        Dim bTransactionOld As Boolean = bTransaction
        ' The flag is forced on only for this call and restored in Finally, so an exception cannot
        ' leave the instance in transaction mode.
        bTransaction = True
        Try
            ' Because bContinueOnError is True, ExecuteStatements commits even after failed
            ' statements; the transaction batches the work here rather than making it all or
            ' nothing.
            Return ExecuteStatements(SplitSqlScript(sScript), bShowStat, True, False)
        Finally
            bTransaction = bTransactionOld
        End Try
    End Function

    ''' <summary>
    ''' Hands the whole script to the provider as one command where the provider runs several
    ''' statements at once (SQLite, SQL Server); others run it as UpdateDatabaseScriptFast.
    ''' </summary>
    Public Function UpdateDatabaseScriptFast2(ByVal sScript As String, Optional ByVal bShowStat As Boolean = False) As String
        If nDatabaseType = eDatabaseType.DB_SQLITE OrElse nDatabaseType = eDatabaseType.DB_SQL_SERVER Then
            ' A blank script ends here, before any connection is opened.
            If String.IsNullOrWhiteSpace(sScript) Then Return ""
            ' The script goes unsplit as one command text, so its comments and any GO lines reach
            ' the provider as written, and a failure yields one message for the whole batch.
            Return ExecuteStatements({sScript}, bShowStat, False, False)
        End If
        Return UpdateDatabaseScriptFast(sScript, bShowStat)
    End Function

    ''' <summary>
    ''' Splits a script at ";" and at lines holding only GO, outside quotes, brackets and
    ''' comments; comments are left out and empty statements dropped.
    ''' </summary>
    Private Shared Function SplitSqlScript(ByVal sScript As String) As String()
        Dim lstStatements As New List(Of String)
        Dim sb As New StringBuilder
        ' Nothing gives an empty array, which ExecuteStatements treats as nothing to run.
        If sScript Is Nothing Then Return lstStatements.ToArray
        ' All three kinds of line end are unified to LF so that GO can be tested line by line;
        ' statements are rebuilt with Environment.NewLine between their lines.
        Dim asLines() As String = sScript.Replace(ControlChars.CrLf, ControlChars.Lf).Replace(ControlChars.Cr, ControlChars.Lf).Split(ControlChars.Lf)
        ' cQuote holds the character that will close the open quote (' or " for themselves, ] for
        ' [). Nothing for a Char is ChrW(0), meaning no quote is open; both this state and
        ' bBlockComment carry over from line to line.
        Dim cQuote As Char = Nothing
        Dim bBlockComment As Boolean = False

        For Each sLine As String In asLines
            ' GO counts only outside quotes and block comments, in any case and with surrounding
            ' blanks; a line such as "GO 5" is treated as ordinary text.
            If cQuote = Nothing AndAlso Not bBlockComment AndAlso sLine.Trim.ToUpper = "GO" Then
                ' The text so far becomes a statement even when it is empty; empty statements are
                ' dropped at the end.
                lstStatements.Add(sb.ToString)
                sb.Clear()
                Continue For
            End If
            Dim n As Integer = 0
            Do While n < sLine.Length
                Dim c As Char = sLine(n)
                If bBlockComment Then
                    If c = "*"c AndAlso n + 1 < sLine.Length AndAlso sLine(n + 1) = "/"c Then
                        bBlockComment = False
                        n += 1
                    End If
                ElseIf cQuote <> Nothing Then
                    ' Quoted text is copied unchanged. A doubled '' closes the quote and opens it
                    ' again at once, so 'it''s' stays one literal and a ";" inside it does not
                    ' split.
                    sb.Append(c)
                    If c = cQuote Then cQuote = Nothing
                ElseIf c = "-"c AndAlso n + 1 < sLine.Length AndAlso sLine(n + 1) = "-"c Then
                    Exit Do
                ElseIf c = "/"c AndAlso n + 1 < sLine.Length AndAlso sLine(n + 1) = "*"c Then
                    bBlockComment = True
                    n += 1
                ElseIf c = ";"c Then
                    lstStatements.Add(sb.ToString)
                    sb.Clear()
                Else
                    ' The opening character is copied, and cQuote records what closes it.
                    If c = "'"c OrElse c = """"c Then cQuote = c
                    If c = "["c Then cQuote = "]"c
                    sb.Append(c)
                End If
                n += 1
            Loop
            ' A line break is appended after every line, comment-only lines included; the Trim at
            ' the end removes the extra breaks around each statement.
            sb.Append(Environment.NewLine)
        Next
        ' The text after the last separator is a statement too, so a script without a final ";"
        ' still runs its last statement; "A; ;B" gives A and B, with the blank middle piece
        ' dropped.
        lstStatements.Add(sb.ToString)
        Return lstStatements.Select(Function(s) s.Trim).Where(Function(s) s.Length > 0).ToArray
    End Function
#End Region

#Region "Values, Insert, Update"
    Public Sub ClearValues()
        ' Index 0 of both arrays is a dummy slot: AddValue appends from index 1 and the Get…String
        ' methods join from 1, so an empty list has length 1.
        ReDim asValuesColumnNames(0)
        ReDim asValuesString(0)
        asValuesColumnNames(0) = ""
        asValuesString(0) = ""
    End Sub

    ''' <summary>
    ''' Adds a column and its value for the next Insert/Update (GetColumnString, GetValueString).
    ''' bQuote writes the value as text literal; bEmptyStringNull writes NULL for an empty value.
    ''' </summary>
    Public Sub AddValue(ByVal sColumnName As String, ByVal sValue As String, Optional ByVal bQuote As Boolean = False, Optional ByVal bEmptyStringNull As Boolean = False)
        ' Before the first ClearValues the arrays are Nothing; calling it here sets up the dummy
        ' slot.
        If asValuesString Is Nothing Then ClearValues()
        If sValue Is Nothing Then sValue = ""
        ' Both arrays grow in step, so index n names the column and its value together; each ReDim
        ' Preserve copies the arrays, so every call costs more as the list grows.
        Dim n As Integer = asValuesString.Length
        ReDim Preserve asValuesColumnNames(n)
        ReDim Preserve asValuesString(n)
        asValuesColumnNames(n) = sColumnName
        ' NULL takes precedence over quoting: AddValue("Name", "", True, True) stores NULL, not
        ' ''.
        If bEmptyStringNull AndAlso sValue.Length = 0 Then
            asValuesString(n) = "NULL"
        ElseIf bQuote Then
            ' Single quotes are doubled, so O'Brien becomes 'O''Brien'.
            asValuesString(n) = "'" & sValue.Replace("'", "''") & "'"
        Else
            ' Unquoted values, such as numbers, NULL or SQL expressions, are written exactly as
            ' passed.
            asValuesString(n) = sValue
        End If
    End Sub

    ''' <summary>
    ''' Adds a date in the literal form of the connected database; bTime keeps the time of day.
    ''' </summary>
    Public Sub AddValueDate(ByVal sColumnName As String, ByVal dtDate As Date, Optional ByVal bTime As Boolean = False)
        If bTime Then
            ' Added with bQuote False, so the text from SQLDateTimeString or SQLDateString goes in
            ' as it comes.
            AddValue(sColumnName, SQLDateTimeString(dtDate), False)
        Else
            AddValue(sColumnName, SQLDateString(dtDate), False)
        End If
    End Sub

    Public Function GetValueString() As String
        ' Joins from index 1 to skip the dummy slot; after AddValue("A", "1") and AddValue("B",
        ' "x", True) the result is "1, 'x'".
        If asValuesString Is Nothing OrElse asValuesString.Length < 2 Then Return ""
        Return String.Join(", ", asValuesString, 1, asValuesString.Length - 1)
    End Function

    Public Function GetColumnString() As String
        ' Same layout as GetValueString, so the two lists always have equal length and the same
        ' order.
        If asValuesColumnNames Is Nothing OrElse asValuesColumnNames.Length < 2 Then Return ""
        Return String.Join(", ", asValuesColumnNames, 1, asValuesColumnNames.Length - 1)
    End Function

    Private Function LogUserName() As String
        ' The configured user id is preferred; only without one does the operating-system account
        ' name go into USER_ADDED and USER_UPDATED.
        If Not String.IsNullOrEmpty(tConnection.sUserId) Then Return tConnection.sUserId
        Return Environment.UserName
    End Function

    ''' <summary>
    ''' With logging on (bLog or bTimestampLogOnly) the values of DATE_ADDED, DATE_UPDATED,
    ''' USER_ADDED, USER_UPDATED, each after a comma; otherwise "".
    ''' </summary>
    Public Function GetInsertLogString() As String
        If Not (tConnection.bLog OrElse tConnection.bTimestampLogOnly) Then Return ""
        ' Date.Now is local time, formatted once so that both timestamps are identical.
        Dim sNow As String = SQLDateTimeString(Date.Now)
        Dim sUser As String = "'" & LogUserName().Replace("'", "''") & "'"
        ' Four values, each after a comma, in the order DATE_ADDED, DATE_UPDATED, USER_ADDED,
        ' USER_UPDATED, matching the column list that PrepareInsert appends.
        Return ", " & sNow & ", " & sNow & ", " & sUser & ", " & sUser
    End Function

    Private Function PrepareInsert(ByVal sColumnNames As String, ByVal sValues As String) As String
        Dim sLogColumns As String = ""
        Dim sLogValues As String = GetInsertLogString()
        ' The log columns are added only when values came back, which keeps the column and value
        ' counts equal.
        If sLogValues.Length > 0 Then sLogColumns = ", DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED"
        ' The table is always sDataTableName, so DataTableName has to be set before Insert;
        ' columns "A, B" with values "1, 'x'" give INSERT INTO T (A, B) VALUES (1, 'x'), plus any
        ' log part.
        Return "INSERT INTO " & sDataTableName & " (" & sColumnNames & sLogColumns & ") VALUES (" & sValues & sLogValues & ")"
    End Function

    Private Function PrepareUpdate(ByVal sColumnNames As String, ByVal asValues() As String, ByVal sWhere As String, ByVal sOptional As String) As String
        If asValues Is Nothing Then asValues = New String() {}
        ' The elements are joined with ", " and split again by SplitSqlList, so an element holding
        ' a comma at the top level becomes two values.
        Return PrepareUpdate(sColumnNames, String.Join(", ", asValues), sWhere, sOptional)
    End Function

    ''' <summary>
    ''' UPDATE of all given columns. sWhere lists 1-based column positions that form the key
    ''' ("1,3" gives WHERE column1 = value1 AND column3 = value3); sOptional follows as written
    ''' (e.g. "WHERE fallid = 5").
    ''' </summary>
    Private Function PrepareUpdate(ByVal sColumnNames As String, ByVal sValues As String, ByVal sWhere As String, ByVal sOptional As String) As String
        ' Both lists are split only at top-level commas, so a value such as 'a, b' or COALESCE(x,
        ' 1) stays one item.
        Dim asColumns() As String = SplitSqlList(sColumnNames)
        Dim asValues() As String = SplitSqlList(sValues)
        Dim sbSql As New StringBuilder("UPDATE " & sDataTableName & " SET ")

        For i As Integer = 0 To asColumns.Length - 1
            If i > 0 Then sbSql.Append(", ")
            ' Values pair with columns by position: a column beyond the last value is set to NULL,
            ' and surplus values are ignored.
            sbSql.Append(asColumns(i) & " = " & If(i < asValues.Length, asValues(i), "NULL"))
        Next
        ' With logging on, an update also stamps DATE_UPDATED and USER_UPDATED and leaves
        ' DATE_ADDED and USER_ADDED alone.
        If tConnection.bLog OrElse tConnection.bTimestampLogOnly Then
            sbSql.Append(", DATE_UPDATED = " & SQLDateTimeString(Date.Now) & ", USER_UPDATED = '" & LogUserName().Replace("'", "''") & "'")
        End If

        If Not String.IsNullOrWhiteSpace(sWhere) Then
            Dim sKey As String = ""
            ' Positions that are not numbers or lie outside 1 to the column count are skipped;
            ' when none is valid, no WHERE is written, and only sOptional limits the rows.
            For Each sPos As String In sWhere.Split(","c)
                Dim nPos As Integer
                If Integer.TryParse(sPos.Trim, nPos) AndAlso nPos >= 1 AndAlso nPos <= asColumns.Length Then
                    Dim sValue As String = If(nPos <= asValues.Length, asValues(nPos - 1), "NULL")
                    If sKey.Length > 0 Then sKey &= " AND "
                    ' A NULL key value becomes IS NULL, since = NULL matches no row in SQL.
                    ' Columns "ID, NAME, TYPE" with values "5, 'x', NULL" and sWhere "1,3" give
                    ' WHERE ID = 5 AND TYPE IS NULL.
                    If sValue.ToUpper = "NULL" Then
                        sKey &= asColumns(nPos - 1) & " IS NULL"
                    Else
                        sKey &= asColumns(nPos - 1) & " = " & sValue
                    End If
                End If
            Next
            If sKey.Length > 0 Then sbSql.Append(" WHERE " & sKey)
        End If
        ' sOptional is appended after the key clause, so it has to continue that clause (AND …)
        ' when sWhere produced one, and start with WHERE only when it did not.
        If Not String.IsNullOrWhiteSpace(sOptional) Then sbSql.Append(" " & sOptional.Trim)
        Return sbSql.ToString
    End Function

    ''' <summary>
    ''' Splits a column or value list at commas outside quotes, brackets and parentheses.
    ''' </summary>
    Private Shared Function SplitSqlList(ByVal sList As String) As String()
        Dim lstItems As New List(Of String)
        ' A blank list gives an empty array rather than one empty item.
        If String.IsNullOrWhiteSpace(sList) Then Return lstItems.ToArray
        Dim sb As New StringBuilder
        Dim cQuote As Char = Nothing
        Dim nDepth As Integer = 0
        For Each c As Char In sList
            ' Inside quotes only the closing character is tested; as in SplitSqlScript, a doubled
            ' '' reopens the quote at once, so 'it''s' stays whole.
            If cQuote <> Nothing Then
                If c = cQuote Then cQuote = Nothing
            ElseIf c = "'"c OrElse c = """"c OrElse c = "`"c Then
                cQuote = c
            ElseIf c = "["c Then
                cQuote = "]"c
            ElseIf c = "("c Then
                nDepth += 1
            ElseIf c = ")"c Then
                nDepth -= 1
            ElseIf c = ","c AndAlso nDepth = 0 Then
                lstItems.Add(sb.ToString.Trim)
                sb.Clear()
                ' The separating comma is not kept.
                Continue For
            End If
            sb.Append(c)
        Next
        ' The last item is added even when empty, so "a," gives two items, the second "".
        lstItems.Add(sb.ToString.Trim)
        Return lstItems.ToArray
    End Function

    ''' <summary>
    ''' INSERT of one row; with bNoExecuteReturnScript only the statement is returned.
    ''' </summary>
    Public Function Insert(ByVal sColumnNames As String, ByVal sValues As String, Optional ByVal bNoExecuteReturnScript As Boolean = False) As String
        ' The single statement has no partner for pairing, so a failing INSERT is reported like
        ' any error.
        Dim aCommand() As String = {PrepareInsert(sColumnNames, sValues)}
        If bNoExecuteReturnScript Then Return aCommand(0)
        Return ExecuteSqlCommand(aCommand, False, False)
    End Function

    ''' <summary>
    ''' One INSERT per element of asValues (a value list each); Nothing elements are skipped.
    ''' </summary>
    Public Function Insert(ByVal sColumnNames As String, ByVal asValues() As String, ByVal bShowStat As Boolean, ByVal bNoExecuteReturnScript As Boolean) As String
        If asValues Is Nothing Then Return ""
        ' Nothing entries are dropped first; every INSERT shares sColumnNames and the log columns.
        Dim aCommand() As String = asValues.Where(Function(s) s IsNot Nothing).Select(Function(s) PrepareInsert(sColumnNames, s)).ToArray
        ' In script mode the statements are joined by line breaks only, with no ";" between them.
        If bNoExecuteReturnScript Then Return String.Join(Environment.NewLine, aCommand)
        ' INSERTs into the same table never pair with each other, since a pair needs an INSERT and
        ' an UPDATE; with bTransaction the batch runs in one transaction and is rolled back at the
        ' first error.
        Return ExecuteSqlCommand(aCommand, bShowStat, False)
    End Function

    Public Function Update(ByVal sColumnNames As String, ByVal sValues As String, Optional ByVal sWhere As String = "", Optional ByVal sOptional As String = "", Optional ByVal bNoExecuteReturnScript As Boolean = False) As String
        ' A single UPDATE has no partner, so errors come back directly; the result is "" on
        ' success.
        Dim aCommand() As String = {PrepareUpdate(sColumnNames, sValues, sWhere, sOptional)}
        If bNoExecuteReturnScript Then Return aCommand(0)
        Return ExecuteSqlCommand(aCommand, False, False)
    End Function
#End Region

#Region "Read rows and columns"
    Private Function ActualTable() As DataTable
        ' Returns Nothing when there is no DataSet or no table named sDataTableName, because the
        ' DataSet's name indexer gives Nothing for an unknown name; callers either catch the error
        ' that follows or test for Nothing.
        If dbDataSet Is Nothing Then Return Nothing
        Return dbDataSet.Tables(sDataTableName)
    End Function

    ''' <summary>
    ''' Cell text as GetDataRow gives it ("" on a bad index or a missing table).
    ''' </summary>
    Public Function GetDataRowItem(ByVal nColumnNumber As Integer, ByVal nRowNumber As Integer) As String
        Try
            Dim dTable As DataTable = ActualTable()
            ' Row first, then column, although the parameters come column first.
            Dim oValue As Object = dTable.Rows(nRowNumber).Item(nColumnNumber)
            ' For DateTime columns a midnight time part is cut from the text, so a date-only value
            ' shows just its date; this works only where the current culture prints that time as "
            ' 00:00:00".
            If dTable.Columns(nColumnNumber).DataType Is GetType(DateTime) Then Return oValue.ToString.Replace(" 00:00:00", String.Empty)
            Return oValue.ToString
        Catch ex As Exception
            sLastError = ex.Message
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Sets a cell of the loaded table (in memory; SQLDataSetUpdate writes it back).
    ''' </summary>
    Public Function SetDataRowItem(ByVal nRowNumber As Integer, ByVal nColumnNumber As Integer, ByVal oValue As Object) As Boolean
        Try
            ' Nothing becomes DBNull.Value, the DataTable's NULL; the row is only changed in
            ' memory. Parameters come row first here, unlike GetDataRowItem.
            ActualTable().Rows(nRowNumber).Item(nColumnNumber) = If(oValue, DBNull.Value)
            Return True
        Catch ex As Exception
            sLastError = ex.Message
            Return False
        End Try
    End Function

    Public Function GetDataColumn(ByRef asResult() As String, ByVal nColumnNumber As Integer) As String
        Try
            Dim dTable As DataTable = ActualTable()
            ' The array is sized to every row, deleted ones included; a missing table throws on
            ' Rows, and the catch then returns an empty array and the message.
            ReDim asResult(dTable.Rows.Count - 1)
            For i As Integer = 0 To dTable.Rows.Count - 1
                ' Each cell goes through GetDataRowItem, so dates lose a midnight time part, and a
                ' cell that cannot be read, such as one in a deleted row, gives "" without failing
                ' the call.
                asResult(i) = GetDataRowItem(nColumnNumber, i)
            Next
        Catch ex As Exception
            asResult = New String() {}
            sLastError = ex.Message
            Return ex.Message
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' One column of the loaded table converted to T (NULL gives the default of T).
    ''' </summary>
    Public Function GetDataColumn(Of T)(ByRef aResult() As T, ByVal nColumnNumber As Integer) As String
        Try
            Dim dTable As DataTable = ActualTable()
            ReDim aResult(dTable.Rows.Count - 1)
            For i As Integer = 0 To dTable.Rows.Count - 1
                Dim oValue As Object = dTable.Rows(i).Item(nColumnNumber)
                If oValue Is DBNull.Value Then
                    aResult(i) = Nothing
                Else
                    ' Converted with the invariant culture, so the text "1.5" becomes Double 1.5
                    ' under any user locale; a value that does not convert throws, and the whole
                    ' result becomes an empty array.
                    aResult(i) = CType(Convert.ChangeType(oValue, GetType(T), CultureInfo.InvariantCulture), T)
                End If
            Next
        Catch ex As Exception
            aResult = New T() {}
            sLastError = ex.Message
            Return ex.Message
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Row nRowNumber as a value list for INSERT ... VALUES in the literals of tDatabaseType;
    ''' the column sIdentity is left out. bIsoDate writes dates as quoted ISO text,
    ''' bEmptyStringNull writes NULL for empty text.
    ''' </summary>
    Public Function GetDataRow(ByRef sResult As String, ByVal nRowNumber As Integer, ByVal sIdentity As String,
                               ByVal tDatabaseType As eDatabaseType, ByVal bIsoDate As Boolean, ByVal bEmptyStringNull As Boolean) As String
        Try
            ' A missing table or a row number out of range gives "" and the message.
            sResult = FormatDataRow(ActualTable(), nRowNumber, sIdentity, tDatabaseType, bIsoDate, bEmptyStringNull)
        Catch ex As Exception
            sResult = ""
            sLastError = ex.Message
            Return ex.Message
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Value list of a row of the table read back by Restore, for the connected database.
    ''' </summary>
    Private Function GetDataRowBackup(ByRef sResult As String, ByVal nRowNumber As Integer, ByVal sIdentity As String, ByVal sTableName As String) As String
        Try
            ' An empty name falls back to DataTableName; values are always formatted for the
            ' connected database, without ISO dates, and empty text stays ''.
            If String.IsNullOrEmpty(sTableName) Then sTableName = sDataTableName
            sResult = FormatDataRow(dbDataSet.Tables(sTableName), nRowNumber, sIdentity, nDatabaseType, False, False)
        Catch ex As Exception
            sResult = ""
            ' Unlike the public readers, a failure here leaves sLastError untouched.
            Return ex.Message
        End Try
        Return ""
    End Function

    Private Shared Function FormatDataRow(ByVal dTable As DataTable, ByVal nRowNumber As Integer, ByVal sIdentity As String,
                                          ByVal tDatabaseType As eDatabaseType, ByVal bIsoDate As Boolean, ByVal bEmptyStringNull As Boolean) As String
        Dim dRow As DataRow = dTable.Rows(nRowNumber)
        Dim sb As New StringBuilder
        For i As Integer = 0 To dTable.Columns.Count - 1
            ' The identity column, matched by name in any case, is left out; DumpTable drops the
            ' same name from its column list, so names and values stay in step.
            If Not String.IsNullOrEmpty(sIdentity) AndAlso dTable.Columns(i).ColumnName.ToUpper = sIdentity.ToUpper Then Continue For
            ' A row holding 5, "O'Brien" and DBNull gives 5, 'O''Brien', NULL.
            If sb.Length > 0 Then sb.Append(", ")
            sb.Append(SqlLiteral(dRow.Item(i), tDatabaseType, bIsoDate, bEmptyStringNull))
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' A value as SQL literal of the given database type.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal oValue As Object, ByVal tDatabaseType As eDatabaseType, ByVal bIsoDate As Boolean, ByVal bEmptyStringNull As Boolean) As String
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return "NULL"
        ' The type code picks booleans, numbers and dates; anything else falls through to byte
        ' arrays or text below.
        Select Case Type.GetTypeCode(oValue.GetType)
            Case TypeCode.Boolean
                ' Access takes True/False, every other database 1/0.
                If tDatabaseType = eDatabaseType.DB_ACCESS Then Return If(CBool(oValue), "True", "False")
                Return If(CBool(oValue), "1", "0")
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                 TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                ' The invariant culture keeps "." as the decimal separator, so 1234.5 never
                ' becomes 1234,5.
                Return Convert.ToString(oValue, CultureInfo.InvariantCulture)
            Case TypeCode.DateTime
                ' Only date and time down to the second are written; fractions of a second are
                ' dropped.
                Dim dtValue As Date = CDate(oValue)
                Dim sDate As String = dtValue.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                Dim sTime As String = dtValue.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
                ' bIsoDate overrides the form for the database type with a plain quoted
                ' 'yyyy-MM-dd HH:mm:ss'.
                If bIsoDate Then Return "'" & sDate & " " & sTime & "'"
                Select Case tDatabaseType
                    Case eDatabaseType.DB_SQL_SERVER
                        ' SQL Server gets the ISO form with "T", which it reads the same under any
                        ' language setting.
                        Return "'" & sDate & "T" & sTime & "'"
                    Case eDatabaseType.DB_ACCESS, eDatabaseType.DB_ODBC
                        ' # delimiters for Access and ODBC.
                        Return "#" & sDate & " " & sTime & "#"
                    Case eDatabaseType.DB_ORACLE, eDatabaseType.DB_ORACLE_OLEDB, eDatabaseType.DB_ORACLE_NATIVE
                        ' Oracle and DB2 get explicit conversion functions whose 24-hour mask
                        ' matches the HH:mm:ss text.
                        Return "TO_DATE('" & sDate & " " & sTime & "', 'YYYY-MM-DD HH24:MI:SS')"
                    Case eDatabaseType.DB_DB2
                        Return "TIMESTAMP_FORMAT('" & sDate & " " & sTime & "', 'YYYY-MM-DD HH24:MI:SS')"
                    Case Else
                        Return "'" & sDate & " " & sTime & "'"
                End Select
        End Select
        If TypeOf oValue Is Byte() Then
            ' Bytes become hex without dashes: bytes 1 and 171 give 01AB, written X'01AB' for
            ' SQLite and MySQL and 0x01AB elsewhere.
            Dim sHex As String = BitConverter.ToString(CType(oValue, Byte())).Replace("-", "")
            If tDatabaseType = eDatabaseType.DB_SQLITE OrElse tDatabaseType = eDatabaseType.DB_MYSQL Then Return "X'" & sHex & "'"
            Return "0x" & sHex
        End If
        ' All remaining values, text, chars and GUIDs among them, are quoted with single quotes
        ' doubled; bEmptyStringNull acts only on this path.
        Dim sText As String = Convert.ToString(oValue, CultureInfo.InvariantCulture)
        If bEmptyStringNull AndAlso sText.Length = 0 Then Return "NULL"
        Return "'" & sText.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' The loaded table as CSV text: optional header line, text in double quotes when bQuoteText,
    ''' dates in sDateFormat (when given); bAppend adds to sResult.
    ''' </summary>
    Public Function GetDataRowCSV(ByRef sResult As String, ByVal sSeparator As String, ByVal bHeader As Boolean, ByVal bQuoteText As Boolean,
                                  ByVal sDateFormat As String, ByVal bAppend As Boolean) As String
        Try
            Dim dTable As DataTable = ActualTable()
            Dim sb As New StringBuilder
            ' With bAppend the earlier text stays in front, so several tables can be gathered in
            ' one string; without it, sResult is replaced.
            If bAppend AndAlso sResult IsNot Nothing Then sb.Append(sResult)
            If bHeader Then
                ' Header cells are quoted only with bQuoteText, with inner quotes doubled, so a"b
                ' becomes "a""b".
                sb.AppendLine(String.Join(sSeparator, dTable.Columns.Cast(Of DataColumn).Select(Function(c) If(bQuoteText, """" & c.ColumnName.Replace("""", """""") & """", c.ColumnName))))
            End If
            For Each dRow As DataRow In dTable.Rows
                ' Deleted rows are skipped, since reading their ItemArray would throw.
                If dRow.RowState = DataRowState.Deleted Then Continue For
                Dim lstCells As New List(Of String)
                For Each oValue As Object In dRow.ItemArray
                    ' NULL gives an empty cell; dates use sDateFormat with the invariant culture
                    ' when it is given, and other values, numbers included, use ToString of the
                    ' current culture.
                    If oValue Is DBNull.Value Then
                        lstCells.Add("")
                    ElseIf TypeOf oValue Is DateTime AndAlso Not String.IsNullOrEmpty(sDateFormat) Then
                        lstCells.Add(CDate(oValue).ToString(sDateFormat, CultureInfo.InvariantCulture))
                    ElseIf TypeOf oValue Is String AndAlso bQuoteText Then
                        lstCells.Add("""" & oValue.ToString.Replace("""", """""") & """")
                    Else
                        lstCells.Add(oValue.ToString)
                    End If
                Next
                ' AppendLine ends every row, the last one too, with Environment.NewLine.
                sb.AppendLine(String.Join(sSeparator, lstCells))
            Next
            sResult = sb.ToString
        Catch ex As Exception
            sLastError = ex.Message
            Return ex.Message
        End Try
        Return ""
    End Function
#End Region

#Region "Schema"
    ''' <summary>
    ''' First column of a query, read over the connection of this instance.
    ''' </summary>
    Private Function QueryFirstColumn(ByVal sSql As String) As List(Of String)
        Dim lstResult As New List(Of String)
        Dim oConn As DbConnection = Nothing
        Try
            oConn = OpenConnection()
            Using oCommand As DbCommand = oConn.CreateCommand()
                oCommand.CommandText = sSql
                oCommand.CommandTimeout = nCommandTimeout
                Using oReader As DbDataReader = oCommand.ExecuteReader()
                    While oReader.Read()
                        ' NULL reads as "" (the text of DBNull) and numbers use the current
                        ' culture; errors are not caught here and reach the callers' Catch, after
                        ' Finally has released the connection.
                        lstResult.Add(oReader.GetValue(0).ToString)
                    End While
                End Using
            End Using
        Finally
            ReleaseConnection(oConn)
        End Try
        Return lstResult
    End Function

    ''' <summary>
    ''' Names from the provider's schema collection "Tables" whose TABLE_TYPE is one of asTypes.
    ''' </summary>
    Private Function SchemaTableNames(ByVal asTypes() As String) As List(Of String)
        Dim lstResult As New List(Of String)
        Dim oConn As DbConnection = Nothing
        Try
            oConn = OpenConnection()
            For Each dRow As DataRow In oConn.GetSchema("Tables").Rows
                ' TABLE_TYPE is upper-cased before the test, so asTypes must be given in upper
                ' case.
                If asTypes.Contains(dRow("TABLE_TYPE").ToString.ToUpper) Then lstResult.Add(dRow("TABLE_NAME").ToString)
            Next
        Finally
            ReleaseConnection(oConn)
        End Try
        Return lstResult
    End Function

    Private Function GetTablesOrViews(ByRef asTables() As String, ByVal bViews As Boolean, ByVal bSystemTables As Boolean) As Boolean
        Try
            Dim lstNames As List(Of String)
            Select Case nDatabaseType
                Case eDatabaseType.DB_SQLITE
                    ' ESCAPE makes "_" literal in the LIKE, so only names starting with sqlite_
                    ' are hidden, not a name such as sqliteX.
                    lstNames = QueryFirstColumn("SELECT name FROM sqlite_master WHERE type = '" & If(bViews, "view", "table") & "'" &
                                                If(bSystemTables, "", " AND name NOT LIKE 'sqlite\_%' ESCAPE '\'") & " ORDER BY name")
                Case eDatabaseType.DB_SQL_SERVER
                    ' For SQL Server, bSystemTables has no effect and the names come without
                    ' schema.
                    lstNames = QueryFirstColumn("SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = '" & If(bViews, "VIEW", "BASE TABLE") & "' ORDER BY TABLE_NAME")
                Case Else
                    ' Other providers use the schema collection; views take precedence over
                    ' bSystemTables, which adds the SYSTEM TABLE and ACCESS TABLE types that some
                    ' providers give their own tables.
                    If bViews Then
                        lstNames = SchemaTableNames({"VIEW"})
                    ElseIf bSystemTables Then
                        lstNames = SchemaTableNames({"TABLE", "BASE TABLE", "SYSTEM TABLE", "ACCESS TABLE"})
                    Else
                        lstNames = SchemaTableNames({"TABLE", "BASE TABLE"})
                    End If
            End Select
            ' asTables is assigned only after the whole list was read, so a failure leaves the
            ' caller's array as it was.
            asTables = lstNames.ToArray
            Return True
        Catch ex As Exception
            sLastError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Names of the tables (without the database's own tables unless bSystemTables).
    ''' asTables stays unchanged when the database cannot be read.
    ''' </summary>
    Public Function GetTables(ByRef asTables() As String, ByVal bSystemTables As Boolean) As Boolean
        Return GetTablesOrViews(asTables, False, bSystemTables)
    End Function

    Public Function GetViews(ByRef asViews() As String, ByVal bSystemTables As Boolean) As Boolean
        ' bSystemTables matters for views only on SQLite, where it keeps views named sqlite_… in
        ' the list.
        Return GetTablesOrViews(asViews, True, bSystemTables)
    End Function

    Public Function GetColumns(ByRef asColumns() As String) As Boolean
        ' asTypes is a throwaway local, so this overload returns only the names.
        Dim asTypes() As String = Nothing
        Return GetColumns(asColumns, asTypes)
    End Function

    ''' <summary>
    ''' Columns of the table DataTableName and their database type names.
    ''' </summary>
    Public Function GetColumns(ByRef asColumns() As String, ByRef asTypes() As String) As Boolean
        Dim oConn As DbConnection = Nothing
        Try
            oConn = OpenConnection()
            Using oCommand As DbCommand = oConn.CreateCommand()
                ' WHERE 1 = 0 returns no rows and SchemaOnly asks only for the shape of the
                ' result, so the columns are read without fetching data; sDataTableName goes in as
                ' written.
                oCommand.CommandText = "SELECT * FROM " & sDataTableName & " WHERE 1 = 0"
                Using oReader As DbDataReader = oCommand.ExecuteReader(CommandBehavior.SchemaOnly)
                    ' Both arrays are sized to FieldCount and filled in column order;
                    ' GetDataTypeName gives the provider's own type name.
                    ReDim asColumns(oReader.FieldCount - 1)
                    ReDim asTypes(oReader.FieldCount - 1)
                    For i As Integer = 0 To oReader.FieldCount - 1
                        asColumns(i) = oReader.GetName(i)
                        asTypes(i) = oReader.GetDataTypeName(i)
                    Next
                End Using
            End Using
            ' Returning inside Try still runs Finally, so the connection is released.
            Return True
        Catch ex As Exception
            sLastError = ex.Message
            Return False
        Finally
            ReleaseConnection(oConn)
        End Try
    End Function

    Public Function GetDatabases(ByRef asDatabases() As String) As Boolean
        Try
            Select Case nDatabaseType
                Case eDatabaseType.DB_SQL_SERVER
                    ' SQL Server lists every database in sys.databases, sorted by name.
                    asDatabases = QueryFirstColumn("SELECT name FROM sys.databases ORDER BY name").ToArray
                Case eDatabaseType.DB_SQLITE
                    Dim dTable As New DataTable
                    Dim oConn As DbConnection = OpenConnection()
                    Try
                        Using oCommand As DbCommand = oConn.CreateCommand()
                            oCommand.CommandText = "PRAGMA database_list"
                            Using oReader As DbDataReader = oCommand.ExecuteReader()
                                dTable.Load(oReader)
                            End Using
                        End Using
                    Finally
                        ReleaseConnection(oConn)
                    End Try
                    asDatabases = dTable.Rows.Cast(Of DataRow).Select(Function(r) r("name").ToString).ToArray
                Case Else
                    Dim oConn As DbConnection = OpenConnection()
                    Try
                        ' Other providers give the first column of their "Databases" schema
                        ' collection; a provider without that collection throws, and the method
                        ' returns False.
                        asDatabases = oConn.GetSchema("Databases").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray
                    Finally
                        ReleaseConnection(oConn)
                    End Try
            End Select
            Return True
        Catch ex As Exception
            sLastError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Identifier in the quote pair sQuote ("[]", "``", """", or "" for none).
    ''' </summary>
    Private Shared Function QuoteName(ByVal sName As String, ByVal sQuote As String) As String
        If String.IsNullOrEmpty(sQuote) Then Return sName
        ' The first and last characters of sQuote wrap the name, so "[]" gives [Name], and a
        ' single """" gives "Name" because the same character serves both ends.
        Return sQuote.Substring(0, 1) & sName & sQuote.Substring(sQuote.Length - 1)
    End Function

    Private Shared Function SqlTypeName(ByVal oColumn As DataColumn, ByVal tDatabaseType As eDatabaseType, ByVal bUnicode As Boolean) As String
        Dim bAccess As Boolean = (tDatabaseType = eDatabaseType.DB_ACCESS)
        Dim bSqlServer As Boolean = (tDatabaseType = eDatabaseType.DB_SQL_SERVER)
        ' The mapping goes by .NET type code; Access and SQL Server get their own type names, and
        ' every other database mostly gets generic ones.
        Select Case Type.GetTypeCode(oColumn.DataType)
            Case TypeCode.Boolean
                ' SQLite receives booleans as INTEGER, every other database as BIT.
                Return If(tDatabaseType = eDatabaseType.DB_SQLITE, "INTEGER", "BIT")
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32
                Return If(bSqlServer, "INT", "INTEGER")
            Case TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64
                ' Wide integers become BIGINT on SQL Server, DOUBLE on Access and INTEGER
                ' elsewhere.
                Return If(bSqlServer, "BIGINT", If(bAccess, "DOUBLE", "INTEGER"))
            Case TypeCode.Single, TypeCode.Double
                Return If(bSqlServer, "FLOAT", If(bAccess, "DOUBLE", "REAL"))
            Case TypeCode.Decimal
                ' Decimal becomes CURRENCY on Access, otherwise DECIMAL(18,4) with four fractional
                ' digits.
                Return If(bAccess, "CURRENCY", "DECIMAL(18,4)")
            Case TypeCode.DateTime
                Return "DATETIME"
        End Select
        ' Byte arrays map to VARBINARY(MAX), LONGBINARY or BLOB.
        If oColumn.DataType Is GetType(Byte()) Then Return If(bSqlServer, "VARBINARY(MAX)", If(bAccess, "LONGBINARY", "BLOB"))
        If bSqlServer Then
            ' MaxLength is -1 for a column with no limit. SQL Server uses a sized type up to 4000
            ' characters and MAX beyond, so MaxLength 50 with bUnicode gives NVARCHAR(50).
            If oColumn.MaxLength > 0 AndAlso oColumn.MaxLength <= 4000 Then Return If(bUnicode, "NVARCHAR(", "VARCHAR(") & oColumn.MaxLength & ")"
            Return If(bUnicode, "NVARCHAR(MAX)", "VARCHAR(MAX)")
        ElseIf bAccess Then
            ' Access TEXT is sized up to 255 characters; longer or unlimited text becomes MEMO.
            If oColumn.MaxLength > 0 AndAlso oColumn.MaxLength <= 255 Then Return "TEXT(" & oColumn.MaxLength & ")"
            Return "MEMO"
        End If
        ' Every type without a branch above, GUIDs and chars included, ends in the text branches,
        ' and as TEXT on other databases.
        Return "TEXT"
    End Function

    ''' <summary>
    ''' CREATE TABLE for the loaded table DataTableName under the name sTableName, with the column
    ''' types of tDatabaseType; bNotNull writes NOT NULL for columns without NULL, bPrimaryKey the
    ''' key of the loaded table, bUnicode national text types (SQL Server).
    ''' </summary>
    Public Function CreateTable(ByVal sTableName As String, ByVal sQuote As String, ByVal bNotNull As Boolean, ByVal bPrimaryKey As Boolean,
                                ByVal bSemicolon As Boolean, ByVal tDatabaseType As eDatabaseType, ByVal bUnicode As Boolean) As String
        Dim dTable As DataTable = ActualTable()
        ' Without a loaded table the result is "".
        If dTable Is Nothing Then Return ""
        Dim lstColumns As New List(Of String)
        For Each oColumn As DataColumn In dTable.Columns
            ' An Int32 column ID with AllowDBNull False, bNotNull set and quote "[]" gives "[ID]
            ' INT NOT NULL" for SQL Server.
            lstColumns.Add(QuoteName(oColumn.ColumnName, sQuote) & " " & SqlTypeName(oColumn, tDatabaseType, bUnicode) & If(bNotNull AndAlso Not oColumn.AllowDBNull, " NOT NULL", ""))
        Next
        ' The key comes from DataTable.PrimaryKey; when the loaded table has none, no key clause
        ' is written even with bPrimaryKey.
        If bPrimaryKey AndAlso dTable.PrimaryKey.Length > 0 Then
            lstColumns.Add("PRIMARY KEY (" & String.Join(", ", dTable.PrimaryKey.Select(Function(c) QuoteName(c.ColumnName, sQuote))) & ")")
        End If
        Return "CREATE TABLE " & QuoteName(sTableName, sQuote) & " (" & String.Join(", ", lstColumns) & ")" & If(bSemicolon, ";", "")
    End Function
#End Region

#Region "Dump"
    ''' <summary>
    ''' Script of a loaded table: optional comment, DROP, CREATE, DELETE, then one INSERT per row
    ''' (with column list when bColumnNames), values in the literals of tDatabaseType.
    ''' </summary>
    Private Function DumpTable(ByVal dTable As DataTable, ByVal sTableName As String, ByVal sQuote As String, ByVal bDropTable As Boolean,
                               ByVal bColumnNames As Boolean, ByVal bSemicolon As Boolean, ByVal bCreateTable As Boolean,
                               ByVal tDatabaseType As eDatabaseType, ByVal bComment As Boolean, ByVal bIsoDate As Boolean,
                               ByVal bEmptyStringNull As Boolean, ByVal bDeleteBefore As Boolean, ByVal sIdentity As String) As String
        Dim sb As New StringBuilder
        Dim sEnd As String = If(bSemicolon, ";", "")
        Dim sName As String = QuoteName(sTableName, sQuote)
        ' A missing table gives "".
        If dTable Is Nothing Then Return ""
        If bComment Then sb.AppendLine("-- " & sTableName)
        If bDropTable Then sb.AppendLine("DROP TABLE " & sName & sEnd)
        If bCreateTable Then
            ' CreateTable reads its table through sDataTableName, so the name is switched to this
            ' table for the call and set back; NOT NULL, primary key and Unicode text are always
            ' on here.
            Dim sTableOld As String = sDataTableName
            sDataTableName = dTable.TableName
            sb.AppendLine(CreateTable(sTableName, sQuote, True, True, bSemicolon, tDatabaseType, True))
            sDataTableName = sTableOld
        End If
        ' The DELETE comes after any DROP and CREATE, so the rows below are inserted into an
        ' emptied table.
        If bDeleteBefore Then sb.AppendLine("DELETE FROM " & sName & sEnd)

        Dim sColumns As String = ""
        If bColumnNames Then
            ' The identity column is left out of the names just as FormatDataRow leaves out its
            ' value, so names and values line up.
            sColumns = " (" & String.Join(", ", dTable.Columns.Cast(Of DataColumn).
                Where(Function(c) String.IsNullOrEmpty(sIdentity) OrElse c.ColumnName.ToUpper <> sIdentity.ToUpper).
                Select(Function(c) QuoteName(c.ColumnName, sQuote))) & ")"
        End If
        For nRow As Integer = 0 To dTable.Rows.Count - 1
            ' One INSERT per row, each on its own line, such as INSERT INTO [T] ([A], [B]) VALUES
            ' (1, 'x');
            sb.AppendLine("INSERT INTO " & sName & sColumns & " VALUES (" & FormatDataRow(dTable, nRow, sIdentity, tDatabaseType, bIsoDate, bEmptyStringNull) & ")" & sEnd)
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Dump of the rows that sSql selects, written for the table sTable (in schema sSchema).
    ''' </summary>
    Public Function SQLDumpTable(ByVal sSql As String, ByVal sTable As String, ByVal sSchema As String, ByVal sQuote As String,
                                 ByVal bDropTable As Boolean, ByVal bColumnNames As Boolean, ByVal bSemicolon As Boolean,
                                 ByVal tDatabaseType As eDatabaseType, ByVal bComment As Boolean, ByVal bIsoDate As Boolean,
                                 ByVal bEmptyStringNull As Boolean, ByVal bDeleteBefore As Boolean,
                                 Optional ByVal sIdentity As String = "") As String
        Dim sTableOld As String = sDataTableName
        Try
            ' SqlDataSet fills the table named by sDataTableName, so the name is set to sTable for
            ' the load and restored in Finally.
            sDataTableName = sTable
            ' An old table of that name is removed first, so rows loaded earlier under that name
            ' do not end up in the dump.
            If dbDataSet.Tables.Contains(sTable) Then dbDataSet.Tables.Remove(sTable)
            Dim sError As String = SqlDataSet(sSql)
            ' A failed query gives an empty dump, and the error text from SqlDataSet goes no
            ' further.
            If Not String.IsNullOrEmpty(sError) Then Return ""
            ' The schema-qualified name is used only in the script text; the DataSet table keeps
            ' the bare sTable.
            Dim sName As String = If(String.IsNullOrWhiteSpace(sSchema), sTable, sSchema & "." & sTable)
            ' This path never writes CREATE TABLE.
            Return DumpTable(dbDataSet.Tables(sTable), sName, sQuote, bDropTable, bColumnNames, bSemicolon, False, tDatabaseType,
                             bComment, bIsoDate, bEmptyStringNull, bDeleteBefore, sIdentity)
        Finally
            sDataTableName = sTableOld
        End Try
    End Function

    Public Function SQLDumpTable(ByVal sSql As String, ByVal sTable As String, ByVal sQuote As String,
                                 ByVal bDropTable As Boolean, ByVal bColumnNames As Boolean, ByVal bSemicolon As Boolean,
                                 ByVal tDatabaseType As eDatabaseType, ByVal bComment As Boolean, ByVal bIsoDate As Boolean,
                                 ByVal bEmptyStringNull As Boolean, ByVal bDeleteBefore As Boolean) As String
        ' Passes no schema and no identity column.
        Return SQLDumpTable(sSql, sTable, "", sQuote, bDropTable, bColumnNames, bSemicolon, tDatabaseType, bComment, bIsoDate, bEmptyStringNull, bDeleteBefore)
    End Function

    ''' <summary>
    ''' Dump of the whole table sTable (rows that sWhere selects, e.g. "WHERE x > 1").
    ''' </summary>
    Public Function SQLDumpTable(ByVal sTable As String, ByVal sQuote As String,
                                 ByVal bDropTable As Boolean, ByVal bColumnNames As Boolean, ByVal bSemicolon As Boolean,
                                 ByVal tDatabaseType As eDatabaseType, ByVal bComment As Boolean, ByVal bIsoDate As Boolean,
                                 ByVal bEmptyStringNull As Boolean, ByVal bDeleteBefore As Boolean,
                                 ByVal sIdentity As String, ByVal sWhere As String) As String
        ' sWhere follows the table name as written, for example "WHERE x > 1", and "" dumps every
        ' row.
        Return SQLDumpTable("SELECT * FROM " & sTable & " " & sWhere, sTable, "", sQuote, bDropTable, bColumnNames, bSemicolon, tDatabaseType,
                            bComment, bIsoDate, bEmptyStringNull, bDeleteBefore, sIdentity)
    End Function

    ''' <summary>
    ''' Dump of the table loaded now (DataTableName).
    ''' </summary>
    Public Function SQLDumpActual(ByVal sQuote As String, ByVal bDropTable As Boolean, ByVal bColumnNames As Boolean, ByVal bSemicolon As Boolean,
                                  ByVal tDatabaseType As eDatabaseType, ByVal bComment As Boolean, ByVal bIsoDate As Boolean,
                                  ByVal bEmptyStringNull As Boolean, ByVal bDeleteBefore As Boolean) As String
        ' Dumps the table in memory as it stands, without a new query, a CREATE TABLE or a
        ' left-out identity column.
        Return DumpTable(ActualTable(), sDataTableName, sQuote, bDropTable, bColumnNames, bSemicolon, False, tDatabaseType,
                         bComment, bIsoDate, bEmptyStringNull, bDeleteBefore, "")
    End Function

    ''' <summary>
    ''' Writes the dump of the tables asTables (Nothing: all tables) into sFile; bCreateTable
    ''' puts the CREATE TABLE of each table before its rows. Returns "" or the error text.
    ''' </summary>
    Public Function SQLDump(ByVal sFile As String, ByVal sQuote As String, ByVal bDropTable As Boolean, ByVal bColumnNames As Boolean,
                            ByVal bSemicolon As Boolean, ByVal bCreateTable As Boolean, ByVal tDatabaseType As eDatabaseType,
                            ByVal bComment As Boolean, ByVal asTables() As String, ByVal bIsoDate As Boolean,
                            ByVal bEmptyStringNull As Boolean, ByVal bDeleteBefore As Boolean) As String
        Dim sTableOld As String = sDataTableName
        Try
            ' Without a list, the user tables are read first through GetTables; if that fails, its
            ' message is returned.
            If asTables Is Nothing AndAlso Not GetTables(asTables, False) Then Return sLastError
            Dim sb As New StringBuilder
            For Each sTable As String In asTables
                ' Each table is reloaded by SELECT * under its own name; the loaded tables stay in
                ' the DataSet afterwards.
                sDataTableName = sTable
                If dbDataSet.Tables.Contains(sTable) Then dbDataSet.Tables.Remove(sTable)
                Dim sError As String = SqlDataSet("SELECT * FROM " & sTable)
                ' The first table that fails ends the whole dump with its message, and no file is
                ' written.
                If Not String.IsNullOrEmpty(sError) Then Return sError
                sb.Append(DumpTable(dbDataSet.Tables(sTable), sTable, sQuote, bDropTable, bColumnNames, bSemicolon, bCreateTable, tDatabaseType,
                                    bComment, bIsoDate, bEmptyStringNull, bDeleteBefore, ""))
            Next
            ' The file is written once, at the end, replacing any existing one; Encoding.UTF8 puts
            ' a byte order mark in front.
            File.WriteAllText(sFile, sb.ToString, Encoding.UTF8)
        Catch ex As Exception
            sLastError = ex.Message
            Return ex.Message
        Finally
            ' DataTableName is restored on every path, early returns included.
            sDataTableName = sTableOld
        End Try
        Return ""
    End Function
#End Region

#Region "XML, HTML"
    ''' <summary>
    ''' Reads an XML file (as written by WriteXMLData) into the DataSet.
    ''' </summary>
    Public Function ReadXMLData(ByVal sFile As String, Optional ByRef sError As String = "") As Boolean
        Try
            ' ReadXml adds to the existing DataSet, so tables already loaded are kept; sError
            ' changes only on failure.
            dbDataSet.ReadXml(sFile)
            Return True
        Catch ex As Exception
            sError = ex.Message
            sLastError = ex.Message
            Return False
        End Try
    End Function

    Public Function WriteXMLData(ByVal sFile As String) As Boolean
        Try
            ' Writes every table in the DataSet, not only DataTableName, and without a schema, so
            ' reading the file back has to infer the column types.
            dbDataSet.WriteXml(sFile)
            Return True
        Catch ex As Exception
            sLastError = ex.Message
            Return False
        End Try
    End Function

    Public Function WriteXMLDataAndSchema(ByVal sFile As String) As Boolean
        Try
            ' With the schema embedded, ReadXMLData gets the column types back as well.
            dbDataSet.WriteXml(sFile, XmlWriteMode.WriteSchema)
            Return True
        Catch ex As Exception
            sLastError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the loaded table as an HTML page (column names in the first row).
    ''' </summary>
    Public Function WriteHTMLData(ByVal sFile As String, ByVal bBorder As Boolean) As Boolean
        Try
            Dim dTable As DataTable = ActualTable()
            ' One slot for each row plus the header at index 0, so 3 rows give slots 0 to 3.
            Dim asTable(dTable.Rows.Count)() As String
            asTable(0) = dTable.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray
            For i As Integer = 0 To dTable.Rows.Count - 1
                ' Deleted rows leave their slot Nothing, and the Where below removes those gaps.
                If dTable.Rows(i).RowState = DataRowState.Deleted Then Continue For
                Dim n As Integer = i
                ' Cells go through GetDataRowItem, so they match the text of GetDataColumn, dates
                ' without a midnight time part.
                asTable(i + 1) = Enumerable.Range(0, dTable.Columns.Count).Select(Function(c) GetDataRowItem(c, n)).ToArray
            Next
            asTable = asTable.Where(Function(r) r IsNot Nothing).ToArray
            ' The page title is the HTML-encoded table name; the table markup comes from
            ' HTMLConverter.Table2Html with bBorder, and the whole page is written as UTF-8.
            File.WriteAllText(sFile, "<html><head><meta charset=""utf-8""><title>" & HTMLConverter.HTMLEncode(sDataTableName) & "</title></head><body>" &
                              Environment.NewLine & HTMLConverter.Table2Html(asTable, bBorder) & "</body></html>", Encoding.UTF8)
            Return True
        Catch ex As Exception
            sLastError = ex.Message
            Return False
        End Try
    End Function
#End Region

End Class
