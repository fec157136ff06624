Option Explicit On
Option Strict On
Imports System.Drawing.Printing
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class WadOptions
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field becomes a property whose setter moves any Handles-clause
    ''' handlers from the old control to the new one, so replacing a control at run time keeps its
    ''' event wiring. Until a field is assigned it is Nothing, and reaching into its members then
    ''' throws NullReferenceException.
    ''' </summary>
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbPrintLogoDelete As Controls1.PushButton
    Friend WithEvents cbAnamnese2 As Controls1.CheckBox
    Friend WithEvents pbPrintFormatDelete As Controls1.PushButton
    Friend WithEvents pbKisOutputFormatDelete As Controls1.PushButton
    ''' <summary>
    ''' rbKisSystemHtml and rbKisSystemPdfXml are separate fields, so code that reads the chosen
    ''' option has to test each of them by name.
    ''' </summary>
    Friend WithEvents rbKisSystemHtml As Controls1.RadioButton
    ''' <summary>
    ''' A frame field does not hold the controls placed in it. Whether dfProxy, udProxyPort and
    ''' their labels sit inside frProxy is decided where the controls are added to a Controls
    ''' collection, not by these declarations.
    ''' </summary>
    Friend WithEvents frProxy As Controls1.Frame
    Friend WithEvents dfProxy As Controls1.DataField
    ''' <summary>
    ''' Like udSMTPPort, this gives a Decimal that must be converted explicitly and a port that lies
    ''' between 0 and 65535.
    ''' </summary>
    Friend WithEvents udProxyPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbProxyPort As Controls1.Label
    Friend WithEvents lbProxy As Controls1.Label
    Friend WithEvents cbPrintFooterBold As Controls1.CheckBox
    Friend WithEvents cbPrintHeaderBold As Controls1.CheckBox
    Friend WithEvents picPrintLogo As Controls1.ImageBox
    Friend WithEvents cbRelevanceTree As Controls1.CheckBox
    Friend WithEvents frKisImport As Controls1.Frame
    Friend WithEvents frKisExport As Controls1.Frame
    Friend WithEvents frmCsv As Controls1.Frame
    Friend WithEvents coDelimiter As Controls1.ComboBox
    Friend WithEvents lbCsvExtension As Controls1.Label
    Friend WithEvents lbDelimiter As Controls1.Label
    Friend WithEvents rbCsvExtensionCsv As Controls1.RadioButton
    Friend WithEvents rbCsvExtensionTxt As Controls1.RadioButton
    ''' <summary>
    ''' tpDesign and tpUser are plain System.Windows.Forms.TabPage objects rather than Controls1
    ''' types. A TabPage is shown only after it is added to a TabControl's TabPages collection.
    ''' </summary>
    Friend WithEvents tpDesign As System.Windows.Forms.TabPage
    Friend WithEvents cbClassicTabPage As Controls1.CheckBox
    Friend WithEvents cbMaximize As Controls1.CheckBox
    Friend WithEvents coStyle As Controls1.ComboBox
    Friend WithEvents lbStyle As Controls1.Label
    Friend WithEvents cbZoom As Controls1.CheckBox
    ''' <summary>
    ''' Unlike the Controls1.ImageBox used for picPrintLogo, this is a standard
    ''' System.Windows.Forms.PictureBox, so it exposes exactly that class's members and events.
    ''' </summary>
    Friend WithEvents picAlternatingRowsColor As System.Windows.Forms.PictureBox
    Friend WithEvents pbAlternatingRowColor As Controls1.PushButton
    Friend WithEvents lbZoom As Controls1.Label
    ''' <summary>
    ''' nudZoom is a Controls1.NumericUpDown, while udProxyPort is the framework NumericUpDown. They
    ''' are distinct types, so a member or conversion that works for one is not implied for the
    ''' other.
    ''' </summary>
    Friend WithEvents nudZoom As Controls1.NumericUpDown
    Friend WithEvents frPrintPages As Controls1.Frame
    Friend WithEvents cbPrintSimplePageNumber As Controls1.CheckBox
    Friend WithEvents frOptionsProtocol As Controls1.Frame
    Friend WithEvents cbReadingTimeMin As Controls1.CheckBox
    Friend WithEvents cbReadingTimeDays As Controls1.CheckBox
    Friend WithEvents cbReadingTimeStandard As Controls1.CheckBox
    Friend WithEvents cbSortPrinting As Controls1.CheckBox
    Friend WithEvents cbNoTyp1Printing As Controls1.CheckBox
    Friend WithEvents cbFullReactionOnly As Controls1.CheckBox
    Friend WithEvents cbExtendedPrinting As Controls1.CheckBox
    Friend WithEvents cbWastePaper As Controls1.CheckBox
    Friend WithEvents frOptionsSpecial As Controls1.Frame
    Friend WithEvents cbHfg As Controls1.CheckBox
    Friend WithEvents cbSort As Controls1.CheckBox
    Friend WithEvents frOptions As Controls1.Frame
    Friend WithEvents cbGlobalProtocolReadingTimes As Controls1.CheckBox
    Friend WithEvents cbZip As Controls1.CheckBox
    Friend WithEvents cbManyCases As Controls1.CheckBox
    Friend WithEvents cbDoubleTesting As Controls1.CheckBox
    Friend WithEvents cbSubstance As Controls1.CheckBox
    Friend WithEvents cbStation As Controls1.CheckBox
    Friend WithEvents cbPrintPreview As Controls1.CheckBox
    Friend WithEvents cbExtendedRelevanceDescription As Controls1.CheckBox
    Friend WithEvents cbExtendedHight As Controls1.CheckBox
    Friend WithEvents lbDefaultTime4 As Controls1.Label
    Friend WithEvents lbDefaultTime3 As Controls1.Label
    Friend WithEvents lbDefaultTime2 As Controls1.Label
    Friend WithEvents lbDefaultTime1 As Controls1.Label
    Friend WithEvents coDefaultTime4 As Controls1.ComboBox
    Friend WithEvents coDefaultTime3 As Controls1.ComboBox
    Friend WithEvents coDefaultTime2 As Controls1.ComboBox
    Friend WithEvents coDefaultTime1 As Controls1.ComboBox
    Friend WithEvents frFreeText As Controls1.Frame
    Friend WithEvents frLetterTo As Controls1.Frame
    Friend WithEvents frDefaultTime As Controls1.Frame
    Friend WithEvents frAnamnese As Controls1.Frame
    Friend WithEvents frKeyboard As Controls1.Frame
    Friend WithEvents pbDefaultTimeDau As Controls1.PushButton
    Friend WithEvents cbKisImportCase As Controls1.ToggleSwitch
    Friend WithEvents cbKisImportPatient As Controls1.ToggleSwitch
    Friend WithEvents pbKisImportOptions As Controls1.PushButton
    Friend WithEvents pbKisImport As Controls1.PushButton
    Friend WithEvents cbKisExportCase As Controls1.ToggleSwitch
    Friend WithEvents cbKisExportPatient As Controls1.ToggleSwitch
    Friend WithEvents pbKisBaseExport As Controls1.PushButton
    Friend WithEvents pbKisExportOptions As Controls1.PushButton
    Friend WithEvents cbKisExportBaseTables As Controls1.ToggleSwitch
    Friend WithEvents cbKisExportProtocol As Controls1.ToggleSwitch
    Friend WithEvents cbKisExportFindings As Controls1.ToggleSwitch
    Friend WithEvents pbKisImportHelp As Controls1.PushButton
    Friend WithEvents pbKisBaseInfo As Controls1.PushButton
    Friend WithEvents pbKisExportHelp As Controls1.PushButton
    Friend WithEvents cbKisImportTesting As Controls1.ToggleSwitch
    Friend WithEvents cbDataExportVersion2 As Controls1.CheckBox
    Friend WithEvents rbKisSystemPdfXml As Controls1.RadioButton
    Friend WithEvents tpUser As System.Windows.Forms.TabPage
    Friend WithEvents frUser As Controls1.Frame
    Friend WithEvents cbTransfer As Controls1.CheckBox
    Friend WithEvents cbDeleteCase As Controls1.CheckBox
    Friend WithEvents cbQM As Controls1.CheckBox
    Friend WithEvents cbAdditionalQuestions As Controls1.CheckBox
    Friend WithEvents cbViewBasic As Controls1.CheckBox
    Friend WithEvents cbTestblock2 As Controls1.CheckBox
    Friend WithEvents cbNorvivexExtendedTestSeriesManagement As Controls1.CheckBox
    Friend WithEvents cbMaximizeReaction As Controls1.CheckBox
    Friend WithEvents cbMaximizeAnamnese As Controls1.CheckBox
    Friend WithEvents cbExamdateAsTestdate As Controls1.CheckBox
    ''' <summary>
    ''' The KIS output controls come in numbered sets for 2 to 4: a delete button, a label, a push
    ''' button and a data field. The first folder combo is the unnumbered coKisOutputFolder. These
    ''' are independent fields, not an array, so any loop over the sets has to list each field
    ''' explicitly.
    ''' </summary>
    Friend WithEvents pbKisOutputDelete4 As Controls1.PushButton
    Friend WithEvents lbKisOutput4 As Controls1.Label
    Friend WithEvents pbKisOutput4 As Controls1.PushButton
    Friend WithEvents dfKisOutputFolder4 As Controls1.DataField
    Friend WithEvents pbKisOutputDelete3 As Controls1.PushButton
    Friend WithEvents lbKisOutput3 As Controls1.Label
    Friend WithEvents pbKisOutput3 As Controls1.PushButton
    Friend WithEvents dfKisOutputFolder3 As Controls1.DataField
    Friend WithEvents pbKisOutputDelete2 As Controls1.PushButton
    Friend WithEvents lbKisOutput2 As Controls1.Label
    Friend WithEvents pbKisOutput2 As Controls1.PushButton
    Friend WithEvents dfKisOutputFolder2 As Controls1.DataField
    ''' <summary>
    ''' Declaring the combos from 4 down to 1 has no effect on layout or tab order. Those follow
    ''' from the order in which controls are added and from their TabIndex values.
    ''' </summary>
    Friend WithEvents coKisOutputFolder4 As Controls1.ComboBox
    Friend WithEvents coKisOutputFolder3 As Controls1.ComboBox
    Friend WithEvents coKisOutputFolder2 As Controls1.ComboBox
    Friend WithEvents coKisOutputFolder As Controls1.ComboBox


#Region " Attributes "

    ''' <summary>
    ''' Private and without an initializer, tConnection keeps DB_Connection's default value until
    ''' this class assigns it. Code outside the form cannot set it directly.
    ''' </summary>
    Private tConnection As DB_Connection

    ''' <summary>
    ''' Color is a structure, so this field is never Nothing; before it is assigned it holds
    ''' Color.Empty, which compares unequal to a named color with the same ARGB value.
    ''' </summary>
    Private oAlternatingRowsColor As Drawing.Color

    ''' <summary>
    ''' sLanguageId starts as Nothing. VB's = and &lt;&gt; treat a Nothing String as equal to an
    ''' empty string, but calling an instance member such as Length or Trim on it throws
    ''' NullReferenceException. String.IsNullOrEmpty covers both cases.
    ''' </summary>
    Private sLanguageId As String


    ''' <summary>
    ''' Declared without a size, so the array is Nothing until it is assigned and its length is set
    ''' by whatever array is assigned.
    ''' </summary>
    Private asDefaultTime As String()

    ''' <summary>
    ''' The single As clause applies to every name in the list, so all four fields are String
    ''' arrays, and each stays Nothing until it is assigned.
    ''' </summary>
    Private asDefaultTime1, asDefaultTime2, asDefaultTime3, asDefaultTime4 As String()

    ''' <summary>
    ''' A Boolean field starts as False until it is assigned, and being Private, only this class can
    ''' change it.
    ''' </summary>
    Private bNoMessages As Boolean

#End Region ' Attributes

#Region " Events "


#End Region


End Class
