' Shows a preview of a caller-supplied PrintDocument in a form, with buttons for page layout,
' zoom, page navigation, page setup and printing. Load gives the document to the preview control
' and starts a timer, and a one-shot form timer then counts the pages by stepping the preview's
' StartPage and fills the page combobox, whose selection drives StartPage. The zoom combobox holds
' an Automatic entry followed by fixed percentages; the zoom buttons only move its index, and its
' change handler turns that index into AutoZoom or a Zoom factor. Page setup raises
' NeedPageRecount so the caller can repaginate before the preview is redrawn and recounted. The
' durations of preview rendering and of the real print are stored in fields that the caller reads
' through the Get functions.
Imports System.Drawing.Printing

Public Class PreviewPrint

#Region "Variables"
    ''' <summary>
    ''' Declared WithEvents so that oDocument_EndPrint receives its EndPrint. Load assigns this same
    ''' object to ppcPreview, so both preview rendering and the real Print in pbPrint_Click raise
    ''' that event.
    ''' </summary>
    Private WithEvents oDocument As PrintDocument
    ''' <summary>
    ''' Page count found by dtTimerStart_Tick. It stays 0 until the first tick, and pbRight, pbLeft
    ''' and pbFastRight use it as the number of coPage entries.
    ''' </summary>
    Private nMaxPage As Integer = 0
    Private oLanguage As New Language
    ''' <summary>
    ''' Window title as it was before a printer name was appended, so later title updates add the
    ''' name to this text instead of to an already extended title.
    ''' </summary>
    Private sTitle As String = ""
    ''' <summary>
    ''' Started in Load and stopped at each EndPrint. It is restarted only after the first EndPrint,
    ''' so a later EndPrint measures the time since that first one.
    ''' </summary>
    Private oTimer As New xxlTimer
    ''' <summary>
    ''' Holds the value of TimerResultNanoseconds at the latest EndPrint. The string field below
    ''' holds the matching TimerResultAutoExtended2 text.
    ''' </summary>
    Private nTimePreviewPrinting As Long
    Private sTimePreviewPrinting As String
    ''' <summary>
    ''' Set only inside pbPrint_Click after a confirmed print, so it keeps its default 0 if the user
    ''' never prints.
    ''' </summary>
    Private nTimePrinting As Long
    Private sTimePrinting As String
    ''' <summary>
    ''' Lets oDocument_EndPrint restart oTimer exactly once.
    ''' </summary>
    Private bFirst As Boolean = True
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised from pbPageSettings_Click with bBoolean set to True after the user accepts new page
    ''' settings. RaiseEvent runs the handlers before the preview is invalidated, so a handler that
    ''' repaginates the document affects the redraw that follows.
    ''' </summary>
    Public Event NeedPageRecount(ByVal sender As Object, ByVal e As BoolEventArgs)
#End Region

#Region "Properties"
    ''' <summary>
    ''' Returns the zero-based index of the first page the preview shows, which is also the selected
    ''' index of coPage after a selection there.
    ''' </summary>
    Public ReadOnly Property ActualPage() As Integer
        Get
            Return Me.ppcPreview.StartPage
        End Get
    End Property

    ''' <summary>
    ''' The three Allow flags default to False and are only copied onto the PrintDialog in
    ''' pbPrint_Click, so they must be set before the user clicks print.
    ''' </summary>
    Private _AllowSelection As Boolean = False
    Public Property AllowSelection() As Boolean
        Get
            Return _AllowSelection
        End Get
        Set(ByVal Value As Boolean)
            _AllowSelection = Value
        End Set
    End Property

    Private _AllowCurrentPage As Boolean = False
    Public Property AllowCurrentPage() As Boolean
        Get
            Return _AllowCurrentPage
        End Get
        Set(ByVal Value As Boolean)
            _AllowCurrentPage = Value
        End Set
    End Property

    Private _AllowSomePages As Boolean = False
    Public Property AllowSomePages() As Boolean
        Get
            Return _AllowSomePages
        End Get
        Set(ByVal Value As Boolean)
            _AllowSomePages = Value
        End Set
    End Property
#End Region

#Region "Functions"
    ''' <summary>
    ''' Requires a non-null document with PrinterSettings, because the title line at the end reads
    ''' PrinterName without checks.
    ''' </summary>
    Public Sub New(ByVal oDocument As PrintDocument)
        MyBase.New()

        InitializeComponent()

        ' Runs before the title is saved into sTitle, so sTitle captures the title text after
        ' FormChangeLanguage has run.
        oLanguage.FormChangeLanguage(Me, "")

        Me.oDocument = oDocument

        ' Zoomstufen in den ComboBox eintragen
        coZoom.Items.Add(oLanguage.CT("Automatisch"))
        ' The item order is fixed: index 0 is Automatic and indexes 1 to 9 run from 500% down to
        ' 10%. coZoom_SelectedIndexChanged and both zoom buttons depend on exactly these
        ' positions.
        coZoom.Items.Add("500%")
        coZoom.Items.Add("200%")
        coZoom.Items.Add("150%")
        coZoom.Items.Add("125%")
        coZoom.Items.Add("100%")
        coZoom.Items.Add("75%")
        coZoom.Items.Add("50%")
        coZoom.Items.Add("25%")
        coZoom.Items.Add("10%")

        ' Selecting index 0 raises coZoom_SelectedIndexChanged, which sets AutoZoom on the
        ' preview.
        coZoom.SelectedIndex = 0

        ' Eine Seite in der Seitenansicht anzeigen
        ppcPreview.Rows = 1
        ' Matches the red Page1 image set below, so the highlighted button agrees with the 1x1
        ' layout.
        ppcPreview.Columns = 1

        ' The resource base name is the assembly's simple name, meaning the text before the first
        ' comma of FullName, with spaces turned into underscores and ".Bitmaps" appended. For
        ' example, an assembly named "My App" gives "My_App.Bitmaps". Every layout handler
        ' rebuilds this same name.
        Dim oResources As Resources.ResourceManager = New Resources.ResourceManager(Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
        pbOnePage.Image = oResources.GetObject("Page1_red20x20")
        pbTwoPages.Image = oResources.GetObject("Page2_20x20")
        pbThreePages.Image = oResources.GetObject("Page3_20x20")
        pbFourPages.Image = oResources.GetObject("Page4_20x20")
        pbSixPages.Image = oResources.GetObject("Page6_20x20")
        pbEightPages.Image = oResources.GetObject("Page8_20x20")

        sTitle = Me.Text
        ' Shows the target printer in the title, for example "Preview (PrinterName)".
        Me.Text = sTitle & " (" & oDocument.PrinterSettings.PrinterName & ")"

    End Sub

    ''' <summary>
    ''' Same setup as the first constructor, except that it applies a style to oLanguage and
    ''' tolerates a null document or printer name, in which case the title is left as designed.
    ''' </summary>
    Public Sub New(ByVal oDocument As PrintDocument, ByVal nStyle As Integer)
        MyBase.New()

        InitializeComponent()

        ' Set before FormChangeLanguage so that call runs with the given style already set.
        oLanguage.Style = nStyle
        oLanguage.FormChangeLanguage(Me, "")

        Me.oDocument = oDocument

        ' Zoomstufen in den ComboBox eintragen
        coZoom.Items.Add(oLanguage.CT("Automatisch"))
        coZoom.Items.Add("500%")
        coZoom.Items.Add("200%")
        coZoom.Items.Add("150%")
        coZoom.Items.Add("125%")
        coZoom.Items.Add("100%")
        coZoom.Items.Add("75%")
        coZoom.Items.Add("50%")
        coZoom.Items.Add("25%")
        coZoom.Items.Add("10%")

        coZoom.SelectedIndex = 0

        ' Eine Seite in der Seitenansicht anzeigen
        ppcPreview.Rows = 1
        ppcPreview.Columns = 1

        Dim oResources As Resources.ResourceManager = New Resources.ResourceManager(Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
        pbOnePage.Image = oResources.GetObject("Page1_red20x20")
        pbTwoPages.Image = oResources.GetObject("Page2_20x20")
        pbThreePages.Image = oResources.GetObject("Page3_20x20")
        pbFourPages.Image = oResources.GetObject("Page4_20x20")
        pbSixPages.Image = oResources.GetObject("Page6_20x20")
        pbEightPages.Image = oResources.GetObject("Page8_20x20")

        sTitle = Me.Text
        ' Each level is checked separately, so a Nothing document, Nothing settings or a Nothing
        ' name all leave Me.Text unchanged instead of throwing.
        If Not oDocument Is Nothing Then
            If Not oDocument.PrinterSettings Is Nothing Then
                If Not oDocument.PrinterSettings.PrinterName Is Nothing Then
                    Me.Text = sTitle & " (" & oDocument.PrinterSettings.PrinterName & ")"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' These getters return the fields that oDocument_EndPrint and pbPrint_Click fill. They return
    ''' 0 or Nothing until the matching event or print has happened.
    ''' </summary>
    Public Function GetTimePreviewPrinting() As Long
        Return nTimePreviewPrinting
    End Function

    Public Function GetTimePreviewPrintingText() As String
        Return sTimePreviewPrinting
    End Function

    Public Function GetTimePrinting() As Long
        Return nTimePrinting
    End Function

    Public Function GetTimePrintingText() As String
        Return sTimePrinting
    End Function
#End Region

#Region "Controls"
#Region "Initialize"
    ''' <summary>
    ''' Starts oTimer before the document is attached, so the first preview rendering falls inside
    ''' the measured span.
    ''' </summary>
    Private Sub PreviewPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oTimer.Start()

        ppcPreview.Document = oDocument
        ' InvalidatePreview makes the control generate its pages again by running the document.
        ' When that run finishes, the document raises EndPrint, which stops oTimer.
        ppcPreview.InvalidatePreview()

        ' Page counting is deferred to the dtTimerStart tick, which runs after Load has returned
        ' and the form is processing messages.
        dtTimerStart.Enabled = True
    End Sub
#End Region

#Region "Toolbar"
    ''' <summary>
    ''' Each layout button sets Rows and Columns so that Rows times Columns pages are visible, then
    ''' reloads all six images with the red variant only on the clicked button.
    ''' </summary>
    Private Sub pbOnePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOnePage.Click
        ppcPreview.Rows = 1
        ppcPreview.Columns = 1

        Dim oResources As Resources.ResourceManager = New Resources.ResourceManager(Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
        pbOnePage.Image = oResources.GetObject("Page1_red20x20")
        pbTwoPages.Image = oResources.GetObject("Page2_20x20")
        pbThreePages.Image = oResources.GetObject("Page3_20x20")
        pbFourPages.Image = oResources.GetObject("Page4_20x20")
        pbSixPages.Image = oResources.GetObject("Page6_20x20")
        pbEightPages.Image = oResources.GetObject("Page8_20x20")
    End Sub

    Private Sub pbTwoPages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTwoPages.Click
        ppcPreview.Rows = 1
        ppcPreview.Columns = 2

        Dim oResources As Resources.ResourceManager = New Resources.ResourceManager(Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
        pbOnePage.Image = oResources.GetObject("Page1_20x20")
        pbTwoPages.Image = oResources.GetObject("Page2_red20x20")
        pbThreePages.Image = oResources.GetObject("Page3_20x20")
        pbFourPages.Image = oResources.GetObject("Page4_20x20")
        pbSixPages.Image = oResources.GetObject("Page6_20x20")
        pbEightPages.Image = oResources.GetObject("Page8_20x20")
    End Sub

    Private Sub pbThreePages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbThreePages.Click
        ppcPreview.Rows = 1
        ppcPreview.Columns = 3

        Dim oResources As Resources.ResourceManager = New Resources.ResourceManager(Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
        pbOnePage.Image = oResources.GetObject("Page1_20x20")
        pbTwoPages.Image = oResources.GetObject("Page2_20x20")
        pbThreePages.Image = oResources.GetObject("Page3_red20x20")
        pbFourPages.Image = oResources.GetObject("Page4_20x20")
        pbSixPages.Image = oResources.GetObject("Page6_20x20")
        pbEightPages.Image = oResources.GetObject("Page8_20x20")
    End Sub

    Private Sub pbFourPages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbFourPages.Click
        ppcPreview.Rows = 2
        ppcPreview.Columns = 2

        Dim oResources As Resources.ResourceManager = New Resources.ResourceManager(Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
        pbOnePage.Image = oResources.GetObject("Page1_20x20")
        pbTwoPages.Image = oResources.GetObject("Page2_20x20")
        pbThreePages.Image = oResources.GetObject("Page3_20x20")
        pbFourPages.Image = oResources.GetObject("Page4_red20x20")
        pbSixPages.Image = oResources.GetObject("Page6_20x20")
        pbEightPages.Image = oResources.GetObject("Page8_20x20")
    End Sub

    Private Sub pbSixPages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSixPages.Click
        ppcPreview.Rows = 2
        ppcPreview.Columns = 3

        Dim oResources As Resources.ResourceManager = New Resources.ResourceManager(Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
        pbOnePage.Image = oResources.GetObject("Page1_20x20")
        pbTwoPages.Image = oResources.GetObject("Page2_20x20")
        pbThreePages.Image = oResources.GetObject("Page3_20x20")
        pbFourPages.Image = oResources.GetObject("Page4_20x20")
        pbSixPages.Image = oResources.GetObject("Page6_red20x20")
        pbEightPages.Image = oResources.GetObject("Page8_20x20")
    End Sub

    ''' <summary>
    ''' A 2 by 4 grid shows eight pages at once.
    ''' </summary>
    Private Sub pbEightPages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEightPages.Click
        ppcPreview.Rows = 2
        ppcPreview.Columns = 4

        Dim oResources As Resources.ResourceManager = New Resources.ResourceManager(Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
        pbOnePage.Image = oResources.GetObject("Page1_20x20")
        pbTwoPages.Image = oResources.GetObject("Page2_20x20")
        pbThreePages.Image = oResources.GetObject("Page3_20x20")
        pbFourPages.Image = oResources.GetObject("Page4_20x20")
        pbSixPages.Image = oResources.GetObject("Page6_20x20")
        pbEightPages.Image = oResources.GetObject("Page8_red20x20")
    End Sub

    ''' <summary>
    ''' Prints through a PrintDialog bound to the previewed document and then closes the form. If
    ''' the dialog is cancelled, nothing changes and the form stays open.
    ''' </summary>
    Private Sub pbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrint.Click
        Using oPrintDialog As New PrintDialog

            ' Einstellungen setzen
            oPrintDialog.AllowSelection = AllowSelection
            ' The dialog's page-range options follow the public Allow properties.
            oPrintDialog.AllowCurrentPage = AllowCurrentPage
            oPrintDialog.AllowSomePages = AllowSomePages
            oPrintDialog.ShowNetwork = True

            ' Vorlage, mit Werten versehen (Ränder!)
            Dim nPageMarginTop As Integer = Me.ppcPreview.Document.DefaultPageSettings.Margins.Top
            ' The four margins are read before the dialog opens and written back after OK.
            ' Whatever the dialog does to the page settings, the print then uses the margins the
            ' preview had.
            Dim nPageMarginBottom As Integer = Me.ppcPreview.Document.DefaultPageSettings.Margins.Bottom
            Dim nPageMarginLeft As Integer = Me.ppcPreview.Document.DefaultPageSettings.Margins.Left
            Dim nPageMarginRight As Integer = Me.ppcPreview.Document.DefaultPageSettings.Margins.Right
            ' Binding the document makes the dialog open with that document's current printer
            ' settings.
            oPrintDialog.Document = Me.ppcPreview.Document

            ' Dialog anzeigen und falls Drucken gedrückt (= OK)
            ' Einstellungen für die PreviewPrint-Form kopieren
            ' und die Vorlage wieder beschreiben
            If oPrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Copies the printer choice and page settings from the dialog back to the
                ' document, then restores the saved margins over them.
                Me.ppcPreview.Document.PrinterSettings = oPrintDialog.PrinterSettings
                Me.ppcPreview.Document.DefaultPageSettings = oPrintDialog.Document.DefaultPageSettings
                Me.ppcPreview.Document.DefaultPageSettings.Margins.Top = nPageMarginTop
                Me.ppcPreview.Document.DefaultPageSettings.Margins.Bottom = nPageMarginBottom
                Me.ppcPreview.Document.DefaultPageSettings.Margins.Left = nPageMarginLeft
                Me.ppcPreview.Document.DefaultPageSettings.Margins.Right = nPageMarginRight

                ' Drucken
                Dim oTimerTemp As New xxlTimer
                ' A separate timer measures only the Print call, leaving oTimer's preview
                ' measurement alone. Print still raises EndPrint on this same document, so
                ' oDocument_EndPrint also runs during it.
                oTimerTemp.Start()

                ' Print runs before the form closes, so nTimePrinting and sTimePrinting hold the
                ' time of this print once the caller regains control. Under Mono the document keeps
                ' the preview's controller after the preview, so the print gets a standard one.
                Me.ppcPreview.Document.PrintController = New StandardPrintController
                Me.ppcPreview.Document.Print()

                oTimerTemp.Stop()
                nTimePrinting = oTimerTemp.TimerResultNanoseconds
                sTimePrinting = oTimerTemp.TimerResultAutoExtended2

                ' Den Fenstertitel mit dem gewählten Drucker setzen
                Me.Text = sTitle & " (" & oPrintDialog.PrinterSettings.PrinterName & ")"
                ' das Form schließen
                Me.Close()
            End If

        End Using
    End Sub

    ' Standarddrucker setzen
    Private Sub SetDefaultPrinter(ByVal sDefaultPrinter As String)
        ' Changes the system default printer through late binding to the Windows Script Host
        ' WScript.Network COM object, by invoking its SetDefaultPrinter method with the given
        ' printer name.
        Dim network As Type = Type.GetTypeFromProgID("WScript.Network")
        Dim instance As Object = Activator.CreateInstance(network)

        ' Drucker setzen
        Call network.InvokeMember("SetDefaultPrinter", Reflection.BindingFlags.InvokeMethod, Nothing, instance, New Object() {sDefaultPrinter})
    End Sub

    ''' <summary>
    ''' Moves one page forward with wrap-around. For example, with nMaxPage = 5 the index goes from
    ''' 3 to 4, and from 4 back to 0. The coPage handler then moves the preview.
    ''' </summary>
    Private Sub pbRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRight.Click
        ' Die Seite kann umgeblättert werden
        If coPage.SelectedIndex < nMaxPage - 1 Then
            coPage.SelectedIndex += 1
        Else
            coPage.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Moves one page back with wrap-around. For example, with nMaxPage = 5 the index goes from 0
    ''' to 4.
    ''' </summary>
    Private Sub pbLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLeft.Click
        ' Die Seite kann umgeblättert werden
        If coPage.SelectedIndex > 0 Then
            coPage.SelectedIndex -= 1
        Else
            coPage.SelectedIndex = nMaxPage - 1
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the first page through coPage, so the preview follows through
    ''' coPage_SelectedIndexChanged.
    ''' </summary>
    Private Sub pbFastLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbFastLeft.Click
        coPage.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' A lower combobox index means a larger zoom. From Automatic, the button picks the first fixed
    ''' level strictly above the current automatic zoom. For example, 0.6 is below 0.75, so index 6
    ''' (75%) is chosen, and exactly 1.0 fails the &lt; 1.0 test and goes to index 4 (125%).
    ''' </summary>
    Private Sub pbZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbZoomIn.Click
        If coZoom.SelectedIndex = 0 Then
            Dim nZoomActual As Double = ppcPreview.Zoom

            If nZoomActual < 0.1 Then
                coZoom.SelectedIndex = 9
            ElseIf nZoomActual < 0.25 Then
                coZoom.SelectedIndex = 8
            ElseIf nZoomActual < 0.5 Then
                coZoom.SelectedIndex = 7
            ElseIf nZoomActual < 0.75 Then
                coZoom.SelectedIndex = 6
            ElseIf nZoomActual < 1.0 Then
                coZoom.SelectedIndex = 5
            ElseIf nZoomActual < 1.25 Then
                coZoom.SelectedIndex = 4
            ElseIf nZoomActual < 1.5 Then
                coZoom.SelectedIndex = 3
            ElseIf nZoomActual < 2.0 Then
                coZoom.SelectedIndex = 2
            ElseIf nZoomActual < 5.0 Then
                ' Any automatic zoom from 2.0 up to just below 5.0 goes straight to 500%.
                coZoom.SelectedIndex = 1
            Else
                ' Reached only from Automatic with a zoom of 5.0 or more. Since the index is then
                ' 0, it selects index 8 (25%).
                If coZoom.SelectedIndex > 0 Then
                    coZoom.SelectedIndex -= 1
                Else
                    coZoom.SelectedIndex = 8
                End If
            End If
        Else
            ' From a fixed level the index drops by one. From 500% at index 1 this leads to index
            ' 0, Automatic.
            If coZoom.SelectedIndex > 0 Then
                coZoom.SelectedIndex -= 1
            Else
                coZoom.SelectedIndex = 8
            End If
        End If
    End Sub

    ''' <summary>
    ''' From Automatic, the button picks the first fixed level strictly below the current automatic
    ''' zoom. For example, 0.6 is above 0.5, so index 7 (50%) is chosen, and anything above 0.01 up
    ''' to 0.25 gives index 9 (10%).
    ''' </summary>
    Private Sub pbZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbZoomOut.Click
        If coZoom.SelectedIndex = 0 Then
            Dim nZoomActual As Double = ppcPreview.Zoom

            If nZoomActual > 5.0 Then
                coZoom.SelectedIndex = 1
            ElseIf nZoomActual > 2.0 Then
                coZoom.SelectedIndex = 2
            ElseIf nZoomActual > 1.5 Then
                coZoom.SelectedIndex = 3
            ElseIf nZoomActual > 1.25 Then
                coZoom.SelectedIndex = 4
            ElseIf nZoomActual > 1.0 Then
                coZoom.SelectedIndex = 5
            ElseIf nZoomActual > 0.75 Then
                coZoom.SelectedIndex = 6
            ElseIf nZoomActual > 0.5 Then
                coZoom.SelectedIndex = 7
            ElseIf nZoomActual > 0.25 Then
                coZoom.SelectedIndex = 8
            ElseIf nZoomActual > 0.01 Then
                coZoom.SelectedIndex = 9
            Else
                ' Reached only from Automatic with a zoom of 0.01 or less. Index 0 plus one is
                ' index 1, which is 500%.
                If coZoom.SelectedIndex + 1 < coZoom.Items.Count Then
                    coZoom.SelectedIndex += 1
                Else
                    coZoom.SelectedIndex = 0
                End If
            End If
        Else
            ' From a fixed level the index rises by one. From 10% at index 9 it wraps to index 0,
            ' Automatic.
            If coZoom.SelectedIndex + 1 < coZoom.Items.Count Then
                coZoom.SelectedIndex += 1
            Else
                coZoom.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub coZoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coZoom.SelectedIndexChanged
        ' Turns the combobox index into a preview zoom: index 0 lets the control fit the page
        ' itself, and indexes 1 to 9 turn AutoZoom off and set the factor matching the item text,
        ' such as 1.25 for "125%". Any other index, including -1, leaves the preview unchanged.
        Select Case coZoom.SelectedIndex
            Case 0
                ppcPreview.AutoZoom = True
            Case 1
                ppcPreview.AutoZoom = False
                ppcPreview.Zoom = 5.0
            Case 2
                ppcPreview.AutoZoom = False
                ppcPreview.Zoom = 2.0
            Case 3
                ppcPreview.AutoZoom = False
                ppcPreview.Zoom = 1.5
            Case 4
                ppcPreview.AutoZoom = False
                ppcPreview.Zoom = 1.25
            Case 5
                ppcPreview.AutoZoom = False
                ppcPreview.Zoom = 1.0
            Case 6
                ppcPreview.AutoZoom = False
                ppcPreview.Zoom = 0.75
            Case 7
                ppcPreview.AutoZoom = False
                ppcPreview.Zoom = 0.5
            Case 8
                ppcPreview.AutoZoom = False
                ppcPreview.Zoom = 0.25
            Case 9
                ppcPreview.AutoZoom = False
                ppcPreview.Zoom = 0.1
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Jumps to the last counted page. This is index nMaxPage - 1, for example 4 when there are
    ''' five pages.
    ''' </summary>
    Private Sub pbFastRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbFastRight.Click
        coPage.SelectedIndex = nMaxPage - 1
    End Sub

    ''' <summary>
    ''' Unlike pbPrint_Click, the dialog has no document and nothing is copied back from it. Its OK
    ''' result alone decides whether the document prints, using a standard print controller.
    ''' </summary>
    Private Sub pbPrintSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using oPrintDialog As New PrintDialog
            If oPrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ppcPreview.Document.PrintController = New StandardPrintController
                ppcPreview.Document.Print()
            End If
        End Using
    End Sub

    Private Sub dtTimerStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTimerStart.Tick
        ' Disabled first, so each enable produces exactly one count.
        dtTimerStart.Enabled = False

        ' Den Combobox löschen
        coPage.Items.Clear()

        ' Counts pages by stepping StartPage in a 1x1 layout. The loop relies on the preview
        ' control refusing to move StartPage beyond the last page. The user's grid is saved and
        ' restored around the count so a multi-page layout does not limit how far StartPage can
        ' move.
        Dim n As Integer = 0
        Dim nRows As Integer = ppcPreview.Rows
        Dim nColumns As Integer = ppcPreview.Columns
        ppcPreview.Rows = 1
        ppcPreview.Columns = 1

        ' Trace with three pages, starting at page 0: StartPage goes 1 (n = 1), then 2 (n = 2),
        ' then stays 2 (n = 3), and 2 < 3 ends the loop with n = 3. The n > 9999 test caps the
        ' count at 10000 if StartPage never stops moving.
        Do
            ppcPreview.StartPage += 1

            n += 1
        Loop Until ppcPreview.StartPage < n Or n > 9999

        ppcPreview.Rows = nRows
        ppcPreview.Columns = nColumns

        ' The loop leaves StartPage on the last page. Selecting index 0 below moves the preview
        ' back to the first page.
        nMaxPage = n

        ' Die Seiten in den Combobox eintragen
        If nMaxPage > 0 Then
            ' Entries are the one-based page numbers "1" to nMaxPage, so the entry at index i
            ' names page i + 1.
            Dim sValue(nMaxPage - 1) As String

            If n > 0 Then
                For n = 0 To nMaxPage - 1
                    sValue(n) = (n + 1).ToString
                Next
            End If

            coPage.Items.AddRange(sValue)

            ' After Clear the selection is -1, so setting 0 always raises
            ' coPage_SelectedIndexChanged and moves the preview to the first page.
            coPage.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The zero-based index maps straight to StartPage. For example, selecting the entry "3" (index
    ''' 2) shows the third page first.
    ''' </summary>
    Private Sub coPage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coPage.SelectedIndexChanged
        ppcPreview.StartPage = coPage.SelectedIndex
    End Sub

    ''' <summary>
    ''' Opens page setup on the document's current settings. On OK, it applies the new settings,
    ''' asks the caller to repaginate, redraws and recounts the pages.
    ''' </summary>
    Private Sub pbPageSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPageSettings.Click
        ' Neue Instanz ist notwendig wegen dem Papierformat in der Listbox
        oPageSetupDialog = New PageSetupDialog

        ' Prüfen ob ein Standardpapierformat vorhanden
        If ppcPreview.Document.DefaultPageSettings.PaperSize.Kind = PaperKind.Custom Then
            ' PaperSize takes hundredths of an inch, so this size is 827 by 1169.
            Dim oPaperSize As New PaperSize("A4", 827, 1169)
            ' The size object is given the enum's name "A4" and then assigned to the document.
            ' This gives the dialog a named paper size to show instead of a custom one.
            oPaperSize.PaperName = PaperKind.A4.ToString
            ppcPreview.Document.DefaultPageSettings.PaperSize = oPaperSize
        End If

        ' Enable metric settings for countries which use metric (like Germany :))
        oPageSetupDialog.EnableMetric = System.Globalization.RegionInfo.CurrentRegion.IsMetric

        ' Drucker selektieren
        oPageSetupDialog.PageSettings = ppcPreview.Document.DefaultPageSettings
        ' The dialog edits the document's own settings objects, and the PageSettings it returns on
        ' OK are assigned back to the document.
        oPageSetupDialog.PrinterSettings = ppcPreview.Document.PrinterSettings

        If oPageSetupDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ppcPreview.Document.DefaultPageSettings = oPageSetupDialog.PageSettings

            ' Dem aufrufer mitteilen, dass eventuell Seiten neu berechnet
            ' werden sollten, da sich das Seitenformat geändert haben könnte.
            Dim oEventArgs As New BoolEventArgs
            ' The event argument carries True.
            oEventArgs.bBoolean = True
            RaiseEvent NeedPageRecount(Me, oEventArgs)

            ' Neu zeichnen
            ppcPreview.InvalidatePreview()

            ' Re-enabling the one-shot timer makes dtTimerStart_Tick count the pages again and
            ' refill coPage, since the new page size can change the page count.
            dtTimerStart.Enabled = True
        End If
    End Sub
#End Region

#Region "Formclose"
    ''' <summary>
    ''' Disposes the Language object this form created for its translations.
    ''' </summary>
    Private Sub PreviewPrint_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Not oLanguage Is Nothing Then
            oLanguage.Dispose()
        End If
    End Sub
#End Region

#Region "EndPrint"
    ''' <summary>
    ''' Runs after each pass of the document, from both preview rendering and real printing, and
    ''' stores oTimer's result each time.
    ''' </summary>
    Private Sub oDocument_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles oDocument.EndPrint
        oTimer.Stop()
        nTimePreviewPrinting = oTimer.TimerResultNanoseconds
        sTimePreviewPrinting = oTimer.TimerResultAutoExtended2

        ' Only the first EndPrint restarts oTimer. Every later EndPrint stores the time since that
        ' first one without restarting the timer.
        If bFirst = True Then
            bFirst = False

            oTimer.Start()
        End If
    End Sub
#End Region
#End Region

End Class
