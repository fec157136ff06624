''' <summary>
''' Collects one line of text in a modal form and returns it through the shadowing ShowDialog, which
''' gives the trimmed text after Save and an empty string otherwise. Both constructors apply the
''' language style and form translation before anything else. With the reduced-size flag they cap
''' input at 40 characters and relabel the field.
''' </summary>
Public Class WadAdditionalQuestionsImput
    Dim oLanguage As New Language()
#Region "Constructor"

    Public Sub New(bReducedImputSize As Boolean, nStyle As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        oLanguage.Style = nStyle
        oLanguage.FormChangeLanguage(Me, "")

        If bReducedImputSize Then
            dfText.MaxLength = 40
            lbText.Text = oLanguage.CT("Ausprägung")
        End If

    End Sub

    Public Sub New(sRenameText As String, bReducedImputSize As Boolean, nStyle As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        oLanguage.Style = nStyle
        oLanguage.FormChangeLanguage(Me, "")

        If bReducedImputSize Then
            dfText.MaxLength = 40
            lbText.Text = oLanguage.CT("Ausprägung")
        End If
        dfText.Text = sRenameText
        ' Puts the caret after the prefilled text instead of selecting it, so typing appends
        ' rather than replaces.
        dfText.Select(dfText.Text.Length, 0)

    End Sub

#End Region

    Private Sub pbSave_Click(sender As Object, e As EventArgs) Handles pbSave.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(sender As Object, e As EventArgs) Handles pbCancel.Click
        ' Cancel also empties the field, although ShowDialog already returns an empty string
        ' whenever the result is not OK.
        dfText.Text = ""
        Me.Close()
    End Sub

    Public Function ShowDialog() As String
        If MyBase.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return ""
        Return dfText.Text.Trim
    End Function

    Private Sub WadAdditionalQuestionsImput_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        ' The form's Language instance is disposed together with the form.
        If Not oLanguage Is Nothing Then oLanguage.Dispose()
    End Sub
End Class
