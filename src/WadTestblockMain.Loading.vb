' Loads and edits one patch-test block of the current case: the grid of substance positions, the
' block list, the test type, the contact and the test date. Keyboard shortcuts are routed to grid
' actions. The lookup loaders fill paired id-to-text and text-to-code dictionaries that later
' steps use to move between stored ids and displayed text. Choosing a block reloads the allowed
' date range, then the block header, then the grid rows, and the timer reloads only the rows.
' PopulateBlockData rebuilds the grid columns on each call, so the column indexes 0 to 7 used by
' the key handling depend on the order it adds them. The vehicle lookup has to be filled before
' rows load, or the vehicle column shows blank cells and offers no choices.
Partial Public Class WadTestblockMain
    Inherits System.Windows.Forms.UserControl

    ' Colors definition

    'Defintions for language sensitvie lists

    ' Substance selection

    ' Selection form

    ' Decision between norvivex and ivdk

    ' Additional variables

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Returning True marks a key as handled, so neither the grid nor the form processes it
        ' again. A listed key returns True even when its action was skipped, for example F9 while
        ' the search button is disabled. Unlisted keys go to the base class.
        Select Case keyData

            ' Search testsubstance
            Case Keys.F3

                ' F3 acts on the column of the first selected cell. Any error, such as an empty
                ' selection, is swallowed by the empty Catch.
                Try

                    ' Column 1 holds the substance name. A confirmed selection writes columns 1 to
                    ' 5 of the row: name, hidden concentration id, concentration text, hidden
                    ' vehicle id and vehicle short name.
                    If tblBlock.SelectedCells(0).ColumnIndex = 1 Then

                        If pbTestSubstances.Enabled = True Then
                            Try

                                ' A new dialog opens only when none is visible, so pressing F3
                                ' again does not stack dialogs.
                                If frmSubstanceSelect Is Nothing OrElse frmSubstanceSelect.Visible = False Then

                                    ' EndEdit commits the text typed so far, so the search below
                                    ' starts from what the user entered.
                                    tblBlock.EndEdit()

                                    ' The previous dialog stays in the field after closing so that
                                    ' its results can be read, so it is disposed only here, just
                                    ' before it is replaced.
                                    If frmSubstanceSelect IsNot Nothing Then
                                        frmSubstanceSelect.Dispose()
                                    End If

                                    frmSubstanceSelect = New WadTestSubstanceSelect(tConnection, oOptions, True)

                                    Try
                                        ' An empty cell has a Value of Nothing, so ToString throws
                                        ' here. The inner Catch then opens the dialog without a
                                        ' search.
                                        If Not String.IsNullOrWhiteSpace(tblBlock.Item(1, tblBlock.SelectedCells(0).RowIndex).Value.ToString) Then
                                            frmSubstanceSelect.Search(tblBlock.Item(1, tblBlock.SelectedCells(0).RowIndex).Value.ToString)
                                        Else
                                            frmSubstanceSelect.Search("")
                                        End If
                                    Catch
                                    End Try

                                    frmSubstanceSelect.ShowDialog()

                                    ' An empty SelectedSubstance means the dialog was closed
                                    ' without a choice, and the row stays unchanged.
                                    If Not String.IsNullOrWhiteSpace(frmSubstanceSelect.SelectedSubstance) Then
                                        tblBlock.Item(1, tblBlock.SelectedCells(0).RowIndex).Value = frmSubstanceSelect.SelectedSubstance
                                        tblBlock.Item(2, tblBlock.SelectedCells(0).RowIndex).Value = frmSubstanceSelect.SelectedConcentrationId
                                        tblBlock.Item(3, tblBlock.SelectedCells(0).RowIndex).Value = frmSubstanceSelect.SelectedConcentration
                                        tblBlock.Item(4, tblBlock.SelectedCells(0).RowIndex).Value = frmSubstanceSelect.SelectedVehicleId
                                        ' The short name comes from dicDefVehicle, filled by
                                        ' PopulateVehicle. An id missing there throws, and the
                                        ' outer Catch ends the step with columns 1 to 4 already
                                        ' written.
                                        If String.IsNullOrWhiteSpace(frmSubstanceSelect.SelectedVehicleId) Then
                                            tblBlock.Item(5, tblBlock.SelectedCells(0).RowIndex).Value = ""
                                        Else
                                            tblBlock.Item(5, tblBlock.SelectedCells(0).RowIndex).Value = dicDefVehicle.Item(frmSubstanceSelect.SelectedVehicleId)
                                        End If
                                        ' RefreshEdit makes the active editing control show the
                                        ' values just written.
                                        tblBlock.RefreshEdit()

                                    End If

                                End If

                            Catch
                            End Try
                        End If

                    ElseIf tblBlock.SelectedCells(0).ColumnIndex = 5 Then

                        ' The vehicle picker is recreated on each F3 press in column 5. Only the
                        ' display text in column 5 is set, and the hidden vehicle id in column 4
                        ' keeps its old value.
                        If frmSelection IsNot Nothing Then
                            frmSelection.Dispose()
                        End If

                        frmSelection = New WadSelection(tConnection, oOptions, "")

                        ' Display the form
                        frmSelection.ShowDialog()

                        If Not String.IsNullOrWhiteSpace(frmSelection.Selected) Then
                            tblBlock.Item(5, tblBlock.SelectedCells(0).RowIndex).Value = frmSelection.Selected
                            tblBlock.RefreshEdit()

                        End If

                    End If

                Catch
                End Try

                ' Search substances
            Case Keys.F9
                ' F9 and F5 to F8 act only while the matching toolbar button is enabled.
                ' PopulateBlockData disables insert and delete once a row has readings.
                If pbTestSubstances.Enabled = True Then
                    SearchTestSubstances()
                End If

            Case Keys.F5
                If pbInsertRow.Enabled = True Then
                    InsertRow()
                End If

            Case Keys.F6

                If pbAddRow.Enabled = True Then
                    AddRow()
                End If

            Case Keys.F7
                If pbCopyRow.Enabled = True Then
                    CopyRow()
                End If

            Case Keys.F8
                If pbDeleteRow.Enabled = True Then
                    DeleteRow()
                End If

            ' Home saves only when the "Home" option is true, and the Save event is raised only
            ' when SaveData reports success. A missing or non-boolean option throws, and the key
            ' then gets the default handling.
            Case Keys.Home
                Try
                    If CBool(oOptions.Item("Home")) Then
                        If (SaveData()) Then
                            RaiseEvent Save(Me, New EventArgs)
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If CBool(oOptions.Item("Ende")) Then
                        ' The confirmation defaults to the second button, No, so pressing Enter in
                        ' the box does not discard the data.
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                            RaiseEvent Cancel(Me, New EventArgs)
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            ' With "TabReturn" set, Enter is turned into a Tab press and moves to the next control
            ' or cell instead of doing its default action.
            Case Keys.Enter
                Try
                    If CBool(oOptions.Item("TabReturn")) Then
                        SendKeys.Send("{TAB}")

                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Given no block, this lists every block of the case in coBlock. Given a block number, it
    ''' loads that block's header into the fields. It returns True only when the query found rows;
    ''' otherwise it prepares the next new block and returns False.
    ''' </summary>
    Private Function PopulateBlockMain(Optional ByVal sBlock As String = "") As Boolean

        coBlock.Enabled = True

        Using conData As New cynedex.Database(tConnection, "tblPatBlock")

            If Not String.IsNullOrWhiteSpace(sCase) Then

                Dim sSql As String = "SELECT blocknr, blockname, testartid, contactid, datepatchtest, tblPatBlock.blockid FROM tblPatBlock LEFT JOIN tblPatchTest " & _
                                     "ON (tblPatBlock.fallid = tblPatchTest.fallid AND tblPatBlock.blockid = tblPatchTest.blockid) " & _
                                     "WHERE tblPatBlock.fallid = " & sCase & " "

                ' A non-numeric block adds a condition that is never true, so no row matches and
                ' the empty-result branch runs.
                If Not String.IsNullOrWhiteSpace(sBlock) Then
                    ' select the block and make sure that the date exists
                    If sBlock.Trim().All(AddressOf Char.IsDigit) Then
                        ' A block is loaded here only if it has a test date. A block without one
                        ' is handled like a missing block.
                        sSql &= "AND blocknr = " & sBlock & " AND datepatchtest IS NOT NULL "
                    Else
                        sSql &= "AND 1 = 0 "
                    End If
                End If

                sSql &= "ORDER BY blocknr "

                ' An empty string from SqlDataSet is treated as success.
                If conData.SqlDataSet(sSql) = "" AndAlso conData.DataRowCount > 0 Then

                    Dim sBlockNr() As String = Nothing
                    Dim sBlockName() As String = Nothing

                    If String.IsNullOrWhiteSpace(sBlock) Then

                        coBlock.Items.Clear()

                        ' Column 1 holds the names and column 0 the numbers. Block 2 named
                        ' "Standard" becomes "2 Standard", and GetBlockNumber turns that back into
                        ' "2".
                        conData.GetDataColumn(sBlockName, 1)
                        conData.GetDataColumn(sBlockNr, 0)

                        Dim t As Integer
                        For t = 0 To sBlockNr.Length - 1
                            ' coBlock_SelectedIndexChanged reads the text up to the first space
                            ' as the block number. A text without a space that is shorter than
                            ' three characters throws there.
                            sBlockName(t) = sBlockNr(t) & " " & sBlockName(t)
                        Next

                        coBlock.Items.AddRange(sBlockName)
                        coBlock.Text = coBlock.Items(0).ToString

                        ' take the first item
                        Try
                            ' In this branch sActualBlockId holds the first block number (column
                            ' 0). The single-block branch stores the blockid (column 5) instead.
                            sActualBlockId = sBlockNr(0)
                        Catch
                        End Try

                    Else
                        ' The row fields are: 0 blocknr, 1 blockname, 2 testartid, 3 contactid, 4
                        ' datepatchtest, 5 blockid.
                        conData.GetDataRow(sBlockNr, 0)

                        dfBlock.Text = sBlockNr(0)
                        dfBlockdef.Text = sBlockNr(1)

                        ' The picker range is widened to include the stored date before Value is
                        ' set, because a value outside MinDate..MaxDate makes the assignment
                        ' throw. The message caption shows the range as it was before widening.
                        If DateAndTime.String2Date(sBlockNr(4)) > dtpDate.MaxDate Then
                            MessageBox.Show(oLanguage.CT("Testdatum") & " " & sBlockNr(4) & " " & oLanguage.CT("außerhalb des erlaubten Datumbereichs!"), dtpDate.MinDate.ToShortDateString & " - " & dtpDate.MaxDate.ToShortDateString)
                            dtpDate.MaxDate = DateAndTime.String2Date(sBlockNr(4))
                        End If

                        If DateAndTime.String2Date(sBlockNr(4)) < dtpDate.MinDate Then
                            MessageBox.Show(oLanguage.CT("Testdatum") & " " & sBlockNr(4) & " " & oLanguage.CT("außerhalb des erlaubten Datumbereichs!"), dtpDate.MinDate.ToShortDateString & " - " & dtpDate.MaxDate.ToShortDateString)
                            dtpDate.MinDate = DateAndTime.String2Date(sBlockNr(4))
                        End If

                        dtpDate.Value = DateAndTime.String2Date(sBlockNr(4))

                        ' Save blockid
                        sActualBlockId = sBlockNr(5)

                        ' necessary to be robust against unknown codes
                        Try
                            ' These lookups use the dictionaries from PopulateTestArt and
                            ' PopulateContact. An unknown id throws, is caught, and leaves the
                            ' previous text.
                            coTestart.Text = dicTestartDef(sBlockNr(2))
                        Catch
                        End Try

                        Try
                            coContact.Text = dicContactDef(sBlockNr(3))
                        Catch
                        End Try

                        Try
                            coContactNumber.Text = sBlockNr(3)
                        Catch
                        End Try

                    End If
                    Return True

                Else
                    ' With no blocks, or no match, the list and the id are cleared so that the
                    ' code below starts a new block.
                    coBlock.Items.Clear()

                    sActualBlockId = ""

                End If

            End If

        End Using

        ' This runs when nothing was found. If sCase is empty the query is skipped, and a
        ' previously set sActualBlockId is kept.
        If String.IsNullOrWhiteSpace(sActualBlockId) Then
            sActualBlockId = GetNextBlock()

            dfBlock.Text = sActualBlockId
            PopulateBlockData(sActualBlockId)


        End If

        ' These fields are reset on every path that reaches here. The contact defaults to the
        ' first code in coContactNumber, which is the lowest catvalue by the query's ORDER BY.
        coBlock.Text = ""
        coTestart.Text = ""
        dfBlockdef.Text = ""

        If coContactNumber.Items.Count > 0 Then
            coContactNumber.Text = coContactNumber.Items(0).ToString
            coContact.Text = dicContactDef(coContactNumber.Text)
        End If

        Return False

    End Function

    ''' <summary>
    ''' Reads the consultation date from the case table chosen by bNorvivex and limits the test date
    ''' to a window around it. With an "ErrorDate" of 3 and consultation day D, MinDate becomes D-3
    ''' and MaxDate D+180. Without a case row the same window is built around today.
    ''' </summary>
    Private Function PopulateDateOfConsultation() As Boolean

        ' Get Date of consultation
        Dim sSql As String

        If bNorvivex Then
            sSql = "SELECT dateconsultation FROM tblCaseNorvivex WHERE fallid = " & sCase
        Else
            sSql = "SELECT dateconsultation FROM tblCaseALDATRA WHERE fallid = " & sCase
        End If

        Dim dtConsultation As Date

        Using conData As New cynedex.Database(tConnection, "tblCaseALDATRA")

            If conData.SqlDataSet(sSql) = "" AndAlso conData.DataRowCount > 0 Then

                Dim sOutput() As String = Nothing
                conData.GetDataRow(sOutput, 0)

                ' use last dateconsultantion
                Try
                    ' A date that cannot be parsed falls back to the current time.
                    dtConsultation = DateAndTime.String2Date(sOutput(0))
                Catch
                    dtConsultation = DateTime.Now
                End Try

                Try

                    ' Starting time for the patchtest
                    Dim nDayOffset As Integer = 0
                    If oOptions.ContainsKey("ErrorDate") Then
                        nDayOffset = Convert.ToInt32(oOptions.Item("ErrorDate")) * -1
                    End If

                    ' Each limit is assigned in its own Try, so a rejected assignment leaves that
                    ' limit at its previous value while the other is still set.
                    dtpDate.MinDate = dtConsultation.AddDays(nDayOffset)
                Catch
                End Try

                Try
                    dtpDate.MaxDate = dtConsultation.AddDays(180)
                Catch
                End Try

                ' When the consultation lies more than 181 days back, today is past MaxDate, so
                ' the picker starts at the consultation date.
                If dtConsultation.AddDays(181) < Now Then
                    dtpDate.Value = dtConsultation
                End If

                ' The "ExamdateAsTestdate" option always moves the value to the consultation date,
                ' overriding the step above.
                If oOptions.ContainsKey("ExamdateAsTestdate") AndAlso CBool(oOptions.Item("ExamdateAsTestdate")) Then
                    dtpDate.Value = dtConsultation
                End If

                ' True means a stored consultation date was found. False means the window is based
                ' on today.
                Return True

            Else

                dtConsultation = DateTime.Now

                Try
                    ' Starting time for the patchtest
                    Dim nDayOffset As Integer = 0
                    If oOptions.ContainsKey("ErrorDate") Then
                        nDayOffset = Convert.ToInt32(oOptions.Item("ErrorDate")) * -1
                    End If

                    dtpDate.MinDate = dtConsultation.AddDays(nDayOffset)
                Catch
                End Try

                Try
                    dtpDate.MaxDate = dtConsultation.AddDays(180)
                Catch
                End Try

                If oOptions.ContainsKey("ExamdateAsTestdate") AndAlso CBool(oOptions.Item("ExamdateAsTestdate")) Then
                    dtpDate.Value = dtConsultation
                End If

            End If

        End Using

        Return False


    End Function
    ''' <summary>
    ''' Fills the test-type combo in query order, plus dicTestartDef (id to text) and dicDefTestart
    ''' (text to id) for the current language. A repeated id or text makes Dictionary.Add throw and
    ''' leaves the dictionaries partly filled.
    ''' </summary>
    Private Function PopulateTestArt() As Boolean

        Dim sSql As String = "SELECT testartid, testart_def FROM tblTestartCat WHERE tblTestartCat.LangID = " & sLanguageId & " "

        ' Open connection
        Using conData As New cynedex.Database(tConnection, "tblTestartCat")

            ' With no rows, or a failed query, the previous items and dictionaries are kept and
            ' False is returned.
            If String.IsNullOrWhiteSpace(conData.SqlDataSet(sSql)) AndAlso conData.DataRowCount > 0 Then

                dicTestartDef.Clear()
                dicDefTestart.Clear()

                Dim sOutput() As String = Nothing

                coTestart.Items.Clear()
                ' sOutput is reused: first as the whole text column for the combo, then as each
                ' row in the loop.
                conData.GetDataColumn(sOutput, 1)
                coTestart.Items.AddRange(sOutput)

                For i As Integer = 0 To conData.DataRowCount - 1

                    conData.GetDataRow(sOutput, i)

                    ' Copy to dictionaries
                    dicTestartDef.Add(sOutput(0), sOutput(1))
                    dicDefTestart.Add(sOutput(1), sOutput(0))

                Next

                Return True
            End If

        End Using

        Return False

    End Function

    ''' <summary>
    ''' Fills two parallel combos, texts in coContact and codes in coContactNumber, and the
    ''' dictionaries between them.
    ''' </summary>
    Private Function PopulateContact() As Boolean

        Dim sSql As String = "SELECT catvalue, cattext FROM tblSelectionCat WHERE catid = 11 AND LangID = " & sLanguageId & " ORDER BY catvalue "

        ' Open connection
        Using conData As New cynedex.Database(tConnection, "tblSelectionCat")

            If String.IsNullOrWhiteSpace(conData.SqlDataSet(sSql)) AndAlso conData.DataRowCount > 0 Then

                dicContactDef.Clear()
                dicDefContact.Clear()

                Dim sOutput() As String = Nothing

                coContact.Items.Clear()
                conData.GetDataColumn(sOutput, 1)
                coContact.Items.AddRange(sOutput)
                ' The first text is chosen before sorting. Sorted then orders coContact
                ' alphabetically while coContactNumber stays in code order, so the two combos'
                ' indexes do not match and code moves between them through the dictionaries.
                coContact.Text = coContact.Items(0).ToString

                coContactNumber.Items.Clear()
                conData.GetDataColumn(sOutput, 0)
                coContactNumber.Items.AddRange(sOutput)

                For i As Integer = 0 To conData.DataRowCount - 1

                    conData.GetDataRow(sOutput, i)

                    ' Copy to dictionaries
                    dicContactDef.Add(sOutput(0), sOutput(1))
                    dicDefContact.Add(sOutput(1), sOutput(0))

                Next

                coContact.Sorted = True

                Return True
            End If

        End Using

        Return False


    End Function

    ''' <summary>
    ''' asVehicle gets the short names (column 2) for the grid's vehicle combo. dicVehicleDef maps
    ''' short name to id and dicDefVehicle maps id to short name; the long text in column 1 is not
    ''' stored.
    ''' </summary>
    Private Function PopulateVehicle() As Boolean

        Dim sSql As String = "SELECT vehicleid, vehicle_def, vehicle_short FROM tblVehicleCat WHERE LangID = " & sLanguageId & " ORDER BY vehicle_short "

        ' Open connection
        Using conData As New cynedex.Database(tConnection, "tblVehicleCat")

            If String.IsNullOrWhiteSpace(conData.SqlDataSet(sSql)) AndAlso conData.DataRowCount > 0 Then

                dicVehicleDef.Clear()
                dicDefVehicle.Clear()

                Dim sOutput() As String = Nothing

                ' Fill short names
                conData.GetDataColumn(asVehicle, 2)


                For i As Integer = 0 To conData.DataRowCount - 1

                    conData.GetDataRow(sOutput, i)

                    ' Copy to dictionaries
                    dicVehicleDef.Add(sOutput(2), sOutput(0))
                    dicDefVehicle.Add(sOutput(0), sOutput(2))

                Next

                Return True
            End If

        End Using

        Return False


    End Function

    ''' <summary>
    ''' Rebuilds the grid's columns and loads the positions of one block of sCase. bLoadData is True
    ''' while loading and is cleared before each return. Rows with readings are locked, and their
    ''' positions are recorded in dicRowsWithReadings.
    ''' </summary>
    Private Function PopulateBlockData(ByVal sBlock As String) As Boolean

        bLoadData = True

        dicRowsWithReadings.Clear()
        ' -1 means no row is locked. Otherwise it ends as the position of the last locked row,
        ' which is the highest one, since rows come ordered by position.
        nMaxRowBlocked = -1

        ' A non-numeric block number loads nothing and leaves the grid as it was.
        If sBlock IsNot Nothing AndAlso Not sBlock.Trim().All(AddressOf Char.IsDigit) Then
            bLoadData = False
            bAddRow = False
            Return False
        End If

        ' Query patchtestdata
        Dim sSql As String = "SELECT [position], esubst_name, concentration, '' AS concentration2, vehicleid FROM tblPatBlock LEFT JOIN tblPatblocksubst ON (tblPatBlock.blockid = tblPatblocksubst.blockid) "
        sSql &= "WHERE tblPatBlock.fallid = " & sCase & " AND tblPatBlock.blocknr = " & sBlock & " ORDER BY [position]"

        Using conData As New cynedex.Database(tConnection, "tblPatBlock")

            If String.IsNullOrWhiteSpace(conData.SqlDataSet(sSql)) Then

                ' If clearing fails, pending window messages are processed with DoEvents and the
                ' clear is tried once more. A second failure is ignored.
                Try
                    tblBlock.Columns.Clear()
                Catch
                    Try
                        Application.DoEvents()
                        tblBlock.Columns.Clear()
                    Catch
                    End Try
                End Try

                ' The add order fixes the indexes: 0 position, 1 substance, 2 concentration id, 3
                ' concentration text, 4 vehicle id, 5 vehicle combo, 6 up, 7 down. ProcessCmdKey
                ' and the settings below rely on these numbers.
                Using oColumn As New DataGridViewTextBoxColumn()
                    oColumn.Name = "[position]"
                    tblBlock.Columns.Add(oColumn)
                End Using

                Using oColumn As New DataGridViewTextBoxColumn()
                    ' MaxInputLength limits a typed substance name to 80 characters.
                    oColumn.MaxInputLength = 80
                    oColumn.Name = "esubst_name"
                    tblBlock.Columns.Add(oColumn)
                End Using

                Using oColumn As New DataGridViewTextBoxColumn()
                    oColumn.Name = "concentration"
                    tblBlock.Columns.Add(oColumn)
                End Using

                Using oColumn As New DataGridViewTextBoxColumn()
                    oColumn.Name = "concentration2"
                    tblBlock.Columns.Add(oColumn)
                End Using

                Using oColumn As New DataGridViewTextBoxColumn()
                    oColumn.Name = "vehicleid"
                    tblBlock.Columns.Add(oColumn)
                End Using

                Using oColumn As New DataGridViewComboBoxColumn()
                    oColumn.HeaderText = oLanguage.CT("Vehikel (F3)")
                    oColumn.Name = "vehicle"
                    oColumn.FlatStyle = FlatStyle.Flat
                    oColumn.DisplayIndex = 5

                    ' Lade die Werte in die Kombobox
                    Try
                        ' asVehicle is Nothing until PopulateVehicle has filled it. AddRange then
                        ' throws, and the column is added without choices.
                        oColumn.Items.AddRange(asVehicle)
                    Catch
                    End Try

                    tblBlock.Columns.Add(oColumn)
                End Using

                Using oColumn As New DataGridViewButtonColumn()
                    oColumn.HeaderText = ""
                    oColumn.Text = "∧"
                    oColumn.Name = "up"
                    oColumn.ReadOnly = False
                    tblBlock.Columns.Add(oColumn)
                End Using

                Using oColumn As New DataGridViewButtonColumn()
                    oColumn.HeaderText = ""
                    oColumn.Text = "∨"
                    oColumn.Name = "down"
                    oColumn.ReadOnly = False
                    tblBlock.Columns.Add(oColumn)
                End Using

                tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

                tblBlock.Columns(0).HeaderText = oLanguage.CT("Position")
                tblBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(0).ReadOnly = True


                tblBlock.Columns(1).HeaderText = oLanguage.CT("Substanz (F3 = Auswahl, F9 = Testsubstanz suchen)")
                tblBlock.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


                tblBlock.Columns(3).HeaderText = oLanguage.CT("Konzentration")
                tblBlock.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                tblBlock.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                ' Columns 2 and 4 hold stored ids. The user sees the concentration text in column
                ' 3 and the vehicle short name in column 5.
                tblBlock.Columns(2).Visible = False
                tblBlock.Columns(4).Visible = False

                tblBlock.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                tblBlock.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                tblBlock.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                tblBlock.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
                tblBlock.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
                tblBlock.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
                tblBlock.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
                tblBlock.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable

                tblBlock.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                tblBlock.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                tblBlock.ClearSelection()
                tblBlock.Refresh()

                Dim sOutput() As String = Nothing

                ' Each result row becomes a grid row with eight cells in column order. The two
                ' button cells start empty, and GetConcentration derives the shown concentration
                ' from the stored value.
                For i As Integer = 0 To conData.DataRowCount - 1

                    conData.GetDataRow(sOutput, i)

                    Using oRow As New DataGridViewRow

                        ' Translate vehicleid to vehicle displaytext
                        If dicDefVehicle.ContainsKey(sOutput(4)) Then
                            ' A vehicle id missing from dicDefVehicle keeps the id in hidden
                            ' column 4 but shows a blank vehicle.
                            oRow.CreateCells(tblBlock, sOutput(0), sOutput(1), sOutput(2), WadFunctions.GetConcentration(sOutput(2), ""), sOutput(4), dicDefVehicle(sOutput(4)), "", "")
                        Else
                            oRow.CreateCells(tblBlock, sOutput(0), sOutput(1), sOutput(2), WadFunctions.GetConcentration(sOutput(2), ""), sOutput(4), "", "", "")
                        End If


                        ' Check if readings have to be entered
                        If IsReactionReading(sCase, sBlock, sOutput(0)) Then

                            ' lock the row
                            lbDisable.Visible = True
                            oRow.Cells(1).ReadOnly = True
                            oRow.Cells(1).Style.ForeColor = Color.Red
                            dicRowsWithReadings.Add(sOutput(0), sOutput(0))
                            ' CType converts the position text to an Integer, so a non-numeric
                            ' position throws here.
                            nMaxRowBlocked = CType(sOutput(0), Integer)

                            ' Disable row manipulation
                            pbInsertRow.Enabled = False
                            pbDeleteRow.Enabled = False

                            ' Disable test art
                            lbTestart.Enabled = False
                            coTestart.Enabled = False

                            ' Disable contact
                            lbContact.Enabled = False
                            coContact.Enabled = False
                            coContactNumber.Enabled = False
                        End If

                        tblBlock.Rows.Add(oRow)

                    End Using

                Next

                bLoadData = False

                Return True
            End If

        End Using

        ' When the query fails, the grid keeps its previous columns and rows, and bAddRow is
        ' cleared.
        bLoadData = False

        bAddRow = False

        Return False

    End Function

    ''' <summary>
    ''' The date window is loaded first. PopulateBlockMain can then widen it to fit the block's
    ''' stored test date before setting the value, and the grid rows load last.
    ''' </summary>
    Private Sub coBlock_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coBlock.SelectedIndexChanged

        PopulateDateOfConsultation()

        ' GetBlockNumber throws on a text without a space shorter than three characters. This
        ' call is not guarded, unlike the one below.
        PopulateBlockMain(GetBlockNumber(coBlock.Text))

        Try
            PopulateBlockData(GetBlockNumber(coBlock.Text))
        Catch
        End Try

        ' bFirst stays True only until the first block selection has run.
        If bFirst Then
            bFirst = False
        End If


    End Sub

    ''' <summary>
    ''' Returns the text before the first space: "12 Standard" gives "12". With no space, or a space
    ''' at index 0, it returns the first three characters: "123456" gives "123" and " 12" gives "
    ''' 12".
    ''' </summary>
    Private Function GetBlockNumber(ByVal sText As String) As String
        Dim nSpace As Integer = sText.IndexOf(" "c)
        If nSpace > 0 Then
            Return sText.Substring(0, nSpace)
        End If
        Return sText.Substring(0, 3)
    End Function

    Private Sub dtUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtUpdate.Tick

        ' The timer is stopped before reloading, so each start gives only one reload of the rows.
        dtUpdate.Stop()
        dtUpdate.Enabled = False

        PopulateBlockData(GetBlockNumber(coBlock.Text))

    End Sub


    ' Abgang

    ' Save


End Class
