Imports System.Threading

' The reports database (WadReportsBase) built from two cases of a new SQLite database, and the lists
' of WadReportsLists shown on it.
Public Class ListsTests

    ''' <summary>
    ''' Pumps messages up to 500 times with 20 ms pauses, about 10 seconds, and stops once the
    ''' background worker is idle and Refresh is enabled again; it then joins the named cells of
    ''' each grid row with "|", reading whatever rows are shown even if the wait ran out.
    ''' </summary>
    Private Shared Function ShownRows(ByVal frmLists As WadReportsLists, ByVal ParamArray asColumns() As String) As String()
        For i As Integer = 1 To 500
            Application.DoEvents()
            If Not frmLists.bgwData.IsBusy AndAlso frmLists.pbRefresh.Enabled Then Exit For
            Thread.Sleep(20)
        Next
        Return frmLists.tblData.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", asColumns.Select(Function(c) r.Cells(c).Value.ToString))).ToArray
    End Function

    ' Case 1 lies on station D1, case 2 has no station (ambulant) and a later day; the day of case 1
    ' offered in the date column's filter keeps its row, exact and not exact.
    <Fact>
    Public Sub ReportDatabaseFromTwoCasesGivesTheRowsOfTheLists()
        ' A unique folder per run keeps the database file and the folder passed to
        ' TestDatabase.Create apart from other tests.
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "lists_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Dim tConnection As DB_Connection = TestDatabase.Create(Path.Combine(sDir, "main.db3"), sDir)
        ' The days are relative to today so both cases fall inside the 30-day range the list form
        ' opens with.
        Dim sDay As String = Date.Today.AddDays(-10).ToString("yyyy-MM-dd")
        Dim sDay2 As String = Date.Today.AddDays(-5).ToString("yyyy-MM-dd")
        ' The birth date is case 1's day minus 40 years plus one day. For example, a case day of
        ' 2026-03-10 gives 1986-03-11, so the patient is still 39 on the case day.
        Dim sBirth As String = Date.Today.AddDays(-10).AddYears(-40).AddDays(1).ToString("yyyy-MM-dd")
        Run(tConnection,
            "INSERT INTO tblPatient (ipatid, patname, patfirstname, sex, birthdate) VALUES (1, 'Muster', 'Erika', 'W', '" & sBirth & "'), (2, 'Beispiel', 'Max', 'M', '1980-01-01')",
            "INSERT INTO tblOccupatHist (ipatid, occupid) VALUES (1, 51), (2, 52)",
            "INSERT INTO tblStationCat (station, station_def, activeflag, langid) VALUES ('D1', 'Station D1', 1, 2001)",
            "INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation, typ, station) VALUES (1, 1, '" & sDay & "', 4, 'D1'), (2, 2, '" & sDay2 & "', 1, '')",
            "INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (1, 100, '" & sDay & "'), (2, 100, '" & sDay2 & "')")

        ' CopyData ends with a message box, closed here when it shows.
        Dim oOldContext As SynchronizationContext = SynchronizationContext.Current
        ' The current context is saved and restored in Finally, and a Forms timer that ticks every
        ' 200 ms closes the message box.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 200}
        Dim sMessage As String = ""
        AddHandler oTimer.Tick, Sub()
                                    ' Message boxes are found by their type name; the private
                                    ' field msgbox_text is read by reflection before the box is
                                    ' closed, so the final text can be asserted.
                                    For Each frmBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
                                        sMessage = CStr(frmBox.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmBox))
                                        frmBox.Close()
                                    Next
                                End Sub
        Try
            oTimer.Start()
            ' The "2001" argument is the same value as the langid of the station row inserted
            ' above.
            Dim oBase As New WadReportsBase(tConnection, "2001", False, True)
            oBase.CreateReportsDatabase()
            oBase.CopyData()
            oTimer.Stop()
            ' Cases without tested substances: no step of the update fails.
            Assert.Equal("Datenaufbereitung abgeschlossen!", sMessage)
            ' Patient 1 turns 40 the day after case 1: 39 years old, age class 30-39.
            Assert.Equal({"39|30-39"}, Rows(oBase.GetConnection(), "SELECT age, ageclass FROM tblReportCaseData WHERE fallid = 1"))

            Using frmLists As New WadReportsLists(tConnection, New Dictionary(Of String, Object), Date.Today.AddDays(-30), Date.Today, False, True, False)
                frmLists.Show()
                ' Case 2 has an empty station and is shown with "-".
                Assert.Equal({"1|Muster|W|Station D1", "2|Beispiel|M|-"}, ShownRows(frmLists, "fallid", "patname", "sex", "stationname"))
                frmLists.coColums1.SelectedItem = frmLists.tblData.Columns("dateconsultation").HeaderText
                frmLists.coFilter1.SelectedIndex = 0
                ' The same filter is refreshed with Exact on and then off, and each run must keep
                ' only case 1.
                For Each bExact As Boolean In {True, False}
                    frmLists.cbExact1.Checked = bExact
                    frmLists.pbRefresh.PerformClick()
                    Assert.Equal({"1"}, ShownRows(frmLists, "fallid"))
                Next
                ' List index 9 shows only case 2, the case without a station.
                frmLists.coLists.SelectedIndex = 9
                Assert.Equal({"2|Beispiel"}, ShownRows(frmLists, "fallid", "patname"))
            End Using
        Finally
            ' This runs even when an assertion fails, so the timer is released and the previous
            ' synchronization context comes back.
            oTimer.Dispose()
            SynchronizationContext.SetSynchronizationContext(oOldContext)
        End Try
    End Sub

    ' The same age for a NORVIVEX case: a day before the 40th birthday is 39, age class 30-39.
    <Fact>
    Public Sub NorvivexReportDatabaseGivesTheAgeBeforeTheBirthday()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "lists_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Dim tConnection As DB_Connection = TestDatabase.Create(Path.Combine(sDir, "main.db3"), sDir)
        Dim sDay As String = Date.Today.AddDays(-10).ToString("yyyy-MM-dd")
        Run(tConnection,
            "INSERT INTO tblPatient (ipatid, patname, patfirstname, sex, birthdate) VALUES (1, 'Muster', 'Erika', 'W', '" & Date.Today.AddDays(-10).AddYears(-40).AddDays(1).ToString("yyyy-MM-dd") & "')",
            "INSERT INTO tblCaseNorvivex (fallid, ipatid, dateconsultation) VALUES (1, 1, '" & sDay & "')",
            "INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (1, 100, '" & sDay & "')")
        Using New DialogTimer
            ' The third argument is True here, unlike the first test, and the case row is in
            ' tblCaseNorvivex; DialogTimer closes the message box that ends CopyData.
            Dim oBase As New WadReportsBase(tConnection, "2001", True, True)
            oBase.CreateReportsDatabase()
            oBase.CopyData()
            Assert.Equal({"39|30-39"}, Rows(oBase.GetConnection(), "SELECT age, ageclass FROM tblReportCaseData"))
        End Using
    End Sub

End Class
