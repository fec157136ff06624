Imports System.IO

' Tests of the data layer (Database) against a real SQLite file in a fresh folder.
Public Class DatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, named by a GUID in "N" format
    ''' (32 hex digits, no hyphens), so the database file of one test never meets the file of
    ''' another; Dispose removes the whole folder again.
    ''' </summary>
    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "cynedex-db-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' Set once in the constructor to test.db3 in sFolder and shared by every Database the test
    ''' opens, so a second Database on the same connection reads what an earlier one wrote; tests
    ''' use that to check that changes reached the file and not only a data set.
    ''' </summary>
    Private ReadOnly tConnection As DB_Connection

    ''' <summary>
    ''' The folder has to exist before the connection is used, because SQLite cannot create a file
    ''' in a directory that is missing; every test then starts from an empty tblPatient with the key
    ''' ipatid, a text name and a DATETIME birth.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(sFolder)
        tConnection = NewConnection(Path.Combine(sFolder, "test.db3"))
        Using db As New Database(tConnection, "tblPatient")
            ' Throughout these tests an empty string from a Database call means success, and any
            ' other string is the error text.
            Assert.Equal("", db.ExecuteSql("CREATE TABLE tblPatient (ipatid INTEGER PRIMARY KEY, name TEXT, birth DATETIME)"))
        End Using
    End Sub

    ''' <summary>
    ''' Shared rather than instance-bound, so UpdateWithADynamicAssembly, which runs in another
    ''' AppDomain without this object, can build its own connection from a file path; the dump test
    ''' also uses it for a second file, copy.db3.
    ''' </summary>
    Private Shared Function NewConnection(ByVal sFile As String) As DB_Connection
        Dim tConn As New DB_Connection
        tConn.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        tConn.sDataSource = sFile
        tConn.bCreateDatabaseFile = True
        Return tConn
    End Function

    ''' <summary>
    ''' ClearValues comes first so that columns added by an earlier call on the same Database do not
    ''' leak into this insert; only name carries the third argument True, and the O'Brien cases read
    ''' that name back with its apostrophe intact.
    ''' </summary>
    Private Shared Function InsertPatient(ByVal db As Database, ByVal sId As String, ByVal sName As String) As String
        db.ClearValues()
        db.AddValue("ipatid", sId)
        db.AddValue("name", sName, True)
        Return db.Insert(db.GetColumnString, db.GetValueString)
    End Function

    ''' <summary>
    ''' Loads the names ordered by ipatid, so the arrays the tests compare follow key order, and
    ''' copies column 0 into a new array; the script-mode test expects an empty array, not Nothing,
    ''' when the table has no rows.
    ''' </summary>
    Private Shared Function ReadNames(ByVal db As Database) As String()
        Assert.Equal("", db.SqlDataSet("SELECT name FROM tblPatient ORDER BY ipatid"))
        Dim asNames() As String = Nothing
        db.GetDataColumn(asNames, 0)
        Return asNames
    End Function

    <Fact>
    Public Sub InsertReadBackAndUpdateByKeyPosition()
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal("", InsertPatient(db, "1", "O'Brien"))
            db.ClearValues()
            db.AddValue("ipatid", "2")
            db.AddValue("name", "Meier", True)
            db.AddValueDate("birth", New Date(1970, 5, 17))
            Assert.Equal("", db.Insert(db.GetColumnString, db.GetValueString))

            db.ClearValues()
            db.AddValue("ipatid", "2")
            db.AddValue("name", "Müller", True)
            ' With the fourth argument True and an empty value, birth is written as NULL: the
            ' check below finds DBNull in that row rather than an empty string.
            db.AddValue("birth", "", False, True)
            ' The third argument "1" picks the first column, ipatid, as the key of the WHERE
            ' clause, not the row with id 1: row 2 becomes Müller while row 1 keeps O'Brien.
            Assert.Equal("", db.Update(db.GetColumnString, db.GetValueString, "1"))

            Assert.Equal({"O'Brien", "Müller"}, ReadNames(db))
            Assert.Equal("", db.SqlDataSet("SELECT birth FROM tblPatient WHERE ipatid = 2"))
            Assert.True(IsDBNull(db.GetDataSet.Tables("tblPatient").Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub InsertOfAnExistingKeyReturnsTheError()
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal("", InsertPatient(db, "1", "A"))
            Assert.NotEqual("", InsertPatient(db, "1", "B"))
            ' A failed insert returns the same text that GetLastError holds afterwards, and a
            ' repeated duplicate gives that text again.
            Assert.Equal(db.GetLastError, InsertPatient(db, "1", "B"))
        End Using
    End Sub

    ''' <summary>
    ''' InsertUpdate on the existing key 1 turns A into B, and UpdateInsert on the missing key 2
    ''' inserts C; the read-back shows exactly one row per key.
    ''' </summary>
    <Fact>
    Public Sub InsertUpdateAndUpdateInsertWriteEachRowOnce()
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal("", InsertPatient(db, "1", "A"))
            db.ClearValues()
            db.AddValue("ipatid", "1")
            db.AddValue("name", "B", True)
            Assert.Equal("", db.InsertUpdate(db.GetColumnString, db.GetValueString, "1"))
            db.ClearValues()
            db.AddValue("ipatid", "2")
            db.AddValue("name", "C", True)
            Assert.Equal("", db.UpdateInsert(db.GetColumnString, db.GetValueString, "1"))

            Assert.Equal({"B", "C"}, ReadNames(db))
        End Using
    End Sub

    <Fact>
    Public Sub CsvImportInScriptModeReturnsTheCommandsOneALine()
        Using db As New Database(tConnection, "tblPatient")
            Dim asInsert() As String = {"INSERT INTO tblPatient (ipatid,name) VALUES (1,'A')", "INSERT INTO tblPatient (ipatid,name) VALUES (2,'B')"}
            Dim asUpdate() As String = {"UPDATE tblPatient SET ipatid = 1, name = 'A' WHERE ipatid = 1", "UPDATE tblPatient SET ipatid = 2, name = 'B' WHERE ipatid = 2"}
            Dim NL As String = Environment.NewLine
            ' With the last argument True the import writes nothing and returns the SQL, each
            ' command followed by a newline; columns typed "r" appear bare and "t" columns are
            ' quoted, as in 'A'.
            Assert.Equal(asInsert(0) & NL & asInsert(1) & NL, db.CsvInsert("1;A" & NL & "2;B", "ipatid,name", "r,t", "r,r", ";", True, True))
            Assert.Equal(asUpdate(0) & NL & asUpdate(1) & NL, db.CsvUpdate("1;A" & NL & "2;B", "ipatid,name", "r,t", "r,r", ";", True, "1", "", True))
            ' The combined modes differ in order: UpdateInsert lists the UPDATE before the INSERT,
            ' while InsertUpdate in the next line lists the INSERT first; the key "1" again makes
            ' ipatid the WHERE column.
            Assert.Equal(asUpdate(0) & NL & asInsert(0) & NL, db.CsvUpdateInsert("1;A", "ipatid,name", "r,t", "r,r", ";", True, "1", "", True))
            Assert.Equal(asInsert(0) & NL & asUpdate(0) & NL, db.CsvInsertUpdate("1;A", "ipatid,name", "r,t", "r,r", ";", True, "1", "", True))
            Assert.Empty(ReadNames(db))
        End Using
    End Sub

    <Fact>
    Public Sub CsvImportReturnsTheErrorOfARow()
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal("", db.CsvInsert("1;A", "ipatid,name", "r,t", "r,r", ";", True))
            ' The second row with key 1 breaks the primary key, and the returned text carries
            ' SQLite's UNIQUE constraint message; each key-based mode below names the unknown
            ' column nosuch in its error, and the table keeps only A.
            Assert.Contains("UNIQUE", db.CsvInsert("1;B", "ipatid,name", "r,t", "r,r", ";", True))
            Assert.Contains("nosuch", db.CsvInsertUpdate("2;B", "ipatid,nosuch", "r,t", "r,r", ";", True, "1"))
            Assert.Contains("nosuch", db.CsvUpdateInsert("2;B", "ipatid,nosuch", "r,t", "r,r", ";", True, "1"))
            Assert.Contains("nosuch", db.CsvUpdate("2;B", "ipatid,nosuch", "r,t", "r,r", ";", True, "1"))
            Assert.Equal({"A"}, ReadNames(db))
        End Using
    End Sub

    <Fact>
    Public Sub CsvImportOfATextEndingInANewLineWritesOnlyItsRows()
        Using db As New Database(tConnection, "tblPatient")
            Dim NL As String = Environment.NewLine
            ' A trailing newline yields no empty row: only one INSERT comes back, and UpdateInsert
            ' on the existing key 1 succeeds with "".
            Assert.Equal("INSERT INTO tblPatient (ipatid,name) VALUES (1,'A')" & NL, db.CsvInsert("1;A" & NL, "ipatid,name", "r,t", "r,r", ";", True, True))
            Assert.Equal("", db.CsvUpdateInsert("1;A" & NL, "ipatid,name", "r,t", "r,r", ";", True, "1"))
            Assert.Equal({"A"}, ReadNames(db))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateScriptSkipsCommentsReportsAFailingStatementAndRunsTheRest()
        Using db As New Database(tConnection, "tblPatient")
            Dim sScript As String = "-- Update 1" & Environment.NewLine &
                "INSERT INTO tblPatient (ipatid, name) VALUES (1, 'a;b');" & Environment.NewLine &
                "INSERT INTO tblMissing VALUES (1);" & Environment.NewLine &
                "/* second; */ INSERT INTO tblPatient (ipatid, name) VALUES (2, 'c')"

            ' The script runner skips the line comment, does not split on the semicolon inside the
            ' quoted 'a;b' or inside the block comment, returns the error of the statement on
            ' tblMissing, and still runs the statement after it, as the read-back of both rows
            ' shows.
            Assert.Contains("tblMissing", db.UpdateDatabaseScript(sScript, False))
            Assert.Equal({"a;b", "c"}, ReadNames(db))
        End Using
    End Sub

    <Fact>
    Public Sub BackupAndRestoreBringTheRowsBack()
        WithDataHome(AddressOf BackupAndRestore)
    End Sub

    ' Backup and Restore work in the user's temp folder below the data folder.
    Private Sub WithDataHome(ByVal oAction As Action)
        ' The previous value is saved and put back in Finally even when an assertion throws, so
        ' later tests see the environment unchanged; if the variable was unset, setting it to
        ' Nothing removes it again.
        Dim sDataHome As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(sFolder, "home"))
        Try
            oAction()
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", sDataHome)
        End Try
    End Sub

    Private Sub BackupAndRestore()
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal("", InsertPatient(db, "1", "O'Brien"))
            Assert.Equal("", InsertPatient(db, "2", "Meier"))
            ' A selective backup of tblPatient into sFolder must leave exactly one file matching
            ' Export_*, and that file is the archive the restore below reads.
            Assert.True(db.Backup({"tblPatient"}, {""}, sFolder))
            Dim asArchives() As String = Directory.GetFiles(sFolder, "Export_*")
            Assert.Single(asArchives)
            ' A stray file in the program's temp folder; after the full restore it must still
            ' exist, so the restore does not empty that folder.
            Dim sOther As String = Path.Combine(Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True), "other.txt")
            File.WriteAllText(sOther, "")

            Assert.Equal("", db.ExecuteSql("DELETE FROM tblPatient"))
            ' The second array names the key column of each restored table, and the restore brings
            ' back both rows that the DELETE removed.
            Assert.True(db.Restore({"tblPatient"}, {"ipatid"}, {""}, asArchives(0)))

            Assert.Equal({"O'Brien", "Meier"}, ReadNames(db))

            Assert.True(db.Backup(Path.Combine(sFolder, "full")))
            Assert.Equal("", db.ExecuteSql("DELETE FROM tblPatient"))
            ' The "full" folder holds only the single backup written just above, so the first file
            ' it lists is that backup.
            Assert.True(db.Restore(Directory.GetFiles(Path.Combine(sFolder, "full"))(0)))
            Assert.True(File.Exists(sOther))
        End Using
        ' A fresh Database on the same connection proves that the restored rows reached the file
        ' and not only the data set of the first object.
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal({"O'Brien", "Meier"}, ReadNames(db))
        End Using
    End Sub

    <Fact>
    Public Sub RestoreWithOverwriteKeepsATableThatTheBackupLacks()
        WithDataHome(Sub()
                         Using db As New Database(tConnection, "tblPatient")
                             Assert.Equal("", InsertPatient(db, "1", "A"))
                             Assert.True(db.Backup(Path.Combine(sFolder, "full")))
                             Assert.Equal("", db.ExecuteSql("CREATE TABLE tblNew (id INTEGER PRIMARY KEY)"))
                             Assert.Equal("", db.ExecuteSql("INSERT INTO tblNew VALUES (7)"))

                             ' A restore with overwrite returns False here, yet it neither drops
                             ' tblNew, which the backup lacks, nor loses its row, and tblPatient
                             ' still reads A afterwards.
                             Assert.False(db.Restore(Directory.GetFiles(Path.Combine(sFolder, "full"))(0), bOverwrite:=True))
                             Assert.Equal("", db.SqlDataSet("SELECT id FROM tblNew"))
                             Assert.Equal(1, db.DataRowCount)
                         End Using
                         Using db As New Database(tConnection, "tblPatient")
                             Assert.Equal({"A"}, ReadNames(db))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub RestoreOfARowThatIsStillThereReportsTheFailure()
        WithDataHome(Sub()
                         Using db As New Database(tConnection, "tblPatient")
                             Assert.Equal("", InsertPatient(db, "1", "A"))
                             Assert.True(db.Backup(Path.Combine(sFolder, "full")))
                             ' Without overwrite, restoring a row whose key is still present
                             ' reports failure with False.
                             Assert.False(db.Restore(Directory.GetFiles(Path.Combine(sFolder, "full"))(0)))
                         End Using
                     End Sub)
    End Sub

    ' A table read before must not keep the backup's rows from being read; an empty table is restored as nothing.
    <Fact>
    Public Sub SelectiveRestoreAfterReadingAnotherTableBringsTheRowsBack()
        WithDataHome(Sub()
                         Dim sArchive As String
                         Using db As New Database(tConnection, "tblPatient")
                             Assert.Equal("", db.ExecuteSql("CREATE TABLE tblEmpty (id INTEGER PRIMARY KEY)"))
                             Assert.Equal("", InsertPatient(db, "5", "A"))
                             Assert.True(db.Backup({"tblPatient", "tblEmpty"}, {"", ""}, sFolder))
                             sArchive = Directory.GetFiles(sFolder, "Export_*")(0)
                             Assert.Equal("", db.ExecuteSql("DELETE FROM tblPatient"))
                         End Using
                         Using db As New Database(tConnection, "tblEmpty")
                             Assert.Equal("", db.SqlDataSet("SELECT * FROM tblEmpty"))
                             Assert.True(db.Restore({"tblPatient"}, {"ipatid"}, {""}, sArchive))
                             Assert.Equal({"A"}, ReadNames(db))
                             Assert.True(db.Restore({"tblEmpty"}, {"id"}, {""}, sArchive))
                             Assert.Equal("", db.SqlDataSet("SELECT ipatid FROM tblPatient"))
                             ' GetDataRowItem takes the column first and the row second: (0, 0) is
                             ' ipatid of the first row, and "5" shows that restoring the empty
                             ' tblEmpty left the restored patient row in place.
                             Assert.Equal("5", db.GetDataRowItem(0, 0))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub SelectiveRestoreOfAFileItCannotReadReportsTheFailure()
        WithDataHome(Sub()
                         Using db As New Database(tConnection, "tblPatient")
                             Assert.Equal("", InsertPatient(db, "1", "A"))
                             ' The test expects the selective restore below to return False for an
                             ' archive written with bCompress:=True.
                             Assert.True(db.Backup({"tblPatient"}, {""}, sFolder, bCompress:=True))
                             Assert.Equal("", db.ExecuteSql("DELETE FROM tblPatient"))
                             Assert.False(db.Restore({"tblPatient"}, {"ipatid"}, {""}, Directory.GetFiles(sFolder, "Export_*")(0)))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub SelectiveRestoreWithOverwriteUpdatesTheRowByItsKey()
        WithDataHome(Sub()
                         Using db As New Database(tConnection, "tblCode")
                             ' The key here is the text column code, which is not the first
                             ' column, so the overwrite has to find the row by the key named in
                             ' the restore; name goes from B back to A for c1.
                             Assert.Equal("", db.ExecuteSql("CREATE TABLE tblCode (name TEXT, code TEXT PRIMARY KEY)"))
                             Assert.Equal("", db.ExecuteSql("INSERT INTO tblCode VALUES ('A', 'c1')"))
                             Assert.True(db.Backup({"tblCode"}, {""}, sFolder))
                             Assert.Equal("", db.ExecuteSql("UPDATE tblCode SET name = 'B'"))

                             Assert.True(db.Restore({"tblCode"}, {"code"}, {""}, Directory.GetFiles(sFolder, "Export_*")(0), bOverwrite:=True))
                             Assert.Equal("", db.SqlDataSet("SELECT name FROM tblCode"))
                             Assert.Equal("A", db.GetDataRowItem(0, 0))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub UpdateScriptFast2RunsTheWholeScriptAtOnce()
        Using db As New Database(tConnection, "tblPatient")
            ' The script starts with a line comment and ends with a semicolon, and both inserts
            ' have to land.
            Assert.Equal("", db.UpdateDatabaseScriptFast2("-- rows" & Environment.NewLine &
                "INSERT INTO tblPatient (ipatid, name) VALUES (1, 'a');" & Environment.NewLine &
                "INSERT INTO tblPatient (ipatid, name) VALUES (2, 'b');", False))
            Assert.Equal({"a", "b"}, ReadNames(db))
        End Using
    End Sub

    <Fact>
    Public Sub SQLDumpRebuildsTheTableInAnotherDatabase()
        Dim sDump As String = Path.Combine(sFolder, "dump.sql")
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal("", InsertPatient(db, "1", "O'Brien"))
            Assert.Equal("", db.ExecuteSql("INSERT INTO tblPatient VALUES (2, NULL, '1970-05-17 08:30:00')"))
            ' Only tblPatient is dumped; the dump is then replayed through UpdateDatabaseScript
            ' into a fresh file, which shows that the text is a runnable script.
            Assert.Equal("", db.SQLDump(sDump, "[]", False, True, True, True, Database.eDatabaseType.DB_SQLITE, True, New String() {"tblPatient"}, False, False, False))
        End Using

        Using dbCopy As New Database(NewConnection(Path.Combine(sFolder, "copy.db3")), "tblPatient")
            Assert.Equal("", dbCopy.UpdateDatabaseScript(File.ReadAllText(sDump), False))
            Assert.Equal("", dbCopy.SqlDataSet("SELECT ipatid, name, birth FROM tblPatient ORDER BY ipatid"))
            Assert.Equal(2, dbCopy.DataRowCount)
            ' Column first, row second: the name of row 0 is O'Brien, and the NULL name of row 1
            ' comes back as an empty string.
            Assert.Equal("O'Brien", dbCopy.GetDataRowItem(1, 0))
            Assert.Equal("", dbCopy.GetDataRowItem(1, 1))
            ' Row 1 is ipatid 2 because of the ORDER BY, and its birth keeps the time of day as
            ' well as the date.
            Assert.Equal(New Date(1970, 5, 17, 8, 30, 0), CDate(dbCopy.GetDataSet.Tables("tblPatient").Rows(1)(2)))
        End Using
    End Sub

    <Fact>
    Public Sub CsvAndHtmlOfTheTableLeaveOutADeletedRow()
        Dim sHtml As String = Path.Combine(sFolder, "table.html")
        Dim sCsv As String = ""
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal("", InsertPatient(db, "1", "Alpha"))
            Assert.Equal("", InsertPatient(db, "2", "Beta"))
            Assert.Equal("", db.SqlDataSet("SELECT ipatid, name FROM tblPatient ORDER BY ipatid"))
            ' DataRow.Delete only marks the row as Deleted in the table, and both the CSV and the
            ' HTML must skip it; the CSV quotes the header and the text column but leaves the
            ' number bare.
            db.GetDataSet.Tables("tblPatient").Rows(0).Delete()
            Assert.Equal("", db.GetDataRowCSV(sCsv, ";", True, True, "", False))
            Assert.True(db.WriteHTMLData(sHtml, True))
        End Using
        Assert.Equal("""ipatid"";""name""" & Environment.NewLine & "2;""Beta""" & Environment.NewLine, sCsv)
        Assert.Contains("Beta", File.ReadAllText(sHtml))
        Assert.DoesNotContain("&nbsp;", File.ReadAllText(sHtml))
    End Sub

    <Fact>
    Public Sub DataSetUpdateWritesChangedAndAddedRows()
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal("", InsertPatient(db, "1", "A"))
            Assert.Equal("", db.SqlDataSet("SELECT * FROM tblPatient"))
            db.GetDataSet.Tables("tblPatient").Rows(0)("name") = "B"
            db.GetDataSet.Tables("tblPatient").Rows.Add(2, "C", DBNull.Value)
            ' One call writes both the modified row and the added row back; the new Database below
            ' reads B and C.
            Assert.Equal("", db.SQLDataSetUpdate("SELECT * FROM tblPatient"))
        End Using
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal({"B", "C"}, ReadNames(db))
        End Using
    End Sub

    <Fact>
    Public Sub DataSetUpdateWorksWithADynamicAssemblyLoaded()
        ' In a domain of its own, so the dynamic assembly stays out of the other tests.
        Dim oDomain As AppDomain = AppDomain.CreateDomain("dynamic", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            ' The callback runs in the other domain and is Shared, so it gets the file path
            ' through domain data, and its result comes back the same way; Unload in Finally
            ' removes the domain and its dynamic assembly even when the assertion fails.
            oDomain.SetData("file", tConnection.sDataSource)
            oDomain.DoCallBack(AddressOf UpdateWithADynamicAssembly)
            Assert.Equal("", oDomain.GetData("result"))
        Finally
            AppDomain.Unload(oDomain)
        End Try
        Using db As New Database(tConnection, "tblPatient")
            Assert.Equal({"A"}, ReadNames(db))
        End Using
    End Sub

    Private Shared Sub UpdateWithADynamicAssembly()
        ' The dynamic assembly is defined before any data access, so the data set update below
        ' runs with it loaded; the row is added only if the select succeeded, and the error text
        ' or "" is stored as the result.
        AppDomain.CurrentDomain.DefineDynamicAssembly(New Reflection.AssemblyName("dynamic"), Reflection.Emit.AssemblyBuilderAccess.Run)
        Using db As New Database(NewConnection(CStr(AppDomain.CurrentDomain.GetData("file"))), "tblPatient")
            Dim sResult As String = db.SqlDataSet("SELECT * FROM tblPatient")
            If sResult = "" Then
                db.GetDataSet.Tables("tblPatient").Rows.Add(1, "A", DBNull.Value)
                sResult = db.SQLDataSetUpdate("SELECT * FROM tblPatient")
            End If
            AppDomain.CurrentDomain.SetData("result", sResult)
        End Using
    End Sub

    <Fact>
    Public Sub TableStyleHidesAColumnOfWidthZero()
        Using db As New Database(tConnection, "tblPatient"), oGrid As New DataGridView
            ' The widths "0,100,0" hide the first and the last column, while name gets its width
            ' of 100; all three columns are still created.
            db.SetTableStyle(oGrid, "ipatid,name,birth", "Nr,Name,Geburt", "0,100,0", "", "text,text,bool", Color.White)
            Assert.Equal(3, oGrid.Columns.Count)
            Assert.False(oGrid.Columns(0).Visible)
            Assert.Equal(100, oGrid.Columns(1).Width)
            Assert.False(oGrid.Columns(2).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BinaryDataBatchWritesEveryCommand()
        Using db As New Database(tConnection, "tblBlob")
            Assert.Equal("", db.ExecuteSql("CREATE TABLE tblBlob (id INTEGER PRIMARY KEY, data BLOB)"))
            ' One parameter name serves the whole batch: the n-th command gets the n-th value, so
            ' row 2 holds the two bytes {2, 3}.
            Assert.Equal("", db.ExecuteSqlCommandBinaryData({"INSERT INTO tblBlob VALUES (1, @data)", "INSERT INTO tblBlob VALUES (2, @data)"},
                                                            "@data", New List(Of Object) From {New Byte() {1}, New Byte() {2, 3}}))
            Assert.Equal("", db.SqlDataSet("SELECT data FROM tblBlob ORDER BY id"))
            Assert.Equal(2, db.DataRowCount)
            Assert.Equal(New Byte() {2, 3}, db.GetDataSet.Tables("tblBlob").Rows(1)(0))
        End Using
    End Sub

    <Fact>
    Public Sub BinaryDataBatchThatFailsIsRolledBack()
        Using db As New Database(tConnection, "tblBlob")
            ' The connection is kept open across both batches; the failing batch must undo its own
            ' first insert (id 1), and the next batch on the same held connection must still work,
            ' which leaves only id 3 in the table.
            db.HoldConnection = True
            Assert.Equal("", db.ExecuteSql("CREATE TABLE tblBlob (id INTEGER PRIMARY KEY, data BLOB)"))
            Assert.NotEqual("", db.ExecuteSqlCommandBinaryData({"INSERT INTO tblBlob VALUES (1, @data)", "INSERT INTO tblMissing VALUES (2, @data)"},
                                                               "@data", New List(Of Object) From {New Byte() {1}, New Byte() {2}}))
            Assert.Equal("", db.ExecuteSqlCommandBinaryData({"INSERT INTO tblBlob VALUES (3, @data)"}, "@data", New List(Of Object) From {New Byte() {3}}))
            db.HoldConnection = False
        End Using
        Using db As New Database(tConnection, "tblBlob")
            Assert.Equal("", db.SqlDataSet("SELECT id FROM tblBlob"))
            Assert.Equal("3", db.GetDataRowItem(0, 0))
            Assert.Equal(1, db.DataRowCount)
        End Using
    End Sub

    ''' <summary>
    ''' Any exception from the recursive delete is swallowed, so a folder that cannot be removed
    ''' does not make the test fail.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(sFolder, True)
        Catch
        End Try
    End Sub

End Class
