''' <summary>
''' Imports the lines of a semicolon-separated text file as new records of a report chosen in the
''' combo box. Choosing a file reads only its first line into asColumns. FillFields then rebuilds
''' the grid so that each input field of the report can be given one of those columns, and columns
''' named like a field are assigned at once. Execute turns the grid into a list of field names and
''' column indexes and hands it, with the file path and the column count, to the background worker.
''' The worker reads every data line and runs SaveLine on the UI thread for each one. Progress and
''' the number of lines saved without error come back through ReportProgress and RunWorkerCompleted,
''' which also re-enables the controls that Execute disabled.
''' </summary>
Public Class ReportCsvImport
#Region "Declarations"
    Private oLanguage As New Language
    Private WithEvents oReport As Report
    ' Column names of the import file, in file order; the grid offers them for each input field.
    Private asColumns() As String = {}
#End Region

#Region "Constructor, Form and Language"
    Public Sub New(ByVal oReport As Report, ByVal oStyle As Language.ControlStyle)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem Aufruf InitializeComponent() hinzufügen.
        ' Sprache initialisieren
        oLanguage.Style = oStyle
        ' Translates the form's captions before the grid columns are added below; their headers
        ' are translated one by one with CT.
        oLanguage.FormChangeLanguage(Me, "")

        ' Daten initialisieren
        Me.oReport = oReport
        lbStatus.Text = ""
        lbCount.Text = ""
        ' ReportProgress throws unless this is set, and DoWork calls it once per line.
        bgwCopy.WorkerReportsProgress = True

        ' Zuordnung: one row per input field of the report, its CSV column chosen in the second cell.
        tblData.ReadOnly = False
        tblData.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "field", .HeaderText = oLanguage.CT("Eingabefeld"), .ReadOnly = True, .Width = 300})
        tblData.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "column", .HeaderText = oLanguage.CT("CSV-Spalte"), .Width = 300})

        For Each sReport As String In oReport.ReportsInDatabase
            coReport.Items.Add(sReport)
        Next
        ' Setting the selection raises SelectedIndexChanged when the name is in the list, which
        ' fills the grid for the current report.
        coReport.SelectedItem = oReport.Report
    End Sub

    ''' <summary>
    ''' Lists the input fields of the chosen report; a CSV column of the same name (as the data
    ''' export names its columns) is assigned at once.
    ''' </summary>
    Private Sub FillFields()
        ' The combo column's items are the choices of every row, so they are rebuilt together with
        ' the rows.
        Dim oColumn As DataGridViewComboBoxColumn = CType(tblData.Columns("column"), DataGridViewComboBoxColumn)
        tblData.Rows.Clear()
        oColumn.Items.Clear()
        ' The empty entry lets a field stay unassigned; pbExecute_Click then finds no column for
        ' it and leaves it out.
        oColumn.Items.Add("")
        ' Duplicate column names are offered once; Array.IndexOf in pbExecute_Click maps such a
        ' name to its first column.
        oColumn.Items.AddRange(asColumns.Distinct.ToArray)
        For Each sField As String In oReport.GetColumnOrder(True, False)
            tblData.Rows.Add(sField, If(asColumns.Contains(sField), sField, ""))
        Next
    End Sub

    Private Sub coReport_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coReport.SelectedIndexChanged
        If coReport.SelectedItem Is Nothing Then Exit Sub
        ' Reloads only when another report was picked, so the refill after a new file keeps the
        ' loaded report.
        If coReport.SelectedItem.ToString <> oReport.Report Then oReport.LoadReport(oReport.ReportPath, coReport.SelectedItem.ToString, True)
        FillFields()
    End Sub
#End Region

#Region "Form Control"
    Private Sub pbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbImport.Click
        Using ofdOpen As New OpenFileDialog
            ofdOpen.Filter = "CSV (*.csv)|*.csv|" & oLanguage.CT("Text") & " (*.txt)|*.txt"
            If ofdOpen.ShowDialog(Me) = DialogResult.OK Then dfImport.Text = ofdOpen.FileName
        End Using
    End Sub

    ''' <summary>
    ''' A new import file: its first line gives the column names offered in the grid.
    ''' </summary>
    Private Sub dfImport_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dfImport.TextChanged
        If Not System.IO.File.Exists(dfImport.Text) Then Exit Sub
        Using oImport As New OfficeImput
            oImport.FileName = dfImport.Text
            oImport.Header = False
            oImport.MaxRow = 1
            ' Counts the columns by splitting the raw first line on ";". An empty file gives
            ' DefaultIfEmpty's "" and so one column.
            oImport.MaxColumn = System.IO.File.ReadLines(dfImport.Text).DefaultIfEmpty("").First.Split(";"c).Length
            If Not oImport.StartImport() Then
                MessageBox.Show(oImport.ImportError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The code reads ImportData as (column, row), so this takes row 0 of each column as
            ' that column's name.
            asColumns = Enumerable.Range(0, oImport.ImportData.GetLength(0)).Select(Function(n) oImport.ImportData(n, 0)).ToArray
        End Using
        FillFields()
    End Sub

    Private Sub pbInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbInfo.Click
        MessageBox.Show(oLanguage.CT("Die Import-Datei ist eine Textdatei (UTF-8) mit einem Datensatz je Zeile:") & Environment.NewLine &
                        "- " & oLanguage.CT("die erste Zeile enthält die Spaltennamen,") & Environment.NewLine &
                        "- " & oLanguage.CT("Trennzeichen ist") & " "";""," & Environment.NewLine &
                        "- " & oLanguage.CT("Werte mit Trennzeichen oder Zeilenumbruch stehen in Anführungszeichen,") & Environment.NewLine &
                        "- " & oLanguage.CT("Kontrollkästchen: 1, true oder x = angekreuzt.") & Environment.NewLine &
                        oLanguage.CT("Spalten, die wie ein Eingabefeld heißen (wie im Datenexport), werden diesem zugeordnet; die übrigen unter ""Zuordnung Eingabefelder"" wählen."),
                        Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub pbExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExecute.Click
        If bgwCopy.IsBusy Then Exit Sub
        ' Input field name and the index of its CSV column.
        Dim lstMapping As New List(Of KeyValuePair(Of String, Integer))
        For Each oRow As DataGridViewRow In tblData.Rows
            ' An empty cell gives Nothing, which If turns into ""; a name that is not found gives
            ' -1, and the field is skipped.
            Dim nColumn As Integer = Array.IndexOf(asColumns, If(oRow.Cells("column").Value, "").ToString)
            If nColumn >= 0 Then lstMapping.Add(New KeyValuePair(Of String, Integer)(oRow.Cells("field").Value.ToString, nColumn))
        Next
        If Not System.IO.File.Exists(dfImport.Text) OrElse lstMapping.Count = 0 Then
            MessageBox.Show(oLanguage.CT("Bitte eine Import-Datei wählen und ihre Spalten den Eingabefeldern zuordnen!"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' These stay disabled until RunWorkerCompleted, so the report, the file and another run
        ' cannot be started while lines are being saved.
        pbExecute.Enabled = False
        pbImport.Enabled = False
        coReport.Enabled = False
        pbStatus.Maximum = 100
        pbStatus.Value = 0
        lbStatus.Text = oLanguage.CT("Importiere")
        ' DoWork reads these values by position: 0 is the path, 1 is the column count, 2 is the
        ' mapping.
        bgwCopy.RunWorkerAsync(New Object() {dfImport.Text, asColumns.Length, lstMapping})
    End Sub
#End Region

#Region "Background worker"
    ''' <summary>
    ''' Runs on a worker thread, so controls such as pbStatus must only be touched from
    ''' ProgressChanged or RunWorkerCompleted. The file is read here; each line is saved on the UI
    ''' thread (Invoke), since the report saves the values of its controls.
    ''' </summary>
    Private Sub bgwCopy_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwCopy.DoWork
        Dim aArgs() As Object = CType(e.Argument, Object())
        Dim lstMapping As List(Of KeyValuePair(Of String, Integer)) = CType(aArgs(2), List(Of KeyValuePair(Of String, Integer)))
        Dim nCount As Integer = 0
        Using oImport As New OfficeImput
            oImport.FileName = CStr(aArgs(0))
            ' Header is True here and False when only the names were read, so row 0 here is taken
            ' to be the first data line.
            oImport.Header = True
            oImport.MaxColumn = CInt(aArgs(1))
            oImport.MaxRow = Integer.MaxValue
            ' An exception thrown here ends the worker and reaches RunWorkerCompleted as e.Error.
            If Not oImport.StartImport() Then Throw New Exception(oImport.ImportError)
            Dim nRows As Integer = oImport.ImportData.GetLength(1)
            For nRow As Integer = 0 To nRows - 1
                ' The lambda runs inside Invoke, and r gives it this iteration's row number.
                Dim r As Integer = nRow
                ' Invoke waits until SaveLine has finished on the UI thread, so the lines are
                ' saved one after another in file order. The dictionary maps each field to this
                ' row's value in its column.
                Dim sError As String = CStr(Me.Invoke(New Func(Of String)(Function() SaveLine(lstMapping.ToDictionary(Function(o) o.Key, Function(o) oImport.ImportData(o.Value, r))))))
                ' A null or blank return counts as success; any other text counts as an error, and
                ' that line is left out of the count.
                If String.IsNullOrWhiteSpace(sError) Then nCount += 1
                ' The percentage refers to the whole file. With 4 rows, the first line reports
                ' CInt(100 * 1 / 4) = 25 and the last reports 100.
                bgwCopy.ReportProgress(CInt(100 * (nRow + 1) / nRows), nCount)
            Next
        End Using
        e.Result = nCount
    End Sub

    ''' <summary>
    ''' One new record of the report: its input fields get the values, then the report's own save.
    ''' </summary>
    Private Function SaveLine(ByVal dicValues As Dictionary(Of String, String)) As String
        oReport.NewData(True, False)
        For Each kvpValue As KeyValuePair(Of String, String) In dicValues
            Dim oControl As Control = Nothing
            ' Fields for which the report returns no control are ignored.
            If Not oReport.GetControl(kvpValue.Key, oControl) Then Continue For
            If TypeOf oControl Is CheckBox Then
                ' The value is trimmed and lowercased first, so " X " checks the box, while "yes"
                ' or "0" leaves it unchecked.
                CType(oControl, CheckBox).Checked = {"1", "true", "x"}.Contains(kvpValue.Value.Trim.ToLower)
            Else
                oControl.Text = kvpValue.Value
            End If
        Next
        ' The report's save result becomes the error text that DoWork tests.
        Return oReport.SaveData()
    End Function

    Private Sub bgwCopy_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwCopy.ProgressChanged
        ' Math.Min keeps the value within the bar's maximum of 100.
        pbStatus.Value = Math.Min(e.ProgressPercentage, pbStatus.Maximum)
        lbCount.Text = e.UserState.ToString
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, whether it succeeded or failed, and undoes the
    ''' disabling done in pbExecute_Click.
    ''' </summary>
    Private Sub bgwCopy_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwCopy.RunWorkerCompleted
        pbExecute.Enabled = True
        pbImport.Enabled = True
        coReport.Enabled = True
        If e.Error IsNot Nothing Then
            lbStatus.Text = oLanguage.CT("Fehler")
            MessageBox.Show(e.Error.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            lbStatus.Text = oLanguage.CT("Import abgeschlossen")
            ' Shows the final count from e.Result, the number of lines that saved without error.
            lbCount.Text = e.Result.ToString
            MessageBox.Show(e.Result.ToString & " " & oLanguage.CT("Datensätze importiert!"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub
End Class
