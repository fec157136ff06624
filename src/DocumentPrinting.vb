' Collects Document entries into a body list plus header and footer lists, and renders them
' through one PrintDocument that is shared with a preview form. The rendering uses GDI+ pens, and
' there are fields for PdfSharp output. Each AddDocument call with a NewDocument marker files away
' the header and footer sets gathered so far, one set per marker, so each sub-document keeps its
' own headers and footers. PageCount runs a full print pass through a PreviewPrintController, so
' nothing goes to paper, and returns the page counter. The margin and orientation properties keep
' a private copy and also write the value into DefaultPageSettings.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class DocumentPrinting
    Implements IDisposable
#Region "PRIVATE"

    ''' <summary>
    ''' Declared WithEvents so this class can handle the document's print events; the preview form
    ''' is built around this same instance in the constructors.
    ''' </summary>
    Private WithEvents oDocument As New System.Drawing.Printing.PrintDocument
    Private WithEvents oPreview As PreviewPrint
    ''' <summary>
    ''' The constructors set its language to the default language before anything else.
    ''' </summary>
    Private oLanguage As New Language()
    Private oPdfDocument As PdfSharp.Pdf.PdfDocument
    Private oPdfPage As PdfSharp.Pdf.PdfPage
    Private oPdfGraphics As PdfSharp.Drawing.XGraphics
    Private bDisposed As Boolean = False

    ''' <summary>
    ''' Body entries in the order they were added, including the NewDocument markers themselves.
    ''' </summary>
    Private lstDocument As List(Of Object)
    ''' <summary>
    ''' The header and footer lists from here to lstFooter2 are the pending sets; AddDocument
    ''' replaces them with fresh lists at each NewDocument marker.
    ''' </summary>
    Private lstHeader As List(Of Object)
    Private lstHeader2 As List(Of Object)
    Private lstFooter As List(Of Object)
    Private lstFooter2 As List(Of Object)
    Private lstRTFLines As New List(Of Object)
    Private lstRTFLinesHF As New List(Of Object)
    Private lstLastDocumentPageCounter As New List(Of Integer)
    Private nPage As Integer
    Private nActualPage As Integer
    Private bHasNewDocument As Boolean = False
    ''' <summary>
    ''' One archived set per NewDocument marker, in marker order, so index i holds the headers
    ''' gathered before the (i+1)th marker.
    ''' </summary>
    Private lstHeaderList As List(Of List(Of Object))
    Private lstHeader2List As List(Of List(Of Object))
    Private lstFooterList As List(Of List(Of Object))
    Private lstFooter2List As List(Of List(Of Object))
    Private nNewDocumentCounter As Integer = 0

    Private nActualRow As Integer
    Private nActualObject As Integer
    Private nActualHFRow As Integer
    Private nActualHFObject As Integer
    Private nMaxPage As Integer
    Private tActualObject As Document
    Private tActualHFObject As Document
    Private nFactor As Single
    Private nFactorHF As Single

    Private dfData As New RichTextBox
    Private tblData As DataGridView
    Private dbData As DataSet
    Private asData() As String
    Private dfDataHF As New RichTextBox
    Private tblDataHF As DataGridView
    Private dbDataHF As DataSet
    Private asDataHF() As String

    Private nActualX As Single
    Private nActualY As Single
    Private nMinX As Single
    Private nMaxX As Single
    Private nMinY As Single
    Private nMaxY As Single
    Private nFooter As Single
    Private nFooter2 As Single
    Private bFooter As Boolean = False
    Private bFooter2 As Boolean = False
    Private bPdf As Boolean
    Private sPdfFilename As String

    'Time measurement
    Private oTimerFullPrinting As New xxlTimer()
    Private oTimer As New xxlTimer()
    Private nTimeFullPrinting As Long
    Private nTimePreviewPrinting As Long
    Private nTimePageCounterPrinting As Long
    Private nTimePrinting As Long
    Private sTimeFullPrinting As String
    Private sTimePreviewPrinting As String
    Private sTimePageCounterPrinting As String
    Private sTimePrinting As String

    'for defaults on restart and manual handling
    Private nMarginsTop As Integer
    Private nMarginsBottom As Integer
    Private nMarginsLeft As Integer
    Private nMarginsRight As Integer
    Private bLandscape As Boolean

    'for Preview screen optimization
    Private nPrintableAreaHeight As Single
    Private nPrintableAreaWidth As Single
    Private bRefresh As Boolean = True

    'standard pens
    Private oBlackPen As New Pen(Color.Black, 1)
    Private oGrayPen As New Pen(Color.Gray, 0.5)
    Private oSmallBlackPen As New Pen(Color.Black, 0.25)
    Private oBlackBrush As New SolidBrush(Color.Black)

    Public tDocument As Document

    Public Event ActualPrintPage As ActualPrintPageEventHandler
    Public Event MaxPrintPage As MaxPrintPageEventHandler
#End Region
#Region "PROPERTIES"

    Public Property ShowPrintDialog As Boolean
    Public Property PreferAlternatePrinter As Boolean
    Public Property Preview As Boolean
    Public Property PreviewWindowState As FormWindowState
    Public Property PrintPageNumber As Boolean
    Public Property PrintSimplePageNumber As Boolean
    Public Property PrintPrintingDate As Boolean
    Public Property PrintPaperFoldings As Boolean
    Public Property PrintDocumentName As Boolean
    Public Property PrintBorder As Boolean
    Public Property DocumentName As String
    Public Property PrintTextChar As Integer

    ''' <summary>
    ''' Copies has no backing field and reads and writes PrinterSettings.Copies directly.
    ''' </summary>
    Public Property Copies() As Short
        Get
            Return oDocument.PrinterSettings.Copies
        End Get
        Set(ByVal value As Short)
            oDocument.PrinterSettings.Copies = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns only the stored field, so after construction it reads 0 even though
    ''' DefaultPageSettings holds 39; the two agree only once the setter has been called.
    ''' </summary>
    Public Property MarginsTop() As Integer
        Get
            Return nMarginsTop
        End Get
        Set(ByVal value As Integer)
            nMarginsTop = value
            oDocument.DefaultPageSettings.Margins.Top = value
        End Set
    End Property

    Public Property MarginsBottom() As Integer
        Get
            Return nMarginsBottom
        End Get
        Set(ByVal value As Integer)
            nMarginsBottom = value
            oDocument.DefaultPageSettings.Margins.Bottom = value
        End Set
    End Property

    Public Property MarginsLeft() As Integer
        Get
            Return nMarginsLeft
        End Get
        Set(ByVal value As Integer)
            nMarginsLeft = value
            oDocument.DefaultPageSettings.Margins.Left = value
        End Set
    End Property

    Public Property MarginsRight() As Integer
        Get
            Return nMarginsRight
        End Get
        Set(ByVal value As Integer)
            nMarginsRight = value
            oDocument.DefaultPageSettings.Margins.Right = value
        End Set
    End Property

    Public Property Landscape() As Boolean
        Get
            Return bLandscape
        End Get
        Set(ByVal value As Boolean)
            bLandscape = value
            oDocument.DefaultPageSettings.Landscape = value
        End Set
    End Property

    Public Property XmlStyleSheet As String
    Public Property XmlCodePage As System.Text.Encoding
    Public Property HighQuality As Boolean
    Public Property BaseFont As Font
    Public Property MeasurePrintTime As Boolean
    Public Property NetHtmlEncode As Boolean
    Public Property WindowsFormsWidth As Integer
    Public Property DisableShortText As Boolean

#End Region
#Region "CTOR"
    ''' <summary>
    ''' The ctor sets the defaults: page numbers, printing date, paper foldings and border on;
    ''' preview, PDF, footers and the print dialog off; Arial 8 as the base font; 80 for
    ''' PrintTextChar.
    ''' </summary>
    Public Sub New()

        oLanguage.LanguageName = oLanguage.GetDefaultLanguage()
        lstDocument = New List(Of Object)
        lstHeader = New List(Of Object)
        lstHeader2 = New List(Of Object)
        lstFooter = New List(Of Object)
        lstFooter2 = New List(Of Object)
        lstHeaderList = New List(Of List(Of Object))
        lstHeader2List = New List(Of List(Of Object))
        lstFooterList = New List(Of List(Of Object))
        lstFooter2List = New List(Of List(Of Object))
        MeasurePrintTime = False
        Preview = False
        PreviewWindowState = FormWindowState.Normal
        PrintPageNumber = True
        PrintPrintingDate = True
        PrintPaperFoldings = True
        PrintBorder = True
        PrintDocumentName = False
        PrintTextChar = 80
        XmlStyleSheet = ""
        XmlCodePage = System.Text.Encoding.Default
        bPdf = False
        bFooter = False
        bFooter2 = False
        HighQuality = True
        BaseFont = New Font("Arial", 8, FontStyle.Regular)
        NetHtmlEncode = False
        DisableShortText = False
        PreferAlternatePrinter = False
        ShowPrintDialog = False

        ' PrintDocument margins are in hundredths of an inch, so 39 is about 0.39 in at the top
        ' and 59 about 0.59 in on the other sides.
        oDocument.DefaultPageSettings.Margins.Top = 39
        oDocument.DefaultPageSettings.Margins.Bottom = 59
        oDocument.DefaultPageSettings.Margins.Left = 59
        oDocument.DefaultPageSettings.Margins.Right = 59
        ' The preview is created after the margins are set and wraps the same oDocument. Its
        ' WindowState is copied once here, so a later change to PreviewWindowState does not reach
        ' oPreview through this code.
        oPreview = New PreviewPrint(oDocument)
        oPreview.WindowState = PreviewWindowState
    End Sub

    ''' <summary>
    ''' Same setup as the parameterless constructor, except that nStyle is passed on to
    ''' PreviewPrint.
    ''' </summary>
    Public Sub New(ByVal nStyle As Int32)

        oLanguage.LanguageName = oLanguage.GetDefaultLanguage()
        lstDocument = New List(Of Object)
        lstHeader = New List(Of Object)
        lstHeader2 = New List(Of Object)
        lstFooter = New List(Of Object)
        lstFooter2 = New List(Of Object)
        lstHeaderList = New List(Of List(Of Object))
        lstHeader2List = New List(Of List(Of Object))
        lstFooterList = New List(Of List(Of Object))
        lstFooter2List = New List(Of List(Of Object))
        MeasurePrintTime = False
        Preview = False
        PreviewWindowState = FormWindowState.Normal
        PrintPageNumber = True
        PrintPrintingDate = True
        PrintPaperFoldings = True
        PrintBorder = True
        PrintDocumentName = False
        PrintTextChar = 80
        XmlStyleSheet = ""
        XmlCodePage = System.Text.Encoding.Default
        bPdf = False
        bFooter = False
        bFooter2 = False
        HighQuality = True
        BaseFont = New Font("Arial", 8, FontStyle.Regular)
        NetHtmlEncode = False
        DisableShortText = False
        PreferAlternatePrinter = False
        ShowPrintDialog = False

        oDocument.DefaultPageSettings.Margins.Top = 39
        oDocument.DefaultPageSettings.Margins.Bottom = 59
        oDocument.DefaultPageSettings.Margins.Left = 59
        oDocument.DefaultPageSettings.Margins.Right = 59
        oPreview = New PreviewPrint(oDocument, nStyle)
        oPreview.WindowState = PreviewWindowState
    End Sub

#End Region
#Region "add DOCUMENT"

    ''' <summary>
    ''' Appends to the pending header set. Example: AddHeader(h1), AddDocument(marker),
    ''' AddHeader(h2), AddDocument(marker) leaves lstHeaderList as [[h1],[h2]]. Headers added after
    ''' the last marker stay in lstHeader and never reach lstHeaderList.
    ''' </summary>
    Public Sub AddHeader(ByVal tDocumentHeader As Document)
        lstHeader.Add(tDocumentHeader)
    End Sub

    Public Sub AddHeader2(ByVal tDocumentHeader2 As Document)
        lstHeader2.Add(tDocumentHeader2)
    End Sub

    Public Sub AddFooter(ByVal tDocumentFooter As Document)
        lstFooter.Add(tDocumentFooter)
    End Sub

    Public Sub AddFooter2(ByVal tDocumentooter2 As Document)
        lstFooter2.Add(tDocumentooter2)
    End Sub

    ''' <summary>
    ''' Only an entry whose nDocumentType is NewDocument closes the pending header and footer sets;
    ''' every entry, the marker included, is then appended to lstDocument.
    ''' </summary>
    Public Sub AddDocument(ByVal tNewDocument As Document)
        If tNewDocument.nDocumentType = Document.DocumentType.NewDocument Then
            lstHeaderList.Add(lstHeader)
            lstHeader2List.Add(lstHeader2)
            lstFooterList.Add(lstFooter)
            lstFooter2List.Add(lstFooter2)
            ' New lists are created instead of calling Clear, because the old instances are now
            ' held by the archive lists and clearing them would empty the archived sets.
            lstHeader = New List(Of Object)
            lstHeader2 = New List(Of Object)
            lstFooter = New List(Of Object)
            lstFooter2 = New List(Of Object)
        End If
        lstDocument.Add(tNewDocument)
    End Sub

#End Region
#Region "create PRINT"

    ''' <summary>
    ''' Counts pages by running Print with a PreviewPrintController swapped in, then puts the
    ''' caller's controller back.
    ''' </summary>
    Public Function PageCount() As Integer

        ' A new PrinterSettings targets the default printer, so any printer chosen earlier is
        ' dropped for this pass.
        oDocument.DefaultPageSettings.PrinterSettings = New Printing.PrinterSettings

        ' Saved so that the following real print or preview uses whatever controller was in place
        ' before this call.
        Dim oController As Printing.PrintController = oDocument.PrintController
        ' PreviewPrintController renders pages to images in memory rather than sending them to a
        ' printer, so counting produces no paper output.
        Dim oControllerPageCounter As Printing.PrintController = New Printing.PreviewPrintController

        oDocument.PrintController = oControllerPageCounter

        Try
            ' When the default printer is not valid, the pass is retried on the printer name
            ' returned by AlternatePrinter.
            If oDocument.PrinterSettings.IsValid = True Then
                oDocument.Print()
            Else
                oDocument.PrinterSettings.PrinterName = AlternatePrinter()
                oDocument.Print()
            End If
        Catch e As Printing.InvalidPrinterException
            MessageBox.Show(e.ToString)
        End Try

        oDocument.PrintController = oController
        ' Returns nPage as it stands after the Print call.
        Return nPage


    End Function

    ''' <summary>
    ''' Returns nMaxPage as it stands, without running a print pass.
    ''' </summary>
    Public Function PrintedPages() As Integer

        Return nMaxPage

    End Function


#End Region

End Class
