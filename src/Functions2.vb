' Reads ODBC data source names and driver descriptions from the Windows registry, and stores and
' reads application options in an OPTIONS database table. GetODBC lists DSN names from the
' current-user hive and then the local-machine hive. GetODBCType maps one DSN's driver description
' onto a database type. SetOptions writes rows whose OWNERS, USER_FLAG and GLOBAL_FLAG columns
' encode the option type, and GetOption and GetOptionsAll read them back by the same encoding.
' GetOptionsAll builds a list that GetOption can search in memory instead of querying.
Imports Microsoft.Win32.Registry

Public Class Functions2

    ''' <summary>
    ''' Values start at 1, so 0 (Nothing) means no type was given. GetOption relies on this in its
    ''' cache test.
    ''' </summary>
    Enum OptionType
        Option_Global = 1
        Option_Local = 2
        Option_User = 3
    End Enum
    ''' <summary>
    ''' One cached option row as built by GetOptionsAll. It is a value type, so each List.Add stores
    ''' a copy.
    ''' </summary>
    Private Structure OPTIONS
        Dim sOption As String
        Dim eOptionType As OptionType
        Dim sValue As String
    End Structure

    ''' <summary>
    ''' Doubles every single quote so the text stays inside a quoted SQL literal; for example, it's
    ''' becomes it''s.
    ''' </summary>
    Private Shared Function SqlText(ByVal sText As String) As String
        Return Replace(sText, "'", "''")
    End Function

    ''' <summary>
    ''' User DSNs come first, then machine DSNs. A name defined in both hives appears twice. An
    ''' absent hive key adds nothing.
    ''' </summary>
    Public Shared Function GetODBC() As List(Of String)
        Dim lstODBC As New List(Of String)
        Dim objKey As Microsoft.Win32.RegistryKey = CurrentUser.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)
        If objKey IsNot Nothing Then
            For Each sValueName As String In objKey.GetSubKeyNames
                ' The blank branches skip entries that are not data sources. Each hive skips a
                ' different second name.
                If sValueName = "ODBC Data Sources" Then
                ElseIf sValueName = "ODBC" Then
                Else
                    lstODBC.Add(sValueName)
                End If
            Next
        End If
        objKey = LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)
        If objKey IsNot Nothing Then
            For Each sValueName As String In objKey.GetSubKeyNames
                If sValueName = "ODBC Data Sources" Then
                ElseIf sValueName = "ODBC File DSN" Then
                Else
                    lstODBC.Add(sValueName)
                End If
            Next
        End If
        Return lstODBC
    End Function

    ''' <summary>
    ''' Looks up the DSN's driver description under ODBC Data Sources, first in the user hive and
    ''' then in the machine hive. The first matching substring sets the type, so order matters:
    ''' "Microsoft Access Driver" gives DB_ACCESS before any later test runs. The tests are
    ''' case-sensitive.
    ''' </summary>
    Public Shared Sub GetODBCType(ByRef tConnection As DB_Connection)
        Dim sODBC As String

        Dim objKey As Microsoft.Win32.RegistryKey = CurrentUser.OpenSubKey("SOFTWARE\ODBC\ODBC.INI\ODBC Data Sources", False)
        ' A user key without this DSN is dropped, so the lookup falls through to the machine hive.
        If objKey IsNot Nothing AndAlso objKey.GetValue(tConnection.sDSN) Is Nothing Then
            objKey = Nothing
        End If
        If objKey IsNot Nothing Then
            sODBC = objKey.GetValue(tConnection.sDSN).ToString
            ' An empty description leaves nODBCDatabaseTypeIndex unchanged.
            If Not String.IsNullOrEmpty(sODBC) Then
                If sODBC.Contains("Access") Then
                    tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                    Exit Sub
                ElseIf sODBC.Contains("SQL Server") Then
                    tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER
                    Exit Sub
                ElseIf sODBC.Contains("PostgreSQL") Then
                    tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_POSTGRESQL
                    Exit Sub
                ElseIf sODBC.Contains("MySQL") Then
                    tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_MYSQL
                    Exit Sub
                ElseIf sODBC.Contains("Oracle") Then
                    tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ORACLE
                    Exit Sub
                ElseIf sODBC.Contains("SQLite3") Then
                    tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                    Exit Sub
                Else
                    tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_UNKOWN
                    Exit Sub
                End If
            End If
        Else
            objKey = LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBC.INI\ODBC Data Sources", False)
            If objKey IsNot Nothing Then
                sODBC = CStr(objKey.GetValue(tConnection.sDSN))
                If Not String.IsNullOrEmpty(sODBC) Then
                    If sODBC.Contains("Access") Then
                        tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                        Exit Sub
                    ElseIf sODBC.Contains("SQL Server") Then
                        tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER
                        Exit Sub
                    ElseIf sODBC.Contains("PostgreSQL") Then
                        tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_POSTGRESQL
                        Exit Sub
                    ElseIf sODBC.Contains("MySQL") Then
                        tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_MYSQL
                        Exit Sub
                    ElseIf sODBC.Contains("Oracle") Then
                        tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ORACLE
                        Exit Sub
                    ElseIf sODBC.Contains("SQLite") Then
                        tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                        Exit Sub
                    Else
                        tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_UNKOWN
                        Exit Sub
                    End If
                End If
            Else
                ' Only a missing machine key sets DB_UNKOWN here. A missing DSN value under an
                ' existing key leaves the field unchanged.
                tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_UNKOWN
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the value list for the six named columns. Global rows have an empty owner, USER_FLAG
    ''' 0 and GLOBAL_FLAG 1. Local rows have owner sOptionsParam and both flags 0. User rows have
    ''' owner sOptionsParam, USER_FLAG 1 and GLOBAL_FLAG 0. Any other type is written as Global.
    ''' </summary>
    Public Shared Sub SetOptions(ByVal tConnection As DB_Connection, ByVal sOption As String, ByVal nOptionType As OptionType, ByVal sOptionsParam As String, ByVal sValue As String, Optional ByVal sOptionsClass As String = "")
        Dim sql As String
        Using MyDB As New Database(tConnection, "OPTIONS")
            Select Case nOptionType
                Case OptionType.Option_Global
                    sql = "'', '" & SqlText(sOption) & "', '" & SqlText(sValue) & "' ,0 , 1"
                Case OptionType.Option_Local
                    sql = "'" & SqlText(sOptionsParam) & "', '" & SqlText(sOption) & "', '" & SqlText(sValue) & "' ,0 , 0"
                Case OptionType.Option_User
                    sql = "'" & SqlText(sOptionsParam) & "', '" & SqlText(sOption) & "', '" & SqlText(sValue) & "' ,1 , 0"
                Case Else
                    sql = "'', '" & SqlText(sOption) & "', '" & SqlText(sValue) & "' ,0 , 1"
            End Select
            If Not String.IsNullOrEmpty(sOptionsClass) Then
                sql = sql & ", '" & SqlText(sOptionsClass) & "'"
                ' The third argument names positions in the column list: 1 and 2 are OWNERS and
                ' OPTIONS_NAME, and 6 adds OPTIONS_CLASS when a class is given.
                MyDB.UpdateInsert("OWNERS, OPTIONS_NAME, OPTIONS_VALUE, USER_FLAG, GLOBAL_FLAG, OPTIONS_CLASS", sql, "1,2,6", "", False)
            Else
                ' Without a class, OPTIONS_CLASS is written as an empty string.
                sql = sql & ", ''"
                MyDB.UpdateInsert("OWNERS, OPTIONS_NAME, OPTIONS_VALUE, USER_FLAG, GLOBAL_FLAG, OPTIONS_CLASS", sql, "1,2", "", False)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Returns "" when nothing matches, so callers cannot tell a missing option from an empty
    ''' value.
    ''' </summary>
    Public Shared Function GetOption(ByVal tConnection As DB_Connection, ByVal sOption As String, ByVal nOptionType As OptionType, ByVal sOptionsParam As String, Optional ByVal lstOption As List(Of Object) = Nothing, Optional ByVal sOptionsClass As String = "") As String
        Dim sql As String
        ' The in-memory path needs a non-empty list, a name and a nonzero type. Otherwise the
        ' database is queried.
        If lstOption IsNot Nothing AndAlso sOption IsNot Nothing AndAlso Not nOptionType = Nothing AndAlso lstOption.Count > 0 Then
            Try
                ' Matches on name and type only; sOptionsParam and sOptionsClass are ignored here.
                ' A list item that is not OPTIONS throws a cast error, and the Catch turns it into
                ' "".
                For Each oOption As OPTIONS In lstOption
                    If oOption.sOption = sOption And oOption.eOptionType = nOptionType Then
                        Return oOption.sValue
                    End If
                Next
                Return ""
            Catch
                Return ""
            End Try
        Else
            Using MyDB As New Database(tConnection, "OPTIONS")
                Dim sRowData() As String = Nothing
                Select Case nOptionType
                    Case OptionType.Option_Global
                        ' Global lookups ignore OWNERS. User and Local lookups require OWNERS to
                        ' equal sOptionsParam.
                        sql = "SELECT OPTIONS_VALUE FROM OPTIONS WHERE OPTIONS_NAME = '" & SqlText(sOption) & "' AND GLOBAL_FLAG <> 0 "
                    Case OptionType.Option_User
                        sql = "SELECT OPTIONS_VALUE FROM OPTIONS WHERE OPTIONS_NAME = '" & SqlText(sOption) & "' AND USER_FLAG <> 0  AND OWNERS = '" & SqlText(sOptionsParam) & "'"
                    Case OptionType.Option_Local
                        sql = "SELECT OPTIONS_VALUE FROM OPTIONS WHERE OPTIONS_NAME = '" & SqlText(sOption) & "' AND GLOBAL_FLAG = 0 AND USER_FLAG = 0 AND OWNERS = '" & SqlText(sOptionsParam) & "'"
                    Case Else
                        ' An unrecognised type looks for global rows that also belong to
                        ' sOptionsParam.
                        sql = "SELECT OPTIONS_VALUE FROM OPTIONS WHERE OPTIONS_NAME = '" & SqlText(sOption) & "' AND GLOBAL_FLAG <> 0 AND OWNERS = '" & SqlText(sOptionsParam) & "'"
                End Select
                If Not String.IsNullOrEmpty(sOptionsClass) Then
                    sql = sql & " AND OPTIONS_CLASS = '" & SqlText(sOptionsClass) & "'"
                End If
                MyDB.SqlDataSet(sql)
                ' With no ORDER BY, the value comes from whichever row the database returns first.
                If MyDB.DataRowCount > 0 Then
                    MyDB.GetDataRow(sRowData, 0)
                    Return sRowData(0)
                Else
                    Return ""
                End If
            End Using
        End If
    End Function

    ''' <summary>
    ''' Loads global rows, every row owned by sOptionsParam, and local rows owned by this computer's
    ''' name. The result can be passed to GetOption as its cache.
    ''' </summary>
    Public Shared Function GetOptionsAll(ByVal tConnection As DB_Connection, ByVal sOptionsParam As String) As List(Of Object)
        Dim lstOption As New List(Of Object), tOption As New OPTIONS, bOptionTypeSet As Boolean = False

        Dim sql As String
        Dim sRowData() As String = Nothing

        Using MyDB As New Database(tConnection, "OPTIONS")
            sql = "SELECT OPTIONS_NAME, OWNERS, OPTIONS_VALUE, GLOBAL_FLAG, USER_FLAG"
            sql = sql & " FROM OPTIONS WHERE GLOBAL_FLAG != 0 OR OWNERS = '" & SqlText(sOptionsParam) & "'"
            sql = sql & " OR (GLOBAL_FLAG = 0 AND USER_FLAG = 0 AND OWNERS = '" & SqlText(SystemInformation.ComputerName) & "')"
            MyDB.SqlDataSet(sql)
            ' Runs from 0 through DataRowCount - 1, and a GetDataRow failure there is not
            ' caught. The row's flags are columns 3 (GLOBAL_FLAG) and 4 (USER_FLAG) of the SELECT.
            For i As Integer = 0 To MyDB.DataRowCount - 1
                MyDB.GetDataRow(sRowData, i)
                Try
                    ' The three checks run in order and a later match overwrites an earlier one. A
                    ' row with GLOBAL_FLAG "1" and USER_FLAG "1" ends up as Option_User. CBool
                    ' throws on text such as "" or "abc", and the empty Catch then skips that
                    ' check.
                    If Not CBool(sRowData(3)) And Not CBool(sRowData(4)) Then
                        tOption.eOptionType = OptionType.Option_Local
                        bOptionTypeSet = True
                    End If
                Catch
                End Try
                Try
                    If CBool(sRowData(3)) Then
                        tOption.eOptionType = OptionType.Option_Global
                        bOptionTypeSet = True
                    End If
                Catch
                End Try
                Try
                    If CBool(sRowData(4)) Then
                        tOption.eOptionType = OptionType.Option_User
                        bOptionTypeSet = True
                    End If
                Catch
                End Try
                ' tOption and bOptionTypeSet are declared outside the loop and are not reset per
                ' row.
                If bOptionTypeSet Then
                    tOption.sOption = sRowData(0)
                    tOption.sValue = sRowData(2)
                    lstOption.Add(tOption)
                End If
            Next
        End Using

        ' Returns an empty list when no rows match.
        Return lstOption
    End Function

End Class
