' Windows Forms SQL editor that connects to the first entry of the connection dictionary, lists
' its tables and views, and runs the editor text in two ways. A query goes through bgwSQL, whose
' finished Database replaces dbData and fills the result grid; a script goes through bgwSQL2 on
' its own Database and only reports errors and affected rows. Every SQL button checks that neither
' worker is busy, so at most one SQL job runs at a time, and both rely on tConnection and dbData
' being set by the constructor. The result grid can then be searched, copied, saved as CSV, XML or
' HTML, or printed through a third worker; deleted rows are appended to the script as DELETE
' statements.
Imports cynedex.Functions
Imports System.Runtime.CompilerServices
Imports System.ComponentModel
Imports System.Globalization
Imports Controls1
Imports System.Data
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.Common

Partial Public Class SmallSqlEditor
    Inherits System.Windows.Forms.Form

    Private oLanguage As New Language
    ''' <summary>
    ''' Text of the last error, set by the connection check and by both SQL workers; an empty string
    ''' means no error was recorded.
    ''' </summary>
    Private sGlobalError As String = ""
    ''' <summary>
    ''' Splitter position saved when pbRed collapses the upper panel to 40 pixels; it stays 0 until
    ''' the first collapse.
    ''' </summary>
    Private nOldSplitterDistance As Integer = 0
    ''' <summary>
    ''' Set of view names used to draw and colour views red; the values are always empty strings and
    ''' only the keys are read.
    ''' </summary>
    Private dicView As New Generic.Dictionary(Of String, String)
    Private oHandler As New Generic.List(Of Object)
    ''' <summary>
    ''' Passed to GetTables and GetViews; the shown code never changes it, so it stays False.
    ''' </summary>
    Private bSystemTables As Boolean = False
    ''' <summary>
    ''' Search position: the row of the last match and the column after it, where SearchTable
    ''' continues.
    ''' </summary>
    Private nSearchColumn As Integer = 0
    Private nSearchRow As Integer = 0
    ''' <summary>
    ''' Zoom factor of the script box, kept between 0.25 and 5 in steps of 0.25.
    ''' </summary>
    Private nZoom As Single = 1.0
    ''' <summary>
    ''' Page total reported by the print document, reset to 0 for each print so the status shows no
    ''' total until it is known.
    ''' </summary>
    Private nMaxPage As Integer = 0
    Private nStyle As Integer = 0

    ''' <summary>
    ''' bgwSQL runs queries whose result goes to the grid; bgwSQL2 runs scripts and reports only
    ''' errors and row counts.
    ''' </summary>
    Private WithEvents bgwSQL As New BackgroundWorker
    Private WithEvents bgwSQL2 As New BackgroundWorker
    ''' <summary>
    ''' Hand-over slot: bgwSQL_DoWork stores its Database here and bgwSQL_RunWorkerCompleted moves
    ''' it into dbData on the UI thread.
    ''' </summary>
    Private dbResult As Database
    Private WithEvents bgwPrint As New BackgroundWorker
    Private WithEvents oPrintDocument As New DocumentPrinting(0)

#Region "New / Destroy"
    ''' <summary>
    ''' Builds the form, takes the first connection as tConnection, lists its tables and views into
    ''' coTables and checks the connection by asking for the database version; afterwards it fills
    ''' the option lists for bracketing, delimiters and line-break replacement. With an empty
    ''' dictionary, dbData and tConnection stay unset and every later use of them fails or is
    ''' caught.
    ''' </summary>
    Public Sub New(ByVal dicConnection As Generic.Dictionary(Of String, DB_Connection), Optional ByVal oAlternatingRowsColor As Drawing.Color = Nothing, Optional ByVal nStyle As Integer = 0)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' The style goes to the language object before FormChangeLanguage so the texts are applied
        ' with that style.
        oLanguage.Style = nStyle
        Me.MinimumSize = New System.Drawing.Size(450, 200)
        Me.nStyle = nStyle
        tblEditor.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        oLanguage.FormChangeLanguage(Me, "")
        ' Comparing with Nothing compares with an empty Color, so WhiteSmoke stays unless a real
        ' colour is passed.
        If oAlternatingRowsColor <> Nothing Then tblEditor.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

        dfEditor.Select()
        Me.dicConnection = dicConnection
        AddConnection()

        If dicConnection.Count > 0 Then
            ' The loop only takes the first value in the dictionary's enumeration order, then
            ' exits.
            For Each tDBConnection As DB_Connection In dicConnection.Values
                Me.tConnection = tDBConnection
                Exit For
            Next

            Me.dbData = New Database(tConnection, "Data")
            Dim sTables As String()
            sTables = Nothing
            ' Any failure while reading tables is swallowed and leaves the list as it is; single
            ' quotes are stripped from each name.
            Try
                dbData.GetTables(sTables, bSystemTables)
                coTables.Items.Clear()
                For Each sTable As String In sTables
                    coTables.Items.Add(sTable.Replace("'", ""))
                Next
            Catch ex As Exception
            End Try
            ' On an empty list Items(0) throws and the catch leaves the selection empty.
            Try
                coTables.Text = coTables.Items(0).ToString
            Catch ex As Exception

            End Try

            sTables = Nothing
            ' Views are appended after the tables and also recorded in dicView; a duplicate view
            ' name makes dicView.Add throw, which ends the loop for the remaining views.
            Try
                dbData.GetViews(sTables, bSystemTables)
                For Each sTable As String In sTables
                    coTables.Items.Add(sTable.Replace("'", ""))
                    dicView.Add(sTable.Replace("'", ""), "")
                Next
            Catch ex As Exception

            End Try

            ' With no tables and no views the combo box is disabled; bgwSQL_RunWorkerCompleted
            ' then fills the column list from each query result.
            If coTables.Items.Count = 0 Then
                coTables.Enabled = False
            Else
                coTables.Enabled = True
            End If
            Try
                ' A non-blank version string counts as connected; a blank one keeps the red light
                ' and shows the last database error.
                If Not String.IsNullOrWhiteSpace(dbData.GetDBVersion) Then
                    lbConnect.Text = oLanguage.CT("Verbunden")
                    pbRed.Picture = PushButton.ePicture.GREEN
                    tConnection.bConnection = True

                    System.Windows.Forms.Application.DoEvents()
                Else
                    tConnection.bConnection = False
                    lbConnect.Text = ""
                    sGlobalError = dbData.GetLastError
                    lbStatus.Text = oLanguage.CT("Fehler") & " : " & dbData.GetLastError
                End If
            Catch
                tConnection.bConnection = False
                lbConnect.Text = ""
                pbRed.Picture = PushButton.ePicture.RED
                tConnection.bConnection = False
                System.Windows.Forms.Application.DoEvents()
            End Try

        End If
        ' Index order matters: 0 means no bracketing, 1 double quotes, 2 square brackets, 3
        ' backticks.
        mnuBrecket.Items.Add(oLanguage.CT("Keine Klammerung"))
        mnuBrecket.Items.Add("""" & oLanguage.CT("Klammerung") & """")
        mnuBrecket.Items.Add("[" & oLanguage.CT("Klammerung") & "]")
        mnuBrecket.Items.Add("`" & oLanguage.CT("Klammerung") & "`")
        mnuBrecket.SelectedIndex = 0

        mnuDelimiter.Items.Add(",")
        mnuDelimiter.Items.Add(";")
        mnuDelimiter.Items.Add("$")
        mnuDelimiter.Items.Add("*")
        mnuDelimiter.Items.Add("@")
        mnuDelimiter.Items.Add("|")
        mnuDelimiter.Items.Add(":")
        mnuDelimiter.Items.Add("/")
        mnuDelimiter.Items.Add("\")
        mnuDelimiter.Items.Add("~")
        ' When the culture uses a decimal comma, ";" becomes the default value delimiter so
        ' numbers like 1,5 do not split into two values.
        If System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator = "," Then mnuDelimiter.SelectedIndex = 1 Else mnuDelimiter.SelectedIndex = 0

        ' Index 0 stands for a line break between rows; mnuCopyCellValue treats any index up to 0
        ' that way.
        mnuColumnDelimiter.Items.Add(oLanguage.CT("Neue Zeile"))
        mnuColumnDelimiter.Items.Add(";")
        mnuColumnDelimiter.Items.Add(",")
        mnuColumnDelimiter.Items.Add("$")
        mnuColumnDelimiter.Items.Add("*")
        mnuColumnDelimiter.Items.Add("@")
        mnuColumnDelimiter.Items.Add("|")
        mnuColumnDelimiter.Items.Add(":")
        mnuColumnDelimiter.Items.Add("/")
        mnuColumnDelimiter.Items.Add("\")
        mnuColumnDelimiter.Items.Add("~")
        mnuColumnDelimiter.SelectedIndex = 0

        ' Index 0 stands for leaving line breaks inside values as they are.
        mnuNewLineReplacement.Items.Add(oLanguage.CT("Keine Ersetzung"))
        mnuNewLineReplacement.Items.Add(";")
        mnuNewLineReplacement.Items.Add(",")
        mnuNewLineReplacement.Items.Add("$")
        mnuNewLineReplacement.Items.Add("*")
        mnuNewLineReplacement.Items.Add("@")
        mnuNewLineReplacement.Items.Add("|")
        mnuNewLineReplacement.Items.Add(":")
        mnuNewLineReplacement.Items.Add("/")
        mnuNewLineReplacement.Items.Add("\")
        mnuNewLineReplacement.Items.Add("~")
        mnuNewLineReplacement.SelectedIndex = 0

        mnuBrecket.Text = mnuBrecket.Items(0).ToString
        ' mnuDatabase is not filled here, so it must already hold an item or Items(0) throws in
        ' the constructor.
        mnuDatabase.Text = mnuDatabase.Items(0).ToString
        ' The grid is made double-buffered after setup so large results scroll without flicker.
        EnableDoubleBuffered(tblEditor)
    End Sub
#End Region

#Region "Menu & Toolbar"
    ''' <summary>
    ''' Menu entry and toolbar button both clear the script and the status text.
    ''' </summary>
    Private Sub NeuesScriptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewScript.Click
        dfEditor.Text = ""
        lbStatus.Text = ""
    End Sub

    Private Sub pbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNew.Click
        dfEditor.Text = ""
        lbStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Loads a script file and replaces the whole editor text with its content.
    ''' </summary>
    Private Sub ScriptLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadScript.Click
        ofdDialog.Multiselect = False
        ofdDialog.FileName = ""
        ofdDialog.Title = oLanguage.CT("Datenbank Script laden")
        ofdDialog.Filter = "Datenbank Script (*.sql)|*.sql|" & oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
        If ofdDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Using oData As New ReadWrite(ofdDialog.FileName)
                dfEditor.Text = oData.ReadFileToString
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Writes the whole editor text, not only a selection, to the chosen file.
    ''' </summary>
    Private Sub ScriptSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveScript.Click
        ofdSave.Title = oLanguage.CT("Datenbank Script speichern")
        ofdSave.Filter = "Datenbank Script (*.sql)|*.sql|" & oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Using oData As New ReadWrite(ofdSave.FileName)
                oData.WriteStringToFile(dfEditor.Text)
            End Using
        End If
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub
#End Region

#Region "SQL Ausführen"
    ''' <summary>
    ''' Runs a query through bgwSQL; it does nothing when the text is blank or either worker is
    ''' busy.
    ''' </summary>
    Private Sub pbSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSend.Click
        If Not String.IsNullOrWhiteSpace(dfEditor.Text) AndAlso (Not bgwSQL.IsBusy And Not bgwSQL2.IsBusy) Then
            ' A new timer for each run; bgwSQL_RunWorkerCompleted stops it and shows the elapsed
            ' time.
            oGlobalTimer = New xxlTimer
            pbRed.Picture = PushButton.ePicture.RED
            lbStatus.Text = ""
            System.Windows.Forms.Application.DoEvents()
            oGlobalTimer.Start()
            Try
                ' Clearing fails when dbData was never created; that is ignored because the worker
                ' builds its own Database.
                dbData.ClearDataSet()
            Catch ex As Exception

            End Try
            ' With a selection, only the selected text is sent, so one statement of a longer
            ' script can be run alone.
            If dfEditor.SelectionLength > 0 Then
                ' Ausschnitt
                Dim tParam As New BGW_SQL
                tParam.sSQL = dfEditor.Text.ToString.Substring(dfEditor.SelectionStart, dfEditor.SelectionLength)
                Try
                    ' A "join" found after the first character names the result table "Data",
                    ' since the result belongs to no single table; for "select * from a join b"
                    ' IndexOf returns 16 and "Data" is chosen.
                    If tParam.sSQL.ToLower.IndexOf("join") > 0 Then
                        tParam.sTableName = "Data"
                    Else
                        tParam.sTableName = coTables.Text
                    End If
                Catch ex As Exception
                    tParam.sTableName = coTables.Text
                End Try
                tParam.tConnection = tConnection
                bgwSQL.RunWorkerAsync(tParam)
            Else
                ' Gesamt
                Dim tParam As New BGW_SQL
                tParam.sSQL = dfEditor.Text.ToString
                Try
                    If tParam.sSQL.ToLower.IndexOf("join") > 0 Then
                        tParam.sTableName = "Data"
                    Else
                        tParam.sTableName = coTables.Text
                    End If
                Catch ex As Exception
                    tParam.sTableName = coTables.Text
                End Try
                tParam.tConnection = tConnection
                bgwSQL.RunWorkerAsync(tParam)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the whole editor text as a script through bgwSQL2; selections are ignored and the
    ''' result grid is left untouched.
    ''' </summary>
    Private Sub pbScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbScript.Click
        If Not String.IsNullOrWhiteSpace(dfEditor.Text) Then
            If Not bgwSQL.IsBusy AndAlso Not bgwSQL2.IsBusy Then
                oGlobalTimer = New xxlTimer

                ' The transaction flag is only switched on here; bgwSQL2_RunWorkerCompleted
                ' switches it off again after every script.
                If mnuTransaction.Checked Then tConnection.bTransaction = True
                ' For Access connections under the IsCoreFramework condition, the script always
                ' runs without a transaction.
                If IsCoreFramework() AndAlso tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Then
                    tConnection.bTransaction = False
                End If
                pbRed.Picture = PushButton.ePicture.RED
                lbStatus.Text = ""
                sGlobalError = ""
                Dim tParam As New BGW_SQL
                tParam.sSQL = dfEditor.Text
                tParam.sTableName = "Data"
                tParam.tConnection = tConnection

                oGlobalTimer.Start()
                bgwSQL2.RunWorkerAsync(tParam)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so it reads only the parameter object and touches no controls.
    ''' </summary>
    Private Sub bgwSQL_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwSQL.DoWork
        Dim oData As New BGW_SQL
        oData = CType(e.Argument, BGW_SQL)
        Dim oReturn As New BGW_SQL_Return
        ' The worker fills its own Database instance. The completed handler takes it over as the
        ' form-wide dbData, so the UI thread does not use it while the query runs.
        Dim dbWork As New Database(oData.tConnection, oData.sTableName)
        dbWork.DataTableName = oData.sTableName
        oReturn.sError = dbWork.SqlDataSet(oData.sSQL)
        oReturn.nRows = dbWork.GetLastRows
        ' Stored in the field rather than in e.Result, which carries only the error text and row
        ' count.
        dbResult = dbWork
        e.Result = oReturn
    End Sub

    ''' <summary>
    ''' Back on the UI thread: takes over the worker's Database as dbData, binds its first table to
    ''' the grid read-only and shows time, errors and row count.
    ''' </summary>
    Private Sub bgwSQL_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSQL.RunWorkerCompleted
        Dim oReturn As New BGW_SQL_Return
        oReturn = CType(e.Result, BGW_SQL_Return)
        dbData = dbResult
        lbStatus.AutoSize = True
        If Not String.IsNullOrWhiteSpace(oReturn.sError) Then lbStatus.Text = oLanguage.CT("Fehler") & ": " & oReturn.sError
        sGlobalError = oReturn.sError
        tblEditor.AutoGenerateColumns = True
        ' Clearing the source first makes the grid regenerate its columns for the new result.
        tblEditor.DataSource = Nothing
        If dbData.GetDataSet.Tables.Count > 0 Then
            tblEditor.DataSource = dbData.GetDataSet.Tables(0)
        End If
        tblEditor.ReadOnly = True
        tblEditor.Refresh()
        oGlobalTimer.Stop()
        lbTimer.Text = oGlobalTimer.TimerResultAutoExtended3
        Me.Refresh()
        ' Grid rows are preferred; without a result table the affected-row count is used, so an
        ' UPDATE touching 3 rows shows "3" with the plural word, and exactly 1 uses the singular.
        If tblEditor.RowCount = 1 Then
            lbRows.Text = tblEditor.RowCount.ToString & " " & oLanguage.CT("Zeile")
        ElseIf tblEditor.RowCount > 1 Then
            lbRows.Text = tblEditor.RowCount.ToString & " " & oLanguage.CT("Zeilen")
        ElseIf oReturn.nRows = 1 Then
            lbRows.Text = oReturn.nRows & " " & oLanguage.CT("Zeile")
        ElseIf oReturn.nRows > 1 Then
            lbRows.Text = oReturn.nRows & " " & oLanguage.CT("Zeilen")
        Else
            lbRows.Text = "0 " & oLanguage.CT("Zeilen")
        End If
        ' The column list is rebuilt from the result's columns only when it is empty or there is
        ' no table list to take columns from.
        If coColumns.Items.Count = 0 OrElse coTables.Enabled = False Then
            If dbData.GetDataSet.Tables.Count > 0 Then
                Using dtTableSchema As DataTable = dbData.GetDataSet.Tables(0)
                    Try
                        coColumns.Items.Clear()
                        For nColumn As Integer = 0 To dtTableSchema.Columns.Count - 1
                            coColumns.Items.Add(dtTableSchema.Columns(nColumn).ColumnName)
                        Next
                        coColumns.Enabled = True
                        ' A result without columns makes Items(0) throw; the catch leaves the list
                        ' cleared.
                        coColumns.Text = coColumns.Items(0).ToString
                    Catch
                    End Try
                End Using
            End If
        End If
        ' The green light marks the end of the run; pbSend, pbScript and pbRefresh switched it to
        ' red.
        pbRed.Picture = PushButton.ePicture.GREEN
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the script on a Database of its own, disposed afterwards, so dbData and the grid stay
    ''' as they were.
    ''' </summary>
    Private Sub bgwSQL2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwSQL2.DoWork
        Dim oData As New BGW_SQL
        oData = CType(e.Argument, BGW_SQL)
        Dim oReturn As New BGW_SQL_Return
        Using db As New Database(oData.tConnection, oData.sTableName)
            oReturn.sError = db.UpdateDatabaseScript(oData.sSQL, True)
            oReturn.nRows = db.GetLastRows
        End Using

        e.Result = oReturn
    End Sub

    ''' <summary>
    ''' Shows time and affected rows, then tells through a message box whether the script ended with
    ''' errors.
    ''' </summary>
    Private Sub bgwSQL2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSQL2.RunWorkerCompleted
        oGlobalTimer.Stop()
        Dim oReturn As New BGW_SQL_Return
        oReturn = CType(e.Result, BGW_SQL_Return)
        lbTimer.Text = oGlobalTimer.TimerResultAutoExtended3
        If oReturn.nRows = 1 Then
            lbRows.Text = oReturn.nRows.ToString & " " & oLanguage.CT("Zeile")
        ElseIf oReturn.nRows > 1 Then
            lbRows.Text = oReturn.nRows.ToString & " " & oLanguage.CT("Zeilen")
        Else
            lbRows.Text = "0 " & oLanguage.CT("Zeilen")
        End If
        Me.Refresh()
        If Not String.IsNullOrWhiteSpace(oReturn.sError) Then
            MessageBox.Show("Datenbank-Script mit Fehlern beendet!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            lbStatus.Text = oReturn.sError
            sGlobalError = oReturn.sError
        Else
            MessageBox.Show("Datenbank-Script ohne Fehler beendet!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Resets the flag set in pbScript_Click so later queries do not run in a transaction.
        tConnection.bTransaction = False
        pbRed.Picture = PushButton.ePicture.GREEN
    End Sub
#End Region

#Region "Tabelle/Spalte"
    ''' <summary>
    ''' Views are shown in red in the edit part too, then the column list follows the new selection.
    ''' </summary>
    Private Sub coTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coTables.SelectedIndexChanged
        If dicView.ContainsKey(coTables.Text) Then
            coTables.ForeColor = System.Drawing.Color.Red
        Else
            coTables.ForeColor = coColumns.ForeColor
        End If

        ChangeColumns()
    End Sub

    ''' <summary>
    ''' Points dbData at the chosen table, drops its old data and lists the table's columns. The
    ''' column box stays disabled when there are none, and any failure, such as an unset dbData, is
    ''' swallowed.
    ''' </summary>
    Public Sub ChangeColumns()
        Try
            dbData.DataTableName = coTables.Text
            dbData.ClearDataSet()
            Dim sColumns As String() = Nothing
            dbData.GetColumns(sColumns)
            coColumns.Items.Clear()
            coColumns.Text = ""
            coColumns.Enabled = False
            For Each sColumn As String In sColumns
                coColumns.Items.Add(sColumn.Replace("'", ""))
            Next
            If coColumns.Items.Count > 0 Then
                coColumns.Text = coColumns.Items(0).ToString
                coColumns.Enabled = True
            End If
            ' Sorting follows the menu option each time the list is rebuilt.
            coColumns.Sorted = mnuSortColumn.Checked
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Owner-draws each entry of the table list so views appear in red.
    ''' </summary>
    Private Sub coTables_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles coTables.DrawItem
        Try
            Dim sText As String = Nothing
            With e
                Dim g As Graphics = .Graphics
                Dim rcBounds As Rectangle = .Bounds
                ' The highlight rectangle is shrunk by one pixel on each side; the normal
                ' background fills the full bounds.
                rcBounds.Inflate(-1, -1)
                Dim isSelected As Boolean = (.State And DrawItemState.Selected) <> 0
                Dim isHosted As Boolean = (.State And DrawItemState.ComboBoxEdit) <> 0
                ' The highlight is only drawn inside the open list; the edit part keeps the form
                ' colour even when selected.
                If isSelected And Not isHosted Then

                    ' Wenn das Item Selected(highlighted) ist und die Combobox geöffnet ist, werden wir die Highlight Farbe malen.
                    Using sb As New SolidBrush(SystemColors.Highlight)
                        g.FillRectangle(sb, rcBounds)
                    End Using
                Else

                    ' Hintergrund in der Farbe des Formulars zeichnen.
                    Using sb As New SolidBrush(Me.BackColor)
                        g.FillRectangle(sb, .Bounds)
                    End Using
                End If

                rcBounds = Nothing

                Dim fontPaint As Font = Me.Font
                Try
                    ' With no item, e.Index is -1 and Items throws; sText stays Nothing,
                    ' ContainsKey then throws and the outer catch draws no text.
                    sText = coTables.Items(e.Index).ToString

                Catch
                    sText = Nothing
                End Try

                Dim yPos As Integer = .Bounds.Top + 1

                If dicView.ContainsKey(sText) Then
                    g.DrawString(sText, fontPaint, Brushes.Red, 5, yPos)
                Else
                    Using sb As New SolidBrush(Me.ForeColor)
                        g.DrawString(sText, fontPaint, sb, 5, yPos)
                    End Using
                End If

            End With
        Catch
        End Try
    End Sub
#End Region

#Region "Tabelle lesen"
    ''' <summary>
    ''' Reads the whole selected table through bgwSQL, with the same busy check and timing as
    ''' pbSend_Click.
    ''' </summary>
    Private Sub pbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRefresh.Click
        If Not bgwSQL.IsBusy And Not bgwSQL2.IsBusy Then
            oGlobalTimer = New xxlTimer
            pbRed.Picture = PushButton.ePicture.RED
            lbStatus.Text = ""
            System.Windows.Forms.Application.DoEvents()
            oGlobalTimer.Start()
            Try
                dbData.ClearDataSet()
            Catch ex As Exception

            End Try

            Dim tParam As New BGW_SQL
            ' A closing bracket inside the name is doubled so the name stays inside the square
            ' brackets; the table "a]b" gives SELECT * FROM [a]]b].
            tParam.sSQL = "SELECT * FROM [" & coTables.Text.Replace("]", "]]") & "]"
            tParam.sTableName = coTables.Text
            tParam.tConnection = tConnection

            bgwSQL.RunWorkerAsync(tParam)
        End If
    End Sub
#End Region

#Region "SplitContainer"
    ''' <summary>
    ''' Toggles the upper panel: above 40 pixels it collapses to 40 and remembers the old position,
    ''' otherwise the remembered position is restored.
    ''' </summary>
    Private Sub pbRed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRed.Click
        If scMain.SplitterDistance > 40 Then
            nOldSplitterDistance = scMain.SplitterDistance
            scMain.SplitterDistance = 40
        Else
            scMain.SplitterDistance = nOldSplitterDistance
        End If
    End Sub


    ''' <summary>
    ''' Replaces the "*" of select lists in the script with all column names of the column list,
    ''' each passed through SetBrecket.
    ''' </summary>
    Private Sub mnuExpandColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExpandColumn.Click
        Dim sColumns As String = ""
        Try
            Dim nColumn As Integer = 0
            For nColumn = 0 To coColumns.Items.Count - 1
                ' The separator is only added between names, so the list never starts with a
                ' comma.
                If Not String.IsNullOrWhiteSpace(sColumns) Then
                    sColumns &= ", "
                    If mnuColumsNewLine.Checked Then sColumns &= System.Environment.NewLine
                End If

                sColumns &= SetBrecket(coColumns.Items(nColumn).ToString)
            Next
            ' Columns A and B with the new-line option give "A, " + line break + "B" + line break;
            ' without it they give "A, B ". The trailing line break or space keeps the list apart
            ' from the rest of the statement.
            If mnuColumsNewLine.Checked AndAlso Not String.IsNullOrWhiteSpace(sColumns) Then
                sColumns &= System.Environment.NewLine
            ElseIf Not String.IsNullOrWhiteSpace(sColumns) Then
                sColumns &= " "
            End If
            ' Only the "*" of a select list (after SELECT, DISTINCT or TOP n) is replaced. With columns A
            ' and B and no bracketing, "SELECT * FROM T" becomes "SELECT A, B FROM T".
            dfEditor.Text = System.Text.RegularExpressions.Regex.Replace(dfEditor.Text, "(\bselect\s+(?:distinct\s+)?(?:top\s+\d+\s+)?)\*", Function(m As System.Text.RegularExpressions.Match) m.Groups(1).Value & sColumns, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Catch
        End Try
    End Sub

#End Region

#Region "Editor: Bearbeiten, Zoom"
    Private Sub mnuUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUndo.Click
        dfEditor.Undo()
    End Sub

    Private Sub mnuRedo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRedo.Click
        dfEditor.Redo()
    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCut.Click
        dfEditor.Cut()
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCopy.Click
        dfEditor.Copy()
    End Sub

    Private Sub mnuInsertText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuInsertText.Click
        Try
            ' Errors from pasting, such as clipboard access failures, are ignored.
            dfEditor.Paste()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selection, or without one the character after the caret.
    ''' </summary>
    Private Sub mnuDeleteText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteText.Click
        If dfEditor.SelectionLength > 0 Then
            dfEditor.SelectedText = ""
        ElseIf dfEditor.SelectionStart < dfEditor.TextLength Then
            dfEditor.Select(dfEditor.SelectionStart, 1)
            dfEditor.SelectedText = ""
        End If
    End Sub

    Private Sub mnuSelectAllText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSelectAllText.Click
        dfEditor.SelectAll()
    End Sub

    ''' <summary>
    ''' Zoom of the script text in steps of 0.25 between 0.25 and 5.
    ''' </summary>
    Private Sub mnuZoomIn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuZoomIn.Click
        ' The steps are exact in binary, so 4.75 goes to exactly 5.0 and further clicks keep 5.
        If nZoom < 5.0F Then nZoom += 0.25F
        dfEditor.ZoomFactor = nZoom
    End Sub

    Private Sub mnuZoomOut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuZoomOut.Click
        If nZoom > 0.25F Then nZoom -= 0.25F
        dfEditor.ZoomFactor = nZoom
    End Sub

    Private Sub mnuZoomOriginal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuZoomOriginal.Click
        nZoom = 1.0F
        dfEditor.ZoomFactor = nZoom
    End Sub
#End Region

#Region "Ergebnistabelle: Suchen, Kopieren, Speichern"
    ''' <summary>
    ''' A new search text starts the search at the first cell again.
    ''' </summary>
    Private Sub dfSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dfSearch.TextChanged
        nSearchRow = 0
        nSearchColumn = 0
    End Sub

    ''' <summary>
    ''' Search always starts again at the first cell; the next-search button continues from the
    ''' stored position.
    ''' </summary>
    Private Sub pbSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSearch.Click, mnuSearch.Click
        nSearchRow = 0
        nSearchColumn = 0
        SearchTable()
    End Sub

    Private Sub pbSearchNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSearchNext.Click, mnuSearchNext.Click
        SearchTable()
    End Sub

    ''' <summary>
    ''' Selects the next cell from (nSearchRow, nSearchColumn) on whose text contains dfSearch
    ''' (case-insensitive) and moves the position behind it. Returns False when no further cell matches.
    ''' </summary>
    Private Function SearchTable() As Boolean
        ' Both the search text and the cell text are lowercased, so the comparison ignores case; a
        ' blank search does nothing.
        Dim sSearch As String = dfSearch.Text.Trim.ToLower
        If String.IsNullOrEmpty(sSearch) Then Return False
        For nRow As Integer = nSearchRow To tblEditor.RowCount - 1
            ' Only the row of the last match starts at the stored column; every later row starts
            ' at column 0.
            For nColumn As Integer = If(nRow = nSearchRow, nSearchColumn, 0) To tblEditor.ColumnCount - 1
                Dim oValue As Object = tblEditor.Item(nColumn, nRow).Value
                If oValue IsNot Nothing AndAlso oValue.ToString.ToLower.Contains(sSearch) Then
                    tblEditor.ClearSelection()
                    tblEditor.CurrentCell = tblEditor.Item(nColumn, nRow)
                    tblEditor.Item(nColumn, nRow).Selected = True
                    nSearchRow = nRow
                    ' The next search starts one column further on; after a match in the last of 3
                    ' columns, nSearchColumn becomes 3, that row's inner loop is empty and the
                    ' search goes on at the next row.
                    nSearchColumn = nColumn + 1
                    lbStatus.Text = ""
                    Return True
                End If
            Next
        Next
        ' When nothing is found the position goes back to the start, so the following search
        ' begins at the top again.
        nSearchRow = 0
        nSearchColumn = 0
        lbStatus.Text = oLanguage.CT("Nicht gefunden") & ": " & dfSearch.Text
        Return False
    End Function

    ''' <summary>
    ''' Copies the selected cells: values of a row joined by the delimiter, rows by the row
    ''' delimiter (new line or the chosen sign), line breaks inside values replaced when chosen.
    ''' </summary>
    Private Sub mnuCopyCellValue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCopyCellValue.Click
        If tblEditor.SelectedCells.Count = 0 Then Exit Sub
        ' An index of 0 (or -1 with nothing chosen) means a line break between rows.
        Dim sRowDelimiter As String = If(mnuColumnDelimiter.SelectedIndex <= 0, Environment.NewLine, mnuColumnDelimiter.Text)
        Dim sNewLine As String = If(mnuNewLineReplacement.SelectedIndex <= 0, Nothing, mnuNewLineReplacement.Text)
        Dim lstRows As New List(Of String)
        ' Cells are sorted by row, then by column, and grouped per row. With "," as delimiter,
        ' cells (0,0)=a, (0,1)=b and (1,0)=c give "a,b", a line break, then "c", whatever order
        ' they were selected in.
        For Each oGroup In tblEditor.SelectedCells.Cast(Of DataGridViewCell).OrderBy(Function(c) c.RowIndex).ThenBy(Function(c) c.ColumnIndex).GroupBy(Function(c) c.RowIndex)
            lstRows.Add(String.Join(mnuDelimiter.Text, oGroup.Select(Function(c)
                                                                       Dim sValue As String = If(c.Value Is Nothing, "", c.Value.ToString)
                                                                       ' CR LF is replaced first so it becomes one sign;
                                                                       ' lone LF and CR follow. "x" CR LF "y" with ";"
                                                                       ' gives "x;y".
                                                                       If sNewLine IsNot Nothing Then sValue = sValue.Replace(Environment.NewLine, sNewLine).Replace(vbLf, sNewLine).Replace(vbCr, sNewLine)
                                                                       Return sValue
                                                                   End Function)))
        Next
        Try
            ' Clipboard failures are ignored.
            Clipboard.SetText(String.Join(sRowDelimiter, lstRows))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Saves the result table as CSV (with the chosen delimiter), XML or HTML.
    ''' </summary>
    Private Sub mnuSaveTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSaveTable.Click
        ' Without a query result there is nothing to save.
        If dbData Is Nothing OrElse dbData.GetDataSet.Tables.Count = 0 Then Exit Sub
        ofdSave.Title = oLanguage.CT("Ergebnistabelle speichern")
        ofdSave.Filter = "CSV (*.csv)|*.csv|XML (*.xml)|*.xml|HTML (*.html)|*.html"
        ' The table name, minus characters not allowed in a file name, is suggested as the file
        ' name.
        ofdSave.FileName = Files.FilenameRemoveWrongChar(coTables.Text, "")
        If ofdSave.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The writers work on the table named DataTableName, so it is pointed at the result table.
        dbData.DataTableName = dbData.GetDataSet.Tables(0).TableName
        ' FilterIndex counts from 1: 1 CSV, 2 XML, 3 HTML; any other value also writes CSV with
        ' the chosen delimiter.
        Select Case ofdSave.FilterIndex
            Case 2
                dbData.WriteXMLData(ofdSave.FileName)
            Case 3
                dbData.WriteHTMLData(ofdSave.FileName, True)
            Case Else
                Dim sCsv As String = ""
                dbData.GetDataRowCSV(sCsv, mnuDelimiter.Text, True, True, "", False)
                Using oData As New ReadWrite(ofdSave.FileName)
                    oData.WriteStringToFile(sCsv)
                End Using
        End Select
    End Sub

    ''' <summary>
    ''' Grid data errors are shown in the status line and not raised again.
    ''' </summary>
    Private Sub tblEditor_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles tblEditor.DataError
        lbStatus.Text = oLanguage.CT("Fehler") & ": " & e.Exception.Message
        e.ThrowException = False
    End Sub

    ''' <summary>
    ''' Cell tooltips are shown only while the grid has the focus.
    ''' </summary>
    Private Sub tblEditor_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tblEditor.GotFocus
        tblEditor.ShowCellToolTips = True
    End Sub

    Private Sub tblEditor_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tblEditor.LostFocus
        tblEditor.ShowCellToolTips = False
    End Sub

    ''' <summary>
    ''' A deleted row is written as a DELETE statement into the script, like edits are written as
    ''' UPDATE statements.
    ''' </summary>
    Private Sub tblEditor_UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs) Handles tblEditor.UserDeletingRow
        ' The placeholder row for new entries is skipped. The statement is appended right after
        ' the existing text without a line break, and the row is still removed from the grid.
        If e.Row Is Nothing OrElse e.Row.IsNewRow Then Exit Sub
        dfEditor.Text &= "DELETE FROM " & SetBrecket(coTables.Text) & " WHERE " & RowCondition(e.Row.Index) & ";"
    End Sub

    ''' <summary>
    ''' SQL literal of a cell value: NULL, a number as is, anything else quoted.
    ''' </summary>
    Private Function SqlValue(ByVal oValue As Object) As String
        ' Examples: DBNull gives NULL, True gives 1, the Double 3.5 gives "3.5" under every
        ' culture, and O'Brien gives 'O''Brien'.
        If oValue Is Nothing OrElse IsDBNull(oValue) Then Return "NULL"
        If TypeOf oValue Is Boolean Then Return If(CBool(oValue), "1", "0")
        If TypeOf oValue Is Date Then Return "'" & CDate(oValue).ToString("yyyy-MM-dd HH:mm:ss") & "'"
        If TypeOf oValue Is Byte OrElse TypeOf oValue Is Short OrElse TypeOf oValue Is Integer OrElse TypeOf oValue Is Long OrElse TypeOf oValue Is Single OrElse TypeOf oValue Is Double OrElse TypeOf oValue Is Decimal Then
            Return Convert.ToString(oValue, System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "'" & oValue.ToString.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' WHERE condition naming the row by all its original column values.
    ''' </summary>
    Private Function RowCondition(ByVal nRow As Integer) As String
        Dim lstWhere As New List(Of String)
        ' The original version is only available when the grid is bound to a DataTable, where each
        ' row is a DataRowView.
        Dim oRowView As DataRowView = TryCast(tblEditor.Rows(nRow).DataBoundItem, DataRowView)
        For nColumn As Integer = 0 To tblEditor.ColumnCount - 1
            Dim oValue As Object = tblEditor.Item(nColumn, nRow).Value
            ' An edited row is found by its values before the edit; rows without an original
            ' version use their current cell values.
            If oRowView IsNot Nothing AndAlso oRowView.Row.HasVersion(DataRowVersion.Original) Then oValue = oRowView.Row(tblEditor.Columns(nColumn).DataPropertyName, DataRowVersion.Original)
            Dim sValue As String = SqlValue(oValue)
            ' A NULL value is written as IS NULL because "= NULL" never matches. A row with A = 1
            ' and B empty gives A's name with " = 1", then " AND ", then B's name with " IS NULL".
            lstWhere.Add(SetBrecket(tblEditor.Columns(nColumn).DataPropertyName) & If(sValue = "NULL", " IS NULL", " = " & sValue))
        Next
        Return String.Join(" AND ", lstWhere)
    End Function

    ''' <summary>
    ''' UPDATE statement for an edited cell: SET of the changed column (of every column with
    ''' bAllColumns), the row named by its original values.
    ''' </summary>
    Private Function UpdateFullRow(ByVal nColumn As Integer, ByVal nRow As Integer, ByVal bAllColumns As Boolean) As String
        ' Builds the SET part from the current cell values: one column, or all of them when
        ' bAllColumns is set.
        Dim lstSet As New List(Of String)
        For n As Integer = 0 To tblEditor.ColumnCount - 1
            If bAllColumns OrElse n = nColumn Then lstSet.Add(SetBrecket(tblEditor.Columns(n).DataPropertyName) & " = " & SqlValue(tblEditor.Item(n, nRow).Value))
        Next
        ' The leading space keeps the statement apart from text it is appended to; the WHERE part
        ' uses the original values from RowCondition.
        Return " UPDATE " & SetBrecket(coTables.Text) & " SET " & String.Join(", ", lstSet) & " WHERE " & RowCondition(nRow)
    End Function

    ''' <summary>
    ''' UPDATE statement for an edited cell, the row named by the row id in the last column (SQLite
    ''' rowid).
    ''' </summary>
    Private Function UpdateValue(ByVal nColumn As Integer, ByVal nRow As Integer) As String
        ' The last grid column must hold the row id; its name is inserted without bracketing.
        Dim nLast As Integer = tblEditor.ColumnCount - 1
        Return " UPDATE " & SetBrecket(coTables.Text) & " SET " & SetBrecket(tblEditor.Columns(nColumn).DataPropertyName) & " = " & SqlValue(tblEditor.Item(nColumn, nRow).Value) &
               " WHERE " & tblEditor.Columns(nLast).DataPropertyName & " = " & SqlValue(tblEditor.Item(nLast, nRow).Value)
    End Function
#End Region

#Region "Drucken"
    ''' <summary>
    ''' Prints the result table: the worker copies it into a DataSet, the completed handler prints
    ''' it with preview.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrint.Click
        ' Only a grid bound to a DataTable can be printed. The table is copied so the worker never
        ' shares the grid's table, and a second print waits until the first has finished.
        Dim dtTable As DataTable = TryCast(tblEditor.DataSource, DataTable)
        If dtTable Is Nothing OrElse bgwPrint.IsBusy Then Exit Sub
        pbRed.Picture = PushButton.ePicture.RED
        lbStatus.Text = oLanguage.CT("Drucken") & " ..."
        bgwPrint.RunWorkerAsync(dtTable.Copy())
    End Sub

    Private Sub bgwPrint_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwPrint.DoWork
        Dim ds As New DataSet
        ' The copy belongs to no DataSet, which is why it can be added to the new one.
        ds.Tables.Add(CType(e.Argument, DataTable))
        e.Result = ds
    End Sub

    Private Sub bgwPrint_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwPrint.RunWorkerCompleted
        Try
            If e.Error Is Nothing Then
                ' A new print document each time; assigning the WithEvents field moves the page
                ' event handlers to the new instance.
                oPrintDocument = New DocumentPrinting(nStyle)
                nMaxPage = 0
                oPrintDocument.Preview = True
                oPrintDocument.PreviewWindowState = FormWindowState.Maximized
                oPrintDocument.DocumentName = coTables.Text
                oPrintDocument.PrintDocumentName = True
                oPrintDocument.PrintPageNumber = True
                oPrintDocument.PrintPrintingDate = True
                oPrintDocument.Landscape = True
                oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataSet
                ' The DataSet built by the worker is the print data, printed landscape with
                ' header, name, page numbers and date, and with a maximized preview.
                oPrintDocument.tDocument.oData = e.Result
                oPrintDocument.tDocument.bHeader = True
                oPrintDocument.AddDocument(oPrintDocument.tDocument)
                oPrintDocument.Print()
                lbStatus.Text = ""
            Else
                lbStatus.Text = oLanguage.CT("Fehler") & ": " & e.Error.Message
            End If
        Catch ex As Exception
            ' Errors from printing are shown in the status line; the light turns green in every
            ' case.
            lbStatus.Text = oLanguage.CT("Fehler") & ": " & ex.Message
        End Try
        pbRed.Picture = PushButton.ePicture.GREEN
    End Sub

    Private Sub oPrintDocument_MaxPrintPage(ByVal sender As Object, ByVal e As IntegerEventArgs) Handles oPrintDocument.MaxPrintPage
        nMaxPage = e.nInteger
    End Sub

    Private Sub oPrintDocument_ActualPrintPage(ByVal sender As Object, ByVal e As IntegerEventArgs) Handles oPrintDocument.ActualPrintPage
        ' Shows "page n / total" once the total is known, otherwise only the page number;
        ' refreshing the status strip updates it while printing runs.
        lbStatus.Text = oLanguage.CT("Seite") & " " & e.nInteger.ToString & If(nMaxPage > 0, " / " & nMaxPage.ToString, "")
        oStatusStrip.Refresh()
    End Sub
#End Region

    ''' <summary>
    ''' Turns on the protected DoubleBuffered of a control, so large grids scroll without flicker.
    ''' </summary>
    Private Shared Sub EnableDoubleBuffered(ByVal oControl As Control)
        ' DoubleBuffered is protected on Control, so it is reached through reflection as a
        ' non-public instance property.
        Dim oProperty As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If oProperty IsNot Nothing Then oProperty.SetValue(oControl, True, Nothing)
    End Sub

End Class
