Partial Public Class WadCase
    Inherits System.Windows.Forms.UserControl

#Region "Properties"

    'Tabelle tblCaseALDATRA oder tblCaseNorvivex vorhanden?
    Private bTableAldatra As Boolean

    'neuer Fall

    'Fehler propagieren

#End Region 'Properties

#Region "Properties Designer"

#End Region 'Properties Designer

#Region "Methods"

    ''' <summary>
    ''' Saves an existing case, opens the case-data dialog modally on the tab named by sSelectedTab,
    ''' then reloads the block and relevance grids and saves again. A new case (bNewCase True) is
    ''' saved neither before nor after the dialog. PopulateBlock also decides whether the
    ''' consultation date can still be edited.
    ''' </summary>
    Public Sub OpenCaseData(ByVal sSelectedTab As String)

        If bNewCase = False Then
            SaveCaseData()
        End If
        ' Any state other than rbTyp1 checked is passed to the dialog as type 4. Only 1 and 4 are
        ' ever produced.
        Dim ITyp As Integer
        If rbTyp1.Checked Then
            ITyp = 1
        Else
            ITyp = 4
        End If

        ' The dialog gets the current case, patient, options, flags and consultation date, plus
        ' the allowed date range from GetMinDateOfConsultation and GetMaxDateOfConsultation. It is
        ' kept in the frmCaseData field rather than a local and is not disposed here.
        frmCaseData = New WadCaseData(sSelectedTab, tConnection, sActualCase, sActualPatient, Options, bQuestions, ITyp, dtpConsultation.Value, bNorvivex, GetMinDateOfConsultation(), GetMaxDateOfConsultation(), bAnamnese2, bKisCaseId, bEnhancedSecurity, bExtendedGender)
        frmCaseData.ShowDialog()

        ' This runs after ShowDialog returns, so both grids show the database state that the
        ' dialog left behind.
        PopulateBlock(bBlockSortOrder)
        PopulateRelevance()


        If bNewCase = False Then
            SaveCaseData()
        End If

    End Sub

    ''' <summary>
    ''' Overload used from a WadQmCase window. It runs the same save, open, reload and save
    ''' sequence, but first preselects a control in the dialog by number and optional substance. It
    ''' ends by refreshing the passed WadQmCase.
    ''' </summary>
    Public Sub OpenCaseData(ByVal sSelectedTab As String, ByVal oWadQmCase As WadQmCase, ByVal nControl As Int32, Optional ByVal sSubstance As String = "")

        If bNewCase = False Then
            SaveCaseData()
        End If
        Dim ITyp As Integer
        If rbTyp1.Checked Then
            ITyp = 1
        Else
            ITyp = 4
        End If

        frmCaseData = New WadCaseData(sSelectedTab, tConnection, sActualCase, sActualPatient, Options, bQuestions, ITyp, dtpConsultation.Value, bNorvivex, GetMinDateOfConsultation(), GetMaxDateOfConsultation(), bAnamnese2, bKisCaseId, bEnhancedSecurity, bExtendedGender)
        ' SelectControl has to run between construction and ShowDialog, because ShowDialog blocks
        ' until the dialog closes.
        frmCaseData.SelectControl(nControl, sSubstance)
        frmCaseData.ShowDialog()

        PopulateBlock(bBlockSortOrder)
        PopulateRelevance()

        If bNewCase = False Then
            SaveCaseData()
        End If

        ' This is called last, after both grids are reloaded and the case is saved, so the QM
        ' window reads the final state.
        oWadQmCase.RefreshData()

    End Sub

    ''' <summary>
    ''' Opens the reaction dialog for the current case with an empty block argument. An exception
    ''' while the dialog runs is shown in full to the user and its message is logged. The grids are
    ''' reloaded in either case.
    ''' </summary>
    Public Sub OpenReaction()

        If bNewCase = False Then
            SaveCaseData()
        End If
        Using frmReaction As New WadReaction(tConnection, sActualCase, dtpConsultation.Value, Options, "")
            Try
                frmReaction.ShowDialog()
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
                ' A Log is created just for this one entry and is disposed by Using.
                Using tLog As New Log("", 1, True)
                    tLog.WriteLog(ex.Message, Log.eLogtypes.as_Error)
                End Using
            End Try
        End Using

        PopulateBlock(bBlockSortOrder)
        PopulateRelevance()
    End Sub
    ''' <summary>
    ''' Works like OpenReaction, but passes sBlock to the dialog instead of an empty string and
    ''' refreshes the calling WadQmCase at the end.
    ''' </summary>
    Public Sub OpenReaction(ByVal oWadQmCase As WadQmCase, ByVal sBlock As String)

        If bNewCase = False Then
            SaveCaseData()
        End If
        Using frmReaction As New WadReaction(tConnection, sActualCase, dtpConsultation.Value, Options, sBlock)
            Try
                frmReaction.ShowDialog()
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
                Using tLog As New Log("", 1, True)
                    tLog.WriteLog(ex.Message, Log.eLogtypes.as_Error)
                End Using
            End Try
        End Using
        PopulateBlock(bBlockSortOrder)
        PopulateRelevance()
        oWadQmCase.RefreshData()
    End Sub

    ''' <summary>
    ''' Opens the block-selection dialog and reloads the grids. It then runs DoubleTesting unless
    ''' the option is present and false, and locks or unlocks the consultation date from the
    ''' resulting block count.
    ''' </summary>
    Public Sub OpenBlock()

        If bNewCase = False Then
            SaveCaseData()
        End If

        Using frmBlock As New WadBlock(tConnection, sActualCase, Options, dtpConsultation.Value)
            frmBlock.ShowDialog()
        End Using
        PopulateBlock(bBlockSortOrder)
        PopulateRelevance()

        ' In der WAD-Version 3185 wurde die Option MessageIfDoubleSubstance gelöscht. In der aktuellen Version wurde der Defaultwert für MessageIfDoubleSubstance auf 1 gesetzt, um die bisherige Funktionalität
        ' zu erhalten.
        If Options.ContainsKey("MessageIfDoubleSubstance") Then
            ' A stored value that converts to False, such as 0, skips DoubleTesting. A missing key
            ' runs it.
            If CBool(Options("MessageIfDoubleSubstance")) Then
                DoubleTesting()
            End If
        Else
            DoubleTesting()
            'Default: MessageIfDoubleSubstance = 1
        End If

        ' If the case has at least one block, the date picker is locked and pbConsultation is
        ' shown; clicking it explains the lock. If there are no blocks, the picker is unlocked
        ' only when coCase has text.
        If tblBlock.RowCount > 0 Then
            dtpConsultation.Enabled = False
            pbConsultation.Visible = True
        Else
            ' If there are no blocks and the case box is empty, the picker and button keep their
            ' previous state.
            If String.IsNullOrWhiteSpace(coCase.Text) = False Then
                dtpConsultation.Enabled = True
                pbConsultation.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Overload for the QM window. It is identical to OpenBlock and refreshes the passed WadQmCase
    ''' as the final step.
    ''' </summary>
    Public Sub OpenBlock(ByVal oWadQmCase As WadQmCase)

        If bNewCase = False Then
            SaveCaseData()
        End If

        Using frmBlock As New WadBlock(tConnection, sActualCase, Options, dtpConsultation.Value)
            frmBlock.ShowDialog()
        End Using
        PopulateBlock(bBlockSortOrder)
        PopulateRelevance()

        ' In der WAD-Version 3185 wurde die Option MessageIfDoubleSubstance gelöscht. In der aktuellen Version wurde der Defaultwert für MessageIfDoubleSubstance auf 1 gesetzt, um die bisherige Funktionalität
        ' zu erhalten.
        If Options.ContainsKey("MessageIfDoubleSubstance") Then
            If CBool(Options("MessageIfDoubleSubstance")) Then
                DoubleTesting()
            End If
        Else
            DoubleTesting()
            'Default: MessageIfDoubleSubstance = 1
        End If

        If tblBlock.RowCount > 0 Then
            dtpConsultation.Enabled = False
            pbConsultation.Visible = True
        Else
            If String.IsNullOrWhiteSpace(coCase.Text) = False Then
                dtpConsultation.Enabled = True
                pbConsultation.Visible = False
            End If
        End If
        oWadQmCase.RefreshData()
    End Sub
    ''' <summary>
    ''' Opens the patient-specific block dialog with a file name from CreateFilename, then reloads
    ''' the grids and sets the date lock. Unlike OpenBlock, it does not run DoubleTesting.
    ''' </summary>
    Public Sub OpenPatientBlock()

        If bNewCase = False Then
            SaveCaseData()
        End If

        ' CreateFilename is evaluated before the dialog opens. The name therefore reflects
        ' coPatient.Text and the consultation date as they are at this moment.
        Using frmPatientBlock As New WadPatientBlock(tConnection, sActualCase, Options, CreateFilename)
            frmPatientBlock.ShowDialog()
        End Using
        PopulateBlock(bBlockSortOrder)
        PopulateRelevance()
        If tblBlock.RowCount > 0 Then
            dtpConsultation.Enabled = False
            pbConsultation.Visible = True
        Else
            If String.IsNullOrWhiteSpace(coCase.Text) = False Then
                dtpConsultation.Enabled = True
                pbConsultation.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' QM overload of OpenPatientBlock. It refreshes the passed WadQmCase once the grids and date
    ''' lock are updated.
    ''' </summary>
    Public Sub OpenPatientBlock(ByVal oWadQmCase As WadQmCase)

        If bNewCase = False Then
            SaveCaseData()
        End If

        Using frmPatientBlock As New WadPatientBlock(tConnection, sActualCase, Options, CreateFilename)
            frmPatientBlock.ShowDialog()
        End Using
        PopulateBlock(bBlockSortOrder)
        PopulateRelevance()
        If tblBlock.RowCount > 0 Then
            dtpConsultation.Enabled = False
            pbConsultation.Visible = True
        Else
            If String.IsNullOrWhiteSpace(coCase.Text) = False Then
                dtpConsultation.Enabled = True
                pbConsultation.Visible = False
            End If
        End If
        oWadQmCase.RefreshData()
    End Sub

    ''' <summary>
    ''' Only an existing case is printed. It is saved first, then findings are printed with False,
    ''' the protocol with True and findings again with True. bgwKis_DoWork runs the same
    ''' protocol-then-findings pair.
    ''' </summary>
    Private Sub pbFindings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbFindings.Click

        If bNewCase = False Then
            SaveCaseData()
            PrintFindings(False)
            PrintProtocol(True)
            PrintFindings(True)

        End If


    End Sub

    ''' <summary>
    ''' Builds an export file name. If FORMATSTRING_CHECKED is present and true, the placeholders in
    ''' the FORMATSTRING option are replaced, and upper and lower case act alike: F is the case id,
    ''' N and V the first two parts of the patient text, D the fourth part as an ISO date, S the
    ''' fifth part, P the patient id and C the consultation date. Otherwise the translated
    ''' "Dateiexport" is used.
    ''' </summary>
    Private Function CreateFilename() As String
        Dim sFilename As String = ""
        ' Patient list entries have the form "name, first name, zip city, birthdate, adminid". So
        ' index 0 is the name, 1 the first name, 3 the birthdate and 4 the adminid, as long as no
        ' field itself contains a comma.
        Dim sValues() As String = coPatient.Text.Split(","c)
        Try

            If Options.ContainsKey("FORMATSTRING_CHECKED") AndAlso CBool(Options("FORMATSTRING_CHECKED")) Then

                ' Example: with FORMATSTRING "%N_%F", patient text "Muster, Anna, 8000 Zurich,
                ' 01.02.1970, 17" and case 42, the result is "Muster_42".
                sFilename = Options("FORMATSTRING").ToString
                If sFilename.Contains("%F") OrElse sFilename.Contains("%f") Then
                    Try
                        sFilename = sFilename.Replace("%F", sActualCase.Trim)
                        sFilename = sFilename.Replace("%f", sActualCase.Trim)
                    Catch
                    End Try
                End If
                If sFilename.Contains("%N") OrElse sFilename.Contains("%n") Then

                    ' Each placeholder is replaced in its own Try. If a part is missing, for
                    ' example sValues(4) when the text has fewer than five parts, only that
                    ' placeholder stays in the name and the others are still replaced.
                    Try
                        sFilename = sFilename.Replace("%N", sValues(0).Trim)
                        sFilename = sFilename.Replace("%n", sValues(0).Trim)
                    Catch

                    End Try
                End If
                If sFilename.Contains("%V") OrElse sFilename.Contains("%v") Then

                    Try
                        sFilename = sFilename.Replace("%V", sValues(1).Trim)
                        sFilename = sFilename.Replace("%v", sValues(1).Trim)
                    Catch

                    End Try
                End If
                If sFilename.Contains("%D") OrElse sFilename.Contains("%d") Then
                    Try

                        ' The untrimmed birthdate part is passed to String2ISODate, and the result
                        ' is trimmed.
                        sFilename = sFilename.Replace("%D", String2ISODate(sValues(3)).Trim)
                        sFilename = sFilename.Replace("%d", String2ISODate(sValues(3)).Trim)
                    Catch

                    End Try
                End If
                If sFilename.Contains("%S") OrElse sFilename.Contains("%s") Then
                    Try

                        sFilename = sFilename.Replace("%S", sValues(4).Trim)
                        sFilename = sFilename.Replace("%s", sValues(4).Trim)
                    Catch

                    End Try

                End If

                If sFilename.Contains("%P") OrElse sFilename.Contains("%p") Then
                    Try

                        sFilename = sFilename.Replace("%P", sActualPatient.Trim)
                        sFilename = sFilename.Replace("%p", sActualPatient.Trim)
                    Catch

                    End Try

                End If
                If sFilename.Contains("%C") OrElse sFilename.Contains("%c") Then
                    Try

                        ' The date picker value is formatted by Date2ISODate, so the name does not
                        ' depend on the displayed culture format.
                        sFilename = sFilename.Replace("%C", Date2ISODate(dtpConsultation.Value).Trim)
                        sFilename = sFilename.Replace("%c", Date2ISODate(dtpConsultation.Value).Trim)
                    Catch
                    End Try

                End If

            Else
                Try
                    sFilename = oLanguage.CT("Dateiexport")
                Catch

                End Try
            End If
        Catch
        End Try


        ' Every path ends here, including an exception before any replacement. Characters that are
        ' not allowed in a file name become "_", and an exception before sFilename is set leaves
        ' it empty.
        Return RemoveInvalidFileNameChars(sFilename, "_")
    End Function

    ''' <summary>
    ''' Opens sFile in the editor set in the EditorPath option. If the option is missing, ExistFile
    ''' reports no such file, or the process fails to start, OpenApplication is used instead to open
    ''' the file with an application for its type.
    ''' </summary>
    Public Sub OpenEditor(ByVal sFile As String)

        Dim sEditor As String
        Try
            sEditor = Options("EditorPath").ToString
        Catch
            sEditor = ""
        End Try
        If ExistFile(sEditor) = False Then
            'Versuchen, ob eine Anwendung, die den Dateityp öffnen kann, vorhanden ist.
            OpenApplication(sFile, ProcessWindowStyle.Normal)
            Exit Sub
        End If
        Try

            ' Disposing the Process object after Start only releases the component; the started
            ' editor keeps running.
            Using pProcess As New Process()
                pProcess.StartInfo.FileName = sEditor
                ' The path is put in double quotes after a leading space, so a path containing
                ' spaces reaches the editor as one argument.
                pProcess.StartInfo.Arguments = " """ & sFile & """"
                pProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                pProcess.Start()
            End Using
        Catch
            'Versuchen, ob eine Anwendung, die den Dateityp öffnen kann, vorhanden ist.
            OpenApplication(sFile, ProcessWindowStyle.Normal)

        End Try


    End Sub

    ''' <summary>
    ''' Fills coStation with the active stations for the current language, ordered by groupid. Each
    ''' item is the station code, two spaces and its description.
    ''' </summary>
    Private Sub PopulateStation()

        Dim sRow() As String = Nothing

        Using tStation As New Database(tConnection, "tblStationCat")

            ' The items are rebuilt from scratch, so calling this again does not create
            ' duplicates.
            tStation.SqlDataSet("Select station, station_def FROM tblStationCat WHERE activeflag <> 0 And LangID = " & sLanguageId & " ORDER BY groupid")

            coStation.Items.Clear()
            For nIndex As Int32 = 0 To tStation.DataRowCount - 1
                tStation.GetDataRow(sRow, nIndex)
                coStation.Items.Add(sRow(0) & "  " & sRow(1))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Reloads the case list and, if no sCases is given, the patient list. When bFilter is set, the
    ''' dfSearch text is applied as a LIKE filter. sCases is inserted verbatim into IN (...), so it
    ''' must already be a comma-separated list of case ids. The Status event is raised before and
    ''' after the load.
    ''' </summary>
    Private Sub PopulateCase(Optional ByVal sCases As String = "")

        Dim tStatus As New TextEventArgs With {.sText = oLanguage.CT("Daten werden geladen...")}
        RaiseEvent Status(Me, tStatus)

        Dim sLine() As String = Nothing
        Dim nCharLeven As Int32
        Dim sPatient As String
        Dim sSQL As String
        ' Single quotes are doubled so the search text can sit inside the quoted LIKE patterns.
        Dim sFallId As String = dfSearch.Text.Replace("'", "''")
        Using tCase As New Database(tConnection, "tblCaseALDATRA")

            ' The table check runs until tblCaseALDATRA is found once. After that, bTableAldatra
            ' stays True, since this code never resets it.
            If bTableAldatra = False Then

                sLine = Nothing
                ' GetTables fills sLine with table names. The match ignores case and surrounding
                ' spaces.
                tCase.GetTables(sLine, False)

                Try

                    For Each tableName As String In sLine
                        If tableName.ToLower.Trim = "tblcasealdatra" Then
                            bTableAldatra = True
                        End If
                    Next
                Catch
                    'Prüft, ob tblCaseALDATRA im SQL Server vorhanden ist.
                    tCase.ClearDataSet()
                    ' If enumerating the names throws, a test query decides instead. The table
                    ' counts as present only if the call returns an empty error string and at
                    ' least one row, so an empty table is not detected this way.
                    If tCase.SqlDataSet("SELECT fallid FROM tblcasealdatra") = "" AndAlso tCase.DataRowCount > 0 Then
                        bTableAldatra = True
                    End If
                    tCase.ClearDataSet()


                    Exit Try
                End Try
            End If

            sLine = Nothing
            ' bNorvivex chooses the case table. Both variants return case id, consultation date
            ' and patient id in that order, which the fill loop below relies on.
            If bNorvivex Then
                sSQL = "SELECT DISTINCT fallid, dateconsultation, tblCaseNorvivex.ipatid FROM tblCaseNorvivex "
            Else
                sSQL = "SELECT DISTINCT fallid, dateconsultation, tblCaseALDATRA.ipatid FROM tblCaseALDATRA "
            End If
            ' With bFilter, the case table is joined to tblPatient so the search text can match
            ' the case id or the patient's name, first name, zip code, adminid or birthdate. A
            ' given sCases then narrows the result further with AND. Without bFilter, sCases alone
            ' forms the WHERE clause.
            If bFilter Then
                If bNorvivex Then
                    sSQL = sSQL & "LEFT JOIN tblPatient ON (tblCaseNorvivex.ipatid = tblPatient.ipatid) "
                Else
                    sSQL = sSQL & "LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid) "
                End If

                sSQL = sSQL & "WHERE (fallid like '%" & sFallId & "%' OR patname like '%" & sFallId & "%' OR patfirstname like '%" & sFallId & "%' OR zipcode like '%" & sFallId & "%' OR adminid like '%" & sFallId & "%' OR birthdate like '%" & sFallId & "%') "
                If String.IsNullOrWhiteSpace(sCases) = False Then
                    sSQL = sSQL & "AND fallid IN (" & sCases & ") "
                End If
            ElseIf String.IsNullOrWhiteSpace(sCases) = False Then
                sSQL = sSQL & "WHERE fallid IN (" & sCases & ") "
            End If


            sSQL = sSQL & "ORDER BY fallid DESC "
            tCase.SqlDataSet(sSQL)

            coCase.Items.Clear()
            dicCasePatient.Clear()
            If String.IsNullOrWhiteSpace(sCases) Then
                dicCasePatientFull.Clear()
            End If
            ' The pad width comes from the last row, which holds the lowest id in descending
            ' order. Example: for ids 1234 and 7, nCharLeven is 1, so "1234" is padded to 17
            ' characters and the consultation date follows.
            If tCase.DataRowCount > 0 Then

                'Als Sort-Order die tatsächliche Länge nehmen.
                tCase.GetDataRow(sLine, tCase.DataRowCount - 1)
                nCharLeven = sLine(0).Length

                Dim sCasesArray(tCase.DataRowCount - 1) As String

                For nIndex As Int32 = 0 To tCase.DataRowCount - 1
                    tCase.GetDataRow(sLine, nIndex)
                    sCasesArray(nIndex) = sLine(0).PadRight(18 - nCharLeven, " "c) & sLine(1)
                    ' Add throws if the same case id comes back twice, for example with two
                    ' consultation dates, because DISTINCT applies to the whole row.
                    ' dicCasePatientFull is filled only on an unrestricted load, so it keeps
                    ' covering all cases while a narrowed list is shown.
                    dicCasePatient.Add(sLine(0), sLine(2))
                    If String.IsNullOrWhiteSpace(sCases) Then
                        dicCasePatientFull.Add(sLine(0), sLine(2))
                    End If
                Next
                coCase.BeginUpdate()
                coCase.Items.AddRange(sCasesArray)

            Else
                nCharLeven = 0
            End If
            coCase.EndUpdate()

            ' The patient list and both patient dictionaries are rebuilt only on an unrestricted
            ' load. A call with sCases leaves them as they are.
            If String.IsNullOrWhiteSpace(sCases) Then
                coPatient.Items.Clear()
                dicPatient.Clear()
                dicPatientPosition.Clear()
                tCase.DataTableName = "tblPatient"
                sSQL = "SELECT patname, patfirstname, zipcode, city, birthdate, adminid ,ipatid FROM tblPatient "
                If bFilter Then
                    sSQL = sSQL & "WHERE (patname like '%" & sFallId & "%' OR patfirstname like '%" & sFallId & "%' OR zipcode like '%" & sFallId & "%' OR adminid like '%" & sFallId & "%' OR birthdate like '%" & sFallId & "%') "
                End If

                sSQL = sSQL & "ORDER BY patname, patfirstname, city"
                tCase.SqlDataSet(sSQL)

                If tCase.DataRowCount > 0 Then

                    Dim sPatientenArray(tCase.DataRowCount - 1) As String


                    For nIndex As Int32 = 0 To tCase.DataRowCount - 1
                        tCase.GetDataRow(sLine, nIndex)

                        'Merken der Patientennummer des sortieten Patienten.
                        dicPatientPosition.Add(sLine(6), nIndex)


                        ' Blank fields are shown as "-" to keep the comma layout. For example, a
                        ' missing zip code gives "Muster, Anna, - Zurich, ...".
                        For i As Int32 = 0 To sLine.Length - 1
                            If sLine(i).Trim.Length = 0 Then
                                sLine(i) = "-"
                            End If

                        Next

                        sPatient = sLine(0) & ", " & sLine(1) & ", " & sLine(2) & " "
                        sPatient = sPatient & sLine(3) & ", " & sLine(4) & ", " & sLine(5)
                        sPatientenArray(nIndex) = sPatient.Replace(ControlChars.NullChar, "")

                        Try
                            ' dicPatient maps a list index back to the patient id. A failing Add
                            ' is ignored.
                            dicPatient.Add(nIndex, sLine(6))
                        Catch
                        End Try
                    Next
                    coPatient.BeginUpdate()
                    coPatient.Items.AddRange(sPatientenArray)
                End If
                coPatient.EndUpdate()
                Try
                    ' If the patient list ends up empty, both combo box texts are cleared so no
                    ' stale case or patient stays visible.
                    If coPatient.Items.Count = 0 Then
                        coPatient.Text = ""
                        coCase.Text = ""
                    End If
                Catch
                    coPatient.Text = ""
                    coCase.Text = ""

                End Try
            End If
        End Using
        tStatus.sText = oLanguage.CT("Daten geladen")
        RaiseEvent Status(Me, tStatus)

    End Sub

    ''' <summary>
    ''' Loads the blocks of the current case into tblBlock. The UNION combines blocks numbered below
    ''' 900 from tblBlock with blocks numbered 900 and above from tblPatBlock, which are also
    ''' matched on case id. Both halves return the same eight columns; sortorder is an empty
    ''' placeholder filled later. sActualCase is inserted unquoted and must be numeric.
    ''' </summary>
    Private Sub PopulateBlock(ByVal bSortOrder As Boolean)

        Dim sSQL = "SELECT blocknr, blockname, testart_def, datepatchtest, '' as sortorder, tblBlock.blockid, tblTestartCat.testartid, tblBlock.block_from FROM (tblPatchTest LEFT JOIN tblBlock "
        sSQL = sSQL & "ON (tblPatchTest.blockid = tblBlock.blockid)) LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND LangID = " & sLanguageId & ") "
        sSQL = sSQL & "WHERE fallid = " & sActualCase & " AND blocknr < 900 "
        sSQL = sSQL & "UNION SELECT blocknr, blockname, testart_def, datepatchtest, '' as sortorder, tblPatBlock.blockid, tblTestartCat.testartid, '' as block_from FROM (tblPatchTest LEFT JOIN tblPatBlock "
        sSQL = sSQL & "ON (tblPatchTest.blockid = tblPatBlock.blockid AND tblPatchTest.FallID = tblPatBlock.FallID)) LEFT JOIN tblTestartCat "
        sSQL = sSQL & "ON  (tblPatBlock.testartid = tblTestartCat.testartid AND LangID = " & sLanguageId & ") "
        sSQL = sSQL & "WHERE tblPatchTest.fallid = " & sActualCase & " AND blocknr >= 900 "

        Using tBlock As New Database(tConnection, "tblBlock")

            tBlock.SqlDataSet(sSQL)
            tblBlock.DataSource = tBlock.GetDataSet.Tables("tblBlock")

            ' The column setup depends on the query's column order: 0 number, 1 name, 2 test type,
            ' 3 test date, and 4 to 7 hidden. If any step throws, for example because there are
            ' fewer columns, the remaining setup is skipped.
            Try
                tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
                tblBlock.Columns(0).HeaderText = oLanguage.CT("Nr")
                tblBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                If bNorvivex Then
                    tblBlock.Columns(1).HeaderText = oLanguage.CT("Blockname")
                Else
                    tblBlock.Columns(1).HeaderText = oLanguage.CT("Name")
                End If

                tblBlock.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                tblBlock.Columns(2).HeaderText = oLanguage.CT("Testart")
                tblBlock.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(3).HeaderText = oLanguage.CT("Test Datum")
                tblBlock.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(4).Visible = False
                tblBlock.Columns(5).Visible = False
                tblBlock.Columns(6).Visible = False
                tblBlock.Columns(7).Visible = False

            Catch

            End Try
        End Using

        Try

            ' Column 4 gets its sort key from Reorder. For SQLite, a date text with a dash after
            ' its first character is converted by ISODate2String for display. An exception stops
            ' the loop, so later rows keep their raw values.
            For Each tRow As DataGridViewRow In tblBlock.Rows
                tRow.Cells(4).Value = Reorder(tRow.Cells(0).Value.ToString)

                If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE AndAlso
                    tRow.Cells(3).Value.ToString.IndexOf("-"c) > 0 Then
                    tRow.Cells(3).Value = ISODate2String(tRow.Cells(3).Value.ToString)
                End If
            Next

        Catch

        End Try

        ' Sorting on the hidden key column puts blocks below 900 first, ordered by the last two
        ' digits of their number and then by the number. Blocks from 900 up follow.
        If bSortOrder = True Then
            Dim oColumn As Windows.Forms.DataGridViewColumn = tblBlock.Columns(4)

            tblBlock.Sort(oColumn, System.ComponentModel.ListSortDirection.Ascending)

        End If

        If tblBlock.Columns.Count > 0 Then
            tblBlock.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End If

        ' Selection is cleared so no row appears picked after the reload. The lock check below
        ' mirrors the one in the Open methods.
        tblBlock.ClearSelection()

        If tblBlock.RowCount > 0 Then
            dtpConsultation.Enabled = False
            pbConsultation.Visible = True
        Else
            If String.IsNullOrWhiteSpace(coCase.Text) = False Then
                dtpConsultation.Enabled = True
                pbConsultation.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the reaction grid from GetRelevance with a new Database object. The previous object
    ''' in dbReaction is disposed only after the grid has been rebound to the new table.
    ''' </summary>
    Private Sub PopulateRelevance()

        Dim dbOld As Database = dbReaction
        dbReaction = New Database(tConnection, "tblReaction")
        dbReaction.SetDataSet(GetRelevance(False, True, False, False))

        Try
            If dbReaction.GetDataSet.Tables.Count > 0 Then

                For Each row As DataRow In dbReaction.GetDataSet.Tables("tblReaction").Rows
                    Try
                        ' Rows whose column 8 equals "2" get " *" appended to the trimmed name, so
                        ' "Nickel" becomes "Nickel *". A failure affects only its own row.
                        If row(8).ToString = "2" Then row(0) = row(0).ToString.Trim & " *"
                    Catch ex As Exception
                    End Try
                Next

            End If
        Catch
        End Try

        ' If the data set has no "tblReaction" table, the name lookup returns Nothing and the grid
        ' is left unbound.
        tblReaction.DataSource = dbReaction.GetDataSet.Tables("tblReaction")
        If dbOld IsNot Nothing Then
            dbOld.Dispose()
        End If

        tblReaction.Refresh()

        Try

            tblReaction.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
            If bNorvivex Then
                tblReaction.Columns(0).HeaderText = oLanguage.CT("Substanzname")
            Else
                tblReaction.Columns(0).HeaderText = oLanguage.CT("Name")
            End If
            tblReaction.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            tblReaction.Columns(1).HeaderText = oLanguage.CT("Testart")
            tblReaction.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblReaction.Columns(2).HeaderText = oLanguage.CT("Relevanz")
            tblReaction.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            tblReaction.Columns(3).Visible = False

            tblReaction.Columns(4).HeaderText = oLanguage.CT("Kontaktstoff")
            tblReaction.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblReaction.Columns(5).Visible = False
            tblReaction.Columns(6).Visible = False
            tblReaction.Columns(7).Visible = False
            tblReaction.Columns(8).Visible = False
            tblReaction.Columns(9).Visible = False
            tblReaction.Columns(10).Visible = False
            tblReaction.Columns(11).Visible = False
            tblReaction.Columns(12).Visible = False
            tblReaction.Columns(13).Visible = False
            ' Column 14 is hidden only if it exists. Columns 0 to 13 are expected; if one is
            ' missing, the Try ends the setup at that point.
            If tblReaction.ColumnCount > 14 Then
                tblReaction.Columns(14).Visible = False
            End If

            tblReaction.ClearSelection()
            tblReaction.Refresh()
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Builds a text sort key from a block number after FillWithNulls pads it to three characters.
    ''' Example: 301 gives "101301", 105 gives "105105", 210 gives "110210" and 905 gives "999905",
    ''' so the order is 301, 105, 210, 905. Non-numeric input returns "", which sorts first.
    ''' </summary>
    Private Shared Function Reorder(ByVal sString As String) As String

        Dim sRet As String = ""

        Dim nGruppe As Int32

        sString = FillWithNulls(sString, 3)
        Try

            nGruppe = Convert.ToInt32(sString)

            'alle Gruppen < 900 sortieren, rest nach hinten:
            If nGruppe < 900 Then
                sRet = "1" & sString.Substring(sString.Length - 2, 2) & sString
            Else
                sRet = "999" & sString
            End If

        Catch

        End Try

        Return sRet

    End Function

    ''' <summary>
    ''' Returns True only if LoadText succeeds for the current case and context number and the
    ''' loaded text is not blank.
    ''' </summary>
    Private Function HasFreeText(ByVal nContext As Int32) As Boolean
        Dim oAwFreeTextS As New WadFreeTextS(tConnection, oOptions)
        If oAwFreeTextS.LoadText(sActualCase, nContext.ToString) = False Then
            Return False
        End If

        If String.IsNullOrWhiteSpace(oAwFreeTextS.GetText) = False Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns True if the current case's consultation date falls within the validity range of at
    ''' least one tblAna_text row. That means between valid_from and valid_to, or on or after
    ''' valid_from when valid_to is NULL. Rows count only if SqlDataSet returns a blank string; any
    ''' other return gives False.
    ''' </summary>
    Private Function HasAnaText() As Boolean

        Dim sSql As String

        Using tCaseALDATRA As New Database(tConnection, "tblAna_text")
            If bNorvivex Then
                sSql = "SELECT addonfieldid, addonfieldtext FROM tblAna_text, tblCaseNorvivex WHERE (tblCaseNorvivex.dateconsultation BETWEEN valid_from AND valid_to OR " & _
                       " (tblCaseNorvivex.dateconsultation >=  valid_from AND valid_to IS NULL)) AND " & _
                       " tblCaseNorvivex.fallid = " & sActualCase
            Else
                sSql = "SELECT addonfieldid, addonfieldtext FROM tblAna_text, tblCaseALDATRA WHERE (tblCaseALDATRA.dateconsultation BETWEEN valid_from AND valid_to OR " & _
                       " (tblCaseALDATRA.dateconsultation >=  valid_from AND valid_to IS NULL)) AND " & _
                       " tblCaseALDATRA.fallid = " & sActualCase
            End If

            If String.IsNullOrWhiteSpace(tCaseALDATRA.SqlDataSet(sSql)) Then
                If tCaseALDATRA.DataRowCount > 0 Then
                    Return True
                End If

            End If
        End Using

        Return False

    End Function

    ''' <summary>
    ''' Index changes while the list is dropped down do nothing. Otherwise ChangePatient runs
    ''' between the two Status events, and bChange is cleared afterwards.
    ''' </summary>
    Private Sub coCase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coCase.SelectedIndexChanged

        If coCase.DroppedDown = True Then
            Exit Sub
        End If

        Dim tStatus As New TextEventArgs With {.sText = oLanguage.CT("Daten werden geladen...")}
        RaiseEvent Status(Me, tStatus)

        ChangePatient()

        tStatus.sText = oLanguage.CT("Daten geladen")
        RaiseEvent Status(Me, tStatus)

        bChange = False

    End Sub

    ''' <summary>
    ''' Public entry point that runs the same reload as a case selection, without the drop-down
    ''' check.
    ''' </summary>
    Public Sub RefreshActualPatient()

        Dim tStatus As New TextEventArgs With {.sText = oLanguage.CT("Daten werden geladen...")}
        RaiseEvent Status(Me, tStatus)

        ChangePatient()

        tStatus.sText = oLanguage.CT("Daten geladen")
        RaiseEvent Status(Me, tStatus)

        bChange = False
    End Sub
#End Region 'Methods
End Class
