''' <summary>
''' Lets the user pick a SQL server and enter login details. Both constructors pass the form to
''' Language.FormChangeLanguage, and one sets a style first. The browse button fills the server
''' combo from Database.FindSQLServer. OK and Cancel close the form with a matching DialogResult for
''' the caller to read, and checking cbIS disables the user and password fields.
''' </summary>
Public Class ServerLogin
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Using oLang As New Language
            oLang.FormChangeLanguage(Me, "")
        End Using
    End Sub
    Public Sub New(nStyle As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Using oLang As New Language
            ' Style is set before FormChangeLanguage so that call uses it.
            oLang.Style = nStyle
            oLang.FormChangeLanguage(Me, "")
        End Using
    End Sub
    Private Sub pbServer_Click(sender As System.Object, e As System.EventArgs) Handles pbServer.Click
        Me.pbServer.Enabled = False
        Me.Refresh()
        Dim server As String = ""
        Me.coServer.Items.Clear()
        ' Element 0 is the host and element 1 an optional instance; for example,
        ' {"SRV","SQLEXPRESS"} becomes "SRV\SQLEXPRESS".
        For Each entry As String() In Database.FindSQLServer
            If Not String.IsNullOrWhiteSpace(server) Then
                server &= "|"
            End If
            server &= entry(0)
            If entry(1).Length > 0 Then
                server &= "\" & entry(1)
            End If
        Next
        ' If no server was found, splitting the empty string still yields one blank item for the
        ' combo.
        Dim words As String() = server.Split(New Char() {"|"c})
        Me.coServer.Items.AddRange(words)
        Me.pbServer.Enabled = True
        Me.Refresh()
        Me.coServer.DroppedDown = True
    End Sub

    Private Sub pbOk_Click(sender As System.Object, e As System.EventArgs) Handles pbOk.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(sender As System.Object, e As System.EventArgs) Handles pbCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cbIS_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbIS.CheckedChanged
        If Me.cbIS.Checked = True Then
            Me.dfPassword.Enabled = False
            Me.dfUser.Enabled = False
        Else
            Me.dfPassword.Enabled = True
            Me.dfUser.Enabled = True
        End If
    End Sub
End Class
