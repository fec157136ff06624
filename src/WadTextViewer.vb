' Shows text in the RichTextBox dfEditor of a localized dialog that can copy, save, print, zoom
' and open links. The text may be plain or RTF, and may arrive Base64-encoded and compressed.
' Three constructors load the text and fill the fields, and the menu handlers, ProcessCmdKey and
' Print read those fields later. The options dictionary passed to the third constructor controls
' the Home, End and Return keys, print preview and page numbering, the style and which about box
' opens. Zoom steps are kept in nZoom and mapped to dfEditor.ZoomFactor.
Imports System.Windows.Forms
Imports Controls1

Public Class WadTextViewer
    Private oLanguage As New Language
    ''' <summary>
    ''' Passed only to the standard about box; the third constructor is the only one that sets it.
    ''' </summary>
    Private sLicense As String = ""
    Private nVersion As Integer = 0
    ''' <summary>
    ''' Starts as an empty dictionary, so the ContainsKey calls in Print work even when no options
    ''' were given; the Home, End and Return branches read with Item and rely on their Catch when a
    ''' key is missing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Style number handed to DocumentPrinting. Only the first and third constructors set it;
    ''' otherwise it stays 0.
    ''' </summary>
    Private nStyle As Integer = 0
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Chooses the print path. True uses PreviewPrint with oPrintDocument, and False uses
    ''' DocumentPrinting. The first constructor never sets it.
    ''' </summary>
    Private bRtf As Boolean = False
    ''' <summary>
    ''' Zoom step, not a factor: a positive n means factor n, and a negative n means 1/-n. The zoom
    ''' handlers skip 0 and -1, so 1 and -2 are neighbouring steps.
    ''' </summary>
    Private nZoom As Integer = 1
    ''' <summary>
    ''' Picks the about box in mnuAbout_Click; only the third constructor sets it from the NORVIVEX
    ''' option.
    ''' </summary>
    Private bNorvivex As Boolean

#Region "Textformularspezifische Funktionen"

    ''' <summary>
    ''' Plain-text variant: the text goes in as it is, with no RTF or decompression handling, and
    ''' nStyle is kept for later printing.
    ''' </summary>
    Public Sub New(ByVal sText As String, ByVal sCaption As String, Optional ByVal bReadOnly As Boolean = False, Optional ByVal nStyle As Integer = 0)
        InitializeComponent()

        'Sprache 
        oLanguage.Style = nStyle
        Me.nStyle = nStyle
        oLanguage.FormChangeLanguage(Me, "")

        Me.Text = sCaption

        dfEditor.Text = sText

        If bReadOnly Then
            dfEditor.ReadOnly = True
        End If

    End Sub

    ''' <summary>
    ''' Variant without a style: word wrap is forced on, and bCompress and bRTF choose how sText is
    ''' decoded and where it is placed.
    ''' </summary>
    Public Sub New(ByVal sText As String, ByVal sCaption As String, Optional ByVal bReadOnly As Boolean = False, Optional ByVal bCompress As Boolean = False, Optional ByVal bRTF As Boolean = False)
        InitializeComponent()

        'Sprache
        oLanguage.FormChangeLanguage(Me, "")

        'Wortumbruch
        dfEditor.WordWrap = True

        Me.Text = sCaption

        dfEditor.Text = sText

        'Inhalt als RTF?
        Me.bRtf = bRTF

        ' Compressed input is passed through Crypt.Base64DecodeBinary and then
        ' Crypt.DecompressString; bRTF then decides whether the result goes to Rtf or Text,
        ' replacing the text set above.
        If bCompress Then
            If bRTF Then
                dfEditor.Rtf = Crypt.DecompressString(Crypt.Base64DecodeBinary(sText), False)
            Else
                dfEditor.Text = Crypt.DecompressString(Crypt.Base64DecodeBinary(sText), False)
            End If

        Else
            If bRTF Then
                dfEditor.Rtf = sText
            Else
                dfEditor.Text = sText
            End If

        End If


        If bReadOnly Then
            dfEditor.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Full variant, used when the caller has a connection, license, version and options. The Style
    ''' option is read both as a Language.ControlStyle and as an Int32 before FormChangeLanguage
    ''' runs; a missing NORVIVEX key gives the standard about box.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal sTitle As String, ByVal sText As String, ByVal nTextSize As Single, ByVal sLicense As String, ByVal nVersion As Integer, ByVal oOptions As Dictionary(Of String, Object), Optional ByVal bReadOnly As Boolean = False, Optional ByVal bCompress As Boolean = False, Optional ByVal bRTF As Boolean = False)
        InitializeComponent()

        'Texteinstellungen laden
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions.Item("Style"), Language.ControlStyle)
                nStyle = Convert.ToInt32(oOptions.Item("Style"))
            End If
        End If

        'Sprache
        oLanguage.FormChangeLanguage(Me, "")

        'Ecxtras für <NORVIVEX> laden
        If oOptions IsNot Nothing AndAlso oOptions.ContainsKey("NORVIVEX") Then
            Me.bNorvivex = CBool(oOptions.Item("NORVIVEX"))
        Else
            Me.bNorvivex = False
        End If

        Me.Text = sTitle

        dfEditor.Text = sText

        Me.sLicense = sLicense
        Me.nVersion = nVersion
        ' Keeping the empty default when Nothing is passed lets later ContainsKey and Item calls
        ' run without a null check.
        If oOptions IsNot Nothing Then Me.oOptions = oOptions
        Me.tConnection = tConnection

        ' A size of 0 keeps the designer font; any other value builds a font of that size in the
        ' form's own font family.
        If nTextSize <> 0 Then
            dfEditor.Font = New Font(Me.Font.FontFamily, nTextSize)
        End If

        ' Same decoding order as the second constructor: decode from Base64, decompress, then
        ' place the result as RTF or plain text.
        If bCompress Then
            If bRTF Then
                dfEditor.Rtf = Crypt.DecompressString(Crypt.Base64DecodeBinary(sText), False)
            Else
                dfEditor.Text = Crypt.DecompressString(Crypt.Base64DecodeBinary(sText), False)
            End If
        Else

            If bRTF Then
                dfEditor.Rtf = sText
            Else
                dfEditor.Text = sText
            End If
        End If

        'Tätigkeiten für URL festlegen
        dfEditor.DetectUrls = True

        If bReadOnly Then
            dfEditor.ReadOnly = True
        End If
    End Sub

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        dfEditor.SelectAll()
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        dfEditor.Copy()
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Print()
    End Sub

    Private Sub mnuSelectAll2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll2.Click
        dfEditor.SelectAll()
    End Sub

    Private Sub mnuCopy2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy2.Click
        dfEditor.Copy()
    End Sub

    Private Sub mnuPrint2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint2.Click
        Print()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        If bNorvivex Then
            ' The Norvivex about box receives an empty license string. The standard one receives
            ' sLicense.
            Using oPGAbout As New AboutNorvivex("", False, Me.nVersion)
                oPGAbout.StartPosition = FormStartPosition.CenterParent
                oPGAbout.ShowDialog()
            End Using
        Else
            Using oAbout As New About(Me.sLicense, False, Me.nVersion)
                oAbout.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Handles F12, Home, End and Return before the focused control sees them. A handled key falls
    ''' through to Return True, so it is consumed. Unhandled keys, and options that are False or
    ''' missing, go to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F12
                'Screenshot archivieren
                Using ofdPicSave As New SaveFileDialog
                    'Dialogtitel
                    ofdPicSave.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")

                    'Filter setzen
                    ofdPicSave.Filter = "PNG (*.png)|*.png"

                    'Standarddateiname
                    ofdPicSave.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Now()).Replace("-", "") & ".png"

                    'Standardpfad
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        ' The connection's error log path is preferred as the starting folder,
                        ' with Directorys.GetBaseDirectory as the fallback.
                        ofdPicSave.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        ofdPicSave.InitialDirectory = Directorys.GetBaseDirectory()
                    End If

                    ' The form is drawn at its full outer size before the save dialog opens, so
                    ' the dialog itself is not in the picture. The default name is the title with
                    ' invalid characters removed, an underscore, the Date2ISODate date with its
                    ' dashes dropped, and ".png".
                    Using bBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim oRectangle As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))

                        Me.DrawToBitmap(bBitmap, oRectangle)

                        If ofdPicSave.ShowDialog = DialogResult.OK Then
                            'Speichern
                            bBitmap.Save(ofdPicSave.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Keys.Home
                'Diesen Dialog ohne Zurück schließen
                Try
                    ' If Home is absent from oOptions, Item throws and the Catch hands the key to
                    ' the base class. If it is True, the dialog closes and the key is not passed
                    ' on.
                    If CBool(oOptions.Item("Home")) Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                'Diesen Dialog ohne Zurück schließen
                Try
                    If CBool(oOptions.Item("Ende")) Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Return
                'Tabulator als Return interpretieren
                Try
                    ' With TabReturn on, Return moves focus. From dfEditor, focus jumps straight
                    ' to the next control in tab order; from anywhere else, a Tab keystroke is
                    ' sent so normal tab handling runs.
                    If CBool(oOptions.Item("TabReturn")) Then
                        If Me.ActiveControl.Name = "dfEditor" Then
                            Me.GetNextControl(Me.ActiveControl, True).Focus()
                        Else
                            SendKeys.Send("{TAB}")
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True
    End Function

    Private Sub dfEditor_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dfEditor.SelectionChanged
        ' Line and column are shown 1-based. Example: if the current line begins at character
        ' index 10 and the caret is at 13, the position label shows 13 - 10 + 1 = 4.
        lbLine.Text = oLanguage.CT("Zeile") & ": " & (dfEditor.GetLineFromCharIndex(dfEditor.GetFirstCharIndexOfCurrentLine) + 1).ToString
        lbPos.Text = oLanguage.CT("Zeichen") & ": " & (dfEditor.SelectionStart - dfEditor.GetFirstCharIndexOfCurrentLine() + 1).ToString
    End Sub

    ''' <summary>
    ''' For non-RTF content, DocumentPrinting still receives dfEditor.Rtf as an RTF document. It
    ''' prints with the editor font, a document name header, page numbers and the printing date, and
    ''' shows a maximized preview unless PreviewPages is False.
    ''' </summary>
    Private Sub Print()
        'Druckvorgang starten
        If bRtf Then
            Using oPviewPrint As New PreviewPrint(Me.oPrintDocument)
                oPviewPrint.ShowDialog()
            End Using
        Else
            Using oDocumentPrinting As New DocumentPrinting(nStyle)

                If oOptions.ContainsKey("PreviewPages") Then
                    oDocumentPrinting.Preview = CBool(oOptions.Item("PreviewPages"))
                Else
                    oDocumentPrinting.Preview = True
                End If

                If oOptions.ContainsKey("PrintSimplePageNumber") Then
                    If CBool(oOptions.Item("PrintSimplePageNumber")) Then
                        oDocumentPrinting.PrintPageNumber = False
                        oDocumentPrinting.PrintSimplePageNumber = True
                    End If
                End If

                oDocumentPrinting.PreviewWindowState = FormWindowState.Maximized

                'Dokumentname 
                oDocumentPrinting.DocumentName = Me.Text
                oDocumentPrinting.PrintDocumentName = True

                ' This sets PrintPageNumber to True after the PrintSimplePageNumber check above,
                ' which is why that check is repeated after AddDocument.
                oDocumentPrinting.PrintPageNumber = True
                oDocumentPrinting.PrintPrintingDate = True
                oDocumentPrinting.PrintBorder = False

                oDocumentPrinting.BaseFont = New Font(Me.Font.FontFamily, 8.25!)

                oDocumentPrinting.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.RTF
                oDocumentPrinting.tDocument.oData = dfEditor.Rtf
                oDocumentPrinting.tDocument.sFontStyles = "r"
                oDocumentPrinting.tDocument.bBorder = False
                oDocumentPrinting.tDocument.oFont = dfEditor.Font
                oDocumentPrinting.AddDocument(oDocumentPrinting.tDocument)

                ' The repeated check comes after PrintPageNumber was set to True, so these are the
                ' page number settings in effect when Print runs.
                If oOptions.ContainsKey("PrintSimplePageNumber") Then
                    If CBool(oOptions.Item("PrintSimplePageNumber")) Then
                        oDocumentPrinting.PrintPageNumber = False
                        oDocumentPrinting.PrintSimplePageNumber = True
                    End If
                End If

                oDocumentPrinting.Print()
            End Using
        End If
    End Sub

    Private Sub oPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles oPrintDocument.PrintPage
    End Sub

    ''' <summary>
    ''' Links found by DetectUrls are started through the shell with UseShellExecute, so the link
    ''' text opens in whatever the system associates with it.
    ''' </summary>
    Private Sub dfEditor_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles dfEditor.LinkClicked
        Using pProzess As New Process
            pProzess.StartInfo.UseShellExecute = True
            pProzess.StartInfo.FileName = e.LinkText
            pProzess.Start()
        End Using
    End Sub

    ''' <summary>
    ''' Writes dfEditor.Text through ReadWrite, so RTF formatting is not saved even for RTF content;
    ''' the form title is the suggested file name.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        'Standardmäßigen Dateinamen festlegen
        ofdSave.FileName = Me.Text

        'Dialogtitel 
        ofdSave.Title = oLanguage.CT("Text speichern")

        'Filter festlegen
        ofdSave.Filter = oLanguage.CT("Textdatei") & "(*.txt)|*.txt|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"

        'Save dialog öffnen und Datei speichern
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Using oReadWrite As New ReadWrite(ofdSave.FileName)
                oReadWrite.WriteStringToFile(Me.dfEditor.Text)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Steps the zoom up by one, with a cap of 63. From -2 the step gives -1, which jumps to 1, so
    ''' zooming in from half size lands on normal size; from 3 it gives factor 4.
    ''' </summary>
    Private Sub mnuZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomIn.Click
        If nZoom < 63 Then
            nZoom += 1

            If nZoom = 0 Or nZoom = -1 Then nZoom = 1
        End If

        If nZoom < 0 Then
            dfEditor.ZoomFactor = 1 / (nZoom * -1)
        Else
            dfEditor.ZoomFactor = nZoom
        End If

    End Sub

    Private Sub mnuZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomOut.Click
        ' The floor of -63 lets nZoom reach at most -63, giving 1/63, just above the exclusive
        ' lower bound of 1/64 a RichTextBox accepts. Stepping down from 1 gives 0, which jumps to
        ' -2 (factor 0.5). For example, nZoom = -4 gives 0.25.
        If nZoom > -63 Then
            nZoom -= 1

            If nZoom = 0 Or nZoom = -1 Then nZoom = -2
        End If

        If nZoom < 0 Then
            dfEditor.ZoomFactor = 1 / (nZoom * -1)
        Else
            dfEditor.ZoomFactor = nZoom
        End If
    End Sub

    ''' <summary>
    ''' Resets both the step and the factor to 1, the neutral point both zoom handlers start from.
    ''' </summary>
    Private Sub mnuZoomOriginal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomOriginal.Click
        nZoom = 1
        dfEditor.ZoomFactor = nZoom
    End Sub

#End Region

    ''' <summary>
    ''' oLanguage is created with the form, so it is disposed together with the form.
    ''' </summary>
    Private Sub WadTextViewer_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub
End Class
