''' <summary>
''' Shows facts about a report database in a dialog. The constructor fills the quickly available
''' fields from the Report and then starts a BackgroundWorker with that Report. The worker runs the
''' slower counts, dates and database page statistics and collects them as strings in a dictionary
''' keyed by control name. The completion handler runs on the UI thread, copies those strings into
''' the matching text boxes, derives byte sizes from the page figures and hides the progress bar.
''' The keys written in DoWork must match the keys read in RunWorkerCompleted exactly, or the lookup
''' throws.
''' </summary>
Public Class ReportDatabaseInfo

  ' Lokale Variablen
  Private oReport As Report
  Private oLanguage As New Language
  Private WithEvents bgwStart As New System.ComponentModel.BackgroundWorker

#Region "Methoden"

  Public Sub New(ByVal oReport As Report, ByVal oStyle As Language.ControlStyle)

    InitializeComponent()

    '
    ' Fenster formatieren und vorbelegen
    '
    oLanguage.Style = oStyle
    oLanguage.FormChangeLanguage(Me, "")

    ' The current size, taken after the language change, becomes the lower limit, so the user can
    ' enlarge the dialog but never shrink it.
    Me.MinimumSize = Me.Size
    Me.oReport = oReport

    Me.dfReportDb.Text = oReport.ReportPath
    Me.coReports.DataSource = oReport.ReportsInDatabase
    Me.dfNumberOfReports.Text = Me.coReports.Items.Count.ToString
    Me.dfMain.Text = oReport.DefaultReportName

    ' The Report goes in as the worker argument, and DoWork reads it from e.Argument rather than
    ' touching the form field.
    Me.bgwStart.RunWorkerAsync(oReport)

  End Sub

  Private Sub bgwStart_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwStart.DoWork

    Dim oReport As Report = DirectCast(e.Argument, Report)
    Dim oResult As New Dictionary(Of String, String)

    Dim oDate As DateTime

    Dim sCount As String = oReport.GetDataEntryCount(True).ToString
    ' A count of -1 is shown as an empty field instead of the number.
    If sCount = "-1" Then
      oResult.Add("dfActualDataEntries", "")
    Else
      oResult.Add("dfActualDataEntries", sCount)
    End If

    ' Only an exact count of 0 skips the date queries, so a -1 count still reaches them.
    If sCount <> "0" Then
      oDate = oReport.GetMinDateAdded(True)
      oResult.Add("dfOldestEntry", oDate.ToShortDateString & " " & oDate.ToShortTimeString)
      oDate = oReport.GetMaxDateAdded(True)
      oResult.Add("dfNewestEnty", oDate.ToShortDateString & " " & oDate.ToShortTimeString)

      oDate = oReport.GetMaxDateUpdated(True)
      oResult.Add("dfLastModification", oDate.ToShortDateString & " " & oDate.ToShortTimeString)
    Else
      oResult.Add("dfOldestEntry", "")
      oResult.Add("dfNewestEnty", "")
      oResult.Add("dfLastModification", "")
    End If

    sCount = oReport.GetDeletedDataEntryCount(True).ToString
    If sCount = "-1" Then
      oResult.Add("dfDetetedDataEntries", "")
    Else
      oResult.Add("dfDetetedDataEntries", sCount)
    End If

    sCount = oReport.GetPrimaryKeyCount(True).ToString
    If sCount = "-1" Then
      oResult.Add("dfActualPrimaryKeys", "")
    Else
      oResult.Add("dfActualPrimaryKeys", sCount)
    End If

    oResult.Add("dfElements", oReport.GetNumberOfReportBaseEntries(True).ToString)
    oResult.Add("dfScripts", oReport.GetNumberOfReportBaseScripts(True).ToString)
    oResult.Add("dfCataloges", oReport.GetNumberOfCatalogeEntries(True).ToString)
    oResult.Add("dfEntries", oReport.GetNumberOfReportEntries(True).ToString)

    oDate = oReport.GetReportBaseLastUpdate(True)
    oResult.Add("dfLastReportUpdate", oDate.ToShortDateString & " " & oDate.ToShortTimeString)

    ' Using disposes the Database at the end of the block, even if a query inside it throws.
    Using oDatabase As New Database(oReport.Connection, "")
      oResult.Add("dfDbStat", oDatabase.GetDatabaseStat)
      Dim oPages As New Database.DATABASE_STAT
      ' The page fields read next come from oPages after this call fills it.
      oDatabase.GetDatabasePages(oPages)
      oResult.Add("dfDbPageSize", oPages.sPageSize)
      oResult.Add("dfDbPageCount", oPages.sPageCount)
      oResult.Add("dfDbFreePageCount", oPages.sFreePageCount)
      oResult.Add("dfCacheSize", oPages.sCachePageCount)

    End Using


    e.Result = oResult

  End Sub

  Private Sub bgwStart_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwStart.RunWorkerCompleted
    ' If DoWork threw, reading e.Result rethrows that error here, so it is not read in that case.
    If e.Error IsNot Nothing Then
      ' After an error, the fields keep what the constructor put there, and only the loading
      ' indicator is removed.
      Me.pgbLoad.Visible = False
      Me.pbCancel.Focus()
      Return
    End If
    Dim oResult As Dictionary(Of String, String) = DirectCast(e.Result, Dictionary(Of String, String))

    Me.dfActualDataEntries.Text = oResult("dfActualDataEntries")
    Me.dfDetetedDataEntries.Text = oResult("dfDetetedDataEntries")
    Me.dfActualPrimaryKeys.Text = oResult("dfActualPrimaryKeys")
    Me.dfElements.Text = oResult("dfElements")
    Me.dfScripts.Text = oResult("dfScripts")
    Me.dfCataloges.Text = oResult("dfCataloges")
    Me.dfEntries.Text = oResult("dfEntries")
    Me.dfLastReportUpdate.Text = oResult("dfLastReportUpdate")

    Me.dfOldestEntry.Text = oResult("dfOldestEntry")
    Me.dfNewestEnty.Text = oResult("dfNewestEnty")
    Me.dfLastModification.Text = oResult("dfLastModification")

    Me.dfDbStat.Text = oResult("dfDbStat")
    Me.dfDbPageSize.Text = Functions.DiskSizeI(CULng(oResult("dfDbPageSize")))
    Me.dfDbPageCount.Text = oResult("dfDbPageCount")
    Me.dfDbFreePageCount.Text = oResult("dfDbFreePageCount")

    ' Any failed conversion or ULong overflow here is swallowed, and the derived fields after the
    ' failing line stay unchanged. For example, page size 4096, 100 pages and 10 free pages give
    ' 90 used pages and 90 × 4096 = 368640 bytes used.
    Try
      ' The cache size in bytes is the page size times the cache page count.
      Me.dfCacheSize.Text = Functions.DiskSizeI(CULng(oResult("dfDbPageSize")) * CULng(oResult("dfCacheSize")))
      Me.dfDbPageCountUsed.Text = (CULng(oResult("dfDbPageCount")) - CULng(oResult("dfDbFreePageCount"))).ToString
      Me.dfDbPageCountSize.Text = Functions.DiskSizeI(CULng(oResult("dfDbPageSize")) * CULng(oResult("dfDbPageCount")))
      Me.dfDbFreePageCountSize.Text = Functions.DiskSizeI(CULng(oResult("dfDbPageSize")) * CULng(oResult("dfDbFreePageCount")))
      Me.dfDbPageCountUsedSize.Text = Functions.DiskSizeI((CULng(oResult("dfDbPageCount")) - CULng(oResult("dfDbFreePageCount"))) * CULng(oResult("dfDbPageSize")))
    Catch ex As Exception

    End Try

    ' Fertig geladen; Ladebalken verstecken
    Me.pgbLoad.Visible = False
    Me.pbCancel.Focus()
  End Sub

  Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
    ' Closing does not stop a worker that is still running.
    Me.Close()
  End Sub

#End Region
End Class
