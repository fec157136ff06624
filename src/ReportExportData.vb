' Builds a flat table from a report, previews it in a grid and writes it to a file format chosen
' in a combo box. The constructor fills the option combo boxes with translated labels and offers
' spreadsheet and Access formats only when Functions reports that support for them is present.
' CreateExportData copies the chosen options into the Report's export properties and has it build
' ExportDataSet, which the preview button binds to tblPreview and which pbExport_Click builds on
' demand if no preview exists yet. CSV, XML, HTML and spreadsheet exports read the grid, while
' Access and SQLite exports read the report's ExportDataSet, which is not changed by removing a
' column in the grid. Spreadsheet results are reported from OfficeOutput's Finish event, and row
' progress arrives through the report's ExportDataRow event.
Option Strict Off

Public Class ReportExportData

    ''' <summary>
    ''' Declared WithEvents so its ExportDataRow event reaches oReport_ExportDataRow; every handler
    ''' reads its ExportDataSet, export settings and row counts.
    ''' </summary>
    Private WithEvents oReport As Report
    ''' <summary>
    ''' Translates every label through CT; pbExport_Click compares coFormat.Text against the same CT
    ''' results, so a combo entry and its Case label must be built from identical text.
    ''' </summary>
    Private oLanguage As New Language
    ''' <summary>
    ''' Declared WithEvents so its Finish event reaches oOfficeOutput_Finish; the same instance is
    ''' reconfigured for each spreadsheet export.
    ''' </summary>
    Private WithEvents oOfficeOutput As New OfficeOutput

    ''' <summary>
    ''' Sets up the style, translations and option lists and keeps the report for later calls; no
    ''' data is built until preview or export.
    ''' </summary>
    Public Sub New(ByVal oReport As Report, ByVal oStyle As Language.ControlStyle)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Every second preview row is drawn light grey so long tables stay readable.
        tblPreview.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        oLanguage.Style = oStyle
        ' The form's controls are translated first, then the preview context menu gets the same
        ' style.
        oLanguage.FormChangeLanguage(Me, "")
        oLanguage.ChangeStyle(cmsPreview)
        Me.oReport = oReport

        ' The order of these three entries matters: CreateExportData maps index 0, 1 and 2 to
        ' NoValence, Valence and TextAndValence.
        coValence.Items.Add(oLanguage.CT("Keine Wertigkeiten"))
        coValence.Items.Add(oLanguage.CT("Wertigkeiten wenn vorhanden"))
        coValence.Items.Add(oLanguage.CT("Text und Wertigkeiten"))
        ' The first entry's text is also written into the box so it shows a choice from the start;
        ' the same pattern follows for each option list.
        coValence.SelectedItem = 0
        coValence.Text = coValence.Items(0).ToString

        ' Each format label is also a Case key in pbExport_Click; the three CSV entries differ
        ' only in their trailing delimiter character, which is how the export tells them apart.
        coFormat.Items.Add(oLanguage.CT("CSV, Trennzeichen") & " ;")
        coFormat.Items.Add(oLanguage.CT("CSV, Trennzeichen") & " ,")
        coFormat.Items.Add(oLanguage.CT("CSV, Trennzeichen") & " |")
        coFormat.Items.Add(oLanguage.CT("XML"))
        coFormat.Items.Add(oLanguage.CT("XML mit Schema"))
        coFormat.Items.Add(oLanguage.CT("HTML Tabelle"))
        ' Spreadsheet formats appear only when Excel or Calc is detected; the .xlsx entry needs
        ' Excel itself, while .xls and .ods are offered with either.
        If Functions.IsExcel() OrElse Functions.IsCalc() Then
            coFormat.Items.Add(oLanguage.CT("Microsoft Excel altes Format (.xls)"))
            If Functions.IsExcel() Then
                coFormat.Items.Add(oLanguage.CT("Microsoft Excel neues Format (.xlsx)"))
            End If
            coFormat.Items.Add(oLanguage.CT("Open Office/Libre Office Calc (.ods)"))
        End If
        ' The old Access format is offered only if an OLE DB provider string is found for the
        ' current process bitness; an empty string hides the entry.
        If Not String.IsNullOrEmpty(Functions.GetOLEDBProviderString(Not Functions.Is64BitProgramm, False)) Then
            coFormat.Items.Add(oLanguage.CT("Microsoft Access altes Format (.mdb)"))
        End If
        ' The new Access format is offered only if a provider string comes back for these
        ' arguments.
        If Not String.IsNullOrEmpty(Functions.GetOLEDBProviderString(False, True)) Then
            coFormat.Items.Add(oLanguage.CT("Microsoft Access neues Format (.accdb)"))
        End If
        coFormat.Items.Add(oLanguage.CT("SQLite (.db3)"))
        coFormat.SelectedItem = 0
        coFormat.Text = coFormat.Items(0).ToString

        ' Index 0 becomes ExportIsoDate True and index 1 False in CreateExportData.
        coDateFormat.Items.Add(oLanguage.CT("ISO Datum/Zeit (sortierbar)"))
        coDateFormat.Items.Add(oLanguage.CT("Datum/Zeit Datenbankformat"))
        coDateFormat.SelectedItem = 0
        coDateFormat.Text = coDateFormat.Items(0).ToString


        ' Index 0, 1 and 2 map to DeletedData.No, Yes and Both in CreateExportData.
        coDeletedData.Items.Add(oLanguage.CT("Keine gelöschten Datensätze"))
        coDeletedData.Items.Add(oLanguage.CT("Nur gelöschte Datensätze"))
        coDeletedData.Items.Add(oLanguage.CT("Alle Datensätze"))
        coDeletedData.SelectedItem = 0
        coDeletedData.Text = coDeletedData.Items(0).ToString

        ' Index 0 means prepared data and index 1 raw data; the CSV branches also use index 0 to
        ' pass a date pattern.
        coDataFormat.Items.Add(oLanguage.CT("Aufbereitete Daten"))
        coDataFormat.Items.Add(oLanguage.CT("Rohdaten"))
        coDataFormat.SelectedItem = 0
        coDataFormat.Text = coDataFormat.Items(0).ToString

        ' Status labels start empty and the progress bar hidden until an export or preview fills
        ' them.
        lbStatus.Text = ""
        lbCount.Text = ""
        pbStatus.Visible = False

        ' The proposed table name is the report's name; CreateExportData copies whatever the user
        ' leaves here into ExportTableName.
        dfExportTableName.Text = oReport.Report

        ' The context menu items are translated by their designer text, so that text must match a
        ' CT key.
        mnuMultiselect.Text = oLanguage.CT(mnuMultiselect.Text)
        mnuRowSum.Text = oLanguage.CT(mnuRowSum.Text)
        mnuAll.Text = oLanguage.CT(mnuAll.Text)
        mnuFull.Text = oLanguage.CT(mnuFull.Text)
    End Sub

    ''' <summary>
    ''' Closing is the only action of this button; pbExport_Click disables it while an export runs.
    ''' </summary>
    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub pbNewTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub pbDeleteTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub pbSaveTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub pbAutomaticAssignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub pnAssignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Writes the export in the format named by coFormat.Text. Both buttons are disabled and
    ''' repainted at once because the work runs on the UI thread; pbPreview_Click also refuses to
    ''' run while pbExport is disabled. Every early Exit Sub re-enables the buttons first, and a
    ''' cancelled save dialog leaves through Exit Select to the re-enable at the end.
    ''' </summary>
    Private Sub pbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExport.Click
        pbCancel.Enabled = False
        pbExport.Enabled = False
        pbCancel.Refresh()
        pbExport.Refresh()

        Dim oDB As Database
        Dim oDS As DataSet
        Dim sSQL, sDelimit As String

        ' Clearing FileName stops the previous export's file from being proposed again.
        ofdSave.Title = oLanguage.CT("Exportdatei festlegen")
        ofdSave.FileName = ""

        ' Case expressions are evaluated in order and compared with the translated label, so a
        ' format whose label is not in the list falls through and only re-enables the buttons.
        Select Case coFormat.Text
            Case oLanguage.CT("CSV, Trennzeichen") & " ;"

                ofdSave.Filter = "CSV (*.csv)|*.csv|" & oLanguage.CT("Text") & " (*.txt)|*.txt"
                ofdSave.AddExtension = True

                ' A cancelled dialog skips the rest of this branch; the buttons are re-enabled
                ' after the Select.
                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                ' A marquee bar shows activity while the table is built and written.
                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                ' Data is built here only when no preview exists; an existing preview is exported
                ' as shown, so option changes made after previewing take effect only after
                ' pressing Preview again.
                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                ' A fresh Database receives a one-table DataSet converted from the grid, named
                ' after ExportTableName, which CreateExportData has set by now through the preview
                ' or the call above.
                oDB = New Database
                oDB.DataTableName = oReport.ExportTableName
                oDS = New DataSet
                oDS.Tables.Add((oDB.DgvToDataTable(tblPreview, oDB.DataTableName)))
                oDB.SetDataSet(oDS)

                ' sSQL starts empty and is the text written to the file after GetDataRowCSV has
                ' run.
                sSQL = ""
                sDelimit = ""
                ' Prepared data passes the pattern "yyyy-MM-dd" for dates; raw data passes an
                ' empty pattern, leaving date formatting to GetDataRowCSV.
                If coDataFormat.SelectedIndex = 0 Then
                    sDelimit = "yyyy-MM-dd"
                End If
                oDB.GetDataRowCSV(sSQL, ";", True, True, sDelimit, False)

                Dim oReadWrite As New ReadWrite

                ' The file is written as UTF-8.
                oReadWrite.CodePage = System.Text.Encoding.UTF8
                oReadWrite.WriteStringToFile(ofdSave.FileName, sSQL)

                MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

            ' Same steps as the semicolon branch; only the delimiter passed to GetDataRowCSV
            ' differs.
            Case oLanguage.CT("CSV, Trennzeichen") & " ,"

                ofdSave.Filter = "CSV (*.csv)|*.csv|" & oLanguage.CT("Text") & " (*.txt)|*.txt"

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                oDB = New Database
                oDB.DataTableName = oReport.ExportTableName
                oDS = New DataSet
                oDS.Tables.Add((oDB.DgvToDataTable(tblPreview, oDB.DataTableName)))
                oDB.SetDataSet(oDS)

                sSQL = ""
                sDelimit = ""
                If coDataFormat.SelectedIndex = 0 Then
                    sDelimit = "yyyy-MM-dd"
                End If
                oDB.GetDataRowCSV(sSQL, ",", True, True, sDelimit, False)

                Dim oReadWrite2 As New ReadWrite

                oReadWrite2.CodePage = System.Text.Encoding.UTF8
                oReadWrite2.WriteStringToFile(ofdSave.FileName, sSQL)

                MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

            ' Same steps as the other CSV branches, with the pipe character as delimiter.
            Case oLanguage.CT("CSV, Trennzeichen") & " |"

                ofdSave.Filter = "CSV (*.csv)|*.csv|" & oLanguage.CT("Text") & " (*.txt)|*.txt"

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                oDB = New Database
                oDB.DataTableName = oReport.ExportTableName
                oDS = New DataSet
                oDS.Tables.Add((oDB.DgvToDataTable(tblPreview, oDB.DataTableName)))
                oDB.SetDataSet(oDS)

                sSQL = ""
                sDelimit = ""
                If coDataFormat.SelectedIndex = 0 Then
                    sDelimit = "yyyy-MM-dd"
                End If
                oDB.GetDataRowCSV(sSQL, "|", True, True, sDelimit, False)

                Dim oReadWrite3 As New ReadWrite

                oReadWrite3.CodePage = System.Text.Encoding.UTF8
                oReadWrite3.WriteStringToFile(ofdSave.FileName, sSQL)

                MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

            ' Writes the grid's table as XML data without a schema; the next branch adds the
            ' schema.
            Case oLanguage.CT("XML")

                ofdSave.Filter = "XML (*.xml)|*.xml"

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                oDB = New Database
                oDB.DataTableName = oReport.ExportTableName
                oDS = New DataSet
                oDS.Tables.Add((oDB.DgvToDataTable(tblPreview, oDB.DataTableName)))
                oDB.SetDataSet(oDS)

                oDB.WriteXMLData(ofdSave.FileName)

                MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

            ' Same as plain XML, but WriteXMLDataAndSchema stores the schema together with the
            ' data.
            Case oLanguage.CT("XML mit Schema")

                ofdSave.Filter = "XML (*.xml)|*.xml"

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                oDB = New Database
                oDB.DataTableName = oReport.ExportTableName
                oDS = New DataSet
                oDS.Tables.Add((oDB.DgvToDataTable(tblPreview, oDB.DataTableName)))
                oDB.SetDataSet(oDS)

                oDB.WriteXMLDataAndSchema(ofdSave.FileName)

                MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

            ' Writes the grid's table as an HTML table through WriteHTMLData.
            Case oLanguage.CT("HTML Tabelle")

                ofdSave.Filter = "HTML " & oLanguage.CT("Tabelle") & " (*.html)|*.html"

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                oDB = New Database
                oDB.DataTableName = oReport.ExportTableName
                oDS = New DataSet
                oDS.Tables.Add((oDB.DgvToDataTable(tblPreview, oDB.DataTableName)))
                oDB.SetDataSet(oDS)

                oDB.WriteHTMLData(ofdSave.FileName, True)

                MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

            ' Spreadsheet export in the old Excel format, limited to 255 columns.
            Case oLanguage.CT("Microsoft Excel altes Format (.xls)")

                ofdSave.Filter = oLanguage.CT("Excel altes Format") & " (*.xls)|*.xls"

                ' When a preview exists, the 255-column limit is checked before the save dialog,
                ' so the user is not asked for a file that cannot be written. The check counts the
                ' columns of the preview grid.
                If tblPreview.Columns.Count > 0 Then
                    If tblPreview.Columns.Count > 255 Then
                        MessageBox.Show(oLanguage.CT("Es werden nur bis zu 255 Spalten unterstützt! Reduzieren Sie die Spaltenanzahl oder wechseln Sie das Ausgabeformat!"), tblPreview.Columns.Count.ToString & " " & oLanguage.CT("Spalten!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                        pbCancel.Enabled = True
                        pbExport.Enabled = True
                        pbCancel.Refresh()
                        pbExport.Refresh()
                        Exit Sub
                    End If
                End If

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                ' When the grid is built only now, the 255-column limit can be checked only after
                ' the save dialog, against the new table; with 300 columns the message shows "300"
                ' in its title and the branch leaves before anything is written.
                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                    If oReport.ExportDataSet.Tables(0).Columns.Count > 255 Then
                        MessageBox.Show(oLanguage.CT("Es werden nur bis zu 255 Spalten unterstützt! Reduzieren Sie die Spaltenanzahl oder wechseln Sie das Ausgabeformat!"), oReport.ExportDataSet.Tables(0).Columns.Count.ToString & " " & oLanguage.CT("Spalten!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        pbCancel.Enabled = True
                        pbExport.Enabled = True
                        pbCancel.Refresh()
                        pbExport.Refresh()
                        Exit Sub
                    End If
                End If

                ' The grid itself is handed to OfficeOutput, so removed or moved columns are
                ' exported as shown; the success or error message comes from oOfficeOutput_Finish,
                ' not from this branch.
                oOfficeOutput.Header = True
                oOfficeOutput.ExportDestination = OfficeOutput.ExportType.Excel
                oOfficeOutput.FileNameDestination = ofdSave.FileName
                oOfficeOutput.ExportSource = tblPreview
                oOfficeOutput.ShowProgress = True
                oOfficeOutput.Visible = False
                oOfficeOutput.StartExport()

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

            ' Uses the same Excel destination type as the .xls branch; only the filter and the
            ' absence of a column check differ here.
            Case oLanguage.CT("Microsoft Excel neues Format (.xlsx)")

                ofdSave.Filter = oLanguage.CT("Excel neues Format") & " (*.xlsx)|*.xlsx"

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                oOfficeOutput.Header = True
                oOfficeOutput.ExportDestination = OfficeOutput.ExportType.Excel
                oOfficeOutput.FileNameDestination = ofdSave.FileName
                oOfficeOutput.ExportSource = tblPreview
                oOfficeOutput.ShowProgress = True
                oOfficeOutput.Visible = False
                oOfficeOutput.StartExport()

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

            ' Same OfficeOutput steps as Excel, with Calc as destination type.
            Case oLanguage.CT("Open Office/Libre Office Calc (.ods)")

                ofdSave.Filter = "Calc (*.ods)|*.ods"

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                oOfficeOutput.Header = True
                oOfficeOutput.ExportDestination = OfficeOutput.ExportType.Calc
                oOfficeOutput.FileNameDestination = ofdSave.FileName
                oOfficeOutput.ExportSource = tblPreview
                oOfficeOutput.ShowProgress = True
                oOfficeOutput.Visible = False
                oOfficeOutput.StartExport()

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

            ' Access export in the old format; unlike the grid-based formats it writes
            ' oReport.ExportDataSet, so columns removed only in the grid are still written.
            Case oLanguage.CT("Microsoft Access altes Format (.mdb)")

                Dim oConnection As New DB_Connection
                Dim oExportDB As Database
                Dim sDBErrorMessage, sScript As String

                ' With an existing preview, the limit is checked on the DataSet's column count
                ' before the save dialog opens.
                If tblPreview.Columns.Count > 0 Then
                    If oReport.ExportDataSet.Tables(0).Columns.Count > 255 Then
                        MessageBox.Show(oLanguage.CT("Es werden nur bis zu 255 Spalten unterstützt! Reduzieren Sie die Spaltenanzahl oder wechseln Sie das Ausgabeformat!"), oReport.ExportDataSet.Tables(0).Columns.Count.ToString & " " & oLanguage.CT("Spalten!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        pbCancel.Enabled = True
                        pbExport.Enabled = True
                        pbCancel.Refresh()
                        pbExport.Refresh()
                        Exit Sub
                    End If
                End If

                ofdSave.Filter = oLanguage.CT("Access altes Format") & " (*.mdb)|*.mdb"

                ' The provider is resolved before the dialog with the same arguments used when the
                ' format entry was offered.
                oConnection.sProvider = Functions.GetOLEDBProviderString(Not Functions.Is64BitProgramm, False)

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                    If oReport.ExportDataSet.Tables(0).Columns.Count > 255 Then
                        MessageBox.Show(oLanguage.CT("Es werden nur bis zu 255 Spalten unterstützt! Reduzieren Sie die Spaltenanzahl oder wechseln Sie das Ausgabeformat!"), oReport.ExportDataSet.Tables(0).Columns.Count.ToString & " " & oLanguage.CT("Spalten!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        pbCancel.Enabled = True
                        pbExport.Enabled = True
                        pbCancel.Refresh()
                        pbExport.Refresh()
                        Exit Sub
                    End If
                End If

                ' The export Database wraps the report's own DataSet, not a copy of the grid.
                oExportDB = New Database
                oExportDB.DataTableName = oReport.ExportTableName
                oExportDB.SetDataSet(oReport.ExportDataSet)

                ' The bar returns to idle before the database work, so none of the following steps
                ' shows progress.
                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

                sDBErrorMessage = ""

                oConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                oConnection.sDataSource = ofdSave.FileName

                ' An empty Access file is created first; False selects the old format, where the
                ' .accdb branch passes True.
                Database.CreateAccessDatabase(ofdSave.FileName, False, "")

                ' Short pauses that also process events separate the database steps.
                Functions.SleepWithEvents(1)
                Using oDatabase As New Database(oConnection, "")
                    ' DROP TABLE runs first so an existing table of that name is replaced; each
                    ' later step overwrites the message, so only the last step's result decides
                    ' success.
                    sDBErrorMessage = oDatabase.ExecuteSql("DROP TABLE " & oExportDB.DataTableName)
                    Functions.SleepWithEvents(1)
                    sDBErrorMessage = oDatabase.ExecuteSql(oExportDB.CreateTable(oExportDB.DataTableName, "[]", True, True, True, Database.eDatabaseType.DB_ACCESS, True))
                    Functions.SleepWithEvents(1)
                    ' The script built from the DataSet for the Access dialect is run by
                    ' UpdateDatabaseScriptFast2, whose returned text counts as an error when it is
                    ' not blank.
                    sScript = oExportDB.SQLDumpActual("[]", False, False, True, Database.eDatabaseType.DB_ACCESS, True, False, False, False)
                    sDBErrorMessage = oDatabase.UpdateDatabaseScriptFast2(sScript, True)
                End Using

                ' A non-blank message shows a short error box, then the full text in a TextViewer.
                If Not String.IsNullOrWhiteSpace(sDBErrorMessage) Then
                    MessageBox.Show(oLanguage.CT("Fehler bei Erstellung der Datenbank!"), oLanguage.CT("Datenbankfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Using oForm As New TextViewer(oLanguage.Style, sDBErrorMessage, oLanguage.CT("Datenbankfehler!"), True)
                        oForm.ShowDialog()
                    End Using
                Else
                    MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ' Access export in the new format, following the same steps as the old format with a
            ' different provider and file type.
            Case oLanguage.CT("Microsoft Access neues Format (.accdb)")

                If tblPreview.Columns.Count > 0 Then
                    If oReport.ExportDataSet.Tables(0).Columns.Count > 255 Then
                        MessageBox.Show(oLanguage.CT("Es werden nur bis zu 255 Spalten unterstützt! Reduzieren Sie die Spaltenanzahl oder wechseln Sie das Ausgabeformat!"), oReport.ExportDataSet.Tables(0).Columns.Count.ToString & " " & oLanguage.CT("Spalten!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        pbCancel.Enabled = True
                        pbExport.Enabled = True
                        pbCancel.Refresh()
                        pbExport.Refresh()
                        Exit Sub
                    End If
                End If

                ofdSave.Filter = oLanguage.CT("Access neues Format") & " (*.accdb)|*.accdb"

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                Dim oActiveDB As New Database
                Dim oConnectionNew As DB_Connection

                oActiveDB.DataTableName = oReport.ExportTableName
                oActiveDB.SetDataSet(oReport.ExportDataSet)

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

                Dim sErrorText As String
                Dim sScript As String

                sErrorText = ""

                oConnectionNew = New DB_Connection
                ' The connection's provider is resolved here with the current bitness and True,
                ' after the dialog.
                oConnectionNew.sProvider = Functions.GetOLEDBProviderString(Not Functions.Is64BitProgramm, True)
                oConnectionNew.sDataSource = ofdSave.FileName

                ' Repeats the 255-column check on the DataSet, which now also covers a table built
                ' only in this branch.
                If oReport.ExportDataSet.Tables(0).Columns.Count > 255 Then
                    MessageBox.Show(oLanguage.CT("Es werden nur bis zu 255 Spalten unterstützt! Reduzieren Sie die Spaltenanzahl oder wechseln Sie das Ausgabeformat!"), oReport.ExportDataSet.Tables(0).Columns.Count.ToString & " " & oLanguage.CT("Spalten!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    pbCancel.Enabled = True
                    pbExport.Enabled = True
                    pbCancel.Refresh()
                    pbExport.Refresh()
                    Exit Sub
                End If

                oConnectionNew.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS

                ' True creates the file in the new Access format.
                Database.CreateAccessDatabase(ofdSave.FileName, True, "")

                Functions.SleepWithEvents(1)
                Using oDatabase As New Database(oConnectionNew, "")
                    sErrorText = oDatabase.ExecuteSql("DROP TABLE " & oActiveDB.DataTableName)
                    Functions.SleepWithEvents(1)
                    sErrorText = oDatabase.ExecuteSql(oActiveDB.CreateTable(oActiveDB.DataTableName, "[]", True, True, True, Database.eDatabaseType.DB_ACCESS, True))
                    Functions.SleepWithEvents(1)
                    sScript = oActiveDB.SQLDumpActual("[]", False, False, True, Database.eDatabaseType.DB_ACCESS, True, False, False, False)
                    sErrorText = oDatabase.UpdateDatabaseScriptFast2(sScript, True)
                End Using

                If Not String.IsNullOrWhiteSpace(sErrorText) Then
                    MessageBox.Show(oLanguage.CT("Fehler bei Erstellung der Datenbank!"), oLanguage.CT("Datenbankfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Using oForm As New TextViewer(oLanguage.Style, sErrorText, oLanguage.CT("Datenbankfehler!"), True)
                        oForm.ShowDialog()
                    End Using
                Else
                    MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ' SQLite export of the report's DataSet; the connection itself creates the database
            ' file through bCreateDatabaseFile, so no separate create call precedes it.
            Case oLanguage.CT("SQLite (.db3)")

                ofdSave.Filter = oLanguage.CT("SQLite") & " (*.db3)|*.db3"

                If Not ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Select
                End If

                pbStatus.Style = ProgressBarStyle.Marquee
                pbStatus.Value = pbStatus.Maximum

                If tblPreview.Columns.Count = 0 Then
                    CreateExportData()
                    tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
                    tblPreview.Refresh()
                End If

                Dim oActiveDB As New Database
                Dim sErrorText As String
                Dim sScript As String

                oActiveDB.DataTableName = oReport.ExportTableName
                oActiveDB.SetDataSet(oReport.ExportDataSet)

                pbStatus.Style = ProgressBarStyle.Continuous
                pbStatus.Value = pbStatus.Minimum

                sErrorText = ""

                Using oDatabase As New Database(New DB_Connection With {.sProvider = Functions.GetOLEDBProviderString(Not Functions.Is64BitProgramm, True), .sDataSource = ofdSave.FileName, .nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE, .bCreateDatabaseFile = True}, "")
                    ' As in the Access branches, the table is dropped before it is created, and
                    ' only the final script's message decides success.
                    sErrorText = oDatabase.ExecuteSql("DROP TABLE " & oActiveDB.DataTableName)
                    Functions.SleepWithEvents(1)
                    sErrorText = oDatabase.ExecuteSql(oActiveDB.CreateTable(oActiveDB.DataTableName, "[]", True, True, True, Database.eDatabaseType.DB_SQLITE, True))
                    Functions.SleepWithEvents(1)
                    sScript = oActiveDB.SQLDumpActual("[]", False, False, True, Database.eDatabaseType.DB_SQLITE, True, False, False, False)
                    sErrorText = oDatabase.UpdateDatabaseScriptFast2(sScript, True)
                End Using

                If Not String.IsNullOrWhiteSpace(sErrorText) Then
                    MessageBox.Show(oLanguage.CT("Fehler bei Erstellung der Datenbank!"), oLanguage.CT("Datenbankfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Using oForm As New TextViewer(oLanguage.Style, sErrorText, oLanguage.CT("Datenbankfehler!"), True)
                        oForm.ShowDialog()
                    End Using
                Else
                    MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

        End Select

        ' Reached after every branch and after a cancelled dialog, so the buttons are usable
        ' again.
        pbCancel.Enabled = True
        pbExport.Enabled = True
        pbCancel.Refresh()
        pbExport.Refresh()

    End Sub

    ''' <summary>
    ''' A blank OfficeError means the spreadsheet was written; any other text is shown in full in a
    ''' TextViewer.
    ''' </summary>
    Private Sub oOfficeOutput_Finish(ByVal sender As Object, ByVal e As System.EventArgs) Handles oOfficeOutput.Finish
        If String.IsNullOrWhiteSpace(oOfficeOutput.OfficeError) Then
            MessageBox.Show(ofdSave.FileName & " " & oLanguage.CT("erstellt!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Using oLog As New TextViewer(oLanguage.Style, oOfficeOutput.OfficeError, oLanguage.CT("Exportfehler!"), True)
                oLog.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the data and rebinds the grid, keeping the user's multiselect choice.
    ''' </summary>
    Private Sub pbPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPreview.Click
        Dim bMultiselect As Boolean

        ' pbExport is disabled while an export runs, and the grid must not be rebuilt then.
        If Not pbExport.Enabled Then Exit Sub

        ' The choice is saved because multiselect is switched off during rebinding and restored
        ' afterwards.
        bMultiselect = mnuMultiselect.Checked

        ' The button stays disabled while the data is built so a second click cannot start another
        ' build.
        pbPreview.Enabled = False
        CreateExportData()
        tblPreview.DataSource = Nothing
        tblPreview.Rows.Clear()
        tblPreview.Columns.Clear()

        ' New bound columns come with automatic sorting, which DataGridView rejects in full-column
        ' selection, so the grid is put into row selection before binding.
        If mnuMultiselect.Checked Then
            mnuMultiselect.Checked = False
            ChangeMultiselect()
        End If

        tblPreview.DataSource = oReport.ExportDataSet.Tables(0)
        ' Each row gets the statistics menu; rows created by a later rebind or sort need it again.
        For Each oRow As DataGridViewRow In tblPreview.Rows
            oRow.ContextMenuStrip = cmsPreview
        Next

        ' After binding, the saved state is restored and, if it was on, ChangeMultiselect makes
        ' the new columns unsortable before switching to column selection.
        mnuMultiselect.Checked = bMultiselect

        If bMultiselect Then
            ChangeMultiselect()
        End If

        tblPreview.Refresh()
        pbPreview.Enabled = True
    End Sub

    ''' <summary>
    ''' Transfers every option from the form to the report, has it build ExportDataSet and shows the
    ''' resulting column and row counts. Both pbPreview_Click and pbExport_Click rely on
    ''' ExportDataSet having at least one table afterwards.
    ''' </summary>
    Private Sub CreateExportData()
        pbStatus.Style = ProgressBarStyle.Continuous
        pbStatus.Value = pbStatus.Minimum
        ' A checked RTF box sets ExportRtfAsText to False, an unchecked one to True.
        oReport.ExportRtfAsText = Not cbRtf.Checked

        ' Index 0 (prepared data) gives ExportDataFormatRaw False; any other index gives True.
        If coDataFormat.SelectedIndex = 0 Then
            oReport.ExportDataFormatRaw = False
        Else
            oReport.ExportDataFormatRaw = True
        End If

        If coDateFormat.SelectedIndex = 0 Then
            oReport.ExportIsoDate = True
        Else
            oReport.ExportIsoDate = False
        End If

        ' The edited table name becomes the name used by every export branch.
        oReport.ExportTableName = dfExportTableName.Text

        ' Indexes follow the order of the entries added in the constructor; an index outside 0 to
        ' 2 leaves the previous value.
        Select Case coValence.SelectedIndex
            Case 0
                oReport.ExportValence = Report.ValencesType.NoValence
            Case 1
                oReport.ExportValence = Report.ValencesType.Valence
            Case 2
                oReport.ExportValence = Report.ValencesType.TextAndValence
        End Select

        Select Case coDeletedData.SelectedIndex
            Case 0
                oReport.ExportDeletedData = Report.DeletedData.No
            Case 1
                oReport.ExportDeletedData = Report.DeletedData.Yes
            Case 2
                oReport.ExportDeletedData = Report.DeletedData.Both
        End Select

        ' The same combo also sets ExportRawData, so both raw-data flags always agree.
        Select Case coDataFormat.SelectedIndex
            Case 0
                oReport.ExportRawData = False
            Case 1
                oReport.ExportRawData = True
        End Select

        ' Building the set raises ExportDataRow for progress; the search check box is passed
        ' through unchanged.
        oReport.CreateExportDataSet(cbSearch.Checked)
        ' Example: 12 columns and 340 rows give the translated labels with "12" and "340".
        lbStatus.Text = oLanguage.CT("Spalten:") & " " & oReport.ExportDataSet.Tables(0).Columns.Count.ToString & " " & oLanguage.CT("Zeilen:") & " " & oReport.ExportDataSet.Tables(0).Rows.Count.ToString
        pbStatus.Style = ProgressBarStyle.Continuous
        pbStatus.Value = pbStatus.Minimum
    End Sub

    ''' <summary>
    ''' Shows row progress while the report builds its data. The total is the search list's count
    ''' when searching with a non-empty list, otherwise NumberOfRows; larger totals update less
    ''' often to save repaints, for example 5000 rows update every 100th row, 500 rows every 10th
    ''' and 80 rows every row.
    ''' </summary>
    Private Sub oReport_ExportDataRow(ByVal sender As Object, ByVal e As IntegerEventArgs) Handles oReport.ExportDataRow
        lbStatus.Visible = True
        ' A search with an empty result list falls back to the report's row count as total.
        If cbSearch.Checked AndAlso oReport.GetSearchGuiList.Count > 0 Then
            If oReport.GetSearchGuiList.Count > 1000 Then
                If e.nInteger Mod 100 = 0 Then
                    lbStatus.Text = e.nInteger.ToString & "/" & oReport.GetSearchGuiList.Count.ToString
                End If
            ElseIf oReport.GetSearchGuiList.Count > 100 Then
                If e.nInteger Mod 10 = 0 Then
                    lbStatus.Text = e.nInteger.ToString & "/" & oReport.GetSearchGuiList.Count.ToString
                End If
            Else
                lbStatus.Text = e.nInteger.ToString & "/" & oReport.GetSearchGuiList.Count.ToString
            End If

        Else
            If oReport.NumberOfRows > 1000 Then
                If e.nInteger Mod 100 = 0 Then
                    lbStatus.Text = e.nInteger.ToString & "/" & oReport.NumberOfRows.ToString
                End If
            ElseIf oReport.NumberOfRows > 100 Then
                If e.nInteger Mod 10 = 0 Then
                    lbStatus.Text = e.nInteger.ToString & "/" & oReport.NumberOfRows.ToString
                End If
            Else
                lbStatus.Text = e.nInteger.ToString & "/" & oReport.NumberOfRows.ToString
            End If
        End If
        ' Lets the label repaint during the long build on the UI thread; clicks are processed too,
        ' which is why the export and preview buttons are disabled meanwhile.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' DataGridView refuses a total FillWeight above 65535, which the default 100 per column would
    ''' exceed at more than 655 columns; weight 1 keeps wide tables loadable.
    ''' </summary>
    Private Sub tblPreview_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles tblPreview.ColumnAdded
        e.Column.FillWeight = 1.0
    End Sub

    ''' <summary>
    ''' Mono shows no context menu set per row, so there a right click on a value opens it here.
    ''' </summary>
    Private Sub tblPreview_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles tblPreview.CellMouseClick
        ' RowIndex -1 is the header row, so only value cells open the menu, and only under Mono.
        If e.Button = MouseButtons.Right AndAlso e.RowIndex > -1 AndAlso Functions.IsMono() Then cmsPreview.Show(Cursor.Position)
    End Sub

    ''' <summary>
    ''' Right click on a header removes that column from the grid only; the bound DataTable keeps
    ''' it, so grid-based formats omit it while Access and SQLite still export it.
    ''' </summary>
    Private Sub tblPreview_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles tblPreview.ColumnHeaderMouseClick
        Dim nColumn As Integer

        If e.Button = MouseButtons.Right Then
            nColumn = e.ColumnIndex
            tblPreview.Columns.RemoveAt(nColumn)
        Else
            ' A left click sorts a bound grid, after which rows are regenerated, so the menu is
            ' assigned to every row again.
            For Each oRow As DataGridViewRow In tblPreview.Rows
                oRow.ContextMenuStrip = cmsPreview
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sums the current cell's column and shows the total in a message box.
    ''' </summary>
    Private Sub mnuRowSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRowSum.Click
        Dim nColumn As Integer
        Dim nCount As Integer
        Dim dblReturn As Decimal

        dblReturn = 0
        ' Without a current cell nothing happens.
        If Not tblPreview.CurrentCell Is Nothing Then
            nColumn = tblPreview.CurrentCell.ColumnIndex
            nCount = 0
            For nRow As Integer = 0 To tblPreview.Rows.Count - 1
                Dim dblValue As Decimal

                dblValue = 0
                ' Values are parsed with the current culture and non-numeric ones skipped; for
                ' "3", "abc" and "4" the sum is 7 from two values, and DBNull turns into an empty
                ' string and is skipped.
                If Decimal.TryParse(tblPreview.Item(nColumn, nRow).Value.ToString, dblValue) Then
                    dblReturn = Decimal.Add(dblReturn, dblValue)
                    nCount = nCount + 1
                End If
            Next

            ' If no value parsed, a notice appears instead of a misleading sum of 0.
            If nCount = 0 Then
                MessageBox.Show(oLanguage.CT("Keine auswertbaren Werte vorhanden!"), oLanguage.CT("Summe Spalte") & " " & tblPreview.Columns(nColumn).HeaderText)
            Else
                MessageBox.Show(dblReturn.ToString, oLanguage.CT("Summe Spalte") & " " & tblPreview.Columns(nColumn).HeaderText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a statistics window for one column or, in multiselect mode, for all selected columns
    ''' pooled.
    ''' </summary>
    Private Sub mnuAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAll.Click
        Dim nColumn As Integer
        Dim oValues As List(Of Object)
        Dim sText As String

        ' With columns A and B selected and 10 rows, 20 values are passed and the title reads "A,
        ' B".
        If mnuMultiselect.Checked Then
            sText = ""
            oValues = New List(Of Object)
            ' Values of all selected columns go into one list, so statistics cover them together.
            For Each oColumn As DataGridViewColumn In tblPreview.SelectedColumns
                nColumn = oColumn.Index
                If Not String.IsNullOrWhiteSpace(sText) Then sText &= ", "
                sText &= oColumn.HeaderText
                For nRow As Integer = 0 To tblPreview.Rows.Count - 1
                    oValues.Add(tblPreview.Item(nColumn, nRow).Value)
                Next
            Next

            Dim oStats As New ReportExportDataStatistics(oValues, sText, oReport.Report, oLanguage.Style)

            oStats.Show()
        Else
            ' Outside multiselect the current cell decides the column; without one nothing opens.
            If Not tblPreview.CurrentCell Is Nothing Then
                nColumn = tblPreview.CurrentCell.ColumnIndex
                oValues = New List(Of Object)

                For nRow As Integer = 0 To tblPreview.Rows.Count - 1
                    oValues.Add(tblPreview.Item(nColumn, nRow).Value)
                Next

                Dim oStats As New ReportExportDataStatistics(oValues, (tblPreview.Columns(nColumn).HeaderText), oReport.Report, oLanguage.Style)
                oStats.Show()
            End If
        End If
    End Sub

    Private Sub mnuMultiselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMultiselect.Click
        ChangeMultiselect()
    End Sub

    ''' <summary>
    ''' Switches the grid between full-column multiselect for statistics and single full-row
    ''' selection with sorting.
    ''' </summary>
    Public Sub ChangeMultiselect()
        ' The old selection is cleared first so it does not carry over into the other selection
        ' mode.
        tblPreview.ClearSelection()

        If mnuMultiselect.Checked Then

            ' Sorting is turned off on every column before FullColumnSelect is set, because
            ' DataGridView rejects that mode while any column can sort automatically.
            tblPreview.AllowUserToOrderColumns = False
            For Each oColumn As DataGridViewColumn In tblPreview.Columns
                oColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            tblPreview.SelectionMode = DataGridViewSelectionMode.FullColumnSelect
            tblPreview.MultiSelect = True
        Else
            ' In the other direction the selection mode changes first, and only then does sorting
            ' return to Automatic.
            tblPreview.AllowUserToOrderColumns = True
            tblPreview.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            For Each oColumn As DataGridViewColumn In tblPreview.Columns
                oColumn.SortMode = DataGridViewColumnSortMode.Automatic
            Next
            tblPreview.MultiSelect = False
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick export columns in ReportExportColumnList, then shows how many are chosen.
    ''' </summary>
    Private Sub pbSelectColums_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSelectColums.Click
        ' A missing dictionary is created first so the dialog always receives an existing
        ' instance, which it edits in place.
        If oReport.ExportColumns Is Nothing Then
            oReport.ExportColumns = New Dictionary(Of String, String)
        End If

        Using oExportColumnList As New ReportExportColumnList(oReport, oReport.ExportColumns, oLanguage.Style)
            oExportColumnList.ShowDialog()
        End Using

        ' An empty selection clears the label rather than showing zero.
        If oReport.ExportColumns.Count > 0 Then
            lbCount.Text = oLanguage.CT("Ausgewählte Spalten:") & " " & oReport.ExportColumns.Count.ToString
        Else
            lbCount.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens the group members window without blocking this dialog.
    ''' </summary>
    Private Sub pbGroupMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGroupMembers.Click
        Dim oForm As Form
        Dim oGroupMembers As GroupMembers

        ' Only one such window may be open; an open form named "GroupMembers" ends the handler.
        For Each oForm In Application.OpenForms
            If oForm.Name = "GroupMembers" Then Exit Sub
        Next
        oGroupMembers = New GroupMembers(oReport, oLanguage.Style)
        oGroupMembers.Show()
    End Sub

    ''' <summary>
    ''' Shows translated usage hints for the preview grid.
    ''' </summary>
    Private Sub pbInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbInfo.Click
        Dim sText As String

        sText = oLanguage.CT("")
        sText &= Environment.NewLine & oLanguage.CT("Rechter Mausklick auf Spaltenname zum Entfernen einer Spalte")
        sText &= Environment.NewLine & oLanguage.CT("Linker Mausklick auf Spaltenname zum Sortieren einer Spalte")
        sText &= Environment.NewLine & oLanguage.CT("Linke Maustaste gedrückt gehalten zum Verschieben einer Spalte")
        sText &= Environment.NewLine & oLanguage.CT("Rechter Mausklick auf Spaltenwert für Statistiken")
        MessageBox.Show(sText, oLanguage.CT("Bedienungshilfe"))
    End Sub

    ''' <summary>
    ''' Full statistics for the whole grid run in a modal dialog that is disposed afterwards.
    ''' </summary>
    Private Sub mnuFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFull.Click
        Using oFullStats As New ReportExportDataStatisticsSelection(tblPreview, oReport.Report, oLanguage.Style)
            oFullStats.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' F1 opens the manual at this dialog's section; every other key goes to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                Dim sText As String
                Dim oRessources As System.Resources.ResourceManager
                Dim sResult As String
                Dim oObject As Object

                sText = "Handbuch"
                ' Language.ini selects a localised manual: " EN " in the file gives the resource
                ' key "Handbuch_en".
                If Files.ExistFile("Language.ini") Then
                    Using oReadWrite As New ReadWrite("Language.ini")
                        sText &= "_" & oReadWrite.ReadFileToString.Trim.ToLower
                    End Using
                End If

                ' Resources are read from the ".Text" resource set named after the assembly's
                ' simple name, the part before the first comma of its full name.
                oRessources = New System.Resources.ResourceManager(Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0) & ".Text", Me.GetType().Assembly)
                oObject = oRessources.GetObject(sText)
                If Not oObject Is Nothing Then
                    sResult = oObject.ToString
                Else
                    ' Without a localised entry the plain "Handbuch" resource is used.
                    oObject = oRessources.GetObject("Handbuch")
                    If Not oObject Is Nothing Then
                        sResult = oObject.ToString()
                    Else
                        ' With neither resource present, False reports F1 as unhandled.
                        Return False
                    End If
                End If

                Dim oForm As New TextViewer(oLanguage.Style, sResult, oLanguage.CT("Handbuch"), True, True, True)

                ' The viewer opens without blocking and jumps to the section for this dialog.
                oForm.SearchText(oLanguage.CT("Submenü Datenexport für Auswertung (Optional)"))
                oForm.Show()

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        ' True marks F1 as handled so no further processing of the key takes place.
        Return True
    End Function

End Class
