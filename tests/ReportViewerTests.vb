Imports System.Threading

' The report viewer (Intern > Report Viewer) on a new report database: database info, search and
' record position, saving with an empty key, and its CSV export read by its CSV import. Dialogs
' opened by the viewer are handled by a timer; message boxes are counted and closed.
Public Class ReportViewerTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own folder and database
    ''' file; Dispose removes the folder again.
    ''' </summary>
    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "cynedex-viewer-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sFile As String = Path.Combine(sFolder, "reports.db3")
    ''' <summary>
    ''' One dialog timer serves the whole test. Each test sets its DialogAction, and Boxes collects
    ''' the message boxes it closed.
    ''' </summary>
    Private ReadOnly oDialogs As New DialogTimer

    Public Sub New()
        Directory.CreateDirectory(sFolder)
    End Sub

    ''' <summary>
    ''' The timer stops first so that it touches no form while the folder goes. A delete that fails,
    ''' for instance on a file still held open, is ignored.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        oDialogs.Dispose()
        Try
            Directory.Delete(sFolder, True)
        Catch
        End Try
    End Sub

    ''' <summary>Creates the database with report "Test" (key field, check box) and saves one entry per name.</summary>
    Private Function CreateReport(ByVal ParamArray asNames() As String) As Report
        ' TestReport.Create with no extra controls gives the key field dfName and the check box
        ' cbFlag. The flag is set for names longer than four characters: "Meier" (5) is checked
        ' and "Kunz" (4) is not. With no names the report stays empty, and the caller must dispose
        ' the returned report.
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
        ' The form is shown before the database is opened. The selection is cleared before "Test"
        ' is chosen, so that choosing "Test" is a change even when OpenDatabase has already
        ' selected it.
        Dim frmViewer As New ReportBase
        frmViewer.Show()
        frmViewer.OpenDatabase(sFile)
        frmViewer.coReports.SelectedItem = Nothing
        frmViewer.coReports.SelectedItem = "Test"
        Return frmViewer
    End Function

    ''' <summary>
    ''' Pumps messages up to 500 times with a 20 ms pause, about 10 seconds at most, and stops early
    ''' once fnDone is true. A timeout does not fail by itself; the assert that follows does.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal fnDone As Func(Of Boolean))
        For i As Integer = 1 To 500
            Application.DoEvents()
            If fnDone() Then Exit For
            Thread.Sleep(20)
        Next
    End Sub

    <Fact>
    Public Sub DatabaseInfoCountsEntriesDeletedEntriesAndKeys()
        ' Of three saved entries the current one is deleted, which leaves 2 live entries, 1
        ' deleted entry and 2 keys. The info form fills its fields later, so the test waits until
        ' the last-update field has text.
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
            ' The group name is kept in SUB_CONTROL_NAME, so two rows with 'Allergie' form one
            ' option group. rbBoth makes the list show both names and texts, and each row is
            ' joined as group|name|text.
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
        ' The report is disposed so that the viewer works on the database file alone.
        CreateReport(asNames).Dispose()
        Using frmViewer As ReportBase = OpenViewer()
            Dim fnName As Func(Of String) = Function() frmViewer.frRoot.Controls("dfName").Text
            frmViewer.mnuNext.PerformClick()
            Dim sSecond As String = fnName()
            frmViewer.mnuNext.PerformClick()
            Dim sThird As String = fnName()
            Assert.Equal("Datensatz 3 / 3", frmViewer.lbStatus.Text)

            ' The search dialog opened by mnuSearch is filled by the timer. It looks for the
            ' second record's name and closes, after which the viewer must show that record. The
            ' next click on mnuNext must then go on from the found record rather than from where
            ' the viewer stood before.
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
            ' Boxes is cleared after the new entry is made, so only messages shown by saving are
            ' counted.
            oDialogs.Boxes.Clear()
            frmViewer.mnuSaveData.PerformClick()
            ' A condition that is never true makes a fixed wait of about 10 seconds, long enough
            ' for a second message box to be counted too.
            WaitFor(Function() False)
            Assert.Equal(1, oDialogs.Boxes.Count)
        End Using
    End Sub

    ''' <summary>The data export's CSV (as its "CSV, Trennzeichen ;" writes it) goes back in as records.</summary>
    <Fact>
    Public Sub CsvWrittenByTheExportIsImportedAsRecords()
        Dim sCsv As String = Path.Combine(sFolder, "export.csv")
        ' "Huber; Anna" holds the ";" separator, so the CSV must quote it for the import to read
        ' two records and not three fields.
        Using oReport As Report = CreateReport("Meier", "Huber; Anna")
            oReport.CreateExportDataSet(False)
            Dim oDB As New Database
            oDB.SetDataSet(oReport.ExportDataSet)
            oDB.DataTableName = oReport.ExportDataSet.Tables(0).TableName
            Dim sText As String = ""
            Assert.Equal("", oDB.GetDataRowCSV(sText, ";", True, True, "yyyy-MM-dd", False))
            File.WriteAllText(sCsv, sText, Text.Encoding.UTF8)
            ' After the first deletion the remaining entry moves to index 0, so both calls load
            ' row 0.
            oReport.LoadData(0)
            oReport.DeleteData()
            oReport.LoadData(0)
            oReport.DeleteData()
            Assert.Equal(0, oReport.NumberOfRows)

            Using frmImport As New ReportCsvImport(oReport, Language.ControlStyle.Standard)
                frmImport.Show()
                frmImport.dfImport.Text = sCsv
                frmImport.pbExecute.PerformClick()
                ' The import button is enabled again once the import has finished, and lbCount
                ' then holds the number of imported records.
                WaitFor(Function() frmImport.pbExecute.Enabled)
                Assert.Equal("2", frmImport.lbCount.Text)
            End Using
        End Using

        ' A fresh Report reads the database again, so the count and the search check what was
        ' stored, not the import form's state.
        Using oReport As New Report(New Controls1.Frame)
            oReport.LoadReport(sFile, "Test", True)
            Assert.Equal(2, oReport.NumberOfRows)
            Assert.Equal(1, oReport.Search("Huber; Anna", False, False, False, "").Count)
        End Using
    End Sub

    ''' <summary>Datei > Datenbank öffnen while the last record is shown starts again at the first.</summary>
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

            ' Opening the same database again while record 3 of 3 is shown must reset the position
            ' to the first record, and the next record must then follow from it.
            frmViewer.OpenDatabase(sFile)
            Assert.Equal(sFirst, fnName())
            Assert.Equal("Datensatz 1 / 3", frmViewer.lbStatus.Text)
            frmViewer.mnuNext.PerformClick()
            Assert.Equal(sSecond, fnName())
            Assert.Equal("Datensatz 2 / 3", frmViewer.lbStatus.Text)
        End Using
    End Sub

    ''' <summary>Option buttons of one group saved with the report's layout keep their group in REPORT_BASE.</summary>
    <Fact>
    Public Sub SavedOptionButtonsKeepTheirGroup()
        Using oReport As Report = TestReport.Create(sFile, New Controls1.RadioButton With {.Name = "rbBlau", .Text = "blau", .GroupName = "Farbe", .Location = New Point(10, 70)},
                                                    New Controls1.RadioButton With {.Name = "rbRot", .Text = "rot", .GroupName = "Farbe", .Location = New Point(10, 100)})
            ' TestDatabase.Rows joins the columns of each row with "|". Both buttons must carry
            ' their GroupName in SUB_CONTROL_NAME.
            Assert.Equal({"rbBlau|Farbe", "rbRot|Farbe"}, TestDatabase.Rows(oReport.Connection, "SELECT [NAME], SUB_CONTROL_NAME FROM REPORT_BASE WHERE CONTROL_TYPE = 'Controls1.RadioButton' ORDER BY [NAME]"))
        End Using
    End Sub

    ''' <summary>The group of a stored option button is loaded back into its GroupName.</summary>
    <Fact>
    Public Sub LoadedOptionButtonsGetTheirGroup()
        Using oReport As Report = CreateReport()
            TestDatabase.Run(oReport.Connection, "INSERT INTO REPORT_BASE (REPORT, [NAME], CONTROL_TYPE, CONTROL_TEXT, SUB_CONTROL_NAME) VALUES ('Test', 'rbJa', 'Controls1.RadioButton', 'ja', 'Allergie')")
            ' Loading the layout again on the same report picks up the row inserted directly into
            ' REPORT_BASE.
            oReport.LoadReport(sFile, "Test", True)
            Assert.Equal("Allergie", CType(oReport.Root.Controls("rbJa"), Controls1.RadioButton).GroupName)
        End Using
    End Sub

    ''' <summary>Bericht > Optionsfeld einfügen in design mode asks for the text and the group of the new option button.</summary>
    <Fact>
    Public Sub TheDesignerAddsAnOptionButtonWithTextAndGroup()
        CreateReport().Dispose()
        Using frmViewer As ReportBase = OpenViewer()
            frmViewer.mnuDesign.PerformClick()
            Dim qAnswers As New Queue(Of String)({"rot", "Farbe", "blau", "Farbe"})
            Dim fnAnswer As Action(Of Form) = Nothing
            ' Each new option button asks twice, first for its text and then for its group. The
            ' action sets itself again while answers remain, so each of the four dialogs takes the
            ' next answer from the queue. It is declared as Nothing first because the lambda
            ' refers to itself.
            fnAnswer = Sub(frmInput)
                           frmInput.Controls.OfType(Of TextBox).First.Text = qAnswers.Dequeue
                           If qAnswers.Count > 0 Then oDialogs.DialogAction = fnAnswer
                           CType(frmInput.AcceptButton, Button).PerformClick()
                       End Sub
            oDialogs.DialogAction = fnAnswer
            frmViewer.mnuAddRadioButton.PerformClick()
            frmViewer.mnuAddRadioButton.PerformClick()
            ' The option buttons are expected in the order they were added: "rot" first, then
            ' "blau".
            Assert.Equal({"rot|Farbe", "blau|Farbe"}, frmViewer.frRoot.Controls.OfType(Of Controls1.RadioButton).Select(Function(r) r.Text & "|" & r.GroupName).ToArray)
        End Using
    End Sub

End Class
