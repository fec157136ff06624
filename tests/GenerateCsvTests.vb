Imports System.Threading

' The test-data generator (Intern > Testdaten generieren) and the CSV import of the report viewer,
' each through its form's own buttons; the closing message boxes are closed by a timer.
Public Class GenerateCsvTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary folder, because the Guid in "N" format adds 32 hex
    ''' digits without hyphens; every database and CSV file of the test is placed in it, so Dispose
    ''' can remove them together.
    ''' </summary>
    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "cynedex-gencsv-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' The timer is shared by all tests of this instance and is disposed before the folder is
    ''' deleted; the renumbering test sets its Answer before it clicks the button that opens message
    ''' boxes.
    ''' </summary>
    Private ReadOnly oDialogs As New DialogTimer

    Public Sub New()
        Directory.CreateDirectory(sFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDialogs.Dispose()
        ' Errors while deleting are swallowed, so a file that is still locked does not make an
        ' otherwise passing test fail.
        Try
            Directory.Delete(sFolder, True)
        Catch
        End Try
    End Sub

    ''' <summary>Clicks the button and lets the form run until its worker has ended and the button is enabled again.</summary>
    Private Shared Sub ClickAndWait(ByVal pbButton As Button)
        ' The loop exits at the first check that finds the button enabled. It therefore relies on
        ' the click disabling the button before control returns here.
        pbButton.PerformClick()
        ' The loop makes at most 1500 rounds of 20 ms sleep, about 30 seconds plus the DoEvents
        ' time. DoEvents pumps the UI thread, so the form's queued events can run and re-enable
        ' the button.
        For i As Integer = 1 To 1500
            Application.DoEvents()
            If pbButton.Enabled Then Exit For
            Thread.Sleep(20)
        Next
        ' If the button is still disabled after the last round, the test fails here instead of
        ' reading half-written data.
        Assert.True(pbButton.Enabled)
    End Sub

    <Fact>
    Public Sub GeneratorReplacesPatientsByNewOnesWithACaseEachInTheRangeAndTheTyp4Share()
        Dim tConnection As DB_Connection = TestDatabase.Create(Path.Combine(sFolder, "main.db3"))
        ' Patient 7 and its case 9 must be gone afterwards, because the delete box is checked.
        Run(tConnection, "INSERT INTO tblPatient (ipatid, patname) VALUES (7, 'Altbestand')",
                         "INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation, typ) VALUES (9, 7, '2020-01-01', 1)")
        Dim dtFrom As Date = Date.Today.AddDays(-60), dtTo As Date = Date.Today.AddDays(-30)

        Using frmGenerate As New WadGenerate(tConnection, New Dictionary(Of String, Object), False)
            frmGenerate.Show()
            ' With 20 patients and 30 percent, 20 * 30 / 100 = 6 cases must get typ 4 and the
            ' remaining 14 typ 1.
            frmGenerate.nudNumberOfPatients.Value = 20
            frmGenerate.nudTypPercent.Value = 30
            frmGenerate.dtpFrom.Value = dtFrom
            frmGenerate.dtpTo.Value = dtTo
            frmGenerate.cbDeleteCasesAndPatients.Checked = True
            ClickAndWait(frmGenerate.pbGenerate)
        End Using

        Using oDb As New Database(tConnection, "tblCaseALDATRA")
            ' SqlDataSet returns an empty string on success, so each query is checked before its
            ' rows are read.
            Assert.Equal("", oDb.SqlDataSet("SELECT c.dateconsultation, c.typ, p.patname, p.sex FROM tblCaseALDATRA c JOIN tblPatient p ON p.ipatid = c.ipatid"))
            Dim lstRows As New List(Of String())
            Dim asRow() As String = Nothing
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(asRow, i)
                lstRows.Add(asRow)
            Next
            Assert.Equal(20, lstRows.Count)
            ' Assert.InRange is inclusive, so a consultation on either boundary day still passes.
            Assert.All(lstRows, Sub(r) Assert.InRange(Date.Parse(r(0)), dtFrom, dtTo))
            Assert.Equal(6, lstRows.Where(Function(r) r(1) = "4").Count)
            Assert.Equal(14, lstRows.Where(Function(r) r(1) = "1").Count)
            ' Rejects the old patient, any empty name, and any sex other than M or W.
            Assert.DoesNotContain(lstRows, Function(r) r(2) = "Altbestand" OrElse r(2) = "" OrElse Not {"M", "W"}.Contains(r(3)))
            ' The data set is cleared first, so the count query does not read the joined rows.
            oDb.ClearDataSet()
            Assert.Equal("", oDb.SqlDataSet("SELECT COUNT(1) FROM tblPatient"))
            ' Exactly 20 patients means one new patient per case, and none of the old ones left.
            Assert.Equal("20", oDb.GetDataRowItem(0, 0))
        End Using
    End Sub

    <Fact>
    Public Sub CsvOfThreeLinesBecomesThreeRecordsThatTheSearchFinds()
        Dim sReportFile As String = Path.Combine(sFolder, "reports.db3")
        ' The report knows only dfValue. dfName and cbFlag must come from the CSV, and Extra has
        ' no counterpart.
        Using oReport As Report = TestReport.Create(sReportFile, New Controls1.DataField With {.Name = "dfValue", .Location = New Point(10, 70)})
            ' Columns as the data export names them, in another order, one the report does not know.
            Dim sSeparator As String = ";"
            Dim sCsv As String = Path.Combine(sFolder, "import.csv")
            ' The third data line quotes "Huber; Anna", so the separator inside the quotes stays
            ' part of the name. The fourth line has an empty value and "x" as its flag.
            File.WriteAllLines(sCsv, {"dfValue" & sSeparator & "Extra" & sSeparator & "dfName" & sSeparator & "cbFlag", "12" & sSeparator & "a" & sSeparator & "Meier" & sSeparator & "1", "30" & sSeparator & "b" & sSeparator & """Huber" & sSeparator & " Anna""" & sSeparator & "0", "" & sSeparator & "c" & sSeparator & "Kunz" & sSeparator & "x"})

            Using frmImport As New ReportCsvImport(oReport, Language.ControlStyle.Standard)
                frmImport.Show()
                frmImport.dfImport.Text = sCsv
                ' Extra is missing from the mapping grid, and the order of the rows shows it is
                ' not the CSV column order.
                Assert.Equal({"dfName=dfName", "cbFlag=cbFlag", "dfValue=dfValue"},
                             frmImport.tblData.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString & "=" & r.Cells(1).Value.ToString).ToArray)
                ClickAndWait(frmImport.pbExecute)
                Assert.Equal("3", frmImport.lbCount.Text)
            End Using
        End Using

        Using oReport As New Report(New Controls1.Frame)
            oReport.LoadReport(sReportFile, "Test", True)
            Assert.Equal(3, oReport.NumberOfRows)
            ' Each name must be found exactly once, and "Huber; Anna" must come back whole after
            ' the round trip through the file.
            For Each sName As String In {"Meier", "Huber; Anna", "Kunz"}
                Dim dicFound As Dictionary(Of Integer, String) = oReport.Search(sName, False, False, False, "")
                Assert.Equal(1, dicFound.Count)
                oReport.LoadData(dicFound.Values.First)
                Assert.Equal(sName, oReport.Root.Controls("dfName").Text)
            Next
            ' The loop ends with Kunz loaded, so this checks that its flag "x" became a checked
            ' box and its empty value stayed empty.
            Assert.True(CType(oReport.Root.Controls("cbFlag"), Controls1.CheckBox).Checked)
            Assert.Equal("", oReport.Root.Controls("dfValue").Text)
        End Using
    End Sub

    ' Patienten-ID umnummerieren keeps the patients of the cases, whose ids are not the case ids.
    ' Both message boxes are answered with OK.
    <Fact>
    Public Sub PatientRenumberingKeepsThePatientsOfTheCases()
        Dim tConnection As DB_Connection = TestDatabase.Create(Path.Combine(sFolder, "renumber.db3"))
        ' The patient ids 5 and 8 differ from the case ids 1 and 2. A renumbering that matched
        ' patients by case id would lose them.
        Run(tConnection, "INSERT INTO tblPatient (ipatid, patname) VALUES (5, 'Muster'), (8, 'Meier')",
                         "INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation, typ) VALUES (1, 5, '2024-01-10', 4), (2, 8, '2024-01-11', 4)")
        oDialogs.Answer = DialogResult.OK
        Using frmGenerate As New WadGenerate(tConnection, New Dictionary(Of String, Object), False)
            frmGenerate.Show()
            frmGenerate.pbChangePatid.PerformClick()
        End Using
        ' After renumbering, the join on ipatid must still pair Muster with case 1 and Meier with
        ' case 2.
        Assert.Equal({"Muster|1", "Meier|2"}, Rows(tConnection, "SELECT p.patname, c.fallid FROM tblPatient p JOIN tblCaseALDATRA c ON c.ipatid = p.ipatid ORDER BY c.fallid"))
    End Sub

End Class
