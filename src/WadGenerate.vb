''' <summary>
''' Fills the database with generated test patients, each with one case, and offers maintenance on
''' existing data: shifting consultation and patch test dates, renumbering case and patient ids from
''' zero, and deleting typ 1 cases. Generation runs on a BackgroundWorker that gets its inputs as an
''' argument array, reports how many patients are done and returns the collected error text to the
''' completion handler. bNorvivex, set in the constructor, picks which case table gives the next
''' case number, the date offset and the master list for renumbering. The date shift and the
''' renumberings collect UPDATE statements while reading, then run them as one script while
''' tConnection.bTransaction is True.
''' </summary>
Public Class WadGenerate

#Region "Attributes"

    ''' <summary>
    ''' Applies translated texts and the control style to this form; the form creates it and
    ''' disposes it when it closes.
    ''' </summary>
    Private oLanguage As New Language
    ''' <summary>
    ''' Every Database opened here is built on this connection; its bTransaction flag is switched on
    ''' only while a collected script runs.
    ''' </summary>
    Private tConnection As DB_Connection
    Private oAlternatingRowsColor As Color
    ''' <summary>
    ''' Holds the options passed to the constructor; only the "Style" entry is read, and the whole
    ''' dictionary may be Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Chooses the master case table for new case numbers, the date offset and the renumberings,
    ''' and whether generated cases also get a tblCaseALDATRA row or carry the status fields in
    ''' tblCaseNorvivex.
    ''' </summary>
    Private bNorvivex As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so that the DoWork, ProgressChanged and RunWorkerCompleted handlers
    ''' below attach through their Handles clauses; DoWork runs off the UI thread and the other two
    ''' run on it.
    ''' </summary>
    Private WithEvents bgwGenerate As New System.ComponentModel.BackgroundWorker

#End Region

#Region "Methods"

    ''' <summary>
    ''' bNorvivex decides which case table is treated as the master in the date shift and in both
    ''' renumberings. oOptions may be Nothing, and then the default style is kept.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal bNorvivex As Boolean)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
            End If
        End If
        ' Runs after the style has been chosen, so the form is drawn in that style; a missing or
        ' absent style option leaves the Language default in place.
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        ' Stored as given, so this field can be Nothing.
        Me.oOptions = oOptions
        Me.bNorvivex = bNorvivex

    End Sub

    ''' <summary>
    ''' Datensätze generieren
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>The values are read here on the UI thread and handed to the worker.</remarks>
    Private Sub pbGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGenerate.Click

        ' A second click while generation runs is ignored, because RunWorkerAsync throws on a
        ' worker that is already busy.
        If bgwGenerate.IsBusy Then Exit Sub
        ' Stays disabled until RunWorkerCompleted enables it again.
        pbGenerate.Enabled = False
        ' The bar counts patients, not percent: its maximum is the patient count, and the worker
        ' reports the number of patients done.
        pbStatus.Maximum = CInt(nudNumberOfPatients.Value)
        pbStatus.Value = 0
        bgwGenerate.WorkerReportsProgress = True
        ' The worker unpacks the arguments in this order: patients, typ 4 percent, from date, to
        ' date, delete flag. Both dates are cut to the day.
        bgwGenerate.RunWorkerAsync(New Object() {CInt(nudNumberOfPatients.Value), CInt(nudTypPercent.Value), dtpFrom.Value.Date, dtpTo.Value.Date, cbDeleteCasesAndPatients.Checked})

    End Sub

    ''' <summary>
    ''' Datensätze generieren (Thread).
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' Each patient gets a generated person (NameGenerator, as in the pseudonymisation) and one case
    ''' on a random day of the range, written as the patient dialog and the case panel write a new
    ''' patient and case. Typ 4 cases are spread evenly: 20 patients at 30 % give 6 of them.
    ''' </remarks>
    Private Sub bgwGenerate_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwGenerate.DoWork

        Dim aArgs() As Object = CType(e.Argument, Object())
        Dim nPatients As Integer = CInt(aArgs(0))
        Dim nTyp4Percent As Integer = CInt(aArgs(1))
        Dim dtFrom As Date = CDate(aArgs(2))
        ' Signed day span: a to date before the from date gives a negative count, which the date
        ' pick below still handles.
        Dim nDays As Integer = CInt((CDate(aArgs(3)) - dtFrom).TotalDays)
        Dim oGenerator As New NameGenerator()
        ' Seeded from the hash of a new Guid, so each run gets its own seed.
        Dim oRandom As New Random(Guid.NewGuid().GetHashCode())
        Dim sError As String = ""
        Dim asRow() As String = Nothing
        Dim nPatient, nCase As Long

        Using oDb As New Database(tConnection, "tblPatient")
            ' Empties every listed table before generating; each ExecuteSql return value is
            ' appended to sError and shown after the run.
            If CBool(aArgs(4)) Then
                ' The tables of cases and patients, as the renumberings below and the case deletion know them.
                For Each sTable As String In {"tblAna_data", "tblAnamExtended", "tblBewert", "tblBewertExtended", "tblExportDataTmp", "tblFreeTextContext", "tblPatBewert", "tblPatblock", "tblPatblocksubst", "tblPatchTest", "tblReaction", "tblReadingNote", "tblReading", "tblCaseNorvivex", "tblCaseALDATRA", "tblOccupatHist", "tblExportDataLog", "tblPatientOld", "tblPatient"}
                    oDb.DataTableName = sTable
                    sError &= oDb.ExecuteSql("DELETE FROM " & sTable)
                Next
            End If

            ' The next free numbers, as the patient dialog and the case panel take them.
            oDb.DataTableName = "tblPatient"
            ' New ids continue after the largest existing one, so that when the delete flag is off
            ' the generated rows are added next to the kept data.
            oDb.SqlDataSet("SELECT MAX(ipatid) FROM tblPatient")
            ' An empty table gives a NULL maximum; if that value does not parse, TryParse leaves 0
            ' and numbering starts at 1.
            If oDb.DataRowCount > 0 Then oDb.GetDataRow(asRow, 0) : Long.TryParse(asRow(0), nPatient)
            oDb.ClearDataSet()
            ' Case numbers continue from the master case table chosen by bNorvivex, even though
            ' tblCaseNorvivex gets a row for every generated case.
            oDb.SqlDataSet("SELECT MAX(fallid) FROM " & If(bNorvivex, "tblCaseNorvivex", "tblCaseALDATRA"))
            If oDb.DataRowCount > 0 Then oDb.GetDataRow(asRow, 0) : Long.TryParse(asRow(0), nCase)
            oDb.ClearDataSet()

            ' Patient and case numbers rise together, one of each per iteration: with maxima 40
            ' and 55, the first generated patient is 41 and its case is 56.
            For i As Integer = 0 To nPatients - 1
                nPatient += 1
                nCase += 1
                ' Sex is drawn 50/50; the lower-case letter goes to NameGenerator and the
                ' upper-case letter is stored.
                Dim sSex As String = If(oRandom.Next(0, 2) = 0, "m", "w")
                Dim oPerson As N_Generator = oGenerator.GenerateData(sSex)
                ' The day offset is drawn over the whole span with both ends included: nDays 10
                ' gives Next(0, 11), offsets 0 to 10; nDays -3 gives Next(-3, 1), offsets -3 to 0,
                ' so dates still lie between the two chosen days.
                Dim sDate As String = oDb.SQLDateString(dtFrom.AddDays(oRandom.Next(Math.Min(0, nDays), Math.Max(0, nDays) + 1)))
                ' Case i is typ 4 exactly when floor((i+1)*p/100) grows at it. With p = 50, i = 0
                ' gives 0 vs 0 (typ 1) and i = 1 gives 1 vs 0 (typ 4), so the types alternate.
                ' Over n patients n*p\100 cases get typ 4; p = 0 gives none and p = 100 gives all.
                Dim sTyp As String = If((i + 1) * nTyp4Percent \ 100 > i * nTyp4Percent \ 100, "4", "1")

                oDb.DataTableName = "tblPatient"
                oDb.ClearValues()
                oDb.AddValue("ipatid", nPatient.ToString)
                oDb.AddValue("patname", oPerson.sName, True)
                oDb.AddValue("patfirstname", oPerson.sFirstName, True)
                oDb.AddValue("birthname", oPerson.sBirthName, True)
                oDb.AddValue("birthdate", oDb.SQLDateString(oPerson.sBirthdateIso))
                oDb.AddValue("sex", sSex.ToUpper, True)
                oDb.AddValue("street", oPerson.sStreet & " " & oPerson.sHouseNumber, True)
                oDb.AddValue("zipcode", oPerson.sZipCode, True)
                oDb.AddValue("city", oPerson.sCity, True)
                oDb.AddValue("phone_athome", oPerson.sPhone2, True)
                oDb.AddValue("phone_work", oPerson.sPhone1, True)
                ' Stamped with today's date, independent of the random consultation day.
                oDb.AddValueDate("datecurrent", Date.Now.Date, False)
                sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString)

                ' The tblCaseNorvivex row is written in both modes; status and
                ' statement_of_agreement are set on it only when it is the master.
                oDb.DataTableName = "tblCaseNorvivex"
                oDb.ClearValues()
                oDb.AddValue("fallid", nCase.ToString)
                oDb.AddValue("ipatid", nPatient.ToString)
                oDb.AddValue("dateconsultation", sDate)
                oDb.AddValue("typ", sTyp)
                If bNorvivex Then oDb.AddValue("status", "N", True) : oDb.AddValue("statement_of_agreement", "J", True)
                ' These flag and reference columns get an explicit 0 instead of being left out of
                ' the insert.
                For Each sColumn As String In {"atop_dermatitis", "rhin_allergica", "aller_astma", "kltx_letter_id", "occup1", "occup2", "occup2_duration", "prev_occup1", "Prev_occup1_duration", "prev_occup2", "prev_occup2_duration", "symptoms", "Site", "pattern", "secondary_spread", "diag_allergic", "diag_irritant", "diag_endogenous", "occ_factors", "endo_factors", "exo_factors", "leisure_1", "leisure_2", "leisure_3", "contactid_1", "contactid_2", "contactid_3", "semaphore"}
                    oDb.AddValue(sColumn, "0")
                Next
                sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString)

                ' In ALDATRA mode a second case row with the same fallid, patient, date and typ is
                ' written, and this row carries the status fields instead.
                If Not bNorvivex Then
                    oDb.DataTableName = "tblCaseALDATRA"
                    oDb.ClearValues()
                    oDb.AddValue("fallid", nCase.ToString)
                    oDb.AddValue("ipatid", nPatient.ToString)
                    oDb.AddValue("dateconsultation", sDate)
                    oDb.AddValue("typ", sTyp)
                    oDb.AddValue("status", "N", True)
                    oDb.AddValue("statement_of_agreement", "J", True)
                    For Each sColumn As String In {"eczema", "asthma", "rhinoconjunctivitis", "atop_score", "kltx_letter_id", "contactid_1", "contactid_2", "contactid_3", "diagid_a1", "loc_diag_1_id", "loc_diag_1b_id", "loc_diag_1c_id", "diagid_a2", "loc_diag_2_id", "loc_diag_2b_id", "loc_diag_2c_id", "cofactor", "cofactid", "ausser_fact", "occup_caused", "hobbyworker"}
                        oDb.AddValue(sColumn, "0")
                    Next
                    sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString)
                End If

                ' Each case also gets a tblAnamExtended row, keyed only by fallid.
                oDb.DataTableName = "tblAnamExtended"
                oDb.ClearValues()
                oDb.AddValue("fallid", nCase.ToString)
                For Each sColumn As String In {"smoker", "tattoo_t1", "tattoo_t2"}
                    oDb.AddValue(sColumn, "0")
                Next
                sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString)

                ' Reports the number of patients done, which matches the bar maximum set before
                ' the start.
                bgwGenerate.ReportProgress(i + 1)
            Next
        End Using
        ' Empty when every statement returned empty text; the completion handler treats any
        ' non-blank text as failure.
        e.Result = sError

    End Sub

    Private Sub bgwGenerate_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwGenerate.ProgressChanged

        ' Clamped so that a value above the maximum cannot make the ProgressBar throw.
        pbStatus.Value = Math.Min(e.ProgressPercentage, pbStatus.Maximum)

    End Sub

    Private Sub bgwGenerate_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGenerate.RunWorkerCompleted

        ' Re-enabled first, so the button works again whatever the outcome.
        pbGenerate.Enabled = True
        ' An exception in DoWork arrives here as e.Error; reading e.Result in that case would
        ' throw, so e.Error is checked first.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Datensätze generieren", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Not String.IsNullOrWhiteSpace(CStr(e.Result)) Then
            MessageBox.Show(CStr(e.Result), "Datensätze generieren", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' The count shown is the bar maximum, which is the patient count requested at the
            ' start.
            MessageBox.Show(pbStatus.Maximum.ToString & " Patienten mit Fall generiert!", "Datensätze generieren")
        End If

    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click

        Me.Close()

    End Sub

    Private Sub WadGenerate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Releases the Language instance this form created.
        If Not Me.oLanguage Is Nothing Then Me.oLanguage.Dispose()

    End Sub

    Private Sub pbChangeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbChangeDate.Click

        'Watchdog auf aktuelles Datum 
        Dim tUpdate() As String = Nothing
        ' Statements for all three tables collect here and run as one script after the reading
        ' Database has been disposed.
        Dim oSql As New System.Text.StringBuilder
        Using tDatabase As New Database(tConnection, "tblCaseALDATRA")
            If Me.bNorvivex Then
                ' Only the case table chosen by bNorvivex sets the offset, but the same offset is
                ' applied to both case tables and to tblPatchTest below.
                tDatabase.SqlDataSet("SELECT MAX(dateconsultation) FROM tblCaseNorvivex")
            Else
                tDatabase.SqlDataSet("SELECT MAX(dateconsultation) FROM tblCaseALDATRA")
            End If
            ' Row 0 holds the newest consultation date of the chosen case table.
            tDatabase.GetDataRow(tUpdate, 0)
            ' dbDays is the current time minus the newest consultation in whole days, the fraction
            ' cut off: 10.6 days gives 10, so the prompt shows the days every date moves and the
            ' newest consultation lands on today.
            Dim dbDays As Double = Math.Floor((GetDateTime() - StringToDateTime(tUpdate(0))).TotalDays)
            ' Cancel is the default button, so pressing Enter alone does not move any date.
            If MessageBox.Show("Datumswerte um " & CInt(dbDays).ToString & " Tage verschieben?", "Datumswerte verschieben", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                tDatabase.ClearDataSet()
                'tblCaseALDATRA holen
                tDatabase.SqlDataSet("SELECT fallid, dateconsultation FROM tblCaseALDATRA")
                ' Every case moves by the same dbDays, so the spacing between cases is kept; a
                ' negative dbDays, from a consultation later than now, moves them back.
                For i As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, i)
                    Dim dtDate As Date = StringToDateTime(tUpdate(1))
                    dtDate = dtDate.AddDays(dbDays)
                    oSql.AppendLine("UPDATE tblCaseALDATRA SET dateconsultation = " & tDatabase.SQLDateString(dtDate) & " WHERE fallid = " & tUpdate(0) & ";")
                Next
                tDatabase.ClearDataSet()
                'tblCaseNorvivex holen
                tDatabase.SqlDataSet("SELECT fallid, dateconsultation FROM tblCaseNorvivex")
                For i As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, i)
                    Dim dtDate As Date = StringToDateTime(tUpdate(1))
                    dtDate = dtDate.AddDays(dbDays)
                    oSql.AppendLine("UPDATE tblCaseNorvivex SET dateconsultation = " & tDatabase.SQLDateString(dtDate) & " WHERE fallid = " & tUpdate(0) & ";")
                Next

                tDatabase.ClearDataSet()
                ' Patch test rows are keyed by fallid and blockid, so each WHERE uses both.
                tDatabase.SqlDataSet("SELECT fallid, blockid, datepatchtest FROM tblPatchTest")
                For i As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, i)
                    Dim dtDate As Date = StringToDateTime(tUpdate(2))
                    dtDate = dtDate.AddDays(dbDays)
                    oSql.AppendLine("UPDATE tblPatchTest SET datepatchtest = " & tDatabase.SQLDateString(dtDate) & " WHERE fallid = " & tUpdate(0) & " AND blockid = " & tUpdate(1) & ";")
                Next

                tDatabase.ClearDataSet()
            End If
        End Using
        ' The flag is raised only around the script run and dropped after it.
        tConnection.bTransaction = True
        Using tDatabase As New Database(tConnection, "")
            tDatabase.UpdateDatabaseScriptFast(oSql.ToString, True)
            MessageBox.Show("Fall-ID umnummeriert!", "Fall-ID umnummerieren")
        End Using
        tConnection.bTransaction = False

    End Sub

    Private Sub pbChangeFallid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbChangeFallid.Click

        ' Cancel is the default button here as well, so nothing is deleted or renumbered without
        ' an explicit OK.
        If MessageBox.Show("Fall-ID umnummerieren?", "Fall-ID umnummerieren", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

            Dim tUpdate() As String = Nothing
            Dim oSql As New System.Text.StringBuilder
            Using tDatabase As New Database(tConnection, "tblCaseALDATRA")
                ' The case table chosen by bNorvivex is the master. Rows in every dependent table
                ' whose fallid is not in the master are deleted first, including the other case
                ' table, so that no leftover row still carries an old fallid once the new numbers
                ' are handed out.
                If bNorvivex Then
                    'Waisen löschen
                    tDatabase.ExecuteSql("DELETE FROM tblAna_data WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblAnamExtended WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblBewert WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblBewertExtended WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblCaseALDATRA WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblExportDataTmp WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblFreeTextContext WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatBewert WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatblock WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatblocksubst WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatchTest WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblReaction WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblReading WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    'Update basierend auf tblCaseNorvivex
                    tDatabase.SqlDataSet("SELECT fallid FROM tblCaseNorvivex ORDER BY fallid ASC")
                Else
                    'Waisen löschen
                    tDatabase.ExecuteSql("DELETE FROM tblAna_data WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblAnamExtended WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblBewert WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblBewertExtended WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblCaseNorvivex WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblExportDataTmp WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblFreeTextContext WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatBewert WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatblock WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatblocksubst WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatchTest WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblReaction WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblReading WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    'Update basierend auf tblCaseALDATRA
                    tDatabase.SqlDataSet("SELECT fallid FROM tblCaseALDATRA ORDER BY fallid ASC")
                End If

                ' Master cases are read in ascending order and get 0, 1, 2, ... in that order: ids
                ' 3, 7, 12 become 0, 1, 2. With distinct non-negative ids, each new number is no
                ' larger than the old one, and any row that already held it was moved in an
                ' earlier step, so no two cases merge.
                For lst As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, lst)
                    ' Each old id is rewritten in both case tables and in every dependent table in
                    ' the same step, so their links stay matched.
                    oSql.AppendLine("UPDATE tblCaseALDATRA SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblCaseNorvivex SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblAna_data SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblAnamExtended SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblBewert SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblBewertExtended SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblExportDataTmp SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblFreeTextContext SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatBewert SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatblock SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatblocksubst SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatchTest SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblReaction SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblReading SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                Next
            End Using
            tConnection.bTransaction = True
            Using tDatabase As New Database(tConnection, "")
                tDatabase.UpdateDatabaseScriptFast(oSql.ToString, True)
                MessageBox.Show("Fall-ID umnummeriert!", "Fall-ID umnummerieren")
            End Using
            tConnection.bTransaction = False

        End If
    End Sub

    Private Sub pbChangePatid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbChangePatid.Click

        If MessageBox.Show("Patienten-ID umnummerieren?", "Patienten umnummerieren", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

            Dim tUpdate() As String = Nothing
            Dim oSql As New System.Text.StringBuilder
            Using tDatabase As New Database(tConnection, "tblCaseALDATRA")
                ' Patients with no case in the master case table are deleted before numbering, so
                ' the new ids cover only patients that have a case.
                If bNorvivex Then
                    'Waisen löschen
                    tDatabase.ExecuteSql("DELETE FROM tblPatient WHERE ipatid NOT IN (SELECT ipatid FROM tblCaseNorvivex)")
                    ' The patient side tables are trimmed by case, not by patient: rows whose
                    ' fallid is missing from the master case table are removed.
                    tDatabase.ExecuteSql("DELETE FROM tblPatientNew WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientOld WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientTmp WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                Else
                    'Waisen löschen
                    tDatabase.ExecuteSql("DELETE FROM tblPatient WHERE ipatid NOT IN (SELECT ipatid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientNew WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientOld WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientTmp WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                End If
                ' Numbering follows the ascending order of the old ipatid values and gives 0, 1,
                ' 2, ... as in the case renumbering.
                tDatabase.SqlDataSet("SELECT ipatid FROM tblPatient ORDER BY ipatid ASC")

                For lst As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, lst)
                    ' Each old ipatid is rewritten in the patient tables, the export tables and
                    ' both case tables in one step.
                    oSql.AppendLine("UPDATE tblPatient SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatientOld SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblOccupatHist SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblExportDataLog SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblExportDataTmp SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblCaseALDATRA SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblCaseNorvivex SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                Next
            End Using
            tConnection.bTransaction = True
            Using tDatabase As New Database(tConnection, "")
                tDatabase.UpdateDatabaseScriptFast(oSql.ToString, True)
                MessageBox.Show("Patienten-ID umnummeriert!", "Patienten-ID umnummerieren")
            End Using
            tConnection.bTransaction = False

        End If
    End Sub

    Private Sub pbDeleteTyp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteTyp1.Click

        ' Cancel is the default button, so Enter alone does not delete anything.
        If MessageBox.Show("Typ 1 Fälle löschen?", "Typ 1 löschen", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

            Dim oSql As New System.Text.StringBuilder
            Using tDatabase As New Database(tConnection, "tblCaseALDATRA")
                ' Both case tables lose their typ 1 rows whatever bNorvivex is; dependent rows
                ' stay until the case renumbering deletes those whose fallid is missing from the
                ' master.
                tDatabase.ExecuteSql("DELETE FROM tblCaseNorvivex WHERE [Typ] = 1")
                tDatabase.ExecuteSql("DELETE FROM tblCaseAldatra WHERE [Typ] = 1")
            End Using
            MessageBox.Show("Typ 1 Fälle gelöscht!", "Typ 1 löschen")

        End If
    End Sub

#End Region


End Class
