Public Class WadInfo

    Private oLanguage As New Language
    Private tConnection As DB_Connection
    Private sCase As String
    Private sLanguageId As String = "2001"
    Private oOptions As New Dictionary(Of String, Object)
    Private bNorvivex As Boolean = False

    Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal oOptions As Dictionary(Of String, Object))

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.ZoomFactor = nZoomFactor
        oLanguage.FormChangeLanguage(Me, "")

        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("language") Then sLanguageId = oOptions("language").ToString
            If oOptions.ContainsKey("NORVIVEX") Then bNorvivex = CBool(oOptions("NORVIVEX"))
            Me.oOptions = oOptions
        End If

        Me.tConnection = tConnection
        If String.IsNullOrWhiteSpace(sCase) Then
            Me.sCase = "-99"
        Else
            Me.sCase = sCase
        End If

        RefreshData()

    End Sub

    ''' <summary>
    ''' Reads the case (number, consultation date, KIS case id) and its patient again and shows
    ''' them. A case that is not found leaves the patient fields empty.
    ''' </summary>
    Public Sub RefreshData()

        Dim sData() As String = Nothing
        Dim sPatient As String = ""

        lbCaseValue.Text = sCase
        lbConsultationValue.Text = ""
        lbKisCaseIdValue.Text = ""
        lbPatientValue.Text = ""
        lbAdminIdValue.Text = ""
        lbBirthdateValue.Text = ""
        lbSexValue.Text = ""

        Using oDb As New Database(tConnection, "tblData")

            If bNorvivex Then
                oDb.SqlDataSet("SELECT dateconsultation, fallidkis, ipatid FROM tblCaseNorvivex WHERE fallid = " & sCase & " ")
            Else
                oDb.SqlDataSet("SELECT dateconsultation, fallidkis, ipatid FROM tblCaseALDATRA WHERE fallid = " & sCase & " ")
            End If

            If oDb.DataRowCount > 0 Then
                oDb.GetDataRow(sData, 0)
                lbConsultationValue.Text = ShowDate(sData(0))
                lbKisCaseIdValue.Text = sData(1)
                sPatient = sData(2)
            End If

            If Not String.IsNullOrWhiteSpace(sPatient) Then
                oDb.ClearDataSet()
                oDb.SqlDataSet("SELECT patname, patfirstname, birthdate, sex, adminid FROM tblPatient WHERE ipatid = " & sPatient & " ")
                If oDb.DataRowCount > 0 Then
                    sData = Nothing
                    oDb.GetDataRow(sData, 0)
                    lbPatientValue.Text = sData(0) & ", " & sData(1)
                    lbBirthdateValue.Text = ShowDate(sData(2))
                    lbSexValue.Text = WadPatient.GetSexText(tConnection, sLanguageId, sData(3))
                    lbAdminIdValue.Text = sData(4)
                End If
            End If

        End Using

    End Sub

    ''' <summary>
    ''' Hides (True) or shows again (False) the personal values, e.g. while the window is
    ''' captured as a picture. The captions stay visible.
    ''' </summary>
    Public Sub HideData(ByVal bHide As Boolean)

        lbCaseValue.Visible = Not bHide
        lbConsultationValue.Visible = Not bHide
        lbKisCaseIdValue.Visible = Not bHide
        lbPatientValue.Visible = Not bHide
        lbAdminIdValue.Visible = Not bHide
        lbBirthdateValue.Visible = Not bHide
        lbSexValue.Visible = Not bHide

    End Sub

    ''' <summary>
    ''' A stored date (ISO text or a date value) is shown as a local short date; anything that is
    ''' no date is shown as it is.
    ''' </summary>
    Friend Shared Function ShowDate(ByVal sDate As String) As String
        Dim dtDate As Date
        If Date.TryParse(sDate, dtDate) Then
            Return dtDate.ToShortDateString
        End If
        Return sDate
    End Function

    Private Sub WadInfo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        oLanguage?.Dispose()
    End Sub

End Class
