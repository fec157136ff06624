Imports System.Drawing.Printing
Imports ClosedXML.Excel
Imports System.Reflection

' Tests of printing to PDF (DocumentPrinting), spreadsheet export (OfficeOutput, ODF) and import (OfficeImput).
Public Class PrintingTests

    ''' <summary>
    ''' Builds a unique path in the temp folder from a GUID in "N" form (32 hex digits, no hyphens),
    ''' so tests never share a file; each caller deletes the file itself.
    ''' </summary>
    Private Shared Function TempFile(ByVal sExtension As String) As String
        Return Path.Combine(Path.GetTempPath(), "cynedex_" & Guid.NewGuid.ToString("N") & sExtension)
    End Function

    ''' <summary>
    ''' Builds an unbound grid with the columns Substanz, Konz and Intern, where Intern is hidden,
    ''' so each export can be checked for leaving a hidden column out. AllowUserToAddRows is off so
    ''' that no empty new-row line reaches the export. Each inner array is one row in column order.
    ''' </summary>
    Private Shared Function Grid(ByVal ParamArray asRows()() As String) As DataGridView
        Dim oGrid As New DataGridView With {.AllowUserToAddRows = False}
        oGrid.Columns.Add("Substanz", "Substanz")
        oGrid.Columns.Add("Konz", "Konz")
        oGrid.Columns.Add("Intern", "Intern")
        oGrid.Columns(2).Visible = False
        For Each asRow As String() In asRows
            oGrid.Rows.Add(asRow)
        Next
        Return oGrid
    End Function

    ''' <summary>
    ''' A table of 150 rows with a header and borders cannot fit on one page, so the PDF must have
    ''' more than one page. Its page count, read back from the file, must equal the count
    ''' DocumentPrinting reports.
    ''' </summary>
    <Fact>
    Public Sub PdfOfALongTableHasTheCountedPages()
        Dim sFile As String = TempFile(".pdf")
        Using oPrint As New DocumentPrinting()
            oPrint.DocumentName = "Testprotokoll"
            Using oTable As New DataTable("Block")
                oTable.Columns.Add("Po")
                oTable.Columns.Add("Substanz")
                For nRow As Integer = 1 To 150
                    oTable.Rows.Add(nRow.ToString, "Substanz " & nRow.ToString)
                Next
                Dim oSet As New DataSet
                oSet.Tables.Add(oTable)
                oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataSet
                oPrint.tDocument.oData = oSet
                oPrint.tDocument.sColumnWidths = "10,90"
                oPrint.tDocument.bHeader = True
                oPrint.tDocument.bBorder = True
                oPrint.AddDocument(oPrint.tDocument)
                oPrint.PrintToPdf(sFile)
            End Using
            ' Import mode is enough here, because only the page count is read.
            Dim nPages As Integer = PdfSharp.Pdf.IO.PdfReader.Open(sFile, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount
            Assert.True(nPages > 1)
            Assert.Equal(oPrint.PrintedPages(), nPages)
        End Using
        File.Delete(sFile)
    End Sub

    ''' <summary>
    ''' The header goes to row 1, so the data starts at row 2 and "Kobalt", the second data row,
    ''' lands in row 3. CalcTextToNumber must turn "2.5" into a number that reads back as 2.5. The
    ''' hidden Intern column must leave column 3 empty even though HiddenColumns is set.
    ''' </summary>
    <Fact>
    Public Sub XlsxExportKeepsValuesAndLeavesHiddenColumnsOut()
        Dim sFile As String = TempFile(".xlsx")
        Using oOutput As New OfficeOutput
            oOutput.ExportDestination = OfficeOutput.ExportType.Excel
            oOutput.FileName = sFile
            oOutput.TableName = "Statistik"
            oOutput.Header = True
            oOutput.HiddenColumns = True
            oOutput.CalcTextToNumber = True
            oOutput.ExportSource = Grid({"Nickel", "2.5", "x"}, {"Kobalt", "1", "y"})
            Assert.True(oOutput.StartExport())
            Assert.Equal("", oOutput.OfficeError)
        End Using
        Using oWorkbook As New XLWorkbook(sFile)
            Dim oSheet As IXLWorksheet = oWorkbook.Worksheet("Statistik")
            Assert.Equal("Substanz", oSheet.Cell(1, 1).GetString())
            Assert.Equal("Kobalt", oSheet.Cell(3, 1).GetString())
            Assert.Equal(2.5, oSheet.Cell(2, 2).GetDouble())
            Assert.True(oSheet.Cell(2, 3).IsEmpty())
        End Using
        File.Delete(sFile)
    End Sub

    <Fact>
    Public Sub OdsExportOfTwoSheetsReadsBack()
        Dim sFile As String = TempFile(".ods")
        Dim nFinished As Integer = 0
        Using oOutput As New OfficeOutput
            ' Counts the Finish events; one is expected per StartExport.
            AddHandler oOutput.Finish, Sub(s, e) nFinished += 1
            oOutput.ExportDestination = OfficeOutput.ExportType.Calc
            oOutput.FileName = sFile
            oOutput.Header = True
            oOutput.TableName = "Erste"
            oOutput.ExportSource = Grid({"Nickel", "++", ""})
            ' A second export to the same file with another TableName adds the sheet "Zweite" next
            ' to "Erste". Both sheets are written by one OfficeOutput.
            Assert.True(oOutput.StartExport())
            oOutput.TableName = "Zweite"
            oOutput.ExportSource = Grid({"Duftstoff-Mix", "+", ""}, {"Perubalsam", "-", ""})
            Assert.True(oOutput.StartExport())
        End Using
        Assert.Equal(2, nFinished)

        ' Reads the second sheet back with its header row skipped. The asserts show that
        ' ImportData is indexed as (column, row): asData(0, 1) is the first column of the second
        ' data row, "Perubalsam", and GetLength(1) counts the two data rows.
        Using oImport As New OfficeImput
            oImport.FileName = sFile
            oImport.TableName = "Zweite"
            oImport.MaxColumn = 2
            oImport.MaxRow = 10
            oImport.Header = True
            Assert.True(oImport.StartImport())
            Dim asData(,) As String = oImport.ImportData
            Assert.Equal(2, asData.GetLength(1))
            Assert.Equal("Perubalsam", asData(0, 1))
            Assert.Equal("+", asData(1, 0))
        End Using
        File.Delete(sFile)
    End Sub

    ''' <summary>
    ''' With no FileName set, StartExport must fail and leave a non-empty message in OfficeError
    ''' rather than throw.
    ''' </summary>
    <Fact>
    Public Sub ExportWithoutFileNameReportsAnError()
        Using oOutput As New OfficeOutput
            oOutput.ExportSource = Grid({"Nickel", "1", ""})
            Assert.False(oOutput.StartExport())
            Assert.NotEqual("", oOutput.OfficeError)
        End Using
    End Sub

    ' Berichte und Listen's print and HTML export (ListDocument) and the SQL editor's print
    ' (bgwPrint_RunWorkerCompleted, its preview closed) put the column names above the rows.
    <Fact>
    Public Sub ListAndSqlEditorPrintsHaveTheColumnHeadings()
        ' The form gets no connection; its grid is filled directly. ListDocument is private, so it
        ' is called by reflection.
        Using frmLists As New WadReportsLists(Nothing, Nothing, Date.Today, Date.Today, False, True, False)
            frmLists.tblData.Columns.Add("patname", "Nachname")
            frmLists.tblData.Rows.Add("Hoffmann")
            Using oPrint As DocumentPrinting = CType(GetType(WadReportsLists).GetMethod("ListDocument", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmLists, Nothing), DocumentPrinting)
                ' [\s\S]* also matches across line breaks and markup, so the pattern only asserts
                ' that the heading comes before the value.
                Assert.Matches("Nachname[\s\S]*Hoffmann", oPrint.PrintToHtml().ToString)
            End Using
        End Using
        Dim oSet As New DataSet
        oSet.Tables.Add("tblPatient").Columns.Add("Wohnort")
        oSet.Tables(0).Rows.Add("Berlin")
        ' The timer closes the preview that the completion handler opens. The event args imitate a
        ' background worker that finished with oSet as its result, no error and no cancellation.
        Using frmEditor As New SmallSqlEditor(New Dictionary(Of String, DB_Connection)), oTimer As New DialogTimer With {.DialogAction = Sub(f) f.Close()}
            GetType(SmallSqlEditor).GetMethod("bgwPrint_RunWorkerCompleted", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmEditor, {Nothing, New ComponentModel.RunWorkerCompletedEventArgs(oSet, Nothing, False)})
            ' The print document built by the handler is held in a non-public property, read here
            ' by reflection.
            Dim oPrint As DocumentPrinting = CType(GetType(SmallSqlEditor).GetProperty("oPrintDocument", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frmEditor), DocumentPrinting)
            Assert.Matches("Wohnort[\s\S]*Berlin", oPrint.PrintToHtml().ToString)
        End Using
    End Sub

End Class
