' Builds the DataSets used to print the substances of a test block, either from the blocks stored
' for the current case (block numbers of 900 and above, filtered by sActualCase) or from the
' catalogue blocks valid on a given date. GetTestblock adds six blank reading columns named from
' options. GetTestblockReaction adds one column per reading time returned by GetReactTimes and
' fills them from GetReaction. It also hands legends, comments, a row count and a summary line
' back through its ByRef arguments. Both share tConnection, sLanguageId and the class's option and
' language objects, fill missing concentration text through WadFunctions.GetConcentration, and
' write any query error to a Log.
Imports System.Data

Partial Public Class WadCase
    Inherits UserControl

    ''' <summary>
    ''' Returns rows of position, substance name, concentration2, concentration and vehicle_short,
    ''' followed by six empty reading columns. If the query fails, the error is logged and the
    ''' DataSet is still returned, with whatever rows it holds.
    ''' </summary>
    Private Function GetTestblock(ByVal nBlock As Integer, ByVal sDate As String) As DataSet
        Dim sSQL As String
        Dim sError As String
        ' tblBlock is disposed in the Finally, after the Return expression has been evaluated.
        Dim tblBlock As New Database(tConnection, "tblBlock")

        Try
            ' Blocks numbered 900 or higher come from tblPatblock/tblPatblocksubst of the current
            ' case. Here concentration2 is always '', so the fill loop below computes it for every
            ' row.
            If nBlock >= 900 Then
                sSQL = "SELECT tblPatblocksubst.[position], tblPatblocksubst.esubst_name, '' AS concentration2, tblPatblocksubst.concentration, tblVehicleCat.vehicle_short "
                ' rbTyp1 chooses options default_time_1 to 6, otherwise default_time_7 to 12.
                ' Either way exactly six blank columns are added.
                If rbTyp1.Checked Then
                    Try
                        ' The option value is cast to Integer, turned into the Char with that code
                        ' and looked up in dicTimeId to get the column name. A missing option, a
                        ' non-numeric value or an unknown key lands in the Catch, which names the
                        ' column by its slot instead, e.g. [3] for the third.
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_1"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [1] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_2"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [2] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_3"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [3] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_4"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [4] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_5"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [5] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_6"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [6] "
                    End Try
                Else
                    ' The slot numbers restart at 1 here, so fallback headings are [1] to [6] in
                    ' both branches.
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_7"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [1] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_8"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [2] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_9"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [3] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_10"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [4] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_11"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [5] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_12"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [6] "
                    End Try
                End If

                ' LEFT JOINs keep a block that has no substances as a single row with empty
                ' substance fields. Vehicle names are joined in the current sLanguageId only.
                sSQL = sSQL + "FROM ((tblPatblock LEFT JOIN tblPatblocksubst ON (tblPatblock.blockid = tblPatblocksubst.blockid AND tblPatblock.fallid = tblPatblocksubst.fallid)) "
                sSQL = sSQL + "LEFT JOIN tblVehicleCat ON (tblPatblocksubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " + sLanguageId + ")) "
                ' Only the current case and the requested block number are read, ordered by
                ' position.
                sSQL = sSQL + "WHERE tblPatblock.fallid = " + sActualCase + " AND tblPatblock.blocknr = " + nBlock.ToString + " ORDER BY tblPatblocksubst.[position] "
            Else
                'Database block substances
                sSQL = "SELECT tblBlocksubst.[position], tblSubstance.substancename, tblTestsubst.orderid AS concentration2, tblTestsubst.concentration,  tblVehicleCat.vehicle_short "
                ' For catalogue blocks concentration2 is tblTestsubst.orderid, so the fill loop
                ' only computes it where orderid is empty.
                If rbTyp1.Checked Then
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_1"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [1] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_2"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [2] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_3"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [3] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_4"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [4] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_5"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [5] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_6"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [6] "
                    End Try
                Else
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_7"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [1] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_8"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [2] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_9"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [3] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_10"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [4] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_11"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [5] "
                    End Try
                    Try
                        sSQL = sSQL + ",'' AS [" + dicTimeId.Item(Convert.ToChar(CType(oOptions("default_time_12"), Integer))) + "] "
                    Catch
                        sSQL = sSQL + ",'' AS [6] "
                    End Try
                End If

                ' Each join is wrapped in its own parentheses, the nesting Access requires when
                ' joining several tables.
                sSQL = sSQL + "FROM (((((tblBlock LEFT JOIN tblBlocksubst ON (tblBlock.blockid = tblBlocksubst.blockid)) "
                sSQL = sSQL + "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
                sSQL = sSQL + "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
                sSQL = sSQL + "LEFT JOIN tblVehicleCat ON (tblTestsubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " + sLanguageId + ")) "
                sSQL = sSQL + "LEFT JOIN tblManufacture ON (tblTestsubst.manufactureid = tblManufacture.manufactureid)) "

                ' The date literal is written per database type: 'dateT00:00:00' for SQL Server,
                ' #date# for Access and a plain quoted string otherwise. A block matches if sDate
                ' lies in [block_from, block_to) or, when block_to is NULL, on or after
                ' block_from.
                Select Case tConnection.nDatabaseTypeIndex
                    Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                        sSQL += "WHERE (('" + sDate + "T00:00:00' >= block_from AND '" + sDate + "T00:00:00' < block_to) OR ('" + sDate + "T00:00:00' >= block_from AND block_to IS NULL) "
                    Case DB_Connection.eDatabaseType.DB_ACCESS, DB_Connection.eDatabaseType.DB_ACCESS2007
                        sSQL += "WHERE ((#" + sDate + "# >= block_from AND #" + sDate + "# < block_to) OR (#" + sDate + "# >= block_from AND block_to IS NULL) "
                    Case Else
                        sSQL += "WHERE (('" + sDate + "' >= block_from AND '" + sDate + "' < block_to) OR ('" + sDate + "' >= block_from AND block_to IS NULL) "
                End Select

                ' This ")" closes the parenthesis opened before the two date alternatives, so the
                ' block number filter applies to both of them.
                sSQL += ") AND tblBlock.blocknr = " + nBlock.ToString + " ORDER BY tblBlocksubst.[position] "
            End If

            ' SqlDataSet returns error text, which is empty on success. Column 2 is concentration2
            ' and column 3 is concentration.
            sError = tblBlock.SqlDataSet(sSQL)
            For nCount2 As Integer = 0 To tblBlock.DataRowCount - 1
                Try
                    ' An empty concentration2 is replaced by the text GetConcentration derives
                    ' from the concentration. Errors are swallowed per row, so one bad value
                    ' leaves the other rows unaffected.
                    If String.IsNullOrEmpty(tblBlock.GetDataRowItem(2, nCount2)) Then
                        tblBlock.SetDataRowItem(nCount2, 2, WadFunctions.GetConcentration(tblBlock.GetDataRowItem(3, nCount2), ""))
                    End If
                Catch
                End Try
            Next

            ' The log is opened only if SqlDataSet returned text or the table reports a last
            ' error. Each of the two is written separately, and the SQL is included with the query
            ' error.
            If (Not String.IsNullOrWhiteSpace(sError)) OrElse (Not String.IsNullOrWhiteSpace(tblBlock.GetLastError)) Then
                Using oLog As New Log("", 1, True)
                    If (Not String.IsNullOrWhiteSpace(sError)) Then oLog.WriteLog("WadCasePrinting GetTestblock : " & sError & Environment.NewLine & "   SQL :" & sSQL, 1)
                    If (Not String.IsNullOrWhiteSpace(tblBlock.GetLastError)) Then oLog.WriteLog("WadCasePrinting GetTestblock Table : " & tblBlock.GetLastError, 1)
                End Using
            End If

            ' DataSet.Copy gives the caller a separate copy of the structure and data, independent
            ' of tblBlock.
            Return tblBlock.GetDataSet.Copy
        Finally
            If tblBlock IsNot Nothing Then tblBlock.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' nCountAll is increased, and dicVehicle, dicReaction and lstComment are only added to, so
    ''' they accumulate across calls. sText is overwritten. An nPosition of -99 means no position
    ''' filter; any other value restricts both the reactions and the rows to that position.
    ''' </summary>
    Private Function GetTestblockReaction(ByVal nBlock As Integer, ByVal sBlockId As String, ByVal sDate As String, ByRef nCountAll As Integer,
                                            ByRef dicVehicle As Dictionary(Of String, String), ByRef dicReaction As Dictionary(Of String, String), ByRef lstComment As List(Of String), ByRef sText As String, Optional ByVal nPosition As Integer = -99) As DataSet
        Dim sSQL As String
        Dim sError As String
        Dim sArr() As String = Nothing
        Dim dicPosition As New Dictionary(Of String, String)
        ' Three Database objects are nested in Try/Finally blocks, so tblReaction, tblTime and
        ' tblBlock are disposed in that order on every path.
        Dim tblBlock As New Database(tConnection, "tblBlock")
        'Database block substances

        Try
            Dim tblTime As New Database(tConnection, "tblTime")
            Try
                Dim tblReaction As New Database(tConnection, "tblReaction")
                Try
                    ' Each tblTime row is read by index: 0 is the label, 1 the value used for day
                    ' headings, 2 is compared with "0", 3 is the key reactions refer to, and 4 is
                    ' an optional comment.
                    tblTime.SetDataSet(GetReactTimes(sBlockId))

                    tblReaction.ClearDataSet()

                    ' The same position filter is passed to GetReaction so that only readings for
                    ' that row are returned.
                    If nPosition <> -99 Then
                        tblReaction.SetDataSet(GetReaction(sBlockId, nPosition.ToString))
                    Else
                        tblReaction.SetDataSet(GetReaction(sBlockId))
                    End If

                    ' The selection is the same as in GetTestblock plus vehicle_def, which feeds
                    ' dicVehicle. Every reading column defaults to '-'.
                    If nBlock >= 900 Then
                        sSQL = "SELECT tblPatblocksubst.[position], tblPatblocksubst.esubst_name, '' AS concentration2, tblPatblocksubst.concentration, tblVehicleCat.vehicle_short, tblVehicleCat.vehicle_def "
                        For i As Integer = 0 To tblTime.DataRowCount - 1
                            tblTime.GetDataRow(sArr, i)

                            Try
                                Dim nDigit As Integer
                                ' If the label does not start with a digit and field 2 is not "0",
                                ' the heading becomes field 1 plus the text oLanguage.CT gives for
                                ' "Tage". For example, a label beginning with a letter and field 2
                                ' equal to "5" uses field 1; a label starting with "2" keeps the
                                ' label itself.
                                Dim sFirstChar As String = sArr(0).Substring(0, 1)
                                If Not Integer.TryParse(sFirstChar, nDigit) AndAlso (sArr(2) <> "0") Then
                                    sSQL = sSQL + ",'-' AS [" + sArr(1) + " " + oLanguage.CT("Tage") + "] "
                                    ' dicPosition maps the time key to the column heading. The
                                    ' reaction loop uses it to find the column for each reading.
                                    dicPosition.Add(sArr(3), sArr(1) + " " + oLanguage.CT("Tage"))
                                    If sArr(4).Trim.Length > 0 Then
                                        ' Comments are stored as "comment|heading" so that each
                                        ' comment stays tied to its column.
                                        lstComment.Add(sArr(4) + "|" + sArr(1) + " " + oLanguage.CT("Tage"))
                                    End If
                                Else
                                    sSQL = sSQL + ",'-' AS [" + sArr(0) + "] "
                                    dicPosition.Add(sArr(3), sArr(0))
                                    If sArr(4).Trim.Length > 0 Then
                                        lstComment.Add(sArr(4) + "|" + sArr(0))
                                    End If
                                End If
                            Catch
                                ' When the label is empty, the first character cannot be read and
                                ' the column is added under the raw label with no dicPosition
                                ' entry, so no reaction is placed in it.
                                sSQL = sSQL + ",'-' AS [" + sArr(0) + "] "
                            End Try
                        Next
                        sSQL = sSQL + "FROM ((tblPatblock LEFT JOIN tblPatblocksubst ON (tblPatblock.blockid = tblPatblocksubst.blockid AND tblPatblock.fallid = tblPatblocksubst.fallid)) "
                        sSQL = sSQL + "LEFT JOIN tblVehicleCat ON (tblPatblocksubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " + sLanguageId + ")) "
                        sSQL = sSQL + "WHERE tblPatblock.fallid = " + sActualCase + " AND tblPatblock.blocknr = " + nBlock.ToString
                        ' The position filter keeps only the matching row, which the reaction loop
                        ' then addresses as row 0.
                        If nPosition <> -99 Then
                            sSQL = sSQL + " AND tblPatblocksubst.[position] = " + nPosition.ToString
                        End If
                        sSQL = sSQL + " ORDER BY tblPatblocksubst.[position] "
                    Else
                        ' The catalogue branch builds its reading columns exactly as the case
                        ' branch above does. It differs only in the tables joined and in the date
                        ' filter.
                        sSQL = "Select tblBlocksubst.[position], tblSubstance.substancename, tblTestsubst.orderid AS concentration2, tblTestsubst.concentration,  tblVehicleCat.vehicle_short, tblVehicleCat.vehicle_def "
                        For i As Integer = 0 To tblTime.DataRowCount - 1
                            Dim sFirstChar As String
                            Dim nDigit As Integer
                            tblTime.GetDataRow(sArr, i)
                            Try
                                sFirstChar = sArr(0).Substring(0, 1)
                                If Not Integer.TryParse(sFirstChar, nDigit) AndAlso (sArr(2) <> "0") Then
                                    sSQL = sSQL + ",'-' AS [" + sArr(1) + " " + oLanguage.CT("Tage") + "] "
                                    dicPosition.Add(sArr(3), sArr(1) + " " + oLanguage.CT("Tage"))
                                    If sArr(4).Trim.Length > 0 Then
                                        lstComment.Add(sArr(4) + "|" + sArr(1) + " " + oLanguage.CT("Tage"))
                                    End If
                                Else
                                    sSQL = sSQL + ",'-' AS [" + sArr(0) + "] "
                                    dicPosition.Add(sArr(3), sArr(0))
                                    If sArr(4).Trim.Length > 0 Then
                                        lstComment.Add(sArr(4) + "|" + sArr(0))
                                    End If
                                End If
                            Catch
                                sSQL = sSQL + ",'-' AS [" + sArr(0) + "] "
                            End Try
                        Next
                        sSQL = sSQL + "FROM (((((tblBlock LEFT JOIN tblBlocksubst ON (tblBlock.blockid = tblBlocksubst.blockid)) "
                        sSQL = sSQL + "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
                        sSQL = sSQL + "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
                        sSQL = sSQL + "LEFT JOIN tblVehicleCat ON (tblTestsubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " + sLanguageId + ")) "
                        sSQL = sSQL + "LEFT JOIN tblManufacture ON (tblTestsubst.manufactureid = tblManufacture.manufactureid)) "

                        Select Case tConnection.nDatabaseTypeIndex
                            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                                sSQL += "WHERE (('" + sDate + "T00:00:00' >= block_from AND '" + sDate + "T00:00:00' < block_to) OR ('" + sDate + "T00:00:00' >= block_from AND block_to IS NULL) "
                            Case DB_Connection.eDatabaseType.DB_ACCESS, DB_Connection.eDatabaseType.DB_ACCESS2007
                                sSQL += "WHERE ((#" + sDate + "# >= block_from AND #" + sDate + "# < block_to) OR (#" + sDate + "# >= block_from AND block_to IS NULL) "
                            Case Else
                                sSQL += "WHERE (('" + sDate + "' >= block_from AND '" + sDate + "' < block_to) OR ('" + sDate + "' >= block_from AND block_to IS NULL) "
                        End Select

                        ' The ")" closes the date group opened in the WHERE, and the optional
                        ' position filter follows.
                        sSQL += ") AND tblBlock.blocknr = " + nBlock.ToString
                        If nPosition <> -99 Then
                            sSQL = sSQL + " AND tblBlocksubst.[position] = " + nPosition.ToString
                        End If
                        sSQL = sSQL + " ORDER BY tblBlocksubst.[position] "
                    End If

                    ' As in GetTestblock, an empty concentration2 is filled from the
                    ' concentration, with errors ignored per row.
                    sError = tblBlock.SqlDataSet(sSQL)
                    For nCount As Integer = 0 To tblBlock.DataRowCount - 1
                        Try
                            If String.IsNullOrEmpty(tblBlock.GetDataRowItem(2, nCount)) Then
                                tblBlock.SetDataRowItem(nCount, 2, WadFunctions.GetConcentration(tblBlock.GetDataRowItem(3, nCount), ""))
                            End If
                        Catch
                        End Try
                    Next

                    If (Not String.IsNullOrWhiteSpace(sError)) OrElse (Not String.IsNullOrWhiteSpace(tblBlock.GetLastError)) Then
                        Using oLog As New Log("", 1, True)
                            If (Not String.IsNullOrWhiteSpace(sError)) Then oLog.WriteLog("WadCasePrinting GetTestblockReaction : " & sError & Environment.NewLine & "   SQL :" & sSQL, 1)
                            If (Not String.IsNullOrWhiteSpace(tblBlock.GetLastError)) Then oLog.WriteLog("WadCasePrinting GetTestblockReaction Table : " & tblBlock.GetLastError, 1)
                        End Using
                    End If

                    ' Every returned row adds one to nCountAll. Rows whose first reading starts
                    ' with "n.t." are subtracted again below.
                    If tblBlock IsNot Nothing AndAlso tblBlock.DataRowCount > 0 Then
                        nCountAll += tblBlock.DataRowCount
                    End If

                    ' Each reaction row gives field 0 as the time key, 1 as the position, 2 as the
                    ' reading text and 3 as a value kept in dicReaction.
                    For nCount As Integer = 0 To tblReaction.DataRowCount - 1
                        tblReaction.GetDataRow(sArr, nCount)
                        ' Reading columns start at index 6, after the six fixed columns. The first
                        ' column whose name equals the heading for the time key receives the
                        ' reading, and a time key missing from dicPosition throws and is skipped.
                        For i As Integer = 6 To 7 + tblTime.DataRowCount - 1
                            Try
                                If tblBlock.GetDataSet.Tables(0).Columns(i).ColumnName = dicPosition.Item(sArr(0)) Then
                                    ' Without a position filter, the 1-based reaction position is
                                    ' used as the row index, so position 3 lands in row 2. This
                                    ' relies on rows being ordered by position and numbered from 1
                                    ' without gaps. With a filter the single row is row 0.
                                    tblBlock.SetDataRowItem(If(nPosition <> -99, 0, CType(sArr(1), Integer) - 1), i, sArr(2))
                                    ' Only a reading in the first time column reduces the count.
                                    ' The check is case-insensitive, so "N.T." also matches.
                                    If i = 6 AndAlso sArr(2).ToLower.StartsWith("n.t.") Then
                                        nCountAll = nCountAll - 1
                                    End If
                                    ' dicReaction keeps the first field-3 value seen for each
                                    ' reading text; later duplicates are ignored.
                                    If Not dicReaction.ContainsKey(sArr(2)) Then
                                        dicReaction.Add(sArr(2), sArr(3))
                                    End If
                                    Exit For
                                End If
                            Catch
                            End Try
                        Next
                    Next
                    ' sText lists each reading as four spaces, the heading, two spaces and the
                    ' reading text. Readings starting with "n.t." and those whose time key has no
                    ' heading are left out.
                    sText = ""
                    For i As Integer = 0 To tblReaction.DataRowCount - 1
                        tblReaction.GetDataRow(sArr, i)
                        If Not sArr(2).ToLower.StartsWith("n.t.") Then
                            If dicPosition.ContainsKey(sArr(0)) Then
                                sText += "    " + dicPosition.Item(sArr(0)) + "  " + sArr(2)
                            End If
                        End If
                    Next
                    ' dicVehicle maps vehicle_short to vehicle_def. The first definition seen
                    ' wins, and empty short names are skipped.
                    For i As Integer = 0 To tblBlock.DataRowCount - 1
                        tblBlock.GetDataRow(sArr, i)
                        If Not dicVehicle.ContainsKey(sArr(4)) AndAlso sArr(4).Length > 0 Then
                            dicVehicle.Add(sArr(4), sArr(5))
                        End If
                    Next

                    ' A copy is returned, so it stays independent of tblBlock, which is disposed
                    ' in the outer Finally.
                    Return tblBlock.GetDataSet.Copy
                Finally
                    If tblReaction IsNot Nothing Then tblReaction.Dispose()
                End Try
            Finally
                If tblTime IsNot Nothing Then tblTime.Dispose()
            End Try
        Finally
            If tblBlock IsNot Nothing Then tblBlock.Dispose()
        End Try
    End Function

End Class
