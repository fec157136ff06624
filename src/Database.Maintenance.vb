' Maintenance helpers on the Database class: compacting the open database with an engine-specific
' command, creating an empty Access file through the ADOX COM catalog, reading SQL Server client
' aliases from the registry, listing the data and log files behind the connection, and reading
' state and page statistics. The instance methods branch on the database type index in
' tConnection. Several of them share the class's result set through ClearDataSet, SqlDataSet,
' DataRowCount and GetDataRow, so each clears it before a query and then reads rows by index. Many
' failures are caught and turned into False or an empty result.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Partial Public Class Database
    Implements IDisposable

    'This function compact opened database and return true in success, false otherswise
    Public Function CompactDatabase() As Boolean

        ' Access returns False without doing any work. Each branch checks both the direct type
        ' index and the ODBC type index, so an ODBC connection to the same engine takes the same
        ' branch.
        If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Or tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Then
            Return False

        ElseIf tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER_CE Or tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER_CE Then

            ' The SqlCeEngine type is reached only by reflection, so no compile-time reference to
            ' any CE version is needed. The assembly follows sVersion: "3.5", "3.0", and anything
            ' else falls back to the 2.0 path.
            Try
                Dim tSqlCeAssembly As Reflection.Assembly = Nothing

                If tConnection.sVersion = "3.5" Then
                    ' An assembly already loaded from the configured path (compared
                    ' case-insensitively) is reused before LoadFrom is tried. Dynamic assemblies
                    ' are skipped because reading Location on them is not supported.
                    For Each tAssembly As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        If Not tAssembly.IsDynamic AndAlso tAssembly.Location.ToLower() = sSQLServerCE35.ToLower() Then
                            tSqlCeAssembly = tAssembly
                            Exit For
                        End If
                    Next

                    If tSqlCeAssembly Is Nothing Then tSqlCeAssembly = Reflection.Assembly.LoadFrom(sSQLServerCE35)

                ElseIf tConnection.sVersion = "3.0" Then
                    For Each tAssembly As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        If Not tAssembly.IsDynamic AndAlso tAssembly.Location.ToLower() = sSQLServerCE30.ToLower() Then
                            tSqlCeAssembly = tAssembly
                            Exit For
                        End If
                    Next

                    If tSqlCeAssembly Is Nothing Then tSqlCeAssembly = Reflection.Assembly.LoadFrom(sSQLServerCE30)

                Else
                    For Each tAssembly As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        If Not tAssembly.IsDynamic AndAlso tAssembly.Location.ToLower() = sSQLServerCE20.ToLower() Then
                            tSqlCeAssembly = tAssembly
                            Exit For
                        End If
                    Next

                    If tSqlCeAssembly Is Nothing Then tSqlCeAssembly = Reflection.Assembly.LoadFrom(sSQLServerCE20)

                End If

                ' The engine is built from ConnectionString(). Any failure while loading,
                ' constructing or invoking lands in the Catch and yields False.
                Dim tEngine As Object = Activator.CreateInstance(tSqlCeAssembly.GetType("System.Data.SqlServerCe.SqlCeEngine"), ConnectionString())

                ' Repair runs before Compact, with a null connection string and the numeric option
                ' 1, both passed positionally as Object.
                tEngine.GetType().InvokeMember("Repair", Reflection.BindingFlags.InvokeMethod, Nothing, tEngine, New Object() {Nothing, 1})
                ' New Object(0) {} is a one-element array holding Nothing, so Compact receives
                ' Nothing as its single destination argument.
                tEngine.GetType().InvokeMember("Compact", Reflection.BindingFlags.InvokeMethod, Nothing, tEngine, New Object(0) {})

                ' The engine's type is unknown at compile time, so disposal goes through a runtime
                ' IDisposable check.
                If TypeOf tEngine Is IDisposable Then DirectCast(tEngine, IDisposable).Dispose()

                Return True

            Catch ex As Exception
                Return False
            End Try

        ElseIf tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Or tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            ' A second Database built from the same connection settings runs the command, and
            ' Using disposes it on both return paths. ExecuteSql's result is treated as error
            ' text, so empty or whitespace means success.
            Using tDatabase As New Database(tConnection, "")

                ' Single quotes in the name are doubled, so O'Brien becomes 'O''Brien' inside the
                ' literal. TRUNCATEONLY releases free space at the end of the files without moving
                ' pages.
                If String.IsNullOrWhiteSpace(tDatabase.ExecuteSql("DBCC SHRINKDATABASE('" & Replace(tConnection.sDatabase, "'", "''") & "', 10, TRUNCATEONLY)")) Then
                    Return True
                Else
                    Return False
                End If

            End Using

        ElseIf tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Or tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then

            Using tDatabase As New Database(tConnection, "")

                ' SQLite VACUUM rebuilds the database file to drop free pages, with the same
                ' empty-result-means-success rule.
                If String.IsNullOrWhiteSpace(tDatabase.ExecuteSql("VACUUM")) Then
                    Return True
                Else
                    Return False
                End If

            End Using

        ElseIf tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_POSTGRESQL Or tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_POSTGRESQL Then

            Using tDatabase As New Database(tConnection, "")

                ' PostgreSQL VACUUM FULL rewrites tables to hand space back and locks each table
                ' exclusively while doing so.
                If String.IsNullOrWhiteSpace(tDatabase.ExecuteSql("VACUUM FULL")) Then
                    Return True
                Else
                    Return False
                End If

            End Using

        Else
            ' Other types, such as Excel or text sources, have no compaction step and report
            ' False.
            Return False

        End If

    End Function

    'Return true if new database file was created, false otherwise
    Public Shared Function CreateAccessDatabase(ByVal sPath As String, ByVal bNewFormat As Boolean, Optional ByVal sDatabasePassword As String = "") As Boolean
        ' Both lines run before the Try, so an unregistered ADOX ProgID surfaces as an exception
        ' rather than as False. The provider string depends on bNewFormat.
        Dim tCatalog As Object = Activator.CreateInstance(Type.GetTypeFromProgID("ADOX.catalog"))
        Dim sOLEDBProvider As String = Functions.GetOLEDBProviderString(True, bNewFormat)

        Try
            ' A blank or whitespace password omits the password clause. The path is wrapped in
            ' double quotes so spaces survive, while the password is appended as given.
            If String.IsNullOrWhiteSpace(sDatabasePassword) Then
                tCatalog.GetType().InvokeMember("Create", Reflection.BindingFlags.InvokeMethod, Nothing, tCatalog, New Object() {"Provider=" & sOLEDBProvider & ";Data Source=""" & sPath & """;"})
            Else
                tCatalog.GetType().InvokeMember("Create", Reflection.BindingFlags.InvokeMethod, Nothing, tCatalog, New Object() {"Provider=" & sOLEDBProvider & ";Data Source=""" & sPath & """;Jet OLEDB:Database Password=" & sDatabasePassword & ""})
            End If

            ' The COM catalog is released after Create succeeds. A failing Create goes to the
            ' Catch and returns False.
            If Not tCatalog Is Nothing Then Marshal.ReleaseComObject(tCatalog)
        Catch
            Return False
        End Try

        Return True
    End Function

    'Return collection of all SQL SERVER instances (aliase name, machine name)
    Public Shared Function GetSQLServerAliase() As List(Of Object)
        Dim tSQLServerAliaseCollection As New List(Of Object)

        Try
            ' The key is opened read-only. Each value name is an alias, and its data is
            ' comma-separated with the second field taken as the server: "DBMSSOCN,myhost,1433"
            ' gives {alias, "myhost"}. If the key is missing, GetValueNames fails on Nothing and
            ' the list comes back empty. A value without a comma stops the loop, keeping the
            ' aliases already added.
            Using tRegKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\MSSQLServer\Client\ConnectTo", False)
            Dim sValueName As String
            Dim sValue As String

            For Each sValueName In tRegKey.GetValueNames
                Dim sSQLServerAliase(1) As String

                sValue = tRegKey.GetValue(sValueName).ToString

                sSQLServerAliase(0) = sValueName
                sSQLServerAliase(1) = sValue.Split(New Char() {","c})(1)

                tSQLServerAliaseCollection.Add(sSQLServerAliase)

            Next sValueName
            End Using
        Catch
        End Try

        Return tSQLServerAliaseCollection
    End Function

    'Return file of current connection
    Public Function GetDatabaseFiles() As List(Of Object)
        Dim tDatabaseFiles As New List(Of Object)

        ' The Select uses only the direct type index, so a connection whose index is DB_ODBC
        ' matches no case and gets an empty list.
        Dim nDatabaseType As eDatabaseType = CType(tConnection.nDatabaseTypeIndex, eDatabaseType)

        Select Case nDatabaseType

            Case eDatabaseType.DB_SQL_SERVER
                Dim sSQL As String = ""
                Dim nType As Integer

                If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC Then
                    nType = CInt(tConnection.nODBCDatabaseTypeIndex)
                    If nType = DB_Connection.eDatabaseType.DB_NOT_IDENTIFIED Then
                        Functions2.GetODBCType(tConnection)
                        nType = CInt(tConnection.nODBCDatabaseTypeIndex)
                    End If
                Else
                    nType = CInt(Me.nDatabaseType)
                End If

                ' The result set is cleared before the query. The current sDataTableName is saved
                ' here and put back after the query whatever the outcome.
                ClearDataSet()

                Dim sTempDataTableName As String = sDataTableName

                ' sys.master_files reports size in 8 KB pages, so it is cast to BIGINT before
                ' multiplying: 1280 pages gives 10,485,760 bytes. type_desc yields ROWS or LOG,
                ' the same labels the file-based cases use.
                sSQL = "SELECT type_desc, physical_name, CAST(m.size AS BIGINT) * 8192 AS Size, create_date FROM sys.master_files m "
                sSQL = sSQL & "INNER JOIN sys.databases d ON d.database_id = m.database_id WHERE d.name = '" & Replace(tConnection.sDatabase, "'", "''") & "' "

                ' SqlDataSet returns error text, and empty means rows are ready. If reading a row
                ' throws, the rows already added are kept.
                If String.IsNullOrWhiteSpace(SqlDataSet(sSQL)) Then
                    Try
                        For nRowIndex = 0 To DataRowCount() - 1
                            Dim sRowData As String() = Nothing

                            GetDataRow(sRowData, nRowIndex)

                            tDatabaseFiles.Add(sRowData)
                        Next nRowIndex
                    Catch
                        sDataTableName = sTempDataTableName
                    End Try
                Else
                    sDataTableName = sTempDataTableName
                End If

                sDataTableName = sTempDataTableName

            Case eDatabaseType.DB_ACCESS

                Try

                    Dim saRowData(3) As String

                    ' The main file is reported as ROWS with its size and creation time, but only
                    ' if it exists.
                    If Files.ExistFile(tConnection.sDataSource) Then
                        saRowData(0) = "ROWS"
                        saRowData(1) = tConnection.sDataSource

                        Dim tFileData As Files.FileData = Files.GetFileData(tConnection.sDataSource)

                        saRowData(2) = Files.GetFileSize(tConnection.sDataSource).ToString
                        saRowData(3) = tFileData.dtCreationTime.ToString

                        tDatabaseFiles.Add(saRowData)
                    End If

                    Dim saLogRowData(3) As String

                    ' The extension is compared on the lowercased path, so ".MDB" matches. Any
                    ' other extension, .accdb included, looks for a .laccdb lock file. The lock
                    ' name is built from Files.GetFileName of the data source plus that extension.
                    If Files.GetFileExtension(tConnection.sDataSource.ToLower) = ".mdb" Then
                        Dim sFilePath As String = Path.Combine(Files.GetFileDirectory(tConnection.sDataSource), Files.GetFileName(tConnection.sDataSource) & ".ldb")

                        If Files.ExistFile(sFilePath) Then
                            saLogRowData(0) = "LOG"
                            saLogRowData(1) = sFilePath

                            Dim tFileData As Files.FileData = Files.GetFileData(sFilePath)

                            saLogRowData(2) = Files.GetFileSize(sFilePath).ToString
                            saLogRowData(3) = tFileData.dtCreationTime.ToString

                            tDatabaseFiles.Add(saLogRowData)
                        End If
                    Else
                        Dim sFilePath As String = Path.Combine(Files.GetFileDirectory(tConnection.sDataSource), Files.GetFileName(tConnection.sDataSource) & ".laccdb")

                        If Files.ExistFile(sFilePath) Then
                            saLogRowData(0) = "LOG"
                            saLogRowData(1) = sFilePath

                            Dim tFileData As Files.FileData = Files.GetFileData(sFilePath)

                            saLogRowData(2) = Files.GetFileSize(sFilePath).ToString
                            saLogRowData(3) = tFileData.dtCreationTime.ToString

                            tDatabaseFiles.Add(saLogRowData)
                        End If
                    End If

                Catch
                End Try

            Case eDatabaseType.DB_SQLITE

                Try

                    Dim saRowData(3) As String

                    If Files.ExistFile(tConnection.sDataSource) Then
                        saRowData(0) = "ROWS"
                        saRowData(1) = tConnection.sDataSource

                        Dim tFileData As Files.FileData = Files.GetFileData(tConnection.sDataSource)

                        saRowData(2) = Files.GetFileSize(tConnection.sDataSource).ToString
                        saRowData(3) = tFileData.dtCreationTime.ToString

                        tDatabaseFiles.Add(saRowData)
                    End If

                    Dim saLogRowData(3) As String

                    ' The rollback journal is the data source path plus "-journal". It is listed
                    ' as LOG only while it exists.
                    If Files.ExistFile(tConnection.sDataSource & "-journal") Then
                        saLogRowData(0) = "LOG"
                        saLogRowData(1) = tConnection.sDataSource & "-journal"

                        Dim tFileData As Files.FileData = Files.GetFileData(tConnection.sDataSource & "-journal")

                        saLogRowData(2) = Files.GetFileSize(tConnection.sDataSource & "-journal").ToString
                        saLogRowData(3) = tFileData.dtCreationTime.ToString

                        tDatabaseFiles.Add(saLogRowData)
                    End If

                Catch
                End Try

            ' These sources give at most one ROWS entry for the data source itself and never a LOG
            ' entry.
            Case eDatabaseType.DB_EXCEL, eDatabaseType.DB_DBASE, eDatabaseType.DB_TEXT, eDatabaseType.DB_HTML, eDatabaseType.DB_FOXPRO

                Try
                    Dim saRowData(3) As String

                    If Files.ExistFile(tConnection.sDataSource) Then
                        saRowData(0) = "ROWS"
                        saRowData(1) = tConnection.sDataSource

                        Dim tFileData As Files.FileData = Files.GetFileData(tConnection.sDataSource)

                        saRowData(2) = Files.GetFileSize(tConnection.sDataSource).ToString
                        saRowData(3) = tFileData.dtCreationTime.ToString

                        tDatabaseFiles.Add(saRowData)
                    End If
                Catch
                End Try

        End Select

        ' Each file-based entry is a four-string array: kind, path, size in bytes and creation
        ' time as text. SQL Server entries are the rows GetDataRow returns for the four selected
        ' columns.
        Return tDatabaseFiles
    End Function

    'Return Datbase fragement statistic
    Public Function GetDatabaseStat() As String
        Dim sSQL As String = ""

        ' Only SQL Server and SQLite set a query. For other types sSQL stays empty and is still
        ' passed to SqlDataSet.
        Select Case CType(tConnection.nDatabaseTypeIndex, eDatabaseType)

            Case eDatabaseType.DB_SQL_SERVER
                ClearDataSet()
                ' Type 0 selects data (ROWS) files, and each row gives that file's state, such as
                ' ONLINE.
                sSQL = "SELECT state_desc FROM sys.database_files WHERE type = 0"

            Case eDatabaseType.DB_SQLITE
                ClearDataSet()
                ' quick_check returns a single "ok" row, or one row per problem found.
                sSQL = "SELECT * FROM PRAGMA_quick_check"

        End Select

        SqlDataSet(sSQL)

        ' Rows are joined with single spaces, so two online data files give "ONLINE ONLINE". The
        ' result set is cleared only when rows were read.
        If DataRowCount() > 0 Then
            Dim saRowData As String() = Nothing
            Dim sReturn As String = ""

            For nRowIndex As Integer = 0 To DataRowCount() - 1

                GetDataRow(saRowData, nRowIndex)

                If nRowIndex > 0 Then sReturn = sReturn & " "
                sReturn = sReturn & saRowData(0)
            Next nRowIndex

            ClearDataSet()

            Return sReturn
        Else
            Return ""
        End If
    End Function

    'Return true if database page count is return, false otherwise
    Public Function GetDatabasePages(ByRef tDatabaseStat As DATABASE_STAT) As Boolean
        ' Only these three fields are reset. sCachePageCount keeps its previous value unless the
        ' SQLite branch sets it.
        tDatabaseStat.sPageCount = ""
        tDatabaseStat.sFreePageCount = ""
        tDatabaseStat.sPageSize = ""

        Select Case CType(tConnection.nDatabaseTypeIndex, eDatabaseType)

            ' SQL Server only clears the result set and returns True with the three fields empty.
            Case eDatabaseType.DB_SQL_SERVER
                ClearDataSet()

            Case eDatabaseType.DB_SQLITE
                Dim saRowData As String() = Nothing

                ClearDataSet()
                SqlDataSet("SELECT * FROM PRAGMA_page_size")
                GetDataRow(saRowData, 0)
                tDatabaseStat.sPageSize = saRowData(0)

                ClearDataSet()
                SqlDataSet("SELECT * FROM PRAGMA_page_count")
                GetDataRow(saRowData, 0)
                tDatabaseStat.sPageCount = saRowData(0)

                ClearDataSet()
                SqlDataSet("SELECT * FROM PRAGMA_freelist_count")
                GetDataRow(saRowData, 0)
                tDatabaseStat.sFreePageCount = saRowData(0)

                ClearDataSet()
                SqlDataSet("SELECT * FROM PRAGMA_cache_size")
                GetDataRow(saRowData, 0)
                ' A negative cache_size is a size in KiB rather than a page count, so it is
                ' converted to pages. For -2000 with a 4096-byte page size, 2000 × 1024 / 4096 =
                ' 500 pages.
                If CLng(saRowData(0)) < 0 Then
                    tDatabaseStat.sCachePageCount = CType((CLng(saRowData(0)) * -1 * 1024) / CLng(tDatabaseStat.sPageSize), UInt32).ToString
                Else
                    tDatabaseStat.sCachePageCount = saRowData(0)
                End If
                ClearDataSet()

            Case Else
                ' Other types return False, with the three fields left empty.
                Return False

        End Select

        Return True
    End Function

End Class
