' Sends the document's content to a printer, a PDF, plain text, HTML, XML, XML with an inline
' schema, or an office spreadsheet. The printer and PDF paths drive oDocument through its print
' events; when full page numbering is on, a first pass under a PreviewPrintController counts the
' pages, and the next BeginPrint reads that count as nMaxPage. The text, HTML, XML and DataSet
' paths do not use the print events. They reset nActualHFObject and nActualObject to 0 and call
' NewDocumentObject for the header, document and footer objects until each index becomes -1,
' passing each object to a writer for that format. oTimerFullPrinting times a whole call and
' oTimer times its parts; the results are kept in fields that the Get accessors return.
#Region "Imports"

Imports System.IO
Imports System.Text
Imports System.Drawing.Printing

Imports PdfSharp.Pdf

#End Region

Partial Public Class DocumentPrinting
    Implements IDisposable

#Region "Class variables"

#End Region

#Region "Events"

#End Region

#Region "Print methods"

    ''' <summary>
    ''' Print the content to the printer
    ''' </summary>
    Public Sub Print()
        ' oTimerFullPrinting covers the whole call, but it is paused before the preview or print
        ' dialog opens, so time the user spends in a dialog is not counted.
        If MeasurePrintTime = True Then
            oTimerFullPrinting.Start()
        End If

        ' HighQuality is saved and turned off for the page-counting pass, then restored after that
        ' pass, before the real output.
        Dim bTempHighQuality As Boolean = HighQuality
        ' PrintToPdf leaves bPdf True, so it is cleared here and this run is not treated as PDF
        ' output.
        bPdf = False
        oDocument.DefaultPageSettings.PrinterSettings = New PrinterSettings
        ' The controller is swapped for a PreviewPrintController so that the counting pass renders
        ' pages in memory instead of sending a job to the printer; the saved controller is put
        ' back after the counting pass.
        Dim tempController As PrintController
        tempController = oDocument.PrintController
        oDocument.PrintController = New PreviewPrintController
        HighQuality = False
        If MeasurePrintTime = True Then
            oTimer.Start()
        End If

        ' If print preview then count the number of pages
        If Preview = True OrElse (PrintPageNumber = True AndAlso PrintSimplePageNumber = False) Then
            ' For a preview or a page count, a named alternate printer wins when
            ' PreferAlternatePrinter is set; otherwise the default printer is filled in only when
            ' no printer name is set yet.
            If PreferAlternatePrinter = True AndAlso Not String.IsNullOrEmpty(AlternatePrinter()) Then
                oDocument.PrinterSettings.PrinterName = AlternatePrinter()
            Else
                ' Set default printer
                If String.IsNullOrWhiteSpace(oDocument.PrinterSettings.PrinterName) = True Then
                    oDocument.PrinterSettings.PrinterName = PrintFunctions.GetDefaultPrinter()
                End If
            End If
        Else
            ' Direct printing changes the printer only when the current settings are invalid:
            ' first the default printer, then the alternate printer if the default is invalid too.
            If oDocument.PrinterSettings.IsValid = False Then
                ' Set default printer
                oDocument.PrinterSettings.PrinterName = PrintFunctions.GetDefaultPrinter()
                If oDocument.PrinterSettings.IsValid = False Then
                    oDocument.PrinterSettings.PrinterName = AlternatePrinter()
                End If
            End If
        End If

        ' Only full page numbering (PrintSimplePageNumber False) needs the total page count. This
        ' pass leaves the count in nPage, and the next BeginPrint turns it into nMaxPage.
        If PrintPageNumber = True AndAlso PrintSimplePageNumber = False Then
            ' Print in preview to count the number of pages (Height)
            Try
                ' When the settings are invalid, the alternate printer is set without checking it
                ' again. An InvalidPrinterException is only shown in a message box, and Print
                ' carries on to the later steps.
                If oDocument.PrinterSettings.IsValid = True Then
                    oDocument.Print()
                Else
                    oDocument.PrinterSettings.PrinterName = AlternatePrinter()
                    oDocument.Print()
                End If
            Catch ex As InvalidPrinterException
                MessageBox.Show(ex.ToString)
            End Try
            ' The time of the counting pass is stored, then oTimer starts again so that any later
            ' reading covers only the output pass.
            If MeasurePrintTime = True Then
                oTimer.Stop()
                nTimePageCounterPrinting = oTimer.TimerResultNanoseconds()
                sTimePageCounterPrinting = oTimer.TimerResultAutoExtended2()
                oTimer.Start()
            End If
        End If

        HighQuality = bTempHighQuality
        oDocument.PrintController = tempController

        ' Preview path: the preview form is configured and shown modally, and the actual printing
        ' happens from within that dialog.
        If Preview = True Then
            oPreview.AllowSomePages = True
            oPreview.AllowSelection = False
            oPreview.AllowCurrentPage = True
            oPreview.WindowState = PreviewWindowState
            bRefresh = False
            If PreferAlternatePrinter = True AndAlso Not String.IsNullOrEmpty(AlternatePrinter()) Then
                oDocument.PrinterSettings.PrinterName = AlternatePrinter()
            Else
                If oDocument.PrinterSettings.IsValid = False Then
                    oDocument.PrinterSettings.PrinterName = PrintFunctions.GetDefaultPrinter()
                    If oDocument.PrinterSettings.IsValid = False Then
                        oDocument.PrinterSettings.PrinterName = AlternatePrinter()
                    End If
                End If
            End If
            ' Both timers stop before the preview window opens. The printing and preview-printing
            ' times are then read from oPreview after the dialog closes, so they reflect what
            ' happened inside it.
            If MeasurePrintTime = True Then
                oTimer.Stop()
                oTimerFullPrinting.Stop()
                nTimeFullPrinting = oTimerFullPrinting.TimerResultNanoseconds()
                sTimeFullPrinting = oTimerFullPrinting.TimerResultAutoExtended2()
            End If

            oPreview.ShowDialog()
            If MeasurePrintTime = True Then
                nTimePrinting = oPreview.GetTimePrinting()
                sTimePrinting = oPreview.GetTimePrintingText()
                nTimePreviewPrinting = oPreview.GetTimePreviewPrinting()
                sTimePreviewPrinting = oPreview.GetTimePreviewPrintingText()
            End If
        ElseIf ShowPrintDialog = True Then
            ' Print-dialog path: the user picks the printer and the pages, and nothing is printed
            ' unless the dialog returns OK.
            Using dialog As PrintDialog = New PrintDialog
                dialog.AllowSelection = True
                dialog.AllowCurrentPage = False
                dialog.AllowSomePages = True
                dialog.ShowNetwork = True
                ' The timers are paused while the dialog waits for the user and restarted only on
                ' OK. On cancel, the timing fields keep their values from the previous run.
                If MeasurePrintTime = True Then
                    oTimer.Stop()
                    oTimerFullPrinting.Stop()
                End If
                If dialog.ShowDialog() = DialogResult.OK Then
                    If MeasurePrintTime = True Then
                        oTimer.Start()
                        oTimerFullPrinting.Start()
                    End If
                    ' The margins are copied out before the dialog's PrinterSettings are assigned
                    ' and written back afterwards, so the margins the document was set up with
                    ' stay the same whichever printer is chosen.
                    Dim nMarginsTop As Integer = oDocument.DefaultPageSettings.Margins.Top
                    Dim nMarginsBottom As Integer = oDocument.DefaultPageSettings.Margins.Bottom
                    Dim nMarginsLeft As Integer = oDocument.DefaultPageSettings.Margins.Left
                    Dim nMarginsRight As Integer = oDocument.DefaultPageSettings.Margins.Right
                    oDocument.PrinterSettings = dialog.PrinterSettings
                    oDocument.DefaultPageSettings.Margins.Top = nMarginsTop
                    oDocument.DefaultPageSettings.Margins.Bottom = nMarginsBottom
                    oDocument.DefaultPageSettings.Margins.Left = nMarginsLeft
                    oDocument.DefaultPageSettings.Margins.Right = nMarginsRight
                    Try
                        bRefresh = False
                        ' As in the counting pass, invalid settings fall back to the alternate
                        ' printer without a second check.
                        If oDocument.PrinterSettings.IsValid = True Then
                            oDocument.Print()
                        Else
                            oDocument.PrinterSettings.PrinterName = AlternatePrinter()
                            oDocument.Print()
                        End If
                    Catch ex As InvalidPrinterException
                        MessageBox.Show(ex.ToString)
                    End Try
                    If MeasurePrintTime = True Then
                        oTimer.Stop()
                        nTimePrinting = oTimer.TimerResultNanoseconds()
                        sTimePrinting = oTimer.TimerResultAutoExtended2()
                        oTimerFullPrinting.Stop()
                        nTimeFullPrinting = oTimerFullPrinting.TimerResultNanoseconds()
                        sTimeFullPrinting = oTimerFullPrinting.TimerResultAutoExtended2()
                    End If
                End If
            End Using
        Else
            ' Direct path with no dialog and no preview: invalid settings try the default printer,
            ' then the alternate, and Print is called whether or not the last choice is valid.
            Try
                bRefresh = False
                If oDocument.PrinterSettings.IsValid = True Then
                    oDocument.Print()
                Else
                    oDocument.PrinterSettings.PrinterName = PrintFunctions.GetDefaultPrinter()
                    If oDocument.PrinterSettings.IsValid = False Then
                        oDocument.PrinterSettings.PrinterName = AlternatePrinter()
                    End If
                    oDocument.Print()
                End If
            Catch ex As InvalidPrinterException
                MessageBox.Show(ex.ToString)
            End Try
            ' Here oTimer holds only the output pass, because it was restarted after any counting
            ' pass, while oTimerFullPrinting holds the whole call.
            If MeasurePrintTime = True Then
                oTimer.Stop()
                nTimePrinting = oTimer.TimerResultNanoseconds()
                sTimePrinting = oTimer.TimerResultAutoExtended2()
                oTimerFullPrinting.Stop()
                nTimeFullPrinting = oTimerFullPrinting.TimerResultNanoseconds()
                sTimeFullPrinting = oTimerFullPrinting.TimerResultAutoExtended2()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Can print to PDF document
    ''' </summary>
    ''' <returns>Can print to PDF document</returns>
    Public Function CanPrintPdf() As Boolean
        ' Always True.
        Return True
    End Function

    ''' <summary>
    ''' Print the content to PDF document
    ''' </summary>
    ''' <param name="sFileName">
    ''' The target filename
    ''' </param>
    Public Sub PrintToPdf(ByVal sFileName As String)
        ' PDF output also goes through oDocument.Print, using an optional counting pass and then
        ' the output pass.
        If MeasurePrintTime = True Then
            oTimerFullPrinting.Start()
        End If
        ' The target name and a new, empty PdfDocument are stored in fields before either pass
        ' runs; this method itself writes no file.
        sPdfFilename = sFileName
        oPdfDocument = New PdfDocument()
        oDocument.DefaultPageSettings.PrinterSettings = New PrinterSettings
        Dim tempController As PrintController
        tempController = oDocument.PrintController
        ' Both passes run under a PreviewPrintController, so no job reaches a physical printer.
        ' The caller's controller is restored at the end of the method.
        oDocument.PrintController = New PreviewPrintController

        ' As in Print, a counting pass runs only for full page numbering, and its page count
        ' reaches the output pass through nPage and BeginPrint.
        If PrintPageNumber = True AndAlso PrintSimplePageNumber = False Then
            If MeasurePrintTime = True Then
                oTimer.Start()
            End If

            ' Print in preview to count the number of pages (Height)
            Try
                If oDocument.PrinterSettings.IsValid = True Then
                    oDocument.Print()
                Else
                    oDocument.PrinterSettings.PrinterName = AlternatePrinter()
                    oDocument.Print()
                End If
            Catch ex As InvalidPrinterException
                MessageBox.Show(ex.ToString)
            End Try

            If MeasurePrintTime = True Then
                oTimer.Stop()
                nTimePageCounterPrinting = oTimer.TimerResultNanoseconds()
                sTimePageCounterPrinting = oTimer.TimerResultAutoExtended2()
                oTimer.Start()
            End If
        End If
        ' bPdf is set True only for the output pass, right before it starts.
        bPdf = True
        Try
            If oDocument.PrinterSettings.IsValid = True Then
                oDocument.Print()
            Else
                oDocument.PrinterSettings.PrinterName = AlternatePrinter()
                oDocument.Print()
            End If
        Catch ex As InvalidPrinterException
            MessageBox.Show(ex.ToString)
        End Try
        If MeasurePrintTime = True Then
            oTimer.Stop()
            oTimerFullPrinting.Stop()
            nTimeFullPrinting = oTimerFullPrinting.TimerResultNanoseconds()
            sTimeFullPrinting = oTimerFullPrinting.TimerResultAutoExtended2()
        End If
        ' The saved controller is restored only here, after both passes.
        oDocument.PrintController = tempController
    End Sub

    ''' <summary>
    ''' Reruns a page-counting pass, through a PreviewPrintController, whenever oPreview asks for
    ''' it. Unlike Print and PrintToPdf, it counts whenever PrintPageNumber is on, including simple
    ''' page numbering, and the event argument is not used.
    ''' </summary>
    Private Sub oPreview_NeedPageRecount(sender As Object, e As BoolEventArgs) Handles oPreview.NeedPageRecount
        If PrintPageNumber = True Then
            oDocument.DefaultPageSettings.PrinterSettings = New PrinterSettings
            Dim tempController As PrintController
            tempController = oDocument.PrintController
            oDocument.PrintController = New PreviewPrintController
            Try
                If oDocument.PrinterSettings.IsValid = True Then
                    oDocument.Print()
                Else
                    oDocument.PrinterSettings.PrinterName = AlternatePrinter()
                    oDocument.Print()
                End If
            Catch ex As InvalidPrinterException
                MessageBox.Show(ex.ToString)
            End Try
            oDocument.PrintController = tempController
        End If
    End Sub

    ''' <summary>
    ''' Print the content to the text
    ''' </summary>
    Public Sub PrintToText(ByVal sFileName As String)
        ' Builds the text with the overload that takes no arguments and writes it to sFileName in
        ' one call.
        Using oReadWrite As ReadWrite = New ReadWrite
            oReadWrite.WriteToFile(sFileName, PrintToText().ToString())
        End Using
    End Sub

    ''' <summary>
    ''' Print the content to the text
    ''' </summary>
    ''' <returns>The string builder with all text</returns>
    Public Function PrintToText() As StringBuilder
        ' Walks every header, document and footer object in order and appends each object's text
        ' to a single StringBuilder, without using the print events.
        If MeasurePrintTime = True Then
            oTimerFullPrinting.Start()
        End If

        ' bPdf is cleared so that a flag left by PrintToPdf does not affect the text output.
        bPdf = False
        ' No BeginPrint sets the page width here: the text's page is PrintTextChar characters wide,
        ' and the columns share it by their widths.
        nMaxX = PrintTextChar
        Dim sbText As New StringBuilder
        ' NewDocumentObject measures with this Graphics instead of a printer's; it is disposed
        ' after the footer loop.
        Dim grafC As Graphics = MeasurementGraphics()
        Dim nCounter As Integer = 0

        ' Both indexes start at 0. Each loop calls NewDocumentObject until it sets the index to
        ' -1, and an object whose oData is Nothing is skipped without being printed.
        nActualHFObject = 0
        nActualObject = 0
        While nActualHFObject > -1
            NewDocumentObject(grafC, PrintType.Header)
            If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                Print(sbText, PrintType.Header)
                nCounter += 1
            End If
        End While
        While nActualObject > -1
            NewDocumentObject(grafC, PrintType.Document)
            If nActualObject > -1 AndAlso Not tActualObject.oData Is Nothing Then
                Print(sbText, PrintType.Document)
                nCounter += 1
            End If
        End While
        ' The header/footer index is reset so that the footers are walked from their first entry;
        ' nActualObject stays at -1 after the document loop.
        nActualHFObject = 0
        While nActualHFObject > -1
            NewDocumentObject(grafC, PrintType.Footer)
            If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                Print(sbText, PrintType.Footer)
                nCounter += 1
            End If
        End While

        grafC.Dispose()
        If MeasurePrintTime = True Then
            oTimer.Stop()
            oTimerFullPrinting.Stop()
            nTimeFullPrinting = oTimerFullPrinting.TimerResultNanoseconds()
            sTimeFullPrinting = oTimerFullPrinting.TimerResultAutoExtended2()
        End If
        Return sbText
    End Function

    ''' <summary>
    ''' Print the content to the html
    ''' </summary>
    ''' <param name="sFileName">
    ''' The name of the html file
    ''' </param>
    Public Sub PrintToHtml(ByVal sFileName As String)
        Using oReadWrite As ReadWrite = New ReadWrite
            oReadWrite.WriteToFile(sFileName, PrintToHtml().ToString())
        End Using
    End Sub

    ''' <summary>
    ''' Print the content to the html
    ''' </summary>
    ''' <returns>The string builder with all text</returns>
    Public Function PrintToHtml() As StringBuilder
        ' Same walk as PrintToText, but the objects are written by PrintHtml inside a complete
        ' HTML page.
        If MeasurePrintTime = True Then
            oTimerFullPrinting.Start()
        End If

        bPdf = False
        ' The document name is copied to oDocument so that the page title below uses the current
        ' DocumentName.
        oDocument.DocumentName = DocumentName
        Dim sbText As New StringBuilder
        Dim grafC As Graphics = MeasurementGraphics()
        Dim nCounter As Integer = 0

        nActualHFObject = 0
        nActualObject = 0
        sbText.AppendLine("<!DOCTYPE html>")
        sbText.AppendLine("<html>")
        sbText.AppendLine("<head>")
        sbText.AppendLine("<!-- HTML 4.x -->")
        sbText.AppendLine("<meta http-equiv=""content-type"" content=""text/html; charset=utf-8"">")
        sbText.AppendLine("<!-- HTML5 -->")
        sbText.AppendLine("<meta charset=""utf-8"">")
        sbText.AppendLine("<meta name=""viewport"" content=""width=device-width, initial-scale=1.0, user-scalable=yes"">")
        ' If reading the product name or version throws, the empty Catch drops only the author
        ' meta line and the page is still built.
        Try
            sbText.AppendLine("<meta name=""author"" content=""" & Application.ProductName & " " & Application.ProductVersion.ToString() & """>")
        Catch
        End Try
        sbText.AppendLine("<meta name=""date"" content=""" & HTMLConverter.GetActualHtmlDate() & """>")
        ' The title is HTML-encoded before it is placed in the title element.
        sbText.AppendLine("<title>" & HTMLConverter.HTMLEncode(oDocument.DocumentName, NetHtmlEncode, 40) & "</title>")
        sbText.AppendLine("</head>")
        sbText.AppendLine("<body>")
        While nActualHFObject > -1
            ' The separator is added at the top of each pass once anything has been written, so it
            ' is added even on the final pass that ends the loop. For example, with two headers
            ' the passes add nothing, one line and one line, and the second line follows the last
            ' header.
            If nCounter > 0 Then sbText.AppendLine()
            NewDocumentObject(grafC, PrintType.Header)
            If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                PrintHtml(sbText, PrintType.Header)
                nCounter += 1
            End If
        End While
        While nActualObject > -1
            If nCounter > 0 Then sbText.AppendLine()
            NewDocumentObject(grafC, PrintType.Document)
            If nActualObject > -1 AndAlso Not tActualObject.oData Is Nothing Then
                PrintHtml(sbText, PrintType.Document)
                nCounter += 1
            End If
        End While
        nActualHFObject = 0
        While nActualHFObject > -1
            If nCounter > 0 Then sbText.AppendLine()
            NewDocumentObject(grafC, PrintType.Footer)
            If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                PrintHtml(sbText, PrintType.Footer)
                nCounter += 1
            End If
        End While
        ' Closes the body and html elements opened before the loops, preceded by a blank line.
        sbText.AppendLine(Environment.NewLine & "</body>" & Environment.NewLine & "</html>")

        grafC.Dispose()
        If MeasurePrintTime = True Then
            oTimer.Stop()
            oTimerFullPrinting.Stop()
            nTimeFullPrinting = oTimerFullPrinting.TimerResultNanoseconds()
            sTimeFullPrinting = oTimerFullPrinting.TimerResultAutoExtended2()
        End If
        Return sbText
    End Function

    ''' <summary>
    ''' Print the content to the xml
    ''' </summary>
    ''' <param name="sFileName">
    ''' The name of the xml file
    ''' </param>
    Public Sub PrintToXml(ByVal sFileName As String)
        Using oReadWrite As ReadWrite = New ReadWrite
            oReadWrite.WriteToFile(sFileName, PrintToXml().ToString())
        End Using
    End Sub

    ''' <summary>
    ''' Print the content to the xml
    ''' </summary>
    ''' <returns>The string builder with all text</returns>
    Public Function PrintToXml() As StringBuilder
        ' Same walk again; PrintXml writes each object inside one root element.
        If MeasurePrintTime = True Then
            oTimerFullPrinting.Start()
        End If

        Dim sbText As New StringBuilder
        Dim grafC As Graphics = MeasurementGraphics()
        Dim nCounter As Integer = 0

        nActualHFObject = 0
        nActualObject = 0
        ' With no stylesheet, the declaration says standalone="yes". With a stylesheet, it says
        ' standalone="no" and adds an xml-stylesheet instruction pointing to XmlStyleSheet. The
        ' encoding name comes from XmlCodePage.BodyName.
        If String.IsNullOrWhiteSpace(XmlStyleSheet) = True Then
            sbText.AppendLine("<?xml version=""1.0"" encoding=""" & XmlCodePage.BodyName & """ standalone=""yes"" ?>")
        Else
            sbText.AppendLine("<?xml version=""1.0"" encoding=""" & XmlCodePage.BodyName & """ standalone=""no"" ?>")
            sbText.AppendLine("<?xml-stylesheet type=""text/xsl"" href=""" & XmlStyleSheet & """?>")
        End If
        ' This doesn't accept all the characters
        sbText.AppendLine("<" & ReplaceKeywords(DocumentName.Replace(" ", "")) & " program=""" & Application.ProductName & """>")
        ' The root element name is DocumentName with its spaces removed and passed through
        ' ReplaceKeywords; the closing tag after the loops is built the same way, so the two tags
        ' match.
        While nActualHFObject > -1
            If nCounter > 0 Then sbText.AppendLine()
            NewDocumentObject(grafC, PrintType.Header)
            If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                PrintXml(sbText, PrintType.Header)
                nCounter += 1
            End If
        End While
        While nActualObject > -1
            If nCounter > 0 Then sbText.AppendLine()
            NewDocumentObject(grafC, PrintType.Document)
            If nActualObject > -1 AndAlso Not tActualObject.oData Is Nothing Then
                PrintXml(sbText, PrintType.Document)
                nCounter += 1
            End If
        End While
        ' The footer walk starts again at the first header/footer entry, as in the other exports.
        nActualHFObject = 0
        While nActualHFObject > -1
            If nCounter > 0 Then sbText.AppendLine()
            NewDocumentObject(grafC, PrintType.Footer)
            If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                PrintXml(sbText, PrintType.Footer)
                nCounter += 1
            End If
        End While
        ' This doesn't accept all the characters
        sbText.AppendLine("</" & ReplaceKeywords(DocumentName.Replace(" ", "")) & ">")

        grafC.Dispose()
        If MeasurePrintTime = True Then
            oTimer.Stop()
            oTimerFullPrinting.Stop()
            nTimeFullPrinting = oTimerFullPrinting.TimerResultNanoseconds()
            sTimeFullPrinting = oTimerFullPrinting.TimerResultAutoExtended2()
        End If
        Return sbText
    End Function

    ''' <summary>
    ''' Can print to XSD and XML documents
    ''' </summary>
    ''' <returns>Can print to XSD and XML</returns>
    Public Function CanPrintXsdXml() As Boolean
        ' Always True.
        Return True
    End Function

    ''' <summary>
    ''' Can print to office documents
    ''' </summary>
    ''' <returns>Can print to office documents</returns>
    Public Function CanPrintOffice() As Boolean
        ' Always True.
        Return True
    End Function

    ''' <summary>
    ''' Print the content to the xml
    ''' </summary>
    ''' <param name="sFileName">
    ''' The name of the xml file
    ''' </param>
    Public Sub PrintToXsdXml(ByVal sFileName As String)
        Using oReadWrite As ReadWrite = New ReadWrite
            oReadWrite.WriteToFile(sFileName, PrintToXsdXml().ToString())
        End Using
    End Sub

    ''' <summary>
    ''' Print the content to the xml
    ''' </summary>
    ''' <returns>The string builder with all text</returns>
    Public Function PrintToXsdXml() As StringBuilder
        ' Instead of text, each object adds its data to one shared DataSet through PrintXsdXml;
        ' the whole set is then serialised once.
        If MeasurePrintTime = True Then
            oTimerFullPrinting.Start()
        End If

        Dim sbText As New StringBuilder
        Dim grafC As Graphics = MeasurementGraphics()
        Dim nCounter As Integer = 0

        nActualHFObject = 0
        nActualObject = 0
        ' This doesn't accept all the characters
        Using oXmlDataSet As DataSet = New DataSet
            ' The DataSet is shared by all three loops, so headers, document objects and footers
            ' end up in the same set of tables.
            While nActualHFObject > -1
                NewDocumentObject(grafC, PrintType.Header)
                If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                    PrintXsdXml(oXmlDataSet, PrintType.Header)
                    nCounter += 1
                End If
            End While
            While nActualObject > -1
                NewDocumentObject(grafC, PrintType.Document)
                If nActualObject > -1 AndAlso Not tActualObject.oData Is Nothing Then
                    PrintXsdXml(oXmlDataSet, PrintType.Document)
                    nCounter += 1
                End If
            End While
            nActualHFObject = 0
            While nActualHFObject > -1
                NewDocumentObject(grafC, PrintType.Footer)
                If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                    PrintXsdXml(oXmlDataSet, PrintType.Footer)
                    nCounter += 1
                End If
            End While
            ' The measuring Graphics is disposed as soon as the walk is finished, before
            ' serialisation.
            grafC.Dispose()
            ' WriteXml with WriteSchema writes the inline schema and then the data. The stream is
            ' rewound to 0 before reading, because writing leaves its position at the end and
            ' ReadToEnd would otherwise return nothing.
            Using stream As MemoryStream = New MemoryStream
                Dim xmlStreamReader As StreamReader = New StreamReader(stream)
                oXmlDataSet.WriteXml(stream, XmlWriteMode.WriteSchema)
                stream.Position = 0
                sbText.Append(xmlStreamReader.ReadToEnd())
            End Using
        End Using

        If MeasurePrintTime = True Then
            oTimer.Stop()
            oTimerFullPrinting.Stop()
            nTimeFullPrinting = oTimerFullPrinting.TimerResultNanoseconds()
            sTimeFullPrinting = oTimerFullPrinting.TimerResultAutoExtended2()
        End If
        Return sbText
    End Function

    ''' <summary>
    ''' Fills a DataSet exactly as PrintToXsdXml does, flattens all of its tables into one hidden
    ''' DataGridView, and hands that grid to OfficeOutput for export to sFileName.
    ''' </summary>
    Public Sub PrintToOffice(ByVal sFileName As String)
        If MeasurePrintTime = True Then
            oTimerFullPrinting.Start()
        End If
        Dim sbText As New StringBuilder
        Dim grafC As Graphics = MeasurementGraphics()
        Dim nCounter As Integer = 0

        nActualHFObject = 0
        nActualObject = 0
        Using oXmlDataSet As DataSet = New DataSet
            While nActualHFObject > -1
                NewDocumentObject(grafC, PrintType.Header)
                If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                    PrintXsdXml(oXmlDataSet, PrintType.Header)
                    nCounter += 1
                End If
            End While
            While nActualObject > -1
                NewDocumentObject(grafC, PrintType.Document)
                If nActualObject > -1 AndAlso Not tActualObject.oData Is Nothing Then
                    PrintXsdXml(oXmlDataSet, PrintType.Document)
                    nCounter += 1
                End If
            End While
            nActualHFObject = 0
            While nActualHFObject > -1
                NewDocumentObject(grafC, PrintType.Footer)
                If nActualHFObject > -1 AndAlso Not tActualHFObject.oData Is Nothing Then
                    PrintXsdXml(oXmlDataSet, PrintType.Footer)
                    nCounter += 1
                End If
            End While
            grafC.Dispose()

            Dim gridView As New DataGridView()

            ' The grid gets as many columns as the widest table so that every row fits. For
            ' example, tables with 3 and 5 columns give five columns, named Column0 to Column4.
            Dim nMaxColumns As Integer = 0
            For Each oTable As DataTable In oXmlDataSet.Tables
                If oTable.Columns.Count > nMaxColumns Then
                    nMaxColumns = oTable.Columns.Count
                End If
            Next

            For ss As Integer = 0 To nMaxColumns - 1
                Using oTextColumn As New DataGridViewTextBoxColumn()
                    oTextColumn.Name = "Column" & ss.ToString()
                    gridView.Columns.Add(oTextColumn)
                End Using
            Next

            ' Every row of every table is appended in table order. A cell beyond the row's own
            ' table columns makes row(jj) throw, and the Catch turns it into "". For example, a
            ' row from a 3-column table in a 5-column grid gets "" in cells 3 and 4. DBNull values
            ' also become "" through ToString.
            For Each oTable As DataTable In oXmlDataSet.Tables
                For Each row As DataRow In oTable.Rows
                    Dim newRow As New DataGridViewRow()
                    newRow.CreateCells(gridView)
                    For jj As Integer = 0 To newRow.Cells.Count - 1
                        Try
                            If row(jj) Is Nothing Then
                                newRow.Cells(jj).Value = ""
                            Else
                                newRow.Cells(jj).Value = row(jj).ToString()
                            End If
                        Catch
                            newRow.Cells(jj).Value = ""
                        End Try
                    Next

                    ' A row that fails to add to the grid is dropped without any message.
                    Try
                        gridView.Rows.Add(newRow)
                    Catch
                    End Try
                Next
            Next

            ' The grid is refreshed and pending window messages are processed before the export
            ' reads the grid.
            gridView.Refresh()
            Application.DoEvents()

            ' Create the output class and export the grid
            Dim outputClass As New OfficeOutput()
            ' The export target comes from the file extension alone: after lower-casing, one
            ' starting with ".x", such as ".xlsx", selects Excel, and any other extension, such as
            ' ".ods", selects Calc.
            If Files.GetFileExtension(sFileName).ToLower.StartsWith(".x") Then
                outputClass.ExportDestination = OfficeOutput.ExportType.Excel
            Else
                outputClass.ExportDestination = OfficeOutput.ExportType.Calc
            End If
            outputClass.Header = False
            outputClass.FileNameDestination = sFileName
            ' The hidden grid built above is the only source of the export; OfficeOutput is set to
            ' run without being visible and without a progress display.
            outputClass.ExportSource = gridView
            outputClass.Visible = False
            outputClass.ShowProgress = False
            outputClass.StartExport()
        End Using

        ' Here oTimerFullPrinting includes building the grid and the export.
        If MeasurePrintTime = True Then
            oTimer.Stop()
            oTimerFullPrinting.Stop()
            nTimeFullPrinting = oTimerFullPrinting.TimerResultNanoseconds()
            sTimeFullPrinting = oTimerFullPrinting.TimerResultAutoExtended2()
        End If
    End Sub

#End Region

#Region "Data Acces"

    ''' <summary>
    ''' The n accessors return TimerResultNanoseconds values and the s accessors return
    ''' TimerResultAutoExtended2 text, both from the latest run that set them. A run that does not
    ''' set a field leaves its old value; for example, PrintToText never sets nTimePrinting, and
    ''' only the preview path sets the preview-printing time.
    ''' </summary>
    Public Function GetTimeFullPrinting() As Long
        Return nTimeFullPrinting
    End Function

    Public Function GetTimePreviewPrinting() As Long
        Return nTimePreviewPrinting
    End Function

    Public Function GetTimePageCounterPrinting() As Long
        Return nTimePageCounterPrinting
    End Function

    Public Function GetTimePrinting() As Long
        Return nTimePrinting
    End Function

    Public Function GetTimeFullPrintingText() As String
        Return sTimeFullPrinting
    End Function

    Public Function GetTimePreviewPrintingText() As String
        Return sTimePreviewPrinting
    End Function

    Public Function GetTimePageCounterPrintingText() As String
        Return sTimePageCounterPrinting
    End Function

    Public Function GetTimePrintingText() As String
        Return sTimePrinting
    End Function

#End Region

#Region "PrintDocument events"

    ''' <summary>
    ''' Runs at the start of every oDocument.Print pass, both counting and output. It resets the
    ''' per-pass state, publishes the page count from the previous pass, and computes the drawable
    ''' page area from the page settings.
    ''' </summary>
    Private Sub oDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles oDocument.BeginPrint
        ' When header lists exist, each pass starts from the first entry of every header and
        ' footer list, with the new-document counter and flag reset.
        If lstHeaderList.Count > 0 Then
            nNewDocumentCounter = 0
            bHasNewDocument = False
            lstHeader = lstHeaderList(0)
            lstHeader2 = lstHeader2List(0)
            lstFooter = lstFooterList(0)
            lstFooter2 = lstFooter2List(0)
        End If

        ' The page geometry is read only while nActualPage is below 2. A pass that begins with
        ' nActualPage at 2 or more, such as one following a preview that was on page 3, reuses the
        ' stored values.
        If nActualPage < 2 Then
            bLandscape = oDocument.DefaultPageSettings.Landscape
            nPrintableAreaHeight = oDocument.DefaultPageSettings.PrintableArea.Height
            nPrintableAreaWidth = oDocument.DefaultPageSettings.PrintableArea.Width
            nMarginsTop = oDocument.DefaultPageSettings.Margins.Top
            nMarginsBottom = oDocument.DefaultPageSettings.Margins.Bottom
            nMarginsLeft = oDocument.DefaultPageSettings.Margins.Left
            nMarginsRight = oDocument.DefaultPageSettings.Margins.Right
            ' Without a printer the printable area is empty; the paper size stands in for it.
            If nPrintableAreaWidth <= 0 OrElse nPrintableAreaHeight <= 0 Then
                nPrintableAreaHeight = oDocument.DefaultPageSettings.PaperSize.Height
                nPrintableAreaWidth = oDocument.DefaultPageSettings.PaperSize.Width
            End If
        End If

        oDocument.DocumentName = DocumentName
        ' nPage still holds the page count of the previous pass. When it is above 0 it becomes
        ' nMaxPage and MaxPrintPage is raised; the very first pass, with nPage at 0, raises
        ' nothing. nPage is then reset for this pass.
        If nPage > 0 Then
            nMaxPage = nPage
            Dim oEventArgs As New IntegerEventArgs
            oEventArgs.nInteger = nMaxPage
            RaiseEvent MaxPrintPage(Me, oEventArgs)
        End If
        ' The pass starts at the preview's current page, or at page 1 when the preview reports 0.
        If oPreview.ActualPage = 0 Then
            nActualPage = 1
        Else
            nActualPage = oPreview.ActualPage
        End If
        nPage = 0
        ' Landscape swaps the axes, and nMaxX ends up as the usable width rather than a right-edge
        ' coordinate. For example, a portrait area of 827 by 1169 with all margins at 100 gives
        ' nMinX 100, nMaxX 627, nMinY 100 and nMaxY 969; in landscape, nMaxX is 969 and nMaxY is
        ' 627.
        If bLandscape = True Then
            nMaxX = nPrintableAreaHeight
        Else
            nMaxX = nPrintableAreaWidth
        End If
        nMaxX -= nMarginsLeft
        nMaxX -= nMarginsRight
        nMinX = nMarginsLeft
        If bLandscape = True Then
            nMaxY = nPrintableAreaWidth
        Else
            nMaxY = nPrintableAreaHeight
        End If
        nMaxY -= nMarginsTop
        nMaxY -= nMarginsBottom
        nMinY = nMarginsTop
        ' The document index is reset so that every pass lays out the document from its first
        ' object.
        nActualObject = 0
    End Sub
#End Region

End Class
