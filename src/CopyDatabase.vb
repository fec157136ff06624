''' <summary>
''' Copies the tables listed by the source database into a destination database while a form shows
''' one grid row per table. Either constructor builds the grid columns. In automatic mode the
''' constructor starts the copy at once; otherwise the start button starts it. The background worker
''' first runs the create script and then the update script line by line on the destination. For
''' each source table it empties the destination table, dumps the source rows as SQL in the
''' destination's dialect, runs that SQL, and at the end compacts the destination. Per-table results
''' reach the UI thread as COPY_RESULT values through ReportProgress, and the completion handler
''' shows the elapsed time or the error.
''' </summary>
Public Class CopyDatabase
    ''' <summary>
    ''' Result for one table, built on the worker thread and handed to bgwCopy_ProgressChanged as
    ''' the progress UserState. A blank sError is shown as "OK".
    ''' </summary>
    Private Structure COPY_RESULT
        Public sTable As String
        Public nRowsRead As Integer
        Public nRowsWrite As Integer
        Public sError As String
    End Structure

    Private oLanguage               As Language = New Language
    Private dbSource                As Database
    Private dbDestination           As Database
    Private tConnectionDestination  As DB_Connection
    ''' <summary>
    ''' Both scripts are copies taken from the ByRef parameters. Strings are immutable, so when the
    ''' worker rewrites sUpdateScript the caller's variable stays unchanged.
    ''' </summary>
    Private sCreateScript           As String = ""
    Private sUpdateScript           As String = ""
    ''' <summary>
    ''' Set only in automatic mode, where it makes a successful run close the form.
    ''' </summary>
    Private bClose                  As Boolean = False
    Private oTimer                  As xxlTimer = New xxlTimer

    ''' <summary>
    ''' Builds the form without a language style. In automatic mode it starts copying before the
    ''' form is shown.
    ''' </summary>
    Public Sub New(ByVal tConnectionSource As DB_Connection, ByVal tConnectionDestination As DB_Connection, ByRef sCreateScript As String, ByRef sUpdateScript As String, ByVal oAlternatingRowsColor As Color, Optional ByVal bAuto As Boolean = False)
        InitializeComponent()
        lbStat.Text = ""

        ' Applied before the columns are created, so the headers below take their text from
        ' oLanguage.CT.
        oLanguage.FormChangeLanguage(Me, "")

        dbSource = New Database(tConnectionSource, "")
        dbDestination = New Database(tConnectionDestination, "")

        Using oColumnTable As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            oColumnTable.Name = "colTable"
            oColumnTable.HeaderText = oLanguage.CT("Tabelle")
            oColumnTable.Width = 120
            Me.tblData.Columns.Add(oColumnTable)
        End Using
        Using oColumnCountRead As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            oColumnCountRead.Name = "colCountRead"
            oColumnCountRead.HeaderText = oLanguage.CT("gelesen")
            oColumnCountRead.Width = 80
            Me.tblData.Columns.Add(oColumnCountRead)
        End Using
        Using oColumnCountWrite As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            oColumnCountWrite.Name = "colCountWrite"
            oColumnCountWrite.HeaderText = oLanguage.CT("geschrieben")
            oColumnCountWrite.Width = 80
            Me.tblData.Columns.Add(oColumnCountWrite)
        End Using

        Using oColumnStatus As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            oColumnStatus.Name = "colStatus"
            oColumnStatus.HeaderText = oLanguage.CT("Status")
            oColumnStatus.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.tblData.Columns.Add(oColumnStatus)
        End Using

        Me.tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

        Me.sCreateScript = sCreateScript
        Me.sUpdateScript = sUpdateScript
        Me.tConnectionDestination = tConnectionDestination

        ' Automatic mode hides the start button and gives its height to the grid, so nothing can
        ' start a second run. It sizes the progress bar to the table count and starts the worker.
        If bAuto Then
            bClose = True
            pbStart.Enabled = False
            pbStart.Visible = False
            Me.tblData.Height = Me.tblData.Size.Height + pbStart.Height
            Dim aTable() As String = Nothing
            pbStart.Enabled = False
            dbSource.GetTables(aTable, False)
            ' One step per table, matching the single increment in bgwCopy_ProgressChanged. For
            ' example, 12 tables fill the bar after 12 reports.
            Me.pbStatus.Maximum = aTable.Length
            bgwCopy.WorkerReportsProgress = True
            bgwCopy.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Same as the other constructor, but sets the language style before the form text is
    ''' translated.
    ''' </summary>
    Public Sub New(ByVal tConnectionSource As DB_Connection, ByVal tConnectionDestination As DB_Connection, ByRef sCreateScript As String, ByRef sUpdateScript As String, ByVal oAlternatingRowsColor As Color, ByVal nStyle As Integer, Optional ByVal bAuto As Boolean = False)
        InitializeComponent()
        lbStat.Text = ""
        ' Must precede FormChangeLanguage so that the translation uses this style.
        oLanguage.Style = nStyle
        oLanguage.FormChangeLanguage(Me, "")

        dbSource = New Database(tConnectionSource, "")
        dbDestination = New Database(tConnectionDestination, "")

        Using oColumnTable As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            oColumnTable.Name = "colTable"
            oColumnTable.HeaderText = oLanguage.CT("Tabelle")
            oColumnTable.Width = 120
            Me.tblData.Columns.Add(oColumnTable)
        End Using
        Using oColumnCountRead As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            oColumnCountRead.Name = "colCountRead"
            oColumnCountRead.HeaderText = oLanguage.CT("gelesen")
            oColumnCountRead.Width = 80
            Me.tblData.Columns.Add(oColumnCountRead)
        End Using
        Using oColumnCountWrite As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            oColumnCountWrite.Name = "colCountWrite"
            oColumnCountWrite.HeaderText = oLanguage.CT("geschrieben")
            oColumnCountWrite.Width = 80
            Me.tblData.Columns.Add(oColumnCountWrite)
        End Using

        Using oColumnStatus As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            oColumnStatus.Name = "colStatus"
            oColumnStatus.HeaderText = oLanguage.CT("Status")
            oColumnStatus.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.tblData.Columns.Add(oColumnStatus)
        End Using

        Me.tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor


        Me.sCreateScript = sCreateScript
        Me.sUpdateScript = sUpdateScript
        Me.tConnectionDestination = tConnectionDestination

        If bAuto Then
            bClose = True
            pbStart.Enabled = False
            pbStart.Visible = False
            Me.tblData.Height = Me.tblData.Size.Height + pbStart.Height
            Dim aTable() As String = Nothing
            pbStart.Enabled = False
            dbSource.GetTables(aTable, False)
            Me.pbStatus.Maximum = aTable.Length
            bgwCopy.WorkerReportsProgress = True
            bgwCopy.RunWorkerAsync()
        End If

    End Sub


    ''' <summary>
    ''' The button stays disabled until bgwCopy_RunWorkerCompleted enables it again, which stops
    ''' overlapping runs.
    ''' </summary>
    Private Sub pbStart_Click(sender As Object, e As EventArgs) Handles pbStart.Click
        Dim aTable() As String = Nothing
        pbStart.Enabled = False
        dbSource.GetTables(aTable, False)
        Me.pbStatus.Maximum = aTable.Length
        bgwCopy.WorkerReportsProgress = True
        lbStat.Text = ""
        oTimer.Start()
        bgwCopy.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It touches no controls itself and sends all visible output
    ''' through ReportProgress.
    ''' </summary>
    Private Sub bgwCopy_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwCopy.DoWork
        Dim aTable() As String = Nothing

        tConnectionDestination.bTransaction = False
        tConnectionDestination.sDatabase = ""
        ' Errors are ignored: an existing destination already holds these tables and indexes.
        Using oDatabaseDestination As Database = New Database(tConnectionDestination, "")
            Call String.IsNullOrWhiteSpace(oDatabaseDestination.UpdateDatabaseScript(sCreateScript, False))
        End Using

        ' Turns every kind of line break into "|" so that Split gives one statement per line. CRLF
        ' is replaced before a bare LF so that no CR is left behind. For example, "A" & CRLF & "B"
        ' & LF & "C" becomes "A|B|C", which gives three statements.
        sUpdateScript = sUpdateScript.Replace(Environment.NewLine, "|").Replace(ControlChars.Lf, "|").Replace(ControlChars.VerticalTab, "|")

        Dim aUpdate() As String = sUpdateScript.Split("|")
        For Each sScript As String In aUpdate
            ' Skips the empty pieces left by a trailing break or blank lines. A line that fails, such
            ' as a block name comment or a change the destination already has, is passed over.
            If Not String.IsNullOrWhiteSpace(sScript) Then
                dbDestination.ExecuteSQL(sScript)

            End If
        Next

        dbSource.GetTables(aTable, False)
        For Each sTable As String In aTable
            Dim oCopyResult As COPY_RESULT = New COPY_RESULT
            ' Single quotes are removed from the name, so the DELETE statement, the dump and the
            ' grid row all use the bare table name.
            sTable = sTable.Replace("'", "")
            oCopyResult.sTable = sTable
            ' An empty return from the DELETE is taken to mean that the table exists and has been
            ' emptied. Any other return skips the copy for this table and records "Table not
            ' exists".
            If String.IsNullOrWhiteSpace(dbDestination.ExecuteSQL("DELETE FROM " & sTable)) Then
                ' TRANSACTION_LOG and USER_LOG are dumped through fixed column lists rather than
                ' the whole table. TRANSACTION_LOG alone is written with UpdateDatabaseScript
                ' instead of UpdateDatabaseScriptFast2.
                Select Case sTable.ToUpper()
                    Case "TRANSACTION_LOG"
                        ' The destination's type chooses the SQL dialect of the dump. Any type
                        ' other than Access or SQL Server falls through to SQLite, and only the
                        ' Access branch passes True for the last flag.
                        Select Case tConnectionDestination.nDatabaseTypeIndex
                            Case DB_Connection.eDatabaseType.DB_ACCESS
                                oCopyResult.sError = dbDestination.UpdateDatabaseScript(dbSource.SQLDumpTable("SELECT [SQL], OLD_VALUES, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM TRANSACTION_LOG", sTable, "[]", False, True, True, Database.eDatabaseType.DB_ACCESS, False, False, False, True), False)
                            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                                oCopyResult.sError = dbDestination.UpdateDatabaseScript(dbSource.SQLDumpTable("SELECT [SQL], OLD_VALUES, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM TRANSACTION_LOG", sTable, "[]", False, True, True, Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False), False)
                            Case Else
                                oCopyResult.sError = dbDestination.UpdateDatabaseScript(dbSource.SQLDumpTable("SELECT [SQL], OLD_VALUES, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM TRANSACTION_LOG", sTable, "[]", False, True, True, Database.eDatabaseType.DB_SQLITE, False, False, False, False), False)
                        End Select
                    Case "USER_LOG"
                        Select Case tConnectionDestination.nDatabaseTypeIndex
                            Case DB_Connection.eDatabaseType.DB_ACCESS
                                oCopyResult.sError = dbDestination.UpdateDatabaseScriptFast2(dbSource.SQLDumpTable("SELECT USER_NAME, WIN_USER_NAME, COMPUTER_NAME, USER_ROLL, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM USER_LOG", sTable, "[]", False, True, True, Database.eDatabaseType.DB_ACCESS, False, False, False, True), False)
                            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                                oCopyResult.sError = dbDestination.UpdateDatabaseScriptFast2(dbSource.SQLDumpTable("SELECT USER_NAME, WIN_USER_NAME, COMPUTER_NAME, USER_ROLL, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM USER_LOG", sTable, "[]", False, True, True, Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False), False)
                            Case Else
                                oCopyResult.sError = dbDestination.UpdateDatabaseScriptFast2(dbSource.SQLDumpTable("SELECT USER_NAME, WIN_USER_NAME, COMPUTER_NAME, USER_ROLL, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM USER_LOG", sTable, "[]", False, True, True, Database.eDatabaseType.DB_SQLITE, False, False, False, False), False)
                        End Select
                    Case Else
                        Select Case tConnectionDestination.nDatabaseTypeIndex
                            Case DB_Connection.eDatabaseType.DB_ACCESS
                                oCopyResult.sError = dbDestination.UpdateDatabaseScriptFast2(dbSource.SQLDumpTable(sTable, "[]", False, True, True, Database.eDatabaseType.DB_ACCESS, False, False, False, True, "", Nothing), False)
                            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                                oCopyResult.sError = dbDestination.UpdateDatabaseScriptFast2(dbSource.SQLDumpTable(sTable, "[]", False, True, True, Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False, "", Nothing), False)
                            Case Else
                                oCopyResult.sError = dbDestination.UpdateDatabaseScriptFast2(dbSource.SQLDumpTable(sTable, "[]", False, True, True, Database.eDatabaseType.DB_SQLITE, False, False, False, False, "", Nothing), False)
                        End Select
                End Select

                ' Both counts are read right after the dump and the write, so they belong to this
                ' table's operations. A table skipped by the failed DELETE keeps both counts at 0.
                oCopyResult.nRowsRead = dbSource.GetLastRows
                oCopyResult.nRowsWrite = dbDestination.GetLastRows

            Else
                oCopyResult.sError = "Table not exists"
            End If

            ' The percentage is always 0. The handler counts progress by adding one step per
            ' report.
            bgwCopy.ReportProgress(0, oCopyResult)

        Next
        ' Runs once, after every table has been handled, including tables that failed.
        dbDestination.CompactDatabase()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Each report appends one row, and row order follows the order in which
    ''' tables were copied.
    ''' </summary>
    Private Sub bgwCopy_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwCopy.ProgressChanged
        Dim oCopyResult As COPY_RESULT = e.UserState
        Me.tblData.Rows.Add(1)
        Me.tblData.Rows(tblData.RowCount - 1).Cells(0).Value = oCopyResult.sTable
        Me.tblData.Rows(tblData.RowCount - 1).Cells(1).Value = oCopyResult.nRowsRead.ToString()
        Me.tblData.Rows(tblData.RowCount - 1).Cells(2).Value = oCopyResult.nRowsWrite.ToString()
        If Not String.IsNullOrWhiteSpace(oCopyResult.sError) Then
            Me.tblData.Rows(tblData.RowCount - 1).Cells(3).Value = oCopyResult.sError
        Else
            Me.tblData.Rows(tblData.RowCount - 1).Cells(3).Value = "OK"
        End If

        ' Scrolls to the row just added. For example, after the third report Value is 3, so the
        ' grid shows index 2, which is that row.
        Me.pbStatus.Value += 1
        Me.tblData.FirstDisplayedScrollingRowIndex = pbStatus.Value - 1
        Me.tblData.ClearSelection()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' A worker exception replaces the elapsed-time text with its message.
    ''' </summary>
    Private Sub bgwCopy_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwCopy.RunWorkerCompleted
        oTimer.Stop()
        lbStat.Text = oTimer.TimerResultAutoExtended2()
        If e.Error IsNot Nothing Then
            lbStat.Text = e.Error.Message
        End If

        pbStart.Enabled = True
        ' Reset so that a later click on the start button begins the bar again from zero.
        pbStatus.Value = 0
        ' The form closes only after a successful automatic run. After an error it stays open so
        ' the message remains readable.
        If bClose AndAlso e.Error Is Nothing Then
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Opens the status text of the clicked row in a modal viewer. A double-click on the header
    ''' gives RowIndex -1, and the exception from Item is swallowed by the empty Catch.
    ''' </summary>
    Private Sub tblData_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tblData.CellDoubleClick
        Try
            Using oWadTextViewer As WadTextViewer = New WadTextViewer(tConnectionDestination, "Fehlerprotokoll", Me.tblData.Item(3, e.RowIndex).Value.ToString(), Me.Font.Size, "", 0, Nothing, True, False, False)
                oWadTextViewer.StartPosition = FormStartPosition.CenterParent
                oWadTextViewer.ShowDialog()
            End Using
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Cell tooltips are shown only while the grid has focus.
    ''' </summary>
    Private Sub tblData_GotFocus(sender As Object, e As EventArgs) Handles tblData.GotFocus
        tblData.ShowCellToolTips = True
    End Sub

    Private Sub tblData_LostFocus(sender As Object, e As EventArgs) Handles tblData.LostFocus
        tblData.ShowCellToolTips = False
    End Sub

    ''' <summary>
    ''' The window stays open while the copy is still running.
    ''' </summary>
    Private Sub CopyDatabase_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If bgwCopy.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The null-conditional calls skip any object that was never created.
    ''' </summary>
    Private Sub CopyDatabase_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        dbSource?.Dispose()
        dbDestination?.Dispose()
        oLanguage?.Dispose()
    End Sub
End Class
