' Turns a form's controls into print entries, sets up page headers and footers, and declares the
' delegates, structures and enums the Report class shares. PrintLoadControls looks up a control's
' layout in dicPrintlControlData and its current value in dicActualData. It decides from the
' vertical position whether a line break is needed, fills the shared oPrintDocument.tDocument
' template for the control's type, passes it to AddDocument, and then hands child controls to
' PrintActualControls. HeaderAndFooter fills the same template for the logo, header text and
' footer text, and adds each item to both header lists or both footer lists. The row state
' nActualRowPosition carries over between calls, and -1 means a line break was just written.
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports System.Web


Partial Public Class Report
    Implements IDisposable


    ''' <summary>
    ''' Alle bedruckten Inhalte dieses Steuerelement auf das Papier drucken
    ''' am Ende wird es mit dem aktuellen Raster abgeschlossen
    ''' </summary>
    ''' <param name="oControl"></param>
    ''' <remarks>Es wird in diesem Steuerelement rekursiv aufgerufen</remarks>
    Private Sub PrintLoadControls(ByVal oControl As Control)
        ' Only controls with an entry in dicPrintlControlData are printed. Their children are only
        ' visited from inside this check, so a container missing from the dictionary hides
        ' everything inside it.
        Dim tControlData As CONTROL_DATA
        If dicPrintlControlData.ContainsKey(oControl.Name) Then
            tControlData = dicPrintlControlData(oControl.Name)

            ' Rows are grouped by vertical position with a tolerance of 20. With
            ' nActualRowPosition at 100, a control at Y 115 stays on the same line, while one at Y
            ' 125 first gets a NewLine and then becomes the new row. A control higher up than the
            ' current row never causes a break.
            If nActualRowPosition = -1 Then
                'es wurde ein vorzeitiger Zeilenumbruch ausgeloöst, dieser muss nicht noch mal gemacht werden
                nActualRowPosition = tControlData.nLocationY
            ElseIf nActualRowPosition + 20 < tControlData.nLocationY Then
                'Die Position der Steuerelemente haben sich geändert, es muss 
                'ein Zeilenumbruch erfolgen, da beide Elemente nicht nebeneinander stehen
                oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.NewLine
                oPrintDocument.AddDocument(oPrintDocument.tDocument)
                nActualRowPosition = tControlData.nLocationY
            End If

            ' With no current value for the control, all three strings are empty, so the
            ' value-based cases print an empty entry and check states fall back to unchecked.
            Dim tIntenData As INTERN_DATA
            If dicActualData.ContainsKey(oControl.Name) Then
                tIntenData = dicActualData(oControl.Name)
            Else
                tIntenData = New INTERN_DATA
                tIntenData.sReportValue = ""
                tIntenData.sValence = ""
                tIntenData.sLongValue = ""
            End If

            ' Dispatch is on the full runtime type name; a type not listed prints nothing itself,
            ' but its children are still visited after the Select. The same tDocument is filled
            ' before every AddDocument call, so a field set for one entry, such as
            ' nWindowsFormsPos or oFont, stays in place for later entries until it is set again.
            Select Case oControl.GetType.ToString
                Case "Controls1.Frame"
                    ' A frame always starts on a new line; its caption, if there is one, goes on a
                    ' line of its own followed by another break.
                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.NewLine
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    If Not String.IsNullOrWhiteSpace(tControlData.sControlText) Then
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
                        oPrintDocument.tDocument.sColumnAlignments = "l"
                        oPrintDocument.tDocument.oData = tControlData.sControlText.Trim
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.NewLine
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    End If
                    ' Marks that a break was just written, so the next control only takes over its
                    ' own Y as the row and no second empty line is added.
                    nActualRowPosition = -1

                Case "Controls1.Label"
                    Dim oLabel As Controls1.Label = CType(oControl, Controls1.Label)
                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                    ' The entry is placed at the control's Left on the form, so controls sharing a
                    ' row keep their horizontal positions on paper.
                    oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    oPrintDocument.tDocument.oData = tControlData.sControlText.Trim
                    ' PrintHeadlineFont is used only for this entry; the line after AddDocument
                    ' restores PrintFont so later entries are not printed in the heading font.
                    If oLabel.Heading Then oPrintDocument.tDocument.oFont = PrintHeadlineFont
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    If oLabel.Heading Then oPrintDocument.tDocument.oFont = PrintFont

                Case "Controls1.DataField"
                    Dim oDataField As Controls1.DataField = CType(oControl, Controls1.DataField)
                    ' A multiline field becomes a Text entry with no horizontal position set,
                    ' unlike a single-line field placed at its Left.
                    If oDataField.Multiline Then
                        'nur wenn das Feld Mulitline ist, wird seine bedruckung dort vorgenommen
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
                    Else
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                        oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                    End If
                    ' A non-empty sLongValue takes precedence over sReportValue and is turned into
                    ' printable text by ExtractLongText, called with False and the field's name.
                    If Not String.IsNullOrWhiteSpace(tIntenData.sLongValue) Then
                        oPrintDocument.tDocument.sColumnAlignments = "l"
                        oPrintDocument.tDocument.oData = ExtractLongText(tIntenData.sLongValue, False, oDataField.Name)
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    Else
                        oPrintDocument.tDocument.sColumnAlignments = "l"
                        oPrintDocument.tDocument.oData = tIntenData.sReportValue
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    End If

                Case "Controls1.RichTextBoxPrintCtrl"
                    ' The RTF from ExtractLongText (called with True) is assigned to a temporary
                    ' RichTextBoxPrintCtrl and read back from its Rtf property, so the entry holds
                    ' the text as the control gives it out; the control is disposed right after.
                    Dim oRichText As New Controls1.RichTextBoxPrintCtrl
                    oRichText.Rtf = ExtractLongText(tIntenData.sLongValue, True, oControl.Name)
                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.RTF
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    oPrintDocument.tDocument.oData = oRichText.Rtf
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    oRichText.Dispose()

                Case "Controls1.MaskedTextBox"
                    ' Same choice as for DataField, but always as a single-line entry at the
                    ' control's Left.
                    If Not String.IsNullOrWhiteSpace(tIntenData.sLongValue) Then
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                        oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                        oPrintDocument.tDocument.sColumnAlignments = "l"
                        oPrintDocument.tDocument.oData = ExtractLongText(tIntenData.sLongValue, False, oControl.Name)
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    Else
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                        oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                        oPrintDocument.tDocument.sColumnAlignments = "l"
                        oPrintDocument.tDocument.oData = tIntenData.sReportValue
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    End If

                Case "Controls1.ComboBox"
                    If Not String.IsNullOrWhiteSpace(tIntenData.sLongValue) Then
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                        oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                        oPrintDocument.tDocument.sColumnAlignments = "l"
                        ' Unlike the DataField and MaskedTextBox cases, this case passes an empty
                        ' name to ExtractLongText.
                        oPrintDocument.tDocument.oData = ExtractLongText(tIntenData.sLongValue, False, "")
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    Else
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                        oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                        oPrintDocument.tDocument.sColumnAlignments = "l"
                        oPrintDocument.tDocument.oData = tIntenData.sReportValue
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                    End If

                Case "Controls1.CheckBox"
                    ' A check box prints as two entries, the box with its state and then its
                    ' caption.
                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.CheckBox
                    oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    ' sValence is an integer string or empty (printed as Unchecked). 0, 1 and 2 map
                    ' to Unchecked, Checked and Indeterminate.
                    oPrintDocument.tDocument.oData = If(String.IsNullOrWhiteSpace(tIntenData.sValence), CheckState.Unchecked, CType(CInt(tIntenData.sValence), CheckState))
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)

                    ' nWindowsFormsPos is not set again for the caption, so it keeps the control's
                    ' Left from the box entry.
                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    oPrintDocument.tDocument.oData = tControlData.sControlText.Trim
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)

                Case "Controls1.ToggleSwitch"
                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.CheckBox
                    oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    ' Same mapping as for CheckBox; a non-numeric sValence makes CInt throw an
                    ' InvalidCastException.
                    oPrintDocument.tDocument.oData = If(String.IsNullOrWhiteSpace(tIntenData.sValence), CheckState.Unchecked, CType(CInt(tIntenData.sValence), CheckState))
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)

                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    oPrintDocument.tDocument.oData = tControlData.sControlText.Trim
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)

                Case "Controls1.RadioButton"
                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.RadioButton
                    oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    ' sReportValue is empty (printed as unchecked) or a string CBool accepts, such
                    ' as "True", "False" or a number.
                    If Not String.IsNullOrWhiteSpace(tIntenData.sReportValue) AndAlso CBool(tIntenData.sReportValue) Then
                        ' Only a value that CBool reads as True gives Checked, so "False" or "0"
                        ' print unchecked; a string CBool cannot read throws an
                        ' InvalidCastException.
                        oPrintDocument.tDocument.oData = CheckState.Checked
                    Else
                        oPrintDocument.tDocument.oData = CheckState.Unchecked
                    End If
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)

                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    oPrintDocument.tDocument.oData = tControlData.sControlText.Trim
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)

                Case "Controls1.PushButton"
                    'das wird nicht bedruckt

                Case "Controls1.NumericUpDown"
                    ' Numeric and date values are printed as the stored sReportValue string, with
                    ' no formatting applied here.
                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                    oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    oPrintDocument.tDocument.oData = tIntenData.sReportValue
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)

                Case "Controls1.DateTimePicker"
                    oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.SimpleText
                    oPrintDocument.tDocument.nWindowsFormsPos = oControl.Left
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                    oPrintDocument.tDocument.oData = tIntenData.sReportValue
                    oPrintDocument.AddDocument(oPrintDocument.tDocument)

                Case "Controls1.TabControl"
                    'Muss nicht bedruckt werden  

                Case "System.Windows.Forms.TabPage"
                    ' A tab page prints nothing unless PrintTabNames is set, but its children are
                    ' visited either way. When it is set, the page name goes on its own line in
                    ' PrintHeadlineFont, and -1 keeps the first control of the page from adding
                    ' another break.
                    If PrintTabNames Then
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.NewLine
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
                        oPrintDocument.tDocument.sColumnAlignments = "l"
                        oPrintDocument.tDocument.oData = tControlData.sControlText.Trim
                        oPrintDocument.tDocument.oFont = PrintHeadlineFont
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.NewLine
                        oPrintDocument.AddDocument(oPrintDocument.tDocument)
                        nActualRowPosition = -1
                        oPrintDocument.tDocument.oFont = PrintFont
                    End If
            End Select

            ' Children are printed after the parent's own entry, so a frame caption or tab name
            ' comes before its contents.
            If oControl.HasChildren Then
                PrintActualControls(oControl.Controls)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Vor- und Nachbereiten des Papier, vorab Logo, Kopfzeile, Fußzeile
    ''' </summary>
    ''' <remarks>es wird bereits vom Hauptprogramm kommend das aktuellen Raster verwendet</remarks>
    Private Sub HeaderAndFooter()
        ' Each part (logo, header text, footer text) is added to both AddHeader and AddHeader2, or
        ' to both AddFooter and AddFooter2, so each pair receives identical items. A part is
        ' skipped when its path or text is empty or whitespace.
        Dim sString As String

        sString = PrintLogo
        ' The logo is loaded only when the path is set and Files.ExistFile confirms it.
        If Not String.IsNullOrWhiteSpace(sString) AndAlso Files.ExistFile(sString) Then
            oPrintDocument.tDocument.oData = Image.FromFile(sString)
            oPrintDocument.tDocument.bImageAsBackground = PrintLogoBackground
            Select Case PrintLogoPosition
                Case TextAlign.Left
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                Case TextAlign.Center
                    ' Centering the logo sets bImage2Size instead of an alignment, so
                    ' sColumnAlignments keeps whatever value earlier entries left in it.
                    oPrintDocument.tDocument.bImage2Size = True
                Case TextAlign.Right
                    oPrintDocument.tDocument.sColumnAlignments = "r"
                Case Else
                    oPrintDocument.tDocument.sColumnAlignments = "l"
            End Select
            oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Image
            oPrintDocument.AddHeader(oPrintDocument.tDocument)
            oPrintDocument.AddHeader2(oPrintDocument.tDocument)
            ' Alignment is set back to "l" after each part so the next one starts left-aligned;
            ' bImageAsBackground is not reset and stays as set for the logo.
            oPrintDocument.tDocument.sColumnAlignments = "l"
        End If

        sString = PrintHeaderText
        If Not String.IsNullOrWhiteSpace(sString) Then
            Select Case PrintHeaderPosition
                Case TextAlign.Left
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                Case TextAlign.Center
                    oPrintDocument.tDocument.sColumnAlignments = "c"
                Case TextAlign.Right
                    oPrintDocument.tDocument.sColumnAlignments = "r"
                Case Else
                    oPrintDocument.tDocument.sColumnAlignments = "l"
            End Select
            oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
            oPrintDocument.tDocument.oFont = PrintHeaderFont
            oPrintDocument.tDocument.oData = sString
            oPrintDocument.AddHeader(oPrintDocument.tDocument)
            oPrintDocument.AddHeader2(oPrintDocument.tDocument)
            oPrintDocument.tDocument.sColumnAlignments = "l"
            oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
            ' Three space lines below the header text push the page content down; they are printed
            ' in PrintHeaderFont because oFont is not changed before them.
            oPrintDocument.tDocument.oData = " " + Environment.NewLine + " " + Environment.NewLine + " "
            oPrintDocument.AddHeader(oPrintDocument.tDocument)
            oPrintDocument.AddHeader2(oPrintDocument.tDocument)
        End If

        sString = PrintFooterText
        If Not String.IsNullOrWhiteSpace(sString) Then
            ' The separator line goes above the footer text and is only added when a footer text
            ' exists.
            If PrintFooterLine Then
                oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Line
                oPrintDocument.AddFooter(oPrintDocument.tDocument)
                oPrintDocument.AddFooter2(oPrintDocument.tDocument)
            End If
            Select Case PrintFooterPosition
                Case TextAlign.Left
                    oPrintDocument.tDocument.sColumnAlignments = "l"
                Case TextAlign.Center
                    oPrintDocument.tDocument.sColumnAlignments = "c"
                Case TextAlign.Right
                    oPrintDocument.tDocument.sColumnAlignments = "r"
                Case Else
                    oPrintDocument.tDocument.sColumnAlignments = "l"
            End Select
            oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
            ' oFont is left at PrintFooterFont when the method returns, or at PrintHeaderFont if
            ' there is header but no footer text.
            oPrintDocument.tDocument.oFont = PrintFooterFont
            oPrintDocument.tDocument.oData = sString
            oPrintDocument.AddFooter(oPrintDocument.tDocument)
            oPrintDocument.AddFooter2(oPrintDocument.tDocument)
            oPrintDocument.tDocument.sColumnAlignments = "l"
        End If
    End Sub

    ''' <summary>
    ''' Handler signatures for the Report's events; each passes the sender plus a TextEventArgs,
    ''' IntegerEventArgs, BoolEventArgs or ControlEventArgs value.
    ''' </summary>
    Public Delegate Sub ActualReportEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Delegate Sub ActualRowEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)
    Public Delegate Sub BeginDeleteEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Delegate Sub BeginSaveEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Delegate Sub ButtonNewHoldDataEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)
    Public Delegate Sub ButtonPrintReportEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)
    Public Delegate Sub ButtonSaveEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)
    Public Delegate Sub ButtonSaveNewEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)
    Public Delegate Sub ButtonSaveNewHoldDataEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)

    ''' <summary>
    ''' Layout and settings of one control, stored in dicPrintlControlData under the control's name.
    ''' The printing code here reads only nLocationY for line breaks and sControlText for captions.
    ''' </summary>
    Private Structure CONTROL_DATA
        Public sParent As String
        Public sControlType As String
        Public sControlSubType As String
        Public sControlApperance As String
        Public nLocationX As Integer
        Public nLocationY As Integer
        Public nSizeWidth As Integer
        Public nSizeHeight As Integer
        Public nAncor As Integer
        Public sControlText As String
        Public sDefaultValue As String
        Public sPrimaryKey As String
        Public sPrimaryKeyIndex As String
        Public nMaxLength As Integer
        Public sMinValue As String
        Public sMaxValue As String
        Public sValueFormat As String
        Public sValueSubFormat As String
        Public sControlSubType2 As String
        Public sFunction1 As String
        Public sFunction2 As String
        Public sBaseDirectory As String
        Public sSubControlName As String
        Public nControlIndex As Integer
    End Structure

    Public Delegate Sub ChangePasswordErrorEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Delegate Sub DataRowsEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)

    Public Enum DeletedData As Integer
        No = 0
        Yes = 1
        Both = 2
    End Enum

    Public Delegate Sub EndChangePasswordEventHandler(ByVal sender As Object, ByVal e As BoolEventArgs)
    Public Delegate Sub EndDeleteEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Delegate Sub EndSaveEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Delegate Sub ExportDataRowEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)

    ''' <summary>
    ''' Current values of one control, stored in dicActualData under the control's name.
    ''' PrintLoadControls prints sReportValue as the plain value, passes sLongValue through
    ''' ExtractLongText, and reads sValence as the state of check boxes and toggle switches.
    ''' </summary>
    Private Structure INTERN_DATA
        Public sReportValue As String
        Public sValence As String
        Public sLongValue As String
    End Structure

    Public Delegate Sub LoadedEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)
    Public Delegate Sub NewDataRowEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)

    ''' <summary>
    ''' Groups a DB_Connection with a string-to-string dictionary so the two can be passed on as a
    ''' single value.
    ''' </summary>
    Private Structure PREFETCH_ASYNC
        Public tConnection As DB_Connection
        Public dicPrefetch As Dictionary(Of String, String)
    End Structure

    Public Enum PictureImageFormat As Integer
        PNG = 0
        JPG = 1
    End Enum

    Public Enum PrimaryKeySortFormat As Integer
        [DEFAULT] = 0
        ASC = 1
        DESC = 2
        ASC_DATE_ADDED = 3
        DESC_DATE_ADDED = 4
        ASC_DATE_UPDATED = 5
        DESC_DATE_UPDATED = 6
    End Enum

    Public Enum PropertyLanguage As Integer
        Programmer = 0
        German = 1
        English = 2
        LanguageDB = 3
    End Enum

    Public Delegate Sub SavedEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)
    Public Delegate Sub SerachPercentEventHandler(ByVal sender As Object, ByVal e As IntegerEventArgs)

    ''' <summary>
    ''' In HeaderAndFooter these values select sColumnAlignments "l", "c" or "r", and any other
    ''' value falls back to "l". For the logo, Center sets bImage2Size instead of an alignment.
    ''' </summary>
    Public Enum TextAlign As Integer
        Left = 0
        Center = 1
        Right = 2
    End Enum

    Public Enum ValencesType As Integer
        NoValence = 0
        Valence = 1
        TextAndValence = 2
    End Enum

    Public Delegate Sub ValidatedEventHandler(ByVal sender As Object, ByVal e As ControlEventArgs)

End Class
