''' <summary>
''' Reading of a case's patch test: one row per test substance of the case's blocks, one column
''' per reading time with the reaction grade. Grades go to tblReaction (fallid, blockid,
''' position, timeid, reactid), and every block read at a time gets its tblReading row.
''' </summary>
Public Class WadReaction

    ''' <summary>Columns before the reading times: blockid, position (hidden), block, position, substance.</summary>
    Private Const nFixedColumns As Integer = 5
    ''' <summary>
    ''' Prefix of each reading-time column's name; the rest of the name is the timeid. PopulateData
    ''' finds a column by "time_" &amp; timeid, while SaveData reads the bare timeid from the
    ''' column's Tag.
    ''' </summary>
    Private Const sTimeColumn As String = "time_"

    Private oLanguage As New Language
    Private tConnection As DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    Private oLogging As WadLogging
    Private oAlternatingRowsColor As Color
    ''' <summary>
    ''' Language used when the options have no "language" entry; it picks the reaction and time
    ''' catalog rows in PopulateCatalogs.
    ''' </summary>
    Private sLanguageId As String = "2001"
    ''' <summary>
    ''' Concatenated straight into every SQL WHERE clause. The constructor sets "-99" when no case
    ''' is given, so the queries always get a number.
    ''' </summary>
    Private sCase As String
    ''' <summary>
    ''' Block number named by the caller; PopulateData compares it with the first word of each block
    ''' list entry.
    ''' </summary>
    Private sBlock As String
    Private dtConsultation As Date
    ''' <summary>
    ''' True while PopulateData runs, so coBlock_SelectedIndexChanged does not call ShowBlock on
    ''' every change to the list while it is refilled; PopulateData calls ShowBlock once itself at
    ''' the end.
    ''' </summary>
    Private bLoad As Boolean = False

    ''' <summary>reactid to symbol and symbol to reactid of the reaction catalog.</summary>
    Private dicReactSymbol As New Dictionary(Of String, String)
    ''' <summary>
    ''' Filled together with dicReactSymbol, so the two stay exact inverses. SaveData maps a cell's
    ''' symbol back to its reactid here, and AddTimeColumn takes the combo items from its keys.
    ''' </summary>
    Private dicSymbolReact As New Dictionary(Of String, String)
    ''' <summary>timeid to time text, in the catalog order.</summary>
    Private dicTime As New Dictionary(Of String, String)
    ''' <summary>blockid to the text shown in the block list.</summary>
    Private dicBlock As New Dictionary(Of String, String)

    ''' <summary>
    ''' The order matters: options are applied before FormChangeLanguage translates the captions,
    ''' and every field is set before PopulateData reads sCase, sBlock, dtConsultation and the
    ''' options.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal dtConsultation As Date,
                   ByVal oOptions As Dictionary(Of String, Object), ByVal sBlock As String)

        MyBase.New()

        InitializeComponent()

        ' With no options, Me.oOptions keeps the empty dictionary from its declaration, so later
        ' ContainsKey calls still work.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                Me.oLanguage.Style = CInt(oOptions.Item("Style"))
            End If
            If oOptions.ContainsKey("language") Then sLanguageId = oOptions.Item("language").ToString
            Me.oOptions = oOptions
        End If

        oLanguage.FormChangeLanguage(Me, "")

        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option holds an ARGB value as Int32; otherwise a fixed RGB colour is used.
            oAlternatingRowsColor = Color.FromArgb(CType(Me.oOptions.Item("AlternatingRowsColor"), System.Int32))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        Me.tConnection = tConnection
        If String.IsNullOrWhiteSpace(sCase) Then
            Me.sCase = "-99"
        Else
            Me.sCase = SqlNumber(sCase.Trim)
        End If
        ' A missing block is treated like a blank one, which leaves "all blocks" selected in
        ' PopulateData.
        If sBlock Is Nothing Then sBlock = ""
        Me.sBlock = sBlock.Trim
        Me.dtConsultation = dtConsultation

        oLogging = New WadLogging(tConnection)

        PopulateData()

    End Sub

#Region "Populate"

    ''' <summary>Loads catalogs, blocks, substances and the stored reactions of the case.</summary>
    Friend Sub PopulateData()

        bLoad = True

        PopulateCatalogs()

        ' The grid is rebuilt from scratch, so calling PopulateData again drops any unsaved grades
        ' and added time columns.
        tblData.Columns.Clear()
        tblData.Rows.Clear()
        tblData.Columns.Add("blockid", "blockid")
        tblData.Columns.Add("position", "position")
        tblData.Columns.Add("blocknr", oLanguage.CT("Block"))
        tblData.Columns.Add("pos", oLanguage.CT("Pos."))
        tblData.Columns.Add("substance", oLanguage.CT("Substanz"))
        ' The two hidden cells, blockid and position, are the row key used by FindRow, ShowBlock,
        ' SaveData and pbComment_Click.
        tblData.Columns(0).Visible = False
        tblData.Columns(1).Visible = False
        ' Only the time columns added later stay editable.
        For i As Integer = 0 To nFixedColumns - 1
            tblData.Columns(i).ReadOnly = True
            tblData.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        tblData.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

        ' Blocks must be loaded first, because PopulateSubstances looks up the block number in
        ' dicBlock.
        PopulateBlocks()
        For Each sBlockId As String In dicBlock.Keys
            PopulateSubstances(sBlockId)
        Next

        ' Reading times: those of the option "DefaultTime" and every time already read.
        Dim sDefaultTime As String = "m|o|q|"
        If oOptions.ContainsKey("DefaultTime") Then sDefaultTime = oOptions("DefaultTime").ToString
        ' Ids missing from the time catalog are skipped. The piece after the trailing "|" is
        ' dropped as well, because AddTimeColumn ignores blank ids.
        For Each sTime As String In sDefaultTime.Split("|"c)
            If dicTime.ContainsKey(sTime.Trim) Then AddTimeColumn(sTime.Trim)
        Next

        Dim sData() As String = Nothing
        Using oDb As New Database(tConnection, "tblReading")
            ' Every time that already has a reading for the case gets a column, even if it has no
            ' grades.
            oDb.SqlDataSet("SELECT DISTINCT timeid FROM tblReading WHERE fallid = " & sCase & " ")
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                AddTimeColumn(sData(0))
            Next

            oDb.ClearDataSet()
            ' Stored grades whose block and position have no row are skipped. The time column is
            ' added on demand. A reactid missing from the catalog leaves the cell empty.
            oDb.SqlDataSet("SELECT blockid, [position], timeid, reactid FROM tblReaction WHERE fallid = " & sCase & " ")
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                ' FindRow scans all rows, so loading takes rows × grades comparisons.
                Dim oRow As DataGridViewRow = FindRow(sData(0), sData(1))
                If oRow Is Nothing Then Continue For
                AddTimeColumn(sData(2))
                If dicReactSymbol.ContainsKey(sData(3)) Then
                    ' The symbol is always one of the column's combo items, because both
                    ' dictionaries were filled with the same pairs.
                    oRow.Cells(sTimeColumn & sData(2)).Value = dicReactSymbol(sData(3))
                End If
            Next
        End Using

        ' Block list: all blocks, or the block the caller named (by its number).
        coBlock.Items.Clear()
        ' Index 0 means all blocks. Index i > 0 maps to dicBlock key i-1 in ShowBlock, which
        ' relies on dicBlock enumerating in the same order used here.
        coBlock.Items.Add(oLanguage.CT("Alle"))
        Dim nSelect As Integer = 0
        For Each oPair As KeyValuePair(Of String, String) In dicBlock
            coBlock.Items.Add(oPair.Value)
            ' Example: the entry "12 Standard" has first word "12", so it matches sBlock "12". If
            ' several entries match, the last one wins; if none match, index 0 stays selected.
            If Not String.IsNullOrWhiteSpace(sBlock) AndAlso oPair.Value.Split(" "c)(0) = sBlock Then
                nSelect = coBlock.Items.Count - 1
            End If
        Next
        coBlock.SelectedIndex = nSelect
        ShowBlock()

        coTime.Items.Clear()
        ' coTime lists times in dicTime order, so pbAddTime_Click can map SelectedIndex back to a
        ' key by position.
        For Each sTime As String In dicTime.Values
            coTime.Items.Add(sTime)
        Next

        ' Consultations older than YearsOld years (default 2) are shown without saving, as in
        ' the case data.
        Dim nYearsOld As Integer = 2
        If oOptions.ContainsKey("YearsOld") Then nYearsOld = Convert.ToInt32(oOptions("YearsOld"))
        ' Example: with YearsOld 2, a consultation dated before today minus two years disables
        ' saving. A value of 0 or less turns the check off.
        If nYearsOld > 0 AndAlso Date.Now.AddYears(-1 * nYearsOld) > dtConsultation Then
            pbSave.Enabled = False
        End If

        bLoad = False

    End Sub

    ''' <summary>
    ''' Catalog rows come ordered by reactid. A row repeating an earlier reactid or symbol is
    ''' skipped, so the first one kept wins.
    ''' </summary>
    Private Sub PopulateCatalogs()

        Dim sData() As String = Nothing

        dicReactSymbol.Clear()
        dicSymbolReact.Clear()
        dicTime.Clear()

        Using oDb As New Database(tConnection, "tblReactionCat")
            oDb.SqlDataSet("SELECT reactid, react_symbol FROM tblReactionCat WHERE LangID = " & SqlNumber(sLanguageId) & " ORDER BY reactid ")
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                If Not dicReactSymbol.ContainsKey(sData(0)) AndAlso Not dicSymbolReact.ContainsKey(sData(1)) Then
                    dicReactSymbol.Add(sData(0), sData(1))
                    dicSymbolReact.Add(sData(1), sData(0))
                End If
            Next

            oDb.ClearDataSet()
            ' This order sets both the order of the time columns and the order of the coTime list.
            oDb.SqlDataSet("SELECT timeid, [time] FROM tblTimeCat WHERE LangID = " & SqlNumber(sLanguageId) & " ORDER BY timeid ")
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                If Not dicTime.ContainsKey(sData(0)) Then dicTime.Add(sData(0), sData(1))
            Next
        End Using

    End Sub

    ''' <summary>Blocks of the case: catalog blocks (tblBlock) and patient blocks (tblPatBlock).</summary>
    Private Sub PopulateBlocks()

        Dim sData() As String = Nothing
        Dim sSql As String

        dicBlock.Clear()

        ' Only blocks that have a tblPatchTest row for the case are listed. Each half keeps only
        ' tests whose block exists in its own table, and patient blocks must also match on fallid.
        sSql = "SELECT tblPatchTest.blockid, tblBlock.blocknr, tblBlock.blockname FROM tblPatchTest LEFT JOIN tblBlock ON (tblPatchTest.blockid = tblBlock.blockid) "
        sSql &= "WHERE tblPatchTest.fallid = " & sCase & " AND tblBlock.blockid IS NOT NULL "
        sSql &= "UNION SELECT tblPatchTest.blockid, tblPatBlock.blocknr, tblPatBlock.blockname FROM tblPatchTest LEFT JOIN tblPatBlock "
        sSql &= "ON (tblPatchTest.blockid = tblPatBlock.blockid AND tblPatchTest.fallid = tblPatBlock.fallid) "
        sSql &= "WHERE tblPatchTest.fallid = " & sCase & " AND tblPatBlock.blockid IS NOT NULL "

        Using oDb As New Database(tConnection, "tblBlock")
            oDb.SqlDataSet(sSql)
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                ' If a blockid comes from both tables, the first text wins. The text is the number
                ' and name joined by a space; the word before the first space is what the grid and
                ' the block selection use.
                If Not dicBlock.ContainsKey(sData(0)) Then
                    dicBlock.Add(sData(0), (sData(1) & " " & sData(2)).Trim)
                End If
            Next
        End Using

    End Sub

    ''' <summary>
    ''' Adds one grid row per position of the block, taking catalog substances and patient
    ''' substances together, ordered by position. sBlockId must be a key of dicBlock; it is only
    ''' called from the loop over those keys.
    ''' </summary>
    Private Sub PopulateSubstances(ByVal sBlockId As String)

        Dim sData() As String = Nothing
        Dim sSql As String

        sSql = "SELECT tblBlocksubst.[position], tblSubstance.substancename FROM (tblBlocksubst "
        sSql &= "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
        sSql &= "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid) "
        sSql &= "WHERE tblBlocksubst.blockid = " & sBlockId & " "
        sSql &= "UNION SELECT [position], esubst_name FROM tblPatblocksubst WHERE blockid = " & sBlockId & " "
        sSql &= "ORDER BY 1 "

        Using oDb As New Database(tConnection, "tblBlocksubst")
            oDb.SqlDataSet(sSql)
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                tblData.Rows.Add(sBlockId, sData(0), dicBlock(sBlockId).Split(" "c)(0), sData(0), sData(1))
            Next
        End Using

    End Sub

    ''' <summary>Adds the column of a reading time once; unknown times are left out.</summary>
    Friend Sub AddTimeColumn(ByVal sTimeId As String)

        ' The checks let callers pass any id: blank ones, unknown ones and ones that already have
        ' a column are ignored.
        If String.IsNullOrWhiteSpace(sTimeId) OrElse Not dicTime.ContainsKey(sTimeId) Then Exit Sub
        If tblData.Columns.Contains(sTimeColumn & sTimeId) Then Exit Sub

        Dim oColumn As New DataGridViewComboBoxColumn
        oColumn.Name = sTimeColumn & sTimeId
        oColumn.HeaderText = dicTime(sTimeId)
        oColumn.Tag = sTimeId
        ' The empty item lets a grade be cleared; SaveData treats an empty cell as a removal.
        oColumn.Items.Add("")
        For Each sSymbol As String In dicSymbolReact.Keys
            oColumn.Items.Add(sSymbol)
        Next
        oColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        ' The drop-down arrow shows only while a cell is being edited.
        oColumn.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        oColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        ' The time columns stay in the catalog order.
        Dim nIndex As Integer = nFixedColumns
        ' Example: the catalog order is a, b, c and columns a and c exist. Adding b counts a
        ' (index 6), stops at b, and inserts b before c.
        For Each sTime As String In dicTime.Keys
            If sTime = sTimeId Then Exit For
            If tblData.Columns.Contains(sTimeColumn & sTime) Then nIndex += 1
        Next
        tblData.Columns.Insert(nIndex, oColumn)

    End Sub

    Private Function FindRow(ByVal sBlockId As String, ByVal sPosition As String) As DataGridViewRow
        For Each oRow As DataGridViewRow In tblData.Rows
            ' Compares the texts, so "5" and "05" count as different.
            If oRow.Cells(0).Value.ToString = sBlockId AndAlso oRow.Cells(1).Value.ToString = sPosition Then Return oRow
        Next
        Return Nothing
    End Function

    ''' <summary>Shows the rows of the chosen block, or all rows.</summary>
    Private Sub ShowBlock()
        Dim sBlockId As String = ""
        ' Maps the list index back to a block key by its position in the enumeration of dicBlock.
        If coBlock.SelectedIndex > 0 Then sBlockId = dicBlock.Keys(coBlock.SelectedIndex - 1)
        ' Clearing the current cell first means no hidden row keeps the current cell.
        tblData.CurrentCell = Nothing
        For Each oRow As DataGridViewRow In tblData.Rows
            oRow.Visible = sBlockId = "" OrElse oRow.Cells(0).Value.ToString = sBlockId
        Next
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Writes every grade shown: a chosen grade replaces the stored one, an empty cell removes
    ''' it. A block gets a tblReading row for each time at which one of its substances has a
    ''' grade; a time left without grades loses its reading and the reading's note. Returns the
    ''' error text, "" when all was saved.
    ''' </summary>
    Friend Function SaveData() As String

        ' Each step appends its error text here, and later steps still run. The joined text is
        ' returned.
        Dim sError As String = ""
        ' When the option "HFG" is true, each statement is also written through oLogging before it
        ' runs.
        Dim bHFG As Boolean = oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG"))
        Dim lstRead As New List(Of String)
        Dim sWhere As String

        ' Commits the cell being edited so its value is read below.
        tblData.EndEdit()

        Using oDb As New Database(tConnection, "tblReaction")

            ' Every row is saved, hidden ones too. For each time column the stored grade is
            ' deleted first and then inserted again if the cell's symbol is in the catalog, so a
            ' grade is replaced and a blank or unknown cell only deletes.
            For Each oRow As DataGridViewRow In tblData.Rows
                Dim sBlockId As String = SqlNumber(oRow.Cells(0).Value.ToString)
                Dim sPosition As String = SqlNumber(oRow.Cells(1).Value.ToString)

                For nColumn As Integer = nFixedColumns To tblData.ColumnCount - 1
                    Dim sTimeId As String = tblData.Columns(nColumn).Tag.ToString
                    ' A cell that was never set is Nothing and is read as "".
                    Dim sSymbol As String = If(oRow.Cells(nColumn).Value, "").ToString

                    sWhere = "WHERE fallid = " & sCase & " AND blockid = " & sBlockId & " AND [position] = " & sPosition &
                             " AND timeid = '" & sTimeId.Replace("'", "''") & "' "
                    If bHFG Then oLogging.WriteLog("DELETE FROM tblReaction " & sWhere, "")
                    sError &= oDb.ExecuteSql("DELETE FROM tblReaction " & sWhere)

                    If dicSymbolReact.ContainsKey(sSymbol) Then
                        oDb.DataTableName = "tblReaction"
                        oDb.ClearValues()
                        oDb.AddValue("fallid", sCase)
                        oDb.AddValue("blockid", sBlockId)
                        oDb.AddValue("[position]", sPosition)
                        oDb.AddValue("timeid", sTimeId, True)
                        oDb.AddValue("reactid", dicSymbolReact(sSymbol))
                        If bHFG Then oLogging.WriteLog(oDb.Insert(oDb.GetColumnString, oDb.GetValueString, True), "-")
                        sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString)
                        If Not lstRead.Contains(sBlockId & "|" & sTimeId) Then lstRead.Add(sBlockId & "|" & sTimeId)
                    End If
                Next
            Next

            ' Readings of the blocks and times shown.
            Dim sData() As String = Nothing
            ' Second pass over every block of the case and every time column, kept apart from the
            ' per-row loop so that one reading per block and time is decided from all of its
            ' substances.
            For Each sBlockId As String In dicBlock.Keys
                For nColumn As Integer = nFixedColumns To tblData.ColumnCount - 1
                    Dim sTimeId As String = tblData.Columns(nColumn).Tag.ToString
                    sWhere = "WHERE fallid = " & sCase & " AND blockid = " & SqlNumber(sBlockId) & " AND timeid = '" & sTimeId.Replace("'", "''") & "' "

                    oDb.ClearDataSet()
                    oDb.SqlDataSet("SELECT ReadingNoteID FROM tblReading " & sWhere)
                    Dim bStored As Boolean = oDb.DataRowCount > 0

                    ' Example: block 7 has a grade at time m, so the key "7|m" is present and a
                    ' reading is inserted if none is stored. If block 7 has no grade at time o but
                    ' a reading is stored, its note is deleted (when ReadingNoteID is not blank)
                    ' and then the reading.
                    If lstRead.Contains(SqlNumber(sBlockId) & "|" & sTimeId) Then
                        If Not bStored Then
                            oDb.DataTableName = "tblReading"
                            oDb.ClearValues()
                            oDb.AddValue("fallid", sCase)
                            oDb.AddValue("blockid", SqlNumber(sBlockId))
                            oDb.AddValue("timeid", sTimeId, True)
                            If bHFG Then oLogging.WriteLog(oDb.Insert(oDb.GetColumnString, oDb.GetValueString, True), "-")
                            sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString)
                        End If
                    ElseIf bStored Then
                        ' Only the first stored reading's note id is used.
                        oDb.GetDataRow(sData, 0)
                        If Not String.IsNullOrWhiteSpace(sData(0)) Then
                            If bHFG Then oLogging.WriteLog("DELETE FROM tblReadingNote WHERE ReadingNoteID = " & SqlNumber(sData(0)) & " ", "")
                            sError &= oDb.ExecuteSql("DELETE FROM tblReadingNote WHERE ReadingNoteID = " & SqlNumber(sData(0)) & " ")
                        End If
                        If bHFG Then oLogging.WriteLog("DELETE FROM tblReading " & sWhere, "")
                        sError &= oDb.ExecuteSql("DELETE FROM tblReading " & sWhere)
                    End If
                Next
            Next

        End Using

        Return sError

    End Function

    ''' <summary>
    ''' Shows the collected error text and returns False, so callers keep the form open.
    ''' </summary>
    Private Function Save() As Boolean
        Dim sError As String = SaveData()
        If String.IsNullOrWhiteSpace(sError) Then Return True
        MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sError,
                        oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Return False
    End Function

    ''' <summary>Ids and language numbers go into the SQL as whole numbers only.</summary>
#End Region

#Region "Events"

    Private Sub coBlock_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coBlock.SelectedIndexChanged
        If Not bLoad Then ShowBlock()
    End Sub

    Private Sub pbAddTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAddTime.Click
        ' Does nothing when no time is chosen.
        If coTime.SelectedIndex < 0 Then Exit Sub
        AddTimeColumn(dicTime.Keys(coTime.SelectedIndex))
    End Sub

    ''' <summary>The reading comments belong to the block of the current row; the grades are saved first.</summary>
    Private Sub pbComment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbComment.Click
        If tblData.CurrentRow Is Nothing Then Exit Sub
        ' The block is read before saving; saving first lets the comment dialog work on stored
        ' readings. A failed save stops here, and when saving is disabled the dialog opens without
        ' saving.
        Dim sBlockId As String = tblData.CurrentRow.Cells(0).Value.ToString
        If pbSave.Enabled AndAlso Not Save() Then Exit Sub
        Using frmComment As New WadReactionComment(oOptions, tConnection, sCase, sBlockId)
            frmComment.ShowDialog()
        End Using
    End Sub

    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        If Save() Then Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub tblData_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblData.DataError

    End Sub

    ''' <summary>
    ''' F1 sets the help keyword and returns True. Home saves and closes when the "Home" option is
    ''' true and saving is enabled. End asks for confirmation, with No as the default, when "Ende"
    ''' is true. A missing or unconvertible option throws, and the Catch then hands the key to the
    ''' base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData

            Case Keys.F1
                Me.hpHelp.SetHelpKeyword(Me, GetHelpIndex("WadReaction"))
                Me.hpHelp.HelpNamespace = GetHelpFile()
                Me.hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Case Keys.Home
                Try
                    If CBool(oOptions.Item("Home")) AndAlso pbSave.Enabled Then
                        If Save() Then Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If CBool(oOptions.Item("Ende")) Then
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "",
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)

        End Select

        ' Reached after F1 and after Home or End was handled, marking the key as consumed.
        Return True
    End Function

    Private Sub WadReaction_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Disposes the language object the form created.
        oLanguage?.Dispose()
    End Sub

#End Region

End Class
