''' <summary>
''' Window that shows a parameter text and its descriptions in two labels, translating its controls
''' first; an optional overload also sets the window title, and the cancel button closes it.
''' </summary>
Public Class Params
    Public Sub New(ByVal sTitle As String, ByVal sParams As String, ByVal sDescriptions As String)
        Call InitializeComponent()
        ' translate all controls on this form
        Using oLanguage As New Language
            Call oLanguage.FormChangeLanguage(Me, "")
        End Using ' oLanguage

        ' Set after translation, so the given title and label texts are assigned last.
        Me.Text = sTitle
        lbParams2.Text = sParams
        lbDescriptions2.Text = sDescriptions
    End Sub
    ''' <summary>
    ''' Without a title, the caption stays as the designer or translation left it.
    ''' </summary>
    Public Sub New(ByVal sParams As String, ByVal sDescriptions As String)
        Call InitializeComponent()
        ' translate all controls on this form
        Using oLanguage As New Language
            Call oLanguage.FormChangeLanguage(Me, "")
        End Using ' oLanguage

        lbParams2.Text = sParams
        lbDescriptions2.Text = sDescriptions
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

End Class
