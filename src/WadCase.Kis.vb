Partial Public Class WadCase
    Inherits System.Windows.Forms.UserControl

#Region "KIS import"

    ''' <summary>
    ''' KIS import of patient and case data (the KIS options): each record that the KIS plug-in hands
    ''' over whose KIS case id is new becomes a case. Its patient is found by the KIS patient id
    ''' (adminid), else entered through WadPatient; the case is made through NewCase and gets the KIS
    ''' case id and the consultation date. Returns the number of cases made.
    ''' </summary>
    Public Function ImportKis() As Integer
        Dim oImport As New WadKisImport(tConnection, oOptions)
        If Not oImport.Import() Then Return 0
        Dim sTable As String = If(bNorvivex, "tblCaseNorvivex", "tblCaseALDATRA")
        Dim nCases As Integer = 0
        For Each tData As WadKisImport.ImportData In oImport.ImportedData
            If Not String.IsNullOrWhiteSpace(tData.kiscaseid) AndAlso FindKisId(sTable, "fallid, fallidkis", tData.kiscaseid) <> "" Then Continue For
            Dim sPatient As String = ""
            If Not String.IsNullOrWhiteSpace(tData.adminid) Then sPatient = FindKisId("tblPatient", "ipatid, adminid", tData.adminid)
            If sPatient = "" Then sPatient = NewKisPatient(tData)
            If sPatient = "" OrElse Not NewCase(sPatient) Then Continue For
            Using oDb As New Database(tConnection, sTable)
                oDb.AddValue("fallidkis", tData.kiscaseid.Trim, True)
                Dim dtConsultation As Date
                If KisDate(tData.dateconsultation, dtConsultation) Then
                    oDb.AddValueDate("dateconsultation", dtConsultation)
                    ' The screen shows the case's date, so that saving the case keeps it.
                    Try
                        dtpConsultation.Value = dtConsultation
                    Catch
                    End Try
                End If
                oDb.Update(oDb.GetColumnString, oDb.GetValueString, "", "WHERE fallid = " & sActualCase)
            End Using
            nCases += 1
        Next
        If nCases > 0 Then PopulateCase("")
        Return nCases
    End Function

    ''' <summary>The id (first column) of the row whose second column is sKisId, or "".</summary>
    Private Function FindKisId(ByVal sTable As String, ByVal sColumns As String, ByVal sKisId As String) As String
        Dim asRow() As String = Nothing
        Using oDb As New Database(tConnection, sTable)
            oDb.SqlDataSet("SELECT " & sColumns & " FROM " & sTable)
            For nRow As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(asRow, nRow)
                If If(asRow(1), "").Trim = sKisId.Trim Then Return asRow(0)
            Next
        End Using
        Return ""
    End Function

    Private Function NewKisPatient(ByVal tData As WadKisImport.ImportData) As String
        Using frmKisPatient As New WadPatient(tConnection, Options, bExtendedGender, sPatientCountry, bEnhancedSecurity)
            frmKisPatient.dfAdminId.Text = tData.adminid
            frmKisPatient.dfName.Text = tData.patname
            frmKisPatient.dfFirstName.Text = tData.patfirstname
            frmKisPatient.dfBirthName.Text = tData.birthname
            Dim dtBirth As Date
            If KisDate(tData.birthdate, dtBirth) Then frmKisPatient.dtpBirthdate.Value = dtBirth
            frmKisPatient.coSex.SelectedIndex = Array.IndexOf({"M", "W", "X"}, If(tData.sex, "").Trim.ToUpper)
            frmKisPatient.dfStreet.Text = tData.street
            frmKisPatient.dfZipCode.Text = tData.zipcode
            frmKisPatient.dfCity.Text = tData.city
            If Not String.IsNullOrWhiteSpace(tData.country) Then frmKisPatient.dfCountry.Text = tData.country
            frmKisPatient.dfPhoneAtHome.Text = tData.phone_athome
            frmKisPatient.dfPhoneWork.Text = tData.phone_work
            If frmKisPatient.SavePatient() <> "" Then Return ""
            Return frmKisPatient.GetPatient()
        End Using
    End Function

    ''' <summary>The KIS writes dates as yyyyMMdd (the form KisExport hands over) or ISO.</summary>
    Private Shared Function KisDate(ByVal sDate As String, ByRef dtDate As Date) As Boolean
        Return Date.TryParseExact(If(sDate, "").Trim, {"yyyyMMdd", "yyyy-MM-dd"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dtDate)
    End Function

#End Region

End Class
