Imports System.Data.Odbc
Imports System.Collections.Generic


Partial Public Class WadTestblockMain2
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns True only after the block, its test substances and its substance links have been
    ''' written. The flow is: validate the inputs, work out the new block id, then deactivate the
    ''' old block or clear the links of today's version. Next it normalises the grid rows and writes
    ''' tblBlock, any missing tblTestsubst rows and the tblBlocksubst rows. Every string returned by
    ''' Insert/InsertUpdate(..., False) is appended to sInsert, and any non-empty text at the end is
    ''' shown as a database error.
    ''' </summary>
    Private Function SaveData() As Boolean

        ' sFields receives the first row of the tblTestsubst lookup; sInsert accumulates the
        ' returned statement results that decide success at the end.
        Dim sBlockId, sNewBlockId, sInsert, sFields() As String
        Dim sSql, sLogBefore As String
        Dim i As Integer
        ' Set when the id is built from the date picker, so block_from later stores that picker
        ' date at midnight instead of DateTime.Now.
        Dim bGetDate As Boolean

        bGetDate = False

        sBlockId = dfBlock.Text
        sInsert = ""

        ' Commits the cell currently being edited so the checks below read the value the user just
        ' typed.
        Me.tblBlock.EndEdit()


        If String.IsNullOrWhiteSpace(dfBlockdef.Text) Then

            MessageBox.Show(oLanguage.CT("Geben Sie einen gültigen Namen ein!"), oLanguage.CT("Keine gültiger Blockname!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False

        End If

        If String.IsNullOrWhiteSpace(Me.coTestart.Text) Then

            MessageBox.Show(oLanguage.CT("Geben Sie eine gültige Testart ein!"), oLanguage.CT("Keine gültige Testart!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False

        End If

        ' Every row needs a substance. Column 9 equal to "-99" is the placeholder the substance
        ' combo stores for "create a new substance", and column 1 holds the substance name. A row
        ' whose cell Value is Nothing throws in ToString, and the empty Catch lets that row pass.
        For i = 0 To Me.tblBlock.RowCount - 1

            Try

                If Me.tblBlock.Item(9, i).Value.ToString = "-99" OrElse String.IsNullOrWhiteSpace(Me.tblBlock.Item(1, i).Value.ToString) Then

                    ' Selecting the name cell shows the user which row the message refers to.
                    Me.tblBlock.Rows(i).Cells(1).Selected = True

                    MessageBox.Show(oLanguage.CT("Position") & " " & Me.tblBlock.Item(0, i).Value.ToString & ": " & oLanguage.CT("Bitte vergeben Sie einen Substanznamen oder löschen Sie die Zeile!"), oLanguage.CT("Fehlende Substanz!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return False

                End If

            Catch

            End Try

        Next

        ' With bDkg, ids are numeric and come from GetNextDkgBlockId. An empty sBlockIdStore means
        ' none is cached yet, so one is fetched and kept. If the block already changed today, the
        ' previous number is reused: a fetched "120" becomes "119". A non-numeric id makes CInt
        ' throw, which is reported here.
        If bDkg Then

            If String.IsNullOrWhiteSpace(sBlockIdStore) Then

                Try

                    sBlockIdStore = GetNextDkgBlockId(sBlockId)

                    sNewBlockId = sBlockIdStore

                    If ExistBlockChangeThisDay(sBlockIdStore) Then

                        sNewBlockId = (CInt(sBlockIdStore) - 1).ToString

                    End If

                Catch ex As Exception

                    MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & ex.ToString, oLanguage.CT("Datenbankfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return False

                End Try

            Else

                Try

                    ' A cached id is reused when a change exists today; otherwise it is
                    ' incremented, so a cached "120" becomes "121".
                    If ExistBlockChangeThisDay(sBlockIdStore) Then

                        sNewBlockId = sBlockIdStore

                    Else

                        sNewBlockId = (CInt(sBlockIdStore) + 1).ToString

                    End If

                Catch ex As Exception

                    MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & ex.ToString, oLanguage.CT("Datenbankfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return False

                End Try

            End If

        Else

            Try

                ' Outside Dkg mode the id is the block number followed by a two-digit year, month
                ' and day. Saving the same block twice on one day therefore gives the same id,
                ' which the sNewBlockId = sActualBlockId branch below detects. The picker date is
                ' used only with bNorvivex, the extended-date option and a visible picker.
                If bNorvivex AndAlso bNorvivexExtendedDate AndAlso dtpDate.Visible Then

                    bGetDate = True

                    sNewBlockId = sBlockId & dtpDate.Value.Year.ToString.Substring(2) & Functions.FillWithNulls(dtpDate.Value.Month.ToString, 2) & Functions.FillWithNulls(dtpDate.Value.Day.ToString, 2)

                Else

                    sNewBlockId = sBlockId & DateTime.Now.Year.ToString.Substring(2) & Functions.FillWithNulls(DateTime.Now.Month.ToString, 2) & Functions.FillWithNulls(DateTime.Now.Day.ToString, 2)

                End If

            Catch ex As Exception

                MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & ex.ToString, oLanguage.CT("Datenbankfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return False

            End Try

        End If


        'Löschen der gesamten Zeile mit leerem Blocknamen
        For i = Me.tblBlock.RowCount - 1 To 0 Step -1

            ' Iterating from the last row down keeps RemoveAt from shifting rows that have not
            ' been checked yet.
            If String.IsNullOrWhiteSpace(Me.tblBlock.Item(1, i).Value.ToString) Then

                Me.tblBlock.Rows.RemoveAt(i)

            End If

        Next

        Try

            For i = 0 To Me.tblBlock.RowCount - 1

                Try

                    ' A row with a concentration code other than "999" needs a vehicle
                    ' abbreviation in column 6. "999" marks an entry with no concentration (pure),
                    ' which needs no vehicle.
                    If String.IsNullOrWhiteSpace(Me.tblBlock.Item(6, i).Value.ToString) AndAlso Not String.IsNullOrWhiteSpace(Me.tblBlock.Item(2, i).Value.ToString) AndAlso Me.tblBlock.Item(2, i).Value.ToString <> "999" Then

                        MessageBox.Show(oLanguage.CT("Position") & " " & Me.tblBlock.Item(0, i).Value.ToString & ": " & oLanguage.CT("Geben Sie ein Vehikel ein oder wählen Sie eine gültige Vehikelabkürzung aus der Liste!"), oLanguage.CT("Kein gültiges Vehikel!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Return False

                    End If

                Catch

                End Try

            Next

        Catch

        End Try


        ' A different new id for an existing loaded block means a new version replaces the old
        ' one, so the old one is only deactivated. The final message says it stays usable for
        ' running readings. When ExistBlock is False and the ids differ, nothing happens here.
        If ExistBlock(sActualBlockId) AndAlso sNewBlockId <> sActualBlockId Then

            DeactivateTestBlock(sActualBlockId)

        ElseIf sNewBlockId = sActualBlockId Then

            Dim oResult As DialogResult

            ' Button2 is the default, so pressing Enter cancels the repeated same-day save.
            oResult = MessageBox.Show(oLanguage.CT("Dieser Block wurde heute schon einmal geändert! Wollen Sie die neuen Blockänderungen wirklich speichern?"), oLanguage.CT("Testreihe speichern"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If oResult = Windows.Forms.DialogResult.Cancel Then

                Return False

            Else

                ' Clears the links of today's version, because every row is written again further
                ' down.
                sSql = "DELETE FROM tblBlocksubst WHERE blockid = " & sNewBlockId & " "

                Using db As New Database(tConnection, "tblBlocksubst")

                    ' With the HFG option on, the links are read before deletion and logged
                    ' together with the DELETE statement as the before-state.
                    If oOptions.ContainsKey("HFG") AndAlso CType(oOptions("HFG"), Boolean) Then

                        sLogBefore = ""

                        db.SqlDataSet("SELECT * FROM tblBlocksubst WHERE blockid = " & sNewBlockId & " ")

                        db.GetDataRow(sLogBefore, 0)

                        oLogging.WriteLog(sSql, sLogBefore)

                    End If

                    db.ExecuteSql(sSql)

                End Using

            End If

        End If

        ' One Database object serves three tables: ClearValues plus DataTableName switch it from
        ' tblBlock to tblTestsubst and tblBlocksubst.
        Using dbTable As New Database(tConnection, "tblBlock")

            dbTable.AddValue("blockid", sNewBlockId, False, False)
            dbTable.AddValue("blocknr", sBlockId, False, False)

            Try

                ' The contact combo text is looked up in dicDefContact. An unknown name throws and
                ' is stored as contact "0".
                dbTable.AddValue("contactid", dicDefContact.Item(Me.coContact.Text), False, False)

            Catch ex As Exception

                dbTable.AddValue("contactid", "0", False, False)

            End Try

            Try

                ' Shows the resolved contact id. The field is left unchanged when the lookup
                ' throws.
                Me.coContactNumber.Text = dicDefContact.Item(Me.coContact.Text)

            Catch ex As Exception

            End Try

            dbTable.AddValue("blockname", Me.dfBlockdef.Text, True, True)

            If bGetDate Then

                ' Only the picker's date part is kept, so block_from is midnight of the chosen
                ' day.
                dbTable.AddValueDate("block_from", New DateTime(Me.dtpDate.Value.Year, Me.dtpDate.Value.Month, Me.dtpDate.Value.Day, 0, 0, 0), False)

            Else

                dbTable.AddValueDate("block_from", DateTime.Now, False)

            End If

            ' A new block version is written without an end date.
            dbTable.AddValue("block_to", "NULL", False, True)

            Try

                ' An unknown test type name falls back to test type "A".
                dbTable.AddValue("testartid", dicDefTestart.Item(Me.coTestart.Text), True, False)

            Catch ex As Exception

                dbTable.AddValue("testartid", "A", True, False)

            End Try

            ' For HFG, the tblBlock row for sBlockIdStore is read as the before-state.
            ' InsertUpdate(..., True) then produces the text that is logged. The False call on the
            ' next statement is the one whose result decides success.
            If oOptions.ContainsKey("HFG") AndAlso CType(oOptions("HFG"), Boolean) Then

                sLogBefore = ""
                dbTable.SqlDataSet("SELECT * FROM tblBlock WHERE blockid = " & sBlockIdStore & " ")
                dbTable.GetDataRow(sLogBefore, 0)
                oLogging.WriteLog(dbTable.InsertUpdate(dbTable.GetColumnString, dbTable.GetValueString, "1", "", True), sLogBefore)

            End If

            sInsert = sInsert & dbTable.InsertUpdate(dbTable.GetColumnString, dbTable.GetValueString, "1", "", False)

            Try

                ' This normalisation pass runs before anything per row is written. It renumbers
                ' column 0 to 1..n in grid order and turns the concentration text (col 3) into a
                ' code (col 2). It also maps the vehicle abbreviation (col 6) to an id (col 4) and
                ' the manufacturer name (col 7) to an id (col 5).
                For i = 0 To Me.tblBlock.RowCount - 1

                    Me.tblBlock.Item(0, i).Value = (i + 1).ToString

                    Try

                        ' No code and a blank text, or the translated word "pur", gives "999".
                        ' Otherwise a non-blank text is converted by SetConcentration. A code with
                        ' blank text is kept as is, and any exception sets "999".
                        If String.IsNullOrWhiteSpace(Me.tblBlock.Item(2, i).Value.ToString) AndAlso (String.IsNullOrWhiteSpace(Me.tblBlock.Item(3, i).Value.ToString) OrElse Me.tblBlock.Item(3, i).Value.ToString.Trim = oLanguage.CT("pur")) Then

                            Me.tblBlock.Item(2, i).Value = "999"

                        Else

                            If Not String.IsNullOrWhiteSpace(Me.tblBlock.Item(3, i).Value.ToString) Then

                                'Konzentration holen
                                Me.tblBlock.Item(2, i).Value = WadFunctions.SetConcentration(Me.tblBlock.Item(3, i).Value.ToString.Trim).ToString

                            End If

                        End If

                    Catch

                        Me.tblBlock.Item(2, i).Value = "999"

                    End Try

                    Try

                        ' No concentration means no vehicle. A known abbreviation is mapped. The
                        ' third branch runs only for a key dicVehicleDef lacks, so its lookup
                        ' throws and the Catch blanks column 4. The check after the second removal
                        ' loop then rejects that row.
                        If Me.tblBlock.Item(2, i).Value.ToString = "999" OrElse String.IsNullOrWhiteSpace(Me.tblBlock.Item(2, i).Value.ToString) Then

                            Me.tblBlock.Item(4, i).Value = ""

                        ElseIf dicVehicleDef.ContainsKey(Me.tblBlock.Item(6, i).Value.ToString) Then

                            Me.tblBlock.Item(4, i).Value = dicVehicleDef.Item(Me.tblBlock.Item(6, i).Value.ToString)

                        ElseIf String.IsNullOrWhiteSpace(Me.tblBlock.Item(4, i).Value.ToString) AndAlso Not String.IsNullOrWhiteSpace(Me.tblBlock.Item(6, i).Value.ToString) Then

                            Me.tblBlock.Item(4, i).Value = dicVehicleDef.Item(Me.tblBlock.Item(6, i).Value.ToString)

                        End If

                    Catch

                        Me.tblBlock.Item(4, i).Value = ""

                    End Try

                    Try

                        ' A blank manufacturer becomes id "0" with the display name from
                        ' dicDefManufacture. An unknown name throws, leaving id "0" and the typed
                        ' name in column 7.
                        If Not String.IsNullOrWhiteSpace(Me.tblBlock.Item(7, i).Value.ToString) Then

                            Me.tblBlock.Item(5, i).Value = dicManufactureDef.Item(Me.tblBlock.Item(7, i).Value.ToString)

                        Else

                            Me.tblBlock.Item(5, i).Value = "0"
                            Me.tblBlock.Item(7, i).Value = dicDefManufacture.Item("0")

                        End If

                    Catch

                        Me.tblBlock.Item(5, i).Value = "0"

                    End Try

                    'Falls mit Clear gelöscht wurde oder ein neuer leerer Datensatz angelegt wurde
                    Try

                        ' Catches rows cleared or newly added whose manufacturer id is still empty
                        ' after the mapping above.
                        If String.IsNullOrWhiteSpace(Me.tblBlock.Item(5, i).Value.ToString) Then

                            Me.tblBlock.Item(5, i).Value = "0"

                        End If

                    Catch

                        Me.tblBlock.Item(5, i).Value = "0"
                        Me.tblBlock.Item(7, i).Value = dicDefManufacture.Item("0")

                    End Try

                Next

            Catch

            End Try


            'Löschen der gesamten Zeile  mit leerem Blocknamen
            For i = Me.tblBlock.RowCount - 1 To 0 Step -1

                If String.IsNullOrWhiteSpace(Me.tblBlock.Item(1, i).Value.ToString) Then

                    Me.tblBlock.Rows.RemoveAt(i)

                End If

            Next

            Try

                For i = 0 To Me.tblBlock.RowCount - 1

                    Try

                        ' Repeats the vehicle check on the normalised values. An abbreviation the
                        ' dictionary does not know has by now left column 4 blank and is rejected
                        ' here.
                        If String.IsNullOrWhiteSpace(Me.tblBlock.Item(4, i).Value.ToString) AndAlso Not String.IsNullOrWhiteSpace(Me.tblBlock.Item(2, i).Value.ToString) AndAlso Me.tblBlock.Item(2, i).Value.ToString <> "999" Then

                            MessageBox.Show(oLanguage.CT("Geben Sie ein Vehikel ein oder wählen Sie eine gültige Vehikelabkürzung aus der Liste!"), oLanguage.CT("Kein gültiges Vehikel!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                            Return False

                        End If

                    Catch

                    End Try

                Next

            Catch

            End Try

            Dim sError As String

            'Durchlauf und Speichern der einzelnen Substanzen
            Try

                ' For each row, the matching tblTestsubst entry is found or created by
                ' manufacturer, concentration, substance, vehicle and orderid. The row is then
                ' linked to the new block at its position.
                For i = 0 To Me.tblBlock.RowCount - 1

                    sError = ""
                    dbTable.ClearValues()
                    dbTable.DataTableName = "tblTestsubst"

                    Try

                        Dim sManu, sConc, sSubst, sManuConc As String

                        'Hersteller
                        sManu = Me.tblBlock.Item(5, i).Value.ToString.Trim
                        'Konzentration
                        sConc = Me.tblBlock.Item(2, i).Value.ToString.Trim
                        'Substanz
                        sSubst = Me.tblBlock.Item(9, i).Value.ToString

                        ' These defaults match the normalisation above, so the lookup compares the
                        ' same values that an insert would store.
                        If String.IsNullOrWhiteSpace(sManu) Then

                            sManu = "0"

                        End If

                        If String.IsNullOrWhiteSpace(sConc) Then

                            sConc = "999"

                        End If

                        ' The substance id always ends up as the dicSubstanceDefMain value for the
                        ' name in column 1, so the name wins over a stale column 9. An unknown
                        ' name throws, and the Throw below hands it to the outer Catch.
                        If String.IsNullOrWhiteSpace(sSubst) Then

                            sSubst = dicSubstanceDefMain.Item(Me.tblBlock.Item(1, i).Value.ToString)

                        Else

                            If sSubst <> dicSubstanceDefMain.Item(Me.tblBlock.Item(1, i).Value.ToString) Then

                                sSubst = dicSubstanceDefMain.Item(Me.tblBlock.Item(1, i).Value.ToString)

                            End If

                        End If

                        sManuConc = ""

                        If Not String.IsNullOrWhiteSpace(Me.tblBlock.Item(3, i).Value.ToString) Then

                            ' The orderid column stores a value derived from the concentration
                            ' text. It is blank when there is no text, matching the insert below.
                            sManuConc = WadFunctions.SetConcentrationManConcentration(Me.tblBlock.Item(3, i).Value.ToString)

                        End If

                        ' Numeric ids are concatenated unquoted. Vehicle and orderid are quoted
                        ' with embedded apostrophes doubled, so the text stays one SQL literal.
                        sSql = "SELECT testsubstid FROM tblTestsubst WHERE manufactureid = " & sManu

                        sSql = sSql & " AND concentration = " & sConc

                        sSql = sSql & " AND substanceid = " & sSubst

                        sSql = sSql & " AND vehicleid = '" & Me.tblBlock.Item(4, i).Value.ToString.Replace("'", "''") & "' "

                        sSql = sSql & " AND orderid = '" & sManuConc.Replace("'", "''") & "' "

                        dbTable.SqlDataSet(sSql)
                        dbTable.GetDataRow(sFields, 0)

                        ' An empty first field is taken as no existing combination, so a new id is
                        ' fetched and a tblTestsubst row is built.
                        If sFields(0).Length = 0 Then

                            ' Despite its name, sError carries the testsubst id used by the link
                            ' row below.
                            sError = GetNextTestsubstanceId()

                            dbTable.AddValue("testsubstid", sError, False, False)
                            dbTable.AddValue("substanceid", sSubst, False, False)

                            If String.IsNullOrWhiteSpace(Me.tblBlock.Item(5, i).Value.ToString) Then

                                dbTable.AddValue("manufactureid", "0", False, False)

                            Else

                                dbTable.AddValue("manufactureid", Me.tblBlock.Item(5, i).Value.ToString, False, False)

                            End If

                            If Not String.IsNullOrWhiteSpace(Me.tblBlock.Item(3, i).Value.ToString) Then

                                dbTable.AddValue("orderid", sManuConc, True, True)

                            Else

                                dbTable.AddValue("orderid", "", False, True)

                            End If

                            If String.IsNullOrWhiteSpace(Me.tblBlock.Item(2, i).Value.ToString) Then

                                dbTable.AddValue("concentration", "999", False, False)

                            Else

                                dbTable.AddValue("concentration", Me.tblBlock.Item(2, i).Value.ToString, False, False)

                            End If

                            If String.IsNullOrWhiteSpace(Me.tblBlock.Item(4, i).Value.ToString) Then

                                ' An empty vehicle id is written as the text NULL, as for pure
                                ' substances.
                                dbTable.AddValue("vehicleid", "NULL", False, False)

                            Else

                                dbTable.AddValue("vehicleid", Me.tblBlock.Item(4, i).Value.ToString, True, False)

                            End If

                            If oOptions.ContainsKey("HFG") AndAlso CType(oOptions("HFG"), Boolean) Then

                                oLogging.WriteLog(dbTable.Insert(dbTable.GetColumnString, dbTable.GetValueString, True), "-")

                            End If

                            sInsert = sInsert & dbTable.Insert(dbTable.GetColumnString, dbTable.GetValueString, False)

                        Else

                            ' An existing id is reused, so rows with identical combinations share
                            ' one tblTestsubst entry.
                            sError = sFields(0)

                        End If


                    Catch

                        ' Rethrown to the outer Catch, which appends the message to sInsert. That
                        ' stops the remaining rows and makes the save report failure.
                        Throw

                    End Try

                    dbTable.ClearValues()
                    dbTable.DataTableName = "tblBlocksubst"

                    ' The link row ties the new block id, the renumbered position and the
                    ' testsubst id together.
                    dbTable.AddValue("blockid", sNewBlockId, False, False)
                    dbTable.AddValue("[position]", Me.tblBlock.Item(0, i).Value.ToString, False, False)
                    dbTable.AddValue("testsubstid", sError, False, False)

                    If oOptions.ContainsKey("HFG") AndAlso CType(oOptions("HFG"), Boolean) Then

                        sLogBefore = ""
                        ' For HFG, the before-state is the link at the same position for
                        ' sBlockIdStore and the same testsubst id.
                        dbTable.SqlDataSet("SELECT * FROM tblBlocksubst WHERE blockid = " & sBlockIdStore & " AND [position] = " & Me.tblBlock.Item(0, i).Value.ToString & " AND testsubstid = " & sError)
                        dbTable.GetDataRow(sLogBefore, 0)
                        oLogging.WriteLog(dbTable.InsertUpdate("blockid, [position], testsubstid", dbTable.GetValueString, "1,2", "", True), sLogBefore)

                    End If

                    sInsert = sInsert & dbTable.InsertUpdate("blockid, [position], testsubstid", dbTable.GetValueString, "1,2", "", False)

                    sInsert = sInsert

                    ' Once sInsert holds any text, the link statement is built and appended again;
                    ' with HFG it is logged with "..." as the before-state.
                    If Not String.IsNullOrWhiteSpace(sInsert) Then

                        If oOptions.ContainsKey("HFG") AndAlso CType(oOptions("HFG"), Boolean) Then

                            oLogging.WriteLog(dbTable.InsertUpdate("blockid, [position], testsubstid", dbTable.GetValueString, "1,2", "", True), "...")

                        End If

                        sInsert = sInsert & dbTable.InsertUpdate("blockid, [position], testsubstid", dbTable.GetValueString, "1,2", "", False)

                    End If

                Next

            Catch ex As Exception

                sInsert = sInsert & ex.Message

            End Try

        End Using


        ' Success is judged only by sInsert being empty after all statements and any caught
        ' exception.
        If String.IsNullOrWhiteSpace(sInsert) Then

            MessageBox.Show(oLanguage.CT("Der neue Block") & " " & oLanguage.CT("steht ab sofort für Testungen zur Verfügung. Mit dem alten Block") & " " & oLanguage.CT("können noch laufende Ablesungen beendet werden. Auch in allen - historischen - Ausdrucken wird der alte Block verwendet."), oLanguage.CT("Testreihe gespeichert"))

            ' In Norvivex mode, lbBlock and lbDate are hidden after a successful save.
            If bNorvivex AndAlso Me.lbBlock.Visible Then

                Me.lbBlock.Visible = False
                Me.lbDate.Visible = False

            End If

            Return True

        Else

            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sInsert, oLanguage.CT("Datenbankfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False

        End If

    End Function

    ''' <summary>
    ''' Column 1 is edited through a ComboBox; the cast would throw for any other control.
    ''' AutoComplete searches the list items. Removing the handler before adding it keeps a single
    ''' subscription when the grid reuses the same editing control.
    ''' </summary>
    Private Sub tblBlock_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles tblBlock.EditingControlShowing

        If Me.tblBlock.CurrentCell.ColumnIndex = 1 Then

            Dim oCombo As ComboBox = CType(e.Control, ComboBox)
            oCombo.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            oCombo.AutoCompleteSource = AutoCompleteSource.ListItems
            RemoveHandler oCombo.SelectionChangeCommitted, New EventHandler(AddressOf selectedComboBox_SelectionChangeCommitted)
            AddHandler oCombo.SelectionChangeCommitted, New EventHandler(AddressOf selectedComboBox_SelectionChangeCommitted)

        End If

    End Sub

    ''' <summary>
    ''' Maps the selected list index, as a string key, to a substance id through dicSubstanceDef and
    ''' stores it in column 9. The id "-99" opens WadSubstanceNew while bLoadData is True. After a
    ''' selection there, the manufacturer resets to "0", column 9 gets the new id and NewSubstance
    ''' is called. On cancel, column 9 keeps "-99", which SaveData rejects.
    ''' </summary>
    Private Sub selectedComboBox_SelectionChangeCommitted(sender As Object, e As EventArgs)

        Dim oCombo As ComboBox

        oCombo = CType(sender, ComboBox)

        oCombo.EndUpdate()
        oCombo.Refresh()

        If oCombo.SelectedIndex >= 0 Then

            If Me.dicSubstanceDef.Item(oCombo.SelectedIndex.ToString) = "-99" Then


                Me.tblBlock.Item(9, Me.tblBlock.CurrentCell.RowIndex).Value = Me.dicSubstanceDef.Item(oCombo.SelectedIndex.ToString)

                bLoadData = True

                Using oNew As New WadSubstanceNew(tConnection, oOptions)

                    oNew.ShowDialog()

                    If Not String.IsNullOrWhiteSpace(oNew.SelectedSubstance) Then

                        Me.tblBlock.Item(5, Me.tblBlock.SelectedCells(0).RowIndex).Value = 0
                        Me.tblBlock.Item(7, Me.tblBlock.SelectedCells(0).RowIndex).Value = Me.dicDefManufacture.Item("0")
                        Me.tblBlock.Item(9, Me.tblBlock.SelectedCells(0).RowIndex).Value = oNew.SelectedSubstanceId
                        NewSubstance(oNew.SelectedSubstanceId)

                    End If

                End Using

                bLoadData = False

            Else

                Me.tblBlock.Item(9, Me.tblBlock.CurrentCell.RowIndex).Value = Me.dicSubstanceDef.Item(oCombo.SelectedIndex.ToString)

            End If

        End If

    End Sub


    ''' <summary>
    ''' Lets the user pick a block in WadBlockSelect. When the dialog returns no selection, the
    ''' block already shown in dfBlock is returned.
    ''' </summary>
    Private Function GetNextBlock() As String

        Using dia As New WadBlockSelect(tConnection, oOptions, bDkg)

            dia.ShowDialog()

            If Not String.IsNullOrWhiteSpace(dia.SelectedBlock) Then

                Return dia.SelectedBlock

            Else

                Return Me.dfBlock.Text

            End If

        End Using

    End Function

    ''' <summary>
    ''' Columns 11 and 12 act as up and down buttons that swap the values of columns 1 to 10 with
    ''' the row above or below. Column 0 (position) stays, so rows effectively move. Row 0 cannot go
    ''' up and the last row cannot go down. A Nothing value throws in ToString and leaves that
    ''' column unswapped. bRowChange is True only while this handler runs.
    ''' </summary>
    Private Sub tblBlock_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles tblBlock.CellClick

        Dim i As Integer

        bRowChange = True

        If e.ColumnIndex = 11 AndAlso e.RowIndex > 0 Then

            Me.tblBlock.EndEdit()

            'Exchange Ccontent
            For i = 1 To 10

                Try

                    Dim sSwap As String
                    sSwap = Me.tblBlock.Item(i, e.RowIndex).Value.ToString
                    Me.tblBlock.Item(i, e.RowIndex).Value = Me.tblBlock.Item(i, e.RowIndex - 1).Value
                    Me.tblBlock.Item(i, e.RowIndex - 1).Value = sSwap

                Catch

                End Try

            Next

            Me.tblBlock.Refresh()

        ElseIf e.ColumnIndex = 12 AndAlso e.RowIndex < Me.tblBlock.Rows.Count - 1 Then

            Me.tblBlock.EndEdit()

            'Exchange Ccontent
            For i = 1 To 10

                Try

                    Dim sSwap As String
                    sSwap = Me.tblBlock.Item(i, e.RowIndex).Value.ToString
                    Me.tblBlock.Item(i, e.RowIndex).Value = Me.tblBlock.Item(i, e.RowIndex + 1).Value
                    Me.tblBlock.Item(i, e.RowIndex + 1).Value = sSwap

                Catch

                End Try

            Next

            Me.tblBlock.Refresh()

        End If

        bRowChange = False

    End Sub

    ''' <summary>
    ''' Unless Functions.IsMono is True, the arrow images are drawn over the standard cell content
    ''' of columns 11 and 12. Each is a square of side Height-6, centred horizontally and 3 pixels
    ''' below the top. For a 100×30 cell the side is 24, so X = left + 50 - 12 = left + 38.
    ''' </summary>
    Private Sub tblBlock_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles tblBlock.CellPainting

        If e.RowIndex > -1 AndAlso e.ColumnIndex = 11 Then

            If Functions.IsMono = False Then

                e.Handled = True

                e.Paint(e.CellBounds, DataGridViewPaintParts.All)

                Dim oResourceManager As System.Resources.ResourceManager
                ' The resource base name is the assembly's simple name with spaces replaced by
                ' underscores plus ".Bitmaps", and it must match the embedded resource.
                oResourceManager = New System.Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly().FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType().Assembly)

                Using oImage As System.Drawing.Image = CType(oResourceManager.GetObject("Up32x32"), System.Drawing.Image)
                    e.Graphics.DrawImage(oImage, New System.Drawing.Rectangle(CInt(e.CellBounds.X + e.CellBounds.Width / 2 - (e.CellBounds.Height - 6) / 2), e.CellBounds.Y + 3, e.CellBounds.Height - 6, e.CellBounds.Height - 6))
                End Using

            End If

        ElseIf e.RowIndex > -1 AndAlso e.ColumnIndex = 12 AndAlso Functions.IsMono = False Then

            e.Handled = True

            e.Paint(e.CellBounds, DataGridViewPaintParts.All)

            Dim oResourceManager As System.Resources.ResourceManager
            oResourceManager = New System.Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly().FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType().Assembly)

            Using oImage As System.Drawing.Image = CType(oResourceManager.GetObject("Down32x32"), System.Drawing.Image)
                e.Graphics.DrawImage(oImage, New System.Drawing.Rectangle(CInt(e.CellBounds.X + e.CellBounds.Width / 2 - (e.CellBounds.Height - 6) / 2), e.CellBounds.Y + 3, e.CellBounds.Height - 6, e.CellBounds.Height - 6))
            End Using

        End If

    End Sub

End Class
