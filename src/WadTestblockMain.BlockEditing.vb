' Edits, stores, deletes and exports the test block of one case: a header (number, name, test
' type, contact, date) and a grid of substance rows. Every block, case and position key is passed
' through TryGetSqlNumber before it is put into SQL text, and block ids are built from the block
' number followed by Functions.FillWithNulls(sCase, 6). InsertRow, AddRow, CopyRow and DeleteRow
' change the grid only in memory and each renumbers column 0; SaveData later replaces the block in
' tblPatBlock, tblPatchTest and tblPatblocksubst by deleting and re-inserting. Readings in
' tblReaction and tblReading protect data: IsReactionReading is asked before rows or blocks are
' deleted, and nMaxRowBlocked and read-only substance cells keep rows with readings in place. The
' flags bLoadData and bRowChange stop CellValueChanged from reacting while the code writes cells
' itself.
Partial Public Class WadTestblockMain
    Inherits System.Windows.Forms.UserControl

#Region " Local Vars "
#End Region

#Region " Allgemeine Event-Proceduren "

    ''' <summary>
    ''' Deletes a whole block of the current case from tblPatblocksubst, tblReaction and
    ''' tblPatBlock, after CanDeleteBlock and a second confirmation. Returns True only when all
    ''' deletes reported no error; the header is then cleared with PopulateBlockMain("").
    ''' </summary>
    Private Function DeleteBlock(ByVal sBlockNumber As String) As Boolean
        ' CanDeleteBlock asks its own question only when readings exist, so a block with readings
        ' needs two confirmations.
        If CanDeleteBlock(sBlockNumber) = True Then
            ' The full block id is stored in the shared field before the dialog, so it changes
            ' even when the user then cancels.
            sActualBlockId = sBlockNumber & Functions.FillWithNulls(sCase, 6)
            If MessageBox.Show(oLanguage.CT("Testblock") & " " & sBlockNumber & " " & oLanguage.CT("löschen ?"), "", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then Return False
            Dim sBlockKey As String = ""
            Dim sCaseKey As String = ""
            ' A case or block id that does not parse as a Long stops the delete silently, with no
            ' message.
            If Not TryGetSqlNumber(sActualBlockId, sBlockKey) OrElse Not TryGetSqlNumber(sCase, sCaseKey) Then Return False
            ' One WHERE clause serves all three tables, so blockid and fallid must name the same
            ' columns in each of them.
            Dim sWhere As String = " WHERE blockid = " & sBlockKey & " AND fallid = " & sCaseKey & " "
            Dim sSql As String
            Using oDB As New Database(tConnection, "tblPatblocksubst")
                Dim sErrMsg As String
                ' With option "HFG" set, the rows are read first and each one is joined into
                ' sOldValues, so the log holds the old data next to the DELETE statement.
                If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then
                    sOldValues = ""
                    sSql = "SELECT * FROM tblPatblocksubst" & sWhere
                    oDB.SqlDataSet(sSql)
                    Dim sValues As String = ""
                    For i As Integer = 0 To oDB.DataRowCount - 1
                        oDB.GetDataRow(sValues, i)
                        sOldValues &= sValues & Environment.NewLine
                    Next
                    oDB.ClearDataSet()
                End If
                sSql = "DELETE FROM tblPatblocksubst" & sWhere
                If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then oLogging.WriteLog(sSql, sOldValues)
                ' ExecuteSql returns an error text, blank on success; the texts of later
                ' statements are appended, separated by a newline.
                sErrMsg = oDB.ExecuteSql(sSql)
                If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then
                    sOldValues = ""
                    sSql = "SELECT * FROM tblReaction" & sWhere
                    oDB.SqlDataSet(sSql)
                    Dim sValues As String = ""
                    For i As Integer = 0 To oDB.DataRowCount - 1
                        oDB.GetDataRow(sValues, i)
                        sOldValues &= sValues & Environment.NewLine
                    Next
                    oDB.ClearDataSet()
                End If
                sSql = "DELETE FROM tblReaction" & sWhere
                If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then oLogging.WriteLog(sSql, sOldValues)
                ' The newline is added only when an earlier error exists, so a clean run keeps
                ' sErrMsg blank for the check below.
                If Not String.IsNullOrWhiteSpace(sErrMsg) Then sErrMsg &= Environment.NewLine
                sErrMsg &= oDB.ExecuteSql(sSql)
                ' The header row in tblPatBlock is deleted only when substances and reactions went
                ' without error, so a failed partial delete still leaves the block listed.
                If String.IsNullOrWhiteSpace(sErrMsg) = True Then
                    oDB.DataTableName = "tblPatBlock"
                    If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then
                        sOldValues = ""
                        sSql = "SELECT * FROM tblPatBlock" & sWhere
                        oDB.SqlDataSet(sSql)
                        Dim sValues As String = ""
                        For i As Integer = 0 To oDB.DataRowCount - 1
                            oDB.GetDataRow(sValues, i)
                            sOldValues &= sValues & Environment.NewLine
                        Next
                        oDB.ClearDataSet()
                    End If
                    sSql = "DELETE FROM tblPatBlock" & sWhere
                    If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then oLogging.WriteLog(sSql, sOldValues)
                    If Not String.IsNullOrWhiteSpace(sErrMsg) Then sErrMsg &= Environment.NewLine
                    sErrMsg &= oDB.ExecuteSql(sSql)
                    If String.IsNullOrWhiteSpace(sErrMsg) Then
                        PopulateBlockMain("")
                        Return True
                    End If
                End If
                ' Reached on any error from the three deletes; the method then falls through to
                ' Return False.
                MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Ändern der Daten aufgetreten!") & Environment.NewLine & sErrMsg, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Using
        End If
        Return False
    End Function

    ''' <summary>
    ''' Deletes the reactions of one grid position of a block, logging the old rows first when "HFG"
    ''' is set. True when ExecuteSql returned a blank error text; False also when any key does not
    ''' parse.
    ''' </summary>
    Private Function DeleteReactionPos(ByVal sBlockNumber As String, ByVal sPos As String) As Boolean
        sActualBlockId = sBlockNumber & Functions.FillWithNulls(sCase, 6)
        Dim sBlockKey As String = ""
        Dim sCaseKey As String = ""
        Dim sPosKey As String = ""
        If Not TryGetSqlNumber(sActualBlockId, sBlockKey) OrElse Not TryGetSqlNumber(sCase, sCaseKey) OrElse Not TryGetSqlNumber(sPos, sPosKey) Then Return False
        Using oDB As New Database(tConnection, "tblReaction")
            Dim sSql As String
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then
                sOldValues = ""
                sSql = "SELECT * FROM tblReaction WHERE blockid = " & sBlockKey & " AND fallid = " & sCaseKey & " AND position =" & sPosKey & " "
                oDB.SqlDataSet(sSql)
                Dim sValues As String = ""
                For i As Integer = 0 To oDB.DataRowCount - 1
                    oDB.GetDataRow(sValues, i)
                    sOldValues &= sValues & Environment.NewLine
                Next
                oDB.ClearDataSet()
            End If
            sSql = "DELETE FROM tblReaction WHERE blockid = " & sBlockKey & " AND fallid = " & sCaseKey & " AND position =" & sPosKey & " "
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then oLogging.WriteLog(sSql, sOldValues)
            ' Only the error text decides the result; a delete that matched no rows still counts
            ' as success.
            Return String.IsNullOrWhiteSpace(oDB.ExecuteSql(sSql))
        End Using
    End Function

    ''' <summary>
    ''' Turns a string into the invariant text of a Long, so only digits with an optional minus sign
    ''' reach the SQL text. Example: " 0042 " gives "42" and True; "4a", an empty string, Nothing or
    ''' a value beyond the Long range give "" and False.
    ''' </summary>
    Private Shared Function TryGetSqlNumber(ByVal sValue As String, ByRef sNumber As String) As Boolean
        Dim nValue As Long
        ' sNumber is cleared first, so callers never see an earlier value after a failed parse.
        sNumber = ""
        If sValue Is Nothing OrElse Not Long.TryParse(sValue.Trim, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, nValue) Then Return False
        sNumber = nValue.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Return True
    End Function

    ''' <summary>
    ''' Proposes the next free block number of the current case: MAX(blocknr) + 1, or "900" when the
    ''' case id does not parse, no number exists or the value cannot be converted. Example: a
    ''' maximum of 123 gives "124"; 999 gives 1000, which shows the overflow message and returns
    ''' "999".
    ''' </summary>
    Private Function GetNextBlock() As String
        GetNextBlock = "900"
        Dim sCaseKey As String = ""
        ' Exit Function returns the default "900" already assigned to the function name.
        If Not TryGetSqlNumber(sCase, sCaseKey) Then Exit Function
        Dim sSql As String = "SELECT MAX(blocknr) FROM tblPatblock WHERE fallid = " & sCaseKey & " "
        Dim aData() As String = Nothing
        Using oDB As New Database(tConnection, "tblPatBlock")
            oDB.SqlDataSet(sSql)
            oDB.GetDataRow(aData, 0)
            ' Aggregate MAX yields one row; an empty first field means the case has no blocks yet,
            ' so "900" stays.
            If Not aData Is Nothing AndAlso aData(0).Length > 0 Then
                Try
                    ' A value that CInt cannot convert throws, and the empty Catch leaves the
                    ' function value as it was.
                    GetNextBlock = (CInt(aData(0)) + 1).ToString
                    If Convert.ToInt32(GetNextBlock) > 999 Then
                        MessageBox.Show(oLanguage.CT("Keine freie Blocknummer mehr verfügbar!"), oLanguage.CT("Überlauf Blocknummern!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        GetNextBlock = "999"
                    End If
                Catch
                End Try
            End If
        End Using
    End Function

    '   *****************************************************************************
    '   Sub:          NewBlock
    '   Description:  Anlage eines neuen Testblocks
    '   ****************************************************************************
    Private Function NewBlock(ByVal bHoldData As Boolean) As Boolean
        ' lbDisable visible means the form was locked; a new block unlocks the edit controls,
        ' clears the row lock (nMaxRowBlocked = -1) and paints the substance column in normal text
        ' colour again.
        If lbDisable.Visible = True Then
            '   Neuer, leerer Block
            nMaxRowBlocked = -1
            lbDisable.Visible = False
            pbInsertRow.Enabled = True
            pbDeleteRow.Enabled = True
            lbTestart.Enabled = True
            coTestart.Enabled = True
            lbContact.Enabled = True
            coContact.Enabled = True
            coContactNumber.Enabled = True
            For i As Integer = 0 To tblBlock.Rows.Count - 1
                tblBlock.Item(1, i).Style.ForeColor = SystemColors.ControlText
            Next
        End If
        '   Neue, freie Blocknummer
        dfBlock.Text = GetNextBlock()
        ' Cleared so that IsReactionReading in DeleteRow no longer finds readings of the previous
        ' block.
        sActualBlockId = ""
        If Not String.IsNullOrWhiteSpace(dfBlock.Text) Then
            ' With bHoldData the header and grid stay as they are, so the next SaveData writes
            ' them under the new number.
            If Not bHoldData Then
                '   Kopfdaten
                PopulateBlockMain(dfBlock.Text)
                '   Testblöcke
                PopulateBlockData(dfBlock.Text)
            End If
            coBlock.Text = ""
            ' Focus goes to the block name, which SaveData requires before it writes anything.
            dfBlockdef.Focus()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Column 3 holds the concentration as text and column 2 the id derived from it; an edit in
    ''' column 3 is normalised through WadFunctions and both cells are rewritten.
    ''' </summary>
    Private Sub tblBlock_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.CellValueChanged
        ' bRowChange is set while CellClick swaps rows, so swapped values are not parsed again and
        ' column 5 is not cleared.
        If Not bRowChange Then
            If Not bLoadData AndAlso e.ColumnIndex = 3 Then
                ' Writing columns 3 and 2 raises this event again; bLoadData makes those nested
                ' calls skip the conversion.
                bLoadData = True
                Try
                    Dim nBlocksubstid As Integer
                    Try
                        ' A Nothing cell makes ToString throw, and the Catch below then converts
                        ' an empty string instead.
                        nBlocksubstid = WadFunctions.SetConcentration(tblBlock.Item(e.ColumnIndex, e.RowIndex).Value.ToString)
                    Catch
                        nBlocksubstid = WadFunctions.SetConcentration("")
                    End Try
                    Dim sText As String = WadFunctions.GetConcentration(nBlocksubstid.ToString, "")
                    tblBlock.Item(e.ColumnIndex, e.RowIndex).Value = sText
                    ' The id goes into the column to the left, column 2, which SaveData stores as
                    ' concentration.
                    tblBlock.Item(e.ColumnIndex - 1, e.RowIndex).Value = nBlocksubstid.ToString
                Catch
                End Try
                bLoadData = False
            End If
            '   Bei Substanz 999 Kommentar leeren
            Try
                ' Column 5 is the vehicle that SaveData looks up in dicVehicleDef, so clearing it
                ' saves the row with no vehicle.
                If tblBlock.Item(2, e.RowIndex).Value.ToString = "999" Then
                    tblBlock.Item(5, e.RowIndex).Value = ""
                End If
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts an empty row above the selected row, unless a row with a blank substance name
    ''' already exists; that row is then selected instead.
    ''' </summary>
    Private Sub InsertRow()
        ' EndEdit commits a pending cell edit, so a name just typed is seen by the check below.
        tblBlock.EndEdit()
        For i As Integer = 0 To tblBlock.RowCount - 1
            Try
                ' A Nothing value throws in ToString and is skipped by the Catch, so only rows
                ' holding a blank string count as empty.
                If String.IsNullOrWhiteSpace(tblBlock(1, i).Value.ToString) Then
                    MessageBox.Show(oLanguage.CT("Es existiert bereits eine leere Zeile zum Einfügen von Daten!"), oLanguage.CT("Zeile einfügen"))
                    tblBlock.Rows(i).Cells(1).Selected = True
                    tblBlock.Focus()
                    Exit Sub
                End If
            Catch
            End Try
        Next
        Using oRow As New DataGridViewRow
            ' Cell order: position, substance name, concentration id "999", concentration text,
            ' then empty vehicle and remaining cells.
            oRow.CreateCells(tblBlock, _
                             "", _
                             "", _
                             "999", _
                             oLanguage.CT("pur"), _
                             "", _
                             "", _
                             "", _
                             "")
            Try
                ' With no selected cell SelectedCells(0) throws, and the Catch inserts the row at
                ' the top instead.
                Dim nRow As Integer = tblBlock.SelectedCells(0).RowIndex
                tblBlock.Focus()
                tblBlock.Rows.InsertRange(nRow, oRow)
                tblBlock.Rows(nRow).Cells(1).Selected = True
                ' bAddRow is set on both paths after a row was added.
                bAddRow = True
            Catch
                tblBlock.Focus()
                tblBlock.Rows.InsertRange(0, oRow)
                tblBlock.Rows(0).Cells(1).Selected = True
                bAddRow = True
            End Try
        End Using
        ' Column 0 is renumbered 1..n after every change; SaveData later takes positions from the
        ' row order, not from this column.
        Try
            For i As Integer = 0 To tblBlock.Rows.Count - 1
                tblBlock.Item(0, i).Value = (i + 1).ToString
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Like InsertRow, but the new row goes below the selection and never above the row lock kept
    ''' in nMaxRowBlocked.
    ''' </summary>
    Private Sub AddRow()
        tblBlock.EndEdit()
        For i As Integer = 0 To tblBlock.RowCount - 1
            Try
                If String.IsNullOrWhiteSpace(tblBlock(1, i).Value.ToString) Then
                    MessageBox.Show(oLanguage.CT("Es existiert bereits eine leere Zeile zum Einfügen von Daten!"), oLanguage.CT("Zeile einfügen"))
                    tblBlock.Rows(i).Cells(1).Selected = True
                    tblBlock.Focus()
                    Exit Sub
                End If
            Catch
            End Try
        Next
        Using oRow As New DataGridViewRow
            oRow.CreateCells(tblBlock, _
                             "", _
                             "", _
                             "999", _
                             oLanguage.CT("pur"), _
                             "", _
                             "", _
                             "", _
                             "")
            Try
                Dim nRow As Integer = tblBlock.SelectedCells(0).RowIndex + 1
                tblBlock.Focus()
                ' nMaxRowBlocked holds the last position with readings. Example: a value of 3 and
                ' a selected first row give nRow 1, which is raised to 4; with -1 nothing changes.
                If nRow < nMaxRowBlocked Then nRow = nMaxRowBlocked + 1
                ' If the insert throws, for example with no selected cell or an index beyond the
                ' rows, the Catch appends the row at the end.
                tblBlock.Rows.InsertRange(nRow, oRow)
                tblBlock.Rows(nRow).Cells(1).Selected = True
                bAddRow = True
            Catch
                tblBlock.Focus()
                tblBlock.Rows.Add(oRow)
                tblBlock.Rows(tblBlock.RowCount - 1).Cells(1).Selected = True
                bAddRow = True
            End Try
        End Using
        Try
            For i As Integer = 0 To tblBlock.Rows.Count - 1
                tblBlock.Item(0, i).Value = (i + 1).ToString
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected row and inserts the copy above it, so the copy takes the selected
    ''' position and the original moves down; with no selection the first row is copied.
    ''' </summary>
    Private Sub CopyRow()
        tblBlock.EndEdit()
        '   Raus Clone !? lieber machen wir es von Hand...
        Dim oRow As DataGridViewRow
        Try
            tblBlock.Focus()
            ' Clone only yields the row's structure here; the values are copied cell by cell in
            ' the loop that follows.
            oRow = CType(tblBlock.Rows(tblBlock.SelectedCells(0).RowIndex).Clone, DataGridViewRow)
            For i As Integer = 0 To oRow.Cells.Count - 1
                oRow.Cells(i).Value = tblBlock.Rows(tblBlock.SelectedCells(0).RowIndex).Cells(i).Value
            Next
            tblBlock.Rows.InsertRange(tblBlock.SelectedCells(0).RowIndex, oRow)
        Catch
            Try
                tblBlock.Focus()
                ' Fallback when no cell is selected; if the grid has no rows either, the inner
                ' Catch leaves it unchanged.
                oRow = CType(tblBlock.Rows(0).Clone, DataGridViewRow)
                For i As Integer = 0 To oRow.Cells.Count - 1
                    oRow.Cells(i).Value = tblBlock.Rows(0).Cells(i).Value
                Next
                tblBlock.Rows.InsertRange(0, oRow)
            Catch
            End Try
        End Try
        Try
            For i As Integer = 0 To tblBlock.RowCount - 1
                tblBlock(0, i).Value = (i + 1).ToString
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected row; when readings exist for its position, the user must confirm and
    ''' the readings are deleted in tblReaction first.
    ''' </summary>
    Private Sub DeleteRow()
        tblBlock.EndEdit()
        Try
            ' Column 0 of the selected row is the position, which IsReactionReading and
            ' DeleteReactionPos use as the key.
            If IsReactionReading(sCase, sActualBlockId, tblBlock(0, tblBlock.SelectedCells(0).RowIndex).Value.ToString) = True Then
                ' Es gibt Ablesungen zur Substanz die gelöscht werden kann, aber diese sind damit auch weg...
                If MessageBox.Show(oLanguage.CT("Es gibt Ablesungen zu dieser Substanz. Wollen Sie alle Ablesungen zu dieser Substanz löschen? Dieser Vorgang kann nicht rückgängig gemacht werden!"), oLanguage.CT("Ablesedaten vorhanden!"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                    ' Lösche die Ablesungen und die anzeige
                    If Not DeleteReactionPos(dfBlock.Text.Trim(), tblBlock(0, tblBlock.SelectedCells(0).RowIndex).Value.ToString) Then Exit Sub
                    ' The grid row is removed only after DeleteReactionPos succeeded, so a failed
                    ' delete keeps both grid and dictionary unchanged.
                    dicRowsWithReadings.Remove(tblBlock(0, tblBlock.SelectedCells(0).RowIndex).Value.ToString)
                    Try
                        tblBlock.Rows.RemoveAt(tblBlock.SelectedCells(0).RowIndex)
                        For i As Integer = 0 To tblBlock.RowCount - 1
                            tblBlock(0, i).Value = (i + 1).ToString
                        Next
                    Catch
                    End Try
                    Try
                        ' nMaxRowBlocked is rebuilt as the last row, in grid order, whose position
                        ' is still in dicRowsWithReadings; 0 when none is left.
                        nMaxRowBlocked = 0
                        For i As Integer = 0 To tblBlock.RowCount - 1
                            If dicRowsWithReadings.ContainsKey(tblBlock(0, i).Value.ToString) Then
                                Try
                                    nMaxRowBlocked = CInt(tblBlock(0, i).Value)
                                Catch
                                End Try
                            End If
                        Next
                    Catch
                    End Try
                End If
                ' After the readings question the method ends in either case; Cancel keeps the
                ' row.
                Exit Sub
            End If
            Try
                ' Path for rows without readings: no question is asked, and any exception, such as
                ' no selected cell, leaves the grid unchanged.
                tblBlock.Rows.RemoveAt(tblBlock.SelectedCells(0).RowIndex)
                For i As Integer = 0 To tblBlock.RowCount - 1
                    tblBlock(0, i).Value = (i + 1).ToString
                Next
            Catch
            End Try
        Catch
        End Try
    End Sub

#End Region

#Region "Speichern, Prüfen, Drucken"

    ''' <summary>
    ''' Writes the block of the current case: tblPatBlock (name, test type, contact), the test date
    ''' in tblPatchTest and the grid rows in tblPatblocksubst. True when everything was written.
    ''' </summary>
    Public Function SaveData() As Boolean
        ' Commits a pending cell edit so the last typed value is saved.
        tblBlock.EndEdit()

        ' The block number must consist of digits only; this case returns without a message.
        If String.IsNullOrWhiteSpace(dfBlock.Text) OrElse Not dfBlock.Text.Trim().All(AddressOf Char.IsDigit) Then Return False
        If String.IsNullOrWhiteSpace(dfBlockdef.Text) Then
            MessageBox.Show(oLanguage.CT("Geben Sie einen gültigen Namen ein!"), oLanguage.CT("Keine gültiger Blockname!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' The test type is checked against dicDefTestart, since its mapped value is what gets
        ' stored as testartid.
        If Not dicDefTestart.ContainsKey(coTestart.Text) Then
            MessageBox.Show(oLanguage.CT("Geben Sie eine gültige Testart ein!"), oLanguage.CT("Keine gültige Testart!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' Every row needs a substance name; the first row without one is selected and named in the
        ' message.
        For i As Integer = 0 To tblBlock.RowCount - 1
            If tblBlock.Item(1, i).Value Is Nothing OrElse String.IsNullOrWhiteSpace(tblBlock.Item(1, i).Value.ToString) Then
                tblBlock.Rows(i).Cells(1).Selected = True
                MessageBox.Show(oLanguage.CT("Position") & " " & (i + 1).ToString & ": " & oLanguage.CT("Bitte vergeben Sie einen Substanznamen oder löschen Sie die Zeile!"), oLanguage.CT("Fehlende Substanz!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Next

        Dim sCaseKey As String = ""
        Dim sBlockKey As String = ""
        If Not TryGetSqlNumber(sCase, sCaseKey) Then Return False
        Dim sBlockNr As String = dfBlock.Text.Trim()
        ' The block id is built the same way as in DeleteBlock and DeleteReactionPos, so all of
        ' them address the same rows.
        If Not TryGetSqlNumber(sBlockNr & Functions.FillWithNulls(sCase, 6), sBlockKey) Then Return False
        Dim sContact As String = ""
        ' An unknown contact name is not an error; an empty contact id is then passed to AddValue.
        If dicDefContact.ContainsKey(coContact.Text) Then sContact = dicDefContact(coContact.Text)
        Dim sWhere As String = " WHERE fallid = " & sCaseKey & " AND blockid = " & sBlockKey & " "
        ' Errors of all statements are collected in sError and reported together at the end.
        Dim sError As String = ""

        Using oDB As New Database(tConnection, "tblPatBlock")
            Dim bHfg As Boolean = oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG"))
            ' Each table is first cleared for this case and block and then inserted again, so
            ' saving an existing block replaces it completely.
            sError &= oDB.ExecuteSql("DELETE FROM tblPatBlock" & sWhere)
            ' ClearValues must come before each set of AddValue calls, or the values of the
            ' previous insert would be carried over.
            oDB.ClearValues()
            oDB.AddValue("fallid", sCaseKey)
            oDB.AddValue("blockid", sBlockKey)
            oDB.AddValue("blocknr", sBlockNr, True)
            oDB.AddValue("blockname", dfBlockdef.Text.Trim(), True)
            oDB.AddValue("testartid", dicDefTestart(coTestart.Text), True)
            oDB.AddValue("contactid", sContact, False, True)
            sError &= oDB.Insert(oDB.GetColumnString(), oDB.GetValueString())
            ' Only the tblPatBlock insert is logged; "-" stands in the place of old values.
            If bHfg Then oLogging.WriteLog("INSERT INTO tblPatBlock (" & oDB.GetColumnString() & ") VALUES (" & oDB.GetValueString() & ")", "-")

            ' Changing DataTableName lets the same Database object insert into the next table.
            oDB.DataTableName = "tblPatchTest"
            sError &= oDB.ExecuteSql("DELETE FROM tblPatchTest" & sWhere)
            oDB.ClearValues()
            oDB.AddValue("fallid", sCaseKey)
            oDB.AddValue("blockid", sBlockKey)
            ' Only the date part of the picker value is stored.
            oDB.AddValueDate("datepatchtest", dtpDate.Value.Date)
            sError &= oDB.Insert(oDB.GetColumnString(), oDB.GetValueString())

            oDB.DataTableName = "tblPatblocksubst"
            sError &= oDB.ExecuteSql("DELETE FROM tblPatblocksubst" & sWhere)
            ' Positions are written as 1..n in grid order, so moved, inserted or copied rows are
            ' stored in their current order.
            For i As Integer = 0 To tblBlock.RowCount - 1
                Dim sConcentration As String = If(tblBlock.Item(2, i).Value Is Nothing, "", tblBlock.Item(2, i).Value.ToString)
                Dim sVehicle As String = ""
                ' Column 5 holds the vehicle name; only names found in dicVehicleDef get an id,
                ' others are saved without a vehicle.
                If tblBlock.Item(5, i).Value IsNot Nothing AndAlso dicVehicleDef.ContainsKey(tblBlock.Item(5, i).Value.ToString) Then sVehicle = dicVehicleDef(tblBlock.Item(5, i).Value.ToString)
                oDB.ClearValues()
                oDB.AddValue("fallid", sCaseKey)
                oDB.AddValue("blockid", sBlockKey)
                oDB.AddValue("[position]", (i + 1).ToString)
                oDB.AddValue("esubst_name", tblBlock.Item(1, i).Value.ToString.Trim(), True)
                ' A concentration that is not numeric is stored as an empty value rather than as
                ' text.
                oDB.AddValue("concentration", If(IsNumeric(sConcentration), sConcentration, ""), False, True)
                oDB.AddValue("vehicleid", sVehicle, False, True)
                sError &= oDB.Insert(oDB.GetColumnString(), oDB.GetValueString())
            Next
        End Using

        ' On any collected error the user sees all messages at once and sActualBlockId keeps its
        ' old value.
        If Not String.IsNullOrWhiteSpace(sError) Then
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sError, oLanguage.CT("Datenbankfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' After a successful save the shared block id points to the stored block, which DeleteRow
        ' then uses to find readings.
        sActualBlockId = sBlockKey
        Return True
    End Function

    ''' <summary>
    ''' True when the block may be deleted: either it has no readings, or the user agrees to lose them.
    ''' </summary>
    Private Function CanDeleteBlock(ByVal sBlockNumber As String) As Boolean
        ' A block number of up to three characters is extended to a full block id inside
        ' IsReactionReading.
        If IsReactionReading(sCase, sBlockNumber) Then
            Return MessageBox.Show(oLanguage.CT("Es gibt Ablesungen zu diesem Testblock. Wollen Sie trotzdem diesen Testblock löschen?"), oLanguage.CT("Ablesedaten vorhanden!"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK
        End If
        Return True
    End Function

    ''' <summary>
    ''' True when readings exist for the block (a block number or a full block id) of the case, for
    ''' one position when sPos is given.
    ''' </summary>
    Private Function IsReactionReading(ByVal sActualCase As String, ByVal sBlock As String, Optional ByVal sPos As String = "") As Boolean
        Dim sCaseKey As String = ""
        Dim sBlockKey As String = ""
        Dim sPosKey As String = ""
        ' Up to three characters are taken as a block number and extended with the padded case;
        ' longer values are used as a full block id. An empty sActualBlockId, as NewBlock leaves
        ' it, is also extended this way.
        If sBlock IsNot Nothing AndAlso sBlock.Trim().Length <= 3 Then sBlock = sBlock.Trim() & Functions.FillWithNulls(sActualCase, 6)
        ' An id that does not parse counts as "no readings", so the callers go on without a
        ' readings question.
        If Not TryGetSqlNumber(sActualCase, sCaseKey) OrElse Not TryGetSqlNumber(sBlock, sBlockKey) Then Return False
        Dim sSql As String = "SELECT blockid FROM tblReaction WHERE fallid = " & sCaseKey & " AND blockid = " & sBlockKey & " "
        ' With a position only tblReaction is searched; without one tblReading is also checked
        ' below.
        If Not String.IsNullOrWhiteSpace(sPos) Then
            If Not TryGetSqlNumber(sPos, sPosKey) Then Return False
            sSql &= "AND [position] = " & sPosKey & " "
        End If
        Using oDB As New Database(tConnection, "tblReaction")
            oDB.SqlDataSet(sSql)
            ' Returning inside Using still disposes the database object.
            If oDB.DataRowCount > 0 Then Return True
            If String.IsNullOrWhiteSpace(sPos) Then
                oDB.ClearDataSet()
                oDB.DataTableName = "tblReading"
                oDB.SqlDataSet("SELECT blockid FROM tblReading WHERE fallid = " & sCaseKey & " AND blockid = " & sBlockKey & " ")
                If oDB.DataRowCount > 0 Then Return True
            End If
        End Using
        Return False
    End Function

    ''' <summary>
    ''' Builds the block (number, name, contact, test type and grid) as a document and writes it as a
    ''' text file that is then opened.
    ''' </summary>
    Private Function PrintBlock() As Boolean
        ' The DocumentPrinting object is built up part by part through tDocument: each AddHeader
        ' or AddDocument call takes the fields set on tDocument at that moment.
        Using tPrint As New DocumentPrinting(nStyle)
            tPrint.tDocument.bHeader = True
            tPrint.tDocument.bBorder = True
            tPrint.tDocument.oFont = New Font(Font.FontFamily, 8.25F)
            tPrint.DocumentName = oLanguage.CT("Testblock")
            tPrint.PrintDocumentName = True
            tPrint.PrintPageNumber = True
            tPrint.PrintPrintingDate = True
            tPrint.PrintBorder = False
            tPrint.BaseFont = New Font(Font.FontFamily, 8.25F)

            ' The header text from the options is added only when it is non-blank.
            If oOptions.ContainsKey("Header") AndAlso Not String.IsNullOrWhiteSpace(oOptions("Header").ToString) Then
                tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
                tPrint.tDocument.oData = oOptions("Header").ToString
                tPrint.AddHeader(tPrint.tDocument)
                tPrint.AddHeader2(tPrint.tDocument)
            End If

            ' sPrintText is not used further in this method.
            Dim sPrintText(1) As String
            ' Each header line is a two-element array: label right-aligned, value left-aligned,
            ' with column widths 15 and 40.
            tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
            tPrint.tDocument.sColumnAlignments = "r,l"
            tPrint.tDocument.sColumnWidths = "15,40"
            tPrint.tDocument.sColumnVisibles = "v,v"
            tPrint.tDocument.sFontStyles = "r,r"
            For Each asLine As String() In {New String() {oLanguage.CT("Block-Nr.:"), dfBlock.Text}, New String() {oLanguage.CT("Blockbezeichnung:"), dfBlockdef.Text},
                                           New String() {oLanguage.CT("Kontaktstoffart:"), coContact.Text}, New String() {oLanguage.CT("Testart:"), coTestart.Text},
                                           New String() {oLanguage.CT("Testdatum:"), dtpDate.Value.ToShortDateString}}
                tPrint.tDocument.oData = asLine
                tPrint.AddDocument(tPrint.tDocument)
            Next
            tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
            ' A text part with two blank lines separates the header lines from the grid.
            tPrint.tDocument.oData = " " & Environment.NewLine & " "
            tPrint.AddDocument(tPrint.tDocument)
            tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataGridView
            tPrint.tDocument.oData = tblBlock
            tPrint.tDocument.sColumnAlignments = "r,l,l,r,l,l,l,l"
            ' The flags "v" and "h" show or hide grid columns: position, substance name,
            ' concentration text and vehicle are printed, while the id column, the column between
            ' concentration text and vehicle and the two button columns are hidden.
            tPrint.tDocument.sColumnWidths = "4,15,0,6,0,6,0,0"
            tPrint.tDocument.sColumnVisibles = "v,v,h,v,h,v,h,h"
            tPrint.AddDocument(tPrint.tDocument)

            Using oSaveFileDialog As New SaveFileDialog()
                oSaveFileDialog.Title = oLanguage.CT("Block exportieren")
                ' Start folder: the "TextFileName" option, else the connection's error-log path,
                ' else the base directory.
                If oOptions.ContainsKey("TextFileName") AndAlso Not String.IsNullOrWhiteSpace(oOptions("TextFileName").ToString) Then
                    oSaveFileDialog.InitialDirectory = oOptions("TextFileName").ToString().Trim()
                ElseIf Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                    oSaveFileDialog.InitialDirectory = tConnection.sErrorLogPath
                Else
                    oSaveFileDialog.InitialDirectory = Directorys.GetBaseDirectory()
                End If
                ' The proposed file name is the block number and name, passed through
                ' FilenameRemoveWrongChar.
                oSaveFileDialog.FileName = Files.FilenameRemoveWrongChar(dfBlock.Text & " " & dfBlockdef.Text, "")
                oSaveFileDialog.Filter = oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
                If oSaveFileDialog.ShowDialog() = DialogResult.OK Then
                    ' The text is rendered only after the user picked a file; Cancel writes and
                    ' opens nothing.
                    Dim sText As String = tPrint.PrintToText().ToString()
                    Using tReadWrite As New ReadWrite()
                        ' With "TextFileAppend" set the block is appended to an existing file,
                        ' otherwise the file is written new.
                        If oOptions.ContainsKey("TextFileAppend") AndAlso CBool(oOptions("TextFileAppend")) Then
                            tReadWrite.AppendStringToFile(oSaveFileDialog.FileName, sText)
                        Else
                            tReadWrite.WriteToFile(oSaveFileDialog.FileName, sText)
                        End If
                    End Using
                    Functions.OpenApplication(oSaveFileDialog.FileName, ProcessWindowStyle.Normal)
                End If
            End Using
        End Using
        ' Returns True whether or not a file was written.
        Return True
    End Function

#End Region

#Region "Grid und Kontakt"

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog.
    ''' </summary>
    Private Sub tblBlock_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblBlock.DataError
    End Sub

    ''' <summary>
    ''' The focus check lets only user changes update the contact name; assignments made by the code
    ''' do not start an update loop between the two boxes.
    ''' </summary>
    Private Sub coContactNumber_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coContactNumber.SelectedIndexChanged, coContactNumber.SelectedValueChanged
        ' Only user changes are passed on to the contact name.
        If coContactNumber.Focused AndAlso dicContactDef.ContainsKey(coContactNumber.Text) Then
            coContact.Text = dicContactDef(coContactNumber.Text)
        End If
    End Sub

    Private Sub coContactNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles coContactNumber.LostFocus
        ' On leaving the box a typed number is applied even when no list selection event occurred.
        If dicContactDef.ContainsKey(coContactNumber.Text) Then coContact.Text = dicContactDef(coContactNumber.Text)
    End Sub

    Private Sub coContact_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coContact.SelectedIndexChanged
        ' The reverse direction uses dicDefContact, the same name-to-id map SaveData uses for
        ' contactid.
        If coContact.Focused AndAlso dicDefContact.ContainsKey(coContact.Text) Then
            coContactNumber.Text = dicDefContact(coContact.Text)
        End If
    End Sub

    ''' <summary>
    ''' The current row is highlighted by painting every cell, since cell styles override the grid's
    ''' own selection colours.
    ''' </summary>
    Private Sub tblBlock_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.RowEnter
        For i As Integer = 0 To tblBlock.ColumnCount - 1
            tblBlock(i, e.RowIndex).Style.BackColor = SystemColors.Highlight
            tblBlock(i, e.RowIndex).Style.ForeColor = SystemColors.HighlightText
        Next
    End Sub

    Private Sub tblBlock_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.RowLeave
        For i As Integer = 0 To tblBlock.ColumnCount - 1
            ' Even rows get the window colour and odd rows oAlternatingRowsColor, restoring the
            ' banding that RowEnter overwrote.
            If e.RowIndex Mod 2 = 0 Then
                tblBlock(i, e.RowIndex).Style.BackColor = SystemColors.Window
            Else
                tblBlock(i, e.RowIndex).Style.BackColor = oAlternatingRowsColor
            End If
            ' Locked substance cells keep their red text.
            If i = 1 AndAlso tblBlock(i, e.RowIndex).ReadOnly Then
                tblBlock(i, e.RowIndex).Style.ForeColor = Color.Red
            Else
                tblBlock(i, e.RowIndex).Style.ForeColor = SystemColors.ControlText
            End If
        Next
    End Sub

    Private Sub tblBlock_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.CellEnter
        ' The concentration cell opens its editor on entry, except while data is loading.
        If Not bLoadData AndAlso tblBlock.CurrentCell IsNot Nothing AndAlso tblBlock.CurrentCell.ColumnIndex = 3 Then
            tblBlock.BeginEdit(False)
        End If
    End Sub

    Private Sub tblBlock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.GotFocus
        ' Tooltips are shown only while the grid has focus.
        tblBlock.ShowCellToolTips = True
    End Sub

    Private Sub tblBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.LostFocus
        tblBlock.ShowCellToolTips = False
    End Sub

    ''' <summary>
    ''' The buttons "up" (column 6) and "down" (column 7) swap substance, concentration and vehicle
    ''' (columns 1 to 5) with the row above or below. Rows with readings stay where they are.
    ''' </summary>
    Private Sub tblBlock_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles tblBlock.CellClick
        ' nOther stays -1 for other columns, for "up" on the first row and for "down" on the last
        ' row, and the click is then ignored.
        Dim nOther As Integer = -1
        If e.ColumnIndex = 6 AndAlso e.RowIndex > 0 Then
            nOther = e.RowIndex - 1
        ElseIf e.ColumnIndex = 7 AndAlso e.RowIndex >= 0 AndAlso e.RowIndex < tblBlock.Rows.Count - 1 Then
            nOther = e.RowIndex + 1
        End If
        ' Neither row may have a read-only substance cell, so rows marked for readings never move.
        If nOther < 0 OrElse tblBlock(1, e.RowIndex).ReadOnly OrElse tblBlock(1, nOther).ReadOnly Then Exit Sub

        ' bRowChange keeps CellValueChanged from converting the concentration again and from
        ' clearing column 5 while values are swapped.
        bRowChange = True
        tblBlock.EndEdit()
        ' Columns 1 to 5 are swapped; column 0 keeps the position numbers in order, and the
        ' buttons in 6 and 7 stay in place.
        For i As Integer = 1 To 5
            Dim oValue As Object = tblBlock.Item(i, e.RowIndex).Value
            tblBlock.Item(i, e.RowIndex).Value = tblBlock.Item(i, nOther).Value
            tblBlock.Item(i, nOther).Value = oValue
        Next
        ' Refresh repaints the grid, including the button images drawn in CellPainting.
        tblBlock.Refresh()
        bRowChange = False
    End Sub

    ''' <summary>
    ''' Draws the arrow images on the up and down buttons; under Mono the button text is kept.
    ''' </summary>
    Private Sub tblBlock_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles tblBlock.CellPainting
        ' Only the button cells of data rows are drawn here, and not under Mono.
        If e.RowIndex > -1 AndAlso (e.ColumnIndex = 6 OrElse e.ColumnIndex = 7) AndAlso Functions.IsMono = False Then
            ' The resource base name is the assembly's simple name with spaces replaced by
            ' underscores, followed by ".Bitmaps".
            Dim oResourceManager As New System.Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly().FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType().Assembly)
            Dim oImage As System.Drawing.Image = Nothing
            Try
                oImage = CType(oResourceManager.GetObject(If(e.ColumnIndex = 6, "Up32x32", "Down32x32")), System.Drawing.Image)
            Catch
            End Try
            ' Without an image e.Handled stays False, so the grid paints the cell, and its text,
            ' as usual.
            If oImage Is Nothing Then Exit Sub
            e.Handled = True
            ' The full cell is painted first and the image then drawn on top.
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
            ' The image is a square of cell height minus 6, centred horizontally and 3 pixels
            ' below the top. Example: a cell 100 wide and 30 high gives a 24 by 24 image at X +
            ' 38, Y + 3.
            e.Graphics.DrawImage(oImage, New System.Drawing.Rectangle(CInt(e.CellBounds.X + e.CellBounds.Width / 2 - (e.CellBounds.Height - 6) / 2), e.CellBounds.Y + 3, e.CellBounds.Height - 6, e.CellBounds.Height - 6))
            ' A new image object is fetched for each painted cell, so it is disposed here.
            oImage.Dispose()
        End If
    End Sub

    Private Sub WadTestblockMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' oLanguage is disposed together with the control.
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub

#End Region

End Class
