Imports System.Resources

' Tests of the QM rules (WadQm), the transfer export (WadExportAndQm), the test-series export
' (WadImportExport) and the pseudonymised copy (WadPseudonymization), each on a new SQLite database
' built from the program's schema script.
Public Class MenuFormsTests

    Private Shared Function Scalar(ByVal tConnection As DB_Connection, ByVal sSql As String) As String
        Dim asRow() As String = Nothing
        Using oDb As New Database(tConnection, "tblTemp")
            Assert.Equal("", oDb.SqlDataSet(sSql))
            oDb.GetDataRow(asRow, 0)
        End Using
        Return asRow(0)
    End Function

    ' Case 1 is complete (typ 4, test series 'A' with a reading); case 2 (other patient) lacks the
    ' diagnosis.
    Private Shared Function CasesDatabase(Optional ByVal sBirth1 As String = "1970-05-01") As DB_Connection
        Dim tConnection As DB_Connection = TestDatabase.Create(Path.Combine(Path.GetTempPath(), "menuforms_" & Guid.NewGuid().ToString("N") & ".db3"))
        Dim sDay As String = Date.Today.AddDays(-10).ToString("yyyy-MM-dd")
        Run(tConnection,
            "INSERT INTO tblPatient (ipatid, patname, patfirstname, birthname, sex, birthdate, street, city) VALUES (1, 'Muster', 'Erika', 'Muster', 'W', '" & sBirth1 & "', 'Hauptstr. 1', 'Bonn')",
            "INSERT INTO tblPatient (ipatid, patname, patfirstname, sex, birthdate) VALUES (2, 'Beispiel', 'Max', 'M', '1980-01-01')",
            "INSERT INTO tblOccupatHist (ipatid, occupid) VALUES (1, 51)",
            "INSERT INTO tblOccupatHist (ipatid, occupid) VALUES (2, 52)",
            "INSERT INTO tblBlock (blockid, blocknr, blockname, testartid) VALUES (1, 'DKG1', 'Standardreihe', 'A')",
            "INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation, typ, status, fallidkis, contactid_1, diagid_a1, loc_diag_1_id, occup_caused, eczema) VALUES (1, 1, '" & sDay & "', 4, 'N', 'K-1', 1, 2, 3, 1, 1)",
            "INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation, typ, status, contactid_1, diagid_a1, loc_diag_1_id, occup_caused, eczema) VALUES (2, 2, '" & sDay & "', 4, 'N', 1, 0, 3, 1, 1)")
        For Each sCase As String In {"1", "2"}
            Run(tConnection,
                "INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (" & sCase & ", 1, '" & sDay & "')",
                "INSERT INTO tblReading (fallid, blockid, timeid) VALUES (" & sCase & ", 1, 1)")
        Next
        Return tConnection
    End Function

    Private Shared Function Check(ByVal tConnection As DB_Connection, ByRef bBlock As Boolean) As DataTable
        Using oQm As New WadQm(tConnection, New Dictionary(Of String, Object), False, False, True)
            Dim dtResult As DataTable = oQm.CheckData()
            bBlock = dtResult.Rows.Cast(Of DataRow)().Any(Function(r) CBool(r("block")))
            Return dtResult
        End Using
    End Function

    ' The QM check lists the case with the missing diagnosis and nothing of the complete case; a
    ' missing value does not block the transfer.
    <Fact>
    Public Sub QmListsMissingValueAndPassesCompleteCase()
        Dim bBlock As Boolean
        Dim dtResult As DataTable = Check(CasesDatabase(), bBlock)
        Assert.Equal(1, dtResult.Rows.Count)
        Assert.Equal("2", dtResult.Rows(0)("fallid"))
        Assert.Equal("Diagnose", dtResult.Rows(0)("check"))
        Assert.False(bBlock)
    End Sub

    ' A typ 1 case needs only occupation and diagnosis; a typ 4 case without reading and with a
    ' positive reaction lacking relevance gets both findings.
    <Fact>
    Public Sub QmTyp1AndReadingAndRelevance()
        Dim tConnection As DB_Connection = CasesDatabase()
        Run(tConnection,
            "UPDATE tblCaseALDATRA SET typ = 1, contactid_1 = NULL, eczema = 0, diagid_a1 = 5 WHERE fallid = 2",
            "DELETE FROM tblReading WHERE fallid = 1",
            "INSERT INTO tblSubstance (substanceid, substancename) VALUES (7, 'Nickel')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid) VALUES (70, 7)",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1, 1, 70)",
            "INSERT INTO tblReactionCat (reactid, positive, langid) VALUES (3, 1, 2001)",
            "INSERT INTO tblReaction (fallid, blockid, position, timeid, reactid) VALUES (1, 1, 1, 1, 3)")
        Dim bBlock As Boolean
        Dim dtResult As DataTable = Check(tConnection, bBlock)
        Assert.Equal({"1 Ablesezeitpunkte", "1 Relevanz"}, dtResult.Rows.Cast(Of DataRow)().Select(Function(r) r("fallid").ToString & " " & r("check").ToString).OrderBy(Function(s) s).ToArray)
    End Sub

    ' Date errors block the transfer: a first test before the consultation, and an age above 110.
    <Theory>
    <InlineData("1970-05-01", "UPDATE tblPatchTest SET datepatchtest = '2000-01-01' WHERE fallid = 1", "Testdatum")>
    <InlineData("1900-01-01", "UPDATE tblCaseALDATRA SET diagid_a1 = 1 WHERE fallid = 2", "Geburtsdatum")>
    Public Sub QmDateErrorsBlock(ByVal sBirth As String, ByVal sSql As String, ByVal sCheck As String)
        Dim tConnection As DB_Connection = CasesDatabase(sBirth)
        Run(tConnection, sSql)
        Dim bBlock As Boolean
        Dim dtResult As DataTable = Check(tConnection, bBlock)
        Assert.True(bBlock)
        Assert.Contains(dtResult.Rows.Cast(Of DataRow)(), Function(r) r("fallid").ToString = "1" AndAlso r("check").ToString = sCheck AndAlso CBool(r("block")))
    End Sub

    ' The transfer writes its data file for the pending cases, marks them as sent, and the rollback
    ' makes them pending again.
    <Fact>
    Public Sub TransferExportAndRollback()
        Dim tConnection As DB_Connection = CasesDatabase()
        Dim sPath As String = Path.Combine(Path.GetTempPath(), "menuforms_export_" & Guid.NewGuid().ToString("N"))
        Dim oExport As New WadExportAndQm(tConnection, False, True)
        Dim nCases As Integer
        oExport.Typ1()
        oExport.CreateTransferData(sPath, nCases)
        Assert.Equal(2, nCases)
        Assert.True(File.Exists(Path.Combine(sPath, "DataExportAldatra.zip")))
        Assert.Contains("Cases=2", File.ReadAllText(Path.Combine(sPath, "DataExportInfo.txt")))
        Dim sXml As String = Text.Encoding.UTF8.GetString(cynedex.Crypt.DecompressZipEntry(File.ReadAllBytes(Path.Combine(sPath, "DataExportAldatra.zip")), "DataExport.xml"))
        Assert.Contains("<tblCaseALDATRA>", sXml)
        Assert.DoesNotContain("Muster", sXml)
        Assert.DoesNotContain("K-1", sXml)
        Assert.Equal("0", Scalar(tConnection, "SELECT COUNT(*) FROM tblCaseALDATRA WHERE status = 'N'"))
        Assert.Equal("2", Scalar(tConnection, "SELECT COUNT(*) FROM tblExportDataLog"))

        oExport.CreateTransferData(sPath, nCases)
        Assert.Equal(0, nCases)

        Assert.True(oExport.RollbackTransferData())
        Assert.Equal("2", Scalar(tConnection, "SELECT COUNT(*) FROM tblCaseALDATRA WHERE status = 'N'"))
        Assert.Equal("R", Scalar(tConnection, "SELECT ltyp FROM tblLogBookSys"))
    End Sub

    ' The test-series export writes one line per substance of the series.
    <Fact>
    Public Sub TestSeriesExportWritesFile()
        Dim tConnection As DB_Connection = CasesDatabase()
        Run(tConnection, "INSERT INTO tblSubstance (substanceid, substancename) VALUES (7, 'Nickel')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid, concentration) VALUES (70, 7, 5)",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1, 1, 70)")
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "menuforms_" & Guid.NewGuid().ToString("N") & ".csv")
        Assert.Equal("", New WadImportExport().BaseExport(tConnection, New Dictionary(Of String, Object), WadImportExport.eFileTyp.AUTO, sFile, False))
        Dim asLines() As String = File.ReadAllLines(sFile)
        Assert.Equal(2, asLines.Length)
        Assert.Contains("""Nickel""", asLines(1))
    End Sub

    ' The pseudonymised copy is a new SQLite database with the same cases, whose patients have
    ' other names and no KIS case id.
    <Fact>
    Public Sub PseudonymisedCopy()
        Dim tConnection As DB_Connection = CasesDatabase()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "menuforms_pseudo_" & Guid.NewGuid().ToString("N") & ".db3")
        Using oForm As New WadPseudonymization(tConnection, New Dictionary(Of String, Object), 1, False, False)
            Assert.Equal("", oForm.CreateCopy(sFile))
        End Using
        Dim tCopy As DB_Connection = tConnection
        tCopy.sDataSource = sFile
        Assert.Equal("2", Scalar(tCopy, "SELECT COUNT(*) FROM tblCaseALDATRA"))
        Assert.Equal("2", Scalar(tCopy, "SELECT COUNT(*) FROM tblPatchTest"))
        Assert.Equal("0", Scalar(tCopy, "SELECT COUNT(*) FROM tblCaseALDATRA WHERE fallidkis IS NOT NULL"))
        Assert.NotEqual("Muster Erika Hauptstr. 1", Scalar(tCopy, "SELECT patname || ' ' || patfirstname || ' ' || street FROM tblPatient WHERE ipatid = 1"))
        Assert.Equal("1970-05-01", Date.Parse(Scalar(tCopy, "SELECT birthdate FROM tblPatient WHERE ipatid = 1")).ToString("yyyy-MM-dd"))
        Assert.Equal("Muster", Scalar(tConnection, "SELECT patname FROM tblPatient WHERE ipatid = 1"))
    End Sub

    ' The DKG update adds a new test series with its substances and leaves the substances of a
    ' test series already used by a test as they were, taking over only its name.
    <Fact>
    Public Sub DkgUpdateKeepsUsedTestSeries()
        Dim tConnection As DB_Connection = CasesDatabase()
        Run(tConnection, "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1, 1, 70)")
        Dim oManager As New ResourceManager("cynedex.Text", GetType(cynedex.Crypt).Assembly)
        Dim tUpdate As DB_Connection = tConnection
        tUpdate.sDataSource = Path.Combine(Path.GetTempPath(), "menuforms_dkg_" & Guid.NewGuid().ToString("N") & ".db3")
        tUpdate.bCreateDatabaseFile = True
        Using oDb As New Database(tUpdate, "")
            Assert.Equal("", oDb.UpdateDatabaseScript(cynedex.Crypt.DecompressString(cynedex.Crypt.Base64DecodeBinary(oManager.GetObject("DkgUpdateCreateSQLite").ToString()), False) &
                                                      Environment.NewLine & "CREATE TABLE tblLogBookDKG (ldate Date NOT NULL, ltyp NVARCHAR (1) NOT NULL, ltext NVARCHAR(60) NOT NULL);", False))
        End Using
        Run(tUpdate, "INSERT INTO tblBlock (blockid, blocknr, blockname, testartid) VALUES (1, 'DKG1', 'Standardreihe 2026', 'A')",
            "INSERT INTO tblBlock (blockid, blocknr, blockname, testartid) VALUES (2, 'DKG2', 'Konservierungsmittel', 'A')",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1, 1, 71)",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (2, 1, 71)",
            "INSERT INTO tblSubstance (substanceid, substancename) VALUES (8, 'Kobalt')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid) VALUES (71, 8)",
            "INSERT INTO tblLogBookDKG (ldate, ltyp, ltext) VALUES ('2026-03-01', 'K', '03/2026 DKG-Blöcke modifiziert')")
        Using oForm As New WadDkgUpdate(tConnection, New Dictionary(Of String, Object), tUpdate.sDataSource, Path.Combine(Path.GetTempPath(), "menuforms_" & Guid.NewGuid().ToString("N")), False)
            Assert.Equal("", oForm.UpdateTestSeries())
        End Using
        Assert.Equal("Standardreihe 2026", Scalar(tConnection, "SELECT blockname FROM tblBlock WHERE blockid = 1"))
        Assert.Equal("70", Scalar(tConnection, "SELECT testsubstid FROM tblBlockSubst WHERE blockid = 1"))
        Assert.Equal("71", Scalar(tConnection, "SELECT testsubstid FROM tblBlockSubst WHERE blockid = 2"))
        Assert.Equal("Kobalt", Scalar(tConnection, "SELECT substancename FROM tblSubstance WHERE substanceid = 8"))
        Assert.Equal("03/2026 DKG-Blöcke modifiziert", Scalar(tConnection, "SELECT ltext FROM tblLogBookSys"))
    End Sub

    ' Berichte und Listen opens on a report database with a case and no patch test, with the case's
    ' date range and the lists button on.
    <Fact>
    Public Sub ReportsReopenWithoutPatchTests()
        Dim tConnection As DB_Connection = CasesDatabase()
        tConnection.sErrorLogPath = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "menuforms_" & Guid.NewGuid().ToString("N"))).FullName
        Dim oBase As New WadReportsBase(tConnection, "2001", False, True)
        oBase.CreateReportsDatabase()
        ' A case as Aktualisieren writes it, and no patch test.
        Run(oBase.GetConnection(), "INSERT INTO tblReportCaseData (fallid, dateconsultation) VALUES (1, '2026-03-02 00:00:00')")
        Using frmReports As New WadReports(tConnection, New Dictionary(Of String, Object), False, True)
            frmReports.Show()
            Assert.True(frmReports.pbLists.Enabled)
            Assert.Equal(New Date(2026, 3, 2), frmReports.dtpFrom.MinDate)
            Assert.Equal(New Date(2026, 3, 2), frmReports.dtpTo.MaxDate)
        End Using
    End Sub

    ' Fälle in der Liste löschen: an id with no case (9, listed first) counts as an error and the
    ' list goes on, so case 1 and its patient, who has no other case, are deleted. The message
    ' boxes are answered with OK.
    <Fact>
    Public Sub DeleteCaseListGoesOnAfterAnIdWithoutCase()
        Dim tConnection As DB_Connection = CasesDatabase()
        Using oDialogs As New DialogTimer With {.Answer = DialogResult.OK},
              frm As New WadDeleteCaseList(tConnection, New Dictionary(Of String, Object))
            frm.Show()
            frm.dfDeleteList.Text = "9" & vbLf & "1"
            frm.pbDelete.PerformClick()
            For i As Integer = 1 To 500
                Application.DoEvents()
                If frm.pbDelete.Enabled Then Exit For
                Threading.Thread.Sleep(20)
            Next
        End Using
        Assert.Equal("2", Scalar(tConnection, "SELECT group_concat(fallid) FROM tblCaseALDATRA"))
        Assert.Equal("2", Scalar(tConnection, "SELECT group_concat(ipatid) FROM tblPatient"))
    End Sub

    ' Statistik: patient 3 has no case and is counted as a patient without cases.
    <Fact>
    Public Sub StatisticCountsThePatientWithoutCase()
        Dim tConnection As DB_Connection = CasesDatabase()
        Run(tConnection, "INSERT INTO tblPatient (ipatid, patname, patfirstname, sex, birthdate) VALUES (3, 'Ohnefall', 'Otto', 'M', '1990-01-01')")
        Using frm As New WadStatistic(tConnection, New Dictionary(Of String, Object))
            frm.Show()
            For i As Integer = 1 To 500
                Application.DoEvents()
                If Not frm.bgwStart.IsBusy AndAlso Not frm.prbStat.Visible Then Exit For
                Threading.Thread.Sleep(20)
            Next
            Assert.Equal("3", frm.dfPatient.Text)
            Assert.Equal("1", frm.dfPatientWithoutCases.Text)
        End Using
    End Sub

    ' Testsubstanzen der Patienten with the option NORVIVEX: the substance read on the NORVIVEX
    ' case of patient 1 is listed.
    <Fact>
    Public Sub TestSubstancesOfPatientsListTheNorvivexCase()
        Dim tConnection As DB_Connection = CasesDatabase()
        Run(tConnection, "INSERT INTO tblCaseNORVIVEX (fallid, ipatid) VALUES (1, 1)",
            "INSERT INTO tblSubstance (substanceid, substancename) VALUES (10, 'Nickelsulfat')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid) VALUES (20, 10)",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1, 1, 20)")
        Using frm As New WadTestSubstancePatient(tConnection, New Dictionary(Of String, Object) From {{"NORVIVEX", True}}, "1")
            frm.Show()
            frm.Search("Nickel")
            For i As Integer = 1 To 500
                Application.DoEvents()
                If Not frm.bgwData.IsBusy AndAlso Not frm.prbStat.Visible Then Exit For
                Threading.Thread.Sleep(20)
            Next
            Assert.Equal({"1|Erika|Muster|Nickelsulfat"}, frm.tblBlock.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", {0, 1, 2, 5}.Select(Function(c) r.Cells(c).Value.ToString))).ToArray)
        End Using
    End Sub

    ' Testprotokoll Formular: the add button puts the selected test series into the print list, the
    ' remove button takes the selected one out again.
    <Fact>
    Public Sub TestProtocolAddAndRemoveButtonsMoveTheSelectedSeries()
        Dim tConnection As DB_Connection = CasesDatabase()
        Run(tConnection, "UPDATE tblBlock SET block_from = '2020-01-01'")
        Using frm As New WadTestProtocol(tConnection, New Dictionary(Of String, Object), False)
            frm.Show()
            frm.tblBlock.Rows(0).Selected = True
            frm.pbBlockAdd.PerformClick()
            Assert.Equal({"Standardreihe"}, frm.tblPrintBlock.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString).ToArray)
            frm.tblPrintBlock.Rows(0).Selected = True
            frm.pbBlockRemove.PerformClick()
            Assert.Equal(0, frm.tblPrintBlock.RowCount)
        End Using
    End Sub

    ' Liste der Blocktestsubstanzen: a row picked and taken with the Home key (option Home) gives
    ' the substance id and the vehicle id of the row.
    <Fact>
    Public Sub BlockSubstancePickedWithHomeGivesItsIds()
        Dim tConnection As DB_Connection = CasesDatabase()
        Run(tConnection, "INSERT INTO tblSubstance (substanceid, substancename) VALUES (10, 'Nickelsulfat')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid, concentration, vehicleid) VALUES (20, 10, 5, 1)",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1, 1, 20)")
        Using frm As New WadTestSubstanceBlock(tConnection, New Dictionary(Of String, Object) From {{"Home", True}})
            frm.Show()
            Application.DoEvents()
            Dim tblBlock As DataGridView = CType(frm.Controls.Find("WadTestSubstanceMain", True)(0), WadTestSubstanceMain).tblBlock
            tblBlock.Rows(0).Selected = True
            GetType(WadTestSubstanceBlock).GetMethod("ProcessCmdKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {New Message, Keys.Home})
            Assert.Equal("Nickelsulfat", frm.SelectedSubstance)
            Assert.Equal("10", frm.SelectedSubstanceId)
            Assert.Equal("1", frm.SelectedVehicleId)
        End Using
    End Sub

End Class
