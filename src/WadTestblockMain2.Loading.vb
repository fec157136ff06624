' Edits one test block through a block-number combo, a row grid and lookup dictionaries filled
' from database catalog tables. Each Populate function runs one query through Database, refills a
' combo or string array, and rebuilds a pair of forward and reverse dictionaries in the class
' fields. PopulateBlockMain reads dicTestartDef and dicContactDef to show a block's test type and
' contact, so PopulateTestArt and PopulateContact must run first for those lookups to hit;
' otherwise it falls back to each combo's first item. Saving goes through SaveData, reloads the
' saved block and may start an export. ProcessCmdKey turns function keys into the same row actions
' as the buttons.
Partial Public Class WadTestblockMain2
  Inherits UserControl
  'rem -----------------------------------------------------
  'rem oLanguage
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem tConnection
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem oOptions
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem sLanguageId
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicBlockNr
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicTestartDef
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicDefTestart
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicContactDef
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicDefContact
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicVehicleDef
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicDefVehicle
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicManufactureDef
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicDefManufacture
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicSubstanceDef
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicSubstanceDefMain
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem dicDefSubstance
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem asVehicle
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem asManufacture
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem asSubstances
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem sBlockIdStore
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem sActualBlockId
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem bLoadData
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem frmSelection
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem bDkg
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem bAddRow
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem bNorvivex
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem Begin of Eventsystem
  'rem -----------------------------------------------------
  'rem Save
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem Cancel
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  'rem End of Eventsystem
  'rem -----------------------------------------------------
  'rem -----------------------------------------------------
  Private Sub pbSaveBlock_Click(sender As Object, e As EventArgs) Handles pbSaveBlock.Click
    Dim iColumn As Integer
    Dim bKisBaseExport As Boolean
    ' Nothing below runs unless SaveData reports success, so a failed save leaves the grid, the
    ' block header and any export untouched.
    If SaveData() Then
    Else
      Exit Sub
    End If
    ' Passing the block number puts PopulateBlockMain in single-block mode, which refreshes
    ' dfBlockdef, the test type, the contact and sBlockIdStore from the stored row.
    PopulateBlockMain(dfBlock.Text)
    ' Paints every column of the current row with the system highlight colours so the row just
    ' saved stays marked after the reload.
    For iColumn = 0 To tblBlock.ColumnCount - 1
      tblBlock(iColumn, tblBlock.CurrentCell.RowIndex).Style.BackColor = SystemColors.Highlight
      tblBlock(iColumn, tblBlock.CurrentCell.RowIndex).Style.ForeColor = SystemColors.HighlightText
    Next
    If oOptions.ContainsKey("KisBase") Then
      ' The option value goes through Convert.ToInt32 and then to Boolean, so "1" turns the export
      ' on and "0" turns it off; a missing key skips the export entirely.
      bKisBaseExport = Convert.ToInt32(oOptions.Item("KisBase"))
      If bKisBaseExport Then
        Dim cExp As New WadImportExport
        ' Runs after each successful save, with automatic file-type selection and an empty string
        ' argument, passing the bNorvivex flag through unchanged.
        cExp.BaseExport(tConnection, oOptions, WadImportExport.eFileTyp.AUTO, "", bNorvivex)
      End If
    End If
  End Sub
  'rem -----------------------------------------------------
  Private Sub pbInsertRow_Click(sender As Object, e As EventArgs) Handles pbInsertRow.Click
    InsertRow()
  End Sub
  'rem -----------------------------------------------------
  Private Sub pbAddRow_Click(sender As Object, e As EventArgs) Handles pbAddRow.Click
    AddRow()
  End Sub
  'rem -----------------------------------------------------
  Private Sub pbCopyRow_Click(sender As Object, e As EventArgs) Handles pbCopyRow.Click
    CopyRow()
  End Sub
  'rem -----------------------------------------------------
  Private Sub pbDeleteRow_Click(sender As Object, e As EventArgs) Handles pbDeleteRow.Click
    DeleteRow()
  End Sub
  'rem -----------------------------------------------------
  Private Sub pbNewBlock_Click(sender As Object, e As EventArgs) Handles pbNewBlock.Click
    NewBlock(False)
  End Sub
  'rem -----------------------------------------------------
  Private Sub pbBlockCopy_Click(sender As Object, e As EventArgs) Handles pbBlockCopy.Click
    NewBlock(True)
  End Sub
  'rem -----------------------------------------------------
  Private Sub pbBlockExport_Click(sender As Object, e As EventArgs) Handles pbBlockExport.Click
    PrintBlock()
  End Sub
  'rem -----------------------------------------------------
  Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
    ' Each handled key returns True so the control consumes it. Keys this method does not handle,
    ' and handled keys whose option is off or unreadable, go to MyBase.ProcessCmdKey.
    Select Case keyData
      Case Keys.F3
        ' "AndAlso" converts dfBlock.Text only when cbDkgCopy is checked, so it must then parse
        ' as an integer. When the box is checked and the block is below 400, the key is
        ' swallowed without any action.
        If cbDkgCopy.Checked AndAlso Convert.ToInt32(dfBlock.Text) < 400 Then
        Else
          ' With no cell selected, the message appears only when bAddRow is False; when bAddRow is
          ' True the key is consumed silently.
          If tblBlock.SelectedCells.Count = 0 And bAddRow = False Then
            MessageBox.Show(oLanguage.CT("Bitte wählen Sie bitte zuerst eine Zeile aus!"),
                            oLanguage.CT("Testsubstanz suchen"))
          ElseIf tblBlock.SelectedCells.Count = 0 Then
          ElseIf tblBlock.SelectedCells(0).ColumnIndex = 1 Then
            ' bLoadData stays True while the substance dialog runs and the row cells are written,
            ' and it is reset afterwards.
            bLoadData = True
            Using frmNewSubstance As New WadSubstanceNew(tConnection, oOptions)
              frmNewSubstance.ShowDialog()
              If String.IsNullOrWhiteSpace(frmNewSubstance.SelectedSubstance) Then
              Else
                ' A chosen substance resets the row: column 5 becomes 0, column 7 gets the
                ' manufacturer short name stored under id "0" by PopulateManufacture, column 9
                ' gets the new id, and NewSubstance then receives that id.
                tblBlock.Item(5, tblBlock.SelectedCells(0).RowIndex).Value = 0
                tblBlock.Item(7, tblBlock.SelectedCells(0).RowIndex).Value = dicDefManufacture("0")
                tblBlock.Item(9, tblBlock.SelectedCells(0).RowIndex).Value = frmNewSubstance.SelectedSubstanceId
                NewSubstance(frmNewSubstance.SelectedSubstanceId)
              End If
            End Using
            bLoadData = False
          ElseIf tblBlock.SelectedCells(0).ColumnIndex = 6 Then
            ' frmSelection is kept in a field after its dialog closes and is disposed only here,
            ' just before the next F3 replaces it.
            If frmSelection IsNot Nothing Then frmSelection.Dispose()
            frmSelection = New WadSelection(tConnection, oOptions, "")
            frmSelection.ShowDialog()
            If String.IsNullOrWhiteSpace(frmSelection.Selected) Then
            Else
              tblBlock.Item(6, tblBlock.SelectedCells(0).RowIndex).Value = frmSelection.Selected
              tblBlock.RefreshEdit()
            End If
          End If
        End If
        ' F3 is consumed whether or not a column-1 or column-6 cell was selected; other columns do
        ' nothing.
        Return True
        '
      Case Keys.F5 ' Insert
        ' The same block-number guard as F3 applies to F5 through F9, so each row action is
        ' blocked for blocks below 400 while cbDkgCopy is checked.
        If cbDkgCopy.Checked AndAlso Convert.ToInt32(dfBlock.Text) < 400 Then
        Else
          InsertRow()
        End If
        Return True
        '
      Case Keys.F6 ' Add row
        If cbDkgCopy.Checked AndAlso Convert.ToInt32(dfBlock.Text) < 400 Then
        Else
          AddRow()
        End If
        Return True
        '
      Case Keys.F7 'Copy row
        If cbDkgCopy.Checked AndAlso Convert.ToInt32(dfBlock.Text) < 400 Then
        Else
          CopyRow()
        End If
        Return True
        '
      Case Keys.F8 'Del row
        If cbDkgCopy.Checked AndAlso Convert.ToInt32(dfBlock.Text) < 400 Then
        Else
          DeleteRow()
        End If
        Return True
        '
      Case Keys.F9 'Search test substance
        If cbDkgCopy.Checked AndAlso Convert.ToInt32(dfBlock.Text) < 400 Then
        Else
          SearchTestsubstance()
        End If
        Return True
        '
      Case Keys.Home
        Try
          ' The option value is used directly as a Boolean. A missing "Home" key or an
          ' unconvertible value lands in the Catch, and Home then behaves normally.
          If oOptions.Item("Home") Then
            ' Save is raised only after SaveData succeeds; a failed save still consumes the key,
            ' so the control stays open.
            If SaveData() Then
              RaiseEvent Save(Me, New EventArgs)
            Else
              Return True
            End If
          Else
            Return MyBase.ProcessCmdKey(msg, keyData)
          End If
        Catch
          Return MyBase.ProcessCmdKey(msg, keyData)
        End Try
        Return True
        '
      Case Keys.End
        Try
          If oOptions.Item("Ende") Then
            ' Button2 (No) is the default, so pressing Enter at the prompt keeps the data. Only
            ' Yes raises Cancel, and the save is skipped.
            If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"),
                               "",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question,
                               MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
              RaiseEvent Cancel(Me, New EventArgs)
            Else
              Return True
            End If
          Else
            Return MyBase.ProcessCmdKey(msg, keyData)
          End If
        Catch
          Return MyBase.ProcessCmdKey(msg, keyData)
        End Try
        Return True
        '
      Case Keys.Enter
        Try
          If oOptions.Item("TabReturn") Then
            ' With "TabReturn" on, Enter is replaced by a Tab keystroke, so focus moves to the
            ' next control instead of committing or activating anything.
            SendKeys.Send("{TAB}")
            Return True
          Else
            Return MyBase.ProcessCmdKey(msg, keyData)
          End If
        Catch
          Return MyBase.ProcessCmdKey(msg, keyData)
        End Try
        '
      Case Else
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Select
  End Function
  'rem -----------------------------------------------------
  Private Function PopulateTestArt() As Boolean
    Dim sSql As String
    ' sLanguageId is concatenated straight into the SQL, so it must hold a value that is valid as
    ' a literal there.
    sSql = "SELECT testartid, testart_def FROM tblTestartCat " _
           & "WHERE tblTestartCat.LangID = " & sLanguageId & " "
    '
    Using Database As New Database(tConnection, "tblTestartCat")
      ' An empty or whitespace result from SqlDataSet counts as success; any other text is treated
      ' as failure. The method then returns False and leaves the combo and both dictionaries as
      ' they were.
      If String.IsNullOrWhiteSpace(Database.SqlDataSet(sSql)) Then
        If Database.DataRowCount > 0 Then
          dicTestartDef.Clear()
          dicDefTestart.Clear()
          Dim asdata() As String = Nothing
          coTestart.Items.Clear()
          ' Column 1, the test type text, fills coTestart; the ids go only into the dictionaries.
          Database.GetDataColumn(asdata, 1)
          coTestart.Items.AddRange(asdata)
          For Index As Integer = 0 To Database.DataRowCount - 1
            Database.GetDataRow(asdata, Index)
            ' On duplicate ids or texts the first row wins in each direction, so the two
            ' dictionaries can differ in size.
            If dicTestartDef.ContainsKey(asdata(0)) Then
            Else
              dicTestartDef.Add(asdata(0), asdata(1))
            End If
            If dicDefTestart.ContainsKey(asdata(1)) Then
            Else
              dicDefTestart.Add(asdata(1), asdata(0))
            End If
          Next
          Return True
        End If
      End If
    End Using
    ' Also reached when the query succeeds with zero rows, so callers cannot tell an empty catalog
    ' from a failed query.
    Return False
  End Function
  'rem -----------------------------------------------------
  Private Function PopulateContact() As Boolean
    Dim sSql As String
    ' catid 11 selects the contact entries of tblSelectionCat; rows come back ordered by their
    ' numeric code, catvalue.
    sSql = "SELECT catvalue, cattext FROM tblSelectionCat WHERE catid = 11 AND LangID = " & sLanguageId & " ORDER BY catvalue "
    Using Database As New Database(tConnection, "tblSelectionCat")
      If String.IsNullOrWhiteSpace(Database.SqlDataSet(sSql)) Then
        If Database.DataRowCount > 0 Then
          dicContactDef.Clear()
          dicDefContact.Clear()
          Dim asdata() As String = Nothing
          coContact.Items.Clear()
          Database.GetDataColumn(asdata, 1)
          coContact.Items.AddRange(asdata)
          ' Taken before Sorted is set below, so the default text is the contact with the lowest
          ' catvalue, not the alphabetically first one.
          coContact.Text = coContact.Items(0).ToString
          coContactNumber.Items.Clear()
          ' asdata is reused. coContactNumber gets the catvalue column in query order, and that
          ' order stays unchanged because only coContact is sorted later.
          Database.GetDataColumn(asdata, 0)
          coContactNumber.Items.AddRange(asdata)
          For Index As Integer = 0 To Database.DataRowCount - 1
            Database.GetDataRow(asdata, Index)
            If dicContactDef.ContainsKey(asdata(0)) Then
            Else
              dicContactDef.Add(asdata(0), asdata(1))
            End If
            If dicDefContact.ContainsKey(asdata(1)) Then
            Else
              dicDefContact.Add(asdata(1), asdata(0))
            End If
          Next
          ' Sorting coContact reorders its texts alphabetically, so after this its item indexes no
          ' longer line up with those in coContactNumber.
          coContact.Sorted = True
          Return True
        End If
      End If
    End Using
    Return False
  End Function
  'rem -----------------------------------------------------
  Private Function PopulateVehicle() As Boolean
    Dim sSql As String
    ' vehicle_def is selected but never read; only the id (column 0) and the short name (column 2)
    ' are used.
    sSql = "SELECT vehicleid, vehicle_def, vehicle_short FROM tblVehicleCat WHERE LangID = " & sLanguageId & " ORDER BY vehicle_short "
    Using Database As New Database(tConnection, "tblVehicleCat")
      If String.IsNullOrWhiteSpace(Database.SqlDataSet(sSql)) Then
        If Database.DataRowCount > 0 Then
          dicVehicleDef.Clear()
          dicDefVehicle.Clear()
          Dim asdata() As String = Nothing
          ' asVehicle holds the short names in vehicle_short order and is filled even though no
          ' combo is loaded here.
          Database.GetDataColumn(asVehicle, 2)
          For Index As Integer = 0 To Database.DataRowCount - 1
            Database.GetDataRow(asdata, Index)
            ' dicVehicleDef maps short name to id and dicDefVehicle maps id to short name. If two
            ' vehicles share a short name, only the first id is kept.
            If dicVehicleDef.ContainsKey(asdata(2)) Then
            Else
              dicVehicleDef.Add(asdata(2), asdata(0))
            End If
            If dicDefVehicle.ContainsKey(asdata(0)) Then
            Else
              dicDefVehicle.Add(asdata(0), asdata(2))
            End If
          Next
          Return True
        End If
      End If
    End Using
    Return False
  End Function
  'rem -----------------------------------------------------
  Private Function PopulateManufacture() As Boolean
    Dim sSql As String
    sSql = "SELECT manufactureid, manu_name, manu_name_short FROM tblManufacture ORDER BY manu_name_short "
    Using Database As New Database(tConnection, "tblManufacture")
      If String.IsNullOrWhiteSpace(Database.SqlDataSet(sSql)) Then
        If Database.DataRowCount > 0 Then
          dicManufactureDef.Clear()
          dicDefManufacture.Clear()
          Dim asdata() As String = Nothing
          ' asManufacture gets the short names. dicManufactureDef maps short name to id, and
          ' dicDefManufacture maps id to short name.
          Database.GetDataColumn(asManufacture, 2)
          For Index As Integer = 0 To Database.DataRowCount - 1
            Database.GetDataRow(asdata, Index)
            If dicManufactureDef.ContainsKey(asdata(2)) Then
            Else
              dicManufactureDef.Add(asdata(2), asdata(0))
            End If
            If dicDefManufacture.ContainsKey(asdata(0)) Then
            Else
              dicDefManufacture.Add(asdata(0), asdata(2))
            End If
          Next
          Return True
        End If
      End If
    End Using
    Return False
  End Function
  'rem -----------------------------------------------------
  Private Function PopulateSubstances() As Boolean
    Dim sSql As String
    sSql = " "
    ' Prepends a synthetic entry with id -99 and the translated "new substance" text, with quotes
    ' doubled for the SQL literal. It comes from tblSubstance, so an empty table yields no such
    ' row.
    sSql &= "SELECT -99 as substanceid, '" & oLanguage.CT("((Neue Substanz anlegen))").Replace("'", "''") & "' AS substancename FROM tblSubstance UNION "
    ' UNION removes duplicate rows, so the synthetic first SELECT contributes a single row; ORDER
    ' BY then sorts the whole union, including that entry, by name.
    sSql &= "SELECT substanceid, substancename FROM tblSubstance WHERE substancename IS NOT NULL ORDER BY substancename "
    Using Database As New Database(tConnection, "tblSubstance")
      If String.IsNullOrWhiteSpace(Database.SqlDataSet(sSql)) Then
        If Database.DataRowCount > 0 Then
          dicSubstanceDef.Clear()
          dicDefSubstance.Clear()
          dicSubstanceDefMain.Clear()
          Dim asdata() As String = Nothing
          ' asSubstances receives the names in the final sorted order, which is the order the
          ' indexes below refer to.
          Database.GetDataColumn(asSubstances, 1)
          For Index As Integer = 0 To Database.DataRowCount - 1
            Database.GetDataRow(asdata, Index)
            ' dicSubstanceDef is keyed by row position. For example, if row 3 is id 42 named "X",
            ' this stores "3"→"42", dicDefSubstance gets "42"→"X" and dicSubstanceDefMain gets
            ' "X"→"42".
            If dicSubstanceDef.ContainsKey(Index.ToString) Then
            Else
              dicSubstanceDef.Add(Index.ToString, asdata(0))
            End If
            If dicDefSubstance.ContainsKey(asdata(0)) Then
            Else
              dicDefSubstance.Add(asdata(0), asdata(1))
            End If
            ' Substances sharing a name keep only the first id in the name-to-id map, while each
            ' id still has its own position and name entries.
            If dicSubstanceDefMain.ContainsKey(asdata(1)) Then
            Else
              dicSubstanceDefMain.Add(asdata(1), asdata(0))
            End If
          Next
          Return True
        End If
      End If
    End Using
    Return False
  End Function
  'rem -----------------------------------------------------
  Private Function PopulateBlockMain(Optional ByVal sBlock As String = "") As Boolean
    Dim sSqlBlockDaten As String = ""
    Dim sActDate As String
    ' Only blocks whose validity range contains today are listed: block_from on or before the
    ' date, and block_to after it or NULL.
    sActDate = DateAndTime.Date2ISODate(Date.Now)
    coBlock.Enabled = True
    sSqlBlockDaten = "SELECT blocknr, blockname, tblBlock.testartid, contactid, blockid " _
                     & "FROM tblBlock "
    sSqlBlockDaten &= "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND tblTestartCat.LangID = " & sLanguageId & ") "
    ' The date literal is written per database type: quoted with a midnight time for SQL Server,
    ' #-delimited for Access, and plain quoted for any other type.
    Select Case tConnection.nDatabaseTypeIndex
      Case DB_Connection.eDatabaseType.DB_SQL_SERVER
        sSqlBlockDaten &= "WHERE ('" & sActDate & "T00:00:00' >= block_from AND '" & sActDate & "T00:00:00' < block_to) OR ('" & sActDate & "T00:00:00' >= block_from AND block_to IS NULL) "
      Case DB_Connection.eDatabaseType.DB_ACCESS2000, DB_Connection.eDatabaseType.DB_ACCESS2007
        sSqlBlockDaten &= "WHERE (#" & sActDate & "# >= block_from AND #" & sActDate & "# < block_to) OR (#" & sActDate & "# >= block_from AND block_to IS NULL) "
      Case Else
        sSqlBlockDaten &= "WHERE ('" & sActDate & "' >= block_from AND '" & sActDate & "' < block_to) OR ('" & sActDate & "' >= block_from AND block_to IS NULL) "
    End Select
    ' With no block given, the list covers all valid blocks when cbDkgCopy is checked, blocks
    ' 1–399 when bDkg is set, and 400–899 otherwise.
    If String.IsNullOrWhiteSpace(sBlock) Then
      If cbDkgCopy.Checked Then
      ElseIf bDkg Then
        sSqlBlockDaten &= "AND blocknr > 0 AND blocknr < 400 "
      Else
        sSqlBlockDaten &= "AND blocknr > 399 AND blocknr < 900 "
      End If
    Else
      Dim iBlockNr As Integer
      ' A non-numeric block such as "abc" returns False before any query runs. Only the parsed
      ' number is written into the SQL, so "12" and "012" both query block 12.
      If Integer.TryParse(sBlock, iBlockNr) Then
      Else
        Return False
      End If
      sSqlBlockDaten &= "AND blocknr = " & iBlockNr.ToString & " "
    End If
    sSqlBlockDaten &= "ORDER BY blocknr "
    Using Database As New Database(tConnection, "tblBlock")
      If String.IsNullOrWhiteSpace(Database.SqlDataSet(sSqlBlockDaten)) Then
        Dim asData() As String = Nothing
        Dim asBlockNr() As String = Nothing
        If String.IsNullOrWhiteSpace(sBlock) Then
          coBlock.Items.Clear()
          ' List mode: column 1 holds the block names and column 0 the numbers, read as parallel
          ' arrays.
          Database.GetDataColumn(asData, 1)
          Database.GetDataColumn(asBlockNr, 0)
          '
          dicBlockNr.Clear()
          For Index As Integer = 0 To asData.Length - 1
            ' Each combo entry becomes "number name", for example "405 Standard". dfBlockdef ends
            ' up holding the last entry's text.
            asData(Index) = asBlockNr(Index) & " " & asData(Index)
            dfBlockdef.Text = asData(Index)
            'Added: Check for doubles
            If dicBlockNr.ContainsKey(asBlockNr(Index)) Then
              ' A block number valid twice today raises this message. Only the first entry goes
              ' into dicBlockNr, yet both stay in the combo.
              MessageBox.Show(oLanguage.CT("Block") & " " & asBlockNr(Index) & " " & oLanguage.CT("ist mehrfach offen!"),
                              oLanguage.CT("Interner Fehler"))
            Else
              dicBlockNr.Add(asBlockNr(Index), asData(Index))
            End If
          Next
          ' With no rows, Items(0) throws and the exception is ignored, leaving coBlock empty.
          Try
            coBlock.Items.AddRange(asData)
            coBlock.Text = coBlock.Items(0).ToString
          Catch
          End Try
          ' An empty list clears sActualBlockId and, if dfBlock still holds a number, loads that
          ' block's data rows directly and returns.
          If asData.Length = 0 Then
            sActualBlockId = ""
            If String.IsNullOrWhiteSpace(dfBlock.Text) Then
            Else
              PopulateBlockData(dfBlock.Text)
              Return True
            End If
          End If
        Else
          ' Single-block mode reads only row 0.
          Database.GetDataRow(asData, 0)
          '
          If Not String.IsNullOrWhiteSpace(sBlock) AndAlso asData(0).Length = 0 Then
            ' An empty block number in row 0 means the block was not loaded: the header fields are
            ' blanked and sActualBlockId keeps the requested number.
            dfBlockdef.Text = ""
            coBlock.Text = ""
            sActualBlockId = sBlock
          Else
            dfBlock.Text = asData(0)
            dfBlockdef.Text = asData(1)
            ' dicBlockNr and the combo are keyed by sBlock exactly as passed, not by the parsed
            ' number, so "012" and "12" become separate entries.
            If dicBlockNr.ContainsKey(sBlock) Then
            Else
              dicBlockNr.Add(sBlock, sBlock & " " & asData(1))
              coBlock.Items.Add(sBlock & " " & asData(1))
              coBlock.Text = sBlock & " " & asData(1)
            End If
          End If
          '
          Try
            ' A test type id missing from dicTestartDef throws, and the first coTestart item is
            ' shown instead; if the combo is empty, the text is left as it was.
            coTestart.Text = dicTestartDef.Item(asData(2))
          Catch
            Try
              coTestart.Text = coTestart.Items(0).ToString
            Catch
            End Try
          End Try
          '
          Try
            ' An unknown contact id leaves both contact fields unchanged at first; the fallback
            ' then selects the first contact number and its matching text.
            coContact.Text = dicContactDef.Item(asData(3))
            coContactNumber.Text = asData(3)
          Catch
            Try
              coContactNumber.Text = coContactNumber.Items(0).ToString
              coContact.Text = dicContactDef.Item(coContactNumber.Text)
            Catch
            End Try
          End Try
          '
          Try
            ' sBlockIdStore receives the blockid column; any error reading it is ignored and the
            ' previous value stays.
            sBlockIdStore = asData(4)
          Catch
          End Try
        End If
        ' True means only that the query succeeded; it is also returned when no block matched.
        Return True
      End If
    End Using
    Return False
  End Function
  'rem -----------------------------------------------------
End Class
