Option Compare Binary
Option Explicit On
Option Strict On

Imports winlib.BasicFileIO
Imports winlib.UserAccount
Imports winlib.DataBase
Imports winlib.DBProviderFactory
Imports winlib.ImageIO
Imports winlib.BasicCrypto
Imports winlib.BasicDataFilter
Imports winlib.BasicText
Imports Controls1
Imports System.Drawing.Printing
Imports cynedex.SevenZ
Imports System.Windows.Forms

Partial Public Class Report
    Implements IDisposable

    Public Event SerachPercent As SerachPercentEventHandler

    ''' <summary>
    ''' Resets the per-load state, then loads only if the file exists and InitConnection succeeds.
    ''' On success it returns sReportFile itself. A missing file, a failed connection or an
    ''' extension other than the three handled cases all fall through and return sInternError as the
    ''' earlier steps left it.
    ''' </summary>
    Public Function LoadReport(ByVal sReportFile As String, ByVal sReportName As String, Optional ByVal bData As Boolean = True, Optional ByVal sPassword As String = "") As String

        ' Cleared first so that a returned sInternError reflects only this load attempt.
        sInternError = ""
        sActualForeignKeyId = ""
        nSelectedPrimaryKeyIndex = 0

        ' Entries in dicDecodedText from a previously loaded report would otherwise remain
        ' alongside the new one's.
        dicDecodedText.Clear()

        ' Set before any loading because LoadReportData, Search and the save routines all filter
        ' their queries on Me.Report.
        Me.Report = sReportName

        If ExistFile(sReportFile) AndAlso InitConnection(sReportFile, sPassword) Then

            ' The extension is lowercased before matching, so ".MDB" and ".mdb" take the same
            ' branch.
            Select Case GetFileExtension(sReportFile).ToLower

                Case ".mdb"

                    ' SaveReport and its overload refuse to run with "No Connection" until this
                    ' flag is set.
                    bConnected = True

                    Editable = False

                    LoadGlobalReportOptions()

                    LoadReportOption()

                    PasswordVerification()

                    LoadControls(Root)

                    ' Applies bEditable to the Root frame and, recursively, to every nested
                    ' control of a known Controls1 type. Root must be a Frame or Nothing for the
                    ' DirectCast inside to succeed.
                    ChangeEditable(bEditable, Root)

                    ' Rows are read only in non-editable mode and only when bData is True.
                    ' LoadReportData fills dicData with GROUP_IDs in DATE_ADDED order, and
                    ' LoadData(0) is then asked for the first position.
                    If Not bEditable Then
                        If bData Then
                            LoadReportData()

                            LoadData(0)
                        End If
                    End If

                    ' Primary keys are loaded in both modes, even when no data rows were read.
                    LoadPrimaryKeys()

                    Dim oEvent As New TextEventArgs

                    oEvent.sText = Me.Report

                    ' ActualReport carries the newly loaded report name. CloseReport raises the
                    ' same event with an empty name.
                    RaiseEvent ActualReport(Me, oEvent)

                    ' Prefetch runs last, after the report name, connection and data are in place.
                    If PrefetchDecode Then Prefetch()

                    Return sReportFile

                ' Runs the same sequence as the ".mdb" branch.
                Case ".accdb"

                    bConnected = True

                    Editable = False

                    LoadGlobalReportOptions()

                    LoadReportOption()

                    PasswordVerification()

                    LoadControls(Root)

                    ChangeEditable(bEditable, Root)

                    If Not bEditable Then
                        If bData Then
                            LoadReportData()

                            LoadData(0)
                        End If
                    End If

                    LoadPrimaryKeys()

                    Dim oEvent As New TextEventArgs

                    oEvent.sText = Me.Report

                    RaiseEvent ActualReport(Me, oEvent)

                    If PrefetchDecode Then Prefetch()

                    Return sReportFile

                ' Runs the same steps as the other branches, except that LoadControls runs before
                ' PasswordVerification here.
                Case ".db3"

                    bConnected = True

                    Editable = False

                    LoadGlobalReportOptions()

                    LoadReportOption()

                    LoadControls(Root)

                    PasswordVerification()

                    ChangeEditable(bEditable, Root)

                    If Not bEditable Then
                        If bData Then
                            LoadReportData()

                            LoadData(0)
                        End If
                    End If

                    LoadPrimaryKeys()

                    Dim oEvent As New TextEventArgs

                    oEvent.sText = Me.Report

                    RaiseEvent ActualReport(Me, oEvent)

                    If PrefetchDecode Then Prefetch()

                    Return sReportFile

            End Select

        End If

        ' Reached for a missing file, a failed connection or an unhandled extension.
        Return sInternError

    End Function

    ''' <summary>
    ''' Removes every control from Root, blanks the report name, clears primary keys and decoded
    ''' text, then raises ActualReport with an empty name. It always returns True and leaves
    ''' bConnected unchanged.
    ''' </summary>
    Public Function CloseReport() As Boolean

        Root.Controls.Clear()

        Root.Refresh()

        Me.Report = ""

        Editable = False

        ClearPrimaryKeys()

        dicDecodedText.Clear()

        Dim oEvent As New TextEventArgs

        oEvent.sText = Me.Report

        RaiseEvent ActualReport(Me, oEvent)

        Return True

    End Function

    Public Function SaveReport(ByVal oSize As Size) As String

        If bConnected = False Then Return "No Connection"

        ' Emptied first so that only statements queued by this SaveControls pass are executed.
        lstUpdate.Clear()

        sInternError = ""

        ' SaveControls deletes this report's REPORT_BASE rows, resets sInternError and walks the
        ' Root frame. The script below then runs whatever statements were queued in lstUpdate.
        SaveControls(Root)

        ' Script errors are appended after any error from the REPORT_BASE delete.
        sInternError &= dbData.ExecuteSqlScript(lstUpdate.ToArray, False)

        ' Its Boolean result is ignored here; a failure still shows up because SaveReportSize
        ' appends its error to sInternError.
        SaveReportSize(oSize)

        lstUpdate.Clear()

        Return sInternError

    End Function

    ''' <summary>
    ''' Does the same as the overload above but leaves the stored report size untouched.
    ''' </summary>
    Public Function SaveReport() As String

        If bConnected = False Then Return "No Connection"

        lstUpdate.Clear()

        sInternError = ""

        SaveControls(Root)

        sInternError &= dbData.ExecuteSqlScript(lstUpdate.ToArray, False)

        lstUpdate.Clear()

        Return sInternError

    End Function

    ''' <summary>
    ''' Joins oChangeNameList with newlines; for items "a" and "b" the result is "a", newline, "b".
    ''' An empty list gives "". SaveControls clears the list at its start.
    ''' </summary>
    Public Function GetRenamedControls() As String

        Dim sReturn As String = ""

        For Each oItem As String In oChangeNameList

            If Not String.IsNullOrWhiteSpace(sReturn) Then sReturn &= Environment.NewLine

            sReturn &= oItem

        Next

        Return sReturn

    End Function

    ''' <summary>
    ''' Runs the recursive overload from Root and returns whatever errors it collected in
    ''' sInternError.
    ''' </summary>
    Public Function ControlsAutoName() As String

        sInternError = ""

        ControlsAutoName(Root)

        Return sInternError

    End Function

    Public Function ControlsResetName(ByVal bResetRadioButtonGroupName As Boolean) As String

        sInternError = ""

        ControlsResetName(Root, bResetRadioButtonGroupName)

        Return sInternError

    End Function

    ''' <summary>
    ''' Returns the lstSearch instance itself, so the next Search call changes the list the caller
    ''' already holds.
    ''' </summary>
    Public Function GetSearchGuiList() As List(Of String)

        GetSearchGuiList = lstSearch

    End Function

    ''' <summary>
    ''' Maps 0-based positions to GROUP_IDs and mirrors those IDs in lstSearch. A SQL pass matches
    ''' REPORT_VALUE on header rows only. An optional second pass loads each remaining long value
    ''' and matches it in memory. With bPrimaryKey set, both results are finally rebuilt in
    ''' primary-key order.
    ''' </summary>
    Public Function Search(ByVal sSearchString As String, ByVal bFullText As Boolean, ByVal bAnd As Boolean, ByVal bLongValueSearch As Boolean, ByVal sRelationalOperator As String, Optional ByVal sFieldName As String = "", Optional ByVal dtMinDate As Date = #12:00:00 AM#, Optional ByVal dtMaxDate As Date = #12:00:00 AM#) As Dictionary(Of Integer, String)

        Search = New Dictionary(Of Integer, String)

        Dim lst As New List(Of String)

        Dim Rows() As String = Nothing

        Dim sAndOr As String = "OR"

        Dim sRelOperator As String = "LIKE"

        ' Times the whole search; the elapsed time ends up in LastEventTime.
        Dim oTimer As New xxlTimer

        oTimer.Start()

        lstSearch.Clear()

        If bAnd Then

            sAndOr = "AND"

        End If

        ' A non-blank operator replaces LIKE and also stops the "%" wildcards from being wrapped
        ' around the words in the non-full-text branches below.
        If Not String.IsNullOrWhiteSpace(sRelationalOperator) Then

            sRelOperator = sRelationalOperator.Trim

        End If

        'Suche in den REPORT Name/ Values / nur in Kopfdaten
        'Suche Text / kein Schlüsselzeiten oder >0 wären damit falsch
        Dim sSql As String

        ' The condition is left open after the opening quote, and the branches below complete the
        ' literal. The join only matches REPORT_INDEX rows with a NULL or empty FOREIGN_KEY, so
        ' DATE_ADDED comes from the header entry.
        sSql = "SELECT DISTINCT REPORT.GROUP_ID, REPORT_INDEX.DATE_ADDED FROM REPORT LEFT JOIN REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID AND (REPORT_INDEX.FOREIGN_KEY IS NULL OR REPORT_INDEX.FOREIGN_KEY = '')) WHERE REPORT.DELETED = 0 AND (REPORT_VALUE " & sRelOperator & " '"

        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            sSql = "SELECT DISTINCT REPORT.GROUP_ID, REPORT_INDEX.DATE_ADDED FROM " & ReportDatabaseSchema & ".REPORT LEFT JOIN " & ReportDatabaseSchema & ".REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID AND (REPORT_INDEX.FOREIGN_KEY IS NULL OR REPORT_INDEX.FOREIGN_KEY = '')) " _
                    & " WHERE REPORT.DELETED = 0 AND (REPORT_VALUE " & sRelOperator & " '"
        End If

        ' Quotes are doubled and Nothing becomes "", so every word appended below stays inside its
        ' SQL literal.
        Dim sSqlSearchString As String = If(sSearchString, "").Replace("'", "''")

        ' A search string containing spaces is split into words, each becoming its own
        ' REPORT_VALUE condition joined by sAndOr. For "foo bar" with bAnd and no operator, the
        ' result is REPORT_VALUE LIKE '%foo%' AND REPORT_VALUE LIKE '%bar%'.
        If bFullText = False Then

            If sSearchString.Contains(" ") Then

                Dim sSplit() As String = sSqlSearchString.Trim.Split(CChar(" "))

                ' The first word completes the literal already opened in sSql, while later words
                ' add full conditions. Blank pieces left by repeated spaces are skipped.
                Dim bSkip As Boolean = True

                For Each sValue As String In sSplit

                    If bSkip Then

                        bSkip = False

                        If Not String.IsNullOrWhiteSpace(sValue) Then

                            If Not String.IsNullOrWhiteSpace(sRelationalOperator) Then
                                sSql &= sValue & "'"
                            Else
                                sSql &= "%" & sValue & "%'"
                            End If

                        End If

                    ElseIf Not String.IsNullOrWhiteSpace(sValue) Then
                        If Not String.IsNullOrWhiteSpace(sRelationalOperator) Then
                            sSql &= " " & sAndOr & " REPORT_VALUE " & sRelOperator & " '" & sValue & "'"
                        Else
                            sSql &= " " & sAndOr & " REPORT_VALUE " & sRelOperator & " '%" & sValue & "%'"
                        End If
                    End If

                    ' An all-space search string trims to "" and splits into one blank piece. That
                    ' piece wrote nothing, so the literal is closed here; with LIKE this yields
                    ' '%', which matches any value.
                    If sSplit.Length = 1 Then

                        If String.IsNullOrWhiteSpace(sValue) Then
                            If Not String.IsNullOrWhiteSpace(sRelationalOperator) Then
                                sSql &= "'"
                            Else
                                sSql &= "%'"
                            End If
                        End If

                    End If

                Next
            Else
                ' A single word is wrapped in wildcards unless an operator was given. A blank
                ' string becomes '%'.
                If Not String.IsNullOrWhiteSpace(sSearchString) Then
                    If Not String.IsNullOrWhiteSpace(sRelationalOperator) Then
                        sSql &= sSqlSearchString & "'"
                    Else
                        sSql &= "%" & sSqlSearchString & "%'"
                    End If
                Else
                    sSql &= "%'"
                End If
            End If

        Else

            ' In full-text mode, "check", or "true" when a field name is set, is matched as a
            ' prefix. Every other text is matched anywhere in REPORT_VALUE.
            If sSearchString.Trim.ToLower = "check" OrElse (sSearchString.Trim.ToLower = "true" AndAlso (Not String.IsNullOrWhiteSpace(sFieldName))) Then
                sSql &= sSqlSearchString & "%'"
            Else
                sSql &= "%" & sSqlSearchString & "%'"
            End If
        End If

        ' Closes the parenthesis that groups the REPORT_VALUE conditions, so the AND filters below
        ' apply to all of them.
        sSql &= ") "

        If Not String.IsNullOrWhiteSpace(sFieldName) Then
            sSql &= " AND [NAME] ='" & sFieldName.Replace("'", "''") & "'"
        End If

        sSql &= " AND REPORT.REPORT ='" & Me.Report & "'"

        ' The date range applies only when both bounds differ from the default midnight value. It
        ' spans from 00:00:00 on the first day to 23:59:59 on the last. On SQLite the column is
        ' passed through datetime() before comparing.
        If dtMinDate <> #12:00:00 AM# AndAlso dtMaxDate <> #12:00:00 AM# Then

            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then 'Datetime ist enthalten
                sSql &= " AND datetime(REPORT_INDEX.DATE_ADDED) >= " & dbData.SQLDateTimeString(Date2ISODate(dtMinDate), "00:00:00")
                sSql &= " AND datetime(REPORT_INDEX.DATE_ADDED) <= " & dbData.SQLDateTimeString(Date2ISODate(dtMaxDate), "23:59:59")
            Else
                sSql &= " AND REPORT_INDEX.DATE_ADDED >= " & dbData.SQLDateTimeString(Date2ISODate(dtMinDate), "00:00:00")
                sSql &= " AND REPORT_INDEX.DATE_ADDED <= " & dbData.SQLDateTimeString(Date2ISODate(dtMaxDate), "23:59:59")
            End If
        End If

        ' Ascending DATE_ADDED order makes result positions follow insertion order.
        sSql &= " ORDER BY REPORT_INDEX.DATE_ADDED ASC"

        dbData.ClearDataSet()

        dbData.SqlDataSet(sSql)

        ' SQL matches take keys 0 to n-1. The long-value pass continues numbering from
        ' Search.Count.
        For nCol As Integer = 0 To dbData.DataRowCount - 1

            dbData.GetDataRow(Rows, nCol)

            Search.Add(nCol, Rows(0))

            lstSearch.Add(Rows(0))

            ' With bPrimaryKey set, each hit's key is collected so that the final ordering can be
            ' rebuilt by key further down.
            If bPrimaryKey Then
                lst.Add(GetActualPrimaryKey(Rows(0)))
            End If

        Next

        ' The second pass lists group and control name for every non-deleted, non-image control of
        ' this report that has a long value. SQL Server checks this with DATALENGTH, and its
        ' unqualified query also requires a non-empty REPORT_VALUE.
        If bLongValueSearch Then

            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then
                sSql = "SELECT REPORT.GROUP_ID, REPORT.[NAME] FROM REPORT LEFT JOIN REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID AND (REPORT_INDEX.FOREIGN_KEY IS NULL OR REPORT_INDEX.FOREIGN_KEY = '')) LEFT JOIN REPORT_BASE ON (REPORT_BASE.[NAME] = REPORT.[NAME]) WHERE REPORT.DELETED = 0 AND REPORT_VALUE <> '' AND DATALENGTH(REPORT_LONG_VALUE) <> 0 AND REPORT_BASE.CONTROL_TYPE <> 'Controls1.ImageBox' AND REPORT.REPORT = '" & Me.Report & "' "
                If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                    sSql = "Select REPORT.GROUP_ID, REPORT.[NAME] FROM " & ReportDatabaseSchema & ".REPORT LEFT JOIN " & ReportDatabaseSchema & ".REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID AND (REPORT_INDEX.FOREIGN_KEY IS NULL OR REPORT_INDEX.FOREIGN_KEY = '')) LEFT JOIN " & ReportDatabaseSchema & ".REPORT_BASE ON (REPORT_BASE.[NAME] = REPORT.[NAME]) WHERE REPORT.DELETED = 0 AND DATALENGTH(REPORT_LONG_VALUE) <> 0 AND REPORT_BASE.CONTROL_TYPE <> 'Controls1.ImageBox' AND REPORT.REPORT = '" & Me.Report & "' "
                End If
            Else
                sSql = "SELECT REPORT.GROUP_ID, REPORT.[NAME] FROM REPORT LEFT JOIN REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID AND (REPORT_INDEX.FOREIGN_KEY IS NULL OR REPORT_INDEX.FOREIGN_KEY = '')) LEFT JOIN REPORT_BASE ON (REPORT_BASE.[NAME] = REPORT.[NAME]) WHERE REPORT.DELETED = 0 AND REPORT_LONG_VALUE <> '' AND REPORT_BASE.CONTROL_TYPE <> 'Controls1.ImageBox' AND REPORT.REPORT = '" & Me.Report & "' "
                If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                    sSql = "Select REPORT.GROUP_ID, REPORT.[NAME] FROM " & ReportDatabaseSchema & ".REPORT LEFT JOIN " & ReportDatabaseSchema & ".REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID AND (REPORT_INDEX.FOREIGN_KEY IS NULL OR REPORT_INDEX.FOREIGN_KEY = '')) LEFT JOIN " & ReportDatabaseSchema & ".REPORT_BASE ON (REPORT_BASE.[NAME] = REPORT.[NAME]) WHERE REPORT.DELETED = 0 AND REPORT_LONG_VALUE <> '' AND REPORT_BASE.CONTROL_TYPE <> 'Controls1.ImageBox' AND REPORT.REPORT = '" & Me.Report & "' "
                End If
            End If

            If dtMinDate <> #12:00:00 AM# AndAlso dtMaxDate <> #12:00:00 AM# Then

                If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then 'Datetime ist enthalten
                    sSql &= " AND datetime(REPORT_INDEX.DATE_ADDED) >= " & dbData.SQLDateTimeString(Date2ISODate(dtMinDate), "00:00:00")
                    sSql &= " AND datetime(REPORT_INDEX.DATE_ADDED) <= " & dbData.SQLDateTimeString(Date2ISODate(dtMaxDate), "23:59:59")
                Else
                    sSql &= " AND REPORT_INDEX.DATE_ADDED >= " & dbData.SQLDateTimeString(Date2ISODate(dtMinDate), "00:00:00")
                    sSql &= " AND REPORT_INDEX.DATE_ADDED <= " & dbData.SQLDateTimeString(Date2ISODate(dtMaxDate), "23:59:59")
                End If
            End If

            'Feldname einzeln?
            If Not String.IsNullOrWhiteSpace(sFieldName) Then
                sSql &= " AND REPORT.[NAME] ='" & sFieldName.Replace("'", "''") & "' "
            End If

            sSql &= " ORDER BY REPORT_INDEX.DATE_ADDED ASC "

            dbData.ClearDataSet()

            dbData.SqlDataSet(sSql)

            ' A separate Database on the same connection fetches each long value, so dbData's
            ' result set, which the loop is still reading, stays intact.
            Using dbTemp As New Database(tConnection, "")

                For nCol As Integer = 0 To dbData.DataRowCount - 1

                    ' Progress is reported only for more than 1000 rows, every 100 rows. With 2000
                    ' rows, row 100 reports 5 and row 1900 reports 95.
                    If dbData.DataRowCount > 1000 Then
                        If (nCol > 0) AndAlso (nCol Mod 100 = 0) Then
                            Dim oEvent As New IntegerEventArgs

                            oEvent.nInteger = CInt(Math.Round(nCol / dbData.DataRowCount * 100, 0))

                            RaiseEvent SerachPercent(Me, oEvent)
                        End If
                    End If

                    dbData.GetDataRow(Rows, nCol)

                    ' A group can appear once per long-value control. It is skipped as soon as any
                    ' earlier pass or row has already added it.
                    If Not Search.ContainsValue(Rows(0)) Then

                        sSql = "SELECT REPORT_LONG_VALUE, [NAME] FROM REPORT WHERE DELETED = 0 AND GROUP_ID = '" & Rows(0) & "' AND NAME = '" & Rows(1) & "' "

                        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                            sSql = "Select REPORT_LONG_VALUE, [NAME] FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED = 0 AND GROUP_ID = '" & Rows(0) & "' AND [NAME] = '" & Rows(1) & "'"
                        End If

                        Dim sValues() As String = Nothing

                        dbTemp.ClearDataSet()

                        dbTemp.SqlDataSet(sSql)

                        dbTemp.GetDataRow(sValues, 0)

                        ActualGuid = Rows(0)

                        ' The long text is lowercased here and each word or search string is
                        ' lowercased before comparing, so matching ignores case. ActualGuid is
                        ' left at the last group inspected.
                        Dim sLongText As String = ExtractLongText(sValues(0), False, sValues(1)).ToLower

                        If bFullText Then

                            If sLongText.IndexOf(sSearchString.ToLower) > -1 Then
                                Search.Add(Search.Count, Rows(0))
                                lstSearch.Add(Rows(0))

                                If bPrimaryKey Then
                                    lst.Add(GetActualPrimaryKey(Rows(0)))
                                End If
                            End If

                        Else

                            ' Words are split with empty entries removed, so double spaces do not
                            ' produce empty terms.
                            Dim sSearchStrings() As String = sSearchString.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)

                            If bAnd Then

                                ' The value starts at 0, becomes 2 on the first hit and becomes 1
                                ' on any miss. A 1 is never changed back to 2. With words "a" and
                                ' "b" and only "a" present, the result is 1, so the group is not
                                ' added. With no words it stays 0.
                                Dim nStringCheck As Integer = 0

                                For Each sValue As String In sSearchStrings

                                    If sLongText.IndexOf(sValue.ToLower) > -1 Then
                                        If nStringCheck = 0 Then nStringCheck = 2
                                    Else
                                        nStringCheck = 1
                                    End If
                                Next

                                If nStringCheck = 2 Then
                                    Search.Add(Search.Count, Rows(0))
                                    lstSearch.Add(Rows(0))

                                    If bPrimaryKey Then
                                        lst.Add(GetActualPrimaryKey(Rows(0)))
                                    End If
                                End If

                            Else

                                ' The first word that is found adds the group once and ends the
                                ' loop.
                                For Each sValue As String In sSearchStrings

                                    If sLongText.IndexOf(sValue.ToLower) > -1 Then
                                        Search.Add(Search.Count, Rows(0))
                                        lstSearch.Add(Rows(0))

                                        If bPrimaryKey Then
                                            lst.Add(GetActualPrimaryKey(Rows(0)))
                                            Exit For
                                        End If

                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If
                Next
            End Using
        End If

        ' Collected keys are sorted with the default string comparison, so "10" sorts before "9".
        ' Search and lstSearch are then rebuilt, mapping each key back to its GUID.
        If bPrimaryKey Then

            lst.Sort()

            Search.Clear()

            lstSearch.Clear()

            If Not String.IsNullOrWhiteSpace(sSearchString) Then
                lstSearch.Clear()
            End If

            For Each sValue As String In lst

                Search.Add(Search.Count, GetGuidFromPrimaryKey(sValue))

                lstSearch.Add(GetGuidFromPrimaryKey(sValue))
            Next
        End If

        ' Stops the timer and stores the elapsed time of the whole search in LastEventTime.
        oTimer.Stop()

        LastEventTime = oTimer.TimerResultTime

    End Function

    ''' <summary>
    ''' Returns distinct control names of this report that have a non-empty REPORT_VALUE, with no
    ''' DELETED filter. The optional leading "" gives Search a blank sFieldName, which means no
    ''' field restriction.
    ''' </summary>
    Public Function GetSearchFieldNames(Optional ByVal bSortet As Boolean = True, Optional ByVal bEmptyEntry As Boolean = True) As List(Of String)

        Dim lstReturn As New List(Of String)

        Dim sSql As String

        Dim lst() As String = Nothing

        sSql = "SELECT DISTINCT [NAME] FROM REPORT WHERE REPORT_VALUE <> '' AND REPORT = '" & Me.Report & "' "

        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            sSql = "Select DISTINCT [NAME] FROM " & ReportDatabaseSchema & ".REPORT WHERE REPORT_VALUE <> '' AND REPORT = '" & Me.Report & "' "
        End If

        If bSortet Then
            sSql &= " ORDER BY [NAME]"
        End If

        dbData.ClearDataSet()

        dbData.SqlDataSet(sSql)

        If bEmptyEntry Then lstReturn.Add("")

        For nRows As Integer = 0 To dbData.DataRowCount - 1
            dbData.GetDataRow(lst, nRows)
            lstReturn.Add(lst(0))
        Next

        Return lstReturn
    End Function

    ''' <summary>
    ''' Always returns True and has no other effect.
    ''' </summary>
    Public Function SynchroniziseData() As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Clears the controls, the current key and dicActualData, then announces the unchanged row
    ''' count through DataRows and NewDataRow. dicData must not be Nothing here, unlike in the
    ''' overloads below.
    ''' </summary>
    Public Function NewData() As Boolean

        ResetControls()

        ClearActualPrimaryKey()

        dicActualData.Clear()

        NumberOfRows = dicData.Count

        Dim oEvent As New IntegerEventArgs

        oEvent.nInteger = NumberOfRows

        RaiseEvent DataRows(Me, oEvent)

        RaiseEvent NewDataRow(Me, oEvent)

        SetFirstElementFocus()

        ' A fresh GUID identifies the record about to be entered.
        ActualGuid = Guid.NewGuid.ToString()

        Return True

    End Function

    ''' <summary>
    ''' Resetting the controls is optional here. A Nothing dicData is reported as 0 rows instead of
    ''' failing.
    ''' </summary>
    Public Function NewData(ByVal bResetControls As Boolean) As Boolean

        If bResetControls Then ResetControls()

        ClearActualPrimaryKey()

        dicActualData.Clear()

        'Programm fehler in WEBsearch-operator
        If dicData Is Nothing Then
            NumberOfRows = 0
        Else
            NumberOfRows = dicData.Count
        End If

        Dim oEvent As New IntegerEventArgs

        oEvent.nInteger = NumberOfRows

        RaiseEvent DataRows(Me, oEvent)

        RaiseEvent NewDataRow(Me, oEvent)

        SetFirstElementFocus()

        ActualGuid = Guid.NewGuid.ToString()

        Return True

    End Function

    ''' <summary>
    ''' Behaves like the overload above, and additionally lets the caller skip moving focus to the
    ''' first element.
    ''' </summary>
    Public Function NewData(ByVal bResetControls As Boolean, ByVal bSetFirstElementFocus As Boolean) As Boolean

        If bResetControls Then ResetControls()

        ClearActualPrimaryKey()

        dicActualData.Clear()

        'Programm fehler in WEBsearch-operator
        If dicData Is Nothing Then
            NumberOfRows = 0
        Else
            NumberOfRows = dicData.Count
        End If

        Dim oEvent As New IntegerEventArgs

        oEvent.nInteger = NumberOfRows

        RaiseEvent DataRows(Me, oEvent)

        RaiseEvent NewDataRow(Me, oEvent)

        If bSetFirstElementFocus Then SetFirstElementFocus()

        ActualGuid = Guid.NewGuid.ToString()

        Return True

    End Function

End Class
