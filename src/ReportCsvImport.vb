Public Class ReportCsvImport
#Region "Declarations"
    Private oLanguage As New Language
    Private WithEvents oReport As Report
#End Region

#Region "Constructor, Form and Language"
    Public Sub New(ByVal oReport As Report, ByVal oStyle As Language.ControlStyle)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem Aufruf InitializeComponent() hinzufügen.
        ' Sprache initialisieren
        oLanguage.Style = oStyle
        ' Runs after InitializeComponent, so every control of the form already exists.
        oLanguage.FormChangeLanguage(Me, "")

        ' Daten initialisieren
        Me.oReport = oReport
    End Sub
#End Region

#Region "Form Control"
    Private Sub pbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbImport.Click

    End Sub

    Private Sub pbInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbInfo.Click

    End Sub

    Private Sub pbExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExecute.Click

    End Sub
#End Region

#Region "Background worker"
    ''' <summary>
    ''' Runs on a worker thread, so controls such as pbStatus must only be touched from
    ''' ProgressChanged or RunWorkerCompleted.
    ''' </summary>
    Private Sub bgwCopy_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwCopy.DoWork

    End Sub

    Private Sub bgwCopy_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwCopy.ProgressChanged

    End Sub

    Private Sub bgwCopy_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwCopy.RunWorkerCompleted

    End Sub
#End Region

    ''' <summary>
    ''' pbCancel also carries DialogResult.Cancel, which only ends a modal dialog. Close also ends
    ''' the form when it is shown modeless.
    ''' </summary>
    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub
End Class
