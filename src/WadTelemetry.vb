' Runs a timed benchmark of a database connection and of the local CPU, and shows each result as a
' grid row with status, average, minimum and maximum time. The constructor reads the options,
' decides which tests apply, sizes the progress bar and fills header fields about the database and
' network. pbStart_Click then walks the test list in order on the UI thread: it hands a DB_TEST
' value to a BackgroundWorker and pumps messages until the worker is no longer busy. Completion
' handlers write into the last grid row and advance pbStatus, whose value also drives grid
' scrolling, so each test adds its row just before it starts. Mandelbrot rows start several
' workers at once and use nTasks, nActualTasks, oGlobalTimer and bGlobalBusy to detect the last
' one, and pbProtocol_Click exports the header and grid as semicolon-separated text.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Tests run one after another, except that a single Mandelbrot row runs several workers in
''' parallel.
''' </summary>
Public Class WadTelemetry

    ''' <summary>
    ''' Result of one timed test, already formatted as millisecond text; sMinTime and sMaxTime stay
    ''' empty when a test runs only once, and the completion handler then leaves the min and max
    ''' cells blank.
    ''' </summary>
    Private Structure DB_RESULT
        Dim sAverageTime As String
        Dim sMinTime As String
        Dim sMaxTime As String
    End Structure

    ''' <summary>
    ''' Parameters for one test, passed to a worker through RunWorkerAsync, which boxes a copy of
    ''' the structure, so changes pbStart_Click makes to its scalar fields afterwards don't reach a
    ''' running worker. nRepeat is the number of timed runs, nThread the 1-based task index and
    ''' nMaxThread the task count for Mandelbrot rows, nMode picks Single (0), Double (1) or Decimal
    ''' (2), bBulkInsert selects the transaction script path and bImprovedAccuracy switches timing
    ''' from milliseconds to nanoseconds.
    ''' </summary>
    Private Structure DB_TEST
        Dim tConnection As DB_Connection
        Dim sSql As String
        Dim bResultSet As Boolean
        Dim nRepeat As Integer
        Dim nThread As Integer
        Dim nMaxThread As Integer
        Dim bBulkInsert As Boolean
        Dim nMode As Integer
        Dim bImprovedAccuracy As Boolean
    End Structure

    'Test Parameter
    Private nTests As Integer = 16
    ''' <summary>
    ''' nTests and nShortTests are the progress bar maxima for a full and a reduced run and must
    ''' equal the number of rows each run adds. The base 16 is 4 query rows, 8 test-table rows, 3
    ''' language database rows and the Voxel row; a reduced run has only the first 12, and the
    ''' constructor adds the Mandelbrot rows and subtracts skipped ones.
    ''' </summary>
    Private nShortTests As Integer = 12

    'Parameters
    Private oLanguage As New Language
    ''' <summary>
    ''' If the constructor receives Nothing for the options, this empty dictionary stays, and the
    ''' lookups in pbStart_Click and ProcessCmdKey then fall back to their defaults.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Background of every second grid row, from the ARGB integer in the AlternatingRowsColor
    ''' option or a fixed pale yellow; with no options at all it keeps the default Color value.
    ''' </summary>
    Private oAlternatingRowsColor As Color

    'Datenbank
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Receives Me.tConnection before the language database rows change its data source and type,
    ''' and is assigned back to Me.tConnection after those rows.
    ''' </summary>
    Private tConnection2 As DB_Connection

    'Mehrfache Mandelbrot Threads
    Private nTasks As Integer = 0
    ''' <summary>
    ''' nTasks is the number of Mandelbrot workers started for the current row and nActualTasks
    ''' counts those that have completed; when the two are equal the row is finished.
    ''' </summary>
    Private nActualTasks As Integer = 0
    ''' <summary>
    ''' Runs across a whole Mandelbrot row, from before the first worker starts to the completion of
    ''' the last, so it measures the wall-clock time of the parallel run rather than a sum of worker
    ''' times.
    ''' </summary>
    Private oGlobalTimer As New xxlTimer()
    ''' <summary>
    ''' Set by pbStart_Click after the Mandelbrot workers are started and cleared by the last
    ''' completion; pbStart_Click loops on it with DoEvents until then.
    ''' </summary>
    Private bGlobalBusy As Boolean = False

    'Durchlauf reduziert
    Private bShort As Boolean = False

    ''' <summary>
    ''' When true, the eight rows that create, fill, change and drop tblDbTest are skipped; the
    ''' constructor sets it from its parameter and also when the database file is read-only.
    ''' </summary>
    Private bBlockTestTableCreation As Boolean = False

    ''' <summary>
    ''' This one worker serves every database test in turn, and RunWorkerAsync throws while it is
    ''' busy, which is why each test waits for it before the next starts.
    ''' </summary>
    Private WithEvents bgwTestConnection As New BackgroundWorker
    Private WithEvents bgwTestConnection2 As New BackgroundWorker
    Private WithEvents bgwTestConnection3 As New BackgroundWorker
    Private WithEvents bgwTestConnection4 As New BackgroundWorker
    ''' <summary>
    ''' Runs the Voxel Space rendering test; its DoWork returns a Double average rather than a
    ''' DB_RESULT, so it has its own completion handler.
    ''' </summary>
    Private WithEvents bgwTestVoxcelSpace As New BackgroundWorker

    ''' <summary>
    ''' The Style option is applied before FormChangeLanguage runs. Worked counts: with 8 processors
    ''' nTests becomes 16 + 48 = 64; a read-only database drops it to 56 and nShortTests to 4; a
    ''' missing Language.db3 takes off 3 more, giving 53.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), Optional bBlockTestTableCreation As Boolean = False)
        Me.InitializeComponent()

        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                Me.oLanguage.Style = CInt(oOptions("Style"))
            End If
            If oOptions.ContainsKey("AlternatingRowsColor") Then
                Me.oAlternatingRowsColor = Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
            Else
                Me.oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
            End If
            Me.oOptions = oOptions
        End If

        Me.oLanguage.FormChangeLanguage(Me, "")

        Me.bBlockTestTableCreation = bBlockTestTableCreation
        Dim sFilename As String = ""
        ' The file counts as read-only, blocking the table rows and marking the caption, when this
        ' check returns True.
        If Files.IsFileReadOnly(tConnection.sDataSource, sFilename, True) Then
            Me.bBlockTestTableCreation = True
            Me.Text += " (" + Me.oLanguage.CT("Datenbankdatei schreibgeschützt") + ")"
        End If

        ' A non-empty sFilename after the check blocks the table rows and marks the caption the
        ' same way.
        If Not String.IsNullOrEmpty(sFilename) Then
            Me.bBlockTestTableCreation = True
            Me.Text += " (" + Me.oLanguage.CT("Datenbankdatei schreibgeschützt") + ")"
        End If

        tConnection.bErrorLog = False
        Me.tConnection = tConnection

        ' The five columns are added in a fixed order that every handler relies on by index: cell
        ' 0 test name, 1 status or run count, 2 average, 3 minimum, 4 maximum.
        Using tblDataColumnTest As New DataGridViewTextBoxColumn
            With tblDataColumnTest
                .Name = "colTest"
                .HeaderText = Me.oLanguage.CT("Test")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Me.tblData.Columns.Add(tblDataColumnTest)
            End With
        End Using

        Using tblDataColumnStatus As New DataGridViewTextBoxColumn
            With tblDataColumnStatus
                .Name = "colStatus"
                .HeaderText = Me.oLanguage.CT("Status")
                .Width = 50
                Me.tblData.Columns.Add(tblDataColumnStatus)
            End With
        End Using

        Using tblDataColumnTime As New DataGridViewTextBoxColumn
            With tblDataColumnTime
                .Name = "colTime"
                .HeaderText = Me.oLanguage.CT("Zeit")
                .Width = 70
                Me.tblData.Columns.Add(tblDataColumnTime)
            End With
        End Using

        Using tblDataColumnMin As New DataGridViewTextBoxColumn
            With tblDataColumnMin
                .Name = "colMin"
                .HeaderText = Me.oLanguage.CT("min")
                .Width = 70
                Me.tblData.Columns.Add(tblDataColumnMin)
            End With
        End Using

        Using tblDataColumnMax As New DataGridViewTextBoxColumn
            With tblDataColumnMax
                .Name = "colMax"
                .HeaderText = Me.oLanguage.CT("max")
                .Width = 70
                Me.tblData.Columns.Add(tblDataColumnMax)
            End With
        End Using

        Me.tblData.AlternatingRowsDefaultCellStyle.BackColor = Me.oAlternatingRowsColor

        ' The processor count is appended to lbCPU's existing text; F8 can later append a
        ' journal-mode note to the same label.
        Me.lbCPU.Text += System.Environment.ProcessorCount.ToString

        ' One row is counted for each Mandelbrot row pbStart_Click will run: task counts up to
        ' nMaxCores times three precisions, so 8 × 3 = 24 below four processors and ProcessorCount
        ' × 6 otherwise, for example 36 on six processors.
        If System.Environment.ProcessorCount < 4 Then
            For i As Integer = 1 To 24
                Me.nTests += 1
            Next
        Else
            For i As Integer = 1 To (System.Environment.ProcessorCount * 6)
                Me.nTests += 1
            Next
        End If

        'Zurücksetzen wenn nur Leserechte auf die Datenbankdatei möglich sind
        If Me.bBlockTestTableCreation Then
            ' Both maxima lose the eight test-table rows, because those rows belong to the full
            ' and the reduced run alike.
            Me.nTests -= 8
            Me.nShortTests -= 8
        End If

        'Zurücksetzen wenn die Sprachdatenbank nicht vorhanden ist
        If Not Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, "Language.db3")) Then
            ' Only nTests loses the three language rows, since a reduced run skips them anyway.
            Me.nTests -= 3
        End If

        ' Starts at the full-run count; pbStart_Click sets the maximum again for each run.
        Me.pbStatus.Maximum = Me.nTests

        ' Fills the database, locality and bandwidth fields once, when the form is built.
        Me.InitHeaderData()

    End Sub

    ''' <summary>
    ''' Writes a text report: a title line with computer name, date and time, the four header
    ''' fields, a blank line, then the grid as semicolon-separated rows with the column headers
    ''' first. The suggested file name uses the same computer name, date and time with dashes and
    ''' colons removed.
    ''' </summary>
    Private Sub pbProtocol_Click(sender As Object, e As EventArgs) Handles pbProtocol.Click
        ' The save dialog starts in the error log folder when one is configured.
        If Not String.IsNullOrWhiteSpace(Me.tConnection.sErrorLogPath) Then
            Me.ofdSave.InitialDirectory = Me.tConnection.sErrorLogPath
        End If
        Me.ofdSave.Filter = "Text-Dateien (*.txt,*.csv)|*.txt;*.csv|Alle Dateien (*.*)|*.*"
        Me.ofdSave.FileName = "Telemetry_" + SystemInformation.ComputerName() + "_" + Date2ISODate(Date.Now).Replace("-", "") + "_" + Time2String(Date.Now).Replace(":", "") + ".txt"
        If Me.ofdSave.ShowDialog = DialogResult.OK Then
            Using oFile As New ReadWrite(Me.ofdSave.FileName)
                Dim sFile As String = ""
                sFile = "Telemetry " + SystemInformation.ComputerName() + " " + Date2ISODate(Date.Now) + " " + Time2String(Date.Now)
                sFile += System.Environment.NewLine
                sFile += Me.lbDatabaseType.Text + ": " + Me.dfDatabaseType.Text
                sFile += System.Environment.NewLine
                sFile += Me.lbDatabase.Text + ": " + Me.dfDatabase.Text
                sFile += System.Environment.NewLine
                sFile += Me.lbDatabaseLocal.Text + ": "
                ' Only the checked radio button's text is written as the locality.
                If Me.rbDatabaseLocalYes.Checked Then
                    sFile += Me.rbDatabaseLocalYes.Text
                Else
                    sFile += Me.rbDatabaseLocalNo.Text
                End If
                sFile += System.Environment.NewLine
                sFile += Me.lbNetworkAdapterCurrentBandwidth.Text + ": " + Me.dfNetworkAdapterCurrentBandwidth.Text
                sFile += System.Environment.NewLine + System.Environment.NewLine

                Application.DoEvents()

                'Spaltenüberschriften
                Try
                    ' A cell whose Value is Nothing makes ToString throw; the Catch then ends the
                    ' table at that point and the text built so far is still written below.
                    For nColumn As Integer = 0 To Me.tblData.ColumnCount - 1
                        sFile += Me.tblData.Columns(nColumn).HeaderText
                        If nColumn < Me.tblData.ColumnCount - 1 Then
                            sFile += ";"
                        Else
                            sFile += System.Environment.NewLine
                        End If
                    Next
                    ' Time cells carry an " ms" suffix that is stripped so the columns hold plain
                    ' numbers, for example "2.5 ms" becomes "2.5".
                    For nRow As Integer = 0 To Me.tblData.RowCount - 1
                        For nColumn As Integer = 0 To Me.tblData.ColumnCount - 1
                            sFile += Me.tblData(nColumn, nRow).Value.ToString.Replace(" ms", "")
                            If nColumn < Me.tblData.ColumnCount - 1 Then
                                sFile += ";"
                            Else
                                sFile += System.Environment.NewLine
                            End If
                        Next
                    Next
                Catch

                End Try
                ' The file is written once, from the complete string, and the confirmation appears
                ' after the Using block ends.
                oFile.WriteStringToFile(sFile)
            End Using
            MessageBox.Show(Me.oLanguage.CT("Datei gespeichert!"), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Each test sets fields on oTestCase, adds and names a grid row, starts the worker and loops
    ''' on DoEvents until the worker is no longer busy. Because the completion handlers write the
    ''' last row and increment pbStatus, a row must be added before each start and no two tests may
    ''' overlap. The buttons and options are disabled so no second run or mode change can start
    ''' meanwhile.
    ''' </summary>
    Private Sub pbStart_Click(sender As Object, e As EventArgs) Handles pbStart.Click

        If Me.rbReduced.Checked Then
            Me.bShort = True
        Else
            Me.bShort = False
        End If

        Me.pbStart.Enabled = False
        Me.pbProtocol.Enabled = False
        Me.rbFull.Enabled = False
        Me.rbReduced.Enabled = False
        Me.cbImprovedAccuracy.Enabled = False
        Me.pbStatus.Value = 0
        ' Clearing the rows and resetting pbStatus to 0 keeps row index and progress value in
        ' step, since scrolling uses pbStatus.Value - 1.
        Me.tblData.Rows.Clear()

        Dim oTestCase As New DB_TEST
        ' bBulkInsert is set true only for the transaction row and reset right after it.
        oTestCase.bBulkInsert = False
        If Me.bShort Then
            Me.pbStatus.Maximum = Me.nShortTests
        Else
            Me.pbStatus.Maximum = Me.nTests
        End If

        oTestCase.tConnection = Me.tConnection
        oTestCase.sSql = ""
        oTestCase.bResultSet = False
        ' An empty statement with bResultSet False goes through ExecuteSql, so the 100 runs time
        ' creating a Database on the connection, executing the empty statement and closing it.
        oTestCase.nRepeat = 100
        oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

        Me.tblData.Rows.Add(1)
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Datenbank öffnen und schließen")

        ' Refresh repaints the new row before the worker starts.
        Me.Refresh()
        SleepWithEvents(1)

        ' ReportProgress throws unless WorkerReportsProgress is true, so it is set before each
        ' start.
        Me.bgwTestConnection.WorkerReportsProgress = True
        Me.bgwTestConnection.RunWorkerAsync(oTestCase)

        ' The next test must not start before this loop ends; DoEvents lets the ProgressChanged
        ' and RunWorkerCompleted handlers update the grid meanwhile.
        While (Me.bgwTestConnection.IsBusy)
            Application.DoEvents()
        End While
        Me.Refresh()
        SleepWithEvents(1)

        oTestCase.tConnection = Me.tConnection
        ' The row label describes Test2 as a table that doesn't exist, so these 100 runs time a
        ' query against a missing table.
        oTestCase.sSql = "SELECT * FROM Test2"
        oTestCase.bResultSet = True
        oTestCase.nRepeat = 100
        oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

        Me.tblData.Rows.Add(1)
        ' pbStatus.Value equals the number of finished rows, so Value - 1 is the last finished
        ' row, which becomes the first visible row while the new row appears below it.
        Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
        Me.tblData.ClearSelection()
        Me.Refresh()

        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Datenbankzugriff auf nicht vorhandene Tabelle")

        Me.Refresh()
        SleepWithEvents(1)

        Me.bgwTestConnection.WorkerReportsProgress = True
        Me.bgwTestConnection.RunWorkerAsync(oTestCase)

        While (Me.bgwTestConnection.IsBusy)
            Application.DoEvents()
        End While

        SleepWithEvents(1)

        ' The language id comes from the "language" option and falls back to 2001 when the key is
        ' missing or the value doesn't parse as a Long, so only a numeric value reaches the SQL
        ' text below.
        Dim sIDLanguage As String
        If Me.oOptions.ContainsKey("language") Then
            sIDLanguage = Me.oOptions("language").ToString
        Else
            sIDLanguage = "2001"
        End If
        Dim nIDLanguage As Long
        If Not Long.TryParse(sIDLanguage, nIDLanguage) Then
            sIDLanguage = "2001"
        End If

        'Blöcke mit Substanzen und Benennungen stehen in unterschiedlichen Blöcken je nachdem ob globale oder privaten Tabellen geöffnet wurden!
        Dim sBlocknr As String = "1"
        ' The lowest block number among blocks with an empty block_to replaces the default "1"
        ' only if it parses as a Long; no rows or any other value keeps "1".
        Using xDatabase As New Database(Me.tConnection, "")
            xDatabase.SqlDataSet("Select MIN(blocknr) FROM tblBlock WHERE tblBlock.block_to Is NULL OR tblBlock.block_to = '' ")
            Dim sRowCTL() As String = Nothing
            If xDatabase.DataRowCount > 0 Then
                xDatabase.GetDataRow(sRowCTL, 0)
                Dim nBlocknr As Long
                If Long.TryParse(sRowCTL(0), nBlocknr) Then
                    sBlocknr = sRowCTL(0)
                End If
            End If
        End Using

        oTestCase.tConnection = Me.tConnection
        ' Joins the block's substances, test kinds and selection texts in the chosen language;
        ' sBlocknr and sIDLanguage are inserted as text.
        oTestCase.sSql = "Select * FROM (((((tblBlock LEFT JOIN tblBlocksubst On (tblBlock.blockid = tblBlocksubst.blockid)) LEFT JOIN tblTestsubst On (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
        oTestCase.sSql += "LEFT JOIN tblSubstance On (tblTestsubst.substanceid = tblSubstance.substanceid)) LEFT JOIN tblTestartCat On (tblBlock.testartid =  tblTestartCat.testartid And tblTestartCat.LangId = " + sIDLanguage + ")) "
        oTestCase.sSql += "LEFT JOIN tblSelectionCat On (tblBlock.contactid = tblSelectionCat.catvalue And tblSelectionCat.catid = 11 And tblSelectionCat.LangID = " + sIDLanguage + ")) "
        oTestCase.sSql += "WHERE tblBlock.block_to Is NULL OR tblBlock.block_to = '' And tblBlock.blocknr = " + sBlocknr + " ORDER BY [position]"
        oTestCase.bResultSet = True
        oTestCase.nRepeat = 100
        oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

        Me.tblData.Rows.Add(1)
        Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
        Me.tblData.ClearSelection()
        Me.Refresh()

        ' Replace changes every "1" in the translated label to the block number, so block 7
        ' appears as "Block 7".
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Datenbankzugriff Block 1 mit Substanzen und Benennungen").Replace("1", sBlocknr)

        Me.Refresh()
        SleepWithEvents(1)

        Me.bgwTestConnection.WorkerReportsProgress = True
        Me.bgwTestConnection.RunWorkerAsync(oTestCase)

        While (Me.bgwTestConnection.IsBusy)
            Application.DoEvents()
        End While

        SleepWithEvents(1)

        oTestCase.tConnection = Me.tConnection
        ' Times 100 pattern searches on substance names containing "Chlor".
        oTestCase.sSql = "Select * FROM tblSubstance WHERE substancename Like '%Chlor%'"
        oTestCase.bResultSet = True
        oTestCase.nRepeat = 100
        oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

        Me.tblData.Rows.Add(1)
        Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
        Me.tblData.ClearSelection()
        Me.Refresh()

        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Datenbankzugriff Näherungssuche Substanznamen Chlor")

        Me.Refresh()
        SleepWithEvents(1)

        Me.bgwTestConnection.WorkerReportsProgress = True
        Me.bgwTestConnection.RunWorkerAsync(oTestCase)

        While (Me.bgwTestConnection.IsBusy)
            Application.DoEvents()
        End While

        SleepWithEvents(1)

        ' The eight rows below depend on this order: the table must exist before rows are
        ' inserted, changed and deleted, and it is dropped last.
        If Not Me.bBlockTestTableCreation Then

            oTestCase.tConnection = Me.tConnection
            oTestCase.sSql = "CREATE TABLE tblDbTest (COL1 INTEGER NOT NULL, COL2 VARCHAR(32) NULL)"
            oTestCase.bResultSet = True
            ' Run once, because a second CREATE in the loop would find the table already present.
            oTestCase.nRepeat = 1
            oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

            Me.tblData.Rows.Add(1)
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Datenbank Testtabelle erzeugen")

            Me.Refresh()
            SleepWithEvents(1)

            Me.bgwTestConnection.WorkerReportsProgress = True
            Me.bgwTestConnection.RunWorkerAsync(oTestCase)

            While (Me.bgwTestConnection.IsBusy)
                Application.DoEvents()
            End While

            SleepWithEvents(1)

            oTestCase.tConnection = Me.tConnection
            oTestCase.sSql = "INSERT INTO tblDbTest (COL1, COL2) VALUES (1,'Hello World')"
            oTestCase.bResultSet = True
            ' The 100 runs insert 100 rows, all with COL1 = 1.
            oTestCase.nRepeat = 100
            oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

            Me.tblData.Rows.Add(1)
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Testtabelle Datensatz hinzufügen")

            Me.Refresh()
            SleepWithEvents(1)

            Me.bgwTestConnection.WorkerReportsProgress = True
            Me.bgwTestConnection.RunWorkerAsync(oTestCase)

            While (Me.bgwTestConnection.IsBusy)
                Application.DoEvents()
            End While

            SleepWithEvents(1)

            oTestCase.tConnection = Me.tConnection
            ' Unconditional update, repeated 100 times over every row in the table.
            oTestCase.sSql = "UPDATE tblDbTest SET COL2 = 'Hello World!'"
            oTestCase.bResultSet = True
            oTestCase.nRepeat = 100
            oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

            Me.tblData.Rows.Add(1)
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Testtabelle Datensätze aktualisieren")

            Me.Refresh()
            SleepWithEvents(1)

            Me.bgwTestConnection.WorkerReportsProgress = True
            Me.bgwTestConnection.RunWorkerAsync(oTestCase)

            While (Me.bgwTestConnection.IsBusy)
                Application.DoEvents()
            End While

            SleepWithEvents(1)

            oTestCase.tConnection = Me.tConnection
            ' After the first run every row already holds "Hello World!!!", so the remaining 99
            ' runs match no rows.
            oTestCase.sSql = "UPDATE tblDbTest SET COL2 = 'Hello World!!!' WHERE COL2 = 'Hello World!'"
            oTestCase.bResultSet = True
            oTestCase.nRepeat = 100
            oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

            Me.tblData.Rows.Add(1)
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Testtabelle Datensätze aktualisieren mit Bedingung")

            Me.Refresh()
            SleepWithEvents(1)

            Me.bgwTestConnection.WorkerReportsProgress = True
            Me.bgwTestConnection.RunWorkerAsync(oTestCase)

            While (Me.bgwTestConnection.IsBusy)
                Application.DoEvents()
            End While

            SleepWithEvents(1)

            oTestCase.tConnection = Me.tConnection
            oTestCase.sSql = ""
            ' Builds one text of ten INSERT statements, one per line, for COL1 2 to 11, which
            ' SqlDataSet receives in each of the 100 runs.
            For i As Integer = 2 To 11
                oTestCase.sSql += "INSERT INTO tblDbTest (COL1, COL2) VALUES (" + i.ToString + ",'Hello World');" + System.Environment.NewLine
            Next
            oTestCase.bResultSet = True
            oTestCase.nRepeat = 100
            oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

            Me.tblData.Rows.Add(1)
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Testtabelle Datensatzblöcke hinzufügen")

            Me.Refresh()
            SleepWithEvents(1)

            Me.bgwTestConnection.WorkerReportsProgress = True
            Me.bgwTestConnection.RunWorkerAsync(oTestCase)

            While (Me.bgwTestConnection.IsBusy)
                Application.DoEvents()
            End While

            SleepWithEvents(1)

            ' sSql is not assigned here: this row reuses the ten-insert script from the previous
            ' row and only switches bBulkInsert, so DoWork sends it through
            ' UpdateDatabaseScriptFast2 with bTransaction set.
            oTestCase.tConnection = Me.tConnection
            oTestCase.nRepeat = 100
            oTestCase.bBulkInsert = True
            oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

            Me.tblData.Rows.Add(1)
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Testtabelle Datensatzblöcke hinzufügen (Transaction)")

            Me.Refresh()
            SleepWithEvents(1)

            Me.bgwTestConnection.WorkerReportsProgress = True
            Me.bgwTestConnection.RunWorkerAsync(oTestCase)

            While (Me.bgwTestConnection.IsBusy)
                Application.DoEvents()
            End While

            SleepWithEvents(1)
            ' Reset so the following rows take the normal path in DoWork again.
            oTestCase.bBulkInsert = False

            oTestCase.tConnection = Me.tConnection
            ' Run once; removes the rows with COL1 6 to 11 that the two block rows added.
            oTestCase.sSql = "DELETE FROM tblDbTest WHERE COL1 > 5"
            oTestCase.bResultSet = True
            oTestCase.nRepeat = 1
            oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

            Me.tblData.Rows.Add(1)
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Testtabelle Datensätze löschen")

            Me.Refresh()
            SleepWithEvents(1)

            Me.bgwTestConnection.WorkerReportsProgress = True
            Me.bgwTestConnection.RunWorkerAsync(oTestCase)

            While (Me.bgwTestConnection.IsBusy)
                Application.DoEvents()
            End While

            SleepWithEvents(1)

            oTestCase.tConnection = Me.tConnection
            ' Run once, since the table no longer exists after the first DROP.
            oTestCase.sSql = "DROP TABLE tblDbTest"
            oTestCase.bResultSet = True
            oTestCase.nRepeat = 1
            oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

            Me.tblData.Rows.Add(1)
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Datenbank Testtabelle entfernen")

            Me.Refresh()
            SleepWithEvents(1)

            Me.bgwTestConnection.WorkerReportsProgress = True
            Me.bgwTestConnection.RunWorkerAsync(oTestCase)

            While (Me.bgwTestConnection.IsBusy)
                Application.DoEvents()
            End While
        End If

        ' The language, Voxel Space and Mandelbrot rows run only in a full run, matching the 12
        ' rows counted in nShortTests.
        If Not Me.bShort Then
            SleepWithEvents(1)

            ' Me.tConnection is assigned to tConnection2 before its data source and type are
            ' changed for the language database.
            Me.tConnection2 = Me.tConnection
            'Sprachbanktests
            If Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, "Language.db3")) Then

                ' Language.db3 in the base directory is opened as SQLite for three rows; when the
                ' file is missing they are skipped, which the constructor already subtracted from
                ' nTests.
                Me.tConnection.sDataSource = Path.Combine(Directorys.GetBaseDirectory, "Language.db3")
                Me.tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE

                oTestCase.tConnection = Me.tConnection
                oTestCase.sSql = ""
                ' Same empty-statement open-and-close timing as the first row, now against the
                ' language database.
                oTestCase.bResultSet = False
                oTestCase.nRepeat = 100
                oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

                Me.tblData.Rows.Add(1)
                Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
                Me.tblData.ClearSelection()
                Me.Refresh()

                Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Sprachdatenbank öffnen und schließen")

                Me.bgwTestConnection.WorkerReportsProgress = True
                Me.bgwTestConnection.RunWorkerAsync(oTestCase)

                While (Me.bgwTestConnection.IsBusy)
                    Application.DoEvents()
                End While
                Me.Refresh()
                SleepWithEvents(1)

                oTestCase.tConnection = Me.tConnection
                ' Times 100 loads of every text row for one language from the LANGUAGES table.
                oTestCase.sSql = "SELECT [LANGUAGE], [CONTROL], [TEXT], TEXT_ALIGN, TOOL_TIP_TEXT, FONT_NAME, FONT_SIZE, FONT_STYLE, DRAWING_POINT, DRAWING_SIZE,  SHOW_HELP, HELP_STRING, HELP_NAMESPACE, HELP_NAVIGATOR, HELP_KEYWORD FROM LANGUAGES WHERE [LANGUAGE] ='Deutsch'"
                oTestCase.bResultSet = True
                oTestCase.nRepeat = 100
                oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

                Me.tblData.Rows.Add(1)
                Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
                Me.tblData.ClearSelection()
                Me.Refresh()

                Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Sprachdatenbank Sprache laden")

                Me.bgwTestConnection.WorkerReportsProgress = True
                Me.bgwTestConnection.RunWorkerAsync(oTestCase)

                While (Me.bgwTestConnection.IsBusy)
                    Application.DoEvents()
                End While
                Me.Refresh()
                SleepWithEvents(1)

                oTestCase.tConnection = Me.tConnection
                ' Times 100 lookups of one replacement text by control key and language.
                oTestCase.sSql = "SELECT REPLACEMENT FROM LANGUAGE_REPLACEMENTS WHERE CONTROL = 'ab5a765d5e3252ac61f5ead9a7fd4054' AND LANGUAGE = 'Deutsch'"
                oTestCase.bResultSet = True
                oTestCase.nRepeat = 100
                oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

                Me.tblData.Rows.Add(1)
                Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
                Me.tblData.ClearSelection()
                Me.Refresh()

                Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Sprachdatenbank Übersetzungstext finden und laden")

                Me.bgwTestConnection.WorkerReportsProgress = True
                Me.bgwTestConnection.RunWorkerAsync(oTestCase)

                While (Me.bgwTestConnection.IsBusy)
                    Application.DoEvents()
                End While
                Me.Refresh()
                SleepWithEvents(1)
            End If

            'Vorhergehende Datenbank wieder laden
            Me.tConnection = Me.tConnection2

            'Voxel Space
            oTestCase.tConnection = Me.tConnection
            ' The Voxel test reads only nRepeat and bImprovedAccuracy from oTestCase; the
            ' connection is not used by it.
            oTestCase.sSql = ""
            oTestCase.bResultSet = True
            oTestCase.nRepeat = 100
            oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

            Me.tblData.Rows.Add(1)
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Voxel Space Test")

            Me.Refresh()
            SleepWithEvents(1)

            Me.bgwTestVoxcelSpace.WorkerReportsProgress = True
            Me.bgwTestVoxcelSpace.RunWorkerAsync(oTestCase)

            While (Me.bgwTestVoxcelSpace.IsBusy)
                Application.DoEvents()
            End While
            SleepWithEvents(1)

            'Mandelbrot
            Dim nMaxCores As Integer
            ' The largest task count is 8 below four processors and twice the processor count
            ' otherwise, matching the rows the constructor added to nTests.
            If System.Environment.ProcessorCount < 4 Then
                nMaxCores = 8
            Else
                nMaxCores = System.Environment.ProcessorCount * 2
            End If

            'Single, Double, Decimal
            For nTask As Integer = 1 To nMaxCores
                ' For each task count from 1 to nMaxCores, three rows run with Single, Double and
                ' Decimal precision, so 8 task counts give 24 rows.
                For nMode As Integer = 0 To 2

                    oTestCase.tConnection = Me.tConnection
                    oTestCase.sSql = ""
                    oTestCase.bResultSet = True
                    ' The Mandelbrot workers don't read nRepeat; each row is timed once as a whole
                    ' by oGlobalTimer.
                    oTestCase.nRepeat = 1
                    oTestCase.bImprovedAccuracy = Me.cbImprovedAccuracy.Checked

                    Me.tblData.Rows.Add(1)
                    Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
                    Me.tblData.ClearSelection()
                    Me.Refresh()

                    Select Case nMode
                        Case 0
                            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Mandelbrot Test 32-Bit Single") + " " + nTask.ToString + " Tasks"
                            oTestCase.nMode = 0
                        Case 1
                            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Mandelbrot Test 64-Bit Double") + " " + nTask.ToString + " Tasks"
                            oTestCase.nMode = 1
                        Case 2
                            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(0).Value = Me.oLanguage.CT("Mandelbrot Test 128 Bit Decimal") + " " + nTask.ToString + " Tasks"
                            oTestCase.nMode = 2
                    End Select
                    Me.Refresh()
                    SleepWithEvents(1)

                    ' The status cell shows "1" while the workers run, since they report no
                    ' progress.
                    Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(1).Value = "1"
                    Me.Refresh()
                    SleepWithEvents(1)

                    ' A fresh timer and counters for each row, set before any of its workers
                    ' starts.
                    Me.oGlobalTimer = New xxlTimer
                    Me.oGlobalTimer.Start()
                    Me.nTasks = nTask
                    Me.nActualTasks = 0

                    oTestCase.nMaxThread = nTask

                    ' Each RunWorkerAsync boxes a copy of oTestCase, so each worker keeps the
                    ' nThread it was started with while the loop changes it; with 4 tasks the
                    ' workers get nThread 1, 2, 3 and 4, all with nMaxThread 4.
                    For i As Integer = 1 To nTask
                        oTestCase.nThread = i

                        Using oWorker As New BackgroundWorker()
                            AddHandler oWorker.DoWork, AddressOf oWorker_DoWork
                            AddHandler oWorker.RunWorkerCompleted, AddressOf oWorker_RunWorkerCompleted
                            oWorker.RunWorkerAsync(oTestCase)
                        End Using

                    Next

                    ' Completion events are posted to this UI thread and run only while messages
                    ' are pumped, which first happens in the loop below, so setting the flag here
                    ' cannot miss the last completion.
                    bGlobalBusy = True
                    While (Me.bGlobalBusy)
                        Application.DoEvents()
                    End While

                    SleepWithEvents(1)
                Next
            Next
        End If

        ' Re-enabled only after the last row, so the export can't run on a half-filled grid.
        Me.pbStart.Enabled = True
        Me.pbProtocol.Enabled = True
        Me.rbFull.Enabled = True
        Me.rbReduced.Enabled = True
        Me.cbImprovedAccuracy.Enabled = True
        MessageBox.Show(Me.oLanguage.CT("Telemetrietest abgeschlossen!"), Me.oLanguage.CT("Telemetrie"), MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Times nRepeat runs of one test, each with a new Database object that is closed afterwards,
    ''' and returns a DB_RESULT. In nanosecond mode the totals are converted to milliseconds with
    ''' three decimals; otherwise millisecond readings are averaged. For 100 runs totalling
    ''' 250,000,000 ns the average is 250,000,000 / 1,000,000 / 100 = 2.5 ms.
    ''' </summary>
    Private Sub bgwTestConnection_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwTestConnection.DoWork, bgwTestConnection2.DoWork, bgwTestConnection3.DoWork, bgwTestConnection4.DoWork
        Dim oCase As DB_TEST = CType(e.Argument, DB_TEST)

        Dim nDuration As Long
        Dim nMin As Long
        Dim nMax As Long

        Dim oResult As DB_RESULT

        For nIndex As Integer = 1 To oCase.nRepeat
            ' The run number is reported as the progress value and the handler shows it in the
            ' status cell, so a 100-run test counts 1 to 100.
            Me.bgwTestConnection.ReportProgress(nIndex)

            Dim oTimer As New xxlTimer
            oTimer.Start()

            ' The bulk path sets bTransaction around UpdateDatabaseScriptFast2; every other test
            ' uses SqlDataSet when bResultSet is set and ExecuteSql otherwise.
            If oCase.bBulkInsert Then
                Using xDatabase As New Database(oCase.tConnection, "")
                    oCase.tConnection.bTransaction = True
                    xDatabase.UpdateDatabaseScriptFast2(oCase.sSql, False)
                    oCase.tConnection.bTransaction = False
                    xDatabase.CloseConnection()
                End Using
            Else
                Using xDatabase As New Database(oCase.tConnection, "")
                    If oCase.bResultSet Then
                        xDatabase.SqlDataSet(oCase.sSql)
                    Else
                        xDatabase.ExecuteSql(oCase.sSql)
                    End If
                    xDatabase.CloseConnection()
                End Using
            End If

            ' Only the work between Start and Stop counts; the ReportProgress call before Start is
            ' not timed.
            oTimer.Stop()
            If oCase.bImprovedAccuracy Then
                ' An nMin of 0 means no reading yet, so the first reading seeds it and later
                ' readings only lower it; nMax starts at 0 and only rises.
                If nMin = 0 Then
                    nMin = oTimer.TimerResultNanoseconds
                End If
                If nMin > oTimer.TimerResultNanoseconds Then
                    nMin = oTimer.TimerResultNanoseconds
                End If
                If nMax < oTimer.TimerResultNanoseconds Then
                    nMax = oTimer.TimerResultNanoseconds
                End If
                nDuration += oTimer.TimerResultNanoseconds
            Else
                If nMin = 0 Then
                    nMin = oTimer.TimerResultMilliseconds
                End If
                If nMin > oTimer.TimerResultMilliseconds Then
                    nMin = oTimer.TimerResultMilliseconds
                End If
                If nMax < oTimer.TimerResultMilliseconds Then
                    nMax = oTimer.TimerResultMilliseconds
                End If
                nDuration += oTimer.TimerResultMilliseconds
            End If
        Next

        If oCase.bImprovedAccuracy Then
            ' Rounded to three decimals, so 1,234,567 ns over one run gives 1.235 ms.
            oResult.sAverageTime = Math.Round(nDuration / 1000000 / oCase.nRepeat, 3).ToString
        Else
            ' Millisecond totals divide as Double, so 250 ms over 100 runs gives 2.5 and the
            ' average can have decimals without improved accuracy.
            oResult.sAverageTime = (nDuration / oCase.nRepeat).ToString
        End If

        ' With a single run the min and max would equal the average, so they are left empty and
        ' shown blank.
        If oCase.nRepeat > 1 Then
            If oCase.bImprovedAccuracy Then
                oResult.sMinTime = Math.Round(nMin / 1000000, 3).ToString
                oResult.sMaxTime = Math.Round(nMax / 1000000, 3).ToString
            Else
                oResult.sMinTime = nMin.ToString
                oResult.sMaxTime = nMax.ToString
            End If
        Else
            oResult.sMinTime = ""
            oResult.sMaxTime = ""
        End If

        e.Result = oResult
    End Sub

    ''' <summary>
    ''' Shows the reported run number in the status cell of the last row, the one the current test
    ''' added.
    ''' </summary>
    Private Sub bgwTestConnection_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwTestConnection.ProgressChanged, bgwTestConnection2.ProgressChanged, bgwTestConnection3.ProgressChanged, bgwTestConnection4.ProgressChanged
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(1).Value = e.ProgressPercentage.ToString
    End Sub

    ''' <summary>
    ''' Marks the last row done, writes average, min and max with an " ms" suffix, and advances
    ''' pbStatus, which also moves the grid's first visible row; pbProtocol_Click strips that suffix
    ''' again when exporting.
    ''' </summary>
    Private Sub bgwTestConnection_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwTestConnection.RunWorkerCompleted, bgwTestConnection2.RunWorkerCompleted, bgwTestConnection3.RunWorkerCompleted, bgwTestConnection4.RunWorkerCompleted
        Dim oResult As DB_RESULT = CType(e.Result, DB_RESULT)
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(1).Value = Me.oLanguage.CT("fertig")
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(2).Value = oResult.sAverageTime + " ms"
        If Not String.IsNullOrWhiteSpace(oResult.sMinTime) Then
            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(3).Value = oResult.sMinTime + " ms"
        Else
            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(3).Value = ""
        End If
        If Not String.IsNullOrWhiteSpace(oResult.sMaxTime) Then
            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(4).Value = oResult.sMaxTime + " ms"
        Else
            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(4).Value = ""
        End If
        Me.pbStatus.Value += 1
        Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
        Me.tblData.ClearSelection()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Renders nRepeat frames and returns the average frame time in milliseconds as a Double; the
    ''' map files load before the loop, so only the camera move, the frame rendering and a BMP
    ''' encode are timed.
    ''' </summary>
    Private Sub bgwTestVoxcelSpace_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwTestVoxcelSpace.DoWork
        Dim oCase As DB_TEST = CType(e.Argument, DB_TEST)

        Dim nDuration As Long

        Using oVoxelTestSpace As New Voxelspace

            oVoxelTestSpace.Camera.X = 512
            oVoxelTestSpace.Camera.Y = 782
            oVoxelTestSpace.Camera.Height = 800
            oVoxelTestSpace.Camera.Angle = 0
            oVoxelTestSpace.Camera.Tilt = 30
            oVoxelTestSpace.OutputHeight = 213
            oVoxelTestSpace.OutputWidth = 704

            oVoxelTestSpace.LoadMapFiles()

            For nIndex As Integer = 1 To oCase.nRepeat
                Me.bgwTestVoxcelSpace.ReportProgress(nIndex)

                Dim oTimer As New xxlTimer
                oTimer.Start()

                ' Each frame moves the camera 6 units along its angle; with Angle 0, Sin is 0 and
                ' Cos is 1, so X stays 512 and Y goes 782, 776, 770 and so on, reaching 182 after
                ' 100 frames.
                oVoxelTestSpace.Camera.X = Convert.ToInt32(oVoxelTestSpace.Camera.X - 6 * Math.Sin(oVoxelTestSpace.Camera.Angle))
                oVoxelTestSpace.Camera.Y = Convert.ToInt32(oVoxelTestSpace.Camera.Y - 6 * Math.Cos(oVoxelTestSpace.Camera.Angle))

                Dim bmp As Image = oVoxelTestSpace.Update()

                ' Encoding each frame as BMP into a throwaway stream adds the conversion cost to
                ' every timing; the image is disposed after use.
                Using aMemStream As New MemoryStream()
                    bmp.Save(aMemStream, ImageFormat.Bmp)
                End Using
                bmp.Dispose()

                oTimer.Stop()
                If oCase.bImprovedAccuracy Then
                    nDuration += oTimer.TimerResultNanoseconds
                Else
                    nDuration += oTimer.TimerResultMilliseconds
                End If
            Next
        End Using

        ' Same conversion as the database test, so 500,000,000 ns over 100 frames gives 5 ms.
        If oCase.bImprovedAccuracy Then
            e.Result = Math.Round(nDuration / 1000000 / oCase.nRepeat, 3)
        Else
            e.Result = nDuration / oCase.nRepeat
        End If
    End Sub

    Private Sub bgwTestVoxcelSpace_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwTestVoxcelSpace.ProgressChanged
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(1).Value = e.ProgressPercentage.ToString
    End Sub

    ''' <summary>
    ''' Voxel rows have no min or max, so those cells are blanked; e.Result is the Double from
    ''' DoWork.
    ''' </summary>
    Private Sub bgwTestVoxcelSpace_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwTestVoxcelSpace.RunWorkerCompleted
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(1).Value = Me.oLanguage.CT("fertig")
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(2).Value = e.Result.ToString + " ms"
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(3).Value = ""
        Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(4).Value = ""
        Me.pbStatus.Value += 1
        Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
        Me.tblData.ClearSelection()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Renders a 1024 × 768 Mandelbrot image, passing the task count and this worker's 1-based
    ''' index, at the precision chosen by nMode; any nMode other than 0 or 1 uses Precision.REAL.
    ''' </summary>
    Private Sub oWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim oCase As DB_TEST = CType(e.Argument, DB_TEST)
        Dim oWadMandelbrot As New Mandelbrot
        Dim oImage As Image
        If oCase.nMode = 0 Then
            oImage = oWadMandelbrot.Mandel(1024, 768, oCase.nMaxThread, oCase.nThread, Mandelbrot.Precision.SINGLE)
        ElseIf oCase.nMode = 1 Then
            oImage = oWadMandelbrot.Mandel(1024, 768, oCase.nMaxThread, oCase.nThread, Mandelbrot.Precision.DOUBLE)
        Else
            oImage = oWadMandelbrot.Mandel(1024, 768, oCase.nMaxThread, oCase.nThread, Mandelbrot.Precision.REAL)
        End If
        e.Result = oImage
    End Sub

    ''' <summary>
    ''' Runs on the UI thread for each Mandelbrot worker: it disposes the returned image, counts the
    ''' completion and, only for the last of nTasks, stops oGlobalTimer, fills the row, advances
    ''' pbStatus and clears bGlobalBusy to release pbStart_Click. A worker that failed still counts,
    ''' so the row completes even when e.Error is set.
    ''' </summary>
    Private Sub oWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error Is Nothing AndAlso TypeOf e.Result Is Image Then
            DirectCast(e.Result, Image).Dispose()
        End If
        Me.nActualTasks += 1
        If Me.nActualTasks = Me.nTasks Then
            Me.oGlobalTimer.Stop()
            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(1).Value = Me.oLanguage.CT("fertig")
            If Me.cbImprovedAccuracy.Checked Then
                ' The time is the wall-clock span of all tasks, so 3,456,789 ns is shown as 3.457
                ' ms.
                Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(2).Value = Math.Round(Me.oGlobalTimer.TimerResultNanoseconds / 1000000, 3) & " ms"
            Else
                Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(2).Value = Me.oGlobalTimer.TimerResultMilliseconds & " ms"
            End If

            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(3).Value = ""
            Me.tblData.Rows(Me.tblData.RowCount - 1).Cells(4).Value = ""
            Me.pbStatus.Value += 1
            Me.tblData.FirstDisplayedScrollingRowIndex = Me.pbStatus.Value - 1
            Me.tblData.ClearSelection()
            Me.Refresh()
            Me.bGlobalBusy = False
        End If
    End Sub

    'Tasturkürzel
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Handled keys reach the final Return True so the controls don't receive them; Home, End
        ' and Enter depend on Boolean options, and a missing key or a value that can't convert
        ' throws and hands the key to the base class instead.
        Select Case keyData
            Case Keys.F1
                ' F1 points hpHelp at the telemetry topic in the help file for this form.
                Me.hpHelp.SetHelpKeyword(Me, GetHelpIndex("HELP_Telemetry"))
                Me.hpHelp.HelpNamespace = GetHelpFile()
                Me.hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Case Keys.F7
                ' F7 can only switch to the reduced run, never back; the next start reads
                ' rbReduced.
                If Not Me.bShort Then
                    Me.bShort = True
                    Me.rbReduced.Checked = True
                End If

            Case Keys.F8
                ' F8 applies only to SQLite connections; the marker text in lbCPU keeps it from
                ' being added twice, and the setting is stored in sExpandConnectionString.
                If Me.tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then
                    If Me.lbCPU.Text.IndexOf("Journal Mode=Off") < 0 Then
                        Me.lbCPU.Text += " Journal Mode=Off"
                        Me.tConnection.sExpandConnectionString = "Journal Mode=Off"
                    End If
                End If

            Case Keys.F12
                Using Dialog As New SaveFileDialog
                    Dialog.Title = Me.Text + " " + Me.oLanguage.CT("als Bild speichern")
                    Dialog.Filter = "PNG (*.png)|*.png"
                    Dialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") + "_" + (Date2ISODate(Now)).Replace("-", "") + ".png"
                    If Not String.IsNullOrWhiteSpace(Me.tConnection.sErrorLogPath) Then
                        Dialog.InitialDirectory = Me.tConnection.sErrorLogPath
                    Else
                        Dialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If

                    ' The form is drawn into the bitmap before the dialog opens, so the saved
                    ' image shows the form without the dialog over it.
                    Using b As New Bitmap(Me.Width, Me.Height)
                        Dim r = New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(b, r)

                        If Dialog.ShowDialog = DialogResult.OK Then
                            b.Save(Dialog.FileName, ImageFormat.Png)
                        End If
                    End Using
                End Using

            Case Keys.Home
                Try
                    ' The option value is an Object converted to Boolean here; a missing key
                    ' throws and falls through to the Catch.
                    If oOptions("Home") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If oOptions("Ende") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.Enter
                Try
                    If oOptions("TabReturn") Then
                        SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Fills the database version, type name, local-or-network choice and network bandwidth fields;
    ''' the version and locality, the type name and the bandwidth each sit in their own Try, so a
    ''' failure in one part leaves only that part unset.
    ''' </summary>
    Private Sub InitHeaderData()
        Dim sDatabase As String

        Try
            Using xDatabase As New Database(Me.tConnection, "")
                Me.dfDatabase.Text = xDatabase.GetDBVersion()

                sDatabase = ""
                ' File-based types use the data source path directly; SQL Server, SQLite and
                ' Access ask the database for its files and take the entry whose first element is
                ' "rows" in any letter case, the last one if several match; other types leave
                ' sDatabase empty.
                Select Case Me.tConnection.nDatabaseTypeIndex
                    Case DB_Connection.eDatabaseType.DB_FIREBIRD, DB_Connection.eDatabaseType.DB_EXCEL, DB_Connection.eDatabaseType.DB_DBASE, DB_Connection.eDatabaseType.DB_TEXT, DB_Connection.eDatabaseType.DB_HTML, DB_Connection.eDatabaseType.DB_FOXPRO
                        sDatabase = Me.tConnection.sDataSource
                        Exit Select
                    Case DB_Connection.eDatabaseType.DB_SQL_SERVER, DB_Connection.eDatabaseType.DB_SQLITE, DB_Connection.eDatabaseType.DB_ACCESS
                        Dim oFiles As List(Of Object) = xDatabase.GetDatabaseFiles()
                        For Each aFile As String() In oFiles
                            If aFile(0).ToLower = "rows" Then
                                sDatabase = aFile(1)
                            End If
                        Next
                        Exit Select
                End Select

                ' A UNC path marks the database as not local; the drive type check below can still
                ' override that choice.
                If sDatabase.Trim.StartsWith("\\") Then
                    Me.rbDatabaseLocalNo.Checked = True
                    Me.rbDatabaseLocalYes.Checked = False
                End If
                ' Fixed, removable and RAM drives count as local and network drives as not local;
                ' any other drive type leaves the radio buttons as they are.
                Select Case Directorys.GetDriveType(Files.GetFileDirectory(sDatabase))
                    Case IO.DriveType.Fixed
                        Me.rbDatabaseLocalNo.Checked = False
                        Me.rbDatabaseLocalYes.Checked = True
                    Case IO.DriveType.Removable
                        Me.rbDatabaseLocalNo.Checked = False
                        Me.rbDatabaseLocalYes.Checked = True
                    Case IO.DriveType.Network
                        Me.rbDatabaseLocalNo.Checked = True
                        Me.rbDatabaseLocalYes.Checked = False
                    Case IO.DriveType.Ram
                        Me.rbDatabaseLocalNo.Checked = False
                        Me.rbDatabaseLocalYes.Checked = True
                End Select

            End Using
        Catch
            'Datenbank nicht erreichbar
        End Try

        Try
            Select Case Me.tConnection.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_ACCESS
                    Me.dfDatabaseType.Text = "Access"
                Case DB_Connection.eDatabaseType.DB_MYSQL
                    Me.dfDatabaseType.Text = "MySQL"
                Case DB_Connection.eDatabaseType.DB_ORACLE
                    Me.dfDatabaseType.Text = "Oracle"
                Case DB_Connection.eDatabaseType.DB_POSTGRESQL
                    Me.dfDatabaseType.Text = "PostgreSQL"
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    Me.dfDatabaseType.Text = "SQL Server"
                Case DB_Connection.eDatabaseType.DB_SQLITE
                    Me.dfDatabaseType.Text = "SQLite"
                Case DB_Connection.eDatabaseType.DB_DB2
                    Me.dfDatabaseType.Text = "DB2"
                Case DB_Connection.eDatabaseType.DB_FIREBIRD
                    Me.dfDatabaseType.Text = "Firebird"
                Case DB_Connection.eDatabaseType.DB_ODBC
                    ' For ODBC the underlying type gives the label and the DSN, when set, is
                    ' appended in parentheses, for example "ODBC MySQL (MyDsn)".
                    Select Case Me.tConnection.nODBCDatabaseTypeIndex
                        Case DB_Connection.eDatabaseType.DB_ACCESS
                            Me.dfDatabaseType.Text = "ODBC Access"
                        Case DB_Connection.eDatabaseType.DB_MYSQL
                            Me.dfDatabaseType.Text = "ODBC MySQL"
                        Case DB_Connection.eDatabaseType.DB_ORACLE
                            Me.dfDatabaseType.Text = "ODBC Oracle"
                        Case DB_Connection.eDatabaseType.DB_POSTGRESQL
                            Me.dfDatabaseType.Text = "ODBC PostgreSQL"
                        Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                            Me.dfDatabaseType.Text = "ODBC SQL Server"
                        Case DB_Connection.eDatabaseType.DB_SQLITE
                            Me.dfDatabaseType.Text = "ODBC MSQLite"
                        Case DB_Connection.eDatabaseType.DB_DB2
                            Me.dfDatabaseType.Text = "ODBC DB2"
                        Case DB_Connection.eDatabaseType.DB_FIREBIRD
                            Me.dfDatabaseType.Text = "ODBC Firebird"
                    End Select
                    Try
                        If Not String.IsNullOrWhiteSpace(Me.tConnection.sDSN) Then
                            Me.dfDatabaseType.Text += " (" + Me.tConnection.sDSN + ")"
                        End If
                    Catch
                    End Try
            End Select
        Catch
        End Try

        Try
            Dim oPerfomance As New PerformanceCounter
            Dim nBandwidth As Integer = 0
            ' Takes the first adapter reporting a non-zero current bandwidth; when all report 0
            ' the field shows the last adapter's value, and a failed reading shows DiskSize(0).
            For Each sAdapterName As String In Functions.GetNetworkAdapterNames()
                Functions.InitPerformanceCounter(oPerfomance, "Network Interface", "Current Bandwidth", sAdapterName)
                Try
                    nBandwidth = Convert.ToInt32(oPerfomance.NextValue)
                    Me.dfNetworkAdapterCurrentBandwidth.Text = DiskSize(Convert.ToUInt32(nBandwidth))
                    If nBandwidth > 0 Then
                        Exit For
                    End If
                Catch
                    nBandwidth = 0
                    Me.dfNetworkAdapterCurrentBandwidth.Text = DiskSize(0)
                End Try
            Next
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The lbReduced note is visible exactly when the full run is not selected.
    ''' </summary>
    Private Sub rbFull_CheckedChanged(sender As Object, e As EventArgs) Handles rbFull.CheckedChanged
        If Me.rbFull.Checked Then
            Me.lbReduced.Visible = False
        Else
            Me.lbReduced.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Cell tooltips are shown only while the grid has focus.
    ''' </summary>
    Private Sub tblData_GotFocus(sender As Object, e As EventArgs) Handles tblData.GotFocus
        Me.tblData.ShowCellToolTips = True
    End Sub

    Private Sub tblData_LostFocus(sender As Object, e As EventArgs) Handles tblData.LostFocus
        Me.tblData.ShowCellToolTips = False
    End Sub

    ''' <summary>
    ''' Disposes the language object created with the form.
    ''' </summary>
    Private Sub WadTelemetry_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Not Me.oLanguage Is Nothing Then
            Me.oLanguage.Dispose()
        End If
    End Sub

End Class
