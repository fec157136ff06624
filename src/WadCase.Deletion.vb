Option Strict Off
Option Explicit On

Partial Public Class WadCase
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Löscht einen Fall richtig aus.
    ''' </summary>
    ''' <param name="sCase">ist die Fallnummer</param>
    ''' <returns>Wurde erfolgreich gelöscht?</returns>
    Private Function DeleteCase(ByVal sCase As String) As Boolean
        ' Each dependent table is handled the same way. If the option "HFG" is present and true,
        ' the rows about to go are read and joined into text, one line per row. That text is
        ' logged together with the exact DELETE statement, and then the DELETE runs. The order
        ' keeps lookups working: tables reached through a subquery (tblFreeText via tblPatBewert
        ' and via tblFreeTextContext, tblReadingNote via tblReading) are emptied before the table
        ' the subquery reads from.
        Dim oDb As Database
        Dim sSql As String, sError As String = ""
        Dim sData As String
        ' Collects tblCaseALDATRA rows read before tblCaseNorvivex is deleted, so they can be
        ' logged later with the tblCaseALDATRA delete. It stays empty unless both "HFG" and
        ' bTableIvdk are on.
        Dim sOldValues2 As String

        sOldValues2 = ""

        ' One Database object serves every table in turn. DataTableName is switched before each
        ' block, and the object is disposed once in the Finally.
        oDb = New Database(tConnection, "tblAna_data")

        Try

            ' ContainsKey guards the lookup, so a missing "HFG" entry means no logging. Either
            ' way, the DELETE below still runs.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                ' sOldValues is a class field shared with DeletePatient. It is reset before each
                ' table so a log entry carries only that table's rows.
                sOldValues = ""

                sSql = "SELECT * FROM tblAna_data WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                sData = ""
                ' With no matching rows the loop body never runs, and an entry with empty old
                ' values is still written.
                For i As Integer = 0 To oDb.DataRowCount() - 1
                    ' GetDataRow fills sData with row i as text, and each row is appended followed
                    ' by a newline.
                    oDb.GetDataRow(sData, i)
                    sOldValues += sData + Environment.NewLine
                Next

                ' Empties the loaded rows before the same object runs the next SELECT.
                oDb.ClearDataSet()

                ' The logged statement text is built the same way as the one executed below, so
                ' the log records exactly what was run against this case number.
                oLogging.WriteLog("DELETE FROM tblAna_data WHERE fallid = " + sCase + " ", sOldValues)
            End If

            ' Whatever text ExecuteSql returns is appended to sError instead of stopping. Later
            ' tables are still deleted after one fails, and all messages are shown together at the
            ' end.
            sError &= oDb.ExecuteSql("DELETE FROM tblAna_data WHERE fallid = " + sCase + " ")


            ' Same read, log and delete sequence for tblAnamExtended, again keyed on fallid.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""

                sSql = "SELECT * FROM tblAnamExtended WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblAnamExtended WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblAnamExtended WHERE fallid = " + sCase + " ")

            ' Anamnesetext
            oDb.DataTableName = "tblFreeText"

            ' These free texts are found through tblPatBewert. They must be removed before
            ' tblPatBewert is deleted further down, or the subquery would match nothing and the
            ' texts would remain.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""

                sSql = "SELECT * FROM tblFreeText WHERE kltxid IN (SELECT kltx_rel_id FROM tblPatBewert WHERE fallid = " + sCase + ") "
                oDb.SqlDataSet(sSql)


                Dim sData2 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData2, j)
                    sOldValues += sData2 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblFreeText WHERE kltxid IN (SELECT kltx_rel_id FROM tblPatBewert WHERE fallid = " + sCase + ") ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblFreeText WHERE kltxid IN (SELECT kltx_rel_id FROM tblPatBewert WHERE fallid = " + sCase + ") ")


            oDb.DataTableName = "tblCaseALDATRA"

            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""

                ' Rows of tblBewert are read and deleted here. Only the SQL text decides which
                ' table is affected; the DataTableName set above does not.
                sSql = "SELECT * FROM tblBewert WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblBewert WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblBewert WHERE fallid = " + sCase + " ")


            ' Anamnesetext
            oDb.DataTableName = "tblFreeText"
            ' The second group of free texts is reached through tblFreeTextContext. It is deleted
            ' before that context table itself, for the same reason as the tblPatBewert lookup.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""

                sSql = "SELECT * FROM tblFreeText WHERE kltxid IN (SELECT kltxid FROM tblFreeTextContext WHERE fallid = " + sCase + ") "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblFreeText WHERE kltxid IN (SELECT kltxid FROM tblFreeTextContext WHERE fallid = " + sCase + ") ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblFreeText WHERE kltxid IN (SELECT kltxid FROM tblFreeTextContext WHERE fallid = " + sCase + ") ")


            oDb.DataTableName = "tblFreeTextContext"
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""

                sSql = "SELECT * FROM tblFreeTextContext WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblFreeTextContext WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblFreeTextContext WHERE fallid = " + sCase + " ")


            oDb.DataTableName = "tblPatBewert"

            ' tblPatBewert is deleted only after the free texts that are found through its
            ' kltx_rel_id column.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""

                sSql = "SELECT * FROM tblPatBewert WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblPatBewert WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblPatBewert WHERE fallid = " + sCase + " ")

            ' Substance rows of the patch blocks go before the blocks in tblPatblock.
            oDb.DataTableName = "tblPatblocksubst"

            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""

                sSql = "SELECT * FROM tblPatblocksubst WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblPatblocksubst WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblPatblocksubst WHERE fallid = " + sCase + " ")

            oDb.DataTableName = "tblPatblock"
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then

                sOldValues = ""

                sSql = "SELECT * FROM tblPatblock WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblPatblock WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblPatblock WHERE fallid = " + sCase + " ")

            oDb.DataTableName = "tblPatchTest"


            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then

                sOldValues = ""

                sSql = "SELECT * FROM tblPatchTest WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblPatchTest WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblPatchTest WHERE fallid = " + sCase + " ")

            oDb.DataTableName = "tblReaction"

            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then

                sOldValues = ""

                sSql = "SELECT * FROM tblReaction WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblReaction WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblReaction WHERE fallid = " + sCase + " ")

            ' Notes are located through tblReading.ReadingNoteID, so they must be deleted while
            ' the tblReading rows still exist.
            oDb.DataTableName = "tblReadingNote"

            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then

                sOldValues = ""

                sSql = "SELECT * FROM tblReadingNote WHERE ReadingNoteID IN (SELECT ReadingNoteID FROM tblReading WHERE fallid = " + sCase + ") "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblReadingNote WHERE ReadingNoteID IN (SELECT ReadingNoteID FROM tblReading WHERE fallid = " + sCase + ") ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblReadingNote WHERE ReadingNoteID IN (SELECT ReadingNoteID FROM tblReading WHERE fallid = " + sCase + ") ")

            oDb.DataTableName = "tblReading"

            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then

                sOldValues = ""

                sSql = "SELECT * FROM tblReading WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblReading WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblReading WHERE fallid = " + sCase + " ")

            ' The case row in tblCaseNorvivex is logged and deleted whether or not bNorvivex is
            ' set.
            oDb.DataTableName = "tblCaseNorvivex"
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then

                sOldValues = ""

                sSql = "SELECT * FROM tblCaseNorvivex WHERE fallid = " + sCase + " "
                oDb.SqlDataSet(sSql)

                Dim sData1 As String = ""

                For j As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData1, j)
                    sOldValues += sData1 + Environment.NewLine
                Next

                oDb.ClearDataSet()

                ' 15.04.2014 S11 und S21, muss man gleich die IvDk- Daten merken, damit man diese bei Undo schreiben kann. 
                If bTableIvdk Then
                    ' DataTableName stays tblCaseALDATRA from here through the tblCaseNorvivex
                    ' delete. sOldValues2 uses &= and is not reset, so all tblCaseALDATRA rows of
                    ' the case accumulate in it.
                    oDb.DataTableName = "tblCaseALDATRA"

                    sSql = "SELECT * FROM tblCaseALDATRA WHERE fallid = " + sCase + " "
                    oDb.SqlDataSet(sSql)

                    sData1 = ""

                    For j As Integer = 0 To oDb.DataRowCount() - 1
                        oDb.GetDataRow(sData1, j)
                        sOldValues2 &= sData1 + Environment.NewLine
                    Next

                    oDb.ClearDataSet()
                End If

                oLogging.WriteLog("DELETE FROM tblCaseNorvivex WHERE fallid = " + sCase + " ", sOldValues)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblCaseNorvivex WHERE fallid = " + sCase + " ")

            ' The tblCaseALDATRA row is deleted only outside Norvivex mode. Its log entry uses
            ' sOldValues2, which is empty when bTableIvdk was off.
            If Not bNorvivex Then
                oDb.DataTableName = "tblCaseALDATRA"
                If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                    oLogging.WriteLog("DELETE FROM tblCaseALDATRA WHERE fallid = " + sCase + " ", sOldValues2)
                End If
                sError &= oDb.ExecuteSql("DELETE FROM tblCaseALDATRA WHERE fallid = " + sCase + " ")
            End If

        Finally
            ' Disposal runs even when a database call throws. Such an exception is not caught
            ' here, so it reaches the caller and the error box below is skipped.
            oDb.Dispose()
        End Try

        ' Only non-blank collected text counts as failure; an empty or whitespace-only sError
        ' returns True.
        If Not String.IsNullOrWhiteSpace(sError) Then
            ' oLanguage.CT supplies the displayed text for the message and the title. The raw
            ' error text gathered from all statements follows on a new line.
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Ändern der Daten aufgetreten!") + Environment.NewLine + sError, _
              oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Löscht einen Patienten richtig aus.
    ''' </summary>
    ''' <param name="sPatient">ist die Patientennummer</param>
    ''' <returns>Wurde erfolgreich gelöscht?</returns>
    Private Function DeletePatient(ByVal sPatient As String) As Boolean
        ' Works on all case rows of a patient via ipatid, with the same optional log-before-delete
        ' pattern and error collection as DeleteCase. Only tblCaseNorvivex, tblCaseALDATRA,
        ' tblOccupatHist, tblPatient and tblPatientOld are touched; per-case detail tables such as
        ' tblPatBewert are not.
        Dim oDb As Database
        Dim sSql As String, sError As String = "", sOldValues2 As String = ""
        Dim sData As String

        oDb = New Database(tConnection, "tblCaseNORVIVEX")

        Try
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""
                ' Clears any loaded rows before the first SELECT on this object.
                oDb.ClearDataSet()
                sSql = "SELECT * FROM tblCaseNorvivex WHERE ipatid = " + sPatient + " "
                oDb.SqlDataSet(sSql)

                sData = ""
                For i As Integer = 0 To oDb.DataRowCount() - 1
                    oDb.GetDataRow(sData, i)
                    sOldValues += sData + Environment.NewLine
                Next

                oDb.ClearDataSet()

                ' 15.04.2014 S11 und S21, muss man gleich die IvDk- Daten merken, damit man diese bei Undo schreiben kann. 
                If bTableIvdk Then
                    oDb.DataTableName = "tblCaseALDATRA"

                    ' The tblCaseALDATRA rows are captured here, before either case table is
                    ' deleted, so they can be logged after the tblCaseNorvivex delete.
                    sSql = "SELECT * FROM tblCaseALDATRA WHERE ipatid = " + sPatient + " "
                    oDb.SqlDataSet(sSql)

                    sData = ""

                    For j As Integer = 0 To oDb.DataRowCount() - 1
                        oDb.GetDataRow(sData, j)
                        sOldValues2 &= sData + Environment.NewLine
                    Next

                    oDb.ClearDataSet()
                End If

                oLogging.WriteLog("DELETE FROM tblCaseNorvivex WHERE ipatid = " + sPatient + " ", sOldValues)
            End If
            sError &= oDb.ExecuteSql("DELETE FROM tblCaseNorvivex WHERE ipatid = " + sPatient + " ")

            ' Set outside the bNorvivex check, so the name stays tblCaseALDATRA even when that
            ' branch is skipped.
            oDb.DataTableName = "tblCaseALDATRA"


            ' In Norvivex mode both tblCaseALDATRA and the occupational history (tblOccupatHist)
            ' of the patient are kept.
            If Not bNorvivex Then
                If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                    oLogging.WriteLog("DELETE FROM tblCaseALDATRA WHERE ipatid = " + sPatient + " ", sOldValues2)
                End If
                sError &= oDb.ExecuteSql("DELETE FROM tblCaseALDATRA WHERE ipatid = " + sPatient + " ")

                oDb.DataTableName = "tblOccupatHist"
                If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                    sOldValues = ""
                    oDb.ClearDataSet()
                    sSql = "SELECT * FROM tblOccupatHist WHERE ipatid = " + sPatient + " "
                    oDb.SqlDataSet(sSql)

                    Dim sData1 As String = ""

                    For j As Integer = 0 To oDb.DataRowCount() - 1
                        oDb.GetDataRow(sData1, j)
                        sOldValues += sData1 + Environment.NewLine
                    Next

                    oDb.ClearDataSet()

                    oLogging.WriteLog("DELETE FROM tblOccupatHist WHERE ipatid = " + sPatient + " ", sOldValues)
                End If

                sError &= oDb.ExecuteSql("DELETE FROM tblOccupatHist WHERE ipatid = " + sPatient + " ")
            End If

            oDb.DataTableName = "tblPatient"
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""
                oDb.ClearDataSet()
                sSql = "SELECT * FROM tblPatient WHERE ipatid = " + sPatient + " "
                oDb.SqlDataSet(sSql)
                ' Only row 0 is read into the log, so this relies on ipatid identifying a single
                ' patient row. The DELETE itself removes every matching row.
                oDb.GetDataRow(sOldValues, 0)
                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblPatient WHERE ipatid = " + sPatient + " ", sOldValues)
            End If
            sError &= oDb.ExecuteSql("DELETE FROM tblPatient WHERE ipatid = " + sPatient + " ")

            ' Same single-row read, log and delete for tblPatientOld.
            oDb.DataTableName = "tblPatientOld"
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                sOldValues = ""
                oDb.ClearDataSet()
                sSql = "SELECT * FROM tblPatientOld WHERE ipatid = " + sPatient + " "
                oDb.SqlDataSet(sSql)
                oDb.GetDataRow(sOldValues, 0)
                oDb.ClearDataSet()

                oLogging.WriteLog("DELETE FROM tblPatientOld WHERE ipatid = " + sPatient + " ", sOldValues)
            End If
            sError &= oDb.ExecuteSql("DELETE FROM tblPatientOld WHERE ipatid = " + sPatient + " ")

        Finally
            oDb.Dispose()
        End Try

        If Not String.IsNullOrWhiteSpace(sError) Then
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Ändern der Daten aufgetreten!") + Environment.NewLine + sError, _
              oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Hier testet man, ob es noch Fälle gibt oder nicht.
    ''' </summary>
    ''' <returns>false wenn es kein Fall mehr gibt</returns>
    Private Function PatientHasMoreCases(ByVal sPatient As String) As Boolean

        ' Counts the patient's case rows in the table of the active mode: tblCaseNorvivex when
        ' bNorvivex is set, otherwise tblCaseALDATRA.
        Dim sData() As String = Nothing
        Dim oDb As Database

        oDb = New Database(tConnection, "tblCaseALDATRA")
        Try
            If bNorvivex Then
                oDb.SqlDataSet("SELECT COUNT(1) FROM tblCaseNorvivex WHERE ipatid = " + sPatient + " ")
            Else
                oDb.SqlDataSet("SELECT COUNT(1) FROM tblCaseALDATRA WHERE ipatid = " + sPatient + " ")
            End If
            ' The count comes back as the first field of row 0 and is compared as text below.
            oDb.GetDataRow(sData, 0)

        Finally
            oDb.Dispose()
        End Try

        ' False only when the count is exactly "1". A count of "0" or "2" gives True.
        If sData(0) <> "1" Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds a query for the substances of every block shown in the tblBlock grid whose number is
    ''' below 900. For each row it selects the block version valid on that row's date (column 3). It
    ''' then keeps only rows whose substance and concentration appear more than once, and hands the
    ''' Database object to the caller, who must dispose it.
    ''' </summary>
    Private Function GetBlockSubstance() As Database
        Dim sSql As String

        Dim sData() As String = Nothing
        'Abfrage für die Suchliste Substancen
        Dim bSearch As Boolean = False
        sSql = "SELECT  tblBlock.blocknr, tblBlocksubst.[position], tblSubstance.substancename, '' AS concentration2, tblTestsubst.concentration, tblVehicleCat.vehicle_short, tblManufacture.manu_name_short, tblBlock.blockid, tblSubstance.substanceid "
        sSql &= "FROM (((((tblBlock LEFT JOIN tblBlocksubst ON (tblBlock.blockid = tblBlocksubst.blockid)) "
        sSql &= "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
        sSql &= "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
        sSql &= "LEFT JOIN tblVehicleCat ON (tblTestsubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " + sLanguageId + ")) "
        sSql &= "LEFT JOIN tblManufacture ON (tblTestsubst.manufactureid = tblManufacture.manufactureid)) WHERE "

        ' tblBlock here is a grid: column 0 holds the block number and column 3 the date.
        For iR As Integer = 0 To tblBlock.RowCount - 1
            Dim sDateString As String
            'Nur bis Block kleiner 900 suchen. gerade bei Reaction können wir uns darauf beschränken.
            If Convert.ToInt32(tblBlock.Item(0, iR).Value) < 900 Then
                sDateString = DateAndTime.String2ISODate(tblBlock.Item(3, iR).Value.ToString())

                ' The first clause gets no OR. bSearch also records whether any condition was
                ' added at all.
                If bSearch Then sSql &= " OR "

                ' Date literal syntax depends on the database type. SQL Server gets the converted
                ' date plus a midnight time, Access uses #...# delimiters, and others get a plain
                ' quoted string.
                Select Case tConnection.nDatabaseTypeIndex
                    Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                        sSql &= "((('" + sDateString + "T00:00:00' >= block_from AND '" + sDateString + "T00:00:00' < block_to) OR ('" + sDateString + "T00:00:00' >= block_from AND block_to IS NULL) "
                    Case DB_Connection.eDatabaseType.DB_ACCESS_UNICODE, DB_Connection.eDatabaseType.DB_ACCESS
                        sSql &= "(((#" + sDateString + "# >= block_from AND #" + sDateString + "# < block_to) OR (#" + sDateString + "# >= block_from AND block_to IS NULL) "
                    Case Else
                        sSql &= "((('" + sDateString + "' >= block_from AND '" + sDateString + "' < block_to) OR ('" + sDateString + "' >= block_from AND block_to IS NULL) "
                End Select


                ' Closes the clause as ((from <= d < to OR from <= d with open to) AND blocknr =
                ' n). For grid rows with block 1 on date d and block 2 on date e, this gives
                ' "((…d…) AND tblBlock.blocknr = 1) OR ((…e…) AND tblBlock.blocknr = 2)".
                sSql &= ") AND tblBlock.blocknr = " + tblBlock.Item(0, iR).Value.ToString() + ") "
                bSearch = True
            End If
        Next

        sSql &= " ORDER BY tblSubstance.substancename, tblBlock.blocknr, tblBlocksubst.[position] "

        Dim oDb As New Database(tConnection, "tblBlock")

            ' 15.04.2014 S11 und S24, wir müssen sicher gehen, dass wir ein Suchstirng haben
            ' Bei ersten mal hat diese Abfrage gefehlt, hat kein Fehler gemacht, aber beim 2 ten Mal, wenn man schön durch die Pat gehst,
            ' dann gibt es hier ein Fehler "no rows in result set.".
            If bSearch Then
                ' When no grid row qualified, the statement would end in a bare WHERE, so it is
                ' not executed.
                oDb.SqlDataSet(sSql)
            End If

            Dim lstDuplicates As New List(Of String), sDict As New Dictionary(Of String, String)
            For iR As Integer = 0 To oDb.DataRowCount() - 1
                oDb.GetDataRow(sData, iR)

                ' The key joins substanceid (field 8) and concentration (field 4). The first
                ' occurrence goes into sDict, and every later one is added to lstDuplicates,
                ' possibly several times.
                If sDict.ContainsKey(sData(8) + sData(4)) Then
                    lstDuplicates.Add(sData(8) + sData(4))
                Else
                    sDict.Add(sData(8) + sData(4), sData(8) + sData(4))
                End If
            Next
            If lstDuplicates.Count > 0 Then
                For Each s As String In lstDuplicates
                    ' A key listed more than once is removed once; Dictionary.Remove simply
                    ' returns False for the repeat. After this, sDict holds only keys that
                    ' occurred a single time.
                    sDict.Remove(s)
                Next
                ' Walking backwards keeps the RemoveAt indices valid. Rows whose key is still in
                ' sDict occur only once and are dropped. With keys A, B, A, only the two A rows
                ' remain.
                For iR As Integer = oDb.DataRowCount() - 1 To 0 Step -1
                    oDb.GetDataRow(sData, iR)
                    If sDict.ContainsKey(sData(8) + sData(4)) Then
                        ' The row is removed from the dataset table named tblBlock, the name this
                        ' Database object was created with.
                        oDb.GetDataSet().Tables("tblBlock").Rows.RemoveAt(iR)
                    End If
                Next
            Else
                ' Without duplicates the result is emptied, so callers see zero rows and treat
                ' that as nothing to show.
                oDb.ClearDataSet()
            End If

            GetBlockSubstance = oDb
    End Function

    ''' <summary>
    ''' Returns True when duplicate tests existed and the dialog was shown. The dataset is passed to
    ''' the dialog and the Database object is disposed only after the dialog closes.
    ''' </summary>
    Private Function DoubleTesting() As Boolean

        Dim oDb As Database = GetBlockSubstance()

        If oDb.DataRowCount() > 0 Then
            Using oDoubleTesting As New WadDoubleTesting(tConnection, Options, oDb.GetDataSet(), sActualCase)
                oDoubleTesting.ShowDialog()
            End Using

            DoubleTesting = True
        Else
            DoubleTesting = False
        End If
        oDb.Dispose()

    End Function

    ''' <summary>
    ''' Same as DoubleTesting, but tells the user when no duplicate tests exist instead of returning
    ''' a flag.
    ''' </summary>
    Public Sub DoubleTestingFull()

        Dim oDb As Database = GetBlockSubstance()

        If oDb.DataRowCount() > 0 Then
            Using oDoubleTesting As New WadDoubleTesting(tConnection, Options, oDb.GetDataSet(), sActualCase)
                oDoubleTesting.ShowDialog()
            End Using
        Else
            MessageBox.Show(oLanguage.CT("Keine Mehrfachtestungen vorhanden!"), oLanguage.CT("Mehrfachtestungen"), _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
        End If
        oDb.Dispose()

    End Sub

    ''' <summary>
    ''' Welches Datum dürfen wir min zuweisen damit nur das Interval - oder + 180 Tage ist.
    ''' </summary>
    Private Function GetMinDateOfConsultation() As Date
        ' With nAdmin = 0 the lower bound is simply 100 years back and the picker state is left
        ' unchanged. Otherwise the picker is locked while blocks exist, or unlocked when there are
        ' none and a case is entered. The bound is then set 180 days before the latest block date,
        ' keeping the picker's time of day.
        Dim dNoBlockDate As Date

        If nAdmin = 0 Then
            Return Date.Now().AddYears(-100)
        End If

        If tblBlock.RowCount > 0 Then
            dtpConsultation.Enabled = False
            pbConsultation.Visible = True
        ElseIf Not String.IsNullOrWhiteSpace(coCase.Text) Then
            dtpConsultation.Enabled = True
            pbConsultation.Visible = False
        End If

        dNoBlockDate = Date.Now().AddYears(-100)

        Dim dLastBlocks As Date = dNoBlockDate
        ' Cells that cannot be read as dates are skipped one by one; the other rows still count.
        For i As Integer = 0 To tblBlock.RowCount - 1
            Try
                If dLastBlocks < CDate(tblBlock.Item(3, i).Value.ToString()) Then
                    dLastBlocks = CDate(tblBlock.Item(3, i).Value.ToString())
                End If
            Catch
                'do nothing
            End Try
        Next

        ' If no cell gave a date, the sentinel is replaced by the current time.
        If dLastBlocks = dNoBlockDate Then
            dLastBlocks = DateTime.Now
        End If

        If tblBlock.RowCount = 0 Then
            dLastBlocks = dtpConsultation.Value
        End If

        ' Example: the picker is at day 0 and the latest block is at day 10, so nDays is 10 and
        ' the result is day -170, i.e. 180 days before the latest block. With no blocks, nDays is
        ' 0 and the result is the picker value minus 180 days. TimeSpan.Days drops partial days.
        Dim nDays As Integer = (dLastBlocks - dtpConsultation.Value).Days

        Return dtpConsultation.Value.AddDays(nDays - 180)
    End Function

    ''' <summary>
    ''' Welches Datum dürfen wir max zuweisen damit nur das Interval - oder + 180 Tage ist.
    ''' </summary>
    Private Function GetMaxDateOfConsultation() As Date
        ' Uses the same picker locking as the minimum, but with no nAdmin shortcut. The upper
        ' bound comes from the earliest block date and the "ErrorDate" option, defaulting to 0
        ' days when the option is missing.
        Dim nErrorDate As Integer
        Dim dMaxDate As Date

        If tblBlock.RowCount > 0 Then
            dtpConsultation.Enabled = False
            pbConsultation.Visible = True
        ElseIf Not String.IsNullOrWhiteSpace(coCase.Text) Then
            dtpConsultation.Enabled = True
            pbConsultation.Visible = False
        End If

        Dim dNoBlockDate As Date = Date.Now().AddYears(100)

        Dim dFirstBlock As Date = dNoBlockDate
        ' The Try wraps the whole loop, so the first unreadable date ends the scan and only
        ' earlier rows count. The minimum instead skips such cells individually.
        Try
            For i As Integer = 0 To tblBlock.RowCount - 1
                If dFirstBlock > CDate(tblBlock.Item(3, i).Value.ToString()) Then
                    dFirstBlock = CDate(tblBlock.Item(3, i).Value.ToString())
                End If
            Next
        Catch
            'do nothing
        End Try

        If dFirstBlock = dNoBlockDate Then
            dFirstBlock = Date.Now()
        End If

        'hat man noch keine Blöcke, zeigen wir also bis maximal + 180 Tage 
        If tblBlock.RowCount = 0 Then
            dFirstBlock = dtpConsultation.Value
        End If

        nErrorDate = 0
        If oOptions.ContainsKey("ErrorDate") Then
            nErrorDate = Convert.ToInt32(oOptions("ErrorDate"))
        End If

        ' With blocks, the maximum is the earliest block plus ErrorDate days; for example, day 5
        ' with ErrorDate 3 gives day 8. Without blocks it is the picker value plus 180 minus
        ' ErrorDate, e.g. 177 days ahead.
        If tblBlock.RowCount > 0 Then
            dMaxDate = dFirstBlock.AddDays(nErrorDate)
        Else
            dMaxDate = dtpConsultation.Value
            dMaxDate = dMaxDate.AddDays(180 - nErrorDate)
        End If

        Return dMaxDate
    End Function

End Class
