' Builds the provider connection string for a Database instance from its DB_Connection profile,
' and holds the DataSet that query results are kept in. The constructor copies profile settings
' into instance fields and sets defaults before any connection string exists. ConnectionString
' joins key=value parts in a fixed order and stores the result back into
' tConnection.sConnectionString; it also resets bTransaction and may replace one provider DLL
' path. Once that stored string is non-empty and bCreateDatabaseFile is False, later calls return
' it unchanged without reading the other profile fields again. GetDataSet, SetDataSet and
' ClearDataSet manage dbDataSet and dbDataSetSchema.
Option Strict Off
Option Explicit On
Imports SevenZip
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math

Partial Public Class Database
    Implements IDisposable

#Region "Private Variables"

#End Region

#Region "New"
    ''' <summary>
    ''' Passes a new DB_Connection and an empty table name to the main constructor, so DataTableName
    ''' becomes "Table".
    ''' </summary>
    Public Sub New()
        Me.New(New DB_Connection, "")
    End Sub

    ''' <summary>
    ''' Works on a copy of the connection profile; msTable is the table that SqlDataSet fills
    ''' ("Table", the data adapter's default name, when none is given).
    ''' The provider DLLs are looked for in sExternDllPath, else in the program folder.
    ''' </summary>
    Public Sub New(ByVal mtConnection As DB_Connection, Optional ByVal msTable As String = "")
        tConnection = mtConnection
        ' The profile keeps both database types as plain indexes, and they are cast to
        ' eDatabaseType here.
        nDatabaseType = CType(tConnection.nDatabaseTypeIndex, eDatabaseType)
        nODBCDatabaseType = CType(tConnection.nODBCDatabaseTypeIndex, eDatabaseType)
        bTransaction = tConnection.bTransaction
        dbDataSet = New DataSet
        dbDataSetSchema = New DataSet
        DataTableName = If(String.IsNullOrEmpty(msTable), "Table", msTable)
        nCommandTimeout = 30
        sLastError = ""
        ClearValues()
        SetDllPaths()
        ' When no log folder is given, _LogFile is not set by the constructor at all.
        If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then _LogFile = Path.Combine(tConnection.sErrorLogPath, "Database.log")
    End Sub
#End Region

#Region "ConnectionString"
    Public Function ConnectionString() As String
        ' Returns the cached or user-supplied string as it is; bCreateDatabaseFile forces a
        ' rebuild so the SQLite branch below can leave out FailIfMissing.
        If (String.IsNullOrEmpty(tConnection.sConnectionString) = False) AndAlso (tConnection.bCreateDatabaseFile = False) Then
            Return tConnection.sConnectionString
        End If

        Dim sConnectionString As String = ""

        ' Later branches call sPassword.Trim without a null check (SQL Server CE, UID/PWD, User
        ' Id/Password), so a Nothing password would throw there without this.
        If tConnection.sPassword Is Nothing Then tConnection.sPassword = ""

        If (String.IsNullOrEmpty(tConnection.sDSN) = False) Then
            ' Each part adds a ";" only when something is already present, so DSN "x" and Provider
            ' "y" give "DSN=x;Provider=y" with no leading separator.
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            sConnectionString &= "DSN=" & tConnection.sDSN.Trim
        End If

        If (String.IsNullOrEmpty(tConnection.sProvider) = False) Then
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            sConnectionString &= "Provider=" & tConnection.sProvider.Trim
        End If

        ' With an SID set, the server name goes into the Oracle descriptor instead; for non-Oracle
        ' types with an SID, no server part is written at all.
        If (String.IsNullOrEmpty(tConnection.sServer) = False) AndAlso (String.IsNullOrEmpty(tConnection.sSID) = True) Then
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            sConnectionString &= "Server=" & tConnection.sServer.Trim
        End If

        If (String.IsNullOrEmpty(tConnection.sDatabase) = False) Then
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            ' Analysis Services connections name the database with Initial Catalog; every other
            ' type uses Database.
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ADOMD Or tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_MSOLAP Then
                sConnectionString &= "Initial Catalog=" & tConnection.sDatabase.Trim
            Else
                sConnectionString &= "Database=" & tConnection.sDatabase.Trim
            End If
        End If

        If (String.IsNullOrWhiteSpace(tConnection.sSID) = False) Then
            If (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ORACLE _
            OrElse tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ORACLE_NATIVE _
            OrElse tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ORACLE_OLEDB) Then
                If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
                ' The port is fixed at 1521. With server "dbhost" and SID "ORCL" this gives Data
                ' Source=(DESCRIPTION=(ADDRESS=(PROTOCOL=tcp)(HOST=dbhost)(PORT=1521))(CONNECT_DATA=(SID=ORCL))).
                sConnectionString &= "Data Source=(DESCRIPTION=(ADDRESS=(PROTOCOL=tcp)" _
                                  & "(HOST=" & tConnection.sServer.Trim & ")" _
                                  & "(PORT=1521))(CONNECT_DATA=(SID=" & tConnection.sSID.Trim & ")))"
            End If
        End If

        ' bInMemory opens this branch even when sDataSource is empty; in-memory only changes the
        ' result for SQLite.
        If (String.IsNullOrEmpty(tConnection.sDataSource) = False) OrElse (tConnection.bInMemory = True) Then
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then
                ' A path that starts with exactly two backslashes gets two more, and the result is
                ' written back into the profile. The "\\\\" test stops it from being doubled again
                ' on a later rebuild.
                If (String.IsNullOrEmpty(tConnection.sDataSource) = False) AndAlso tConnection.sDataSource.Trim.StartsWith("\\") AndAlso (tConnection.sDataSource.Trim.StartsWith("\\\\") = False) Then
                    tConnection.sDataSource = "\\" & tConnection.sDataSource.Trim
                End If

                ' All three SQLite branches write the same Data Source and FailIfMissing parts;
                ' only a non-blank sVersion adds a Version part.
                If (tConnection.sVersion IsNot Nothing) Then
                    If (String.IsNullOrEmpty(tConnection.sVersion.Trim) = False) Then
                        If (tConnection.bInMemory = True) AndAlso (tConnection.bInMemory = True) Then
                            sConnectionString &= "Data Source=:memory:;" _
                                              & "Version=" & tConnection.sVersion.ToString
                        Else
                            sConnectionString &= "Data Source=""" & tConnection.sDataSource.Trim & """;" _
                                              & "Version=" & tConnection.sVersion.ToString
                        End If
                        ' Without FailIfMissing=True the SQLite provider would create a new empty
                        ' file for a missing path, so it is only left out when a new file is
                        ' wanted.
                        If Not tConnection.bCreateDatabaseFile Then
                            sConnectionString &= ";FailIfMissing=True"
                        End If
                    Else
                        If (tConnection.bInMemory = True) AndAlso (tConnection.bInMemory = True) Then
                            sConnectionString &= "Data Source=:memory:"
                        Else
                            sConnectionString &= "Data Source=""" & tConnection.sDataSource.Trim & """"
                        End If
                        If Not tConnection.bCreateDatabaseFile Then
                            sConnectionString &= ";FailIfMissing=True"
                        End If
                    End If
                Else
                    If (tConnection.bInMemory = True) AndAlso (tConnection.bInMemory = True) Then
                        sConnectionString &= "Data Source=:memory:"
                    Else
                        sConnectionString &= "Data Source=""" & tConnection.sDataSource.Trim & """"
                    End If
                    If Not tConnection.bCreateDatabaseFile Then
                        sConnectionString &= ";FailIfMissing=True"
                    End If
                End If

            ElseIf tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ORACLE_NATIVE Then
                ' The native Oracle provider gets the value without quotes. Other types get single
                ' quotes, for example Data Source='C:\data\db.mdb'.
                sConnectionString &= "Data Source=" & tConnection.sDataSource.Trim
            Else
                sConnectionString &= "Data Source='" & tConnection.sDataSource.Trim & "'"
            End If
        End If

        If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_EXCEL _
        Or tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_TEXT _
        Or tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_DBASE _
        Or tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_HTML Then
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            ' For these file-based types sVersion holds the Extended Properties text, such as a
            ' driver version and header options, and is put in single quotes.
            sConnectionString &= "Extended Properties='" & tConnection.sVersion & "'"
        End If

        If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_FOXPRO Or
            tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_FOXPRO Then
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            ' IndexOf > 0 means ".dbc" appears after the first character. A path like
            ' "c:\data\app.dbc" gets machine collation, and a folder of free tables gets general.
            If (String.IsNullOrEmpty(tConnection.sDataSource) = False) AndAlso tConnection.sDataSource.ToLower.IndexOf(".dbc") > 0 Then
                sConnectionString &= "Collating Sequence=machine"
            Else
                sConnectionString &= "Collating Sequence=general"
            End If

            ' sVersion is added with no separator, so any extra settings in it must start with
            ' their own ";".
            sConnectionString &= tConnection.sVersion
        End If

        ' Access and Excel use the Jet password key and SQL Server CE uses PWD. SQLite gets no
        ' credentials. Only other types with a user id reach the user and password branch.
        If (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Or tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_EXCEL) AndAlso (String.IsNullOrEmpty(tConnection.sPassword) = False) Then
            sConnectionString &= ";Jet OLEDB:Database Password=" & tConnection.sPassword.Trim
        ElseIf (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER_CE) Then
            If String.IsNullOrEmpty(tConnection.sPassword.Trim) = False Then
                sConnectionString &= ";PWD=" & tConnection.sPassword.Trim
            End If
        ElseIf (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Or tConnection.nODBCDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE) Then

        ElseIf (String.IsNullOrEmpty(tConnection.sUserId) = False) AndAlso (tConnection.nDatabaseTypeIndex <> DB_Connection.eDatabaseType.DB_ACCESS) Then
            ' The ODBC and DB2 providers take the short UID/PWD keys; every other type gets User
            ' Id/Password.
            If (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC OrElse tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_DB2) Then
                ' A non-empty sGlobalUserId takes precedence over the per-connection sUserId.
                If Not String.IsNullOrEmpty(tConnection.sGlobalUserId) Then
                    sConnectionString &= ";UID=" & tConnection.sGlobalUserId.Trim
                Else
                    sConnectionString &= ";UID=" & tConnection.sUserId.Trim
                End If
                sConnectionString &= ";PWD=" & tConnection.sPassword.Trim
            Else
                If Not String.IsNullOrEmpty(tConnection.sGlobalUserId) Then
                    sConnectionString &= ";User Id=" & tConnection.sGlobalUserId.Trim
                Else
                    sConnectionString &= ";User Id=" & tConnection.sUserId.Trim
                End If
                sConnectionString &= ";Password=" & tConnection.sPassword.Trim
            End If
        End If

        ' The timeout string is added as it is, so it must already be a number the provider
        ' accepts.
        If String.IsNullOrEmpty(tConnection.sTimeOut) = False Then
            sConnectionString &= ";Connect Timeout=" & tConnection.sTimeOut.Trim
        End If

        If (tConnection.bTrustedConnection = True) AndAlso (tConnection.bTrustedConnection = True) Then
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            ' MSOLAP expects SSPI here; the other providers get YES.
            If (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_MSOLAP) Then
                sConnectionString &= "Integrated Security=SSPI"
            Else
                sConnectionString &= "Integrated Security=YES"
            End If
        End If

        ' Encrypt and TrustServerCertificate are only written for SQL Server and only when set;
        ' otherwise the provider's defaults apply.
        If (tConnection.bEncrypt = True) AndAlso (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER) Then
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            If (tConnection.bEncrypt = True) Then
                sConnectionString &= "Encrypt=True"
            Else
                sConnectionString &= "Encrypt=False"
            End If
        End If

        If (tConnection.bTrustServerCertificate = True) AndAlso (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER) Then
            If (String.IsNullOrEmpty(sConnectionString) = False) Then sConnectionString &= ";"
            If (tConnection.bTrustServerCertificate = True) Then
                sConnectionString &= "TrustServerCertificate=True"
            Else
                sConnectionString &= "TrustServerCertificate=False"
            End If
        End If

        ' Trims the extra settings and makes them end in ";", so " Pooling=false " becomes
        ' "Pooling=false;". If anything throws, they are cleared and the rest of the build goes
        ' on.
        Try
            If tConnection.sExpandConnectionString Is Nothing Then tConnection.sExpandConnectionString = ""
            If String.IsNullOrWhiteSpace(tConnection.sExpandConnectionString) = False Then
                tConnection.sExpandConnectionString = tConnection.sExpandConnectionString.Trim
                If tConnection.sExpandConnectionString.Substring(tConnection.sExpandConnectionString.Length - 1) <> ";" Then
                    tConnection.sExpandConnectionString &= ";"
                End If
            End If
        Catch
            tConnection.sExpandConnectionString = ""
        End Try

        ' Each rebuild copies the profile's transaction flag into bTransaction again, so a profile
        ' change takes effect at the next rebuild.
        If (tConnection.bTransaction = True) AndAlso (tConnection.bTransaction = True) Then
            bTransaction = True
        Else
            bTransaction = False
        End If

        ' Only the path field for the current database type is replaced; the other provider paths
        ' keep their values.
        If (String.IsNullOrWhiteSpace(tConnection.sExternDllPath) = False) Then
            Select Case tConnection.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQLITE
                    sSQLite = Path.Combine(tConnection.sExternDllPath, "System.Data.SQLite.DLL")
                Case DB_Connection.eDatabaseType.DB_POSTGRESQL
                    sPostgreSQL = Path.Combine(tConnection.sExternDllPath, "Npgsql.dll")
                Case DB_Connection.eDatabaseType.DB_MYSQL
                    sMySql = Path.Combine(tConnection.sExternDllPath, "MySql.Data.dll")
                Case DB_Connection.eDatabaseType.DB_ORACLE_NATIVE
                    sOracle = Path.Combine(tConnection.sExternDllPath, "Oracle.DataAccess.dll")
                Case DB_Connection.eDatabaseType.DB_DB2
                    sDB2 = Path.Combine(tConnection.sExternDllPath, "IBM.Data.DB2.dll")
                Case DB_Connection.eDatabaseType.DB_FIREBIRD
                    sFirebird = Path.Combine(tConnection.sExternDllPath, "FirebirdSql.Data.FirebirdClient.dll")
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER_CE
                    sSQLServerCE20 = Path.Combine(tConnection.sExternDllPath, "System.Data.SqlServerCe 2.0.dll")
                Case DB_Connection.eDatabaseType.DB_VISTA_DB
                    sVistaDB = Path.Combine(tConnection.sExternDllPath, "VistaDB.NET20.dll")
                Case DB_Connection.eDatabaseType.DB_ADOMD
                    sADOMD = Path.Combine(tConnection.sExternDllPath, "Microsoft.AnalysisServices.AdomdClient.dll")
            End Select
        End If

        If (String.IsNullOrEmpty(sConnectionString) = False) Then
            ' The built string and the extra settings are joined with ";". "Server=s;Database=d"
            ' plus "Pooling=false;" gives "Server=s;Database=d;Pooling=false;". The result is
            ' cached, so the early return at the top fires on later calls.
            tConnection.sConnectionString = sConnectionString & ";" & tConnection.sExpandConnectionString
            Return tConnection.sConnectionString
        Else
            tConnection.sConnectionString = tConnection.sExpandConnectionString
            Return tConnection.sConnectionString
        End If
    End Function

#End Region

    ''' <summary>
    ''' Returns the live DataSet, not a copy. ClearDataSet disposes it and puts a new one in its
    ''' place, so a reference held by a caller is left pointing at the disposed object.
    ''' </summary>
    Public Function GetDataSet() As DataSet
        Return dbDataSet
    End Function

    Public Sub SetDataSet(ByVal dbDataSetImport As DataSet)
        If dbDataSetImport Is Nothing Then
            dbDataSet = New DataSet
            Exit Sub
        End If
        ' DataSet.Copy copies both schema and rows, so later changes to the caller's DataSet do
        ' not reach this instance. Nothing gives an empty DataSet.
        dbDataSet = dbDataSetImport.Copy()
    End Sub

    ''' <summary>
    ''' Both the data and schema DataSets are disposed and replaced together, so neither keeps
    ''' tables from earlier queries.
    ''' </summary>
    Public Sub ClearDataSet()
        If dbDataSet IsNot Nothing Then dbDataSet.Dispose()
        dbDataSet = New DataSet
        If dbDataSetSchema IsNot Nothing Then dbDataSetSchema.Dispose()
        dbDataSetSchema = New DataSet
    End Sub

End Class

#Region "sDB2"

#End Region

#Region "ADOMD"

#End Region

#Region "SQLITE"

#End Region

#Region "mysql"

#End Region

#Region "PostgreSQL"

#End Region

#Region "Oracle"

#End Region

#Region "Firebird"

#End Region

#Region "sSQLServerSE20"

#End Region

#Region "VistaDB"

#End Region

#Region "bTransaction"

#End Region
