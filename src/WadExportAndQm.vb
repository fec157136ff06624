Imports System.IO
Imports System.Text

''' <summary>
''' Transfer data (Datenexport) of the pending cases: a case is pending when its status is 'N', it has
''' a test of test type 'A' (tblBlock or tblPatBlock) and its statement of agreement is not 'N'. The
''' exported cases are kept in tblExportDataTmp (last transfer) and tblExportDataLog (all transfers)
''' and get the status 'S'; a rollback sets them back to 'N'. Names and addresses are not exported.
''' </summary>
Public Class WadExportAndQm

    Public Delegate Sub StatusEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    ''' <summary>
    ''' Progress text of the export.
    ''' </summary>
    Public Event Status As StatusEventHandler

    Private oLanguage As New Language()
    Private tConnection As DB_Connection
    Private oLogging As WadLogging
    Private bHFG As Boolean
    Private bVersion3 As Boolean
    Private bTyp1 As Boolean = False
    Private oLog As New StringBuilder

    ''' <summary>
    ''' Case-related tables of the transfer file, each read for the cases in tblExportDataTmp.
    ''' </summary>
    Private ReadOnly asCaseTables() As String = {"tblPatchTest", "tblPatBlock", "tblPatBlockSubst", "tblReading", "tblReaction",
                                                  "tblBewert", "tblPatBewert", "tblAnamExtended", "tblAna_data"}

    Public Sub New(ByVal tConnection As DB_Connection, ByVal bHFG As Boolean, ByVal bVersion3 As Boolean)
        Me.tConnection = tConnection
        Me.bHFG = bHFG
        Me.bVersion3 = bVersion3
        If bHFG Then oLogging = New WadLogging(tConnection)
    End Sub

    ''' <summary>
    ''' Command line of the program; written to the export log.
    ''' </summary>
    Public Property ExtendedCommandLine As String = ""

    ''' <summary>
    ''' True: cases of tblCaseNorvivex, else of tblCaseALDATRA.
    ''' </summary>
    Public Property IsNORVIVEX As Boolean = False

    ''' <summary>
    ''' Language id of the texts (tblSelectionCat etc.); written to the info file.
    ''' </summary>
    Public Property LangId As String = "2001"

    ''' <summary>
    ''' The next CreateTransferData takes the typ 1 cases along with the typ 4 cases.
    ''' </summary>
    Public Sub Typ1()
        bTyp1 = True
        OnStatus(oLanguage.CT("Typ 1 Fälle werden mit übertragen"))
    End Sub

    ''' <summary>
    ''' Writes the transfer files of the pending cases to sPath: DataExportAldatra.zip (or
    ''' DataExportNorvivex.zip), DataExportInfo.txt and DataExportLog.txt. nCases returns the number of
    ''' exported cases; with 0 nothing is written.
    ''' </summary>
    Public Sub CreateTransferData(ByVal sPath As String, ByRef nCases As Integer)
        If bTyp1 Then
            CreateTransferData(sPath, nCases, "", If(IsNORVIVEX, "DataExportNorvivex.zip", "DataExportAldatra.zip"))
        Else
            CreateTransferData(sPath, nCases, "[typ] <> 1", If(IsNORVIVEX, "DataExportNorvivex.zip", "DataExportAldatra.zip"))
        End If
        bTyp1 = False
    End Sub

    ''' <summary>
    ''' Like CreateTransferData, for the pending typ 1 cases only (DataExportAldatraTyp1.zip or
    ''' DataExportNorvivexTyp1.zip).
    ''' </summary>
    Public Sub CreateTransferDataTyp1(ByVal sPath As String, ByRef nCases As Integer)
        CreateTransferData(sPath, nCases, "[typ] = 1", If(IsNORVIVEX, "DataExportNorvivexTyp1.zip", "DataExportAldatraTyp1.zip"))
    End Sub

    ''' <summary>
    ''' Takes back the last transfer: the cases in tblExportDataTmp get the status 'N' again.
    ''' </summary>
    ''' <returns>True when no statement failed</returns>
    Public Function RollbackTransferData() As Boolean
        Return Rollback("SELECT fallid FROM tblExportDataTmp", oLanguage.CT("Letzte Datenübertragung rückgängig gemacht"), True)
    End Function

    ''' <summary>
    ''' Takes back the transfer of the cases whose consultation lies between dtFrom and dtTo (days).
    ''' </summary>
    ''' <returns>True when no statement failed</returns>
    Public Function RollbackTransferData(ByVal dtFrom As Date, ByVal dtTo As Date) As Boolean
        Dim sSql As String
        Using oDatabase As New Database(tConnection, "tblExportDataLog")
            sSql = "SELECT fallid FROM " & CaseTable() & " WHERE fallid IN (SELECT ifallid FROM tblExportDataLog) " &
                   "AND dateconsultation >= " & oDatabase.SQLDateString(dtFrom.Date) & " AND dateconsultation < " & oDatabase.SQLDateString(dtTo.Date.AddDays(1))
        End Using
        Return Rollback(sSql, oLanguage.CT("Datenübertragung rückgängig gemacht für Zeitraum") & " " & dtFrom.ToShortDateString & "-" & dtTo.ToShortDateString, False)
    End Function

    Private Function CaseTable() As String
        If IsNORVIVEX Then Return "tblCaseNorvivex"
        Return "tblCaseALDATRA"
    End Function

    Private Sub OnStatus(ByVal sText As String)
        oLog.AppendLine(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & sText)
        RaiseEvent Status(Me, New TextEventArgs With {.sText = sText})
    End Sub

    ''' <summary>
    ''' Runs one statement of the transfer; with HFG it is logged first (WadLogging).
    ''' </summary>
    Private Function Execute(ByVal oDatabase As Database, ByVal sSql As String) As String
        If bHFG Then oLogging.WriteLog(sSql, "-")
        Return oDatabase.ExecuteSql(sSql)
    End Function

    Private Sub CreateTransferData(ByVal sPath As String, ByRef nCases As Integer, ByVal sTypWhere As String, ByVal sZipName As String)

        Dim sSql As String
        Dim sError As String = ""
        Dim sCaseTable As String = CaseTable()
        Dim sCases As String = "SELECT fallid FROM tblExportDataTmp"

        oLog.Clear()
        nCases = 0
        OnStatus(oLanguage.CT("Fälle ermitteln"))

        Using oDatabase As New Database(tConnection, "tblExportDataTmp")

            ' Pending cases, as counted by WadExport.NumberOfCases.
            sSql = "SELECT DISTINCT tblCaseALDATRA.fallid, tblCaseALDATRA.ipatid " &
                   "FROM ((tblCaseALDATRA LEFT JOIN tblPatchTest ON (tblCaseALDATRA.fallid = tblPatchTest.fallid)) LEFT JOIN tblBlock ON (tblBlock.blockid = tblPatchTest.blockid)) " &
                   "WHERE tblCaseALDATRA.status = 'N' AND tblBlock.testartid = 'A' AND (tblCaseALDATRA.statement_of_agreement <> 'N' OR tblCaseALDATRA.statement_of_agreement IS NULL) " &
                   "UNION " &
                   "SELECT DISTINCT tblCaseALDATRA.fallid, tblCaseALDATRA.ipatid " &
                   "FROM ((tblPatblock LEFT JOIN tblPatchTest ON (tblPatblock.blockid = tblPatchTest.blockid AND tblPatblock.fallid = tblPatchTest.fallid)) LEFT JOIN tblCaseALDATRA ON (tblCaseALDATRA.fallid = tblPatchTest.fallid)) " &
                   "WHERE tblCaseALDATRA.status = 'N' AND tblPatblock.testartid = 'A' AND (tblCaseALDATRA.statement_of_agreement <> 'N' OR tblCaseALDATRA.statement_of_agreement IS NULL) "
            If IsNORVIVEX Then sSql = sSql.Replace("ALDATRA", "NORVIVEX")
            If Not String.IsNullOrEmpty(sTypWhere) Then
                sSql = "SELECT fallid, ipatid FROM " & sCaseTable & " WHERE " & sTypWhere & " AND fallid IN (SELECT fallid FROM (" & sSql & ") tblPending)"
            End If
            sError = oDatabase.SqlDataSet(sSql)
            If Not String.IsNullOrWhiteSpace(sError) Then
                OnStatus(sError)
                Exit Sub
            End If
            Dim lstCases As New List(Of String())
            For nRow As Integer = 0 To oDatabase.DataRowCount - 1
                Dim asRow() As String = Nothing
                oDatabase.GetDataRow(asRow, nRow)
                lstCases.Add(asRow)
            Next
            oDatabase.ClearDataSet()
            If lstCases.Count = 0 Then
                OnStatus(oLanguage.CT("Keine Daten vorhanden!"))
                Exit Sub
            End If

            ' tblExportDataTmp holds the cases of this transfer until the next one (rollback).
            sError &= Execute(oDatabase, "DELETE FROM tblExportDataTmp")
            For Each asRow As String() In lstCases
                oDatabase.ClearValues()
                oDatabase.AddValue("fallid", asRow(0), False)
                oDatabase.AddValue("ipatid", asRow(1), False, True)
                If bHFG Then oLogging.WriteLog(oDatabase.Insert(oDatabase.GetColumnString, oDatabase.GetValueString, True), "-")
                sError &= oDatabase.Insert(oDatabase.GetColumnString, oDatabase.GetValueString)
            Next
            If Not String.IsNullOrWhiteSpace(sError) Then
                OnStatus(sError)
                Exit Sub
            End If

            ' Daten lesen
            Using dsExport As New DataSet("DataExport")
                Dim lstQueries As New List(Of KeyValuePair(Of String, String))
                lstQueries.Add(New KeyValuePair(Of String, String)(sCaseTable, "SELECT * FROM " & sCaseTable & " WHERE fallid IN (" & sCases & ")"))
                ' Patient: only the sex and the year of birth, no names or address.
                lstQueries.Add(New KeyValuePair(Of String, String)("tblPatient", "SELECT ipatid, sex, birthdate FROM tblPatient WHERE ipatid IN (SELECT ipatid FROM tblExportDataTmp)"))
                lstQueries.Add(New KeyValuePair(Of String, String)("tblOccupatHist", "SELECT * FROM tblOccupatHist WHERE ipatid IN (SELECT ipatid FROM tblExportDataTmp)"))
                For Each sTable As String In asCaseTables
                    lstQueries.Add(New KeyValuePair(Of String, String)(sTable, "SELECT * FROM " & sTable & " WHERE fallid IN (" & sCases & ")"))
                Next
                lstQueries.Add(New KeyValuePair(Of String, String)("tblBlock", "SELECT * FROM tblBlock WHERE blockid IN (SELECT blockid FROM tblPatchTest WHERE fallid IN (" & sCases & "))"))
                lstQueries.Add(New KeyValuePair(Of String, String)("tblBlockSubst", "SELECT * FROM tblBlockSubst WHERE blockid IN (SELECT blockid FROM tblPatchTest WHERE fallid IN (" & sCases & "))"))

                For Each oQuery As KeyValuePair(Of String, String) In lstQueries
                    OnStatus(oLanguage.CT("Daten lesen") & " " & oQuery.Key)
                    Using oTable As New Database(tConnection, oQuery.Key)
                        sError = oTable.SqlDataSet(oQuery.Value)
                        If Not String.IsNullOrWhiteSpace(sError) Then
                            OnStatus(sError)
                            Exit Sub
                        End If
                        Dim dTable As DataTable = oTable.GetDataSet.Tables(oQuery.Key).Copy()
                        If oQuery.Key = "tblPatient" Then
                            ' Geburtsdatum auf das Jahr kürzen
                            Dim dYear As New DataColumn("birthyear", GetType(String))
                            dTable.Columns.Add(dYear)
                            For Each dRow As DataRow In dTable.Rows
                                If Not IsDBNull(dRow("birthdate")) Then dRow("birthyear") = Left(DateAndTime.String2ISODate(dRow("birthdate").ToString), 4)
                            Next
                            dTable.Columns.Remove("birthdate")
                        ElseIf oQuery.Key = sCaseTable Then
                            For Each sColumn As String In {"fallidkis", "doctorsname"}
                                If dTable.Columns.Contains(sColumn) Then dTable.Columns.Remove(sColumn)
                            Next
                        End If
                        dsExport.Tables.Add(dTable)
                    End Using
                Next

                ' Dateien schreiben
                OnStatus(oLanguage.CT("Erstelle Transferdateien"))
                Try
                    If Not Directorys.ExistFolder(sPath) Then Directorys.CreateFolder(sPath)
                    ' The data file is written to a folder of its own, which CompressFiles removes
                    ' together with the file.
                    Dim sDataFolder As String = Path.Combine(Path.GetTempPath(), "cynedex_DataExport_" & Guid.NewGuid().ToString("N"))
                    Directory.CreateDirectory(sDataFolder)
                    Dim sDataFile As String = Path.Combine(sDataFolder, "DataExport.xml")
                    If bVersion3 Then
                        dsExport.WriteXml(sDataFile, XmlWriteMode.WriteSchema)
                    Else
                        dsExport.WriteXml(sDataFile, XmlWriteMode.IgnoreSchema)
                    End If
                    Dim sZipFile As String = Path.Combine(sPath, sZipName)
                    If Files.ExistFile(sZipFile) Then Files.DeleteFile(sZipFile)
                    If Not Crypt.CompressFiles(New String() {sDataFile}, sZipFile, True) Then
                        OnStatus(oLanguage.CT("Fehler beim Erstellen der Transferdatei") & " " & sZipFile)
                        Exit Sub
                    End If

                    Dim oInfo As New StringBuilder
                    oInfo.AppendLine("Product=" & Application.ProductName)
                    oInfo.AppendLine("Version=" & Application.ProductVersion)
                    oInfo.AppendLine("Date=" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss"))
                    oInfo.AppendLine("Database=" & If(IsNORVIVEX, "NORVIVEX", "ALDATRA"))
                    oInfo.AppendLine("DataExportVersion=" & If(bVersion3, "3", "2"))
                    oInfo.AppendLine("LangId=" & LangId)
                    oInfo.AppendLine("Cases=" & lstCases.Count.ToString)
                    File.WriteAllText(Path.Combine(sPath, "DataExportInfo.txt"), oInfo.ToString, Encoding.UTF8)
                Catch ex As Exception
                    OnStatus(ex.Message)
                    Exit Sub
                End Try
            End Using

            ' Fälle als übertragen kennzeichnen
            OnStatus(oLanguage.CT("Fälle als übertragen kennzeichnen"))
            sError = Execute(oDatabase, "INSERT INTO tblExportDataLog (ifallid, ipatid) SELECT fallid, ipatid FROM tblExportDataTmp")
            sError &= Execute(oDatabase, "UPDATE " & sCaseTable & " SET status = 'S' WHERE fallid IN (" & sCases & ")")
            If Not String.IsNullOrWhiteSpace(sError) Then
                OnStatus(sError)
            Else
                nCases = lstCases.Count
                OnStatus(nCases.ToString & " " & oLanguage.CT("Fälle exportiert"))
            End If
        End Using

        Try
            oLog.AppendLine(ExtendedCommandLine)
            File.WriteAllText(Path.Combine(sPath, "DataExportLog.txt"), oLog.ToString, Encoding.UTF8)
        Catch ex As Exception
            RaiseEvent Status(Me, New TextEventArgs With {.sText = ex.Message})
        End Try

    End Sub

    ''' <summary>
    ''' The cases of sCaseSelect get the status 'N' again and leave tblExportDataLog; a logbook row
    ''' 'R' records the rollback.
    ''' </summary>
    Private Function Rollback(ByVal sCaseSelect As String, ByVal sLogText As String, ByVal bClearTmp As Boolean) As Boolean
        Dim sError As String
        Dim asCases() As String = Nothing
        Using oDatabase As New Database(tConnection, "tblExportDataLog")
            sError = oDatabase.SqlDataSet(sCaseSelect)
            If Not String.IsNullOrWhiteSpace(sError) Then Return False
            oDatabase.GetDataColumn(asCases, 0)
            oDatabase.ClearDataSet()
            If asCases IsNot Nothing AndAlso asCases.Length > 0 Then
                Dim sIn As String = String.Join(",", asCases.Select(Function(s) CLng(s).ToString))
                sError &= Execute(oDatabase, "UPDATE " & CaseTable() & " SET status = 'N' WHERE fallid IN (" & sIn & ")")
                sError &= Execute(oDatabase, "DELETE FROM tblExportDataLog WHERE ifallid IN (" & sIn & ")")
            End If
            If bClearTmp Then sError &= Execute(oDatabase, "DELETE FROM tblExportDataTmp")
            Dim sSql As String = "INSERT INTO tblLogBookSys (ldate, ltyp, ltext) VALUES (" & oDatabase.SQLDateString(Date.Now) & ", 'R', '" & sLogText.Replace("'", "''") & "')"
            sError &= Execute(oDatabase, sSql)
        End Using
        Return String.IsNullOrWhiteSpace(sError)
    End Function

End Class
