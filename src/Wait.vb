''' <summary>
''' A top-most dialog with no control box, so the caller must close it.
''' </summary>
Public Class Wait

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        'Standard: großer Text
        lbWaitText.Font = New Font(lbWaitText.Font.FontFamily, 18.0, FontStyle.Bold)

        ' The Language instance is used only to translate the form and is disposed straight away.
        Using oLanguage As New Language()
            oLanguage.FormChangeLanguage(Me, "")
        End Using

    End Sub

    Public Sub New(ByVal sText As String)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        'Standard: großer Text
        lbWaitText.Font = New Font(lbWaitText.Font.FontFamily, 18.0, FontStyle.Bold)

        Using oLanguage As New Language()
            oLanguage.FormChangeLanguage(Me, "")
        End Using

        ' Set after FormChangeLanguage so the translation does not replace the caller's text.
        lbWaitText.Text = sText

    End Sub

    Public Sub New(ByVal nStyle As Integer)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        'Standard: großer Text
        lbWaitText.Font = New Font(lbWaitText.Font.FontFamily, 18.0, FontStyle.Bold)

        Using oLanguage As New Language()
            ' The style is set before the form is translated.
            oLanguage.Style = CType(nStyle, Language.ControlStyle)
            oLanguage.FormChangeLanguage(Me, "")
        End Using

    End Sub



    Public Sub New(ByVal sText As String, ByVal nStyle As Integer)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        'Standard: großer Text
        lbWaitText.Font = New Font(lbWaitText.Font.FontFamily, 18.0, FontStyle.Bold)

        Using oLanguage As New Language()
            oLanguage.Style = CType(nStyle, Language.ControlStyle)
            oLanguage.FormChangeLanguage(Me, "")
        End Using

        lbWaitText.Text = sText

    End Sub


End Class
