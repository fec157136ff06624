' Rules of the data that a database created by the program's own schema script must hold: the
' manufacturer row 0 of a series row, the relevance -100 of a test type, the keys of the question
' editor, the test type of an Epikutantest case in the transfer, the rows of the pseudonymised
' copy, the order of the integrity repair and the comment of the readings.
Public Class DataRulesTests
    Implements IDisposable

    Private ReadOnly sFile As String = Path.Combine(Path.GetTempPath(), "datarules_" & Guid.NewGuid().ToString("N") & ".db3")
    Private ReadOnly tConnection As DB_Connection = TestDatabase.Create(sFile)
    Private ReadOnly oOptions As New Dictionary(Of String, Object) From {{"language", "2001"}}

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sFile) Then File.Delete(sFile)
    End Sub

    ' Answers the dialogs that the forms open while a handler runs: an input box gets the next text
    ' of asInput, a message box the answer eAnswer.
    Private Shared Sub WithDialogs(ByVal asInput As Queue(Of String), ByVal eAnswer As DialogResult, ByVal oAction As Action)
        Dim oOldContext As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf frmOpen Is WadAdditionalQuestionsImput AndAlso frmOpen.Visible Then
                                            Dim frmInput As WadAdditionalQuestionsImput = DirectCast(frmOpen, WadAdditionalQuestionsImput)
                                            frmInput.dfText.Text = asInput.Dequeue()
                                            frmInput.pbSave.PerformClick()
                                        ElseIf frmOpen.GetType.Name = "MessageBoxForm" Then
                                                                            frmOpen.DialogResult = eAnswer
                                        End If
                                    Next
                                End Sub
        Try
            oTimer.Start()
            oAction()
        Finally
            oTimer.Dispose()
            Threading.SynchronizationContext.SetSynchronizationContext(oOldContext)
        End Try
    End Sub

    Private Function NewCase() As String
        Using frmPatient As New WadPatient(tConnection, oOptions, False, "DE", False)
            frmPatient.dfName.Text = "Muster"
            frmPatient.dfFirstName.Text = "Anna"
            frmPatient.coSex.SelectedIndex = 1
            Assert.Equal("", frmPatient.SavePatient())
        End Using
        Dim sLog As String = ""
        Using oCase As New WadCase(tConnection, 1.0F, oOptions, New Language, False, 2, "DE", False, False, New xxlTimer, sLog)
            oCase.coPatient.SelectedIndex = 0
            Assert.True(oCase.NewCase())
        End Using
        Return "1"
    End Function

    ' Saves the patient block "Eigene Reihe" (Epikutantest) of case sCase with the rows aoRows.
    Private Sub SavePatientBlock(ByVal sCase As String, ByVal ParamArray aoRows()() As Object)
        Using frmHost As New Form, oBlock As New WadTestblockMain(1.0F, False, tConnection, oOptions, sCase, "")
            frmHost.Controls.Add(oBlock)
            frmHost.Show()
            oBlock.dfBlockdef.Text = "Eigene Reihe"
            oBlock.coTestart.Text = "Epikutantest"
            For Each aoRow() As Object In aoRows
                oBlock.tblBlock.Rows.Add(aoRow)
            Next
            Assert.True(oBlock.SaveData())
        End Using
    End Sub

    ' A new case with a patient block of two substances read at 48h and 72h; returns the block id.
    Private Function ReadCase() As String
        Dim sCase As String = NewCase()
        SavePatientBlock(sCase, {"1", "Nickelsulfat", "5", "", "", "Vas.", "", ""}, {"2", "Duftstoff-Mix", "8", "", "", "Vas.", "", ""})
        Using frmReaction As New WadReaction(tConnection, sCase, Date.Now, oOptions, "")
            frmReaction.tblData.Rows(0).Cells("time_m").Value = "+"
            frmReaction.tblData.Rows(0).Cells("time_o").Value = "++"
            Assert.Equal("", frmReaction.SaveData())
            Return frmReaction.tblData.Rows(0).Cells(0).Value.ToString
        End Using
    End Function

    ' Opens the comment dialog of block sBlockId, writes sComment at 48h and saves; returns the rows it listed.
    Private Function SaveComment(ByVal sBlockId As String, ByVal sComment As String) As Integer
        Using frmComment As New WadReactionComment(oOptions, tConnection, "1", sBlockId)
            frmComment.Show()
            Dim nRows As Integer = frmComment.tblData.RowCount
            frmComment.tblData.Item(2, 0).Value = sComment
            frmComment.pbSave.PerformClick()
            Return nRows
        End Using
    End Function

    ' Testreihenverwaltung in frmHost: a new series "Meine Reihe" (Epikutantest) whose row added
    ' with "Zeile anhängen F6" holds Kobaltchlorid.
    Private Function NewSeries(ByVal frmHost As Form) As WadTestblockMain2
        Dim oSeries As New WadTestblockMain2(1.0F, tConnection, oOptions, False, False, False)
        frmHost.Controls.Add(oSeries)
        frmHost.Show()
        oSeries.dfBlockdef.Text = "Meine Reihe"
        oSeries.coTestart.Text = "Epikutantest"
        oSeries.pbAddRow.PerformClick()
        oSeries.tblBlock.Item(1, 0).Value = "Kobaltchlorid"
        Return oSeries
    End Function

    ' Testreihenverwaltung: "Zeile anhängen F6" and "Zeile einfügen F5" give rows of the manufacturer
    ' row 0; the series with two substances is then offered on a case and taken into its test plan.
    <Fact>
    Public Sub SeriesRowsOfManufacturer0AndTheSeriesOnACase()
        Run(tConnection, "INSERT INTO tblSubstance (substanceid, substancename) VALUES (900000, 'Nickelsulfat'), (900001, 'Kobaltchlorid')")
        Using frmHost As New Form
            Dim oSeries As WadTestblockMain2 = NewSeries(frmHost)
            oSeries.pbInsertRow.PerformClick()
            oSeries.tblBlock.Item(1, 0).Value = "Nickelsulfat"
            Assert.Equal({"Nickelsulfat|0|-", "Kobaltchlorid|0|-"},
                         oSeries.tblBlock.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString & "|" & r.Cells(5).Value.ToString & "|" & r.Cells(7).Value.ToString).ToArray)
            WithDialogs(Nothing, DialogResult.OK, Sub() oSeries.pbSaveBlock.PerformClick())
        End Using
        Assert.Equal({"Meine Reihe|A|2"}, Rows(tConnection, "SELECT blockname, testartid, (SELECT COUNT(*) FROM tblBlockSubst WHERE tblBlockSubst.blockid = tblBlock.blockid) FROM tblBlock"))

        Dim sCase As String = NewCase()
        Using frmBlock As New WadBlock(tConnection, sCase, oOptions, Date.Now)
            frmBlock.Show()
            Assert.Equal({"Meine Reihe|Epikutantest"}, frmBlock.tblBlock.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString & "|" & r.Cells(2).Value.ToString).ToArray)
            frmBlock.tblBlock.Rows(0).Selected = True
            frmBlock.pbAddBlock.PerformClick()
            frmBlock.pbSave.PerformClick()
        End Using
        Assert.Equal({"Meine Reihe"}, Rows(tConnection, "SELECT blockname FROM tblPatchTest JOIN tblBlock ON tblPatchTest.blockid = tblBlock.blockid WHERE fallid = " & sCase))
    End Sub

    ' Testreihenverwaltung: a substance new to tblTestsubst gets the next free testsubstid, the one
    ' after the highest, and the series row points to it.
    <Fact>
    Public Sub NewTestSubstanceOfASeriesTakesTheNextId()
        Run(tConnection, "INSERT INTO tblSubstance (substanceid, substancename) VALUES (900000, 'Nickelsulfat'), (900001, 'Kobaltchlorid')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid, concentration, manufactureid) VALUES (1, 900000, 999, 0)")
        Using frmHost As New Form
            Dim oSeries As WadTestblockMain2 = NewSeries(frmHost)
            WithDialogs(Nothing, DialogResult.OK, Sub() oSeries.pbSaveBlock.PerformClick())
        End Using
        Assert.Equal({"1|900000", "2|900001"}, Rows(tConnection, "SELECT testsubstid, substanceid FROM tblTestSubst ORDER BY testsubstid"))
        Assert.Equal({"2"}, Rows(tConnection, "SELECT testsubstid FROM tblBlockSubst"))
    End Sub

    ' Beziehung Testart-Relevanz offers the relevance -100 and stores it for the chosen test type.
    <Fact>
    Public Sub TestTypeRelevanceIsAssigned()
        Using frmRelevance As New WadSubstanceRelevance(tConnection, oOptions)
            frmRelevance.Show()
            Dim oCombo As DataGridViewComboBoxColumn = DirectCast(frmRelevance.tblData.Columns(3), DataGridViewComboBoxColumn)
            Assert.Equal({"", "keine Relevanzbeurteilung"}, oCombo.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray)
            Dim oRow As DataGridViewRow = frmRelevance.tblData.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value.ToString = "Pricktest")
            oRow.Cells(3).Value = "keine Relevanzbeurteilung"
            frmRelevance.pbSave.PerformClick()
        End Using
        Assert.Equal({"A|0", "F|0", "P|-100"}, Rows(tConnection, "SELECT testartid, relevanceid FROM tblTestArtCat ORDER BY testartid"))
    End Sub

    ' Home (option Home on) saves the relevance still being chosen in the combo cell.
    <Fact>
    Public Sub TestTypeRelevanceChosenInTheOpenCellIsSavedByHome()
        Using frmRelevance As New WadSubstanceRelevance(tConnection, New Dictionary(Of String, Object) From {{"language", "2001"}, {"Home", True}})
            frmRelevance.Show()
            Dim oRow As DataGridViewRow = frmRelevance.tblData.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value.ToString = "Pricktest")
            frmRelevance.tblData.CurrentCell = oRow.Cells(3)
            frmRelevance.tblData.BeginEdit(False)
            DirectCast(frmRelevance.tblData.EditingControl, ComboBox).SelectedItem = "keine Relevanzbeurteilung"
            frmRelevance.GetType.GetMethod("ProcessCmdKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frmRelevance, {New Message, Keys.Home})
        End Using
        Assert.Equal({"A|0", "F|0", "P|-100"}, Rows(tConnection, "SELECT testartid, relevanceid FROM tblTestArtCat ORDER BY testartid"))
    End Sub

    ' Zusatzfragenverwaltung: after renaming one answer, deleting the other and deleting a second
    ' question, the tables hold exactly the question and the answer that the editor shows.
    <Fact>
    Public Sub QuestionEditorKeepsWhatItShows()
        Dim asInput As New Queue(Of String)({"Beruf gewechselt?", "ja", "nein", "nicht mehr", "Haustiere?"})
        Using frmEdit As New WadAdditionalQuestionsEdit(tConnection, oOptions, 0)
            frmEdit.Show()
            WithDialogs(asInput, DialogResult.Yes,
                        Sub()
                            frmEdit.pbAddRow.PerformClick()
                            frmEdit.pbAddRow2.PerformClick()
                            frmEdit.pbAddRow2.PerformClick()
                            frmEdit.tblData.CurrentCell = frmEdit.tblData.Item(2, 1)
                            frmEdit.pbRename.PerformClick()
                            frmEdit.tblData.CurrentCell = frmEdit.tblData.Item(2, 0)
                            frmEdit.pbDeleteRow2.PerformClick()
                            frmEdit.pbAddRow.PerformClick()
                            frmEdit.tblAnaText.ClearSelection()
                            frmEdit.tblAnaText.CurrentCell = frmEdit.tblAnaText.Item(1, 1)
                            frmEdit.tblAnaText.Rows(1).Selected = True
                            frmEdit.pbDeleteRow.PerformClick()
                        End Sub)
        End Using
        Assert.Equal({"100000|Beruf gewechselt?"}, Rows(tConnection, "SELECT addonfieldid, addonfieldtext FROM tblAna_text"))
        Assert.Equal({"100000|0|nicht mehr"}, Rows(tConnection, "SELECT addonfieldid, auspr_codeid, auspr_text FROM tblAna_auspr"))
        Using frmEdit As New WadAdditionalQuestionsEdit(tConnection, oOptions, 0)
            frmEdit.Show()
            Assert.Equal({"Beruf gewechselt?"}, frmEdit.tblAnaText.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString).ToArray)
            Assert.Equal({"nicht mehr"}, frmEdit.tblData.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value.ToString).ToArray)
        End Using
    End Sub

    ' Zusatzfragenverwaltung: of a question that has answers, deleting an unused answer that is not
    ' the last removes that answer, and the answers after it move up.
    <Fact>
    Public Sub AnsweredQuestionLosesTheDeletedAnswer()
        Run(tConnection, "INSERT INTO tblAna_text (addonfieldid, addonfieldtext, valid_from) VALUES (100000, 'Haustiere?', '2020-01-01')",
            "INSERT INTO tblAna_auspr (addonfieldid, auspr_codeid, auspr_text) VALUES (100000, 0, 'Hund'), (100000, 1, 'Katze'), (100000, 2, 'Maus')",
            "INSERT INTO tblAna_data (fallid, addonfieldid, auspr_codeid) VALUES (1, 100000, 0)")
        Using frmEdit As New WadAdditionalQuestionsEdit(tConnection, oOptions, 0)
            frmEdit.Show()
            frmEdit.tblData.CurrentCell = frmEdit.tblData.Item(2, 1)
            frmEdit.pbDeleteRow2.PerformClick()
        End Using
        Assert.Equal({"0|Hund", "1|Maus"}, Rows(tConnection, "SELECT auspr_codeid, auspr_text FROM tblAna_auspr ORDER BY auspr_codeid"))
    End Sub

    ' Datenübertragung: a case with an Epikutantest block written by the patient block form counts,
    ' and its export is written.
    <Fact>
    Public Sub EpikutantestCaseCountsInTheTransfer()
        Dim sCase As String = NewCase()
        SavePatientBlock(sCase, {"1", "Nickelsulfat", "5", "", "", "Vas.", "", ""})
        Using frmExport As New WadExport(tConnection, oOptions, "", 0, 0, True, True)
            frmExport.Show()
            Assert.Equal("1", frmExport.dfCases.Text)
        End Using
        Dim sPath As String = Path.Combine(Path.GetTempPath(), "datarules_export_" & Guid.NewGuid().ToString("N"))
        Dim nCases As Integer
        Dim oExport As New WadExportAndQm(tConnection, False, True)
        oExport.CreateTransferData(sPath, nCases)
        Assert.Equal(1, nCases)
        Assert.True(File.Exists(Path.Combine(sPath, "DataExportAldatra.zip")))
    End Sub

    ' Pseudonymisierte Datenbankkopie: every table of the copy has the row count of the source.
    <Fact>
    Public Sub PseudonymisedCopyHasTheSourceRowCounts()
        NewCase()
        Dim sCopy As String = Path.Combine(Path.GetTempPath(), "datarules_copy_" & Guid.NewGuid().ToString("N") & ".db3")
        Using frmCopy As New WadPseudonymization(tConnection, oOptions, 0, False, False)
            Assert.Equal("", frmCopy.CreateCopy(sCopy))
        End Using
        Dim tCopy As DB_Connection = tConnection
        tCopy.sDataSource = sCopy
        Dim asTables() As String = Nothing
        Using oDb As New Database(tConnection, "")
            oDb.GetTables(asTables, False)
        End Using
        Dim sCount As String = String.Join(" UNION ALL ", asTables.Select(Function(s) "SELECT '" & s.Replace("'", "") & "', COUNT(*) FROM " & s.Replace("'", "")))
        Assert.Equal(Rows(tConnection, sCount), Rows(tCopy, sCount))
        File.Delete(sCopy)
    End Sub

    ' Datenbankintegrität reparieren: one repair removes a case without a patient with its patch
    ' test and reading, and the next check finds no error.
    <Fact>
    Public Sub OneRepairLeavesACleanCheck()
        Run(tConnection, "INSERT INTO tblCaseALDATRA (fallid, ipatid) VALUES (5, 77)",
            "INSERT INTO tblPatchTest (fallid, blockid) VALUES (5, 1)",
            "INSERT INTO tblReaction (fallid, blockid, position, timeid, reactid) VALUES (5, 1, 1, 'm', 3)")
        Assert.Contains("Errors: 1", WadFunctions.CheckDatabaseIntegrity("Test", tConnection, False))
        Dim sLog As String = ""
        Assert.Equal("", WadFunctions.RepairDatabaseIntegity(tConnection, False, False, sLog))
        Assert.Contains("Errors: 0", WadFunctions.CheckDatabaseIntegrity("Test", tConnection, False))
    End Sub

    ' The comment dialog of the readings: the first comment of the database gets id 1.
    <Fact>
    Public Sub FirstCommentOfTheDatabaseGetsId1()
        SaveComment(ReadCase(), "Ablesung verschoben")
        Assert.Equal({"1|0|Ablesung verschoben"}, TestDatabase.Rows(tConnection, "SELECT readingnoteid, days, comment FROM tblReadingNote"))
    End Sub

    ' A comment saved twice keeps one reading per time.
    <Fact>
    Public Sub CommentSavedTwiceKeepsOneReadingPerTime()
        Dim sBlockId As String = ReadCase()
        Assert.Equal(2, SaveComment(sBlockId, "Ablesung verschoben"))
        Assert.Equal(2, SaveComment(sBlockId, "Ablesung nachgeholt"))
        Assert.Equal({"m|1|Ablesung nachgeholt", "o||"}, TestDatabase.Rows(tConnection,
            "SELECT timeid, tblReading.readingnoteid, comment FROM tblReading LEFT JOIN tblReadingNote ON tblReading.readingnoteid = tblReadingNote.readingnoteid ORDER BY timeid"))
        Using frmQm As New WadQmCase(tConnection, oOptions, "1", Nothing)
            frmQm.Show()
            Assert.Equal("2", frmQm.tblTimeId.Rows(0).Cells(1).Value.ToString)
        End Using
    End Sub

    ' Testplan: deleting a read series of a case asks, and takes the ratings of that series' substances
    ' only; the other series' ratings stay.
    <Fact>
    Public Sub DeletingASeriesKeepsTheOtherSeriesRatings()
        Dim sCase As String = NewCase()
        Dim sToday As String = Date.Today.ToString("yyyy-MM-dd")
        Run(tConnection, "INSERT INTO tblSubstance (substanceid, substancename) VALUES (1, 'Nickelsulfat'), (2, 'Kobaltchlorid')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid) VALUES (1, 1), (2, 2)",
            "INSERT INTO tblBlock (blockid, blocknr, blockname, testartid, block_from) VALUES (1, 1, 'Reihe A', 'A', '2000-01-01'), (2, 2, 'Reihe B', 'A', '2000-01-01')",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1, 1, 1), (2, 1, 2)",
            "INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (" & sCase & ", 1, '" & sToday & "'), (" & sCase & ", 2, '" & sToday & "')",
            "INSERT INTO tblReaction (fallid, blockid, position, timeid, reactid) VALUES (" & sCase & ", 1, 1, 'm', 3), (" & sCase & ", 2, 1, 'm', 4)",
            "INSERT INTO tblBewert (fallid, substanceid, testartid, relevanceid) VALUES (" & sCase & ", 1, 'A', 1), (" & sCase & ", 2, 'A', 1)")
        Using frmBlock As New WadBlock(tConnection, sCase, oOptions, Date.Now)
            frmBlock.Show()
            frmBlock.tblBlockPatient.ClearSelection()
            frmBlock.tblBlockPatient.Rows(0).Selected = True
            WithDialogs(Nothing, DialogResult.OK, Sub() frmBlock.pbDeleteBlock.PerformClick())
        End Using
        Assert.Equal({"2"}, Rows(tConnection, "SELECT blockid FROM tblReaction WHERE fallid = " & sCase))
        Assert.Equal({"2"}, Rows(tConnection, "SELECT substanceid FROM tblBewert WHERE fallid = " & sCase))
    End Sub

    ' Anamnese 2: a weight saved without a height, confirmed as asked, is stored as typed.
    <Fact>
    Public Sub WeightWithoutHeightIsStored()
        Dim sCase As String = NewCase()
        Using frmHost As New Form, tcMain As New TabControl, tpAnamnese2 As New TabPage With {.Name = "tpAnamnese2"},
              oAnamnese2 As New WadAnamnese2(1.0F, tConnection, sCase, "1", oOptions, 4, Date.Now)
            tpAnamnese2.Controls.Add(oAnamnese2)
            tcMain.TabPages.Add(tpAnamnese2)
            frmHost.Controls.Add(tcMain)
            frmHost.Show()
            oAnamnese2.LoadWadAnamnese2()
            oAnamnese2.dfK2.Text = "70"
            WithDialogs(Nothing, DialogResult.Yes, Sub() Assert.True(oAnamnese2.SaveAnamnese2()))
        End Using
        Assert.Equal({"|70"}, Rows(tConnection, "SELECT height_k1, weight_k2 FROM tblAnamExtended WHERE fallid = " & sCase))
    End Sub

End Class
