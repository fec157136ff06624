' Mono fills its printer list lazily into a shared table without a lock, and the forms and the
' report engine read the printers when they are created: the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' A new SQLite database made by the program's own create script (resource SQLite of cynedex.Text),
' and running and reading SQL on it, each statement asserted to give no error.
Public Module TestDatabase

    Public Function Create(ByVal sFile As String, Optional ByVal sLogFolder As String = Nothing) As DB_Connection
        Dim tConnection As New DB_Connection With {.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE, .sDataSource = sFile,
            .bCreateDatabaseFile = True, .sExternDllPath = AppDomain.CurrentDomain.BaseDirectory, .sErrorLogPath = sLogFolder}
        Using oDb As New Database(tConnection, "")
            Assert.Equal("", oDb.UpdateDatabaseScript(Crypt.DecompressString(Crypt.Base64DecodeBinary(
                New Resources.ResourceManager("cynedex.Text", GetType(Crypt).Assembly).GetObject("SQLite").ToString()), False), False))
        End Using
        tConnection.bCreateDatabaseFile = False
        Return tConnection
    End Function

    Public Sub Run(ByVal tConnection As DB_Connection, ByVal ParamArray asSql() As String)
        Using oDb As New Database(tConnection, "tblTemp")
            For Each sSql As String In asSql
                Assert.Equal("", oDb.ExecuteSql(sSql))
            Next
        End Using
    End Sub

    ' The rows of sSql, the columns of each joined with "|".
    Public Function Rows(ByVal tConnection As DB_Connection, ByVal sSql As String) As String()
        Dim lstRows As New List(Of String)
        Dim asRow() As String = Nothing
        Using oDb As New Database(tConnection, "tblTemp")
            Assert.Equal("", oDb.SqlDataSet(sSql))
            For n As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(asRow, n)
                lstRows.Add(String.Join("|", asRow))
            Next
        End Using
        Return lstRows.ToArray
    End Function

End Module
