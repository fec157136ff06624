Partial Public Class WadDbTest
    Inherits System.Windows.Forms.Form

    Private oLanguage As New Language()

    'Datenbanken abfragen
    Private sActual As String = ""
    Private sSqlServer As String = ""
    Private sSqliteNet As String = ""
    Private sSqlitePath As String = ""
    Private sSqliteRep As String = ""
    Private sSqliteLanguage As String = ""
    Private sAdoPath As String = ""
    Private sAdoOdbcPath As String = ""
    Private sRepOdbc As String = ""
    Private sOdbc As String = ""

    Private nStyle As Integer = 0
    'About Form aufrufen

    'Timer definieren
    Private oSqlTimer As New xxlTimer

    ''' <summary>
    ''' Stores the connection details, version and options for the tests. If oOptions is Nothing,
    ''' nStyle stays 0 and Me.oOptions stays Nothing. oAboutForm may be omitted.
    ''' </summary>
    Public Sub New(ByVal bNorvivex As Boolean, ByVal tConnection As DB_Connection, ByVal sDbPath As String, ByVal sServer As String, ByVal sUser As String, ByVal sPass As String, ByVal nVersion As Integer, ByVal oOptions As Dictionary(Of String, Object), Optional ByVal oAboutForm As Form = Nothing)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Not IsNothing(oOptions) Then
            If oOptions.ContainsKey("Style") Then
                ' The same option value is kept both as a Language.ControlStyle and as an integer.
                ' Convert.ToInt32 throws if the stored value cannot be converted to an integer.
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            Me.oOptions = oOptions
        End If
        ' The language pass must run before the caption copy below, so that the copy takes the
        ' translated text.
        oLanguage.FormChangeLanguage(Me, "")
        ' The ODBC frame reuses the server frame's translated caption, so both frames always show
        ' the same heading.
        frOdbc.Text = frSqlserver.Text
        Me.nVersion = nVersion
        tConnectionIntern = tConnection
        sDatabasePath = sDbPath
        sServerName = sServer
        sUserId = sUser
        sUserPass = sPass
        Me.nVersion = nVersion
        Me.bNorvivex = bNorvivex
        Me.oAboutForm = oAboutForm
    End Sub

    Private Sub WadDbTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Width can grow to 2400 pixels, but the height is capped at the height the form has when
        ' it loads, so the dialog cannot be made taller.
        Me.MaximumSize = New System.Drawing.Size(2400, Me.Height)
        ' The placeholder word in these two labels is swapped only for the Norvivex network. This
        ' runs on Load, after the constructor has already applied the language texts.
        If bNorvivex Then
            lbAdoOdbc.Text = lbAdoOdbc.Text.Replace("ALDATRA", "Norvivex")
            lbAdoPath.Text = lbAdoPath.Text.Replace("ALDATRA", "Norvivex")
        End If

        ' The timer is started only once the form has loaded, so it never ticks before the label
        ' texts are set.
        dtTimer.Enabled = True
        dtTimer.Start()


    End Sub

    Private Sub pbCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub
End Class
