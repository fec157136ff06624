' Keeps the in-memory DataSet table named by sDataTableName in step with the databases the class
' connects to. SQLDataSetUpdate writes pending row changes back through a provider-specific
' adapter chosen by nDatabaseType. The two CopyTable overloads read a source table into dbDataSet,
' turn each row into a value string and hand the column list and rows to Insert on the destination
' connection. The row helpers read, count and add rows in that same table. They report failures
' through return strings, -1 or False together with sLastError. Every helper assumes that an
' earlier query has filled dbDataSet under the current sDataTableName.
Imports System.Reflection

Partial Public Class Database

    Implements IDisposable

    ''' <summary>
    ''' Update von DataSet
    ''' </summary>
    ''' <param name="sSqlCommand">SQL-Command</param>
    ''' <returns>Errorstring</returns>
    Public Function SQLDataSetUpdate(ByVal sSqlCommand As String) As String

        ' Returns an empty string on success and the exception message on failure, so callers test
        ' the string rather than catch an exception. The given SELECT only describes the table so
        ' that the command builder can generate INSERT, UPDATE and DELETE statements for the
        ' adapter.
        Dim sRes As String = ""

        Try
            Select Case nDatabaseType

                Case eDatabaseType.DB_SQL_SERVER

                    ' The builder cb is never read again, but constructing it registers it with
                    ' the adapter, which is what lets Update produce write commands from a plain
                    ' SELECT.
                    Dim Cn As New SqlClient.SqlConnection(ConnectionString())
                    Dim MyCommand As New SqlClient.SqlCommand(sSqlCommand, Cn)
                    Dim cmdDA As New SqlClient.SqlDataAdapter(MyCommand)
                    Dim cb As New SqlClient.SqlCommandBuilder(cmdDA)
                    MyCommand.CommandTimeout = nCommandTimeout
                    Try
                        Cn.Open()
                        ' Update sends every added, changed or deleted row of the sDataTableName
                        ' table. AcceptChanges runs only after Update succeeds, so on failure the
                        ' rows keep their pending state and a later call can retry them.
                        cmdDA.Update(dbDataSet, sDataTableName)
                        dbDataSet.AcceptChanges()
                    Catch ex As Exception
                        sRes = ex.Message
                    End Try
                    ' These disposals sit outside the inner Try, and the inner Catch swallows the
                    ' error, so they run whether Update worked or not.
                    MyCommand.Dispose()
                    cmdDA.Dispose()
                    Cn.Dispose()

                ' All OLE DB based types share one code path; only the provider classes differ
                ' from the SQL Server branch.
                Case eDatabaseType.DB_ORACLE_OLEDB, _
                     eDatabaseType.DB_ACCESS, _
                     eDatabaseType.DB_OLEDB, _
                     eDatabaseType.DB_EXCEL, _
                     eDatabaseType.DB_DBASE, _
                     eDatabaseType.DB_TEXT, _
                     eDatabaseType.DB_FOXPRO, _
                     eDatabaseType.DB_MSOLAP

                    Dim Cn As New OleDb.OleDbConnection(ConnectionString())
                    Dim MyCommand As New OleDb.OleDbCommand(sSqlCommand, Cn)
                    Dim cmdDA As New OleDb.OleDbDataAdapter(MyCommand)
                    Dim cb As New OleDb.OleDbCommandBuilder(cmdDA)
                    MyCommand.CommandTimeout = nCommandTimeout
                    Try
                        Cn.Open()
                        cmdDA.Update(dbDataSet, sDataTableName)
                        dbDataSet.AcceptChanges()
                    Catch ex As Exception
                        sRes = ex.Message
                    End Try
                    MyCommand.Dispose()
                    cmdDA.Dispose()
                    Cn.Dispose()

                Case eDatabaseType.DB_ODBC

                    Dim Cn As New Odbc.OdbcConnection(ConnectionString())
                    Dim MyCommand As New Odbc.OdbcCommand(sSqlCommand, Cn)
                    Dim cmdDA As New Odbc.OdbcDataAdapter(MyCommand)
                    Dim cb As New Odbc.OdbcCommandBuilder(cmdDA)
                    MyCommand.CommandTimeout = nCommandTimeout
                    Try
                        Cn.Open()
                        cmdDA.Update(dbDataSet, sDataTableName)
                        dbDataSet.AcceptChanges()
                    Catch ex As Exception
                        sRes = ex.Message
                    End Try
                    MyCommand.Dispose()
                    cmdDA.Dispose()
                    Cn.Dispose()

                ' System.Data.SQLite is bound late through reflection and loaded from the file
                ' path in sSQLite, so the class needs no compile-time reference to it.
                Case eDatabaseType.DB_SQLITE

                    Dim assSqLite As System.Reflection.Assembly = Nothing

                    For Each oAssembly As System.Reflection.Assembly In _
                            System.AppDomain.CurrentDomain.GetAssemblies()
                        ' Reuses an assembly already loaded from the same path, compared
                        ' case-insensitively, so LoadFrom is not called for it again. The
                        ' IsDynamic test comes first because Location throws for dynamic
                        ' assemblies.
                        If Not oAssembly.IsDynamic AndAlso oAssembly.Location.ToLower() = sSQLite.ToLower() Then
                            assSqLite = oAssembly
                            Exit For
                        End If
                    Next

                    If assSqLite Is Nothing Then
                        assSqLite = System.Reflection.Assembly.LoadFrom(sSQLite)
                    End If

                    ' Declared As Object, so all member access below goes through InvokeMember.
                    Dim MyConnection As Object
                    Dim MyCommand As Object
                    Dim cmdDA As Object

                    MyConnection = Activator.CreateInstance( _
                            assSqLite.GetType("System.Data.SQLite.SQLiteConnection"), _
                        New Object() {ConnectionString()})

                    Dim acmdCommand As Type = _
                            assSqLite.GetType("System.Data.SQLite.SQLiteCommand")
                    Dim aargsCommand As Object() = _
                        {sSqlCommand, MyConnection}

                    MyCommand = Activator.CreateInstance(acmdCommand, aargsCommand)

                    cmdDA = Activator.CreateInstance(assSqLite.GetType("System.Data.SQLite.SQLiteDataAdapter"), _
                        New [Object]() {MyCommand})

                    ' As in the other branches, creating the builder is enough to attach it to the
                    ' adapter.
                    Dim cb As Object = _
                        Activator.CreateInstance(assSqLite.GetType("System.Data.SQLite.SQLiteCommandBuilder"), _
                        New [Object]() {cmdDA})

                    MyCommand.GetType().InvokeMember("CommandTimeout", _
                                BindingFlags.SetProperty, _
                                Type.DefaultBinder, _
                                MyCommand, _
                                New [Object]() {nCommandTimeout})

                    Try
                        MyConnection.GetType().InvokeMember("Open", BindingFlags.InvokeMethod, Nothing, MyConnection, Nothing)
                        ' Only this branch records the affected row count in nLastRows; the other
                        ' providers leave it unchanged.
                        nLastRows = CInt(cmdDA.GetType().InvokeMember("Update", _
                                                            BindingFlags.InvokeMethod, _
                                                            Type.DefaultBinder, _
                                                            cmdDA, _
                                                            New [Object]() {dbDataSet, sDataTableName}))
                        dbDataSet.AcceptChanges()

                    Catch ex As Exception
                        sRes = ex.Message
                    End Try

                    ' Dispose is called by reflection in the same order as in the typed branches:
                    ' command, adapter, connection.
                    MyCommand.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, MyCommand, Nothing)
                    cmdDA.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, cmdDA, Nothing)
                    MyConnection.GetType().InvokeMember("Dispose", BindingFlags.InvokeMethod, Nothing, MyConnection, Nothing)

                ' DB_ADOMD is accepted but does nothing, so the method returns an empty string as
                ' if the update had worked.
                Case eDatabaseType.DB_ADOMD


                Case Else
                    sRes = "No Database"

            End Select

        Catch ex As Exception
            ' Errors outside the inner blocks land here, such as a failing constructor or a
            ' missing SQLite type. Only the message is logged and the method returns at once, so
            ' the combined log entry below is not written a second time.
            If tConnection.bErrorLog Then
                Using InternLog As New Log(LogFile, 1, True)
                    InternLog.WriteLog(ex.Message, LogType.TYP_ERROR)
                End Using
            End If
            sRes = ex.Message
            Return sRes
        End Try

        ' Inner failures and "No Database" are logged here together with the SQL text that caused
        ' them, but only when error logging is switched on for the connection.
        If tConnection.bErrorLog AndAlso Not String.IsNullOrEmpty(sRes) Then
            Using InternLog As New Log(LogFile, 1, True)
                InternLog.WriteLog(sSqlCommand & Environment.NewLine & sRes, LogType.TYP_ERROR)
            End Using
        End If

        Return sRes

    End Function

    ''' <summary>
    ''' Copies a table between two connections. It runs SELECT * on the source into dbDataSet,
    ''' builds a quoted column list for the destination's dialect and passes one value string per
    ''' row to Insert. Afterwards tConnection and nDatabaseType are left pointing at the
    ''' destination. With a null dbDataSet nothing is copied and an empty string is returned.
    ''' </summary>
    Public Function CopyTable(ByVal tConnectionStringSource As DB_Connection, _
                              ByVal tConnectionStringDestination As DB_Connection, _
                              ByVal sTableName As String, _
                              Optional ByVal bShowStat As Boolean = False, _
                              Optional ByVal sWhere As String = "") As String

        Dim sCommand As String = ""

        If dbDataSet Is Nothing Then
            Return ""
        End If

        If sTableName Is Nothing Then sTableName = ""
        ' Single quotes are stripped from the name, so "Cust'omers" becomes "Customers"; otherwise
        ' the name goes into the SQL unchanged.
        sTableName = sTableName.Replace("'", "")

        ' The table name doubles as the DataTable key in dbDataSet, so the SELECT result and the
        ' column lookup below meet under the same name.
        sDataTableName = sTableName

        ' Switches the shared connection state to the source before querying, and blanks the
        ' connection string held in tConnection at the same time as the type changes.
        tConnection = tConnectionStringSource
        nDatabaseType = CType(tConnection.nDatabaseTypeIndex, eDatabaseType)
        tConnection.sConnectionString = ""

        ' sWhere is appended verbatim: "WHERE Id > 5" gives "SELECT * FROM Orders WHERE Id > 5".
        ' With the default empty filter the statement simply ends in a space.
        SqlDataSet("SELECT * FROM " & sTableName & " " & sWhere)

        Dim nDestinationType As eDatabaseType = CType(tConnectionStringDestination.nDatabaseTypeIndex, eDatabaseType)
        'Spaltennamen auslesen!
        Using dTable As DataTable = dbDataSet.Tables(sTableName)

            For nCol As Integer = 0 To dTable.Columns.Count - 1

                ' Quoting is chosen from the destination database type, where the insert runs.
                ' Caption equals ColumnName unless a caption was set.
                If nDestinationType = eDatabaseType.DB_SQL_SERVER OrElse nDestinationType = eDatabaseType.DB_ACCESS OrElse nDestinationType = eDatabaseType.DB_SQLITE Then
                    ' Example for SQL Server with columns Id and Name: the loop builds
                    ' "[Id],[Name],". MySQL gets backticks, Oracle and DB2 get double quotes, and
                    ' every other type gets brackets.
                    sCommand &= "[" & dTable.Columns(nCol).Caption.ToString & "],"
                ElseIf nDestinationType = eDatabaseType.DB_MYSQL Then
                    sCommand &= "`" & dTable.Columns(nCol).Caption.ToString & "`,"
                ElseIf nDestinationType = eDatabaseType.DB_ORACLE OrElse _
                    nDestinationType = eDatabaseType.DB_ORACLE_NATIVE OrElse _
                    nDestinationType = eDatabaseType.DB_ORACLE_OLEDB OrElse _
                    nDestinationType = eDatabaseType.DB_DB2 Then
                    sCommand &= """" & dTable.Columns(nCol).Caption.ToString & ""","
                Else
                    sCommand &= "[" & dTable.Columns(nCol).Caption.ToString & "],"
                End If
            Next

        End Using

        ' Drops the comma left after the last column, turning "[Id],[Name]," into "[Id],[Name]".
        sCommand = sCommand.Substring(0, sCommand.Length - 1)

        ' tConnection moves to the destination before the rows are read, but nDatabaseType keeps
        ' the source type until after the loop. The row strings get the destination type
        ' explicitly through the third argument.
        tConnection = tConnectionStringDestination

        ' One string per row. DataRowCount still reads the source table here because
        ' sDataTableName has not changed.
        Dim sFields(DataRowCount() - 1) As String

        For nRow As Integer = 0 To DataRowCount() - 1
            sFields(nRow) = ""
            GetDataRow(sFields(nRow), nRow, CType(tConnection.nDatabaseTypeIndex, eDatabaseType))
        Next

        nDatabaseType = CType(tConnection.nDatabaseTypeIndex, eDatabaseType)
        tConnection.sConnectionString = ""

        ' sDataTableName still holds the source name at this point, unlike the other overload,
        ' which assigns the destination name before calling Insert.
        Return Insert(sCommand, sFields, bShowStat, False)

    End Function

    ''' <summary>
    ''' Performs the same copy as the overload above, except that the destination table may have a
    ''' different name. The source name is used for the SELECT and the DataTable key, and the
    ''' destination name is set through DataTableName just before Insert.
    ''' </summary>
    Public Function CopyTable(ByVal tConnectionStringSource As DB_Connection, _
                              ByVal tConnectionStringDestination As DB_Connection, _
                              ByVal sTableNameSource As String, _
                              ByVal sTableNameDestination As String, _
                              Optional ByVal bShowStat As Boolean = False, _
                              Optional ByVal sWhere As String = "") As String

        Dim sCommand As String = ""

        If dbDataSet Is Nothing Then
            Return ""
        End If

        If sTableNameSource Is Nothing Then sTableNameSource = ""
        If sTableNameDestination Is Nothing Then sTableNameDestination = ""
        ' Both names lose single quotes the same way, so "Cust'omers" becomes "Customers".
        sTableNameSource = sTableNameSource.Replace("'", "")
        sTableNameDestination = sTableNameDestination.Replace("'", "")

        sDataTableName = sTableNameSource

        tConnection = tConnectionStringSource
        nDatabaseType = CType(tConnection.nDatabaseTypeIndex, eDatabaseType)
        tConnection.sConnectionString = ""

        SqlDataSet("SELECT * FROM " & sTableNameSource & " " & sWhere)

        Dim nDestinationType As eDatabaseType = CType(tConnectionStringDestination.nDatabaseTypeIndex, eDatabaseType)
        'Spaltennamen auslesen!
        Using dTable As DataTable = dbDataSet.Tables(sTableNameSource)

            For nCol As Integer = 0 To dTable.Columns.Count - 1

                ' Quoting follows the destination type exactly as in the other overload.
                If nDestinationType = eDatabaseType.DB_SQL_SERVER OrElse nDestinationType = eDatabaseType.DB_ACCESS OrElse nDestinationType = eDatabaseType.DB_SQLITE Then
                    sCommand &= "[" & dTable.Columns(nCol).Caption.ToString & "],"
                ElseIf nDestinationType = eDatabaseType.DB_MYSQL Then
                    sCommand &= "`" & dTable.Columns(nCol).Caption.ToString & "`,"
                ElseIf nDestinationType = eDatabaseType.DB_ORACLE OrElse _
                    nDestinationType = eDatabaseType.DB_ORACLE_NATIVE OrElse _
                    nDestinationType = eDatabaseType.DB_ORACLE_OLEDB OrElse _
                    nDestinationType = eDatabaseType.DB_DB2 Then
                    sCommand &= """" & dTable.Columns(nCol).Caption.ToString & ""","
                Else
                    sCommand &= "[" & dTable.Columns(nCol).Caption.ToString & "],"
                End If
            Next

        End Using

        sCommand = sCommand.Substring(0, sCommand.Length - 1)

        tConnection = tConnectionStringDestination

        Dim sFields(DataRowCount() - 1) As String

        ' Rows are still read from the source DataTable here; the value strings are all built
        ' before the name changes.
        For nRow As Integer = 0 To DataRowCount() - 1
            sFields(nRow) = ""
            GetDataRow(sFields(nRow), nRow, CType(tConnection.nDatabaseTypeIndex, eDatabaseType))
        Next

        nDatabaseType = CType(tConnection.nDatabaseTypeIndex, eDatabaseType)
        tConnection.sConnectionString = ""

        ' Placed after the row loop, because that loop still has to find the data under the source
        ' name.
        DataTableName = sTableNameDestination

        Return Insert(sCommand, sFields, bShowStat, False)

    End Function

    ''' <summary>
    ''' Gibt die aktuell ausgewählte Row im Grid zurück
    ''' </summary>
    Public Function GetActualRow(ByRef tblDataTable As DataGridView, _
                                 ByRef nRowNumber As Integer) As String

        ' Scans grid rows by index, up to the DataTable's row count, and stores the first selected
        ' index in nRowNumber. If no row is selected, nRowNumber keeps the value the caller passed
        ' in. Returns "" on success or the exception message.
        Try
            Using dTable As DataTable = dbDataSet.Tables(sDataTableName)
                For i As Integer = 0 To dTable.Rows.Count - 1
                    If tblDataTable.Rows(i).Selected Then
                        nRowNumber = i
                        Exit For
                    End If
                Next
            End Using
        Catch ex As Exception
            Return ex.Message.ToString
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Returns the row count of the current table, or -1 when dbDataSet or the named table is
    ''' missing or an error occurs. In those cases sLastError holds the reason, which is the
    ''' standard null-reference message for a missing object.
    ''' </summary>
    Public Function DataRowCount() As Integer
        Try
            If Not dbDataSet Is Nothing Then
                ' DataTableCollection returns Nothing for an unknown name instead of throwing,
                ' which is why the Nothing test is needed here.
                Using dTable As DataTable = dbDataSet.Tables(sDataTableName)
                    If Not dTable Is Nothing Then
                        Return dTable.Rows.Count
                    Else
                        sLastError = New System.NullReferenceException().Message.ToString
                    End If
                End Using

            Else
                sLastError = New System.NullReferenceException().Message.ToString
            End If

        Catch ex As Exception

            sLastError = ex.ToString

        End Try
        Return -1
    End Function

    ''' <summary>
    ''' Follows the same contract as DataRowCount but counts columns: the count, or -1 with
    ''' sLastError set.
    ''' </summary>
    Public Function DataColumnCount() As Integer

        Try
            If Not dbDataSet Is Nothing Then
                Using dTable As DataTable = dbDataSet.Tables(sDataTableName)
                    If Not dTable Is Nothing Then
                        Return dTable.Columns.Count
                    Else
                        sLastError = New System.NullReferenceException().Message.ToString
                    End If
                End Using

            Else
                sLastError = New System.NullReferenceException().Message.ToString
            End If

        Catch ex As Exception
            sLastError = ex.ToString
        End Try

        Return -1

    End Function

    ''' <summary>
    ''' Splits the text on commas and assigns the pieces to columns 0, 1, 2 in order, so "1,abc"
    ''' fills the first two columns and leaves the rest at their defaults. A value containing a
    ''' comma is split as well. More pieces than columns, or a piece that cannot convert to its
    ''' column type, makes the method return False with sLastError set.
    ''' </summary>
    Public Function AddDataRow(ByVal sValues As String) As Boolean

        Try
            Dim dRow As DataRow
            Dim asValues() As String = sValues.Split(","c)

            Using dTable As DataTable = dbDataSet.Tables(sDataTableName)
                dRow = dTable.NewRow
                For i As Integer = 0 To asValues.Length - 1
                    dRow(i) = asValues(i)
                Next
                ' The row is only added to the in-memory table; SQLDataSetUpdate has to run to
                ' write it to the database.
                dTable.Rows.Add(dRow)
                Return True
            End Using

        Catch ex As Exception
            sLastError = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like the string overload but takes the values already separated, so a value may
    ''' contain commas.
    ''' </summary>
    Public Function AddDataRow(ByVal asValues() As String) As Boolean

        Try
            Dim dRow As DataRow

            Using dTable As DataTable = dbDataSet.Tables(sDataTableName)
                dRow = dTable.NewRow
                For i As Integer = 0 To asValues.Length - 1
                    dRow(i) = asValues(i)
                Next
                dTable.Rows.Add(dRow)
                Return True

            End Using

        Catch ex As Exception
            sLastError = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills asResult with the cells of row nRowNumber as strings and returns "" or an error text.
    ''' Unlike GetDataRow, it handles a missing table, an empty table and an exception separately,
    ''' and it never leaves asResult as Nothing on return.
    ''' </summary>
    Public Function GetDataRowGehtnochnichtsorichtig(ByRef asResult() As String, ByVal nRowNumber As Integer) As String

        Dim dRow As DataRow

        Try
            Using dTable As DataTable = dbDataSet.Tables(sDataTableName)

                ' A missing table gives a one-element blank array and returns the full ToString
                ' text of a null-reference exception, not just its message.
                If dTable Is Nothing Then
                    ReDim asResult(0)
                    asResult(0) = ""
                    Return New System.NullReferenceException().ToString
                End If

                If Not dTable Is Nothing AndAlso dTable.Rows.Count > 0 Then
                    dRow = dTable.Rows(nRowNumber)

                    ReDim asResult(dRow.ItemArray.Length - 1)

                    For i As Integer = 0 To dRow.ItemArray.Length - 1
                        Try
                            If dTable.Columns(dTable.Columns(i).ColumnName).DataType.ToString = _
                                "System.DateTime" Then
                                ' DateTime values lose the " 00:00:00" suffix, so a midnight value
                                ' prints without a time while other times are kept. This only
                                ' matches when the current culture renders midnight in exactly
                                ' that form.
                                asResult(i) = dRow.Item(i).ToString.Replace(" 00:00:00", String.Empty)
                            Else
                                asResult(i) = dRow.Item(i).ToString
                            End If
                        Catch
                            asResult(i) = ""
                        End Try

                    Next

                ElseIf Not dTable Is Nothing AndAlso dTable.Columns.Count > 1 Then

                    ' With no rows the result still has one blank entry per column, so callers can
                    ' index it by column. A one-column empty table falls through to the single
                    ' blank entry below, which has the same length.
                    ReDim asResult(dTable.Columns.Count - 1)
                    For i As Integer = 0 To dTable.Columns.Count - 1
                        asResult(i) = ""
                    Next

                Else

                    ReDim asResult(0)
                    asResult(0) = ""

                End If

            End Using

        Catch ex As Exception

            ' On an exception, such as an out-of-range row number, the result is rebuilt as blanks
            ' sized to the column count. If even that fails, a single blank entry is used, and the
            ' caller gets the original exception's message.
            Try

                Using dTable As DataTable = dbDataSet.Tables(sDataTableName)
                    ReDim asResult(dTable.Columns.Count - 1)

                    For i As Integer = 0 To dTable.Columns.Count - 1
                        asResult(i) = ""
                    Next
                End Using

                If asResult Is Nothing Then
                    ReDim asResult(0)
                    asResult(0) = ""
                End If

            Catch
                ReDim asResult(0)
                asResult(0) = ""

            End Try

            Return ex.Message.ToString

        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Returns the cells of row nRowNumber as strings, with the same midnight trimming as above,
    ''' and "" on success. On a failure such as an index past the last row, the result becomes one
    ''' blank entry per column when the table can still be found, and the exception message is
    ''' returned.
    ''' </summary>
    Public Function GetDataRow(ByRef asResult() As String, ByVal nRowNumber As Integer) As String

        Dim dRow As DataRow

        Try
            Using dTable As DataTable = dbDataSet.Tables(sDataTableName)
                dRow = dTable.Rows(nRowNumber)

                ReDim asResult(dRow.ItemArray.Length - 1)

                For i As Integer = 0 To dRow.ItemArray.Length - 1
                    ' The per-cell Try turns a failing conversion into an empty string for that
                    ' column only, so one bad cell does not discard the whole row.
                    Try
                        If dTable.Columns(dTable.Columns(i).ColumnName).DataType.ToString = _
                            "System.DateTime" Then
                            asResult(i) = dRow.Item(i).ToString.Replace(" 00:00:00", String.Empty)
                        Else
                            asResult(i) = dRow.Item(i).ToString
                        End If
                    Catch
                        asResult(i) = ""
                    End Try

                Next
            End Using
        Catch ex As Exception

            ' If the table itself is missing, this fallback fails too, and asResult keeps whatever
            ' it held before the call because the failure came before its ReDim.
            Try
                Using dTable As DataTable = dbDataSet.Tables(sDataTableName)
                    ReDim asResult(dTable.Columns.Count - 1)

                    For i As Integer = 0 To dTable.Columns.Count - 1
                        asResult(i) = ""
                    Next
                End Using
            Catch
            End Try

            Return ex.Message.ToString

        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Returns the raw bytes of one cell. It returns Nothing when the cell is DBNull, holds a
    ''' non-binary type, or either index is out of range, because the cast or lookup then throws and
    ''' the Catch swallows it.
    ''' </summary>
    Public Function GetDataRowItemBinary(ByVal nColumnNumber As Integer, _
                                         ByVal nRowNumber As Integer) As Byte()

        Try
            Using dTable As DataTable = dbDataSet.Tables(sDataTableName)
                Return CType(dTable.Rows(nRowNumber).Item(nColumnNumber), Byte())
            End Using

        Catch
            Return Nothing
        End Try

    End Function

    Public Function GetDataRow(ByRef sResult As String, ByVal nRowNumber As Integer) As String
        ' All string-result overloads forward to the six-parameter GetDataRow, and the result
        ' arrives in sResult by reference. Omitted arguments become an empty identity, DB_UNKOWN,
        ' and False for both the ISO-date and empty-string-null flags.
        Return GetDataRow(sResult, nRowNumber, "", eDatabaseType.DB_UNKOWN, False, False)
    End Function

    Public Function GetDataRow(ByRef sResult As String, ByVal nRowNumber As Integer, _
                               ByVal tDatabaseType As eDatabaseType) As String
        ' CopyTable uses this form, passing the destination type so each row is formatted for the
        ' database that receives it.
        Return GetDataRow(sResult, nRowNumber, "", tDatabaseType, False, False)
    End Function

    Public Function GetDataRow(ByRef sResult As String, ByVal nRowNumber As Integer, _
                               ByVal tDatabaseType As eDatabaseType, _
                               ByVal bEmptyStringNull As Boolean) As String
        ' Passes bEmptyStringNull through while keeping the empty identity and the False ISO-date
        ' flag.
        Return GetDataRow(sResult, nRowNumber, "", tDatabaseType, False, bEmptyStringNull)
    End Function

    Public Function GetDataRow(ByRef sResult As String, ByVal nRowNumber As Integer, _
                               ByVal sIdentity As String, _
                               ByVal tDatabaseType As eDatabaseType) As String
        ' Passes a caller-supplied identity with both flags False.
        Return GetDataRow(sResult, nRowNumber, sIdentity, tDatabaseType, False, False)
    End Function

    Public Function GetDataRow(ByRef sResult As String, ByVal nRowNumber As Integer, _
                               ByVal sIdentity As String, _
                               ByVal tDatabaseType As eDatabaseType, _
                               ByVal bEmptyStringNull As Boolean) As String
        Return GetDataRow(sResult, nRowNumber, sIdentity, tDatabaseType, False, bEmptyStringNull)
    End Function

    Public Function GetDataRow(ByRef sResult As String, ByVal nRowNumber As Integer, _
                               ByVal tDatabaseType As eDatabaseType, _
                               ByVal bIsoDate As Boolean, _
                               ByVal bEmptyStringNull As Boolean) As String
        ' This is the only forwarding overload that passes bIsoDate through; all the others send
        ' False.
        Return GetDataRow(sResult, nRowNumber, "", tDatabaseType, bIsoDate, bEmptyStringNull)
    End Function

End Class
