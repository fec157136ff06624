Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Xml.Linq
Imports ClosedXML.Excel
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Writes tables as spreadsheet files: .xlsx through ClosedXML, .ods as an OpenDocument package
''' built from the parts in OdsRes. Each table becomes one sheet, named after its TableName.
''' </summary>
Public Class ODF

    ''' <summary>
    ''' These namespaces qualify every element and attribute added to content.xml, so they must
    ''' match those the OdsRes template itself uses.
    ''' </summary>
    Private Shared ReadOnly nsOffice As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:office:1.0"
    Private Shared ReadOnly nsTable As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:table:1.0"
    Private Shared ReadOnly nsText As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:text:1.0"

    ''' <summary>
    ''' Writes the tables to an .xlsx file, one sheet each; the column names form the first row.
    ''' </summary>
    Public Sub WriteXlsx(ByVal sFileName As String, ByVal ParamArray atTables() As DataTable)
        WriteXlsx(sFileName, True, atTables)
    End Sub

    ''' <summary>
    ''' SheetName keeps each sheet name within 31 characters and unique among the sheets added so
    ''' far. Missing values leave their cells blank. Other values are written typed, so numbers,
    ''' dates and booleans stay usable as such in the spreadsheet.
    ''' </summary>
    Public Sub WriteXlsx(ByVal sFileName As String, ByVal bHeader As Boolean, ByVal ParamArray atTables() As DataTable)
        Using oWorkbook As New XLWorkbook()
            For Each oTable As DataTable In atTables
                ' The list of existing names is rebuilt for each table. Two tables both named
                ' "Orders" therefore become sheets "Orders" and "Orders 2".
                Dim oSheet As IXLWorksheet = oWorkbook.Worksheets.Add(SheetName(oTable.TableName, oWorkbook.Worksheets.Select(Function(o) o.Name).ToList, 31))
                Dim nRow As Integer = 1
                If bHeader Then
                    For nColumn As Integer = 0 To oTable.Columns.Count - 1
                        ' DataColumn.Caption falls back to ColumnName when no caption is set, so
                        ' the header shows one or the other.
                        oSheet.Cell(nRow, nColumn + 1).Value = oTable.Columns(nColumn).Caption
                    Next
                    nRow += 1
                End If
                For Each oDataRow As DataRow In oTable.Rows
                    For nColumn As Integer = 0 To oTable.Columns.Count - 1
                        Dim oValue As Object = oDataRow(nColumn)
                        Dim oCell As IXLCell = oSheet.Cell(nRow, nColumn + 1)
                        If oValue Is Nothing OrElse oValue Is DBNull.Value Then
                            ' This skips to the next column, leaving the cell empty rather than
                            ' writing an empty string.
                            Continue For
                        ElseIf IsNumber(oValue) Then
                            ' Every numeric type accepted by IsNumber is stored as a Double.
                            oCell.Value = Convert.ToDouble(oValue, CultureInfo.InvariantCulture)
                        ElseIf TypeOf oValue Is Date Then
                            oCell.Value = CDate(oValue)
                        ElseIf TypeOf oValue Is Boolean Then
                            oCell.Value = CBool(oValue)
                        Else
                            oCell.Value = oValue.ToString
                        End If
                    Next
                    nRow += 1
                Next
            Next
            ' With no tables passed, a blank "Table" sheet is added so the saved workbook still
            ' has one sheet.
            If oWorkbook.Worksheets.Count = 0 Then oWorkbook.Worksheets.Add("Table")
            oWorkbook.SaveAs(sFileName)
        End Using
    End Sub

    ''' <summary>
    ''' Writes the tables to an .ods file, one sheet each; the column names form the first row.
    ''' </summary>
    Public Sub WriteOds(ByVal sFileName As String, ByVal ParamArray atTables() As DataTable)
        WriteOds(sFileName, True, atTables)
    End Sub

    ''' <summary>
    ''' The template's content.xml gets one table:table per DataTable, appended under
    ''' office:spreadsheet. The other package parts are copied from OdsRes unchanged. Sheet names
    ''' here have no length cap (0), only the character and uniqueness rules.
    ''' </summary>
    Public Sub WriteOds(ByVal sFileName As String, ByVal bHeader As Boolean, ByVal ParamArray atTables() As DataTable)
        Dim oContent As XDocument = XDocument.Parse(OdsRes.content_xml)
        ' The template must contain an office:spreadsheet element, or First throws before any file
        ' is created.
        Dim oSpreadsheet As XElement = oContent.Descendants(nsOffice + "spreadsheet").First
        Dim lstNames As New List(Of String)
        For Each oTable As DataTable In atTables
            Dim sName As String = SheetName(oTable.TableName, lstNames, 0)
            lstNames.Add(sName)
            Dim oSheet As New XElement(nsTable + "table", New XAttribute(nsTable + "name", sName))
            ' A single column element repeated once per column declares the sheet's width.
            ' Math.Max keeps the count at least 1 for a table without columns.
            oSheet.Add(New XElement(nsTable + "table-column", New XAttribute(nsTable + "number-columns-repeated", Math.Max(oTable.Columns.Count, 1))))
            If bHeader Then
                Dim oRow As New XElement(nsTable + "table-row")
                For nColumn As Integer = 0 To oTable.Columns.Count - 1
                    oRow.Add(OdsCell(oTable.Columns(nColumn).Caption))
                Next
                oSheet.Add(oRow)
            End If
            For Each oDataRow As DataRow In oTable.Rows
                Dim oRow As New XElement(nsTable + "table-row")
                For nColumn As Integer = 0 To oTable.Columns.Count - 1
                    oRow.Add(OdsCell(oDataRow(nColumn)))
                Next
                oSheet.Add(oRow)
            Next
            ' With no header and no data rows, one empty row with one cell is added, so no table
            ' element is left without rows.
            If oSheet.Elements(nsTable + "table-row").Count = 0 Then oSheet.Add(New XElement(nsTable + "table-row", New XElement(nsTable + "table-cell")))
            oSpreadsheet.Add(oSheet)
        Next

        Using oStream As New FileStream(sFileName, FileMode.Create, FileAccess.Write), oZip As New ZipOutputStream(oStream)
            ' Zip64 is turned off, so the entries carry no Zip64 extra fields and stay in plain
            ' ZIP form.
            oZip.UseZip64 = UseZip64.Off
            ' The mimetype comes first and uncompressed, so that readers can identify the package.
            WriteZipEntry(oZip, "mimetype", OdsRes.mimetype, CompressionMethod.Stored)
            ' XDocument.ToString leaves out the XML declaration, so it is prepended here. This
            ' requires the template to have a declaration.
            WriteZipEntry(oZip, "content.xml", oContent.Declaration.ToString & oContent.ToString(System.Xml.Linq.SaveOptions.DisableFormatting), CompressionMethod.Deflated)
            WriteZipEntry(oZip, "styles.xml", OdsRes.styles_xml, CompressionMethod.Deflated)
            WriteZipEntry(oZip, "meta.xml", OdsRes.meta_xml, CompressionMethod.Deflated)
            WriteZipEntry(oZip, "settings.xml", OdsRes.settings_xml, CompressionMethod.Deflated)
            WriteZipEntry(oZip, "manifest.rdf", OdsRes.manifest_rdf, CompressionMethod.Deflated)
            WriteZipEntry(oZip, "Configurations2/accelerator/current.xml", OdsRes.Configurations2_accelerator_current_xml, CompressionMethod.Deflated)
            WriteZipEntry(oZip, "META-INF/manifest.xml", OdsRes.META_INF_manifest_xml, CompressionMethod.Deflated)
            oZip.Finish()
        End Using
    End Sub

    Private Shared Sub WriteZipEntry(ByVal oZip As ZipOutputStream, ByVal sName As String, ByVal sText As String, ByVal eMethod As CompressionMethod)
        ' The text is encoded as UTF-8 without a byte order mark. A Nothing text gives an empty
        ' entry.
        Dim abData() As Byte = New UTF8Encoding(False).GetBytes(If(sText, ""))
        Dim oEntry As New ZipEntry(sName)
        oEntry.CompressionMethod = eMethod
        oEntry.DateTime = Date.Now
        ' For uncompressed entries, the size and CRC are set before PutNextEntry. The local header
        ' then carries the final values instead of relying on a trailing data descriptor.
        If eMethod = CompressionMethod.Stored Then
            Dim oCrc As New ICSharpCode.SharpZipLib.Checksum.Crc32()
            oCrc.Update(abData)
            oEntry.Size = abData.Length
            oEntry.CompressedSize = abData.Length
            oEntry.Crc = oCrc.Value
        End If
        oZip.PutNextEntry(oEntry)
        oZip.Write(abData, 0, abData.Length)
        oZip.CloseEntry()
    End Sub

    ''' <summary>
    ''' The cell gets a value-type attribute plus a typed value attribute where one applies. Its
    ''' displayed text is always added as text:p paragraphs, one per line. For example, "a" &amp;
    ''' vbCrLf &amp; "b" yields two paragraphs, "a" and "b".
    ''' </summary>
    Private Shared Function OdsCell(ByVal oValue As Object) As XElement
        Dim oCell As New XElement(nsTable + "table-cell")
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return oCell
        If IsNumber(oValue) Then
            ' "R" with the invariant culture gives a '.' separator and digits that parse back to
            ' the same Double. For example, 1.5 is written as "1.5", never "1,5".
            Dim sValue As String = Convert.ToDouble(oValue, CultureInfo.InvariantCulture).ToString("R", CultureInfo.InvariantCulture)
            oCell.Add(New XAttribute(nsOffice + "value-type", "float"), New XAttribute(nsOffice + "value", sValue))
        ElseIf TypeOf oValue Is Date Then
            ' The date is written without a time zone and to whole seconds, so fractions of a
            ' second are dropped.
            oCell.Add(New XAttribute(nsOffice + "value-type", "date"), New XAttribute(nsOffice + "date-value", CDate(oValue).ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)))
        ElseIf TypeOf oValue Is Boolean Then
            ' Boolean.ToString gives "True" or "False". These are lowercased to the "true" or
            ' "false" the attribute uses.
            oCell.Add(New XAttribute(nsOffice + "value-type", "boolean"), New XAttribute(nsOffice + "boolean-value", CBool(oValue).ToString.ToLower))
        Else
            oCell.Add(New XAttribute(nsOffice + "value-type", "string"))
        End If
        ' Only CRLF is folded to LF before splitting, so a lone CR stays inside its paragraph.
        For Each sLine As String In oValue.ToString.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
            oCell.Add(New XElement(nsText + "p", sLine))
        Next
        Return oCell
    End Function

    Private Shared Function IsNumber(ByVal oValue As Object) As Boolean
        ' Only these seven types count as numbers. UInteger, ULong, UShort and SByte values fall
        ' through to the string branch.
        Return TypeOf oValue Is Double OrElse TypeOf oValue Is Single OrElse TypeOf oValue Is Decimal OrElse TypeOf oValue Is Integer _
            OrElse TypeOf oValue Is Long OrElse TypeOf oValue Is Short OrElse TypeOf oValue Is Byte
    End Function

    ''' <summary>
    ''' A sheet name without the characters spreadsheets refuse, at most nMaxLength long (0: any
    ''' length), made unique against lstNames by a number.
    ''' </summary>
    Friend Shared Function SheetName(ByVal sName As String, ByVal lstNames As List(Of String), ByVal nMaxLength As Integer) As String
        ' Nothing is treated as an empty name, which then becomes "Table" below.
        Dim sClean As String = If(sName, "")
        For Each sChar As String In {"[", "]", ":", "*", "?", "/", "\", "'"}
            sClean = sClean.Replace(sChar, "")
        Next
        sClean = sClean.Trim
        If sClean = "" Then sClean = "Table"
        ' Truncation happens before the uniqueness check, so names that differ only after the cap
        ' collide and get numbered.
        If nMaxLength > 0 AndAlso sClean.Length > nMaxLength Then sClean = sClean.Substring(0, nMaxLength)
        Dim sResult As String = sClean
        Dim nNumber As Integer = 2
        ' The check ignores case, so "orders" clashes with an existing "Orders".
        While lstNames.Any(Function(s) String.Equals(s, sResult, StringComparison.OrdinalIgnoreCase))
            Dim sSuffix As String = " " & nNumber.ToString
            ' Each suffix goes onto the cleaned base, not onto the previous attempt, giving "Name
            ' 2", "Name 3" and so on. With a 31-character cap and a 31-character name already
            ' taken, the base is cut to 29 characters so that base plus " 2" is 31.
            sResult = If(nMaxLength > 0 AndAlso sClean.Length + sSuffix.Length > nMaxLength, sClean.Substring(0, nMaxLength - sSuffix.Length), sClean) & sSuffix
            nNumber += 1
        End While
        Return sResult
    End Function

End Class
