''' <summary>
''' Über for NORVIVEX installations: the same assembly data as About, under the NORVIVEX title.
''' </summary>
Public Class AboutNorvivex

    Private oLanguage As New Language()

    ''' <param name="sLicense">licence text; shown when not blank</param>
    ''' <param name="bFlag">passed by the callers; the about box does not use it</param>
    ''' <param name="nStyle">style of the calling window (Language.ControlStyle)</param>
    Public Sub New(ByVal sLicense As String, ByVal bFlag As Boolean, ByVal nStyle As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        oLanguage.FormChangeLanguage(Me, "")

        ' The texts are the ones About builds from the assembly.
        Using oAbout As New About(oLanguage.Style, sLicense, bFlag, 0)
            For Each oControl As Control In oAbout.Controls
                If Me.Controls.ContainsKey(oControl.Name) Then Me.Controls(oControl.Name).Text = oControl.Text
            Next
            dfLicense.Visible = Not String.IsNullOrWhiteSpace(sLicense)
            Me.Text = oAbout.Text & " NORVIVEX"
        End Using
        lbProduct.Text = lbProduct.Text & " NORVIVEX"

    End Sub

    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
        Me.Close()
    End Sub

    Private Sub AboutNorvivex_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub

End Class
