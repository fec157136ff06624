Imports System.Resources

' Tests of the schema scripts in the resource set cynedex.Text and of WadFunctions.
Public Class SchemaTests

    ''' <summary>
    ''' Reads entry sName of resource set cynedex.Text from the assembly that holds Crypt,
    ''' Base64-decodes its text to bytes and has Crypt decompress those bytes into a string. A name
    ''' missing from the set makes GetObject return Nothing, and the ToString call then throws.
    ''' </summary>
    Private Shared Function ResourceText(ByVal sName As String) As String
        Dim oManager As New ResourceManager("cynedex.Text", GetType(cynedex.Crypt).Assembly)
        Return cynedex.Crypt.DecompressString(cynedex.Crypt.Base64DecodeBinary(oManager.GetObject(sName).ToString()), False)
    End Function

    ''' <summary>
    ''' Walks up from the test's base directory, one parent per step, until a folder containing
    ''' src\Resources turns up, then reads sFile from there. Once the walk reaches the root,
    ''' GetDirectoryName returns Nothing and Path.Combine throws, so the loop cannot run forever.
    ''' </summary>
    Private Shared Function SourceFile(ByVal sFile As String) As String
        Dim sDir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(sDir, "src", "Resources"))
            ' The trailing separator is trimmed first because GetDirectoryName of "C:\a\b\" gives
            ' "C:\a\b", which would never move up, while "C:\a\b" gives "C:\a".
            sDir = Path.GetDirectoryName(sDir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return File.ReadAllText(Path.Combine(sDir, "src", "Resources", sFile))
    End Function

    ' Each entry decompresses, through the program's own Crypt path, to its readable source.
    <Theory>
    <InlineData("SQLite", "SQLite.sql")>
    <InlineData("SQLServer", "SQLServer.sql")>
    <InlineData("Access", "Access.sql")>
    <InlineData("DbUpdate", "DbUpdate.sql")>
    <InlineData("DkgUpdateCreateSQLite", "DkgUpdateCreateSQLite.sql")>
    <InlineData("WinAlldatClean", "WinAlldatClean.txt")>
    <InlineData("NameGenerator", "NameGenerator.txt")>
    Public Sub ResourceMatchesSource(ByVal sName As String, ByVal sFile As String)
        ' This is an exact string comparison, so any difference in whitespace or line endings
        ' between the file and the decompressed entry fails the test.
        Assert.Equal(SourceFile(sFile), ResourceText(sName))
    End Sub

    ' The name lists split into the six sections NameGenerator reads, with postcodes and cities of
    ' the same length and no empty entries.
    <Fact>
    Public Sub NameGeneratorSections()
        Dim asSections() As String = ResourceText("NameGenerator").Split("|"c)
        Assert.Equal(6, asSections.Length)
        Assert.Equal(asSections(4).Split(Chr(10)).Length, asSections(5).Split(Chr(10)).Length)
        Assert.DoesNotContain(asSections.SelectMany(Function(s) s.Split(Chr(10))), Function(s) String.IsNullOrWhiteSpace(s))
    End Sub


    ''' <summary>
    ''' Unlike TestDatabase.Create, this passes True as the script's second argument and accepts any
    ''' whitespace result, not only "". It also leaves bCreateDatabaseFile set to True. Each call
    ''' gets its own GUID-named file in the temp folder.
    ''' </summary>
    Private Shared Function NewDatabase() As DB_Connection
        Dim tConnection As New DB_Connection
        tConnection.sDataSource = Path.Combine(Path.GetTempPath(), "schema_" & Guid.NewGuid().ToString("N") & ".db3")
        tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        tConnection.bCreateDatabaseFile = True
        tConnection.sExternDllPath = AppDomain.CurrentDomain.BaseDirectory
        Using oDb As New Database(tConnection, "")
            Assert.True(String.IsNullOrWhiteSpace(oDb.UpdateDatabaseScript(ResourceText("SQLite"), True)))
        End Using
        Return tConnection
    End Function

    ' A database created from the resource answers one query of each job's tables.
    <Fact>
    Public Sub CreatedDatabaseAnswersEachJob()
        Dim tConnection As DB_Connection = NewDatabase()
        Using oDb As New Database(tConnection, "tblTest")
            ' The test treats an empty return from SqlDataSet as success. Each query names the
            ' columns and joins one job reads, so a table or column the script does not create
            ' shows up as a failed assertion for that query.
            For Each sSql As String In {
                "SELECT ipatid, patname, patfirstname, birthdate, sex FROM tblPatient",
                "SELECT fallid, ipatid, dateconsultation, typ, status, station FROM tblCaseALDATRA",
                "SELECT fallid, ipatid, dateconsultation, semaphore FROM tblCaseNorvivex",
                "SELECT tblBlock.blockid, blocknr, tblBlockSubst.[position], substancename, concentration, vehicle_short FROM ((tblBlock LEFT JOIN tblBlockSubst ON tblBlock.blockid = tblBlockSubst.blockid) LEFT JOIN tblTestSubst ON tblBlockSubst.testsubstid = tblTestSubst.testsubstid) LEFT JOIN tblSubstance ON tblTestSubst.substanceid = tblSubstance.substanceid LEFT JOIN tblVehicleCat ON tblTestSubst.vehicleid = tblVehicleCat.vehicleid",
                "SELECT fallid, blockid, [position], timeid, reactid FROM tblReaction",
                "SELECT tblReading.fallid, tblReadingNote.days, comment FROM tblReading LEFT JOIN tblReadingNote ON tblReading.readingnoteid = tblReadingNote.readingnoteid",
                "SELECT fallid, blockid, [position], relevanceid, kltx_rel_id FROM tblPatBewert",
                "SELECT fallid, diag_1_other, loc_diag_1_id, occup_caused, kltx_letter_id FROM tblCaseALDATRA"}
                Assert.Equal("", oDb.SqlDataSet(sSql))
                ' The same Database object serves every query, so its data set is cleared before
                ' the next query loads into it.
                oDb.ClearDataSet()
            Next
        End Using
    End Sub

    ' The patient id is given by the database, and the update logs its block once.
    <Fact>
    Public Sub PatientIdAndUpdateLog()
        Dim tConnection As DB_Connection = NewDatabase()
        Dim sRow() As String = Nothing
        Using oDb As New Database(tConnection, "tblPatient")
            ' No ipatid is given, so the value "1" read back for the first row of a fresh database
            ' comes from the database itself. GetDataRow fills sRow with the column values as
            ' strings.
            Assert.Equal("", oDb.ExecuteSql("INSERT INTO tblPatient (patname) VALUES ('Meier')"))
            oDb.SqlDataSet("SELECT ipatid FROM tblPatient")
            oDb.GetDataRow(sRow, 0)
            Assert.Equal("1", sRow(0))
        End Using
        Dim oOptions As New Dictionary(Of String, Object)
        ' UpdateDb runs twice on the same database. The count of 'U' rows checked afterwards must
        ' still be 1, so the second run may not add another log entry.
        Assert.True(WadFunctions.UpdateDb(tConnection, oOptions, GetType(cynedex.Crypt).Assembly))
        Assert.True(WadFunctions.UpdateDb(tConnection, oOptions, GetType(cynedex.Crypt).Assembly))
        Using oDb As New Database(tConnection, "tblLogBookSys")
            oDb.SqlDataSet("SELECT COUNT(1) FROM tblLogBookSys WHERE ltyp = 'U'")
            oDb.GetDataRow(sRow, 0)
            Assert.Equal("1", sRow(0))
        End Using
    End Sub

    ' The integrity check finds a case whose patient is missing, and the repair removes it.
    <Fact>
    Public Sub IntegrityCheckAndRepair()
        Dim tConnection As DB_Connection = NewDatabase()
        Using oDb As New Database(tConnection, "tblCaseALDATRA")
            ' No patient with ipatid 77 exists in a freshly created database, so this case row
            ' points at a missing patient.
            oDb.ExecuteSql("INSERT INTO tblCaseALDATRA (fallid, ipatid) VALUES (1, 77)")
        End Using
        ' The trailing space in the expected text keeps a count such as 10 from matching "1".
        Assert.Contains("tblCaseALDATRA: 1 ", WadFunctions.CheckDatabaseIntegrity("Test", tConnection, False))
        Dim sLog As String = ""
        Assert.Equal("", WadFunctions.RepairDatabaseIntegity(tConnection, False, False, sLog))
        Assert.Contains("Errors: 0", WadFunctions.CheckDatabaseIntegrity("Test", tConnection, False))
    End Sub

    ' A typed standard concentration becomes its code and back; other text is kept as the
    ' manufacturer's concentration.
    <Fact>
    Public Sub ConcentrationCodes()
        ' The value is typed with a decimal comma, and GetConcentration gives it back with a
        ' decimal point followed by " %".
        Dim nCode As Integer = cynedex.WadFunctions.SetConcentration("0,5")
        Assert.Equal("0.5 %", cynedex.WadFunctions.GetConcentration(nCode.ToString, ""))
        ' An empty input maps to code 999, and code 5000 read back through GetConcentration gives
        ' "-".
        Assert.Equal(999, cynedex.WadFunctions.SetConcentration(""))
        Assert.Equal("1 mg/cm2", cynedex.WadFunctions.SetConcentrationManConcentration("1 mg/cm2"))
        Assert.Equal("-", cynedex.WadFunctions.GetConcentration("5000", ""))
    End Sub

End Class
