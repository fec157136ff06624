Public Class Login2

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Using LngForm As New Language
            LngForm.FormChangeLanguage(Me, "")
        End Using

    End Sub
    Public Sub New(ByVal sTitle As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Using LngForm As New Language
            LngForm.FormChangeLanguage(Me, "")
        End Using
        ' Set after translation so the caller's title is not overwritten.
        Text = sTitle
    End Sub
    Public Sub New(ByVal nStyle As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Using LngForm As New Language
            ' Style must be set before FormChangeLanguage to take effect.
            LngForm.Style = CType(nStyle, Language.ControlStyle)
            LngForm.FormChangeLanguage(Me, "")
        End Using
    End Sub
    Public Sub New(ByVal sTitle As String, ByVal nStyle As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Using LngForm As New Language
            LngForm.Style = CType(nStyle, Language.ControlStyle)
            LngForm.FormChangeLanguage(Me, "")
        End Using
        Text = sTitle
    End Sub

    Public Function EnhancedSecurity() As Boolean
        'No Screenshot-"Print Screen" and "Snipping tool"
        Try
            ' Screen captures then show this window blank. If the call throws, the method returns
            ' False.
            API.SetWindowDisplayAffinity(Handle, API.DW_AFFINITY.WDA_MONITOR)
        Catch : Return False
        End Try
        Return True
    End Function

    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click

        ' Cleared before Close because ShowDialog reads the field after the dialog ends. Escape
        ' goes through here too, as pbCancel is the CancelButton.
        dfPassword.Text = ""
        Close()

    End Sub

    ''' <summary>
    ''' Hides the base ShowDialog and returns the field text when the dialog closes through OK.
    ''' Cancel clears it first, and any other close returns "", so the caller gets "".
    ''' </summary>
    Public Overloads Function ShowDialog() As String
        If MyBase.ShowDialog() <> DialogResult.OK Then Return ""
        Return dfPassword.Text
    End Function

    Private Sub cbPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPassword.CheckedChanged
        If cbPassword.Checked Then
            dfPassword.UseSystemPasswordChar = False
        Else
            dfPassword.UseSystemPasswordChar = True
        End If
    End Sub

End Class
