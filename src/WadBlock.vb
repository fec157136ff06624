''' <summary>
''' Lets the user build and edit the patch test plan of one case: blocks are chosen from a list
''' filtered by a test date, written to tblPatchTest at once, and given per-block test dates. Load
''' fills dicBlockDate with every block's validity range, bounds and sets dtpDateOfTest from the
''' case's consultation date, lists the blocks valid on that date in tblBlock, and lists the case's
''' planned blocks in tblBlockPatient. AddBlock and the tblPatchTest branch of DeleteBlock write
''' immediately and push the inverse statement onto oDbCancel, which Cancel replays newest first.
''' Save writes changed per-row dates and then sets the case status to 'N'. Entries in oOptions
''' switch logging ("HFG"), the case table ("NORVIVEX") and hotkey behaviour.
''' </summary>
Public Class WadBlock
    ''' <summary>
    ''' Supplies the translated captions through CT and translates the form in the constructor;
    ''' WadBlock_Disposed disposes it.
    ''' </summary>
    Private oLanguage As Language = New Language
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Created in the constructor on the same connection; whenever the "HFG" option is true, each
    ''' write is logged together with the rows it is about to change.
    ''' </summary>
    Private oLogging As WadLogging

    ''' <summary>
    ''' Case id concatenated unquoted into every SQL statement; the constructor replaces a blank id
    ''' with "-99" so that text such as "fallid = " never becomes incomplete SQL.
    ''' </summary>
    Private sCase As String = ""
    ''' <summary>
    ''' LangID used in every tblTestartCat and tblReactionCat join; Load sets it from the "language"
    ''' option or falls back to "2001".
    ''' </summary>
    Private sLanguageId As String
    ''' <summary>
    ''' Back colour of every second row in both grids; Load sets it from the "AlternatingRowsColor"
    ''' option or to a light yellow.
    ''' </summary>
    Private oAlternatingRowsColor As System.Drawing.Color
    ''' <summary>
    ''' Stays this empty dictionary when the constructor gets Nothing, so the ContainsKey checks
    ''' elsewhere never meet a null reference; the keys read are Style, AlternatingRowsColor,
    ''' language, NORVIVEX, ErrorDate, ExamdateAsTestdate, HFG, Home, Ende and TabReturn.
    ''' </summary>
    Private oOptions As Dictionary(Of String, Object) = New Dictionary(Of String, Object)        'Wird für die Speicherung von Einstellungen verwendet
    ''' <summary>
    ''' Inverse SQL for each immediate write, run by CancelData from last to first; e.g. adding
    ''' block 17 and then deleting it leaves [DELETE 17, INSERT 17], and undoing runs the INSERT and
    ''' then the DELETE, so no row for 17 remains.
    ''' </summary>
    Private oDbCancel As List(Of String) = New List(Of String)
    ''' <summary>
    ''' SaveData executes every entry before the date updates; no method in this file adds to it.
    ''' </summary>
    Private oDbSave As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Replaces the picker date in PopulateDateOfConsultation when the "ExamdateAsTestdate" option
    ''' is true.
    ''' </summary>
    Private dtConsultation As Date
    ''' <summary>
    ''' Selects tblCaseNorvivex rather than tblCaseALDATRA for the consultation date and status, and
    ''' changes a few captions.
    ''' </summary>
    Private bNorvivex As Boolean = False
    ''' <summary>
    ''' Each value is "from|to" as read from tblBlock; an empty part means no bound on that side,
    ''' which is how EditingControlShowing and pbSetDateOfTest read it.
    ''' </summary>
    Private dicBlockDate As Dictionary(Of String, String) = New Dictionary(Of String, String)    'Blocknr - Date-Bereich der vom Block abgedeckt wird

    ''' <summary>
    ''' Konstruktor dieses Formulares
    ''' </summary>
    ''' <param name="tConnection">Datenbank-Connection</param>
    ''' <param name="sCase">Fallid</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal oOptions As Dictionary(Of String, Object), ByVal dtConsultation As Date)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' With no options the empty dictionary from the field initialiser is kept.
        If (Not oOptions Is Nothing) Then
            If (oOptions.ContainsKey("Style")) Then
                ' Style is set on oLanguage before FormChangeLanguage runs on the form below.
                oLanguage.Style = oOptions("Style")
            End If
            Me.oOptions = oOptions
        End If

        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection

        ' "-99" keeps the SQL built later valid; that case id is used as is in every query.
        If (String.IsNullOrWhiteSpace(sCase)) Then
            Me.sCase = "-99"
        Else
            Me.sCase = sCase
        End If
        Me.dtConsultation = dtConsultation
        ' The logger must exist before any Add, Delete, Save or Cancel runs, because they all log
        ' when "HFG" is true.
        oLogging = New WadLogging(tConnection)
    End Sub

    ''' <summary>
    ''' Laden der Testblocknummern, lfdn Testnummern mit Kommentaren und der vorhandenen Testblocknummern aus tblPatchest
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub WadBlock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The option holds a packed ARGB integer for Color.FromArgb; without it the rows use
        ' 254,254,216.
        If (Me.oOptions.ContainsKey("AlternatingRowsColor")) Then
            Me.oAlternatingRowsColor = Drawing.Color.FromArgb(Me.oOptions("AlternatingRowsColor"))
        Else
            Me.oAlternatingRowsColor = Drawing.Color.FromArgb(254, 254, 216)   'Hellgelb
        End If

        ' The language id is not checked; it goes straight into the join conditions.
        If (Me.oOptions.ContainsKey("language")) Then
            Me.sLanguageId = Me.oOptions("language").ToString
        Else
            Me.sLanguageId = "2001"        'Default Deutsch
        End If

        'Lokale Options einstellen
        If (oOptions.ContainsKey("NORVIVEX")) Then          'Testart einsetzen
            ' Any value that converts to True turns on Norvivex mode for the whole form.
            bNorvivex = oOptions("NORVIVEX")
        Else
            bNorvivex = False
        End If
        If (bNorvivex) Then
            ' Removes "DKG" and the translated "und" from the caption and collapses spaces twice,
            ' because a single Replace pass does not collapse three spaces: "A DKG und B" becomes
            ' "A   B" with three spaces, then "A  B", then "A B".
            frAdditionalQuestions.Text = frAdditionalQuestions.Text.Replace("DKG", "").Replace(oLanguage.CT("und"), "").Replace("  ", " ").Replace("  ", " ")
        End If

        ' Order matters: dicBlockDate is filled once (a second Add of the same key would throw),
        ' then the picker bounds and value are set, and only then are the block lists filtered by
        ' the picker date; value changes inside PopulateDateOfConsultation already trigger
        ' ValueChanged and reload both grids.
        PopulateBlockDate()
        PopulateDateOfConsultation()
        PopulateBlock()
        PopulatePatBlock()
    End Sub

    ''' <summary>
    ''' Button um die Daten zu speichern, Formular schließen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        ' Commits a date cell that is still being edited, so SaveData compares its new value with
        ' the hidden original.
        tblBlockPatient.EndEdit()
        ' The form closes whatever SaveData returns; errors are only shown in its message box.
        SaveData()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button zum Abbrechen geändert werden
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        ' Undoes every immediate add or delete recorded in oDbCancel; readings removed through
        ' CanDeleteBlock are not in that list.
        CancelData()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ausgewählten Testblock in den aktuellen Testplan übernehmen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbAddBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAddBlock.Click
        Try
            ' Column 5 of tblBlock is the hidden blockid; when no row is selected SelectedRows(0)
            ' throws, and the empty Catch makes the click do nothing.
            AddBlock(Me.tblBlock.SelectedRows(0).Cells(5).Value.ToString)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Blocknummer aus dem Textfeld in den aktuellen Testplan übernehmen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbAddBlockNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAddBlockNumber.Click
        ' The text holds visible block numbers (column 0), not blockids, separated by commas or
        ' semicolons; e.g. "3, 7;12" splits into "3", " 7" and "12", each is trimmed and mapped to
        ' its blockid through the grid.
        If (Not String.IsNullOrWhiteSpace(dfBlock.Text)) Then
            Dim sBlockId() As String = dfBlock.Text.Trim.Replace(",", ";").Split(";")
            ' A number that is not listed, for example because the block is not valid on the
            ' picked date, is skipped without a message; an exception ends the scan for that
            ' number only.
            For Each sBlockId1 As String In sBlockId
                Try
                    For Each row As DataGridViewRow In tblBlock.Rows()
                        ' Only the first row with a matching number is used, because of Exit For.
                        If (row.Cells(0).Value.ToString = sBlockId1.Trim) Then
                            AddBlock(row.Cells(5).Value.ToString)
                            Exit For
                        End If
                    Next
                Catch
                End Try
            Next
            ' Cleared even when none of the numbers matched.
            dfBlock.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Markierten Testblock aus dem Testplan löschen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbDeleteBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteBlock.Click
        Try
            ' Column 4 of tblBlockPatient holds the hidden blockid; with no selected row the
            ' exception is swallowed.
            DeleteBlock(Me.tblBlockPatient.SelectedRows(0).Cells(4).Value.ToString)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Testdatum aus der Datenbank holen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function PopulateDateOfConsultation() As Boolean
        ' Returns True when the case row was found and its date was used; otherwise it bounds the
        ' picker around today and returns False, and Load ignores the result.
        Dim sSql As String
        Dim dtBefund As Date

        ' Both queries read the same column name; only the table depends on Norvivex mode.
        If (bNorvivex) Then
            sSql = "SELECT dateconsultation FROM tblCaseNorvivex WHERE fallid = " + sCase     'Dokumentationsdatum auslesen
        Else
            sSql = "SELECT dateconsultation FROM tblCaseALDATRA WHERE fallid = " + sCase     'Dokumentationsdatum auslesen
        End If

        ' SqlDataSet returns blank text on success, the convention used with every call in this
        ' class; the query must both succeed and return a row.
        Using oDatabase As Database = New Database(tConnection, "tblCaseALDATRA")
            If (String.IsNullOrWhiteSpace(oDatabase.SqlDataSet(sSql)) AndAlso oDatabase.DataRowCount > 0) Then
                Dim sRow() As String = Nothing

                ' Only the first row's first column, dateconsultation, is used.
                oDatabase.GetDataRow(sRow, 0)

                Try
                    ' An unparseable date falls back to the picker's current value, so the bounds
                    ' below still get a base date.
                    dtBefund = DateAndTime.String2Date(sRow(0))
                Catch
                    dtBefund = dtpDateOfTest.Value
                End Try

                Try
                    '******* Fehlerbereich 0 Tage
                    Dim iVorErrorDate As Integer = 0
                    If (Me.oOptions.ContainsKey("ErrorDate")) Then
                        ' "ErrorDate" gives the number of days before the base date that may still
                        ' be chosen; it is negated for AddDays, e.g. 14 becomes -14 and MinDate
                        ' lands 14 days before.
                        iVorErrorDate = Convert.ToInt32(Me.oOptions("ErrorDate")) * -1
                    End If
                    ' The DateTimePicker moves its Value up to a new MinDate that lies above it,
                    ' which raises ValueChanged; a MinDate beyond the current MaxDate throws and
                    ' is swallowed, leaving the old bound.
                    dtpDateOfTest.MinDate = dtBefund.AddDays(iVorErrorDate)

                    '************************************************
                    ' Begrenzung des Nachfehlers auf 6 Monate
                Catch
                End Try
                Try
                    ' The latest selectable test date is 180 days after the base date.
                    dtpDateOfTest.MaxDate = dtBefund.AddDays(180)
                Catch
                End Try

                ' When the base date is more than 181 days in the past, the default date (today)
                ' could not be chosen, so the picker jumps to the base date; e.g. 200 days ago
                ' gives the base date, 30 days ago keeps today.
                If (dtBefund.AddDays(181) < Date.Now) Then
                    dtpDateOfTest.Value = dtBefund
                End If

                ' Overrides any value set above; dtConsultation must fall inside the
                ' MinDate..MaxDate just set.
                If (Me.oOptions.ContainsKey("ExamdateAsTestdate")) AndAlso (CType(Me.oOptions("ExamdateAsTestdate"), Boolean)) Then
                    dtpDateOfTest.Value = dtConsultation
                End If

                Return True
            End If

            ' No case row or a failed query: the same bounds are built around today, and the
            ' ExamdateAsTestdate value is wrapped in Try.
            dtBefund = Date.Now
            Try
                '******* Fehlerbereich 0 Tage
                Dim iVorErrorDate As Integer = 0
                If (Me.oOptions.ContainsKey("ErrorDate")) Then
                    iVorErrorDate = Convert.ToInt32(Me.oOptions("ErrorDate")) * -1
                End If
                dtpDateOfTest.MinDate = dtBefund.AddDays(iVorErrorDate)

                '************************************************
                ' Begrenzung des Nachfehlers auf 6 Monate
            Catch
            End Try
            Try
                dtpDateOfTest.MaxDate = dtBefund.AddDays(180)
            Catch
            End Try

            If (Me.oOptions.ContainsKey("ExamdateAsTestdate")) AndAlso (CType(Me.oOptions("ExamdateAsTestdate"), Boolean)) Then
                Try
                    dtpDateOfTest.Value = dtConsultation
                Catch
                End Try
            End If
        End Using

        Return False
    End Function

    ''' <summary>
    ''' Blocknummern in die Blockauswahlliste einfüllen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateBlock()
        Dim sSql As String
        ' The picker date as yyyy-MM-dd; a block is listed when it falls in [block_from,
        ' block_to), with an open end when block_to is NULL.
        Dim sTestDate As String = DateAndTime.Date2ISODate(Me.dtpDateOfTest.Value)

        sSql = "SELECT blocknr, blockname, testart_def, block_from, block_to, blockid FROM tblBlock "
        sSql += "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND tblTestartCat.LangID = " + sLanguageId + ") "
        ' The date literal follows the database type: SQL Server gets 'yyyy-MM-ddT00:00:00', OleDb
        ' and ODBC get #yyyy-MM-dd#, any other type a plain quoted string. With a test date D, a
        ' block whose block_to is D is excluded and one whose block_from is D is included.
        Select Case tConnection.nDatabaseTypeIndex       '' Datenbank-typ ermitteln (0 = SQL-Server, 1 = MS-Access, 2 = ...)
            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                sSql += "WHERE ('" + sTestDate + "T00:00:00' >= block_from AND '" + sTestDate + "T00:00:00' < block_to) OR ('" + sTestDate + "T00:00:00' >= block_from AND block_to IS NULL) "
            Case DB_Connection.eDatabaseType.DB_OleDb, DB_Connection.eDatabaseType.DB_ODBC
                sSql += "WHERE (#" + sTestDate + "# >= block_from AND #" + sTestDate + "# < block_to) OR (#" + sTestDate + "# >= block_from AND block_to IS NULL) "
            Case Else
                sSql += "WHERE ('" + sTestDate + "' >= block_from AND '" + sTestDate + "' < block_to) OR ('" + sTestDate + "' >= block_from AND block_to IS NULL) "
        End Select
        sSql += "ORDER BY blocknr "

        Using oDatabase As Database = New Database(tConnection, "tblBlock")
            oDatabase.SqlDataSet(sSql)
            ' Binding follows the SELECT order: 0 blocknr, 1 blockname, 2 testart_def, 3
            ' block_from, 4 block_to, 5 blockid; every reader of this grid uses these indexes.
            tblBlock.DataSource = oDatabase.GetDataSet.Tables("tblBlock")

            Try
                tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
                ' All column formatting sits in one Try, so a missing column stops the remaining
                ' formatting without an error.
                tblBlock.Columns(0).HeaderText = oLanguage.CT("Nr.")
                tblBlock.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If (bNorvivex) Then
                    tblBlock.Columns(1).HeaderText = oLanguage.CT("Blockname")
                Else
                    tblBlock.Columns(1).HeaderText = oLanguage.CT("Name")
                End If
                tblBlock.Columns(2).HeaderText = oLanguage.CT("Testart")
                tblBlock.Columns(3).HeaderText = oLanguage.CT("gültig seit")
                tblBlock.Columns(4).HeaderText = oLanguage.CT("gültig bis")
                ' blockid stays hidden but is the value passed to AddBlock by the button, the
                ' double click, the number field and CanAddBlock.
                tblBlock.Columns(5).Visible = False

                tblBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                tblBlock.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Catch
            End Try
        End Using

        Try
            tblBlock.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch
        End Try

        ' No row starts selected, so pbAddBlock does nothing until the user selects one.
        tblBlock.ClearSelection()
    End Sub

    ''' <summary>
    ''' gültige Daten der Testblöcke laden
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateBlockDate()
        Dim sSql As String
        Dim sTestDate As String = DateAndTime.Date2ISODate(Me.dtpDateOfTest.Value)      'Damit DB-Format YYYY-MM-DD

        ' Reads every block regardless of date, so planned blocks that are no longer valid on the
        ' picked date still have a range.
        sSql = "SELECT blockid, block_from, block_to FROM tblBlock "
        sSql += "ORDER BY blockid "

        Using oDatabase As Database = New Database(tConnection, "tblBlock")
            oDatabase.SqlDataSet(sSql)
            Dim sRow() As String = Nothing

            For i As Integer = 0 To oDatabase.DataRowCount - 1
                oDatabase.GetDataRow(sRow, i)
                ' Dictionary.Add throws on a repeated blockid; this runs only from Load on an
                ' empty dictionary.
                dicBlockDate.Add(sRow(0), sRow(1) + "|" + sRow(2))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Geplante Blocknummer des Patienten in das Gridlist einfüllen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulatePatBlock()
        Dim sSql As String

        ' The first half of the UNION lists planned standard blocks from tblBlock, the second the
        ' case's own blocks from tblPatBlock, matched on both blockid and fallid; each half drops
        ' plan rows whose block has no blocknr, and ORDER BY sorts the combined result.
        sSql = "SELECT blocknr, blockname, testart_def, datepatchtest, tblPatchTest.blockid "
        sSql += "FROM ((tblPatchTest LEFT JOIN tblBlock ON (tblPatchTest.blockid = tblBlock.blockid)) "
        sSql += "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND tblTestartCat.LangID = " + Me.sLanguageId + ")) "
        sSql += "WHERE blocknr IS NOT NULL AND  tblPatchTest.fallid = " + sCase + " "
        sSql += "UNION "
        sSql += "SELECT blocknr, blockname, testart_def, datepatchtest, tblPatchTest.blockid "
        sSql += "FROM  ((tblPatchTest LEFT JOIN tblPatBlock ON (tblPatchTest.blockid = tblPatBlock.blockid AND tblPatchTest.fallid = tblPatBlock.fallid)) "
        sSql += "LEFT JOIN tblTestartCat ON (tblPatBlock.testartid = tblTestartCat.testartid AND tblTestartCat.LangID = " + Me.sLanguageId + ")) "
        sSql += "WHERE blocknr IS NOT NULL AND tblPatchTest.fallid = " + sCase + " "
        sSql += "ORDER BY blocknr "

        Using oDatabase As Database = New Database(tConnection, "tblBlock")
            oDatabase.SqlDataSet(sSql)
            Try
                ' Clearing all columns also empties the grid's rows, so each call rebuilds the
                ' grid from the database and unsaved date edits are lost.
                tblBlockPatient.Columns.Clear()
                ' Columns are built by hand in this fixed layout: 0 blocknr, 1 blockname, 2
                ' testart_def, 3 editable date, 4 hidden blockid, 5 hidden original date.
                Using oColumn1 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
                    oColumn1.Name = "blocknr"
                    tblBlockPatient.Columns.Add(oColumn1)
                End Using
                Using oColumn1 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
                    oColumn1.Name = "blockname"
                    tblBlockPatient.Columns.Add(oColumn1)
                End Using
                Using oColumn1 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
                    oColumn1.Name = "testart_def"
                    tblBlockPatient.Columns.Add(oColumn1)
                End Using
                ' EditingControlShowing casts this column's editing control to a DateTimePicker.
                Using oColumn1 As DataGridViewCalendarColumn = New DataGridViewCalendarColumn("dd.MM.yyyy")
                    oColumn1.Name = "datepatchtest"
                    tblBlockPatient.Columns.Add(oColumn1)
                End Using
                Using oColumn4 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
                    oColumn4.Name = "tblPatchTest.blockid"
                    tblBlockPatient.Columns.Add(oColumn4)
                End Using
                Using oColumn4 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
                    ' The second date column holds the date as loaded, for change detection in
                    ' SaveData.
                    oColumn4.Name = "datepatchtest2"
                    tblBlockPatient.Columns.Add(oColumn4)
                End Using
            Catch
            End Try

            Try
                Dim sRow() As String = Nothing

                For i As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sRow, i)

                    'add a row to the grid
                    Dim gridRow As New DataGridViewRow
                    Try
                        ' sRow(3) is passed twice: column 3 can be edited, while column 5 keeps
                        ' the loaded text so SaveData can compare them; if CreateCells fails, an
                        ' empty row is still added.
                        gridRow.CreateCells(tblBlockPatient, sRow(0), sRow(1), sRow(2), sRow(3), sRow(4), sRow(3))
                    Catch
                    End Try
                    tblBlockPatient.Rows.Add(gridRow)
                Next
            Catch
            End Try
        End Using

        Try
            tblBlockPatient.AlternatingRowsDefaultCellStyle.BackColor = Me.oAlternatingRowsColor
            tblBlockPatient.Columns(0).HeaderText = oLanguage.CT("Nr.")
            If (bNorvivex) Then
                tblBlockPatient.Columns(1).HeaderText = oLanguage.CT("Blockname")
            Else
                tblBlockPatient.Columns(1).HeaderText = oLanguage.CT("Name")
            End If
            tblBlockPatient.Columns(2).HeaderText = oLanguage.CT("Testart")
            tblBlockPatient.Columns(3).HeaderText = oLanguage.CT("Testdatum")
            ' blockid and the original date are hidden but read by DeleteBlock, SaveData and the
            ' date checks.
            tblBlockPatient.Columns(4).Visible = False
            tblBlockPatient.Columns(5).Visible = False

            tblBlockPatient.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblBlockPatient.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            tblBlockPatient.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblBlockPatient.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            tblBlockPatient.Columns(0).ReadOnly = True
            tblBlockPatient.Columns(1).ReadOnly = True
            tblBlockPatient.Columns(2).ReadOnly = True
            ' Only the test date can be edited; the other visible columns come from the block
            ' tables.
            tblBlockPatient.Columns(3).ReadOnly = False
        Catch
        End Try

        tblBlockPatient.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' No row is selected afterwards, so pbDeleteBlock does nothing until a row is chosen.
        tblBlockPatient.ClearSelection()
    End Sub

    ''' <summary>
    ''' Hotkeys abfangen
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <param name="keyData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True marks the key as handled; keys that are not handled go to the base class.
        Select Case keyData
            Case Keys.F1
                ' F1 only sets the help topic, file and navigator on hpHelp and then returns True.
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_KlinikBlockadd"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.F12
                ' F12 saves a PNG screenshot of the form; the suggested name is the caption with
                ' invalid characters removed, plus the date as yyyyMMdd.
                Using oDialogSaveFile As New SaveFileDialog
                    oDialogSaveFile.Title = Text + " " + oLanguage.CT("als Bild speichern")
                    oDialogSaveFile.Filter = "PNG (*.png)|*.png"
                    oDialogSaveFile.FileName = Files.FilenameRemoveWrongChar(Text, "") + "_" + DateAndTime.Date2ISODate(Date.Now).Replace("-", "") + ".png"
                    ' The dialog starts in the error-log folder when one is configured, otherwise
                    ' in the base directory.
                    If (Not String.IsNullOrWhiteSpace(Me.tConnection.sErrorLogPath)) Then
                        oDialogSaveFile.InitialDirectory = Me.tConnection.sErrorLogPath
                    Else
                        oDialogSaveFile.InitialDirectory = Directorys.GetBaseDirectory()
                    End If
                    Using bmp As New Drawing.Bitmap(Me.Width, Me.Height)
                        Dim toDraw As New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(Me.Width, Me.Height))
                        ' The form is drawn before the dialog opens, so the dialog is not in the
                        ' picture; the image has the form's current outer size.
                        Me.DrawToBitmap(bmp, toDraw)
                        If (oDialogSaveFile.ShowDialog = Windows.Forms.DialogResult.OK) Then
                            bmp.Save(oDialogSaveFile.FileName, Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Keys.Home
                Try
                    ' When the "Home" key is missing the lookup throws, and the Catch passes the
                    ' key on, so a missing option behaves like False.
                    If (Me.oOptions("Home")) Then       'Daten Speichern
                        tblBlockPatient.EndEdit()
                        SaveData()
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    If (Me.oOptions("Ende")) Then       'Ohne Daten zu speichern schließen
                        ' The default button is No; answering No still consumes the End key,
                        ' because the code falls through to Return True.
                        If (MessageBox.Show(Me.oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes) Then
                            CancelData()
                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter
                Try
                    If (Me.oOptions("TabReturn")) Then
                        ' With "TabReturn", Enter is turned into a Tab so focus moves to the next
                        ' control.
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

        ' Reached for F1, F12 and the handled Home, End and Enter cases.
        Return True
    End Function

    ''' <summary>
    ''' Testblock zu den aktuellen geplanten Patchtest einfügen
    ''' </summary>
    ''' <param name="sBlockID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AddBlock(ByVal sBlockID As String) As Boolean
        ' A blank id counts as success and changes nothing.
        If (String.IsNullOrWhiteSpace(sBlockID)) Then
            Return True
        End If

        ' CanAddBlock allows only blockids listed in tblBlock (valid on the picked date) that are
        ' not yet in the plan.
        If (CanAddBlock(sBlockID)) Then
            ' The new plan row gets the picker date; per-row dates can be changed later in the
            ' grid.
            Dim sDate As String = DateAndTime.Date2ISODate(Me.dtpDateOfTest.Value)
            Dim sSql As String
            ' Only SQL Server and ODBC get their own literal here; OleDb falls to the
            ' quoted-string form.
            Select Case tConnection.nDatabaseTypeIndex  '' Datenbank-typ ermitteln (0 = SQL-Server, 1 = MS-Access, 2 = ...)
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    sSql = "INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (" + sCase + ", " + sBlockID + ", '" + sDate + "T00:00:00') "
                Case DB_Connection.eDatabaseType.DB_ODBC
                    sSql = "INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (" + sCase + ", " + sBlockID + ", #" + sDate + "#) "
                Case Else
                    sSql = "INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (" + sCase + ", " + sBlockID + ", '" + sDate + "') "
            End Select

            Using oDatabase As Database = New Database(tConnection, "tblPatchTest")
                ' ExecuteSql returns blank text on success and error text otherwise; on failure
                ' nothing is recorded for undo.
                If (String.IsNullOrWhiteSpace(oDatabase.ExecuteSql(sSql))) Then
                    If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                        ' "-" stands for the previous row content, since the row did not exist
                        ' before.
                        oLogging.WriteLog(sSql, "-")
                    End If
                    ' The inverse DELETE is recorded only after the insert succeeded, so
                    ' CancelData removes just what this form added.
                    oDbCancel.Add("DELETE FROM tblPatchTest WHERE fallid = " + sCase + " AND blockid = " + sBlockID + " ")
                    ' Reloading shows the new row but discards unsaved date edits in the other
                    ' rows.
                    PopulatePatBlock()

                    Return True
                End If
            End Using
        End If

        ' False covers an invalid id, a duplicate and a database error; no caller uses the result.
        Return False
    End Function

    ''' <summary>
    ''' Testblock aus dem aktuellen geplanten Patchtest löschen
    ''' </summary>
    ''' <param name="sBlockID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DeleteBlock(ByVal sBlockID As String) As Boolean
        ' A blank id counts as success and deletes nothing.
        If (String.IsNullOrWhiteSpace(sBlockID)) Then
            Return True
        End If
        ' Shared by both log steps of the first branch, so the tblPatBlock log entry also contains
        ' the tblPatblocksubst rows logged before it.
        Dim sLogging As String = ""

        ' When readings exist and the user confirms, CanDeleteBlock has already deleted them
        ' before any plan row is touched here.
        If (CanDeleteBlock(sBlockID)) Then
            Try
                ' Convert.ToInt32 throws on non-numeric text or values beyond Int32, and the Catch
                ' below turns that into False.
                If (Convert.ToInt32(sBlockID) >= 900000000) Then
                    'sBlockID ist ein AdditonalBlock muss in der tblPatblocksubst und in der tblPatBlock gelöscht werden
                    Dim sSql As String = "DELETE FROM tblPatblocksubst WHERE blockid = " + sBlockID + " AND fallid = " + sCase + " "
                    ' Substance rows are deleted first; the tblPatBlock row is removed only if
                    ' that delete succeeded. This branch deletes no tblPatchTest row and adds
                    ' nothing to oDbCancel.
                    Using oDatabase As Database = New Database(tConnection, "tblPatBlock")
                        If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                            oDatabase.SqlDataSet("SELECT * FROM tblPatblocksubst WHERE blockid = " + sBlockID + " AND fallid = " + sCase + " ")
                            Dim sRow As String = ""
                            For i As Integer = 0 To oDatabase.DataRowCount - 1
                                oDatabase.GetDataRow(sRow, i)
                                sLogging += sRow + Environment.NewLine
                            Next
                            oLogging.WriteLog(sSql, sLogging)
                            ' The logging result set is cleared so the same Database object can
                            ' run the delete.
                            oDatabase.ClearDataSet()
                        End If
                        If (String.IsNullOrWhiteSpace(oDatabase.ExecuteSql(sSql))) Then
                            sSql = "DELETE FROM tblPatBlock WHERE blockid = " + sBlockID + " AND fallid = " + sCase + " "
                            If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                                oDatabase.SqlDataSet("SELECT * FROM tblPatBlock WHERE blockid = " + sBlockID + " AND fallid = " + sCase + " ")
                                Dim sRow As String = ""
                                For i As Integer = 0 To oDatabase.DataRowCount - 1
                                    oDatabase.GetDataRow(sRow, i)
                                    sLogging += sRow + Environment.NewLine
                                Next
                                oLogging.WriteLog(sSql, sLogging)
                            End If
                            If (String.IsNullOrWhiteSpace(oDatabase.ExecuteSql(sSql))) Then
                                PopulatePatBlock()
                                Return True
                            End If
                        End If
                    End Using
                Else
                    ' The picker date is only a fallback; the loop below takes the date as loaded
                    ' from hidden column 5, so an undo restores the stored date, not an unsaved
                    ' edit.
                    Dim sDate As String = DateAndTime.Date2ISODate(Me.dtpDateOfTest.Value)
                    For Each row As DataGridViewRow In tblBlockPatient.Rows()
                        If (row.Cells(4).Value.ToString = sBlockID) Then
                            ' Date2ISODate(String2Date(...)) turns the stored text into yyyy-MM-dd
                            ' for the INSERT that undoes the delete.
                            sDate = DateAndTime.Date2ISODate(DateAndTime.String2Date(row.Cells(5).Value.ToString))
                            Exit For
                        End If
                    Next
                    Dim sSql As String = "DELETE FROM tblPatchTest WHERE fallid = " + sCase + " AND blockid = " + sBlockID + " "

                    Using oDatabase As Database = New Database(tConnection, "tblPatchTest")
                        If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                            oDatabase.SqlDataSet("SELECT * FROM tblPatchTest WHERE blockid = " + sBlockID + " AND fallid = " + sCase + " ")
                            Dim sRow As String = ""
                            For i As Integer = 0 To oDatabase.DataRowCount - 1
                                oDatabase.GetDataRow(sRow, i)
                                sLogging += sRow + Environment.NewLine
                            Next
                            oLogging.WriteLog(sSql, sLogging)
                        End If
                        ' The inverse INSERT is recorded only after the delete succeeded, with the
                        ' same literal per database type as in AddBlock.
                        If (String.IsNullOrWhiteSpace(oDatabase.ExecuteSql(sSql))) Then
                            Select Case tConnection.nDatabaseTypeIndex      '' Datenbank-typ ermitteln (0 = SQL-Server, 1 = MS-Access, 2 = ...)
                                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                                    oDbCancel.Add("INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (" + sCase + ", " + sBlockID + ", '" + sDate + "T00:00:00') ")
                                Case DB_Connection.eDatabaseType.DB_ODBC
                                    oDbCancel.Add("INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (" + sCase + ", " + sBlockID + ", #" + sDate + "#) ")
                                Case Else
                                    oDbCancel.Add("INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (" + sCase + ", " + sBlockID + ", '" + sDate + "') ")
                            End Select
                            ' Reloading rebuilds the grid without the deleted row.
                            PopulatePatBlock()
                            Return True
                        End If
                    End Using
                End If
            Catch
                ' Any exception, such as a non-numeric id, gives False; UserDeletingRow then
                ' cancels the grid deletion.
                Return False
            End Try
        End If

        ' Reached when the user declines in CanDeleteBlock or a delete statement failed.
        Return False
    End Function

    ''' <summary>
    ''' Prüfen ob dieser Block bereits im aktuellen Patchtest vorhanden ist
    ''' </summary>
    ''' <param name="sBlockID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CanAddBlock(ByVal sBlockID As String) As Boolean
        ' Two checks in order: the id must be in the currently listed blocks, and it must not be
        ' in the plan yet.
        Dim bExist As Boolean = False

        For Each row As DataGridViewRow In tblBlock.Rows()
            ' Hidden column 5 is blockid; tblBlock lists only blocks valid on the picked date, so
            ' ids of blocks that are not valid fail here.
            If (row.Cells(5).Value.ToString = sBlockID) Then
                bExist = True
                Exit For
            End If
        Next

        If (Not bExist) Then
            ' Rejected without a message, which is why unknown numbers in dfBlock seem to do
            ' nothing.
            Return False
        End If

        bExist = False

        For Each row As DataGridViewRow In tblBlockPatient.Rows()
            ' Column 4 of the plan grid is blockid, so the same block cannot be planned twice for
            ' a case.
            If (row.Cells(4).Value.ToString = sBlockID) Then
                bExist = True
                Exit For
            End If
        Next

        If (bExist) Then
            MessageBox.Show(oLanguage.CT("Ein Testblock mit dieser Nummer existiert bereits im Testplan!"), oLanguage.CT("Testblock vorhanden!"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Testblock bei Doppelclick als geplanten Patchtest einfügen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tblBlock_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles tblBlock.CellMouseDoubleClick
        ' Double clicks on the column header give RowIndex -1 and are ignored.
        If (e.RowIndex < 0) Then
            Return
        End If
        ' Column 5 is the hidden blockid of the clicked row.
        AddBlock(Me.tblBlock(5, e.RowIndex).Value.ToString)
    End Sub

    ''' <summary>
    ''' Testdatum wurde geändert, nun die Blöcke ausfiltern die nicht mehr gültig sind
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dtpDateOfTest_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDateOfTest.ValueChanged
        ' The block list is filtered again for the new date and the plan grid reloaded from the
        ' database, which drops unsaved per-row date edits; this also fires while
        ' PopulateDateOfConsultation sets the picker bounds.
        PopulateBlock()
        PopulatePatBlock()
    End Sub

    ''' <summary>
    ''' Ein Block wird aus dem Testplan gelöscht, mit ENTF-Taste oder Häckchen im Blattbereich
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tblBlockPatient_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles tblBlockPatient.UserDeletingRow
        Try
            ' Setting e.Cancel keeps the row when the database delete failed or the user declined;
            ' any exception leaves the grid deletion going ahead.
            If (Not DeleteBlock(e.Row.Cells(4).Value.ToString)) Then
                e.Cancel = True
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Rückgängig machen der Datenbank-Zugriffe des neuen geplanten Patchtest
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CancelData() As Boolean
        ' Stays True only if every undo statement returned blank text; a failure does not stop the
        ' remaining statements.
        Dim bSuccess As Boolean = True

        ' Walking backwards undoes the last action first, so an add followed by a delete of the
        ' same block ends with no row, as traced at oDbCancel.
        For i As Integer = Me.oDbCancel.Count - 1 To 0 Step -1
            If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                oLogging.WriteLog(Me.oDbCancel(i).ToString)
            End If
            ' Each undo statement runs on a new Database object for tblPatchTest.
            Using oDatabase As Database = New Database(tConnection, "tblPatchTest")
                If (Not String.IsNullOrWhiteSpace(oDatabase.ExecuteSql(oDbCancel.Item(i).ToString))) Then
                    bSuccess = False
                End If
            End Using
        Next

        Return bSuccess
    End Function

    ''' <summary>
    ''' mit Daten füllen und einfügen oder aktualisieren, falls die Daten schon vorhanden sind.
    ''' </summary>
    ''' <returns>Ist </returns>
    ''' <remarks></remarks>
    Private Function SaveData() As Boolean
        Dim bSuccess As Boolean = True
        Dim sError As String = ""

        ' The Database object starts with "tblReadingNote" as its table name; each date update
        ' below switches it to tblPatchTest.
        Using oDatabase As Database = New Database(tConnection, "tblReadingNote")
            'Datenbank Schreibzugriff ausführen
            For Each Sql As String In Me.oDbSave
                If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                    oLogging.WriteLog(Sql, "...")
                End If

                ' sError collects the text of every failure for the single message at the end.
                sError += oDatabase.ExecuteSql(Sql)
                If (Not String.IsNullOrWhiteSpace(sError)) Then
                    bSuccess = False        'Wenn kein Blattbereich betroffen wurde kann nicht in der Schleife neu gesetzt werden
                End If
            Next

            ' A row is updated only when the string form of its edited date differs from the
            ' hidden loaded date; identical strings skip the row.
            For Each tRow As System.Windows.Forms.DataGridViewRow In Me.tblBlockPatient.Rows
                If (tRow.Cells(3).Value.ToString <> tRow.Cells(5).Value.ToString) Then
                    oDatabase.ClearDataSet()
                    oDatabase.DataTableName = "tblPatchTest"

                    ' The cell text is converted to Date with the current culture and then to
                    ' yyyy-MM-dd for the literal below.
                    Dim sTestDate As String = DateAndTime.Date2ISODate(CType(tRow.Cells(3).Value.ToString, Date))
                    Dim sSql As String = "UPDATE tblPatchTest SET datepatchtest = "
                    Dim sDate As String = ""
                    Select Case tConnection.nDatabaseTypeIndex      '' Datenbank-typ ermitteln (0 = SQL-Server, 1 = MS-Access, 2 = ...)
                        Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                            sDate = "'" + sTestDate + "T00:00:00' "
                        Case DB_Connection.eDatabaseType.DB_ODBC
                            sDate = " #" + sTestDate + "# "
                        Case Else
                            sDate = "'" + sTestDate + "' "
                    End Select
                    sSql += sDate
                    ' Each update targets the plan row of this case and the row's hidden blockid.
                    sSql = sSql + "WHERE fallid = " + sCase + " AND blockid = " + tRow.Cells(4).Value.ToString + " "

                    If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                        Dim sLogging As String = ""
                        ' The old plan row is logged before the update.
                        oDatabase.SqlDataSet("SELECT * FROM tblPatchTest WHERE fallid = " + sCase + " AND blockid = " + tRow.Cells(4).Value.ToString + " ")
                        Dim sRow As String = ""
                        For i As Integer = 0 To oDatabase.DataRowCount - 1
                            oDatabase.GetDataRow(sRow, i)
                            sLogging += sRow + Environment.NewLine
                        Next
                        oDatabase.ClearDataSet()
                        oLogging.WriteLog(sSql, sLogging)
                    End If

                    ' Failures here reach sError and the message below but leave bSuccess
                    ' unchanged; only the oDbSave loop sets it to False.
                    sError += oDatabase.ExecuteSql(sSql)
                End If
            Next
        End Using

        If (Not String.IsNullOrWhiteSpace(sError)) Then
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") + Environment.NewLine + sError, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' The case status is set even after errors.
        SetCaseStat(sCase)

        Return bSuccess
    End Function

    ''' <summary>
    ''' Prüfen ob irgendeine Testablesung eingetragen ist
    ''' </summary>
    ''' <param name="sBlockId">Blocknummer</param>
    ''' <returns>True = ok, False = gefunden aber nicht löschen</returns>
    ''' <remarks>Unterscheidung in 3 Arten: Nach Substanzen aufgeteilte Reaktion (bes. Paraben), Reaktionen, Ablesungen</remarks>
    Private Function CanDeleteBlock(ByVal sBlockId As String) As Boolean
        ' Plan rows with reactions or readings need a confirmation; OK deletes those readings at
        ' once, and Cancel does not restore them.
        If (IsReactionReading(sCase, sBlockId)) Then        'Prüfen ob es Ablesedaten gibt
            If (MessageBox.Show(oLanguage.CT("Es gibt Ablesungen zu diesem Testblock. Wollen Sie trotzdem diesen Testblock löschen?"), oLanguage.CT("Ablesedaten vorhanden!"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK) Then
                ' The result is not checked; after a failed delete the user sees the error message
                ' and the block deletion still goes on.
                DeleteReactionReading(sCase, sBlockId)      'Ablesedaten löschen
            Else
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Testart (Nach Substanzen aufgeteilte Reaktion (bes. Paraben), Reaktionen, Ablesungen) der Blocknummer feststellen und Daten als vorhanden zurückmelden
    ''' </summary>
    ''' <param name="sActualCase">Dokumentationsnummer</param>
    ''' <param name="sBlockId">Blocknummer</param>
    ''' <returns>Ablesungen für diesen Block sind vorhanden</returns>
    ''' <remarks></remarks>
    Private Function IsReactionReading(ByVal sActualCase As String, ByVal sBlockId As String) As Boolean
        Using oDatabase As Database = New Database(tConnection, "tblReaction")
            ' The same Database object first checks tblReaction and then, after ClearDataSet and a
            ' new table name, tblReading.
            oDatabase.SqlDataSet("SELECT blockid FROM tblReaction WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + " ")
            If (oDatabase.DataRowCount > 0) Then                                           'Reaktionen
                Return True
            End If

            oDatabase.ClearDataSet()
            oDatabase.DataTableName = "tblReading"
            oDatabase.SqlDataSet("SELECT blockid FROM tblReading WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + " ")
            If (oDatabase.DataRowCount > 0) Then                                           'Ablesungen
                Return True
            End If
        End Using

        Return False
    End Function

    ''' <summary>
    ''' lösche Ableseungen je nach Art ob es Substanzable Reaktionen, Reaktionen oder Ablesungen gibt
    ''' </summary>
    ''' <param name="sActualCase">Dokumentationsnummer</param>
    ''' <param name="sBlockId">Blocknummer</param>
    ''' <returns>Wurden die Ablesungen gelöscht</returns>
    ''' <remarks></remarks>
    Private Function DeleteReactionReading(ByVal sActualCase As String, ByVal sBlockId As String) As Boolean
        Dim sError As String = ""

        ' Deletes evaluations first, then reactions, reading notes and readings; the tblBewert
        ' subquery goes through this block's tblReaction rows and the note subquery reads
        ' tblReading, so both must run before those rows are deleted.
        Using oDatabase As Database = New Database(tConnection, "tblData")             'Daten löschen
            ' Ids at or above 900000000 are handled as case-specific blocks, whose evaluations are
            ' in tblPatBewert by case and blockid.
            If (Convert.ToInt32(sBlockId) >= 900000000) Then
                sError += oDatabase.ExecuteSql("DELETE FROM tblPatBewert WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + " ")
            Else
                Dim sSql As String
                ' Finds the substances of positive reactions (tblReactionCat.positive > 0) of this
                ' case and block; the WHERE conditions on tblReaction and testart_def keep only
                ' rows where those LEFT JOINs matched.
                sSql = "SELECT DISTINCT tblSubstance.substanceid "
                sSql += "FROM (((((((((tblReactionCat LEFT JOIN tblReaction ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.positive > 0 AND tblReactionCat.LangID = " + Me.sLanguageId + ")) "
                sSql += "LEFT JOIN tblBlock ON (tblBlock.blockid = tblReaction.blockid)) "
                ' Test types with RelevanceID -100 get no match in the join, so testart_def is
                ' NULL and the row fails the <> '' test.
                sSql += "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND tblTestartCat.LangID = " + Me.sLanguageId + " AND (tblTestartCat.RelevanceID <> -100 OR tblTestartCat.RelevanceID IS NULL))) "
                sSql += "LEFT JOIN tblBlocksubst ON (tblReaction.blockid = tblBlocksubst.blockid AND tblReaction.[position] = tblBlocksubst.[position])) "
                sSql += "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
                sSql += "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
                sSql += "LEFT JOIN tblSelectionCat ON (tblBlock.contactid = tblSelectionCat.catvalue AND tblSelectionCat.catid = 11 AND tblSelectionCat.LangID = " + Me.sLanguageId + ")) "
                sSql += "LEFT JOIN tblSelectionCat AS tblSelectionCat2 ON (tblSelectionCat2.catvalue = 0 AND tblSelectionCat2.catid = 11 AND tblSelectionCat2.LangID = tblSelectionCat.LangID)) "
                sSql += "LEFT JOIN tblPatchTest ON (tblReaction.fallid = tblPatchTest.fallid AND tblReaction.blockid = tblPatchTest.blockid)) "
                sSql += "WHERE tblTestartCat.testart_def <>'' AND tblReaction.fallid = " + sActualCase + " AND tblReaction.blockid = " + sBlockId + " "
                If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                    Dim sLogging As String = ""
                    ' Logs the tblBewert rows of this case for the selected substances, then both
                    ' the substance query and the delete.
                    oDatabase.SqlDataSet("SELECT * FROM tblBewert WHERE fallid = " + sActualCase + " AND substanceid IN (" + sSql + ") ")
                    Dim sRow As String = ""
                    For i As Integer = 0 To oDatabase.DataRowCount - 1
                        oDatabase.GetDataRow(sRow, i)
                        sLogging += sRow + Environment.NewLine
                    Next
                    oDatabase.ClearDataSet()
                    oLogging.WriteLog(sSql, sLogging)
                    oLogging.WriteLog("DELETE FROM tblBewert WHERE fallid = " + sActualCase + " AND substanceid IN (" + sSql + ") ", sLogging)
                End If
                ' tblBewert rows are chosen by case and substance, not by block.
                sError += oDatabase.ExecuteSql("DELETE FROM tblBewert WHERE fallid = " + sActualCase + " AND substanceid IN (" + sSql + ") ")        'Aufgeteilte (in Substanzen) Reaktionstest
            End If

            If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                Dim sLogging As String = ""
                oDatabase.SqlDataSet("SELECT * FROM tblReaction WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + " ")
                Dim sRow As String = ""
                For i As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sRow, i)
                    sLogging += sRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                oLogging.WriteLog("DELETE FROM tblReaction WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + " ", sLogging)
            End If
            sError += oDatabase.ExecuteSql("DELETE FROM tblReaction WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + " ")             'Reaktionstest

            If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                Dim sLogging As String = ""
                oDatabase.SqlDataSet("SELECT * FROM tblReadingNote WHERE ReadingNoteID IN (SELECT ReadingNoteID FROM tblReading WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + ") ")
                Dim sRow As String = ""
                For i As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sRow, i)
                    sLogging += sRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                oLogging.WriteLog("DELETE FROM tblReadingNote WHERE ReadingNoteID IN (SELECT ReadingNoteID FROM tblReading WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + ") ", sLogging)
            End If
            ' Notes are found through the tblReading rows of this case and block, so this has to
            ' run before tblReading is emptied.
            sError += oDatabase.ExecuteSql("DELETE FROM tblReadingNote WHERE ReadingNoteID IN (SELECT ReadingNoteID FROM tblReading WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + ") ")          'Blattbereiche

            If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                Dim sLogging As String = ""
                oDatabase.SqlDataSet("SELECT * FROM tblReading WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + " ")
                Dim sRow As String = ""
                For i As Integer = 0 To oDatabase.DataRowCount - 1
                    oDatabase.GetDataRow(sRow, i)
                    sLogging += sRow + Environment.NewLine
                Next
                oDatabase.ClearDataSet()
                oLogging.WriteLog("DELETE FROM tblReading WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + " ", sLogging)
            End If
            sError += oDatabase.ExecuteSql("DELETE FROM tblReading WHERE fallid = " + sActualCase + " AND blockid = " + sBlockId + " ")                     'Ablesungen
        End Using

        ' True only if all four deletes returned blank text; otherwise the combined errors are
        ' shown.
        If (String.IsNullOrWhiteSpace(sError)) Then
            Return True
        End If

        MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Ändern der Daten aufgetreten!") + Environment.NewLine + sError, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Return False
    End Function

    ''' <summary>
    ''' Merkmal setzen um in den Saved Daten zu suchen
    ''' </summary>
    ''' <param name="sActualCase">Fallid</param>
    ''' <remarks></remarks>
    Private Sub SetCaseStat(ByVal sActualCase As String)
        Dim sSql As String = ""
        ' Separate from the field bNorvivex: it becomes True when a table named tblcasealdatra
        ' exists, so in Norvivex mode both case tables can be marked.
        Dim NORVIVEX As Boolean = False

        Using tDatabase As Database = New Database(tConnection, "tblCaseALDATRA")
            ' The status update is skipped for a blank case id.
            If (Not String.IsNullOrWhiteSpace(sActualCase)) Then
                If (bNorvivex) Then
                    'Merkmal setzen um in den Saved Daten zu suchen
                    sSql = "UPDATE tblCaseNorvivex SET status = 'N' WHERE fallid = " + sActualCase + " "
                    If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                        Dim sLogging As String = ""
                        tDatabase.SqlDataSet("SELECT status FROM tblCaseNorvivex WHERE fallid = " + sActualCase)
                        ' Logs the status before the update, taken from the first row.
                        tDatabase.GetDataRow(sLogging, 0)
                        oLogging.WriteLog(sSql, sLogging)
                    End If
                    ' The result of the status update is not checked.
                    tDatabase.ExecuteSql(sSql)

                    Dim sTableNames() As String = Nothing
                    ' Fills the list of table names; if that fails or leaves the array Nothing,
                    ' the loop throws and the Catch falls back to a direct query.
                    tDatabase.GetTables(sTableNames, False)

                    Try
                        For Each sName As String In sTableNames
                            If (sName.ToLower.Trim = "tblcasealdatra") Then
                                NORVIVEX = True
                            End If
                        Next
                    Catch
                        tDatabase.ClearDataSet()
                        ' The fallback treats the table as present only if the SELECT succeeds and
                        ' returns at least one row.
                        If (String.IsNullOrWhiteSpace(tDatabase.SqlDataSet("SELECT fallid FROM tblcasealdatra")) AndAlso (tDatabase.DataRowCount > 0)) Then
                            NORVIVEX = True
                        End If
                        tDatabase.ClearDataSet()
                    End Try
                End If

                ' tblCaseALDATRA is marked when not in Norvivex mode, or in Norvivex mode when
                ' that table was found, in which case both tables get status 'N'.
                If (Not bNorvivex OrElse NORVIVEX) Then
                    'Merkmal setzen um in den Saved Daten zu suchen
                    sSql = "UPDATE tblCaseALDATRA SET status = 'N' WHERE fallid = " + sActualCase + " "
                    If (Me.oOptions.ContainsKey("HFG")) AndAlso (CType(Me.oOptions("HFG"), Boolean)) Then
                        Dim sLogging As String = ""
                        tDatabase.SqlDataSet("SELECT status FROM tblCaseALDATRA WHERE fallid = " + sActualCase)
                        tDatabase.GetDataRow(sLogging, 0)
                        oLogging.WriteLog(sSql, sLogging)
                    End If
                    tDatabase.ExecuteSql(sSql)
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Datumswert in der Tabelle sperren der außerhalb des gültigen Datumbereichs liegt
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tblBlockPatient_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles tblBlockPatient.EditingControlShowing
        ' Only the date column (3) gets special range handling.
        If (Me.tblBlockPatient.CurrentCell.ColumnIndex = 3) Then
            ' The editing control of the calendar column must be a DateTimePicker, otherwise this
            ' cast throws.
            Dim editingCalendarControl As DateTimePicker = CType(e.Control, DateTimePicker)

            ' Starts from the picker bounds and narrows them with the block's validity range: the
            ' later minimum and the earlier maximum win; e.g. picker bounds of base date to
            ' base+180 with a block_to of base+30 leaves base to base+30.
            Dim dtDateMin As Date = Me.dtpDateOfTest.MinDate
            Dim dtDateMax As Date = Me.dtpDateOfTest.MaxDate
            If (Me.dicBlockDate.ContainsKey(tblBlockPatient.Item(4, Me.tblBlockPatient.CurrentCell.RowIndex).Value.ToString)) Then
                Dim sReturn As String = Me.dicBlockDate(tblBlockPatient.Item(4, Me.tblBlockPatient.CurrentCell.RowIndex).Value.ToString)

                If (sReturn.Split("|")(0).Length > 0) Then
                    Try
                        ' Implicit string-to-Date conversion; an unparseable stored date throws
                        ' and leaves that bound as it was.
                        If (dtDateMin < sReturn.Split("|")(0)) Then
                            dtDateMin = sReturn.Split("|")(0)
                        End If
                    Catch
                    End Try
                End If
                If (sReturn.Split("|")(1).Length > 0) Then
                    Try
                        If (dtDateMax > sReturn.Split("|")(1)) Then
                            dtDateMax = sReturn.Split("|")(1)
                        End If
                    Catch
                    End Try
                End If
            End If

            Try
                ' If the stored date is already out of range the user is warned, and the bound is
                ' widened to that date, since a MinDate above the value would force the picker to
                ' change it.
                If (CDate(Me.tblBlockPatient.CurrentCell.Value) < dtDateMin) Then
                    MessageBox.Show(oLanguage.CT("Testdatum") + " " + Me.tblBlockPatient.CurrentCell.Value.ToString + " " + oLanguage.CT("außerhalb des erlaubten Datumbereichs!"), dtDateMin.ToShortDateString + " - " + dtDateMax.ToShortDateString)
                    editingCalendarControl.MinDate = Me.tblBlockPatient.CurrentCell.Value
                Else
                    editingCalendarControl.MinDate = dtDateMin
                End If
            Catch
            End Try

            Try
                ' Same handling for the upper bound; a MinDate above MaxDate throws inside these
                ' Try blocks and leaves the control's defaults.
                If (CDate(Me.tblBlockPatient.CurrentCell.Value) > dtDateMax) Then
                    MessageBox.Show(oLanguage.CT("Testdatum") + " " + Me.tblBlockPatient.CurrentCell.Value.ToString + " " + oLanguage.CT("außerhalb des erlaubten Datumbereichs!"), dtDateMin.ToShortDateString + " - " + dtDateMax.ToShortDateString)
                    editingCalendarControl.MaxDate = Me.tblBlockPatient.CurrentCell.Value
                Else
                    editingCalendarControl.MaxDate = dtDateMax
                End If
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fehlermeldung abfangen bei der Datumseingabe. z.B. lfdn
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tblBlock_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblBlock.DataError
    End Sub
    ''' <summary>
    ''' Handling DataError with an empty body suppresses the DataGridView's default error dialog for
    ''' bad cell values in either grid.
    ''' </summary>
    Private Sub tblBlockPatient_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblBlockPatient.DataError
    End Sub

    ''' <summary>
    ''' Alle Testdaten werden auf das selbe Testdatum gesetzt
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbSetDateOfTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSetDateOfTest.Click
        If (MessageBox.Show(oLanguage.CT("Wollen Sie alle Blöcke auf das Testdatum") + " " + Me.dtpDateOfTest.Value.ToShortDateString + " " + oLanguage.CT("setzen?"), oLanguage.CT("Gemeinsames Testdatum setzen"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK) Then
            ' Uses the same per-block range as EditingControlShowing for every planned row; rows
            ' whose range excludes the picker date keep their date, and a message names the block
            ' and its allowed range.
            For i As Integer = 0 To tblBlockPatient.RowCount - 1
                Dim dtDateMin As Date = dtpDateOfTest.MinDate
                Dim dtDateMax As Date = dtpDateOfTest.MaxDate
                If (Me.dicBlockDate.ContainsKey(tblBlockPatient.Item(4, i).Value.ToString)) Then
                    Dim sReturn As String = dicBlockDate(tblBlockPatient.Item(4, i).Value.ToString)

                    If (sReturn.Split("|")(0).Length > 0) Then
                        Try
                            If (dtDateMin < sReturn.Split("|")(0)) Then
                                dtDateMin = sReturn.Split("|")(0)
                            End If
                        Catch
                        End Try
                    End If
                    If (sReturn.Split("|")(1).Length > 0) Then
                        Try
                            If (dtDateMax > sReturn.Split("|")(1)) Then
                                dtDateMax = sReturn.Split("|")(1)
                            End If
                        Catch
                        End Try
                    End If
                End If

                If (dtpDateOfTest.Value >= dtDateMin AndAlso dtpDateOfTest.Value <= dtDateMax) Then
                    ' Only grid column 3 changes; the database row is updated by SaveData because
                    ' the value now differs from hidden column 5.
                    tblBlockPatient.Item(3, i).Value = dtpDateOfTest.Value
                Else
                    MessageBox.Show(oLanguage.CT("Testdatum") + " " + dtpDateOfTest.Value.ToShortDateString + " " + oLanguage.CT("außerhalb des erlaubten Datumbereichs!"), tblBlockPatient.Item(0, i).Value.ToString + " " + tblBlockPatient.Item(1, i).Value.ToString + "    " + dtDateMin.ToShortDateString + " - " + dtDateMax.ToShortDateString)
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Deaktivieren der ToolTips. Dies ist nötig damit im doppelten Datagrid der Scroll funktioniert
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tblBlock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.GotFocus
        ' Tooltips are shown only in the grid that has focus and are turned off again when it
        ' loses focus.
        tblBlock.ShowCellToolTips = True
    End Sub
    Private Sub tblBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.LostFocus
        tblBlock.ShowCellToolTips = False
    End Sub
    Private Sub tblBlockPatient_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlockPatient.GotFocus
        tblBlockPatient.ShowCellToolTips = True
    End Sub
    Private Sub tblBlockPatient_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlockPatient.LostFocus
        tblBlockPatient.ShowCellToolTips = False
    End Sub

    ''' <summary>
    ''' Objekte freigeben
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub WadBlock_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Releases the oLanguage object created with the form.
        If (oLanguage IsNot Nothing) Then
            oLanguage.Dispose()
        End If
    End Sub
End Class
