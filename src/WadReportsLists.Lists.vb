' Shows one of ten fixed report lists from the reports database in a grid, limited to a
' consultation period and up to six column filters, and prints or exports it. Selecting a list,
' refreshing, removing a filter or opening a case detail all end in RefreshList, which packs the
' request into a DataStructure and starts bgwData. DoWork builds the SQL from ListSql and runs it,
' and RunWorkerCompleted binds the result, sets the translated headers, rebuilds the column
' choices and re-enables the controls. The handlers share state in bIndexChange, bDetail,
' nDetailList, sParam1, dicListNames and dicNoSearch. Load must fill dicListNames before the first
' worker run, because both worker handlers index it.
Partial Public Class WadReportsLists
    Inherits System.Windows.Forms.Form

#Region "private variables of form"

    '20111212 Begin

    '20111212 End

#End Region

#Region "Worker Event"

    ''' <summary>
    ''' The percentage picks the target label rather than showing progress: DoWork reports 1 with
    ''' the list name, which goes to lbStatus2, and any other value would replace the window title.
    ''' </summary>
    Private Sub bgwData_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwData.ProgressChanged
        If e.ProgressPercentage = 1 Then
            lbStatus2.Text = e.UserState.ToString
        Else
            Me.Text = e.UserState.ToString
        End If
    End Sub

    Private Sub bgwData_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwData.RunWorkerCompleted
        ' This is the copy DoWork returned through e.Result; its sColumn now holds the list's
        ' first SELECT column, for example c.fallid, instead of the period that was sent in.
        Dim tData As DataStructure = CType(e.Result, DataStructure)
        Dim sHeader As String

        sHeaderText = ""
        dicListNames = tData.dicListNames
        dicNoSearch = tData.dicNoSearch
        sColumn = tData.sColumn

        prbStat.Visible = False

        ' SqlDataSet returns empty text on success, so any text in sError means the query failed;
        ' in that case the grid's data source is left untouched.
        If String.IsNullOrWhiteSpace(tData.sError) Then
            lbStatus.Text = tData.dbData.DataRowCount.ToString + " " + oLanguage.CT("Zeilen")
            tblData.DataSource = Nothing

            Try
                'Bei der Vielzahl der Daten nur die geaenderten Zellen neu berechnen
                If (tData.dbData.DataColumnCount * tData.dbData.DataRowCount() > 32000) Then
                    ' Example: list 9 has 16 columns, so 2001 rows give 32016 cells and only
                    ' displayed cells are measured, while 2000 rows give exactly 32000 and all
                    ' cells are measured.
                    tblData.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
                Else
                    tblData.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                End If

                tblData.DataSource = tData.dbData.GetDataSet.Tables(0)

                Dim nColumns As Integer
                nColumns = 0

                '20111212 Begin
                For Each sHeader In tData.oHeaderList
                    ' oHeaderList comes from ListHeaders in SELECT order, so the n-th translated
                    ' name labels the n-th bound column; an index beyond the grid's columns
                    ' raises, and the Catch reports the list error.
                    tblData.Columns(nColumns).HeaderText = sHeader
                    nColumns = nColumns + 1
                Next
                '20111212 End
            Catch ex As Exception
                lbStatus.Text = oLanguage.CT("Fehler beim Erstellen der Liste!")
            End Try
        Else
            Dim sError As String
            sError = tData.sError
            lbStatus.Text = oLanguage.CT("Fehler beim Erstellen der Liste!")
        End If

        ' This tests the combo's index, not the list shown: in the detail view of an outpatient
        ' case the grid holds list 5 with 8 columns, so column 15 does not exist and the empty
        ' Catch lets that pass.
        If coLists.SelectedIndex = 9 Then
            ' Ambulante: IDNR Verplus nicht darstellen
            Try
                tblData.Columns(15).Visible = False
            Catch
            End Try
        End If

        oTimer.Stop()
        lbStatus3.Text = oTimer.TimerResultTimeShort + " " + oLanguage.CT("Minuten")

        ' Re-enables everything RefreshList disabled, after both success and failure.
        pbRefresh.Enabled = True
        coLists.ReadOnly = False
        pbDetail.Enabled = True
        pbPrintDocument.Enabled = True
        pbPrintExcel.Enabled = True
        pbPrintExport.Enabled = True

        ' bIndexChange is set only when the list or the detail view changed, so a plain refresh
        ' keeps the column choices and filters as they are.
        If bIndexChange Then
            Dim sColumns() As String, i, i0 As Integer

            i0 = 0
            ' Slot 0 stays empty so every column combo offers a blank entry. Example for list 8,
            ' with translated headers ageclass, sex and cases, where cases is in dicNoSearch: four
            ' slots, i0 ends at 2, and ReDim Preserve leaves {"", ageclass, sex}.
            ReDim sColumns(tblData.ColumnCount)
            sColumns(0) = ""

            For i = 1 To tblData.ColumnCount
                If dicNoSearch.ContainsKey(tblData.Columns(i - 1).HeaderText) Then
                Else
                    sColumns(i0 + 1) = tblData.Columns(i - 1).HeaderText
                    i0 = i0 + 1
                End If
            Next i

            ReDim Preserve sColumns(i0)

            ' Clearing and refilling also blanks each combo's text, so a column chosen for the
            ' previous list is dropped.
            coColums1.Items.Clear()
            coColums1.Text = ""
            coColums1.Items.AddRange(sColumns)
            coColums2.Items.Clear()
            coColums2.Text = ""
            coColums2.Items.AddRange(sColumns)
            coColums3.Items.Clear()
            coColums3.Text = ""
            coColums3.Items.AddRange(sColumns)
            coColums4.Items.Clear()
            coColums4.Text = ""
            coColums4.Items.AddRange(sColumns)
            coColums5.Items.Clear()
            coColums5.Text = ""
            coColums5.Items.AddRange(sColumns)
            coColums6.Items.Clear()
            coColums6.Text = ""
            coColums6.Items.AddRange(sColumns)

            ' The tooltip shows the full list name even when the combo is too narrow.
            coLists.ToolTipText = coLists.Text

            ' Each dicListNames lookup needs its key present; keys are tried in the written order until
            ' one matches. Key 8 is not among them.
            If dicListNames.ContainsValue(coLists.Text) AndAlso
               (coLists.Text = dicListNames(0) OrElse
                coLists.Text = dicListNames(1) OrElse
                coLists.Text = dicListNames(2) OrElse
                coLists.Text = dicListNames(3) OrElse
                coLists.Text = dicListNames(4) OrElse
                coLists.Text = dicListNames(7) OrElse
                coLists.Text = dicListNames(5) OrElse
                coLists.Text = dicListNames(6) OrElse
                coLists.Text = dicListNames(9)) Then

                ' These are the lists whose first cell is a case number that pbDetail_Click can
                ' open; the ElseIf is reached only when the combo text matches none of these
                ' names.
                pbDetail.Visible = True
            ElseIf bDetail AndAlso nDetailList = 1 Then
                pbDetail.Visible = True
            Else
                pbDetail.Visible = False
            End If

            ' Reset so that later refreshes of the same list keep the column choices.
            bIndexChange = False
        End If
    End Sub

    ' geschlecht 3 nur zulassen, wenn überschneidender Zeitraum
    ' gemäss Mail 20130813
    Private Sub InitGender()
        ' Fills dicGender from category 9999 of tblSelectionCat in the current language, with
        ' catvalue as the key and cattext as the text. A language id that does not parse puts 0
        ' into the query. A repeated catvalue would make Add throw. After the fallbacks below,
        ' keys 0, 1 and 2 are always present.
        Dim tIntTextPair() As String
        Dim sSql As String
        Dim nLanguageId As Integer

        tIntTextPair = Nothing

        Integer.TryParse(sLanguageId, nLanguageId)
        sSql = "SELECT catvalue, cattext FROM tblSelectionCat WHERE catid = 9999 And LangID = " + nLanguageId.ToString + " ORDER BY catvalue "

        dicGender.Clear()

        Using dbData As New Database(tConnection, "tblSelectionCat")

            ' Empty text means the query succeeded; on failure no table rows are added and only
            ' the fallback letters remain.
            If String.IsNullOrWhiteSpace(dbData.SqlDataSet(sSql)) Then
                For i As Integer = 0 To dbData.DataRowCount - 1
                    dbData.GetDataRow(tIntTextPair, i)
                    dicGender.Add(Convert.ToInt32(tIntTextPair(0)), tIntTextPair(1))
                Next i
            End If

        End Using

        ' Language id 2001 gets W and D for keys 1 and 2, and every other id gets F and X; table
        ' entries for these keys take precedence.
        If sLanguageId = "2001" Then
            If Not dicGender.ContainsKey(0) Then dicGender.Add(0, "M")
            If Not dicGender.ContainsKey(1) Then dicGender.Add(1, "W")
            If Not dicGender.ContainsKey(2) Then dicGender.Add(2, "D")
        Else
            If Not dicGender.ContainsKey(0) Then dicGender.Add(0, "M")
            If Not dicGender.ContainsKey(1) Then dicGender.Add(1, "F")
            If Not dicGender.ContainsKey(2) Then dicGender.Add(2, "X")
        End If

    End Sub

    Private Function HasThirdGender() As Boolean

        ' Returns True when the reports database holds at least one case with sex X in the chosen
        ' period. The connection comes from WadReportsBase with transactions switched off, as in
        ' DoWork.
        Dim oBase As New WadReportsBase(tConnection, sLanguageId, bNorvivex, bLocalReport)

        Dim tConnectionCase As DB_Connection = oBase.GetConnection
        tConnectionCase.bTransaction = False

        Dim sSql As String = "SELECT DISTINCT(sex) FROM tblReportCaseData WHERE sex = 'X' "
        'only check data in given period, as first pass and transfer use same table there may be no 'X' table entries for period
        sSql = sSql + "AND (dateconsultation_id BETWEEN " + (dtpListsFrom.Value.Year * 10000 + dtpListsFrom.Value.Month * 100 + dtpListsFrom.Value.Day).ToString + " AND " + (dtpListsTo.Value.Year * 10000 + dtpListsTo.Value.Month * 100 + dtpListsTo.Value.Day).ToString + ") "

        Using dbData As New Database(tConnectionCase, "tblReportCaseData")
            dbData.SqlDataSet(sSql)
            ' A failed query makes the function return False, as if no such case existed.
            If String.IsNullOrWhiteSpace(dbData.SqlDataSet(sSql)) Then
                If dbData.DataRowCount > 0 Then
                    Return True
                End If
            End If
        End Using

        Return False

    End Function

#End Region

    ''' <summary>
    ''' Carries the request into the worker and the result back. As a structure it is copied, so
    ''' changes made in DoWork reach RunWorkerCompleted only through e.Result; the dictionaries are
    ''' reference types, so dicListNames is the form's own dictionary. sColumn holds the period as
    ''' "(from,to)" on the way in and the first SELECT column on the way out. sLists holds the list
    ''' index as text, and sWhereFilter holds the filter and detail condition without a leading AND.
    ''' </summary>
    Private Structure DataStructure
        Public tConnection As DB_Connection
        ''' <summary>
        ''' Created in DoWork; it stays Nothing in the request.
        ''' </summary>
        Public dbData As Database 'tblReportCase
        Public sLanguageId As String
        Public dicListNames As Dictionary(Of Integer, String)
        Public dicNoSearch As Dictionary(Of String, String)
        Public bNorvivex As Boolean
        Public oHeaderList As List(Of String)
        Public sError As String
        Public sColumn As String

        '20120720 Password liste
        Public sLists As String

        '20120924 Quartal, Trimester, Semester und Kalenderjahr
        Public sWhereFilter As String
    End Structure

    ''' <summary>
    ''' Cell tooltips are switched on only while the grid has focus and are switched off again in
    ''' LostFocus.
    ''' </summary>
    Private Sub tblData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.GotFocus
        '20121220 ToolTipText
        tblData.ShowCellToolTips = True
    End Sub

    Private Sub tblData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.LostFocus
        tblData.ShowCellToolTips = False
    End Sub

    Private Sub WadReportsLists_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The null-conditional call skips Dispose when no language object was set.
        oLanguage?.Dispose()
    End Sub

#Region "Listen"

    ''' <summary>
    ''' Columns and source of each list (index = dicListNames key) in the reports database; the period is
    ''' always applied to c.dateconsultation_id. List 9 keeps the administration id in column 15
    ''' (hidden in the grid).
    ''' </summary>
    Private Shared Function ListSql(ByVal nList As Integer) As String()
        ' Each array holds the SELECT list, the FROM clause and an extra condition, which is empty
        ' for none; list 8 adds a fourth part that DoWork uses for both GROUP BY and ORDER BY.
        ' Lists 0 to 7 and 9 start with c.fallid, which pbDetail_Click reads from the first cell.
        ' Case Else gives the outpatient list for any index other than 0 to 8.
        Select Case nList
            Case 0
                Return {"c.fallid, c.patname, c.patfirstname, c.birthdate, c.sex, c.age, c.dateconsultation, c.stationname", "tblReportCaseData c", ""}
            Case 1
                Return {"c.fallid, c.patname, c.patfirstname, c.dateconsultation, c.diagnosis_1, c.localisation_1, c.diagnosis_2, c.localisation_2", "tblReportCaseData c", ""}
            Case 2
                Return {"c.fallid, c.patname, c.patfirstname, c.dateconsultation, c.test_indication, c.occupation, c.occup_caused", "tblReportCaseData c", ""}
            Case 3
                Return {"c.fallid, c.patname, c.patfirstname, c.dateconsultation, c.eczema, c.asthma, c.rhinoconjunctivitis", "tblReportCaseData c", ""}
            Case 4
                Return {"c.fallid, c.patname, c.patfirstname, p.blockid, p.datepatchtest, p.substance_count, p.nt_count, p.positive_count", "tblReportPatchTest p INNER JOIN tblReportCaseData c ON (c.fallid = p.fallid)", ""}
            Case 5
                Return {"c.fallid, c.patname, c.patfirstname, c.dateconsultation, s.substancename, s.concentration, r.rtime, r.react_symbol", "(tblReportReaction r INNER JOIN tblReportCaseData c ON (c.fallid = r.fallid)) LEFT JOIN tblReportSubstanceData s ON (s.block_position_id = r.block_position_id)", "r.positive > 0"}
            Case 6
                Return {"c.fallid, c.patname, c.patfirstname, c.dateconsultation, t.substanceid, t.relevance_def, t.textfield", "tblReportRating t INNER JOIN tblReportCaseData c ON (c.fallid = t.fallid)", ""}
            Case 7
                Return {"c.fallid, c.patname, c.patfirstname, c.dateconsultation, d.blockid, d.rtime", "tblReportReading d INNER JOIN tblReportCaseData c ON (c.fallid = d.fallid)", ""}
            Case 8
                Return {"c.ageclass, c.sex, COUNT(*) AS cases", "tblReportCaseData c", "", "c.ageclass, c.sex"}
            Case Else
                Return {"c.fallid, c.ipatid, c.patname, c.patfirstname, c.birthdate, c.sex, c.street, c.zipcode, c.city, c.country, c.dateconsultation, c.diagnosis_1, c.localisation_1, c.test_indication, c.stationname, c.adminid", "tblReportCaseData c", "c.station = '-'"}
        End Select
    End Function

    ''' <summary>
    ''' Position is the list number: it becomes the dicListNames key and the coLists item index, and
    ''' ListSql uses the same numbering. The texts are translated at load.
    ''' </summary>
    Private Shared ReadOnly asListNames() As String = {"Patienten", "Diagnosen", "Testindikation und Beruf", "Atopie", "Testungen", "Positive Reaktionen", "Relevanzbewertung", "Ablesezeiten", "Altersklassen", "Ambulante Patienten"}

    ''' <summary>
    ''' Header of a column: its name without table prefix, translated.
    ''' </summary>
    Private Function ListHeaders(ByVal nList As Integer) As List(Of String)
        ' Example: "c.fallid" gives "fallid", and "COUNT(*) AS cases" gives "cases", taking the
        ' last word and then the text after its last dot; each result is then translated, and the
        ' list keeps SELECT order.
        Return ListSql(nList)(0).Split(","c).Select(Function(s) oLanguage.CT(s.Trim.Split(" "c).Last.Split("."c).Last)).ToList
    End Function

    Private Sub WadReportsLists_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ReportProgress throws unless this is set.
        bgwData.WorkerReportsProgress = True
        dicListNames.Clear()
        coLists.Items.Clear()
        ' The list names are filled here because DoWork and RunWorkerCompleted look them up by
        ' key.
        For i As Integer = 0 To asListNames.Length - 1
            dicListNames.Add(i, oLanguage.CT(asListNames(i)))
            coLists.Items.Add(dicListNames(i))
        Next
        bIndexChange = True
        ' Selecting the first entry goes through coLists_SelectedIndexChanged and loads list 0;
        ' bIndexChange makes that first load build the column choices.
        coLists.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' WHERE part of the six filters: the chosen column equals (exact) or contains the filter text.
    ''' </summary>
    Private Function FilterWhere(ByVal nList As Integer) As String
        ' Takes the first word of each SELECT entry, so "COUNT(*) AS cases" becomes "COUNT(*)",
        ' which the parenthesis test below leaves out of the WHERE part.
        Dim asColumns() As String = ListSql(nList)(0).Split(","c).Select(Function(s) s.Trim.Split(" "c)(0)).ToArray
        Dim lstHeaders As List(Of String) = ListHeaders(nList)
        Dim lstWhere As New List(Of String)
        Dim aoColumn() As Controls1.ComboBox = {coColums1, coColums2, coColums3, coColums4, coColums5, coColums6}
        Dim aoFilter() As Controls1.ComboBox = {coFilter1, coFilter2, coFilter3, coFilter4, coFilter5, coFilter6}
        Dim aoExact() As Controls1.CheckBox = {cbExact1, cbExact2, cbExact3, cbExact4, cbExact5, cbExact6}
        For i As Integer = 0 To 5
            ' Each slot finds its column by translated header text; a blank or unknown column, or
            ' an empty filter text, leaves that slot out.
            Dim nColumn As Integer = lstHeaders.IndexOf(aoColumn(i).Text)
            If nColumn < 0 OrElse String.IsNullOrEmpty(aoFilter(i).Text) OrElse asColumns(nColumn).Contains("(") Then Continue For
            ' Quotes are doubled. For LIKE, [ and % are wrapped in brackets so they match
            ' literally, so the filter 50% gives LIKE '%50[%]%'.
            Dim sValue As String = aoFilter(i).Text.Replace("'", "''")
            If aoExact(i).Checked Then
                lstWhere.Add(asColumns(nColumn) & " = '" & sValue & "'")
            Else
                lstWhere.Add(asColumns(nColumn) & " LIKE '%" & sValue.Replace("[", "[[]").Replace("%", "[%]") & "%'")
            End If
        Next
        ' Returns an empty string when no slot applies, and DoWork then adds no filter.
        Return String.Join(" AND ", lstWhere)
    End Function

    ''' <summary>
    ''' Starts the worker for the chosen list with the period and the filters (and the case of the
    ''' detail view).
    ''' </summary>
    Private Sub RefreshList()
        ' Ignored while a query runs or while nothing is selected.
        If bgwData.IsBusy OrElse coLists.SelectedIndex < 0 Then Exit Sub
        ' In the detail view the list comes from nDetailList, while the list combo keeps its own
        ' selection.
        Dim nList As Integer = If(bDetail, nDetailList, coLists.SelectedIndex)
        Dim tData As New DataStructure
        tData.tConnection = tConnection
        tData.sLanguageId = sLanguageId
        tData.bNorvivex = bNorvivex
        tData.dicListNames = dicListNames
        tData.dicNoSearch = New Dictionary(Of String, String)
        tData.oHeaderList = ListHeaders(nList)
        tData.sLists = nList.ToString
        Dim sWhere As String = FilterWhere(nList)
        ' Example: the filter c.sex = 'X' and case 123 give "c.sex = 'X' AND c.fallid = 123"; CLng
        ' turns the case number into a plain integer.
        If bDetail AndAlso IsNumeric(sParam1) Then sWhere = If(sWhere = "", "", sWhere & " AND ") & "c.fallid = " & CLng(sParam1).ToString
        tData.sWhereFilter = sWhere
        ' Both bounds are Y*10000+M*100+D, packed as "(from,to)" for DoWork to split.
        tData.sColumn = "(" & (dtpListsFrom.Value.Year * 10000 + dtpListsFrom.Value.Month * 100 + dtpListsFrom.Value.Day).ToString & "," & (dtpListsTo.Value.Year * 10000 + dtpListsTo.Value.Month * 100 + dtpListsTo.Value.Day).ToString & ")"
        ' Keeps list 8's count column out of the filter column choices.
        If nList = 8 Then tData.dicNoSearch.Add(tData.oHeaderList(2), "")
        ' The timer measures the load and is stopped in RunWorkerCompleted.
        oTimer = New xxlTimer
        oTimer.Start()
        prbStat.Visible = True
        ' These stay disabled until RunWorkerCompleted, so no second load, detail, print or export
        ' starts on a half-filled grid.
        pbRefresh.Enabled = False
        coLists.ReadOnly = True
        pbDetail.Enabled = False
        pbPrintDocument.Enabled = False
        pbPrintExcel.Enabled = False
        pbPrintExport.Enabled = False
        lbStatus.Text = ""
        bgwData.RunWorkerAsync(tData)
    End Sub

    Private Sub bgwData_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwData.DoWork
        Dim tData As DataStructure = CType(e.Argument, DataStructure)
        Dim nList As Integer = CInt(tData.sLists)
        Dim asSql() As String = ListSql(nList)
        ' Reverses the packing from RefreshList: "(a,b)" gives {a, b}.
        Dim asPeriod() As String = tData.sColumn.Trim("("c, ")"c).Split(","c)
        bgwData.ReportProgress(1, dicListNames(nList))
        ' Clauses are added in this order: the period, the list's own condition, the filters, then
        ' grouping or sorting. List 8 ends with GROUP BY c.ageclass, c.sex ORDER BY c.ageclass,
        ' c.sex, and every other list ends with ORDER BY c.fallid.
        Dim sSql As String = "SELECT " & asSql(0) & " FROM " & asSql(1) & " WHERE (c.dateconsultation_id BETWEEN " & asPeriod(0) & " AND " & asPeriod(1) & ") "
        If asSql(2) <> "" Then sSql &= "AND " & asSql(2) & " "
        If Not String.IsNullOrEmpty(tData.sWhereFilter) Then sSql &= "AND " & tData.sWhereFilter & " "
        If asSql.Length > 3 Then sSql &= "GROUP BY " & asSql(3) & " ORDER BY " & asSql(3) Else sSql &= "ORDER BY c.fallid"
        Dim oBase As New WadReportsBase(tData.tConnection, tData.sLanguageId, tData.bNorvivex, bLocalReport)
        Dim tConnectionReport As DB_Connection = oBase.GetConnection
        tConnectionReport.bTransaction = False
        tData.dbData = New Database(tConnectionReport, "tblReportCaseData")
        ' The returned text is empty on success and is checked in RunWorkerCompleted.
        tData.sError = tData.dbData.SqlDataSet(sSql)
        ' Reuses sColumn for the result once the period has been read.
        tData.sColumn = asSql(0).Split(","c)(0).Trim
        e.Result = tData
    End Sub

    Private Sub coLists_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coLists.SelectedIndexChanged
        ' Changing the list leaves the detail view and rebuilds the column choices; the filter
        ' texts are cleared, so FilterWhere adds nothing for the first load of the new list.
        bIndexChange = True
        bDetail = False
        For Each oFilter As Controls1.ComboBox In {coFilter1, coFilter2, coFilter3, coFilter4, coFilter5, coFilter6}
            oFilter.Items.Clear()
            oFilter.Text = ""
        Next
        RefreshList()
    End Sub

    Private Sub pbRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbRefresh.Click
        RefreshList()
    End Sub

    ''' <summary>
    ''' The start of the period may not lie after its end.
    ''' </summary>
    Private Sub dtpListsFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpListsFrom.ValueChanged
        ' bStart suppresses the check while the form sets its initial dates.
        If bStart Then Exit Sub
        ' Only the end date follows the start date; the start date is never moved.
        If dtpListsTo.Value < dtpListsFrom.Value Then dtpListsTo.Value = dtpListsFrom.Value
    End Sub

    ''' <summary>
    ''' A chosen column offers its values (of the shown list) as filter texts, dates as the reports database holds them.
    ''' </summary>
    Private Sub coColums_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coColums1.SelectedIndexChanged, coColums2.SelectedIndexChanged, coColums3.SelectedIndexChanged, coColums4.SelectedIndexChanged, coColums5.SelectedIndexChanged, coColums6.SelectedIndexChanged
        Dim aoColumn() As Controls1.ComboBox = {coColums1, coColums2, coColums3, coColums4, coColums5, coColums6}
        Dim aoFilter() As Controls1.ComboBox = {coFilter1, coFilter2, coFilter3, coFilter4, coFilter5, coFilter6}
        ' The sender's position in the array picks the matching filter slot.
        Dim n As Integer = Array.IndexOf(aoColumn, sender)
        aoFilter(n).Items.Clear()
        aoFilter(n).Text = ""
        ' Values come from the grid's current rows, so an already filtered list offers only the
        ' values that filter let through.
        Dim oColumn As DataGridViewColumn = tblData.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) c.HeaderText = aoColumn(n).Text)
        If oColumn Is Nothing Then Exit Sub
        ' Dates are written invariantly as yyyy-MM-dd HH:mm:ss. Empty values are dropped,
        ' duplicates merged, the rest sorted, and only the first 1000 kept.
        aoFilter(n).Items.AddRange(tblData.Rows.Cast(Of DataGridViewRow).Select(Function(r) If(r.Cells(oColumn.Index).Value Is Nothing, "", If(TypeOf r.Cells(oColumn.Index).Value Is Date, CDate(r.Cells(oColumn.Index).Value).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture), r.Cells(oColumn.Index).Value.ToString))).
                                   Where(Function(s) s <> "").Distinct.OrderBy(Function(s) s).Take(1000).Cast(Of Object).ToArray)
    End Sub

    ''' <summary>
    ''' "Filter entfernen": clears the filter beside the button and shows the list again.
    ''' </summary>
    Private Sub pbFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbFilter1.Click, pbFilter2.Click, pbFilter3.Click, pbFilter4.Click, pbFilter5.Click, pbFilter6.Click
        ' The button's position in the array is the slot it clears.
        Dim n As Integer = Array.IndexOf({pbFilter1, pbFilter2, pbFilter3, pbFilter4, pbFilter5, pbFilter6}, sender)
        Dim aoColumn() As Controls1.ComboBox = {coColums1, coColums2, coColums3, coColums4, coColums5, coColums6}
        Dim aoFilter() As Controls1.ComboBox = {coFilter1, coFilter2, coFilter3, coFilter4, coFilter5, coFilter6}
        ' With the column blank, FilterWhere skips this slot on the reload.
        aoColumn(n).SelectedIndex = -1
        aoColumn(n).Text = ""
        aoFilter(n).Text = ""
        RefreshList()
    End Sub

    ''' <summary>
    ''' Detail of the chosen case: its positive reactions (list 5); pressed again, back to the list.
    ''' </summary>
    Private Sub pbDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDetail.Click
        ' A second press returns to the list chosen in coLists.
        If bDetail Then
            bDetail = False
        ElseIf tblData.CurrentRow IsNot Nothing AndAlso tblData.ColumnCount > 0 AndAlso coLists.SelectedIndex <> 8 Then
            sParam1 = If(tblData.CurrentRow.Cells(0).Value Is Nothing, "", tblData.CurrentRow.Cells(0).Value.ToString)
            If Not IsNumeric(sParam1) Then Exit Sub
            bDetail = True
            ' The detail view always shows list 5 for the case number in sParam1, which
            ' RefreshList adds as a c.fallid condition.
            nDetailList = 5
        Else
            Exit Sub
        End If
        ' The detail view and the list have different columns, so the column choices are rebuilt.
        bIndexChange = True
        RefreshList()
    End Sub

    Private Sub tblData_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblData.CellDoubleClick
        ' Row index -1 is the header row; the click counts only while the detail button is visible
        ' and enabled, so not during a load.
        If e.RowIndex >= 0 AndAlso pbDetail.Visible AndAlso pbDetail.Enabled Then pbDetail_Click(sender, EventArgs.Empty)
    End Sub

#End Region

#Region "Drucken, Export"

    Private Function ListDocument() As DocumentPrinting
        ' The caller disposes the returned document; the title combines the list name and the
        ' period.
        Dim tPrint As New DocumentPrinting(nStyle)
        tPrint.DocumentName = coLists.Text & " " & dtpListsFrom.Value.ToShortDateString & " - " & dtpListsTo.Value.ToShortDateString
        tPrint.PrintDocumentName = True
        tPrint.PrintPageNumber = True
        tPrint.PrintPrintingDate = True
        tPrint.Landscape = True
        tPrint.Preview = True
        tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataGridView
        ' Prints from the grid itself, so the output uses the translated header texts set after
        ' loading.
        tPrint.tDocument.oData = tblData
        tPrint.tDocument.bHeader = True
        tPrint.AddDocument(tPrint.tDocument)
        Return tPrint
    End Function

    Private Sub pbPrintDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbPrintDocument.Click
        ' Does nothing while the grid has no rows.
        If tblData.RowCount = 0 Then Exit Sub
        Using tPrint As DocumentPrinting = ListDocument()
            tPrint.Print()
        End Using
    End Sub

    ''' <summary>
    ''' Writes the shown list (without hidden columns) as .xlsx, .ods or .csv, by the extension.
    ''' </summary>
    Private Function ExportList(ByVal sFileName As String) As Boolean
        Using oOffice As New OfficeOutput
            oOffice.Header = True
            oOffice.HiddenColumns = True
            oOffice.FileName = sFileName
            ' The table name is cut to at most 30 characters of the list name.
            oOffice.TableName = Strings.Left(coLists.Text, 30)
            oOffice.ExportSource = tblData
            Return oOffice.StartExport()
        End Using
    End Function

    Private Sub pbPrintExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbPrintExcel.Click
        If tblData.RowCount = 0 Then Exit Sub
        ofdSave.Filter = "Excel (*.xlsx)|*.xlsx|OpenDocument (*.ods)|*.ods"
        ' Suggests the list name, with characters unfit for file names removed, as the file name.
        ofdSave.FileName = Files.FilenameRemoveWrongChar(coLists.Text, "")
        If ofdSave.ShowDialog() <> DialogResult.OK Then Exit Sub
        ExportList(ofdSave.FileName)
    End Sub

    ''' <summary>
    ''' Export as CSV, HTML or XML.
    ''' </summary>
    Private Sub pbPrintExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbPrintExport.Click
        If tblData.RowCount = 0 Then Exit Sub
        ofdSave.Filter = "CSV (*.csv)|*.csv|HTML (*.html)|*.html|XML (*.xml)|*.xml"
        ofdSave.FileName = Files.FilenameRemoveWrongChar(coLists.Text, "")
        If ofdSave.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' FilterIndex counts from 1: CSV goes through ExportList, while HTML and XML go through
        ' the print document.
        Select Case ofdSave.FilterIndex
            Case 2
                Using tPrint As DocumentPrinting = ListDocument()
                    tPrint.PrintToHtml(ofdSave.FileName)
                End Using
            Case 3
                Using tPrint As DocumentPrinting = ListDocument()
                    tPrint.PrintToXml(ofdSave.FileName)
                End Using
            Case Else
                ExportList(ofdSave.FileName)
        End Select
    End Sub

    Private Sub pbCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCancel.Click, mnuClose.Click
        ' Both the button and the menu entry close the form.
        Me.Close()
    End Sub

#End Region

End Class
