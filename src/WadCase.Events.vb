' Event handlers and helpers for a user control that shows one patient case, with its patient and
' case combo boxes, consultation date, case type radio buttons and two grids. Edits to station,
' date or case type save the case through SaveCaseData only when bDataChange is set, a case is
' loaded (sActualCase is not "-1") and bNewCase is false. After a save, the list entries in
' coPatient and coCase are rebuilt with bBlockChange raised for the duration. PatientData,
' HasPatient and LogFile events pass results to the host.
Partial Class WadCase
    Inherits System.Windows.Forms.UserControl

    ' objects
    ' language

    ' program status

    ' init

    ' eventhandler

    ' relevance category

    ' new case is opened

#Region "tblBlock & tblReaction DataError"

    ' tblBlock....................................................................................
    Private Sub tblBlock_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblBlock.DataError
        ' nothing to do--- error catching while filling in
    End Sub

    ' tblReaction................................................................................
    Private Sub tblReaction_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblReaction.DataError
        ' nothing to do -- error catching while filling in
    End Sub

#End Region

    ' Update - coPatient - Item - Text
    Private Sub UpdatePatientEntry()
        bBlockChange = True
        Dim bThereIsCase As Boolean = False
        ' dicPatientPosition gives the position of the current patient in coPatient, so only that
        ' one list item is rewritten.
        Dim iItem As Integer = dicPatientPosition.Item(sActualPatient)
        ' Compared before the item is replaced, so the visible text is updated only if it was
        ' showing this patient's old entry.
        If coPatient.Text = coPatient.Items(iItem).ToString() Then
            bThereIsCase = True
        End If
        Dim sSQL As String = "SELECT patname, patfirstname, zipcode, city, birthdate, adminid ,ipatid FROM tblPatient "
        ' The patient id is concatenated straight into the WHERE clause, so sActualPatient has to
        ' hold a plain numeric id.
        sSQL = sSQL & "WHERE ipatid = " & sActualPatient & " "
        Dim saPatient() As String = Nothing
        Using tP As New Database(tConnection, "tblPatient")
            tP.SqlDataSet(sSQL)
            ' Row 0 is read into saPatient in SELECT column order; ipatid at index 6 is fetched
            ' but not used in the entry.
            tP.GetDataRow(saPatient, 0)
        End Using
        Dim sNewPatientEntry As String = saPatient(0) & ", " & saPatient(1) & ", " & saPatient(2) & " "
        ' The entry is built as "name, first name, zip city, birthdate, adminid", for example "A,
        ' B, 1234 C, D, E".
        sNewPatientEntry = sNewPatientEntry & saPatient(3) & ", " & saPatient(4) & ", " & saPatient(5)
        ' Removes NUL characters that would otherwise end up in the combo box text.
        sNewPatientEntry = sNewPatientEntry.Replace(ControlChars.NullChar, "")
        coPatient.Items.Item(iItem) = sNewPatientEntry
        If bThereIsCase = True Then
            coPatient.Text = sNewPatientEntry
        End If
        ' store patient entry
        Dim oArgs As New TextEventArgs
        ' The host receives the case id in front of the patient entry, for example "17, A, B, 1234
        ' C, D, E".
        oArgs.sText = sActualCase & ", " & sNewPatientEntry
        RaiseEvent PatientData(Me, oArgs)
        bBlockChange = False
    End Sub

    ' Update - coCase - Item - Text
    Private Sub UpdatePatientEntryDate()
        bBlockChange = True
        Dim bThereIsDate As Boolean = False
        Dim iItem As Integer = coCase.SelectedIndex
        ' With nothing selected there is no entry to rewrite, so the flag is cleared before
        ' leaving early.
        If iItem = -1 Then
            bBlockChange = False
            Exit Sub
        End If
        ' Update - coCase - Case - Date
        If coCase.Text = coCase.Items.Item(iItem).ToString() Then
            bThereIsDate = True
        End If
        ' A case entry is the case id, three spaces, then the culture-dependent short date, for
        ' example "17" with a consultation date gives "17   " followed by that date.
        Dim sNewCaseEntry As String = sActualCase & "   " & dtpConsultation.Value.ToShortDateString()
        coCase.Items.Item(iItem) = sNewCaseEntry
        If bThereIsDate = True Then
            coCase.Text = sNewCaseEntry
        End If
        bBlockChange = False
    End Sub

    Private Sub coStation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coStation.SelectedIndexChanged
        ' Changing the station saves only an existing, already stored case with pending changes;
        ' nothing else is refreshed.
        If bDataChange = True AndAlso sActualCase <> "-1" AndAlso bNewCase = False Then SaveCaseData()
    End Sub

    ''' <summary>
    ''' Runs on the background worker's thread, printing the protocol first and then the findings,
    ''' both with True.
    ''' </summary>
    Private Sub bgwKis_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwKis.DoWork
        PrintProtocol(True)
        PrintFindings(True)
    End Sub

#Region "consultation date changed"

    Private Sub dtpConsultation_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpConsultation.ValueChanged
        If bDataChange = True AndAlso sActualCase <> "-1" AndAlso bNewCase = False Then
            SaveCaseData()
            ' The case list entry is rebuilt only after the save, so it shows the newly stored
            ' consultation date.
            UpdatePatientEntryDate()
        End If
    End Sub

    Private Sub rbTyp1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTyp1.CheckedChanged
        If bDataChange = True AndAlso sActualCase <> "-1" AndAlso bNewCase = False Then
            SaveCaseData()
        End If
        ' HasPatient is raised for any loaded case, even when nothing was saved.
        If sActualCase <> "-1" Then
            Dim e1 As New BoolBoolEventArgs
            e1.bBoolean = True
            ' Both type handlers report rbTyp4.Checked, so the second flag always tells whether
            ' type 4 is the chosen type.
            e1.bBoolean2 = rbTyp4.Checked
            RaiseEvent HasPatient(Me, e1)
        End If
    End Sub

    Private Sub rbTyp4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTyp4.CheckedChanged
        If bDataChange = True AndAlso sActualCase <> "-1" AndAlso bNewCase = False Then
            SaveCaseData()
        End If
        If sActualCase <> "-1" Then
            Dim e1 As New BoolBoolEventArgs
            e1.bBoolean = True
            e1.bBoolean2 = rbTyp4.Checked
            RaiseEvent HasPatient(Me, e1)
        End If
    End Sub

    Private Function GetRelevanceText() As String
        Dim saRelevance() As String = Nothing
        ' Only the first returned row's relevance_def is used, chosen by the language id
        ' concatenated into the query.
        Dim sSQL As String = "SELECT relevance_def FROM tblRelevanceCat WHERE LangID = " & sLanguageId
        Using tR As New Database(tConnection, "tblRelevanceCat")
            tR.SqlDataSet(sSQL)
            tR.GetDataRow(saRelevance, 0)
        End Using
        Dim oArgs As New TextEventArgs
        oArgs.sText = oLanguage.CT("frmWadCase GetRelevanceText")
        ' The log entry is raised whether or not a row was found.
        RaiseEvent LogFile(Me, oArgs)
        If saRelevance IsNot Nothing Then
            Return saRelevance(0)
        Else
            ' An empty string is returned when saRelevance stays Nothing.
            Return ""
        End If
    End Function

    Private Sub GetRelevanceCat()
        ' A fresh TreeView is attached only so Refresh can fill the Index2Text map, which becomes
        ' dicRelevanceId.
        Dim oTreeViews As New WadNorvivexTreeViews(tConnection, oOptions, 1, "")
        oTreeViews.Tree = New Controls1.TreeView()
        oTreeViews.Refresh()
        dicRelevanceId = oTreeViews.Index2Text
    End Sub

    Private Sub pbConsultation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbConsultation.Click
        Dim Antw As DialogResult = MessageBox.Show( _
            oLanguage.CT("Das Untersuchungsdatum im Übersichts-Dialog kann nur geändert werden,") & " " _
            & oLanguage.CT("solange für den angezeigten Fall noch keine Testblöcke ausgewählt wurden,") & " " _
            & oLanguage.CT("d.h. also noch kein Testplan zum aktiven Fall existiert.") & " " _
            & oLanguage.CT("Nachträglichen Änderungen des Untersuchungsdatums werden standardmässig im Anamnese-Dialog vorgenommen;") & " " _
            & oLanguage.CT("das Untersuchungsdatum muss vor dem Testdatum liegen oder gleich dem Testdatum sein") & " " _
            & oLanguage.CT("und kann maximal 180 Tage vor diesem liegen.") _
            & Environment.NewLine & Environment.NewLine _
            & oLanguage.CT("Möchten Sie nun den Anamnese-Dialog öffnen um das Untersuchungsdatum zu ändern?"), _
            oLanguage.CT("Untersuchungsdatum"), MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
        ' 6 is the numeric value of DialogResult.Yes; the case data opens on the "tpAnamnese"
        ' page.
        If Antw = 6 Then OpenCaseData("tpAnamnese")
    End Sub

#End Region

    Private Sub WadCase_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' bDataChange is not checked here, so any stored case is saved on dispose, changed or not.
        If bNewCase = False Then SaveCaseData()
        If Not oLanguage Is Nothing Then oLanguage.Dispose()
    End Sub

    Private Sub tblBlock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.GotFocus
        ' Cell tooltips are shown only while the grid has focus and are switched off again in
        ' LostFocus.
        tblBlock.ShowCellToolTips = True
    End Sub

    Private Sub tblBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.LostFocus
        tblBlock.ShowCellToolTips = False
    End Sub

    Private Sub tblReaction_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblReaction.GotFocus
        tblReaction.ShowCellToolTips = True
    End Sub

    Private Sub tblReaction_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblReaction.LostFocus
        tblReaction.ShowCellToolTips = False
    End Sub

    Public Sub OpenQmCase()
        ' The QM case dialog is modal and is disposed as soon as it closes; it gets the current
        ' case id and this control.
        Using oWadCase As New WadQmCase(tConnection, oOptions, sActualCase, Me)
            oWadCase.ShowDialog()
        End Using
    End Sub

End Class
