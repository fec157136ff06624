 Imports System
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Security.Cryptography

Partial Public Class Report
    Implements IDisposable

#Region " Const "


    Private dbData As Database


    Private asReports() As String


    Private oFirstImputControl As System.Windows.Forms.Control
    Private oFirstKeyControl As System.Windows.Forms.Control
    Private oLastKeyControl As System.Windows.Forms.Control

    Private sTranslateDeleteQuestion As String

    ' Property values
    Private oFramePropertyLanguage As PropertyLanguage

    Private nBaseFontSize As Single


    Private oPrimayKeyListControl As Controls1.ComboBox
    Private oPrimaryKeySort As PrimaryKeySortFormat

    Private nRounds As Integer

#End Region

#Region " Events "

    ''' <summary>
    ''' See <see cref="iProperties.DataRows">DataRows</see>.
    ''' </summary>
    Public Event DataRows As DataRowsEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.NewDataRow">NewDataRow</see>.
    ''' </summary>
    Public Event NewDataRow As NewDataRowEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.Validated">Validated</see>.
    ''' </summary>
    Public Event Validated As ValidatedEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.Saved">Saved</see>.
    ''' </summary>
    Public Event Saved As SavedEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.Loaded">Loaded</see>.
    ''' </summary>
    Public Event Loaded As LoadedEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.ActualRow">ActualRow</see>.
    ''' </summary>
    Public Event ActualRow As ActualRowEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.ActualReport">ActualReport</see>.
    ''' </summary>
    Public Event ActualReport As ActualReportEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.BeginSave">BeginSave</see>
    ''' </summary>
    Public Event BeginSave As BeginSaveEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.BeginDelete">BeginDelete</see>
    ''' </summary>
    Public Event BeginDelete As BeginDeleteEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.EndSave">EndSave</see>
    ''' </summary>
    Public Event EndSave As EndSaveEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.EndDelete">EndDelete</see>
    ''' </summary>
    Public Event EndDelete As EndDeleteEventHandler


    ''' <summary>
    ''' See <see cref="iEvents.ButtonSave">ButtonSave</see>.
    ''' </summary>
    Public Event ButtonSave As ButtonSaveEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.ButtonSaveNew">ButtonSaveNew</see>.
    ''' </summary>
    Public Event ButtonSaveNew As ButtonSaveNewEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.ButtonNewHoldData">ButtonNewHoldData</see>.
    ''' </summary>
    Public Event ButtonNewHoldData As ButtonNewHoldDataEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.ButtonSaveNewHoldData">ButtonSaveNewHoldData</see>.
    ''' </summary>
    Public Event ButtonSaveNewHoldData As ButtonSaveNewHoldDataEventHandler

    ''' <summary>
    ''' See <see cref="iEvents.ButtonPrintReport">ButtonPrintReport</see>.
    ''' </summary>
    Public Event ButtonPrintReport As ButtonPrintReportEventHandler


    ''' <summary>
    ''' See <see cref="iEvents.EndChangePassword">EndChangePassword</see>.
    ''' </summary>
    Public Event EndChangePassword As EndChangePasswordEventHandler

#End Region

#Region " Private Variables "

#End Region

#Region " Properties "





    ''' <summary>
    ''' Specify the raw export format of the BLOB type.(Base64)
    ''' </summary>
    ''' <value>True</value>
    Private _ExportDataFormatRaw As Boolean

#Region " Export "

    ''' <summary>
    ''' Defines name of table to export.
    ''' </summary>
    Private _ExportTableName As String

    ''' <summary>
    ''' Defines the <see cref="ValencesType">ValencesType</see> of the export
    ''' </summary>
    Private _ExportValence As ValencesType

    ''' <summary>
    ''' Specify if only unassigned data should exported
    ''' </summary>
    Private _ExportOversizeTable As Boolean

    ''' <summary>
    ''' Specify the date format
    ''' </summary>
    ''' <value>True</value>
    Private _ExportIsoDate As Boolean

    ''' <summary>
    ''' Specify if the data should export as text or as encrypted data.
    ''' </summary>
    ''' <value>True</value>
    Private _ExportRawData As Boolean

    ''' <summary>
    ''' Specify if the data presented or the raw <see cref="DeletedData">DeletedData</see>.
    ''' </summary>
    Private _ExportDeletedData As DeletedData

    ''' <summary>
    ''' specify if the RTF, EMF and DOC data should exported as text or as encrypted data.
    ''' </summary>
    ''' <value>True</value>
    Private _ExportRtfAsText As Boolean


    ''' <summary>
    ''' Contains the columns to be exported.
    ''' </summary>
    Private _ExportColumns As Dictionary(Of System.String, System.String)

#End Region

#Region "Print "



    ''' <summary>
    ''' Determinate/Sets the standard font for printing .
    ''' </summary>
    Private _PrintFont As System.Drawing.Font

    ''' <summary>
    ''' Determinate/Sets the font for printing .
    ''' </summary>
    Private _PrintHeadlineFont As System.Drawing.Font

    ''' <summary>
    ''' Determinate/Sets a Logo for printing
    ''' </summary>
    Private _PrintLogo As String

    ''' <summary>
    ''' Determinate/Sets the <see cref="TextAlign">TextAlign</see> of <see cref="PrintLogo">PrintLogo</see>.
    ''' </summary>
    Private _PrintLogoPosition As TextAlign

    ''' <summary>
    ''' Determinate/Sets if the <see cref="PrintLogo">PrintLogo</see> should be printed on background.
    ''' </summary>
    Private _PrintLogoBackground As Boolean

    ''' <summary>
    ''' Determinate/Sets a text for printing 
    ''' </summary>
    Private _PrintHeaderText As String

    ''' <summary>
    ''' Determinate/Sets the font for printing.
    ''' </summary>
    Private _PrintHeaderFont As System.Drawing.Font

    ''' <summary>
    ''' Determinate/Sets the <see cref="TextAlign">TextAlign</see> of <see cref="PrintHeaderText">PrintHeaderText</see>.
    ''' </summary>
    Private _PrintHeaderPosition As TextAlign

    ''' <summary>
    ''' Determinate/Sets if the a line should be printed above the footer.
    ''' </summary>
    ''' <value>True/False</value>
    Private _PrintFooterLine As Boolean

    ''' <summary>
    ''' Determinate/Sets a text for printing .
    ''' </summary>
    Private _PrintFooterText As String

    ''' <summary>
    ''' Determinate/Sets the font for printing .
    ''' </summary>
    Private _PrintFooterFont As System.Drawing.Font

    ''' <summary>
    ''' Determinate/Sets the <see cref="ColumnAlignment">ColumnAlignment</see> of <see cref="PrintFooterText">PrintFooterText</see>.
    ''' </summary>
    Private _PrintFooterPosition As TextAlign

    ''' <summary>
    ''' Starts as False, the same default as the other Boolean print settings.
    ''' </summary>
    Private _PrintTabNames As System.Boolean

#End Region

#End Region

End Class
