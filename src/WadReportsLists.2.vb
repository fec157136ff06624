Partial Public Class WadReportsLists
    Inherits System.Windows.Forms.Form

#Region "private variables of form"

    '20111212 Begin

    '20111212 End

#End Region

#Region "Worker Event"

    Private Sub bgwData_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ' Progress value 1 carries status text; any other value replaces the window title.
        If e.ProgressPercentage = 1 Then
            lbStatus2.Text = e.UserState.ToString
        Else
            Me.Text = e.UserState.ToString
        End If
    End Sub

    Private Sub bgwData_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Dim tData As DataStructure = CType(e.Result, DataStructure)
        Dim sHeader As String

        ' The worker's result replaces the dictionaries and column on every run.
        sHeaderText = ""
        dicT = tData.dicT
        dicNoSearch = tData.dicNoSearch
        sColumn = tData.sColumn

        prbStat.Visible = False

        If String.IsNullOrWhiteSpace(tData.sError) Then
            lbStatus.Text = tData.dbData.DataRowCount.ToString + " " + oLanguage.CT("Zeilen")
            tblData.DataSource = Nothing

            Try
                'Bei der Vielzahl der Daten nur die geaenderten Zellen neu berechnen
                If (tData.dbData.DataColumnCount * tData.dbData.DataRowCount() > 32000) Then
                    tblData.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
                Else
                    tblData.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                End If

                tblData.DataSource = tData.dbData.GetDataSet.Tables(0)

                Dim nColumns As Integer
                nColumns = 0

                '20111212 Begin
                For Each sHeader In tData.oHeaderList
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

        If coLists.SelectedIndex = 9 Then
            ' Ambulante: IDNR Verplus nicht darstellen
            Try
                ' A result with 15 or fewer columns throws here, and the empty Catch leaves the
                ' grid unchanged.
                tblData.Columns(15).Visible = False
            Catch
            End Try
        End If

        ' Stopped after binding and headers, so the shown time includes grid setup.
        oTimer.Stop()
        lbStatus3.Text = oTimer.TimerResultTimeShort + " " + oLanguage.CT("Minuten")

        ' Controls are re-enabled whether the run failed or not.
        pbRefresh.Enabled = True
        coLists.ReadOnly = False
        pbDetail.Enabled = True
        pbPrintDocument.Enabled = True
        pbPrintExcel.Enabled = True
        pbPrintExport.Enabled = True

        ' Filter choices and the detail button are rebuilt only after a list change, so refreshing
        ' the same list keeps the chosen filters.
        If bIndexChange Then
            Dim sColumns() As String, i, i0 As Integer

            i0 = 0
            ' One slot more than the column count, because slot 0 is the blank filter choice.
            ' Example: 5 columns with 2 in dicNoSearch leave the blank plus 3 headers after the
            ' trim below.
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

            coLists.ToolTipText = coLists.Text

            ' Each dicT lookup needs its key present; keys are tried in the written order until
            ' one matches. Key 8 is not among them.
            If dicT.ContainsValue(coLists.Text) AndAlso
               (coLists.Text = dicT(0) OrElse
                coLists.Text = dicT(1) OrElse
                coLists.Text = dicT(2) OrElse
                coLists.Text = dicT(3) OrElse
                coLists.Text = dicT(4) OrElse
                coLists.Text = dicT(7) OrElse
                coLists.Text = dicT(5) OrElse
                coLists.Text = dicT(6) OrElse
                coLists.Text = dicT(9)) Then

                pbDetail.Visible = True
            ElseIf bDetail AndAlso nDetailList = 1 Then
                pbDetail.Visible = True
            Else
                pbDetail.Visible = False
            End If

            bIndexChange = False
        End If
    End Sub

    ' #2058 geschlecht 3 nur zulassen, wenn überschneidender Zeitraum
    ' gemäss Mail 20130813
    Private Sub InitGender()
        Dim tIntTextPair() As String
        Dim sSql As String
        Dim nLanguageId As Integer

        tIntTextPair = Nothing

        ' A non-numeric id leaves 0, so the query asks for LangID 0.
        Integer.TryParse(sLanguageId, nLanguageId)
        sSql = "SELECT catvalue, cattext FROM tblSelectionCat WHERE catid = 9999 And LangID = " + nLanguageId.ToString + " ORDER BY catvalue "

        dicGender.Clear()

        Using dbData As New Database(tConnection, "tblSelectionCat")

            If String.IsNullOrWhiteSpace(dbData.SqlDataSet(sSql)) Then
                For i As Integer = 0 To dbData.DataRowCount - 1
                    dbData.GetDataRow(tIntTextPair, i)
                    ' A repeated catvalue makes Add throw.
                    dicGender.Add(Convert.ToInt32(tIntTextPair(0)), tIntTextPair(1))
                Next i
            End If

        End Using

        ' Defaults only fill codes 0 to 2 that the table did not supply. Database texts win, and
        ' on a failed query only the defaults remain.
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

        Dim oBase As New WadReportsBase(tConnection, sLanguageId, bNorvivex, bLocalReport)

        Dim tConnectionCase As DB_Connection = oBase.GetConnection
        tConnectionCase.bTransaction = False

        Dim sSql As String = "SELECT DISTINCT(sex) FROM tblReportCaseData WHERE sex = 'X' "
        'only check data in given period, as first pass and transfer use same table there may be no 'X' table entries for period
        sSql = sSql + "AND (dateconsultation_id BETWEEN " + (dtpListsFrom.Value.Year * 10000 + dtpListsFrom.Value.Month * 100 + dtpListsFrom.Value.Day).ToString + " AND " + (dtpListsTo.Value.Year * 10000 + dtpListsTo.Value.Month * 100 + dtpListsTo.Value.Day).ToString + ") "

        Using dbData As New Database(tConnectionCase, "tblReportCaseData")
            dbData.SqlDataSet(sSql)
            ' True only when the query reports no error and returns at least one row.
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
    ''' Carries the query inputs and results from the background worker to the completion handler.
    ''' </summary>
    Private Structure DataStructure
        Public tConnection As DB_Connection
        Public dbData As Database 'tblReportCase
        Public sLanguageId As String
        Public dicT As Dictionary(Of Integer, String)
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
    ''' Cell tooltips are shown only while the grid has focus.
    ''' </summary>
    Private Sub tblData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.GotFocus
        '20121220 ToolTipText
        tblData.ShowCellToolTips = True
    End Sub

    Private Sub tblData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.LostFocus
        tblData.ShowCellToolTips = False
    End Sub

    Private Sub WadReportsLists_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The language object may still be Nothing when the form is disposed.
        oLanguage?.Dispose()
    End Sub

End Class
