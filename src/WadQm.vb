''' <summary>
''' Qualitätskontrolle: plausibility check of the cases that are still to be transferred (status 'N',
''' statement of agreement not 'N'), before a transfer and from the QM menu. The rules are those of
''' the per-case check WadQmCase: a required value is missing when it is blank or 0 (occupation and
''' diagnosis always; eczema, contact, location and occupational cause unless the case is typ 1), a
''' test series needs a reading, a positive reaction of a typ 4 case needs a relevance, and the age
''' must lie between 0 and 110 (above 99 is a warning). Date errors (birth date, consultation and
''' first test date against each other and against today) block the transfer.
''' </summary>
Public Class WadQm

    Public Delegate Sub NotSendErrorsEventHandler(ByVal sender As Object, ByVal e As NotSendErrorsEventArgs)
    ''' <summary>
    ''' Result of the check: bError = True when a finding blocks the transfer.
    ''' </summary>
    Public Event NotSendErrors As NotSendErrorsEventHandler
    ''' <summary>
    ''' Raised when the dialog closes: bError = True when it was opened for the transfer and the
    ''' user chose to go on with it.
    ''' </summary>
    Public Event FormClose As NotSendErrorsEventHandler

    Private oLanguage As New Language()
    Private tConnection As New DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    Private sLanguageId As String = "2001"
    ''' <summary>
    ''' Selects tblCaseNorvivex and its column names instead of tblCaseALDATRA in every query of
    ''' CheckData.
    ''' </summary>
    Private bNorvivex As Boolean = False
    ''' <summary>
    ''' bPopulate runs the check on Load, bTransfer shows the transfer button and sets FormClose's
    ''' flag, and bSendErrors raises NotSendErrors after each check.
    ''' </summary>
    Private bPopulate As Boolean
    Private bTransfer As Boolean
    Private bSendErrors As Boolean
    ''' <summary>
    ''' Reset at the start of CheckData and set by AddFinding for each blocking finding;
    ''' PopulateData reads it afterwards for the status text and the event.
    ''' </summary>
    Private bError As Boolean = False

    ''' <param name="bPopulate">run the check when the dialog opens</param>
    ''' <param name="bTransfer">opened before a transfer: offers to go on with it</param>
    ''' <param name="bSendErrors">raise NotSendErrors with the result of each check</param>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal bPopulate As Boolean, ByVal bTransfer As Boolean, ByVal bSendErrors As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Without options, the lookups below read the empty dictionary from the field, so every
        ' default applies.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then oLanguage.Style = CType(oOptions.Item("Style"), Language.ControlStyle)
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.bPopulate = bPopulate
        Me.bTransfer = bTransfer
        Me.bSendErrors = bSendErrors

        If Me.oOptions.ContainsKey("language") Then sLanguageId = Me.oOptions.Item("language").ToString
        If Me.oOptions.ContainsKey("NORVIVEX") Then bNorvivex = CBool(Me.oOptions.Item("NORVIVEX"))
        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option holds an ARGB integer; without it, alternating rows get a pale yellow.
            tblQm.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(CInt(Me.oOptions.Item("AlternatingRowsColor")))
        Else
            tblQm.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(254, 254, 216)
        End If

        ' The transfer button is shown only when the dialog was opened for a transfer.
        pbTransfer.Visible = bTransfer
        lbStat.Text = ""

    End Sub

    Private Sub WadQm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without bPopulate the grid stays empty until Refresh is clicked.
        If bPopulate Then PopulateData()
    End Sub

    Private Sub PopulateData()
        Dim dtResult As DataTable = CheckData()
        ' The header and width settings rely on the column names created in CheckData.
        tblQm.DataSource = dtResult
        tblQm.Columns("fallid").HeaderText = oLanguage.CT("Fall-Nr")
        tblQm.Columns("patient").HeaderText = oLanguage.CT("Patient")
        tblQm.Columns("dateconsultation").HeaderText = oLanguage.CT("Konsultation")
        tblQm.Columns("check").HeaderText = oLanguage.CT("Prüfung")
        tblQm.Columns("message").HeaderText = oLanguage.CT("Meldung")
        tblQm.Columns("block").HeaderText = oLanguage.CT("Sperrt Übertragung")
        tblQm.Columns("message").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' Rows whose block cell is True are shown white on red.
        For Each oRow As DataGridViewRow In tblQm.Rows
            If CBool(oRow.Cells("block").Value) Then
                oRow.DefaultCellStyle.BackColor = Color.IndianRed
                oRow.DefaultCellStyle.ForeColor = Color.White
            End If
        Next
        tblQm.ClearSelection()

        ' The status tells apart no findings, findings with a blocked transfer, and findings that
        ' only warn.
        If dtResult.Rows.Count = 0 Then
            lbStat.Text = oLanguage.CT("Keine Fehler gefunden")
        ElseIf bError Then
            lbStat.Text = dtResult.Rows.Count.ToString & " " & oLanguage.CT("Meldungen") & ", " & oLanguage.CT("Datenübertragung gesperrt!")
        Else
            lbStat.Text = dtResult.Rows.Count.ToString & " " & oLanguage.CT("Meldungen")
        End If

        ' The event fires after bError holds this run's result, on Refresh as well as on Load.
        If bSendErrors Then RaiseEvent NotSendErrors(Me, New NotSendErrorsEventArgs With {.bError = bError})
    End Sub

    ''' <summary>
    ''' Runs the rules over the cases to transfer: one row per finding (fallid, patient,
    ''' dateconsultation, check, message, block). A complete case gives no row. Sets bError when a
    ''' finding blocks the transfer.
    ''' </summary>
    Friend Function CheckData() As DataTable
        Dim dtResult As New DataTable("tblQm")
        Dim sSql As String
        Dim sCaseTable As String = If(bNorvivex, "tblCaseNorvivex", "tblCaseALDATRA")
        ' A case is pending with status N and an agreement other than N. NULL must be named
        ' separately because a comparison with NULL is never true in SQL; without it, cases with
        ' no agreement entry would be skipped.
        Dim sPending As String = "c.status = 'N' AND (c.statement_of_agreement <> 'N' OR c.statement_of_agreement IS NULL)"
        Dim dicCases As New Dictionary(Of String, String())
        Dim nLanguageId As Integer

        dtResult.Columns.Add("fallid", GetType(String))
        dtResult.Columns.Add("patient", GetType(String))
        dtResult.Columns.Add("dateconsultation", GetType(String))
        dtResult.Columns.Add("check", GetType(String))
        dtResult.Columns.Add("message", GetType(String))
        dtResult.Columns.Add("block", GetType(Boolean))
        ' Reset so that a Refresh does not keep a block from an earlier run.
        bError = False
        ' A non-numeric language id leaves 0 for the catalogue join below.
        Integer.TryParse(sLanguageId, nLanguageId)

        ' Both queries alias their columns to the same names in the same order, so CheckCase reads
        ' positions 0 to 13 in either mode. In ALDATRA mode the occupation is the highest occupid
        ' in the patient's history.
        If bNorvivex Then
            sSql = "SELECT c.fallid, c.[typ], c.dateconsultation, p.patname, p.patfirstname, p.birthdate, c.occup1 AS occupid, c.atop_dermatitis AS eczema, " &
                   "c.contactid_1, c.diag1 AS diag, c.site1_diag1 AS loc, c.occ_factors AS occupcaused, "
        Else
            sSql = "SELECT c.fallid, c.[typ], c.dateconsultation, p.patname, p.patfirstname, p.birthdate, " &
                   "(SELECT MAX(o.occupid) FROM tblOccupatHist o WHERE o.ipatid = c.ipatid) AS occupid, c.eczema, " &
                   "c.contactid_1, c.diagid_a1 AS diag, c.loc_diag_1_id AS loc, c.occup_caused AS occupcaused, "
        End If
        ' The first patch test date and the number of test series end the row at positions 12 and
        ' 13. The LEFT JOIN keeps cases whose patient row is missing; their name and birth date
        ' come back empty, and the birth date then counts as missing.
        sSql &= "(SELECT MIN(t.datepatchtest) FROM tblPatchTest t WHERE t.fallid = c.fallid) AS datepatchtest, " &
                "(SELECT COUNT(*) FROM tblPatchTest t WHERE t.fallid = c.fallid) AS tests " &
                "FROM " & sCaseTable & " c LEFT JOIN tblPatient p ON (c.ipatid = p.ipatid) " &
                "WHERE " & sPending & " ORDER BY c.fallid"

        Using oDatabase As New Database(tConnection, "tblQm")
            Dim sDbError As String = oDatabase.SqlDataSet(sSql)
            ' A failed main query yields a single blocking finding without a case and ends the
            ' check.
            If Not String.IsNullOrWhiteSpace(sDbError) Then
                AddFinding(dtResult, Nothing, oLanguage.CT("Datenbank"), sDbError, True)
                Return dtResult
            End If
            For nRow As Integer = 0 To oDatabase.DataRowCount - 1
                Dim asRow() As String = Nothing
                oDatabase.GetDataRow(asRow, nRow)
                ' Keyed by fallid so the later queries can show the patient and consultation date
                ' of each finding; a fallid not in the map gives a row without them.
                dicCases(asRow(0)) = asRow
                CheckCase(dtResult, asRow)
            Next
            oDatabase.ClearDataSet()

            ' Test series without a reading
            sSql = "SELECT t.fallid, b.blocknr, pb.blocknr FROM (((tblPatchTest t INNER JOIN " & sCaseTable & " c ON (t.fallid = c.fallid)) " &
                   "LEFT JOIN tblBlock b ON (t.blockid = b.blockid)) LEFT JOIN tblPatBlock pb ON (t.fallid = pb.fallid AND t.blockid = pb.blockid)) " &
                   "WHERE " & sPending & " AND NOT EXISTS (SELECT 1 FROM tblReading r WHERE r.fallid = t.fallid AND r.blockid = t.blockid) " &
                   "ORDER BY t.fallid"
            ' A test series counts as unread when tblReading has no row for its case and block. If
            ' the query fails, no findings of this kind are added and the check goes on.
            If String.IsNullOrWhiteSpace(oDatabase.SqlDataSet(sSql)) Then
                For nRow As Integer = 0 To oDatabase.DataRowCount - 1
                    Dim asRow() As String = Nothing
                    oDatabase.GetDataRow(asRow, nRow)
                    ' The block label is tblBlock's number, or tblPatBlock's when that is empty;
                    ' these findings only warn.
                    AddFinding(dtResult, If(dicCases.ContainsKey(asRow(0)), dicCases(asRow(0)), Nothing), oLanguage.CT("Ablesezeitpunkte"),
                               oLanguage.CT("Block") & " " & If(String.IsNullOrEmpty(asRow(1)), asRow(2), asRow(1)) & ": " & oLanguage.CT("fehlt"), False)
                Next
            End If
            oDatabase.ClearDataSet()

            ' Positive reactions of typ 4 cases (test type 'A') without relevance
            sSql = "SELECT DISTINCT r.fallid, s.substancename FROM (((((((tblReaction r INNER JOIN " & sCaseTable & " c ON (r.fallid = c.fallid)) " &
                   "INNER JOIN tblReactionCat rc ON (r.reactid = rc.reactid AND rc.positive = 1 AND rc.langid = " & nLanguageId.ToString & ")) " &
                   "INNER JOIN tblBlock b ON (r.blockid = b.blockid)) " &
                   "INNER JOIN tblBlockSubst bs ON (r.blockid = bs.blockid AND r.[position] = bs.[position])) " &
                   "INNER JOIN tblTestSubst ts ON (bs.testsubstid = ts.testsubstid)) " &
                   "INNER JOIN tblSubstance s ON (ts.substanceid = s.substanceid)) " &
                   "LEFT JOIN tblBewert bw ON (bw.fallid = r.fallid AND bw.substanceid = s.substanceid)) " &
                   "WHERE " & sPending & " AND c.[typ] = 4 AND b.testartid = 'A' AND (bw.relevanceid IS NULL OR bw.relevanceid = 0) " &
                   "ORDER BY r.fallid"
            ' Each pending typ 4 case and substance appears once (DISTINCT) when the reaction is
            ' positive in the current language's catalogue, in a block of test type A, with no
            ' relevance or relevance 0; the finding only warns.
            If String.IsNullOrWhiteSpace(oDatabase.SqlDataSet(sSql)) Then
                For nRow As Integer = 0 To oDatabase.DataRowCount - 1
                    Dim asRow() As String = Nothing
                    oDatabase.GetDataRow(asRow, nRow)
                    AddFinding(dtResult, If(dicCases.ContainsKey(asRow(0)), dicCases(asRow(0)), Nothing), oLanguage.CT("Relevanz"),
                               asRow(1) & ": " & oLanguage.CT("fehlt"), False)
                Next
            End If
        End Using

        Return dtResult
    End Function

    ''' <summary>
    ''' Rules of one case row: 0 fallid, 1 typ, 2 dateconsultation, 3 patname, 4 patfirstname,
    ''' 5 birthdate, 6 occupation, 7 eczema, 8 contact, 9 diagnosis, 10 location,
    ''' 11 occupational cause, 12 first test date, 13 number of test series.
    ''' </summary>
    Private Sub CheckCase(ByVal dtResult As DataTable, ByVal asRow() As String)
        ' Today is read once, so every date rule of the case uses the same day.
        Dim dtToday As Date = Date.Today
        Dim dtConsultation, dtBirth, dtTest As Date
        Dim bConsultation As Boolean = TryDate(asRow(2), dtConsultation)
        Dim bBirth As Boolean = TryDate(asRow(5), dtBirth)
        ' A date that TryDate cannot parse counts as absent.
        Dim bTest As Boolean = TryDate(asRow(12), dtTest)

        ' Only the exact text "0" from COUNT(*) triggers this finding.
        If asRow(13) = "0" Then AddFinding(dtResult, asRow, oLanguage.CT("Testblöcke"), oLanguage.CT("fehlt"), False)
        If IsMissing(asRow(6)) Then AddFinding(dtResult, asRow, oLanguage.CT("Beruf"), oLanguage.CT("fehlt"), False)
        If IsMissing(asRow(9)) Then AddFinding(dtResult, asRow, oLanguage.CT("Diagnose"), oLanguage.CT("fehlt"), False)
        ' Typ 1 cases need only occupation and diagnosis.
        If asRow(1) <> "1" Then
            If IsMissing(asRow(7)) Then AddFinding(dtResult, asRow, oLanguage.CT("Ekzem"), oLanguage.CT("fehlt"), False)
            If IsMissing(asRow(8)) Then AddFinding(dtResult, asRow, oLanguage.CT("Kontakt"), oLanguage.CT("fehlt"), False)
            If IsMissing(asRow(10)) Then AddFinding(dtResult, asRow, oLanguage.CT("Lokalisation"), oLanguage.CT("fehlt"), False)
            If IsMissing(asRow(11)) Then AddFinding(dtResult, asRow, oLanguage.CT("Berufliche Verursachung"), oLanguage.CT("fehlt"), False)
        End If

        ' Datumsfehler
        If Not bConsultation Then
            ' A missing or future consultation date blocks the transfer.
            AddFinding(dtResult, asRow, oLanguage.CT("Konsultationsdatum"), oLanguage.CT("fehlt"), True)
        ElseIf dtConsultation.Date > dtToday Then
            AddFinding(dtResult, asRow, oLanguage.CT("Konsultationsdatum"), oLanguage.CT("liegt in der Zukunft"), True)
        End If
        ' The birth date is judged only against a valid consultation date; without one, only its
        ' absence is reported.
        If Not bBirth Then
            AddFinding(dtResult, asRow, oLanguage.CT("Geburtsdatum"), oLanguage.CT("fehlt"), True)
        ElseIf bConsultation Then
            Dim nYears As Integer = WadFunctions.Age(dtBirth, dtConsultation)
            ' Order matters: a birth on or after the consultation blocks first. After that, an age
            ' over 110 blocks and an age of 100 to 110 only warns, so 105 years gives the warning
            ' and 111 the block.
            If dtBirth.Date >= dtConsultation.Date Then
                AddFinding(dtResult, asRow, oLanguage.CT("Geburtsdatum"), oLanguage.CT("Unzulässiges Alter!"), True)
            ElseIf nYears > 110 Then
                AddFinding(dtResult, asRow, oLanguage.CT("Geburtsdatum"), oLanguage.CT("Korrektur des Geburtsdatums erforderlich!"), True)
            ElseIf nYears > 99 Then
                AddFinding(dtResult, asRow, oLanguage.CT("Geburtsdatum"), oLanguage.CT("Überprüfung des Geburtsdatums erforderlich!"), False)
            End If
        End If
        ' A missing test date gives no finding; the series count above covers cases without tests.
        ' A test before the consultation is reported instead of, not in addition to, a future test
        ' date.
        If bTest Then
            If bConsultation AndAlso dtTest.Date < dtConsultation.Date Then
                AddFinding(dtResult, asRow, oLanguage.CT("Testdatum"), oLanguage.CT("liegt vor dem Konsultationsdatum"), True)
            ElseIf dtTest.Date > dtToday Then
                AddFinding(dtResult, asRow, oLanguage.CT("Testdatum"), oLanguage.CT("liegt in der Zukunft"), True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A value is missing when it is blank or 0, as in WadQmCase.
    ''' </summary>
    Private Shared Function IsMissing(ByVal sValue As String) As Boolean
        ' " 0 " counts as missing, but "00" or "0.0" does not, since only the trimmed text is
        ' compared.
        Return String.IsNullOrWhiteSpace(sValue) OrElse sValue.Trim = "0"
    End Function

    Private Shared Function TryDate(ByVal sValue As String, ByRef dtValue As Date) As Boolean
        If String.IsNullOrWhiteSpace(sValue) Then Return False
        ' The current culture is tried first, then the invariant one, so dates stored in either
        ' format parse.
        Return Date.TryParse(sValue, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, dtValue) OrElse
               Date.TryParse(sValue, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dtValue)
    End Function

    Private Sub AddFinding(ByVal dtResult As DataTable, ByVal asCase() As String, ByVal sCheck As String, ByVal sMessage As String, ByVal bBlock As Boolean)
        Dim dtConsultation As Date
        Dim dRow As DataRow = dtResult.NewRow()
        ' Findings without a case (a database error or an unknown fallid) leave fallid, patient
        ' and date empty.
        If asCase IsNot Nothing Then
            dRow("fallid") = asCase(0)
            ' Trimming commas and blanks removes the separator when a name part is empty: patname
            ' "A" with no first name gives "A", and both empty give "".
            dRow("patient") = (asCase(3) & ", " & asCase(4)).Trim(","c, " "c)
            ' An unparseable consultation date leaves the cell empty.
            If TryDate(asCase(2), dtConsultation) Then dRow("dateconsultation") = dtConsultation.ToShortDateString
        End If
        dRow("check") = sCheck
        dRow("message") = sMessage
        dRow("block") = bBlock
        dtResult.Rows.Add(dRow)
        ' During a run bError can only turn True here; CheckData resets it.
        If bBlock Then bError = True
    End Sub

    Private Sub pbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRefresh.Click
        PopulateData()
    End Sub

    Private Sub pbTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTransfer.Click
        ' OK records that the user wants to go on with the transfer; FormClosing reports it.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub WadQm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' FormClose carries True only for a transfer dialog closed with OK; every other close,
        ' Cancel included, reports False.
        RaiseEvent FormClose(Me, New NotSendErrorsEventArgs With {.bError = bTransfer AndAlso Me.DialogResult = DialogResult.OK})
    End Sub

    Private Sub tblQm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblQm.GotFocus
        ' Cell tooltips show only while the grid has the focus.
        tblQm.ShowCellToolTips = True
    End Sub

    Private Sub tblQm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblQm.LostFocus
        tblQm.ShowCellToolTips = False
    End Sub

    Private Sub WadQm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub

End Class
