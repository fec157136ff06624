' Deletes cases, and patients left without any case, for a list of case ids that is either typed
' into the text box (Delete) or derived as every case not typed there (Hold). Both buttons ask
' twice, build a list of integer case ids and hand it to a BackgroundWorker. DoWork looks up each
' case's patient, removes the case's dependent rows in a fixed order through DeleteCase, and calls
' DeletePatient when that case was the patient's only one. When the HFG option is true, the rows
' each delete will remove are first selected and written with the statement through WadLogging.
' bNorvivex, set once in the constructor, picks tblCaseNorvivex or tblCaseALDATRA as the case
' table, and a final cleanup removes patients that the chosen case table no longer references.
Imports System.ComponentModel

''' <summary>
''' The fields are set in the constructor and then read both on the UI thread and on the worker
''' thread, so changing them while a deletion runs would affect the cases still to be processed.
''' </summary>
Public Class WadDeleteCaseList
    ''' <summary>
    ''' DB-Connection
    ''' </summary>
    Private tConnection As New DB_Connection
    ''' <summary>
    ''' Parameter für die Listen
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' NORVIVEX-Programmteil?
    ''' </summary>
    Private bNorvivex As Boolean = False
    ''' <summary>
    ''' Logging
    ''' </summary>
    Private oLogging As WadLogging
    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, _
                   ByVal oOptions As Dictionary(Of String, Object))
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        'NORVIVEX?
        If Not oOptions Is Nothing Then
            ' The NORVIVEX option switches every case lookup and delete from tblCaseALDATRA to
            ' tblCaseNorvivex.
            If oOptions.ContainsKey("NORVIVEX") Then
                ' The stored Object is converted to Boolean implicitly, so an option value that
                ' cannot be converted throws here, inside the constructor.
                Me.bNorvivex = oOptions.Item("NORVIVEX")
            Else
                ' Without the key the form works on tblCaseALDATRA.
                Me.bNorvivex = False
            End If
            ' When Nothing is passed, the field keeps its empty dictionary, so every later
            ' ContainsKey("HFG") check is False and no backup rows are logged.
            Me.oOptions = oOptions
        End If
        'Übernehmen
        Me.tConnection = tConnection
        ' Every WriteLog call in the delete methods goes through this logger, which uses the same
        ' connection as the deletes.
        Me.oLogging = New WadLogging(tConnection)
        ' The label stays blank until the worker sends its first progress report.
        Me.lbStat.Text = ""
    End Sub

#Region "Nur Buttons"

    ''' <summary>
    ''' Closing raises FormClosing, which asks a running worker to stop.
    ''' </summary>
    Private Sub pbCancel_Click(sender As Object, e As EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes only the case ids written in the text box, after two confirmations.
    ''' </summary>
    Private Sub pbDelete_Click(sender As Object, e As EventArgs) Handles pbDelete.Click
        'Nachfragen
        If MessageBox.Show("Dieser Vorgang lässt ich nicht rückgängig machen!", "In der Liste vorhandenen Fälle/Patienten löschen", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            ' Both dialogs default to Cancel (Button2), so pressing Enter aborts.
            If MessageBox.Show("Sind Sie WIRKLICH sicher? Dieser Vorgang lässt ich nicht rückgängig machen!", "In der Liste vorhandenen Fälle/Patienten löschen", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                'Disenablen
                Me.pbDelete.Enabled = False
                ' The two start buttons stay disabled until RunWorkerCompleted turns them back on;
                ' a second RunWorkerAsync while the worker is busy would throw
                ' InvalidOperationException.
                Me.pbHold.Enabled = False
                ' The progress bar is shown only while a run is active and hidden again on
                ' completion.
                Me.prbStat.Visible = True

                'Alle eingetragen Fallid's in einer Liste
                Dim lCases As New List(Of Integer)
                'Daten auslesen
                Try
                    ' LF and "|" both act as separators and tabs are removed; the CR of a CRLF
                    ' pair stays on the entry until Trim. Example: "12" CRLF " 34" CRLF "x|56"
                    ' yields "12", "34", "x" and "56", and "x" is dropped by the IsInteger test.
                    For Each sRow As String In Me.dfDeleteList.Text.Replace(ControlChars.Lf, "|").Replace(ControlChars.Tab, "").Split("|")
                        If Not String.IsNullOrWhiteSpace(sRow) Then
                            sRow = sRow.Trim
                            If Functions.IsInteger(sRow) Then
                                ' The string is converted to Integer when added; an id listed
                                ' twice is kept twice and processed twice.
                                lCases.Add(sRow)
                            End If
                        End If
                    Next
                    'Worker starten
                    Me.bgwDelete.RunWorkerAsync(lCases)
                Catch
                    ' Reached when parsing or starting the worker throws; the controls are
                    ' restored so the user can try again.
                    MessageBox.Show("Unerwarteter Fehler!")
                    Me.pbDelete.Enabled = True
                    Me.pbHold.Enabled = True
                    Me.pbCancel.Enabled = True
                    Me.prbStat.Visible = False
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes every case of the active case table except the ids written in the text box, after
    ''' two confirmations.
    ''' </summary>
    Private Sub pbHold_Click(sender As Object, e As EventArgs) Handles pbHold.Click
        'Nachfragen
        If MessageBox.Show("Dieser Vorgang lässt ich nicht rückgängig machen!", "Nicht in der Liste vorhandenen Fälle/Patienten löschen", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            If MessageBox.Show("Sind Sie WIRKLICH sicher? Dieser Vorgang lässt ich nicht rückgängig machen!", "Nicht in der Liste vorhandenen Fälle/Patienten löschen", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

                'Disenablen
                Me.pbDelete.Enabled = False
                Me.pbHold.Enabled = False
                Me.prbStat.Visible = True

                'Alle Fallid's
                Dim lCases As New List(Of Integer)
                Dim sDataRow() As String = Nothing
                ' The SELECT text, not the table name given to Database, decides which case table
                ' is read.
                Using oDatabase As New Database(Me.tConnection, "tblCaseALDATRA")
                    If bNorvivex Then
                        oDatabase.SqlDataSet("SELECT fallid FROM tblCaseNorvivex ")
                        ' Loads every fallid of tblCaseNorvivex; values that IsInteger rejects are
                        ' skipped.
                        For i As Integer = 0 To oDatabase.DataRowCount - 1
                            oDatabase.GetDataRow(sDataRow, i)
                            If Functions.IsInteger(sDataRow(0)) Then
                                lCases.Add(sDataRow(0))
                            End If
                        Next
                    Else
                        ' Same collection from tblCaseALDATRA when not in NORVIVEX mode.
                        oDatabase.SqlDataSet("SELECT fallid FROM tblCaseALDATRA ")
                        For i As Integer = 0 To oDatabase.DataRowCount - 1
                            oDatabase.GetDataRow(sDataRow, i)
                            If Functions.IsInteger(sDataRow(0)) Then
                                lCases.Add(sDataRow(0))
                            End If
                        Next
                    End If
                End Using
                'Daten auslesen
                Try
                    ' The text box is parsed exactly as in pbDelete_Click, but here each id is
                    ' removed from the full list instead of added.
                    For Each sRow As String In Me.dfDeleteList.Text.Replace(ControlChars.Lf, "|").Replace(ControlChars.Tab, "").Split("|")
                        If Not String.IsNullOrWhiteSpace(sRow) Then
                            sRow = sRow.Trim
                            If Functions.IsInteger(sRow) Then
                                If Functions.IsInteger(sRow) Then
                                    ' Remove takes out the first matching entry only; an id that
                                    ' is not in the list is ignored.
                                    lCases.Remove(sRow)
                                End If
                            End If
                        End If
                    Next
                    'Worker starten
                    Me.bgwDelete.RunWorkerAsync(lCases)
                Catch
                    ' Restores the controls when parsing or starting the worker fails; the case
                    ' list read above is discarded.
                    MessageBox.Show("Unerwarteter Fehler!")
                    Me.pbDelete.Enabled = True
                    Me.pbHold.Enabled = True
                    Me.pbCancel.Enabled = True
                    Me.prbStat.Visible = False
                End Try
            End If
        End If
    End Sub

#End Region
#Region "Löschen"
    ''' <summary>
    ''' Prüft, ob ein Patient noch mehr Fälle hat
    ''' </summary>
    ''' <param name="sPatient">Patientenid</param>
    ''' <returns>TRUE/FALSE</returns>
    Private Function PatientHasMoreCases(ByVal sPatient As String) As Boolean
        ' Counts the patient's rows in the active case table and returns True for any count other
        ' than "1". DoWork calls this before deleting the case, so the count still includes that
        ' case: a patient with 3 cases gives "3" and True, one with a single case gives "1" and
        ' False.
        Dim bReturn As Boolean
        Dim sRows() As String = Nothing
        Using oDatabase As New Database(Me.tConnection, "tblCaseALDATRA")
            If Me.bNorvivex Then
                oDatabase.SqlDataSet("SELECT COUNT(1) FROM tblCaseNorvivex WHERE ipatid = " + sPatient + " ")
            Else
                oDatabase.SqlDataSet("SELECT COUNT(1) FROM tblCaseALDATRA WHERE ipatid = " + sPatient + " ")
            End If
            ' The count query returns one row with one column, read into sRows.
            oDatabase.GetDataRow(sRows, 0)
        End Using
        'Auswertung
        If sRows(0) <> "1" Then
            'Patient hat mehr als eine Fall
            bReturn = True
        Else
            bReturn = False
        End If
        Return bReturn
    End Function
    ''' <summary>
    ''' Löscht einen Fall (True Erfolgreich)
    ''' </summary>
    ''' <param name="sCase">Fallid</param>
    ''' <returns>True Erfolgreich</returns>
    Private Function DeleteCase(ByVal sCase As String) As Boolean
        ' Each table follows the same pattern: with HFG true, the rows are selected, joined and
        ' logged, then the DELETE runs. Child rows are deleted before the rows their subqueries
        ' depend on, for example the tblFreeText rows found through tblPatBewert before
        ' tblPatBewert itself.
        Dim bReturn As Boolean
        ' sBack holds the backup of the current table; sBack_Pat keeps the tblCaseALDATRA rows
        ' from their capture until their own delete at the end.
        Dim sSQL_Error, sSQL_Statement, sBack, sBack_Pat As String
        sSQL_Error = ""
        sBack_Pat = ""
        sBack = ""
        'Lösch-Befehle
        Using oDatabase As New Database(Me.tConnection, "tblAna_data")
            'Anamnesedaten
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                ' AndAlso ensures Item("HFG") is read only when the key exists, so a missing key
                ' means no backup.
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblAna_data WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    ' Each row is fetched as one string and appended with a newline, so sBack ends
                    ' up holding every row the following delete removes.
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                ' The result set is emptied before the same Database object runs the delete and
                ' the next query.
                oDatabase.ClearDataSet()
                ' The backup is logged before the delete runs, so it is recorded even if the
                ' delete then fails.
                Me.oLogging.WriteLog("DELETE FROM tblAna_data WHERE fallid = " + sCase + " ", sBack)
            End If
            ' ExecuteSql's returned text is appended; any non-blank text makes DeleteCase return
            ' False, but the remaining deletes still run.
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblAna_data WHERE fallid = " + sCase + " ")
            'Anamnesedaten2
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblAnamExtended WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblAnamExtended WHERE fallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblAnamExtended WHERE fallid = " + sCase + " ")
            'Export-Log
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                ' tblExportDataLog refers to the case through ifallid, not fallid.
                sSQL_Statement = "SELECT * FROM tblExportDataLog WHERE ifallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblExportDataLog WHERE ifallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblExportDataLog WHERE ifallid = " + sCase + " ")
            'Patientenbewertungen/Freitexte
            oDatabase.DataTableName = "tblFreeText"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                ' These free texts are found through tblPatBewert.kltx_rel_id, so they must be
                ' removed while the tblPatBewert rows still exist; those rows are deleted further
                ' down.
                sSQL_Statement = "SELECT * FROM tblFreeText WHERE kltxid IN (SELECT kltx_rel_id FROM tblPatBewert WHERE fallid = " + sCase + ") "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblFreeText WHERE kltxid IN (SELECT kltx_rel_id FROM tblPatBewert WHERE fallid = " + sCase + ") ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblFreeText WHERE kltxid IN (SELECT kltx_rel_id FROM tblPatBewert WHERE fallid = " + sCase + ") ")

            ' DataTableName is changed for each table before its statements run; the SQL text
            ' names the table itself.
            oDatabase.DataTableName = "tblBewert"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblBewert WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblBewert WHERE fallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblBewert WHERE fallid = " + sCase + " ")
            'Freitexte
            oDatabase.DataTableName = "tblFreeText"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                ' The second set of free texts is reached through tblFreeTextContext, which is
                ' therefore deleted only after them.
                sSQL_Statement = "SELECT * FROM tblFreeText WHERE kltxid IN (SELECT kltxid FROM tblFreeTextContext WHERE fallid = " + sCase + ") "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblFreeText WHERE kltxid IN (SELECT kltxid FROM tblFreeTextContext WHERE fallid = " + sCase + ") ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblFreeText WHERE kltxid IN (SELECT kltxid FROM tblFreeTextContext WHERE fallid = " + sCase + ") ")

            oDatabase.DataTableName = "tblFreeTextContext"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblFreeTextContext WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblFreeTextContext WHERE fallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblFreeTextContext WHERE fallid = " + sCase + " ")

            oDatabase.DataTableName = "tblPatBewert"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblPatBewert WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblPatBewert WHERE fallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblPatBewert WHERE fallid = " + sCase + " ")

            ' tblPatblocksubst rows go before tblPatblock, which follows next.
            oDatabase.DataTableName = "tblPatblocksubst"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblPatblocksubst WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblPatblocksubst WHERE fallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblPatblocksubst WHERE fallid = " + sCase + " ")

            oDatabase.DataTableName = "tblPatblock"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblPatblock WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblPatblock WHERE fallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblPatblock WHERE fallid = " + sCase + " ")

            oDatabase.DataTableName = "tblPatchTest"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblPatchTest WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblPatchTest WHERE fallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblPatchTest WHERE fallid = " + sCase + " ")

            oDatabase.DataTableName = "tblReaction"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblReaction WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblReaction WHERE fallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblReaction WHERE fallid = " + sCase + " ")

            'Bewertungen Kommentare
            oDatabase.DataTableName = "ReadingNote"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                ' Reading notes are found through tblReading.ReadingNoteID, so they are removed
                ' before tblReading rows.
                sSQL_Statement = "SELECT * FROM tblReadingNote WHERE ReadingNoteID IN (SELECT ReadingNoteID FROM tblReading WHERE fallid = " + sCase + ") "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblReadingNote WHERE ReadingNoteID IN (SELECT ReadingNoteID FROM tblReading WHERE fallid = " + sCase + ") ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblReadingNote WHERE ReadingNoteID IN (SELECT ReadingNoteID FROM tblReading WHERE fallid = " + sCase + ") ")

            'Bewertungen
            oDatabase.DataTableName = "tblReading"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblReading WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblReading WHERE fallid = " + sCase + " ", sBack)
            End If
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblReading WHERE fallid = " + sCase + " ")

            ' The case rows are deleted last, after every table that refers to the case by fallid.
            oDatabase.DataTableName = "tblCaseNorvivex"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack = ""
                sSQL_Statement = "SELECT * FROM tblCaseNorvivex WHERE fallid = " + sCase + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack += sBackRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                'ALDATRA-Daten vorhanden?
                If Not bNorvivex Then
                    ' The tblCaseALDATRA rows are collected into sBack_Pat here so they can be
                    ' logged just before their own delete further down.
                    oDatabase.DataTableName = "tblCaseALDATRA"
                    sSQL_Statement = "SELECT * FROM tblCaseALDATRA WHERE fallid = " + sCase + " "
                    oDatabase.SqlDataSet(sSQL_Statement)
                    sBackRow = ""
                    For h As Integer = 0 To oDatabase.DataRowCount - 1
                        oDatabase.GetDataRow(sBackRow, h)
                        ' A separate variable is used because sBack is logged for tblCaseNorvivex
                        ' first, while these rows are logged only just before the tblCaseALDATRA
                        ' delete.
                        sBack_Pat += sBackRow + Environment.NewLine
                    Next
                    oDatabase.ClearDataSet()
                End If
                Me.oLogging.WriteLog("DELETE FROM tblCaseNorvivex WHERE fallid = " + sCase + " ", sBack)
            End If
            ' tblCaseNorvivex is cleared in both modes. tblCaseALDATRA is cleared only outside
            ' NORVIVEX mode.
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblCaseNorvivex WHERE fallid = " + sCase + " ")
            'Nur bei ALDATRA
            If Not bNorvivex Then
                oDatabase.DataTableName = "tblCaseALDATRA"
                If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                    Me.oLogging.WriteLog("DELETE FROM tblCaseALDATRA WHERE fallid = " + sCase + " ", sBack_Pat)
                End If
                ' With HFG false, this delete runs without any earlier capture of the row.
                sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblCaseALDATRA WHERE fallid = " + sCase + " ")
            End If
        End Using
        'Return
        If Not String.IsNullOrWhiteSpace(sSQL_Error) Then
            ' Example: if only the tblBewert delete returned error text, sSQL_Error is non-blank,
            ' the result is False and DoWork records the case id, even though the other tables
            ' were cleared.
            bReturn = False
        Else
            bReturn = True
        End If
        Return bReturn
    End Function
    ''' <summary>
    ''' Löscht einen Patienten (True Erfolgreich)
    ''' </summary>
    ''' <param name="sPatient">Patientenid</param>
    ''' <returns>True Erfolgreich</returns>
    Private Function DeletePatient(ByVal sPatient As String) As Boolean
        ' Removes the patient's remaining case rows, then, outside NORVIVEX mode, the ALDATRA case
        ' rows and occupational history, then tblPatient and tblPatientOld. As in DeleteCase, all
        ' statements run, and any error text makes the result False.
        Dim bReturn As Boolean
        ' sBack_Pat is reused as the backup buffer for several tables in turn; sBack_Hist keeps
        ' the tblCaseALDATRA rows until they are logged.
        Dim sSQL_Error, sSQL_Statement, sBack_Pat, sBack_Hist As String
        sSQL_Error = ""
        sBack_Pat = ""
        sBack_Hist = ""
        'Löschen
        Using oDatabase As New Database(Me.tConnection, "tblCaseNORVIVEX")
            'Sicherung
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack_Pat = ""
                ' The shared result set is emptied before the first backup query.
                oDatabase.ClearDataSet()
                sSQL_Statement = "SELECT * FROM tblCaseNorvivex WHERE ipatid = " + sPatient + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                Dim sBackRow As String = ""
                For h As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sBackRow, h)
                    sBack_Pat += sBackRow + Environment.NewLine
                Next
                ' Cleared before the same object selects the tblCaseALDATRA rows.
                oDatabase.ClearDataSet()
                If Not bNorvivex Then
                    oDatabase.DataTableName = "tblCaseALDATRA"
                    sSQL_Statement = "SELECT * FROM tblCaseALDATRA WHERE ipatid = " + sPatient + " "
                    oDatabase.SqlDataSet(sSQL_Statement)
                    sBackRow = ""
                    For h As Integer = 0 To oDatabase.DataRowCount - 1
                        oDatabase.GetDataRow(sBackRow, h)
                        sBack_Hist += sBackRow + Environment.NewLine
                    Next
                    oDatabase.ClearDataSet()
                End If
                ' Logged only after both captures, so the tblCaseALDATRA rows are already held in
                ' sBack_Hist when the case deletes begin.
                Me.oLogging.WriteLog("DELETE FROM tblCaseNorvivex WHERE ipatid = " + sPatient + " ", sBack_Pat)
            End If
            'tblPatient
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblCaseNorvivex WHERE ipatid = " + sPatient + " ")
            ' tblCaseNorvivex rows for the patient are deleted in both modes. The ALDATRA case
            ' rows and tblOccupatHist are deleted only outside NORVIVEX mode.
            oDatabase.DataTableName = "tblCaseALDATRA"
            ' Only outside NORVIVEX mode are tblCaseALDATRA and tblOccupatHist touched here.
            If Not bNorvivex Then
                If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                    Me.oLogging.WriteLog("DELETE FROM tblCaseALDATRA WHERE ipatid = " + sPatient + " ", sBack_Hist)
                End If
                sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblCaseALDATRA WHERE ipatid = " + sPatient + " ")
                ' The occupational history is removed before the patient row it belongs to.
                oDatabase.DataTableName = "tblOccupatHist"
                If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                    sBack_Pat = ""
                    oDatabase.ClearDataSet()
                    'OccupatHist-Löschen
                    sSQL_Statement = "SELECT * FROM tblOccupatHist WHERE ipatid = " + sPatient + " "
                    oDatabase.SqlDataSet(sSQL_Statement)
                    Dim sBackRow As String = ""
                    For h As Integer = 0 To oDatabase.DataRowCount - 1
                        oDatabase.GetDataRow(sBackRow, h)
                        sBack_Pat += sBackRow + Environment.NewLine
                    Next
                    oDatabase.ClearDataSet()
                    Me.oLogging.WriteLog("DELETE FROM tblOccupatHist WHERE ipatid = " + sPatient + " ", sBack_Pat)
                End If
                sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblOccupatHist WHERE ipatid = " + sPatient + " ")
            End If
            oDatabase.DataTableName = "tblPatient"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack_Pat = ""
                oDatabase.ClearDataSet()
                sSQL_Statement = "SELECT * FROM tblPatient WHERE ipatid = " + sPatient + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                ' Only row 0 is read, so the log holds at most the first matching patient row.
                oDatabase.GetDataRow(sBack_Pat, 0)
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblPatient WHERE ipatid = " + sPatient + " ", sBack_Pat)
            End If
            ' The patient row is deleted after its case and history rows.
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblPatient WHERE ipatid = " + sPatient + " ")
            'tblPatientOld
            oDatabase.DataTableName = "tblPatientOld"
            If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                sBack_Pat = ""
                oDatabase.ClearDataSet()
                sSQL_Statement = "SELECT * FROM tblPatientOld WHERE ipatid = " + sPatient + " "
                oDatabase.SqlDataSet(sSQL_Statement)
                oDatabase.GetDataRow(sBack_Pat, 0)
                oDatabase.ClearDataSet()
                Me.oLogging.WriteLog("DELETE FROM tblPatientOld WHERE ipatid = " + sPatient + " ", sBack_Pat)
            End If
            ' tblPatientOld rows are removed as well, logged the same way as tblPatient.
            sSQL_Error += oDatabase.ExecuteSql("DELETE FROM tblPatientOld WHERE ipatid = " + sPatient + " ")
        End Using
        'Return
        If Not String.IsNullOrWhiteSpace(sSQL_Error) Then
            bReturn = False
        Else
            bReturn = True
        End If
        ' Any non-blank error text from the statements above makes the result False.
        Return bReturn
    End Function

    ''' <summary>
    ''' Runs on the worker thread and must not touch controls; status goes out through
    ''' ReportProgress and the failed case ids through e.Result.
    ''' </summary>
    Private Sub bgwDelete_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwDelete.DoWork
        ' Start time for the remaining-time estimate below.
        Dim dStart As Date = DateTime.Now
        ' The list built by pbDelete_Click or pbHold_Click.
        Dim lCases As List(Of Integer) = e.Argument
        Dim lErrors As New List(Of Integer)
        ' Number of cases handled so far, including failed ones.
        Dim iAktuell As Integer = 0
        'Suchen
        For Each iCaseID As Integer In lCases

            'Worker anhalten
            If Me.bgwDelete.CancellationPending Then
                ' Cancellation ends the loop before the next case, but the garbage cleanup still
                ' runs and e.Result is still set.
                Exit For
            End If

            Dim sPatientID As String = ""

            'Daten holen
            Dim sRow() As String = Nothing
            ' Counted before the lookup so every iteration, successful or not, advances progress.
            iAktuell += 1
            ' The patient id comes from the active case table, because DeleteCase removes that
            ' row.
            Using oDatabase As New Database(Me.tConnection, "tblCaseALDATRA")
                If Me.bNorvivex Then
                    oDatabase.SqlDataSet("SELECT ipatid FROM tblCaseNorvivex WHERE fallid = " + iCaseID.ToString + " ")
                Else
                    oDatabase.SqlDataSet("SELECT ipatid FROM tblCaseALDATRA WHERE fallid = " + iCaseID.ToString + " ")
                End If
                ' sPatientID stays empty when the ipatid value is blank or no case row exists.
                If oDatabase.DataRowCount > 0 Then
                    ' Only the first row is used; its first column is ipatid.
                    oDatabase.GetDataRow(sRow, 0)
                    If Not String.IsNullOrWhiteSpace(sRow.ElementAt(0)) Then
                        sPatientID = sRow.ElementAt(0).Trim
                    End If
                End If
            End Using

            'Fall löschen
            If String.IsNullOrWhiteSpace(sPatientID) Then
                ' Without a patient id nothing is deleted and the case counts as an error.
                lErrors.Add(iCaseID)
            ElseIf Me.PatientHasMoreCases(sPatientID) Then
                ' The patient still has other cases, so only this case is removed.
                If Not Me.DeleteCase(iCaseID.ToString) Then
                    lErrors.Add(iCaseID)
                End If
            Else
                ' Last case of the patient: the patient is deleted only if the case delete
                ' reported no error, so a patient is not removed while case rows may remain.
                If Me.DeleteCase(iCaseID.ToString) Then
                    'Patient löschen
                    If Not Me.DeletePatient(sPatientID) Then
                        lErrors.Add(iCaseID)
                    End If
                Else
                    lErrors.Add(iCaseID)
                End If
            End If

            'Status
            Dim iStatus As Integer = (iAktuell / lCases.Count) * 100
            ' VB "/" divides as Double and the assignment rounds: 1 of 3 gives 33, 2 of 3 gives
            ' 67; the cap keeps the value at 100 at most.
            If iStatus > 100 Then
                iStatus = 100
            End If

            ' Remaining time equals elapsed time times remaining cases divided by done cases;
            ' iAktuell is at least 1 here. Example: 40 s after 4 of 10 cases gives 40 × 6 / 4 = 60
            ' s.
            Dim tsDauer = TimeSpan.FromTicks(DateTime.Now.Subtract(dStart).Ticks * (lCases.Count - iAktuell) / iAktuell)
            Dim sHours As String = ""
            ' Shows the two largest units, e.g. 60 s becomes "1 min"; below one second, including
            ' the last case with 0 remaining, the text stays empty.
            If tsDauer.Days > 0 Then
                sHours = tsDauer.Days.ToString + " d " + tsDauer.Hours.ToString + " h"
            ElseIf tsDauer.Hours > 0 Then
                sHours = tsDauer.Hours.ToString + " h " + tsDauer.Minutes.ToString + " min"
            ElseIf tsDauer.Minutes > 0 Then
                sHours = tsDauer.Minutes.ToString + " min"
            ElseIf tsDauer.Seconds > 0 Then
                sHours = tsDauer.Seconds.ToString + " s"
            End If

            ' The user state becomes the label text, e.g. "4/10 Verbleibende Zeit: 1 min".
            Me.bgwDelete.ReportProgress(iStatus, iAktuell.ToString + "/" + CStr(lCases.Count) + " Verbleibende Zeit: " + sHours)
        Next
        'Müll löschen
        DeleteDataGarbageFull(Me.tConnection)

        ' The list holds case ids only; the text returned by the cleanup is not added to it.
        e.Result = lErrors
    End Sub

    ''' <summary>
    ''' Runs WadFunctions.DeleteDataGarbage, then deletes every tblPatient row whose ipatid does not
    ''' appear in the active case table. In NORVIVEX mode only tblCaseNorvivex is consulted,
    ''' otherwise only tblCaseALDATRA.
    ''' </summary>
    Private Function DeleteDataGarbageFull(ByVal tConnection As DB_Connection) As String
        ' False unless the option is present; the stored value is converted implicitly.
        Dim HFG As Boolean = False
        Dim sSQLError As String = ""
        If Me.oOptions.ContainsKey("HFG") Then
            HFG = Me.oOptions.Item("HFG")
        End If

        ' The shared cleanup's error text starts the result, and the patient deletes below append
        ' to it.
        sSQLError = WadFunctions.DeleteDataGarbage(tConnection, Me.oLogging, Me.bNorvivex, HFG)

        'tblPatient komplett durchsortieren
        Using oDatabase As New Database(tConnection, "tblPatient")
            Dim sBack As String = ""
            Dim sSQL_Statement, sBackRow As String
            If Me.bNorvivex Then
                'Patient löschen
                oDatabase.DataTableName = "tblPatient"
                If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                    sBack = ""
                    ' Under SQL null rules, a NULL ipatid in the subquery makes NOT IN match no
                    ' row, so then nothing is selected or deleted.
                    sSQL_Statement = "SELECT * FROM tblPatient WHERE ipatid NOT IN (SELECT DISTINCT ipatid FROM tblCaseNorvivex) "
                    oDatabase.SqlDataSet(sSQL_Statement)
                    sBackRow = ""
                    For h As Integer = 0 To oDatabase.DataRowCount - 1
                        oDatabase.GetDataRow(sBackRow, h)
                        sBack += sBackRow + Environment.NewLine
                    Next
                    oDatabase.ClearDataSet()
                    Me.oLogging.WriteLog("DELETE FROM tblPatient WHERE ipatid NOT IN (SELECT DISTINCT ipatid FROM tblCaseNorvivex) ", sBack)
                End If
                ' Deletes the patients the query above selected, whether or not they were logged.
                sSQLError += oDatabase.ExecuteSql("DELETE FROM tblPatient WHERE ipatid NOT IN (SELECT DISTINCT ipatid FROM tblCaseNorvivex) ")
            Else
                'Patient löschen
                oDatabase.DataTableName = "tblPatient"
                If Me.oOptions.ContainsKey("HFG") AndAlso Me.oOptions.Item("HFG") Then
                    sBack = ""
                    ' Same selection against tblCaseALDATRA when not in NORVIVEX mode.
                    sSQL_Statement = "SELECT * FROM tblPatient WHERE ipatid NOT IN (SELECT DISTINCT ipatid FROM tblCaseALDATRA) "
                    oDatabase.SqlDataSet(sSQL_Statement)
                    sBackRow = ""
                    For h As Integer = 0 To oDatabase.DataRowCount - 1
                        oDatabase.GetDataRow(sBackRow, h)
                        sBack += sBackRow + Environment.NewLine
                    Next
                    oDatabase.ClearDataSet()
                    Me.oLogging.WriteLog("DELETE FROM tblPatient WHERE ipatid NOT IN (SELECT DISTINCT ipatid FROM tblCaseALDATRA) ", sBack)
                End If
                sSQLError += oDatabase.ExecuteSql("DELETE FROM tblPatient WHERE ipatid NOT IN (SELECT DISTINCT ipatid FROM tblCaseALDATRA) ")
            End If
        End Using

        ' DoWork calls this without using the returned text.
        Return sSQLError
    End Function

#End Region
#Region "Status"
    ''' <summary>
    ''' Runs on the UI thread. Any exception, such as a percentage outside the bar's range, is
    ''' ignored so a progress update cannot end the form.
    ''' </summary>
    Private Sub bgwDelete_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwDelete.ProgressChanged
        Try
            ' UserState carries the text built in DoWork.
            Me.lbStat.Text = e.UserState
            Me.prbStat.Value = e.ProgressPercentage
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' When DoWork failed, the worker's exception is shown in a message box after the buttons have
    ''' been re-enabled. After a cancellation
    ''' the result list is still set, so a message appears as usual.
    ''' </summary>
    Private Sub bgwDelete_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwDelete.RunWorkerCompleted
        Try
            ' Re-enables the start buttons in every case, including errors and cancellation.
            Me.pbDelete.Enabled = True
            Me.pbHold.Enabled = True
            Me.prbStat.Visible = False
            If e.Error IsNot Nothing Then
                MessageBox.Show("Unerwarteter Fehler! " + e.Error.Message)
                Return
            End If
            'Fehler?
            Dim lFehler As List(Of Integer) = e.Result
            ' One entry per failed case id, so an id listed twice that fails twice counts as 2,
            ' giving "Es sind 2 Fehler aufgetreten".
            If lFehler.Count > 0 Then
                MessageBox.Show("Es sind " + lFehler.Count.ToString + " Fehler aufgetreten")
            Else
                MessageBox.Show("Vorgang beendet!")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Closing is not held back; a running worker finishes the case in progress and stops before
    ''' the next one.
    ''' </summary>
    Private Sub WadDeleteCaseList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing
        ' Only sets CancellationPending; the check at the top of the DoWork loop reacts to it.
        Me.bgwDelete.CancelAsync()
    End Sub

#End Region

End Class
