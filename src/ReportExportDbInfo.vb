Imports System.ComponentModel

Public Class ReportExportDbInfo
    Dim oReport As Report
    Dim oLanguage As New Language
    Private WithEvents bgwStart As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Initializes a new instance of the <see cref="ReportExportDbInfo" /> class.
    ''' </summary>
    ''' <param name="oReport">The report.</param>
    ''' <param name="lstReports">The LST reports.</param>
    ''' <param name="oStyle">The o style.</param>
    ''' <remarks>Compatibility: A, MC; Documentation: Code Documentation; Flag: Language; Threads: 1</remarks>
    Public Sub New(ByVal oReport As Report, ByVal lstReports As List(Of String), ByVal oStyle As Language.ControlStyle)
        InitializeComponent()
        Me.oLanguage.Style = oStyle
        oLanguage.FormChangeLanguage(Me, "")
        ' The dialog cannot shrink below the size it has after the language change.
        Me.MinimumSize = Me.Size
        Me.oReport = oReport
        dfReportDb.Text = oReport.ReportPath
        coReports.DataSource = oReport.ReportsInExportDatabase
        dfNumberOfReports.Text = coReports.Items.Count.ToString
        Dim iUpdate As Integer = 0
        For Each sReport As String In lstReports
            For Each sReportInDb As String In coReports.Items
                ' Names match ignoring case and surrounding spaces, so "Sales " matches "sales". A
                ' name that appears twice on either side is added and counted once per pair.
                If sReport.Trim.ToLower = sReportInDb.Trim.ToLower Then
                    iUpdate += 1
                    coUpdatable.Items.Add(sReportInDb)
                End If
            Next
        Next
        dfUpdatable.Text = iUpdate.ToString
        ' The first match is preselected only when there is one, since Items(0) would throw on an
        ' empty list.
        If iUpdate > 0 Then coUpdatable.Text = coUpdatable.Items.Item(0).ToString
        ' The worker starts last, after every synchronous field is filled.
        bgwStart.RunWorkerAsync(oReport)
    End Sub

    ''' <summary>
    ''' Handles the DoWork event of the bgwStart control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.ComponentModel.DoWorkEventArgs" /> instance containing the event data.</param>
    ''' <remarks>Compatibility: A, MC; Documentation: Code Documentation; Flag: Language; Threads: 2</remarks>
    Private Sub bgwStart_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwStart.DoWork
        ' This runs on the worker thread. It only queries the report passed in as the argument and
        ' returns the display strings through e.Result.
        Dim oReport As Report = CType(e.Argument, Report)
        Dim dctReportData As New Dictionary(Of String, String)
        Dim sValue As String = oReport.GetDataEntryCount(True).ToString
        ' GetDataEntryCount returns -1 as a sentinel, and the field then shows as empty instead.
        ' The check is made on the string form, so it must stay in step with the ToString call
        ' above.
        If sValue = "-1" Then
            dctReportData.Add("dfActualDataEntries", "")
        Else
            dctReportData.Add("dfActualDataEntries", sValue)
        End If
        ' The four date queries run only when there is at least one entry. For a count of 0 or -1
        ' the date fields are blank rather than holding a default date.
        If sValue <> "0" AndAlso sValue <> "-1" Then
            Dim dtmValue As Date = oReport.GetMinDateAdded(True)
            dctReportData.Add("dfOldestEntry", dtmValue.ToShortDateString & " " & dtmValue.ToShortTimeString)
            dtmValue = oReport.GetMaxDateAdded(True)
            dctReportData.Add("dfNewestEntry", dtmValue.ToShortDateString & " " & dtmValue.ToShortTimeString)
            dtmValue = oReport.GetMinDateUpdated(True)
            dctReportData.Add("dfOldestModification", dtmValue.ToShortDateString & " " & dtmValue.ToShortTimeString)
            dtmValue = oReport.GetMaxDateUpdated(True)
            dctReportData.Add("dfLastModification", dtmValue.ToShortDateString & " " & dtmValue.ToShortTimeString)
        Else
            dctReportData.Add("dfOldestEntry", "")
            dctReportData.Add("dfNewestEntry", "")
            dctReportData.Add("dfLastModification", "")
            dctReportData.Add("dfOldestModification", "")
        End If
        sValue = oReport.GetDeletedDataEntryCount(True).ToString
        If sValue = "-1" Then
            dctReportData.Add("dfDetetedDataEntries", "")
        Else
            dctReportData.Add("dfDetetedDataEntries", sValue)
        End If
        sValue = oReport.GetPrimaryKeyCount(True).ToString
        If sValue = "-1" Then
            dctReportData.Add("dfActualPrimaryKeys", "")
        Else
            dctReportData.Add("dfActualPrimaryKeys", sValue)
        End If
        dctReportData.Add("dfElements", oReport.GetNumberOfReportBaseEntries(True).ToString)
        dctReportData.Add("dfScripts", oReport.GetNumberOfReportBaseScripts(True).ToString)
        dctReportData.Add("dfCataloges", oReport.GetNumberOfCatalogeEntries(True).ToString)
        dctReportData.Add("dfEntries", oReport.GetNumberOfReportEntries(True).ToString)
        Dim dtmDate As Date = oReport.GetReportBaseLastUpdate(True)
        dctReportData.Add("dfLastReportUpdate", dtmDate.ToShortDateString & " " & dtmDate.ToShortTimeString)
        e.Result = dctReportData
    End Sub

    ''' <summary>
    ''' Handles the RunWorkerCompleted event of the bgwStart control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.ComponentModel.RunWorkerCompletedEventArgs" /> instance containing the event data.</param>
    ''' <remarks>Compatibility: A, MC; Documentation: Code Documentation; Flag: Language; Threads: 1</remarks>
    Private Sub bgwStart_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwStart.RunWorkerCompleted
        ' This runs on the UI thread, so the controls are filled here and never in DoWork. Every
        ' key read below must have been added in DoWork, or Item throws KeyNotFoundException.
        If e.Error IsNot Nothing Then
            pgbLoad.Visible = False
            Return
        End If
        Dim dctReportData As Dictionary(Of String, String) = CType(e.Result, Dictionary(Of String, String))
        dfActualDataEntries.Text = dctReportData.Item("dfActualDataEntries")
        dfActualPrimaryKeys.Text = dctReportData.Item("dfActualPrimaryKeys")
        dfEntries.Text = dctReportData.Item("dfEntries")
        dfDetetedDataEntries.Text = dctReportData.Item("dfDetetedDataEntries")
        dfOldestEntry.Text = dctReportData.Item("dfOldestEntry")
        dfNewestEntry.Text = dctReportData.Item("dfNewestEntry")
        dfLastModification.Text = dctReportData.Item("dfLastModification")
        dfOldestModification.Text = dctReportData.Item("dfOldestModification")
        ' The marquee bar stays visible until the results have been shown.
        pgbLoad.Visible = False
        pbCancel.Focus()
    End Sub

    ''' <summary>
    ''' Handles the Click event of the pbCancel control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    ''' <remarks>Compatibility: A, MC; Documentation: Code Documentation; Flag: Language; Threads: 1</remarks>
    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

End Class
