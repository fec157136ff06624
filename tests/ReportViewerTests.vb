Imports System.Threading

' The report viewer (Intern > Report Viewer) on a new report database: database info, search and
' record position, saving with an empty key, and its CSV export read by its CSV import. Dialogs
' opened by the viewer are handled by a timer; message boxes are counted and closed.
Public Class ReportViewerTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "cynedex-viewer-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sFile As String = Path.Combine(sFolder, "reports.db3")
    Private ReadOnly oDialogs As New DialogTimer

    Public Sub New()
        Directory.CreateDirectory(sFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDialogs.Dispose()
        Try
            Directory.Delete(sFolder, True)
        Catch
        End Try
    End Sub

    ''' <summary>Creates the database with report "Test" (key field, check box) and saves one entry per name.</summary>
    Private Function CreateReport(ByVal ParamArray asNames() As String) As Report
        Dim oReport As Report = TestReport.Create(sFile)
        For Each sName As String In asNames
            oReport.NewData()
            oReport.Root.Controls("dfName").Text = sName
            CType(oReport.Root.Controls("cbFlag"), Controls1.CheckBox).Checked = sName.Length > 4
            Assert.Equal("", oReport.SaveData())
        Next
        Return oReport
    End Function

    ''' <summary>The viewer opened on the database with report "Test" shown.</summary>
    Private Function OpenViewer() As ReportBase
        Dim frmViewer As New ReportBase
        frmViewer.Show()
        frmViewer.OpenDatabase(sFile)
        frmViewer.coReports.SelectedItem = Nothing
        frmViewer.coReports.SelectedItem = "Test"
        Return frmViewer
    End Function

    Private Shared Sub WaitFor(ByVal fnDone As Func(Of Boolean))
        For i As Integer = 1 To 500
            Application.DoEvents()
            If fnDone() Then Exit For
            Thread.Sleep(20)
        Next
    End Sub

    <Fact>
    Public Sub DatabaseInfoCountsEntriesDeletedEntriesAndKeys()
        Using oReport As Report = CreateReport("Meier", "Huber", "Kunz")
            oReport.DeleteData()
            Using frmInfo As New ReportDatabaseInfo(oReport, Language.ControlStyle.Standard)
                frmInfo.Show()
                WaitFor(Function() frmInfo.dfLastReportUpdate.Text <> "")
                Assert.Equal({"2", "1", "2"}, {frmInfo.dfActualDataEntries.Text, frmInfo.dfDetetedDataEntries.Text, frmInfo.dfActualPrimaryKeys.Text})
            End Using
        End Using
    End Sub

    ''' <summary>An option group of two buttons, as a report made elsewhere holds it; the dialog lists it with names and texts.</summary>
    <Fact>
    Public Sub GroupMembersListTheButtonsOfAnOptionGroup()
        Using oReport As Report = CreateReport()
            TestDatabase.Run(oReport.Connection, "INSERT INTO REPORT_BASE (REPORT, [NAME], CONTROL_TYPE, CONTROL_TEXT, SUB_CONTROL_NAME) VALUES " &
                             "('Test', 'rbJa', 'Controls1.RadioButton', 'ja', 'Allergie'), ('Test', 'rbNein', 'Controls1.RadioButton', 'nein', 'Allergie')")
            Using frmGroups As New GroupMembers(oReport, Language.ControlStyle.Standard)
                frmGroups.Show()
                frmGroups.rbBoth.Checked = True
                Assert.Equal({"Allergie|rbJa|ja", "Allergie|rbNein|nein"},
                             frmGroups.tblData.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AfterASearchTheStatusNamesTheFoundRecordAndWeiterGoesOnFromIt()
        Dim asNames() As String = {"Meier", "Huber", "Kunz"}
        CreateReport(asNames).Dispose()
        Using frmViewer As ReportBase = OpenViewer()
            Dim fnName As Func(Of String) = Function() frmViewer.frRoot.Controls("dfName").Text
            frmViewer.mnuNext.PerformClick()
            Dim sSecond As String = fnName()
            frmViewer.mnuNext.PerformClick()
            Dim sThird As String = fnName()
            Assert.Equal("Datensatz 3 / 3", frmViewer.lbStatus.Text)

            oDialogs.DialogAction = Sub(frmSearch)
                                        With CType(frmSearch, ReportSearch)
                                            .dfSearch.Text = sSecond
                                            .pbSearch.PerformClick()
                                            .mnuClose.PerformClick()
                                        End With
                                    End Sub
            frmViewer.mnuSearch.PerformClick()
            Assert.Equal(sSecond, fnName())
            Assert.Equal("Datensatz 2 / 3", frmViewer.lbStatus.Text)
            frmViewer.mnuNext.PerformClick()
            Assert.Equal(sThird, fnName())
            Assert.Equal("Datensatz 3 / 3", frmViewer.lbStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavingWithAnEmptyKeyShowsOneMessage()
        CreateReport("Meier").Dispose()
        Using frmViewer As ReportBase = OpenViewer()
            frmViewer.mnuNewData.PerformClick()
            oDialogs.Boxes.Clear()
            frmViewer.mnuSaveData.PerformClick()
            WaitFor(Function() False)
            Assert.Equal(1, oDialogs.Boxes.Count)
        End Using
    End Sub

    ''' <summary>The data export's CSV (as its "CSV, Trennzeichen ;" writes it) goes back in as records.</summary>
    <Fact>
    Public Sub CsvWrittenByTheExportIsImportedAsRecords()
        Dim sCsv As String = Path.Combine(sFolder, "export.csv")
        Using oReport As Report = CreateReport("Meier", "Huber; Anna")
            oReport.CreateExportDataSet(False)
            Dim oDB As New Database
            oDB.SetDataSet(oReport.ExportDataSet)
            oDB.DataTableName = oReport.ExportDataSet.Tables(0).TableName
            Dim sText As String = ""
            Assert.Equal("", oDB.GetDataRowCSV(sText, ";", True, True, "yyyy-MM-dd", False))
            File.WriteAllText(sCsv, sText, Text.Encoding.UTF8)
            oReport.LoadData(0)
            oReport.DeleteData()
            oReport.LoadData(0)
            oReport.DeleteData()
            Assert.Equal(0, oReport.NumberOfRows)

            Using frmImport As New ReportCsvImport(oReport, Language.ControlStyle.Standard)
                frmImport.Show()
                frmImport.dfImport.Text = sCsv
                frmImport.pbExecute.PerformClick()
                WaitFor(Function() frmImport.pbExecute.Enabled)
                Assert.Equal("2", frmImport.lbCount.Text)
            End Using
        End Using

        Using oReport As New Report(New Controls1.Frame)
            oReport.LoadReport(sFile, "Test", True)
            Assert.Equal(2, oReport.NumberOfRows)
            Assert.Equal(1, oReport.Search("Huber; Anna", False, False, False, "").Count)
        End Using
    End Sub

    <Fact>
    Public Sub ReopeningTheDatabaseShowsTheFirstRecordAsRecordOne()
        CreateReport("Meier", "Huber", "Kunz").Dispose()
        Using frmViewer As ReportBase = OpenViewer()
            Dim fnName As Func(Of String) = Function() frmViewer.frRoot.Controls("dfName").Text
            Dim sFirst As String = fnName()
            frmViewer.mnuNext.PerformClick()
            Dim sSecond As String = fnName()
            frmViewer.mnuNext.PerformClick()
            Assert.Equal("Datensatz 3 / 3", frmViewer.lbStatus.Text)

            frmViewer.OpenDatabase(sFile)
            Assert.Equal(sFirst, fnName())
            Assert.Equal("Datensatz 1 / 3", frmViewer.lbStatus.Text)
            frmViewer.mnuNext.PerformClick()
            Assert.Equal(sSecond, fnName())
            Assert.Equal("Datensatz 2 / 3", frmViewer.lbStatus.Text)
        End Using
    End Sub

End Class
