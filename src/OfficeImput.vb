Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Xml.Linq
Imports ClosedXML.Excel
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Reads a spreadsheet (.xlsx, .xls, .ods or .csv) into ImportData(column, row): the sheet
''' TableName (else the first sheet), MaxColumn columns and at most MaxRow rows counted with the
''' header row, which is left out when Header is set. Finish is raised when the import has ended.
''' </summary>
Public Class OfficeImput
    Implements IDisposable

    ''' <summary>
    ''' Finish is raised only when StartImport ends with no error and no stop; a failed or stopped
    ''' import just returns False.
    ''' </summary>
    Public Event Finish(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' StopImport sets this flag, and each reader checks it once per row; StartImport clears it at
    ''' the start of every import.
    ''' </summary>
    Private bStop As Boolean = False
    Private bDisposed As Boolean = False

    Public Property FileName As String = ""
    Public Property TableName As String = ""
    Public Property MaxColumn As Integer = 1
    Public Property MaxRow As Integer = 1
    Public Property Header As Boolean = True
    Public Property ShowProgress As Boolean = False
    Public Property ImportError As String = ""
    ''' <summary>
    ''' Indexed (column, row). It is replaced only at the end of a successful import, so after an
    ''' error or a stop it still holds the previous result.
    ''' </summary>
    Public Property ImportData As String(,)

    ''' <summary>
    ''' The reader is chosen by extension, and each reader reads at most MaxRow rows, header
    ''' included. Only then is the header dropped, trailing empty rows trimmed and the rows copied
    ''' into a grid of exactly MaxColumn columns.
    ''' </summary>
    Public Function StartImport() As Boolean
        ImportError = ""
        bStop = False
        ' The cursor is saved first so that the Finally block can put it back even when a reader
        ' throws.
        Dim oCursor As Cursor = Cursor.Current
        Try
            If ShowProgress Then Cursor.Current = Cursors.WaitCursor
            Dim lstRows As List(Of String())
            ' Any other extension, including none, is opened as an OpenDocument package, so a file
            ' of an unknown type ends as an ImportError from ReadOds.
            Select Case Path.GetExtension(FileName).ToLower
                Case ".xlsx", ".xlsm"
                    lstRows = ReadXlsx()
                Case ".xls"
                    lstRows = ReadXls()
                Case ".csv", ".txt"
                    lstRows = ReadCsv()
                Case Else
                    lstRows = ReadOds()
            End Select
            ' A stopped import returns False with ImportError still empty, and neither ImportData
            ' nor Finish is touched.
            If bStop Then Return False

            If Header AndAlso lstRows.Count > 0 Then lstRows.RemoveAt(0)
            ' The readers already kept at most MaxRow rows including the header, so one fewer data
            ' row remains when Header is set. Example: MaxRow 10, Header True and a 25-row file
            ' give 10 rows, then 9 after the header, and nRows = Min(9, 10 - 1) = 9. MaxRow 0 with
            ' a header gives Max(-1, 0) = 0.
            Dim nRows As Integer = Math.Min(lstRows.Count, Math.Max(MaxRow - If(Header, 1, 0), 0))
            ' Empty rows at the end are not data.
            Do While nRows > 0 AndAlso lstRows(nRows - 1).All(Function(s) String.IsNullOrEmpty(s))
                nRows -= 1
            Loop
            ' At least one column and one row are allocated so that the array can be built. A cell
            ' beyond a short row, or a Nothing field, becomes "", and fields beyond MaxColumn are
            ' dropped.
            Dim asData(Math.Max(MaxColumn, 1) - 1, Math.Max(nRows, 1) - 1) As String
            For nRow As Integer = 0 To nRows - 1
                For nColumn As Integer = 0 To asData.GetLength(0) - 1
                    asData(nColumn, nRow) = If(nColumn < lstRows(nRow).Length, If(lstRows(nRow)(nColumn), ""), "")
                Next
            Next
            ' With no data rows, the single placeholder row is dropped, so ImportData.GetLength(1)
            ' is 0 while the column count stays.
            If nRows = 0 Then ReDim asData(Math.Max(MaxColumn, 1) - 1, -1)
            ImportData = asData
        Catch ex As Exception
            ' The message of any exception from a reader or the copy becomes ImportError, and the
            ' method then returns False.
            ImportError = ex.Message
        Finally
            Cursor.Current = oCursor
        End Try
        If Not String.IsNullOrEmpty(ImportError) Then Return False
        RaiseEvent Finish(Me, EventArgs.Empty)
        Return True
    End Function

    ''' <summary>
    ''' Only sets the flag; a read loop that is already running ends before its next row, and
    ''' StartImport then returns False.
    ''' </summary>
    Public Sub StopImport()
        bStop = True
    End Sub

    ''' <summary>
    ''' Uses the sheet named TableName when it exists, else the first one. A sheet with no used
    ''' range gives no rows, and each cell is taken as its formatted display text.
    ''' </summary>
    Private Function ReadXlsx() As List(Of String())
        Dim lstRows As New List(Of String())
        Using oWorkbook As New XLWorkbook(FileName)
            Dim oSheet As IXLWorksheet = Nothing
            If Not String.IsNullOrEmpty(TableName) Then oWorkbook.TryGetWorksheet(TableName, oSheet)
            If oSheet Is Nothing Then oSheet = oWorkbook.Worksheet(1)
            Dim oUsed As IXLRange = oSheet.RangeUsed()
            If oUsed Is Nothing Then Return lstRows
            Dim nLastRow As Integer = oUsed.LastRow.RowNumber
            ' Rows are 1-based and always start at row 1, even when the used range starts lower.
            ' The bound is the last used row or MaxRow, whichever is smaller.
            For nRow As Integer = 1 To Math.Min(nLastRow, Math.Max(MaxRow, 1))
                If bStop Then Exit For
                Dim asRow(MaxColumn - 1) As String
                For nColumn As Integer = 1 To MaxColumn
                    asRow(nColumn - 1) = oSheet.Cell(nRow, nColumn).GetFormattedString()
                Next
                lstRows.Add(asRow)
            Next
        End Using
        Return lstRows
    End Function

    ''' <summary>
    ''' Reads the legacy binary format with NPOI; rows and cells that were never created in the file
    ''' come back as "".
    ''' </summary>
    Private Function ReadXls() As List(Of String())
        Dim lstRows As New List(Of String())
        Using oStream As New FileStream(FileName, FileMode.Open, FileAccess.Read)
            Dim oWorkbook As New NPOI.HSSF.UserModel.HSSFWorkbook(oStream)
            Dim oSheet As NPOI.SS.UserModel.ISheet = Nothing
            If Not String.IsNullOrEmpty(TableName) Then oSheet = oWorkbook.GetSheet(TableName)
            If oSheet Is Nothing Then oSheet = oWorkbook.GetSheetAt(0)
            ' Formatting with the current culture gives numbers and dates as the user would see
            ' them in the sheet.
            Dim oFormatter As New NPOI.SS.UserModel.DataFormatter(CultureInfo.CurrentCulture)
            ' LastRowNum is a 0-based index. Example: MaxRow 5 on a 100-row sheet reads indexes 0
            ' to 4.
            For nRow As Integer = 0 To Math.Min(oSheet.LastRowNum, Math.Max(MaxRow, 1) - 1)
                If bStop Then Exit For
                Dim asRow(MaxColumn - 1) As String
                Dim oRow As NPOI.SS.UserModel.IRow = oSheet.GetRow(nRow)
                For nColumn As Integer = 0 To MaxColumn - 1
                    asRow(nColumn) = If(oRow Is Nothing OrElse oRow.GetCell(nColumn) Is Nothing, "", oFormatter.FormatCellValue(oRow.GetCell(nColumn)))
                Next
                lstRows.Add(asRow)
            Next
        End Using
        Return lstRows
    End Function

    ''' <summary>
    ''' Fields are split on a fixed semicolon and may be quoted. Rows keep the length they were
    ''' parsed with, and StartImport pads or cuts them to MaxColumn.
    ''' </summary>
    Private Function ReadCsv() As List(Of String())
        Dim lstRows As New List(Of String())
        Dim sSeparator As String = ";"
        Using oParser As New FileIO.TextFieldParser(FileName, Encoding.UTF8)
            oParser.SetDelimiters(sSeparator)
            oParser.HasFieldsEnclosedInQuotes = True
            Do While Not oParser.EndOfData AndAlso lstRows.Count < Math.Max(MaxRow, 1) AndAlso Not bStop
                lstRows.Add(oParser.ReadFields())
            Loop
        End Using
        Return lstRows
    End Function

    ''' <summary>
    ''' Reads content.xml of the OpenDocument package; repeated rows and cells are expanded.
    ''' </summary>
    Private Function ReadOds() As List(Of String())
        Dim nsOffice As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:office:1.0"
        Dim nsTable As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:table:1.0"
        Dim lstRows As New List(Of String())
        Dim oContent As XDocument
        Using oZip As New ZipFile(FileName)
            Dim oEntry As ZipEntry = oZip.GetEntry("content.xml")
            If oEntry Is Nothing Then Throw New InvalidDataException(FileName)
            Using oStream As Stream = oZip.GetInputStream(oEntry)
                oContent = XDocument.Load(oStream)
            End Using
        End Using
        Dim lstSheets As List(Of XElement) = oContent.Descendants(nsTable + "table").ToList
        If lstSheets.Count = 0 Then Return lstRows
        ' An empty or unmatched TableName falls back to the first table in the document.
        Dim oSheet As XElement = lstSheets.FirstOrDefault(Function(o) CStr(o.Attribute(nsTable + "name")) = TableName)
        If oSheet Is Nothing Then oSheet = lstSheets(0)
        Dim nMaxRows As Integer = Math.Max(MaxRow, 1)
        ' Descendants also finds rows nested inside row groups and header-row elements, not just
        ' direct children.
        For Each oRow As XElement In oSheet.Descendants(nsTable + "table-row")
            If bStop OrElse lstRows.Count >= nMaxRows Then Exit For
            Dim asRow(MaxColumn - 1) As String
            Dim nColumn As Integer = 0
            ' Covered cells of merged ranges still count as positions, so the cells after them
            ' keep their column index.
            For Each oCell As XElement In oRow.Elements.Where(Function(o) o.Name = nsTable + "table-cell" OrElse o.Name = nsTable + "covered-table-cell")
                Dim nRepeat As Integer = 1
                ' A missing or unparsable attribute makes TryParse set nRepeat to 0, which
                ' Math.Max then raises to 1.
                Integer.TryParse(CStr(oCell.Attribute(nsTable + "number-columns-repeated")), nRepeat)
                Dim sValue As String = String.Join(Environment.NewLine, oCell.Elements.Where(Function(o) o.Name.LocalName = "p").Select(Function(o) o.Value))
                For nLoop As Integer = 1 To Math.Max(nRepeat, 1)
                    ' Long runs of repeated cells are cut at MaxColumn. Example: MaxColumn 5, a
                    ' cell repeated 1000 times starting at column 2 fills columns 2 to 4 only.
                    If nColumn >= MaxColumn Then Exit For
                    asRow(nColumn) = sValue
                    nColumn += 1
                Next
                If nColumn >= MaxColumn Then Exit For
            Next
            Dim nRowRepeat As Integer = 1
            Integer.TryParse(CStr(oRow.Attribute(nsTable + "number-rows-repeated")), nRowRepeat)
            ' Row repeats are limited by the rows still allowed. Example: a repeat of 1000 with 4
            ' of 10 rows taken adds 6 copies. Clone gives each added row its own array.
            For nLoop As Integer = 1 To Math.Min(Math.Max(nRowRepeat, 1), nMaxRows - lstRows.Count)
                lstRows.Add(CType(asRow.Clone, String()))
            Next
        Next
        Return lstRows
    End Function

    ''' <summary>
    ''' Only drops the reference to ImportData, and bDisposed makes further calls do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal bDisposing As Boolean)
        If Not bDisposed AndAlso bDisposing Then
            ImportData = Nothing
        End If
        bDisposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
