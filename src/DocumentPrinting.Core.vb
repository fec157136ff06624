Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

''' <summary>
''' The rendering core of DocumentPrinting: the document parts, the page layout for printer,
''' preview and PDF, and the text, HTML and XML writers of the parts.
''' </summary>
Partial Public Class DocumentPrinting
    Implements IDisposable

#Region "Types"

    ''' <summary>
    ''' Chooses which part list NewDocumentObject and PrintHF read from: Document takes parts from
    ''' lstDocument, while Header and Footer go through ActualHFList, which can pick the second
    ''' header or footer list.
    ''' </summary>
    Public Enum PrintType
        Document
        Header
        Footer
    End Enum

    ''' <summary>
    ''' ActualPrintPage is raised at the start of each page in oDocument_PrintPage, and its
    ''' IntegerEventArgs.nInteger carries the one-based number of that page.
    ''' </summary>
    Public Delegate Sub ActualPrintPageEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)
    Public Delegate Sub MaxPrintPageEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)

    ''' <summary>
    ''' One part of the document. Callers fill the shared tDocument and add a copy of it each time.
    ''' </summary>
    Public Structure Document
        ''' <summary>
        ''' The kind of a part decides what oData must hold. Text, SimpleText and RTF hold a string.
        ''' Array holds a String() that prints as one row. DataSet and DataGridView hold their own
        ''' objects. Image holds an Image. CheckBox and RadioButton hold a value that converts with
        ''' CInt to a CheckState.
        ''' </summary>
        Public Enum DocumentType
            Text
            SimpleText
            RTF
            Array
            DataGridView
            DataSet
            Image
            Line
            NewLine
            CheckBox
            RadioButton
            NewDocument
        End Enum

        ''' <summary>
        ''' Every layout, text, HTML and XML writer branches on this value, and a kind that a writer
        ''' does not handle produces nothing there.
        ''' </summary>
        Public nDocumentType As DocumentType
        ''' <summary>
        ''' Cast without checks by PrepareObject and the writers, so the object must match
        ''' nDocumentType, or the CType calls throw.
        ''' </summary>
        Public oData As Object
        ''' <summary>
        ''' When Nothing, ObjectFont falls back to BaseFont, and the column styles of sFontStyles
        ''' are then applied on top of that font.
        ''' </summary>
        Public oFont As Font
        ''' <summary>"l", "c" or "r" per column, comma separated</summary>
        Public sColumnAlignments As String
        ''' <summary>relative widths per column, comma separated</summary>
        Public sColumnWidths As String
        ''' <summary>"v" or "h" per column, comma separated</summary>
        Public sColumnVisibles As String
        ''' <summary>"r", "b", "i" or "u" per column, comma separated</summary>
        Public sFontStyles As String
        ''' <summary>
        ''' Keyed by zero-based column index. For a DataGridView, columns without a key keep their
        ''' HeaderText; for an Array or DataSet they print an empty header.
        ''' </summary>
        Public dicColumnHeaderNames As Dictionary(Of Integer, String)
        ''' <summary>
        ''' Without it, TableHeader returns Nothing and no header row is printed. PrintXml still
        ''' asks for the column names, so it can name its elements.
        ''' </summary>
        Public bHeader As Boolean
        ''' <summary>
        ''' Draws a rectangle around every cell on paper and in the PDF, and adds a one-pixel CSS
        ''' border in HTML.
        ''' </summary>
        Public bBorder As Boolean
        ''' <summary>rows that must fit on the page together, else the part starts a new page</summary>
        Public nColumnsOrNewPage As Integer
        ''' <summary>extra space above and below each row</summary>
        Public nMargin As Integer
        ''' <summary>left position on the form, for SimpleText, CheckBox and RadioButton</summary>
        Public nWindowsFormsPos As Integer
        ''' <summary>
        ''' The image is drawn, but nActualY is not moved past it, so the following parts print over
        ''' it.
        ''' </summary>
        Public bImageAsBackground As Boolean
        ''' <summary>
        ''' Scales the image to the full printable width nMaxX and keeps the aspect ratio, even when
        ''' that makes it larger.
        ''' </summary>
        Public bImage2Size As Boolean
        ''' <summary>shortened texts of column nLongNameColumn are printed in full below the table</summary>
        Public bLongNameSubFooter As Boolean
        ''' <summary>
        ''' Zero-based index of the column whose shortened cells are collected into lstLongNames by
        ''' PrintRow.
        ''' </summary>
        Public nLongNameColumn As Integer
        ''' <summary>
        ''' Passed through XmlName, so unusable characters are dropped; when nothing is left, the
        ''' enum name of the part is used as the element name.
        ''' </summary>
        Public sXmlName As String
    End Structure

#End Region

#Region "Layout state"

    ''' <summary>
    ''' Cell texts of the current body table, built by TableRows when the part is loaded and kept
    ''' while the part spans several pages.
    ''' </summary>
    Private lstTableRows As New List(Of String())
    ''' <summary>
    ''' Header and footer counterpart of lstTableRows; it is rebuilt for every header or footer part
    ''' on every page.
    ''' </summary>
    Private lstTableRowsHF As New List(Of String())
    Private asTableHeader() As String
    Private asTableHeaderHF() As String
    ''' <summary>
    ''' Full texts of cells shortened in the long-name column; they wait here until PrintTable
    ''' writes them below the table. Cleared whenever a new body table is loaded.
    ''' </summary>
    Private lstLongNames As New List(Of String)
    ''' <summary>
    ''' True while a body part has been loaded but not finished, so that the next page resumes it
    ''' instead of loading the next part.
    ''' </summary>
    Private bObjectOpen As Boolean
    ''' <summary>
    ''' Set once the current body part has printed a row or line. After that, the keep-together
    ''' checks and the page-top exemption no longer apply to it.
    ''' </summary>
    Private bObjectStarted As Boolean
    ''' <summary>
    ''' True from the second page on, so ActualHFList switches to lstHeader2 and lstFooter2 where
    ''' these hold parts.
    ''' </summary>
    Private bSecondHF As Boolean
    ''' <summary>
    ''' While True, the Draw helpers return without drawing, and PrintRow collects no long names, so
    ''' a pass only advances nActualY to measure a height.
    ''' </summary>
    Private bMeasureOnly As Boolean
    ''' <summary>
    ''' Height of a row of SimpleText, CheckBox and RadioButton parts that is still pending. These
    ''' parts share one line, and nActualY moves down by this height only when the next block part
    ''' or NewLine arrives.
    ''' </summary>
    Private nSimpleLineHeight As Single
    ''' <summary>
    ''' Y right below the header on the current page. A part that starts at or above it counts as
    ''' the top of the page.
    ''' </summary>
    Private nBodyTop As Single
    ''' <summary>
    ''' Shared across all instances, so SetFontResolver inspects the platform only once per process.
    ''' </summary>
    Private Shared bFontResolver As Boolean = False

#End Region

#Region "Document objects"

    ''' <summary>
    ''' Loads the next part of the document, header or footer into tActualObject / tActualHFObject
    ''' and prepares its lines or rows. After the last part the index is -1.
    ''' </summary>
    Private Sub NewDocumentObject(ByVal oGraphics As Graphics, ByVal eType As PrintType)
        ' Body parts are consumed in order across pages; nActualObject always points at the next
        ' part to load.
        If eType = PrintType.Document Then
            ' An index outside the list, whether at the end or already -1, marks the body as
            ' finished. PrintBody then sees -1 and reports no more pages.
            If nActualObject < 0 OrElse nActualObject >= lstDocument.Count Then
                nActualObject = -1
                Exit Sub
            End If
            ' The list holds Objects, so the element is unboxed into a copy of the Document
            ' structure; changes to tActualObject do not reach lstDocument.
            tActualObject = CType(lstDocument(nActualObject), Document)
            nActualObject += 1
            PrepareObject(tActualObject, oGraphics, False)
        Else
            ' The header or footer list is chosen anew on every call, so a NewDocument part that
            ' swaps lstHeader or lstFooter takes effect on the next page.
            Dim lstHF As List(Of Object) = ActualHFList(eType)
            ' PrintHF resets nActualHFObject to 0 before each header or footer, so these lists are
            ' walked from the start on every page.
            If nActualHFObject < 0 OrElse nActualHFObject >= lstHF.Count Then
                nActualHFObject = -1
                Exit Sub
            End If
            tActualHFObject = CType(lstHF(nActualHFObject), Document)
            nActualHFObject += 1
            PrepareObject(tActualHFObject, oGraphics, True)
        End If
    End Sub

    Private Function ActualHFList(ByVal eType As PrintType) As List(Of Object)
        If eType = PrintType.Header Then
            If bSecondHF AndAlso lstHeader2.Count > 0 Then Return lstHeader2
            Return lstHeader
        End If
        If bSecondHF AndAlso lstFooter2.Count > 0 Then Return lstFooter2
        Return lstFooter
    End Function

    ''' <summary>
    ''' Loads per-part data into the shared fields that PrintObject and the text, HTML and XML
    ''' writers read later. Parts not named here, such as SimpleText, Image and Line, need no
    ''' preparation.
    ''' </summary>
    Private Sub PrepareObject(ByRef tObject As Document, ByVal oGraphics As Graphics, ByVal bHF As Boolean)
        Dim oFont As Font = ObjectFont(tObject, 0)
        Select Case tObject.nDocumentType
            Case Document.DocumentType.Text
                ' The font is set on dfData or dfDataHF before GenerateText, so the lines are
                ' built with the part's font. RTF keeps the fonts of its own markup.
                If bHF Then
                    dfDataHF.Font = oFont
                    GenerateTextHF(CStr(If(tObject.oData, "")), oGraphics)
                Else
                    dfData.Font = oFont
                    GenerateText(CStr(If(tObject.oData, "")), oGraphics)
                End If
            Case Document.DocumentType.RTF
                If bHF Then
                    GenerateRtfTextHF(CStr(If(tObject.oData, "")), oGraphics)
                Else
                    GenerateRtfText(CStr(If(tObject.oData, "")), oGraphics)
                End If
            ' The header/footer branch and the body branch fill separate fields, so a table in the
            ' header never disturbs a body table that is spread over several pages.
            Case Document.DocumentType.Array, Document.DocumentType.DataSet, Document.DocumentType.DataGridView
                If bHF Then
                    Select Case tObject.nDocumentType
                        Case Document.DocumentType.DataGridView
                            tblDataHF = CType(tObject.oData, DataGridView)
                            SizeDGVColumnsHF()
                        Case Document.DocumentType.DataSet
                            dbDataHF = CType(tObject.oData, DataSet)
                            SizeHFDSColumns()
                        Case Else
                            asDataHF = CType(tObject.oData, String())
                            SizeHFArrayColumns()
                    End Select
                    ' The header row and the cell texts are computed once here, and then reused
                    ' for every page and every output format.
                    asTableHeaderHF = TableHeader(tObject)
                    lstTableRowsHF = TableRows(tObject)
                    nActualHFRow = 0
                Else
                    Select Case tObject.nDocumentType
                        Case Document.DocumentType.DataGridView
                            tblData = CType(tObject.oData, DataGridView)
                            SizeDGVColumns()
                        Case Document.DocumentType.DataSet
                            dbData = CType(tObject.oData, DataSet)
                            SizeDSColumns()
                        Case Else
                            asData = CType(tObject.oData, String())
                            SizeArrayColumns()
                    End Select
                    asTableHeader = TableHeader(tObject)
                    lstTableRows = TableRows(tObject)
                    ' Long names belong to one table, so leftovers from the previous body table
                    ' are dropped. Row counting for tables starts at zero.
                    lstLongNames.Clear()
                    nActualRow = 0
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The cell texts of an Array, DataSet (first table) or DataGridView part, row by row.
    ''' </summary>
    Private Shared Function TableRows(ByRef tObject As Document) As List(Of String())
        Dim lstRows As New List(Of String())
        ' A part without data yields no rows, and PrintTable then finds no columns, unless a
        ' header gives some.
        If tObject.oData Is Nothing Then Return lstRows
        Select Case tObject.nDocumentType
            Case Document.DocumentType.Array
                ' An Array part is always exactly one row, made of the whole string array.
                lstRows.Add(CType(tObject.oData, String()))
            Case Document.DocumentType.DataSet
                Dim oDataSet As DataSet = CType(tObject.oData, DataSet)
                If oDataSet.Tables.Count > 0 Then
                    For Each oRow As DataRow In oDataSet.Tables(0).Rows
                        ' Deleted rows are skipped, because reading the current values of a
                        ' deleted DataRow throws.
                        If oRow.RowState = DataRowState.Deleted Then Continue For
                        Dim asRow(oDataSet.Tables(0).Columns.Count - 1) As String
                        For nColumn As Integer = 0 To asRow.Length - 1
                            ' DBNull cells become empty strings; everything else uses ToString, so
                            ' the formatting follows the current culture.
                            asRow(nColumn) = If(oRow(nColumn) Is DBNull.Value, "", oRow(nColumn).ToString)
                        Next
                        lstRows.Add(asRow)
                    Next
                End If
            Case Document.DocumentType.DataGridView
                Dim oGrid As DataGridView = CType(tObject.oData, DataGridView)
                For Each oRow As DataGridViewRow In oGrid.Rows
                    ' The empty new-row placeholder that a grid shows for adding data is not
                    ' printed.
                    If oRow.IsNewRow Then Continue For
                    Dim asRow(oGrid.Columns.Count - 1) As String
                    For nColumn As Integer = 0 To asRow.Length - 1
                        ' FormattedValue gives the text as the grid shows it, after its cell
                        ' formatting, and not the raw value.
                        Dim oValue As Object = oRow.Cells(nColumn).FormattedValue
                        asRow(nColumn) = If(oValue Is Nothing, "", oValue.ToString)
                    Next
                    lstRows.Add(asRow)
                Next
        End Select
        Return lstRows
    End Function

    ''' <summary>
    ''' The header row: dicColumnHeaderNames where given, else the column names of the table or grid.
    ''' Nothing when the part has no header.
    ''' </summary>
    Private Shared Function TableHeader(ByRef tObject As Document) As String()
        ' Returning Nothing is how all callers tell that there is no header row.
        If Not tObject.bHeader OrElse tObject.oData Is Nothing Then Return Nothing
        Dim nColumns As Integer = 0
        Dim asHeader() As String
        Select Case tObject.nDocumentType
            Case Document.DocumentType.DataSet
                Dim oDataSet As DataSet = CType(tObject.oData, DataSet)
                If oDataSet.Tables.Count = 0 Then Return Nothing
                nColumns = oDataSet.Tables(0).Columns.Count
                ReDim asHeader(nColumns - 1)
                For nColumn As Integer = 0 To nColumns - 1
                    asHeader(nColumn) = oDataSet.Tables(0).Columns(nColumn).Caption
                Next
            Case Document.DocumentType.DataGridView
                Dim oGrid As DataGridView = CType(tObject.oData, DataGridView)
                nColumns = oGrid.Columns.Count
                ReDim asHeader(nColumns - 1)
                For nColumn As Integer = 0 To nColumns - 1
                    asHeader(nColumn) = oGrid.Columns(nColumn).HeaderText
                Next
            Case Else
                ' An Array has no column names, so its header starts as an array of Nothing of the
                ' same length and only gets texts from dicColumnHeaderNames.
                nColumns = CType(tObject.oData, String()).Length
                ReDim asHeader(nColumns - 1)
        End Select
        ' Names in the dictionary override the table's captions. Keys at or beyond the column
        ' count are ignored.
        If tObject.dicColumnHeaderNames IsNot Nothing Then
            For nColumn As Integer = 0 To nColumns - 1
                If tObject.dicColumnHeaderNames.ContainsKey(nColumn) Then
                    asHeader(nColumn) = tObject.dicColumnHeaderNames(nColumn)
                ElseIf tObject.nDocumentType <> Document.DocumentType.DataGridView Then
                    asHeader(nColumn) = ""
                End If
            Next
        End If
        Return asHeader
    End Function

    ''' <summary>
    ''' Reads the nColumn-th entry of a comma-separated list in trimmed lower case. For example,
    ''' ColumnValue("l, C", 1, "l") gives "c", and column 5 of the same list also gives "c", because
    ''' missing entries repeat the last one. A blank list gives sDefault.
    ''' </summary>
    Private Shared Function ColumnValue(ByVal sList As String, ByVal nColumn As Integer, ByVal sDefault As String) As String
        If String.IsNullOrWhiteSpace(sList) Then Return sDefault
        Dim asList() As String = sList.Split(","c)
        If nColumn < asList.Length Then Return asList(nColumn).Trim.ToLower
        Return asList(asList.Length - 1).Trim.ToLower
    End Function

    Private Function ObjectFont(ByRef tObject As Document, ByVal nColumn As Integer) As Font
        ' The part's font, or BaseFont, is the base. "b", "i" and "u" add to the style it already
        ' has, while "r" replaces that style with Regular.
        Dim oFont As Font = If(tObject.oFont, BaseFont)
        Dim eStyle As FontStyle = oFont.Style
        Select Case ColumnValue(tObject.sFontStyles, nColumn, "")
            Case "b"
                eStyle = eStyle Or FontStyle.Bold
            Case "i"
                eStyle = eStyle Or FontStyle.Italic
            Case "u"
                eStyle = eStyle Or FontStyle.Underline
            Case "r"
                eStyle = FontStyle.Regular
        End Select
        ' The existing Font instance is returned when the style is unchanged, so a new Font is
        ' created only when a column really changes the style.
        If eStyle = oFont.Style Then Return oFont
        Return New Font(oFont, eStyle)
    End Function

    Private Shared Function ColumnVisible(ByRef tObject As Document, ByVal nColumn As Integer) As Boolean
        ' A grid without sColumnVisibles follows the Visible flags of its own columns. Columns
        ' beyond the grid's column count count as hidden.
        If tObject.nDocumentType = Document.DocumentType.DataGridView AndAlso String.IsNullOrWhiteSpace(tObject.sColumnVisibles) Then
            Dim oGrid As DataGridView = CType(tObject.oData, DataGridView)
            Return nColumn < oGrid.Columns.Count AndAlso oGrid.Columns(nColumn).Visible
        End If
        ' Only "h" hides a column. Any other entry, or a blank list, leaves the column visible.
        Return ColumnValue(tObject.sColumnVisibles, nColumn, "v") <> "h"
    End Function

    ''' <summary>
    ''' Column widths in page units. sColumnWidths scaled by the factor of SizeDSColumns, the grid's
    ''' own widths for a grid, else equal shares of the width.
    ''' </summary>
    Private Function ColumnWidths(ByRef tObject As Document, ByVal nColumns As Integer, ByVal nScale As Single) As Single()
        ' A hidden column gets width 0, and PrintRow, PrintTextRow and PrintHtmlRow all skip
        ' columns whose width is 0 or less.
        Dim anWidths(nColumns - 1) As Single
        Dim nVisible As Integer = 0
        For nColumn As Integer = 0 To nColumns - 1
            ' The visible columns are counted first, so the equal-share branch can split nMaxX
            ' among them only.
            If ColumnVisible(tObject, nColumn) Then nVisible += 1
        Next
        For nColumn As Integer = 0 To nColumns - 1
            If Not ColumnVisible(tObject, nColumn) Then
                anWidths(nColumn) = 0
            ElseIf Not String.IsNullOrWhiteSpace(tObject.sColumnWidths) AndAlso nScale <> 1 Then
                Dim nWidth As Integer = 0
                Integer.TryParse(ColumnValue(tObject.sColumnWidths, nColumn, "0"), nWidth)
                ' For example, sColumnWidths "2,1,1" with nScale 50 gives widths of 100, 50 and 50
                ' page units.
                anWidths(nColumn) = nWidth * nScale
            ElseIf tObject.nDocumentType = Document.DocumentType.DataGridView AndAlso Not Single.IsInfinity(nScale) Then
                ' The grid's own column widths are scaled by the same factor, so the printed
                ' columns keep the proportions seen on screen.
                anWidths(nColumn) = CType(tObject.oData, DataGridView).Columns(nColumn).Width * nScale
            Else
                ' For example, with nMaxX 700 and three visible columns, each column gets about
                ' 233.3 units. Math.Max avoids dividing by zero when all columns are hidden.
                anWidths(nColumn) = nMaxX / Math.Max(nVisible, 1)
            End If
        Next
        Return anWidths
    End Function

#End Region

#Region "PrintDocument events"

    ''' <summary>
    ''' Each pass, whether preview, printer or PDF, starts with no open part, the first-page header
    ''' and footer, and no pending inline row.
    ''' </summary>
    Private Sub oDocument_BeginPrintCore(ByVal sender As Object, ByVal e As PrintEventArgs) Handles oDocument.BeginPrint
        bObjectOpen = False
        bSecondHF = False
        nSimpleLineHeight = 0
    End Sub

    ''' <summary>
    ''' Lays out one page: header, the document parts that fit, footer, page number, date, name,
    ''' border and foldings. With bPdf the page is drawn into the PDF document as well.
    ''' </summary>
    Private Sub oDocument_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles oDocument.PrintPage
        Dim oGraphics As Graphics = e.Graphics
        ' nPage counts pages in this pass. Every page after the first uses the second header and
        ' footer lists where these hold parts.
        nPage += 1
        bSecondHF = nPage > 1

        ' Every printed page gets a matching PDF page, drawn with the same coordinates through
        ' oPdfGraphics.
        If bPdf Then
            oPdfPage = oPdfDocument.AddPage()
            ' PaperSize is given in hundredths of an inch, and the factor 0.72 converts it to
            ' points; an 827 × 1169 A4 sheet becomes about 595 × 842 pt.
            Dim nWidth As Single = oDocument.DefaultPageSettings.PaperSize.Width
            Dim nHeight As Single = oDocument.DefaultPageSettings.PaperSize.Height
            ' In landscape, width and height are swapped, so the PDF page takes the orientation of
            ' the printed page.
            If bLandscape Then
                Dim nSwap As Single = nWidth
                nWidth = nHeight
                nHeight = nSwap
            End If
            oPdfPage.Width = XUnit.FromPoint(nWidth * 0.72)
            oPdfPage.Height = XUnit.FromPoint(nHeight * 0.72)
            oPdfGraphics = XGraphics.FromPdfPage(oPdfPage)
            ' One unit is 1/100 inch on paper and in the PDF alike.
            oPdfGraphics.ScaleTransform(0.72)
        End If

        ' Subscribers learn the page number before anything is drawn, for example to show
        ' progress.
        Dim oEventArgs As New IntegerEventArgs
        oEventArgs.nInteger = nPage
        RaiseEvent ActualPrintPage(Me, oEventArgs)

        Dim oInfoFont As Font = BaseFont
        Dim nInfoHeight As Single = 0
        ' One text line plus 4 units of gap is reserved at the bottom of the page whenever any of
        ' the page infos is switched on.
        If PrintPageNumber OrElse PrintSimplePageNumber OrElse PrintPrintingDate OrElse PrintDocumentName Then
            nInfoHeight = oInfoFont.GetHeight(oGraphics) + 4
        End If

        ' Header
        nActualY = nMinY
        ' Single.MaxValue as the bottom means the header is never cut off. It always prints in
        ' full, and the body starts wherever the header ends.
        PrintHF(oGraphics, PrintType.Header, Single.MaxValue)
        nBodyTop = nActualY

        ' The footer's height is measured first so the body knows where to stop.
        Dim nStartY As Single = nActualY
        ' With drawing switched off and Y starting at 0, the footer pass leaves nActualY equal to
        ' the footer's height.
        bMeasureOnly = True
        nActualY = 0
        PrintHF(oGraphics, PrintType.Footer, Single.MaxValue)
        bMeasureOnly = False
        nFooter = nActualY
        nActualY = nStartY
        ' Lowest Y the body may use. For example, with nMinY 50, nMaxY 1000, a footer of 60 and
        ' info height 20, the body stops at 970.
        Dim nBottom As Single = nMinY + nMaxY - nFooter - nInfoHeight

        ' Document
        Dim bMorePages As Boolean = PrintBody(oGraphics, nBottom)

        ' Footer
        nActualY = nBottom
        ' The footer is drawn for real right below the body area, at the same height that was
        ' measured before.
        PrintHF(oGraphics, PrintType.Footer, Single.MaxValue)

        ' Page number, printing date, document name
        If nInfoHeight > 0 Then
            ' The info line sits in the reserved strip at the bottom; the + 4 places it below the
            ' 4-unit gap.
            Dim nY As Single = nMinY + nMaxY - nInfoHeight + 4
            If PrintDocumentName AndAlso Not String.IsNullOrEmpty(DocumentName) Then
                DrawText(oGraphics, DocumentName, oInfoFont, nMinX, nY)
            End If
            If PrintPrintingDate Then
                Dim sDate As String = Date.Now.ToShortDateString & " " & Date.Now.ToShortTimeString
                DrawText(oGraphics, sDate, oInfoFont, PrintCenter(sDate, oInfoFont, oGraphics), nY)
            End If
            Dim sPage As String = ""
            ' "Page n / m" is used only when the total page count nMaxPage is known and the simple
            ' form is not requested. Otherwise only "Page n" is printed.
            If PrintPageNumber AndAlso Not PrintSimplePageNumber AndAlso nMaxPage > 0 Then
                sPage = oLanguage.CT("Seite") & " " & nPage.ToString & " / " & nMaxPage.ToString
            ElseIf PrintPageNumber OrElse PrintSimplePageNumber Then
                sPage = oLanguage.CT("Seite") & " " & nPage.ToString
            End If
            If sPage <> "" Then DrawText(oGraphics, sPage, oInfoFont, PrintRight(sPage, oInfoFont, oGraphics), nY)
        End If

        If PrintBorder Then
            DrawRectangle(oGraphics, nMinX, nMinY, nMaxX, nMaxY)
        End If
        If PrintPaperFoldings Then
            PrintFoldings(oGraphics)
        End If

        ' The PDF graphics belong to one page only, so they are released here, and the next page
        ' creates new ones from its own PdfPage.
        If bPdf Then
            oPdfGraphics.Dispose()
            oPdfGraphics = Nothing
        End If

        ' PrintBody decides whether the PrintDocument asks for another page.
        e.HasMorePages = bMorePages
    End Sub

    ''' <summary>
    ''' After the PDF pass the document is written to sPdfFilename.
    ''' </summary>
    Private Sub oDocument_EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles oDocument.EndPrint
        bSecondHF = False
        ' The PDF is saved only when this pass produced pages. bPdf is then cleared, so later
        ' preview or print passes do not add PDF pages or save again.
        If bPdf AndAlso oPdfDocument IsNot Nothing AndAlso oPdfDocument.PageCount > 0 Then
            oPdfDocument.Info.Title = If(DocumentName, "")
            oPdfDocument.Info.Creator = Application.ProductName
            oPdfDocument.Save(sPdfFilename)
            bPdf = False
        End If
    End Sub

    Private Sub oPreview_Load(ByVal sender As Object, ByVal e As EventArgs) Handles oPreview.Load
        If Not String.IsNullOrEmpty(DocumentName) Then
            oPreview.Text = DocumentName
        End If
        bRefresh = True
    End Sub

    ''' <summary>
    ''' Prints the document parts from the current one on, until the page is full. Returns True
    ''' when parts are left for another page.
    ''' </summary>
    Private Function PrintBody(ByVal oGraphics As Graphics, ByVal nBottom As Single) As Boolean
        ' Keeps loading and printing parts until one of them fills the page, or the parts run out.
        Do
            If Not bObjectOpen Then
                NewDocumentObject(oGraphics, PrintType.Document)
                ' NewDocumentObject sets the index to -1 once no part is left, which ends the
                ' document on this page.
                If nActualObject = -1 Then Return False
                bObjectOpen = True
                ' A freshly loaded part has printed nothing yet, so it may still be moved whole to
                ' the next page by its keep-together rule.
                bObjectStarted = False
            End If
            Select Case PrintObject(oGraphics, tActualObject, False, nBottom)
                Case 1
                    ' page full, the part goes on on the next page
                    nSimpleLineHeight = 0
                    Return True
                ' A NewDocument part is finished, but the page must end, so the next part starts
                ' on a new page.
                Case 2
                    bObjectOpen = False
                    nSimpleLineHeight = 0
                    Return True
                Case Else
                    ' The part is finished and the page has room left, so the loop goes on with
                    ' the next part.
                    bObjectOpen = False
            End Select
        Loop
    End Function

    ''' <summary>
    ''' Prints the header or the footer completely, from nActualY on.
    ''' </summary>
    Private Sub PrintHF(ByVal oGraphics As Graphics, ByVal eType As PrintType, ByVal nBottom As Single)
        ' Header and footer are printed in full on every page, so their part index starts from the
        ' beginning each time.
        nActualHFObject = 0
        ' The body's pending inline row is saved and restored around the header or footer, so the
        ' two do not mix their inline heights.
        Dim nSaveLine As Single = nSimpleLineHeight
        nSimpleLineHeight = 0
        Do
            NewDocumentObject(oGraphics, eType)
            If nActualHFObject = -1 Then Exit Do
            PrintObject(oGraphics, tActualHFObject, True, nBottom)
        Loop
        ' An inline row still pending at the end of the header or footer is added, so nActualY,
        ' and the measured footer height, include it.
        If nSimpleLineHeight > 0 Then nActualY += nSimpleLineHeight
        nSimpleLineHeight = nSaveLine
    End Sub

    ''' <summary>
    ''' Prints one part at nActualY. Returns 0 when the part is done, 1 when the page is full before
    ''' its end, 2 when it is done and a new page has to follow.
    ''' </summary>
    Private Function PrintObject(ByVal oGraphics As Graphics, ByRef tObject As Document, ByVal bHF As Boolean, ByVal nBottom As Single) As Integer
        Dim oFont As Font = ObjectFont(tObject, 0)
        ' Row height is the font height plus nMargin above and below. For example, a 16-unit font
        ' with nMargin 2 gives 20.
        Dim nLineHeight As Single = oFont.GetHeight(oGraphics) + tObject.nMargin * 2
        ' At the top of the body, and always in header and footer, a part that does not fit is
        ' printed anyway. Moving it to a new page would only meet the same empty page again.
        Dim bPageTop As Boolean = bHF OrElse nActualY <= nBodyTop

        Select Case tObject.nDocumentType
            Case Document.DocumentType.NewLine
                ' A pending inline row sets the height of the line break; otherwise an empty line
                ' of this part's own height is added.
                If nSimpleLineHeight > 0 Then
                    nActualY += nSimpleLineHeight
                Else
                    nActualY += nLineHeight
                End If
                nSimpleLineHeight = 0
                Return 0

            Case Document.DocumentType.SimpleText, Document.DocumentType.CheckBox, Document.DocumentType.RadioButton
                ' Inline parts do not advance nActualY. They only check that their row still fits,
                ' and if not, they move the whole part to the next page.
                If nActualY + nLineHeight > nBottom AndAlso Not bPageTop Then Return 1
                Dim nX As Single = nMinX
                ' The position on the form is scaled to the page. For example, nWindowsFormsPos
                ' 200 on a form 800 wide with nMaxX 700 gives nMinX + 175.
                If WindowsFormsWidth > 0 Then nX = nMinX + tObject.nWindowsFormsPos * nMaxX / WindowsFormsWidth
                If tObject.nDocumentType = Document.DocumentType.SimpleText Then
                    Dim sText As String = If(tObject.oData Is Nothing, "", tObject.oData.ToString)
                    DrawText(oGraphics, sText, oFont, nX, nActualY + tObject.nMargin)
                Else
                    DrawCheck(oGraphics, tObject, nX, nActualY + tObject.nMargin, oFont.GetHeight(oGraphics))
                End If
                ' Several inline parts side by side share one row, whose height is that of the
                ' tallest of them.
                nSimpleLineHeight = Math.Max(nSimpleLineHeight, nLineHeight)
                Return 0

            Case Document.DocumentType.Line
                ' Block parts first close a pending inline row, so they start below it.
                If nSimpleLineHeight > 0 Then nActualY += nSimpleLineHeight : nSimpleLineHeight = 0
                ' The rule takes 5 units in all, 2 above the drawn line and 3 below it. It also
                ' takes this space while the footer is only being measured.
                nActualY += 2
                If Not bMeasureOnly Then PrintLine(oGraphics)
                nActualY += 3
                Return 0

            Case Document.DocumentType.NewDocument
                nNewDocumentCounter += 1
                ' Lists are switched only where a set exists for this counter; otherwise the
                ' header and footer of the previous sub-document stay in use.
                If nNewDocumentCounter < lstHeaderList.Count Then
                    lstHeader = lstHeaderList(nNewDocumentCounter)
                    lstHeader2 = lstHeader2List(nNewDocumentCounter)
                    lstFooter = lstFooterList(nNewDocumentCounter)
                    lstFooter2 = lstFooter2List(nNewDocumentCounter)
                End If
                bHasNewDocument = True
                ' Unless the page is still empty, returning 2 ends the page, so the next
                ' sub-document begins on a fresh page with its own header and footer.
                Return If(bPageTop, 0, 2)

            Case Document.DocumentType.Image
                If nSimpleLineHeight > 0 Then nActualY += nSimpleLineHeight : nSimpleLineHeight = 0
                Dim oImage As Image = TryCast(tObject.oData, Image)
                If oImage Is Nothing Then Return 0
                ' Pixels are converted to hundredths of an inch by the image's resolution. For
                ' example, 300 px at 150 dpi gives 200 units. Math.Max guards against a resolution
                ' of 0.
                Dim nWidth As Single = oImage.Width * 100.0F / Math.Max(oImage.HorizontalResolution, 1)
                Dim nHeight As Single = oImage.Height * 100.0F / Math.Max(oImage.VerticalResolution, 1)
                If tObject.bImage2Size OrElse nWidth > nMaxX Then
                    ' For example, an image 1000 units wide on a page with nMaxX 700 is scaled by
                    ' 0.7 in both directions.
                    Dim nRatio As Single = nMaxX / nWidth
                    nWidth *= nRatio
                    nHeight *= nRatio
                End If
                If nActualY + nHeight > nBottom AndAlso Not bPageTop Then Return 1
                Dim nX As Single = nMinX
                ' Only the first entry of sColumnAlignments applies to an image: it is placed
                ' left, centred or right-aligned within nMaxX.
                Select Case ColumnValue(tObject.sColumnAlignments, 0, "l")
                    Case "c"
                        nX = nMinX + (nMaxX - nWidth) / 2
                    Case "r"
                        nX = nMinX + nMaxX - nWidth
                End Select
                DrawImage(oGraphics, oImage, nX, nActualY, nWidth, nHeight)
                If Not tObject.bImageAsBackground Then nActualY += nHeight
                Return 0

            Case Document.DocumentType.Text, Document.DocumentType.RTF
                If nSimpleLineHeight > 0 Then nActualY += nSimpleLineHeight : nSimpleLineHeight = 0
                ' Text and RTF parts both print the line lists that GenerateText, GenerateRtfText
                ' and their header/footer variants prepared.
                Dim lstLines As List(Of Object) = If(bHF, lstRTFLinesHF, lstRTFLines)
                If tObject.nDocumentType = Document.DocumentType.RTF Then
                    ' For RTF, the height comes from the font that the RTF generation left on
                    ' dfData or dfDataHF, and not from the part's own font.
                    oFont = If(bHF, dfDataHF.Font, dfData.Font)
                    nLineHeight = oFont.GetHeight(oGraphics) + tObject.nMargin * 2
                End If
                ' Keep-together rule: before the first line, if the next nColumnsOrNewPage lines
                ' (or all lines, if there are fewer) do not fit, the whole text moves to the next
                ' page. For example, with 20-unit lines and 3 lines kept together at Y 900, the
                ' check is 960 against a bottom of 950.
                If Not bHF AndAlso Not bObjectStarted AndAlso tObject.nColumnsOrNewPage > 0 AndAlso Not bPageTop _
                    AndAlso nActualY + nLineHeight * Math.Min(tObject.nColumnsOrNewPage, lstLines.Count) > nBottom Then
                    Return 1
                End If
                ' This loop treats the row counter as one-based: it reads lstLines(nRow - 1) while
                ' the counter is at most Count.
                Do While If(bHF, nActualHFRow, nActualRow) <= lstLines.Count
                    ' The counter is left where it stopped, so when the part comes back on the
                    ' next page, printing resumes at the first line that did not fit.
                    If nActualY + nLineHeight > nBottom AndAlso Not (bPageTop AndAlso Not bObjectStarted) Then Return 1
                    Dim nRow As Integer = If(bHF, nActualHFRow, nActualRow)
                    Dim sLine As String = CStr(lstLines(nRow - 1))
                    DrawText(oGraphics, sLine, oFont, AlignedX(sLine, oFont, oGraphics, ColumnValue(tObject.sColumnAlignments, 0, "l"), nMinX, nMaxX), nActualY + tObject.nMargin)
                    nActualY += nLineHeight
                    ' In this single-line If, the part after the colon belongs to the Else branch,
                    ' so only body parts mark themselves as started.
                    If bHF Then nActualHFRow += 1 Else nActualRow += 1 : bObjectStarted = True
                Loop
                Return 0

            Case Document.DocumentType.Array, Document.DocumentType.DataSet, Document.DocumentType.DataGridView
                If nSimpleLineHeight > 0 Then nActualY += nSimpleLineHeight : nSimpleLineHeight = 0
                Return PrintTable(oGraphics, tObject, bHF, nBottom, nLineHeight, bPageTop)
        End Select
        Return 0
    End Function

    Private Function PrintTable(ByVal oGraphics As Graphics, ByRef tObject As Document, ByVal bHF As Boolean, ByVal nBottom As Single, ByVal nLineHeight As Single, ByVal bPageTop As Boolean) As Integer
        ' Header and footer tables and body tables read separate rows, headers and counters, so a
        ' multi-page body table keeps its position while headers and footers are printed.
        Dim lstRows As List(Of String()) = If(bHF, lstTableRowsHF, lstTableRows)
        Dim asHeader() As String = If(bHF, asTableHeaderHF, asTableHeader)
        Dim nColumns As Integer = 0
        If asHeader IsNot Nothing Then nColumns = asHeader.Length
        For Each asRow As String() In lstRows
            If asRow IsNot Nothing Then nColumns = Math.Max(nColumns, asRow.Length)
        Next
        ' The column count is the larger of the header length and the longest row. Without any
        ' columns nothing is drawn, and the part counts as done.
        If nColumns = 0 Then Return 0
        ' Width factors are separate for header/footer tables (nFactorHF) and body tables
        ' (nFactor).
        Dim anWidths() As Single = ColumnWidths(tObject, nColumns, If(bHF, nFactorHF, nFactor))

        ' Keep-together rule for tables: if nColumnsOrNewPage rows do not fit before the first
        ' row, the whole table moves to the next page.
        If Not bHF AndAlso Not bObjectStarted AndAlso Not bPageTop AndAlso tObject.nColumnsOrNewPage > 0 _
            AndAlso nActualY + nLineHeight * tObject.nColumnsOrNewPage > nBottom Then
            Return 1
        End If

        Dim nRow As Integer = If(bHF, nActualHFRow, nActualRow)
        ' The header row is printed only while rows are still left, so a page that only finishes
        ' long names gets no orphaned header.
        If nRow < lstRows.Count AndAlso asHeader IsNot Nothing Then
            ' The header row starts the table and is repeated on each following page.
            If nActualY + nLineHeight * 2 > nBottom AndAlso Not (bPageTop AndAlso Not bObjectStarted) Then Return 1
            PrintRow(oGraphics, tObject, asHeader, anWidths, nLineHeight, True)
        End If
        Do While nRow < lstRows.Count
            If nActualY + nLineHeight > nBottom AndAlso Not (bPageTop AndAlso Not bObjectStarted) Then
                ' The index of the first unprinted row is stored, so the next page resumes the
                ' table there, below a repeated header row.
                If bHF Then nActualHFRow = nRow Else nActualRow = nRow
                Return 1
            End If
            PrintRow(oGraphics, tObject, lstRows(nRow), anWidths, nLineHeight, False)
            nRow += 1
            If Not bHF Then bObjectStarted = True
        Loop
        ' After the last row, the counter equals the row count, so a later call for this part
        ' prints neither header nor rows.
        If bHF Then nActualHFRow = nRow Else nActualRow = nRow

        ' Texts shortened in the long-name column are printed in full below the table.
        If Not bHF AndAlso tObject.bLongNameSubFooter Then
            Dim oFont As Font = ObjectFont(tObject, 0)
            Dim nHeight As Single = oFont.GetHeight(oGraphics)
            Do While lstLongNames.Count > 0
                ' When the page fills, 1 is returned with the remaining names still in the list.
                ' The next page prints no rows and goes on with these names.
                If nActualY + nHeight > nBottom Then Return 1
                DrawText(oGraphics, lstLongNames(0), oFont, nMinX, nActualY)
                nActualY += nHeight
                lstLongNames.RemoveAt(0)
            Loop
        End If
        Return 0
    End Function

    Private Sub PrintRow(ByVal oGraphics As Graphics, ByRef tObject As Document, ByVal asRow() As String, ByVal anWidths() As Single, ByVal nLineHeight As Single, ByVal bHeaderRow As Boolean)
        Dim nX As Single = nMinX
        For nColumn As Integer = 0 To anWidths.Length - 1
            ' Hidden or zero-width columns are skipped entirely, and the X position does not move
            ' for them.
            If anWidths(nColumn) <= 0 Then Continue For
            Dim oFont As Font = ObjectFont(tObject, nColumn)
            ' Header cells are always bold, on top of whatever style sFontStyles gives that
            ' column.
            If bHeaderRow AndAlso Not oFont.Bold Then oFont = New Font(oFont, oFont.Style Or FontStyle.Bold)
            Dim sText As String = ""
            If asRow IsNot Nothing AndAlso nColumn < asRow.Length AndAlso asRow(nColumn) IsNot Nothing Then sText = asRow(nColumn)
            ' Line breaks inside a cell become spaces, and the text is shortened to fit the
            ' column, minus 2 units of padding on each side.
            Dim sShort As String = ShortText(sText.Replace(vbCr, " ").Replace(vbLf, " "), CInt(anWidths(nColumn)) - 4, oFont, oGraphics)
            ' Only real body rows in the long-name column whose text had to be shortened are
            ' collected, each full text once; nothing is collected during the footer measuring
            ' pass.
            If Not bHeaderRow AndAlso Not bMeasureOnly AndAlso tObject.bLongNameSubFooter AndAlso nColumn = tObject.nLongNameColumn _
                AndAlso sShort <> sText.Trim AndAlso Not lstLongNames.Contains(sText.Trim) Then
                ' When the long-name column is not the first one, the first column's text is put
                ' in front, so the full name can be matched to its row.
                lstLongNames.Add(If(asRow.Length > 0 AndAlso nColumn > 0, asRow(0) & " ", "") & sText.Trim)
            End If
            Dim sAlign As String = ColumnValue(tObject.sColumnAlignments, nColumn, "l")
            ' Text is aligned inside the padded cell: it starts 2 units right of the cell edge and
            ' is 4 units narrower than the column.
            DrawText(oGraphics, sShort, oFont, AlignedX(sShort, oFont, oGraphics, sAlign, nX + 2, anWidths(nColumn) - 4), nActualY + tObject.nMargin)
            ' The border rectangle covers the full row height, including nMargin, while the text
            ' sits nMargin below the row top.
            If tObject.bBorder Then DrawRectangle(oGraphics, nX, nActualY, anWidths(nColumn), nLineHeight)
            nX += anWidths(nColumn)
        Next
        ' Every cell of a row is drawn at the same Y, and nActualY advances only once, by the row
        ' height.
        nActualY += nLineHeight
    End Sub

    Private Shared Function AlignedX(ByVal sText As String, ByVal oFont As Font, ByVal oGraphics As Graphics, ByVal sAlign As String, ByVal nLeft As Single, ByVal nWidth As Single) As Single
        Select Case sAlign
            Case "r"
                ' For example, with a left edge of 100, a width of 200 and a text 50 wide, right
                ' alignment gives 250 and centring gives 175.
                Return nLeft + nWidth - oGraphics.MeasureString(sText, oFont).Width
            Case "c"
                Return nLeft + (nWidth - oGraphics.MeasureString(sText, oFont).Width) / 2
        End Select
        Return nLeft
    End Function

#End Region

#Region "Drawing on paper and PDF"

    Private Sub DrawText(ByVal oGraphics As Graphics, ByVal sText As String, ByVal oFont As Font, ByVal nX As Single, ByVal nY As Single)
        ' All text output passes through here, so bMeasureOnly suppresses drawing on paper and in
        ' the PDF alike. Empty texts are skipped.
        If bMeasureOnly OrElse String.IsNullOrEmpty(sText) Then Exit Sub
        oGraphics.DrawString(sText, oFont, oBlackBrush, nX, nY)
        If bPdf Then
            ' The PDF takes the same coordinates as the printer, because its graphics are scaled
            ' to hundredths of an inch, and a matching XFont is built for every call.
            oPdfGraphics.DrawString(sText, PdfFont(oFont), XBrushes.Black, nX, nY, XStringFormats.TopLeft)
        End If
    End Sub

    Private Sub DrawRectangle(ByVal oGraphics As Graphics, ByVal nX As Single, ByVal nY As Single, ByVal nWidth As Single, ByVal nHeight As Single)
        If bMeasureOnly Then Exit Sub
        oGraphics.DrawRectangle(oSmallBlackPen, nX, nY, nWidth, nHeight)
        If bPdf Then
            ' In the PDF, outlines are drawn with a 0.25-unit black pen.
            oPdfGraphics.DrawRectangle(New XPen(XColors.Black, 0.25), nX, nY, nWidth, nHeight)
        End If
    End Sub

    Private Sub DrawCheck(ByVal oGraphics As Graphics, ByRef tObject As Document, ByVal nX As Single, ByVal nY As Single, ByVal nSize As Single)
        If bMeasureOnly Then Exit Sub
        ' The box is 70 % of the font height and centred vertically in the line. For example, with
        ' nSize 20 the box is 14 units, 3 units below nY.
        Dim nBox As Single = nSize * 0.7F
        Dim nTop As Single = nY + (nSize - nBox) / 2
        Dim eState As CheckState = CheckState.Unchecked
        ' A missing value means unchecked; any other value must convert with CInt to a CheckState.
        If tObject.oData IsNot Nothing Then eState = CType(CInt(tObject.oData), CheckState)
        If tObject.nDocumentType = Document.DocumentType.RadioButton Then
            oGraphics.DrawEllipse(oSmallBlackPen, nX, nTop, nBox, nBox)
            If bPdf Then oPdfGraphics.DrawEllipse(New XPen(XColors.Black, 0.25), nX, nTop, nBox, nBox)
            If eState = CheckState.Checked Then
                oGraphics.FillEllipse(oBlackBrush, nX + nBox / 4, nTop + nBox / 4, nBox / 2, nBox / 2)
                ' The PDF side fills the inner dot through the brush overload of DrawEllipse, at a
                ' quarter of the box size inside it and half its size.
                If bPdf Then oPdfGraphics.DrawEllipse(XBrushes.Black, nX + nBox / 4, nTop + nBox / 4, nBox / 2, nBox / 2)
            End If
        Else
            ' The check box outline goes through DrawRectangle, which draws it on paper and in the
            ' PDF in one step.
            DrawRectangle(oGraphics, nX, nTop, nBox, nBox)
            If eState = CheckState.Checked Then
                oGraphics.DrawLine(oBlackPen, nX, nTop, nX + nBox, nTop + nBox)
                oGraphics.DrawLine(oBlackPen, nX, nTop + nBox, nX + nBox, nTop)
                If bPdf Then
                    oPdfGraphics.DrawLine(New XPen(XColors.Black, 1), nX, nTop, nX + nBox, nTop + nBox)
                    oPdfGraphics.DrawLine(New XPen(XColors.Black, 1), nX, nTop + nBox, nX + nBox, nTop)
                End If
            ElseIf eState = CheckState.Indeterminate Then
                oGraphics.FillRectangle(Brushes.Gray, nX + nBox / 4, nTop + nBox / 4, nBox / 2, nBox / 2)
                If bPdf Then oPdfGraphics.DrawRectangle(XBrushes.Gray, nX + nBox / 4, nTop + nBox / 4, nBox / 2, nBox / 2)
            End If
        End If
    End Sub

    Private Sub DrawImage(ByVal oGraphics As Graphics, ByVal oImage As Image, ByVal nX As Single, ByVal nY As Single, ByVal nWidth As Single, ByVal nHeight As Single)
        If bMeasureOnly Then Exit Sub
        oGraphics.DrawImage(oImage, nX, nY, nWidth, nHeight)
        If bPdf Then
            ' The core build of PDFsharp takes images from a stream only.
            Using oStream As New MemoryStream
                ' The image is re-encoded as PNG in memory and read back into an XImage, so that
                ' the PDF receives it in a format it can load.
                oImage.Save(oStream, Imaging.ImageFormat.Png)
                oStream.Position = 0
                Using oXImage As XImage = XImage.FromStream(oStream)
                    oPdfGraphics.DrawImage(oXImage, nX, nY, nWidth, nHeight)
                End Using
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Maps the GDI+ bold, italic and underline flags onto the PDFsharp style. The font family is
    ''' looked up by name, so it must exist for PDFsharp or its font resolver.
    ''' </summary>
    Private Shared Function PdfFont(ByVal oFont As Font) As XFont
        SetFontResolver()
        Dim eStyle As XFontStyleEx = XFontStyleEx.Regular
        If oFont.Bold Then eStyle = eStyle Or XFontStyleEx.Bold
        If oFont.Italic Then eStyle = eStyle Or XFontStyleEx.Italic
        If oFont.Underline Then eStyle = eStyle Or XFontStyleEx.Underline
        ' The PDF page is scaled to 1/100 inch, so the point size is divided by 0.72.
        Return New XFont(oFont.FontFamily.Name, oFont.SizeInPoints / 0.72, eStyle)
    End Function

    ''' <summary>
    ''' Outside Windows PDFsharp finds no fonts of its own; the font files of the system are handed
    ''' to it instead.
    ''' </summary>
    Private Shared Sub SetFontResolver()
        ' Runs once per process: the flag is set before the check, so later calls return at once
        ' even when no resolver was installed.
        If bFontResolver Then Exit Sub
        bFontResolver = True
        ' A resolver is installed only outside Windows, and only if no other code has already set
        ' one.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT AndAlso PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then
            PdfSharp.Fonts.GlobalFontSettings.FontResolver = New SystemFontResolver()
        End If
    End Sub

    ''' <summary>
    ''' Resolves a family name to a TrueType file of the system, by file name; DejaVu Sans or the
    ''' first font found stands in for a family that is not there.
    ''' </summary>
    Private Class SystemFontResolver
        Implements PdfSharp.Fonts.IFontResolver

        ''' <summary>
        ''' Maps a simplified file name (see Key) to the full path of a .ttf file. When several
        ''' files simplify to the same key, the first one found is kept.
        ''' </summary>
        Private ReadOnly dicFiles As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
            ' Searches the user's font folder and common font locations on Linux and macOS, with
            ' all their subfolders. Folders that do not exist are skipped.
            For Each sFolder As String In {Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts", "/Library/Fonts"}
                If String.IsNullOrEmpty(sFolder) OrElse Not Directory.Exists(sFolder) Then Continue For
                For Each sFile As String In Directory.GetFiles(sFolder, "*.ttf", SearchOption.AllDirectories)
                    Dim sKey As String = Key(Path.GetFileNameWithoutExtension(sFile))
                    If Not dicFiles.ContainsKey(sKey) Then dicFiles.Add(sKey, sFile)
                Next
            Next
        End Sub

        ''' <summary>
        ''' Lowercases a name and keeps only its letters and digits, so "DejaVu Sans" and the file
        ''' name "DejaVuSans" both become "dejavusans".
        ''' </summary>
        Private Shared Function Key(ByVal sName As String) As String
            Dim sbKey As New StringBuilder
            For Each cLetter As Char In sName.ToLower
                If System.Char.IsLetterOrDigit(cLetter) Then sbKey.Append(cLetter)
            Next
            Return sbKey.ToString
        End Function

        ''' <summary>
        ''' Tries the requested family first and then fallbacks. For each family, it first looks for
        ''' a styled file, such as "arialbd" for Arial in bold, and then for the family's regular
        ''' file.
        ''' </summary>
        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
            Dim asSuffixes() As String
            If bold AndAlso italic Then
                asSuffixes = {"bolditalic", "boldoblique", "bi", "z"}
            ElseIf bold Then
                asSuffixes = {"bold", "bd", "b"}
            ElseIf italic Then
                asSuffixes = {"italic", "oblique", "i"}
            Else
                asSuffixes = {"", "regular", "book"}
            End If
            ' The family names are simplified with Key, the same way as the file names, so a
            ' family such as "Liberation Sans" matches "LiberationSans.ttf".
            For Each sFamily As String In {Key(familyName), "dejavusans", "liberationsans", "arial"}
                For Each sSuffix As String In asSuffixes
                    If dicFiles.ContainsKey(sFamily & sSuffix) Then
                        Return New PdfSharp.Fonts.FontResolverInfo(dicFiles(sFamily & sSuffix))
                    End If
                Next
                ' When only the regular file exists, it is returned with the requested bold and
                ' italic flags, so PDFsharp simulates the style.
                For Each sSuffix As String In {"", "regular", "book"}
                    If dicFiles.ContainsKey(sFamily & sSuffix) Then
                        Return New PdfSharp.Fonts.FontResolverInfo(dicFiles(sFamily & sSuffix), bold, italic)
                    End If
                Next
            Next
            ' When no candidate family is installed at all, whichever file the dictionary yields
            ' first is used, with simulated style.
            For Each sFile As String In dicFiles.Values
                Return New PdfSharp.Fonts.FontResolverInfo(sFile, bold, italic)
            Next
            ' Nothing is returned only when no .ttf file was found in any of the folders.
            Return Nothing
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
            ' The face name handed back is the file path stored in FontResolverInfo, so the font
            ' is read straight from that file.
            Return File.ReadAllBytes(faceName)
        End Function
    End Class

    ''' <summary>
    ''' Graphics to measure text with: the printer's, or a 100 dpi bitmap's where the platform
    ''' cannot give one (Mono).
    ''' </summary>
    Private Function MeasurementGraphics() As Graphics
        ' When the printer cannot supply measurement graphics, the exception is swallowed and a
        ' bitmap takes its place.
        Try
            Return oDocument.PrinterSettings.CreateMeasurementGraphics()
        Catch
        End Try
        Dim oBitmap As New Bitmap(1, 1)
        oBitmap.SetResolution(100, 100)
        Dim oGraphics As Graphics = Graphics.FromImage(oBitmap)
        ' On a 100 dpi bitmap, one display unit is one pixel, that is 1/100 inch, the same unit
        ' the printer layout uses.
        oGraphics.PageUnit = GraphicsUnit.Display
        Return oGraphics
    End Function

#End Region

#Region "Text, HTML and XML"

    ''' <summary>
    ''' Returns a copy of the current part, because Document is a structure.
    ''' </summary>
    Private Function ActualObject(ByVal eType As PrintType) As Document
        If eType = PrintType.Document Then Return tActualObject
        Return tActualHFObject
    End Function

    ''' <summary>
    ''' Writes the current part as plain text, PrintTextChar characters wide.
    ''' </summary>
    Private Sub Print(ByRef sbDocument As StringBuilder, ByVal eType As PrintType)
        ' Each call writes the part that NewDocumentObject loaded last for eType. Tables use the
        ' rows that PrepareObject built.
        Dim tObject As Document = ActualObject(eType)
        Dim bHF As Boolean = eType <> PrintType.Document
        Select Case tObject.nDocumentType
            Case Document.DocumentType.Text, Document.DocumentType.RTF
                Dim sText As String = CStr(tObject.oData)
                If tObject.nDocumentType = Document.DocumentType.RTF Then
                    ' RTF is turned into plain text by loading it into dfData and reading its
                    ' Text.
                    dfData.Rtf = sText
                    sText = dfData.Text
                End If
                ' Windows, Unix and old Mac line breaks are all normalised to LF before splitting,
                ' so every text line becomes one output line.
                For Each sLine As String In sText.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
                    Select Case ColumnValue(tObject.sColumnAlignments, 0, "l")
                        Case "r"
                            ' Right-aligned lines are padded on the left to PrintTextChar
                            ' characters; longer lines stay as they are.
                            sbDocument.AppendLine(sLine.Trim.PadLeft(PrintTextChar))
                        Case "c"
                            sbDocument.AppendLine(FillCenter(sLine, PrintTextChar).TrimEnd)
                        Case Else
                            sbDocument.AppendLine(sLine)
                    End Select
                Next
            Case Document.DocumentType.SimpleText
                ' SimpleText stays on the current line with a trailing space; the line ends only
                ' at the next NewLine part or block part.
                sbDocument.Append(tObject.oData.ToString.Trim & " ")
            Case Document.DocumentType.CheckBox, Document.DocumentType.RadioButton
                ' Check boxes and radio buttons print the same markers: [x] for checked, [-] for
                ' indeterminate, [ ] for unchecked.
                Select Case CType(CInt(tObject.oData), CheckState)
                    Case CheckState.Checked
                        sbDocument.Append("[x] ")
                    Case CheckState.Indeterminate
                        sbDocument.Append("[-] ")
                    Case Else
                        sbDocument.Append("[ ] ")
                End Select
            Case Document.DocumentType.NewLine
                sbDocument.AppendLine()
            Case Document.DocumentType.Line
                PrintLine(sbDocument)
            Case Document.DocumentType.Array, Document.DocumentType.DataSet, Document.DocumentType.DataGridView
                Dim lstRows As List(Of String()) = If(bHF, lstTableRowsHF, lstTableRows)
                Dim asHeader() As String = If(bHF, asTableHeaderHF, asTableHeader)
                Dim nColumns As Integer = If(asHeader Is Nothing, 0, asHeader.Length)
                For Each asRow As String() In lstRows
                    ' As in PrintTable, the column count is the longest of the header and the
                    ' rows.
                    nColumns = Math.Max(nColumns, asRow.Length)
                Next
                If nColumns = 0 Then Exit Sub
                Dim anWidths() As Single = ColumnWidths(tObject, nColumns, If(bHF, nFactorHF, nFactor))
                Dim nSum As Single = anWidths.Sum
                Dim anChars(nColumns - 1) As Integer
                For nColumn As Integer = 0 To nColumns - 1
                    ' Page widths become character widths in proportion. For example, widths 100
                    ' and 300 with PrintTextChar 80 give 20 and 60 characters. Rounding down keeps
                    ' the total within PrintTextChar, and hidden columns get 0.
                    anChars(nColumn) = If(nSum > 0, CInt(Math.Floor(anWidths(nColumn) * PrintTextChar / nSum)), 0)
                Next
                ' In plain text the header row is printed once at the top of the table, and is
                ' never repeated.
                If asHeader IsNot Nothing Then PrintTextRow(sbDocument, tObject, asHeader, anChars)
                For Each asRow As String() In lstRows
                    PrintTextRow(sbDocument, tObject, asRow, anChars)
                Next
        End Select
    End Sub

    Private Sub PrintTextRow(ByRef sbDocument As StringBuilder, ByRef tObject As Document, ByVal asRow() As String, ByVal anChars() As Integer)
        Dim sbRow As New StringBuilder
        For nColumn As Integer = 0 To anChars.Length - 1
            ' Columns with no characters, whether hidden or too narrow, are left out of the row.
            If anChars(nColumn) <= 0 Then Continue For
            Dim sText As String = ""
            If nColumn < asRow.Length AndAlso asRow(nColumn) IsNot Nothing Then sText = asRow(nColumn).Replace(vbCr, " ").Replace(vbLf, " ")
            Select Case ColumnValue(tObject.sColumnAlignments, nColumn, "l")
                Case "r"
                    ' Right-aligned cells are filled on the left with FillLeft; left-aligned cells
                    ' use FillRight.
                    sbRow.Append(FillLeft(sText, anChars(nColumn)))
                Case "c"
                    sbRow.Append(FillCenter(sText, anChars(nColumn)))
                Case Else
                    sbRow.Append(FillRight(sText, anChars(nColumn)))
            End Select
        Next
        ' Trailing padding of the last columns is removed from each line.
        sbDocument.AppendLine(sbRow.ToString.TrimEnd)
    End Sub

    Private Function HtmlText(ByVal sText As String) As String
        ' Line breaks are turned into <br> only after encoding. CRLF is replaced first, so a
        ' Windows line break gives one <br> and not two.
        Return HTMLConverter.HTMLEncode(If(sText, ""), NetHtmlEncode, 40).Replace(vbCrLf, "<br>").Replace(vbLf, "<br>").Replace(vbCr, "<br>")
    End Function

    Private Shared Function HtmlAlign(ByVal sAlign As String) As String
        Select Case sAlign
            Case "r"
                Return "right"
            Case "c"
                Return "center"
        End Select
        Return "left"
    End Function

    ''' <summary>
    ''' Writes the current part as HTML.
    ''' </summary>
    Private Sub PrintHtml(ByRef sbDocument As StringBuilder, ByVal eType As PrintType)
        Dim tObject As Document = ActualObject(eType)
        Dim bHF As Boolean = eType <> PrintType.Document
        Select Case tObject.nDocumentType
            Case Document.DocumentType.Text, Document.DocumentType.RTF
                Dim sText As String = CStr(tObject.oData)
                If tObject.nDocumentType = Document.DocumentType.RTF Then
                    dfData.Rtf = sText
                    sText = dfData.Text
                End If
                ' Text and RTF parts become one paragraph each, aligned by the first entry of
                ' sColumnAlignments.
                sbDocument.Append("<p style=""text-align:" & HtmlAlign(ColumnValue(tObject.sColumnAlignments, 0, "l")) & """>" & HtmlText(sText) & "</p>")
            Case Document.DocumentType.SimpleText
                sbDocument.Append("<span>" & HtmlText(tObject.oData.ToString) & "</span> ")
            Case Document.DocumentType.CheckBox, Document.DocumentType.RadioButton
                ' The input is disabled, so the HTML shows the state without letting it be
                ' changed; only Checked sets the checked attribute.
                sbDocument.Append("<input type=""" & If(tObject.nDocumentType = Document.DocumentType.CheckBox, "checkbox", "radio") & """ disabled" & If(CInt(tObject.oData) = CheckState.Checked, " checked", "") & "> ")
            Case Document.DocumentType.NewLine
                sbDocument.Append("<br>")
            Case Document.DocumentType.Line
                sbDocument.Append("<hr>")
            Case Document.DocumentType.Image
                Dim oImage As Image = TryCast(tObject.oData, Image)
                If oImage Is Nothing Then Exit Sub
                Using oStream As New MemoryStream
                    oImage.Save(oStream, Imaging.ImageFormat.Png)
                    ' The image is embedded as a base64 PNG data URI, so the HTML needs no
                    ' separate image file.
                    sbDocument.Append("<img alt="""" src=""data:image/png;base64," & Convert.ToBase64String(oStream.ToArray) & """>")
                End Using
            Case Document.DocumentType.Array, Document.DocumentType.DataSet, Document.DocumentType.DataGridView
                Dim lstRows As List(Of String()) = If(bHF, lstTableRowsHF, lstTableRows)
                Dim asHeader() As String = If(bHF, asTableHeaderHF, asTableHeader)
                Dim nColumns As Integer = If(asHeader Is Nothing, 0, asHeader.Length)
                For Each asRow As String() In lstRows
                    nColumns = Math.Max(nColumns, asRow.Length)
                Next
                If nColumns = 0 Then Exit Sub
                SizeHTMLColumns(tObject)
                ' HTML always uses the body factor nFactor, even for header and footer tables,
                ' after SizeHTMLColumns has run for the part.
                Dim anWidths() As Single = ColumnWidths(tObject, nColumns, nFactor)
                Dim nSum As Single = anWidths.Sum
                ' The table spans the full width. Each column's percentage below is its share of
                ' the summed widths.
                sbDocument.AppendLine("<table style=""width:100%;border-collapse:collapse"">")
                If asHeader IsNot Nothing Then PrintHtmlRow(sbDocument, tObject, asHeader, anWidths, nSum, "th")
                For Each asRow As String() In lstRows
                    PrintHtmlRow(sbDocument, tObject, asRow, anWidths, nSum, "td")
                Next
                sbDocument.Append("</table>")
        End Select
    End Sub

    Private Sub PrintHtmlRow(ByRef sbDocument As StringBuilder, ByRef tObject As Document, ByVal asRow() As String, ByVal anWidths() As Single, ByVal nSum As Single, ByVal sTag As String)
        sbDocument.Append("<tr>")
        For nColumn As Integer = 0 To anWidths.Length - 1
            If anWidths(nColumn) <= 0 Then Continue For
            Dim sText As String = If(nColumn < asRow.Length, asRow(nColumn), "")
            ' For example, widths 100 and 300 give 25 % and 75 %. CInt rounds, so the total can
            ' differ slightly from 100.
            Dim sStyle As String = "width:" & CInt(anWidths(nColumn) * 100 / nSum).ToString & "%;text-align:" & HtmlAlign(ColumnValue(tObject.sColumnAlignments, nColumn, "l"))
            If tObject.bBorder Then sStyle &= ";border:1px solid black"
            ' Only bold and italic have CSS equivalents here; underline and "r" add no style.
            Select Case ColumnValue(tObject.sFontStyles, nColumn, "")
                Case "b"
                    sStyle &= ";font-weight:bold"
                Case "i"
                    sStyle &= ";font-style:italic"
            End Select
            sbDocument.Append("<" & sTag & " style=""" & sStyle & """>" & HtmlText(sText) & "</" & sTag & ">")
        Next
        sbDocument.AppendLine("</tr>")
    End Sub

    Private Shared Function XmlName(ByVal sName As String, ByVal sDefault As String) As String
        Dim sbName As New StringBuilder
        ' Of what RemoveKeywords returns, only letters, digits, "_", "-" and "." are kept.
        For Each cLetter As Char In RemoveKeywords(sName)
            If System.Char.IsLetterOrDigit(cLetter) OrElse cLetter = "_"c OrElse cLetter = "-"c OrElse cLetter = "."c Then sbName.Append(cLetter)
        Next
        If sbName.Length = 0 Then Return sDefault
        ' Element names must start with a letter or an underscore, so for example "1Total" becomes
        ' "_1Total". When nothing usable is left, sDefault is used.
        If Not System.Char.IsLetter(sbName(0)) AndAlso sbName(0) <> "_"c Then sbName.Insert(0, "_"c)
        Return sbName.ToString
    End Function

    ''' <summary>
    ''' Writes the current part as XML elements, named after sXmlName or the kind of the part.
    ''' </summary>
    Private Sub PrintXml(ByRef sbDocument As StringBuilder, ByVal eType As PrintType)
        Dim tObject As Document = ActualObject(eType)
        Dim bHF As Boolean = eType <> PrintType.Document
        ' Without sXmlName, the element is named after the kind of the part, for example "DataSet"
        ' or "CheckBox".
        Dim sName As String = XmlName(tObject.sXmlName, tObject.nDocumentType.ToString)
        Select Case tObject.nDocumentType
            Case Document.DocumentType.Text, Document.DocumentType.SimpleText, Document.DocumentType.RTF
                Dim sText As String = CStr(tObject.oData)
                If tObject.nDocumentType = Document.DocumentType.RTF Then
                    dfData.Rtf = sText
                    sText = dfData.Text
                End If
                ' Text, SimpleText and plain RTF text are written as the element's content after
                ' ReplaceKeywords.
                sbDocument.Append("<" & sName & ">" & ReplaceKeywords(sText) & "</" & sName & ">")
            Case Document.DocumentType.CheckBox, Document.DocumentType.RadioButton
                ' The state is written as "true" only for Checked; Indeterminate and Unchecked
                ' both give "false".
                sbDocument.Append("<" & sName & ">" & (CInt(tObject.oData) = CheckState.Checked).ToString.ToLower & "</" & sName & ">")
            Case Document.DocumentType.Array, Document.DocumentType.DataSet, Document.DocumentType.DataGridView
                Dim lstRows As List(Of String()) = If(bHF, lstTableRowsHF, lstTableRows)
                ' The header is rebuilt here instead of reusing asTableHeader, so header and
                ' footer tables get their own column names too.
                Dim asHeader() As String = TableHeader(tObject)
                If asHeader Is Nothing Then
                    ' When the part asks for no header, a copy with bHeader set supplies the
                    ' column names; the copy leaves tObject unchanged.
                    Dim tNamed As Document = tObject
                    tNamed.bHeader = True
                    asHeader = TableHeader(tNamed)
                End If
                sbDocument.AppendLine("<" & sName & ">")
                For Each asRow As String() In lstRows
                    sbDocument.Append("<Row>")
                    For nColumn As Integer = 0 To asRow.Length - 1
                        ' Hidden columns are left out of the XML, exactly as on paper.
                        If Not ColumnVisible(tObject, nColumn) Then Continue For
                        Dim sColumn As String = "Column" & nColumn.ToString
                        ' Column elements are named after the header text through XmlName; where
                        ' there is no header text, the name is Column plus the zero-based index,
                        ' such as Column0.
                        If asHeader IsNot Nothing AndAlso nColumn < asHeader.Length Then sColumn = XmlName(asHeader(nColumn), sColumn)
                        sbDocument.Append("<" & sColumn & ">" & ReplaceKeywords(asRow(nColumn)) & "</" & sColumn & ">")
                    Next
                    sbDocument.AppendLine("</Row>")
                Next
                sbDocument.Append("</" & sName & ">")
        End Select
    End Sub

#End Region

End Class
