' Loads a test block's substance rows from the database into the tblBlock grid, builds its fixed
' thirteen-column layout and switches the editing controls between locked and editable. Choosing a
' block in coBlock or creating one with NewBlock runs PopulateBlockMain before PopulateBlockData,
' and NewBlockMinDate bounds the date picker for a new block. The row commands change the grid in
' place, renumber the visible position column and use the bAddRow flag, which a full reload clears
' again. Concentration edits are converted into a hidden code column and a display column, with
' bLoadData and bRowChange stopping re-entry. The shared fields are sBlockIdStore, sActualBlockId
' and bAddRow.
Imports Controls1
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Collections.Generic

Partial Public Class WadTestblockMain2
   Inherits System.Windows.Forms.UserControl

   ' Variables


   Private Function PopulateBlockData(ByVal sBlock As String) As Boolean

      ' The number before the last six characters decides the lock, and it is parsed only while
      ' cbDkgCopy is checked: "399123456" gives 399 and locks every editing control, while
      ' "401123456" gives 401 and stays editable.
      If cbDkgCopy.Checked AndAlso Convert.ToInt32(sBlock.Substring(0, sBlock.Length - 6)) < 400 Then   'sBlock.Substring(0, sBlock.Length - 6) = dkg number

         dfBlockdef.ReadOnlyField = True
         coTestart.Enabled = False
         coContactNumber.Enabled = False
         coContact.Enabled = False
         tblBlock.ReadOnly = True
         pbInsertRow.Enabled = False
         pbAddRow.Enabled = False
         pbCopyRow.Enabled = False
         pbDeleteRow.Enabled = False
         pbTestSubstances.Enabled = False
         pbSaveBlock.Enabled = False
         pbSave.Enabled = False
         lbDisable.Visible = True

      Else

         dfBlockdef.ReadOnlyField = False
         coTestart.Enabled = True
         coContactNumber.Enabled = True
         coContact.Enabled = True
         tblBlock.ReadOnly = False
         pbInsertRow.Enabled = True
         pbAddRow.Enabled = True
         pbCopyRow.Enabled = True
         pbDeleteRow.Enabled = True
         pbTestSubstances.Enabled = True
         pbSaveBlock.Enabled = True
         pbSave.Enabled = True
         lbDisable.Visible = False

      End If

      Dim lBlock As Long
      ' This check runs after the lock state is set, so a non-numeric id still changes the
      ' controls before False is returned.
      If Not Long.TryParse(sBlock, lBlock) Then Return False

      ' The ten query columns map to row indexes 0 to 9: position, blank name, stored
      ' concentration, blank display text, vehicle id, manufacturer id, test substance id,
      ' substance id, block id and order id. The LEFT JOIN keeps block positions that have no
      ' matching test substance.
      Dim sSql As String = "SELECT tblBlocksubst.[position], '' AS substancename, tblTestsubst.concentration, '' AS concentration2, tblTestsubst.vehicleid , " &
                             "tblTestsubst.manufactureid, tblBlocksubst.testsubstid, tblTestsubst.substanceid, tblBlocksubst.blockid, tblTestsubst.orderid "
      sSql += "FROM (tblBlocksubst LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
      ' Only the parsed Long is put into the SQL text, so the query always holds a plain number.
      sSql += "WHERE tblBlocksubst.blockid = " & lBlock.ToString & " ORDER BY tblBlocksubst.[position] "

      Using oDatabase As New Database(tConnection, "tblBlock")

         ' The grid is rebuilt only when SqlDataSet returns blank text. Any other return skips the
         ' rebuild and reaches the final Return False.
         If String.IsNullOrWhiteSpace(oDatabase.SqlDataSet(sSql)) Then

            ' Under Mono a grid whose current cell is kept takes no new columns after Clear.
            tblBlock.CurrentCell = Nothing
            ' A failed Clear is tried once more. A second failure is ignored, and the columns are
            ' then added anyway.
            Try
               tblBlock.Columns.Clear()
            Catch
               Try
                  tblBlock.Columns.Clear()
               Catch
               End Try
            End Try

            'Tabellenüberschriften und Grösse festlegen
            Using tbc1 As New DataGridViewTextBoxColumn With {.Name = "[position]"}
               tblBlock.Columns.Add(tbc1)
            End Using

            Using tbc1 As New DataGridViewComboBoxColumn With {.Name = "substancename", .AutoComplete = True, .FlatStyle = FlatStyle.Flat}
               ' If the item array can't be added, the error is swallowed and the combo column has
               ' no choices.
               Try : tbc1.Items.AddRange(asSubstances) : Catch : End Try
               tblBlock.Columns.Add(tbc1)
            End Using

            Using tbc1 As New DataGridViewTextBoxColumn With {.Name = "concentration"}
               tblBlock.Columns.Add(tbc1)
            End Using

            Using tbc1 As New DataGridViewTextBoxColumn With {.Name = "concentration2"}
               tblBlock.Columns.Add(tbc1)
            End Using

            Using tbc1 As New DataGridViewTextBoxColumn With {.Name = "vehicleid"}
               tblBlock.Columns.Add(tbc1)
            End Using 'vehicleid

            Using tbc1 As New DataGridViewTextBoxColumn With {.Name = "manufactureid"}
               tblBlock.Columns.Add(tbc1)
            End Using 'manufacturerid

            ' DisplayIndex 6 and 7 place the vehicle and manufacturer combos on screen in the same
            ' order as their positions in the column collection.
            Using tbc1 As New DataGridViewComboBoxColumn With {.HeaderText = oLanguage.CT("Vehikel (F3)"), .Name = "vehicle", .FlatStyle = FlatStyle.Flat, .DisplayIndex = 6}
               Try : tbc1.Items.AddRange(asVehicle) : Catch : End Try
               tblBlock.Columns.Add(tbc1)
            End Using


            Using tbc1 As New DataGridViewComboBoxColumn With {.HeaderText = oLanguage.CT("Man"), .Name = "manu_name_short", .FlatStyle = FlatStyle.Flat, .DisplayIndex = 7}
               Try : tbc1.Items.AddRange(asManufacture) : Catch : End Try
               tblBlock.Columns.Add(tbc1)
            End Using

            Using tbc1 As New DataGridViewTextBoxColumn With {.Name = "testsubstid"}
               tblBlock.Columns.Add(tbc1)
            End Using 'testsubstid

            Using tbc1 As New DataGridViewTextBoxColumn With {.Name = "substanceid"}
               tblBlock.Columns.Add(tbc1)
            End Using 'substanceid

            Using tbc1 As New DataGridViewTextBoxColumn With {.Name = "blockid"}
               tblBlock.Columns.Add(tbc1)
            End Using 'blockid

            ' The two button columns end the layout at indexes 11 and 12, so each row needs
            ' thirteen cell values.
            Using tbc1 As New DataGridViewButtonColumn With {.HeaderText = "", .Text = "∧", .Name = "up", .ReadOnly = False}
               tblBlock.Columns.Add(tbc1)
            End Using

            Using tbc1 As New DataGridViewButtonColumn With {.HeaderText = "", .Text = "∨", .Name = "down", .ReadOnly = False}
               tblBlock.Columns.Add(tbc1)
            End Using


            Dim asRow() As String = Nothing
            ' Each result row becomes one grid row, so the grid's row order follows the ORDER BY
            ' on position.
            For i As Integer = 0 To oDatabase.DataRowCount - 1
               oDatabase.GetDataRow(asRow, i)
               Dim rcbRow As New DataGridViewRow

               ' The branch tests query column 9, the order id. When it has text, that text goes
               ' straight into the display cell; otherwise GetConcentration derives the display
               ' text from the stored concentration.
               If Not String.IsNullOrWhiteSpace(asRow(9)) Then 'concentration from database NOT NULL

                  Try
                     ' The attempts fall back step by step when a dictionary lookup fails: first
                     ' the vehicle name becomes blank, then the manufacturer name comes from key
                     ' "0".
                     Try : rcbRow.CreateCells(tblBlock, asRow(0), dicDefSubstance(asRow(7)), asRow(2), asRow(9), asRow(4), asRow(5), dicDefVehicle(asRow(4)), dicDefManufacture(asRow(5)), asRow(6), asRow(7), asRow(8), "", "")
                     Catch
                        Try : rcbRow.CreateCells(tblBlock, asRow(0), dicDefSubstance(asRow(7)), asRow(2), asRow(9), asRow(4), asRow(5), "", dicDefManufacture(asRow(5)), asRow(6), asRow(7), asRow(8), "", "")
                        Catch : rcbRow.CreateCells(tblBlock, asRow(0), dicDefSubstance(asRow(7)), asRow(2), asRow(9), asRow(4), asRow(5), "", dicDefManufacture("0"), asRow(6), asRow(7), asRow(8), "", "") : End Try

                     End Try
                  Catch
                     ' This last attempt also leaves the substance name blank. If it fails too,
                     ' the error is swallowed.
                     Try : rcbRow.CreateCells(tblBlock, asRow(0), "", asRow(2), asRow(9), asRow(4), asRow(5), "", dicDefManufacture("0"), asRow(6), asRow(7), asRow(8), "", "") : Catch : End Try
                  End Try

               Else 'concentration from database IS NULL

                  Try
                     Try : rcbRow.CreateCells(tblBlock, asRow(0), dicDefSubstance(asRow(7)), asRow(2), GetConcentration(asRow(2), ""), asRow(4), asRow(5), dicDefVehicle(asRow(4)), dicDefManufacture(asRow(5)), asRow(6), asRow(7), asRow(8), "", "")
                     Catch
                        Try : rcbRow.CreateCells(tblBlock, asRow(0), dicDefSubstance(asRow(7)), asRow(2), GetConcentration(asRow(2), ""), asRow(4), asRow(5), "", dicDefManufacture(asRow(5)), asRow(6), asRow(7), asRow(8), "", "")
                        Catch : rcbRow.CreateCells(tblBlock, asRow(0), dicDefSubstance(asRow(7)), asRow(2), GetConcentration(asRow(2), ""), asRow(4), asRow(5), "", dicDefManufacture("0"), asRow(6), asRow(7), asRow(8), "", "") : End Try
                     End Try
                  Catch
                     Try : rcbRow.CreateCells(tblBlock, asRow(0), "", asRow(2), GetConcentration(asRow(2), ""), asRow(4), asRow(5), "", dicDefManufacture("0"), asRow(6), asRow(7), asRow(8), "", "") : Catch : End Try
                  End Try

               End If

               ' A row that can't be added is skipped, so one bad record doesn't stop the rest of
               ' the block from loading.
               Try : tblBlock.Rows.Add(rcbRow) : Catch : End Try

            Next

            tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

            ' Visible columns after setup: 0 position, 1 substance, 3 concentration, 6 vehicle, 7
            ' manufacturer, and 11 and 12 for the move buttons.
            tblBlock.Columns(0).HeaderText = oLanguage.CT("Position")
            tblBlock.Columns(0).ReadOnly = True
            tblBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblBlock.Columns(1).HeaderText = oLanguage.CT("Substanz (F3 = Neuanlage von Substanzen, F9 = Testsubstanz suchen)")
            tblBlock.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            tblBlock.Columns(3).HeaderText = oLanguage.CT("Konzentration")
            tblBlock.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblBlock.Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblBlock.Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblBlock.Columns(11).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblBlock.Columns(12).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells


            ' Columns 2, 4, 5, 8, 9 and 10 hold codes and ids that are kept per row but not shown.
            tblBlock.Columns(2).Visible = False
            tblBlock.Columns(4).Visible = False 'vehiclenr
            tblBlock.Columns(5).Visible = False 'manufacturenr
            tblBlock.Columns(8).Visible = False 'testsubstid
            tblBlock.Columns(9).Visible = False 'substanceid
            tblBlock.Columns(10).Visible = False 'blockid

            ' Sorting is turned off so that row order keeps matching the position numbers.
            tblBlock.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            tblBlock.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            tblBlock.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            tblBlock.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            tblBlock.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            tblBlock.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
            tblBlock.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
            tblBlock.Columns(11).SortMode = DataGridViewColumnSortMode.NotSortable
            tblBlock.Columns(12).SortMode = DataGridViewColumnSortMode.NotSortable

            'ausrichten
            tblBlock.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            tblBlock.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            tblBlock.ClearSelection()
            tblBlock.Refresh()

            ' A fresh load has no pending added row, so the flag that InsertRow and AddRow set is
            ' cleared.
            bAddRow = False

            Return True

         End If

      End Using

      ' This is reached for a non-numeric id or a failed query, and the grid is left as it was.
      Return False

   End Function

   Private Sub coBlock_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles coBlock.SelectedIndexChanged
      ' In this single-line form both labels are hidden only when bNorvivex is set and lbBlock is
      ' visible.
      If bNorvivex Then If lbBlock.Visible Then lbBlock.Visible = False : lbDate.Visible = False
      ' The text is cut at the first space: "123 Name" gives "123". Text with no space makes
      ' IndexOf return -1, so Substring throws.
      PopulateBlockMain(coBlock.Text.Substring(0, coBlock.Text.IndexOf(" "c)))
      ' sBlockIdStore is read only after PopulateBlockMain has run for the chosen block, and the
      ' same value is then kept as sActualBlockId.
      PopulateBlockData(sBlockIdStore)
      sActualBlockId = sBlockIdStore
   End Sub

   Private Function NewBlock(ByVal bHoldData As Boolean) As Boolean

      ' Nothing happens when GetNextBlock returns blank text or the number already in dfBlock, and
      ' the function returns False.
      Dim sBlock As String = GetNextBlock()

      If Not String.IsNullOrWhiteSpace(sBlock) AndAlso sBlock <> dfBlock.Text Then

         dfBlock.Text = sBlock
         ' sActualBlockId is cleared, so no loaded block id stays attached to the new number.
         sActualBlockId = ""
         If dfBlock.Text.Trim.Length > 0 Then

            ' Without bHoldData, the new number is loaded like an existing block. With it, the
            ' grid contents stay in place and are only unlocked for editing.
            If bHoldData = False Then
               PopulateBlockMain(dfBlock.Text)
               PopulateBlockData(dfBlock.Text)
            Else
               dfBlockdef.ReadOnlyField = False
               coTestart.Enabled = True
               coContactNumber.Enabled = True
               coContact.Enabled = True
               tblBlock.ReadOnly = False
               pbInsertRow.Enabled = True
               pbAddRow.Enabled = True
               pbCopyRow.Enabled = True
               pbDeleteRow.Enabled = True
               pbTestSubstances.Enabled = True
               pbSaveBlock.Enabled = True
               pbSave.Enabled = True
               lbDisable.Visible = False
               ' In bDkg mode the stored id is cleared, so the held rows no longer point at the
               ' block they came from.
               If bDkg = True Then sBlockIdStore = ""
            End If

            coBlock.Text = ""
            dfBlockdef.Focus()
            ' The block selector stays disabled while the new block is open.
            coBlock.Enabled = False

            'Date
            If bNorvivex AndAlso bNorvivexExtendedDate Then
               dtpDate.Value = GetDateTime()
               ' The current time is both the value and the upper limit. If the computed minimum
               ' is later than that limit, setting MinDate throws and the catch uses the current
               ' time instead.
               dtpDate.MaxDate = GetDateTime()
               Try : dtpDate.MinDate = NewBlockMinDate(sBlock) : Catch : dtpDate.MinDate = GetDateTime() : End Try
               ' The sentinel from NewBlockMinDate hides the date controls. The default start and
               ' any real next-day minimum show them.
               If dtpDate.MinDate <> #01/01/1900# Then
                  lbDate.Visible = True
                  dtpDate.Visible = True
               Else
                  lbDate.Visible = False
                  dtpDate.Visible = False
               End If
            End If

            Return True

         End If

      End If

      Return False

   End Function

   Private Function NewBlockMinDate(ByVal sBlock As String) As Date

      ' This default start is returned for a non-numeric id and when no earlier block has this
      ' number.
      Dim dateMinStart As Date = #01/01/1980#
      Dim asLastBlock As String() = Nothing

      Dim lBlock As Long
      If Not Long.TryParse(sBlock, lBlock) Then Return dateMinStart

      ' Sorting by blockid descending makes row 0 the most recent record with this block number.
      Dim sSql As String = "SELECT block_to from tblBlock WHERE blocknr = " & lBlock.ToString & " ORDER BY blockid DESC "

      Using oDatabase As New Database(tConnection, "tblBlock")

         oDatabase.SqlDataSet(sSql)
         If oDatabase.DataRowCount = 0 Then Return dateMinStart

         oDatabase.GetDataRow(asLastBlock, 0)
         ' An empty block_to on that record gives the sentinel, and so does an unparseable one
         ' below.
         If String.IsNullOrWhiteSpace(asLastBlock(0)) Then
            dateMinStart = #01/01/1900#
         Else
            ' The earliest allowed date is the day after the last block ended: an end on day D
            ' gives D+1. CDate parses the text with the current culture.
            Try : dateMinStart = CDate(asLastBlock(0)).AddDays(1) : Catch : dateMinStart = #01/01/1900# : End Try
         End If

      End Using

      Return dateMinStart

   End Function

   Private Sub tblBlock_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.CellValueChanged

      ' While bRowChange is set, no converting and no "999" check run at all.
      If bRowChange Then Exit Sub

      ' Only edits to display column 3 in a real row are converted. bLoadData is set while this
      ' handler writes column 3 itself, so the change event that write raises doesn't convert
      ' again. After the block, the handler also clears column 5 whenever column 3 reads "999".
      If bLoadData = False AndAlso e.ColumnIndex = 3 AndAlso e.RowIndex > -1 Then

         bLoadData = True

         ' The typed text is read twice: once as a numeric concentration code and once as a
         ' possible manual concentration text. A manual text, when present, is shown unchanged;
         ' otherwise the code is formatted for display.
         Dim iConcentration As Integer = SetConcentration(tblBlock.Item(e.ColumnIndex, e.RowIndex).Value.ToString)
         Dim sConcentration2 = SetConcentrationManConcentration(tblBlock.Item(e.ColumnIndex, e.RowIndex).Value.ToString)
         Dim sDisplayConcentration As String = GetConcentration(iConcentration.ToString, "")

         If Not String.IsNullOrWhiteSpace(sConcentration2) Then
            tblBlock.Item(3, e.RowIndex).Value = sConcentration2
         Else
            tblBlock.Item(3, e.RowIndex).Value = sDisplayConcentration
         End If

         ' The hidden column 2 always receives the numeric code, even when column 3 shows manual
         ' text.
         tblBlock.Item(2, e.RowIndex).Value = iConcentration.ToString

         bLoadData = False

      End If

      'Bei pur keine Konzentration reihen.
      Try : If tblBlock.Item(3, e.RowIndex).Value.ToString = "999" Then tblBlock.Item(5, e.RowIndex).Value = ""
      Catch : End Try

   End Sub

   Private Sub InsertRow()
      ' The pending edit is committed first, so the blank-row check sees the current cell values.
      tblBlock.EndEdit()

      For i As Integer = 0 To tblBlock.RowCount - 1
         Try
            ' Only one unfilled row is allowed. A cell whose Value is Nothing throws here and is
            ' skipped, so only empty text counts as blank.
            If String.IsNullOrWhiteSpace(tblBlock.Item(1, i).Value.ToString) Then
               MessageBox.Show(oLanguage.CT("Es existiert bereits eine leere Zeile zum Einfügen von Daten!"), oLanguage.CT("Zeile einfügen"))
               tblBlock.Focus()
               tblBlock.Rows(i).Cells(1).Selected = True
               tblBlock.Focus()
               Exit Sub
            End If
         Catch
         End Try
      Next

      ' Eine neue Leerzeile generieren und einfügen
      Using rowNew As New DataGridViewRow
         ' A new row starts with code "999", the display text "pur", manufacturer id 0 and the
         ' manufacturer name for key "0". The block id and the button cells are left at their
         ' defaults.
         rowNew.CreateCells(tblBlock, "", "", "999", oLanguage.CT("pur"), "", 0, "", dicDefManufacture("0"), "", "")

         Try
            ' The new row goes in at the selected row's index, above the selection.
            Dim iFirstIndex As Integer = tblBlock.SelectedCells(0).RowIndex
            tblBlock.Focus()
            tblBlock.Rows.InsertRange(iFirstIndex, rowNew)
            tblBlock.ClearSelection()
            tblBlock.Rows(iFirstIndex).Cells(1).Selected = True
            bAddRow = True
         Catch
            tblBlock.Focus()
            ' With no selected cell, SelectedCells(0) throws and the row goes to the top instead.
            tblBlock.Rows.InsertRange(0, rowNew)
            tblBlock.Rows(0).Cells(1).Selected = True
            bAddRow = True
         End Try
      End Using

      ' die Nummerierung in Spalte 0 nachziehen
      Try
         ' Positions are rewritten as 1-based row numbers. Inserting above row 3 of 5 makes the
         ' new row 3, and the old rows 3 to 5 become 4 to 6.
         For i As Integer = 0 To tblBlock.Rows.Count - 1
            tblBlock.Item(0, i).Value = (i + 1).ToString
         Next
      Catch
      End Try
   End Sub

   Private Sub AddRow()

      tblBlock.EndEdit()

      For i As Integer = 0 To tblBlock.RowCount - 1
         Try
            If String.IsNullOrWhiteSpace(tblBlock.Item(1, i).Value.ToString) Then
               MessageBox.Show(oLanguage.CT("Es existiert bereits eine leere Zeile zum Einfügen von Daten!"), oLanguage.CT("Zeile einfügen"))
               tblBlock.Focus()
               tblBlock.Rows(i).Cells(1).Selected = True
               Exit Sub
            End If
         Catch
         End Try
      Next

      Using rowNew As New DataGridViewRow
         rowNew.CreateCells(tblBlock, "", "", "999", oLanguage.CT("pur"), "", 0, "", dicDefManufacture("0"), "", "")

         Try
            ' Unlike InsertRow, this puts the new row below the selected one.
            Dim iIndex As Integer = tblBlock.SelectedCells(0).RowIndex + 1
            tblBlock.Focus()
            tblBlock.Rows.InsertRange(iIndex, rowNew)
            DirectCast((tblBlock.Rows(iIndex).Cells(1)), DataGridViewComboBoxCell).Selected = True
            bAddRow = True
         Catch  'no Selectedrow
            ' With no selection, the row is added at the end, and its substance cell is selected.
            tblBlock.Rows.Add(rowNew)
            tblBlock.Focus()
            DirectCast((tblBlock.Rows(tblBlock.RowCount - 1).Cells(1)), DataGridViewComboBoxCell).Selected = True
            bAddRow = True
         End Try
      End Using

      'Nummerierung
      Try
         For j As Integer = 0 To tblBlock.Rows.Count - 1
            tblBlock.Item(0, j).Value = (j + 1).ToString
         Next
      Catch
      End Try

   End Sub

   Private Sub CopyRow()
      tblBlock.EndEdit()

      Dim rowNew As DataGridViewRow

      Try
         tblBlock.Focus()
         ' Clone returns the row's cells without their values, so the loop below copies each value
         ' over, hidden ids included.
         rowNew = DirectCast(tblBlock.Rows(tblBlock.SelectedCells(0).RowIndex).Clone, DataGridViewRow)

         For i As Integer = 0 To rowNew.Cells.Count - 1
            rowNew.Cells(i).Value = tblBlock.Rows(tblBlock.SelectedCells(0).RowIndex).Cells(i).Value
         Next

         ' The copy goes in above the original. There is no blank-row check here, and bAddRow is
         ' left unchanged.
         tblBlock.Rows.InsertRange(tblBlock.SelectedCells(0).RowIndex, rowNew)

      Catch 'wenn unter letzte Zeile geklickt wird

         Try
            ' With no selection, the first row is copied to the top. An empty grid makes this fail
            ' silently.
            rowNew = DirectCast(tblBlock.Rows(0).Clone, DataGridViewRow)
            For i As Integer = 0 To rowNew.Cells.Count - 1
               rowNew.Cells(i).Value = tblBlock.Rows(0).Cells(i).Value
            Next

            tblBlock.Rows.InsertRange(0, rowNew)

         Catch
         End Try

      End Try

      'Nummerierung
      Try
         For j As Integer = 0 To tblBlock.RowCount - 1
            tblBlock.Item(0, j).Value = (j + 1).ToString
         Next
      Catch
      End Try

   End Sub

   Private Sub DeleteRow()

      tblBlock.EndEdit()

      Try
         ' The selected row is removed without asking, and the positions are then renumbered.
         tblBlock.Rows.RemoveAt(tblBlock.SelectedCells(0).RowIndex)

         For j As Integer = 0 To tblBlock.RowCount - 1
            tblBlock.Item(0, j).Value = (j + 1).ToString
         Next
         ' bAddRow is reset only when the grid ends up empty or the removal fails, for example
         ' with no selection.
         If tblBlock.RowCount = 0 Then bAddRow = False

      Catch
         bAddRow = False
      End Try

   End Sub

   Public Sub OpenEditor(ByVal sFile As String)

      Dim sEditor As String

      Try
         ' A missing or failing option gives an empty path, which then fails the file check.
         sEditor = oOptions("EditorPath").ToString
      Catch
         sEditor = ""
      End Try

      ' Without an existing editor file, the file is passed to Functions.OpenApplication. That
      ' path is also used when starting the editor throws.
      If Not Files.ExistFile(sEditor) Then
         Functions.OpenApplication(sFile, ProcessWindowStyle.Normal)
      Else
         Try
            Using proc As New System.Diagnostics.Process()
               proc.StartInfo.FileName = sEditor
               ' The file path is wrapped in quotes, so a path with spaces reaches the editor as
               ' one argument.
               proc.StartInfo.Arguments = """" & sFile & """"
               proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
               ' Leaving the Using disposes only the Process object. The editor that was started
               ' keeps running.
               proc.Start()
            End Using
         Catch
            Functions.OpenApplication(sFile, ProcessWindowStyle.Normal)
         End Try
      End If

   End Sub

   Private Function GetHeader() As String

      ' Unlike the EditorPath lookup, a missing key is checked first and gives an empty header.
      If oOptions.ContainsKey("Header") Then
         Return oOptions("Header").ToString
      Else
         Return ""
      End If

   End Function

End Class
