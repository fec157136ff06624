''' <summary>
''' Main window of the user-designed reports (report viewer): opens the report database named in
''' ReportViewer.ini (switches as ReportIni writes them), lists the reports of the database, shows
''' the chosen one in frRoot through a Report and opens the report dialogs.
''' </summary>
Public Class ReportBase

    ''' <summary>
    ''' Passed to every dialog below through its Style property, so they all share the control style
    ''' set from the -style switch.
    ''' </summary>
    Private oLanguage As New Language
    Private WithEvents oReport As Report
    ''' <summary>
    ''' Switches read from ReportViewer.ini, one slot per meaning (indices 0 to 15): flags hold
    ''' "True", the others hold the text after the switch, and Nothing means the switch was absent.
    ''' The array itself is handed to ReportIni, so element changes made there are seen here.
    ''' </summary>
    Private asParams(15) As String
    ''' <summary>
    ''' Zero-based index of the shown row; the status line adds one, so index 0 of 10 rows reads "1
    ''' / 10".
    ''' </summary>
    Private nActualRow As Integer = 0
    ''' <summary>
    ''' True while FillReports rebuilds coReports, so the selection changes it causes do not reload
    ''' a report.
    ''' </summary>
    Private bLoadingList As Boolean = False

    Public Sub New()
        InitializeComponent()
        oLanguage.FormChangeLanguage(Me, "")
        oReport = New Report(frRoot)
        ReadIni(System.IO.Path.Combine(GetBaseDirectory, "ReportViewer.ini"))
        ' CInt throws if the -style value is not a whole number.
        If asParams(3) IsNot Nothing Then oLanguage.Style = CType(CInt(asParams(3)), Language.ControlStyle)
        ' If(x, "False") turns an absent switch into False before CBool converts it.
        oReport.AutoZoom = CBool(If(asParams(2), "False"))
        oReport.ReducedLog = CBool(If(asParams(15), "False"))
        If asParams(8) IsNot Nothing Then oReport.ReportDatabaseSchema = asParams(8)
    End Sub

    ''' <summary>
    ''' Reads the switches of ReportViewer.ini into asParams, in the order ReportIni takes them.
    ''' </summary>
    Private Sub ReadIni(ByVal sFile As String)
        If Not System.IO.File.Exists(sFile) Then Return
        For Each sLine As String In System.IO.File.ReadAllLines(sFile)
            Dim sTrim As String = sLine.Trim
            Dim nSpace As Integer = sTrim.IndexOf(" "c)
            ' Only the switch is lowercased; the value keeps its case. "-Style 2" gives switch
            ' "-style" and value "2". A line with no space is a switch with an empty value.
            Dim sSwitch As String = If(nSpace < 0, sTrim, sTrim.Substring(0, nSpace)).ToLower
            Dim sValue As String = If(nSpace < 0, "", sTrim.Substring(nSpace + 1).Trim)
            ' Unknown switches and blank lines match no case and are skipped. A switch that
            ' appears twice keeps its later value.
            Select Case sSwitch
                Case "-fullscreen" : asParams(0) = "True"
                Case "-closeprotection" : asParams(1) = "True"
                Case "-autozoom" : asParams(2) = "True"
                Case "-style" : asParams(3) = sValue
                ' A given path also sets slot 12. The window itself reads the path only from slot
                ' 4.
                Case "-dbpath" : asParams(4) = sValue : asParams(12) = "True"
                Case "-database" : asParams(5) = sValue
                Case "-pass" : asParams(6) = "True"
                Case "-server" : asParams(7) = sValue
                Case "-schema" : asParams(8) = sValue
                Case "-user" : asParams(9) = sValue
                Case "-sqlserver" : asParams(11) = "DB_SQL_SERVER"
                Case "-postresql" : asParams(11) = "DB_POSTGRESQL"
                Case "-mysql" : asParams(11) = "DB_MYSQL"
                Case "-encrypt" : asParams(13) = "True"
                Case "-trustservercertificate" : asParams(14) = "True"
                Case "-reducedlogging" : asParams(15) = "True"
            End Select
        Next
        ' Slot 10 is set when a server type is given without -user. Shown passes it as the fifth
        ' argument of the server LoadReport call.
        If asParams(11) IsNot Nothing AndAlso asParams(9) Is Nothing Then asParams(10) = "True"
    End Sub

    Private Sub ReportBase_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Full-screen is applied here rather than in New.
        If CBool(If(asParams(0), "False")) Then Me.WindowState = FormWindowState.Maximized
        Dim sFile As String = asParams(4)
        If String.IsNullOrWhiteSpace(sFile) Then
            ' Without a path the first report database beside the program is taken (USB mode).
            For Each sCandidate As String In System.IO.Directory.GetFiles(GetBaseDirectory, "*.db3")
                If Not sCandidate.ToLower.EndsWith("language.db3") Then
                    sFile = sCandidate
                    Exit For
                End If
            Next
        End If
        ' A database file that exists wins. The server settings are used only when there is no
        ' such file and a server type was set.
        If Not String.IsNullOrWhiteSpace(sFile) AndAlso System.IO.File.Exists(sFile) Then
            OpenDatabase(sFile)
        ElseIf Not String.IsNullOrWhiteSpace(asParams(11)) Then
            Dim sPassword As String = ""
            oReport.SqlServerEncripted = CBool(If(asParams(13), "False"))
            oReport.SqlServerTrustServerCertificate = CBool(If(asParams(14), "False"))
            If asParams(5) IsNot Nothing Then oReport.ReportDatabase = asParams(5)
            ' The report database from -database is set before the load, so LoadReport reads its
            ' report list from there.
            ShowResult(oReport.LoadReport(asParams(11), asParams(7), asParams(9), sPassword, CBool(If(asParams(10), "False")), True))
            FillReports()
        End If
        ShowState()
    End Sub

    Public Sub OpenDatabase(ByVal sFile As String)
        ' The row is reset before the load so the status line never shows a row index from the
        ' previous database.
        nActualRow = 0
        oReport.LoadReport(sFile, True)
        FillReports()
        ShowState()
    End Sub

    Private Sub FillReports()
        bLoadingList = True
        coReports.Items.Clear()
        For Each sReport As String In oReport.ReportsInDatabase
            coReports.Items.Add(sReport)
        Next
        ' Selects the current report's name in the list; because bLoadingList is still True, this
        ' does not trigger a second load.
        coReports.SelectedItem = oReport.Report
        bLoadingList = False
    End Sub

    Private Sub ShowResult(ByVal sResult As String)
        ' Errors are shown only for a result that is not empty, not an existing file path and not
        ' the server type string. A load that returns the opened path or "DB_MYSQL" therefore
        ' stays silent.
        If Not String.IsNullOrWhiteSpace(sResult) AndAlso Not System.IO.File.Exists(sResult) AndAlso sResult <> asParams(11) Then
            MessageBox.Show(sResult, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub ShowState()
        Dim bReport As Boolean = Not String.IsNullOrEmpty(oReport.Report)
        ' Data and extras menus need a shown report and are off in design mode. Design-only items
        ' follow Editable alone.
        mnuData.Enabled = bReport AndAlso Not oReport.Editable
        mnuExtras.Enabled = bReport AndAlso Not oReport.Editable
        mnuDesign.Enabled = bReport
        mnuDesign.Checked = oReport.Editable
        mnuAddLabel.Enabled = oReport.Editable
        mnuAddField.Enabled = oReport.Editable
        mnuAddCheckBox.Enabled = oReport.Editable
        mnuAddRadioButton.Enabled = oReport.Editable
        mnuSaveReport.Enabled = oReport.Editable
        ' With no report loaded the title is plain and the status line is empty.
        Me.Text = "Report Viewer" & If(bReport, " - " & oReport.Report, "")
        lbStatus.Text = If(bReport, oLanguage.CT("Datensatz") & " " & (nActualRow + 1).ToString & " / " & oReport.NumberOfRows.ToString, "")
    End Sub

    Private Sub coReports_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coReports.SelectedIndexChanged
        ' Ignores changes made while the list is rebuilt, and an empty selection.
        If bLoadingList OrElse coReports.SelectedItem Is Nothing Then Return
        nActualRow = 0
        LoadReport(coReports.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' Shows the report sName of the open database with its entries, the first one loaded.
    ''' </summary>
    Private Sub LoadReport(ByVal sName As String)
        nActualRow = 0
        ' Reloads from ReportPath, the database that is already open, not from a newly chosen
        ' file.
        ShowResult(oReport.LoadReport(oReport.ReportPath, sName, True))
        ShowState()
    End Sub

    Private Sub oReport_ActualRow(sender As Object, e As IntegerEventArgs) Handles oReport.ActualRow
        ' A negative row index leaves nActualRow as it is, but the status line is still refreshed.
        If e.nInteger >= 0 Then nActualRow = e.nInteger
        ShowState()
    End Sub

#Region " Menu "

    Private Sub mnuOpen_Click(sender As Object, e As EventArgs) Handles mnuOpen.Click
        Using ofdOpen As New OpenFileDialog
            ofdOpen.Filter = oLanguage.CT("Report Datenbanken") & " (*.db3)|*.db3"
            If ofdOpen.ShowDialog(Me) = DialogResult.OK Then OpenDatabase(ofdOpen.FileName)
        End Using
    End Sub

    Private Sub mnuNewDatabase_Click(sender As Object, e As EventArgs) Handles mnuNewDatabase.Click
        Using sfdNew As New SaveFileDialog
            sfdNew.Filter = "SQLite (*.db3)|*.db3"
            If sfdNew.ShowDialog(Me) = DialogResult.OK Then
                ShowResult(oReport.CreateReport(sfdNew.FileName))
                OpenDatabase(sfdNew.FileName)
            End If
        End Using
    End Sub

    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        Using oForm As New ReportIni(asParams, oReport, True, oLanguage.Style)
            oForm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A new report gets its REPORT_OPTIONS row and an empty layout in design mode.
    ''' </summary>
    Private Sub mnuNewReport_Click(sender As Object, e As EventArgs) Handles mnuNewReport.Click
        Dim sName As String = InputBox(oLanguage.CT("Name des neuen Berichts"), Me.Text).Trim
        ' Cancel or a blank name (InputBox returns "") and a name already in the database both end
        ' here without changes.
        If String.IsNullOrEmpty(sName) OrElse oReport.ReportsInDatabase.Contains(sName) Then Return
        ' Order matters: the old report is closed, the name and current frRoot size are set and
        ' saved as the option row, and then the list is rebuilt so it holds and selects the new
        ' name. Design mode is switched on only after that.
        oReport.CloseReport()
        oReport.Report = sName
        oReport.ReportSize = frRoot.Size
        oReport.SaveReportOption()
        FillReports()
        oReport.Editable = True
        ShowState()
    End Sub

    Private Sub mnuDesign_Click(sender As Object, e As EventArgs) Handles mnuDesign.Click
        oReport.Editable = Not oReport.Editable
        ApplyEditable()
        ShowState()
    End Sub

    Private Sub ApplyEditable()
        ' frRoot goes through False before taking the real value. Even when design mode is already
        ' on, every call then assigns Editable again, which includes controls that AddControl has
        ' just added.
        frRoot.Editable = False
        frRoot.Editable = oReport.Editable
    End Sub

    Private Sub AddControl(ByVal oControl As Control, ByVal sText As String)
        ' Places the new control 6 pixels below the lowest existing one, but never higher than 20.
        ' Bottoms of 40 and 75 give max(20, 46, 81) = 81, so the control goes to (12, 81). An
        ' empty frRoot gives (12, 20).
        Dim nBottom As Integer = 20
        For Each oOther As Control In frRoot.Controls
            nBottom = Math.Max(nBottom, oOther.Bottom + 6)
        Next
        ' A new GUID keeps control names unique within frRoot.
        oControl.Name = Guid.NewGuid().ToString()
        oControl.Text = sText
        oControl.Location = New Point(12, nBottom)
        frRoot.Controls.Add(oControl)
        ApplyEditable()
    End Sub

    Private Sub mnuAddLabel_Click(sender As Object, e As EventArgs) Handles mnuAddLabel.Click
        Dim sText As String = InputBox(oLanguage.CT("Text"), Me.Text)
        If sText = "" Then Return
        AddControl(New Controls1.Label With {.AutoSize = True}, sText)
    End Sub

    Private Sub mnuAddField_Click(sender As Object, e As EventArgs) Handles mnuAddField.Click
        Dim oField As New Controls1.DataField With {.Width = 200}
        ' The first data field added becomes the primary key; later ones do not. Only direct
        ' children of frRoot are checked.
        If Not HasPrimaryKey(frRoot) Then oField.PrimaryKey = True
        AddControl(oField, "")
    End Sub

    Private Sub mnuAddCheckBox_Click(sender As Object, e As EventArgs) Handles mnuAddCheckBox.Click
        Dim sText As String = InputBox(oLanguage.CT("Text"), Me.Text)
        If sText = "" Then Return
        AddControl(New Controls1.CheckBox With {.AutoSize = True}, sText)
    End Sub

    Private Sub mnuAddRadioButton_Click(sender As Object, e As EventArgs) Handles mnuAddRadioButton.Click
        Dim sText As String = InputBox(oLanguage.CT("Text"), Me.Text)
        If sText = "" Then Return
        Dim sGroup As String = InputBox(oLanguage.CT("Gruppe"), Me.Text)
        ' A radio button is added only when both its text and its group name are given.
        If sGroup = "" Then Return
        AddControl(New Controls1.RadioButton With {.AutoSize = True, .GroupName = sGroup}, sText)
    End Sub

    Private Shared Function HasPrimaryKey(ByVal oParent As Control) As Boolean
        For Each oControl As Control In oParent.Controls
            Dim oField As Controls1.DataField = TryCast(oControl, Controls1.DataField)
            If oField IsNot Nothing AndAlso oField.PrimaryKey Then Return True
        Next
        Return False
    End Function

    Private Sub mnuSaveReport_Click(sender As Object, e As EventArgs) Handles mnuSaveReport.Click
        ' Saves the layout with frRoot's size, leaves design mode on both the Report and frRoot,
        ' and then reloads the report so the saved state is what is shown.
        ShowResult(oReport.SaveReport(frRoot.Size))
        oReport.Editable = False
        frRoot.Editable = False
        LoadReport(oReport.Report)
    End Sub

    Private Sub mnuReportInfo_Click(sender As Object, e As EventArgs) Handles mnuReportInfo.Click
        Using oForm As New ReportInfo(oReport, oLanguage.Style)
            oForm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuDatabaseInfo_Click(sender As Object, e As EventArgs) Handles mnuDatabaseInfo.Click
        Using oForm As New ReportDatabaseInfo(oReport, oLanguage.Style)
            oForm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuExportDbInfo_Click(sender As Object, e As EventArgs) Handles mnuExportDbInfo.Click
        Using oForm As New ReportExportDbInfo(oReport, oReport.ReportsInDatabase, oLanguage.Style)
            oForm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuNewData_Click(sender As Object, e As EventArgs) Handles mnuNewData.Click
        oReport.NewData()
        ' The row index is set from the row count right after NewData.
        nActualRow = oReport.NumberOfRows
        ShowState()
    End Sub

    Private Sub mnuSaveData_Click(sender As Object, e As EventArgs) Handles mnuSaveData.Click
        oReport.SaveData()
        ShowState()
    End Sub

    Private Sub mnuDeleteData_Click(sender As Object, e As EventArgs) Handles mnuDeleteData.Click
        If MessageBox.Show(oLanguage.CT("Wollen Sie den Datensatz löschen?"), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' After deleting, the report is loaded again, which also resets the row index to 0.
            ShowResult(oReport.DeleteData())
            LoadReport(oReport.Report)
        End If
    End Sub

    Private Sub mnuSearch_Click(sender As Object, e As EventArgs) Handles mnuSearch.Click
        Using oForm As New ReportSearch(oReport, oLanguage.Style)
            oForm.ShowDialog(Me)
        End Using
        ' The search dialog may move to another row through the shared Report, so the status line
        ' is refreshed afterwards.
        ShowState()
    End Sub

    Private Sub mnuPrevious_Click(sender As Object, e As EventArgs) Handles mnuPrevious.Click
        ' At the first row nothing is loaded; only the status line is refreshed.
        If nActualRow > 0 Then
            nActualRow -= 1
            ShowResult(oReport.LoadData(nActualRow))
        End If
        ShowState()
    End Sub

    Private Sub mnuNext_Click(sender As Object, e As EventArgs) Handles mnuNext.Click
        ' With 5 rows the highest index reached is 4; pressing Next there changes nothing.
        If nActualRow < oReport.NumberOfRows - 1 Then
            nActualRow += 1
            ShowResult(oReport.LoadData(nActualRow))
        End If
        ShowState()
    End Sub

    Private Sub mnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click
        Using oForm As New ReportExportData(oReport, oLanguage.Style)
            oForm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuCsvImport_Click(sender As Object, e As EventArgs) Handles mnuCsvImport.Click
        Using oForm As New ReportCsvImport(oReport, oLanguage.Style)
            oForm.ShowDialog(Me)
        End Using
        ' Reloads after the import so the row count and the shown row include the imported data.
        LoadReport(oReport.Report)
    End Sub

    Private Sub mnuExportData_Click(sender As Object, e As EventArgs) Handles mnuExportData.Click
        Using oForm As New ExportData(oReport, oLanguage.Style)
            oForm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuGroupMembers_Click(sender As Object, e As EventArgs) Handles mnuGroupMembers.Click
        Using oForm As New GroupMembers(oReport, oLanguage.Style)
            oForm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuMapping_Click(sender As Object, e As EventArgs) Handles mnuMapping.Click
        Using oForm As New ImportExportDataMapping(oReport.Connection, New Dictionary(Of String, Object), oReport.ReportPath, True)
            oForm.ShowDialog(Me)
        End Using
    End Sub

#End Region

    Private Sub ReportBase_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only with -closeprotection and only when the user closes the window.
        ' Other close reasons pass without asking.
        If CBool(If(asParams(1), "False")) AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = MessageBox.Show(oLanguage.CT("Wollen Sie das Programm beenden?"), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes
        End If
    End Sub

    Private Sub ReportBase_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The Report created in New is disposed once the window has closed.
        oReport.Dispose()
    End Sub

End Class
