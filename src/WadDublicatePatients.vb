Imports System.ComponentModel
''' <summary>
''' Finds groups of rows in tblPatient that share surname, first name, sex and birth date, shows the
''' records of the selected group, and merges the records the user ticks into one chosen base
''' record. Selecting a group in tblDublicate makes PopulatePatient fill tblData, which has a base
''' checkbox, a merge checkbox and one row per patient. pbSave reads those ticks and calls
''' MergePatient for each record to move, then reloads the groups. The options dictionary from the
''' constructor is shared state: loading, printing and opening an editor all read their colours,
''' style, header, footer, logo and output settings from it. Print builds a report of every group,
''' using PopulatePatient2 for each group's records, and sends it to the printer, to a file or to an
''' Office export.
''' </summary>
Public Class WadDublicatePatients

#Region " Variables "

	''' <summary>
	''' Translates every user-visible string through CT and restyles the form. It is disposed in the
	''' Disposed handler.
	''' </summary>
	Private oLanguage As New Language
	''' <summary>
	''' Set in the Load handler and applied by PopulateDublicates, so it must be assigned before the
	''' first population runs.
	''' </summary>
	Private oAlternatingRowsColor As System.Drawing.Color
	''' <summary>
	''' The constructor replaces this instance with the caller's connection, and every Database
	''' built in this form uses it.
	''' </summary>
	Private tConnection As DB_Connection = New DB_Connection
	''' <summary>
	''' Starts as an empty dictionary. The constructor swaps it for the caller's dictionary only
	''' when that argument is not Nothing, so the ContainsKey calls elsewhere never meet Nothing
	''' through this path.
	''' </summary>
	Private oOptions As New Dictionary(Of String, Object)
	''' <summary>
	''' Set to True only after a merge succeeds. The closing handler reads it to decide whether to
	''' show the refresh reminder.
	''' </summary>
	Private bShowMessage As Boolean = False
	''' <summary>
	''' Appended after the Header option text in GetReportHeader. No shown code assigns it, so it
	''' adds nothing unless changed elsewhere.
	''' </summary>
	Private sHeaderText As String = ""
	''' <summary>
	''' Integer copy of the Style option. It is handed to DocumentPrinting so printouts use the same
	''' style as the form.
	''' </summary>
	Private nStyle As Integer = 0

#End Region

	''' <summary>
	''' The Style option is cast to the language enum and also converted to an integer. A value that
	''' cannot be converted throws here, before the form exists. Style is set on oLanguage before
	''' FormChangeLanguage runs on the form.
	''' </summary>
	Public Sub New(ByVal tConnection As DB_Connection, _
				   ByVal oOptions As Dictionary(Of String, Object))
		' This call is required by the designer.
		InitializeComponent()
		' Add any initialization after the InitializeComponent() call.

		If Not oOptions Is Nothing Then
			If oOptions.ContainsKey("Style") Then
				oLanguage.Style = CType(oOptions.Item("Style"), Language.ControlStyle)
				nStyle = Convert.ToInt32(oOptions.Item("Style"))
			End If
			' Keeps the caller's dictionary itself, so later changes the caller makes to it are
			' seen when the form loads or prints.
			Me.oOptions = oOptions
		End If

		oLanguage.FormChangeLanguage(Me, "")
		Me.tConnection = tConnection
	End Sub

	Private Sub WadDublicatePatients_Load(ByVal sender As Object, _
										  ByVal e As System.EventArgs) _
										  Handles Me.Load

		' AlternatingRowsColor is stored as an ARGB integer and goes through CInt and
		' Color.FromArgb. Without that option, a fixed light RGB colour is used instead.
		If oOptions.ContainsKey("AlternatingRowsColor") Then
			Me.oAlternatingRowsColor = System.Drawing.Color.FromArgb(CInt(oOptions.Item("AlternatingRowsColor")))
		Else
			Me.oAlternatingRowsColor = System.Drawing.Color.FromArgb(254, 254, 216)
		End If

		' Runs after the colour is chosen because PopulateDublicates applies oAlternatingRowsColor
		' to the grid.
		PopulateDublicates()
	End Sub

	Private Sub pbClose_Click(ByVal sender As System.Object, _
							  ByVal e As System.EventArgs) _
							  Handles pbClose.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Scans every row of tblData. Column 0 is the base tick, column 1 the merge tick, and column 2
	''' the patient number. For example, if row 101 is ticked as base and rows 102 and 103 as merge,
	''' sMainPatient is "101", sDeletePatient is {"102","103"}, and the prompt reads
	''' "...Patientennummern 102, 103 nach Patientennummer 101 überführen?".
	''' </summary>
	Private Sub pbSave_Click(ByVal sender As System.Object, _
							 ByVal e As System.EventArgs) _
							 Handles pbSave.Click
		Dim sMainPatient As String = ""
		Dim sDeletePatient() As String = Nothing

		For nRow As Integer = 0 To tblData.RowCount - 1
			If CBool(tblData.Item(ColumnIndex:=0, _
								  RowIndex:=nRow).Value) Then
				' If several rows carried a base tick, the last one scanned would win.
				' CellValueChanged keeps at most one ticked.
				sMainPatient = tblData.Item(ColumnIndex:=2, _
										  RowIndex:=nRow).Value.ToString
			End If

			If CBool(tblData.Item(ColumnIndex:=1, _
								  RowIndex:=nRow).Value) Then
				If sDeletePatient Is Nothing Then
					ReDim sDeletePatient(0)
					sDeletePatient(0) = tblData.Item(ColumnIndex:=2, _
												  RowIndex:=nRow).Value.ToString
				Else
					' Grows the array by one slot and writes into the new last index. For example,
					' a length of 1 becomes 2 and the value goes to index 1.
					ReDim Preserve sDeletePatient(sDeletePatient.Length)
					sDeletePatient(sDeletePatient.Length - 1) = tblData.Item(ColumnIndex:=2, _
																		  RowIndex:=nRow).Value.ToString
				End If
			End If
		Next

		Dim sMessage As String = ""

		' The base is checked before the merge list, so when both are missing only the base
		' message appears.
		If String.IsNullOrWhiteSpace(sMainPatient) Then
			MessageBox.Show(oLanguage.CT("Wählen Sie zuerst einen Patienten als Basis aus!"), Me.Text)
			Exit Sub
		End If

		If sDeletePatient Is Nothing Then
			MessageBox.Show(oLanguage.CT("Keine Patientennummer zum Zusammenführen ausgewählt!"), Me.Text)
			Exit Sub
		Else
			For ix As Integer = 0 To sDeletePatient.Length - 1
				If Not String.IsNullOrWhiteSpace(sMessage) Then
					sMessage = sMessage & ", "
				End If
				sMessage = sMessage & sDeletePatient(ix)
			Next

			' Only the wording changes: the plural form is used when more than one number will be
			' moved.
			If sDeletePatient.Length > 1 Then
				sMessage = oLanguage.CT("Wollen Sie die Patientennummern") & " " & sMessage & " " & oLanguage.CT("nach Patientennummer") & " " & sMainPatient & " " & oLanguage.CT("überführen?")
			Else
				sMessage = oLanguage.CT("Wollen Sie die Patientennummer") & " " & sMessage & " " & oLanguage.CT("nach Patientennummer") & " " & sMainPatient & " " & oLanguage.CT("überführen?")
			End If

			' Button2 (Cancel) is the default button, so pressing Enter does not start the merge.
			If MessageBox.Show(sMessage, Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
				'überführen
				Dim sError As String = ""
				' Every selected record is merged even if an earlier one returned error text. The
				' texts are concatenated, one number per line.
				For ix As Integer = 0 To sDeletePatient.Length - 1
					sError = sError & MergePatient(sMainPatient, sDeletePatient(ix))
				Next

				' When any error text came back, the groups are not reloaded and bShowMessage
				' stays unchanged. Only the success branch refreshes the list and arms the closing
				' reminder.
				If Not String.IsNullOrWhiteSpace(sError) Then
					MessageBox.Show(oLanguage.CT("Während der Zusammenführung ist ein Fehler aufgetreten!" & Environment.NewLine & sError), Me.Text, _
									MessageBoxButtons.OK, MessageBoxIcon.Error)
					Exit Sub
				Else
					MessageBox.Show(oLanguage.CT("Zusammenführung erfolgreich abgeschlossen!"), Me.Text)
					PopulateDublicates()
					bShowMessage = True
				End If

			End If

		End If
	End Sub

	''' <summary>
	''' Returns the number to delete plus a newline when either number does not parse as a Long, and
	''' runs no SQL in that case. After a successful parse, sError is never assigned, so the
	''' function returns an empty string whatever the statements do. Because both values are parsed
	''' to Long, only their numeric text is placed into the SQL.
	''' </summary>
	Private Function MergePatient(ByVal sPatientBase As String, _
								  ByVal sPatientDelete As String) As String
		Dim sError As String = ""
		Dim nPatientBase As Long
		Dim nPatientDelete As Long

		If Not Long.TryParse(sPatientBase, nPatientBase) OrElse Not Long.TryParse(sPatientDelete, nPatientDelete) Then
			Return sPatientDelete & Environment.NewLine
		End If

		Using tDatabase As New Database(mtConnection:=tConnection, _
										msTable:="tblData")
			Dim sSql As String = ""

			' Moves the case rows of both case tables to the base patient before the duplicate
			' patient row is deleted. That way the case rows already point to the base patient
			' when the old patient row disappears.
			sSql = "UPDATE tblCaseALDATRA " & _
				   "SET ipatid = " & nPatientBase.ToString & "  " & _
				   "WHERE tblCaseALDATRA.ipatid = " & nPatientDelete.ToString & " "
			tDatabase.SqlDataSet(sSqlCommand:=sSql)

			sSql = "UPDATE tblCaseNORVIVEX " & _
				   "SET ipatid = " & nPatientBase.ToString & " " & _
				   "WHERE tblCaseNORVIVEX.ipatid = " & nPatientDelete.ToString & " "
			tDatabase.SqlDataSet(sSqlCommand:=sSql)

			sSql = "DELETE FROM tblPatient " & _
				   "WHERE tblPatient.ipatid = " & nPatientDelete.ToString & " "
			tDatabase.SqlDataSet(sSqlCommand:=sSql)
		End Using
		Return sError
	End Function

	''' <summary>
	''' Groups tblPatient by the four identifying fields and keeps only groups with more than one
	''' row. The result columns are therefore count, name, first name, sex and birth date, at
	''' indexes 0 to 4. PopulatePatient and PopulatePatient2 read indexes 1 to 4 as their filter.
	''' </summary>
	Private Sub PopulateDublicates()
		Using tDatabase As New Database(tConnection, _
										"tblData")
			Dim sSql As String = "SELECT COUNT(1), patname, patfirstname, sex, birthdate "
			sSql = sSql & "FROM tblPatient GROUP BY patname, patfirstname, sex, birthdate HAVING COUNT(1) > 1 "
			tDatabase.SqlDataSet(sSql)

			' If binding fails, the error is swallowed and the grid keeps its previous data
			' source. The formatting block below still runs.
			Try
				tblDublicate.DataSource = tDatabase.GetDataSet.Tables(0)
			Catch
			End Try

			' Formatting has its own Try, so a grid with fewer than five columns just skips the
			' remaining settings. All five columns are read-only because the group list is only
			' used for selection.
			Try
				Me.tblDublicate.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
				tblDublicate.Columns(0).HeaderText = oLanguage.CT("Anzahl Einträge")
				tblDublicate.Columns(0).ReadOnly = True
				tblDublicate.Columns(1).HeaderText = oLanguage.CT("Name")
				tblDublicate.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
				tblDublicate.Columns(1).ReadOnly = True
				tblDublicate.Columns(2).HeaderText = oLanguage.CT("Vorname")
				tblDublicate.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
				tblDublicate.Columns(2).ReadOnly = True
				tblDublicate.Columns(3).HeaderText = oLanguage.CT("Geschlecht")
				tblDublicate.Columns(3).ReadOnly = True
				tblDublicate.Columns(4).HeaderText = oLanguage.CT("Geburtsdatum")
				tblDublicate.Columns(4).ReadOnly = True
			Catch
			End Try
		End Using
	End Sub

#Region " Double Patient List "
	''' <summary>
	''' Loads the records of the group under tblDublicate's current row. If there is no current row,
	''' CurrentRow.Index throws, the outer Catch swallows it, and tblData is left as it was. Text
	''' values have single quotes doubled before they go into the SQL. The birth date goes through
	''' Date2ISODate and then SQLDateString to get the database's date literal.
	''' </summary>
	Private Sub PopulatePatient()
		Try
			Using tDatabase As New Database(tConnection, "tblData")
				Using tFallDatabase As New Database(mtConnection:=tConnection, _
													msTable:="tblData")
					Dim sSqLDate As String = Date2ISODate(CDate(tblDublicate.Item(ColumnIndex:=4, _
																				  RowIndex:=tblDublicate.CurrentRow.Index).Value))
					sSqLDate = tDatabase.SQLDateString(sSqLDate)
					' The query yields 17 columns so they line up with the 17 grid columns: two
					' leading zeros for the checkboxes, the patient fields in grid order, and an
					' empty last value that is filled with case numbers later. Rows are sorted by
					' datecurrent.
					Dim sSql As String = "SELECT 0, 0, ipatid, adminid, patname, patfirstname, birthname, birthdate, sex, " & _
										 "street, zipcode, city, country, phone_work, phone_athome, datecurrent, '' " & _
										 "FROM tblPatient WHERE patname = '" & tblDublicate.Item(ColumnIndex:=1, RowIndex:=tblDublicate.CurrentRow.Index).Value.ToString.Replace("'", "''") & "' " & _
										 "AND patfirstname = '" & tblDublicate.Item(ColumnIndex:=2, RowIndex:=tblDublicate.CurrentRow.Index).Value.ToString.Replace("'", "''") & "' " & _
										 "AND sex = '" & tblDublicate.Item(ColumnIndex:=3, RowIndex:=tblDublicate.CurrentRow.Index).Value.ToString.Replace("'", "''") & "' " & _
										 "AND birthdate = " & sSqLDate & " " & _
										 "ORDER BY datecurrent "
					tDatabase.SqlDataSet(sSql)

					' Rows are cleared on every call. The columns are built only on the first
					' call, when ColumnCount is still 0.
					tblData.Rows.Clear()
					Try
						If tblData.ColumnCount = 0 Then
							Using oColumn As New DataGridViewCheckBoxColumn
								oColumn.Name = oLanguage.CT("Basis")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewCheckBoxColumn
								oColumn.Name = oLanguage.CT("Überführen")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Patienten-Nr.")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("KIS Pat-ID (Stamm-Nr.)")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Name")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Vorname")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Geburtsname")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Geburtsdatum")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Geschlecht")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Straße")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Postleitzahl")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Stadt")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Land")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Telefon (Arbeit)")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Telefon (Privat)")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Erfassungsdatum")
								tblData.Columns.Add(oColumn)
							End Using

							Using oColumn As New DataGridViewTextBoxColumn
								oColumn.Name = oLanguage.CT("Fälle")
								tblData.Columns.Add(oColumn)
							End Using
						End If
					Catch
					End Try

					Try
						Dim ArrayRow() As String = Nothing
						Dim ArrayFallData() As String = Nothing
						' For each patient, reads that patient's fallid values from tblCaseALDATRA
						' and joins them into index 16 with ", ". For example, cases 5 and 9 give
						' "5, 9". Indexes 0 and 1 are set to "false" so both checkboxes start
						' unticked.
						For i As Integer = 0 To tDatabase.DataRowCount - 1
							tDatabase.GetDataRow(ArrayRow, i)

							Using oRow As New DataGridViewRow
								' A failure on one patient skips only that row. The other rows of
								' the group are still added.
								Try
									Dim sSqlCount As String = "SELECT fallid from tblCaseALDATRA WHERE ipatid = " & ArrayRow(2)
									' The same case Database is reused for every patient, so it is
									' cleared before each query.
									tFallDatabase.ClearDataSet()
									tFallDatabase.SqlDataSet(sSqlCount)

									For ix As Integer = 0 To tFallDatabase.DataRowCount - 1
										tFallDatabase.GetDataRow(ArrayFallData, ix)
										If ArrayRow(16).Length > 0 Then
											ArrayRow(16) += ", "
										End If
										ArrayRow(16) += ArrayFallData(0)
									Next
									ArrayRow(0) = "false"
									ArrayRow(1) = "false"
									oRow.CreateCells(tblData, ArrayRow)
									tblData.Rows.Add(oRow)
								Catch
								End Try
							End Using
						Next
					Catch
					End Try

					' Changes the fill mode of tblDublicate's first two columns, not tblData's,
					' and does so on every repopulation.
					tblDublicate.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
					tblDublicate.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


					Try
						' Every column from index 2 on is read-only, so only the base and merge
						' checkboxes can be edited.
						For i As Integer = 2 To tblData.ColumnCount - 1
							tblData.Columns(i).ReadOnly = True
							tblData.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
						Next
					Catch
					End Try

				End Using
			End Using
		Catch
		End Try
	End Sub

	''' <summary>
	''' Runs the same query as PopulatePatient, but for the tblDublicate row given by nRowNumber,
	''' and without the two checkbox zeros. That gives 15 values: ipatid at index 0 and the joined
	''' case numbers at index 14, matching the 15 entries of Print's TableHeader. Any failure before
	''' the loop returns an empty list. A failure on one patient drops only that patient.
	''' </summary>
	Private Function PopulatePatient2(ByVal nRowNumber As Integer) As List(Of String())
		Dim ArrayRow() As String = Nothing
		Dim tPatientData As New List(Of String())
		Try
			Using tDatabase As New Database(tConnection, "tblData")
				Using tFallDatabase As New Database(mtConnection:=tConnection, _
													msTable:="tblData")
					Dim sSqLDate As String = Date2ISODate(CDate(tblDublicate.Item(ColumnIndex:=4, _
																				  RowIndex:=nRowNumber).Value))
					sSqLDate = tDatabase.SQLDateString(sSqLDate)
					Dim sSql As String = "SELECT ipatid, adminid, patname, patfirstname, birthname, birthdate, sex, " & _
										 "street, zipcode, city, country, phone_work, phone_athome, datecurrent, '' " & _
										 "FROM tblPatient WHERE patname = '" & tblDublicate.Item(ColumnIndex:=1, RowIndex:=nRowNumber).Value.ToString.Replace("'", "''") & "' " & _
										 "AND patfirstname = '" & tblDublicate.Item(ColumnIndex:=2, RowIndex:=nRowNumber).Value.ToString.Replace("'", "''") & "' " & _
										 "AND sex = '" & tblDublicate.Item(ColumnIndex:=3, RowIndex:=nRowNumber).Value.ToString.Replace("'", "''") & "' " & _
										 "AND birthdate = " & sSqLDate & " " & _
										 "ORDER BY datecurrent "
					tDatabase.SqlDataSet(sSql)

					Try
						Dim ArrayFallData() As String = Nothing
						For i As Integer = 0 To tDatabase.DataRowCount - 1
							tDatabase.GetDataRow(ArrayRow, i)

							Using oRow As New DataGridViewRow
								Try
									Dim sSqlCount As String = "SELECT fallid from tblCaseALDATRA WHERE ipatid = " & ArrayRow(0)
									tFallDatabase.ClearDataSet()
									tFallDatabase.SqlDataSet(sSqlCount)

									For ix As Integer = 0 To tFallDatabase.DataRowCount - 1
										tFallDatabase.GetDataRow(ArrayFallData, ix)
										If ArrayRow(14).Length > 0 Then
											ArrayRow(14) += ", "
										End If
										ArrayRow(14) += ArrayFallData(0)
									Next
									' Adds the row array itself to the list, so the caller gets
									' the same array instances that GetDataRow filled.
									tPatientData.Add(ArrayRow)
								Catch
								End Try
							End Using
						Next
					Catch
					End Try
				End Using
			End Using
		Catch
		End Try

		Return tPatientData

	End Function

#End Region

	''' <summary>
	''' Every selection change rebuilds tblData, so ticks made for the previous group are lost.
	''' </summary>
	Private Sub tblDublicate_SelectionChanged(ByVal sender As Object, _
											  ByVal e As System.EventArgs) _
											  Handles tblDublicate.SelectionChanged
		PopulatePatient()
	End Sub

	''' <summary>
	''' Commits the checkbox edit at once, so CellValueChanged fires on the click rather than when
	''' focus leaves the cell. This is what lets the tick rules below act immediately.
	''' </summary>
	Private Sub tblData_CurrentCellDirtyStateChanged(ByVal sender As Object, _
													 ByVal e As System.EventArgs) _
													 Handles tblData.CurrentCellDirtyStateChanged
		If tblData.IsCurrentCellDirty Then
			tblData.CommitEdit(DataGridViewDataErrorContexts.Commit)
		End If
	End Sub

	''' <summary>
	''' Keeps two rules: at most one row has a base tick, and no row is ticked both as base and as
	''' merge. For example, ticking base in row 2 clears merge in row 2 and base in every other row.
	''' Those False assignments raise this event again, and for a False value it does nothing.
	''' </summary>
	Private Sub tblData_CellValueChanged(ByVal sender As Object, _
										 ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
										 Handles tblData.CellValueChanged
		' The cell that changed is e's: a tick is committed while another cell is current. Only a tick
		' clears the other boxes, as Mono reports every value set, an unchanged one too.
		If e.ColumnIndex = 0 Then
			If CBool(tblData.Item(ColumnIndex:=0, RowIndex:=e.RowIndex).Value) Then
				tblData.Item(ColumnIndex:=1, RowIndex:=e.RowIndex).Value = False

				For i As Integer = 0 To tblData.RowCount - 1
					If i <> e.RowIndex Then
						tblData.Item(ColumnIndex:=0, RowIndex:=i).Value = False
					End If
				Next
			End If
		ElseIf e.ColumnIndex = 1 Then
			If CBool(tblData.Item(ColumnIndex:=1, RowIndex:=e.RowIndex).Value) Then
				tblData.Item(ColumnIndex:=0, RowIndex:=e.RowIndex).Value = False
			End If
		End If
	End Sub

	''' <summary>
	''' Shows the refresh reminder when the form closes, but only if at least one merge succeeded
	''' during this session.
	''' </summary>
	Private Sub WadDublicatePatients_Closing(ByVal sender As Object, _
											ByVal e As System.ComponentModel.CancelEventArgs) _
											Handles Me.FormClosing
		If bShowMessage Then
			MessageBox.Show(oLanguage.CT("Führen Sie einen Refresh aus um die Änderungen zu aktualisieren!"), Me.Text, _
							MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub

#Region " Print "
	''' <summary>
	''' nDocumentType 0 prints, 1 exports to a file, 2 exports through OfficeOutput, and any other
	''' value also prints. The document is built in this order: the group grid tblDublicate, then
	''' blank lines, then for each group a bold header row followed by one row per patient, and
	''' finally the page header and footer.
	''' </summary>
	Private Sub Print(ByVal nDocumentType As Integer)
		' Spaltenüberschriften ( Für alle Tabellen die Länge der Feldnamen Array )
		Dim TableHeader(14) As String
		TableHeader(0) = oLanguage.CT("Patienten-Nr.")
		TableHeader(1) = oLanguage.CT("KIS Pat-ID (Stamm-Nr.)")
		TableHeader(2) = oLanguage.CT("Name")
		TableHeader(3) = oLanguage.CT("Vorname")
		TableHeader(4) = oLanguage.CT("Geburtsname")
		TableHeader(5) = oLanguage.CT("Geburtsdatum")
		TableHeader(6) = oLanguage.CT("Geschlecht")
		TableHeader(7) = oLanguage.CT("Straße")
		TableHeader(8) = oLanguage.CT("Postleitzahl")
		TableHeader(9) = oLanguage.CT("Stadt")
		TableHeader(10) = oLanguage.CT("Land")
		TableHeader(11) = oLanguage.CT("Telefon (Arbeit)")
		TableHeader(12) = oLanguage.CT("Telefon (Privat)")
		TableHeader(13) = oLanguage.CT("Erfassungsdatum")
		TableHeader(14) = oLanguage.CT("Fälle")

		Using oPrintDocument As New DocumentPrinting(nStyle)
			' If the PreviewPages option is missing, the printout is previewed.
			If oOptions.ContainsKey("PreviewPages") Then
				oPrintDocument.Preview = CBool(oOptions.Item("PreviewPages"))
			Else
				oPrintDocument.Preview = True
			End If

			oPrintDocument.PreviewWindowState = FormWindowState.Maximized
			oPrintDocument.DocumentName = Me.Text
			oPrintDocument.PrintPaperFoldings = True
			oPrintDocument.PrintDocumentName = True
			oPrintDocument.PrintPageNumber = True
			oPrintDocument.PrintPrintingDate = True
			oPrintDocument.PrintBorder = False
			oPrintDocument.Landscape = True
			oPrintDocument.MarginsTop = 59
			oPrintDocument.MarginsBottom = 39
			oPrintDocument.MarginsLeft = 39
			oPrintDocument.MarginsRight = 39
			oPrintDocument.BaseFont = New Font(Me.Font.FontFamily, 8.25)
			' The simple page number replaces the full page number, so the two are never both on.
			If oOptions.ContainsKey("PrintSimplePageNumber") AndAlso CBool(oOptions.Item("PrintSimplePageNumber")) Then
				oPrintDocument.PrintPageNumber = False
				oPrintDocument.PrintSimplePageNumber = True
			End If
			'---------------------------------------------------------------------------------------------
			' DataGridView
			oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataGridView
			' The single tDocument object is filled and passed to AddDocument again and again. Any
			' field not reassigned before a call keeps the value from the previous block.
			oPrintDocument.tDocument.oData = tblDublicate
			' Spaltenbreiten
			Dim sWidth As String = ""
			' Joins the grid's column widths with commas. For example, widths of 60, 120 and 80
			' give "60,120,80".
			For x As Integer = 0 To tblDublicate.ColumnCount - 1
				If Not String.IsNullOrWhiteSpace(sWidth) Then
					sWidth = sWidth & ","
				End If
				sWidth = sWidth & tblDublicate.Columns(x).Width.ToString
			Next
			oPrintDocument.tDocument.sColumnWidths = sWidth
			oPrintDocument.tDocument.dicColumnHeaderNames = New Dictionary(Of Integer, String)
			' Spaltenüberschriften
			For x As Integer = 0 To tblDublicate.ColumnCount - 1
				oPrintDocument.tDocument.dicColumnHeaderNames.Add(x, tblDublicate.Columns(x).HeaderText)
			Next
			oPrintDocument.tDocument.bHeader = True ' Spaltenüberschriften drucken ?
			' Grids with more than ten columns get the smallest font. Others get 8.25.
			If tblDublicate.ColumnCount > 10 Then
				oPrintDocument.tDocument.oFont = New Font(Me.Font.FontFamily, 5, FontStyle.Regular)
			ElseIf tblDublicate.ColumnCount > 10 Then
				oPrintDocument.tDocument.oFont = New Font(Me.Font.FontFamily, 6.25, FontStyle.Regular)
			Else
				oPrintDocument.tDocument.oFont = New Font(Me.Font.FontFamily, 8.25, FontStyle.Regular)
			End If
			oPrintDocument.AddDocument(oPrintDocument.tDocument)
			'---------------------------------------------------------------------------------------------

			'---------------------------------------------------------------------------------------------
			' Leerzeilen
			oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
			oPrintDocument.tDocument.oData = " " & Environment.NewLine & " " & Environment.NewLine & " "
			oPrintDocument.AddDocument(oPrintDocument.tDocument)
			'---------------------------------------------------------------------------------------------

			For nRow As Integer = 0 To tblDublicate.RowCount - 1
				' Queries the database again for every group, through PopulatePatient2, using that
				' group's row index.
				Dim tPatientData As List(Of String()) = PopulatePatient2(nRow)

				'---------------------------------------------------------------------------------------------
				' Headline
				oPrintDocument.tDocument.nColumnsOrNewPage = tPatientData.Count + 1
				oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
				oPrintDocument.tDocument.oData = TableHeader.Clone
				oPrintDocument.tDocument.bBorder = False
				' Each of these strings has 15 comma-separated entries, one per header cell and
				' per value in PopulatePatient2's rows.
				oPrintDocument.tDocument.sFontStyles = "b,b,b,b,b,b,b,b,b,b,b,b,b,b,b"
				oPrintDocument.tDocument.sColumnWidths = "7,7,10,10,7,10,10,16,10,10,4,8,8,10,16"
				oPrintDocument.tDocument.sColumnVisibles = "v,v,v,v,v,v,v,v,v,v,v,v,v,v,v"
				oPrintDocument.AddDocument(oPrintDocument.tDocument)
				'---------------------------------------------------------------------------------------------

				For Each ROW As String() In tPatientData
					'------------------------------------------------------------------------------------------------
					' Daten
					oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
					oPrintDocument.tDocument.nColumnsOrNewPage = 0
					oPrintDocument.tDocument.oData = ROW.Clone
					oPrintDocument.tDocument.bBorder = False
					oPrintDocument.tDocument.sFontStyles = "r,r,r,r,r,r,r,r,r,r,r,r,r,r,r"
					oPrintDocument.AddDocument(oPrintDocument.tDocument)
					'------------------------------------------------------------------------------------------------
				Next
			Next
			'---------------------------------------------------------------------------------------------


			'----------------------------------------------------------------------------------
			' Dokumentkopf
			GetReportHeader(oPrintDocument)


			If nDocumentType = 1 Then
				' The suggested file name is the form title followed by the ISO date with its
				' hyphens removed.
				ofdSave.FileName = Me.Text & " " & Date2ISODate(Date.Now).Replace("-", "")
				ofdSave.Filter = oLanguage.CT("PDF-Datei") & " (*.pdf)|*.pdf|" & oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & oLanguage.CT("XML-Datei") & " (*.xml)|*.xml|" & oLanguage.CT("HTML-Datei") & " (*.html)|*.html|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
				If ofdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
					Dim sReportString As String = ""

					' The chosen file extension, compared in lowercase, decides the output format.
					' The .xlsx and .ods branches write only the tblDublicate grid, not the
					' patient detail. Any extension not matched here, such as .txt, falls through
					' to the text branch.
					If Files.GetFileExtension(ofdSave.FileName).ToLower = ".xml" Then
						sReportString = oPrintDocument.PrintToXsdXml.ToString
						Using openFile As New ReadWrite
							openFile.WriteToFile(ofdSave.FileName, sReportString)
						End Using
					ElseIf Files.GetFileExtension(ofdSave.FileName).ToLower = ".pdf" Then
						' After the PDF is written, it is opened through the shell's file
						' association.
						oPrintDocument.PrintToPdf(ofdSave.FileName)
						Using oProzess As New Process
							oProzess.StartInfo.UseShellExecute = True
							oProzess.StartInfo.FileName = ofdSave.FileName
							oProzess.Start()
						End Using
					ElseIf Files.GetFileExtension(ofdSave.FileName).ToLower = ".xlsx" Then
						Dim tODF As New ODF
						Using tDatabase As New Database
							tODF.WriteXlsx(ofdSave.FileName, tDatabase.DgvToDataTable(tblDublicate, ""))
						End Using
					ElseIf Files.GetFileExtension(ofdSave.FileName).ToLower = ".ods" Then
						Dim tODF As New ODF
						Using tDatabase As New Database
							tODF.WriteOds(ofdSave.FileName, tDatabase.DgvToDataTable(tblDublicate, ""))
						End Using
					ElseIf Files.GetFileExtension(ofdSave.FileName).ToLower = ".html" Then
						sReportString = oPrintDocument.PrintToHtml.ToString
						Using openFile As New ReadWrite
							openFile.WriteToFile(ofdSave.FileName, sReportString)
						End Using

						' Pumps pending window messages before the HTML viewer is looked up and
						' started.
						For i As Integer = 0 To 100
							Application.DoEvents()
						Next
						Dim sFileName As String = ofdSave.FileName
						Dim sStart As String = CreateOpenString(sFileName, -1)
						' If no program is registered to open the file type, the user is told and
						' nothing is opened. The HTML file has already been written by then.
						If String.IsNullOrWhiteSpace(sStart) Then
							MessageBox.Show(oLanguage.CT("Kein Anzeigeprogramm für") & " " & Files.GetFileExtension(sFileName) & oLanguage.CT("-Dateien installiert!"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
							Exit Sub
						End If
						Using oProzess As New Process
							oProzess.StartInfo.UseShellExecute = True
							oProzess.StartInfo.FileName = sFileName
							oProzess.Start()
						End Using
					Else
						' If the TextFileAppend option is missing or not a Boolean, the exception
						' is caught and the file is overwritten instead of appended.
						oPrintDocument.PrintTextChar = 380
						sReportString = oPrintDocument.PrintToText.ToString
						Using openFile As New ReadWrite
							Try
								If CBool(oOptions.Item("TextFileAppend")) Then
									openFile.AppendStringToFile(ofdSave.FileName, sReportString)
								Else
									openFile.WriteToFile(ofdSave.FileName, sReportString)
								End If
							Catch
								openFile.WriteToFile(ofdSave.FileName, sReportString)
							End Try
						End Using
						OpenEditor(ofdSave.FileName)
					End If
				End If
			ElseIf nDocumentType = 2 Then
				' Exports the group grid to Excel. StopExport is called only when StartExport
				' returns False.
				Using tOffice As New OfficeOutput
					tOffice.ExportDestination = OfficeOutput.ExportType.Excel
					tOffice.Header = True
					tOffice.ShowProgress = True
					tOffice.ExportSource = Me.tblDublicate
					If Not tOffice.StartExport Then
						tOffice.StopExport()
					End If
				End Using
			Else
				oPrintDocument.Print()
			End If
		End Using
	End Sub

	''' <summary>
	''' Adds the logo and header text to both header lists, then a blank line and the footer text to
	''' both footer lists. It reuses the shared tDocument, so it resets sColumnAlignments to "l"
	''' after blocks that may have changed it. If the logo file cannot be loaded, the whole logo
	''' block is skipped.
	''' </summary>
	Private Sub GetReportHeader(ByRef oPrintDocument As DocumentPrinting)
		' HEADER
		oPrintDocument.tDocument.oFont = New Font(Me.Font.FontFamily, 8.25)
		'----------------------------------------------------------------------------------------------------
		' Logo

		Dim sLogo As String = GetLogo()
		If Not String.IsNullOrWhiteSpace(sLogo) Then
			Try
				oPrintDocument.tDocument.oData = Image.FromFile(sLogo)
				If oOptions.ContainsKey("LogoBackground") Then
					oPrintDocument.tDocument.bImageAsBackground = CBool(oOptions.Item("LogoBackground"))
				Else
					oPrintDocument.tDocument.bImageAsBackground = False
				End If
				If oOptions.ContainsKey("LogoPosition") Then
					Dim nLogoPosition As Integer
					nLogoPosition = Convert.ToInt32(oOptions.Item("LogoPosition"))

					' LogoPosition 0 aligns left and 2 aligns right. 1 sets bImage2Size and leaves
					' the alignment unchanged. Any other value changes neither.
					Select Case nLogoPosition
						Case 0
							oPrintDocument.tDocument.sColumnAlignments = "l" ' Links
						Case 1
							oPrintDocument.tDocument.bImage2Size = True
						Case 2
							oPrintDocument.tDocument.sColumnAlignments = "r" ' rechts
					End Select
				Else
					oPrintDocument.tDocument.sColumnAlignments = "l" ' links
				End If
				oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Image
				oPrintDocument.AddHeader(oPrintDocument.tDocument)
				oPrintDocument.AddHeader2(oPrintDocument.tDocument)
				oPrintDocument.tDocument.sColumnAlignments = "l"
			Catch
			End Try
		End If

		'----------------------------------------------------------------------------------------------------
		' Text
		Dim sHeader As String = GetHeader()
		' A newline separates the Header option from sHeaderText only when the option is
		' non-blank. For example, "Praxis" plus "" gives "Praxis" followed by a newline, which
		' still counts as non-blank.
		If Not String.IsNullOrWhiteSpace(sHeader) Then sHeader = sHeader & Environment.NewLine
		sHeader = sHeader & sHeaderText
		If Not String.IsNullOrWhiteSpace(sHeader) Then
			If oOptions.ContainsKey("HeaderPosition") Then
				Dim nHeaderPosition As Integer
				nHeaderPosition = Convert.ToInt32(oOptions.Item("HeaderPosition"))
				' HeaderPosition 0, 1 and 2 mean left, centre and right. Other values keep
				' whatever alignment tDocument already had.
				Select Case nHeaderPosition
					Case 0
						oPrintDocument.tDocument.sColumnAlignments = "l" ' links
					Case 1
						oPrintDocument.tDocument.sColumnAlignments = "c" ' mittig
					Case 2
						oPrintDocument.tDocument.sColumnAlignments = "r" ' rechts
				End Select
			Else
				oPrintDocument.tDocument.sColumnAlignments = "l" ' links
			End If

			oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
			oPrintDocument.tDocument.oData = sHeader
			oPrintDocument.AddHeader(oPrintDocument.tDocument)
			oPrintDocument.AddHeader2(oPrintDocument.tDocument)
		End If
		'------------------------------------------------------------------------------------------------------

		'------------------------------------------------------------------------------------------------------
		' leere Zeile
		oPrintDocument.tDocument.oData = ""
		oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
		oPrintDocument.tDocument.sColumnAlignments = "l"

		oPrintDocument.AddFooter(oPrintDocument.tDocument)
		oPrintDocument.AddFooter2(oPrintDocument.tDocument)
		'------------------------------------------------------------------------------------------------------


		' FOOTER
		'------------------------------------------------------------------------------------------------------
		' Text
		Dim sFooter As String = GetFooter()
		If Not String.IsNullOrWhiteSpace(sFooter) Then
			If oOptions.ContainsKey("FooterPosition") Then
				Dim nFooterPosition As Integer
				nFooterPosition = Convert.ToInt32(oOptions.Item("FooterPosition"))
				Select Case nFooterPosition
					Case 0
						oPrintDocument.tDocument.sColumnAlignments = "l" ' links
					Case 1
						oPrintDocument.tDocument.sColumnAlignments = "c" ' mittig
					Case 2
						oPrintDocument.tDocument.sColumnAlignments = "r" ' rechts
				End Select
			Else
				oPrintDocument.tDocument.sColumnAlignments = "l" ' links
			End If
			oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
			oPrintDocument.tDocument.oData = sFooter
			oPrintDocument.AddFooter(oPrintDocument.tDocument)
			oPrintDocument.AddFooter2(oPrintDocument.tDocument)
			oPrintDocument.tDocument.sColumnAlignments = "l"
		End If
	End Sub

	''' <summary>
	''' A missing Header key, or a value of Nothing, throws inside the Try, and an empty string is
	''' returned. GetFooter and GetLogo below do the same for Footer and LogoFile.
	''' </summary>
	Private Function GetHeader() As String
		Try
			Return oOptions.Item("Header").ToString
		Catch
		End Try

		Return ""
	End Function

	Private Function GetFooter() As String
		Try
			Return oOptions.Item("Footer").ToString
		Catch
		End Try

		Return ""
	End Function

	Private Function GetLogo() As String
		Try
			Return oOptions.Item("LogoFile").ToString
		Catch
		End Try

		Return ""
	End Function

	''' <summary>
	''' Opens the file in the program named by the EditorPath option, passing the path in quotes. If
	''' that option is missing, or names no existing file, or the program fails to start, it falls
	''' back to OpenApplication.
	''' </summary>
	Public Sub OpenEditor(ByVal sFile As String)
		Dim sEditor As String
		Try
			sEditor = oOptions.Item("EditorPath").ToString
		Catch
			sEditor = ""
		End Try

		If Not Files.ExistFile(sEditor) Then
			OpenApplication(sFile, ProcessWindowStyle.Normal)
			Exit Sub
		End If

		Try
			Using oEditor As New System.Diagnostics.Process
				oEditor.StartInfo.FileName = sEditor
				oEditor.StartInfo.Arguments = """" & sFile & """"
				oEditor.StartInfo.WindowStyle = ProcessWindowStyle.Normal
				oEditor.Start()
			End Using
		Catch
			OpenApplication(sFile, ProcessWindowStyle.Normal)
		End Try
	End Sub

	Private Sub pbPrintDocument_Click(ByVal sender As Object, _
									  ByVal e As System.EventArgs) _
			Handles pbPrintDocument.Click
		' The print buttons map to Print modes: this one to 0 (print), Export to 1 (file), and
		' Excel to 2 (OfficeOutput).
		Print(0)
	End Sub

	Private Sub pbPrintExport_Click(ByVal sender As Object, _
									  ByVal e As System.EventArgs) _
			Handles pbPrintExport.Click
		Print(1)
	End Sub

	Private Sub pbPrintExcel_Click(ByVal sender As Object, _
									  ByVal e As System.EventArgs) _
			Handles pbPrintExcel.Click
		Print(2)
	End Sub
#End Region

	Private Sub tblData_GotFocus(ByVal sender As Object, _
								 ByVal e As System.EventArgs) _
								 Handles tblData.GotFocus
		' Cell tooltips are shown only while the grid has focus, both here and for tblDublicate
		' below.
		tblData.ShowCellToolTips = True
	End Sub

	Private Sub tblData_LostFocus(ByVal sender As Object, _
								  ByVal e As System.EventArgs) _
								  Handles tblData.LostFocus
		tblData.ShowCellToolTips = False
	End Sub

	Private Sub tblDublicate_GotFocus(ByVal sender As Object, _
									  ByVal e As System.EventArgs) _
									  Handles tblDublicate.GotFocus
		tblDublicate.ShowCellToolTips = True
	End Sub

	Private Sub tblDublicate_LostFocus(ByVal sender As Object, _
									   ByVal e As System.EventArgs) _
									   Handles tblDublicate.LostFocus
		tblDublicate.ShowCellToolTips = False
	End Sub

	Private Sub WadDublicatePatients_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
		' The null-conditional operator skips disposal when oLanguage is Nothing.
		oLanguage?.Dispose()
	End Sub

End Class
