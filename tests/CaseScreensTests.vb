' Tests of the case screens (patient, reading) against a real SQLite database made from the
' program's own create script (resource SQLite of cynedex.Text); each test gets a fresh file.
' They run in the Language collection, as the forms read Language.db3 when it exists.
<Collection("LanguageDatabase")>
Public Class CaseScreensTests
    Implements IDisposable

    ''' <summary>
    ''' The database path is built from a Guid in the "N" form, so the file name holds only hex
    ''' digits and no hyphens.
    ''' </summary>
    Private ReadOnly sFile As String = Path.Combine(Path.GetTempPath(), "casescreens_" & Guid.NewGuid().ToString("N") & ".db3")
    ''' <summary>
    ''' Field initializers run in declaration order, so sFile already holds its path when
    ''' TestDatabase.Create gets it; if these two fields were swapped, Create would receive Nothing.
    ''' </summary>
    Private ReadOnly tConnection As DB_Connection = TestDatabase.Create(sFile)
    ''' <summary>
    ''' Language 2001 matches the langid of the catalogue rows the reading test seeds. The time ids
    ''' 2 and 3 in DefaultTime are the timeids of its tblTimeCat rows and of the time_2 and time_3
    ''' columns it fills.
    ''' </summary>
    Private ReadOnly oOptions As New Dictionary(Of String, Object) From {{"language", "2001"}, {"DefaultTime", "2|3|"}}

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sFile) Then File.Delete(sFile)
    End Sub

    ''' <summary>
    ''' Builds an unsaved patient form with only the fields the tests need. The form stores "DE",
    ''' the constructor's country argument, as the patient's country.
    ''' </summary>
    Private Function NewPatient(ByVal sName As String, ByVal sFirstName As String, ByVal dtBirth As Date) As WadPatient
        Dim frmPatient As New WadPatient(tConnection, oOptions, False, "DE", False)
        frmPatient.dfName.Text = sName
        frmPatient.dfFirstName.Text = sFirstName
        frmPatient.dtpBirthdate.Value = dtBirth
        ' Index 1 of the sex list is stored as "W", as the expected row of the first test shows.
        frmPatient.coSex.SelectedIndex = 1
        Return frmPatient
    End Function

    <Fact>
    Public Sub PatientSaveWritesTheRowAndEditingUpdatesIt()
        Dim sPatient As String
        Using frmPatient As WadPatient = NewPatient("Muster", "Anna", New Date(1970, 2, 1))
            frmPatient.dfCity.Text = "Bern"
            ' SavePatient returns "" on success and a non-empty message when it refuses.
            ' GetPatient then returns the new ipatid as text.
            Assert.Equal("", frmPatient.SavePatient())
            sPatient = frmPatient.GetPatient()
        End Using
        ' Rows joins the columns of each row with "|". Country DE comes from the form's
        ' constructor argument, not from a field the test sets.
        Assert.Equal({sPatient & "|Muster|Anna|W|DE|Bern"}, Rows(tConnection, "SELECT ipatid, patname, patfirstname, sex, country, city FROM tblPatient"))

        ' This constructor opens the stored patient by its id. It is given "CH", yet the expected
        ' row below keeps DE, so an edit does not overwrite the stored country with this argument.
        Using frmPatient As New WadPatient(tConnection, sPatient, oOptions, False, "CH", False)
            Assert.Equal("Muster", frmPatient.dfName.Text)
            Assert.Equal(New Date(1970, 2, 1), frmPatient.dtpBirthdate.Value.Date)
            frmPatient.dfCity.Text = "Basel"
            Assert.Equal("", frmPatient.SavePatient())
        End Using
        ' There is still exactly one row, so saving an opened patient updates it rather than
        ' inserting a second one.
        Assert.Equal({sPatient & "|Muster|Basel|DE"}, Rows(tConnection, "SELECT ipatid, patname, city, country FROM tblPatient"))
    End Sub

    <Fact>
    Public Sub PatientWithoutNameIsNotSaved()
        ' A name of blanks counts as missing, so SavePatient must check the trimmed name.
        Using frmPatient As WadPatient = NewPatient("  ", "Anna", New Date(1970, 2, 1))
            Assert.NotEqual("", frmPatient.SavePatient())
            ' GetPatient stays "" as long as no row was written.
            Assert.Equal("", frmPatient.GetPatient())
        End Using
        Assert.Empty(Rows(tConnection, "SELECT ipatid FROM tblPatient"))
    End Sub

    <Fact>
    Public Sub DoublePatientIsFoundByNameFirstNameAndBirthdate()
        Dim sPatient As String
        Using frmPatient As WadPatient = NewPatient("Muster", "Anna", New Date(1970, 2, 1))
            Assert.Equal("", frmPatient.SavePatient())
            sPatient = frmPatient.GetPatient()
        End Using
        Using frmPatient As WadPatient = NewPatient("Muster", "Anna", New Date(1970, 2, 1))
            ' FindDoublePatient returns the id of a stored patient with the same name, first name
            ' and birthdate. Changing only the birth year already makes it return "".
            Assert.Equal(sPatient, frmPatient.FindDoublePatient())
            frmPatient.dtpBirthdate.Value = New Date(1971, 2, 1)
            Assert.Equal("", frmPatient.FindDoublePatient())
        End Using
        ' The patient being edited is no double of itself.
        Using frmPatient As New WadPatient(tConnection, sPatient, oOptions, False, "", False)
            Assert.Equal("", frmPatient.FindDoublePatient())
        End Using
    End Sub

    <Fact>
    Public Sub ReadingSaveWritesGradesAndReadingsAndClearsThem()
        Run(tConnection, "INSERT INTO tblPatient (ipatid, patname) VALUES (1, 'Muster')",
                         "INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation) VALUES (7, 1, '" & DateAndTime.Date2ISODate(Date.Now) & "')",
                         "INSERT INTO tblSubstance (substanceid, substancename) VALUES (10, 'Nickel'), (11, 'Kobalt')",
                         "INSERT INTO tblTestSubst (testsubstid, substanceid) VALUES (20, 10), (21, 11)",
                         "INSERT INTO tblBlock (blockid, blocknr, blockname) VALUES (1000001, '1', 'Standard')",
                         "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1000001, 1, 20), (1000001, 2, 21)",
                         "INSERT INTO tblPatchTest (fallid, blockid) VALUES (7, 1000001)",
                         "INSERT INTO tblReactionCat (reactid, react_symbol, positive, langid) VALUES (1, '-', 0, 2001), (3, '+', 1, 2001)",
                         "INSERT INTO tblTimeCat (timeid, time, days, langid) VALUES (2, 'D2', 2, 2001), (3, 'D3', 3, 2001)")

        ' Rows follow the block positions, so Nickel at position 1 is row 0.
        Using frmReaction As New WadReaction(tConnection, "7", Date.Now, oOptions, "")
            Assert.Equal(2, frmReaction.tblData.RowCount)
            Assert.Equal("Nickel", frmReaction.tblData.Rows(0).Cells("substance").Value)
            ' Grade cells are named "time_" plus the timeid and take a react_symbol. On save the
            ' symbol is mapped to its reactid: "+" becomes 3 and "-" becomes 1.
            frmReaction.tblData.Rows(0).Cells("time_2").Value = "+"
            frmReaction.tblData.Rows(1).Cells("time_3").Value = "-"
            Assert.Equal("", frmReaction.SaveData())
        End Using
        ' Trace: row 0 is position 1 with "+" at time 2, giving 1000001|1|2|3. Row 1 is position 2
        ' with "-" at time 3, giving 1000001|2|3|1.
        Assert.Equal({"1000001|1|2|3", "1000001|2|3|1"}, Rows(tConnection, "SELECT blockid, position, timeid, reactid FROM tblReaction WHERE fallid = 7 ORDER BY position"))
        ' Each time with at least one grade gets a tblReading row. A negative "-" counts too, so
        ' time 3 is recorded.
        Assert.Equal({"1000001|2", "1000001|3"}, Rows(tConnection, "SELECT blockid, timeid FROM tblReading WHERE fallid = 7 ORDER BY timeid"))

        ' Reopened, the grades are shown again; a cleared grade removes the reaction and the
        ' reading of that time.
        Using frmReaction As New WadReaction(tConnection, "7", Date.Now, oOptions, "1")
            Assert.Equal("+", frmReaction.tblData.Rows(0).Cells("time_2").Value)
            Assert.Equal("-", frmReaction.tblData.Rows(1).Cells("time_3").Value)
            ' This was the only grade at time 3, so clearing it leaves that time without any
            ' reaction.
            frmReaction.tblData.Rows(1).Cells("time_3").Value = ""
            Assert.Equal("", frmReaction.SaveData())
        End Using
        Assert.Equal({"1000001|1|2|3"}, Rows(tConnection, "SELECT blockid, position, timeid, reactid FROM tblReaction WHERE fallid = 7"))
        Assert.Equal({"1000001|2"}, Rows(tConnection, "SELECT blockid, timeid FROM tblReading WHERE fallid = 7"))
    End Sub

    ' With HFG, the transaction log names the table that the external case id was written to.
    <Fact>
    Public Sub KisCaseIdOfANorvivexCaseIsLoggedForItsTable()
        Run(tConnection, "INSERT INTO tblCaseNorvivex (fallid, ipatid, fallidkis) VALUES (7, 1, 'K-1')",
                         "CREATE TABLE TRANSACTION_LOG ([SQL] TEXT, OLD_VALUES TEXT)")
        Using frmKisCaseId As New WadKisCaseId("7", tConnection, New Dictionary(Of String, Object) From {{"NORVIVEX", True}, {"HFG", True}})
            ' PerformClick raises Click only when the button can be selected, which needs the form
            ' shown.
            frmKisCaseId.Show()
            frmKisCaseId.dfExternCaseId.Text = "K-2"
            frmKisCaseId.pbOk.PerformClick()
        End Using
        Assert.Equal({"K-2"}, Rows(tConnection, "SELECT fallidkis FROM tblCaseNorvivex WHERE fallid = 7"))
        ' The logged SQL and the old value K-1 come back joined by "|". The space before the pipe
        ' ends the logged statement.
        Assert.Equal({"UPDATE tblCaseNorvivex SET fallidkis = 'K-2' WHERE fallid = 7 |K-1"}, Rows(tConnection, "SELECT [SQL], OLD_VALUES FROM TRANSACTION_LOG"))
    End Sub

End Class
