Partial Public Class WadReportsLists
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists of the report database for the period dtFrom to dtTo.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal dtFrom As Date, ByVal dtTo As Date,
                   ByVal bExtendedGender As Boolean, ByVal bLocalReport As Boolean, ByVal bNorvivex As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' The Language object is created first, so a "Style" option can be set on it before
        ' FormChangeLanguage runs.
        oLanguage = New Language()
        Me.oOptions = New Dictionary(Of String, Object)
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions.Item("Style"), Language.ControlStyle)
                ' nStyle keeps the same option as an integer for DocumentPrinting in ListDocument.
                nStyle = Convert.ToInt32(oOptions.Item("Style"))
            End If
            ' The caller's dictionary replaces the empty one. With no options passed, the empty
            ' one remains, so the later ContainsKey calls still work.
            Me.oOptions = oOptions
        End If
        ' Sprache setzen
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.bExtendedGender = bExtendedGender
        Me.bExtendedGenderStore = bExtendedGender
        Me.bLocalReport = bLocalReport
        Me.bNorvivex = bNorvivex

        If Me.oOptions.ContainsKey("language") Then
            sLanguageId = Me.oOptions.Item("language").ToString
        Else
            sLanguageId = "2001"
        End If
        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            oAlternatingRowsColor = System.Drawing.Color.FromArgb(CInt(Me.oOptions.Item("AlternatingRowsColor")))
        Else
            oAlternatingRowsColor = System.Drawing.Color.FromArgb(254, 254, 216)
        End If
        tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

        ' Created here because WadReportsLists_Load clears and fills dicListNames, and the worker
        ' completion handler replaces it.
        dicNoSearch = New Dictionary(Of String, String)
        dicListNames = New Dictionary(Of Integer, String)
        dicGender = New Dictionary(Of Integer, String)
        oHandler = New List(Of Object)
        oTimer = New xxlTimer

        ' Zeitraum übernehmen
        bStart = True
        ' bStart is True while both dates are set, so dtpListsFrom_ValueChanged does not push
        ' dtpListsTo forward before the passed end date arrives.
        dtpListsFrom.Value = dtFrom
        dtpListsTo.Value = dtTo
        bStart = False

        lbStatus.Text = ""

    End Sub

End Class
