' Keeps the patient and case combo boxes of this user control in step, and loads and saves the
' per-case fields: consultation date, station, type and agreement flag. Picking a patient runs
' ChangeCase, which narrows the case list to that patient's cases. ChangePatient saves the
' previous case, reads the case number from the case box, loads that case and moves the patient
' box to the matching entry. The shared flags bChange, bNewCase, bBlockChange and
' bCasePatientReduced keep the selections each handler makes in code from starting a second full
' reload. PopulateCaseData stores a SHA1 hash of the loaded values in sNewData, and SaveCaseData
' writes only when the current hash differs.
Partial Public Class WadCase
    Inherits System.Windows.Forms.UserControl

#Region "Anlagen"

    'Wadconfig geladen

#End Region

#Region "Init"

    ''' <summary>
    ''' The reload runs only while the list is closed, so moving through an open drop-down does not
    ''' load every entry it passes.
    ''' </summary>
    Private Sub coPatient_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coPatient.SelectedIndexChanged
        'Wenn die Liste geöffnet wird, dann gibt es den oberen Block
        If Not coPatient.DroppedDown = True Then
            ' Status events before and after the load let the host show progress; both texts go
            ' through oLanguage.CT.
            Dim oText As New TextEventArgs
            oText.sText = oLanguage.CT("Daten werden geladen...")
            RaiseEvent Status(Me, oText)
            ChangeCase()
            oText.sText = oLanguage.CT("Daten geladen")
            RaiseEvent Status(Me, oText)
            ' ChangeCase leaves bChange True; clearing it here lets the next patient selection run
            ' ChangeCase again.
            bChange = False
        End If
    End Sub

    ''' <summary>Patient wechseln</summary>
    ''' <remarks></remarks>
    Private Sub ChangePatient()
        ' While bBlockChange is set, nothing is saved, loaded or re-enabled.
        If bBlockChange = False Then
            If Not String.IsNullOrWhiteSpace(coCase.Text) Then
                ' The previous case must be saved before sActualCase is replaced, because
                ' SaveCaseData writes to whatever case sActualCase names at that moment.
                If Not bNewCase Then SaveCaseData()
                bNewCase = True
                Try
                    ' The case number is the first space-separated token of the box text; e.g.
                    ' "00123 Smith" gives "123" after Convert.ToInt32, which is the key form used
                    ' in dicCasePatient. If parsing fails both ids stay unchanged; if only the
                    ' lookup fails, sActualCase is already updated but sActualPatient is not.
                    Dim oStrArr() As String = coCase.Text.Split(" "c)
                    sActualCase = Convert.ToInt32(oStrArr(0)).ToString
                    sActualPatient = dicCasePatient(sActualCase)
                Catch
                End Try
                ' Case fields and the comparison hash are loaded before the dependent free-text,
                ' block and relevance data.
                PopulateCaseData()
                Try
                    ' An exception in any step of this Try skips the steps after it without
                    ' notice.
                    cbPlainText.Checked = HasFreeText(99)
                    bQuestions = HasAnaText()
                    Dim oBool As New BoolEventArgs
                    oBool.bBoolean = bQuestions
                    RaiseEvent HasAnamneseText(Me, oBool)
                    PopulateBlock(bBlockSortOrder)
                    PopulateRelevance()
                Catch
                End Try
                ' When bChange ends True, the patient selection made below fires
                ' coPatient_SelectedIndexChanged, whose ChangeCase call then skips the reload and
                ' only clears the flag. When the case list is already narrowed to one patient, the
                ' flag stays False instead.
                If bChange = False AndAlso Not bCasePatientReduced Then
                    bChange = True
                Else
                    bChange = False
                End If
                Try
                    ' dicPatientPosition maps a patient id to its index in coPatient; a missing
                    ' key is ignored and the patient box keeps its selection.
                    coPatient.SelectedIndex = dicPatientPosition(sActualPatient)
                Catch ex As Exception
                End Try
            Else
                bChange = False
            End If
            EnableDisableButtons()
            ' With the case list still open, bChange is cleared so a selection made from that open
            ' list is handled again.
            If coCase.DroppedDown = True Then bChange = False
            ' bNewCase is True only during the switch, and SaveCase refuses to write while it is
            ' set.
            bNewCase = False
        End If
    End Sub

    ''' <summary>
    ''' Fall wechseln - Patient ändern
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChangeCase()
        ' Both bBlockChange and bChange must be False for the reload; when bChange is True the
        ' call only resets it.
        If bBlockChange = False Then
            If bChange = False Then
                If Not bNewCase Then SaveCaseData()
                bChange = True
                Try
                    ' dicPatient is keyed by the combo index; if the lookup fails the previous
                    ' sActualPatient is used for the filter below.
                    sActualPatient = (dicPatient.Item(coPatient.SelectedIndex))
                Catch ex As Exception
                End Try

                ' Values hold patient ids and Keys hold case ids; copying both into parallel
                ' arrays relies on the two collections enumerating in matching order, so index i
                ' pairs a case with its patient.
                Dim oCasePatientArr() As String = New String(dicCasePatientFull.Count - 1) {}
                Dim oCaseArr() As String = New String(dicCasePatientFull.Count - 1) {}
                Dim iIndex As Integer = -1
                Dim sCaseList As New List(Of String)
                dicCasePatientFull.Values.CopyTo(oCasePatientArr, 0)
                dicCasePatientFull.Keys.CopyTo(oCaseArr, 0)
                ' Every case of the patient is collected; iIndex is only used to tell whether any
                ' case matched.
                For i As Integer = 0 To oCasePatientArr.Length - 1 Step 1
                    If oCasePatientArr(i) = sActualPatient Then
                        iIndex = i
                        sCaseList.Add(oCaseArr(i))
                    End If
                Next

                ' A patient with no cases leaves the case list and filter as they were.
                If Not iIndex = -1 Then
                    bCasePatientReduced = True
                    ' pbFilter1 being visible marks that the case filter is already on, so
                    ' SetFilterCase runs once until RefreshForm calls RemoveFilterCase.
                    If Not pbFilter1.Visible Then
                        SetFilterCase()
                    End If

                    ' Builds a comma-separated id list for PopulateCase; e.g. cases "12" and "15"
                    ' give "12,15".
                    Dim sCases As String = ""
                    For Each sFCase As String In sCaseList
                        If Not String.IsNullOrWhiteSpace(sCases) Then sCases &= ","
                        sCases &= sFCase
                    Next

                    PopulateCase(sCases)
                    Try
                        ' The first listed case becomes the box text; an empty list throws here
                        ' and the error is ignored.
                        coCase.Text = coCase.Items.Item(0).ToString
                    Catch
                    End Try
                    'Da wir sonst Probleme mit den Events hätten.
                    If coCase.Items.Count > 1 Then
                        ' A missing DropdownIfPatientWithManyCases option counts as enabled; only
                        ' a stored false value stops the case list from opening by itself.
                        If Options.ContainsKey("DropdownIfPatientWithManyCases") Then
                            If CBool(Options("DropdownIfPatientWithManyCases")) = True Then
                                ' The timer opens the list later, from dtCaseDropDown_Tick,
                                ' instead of inside this event.
                                dtCaseDropDown.Enabled = True
                                dtCaseDropDown.Start()
                            End If
                        Else
                            dtCaseDropDown.Enabled = True
                            dtCaseDropDown.Start()
                        End If
                    End If
                End If
            Else
                ' This branch absorbs the patient selection made by ChangePatient: nothing is
                ' reloaded, and the flag is reset for the next user selection.
                bChange = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Limits PopulateCaseData to one UpdateDb call and one retried query for each outer call.
    ''' </summary>
    Private bPopulateCaseRetry As Boolean = False

    ''' <summary>
    ''' Returns True when a row for sActualCase was found and shown. bDataChange is False during the
    ''' load and True again on every exit path.
    ''' </summary>
    Private Function PopulateCaseData() As Boolean
        bDataChange = False
        ' The StationInput check only warns and never stops the load.
        If Options.ContainsKey("StationInput") Then
            If CBool(Options("StationInput")) = True AndAlso
                String.IsNullOrWhiteSpace(coStation.Text) Then
                MessageBox.Show(oLanguage.CT("Feld ""Station"" im Hauptdialog enthält bisher keine Daten für den aktuellen Fall!"),
                                oLanguage.CT("Fehlende Daten!"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        Dim bReturn As Boolean
        Dim sSql As String
        ' Both queries return the same five columns in the same order: date, station code, station
        ' text for sLanguageId, type and agreement flag, used below as indexes 0 to 4.
        If bNorvivex Then
            sSql = "SELECT dateconsultation, tblCaseNorvivex.station, (SELECT station_def FROM tblStationCat WHERE LangID = " & sLanguageId &
               " AND tblStationCat.station = tblCaseNorvivex.station) AS station_def , typ , statement_of_agreement FROM tblCaseNorvivex WHERE fallid =" & sActualCase
        Else
            sSql = "SELECT dateconsultation, tblCaseALDATRA.station, (SELECT station_def FROM tblStationCat WHERE LangID = " & sLanguageId &
                " AND tblStationCat.station = tblCaseALDATRA.station) AS station_def , typ , statement_of_agreement FROM tblCaseALDATRA WHERE fallid =" & sActualCase
        End If
        Dim strArr() As String = Nothing
        ' An empty string from SqlDataSet means success; any other text is treated like an empty
        ' result.
        Using oData As New Database(tConnection, "tblCaseAldatra")
            If oData.SqlDataSet(sSql) = "" AndAlso oData.DataRowCount > 0 Then
                oData.GetDataRow(strArr, 0)
                ' sOldValues keeps the row as loaded, and SaveCaseData passes it to
                ' oLogging.WriteLog as the old values.
                oData.GetDataRow(sOldValues, 0)
                ' MinDate is lowered first so an old stored date fits the range. MaxDate becomes
                ' the stored date when that date is more than 90 days ahead: a date 200 days ahead
                ' sets MaxDate to it, while a date 30 days ahead gives now plus 90 days.
                dtpConsultation.MinDate = String2Date("01.01.1970")

                If String2Date(strArr(0)) > DateTime.Now.AddDays(90) Then
                    dtpConsultation.MaxDate = String2Date(strArr(0))
                Else
                    dtpConsultation.MaxDate = DateTime.Now.AddDays(90)
                End If
                dtpConsultation.Value = String2Date(strArr(0))
                ' The station shows as "code text"; SaveCaseData splits off the first token to get
                ' the code back.
                coStation.Text = strArr(1) & " " & strArr(2)

                ' Empty or unknown type values are shown as type 4, so a loaded case never has
                ' neither button checked.
                Select Case strArr(3).Trim
                    Case "1"
                        rbTyp1.Checked = True
                    Case "4"
                        rbTyp4.Checked = True
                    Case Else
                        rbTyp4.Checked = True
                End Select

                'Feld aktivieren, wenn es sich um einen privaten Patienten handelt.
                Dim oBool As New BoolBoolEventArgs
                oBool.bBoolean = True
                oBool.bBoolean2 = rbTyp4.Checked
                RaiseEvent HasPatient(Me, oBool)

                ' Only "n" (in any case) clears the checkbox; every other value, including an
                ' empty one, checks it.
                If strArr(4).ToLower = "n" Then
                    cbStatementOfAgreement.Checked = False
                Else
                    cbStatementOfAgreement.Checked = True
                End If
                ' The four field values are hashed, and the station text is appended unhashed.
                ' SaveCaseData builds the same string, so both expressions must stay identical or
                ' every switch would count as a change and save.
                sNewData = GetSHA1HashHex(rbTyp1.Checked.ToString & rbTyp4.Checked.ToString &
                                              Date2ISODate(dtpConsultation.Value) & cbStatementOfAgreement.Checked.ToString) & coStation.Text
                bDataChange = True
                bReturn = True
            Else
                ' If there is no row or the query fails, the database is updated and the load is
                ' retried once through recursion.
                If Not bPopulateCaseRetry Then
                    ' After UpdateDb the load is retried once; the flag stops the nested call from
                    ' retrying again.
                    UpdateDb(tConnection, oOptions, Me.GetType.Assembly)
                    bDataChange = True
                    bPopulateCaseRetry = True
                    Try
                        ' Finally resets the flag even when the retry throws, so a later load may
                        ' retry again.
                        bReturn = PopulateCaseData()
                    Finally
                        bPopulateCaseRetry = False
                    End Try
                Else
                    ' On the second failure the controls keep the previous case's values and False
                    ' is returned.
                    bDataChange = True
                    bReturn = False
                End If
            End If
        End Using
        Return bReturn
    End Function

    ''' <summary>
    ''' Public save entry: returns False without writing while a case switch is running.
    ''' </summary>
    Public Function SaveCase() As Boolean
        If Not bNewCase Then
            Return SaveCaseData()
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Speichern des Falles
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveCaseData() As Boolean
        ' "-1" and "" mean no case is selected, and historic cases are never written; all three
        ' return False.
        If sActualCase = "-1" OrElse sActualCase = "" OrElse bHistoric = True Then
            Return False
        Else
            Dim sNewDataCheck As String = GetSHA1HashHex(rbTyp1.Checked.ToString & rbTyp4.Checked.ToString &
                        Date2ISODate(dtpConsultation.Value) & cbStatementOfAgreement.Checked.ToString) & coStation.Text
            ' An unchanged hash skips the database entirely and still returns True.
            If Not sNewDataCheck = sNewData Then
                Dim sValue As String = ""
                Using oData As New Database(tConnection, "tblCaseALDATRA")
                    ' The ALDATRA table is written unless Norvivex mode is active without
                    ' bTableAldatra.
                    If Not bNorvivex Or bTableAldatra Then
                        If Not String.IsNullOrWhiteSpace(coStation.Text) Then
                            ' A station code is written only when the text has the "code text"
                            ' form with a space; otherwise the station column is left out of the
                            ' update.
                            If coStation.Text.IndexOf(" "c) > -1 Then
                                Dim sStation As String = coStation.Text.Trim.Split(" "c)(0)
                                oData.AddValue("station", sStation, True, False)
                            End If
                        End If
                        Dim strTyp As String
                        If rbTyp1.Checked = True Then
                            strTyp = "1"
                            oData.AddValue("typ", strTyp, False, False)
                        ElseIf rbTyp4.Checked = True Then
                            strTyp = "4"
                            oData.AddValue("typ", strTyp, False, False)
                        Else
                            ' With neither type checked, type 4 is set both on screen and in the
                            ' row, matching how loading treats unknown values.
                            rbTyp4.Checked = True
                            strTyp = "4"
                            oData.AddValue("typ", strTyp, False, False)
                        End If

                        oData.AddValueDate("dateconsultation", dtpConsultation.Value, False)
                        If cbStatementOfAgreement.Checked = False Then
                            oData.AddValue("statement_of_agreement", "N", True, False)
                        Else
                            oData.AddValue("statement_of_agreement", "J", True, False)
                        End If
                        oData.AddValue("status", "N", True, False)
                        ' With the HFG option on, Update is first called with True and its result
                        ' is logged next to sOldValues; the write itself follows with False.
                        If Options.ContainsKey("HFG") AndAlso CBool(Options("HFG")) = True Then
                            Dim sNewEntries As String = oData.Update(oData.GetColumnString, oData.GetValueString, "", "WHERE fallid =" & sActualCase, True)
                            oLogging.WriteLog(sNewEntries, sOldValues)
                        End If
                        ' Update returns an empty string on success and error text otherwise.
                        sValue = oData.Update(oData.GetColumnString, oData.GetValueString, "", "WHERE fallid =" & sActualCase, False)
                        ' In Norvivex mode an error on the ALDATRA table is dropped, and only the
                        ' Norvivex write decides the result.
                        If Not bNorvivex Then
                            If Not String.IsNullOrWhiteSpace(sValue) Then
                                MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sValue,
                                        oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ' The error is logged as well as shown before the save fails.
                                Using oLog As New Log("", 1, True)
                                    oLog.WriteLog("WadCase SaveCaseData : " & sValue, 1)
                                End Using
                                Return False
                            End If
                        End If
                        If bNorvivex Then
                            sValue = ""
                        End If
                    End If
                    ' The same Database object is reused. ClearValues removes the ALDATRA columns
                    ' before the Norvivex table is filled.
                    oData.DataTableName = "tblCaseNorvivex"
                    oData.ClearValues()
                    If Not String.IsNullOrWhiteSpace(coStation.Text) Then
                        If coStation.Text.IndexOf(" "c) > -1 Then
                            Dim sStation As String = coStation.Text.Trim.Split(" "c)(0)
                            oData.AddValue("station", sStation, True, False)
                        End If
                    End If
                    ' Station, date and type are written to the Norvivex table in both modes.
                    oData.AddValueDate("dateconsultation", dtpConsultation.Value, False)
                    ' Status and consent go to the Norvivex table only in Norvivex mode. Otherwise
                    ' they were already written to ALDATRA.
                    If bNorvivex Then
                        oData.AddValue("status", "N", True, False)
                        If cbStatementOfAgreement.Checked = False Then
                            oData.AddValue("statement_of_agreement", "N", True, False)
                        Else
                            oData.AddValue("statement_of_agreement", "J", True, False)
                        End If
                    End If
                    Dim sTyp As String
                    If rbTyp1.Checked = True Then
                        sTyp = "1"
                        oData.AddValue("typ", sTyp, False, False)
                    ElseIf rbTyp4.Checked = True Then
                        sTyp = "4"
                        oData.AddValue("typ", sTyp, False, False)
                    Else
                        rbTyp4.Checked = True
                        sTyp = "4"
                        oData.AddValue("typ", sTyp, False, False)
                    End If
                    If Options.ContainsKey("HFG") AndAlso CBool(Options("HFG")) = True Then
                        Dim sNewEntries As String = oData.Update(oData.GetColumnString, oData.GetValueString, "", "WHERE fallid =" & sActualCase, True)
                        oLogging.WriteLog(sNewEntries, sOldValues)
                    End If
                    ' An error here fails the save in either mode; sNewData stays old, so the next
                    ' save tries again.
                    sValue = oData.Update(oData.GetColumnString, oData.GetValueString, "", "WHERE fallid =" & sActualCase, False)
                    If Not String.IsNullOrWhiteSpace(sValue) Then
                        MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sValue,
                                        oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                End Using
                ' The stored hash is updated only after every write succeeded.
                sNewData = sNewDataCheck
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Resets the control to the no-case state; the "-1" ids make EnableDisableButtons disable the
    ''' case controls and make SaveCaseData refuse to write.
    ''' </summary>
    Public Sub RefreshForm()
        bChange = False
        bCasePatientReduced = False
        If pbFilter1.Visible Then RemoveFilterCase()
        coCase.Text = ""
        coPatient.Text = ""
        coStation.Text = ""
        sActualCase = "-1"
        sActualPatient = "-1"
        rbTyp1.Checked = False
        rbTyp4.Checked = False
        cbPlainText.Checked = False
        ' MinDate is set to YearsOld years back, or 2 by default; e.g. YearsOld "5" allows dates
        ' from five years before now. If setting the range throws, the catch repeats it after
        ' setting Value to now first.
        Try
            If oOptions.ContainsKey("YearsOld") Then
                dtpConsultation.MinDate = DateTime.Now.AddYears(Convert.ToInt32(oOptions("YearsOld")) * -1)
            Else
                dtpConsultation.MinDate = DateTime.Now.AddYears(-2)
            End If
            dtpConsultation.Value = DateTime.Now
            dtpConsultation.MaxDate = DateTime.Now.AddDays(90)
        Catch ex As Exception
            dtpConsultation.Value = DateTime.Now
            If oOptions.ContainsKey("YearsOld") Then
                dtpConsultation.MinDate = DateTime.Now.AddYears(Convert.ToInt32(oOptions("YearsOld")) * -1)
            Else
                dtpConsultation.MinDate = DateTime.Now.AddYears(-2)
            End If
            dtpConsultation.MaxDate = DateTime.Now.AddDays(90)
        End Try
        PopulateBlock(bBlockSortOrder)
        PopulateRelevance()
        PopulateCase("")
        EnableDisableButtons()
        ' EnableDisableButtons has already raised Historic with the old flag, so it is cleared and
        ' raised again, and the last event always carries False.
        bHistoric = False
        Dim oBool As New BoolEventArgs
        oBool.bBoolean = bHistoric
        RaiseEvent Historic(Me, oBool)
    End Sub

    ''' <summary>
    ''' The timer is stopped first so each Start opens the list only once.
    ''' </summary>
    Private Sub dtCaseDropDown_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dtCaseDropDown.Tick
        dtCaseDropDown.Stop()
        dtCaseDropDown.Enabled = False
        coCase.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Sets the enabled state of every case control from sActualCase and the consultation date, and
    ''' reports the state through the HasPatient, PatientData and Historic events.
    ''' </summary>
    Private Sub EnableDisableButtons()
        If sActualCase = "" Or sActualCase = "-1" Then
            pbEditPatient.Enabled = False
            pbAnanmese.Enabled = False
            pbBlockPatient.Enabled = False
            pbBlock.Enabled = False
            pbQmCase.Enabled = False
            pbPlainText.Enabled = False
            pbReaction.Enabled = False
            pbRelevance.Enabled = False
            pbDocumentation.Enabled = False
            pbPrintTest.Enabled = False
            pbPrintRelevance.Enabled = False
            pbPrintProtocol.Enabled = False
            pbFindings.Enabled = False
            rbPrintPrint.Enabled = False
            rbPrintText.Enabled = False
            rbTyp1.Enabled = False
            rbTyp4.Enabled = False
            coStation.Enabled = False
            dtpConsultation.Enabled = False
            pbConsultation.Visible = False
            cbPlainText.Enabled = False
            Dim oBool As New BoolBoolEventArgs
            oBool.bBoolean = False
            oBool.bBoolean2 = False
            RaiseEvent HasPatient(Me, oBool)
            Dim oText As New TextEventArgs
            oText.sText = ""
            RaiseEvent PatientData(Me, oText)
        Else
            pbEditPatient.Enabled = True
            pbAnanmese.Enabled = True
            pbBlockPatient.Enabled = True
            pbBlock.Enabled = True
            pbQmCase.Enabled = True
            pbPlainText.Enabled = True
            pbReaction.Enabled = True
            pbRelevance.Enabled = True
            pbDocumentation.Enabled = True
            rbPrintPrint.Enabled = True
            rbPrintText.Enabled = True
            pbPrintTest.Enabled = True
            pbPrintRelevance.Enabled = True
            pbPrintProtocol.Enabled = True
            pbFindings.Enabled = True
            rbTyp1.Enabled = True
            rbTyp4.Enabled = True
            coStation.Enabled = True
            ' The date is locked once the block table has rows; when it has none and the case box
            ' is empty, both controls keep their earlier state.
            If tblBlock.RowCount > 0 Then
                dtpConsultation.Enabled = False
                pbConsultation.Visible = True
            ElseIf Not String.IsNullOrWhiteSpace(coCase.Text) Then
                dtpConsultation.Enabled = True
                pbConsultation.Visible = False
            End If
            cbPlainText.Enabled = True
            Dim iYears As Integer
            ' A case is historic when its date is older than YearsOld years (default 2); e.g. with
            ' 2 years, a consultation three years ago is before now minus 2 years, so editing is
            ' locked and the QM button stays enabled. A value of 0 or less turns the check off.
            If oOptions.ContainsKey("YearsOld") Then
                iYears = Convert.ToInt32(oOptions("YearsOld"))
            Else
                iYears = 2
            End If
            If iYears > 0 Then
                If DateTime.Now.AddYears(iYears * -1) > dtpConsultation.Value = True Then
                    bHistoric = True
                    dtpConsultation.Enabled = False
                    pbConsultation.Visible = False
                    pbBlockPatient.Enabled = False
                    pbBlock.Enabled = False
                    pbQmCase.Enabled = True
                    coStation.ReadOnly = True
                    ' In historic mode the plain-text button stays usable only when free text
                    ' exists.
                    If Not cbPlainText.Checked Then
                        pbPlainText.Enabled = False
                    Else
                        pbPlainText.Enabled = True
                    End If
                    cbStatementOfAgreement.Enabled = False
                    rbTyp1.Enabled = False
                    rbTyp4.Enabled = False
                Else
                    bHistoric = False
                    pbBlockPatient.Enabled = True
                    pbBlock.Enabled = True
                    pbQmCase.Enabled = True
                    pbPlainText.Enabled = True
                    coStation.ReadOnly = False
                    cbStatementOfAgreement.Enabled = True
                    rbTyp1.Enabled = True
                    rbTyp4.Enabled = True
                End If
            Else
                bHistoric = False
                pbBlockPatient.Enabled = True
                pbBlock.Enabled = True
                pbQmCase.Enabled = True
                pbPlainText.Enabled = True
                coStation.ReadOnly = False
            End If
            ' bBoolean2 reports whether type 4 is selected.
            Dim oBool As New BoolBoolEventArgs
            oBool.bBoolean = True
            oBool.bBoolean2 = rbTyp4.Checked
            RaiseEvent HasPatient(Me, oBool)
            Dim oText As New TextEventArgs
            ' The host gets "case, patient box text" as the patient line.
            oText.sText = sActualCase & ", " & coPatient.Text
            RaiseEvent PatientData(Me, oText)
        End If
        ' Historic is raised in both branches, after bHistoric has been decided.
        Dim oBoole As New BoolEventArgs
        oBoole.bBoolean = bHistoric
        RaiseEvent Historic(Me, oBoole)
    End Sub

    ''' <summary>
    ''' Returns MAX(fallid)+1 from the table chosen by bNorvivex, or "1" when GetDataRow reports an
    ''' error or the table is empty and MAX yields nothing.
    ''' </summary>
    Private Function GetNextCaseNumber() As String
        Dim sValue As String
        Dim strArr() As String = Nothing
        Using oData As New Database(tConnection, "tblCaseALDATRA")
            If bNorvivex Then
                oData.SqlDataSet("SELECT MAX(fallid) + 1 FROM tblCaseNorvivex")
            Else
                oData.SqlDataSet("SELECT MAX(fallid) + 1 FROM tblCaseALDATRA")
            End If
            sValue = oData.GetDataRow(strArr, 0)
            ' A non-empty return from GetDataRow is error text, so numbering starts at "1".
            If Not String.IsNullOrWhiteSpace(sValue) Then
                strArr = New String(0) {}
                strArr(0) = "1"
            ElseIf strArr Is Nothing OrElse strArr(0).Length = 0 Then
                If strArr Is Nothing Then strArr = New String(0) {}
                strArr(0) = "1"
            End If
        End Using
        Return strArr(0)
    End Function

    ''' <summary>
    ''' With no patient selected, the date range is reset and OpenPatient(True) is called, and True
    ''' is returned. Otherwise the current case is saved and the overload creates the case for
    ''' sActualPatient.
    ''' </summary>
    Public Function NewCase() As Boolean
        'Anlegen eines neuen Falles
        If sActualPatient = "-1" Then
            Try
                If oOptions.ContainsKey("YearsOld") Then
                    dtpConsultation.MinDate = DateTime.Now.AddYears(Convert.ToInt32(oOptions("YearsOld")) * -1)
                Else
                    dtpConsultation.MinDate = DateTime.Now.AddYears(-2)
                End If
            Catch
                ' If setting MinDate throws, Value and MaxDate are reset first and MinDate is set
                ' again.
                dtpConsultation.Value = DateTime.Now
                dtpConsultation.MaxDate = DateTime.Now.AddDays(90)
                If oOptions.ContainsKey("YearsOld") Then
                    dtpConsultation.MinDate = DateTime.Now.AddYears(Convert.ToInt32(oOptions("YearsOld")) * -1)
                Else
                    dtpConsultation.MinDate = DateTime.Now.AddYears(-2)
                End If
            End Try

            OpenPatient(True)
        Else
            If Not bNewCase Then SaveCaseData()
            Return NewCase(sActualPatient)
        End If
        Return True
    End Function

#End Region

End Class
