' Sets up the protocol form from an options dictionary: it applies the style, alternating row
' colour, language id, default time line and the NORVIVEX flag, and falls back to fixed defaults
' for missing keys. It then runs the language switch on the form and keeps the connection and the
' extended gender flag.
Imports System.Printing
Imports System.Drawing.Printing

Partial Public Class WadTestProtocol
    Inherits System.Windows.Forms.Form

    Private oLanguage As New Language
    Private nStyle As Integer = 0
    ''' <summary> Dictionary mit Zeiteinteilung (Übersetzung) </summary>
    Private dicTime As New Dictionary(Of String, String)
    Private dicTimeId As New Dictionary(Of String, String)
    Private bNorvivex As Boolean = False

    ''' <summary> Options. There use are documentated in DruckprotocolDlg.vb (winalldat) </summary>
    Private _Options As New Dictionary(Of String, Object)
    Public ReadOnly Property Options() As Dictionary(Of String, Object)
        Get
            ' Returns the caller's dictionary itself when one was passed in, so changes made
            ' through it are shared with the caller.
            Return _Options
        End Get
    End Property

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), bExtendedGender As Boolean)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' With Nothing, the colour, language and time defaults below are not set, and Options
        ' stays an empty dictionary.
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
                ' The same option is kept here as a plain integer.
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            If oOptions.ContainsKey("AlternatingRowsColor") Then
                ' The stored integer is read as ARGB, so it includes the alpha channel.
                oAlternatingRowsColor = Color.FromArgb(CType(oOptions("AlternatingRowsColor"), Integer))
            Else
                oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
            End If
            If oOptions.ContainsKey("language") Then
                sLanguageId = oOptions("language").ToString
            Else
                sLanguageId = "2001"
            End If
            If oOptions.ContainsKey("DefaultTime") Then
                sTimeLine = oOptions("DefaultTime").ToString
            Else
                sTimeLine = "m|o|q|"
            End If
            ' CBool throws if the stored value cannot be read as a Boolean. Without the key, NORVIVEX
            ' stays False.
            If oOptions.ContainsKey("NORVIVEX") Then
                bNorvivex = CBool(oOptions("NORVIVEX"))
            End If
            _Options = oOptions
        End If
        ' Runs after the style has been assigned to oLanguage.
        oLanguage.FormChangeLanguage(Me, "")
        Me.tConnection = tConnection
        Me.bExtendedGender = bExtendedGender
    End Sub

End Class
