' Exports report data from the open database into a separate SQLite transfer file, which is
' encrypted with a password if one is entered. The OK handler creates the target file, either
' directly or as a temporary file when a password is given. It then builds a COPY_ARGS filter from
' the report, date and deletion choices and starts bgwCopy. The worker copies REPORT and then
' REPORT_INDEX through the shared connection fields and reports one progress step per table. Its
' completion handler encrypts the temporary file into the chosen file when sFile and sTempFile are
' both set, shows the outcome and closes the form.
Imports System.ComponentModel

''' <summary>
''' pbOk_Click writes tConnectionSource, tConnectionDestination, sFile and sTempFile before the
''' worker starts, and the worker and its completion handler read them. The OK and Cancel buttons
''' stay disabled from the click until an early return or the completion handler, so a second click
''' cannot overwrite these fields during a run.
''' </summary>
Public Class ExportData

    ''' <summary>Enthält die Parameter für den Kopiervorgang</summary>
    Private Structure COPY_ARGS
        ''' <summary>Id des Berichts</summary>
        Dim sReport As String
        ''' <summary>Tabellenschema aus dem kopiert werden soll</summary>
        Dim sSchemaSource As String
        ''' <summary>Neues Tabellenschema auf das Kopiert werden soll</summary>
        Dim sSchemaNew As String
        ''' <summary>true: kopieren, falls primary key schon vorhanden Update</summary>
        Dim bCopyData As Boolean
        ''' <summary>Daten löschen die nicht kopiert sind</summary>
        Dim bDeleteData As Boolean
        ''' <summary>Zeitbereich von</summary>
        Dim sFrom As String
        ''' <summary>Zeitbereich bis</summary>
        Dim sTo As String
        ''' <summary>Nur gelöschte kopieren</summary>
        Dim bDeleteOnly As Boolean
        ''' <summary>Nur nicht gelöschte kopieren</summary>
        Dim bNoDelete As Boolean
    End Structure

    ''' <summary>Enthält die Rückgabewerte von BgwExport_DoWork</summary>
    Private Structure COPY_RESULT
        ''' <summary>Name des Tabelle</summary>
        Dim sTable As String
        ''' <summary>Fehlermeldung</summary>
        Dim sError As String
        ''' <summary>Fehlermeldung beim Update der Kopierten Tabelle</summary>
        Dim sUpdateError As String
    End Structure

    ' -----------------------------------------------------------------------
    ' Der Konstruktor legt das Fenster an und tauscht die bei der Instanzierung
    ' mitgelieferten Eigenschaften ein. 
    '
    ' @param Report 	    Report, indem exportiert werden soll
    ' @param ControlStyle  Style für die Anwendung
    ' -----------------------------------------------------------------------
    Public Sub New(ByVal oReport As Report, ByVal oStyle As Language.ControlStyle)


        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.Style = oStyle
        oLanguage.FormChangeLanguage(Me, "")

        Me.oReport = oReport

        ' Initialisierung der Comboboxen
        coReport.Items.Add(oLanguage.CT("Alle"))

        ' The translated 'Alle' entry is added first and each report id found in the source
        ' database follows it. pbOk_Click recognises the all-reports choice by comparing the combo
        ' text with the same translation.
        For Each sReportId As String In oReport.ReportsInDatabase
            coReport.Items.Add(sReportId)
        Next
        ' Index 0 always exists because the 'Alle' entry is added before the loop, even when the
        ' database holds no reports.
        coReport.SelectedIndex = 0

        lbStatus.Text = ""
        ' The pickers start disabled. cbDate_CheckedChanged enables them only while cbDate is
        ' checked, and pbOk_Click reads their values only in that case.
        dtpFrom.Enabled = False
        dtpTo.Enabled = False

    End Sub

    ''' <summary>
    ''' Steuert die Aktivierung der Zeitauswahl
    ''' </summary>
    Private Sub cbDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        If cbDate.Checked Then
            dtpFrom.Enabled = True
            dtpTo.Enabled = True
        Else
            dtpFrom.Enabled = False
            dtpTo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Verhindert, dass Checkboxen gleichzeitig ausgewählt werden können.
    ''' </summary>
    Private Sub cbDelete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDelete.CheckedChanged
        ' Unchecking cbDeleteOnly raises that box's own handler, which does nothing for an
        ' unchecked box, so the two handlers cannot trigger each other endlessly. This leaves
        ' three states: neither box checked copies only DELETED = 0 rows, cbDelete copies all
        ' rows, and cbDeleteOnly copies only DELETED <> 0 rows.
        If cbDelete.Checked Then
            cbDeleteOnly.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Verhindert, dass Checkboxen gleichzeitig ausgewählt werden können.
    ''' </summary>
    Private Sub cbDeleteOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDeleteOnly.CheckedChanged
        ' Mirrors cbDelete_CheckedChanged, so pbOk_Click never sets bDeleteOnly and bNoDelete both
        ' to true, which would select no rows at all.
        If cbDeleteOnly.Checked Then
            cbDelete.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Exportiert Daten.
    ''' </summary>
    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click

        ' Holds the transfer database. After CreateReportTransferDataSQLiteDatabase has run, its
        ' Connection becomes the copy destination further down.
        Dim oTransferData As Report

        ' Buttons deaktivieren
        pbOk.Enabled = False
        ' Refresh repaints the disabled buttons at once, because the dialogs and database creation
        ' that follow run on the UI thread before the worker takes over.
        pbCancel.Enabled = False
        pbOk.Refresh()
        pbCancel.Refresh()

        ' Keine Daten in der Quelldatenbank löschen
        oReport.CleanPrimayKeysTable()

        ' Exportdatenbank erstellen
        oTransferData = New Report()

        ' Report in den Daten festlegen
        If coReport.Text = oLanguage.CT("Alle") Then
            ' An empty report means all reports. COPY_ARGS.sReport uses the same convention below,
            ' where an empty value skips the REPORT condition.
            oTransferData.Report = ""
        Else
            oTransferData.Report = coReport.Text
        End If

        ' Datei erstellen oder auf Passwortdatei erstellen
        Dim bNoError As Boolean = False
        Dim sError As String = ""
        ' Without a password the database is written straight to the file picked in the dialog.
        ' With a password it is first built in a temp file and encrypted only after the copy has
        ' finished.
        If String.IsNullOrEmpty(dfPassword.Text) Then

            Dim odlbFile As New SaveFileDialog
            odlbFile.Filter = "SQLite (*.db3)|*.db3"
            If String.IsNullOrWhiteSpace(oTransferData.Report) Then
                Dim olReports As List(Of String) = oReport.ReportsInDatabase
                If olReports.Count > 0 Then
                    ' For all reports the suggested name uses the first report id. With no reports
                    ' the dialog opens without a suggested name.
                    odlbFile.FileName = "Report " & olReports(0) & " " & oLanguage.CT("(alle Reports)") & " Transfer Data " & Date2ISODate(Now)
                End If
            Else
                odlbFile.FileName = "Report " & oTransferData.Report & " Transfer Data " & Date2ISODate(Now)
            End If
            ' The overwrite prompt is off, so an existing file name is accepted without asking.
            odlbFile.OverwritePrompt = False
            If odlbFile.ShowDialog() = DialogResult.OK Then
                ' sError is still empty here, so the file is always created after OK. If the
                ' dialog is cancelled, bNoError stays False and the cancel branch below runs.
                If String.IsNullOrWhiteSpace(sError) Then
                    sError = oTransferData.CreateReportTransferDataSQLiteDatabase(odlbFile.FileName, bNoError)
                End If
            End If
        Else
            ' Export-Datei anlegen, de später verschlüsselt wird
            Dim odlbFile As New SaveFileDialog
            odlbFile.Filter = "SQLite (*.db3)|*.db3"
            If String.IsNullOrWhiteSpace(oTransferData.Report) Then
                Dim olReports As List(Of String) = oReport.ReportsInDatabase
                If olReports.Count > 0 Then
                    odlbFile.FileName = "Report " & olReports(0) & " " & oLanguage.CT("(alle Reports)") & " Transfer Data " & Date2ISODate(Now)
                End If
            Else
                odlbFile.FileName = "Report " & oTransferData.Report & " Transfer Data " & Date2ISODate(Now)
            End If
            odlbFile.OverwritePrompt = False
            ' Temporäre Datei erstellen
            sTempFile = System.IO.Path.GetTempFileName
            ' The temp database is created before the dialog is shown, so a cancel or a creation
            ' error must delete it again in the Else branch.
            sError = oTransferData.CreateReportTransferDataSQLiteDatabase(sTempFile)

            ' sFile is set only when both the dialog and the creation succeed. Together with
            ' sTempFile it tells bgwCopy_RunWorkerCompleted to encrypt the temp file into sFile.
            If odlbFile.ShowDialog() = DialogResult.OK AndAlso
                        String.IsNullOrWhiteSpace(sError) Then
                sFile = odlbFile.FileName
                bNoError = True
            Else
                ' Fehler bei der Datenerstellung
                bNoError = False
                Application.DoEvents()

                ' Temporäre Datei wieder löschen
                DeleteFile(sTempFile)
            End If
        End If

        ' Reached when the dialog is cancelled or creation failed. Any creation error is appended
        ' to the cancel message on its own line.
        If bNoError = False Then
            ' Vorgang abgebrochen
            MessageBox.Show(oLanguage.CT("Vorgang abgebrochen!") & If(String.IsNullOrWhiteSpace(sError), "", Environment.NewLine & sError), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)


            ' Buttons aktivieren
            pbOk.Enabled = True
            pbCancel.Enabled = True
            pbOk.Refresh()
            pbCancel.Refresh()

            Return
        End If

        ' From here on Report holds the raw combo text, including the translated 'Alle' entry. The
        ' copy filter below maps that entry to an empty string separately.
        oTransferData.Report = coReport.Text

        ' The maximum is two steps, one per copied table, and each ReportProgress call in the
        ' worker adds 1.
        pbStatus.Maximum = 2
        ' A non-empty sError stops here: the buttons are re-enabled and the worker is never
        ' started.
        If String.IsNullOrWhiteSpace(sError) Then

            ' Verbindungen für Kopiervorgang erstellen
            tConnectionSource = oReport.Connection
            tConnectionDestination = oTransferData.Connection

            ' Fortschritt aktivieren
            bgwCopy.WorkerReportsProgress = True

            ' Argumente erstellen
            Dim typArgObjekt As New COPY_ARGS

            If coReport.Text = oLanguage.CT("Alle") Then
                typArgObjekt.sReport = ""
            Else
                typArgObjekt.sReport = coReport.Text
            End If
            typArgObjekt.bCopyData = True
            typArgObjekt.bDeleteData = False
            ' Empty schema names make the worker use the SQLDumpTable overload without a schema
            ' argument.
            typArgObjekt.sSchemaNew = ""
            typArgObjekt.sSchemaSource = ""
            typArgObjekt.bDeleteOnly = cbDeleteOnly.Checked
            ' Clearing both "inkl. gelöscht" and "nur gelöscht" restricts the export to rows with DELETED = 0.
            typArgObjekt.bNoDelete = Not cbDelete.Checked AndAlso Not cbDeleteOnly.Checked

            ' Kopierzeiträume festlegen
            If cbDate.Checked Then

                ' The dates are formatted by a Database on the transfer connection, and the worker
                ' splices the resulting strings unchanged into its WHERE clause.
                Using oDatabase As New Database(oTransferData.Connection, "")

                    typArgObjekt.sFrom = oDatabase.SQLDateString(dtpFrom.Value)
                    ' dtpTo is moved one day forward because the worker compares DATE_UPDATED <=
                    ' sTo. With an end date of day D the bound becomes D+1, so rows updated later
                    ' on day D still fall inside the range.
                    typArgObjekt.sTo = oDatabase.SQLDateString(dtpTo.Value.AddDays(1))

                End Using
            Else

                ' An empty sFrom makes the worker skip the date condition entirely, because sTo is
                ' never checked on its own.
                typArgObjekt.sFrom = ""
                typArgObjekt.sTo = ""

            End If

            ' Kopieren starten
            bgwCopy.RunWorkerAsync(typArgObjekt)

        Else
            ' Export-Datei konnte nicht erstellt werden
            MessageBox.Show(oLanguage.CT("Während der Erstellung ist ein Fehler aufgetreten:") & Environment.NewLine &
                            sError, oLanguage.CT("Report Erstellung"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Buttons aktivieren
            pbOk.Enabled = True
            pbCancel.Enabled = True
            pbOk.Refresh()
            pbCancel.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' The source report passed to the constructor. It supplies the report ids, the primary-key
    ''' cleanup and the source connection.
    ''' </summary>
    Private oReport As Report
    ''' <summary>Dient zur Übersetzung</summary>
    Private oLanguage As New Language

    ''' <summary>Enthält die Verbindung der Quelldatenbank</summary>
    Private tConnectionSource As DB_Connection
    ''' <summary>Enthält die Verbindung zur Backupdatenbank</summary>
    Private tConnectionDestination As DB_Connection
    ''' <summary>Enthält die Create-Scripte um die Backupdatenbank zu erstellen</summary>
    Private sCreateScript As String = ""
    ''' <summary>Name der verschlüsselten Datei</summary>
    Private sFile As String = ""
    ''' <summary>Name der temporären, unverschlüsselten Datei</summary>
    Private sTempFile As String = ""

    ''' <summary>
    ''' Backupvorgang
    ''' </summary>
    Private Sub bgwCopy_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwCopy.DoWork

        ' Lokale Varialben
        ' Verbindungen zu Datenbanken
        Dim oSourceDb As Database
        ' Two Database objects share the destination connection: oDestinationSchema applies the
        ' schema script and oDestinationDb receives the copied rows.
        Dim oDestinationDb As Database, oDestinationSchema As Database
        ' Fehlermeldungen  
        Dim sError As String, sErrorTotal As String = ""
        ' Kopierergebnis für bgwCopy
        Dim oCopyResult As New COPY_RESULT
        ' Sql-Strings
        Dim sSql As String, sSqlDelete As String = ""

        ' Argumente auslesen
        Dim typArgObjekt As COPY_ARGS = CType(e.Argument, COPY_ARGS)

        ' Wenn Report vorhanden sind, dann Report abfragen
        sSqlDelete = ""
        ' Builds a single WHERE clause that filters REPORT in a subquery for both tables. Each
        ' condition starts with WHERE if nothing precedes it, otherwise with AND. For example,
        ' report X with a date range and bNoDelete gives "WHERE REPORT = 'X' AND DATE_UPDATED >= f
        ' AND DATE_UPDATED <= t AND DELETED = 0 ". Single quotes in the id are doubled, so a'b
        ' becomes a''b. With no conditions the clause stays empty and every group is selected.
        If Not String.IsNullOrWhiteSpace(typArgObjekt.sReport) Then
            sSqlDelete = sSqlDelete & "WHERE REPORT = '" & typArgObjekt.sReport.Replace("'", "''") & "' "
        End If

        ' Datumsselection
        If Not String.IsNullOrWhiteSpace(typArgObjekt.sFrom) Then
            If String.IsNullOrWhiteSpace(sSqlDelete) Then
                sSqlDelete = sSqlDelete & "WHERE "
            Else
                sSqlDelete = sSqlDelete & "AND "
            End If
            ' sFrom and sTo are inserted exactly as SQLDateString returned them, and only sFrom
            ' decides whether the range applies.
            sSqlDelete = sSqlDelete & "DATE_UPDATED >= " & typArgObjekt.sFrom & " AND DATE_UPDATED <= " & typArgObjekt.sTo & " "
        End If

        ' Nur gelöschte Datensätze
        If typArgObjekt.bDeleteOnly Then
            If String.IsNullOrWhiteSpace(sSqlDelete) Then
                sSqlDelete = sSqlDelete & "WHERE "
            Else
                sSqlDelete = sSqlDelete & "AND "
            End If
            ' Given the checkbox handlers, this condition and DELETED = 0 are never both added for
            ' arguments built by pbOk_Click.
            sSqlDelete = sSqlDelete & "DELETED <> 0 "
        End If

        ' Nur nicht gelöschte Datensätze
        If typArgObjekt.bNoDelete Then
            If String.IsNullOrWhiteSpace(sSqlDelete) Then
                sSqlDelete = sSqlDelete & "WHERE "
            Else
                sSqlDelete = sSqlDelete & "AND "
            End If
            sSqlDelete = sSqlDelete & "DELETED = 0 "
        End If

        ' DoWork runs on a background thread, so it builds its own Database objects from the
        ' connection fields set before RunWorkerAsync.
        oSourceDb = New Database(tConnectionSource, "")
        oDestinationDb = New Database(tConnectionDestination, "")
        oDestinationSchema = New Database(tConnectionDestination, "")

        ' *****************************************************************************************************
        ' REPORT Daten kopieren
        ' *****************************************************************************************************

        oCopyResult.sError = ""
        ' The schema update result goes only into sUpdateError, separate from the copy errors
        ' collected in sErrorTotal.
        oCopyResult.sUpdateError = ""
        sErrorTotal = ""

        ' Tabellenschema der Zieldatenbank updaten
        oCopyResult.sUpdateError = oDestinationSchema.UpdateDatabaseScript(sCreateScript, False)

        ' SQL-Statement für Auswahl der zu kopierenden Daten erstellen
        sSql = "SELECT * FROM REPORT WHERE GROUP_ID IN (SELECT DISTINCT GROUP_ID FROM REPORT " & sSqlDelete & ")"

        ' Daten kopieren
        oCopyResult.sTable = "REPORT"

        ' The SELECT takes every REPORT row whose GROUP_ID occurs among the filtered rows, so a
        ' group matched by a single row is copied complete. The sSchemaNew branch passes a target
        ' schema to SQLDumpTable, but pbOk_Click always leaves it empty, so the Else branch runs
        ' for this dialog. In both branches the dialect follows the destination connection type,
        ' and only the Access call passes True as the last flag.
        If Not String.IsNullOrWhiteSpace(typArgObjekt.sSchemaNew) Then
            ' Sql-Statment anhand des Tabellennamens erstellen (die Struktur der Backupdatenbank wird hierbei ignoriert)
            Select Case tConnectionDestination.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    ' SQLDumpTable produces a script from the source rows,
                    ' UpdateDatabaseScriptFast2 applies it to the destination, and its return
                    ' value is taken as this table's error text.
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, typArgObjekt.sSchemaNew, "[]", False, True, True,
                                                                                              Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False), False)
                Case DB_Connection.eDatabaseType.DB_ACCESS
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, typArgObjekt.sSchemaNew, "[]", False, True, True,
                                                                                              Database.eDatabaseType.DB_ACCESS, False, False, False, True), False)
                Case Else
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, typArgObjekt.sSchemaNew, "[]", False, True, True,
                                                                                              Database.eDatabaseType.DB_SQLITE, False, False, False, False), False)
            End Select
        Else
            ' Sql-Statment anhand des Tabellennamens erstellen (die Struktur der Backupdatenbank wird hierbei ignoriert)
            Select Case tConnectionDestination.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, "[]", False, True, True,
                                                                                      Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False), False)
                Case DB_Connection.eDatabaseType.DB_ACCESS
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, "[]", False, True, True,
                                                                                      Database.eDatabaseType.DB_ACCESS, False, False, False, True), False)
                Case Else
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, "[]", False, True, True,
                                                                                      Database.eDatabaseType.DB_SQLITE, False, False, False, False), False)
            End Select
        End If

        '  Fehlermeldung in das Ergebnis eintragen
        oCopyResult.sError = sError

        ' Fehlermeldung in die Gesamtfehlermeldung eintragen
        If Not String.IsNullOrWhiteSpace(sError) Then
            ' Errors are joined with line breaks: if both tables fail, the total is e1, then
            ' NewLine, then e2.
            If Not String.IsNullOrWhiteSpace(sErrorTotal) Then
                sErrorTotal = sErrorTotal & Environment.NewLine
            End If
            sErrorTotal = sErrorTotal & sError
        End If

        ' Fortschritt melden
        bgwCopy.ReportProgress(0, oCopyResult)

        ' *****************************************************************************************************
        ' REPORT_INDEX Daten kopieren
        ' *****************************************************************************************************

        ' SQL-Statement für Auswahl der zu kopierenden Daten erstellen
        sSql = "SELECT * FROM REPORT_INDEX WHERE GROUP_ID IN (SELECT DISTINCT GROUP_ID FROM REPORT " & sSqlDelete & ")"

        ' Daten kopieren
        oCopyResult.sTable = "REPORT_INDEX"

        ' REPORT_INDEX is filtered through the same subquery over REPORT, so the index rows follow
        ' exactly the groups chosen for REPORT even though the conditions name REPORT columns.
        If Not String.IsNullOrWhiteSpace(typArgObjekt.sSchemaNew) Then
            ' Sql-Statment anhand des Tabellennamens erstellen (die Struktur der Backupdatenbank wird hierbei ignoriert)
            Select Case tConnectionDestination.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, typArgObjekt.sSchemaNew, "[]", False, True, True,
                                                                                              Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False), False)
                Case DB_Connection.eDatabaseType.DB_ACCESS
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, typArgObjekt.sSchemaNew, "[]", False, True, True,
                                                                                              Database.eDatabaseType.DB_ACCESS, False, False, False, True), False)
                Case Else
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, typArgObjekt.sSchemaNew, "[]", False, True, True,
                                                                                              Database.eDatabaseType.DB_SQLITE, False, False, False, False), False)
            End Select
        Else
            ' Sql-Statment anhand des Tabellennamens erstellen (die Struktur der Backupdatenbank wird hierbei ignoriert)
            Select Case tConnectionDestination.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, "[]", False, True, True,
                                                                                      Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False), False)
                Case DB_Connection.eDatabaseType.DB_ACCESS
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, "[]", False, True, True,
                                                                                      Database.eDatabaseType.DB_ACCESS, False, False, False, True), False)
                Case Else
                    sError = oDestinationDb.UpdateDatabaseScriptFast2(oSourceDb.SQLDumpTable(sSql, oCopyResult.sTable, "[]", False, True, True,
                                                                                      Database.eDatabaseType.DB_SQLITE, False, False, False, False), False)
            End Select
        End If

        '  Fehlermeldung in das Ergebnis eintragen
        oCopyResult.sError = sError

        ' Fehlermeldung in die Gesamtfehlermeldung eintragen
        If Not String.IsNullOrWhiteSpace(sError) Then
            If Not String.IsNullOrWhiteSpace(sErrorTotal) Then
                sErrorTotal = sErrorTotal & Environment.NewLine
            End If
            sErrorTotal = sErrorTotal & sError
        End If

        ' Fortschritt melden
        bgwCopy.ReportProgress(0, oCopyResult)

        ' *****************************************************************************************************
        ' Ergebnis übergeben
        ' *****************************************************************************************************
        oCopyResult.sError = sErrorTotal
        ' The final result carries the joined errors of both tables, while each table's own error
        ' was sent only through ReportProgress. COPY_RESULT is a structure, so each ReportProgress
        ' call boxed its own copy, and changes made here do not alter earlier reports.
        e.Result = oCopyResult

        ' Compaction runs after e.Result is set but still inside DoWork, so RunWorkerCompleted
        ' waits for it. An exception thrown here reaches the completion handler through e.Error.
        oDestinationDb.CompactDatabase()
    End Sub

    ''' <summary>
    ''' Gibt den Zwischenklopierstand an
    ''' </summary>
    Private Sub bgwCopy_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles bgwCopy.ProgressChanged
        ' Fortschritt melden und updaten
        Dim oCopyResult As COPY_RESULT = CType(e.UserState, COPY_RESULT)

        ' Setting Value above Maximum throws on a ProgressBar. The empty Catch ignores such extra
        ' steps so the label below is still updated.
        Try
            pbStatus.Value += 1
        Catch
        End Try

        ' The label shows the latest table only, and the next report overwrites it. The joined
        ' errors of both tables are shown by RunWorkerCompleted.
        If Not String.IsNullOrWhiteSpace(oCopyResult.sError) Then
            lbStatus.Text = oLanguage.CT("Fehler beim kopieren der Tabelle") & " " & oCopyResult.sTable &
                                " " & oCopyResult.sError
        Else
            lbStatus.Text = oLanguage.CT("Tabelle") & " " & oCopyResult.sTable &
                                " " & oLanguage.CT("kopiert")
        End If

        ' Elemente neu zeichnen
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Beendet den Backupvorgang
    ''' </summary>
    Private Sub bgwCopy_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwCopy.RunWorkerCompleted
        ' If DoWork threw, reading e.Result would throw that error again; it is shown as a copy error.
        Dim oCopyResult As COPY_RESULT = If(e.Error Is Nothing, CType(e.Result, COPY_RESULT), New COPY_RESULT With {.sError = e.Error.Message})

        ' Wird eine verschlüsselte Datei oder eine unverschlüsselte Datei erzeugt
        If Not String.IsNullOrWhiteSpace(sFile) AndAlso Not String.IsNullOrWhiteSpace(sTempFile) AndAlso String.IsNullOrWhiteSpace(oCopyResult.sError) Then

            ' Es wurde eine temporäre Datei erzeugt und wird nun verschlüsselt
            If Not EncryptFile(sTempFile, sFile, dfPassword.Text, "ENCRYPTION_KEY_PLACEHOLDER", 5000, False) Then
                ' Even when encryption fails, the unencrypted temp file is deleted after the
                ' message.
                MessageBox.Show(oLanguage.CT("Verschlüsselte Datei") & " " & sFile & " " & oLanguage.CT("konnte nicht erstellt werden!"), Me.Text)
                Application.DoEvents()
                DeleteFile(sTempFile)
            Else

                ' Erfolgsmeldung ausgeben.
                If Not String.IsNullOrWhiteSpace(oCopyResult.sError) Then
                    MessageBox.Show(oLanguage.CT("Während der Erstellung ist ein Fehler aufgetreten:") &
                                Environment.NewLine & oCopyResult.sError, Me.Text)
                Else
                    MessageBox.Show(oLanguage.CT("Verschlüsselte Exportdatei") & " " & sFile & " " & oLanguage.CT("erstellt!"), Me.Text)
                End If

                Application.DoEvents()
                ' The temp file is removed once EncryptFile has reported success, leaving only the
                ' encrypted file.
                DeleteFile(sTempFile)
            End If
        ElseIf Not String.IsNullOrWhiteSpace(oCopyResult.sError) Then
            ' Während des Kopierens ist ein Fehler aufgetreten
            MessageBox.Show(oLanguage.CT("Während der Erstellung ist ein Fehler aufgetreten:") &
                        Environment.NewLine & oCopyResult.sError, Me.Text)
            ' sTempFile is filled only on the password path, so only that temp database is removed
            ' here. An unencrypted export file stays where the user saved it.
            If Not String.IsNullOrWhiteSpace(sTempFile) Then
                Application.DoEvents()
                DeleteFile(sTempFile)
            End If
        Else
            ' Reached only on the unencrypted path, because with a password the worker starts only
            ' when sFile and sTempFile are both set. The path shown is the destination
            ' connection's data source.
            MessageBox.Show(oLanguage.CT("Exportdatei") & " " & tConnectionDestination.sDataSource & " " & oLanguage.CT("erstellt!"), Me.Text)

        End If

        ' The controls are reset before Close, and Close runs for every outcome, so each further
        ' export needs the dialog to be opened again.
        lbStatus.Text = ""
        pbStatus.Value = 0
        pbOk.Enabled = True
        pbCancel.Enabled = True

        ' Das Fenster schließen
        Me.Close()

    End Sub

    ''' <summary>
    ''' Steuert die Passwortanzeige.
    ''' </summary>
    Private Sub cbPassword_CheckedChanged(sender As Object, e As EventArgs) Handles cbPassword.CheckedChanged

        ' Checked shows the password in plain text and unchecked masks it. dfPassword.Text is read
        ' again in bgwCopy_RunWorkerCompleted as the encryption password.
        If cbPassword.Checked Then
            dfPassword.UseSystemPasswordChar = False
        Else
            dfPassword.UseSystemPasswordChar = True
        End If

    End Sub

    ''' <summary>
    ''' Öffnet das entsprechende Handbuch
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                Dim sFileHelp As String = "Handbuch"

                ' Sprache bestimmen
                If ExistFile("Language.ini") Then
                    ' The contents of Language.ini, trimmed and lowercased, form the language
                    ' suffix: a file containing " EN " gives the resource name Handbuch_en.
                    Using oFile As New ReadWrite("Language.ini")
                        sFileHelp = sFileHelp & "_" & oFile.ReadFileToString.Trim.ToLower
                    End Using
                End If

                ' The resource base name is the assembly's simple name, taken from FullName before
                ' the first comma, followed by ".Text".
                Dim oResourceManager As System.Resources.ResourceManager = New System.Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(CType(",", Char))(0) & ".Text", Me.GetType().Assembly)
                Dim obText As Object = oResourceManager.GetObject(sFileHelp)
                Dim sText As String
                ' A missing language-specific manual falls back to the plain Handbuch resource. If
                ' that is missing too, returning False leaves F1 unhandled.
                If obText Is Nothing Then
                    obText = oResourceManager.GetObject("Handbuch")
                    If obText Is Nothing Then
                        Return False
                    Else
                        sText = obText.ToString
                    End If
                Else
                    sText = obText.ToString
                End If

                ' Handbuch öffnen
                Dim oHelp As New TextViewer(oLanguage.Style, sText, oLanguage.CT("Handbuch"), True, True, True)
                ' Bei Bedarf kann hier der Suchtext verändert werden.
                oHelp.SearchText(oLanguage.CT("Submenü Datenimport und Datenexport (Optional)"))
                ' The viewer opens modeless with Show, and returning True marks F1 as handled so
                ' it is not processed further.
                oHelp.Show()
                Return True
            Case Else
                ' Every other key keeps the form's default command-key processing.
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

End Class
