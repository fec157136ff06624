Imports System.IO

Partial Public Class WadCase
    Inherits System.Windows.Forms.UserControl

#Region "Print"

    ''' <summary>
    ''' Test protocol: for each test block of the case (tblBlock) its substances with the reaction
    ''' of every reading time, then the reactions, vehicles and reading comments that occur.
    ''' bKis False gives the document to the user (rbPrintText: a file, else the printer), True
    ''' writes it to the KIS output folders and hands it to the KIS interface.
    ''' </summary>
    Public Sub PrintProtocol(ByVal bKis As Boolean)
        ' Each block call to GetTestblockReaction adds to nCountAll, dicVehicle, dicReaction and
        ' lstComment, so these are created once here and printed only after the last block table.
        ' sText is only a required ByRef target: each call overwrites it, and nothing in this
        ' method prints it.
        Using oPrint As DocumentPrinting = NewCasePrint(oLanguage.CT("Testprotokoll"))
            Dim nCountAll As Integer = 0
            Dim dicVehicle As New Dictionary(Of String, String)
            Dim dicReaction As New Dictionary(Of String, String)
            Dim lstComment As New List(Of String)
            Dim sText As String = ""
            GetCaseHeader(oPrint)
            For Each oRow As DataGridViewRow In tblBlock.Rows
                AddBlockTitle(oPrint, oRow)
                ' Cell 0 holds the block number that GetTestblockReaction splits at 900, and cell
                ' 5 holds the id used to look up reading times and reactions. The title goes in
                ' just before its table, so each block prints as a title followed by its table.
                AddBlockTable(oPrint, GetTestblockReaction(CInt(oRow.Cells(0).Value), oRow.Cells(5).Value.ToString, Date2ISODate(GetBlockDate(oRow)), nCountAll, dicVehicle, dicReaction, lstComment, sText))
            Next
            ' This is the sum of rows over all blocks, less one for each substance marked "n.t."
            ' at its first reading.
            AddText(oPrint, " " & Environment.NewLine & oLanguage.CT("Anzahl getesteter Substanzen") & ": " & nCountAll.ToString)
            ' AddLegend prints nothing for an empty dictionary, so a protocol without reactions or
            ' vehicles simply has no legend line for them.
            AddLegend(oPrint, oLanguage.CT("Reaktionen"), dicReaction)
            AddLegend(oPrint, oLanguage.CT("Vehikel"), dicVehicle)
            For Each sComment As String In lstComment
                ' Entries have the form "comment|column name", so the last part is the label and
                ' part 0 is the text. For example, "redness|D3" prints "D3: redness". If a comment
                ' contains '|', only the text before the first '|' is printed.
                Dim asComment() As String = sComment.Split("|"c)
                AddText(oPrint, asComment(asComment.Length - 1) & ": " & asComment(0))
            Next
            ' With bFindings False, SendKisDocument uses only folders whose format kind is 0
            ' (protocol) or 2 (both).
            OutputCasePrint(oPrint, bKis, False)
        End Using
    End Sub

    ''' <summary>
    ''' Findings: the findings text of the case, the relevance of the positive reactions, their
    ''' count and the plain text of the case.
    ''' </summary>
    Public Sub PrintFindings(ByVal bKis As Boolean)
        ' The findings use the same header and output path as the protocol. Passing True to
        ' OutputCasePrint routes it to KIS folders of kind 1 or 2.
        Using oPrint As DocumentPrinting = NewCasePrint(oLanguage.CT("Befundprotokoll"))
            GetCaseHeader(oPrint)
            AddText(oPrint, FindingsTextData())
            AddText(oPrint, " " & Environment.NewLine & oLanguage.CT("Anzahl positiver Reaktionen") & ": " & CountReact(True).ToString)
            AddRelevanceTable(oPrint, GetRelevance(True, False, SortPrinting()))
            AddText(oPrint, GetFeetext())
            OutputCasePrint(oPrint, bKis, True)
        End Using
    End Sub

    ''' <summary>
    ''' Test sheet: the substances of each test block of the case with empty reading columns.
    ''' </summary>
    Public Sub PrintTest()
        Using oPrint As DocumentPrinting = NewCasePrint(oLanguage.CT("Testprotokoll Formular"))
            PopulateTime()
            GetCaseHeader(oPrint)
            For Each oRow As DataGridViewRow In tblBlock.Rows
                AddBlockTitle(oPrint, oRow)
                ' GetTestblock takes no block id. Its reading columns are the six default time
                ' slots, not the block's recorded times.
                AddBlockTable(oPrint, GetTestblock(CInt(oRow.Cells(0).Value), Date2ISODate(GetBlockDate(oRow))))
            Next
            ' The test sheet and the relevance list always pass bKis False, so neither is ever
            ' written to a KIS folder.
            OutputCasePrint(oPrint, False, False)
        End Using
    End Sub

    ''' <summary>
    ''' Relevance list: every positive reaction of the case with its relevance, contact and
    ''' description.
    ''' </summary>
    Public Sub PrintRelevance()
        Using oPrint As DocumentPrinting = NewCasePrint(oLanguage.CT("Relevanz"))
            GetCaseHeader(oPrint)
            AddRelevanceTable(oPrint, GetRelevance(False, True, SortPrinting()))
            OutputCasePrint(oPrint, False, False)
        End Using
    End Sub

    ''' <summary>
    ''' Each print document is built here from the same options. Preview defaults to on when
    ''' PreviewPages is absent. A present value must convert with CBool, or the call throws before
    ''' anything is printed.
    ''' </summary>
    Private Function NewCasePrint(ByVal sDocumentName As String) As DocumentPrinting
        Dim oPrint As New DocumentPrinting(nStyle)
        If Options.ContainsKey("PreviewPages") Then
            oPrint.Preview = CBool(Options("PreviewPages"))
        Else
            oPrint.Preview = True
        End If
        oPrint.PreviewWindowState = FormWindowState.Maximized
        oPrint.DocumentName = sDocumentName
        oPrint.PrintDocumentName = True
        oPrint.PrintPageNumber = True
        oPrint.PrintPrintingDate = True
        oPrint.PrintBorder = False
        oPrint.BaseFont = New Font(Me.Font.FontFamily, 8.25F)
        ' The simple page number replaces the normal one only when the option exists and is True.
        If Options.ContainsKey("PrintSimplePageNumber") AndAlso CBool(Options("PrintSimplePageNumber")) = True Then
            oPrint.PrintPageNumber = False
            oPrint.PrintSimplePageNumber = True
        End If
        Return oPrint
    End Function

    ''' <summary>
    ''' A missing SortPrinting option counts as False.
    ''' </summary>
    Private Function SortPrinting() As Boolean
        Return Options.ContainsKey("SortPrinting") AndAlso CBool(Options("SortPrinting"))
    End Function

    ''' <summary>The block is read as valid on its test date, else on the consultation date.</summary>
    Private Function GetBlockDate(ByVal oRow As DataGridViewRow) As Date
        ' An empty, DBNull or unreadable cell 3 makes CDate throw, so such blocks use the
        ' consultation date from dtpConsultation.
        Try
            Return CDate(oRow.Cells(3).Value)
        Catch
            Return dtpConsultation.Value
        End Try
    End Function

    ''' <summary>
    ''' Null, empty or whitespace-only text adds nothing. Only the type, data and alignment of the
    ''' shared tDocument are set here. Its other settings keep whatever the previous Add call left.
    ''' </summary>
    Private Sub AddText(ByVal oPrint As DocumentPrinting, ByVal sText As String)
        If String.IsNullOrWhiteSpace(sText) Then Exit Sub
        oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
        oPrint.tDocument.oData = sText
        oPrint.tDocument.sColumnAlignments = "l"
        oPrint.AddDocument(oPrint.tDocument)
    End Sub

    Private Sub AddBlockTitle(ByVal oPrint As DocumentPrinting, ByVal oRow As DataGridViewRow)
        AddText(oPrint, " ")
        oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
        ' Two bold cells in a 70/30 split, with no border. The first joins grid cells 0, 1 and 2,
        ' and the second shows the date chosen by GetBlockDate.
        oPrint.tDocument.oData = New String() {oRow.Cells(0).Value.ToString & " " & oRow.Cells(1).Value.ToString & "        " & oRow.Cells(2).Value.ToString,
                                                oLanguage.CT("Testdatum") & " " & GetBlockDate(oRow).ToShortDateString}
        oPrint.tDocument.sColumnAlignments = "l,l"
        oPrint.tDocument.sColumnVisibles = "v,v"
        oPrint.tDocument.sFontStyles = "b,b"
        oPrint.tDocument.sColumnWidths = "70,30"
        oPrint.tDocument.bBorder = False
        oPrint.AddDocument(oPrint.tDocument)
    End Sub

    ''' <summary>
    ''' The columns of GetTestblock / GetTestblockReaction: position, substance, concentration,
    ''' concentration as stored (hidden), vehicle, [vehicle text (hidden),] reading times.
    ''' </summary>
    Private Sub AddBlockTable(ByVal oPrint As DocumentPrinting, ByVal dsBlock As DataSet)
        ' Only GetTestblockReaction selects vehicle_def. That query's hidden sixth column
        ' therefore moves the first reading column from 5 to 6. For example, GetTestblock's result
        ' of 5 fixed plus 6 reading columns gets widths "3,30,8,0,5" followed by six ",8".
        ' GetTestblockReaction with three times gets "3,30,8,0,5,0" followed by three ",8".
        Dim bVehicleText As Boolean = dsBlock.Tables.Count > 0 AndAlso dsBlock.Tables(0).Columns.Contains("vehicle_def")
        oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataSet
        oPrint.tDocument.oData = dsBlock
        oPrint.tDocument.sColumnAlignments = "r,l,r,r,l,l,c"
        oPrint.tDocument.sColumnVisibles = If(bVehicleText, "v,v,v,h,v,h,v", "v,v,v,h,v,v")
        oPrint.tDocument.sColumnWidths = If(bVehicleText, "3,30,8,0,5,0", "3,30,8,0,5")
        oPrint.tDocument.sFontStyles = "r"
        ' Headers are given only for the visible fixed columns 0, 1, 2 and 4. Each reading column
        ' takes its SQL alias as its header in the loop below.
        oPrint.tDocument.dicColumnHeaderNames = New Dictionary(Of Integer, String) From {
            {0, oLanguage.CT("Po")}, {1, oLanguage.CT("Substanz")}, {2, oLanguage.CT("Konz")}, {4, oLanguage.CT("Veh")}}
        If dsBlock.Tables.Count > 0 Then
            For nColumn As Integer = If(bVehicleText, 6, 5) To dsBlock.Tables(0).Columns.Count - 1
                oPrint.tDocument.dicColumnHeaderNames.Add(nColumn, dsBlock.Tables(0).Columns(nColumn).ColumnName)
                oPrint.tDocument.sColumnWidths &= ",8"
            Next
        End If
        ' These long-name settings and the header names are cleared after AddDocument, so later
        ' text and legend entries on the shared tDocument don't inherit them.
        oPrint.tDocument.bLongNameSubFooter = True
        oPrint.tDocument.nLongNameColumn = 1
        oPrint.tDocument.bHeader = True
        oPrint.tDocument.bBorder = True
        oPrint.AddDocument(oPrint.tDocument)
        oPrint.tDocument.bLongNameSubFooter = False
        oPrint.tDocument.dicColumnHeaderNames = Nothing
    End Sub

    ''' <summary>Columns of GetRelevance: 0 substance, 1 test type, 2 relevance, 4 contact, 10 description.</summary>
    Private Sub AddRelevanceTable(ByVal oPrint As DocumentPrinting, ByVal dsRelevance As DataSet)
        ' A Nothing or table-less result prints nothing. AcceptChanges commits pending edits: rows
        ' marked deleted are removed, and the others become Unchanged before printing.
        If dsRelevance Is Nothing OrElse dsRelevance.Tables.Count = 0 Then Exit Sub
        dsRelevance.AcceptChanges()
        AddText(oPrint, " ")
        oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataSet
        oPrint.tDocument.oData = dsRelevance
        oPrint.tDocument.sColumnAlignments = "l"
        ' There are twelve entries, and only columns 0, 1, 2, 4 and 10 are visible. These match
        ' the header names below, and the hidden columns get width 0.
        oPrint.tDocument.sColumnVisibles = "v,v,v,h,v,h,h,h,h,h,v,h"
        oPrint.tDocument.sColumnWidths = "25,15,20,0,15,0,0,0,0,0,25,0"
        oPrint.tDocument.sFontStyles = "r"
        oPrint.tDocument.dicColumnHeaderNames = New Dictionary(Of Integer, String) From {
            {0, oLanguage.CT("Substanz")}, {1, oLanguage.CT("Testart")}, {2, oLanguage.CT("Relevanz")}, {4, oLanguage.CT("Kontakt")}, {10, oLanguage.CT("Beschreibung")}}
        oPrint.tDocument.bHeader = True
        oPrint.tDocument.bBorder = True
        oPrint.AddDocument(oPrint.tDocument)
        oPrint.tDocument.dicColumnHeaderNames = Nothing
    End Sub

    ''' <summary>
    ''' For example, {"+":"weak", "++":"strong"} gives the translated title followed by ":  + = weak
    ''' ++ = strong" on one line.
    ''' </summary>
    Private Sub AddLegend(ByVal oPrint As DocumentPrinting, ByVal sTitle As String, ByVal dicLegend As Dictionary(Of String, String))
        If dicLegend.Count = 0 Then Exit Sub
        Dim sText As String = sTitle & ":"
        For Each oItem As KeyValuePair(Of String, String) In dicLegend
            sText &= "  " & oItem.Key & " = " & oItem.Value
        Next
        AddText(oPrint, sText)
    End Sub

    ''' <summary>
    ''' bKis: into each KIS output folder whose format takes this document, in the format of the
    ''' option KisSystem, then to the KIS interface. Else a file the user names (rbPrintText) or
    ''' the printer.
    ''' </summary>
    Private Sub OutputCasePrint(ByVal oPrint As DocumentPrinting, ByVal bKis As Boolean, ByVal bFindings As Boolean)
        ' bKis takes precedence: the KIS path shows no dialog and doesn't print, whatever
        ' rbPrintText says.
        If bKis Then
            SendKisDocument(oPrint, bFindings)
        ElseIf rbPrintText.Checked Then
            Using oSave As New SaveFileDialog
                ' The dialog starts in the TextFileName option folder if that option is set.
                ' Otherwise it uses the error log path if one is set, and otherwise the base
                ' directory.
                If Options.ContainsKey("TextFileName") Then
                    oSave.InitialDirectory = Options("TextFileName").ToString.Trim
                ElseIf Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                    oSave.InitialDirectory = tConnection.sErrorLogPath
                Else
                    oSave.InitialDirectory = Directorys.GetBaseDirectory
                End If
                ' For example, document "Relevanz" in case 1234 suggests "Relevanz_1234".
                ' Characters invalid in file names become "_".
                oSave.FileName = RemoveInvalidFileNameChars(oPrint.DocumentName & "_" & sActualCase, "_")
                oSave.Filter = oLanguage.CT("PDF-Datei") & " (*.pdf)|*.pdf|" & oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & oLanguage.CT("XML-Datei") & " (*.xml)|*.xml|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
                If oSave.ShowDialog = DialogResult.OK Then
                    ' The chosen extension alone decides the format: .pdf gives PDF, .xml gives
                    ' XSD XML, and anything else, including .txt or no extension, gives text.
                    ' Cancelling writes and opens nothing.
                    Select Case Files.GetFileExtension(oSave.FileName).ToLower
                        Case ".pdf"
                            oPrint.PrintToPdf(oSave.FileName)
                        Case ".xml"
                            oPrint.PrintToXsdXml(oSave.FileName)
                        Case Else
                            oPrint.PrintToText(oSave.FileName)
                    End Select
                    OpenEditor(oSave.FileName)
                End If
            End Using
        Else
            oPrint.Print()
        End If
    End Sub

    ''' <summary>
    ''' KisOutput..KisOutput4 are the folders, KisOutputFormat..4 what each takes: 0 protocol,
    ''' 1 findings, 2 both; 3-5 the same for cases of type 4 only, 6-8 for type 1 only; 9 nothing.
    ''' KisSystem: 0 none, 1 PDF, 2 XML, 3 text, 4 CSV (text), 6 HTML, 8 PDF and XML.
    ''' </summary>
    Private Sub SendKisDocument(ByVal oPrint As DocumentPrinting, ByVal bFindings As Boolean)
        Dim nSystem As Integer = 0
        ' Integer.TryParse leaves nSystem at 0 on an unreadable value. A missing, unreadable or 0
        ' KisSystem therefore writes no file and sends nothing.
        If Options.ContainsKey("KisSystem") Then Integer.TryParse(Options("KisSystem").ToString, nSystem)
        If nSystem = 0 Then Exit Sub
        ' An empty result from CreateKisFilename falls back to the case id. The document name is
        ' then appended, for example "1234_Befundprotokoll".
        Dim sName As String = CreateKisFilename()
        If String.IsNullOrWhiteSpace(sName) Then sName = sActualCase
        sName = RemoveInvalidFileNameChars(sName & "_" & oPrint.DocumentName, "_")
        For nFolder As Integer = 1 To 4
            ' Folder 1 uses the bare keys KisOutput and KisOutputFormat, and folders 2 to 4 append
            ' their number. A missing or blank folder is skipped.
            Dim sSuffix As String = If(nFolder = 1, "", nFolder.ToString)
            If Not Options.ContainsKey("KisOutput" & sSuffix) OrElse String.IsNullOrWhiteSpace(Options("KisOutput" & sSuffix).ToString) Then Continue For
            Dim nFormat As Integer = If(nFolder = 1, 2, 9)
            ' Folder 1 defaults to format 2 and the others to 9. A present but unreadable value
            ' makes TryParse set 0, which means protocol only for all cases.
            If Options.ContainsKey("KisOutputFormat" & sSuffix) Then Integer.TryParse(Options("KisOutputFormat" & sSuffix).ToString, nFormat)
            Dim nGroup As Integer = nFormat \ 3
            Dim nKind As Integer = nFormat Mod 3
            ' For example, format 4 gives group 1 and kind 1: findings only, and only when rbTyp4
            ' is checked. Format 9 or higher gives group 3 or more, which matches no group. A
            ' negative format gives a negative kind, so it is always skipped.
            If Not (nGroup = 0 OrElse (nGroup = 1 AndAlso rbTyp4.Checked) OrElse (nGroup = 2 AndAlso rbTyp1.Checked)) Then Continue For
            If Not (nKind = 2 OrElse nKind = If(bFindings, 1, 0)) Then Continue For
            Dim sFolder As String = Options("KisOutput" & sSuffix).ToString.Trim
            Dim lstFormats As New List(Of String)
            ' KisSystem values not listed, such as 5 or 7, leave lstFormats empty, so the folder
            ' gets no file and no send.
            Select Case nSystem
                Case 1 : lstFormats.Add("pdf")
                Case 2 : lstFormats.Add("xml")
                Case 3 : lstFormats.Add("txt")
                Case 4 : lstFormats.Add(If(Options.ContainsKey("CsvExtension"), Options("CsvExtension").ToString, "csv"))
                Case 6 : lstFormats.Add("html")
                Case 8 : lstFormats.AddRange({"pdf", "xml"})
            End Select
            For Each sFormat As String In lstFormats
                Dim sFile As String = Path.Combine(sFolder, sName & "." & sFormat)
                Select Case sFormat
                    Case "pdf" : oPrint.PrintToPdf(sFile)
                    Case "xml" : oPrint.PrintToXml(sFile)
                    Case "html" : oPrint.PrintToHtml(sFile)
                    Case Else : oPrint.PrintToText(sFile)
                End Select
                ' Both export records get the same values, taken from Date2ISODate with every '-'
                ' removed. KisExport.Send runs once per written file, so KisSystem 8 sends twice
                ' for each matching folder.
                tExportData.datecurrent = Date2ISODate(Date.Now).Replace("-", "")
                tExportData.documentname = sFile
                tExportData.documentformat = sFormat
                tExportData.documenttype = oPrint.DocumentName
                tExportData2.datecurrent = tExportData.datecurrent
                tExportData2.documentname = sFile
                tExportData2.documentformat = sFormat
                tExportData2.documenttype = oPrint.DocumentName
                KisExport.Send(tExportData, tExportData2)
            Next
        Next
    End Sub

#End Region

End Class
