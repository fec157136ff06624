' Sets up the state and constructors of a system information form. The fields hold a database
' connection, a language helper, many network and adapter performance counters, and counters,
' totals and flags for those readings. Both constructors build the designer controls first, then
' apply the language style, then store the connection, version and license string; the second one
' also keeps a reference to a passed-in form.
Imports System.Management
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This default instance is replaced by the connection passed to either constructor.
    ''' </summary>
    Dim tConnection As New DB_Connection
    Dim oLanguage As New Language
    Dim bChange As Boolean = False
    ''' <summary>
    ''' These counters are created without a category or counter name, so those must be set before
    ''' any value is read.
    ''' </summary>
    Dim pcNetworkSent As New PerformanceCounter
    Dim pcNetworkReceived As New PerformanceCounter
    Dim pcNetworkRetransmitted As New PerformanceCounter
    Dim pcNetworkSent6 As New PerformanceCounter
    Dim pcNetworkReceived6 As New PerformanceCounter
    Dim pcNetworkRetransmitted6 As New PerformanceCounter
    Dim pcNetworkSentBytes As New PerformanceCounter
    Dim pcNetworkReceivedBytes As New PerformanceCounter
    Dim pcCurrentBandwidth As New PerformanceCounter
    Dim pcDataSent As New PerformanceCounter
    Dim pcDataRecived As New PerformanceCounter

#Region "Network Adapter"
    Dim pcNetworkAdapterSent As New PerformanceCounter
    Dim pcNetworkAdapterReceived As New PerformanceCounter
    Dim pcNetworkAdapterSentError As New PerformanceCounter
    Dim pcNetworkAdapterReceivedError As New PerformanceCounter
    Dim pcNetworkAdapterSentDiscarded As New PerformanceCounter
    Dim pcNetworkAdapterReceivedDiscarded As New PerformanceCounter
    Dim bUpdateUSBVol As Boolean = False
    Dim bCulture As Boolean = False
    Dim dtDate As Date = #1/1/2000#
#End Region

    Dim sStoreText As String = ""
    Dim sStoreText2 As String = ""
    Dim sStoreText3 As String = ""
    Dim nSendCount As Single = 0
    Dim nReceivedCount As Single = 0
    Dim nSendCount6 As Single = 0
    Dim nReceivedCount6 As Single = 0

    Dim nDataSentStore As Long = 0
    Dim nDataRecivedStore As Long = 0
    Dim nDataSentMax As Long = 0
    Dim nDataRecivedMax As Long = 0
    Dim nDataSentMax2 As Long = 0
    Dim nDataRecivedMax2 As Long = 0

    Dim nSendErrorCount As Single = 0
    Dim nReceivedErrorCount As Single = 0
    Dim sNAAdapterIP As String = ""
    Dim sNAAdapterIP6 As String = ""
    Dim col As New Collections.Hashtable

    Dim bNetworkTab As Boolean = False
    Dim bPrinterTab As Boolean = False
#Region "Properties"
    Dim sText As String = ""

#End Region
#Region "Constructor"

    ''' <summary>
    ''' InitializeComponent must run before FormChangeLanguage, so that the form and its controls
    ''' exist when they are passed in. Style is set before that call so the call can use it.
    ''' </summary>
    Public Sub New(ByRef tDBConncetion As DB_Connection, Optional ByVal nVersion As Integer = 0, Optional ByVal sLicenseString As String = "", Optional ByVal nStyle As Integer = 0)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        oLanguage.Style = nStyle
        oLanguage.FormChangeLanguage(Me, "")

        ' The parameter is ByRef, but it is never reassigned here, so only the object reference is
        ' stored.
        tConnection = tDBConncetion
        Me.nVersion = nVersion
        sLicense = sLicenseString
    End Sub
    ''' <summary>
    ''' This overload works like the first, except that it takes the connection ByVal and also keeps
    ''' the passed form in oAboutForm.
    ''' </summary>
    Public Sub New(ByVal oAboutForm As System.Windows.Forms.Form, ByVal tDBConncetion As DB_Connection, Optional ByVal nVersion As Integer = 0, Optional ByVal sLicenseString As String = "", Optional ByVal nStyle As Integer = 0)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        oLanguage.Style = nStyle
        oLanguage.FormChangeLanguage(Me, "")

        tConnection = tDBConncetion
        Me.nVersion = nVersion
        Me.oAboutForm = oAboutForm
        sLicense = sLicenseString
    End Sub
#End Region
End Class
