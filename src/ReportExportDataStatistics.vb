' A statistics window for one report column. It passes the column's values to a Statistics object,
' filtered by four checkboxes, and shows counts, sum, mean, median, min, max, variance, standard
' deviation and a value-frequency grid. Calculate is the one place that refreshes oStatistics and
' the grid. It runs on Load and on every checkbox change, and the text, table and frequency
' builders read that last result back instead of recomputing it. The summary export uses
' CalculateText for .txt and CalculateTable for spreadsheets, with bExcel set first so
' CalculateTable knows whether to turn decimal commas into points.
Imports System.Text

Public Class ReportExportDataStatistics
    ''' <summary>
    ''' Gets its Style in the constructor before FormChangeLanguage runs; every translated label,
    ''' title and export text in the form then goes through its CT lookup.
    ''' </summary>
    Private oLanguage As Language = New Language
    ''' <summary>
    ''' The column values as received; they are never modified here and are handed whole to
    ''' oStatistics.Calculate on each recalculation.
    ''' </summary>
    Private oValues As List(Of Object)
    ''' <summary>
    ''' Holds the result of the most recent Calculate call; the on-screen fields, both text builders
    ''' and CalculateTable all read their numbers from this one instance.
    ''' </summary>
    Private oStatistics As Statistics = New Statistics
    ''' <summary>
    ''' Keeps the column header text; after FilenameRemoveWrongChar it is the base for suggested
    ''' file names and for spreadsheet table names.
    ''' </summary>
    Private sColumnList As String = ""
    ''' <summary>
    ''' Assigned by pbExport just before CalculateTable is called: True for .xls/.xlsx makes
    ''' CalculateTable replace decimal commas with points, False for .ods keeps the numbers as
    ''' formatted; it keeps its last value between exports.
    ''' </summary>
    Private bExcel As Boolean


    ''' <summary>
    ''' Inserted into the suggested file name between the translated prefix and the column name.
    ''' </summary>
    Private sReportName As String

    Public Sub New(ByVal oValues As List(Of Object), ByVal sHeaderText As String, ByVal sReportName As String, ByVal oStyle As Language.ControlStyle)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Set once here because Calculate only rebinds the data source and never touches row
        ' styling.
        tblPercentageFrequency.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.Style = oStyle
        oLanguage.FormChangeLanguage(Me, "")

        Me.sReportName = sReportName
        Me.oValues = oValues
        ' The suffix is appended after FormChangeLanguage has run, so it lands on the processed
        ' title; e.g. title "Statistik" and header "Preis" give "Statistik Spalte Preis", with
        ' "Spalte" passed through CT.
        Me.Text = Me.Text + " " + oLanguage.CT("Spalte") + " " + sHeaderText
        sColumnList = sHeaderText

    End Sub

    ''' <summary>
    ''' Fills the fields and the frequency grid before the user can export; CalculateText,
    ''' CalculateTable and PercentageFrequencyText all assume Calculate has already run.
    ''' </summary>
    Private Sub ReportExportDataStatistics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Calculate()
    End Sub

    ''' <summary>
    ''' Intercepts F1 to show the manual and returns True to mark the key handled; every other key
    ''' goes to the base implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                Dim sHelpFilename As String = "Handbuch"
                If Files.ExistFile("Language.ini") Then
                    Using oReadWrite As New ReadWrite("Language.ini")
                        ' The file content is trimmed and lowercased as a language suffix, so a
                        ' file containing " EN " gives the resource name "Handbuch_en"; without
                        ' the file the plain "Handbuch" name is used.
                        sHelpFilename += "_" + oReadWrite.ReadFileToString.Trim.ToLower
                    End Using
                End If
                Dim sText As String
                ' The resource base name is the assembly's simple name (the part before the first
                ' comma of FullName) plus ".Text", looked up in this form's assembly.
                Dim oManager As New Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(",")(0) + ".Text", Me.GetType.Assembly)
                Dim oContainer As Object
                oContainer = oManager.GetObject(sHelpFilename)
                If Not oContainer Is Nothing Then
                    sText = oContainer.ToString
                Else
                    ' Falls back to the language-neutral manual when no resource exists for the
                    ' language suffix.
                    oContainer = oManager.GetObject("Handbuch")
                    If Not oContainer Is Nothing Then
                        sText = oContainer.ToString
                    Else
                        ' If neither resource exists, F1 is reported as not handled and no viewer
                        ' opens.
                        Return False
                    End If
                End If
                '
                Dim oTextViewer As New TextViewer(oLanguage.Style, sText, oLanguage.CT("Handbuch"), True, True, True)
                ' Jumps the viewer to the manual section for this window, using the translated
                ' heading as the search text.
                oTextViewer.SearchText(oLanguage.CT("Statistik (Datenexport für Auswertung)"))
                oTextViewer.Show()
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Closing only disposes the form; nothing computed here is stored anywhere else.
    ''' </summary>
    Private Sub pbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the complete summary (filter settings, counts, measures and frequency list) in the
    ''' format chosen by the file extension.
    ''' </summary>
    Private Sub pbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExport.Click
        Dim sFilename As String
        sFilename = Files.FilenameRemoveWrongChar(sColumnList, "")
        ' Keeps the column part of the suggested name to at most 30 characters; e.g. a
        ' 45-character cleaned header is cut to its first 30.
        If sFilename.Length > 30 Then
            sFilename = sFilename.Substring(0, 30)
        End If
        ofdSave.Title = oLanguage.CT("Statistik speichern")
        ' Four filter entries; the chosen file name's extension, not the filter index, decides the
        ' branch below.
        ofdSave.Filter = oLanguage.CT("Textdatei") + " .txt|*.txt|" + oLanguage.CT("Excel") + " .xls|*.xls|" + oLanguage.CT("Excel") + " .xlsx|*.xlsx|" + oLanguage.CT("ODF") + " .ods|*.ods"
        ofdSave.FileName = oLanguage.CT("Statistik") + " " + sReportName + " " + sFilename
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The extension is compared in lowercase, so ".TXT" matches too; any extension other
            ' than the four listed writes nothing.
            Select Case Files.GetFileExtension(ofdSave.FileName.ToLower)
                Case ".txt"
                    Using oReadWrite As New ReadWrite(ofdSave.FileName)
                        ' The text file is written as UTF-8, keeping translated labels and values
                        ' with non-ASCII characters intact.
                        oReadWrite.CodePage = Encoding.UTF8
                        oReadWrite.WriteStringToFile(CalculateText())
                    End Using
                Case ".xls", ".xlsx"
                    Using oOfficeOutput As New OfficeOutput
                        bExcel = True
                        oOfficeOutput.ExportDestination = OfficeOutput.ExportType.Excel
                        ' Header is off because the first row CalculateTable builds is the window
                        ' title, not column names; its A/B/C headers are placeholders.
                        oOfficeOutput.Header = False
                        oOfficeOutput.HiddenColumns = True
                        oOfficeOutput.ShowProgress = True
                        oOfficeOutput.FileName = ofdSave.FileName
                        oOfficeOutput.Visible = False
                        ' Turned on together with the point-decimal strings that CalculateTable
                        ' produces when bExcel is True.
                        oOfficeOutput.CalcTextToNumber = True
                        oOfficeOutput.ShowInternFinishMessage = True
                        oOfficeOutput.InternFinishMessageText = oLanguage.CT("Datei erstellt")
                        oOfficeOutput.InternFinishMessagHeaderText = Files.GetFileNameWithExtension(ofdSave.FileName)
                        oOfficeOutput.InternFinishErrorText = oLanguage.CT("Beim Erstellen der Datei ist ein Fehler aufgetreten!")
                        ' The table name is the translated prefix plus the cleaned column name,
                        ' trimmed before truncation so an empty column part leaves no trailing
                        ' space.
                        Dim sTableName As String = oLanguage.CT("Statistik") + " " + Files.FilenameRemoveWrongChar(sColumnList, "")
                        sTableName = sTableName.Trim
                        ' Capped at 30 characters; e.g. "Statistik " plus a 25-character column
                        ' name is 35 characters and keeps only its first 30.
                        If sTableName.Length > 30 Then
                            sTableName = sTableName.Substring(0, 30)
                        End If
                        oOfficeOutput.TableName = sTableName
                        ' A fresh grid is built for each export, so it reflects the checkbox
                        ' states and statistics at the moment of saving.
                        oOfficeOutput.ExportSource = CalculateTable()
                        ' When StartExport returns False, StopExport is called before the Using
                        ' block disposes the exporter.
                        If Not oOfficeOutput.StartExport Then
                            oOfficeOutput.StopExport()
                        End If
                    End Using
                Case ".ods"
                    Using oOfficeOutput As New OfficeOutput
                        ' Calc output keeps the numbers as formatted, so CalculateTable leaves
                        ' their decimal separator unchanged.
                        bExcel = False
                        oOfficeOutput.ExportDestination = OfficeOutput.ExportType.Calc
                        oOfficeOutput.Header = False
                        oOfficeOutput.HiddenColumns = True
                        oOfficeOutput.ShowProgress = True
                        oOfficeOutput.FileName = ofdSave.FileName
                        oOfficeOutput.Visible = False
                        oOfficeOutput.CalcTextToNumber = True
                        oOfficeOutput.ShowInternFinishMessage = True
                        oOfficeOutput.InternFinishMessageText = oLanguage.CT("Datei erstellt")
                        oOfficeOutput.InternFinishMessagHeaderText = Files.GetFileNameWithExtension(ofdSave.FileName)
                        oOfficeOutput.InternFinishErrorText = oLanguage.CT("Beim Erstellen der Datei ist ein Fehler aufgetreten!")
                        Dim sTableName As String = oLanguage.CT("Statistik") + " " + Files.FilenameRemoveWrongChar(sColumnList, "")
                        sTableName = sTableName.Trim
                        If sTableName.Length > 30 Then
                            sTableName = sTableName.Substring(0, 30)
                        End If
                        oOfficeOutput.TableName = sTableName
                        oOfficeOutput.ExportSource = CalculateTable()
                        If Not oOfficeOutput.StartExport Then
                            oOfficeOutput.StopExport()
                        End If
                    End Using
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Saves only the frequency table (value, count, percent) in the format chosen by the file
    ''' extension.
    ''' </summary>
    Private Sub pbExport2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExport2.Click
        Dim sFilename As String
        sFilename = Files.FilenameRemoveWrongChar(sColumnList, "")
        If sFilename.Length > 30 Then
            sFilename = sFilename.Substring(0, 30)
        End If
        ofdSave.Title = oLanguage.CT("Tabelle Häufigkeit speichern")
        ofdSave.Filter = oLanguage.CT("Textdatei") + " .txt|*.txt|" + oLanguage.CT("Excel") + " .xls|*.xls|" + oLanguage.CT("Excel") + " .xlsx|*.xlsx|" + oLanguage.CT("ODF") + " .ods|*.ods"
        ofdSave.FileName = oLanguage.CT("Häufigkeit") + " " + sReportName + " " + sFilename
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Select Case Files.GetFileExtension(ofdSave.FileName.ToLower)
                Case ".txt"
                    Using oReadWrite As New ReadWrite(ofdSave.FileName)
                        oReadWrite.CodePage = Encoding.UTF8
                        ' Writes the same aligned lines that CalculateText appends at the end of
                        ' the full summary.
                        oReadWrite.WriteStringToFile(PercentageFrequencyText())
                    End Using
                Case ".xls", ".xlsx"
                    Using oOfficeOutput As New OfficeOutput
                        oOfficeOutput.ExportDestination = OfficeOutput.ExportType.Excel
                        ' Header is on here because the export source is the visible grid, whose
                        ' headers were set to Wert/Anzahl/% in Calculate.
                        oOfficeOutput.Header = True
                        oOfficeOutput.HiddenColumns = True
                        oOfficeOutput.ShowProgress = True
                        oOfficeOutput.FileName = ofdSave.FileName
                        oOfficeOutput.Visible = False
                        oOfficeOutput.ShowInternFinishMessage = True
                        oOfficeOutput.InternFinishMessageText = oLanguage.CT("Datei erstellt")
                        oOfficeOutput.InternFinishMessagHeaderText = Files.GetFileNameWithExtension(ofdSave.FileName)
                        oOfficeOutput.InternFinishErrorText = oLanguage.CT("Beim Erstellen der Datei ist ein Fehler aufgetreten!")
                        Dim sTableName As String = oLanguage.CT("Häufigkeit") + " " + Files.FilenameRemoveWrongChar(sColumnList, "")
                        sTableName = sTableName.Trim
                        If sTableName.Length > 30 Then
                            sTableName = sTableName.Substring(0, 30)
                        End If
                        oOfficeOutput.TableName = sTableName
                        ' Exports the on-screen grid directly, so no decimal conversion or
                        ' three-digit rounding is applied, unlike the frequency rows in
                        ' CalculateTable.
                        oOfficeOutput.ExportSource = tblPercentageFrequency
                        If Not oOfficeOutput.StartExport Then
                            oOfficeOutput.StopExport()
                        End If
                    End Using
                Case ".ods"
                    Using oOfficeOutput As New OfficeOutput
                        oOfficeOutput.ExportDestination = OfficeOutput.ExportType.Calc
                        oOfficeOutput.Header = True
                        oOfficeOutput.HiddenColumns = True
                        oOfficeOutput.ShowProgress = True
                        oOfficeOutput.FileName = ofdSave.FileName
                        oOfficeOutput.Visible = False
                        oOfficeOutput.ShowInternFinishMessage = True
                        oOfficeOutput.InternFinishMessageText = oLanguage.CT("Datei erstellt")
                        oOfficeOutput.InternFinishMessagHeaderText = Files.GetFileNameWithExtension(ofdSave.FileName)
                        oOfficeOutput.InternFinishErrorText = oLanguage.CT("Beim Erstellen der Datei ist ein Fehler aufgetreten!")
                        Dim sTableName As String = oLanguage.CT("Häufigkeit") + " " + Files.FilenameRemoveWrongChar(sColumnList, "")
                        sTableName = sTableName.Trim
                        If sTableName.Length > 30 Then
                            sTableName = sTableName.Substring(0, 30)
                        End If
                        oOfficeOutput.TableName = sTableName
                        ' Same source and header handling as the Excel branch; only the
                        ' destination type differs.
                        oOfficeOutput.ExportSource = tblPercentageFrequency
                        If Not oOfficeOutput.StartExport Then
                            oOfficeOutput.StopExport()
                        End If
                    End Using
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each of the four filter checkboxes triggers a full recalculation, so the display always
    ''' matches the current flags.
    ''' </summary>
    Private Sub cbNoZerolValues_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNoZeroValues.CheckedChanged
        Calculate()
    End Sub

    Private Sub cbNoNegativeValue_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNoNegativeValue.CheckedChanged
        Calculate()
    End Sub

    Private Sub cbEmpty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEmpty.CheckedChanged
        Calculate()
    End Sub

    Private Sub cbNotEvaluableValues_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNotEvaluableValues.CheckedChanged
        Calculate()
    End Sub

    ''' <summary>
    ''' Copies the four checkbox states into oStatistics, recalculates over the whole value list and
    ''' pushes every figure to its field.
    ''' </summary>
    Private Sub Calculate()
        oStatistics.NoZeroValues = cbNoZeroValues.Checked
        oStatistics.NoNegativeValue = cbNoNegativeValue.Checked
        oStatistics.NotEvaluableValues = cbNotEvaluableValues.Checked
        oStatistics.NotEmptyValues = cbEmpty.Checked
        ' The flags have to be assigned before this call; the counts and measures read afterwards
        ' come from this calculation.
        oStatistics.Calculate(oValues)
        dfCountAll.Text = oStatistics.CountAll.ToString
        dfZero.Text = oStatistics.CountZero.ToString
        dfNegative.Text = oStatistics.CountNegative.ToString
        dfEmpty.Text = oStatistics.CountEmptyValues.ToString
        dfNotEvaluableValues.Text = oStatistics.CountNotEvaluableValues.ToString
        dfCount.Text = oStatistics.Count.ToString
        dfSeparateValues.Text = oStatistics.CountSeparateValues.ToString
        dfSum.Text = oStatistics.Sum().ToString
        dfMean.Text = oStatistics.Mean().ToString
        dfMedian.Text = oStatistics.Median().ToString
        dfMin.Text = oStatistics.MinValue().ToString
        dfMax.Text = oStatistics.MaxValue().ToString
        dfVariance.Text = oStatistics.Variance().ToString
        dfStandardDeviation.Text = oStatistics.StandardDeviation.ToString
        ' The group caption shows the count left after filtering, e.g. "87 Werte", while
        ' dfCountAll shows the total.
        frStatistics.Text = oStatistics.Count.ToString + " " + oLanguage.CT("Werte")
        ' Rebinding regenerates the grid columns, so the header texts and size modes below are
        ' reapplied on every recalculation.
        tblPercentageFrequency.DataSource = oStatistics.PercentageFrequency
        ' Indexing columns 0 to 2 requires PercentageFrequency to supply at least three columns,
        ' in the order value, count, percentage.
        tblPercentageFrequency.Columns(0).HeaderCell.Value = oLanguage.CT("Wert")
        tblPercentageFrequency.Columns(1).HeaderCell.Value = oLanguage.CT("Anzahl")
        tblPercentageFrequency.Columns(2).HeaderCell.Value = oLanguage.CT("%")
        tblPercentageFrequency.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        tblPercentageFrequency.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        tblPercentageFrequency.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    End Sub


    ''' <summary>
    ''' Builds the plain-text summary: title, one line per active filter, counts, measures, then the
    ''' frequency list, with blank lines between the blocks.
    ''' </summary>
    Private Function CalculateText() As String
        Dim oStringBuilder As New Text.StringBuilder
        oStringBuilder.AppendLine(Me.Text)
        oStringBuilder.AppendLine("")
        ' Only active filters are listed, each as the checkbox caption followed by the translated
        ' "ein"; with no filter checked the block is empty.
        If cbNoZeroValues.Checked Then
            oStringBuilder.AppendLine(cbNoZeroValues.Text + " " + oLanguage.CT("ein"))
        End If
        If cbNoNegativeValue.Checked Then
            oStringBuilder.AppendLine(cbNoNegativeValue.Text + " " + oLanguage.CT("ein"))
        End If
        If cbEmpty.Checked Then
            oStringBuilder.AppendLine(cbEmpty.Text + " " + oLanguage.CT("ein"))
        End If
        If cbNotEvaluableValues.Checked Then
            oStringBuilder.AppendLine(cbNotEvaluableValues.Text + " " + oLanguage.CT("ein"))
        End If
        oStringBuilder.AppendLine("")
        ' Every figure line is label, ": ", value, taken from the label controls so the text
        ' matches the on-screen wording.
        oStringBuilder.Append(lbCountAll.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.CountAll.ToString)
        oStringBuilder.Append(lbZero.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.CountZero.ToString)
        oStringBuilder.Append(lbNegative.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.CountNegative.ToString)
        oStringBuilder.Append(lbEmpty.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.CountEmptyValues.ToString)
        oStringBuilder.Append(lbNotEvaluableValues.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.CountNotEvaluableValues.ToString)
        oStringBuilder.Append(lbCount.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.Count.ToString)
        oStringBuilder.Append(lbSeparateValues.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.CountSeparateValues.ToString)
        oStringBuilder.AppendLine("")
        oStringBuilder.AppendLine("")
        oStringBuilder.Append(lbSum.Text)
        oStringBuilder.Append(": ")
        ' Numbers use the default ToString of the current culture, so a comma-decimal culture
        ' writes e.g. "3,75".
        oStringBuilder.AppendLine(oStatistics.Sum().ToString)
        oStringBuilder.Append(lbMin.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.MinValue().ToString)
        oStringBuilder.Append(lbMax.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.MaxValue().ToString)
        oStringBuilder.Append(lbMedian.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.Median().ToString)
        oStringBuilder.Append(lbMean.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.Mean().ToString)
        oStringBuilder.Append(lbVariance.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.Variance().ToString)
        oStringBuilder.Append(lbStandardDeviation.Text)
        oStringBuilder.Append(": ")
        oStringBuilder.AppendLine(oStatistics.StandardDeviation.ToString)
        oStringBuilder.AppendLine("")
        oStringBuilder.AppendLine("")
        oStringBuilder.AppendLine(frPercentageFrequency.Text)
        ' PercentageFrequencyText already ends every row with a line break, so the summary ends
        ' after the last frequency row.
        oStringBuilder.AppendLine(PercentageFrequencyText)
        Return oStringBuilder.ToString
    End Function

    ''' <summary>
    ''' Builds a three-column text grid (A, B, C) holding the same content as CalculateText: label
    ''' in A, value in B, frequency percent in C.
    ''' </summary>
    Private Function CalculateTable() As DataGridView
        Dim oTable As New DataGridView
        Using oColumn As New DataGridViewTextBoxColumn
            oColumn.Name = "A"
            oColumn.HeaderText = "A"
            ' Every column is string-typed, and all numbers are written as text; turning them into
            ' numbers is left to the exporter.
            oColumn.ValueType = GetType(String)
            oTable.Columns.Add(oColumn)
        End Using
        Using oColumn As New DataGridViewTextBoxColumn
            oColumn.Name = "B"
            oColumn.HeaderText = "B"
            oColumn.ValueType = GetType(String)
            oTable.Columns.Add(oColumn)
        End Using
        Using oColumn As New DataGridViewTextBoxColumn
            oColumn.Name = "C"
            oColumn.HeaderText = "C"
            oColumn.ValueType = GetType(String)
            oTable.Columns.Add(oColumn)
        End Using
        ' The first row carries the window title, which is why the exports that use this table
        ' switch Header off.
        oTable.Rows.Add(New Object() {Me.Text, "", ""})
        oTable.Rows.Add(New Object() {"", "", ""})
        If cbNoZeroValues.Checked Then
            oTable.Rows.Add(New Object() {cbNoZeroValues.Text + " " + oLanguage.CT("ein"), "", ""})
        End If
        If cbNoNegativeValue.Checked Then
            oTable.Rows.Add(New Object() {cbNoNegativeValue.Text + " " + oLanguage.CT("ein"), "", ""})
        End If
        If cbEmpty.Checked Then
            oTable.Rows.Add(New Object() {cbEmpty.Text + " " + oLanguage.CT("ein"), "", ""})
        End If
        If cbNotEvaluableValues.Checked Then
            oTable.Rows.Add(New Object() {cbNotEvaluableValues.Text + " " + oLanguage.CT("ein"), "", ""})
        End If
        oTable.Rows.Add(New Object() {"", "", ""})
        oTable.Rows.Add(New Object() {lbCountAll.Text, oStatistics.CountAll.ToString, ""})
        oTable.Rows.Add(New Object() {lbZero.Text, oStatistics.CountZero.ToString, ""})
        oTable.Rows.Add(New Object() {lbNegative.Text, oStatistics.CountNegative.ToString, ""})
        oTable.Rows.Add(New Object() {lbEmpty.Text, oStatistics.CountEmptyValues.ToString, ""})
        oTable.Rows.Add(New Object() {lbNotEvaluableValues.Text, oStatistics.CountNotEvaluableValues.ToString, ""})
        oTable.Rows.Add(New Object() {lbCount.Text, oStatistics.Count.ToString, ""})
        oTable.Rows.Add(New Object() {lbSeparateValues.Text, oStatistics.CountSeparateValues.ToString, ""})
        oTable.Rows.Add(New Object() {"", "", ""})
        oTable.Rows.Add(New Object() {"", "", ""})
        ' For Excel the measures get a decimal point instead of a comma, e.g. a mean of "3,75"
        ' becomes "3.75"; the .ods path keeps "3,75".
        If bExcel Then
            oTable.Rows.Add(New Object() {lbSum.Text, oStatistics.Sum().ToString.Replace(","c, "."), ""})
            oTable.Rows.Add(New Object() {lbMin.Text, oStatistics.MinValue().ToString.Replace(","c, "."), ""})
            oTable.Rows.Add(New Object() {lbMax.Text, oStatistics.MaxValue().ToString.Replace(","c, "."), ""})
            oTable.Rows.Add(New Object() {lbMedian.Text, oStatistics.Median().ToString.Replace(","c, "."), ""})
            oTable.Rows.Add(New Object() {lbMean.Text, oStatistics.Mean().ToString.Replace(","c, "."), ""})
            oTable.Rows.Add(New Object() {lbVariance.Text, oStatistics.Variance().ToString.Replace(","c, "."), ""})
            oTable.Rows.Add(New Object() {lbStandardDeviation.Text, oStatistics.StandardDeviation.ToString.Replace(","c, "."), ""})
        Else
            oTable.Rows.Add(New Object() {lbSum.Text, oStatistics.Sum().ToString, ""})
            oTable.Rows.Add(New Object() {lbMin.Text, oStatistics.MinValue().ToString, ""})
            oTable.Rows.Add(New Object() {lbMax.Text, oStatistics.MaxValue().ToString, ""})
            oTable.Rows.Add(New Object() {lbMedian.Text, oStatistics.Median().ToString, ""})
            oTable.Rows.Add(New Object() {lbMean.Text, oStatistics.Mean().ToString, ""})
            oTable.Rows.Add(New Object() {lbVariance.Text, oStatistics.Variance().ToString, ""})
            oTable.Rows.Add(New Object() {lbStandardDeviation.Text, oStatistics.StandardDeviation.ToString, ""})
        End If
        oTable.Rows.Add(New Object() {"", "", ""})
        oTable.Rows.Add(New Object() {"", "", ""})
        oTable.Rows.Add(New Object() {frPercentageFrequency.Text, "", ""})
        ' Column titles for the frequency block, written as a data row because the table itself
        ' exports without a header.
        oTable.Rows.Add(New Object() {oLanguage.CT("Wert"), oLanguage.CT("Anzahl"), oLanguage.CT("Prozent")})
        ' Copies each visible frequency row; cells 0 and 1 are trimmed and the percent goes
        ' through the same three-decimal formatting as the text export.
        For nRow As Integer = 0 To tblPercentageFrequency.Rows.Count - 1
            If bExcel Then
                ' A percent of 12.5 formats as "12,500" in a comma-decimal culture and becomes
                ' "12.500" after the replace.
                oTable.Rows.Add(New Object() {tblPercentageFrequency.Rows(nRow).Cells(0).Value.ToString.Trim, tblPercentageFrequency.Rows(nRow).Cells(1).Value.ToString.Trim, String.Format("{0:0.000}", tblPercentageFrequency.Rows(nRow).Cells(2).Value).Trim.Replace(","c, "."c)})
            Else
                oTable.Rows.Add(New Object() {tblPercentageFrequency.Rows(nRow).Cells(0).Value.ToString.Trim, tblPercentageFrequency.Rows(nRow).Cells(1).Value.ToString.Trim, String.Format("{0:0.000}", tblPercentageFrequency.Rows(nRow).Cells(2).Value).Trim})
            End If
        Next
        Return oTable
    End Function

    ''' <summary>
    ''' Renders the frequency grid as one text line per row: value, "Anzahl: " count, "Prozent: "
    ''' percentage.
    ''' </summary>
    Private Function PercentageFrequencyText() As String
        Dim oStringBuilder As New Text.StringBuilder
        ' First pass: the value width is the longest value text, e.g. values "5", "12" and "100"
        ' give 3.
        Dim nValueWidth As Integer = 0
        For nRow As Integer = 0 To tblPercentageFrequency.Rows.Count - 1
            Dim nLength As Integer = tblPercentageFrequency.Rows(nRow).Cells(0).Value.ToString.Length
            If nValueWidth < nLength Then
                nValueWidth = nLength
            End If
        Next
        ' Second pass does the same for the count column, so both widths come from the rows
        ' currently in the grid.
        Dim nCountWidth As Integer = 0
        For nRow As Integer = 0 To tblPercentageFrequency.Rows.Count - 1
            Dim nLength As Integer = tblPercentageFrequency.Rows(nRow).Cells(1).Value.ToString.Length
            If nCountWidth < nLength Then
                nCountWidth = nLength
            End If
        Next
        ' Third pass builds the lines; with an empty grid all three loops are skipped and an empty
        ' string is returned.
        For nRow As Integer = 0 To tblPercentageFrequency.Rows.Count - 1
            oStringBuilder.Append(Functions.FillWithSpaces(tblPercentageFrequency.Rows(nRow).Cells(0).Value.ToString, nValueWidth))
            oStringBuilder.Append(" "c)
            oStringBuilder.Append(oLanguage.CT("Anzahl"))
            oStringBuilder.Append(": ")
            oStringBuilder.Append(Functions.FillWithSpaces(tblPercentageFrequency.Rows(nRow).Cells(1).Value.ToString, nCountWidth))
            oStringBuilder.Append(" "c)
            oStringBuilder.Append(oLanguage.CT("Prozent"))
            oStringBuilder.Append(": ")
            ' The percentage always has three decimals, e.g. 12.5 gives "12.500", six characters,
            ' matching the fixed width of 6 passed here.
            oStringBuilder.AppendLine(Functions.FillWithSpaces(String.Format("{0:0.000}", tblPercentageFrequency.Rows(nRow).Cells(2).Value), 6))
        Next
        Return oStringBuilder.ToString
    End Function

End Class
