Option Explicit On

Imports System.Reflection
Imports System.Resources

''' <summary>
''' Shared functions of the documentation program: database update and integrity, help, gender
''' text, concentration codes and small database helpers.
''' </summary>
Public Module WadFunctions

    ' Tables whose rows belong to one case (column fallid).
    Private ReadOnly asCaseTables() As String = {"tblAna_data", "tblAnamExtended", "tblBewert", "tblBewertExtended", "tblExportDataTmp", "tblFreeTextContext", "tblPatBewert", "tblPatBlock", "tblPatBlockSubst", "tblPatchTest", "tblReaction", "tblReading"}

    ' Concentration codes of the test substances (tblTestSubst.concentration). 999 is "pur".
    Private ReadOnly asConcentration() As String = {"", "0.001 %", "0.005 %", "0.01 %", "0.02 %", "0.05 %", "0.1 %", "0.2 %", "0.25 %", "0.3 %", "0.5 %", "1 %", "2 %", "2.5 %", "3 %", "5 %", "10 %", "15 %", "20 %", "25 %", "30 %", "40 %", "50 %", "60 %", "70 %", "80 %", "100 %"}
    Private Const CONCENTRATION_PURE As Integer = 999

    ' Help keys of the forms and their topic ids in the help file.
    Private ReadOnly asHelpKeys() As String = {"HELP_Startdialog", "HELP_Anamnese", "HELP_Anamnese2", "HELP_Tattoo", "HELP_Zusatzfragen", "HELP_WadJob", "HELP_PatientBlockAdd", "HELP_KlinikBlockadd", "HELP_WadBlockSelect", "HELP_WadTestSubstanceSelect", "HELP_Klartextblock", "HELP_WadFreetext", "WadReactionComment", "HELP_Relevanzbewertung", "HELP_Abschludokumentation", "HELP_WADQmCase", "HELP_Testblockverwaltung", "HELP_testreihedeaktivieren", "HELP_testreihenliste", "HELP_testsubstanzlisteBlock", "HELP_testsubstanzlisteFilter", "HELP_testart_relevanz", "HELP_zusatzfragenverwaltung", "HELP_zugangsberechtigung", "HELP_benutzerberechtigung", "HELP_testprotokollform", "HELP_datatransfer", "HELP_WadReports", "HELP_WadReportsName", "HELP_DB_Test", "HELP_Telemetry", "HELP_changelog1"}

    Friend Function SqlNumber(ByVal sValue As String) As String

        ' only whole numbers are placed into SQL statements
        Dim nValue As Long
        ' Only whole numbers reach SQL text. Example: "42" gives "42", while "4.2", "" or "abc"
        ' give "NULL".
        If Long.TryParse(sValue, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, nValue) Then
            Return nValue.ToString(Globalization.CultureInfo.InvariantCulture)
        End If

        ' In SQL a comparison with NULL is never true, so a statement using this value matches no
        ' rows.
        Return "NULL"

    End Function

#Region " Database update "

    ''' <summary>
    ''' Runs every block of the resource DbUpdate (and of a local cynedexdb.ini) and logs new block
    ''' names in tblLogBookSys with type 'U'. Returns True if no block produced output; sOutput
    ''' gets the output of all blocks.
    ''' </summary>
    Public Function UpdateDb(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal oAssembly As Assembly, Optional ByRef sOutput As String = "") As Boolean
        Dim tCon As DB_Connection = tConnection
        tCon.bErrorLog = False
        tCon.bLog = False
        ' Each update runs in a transaction, except for Access under the core framework, where
        ' transactions are off.
        tCon.bTransaction = True
        If Functions.IsCoreFramework Then
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Then
                tCon.bTransaction = False
            End If
        End If
        Dim bNorvivex As Boolean = oOptions IsNot Nothing AndAlso oOptions.ContainsKey("NORVIVEX") AndAlso CBool(oOptions("NORVIVEX"))
        Dim bHfg As Boolean = oOptions IsNot Nothing AndAlso oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG"))
        Dim oLogging As WadLogging = Nothing
        If bHfg Then oLogging = New WadLogging(tConnection)

        Using db As New Database(tCon, "DbTables")

            Dim sAusgabe As String = ""

            'Update in Datenbank schreiben
            Dim sUpdate As String
            Dim sUpdateResource As String = New ResourceManager("cynedex.Text", oAssembly).GetObject("DbUpdate").ToString()
            sUpdate = Crypt.DecompressString(Crypt.Base64DecodeBinary(sUpdateResource), False)
            ' Date literal in the format of the active database, shared by all log rows written in
            ' this run.
            Dim sDate As String = db.SQLDateString(DateTime.Now)
            Dim tSubRow() As String = Nothing
            ' Local scripts in cynedexdb.ini are appended after the built-in ones, using the
            ' same "|" separator, so they run last.
            If Files.ExistFile(IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexdb.ini")) Then
                Using r As New ReadWrite(IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexdb.ini"))
                    sUpdate &= Environment.NewLine & "|" & r.ReadFileToString()
                End Using
            End If
            For Each sUpd As String In sUpdate.Split("|")
                sUpdate = sUpd
                If Not String.IsNullOrWhiteSpace(sUpdate) Then
                    Dim sLine As String() = sUpdate.Split(Environment.NewLine)
                    ' The block's name is its first line with "-- " removed. A second line
                    ' starting with "--NORVIVEX-- " supplies the name used in Norvivex mode.
                    Dim sUpdateName As String = sLine(0).Replace("-- ", "")
                    Dim sUpdateNameNorvivex As String = ""
                    If sLine.Length > 1 Then
                        If sLine(1).StartsWith("--NORVIVEX-- ") Then
                            sUpdateNameNorvivex = sLine(1).Replace("--NORVIVEX-- ", "")
                        End If
                    End If
                    If bNorvivex = True And Not String.IsNullOrWhiteSpace(sUpdateNameNorvivex) Then
                        sUpdateName = sUpdateNameNorvivex
                    End If
                    Dim bFound As Boolean = False

                    ' Names are cut to 60 characters before both the lookup and the insert, so a
                    ' long name still matches its own earlier log entry.
                    If sUpdateName.Length > 60 Then sUpdateName = sUpdateName.Substring(0, 60)
                    db.SqlDataSet("SELECT ltext FROM tblLogBookSys WHERE ltyp LIKE 'U'")
                    db.GetDataRow(tSubRow, db.DataRowCount - 1)
                    For i As Integer = 0 To db.DataRowCount - 1
                        db.GetDataRow(tSubRow, i)
                        ' Comparison ignores case, so a name logged in different casing still
                        ' counts as done.
                        If tSubRow(0).ToLower() = sUpdateName.ToLower() Then
                            bFound = True
                        End If
                    Next

                    ' Every block runs on each call, whether or not its name is already logged.
                    ' bFound only decides whether a log row is added, so each script must be safe
                    ' to run again.
                    Dim sBlockOutput As String = db.UpdateDatabaseScript(sUpdate, False)
                    ' A separator is added even when a block returns nothing, which can leave
                    ' three line breaks in a row. These are collapsed before the output is
                    ' displayed.
                    If Not String.IsNullOrWhiteSpace(sAusgabe) Then sAusgabe &= Environment.NewLine & Environment.NewLine
                    If Not String.IsNullOrWhiteSpace(sBlockOutput) Then sAusgabe &= sUpdateName & Environment.NewLine & Environment.NewLine
                    sAusgabe &= sBlockOutput
                    'Logdatei
                    If bFound = False Then
                        If bHfg Then oLogging.WriteLog(sUpdate, "")

                        Dim sCommand As String

                        ' Single quotes are doubled so the name forms a valid SQL string literal.
                        Dim sUpdateNameLog As String = sUpdateName.Replace("'", "''")
                        sCommand = "INSERT INTO tblLogBookSys " & _
                                   "SELECT " & sDate & " AS ldate, 'U' AS ltyp, "
                        sCommand &= "'" & sUpdateNameLog & "' AS ltext "
                        If bHfg Then oLogging.WriteLog(sCommand, "-")
                        db.ExecuteSql(sCommand)
                    End If
                End If
            Next

            CleanTblLogBookSys(tConnection)
            sOutput = sAusgabe
            Return String.IsNullOrWhiteSpace(sAusgabe)
        End Using
    End Function

    ''' <summary>
    ''' Keeps one 'U' row (the earliest) for each update name in tblLogBookSys. Names that differ
    ''' only in case count as the same update.
    ''' </summary>
    Public Sub CleanTblLogBookSys(ByVal tConnection As DB_Connection)
        Using db As New Database(tConnection, "tblLogBookSys")
            Dim sRow() As String = Nothing
            Dim dicFirst As New Dictionary(Of String, String)
            Dim dicCount As New Dictionary(Of String, Integer)
            If Not String.IsNullOrWhiteSpace(db.SqlDataSet("SELECT ltext, ldate FROM tblLogBookSys WHERE ltyp = 'U' ORDER BY ldate")) Then Exit Sub
            For n As Integer = 0 To db.DataRowCount - 1
                db.GetDataRow(sRow, n)
                Dim sKey As String = sRow(0).ToLower()
                If dicCount.ContainsKey(sKey) Then
                    dicCount(sKey) += 1
                Else
                    dicCount.Add(sKey, 1)
                    dicFirst.Add(sKey, sRow(0))
                End If
            Next
            For Each sKey As String In dicCount.Keys
                If dicCount(sKey) > 1 Then
                    db.SqlDataSet("SELECT MIN(ldate) FROM tblLogBookSys WHERE ltyp = 'U' AND LOWER(ltext) = '" & sKey.Replace("'", "''") & "'")
                    db.GetDataRow(sRow, 0)
                    Dim sDate As String = db.SQLDateString(DateAndTime.String2Date(sRow(0)))
                    db.ExecuteSql("DELETE FROM tblLogBookSys WHERE ltyp = 'U' AND LOWER(ltext) = '" & sKey.Replace("'", "''") & "'")
                    db.ExecuteSql("INSERT INTO tblLogBookSys SELECT " & sDate & " AS ldate, 'U' AS ltyp, '" & dicFirst(sKey).Replace("'", "''") & "' AS ltext")
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' True if the user may create and drop a table on the database.
    ''' </summary>
    Public Function TestCreateTablePermission(ByVal tConnection As DB_Connection) As Boolean
        Using db As New Database(tConnection, "tblPermissionTest")
            db.ExecuteSql("DROP TABLE tblPermissionTest")
            If Not String.IsNullOrWhiteSpace(db.ExecuteSql("CREATE TABLE tblPermissionTest (fallid INTEGER)")) Then Return False
            Return String.IsNullOrWhiteSpace(db.ExecuteSql("DROP TABLE tblPermissionTest"))
        End Using
    End Function

    ''' <summary>
    ''' The table names of the program's database, read from the SQLite create script of the
    ''' resource set of oAssembly (used when the driver cannot list tables).
    ''' </summary>
    Public Function GetOdbcTableList(ByVal oAssembly As Assembly) As String()
        Dim sScript As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(New ResourceManager("cynedex.Text", oAssembly).GetObject("SQLite").ToString()), False)
        Dim lstTables As New List(Of String)
        For Each oMatch As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(sScript, "CREATE TABLE \[?(\w+)\]?", Text.RegularExpressions.RegexOptions.IgnoreCase)
            lstTables.Add(oMatch.Groups(1).Value)
        Next
        Return lstTables.ToArray()
    End Function

#End Region

#Region " Integrity "

    ' Checks of the integrity test: description and the WHERE part that selects faulty rows.
    Private Function IntegrityChecks(ByVal bNorvivex As Boolean) As List(Of String())
        Dim sCase As String = If(bNorvivex, "tblCaseNorvivex", "tblCaseALDATRA")
        Dim lstChecks As New List(Of String())
        ' Cases without a patient first, so that the repair then removes their rows in the case tables.
        lstChecks.Add({sCase, "ipatid NOT IN (SELECT ipatid FROM tblPatient)"})
        For Each sTable As String In asCaseTables
            lstChecks.Add({sTable, "fallid NOT IN (SELECT fallid FROM " & sCase & ")"})
        Next
        lstChecks.Add({"tblReaction", "NOT EXISTS (SELECT 1 FROM tblPatchTest WHERE tblPatchTest.fallid = tblReaction.fallid AND tblPatchTest.blockid = tblReaction.blockid)"})
        lstChecks.Add({"tblReadingNote", "readingnoteid NOT IN (SELECT readingnoteid FROM tblReading WHERE readingnoteid IS NOT NULL)"})
        lstChecks.Add({"tblFreeText", "kltxid NOT IN (SELECT kltxid FROM tblFreeTextContext WHERE kltxid IS NOT NULL) AND kltxid NOT IN (SELECT kltx_rel_id FROM tblPatBewert WHERE kltx_rel_id IS NOT NULL) AND kltxid NOT IN (SELECT kltx_rel_id FROM tblBewert WHERE kltx_rel_id IS NOT NULL)"})
        Return lstChecks
    End Function

    ''' <summary>
    ''' Counts the rows that belong to no case, no patient or no patch test and returns a report
    ''' (one line per check) headed by sTitle.
    ''' </summary>
    Public Function CheckDatabaseIntegrity(ByVal sTitle As String, ByVal tConnection As DB_Connection, ByVal bNorvivex As Boolean) As String
        Dim sbResult As New Text.StringBuilder
        Dim nFaults As Integer = 0
        sbResult.AppendLine(sTitle & " " & DateAndTime.Date2ISODate(DateTime.Now))
        sbResult.AppendLine()
        Using db As New Database(tConnection, "tblIntegrity")
            Dim sRow() As String = Nothing
            For Each asCheck As String() In IntegrityChecks(bNorvivex)
                Dim sError As String = db.SqlDataSet("SELECT COUNT(1) FROM " & asCheck(0) & " WHERE " & asCheck(1))
                If Not String.IsNullOrWhiteSpace(sError) Then
                    sbResult.AppendLine(asCheck(0) & ": " & sError.Trim())
                    nFaults += 1
                Else
                    db.GetDataRow(sRow, 0)
                    sbResult.AppendLine(asCheck(0) & ": " & sRow(0) & " (" & asCheck(1) & ")")
                    If sRow(0) <> "0" Then nFaults += 1
                End If
                db.ClearDataSet()
            Next
        End Using
        sbResult.AppendLine()
        sbResult.AppendLine("Errors: " & nFaults.ToString)
        Return sbResult.ToString
    End Function

    ''' <summary>
    ''' Deletes the faulty rows found by CheckDatabaseIntegrity. With bDatepatchtest, patch tests of
    ''' type 4 cases without a date get the consultation date. sLog gets one line per statement;
    ''' the return value holds the errors ("" = success).
    ''' </summary>
    Public Function RepairDatabaseIntegity(ByVal tConnection As DB_Connection, ByVal bNorvivex As Boolean, ByVal bDatepatchtest As Boolean, ByRef sLog As String) As String
        Dim sError As String = ""
        Dim sCase As String = If(bNorvivex, "tblCaseNorvivex", "tblCaseALDATRA")
        Dim lstSql As New List(Of String)
        If bDatepatchtest Then
            lstSql.Add("UPDATE tblPatchTest SET datepatchtest = (SELECT dateconsultation FROM " & sCase & " WHERE " & sCase & ".fallid = tblPatchTest.fallid) WHERE datepatchtest IS NULL AND fallid IN (SELECT fallid FROM " & sCase & " WHERE typ = 4)")
        Else
            For Each asCheck As String() In IntegrityChecks(bNorvivex)
                lstSql.Add("DELETE FROM " & asCheck(0) & " WHERE " & asCheck(1))
            Next
        End If
        Using db As New Database(tConnection, "tblIntegrity")
            For Each sSql As String In lstSql
                Dim sResult As String = db.ExecuteSql(sSql)
                sLog &= sSql & Environment.NewLine
                If Not String.IsNullOrWhiteSpace(sResult) Then
                    sError &= sResult & Environment.NewLine
                    sLog &= sResult & Environment.NewLine
                End If
            Next
        End Using
        Return sError
    End Function

    ''' <summary>
    ''' Deletes the rows of the case tables that belong to no case (after a case list was deleted).
    ''' With bHfg each DELETE is written to the audit log with the rows it removes.
    ''' </summary>
    Public Function DeleteDataGarbage(ByVal tConnection As DB_Connection, ByVal oLogging As WadLogging, ByVal bNorvivex As Boolean, ByVal bHfg As Boolean) As String
        Dim sError As String = ""
        Dim sCase As String = If(bNorvivex, "tblCaseNorvivex", "tblCaseALDATRA")
        Using db As New Database(tConnection, "tblGarbage")
            For Each sTable As String In asCaseTables
                Dim sWhere As String = " WHERE fallid NOT IN (SELECT fallid FROM " & sCase & ")"
                If bHfg AndAlso oLogging IsNot Nothing Then
                    Dim sOldValues As String = ""
                    Dim sRow() As String = Nothing
                    db.SqlDataSet("SELECT * FROM " & sTable & sWhere)
                    For n As Integer = 0 To db.DataRowCount - 1
                        db.GetDataRow(sRow, n)
                        sOldValues &= String.Join(";", sRow) & Environment.NewLine
                    Next
                    db.ClearDataSet()
                    oLogging.WriteLog("DELETE FROM " & sTable & sWhere, sOldValues)
                End If
                sError &= db.ExecuteSql("DELETE FROM " & sTable & sWhere)
            Next
        End Using
        Return sError
    End Function

#End Region

#Region " Help and update "

    ''' <summary>
    ''' Path of the help file in the program folder.
    ''' </summary>
    Public Function GetHelpFile() As String
        Return IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedex.chm")
    End Function

    ''' <summary>
    ''' Topic id (as text) of a form's help key; "" for an unknown key.
    ''' </summary>
    Public Function GetHelpIndex(ByVal sKey As String) As String
        For n As Integer = 0 To asHelpKeys.Length - 1
            If String.Equals(asHelpKeys(n), sKey, StringComparison.OrdinalIgnoreCase) Then Return (1000 + n).ToString
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Address of the update folder (primary or, with bAlternative, the second one) for the
    ''' edition and framework, from the resource set; "" when the resource holds none.
    ''' </summary>
    Public Function GetUpdateUrl(ByVal bNorvivex As Boolean, ByVal bFW4 As Boolean, ByVal bAlternative As Boolean) As String
        Dim sName As String = "UpdateUrl" & If(bNorvivex, "Norvivex", "") & If(bFW4, "FW4", "") & If(bAlternative, "2", "")
        Try
            Dim oValue As Object = New ResourceManager("cynedex.Text", GetType(WadFunctions).Assembly).GetObject(sName)
            If oValue IsNot Nothing Then Return Crypt.DecompressString(Crypt.Base64DecodeBinary(oValue.ToString()), False).Trim()
        Catch
        End Try
        Return ""
    End Function

#End Region

#Region " Texts and values "

    ''' <summary>
    ''' Gender suffix of job titles. With bHfg the form of the current rules is used, with
    ''' bExtendedGender it includes the third gender; English texts for a non-German language id.
    ''' </summary>
    Public Function GetGenderString(ByVal tConnection As DB_Connection, ByVal bNorvivex As Boolean, ByVal bHfg As Boolean, ByVal bExtendedGender As Boolean, ByVal sLanguageId As String) As String
        Dim bGerman As Boolean = String.IsNullOrWhiteSpace(sLanguageId) OrElse sLanguageId.Trim() = "2001"
        Dim sFemale As String = If(bGerman, "w", "f")
        If bHfg AndAlso bExtendedGender Then Return "(m/" & sFemale & "/d)"
        Return "(m/" & sFemale & ")"
    End Function

    ''' <summary>
    ''' Display text of a concentration code: the manufacturer's concentration if given, "pur" for
    ''' 999, the standard concentration for a known code, "-" for an unknown one.
    ''' </summary>
    Public Function GetConcentration(ByVal sConcentrationId As String, ByVal sManConcentration As String) As String
        If Not String.IsNullOrWhiteSpace(sManConcentration) Then Return sManConcentration.Trim()
        If String.IsNullOrWhiteSpace(sConcentrationId) Then Return ""
        Dim nId As Integer
        If Not Integer.TryParse(sConcentrationId.Trim(), nId) Then Return "-"
        If nId = CONCENTRATION_PURE Then Return "pur"
        If nId > 0 AndAlso nId < asConcentration.Length Then Return asConcentration(nId)
        Return "-"
    End Function

    ''' <summary>
    ''' Code of a typed concentration ("0,5", "0.5 %", "pur"); 999 (pur) for an empty text and 0
    ''' for a concentration that is not in the list (its text is then kept as the manufacturer's
    ''' concentration, see SetConcentrationManConcentration).
    ''' </summary>
    Public Function SetConcentration(ByVal sConcentration As String) As Integer
        Dim dValue As Double
        If String.IsNullOrWhiteSpace(sConcentration) OrElse sConcentration.Trim().ToLower() = "pur" OrElse sConcentration.Trim() = CONCENTRATION_PURE.ToString Then Return CONCENTRATION_PURE
        If Not ParseConcentration(sConcentration, dValue) Then Return 0
        For n As Integer = 1 To asConcentration.Length - 1
            Dim dList As Double
            ParseConcentration(asConcentration(n), dList)
            If dList = dValue Then Return n
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The typed text when it is no listed concentration (kept as the manufacturer's
    ''' concentration in tblTestSubst.orderid), else "".
    ''' </summary>
    Public Function SetConcentrationManConcentration(ByVal sConcentration As String) As String
        If SetConcentration(sConcentration) = 0 Then Return sConcentration.Trim()
        Return ""
    End Function

    ''' <summary>
    ''' All concentration codes with their display text (code as text).
    ''' </summary>
    Public Function GetConcentrationFullList(ByVal oAssembly As Assembly) As Dictionary(Of String, String)
        Dim dicList As New Dictionary(Of String, String)
        For n As Integer = 1 To asConcentration.Length - 1
            dicList.Add(n.ToString, asConcentration(n))
        Next
        dicList.Add(CONCENTRATION_PURE.ToString, "pur")
        Return dicList
    End Function

    Private Function ParseConcentration(ByVal sText As String, ByRef dValue As Double) As Boolean
        Return Double.TryParse(sText.Replace("%", "").Replace(",", ".").Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dValue)
    End Function

    ''' <summary>
    ''' Age in whole years on dtDate of someone born on dtBirth.
    ''' </summary>
    Public Function Age(ByVal dtBirth As Date, ByVal dtDate As Date) As Integer
        Dim nAge As Integer = dtDate.Year - dtBirth.Year
        If dtDate.Month < dtBirth.Month OrElse (dtDate.Month = dtBirth.Month AndAlso dtDate.Day < dtBirth.Day) Then nAge -= 1
        Return nAge
    End Function

#End Region

End Module
