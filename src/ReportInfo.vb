''' <summary>
''' Shows a report's stored settings, then fills in database statistics that are gathered on a
''' background worker. The constructor applies the language style, copies the report's settings into
''' the fields and starts bgwStart with the report as its argument. DoWork runs the count and date
''' queries off the UI thread and gathers their display texts in a dictionary keyed by control name.
''' RunWorkerCompleted copies those texts into the fields and hides the progress bar. ShowDialog
''' hands back the same Report, and OK saves only its description.
''' </summary>
Public Class ReportInfo
    Private oReport As Report
    Private oLanguage As New Language
    Private WithEvents bgwStart As New System.ComponentModel.BackgroundWorker

    Public Sub New(ByVal oReport As Report, ByVal oStyle As Language.ControlStyle)

        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        oLanguage.Style = oStyle
        oLanguage.FormChangeLanguage(Me, "")

        ' Taken after the language change has been applied, so the window cannot shrink below its
        ' initial layout.
        Me.MinimumSize = Me.Size

        Me.oReport = oReport

        ' Without a report there is nothing to save or load, and the constructor exits below
        ' before the worker is started.
        If oReport Is Nothing Then
            pbOk.Enabled = False
            pgbLoad.Visible = False
        End If

        ' This row stays hidden unless the completed handler receives a missing-key count other
        ' than "0".
        lbMissingPrimaryKeys.Visible = False
        dfMissingPrimaryKeys.Visible = False

        If oReport Is Nothing Then Exit Sub

        dfReport.Text = oReport.Report
        dfGroup.Text = oReport.GroupName
        dfDescription.Text = oReport.Description
        dfReportDb.Text = oReport.ReportPath
        dfExport.Text = oReport.ExportDirectory
        cbStartDb.Checked = oReport.DefaultReport
        cbCrypt.Checked = oReport.Encripted
        cbLocked.Checked = oReport.Locked
        dfNumberOfReports.Text = oReport.ReportsInDatabase.Count.ToString

        ' The report travels as the worker argument, and DoWork reads it from e.Argument.
        bgwStart.RunWorkerAsync(oReport)
    End Sub

    Private Sub bgwStart_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwStart.DoWork
        Dim oLocReport As Report = e.Argument
        Dim oHash As New Dictionary(Of String, String)
        Dim oDate As DateTime

        ' A count of -1 is shown as an empty field: -1 becomes "", while 0 stays "0".
        Dim sCount As String = oLocReport.GetDataEntryCount(False).ToString
        If sCount = "-1" Then
            oHash.Add("dfActualDataEntries", "")
        Else
            oHash.Add("dfActualDataEntries", sCount)
        End If
        ' The date queries are skipped only when the text is exactly "0", so a count of -1 still
        ' runs them.
        If sCount <> "0" Then
            oDate = oLocReport.GetMinDateAdded(False)
            oHash.Add("dfOldestEntry", oDate.ToShortDateString & " " & oDate.ToShortTimeString)
            oDate = oLocReport.GetMaxDateAdded(False)
            oHash.Add("dfNewestEnty", oDate.ToShortDateString & " " & oDate.ToShortTimeString)
            oDate = oLocReport.GetMaxDateUpdated(False)
            oHash.Add("dfLastModification", oDate.ToShortDateString & " " & oDate.ToShortTimeString)
        Else
            oHash.Add("dfOldestEntry", "")
            oHash.Add("dfNewestEnty", "")
            oHash.Add("dfLastModification", "")
        End If
        sCount = oLocReport.GetDeletedDataEntryCount(False).ToString
        If sCount = "-1" Then
            oHash.Add("dfDetetedDataEntries", "")
        Else
            oHash.Add("dfDetetedDataEntries", sCount)
        End If
        sCount = oLocReport.GetPrimaryKeyCount(False).ToString
        If sCount = "-1" Then
            oHash.Add("dfActualPrimaryKeys", "")
        Else
            oHash.Add("dfActualPrimaryKeys", sCount)
        End If
        ' Here -1 maps to "0" rather than "", which keeps the red warning in the completed handler
        ' from appearing.
        sCount = oLocReport.GetMissingPrimaryKeyCount().ToString
        If sCount = "-1" Then
            oHash.Add("dfMissingPrimaryKeys", "0")
        Else
            oHash.Add("dfMissingPrimaryKeys", sCount)
        End If
        ' These values are shown exactly as returned, with no mapping of -1.
        oHash.Add("dfElements", oLocReport.GetNumberOfReportBaseEntries(False).ToString)
        oHash.Add("dfScripts", oLocReport.GetNumberOfReportBaseScripts(False).ToString)
        oHash.Add("dfCataloges", oLocReport.GetNumberOfCatalogeEntries(False).ToString)
        oHash.Add("dfEntries", oLocReport.GetNumberOfReportEntries(False).ToString)
        oHash.Add("dfColumns", oLocReport.GetNumberOfReportColumns().ToString)
        oDate = oLocReport.GetReportBaseLastUpdate(False)
        oHash.Add("dfLastReportUpdate", oDate.ToShortDateString & " " & oDate.ToShortTimeString)
        ' Every key added above must match a key read in RunWorkerCompleted, or the dictionary
        ' lookup there throws.
        e.Result = oHash
    End Sub

    ''' <summary>
    ''' Writes to the controls directly, since the worker raises this event back on the form's
    ''' thread.
    ''' </summary>
    Private Sub bgwStart_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwStart.RunWorkerCompleted
        ' If DoWork threw, reading e.Result rethrows that error here, so it is not read in that case.
        If e.Error IsNot Nothing Then
            ' The statistic fields keep their designer text when the query run failed.
            pgbLoad.Visible = False
            pbCancel.Focus()
            Return
        End If
        Dim oLocHash As Dictionary(Of String, String) = e.Result

        dfActualDataEntries.Text = oLocHash("dfActualDataEntries")
        dfDetetedDataEntries.Text = oLocHash("dfDetetedDataEntries")
        dfActualPrimaryKeys.Text = oLocHash("dfActualPrimaryKeys")
        dfMissingPrimaryKeys.Text = oLocHash("dfMissingPrimaryKeys")
        ' The text is never empty at this point, because -1 was already mapped to "0".
        If dfMissingPrimaryKeys.Text <> "0" Then
            lbMissingPrimaryKeys.Visible = True
            dfMissingPrimaryKeys.Visible = True
            ' Warnfarbe
            dfMissingPrimaryKeys.BackColor = Color.Red
        End If
        dfElements.Text = oLocHash("dfElements")
        dfScripts.Text = oLocHash("dfScripts")
        dfCataloges.Text = oLocHash("dfCataloges")
        dfEntries.Text = oLocHash("dfEntries")
        dfColumns.Text = oLocHash("dfColumns")
        dfLastReportUpdate.Text = oLocHash("dfLastReportUpdate")
        dfOldestEntry.Text = oLocHash("dfOldestEntry")
        dfNewestEnty.Text = oLocHash("dfNewestEnty")
        dfLastModification.Text = oLocHash("dfLastModification")
        ' Unlike the other counts, the prefetch count is queried here on the UI thread through the
        ' oReport field.
        dfPrefetch.Text = oReport.GetNumberOfPrefetchEntries().ToString

        pgbLoad.Visible = False
        pbCancel.Focus()
    End Sub
    ''' <summary>
    ''' Hides Form.ShowDialog and returns the Report given to the constructor, which may be Nothing,
    ''' with the description OK may have updated.
    ''' </summary>
    Public Shadows Function ShowDialog() As Report
        MyBase.ShowDialog()
        Return oReport
    End Function

    Private Sub pbOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbOk.Click
        ' The description is saved only when the report database file exists, and the form closes
        ' in every case, even after a failed save.
        If Files.ExistFile(dfReportDb.Text) Then
            oReport.Description = dfDescription.Text
            If Not oReport.SaveReportOption() Then
                MessageBox.Show(oLanguage.CT("Während des Speicherns der Beschreibung ist ein Fehler aufgetreten!"), oLanguage.CT("Report"))
            End If
        End If
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

End Class
