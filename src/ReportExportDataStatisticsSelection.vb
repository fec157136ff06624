''' <summary>
''' Exports per-column statistics of a given DataGridView to a spreadsheet, one sheet per column.
''' The first button writes a full statistics block plus a frequency table; the second writes the
''' frequency table only. A button handler picks the file and destination and starts column 0, and
''' every further column is started from the OfficeOutput Finish event, so nColumn, bExcel and
''' bExport2 are shared between the handlers, Calculate and that event. Calculate reads the column
''' at nColumn, runs Statistics over its values with the filter check boxes and returns a
''' three-column table that becomes the sheet's content. When the last column has finished, any
''' collected Office errors are shown in a text viewer and the form closes.
''' </summary>
Public Class ReportExportDataStatisticsSelection

    ''' <summary>
    ''' Supplies the user-facing texts through CT and holds the style that is also passed to every
    ''' TextViewer this form opens.
    ''' </summary>
    Private oLanguage As New Language
    ''' <summary>
    ''' Holds the values of the current column; each Calculate call clears and refills it before
    ''' handing it to oStatistics.
    ''' </summary>
    Private oValues As New List(Of Object)
    ''' <summary>
    ''' One instance is reused for every column, and each Calculate call resets its filter flags
    ''' from the check boxes.
    ''' </summary>
    Private oStatistics As New Statistics
    Private sColumnList As String = ""

    Private tblData As DataGridView
    ''' <summary>
    ''' Index of the column being exported: both buttons reset it to 0, Calculate reads it and
    ''' oExport_Finish advances it.
    ''' </summary>
    Private nColumn As Integer
    ''' <summary>
    ''' True for .xls/.xlsx, where Calculate replaces commas with periods in numeric text; false for
    ''' .ods, where numbers keep the current culture's format.
    ''' </summary>
    Private bExcel As Boolean
    ''' <summary>
    ''' Selects the frequency-only layout in Calculate and is set by whichever button started the
    ''' run.
    ''' </summary>
    Private bExport2 As Boolean

    Private sReportName As String

    ''' <summary>
    ''' tblData is the source grid, and each of its columns gets its own sheet; sReportName becomes
    ''' part of the suggested file name.
    ''' </summary>
    Public Sub New(ByVal tblData As DataGridView, ByVal sReportName As String, ByVal oStyle As Language.ControlStyle)
        InitializeComponent()

        oLanguage.Style = oStyle
        ' Applies the style and the translated texts to this form's controls before the status
        ' label is cleared.
        oLanguage.FormChangeLanguage(Me, "")

        lbStatus.Text = ""

        Me.tblData = tblData
        Me.sReportName = sReportName

        ' Setting both limits to the designed size keeps the form from being resized.
        MinimumSize = Size
        MaximumSize = Size
    End Sub

    Private Sub pbExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbExport.Click
        ' The error state is reset for each run so that the summary shown at the end covers only
        ' this run's sheets.
        nOfficeErrorCounter = 0
        sOfficeError = ""

        bExport2 = False

        ' The buttons stay disabled for the whole chained export. They come back only through
        ' EnableButtons, when the dialog is cancelled or a start fails; otherwise the form closes
        ' at the end.
        pbClose.Enabled = False
        pbExport.Enabled = False
        pbExport2.Enabled = False

        nColumn = 0
        ofdSave.Title = oLanguage.CT("Statistik speichern")
        ofdSave.Filter = oLanguage.CT("Excel") & " .xls|*.xls|" & oLanguage.CT("Excel") & " .xlsx|*.xlsx|" & oLanguage.CT("ODF") & " .ods|*.ods"
        ' The suggested name is the translated word, the report name and the Date2ISODate text of
        ' the current time.
        ofdSave.FileName = oLanguage.CT("Statistik") & " " & sReportName & " " & Date2ISODate(GetDateTime)

        If ofdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The extension is lower-cased first, so "Report.XLSX" selects the Excel branch.
            Select Case Files.GetFileExtension(ofdSave.FileName.ToLower)
                Case ".txt"
                    Using oReadWrite As New ReadWrite(ofdSave.FileName)
                        oReadWrite.CodePage = System.Text.Encoding.UTF8
                    End Using

                ' Because bExcel is set here, Calculate converts decimal commas to periods for
                ' Excel files.
                Case ".xls", ".xlsx"
                    bExcel = True

                    oExport.ExportDestination = OfficeOutput.ExportType.Excel
                    oExport.Header = False
                    oExport.HiddenColumns = True
                    oExport.ShowProgress = False
                    oExport.FileName = ofdSave.FileName
                    oExport.Visible = False
                    oExport.CalcTextToNumber = True
                    ' Only column 0 is started here: the loop exits after the first successful
                    ' StartExport, and the remaining columns are started one at a time from
                    ' oExport_Finish.
                    While nColumn < tblData.Columns.Count
                        Dim sTable As String = tblData.Columns(nColumn).HeaderText
                        ' Excel limits sheet names to 31 characters, so header texts are cut to
                        ' 30; a 45-character header keeps only its first 30 characters.
                        If sTable.Length > 30 Then
                            sTable = sTable.Substring(0, 30)
                        End If

                        oExport.TableName = sTable
                        ' Calculate must run after nColumn is set, because it reads tblData at
                        ' that column.
                        oExport.ExportSource = Calculate()
                        If oExport.StartExport Then
                            Exit While
                        Else
                            ' A failed start ends the run here, so the buttons are given back and
                            ' the handler returns.
                            oExport.StopExport()
                            EnableButtons()
                            Exit Sub
                        End If
                    End While

                ' This is the same setup with Calc as the destination; with bExcel false, numbers
                ' keep the culture's decimal separator.
                Case ".ods"
                    bExcel = False

                    oExport.ExportDestination = OfficeOutput.ExportType.Calc
                    oExport.Header = False
                    oExport.HiddenColumns = True
                    oExport.ShowProgress = False
                    oExport.FileName = ofdSave.FileName
                    oExport.Visible = False
                    oExport.CalcTextToNumber = True

                    ' Starts only column 0; later columns follow from oExport_Finish, as in the
                    ' Excel branch.
                    If nColumn < tblData.Columns.Count Then
                        Dim sTable As String = tblData.Columns(nColumn).HeaderText
                        If sTable.Length > 30 Then
                            sTable = sTable.Substring(0, 30)
                        End If

                        oExport.TableName = sTable
                        oExport.ExportSource = Calculate()
                        If Not oExport.StartExport Then
                            oExport.StopExport()
                            EnableButtons()
                        End If
                    End If

            End Select
        Else
            ' The dialog was cancelled, so nothing was exported and the form stays usable.
            EnableButtons()
        End If
    End Sub

    ''' <summary>
    ''' Gives the buttons back after a run that ends without its export (cancelled or failed to start).
    ''' </summary>
    Private Sub EnableButtons()
        pbClose.Enabled = True
        pbExport.Enabled = True
        pbExport2.Enabled = True
    End Sub

    ''' <summary>
    ''' Follows the same flow as pbExport_Click. It differs only in bExport2 = True and the
    ''' frequency title and file name, which makes Calculate leave out the statistics block.
    ''' </summary>
    Private Sub pbExport2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbExport2.Click
        nOfficeErrorCounter = 0
        sOfficeError = ""

        bExport2 = True

        pbClose.Enabled = False
        pbExport.Enabled = False
        pbExport2.Enabled = False

        nColumn = 0
        ofdSave.Title = oLanguage.CT("Häufigkeit speichern")
        ofdSave.Filter = oLanguage.CT("Excel") & " .xls|*.xls|" & oLanguage.CT("Excel") & " .xlsx|*.xlsx|" & oLanguage.CT("ODF") & " .ods|*.ods"
        ofdSave.FileName = oLanguage.CT("Häufigkeit") & " " & sReportName & " " & Date2ISODate(GetDateTime)

        If ofdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Select Case Files.GetFileExtension(ofdSave.FileName.ToLower)
                Case ".txt"
                    Using oReadWrite As New ReadWrite(ofdSave.FileName)
                        oReadWrite.CodePage = System.Text.Encoding.UTF8
                    End Using

                Case ".xls", ".xlsx"
                    bExcel = True

                    oExport.ExportDestination = OfficeOutput.ExportType.Excel
                    oExport.Header = False
                    oExport.HiddenColumns = True
                    oExport.ShowProgress = False
                    oExport.FileName = ofdSave.FileName
                    oExport.Visible = False
                    oExport.CalcTextToNumber = True
                    While nColumn < tblData.Columns.Count
                        Dim sTable As String = tblData.Columns(nColumn).HeaderText
                        If sTable.Length > 30 Then
                            sTable = sTable.Substring(0, 30)
                        End If

                        oExport.TableName = sTable
                        oExport.ExportSource = Calculate()
                        If oExport.StartExport Then
                            Exit While
                        Else
                            oExport.StopExport()
                            EnableButtons()
                            Exit Sub
                        End If
                    End While

                Case ".ods"
                    bExcel = False

                    oExport.ExportDestination = OfficeOutput.ExportType.Calc
                    oExport.Header = False
                    oExport.HiddenColumns = True
                    oExport.ShowProgress = False
                    oExport.FileName = ofdSave.FileName
                    oExport.Visible = False
                    oExport.CalcTextToNumber = True

                    If nColumn < tblData.Columns.Count Then
                        Dim sTable As String = tblData.Columns(nColumn).HeaderText
                        If sTable.Length > 30 Then
                            sTable = sTable.Substring(0, 30)
                        End If

                        oExport.TableName = sTable
                        oExport.ExportSource = Calculate()
                        If Not oExport.StartExport Then
                            oExport.StopExport()
                            EnableButtons()
                        End If
                    End If

            End Select
        Else
            EnableButtons()
        End If
    End Sub

    ''' <summary>
    ''' Counts the sheets whose export reported an OfficeError and holds their texts joined by line
    ''' breaks; each button resets both.
    ''' </summary>
    Private nOfficeErrorCounter As Integer
    Private sOfficeError As String
    Private WithEvents oExport As New OfficeOutput
    ''' <summary>
    ''' Runs after each sheet's export. It records any error, then advances nColumn and starts the
    ''' next sheet, so the whole multi-sheet export is a chain of Finish events.
    ''' </summary>
    Private Sub oExport_Finish(ByVal sender As Object, ByVal e As EventArgs) Handles oExport.Finish
        If String.IsNullOrWhiteSpace(oExport.OfficeError) = False Then
            ' A line break is added only between entries, so two errors give the first text, a
            ' line break and the second text, with no leading break.
            If String.IsNullOrWhiteSpace(sOfficeError) = False Then
                sOfficeError &= Environment.NewLine
            End If

            sOfficeError &= oExport.OfficeError
            nOfficeErrorCounter += 1
        End If

        ' Shows the index of the column just finished, before it is advanced; with three columns
        ' the label reads 0/3, then 1/3, then 2/3.
        lbStatus.Text = nColumn.ToString & "/" & tblData.Columns.Count.ToString
        nColumn += 1
        If nColumn < tblData.Columns.Count Then
            Dim sTable As String = tblData.Columns(nColumn).HeaderText
            If sTable.Length > 30 Then
                sTable = sTable.Substring(0, 30)
            End If

            oExport.TableName = sTable
            oExport.ExportSource = Calculate()
            ' Unlike the button handlers, a failed start here does not call EnableButtons.
            If Not oExport.StartExport Then
                oExport.StopExport()
            End If

        Else
            ' After the last column, all collected errors are shown in one viewer whose title
            ' carries their count, and then the form closes.
            If nOfficeErrorCounter > 0 Then
                Dim oText As New TextViewer(oLanguage.Style, sOfficeError, oLanguage.CT("Exportfehler") & " :" & nOfficeErrorCounter.ToString, True)
                oText.Show()
            End If

            Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds the sheet for the column at nColumn: column A holds labels, B holds values and C
    ''' holds the percentages of the frequency part. It also rebinds tblPercentageFrequency on the
    ''' form, so that grid shows the frequencies of the latest column.
    ''' </summary>
    Private Function Calculate() As DataGridView
        oValues.Clear()
        For nRow As Integer = 0 To tblData.Rows.Count - 1
            oValues.Add(tblData(nColumn, nRow).Value)
        Next

        ' The flags are read from the check boxes on every call, so each sheet uses whatever
        ' options are checked at the moment its export starts.
        oStatistics.NoZeroValues = cbNoZeroValues.Checked
        oStatistics.NoNegativeValue = cbNoNegativeValue.Checked
        oStatistics.NotEvaluableValues = cbNotEvaluableValues.Checked
        oStatistics.NotEmptyValues = cbEmpty.Checked

        ' All counts and measures below are read from oStatistics after this call, so this call
        ' must come first.
        oStatistics.Calculate(oValues)

        Dim tblExport As New DataGridView
        Using oColumn As New DataGridViewTextBoxColumn
            oColumn.Name = "A"
            oColumn.HeaderText = "A"
            oColumn.ValueType = GetType(String)

            tblExport.Columns.Add(oColumn)
        End Using

        Using oColumn As New DataGridViewTextBoxColumn
            oColumn.Name = "B"
            oColumn.HeaderText = "B"
            oColumn.ValueType = GetType(String)

            tblExport.Columns.Add(oColumn)
        End Using

        Using oColumn As New DataGridViewTextBoxColumn
            oColumn.Name = "C"
            oColumn.HeaderText = "C"
            oColumn.ValueType = GetType(String)

            tblExport.Columns.Add(oColumn)
        End Using

        ' The first row carries the form's caption as a sheet title; after a blank row comes one
        ' line per enabled filter option, with the translated word appended.
        tblExport.Rows.Add(Text, "", "")
        tblExport.Rows.Add("", "", "")

        If cbNoZeroValues.Checked Then
            tblExport.Rows.Add(cbNoZeroValues.Text & " " & oLanguage.CT("ein"), "", "")
        End If

        If cbNoNegativeValue.Checked Then
            tblExport.Rows.Add(cbNoNegativeValue.Text & " " & oLanguage.CT("ein"), "", "")
        End If

        If cbEmpty.Checked Then
            tblExport.Rows.Add(cbEmpty.Text & " " & oLanguage.CT("ein"), "", "")
        End If

        If cbNotEvaluableValues.Checked Then
            tblExport.Rows.Add(cbNotEvaluableValues.Text & " " & oLanguage.CT("ein"), "", "")
        End If

        ' The statistics block appears only for the first button; the frequency-only export goes
        ' from the filter lines straight to the frequency table.
        If bExport2 = False Then
            tblExport.Rows.Add("", "", "")

            tblExport.Rows.Add(oLanguage.CT("Anzahl Werte"), oStatistics.CountAll.ToString, "")
            tblExport.Rows.Add(oLanguage.CT("0-Werte"), oStatistics.CountZero.ToString, "")
            tblExport.Rows.Add(oLanguage.CT("Negative Werte"), oStatistics.CountNegative.ToString, "")
            tblExport.Rows.Add(oLanguage.CT("Leer"), oStatistics.CountEmptyValues.ToString, "")
            tblExport.Rows.Add(oLanguage.CT("Nicht auswertbar"), oStatistics.CountNotEvaluableValues.ToString, "")

            tblExport.Rows.Add(oLanguage.CT("Anzahl Werte für die Statistikfunktionen"), oStatistics.Count.ToString, "")
            tblExport.Rows.Add(oLanguage.CT("Anzahl unterschiedlicher Werte"), oStatistics.CountSeparateValues.ToString, "")

            tblExport.Rows.Add("", "", "")
            tblExport.Rows.Add("", "", "")

            ' For Excel, the comma in the culture-formatted number is replaced by a period, so a
            ' sum written as "1234,5" becomes "1234.5".
            tblExport.Rows.Add(oLanguage.CT("Summe"), If(bExcel, oStatistics.Sum.ToString.Replace(","c, "."c), oStatistics.Sum.ToString), "")

            If bExcel Then
                tblExport.Rows.Add(oLanguage.CT("Minimum"), oStatistics.MinValue.ToString.Replace(","c, "."c), "")
                tblExport.Rows.Add(oLanguage.CT("Maximum"), oStatistics.MaxValue.ToString.Replace(","c, "."c), "")
                tblExport.Rows.Add(oLanguage.CT("Median"), oStatistics.Median.ToString.Replace(","c, "."c), "")
                tblExport.Rows.Add(oLanguage.CT("Mittelwert"), oStatistics.Mean.ToString.Replace(","c, "."c), "")
                tblExport.Rows.Add(oLanguage.CT("Varianz"), oStatistics.Variance.ToString.Replace(","c, "."c), "")
                tblExport.Rows.Add(oLanguage.CT("Standardabweichung"), oStatistics.StandardDeviation.ToString.Replace(","c, "."c), "")
            Else
                tblExport.Rows.Add(oLanguage.CT("Minimum"), oStatistics.MinValue.ToString, "")
                tblExport.Rows.Add(oLanguage.CT("Maximum"), oStatistics.MaxValue.ToString, "")
                tblExport.Rows.Add(oLanguage.CT("Median"), oStatistics.Median.ToString, "")
                tblExport.Rows.Add(oLanguage.CT("Mittelwert"), oStatistics.Mean.ToString, "")
                tblExport.Rows.Add(oLanguage.CT("Varianz"), oStatistics.Variance.ToString, "")
                tblExport.Rows.Add(oLanguage.CT("Standardabweichung"), oStatistics.StandardDeviation.ToString, "")
            End If
        End If

        tblExport.Rows.Add("", "", "")
        tblExport.Rows.Add("", "", "")

        tblExport.Rows.Add(oLanguage.CT("Häufigkeit"), "", "")
        tblExport.Rows.Add(oLanguage.CT("Wert"), oLanguage.CT("Anzahl"), oLanguage.CT("Prozent"))

        ' The frequency table from Statistics is bound to the visible grid and then read back cell
        ' by cell; columns 0 to 2 are value, count and percentage.
        tblPercentageFrequency.DataSource = oStatistics.PercentageFrequency
        tblPercentageFrequency.Columns(0).HeaderCell.Value = oLanguage.CT("Wert")
        tblPercentageFrequency.Columns(1).HeaderCell.Value = oLanguage.CT("Anzahl")
        tblPercentageFrequency.Columns(2).HeaderCell.Value = oLanguage.CT("%")
        tblPercentageFrequency.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        tblPercentageFrequency.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        tblPercentageFrequency.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        For nRow As Integer = 0 To tblPercentageFrequency.Rows.Count - 1
            If bExcel = True Then
                ' The percentage is formatted to three decimals, so 12.5 becomes "12.500", or
                ' "12,500" in a comma culture, which this Excel branch turns into "12.500". Value
                ' and count are taken as their trimmed text.
                tblExport.Rows.Add(tblPercentageFrequency.Rows(nRow).Cells(0).Value.ToString.Trim, tblPercentageFrequency.Rows(nRow).Cells(1).Value.ToString.Trim _
                                   , String.Format("{0:0.000}", tblPercentageFrequency.Rows(nRow).Cells(2).Value).Trim.Replace(","c, "."c))
            Else
                tblExport.Rows.Add(tblPercentageFrequency.Rows(nRow).Cells(0).Value.ToString.Trim, tblPercentageFrequency.Rows(nRow).Cells(1).Value.ToString.Trim _
                                   , String.Format("{0:0.000}", tblPercentageFrequency.Rows(nRow).Cells(2).Value).Trim)
            End If
        Next

        Return tblExport
    End Function

    ''' <summary>
    '''     Verarbeitet Befehlstastenmeldungen.
    ''' </summary>
    ''' <param name="msg">
    '''     Ein System.Windows.Forms.Message, der über das Windows-Nachrichtenobjekt
    '''     verarbeitet werden soll.
    ''' </param>
    ''' <param name="keyData">
    '''     Einer der System.Windows.Forms.Keys, die den zu verarbeitenden Befehl darstellen.
    ''' </param>
    ''' <returns>
    '''     true, wenn das Zeichen verarbeitet wird, andernfalls false.
    ''' </returns>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F1 opens the manual in a TextViewer and returns True so the key is consumed; every other
        ' key goes to the base handling.
        Select Case keyData
            Case Keys.F1
                '----- Hilfe
                Dim sRessource As String = "Handbuch"
                ' The manual's resource name gets a language suffix from Language.ini, so a file
                ' containing "de" selects "Handbuch_de".
                If Files.ExistFile("Language.ini") = True Then
                    Using oRead As New ReadWrite("Language.ini")
                        sRessource &= "_" & oRead.ReadFileToString.Trim.ToLower
                    End Using
                End If

                ' Resources are looked up under the assembly's simple name plus ".Text", where the
                ' simple name is the part of the full assembly name before the first comma.
                Dim oResourceManager As New Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0) & ".Text", Me.GetType.Assembly)
                Dim oResourceObject As Object = oResourceManager.GetObject(sRessource)

                ' Falls back to the manual without a suffix; if neither resource exists, it
                ' returns False so F1 counts as not handled.
                If oResourceObject Is Nothing Then
                    oResourceObject = oResourceManager.GetObject("Handbuch")
                    If oResourceObject Is Nothing Then
                        Return False
                    End If
                End If

                Dim sText As String = oResourceObject.ToString
                Dim oText As New TextViewer(oLanguage.Style, sText, oLanguage.CT("Handbuch"), True, True, True)
                oText.SearchText(oLanguage.CT("Statistik (Datenexport für Auswertung)"))
                oText.Show()
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        Return True
    End Function

    Private Sub pbClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Disposes the OfficeOutput that this form created when the form itself is disposed.
    ''' </summary>
    Private Sub ReportExportDataStatisticsSelection_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        If oExport IsNot Nothing Then
            oExport.Dispose()
        End If
    End Sub
End Class
