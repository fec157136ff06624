' Creates a new case for a patient, and handles the case control's filter icons, shortcut keys,
' date sync and case deletion. NewCase reserves the next case number and writes the case rows
' through one Database object that it switches between tables. It then saves and reloads the form.
' The flag bNewCase is shared with the other handlers here: while it is True, the F5, Home and
' date-change paths skip SaveCaseData. The filter routines move and resize the case and patient
' combo boxes around their filter icons, and each set must be undone by its matching remove
' because both shift the combo by the same amount.
Imports Microsoft.Win32
Imports System.Xml.XPath

Partial Public Class WadCase
    Inherits System.Windows.Forms.UserControl

#Region "Case und Patient anlegen"

    ''' <summary>
    ''' Returns True only after every case insert reported no error and the form was reloaded.
    ''' bNewCase is True and bDataChange is False while it runs, and each return path puts them back
    ''' to False and True. A blank patient number falls back to the current patient, and a non-blank
    ''' one becomes the current patient.
    ''' </summary>
    Private Function NewCase(ByVal sNewPatientNumber As String) As Boolean

        bNewCase = True
        sNewData = ""
        bDataChange = False
        If String.IsNullOrWhiteSpace(sNewPatientNumber) Then
            sNewPatientNumber = sActualPatient
        Else
            sActualPatient = sNewPatientNumber
        End If

        ' Sets the range of the consultation picker. The earliest date goes back the number of
        ' years in the YearsOld option, or two years if the option is absent; for example,
        ' YearsOld = 3 allows dates from three years ago. The latest date is 90 days ahead. If any
        ' assignment throws, the catch applies the same settings again with Value set first.
        Try

            If oOptions.ContainsKey("YearsOld") Then
                dtpConsultation.MinDate = Date.Now.AddYears(Convert.ToInt32(oOptions("YearsOld")) * -1)
            Else
                dtpConsultation.MinDate = Date.Now.AddYears(-2)
            End If

            dtpConsultation.Value = Date.Now
            dtpConsultation.MaxDate = Date.Now.AddDays(90)

        Catch
            dtpConsultation.Value = Date.Now

            If oOptions.ContainsKey("YearsOld") Then
                dtpConsultation.MinDate = Date.Now.AddYears(Convert.ToInt32(oOptions("YearsOld")) * -1)
            Else
                dtpConsultation.MinDate = Date.Now.AddYears(-2)
            End If

            dtpConsultation.MaxDate = Date.Now.AddDays(90)
        End Try

        ' Neue Fallnummer. 
        Dim sNewCase As String = GetNextCaseNumber()

        ' Wenn die neue Fallnummer der alten entspricht, dann ist ein Fehler aufgetreten. 
        If sNewCase = sActualCase Then
            ' Nothing has been written yet, and both flags are restored just as at the end, so the
            ' current case stays selected.
            MessageBox.Show(oLanguage.CT("Neue Fallnummer konnte nicht angelegt werden!"), _
                            oLanguage.CT("Datenbankfehler"), _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            bDataChange = True
            bNewCase = False
            Return False
        End If

        Dim sError As String

        ' One Database object serves all three tables. Each later table is chosen by changing
        ' DataTableName and calling ClearValues before its own values are added.
        Using tbCaseNorvivex As New Database(tConnection, "tblCaseNorvivex")
            tbCaseNorvivex.AddValue("fallid", sNewCase)
            tbCaseNorvivex.AddValue("ipatid", sNewPatientNumber)

            ' The date literal depends on the database type. SQL Server gets the ISO date with a
            ' midnight time part appended, and the Access types get it wrapped in # delimiters
            ' with False as the third argument. Every other type gets the bare ISO date.
            Select Case tConnection.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    tbCaseNorvivex.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value) & "T00:00:00", True, True)
                Case DB_Connection.eDatabaseType.DB_MS_ACCESS_95, DB_Connection.eDatabaseType.DB_MS_ACCESS_97
                    tbCaseNorvivex.AddValue("dateconsultation", "#" & Date2ISODate(dtpConsultation.Value) & "#", False, True)
                Case Else
                    tbCaseNorvivex.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value), True, True)
            End Select

            ' Each listed column gets "0" in the new row; only the identifiers and the
            ' consultation date carry real data at this point.
            tbCaseNorvivex.AddValue("atop_dermatitis", "0")
            tbCaseNorvivex.AddValue("rhin_allergica", "0")
            tbCaseNorvivex.AddValue("aller_astma", "0")
            tbCaseNorvivex.AddValue("kltx_letter_id", "0")
            tbCaseNorvivex.AddValue("occup1", "0")
            tbCaseNorvivex.AddValue("occup2", "0")
            tbCaseNorvivex.AddValue("occup2_duration", "0")
            tbCaseNorvivex.AddValue("prev_occup1", "0")
            tbCaseNorvivex.AddValue("Prev_occup1_duration", "0")
            tbCaseNorvivex.AddValue("prev_occup2", "0")
            tbCaseNorvivex.AddValue("prev_occup2_duration", "0")
            tbCaseNorvivex.AddValue("symptoms", "0")
            tbCaseNorvivex.AddValue("Site", "0")
            tbCaseNorvivex.AddValue("pattern", "0")
            tbCaseNorvivex.AddValue("secondary_spread", "0")
            tbCaseNorvivex.AddValue("diag_allergic", "0")
            tbCaseNorvivex.AddValue("diag_irritant", "0")
            tbCaseNorvivex.AddValue("diag_endogenous", "0")
            tbCaseNorvivex.AddValue("occ_factors", "0")
            tbCaseNorvivex.AddValue("endo_factors", "0")
            tbCaseNorvivex.AddValue("exo_factors", "0")
            tbCaseNorvivex.AddValue("leisure_1", "0")
            tbCaseNorvivex.AddValue("leisure_2", "0")
            tbCaseNorvivex.AddValue("leisure_3", "0")
            tbCaseNorvivex.AddValue("contactid_1", "0")
            tbCaseNorvivex.AddValue("contactid_2", "0")
            tbCaseNorvivex.AddValue("contactid_3", "0")
            tbCaseNorvivex.AddValue("semaphore", "0")

            ' With the HFG option set, the same insert is first called with True as an extra
            ' argument, and its return value is written to the log with "-". The insert whose
            ' result is kept follows on the next line.
            If Options.ContainsKey("HFG") AndAlso CBool(Options("HFG")) Then
                oLogging.WriteLog(tbCaseNorvivex.Insert(tbCaseNorvivex.GetColumnString, tbCaseNorvivex.GetValueString, True), "-")
            End If

            ' sError holds the text returned by Insert; a non-blank value is treated as a failure
            ' at the end of the Using block.
            sError = tbCaseNorvivex.Insert(tbCaseNorvivex.GetColumnString, tbCaseNorvivex.GetValueString)

            ' The IVDK row is written when NORVIVEX is off or the IVDK table is enabled. Its error
            ' only counts when NORVIVEX is off.
            If Not bNorvivex OrElse bTableIvdk Then
                ' The identifiers and consultation date of the first row are reused, so both rows
                ' carry the same case and patient numbers.
                tbCaseNorvivex.DataTableName = "tblCaseALDATRA"
                tbCaseNorvivex.ClearValues()
                tbCaseNorvivex.AddValue("fallid", sNewCase)
                tbCaseNorvivex.AddValue("ipatid", sNewPatientNumber)

                Select Case tConnection.nDatabaseTypeIndex
                    Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                        tbCaseNorvivex.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value) & "T00:00:00", True, True)
                    Case DB_Connection.eDatabaseType.DB_MS_ACCESS_95, DB_Connection.eDatabaseType.DB_MS_ACCESS_97, DB_Connection.eDatabaseType.DB_ODBC
                        tbCaseNorvivex.AddValue("dateconsultation", "#" & Date2ISODate(dtpConsultation.Value) & "#", False, True)
                    Case Else
                        tbCaseNorvivex.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value), True, True)
                End Select

                ' status alone gets "n", with True as the third argument, unlike the "0" fields
                ' around it.
                tbCaseNorvivex.AddValue("status", "n", True)
                tbCaseNorvivex.AddValue("eczema", "0")
                tbCaseNorvivex.AddValue("asthma", "0")
                tbCaseNorvivex.AddValue("rhinoconjunctivitis", "0")
                tbCaseNorvivex.AddValue("atop_score", "0")
                tbCaseNorvivex.AddValue("kltx_letter_id", "0")
                tbCaseNorvivex.AddValue("contactid_1", "0")
                tbCaseNorvivex.AddValue("contactid_2", "0")
                tbCaseNorvivex.AddValue("contactid_3", "0")
                tbCaseNorvivex.AddValue("diagid_a1", "0")
                tbCaseNorvivex.AddValue("loc_diag_1_id", "0")
                tbCaseNorvivex.AddValue("loc_diag_1b_id", "0")
                tbCaseNorvivex.AddValue("loc_diag_1c_id", "0")
                tbCaseNorvivex.AddValue("diagid_a2", "0")
                tbCaseNorvivex.AddValue("loc_diag_2_id", "0")
                tbCaseNorvivex.AddValue("loc_diag_2b_id", "0")
                tbCaseNorvivex.AddValue("loc_diag_2c_id", "0")
                tbCaseNorvivex.AddValue("cofactor", "0")
                tbCaseNorvivex.AddValue("cofactid", "0")
                tbCaseNorvivex.AddValue("ausser_fact", "0")
                tbCaseNorvivex.AddValue("occup_caused", "0")
                tbCaseNorvivex.AddValue("hobbyworker", "0")

                If Options.ContainsKey("HFG") AndAlso CBool(Options("HFG")) Then
                    oLogging.WriteLog(tbCaseNorvivex.Insert(tbCaseNorvivex.GetColumnString, tbCaseNorvivex.GetValueString, True), "-")
                End If

                Dim sError2 As String = tbCaseNorvivex.Insert(tbCaseNorvivex.GetColumnString, tbCaseNorvivex.GetValueString)
                If Not bNorvivex Then sError = sError & " " & sError2
            End If

            ' Smoker in tblAnamExtended schreiben wenn nötig. 
            tbCaseNorvivex.DataTableName = "tblAnamExtended"
            ' This row is written with UpdateInsert keyed on fallid instead of Insert. The smoking
            ' text fields are passed as empty strings with both extra flags True.
            tbCaseNorvivex.ClearValues()
            tbCaseNorvivex.AddValue("smoker", "0")
            tbCaseNorvivex.AddValue("smoke_from", "", True, True)
            tbCaseNorvivex.AddValue("smoke_to", "", True, True)
            tbCaseNorvivex.AddValue("smoke_cigarettes", "", True, True)
            tbCaseNorvivex.AddValue("smoke_comment", "", True, True)
            tbCaseNorvivex.AddValue("tattoo_t1", "0")
            tbCaseNorvivex.AddValue("tattoo_t2", "0")

            ' In HFG mode the existing extended row for the case is first read into sOldValues, so
            ' the log entry pairs those old values with what the logging call of UpdateInsert
            ' returns.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""
                tbCaseNorvivex.SqlDataSet("SELECT * FROM tblAnamExtended WHERE fallid =" & sNewCase & " ")
                tbCaseNorvivex.GetDataRow(sOldValues, 0)
                oLogging.WriteLog(tbCaseNorvivex.UpdateInsert(tbCaseNorvivex.GetColumnString, tbCaseNorvivex.GetValueString, "", "WHERE fallid =" & sNewCase, True), sOldValues)
            End If

            ' A non-blank result from UpdateInsert leads to a call to UpdateDb with the
            ' connection, the options and this assembly, and pending window messages are
            ' processed. The same values are then rebuilt from scratch and written once more. The
            ' second attempt's return value is discarded, and this table's outcome never enters
            ' sError.
            If Not String.IsNullOrWhiteSpace(tbCaseNorvivex.UpdateInsert(tbCaseNorvivex.GetColumnString, tbCaseNorvivex.GetValueString, "", "WHERE fallid =" & sNewCase)) Then
                UpdateDb(tConnection, oOptions, [GetType].Assembly)
                Application.DoEvents()

                tbCaseNorvivex.DataTableName = "tblAnamExtended"
                tbCaseNorvivex.ClearValues()
                tbCaseNorvivex.AddValue("smoker", "0")
                tbCaseNorvivex.AddValue("smoke_from", "", True, True)
                tbCaseNorvivex.AddValue("smoke_to", "", True, True)
                tbCaseNorvivex.AddValue("smoke_cigarettes", "", True, True)
                tbCaseNorvivex.AddValue("smoke_comment", "", True, True)
                tbCaseNorvivex.AddValue("tattoo_t1", "0")
                tbCaseNorvivex.AddValue("tattoo_t2", "0")
                tbCaseNorvivex.UpdateInsert(tbCaseNorvivex.GetColumnString, tbCaseNorvivex.GetValueString, "", "WHERE fallid =" & sNewCase)
            End If

            ' Any reported error from the case inserts ends the method here with False, and
            ' sActualCase keeps its previous value.
            If Not String.IsNullOrWhiteSpace(sError) Then
                MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & _
                                Environment.NewLine & sError, _
                                oLanguage.CT("Datenbankfehler"), _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                bDataChange = True
                bNewCase = False
                Return False
            End If

        End Using

        ' The new number becomes current only after all writes, and SaveCaseData and PopulateCase
        ' then run against it. Selecting Items(0) expects PopulateCase to have left at least one
        ' entry in the case list.
        sActualCase = sNewCase

        SaveCaseData()
        PopulateCase("")
        coCase.Text = coCase.Items(0).ToString
        bDataChange = True
        bNewCase = False
        Return True
    End Function

    ''' <summary>
    ''' A new-patient event starts a case for the patient number carried in the event text; the
    ''' Boolean result is not used.
    ''' </summary>
    Private Sub frmPatient_NewPatient(ByVal sender As Object, ByVal e As TextEventArgs) Handles frmPatient.NewPatient
        NewCase(e.sText)
    End Sub

    ''' <summary>
    ''' A duplicate-patient event also ends in a new case for the number in the event text, the same
    ''' as a new patient.
    ''' </summary>
    Private Sub frmPatient_PatientDouble(ByVal sender As Object, ByVal e As TextEventArgs) Handles frmPatient.PatientDouble

        NewCase(e.sText)

    End Sub

#End Region

#Region "Filter"

    ''' <summary>
    ''' A non-blank filter turns filtering on, shows the patient filter icon if it is hidden and
    ''' reloads the cases. The Visible check keeps SetFilterPatient from shifting the combo a second
    ''' time. A blank filter only clears bFilter and leaves the icons and lists as they are.
    ''' </summary>
    Private Sub SetFilter(ByVal sFilter As String)

        If Not String.IsNullOrWhiteSpace(sFilter) Then
            bFilter = True
            If Not pbFilter2.Visible Then
                SetFilterPatient()
            End If
            PopulateCase("")
        Else
            bFilter = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the search text and hides only the icons that are visible, so each remove matches an
    ''' earlier set. It then refreshes the whole form.
    ''' </summary>
    Private Sub RemoveFilter()

        bFilter = False
        dfSearch.Text = ""

        If pbFilter1.Visible Then
            RemoveFilterCase()
        End If

        If pbFilter2.Visible Then
            RemoveFilterPatient()
        End If

        RefreshForm()

    End Sub

#End Region

#Region "Funktionen um Filter und View-Button unsichtbar zu konfigurieren"

    ''' <summary>
    ''' Shows the case filter icon and makes room for it. coCase moves back to nCoCaseLeft and
    ''' narrows by the gap between that position and the icon's left edge, which keeps its right
    ''' edge fixed when it started at the icon's position, as RemoveFilterCase leaves it. Example:
    ''' with the icon at 10, nCoCaseLeft 30 and width 200, the first branch gives 200 + 10 - 30 =
    ''' 180, so the box spans 30 to 210 where it spanned 10 to 210. In right-to-left layouts only
    ''' the width shrinks, by the icon's own width.
    ''' </summary>
    Private Sub SetFilterCase()

        Dim nNewWidth As Integer

        If oLanguage.Right2Left Then
            nNewWidth = coCase.Width - (pbFilter1.Right - pbFilter1.Left)
            coCase.Width = nNewWidth
        Else
            If nCoCaseLeft > pbFilter1.Left Then
                nNewWidth = coCase.Width + pbFilter1.Left - nCoCaseLeft
            Else
                nNewWidth = coCase.Width - pbFilter1.Left + nCoCaseLeft
            End If

            coCase.Left = nCoCaseLeft
            coCase.Width = nNewWidth
        End If

        pbFilter1.Visible = True

    End Sub

    ''' <summary>
    ''' Does for coPatient and pbFilter2 what SetFilterCase does for the case combo, with the same
    ''' arithmetic based on nCoPatientLeft.
    ''' </summary>
    Private Sub SetFilterPatient()

        Dim nNewWidth As Integer

        If oLanguage.Right2Left Then
            nNewWidth = coPatient.Width - (pbFilter2.Right - pbFilter2.Left)
            coPatient.Width = nNewWidth
        Else
            If nCoPatientLeft > pbFilter2.Left Then
                nNewWidth = coPatient.Width + pbFilter2.Left - nCoPatientLeft
            Else
                nNewWidth = coPatient.Width - pbFilter2.Left + nCoPatientLeft
            End If

            coPatient.Left = nCoPatientLeft
            coPatient.Width = nNewWidth
        End If

        pbFilter2.Visible = True

    End Sub

#End Region

#Region "Filter entfernen"

    ''' <summary>
    ''' Reverses SetFilterCase: the icon is hidden, and coCase moves back to the icon's left edge
    ''' and widens by the same gap. Continuing the example, 30 &gt; 10 gives 180 - 10 + 30 = 200 at
    ''' left 10. In right-to-left layouts the width grows by the icon width and the position stays
    ''' as it is.
    ''' </summary>
    Private Sub RemoveFilterCase()

        ' nNewWidth darf nicht gleich bleiben, es gibt sonst einen Fehler!
        pbFilter1.Visible = False

        Dim nNewWidth As Integer

        If oLanguage.Right2Left Then
            nNewWidth = coCase.Width + (pbFilter1.Right - pbFilter1.Left)
            coCase.Width = nNewWidth
            Exit Sub
        End If

        If nCoCaseLeft > pbFilter1.Left Then
            nNewWidth = coCase.Width - pbFilter1.Left + nCoCaseLeft
        Else
            nNewWidth = coCase.Width + pbFilter1.Left - nCoCaseLeft
        End If

        coCase.Left = pbFilter1.Left
        coCase.Width = nNewWidth

    End Sub

    ''' <summary>
    ''' Mirrors RemoveFilterCase for coPatient and pbFilter2. Calling it while the icon is already
    ''' hidden would widen the combo twice, which RemoveFilter avoids by checking Visible.
    ''' </summary>
    Private Sub RemoveFilterPatient()

        ' nNewWidth darf nicht gleich bleiben, es gibt sonst einen Fehler!
        pbFilter2.Visible = False

        Dim nNewWidth As Integer

        If oLanguage.Right2Left Then
            nNewWidth = coPatient.Width + (pbFilter2.Right - pbFilter2.Left)
            coPatient.Width = nNewWidth
            Exit Sub
        End If

        If nCoPatientLeft > pbFilter2.Left Then
            nNewWidth = coPatient.Width - pbFilter2.Left + nCoPatientLeft
        Else
            nNewWidth = coPatient.Width + pbFilter2.Left - nCoPatientLeft
        End If

        coPatient.Left = pbFilter2.Left
        coPatient.Width = nNewWidth

    End Sub

#End Region

#Region "ProcessCmdKey"

    ''' <summary>
    ''' Returning True marks a key as handled and ends its processing here. Keys that are not
    ''' handled, and keys whose option is off or cannot be read, go to the base implementation.
    ''' Every handled branch falls through to the final Return True.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        Select Case keyData
            ' F1 only points the help provider at the start-dialog topic and the help file.
            Case Keys.F1
                hpHelp.SetHelpKeyword(Me, GetHelpIndex("HELP_Startdialog"))
                hpHelp.HelpNamespace = GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.F5
                ' F5 saves first unless a case is being created, then reloads the form.
                If Not bNewCase Then SaveCaseData()
                RefreshForm()
            Case Keys.F6
                ' F6 opens the dialog only when bKisCaseId is set and a real case is selected; a
                ' blank number or "-1" passes the key on.
                If bKisCaseId AndAlso Not String.IsNullOrWhiteSpace(sActualCase) AndAlso Not sActualCase = "-1" Then
                    Using frmKisCaseId As New WadKisCaseId(sActualCase, tConnection, oOptions)
                        frmKisCaseId.ShowDialog()
                    End Using
                Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If

            Case Keys.Home
                ' If reading or converting the Home option throws, the key is passed on as if the
                ' option were off.
                Try
                    If CBool(Options("Home")) Then

                        If Not bNewCase Then SaveCaseData()

                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                ' End reloads the case data when the Ende option is on, with the same fallback as
                ' Home.
                Try
                    If CBool(Options("Ende")) Then

                        PopulateCaseData()

                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Return
                Try
                    ' With TabReturn on, Enter is replaced by a Tab keystroke, so focus moves to
                    ' the next control.
                    If CBool(Options("TabReturn")) Then SendKeys.Send("{TAB}") Else Return MyBase.ProcessCmdKey(msg, keyData)
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select


        Return True
    End Function

#End Region

#Region "ChangeDate"

    ''' <summary>
    ''' Takes over a date changed in the case-data form unless a new case is being created. MinDate
    ''' is lowered first when needed so the assignment stays in range, and then the case is saved
    ''' and the patient entry date updated.
    ''' </summary>
    Private Sub frmCaseData_ChangeDate(ByVal sender As Object, ByVal e As ChangeDateEventArgs) Handles frmCaseData.ChangeDate

        If dtpConsultation.Value <> e.dtDate AndAlso Not bNewCase Then
            If dtpConsultation.MinDate > e.dtDate Then dtpConsultation.MinDate = e.dtDate
            dtpConsultation.Value = e.dtDate
            SaveCaseData()
            UpdatePatientEntryDate()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Asks for confirmation, with Cancel as the default button. If the patient has other cases,
    ''' only this case is deleted; otherwise the patient is deleted too, but only after the case
    ''' delete succeeded. Returns False on cancel or on any failed delete. When the case is deleted
    ''' but the patient delete fails, the form is not refreshed.
    ''' </summary>
    Public Function DeleteActualCase() As Boolean

        If MessageBox.Show(oLanguage.CT("Wollen Sie den Fall wirklich löschen?"), _
                            oLanguage.CT("Fall") & " " & sActualCase & " " & coPatient.Text, _
                            MessageBoxButtons.OKCancel, _
                            MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then

            If PatientHasMoreCases(sActualPatient) Then
                If Not DeleteCase(sActualCase) Then Return False

                RefreshForm()
                Return True
            Else
                If DeleteCase(sActualCase) Then
                    If DeletePatient(sActualPatient) Then
                        RefreshForm()
                        Return True
                    End If
                End If
            End If

        End If

        Return False

    End Function

End Class
